Imports System.IO

''' <summary>The Access SQL the program relies on, through the OleDb classes as the program calls them.</summary>
Public Class DatabaseTests
    Inherits TestDb

    <Fact>
    Public Sub FreshDatabaseIsMadeFromTheSchemaAndAnExistingOneIsKept()
        Dim commodities = Rows("select Commodity from Commo order by Commodity")
        Assert.Equal(12, commodities.Count)
        Assert.Equal("AAY_ATTA", commodities(0)(0))
        ' SaleReg: 9 fixed columns, then a Qty/Amount pair per Commo row, so noOfField agrees.
        Assert.Equal(9 + 24, Table("select * from SaleReg").Columns.Count)
        Exec("delete from Commo")
        cn.Open() : cn.Close()
        Assert.Equal(0, Rows("select * from Commo").Count)
    End Sub

    <Fact>
    Public Sub JetFunctionsAndOperators()
        Exec("insert into MDMshortage values(?,?,?,?)", "05-01-2026", "AAY_RICE", "NA", 2.5)
        Exec("insert into MDMshortage values(?,?,?,?)", "28-12-2025", "AAY_RICE", "NA", 10)
        Exec("insert into MDMshortage values(?,?,?,?)", "15-02-2026", "x12abc", "NA", 1)
        Dim r = Rows("select SDate from MDMshortage where cdate(SDate) between cdate(?) and cdate(?) order by cdate(SDate)", "01-12-2025", "31-01-2026")
        Assert.Equal(New String() {"28-12-2025", "05-01-2026"}, r.Cast(Of DataRow).Select(Function(x) CStr(x(0))).ToArray())
        r = Rows("select format(Qty,'0.00000'), format(Qty,'0.00'), Format(cdate(SDate),'mmm')&','&Format(cdate(SDate),'yyyy'), val(Commodity), val('12abc'), 10007 mod 10000 from MDMshortage where Qty=2.5")
        Assert.Equal("2.50000", r(0)(0))
        Assert.Equal("2.50", r(0)(1))
        Assert.Equal("Jan,2026", r(0)(2))
        Assert.Equal(0.0, r(0)(3))
        Assert.Equal(12.0, r(0)(4))
        Assert.Equal(7.0, r(0)(5))
        Assert.True(IsDBNull(Rows("select cdate('Apr.2025.')")(0)(0)))
    End Sub

    <Fact>
    Public Sub TextIgnoresCaseAndNumbersReadBackAsDouble()
        Exec("insert into Dealer(DealerCode, Dname, Distance) values(?,?,?)", "7", "Sunrise School", 12)
        Dim r = Rows("select Distance, DealerCode from Dealer where Dname=?", "SUNRISE school")
        Assert.Equal(1, r.Count)
        Assert.IsType(Of Double)(r(0)(0))
        Assert.IsType(Of String)(r(0)(1))
        ' A table the program creates itself compares text the same way.
        Exec("create table DeliveryTem(GP text, NoOfSchool Number)")
        Exec("insert into DeliveryTem values('Onda', 3)")
        Assert.Equal(1, Rows("select * from DeliveryTem where GP='ONDA'").Count)
    End Sub

    <Fact>
    Public Sub SelectIntoInsertSelectByNameAndAlterTable()
        Exec("INSERT INTO MemoMaster VALUES(25260001,?,?,?,?,?,?,?,0,?,'unlock',?,?,?)", "01-04-2025", "Apr.2025", "R", "7", "GP", "O", "T", "P", "", "School", "PRIMARY")
        Exec("INSERT INTO MemoItem VALUES(25260001,'AAY_RICE',4,2,8)")
        ' 18 values into the 22 columns of MemoPrint: matched by name, the rest left empty.
        Exec("insert into MemoPrint select m.*,Commodity,Qty,Rate,Amount from MemoMaster m, Memoitem i where m.MemoNo=? AND m.MemoNo=i.MemoNo", "25260001")
        Dim r = Rows("select Dname, Commodity, Qty, tQtyRice from MemoPrint")
        Assert.Equal("School", r(0)(0))
        Assert.Equal("AAY_RICE", r(0)(1))
        Assert.Equal(4.0, r(0)(2))
        Assert.True(IsDBNull(r(0)(3)))
        Exec("Select * into SaleRegTempTem from MemoItem")
        Exec("alter table SaleRegTempTem  DROP COLUMN  Rate")
        Exec("alter table SaleRegTempTem add column TotalQty Text")
        Dim t = Table("select * from SaleRegTempTem")
        Assert.Equal(New String() {"MemoNo", "Commodity", "Qty", "Amount", "TotalQty"}, t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray())
    End Sub

    <Fact>
    Public Sub AdapterCountsRowsAndHandlesTheConnection()
        Exec("insert into MemoItem values(1,?,?,0,0)", "AAY_RICE", 3)
        Exec("insert into MemoItem values(2,?,?,0,0)", "AAY_ATTA", 5)
        Dim data As New DataSet
        ' Positional: the names given play no part.
        Dim adapter = OleDb("OleDbDataAdapter", "select * from MemoItem where Qty>? and Commodity=?", cn)
        adapter.SelectCommand.Parameters.AddWithValue("@Commodity", 4)
        adapter.SelectCommand.Parameters.AddWithValue("@Qty", "aay_atta")
        Assert.Equal(1, adapter.Fill(data, "cha"))
        Assert.Equal(ConnectionState.Closed, cn.State)
        cn.Open()
        Assert.Equal(2, OleDb("OleDbDataAdapter", "select * from MemoItem", cn).Fill(data, "all"))
        Assert.Equal(ConnectionState.Open, cn.State)
        Assert.Throws(Of InvalidOperationException)(Sub() cn.Open())
        Dim command = OleDb("OleDbCommand", "update MemoItem set Rate=? where Qty>?", cn)
        command.Parameters.AddWithValue("?", 9)
        command.Parameters.AddWithValue("?", 0)
        Assert.Equal(2, command.ExecuteNonQuery())
        cn.Close()
        Assert.Equal(9.0, Rows("select Rate from MemoItem where MemoNo=2")(0)(0))
    End Sub
End Class
