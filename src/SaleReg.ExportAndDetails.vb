' Builds sale registers for a chosen date range and shows them in the dg1 grid, and exports
' whatever dg1 shows to an Excel file. Each register button asks for confirmation and rebuilds a
' temporary table. The per-period and per-dealer buttons do this through createSaleRepoTable, and
' the Monthly button through createSaleRepoTableMonth. Then saleRegCreate and saleConsol run in
' that order, plus saleSumm for summaries, before a result table is bound to dg1.
' createSaleRepoTable drops and recreates SaleRegTemp with one Qty and one Amount column per row
' of commo. It then inserts one row per MemoMaster memo in the period. The methods share the
' form's cn, adp, ds1, st and r fields, and they set Module1.type and Module1.period.
Imports System.Data.OleDb
Imports System.Reflection
Imports System.IO
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class SaleReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes dg1's header texts into row 1 and the grid values from row 2 on, adding one to each
    ''' index because worksheet cells count from 1.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim xlApp As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim xlwb As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim xlws As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Try
            Dim misval As Object = System.Reflection.Missing.Value
            xlApp = New Microsoft.Office.Interop.Excel.Application
            xlwb = xlApp.Workbooks.Add(misval)
            xlws = CType(xlwb.Sheets("sheet1"), Microsoft.Office.Interop.Excel.Worksheet)
            For c As Integer = 0 To dg1.ColumnCount - 1
                xlws.Cells(1, c + 1) = dg1.Columns(c).HeaderText
            Next
            ' Stops one short of RowCount, so the grid's last row is never exported; an empty grid
            ' writes only the header row.
            For i As Integer = 0 To dg1.RowCount - 2
                For j As Integer = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel keep the value as text instead of
                    ' converting it, so date columns appear exactly as in the grid.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        xlws.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString()
                    Else
                        xlws.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString()
                    End If
                    ' Code columns are rewritten with the apostrophe after the plain write, so a
                    ' code such as 007 keeps its leading zeros.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                        xlws.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString()
                    End If
                    ' Checked after the other rules, so it wins for a "memono" column; a full memo
                    ' number loses its four business-year digits.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("memono") And dg1.Item(j, i).Value.ToString().Length > 4 Then
                        ' For example, the grid value 12340057 is written as 0057. A value of four
                        ' characters or fewer keeps whatever the earlier rules wrote.
                        xlws.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString().Substring(4)
                    End If
                Next
            Next
            xlws.Cells.EntireColumn.AutoFit()
            ' A relative name resolves against the current working directory, so every export
            ' targets the same report.xls there.
            Dim fileName As String = Path.GetFullPath("report.xls")
            xlws.SaveAs(fileName)

            ' The workbook is closed and Excel quit before the COM references are released, so no
            ' Excel process stays behind.
            xlwb.Close()
            xlApp.Quit()
            releaseObject(xlApp)
            releaseObject(xlwb)
            releaseObject(xlws)
            xlws = Nothing
            xlwb = Nothing
            xlApp = Nothing

            MsgBox("You can find the file report.xls")

            ' The path is wrapped in quotes so a folder name with spaces reaches Excel as one
            ' argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & fileName & """")
        Catch ex As Exception
            MsgBox("Export Error." & ex.ToString)
            ' Each object is checked because the failure may come before it was created; the
            ' workbook is closed without saving.
            If xlwb IsNot Nothing Then xlwb.Close(False)
            If xlApp IsNot Nothing Then xlApp.Quit()
            If xlws IsNot Nothing Then releaseObject(xlws)
            If xlwb IsNot Nothing Then releaseObject(xlwb)
            If xlApp IsNot Nothing Then releaseObject(xlApp)
        End Try

    End Sub

    ''' <summary>
    ''' One handler serves four buttons and tells them apart by comparing sender.
    ''' </summary>
    Private Sub detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles detail.Click, Button6.Click, Button8.Click, Button7.Click
        ' Button7 "Monthly" builds the register of the month in cMon, the others of the dates.
        If sender Is Button7 And (cMon.Text = "" Or cMon.Text = "NA") Then MsgBox("Month Not Selected") : Exit Sub
        If MessageBox.Show("Wait Until Completion Message Appeared." & System.Environment.NewLine & "Do Not Perform Any Operation. Continue ?", "Details", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            Cursor = Cursors.WaitCursor
            detail.Enabled = False
            ' IIf evaluates both texts and returns an Object, which becomes the title label's
            ' text.
            ti.Text = IIf(sender Is Button7, "Monthly Sale Register", "Periodic Sale Register")
            If sender Is Button7 Then createSaleRepoTableMonth("") Else createSaleRepoTable("")
            ' The detail button is re-enabled right after the table build, while saleRegCreate and
            ' saleConsol still run.
            detail.Enabled = True
            toS.Text = 0.0
            saleRegCreate()
            saleConsol()
            Cursor = Cursors.Default
            Module1.type = "register"
            Try
                ' cdate converts MemoDate before sorting, so the order is by date value rather
                ' than by text.
                st = "select * from SaleRegTempTem order by cdate(MemoDate),(memono) "
                adp = New OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                ' The grid is bound to the empty set first; after Fill it is bound again, and
                ' DataMember picks the "cha" table.
                dg1.DataSource = ds1
                r = adp.Fill(ds1, "cha")
                co.Text = r
                dg1.DataSource = ds1
                dg1.DataMember = "cha"
                ' With no rows the grid is already bound to the empty table; the message is the
                ' only extra effect.
                If r = 0 Then
                    MsgBox(" Invalid Memo No. or Commodity Not Saved for the Cash Memo.")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("Empty No error." & ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Both dcod and dblo must be filled, although only dcod filters the memo query.
    ''' </summary>
    Private Sub dealDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dealDetail.Click
        If dcod.Text = "" Or dblo.Text = "" Then
            MsgBox(" Empty Data of Block/Dealer Code.")
        Else
            If MessageBox.Show("Wait Until Completion Message Appeared." & System.Environment.NewLine & "Do Not Perform Any Operation. Continue ?", "Details", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            detail.Enabled = False
            ti.Text = "Dealer Based Periodic Sale Register"
            ' The "dealer" mode adds a DealerCode filter from dcod. Unlike detail_Click, no result
            ' query follows the build steps here.
            createSaleRepoTable("dealer")
            detail.Enabled = True
            toS.Text = 0.0
            saleRegCreate()
            saleConsol()
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same build as the periodic register plus saleSumm. The grid then shows SaleRegSumm, and
    ''' Module1.type is set to "sregister".
    ''' </summary>
    Private Sub summa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles summa.Click
        If MessageBox.Show("Wait Until Completion Message Appeared." & System.Environment.NewLine & "Do Not Perform Any Operation. Continue ?", "Summary", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            Cursor = Cursors.WaitCursor
            detail.Enabled = False
            ti.Text = "Periodic Summary Sale Register"
            createSaleRepoTable("")
            detail.Enabled = True
            toS.Text = 0.0

            saleRegCreate()
            saleConsol()
            saleSumm()

            Cursor = Cursors.Default
            MsgBox("Loading Complete.")
            MsgBox(" Use 'Legal' Paper for this Printing.")
            Try
                Module1.type = "sregister"
                Dim k As New DataSet
                ' val(DealerAddress) sorts by the leading number in the address text. The query is
                ' also kept in stPrint.
                st = "select * from SaleRegSumm order by val(DealerAddress)"
                stPrint = st
                adp = New OleDbDataAdapter(st, cn)
                r = adp.Fill(k, "INV")
                co.Text = r
                dg1.DataSource = k
                dg1.DataMember = "INV"
            Catch ex As Exception
                MsgBox("Empty No error." & ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The checks sit inside the Try, so any failure in the build steps is reported as a selection
    ''' error.
    ''' </summary>
    Private Sub dealSumm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dealSumm.Click
        Try
            If dcod.Text = "" Or dblo.Text = "" Then
                MsgBox(" Empty Data of Block/Dealer Code.")
                Exit Sub
            End If
            If MessageBox.Show("Wait Until Completion Message Appeared." & System.Environment.NewLine & "Do Not Perform Any Operation. Continue ?", "Summary", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            detail.Enabled = False
            ti.Text = "Dealer Based Periodic Sale Register"
            createSaleRepoTable("dealer")
            detail.Enabled = True
            toS.Text = 0.0

            saleRegCreate()
            saleConsol()
            saleSumm()

            Cursor = Cursors.Default
            MsgBox("Loading Complete.")
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Recognises only "" (all memos in dp1..dp2) and "dealer" (also matching dcod) as values of
    ''' deal.
    ''' </summary>
    Public Sub createSaleRepoTable(ByVal deal As String)
        Try
            Dim dsTem As DataSet
            Dim r1, r2 As Integer
            Dim query, wgt, aMt As String
            ds1 = New DataSet
            dg1.DataSource = ds1

            ' The Finally block closes cn whether or not it was open on entry.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' The drop fails when SaleRegTemp does not exist yet; that error is ignored so the
            ' first build can proceed.
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            'Commodity Name Column addition
            st = "select * from commo"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            query = ""
            ' A commodity named Rice adds the columns Rice_Qty and Rice_Amount. Names are inserted
            ' as they are, so two equal names make CREATE fail into the outer catch.
            query = "CREATE TABLE SaleRegTemp(MemoDate text, MemoNo NUMBER, DealerCode text, IndentNoDate text, MonthWeek text, Truck text, NoOfHead text, DealerName text, DealerAddress text"
            For i = 0 To r - 1
                wgt = ds1.Tables("cha").Rows(i).Item(0).ToString & "_Qty"
                aMt = ds1.Tables("cha").Rows(i).Item(0).ToString & "_Amount"
                query = query & ", " & wgt & " NUMBER, " & aMt & " NUMBER"
            Next
            query = query + ")"
            cmd = New OleDbCommand(query, cn)
            cmd.ExecuteNonQuery()

            If deal = "" Then
                st = "select  * from MemoMaster where cdate(MemoDate) between cdate(?) and cdate(?) order by cdate(MemoDate),MemoNo"
            ElseIf deal = "dealer" Then
                st = "select  * from MemoMaster where cdate(MemoDate) between cdate(?) and cdate(?) and DealerCode=? order by cdate(MemoDate),MemoNo"
            End If
            adp = New OleDbDataAdapter(st, cn)
            If deal = "" Or deal = "dealer" Then
                ' OleDb parameters are positional, so they are added in placeholder order: start
                ' date, end date, then dealer code.
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            End If
            If deal = "dealer" Then
                adp.SelectCommand.Parameters.AddWithValue("?", dcod.Text)
            End If
            dsTem = New DataSet
            r1 = adp.Fill(dsTem, "cha")

            ' commo is read again with the same query, and the value loop below walks it in row
            ' order. The values therefore line up with the columns built above only while both
            ' reads return the same order.
            st = "select * from commo"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r2 = adp.Fill(ds1, "cha")

            Dim iM, iNo, dStr, dcode, tr, desNo, memoD, deName, deAd As String
            ' MemoMaster fields are read by position (0, 1, 2, 3, 4, 6, 7, 12, 13), so its column
            ' order must not change.
            For i = 0 To r1 - 1
                iM = dsTem.Tables("cha").Rows(i).Item(0).ToString 'MemoNo
                iNo = dsTem.Tables("cha").Rows(i).Item(1).ToString 'MDate
                dStr = dsTem.Tables("cha").Rows(i).Item(4).ToString 'DCode
                dcode = dsTem.Tables("cha").Rows(i).Item(6).ToString 'Block/Sector
                desNo = dsTem.Tables("cha").Rows(i).Item(2).ToString & ", " & dsTem.Tables("cha").Rows(i).Item(3).ToString 'Desp No and Date 
                tr = dsTem.Tables("cha").Rows(i).Item(7).ToString 'Truck No
                ' The period text is the same for every memo; Module1.period is set again on each
                ' pass.
                memoD = dp1.Text & " - " & dp2.Text 'Period
                Module1.period = dp1.Text & " - " & dp2.Text
                deName = dsTem.Tables("cha").Rows(i).Item(12).ToString 'DealerName
                deAd = dsTem.Tables("cha").Rows(i).Item(13).ToString 'Dealer Address

                st = "select  Commodity,Qty as Quantity,Rate,Amount from MemoItem where MemoNo=" & iM
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim v1 As Integer = adp.Fill(dsDepo, "cha")

                ' MemoNo goes in as a literal without its first four characters, so 12340057 is
                ' stored as 57. A memo number shorter than four characters throws and ends the
                ' build in the catch. Eight placeholders remain for the eight parameters added
                ' below.
                query = "Insert into SaleRegTemp values(?," & iM.Substring(4) & ",?,?,?,?,?,?,?"

                ' For each commodity, the first item with the same name adds its quantity and
                ' amount; otherwise 0,0 is added. With commodities Rice and Wheat and a memo
                ' holding only Wheat at 5 for 12.5, the text gains ",0,0,5,12.50".
                For p = 0 To r2 - 1
                    Dim fl As Integer = 0
                    Dim cm As String = ds1.Tables("cha").Rows(p).Item(0).ToString
                    ' This local co hides the form's co label only inside the loop; after the
                    ' loop, co.Text refers to the label again.
                    Dim co As Double
                    Dim rr, ww As String
                    For k = 0 To v1 - 1
                        Dim cmp As String = dsDepo.Tables("cha").Rows(k).Item(0).ToString
                        rr = dsDepo.Tables("cha").Rows(k).Item(1).ToString
                        ww = Format(Val(dsDepo.Tables("cha").Rows(k).Item(3).ToString), "0.00")
                        ' Quantity text becomes a Double here, while the amount passes through
                        ' Val, which gives 0 for non-numeric text, and is formatted to two
                        ' decimals.
                        co = rr
                        If cm = cmp Then
                            fl = 1
                            query = query + "," & co & "," & ww & ""
                            Exit For
                        End If
                    Next
                    If fl = 0 Then
                        query = query + ",0,0"
                    End If
                Next
                query = query + ")"
                cmd = New OleDbCommand(query, cn)
                ' Values fill the columns by position: the memo date, then DealerCode,
                ' IndentNoDate, MonthWeek, Truck, NoOfHead, DealerName and DealerAddress take
                ' dStr, dcode, desNo, tr, memoD, deName and deAd.
                cmd.Parameters.AddWithValue("?", iNo)
                cmd.Parameters.AddWithValue("?", dStr)
                cmd.Parameters.AddWithValue("?", dcode)
                cmd.Parameters.AddWithValue("?", desNo)
                cmd.Parameters.AddWithValue("?", tr)
                cmd.Parameters.AddWithValue("?", memoD)
                cmd.Parameters.AddWithValue("?", deName)
                cmd.Parameters.AddWithValue("?", deAd)
                cmd.ExecuteNonQuery()
            Next

            ' Reloads the finished table in date order and binds it to dg1 as the build's visible
            ' result.
            st = "select * from SaleRegTemp order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            toS.Text = 0.0
        Catch ex As Exception
            ' Every failure in the build, whatever its cause, shows this same message followed by
            ' the exception text.
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
End Class
