' Part of a Windows Forms form class that declares its controls and form-level working variables,
' with no methods here. The imports bring SQL Server, OLE DB, imaging and Crystal Reports types
' into scope.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Exception
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CashMemoCancel
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets class methods bind these controls' events with Handles clauses, and Friend
    ''' exposes them within the assembly.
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
    ''' These form-level Integers start at zero and keep their values between calls on one form
    ''' instance.
    ''' </summary>
    Dim r, i As Integer
    ''' <summary>
    ''' Bounds are upper indexes, not lengths: u has 11 elements (0 to 10), t and teen 10 each, and
    ''' mon 13.
    ''' </summary>
    Dim u(10), t(9), teen(9), mon(12) As String
    Dim w As String
    ''' <summary>
    ''' There are thirteen Doubles, q0 through q12, and each starts at 0.0.
    ''' </summary>
    Dim q0, q1, q2, q3, q4, q5, q6, q7, q8, q9, q10, q11, q12 As Double
End Class
