Partial Public Class CashMemoCancel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds row 8's quantity in q8 from its three boxes, undoing the split that
    ''' loadAdvList_Click writes: whole units, a two-digit part and a three-digit part of the
    ''' fraction. An empty box counts as 0. Text that CDbl cannot read throws, and nothing in this
    ''' method catches it.
    ''' </summary>
    Private Sub amt8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt8.Click
        Dim a As Double
        Dim b As Double
        Dim c As Double
        a = CDbl(IIf(qty18.Text = "", 0, qty18.Text))
        b = CDbl(IIf(qty28.Text = "", 0, qty28.Text))
        c = CDbl(IIf(qty38.Text = "", 0, qty38.Text))
        ' b * 1000 + c puts the two parts back into hundred-thousandths, so 12, 34 and 500 give 12
        ' + (34000 + 500) / 100000 = 12.345.
        q8 = (a + (b * 1000 + c) / 100000)
        amt8.Text = 0
    End Sub

    ''' <summary>
    ''' Same combination as amt8_Click, for row 9 into q9.
    ''' </summary>
    Private Sub amt9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt9.Click
        Dim a As Double
        Dim b As Double
        Dim c As Double
        a = CDbl(IIf(qty19.Text = "", 0, qty19.Text))
        b = CDbl(IIf(qty29.Text = "", 0, qty29.Text))
        c = CDbl(IIf(qty39.Text = "", 0, qty39.Text))
        q9 = (a + (b * 1000 + c) / 100000)
        amt9.Text = 0
    End Sub

    ''' <summary>
    ''' Same combination as amt8_Click, for row 10 into q10.
    ''' </summary>
    Private Sub amt10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt10.Click
        Dim a As Double
        Dim b As Double
        Dim c As Double
        a = CDbl(IIf(qty110.Text = "", 0, qty110.Text))
        b = CDbl(IIf(qty210.Text = "", 0, qty210.Text))
        c = CDbl(IIf(qty310.Text = "", 0, qty310.Text))
        q10 = (a + (b * 1000 + c) / 100000)
        amt10.Text = 0
    End Sub

    ''' <summary>
    ''' Same combination as amt8_Click, for row 11 into q11.
    ''' </summary>
    Private Sub amt11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt11.Click
        Dim a As Double
        Dim b As Double
        Dim c As Double
        a = CDbl(IIf(qty111.Text = "", 0, qty111.Text))
        b = CDbl(IIf(qty211.Text = "", 0, qty211.Text))
        c = CDbl(IIf(qty311.Text = "", 0, qty311.Text))
        q11 = (a + (b * 1000 + c) / 100000)
        amt11.Text = 0
    End Sub

    ''' <summary>
    ''' Same combination as amt8_Click, for row 12 into q12.
    ''' </summary>
    Private Sub amt12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt12.Click
        Dim a As Double
        Dim b As Double
        Dim c As Double
        a = CDbl(IIf(qty112.Text = "", 0, qty112.Text))
        b = CDbl(IIf(qty212.Text = "", 0, qty212.Text))
        c = CDbl(IIf(qty312.Text = "", 0, qty312.Text))
        q12 = (a + (b * 1000 + c) / 100000)
        amt12.Text = 0
    End Sub

    ''' <summary>
    ''' Resets the form for a new memo and then works like cnew_Click: it reloads the memo list and
    ''' proposes the next memo number. Unlike cnew_Click, it also empties MemoItemDeleTem.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        dpho.Text = ""
        rema.Text = ""

        gtot.Text = 0
        TOT.Text = 0
        toA.Text = 0
        toS.Text = 0
        toW.Text = 0
        toR.Text = 0

        depoche.Text = 0
        depoban.Text = ""
        For p = 1 To 12
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty1" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty2" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty3" & p).Text = ""
            TableLayoutPanel1.Controls("amt" & p).Text = ""

        Next
        amt1.Text = ""
        amt2.Text = ""
        amt3.Text = ""
        amt4.Text = ""
        amt5.Text = ""
        amt6.Text = ""
        amt7.Text = ""
        amt8.Text = ""
        amt9.Text = ""
        amt10.Text = ""
        amt11.Text = ""
        amt12.Text = ""
        qty11.Text = ""
        qty12.Text = ""
        qty13.Text = ""
        qty14.Text = ""
        qty15.Text = ""
        qty16.Text = ""
        qty17.Text = ""
        qty18.Text = ""
        qty19.Text = ""
        qty110.Text = ""
        qty111.Text = ""
        qty112.Text = ""
        qty21.Text = ""
        qty22.Text = ""
        qty23.Text = ""
        qty24.Text = ""
        qty25.Text = ""
        qty26.Text = ""
        qty27.Text = ""
        qty28.Text = ""
        qty29.Text = ""
        qty210.Text = ""
        qty211.Text = ""
        qty212.Text = ""
        qty31.Text = ""
        qty32.Text = ""
        qty33.Text = ""
        qty34.Text = ""
        qty35.Text = ""
        qty36.Text = ""
        qty37.Text = ""
        qty38.Text = ""
        qty39.Text = ""
        qty310.Text = ""
        qty311.Text = ""
        qty312.Text = ""
        ' q1 to q12 hold the quantities built by the amt clicks, so zeroing them keeps a previous
        ' memo's values from carrying into the next one.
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

        cNo.Text = ""
        dcod.Text = ""
        dnam.Text = ""
        dadd.Text = ""

        Dim ds As New DataSet
        Try

            st = "select  * from MemoMasterDele" & " order by MemoNo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            cNo.Items.Clear()
            ' Each MemoNo is listed without its first four characters, which hold the busi part.
            ' With a four-digit busi such as 1234, MemoNo 12340025 is listed as 0025. rema is
            ' overwritten for each row and then blanked just after the loop.
            For i = 0 To r - 1
                cNo.Items.Add((ds.Tables("cha").Rows(i).Item(0).ToString).Substring(4))
                rema.Text = ds.Tables("cha").Rows(i).Item(11).ToString
            Next
            rema.Text = ""
            st = "select max(MemoNo) from MemoMasterDele"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")

            ' On an empty MemoMasterDele, max returns one row holding a null, and its ToString is
            ' empty. The first memo is then busi * 10000 + 1, so busi 1234 proposes 0001.
            If ds.Tables("cha").Rows(0).Item(0).ToString = "" Then
                cNo.Text = (CDbl(busi.Text) * 10000 + 1).ToString.Substring(4)
            Else
                ' Otherwise the proposal is the largest MemoNo plus one, held in an Integer, so
                ' 12340025 proposes 0026.
                Dim si As Integer
                si = ds.Tables("cha").Rows(0).Item(0) + 1
                cNo.Text = (si.ToString).Substring(4)
            End If

            ds = New DataSet
            dg1.DataSource = ds
            ' Fill opens and closes a closed connection by itself, but ExecuteNonQuery needs it
            ' open, so it is opened here and closed again after the delete.
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from  MemoItemDeleTem"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            cn.Close()

            ' The first pair of list controls is shown and the second pair hidden, the same state
            ' cnew_Click leaves.
            caddList.Visible = True
            deleList.Visible = True
            caddList2.Visible = False
            deleList2.Visible = False
        Catch ex As Exception
            MsgBox("  Database Read Error " & ex.ToString)
        End Try

    End Sub


    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub dcod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dcod.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Pressing Enter in the memo box runs the same load as picking an entry from its list, so a
    ''' typed entry can be fetched.
    ''' </summary>
    Private Sub cNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cNo.KeyPress
        If e.KeyChar = Chr(13) Then cNo_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged

        ' The panel and total are cleared before the lookup, so an invalid entry leaves nothing
        ' from the previous memo on screen.
        For p = 1 To 12
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty1" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty2" & p).Text = ""
            TableLayoutPanel1.Controls("TableLayoutPanel" & p + 1).Controls("qty3" & p).Text = ""
            TableLayoutPanel1.Controls("amt" & p).Text = ""
        Next
        TOT.Text = ""
        Dim ds As DataSet
        Try

            ' The full memo number is rebuilt as busi * 10000 plus the shown entry, so 1234 and
            ' 0025 give 12340025, and it goes into the SQL text as a number. An entry that cannot
            ' convert throws and is reported by the handler below.
            st = "select  * from MemoMasterDele where MemoNo=" & CDbl(busi.Text) * 10000 + cNo.Text
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox(" Invalid Challan.")
                Exit Sub
            End If
            ' Header fields are read by column position in MemoMasterDele, so reordering its
            ' columns changes what each box shows. Column 5 fills both dblo and dadd.
            cdat.Text = ds.Tables("cha").Rows(0).Item(1).ToString
            cMon.Text = ds.Tables("cha").Rows(0).Item(2).ToString
            sReg.Text = ds.Tables("cha").Rows(0).Item(3).ToString
            dcod.Text = ds.Tables("cha").Rows(0).Item(4).ToString
            dblo.Text = ds.Tables("cha").Rows(0).Item(5).ToString
            dadd.Text = ds.Tables("cha").Rows(0).Item(5).ToString
            cSCF.Text = ds.Tables("cha").Rows(0).Item(6).ToString
            ctno.Text = ds.Tables("cha").Rows(0).Item(7).ToString
            dpho.Text = ds.Tables("cha").Rows(0).Item(9).ToString
            rema.Text = ds.Tables("cha").Rows(0).Item(11).ToString
            dnam.Text = ds.Tables("cha").Rows(0).Item(12).ToString
            sTyp.Text = ds.Tables("cha").Rows(0).Item(13).ToString
            ' showItem is given the same full memo number that was used for the master lookup.
            showItem(CDbl(busi.Text) * 10000 + cNo.Text)
            caddList2.Visible = False
            deleList2.Visible = False

            cDELETE.Visible = False
            cStock.Visible = False

            admPan.Visible = False
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            ' The Finally block also runs on the invalid-memo exit, so the memo stepping buttons
            ' are enabled after any load attempt.
            downMemo.Enabled = True
            upMemo.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the memo list and proposes the next memo number in the same way as new_inv_Click,
    ''' but leaves the entered fields and MemoItemDeleTem alone. loadAdvList_Click calls it first.
    ''' It fills the shared ds1, which loadAdvList_Click then replaces for its Commo lookups.
    ''' </summary>
    Private Sub cnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnew.Click
        Try
            st = "select  * from MemoMasterDele" & " order by MemoNo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            For i = 0 To r - 1
                cNo.Items.Add((ds1.Tables("cha").Rows(i).Item(0).ToString).Substring(4))
                rema.Text = ds1.Tables("cha").Rows(i).Item(11).ToString
            Next
            rema.Text = ""
            ds1 = New DataSet
            ' Binding an empty DataSet clears whatever dg1 was showing.
            dg1.DataSource = ds1
            st = "select max(MemoNo) from MemoMasterDele"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")


            If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                cNo.Text = (CDbl(busi.Text) * 10000 + 1).ToString.Substring(4)
            Else
                Dim si As Integer
                si = ds1.Tables("cha").Rows(0).Item(0) + 1
                cNo.Text = (si.ToString).Substring(4)
            End If


            caddList.Visible = True
            deleList.Visible = True
            caddList2.Visible = False
            deleList2.Visible = False
        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Clicking the total runs calcu_Click_1 with the same sender and event arguments.
    ''' </summary>
    Private Sub TOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOT.Click
        calcu_Click_1(sender, e)
    End Sub
End Class
