' Sets up the memo-cancel form and turns three-part quantity entries into totals. On load it
' checks the system date against a validity cut-off, fills the month, dealer, block and commodity
' lists, loads the word tables, and empties the MemoItemDeleTem table. The word tables feed fun
' and nct, which append an amount in words to the shared field w using crore, lac, thousand and
' hundred. calcu_Click_1 zeroes q1 to q12, calls each amtN_Click to refill its q field from a row
' of three text boxes, then shows the combined total and four group sums.
Partial Public Class CashMemoCancel
    Inherits System.Windows.Forms.Form

    Private Sub Cashmemo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        st = "select Distinct Block from dealer  order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        ' Fill returns the number of rows loaded, so r bounds the loop that copies the first
        ' column into dblo.
        r = adp.Fill(ds1, "cha")
        dblo.Items.Clear()
        For i = 0 To r - 1
            dblo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
        ''*******************************************************************************************************
        '**************Expiry Part***************
        Dim k1 As Long
        Dim k4 As String
        Dim k5 As String
        Dim k6 As String
        k4 = Format(Date.Now.Year, "0000")
        k5 = Format(Date.Now.Month, "00")
        k6 = Format(Date.Now.Day, "00")
        ' Year, month and day are zero-padded before joining, so the resulting yyyymmdd number
        ' compares in calendar order.
        k1 = k4 & k5 & k6
        ' The later cut-off is tested first; Environment.Exit ends the process once the dialog
        ' closes, while the earlier cut-off only warns and loading goes on.
        If (k1 >= 20260401) Then
            Dim ls As New Developer
            ls.mes.Text = "Software Has Been Expired. Renew Immediately."
            ls.ShowDialog()
            Environment.Exit(0)
        ElseIf (k1 >= 20260301) Then
            Dim ls As New Developer
            ls.mes.Text = "Software will be expired very soon permanently. Renew Immediately."
            ls.ShowDialog()
        End If
        '***********************************
        new_inv_Click(sender, e)
        initItem()
        bYear.Text = busi.Text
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
        Dim xy As Integer
        Dim m As Integer
        cMon.Items.Clear()
        cMon2.Items.Clear()
        cMon1.Items.Clear()
        ' The list always runs April to March. If the current month is before April, the start
        ' year steps back one, so in month 2 of year Y the entries run from Apr.(Y-1) to Mar.Y.
        xy = Format(DateAndTime.Now.Date.Year, "0000")
        m = Format(DateAndTime.Now.Date.Month, "00")
        If m < 4 Then xy = xy - 1
        For i = 1 To 12
            ' Index 10 is "Jan.", so the year goes up by one from January onward.
            If i = 10 Then xy = xy + 1
            cMon.Items.Add(mon(i) & xy)
            cMon2.Items.Add(mon(i) & xy)
            cMon1.Items.Add(mon(i) & xy)
        Next
        ' Each word starts with a space so that fun can join words without adding separators;
        ' index 0 of these arrays is never assigned here.
        u(1) = " One" : u(2) = " Two" : u(3) = " Three"
        u(4) = " Four" : u(5) = " Five" : u(6) = " Six"
        u(7) = " Seven" : u(8) = " Eight" : u(9) = " Nine"
        t(1) = " Ten" : t(2) = " Twenty" : t(3) = " Thirty"
        t(4) = " Fourty" : t(5) = " Fifty" : t(6) = " Sixty"
        t(7) = " Seventy" : t(8) = " Eighty" : t(9) = " Ninety"
        teen(1) = " Eleven" : teen(2) = " Twelve" : teen(3) = " Thirteen"
        teen(4) = " Fourteen" : teen(5) = " Fifteen" : teen(6) = " Sixteen"
        teen(7) = " Seventeen" : teen(8) = " Eighteen"
        teen(9) = " Nineteen"
        Try
            st = "select distinct Commodity from commoBlock order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ' This local ds1 hides the form-level ds1 used for the block list above.
            Dim ds1 As New DataSet
            Dim cr As Integer = adp.Fill(ds1, "cha")
            cnam.Items.Clear()
            cnam1.Items.Clear()
            For i = 0 To cr - 1
                cnam.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
                cnam1.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next

            st = "select * from dealer order by Dname"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            ' The grid is bound to the DataSet before Fill, so it shows the "com" table once that
            ' table is loaded.
            dg1.DataSource = ds
            Dim r0 As Integer = adp.Fill(ds, "com")
            dcod.Items.Clear()
            dnam.Items.Clear()
            For i = 0 To r0 - 1
                ' Codes come from column 0 and names from column 2 of the same row, so matching
                ' indexes in dcod and dnam refer to the same dealer.
                dcod.Items.Add(ds.Tables("com").Rows(i).Item(0).ToString)
                dnam.Items.Add(ds.Tables("com").Rows(i).Item(2).ToString)
            Next

            ' Fill opens and closes the connection itself, but ExecuteNonQuery needs it open; the
            ' Finally block closes it either way.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            '''' Delete All Data from Temp TABLE
            st = "delete from MemoItemDeleTem "
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Appends the words for 0 &lt; n &lt; 100 to w. For example, 15 gives teen(5) " Fifteen", 40
    ''' gives t(4) alone, and 45 gives " Fourty" followed by a space and " Five".
    ''' </summary>
    Sub fun(ByVal n As Integer)
        If (n > 10 And n < 20) Then
            w = w & teen(n Mod 10)
            Exit Sub
        End If
        If (n > 0 And n < 10) Then
            w = w & u(n)
            Exit Sub
        End If
        If ((n Mod 10) = 0) Then
            w = w & t(Int(n / 10))
        Else
            w = w & t(Int(n / 10)) & " " & u(n Mod 10)
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Appends n in words to w without clearing it, so the caller must reset w first. Each stage
    ''' reduces n to its remainder for the next stage. For 1234567: fun(12) then " Lac ", n=34567;
    ''' fun(34) then " Thousand ", n=567; fun(5) then " Hundred ", n=67; fun(67).
    ''' </summary>
    Sub nct(ByVal n As Integer)
        If (n > 9999999 And n < 1000000000) Then : fun(Int(n / 10000000)) : w = w & " Crore " : n = n Mod 10000000 : End If
        If (n > 99999 And n < 10000000) Then : fun(Int(n / 100000)) : w = w & " Lac " : n = n Mod 100000 : End If
        If (n > 999 And n < 100000) Then : fun(Int(n / 1000)) : w = w & " Thousand " : n = n Mod 1000 : End If
        If (n > 99 And n < 1000) Then : fun(Int(n / 100)) : w = w & " Hundred " : n = n Mod 100 : End If
        If (n <> 0) Then : fun(n) : End If

    End Sub


    Private Sub calcu_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calcu.Click
        Dim totalQ As Double
        Dim tot2k As Integer
        Try
            ' The q fields hold the results of the amt handlers, so they are cleared first;
            ' otherwise a row that fails would keep its old value.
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
            ' The leading 0 makes each + a numeric addition instead of string concatenation; text
            ' that is not numeric throws, and the Catch reports it.
            TOT.Text = Format(0 + amt1.Text + 0 + amt2.Text + 0 + amt3.Text + 0 + amt4.Text + 0 + amt5.Text + 0 + amt6.Text + 0 + amt7.Text + 0 + amt8.Text + 0 + amt9.Text + 0 + amt10.Text + 0 + amt11.Text + 0 + amt12.Text, "0.00")

            SAVE.Visible = True
            totalQ = q1 + q2 + q3 + q4 + q5 + q6 + q7 + q8 + q9 + q10 + q11 + q12
            ' Assigning to Integer rounds to the nearest unit, which absorbs small floating-point
            ' error. Totals of about 21474 or more overflow Integer and end in the Catch.
            tot2k = 100000.0000000000# * totalQ
            ' The scaled total is split back into the three fields. For 234567 this gives 2,
            ' Int(234.567) Mod 100 = 34, and 567.
            totqty11.Text = Format(Int(tot2k / 100000), "0")
            totqty21.Text = Format((Int(tot2k / 1000) Mod 100), "00")
            totqty31.Text = Format((tot2k Mod 1000), "000")

            Dim qAR, qRO, qOF, qWA As Double

            ' The twelve rows are added into four fixed groups, and each row belongs to exactly
            ' one group.
            qAR = q2 + q6
            qRO = q1 + q5 + q9 + q11
            qOF = q4 + q8
            qWA = q3 + q7 + q10 + q12

            toA.Text = Format(qAR, "0.00000")
            toR.Text = Format(qRO, "0.00000")
            toS.Text = Format(qOF, "0.00000")
            toW.Text = Format(qWA, "0.00000")
        Catch ex As Exception
            MsgBox("Data error::" & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Reads one row as whole part, two-digit middle part and three-digit low part. An empty box
    ''' counts as 0. For 2, 34 and 567 this gives 2 + (34000 + 567)/100000 = 2.34567.
    ''' </summary>
    Private Sub amt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt1.Click
        Dim q1111, q2222, tampq1 As Double
        q1111 = IIf(qty11.Text = "", 0, qty11.Text)
        q2222 = IIf(qty21.Text = "", 0, qty21.Text)
        tampq1 = IIf(qty31.Text = "", 0, qty31.Text)

        ' The middle part is multiplied by 1000 and the low part is added before scaling, so the
        ' low part fills the last three of the five decimal places.
        q1 = q1111 + ((q2222 * 1000 + tampq1) / 100000)
        amt1.Text = 0
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same conversion as amt1_Click, using the second row of boxes and storing the result in q2.
    ''' </summary>
    Private Sub amt2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt2.Click
        Dim q1111, q2222, tampq1 As Double
        q1111 = IIf(qty12.Text = "", 0, qty12.Text)
        q2222 = IIf(qty22.Text = "", 0, qty22.Text)
        tampq1 = IIf(qty32.Text = "", 0, qty32.Text)
        q2 = q1111 + ((q2222 * 1000 + tampq1) / 100000)
        amt2.Text = 0

        Exit Sub
    End Sub
    ''' <summary>
    ''' Same conversion for the third row, stored in q3.
    ''' </summary>
    Private Sub amt3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt3.Click
        Dim q1111, q2222, tampq1 As Double
        q1111 = IIf(qty13.Text = "", 0, qty13.Text)
        q2222 = IIf(qty23.Text = "", 0, qty23.Text)
        tampq1 = IIf(qty33.Text = "", 0, qty33.Text)
        q3 = q1111 + ((q2222 * 1000 + tampq1) / 100000)

        amt3.Text = 0

        Exit Sub
    End Sub
    ''' <summary>
    ''' Same conversion for the fourth row, stored in q4.
    ''' </summary>
    Private Sub amt4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt4.Click
        Dim q1111, q2222, tampq1 As Double
        q1111 = IIf(qty14.Text = "", 0, qty14.Text)
        q2222 = IIf(qty24.Text = "", 0, qty24.Text)
        tampq1 = IIf(qty34.Text = "", 0, qty34.Text)
        q4 = q1111 + ((q2222 * 1000 + tampq1) / 100000)
        amt4.Text = 0

        Exit Sub
    End Sub
    ''' <summary>
    ''' Same conversion for the fifth row, stored in q5.
    ''' </summary>
    Private Sub amt5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt5.Click

        Dim q1111, q2222, tampq1 As Double
        q1111 = IIf(qty15.Text = "", 0, qty15.Text)
        q2222 = IIf(qty25.Text = "", 0, qty25.Text)
        tampq1 = IIf(qty35.Text = "", 0, qty35.Text)
        q5 = q1111 + ((q2222 * 1000 + tampq1) / 100000)

        amt5.Text = 0

        Exit Sub
    End Sub
    ''' <summary>
    ''' Same conversion for the sixth row, stored in q6.
    ''' </summary>
    Private Sub amt6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt6.Click
        Dim q1111, q2222, tampq1 As Double
        q1111 = IIf(qty16.Text = "", 0, qty16.Text)
        q2222 = IIf(qty26.Text = "", 0, qty26.Text)
        tampq1 = IIf(qty36.Text = "", 0, qty36.Text)
        q6 = q1111 + ((q2222 * 1000 + tampq1) / 100000)

        amt6.Text = 0

        Exit Sub
    End Sub
    ''' <summary>
    ''' Same conversion for the seventh row, stored in q7.
    ''' </summary>
    Private Sub amt7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt7.Click
        Dim q1111, q2222, tampq1 As Double
        q1111 = IIf(qty17.Text = "", 0, qty17.Text)
        q2222 = IIf(qty27.Text = "", 0, qty27.Text)
        tampq1 = IIf(qty37.Text = "", 0, qty37.Text)
        q7 = q1111 + ((q2222 * 1000 + tampq1) / 100000)

        amt7.Text = 0

        Exit Sub
    End Sub

End Class
