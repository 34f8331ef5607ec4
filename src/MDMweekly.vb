' Binds the embedded definition MDMweekly.rpt to a typed ReportClass, which
' CachedMDMweekly.CreateReport builds on request. The resource names come from getters that return
' constants. Each Section property returns one entry of ReportDefinition.Sections by its position.
Option Strict Off
Option Explicit On

Public Class MDMweekly
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

''' <summary>
''' Fixed name; the setter discards any value, so the report always loads the same resource.
''' </summary>
Public Overloads Overrides Property ResourceName() As String
    Get
        Return "MDMweekly.rpt"
    End Get
    Set(ByVal value As String)
        ' Do nothing
    End Set
End Property

''' <summary>
''' Returns true whatever is assigned, since the setter does nothing.
''' </summary>
Public Overrides Property NewGenerator() As Boolean
    Get
        Return true
    End Get
    Set(ByVal value As Boolean)
        ' Do nothing
    End Set
End Property

''' <summary>
''' Qualified form of ResourceName; like it, the setter ignores assignments.
''' </summary>
Public Overloads Overrides Property FullResourceName() As String
    Get
        Return "SelteVan.MDMweekly.rpt"
    End Get
    Set(ByVal value As String)
        ' Do nothing
    End Set
End Property

    
    
    
    ''' <summary>
    ''' Browsable(false) and Hidden keep these section shortcuts out of the property grid and out of
    ''' designer-serialized code.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
      Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are indexed from 0 in layout order, so Section1 is index 0 and Section5 is
            ' index 4. Adding or moving a section in the .rpt changes which section each property
            ' returns.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
     <Global.System.ComponentModel.Browsable(false), _
      Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
      Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 1: one past Section1.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
     <Global.System.ComponentModel.Browsable(false), _
      Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
      Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 2; these five properties assume the report has at least five sections, or the
            ' later ones fail on access.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
     <Global.System.ComponentModel.Browsable(false), _
      Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
      Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
     <Global.System.ComponentModel.Browsable(false), _
      Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
      Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Last of the five, at index 4.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
End Class
