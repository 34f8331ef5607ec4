' Builds three kinds of output on the BalanceDue form for a month: per-dealer Balance rows, a
' region due list shown in a grid, and numbered challan batches created from that list. BALACE
' fills the Balance table by comparing summed advice allotments with summed memo sales for each
' dealer. dueList rebuilds the MemoAdvItemTem table with one column per commodity and shows it
' through display, which adds totals. SAVE_Click turns each grid row into a challan in a new
' batch. Button3_Click and PrintChall_Click then act on the batch whose number is in cNo. All of
' these methods share the connection cn and the fields adp, cmd and st, and AddSchool.Enabled
' records whether a due list or a batch is currently shown.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class BalanceDue
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each row that SS returns, writes up to three Balance rows: an Allotment Quantity row, a
    ''' Sale row and a Balance row. SS must return the dealer code, the name and a third value in
    ''' columns 0, 1 and 2.
    ''' </summary>
    Public Sub BALACE(ByVal SS As String)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The connection is opened only when it is closed, and the outer Finally closes it
            ' again.
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' Clears Balance before the rebuild. Any error here is swallowed so the rebuild still
            ' runs, and in that case rows from earlier runs stay in the table.
            Try
                st = "delete from Balance"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Dim ds As New DataSet
            st = SS
            adp = New System.Data.OleDb.OleDbDataAdapter(st, cn)
            Dim n As Integer
            ' n is the number of dealer rows; when SS returns nothing, the loop does not run.
            n = adp.Fill(ds, "com")
            For m As Integer = 0 To n - 1
                Dim mc As Integer = 0
                Dim mo As Integer = 0
                Dim mr As Integer = 0

                Dim dea As String = ds.Tables("com").Rows(m).Item(0).ToString

                Dim sName As String = ds.Tables("com").Rows(m).Item(1).ToString
                Dim dn As String = ds.Tables("com").Rows(m).Item(2).ToString

                ' These accumulators are reset for each dealer, so a commodity with no row counts
                ' as zero in the sums below.
                Dim acpry As Double = 0
                Dim acupper As Double = 0
                Dim acsutipry As Double = 0
                Dim acsutiupper As Double = 0
                Dim acattapry As Double = 0
                Dim acattaupper As Double = 0
                Dim acatta As Double = 0
                Dim acsugar As Double = 0
                Dim acrksy1rice As Double = 0
                Dim acrksy1wheet As Double = 0
                Dim acrksy2rice As Double = 0
                Dim acrksy2wheet As Double = 0
                Dim acspriceRice As Double = 0

                Try
                    st = "select  Commodity,sum(NoOfWeek),sum(qty) from MemoAdvItem where forMonth='" + cMon.Text + "' and forWeek='" + sReg.Text + "' and DealerCode='" + dea + "' group by Commodity"
                    ' Only this statement reaches the adapter, so allotments are summed over the
                    ' month and dealer only. OleDb binds ? by position, which is why the month is
                    ' added before the dealer.
                    st = "select  Commodity,sum(NoOfWeek),sum(qty) from MemoAdvItem where forMonth=? and DealerCode=? group by Commodity"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                    adp.SelectCommand.Parameters.AddWithValue("?", dea)
                    ds1 = New DataSet
                    Dim f As Integer = adp.Fill(ds1, "cha")
                    ' With no advice rows, no Allotment row is written and mc stays 0.
                    If f = 0 Then
                    Else
                        For i = 0 To f - 1
                            Dim wk As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                            Dim mh As String = ds1.Tables("cha").Rows(i).Item(1).ToString
                            Dim qty As String = ds1.Tables("cha").Rows(i).Item(2).ToString

                            ' Values are assigned, not added. Group by returns one row per
                            ' commodity, so where two names share a variable (for example
                            ' MDM_RICE_M_PRY and AAY_ATTA both set acpry), the row read last
                            ' decides the value.
                            Select Case wk
                                Case "MDM_RICE_M_PRY", "MDM_RICE_PRIMARY"
                                    acpry = CDbl(qty)
                                Case "MDM_RICE_M_UPPER", "MDM_RICE_UPPER"
                                    acupper = CDbl(qty)
                                Case "MDM_RICE_PRY_SSK_SUTI", "MDM_RICE_PrePRIMARY" : acsutipry = CDbl(qty)
                                Case "MDM_RICE_UPPER_MSK_SUTI" : acsutiupper = CDbl(qty)
                                Case "AAY_RICE" : acupper = CDbl(qty)
                                Case "AAY_ATTA" : acpry = CDbl(qty)
                                Case "AAY_WHEAT" : acsutipry = CDbl(qty)
                                Case "AAY_SUGAR" : acsugar = CDbl(qty)
                                Case "RKSY_I_RICE" : acrksy1rice = CDbl(qty)
                                Case "RKSY_I_WHEAT" : acrksy1wheet = CDbl(qty)
                                Case "RKSY_II_RICE" : acrksy2rice = CDbl(qty)
                                Case "RKSY_II_WHEAT" : acrksy2wheet = CDbl(qty)
                                Case "SPECIAL_COUPON_RICE" : acspriceRice = CDbl(qty)
                            End Select

                        Next
                        ' The grand total for the Allotment row is the sum of all thirteen
                        ' accumulators.
                        Dim acgra As Double = acupper + acpry + acsutipry + acattapry + acsutiupper + acattaupper + acrksy1rice + acrksy1wheet + acrksy2rice + acrksy2wheet + acsugar + acatta + acspriceRice

                        ' The quantities are written into the SQL text as numbers, while the five
                        ' text fields go as positional parameters: dealer code, third column,
                        ' name, month, then the region text. The row ends with two empty text
                        ' fields.
                        st = "INSERT INTO Balance VALUES('Allotment Quantity',?,?,?,?,?," & acpry & "," & acupper & "," & acsutipry & "," & acsutiupper & "," & acattapry & "," & acattaupper & "," & acrksy1rice & "," & acrksy1wheet & "," & acrksy2rice & "," & acrksy2wheet & "," & acsugar & "," & acatta & "," & acspriceRice & "," & acgra & ",'','')"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", dea)
                        cmd.Parameters.AddWithValue("?", dn)
                        cmd.Parameters.AddWithValue("?", sName)
                        cmd.Parameters.AddWithValue("?", cMon.Text)
                        cmd.Parameters.AddWithValue("?", sReg.Text)
                        cmd.ExecuteNonQuery()
                        ' mc = 1 records that an Allotment row exists for this dealer.
                        mc = 1
                    End If
                Catch ex As Exception
                    ' A failure here is only shown in a message, and the dealer still goes on to
                    ' the sales step.
                    MsgBox(ex.ToString)
                End Try

                ''''for Advicd delivery order''

                Dim salepry As Double = 0
                Dim saleupper As Double = 0
                Dim saletipry As Double = 0
                Dim saletiupper As Double = 0
                Dim saleattapry As Double = 0
                Dim saleattaupper As Double = 0
                Dim saleatta As Double = 0
                Dim salesugar As Double = 0

                Dim salersky1rice As Double = 0
                Dim salersky1wheet As Double = 0
                Dim salersky2rice As Double = 0
                Dim salersky2wheet As Double = 0
                Dim salespriceRice As Double = 0
                Try
                    st = "select  Commodity,sum(rate),sum(qty) from MemoItem where MemoNo in(select MemoNo from MemoMaster where forMonth='" + cMon.Text + "' and forWeek='" + sReg.Text + "' and DealerCode='" + dea + "') group by Commodity"
                    ' Sums the items of every memo whose master is for this month and dealer, with
                    ' parameters bound in the same order as the allotment query.
                    st = "select  Commodity,sum(rate),sum(qty) from MemoItem where MemoNo in(select MemoNo from MemoMaster where forMonth=? and DealerCode=?) group by Commodity"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", cMon.Text)
                    adp.SelectCommand.Parameters.AddWithValue("?", dea)
                    Dim dss As New DataSet
                    Dim h As Integer = adp.Fill(dss, "cha")
                    If h = 0 Then
                    Else
                        For i = 0 To h - 1
                            Dim wk As String = dss.Tables("cha").Rows(i).Item(0).ToString
                            Dim mh As String = dss.Tables("cha").Rows(i).Item(1).ToString
                            Dim qty As String = dss.Tables("cha").Rows(i).Item(2).ToString

                            ' Uses the same name-to-variable mapping as the allotment step, so
                            ' each sale is later subtracted from the matching allotment.
                            Select Case wk

                                Case "MDM_RICE_M_PRY", "MDM_RICE_PRIMARY" : salepry = CDbl(qty)
                                Case "MDM_RICE_M_UPPER", "MDM_RICE_UPPER" : saleupper = CDbl(qty)
                                Case "MDM_RICE_PRY_SSK_SUTI", "MDM_RICE_PrePRIMARY" : saletipry = CDbl(qty)
                                Case "MDM_RICE_UPPER_MSK_SUTI" : saletiupper = CDbl(qty)
                                Case "AAY_RICE" : saleupper = CDbl(qty)
                                Case "AAY_ATTA" : salepry = CDbl(qty)
                                Case "AAY_WHEAT" : saletipry = CDbl(qty)
                                Case "AAY_SUGAR" : salesugar = CDbl(qty)
                                Case "RKSY_I_RICE" : salersky1rice = CDbl(qty)
                                Case "RKSY_I_WHEAT" : salersky1wheet = CDbl(qty)
                                Case "RKSY_II_RICE" : salersky2rice = CDbl(qty)
                                Case "RKSY_II_WHEAT" : salersky2wheet = CDbl(qty)
                                Case "SPECIAL_COUPON_RICE" : salespriceRice = CDbl(qty)
                            End Select

                        Next
                        Dim dogra As Double = saleupper + salepry + saletipry + saleattapry + saletiupper + saleattaupper + salersky1rice + salersky1wheet + salersky2rice + salersky2wheet + salesugar + saleatta + salespriceRice

                        st = "INSERT INTO Balance VALUES('Sale',?,?,?,?,?," & salepry & "," & saleupper & "," & saletipry & "," & saletiupper & "," & saleattapry & "," & saleattaupper & "," & salersky1rice & "," & salersky1wheet & "," & salersky2rice & "," & salersky2wheet & "," & salesugar & "," & saleatta & "," & salespriceRice & "," & dogra & ",'','')"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", dea)
                        cmd.Parameters.AddWithValue("?", dn)
                        cmd.Parameters.AddWithValue("?", sName)
                        cmd.Parameters.AddWithValue("?", cMon.Text)
                        cmd.Parameters.AddWithValue("?", sReg.Text)
                        cmd.ExecuteNonQuery()
                        ' mo = 1 records that a Sale row exists.
                        mo = 1
                    End If
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                ' When neither row was written, the dealer gets no Balance row: control jumps to
                ' ee, which sits just before Next.
                If mc = 0 And mo = 0 Then
                    GoTo ee
                End If

                ' Format returns a two-decimal string that is converted back to Double, so each
                ' balance is rounded to hundredths. For example, 10 − 3.333 gives "6.67", which
                ' becomes 6.67.
                Dim BMPRY As Double = Format(acpry - salepry, "0.00")
                Dim BMUPPER As Double = Format(acupper - saleupper, "0.00")
                Dim BMSutiPRY As Double = Format(acsutipry - saletipry, "0.00")
                Dim BMSutiUPPER As Double = Format(acsutiupper - saletiupper, "0.00")
                Dim BAPRY As Double = Format(acattapry - saleattapry, "0.00")
                Dim BAUPPER As Double = Format(acattaupper - saleattaupper, "0.00")

                Dim BRKSY1Rice As Double = Format(acrksy1rice - salersky1rice, "0.00")
                Dim BRKSY1Wheat As Double = Format(acrksy1wheet - salersky1wheet, "0.00")
                Dim BRKSY2Rice As Double = Format(acrksy2rice - salersky2rice, "0.00")
                Dim BRKSY2Wheat As Double = Format(acrksy2wheet - salersky2wheet, "0.00")

                Dim BSugar As Double = Format(acsugar - salesugar, "0.00")
                Dim BATTA As Double = Format(acatta - saleatta, "0.00")
                Dim BSPMRICE As Double = Format(acspriceRice - salespriceRice, "0.00")

                ' The total is the sum of the already rounded balances.
                Dim bgra As Double = BMUPPER + BMPRY + BMSutiPRY + BAPRY + BMSutiUPPER + BAUPPER + BRKSY1Rice + BRKSY1Wheat + BRKSY2Rice + BRKSY2Wheat + BSugar + BATTA + BSPMRICE

                Try
                    ' A Balance row is written only when the total is nonzero. Balances that
                    ' cancel out, such as +2 rice and −2 sugar, give 0 and no row.
                    If Not bgra = 0 Then
                        st = "INSERT INTO Balance VALUES('Balance',?,?,?,?,?," & BMPRY & "," & BMUPPER & "," & BMSutiPRY & "," & BMSutiUPPER & "," & BAPRY & "," & BAUPPER & "," & BRKSY1Rice & "," & BRKSY1Wheat & "," & BRKSY2Rice & "," & BRKSY2Wheat & "," & BSugar & "," & BATTA & "," & BSPMRICE & "," & bgra & ",'','')"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", dea)
                        cmd.Parameters.AddWithValue("?", dn)
                        cmd.Parameters.AddWithValue("?", sName)
                        cmd.Parameters.AddWithValue("?", cMon.Text)
                        cmd.Parameters.AddWithValue("?", sReg.Text)
                        cmd.ExecuteNonQuery()
                    End If
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

