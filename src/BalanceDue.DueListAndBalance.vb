' Computes dealer allotment balances from the advice, memo and return tables, and exports what dg1
' shows to an Excel workbook. The AddSchool handler runs CreateList for the named dealer, which
' writes per-month, per-commodity remaining quantities into MemoAdvItemTem, then passes a query
' ordered by SchoolName to display. The showBal handler rebuilds retuMasterPrint as four labelled
' rows (memo, delivery, return and balance) for one dealer code and month, then calls
' LedgerSumm_Click. The handlers open cn when its State is 0 and close it in Finally blocks. Every
' step reuses st, adp, cmd and ds1, so each statement overwrites the text and adapter of the one
' before it.
Imports Excel = Microsoft.Office.Interop.Excel


Partial Public Class BalanceDue
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes dg1's header texts into row 1 and its cell values from row 2 down, saves the sheet as
    ''' report.xls, quits Excel, and then opens the saved file in a new Excel process.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click


        Dim MissingType As Object = System.Reflection.Missing.Value
        Dim oExcel As New Excel.Application
        Dim oBooks As Excel.Workbook
        Dim oSheet As Excel.Worksheet

        Dim j As Integer
        Dim i As Integer
        Dim jj As Integer


        '' Create a new Excel workbook.   
        oBooks = oExcel.Workbooks.Add(MissingType)
        oSheet = oBooks.Sheets("sheet1")
        'first column header

        For j = 0 To dg1.ColumnCount - 1
            ' Excel cells are 1-based, so column j of dg1 goes to sheet column j + 1.
            oSheet.Cells(1, j + 1) = dg1.Columns(j).HeaderText

        Next
        ' Data starts at sheet row 2, below the headers. The loop stops at RowCount - 2, so dg1's
        ' last row is not exported. For example, RowCount 5 writes rows 0 to 3 into sheet rows 2
        ' to 5.
        For i = 0 To dg1.RowCount - 2
            For jj = 0 To dg1.ColumnCount - 1
                ' A cell whose Value is Nothing throws on ToString. The empty Catch then leaves
                ' that sheet cell blank and moves on to the next column.
                Try

                    ' A leading apostrophe makes Excel keep the value as text, so columns whose
                    ' header contains "dat" in any case are not turned into date values.
                    If dg1.Columns(jj).HeaderText.ToLower.Contains("dat") Then
                        oSheet.Cells(i + 2, jj + 1) = "'" & dg1.Item(jj, i).Value.ToString
                    Else
                        oSheet.Cells(i + 2, jj + 1) = dg1.Item(jj, i).Value.ToString
                    End If
                    ' This runs after the plain write above, so for "code" columns it replaces the
                    ' value with the apostrophe form and leading zeros are kept.
                    If dg1.Columns(jj).HeaderText.ToLower.Contains("code") Then
                        oSheet.Cells(i + 2, jj + 1) = "'" & dg1.Item(jj, i).Value.ToString

                    End If
                Catch ex As Exception
                End Try
            Next
        Next
        oSheet.Cells.EntireColumn.AutoFit()
        ' GetFullPath resolves the bare name against the process's current directory. The same
        ' full path is saved to, shown to the user and passed to Excel.
        Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
        ' The Finally block runs even when the Catch exits the Sub, so the workbook is closed
        ' without saving again and Excel quits on both success and failure.
        Try
            oSheet.SaveAs(reportPath)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            oBooks.Close(False)
            oExcel.Quit()
            releaseObject(oExcel)
            releaseObject(oBooks)

            releaseObject(oSheet)
        End Try
        MsgBox("You can find the file " & reportPath)
        ' The path is wrapped in double quotes so that a directory containing spaces reaches Excel
        ' as one argument.
        System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")
    End Sub
    ''' <summary>
    ''' Requires a dealer name in dnam, rebuilds the MemoAdvItemTem balances for matching dealer
    ''' rows through CreateList, then hands a query ordered by SchoolName to display. The early Exit
    ''' Sub is inside the Try, so the Finally still closes cn.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddSchool.Click
        Try
            If (dnam.Text = "") Then
                MsgBox("Empty Region/School Name.")
                Exit Sub
            End If
            If (cn.State = 0) Then
                cn.Open()
            End If
            ' The name is spliced in as a SQL literal with each single quote doubled, so a name
            ' containing an apostrophe matches instead of ending the string early.
            st = "select * from dealer where Dname='" & Replace(dnam.Text, "'", "''") & "'"
            CreateList(st)
            st = "select * from MemoAdvItemTem order by SchoolName"
            display(st)

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' For each dealer row, each month and commodity total of advised quantity is reduced by
    ''' the delivered quantity. The remainder goes into the MemoAdvItemTem column named after the
    ''' commodity. Dealer columns are read by position (0 code, 1 GP, 2 name, 6 type, 9 region), so
    ''' the dealer table's column order must not change.
    ''' </summary>
    Sub CreateList(ByVal sst As String)
        Dim SchoolCode As String
        Try

            Dim cod As String
            Dim cod1 As String
            Dim ds As DataSet
            Dim SchoolName As String
            Dim chek As Integer
            Dim chq As String
            Dim chk As Integer
            Dim forMonth As String
            Dim ds2 As DataSet
            Dim Commodity As String
            Dim Qty As Single
            Dim i_Rowcount As Integer
            Dim Qty1 As Integer
            Dim Typ As String
            Dim Region As String
            Dim OrderNo As String
            Dim OrderMemo As String
            Dim OrdDate As String
            cod = ""

            st = sst
            ' The dealer rows go into ds1, and the count Fill returns drives the loop. Zero
            ' matches skips straight to the "No Allotment Present." check.
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            i_Rowcount = adp.Fill(ds1, "cha")
            ' chek becomes 1 once any dealer has at least one advice group and is never reset. The
            ' message below therefore appears only when no matched dealer had any advice.
            chek = 0
            For i = 0 To i_Rowcount - 1


                SchoolCode = ds1.Tables("cha").Rows(i)(0).ToString()
                SchoolName = ds1.Tables("cha").Rows(i)(2).ToString()
                cod1 = ds1.Tables("cha").Rows(i)(1).ToString()
                Typ = ds1.Tables("cha").Rows(i)(6).ToString()
                Region = ds1.Tables("cha").Rows(i)(9).ToString()


                ' OleDb binds ? placeholders by position, not by the @ names, so every
                ' AddWithValue sequence in this method must stay in placeholder order. Column 2 of
                ' each row is the advised total for one forMonth and Commodity pair.
                st = "select  forMonth,Commodity,sum(Qty),min(OrderMemo),min(OrderDate) from MemoAdvItem where Dname=? group by forMonth,Commodity"

                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Dname", SchoolName)
                ds = New DataSet
                r = adp.Fill(ds, "cha")
                ' A dealer with no advice rows is skipped without touching MemoAdvItemTem.
                If r = 0 Then
                Else

                    For k = 0 To r - 1

                        chek = 1
                        forMonth = ds.Tables("cha").Rows(k)(0).ToString()
                        Commodity = ds.Tables("cha").Rows(k)(1).ToString()

                        ' OrderNo holds that advised total, not an order number, and Format rounds
                        ' it to two decimals. For example, 120.456 becomes "120.46".
                        OrderNo = ds.Tables("cha").Rows(k)(2).ToString()
                        If (OrderNo <> "") Then
                            OrderNo = Format(Val(OrderNo), "0.00")
                        End If
                        OrderMemo = ds.Tables("cha").Rows(k)(3).ToString()
                        OrdDate = ds.Tables("cha").Rows(k)(4).ToString()
                        ' Delivered quantity comes from memo items joined to their master row by
                        ' MemoNo. SUM over no matching rows still returns one row holding Null, so
                        ' Rows(0) exists and its text is "" when nothing was delivered.
                        st = "select  sum(Qty) from MemoMaster mm, MemoItem ii where mm.MemoNo=ii.MemoNo and Dname=? and forMonth=?  and Commodity=?"
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@Dname", SchoolName)
                        adp.SelectCommand.Parameters.AddWithValue("@forMonth", forMonth)
                        adp.SelectCommand.Parameters.AddWithValue("@Commodity", Commodity)

                        ds2 = New DataSet
                        chk = adp.Fill(ds2, "cha")

                        If ds2.Tables("cha").Rows(0)(0).ToString() <> "" Then
                            chq = ds2.Tables("cha").Rows(0)(0).ToString()
                            ' Subtracting the two strings converts both to numbers, and the
                            ' difference is rounded to two decimals. For example, an advised
                            ' "120.50" and a delivered "100" give 20.5.
                            Qty = Format(OrderNo - chq, "0.00")
                            ' A zero balance, where everything advised was delivered, writes
                            ' nothing for this month and commodity.
                            If Qty <> 0 Then
                                ' QuoteColumnName turns the commodity into a bracketed column
                                ' name. If no MemoAdvItemTem column matches, the statement fails
                                ' and the outer Catch ends processing of all remaining dealers.
                                cod = "Update MemoAdvItemTem set " & QuoteColumnName(Commodity) & "=? where forMonth=? and SchoolName=?"
                                cmd = New OleDb.OleDbCommand(cod, cn)
                                cmd.Parameters.AddWithValue("@Qty", CStr(Qty))
                                cmd.Parameters.AddWithValue("@forMonth", forMonth)
                                cmd.Parameters.AddWithValue("@SchoolName", SchoolName)
                                ' Qty1 is the affected-row count, not a quantity. A count of 0
                                ' means no MemoAdvItemTem row exists yet for this month and dealer
                                ' name, so one is inserted.
                                Qty1 = cmd.ExecuteNonQuery()
                                If Qty1 = 0 Then
                                    ' The inserted row fills only this commodity's column. Later
                                    ' commodities of the same month find that row and take the
                                    ' update path instead.
                                    st = "insert into MemoAdvItemTem(SchoolCode , SchoolName , GP , Type , forMonth," & QuoteColumnName(Commodity) & ", orderNoDate , Region) values(?,?,?,?,?,?,?,?)"
                                    cmd = New OleDb.OleDbCommand(st, cn)
                                    cmd.Parameters.AddWithValue("@SchoolCode", SchoolCode)
                                    cmd.Parameters.AddWithValue("@SchoolName", SchoolName)
                                    cmd.Parameters.AddWithValue("@GP", cod1)
                                    cmd.Parameters.AddWithValue("@Type", Typ)
                                    cmd.Parameters.AddWithValue("@forMonth", forMonth)
                                    cmd.Parameters.AddWithValue("@Qty", CStr(Qty))
                                    ' orderNoDate joins the group's lowest OrderMemo and lowest
                                    ' OrderDate. For example, memo "M12" gives "M12, Dated:"
                                    ' followed by the date text.
                                    cmd.Parameters.AddWithValue("@orderNoDate", OrderMemo & ", Dated:" & OrdDate)
                                    cmd.Parameters.AddWithValue("@Region", Region)
                                    cmd.ExecuteNonQuery()
                                End If
                            End If
                        Else
                            ' When nothing was delivered, the full advised total in OrderNo is
                            ' written as the balance, using the same update-then-insert steps.
                            cod = "Update MemoAdvItemTem set " & QuoteColumnName(Commodity) & "=? where forMonth=? and SchoolName=?"
                            st = cod
                            cmd = New OleDb.OleDbCommand(cod, cn)
                            cmd.Parameters.AddWithValue("@Qty", OrderNo)
                            cmd.Parameters.AddWithValue("@forMonth", forMonth)
                            cmd.Parameters.AddWithValue("@SchoolName", SchoolName)
                            Qty1 = cmd.ExecuteNonQuery()
                            If Qty1 = 0 Then
                                st = "insert into MemoAdvItemTem(SchoolCode , SchoolName , GP , Type , forMonth," & QuoteColumnName(Commodity) & ", orderNoDate , Region) values(?,?,?,?,?,?,?,?)"
                                cmd = New OleDb.OleDbCommand(st, cn)
                                cmd.Parameters.AddWithValue("@SchoolCode", SchoolCode)
                                cmd.Parameters.AddWithValue("@SchoolName", SchoolName)
                                cmd.Parameters.AddWithValue("@GP", cod1)
                                cmd.Parameters.AddWithValue("@Type", Typ)
                                cmd.Parameters.AddWithValue("@forMonth", forMonth)
                                cmd.Parameters.AddWithValue("@Qty", OrderNo)
                                cmd.Parameters.AddWithValue("@orderNoDate", OrderMemo & ", Dated:" & OrdDate)
                                cmd.Parameters.AddWithValue("@Region", Region)
                                cmd.ExecuteNonQuery()
                            End If
                        End If

                    Next

                End If

            Next
            If chek = 0 Then
                MsgBox("No Allotment Present.")
            End If

        Catch ex As Exception

            ' st holds the last SQL text assigned before the failure. The message therefore shows
            ' the statement in progress or the one just before it.
            MsgBox(st & " ,," & ex.ToString)

        End Try

    End Sub


    ''' <summary>
    ''' Wraps a name in square brackets for use as a column identifier. It throws ArgumentException
    ''' for an empty name or for one containing a bracket, since either would break the bracketed
    ''' form.
    ''' </summary>
    Private Shared Function QuoteColumnName(ByVal name As String) As String
        If String.IsNullOrEmpty(name) OrElse name.Contains("[") OrElse name.Contains("]") Then
            Throw New ArgumentException("Invalid column name: " & name)
        End If
        Return "[" & name & "]"
    End Function

    ''' <summary>
    ''' Converts a summed database value to a Single and treats DBNull, which a SUM over no rows
    ''' returns, as 0.
    ''' </summary>
    Private Shared Function ToQty(ByVal v As Object) As Single
        If IsDBNull(v) Then Return 0
        Return CSng(v)
    End Function

    Private Sub dGod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Needs a dealer code, a dealer name and a month, though only the code and month filter the
    ''' queries. After clearing retuMasterPrint it inserts the memo, delivery, return and balance
    ''' rows in that order. Each insert has its own Try, so a failure shows a message and later rows
    ''' still use whatever values were set; quantities never set stay at 0.
    ''' </summary>
    Private Sub showBal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showBal.Click
        Try
            If (dcod.Text = "" Or dnam.Text = "" Or cMon.Text = "") Then
                MsgBox(" Empty Month or Other Data.")
                Exit Sub
            End If

            If (cn.State = 0) Then cn.Open()
            Dim retuQty, deliQty, retuQty1, deliQty1 As Single
            Dim retuQtyII, deliQtyII, retuQtyII1, deliQtyII1 As Single
            Dim retuPhh, deliPhh, retuAay, deliAay, retuSugar, deliSugar As Single
            Dim BalRice, BalRiceII, BalWheat, BalWheatII, BalPhh, BalAay, BalSugar As Single
            Dim riceQty, wheatQty, phhAttaQty, aayAttaQty, sugarQty As Single
            Dim riceQtyII, wheatQtyII As Single
            Dim strCat, strComdt As String
            Try

                ' This clears the whole print table, not just this dealer, and any error here
                ' stops the report.
                st = "delete from retuMasterPrint"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

            Catch ex As Exception
                MsgBox(ex.ToString)
                Exit Sub
            End Try
            riceQty = 0 : riceQtyII = 0 : wheatQty = 0 : wheatQtyII = 0
            phhAttaQty = 0 : aayAttaQty = 0 : sugarQty = 0
            Try

                ' Fetches advised totals per commodity for this dealer and month. Group names are
                ' matched exactly against seven known commodities, and any other name is ignored.
                st = "select  Commodity,sum(qty) from MemoAdvItem where forMonth=? and DealerCode=? group by Commodity"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
                adp.SelectCommand.Parameters.AddWithValue("@DealerCode", dcod.Text)
                ds1 = New DataSet
                Dim r As Integer = adp.Fill(ds1, "cha")
                If r = 0 Then
                    MsgBox(" No Advice List of this Month.")
                Else
                    For i = 0 To r - 1

                        strCat = ds1.Tables("cha").Rows(i)(0).ToString()
                        strComdt = ds1.Tables("cha").Rows(i)(1).ToString()
                        Select Case strCat
                            Case "RICE"
                                riceQty = CSng(strComdt)
                            Case "RKSY_II_RICE"
                                riceQtyII = CSng(strComdt)
                            Case "WHEAT"
                                wheatQty = CSng(strComdt)
                            Case "RKSY_II_WHEAT"
                                wheatQtyII = CSng(strComdt)
                            Case "PHHATTA"
                                phhAttaQty = CSng(strComdt)
                            Case "AAYATTA"
                                aayAttaQty = CSng(strComdt)
                            Case "SUGAR"
                                sugarQty = CSng(strComdt)
                        End Select
                    Next
                End If
                ' Column mapping: RiceBag holds rice, RiceQty holds RKSY_II rice, WheatBag holds
                ' wheat and WheatQty holds RKSY_II wheat. The quantities are spliced into the SQL
                ' text in the invariant number format, which always uses a decimal point.
                st = "INSERT INTO RetuMasterPrint(RetuDate,DealerCode,ForMonth,RiceBag,RiceQty,WheatBag,WheatQty,PhhAttaQty,AayAttaQty,SugarQty) VALUES('Memo Quantity',?,?," & riceQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & riceQtyII.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & wheatQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & wheatQtyII.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & phhAttaQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & aayAttaQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & sugarQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@DealerCode", dcod.Text)
                cmd.Parameters.AddWithValue("@ForMonth", cMon.Text)

                cmd.ExecuteNonQuery()
            Catch ex As Exception

                MsgBox(ex.ToString)

            End Try

            Try

                st = "select  sum(RiceQty),sum(WheatQty),sum(PhhAttaQty),sum(AayAttaQty),sum(SugarQty),sum(RKSY_II_RICEQty),sum(RKSY_II_WHEATQty) from MemoMaster where forMonth=? and DealerCode=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
                adp.SelectCommand.Parameters.AddWithValue("@DealerCode", dcod.Text)
                ds1 = New DataSet
                Dim r As Integer = adp.Fill(ds1, "cha")
                ' Rows(0) always exists because SUM returns one row even with no memos. Only the
                ' first column is tested; a Null in another column counts as 0.
                If ds1.Tables("cha").Rows(0)(0).ToString() = "" Then
                    MsgBox(" No delivery of this Month.")
                Else
                    ' The memo sums arrive in a different column order than the print row. Index 0
                    ' (rice) and index 5 (RKSY_II rice) fill RiceBag and RiceQty, and index 1
                    ' (wheat) and index 6 (RKSY_II wheat) fill WheatBag and WheatQty.
                    deliQty = ToQty(ds1.Tables("cha").Rows(0)(0))
                    deliQtyII = ToQty(ds1.Tables("cha").Rows(0)(5))
                    deliQty1 = ToQty(ds1.Tables("cha").Rows(0)(1))
                    deliQtyII1 = ToQty(ds1.Tables("cha").Rows(0)(6))
                    deliPhh = ToQty(ds1.Tables("cha").Rows(0)(2))
                    deliAay = ToQty(ds1.Tables("cha").Rows(0)(3))
                    deliSugar = ToQty(ds1.Tables("cha").Rows(0)(4))

                End If
                st = "INSERT INTO RetuMasterPrint(RetuDate,DealerCode,ForMonth,RiceBag,RiceQty,WheatBag,WheatQty,PhhAttaQty,AayAttaQty,SugarQty) VALUES('Delivery Quantity',?,?," & deliQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & deliQtyII.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & deliQty1.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & deliQtyII1.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & deliPhh.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & deliAay.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & deliSugar.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@DealerCode", dcod.Text)
                cmd.Parameters.AddWithValue("@ForMonth", cMon.Text)

                cmd.ExecuteNonQuery()
            Catch ex As Exception

                MsgBox(ex.ToString)

            End Try

            Try
                ' The return table has no RKSY_II columns, so both RKSY_II return quantities are
                ' set to 0. A Null first column shows no message here and leaves every return at
                ' 0.
                st = "select  sum(RiceQty),sum(WheatQty),sum(PhhAttaQty),sum(AayAttaQty),sum(SugarQty) from RetuMaster where forMonth=? and DealerCode=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
                adp.SelectCommand.Parameters.AddWithValue("@DealerCode", dcod.Text)
                ds1 = New DataSet
                Dim r As Integer = adp.Fill(ds1, "cha")

                If ds1.Tables("cha").Rows(0)(0).ToString() = "" Then
                Else
                    retuQty = ToQty(ds1.Tables("cha").Rows(0)(0))
                    retuQtyII = 0
                    retuQty1 = ToQty(ds1.Tables("cha").Rows(0)(1))
                    retuQtyII1 = 0
                    retuPhh = ToQty(ds1.Tables("cha").Rows(0)(2))
                    retuAay = ToQty(ds1.Tables("cha").Rows(0)(3))
                    retuSugar = ToQty(ds1.Tables("cha").Rows(0)(4))

                End If
                st = "INSERT INTO RetuMasterPrint(RetuDate,DealerCode,ForMonth,RiceBag,RiceQty,WheatBag,WheatQty,PhhAttaQty,AayAttaQty,SugarQty) VALUES('Return Quantity',?,?," & retuQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & retuQtyII.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & retuQty1.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & retuQtyII1.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & retuPhh.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & retuAay.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & retuSugar.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@DealerCode", dcod.Text)
                cmd.Parameters.AddWithValue("@ForMonth", cMon.Text)

                cmd.ExecuteNonQuery()
            Catch ex As Exception

                MsgBox(ex.ToString)

            End Try
            Try

                ' Each balance is advised minus delivered minus returned. For example, rice
                ' advised 100, delivered 70 and returned 5 gives 25. A negative result means
                ' delivered plus returned exceeds the advised amount.
                BalRice = riceQty - deliQty - retuQty
                BalRiceII = riceQtyII - deliQtyII - retuQtyII
                BalWheat = wheatQty - deliQty1 - retuQty1
                BalWheatII = wheatQtyII - deliQtyII1 - retuQtyII1
                BalPhh = phhAttaQty - deliPhh - retuPhh
                BalAay = aayAttaQty - deliAay - retuAay
                BalSugar = sugarQty - deliSugar - retuSugar

                st = "INSERT INTO RetuMasterPrint(RetuDate,DealerCode,ForMonth,RiceBag,RiceQty,WheatBag,WheatQty,PhhAttaQty,AayAttaQty,SugarQty) VALUES('Balance Quantity',?,?," & BalRice.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & BalRiceII.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & BalWheat.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & BalWheatII.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & BalPhh.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & BalAay.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & BalSugar.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@DealerCode", dcod.Text)
                cmd.Parameters.AddWithValue("@ForMonth", cMon.Text)

                cmd.ExecuteNonQuery()
            Catch ex As Exception

                MsgBox(ex.ToString)

            End Try
            ' LedgerSumm_Click runs after all four rows are inserted and before the Finally closes
            ' cn.
            LedgerSumm_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)

        Finally

            cn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Looks up the Truck on memo rows whose TotalAmt equals cNo's text read as a number. Val reads
    ''' only a leading numeric part, so non-numeric text searches for 0. Because "order by 1" sorts
    ''' by Truck, the first Truck in that order is shown, and truck.Text is cleared when nothing
    ''' matches.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        Dim ds As DataSet
        st = "select Truck from MemoMaster where TotalAmt=? order by 1"

        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@TotalAmt", Val(cNo.Text))
        ds = New DataSet
        r = adp.Fill(ds, "cha")
        If r <> 0 Then

            truck.Text = ds.Tables("cha").Rows(0)(0).ToString()
        Else

            truck.Text = ""
        End If
    End Sub


    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub
End Class
