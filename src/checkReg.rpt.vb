Option Strict On
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel

''' <summary>
''' Typed wrapper over the embedded checkReg.rpt report.
''' </summary>
Public Class checkReg
    Inherits ReportClass

#Region "Report Resource"
    ''' <summary>
    ''' The setters here ignore the assigned value, so the resource names and the generator setting
    ''' are fixed.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "checkReg.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
#End Region
#Region "NewGenerator"
    Public Overrides Property NewGenerator() As Boolean
        Get
            'To turn on the NewGenerator, return true.
            Return True
        End Get
        Set(ByVal value As Boolean)
            'Do nothing
        End Set
    End Property
#End Region
#Region "FullResourceName"
    Public Overrides Property FullResourceName() As String
        Get
            ' The report is loaded by this name. It has to match the embedded resource name,
            ' including the SelteVan namespace, so renaming either one breaks loading.
            Return "SelteVan.checkReg.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
#End Region
#Region "Section Controls"
    <Browsable(False)> _
        <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are picked by position, 0 to 4. Adding or reordering sections in the report
            ' changes what Section1 to Section5 return.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    <Browsable(False)> _
      <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    <Browsable(False)> _
      <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    <Browsable(False)> _
      <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    <Browsable(False)> _
      <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
#End Region


End Class
