' Records shortage quantities per commodity, block and date in the MDMshortage table and lists
' them in a grid. Loading the form fills the block list from distinct dealer sType values and the
' commodity list from CommoBlock. Saving inserts a row when none matches that commodity, block and
' date, otherwise updates its quantity, then reloads the whole table into dg1 with its row count
' in co. All handlers reuse cn, st, adp, ds1 and r, each overwriting what the last left.
Imports System.Data.OleDb
Public Class MDMshortage
    Private Sub save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Only the exact text "0" counts as empty, so "0.0" passes; Exit Sub still runs the
            ' Finally block, closing cn.
            If cqty.Text = "0" Or sTyp.Text = "" Or cnam.Text = "" Then MsgBox("Empty Data.") : Exit Sub
            st = "select * from MDMshortage where Commodity=? and Block=? and  SDate=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
            adp.SelectCommand.Parameters.AddWithValue("@Block", sTyp.Text)
            adp.SelectCommand.Parameters.AddWithValue("@SDate", sdat.Text)
            ds1 = New DataSet
            ' Fill returns the number of matching rows, and zero chooses insert over update.
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                ' With no column list the values fill the table's columns in their defined order,
                ' and OleDb binds each ? by position, so the parameters below follow that order.
                st = "insert into MDMshortage values(?,?,?,?)"
            Else
                st = "update  MDMshortage set Qty=? where Commodity=? and Block=? and  SDate=?"
            End If
            cmd = New OleDbCommand(st, cn)
            If r = 0 Then
                cmd.Parameters.AddWithValue("@SDate", sdat.Text)
                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                cmd.Parameters.AddWithValue("@Block", sTyp.Text)
                ' CDbl throws on non-numeric text, and the Catch then shows its commodity message
                ' for any exception.
                cmd.Parameters.AddWithValue("@Qty", CDbl(cqty.Text))
            Else
                ' Qty comes first because its ? precedes the WHERE placeholders.
                cmd.Parameters.AddWithValue("@Qty", CDbl(cqty.Text))
                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                cmd.Parameters.AddWithValue("@Block", sTyp.Text)
                cmd.Parameters.AddWithValue("@SDate", sdat.Text)
            End If
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Shortage Quantity Saved.")

            st = "select * from MDMshortage"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub shows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shows.Click
        st = "select * from MDMshortage"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        ' Fill opens a closed connection itself and closes it again.
        r = adp.Fill(ds1, "cha")
        co.Text = r
        dg1.DataSource = ds1
        dg1.DataMember = "cha"
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        cnam.Text = ""
        sTyp.Text = "NA"
        ' After this reset, saving is refused until a quantity is entered.
        cqty.Text = "0"
        ds1 = New DataSet
        dg1.DataSource = ds1
    End Sub

    Private Sub MDMshortage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        st = "select Distinct sType from dealer  order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        sTyp.Items.Clear()
        ' r is the row count, so zero rows leave the list empty.
        For i = 0 To r - 1
            sTyp.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next

        st = "select distinct Commodity from CommoBlock order by commodity"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cnam.Items.Clear()

        For i = 0 To r - 1
            cnam.Items.Add(ds1.Tables("cha").Rows(i).Item(0))
        Next
    End Sub
End Class
