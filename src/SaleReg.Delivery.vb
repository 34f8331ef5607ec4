' Builds delivery and commodity summary reports on the form's grid by pivoting memo item
' quantities into one column per commodity inside scratch database tables. summRepo and the batch
' selection handler each drop and recreate a scratch table with a text column for every distinct
' commodity. They then walk query rows, updating the matching pivot row's commodity cell or
' inserting a new row when nothing matched. After a TotalQty column is appended, the table is read
' back into dg1 and, once totalRow(dg1) has run, nested loops write column totals into the grid's
' last row and row totals into its last column. The month and date-range buttons differ only in
' the filter they hand to summRepo, while the commodity button runs one grouped query; all of them
' reuse the form-level cn, cmd, adp, st, ds1, dsPri and r fields.
Imports System.Data.OleDb
Partial Public Class SaleReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sss is pasted verbatim into the WHERE clause, and vals are bound in order to any ? markers
    ''' it contains, so their count must match. The Finally closes cn on every path, and any
    ''' exception ends up in the outer Catch as a message box.
    ''' </summary>
    Sub summRepo(ByVal sss As String, ByVal ParamArray vals() As Object)
        Try
            Dim sql, vc As String
            Dim exp As Exception
            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                ' Removes the previous run's table; when it does not exist the error is captured
                ' and ignored so the rebuild can go on.
                st = "drop table DeliveryTem" : cmd = New OleDb.OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
            Catch ex As Exception
                exp = ex
            End Try
            ' Commodities are read from every MemoItem row, not just the filtered ones, so the
            ' report gets a column for each commodity even when it has no quantity in the chosen
            ' range.
            st = "select  distinct Commodity from MemoItem" : adp = New OleDb.OleDbDataAdapter(st, cn) : ds1 = New DataSet
            Dim j As Integer = adp.Fill(ds1, "cha")
            If j = 0 Then
                MsgBox(" No Challan Present.") : cn.Close() : Exit Sub
            Else
                Dim po(j) As String
                Dim com, br As String
                sql = ""
                ' The fixed columns occupy indexes 0 to 3, so commodity columns start at index 4;
                ' the width settings and both total loops below depend on this layout.
                sql = "CREATE TABLE DeliveryTem(GP text, NoOfSchool Number, Vehicle text, IssueDate text"
                For i = 0 To j - 1
                    br = ds1.Tables("cha").Rows(i).Item(0).ToString()
                    po(i) = ds1.Tables("cha").Rows(i).Item(0).ToString()
                    ' Commodity names become column identifiers, which cannot be passed as
                    ' parameters, so they are bracket-quoted instead.
                    sql = sql & ", " & QuoteName(br) & " text"
                Next
                sql = sql & ")"
                cmd = New OleDb.OleDbCommand(sql, cn) : cmd.ExecuteNonQuery()
                Dim cod As String
                Dim row As Integer
                Dim Vc1, dg, Mon, qy As String
                ' One result row per block, truck, date and commodity; count(*) is the number of
                ' memo items in that group and sum(Qty) their quantity.
                st = "select Block, Truck, MemoDate, Commodity, count(*), sum(Qty) from MemoMaster mm, MemoItem ii where mm.MemoNo=ii.MemoNo and " & sss & " group by Block, Truck, MemoDate, Commodity order by cdate(MemoDate),Block"
                adp = New OleDbDataAdapter(st, cn) : Dim ds As New DataSet
                ' OleDb binds ? markers by position, so the values must be added in the order
                ' their markers appear in sss.
                For Each v As Object In vals
                    adp.SelectCommand.Parameters.AddWithValue("?", v)
                Next
                r = adp.Fill(ds, "cha")
                For i = 0 To r - 1
                    Vc1 = ds.Tables("cha").Rows(i).Item(0).ToString()
                    vc = ds.Tables("cha").Rows(i).Item(1).ToString()
                    Mon = ds.Tables("cha").Rows(i).Item(2).ToString()
                    dg = ds.Tables("cha").Rows(i).Item(3).ToString()
                    cod = ds.Tables("cha").Rows(i).Item(4).ToString()
                    qy = ds.Tables("cha").Rows(i).Item(5).ToString()
                    ' A summed quantity is fixed to two decimals, e.g. "12.5" becomes "12.50"; an
                    ' empty sum stays empty.
                    If qy <> "" Then qy = Format(Val(qy), "0.00")
                    sql = "Update DeliveryTem set " & QuoteName(dg) & "=? where GP=? and Vehicle=? and IssueDate=?"
                    cmd = New OleDb.OleDbCommand(sql, cn)
                    cmd.Parameters.AddWithValue("?", qy) : cmd.Parameters.AddWithValue("?", Vc1)
                    cmd.Parameters.AddWithValue("?", vc) : cmd.Parameters.AddWithValue("?", Mon)
                    ' A result of 0 means no pivot row yet exists for this block, vehicle and
                    ' date.
                    row = cmd.ExecuteNonQuery()
                    If row = 0 Then
                        ' The row is created by the first commodity seen for its key, so
                        ' NoOfSchool holds that group's count; later commodities for the same key
                        ' only fill their own cell through the update above.
                        sql = "insert into DeliveryTem(GP , NoOfSchool , Vehicle , IssueDate, " & QuoteName(dg) & ") values(?,?,?,?,?)"
                        st = sql : cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", Vc1) : cmd.Parameters.AddWithValue("?", cod)
                        cmd.Parameters.AddWithValue("?", vc) : cmd.Parameters.AddWithValue("?", Mon)
                        cmd.Parameters.AddWithValue("?", qy)
                        cmd.ExecuteNonQuery()
                    End If
                Next

                ' Added only after the pivot is filled so that TotalQty is always the last column,
                ' which is where the row-total loop writes.
                st = "alter table DeliveryTem add column TotalQty Text"
                cmd = New OleDb.OleDbCommand(st, cn) : cmd.ExecuteNonQuery()


                ' IssueDate is a text column, so cdate is needed to sort chronologically rather
                ' than alphabetically.
                st = "select * from DeliveryTem order by cdate(IssueDate),GP" : adp = New OleDb.OleDbDataAdapter(st, cn)
                dsPri = New DataSet : r = adp.Fill(dsPri, "cha")
                co.Text = r
                dg1.DataSource = dsPri : dg1.DataMember = "cha"
                dg1.Columns(0).Width = 140 : dg1.Columns(1).Width = 80 : dg1.Columns(2).Width = 120
                dg1.Columns(3).Width = 70
                dg1.Columns(4).Width = 140 : dg1.Columns(5).Width = 140
                If r <> 0 Then
                    MsgBox("No.of Records=" & r)
                End If

                ' After totalRow, the grid's last row is treated as the footer that receives the
                ' column totals.
                totalRow(dg1)
                Dim l As Integer = dg1.Rows.Count - 1
                Dim dgr As DataGridViewRow = dg1.Rows(l)
                Dim TotQty, TotA As Double : TotQty = 0 : TotA = 0
                dgr.Cells(3).Value = "  TOTAL =" : dgr.DefaultCellStyle.BackColor = Color.LightPink
                dgr.DefaultCellStyle.Font = New Font("Tahoma", 9)
                ' Column totals cover the commodity columns and TotalQty, e.g. cells "12.50" and
                ' "3.00" give "15.50000"; TotalQty is still empty here, so it totals 0.
                For i = 4 To dg1.ColumnCount - 1
                    TotQty = 0
                    For p = 0 To dg1.RowCount - 1
                        Try
                            ' A DBNull cell turns into "" and is skipped; a cell whose Value is
                            ' Nothing throws on ToString, and the Catch skips it.
                            If dg1.Rows(p).Cells(i).Value.ToString <> "" Then
                                TotQty = TotQty + Val(dg1.Rows(p).Cells(i).Value.ToString)
                            End If
                        Catch ex As Exception
                            exp = ex
                        End Try
                    Next
                    dgr.Cells(i).Value = Format(TotQty, "0.00000")
                Next

                Dim avg As Double = 0
                ' Every row is summed across the commodity columns, the footer included, so the
                ' footer's TotalQty becomes the sum of the column totals.
                For i = 0 To dg1.RowCount - 1
                    avg = 0
                    For p = 4 To dg1.ColumnCount - 2
                        Try
                            If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                                avg = avg + Val(dg1.Rows(i).Cells(p).Value.ToString)
                            End If
                        Catch ex As Exception
                            exp = ex
                        End Try
                    Next
                    ' After the inner For finishes, p is one past its end value, i.e. ColumnCount
                    ' - 1, the TotalQty column; with 7 columns p runs over 4 and 5 and ends at 6.
                    dg1.Rows(i).Cells(p).Value = Format(avg, "0.00")
                    dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
                Next
                ' avg still holds the sum for the last row visited, which is the footer row, so
                ' this is the grand total across commodities.
                toS.Text = Format(avg, "0.00000")
                dg1.AllowUserToAddRows = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a name in brackets and doubles any closing bracket, e.g. "Rice]X" becomes "[Rice]]X]".
    ''' </summary>
    Private Function QuoteName(ByVal name As String) As String
        Return "[" & name.Replace("]", "]]") & "]"
    End Function

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' "NA" is treated the same as an empty selection.
        If cMon.Text = "" Or cMon.Text = "NA" Then MsgBox("Month Not Selected") : Exit Sub
        ds1 = New DataSet : dg1.DataSource = ds1
        ' The filter has one ? marker, matched by the single month value.
        Call summRepo("forMonth=?", cMon.Text)
    End Sub

    Private Sub cMon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMon.Click
        ' Requeries the distinct forMonth values on each click, so newly saved months show up.
        fillList(cMon, "select Distinct forMonth from MemoMaster  order by 1", "NA")
    End Sub

    Private Sub cMon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMon.SelectedIndexChanged
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ds1 = New DataSet : dg1.DataSource = ds1 : Dim sss As String = ""
        ' The date texts are embedded as literals with single quotes doubled so they cannot close
        ' the literal; no values are passed, since the filter has no ? markers.
        sss = "cdate(MemoDate) between cdate('" & dp1.Text.Replace("'", "''") & "') and cdate('" & dp2.Text.Replace("'", "''") & "')"
        Call summRepo(sss)
    End Sub

    ''' <summary>
    ''' The selected value picks memos by their TotalAmt, then builds a per-school pivot of
    ''' commodity quantities for that batch.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        Try
            Dim sql As String
            Dim exp As Exception
            ' The text is compared numerically with 0; non-numeric text throws, which the outer
            ' Catch reports.
            If cNo.Text = 0 Then
                MsgBox("Invalid Batch.") : Exit Sub
            End If
            ds1 = New DataSet : dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                st = "drop table MemoAdvItemTem" : cmd = New OleDb.OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
            Catch ex As Exception
                exp = ex
            End Try
            ' Unlike summRepo, the commodity columns are limited to memos in this batch and sorted
            ' by name.
            st = "select  distinct Commodity from MemoItem where MemoNo in (select MemoNo from MemoMaster where  TotalAmt=?) order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn) : ds1 = New DataSet
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
            Dim j As Integer = adp.Fill(ds1, "cha")
            If j = 0 Then
                MsgBox(" No Challan Present.") : cn.Close() : Exit Sub
            Else
                Dim po(j) As String
                Dim com, br As String
                sql = ""
                ' Nine fixed columns take indexes 0 to 8, so commodity columns start at index 9.
                sql = "CREATE TABLE MemoAdvItemTem(ChallanNo Number, ChallanDate text, SchoolCode text, SchoolName text, GP text, Type text, forMonth text, orderNoDate text, Region text"
                For i = 0 To j - 1
                    br = ds1.Tables("cha").Rows(i).Item(0).ToString()
                    po(i) = ds1.Tables("cha").Rows(i).Item(0).ToString()
                    sql = sql & ", " & QuoteName(br) & " text"
                Next
                sql = sql & ")"
                cmd = New OleDb.OleDbCommand(sql, cn) : cmd.ExecuteNonQuery()
                Dim GP, Sn, SCode As String
                Dim row As Integer
                Dim ChNo, ChDate, Sc, [Type], fM, orNo, Reg, Qt As String
                ' val(DealerCode) orders the dealer codes numerically, so "10" comes after "9".
                st = "select ii.MemoNo, MemoDate, DealerCode, Dname, Block, Daddress, forMonth, IndentNoDate, forWeek, Commodity, Qty from MemoMaster mm, MemoItem ii where mm.MemoNo=ii.MemoNo and TotalAmt=? order by val(DealerCode),ii.MemoNo"
                adp = New OleDbDataAdapter(st, cn) : Dim ds As New DataSet
                adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
                r = adp.Fill(ds, "cha")
                For i = 0 To r - 1
                    ' Drops the first four characters of MemoNo; a shorter value throws and aborts
                    ' the whole report.
                    ChNo = ds.Tables("cha").Rows(i).Item(0).ToString.Substring(4)
                    ChDate = ds.Tables("cha").Rows(i).Item(1).ToString()
                    Sc = ds.Tables("cha").Rows(i).Item(2).ToString()
                    SCode = ds.Tables("cha").Rows(i).Item(3).ToString()
                    GP = ds.Tables("cha").Rows(i).Item(4).ToString()
                    Sn = ds.Tables("cha").Rows(i).Item(5).ToString()
                    fM = ds.Tables("cha").Rows(i).Item(6).ToString()
                    orNo = ds.Tables("cha").Rows(i).Item(7).ToString()
                    Reg = ds.Tables("cha").Rows(i).Item(8).ToString()
                    com = ds.Tables("cha").Rows(i).Item(9).ToString()
                    Qt = ds.Tables("cha").Rows(i).Item(10).ToString()

                    ' Pivot rows are keyed by forMonth plus the Dname value stored in SchoolName,
                    ' so each school and month pair gets one row whatever the memo number.
                    sql = "Update MemoAdvItemTem set " & QuoteName(com) & "=? where forMonth=? and SchoolName=?"
                    cmd = New OleDb.OleDbCommand(sql, cn)
                    cmd.Parameters.AddWithValue("?", Qt)
                    cmd.Parameters.AddWithValue("?", fM) : cmd.Parameters.AddWithValue("?", SCode)
                    row = cmd.ExecuteNonQuery()
                    If row = 0 Then
                        ' The remaining fields come from the first memo item seen for the school;
                        ' DealerCode goes into SchoolCode, Daddress into Type and forWeek into
                        ' Region.
                        sql = "insert into MemoAdvItemTem(ChallanNo, ChallanDate, SchoolCode, SchoolName, GP, Type, forMonth, orderNoDate, Region, " & QuoteName(com) & ") values(?,?,?,?,?,?,?,?,?,?)"
                        st = sql : cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", ChNo)
                        cmd.Parameters.AddWithValue("?", ChDate) : cmd.Parameters.AddWithValue("?", Sc)
                        cmd.Parameters.AddWithValue("?", SCode) : cmd.Parameters.AddWithValue("?", GP)
                        cmd.Parameters.AddWithValue("?", Sn) : cmd.Parameters.AddWithValue("?", fM)
                        cmd.Parameters.AddWithValue("?", orNo) : cmd.Parameters.AddWithValue("?", Reg)
                        cmd.Parameters.AddWithValue("?", Qt)
                        cmd.ExecuteNonQuery()
                    End If
                Next

                ' Appended last as a number column, so the row-total loop's final index lands on
                ' it.
                st = "alter table MemoAdvItemTem add column TotalQty number"
                cmd = New OleDb.OleDbCommand(st, cn) : cmd.ExecuteNonQuery()


                st = "select * from MemoAdvItemTem order by ChallanNo,SchoolName" : adp = New OleDb.OleDbDataAdapter(st, cn)
                dsPri = New DataSet : dg1.DataSource = dsPri : r = adp.Fill(dsPri, "cha")
                co.Text = r
                dg1.DataSource = dsPri : dg1.DataMember = "cha"
                dg1.Columns(0).Width = 60 : dg1.Columns(2).Width = 60 : dg1.Columns(3).Width = 200
                dg1.Columns(6).Width = 130 : dg1.Columns(7).Width = 130
                dg1.Columns(9).Width = 130 : dg1.Columns(10).Width = 130

                If r <> 0 Then
                    MsgBox("No.of Records=" & r)
                End If

                totalRow(dg1)
                Dim l As Integer = dg1.Rows.Count - 1
                Dim dgr As DataGridViewRow = dg1.Rows(l)
                Dim TotQty, TotA As Double : TotQty = 0 : TotA = 0
                ' The footer label goes into the GP column because indexes 0 to 3 hold challan and
                ' school details.
                dgr.Cells(4).Value = "  TOTAL =" : dgr.DefaultCellStyle.BackColor = Color.LightPink
                dgr.DefaultCellStyle.Font = New Font("Tahoma", 9)
                ' Totals start at index 9, the first commodity column, and include TotalQty.
                For i = 9 To dg1.ColumnCount - 1
                    TotQty = 0
                    For p = 0 To dg1.RowCount - 1
                        Try
                            If dg1.Rows(p).Cells(i).Value.ToString <> "" Then
                                TotQty = TotQty + Val(dg1.Rows(p).Cells(i).Value.ToString)
                            End If
                        Catch ex As Exception
                            exp = ex
                        End Try
                    Next
                    dgr.Cells(i).Value = Format(TotQty, "0.00000")
                Next

                Dim avg As Double = 0
                For i = 0 To dg1.RowCount - 1
                    avg = 0
                    For p = 9 To dg1.ColumnCount - 2
                        Try
                            If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                                avg = avg + Val(dg1.Rows(i).Cells(p).Value.ToString)
                            End If
                        Catch ex As Exception
                            exp = ex
                        End Try
                    Next
                    ' As in summRepo, p ends at ColumnCount - 1, so each row's sum lands in
                    ' TotalQty, here with five decimals.
                    dg1.Rows(i).Cells(p).Value = Format(avg, "0.00000")
                    dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
                Next
                dg1.AllowUserToAddRows = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim exp As Exception
        Try
            If cnam.Text = "" Then
                MsgBox(" Empty Commodity.") : Exit Sub
            End If
            ds1 = New DataSet : dg1.DataSource = ds1
            ' Groups one commodity's memos by Daddress within the date range; the parameters must
            ' be added in the order commodity, start date, end date.
            st = "select Daddress as Account, Commodity, Count(*) as No_of_School, format(sum(Qty),'0.00000') as Quantity from MemoMaster m,MemoItem i where m.MemoNo=i.MemoNo and i.Commodity=? and cdate(m.MemoDate) between cdate(?) and cdate(?) group by Daddress, Commodity order by 1"
            ' cn is not opened here; Fill opens and closes the connection itself when it is
            ' closed.
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            Dim ds2 As New DataSet : dg1.DataSource = ds2 : Dim rc As Integer = adp.Fill(ds2, "cha")

            co.Text = rc
            dg1.DataSource = ds2 : dg1.DataMember = "cha"
            dg1.Columns(1).Width = 130
            totalRow(dg1)
            Dim l As Integer = dg1.Rows.Count - 1
            Dim dgr As DataGridViewRow = dg1.Rows(l)
            Dim TotQty, TotA As Double : TotQty = 0 : TotA = 0
            dgr.Cells(0).Value = "  TOTAL =" : dgr.DefaultCellStyle.BackColor = Color.LightPink
            dgr.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Totals the No_of_School and Quantity columns; Quantity arrives as text from
            ' format(), so Val converts it back before adding.
            For i = 2 To dg1.ColumnCount - 1
                TotQty = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(i).Value.ToString <> "" Then
                            TotQty = TotQty + Val(dg1.Rows(p).Cells(i).Value.ToString)
                        End If
                    Catch ex As Exception
                        exp = ex
                    End Try
                Next
                dgr.Cells(i).Value = Format(TotQty, "0.00000")
            Next
            ' TotQty was last reset for the final column, so this shows the Quantity total.
            toS.Text = Format(TotQty, "0.00000")
            dg1.AllowUserToAddRows = True

        Catch ex As Exception
            ' Any failure, including a date text that cdate cannot convert, is reported here; the
            ' grid keeps the empty dataset bound above.
            MsgBox(" Selection Error" & ex.ToString)

        End Try
    End Sub
End Class
