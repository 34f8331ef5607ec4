Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

    Private Sub cnam1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam1.Click
        ' With week, month or block blank, every commodity is listed; otherwise only commodities
        ' in advance items for that week, month and block.
        If cWee.Text = "" Or cMon.Text = "" Or dblo.Text = "" Then
            st = "select * from commo order by Commodity"
        Else
            st = "select distinct Commodity from MemoAdvItem where forWeek=? and forMonth=? and Block=? order by Commodity"
        End If

        adp = New OleDb.OleDbDataAdapter(st, cn)
        ' This test must match the one above so parameters are added only when the query has
        ' placeholders.
        If Not (cWee.Text = "" Or cMon.Text = "" Or dblo.Text = "") Then
            ' OLE DB matches "?" by position, so these must stay in the order week, month, block.
            adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text)
        End If
        Dim ds As New DataSet
        Dim n As Integer = adp.Fill(ds, "cha")
        cnam1.Items.Clear()
        For i = 0 To n - 1
            cnam1.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub cnam1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam1.SelectedIndexChanged
    End Sub

    Private Sub rat5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rat5.TextChanged
    End Sub

    Private Sub cMon1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMon1.SelectedIndexChanged
        cMon.Text = cMon1.Text
    End Sub

    Private Sub cMon2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMon2.SelectedIndexChanged
        ' Two different months form a range, e.g. APR and JUN give "APR-To-JUN"; a blank or equal
        ' month leaves just the first.
        If cMon1.Text <> cMon2.Text And cMon1.Text <> "" And cMon2.Text <> "" Then
            cMon.Text = cMon1.Text & "-To-" & cMon2.Text
        Else
            cMon.Text = cMon1.Text
        End If
    End Sub

    Private Sub dblo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo.SelectedIndexChanged

    End Sub

    Private Sub cMon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMon.Click
        st = "select Distinct forMonth from MemoMaster  order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        ' Rebuilt on every click so months added since the last click appear.
        cMon.Items.Clear()

        For i = 0 To r - 1
            cMon.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub cMon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMon.SelectedIndexChanged

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            st = "select * from dealer order by Dname"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet

            dg1.DataSource = ds
            Dim n As Integer = adp.Fill(ds, "com")

            dcod.Items.Clear()
            dnam.Items.Clear()
            Dim i As Integer
            ' Codes and names are added in step, so the same index in both lists is the same
            ' dealer row.
            For i = 0 To n - 1
                dcod.Items.Add(ds.Tables("com").Rows(i).Item(0).ToString)
                dnam.Items.Add(ds.Tables("com").Rows(i).Item(2).ToString)
            Next

            ' With no dealers, clear text left from an earlier selection.
            If n = 0 Then
                dcod.Text = ""
                dnam.Text = ""

            End If

        Catch ex As Exception
            MsgBox("Check Selection.")
        End Try

    End Sub

    Private Sub com3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com3.Click

    End Sub

    ''' <summary>
    ''' Row counts that the adapters' Fill returns for the challan's items.
    ''' </summary>
    Dim itm As Integer

    Sub MemoExist()
        Module1.MemoExist(cMon.Text, dnam.Text)
    End Sub

    ''' <summary>
    ''' Update Stock Register: adds the shown challan's quantities to each commodity register's Sale
    ''' on the challan date, as createALLMemo posts, and marks it 'lock'. A locked challan is left.
    ''' </summary>
    Private Sub cStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cStock.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            If postStock(busi.Text * 10000 + cNo.Text, "unlock", 1) Then MsgBox(" Stock Register Updated.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
End Class
