' Builds sale-register reports from memo data and shows them in the dg1 grid. The month report
' recreates a SaleRegTemp table and fills it with one row per memo for the month in cMon. That
' table has fixed memo columns plus a quantity and amount column pair for each commo row. The
' block report refills TempSaleBlockwise with per-commodity quantity totals for five blocks. The
' combo handlers fill pick lists on load and cross-fill dealer code, name and address from the
' dealer table. All handlers share the connection cn and the working fields st, adp, cmd, ds1 and
' r, and they reassign each of these before use rather than relying on earlier contents.
Imports System.Data
Imports System.Data.OleDb
Imports SelteVan.Module1
Partial Public Class SaleReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds SaleRegTemp on every call, so its columns always follow the commo rows read at that
    ''' moment. With deal empty it reports the memos whose forMonth equals cMon.Text. The row count
    ''' goes to co and toS is reset to 0. Any failure is shown in a message box, and cn is closed in
    ''' Finally either way.
    ''' </summary>
    Public Sub createSaleRepoTableMonth(ByVal deal As String)
        Dim ch, dname, addr, truck, head, challan, indentDate, iamt, iqty, icomm, Block, saleRegion, forMonth As String
        Dim CommoCount, t, totrows, sch1RowCount As Integer
        Dim comcode As String
        Dim qty As Double
        Dim ds2 As DataSet

        Try
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The drop fails when the table does not exist yet; that error is swallowed so a first
            ' run still reaches CREATE TABLE.
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ew As Exception

            End Try

            st = "select * from commo"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            ' Column names come from the first column of each commo row; for example, a commodity
            ' Rice adds Rice_Qty NUMBER and Rice_Amount NUMBER. A name that is not a usable column
            ' identifier makes CREATE TABLE fail, which ends the whole report through the outer
            ' Catch.
            ch = "" : ch = "CREATE TABLE SaleRegTemp(MemoDate text, MemoNo NUMBER, DealerCode text, IndentNoDate text, MonthWeek text, Truck text, NoOfHead text, DealerName text, DealerAddress text"
            For i = 0 To r - 1

                Dim qty1 As String : qty1 = ds1.Tables("cha").Rows(i)(0).ToString + "_Qty"
                Dim amt1 As String : amt1 = ds1.Tables("cha").Rows(i)(0).ToString + "_Amount"

                ch = ch + ", " + qty1 + " NUMBER, " + amt1 + " NUMBER"

            Next
            ch = ch + ")"

            cmd = New OleDbCommand(ch, cn)
            cmd.ExecuteNonQuery()


            ' Ordering by cdate(MemoDate) sorts the memos by date rather than as text.
            If deal = "" Then st = "select  * from MemoMaster where forMonth=? order by cdate(MemoDate),MemoNo"

            adp = New OleDbDataAdapter(st, cn)
            If deal = "" Then adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
            ds2 = New DataSet

            totrows = adp.Fill(ds2, "cha")

            ' commo is read again with the same query, so the per-memo loop walks the commodities
            ' that defined the table's column pairs.
            st = "select * from commo"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            CommoCount = adp.Fill(ds1, "cha")


            For i = 0 To totrows - 1
                ' Columns are read by position, so MemoMaster's column order must match these
                ' indexes. Item 0 serves as the key for fetching the memo's MemoItem rows, and
                ' from its fifth character on it is the value stored as MemoNo.
                Block = ds2.Tables("cha").Rows(i).Item(0).ToString
                challan = ds2.Tables("cha").Rows(i).Item(1).ToString
                indentDate = ds2.Tables("cha").Rows(i).Item(4).ToString
                truck = ds2.Tables("cha").Rows(i).Item(6).ToString
                head = ds2.Tables("cha").Rows(i).Item(2).ToString + ", " + ds2.Tables("cha").Rows(i).Item(3).ToString
                saleRegion = ds2.Tables("cha").Rows(i).Item(7).ToString
                forMonth = cMon.Text
                period = cMon.Text
                dname = ds2.Tables("cha").Rows(i).Item(12).ToString
                addr = ds2.Tables("cha").Rows(i).Item(13).ToString

                st = "select  Commodity,Qty as Quantity,Rate,Amount from MemoItem where MemoNo=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@MemoNo", Block)
                dsDepo = New DataSet

                sch1RowCount = adp.Fill(dsDepo, "cha")

                ' OleDb binds ? placeholders by position, not by parameter name. The nine values
                ' below therefore fill the nine fixed columns in the order they are added,
                ' whatever their names say; for example, the second value added fills MemoNo.
                ch = "Insert into SaleRegTemp values(?,?,?,?,?,?,?,?,?"
                cmd = New OleDbCommand()
                cmd.Parameters.AddWithValue("@MemoDate", challan)
                ' Drops the first four characters; a value shorter than four characters throws and
                ' aborts the whole report.
                cmd.Parameters.AddWithValue("@MemoNo", Block.Substring(4))
                cmd.Parameters.AddWithValue("@DealerCode", indentDate)
                cmd.Parameters.AddWithValue("@IndentNoDate", truck)
                cmd.Parameters.AddWithValue("@MonthWeek", head)
                cmd.Parameters.AddWithValue("@Truck", saleRegion)
                cmd.Parameters.AddWithValue("@NoOfHead", forMonth)
                cmd.Parameters.AddWithValue("@DealerName", dname)
                cmd.Parameters.AddWithValue("@DealerAddress", addr)


                ' Exactly one ?,? pair is appended per commo row, whether it matched or not, so
                ' the placeholder count always equals the column count created above.
                For p = 0 To CommoCount - 1
                    t = 0
                    comcode = ds1.Tables("cha").Rows(p)(0).ToString
                    ' Only the first MemoItem row with a matching commodity is used; Exit For
                    ' skips any later rows for the same commodity in that memo.
                    For k = 0 To sch1RowCount - 1
                        icomm = dsDepo.Tables("cha").Rows(k)(0).ToString
                        iqty = dsDepo.Tables("cha").Rows(k)(1).ToString
                        ' The amount is rounded to two decimals as text (123.456 becomes 123.46),
                        ' while the quantity is stored unrounded.
                        iamt = Format(Val(dsDepo.Tables("cha").Rows(k)(3).ToString), "0.00")
                        ' This string-to-Double conversion runs for every item scanned, not only
                        ' for matches, so a non-numeric Qty on any item of the memo throws.
                        qty = iqty

                        If comcode = icomm Then
                            t = 1
                            ch = ch & ",?,?"
                            cmd.Parameters.AddWithValue("@Qty" & p, qty)
                            cmd.Parameters.AddWithValue("@Amount" & p, iamt)
                            Exit For
                        End If
                    Next
                    ' A commodity absent from the memo gets zero quantity and zero amount rather
                    ' than nulls.
                    If t = 0 Then
                        ch = ch + ",?,?"
                        cmd.Parameters.AddWithValue("@Qty" & p, 0)
                        cmd.Parameters.AddWithValue("@Amount" & p, 0)
                    End If
                Next

                ch = ch + ")"
                cmd.CommandText = ch
                cmd.Connection = cn
                cmd.ExecuteNonQuery()
            Next

            ' The grid shows the rows read back from the table, ordered by date and then by memo
            ' number.
            st = "select * from SaleRegTemp order by cdate(MemoDate),MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet

            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            toS.Text = 0


        Catch ex As Exception
            MsgBox("Commodity already present." + ex.ToString())
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub blockRepo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blockRepo.Click

    End Sub

    Private Sub printDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printDetail.Click

    End Sub

    Private Sub printSumm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printSumm.Click

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Produces a commodity-by-block quantity report for the month in cMon. TempSaleBlockwise is
    ''' emptied, seeded with one row per commo entry carrying the dp1/dp2 range, and zeroed in the
    ''' five sblock columns. It is then updated with summed MemoItem quantities, and the report kind
    ''' and query are recorded in type and stPrint for printing.
    ''' </summary>
    Private Sub blockr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blockr.Click
        Dim commname, commqty, sq As String
        Dim dsize As Integer
        Dim ds As DataSet

        If cMon.Text = "" Then
            MsgBox("Month Not Selected")

        Else
            Try
                ds1 = New DataSet
                dg1.DataSource = ds1
                cn.Open()
                ' Any failure of the delete is ignored and the report continues.
                Try
                    st = "delete from TempSaleBlockwise"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ew As Exception
                End Try

                st = "select * from commo"
                adp = New OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                For i = 0 To r - 1
                    ' Each insert has its own Try, so a failing commodity row is skipped and the
                    ' remaining rows are still inserted.
                    Try
                        commname = ds1.Tables("cha").Rows(i)(0).ToString
                        sq = "Insert into TempSaleBlockwise(Commodity,FromDate,ToDate) values(?,?,?)"
                        cmd = New OleDbCommand(sq, cn)
                        cmd.Parameters.AddWithValue("@Commodity", commname)
                        cmd.Parameters.AddWithValue("@FromDate", dp1.Text)
                        ' ToDate holds the dp2 text followed by three spaces and the month in
                        ' parentheses.
                        cmd.Parameters.AddWithValue("@ToDate", dp2.Text + "   (" + cMon.Text + ")")
                        cmd.ExecuteNonQuery()

                    Catch ew As Exception
                    End Try
                Next

                ' Zeroing first means a commodity with no sales in a block shows 0 rather than
                ' null, which also keeps the Total sum in the display query from becoming null.
                For i = 1 To 5
                    sq = "update TempSaleBlockwise set " + sblock(i) + "=0"
                    cmd = New OleDbCommand(sq, cn)
                    cmd.ExecuteNonQuery()
                Next

                For i = 1 To 5

                    ' Sums quantity per commodity over the memos of block sblock(i) in the chosen
                    ' month. The same sblock(i) value is spliced into the update as a column name,
                    ' so each value must name a TempSaleBlockwise column.
                    st = "select Commodity, Sum(Qty) from MemoItem where MemoNo in (select MemoNo from MemoMaster where Block=? and forMonth=? order by cdate(MemoDate)) group by Commodity"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@Block", sblock(i))
                    adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
                    ds = New DataSet
                    dg1.DataSource = ds
                    dsize = adp.Fill(ds, "cha")

                    ' A block with no memos that month keeps its zeros.
                    If dsize = 0 Then
                        Continue For
                    End If
                    For k = 0 To dsize - 1
                        commname = ds.Tables("cha").Rows(k)(0).ToString
                        ' Normalises the sum to four decimals shown with five places. For 2.50001,
                        ' the trailing 1 is cut to give 2.5000, which is then re-rounded and
                        ' padded to 2.50000. For 1.23456, the last digit is kept, the value rounds
                        ' to 1.2346 and becomes 1.23460.
                        commqty = Format(Val(ds.Tables("cha").Rows(k)(1).ToString), "0.00000")
                        If commqty.Substring(commqty.Length - 1) = "1" Then commqty = commqty.Substring(0, commqty.Length - 1)
                        commqty = Format(Val(Format(Val(commqty), "0.0000")), "0.00000")
                        ' The quantity text is concatenated into the SQL rather than bound, so it
                        ' has to read as a numeric literal for the update to work.
                        sq = "update TempSaleBlockwise set " + sblock(i) + "=" + commqty + " where Commodity=?"
                        cmd = New OleDbCommand(sq, cn)
                        cmd.Parameters.AddWithValue("@Commodity", commname)
                        cmd.ExecuteNonQuery()
                    Next

                Next

                ' Names the five block columns directly, adds them for QtyTotal and shows each to
                ' five decimals; order by 1 sorts by Commodity.
                st = "select Commodity,format(Bankura_I,'0.00000') as QtyBankura_I,format(Bankura_II,'0.00000') as QtyBankura_II,format(Municipality,'0.00000') as QtyMunicipality,format(Onda,'0.00000') as QtyOnda,format(Borjora,'0.00000') as QtyBorjora,format(Bankura_I+Bankura_II+Municipality+Onda+Borjora,'0.00000') as QtyTotal from TempSaleBlockwise order by 1"
                adp = New OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                co.Text = r
                dg1.DataSource = ds1
                dg1.DataMember = "cha"
                toS.Text = 0
            Catch ex As Exception
                MsgBox("Commodity already present." + ex.ToString())
            Finally

                cn.Close()
            End Try

            ' The second read runs after cn has been closed; DataAdapter.Fill opens and closes a
            ' closed connection itself.
            type = "block"

            Try

                st = "select * from TempSaleBlockwise order by 1"
                stPrint = st
                adp = New OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                ' An empty work table means the display step failed or found no commodities, so
                ' printing is refused.
                If r = 0 Then
                    MsgBox("At First Display Report. Then Print.")
                    Exit Sub
                End If

            Catch ex As Exception
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Fills the filter combo boxes from distinct MemoMaster values, each list starting with an NA
    ''' entry, and fills the commodity list from MemoItem without one. Fill opens and closes cn
    ''' itself here. All lookups share one Try, so the first failure leaves the later lists
    ''' unfilled.
    ''' </summary>
    Private Sub SaleReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            initItem()
            st = "select Distinct Block from MemoMaster  order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            dblo.Items.Clear()
            dblo.Items.Add("NA")
            For i = 0 To r - 1
                dblo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next

            st = "select Distinct Daddress from MemoMaster  order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            sTyp.Items.Clear()
            sTyp.Items.Add("NA")
            For i = 0 To r - 1
                sTyp.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next

            st = "select Distinct forWeek from MemoMaster  order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            sReg.Items.Clear()
            sReg.Items.Add("NA")
            For i = 0 To r - 1
                sReg.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next

            st = "select distinct forMonth from MemoMaster order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cMon.Items.Clear()
            cMon.Items.Add("NA")
            For i = 0 To r - 1
                cMon.Items.Add(ds1.Tables("cha").Rows(i).Item(0))
            Next

            st = "select distinct TotalAmt from MemoMaster order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            cNo.Items.Add("NA")
            For i = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0))
            Next

            st = "select distinct Commodity from MemoItem order by 1"
            adp = New OleDbDataAdapter(st, cn)
            Dim dsT As New DataSet
            Dim dR As Integer

            dR = adp.Fill(dsT, "cha")
            cnam.Items.Clear()
            For i = 0 To dR - 1
                cnam.Items.Add(dsT.Tables("cha").Rows(i).Item(0).ToString)
            Next

        Catch ex As Exception
            MsgBox("" + ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the selected block's dealers into dcod and dnam in parallel, codes from column 0 and
    ''' names from column 2. Both texts are then cleared so no stale selection remains.
    ''' </summary>
    Private Sub dblo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo.SelectedIndexChanged
        Dim dds As DataSet
        Dim dr, i As Integer
        Try
            st = "select * from dealer where Block=? order by Dname"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Block", dblo.Text.Trim)
            dds = New DataSet
            dg1.DataSource = dds
            dr = adp.Fill(dds, "com")
            dcod.Items.Clear()
            dnam.Items.Clear()
            For i = 0 To dr - 1
                dcod.Items.Add(dds.Tables("com").Rows(i).Item(0).ToString)
                dnam.Items.Add(dds.Tables("com").Rows(i).Item(2).ToString)
            Next
            dcod.Text = ""
            dnam.Text = ""
        Catch ex As Exception
            MsgBox("Check Selection.")
        End Try
    End Sub
    ''' <summary>
    ''' Finds the dealers with the chosen name in the current block and shows the first match's code
    ''' and address. dcod is then refilled with every matching code, so dealers sharing a name can
    ''' be told apart.
    ''' </summary>
    Private Sub dnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dnam.SelectedIndexChanged
        Try
            Dim ds As New DataSet
            st = "select * from dealer where Dname=? and Block=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Dname", dnam.Text.Trim)
            adp.SelectCommand.Parameters.AddWithValue("@Block", dblo.Text)
            r = adp.Fill(ds, "com")
            If r <> 0 Then
                dcod.Text = ds.Tables("com").Rows(0).Item(0).ToString
                dadd.Text = ds.Tables("com").Rows(0).Item(3).ToString
                dcod.Items.Clear()
                For i = 0 To r - 1
                    dcod.Items.Add(ds.Tables("com").Rows(i).Item(0).ToString)
                Next
            Else
                dcod.Text = ""
                dadd.Text = ""
                MsgBox(" Invalid Dealer Code.")
            End If

        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        Finally
        End Try
    End Sub


    Private Sub dcod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dcod.Click


    End Sub


    ''' <summary>
    ''' Looks up a dealer by code alone and fills the name and address from columns 2 and 3.
    ''' </summary>
    Private Sub dcod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dcod.SelectedIndexChanged
        Try

            Dim ds As New DataSet
            st = "select * from dealer where DealerCode=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@DealerCode", dcod.Text.Trim)
            r = adp.Fill(ds, "com")
            If r <> 0 Then
                dnam.Text = ds.Tables("com").Rows(0).Item(2)
                dadd.Text = ds.Tables("com").Rows(0).Item(3).ToString
            Else
                dnam.Text = ""
                dadd.Text = ""
                MsgBox(" Invalid School Code.")
            End If

        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Lists every memo line of the commodity in cnam whose memo date falls between dp1 and dp2
    ''' inclusive, counting rows into co and totalling quantity into toS.
    ''' </summary>
    Private Sub dealCommBased_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dealCommBased.Click
        Dim ds As DataSet
        Dim r As Integer
        Dim totQty As Double
        Try

            If cnam.Text = "" Then
                MsgBox(" Empty Commodity.")
                Exit Sub
            End If

            ds1 = New DataSet
            dg1.DataSource = ds1

            ' MemoNo mod 10000 keeps the last four digits as the challan number; for example,
            ' 1230057 gives 57.
            st = "select Dname as School, Block as GP, Daddress as Type, (m.MemoNo mod 10000) as Challan, m.MemoDate as ChallanDate,m.forMonth,m.forWeek as Region, m.IndentNoDate, m.Truck, Commodity, i.Qty, i.Rate, i.Amount from MemoMaster m,MemoItem i where m.MemoNo=i.MemoNo and i.Commodity=? and cdate(m.MemoDate) between cdate(?) and cdate(?) order by cdate(m.MemoDate),m.MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
            adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
            ds = New DataSet
            dg1.DataSource = ds

            r = adp.Fill(ds, "cha")
            co.Text = r

            dg1.DataSource = ds
            dg1.DataMember = "cha"
            totQty = 0
            For i = 0 To r - 1
                ' Index 10 is i.Qty in the select list above, and its text is converted to Double
                ' as it is added, so reordering the select columns changes what gets totalled.
                totQty = totQty + ds.Tables("cha").Rows(i).Item(10).ToString

            Next
            toS.Text = Format(totQty, "0.00000")
            If r = 0 Then MsgBox("No Sale for the School-" + dcod.Text)


        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the dealer and commodity fields, the total and the grid, leaving cMon and the date
    ''' pickers as they are.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        cnam.Text = ""
        dcod.Text = ""
        dnam.Text = ""
        dadd.Text = ""
        dblo.Text = ""
        toS.Text = 0
        ds1 = New DataSet
        dg1.DataSource = ds1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
