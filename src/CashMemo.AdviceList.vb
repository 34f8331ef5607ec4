' Handlers behind a cash-memo form that turn a dealer's monthly advice list into quantities and
' amounts, list dealers and memos, and open memos for printing. They share the form-level
' connection cn and the scratch fields st, cmd, adp, r and p, so each handler rebuilds its command
' before use and closes cn when it is done. loadAdvList fills twelve fixed rows in
' TableLayoutPanel1 and sends any other commodity to the MemoItemTem table. The dealer and memo
' pickers (AdvDealer, Button4/Button5, unUpdatedcm, upMemo/downMemo) prepare the dcod, dnam and
' cNo lists that the load and print handlers read.
#Region " Imports "

Imports System.Data.OleDb

#End Region

Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

    Private Sub loadAdvList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loadAdvList.Click

        ' Resets the form first, so values from an earlier memo do not mix into this load.
        cnew_Click(sender, e) 'GO FROM BEG.
        If cn.State = ConnectionState.Closed Then cn.Open()

        st = "delete from  MemoItemTem"
        cmd = New OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()
        cn.Close()

        ' Each row p sits in a nested panel named TableLayoutPanel(p+1), holding qty1p, qty2p and
        ' qty3p; the amount box amtp sits directly in TableLayoutPanel1.
        For p = 1 To 12
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty1" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty2" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty3" & p).Text = ""
            TableLayoutPanel1.Controls("amt" & p).Text = ""
        Next p
        TOT.Text = ""

        ' Both dealer code and month are required; without them nothing is loaded and the form
        ' stays cleared.
        If dcod.Text = "" Or cMon.Text = "" Then MsgBox("School No./GP Not Given.") : Exit Sub

        MemoExist()

        Try
            '............. now delete the adv in tem table and then do all
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from MemoItemTem "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  forMonth, Block, DealerCode, Dname, Commodity, Qty, OrderMemo, OrderDate from MemoAdvItem where  DealerCode='" & dcod.Text & "' and forMonth='" & cMon.Text & "' order by val(DealerCode)"

            st = "select  forMonth, Block, DealerCode, Dname, Commodity, Qty, OrderMemo, OrderDate from MemoAdvItem where  Dname=? and forMonth=? order by val(DealerCode)"

            adp = New OleDbDataAdapter(st, cn)
            ' OleDb binds ? placeholders by position, not by name, so these two AddWithValue calls
            ' must stay in the same order as Dname and forMonth in the query.
            adp.SelectCommand.Parameters.AddWithValue("@Dname", dnam.Text)
            adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")

            ' Exit Sub inside the Try still runs the Finally block, so cn is closed on this path
            ' too.
            If r = 0 Then MsgBox(" Invalid Dealer Code, Month and Week for the School.") : Exit Sub
            ' The memo reference and date shown in cSCF come from the first advice row only
            ' (columns OrderMemo and OrderDate).
            cSCF.Text = ds.Tables("cha").Rows(0).Item(6).ToString & ", Dated :" & ds.Tables("cha").Rows(0).Item(7).ToString


            For i = 0 To r - 1
                Dim c As String
                Dim q As Double  'not given
                Dim ad As Double 'advance
                Dim av As Double 'to balance
                Dim rat As Double
                Dim amo, amem As Double

                c = ds.Tables("cha").Rows(i).Item(4).ToString
                ' q is the quantity already issued for this commodity, month, week and dealer
                ' code; the balance still to issue is the advance minus q.
                q = qtyAlready(c, cMon.Text, cWee.Text, dcod.Text)
                ad = CDbl(ds.Tables("cha").Rows(i).Item(5).ToString)

                av = ad - q
                ' A negative or near-zero balance, as when more has been issued than advised, is
                ' clamped to 0 so no negative quantity is shown or stored.
                If av < 0.0001 Then av = 0
                ' Scales the balance, rounded to five decimals, to an integer count of thousandths
                ' of a unit; for example av = 12.34567 gives ad = 1234567.
                ad = 100000 * Format(av, "0.00000")
                rat = 0 : amo = 0
                ds1 = New DataSet
                st = "select * from Commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", c)
                adp.Fill(ds1, "com")
                ' The rate is column 1 of the first Commo row for the commodity; if the commodity
                ' is missing, Rows(0) throws, the outer Catch reports a selection error, and the
                ' remaining advice rows are skipped.
                rat = CDbl(ds1.Tables("com").Rows(0).Item(1).ToString)
                ' The amount is rounded to two decimals through Format and converted back to
                ' Double.
                amo = Format(rat * av, "0.00")

                'put values in TableLayoutPanel1

                p = 0
                ' Maps the twelve known commodity names to fixed display rows 1 to 12; any other
                ' name leaves p at 0 and takes the Else branch.
                Select Case c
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
                    ' The whole-unit part goes in qty1: 1234567 / 100000 truncates to 12.
                    TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty1" & p).Text = Format(Int(ad / 100000), "0")
                    Dim wt As Long = 100000 * av
                    ' Pads to nine digits so the whole units take the first four and the five
                    ' decimals take the last five; 12.34567 becomes "001234567", qty2 gets "34"
                    ' and qty3 gets "567".
                    Dim sw As String = Format(wt, "000000000")
                    TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty2" & p).Text = sw.Substring(4, 2)
                    TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty3" & p).Text = sw.Substring(6, 3)

                Else

                    Try

                        ' Inserts into MemoItemTem by column position: commodity (parameter),
                        ' balance to five decimals, rate and amount. showTem is then called after
                        ' each insert.
                        st = "INSERT INTO MemoItemTem VALUES(?," & Format(av, "0.00000") & "," & rat & "," & amo & ")"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("@Commodity", c)
                        cmd.ExecuteNonQuery()
                        showTem()
                    Catch ex As Exception
                        ' A failed insert is reported for that commodity only, and the loop
                        ' carries on with the next advice row.
                        MsgBox(" Commodity Insert Error: " & c & ". " + ex.ToString)
                    Finally

                    End Try

                End If

            Next
        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub allMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allMemo.Click
        rema.Text = ""
    End Sub

    Private Sub AdvDealer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvDealer.Click
        'index of dealer/school
        Try

            ' Only the month is checked here, though the message also names the week.
            If cMon.Text = "" Then MsgBox("  Month or Week Not Given.") : Exit Sub

            st = "select  forMonth, Block, DealerCode, Dname, Commodity, Qty, OrderMemo, OrderDate from MemoAdvItem where forMonth=? order by val(DealerCode)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@forMonth", cMon.Text)
            Dim ds As New DataSet
            ' The grid is bound to the DataSet before Fill, so the filled "com" table becomes
            ' available through that same binding.
            dg1.DataSource = ds
            Dim r As Integer = adp.Fill(ds, "com")
            If r = 0 Then
                dcod.Text = ""
                MsgBox("  Advise List Not Present.") : Exit Sub
            End If
            dcod.Items.Clear()
            dnam.Items.Clear()

            For i = 0 To r - 1
                ' Contains keeps dcod and dnam free of repeats, because the advice list has one
                ' row per commodity for each dealer.
                If Not dcod.Items.Contains(ds.Tables("com").Rows(i).Item(2).ToString) Then dcod.Items.Add(ds.Tables("com").Rows(i).Item(2).ToString)
                If Not dnam.Items.Contains(ds.Tables("com").Rows(i).Item(3).ToString) Then dnam.Items.Add(ds.Tables("com").Rows(i).Item(3).ToString)
                cSCF.Text = ds.Tables("com").Rows(0).Item(6).ToString & ", Dated :" & ds.Tables("com").Rows(0).Item(7).ToString
            Next
            dcod.Text = ""
            dnam.Text = ""
            ' The count reported is the number of distinct dealer codes, not the number of advice
            ' rows.
            MsgBox("  Success Loading. No=" & dcod.Items.Count)
        Catch ex As Exception
            MsgBox("Check Selection.")
        End Try
    End Sub

    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim p As Integer
        Dim t As String = cNo.Text
        If t = "" Or cNo.Items.Count = 0 Then Exit Sub

        ' IndexOf returns -1 when the typed text is not in the list. That case and the first item
        ' (index 0) both wrap to the last item.
        p = cNo.Items.IndexOf(cNo.Text)
        If p < 1 Then cNo.Text = cNo.Items(cNo.Items.Count - 1) : Exit Sub
        p = p - 1
        cNo.Text = cNo.Items(p)
    End Sub

    ''' <summary>
    ''' Steps forward through cNo: empty text selects the first item, the last item stays put, and
    ''' text not in the list (IndexOf = -1) also lands on the first item.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim p As Integer = 0
        Dim t As String = cNo.Text
        If cNo.Items.Count = 0 Then Exit Sub
        If t = "" Then
            p = 0
        Else
            p = cNo.Items.IndexOf(cNo.Text)
            If p = cNo.Items.Count - 1 Then Exit Sub
            p = p + 1
        End If
        cNo.Text = cNo.Items(p)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, print.Click, printIndvi.Click
        PrintFlag = 2
        Try

            ' The full memo number is busi * 10000 + cNo, using implicit numeric conversion of the
            ' text; for example busi 3 and cNo 25 give 30025. Non-numeric input throws and reaches
            ' the Catch.
            st = "select  * from MemoItem where MemoNo=" & busi.Text * 10000 + cNo.Text
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As Object = New DataSet
            r = adp.Fill(ds, "cha")
            ' Printing needs saved item rows in MemoItem as well as a header row in MemoMaster.
            If r = 0 Then
                MsgBox(" Invalid Memo No. or Commodity Not Saved for the Challan .")
                Exit Sub
            End If

            Dim f As New CashMemo_PRINT
            ' CH and PrintFlag are set before the print form is shown, so it can pick up which
            ' memo to print and in which mode.
            CH = CStr(busi.Text * 10000 + cNo.Text)
            st = "select  * from MemoMaster where MemoNo=" & busi.Text * 10000 + cNo.Text
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            If r <> 0 Then
                f.Show()
            Else
                MsgBox(" Invalid Memo No.")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Invoice No error." + ex.ToString)
        End Try

    End Sub

    Private Sub unUpdatedcm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unUpdatedcm.Click
        Try

            Try


                st = "select  * from MemoMaster where MemoStatus='unlock'"
                adp = New OleDbDataAdapter(st, cn)
                Dim ds As New DataSet
                r = adp.Fill(ds, "cha")
                If r = 0 Then
                    MsgBox(" All Challan s are updated. Unloack no. of Memo=" & r)
                    Exit Sub
                End If
                cNo.Items.Clear()
                ' Column 0 of MemoMaster is cut to everything after its first four characters
                ' before it goes into cNo.
                cNo.Text = ds.Tables("cha").Rows(0).Item(0).ToString.Substring(4)

                For i = 0 To r - 1
                    cNo.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString.Substring(4))
                Next
                MsgBox("Unupdated Challan  Loaded. Now Select Challan . Total No. of Challan =" & r)

            Catch ex As Exception
                MsgBox(" Selection Error" + ex.ToString)
            End Try
        Finally

        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' Button4 and Button5 run the same query. Ordering by Dname and adding code (column 0)
            ' and name (column 2) row by row keeps dcod and dnam index-aligned.
            st = "select * from dealer where Block=? order by Dname"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Block", dblo.Text.Trim)
            Dim ds As New DataSet
            dg1.DataSource = ds
            Dim r As Integer = adp.Fill(ds, "com")
            dcod.Items.Clear()
            dnam.Items.Clear()
            For i = 0 To r - 1
                dcod.Items.Add(ds.Tables("com").Rows(i).Item(0).ToString)
                dnam.Items.Add(ds.Tables("com").Rows(i).Item(2).ToString)
            Next
            If r = 0 Then dcod.Text = "" : dnam.Text = ""
        Catch ex As Exception
            MsgBox("Check Selection.")
        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            st = "select * from dealer where Block=? order by Dname"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Block", dblo.Text.Trim)
            Dim ds As New DataSet
            dg1.DataSource = ds
            Dim r As Integer = adp.Fill(ds, "com")
            dcod.Items.Clear()
            dnam.Items.Clear()
            For i = 0 To r - 1
                dcod.Items.Add(ds.Tables("com").Rows(i).Item(0).ToString)
                dnam.Items.Add(ds.Tables("com").Rows(i).Item(2).ToString)
            Next
            If r = 0 Then dcod.Text = "" : dnam.Text = ""
        Catch ex As Exception
            MsgBox("Check Selection.")
        End Try
    End Sub

    Private Sub dnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dnam.SelectedIndexChanged

        ' Picking a different dealer name blanks all twelve rows and the total, so quantities from
        ' the previous dealer do not stay on screen.
        For p = 1 To 12
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty1" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty2" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty3" & p).Text = ""
            TableLayoutPanel1.Controls("amt" & p).Text = ""
        Next p
        TOT.Text = ""

    End Sub

    Private Sub TOT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOT.TextChanged
        ' w is shared with nct and is reset here so text from an earlier total is not carried
        ' over.
        w = ""
        If TOT.Text = "" Then Exit Sub
        ' Val followed by Int passes only the whole part; for example "1234.50" gives 1234.
        nct(Int(Val(TOT.Text)))
        cinw1.Text = w
        ' The deposit amount always mirrors the total.
        depoAmt.Text = TOT.Text
    End Sub

    Private Sub cWee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee.Click

    End Sub

    Private Sub cWee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWee.SelectedIndexChanged

    End Sub


    Private Sub ctno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctno.SelectedIndexChanged

    End Sub

    Private Sub cSCF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
