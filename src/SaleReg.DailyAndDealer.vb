' Builds the daily, monthly, per-block and per-dealer sale summaries for this form and shows each
' one in the grid. The button handlers ask for confirmation, then run a fixed chain of preparation
' routines and a summariser. The result is read back into dg1, and the query and a report kind are
' stored in stPrint and [type]. The routines share form-level state: the connection cn, the
' command and adapter variables, the scratch query string st, and the date pickers dp1 and dp2.
' saleSummDayByDay collapses rows of SaleRegTempTem into one SaleRegSumm row per memo date.
' dealerAccount_Click merges memo totals from two Access databases into one row per dealer.
Imports Microsoft.Office.Interop
Imports Microsoft.Office
Imports System.Data.OleDb
Partial Public Class SaleReg
    Inherits System.Windows.Forms.Form

#Region "Memos"
    ''' <summary>
    ''' Works as a control-break loop over rows sorted by date. Columns 9 and above of each row are
    ''' added into finaltotal until the date in column 0 changes. At that point the running totals
    ''' are written as one SaleRegSumm row and then zeroed. The last group never meets a change
    ''' inside the loop, so it is written separately after the loop. Any exception is shown in a
    ''' message box, and the connection is closed in the Finally block.
    ''' </summary>
    Sub saleSummDayByDay()
        Try
            Dim lw As Integer, st1 As String, [cdate] As Date, ds As DataSet, st2 As String, x As String
            Dim finaltotal() As Double, cDate2 As Date
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Empties the summary table first so that each run replaces the earlier results
            ' instead of adding to them.
            st = "delete from SaleRegSumm"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ds = New DataSet
            ' cdate makes the sort chronological rather than textual, and the grouping below
            ' depends on equal dates being next to each other.
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            ' With no source rows there is nothing to group, so the method reports this and
            ' returns before reading row 0.
            If r = 0 Then
                MsgBox("No Record Found..")
                cn.Close()
                Return
            End If
            ' Seeds the current group with the first row's date so that the first row does not
            ' count as a date change.
            [cdate] = CDate(ds.Tables("INV").Rows(0).Item(0).ToString)
            lw = ds.Tables("INV").Columns.Count
            ' Column 9 onward holds lw - 9 summed values, and the array gets one more slot than
            ' that. For example, with lw = 15 the array has 7 slots, indices 0 to 5 are filled
            ' from columns 9 to 14, and index 6 stays 0.
            ReDim finaltotal(lw - 9)
            st2 = ""
            st1 = ""
            For p = 0 To r - 1
                cDate2 = CDate(ds.Tables("INV").Rows(p).Item(0).ToString)
                ' A differing date closes the group that is held in [cdate]. The row at p is added
                ' only after the flush, so it starts the new group.
                If [cdate] <> cDate2 Then
                    x = "insert into SaleRegSumm values(?,?,?"
                    ' noOfField sets how many value columns follow the three parameters. Odd
                    ' positions are written with 2 decimals and even positions with 5. Positions
                    ' at or beyond the last array slot are written as '0', so the column count
                    ' holds even when noOfField is larger than the array.
                    For i = 0 To noOfField - 1
                        If i < finaltotal.Length - 1 Then
                            If i Mod 2 = 1 Then
                                x = x & ",'" & Format(finaltotal(i), "0.00") & "'"
                            Else
                                x = x & ",'" & Format(finaltotal(i), "0.00000") & "'"
                            End If
                        Else
                            x = x & ",'0'"
                        End If
                    Next
                    x = x & ")"
                    cmd = New OleDbCommand(x, cn)
                    cmd.Parameters.AddWithValue("?", If(period, ""))
                    ' The date of the group being closed is used, not cDate2, because [cdate] is
                    ' only advanced at the end of the iteration.
                    cmd.Parameters.AddWithValue("?", CStr([cdate]))
                    ' st1 is set to an empty string above and is not changed, so the third column
                    ' always receives an empty string.
                    cmd.Parameters.AddWithValue("?", st1)
                    cmd.ExecuteNonQuery()
                    ' Zeroes only the slots that the loop below adds into, ready for the group
                    ' that starts with the current row.
                    For i = 9 To lw - 1
                        finaltotal(i - 9) = 0
                    Next

                End If
                For i = 9 To lw - 1
                    ' Val turns non-numeric or empty cells into 0 rather than raising an error, so
                    ' blank amounts leave the totals unchanged.
                    finaltotal(i - 9) = finaltotal(i - 9) + Val(ds.Tables("INV").Rows(p).Item(i).ToString)
                Next
                [cdate] = cDate2
            Next
            ' Flushes the final date group, which is built exactly as inside the loop.
            x = "insert into SaleRegSumm values(?,?,?"
            For i = 0 To noOfField - 1
                If i < finaltotal.Length - 1 Then
                    If i Mod 2 = 1 Then
                        x = x & ",'" & Format(finaltotal(i), "0.00") & "'"
                    Else
                        x = x & ",'" & Format(finaltotal(i), "0.00000") & "'"
                    End If
                Else
                    x = x & ",'0'"
                End If
            Next
            x = x & ")"
            cmd = New OleDbCommand(x, cn)
            cmd.Parameters.AddWithValue("?", If(period, ""))
            cmd.Parameters.AddWithValue("?", CStr([cdate]))
            cmd.Parameters.AddWithValue("?", st1)
            cmd.ExecuteNonQuery()
            ' Clears DealerAddress on every summary row after all inserts have been written.
            st = "update SaleRegSumm set DealerAddress=''"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ds = New DataSet
            st = "select * from SaleRegSumm"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Needs a month in cMon. It runs the preparation chain in order and then the monthly
    ''' summariser. The cursor is restored before the completion message, and the summary table is
    ''' then loaded into the grid.
    ''' </summary>
    Private Sub monthWise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles monthWise.Click
        If cMon.Text = "" Then
            MsgBox("Empty Month.")
            Exit Sub
        End If
        If MessageBox.Show("Wait Until Completion Message Appeared." + Environment.NewLine + _
               "Do Not Perform Any Operation. Continue ?", "Monthwise Summary", _
               MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
               MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ti.Text = "Monthwise Summary Sale Register"
        ' The same four-step order is used by every summary button in this file: table creation,
        ' register build, consolidation, then the summariser. toS is cleared in between.
        createSaleRepoTable("")
        toS.Text = 0
        saleRegCreate()
        saleConsol()
        saleSummMonth()
        Me.Cursor = Cursors.Default
        MsgBox("Loading Complete.")
        Try

            ' [type] and stPrint record which report and query are currently shown, for use when
            ' printing.
            [type] = "oneday"
            Dim ds As DataSet
            ds = New DataSet
            st = "select * from SaleRegSumm"
            stPrint = st
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"
        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        End Try
    End Sub
    Private Sub monthWisePr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles monthWisePr.Click

    End Sub
    ''' <summary>
    ''' Like the monthly summary, but the last step is saleSummDayByDay, so the grid shows one row
    ''' per memo date.
    ''' </summary>
    Private Sub dayByDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dayByDay.Click
        If MessageBox.Show("Wait Until Completion Message Appeared." + Environment.NewLine + _
               "Do Not Perform Any Operation. Continue ?", "Monthwise Summary", _
               MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
               MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ti.Text = "Day By Day Sale Register"
        createSaleRepoTable("")
        toS.Text = 0
        saleRegCreate()
        saleConsol()
        saleSummDayByDay()
        Me.Cursor = Cursors.Default
        MsgBox("Loading Complete.")
        MsgBox(" Use 'Legal' Paper for this Printing.")
        Try

            [type] = "sregister"
            Dim ds As DataSet
            ds = New DataSet
            ' cdate converts the sort column before ordering, so the rows sort by calendar order
            ' rather than as text.
            st = "select * from SaleRegSumm order by cdate(DealerName)"
            stPrint = st
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"
        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        End Try
    End Sub
    Private Sub PrintDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintDay.Click

    End Sub
    ''' <summary>
    ''' Lists memo lines for one block and one commodity between the two picked dates, and totals
    ''' their quantity. Both text boxes must be filled before the query runs.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If dblo.Text = "" Or cnam.Text = "" Then
                MsgBox(" Empty Data of Block/Dealer Code/Commodity.")
                Exit Sub
            End If
            st = "select m.MemoNo,m.MemoDate,m.forMonth,m.forWeek,m.IndentNoDate,m.Truck,i.Qty,i.Rate,i.Amount" _
                & " from MemoMaster m,MemoItem i where m.MemoNo=i.MemoNo and m.Block=? and i.Commodity=? " _
                & " and cdate(m.MemoDate) between cdate(?) and cdate(?) order by cdate(m.MemoDate),1"
            adp = New OleDbDataAdapter(st, cn)
            ' OleDb parameters are positional, so these four must be added in the same order as
            ' the question marks: block, commodity, start date, end date.
            adp.SelectCommand.Parameters.AddWithValue("?", dblo.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            Dim ds As DataSet = New DataSet
            dg1.DataSource = ds
            Dim x As Integer = adp.Fill(ds, "cha")
            co.Text = x
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            Dim tot As Double = 0
            ' Column 6 is i.Qty. Each cell's text is converted to Double implicitly as it is
            ' added, and a cell that cannot convert raises an error that goes to the Catch.
            For i = 0 To x - 1
                tot = tot + ds.Tables("cha").Rows(i).Item(6).ToString
            Next
            ' For example, quantities 1.25 and 2.5 give 3.75, shown as 3.75000.
            toS.Text = Format(tot, "0.00000")
            If x = 0 Then
                MsgBox("No Sale for the block -" & dblo.Text)
            End If
        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        End Try
    End Sub
    Private Sub dayTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dayTotal.Click
        ' Sets the end date to the start date so that the day-by-day chain covers a single day.
        dp2.Text = dp1.Text
        If MessageBox.Show("Wait Until Completion Message Appeared." + Environment.NewLine + _
               "Do Not Perform Any Operation. Continue ?", "Monthwise Summary", _
               MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
               MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ti.Text = "Day By Day Sale Register"
        createSaleRepoTable("")
        toS.Text = 0
        saleRegCreate()
        saleConsol()
        saleSummDayByDay()
        Me.Cursor = Cursors.Default
        MsgBox("Loading Complete.")
        Try

            [type] = "oneday"
            Dim ds As DataSet
            ds = New DataSet
            st = "select * from SaleRegSumm order by cdate(DealerName)"
            stPrint = st
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"
        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        End Try
    End Sub
    Private Sub dayTotalPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dayTotalPrint.Click

    End Sub

    Private Sub Prin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Prin.Click
        ' Each click opens a new, separate print form.
        Dim fm As New SaleReg_PRINT
        fm.Show()
    End Sub

    ''' <summary>
    ''' Builds the periodic register without the consolidation step and shows sugar quantities per
    ''' memo with block and dealer. detail is disabled while the report table is recreated.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Cursors.WaitCursor
        detail.Enabled = False
        ti.Text = "Periodic Summary Sale Register"
        createSaleRepoTable("")
        detail.Enabled = True
        toS.Text = 0
        saleRegCreate()
        Me.Cursor = Cursors.Default
        Try
            [type] = "sregister"
            Dim ds As DataSet
            ds = New DataSet
            ' Total_Sugar is the sum of the two quantities formatted to 5 decimals. For example,
            ' 1.5 and 2.25 give 3.75000. The result is sorted by block and then by dealer name.
            st = "select d.Block,s.MemoNo,s.DealerName,SPHH_SUGAR_Qty,AAY_SUGAR_Qty,format(SPHH_SUGAR_Qty+AAY_SUGAR_Qty,'0.00000') as Total_Sugar" _
                & " from SaleReg s,dealer d where s.DealerCode=d.DealerCode order by 1,3"
            stPrint = st
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "INV"
            Dim tot As Double = 0
            For i = 0 To r - 1
                ' Column 5 is Total_Sugar, a formatted string, which is converted back to a number
                ' as it is added to the grand total.
                tot = tot + ds.Tables("INV").Rows(i).Item(5).ToString
            Next
            toS.Text = Format(tot, "0.00000")
        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one row per dealer. It sums memo values from the main database into NFSA and from
    ''' RationAddi.mdb into Additional, then copies the result into SaleRegprint for printing. The
    ''' button stays disabled until the Finally block runs, so it cannot be started twice at the
    ''' same time.
    ''' </summary>
    Private Sub dealerAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dealerAccount.Click
        Dim x As String
        If MessageBox.Show("Wait Until Completion Message Appeared." + Environment.NewLine + _
               "Do Not Perform Any Operation. Continue ?", "Summary", _
               MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
               MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            dealerAccount.Enabled = False
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Try
                ' Dropping fails if the table does not exist yet, and that error is ignored on
                ' purpose so that CREATE TABLE below always starts from an empty table.
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            x = ""
            x = "CREATE TABLE SaleRegTemp(DealerCode text,DName text, DAddress text, NFSA number, Additional number, Period text)"
            cmd = New OleDbCommand(x, cn)
            cmd.ExecuteNonQuery()

            ' NFSA
            st = "select  * from MemoMaster where cdate(MemoDate) between cdate(?) and cdate(?) order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            Dim ds As DataSet = New DataSet
            Dim r1 As Integer = adp.Fill(ds, "cha")
            Dim dealer, Mno As String
            For i = 0 To r1 - 1
                Mno = ds.Tables("cha").Rows(i).Item(0).ToString
                ' Column 4 of MemoMaster is used as the dealer code for both the dealer lookup and
                ' the per-dealer row.
                dealer = ds.Tables("cha").Rows(i).Item(4).ToString
                period = dp1.Text & " - " & dp2.Text
                st = "select * from dealer where DealerCode=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", dealer)
                ds1 = New DataSet
                Dim d As Integer = adp.Fill(ds1, "cha")
                Dim Daddress As String = ""
                Dim Dname As String = ""
                ' When the dealer code is not in the dealer table, the name and address stay empty
                ' but the amount is still recorded.
                If d <> 0 Then
                    Daddress = ds1.Tables("cha").Rows(0).Item(2).ToString
                    Dname = ds1.Tables("cha").Rows(0).Item(3).ToString
                End If
                st = "select format(sum(Qty*Rate),'0.00') from MemoItem where MemoNo=" & Mno
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim d1 As Integer = adp.Fill(dsDepo, "cha")
                ' Val turns an empty sum (a memo with no items) into 0, so st2 is 0.00 rather than
                ' text that would break the SQL.
                Dim st2 As String = Format(Val(dsDepo.Tables("cha").Rows(0).Item(0).ToString), "0.00")
                ' Works as an upsert. The update adds to an existing dealer row, and only when no
                ' row matched is a new one inserted. For example, memos worth 100.00 and 50.50 for
                ' the same dealer give an insert of 100.00 and then an update to 150.50.
                x = "update SaleRegTemp set NFSA=NFSA+" & st2 & " where DealerCode= ?"
                cmd = New OleDbCommand(x, cn)
                cmd.Parameters.AddWithValue("?", dealer)
                Dim c As Integer = cmd.ExecuteNonQuery()
                If c = 0 Then
                    x = "Insert into SaleRegTemp values(?,?,?," & st2 & ",0,?)"
                    cmd = New OleDbCommand(x, cn)
                    cmd.Parameters.AddWithValue("?", dealer)
                    cmd.Parameters.AddWithValue("?", Daddress)
                    cmd.Parameters.AddWithValue("?", Dname)
                    cmd.Parameters.AddWithValue("?", period)
                    cmd.ExecuteNonQuery()
                End If
            Next
            Try
                ' The second database is read through its own connection. Fill opens and closes a
                ' closed connection by itself, while all writes still go to SaleRegTemp through
                ' cn.
                Dim cn1 As New OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0;Data Source=RationAddi.mdb")
                st = "select  * from MemoMaster where cdate(MemoDate) between cdate(?) and cdate(?) order by cdate(MemoDate),MemoNo"
                adp = New OleDbDataAdapter(st, cn1)
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                ds = New DataSet
                Dim r11 As Integer = adp.Fill(ds, "cha")
                Dim dealer1, Mno1 As String
                For i = 0 To r11 - 1
                    Mno1 = ds.Tables("cha").Rows(i).Item(0).ToString
                    dealer1 = ds.Tables("cha").Rows(i).Item(4).ToString
                    period = dp1.Text & " - " & dp2.Text
                    st = "select * from dealer where DealerCode=?"
                    adp = New OleDbDataAdapter(st, cn1)
                    adp.SelectCommand.Parameters.AddWithValue("?", dealer1)
                    ds1 = New DataSet
                    Dim r2 As Integer = adp.Fill(ds1, "cha")
                    Dim Daddress As String = ""
                    Dim Dname As String = ""
                    If r2 <> 0 Then
                        Daddress = ds1.Tables("cha").Rows(0).Item(2).ToString
                        Dname = ds1.Tables("cha").Rows(0).Item(3).ToString
                    End If
                    st = "select format(sum(Qty*Rate),'0.00') from MemoItem where MemoNo=" & Mno1
                    adp = New OleDbDataAdapter(st, cn1)
                    dsDepo = New DataSet
                    Dim r22 As Integer = adp.Fill(dsDepo, "cha")
                    ' Starts at 0 so that a memo whose sum query returns no row still adds
                    ' nothing.
                    Dim st2 As String = 0
                    If r22 <> 0 Then
                        st2 = Format(Val(dsDepo.Tables("cha").Rows(0).Item(0).ToString), "0.00")
                    End If
                    x = "update SaleRegTemp set Additional=Additional+" & st2 & " where DealerCode=?"
                    cmd = New OleDbCommand(x, cn)
                    cmd.Parameters.AddWithValue("?", dealer1)
                    Dim c As Integer = cmd.ExecuteNonQuery()
                    If c = 0 Then
                        ' A dealer found only in the second database gets NFSA 0 and its amount in
                        ' Additional.
                        x = "Insert into SaleRegTemp values(?,?,?,0," & st2 & ",?)"
                        cmd = New OleDbCommand(x, cn)
                        cmd.Parameters.AddWithValue("?", dealer1)
                        cmd.Parameters.AddWithValue("?", Daddress)
                        cmd.Parameters.AddWithValue("?", Dname)
                        cmd.Parameters.AddWithValue("?", period)
                        cmd.ExecuteNonQuery()
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            st = "select Dname,NFSA,Additional from SaleRegTemp order by Dname"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            st = "delete from SaleRegprint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' The insert uses select * without a column list, so SaleRegprint must have the same
            ' column order as SaleRegTemp.
            st = "Insert into SaleRegprint select * from SaleRegTemp order by Dname"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            [type] = "dAccount"
            st = "select * from SaleRegprint order by Dname"
            stPrint = st
            MsgBox("Loading Complete.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            dealerAccount.Enabled = True
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cWee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee.Click
        Try
            ' Loads the week list from the stored memos each time the box is clicked. The list is
            ' cleared first so that repeated clicks do not duplicate entries.
            st = "select distinct forWeek from MemoMaster order by forWeek"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cWee.Items.Clear()
            For i = 0 To r - 1
                cWee.Items.Add(ds1.Tables("cha").Rows(i).Item(0))
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cWee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee.SelectedIndexChanged

    End Sub
#End Region
End Class