ee:
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' The connection is closed and the cursor restored whether or not the loop finished.
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub blockBal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blockBal.Click
        If sReg.Text = "" Then
            MsgBox("Empty Region.")
        Else
            ' Doubling each quote keeps the region inside the SQL literal; for example, a region
            ' typed as A'B becomes 'A''B'.
            Dim s As String = " where Region='" + sReg.Text.Replace("'", "''") + "'"
            ' dueList applies this same where clause to both MemoAdvItem and dealer, so both
            ' tables need a Region column.
            dueList(s)
        End If

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        ' An empty filter lists every region.
        Dim s As String = ""
        dueList(s)
    End Sub

    ''' <summary>
    ''' Rebuilds MemoAdvItemTem for the rows selected by sss and shows it. sss is either empty or a
    ''' where clause, and it is appended to the SQL as given.
    ''' </summary>
    Public Sub dueList(ByVal sss As String)
        Try
            Me.Cursor = Cursors.WaitCursor
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Drops the previous temporary table; the error raised when it does not exist is
            ' ignored.
            Try
                st = "drop table MemoAdvItemTem"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            st = "select  distinct Commodity from MemoAdvItem " + sss + " order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            Dim f As Integer = adp.Fill(ds1, "cha")
            ' With no commodities, the method stops before any table is created; the connection is
            ' closed here and again in Finally.
            If f = 0 Then
                MsgBox(" No Advice List of this week.")
                cn.Close()
                Exit Sub
            End If
            Dim arrou(f) As String
            Dim crtab As String = ""
            ' The seven fixed columns take positions 0 to 6, which display and SAVE_Click skip.
            ' Each commodity value then becomes a column name exactly as stored.
            crtab = "CREATE TABLE MemoAdvItemTem(SchoolCode text, SchoolName text, GP text, Type text, forMonth text, orderNoDate text, Region text"
            For i = 0 To f - 1
                Dim com As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                arrou(i) = ds1.Tables("cha").Rows(i).Item(0).ToString
                crtab = crtab + ", " + com + " text"
            Next
            crtab = crtab + ")"
            cmd = New OleDbCommand(crtab, cn)
            cmd.ExecuteNonQuery()

            ' The dealer query uses the same filter and orders by the numeric value of DealerCode
            ' before being handed to CreateList.
            st = "select * from dealer " + sss + " order by val(DealerCode)"
            CreateList(st)

            ' TotalQty is added after CreateList, which makes it the last column; display and
            ' SAVE_Click depend on that position.
            st = "alter table MemoAdvItemTem add column TotalQty Text"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from MemoAdvItemTem order by SchoolName"
            display(st)


            ' An enabled AddSchool marks that a due list is shown: SAVE_Click requires it, and
            ' printSumm_Click requires it to be off.
            AddSchool.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows the due list of sss in dg1 with its count in co, a TOTAL row, each row's total in
    ''' TotalQty (the last column) and a check box column. Seven fixed columns come before the
    ''' commodities.
    ''' </summary>
    Sub display(ByVal sss As String)
        Try
            ' Removes the check box column before rebinding so it is not added twice. On the first
            ' call the column does not exist, and that error is ignored.
            dg1.Columns.Remove("checkBoxColumn")
        Catch ex As Exception
        End Try
        adp = New OleDbDataAdapter(sss, cn)
        dsPri = New DataSet
        ' r receives the number of rows read, and co displays it.
        r = adp.Fill(dsPri, "cha")
        co.Text = r
        dg1.DataSource = dsPri
        dg1.DataMember = "cha"

        totalRow(dg1)
        ' After totalRow, the last grid row is treated as the TOTAL row.
        Dim lastrow As DataGridViewRow = dg1.Rows(dg1.Rows.Count - 1)
        Dim totalvalue, totalValue2 As Double
        lastrow.Cells(1).Value = "  TOTAL ="
        lastrow.DefaultCellStyle.BackColor = Color.LightPink
        ' Column totals start at column 7, the first commodity. Val turns empty or non-numeric
        ' cells into 0.
        For i = 7 To dg1.ColumnCount - 1
            totalvalue = 0
            For p = 0 To dg1.RowCount - 1
                totalvalue = totalvalue + Val(dg1.Rows(p).Cells(i).FormattedValue.ToString)
            Next
            lastrow.Cells(i).Value = Format(totalvalue, "0.00")
        Next
        ' Row totals are computed after the column totals, so the TOTAL row's TotalQty is the sum
        ' of its own commodity totals.
        For i = 0 To dg1.RowCount - 1
            totalValue2 = 0
            For p = 7 To dg1.ColumnCount - 2
                totalValue2 = totalValue2 + Val(dg1.Rows(i).Cells(p).FormattedValue.ToString)
            Next
            ' When the For loop ends, p is one past ColumnCount − 2, which is the last column
            ' (TotalQty). With 10 columns, p ends at 9.
            dg1.Rows(i).Cells(p).Value = Format(totalValue2, "0.00")
            dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
        Next
        dg1.AllowUserToAddRows = True
        ' The check box column is added after the totals, so it falls outside the 7-based column
        ' ranges used above.
        dg1.Columns.Add(New DataGridViewCheckBoxColumn() With {.Name = "checkBoxColumn", .HeaderText = ""})
    End Sub

    ''' <summary>
    ''' Create Challan for Region List: one challan a school and month of the due list shown, in a
    ''' new batch (TotalAmt), each posted to the stock registers on the challan date, as
    ''' createALLMemo does for the advice list; then the batch is shown.
    ''' </summary>
    Private Sub SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVE.Click
        If Not AddSchool.Enabled Or dg1.ColumnCount = 0 Then MsgBox("At First Show the Due List.") : Exit Sub
        If ctno.Text = "" Then MsgBox(" Vehicle Not Given.") : Exit Sub
        If MessageBox.Show(" Confirm to create Challan  of ALL Schools of the List?   ", "Create", _
               MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
               MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim ds As New DataSet
            ' Val of an empty maximum is 0, so the first batch ever created is number 1.
            adp = New OleDb.OleDbDataAdapter("select max(TotalAmt) from MemoMaster", cn)
            adp.Fill(ds, "cha")
            Dim batch As Double = Val(ds.Tables("cha").Rows(0).Item(0).ToString) + 1
            Dim dsl As New DataSet
            adp = New OleDb.OleDbDataAdapter("select * from MemoAdvItemTem order by SchoolName", cn)
            Dim n As Integer = adp.Fill(dsl, "cha")
            Dim lst As DataTable = dsl.Tables("cha")
            Dim made As Integer = 0
            For m As Integer = 0 To n - 1
                Dim row As DataRow = lst.Rows(m)
                Dim tbasi As Double = 0
                ' The commodity columns stand between Region (6) and TotalQty (the last).
                For c As Integer = 7 To lst.Columns.Count - 2
                    tbasi = tbasi + Val(row(c).ToString)
                Next
                ' A school whose commodities sum to 0 or less gets no challan and uses no number.
                If tbasi <= 0 Then Continue For
                ds = New DataSet
                ' The maximum MemoNo is read again for each school, so each new master takes the
                ' next number after the one just inserted.
                adp = New OleDb.OleDbDataAdapter("select max(MemoNo) from MemoMaster", cn)
                adp.Fill(ds, "cha")
                ' This value is used only when MemoMaster has no MemoNo yet; for example, busi "3"
                ' gives 30001.
                Dim Channo As Double = busi.Text * 10000 + 1
                If ds.Tables("cha").Rows(0).Item(0).ToString <> "" Then Channo = ds.Tables("cha").Rows(0).Item(0) + 1
                For c As Integer = 7 To lst.Columns.Count - 2
                    Dim qty As Double = Val(row(c).ToString)
                    ' Only commodities with a positive quantity become challan items.
                    If qty <= 0 Then Continue For
                    ds = New DataSet
                    adp = New OleDb.OleDbDataAdapter("select * from Commo where Commodity=?", cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", lst.Columns(c).ColumnName)
                    adp.Fill(ds, "com")
                    ' The rate comes from Commo's second column. If a commodity has no Commo row,
                    ' the resulting error ends the loop, and the challans already written remain.
                    Dim rate As Double = Val(ds.Tables("com").Rows(0).Item(1).ToString)
                    cmd = New OleDb.OleDbCommand("INSERT INTO MemoItem VALUES(?,?,?,?,?)", cn)
                    cmd.Parameters.AddWithValue("?", Channo)
                    cmd.Parameters.AddWithValue("?", lst.Columns(c).ColumnName)
                    cmd.Parameters.AddWithValue("?", qty)
                    cmd.Parameters.AddWithValue("?", rate)
                    ' The amount is rounded to two decimals; for example, a rate of 3.333 times 3
                    ' gives 9.999, stored as 10.
                    cmd.Parameters.AddWithValue("?", CDbl(Format(rate * qty, "0.00")))
                    cmd.ExecuteNonQuery()
                Next
                ' The eleven values below fill the question marks in order, and the literals fill
                ' the three fixed fields between them.
                cmd = New OleDb.OleDbCommand("INSERT INTO MemoMaster VALUES(?,?,?,?,?,?,?,?,?,'','unlock','',?,?)", cn)
                For Each v As Object In {Channo, cdat.Text, row("forMonth"), row("Region"), row("SchoolCode"), row("GP"), row("orderNoDate"), ctno.Text.Trim, batch, row("SchoolName"), row("Type")}
                    cmd.Parameters.AddWithValue("?", v)
                Next
                cmd.ExecuteNonQuery()
                ' Posting happens only after the master and all its items exist.
                postStock(Channo, "unlock", 1)
                made = made + 1
            Next
            ' made counts only the challans actually written.
            MsgBox("Successfully " & made & " Challan Created. Batch No.=" & batch)
            new_inv_Click(sender, e)
            ' cNo now holds the new batch number, which batchMemos reads.
            cNo.Text = batch
            allBal_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The challans of the batch in cNo, in MemoNo order; Nothing (after deleteAll's message) when
    ''' the batch has none.
    ''' </summary>
    Private Function batchMemos() As DataRowCollection
        Dim ds As New DataSet
        ' The batch number is stored in MemoMaster's TotalAmt column.
        adp = New OleDb.OleDbDataAdapter("select MemoNo, MemoStatus from MemoMaster where TotalAmt=? order by MemoNo", cn)
        adp.SelectCommand.Parameters.AddWithValue("?", Val(cNo.Text))
        ' Val returns 0 for empty or non-numeric text, which counts as no batch. The adapter opens
        ' and closes cn itself when cn is closed, so callers need not open it first.
        If Val(cNo.Text) = 0 Or adp.Fill(ds, "cha") = 0 Then MsgBox(" Invalid Month and Week ") : Return Nothing
        Return ds.Tables("cha").Rows
    End Function

    ''' <summary>
    ''' Delete Batch Challan: each challan of the batch taken back from the registers, if posted,
    ''' and deleted, as deleteAll does for a month and GP.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Dim memos As DataRowCollection = batchMemos()
            If memos Is Nothing Then Exit Sub
            ' Two separate confirmations are required before anything is deleted.
            If MessageBox.Show(" Confirm Delete ALL Challan s of the Batch? Master and Item data will be deleted permanently.", "Delete", _
                   MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                   MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            If MessageBox.Show(" Are you sure to Delete ALL Challan s.", "Delete", _
                   MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                   MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            For Each memo As DataRow In memos
                ' Only challans whose status is "lock" are passed to postStock with −1 before
                ' deleteMemo; the others are deleted directly.
                If memo(1).ToString = "lock" Then postStock(memo(0), "lock", -1)
                deleteMemo(memo(0), "")
            Next
            ' The count reported is the number of rows fetched before deletion.
            MsgBox(" Successfully Delete ALL Memos. No=" & memos.Count)
            new_inv_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' for School Print Challans: every challan of the batch, as printAll prints a month and GP.
    ''' </summary>
    Private Sub PrintChall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintChall.Click
        Dim memos As DataRowCollection = batchMemos()
        If memos Is Nothing Then Exit Sub
        ' One slot more than the challans, as printAll leaves it; SaleReg_PRINT stops before it.
        ReDim arr(memos.Count)
        For m As Integer = 0 To memos.Count - 1
            ' Fills arr with the MemoNo of each challan, in MemoNo order.
            arr(m) = memos(m)(0)
        Next
        ' [type] and arr are set before the print form is created.
        [type] = "CashMemoAllPrint"
        cn.Close()
        Dim indx As New SaleReg_PRINT
        indx.Show()
    End Sub

    ''' <summary>
    ''' for Driver Print Chit: the batch shown, in the BalanceDuePrint report.
    ''' </summary>
    Private Sub printSumm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printSumm.Click
        ' This is the reverse of SAVE_Click's check: here a batch, not a due list, must be shown.
        If AddSchool.Enabled Or dg1.ColumnCount = 0 Then MsgBox("At First Show Batch.") : Exit Sub
        ' stPrint and [type] are set before the print form is created.
        stPrint = "select * from MemoAdvItemTem order by ChallanNo,SchoolName"
        [type] = "ChallanDriver"
        Dim frmPrint As New SaleReg_PRINT
        frmPrint.Show()
    End Sub

End Class
