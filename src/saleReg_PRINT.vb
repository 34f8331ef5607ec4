''' <summary>
''' Loads a report into the CRV1 viewer when the form opens, choosing the report by the value of
''' type. Most branches run the query in stPrint, fill a DataSet table named INV through an OleDb
''' adapter and bind that table to a report class set as CRV1's source. Some branches use fixed
''' queries on SaleReg or CommoStockTemp instead. The CashMemoAllPrint branch shows nothing: for
''' each memo number in arr it refills the MemoPrint table and sends one report straight to the
''' printer. type, stPrint and arr are read here but not assigned, so they must be set before the
''' form loads.
''' </summary>
Public Class SaleReg_PRINT

    Private Sub SaleReg_PRINT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Refresh runs before any report is bound, so it only redraws whatever the viewer
            ' already holds; the new report appears once ReportSource is assigned further down.
            CRV1.Refresh()
            ' This is an ElseIf chain, so only the first branch whose string equals type runs. A
            ' type that matches no branch leaves the viewer without a new report source.
            If type = "register" Then
                ' cdate turns MemoDate into a date value, so memos sort by date and then by memo
                ' number within each day.
                st = "select * from SaleReg order by cdate(MemoDate),MemoNo"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                ' Fill returns the number of rows loaded. That count goes into r and is not used
                ' afterwards. The table is always named INV because every report here is bound to
                ' pds.Tables("INV").
                r = adp.Fill(pds, "INV")
                Dim cr1 As New saleRegRepo
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "ChallanDriver" Then
                ' The whole query comes from stPrint, so its filters, joins and column names must
                ' match the fields that BalanceDuePrint expects.
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                ' Dim r here declares a new r local to this branch. The r used by the register
                ' branch is left unchanged.
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr7 As New BalanceDuePrint
                cr7.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr7

            ElseIf type = "SummledgerBalanceALL" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr8 As New BalanceQtyALL
                cr8.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr8

            ElseIf type = "newsale" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr1 As New saleRegNew
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1

            ElseIf type = "CashMemoAllPrint" Then
                Try
                    Cursor = Cursors.WaitCursor
                    ' The connection is opened explicitly because ExecuteNonQuery needs an open
                    ' connection. While it stays open, adp.Fill also leaves it open. The Finally
                    ' block below closes it whether or not the loop fails.
                    cn.Open()
                    ' The loop stops one short of the last element. For arr of length 4, i runs 0,
                    ' 1 and 2, so three memos print and arr(3) is never read.
                    For i = 0 To arr.Length - 2
                        CH = arr(i)
                        Try
                            'insert  into MemoPrint--------------------------------------------------------------
                            st = "delete from MemoPrint"
                            cmd = New OleDb.OleDbCommand(st, cn)
                            cmd.ExecuteNonQuery()
                            ' INSERT INTO ... SELECT with no column list matches columns by
                            ' position. The select list must therefore line up with MemoPrint's
                            ' columns, which is why Amount is repeated under the four tQty names.
                            ' The join gives one MemoPrint row per Memoitem line of memo CH.
                            st = "insert into MemoPrint select m.*,Commodity,Qty,Rate,Amount,Amount as tQtyRice, Amount as tQtyWheat, Amount as tQtySugar, Amount as tQtyAtta from MemoMaster m ,Memoitem i where m.MemoNo=? AND (m.MemoNo=i.MemoNo)"
                            cmd = New OleDb.OleDbCommand(st, cn)
                            ' OleDb parameters are positional, so the "?" name does not matter; CH
                            ' fills the only placeholder, m.MemoNo=?.
                            cmd.Parameters.AddWithValue("?", CH)
                            cmd.ExecuteNonQuery()
                            'cr2_memoAllPrint start--------------------------------------------------------------------------------------
                            st = "select * from MemoPrint order by Commodity"
                            adp = New OleDb.OleDbDataAdapter(st, cn)
                            pds = New DataSet
                            r = adp.Fill(pds, "INV")
                            Dim cr2 As New cr2_memoAllPrint
                            ' The Finally closes and disposes each report object even when
                            ' printing throws, so a failed memo does not leave a report open while
                            ' the loop moves on.
                            Try
                                cr2.SetDataSource(pds.Tables("INV"))
                                ' This prints one uncollated copy straight to the printer, with no
                                ' preview. Start and end pages of 0 mean the whole report.
                                cr2.PrintToPrinter(1, False, 0, 0)
                            Finally
                                cr2.Close()
                                cr2.Dispose()
                            End Try
                        Catch ex As Exception
                            MsgBox(ex.ToString)
                        End Try
                    Next i
                    Cursor = Cursors.Default
                    ' After the loop, i holds the value that ended it, arr.Length - 1, which
                    ' equals the number of elements processed. With arr of length 4 the message
                    ' reads "3 Challans' Print Completed." With length 1 the loop never runs and
                    ' it reads 0.
                    MsgBox(i & " Challans' Print Completed.")
                Catch ex As Exception
                    MsgBox(ex.ToString)
                Finally
                    ' The cursor is reset here as well, so it leaves the wait state even when
                    ' opening the connection or some other step before the loop throws.
                    Cursor = Cursors.Default
                    cn.Close()
                End Try

            ElseIf type = "MDMchallan" Then
                ' Jumps to label e at the end of the Try, so for this type no query runs and no
                ' report is assigned to CRV1.
                GoTo e
            ElseIf type = "MDMbillDist" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr1 As New [MDMbillDistriRebate]
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "MDMbillDeal" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr1 As New MDMbillDealRebate
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "MDMbillCombo" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr1 As New [MDMbillComboRebate]
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "MDMsale" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr1 As New MDMsaleRegister
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "MDMmonth" Then
                ' This branch ignores stPrint and reads every row of CommoStockTemp, so the report
                ' shows whatever that table holds when the form loads.
                st = "select * from CommoStockTemp order by commodity"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New [MDMmonthly]
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "MDMstock" Then
                ' cdate(SDate) sorts the stock rows by date value.
                st = "select * from CommoStockTemp order by cdate(SDate)"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New MDMcr2_CommoReg
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "MDMyear" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                ' Apart from the report class, this branch matches the other stPrint branches; the
                ' data still comes from stPrint through table INV.
                Dim mr As New MDMmonthlyYear
                mr.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = mr
            ElseIf type = "MDMblock" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New MDMmonthlyBlockNew
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "MDMblockDetail" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New MDMmonthlyBlockDetail
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "TranDist" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr1 As New TransferDistributor
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "dAccount" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr1 As New dealerAccount
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "checkReg" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr1 As New checkReg
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "sregister" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr1 As New saleRegSummTotal
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "TotSale" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr1 As New SaleRegRiceTotal
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "oneday" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr1 As New saleRegSummOneDay
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
                ''------------ARRIVAL
            ElseIf type = "block" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New cr2_Blockwise
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
                ''------------CREDIT DISTRIBU
            ElseIf type = "CommDistribu" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New RateAmtTransport
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "Distribu" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New RateAmtDistribu
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "Godown" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New RateAmtDO
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "GodownDetail" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New RateAmtDOdetails
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "ArrivalReport" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New ArrivalReportNew
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
                ''------------SCHEME
            ElseIf type = "scheme" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New cr2_Schemewise
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "schemeAmount" Then
                st = stPrint
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New cr2_SchemewiseAmount
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "period" Then
                ' Rows whose commodity starts with SPHH are left out; % is the wildcard in this
                ' OleDb query. The rest are ordered by commodity.
                st = "select * from CommoStockTemp where commodity not like 'SPHH%' " & _
                " order by commodity"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New cr2_MonthlyNew
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "week" Then
                ' Same filter and order as the period branch, but the rows go to the weekly report
                ' class.
                st = "select * from CommoStockTemp where commodity not like 'SPHH%' order by commodity"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New cr2_Weekly
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "MDMmonth" Then
                st = "select * from CommoStockTemp order by commodity"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New [MDMmonthly]
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "stock" Then
                ' Same query as the MDMstock branch above, but bound to cr2_CommoReg.
                st = "select * from CommoStockTemp order by cdate(SDate)"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New cr2_CommoReg
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "MDMstock" Then
                st = "select * from CommoStockTemp order by cdate(SDate)"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New MDMcr2_CommoReg
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "year" Then
                ' No filter or ORDER BY here, so row order is whatever the database returns, and
                ' any sorting is left to cr2_Yearly.
                st = "select * from CommoStockTemp"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                pds = New DataSet
                Dim r As Integer = adp.Fill(pds, "INV")
                Dim cr1 As New cr2_Yearly
                cr1.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr1
            ElseIf type = "consol" Then
            End If
' Target of the GoTo in the MDMchallan branch. Control falls from here to the end of the Try.
e:
        Catch ex As Exception
            ' Any failure in a non-memo branch lands here: a bad stPrint query, a failed Fill, or
            ' a report that rejects the table. The viewer then keeps no new report. The memo
            ' branch catches its own errors first, so its failures rarely reach this handler.
            MsgBox(" Database error:" & ex.ToString)
        Finally

        End Try


    End Sub
End Class
