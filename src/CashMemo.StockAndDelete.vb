' Fills the challan form's pick lists (commodities, months, dealers, trucks, challans) from OleDb
' queries, and posts, reverts or deletes the challan that is shown. A challan's key is busi *
' 10000 + cNo, and it is passed to postStock, deleteMemo and the memoList queries. The handlers
' share the form's st, adp, cmd, r and ds1 fields and the open-or-closed connection cn, so each
' handler opens cn if needed and closes it in Finally. After posting or reverting,
' cNo_SelectedIndexChanged reloads the challan; after a delete, new_inv_Click clears the form.
Imports System.Data.OleDb
Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

    Private Sub cnam1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam1.Click
        ' With week, month and block all chosen, the list holds only commodities already on that
        ' week's advance items; if any of the three is empty, it holds every commodity from commo.
        If cWee.Text = "" Or cMon.Text = "" Or dblo.Text = "" Then
            st = "select * from commo order by Commodity"
        Else
            st = "select distinct Commodity from MemoAdvItem where forWeek=? and forMonth=? and Block=? order by Commodity"
        End If

        adp = New OleDb.OleDbDataAdapter(st, cn)
        ' OleDb binds "?" parameters by position, so these must be added in the order forWeek,
        ' forMonth, Block to match the query.
        If Not (cWee.Text = "" Or cMon.Text = "" Or dblo.Text = "") Then
            adp.SelectCommand.Parameters.AddWithValue("?", cWee.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text)
        End If
        Dim ds As New DataSet
        Dim n As Integer = adp.Fill(ds, "cha")
        cnam1.Items.Clear()
        ' Fill returns the row count, so n = 0 leaves the list empty after Clear.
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
        ' With two different months chosen, cMon holds a range, e.g. "JAN" and "MAR" give
        ' "JAN-To-MAR"; with the same month or either one empty, it holds cMon1 alone.
        If cMon1.Text <> cMon2.Text And cMon1.Text <> "" And cMon2.Text <> "" Then
            cMon.Text = cMon1.Text & "-To-" & cMon2.Text
        Else
            cMon.Text = cMon1.Text
        End If
    End Sub

    Private Sub dblo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo.SelectedIndexChanged

    End Sub

    Private Sub cMon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMon.Click
        ' Lists each month that already has a challan, so only months with saved challans can be
        ' picked.
        st = "select Distinct forMonth from MemoMaster  order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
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

            ' The grid is bound before Fill, so it shows the "com" table once Fill adds it to the
            ' bound DataSet.
            dg1.DataSource = ds
            Dim n As Integer = adp.Fill(ds, "com")

            dcod.Items.Clear()
            dnam.Items.Clear()
            Dim i As Integer
            For i = 0 To n - 1
                ' Column 0 fills the codes and column 2 fills the names in the same order, so the
                ' two lists stay index-aligned.
                dcod.Items.Add(ds.Tables("com").Rows(i).Item(0).ToString)
                dnam.Items.Add(ds.Tables("com").Rows(i).Item(2).ToString)
            Next

            ' With no dealers, stale code and name text is cleared so no earlier dealer stays
            ' selected.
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
    ''' on the challan date, as createALLMemo posts, marks it 'lock' and shows it again, locked. A
    ''' locked challan is left.
    ''' </summary>
    Private Sub cStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cStock.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The key is busi * 10000 + cNo, e.g. busi 3 and cNo 42 give 30042; non-numeric text
            ' throws and the exception is shown instead of posting.
            If postStock(busi.Text * 10000 + cNo.Text, "unlock", 1) Then MsgBox(" Stock Register Updated.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
        ' Runs after Finally has closed cn, so the reload sees the new lock state even when
        ' posting failed.
        cNo_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Revert Stock Register for Selected Challan: takes a posted challan's quantities back from
    ''' the registers and marks it 'unlock'.
    ''' </summary>
    Private Sub crevert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles crevert.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Only a challan now marked 'lock' is taken back, with factor -1, so reverting twice
            ' does not subtract twice.
            If postStock(busi.Text * 10000 + cNo.Text, "lock", -1) Then MsgBox(" Stock Register Reverted.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
        cNo_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' DELETE Old Challan: the shown challan is cancelled. Its rows go to MemoMasterDele and
    ''' MemoItemDele (the Cancel Challan form shows them), posted quantities are taken back from the
    ''' registers, and its MemoMaster and MemoItem rows are deleted.
    ''' </summary>
    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click, deleteIndvi.Click
        If MessageBox.Show(" Confirm Delete the Challan? It goes to the Cancelled Challans.", "Delete", _
               MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
               MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            ' Built before the connection opens; a non-numeric busi or cNo ends here in the Catch
            ' with nothing changed.
            Dim memono As Double = busi.Text * 10000 + cNo.Text
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The rows are archived before anything is deleted, so the Dele tables hold the
            ' challan even if later steps fail. MemoMaster goes first so that an unknown number is
            ' caught before any item rows are copied.
            For Each tabl As String In {"MemoMaster", "MemoItem"}
                cmd = New OleDb.OleDbCommand("insert into " & tabl & "Dele select * from " & tabl & " where MemoNo=?", cn)
                cmd.Parameters.AddWithValue("?", memono)
                ' An item copy of zero rows is accepted, since a challan may have no items. Exit
                ' Sub inside Try still runs Finally, closing cn, but skips new_inv_Click.
                If cmd.ExecuteNonQuery() = 0 And tabl = "MemoMaster" Then MsgBox(" Invalid Challan.") : Exit Sub
            Next
            st = "select  * from MemoMaster where MemoStatus='lock' and MemoNo=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", memono)
            ' Only a 'lock' challan has quantities in the registers, so an unposted one is deleted
            ' without touching stock.
            If adp.Fill(New DataSet, "cha") <> 0 Then postStock(memono, "lock", -1)
            deleteMemo(memono, "")
            MsgBox(" Successfully Deleted Challan.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
        new_inv_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Challan of Week: the week is not stored with a challan, so the month's challans.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        memoList(cNo, "select  * from MemoMaster where forMonth=? order by MemoNo", cMon.Text)
    End Sub

    Private Sub dealerMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dealerMemo.Click
        ' Trim keeps surrounding spaces in the code box from causing a failed match on DealerCode.
        memoList(cNo, "select  * from MemoMaster where DealerCode=? order by MemoNo", dcod.Text.Trim)
    End Sub

    ''' <summary>
    ''' Show School No.: the school named in dnam fills dcod, its GP, phone, type and region.
    ''' </summary>
    Private Sub MemoName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoName.Click
        Dim row As DataRow = dealerRow("Dname", dnam.Text)
        ' The remaining fields are left as they were when the name is unknown.
        If row Is Nothing Then MsgBox(" Invalid School Name.") : Exit Sub
        ' Fields are read by column position in the dealer row, so a change to that table's column
        ' order shifts what lands in each box.
        dcod.Text = row(0).ToString : dblo.Text = row(1).ToString : dpho.Text = row(4).ToString
        sTyp.Text = row(6).ToString : sReg.Text = row(9).ToString
    End Sub

    Private Sub ctno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctno.Click
        ' Offers every truck already used on a challan.
        fillList(ctno, "select Distinct Truck from MemoMaster  order by 1")
    End Sub

    Private Sub dgSum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgSum.Click
        sumCells(dg1)
    End Sub

    Private Sub amt0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt0.TextChanged
    End Sub
End Class
