Imports System.Data.OleDb

''' <summary>
''' Asks for a user name and password and finds the user in PASSWORD; MainMenu reads uuid, uuname
''' and utype once it closes. The user is marked in use (useStatus 'y'), which Refresh clears.
''' Closing it without a valid user ends the program.
''' </summary>
Public Class login
    Inherits Form
    Friend WithEvents uname As New TextBox() With {.Location = New Point(100, 12), .Width = 160}
    Friend WithEvents upass As New TextBox() With {.Location = New Point(100, 40), .Width = 160, .UseSystemPasswordChar = True}
    Friend WithEvents ok As New Button() With {.Text = "Login", .Location = New Point(100, 70)}

    Public Sub New()
        Text = "Login"
        Controls.Add(New Label() With {.Text = "User Name", .Location = New Point(12, 15), .AutoSize = True})
        Controls.Add(New Label() With {.Text = "Password", .Location = New Point(12, 43), .AutoSize = True})
        Controls.AddRange(New Control() {uname, upass, ok})
        AcceptButton = ok
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        Try
            st = "select UserId,UserName,UserType from PASSWORD where UserName=? and Password=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", uname.Text.Trim)
            adp.SelectCommand.Parameters.AddWithValue("?", upass.Text)
            ds = New DataSet
            If adp.Fill(ds, "cha") = 0 Then
                MsgBox("Wrong User Name or Password.")
                Exit Sub
            End If
            uuid = ds.Tables("cha").Rows(0)(0).ToString
            uuname = ds.Tables("cha").Rows(0)(1).ToString
            utype = ds.Tables("cha").Rows(0)(2).ToString
            cn.Open()
            cmd = New OleDbCommand("update PASSWORD set useStatus='y' where UserId=?", cn)
            cmd.Parameters.AddWithValue("?", uuid)
            cmd.ExecuteNonQuery()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub login_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If utype Is Nothing Then Environment.Exit(0)
    End Sub
End Class
