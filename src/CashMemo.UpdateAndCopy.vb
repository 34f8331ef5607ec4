' Supports editing and copying cash memos. Clicking a grid row loads an item into the entry boxes.
' Add and delete change one MemoItem row and then redraw the grid. Update replaces the MemoMaster
' header inside a transaction. Copy takes the next memo number and pre-fills entry boxes and a
' scratch table from an existing memo. Every memo key is busi times 10000 plus cNo, and the
' handlers share the form fields st, cmd, adp, ds1, r and the connection cn, which each handler
' opens when closed and closes in Finally.
Imports System.Data.OleDb
Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form


    Private Sub dg1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick
        Try
            ' Negative indexes come from header clicks; the final grid row is rejected as well, so
            ' only filled item rows are loaded.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            cnam.Text = dg1.Rows.Item(e.RowIndex).Cells(0).Value

            rat0.Text = dg1.Rows.Item(e.RowIndex).Cells(2).Value
            amt0.Text = dg1.Rows.Item(e.RowIndex).Cells(3).Value
            ' The quantity is scaled by 100000 and rounded, so the split below works on a whole
            ' number: 12.34567 becomes 1234567, giving qty10 "12", qty20 "34" (Int(1234.567) Mod
            ' 100) and qty30 "567". The two small boxes together hold the five decimal places.
            Dim qty1 As Double = Math.Round(100000 * CDbl(dg1.Rows.Item(e.RowIndex).Cells(1).Value))
            qty10.Text = Format(Int(qty1 / 100000), "0")
            qty20.Text = Format(Int(qty1 / 1000) Mod 100, "00")
            qty30.Text = Format(qty1 Mod 1000, "000")
        Catch exp As Exception
            MsgBox(" Database error." & exp.ToString())
        Finally
        End Try
    End Sub

    Private Sub gtot_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gtot.TextChanged
        ' w is cleared before nct runs and copied into cinw1 afterwards, so cinw1 shows whatever
        ' nct leaves in w; an empty total returns here and leaves cinw1 and depoAmt untouched.
        w = ""
        If gtot.Text = "" Then

            Exit Sub
        End If
        ' Int(Val(...)) passes only the whole part, so "150.75" gives 150 and non-numeric text
        ' gives 0.
        nct(Int(Val(gtot.Text)))

        cinw1.Text = w
        depoAmt.Text = gtot.Text

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' The key relies on VB converting both strings to numbers: busi "1234" and cNo "57" give
        ' 12340057.
        showItem(busi.Text * 10000 + cNo.Text)

    End Sub

    Private Sub caddList2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles caddList2.Click
        Try
            ' Only qty20 is required; empty qty10 or qty30 boxes count as zero below.
            If cnam.Text = "" Or amt0.Text = "" Or rat0.Text = "" Or qty20.Text = "" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If

            Dim qt1 As Double = IIf(qty10.Text = "", 0, qty10.Text)
            Dim qt2 As Double = IIf(qty20.Text = "", 0, qty20.Text)
            Dim qt3 As Double = IIf(qty30.Text = "", 0, qty30.Text)

            ' Inverse of the split in dg1_CellClick: 12, 34 and 567 give 12 + 34567/100000 =
            ' 12.34567.
            Dim qty1 As Double = qt1 + ((qt2 * 1000) + qt3) / 100000


            If cn.State = ConnectionState.Closed Then cn.Open()


            ' The INSERT has no column list, so values must follow the table's column order (memo
            ' number, commodity, quantity, rate, amount). OleDb binds "?" by position, so the
            ' three AddWithValue calls must stay in placeholder order.
            st = "INSERT INTO MemoItem VALUES(" & busi.Text * 10000 + cNo.Text & ",?," & Format(qty1, "0.00000") & ",?,?)"

            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text)
            cmd.Parameters.AddWithValue("?", CDbl(rat0.Text))
            cmd.Parameters.AddWithValue("?", CDbl(amt0.Text.Trim))
            cmd.ExecuteNonQuery()


            showItem(busi.Text * 10000 + cNo.Text)

        Catch exp As Exception
            MsgBox("Duplicate Challan or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & exp.ToString())
        Finally
            ' Runs even after the early Exit Sub, since Finally always executes.
            cn.Close()
        End Try
    End Sub

    Private Sub deleList2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleList2.Click
        Try
            If cnam.Text = "" Or amt0.Text = "" Or rat0.Text = "" Or qty20.Text = "" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If

            If cn.State = ConnectionState.Closed Then cn.Open()


            ' Removes every row of this memo with the selected commodity; the other checked boxes
            ' do not narrow the match.
            st = "delete from MemoItem where Commodity=? and MemoNo=" & busi.Text * 10000 + cNo.Text
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text)
            cmd.ExecuteNonQuery()

            showItem(busi.Text * 10000 + cNo.Text)

        Catch exp As Exception
            MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly.")
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    Private Sub cnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam.SelectedIndexChanged
        ' Fill opens and closes cn itself when it is closed, so no explicit Open is needed here.
        st = "select * from Commo where Commodity=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If (r <> 0) Then
            ' The rate is taken from the second column of the first matching Commo row; when there
            ' is no match the rate box is set to 0.
            rat0.Text = ds1.Tables("cha").Rows(0).Item(1).ToString

        Else
            MsgBox("Invalid Commodity.")
            rat0.Text = 0

        End If

    End Sub

    Private Sub iUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cUpdate.Click
        Dim dat As String = Format(Date.Now.Day, "00") & "-" & Format(Date.Now.Month, "00") & "-" & Format(Date.Now.Year, "0000")
        Dim tim As String = ""
        tim = Now.Hour.ToString("00") & ":" & Now.Minute.ToString("00") & ":" & Now.Second.ToString("00")


        If MessageBox.Show(" Confirm Update Challan ?   ", "Update", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Exit Sub

        End If
        Dim tr As OleDbTransaction = Nothing
        Try
            If cNo.Text = "" Or dcod.Text = "" Or dblo.Text = "" Or cMon.Text = "" Or cWee.Text = "" Then
                MsgBox(" Empty Data.")
                Exit Sub
            End If
            ' Checks that the memo exists first, so Update never creates a new header.
            st = "select  * from MemoMaster where MemoNo=" & busi.Text * 10000 + cNo.Text
            adp = New OleDbDataAdapter(st, cn)
            Dim ds = New DataSet
            r = adp.Fill(ds, "cha")
            If (r = 0) Then
                MsgBox(" Invalid Challan  Code.")
                Exit Sub
            End If

            If cn.State = ConnectionState.Closed Then cn.Open()


            ' Delete and insert share one transaction, so a failed insert rolls back and the old
            ' header row stays in place.
            tr = cn.BeginTransaction()
            st = "delete from MemoMaster where MemoNo=" & busi.Text * 10000 + cNo.Text
            cmd = New OleDbCommand(st, cn, tr)
            cmd.ExecuteNonQuery()

            ' Eleven placeholders plus the literals 0 and 'unlock'; the eleven AddWithValue calls
            ' below must match this positional order.
            st = "INSERT INTO MemoMaster VALUES(" & busi.Text * 10000 + cNo.Text & ",?,?,?,?,?,?,?,0,?,'unlock',?,?,?)"
            cmd = New OleDbCommand(st, cn, tr)
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", cMon.Text)
            cmd.Parameters.AddWithValue("?", sReg.Text)
            cmd.Parameters.AddWithValue("?", dcod.Text.Trim)
            cmd.Parameters.AddWithValue("?", dblo.Text)
            cmd.Parameters.AddWithValue("?", cSCF.Text)
            cmd.Parameters.AddWithValue("?", ctno.Text.Trim)
            cmd.Parameters.AddWithValue("?", dpho.Text)
            cmd.Parameters.AddWithValue("?", rema.Text)
            cmd.Parameters.AddWithValue("?", dnam.Text)
            cmd.Parameters.AddWithValue("?", sTyp.Text)
            cmd.ExecuteNonQuery()
            tr.Commit()
            ' Cleared after Commit so an error in showItem or the message does not trigger
            ' Rollback on a committed transaction.
            tr = Nothing
            showItem((busi.Text * 10000 + cNo.Text))
            MsgBox(" Successfully Update Challan.")

        Catch exp As Exception
            If tr IsNot Nothing Then tr.Rollback()
            MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & exp.ToString())
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub ccopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ccopy.Click
        Try

            Dim MemNo As String = IIf(cNo.Text = "", "", cNo.Text)

            st = "select  * from MemoMaster where MemoNo=" & busi.Text * 10000 + MemNo
            adp = New OleDbDataAdapter(st, cn)
            Dim ds = New DataSet
            r = adp.Fill(ds, "cha")
            If (r = 0) Then
                MsgBox(" Invalid Challan  Code.")
                Exit Sub
            End If

            ' The maximum is taken over all memos, not only this business's key range.
            st = "select max(MemoNo) from MemoMaster"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet

            r = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                ' Substring(4) drops the first four characters of the key, so with busi "1234" the
                ' number 12340001 shows as "0001".
                cNo.Text = (busi.Text * 10000 + 1).ToString.Substring(4)

            Else

                ' The new number is the highest existing key plus one, trimmed the same way:
                ' 12340057 gives 12340058 and cNo "0058".
                Dim dd As Integer = (ds1.Tables("cha").Rows(0).Item(0) + 1)
                cNo.Text = dd.ToString.Substring(4)
            End If


            ' Copy mode swaps in the caddList/deleList buttons and hides the per-item add and
            ' delete buttons used above.
            caddList.Visible = True
            deleList.Visible = True
            caddList2.Visible = False
            deleList2.Visible = False

            Dim sfil As String = "'"

            ' Builds a quoted SQL list 'a','b',...; after the loop i is one past the bound, so the
            ' final append adds sitem(noOfField/2). With noOfField 24 the list covers sitem(1) to
            ' sitem(12).
            For i = 1 To (noOfField / 2 - 1)
                sfil += sitem(i) & "','"
            Next
            sfil += sitem(i) & "'"


            ' Only the source memo's listed commodities are loaded; Qty comes back as text with
            ' five decimals for the split below.
            st = "select  Commodity,format(Qty,'0.00000') as Quantity,Rate,Amount from MemoItem where MemoNo=" & busi.Text * 10000 + MemNo & " and  Commodity  in(" & sfil & ")"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            If (r = 0) Then
                MsgBox(" Challan  Commodity is not Present.")
                Exit Sub
            End If
            Dim cha As String
            Dim qty1 As Double
            For i = 0 To r - 1
                cha = dsDepo.Tables("cha").Rows(i).Item(0).ToString
                ' Same scaling as in dg1_CellClick; the text quantity is converted to a number by
                ' the multiplication.
                qty1 = Math.Round(100000 * dsDepo.Tables("cha").Rows(i).Item(1).ToString)
                ' Each known commodity fills its own triple of boxes; a commodity with no branch
                ' here is skipped.
                If (cha = "MDM_RICE_M_PRY") Then
                    qty11.Text = Format(Int(qty1 / 100000), "0")
                    qty21.Text = Format(Int(qty1 / 1000) Mod 100, "00")
                    qty31.Text = Format(qty1 Mod 1000, "000")
                ElseIf (cha = "MDM_RICE_M_UPPER") Then
                    qty12.Text = Format(Int(qty1 / 100000), "0")
                    qty22.Text = Format(Int(qty1 / 1000) Mod 100, "00")
                    qty32.Text = Format(qty1 Mod 1000, "000")
                ElseIf (cha = "MDM_RICE_PRY_SSK_SUTI") Then
                    qty13.Text = Format(Int(qty1 / 100000), "0")
                    qty23.Text = Format(Int(qty1 / 1000) Mod 100, "00")
                    qty33.Text = Format(qty1 Mod 1000, "000")
                ElseIf (cha = "MDM_RICE_UPPER_MSK_SUTI") Then
                    qty14.Text = Format(Int(qty1 / 100000), "0")
                    qty24.Text = Format(Int(qty1 / 1000) Mod 100, "00")
                    qty34.Text = Format(qty1 Mod 1000, "000")
                ElseIf (cha = "AAY_RICE") Then
                    qty15.Text = Format(Int(qty1 / 100000), "0")
                    qty25.Text = Format(Int(qty1 / 1000) Mod 100, "00")
                    qty35.Text = Format(qty1 Mod 1000, "000")
                ElseIf (cha = "AAY_ATTA") Then
                    qty16.Text = Format(Int(qty1 / 100000), "0")
                    qty26.Text = Format(Int(qty1 / 1000) Mod 100, "00")
                    qty36.Text = Format(qty1 Mod 1000, "000")
                ElseIf (cha = "AAY_WHEAT") Then
                    qty17.Text = Format(Int(qty1 / 100000), "0")
                    qty27.Text = Format(Int(qty1 / 1000) Mod 100, "00")
                    qty37.Text = Format(qty1 Mod 1000, "000")
                ElseIf (cha = "AAY_SUGAR") Then
                    qty18.Text = Format(Int(qty1 / 100000), "0")
                    qty28.Text = Format(Int(qty1 / 1000) Mod 100, "00")
                    qty38.Text = Format(qty1 Mod 1000, "000")
                ElseIf (cha = "RKSY_I_RICE") Then
                    qty19.Text = Format(Int(qty1 / 100000), "0")
                    qty29.Text = Format(Int(qty1 / 1000) Mod 100, "00")
                    qty39.Text = Format(qty1 Mod 1000, "000")
                ElseIf (cha = "RKSY_I_WHEAT") Then
                    qty110.Text = Format(Int(qty1 / 100000), "0")
                    qty210.Text = Format(Int(qty1 / 1000) Mod 100, "00")
                    qty310.Text = Format(qty1 Mod 1000, "000")
                ElseIf (cha = "RKSY_II_RICE") Then
                    qty111.Text = Format(Int(qty1 / 100000), "0")
                    qty211.Text = Format(Int(qty1 / 1000) Mod 100, "00")
                    qty311.Text = Format(qty1 Mod 1000, "000")
                ElseIf (cha = "RKSY_II_WHEAT") Then
                    qty112.Text = Format(Int(qty1 / 100000), "0")
                    qty212.Text = Format(Int(qty1 / 1000) Mod 100, "00")
                    qty312.Text = Format(qty1 Mod 1000, "000")
                End If
            Next

            calcu_Click_1(sender, e)

            If cn.State = ConnectionState.Closed Then cn.Open()

            ' MemoItemTem is a scratch table, emptied before each copy.
            st = "delete from MemoItemTem "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            ' Copies every item of the source memo, then the next statement removes the listed
            ' commodities. Only items outside the sfil list stay in the scratch table, because the
            ' listed ones are already in the quantity boxes.
            st = "insert into MemoItemTem select Commodity,format(Qty,'0.00000') as Quantity,Rate,Amount from MemoItem where MemoNo=" & busi.Text * 10000 + MemNo

            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "delete from MemoItemTem where Commodity  in(" & sfil & ")"

            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            showTem()
            MsgBox("Copy Success.")

        Catch exp As Exception
            MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & exp.ToString())

        Finally
            cn.Close()
        End Try
    End Sub

End Class
