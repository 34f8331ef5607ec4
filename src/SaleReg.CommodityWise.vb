' Builds sale-register reports from MemoMaster and MemoItem over the shared OleDb connection cn,
' writes the results into the staging tables saleReg/SaleReg, SaleRegPrint and RateAmtTemp, and
' binds grid dg1 to a result. Each click handler opens cn, empties its staging table before
' refilling it, sets the shared fields type, period and stPrint to describe the report, and closes
' cn in Finally. The shared fields st, cmd, adp and r are reused, so each statement replaces the
' one before it. Date filters compare cdate(MemoDate) with the text of dp1 and dp2, so the range
' depends on how those texts parse as dates.
Imports System.Data.OleDb

Partial Public Class SaleReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives day-by-day totals for the one commodity typed in cnam between the dp1 and dp2 dates.
    ''' For example, items of 2 at rate 10 and 3 at rate 12 on one MemoDate give Quantity 5.00000
    ''' and Amt 56.00.
    ''' </summary>
    Private Sub dateWiseCommo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateWiseCommo.Click
        Try
            If cnam.Text = "" Then
                MsgBox("Empty Date.")
                Exit Sub
            End If
            ' Unlike the button handlers, this opens without checking cn.State. Open on an already
            ' open OleDbConnection throws, and the Catch below reports the exception.
            cn.Open()

            ' OleDb binds ? placeholders by position and ignores parameter names, so the values
            ' must be added in the order Commodity, from date, to date.
            st = "select  MemoDate,Format(sum(Qty),'0.00000') as Quantity,Format(sum(Qty*Rate),'0.00') as Amt from MemoItem ii, MemoMaster mm where ii.MemoNo=mm.MemoNo and Commodity=? and cdate(MemoDate) between cdate(?) and cdate(?) group by MemoDate " & " order by cdate(MemoDate)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
            adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
            Dim ds As New DataSet
            Dim r As Integer
            ' Fill returns the number of rows loaded, and co shows that count.
            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"

            ' Emptying saleReg first means the table holds only this run's rows. The insert below
            ' repeats the grid query so the stored rows match what is shown.
            st = "delete from saleReg"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' The day totals go into the PHH_RICE_Qty and PHH_RICE_Amount columns whatever
            ' commodity was chosen.
            st = "insert into saleReg(MemoDate,PHH_RICE_Qty,PHH_RICE_Amount) select  MemoDate,Format(sum(Qty),'0.00000') as Quantity,Format(sum(Qty*Rate),'0.00') as Amt from MemoItem ii, MemoMaster mm where ii.MemoNo=mm.MemoNo and Commodity=? and cdate(MemoDate) between cdate(?) and cdate(?) group by MemoDate " & " order by cdate(MemoDate)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.Parameters.AddWithValue("@FromDate", dp1.Text)
            cmd.Parameters.AddWithValue("@ToDate", dp2.Text)
            cmd.ExecuteNonQuery()


            ' With no WHERE clause this stamps every saleReg row. The commodity text goes into
            ' NoOfHead and the two date texts go into DealerName and DealerAddress.
            st = "update saleReg set NoOfHead=?,DealerName=?,DealerAddress=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@NoOfHead", cnam.Text)
            cmd.Parameters.AddWithValue("@DealerName", dp1.Text)
            cmd.Parameters.AddWithValue("@DealerAddress", dp2.Text)
            cmd.ExecuteNonQuery()

            type = "CommoSale"

            Dim ds1 As New DataSet
            ' The query is not run here. It is only kept in stPrint beside type for the printing
            ' step.
            st = "select * from SaleReg order by cdate(MemoDate)"
            stPrint = st

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Gives month-by-month totals for the commodity in cnam. Item rows are first copied into
    ''' SaleRegPrint under a month label and are then grouped by that label.
    ''' </summary>
    Private Sub monthComm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles monthComm.Click
        Try

            If cnam.Text = "" Then

                MsgBox("Empty Date.")
                Exit Sub

            End If
            cn.Open()

            ' SaleRegPrint is cleared so the grouping below sees only this run's rows.
            st = "delete from SaleRegPrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            ' Period joins Format 'mmm' and 'yyyy' into text such as a month abbreviation, a comma
            ' and a four-digit year. Qty is stored in NFSA and Rate in Additional, so the later
            ' sums can rebuild quantity and amount.
            st = "insert into SaleRegPrint(Period,NFSA,Additional) select Format(cdate(MemoDate), 'mmm')&','&Format(cdate(MemoDate), 'yyyy'),qty,rate from MemoItem ii, MemoMaster mm where ii.MemoNo=mm.MemoNo and Commodity=? and cdate(MemoDate) between cdate(?) and cdate(?) order by cdate(MemoDate)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.Parameters.AddWithValue("@FromDate", dp1.Text)
            cmd.Parameters.AddWithValue("@ToDate", dp2.Text)
            cmd.ExecuteNonQuery()


            ' Grouping is on the Period text. Every item in the same calendar month collapses into
            ' one row whose amount is the sum of NFSA*Additional, that is quantity times rate.
            st = "select  Period,Format(sum(NFSA),'0.00000') as Quantity,Format(sum(NFSA*Additional),'0.00') as Amt from SaleRegPrint group by Period"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim r As Integer
            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"

            st = "delete from saleReg"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' No parameters are needed here because SaleRegPrint already holds only the filtered
            ' commodity and dates. The month label lands in the MemoDate column.
            st = "insert into saleReg(MemoDate,PHH_RICE_Qty,PHH_RICE_Amount) select  Period,Format(sum(NFSA),'0.00000') as Quantity,Format(sum(NFSA*Additional),'0.00') as Amt from SaleRegPrint group by Period"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            st = "update saleReg set NoOfHead=?,DealerName=?,DealerAddress=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@NoOfHead", cnam.Text)
            cmd.Parameters.AddWithValue("@DealerName", dp1.Text)
            cmd.Parameters.AddWithValue("@DealerAddress", dp2.Text)
            cmd.ExecuteNonQuery()

            type = "CommoSale"

            Dim ds1 As New DataSet
            st = "select * from SaleReg"
            stPrint = st

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()

        End Try
    End Sub

    Private Sub dp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dp1.ValueChanged

    End Sub

    Private Sub dp2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dp2.ValueChanged

    End Sub

    ''' <summary>
    ''' For the month in cMon, writes one RateAmtTemp row per dealer with that dealer's total rice,
    ''' wheat, sugar and atta quantities.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click


        If cMon.Text = "" Then
            MsgBox("Month Not Selected")
            Exit Sub
        End If
        ' Answering No leaves before any database work is done.
        If MessageBox.Show("Wait Until Completion Message Appeared." & Environment.NewLine & "Do Not Perform Any Operation. Continue ?", "Summary", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Each distinct DealerCode with memos in the month drives one loop pass below.
            st = "select  distinct DealerCode from MemoMaster where forMonth=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
            Dim dsDealers As New DataSet
            Dim rDealers As Integer
            rDealers = adp.Fill(dsDealers, "cha")

            Dim dcode As String
            Dim dsATta As DataSet
            Dim dsRice As DataSet
            Dim dsDealerDetail As DataSet

            Dim dName As String
            Dim dAddress As String
            Dim upd As String

            Dim atta As Double
            Dim rice As Double
            Dim wheat As Double
            Dim sugar As Double

            Dim ratta As Integer
            Dim rrice As Integer
            Dim rwheat As Integer
            Dim rsugar As Integer
            Dim rdealerd As Integer


            For i = 0 To rDealers - 1

                dcode = dsDealers.Tables("cha").Rows(i).Item(0).ToString
                ' The totals are reset for each dealer so that a commodity with no rows becomes 0
                ' and does not carry over the previous dealer's value.
                atta = 0 : rice = 0 : wheat = 0 : sugar = 0
                st = "select  * from MemoMaster where DealerCode=? and forMonth=? order by cdate(MemoDate),MemoNo"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@DealerCode", dcode)
                adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
                dsDealerDetail = New DataSet
                rdealerd = adp.Fill(dsDealerDetail, "cha")

                ' Name and address come from columns at positions 12 and 13 of the dealer's first
                ' memo. A row exists because the dealer code came from the same table and month.
                dName = dsDealerDetail.Tables("cha").Rows(0).Item(12).ToString
                dAddress = dsDealerDetail.Tables("cha").Rows(0).Item(13).ToString

                ' LIKE '%ATTA%' matches any commodity name that contains ATTA. When no rows match,
                ' the sum comes back empty, which is why the value is checked before it is
                ' assigned.
                st = "select format(sum(mi.Qty),'0.00000')  from MemoItem mi, MemoMaster mm where DealerCode=? and  forMonth=?  AND  mi.MemoNo=mm.MemoNo and Commodity like '%ATTA%'"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@DealerCode", dcode)
                adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
                dsATta = New DataSet
                ratta = adp.Fill(dsATta, "cha")
                If dsATta.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    ' The formatted text is converted implicitly to Double.
                    atta = dsATta.Tables("cha").Rows(0).Item(0).ToString
                End If


                st = "select format(sum(mi.Qty),'0.00000')  from MemoItem mi, MemoMaster mm where DealerCode=? and  forMonth=?  AND  mi.MemoNo=mm.MemoNo and Commodity like '%RICE%'"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@DealerCode", dcode)
                adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
                dsRice = New DataSet
                rrice = adp.Fill(dsRice, "cha")
                If dsRice.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    rice = dsRice.Tables("cha").Rows(0).Item(0).ToString
                End If


                st = "select format(sum(mi.Qty),'0.00000')  from MemoItem mi, MemoMaster mm where DealerCode=? and  forMonth=?  AND  mi.MemoNo=mm.MemoNo and Commodity like '%WHEAT%'"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@DealerCode", dcode)
                adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
                Dim dsWheat As New DataSet
                rwheat = adp.Fill(dsWheat, "cha")
                If dsWheat.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    wheat = dsWheat.Tables("cha").Rows(0).Item(0).ToString
                End If


                st = "select format(sum(mi.Qty),'0.00000')  from MemoItem mi, MemoMaster mm where DealerCode=? and  forMonth=?  AND  mi.MemoNo=mm.MemoNo and Commodity like '%SUGAR%'"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@DealerCode", dcode)
                adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
                Dim dsSugar1 As New DataSet
                rsugar = adp.Fill(dsSugar1, "cha")
                If dsSugar1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    sugar = dsSugar1.Tables("cha").Rows(0).Item(0).ToString
                End If

                ' The four totals are joined into the SQL text rather than bound as parameters.
                ' Rice goes into Qty, wheat into Charge, sugar into LoadingCharge and atta into
                ' UnloadingCharge.
                st = "insert into RateAmtTemp(iName,Title,Qty,Charge,LoadingCharge,UnloadingCharge) values(?,?," & rice & "," & wheat & "," & sugar & "," & atta & ")"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@iName", dName)
                cmd.Parameters.AddWithValue("@Title", dAddress)
                cmd.ExecuteNonQuery()

            Next

            type = "TotSale"
            period = cMon.Text

            ' With no WHERE clause, every dealer row is stamped with the month text.
            upd = "update RateAmtTemp set FromDate=?"
            cmd = New OleDbCommand(upd, cn)
            cmd.Parameters.AddWithValue("@FromDate", period)
            cmd.ExecuteNonQuery()

            Dim ds1 As New DataSet
            st = "select * from RateAmtTemp"
            stPrint = st

            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "INV")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "INV"

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Builds SaleReg with one row per memo in the dp1 to dp2 range. It then spreads each memo's
    ''' items across columns named after the commodity, and opens the print form.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "delete from SaleReg"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            st = "INSERT INTO SaleReg(DealerCode,DealerName,DealerAddress,IndentNoDate,MonthWeek,TrackNo,MemoDate,MemoNo) "
            ' MonthWeek joins forMonth and forWeek with a comma. Block fills both DealerAddress
            ' and TrackNo.
            st = st & "select  DealerCode,Dname,Block,IndentNoDate,forMonth&','&forWeek,Block,MemoDate,MemoNo  from MemoMaster where cdate(MemoDate) between cdate(?) and cdate(?) order by cdate(MemoDate),MemoNo"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@FromDate", dp1.Text)
            cmd.Parameters.AddWithValue("@ToDate", dp2.Text)
            cmd.ExecuteNonQuery()


            ' Sorting by MemoNo keeps each memo's items together. The loop below depends on that
            ' to build one UPDATE per memo.
            st = "select  Commodity,Qty,Rate,Amount,MemoNo from MemoItem where MemoNo in(select MemoNo from MemoMaster where cdate(MemoDate) between cdate(?) and cdate(?)) order by MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
            dsDepo = New DataSet

            Dim rec As Integer
            rec = adp.Fill(dsDepo, "cha")
            MsgBox("No.of Records=" & rec)

            ' Exit Sub still runs Finally, so the connection is closed.
            If rec = 0 Then
                MsgBox("No record found.")
                Exit Sub
            End If

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' Both values start at the first MemoNo, so the first row does not trigger an update
            ' with an empty SET list.
            Dim h1 As Int64
            Dim ho1 As Int64
            h1 = dsDepo.Tables("cha").Rows(0).Item(4).ToString
            ho1 = dsDepo.Tables("cha").Rows(0).Item(4).ToString

            Dim updateSt As String = ""
            Dim dynmCol As String = ""
            For k = 0 To rec - 1
                ' The form is disabled while DoEvents lets the window repaint. Finally re-enables
                ' it even if an error occurs.
                Me.Enabled = False
                Application.DoEvents()
                Dim ino = dsDepo.Tables("cha").Rows(k).Item(0).ToString
                Dim qty = dsDepo.Tables("cha").Rows(k).Item(1).ToString
                Dim amt = Format(Val(dsDepo.Tables("cha").Rows(k).Item(3).ToString), "0.00")
                h1 = dsDepo.Tables("cha").Rows(k).Item(4).ToString

                ' When MemoNo changes, the SET list built up for the previous memo is written and
                ' then reset.
                If h1 <> ho1 Then
                    st = "Update SaleReg set " & updateSt & " where MemoNo=" & ho1
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                    dynmCol = "" : updateSt = ""
                End If

                ' The commodity text becomes the column prefix. For example, RICE with qty 5 and
                ' amount 100 adds RICE_Qty=5,RICE_Amount=100.00, and a following WHEAT item is
                ' appended after a comma. SaleReg needs a matching pair of columns for every
                ' commodity name.
                updateSt = updateSt & dynmCol & ino & "_Qty=" & qty & "," & ino & "_Amount=" & amt
                dynmCol = ","
                ho1 = h1

            Next
            ' The last memo never sees a change of MemoNo inside the loop, so it is written here.
            st = "Update SaleReg set " & updateSt & " where MemoNo=" & ho1
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            Me.Cursor = System.Windows.Forms.Cursors.Default

            ' This runs after the item updates because they matched on the full MemoNo. For
            ' example, 1230045 mod 10000 keeps 45.
            st = "Update SaleReg set MemoNo=(MemoNo mod 10000) "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            type = "newsale" : period = "From " & dp1.Text & " To " & dp2.Text
            Dim upd As String
            ' Every row gets the period text in NoOfHead, and IndentNoDate is overwritten with the
            ' cMon text.
            upd = "update SaleReg set NoOfHead=?,IndentNoDate=?"
            cmd = New OleDbCommand(upd, cn)
            cmd.Parameters.AddWithValue("@NoOfHead", period)
            cmd.Parameters.AddWithValue("@IndentNoDate", cMon.Text)
            cmd.ExecuteNonQuery()

            Dim ds1 As New DataSet
            st = "select * from SaleReg order by DealerName,MemoNo"
            stPrint = st

            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "INV")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "INV"

            ' The print form is opened only after SaleReg, type, period and stPrint are all set.
            Dim obj As New SaleReg_PRINT
            obj.Show()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' The cursor and the form's enabled state are restored on every path, including the
            ' early exit and errors.
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Me.Enabled = True
            cn.Close()

        End Try

    End Sub

End Class
