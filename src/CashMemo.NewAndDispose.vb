Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ''' <summary>
    ''' VB upper bounds are inclusive: 0 To 10 holds eleven entries, 0 To 12 thirteen.
    ''' </summary>
    Private u() As String = New String(0 To 10) {}
    Private t() As String = New String(0 To 9) {}
    Private teen() As String = New String(0 To 9) {}
    Private mon() As String = New String(0 To 12) {}

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally still disposes the base form if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
