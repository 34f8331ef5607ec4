' These handlers run a cash-memo entry form. They reset it for a new memo, refill the memo-number
' list from MemoMaster and propose the next number, and load an existing memo's header when one is
' chosen. Twelve rows each hold three quantity boxes (qty1n, qty2n, qty3n) and an amount box
' (amtn), and the amount clicks pack a row's three boxes into the form-level qn fields. Form-level
' st, adp, r, p, cn and cmd are shared and overwritten by each handler. Memo numbers are stored as
' busi value × 10000 + sequence, and only the text after the first four characters is shown.
Imports System.Data.OleDb
Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Blank boxes count as zero, and non-numeric text raises a conversion error because there is
    ''' no Try here; the amount box is then reset to 0.
    ''' </summary>
    Private Sub amt8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles amt8.Click
        Dim IIf12 As Double = IIf(qty18.Text = "", 0, qty18.Text)
        Dim IIf22 As Double = IIf(qty28.Text = "", 0, qty28.Text)
        Dim IIf32 As Double = IIf(qty38.Text = "", 0, qty38.Text)

        ' The second box is scaled by 1000 so the third fits in the lowest three decimal places,
        ' e.g. 2, 5, 300 gives 2 + 5300/100000 = 2.053; a third value of 1000 or more spills into
        ' the second's digits.
        q8 = IIf12 + (((IIf22 * 1000) + (IIf32)) / 100000)
        amt8.Text = 0
    End Sub
    ''' <summary>
    ''' Same packing as amt8_Click, for row 9 into q9.
    ''' </summary>
    Private Sub amt9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles amt9.Click
        Dim IIf12 As Double = IIf(qty19.Text = "", 0, qty19.Text)
        Dim IIf22 As Double = IIf(qty29.Text = "", 0, qty29.Text)
        Dim IIf32 As Double = IIf(qty39.Text = "", 0, qty39.Text)

        q9 = IIf12 + (((IIf22 * 1000) + (IIf32)) / 100000)
        amt9.Text = 0
    End Sub
    ''' <summary>
    ''' Same packing for row 10 into q10.
    ''' </summary>
    Private Sub amt10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles amt10.Click
        Dim IIf12 As Double = IIf(qty110.Text = "", 0, qty110.Text)
        Dim IIf22 As Double = IIf(qty210.Text = "", 0, qty210.Text)
        Dim IIf32 As Double = IIf(qty310.Text = "", 0, qty310.Text)

        q10 = IIf12 + (((IIf22 * 1000) + (IIf32)) / 100000)
        amt10.Text = 0
    End Sub
    ''' <summary>
    ''' Same packing for row 11 into q11.
    ''' </summary>
    Private Sub amt11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles amt11.Click
        Dim IIf12 As Double = IIf(qty111.Text = "", 0, qty111.Text)
        Dim IIf22 As Double = IIf(qty211.Text = "", 0, qty211.Text)
        Dim IIf32 As Double = IIf(qty311.Text = "", 0, qty311.Text)

        q11 = IIf12 + (((IIf22 * 1000) + (IIf32)) / 100000)
        amt11.Text = 0
    End Sub
    ''' <summary>
    ''' Same packing for row 12 into q12.
    ''' </summary>
    Private Sub amt12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles amt12.Click
        Dim IIf12 As Double = IIf(qty112.Text = "", 0, qty112.Text)
        Dim IIf22 As Double = IIf(qty212.Text = "", 0, qty212.Text)
        Dim IIf32 As Double = IIf(qty312.Text = "", 0, qty312.Text)

        q12 = IIf12 + (((IIf22 * 1000) + (IIf32)) / 100000)
        amt12.Text = 0

    End Sub

    ''' <summary>
    ''' Clears every entry box first, outside the Try, so the form is blank even if the database
    ''' steps below fail.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles new_inv.Click
        dpho.Text = "" : rema.Text = "" : gtot.Text = 0
        TOT.Text = 0 : toA.Text = 0 : toS.Text = 0 : toW.Text = 0 : toR.Text = 0 : depoche.Text = 0 : depoban.Text = ""
        p = 1
        Do While (p <= 12)
            ' Row p lives in the nested panel numbered p + 1, e.g. p = 3 uses TableLayoutPanel4
            ' with qty13, qty23, qty33 and amt3; a name that does not match yields Nothing and
            ' stops the handler.
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty1" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty2" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty3" & p).Text = ""
            TableLayoutPanel1.Controls("amt" & p).Text = ""
            p = p + 1
        Loop

        amt1.Text = "" : amt2.Text = "" : amt3.Text = "" : amt4.Text = "" : amt5.Text = "" : amt6.Text = "" : amt7.Text = "" : amt8.Text = ""
        amt9.Text = "" : amt10.Text = "" : amt11.Text = "" : amt12.Text = ""

        qty11.Text = "" : qty12.Text = "" : qty13.Text = "" : qty14.Text = "" : qty15.Text = ""
        qty16.Text = "" : qty17.Text = "" : qty18.Text = "" : qty19.Text = "" : qty110.Text = "" : qty111.Text = "" : qty112.Text = ""

        qty21.Text = "" : qty22.Text = "" : qty23.Text = "" : qty24.Text = "" : qty25.Text = ""
        qty26.Text = "" : qty27.Text = "" : qty28.Text = "" : qty29.Text = "" : qty210.Text = "" : qty211.Text = "" : qty212.Text = ""

        qty31.Text = "" : qty32.Text = "" : qty33.Text = "" : qty34.Text = "" : qty35.Text = ""
        qty36.Text = "" : qty37.Text = "" : qty38.Text = "" : qty39.Text = "" : qty310.Text = "" : qty311.Text = "" : qty312.Text = ""

        ' Zeroing the packed quantities keeps values from the previous memo out of the new one.
        q1 = 0 : q2 = 0 : q3 = 0 : q4 = 0 : q5 = 0 : q6 = 0 : q7 = 0 : q8 = 0 : q9 = 0 : q10 = 0 : q11 = 0 : q12 = 0
        cNo.Text = "" : dcod.Text = "" : dnam.Text = "" : dadd.Text = ""

        Dim ds1 As New DataSet

        Try

            st = "select  * from MemoMaster order by MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()

            For i = 0 To r - 1
                ' Substring(4) drops the leading busi digits, e.g. 12340005 shows as "0005"; a
                ' stored number under four characters long would throw.
                cNo.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString.Substring(4))
                rema.Text = ds1.Tables("cha").Rows(i)(11).ToString
            Next
            ' The assignments inside the loop are overwritten here, so rema ends up empty.
            rema.Text = ""

            st = "select max(MemoNo) from MemoMaster"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' MAX over an empty table gives a null that prints as "", so numbering starts at busi
            ' × 10000 + 1 (busi 1234 gives "0001"); otherwise it continues from the maximum, e.g.
            ' 12340007 becomes "0008".
            If ds1.Tables("cha").Rows(0)(0).ToString = "" Then cNo.Text = (busi.Text * 10000 + 1).ToString.Substring(4) _
            Else cNo.Text = CInt(ds1.Tables("cha").Rows(0)(0) + 1).ToString.Substring(4)

            ' Binding the grid to an empty DataSet clears the items shown for any earlier memo.
            ds1 = New DataSet
            dg1.DataSource = ds1
            ' The adapters above open and close the connection themselves, but ExecuteNonQuery
            ' needs it open, so it is opened here and closed after the scratch table MemoItemTem
            ' is emptied.
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from  MemoItemTem"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            cn.Close()

            ' A new memo shows the first add/delete pair and hides the pair used while an existing
            ' memo is loaded.
            caddList.Visible = True : deleList.Visible = True
            caddList2.Visible = False : deleList2.Visible = False
        Catch ex As Exception
            MsgBox("  Database Read Error " & ex.ToString)
        End Try
    End Sub

    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub dcod_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dcod.SelectedIndexChanged

    End Sub

    Private Sub cNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cNo.KeyPress
        ' Enter in the memo box runs the same load as picking from the list, so a typed number can
        ' be opened.
        If e.KeyChar = Chr(13) Then cNo_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub cNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged

        p = 1
        Do While (p <= 12)
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty1" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty2" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty3" & p).Text = ""
            TableLayoutPanel1.Controls("amt" & p).Text = ""
            p = p + 1
        Loop

        TOT.Text = ""
        Dim ds1 As DataSet

        Try

            ' The key is rebuilt the same way it was split, e.g. busi 1234 and typed "8" give
            ' 12340008; both texts must convert to numbers or the Catch reports it.
            st = "select  * from MemoMaster where MemoNo=" & (busi.Text * 10000 + cNo.Text)
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            ' Exit Sub still passes through Finally, so the navigation buttons are enabled even
            ' for an unknown number.
            If r = 0 Then MsgBox(" Invalid Challan.") : Exit Sub
            ' Fields are read by column position, so changing MemoMaster's column order changes
            ' which box gets which value; column 5 fills both dblo and dadd.
            cdat.Text = ds1.Tables("cha").Rows(0)(1).ToString
            cMon.Text = ds1.Tables("cha").Rows(0)(2).ToString

            sReg.Text = ds1.Tables("cha").Rows(0)(3).ToString

            dcod.Text = ds1.Tables("cha").Rows(0)(4).ToString
            dblo.Text = ds1.Tables("cha").Rows(0)(5).ToString
            dadd.Text = ds1.Tables("cha").Rows(0)(5).ToString
            cSCF.Text = ds1.Tables("cha").Rows(0)(6).ToString
            ctno.Text = ds1.Tables("cha").Rows(0)(7).ToString
            dpho.Text = ds1.Tables("cha").Rows(0)(9).ToString

            rema.Text = ds1.Tables("cha").Rows(0)(11).ToString
            dnam.Text = ds1.Tables("cha").Rows(0)(12).ToString
            sTyp.Text = ds1.Tables("cha").Rows(0)(13).ToString
            showItem(busi.Text * 10000 + cNo.Text)

            ' Only the exact text "lock" in column 10 hides the edit, delete and stock buttons;
            ' any other value shows them.
            If ds1.Tables("cha").Rows(0)(10).ToString = "lock" Then caddList2.Visible = False : deleList2.Visible = False : cUpdate.Visible = False : cDELETE.Visible = False : cStock.Visible = False _
            Else caddList2.Visible = True : deleList2.Visible = True : cUpdate.Visible = True : cDELETE.Visible = True : cStock.Visible = True
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            downMemo.Enabled = True : upMemo.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Like new_inv_Click it refreshes the list and proposes the next number, but it keeps the
    ''' typed entries and the scratch item table.
    ''' </summary>
    Private Sub cnew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cnew.Click
        Dim remark As String = rema.Text

        Try
            st = "select  * from MemoMaster order by MemoNo"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()

            For i = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString.Substring(4))
                rema.Text = ds1.Tables("cha").Rows(i)(11).ToString
            Next
            ' The remark saved at entry is restored after the loop overwrote rema.
            rema.Text = remark

            ds1 = New DataSet
            dg1.DataSource = ds1
            st = "select max(MemoNo) from MemoMaster"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0)(0).ToString = "" Then cNo.Text = (busi.Text * 10000 + 1).ToString.Substring(4) _
            Else cNo.Text = CInt(ds1.Tables("cha").Rows(0)(0) + 1).ToString.Substring(4)
            caddList.Visible = True : deleList.Visible = True : caddList2.Visible = False : deleList2.Visible = False
        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " & ex.ToString)
        End Try
    End Sub

    Private Sub TOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOT.Click
        ' Clicking the total reruns the calculation handler with the same sender and arguments.
        calcu_Click_1(sender, e)

    End Sub

End Class
