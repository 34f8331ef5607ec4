' Builds a sales register in the database from staging data and turns it into grid views.
' saleRegCreate copies SaleRegTemp into SaleReg, with one quantity and amount column pair per row
' of commo. saleConsol or saleConsol2 then copy a register into the work table SaleRegTempTem,
' drop pairs whose totals are zero, and record the kept column names in SaleRegHead. saleSumm and
' saleSummMonth total SaleRegTempTem into SaleRegSumm by memo or by month, so one of the
' consolidation methods has to build that table first. All of these share the form's cn, cmd, adp,
' st and r fields, open cn only when it is closed, and close it in Finally.
Imports System.Data.OleDb
Imports System.Text
Partial Public Class SaleReg
    Inherits System.Windows.Forms.Form

    Private Sub dgSum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgSum.Click
        sumCells(dg1)
    End Sub

    Private Sub cnam_SelectedIndexChanged(ByVal sender As Object, _
       ByVal e As System.EventArgs) Handles cnam.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Rebuilds SaleReg from SaleRegTemp with a column list generated from commo, so the insert
    ''' follows whatever commodities exist. Each commodity C needs columns C_Qty and C_Amount in
    ''' both tables.
    ''' </summary>
    Public Sub saleRegCreate()
        Dim sql As String
        Dim commo, amt As String
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Existing register rows are cleared first, so running this twice leaves one copy
            ' rather than duplicates.
            st = "delete from SaleReg"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select * from commo order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            sql = "insert into SaleReg(MemoDate,MemoNo,DealerCode,IndentNoDate,MonthWeek,TrackNo,NoOfHead,DealerName,DealerAddress"
            ' For commodities Rice and Oil the list grows by
            ' ,Rice_Qty,Rice_Amount,Oil_Qty,Oil_Amount. The select list below is built by the same
            ' loop over the same rows, so the two lists stay aligned position by position.
            For i = 0 To r - 1
                commo = ds1.Tables("cha").Rows(i).Item(0).ToString & "_Qty"
                amt = ds1.Tables("cha").Rows(i).Item(0).ToString & "_Amount"
                sql = sql & "," & commo & "," & amt

            Next
            ' Source column Truck feeds target column TrackNo, while the other eight fixed columns
            ' keep their names.
            sql = sql & ") select MemoDate,MemoNo,DealerCode,IndentNoDate,MonthWeek,Truck,NoOfHead,DealerName,DealerAddress"
            For i = 0 To r - 1
                commo = ds1.Tables("cha").Rows(i).Item(0).ToString & "_Qty"
                amt = ds1.Tables("cha").Rows(i).Item(0).ToString & "_Amount"
                sql = sql & "," & commo & "," & amt
            Next
            sql = sql & " from SaleRegTemp"
            cmd = New OleDbCommand(sql, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Copies SaleReg into SaleRegTempTem, then drops each commodity pair whose first column sums
    ''' to zero over all rows. It writes the kept column names, padded to noOfField, as one
    ''' SaleRegHead row.
    ''' </summary>
    Public Sub saleConsol()
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "delete from SaleRegHead"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' The inner handler swallows the error when SaleRegTempTem does not exist yet, so a
            ' first run still reaches the select into.
            Try
                st = "drop table SaleRegTempTem"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Dim sql As String = ""

            sql = "Select * into SaleRegTempTem from SaleReg"
            cmd = New OleDbCommand(sql, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
        ' This second Try runs even if the copy above failed, and then works on whatever
        ' SaleRegTempTem already holds.
        Try
            Dim ds As New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            Dim sql As String
            sql = "insert into SaleRegHead values('" & period
            Dim blank As Integer = 0
            ' Index 9 is the first column after the nine fixed ones, so odd indexes hold the first
            ' column of each pair. Example: columns 9 to 12 are A_Qty, A_Amount, B_Qty, B_Amount.
            ' If A_Qty sums to 0, columns 9 and 10 are dropped and i jumps to 11. If B_Qty is
            ' nonzero it is named, then i=12 is even, so B_Amount is named too.
            For i = 9 To ds.Tables("INV").Columns.Count - 1
                Dim flagZero As Double = 0.0
                For k = 0 To r - 1
                    ' Val turns blank or non-numeric text into 0, so an empty column counts as a
                    ' zero total.
                    flagZero = flagZero + Val(ds.Tables("INV").Rows(k).Item(i).ToString)
                Next
                If flagZero = 0 And i Mod 2 = 1 Then
                    ' Drops change the table but not ds, so the indexes read from ds stay valid
                    ' for the rest of the loop.
                    st = "alter table SaleRegTempTem DROP COLUMN  " & ds.Tables("INV").Columns(i).ColumnName
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    st = "alter table SaleRegTempTem DROP COLUMN  " & ds.Tables("INV").Columns(i + 1).ColumnName
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    ' Raising the loop variable here makes the next increment skip the second
                    ' column of the dropped pair.
                    i = i + 1
                Else
                    sql = sql & "','" & ds.Tables("INV").Columns(i).ColumnName
                    blank = blank + 1
                End If

            Next

            Dim mstr As String = ""
            ' Pads with empty values up to noOfField names, giving 1 + noOfField values in all.
            ' Example: with period P, one kept name A and noOfField 3, mstr becomes ',''', and the
            ' statement ends values('P','A','',''). If blank already reaches noOfField, nothing is
            ' added.
            While blank < noOfField
                mstr = "','" & mstr
                blank = blank + 1
            End While

            sql = sql & mstr & "')"
            st = sql
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' The table is reloaded so the grid and co show it after the drops.
            ds = New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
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
    ''' Works like saleConsol but copies from SaleRegTemp and names both columns of each kept pair.
    ''' The drop is unguarded, so SaleRegTempTem must already exist or the outer handler ends the
    ''' method before anything is copied.
    ''' </summary>
    Public Sub saleConsol2()
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "delete from SaleRegHead"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "drop table SaleRegTempTem"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            Dim sql As String = ""

            sql = "Select * into SaleRegTempTem from SaleRegTemp"
            cmd = New OleDbCommand(sql, cn)
            cmd.ExecuteNonQuery()
            Dim ds As New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            sql = "insert into SaleRegHead values('" & period
            Dim blank As Integer = 0
            ' Step 2 keeps i on the first column of each pair, and only that column's sum decides.
            ' With four data columns, i takes the values 9 and 11.
            For i = 9 To ds.Tables("INV").Columns.Count - 1 Step 2
                Dim flagZero As Double = 0.0
                For k = 0 To r - 1
                    flagZero = flagZero + Val(ds.Tables("INV").Rows(k).Item(i).ToString)
                Next
                If flagZero = 0 Then
                    st = "alter table SaleRegTempTem DROP COLUMN  " & ds.Tables("INV").Columns(i).ColumnName
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    st = "alter table SaleRegTempTem DROP COLUMN  " & ds.Tables("INV").Columns(i + 1).ColumnName
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Else

                    sql = sql & "','" & ds.Tables("INV").Columns(i).ColumnName
                    blank = blank + 1
                    sql = sql & "','" & ds.Tables("INV").Columns(i + 1).ColumnName
                    blank = blank + 1
                End If
            Next

            Dim mstr As String = ""
            While blank < noOfField
                mstr = "','" & mstr
                blank = blank + 1
            End While
            sql = sql & mstr & "')"
            st = sql
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ds = New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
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
    ''' Inserts one SaleRegSumm row per row of SaleRegTempTem, holding the totals of all rows whose
    ''' DealerCode and MemoNo equal that row's columns 2 and 1. Rows that share both values
    ''' therefore each get the same totals.
    ''' </summary>
    Public Sub saleSumm()
        Try

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from SaleRegSumm"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim ds As New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            ' This first fill serves only to count the columns.
            Dim col As Integer = ds.Tables("INV").Columns.Count
            Dim dealer, memodate, truck, sql As String
            Dim memono As Integer
            ' amt has col-8 slots, indexes 0 to col-9. Slot i-9 totals column i, and the last slot
            ' is never filled.
            Dim amt(col - 9) As Double
            Dim ds1 As New DataSet
            st = "select * from SaleRegTempTem"
            adp = New OleDbDataAdapter(st, cn)
            Dim ro As Integer = adp.Fill(ds1, "INV")
            For p = 0 To ro - 1
                dealer = ds1.Tables("INV").Rows(p).Item(2).ToString
                ' Column 1 text is converted to Integer here, so a non-numeric value raises and
                ' ends the run through the handler.
                memono = ds1.Tables("INV").Rows(p).Item(1).ToString
                memodate = ""
                truck = ""
                For i = 9 To col - 1
                    amt(i - 9) = 0
                    ds = New DataSet
                    ' The same query runs once per data column and returns the same rows each
                    ' time. memodate and truck end up as columns 7 and 1 of the last matching row.
                    st = "select * from SaleRegTempTem where DealerCode=? and MemoNo=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", dealer)
                    adp.SelectCommand.Parameters.AddWithValue("?", memono)
                    r = adp.Fill(ds, "INV")
                    For k = 0 To r - 1
                        amt(i - 9) = amt(i - 9) + Val(ds.Tables("INV").Rows(k).Item(i).ToString)
                        memodate = ds.Tables("INV").Rows(k).Item(7).ToString
                        truck = ds.Tables("INV").Rows(k).Item(1).ToString

                    Next
                Next

                ' Three positional placeholders take period (empty if Nothing), memodate and
                ' truck, in order of addition. The amounts follow as quoted literals, so the row
                ' has 3 + noOfField values.
                sql = "insert into SaleRegSumm values(?,?,?"
                For i = 0 To noOfField - 1
                    ' amt.Length - 1 equals the number of data columns. Example: col 13 gives four
                    ' data columns, so with noOfField 6, i 0 to 3 take totals and i 4 and 5 get
                    ' '0'. Even i, the first of a pair, gets five decimals, and odd i gets two.
                    If i < amt.Length - 1 Then
                        If i Mod 2 = 1 Then
                            sql = sql & ",'" & Format(amt(i), "0.00") & "'"
                        Else
                            sql = sql & ",'" & Format(amt(i), "0.00000") & "'"
                        End If
                    Else
                        sql = sql & ",'0'"
                    End If
                Next
                sql = sql & ")"
                cmd = New OleDbCommand(sql, cn)
                cmd.Parameters.AddWithValue("?", If(period, ""))
                cmd.Parameters.AddWithValue("?", memodate)
                cmd.Parameters.AddWithValue("?", truck)
                cmd.ExecuteNonQuery()
            Next
            ds = New DataSet
            ' Sorted by the numeric value of DealerAddress, where Val gives 0 for empty or text
            ' entries.
            st = "select * from SaleRegSumm order by val(DealerAddress)"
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
    ''' Totals SaleRegTempTem into one SaleRegSumm row for each run of consecutive rows that fall in
    ''' the same month.
    ''' </summary>
    Public Sub saleSummMonth()
        Try

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from SaleRegSumm"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim ds As New DataSet
            st = "select * from SaleRegTempTem order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds, "INV")
            ' An empty table returns early, and Finally still runs and closes cn again.
            If r = 0 Then
                MsgBox("No Record Found..")
                cn.Close()
                Exit Sub
            End If
            ' Column 0 text is converted to Date, so it must parse under the current culture.
            Dim memodate As Date = ds.Tables("INV").Rows(0).Item(0).ToString
            Dim samemonth As Integer = memodate.Month
            Dim scode As String = smonth(samemonth) & CStr(memodate.Year)
            Dim col As Integer = ds.Tables("INV").Columns.Count
            Dim sql As String
            Dim amt(col - 9) As Double
            Dim memonew As Date
            Dim truck As String = ""
            Dim month As Integer = 0
            For p = 0 To r - 1
                memonew = ds.Tables("INV").Rows(p).Item(0).ToString
                month = memonew.Month
                ' A change of month writes the previous month's totals before this row is added.
                ' Only the month number is compared, so the date ordering of the select is what
                ' keeps each month's rows together. Example: rows dated March, March, April write
                ' one March row when the April row arrives.
                If samemonth <> month Then
                    ' truck is only ever set to the empty string, so this column stays empty.
                    sql = "insert into SaleRegSumm values('" & period & "','" & scode & "','" & truck & "'"
                    For i = 0 To noOfField - 1
                        If i < amt.Length - 1 Then
                            If i Mod 2 = 1 Then
                                sql = sql & ",'" & Format(amt(i), "0.00") & "'"
                            Else
                                sql = sql & ",'" & Format(amt(i), "0.00000") & "'"
                            End If
                        Else
                            sql = sql & ",'0'"
                        End If
                    Next
                    sql = sql & ")"
                    cmd = New OleDbCommand(sql, cn)
                    cmd.ExecuteNonQuery()
                    ' Resets only the slots fed by columns, and the last slot stays 0.
                    For i = 9 To col - 1
                        amt(i - 9) = 0.0
                    Next
                End If

                For i = 9 To col - 1
                    amt(i - 9) += Val(ds.Tables("INV").Rows(p).Item(i).ToString)
                Next
                ' The label is updated after adding, so the next flush uses this row's month and
                ' year.
                samemonth = month
                scode = smonth(samemonth) & CStr(memonew.Year)
            Next
            ' The loop never writes the last month's totals, so they are written here. At least
            ' one row exists because of the early return.
            sql = "insert into SaleRegSumm values('" & period & "','" & scode & "','" & truck & "'"
            For i = 0 To noOfField - 1
                If i < amt.Length - 1 Then
                    If i Mod 2 = 1 Then
                        sql = sql & ",'" & Format(amt(i), "0.00") & "'"
                    Else
                        sql = sql & ",'" & Format(amt(i), "0.00000") & "'"
                    End If
                Else
                    sql = sql & ",'0'"
                End If
            Next
            sql = sql & ")"
            cmd = New OleDbCommand(sql, cn)
            cmd.ExecuteNonQuery()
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
End Class
