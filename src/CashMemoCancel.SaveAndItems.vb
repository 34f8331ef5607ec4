' Handles memo entry on the CashMemoCancel form. Line items are staged one at a time in
' MemoItemDeleTem: caddList_Click adds a row, deleList_Click removes rows and showTem re-totals
' the grid. SAVE_Click then writes the header, the nonzero q1..q12 lines and every staged row into
' MemoMasterDele and MemoItemDele inside one OleDb transaction, and clears the staging table.
' Quantities are entered as three text parts that are packed into one Double with five decimals,
' and showItem and showTem unpack their totals the same way. All methods share the form's cn
' connection and the st, cmd, adp and dsDepo fields, so each opens cn only when it is closed.
Imports System.Data.OleDb

Partial Public Class CashMemoCancel
    Inherits Form

    Private Sub SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVE.Click, createIndvi.Click
        ' Runs calcu_Click_1 first, so whatever it recomputes is in place before the empty-field
        ' check and the inserts.
        calcu_Click_1(sender, e)
        ' VB Or evaluates all four tests; any blank field stops the save before the connection is
        ' touched.
        If (cNo.Text = "" Or dcod.Text = "" Or dblo.Text = "" Or cMon.Text = "") Then
            MsgBox(" Empty Data.")
        Else

            Dim cdat0 As String
            Dim cdate1(4) As String
            Dim ctime0 As String
            Dim ctime1(4) As String
            cdate1(0) = Format(Date.Now.Day, "00")
            cdate1(1) = "-"
            cdate1(2) = Format(Date.Now.Month, "00")
            cdate1(3) = "-"
            cdate1(4) = Format(Date.Now.Year, "0000")
            cdat0 = cdate1(0) & cdate1(1) & cdate1(2) & cdate1(3) & cdate1(4)

            ctime1(0) = Now.Hour.ToString("00")
            ctime1(1) = ":"
            ctime1(2) = Now.Minute.ToString("00")
            ctime1(3) = ":"
            ctime1(4) = Now.Second.ToString("00")
            ctime0 = ctime1(0) & ctime1(1) & ctime1(2) & ctime1(3) & ctime1(4)

            ' Declared outside the Try so the Catch can tell whether a transaction was begun and
            ' must be rolled back.
            Dim tr As OleDbTransaction = Nothing
            Try
                If cn.State = ConnectionState.Closed Then cn.Open()
                tr = cn.BeginTransaction()
                ' OleDb binds ? markers by position, not by name, so the twelve AddWithValue calls
                ' below must stay in the table's column order; the ninth and tenth values are
                ' fixed here as 0 and 'unlock'.
                st = "INSERT INTO MemoMasterDele VALUES(?,?,?,?,?,?,?,?,0,?,'unlock',?,?,?)"
                cmd = New OleDbCommand(st, cn, tr)
                ' The memo key is busi × 10000 + cNo; for example, busi 3 and cNo 125 give 30125.
                ' The same expression keys every item row and the showItem call, so they must
                ' change together. CDbl throws on non-numeric text, which ends in the outer Catch.
                cmd.Parameters.AddWithValue("?", CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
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

                ' Val gives 0 for empty or non-numeric text, so only nonzero quantities among
                ' q1..q12 are stored, each paired with the matching com box as commodity and with
                ' the last two columns written as 0.
                If Val(q1) <> 0 Then
                    st = "INSERT INTO MemoItemDele VALUES(?,?,?,0,0)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
                    cmd.Parameters.AddWithValue("?", com1.Text)
                    ' Formatting to five places and converting back rounds the quantity to
                    ' 0.00001; for example, 2.345678 is stored as 2.34568.
                    cmd.Parameters.AddWithValue("?", CDbl(Format(q1, "0.00000")))
                    cmd.ExecuteNonQuery()
                End If
                If Val(q2) <> 0 Then
                    st = "INSERT INTO MemoItemDele VALUES(?,?,?,0,0)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
                    cmd.Parameters.AddWithValue("?", com2.Text)
                    cmd.Parameters.AddWithValue("?", CDbl(Format(q2, "0.00000")))
                    cmd.ExecuteNonQuery()
                End If
                If Val(q3) <> 0 Then
                    st = "INSERT INTO MemoItemDele VALUES(?,?,?,0,0)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
                    cmd.Parameters.AddWithValue("?", com3.Text)
                    cmd.Parameters.AddWithValue("?", CDbl(Format(q3, "0.00000")))
                    cmd.ExecuteNonQuery()
                End If
                If Val(q4) <> 0 Then
                    st = "INSERT INTO MemoItemDele VALUES(?,?,?,0,0)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
                    cmd.Parameters.AddWithValue("?", com4.Text)
                    cmd.Parameters.AddWithValue("?", CDbl(Format(q4, "0.00000")))
                    cmd.ExecuteNonQuery()
                End If
                If Val(q5) <> 0 Then
                    st = "INSERT INTO MemoItemDele VALUES(?,?,?,0,0)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
                    cmd.Parameters.AddWithValue("?", com5.Text)
                    cmd.Parameters.AddWithValue("?", CDbl(Format(q5, "0.00000")))
                    cmd.ExecuteNonQuery()
                End If
                If Val(q6) <> 0 Then
                    st = "INSERT INTO MemoItemDele VALUES(?,?,?,0,0)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
                    cmd.Parameters.AddWithValue("?", com6.Text)
                    cmd.Parameters.AddWithValue("?", CDbl(Format(q6, "0.00000")))
                    cmd.ExecuteNonQuery()
                End If
                If Val(q7) <> 0 Then
                    st = "INSERT INTO MemoItemDele VALUES(?,?,?,0,0)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
                    cmd.Parameters.AddWithValue("?", com7.Text)
                    cmd.Parameters.AddWithValue("?", CDbl(Format(q7, "0.00000")))
                    cmd.ExecuteNonQuery()
                End If
                If Val(q8) <> 0 Then
                    st = "INSERT INTO MemoItemDele VALUES(?,?,?,0,0)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
                    cmd.Parameters.AddWithValue("?", com8.Text)
                    cmd.Parameters.AddWithValue("?", CDbl(Format(q8, "0.00000")))
                    cmd.ExecuteNonQuery()
                End If
                If Val(q9) <> 0 Then
                    st = "INSERT INTO MemoItemDele VALUES(?,?,?,0,0)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
                    cmd.Parameters.AddWithValue("?", com9.Text)
                    cmd.Parameters.AddWithValue("?", CDbl(Format(q9, "0.00000")))
                    cmd.ExecuteNonQuery()
                End If
                If Val(q10) <> 0 Then
                    st = "INSERT INTO MemoItemDele VALUES(?,?,?,0,0)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
                    cmd.Parameters.AddWithValue("?", com10.Text)
                    cmd.Parameters.AddWithValue("?", CDbl(Format(q10, "0.00000")))
                    cmd.ExecuteNonQuery()
                End If
                If Val(q11) <> 0 Then
                    st = "INSERT INTO MemoItemDele VALUES(?,?,?,0,0)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
                    cmd.Parameters.AddWithValue("?", com11.Text)
                    cmd.Parameters.AddWithValue("?", CDbl(Format(q11, "0.00000")))
                    cmd.ExecuteNonQuery()
                End If
                If Val(q12) <> 0 Then
                    st = "INSERT INTO MemoItemDele VALUES(?,?,?,0,0)"
                    cmd = New OleDbCommand(st, cn, tr)
                    cmd.Parameters.AddWithValue("?", CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
                    cmd.Parameters.AddWithValue("?", com12.Text)
                    cmd.Parameters.AddWithValue("?", CDbl(Format(q12, "0.00000")))
                    cmd.ExecuteNonQuery()
                End If

                ' Staged rows are read in the column order caddList_Click writes them: commodity,
                ' quantity, rate, amount.
                st = "select  * from MemoItemDeleTem"
                adp = New OleDbDataAdapter(st, cn)
                ' A command on a connection with a pending OleDb transaction must be enlisted in
                ' that transaction, or Fill throws.
                adp.SelectCommand.Transaction = tr
                dsDepo = New DataSet()
                r = adp.Fill(dsDepo, "cha")
                Dim itm As String
                Dim q0 As String
                Dim r0 As String
                Dim a0 As String
                Dim tq As Double = 0
                For i = 0 To r - 1
                    itm = dsDepo.Tables("cha").Rows(i)(0).ToString
                    q0 = dsDepo.Tables("cha").Rows(i)(1).ToString
                    r0 = dsDepo.Tables("cha").Rows(i)(2).ToString
                    a0 = dsDepo.Tables("cha").Rows(i)(3).ToString
                    ' A bad row is reported and the whole save is abandoned, so the memo is not
                    ' kept without that row.
                    Try
                        ' Staged rows whose quantity is zero, negative or non-numeric are skipped
                        ' rather than copied.
                        If Val(q0) <= 0 Then Continue For
                        st = "INSERT INTO MemoItemDele VALUES(?,?,?,?,?)"
                        cmd = New OleDbCommand(st, cn, tr)
                        cmd.Parameters.AddWithValue("?", CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
                        cmd.Parameters.AddWithValue("?", itm)
                        cmd.Parameters.AddWithValue("?", CDbl(q0))
                        cmd.Parameters.AddWithValue("?", CDbl(r0))
                        cmd.Parameters.AddWithValue("?", CDbl(a0))
                        cmd.ExecuteNonQuery()

                    Catch ex As Exception
                        MsgBox(cnam.Text & ex.ToString)
                        Throw
                    End Try
                Next



                ' The staging table is cleared in the same transaction, so a rollback restores the
                ' staged rows too and the user can save again.
                st = "delete from MemoItemDeleTem"
                cmd = New OleDbCommand(st, cn, tr)
                cmd.ExecuteNonQuery()
                tr.Commit()
                ' Cleared after Commit so that a later failure in showItem or cStock_Click does
                ' not try to roll back a committed transaction.
                tr = Nothing
                ' cn is still open here; showItem's Fill uses it, and the Finally closes it
                ' afterwards.
                showItem(CDbl(busi.Text) * 10000 + CDbl(cNo.Text))
                cStock_Click(sender, e)

            Catch ex As Exception
                ' Every failure shows the same message. Rows inserted before the failure are
                ' rolled back, so none of this memo stays in the tables.
                If tr IsNot Nothing Then
                    Try
                        tr.Rollback()
                    Catch
                    End Try
                End If
                MsgBox("Already Exist Challan. Check Properly." & Environment.NewLine & ex.ToString)
            Finally
                ' Runs on success and failure alike, after the displays have been refreshed.
                cn.Close()
            End Try
        End If


    End Sub
    ''' <summary>
    ''' Loads one saved memo's items into dg1 and fills the total boxes; the key arrives as text and
    ''' CDbl turns it back into the numeric memo number.
    ''' </summary>
    Sub showItem(ByVal ddd As String)
        Try
            ' The query returns Qty and Amount as formatted text (five and two decimals), which
            ' CDbl parses back when summing.
            st = "select  Commodity,format(Qty,'0.00000') as Quantity,Rate,format(Amount,'0.00') as Amt from MemoItemDele where MemoNo=? order by 1"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(ddd))
            dsDepo = New DataSet()
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            ' co shows the number of item rows loaded.
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim tq, tam, tca As Double
            Dim itm As String
            tq = 0
            tam = 0
            tca = 0
            Dim tq2, tq3, tq4 As Double
            tq2 = 0
            tq3 = 0
            tq4 = 0
            For i = 0 To r - 1
                tq = tq + CDbl(dsDepo.Tables("cha").Rows(i)(1).ToString)

                tam = tam + CDbl(dsDepo.Tables("cha").Rows(i)(3).ToString)
                itm = dsDepo.Tables("cha").Rows(i)(0).ToString

                ' These are substring tests, so an item whose name holds two of these words adds
                ' to both totals, and an item matching none counts only in the overall total.
                If itm.Contains("ATTA") Then tq2 = tq2 + CDbl(dsDepo.Tables("cha").Rows(i)(1).ToString)
                If itm.Contains("RICE") Then tq3 = tq3 + CDbl(dsDepo.Tables("cha").Rows(i)(1).ToString)
                If itm.Contains("SUGAR") Then tq4 = tq4 + CDbl(dsDepo.Tables("cha").Rows(i)(1).ToString)
                If itm.Contains("WHEAT") Then tca = tca + CDbl(dsDepo.Tables("cha").Rows(i)(1).ToString)

            Next

            ' Scales the total to 0.00001 units and splits it like the qty10/qty20/qty30 entry
            ' boxes; for example, tq 2.34567 gives vl4 234567, then "2", Int(234.567) Mod 100 =
            ' "34", and 234567 Mod 1000 = "567".
            Dim vl4 = CInt(100000 * tq)
            totqty11.Text = Format(Int(vl4 / 100000), "0")
            totqty21.Text = Format(Int(vl4 / 1000) Mod 100, "00")
            totqty31.Text = Format(vl4 Mod 1000, "000")
            gtot.Text = Format(tam, "0.00")
            toA.Text = Format(tq2, "0.00000")
            toR.Text = Format(tq3, "0.00000")
            toS.Text = Format(tq4, "0.00000")
            toW.Text = Format(tca, "0.00000")

            ' After a save the staging add and remove buttons are hidden and the second pair is
            ' shown in their place.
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
            ' qty10 and qty30 may be blank and then count as 0, but qty20 must be filled in.
            If (cnam.Text = "" Or amt0.Text = "" Or rat0.Text = "" Or qty20.Text = "") Then
                MsgBox("Empty Data.")
                Return
            End If
            ' IIf returns Object; assigning text to a Double converts it and throws on non-numeric
            ' input, which the Catch reports.
            Dim Q1int As Double = IIf(qty10.Text = "", 0, qty10.Text)
            Dim Q2int As Double = IIf(qty20.Text = "", 0, qty20.Text)
            Dim Q3int As Double = IIf(qty30.Text = "", 0, qty30.Text)
            ' Packs the three parts into one quantity as whole + (middle × 1000 + last) / 100000;
            ' for example, 2, 34 and 567 give 2.34567, which showItem and showTem split back the
            ' same way.
            Dim Q00 = Q1int + (Q2int * 1000 + Q3int) / 100000

            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "INSERT INTO MemoItemDeleTem VALUES(?,?,?,?)"
            ' No transaction here: each staged row is committed at once and stays until SAVE_Click
            ' copies and deletes it or deleList_Click removes it.
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text)
            cmd.Parameters.AddWithValue("?", CDbl(Format(Q00, "0.00000")))
            cmd.Parameters.AddWithValue("?", CDbl(rat0.Text))
            cmd.Parameters.AddWithValue("?", CDbl(amt0.Text.Trim))
            cmd.ExecuteNonQuery()
            ' Refreshes the grid and totals while cn is still open; the Finally then closes it.
            showTem()
        Catch ex As Exception
            MsgBox("Duplicate Challan or Empty Data or Improper Data Enter. Check Properly." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shows every staged row in dg1, puts the row count in co, and recomputes the total quantity
    ''' and amount shown below the grid.
    ''' </summary>
    Sub showTem()
        st = "select * from MemoItemDeleTem"
        adp = New OleDbDataAdapter(st, cn)

        Dim dtCarrete As DataSet = New DataSet()
        Dim rc = adp.Fill(dtCarrete, "cha")

        co.Text = rc
        dg1.DataSource = dtCarrete
        dg1.DataMember = "cha"
        Dim tq, tam1 As Double

        tq = 0
        tam1 = 0

        For i As Integer = 0 To rc - 1
            ' Columns 1 and 3 are quantity and amount, in the order caddList_Click inserts them.
            tq = tq + CDbl(dtCarrete.Tables("cha").Rows(i)(1).ToString)
            tam1 = tam1 + CDbl(dtCarrete.Tables("cha").Rows(i)(3).ToString)
        Next
        ' The twelve fixed lines are added on top of the staged rows, and the amt boxes go through
        ' Val, so blank boxes count as 0.
        tq = tq + q1 + q2 + q3 + q4 + q5 + q6 + q7 + q8 + q9 + q10 + q11 + q12
        tam1 = tam1 + Val(amt1.Text) + Val(amt2.Text) + Val(amt3.Text) + Val(amt4.Text) + Val(amt5.Text) + Val(amt6.Text) + Val(amt7.Text) + Val(amt8.Text) + Val(amt9.Text) + Val(amt10.Text) + Val(amt11.Text) + Val(amt12.Text)

        ' Same three-part split as showItem, but Math.Round rounds to the nearest unit where
        ' showItem uses CInt.
        Dim vl4 As Double = Math.Round(100000 * tq)
        totqty11.Text = Format(Int(vl4 / 100000), "0")
        totqty21.Text = Format(Int(vl4 / 1000) Mod 100, "00")
        totqty31.Text = Format(vl4 Mod 1000, "000")
        gtot.Text = Format(tam1, "0.00")

    End Sub


    Private Sub amt11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt11.TextChanged

    End Sub

    ''' <summary>
    ''' Computes the staged line's amount as packed quantity × rate to two decimals; for example,
    ''' 2.34567 × 10 = 23.4567 shows as "23.46". The quantity is kept in the field q0, and any
    ''' conversion failure, such as a blank rate, shows "Empty Data."
    ''' </summary>
    Private Sub amt0_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt0.Click
        Try
            Dim Q1int As Double = IIf(qty10.Text = "", 0, qty10.Text)
            Dim Q2int As Double = IIf(qty20.Text = "", 0, qty20.Text)
            Dim Q3int As Double = IIf(qty30.Text = "", 0, qty30.Text)
            q0 = Q1int + (Q2int * 1000 + Q3int) / 100000
            amt0.Text = Format(q0 * CDbl(rat0.Text), "0.00")
        Catch ex As Exception
            MsgBox("Empty Data.")
        End Try
    End Sub
    Private Sub deleList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleList.Click
        Try

            ' Applies the same checks as adding, although only cnam is used by the delete.
            If (cnam.Text = "" Or amt0.Text = "" Or rat0.Text = "" Or qty20.Text = "") Then
                MsgBox("Empty Data.")
                Return
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Removes every staged row with that commodity name, not just one; a name that is not
            ' staged deletes nothing, and the grid is still refreshed.
            st = "delete from MemoItemDeleTem where Commodity=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text)
            cmd.ExecuteNonQuery()

            showTem()
        Catch ex As Exception
            MsgBox("Duplicate Memo or Empty Data or Improper Data Enter. Check Properly.")
        Finally
            cn.Close()
        End Try

    End Sub
End Class
