' Stand-in for Crystal Reports (a report renderer that can't be had here): only the members the
' program calls. A report holds the table handed to SetDataSource; the viewer shows its rows in a
' read-only grid, and PrintToPrinter writes them as text lines to standard output.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class Section
    End Class

    Public Class ReportDefinition
        ''' <summary>
        ''' Any index gives a new, empty Section here, so settings made on it reach no report; in
        ''' Crystal Reports the index picks one of the report's own sections.
        ''' </summary>
        Public ReadOnly Property Sections(ByVal index As Integer) As Section
            Get
                Return New Section()
            End Get
        End Property
    End Class

    Public Class ReportDocument
        Inherits Component

        Public Property Data As DataTable
        Public ReadOnly Property ReportDefinition As New ReportDefinition()

        Public Sub SetDataSource(ByVal table As DataTable)
            Data = table
        End Sub

        Public Sub Close()
            Data = Nothing
        End Sub

        ''' <summary>
        ''' Copies, collation and the page range are ignored here, so every row goes out once, after
        ''' the type name.
        ''' </summary>
        Public Sub PrintToPrinter(ByVal copies As Integer, ByVal collated As Boolean, ByVal startPage As Integer, ByVal endPage As Integer)
            Console.WriteLine(Me.GetType().Name)
            If Data Is Nothing Then Return
            For Each row As DataRow In Data.Rows
                Console.WriteLine(String.Join(vbTab, row.ItemArray))
            Next
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class

End Namespace

Namespace Global.CrystalDecisions.Shared
    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class
End Namespace

Namespace Global.CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class
End Namespace

Namespace Global.CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly grid As New DataGridView() With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private source As Object

        Public Sub New()
            Controls.Add(grid)
        End Sub

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String

        ''' <summary>The grid that shows the report's rows.</summary>
        Public ReadOnly Property Rows As DataGridView
            Get
                Return grid
            End Get
        End Property

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Dim report = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                grid.DataSource = If(report Is Nothing, Nothing, report.Data)
            End Set
        End Property
    End Class
End Namespace
