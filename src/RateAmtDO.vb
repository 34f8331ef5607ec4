' Binds the embedded definition RateAmtDO.rpt to a typed ReportClass, which
' CachedRateAmtDO.CreateReport builds on request. The resource names come from getters that return
' constants. The section properties map names to ReportDefinition.Sections by position, and that
' mapping includes one group header and one group footer.
Option Strict Off
Option Explicit On

Public Class RateAmtDO
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

''' <summary>
''' Fixed name; the setter discards any value, so the report always loads the same resource.
''' </summary>
Public Overloads Overrides Property ResourceName() As String
    Get
        Return "RateAmtDO.rpt"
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
        Return "SelteVan.RateAmtDO.rpt"
    End Get
    Set(ByVal value As String)
        ' Do nothing
    End Set
End Property

    
    
    
    ''' <summary>
    ''' Hidden and Browsable(false) keep these section shortcuts out of designer-serialized code and
    ''' the property grid.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     Global.System.ComponentModel.Browsable(false)> _
      Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Indices follow the .rpt layout order starting at 0, so Section1 is index 0.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
     <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), _
      Global.System.ComponentModel.Browsable(false)> _
      Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
     <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), _
      Global.System.ComponentModel.Browsable(false)> _
      Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The group header sits between the page sections and the details, at index 2. That
            ' pushes Section3 to index 3, not 2 as in the reports without a group.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
     <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), _
      Global.System.ComponentModel.Browsable(false)> _
      Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 3, because the group header takes index 2.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
     <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), _
      Global.System.ComponentModel.Browsable(false)> _
      Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The group footer follows the section before it, at index 4.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
     <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), _
      Global.System.ComponentModel.Browsable(false)> _
      Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 5, one past the group footer.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    
     <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), _
      Global.System.ComponentModel.Browsable(false)> _
      Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 6 is the last of seven sections. Removing the group from the .rpt would shift
            ' every later index down by two, so each property would point at the wrong section.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    
End Class
