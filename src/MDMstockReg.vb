Imports System.IO.Path
Imports System.IO.File
Imports System.Diagnostics.FileVersionInfo
Imports Microsoft.Office.Interop
Public Class MDMstockReg
#Region "Global Declaration"
    ''' <summary>
    ''' r holds the row count of the latest fill or command in several methods, and i is the loop
    ''' counter used by the Load handler, stockR and the totals loop in Button3_Click. Each of those
    ''' loops assigns it from its start value, so no value carries over from one method to another.
    ''' </summary>
    Dim r, i As Integer
    Dim u(10), t(9), teen(9) As String
    ''' <summary>
    ''' mon holds the month prefixes in financial-year order. The Load handler fills index 1 (Apr.)
    ''' through 12 (Mar.) and leaves index 0 empty.
    ''' </summary>
    Dim mon(12) As String
    Dim w As String
    ''' <summary>
    ''' createStock_Click and Button3_Click clear regFailed before a rebuild. makeRegFile,
    ''' makeRegFileComm, stockR and the calling loops set it whenever a step fails. The success
    ''' message and, in Button3_Click, the summary that follows depend on it staying False.
    ''' </summary>
    Dim regFailed As Boolean
#End Region
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the bracketed name of a per-day register table by appending Temp, so "Oil" becomes
    ''' "[OilTemp]". A name containing "]" is rejected with an ArgumentException because that
    ''' character would end the bracketed identifier early. Callers let the exception reach their
    ''' catch blocks, which show it in a message box.
    ''' </summary>
    Private Shared Function TempTable(ByVal name As String) As String
        If name.IndexOf("]"c) >= 0 Then
            Throw New ArgumentException("Invalid Commodity.")
        End If
        Return "[" & name & "Temp]"
    End Function

    ''' <summary>
    ''' Binds a fresh, empty DataSet to the grid, which clears the displayed report. It also blanks
    ''' the month label that the month pickers build.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ds1 = New DataSet
        dg1.DataSource = ds1
        cMon.Text = ""

    End Sub
    ''' <summary>
    ''' Builds the all-commodity summary for the dp1 to dp2 range and shows it. stockCopy fills
    ''' CommoStockTemp and closes the connection on its way out, so the connection is opened again
    ''' here before the ToDate stamp and the display query run.
    ''' </summary>
    Private Sub periodic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles periodic.Click
        Try
            ' stockCopy calls Open without checking the state, so it has to run while cn is
            ' closed; it closes cn again in its Finally.
            stockCopy()
            ' When cn is already open, it is closed and reopened, so the code below always works
            ' on a freshly opened connection.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            Else
                cn.Close()
                cn.Open()
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Every summary row gets the same ToDate text: the month label from the pickers with a
            ' trailing dot. If the "NA" entry is chosen, every row reads "NA.".
            st = "update CommoStockTemp set ToDate=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cMon.Text & ".")
            cmd.ExecuteNonQuery()
            ' format() returns the quantities as text with five decimals. The Month column is the
            ' ToDate value just stamped, and rows are sorted by commodity.
            st = "select ToDate as Month,Commodity,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(InTransfer,'0.00000') as TransferIn,FromCommo,format(Total,'0.00000') as TotalQty,format(Sale,'0.00000') as SaleQty,format(OutTransfer,'0.00000') as TransferOut,ToCommo,format(Shortage,'0.00000') as ShortageQty,format(Closing,'0.00000') as ClosingQty from CommoStockTemp order by commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
        ' type is set to MDMmonth before the print form is created. The other report buttons set
        ' MDMstock, MDMyear, MDMblock or MDMblockDetail in the same place.
        type = "MDMmonth"
        ' This block runs after the Finally above has closed cn. DataAdapter.Fill opens a closed
        ' connection for the length of the fill and closes it again, so no explicit Open is
        ' needed. The print form appears only when CommoStockTemp holds rows.
        Try
            st = "select * from CommoStockTemp"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ' This local ds1 shadows the form-level ds1, so the DataSet bound to the grid is left
            ' as it is.
            Dim ds1 As New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox("At First Display Report. Then Print.")
                Exit Sub
            End If
            Dim sp As New SaleReg_PRINT
            sp.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
