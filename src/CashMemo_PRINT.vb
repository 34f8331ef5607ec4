''' <summary>
''' Builds the printed challan from the scratch table MemoPrint: it empties the table, copies into
''' it the header and item rows of challan CH from the live tables or, when Dele is "Dele", from the
''' cancelled tables, then stamps every row with the challan's rice, wheat, sugar and atta quantity
''' totals. The filled table becomes the data source of the cr2_orig report in CRV1. PrintFlag 1 or
''' 2 also puts a second report layout in CRV3. The shared connection cn is opened here and closed
''' in Finally, and any database error is shown in a message box.
''' </summary>
Public Class CashMemo_PRINT
    ''' <summary>"Dele" when the Cancel Challan form prints a cancelled challan.</summary>
    Friend Dele As String = ""

    Private Sub INVOICE_PRINT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        r = 0
        Dim cryRpt As cr2_orig
        Dim nrows As Integer
        Dim cryRpt2 As cr2_orig_2
        Dim cryRpt3 As cr2_orig_2_Orginal
        Try
            cn.Open()
            CRV1.Refresh()
            ' MemoPrint holds a single challan at a time, so earlier rows are removed first or the
            ' report would mix challans.
            st = "delete from MemoPrint"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "insert into MemoPrint select m.*,Commodity,Qty,Rate,Amount,Amount,Amount,Amount,Amount from MemoMaster m ,Memoitem i where m.MemoNo=? AND (m.MemoNo=i.MemoNo)"
            ' The Dele suffix turns MemoMaster and Memoitem into MemoMasterDele and MemoitemDele,
            ' so cancelled challans print through the same path.
            st = "insert into MemoPrint select m.*,Commodity,Qty,Rate,Amount from MemoMaster" & Dele & " m ,Memoitem" & Dele & " i where m.MemoNo=? AND (m.MemoNo=i.MemoNo)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CH)
            cmd.ExecuteNonQuery()


            'Total totalqty rice

            st = "Select sum(Qty) from MemoPrint where Commodity like '%RICE%'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            pds = New DataSet
            nrows = CInt(adp.Fill(pds, "INV"))
            ' SUM over no matching rows gives one row holding DBNull, whose ToString is "", so a
            ' challan with no rice items stores 0 instead of an empty SQL value.
            If pds.Tables("INV").Rows(0).Item(0).ToString <> "" Then
                ' The invariant culture writes the decimal point as "." whatever the machine's
                ' locale, e.g. 12.5 and not 12,5, so the UPDATE text parses; the total goes into
                ' every MemoPrint row.
                st = "update MemoPrint set tQtyRice=" & Convert.ToString(pds.Tables("INV").Rows(0).Item(0), System.Globalization.CultureInfo.InvariantCulture)
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Else
                st = "update MemoPrint set tQtyRice=0"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End If

            'total qty wheat

            st = "Select sum(Qty) from MemoPrint where Commodity like '%WHEAT%'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            pds = New DataSet
            nrows = CInt(adp.Fill(pds, "INV"))
            If pds.Tables("INV").Rows(0).Item(0).ToString <> "" Then
                st = "update MemoPrint set tQtyWheat=" & Convert.ToString(pds.Tables("INV").Rows(0).Item(0), System.Globalization.CultureInfo.InvariantCulture)
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Else
                st = "update MemoPrint set tQtyWheat=0"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End If

            'total Qty sugar

            st = "Select sum(Qty) from MemoPrint where Commodity like '%SUGAR%'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            pds = New DataSet
            nrows = CInt(adp.Fill(pds, "INV"))
            If pds.Tables("INV").Rows(0).Item(0).ToString <> "" Then
                st = "update MemoPrint set tQtySugar=" & Convert.ToString(pds.Tables("INV").Rows(0).Item(0), System.Globalization.CultureInfo.InvariantCulture)
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Else
                st = "update MemoPrint set tQtySugar=0"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End If

            'Total Qty atta

            st = "Select sum(Qty) from MemoPrint where Commodity like '%ATTA%'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            pds = New DataSet
            nrows = CInt(adp.Fill(pds, "INV"))
            If pds.Tables("INV").Rows(0).Item(0).ToString <> "" Then
                st = "update MemoPrint set tQtyAtta=" & Convert.ToString(pds.Tables("INV").Rows(0).Item(0), System.Globalization.CultureInfo.InvariantCulture)
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Else
                st = "update MemoPrint set tQtyAtta=0"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End If

            ' The totals are read back with the item rows, so the report gets them as ordinary
            ' fields on each line.
            st = "select * from MemoPrint"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            pds = New DataSet
            nrows = CInt(adp.Fill(pds, "INV"))
            cryRpt = New cr2_orig
            cryRpt.SetDataSource(pds.Tables("INV"))
            CRV1.ReportSource = cryRpt

            ' Any other PrintFlag value leaves CRV3 as it was, so only the first report is set.
            If PrintFlag = 1 Then
                cryRpt2 = New cr2_orig_2
                cryRpt2.SetDataSource(pds.Tables("INV"))
                CRV3.ReportSource = cryRpt2

            End If
            If PrintFlag = 2 Then
                cryRpt3 = New cr2_orig_2_Orginal
                cryRpt3.SetDataSource(pds.Tables("INV"))
                CRV3.ReportSource = cryRpt3

            End If

        Catch ex As Exception
            MsgBox(" Database error:" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
End Class
