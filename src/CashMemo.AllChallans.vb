' Builds, deletes and prints challans in bulk for one month and block, working straight against
' the database tables through OleDb. Creation reads the advice list, groups it by dealer name and
' writes one MemoMaster row with its MemoItem rows per dealer. It also adds each item's quantity
' to that commodity's sales register for the challan date. Deletion runs each locked challan in
' its own transaction, subtracts its quantities from the same registers, then removes the rows.
' Deletion and printing both fill cNo with memo numbers minus their first four characters and
' rebuild full numbers as busi.Text * 10000 plus that suffix.
Imports System.Data.OleDb

Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for confirmation, validates the selection, then creates a challan for every distinct
    ''' dealer name in the advice list. Form totals accumulate across dealers, and cnew_Click runs
    ''' at the end.
    ''' </summary>
    Private Sub createALLMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles createALLMemo.Click
        If MessageBox.Show(" Confirm to create Challan  of ALL Dealers?   ", "Create", _
               MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
               MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            ' Blanks the twelve rows of quantity and amount fields, reached by name through the
            ' nested panels, so the single-memo grid shows nothing stale.
            For p = 1 To 12
                TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty1" & p).Text = ""
                TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty2" & p).Text = ""
                TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty3" & p).Text = ""
                TableLayoutPanel1.Controls("amt" & p).Text = ""
            Next p
            ' Week is required even though the advice query filters only on month and block.
            If cWee.Text = "" Or cMon.Text = "" Then MsgBox("  Month or Week Not Given.") : Exit Sub
            If dblo.Text = "" Then MsgBox("  Block Not Given.") : Exit Sub
            st = "select  forMonth,forWeek,MemoAdvItem.Block,MemoAdvItem.DealerCode,Dname,Commodity,Qty,NoOfWeek,FromDate from MemoAdvItem,Dealer where MemoAdvItem.DealerCode=Dealer.DealerCode and forWeek='" & cWee.Text & "' and forMonth='" & cMon.Text & "' and MemoAdvItem.Block='" & dblo.Text & "' order by val(MemoAdvItem.DealerCode)"
            ' The positional ? markers take the parameters in the order they are added, not by the
            ' @ names.
            st = "select  forMonth, Block, DealerCode, Dname, Commodity, Qty, OrderMemo, OrderDate from MemoAdvItem where forMonth=? and Block=? order by val(DealerCode)"
            Dim ds As New Data.DataSet
            Dim rn As Integer
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("@Block", dblo.Text)
            ' The grid is bound before Fill, so it shows the advice rows once the "com" table is
            ' filled.
            dg1.DataSource = ds
            rn = adp.Fill(ds, "com")
            If rn = 0 Then
                dcod.Text = ""
                MsgBox("  Advise List Not Present.")
                Exit Sub
            End If
            ' The first advice row's OrderMemo and OrderDate become the SCF text stored on every
            ' challan in this run.
            cSCF.Text = ds.Tables("com").Rows(0).Item(6).ToString & ", Dated :" & ds.Tables("com").Rows(0).Item(7).ToString
            dcod.Items.Clear()
            dnam.Items.Clear()
            Dim dv As String = ""
            ' Collects distinct dealer codes and names, and lists each new name once in the
            ' summary shown before any challan is written.
            For i = 0 To rn - 1
                If Not dcod.Items.Contains(ds.Tables("com").Rows(i).Item(2).ToString) Then
                    dcod.Items.Add(ds.Tables("com").Rows(i).Item(2).ToString)
                End If
                If Not dnam.Items.Contains(ds.Tables("com").Rows(i).Item(3).ToString) Then
                    dnam.Items.Add(ds.Tables("com").Rows(i).Item(3).ToString)
                    dv = dv & ds.Tables("com").Rows(i).Item(3).ToString & Environment.NewLine
                End If
            Next i
            ' The dealer count comes from distinct codes, while the loop below walks distinct
            ' names, so the two can differ.
            dv = dv & Environment.NewLine & "No. of Dealers=" & dcod.Items.Count


            dcod.Text = ""
            dnam.Text = ""
            MsgBox(dv)
            ' These totals span all dealers and feed the summary fields after the loop; tbasi
            ' below is the per-dealer total.
            Dim tbasic As Double = 0
            Dim tTot As Double = 0
            Dim tota As Double = 0
            Dim totr As Double = 0
            Dim tots As Double = 0
            Dim totw As Double = 0
            Dim chanSTOk As Integer = 0
            ' Opened once for the whole run and closed in the Finally block, whatever the outcome.
            If cn.State = ConnectionState.Closed Then cn.Open()
            Cursor = Cursors.WaitCursor
            Dim wh As String
            Dim Channo As Long
            Dim dealer As String
            Dim dealercod As String
            Dim Dadd As String
            Dim Dphon As String
            Dim DlFris As String
            Dim nx As Integer
            ' Each pass handles one dealer name and ends by inserting its MemoMaster row.
            For i = 0 To dnam.Items.Count - 1
                dealer = dnam.Items(i).ToString
                Channo = 0
                ' The next number comes from the current maximum. It only advances because each
                ' dealer's master row is inserted before the next pass reads it.
                st = "select max(MemoNo) from MemoMaster"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds = New Data.DataSet
                adp.Fill(ds, "cha")
                ' With an empty MemoMaster the first number is busi.Text * 10000 + 1, so busi 1001
                ' gives 10010001 and the next dealer gets 10010002.
                If ds.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    Channo = busi.Text * 10000 + 1
                Else
                    nx = ds.Tables("cha").Rows(0).Item(0) + 1
                    Channo = nx
                End If
                ds = New DataSet
                st = "select * from dealer where DealerCode='" & dealer & "'"
                ' The dealer is looked up by name; the first matching row supplies code (column
                ' 0), phone, address, warehouse (column 3) and column 9, used for the master row.
                st = "select * from dealer where Dname=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Dname", dealer)
                adp.Fill(ds, "com")
                dealercod = ds.Tables("com").Rows(0).Item(0).ToString
                Dphon = ds.Tables("com").Rows(0).Item(1).ToString
                Dadd = ds.Tables("com").Rows(0).Item(2).ToString
                wh = ds.Tables("com").Rows(0).Item(3).ToString
                DlFris = ds.Tables("com").Rows(0).Item(9).ToString

                st = "select  * from MemoMaster where forMonth='" & cMon.Text & "' and  DealerCode='" & dealer & "'"
                ' An existing challan for this month and dealer name, in any block, skips the
                ' dealer without using up a memo number.
                st = "select  * from MemoMaster where forMonth=? and  Dname=?"

                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
                adp.SelectCommand.Parameters.AddWithValue("@Dname", dealer)
                Dim ds0 As New Data.DataSet
                rn = adp.Fill(ds0, "cha")
                ' A nonzero row count converts to True.
                If rn Then
                    MsgBox(" Already Exist Challan. for the Dealer " & Dadd & " of the Month and Week.  Update the Memo.")
                    Continue For
                End If
                st = "select  Commodity,Qty from MemoAdvItem where DealerCode='" & dealer & "' and  forMonth='" & cMon.Text & "' and Block='" & dblo.Text & "' order by Commodity"
                ' Loads this dealer's commodities and quantities for the same month and block,
                ' sorted by commodity.
                st = "select  Commodity,Qty from MemoAdvItem where Dname=? and  forMonth=? and Block=? order by Commodity"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Dname", dealer)
                adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
                adp.SelectCommand.Parameters.AddWithValue("@Block", dblo.Text)
                Dim dsItem As New Data.DataSet
                Dim rc As Integer
                rc = adp.Fill(dsItem, "cha")
                Dim tbasi As Double = 0
                ' A failing item is reported and skipped, and the memo is still written with tbasi
                ' counting only the items that succeeded.
                For p = 0 To rc - 1
                    Try
                        Dim com As String = dsItem.Tables("cha").Rows(p).Item(0).ToString
                        ' Quantity and, below, rate pass through ToString and convert back to
                        ' Double implicitly; a non-numeric value throws into the item's Catch.
                        Dim qty As Double = dsItem.Tables("cha").Rows(p).Item(1).ToString

                        ds = New Data.DataSet
                        st = "select * from Commo where Commodity=?"
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@Commodity", com)
                        adp.Fill(ds, "com")
                        ' Rate is column 1 of the first Commo row for the commodity; an unknown
                        ' commodity has no row and throws.
                        Dim rate As Double = ds.Tables("com").Rows(0).Item(1).ToString
                        ' Amount is rate times quantity formatted to two decimals, e.g. rate 12.5
                        ' and quantity 3 give 37.50.
                        Dim amt As Double = Format(rate * qty, "0.00")

                        ' Numbers are written straight into the SQL text and only the commodity
                        ' name is a parameter, so the column order must match MemoItem.
                        st = "INSERT INTO MemoItem VALUES(" & Channo & ",?," & Format(qty, "0.00000") & "," & rate & "," & Format(amt, "0.00") & ")"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("@Commodity", com)
                        cmd.ExecuteNonQuery()
                        Dim dad As String = cdat.Text
                        Dim ware As String = com
                        Dim ida As Double = qty
                        ' The commodity name is also the name of its sales register table. A
                        ' commodity with no such table throws, and the Catch below reports and
                        ' skips that item.
                        st = "select  * from " & ware & " where SDate=?"
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@SDate", dad)
                        Dim ds5 As New Data.DataSet
                        Dim rs As Integer
                        rs = adp.Fill(ds5, "cha")
                        ' No register row for the challan date yet, so one is inserted with the
                        ' date first and the quantity as the fourth value, the column read back as
                        ' Item(3).
                        If rs = 0 Then
                            st = "insert into " & ware & " values(?,0,0," & ida & ",0,0,0,'',0,'')"
                        Else
                            ' An existing row's fourth column is increased, e.g. a stored 40 plus
                            ' a new 5 is written back as Sale=45.
                            Dim tota1 As Double = ds5.Tables("cha").Rows(0).Item(3).ToString
                            ida = tota1 + ida
                            st = "update " & ware & " set Sale=" & ida & " where SDate=?"
                        End If
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("@SDate", dad)
                        cmd.ExecuteNonQuery()

                        ' Totals advance only after both inserts for the item succeed, so a failed
                        ' item adds nothing.
                        tbasic = tbasic + qty
                        tTot = tTot + amt
                        tbasi = tbasi + qty
                        ' Commodity names are matched by substring and case-sensitively, so a name
                        ' containing two of these words counts in both totals.
                        If com.Contains("ATTA") Then
                            tota = tota + qty
                        End If
                        If com.Contains("RICE") Then
                            totr = totr + qty
                        End If
                        If com.Contains("SUGAR") Then
                            tots = tots + qty
                        End If
                        If com.Contains("WHEAT") Then
                            totw = totw + qty
                        End If
                    Catch ex As Exception
                        MsgBox(" Challan " & Channo & " item " & (p + 1) & " failed: " & ex.ToString)
                    End Try
                Next p
                ' The master row is written with status 'lock' even when every item failed,
                ' carrying tbasi as its total quantity.
                st = "INSERT INTO MemoMaster VALUES(" & Channo & ",?,?,?,?,?,?,?," & tbasi & ",?,'lock',?,?,?)"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@MemoDate", cdat.Text)
                cmd.Parameters.AddWithValue("@forMonth", cMon.Text)
                cmd.Parameters.AddWithValue("@DlFris", DlFris)
                cmd.Parameters.AddWithValue("@DealerCode", dealercod)
                cmd.Parameters.AddWithValue("@Block", dblo.Text)
                cmd.Parameters.AddWithValue("@SCF", cSCF.Text)
                cmd.Parameters.AddWithValue("@TruckNo", ctno.Text.Trim)
                cmd.Parameters.AddWithValue("@Inward", cinw1.Text)
                cmd.Parameters.AddWithValue("@Remark", rema.Text)
                cmd.Parameters.AddWithValue("@Dadd", Dadd)
                cmd.Parameters.AddWithValue("@wh", wh)
                cmd.ExecuteNonQuery()
                ' Reset for clarity; tbasi is also re-declared as 0 at the top of each dealer
                ' pass.
                tbasi = 0
            Next i
            ' Shows run-wide totals per commodity group and the grand amount; items matching none
            ' of the four words count only in TOT.
            toA.Text = Format(tota, "0.00")
            toR.Text = Format(totr, "0.00")
            toS.Text = Format(tots, "0.00")
            toW.Text = Format(totw, "0.00")
            totqty11.Text = Format(tota + totr + tots + totw, "0.00")
            TOT.Text = Format(tTot, "0.00")

            Cursor = Cursors.Default
            MsgBox("Successfully " & dnam.Items.Count & " Challan Attemted.")
            ' Calls the form's new-memo handler once the run completes; an earlier exception skips
            ' this call.
            cnew_Click(sender, e)
        Catch ex As Exception
            MsgBox("Check Selection." & Environment.NewLine & ex.ToString)
        Finally
            Cursor = Cursors.Default
            ' Runs after every path through the Try, including the early Exit Sub checks.
            cn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Lists every challan for the month and block, asks twice, then for each one reverses its
    ''' register quantities and deletes its rows inside a transaction.
    ''' </summary>
    Private Sub deleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteAll.Click
        Try
            If cWee.Text = "" Or cMon.Text = "" Then MsgBox("   Month or Week Not Given.") : Exit Sub
            If dblo.Text = "" Then MsgBox("  Block Not Given.") : Exit Sub
            st = "select  * from MemoMaster where forMonth=? and  Block=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("@Block", dblo.Text)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then MsgBox(" Invalid Month and Week ") : Exit Sub
            cNo.Items.Clear()
            ' Only the memo-number suffix after the first four characters is kept, e.g. 10010001
            ' lists as 0001.
            cNo.Text = ds.Tables("cha").Rows(0).Item(0).ToString.Substring(4)
            For i = 0 To r - 1
                cNo.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString.Substring(4))
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        ' This block runs only when the selection above succeeded.
        Try
            If MessageBox.Show(" Confirm Delete ALL Challan s of the AdviceList? Master and Item data will be deleted permanently.", "Delete", _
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
            Cursor = Cursors.WaitCursor

            Dim memono As Long
            Dim memo As String
            Dim memor As Double
            Dim Trtn As Double
            Dim ITrtn As Double
            Dim tr As OleDb.OleDbTransaction
            Dim reverted As Boolean
            Dim deleted As Integer = 0

            ' Each challan is independent: one that fails to revert is rolled back and skipped
            ' while the rest continue.
            For k = 0 To cNo.Items.Count - 1
                memono = cNo.Items(k).ToString
                ' Every query and command for this challan must be given this transaction, or
                ' OleDb rejects it while the transaction is pending.
                tr = cn.BeginTransaction()
                reverted = True
                ' Rebuilds the full number from the suffix, e.g. busi 1001 and 0001 give 10010001.
                st = "select  * from MemoMaster where MemoStatus='lock' and MemoNo=" & busi.Text * 10000 + memono
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Transaction = tr
                dsDepo = New DataSet
                r = adp.Fill(dsDepo, "cha")
                ' A challan without 'lock' status is only reported; reverted stays True, so its
                ' master and item rows are still deleted without touching the registers.
                If r = 0 Then
                    MsgBox(" The Challan  " & memono & " is not updated for Stock Register. So this is not required.")
                Else
                    ' Column 1 of the master row is the challan date written at creation, used to
                    ' find each register row.
                    memo = dsDepo.Tables("cha").Rows(0).Item(1).ToString
                    st = "select  * from MemoItem where MemoNo=" & busi.Text * 10000 + memono
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Transaction = tr
                    dsDepo = New DataSet
                    r = adp.Fill(dsDepo, "cha")
                    memor = 0
                    For i = 0 To r - 1
                        Try
                            Dim Lacna As String = dsDepo.Tables("cha").Rows(i).Item(1).ToString
                            ' Item column 1 is the commodity, which is also its register table
                            ' name; column 2 is the quantity to take back.
                            Dim Laitm As Double = dsDepo.Tables("cha").Rows(i).Item(2).ToString
                            st = "select  * from " & Lacna & " where SDate=?"
                            adp = New OleDb.OleDbDataAdapter(st, cn)
                            adp.SelectCommand.Transaction = tr
                            adp.SelectCommand.Parameters.AddWithValue("@SDate", memo)
                            Dim ds As New Data.DataSet
                            r = adp.Fill(ds, "cha")

                            ' Continue For here moves to the next item; the False flag makes the
                            ' whole challan roll back later.
                            If r = 0 Then
                                MsgBox("Wrong Commodity=" & Lacna)
                                reverted = False
                                Continue For
                            End If
                            ' The register's fourth column is reduced by the item quantity, e.g.
                            ' 45 minus 5 is written back as 40.
                            Trtn = Val(ds.Tables("cha").Rows(0).Item(3).ToString)
                            ITrtn = Trtn - Laitm
                            st = "update " & Lacna & " set Sale=" & ITrtn & " where SDate=?"
                            cmd = New OleDb.OleDbCommand(st, cn, tr)
                            cmd.Parameters.AddWithValue("@SDate", memo)
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.ToString)
                            reverted = False
                        End Try
                    Next i
                End If
                ' A locked challan whose reversal failed for any item keeps its rows, and the items
                ' already taken back are rolled back with it.
                If Not reverted Then tr.Rollback() : Continue For
                ' Both deletes share the transaction, so the master and its items vanish together
                ' on Commit.
                st = "delete from MemoMaster where MemoNo=" & busi.Text * 10000 + memono
                cmd = New OleDb.OleDbCommand(st, cn, tr)
                cmd.ExecuteNonQuery()
                st = "delete from MemoItem where MemoNo=" & busi.Text * 10000 + memono
                cmd = New OleDb.OleDbCommand(st, cn, tr)
                cmd.ExecuteNonQuery()
                tr.Commit()
                deleted = deleted + 1
            Next k
            Cursor = Cursors.Default
            ' The count covers only committed challans, not those rolled back.
            MsgBox(" Successfully Delete ALL Memos. No=" & deleted)
            cnew_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cursor = Cursors.Default
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Collects every challan of the month and block in memo-number order and opens the print form.
    ''' </summary>
    Private Sub printAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printAll.Click
        ' Set before any check, so it stays set even if the user cancels or the selection fails.
        [type] = "CashMemoAllPrint"
        If MessageBox.Show(" Confirm to Print Challan  of ALL Dealers?   ", "Print", _
               MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
               MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            If cMon.Text = "" Then MsgBox("   Month  Not Given.") : Exit Sub
            If dblo.Text = "" Then MsgBox("  GP Not Given.") : Exit Sub
            st = "select  * from MemoMaster where forMonth=? and Block=? order by MemoNo"
            Dim ds As DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
            adp.SelectCommand.Parameters.AddWithValue("@Block", dblo.Text)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then MsgBox(" Invalid Month and GP for the School.") : dcod.Text = "" : Exit Sub
            cNo.Items.Clear()
            ' Same four-character stripping as in deletion; the full number is rebuilt below.
            cNo.Text = ds.Tables("cha").Rows(0).Item(0).ToString.Substring(4)
            For i = 0 To r - 1
                cNo.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString.Substring(4))
            Next
            MsgBox("Challan  Selected Month and GP, No=" & r)
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
            Exit Sub
        End Try

        ' The array grows to one more than the challan count, so its last slot stays empty.
        ReDim arr(1)

        ' This loop runs only after a successful selection, and then the print form opens.
        For i = 0 To cNo.Items.Count - 1
            ReDim Preserve arr(i + 1)

            ' With one numeric operand, + adds rather than joins, e.g. busi 1001 and suffix 0001
            ' give "10010001".
            Dim dob As String = busi.Text * 10000 + cNo.Items(i).ToString
            arr(i) = dob
        Next i
        Dim indx As New SaleReg_PRINT
        ' Shown without waiting; this handler returns as soon as the form opens.
        indx.Show()
    End Sub

End Class
