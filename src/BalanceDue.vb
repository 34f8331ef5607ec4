' Partial Windows Forms form declaring designer-managed controls, a Dispose override that frees
' the designer's component container before base disposal, and form-level text arrays and numeric
' fields.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BalanceDue
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure MyBase.Dispose still runs if disposing the container
        ' throws.
        Try
            ' Components are freed only on an explicit Dispose call and only when the designer
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents truck As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents admPan As System.Windows.Forms.Panel

    Dim r As Integer
    ''' <summary>
    ''' Visual Basic bounds are upper indexes, so u holds 11 strings (0 to 10) and mon holds 13.
    ''' </summary>
    Dim u(10), t(9), teen(9), mon(12) As String
    Dim w As String
    Dim q0, q1, q2, q3, q4, q5, q6, q7, q8, q9, q10, q11, q12 As Double

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents controls exist before use.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
