' Records a cash memo for a dealer: item lines are staged in MemoItemTem, and the memo is then
' saved as a MemoMaster header with MemoItem lines. caddList_Click and deleList_Click add and
' remove staged rows, amt0_click works out a staged row's amount, and showTem shows running totals
' that also include the twelve fixed lines q1..q12 and amt1..amt12. SAVE_Click writes the header,
' the nonzero fixed lines and the staged rows in one transaction, empties the staging table, and
' then calls showItem to list what was saved. All methods share the form fields cn, st, adp, cmd,
' dsDepo and itm, and each handler that opens cn closes it again in its Finally block.
Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both SAVE and createIndvi run this handler. The memo number is busi * 10000 + cNo; VB turns
    ''' both strings into numbers, so busi "3" and cNo "42" give 30042.
    ''' </summary>
    Private Sub SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVE.Click, createIndvi.Click
        Dim pd As Integer, dsCash As DataSet
        st = "select * from dealer where Dname=? and DealerCode=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", dnam.Text.Trim)
        adp.SelectCommand.Parameters.AddWithValue("?", dcod.Text)
        dsCash = New DataSet
        pd = adp.Fill(dsCash, "com")
        ' No dealer row matches both the trimmed name and the code, so nothing is written.
        If pd = 0 Then
            MsgBox("School-No and School-Name not Matching.")
            Exit Sub
        End If
        ' calcu_Click_1 runs before the empty-field check, so it is called even when the save then
        ' stops.
        calcu_Click_1(sender, e)
        If cNo.Text = "" Or dcod.Text = "" Or dblo.Text = "" Or cMon.Text = "" Then MsgBox(" Empty Data.") : Exit Sub
        Dim dt As String, tm As String, grand As Double
        Dim tr As OleDb.OleDbTransaction = Nothing
        dt = Format(Date.Now.Day, "00") & "-" & Format(Date.Now.Month, "00") & "-" & Format(Date.Now.Year, "0000")
        tm = Now.Hour.ToString("00") & ":" & Now.Minute.ToString("00") & ":" & Now.Second.ToString("00")
        Try
            ' showItem and cStock_Click are called later while this connection is still open, and
            ' the Finally block closes it.
            If cn.State = ConnectionState.Closed Then cn.Open()
            tr = cn.BeginTransaction()
            ' OleDb binds "?" markers by position, so the AddWithValue calls below must stay in
            ' the table's column order. The literal 0 and 'unlock' fill the columns between the
            ' parameters.
            st = "INSERT INTO MemoMaster VALUES(" & (busi.Text * 10000) + cNo.Text & ",?,?,?,?,?,?,?,0,?,'unlock',?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn, tr)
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
            ' These inserts run in one transaction, so a later failure rolls back the rows written
            ' before it.
            cmd.ExecuteNonQuery()
            ' This reads as (Val(q1) = 0) = False, so only a nonzero fixed quantity is written.
            ' The quantity goes into the SQL as a five-decimal literal, and rate and amount are
            ' stored as 0. The eleven blocks below repeat this for q2..q12 with com2..com12.
            If Val(q1) = 0 = False Then
                st = "INSERT INTO MemoItem VALUES(" & (busi.Text * 10000) + cNo.Text & ",?," & Format(q1, "0.00000") & ",0,0)"
                cmd = New OleDb.OleDbCommand(st, cn, tr)
                cmd.Parameters.AddWithValue("?", com1.Text)
                cmd.ExecuteNonQuery()
            End If
            If Val(q2) = 0 = False Then
                st = "INSERT INTO MemoItem VALUES(" & (busi.Text * 10000) + cNo.Text & ",?," & Format(q2, "0.00000") & ",0,0)"
                cmd = New OleDb.OleDbCommand(st, cn, tr)
                cmd.Parameters.AddWithValue("?", com2.Text)
                cmd.ExecuteNonQuery()
            End If
            If Val(q3) = 0 = False Then
                st = "INSERT INTO MemoItem VALUES(" & (busi.Text * 10000) + cNo.Text & ",?," & Format(q3, "0.00000") & ",0,0)"
                cmd = New OleDb.OleDbCommand(st, cn, tr)
                cmd.Parameters.AddWithValue("?", com3.Text)
                cmd.ExecuteNonQuery()
            End If
            If Val(q4) = 0 = False Then
                st = "INSERT INTO MemoItem VALUES(" & (busi.Text * 10000) + cNo.Text & ",?," & Format(q4, "0.00000") & ",0,0)"
                cmd = New OleDb.OleDbCommand(st, cn, tr)
                cmd.Parameters.AddWithValue("?", com4.Text)
                cmd.ExecuteNonQuery()
            End If
            If Val(q5) = 0 = False Then
                st = "INSERT INTO MemoItem VALUES(" & (busi.Text * 10000) + cNo.Text & ",?," & Format(q5, "0.00000") & ",0,0)"
                cmd = New OleDb.OleDbCommand(st, cn, tr)
                cmd.Parameters.AddWithValue("?", com5.Text)
                cmd.ExecuteNonQuery()
            End If
            If Val(q6) = 0 = False Then
                st = "INSERT INTO MemoItem VALUES(" & (busi.Text * 10000) + cNo.Text & ",?," & Format(q6, "0.00000") & ",0,0)"
                cmd = New OleDb.OleDbCommand(st, cn, tr)
                cmd.Parameters.AddWithValue("?", com6.Text)
                cmd.ExecuteNonQuery()
            End If
            If Val(q7) = 0 = False Then
                st = "INSERT INTO MemoItem VALUES(" & (busi.Text * 10000) + cNo.Text & ",?," & Format(q7, "0.00000") & ",0,0)"
                cmd = New OleDb.OleDbCommand(st, cn, tr)
                cmd.Parameters.AddWithValue("?", com7.Text)
                cmd.ExecuteNonQuery()
            End If
            If Val(q8) = 0 = False Then
                st = "INSERT INTO MemoItem VALUES(" & (busi.Text * 10000) + cNo.Text & ",?," & Format(q8, "0.00000") & ",0,0)"
                cmd = New OleDb.OleDbCommand(st, cn, tr)
                cmd.Parameters.AddWithValue("?", com8.Text)
                cmd.ExecuteNonQuery()
            End If
            If Val(q9) = 0 = False Then
                st = "INSERT INTO MemoItem VALUES(" & (busi.Text * 10000) + cNo.Text & ",?," & Format(q9, "0.00000") & ",0,0)"
                cmd = New OleDb.OleDbCommand(st, cn, tr)
                cmd.Parameters.AddWithValue("?", com9.Text)
                cmd.ExecuteNonQuery()
            End If
            If Val(q10) = 0 = False Then
                st = "INSERT INTO MemoItem VALUES(" & (busi.Text * 10000) + cNo.Text & ",?," & Format(q10, "0.00000") & ",0,0)"
                cmd = New OleDb.OleDbCommand(st, cn, tr)
                cmd.Parameters.AddWithValue("?", com10.Text)
                cmd.ExecuteNonQuery()
            End If
            If Val(q11) = 0 = False Then
                st = "INSERT INTO MemoItem VALUES(" & (busi.Text * 10000) + cNo.Text & ",?," & Format(q11, "0.00000") & ",0,0)"
                cmd = New OleDb.OleDbCommand(st, cn, tr)
                cmd.Parameters.AddWithValue("?", com11.Text)
                cmd.ExecuteNonQuery()
            End If
            If Val(q12) = 0 = False Then
                st = "INSERT INTO MemoItem VALUES(" & (busi.Text * 10000) + cNo.Text & ",?," & Format(q12, "0.00000") & ",0,0)"
                cmd = New OleDb.OleDbCommand(st, cn, tr)
                cmd.Parameters.AddWithValue("?", com12.Text)
                cmd.ExecuteNonQuery()
            End If
            st = "select  * from MemoItemTem"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ' OleDb needs every command on a connection with an open transaction to be enlisted in
            ' it, or Fill throws.
            adp.SelectCommand.Transaction = tr
            dsDepo = New DataSet
            itm = adp.Fill(dsDepo, "cha")
            grand = 0.0
            ' Temporary rows are copied column by column in table order, each in its own Try. A bad
            ' row shows a message and abandons the whole save, so the memo is not kept without it.
            For i = 0 To itm - 1
                Dim icode As String, ch As String, qty As String, rat As String
                ' The staging columns are commodity, quantity, rate and amount, in the order
                ' caddList_Click inserts them. Despite their names, ch holds the quantity and rat
                ' holds the amount.
                icode = dsDepo.Tables("cha").Rows(i).Item(0).ToString
                ch = dsDepo.Tables("cha").Rows(i).Item(1).ToString
                qty = dsDepo.Tables("cha").Rows(i).Item(2).ToString
                rat = dsDepo.Tables("cha").Rows(i).Item(3).ToString
                Try
                    ' A staged row whose quantity is zero or negative is skipped rather than
                    ' saved.
                    If Val(ch) <= 0.0 Then Continue For
                    st = "INSERT INTO MemoItem VALUES(" & (busi.Text * 10000) + cNo.Text & ",?,?,?,?)"
                    cmd = New OleDb.OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", icode)
                    cmd.Parameters.AddWithValue("?", CDbl(ch))
                    cmd.Parameters.AddWithValue("?", CDbl(qty))
                    cmd.Parameters.AddWithValue("?", CDbl(rat))
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(cnam.Text & ex.ToString)
                    Throw
                End Try
            Next
            ' The temporary list is emptied only after every row is copied.
            st = "delete from MemoItemTem"
            cmd = New OleDb.OleDbCommand(st, cn, tr)
            cmd.ExecuteNonQuery()
            tr.Commit()
            ' Clearing tr after the commit keeps the outer Catch from rolling back a committed
            ' transaction if showItem or cStock_Click throws.
            tr = Nothing
            Call showItem((busi.Text * 10000) + cNo.Text)
            cStock_Click(sender, e)
        Catch ex As Exception
            ' Any failure, such as a duplicate memo number, undoes the header and every item
            ' written so far.
            If tr IsNot Nothing Then tr.Rollback()
            MsgBox("Already Exist Challan. Check Properly." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' ddd is the memo number as text, and it is converted with CDbl for the query. The query
    ''' returns Qty and Amount already formatted as text, and the loop converts them back to Double
    ''' when it sums them.
    ''' </summary>
    Sub showItem(ByVal ddd As String)
        Try
            st = "select  Commodity,format(Qty,'0.00000') as Quantity,Rate,format(Amount,'0.00') as Amt from MemoItem where MemoNo=? order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(ddd))
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            itm = adp.Fill(dsDepo, "cha")
            ' co shows the number of saved lines.
            co.Text = itm
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim qty As Double = 0.0, amt As Double = 0.0, wheat As Double = 0.0, aa As Integer, rice As Double = 0.0, sugar As Double = 0.0, otherw As Double = 0.0
            For i = 0 To itm - 1
                qty = qty + dsDepo.Tables("cha").Rows(i).Item(1).ToString
                amt = amt + dsDepo.Tables("cha").Rows(i).Item(3).ToString
                Dim ch As String
                ch = dsDepo.Tables("cha").Rows(i).Item(0).ToString
                ' Names are matched by substring, so a name holding both WHEAT and ATTA is added
                ' to both toA and toW.
                If ch.Contains("ATTA") Then wheat = wheat + dsDepo.Tables("cha").Rows(i).Item(1).ToString
                If ch.Contains("RICE") Then rice = rice + dsDepo.Tables("cha").Rows(i).Item(1).ToString
                If ch.Contains("SUGAR") Then sugar = sugar + dsDepo.Tables("cha").Rows(i).Item(1).ToString
                If ch.Contains("WHEAT") Then otherw = otherw + dsDepo.Tables("cha").Rows(i).Item(1).ToString
            Next
            ' This splits the total into the whole part and then two and three fractional digits,
            ' matching how quantities are built from three boxes. For 2.34567 it gives 234567,
            ' shown as "2", "34" and "567". A total above about 21474.8 does not fit the Integer
            ' and ends in the Catch.
            aa = 100000 * qty
            totqty11.Text = Format(Int(aa / 100000), "0")
            totqty21.Text = Format((Int(aa / 1000) Mod 100), "00")
            totqty31.Text = Format((aa Mod 1000), "000")
            gtot.Text = Format(amt, "0.00")
            toA.Text = Format(wheat, "0.00000")
            toR.Text = Format(rice, "0.00000")
            toS.Text = Format(sugar, "0.00000")
            toW.Text = Format(otherw, "0.00000")
            ' After a save, the staging add and delete buttons are hidden and caddList2 and
            ' deleList2 are shown in their place.
            caddList.Visible = False
            deleList.Visible = False
            caddList2.Visible = True
            deleList2.Visible = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub caddList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles caddList.Click
        Try
            ' All four fields must be filled, including rate and amount.
            If cnam.Text = "" Or amt0.Text = "" Or rat0.Text = "" Or qty20.Text = "" Then : MsgBox("Empty Data.") : Exit Sub : End If
            Dim gram As Double, kg As Double, mon As Double, qq As Double
            mon = IIf(qty10.Text = "", 0, qty10.Text)
            kg = IIf(qty20.Text = "", 0, qty20.Text)
            gram = IIf(qty30.Text = "", 0, qty30.Text)
            ' The three boxes are packed into one number: the whole part, two digits for the
            ' second box and three for the third. For example, 2, 34 and 567 give 2.34567. If the
            ' second box is 100 or more, it carries into the whole part: 120 adds 1.2.
            qq = mon + ((kg * 1000 + gram) / 100000)
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The row is inserted without a transaction and stays in MemoItemTem until SAVE_Click
            ' copies it and deletes the staging rows.
            st = "INSERT INTO MemoItemTem VALUES(?," & Format(qq, "0.00000") & ",?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text)
            cmd.Parameters.AddWithValue("?", CDbl(rat0.Text))
            ' The amount is stored as entered, or as last computed by amt0_click. It is not
            ' recomputed from the current quantity and rate.
            cmd.Parameters.AddWithValue("?", CDbl(amt0.Text.Trim))
            cmd.ExecuteNonQuery()
            Call showTem()
        Catch ex As Exception
            MsgBox("Duplicate Challan or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fill opens a closed connection itself and closes it again, so this can run without opening
    ''' cn first.
    ''' </summary>
    Public Sub showTem()
        Dim qty As Double, amt As Double, aa As Double
        st = "select * from MemoItemTem"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        Dim dsTem As New DataSet
        Dim cnt As Integer = adp.Fill(dsTem, "cha")
        co.Text = cnt
        dg1.DataSource = dsTem
        dg1.DataMember = "cha"
        qty = 0.0
        amt = 0.0
        For n As Integer = 0 To cnt - 1
            qty = qty + dsTem.Tables("cha").Rows(n).Item(1).ToString
            amt = amt + dsTem.Tables("cha").Rows(n).Item(3).ToString
        Next
        ' The twelve fixed lines are added to the staged totals, so the display covers the whole
        ' memo before it is saved.
        qty = qty + (q1 + q2 + q3 + q4 + q5 + q6 + q7 + q8 + q9 + q10 + q11 + q12)
        amt = amt + (Val(amt1.Text) + Val(amt2.Text) + Val(amt3.Text) + Val(amt4.Text) + Val(amt5.Text) + Val(amt6.Text) + Val(amt7.Text) + Val(amt8.Text) + Val(amt9.Text) + Val(amt10.Text) + Val(amt11.Text) + Val(amt12.Text))
        ' Math.Round removes floating-point error before the split below, so 2.34567 becomes
        ' 234567 and is shown as "2", "34" and "567".
        aa = Math.Round(100000 * qty)
        totqty11.Text = Format(Int(aa / 100000), "0")
        totqty21.Text = Format((Int(aa / 1000) Mod 100), "00")
        totqty31.Text = Format((aa Mod 1000), "000")
        gtot.Text = Format(amt, "0.00")
    End Sub
    Private Sub amt11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt11.TextChanged
    End Sub

    Private Sub amt0_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt0.Click
        Try
            Dim gram As Double, kg As Double, mon As Double
            mon = IIf(qty10.Text = "", 0, qty10.Text)
            kg = IIf(qty20.Text = "", 0, qty20.Text)
            gram = IIf(qty30.Text = "", 0, qty30.Text)
            ' q0 is packed the same way as in caddList_Click, so the rate counts per whole unit.
            ' For example, 2.34567 at rate 100 shows "234.57".
            q0 = mon + ((kg * 1000 + gram) / 100000)
            amt0.Text = Format(q0 * rat0.Text, "0.00")
        Catch ex As Exception
            ' An empty or non-numeric box, such as rat0, makes a conversion throw and lands here.
            MsgBox("Empty Data.")
        End Try
    End Sub

    Private Sub deleList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleList.Click
        Try
            ' The same four-field check as when adding applies, though only the commodity name
            ' picks the rows.
            If cnam.Text = "" Or amt0.Text = "" Or rat0.Text = "" Or qty20.Text = "" Then : MsgBox("Empty Data.") : Exit Sub : End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Every staged row with this commodity name is removed, not just one.
            st = "delete from MemoItemTem where Commodity=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text)
            cmd.ExecuteNonQuery()
            Call showTem()
        Catch ex As Exception
            MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly.")
        Finally
            cn.Close()
        End Try
    End Sub

End Class
