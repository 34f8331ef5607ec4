' Hosts the main menu: on load it checks the system date format, reads the opening-balance date,
' shows expiry notices and runs the login dialog, and most menu items simply open another form.
' Its main work is building the stock register: a handler sets endDat (and SetDate may change
' startDat), then calls stockR once for each commodity name read from the Commo or noncommo table.
' stockR recreates a table named after the commodity with a Temp suffix and fills it with one row
' per calendar day, carrying each day's closing into the next day's opening. The methods share one
' OleDb connection cn and the scratch variables st, adp, cmd, r and ds1, and explicit opens are
' paired with a Close in a Finally block.
Imports System.Data.OleDb

Public Class MainMenu
    ''' <summary>
    ''' End date text for stockR in the dd-mm-yyyy form the prompts ask for; each create-register
    ''' handler must set it before calling stockR, which uses it as the last day of the register
    ''' and, when startDat is set, as the upper bound of its query.
    ''' </summary>
    Dim endDat As String

    Private Sub EXITToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EXITToolStripMenuItem1.Click
        Application.Exit()

    End Sub

    Private Sub COMPANYToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMPANYToolStripMenuItem.Click
        Dim comp As New MDMDealerMR
        comp.Show()
    End Sub

    ''' <summary>
    ''' The date-format check runs first and ends the process on failure, since later code builds
    ''' and compares day-month-year text with dashes; the expiry check and the login dialog come
    ''' only after the helper calls and the Commo read.
    ''' </summary>
    Private Sub MainMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strdate As String
        Try
            ' Now.Date.ToString follows the current culture's short date pattern plus a time part,
            ' so its text shows how this machine formats dates.
            strdate = Now.Date.ToString.ToLower
            ' Any month-name fragment means the pattern spells the month in letters, which the
            ' rest of the program cannot use as dd-MM-yyyy, so the application stops instead of
            ' continuing.
            If strdate.ToLower.Contains("ja") Or strdate.ToLower.Contains("fe") Or strdate.ToLower.Contains("ma") Or strdate.ToLower.Contains("apr") Or strdate.ToLower.Contains("ju") Or strdate.ToLower.Contains("au") Or strdate.ToLower.Contains("se") Or strdate.ToLower.Contains("oc") Or strdate.ToLower.Contains("no") Or strdate.ToLower.Contains("de") Then
                MsgBox("Mis-match Date Format. Change the Date Format 'dd-MM-yyyy'")
                Environment.Exit(0)
            ElseIf strdate.Contains("/") Then
                MsgBox("Wrong Date Format. Change the Date Format 'dd-MM-yyyy'")
                Environment.Exit(0)
            ElseIf strdate.Substring(8, 1) = " " Then
                MsgBox("Wrong Date Format. Change the Date Format 'dd-MM-yyyy'")
                Environment.Exit(0)
            End If
        Catch ex As Exception
            MsgBox("Mis-match Date Format. Change the Date Format 'dd-MM-yyyy'")
            Environment.Exit(0)
        End Try

        Try
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        noCommo()
        NONnoCommo()
        initItem()
        Try
            ds1 = New DataSet
            st = "select * from Commo"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                ' Column 3 of the first Commo row becomes startDat, which stockR uses to limit its
                ' query; with no rows, startDat keeps whatever value it already had.
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            End If
            ' Builds a yyyymmdd number with month and day zero-padded so numeric order matches
            ' calendar order; month 3 and day 7 become 03 and 07, so any day of month 3 compares
            ' below any day of month 4 in the same year.
            Dim nday As Long = CLng(Format(Now.Year, "0000") & Format(Now.Month, "00") & Format(Now.Day, "00"))
            ' The later threshold is tested first: past it, the notice is shown modally and the
            ' process ends; between the two thresholds only a warning is shown and startup
            ' continues.
            If nday >= 20260401 Then
                Dim frm As New Developer
                frm.mes.Text = "Software Has Been Expired. Renew Immediately."
                frm.ShowDialog()
                Environment.Exit(0)
            ElseIf nday >= 20260301 Then
                Dim frm As New Developer
                frm.mes.Text = "Software will be expired very soon permanently. Renew Immediately."
                frm.ShowDialog()
            End If
            ' Login is shown modally with this form as owner, so the lines below run only after it
            ' closes, and uuname is then read for the status label.
            Dim usel As New login
            usel.ShowDialog(Me)
            If utype.ToLower = "admin" Then
            End If
            use.Text = "Current User : " + uuname
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub UserHandleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserHandleToolStripMenuItem.Click

        Dim frs As New userHandle
        frs.Show()


    End Sub

    Private Sub SupportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportToolStripMenuItem.Click
        Dim sup As New Developer
        sup.Show()

    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Dim help As New Manual
        help.Show()

    End Sub

    Private Sub DataBackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataBackupToolStripMenuItem.Click
        Dim ba As New backup
        ba.ShowDialog()

    End Sub

    ''' <summary>
    ''' Rebuilds the daily register for the commodity whose table is named cna. It recreates the
    ''' Temp table, reads the commodity rows ordered by date, builds musa with one entry for each
    ''' day from the first row's date through endDat, and inserts the entries. cna is joined into
    ''' the SQL text directly, so it must be a valid table name.
    ''' </summary>
    Sub stockR(ByVal cna As String)
        Try
            Dim sdat, cdat As String
            Dim sales As String
            Dim dos, subdo As String
            Dim inQty, fromCom, outQty, toCom, shortQty As String
            Dim musa() As comm
            Dim totRows As Integer
            Dim ds1 As New DataSet
            ' Dropping fails when the Temp table does not exist yet; that error is ignored so the
            ' creation below still runs.
            Try
                cn.Open()
                st = "drop table " & cna & "Temp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            Finally
                cn.Close()
            End Try
            Try
                cn.Open()
                ' The column order matters because the insert below supplies values by position:
                ' date, opening, received, total, sale, shortage, closing, in-transfer, its
                ' source, out-transfer, its target.
                st = "CREATE TABLE " & cna & "Temp(SDate text , Opening Number, Received Number, Total Number, Sale Number, Shortage Number, Closing Number,InTransfer Number,FromCommo Text,OutTransfer Number,ToCommo Text)"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                cn.Close()
            End Try

            Try
                ' An empty startDat reads every row. Otherwise OleDb binds the two ? markers by
                ' position, startDat first and then endDat, and cdate compares the values as dates
                ' rather than as text.
                If startDat = "" Then
                    st = "select * from " & cna & " order by cdate(SDate)"
                Else
                    st = "select * from " & cna & " where cdate(SDate)>=cdate(?) and cdate(SDate)<=cdate(?)  order by cdate(SDate)"
                End If
                adp = New OleDbDataAdapter(st, cn)
                If startDat <> "" Then
                    adp.SelectCommand.Parameters.AddWithValue("@startDat", startDat)
                    adp.SelectCommand.Parameters.AddWithValue("@endDat", endDat)
                End If
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                ' With no rows there is no starting entry for the range, so the method returns and
                ' leaves the new Temp table empty.
                If r = 0 Then
                    MsgBox(cna & " Commodity has not been set with Opening Balance. At first Set Opening Balance.")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox(cna & " Commodity has not been set with Opening Balance. At first Set Opening Balance.")
                Exit Sub
            End Try

            sdat = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "0000")
            Dim ssDate, eeDate As Date

            ' The first returned row supplies the start day and the day-0 figures; every later day
            ' is counted from this date.
            ssDate = ds1.Tables("cha").Rows(0).Item(0).ToString
            eeDate = CDate(endDat)
            totRows = r

            ' d counts days including both ends: a first row three days before endDat gives a
            ' DateDiff of 3 and d = 4, so entries 0 to 3 are built and inserted. ReDim musa(d)
            ' creates d + 1 slots, so the last slot is never filled.
            Dim d As Integer = DateDiff(DateInterval.Day, ssDate, eeDate) + 1
            ReDim musa(d)

            musa(0).commodity = cna
            musa(0).sdat = ds1.Tables("cha").Rows(0).Item(0).ToString
            musa(0).open = CDbl(ds1.Tables("cha").Rows(0).Item(1).ToString)
            musa(0).rece = CDbl(ds1.Tables("cha").Rows(0).Item(2).ToString)
            ' Blank transfer cells become 0 before CDbl, because CDbl of an empty string throws.
            musa(0).InTr = CDbl(IIf(ds1.Tables("cha").Rows(0).Item(6).ToString = "", 0, ds1.Tables("cha").Rows(0).Item(6).ToString))
            musa(0).FromC = ds1.Tables("cha").Rows(0).Item(7).ToString

            musa(0).tota = musa(0).open + musa(0).rece + musa(0).InTr

            musa(0).sale = CDbl(ds1.Tables("cha").Rows(0).Item(3).ToString)

            musa(0).OutTr = CDbl(IIf(ds1.Tables("cha").Rows(0).Item(8).ToString = "", 0, ds1.Tables("cha").Rows(0).Item(8).ToString))
            musa(0).ToC = ds1.Tables("cha").Rows(0).Item(9).ToString

            musa(0).shor = CDbl(ds1.Tables("cha").Rows(0).Item(4).ToString)
            ' Closing = total - (sale + out-transfer + shortage). With opening 100, received 20
            ' and in-transfer 5, the total is 125; a sale of 30, out-transfer of 10 and shortage
            ' of 2 leave 83, which becomes the next day's opening.
            musa(0).clos = musa(0).tota - (musa(0).sale + musa(0).OutTr + musa(0).shor)
            ' Row 0 has been used as day 0, so matching for later days starts at row 1.
            p = 1

            For i = 1 To d - 1
                ' cdat is the first ten characters of the day's default text, which is the bare
                ' date under the enforced dd-MM-yyyy pattern; it is compared as text with the
                ' stored SDate below, so both must use the same layout.
                cdat = ssDate.AddDays(i).ToString.Substring(0, 10)
                ' p walks the ordered rows: rows dated before the current day are passed over, and
                ' p moves on after a row whose date equals the day. Once the rows are used up, dos
                ' is set to cdat so the day is written with zero movement.
                Do While p < totRows AndAlso CDate(ds1.Tables("cha").Rows(p).Item(0).ToString).Date < ssDate.AddDays(i).Date
                    p += 1
                Loop
                ' Values stay as strings here and are converted only when the row's date equals
                ' the day being built.
                If p < totRows Then
                    dos = ds1.Tables("cha").Rows(p).Item(0).ToString
                    sales = ds1.Tables("cha").Rows(p).Item(2).ToString
                    inQty = CStr(IIf(ds1.Tables("cha").Rows(p).Item(6).ToString = "", 0, ds1.Tables("cha").Rows(p).Item(6).ToString))
                    fromCom = ds1.Tables("cha").Rows(p).Item(7).ToString
                    subdo = ds1.Tables("cha").Rows(p).Item(3).ToString
                    outQty = CStr(IIf(ds1.Tables("cha").Rows(p).Item(8).ToString = "", 0, ds1.Tables("cha").Rows(p).Item(8).ToString))
                    toCom = ds1.Tables("cha").Rows(p).Item(9).ToString
                    shortQty = ds1.Tables("cha").Rows(p).Item(4).ToString
                Else
                    dos = cdat
                    sales = 0
                    inQty = 0
                    fromCom = ""
                    subdo = 0
                    outQty = 0
                    toCom = ""
                    shortQty = 0
                End If
                musa(i).commodity = cna
                musa(i).sdat = cdat
                musa(i).open = musa(i - 1).clos

                ' A row that matches the day adds its quantities, with blank cells read as 0; any
                ' other day carries only its opening forward, so its closing equals its opening.
                If cdat = dos Then
                    If sales = "" Then
                        sales = 0
                    End If
                    musa(i).rece = CDbl(sales)
                    musa(i).InTr = CDbl(inQty)
                    musa(i).FromC = fromCom
                    musa(i).tota = musa(i).open + musa(i).rece + musa(i).InTr


                    If subdo = "" Then
                        subdo = 0
                    End If
                    musa(i).sale = CDbl(subdo)
                    musa(i).OutTr = CDbl(outQty)
                    musa(i).ToC = toCom

                    If shortQty = "" Then
                        shortQty = 0
                    End If
                    musa(i).shor = CDbl(shortQty)
                    musa(i).clos = musa(i).tota - (musa(i).sale + musa(i).OutTr + musa(i).shor)
                    p += 1
                Else
                    musa(i).rece = 0
                    musa(i).InTr = 0
                    musa(i).FromC = ""
                    musa(i).tota = musa(i).open + musa(i).rece + musa(i).InTr


                    musa(i).sale = 0
                    musa(i).OutTr = 0
                    musa(i).ToC = ""
                    musa(i).shor = 0
                    musa(i).clos = musa(i).tota - (musa(i).sale + musa(i).OutTr + musa(i).shor)
                End If
            Next
            ' Deleting first leaves the table with only the days from this run.
            cn.Open()
            st = "delete from " & cna & "Temp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            For i = 0 To d - 1
                ' Numbers are written into the SQL as fixed five-decimal text, while the three
                ' text fields go through ? markers; OleDb binds these by position, so the
                ' AddWithValue calls must stay in the order date, source, target.
                st = "insert into " & cna & "Temp values(?," & Format(musa(i).open, "0.00000") & "," + Format(musa(i).rece, "0.00000") & "," & Format(musa(i).tota, "0.00000") + "," & Format(musa(i).sale, "0.00000") + "," & Format(musa(i).shor, "0.00000") + "," & Format(musa(i).clos, "0.00000") & "," & Format(musa(i).InTr, "0.00000") & ",?," & Format(musa(i).OutTr, "0.00000") & ",?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@sdat", musa(i).sdat)
                cmd.Parameters.AddWithValue("@fromC", musa(i).FromC)
                cmd.Parameters.AddWithValue("@toC", musa(i).ToC)
                cmd.ExecuteNonQuery()
            Next
        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Reloads startDat from the first Commo row and then lets the user replace it. An empty reply
    ''' keeps the current value. The loop ends when the value contains a dash or is empty; any other
    ''' value shows an error and asks again. startDat &lt;&gt; Nothing is true only for non-empty
    ''' text, because VB treats Nothing as an empty string in string comparisons.
    ''' </summary>
    Private Sub SetDate()
        ds1 = New DataSet
        st = "select * from Commo"
        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds1, "cha")

        If r <> 0 Then
            startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
        End If

        Dim op As String
        Do
            If startDat <> Nothing Then
                MsgBox("Current Opening Balance Date =" & startDat)
            End If
            op = InputBox("Enter New Opening Balance Date in the format 'dd-mm-yyyy', if required. :-")
            If op <> "" Then
                startDat = op
            End If
            If startDat.Contains("-") Then
                Exit Do
            ElseIf startDat = "" Then
                Exit Do
            Else
                MsgBox("Invalid Date Format.")
            End If
        Loop

    End Sub

    ''' <summary>
    ''' Builds registers for every commodity listed in Commo. It requires an end date, lets SetDate
    ''' adjust the start date, asks for confirmation, and then calls stockR with column 0 of each
    ''' row as the table name.
    ''' </summary>
    Private Sub CreateStockRegisterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateStockRegisterToolStripMenuItem1.Click
        endDat = InputBox("Must Be entered End Date in the format 'dd-mm-yyyy', It may be current Date. :-")
        If endDat = "" Then
            MsgBox("End Date must be entered.")
            Exit Sub
        End If
        Try
            SetDate()
            If MessageBox.Show("Wait Until Completion Message Appeared." + Environment.NewLine + "Do Not Perform Any Operation. Continue ?", "Opening Date", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' The wait cursor is set back to default on both the error path and the success path.
            Me.Cursor = Cursors.WaitCursor
            st = "select * from commo"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds11 As New DataSet
            Dim c As Integer = adp.Fill(ds11, "cha")
            Dim i As Integer
            For i = 0 To c - 1
                Dim coo As String
                Try
                    coo = ds11.Tables("cha").Rows(i).Item(0).ToString
                    ' An error for one commodity is shown and then skipped so the remaining
                    ' commodities are still built.
                    stockR(coo)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Next


        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            cn.Close()
        End Try
        Me.Cursor = Cursors.Default
        MsgBox("Stock Register Successfully Created.")
    End Sub

    Private Sub StockReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockReportToolStripMenuItem.Click
        Dim ri As New MDMstockReg
        ri.Show()
    End Sub

    Private Sub SaleReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaleReportToolStripMenuItem.Click
        Dim sr As New SaleReg
        sr.Show()
    End Sub

    Private Sub DeliveryOrderHandleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeliveryOrderHandleToolStripMenuItem.Click
        Dim rdo As New MDMindentReg
        rdo.Show()
    End Sub

    Private Sub AdviseListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdviseListToolStripMenuItem.Click
        Dim adl As New AdvisedList
        adl.Show()
    End Sub

    Private Sub CashMemoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CashMemoToolStripMenuItem.Click
        Dim pa As New CashMemo
        pa.Show()
    End Sub

    Private Sub TransferNormalToAdditionalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferNormalToAdditionalToolStripMenuItem.Click

        Dim fa As New TransferQ
        fa.Show()
    End Sub

    Private Sub TransferNormalToNormalToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferNormalToNormalToolStripMenuItem1.Click
        Dim cc As New TransferBCtoBC
        cc.Show()
    End Sub

    Private Sub OpeningBalanceEntryToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpeningBalanceEntryToolStripMenuItem.Click
        Dim sb As New SetOpening
        sb.Show()
    End Sub

    Private Sub ReportOnTruckToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportOnTruckToolStripMenuItem.Click
        Dim truck As New TruckReport
        truck.Show()
    End Sub

    Private Sub ChangeRateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeRateToolStripMenuItem.Click
        Dim trbi As New RateChange
        trbi.Show()
    End Sub

    ''' <summary>
    ''' Sets useStatus to 'n' on every PASSWORD row because the update has no filter, so the flag is
    ''' cleared on all rows at once.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        Try
            cn.Open()
            st = "update PASSWORD set useStatus='n'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            MsgBox("Refreshing Done.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try


    End Sub

    Private Sub AdviceListEntryOrEditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdviceListEntryOrEditToolStripMenuItem.Click
        Dim ad As New AdvisedEntry
        ad.Show()

    End Sub

    Private Sub CheckRegisterOfAWeekToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckRegisterOfAWeekToolStripMenuItem.Click
        Dim ad As New checkRegister
        ad.Show()

    End Sub

    Private Sub ArrivalReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrivalReportToolStripMenuItem.Click
        Dim rdan As New DoRepo
        rdan.Show()
    End Sub

    Private Sub MonthlyOpeningBalanceEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthlyOpeningBalanceEntryToolStripMenuItem.Click

        Dim sob As New SetOpenMonth
        sob.Show()
    End Sub

    Private Sub DOToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rdo As New MDMindentReg
        rdo.Show()
    End Sub

    Private Sub BillForDistributorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillForDistributorToolStripMenuItem.Click
        Dim mmbi As New MDMbillDistributor
        mmbi.Show()
    End Sub

    Private Sub DealerBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DealerBillToolStripMenuItem.Click

        Dim md As New MDMbillDealerTot
        md.Show()
    End Sub

    Private Sub TransferToOtherDistributorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferToOtherDistributorToolStripMenuItem.Click
        Dim tw As New TransWithDistri
        tw.r1.Checked = True
        tw.Show()
    End Sub

    Private Sub ReceiveFromOtherDistributorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiveFromOtherDistributorToolStripMenuItem.Click
        Dim tw As New TransWithDistri
        tw.r2.Checked = True
        tw.Show()
    End Sub

    Private Sub RebateBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RebateBillToolStripMenuItem.Click
        Dim rb As New RateChange
        rb.Show()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Runs the same register build for the noncommo table, but the end date is always today and
    ''' the start date comes from column 3 of that table's first row; errors for a commodity are
    ''' skipped without a message.
    ''' </summary>
    Private Sub CreateStockRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateStockRegisterToolStripMenuItem.Click
        Me.Refresh()
        ' Today's date is built zero-padded as dd-mm-yyyy, the same layout the other handler asks
        ' the user to type, so stockR handles both end dates the same way.
        endDat = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "0000")
        Try
            st = "select * from noncommo"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds11 As New DataSet
            Dim c As Integer = adp.Fill(ds11, "cha")
            Dim i As Integer
            For i = 0 To c - 1
                Dim coo As String
                Try
                    startDat = ds11.Tables("cha").Rows(0).Item(3).ToString
                    coo = ds11.Tables("cha").Rows(i).Item(0).ToString
                    stockR(coo)
                Catch ex As Exception

                End Try
            Next
            MsgBox(" Register Successfully Created.")

        Catch ex As Exception
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub BalanceQtyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceQtyToolStripMenuItem.Click
        Dim by As New BalanceDue
        by.Show()

    End Sub

    Private Sub ShortageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortageToolStripMenuItem.Click
        Dim shrt As New MDMshortage
        shrt.Show()

    End Sub

    Private Sub BalanceTyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceTyToolStripMenuItem.Click
        Dim sb As New BalanceQty
        sb.Show()

    End Sub

    Private Sub CancelChallanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelChallanToolStripMenuItem.Click
        Dim cm As New CashMemoCancel
        cm.Show()
    End Sub
End Class
