' Edits stored cash memos, each keyed by a memo number built as busi*10000 + cNo, in the master
' table MemoMasterDele and the item table MemoItemDele, using OleDb on the shared connection cn. A
' grid click loads one item into the entry fields and splits its quantity across three text boxes;
' the add and delete buttons write the item back, rebuilding the quantity from those boxes, and
' then call showItem to refresh. The update button rewrites the master row inside a transaction.
' The copy button loads a memo's items into fixed per-commodity quantity boxes, assigns the next
' memo number, and stages the remaining items in MemoItemDeleTem. The shared fields st, cmd, adp,
' ds1 and r are reused by each handler, and every handler that opens cn closes it in Finally.
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class CashMemoCancel
    Inherits System.Windows.Forms.Form




    Private Sub dg1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick

        Try
            ' Header clicks (negative row index) and the grid's last row are refused, so only rows
            ' above the last one are loaded into the entry fields.
            If e.RowIndex < 0 Or (e.RowIndex = dg1.RowCount - 1) Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub

            End If
            cnam.Text = dg1.Rows(e.RowIndex).Cells(0).Value
            rat0.Text = dg1.Rows(e.RowIndex).Cells(2).Value
            amt0.Text = dg1.Rows(e.RowIndex).Cells(3).Value

            Dim nqt As Double
            ' The quantity is scaled to an integer of hundred-thousandths and split into a whole
            ' part and two digit groups. For example, 12.34567 gives 1234567, so qty10=12,
            ' qty20=1234 Mod 100=34 and qty30=567. caddList2_Click reverses this split.
            nqt = Math.Round(100000 * (dg1.Rows(e.RowIndex).Cells(1).Value))
            qty10.Text = Format(Int(nqt / (100000)), "0")
            qty20.Text = Format(Int(nqt / (1000)) Mod 100, "00")
            qty30.Text = Format(nqt Mod 1000, "000")


        Catch ex As Exception
            MsgBox(" Database error." & ex.ToString)

        Finally
        End Try
    End Sub

    Private Sub gtot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gtot.TextChanged
        ' w is cleared first so cinw1 shows only what nct writes into w for this total. Val and
        ' Int drop any fraction, so 1250.75 is passed as 1250. Empty text exits and leaves cinw1
        ' and depoAmt unchanged.
        w = ""
        If gtot.Text = "" Then
            Exit Sub
        End If
        nct(CInt(Int(Val(gtot.Text))))

        cinw1.Text = w
        depoAmt.Text = gtot.Text
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The memo number combines busi and cNo; for example, busi 12 and cNo 34 give 120034.
        ' Every query here uses the same formula, so cNo must stay below 10000 to keep numbers of
        ' different busi values apart.
        showItem(CDbl(busi.Text) * 10000 + CDbl(cNo.Text))

    End Sub
    Private Sub caddList2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles caddList2.Click
        Try

            Dim pr, qu1, qu2, qu3 As Double

            ' qty20 is required here, while qty10 and qty30 fall back to 0 below when blank.
            If cnam.Text = "" Or amt0.Text = "" Or rat0.Text = "" Or qty20.Text = "" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If

            qu1 = IIf(qty10.Text = "", 0, qty10.Text)
            qu2 = IIf(qty20.Text = "", 0, qty20.Text)
            qu3 = IIf(qty30.Text = "", 0, qty30.Text)
            ' Rebuilds the decimal quantity as the inverse of the grid split: 12, 34 and 567 give
            ' 12 + 34567/100000 = 12.34567. qty20 holds two digits and qty30 three; larger entries
            ' carry into higher places.
            pr = qu1 + ((qu2 * 1000 + qu3) / 100000)

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If


            ' The memo number and quantity are written into the SQL text, while commodity, rate
            ' and amount go through OleDb positional parameters. These bind by order, so the
            ' AddWithValue calls must follow the order of the ? marks, and the VALUES list must
            ' match the table's column order because no column names are given.
            st = "INSERT INTO MemoItemDele VALUES(" & CDbl(busi.Text) * 10000 + CDbl(cNo.Text) _
                & ",?," & Format(pr, "0.00000") _
                & ",?,?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text)
            cmd.Parameters.AddWithValue("?", CDbl(rat0.Text))
            cmd.Parameters.AddWithValue("?", CDbl(amt0.Text.Trim))
            cmd.ExecuteNonQuery()

            ' Refreshes the item view after the insert. On any failure, including a duplicate key,
            ' the Catch shows the exception text and Finally closes cn.
            showItem(CDbl(busi.Text) * 10000 + CDbl(cNo.Text))

        Catch ex As Exception
            MsgBox("Duplicate Challan or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()

        End Try
    End Sub
    Private Sub deleList2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleList2.Click
        Try

            If cnam.Text = "" Or amt0.Text = "" Or rat0.Text = "" Or qty20.Text = "" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' Deletes every item row of the current memo with the selected commodity, whatever its
            ' quantity, rate or amount. The check above still requires those fields, although only
            ' cnam is used.
            st = "delete from MemoItemDele where Commodity=?" _
                 & " and MemoNo=" & CDbl(busi.Text) * 10000 + CDbl(cNo.Text)
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text)
            cmd.ExecuteNonQuery()

            showItem(CDbl(busi.Text) * 10000 + CDbl(cNo.Text))

        Catch ex As Exception
            MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly.")
        Finally
            cn.Close()
        End Try
    End Sub
    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub


    Private Sub cnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam.SelectedIndexChanged
        ' Looks up the selected commodity and takes column index 1 of its Commo row as the rate.
        ' Fill opens and closes cn itself when it is closed, so no explicit Open is needed here.
        st = "select * from Commo where Commodity=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            ' If several rows match, only the first is used. If none match, the rate is set to 0
            ' after the message.
            rat0.Text = ds1.Tables("cha").Rows(0).Item(1).ToString
        Else
            MsgBox("Invalid Commodity.")
            rat0.Text = 0
        End If
    End Sub


    '*****************************************************************
    Private Sub iUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cUpdate.Click

        Dim curdate As String = Format(DateTime.Now.Day, "00") & "-" & Format(DateTime.Now.Month, "00") & "-" & Format(DateTime.Now.Year, "0000")


        Dim curtimeP As String = Now.Hour.ToString("00") & ":" & (Now.Minute).ToString("00") & ":" & Now.Second.ToString("00")

        If MessageBox.Show(" Confirm Update Challan ?   ", "Update", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If

        Dim ds2 As DataSet
        Dim tr As OleDbTransaction = Nothing
        Try


            If cNo.Text = "" Or dcod.Text = "" Or dblo.Text = "" Or cMon.Text = "" Or cWee.Text = "" Then
                MsgBox(" Empty Data.")
                Exit Sub
            End If


            ' The existence check runs through Fill before any transaction starts, so a missing
            ' memo exits without touching data.
            st = "select  * from MemoMasterDele where MemoNo=" & CDbl(busi.Text) * 10000 + CDbl(cNo.Text)


            adp = New OleDbDataAdapter(st, cn)
            ds2 = New DataSet
            r = adp.Fill(ds2, "cha")
            If r = 0 Then
                MsgBox(" Invalid Challan  Code.")
                Exit Sub
            End If


            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The master row is replaced by a delete followed by an insert in one transaction, so
            ' if the insert fails the Catch rolls back and the original row remains.
            tr = cn.BeginTransaction()
            st = "delete from MemoMasterDele where MemoNo=" & CDbl(busi.Text) * 10000 + CDbl(cNo.Text)
            cmd = New OleDbCommand(st, cn, tr)
            cmd.ExecuteNonQuery()


            ' Values are positional with no column list: the memo number, seven parameters, a
            ' literal 0, one parameter, the literal 'unlock', then three parameters. The eleven
            ' AddWithValue calls below must stay in this order.
            st = "INSERT INTO MemoMasterDele VALUES(" & CDbl(busi.Text) * 10000 + CDbl(cNo.Text) & "," _
                & "?,?,?,?,?,?,?," _
                & "0" & ",?," _
                & "'unlock'" & ",?,?,?)"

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
            ' Clearing tr after Commit keeps the Catch from calling Rollback on a committed
            ' transaction if showItem or the message then throws.
            tr = Nothing
            showItem(CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
            MsgBox(" Successfully Update Challan.")

        Catch ex As Exception
            If tr IsNot Nothing Then
                tr.Rollback()
            End If
            MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly.")
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub ccopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ccopy.Click


        Dim ds2 As DataSet = Nothing
        Try

            Dim temCno As String = IIf(cNo.Text = "", "", cNo.Text)
            Dim noB As Integer
            Dim sitemT As String
            Dim citem As String
            Dim qt1 As Double
            ' The source memo is the one currently in cNo. Its number is kept in temCno because
            ' cNo is overwritten below with the new number.
            st = "select  * from MemoMasterDele where MemoNo=" & CDbl(busi.Text) * 10000 + CDbl(temCno)
            adp = New OleDbDataAdapter(st, cn)
            ds2 = New DataSet
            r = adp.Fill(ds2, "cha")
            If r = 0 Then
                MsgBox(" Invalid Challan  Code.")
                Exit Sub
            End If

            ' The next number is the largest MemoNo in the whole table plus one, not per busi; an
            ' empty table gives busi*10000+1. Substring(4) keeps the characters after the first
            ' four, so 120035 becomes "35" and, with busi 12 on an empty table, 120001 becomes
            ' "01".
            st = "select max(MemoNo) from MemoMasterDele"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then

                cNo.Text = (CDbl(busi.Text) * 10000 + 1).ToString.Substring(4)

            Else
                noB = ds1.Tables("cha").Rows(0).Item(0) + 1
                cNo.Text = noB.ToString.Substring(4)
            End If
            ' Swaps the button sets: caddList and deleList become visible, and caddList2 and
            ' deleList2 are hidden.
            caddList.Visible = True
            deleList.Visible = True
            caddList2.Visible = False
            deleList2.Visible = False

            ' Builds a quoted, comma-separated IN list from sitem(1) through sitem(noOfField/2).
            ' After the loop, i sits one past its last bound, so the final item is appended
            ' without a trailing comma; noOfField 6 gives 'sitem(1)','sitem(2)','sitem(3)'.
            sitemT = "'"
            For i = 1 To noOfField / 2 - 1
                sitemT = sitemT & sitem(i) & "','"
            Next

            sitemT = sitemT & sitem(i) & "'"
            ' Qty is formatted to five decimals in the query so the split below works on a
            ' fixed-precision value.
            st = "select  Commodity,format(Qty,'0.00000') as Quantity,Rate,Amount from MemoItemDele where MemoNo=" _
                                    & CDbl(busi.Text) * 10000 + CDbl(temCno) _
                                    & " and  Commodity  in(" & sitemT & ")"

            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            If r = 0 Then
                MsgBox(" Challan  Commodity is not Present.")
                Exit Sub
            End If

            ' Each returned commodity fills its own trio of quantity boxes using the same split as
            ' dg1_CellClick. Commodities with no matching branch are skipped, and boxes of
            ' commodities not returned keep their previous text.
            For i = 0 To r - 1
                citem = dsDepo.Tables("cha").Rows(i).Item(0).ToString
                qt1 = Math.Round(100000 * CDbl(dsDepo.Tables("cha").Rows(i).Item(1).ToString))

                If citem = "MDM_RICE_M_PRY" Then
                    qty11.Text = Format(Int(qt1 / (100000)), "0")
                    qty21.Text = Format(Int(qt1 / (1000)) Mod 100, "00")
                    qty31.Text = Format(qt1 Mod 1000, "000")
                ElseIf citem = "MDM_RICE_M_UPPER" Then
                    qty12.Text = Format(Int(qt1 / (100000)), "0")
                    qty22.Text = Format(Int(qt1 / (1000)) Mod 100, "00")
                    qty32.Text = Format(qt1 Mod 1000, "000")
                ElseIf citem = "MDM_RICE_PRY_SSK_SUTI" Then
                    qty13.Text = Format(Int(qt1 / (100000)), "0")
                    qty23.Text = Format(Int(qt1 / (1000)) Mod 100, "00")
                    qty33.Text = Format(qt1 Mod 1000, "000")
                ElseIf citem = "MDM_RICE_UPPER_MSK_SUTI" Then
                    qty14.Text = Format(Int(qt1 / (100000)), "0")
                    qty24.Text = Format(Int(qt1 / (1000)) Mod 100, "00")
                    qty34.Text = Format(qt1 Mod 1000, "000")
                ElseIf citem = "AAY_RICE" Then
                    qty15.Text = Format(Int(qt1 / (100000)), "0")
                    qty25.Text = Format(Int(qt1 / (1000)) Mod 100, "00")
                    qty35.Text = Format(qt1 Mod 1000, "000")
                ElseIf citem = "AAY_ATTA" Then
                    qty16.Text = Format(Int(qt1 / (100000)), "0")
                    qty26.Text = Format(Int(qt1 / (1000)) Mod 100, "00")
                    qty36.Text = Format(qt1 Mod 1000, "000")
                ElseIf citem = "AAY_WHEAT" Then
                    qty17.Text = Format(Int(qt1 / (100000)), "0")
                    qty27.Text = Format(Int(qt1 / (1000)) Mod 100, "00")
                    qty37.Text = Format(qt1 Mod 1000, "000")
                ElseIf citem = "AAY_SUGAR" Then
                    qty18.Text = Format(Int(qt1 / (100000)), "0")
                    qty28.Text = Format(Int(qt1 / (1000)) Mod 100, "00")
                    qty38.Text = Format(qt1 Mod 1000, "000")
                ElseIf citem = "RKSY_I_RICE" Then
                    qty19.Text = Format(Int(qt1 / (100000)), "0")
                    qty29.Text = Format(Int(qt1 / (1000)) Mod 100, "00")
                    qty39.Text = Format(qt1 Mod 1000, "000")
                ElseIf citem = "RKSY_I_WHEAT" Then
                    qty110.Text = Format(Int(qt1 / (100000)), "0")
                    qty210.Text = Format(Int(qt1 / (1000)) Mod 100, "00")
                    qty310.Text = Format(qt1 Mod 1000, "000")
                ElseIf citem = "RKSY_II_RICE" Then
                    qty111.Text = Format(Int(qt1 / (100000)), "0")
                    qty211.Text = Format(Int(qt1 / (1000)) Mod 100, "00")
                    qty311.Text = Format(qt1 Mod 1000, "000")
                ElseIf citem = "RKSY_II_WHEAT" Then
                    qty112.Text = Format(Int(qt1 / (100000)), "0")
                    qty212.Text = Format(Int(qt1 / (1000)) Mod 100, "00")
                    qty312.Text = Format(qt1 Mod 1000, "000")

                End If


            Next
            ' calcu_Click_1 runs only after all boxes are filled, so it sees the copied
            ' quantities.
            calcu_Click_1(sender, e)


            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' MemoItemDeleTem is emptied, filled with every item of the source memo, then stripped
            ' of the commodities in the IN list. This leaves only items without a fixed box for
            ' showTem to display.
            st = "delete from MemoItemDeleTem "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "insert into MemoItemDeleTem select Commodity,format(Qty,'0.00000') as Quantity,Rate,Amount from MemoItemDele where MemoNo=" _
                    & CDbl(busi.Text) * 10000 + CDbl(temCno)
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "delete from MemoItemDeleTem where Commodity  in(" & sitemT & ")"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            showTem()
            MsgBox("Copy Success.")
        Catch ex As Exception
            MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

End Class
