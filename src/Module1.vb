Imports System.Data.OleDb
Imports System.Windows.Forms

Module Module1
    '    .mdb file details
    Public st As String = "provider=Microsoft.Jet.OLEDB.4.0;Data Source=MDMDistributor.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    ''' <summary>
    ''' Built once from st when the module loads. Later code reuses st for query text, and that does
    ''' not change this connection's string.
    ''' </summary>
    Public cn As OleDbConnection = New OleDbConnection(st)

    Public adp As OleDbDataAdapter = New OleDbDataAdapter()
    Public ds As DataSet = New DataSet()
    Public stPrint, startDat As String
    Public sblock(5) As String
    ''' <summary>
    ''' Sized 0 to 12 so a month number indexes its name directly; slot 0 stays unused.
    ''' </summary>
    Public smonth(12) As String
    Public CHty As String = "DELIVERY CHALLAN"
    Public PrintFlag, r, i, k, p As Integer
    Public dsDepo As DataSet = New DataSet()
    Public ds1 As DataSet = New DataSet()
    Public dsPri As DataSet = New DataSet()
    Public pds As DataSet = New DataSet()
    Public stock_ds As DataSet = New DataSet()
    Public mm As MainMenu = New MainMenu()
    Public period, uuid, uuname, utype As String
    Public arr As Integer()
    Public cmd As OleDbCommand
    Public CH, PNO, INV, BIL, CHstr, ponum, bty As String
    Public diff As Double = 0
    Public t, b As Double
    Public [type] As String
    ' secFl conFl is used for custmisation
    Public secFl As Integer = 0
    Public conFl As Integer = 0
    Public BUSI_YEAR As String = "1718"
    Public noOfField As Integer
    Public NONnoOfField As Integer
    Public sitem As String()

    ''' <summary>
    ''' Loads Commo names into sitem from index 1. For 4 rows, sitem(1) to sitem(4) hold names and
    ''' sitem(0) stays empty. An empty table leaves only slot 0.
    ''' </summary>
    Sub noCommo()
        st = "select * from Commo order by commodity"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet()
        r = adp.Fill(ds1, "cha")
        ' Two fields per commodity, so 4 rows give 8 and an empty table gives 0.
        noOfField = 2 * r
        ReDim sitem(r)
        For i = 0 To r - 1
            sitem(i + 1) = ds1.Tables("cha").Rows(i)(0).ToString
        Next i
    End Sub

    ''' <summary>
    ''' Shares sitem, ds1, r and i with noCommo, so whichever ran last decides their contents. Any
    ''' exception is caught and dropped, leaving NONnoOfField unchanged if Fill fails.
    ''' </summary>
    Sub NONnoCommo()
        Dim ee As Exception
        Try
            st = "select * from NonCommo order by commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet()
            r = adp.Fill(ds1, "cha")
            NONnoOfField = 2 * r
            ReDim sitem(r)
            For i = 0 To r - 1
                sitem(i + 1) = ds1.Tables("cha").Rows(i)(0).ToString
            Next i
        Catch ee
        End Try
    End Sub

    Sub initItem()
        sblock(1) = "Saltora"
        sblock(2) = "Mejia"
        sblock(3) = "Municipality"
        sblock(4) = "Onda"
        sblock(5) = "Borjora"
        smonth(1) = "Jan."
        smonth(2) = "Feb."
        smonth(3) = "Mar."
        smonth(4) = "Apr."
        smonth(5) = "May."
        smonth(6) = "Jun."
        smonth(7) = "Jul."
        smonth(8) = "Aug."
        smonth(9) = "Sep."
        smonth(10) = "Oct."
        smonth(11) = "Nov."
        smonth(12) = "Dec."
    End Sub

    ''' <summary>
    ''' The quantity of the commodity already issued to the school for the month, 0 when none. The
    ''' week is not stored with a challan, so it plays no part. Fill leaves cn as it found it.
    ''' </summary>
    Function qtyAlready(ByVal comm As String, ByVal forMonth As String, ByVal forWeek As String, ByVal dealerCode As String) As Double
        Dim ada As New OleDbDataAdapter("select sum(Qty) from MemoMaster m, MemoItem i where m.MemoNo=i.MemoNo and forMonth=? and DealerCode=? and Commodity=?", cn)
        ada.SelectCommand.Parameters.AddWithValue("?", forMonth)
        ada.SelectCommand.Parameters.AddWithValue("?", dealerCode)
        ada.SelectCommand.Parameters.AddWithValue("?", comm)
        Dim dq As New DataSet
        ada.Fill(dq, "cha")
        Return Val(dq.Tables("cha").Rows(0)(0).ToString)
    End Function

    ''' <summary>
    ''' Warns when the school already has a challan for the month, as createALLMemo checks.
    ''' </summary>
    Sub MemoExist(ByVal forMonth As String, ByVal dname As String)
        Dim ada As New OleDbDataAdapter("select * from MemoMaster where forMonth=? and Dname=?", cn)
        ada.SelectCommand.Parameters.AddWithValue("?", forMonth)
        ada.SelectCommand.Parameters.AddWithValue("?", dname)
        If ada.Fill(New DataSet, "cha") > 0 Then MsgBox(" Already Exist Challan. for the School " & dname & " of the Month.")
    End Sub

    ''' <summary>
    ''' Makes the grid's last row, where the forms write their TOTAL row, a row of its own: Mono's
    ''' grid keeps no values in the line for new rows, as .NET does. The caller lets new rows be
    ''' added again once the totals are written.
    ''' </summary>
    Sub totalRow(ByVal grid As DataGridView)
        grid.AllowUserToAddRows = False
        CType(grid.DataSource, DataSet).Tables(grid.DataMember).Rows.Add()
    End Sub

    ''' <summary>
    ''' Sum of Selection: shows the selected cells of the grid and their total in Sum_Display.
    ''' </summary>
    Sub sumCells(ByVal dg1 As DataGridView)
        ' Counts every selected cell, blank ones included, so the "Total:(n)" label can exceed the
        ' number of listed items.
        Dim totCnt As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If totCnt > 0 Then
            MessageBox.Show("No of cells selected=" & totCnt)
            If dg1.AreAllCellsSelected(True) = True Then
                MessageBox.Show("All cells are selected." & totCnt, "Selected Cells")

            Else
                Try
                    Dim i As Integer
                    Dim sb As New System.Text.StringBuilder
                    Dim t1 As Double = 0.0
                    For i = 0 To totCnt - 1
                        ' Blank cells are skipped. Any other cell that CDbl cannot parse throws,
                        ' and the whole summary is replaced by "Invalid Data."
                        If dg1.SelectedCells(i).Value.ToString = "" Then
                        Else
                            sb.Append("Item " & i + 1 & " : " & dg1.SelectedCells(i).Value.ToString())
                            t1 = t1 + CDbl(dg1.SelectedCells(i).Value.ToString())
                            sb.Append(Environment.NewLine)
                        End If
                    Next
                    ' Rounds the running total to five decimals before it is shown. For example,
                    ' 1.234567 becomes 1.23457.
                    t1 = Format(t1, "0.00000")
                    sb.Append("Total:(" & totCnt & ") = " & t1)
                    Dim sumG As New Sum_Display
                    sumG.t1.Text = sb.ToString()
                    sumG.Text = "Selected Cells Values."
                    sumG.Show()
                    sumG.Show()
                Catch
                    MsgBox("Invalid Data.")

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds (sign 1) or takes back (sign -1) a challan's item quantities in the registers' Sale on
    ''' its date, inserting a missing day's row, and gives the challan the other status. Only a
    ''' challan in status fromStatus is touched; returns whether it was. Needs cn open.
    ''' </summary>
    Function postStock(ByVal memono As Double, ByVal fromStatus As String, ByVal sign As Integer) As Boolean
        st = "select  * from MemoMaster where MemoNo=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", memono)
        Dim dsm As New DataSet
        If adp.Fill(dsm, "cha") = 0 Then MsgBox(" Invalid Challan No.") : Return False
        If Not dsm.Tables("cha").Rows(0).Item(10).ToString = fromStatus Then
            MsgBox(" The Challan is already " & IIf(sign > 0, "updated for", "reverted from") & " Stock Register.")
            Return False
        End If
        Dim dad As String = dsm.Tables("cha").Rows(0).Item(1).ToString
        st = "select  * from MemoItem where MemoNo=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", memono)
        dsm = New DataSet
        Dim n As Integer = adp.Fill(dsm, "cha")
        For j As Integer = 0 To n - 1
            Dim ware As String = dsm.Tables("cha").Rows(j).Item(1).ToString
            Dim ida As Double = sign * Val(dsm.Tables("cha").Rows(j).Item(2).ToString)
            st = "select  * from " & ware & " where SDate=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@SDate", dad)
            Dim ds5 As New Data.DataSet
            If adp.Fill(ds5, "cha") = 0 Then
                st = "insert into " & ware & " values(?,0,0," & ida & ",0,0,0,'',0,'')"
            Else
                st = "update " & ware & " set Sale=" & Val(ds5.Tables("cha").Rows(0).Item(3).ToString) + ida & " where SDate=?"
            End If
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@SDate", dad)
            cmd.ExecuteNonQuery()
        Next
        st = "update MemoMaster set MemoStatus=? where MemoNo=?"
        cmd = New OleDbCommand(st, cn)
        cmd.Parameters.AddWithValue("?", IIf(sign > 0, "lock", "unlock"))
        cmd.Parameters.AddWithValue("?", memono)
        cmd.ExecuteNonQuery()
        Return True
    End Function

    ''' <summary>
    ''' Lists the challans the query finds into a form's cNo with their count, as unUpdatedcm does.
    ''' </summary>
    Sub memoList(ByVal cNo As ComboBox, ByVal sql As String, ByVal value As String)
        Try
            adp = New OleDbDataAdapter(sql, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", value)
            Dim ds As New DataSet
            Dim r As Integer = adp.Fill(ds, "cha")
            If r = 0 Then MsgBox(" No Challan Present.") : Exit Sub
            cNo.Items.Clear()
            cNo.Text = ds.Tables("cha").Rows(0).Item(0).ToString.Substring(4)
            For k As Integer = 0 To r - 1
                cNo.Items.Add(ds.Tables("cha").Rows(k).Item(0).ToString.Substring(4))
            Next
            MsgBox("Challan  Loaded. Now Select Challan . Total No. of Challan =" & r)
        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        End Try
    End Sub

    Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' Runs a full collection after every single release.
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Fills a list with the first column of the query's rows, after the items given first.
    ''' </summary>
    Sub fillList(ByVal box As ComboBox, ByVal sql As String, ByVal ParamArray firstItems() As String)
        Dim ada As New OleDbDataAdapter(sql, cn)
        Dim dl As New DataSet
        Dim n As Integer = ada.Fill(dl, "cha")
        box.Items.Clear()
        box.Items.AddRange(firstItems)
        For k As Integer = 0 To n - 1
            box.Items.Add(dl.Tables("cha").Rows(k).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' The school (dealer row) whose column holds the value, or Nothing.
    ''' </summary>
    Function dealerRow(ByVal column As String, ByVal value As String) As DataRow
        Dim ada As New OleDbDataAdapter("select * from dealer where " & column & "=?", cn)
        ada.SelectCommand.Parameters.AddWithValue("?", value.Trim)
        Dim dl As New DataSet
        If ada.Fill(dl, "com") = 0 Then Return Nothing
        Return dl.Tables("com").Rows(0)
    End Function

    ''' <summary>
    ''' Deletes a challan's item and master rows, from the Dele tables when dele is "Dele". Needs cn open.
    ''' </summary>
    Sub deleteMemo(ByVal memono As Double, ByVal dele As String)
        For Each tabl As String In {"MemoItem", "MemoMaster"}
            cmd = New OleDbCommand("delete from " & tabl & dele & " where MemoNo=?", cn)
            cmd.Parameters.AddWithValue("?", memono)
            cmd.ExecuteNonQuery()
        Next
    End Sub
End Module
