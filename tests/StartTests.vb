''' <summary>What MainMenu relies on at its start, behind the expiry check.</summary>
Public Class StartTests
    Inherits TestDb

    <Fact>
    Public Sub LoginFindsTheUserAndRefusesAWrongPassword()
        ' The row's columns are id, name, password, type and a useStatus of "n".
        Exec("insert into PASSWORD values('u1','ram','secret','admin','n')")
        Dim f As New login
        f.Show()
        ' "RAM" still finds "ram", but the wrong password leaves the form open after one dialog.
        f.uname.Text = "RAM"
        f.upass.Text = "wrong"
        f.ok.PerformClick()
        Assert.Equal("Wrong User Name or Password.", Shown.Single())
        Assert.True(f.Visible)
        f.upass.Text = "secret"
        f.ok.PerformClick()
        Assert.Equal({"u1", "ram", "admin"}, {uuid, uuname, utype})
        Assert.Equal("y", Rows("select useStatus from PASSWORD")(0)(0))
        Assert.False(f.Visible)
    End Sub
End Class
