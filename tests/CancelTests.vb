
''' <summary>Cancel Challan (CashMemoCancel), a viewer of cancelled challans. Its Load holds the expiry check.</summary>
Public Class CancelTests
    Inherits TestDb

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets a fresh form and
    ''' the rows added below.
    ''' </summary>
    Private ReadOnly f As New CashMemoCancel

    Public Sub New()
        ' Only the date box and the grid are placed on a shown host, so those two controls act as
        ' shown controls while the form's own Load never runs.
        Dim host As New Form
        host.Controls.AddRange({f.cdat, f.dg1})
        host.Show()
        SchoolTests.AddSchool("1", "Onda", "Alpha School", "PRIMARY", "East", "")
        SchoolTests.AddSchool("2", "Mejia", "Beta School", "HIGH", "West", "")
        For Each n In {1, 2}
            ' Cancelled challan numbers are 25260000 plus n, and the number list shows only their
            ' last four digits ("0001", "0002"); n = 1 goes to Alpha School, n = 2 to Beta School.
            Exec("INSERT INTO MemoMasterDele VALUES(?,'10-04-2025','Apr.2025','East',?,'Onda','O1',?,0,'','lock','',?,'PRIMARY')", 25260000 + n, CStr(n), "WB0" & n, If(n = 1, "Alpha School", "Beta School"))
        Next
        ' Challan 25260001 gets two items: 2.5 of AAY_RICE worth 50 and 1 of AAY_ATTA worth 1234.
        ' Its totals below come from these two rows.
        Exec("INSERT INTO MemoItemDele VALUES(25260001,'AAY_RICE',2.5,20,50)")
        Exec("INSERT INTO MemoItemDele VALUES(25260001,'AAY_ATTA',1,30,1234)")
        Exec("INSERT INTO MemoItemDele VALUES(25260002,'AAY_RICE',4,20,80)")
    End Sub

    <Fact>
    Public Sub RefreshListsTheCancelledChallansAndTheNextNumber()
        Click(f.new_inv)
        ' The proposed number is one past the highest cancelled one: 0002 + 1 gives "0003".
        Assert.Equal({"0001", "0002"}, f.cNo.Items.Cast(Of String).ToArray())
        Assert.Equal("0003", f.cNo.Text)
        Click(f.cMon)
        Assert.Equal({"Apr.2025"}, f.cMon.Items.Cast(Of String).ToArray())
        Click(f.ctno)
        Assert.Equal({"WB01", "WB02"}, f.ctno.Items.Cast(Of String).ToArray())
        f.dblo.Text = "Mejia"
        Click(f.Button5)
        Assert.Equal({"Beta School"}, f.dnam.Items.Cast(Of String).ToArray())
        Click(f.Button6)
        Assert.Equal({"1", "2"}, f.dcod.Items.Cast(Of String).ToArray())
        f.dnam.Text = "Beta School"
        Click(f.MemoName)
        Assert.Equal({"2", "HIGH", "West"}, {f.dcod.Text, f.sTyp.Text, f.sReg.Text})
    End Sub

    <Fact>
    Public Sub ViewsACancelledChallanWithItsItemsTotalsAndAmountInWords()
        FillWords(f)
        Click(f.new_inv)
        f.cNo.Text = "0001"
        Assert.Equal({"Alpha School", "1", "WB01"}, {f.dnam.Text, f.dcod.Text, f.ctno.Text})
        Assert.Equal({"AAY_ATTA", "AAY_RICE"}, f.dg1.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) x.Cells(0).Value.ToString).ToArray())
        ' Quantity 2.5 + 1 = 3.5 is split over the boxes as "3" and "50" (the second box holds
        ' hundredths), and the amount is 50 + 1234 = 1284.00.
        Assert.Equal({"3", "50", "000", "1284.00"}, {f.totqty11.Text, f.totqty21.Text, f.totqty31.Text, f.gtot.Text})
        ' Only the whole amount is spelled out, one word group per place value.
        Assert.Equal(" One Thousand  Two Hundred  Eighty  Four", f.cinw1.Text)
        Click(f.upMemo)
        Assert.Equal("Beta School", f.dnam.Text)
        Click(f.downMemo)
        Assert.Equal("Alpha School", f.dnam.Text)
        ' Printing fills MemoPrint with one row per item, and each row carries the challan's rice
        ' total of 2.5.
        Click(f.Button3)
        Dim p = Application.OpenForms.OfType(Of CashMemo_PRINT).Single()
        Assert.Equal(2, p.CRV1.Rows.RowCount)
        Assert.Equal(2.5, Rows("select tQtyRice from MemoPrint")(0)(0))
    End Sub

    <Fact>
    Public Sub ListsAndDeletesCancelledChallans()
        f.cMon.Text = "Apr.2025"
        ' Button1 lists the cancelled challans of the month typed in cMon.
        Click(f.Button1)
        Assert.Equal({"0001", "0002"}, f.cNo.Items.Cast(Of String).ToArray())
        f.dcod.Text = "2"
        ' dealerMemo narrows the list to the school code in dcod, which leaves challan 0002 only.
        Click(f.dealerMemo)
        Assert.Equal({"0002"}, f.cNo.Items.Cast(Of String).ToArray())
        f.cNo.Text = "0002"
        ' Deleting a cancelled challan removes both its master row and its item rows.
        Click(f.cDELETE)
        Assert.Equal({"25260001"}, Rows("select MemoNo from MemoMasterDele").Cast(Of DataRow).Select(Function(x) x(0).ToString).ToArray())
        Assert.Equal(0, Rows("select * from MemoItemDele where MemoNo=25260002").Count)
    End Sub
End Class