#Region "Stock Register"
    ''' <summary>
    ''' Rebuilds the table named by the commodity plus Temp as a continuous day-by-day register. It
    ''' starts at the first base-table row on or after startDat and ends at the date in
    ''' endDateStock. Days with no base row get zero movement, and each day's opening is the
    ''' previous day's closing. The caller must set startDat before the call. A failure shows a
    ''' message, sets regFailed and closes cn.
    ''' </summary>
    Public Sub stockR(ByVal cna As String)
        Dim startDate, endDate As String
        endDate = Me.endDateStock.Text
        Dim ds As New DataSet
        Try
            Dim com() As comm
            Dim s As String
            Dim sda As Date
            Dim rece, InTr, sale, OutTr, shor As String
            Dim FromC, ToC, ToDate As String
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The table is dropped and recreated on each run. Both errors are ignored, so a
            ' missing table on drop or an existing table on create does not stop the rebuild; the
            ' delete before the inserts empties the table either way.
            Try
                st = "drop table " & cna & "Temp"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                ' Register column order, which the report methods read by index 0 to 10: SDate,
                ' Opening, Received, Total, Sale, Shortage, Closing, InTransfer, FromCommo,
                ' OutTransfer, ToCommo.
                st = "CREATE TABLE " & cna & "Temp(SDate text , Opening Number, Received Number, Total Number, Sale Number, Shortage Number, Closing Number,InTransfer Number,FromCommo Text,OutTransfer Number,ToCommo Text)"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                ' SDate is stored as text, so both bounds are compared through cdate and rows are
                ' ordered by date. Base-table indexes as created by makeRegFile: 0 SDate, 1
                ' Opening, 2 Received, 3 Sale, 4 Shortage, 5 Closing, 6 InTransfer, 7 FromCommo, 8
                ' OutTransfer, 9 ToCommo.
                st = "select * from " & cna & " where cdate(SDate)>=cdate('" & startDat & "') and cdate(SDate)<=cdate('" & endDate & "')  order by cdate(SDate)"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds = New DataSet
                r = adp.Fill(ds, "cha")
                ' No rows means no opening row falls in the range. This commodity's register is
                ' skipped and the whole rebuild is marked as failed.
                If r = 0 Then
                    MsgBox(cna & " Commodity has not been set with Opening Balance. At first Set Opening Balance.")
                    regFailed = True
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
                regFailed = True
                Exit Sub
            End Try
            s = Format(Date.Now.Day, "00") & "-" & Format(Date.Now.Month, "00") & "-" & Format(Date.Now.Year, "0000")
            ' The register starts at the date of the first selected base row. makeRegFile writes
            ' the opening row at startDat, so the two dates normally coincide.
            sda = ds.Tables("cha").Rows(0).Item(0).ToString
            Dim sdat As Date
            ' The end date text is converted to a Date implicitly. An entry that does not parse
            ' raises here and lands in the outer catch, which sets regFailed.
            Dim toda As Date = endDate
            Dim ii As Integer = r
            ' z counts the days from the first row to the end date, inclusive. A first row on the
            ' 1st and an end date on the 5th give 4 + 1 = 5 days, indexes 0 to 4. ReDim com(z)
            ' creates z + 1 slots, and the loops below use only 0 to z - 1.
            Dim z As Integer = DateDiff(DateInterval.Day, sda, toda) + 1
            ReDim com(z)
            ' Day 0 comes straight from the first base row, and its Opening column supplies the
            ' opening quantity. IIf turns an empty InTransfer or OutTransfer into 0. Example:
            ' Opening 100, Received 20, InTransfer 0, Sale 30, OutTransfer 0 and Shortage 5 give
            ' Total 120 and Closing 120 - 35 = 85.
            com(0).commodity = cna
            com(0).sdat = ds.Tables("cha").Rows(0).Item(0).ToString
            com(0).open = ds.Tables("cha").Rows(0).Item(1).ToString
            com(0).rece = ds.Tables("cha").Rows(0).Item(2).ToString
            com(0).InTr = IIf(ds.Tables("cha").Rows(0).Item(6).ToString = "", 0, ds.Tables("cha").Rows(0).Item(6).ToString)
            com(0).FromC = ds.Tables("cha").Rows(0).Item(7).ToString
            com(0).tota = com(0).open + com(0).rece + com(0).InTr
            com(0).sale = ds.Tables("cha").Rows(0).Item(3).ToString
            com(0).OutTr = IIf(ds.Tables("cha").Rows(0).Item(8).ToString = "", 0, ds.Tables("cha").Rows(0).Item(8).ToString)
            com(0).ToC = ds.Tables("cha").Rows(0).Item(9).ToString
            com(0).shor = ds.Tables("cha").Rows(0).Item(4).ToString
            com(0).clos = com(0).tota - (com(0).sale + com(0).OutTr + com(0).shor)
            ' p is the cursor into the base rows. Row 0 was used for day 0, so the next candidate
            ' is row 1. The cursor moves forward only when a row's date matches the day being
            ' built.
            p = 1
            For i = 1 To z - 1
                sdat = sda.AddDays(i)
                ' The day's key is the first ten characters of the date's default string form. A
                ' base row therefore matches only if its SDate text is stored in exactly that
                ' form.
                startDate = sdat.ToString.Substring(0, 10)
                ' Once the base rows run out, the day is given its own date and zero movements, so
                ' it takes the matching branch below with all zeros.
                If p < ii Then
                    ToDate = ds.Tables("cha").Rows(p).Item(0).ToString
                    rece = ds.Tables("cha").Rows(p).Item(2).ToString
                    InTr = IIf(ds.Tables("cha").Rows(p).Item(6).ToString = "", 0, ds.Tables("cha").Rows(p).Item(6).ToString)
                    FromC = ds.Tables("cha").Rows(p).Item(7).ToString
                    sale = ds.Tables("cha").Rows(p).Item(3).ToString
                    OutTr = IIf(ds.Tables("cha").Rows(p).Item(8).ToString = "", 0, ds.Tables("cha").Rows(p).Item(8).ToString)
                    ToC = ds.Tables("cha").Rows(p).Item(9).ToString
                    shor = ds.Tables("cha").Rows(p).Item(4).ToString
                Else
                    ToDate = startDate
                    rece = 0
                    InTr = 0
                    FromC = ""
                    sale = 0
                    OutTr = 0
                    ToC = ""
                    shor = 0
                End If
                com(i).commodity = cna
                com(i).sdat = startDate
                ' Opening is always carried forward from the previous day's Closing; a base row's
                ' own Opening is used only for day 0. Continuing the example, a day 1 without a
                ' base row opens and closes at 85.
                com(i).open = com(i - 1).clos
                ' A day takes the current base row only when the date texts are equal. A gap day
                ' gets a zero-movement row and leaves p on the same row for the next day. Rows are
                ' ordered by date and SDate is the base key, so each base row is consumed on its
                ' own day.
                If startDate = ToDate Then
                    com(i).rece = rece
                    com(i).InTr = InTr
                    com(i).FromC = FromC
                    com(i).tota = com(i).open + com(i).rece + com(i).InTr
                    com(i).sale = sale
                    com(i).OutTr = OutTr
                    com(i).ToC = ToC
                    com(i).shor = shor
                    com(i).clos = com(i).tota - (com(i).sale + com(i).OutTr + com(i).shor)
                    p = p + 1
                Else
                    com(i).rece = 0
                    com(i).InTr = 0
                    com(i).FromC = ""
                    com(i).tota = com(i).open + com(i).rece + com(i).InTr
                    com(i).sale = 0
                    com(i).OutTr = 0
                    com(i).ToC = ""
                    com(i).shor = 0
                    com(i).clos = com(i).tota - (com(i).sale + com(i).OutTr + com(i).shor)
                End If
            Next
            ' Remaining rows are cleared before writing. Days 0 to z - 1 are then inserted by
            ' position in the register column order, with every quantity formatted to five
            ' decimals.
            st = "delete from " & cna & "Temp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            For i = 0 To z - 1
                st = "insert into " & cna & "Temp values('" & com(i).sdat & "'," & Format(com(i).open, "0.00000") & "," & Format(com(i).rece, "0.00000") & "," & Format(com(i).tota, "0.00000") & "," & Format(com(i).sale, "0.00000") & "," & Format(com(i).shor, "0.00000") & "," & Format(com(i).clos, "0.00000") & "," & Format(com(i).InTr, "0.00000") & ",'" & com(i).FromC & "'," & Format(com(i).OutTr, "0.00000") & ",'" & com(i).ToC & "')"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Next
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
            regFailed = True
        Finally
            cn.Close()
        End Try
    End Sub
#End Region
#Region " Stock Copy"
    ''' <summary>
    ''' Refills CommoStockTemp with one summary row for each commodity in commo over the dp1 to dp2
    ''' range, read from that commodity's register. cn is opened without a state check, so callers
    ''' must leave it closed. The inner catch silently skips any commodity whose register is
    ''' missing, has no rows in the range, or holds a value that does not convert.
    ''' </summary>
    Sub stockCopy()
        Try
            cn.Open()
            st = "delete from CommoStockTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select * from commo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            Dim cc As Integer = adp.Fill(ds1, "cha")
            Dim tota, startDate, co, rece, closi, shor, DTD, Regi As Double
            Dim ToC, FromC As String
            Dim tnum As Integer
            For a = 0 To cc - 1
                Dim comm As String = ds1.Tables("cha").Rows(a).Item(0).ToString
                Try
                    st = "select * from " & comm & "Temp where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(SDate)"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    Dim ds10 As New DataSet
                    tnum = adp.Fill(ds10, "cha")
                    ' The period opening is the Opening (index 1) of the first day in the range.
                    ' An empty range raises here, and the silent catch skips the commodity.
                    startDate = ds10.Tables("cha").Rows(0).Item(1).ToString
                    rece = 0
                    DTD = 0
                    shor = 0
                    Regi = 0
                    closi = 0
                    FromC = ""
                    ToC = ""
                    ' Index mapping, despite the variable names: rece sums Received (2), DTD sums
                    ' InTransfer (7), shor sums Sale (4), Regi sums OutTransfer (9) and closi sums
                    ' Shortage (5). Adding a cell's string directly to a Double converts it
                    ' implicitly, so an empty cell raises, whereas Val treats an empty cell as 0.
                    For k = 0 To tnum - 1
                        rece = rece + ds10.Tables("cha").Rows(k).Item(2).ToString
                        DTD = DTD + ds10.Tables("cha").Rows(k).Item(7).ToString
                        ' The FromCommo names are collected as "a, b, ". Contains returns true for
                        ' an empty string, so blank names are never added. A name that already
                        ' appears inside the list is skipped too.
                        If Not FromC.Contains(ds10.Tables("cha").Rows(k).Item(8).ToString.Trim) Then
                            FromC = FromC & ds10.Tables("cha").Rows(k).Item(8).ToString.Trim & ", "
                        End If
                        shor = shor + Val(ds10.Tables("cha").Rows(k).Item(4).ToString)
                        Regi = Regi + Val(ds10.Tables("cha").Rows(k).Item(9).ToString)
                        If Not ToC.Contains(ds10.Tables("cha").Rows(k).Item(10).ToString.Trim) Then
                            ToC = ToC & ds10.Tables("cha").Rows(k).Item(10).ToString.Trim & ", "
                        End If
                        closi = closi + ds10.Tables("cha").Rows(k).Item(5).ToString
                    Next
                    ' Closing is total minus outflows. Example: opening 100, received 50 and
                    ' transfer in 10 give total 160; sale 70, shortage 2 and transfer out 5 leave
                    ' a closing of 83.
                    tota = startDate + rece + DTD
                    co = tota - (shor + Regi + closi)
                    ' This positional insert uses the value order shared by every insert into
                    ' CommoStockTemp in this form: commodity, date, Opening, Received, Total,
                    ' Sale, Shortage, Closing, two range texts, InTransfer, FromCommo list,
                    ' OutTransfer, ToCommo list. Button5_Click differs only in putting the block
                    ' name last.
                    st = "Insert into CommoStockTemp values('" & comm & "','" & dp1.Text & "'," & startDate & "," & rece & "," & tota & "," & shor & "," & closi & "," & co & ",'" & dp1.Text & "','" & dp2.Text & "'," & DTD & ",'" & FromC & "'," & Regi & ",'" & ToC & "')"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

#End Region
    Private Sub perrepo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Fills the pickers. Each DataAdapter fill opens and closes cn by itself, so cn can stay
    ''' closed here.
    ''' </summary>
    Private Sub MDMstockReg_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' sTyp lists the distinct sType values from dealer. Button4_Click joins the chosen value
        ' to the commodity with "_" to name a block register.
        st = "select Distinct sType from dealer  order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        sTyp.Items.Clear()
        For i = 0 To r - 1
            sTyp.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
        st = "select distinct forMonth from MemoMaster order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        ' cMon starts with "NA", followed by the distinct forMonth values of MemoMaster. The month
        ' pickers later overwrite its text.
        cMon.Items.Clear()
        cMon.Items.Add("NA")
        For i = 0 To r - 1
            cMon.Items.Add(ds1.Tables("cha").Rows(i).Item(0))
        Next
        mon(1) = "Apr."
        mon(2) = "May."
        mon(3) = "Jun."
        mon(4) = "Jul."
        mon(5) = "Aug."
        mon(6) = "Sep."
        mon(7) = "Oct."
        mon(8) = "Nov."
        mon(9) = "Dec."
        mon(10) = "Jan."
        mon(11) = "Feb."
        mon(12) = "Mar."
        Dim mont, yea As Integer
        cMon2.Items.Clear()
        cMon1.Items.Clear()
        ' Builds the financial-year month list; before April, the year began in the previous
        ' calendar year. In February of year Y, yea becomes Y - 1, so the entries run from
        ' Apr.(Y-1) to Dec.(Y-1). At index 10 (Jan.) the year steps to Y, and the list ends at
        ' Mar.Y. cMon1 and cMon2 get identical lists.
        yea = CInt(Format(Now.Date.Year, "0000"))
        mont = CInt(Format(Now.Date.Month, "00"))
        If mont < 4 Then
            yea = yea - 1
        End If
        For i = 1 To 12
            If i = 10 Then
                yea = yea + 1
            End If
            cMon2.Items.Add(mon(i) & yea)
            cMon1.Items.Add(mon(i) & yea)
        Next
        st = "select * from commo order by Commodity"
        st = "select distinct Commodity from commoBlock order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        Dim ds As New DataSet
        ' cnam lists the distinct commodities in commoBlock, used by the single-commodity reports.
        Dim tr As Integer = adp.Fill(ds, "cha")
        cnam.Items.Clear()
        For i = 0 To tr - 1
            cnam.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
    ''' <summary>
    ''' Copies each day of the chosen commodity's register within dp1 to dp2 into CommoStockTemp,
    ''' shows it in the grid and opens the print form as MDMstock. cn is opened without a state
    ''' check, so it is expected to be closed on entry.
    ''' </summary>
    Private Sub stock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stock.Click
        Try
            If cnam.Text = "" Then
                MsgBox("Empty Commodity.")
                Exit Sub
            End If
            cn.Open()
            st = "delete from CommoStockTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' TempTable brackets the name and rejects "]". A rejection reaches the outer catch and
            ' is shown as a message.
            st = "select * from " & TempTable(cnam.Text) & " where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(SDate)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim ef As Integer = adp.Fill(ds, "cha")
            ' The variable names do not match what they hold. startD is Opening (1), StartStock is
            ' Received (2), StarT is Total (3), shor is Sale (4), clo is Shortage (5), tota is
            ' Closing (6), ToM is InTransfer (7) and shm is OutTransfer (9). Only Closing passes
            ' through Val, so an empty Closing becomes 0; an empty value in any other numeric
            ' field makes the insert fail, and the empty catch drops that day.
            For k = 0 To ef - 1
                Try
                    Dim ToDate1, startD, StartStock, shor, clo, tota, FromCommo, ToCo, StarT, ToM, shm As String
                    ToDate1 = ds.Tables("cha").Rows(k).Item(0).ToString
                    startD = ds.Tables("cha").Rows(k).Item(1).ToString
                    StartStock = ds.Tables("cha").Rows(k).Item(2).ToString
                    ToM = ds.Tables("cha").Rows(k).Item(7).ToString
                    FromCommo = ds.Tables("cha").Rows(k).Item(8).ToString
                    StarT = ds.Tables("cha").Rows(k).Item(3).ToString
                    shor = ds.Tables("cha").Rows(k).Item(4).ToString
                    shm = ds.Tables("cha").Rows(k).Item(9).ToString
                    ToCo = ds.Tables("cha").Rows(k).Item(10).ToString
                    clo = ds.Tables("cha").Rows(k).Item(5).ToString
                    tota = Val(ds.Tables("cha").Rows(k).Item(6).ToString)
                    ' The commodity name goes in as the positional OleDb parameter. The date text
                    ' and quantities are concatenated into the statement.
                    st = "Insert into CommoStockTemp values(?,'" & ToDate1 & "'," & startD & "," & StartStock & "," & StarT & "," & shor & "," & clo & "," & tota & ",'" & dp1.Text & "','" & dp2.Text & "'," & ToM & ",'" & FromCommo & "'," & shm & ",'" & ToCo & "')"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", cnam.Text)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
            ' The grid view lists the copied days in date order, with each quantity as text to
            ' five decimals.
            st = "select Sdate,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(InTransfer,'0.00000') as TransferIn,FromCommo,format(Total,'0.00000') as TotalQty,format(Sale,'0.00000') as SaleQty,format(OutTransfer,'0.00000') as TransferOut,ToCommo,format(Shortage,'0.00000') as ShortageQty,format(Closing,'0.00000') as ClosingQty from CommoStockTemp order by cdate(SDate)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds2 As New DataSet
            r = adp.Fill(ds2, "cha")
            co.Text = r
            dg1.DataSource = ds2
            dg1.DataMember = "cha"
            ' stPrint is set to the full-row query together with type before the print form is
            ' created.
            type = "MDMstock"
            st = "select * from CommoStockTemp"
            stPrint = st
            Dim sp As New SaleReg_PRINT
            sp.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the print form in the single-commodity layout, but only when CommoStockTemp already
    ''' holds rows from an earlier report.
    ''' </summary>
    Private Sub stoclrepo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        type = "MDMstock"
        If cnam.Text = "" Then
            MsgBox("Empty Commodity.")
            Exit Sub
        End If
        Try
            st = "select * from CommoStockTemp"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox("At First Display Report. Then Print.")
                Exit Sub
            End If
            Dim sp As New SaleReg_PRINT
            sp.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Rolls the chosen commodity's daily register for dp1 to dp2 into one CommoStockTemp row per
    ''' month. It then stamps every row's SDate with the picked month label, shows the rows and
    ''' opens the print form as MDMyear. An empty range stops with a message.
    ''' </summary>
    Private Sub yearly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yearly.Click
        Try
            If cnam.Text = "" Then
                MsgBox("Empty Commodity.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            Else
                cn.Close()
                cn.Open()
            End If
            st = "delete from CommoStockTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select * from " & TempTable(cnam.Text) & " where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(SDate)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim ef As Integer = adp.Fill(ds, "cha")
            If ef = 0 Then
                MsgBox("Invalid Commodity.")
                Exit Sub
            End If
            Dim ToM, FromCommo As String
            ' The names are shifted again. startD sums Received, StarT sums InTransfer, shor sums
            ' Sale, clo sums Shortage and shm sums OutTransfer. ToM collects FromCommo names,
            ' FromCommo collects ToCommo names, and StartStock is the month's opening.
            Dim startD, StartStock, StarT, shor, clo, shm, shoro As Double
            Dim tota As Double
            Dim ckDate As Date
            Dim ckM As Integer
            Dim ckMon As String
            ' ckM and ckMon track the month being accumulated and are seeded from the first row.
            ' ckMon joins smonth of the month number to the year.
            ckDate = ds.Tables("cha").Rows(0).Item(0).ToString
            ckM = ckDate.Month
            ckMon = smonth(ckM) & ckDate.Year
            StartStock = ds.Tables("cha").Rows(0).Item(1).ToString
            startD = 0
            StarT = 0
            shor = 0
            clo = 0
            shm = 0
            ToM = ""
            FromCommo = ""
            shoro = 0
            tota = 0
            For k = 0 To ef - 1
                Dim curDate As Date
                Dim curM As Integer
                curDate = ds.Tables("cha").Rows(k).Item(0).ToString
                curM = curDate.Month
                ' When the month number changes, the finished month is written before the current
                ' row is added. Example: with rows for the 30th, the 31st and the next 1st, the
                ' first month's sums are inserted at the 1st. The sums are then reset, and
                ' StartStock becomes the 1st's Opening, which stockR set to the previous day's
                ' Closing.
                If ckM <> curM Then
                    ' Total is opening + received + transfer in, and closing is total - (sale +
                    ' transfer out + shortage). Example: 85 + 40 + 10 = 135, and 135 - (30 + 0 +
                    ' 5) = 100.
                    shoro = StartStock + startD + StarT
                    tota = shoro - (shor + shm + clo)
                    st = "Insert into CommoStockTemp values(?,'" & dp1.Text & "'," & StartStock & "," & startD & "," & shoro & "," & shor & "," & clo & "," & tota & ",'" & ckMon & "','" & dp2.Text & "'," & StarT & ",'" & ToM & "'," & shm & ",'" & FromCommo & "')"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", cnam.Text)
                    cmd.ExecuteNonQuery()
                    startD = 0
                    StarT = 0
                    ToM = ""
                    shor = 0
                    shm = 0
                    FromCommo = ""
                    clo = 0
                    StartStock = ds.Tables("cha").Rows(k).Item(1).ToString
                End If
                startD = startD + ds.Tables("cha").Rows(k).Item(2).ToString
                StarT = StarT + ds.Tables("cha").Rows(k).Item(7).ToString
                ' The names here are concatenated with no separator and no de-duplication, unlike
                ' in the period summaries.
                ToM = ToM & ds.Tables("cha").Rows(k).Item(8).ToString.Trim
                shor = shor + Val(ds.Tables("cha").Rows(k).Item(4).ToString)
                shm = shm + Val(ds.Tables("cha").Rows(k).Item(9).ToString)
                FromCommo = FromCommo & ds.Tables("cha").Rows(k).Item(10).ToString.Trim
                clo = clo + ds.Tables("cha").Rows(k).Item(5).ToString
                ckM = curM
                ckMon = smonth(ckM) & curDate.Year
            Next
            ' When the loop ends, the last month is still pending. It is written here with the
            ' same formulas.
            shoro = StartStock + startD + StarT
            tota = shoro - (shor + shm + clo)
            st = "Insert into CommoStockTemp values(?,'" & dp1.Text & "'," & StartStock & "," & startD & "," & shoro & "," & shor & "," & clo & "," & tota & ",'" & ckMon & "','" & dp2.Text & "'," & StarT & ",'" & ToM & "'," & shm & ",'" & FromCommo & "')"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text)
            cmd.ExecuteNonQuery()
            ' Every row's SDate is overwritten with the picked label plus a dot.
            st = "update CommoStockTemp set SDate=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cMon.Text & ".")
            cmd.ExecuteNonQuery()
            st = "select FromDate as Month,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(InTransfer,'0.00000') as TransferIn,FromCommo,format(Total,'0.00000') as TotalQty,format(Sale,'0.00000') as SaleQty,format(OutTransfer,'0.00000') as TransferOut,ToCommo,format(Shortage,'0.00000') as ShortageQty,format(Closing,'0.00000') as ClosingQty from CommoStockTemp"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            yearly.Enabled = True
            type = "MDMyear"
            st = "select * from CommoStockTemp"
            stPrint = st
            Dim sp As New SaleReg_PRINT
            sp.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the print form with type "year", but only when CommoStockTemp already holds rows.
    ''' </summary>
    Private Sub yearrepo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        type = "year"
        If cnam.Text = "" Then
            MsgBox("Empty Commodity.")
            Exit Sub
        End If
        Try
            st = "select * from CommoStockTemp"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox("At First Display Report. Then Print.")
                Exit Sub
            End If
            Dim sp As New SaleReg_PRINT
            sp.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
