' Builds a cancellation cash memo from a dealer's advice list and lets the user browse, print and
' re-list saved memos. Loading the advice list takes each advised commodity, subtracts the
' quantity already issued, and writes the rest into a fixed 12-row grid. Commodities with no grid
' row go into the MemoItemDeleTem table instead. The form-level connection cn, command cmd,
' adapter adp, query text st and row count r are shared by every handler and are overwritten on
' each use. Handlers close cn themselves after opening it.
Imports System.Data.OleDb
Partial Public Class CashMemoCancel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the form via cnew_Click and empties the scratch table MemoItemDeleTem before anything
    ''' is validated, so both are cleared even when the inputs turn out to be missing.
    ''' </summary>
    Private Sub loadAdvList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loadAdvList.Click
        cnew_Click(sender, e)
        If cn.State = ConnectionState.Closed Then cn.Open()
        st = "delete from  MemoItemDeleTem"
        cmd = New OleDb.OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()
        cn.Close()
        Dim ds As DataSet
        Dim n, Q, Za, Za1 As Double
        Dim temp As Double
        Dim s As String
        Dim comm As String
        Dim Za2 As Double
        Dim qtyL As Long

        Dim ex As Exception
        ' Grid row p lives in the nested panel named "TableLayoutPanel" & (p+1), so row 1 is
        ' TableLayoutPanel2; the amt boxes sit directly in TableLayoutPanel1.
        For p = 1 To 12
            CType(Me.TableLayoutPanel1.Controls.Item("TableLayoutPanel" & p + 1), TableLayoutPanel).Controls.Item("qty1" & p).Text = ""
            CType(Me.TableLayoutPanel1.Controls.Item("TableLayoutPanel" & p + 1), TableLayoutPanel).Controls.Item("qty2" & p).Text = ""
            CType(Me.TableLayoutPanel1.Controls.Item("TableLayoutPanel" & p + 1), TableLayoutPanel).Controls.Item("qty3" & p).Text = ""
            CType(Me.TableLayoutPanel1.Controls.Item("amt" & p), TextBox).Text = ""
        Next
        Me.TOT.Text = ""
        ' Both the dealer code and the month are required here, although the query below filters
        ' on the dealer name instead of the code.
        If Me.dcod.Text = "" Or Me.cMon.Text = "" Then
            MsgBox("School No./GP Not Given.")
            Exit Sub
        End If
        Call Me.MemoExist()

        Try

            ' The scratch table is emptied a second time so that only this run's unmatched
            ' commodities end up in it.
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from MemoItemDeleTem "
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select  forMonth, Block, DealerCode, Dname, Commodity, Qty, OrderMemo, OrderDate from MemoAdvItem where  DealerCode=? and forMonth=? order by val(DealerCode)"
            ' This assignment replaces the one above it, so advice rows are matched on the dnam
            ' text and cMon.
            st = "select  forMonth, Block, DealerCode, Dname, Commodity, Qty, OrderMemo, OrderDate from MemoAdvItem where  Dname=? and forMonth=? order by val(DealerCode)"

            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", Me.dnam.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", Me.cMon.Text)
            ds = New DataSet
            ' Closing cn in the Finally block also covers the early Return when no rows are found.
            r = adp.Fill(ds, "cha")
            If (r = 0) Then
                MsgBox(" Invalid Dealer Code, Month and Week for the School.")
                Return
            End If

            ' The memo number and date shown come from the first advice row only.
            Me.cSCF.Text = ds.Tables("cha").Rows(0).Item(6).ToString & ", Dated :" & ds.Tables("cha").Rows(0).Item(7).ToString

            For i = 0 To r - 1
                comm = ds.Tables("cha").Rows(i).Item(4).ToString ' Commodity code
                ' Za is the quantity still to be given: the advised quantity minus what qtyAlready
                ' reports for the same commodity, month, week and dealer code.
                Za1 = qtyAlready(comm, Me.cMon.Text, Me.cWee.Text, Me.dcod.Text)
                n = CDbl(ds.Tables("cha").Rows(i).Item(5).ToString)
                Za = n - Za1

                ' A remainder below 0.0001 becomes 0, and that includes negatives, so an
                ' over-issued commodity shows zero rather than a negative amount.
                If Za < 0.0001 Then Za = 0
                ' Scaling to five decimals gives an integer count of hundred-thousandths. For
                ' example, Za = 12.34567 gives Za2 = 1234567.
                Za2 = 100000 * Format(Za, "0.00000")
                Q = 0
                temp = 0
                ds1 = New DataSet
                st = "select * from Commo where Commodity=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", comm)
                adp.Fill(ds1, "com")
                ' The rate is column 1 of the first Commo row for the commodity. If there is no
                ' such row, Rows(0) throws and the outer Catch ends the whole loop.
                Q = ds1.Tables("com").Rows(0).Item(1).ToString ' Rate

                ' Amount is the rate times the remaining quantity, rounded to two decimals, such
                ' as 12.5 × 3 = 37.50.
                temp = Format(Q * (Za), "0.00") ' qty * Rate
                p = 0
                ' Twelve fixed commodity codes map to grid rows 1 to 12. Any other code leaves p
                ' at 0 and goes to the Else branch.
                Select Case comm
                    Case "MDM_RICE_PRIMARY"
                        p = 1
                    Case "MDM_RICE_UPPER"
                        p = 2
                    Case "MDM_RICE_PrePRIMARY"
                        p = 3
                    Case "MDM_RICE_UPPER_MSK_SUTI"
                        p = 4

                    Case "AAY_RICE"
                        p = 5
                    Case "AAY_ATTA"
                        p = 6
                    Case "AAY_WHEAT"
                        p = 7
                    Case "AAY_SUGAR"
                        p = 8
                    Case "RKSY_I_RICE"
                        p = 9
                    Case "RKSY_I_WHEAT"
                        p = 10
                    Case "RKSY_II_RICE"
                        p = 11
                    Case "RKSY_II_WHEAT"
                        p = 12


                End Select
                If Not p = 0 Then

                    ' The whole part goes in qty1: Int(1234567 / 100000) = 12.
                    CType(Me.TableLayoutPanel1.Controls.Item("TableLayoutPanel" & p + 1), TableLayoutPanel).Controls.Item("qty1" & p).Text = Format(Int(Za2 / 100000), "0")
                    qtyL = CLng(100000 * Za)
                    ' With nine zero-padded digits, 1234567 becomes "001234567". Characters 4 and
                    ' 5 ("34") go to qty2 and characters 6 to 8 ("567") to qty3. The split holds
                    ' only while the whole part fits in four digits.
                    s = Format(qtyL, "000000000")
                    CType(Me.TableLayoutPanel1.Controls.Item("TableLayoutPanel" & p + 1), TableLayoutPanel).Controls.Item("qty2" & p).Text = s.Substring(4, 2)
                    CType(Me.TableLayoutPanel1.Controls.Item("TableLayoutPanel" & p + 1), TableLayoutPanel).Controls.Item("qty3" & p).Text = s.Substring(6, 3)

                Else
                    Try

                        ' Unmatched commodities are stored as commodity, five-decimal quantity,
                        ' rate and amount. showTem runs after every insert, and any insert failure
                        ' is silently ignored.
                        st = "INSERT INTO MemoItemDeleTem VALUES(?,?,?,?)"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", comm)
                        cmd.Parameters.AddWithValue("?", CDbl(Format(Za, "0.00000")))
                        cmd.Parameters.AddWithValue("?", Q)
                        cmd.Parameters.AddWithValue("?", temp)
                        cmd.ExecuteNonQuery()
                        showTem()
                    Catch ex
                    Finally
                    End Try
                End If
            Next
        Catch ex
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()

        End Try

    End Sub

    Private Sub allMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allMemo.Click
        ' Clears the remarks box only.
        Me.rema.Text = ""

    End Sub

    ''' <summary>
    ''' Fills the dealer code and name lists with every dealer that has advice rows for the month,
    ''' regardless of school or block.
    ''' </summary>
    Private Sub AdvDealer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvDealer.Click
        Try
            If Me.cMon.Text = "" Then
                MsgBox("  Month or Week Not Given.")
                Exit Sub
            End If
            st = "select  forMonth, Block, DealerCode, Dname, Commodity, Qty, OrderMemo, OrderDate from MemoAdvItem where forMonth=? order by val(DealerCode)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", Me.cMon.Text)
            Dim ds As DataSet = New DataSet
            ' The grid is bound to the DataSet before Fill, so it shows the loaded advice rows.
            Me.dg1.DataSource = ds
            Dim x As Integer
            x = adp.Fill(ds, "com")
            If x = 0 Then
                Me.dcod.Text = ""
                MsgBox("  Advise List Not Present.")
                Exit Sub
            End If
            Me.dcod.Items.Clear()
            dnam.Items.Clear()
            For i = 0 To x - 1
                ' Codes and names are de-duplicated separately, so an item's index in dcod need
                ' not match the same index in dnam.
                If dcod.Items.Contains(ds.Tables("com").Rows(i).Item(2).ToString) = False Then Me.dcod.Items.Add(ds.Tables("com").Rows(i).Item(2).ToString)
                If dnam.Items.Contains(ds.Tables("com").Rows(i).Item(3).ToString) = False Then Me.dnam.Items.Add(ds.Tables("com").Rows(i).Item(3).ToString)
                ' This runs on every pass but always reads row 0, so cSCF ends up showing the
                ' first row's memo and date.
                cSCF.Text = ds.Tables("com").Rows(0).Item(6).ToString & ", Dated :" & ds.Tables("com").Rows(0).Item(7).ToString
            Next
            Me.dcod.Text = ""
            Me.dnam.Text = ""
            ' The count reported is the number of distinct dealer codes, not the number of advice
            ' rows.
            MsgBox("  Success Loading. No=" & dcod.Items.Count)
        Catch
            MsgBox("Check Selection.")
        End Try
    End Sub

    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim indx As Integer
        Dim s As String
        s = Me.cNo.Text
        If (s = "") Or Me.cNo.Items.Count = 0 Then Exit Sub
        ' IndexOf returns -1 when the typed text is not in the list. Together with the first item
        ' (index 0), this makes the selection wrap around to the last item.
        indx = Me.cNo.Items.IndexOf(Me.cNo.Text)
        If indx < 1 Then
            Me.cNo.Text = Me.cNo.Items.Item(Me.cNo.Items.Count - 1)
        Else
            indx = indx - 1
            Me.cNo.Text = Me.cNo.Items.Item(indx)

        End If
    End Sub

    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim indx As Integer = 0
        Dim s As String = Me.cNo.Text
        ' An empty box starts at the first item. The last item stays put, and text not found in
        ' the list gives -1 + 1 = 0, which is the first item.
        If Me.cNo.Items.Count = 0 Then Exit Sub
        If s = "" Then
            indx = 0
        Else
            indx = Me.cNo.Items.IndexOf(Me.cNo.Text)
            If indx = Me.cNo.Items.Count - 1 Then
                Exit Sub
            Else
                indx = indx + 1
            End If

        End If
        Me.cNo.Text = Me.cNo.Items.Item(indx)

    End Sub

    ''' <summary>
    ''' Three buttons share this handler. The full memo number is busi × 10000 + cNo, so busi 5 with
    ''' cNo 37 gives 50037. That number is placed straight into the SQL text.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, print.Click, printIndvi.Click
        PrintFlag = 2
        Dim f As Object

        Try
            ' A memo must have saved item rows in MemoItemDele before its master row is checked.
            st = "select  * from MemoItemDele where MemoNo=" & CDbl(Me.busi.Text) * 10000 + Me.cNo.Text
            adp = New OleDb.OleDbDataAdapter(st, cn)
            f = New DataSet
            r = adp.Fill(f, "cha")
            If (r = 0) Then
                MsgBox(" Invalid Memo No. or Commodity Not Saved for the Challan .")
                Return
            End If
            Dim Cal As New CashMemo_PRINT With {.Dele = "Dele"}
            ' CH is set to the full memo number before the print form is shown.
            CH = CDbl(Me.busi.Text) * 10000 + Me.cNo.Text
            st = "select  * from MemoMasterDele where MemoNo=" & CDbl(Me.busi.Text) * 10000 + Me.cNo.Text
            adp = New OleDb.OleDbDataAdapter(st, cn)
            f = New DataSet
            r = adp.Fill(f, "cha")
            ' The print form opens only when a MemoMasterDele row also exists for the number.
            If Not r = 0 Then Cal.Show() Else MsgBox(" Invalid Memo No.")
        Catch ex As Exception
            MsgBox("Invoice No error." & ex.ToString)
        End Try
    End Sub

    Private Sub unUpdatedcm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unUpdatedcm.Click
        Dim f As DataSet
        Try
            ' Lists every memo still marked 'unlock' into the cNo box, after which the user picks
            ' one.
            st = "select  * from MemoMasterDele where MemoStatus='unlock'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            f = New DataSet
            r = adp.Fill(f, "cha")
            If r = 0 Then
                ' This branch only runs when r is 0, so the count in the message is always 0.
                MsgBox(" All Challan s are updated. Unloack no. of Memo=" & r)
                Exit Sub
            End If
            Me.cNo.Items.Clear()
            ' Dropping the first four characters of the memo number leaves the part the user types
            ' into cNo, which the print handler recombines with busi.
            Me.cNo.Text = f.Tables("cha").Rows(0).Item(0).ToString.Substring(4)
            For i = 0 To r - 1
                Me.cNo.Items.Add(f.Tables("cha").Rows(i).Item(0).ToString.Substring(4))
            Next
            MsgBox("Unupdated Challan  Loaded. Now Select Challan . Total No. of Challan =" & r)
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Lists the dealers of the block typed in dblo. Codes (column 0) and names (column 2) are
    ''' added in the same row order, so the two lists stay index-aligned.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim ds As DataSet
        Dim i As Integer
        Try
            st = "select * from dealer where Block=? order by Dname"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", Me.dblo.Text.Trim)
            ds = New DataSet
            Me.dg1.DataSource = ds
            Dim x As Integer
            x = adp.Fill(ds, "com")
            Me.dcod.Items.Clear()
            Me.dnam.Items.Clear()
            For i = 0 To x - 1
                Me.dcod.Items.Add(ds.Tables("com").Rows(i).Item(0).ToString)
                Me.dnam.Items.Add(ds.Tables("com").Rows(i).Item(2).ToString)
            Next
            ' When no dealer is found, the combo texts are also cleared so no earlier selection
            ' remains.
            If x = 0 Then
                dcod.Text = ""
                dnam.Text = ""
            End If
        Catch
            MsgBox("Check Selection.")
        End Try
    End Sub

    ''' <summary>
    ''' Same block lookup as Button4_Click, run from a second button.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim ds As DataSet
        Dim i As Integer
        Try
            st = "select * from dealer where Block=? order by Dname"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", Me.dblo.Text.Trim)
            ds = New DataSet
            Me.dg1.DataSource = ds
            Dim x As Integer
            x = adp.Fill(ds, "com")
            Me.dcod.Items.Clear()
            Me.dnam.Items.Clear()
            For i = 0 To x - 1
                Me.dcod.Items.Add(ds.Tables("com").Rows(i).Item(0).ToString)
                Me.dnam.Items.Add(ds.Tables("com").Rows(i).Item(2).ToString)
            Next
            If x = 0 Then
                dcod.Text = ""
                dnam.Text = ""
            End If
        Catch
            MsgBox("Check Selection.")
        End Try

    End Sub

    ''' <summary>
    ''' Choosing another dealer name wipes the 12-row grid and the total, so figures from the
    ''' previous dealer are not left on screen.
    ''' </summary>
    Private Sub dnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dnam.SelectedIndexChanged
        For p = 1 To 12
            CType(Me.TableLayoutPanel1.Controls.Item("TableLayoutPanel" & p + 1), TableLayoutPanel).Controls.Item("qty1" & p).Text = ""
            CType(Me.TableLayoutPanel1.Controls.Item("TableLayoutPanel" & p + 1), TableLayoutPanel).Controls.Item("qty2" & p).Text = ""
            CType(Me.TableLayoutPanel1.Controls.Item("TableLayoutPanel" & p + 1), TableLayoutPanel).Controls.Item("qty3" & p).Text = ""
            CType(Me.TableLayoutPanel1.Controls.Item("amt" & p), TextBox).Text = ""
        Next
        Me.TOT.Text = ""
    End Sub

    Private Sub TOT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TOT.TextChanged
        ' w is cleared before nct runs, and cinw1 then shows whatever nct leaves in w.
        w = ""
        If Me.TOT.Text = "" Then Exit Sub
        ' Only the integer part of the total is passed: Val("1234.75") gives 1234.75, and Int
        ' turns that into 1234.
        nct(CInt(Int(Val(Me.TOT.Text))))
        Me.cinw1.Text = w
        ' The deposit amount always mirrors the total text.
        Me.depoAmt.Text = Me.TOT.Text
    End Sub

    Private Sub cWee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee.Click

    End Sub
    Private Sub cWee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee.SelectedIndexChanged

    End Sub

    Private Sub ctno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctno.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if it is wired up elsewhere.
    ''' </summary>
    Private Sub cSCF_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub
End Class
