' A Windows form for maintaining dealer (school) records in the Dealer table and their dated wish
' entries in the Dealerwish table, all through the shared OleDb connection cn, with an export of
' grid dg1 to an Excel file. Load fills the code, name, block, type and region combo boxes from
' Dealer. Picking a name in dnam copies that dealer's columns into the edit fields and then lists
' its wishes in dg2 through cdisp_Click. Save, modify and delete write to Dealer and then re-list
' every dealer through Button2_Click and disp. The handlers share and overwrite the variables st,
' adp, cmd, ds1 and r, so none of them can rely on a value left by another.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Public Class MDMDealerMR
    ''' <summary>
    ''' Lowers the COM reference count of an Excel object so the Excel process can exit; any error
    ''' is swallowed, and GC.Collect runs in every case.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the grid's headers to row 1 and its data from row 2 into a new workbook, saves it,
    ''' closes Excel, then opens the saved file in a separate Excel process.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim i As Integer
        Dim j As Integer
        Dim misValue As Object = System.Reflection.Missing.Value
        Dim xlApp As New Excel.Application
        Dim xlWorkBook As Excel.Workbook = xlApp.Workbooks.Add(misValue)
        Dim xlWorkSheet1 As Excel.Worksheet = xlWorkBook.Sheets("sheet1")
        ' The relative name is resolved against the process's current directory, so the file lands
        ' wherever that directory points at the time of the click.
        Dim fileName As String = System.IO.Path.GetFullPath("report.xls")
        Try
        For i = 0 To dg1.ColumnCount - 1
            xlWorkSheet1.Cells(1, i + 1) = dg1.Columns(i).HeaderText
        Next i
        'change the format of the column A to text
        For i = 0 To dg1.RowCount - 1
            ' Text format keeps column A values as typed instead of letting Excel turn them into
            ' numbers. With RowCount 5 this formats rows 1 to 5, which covers the header and the
            ' four data rows written below.
            xlWorkSheet1.Cells(i + 1, 1).NumberFormat = "@"
        Next i

        ' The last grid row is skipped, the same row dg1_CellClick rejects. Grid row i goes to
        ' sheet row i+2 because row 1 holds the headers.
        For i = 0 To dg1.RowCount - 2
            For j = 0 To dg1.ColumnCount - 1
                xlWorkSheet1.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString()
            Next
        Next
        ' Every optional SaveAs argument is passed as Missing, so Excel applies its defaults for
        ' format and options.
        xlWorkSheet1.SaveAs(fileName, misValue, misValue, misValue, misValue, misValue, misValue, misValue, misValue, misValue)
        Finally
        ' Close(False) discards unsaved changes, since the file is already saved. Because this is
        ' in Finally, Excel is quit and released even when filling or saving throws.
        xlWorkBook.Close(False, misValue, misValue)
        xlApp.Quit()
        'release the Excel objects after completing the work
        releaseObject(xlApp)
        releaseObject(xlWorkBook)
        releaseObject(xlWorkSheet1)
        End Try
        ' This runs only when the Try block finished without an exception. The path is wrapped in
        ' quotes so that a folder name with spaces reaches Excel as one argument.
        MsgBox("You can find the file " & fileName)
        'to fire the exel
        System.Diagnostics.Process.Start("excel.Exe", """" & fileName & """")
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets the form for a new entry. rd2 checked means a later save stores an empty Remark, and
    ''' binding an empty DataSet clears both grids.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        rd1.Checked = False
        rd2.Checked = True
        dcod.Text = ""
        dnam.Text = ""
        dadd.Text = ""
        dblo.Text = ""
        dpho.Text = ""
        dnamBng.Text = ""
        sTy.Text = ""
        dist.Text = 0
        trRate.Text = 0
        reg.Text = ""
        dnamBng.Text = ""
        Dim ds As New DataSet
        dg1.DataSource = ds
        dg2.DataSource = ds
        wRea.Text = ""
        wRem.Text = ""
    End Sub
    ''' <summary>
    ''' A query with no placeholders goes to the ParamArray overload with an empty value list.
    ''' </summary>
    Sub disp(ByVal ss As String)
        disp(ss, New Object() {})
    End Sub
    ''' <summary>
    ''' Runs ss with each value in vals bound in order to its ? placeholder, since OleDb parameters
    ''' match by position and not by name. The row count goes to co, and columns 2 and 5 are
    ''' widened. A query returning fewer than six columns raises an exception there, and that
    ''' exception is reported by the Catch.
    ''' </summary>
    Private Sub disp(ByVal ss As String, ByVal ParamArray vals() As Object)
        Try
            st = ss
            adp = New OleDbDataAdapter(st, cn)
            For Each v As Object In vals
                adp.SelectCommand.Parameters.AddWithValue("?", v)
            Next
            Dim ds As New DataSet
            ' Binding an empty DataSet first clears the old rows from the grid. After Fill the
            ' grid is rebound and pointed at the "com" table.
            dg1.DataSource = ds
            Dim r As Integer = adp.Fill(ds, "com")
            dg1.DataSource = ds
            dg1.DataMember = "com"
            co.Text = r
            dg1.Columns(2).Width = 300
            dg1.Columns(5).Width = 250
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        End Try
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' val() sorts codes numerically, so "9" comes before "10", whereas a text sort would put
        ' "10" before "2".
        st = "select * from Dealer  order by val(DealerCode)"
        disp(st)
    End Sub
    ''' <summary>
    ''' Shows the current user in wopBy and hides admPan for anyone whose utype is not "admin". It
    ''' then fills the combo boxes from Dealer, replacing adp and ds1 for each query.
    ''' </summary>
    Private Sub MDMDealerMR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        wopBy.Text = uuid
        If utype <> "admin" Then
            admPan.Visible = False
        End If
        nd1.Minimum = 1
        nd1.Maximum = 350
        nd1.Value = 345
        Try
            st = "select * from Dealer  order by Dname"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            ' Fill returns the number of rows added; with zero rows the loop below adds nothing
            ' and the combos stay empty.
            r = adp.Fill(ds1, "com")
            dcod.Items.Clear()
            dnam.Items.Clear()
            For i = 0 To r - 1
                ' Both lists are built from the same rows in Dname order, so index i in dcod and
                ' in dnam refers to the same dealer. Column 0 is the code and column 2 is the
                ' name.
                dcod.Items.Add(ds1.Tables("com").Rows(i).Item(0).ToString)
                dnam.Items.Add(ds1.Tables("com").Rows(i).Item(2).ToString)
            Next
            'fill in block  select * from dealer 
            st = "select Distinct Block from dealer  order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            dblo.Items.Clear()
            For i = 0 To r - 1
                dblo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            st = "select Distinct sType from dealer  order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            sTy.Items.Clear()
            For i = 0 To r - 1
                sTy.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            st = "select Distinct Region from dealer  order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            reg.Items.Clear()
            For i = 0 To r - 1
                reg.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Adds a new dealer after checking that the trimmed code is not already present. The Remark
    ''' column gets "n" when rd1 is checked and an empty string otherwise.
    ''' </summary>
    Private Sub save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save.Click
        Dim remark As String = ""
        If rd1.Checked = True Then
            remark = "n"
        ElseIf rd2.Checked = True Then
            remark = ""
        End If
        ' Only type, name, region and code are required; block, address, phone and the numeric
        ' fields may be left blank.
        If sTy.Text = "" Or dnam.Text = "" Or reg.Text = "" Or dcod.Text = "" Or dnam.Text = "" Then
            MsgBox("Empty Data.")
            Exit Sub
        End If
        Try
            'check for the same school code
            st = "select * from Dealer where DealerCode=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dcod.Text.Trim)
            Dim ds1 As New DataSet
            ' Fill opens and closes cn itself when cn is closed, so the explicit Open below is
            ' still needed before the insert.
            Dim r As Integer = adp.Fill(ds1, "cust")
            If r <> 0 Then
                MsgBox("School already present.")
                Exit Sub
            End If
            'end check
            cn.Open()
            ' Values are positional and must follow the table's column order. The same order is
            ' used by modify_Click and read back by index 0 to 10 in dnam_SelectedIndexChanged.
            st = "insert into Dealer  values(?,?,?,?,?,?,?,?,?,?,?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dcod.Text.Trim)
            cmd.Parameters.AddWithValue("?", dblo.Text)
            cmd.Parameters.AddWithValue("?", dnam.Text)
            cmd.Parameters.AddWithValue("?", dadd.Text)
            cmd.Parameters.AddWithValue("?", dpho.Text)
            cmd.Parameters.AddWithValue("?", dnamBng.Text)
            cmd.Parameters.AddWithValue("?", sTy.Text)
            ' Val reads the leading number and ignores the rest: "12.5km" gives 12.5 and an empty
            ' box gives 0, so these fields never fail conversion here.
            cmd.Parameters.AddWithValue("?", Val(dist.Text))
            cmd.Parameters.AddWithValue("?", Val(trRate.Text))
            cmd.Parameters.AddWithValue("?", reg.Text)
            cmd.Parameters.AddWithValue("?", remark)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Added.")
            Button2_Click(sender, e)
        Catch ex As Exception
            MsgBox("Check Selection." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Replaces a dealer by deleting its row and inserting the form's values under one transaction;
    ''' Commit runs only after both commands succeed. If the code is not in the table, the delete
    ''' removes nothing and the insert adds the dealer as new.
    ''' </summary>
    Private Sub modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modify.Click
        Dim remark As String = ""
        If rd1.Checked = True Then
            remark = "n"
        ElseIf rd2.Checked = True Then
            remark = ""
        End If
        ' Only type and name are checked here, unlike save_Click, which also requires region and
        ' code.
        If sTy.Text = "" Or dnam.Text = "" Then
            MsgBox("Empty Data.")
            Exit Sub
        End If
        If MessageBox.Show("Confirm Update?", "Update", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button1) = _
            Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim tr As OleDbTransaction = cn.BeginTransaction()
            st = "delete from Dealer where DealerCode=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Transaction = tr
            cmd.Parameters.AddWithValue("?", dcod.Text.Trim)
            cmd.ExecuteNonQuery()
            st = "insert into Dealer  values(?,?,?,?,?,?,?,?,?,?,?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Transaction = tr
            cmd.Parameters.AddWithValue("?", dcod.Text.Trim)
            cmd.Parameters.AddWithValue("?", dblo.Text)
            cmd.Parameters.AddWithValue("?", dnam.Text)
            cmd.Parameters.AddWithValue("?", dadd.Text)
            cmd.Parameters.AddWithValue("?", dpho.Text)
            cmd.Parameters.AddWithValue("?", dnamBng.Text)
            cmd.Parameters.AddWithValue("?", sTy.Text)
            cmd.Parameters.AddWithValue("?", Val(dist.Text))
            cmd.Parameters.AddWithValue("?", Val(trRate.Text))
            cmd.Parameters.AddWithValue("?", reg.Text)
            cmd.Parameters.AddWithValue("?", remark)
            cmd.ExecuteNonQuery()
            tr.Commit()
            MsgBox(" Successfully Updated.")
            Button2_Click(sender, e)
        Catch ex As Exception
            MsgBox("Check Selection.")
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes by the trimmed code in dcod. The affected-row count is not checked, so the success
    ''' message also appears when no row matched.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If MessageBox.Show("Confirm Delete?", "Delete", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button1) = _
            Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from Dealer where DealerCode=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dcod.Text.Trim)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Deleted.")
            Button2_Click(sender, e)
        Catch ex As Exception
            MsgBox("Check Selection.")
        Finally
            cn.Close()
        End Try
    End Sub
    Private Sub dcod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dcod.SelectedIndexChanged
    End Sub
    Private Sub dg1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick
        Try
            ' A RowIndex of -1 is the header row, and the last row is the same one the export
            ' skips.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell") : Exit Sub
            End If
            ' Column 2 is the dealer name, the same column that fills the dnam list at load.
            dnam.Text = dg1.Rows(e.RowIndex).Cells(2).Value.ToString
        Catch ex As Exception
            MsgBox("Check Selection." & ex.ToString)
        Finally
        End Try
    End Sub
    Private Sub dg1_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick
    End Sub
    Private Sub dblo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblo.SelectedIndexChanged
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The combo text is bound as a parameter, so quotes in a type name cannot break the query.
        st = "select * from Dealer where sType=? order by val(DealerCode)"
        disp(st, sTy.Text.Trim)
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        st = "select * from Dealer where Block=?  order by val(DealerCode)"
        disp(st, dblo.Text.Trim)
    End Sub
    ''' <summary>
    ''' Loads the first Dealer row whose name equals the trimmed selection; if several dealers share
    ''' a name, only the first is shown. Columns are read by position in the insert order, with
    ''' column 2 skipped because it is the name itself.
    ''' </summary>
    Private Sub dnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dnam.SelectedIndexChanged
        Try
            Dim ds As New DataSet
            st = "select * from Dealer where Dname=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dnam.Text.Trim)
            r = adp.Fill(ds, "com")
            If r <> 0 Then
                dcod.Text = ds.Tables("com").Rows(0).Item(0).ToString
                dblo.Text = ds.Tables("com").Rows(0).Item(1).ToString
                dadd.Text = ds.Tables("com").Rows(0).Item(3).ToString
                dpho.Text = ds.Tables("com").Rows(0).Item(4).ToString
                dnamBng.Text = ds.Tables("com").Rows(0).Item(5).ToString
                sTy.Text = ds.Tables("com").Rows(0).Item(6).ToString
                dist.Text = ds.Tables("com").Rows(0).Item(7).ToString
                trRate.Text = ds.Tables("com").Rows(0).Item(8).ToString
                reg.Text = ds.Tables("com").Rows(0).Item(9).ToString
                Dim del As String = ds.Tables("com").Rows(0).Item(10).ToString
                ' "n" is the value save_Click stores when rd1 is checked, so the radio buttons
                ' round-trip the Remark column.
                If del = "n" Then
                    rd1.Checked = True
                Else
                    rd2.Checked = True
                End If
                ' Lists this dealer's wishes. cdisp_Click matches on the untrimmed dnam.Text,
                ' whereas the query above used the trimmed text.
                cdisp_Click(sender, e)
            Else
                ' When no row matches, the fields are cleared except dnam, so the typed name stays
                ' for a new entry.
                rd1.Checked = False
                rd2.Checked = True
                dcod.Text = ""
                dblo.Text = ""
                dadd.Text = ""
                dpho.Text = ""
                dnamBng.Text = ""
                sTy.Text = ""
                dist.Text = 0
                trRate.Text = 0
                reg.Text = ""
                MsgBox(" Invalid School Code.")
            End If
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
        End Try
    End Sub
    Private Sub drem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sTy.SelectedIndexChanged
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        st = "select * from Dealer where Region=? order by val(DealerCode)"
        disp(st, reg.Text.Trim)
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Lists exactly the dealers saved with rd1 checked.
        st = "select * from Dealer where Remark='n'  order by val(DealerCode)"
        disp(st)
    End Sub
    ''' <summary>
    ''' Records a wish for the selected dealer, which is allowed only while rd1 is checked and a
    ''' reason is given. An existing entry with the same name and date is deleted first, so each
    ''' dealer has at most one entry per wdat text. The delete and insert run without a transaction.
    ''' </summary>
    Private Sub csave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csave.Click
        Try
            If dnam.Text <> "" And rd1.Checked = True And wRea.Text <> "" Then
                'oke
            Else
                MsgBox("Empty School/Reason/Wishing.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            'check exist same date and school name
            st = "select * from Dealerwish where SchoolName=? and WishDate=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dnam.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", wdat.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                'delete first then insert
                st = "delete from Dealerwish where SchoolName=? and WishDate=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", dnam.Text)
                cmd.Parameters.AddWithValue("?", wdat.Text)
                Dim kk As Integer = cmd.ExecuteNonQuery
            End If
            'insert now
            st = "insert into Dealerwish values(?,?,?,?,?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", wdat.Text)
            cmd.Parameters.AddWithValue("?", dnam.Text)
            cmd.Parameters.AddWithValue("?", wRea.Text)
            cmd.Parameters.AddWithValue("?", wopBy.Text)
            cmd.Parameters.AddWithValue("?", wRem.Text)
            Dim ii As Integer = cmd.ExecuteNonQuery
            cdisp_Click(sender, e)
        Catch ex As Exception
            MsgBox("Dealer already present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    Private Sub cdisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdisp.Click
        ' cdate() turns the stored text into a date so that entries sort by day instead of
        ' alphabetically. There is no Try here, so errors pass to the caller, and both csave_Click
        ' and dnam_SelectedIndexChanged catch them.
        st = "select * from Dealerwish where SchoolName=? order by cdate(WishDate)"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", dnam.Text)
        Dim ds As New DataSet
        dg2.DataSource = ds
        Dim r As Integer = adp.Fill(ds, "com")
        dg2.DataSource = ds
        dg2.DataMember = "com"
        co2.Text = r
        ' The width settings assume at least four columns in Dealerwish.
        dg2.Columns(0).Width = 70
        dg2.Columns(1).Width = 200
        dg2.Columns(2).Width = 70
        dg2.Columns(3).Width = 70
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Lists every wish, grouped by name and in date order within each name.
        st = "select * from Dealerwish order by SchoolName,cdate(WishDate)"
        adp = New OleDbDataAdapter(st, cn)
        Dim ds As New DataSet
        dg2.DataSource = ds
        Dim r As Integer = adp.Fill(ds, "com")
        dg2.DataSource = ds
        dg2.DataMember = "com"
        co2.Text = r
        dg2.Columns(0).Width = 70
        dg2.Columns(1).Width = 200
        dg2.Columns(2).Width = 70
        dg2.Columns(3).Width = 70
    End Sub
    ''' <summary>
    ''' Deletes the wish matching the selected name and the date in wdat, with the same rd1
    ''' requirement as csave_Click. The affected-row count decides which message is shown.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            If dnam.Text <> "" And rd1.Checked = True Then
                'oke
            Else
                MsgBox("Empty School/Reason/Wishing.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            'delete the wish of this date and school name
            st = "delete from Dealerwish where SchoolName=? and WishDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dnam.Text)
            cmd.Parameters.AddWithValue("?", wdat.Text)
            Dim i As Integer = cmd.ExecuteNonQuery
            If i <> 0 Then
                MsgBox("Delete Success")
            Else
                MsgBox("Delete Failure.")
            End If
            ' Refreshes dg2 so the removed entry disappears.
            cdisp_Click(sender, e)
        Catch ex As Exception
            MsgBox("Dealer already present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Each click rebuilds the reason list from the distinct reasons already stored and clears the
    ''' box, so any reason typed before the click is lost.
    ''' </summary>
    Private Sub wRea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wRea.Click
        'fill in reason combo  select * from dealer 
        Try
            st = "select distinct Reason from Dealerwish order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            wRea.Items.Clear()
            wRea.Text = ""
            For i = 0 To r - 1
                wRea.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub wRea_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wRea.SelectedIndexChanged
    End Sub
    Private Sub reg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reg.SelectedIndexChanged
    End Sub
End Class
