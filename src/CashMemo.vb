' Declares, in part of a Windows Forms form class, the designer-managed labels, text boxes, combo
' boxes and buttons plus form-level number and string fields shared by the class's members; the
' import brings OleDb types into scope.
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets code in the assembly reach each control and lets methods attach to
    ''' its events through Handles clauses.
    ''' </summary>
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents depoAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents cnam1 As System.Windows.Forms.ComboBox
    Friend WithEvents printIndvi As System.Windows.Forms.Button
    Friend WithEvents deleteIndvi As System.Windows.Forms.Button
    Friend WithEvents createIndvi As System.Windows.Forms.Button
    Friend WithEvents depoDat As System.Windows.Forms.TextBox
    Friend WithEvents cMon1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents cMon2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents dpho As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents sTyp As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents sReg As System.Windows.Forms.TextBox
    Friend WithEvents cSCF As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label64 As System.Windows.Forms.Label

    ''' <summary>
    ''' r and i are class-level Integers starting at 0, so their values persist between method
    ''' calls.
    ''' </summary>
    Dim r As Integer
    Dim i As Integer
    Dim w As String
    ''' <summary>
    ''' One As Double types all thirteen q fields as Double, each starting at 0.0.
    ''' </summary>
    Dim q0, q1, q2, q3, q4, q5, q6, q7, q8, q9, q10, q11, q12 As Double
End Class