#Region "Stock Create Register"
    ''' <summary>
    ''' Runs a full rebuild. makeRegFile recreates every commodity's base table from the transaction
    ''' tables, then stockR rebuilds each register. Each commodity is tried on its own, so one
    ''' failure does not stop the rest, but it suppresses the final success message.
    ''' </summary>
    Private Sub createStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles createStock.Click
        Me.Cursor = Cursors.WaitCursor
        regFailed = False
        Try
            makeRegFile()
        Catch ex As Exception
            regFailed = True
            MsgBox(ex.ToString)
        End Try
        Try
            st = "select * from Commo order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim erc As Integer = adp.Fill(ds, "cha")
            For y = 0 To erc - 1
                Try
                    Dim com As String
                    com = ds.Tables("cha").Rows(y).Item(0).ToString
                    ' stockR reads startDat from form scope, so it has to be assigned before each
                    ' call. Here it comes from column 3 of the commodity's Commo row, the same
                    ' column makeRegFile used for the opening row.
                    startDat = ds.Tables("cha").Rows(y).Item(3).ToString
                    stockR(com)
                Catch ex As Exception
                    regFailed = True
                    MsgBox(ex.ToString)
                End Try
            Next
        Catch ex As Exception
            regFailed = True
            MsgBox(ex.ToString)
        Finally
            Me.Cursor = Cursors.Default
            cn.Close()
        End Try
        If Not regFailed Then MsgBox("Stock Register Successfully Created.")
    End Sub
    ''' <summary>
    ''' Processes each Commo row: commodity in column 0, opening quantity in column 2, start date in
    ''' column 3. For each one it recreates or empties a base table named after the commodity,
    ''' writes the opening row and adds daily totals since startDat from seven sources. Because
    ''' SDate is the primary key, each total first updates the row for its date and inserts a row
    ''' only when the update touched none. Any error stops the remaining commodities and sets
    ''' regFailed.
    ''' </summary>
    Private Sub makeRegFile()
        Dim DD As DataSet
        Dim r As Integer
        Dim ST1, ST2, ST3, ST4, ST5, ST6, ST9 As Integer
        Dim s As Integer
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Try
            st = "select * from CommoBlock"
            st = "select * from Commo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            DD = New DataSet
            r = adp.Fill(DD, "cha")
            s = 0
            ' The For bound is read once when the loop starts, so reusing r below for
            ' ExecuteNonQuery counts does not change how many commodities are processed.
            For ii = 0 To r - 1
                Dim comm As String
                Dim OpeningQty As Double
                comm = DD.Tables("cha").Rows(ii).Item(0).ToString
                OpeningQty = DD.Tables("cha").Rows(ii).Item(2).ToString
                startDat = DD.Tables("cha").Rows(ii).Item(3).ToString
                ' CREATE TABLE fails when the table already exists; the catch then deletes its
                ' rows, so both paths start from an empty table. If the delete fails as well, the
                ' exception goes to the outer catch.
                Try
                    st = "CREATE TABLE " & comm & "(SDate text primary key,Opening number,Received number,Sale number,Shortage number,Closing number,InTransfer Number,FromCommo Text,OutTransfer Number,ToCommo Text)"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    st = "delete from " & comm
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End Try
                ' The opening row is dated startDat, with the opening quantity in Opening and zero
                ' for every movement. Any activity dated on startDat is added to this same row.
                st = "insert into " & comm & " values('" & startDat & "'," & OpeningQty & ",0,0,0,0,0,'',0,'')"
                cmd = New OleDb.OleDbCommand(st, cn)
                r = cmd.ExecuteNonQuery

                'Received
                st = "select LiftDate,sum(QtyLifted) from MDMDoQtyLifted ii,MDMDoMaster mm where mm.DOno=ii.DOno and Commodity='" & comm & "' and cdate(LiftDate)>=cdate('" & startDat & "') group by LiftDate"
                ' Lifted quantities are joined to their DO master to get the commodity, then
                ' summed per LiftDate from startDat on.
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim Rr As New DataSet
                ST1 = adp.Fill(Rr, "cha")
                For j As Integer = 0 To ST1 - 1
                    Dim RegDate As String
                    Dim RegQty As String
                    RegDate = Rr.Tables("cha").Rows(j).Item(0).ToString
                    RegQty = Rr.Tables("cha").Rows(j).Item(1).ToString
                    ' Example: 40 is lifted on day D and no row exists for D, so the update
                    ' affects 0 rows and a row is inserted with Received 40. A later transfer-in
                    ' of 10 on D then updates that row. Matching is by exact SDate text, so one
                    ' day merges into one row only when every source renders the date the same
                    ' way.
                    st = "Update " & comm & " set Received=Received+" & RegQty & " where  SDate='" & RegDate & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    r = cmd.ExecuteNonQuery
                    If r = 0 Then
                        st = "insert into " & comm & " values('" & RegDate & "',0," & RegQty & ",0,0,0,0,'',0,'')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery
                    End If
                Next
                'Transfer Direct
                st = "select SDate,sum(Qty) from TransferDtoD where Type='rec' and Commodity='" & comm & "' and cdate(SDate)>=cdate('" & startDat & "') group by SDate"
                ' Direct transfers of type 'rec' count as InTransfer. The 'sal' ones further down
                ' count as OutTransfer.
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim DatD As New DataSet
                ST5 = adp.Fill(DatD, "cha")
                For j As Integer = 0 To ST5 - 1
                    Dim RegDate As String
                    Dim RegQty As String
                    RegDate = DatD.Tables("cha").Rows(j).Item(0).ToString
                    RegQty = DatD.Tables("cha").Rows(j).Item(1).ToString
                    st = "Update " & comm & " set InTransfer=InTransfer+" & RegQty & " where  SDate='" & RegDate & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    r = cmd.ExecuteNonQuery
                    If r = 0 Then
                        st = "insert into " & comm & " values('" & RegDate & "',0,0,0,0,0," & RegQty & ",'',0,'')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery
                    End If
                Next
                'Transfer BC to BC
                st = "select SDate,sum(Qty) from TransferBCtoBC where ToCommodity='" & comm & "' and  cdate(SDate)>=cdate('" & startDat & "') group by SDate"
                ' A BC-to-BC transfer adds to InTransfer when this commodity is ToCommodity and to
                ' OutTransfer when it is FromCommodity, so one transfer appears in two
                ' commodities' tables.
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim Tbc As New DataSet
                ST6 = adp.Fill(Tbc, "cha")
                For j As Integer = 0 To ST6 - 1
                    Dim RegDate As String
                    Dim RegQty As String
                    RegDate = Tbc.Tables("cha").Rows(j).Item(0).ToString
                    RegQty = Tbc.Tables("cha").Rows(j).Item(1).ToString
                    st = "Update " & comm & " set InTransfer=InTransfer+" & RegQty & " where  SDate='" & RegDate & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    r = cmd.ExecuteNonQuery
                    If r = 0 Then
                        st = "insert into " & comm & " values('" & RegDate & "',0,0,0,0,0," & RegQty & ",'',0,'')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery
                    End If
                Next
                'Sale to private
                st = "select MemoDate,sum(Qty) from MemoMaster mm, MemoItem ii where mm.MemoNo=ii.MemoNo and Commodity='" & comm & "' and  cdate(MemoDate)>=cdate('" & startDat & "') group by MemoDate"
                ' Sales are memo items joined to their memo master and summed per MemoDate.
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim MandR As New DataSet
                ST2 = adp.Fill(MandR, "cha")
                For j As Integer = 0 To ST2 - 1
                    Dim RegDate As String
                    Dim RegQty As String
                    RegDate = MandR.Tables("cha").Rows(j).Item(0).ToString
                    RegQty = MandR.Tables("cha").Rows(j).Item(1).ToString
                    st = "Update " & comm & " set Sale=Sale+" & RegQty & " where  SDate='" & RegDate & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    r = cmd.ExecuteNonQuery
                    If r = 0 Then
                        st = "insert into " & comm & " values('" & RegDate & "',0,0," & RegQty & ",0,0,0,'',0,'')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery
                    End If
                Next
                'Transfer Direct
                st = "select SDate,sum(Qty) from TransferDtoD where Type='sal' and Commodity='" & comm & "' and cdate(SDate)>=cdate('" & startDat & "') group by SDate"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim DSale As New DataSet
                ST3 = adp.Fill(DSale, "cha")
                For j As Integer = 0 To ST3 - 1
                    Dim RegDate As String
                    Dim RegQty As String
                    RegDate = DSale.Tables("cha").Rows(j).Item(0).ToString
                    RegQty = DSale.Tables("cha").Rows(j).Item(1).ToString
                    st = "Update " & comm & " set OutTransfer=OutTransfer+" & RegQty & " where  SDate='" & RegDate & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    r = cmd.ExecuteNonQuery
                    If r = 0 Then
                        st = "insert into " & comm & " values('" & RegDate & "',0,0,0,0,0,0,''," & RegQty & ",'')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery
                    End If
                Next
                'Transfer BC to BC
                st = "select SDate,sum(Qty) from TransferBCtoBC where   FromCommodity='" & comm & "' and  cdate(SDate)>=cdate('" & startDat & "') group by SDate"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim Bsale As New DataSet
                ST4 = adp.Fill(Bsale, "cha")
                For j As Integer = 0 To ST4 - 1
                    Dim RegDate As String
                    Dim RegQty As String
                    RegDate = Bsale.Tables("cha").Rows(j).Item(0).ToString
                    RegQty = Bsale.Tables("cha").Rows(j).Item(1).ToString
                    st = "Update " & comm & " set OutTransfer=OutTransfer+" & RegQty & " where  SDate='" & RegDate & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    r = cmd.ExecuteNonQuery
                    If r = 0 Then
                        st = "insert into " & comm & " values('" & RegDate & "',0,0,0,0,0,0,''," & RegQty & ",'')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery
                    End If
                Next
                'Shortage
                st = "select SDate,sum(Qty) from MDMshortage where Commodity='" & comm & "' and  cdate(SDate)>=cdate('" & startDat & "') group by SDate"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim Bshor As New DataSet
                ST9 = adp.Fill(Bshor, "cha")
                For j As Integer = 0 To ST9 - 1
                    Dim RegDate As String
                    Dim RegQty As String
                    RegDate = Bshor.Tables("cha").Rows(j).Item(0).ToString
                    RegQty = Bshor.Tables("cha").Rows(j).Item(1).ToString
                    ' Shortage is assigned rather than added. Earlier steps only ever write 0 to
                    ' Shortage, and the grouped query yields one sum per date, so assigning gives
                    ' the same result as adding.
                    st = "Update " & comm & " set Shortage=" & RegQty & " where  SDate='" & RegDate & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    r = cmd.ExecuteNonQuery
                    If r = 0 Then
                        st = "insert into " & comm & " values('" & RegDate & "',0,0,0," & RegQty & ",0,0,'',0,'')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery
                    End If
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
            regFailed = True
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Performs the same rebuild as makeRegFile with two differences. startDat is taken once, from
    ''' the first Commo row, and serves as the start date for every commodity. The commodity and its
    ''' opening quantity are read by column name. Button3_Click calls it.
    ''' </summary>
    Private Sub makeRegFileComm()
        ds1 = New DataSet
        Dim s, rc As Integer
        Dim ST1, ST2, ST3, ST4, ST5, ST6, ST9 As Integer
        st = "select * from CommoBlock"
        st = "select * from Commo"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ' This fill runs before cn is opened; the adapter opens and closes the connection itself.
        ' With no Commo rows, startDat keeps its previous value.
        r = adp.Fill(ds1, "cha")
        If Not r = 0 Then
            startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
        End If
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Try
            st = "select Commodity,OpeningQty from Commo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim DD As New DataSet
            Dim r2 As Integer
            r2 = adp.Fill(DD, "cha")
            s = 0
            For ii = 0 To r2 - 1
                Dim comm As String
                Dim OpeningQty As Double
                comm = DD.Tables("cha").Rows(ii).Item(0).ToString
                OpeningQty = DD.Tables("cha").Rows(ii).Item(1).ToString
                Try
                    st = "CREATE TABLE " & comm & "(SDate text primary key,Opening number,Received number,Sale number,Shortage number,Closing number,InTransfer Number,FromCommo Text,OutTransfer Number,ToCommo Text)"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    st = "delete from " & comm
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End Try

                st = "insert into " & comm & " values('" & startDat & "'," & OpeningQty & ",0,0,0,0,0,'',0,'')"
                cmd = New OleDb.OleDbCommand(st, cn)
                rc = cmd.ExecuteNonQuery

                'Received
                st = "select LiftDate,sum(QtyLifted) from MDMDoQtyLifted ii,MDMDoMaster mm where mm.DOno=ii.DOno and Commodity='" & comm & "' and cdate(LiftDate)>=cdate('" & startDat & "') group by LiftDate"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim Rr As New DataSet
                ST1 = adp.Fill(Rr, "cha")
                For j As Integer = 0 To ST1 - 1
                    Dim RegDate As String
                    Dim RegQty As String
                    RegDate = Rr.Tables("cha").Rows(j).Item(0).ToString
                    RegQty = Rr.Tables("cha").Rows(j).Item(1).ToString
                    st = "Update " & comm & " set Received=Received+" & RegQty & " where  SDate='" & RegDate & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    rc = cmd.ExecuteNonQuery
                    If rc = 0 Then
                        st = "insert into " & comm & " values('" & RegDate & "',0," & RegQty & ",0,0,0,0,'',0,'')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery
                    End If
                Next
                'Transfer Direct
                st = "select SDate,sum(Qty) from TransferDtoD where Type='rec' and Commodity='" & comm & "' and  cdate(SDate)>=cdate('" & startDat & "') group by SDate"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim DatD As New DataSet
                ST5 = adp.Fill(DatD, "cha")
                For j As Integer = 0 To ST5 - 1
                    Dim RegDate As String
                    Dim RegQty As String
                    RegDate = DatD.Tables("cha").Rows(j).Item(0).ToString
                    RegQty = DatD.Tables("cha").Rows(j).Item(1).ToString
                    st = "Update " & comm & " set InTransfer=InTransfer+" & RegQty & " where  SDate='" & RegDate & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    rc = cmd.ExecuteNonQuery
                    If rc = 0 Then
                        st = "insert into " & comm & " values('" & RegDate & "',0,0,0,0,0," & RegQty & ",'',0,'')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery
                    End If
                Next
                st = "select SDate,sum(Qty) from TransferBCtoBC where ToCommodity='" & comm & "' and  cdate(SDate)>=cdate('" & startDat & "') group by SDate"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim Tbc As New DataSet
                ST6 = adp.Fill(Tbc, "cha")
                For j As Integer = 0 To ST6 - 1
                    Dim RegDate As String
                    Dim RegQty As String
                    RegDate = Tbc.Tables("cha").Rows(j).Item(0).ToString
                    RegQty = Tbc.Tables("cha").Rows(j).Item(1).ToString
                    st = "Update " & comm & " set InTransfer=InTransfer+" & RegQty & " where  SDate='" & RegDate & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    rc = cmd.ExecuteNonQuery
                    If rc = 0 Then
                        st = "insert into " & comm & " values('" & RegDate & "',0,0,0,0,0," & RegQty & ",'',0,'')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery
                    End If
                Next
                'Sale to private
                st = "select MemoDate,sum(Qty) from MemoMaster mm, MemoItem ii where mm.MemoNo=ii.MemoNo and Commodity='" & comm & "' and  cdate(MemoDate)>=cdate('" & startDat & "') group by MemoDate"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim MandR As New DataSet
                ST2 = adp.Fill(MandR, "cha")
                For j As Integer = 0 To ST2 - 1
                    Dim RegDate As String
                    Dim RegQty As String
                    RegDate = MandR.Tables("cha").Rows(j).Item(0).ToString
                    RegQty = MandR.Tables("cha").Rows(j).Item(1).ToString
                    st = "Update " & comm & " set Sale=Sale+" & RegQty & " where  SDate='" & RegDate & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    rc = cmd.ExecuteNonQuery
                    If rc = 0 Then
                        st = "insert into " & comm & " values('" & RegDate & "',0,0," & RegQty & ",0,0,0,'',0,'')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery
                    End If
                Next
                'Transfer Direct
                st = "select SDate,sum(Qty) from TransferDtoD where Type='sal' and Commodity='" & comm & "' and  cdate(SDate)>=cdate('" & startDat & "') group by SDate"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim DSale As New DataSet
                ST3 = adp.Fill(DSale, "cha")
                For j As Integer = 0 To ST3 - 1
                    Dim RegDate As String
                    Dim RegQty As String
                    RegDate = DSale.Tables("cha").Rows(j).Item(0).ToString
                    RegQty = DSale.Tables("cha").Rows(j).Item(1).ToString
                    st = "Update " & comm & " set OutTransfer=OutTransfer+" & RegQty & " where  SDate='" & RegDate & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    rc = cmd.ExecuteNonQuery
                    If rc = 0 Then
                        st = "insert into " & comm & " values('" & RegDate & "',0,0,0,0,0,0,''," & RegQty & ",'')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery
                    End If
                Next
                st = "select SDate,sum(Qty) from TransferBCtoBC where   FromCommodity='" & comm & "' and  cdate(SDate)>=cdate('" & startDat & "') group by SDate"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim Bsale As New DataSet
                ST4 = adp.Fill(Bsale, "cha")
                For j As Integer = 0 To ST4 - 1
                    Dim RegDate As String
                    Dim RegQty As String
                    RegDate = Bsale.Tables("cha").Rows(j).Item(0).ToString
                    RegQty = Bsale.Tables("cha").Rows(j).Item(1).ToString
                    st = "Update " & comm & " set OutTransfer=OutTransfer+" & RegQty & " where  SDate='" & RegDate & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    rc = cmd.ExecuteNonQuery
                    If rc = 0 Then
                        st = "insert into " & comm & " values('" & RegDate & "',0,0,0,0,0,0,''," & RegQty & ",'')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery
                    End If
                Next
                'Shortage
                st = "select SDate,sum(Qty) from MDMshortage where Commodity='" & comm & "'  and  cdate(SDate)>=cdate('" & startDat & "') group by SDate"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim Bshor As New DataSet
                ST9 = adp.Fill(Bshor, "cha")
                For j As Integer = 0 To ST9 - 1
                    Dim RegDate As String
                    Dim RegQty As String
                    RegDate = Bshor.Tables("cha").Rows(j).Item(0).ToString
                    RegQty = Bshor.Tables("cha").Rows(j).Item(1).ToString
                    st = "Update " & comm & " set Shortage=" & RegQty & " where  SDate='" & RegDate & "'"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    rc = cmd.ExecuteNonQuery
                    If rc = 0 Then
                        st = "insert into " & comm & " values('" & RegDate & "',0,0,0," & RegQty & ",0,0,'',0,'')"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery
                    End If
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
            regFailed = True
        Finally
            cn.Close()
        End Try

    End Sub
