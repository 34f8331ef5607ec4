' Prepares a cash memo form and turns typed quantities into totals. On load it hides admin-only
' panels for non-admin users, fills the block, commodity and dealer lists through the shared OleDb
' connection, runs a date-based expiry check, starts a new invoice and clears the MemoItemTem
' table. It also builds a twelve-month list running April to March and fills the word tables that
' nct and fun use to spell numbers into w. calcu_Click resets q1..q12, recomputes each through its
' amtN_Click handler, and splits the summed quantity back into three display parts.
Imports System.Data
Imports System.Data.OleDb

Partial Public Class CashMemo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs these steps in a fixed order: new_inv_Click and initItem run before the month and word
    ''' tables are filled, so neither can rely on those tables.
    ''' </summary>
    Private Sub Cashmemo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If utype <> "admin" Then
            admPan.Visible = False
            deleList2.Visible = False
        End If

        ' Fill returns the number of rows added, so r bounds the loop that copies each distinct
        ' Block into dblo.
        st = "select Distinct Block from dealer  order by 1": adp = New OleDb.OleDbDataAdapter(st, cn): ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        dblo.Items.Clear()
        For i = 0 To r - 1
            dblo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
        ' Builds a yyyymmdd number so that comparing integers orders calendar days; each part is
        ' zero-padded to keep that order.
        Dim [cDate] As String = Format(Date.Now.Year, "0000") + Format(Date.Now.Month, "00") + Format(Date.Now.Day, "00")
        Dim a As Long = [cDate]
        ' Past the later threshold it shows the message and ends the process; past only the
        ' earlier one it warns and lets loading continue.
        If a >= 20260401 Then
            Dim dev As New Developer
            dev.mes.Text = "Software Has Been Expired. Renew Immediately."
            dev.ShowDialog()
            Environment.Exit(0)
        ElseIf a >= 20260301 Then
            Dim dev As New Developer
            dev.mes.Text = "Software will be expired very soon permanently. Renew Immediately."
            dev.ShowDialog()
        End If

        new_inv_Click(sender, e)

        initItem()

        bYear.Text = busi.Text
        ' Index 1 is April and index 12 is March, so the list follows an April-to-March year.
        mon(1) = "Apr."
        mon(2) = "May."
        mon(3) = "Jun."
        mon(4) = "Jul."
        mon(5) = "Aug."
        mon(6) = "Sep."
        mon(7) = "Oct."
        mon(8) = "Nov."
        mon(9) = "Dec."
        mon(10) = "Jan."
        mon(11) = "Feb."
        mon(12) = "Mar."
        cMon.Items.Clear()
        cMon2.Items.Clear()
        cMon1.Items.Clear()
        Dim sy As Integer = Format(Now.Date.Year, "0000")
        Dim sm As Integer = Format(Now.Date.Month, "00")
        ' In January to March the year that began last April is still running, so the starting
        ' year goes back by one. Example: month 2 of year Y gives Apr.(Y-1) through Dec.(Y-1),
        ' then Jan.Y to Mar.Y.
        If sm < 4 Then
            sy = sy - 1
        End If
        For i = 1 To 12
            ' Index 10 is January, where the calendar year advances.
            If i = 10 Then
                sy = sy + 1
            End If
            cMon.Items.Add(mon(i) & sy)
            cMon2.Items.Add(mon(i) & sy)
            cMon1.Items.Add(mon(i) & sy)
        Next

        ' Each word carries a leading space so that fun can append words one after another.
        u(1) = " One"
        u(2) = " Two"
        u(3) = " Three"
        u(4) = " Four"
        u(5) = " Five"
        u(6) = " Six"
        u(7) = " Seven"
        u(8) = " Eight"
        u(9) = " Nine"
        t(1) = " Ten"
        t(2) = " Twenty"
        t(3) = " Thirty"
        t(4) = " Fourty"
        t(5) = " Fifty"
        t(6) = " Sixty"
        t(7) = " Seventy"
        t(8) = " Eighty"
        t(9) = " Ninety"
        teen(1) = " Eleven"
        teen(2) = " Twelve"
        teen(3) = " Thirteen"
        teen(4) = " Fourteen"
        teen(5) = " Fifteen"
        teen(6) = " Sixteen"
        teen(7) = " Seventeen"
        teen(8) = " Eighteen"
        teen(9) = " Nineteen"
        Try
            st = "select distinct Commodity from commoBlock order by 1": adp = New OleDb.OleDbDataAdapter(st, cn): Dim comDs As New DataSet
            Dim comRows As Integer = adp.Fill(comDs, "cha")
            cnam.Items.Clear()
            cnam1.Items.Clear()
            For i = 0 To comRows - 1
                cnam.Items.Add(comDs.Tables("cha").Rows(i).Item(0).ToString)
                cnam1.Items.Add(comDs.Tables("cha").Rows(i).Item(0).ToString)
            Next
            st = "select * from dealer order by Dname": adp = New OleDb.OleDbDataAdapter(st, cn): Dim dealerDs As New DataSet
            ' The grid is bound before Fill, so it shows the "com" table once Fill creates it.
            dg1.DataSource = dealerDs
            Dim dealerRows As Integer = adp.Fill(dealerDs, "com")
            dcod.Items.Clear()
            dnam.Items.Clear()
            ' Column 0 goes to dcod and column 2 to dnam in the same row order, so the two lists
            ' match item for item by position.
            For i = 0 To dealerRows - 1
                dcod.Items.Add(dealerDs.Tables("com").Rows(i).Item(0).ToString)
                dnam.Items.Add(dealerDs.Tables("com").Rows(i).Item(2).ToString)
            Next
            ' Fill opens and closes a closed connection by itself, but ExecuteNonQuery needs it
            ' open explicitly.
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from MemoItemTem "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Leaves the shared connection closed whether loading succeeded or failed.
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Appends to w the words for n from 1 to 99. Example: 34 takes the last branch, t(3) then
    ''' u(4), giving " Thirty" followed by a space and " Four".
    ''' </summary>
    Sub fun(ByVal n As Integer)
        If n > 10 And n < 20 Then
            w = w + teen(n Mod 10)
        ElseIf n > 0 And n < 10 Then
            w = w + u(n)
        ElseIf n Mod 10 = 0 Then
            w = w + t(Int(n / 10))
        Else
            w = w + t(Int(n / 10)) + " " + u(n Mod 10)
        End If
    End Sub

    ''' <summary>
    ''' Appends n to w in Indian grouping, band by band, cutting n down after each band. Example:
    ''' 1234567 gives Twelve Lac, Thirty Four Thousand, Five Hundred, Sixty Seven. Callers must
    ''' clear w first, because this only appends.
    ''' </summary>
    Sub nct(ByVal n As Integer)
        If n > 9999999 And n < 1000000000 Then
            fun(Int(n / 10000000))
            w = w + " Crore "
            n = n Mod 10000000
        End If
        If n > 99999 And n < 10000000 Then
            fun(Int(n / 100000))
            w = w + " Lac "
            n = n Mod 100000
        End If
        If n > 999 And n < 100000 Then
            fun(Int(n / 1000))
            w = w + " Thousand "
            n = n Mod 1000
        End If
        If n > 99 And n < 1000 Then
            fun(Int(n / 100))
            w = w + " Hundred "
            n = n Mod 100
        End If
        ' Only the remainder below 100 is left here, and zero adds no words.
        If n <> 0 Then fun(n)
    End Sub

    ''' <summary>
    ''' Each q value is zeroed and then set again by its amtN_Click handler, so the totals come only
    ''' from the current quantity boxes.
    ''' </summary>
    Private Sub calcu_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calcu.Click
        Try
            q1 = 0
            q2 = 0
            q3 = 0
            q4 = 0
            q5 = 0
            q6 = 0
            q7 = 0
            q8 = 0
            q9 = 0
            q10 = 0
            q11 = 0
            q12 = 0

            amt1_Click(sender, e)
            amt2_Click(sender, e)
            amt3_Click(sender, e)
            amt4_Click(sender, e)
            amt5_Click(sender, e)
            amt6_Click(sender, e)
            amt7_Click(sender, e)
            amt8_Click(sender, e)
            amt9_Click(sender, e)
            amt10_Click(sender, e)
            amt11_Click(sender, e)
            amt12_Click(sender, e)

            ' Adds the amt1..amt12 texts as CDbl sees them; an amount box that cannot be parsed
            ' throws and is reported by the Catch.
            TOT.Text = Format(0 + CDbl(amt1.Text) + 0 + CDbl(amt2.Text) + 0 + CDbl(amt3.Text) + 0 + CDbl(amt4.Text) +
                0 + CDbl(amt5.Text) + 0 + CDbl(amt6.Text) + 0 + CDbl(amt7.Text) +
                 0 + CDbl(amt8.Text) + 0 + CDbl(amt9.Text) + 0 + CDbl(amt10.Text) +
                0 + CDbl(amt11.Text) + 0 + CDbl(amt12.Text), "0.00")

            SAVE.Visible = True

            Dim totq As Double = (q1 + q2 + q3 + q4 + q5 + q6 + q7 + q8 + q9 + q10 + q11 + q12)
            ' Scales to whole 1/100000 units. Assigning to Integer rounds, and totals above about
            ' 21474 overflow. Example: 2.0525 becomes 205250.
            Dim totq1 As Integer = 100000 * (totq)
            totqty11.Text = Format(Int(totq1 / 100000), "0")
            ' Continuing 205250: the first part is 2, then Int(205.25) Mod 100 gives 05, and
            ' 205250 Mod 1000 gives 250.
            totqty21.Text = Format(Int(totq1 / 1000) Mod 100, "00")
            totqty31.Text = Format((totq1 Mod 1000), "000")

            ' Groups fixed row numbers into four subtotals, shown to five decimals to match the
            ' 1/100000 resolution of the quantities.
            Dim tota As Double = (q2 + q6)
            Dim totr As Double = (q1 + q5 + q9 + q11)
            Dim tots As Double = (q4 + q8)
            Dim totw As Double = (q3 + q7 + q10 + q12)
            toA.Text = Format(tota, "0.00000")
            toR.Text = Format(totr, "0.00000")
            toS.Text = Format(tots, "0.00000")
            toW.Text = Format(totw, "0.00000")

        Catch ex As Exception
            MsgBox("Data error::" + ex.ToString)
        End Try
    End Sub

    Private Sub amt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt1.Click
        ' An empty box counts as 0; any other text is converted to Double and throws if it is not
        ' numeric.
        Dim a As Double = IIf(qty11.Text = "", 0, qty11.Text), b As Double = IIf(qty21.Text = "", 0, qty21.Text), c As Double = IIf(qty31.Text = "", 0, qty31.Text)
        ' The second box is worth 1000 units and the third 1 unit, out of 100000 per whole.
        ' Example: 2, 5 and 250 give 2 + 5250/100000 = 2.0525.
        q1 = a + ((b * 1000 + c) / 100000)
        ' Sets the amount to zero; the other amtN handlers follow the same pattern for their own
        ' rows.
        amt1.Text = 0
    End Sub
    Private Sub amt2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt2.Click
        Dim a As Double = IIf(qty12.Text = "", 0, qty12.Text), b As Double = IIf(qty22.Text = "", 0, qty22.Text), c As Double = IIf(qty32.Text = "", 0, qty32.Text)
        q2 = a + ((b * 1000 + c) / 100000)
        amt2.Text = 0

    End Sub
    Private Sub amt3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt3.Click
        Dim a As Double = IIf(qty13.Text = "", 0, qty13.Text), b As Double = IIf(qty23.Text = "", 0, qty23.Text), c As Double = IIf(qty33.Text = "", 0, qty33.Text)
        q3 = a + ((b * 1000 + c) / 100000)
        amt3.Text = 0

    End Sub
    Private Sub amt4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt4.Click
        Dim a As Double = IIf(qty14.Text = "", 0, qty14.Text), b As Double = IIf(qty24.Text = "", 0, qty24.Text), c As Double = IIf(qty34.Text = "", 0, qty34.Text)
        q4 = a + ((b * 1000 + c) / 100000)
        amt4.Text = 0

    End Sub
    Private Sub amt5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt5.Click
        Dim a As Double = IIf(qty15.Text = "", 0, qty15.Text), b As Double = IIf(qty25.Text = "", 0, qty25.Text), c As Double = IIf(qty35.Text = "", 0, qty35.Text)
        q5 = a + ((b * 1000 + c) / 100000)
        amt5.Text = 0

    End Sub
    Private Sub amt6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt6.Click
        Dim a As Double = IIf(qty16.Text = "", 0, qty16.Text), b As Double = IIf(qty26.Text = "", 0, qty26.Text), c As Double = IIf(qty36.Text = "", 0, qty36.Text)
        q6 = a + ((b * 1000 + c) / 100000)
        amt6.Text = 0

    End Sub
    Private Sub amt7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt7.Click
        Dim a As Double = IIf(qty17.Text = "", 0, qty17.Text), b As Double = IIf(qty27.Text = "", 0, qty27.Text), c As Double = IIf(qty37.Text = "", 0, qty37.Text)
        q7 = a + ((b * 1000 + c) / 100000)
        amt7.Text = 0

    End Sub

End Class