#End Region


    ''' <summary>
    ''' With both pickers set to different labels, cMon becomes the first label, then "-To-", then
    ''' the second. Otherwise it falls back to the cMon1 label alone.
    ''' </summary>
    Private Sub cMon2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMon2.SelectedIndexChanged
        If cMon1.Text <> cMon2.Text And cMon1.Text <> "" And cMon2.Text <> "" Then
            cMon.Text = cMon1.Text & "-To-" & cMon2.Text
        Else
            cMon.Text = cMon1.Text
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds every register with a common start date. If nothing failed, it then summarises each
    ''' commodity over dp1 to dp2 into CommoStockTemp and stamps the rows with the month label. It
    ''' shows them with a totals row and opens the print form as MDMblock.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Cursors.WaitCursor
        ds1 = New DataSet
        st = "select * from Commo"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds1, "cha")
        If Not r = 0 Then
            ' startDat comes from the first Commo row. No step in the stockR loop below changes
            ' it, so every register starts from the same date.
            startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
        End If
        regFailed = False
        Try
            makeRegFileComm()
        Catch ex As Exception
            regFailed = True
            MsgBox(ex.ToString)
        End Try

        Try
            st = "select distinct Commodity from CommoBlock order by 1"
            st = "select distinct Commodity from Commo order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim erc As Integer = adp.Fill(ds, "cha")
            For y = 0 To erc - 1
                Try
                    Dim blm As String
                    blm = ds.Tables("cha").Rows(y).Item(0).ToString
                    stockR(blm)
                Catch ex As Exception
                    regFailed = True
                    MsgBox(ex.ToString)
                End Try
            Next
        Catch ex As Exception
            regFailed = True
            MsgBox(ex.ToString)
        Finally
            Me.Cursor = Cursors.Default
            cn.Close()
        End Try
        ' Any failed rebuild step skips the summary, so the summary is built only from freshly
        ' rebuilt registers.
        If regFailed Then Exit Sub
        MsgBox("Stock Register Successfully Created.")
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from CommoStockTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select distinct Commodity from CommoBlock order by 1"
            st = "select distinct Commodity from Commo order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim erc As Integer = adp.Fill(ds, "cha")
            For y = 0 To erc - 1
                Try
                    Dim blm As String
                    blm = ds.Tables("cha").Rows(y).Item(0).ToString
                    ' This is the same per-commodity summary as in stockCopy, with the same index
                    ' mapping, the same formulas and the same silent skip for missing or empty
                    ' registers.
                    st = "select * from " & blm & "Temp where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(SDate)"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    Dim ds10 As New DataSet
                    Dim jfi As Integer
                    jfi = adp.Fill(ds10, "cha")
                    Dim tota, startDate, co, rece, closi, shor, DTD, Regi As Double
                    Dim ToC, FromC As String
                    startDate = ds10.Tables("cha").Rows(0).Item(1).ToString
                    rece = 0
                    DTD = 0
                    shor = 0
                    Regi = 0
                    closi = 0
                    FromC = ""
                    ToC = ""
                    For k = 0 To jfi - 1
                        rece = rece + ds10.Tables("cha").Rows(k).Item(2).ToString
                        DTD = DTD + ds10.Tables("cha").Rows(k).Item(7).ToString
                        If Not FromC.Contains(ds10.Tables("cha").Rows(k).Item(8).ToString.Trim) Then
                            FromC = FromC & ds10.Tables("cha").Rows(k).Item(8).ToString.Trim & ", "
                        End If
                        shor = shor + Val(ds10.Tables("cha").Rows(k).Item(4).ToString)
                        Regi = Regi + Val(ds10.Tables("cha").Rows(k).Item(9).ToString)
                        If Not ToC.Contains(ds10.Tables("cha").Rows(k).Item(10).ToString.Trim) Then
                            ToC = ToC & ds10.Tables("cha").Rows(k).Item(10).ToString.Trim & ", "
                        End If
                        closi = closi + ds10.Tables("cha").Rows(k).Item(5).ToString
                    Next
                    tota = startDate + rece + DTD
                    co = tota - (shor + Regi + closi)
                    st = "Insert into CommoStockTemp values('" & blm & "','" & dp1.Text & "'," & startDate & "," & rece & "," & tota & "," & shor & "," & closi & "," & co & ",'" & dp1.Text & "','" & dp2.Text & "'," & DTD & ",'" & FromC & "'," & Regi & ",'" & ToC & "')"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next

            ' Every summary row's SDate becomes the month label plus a dot.
            st = "update CommoStockTemp set SDate=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cMon.Text & ".")
            cmd.ExecuteNonQuery()
            st = "select Commodity,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(InTransfer,'0.00000') as TransferIn,FromCommo,format(Total,'0.00000') as TotalQty,format(Sale,'0.00000') as SaleQty,format(OutTransfer,'0.00000') as TransferOut,ToCommo,format(Shortage,'0.00000') as ShortageQty,format(Closing,'0.00000') as ClosingQty from CommoStockTemp order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds1 As New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            Dim j, tot2 As Double
            Dim l As Integer
            dg1.Columns(0).Width = 130
            ' After totalRow, the last grid row is labelled TOTAL and receives the column sums.
            totalRow(dg1)
            l = dg1.Rows.Count() - 1
            Dim Row As DataGridViewRow = dg1.Rows(l)
            j = 0 : tot2 = 0
            Row.Cells(0).Value = "  TOTAL ="
            Row.DefaultCellStyle.BackColor = Color.LightPink
            Row.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9)
            ' For each column after the first, Val of every non-empty cell is summed and written
            ' to the last row to five decimals; cells of 100.00000 and 50.00000 give 150.00000.
            ' Val reads a leading number and gives 0 for other text, so the name-list columns
            ' total 0.00000. A cell whose Value is Nothing raises on ToString and is skipped by
            ' the empty catch.
            For i = 1 To dg1.ColumnCount - 1
                j = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If Not dg1.Rows(p).Cells(i).Value.ToString = "" Then
                            j = j + Val(dg1.Rows(p).Cells(i).Value.ToString())
                        End If
                    Catch ex As Exception
                    End Try
                Next
                Row.Cells(i).Value = Format(j, "0.00000")
            Next
            dg1.AllowUserToAddRows = True
            type = "MDMblock"
            st = "select * from CommoStockTemp order by Commodity"
            stPrint = st
            Dim sp As New SaleReg_PRINT
            sp.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Works like stock_Click, except that the register is named by the block type and commodity
    ''' joined with "_", and that combined name is stored as the commodity. Both pickers must be
    ''' filled.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try

            If sTyp.Text = "" Or cnam.Text = "" Then
                MsgBox("Empty Block/Commodity.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from CommoStockTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim AB As String
            ' With block type B and commodity C, the table read is [B_CTemp].
            AB = sTyp.Text & "_" & cnam.Text
            st = "select * from " & TempTable(AB) & " where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(SDate)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim ef As Integer = adp.Fill(ds, "cha")
            For k = 0 To ef - 1
                Try
                    Dim ToDate1, startD, StartStock, shor, clo, tota, FromCommo, ToCo, StarT, ToM, shm As String
                    ToDate1 = ds.Tables("cha").Rows(k).Item(0).ToString
                    startD = ds.Tables("cha").Rows(k).Item(1).ToString
                    StartStock = ds.Tables("cha").Rows(k).Item(2).ToString
                    ToM = ds.Tables("cha").Rows(k).Item(7).ToString
                    FromCommo = ds.Tables("cha").Rows(k).Item(8).ToString
                    StarT = ds.Tables("cha").Rows(k).Item(3).ToString

                    shor = ds.Tables("cha").Rows(k).Item(4).ToString
                    shm = ds.Tables("cha").Rows(k).Item(9).ToString
                    ToCo = ds.Tables("cha").Rows(k).Item(10).ToString
                    clo = ds.Tables("cha").Rows(k).Item(5).ToString
                    tota = Val(ds.Tables("cha").Rows(k).Item(6).ToString)
                    st = "Insert into CommoStockTemp values(?,'" & ToDate1 & "'," & startD & "," & StartStock & "," & StarT & "," & shor & "," & clo & "," & tota & ",'" & dp1.Text & "','" & dp2.Text & "'," & ToM & ",'" & FromCommo & "'," & shm & ",'" & ToCo & "')"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", AB)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
            st = "select Sdate,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(InTransfer,'0.00000') as TransferIn,FromCommo,format(Total,'0.00000') as TotalQty,format(Sale,'0.00000') as SaleQty,format(OutTransfer,'0.00000') as TransferOut,ToCommo,format(Shortage,'0.00000') as ShortageQty,format(Closing,'0.00000') as ClosingQty from CommoStockTemp order by cdate(SDate)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds1 As New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            type = "MDMstock"
            st = "select * from CommoStockTemp"
            stPrint = st
            Dim sp As New SaleReg_PRINT
            sp.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the cMon1 label to cMon. A later cMon2 choice turns it into a range label.
    ''' </summary>
    Private Sub cMon1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMon1.SelectedIndexChanged
        cMon.Text = cMon1.Text
    End Sub

    ''' <summary>
    ''' Summarises each CommoBlock row's block register over dp1 to dp2; the block is in column 4,
    ''' the commodity in column 0, and the table is block_commodity plus Temp. It writes one row per
    ''' block and commodity, with the block name in the last position. SDate becomes the month label
    ''' in parentheses, and the print query orders rows by commodity and then by that last column.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from CommoStockTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select * from CommoBlock order by Block"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds1 As New DataSet
            Dim sec As Integer = adp.Fill(ds1, "cha")

            For idx As Integer = 0 To sec - 1
                Try
                    Dim comm, Block As String
                    Block = ds1.Tables("cha").Rows(idx).Item(4).ToString
                    comm = ds1.Tables("cha").Rows(idx).Item(0).ToString
                    st = "select * from " & Block & "_" & comm & "Temp where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(SDate)"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    Dim ds As New DataSet
                    Dim ef As Integer = adp.Fill(ds, "cha")

                    Dim FromCom, ToCoo As String
                    ' startD is the period opening and Sdt sums Received. stot sums InTransfer,
                    ' Sshr sums Sale (4), shm sums OutTransfer and Scl sums Shortage (5).
                    ' StartStock ends up as the closing.
                    Dim startD, StartStock, tota, Sdt, Scl, Sshr, stot, shm As Double

                    startD = ds.Tables("cha").Rows(0).Item(1).ToString
                    Sdt = 0
                    stot = 0
                    shm = 0
                    Scl = 0
                    Sshr = 0
                    FromCom = ""
                    ToCoo = ""
                    For k = 0 To ef - 1
                        Sdt = Sdt + ds.Tables("cha").Rows(k).Item(2).ToString
                        stot = stot + ds.Tables("cha").Rows(k).Item(7).ToString
                        If Not FromCom.Contains(ds.Tables("cha").Rows(k).Item(8).ToString.Trim) Then
                            FromCom = FromCom & ds.Tables("cha").Rows(k).Item(8).ToString.Trim & ", "
                        End If
                        Sshr = Sshr + Val(ds.Tables("cha").Rows(k).Item(4).ToString)
                        shm = shm + Val(ds.Tables("cha").Rows(k).Item(9).ToString)
                        If Not ToCoo.Contains(ds.Tables("cha").Rows(k).Item(10).ToString.Trim) Then
                            ToCoo = ToCoo & ds.Tables("cha").Rows(k).Item(10).ToString.Trim & ", "
                        End If

                        Scl = Scl + ds.Tables("cha").Rows(k).Item(5).ToString
                    Next
                    ' Example: opening 200, received 30 and transfer in 0 give a total of 230.
                    ' Sale 50, transfer out 10 and shortage 1 then leave a closing of 169.
                    tota = startD + Sdt + stot
                    StartStock = tota - (Sshr + shm + Scl)
                    st = "Insert into CommoStockTemp values('" & comm & "','" & dp1.Text & "'," & startD & "," & Sdt & "," & tota & "," & Sshr & "," & Scl & "," & StartStock & ",'" & dp1.Text & "','" & dp2.Text & "'," & stot & ",'" & FromCom & "'," & shm & ",'" & Block & "')"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
            st = "update CommoStockTemp set SDate=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            ' Unlike the other reports, the label here is wrapped in parentheses rather than
            ' followed by a dot.
            cmd.Parameters.AddWithValue("?", "( " & cMon.Text & " )")
            cmd.ExecuteNonQuery()
            type = "MDMblockDetail"
            st = "select * from CommoStockTemp order by Commodity,ToCommo"
            stPrint = st
            Dim sp As New SaleReg_PRINT
            sp.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Makes the same single-commodity day copy as stock_Click, started from cnam alone. A failed
    ''' insert skips its day through Continue For.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            If cnam.Text = "" Then
                MsgBox("Empty Block/Commodity.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from CommoStockTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim AB As String
            AB = cnam.Text
            st = "select * from " & TempTable(AB) & " where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(SDate)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim ef As Integer = adp.Fill(ds, "cha")
            For k = 0 To ef - 1
                Try
                    Dim ToDate1, startD, StartStock, shor, clo, tota, FromCommo, ToCo, StarT, ToM, shm As String
                    ToDate1 = ds.Tables("cha").Rows(k).Item(0).ToString
                    startD = ds.Tables("cha").Rows(k).Item(1).ToString
                    StartStock = ds.Tables("cha").Rows(k).Item(2).ToString
                    ToM = ds.Tables("cha").Rows(k).Item(7).ToString
                    FromCommo = ds.Tables("cha").Rows(k).Item(8).ToString
                    StarT = ds.Tables("cha").Rows(k).Item(3).ToString

                    shor = ds.Tables("cha").Rows(k).Item(4).ToString
                    shm = ds.Tables("cha").Rows(k).Item(9).ToString
                    ToCo = ds.Tables("cha").Rows(k).Item(10).ToString
                    clo = ds.Tables("cha").Rows(k).Item(5).ToString
                    tota = Val(ds.Tables("cha").Rows(k).Item(6).ToString)
                    st = "Insert into CommoStockTemp values(?,'" & ToDate1 & "'," & startD & "," & StartStock & "," & StarT & "," & shor & "," & clo & "," & tota & ",'" & dp1.Text & "','" & dp2.Text & "'," & ToM & ",'" & FromCommo & "'," & shm & ",'" & ToCo & "')"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", AB)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Continue For
                End Try
            Next
            st = "select Sdate,format(Opening,'0.00000') as OpeningQty,format(Received,'0.00000') as ReceivedQty,format(InTransfer,'0.00000') as TransferIn,FromCommo,format(Total,'0.00000') as TotalQty,format(Sale,'0.00000') as SaleQty,format(OutTransfer,'0.00000') as TransferOut,ToCommo,format(Shortage,'0.00000') as ShortageQty,format(Closing,'0.00000') as ClosingQty from CommoStockTemp order by cdate(SDate)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds1 As New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            type = "MDMstock"
            st = "select * from CommoStockTemp"
            stPrint = st
            Dim sp As New SaleReg_PRINT
            sp.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
End Class
