Imports System.IO

''' <summary>Due Qty (BalanceDue): the due list, batches and month dues.</summary>
Public Class DueTests
    Inherits TestDb

    ''' <summary>
    ''' The form is created only after the rows are added, because showing it fills its lists from
    ''' the data.
    ''' </summary>
    Private ReadOnly f As BalanceDue

    Public Sub New()
        SchoolTests.AddSchool("1", "Onda", "Alpha School", "PRIMARY", "East", "")
        SchoolTests.AddSchool("2", "Mejia", "Beta School", "HIGH", "West", "")
        ' Alpha School is advised 10 AAY_RICE and 4 AAY_ATTA, and Beta School 6 AAY_RICE.
        Advise("Alpha School", "1", "AAY_RICE", 10, "East")
        Advise("Alpha School", "1", "AAY_ATTA", 4, "East")
        Advise("Beta School", "2", "AAY_RICE", 6, "West")
        ' The ninth value, 7, is the batch number the form lists in cNo. The challan delivers 3
        ' AAY_RICE to Alpha School, with truck WB01.
        Exec("INSERT INTO MemoMaster VALUES(25260001,'03-04-2025','Apr.2025','East','1','Onda','O1','WB01',7,'','lock','','Alpha School','PRIMARY')")
        Exec("INSERT INTO MemoItem VALUES(25260001,'AAY_RICE',3,20,60)")
        f = New BalanceDue
        f.Show()
    End Sub

    Friend Shared Sub Advise(ByVal school As String, ByVal code As String, ByVal commodity As String, ByVal qty As Double, ByVal region As String)
        ' Adds one advised quantity for Apr.2025, always in GP Onda under order O1, dated
        ' 01-04-2025.
        Exec("insert into MemoAdvItem values('Apr.2025','','Onda',?,?,?,?,1,'O1','01-04-2025',?,'')", code, school, commodity, qty, region)
    End Sub

    ''' <summary>
    ''' Returns one grid column by name as text, without the new-row placeholder.
    ''' </summary>
    Private Function Column(ByVal name As String) As String()
        Return f.dg1.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) Convert.ToString(x.Cells(name).Value)).ToArray()
    End Function

    <Fact>
    Public Sub LoadFillsTheListsAndRefreshClearsAndCloseCloses()
        ' Each list is filled once at load, from schools, advice and challans.
        Assert.Equal({"Alpha School", "Beta School"}, f.dnam.Items.Cast(Of String).ToArray())
        Assert.Equal({"East", "West"}, f.sReg.Items.Cast(Of String).ToArray())
        Assert.Equal({"Apr.2025"}, f.cMon.Items.Cast(Of String).ToArray())
        Assert.Equal({"Mejia", "Onda"}, f.dblo.Items.Cast(Of String).ToArray())
        Assert.Equal({"7"}, f.cNo.Items.Cast(Of String).ToArray())
        ' Choosing a school by index fills its code, address and type.
        f.dnam.SelectedIndex = 1
        Assert.Equal({"2", "Addr", "HIGH"}, {f.dcod.Text, f.dadd.Text, f.sTyp.Text})
        f.dblo.Text = "Onda"
        ' Button7 lists the codes of the GP in dblo.
        f.Button7.PerformClick()
        Assert.Equal({"1"}, f.dcod.Items.Cast(Of String).ToArray())
        ' Choosing a region narrows the school list to that region.
        f.sReg.SelectedIndex = 1
        Assert.Equal({"Beta School"}, f.dnam.Items.Cast(Of String).ToArray())
        f.Button5.PerformClick()
        Assert.Equal(2, f.dcod.Items.Count)
        f.blockBal.PerformClick()
        ' new_inv clears the school, the count and the grid's columns.
        f.new_inv.PerformClick()
        Assert.Equal({"", ""}, {f.dnam.Text, f.co.Text})
        Assert.Equal(0, f.dg1.ColumnCount)
        ' Button9 closes the form, which disposes it.
        f.Button9.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub RegionDuesAreAdvisedLessDeliveredWithTotals()
        ' A second advice adds 5 AAY_RICE for Alpha School, so its rice due is 10 + 5 - 3
        ' delivered = 12.
        Exec("insert into MemoAdvItem values('Apr.2025','','Onda','1','Alpha School','AAY_RICE',5,1,'O2','02-04-2025','East','')")
        f.sReg.Text = "East"
        f.blockBal.PerformClick()
        ' Dues are built per school, and a TOTAL row is added at the end. TotalQty is 12 + 4 = 16
        ' and co counts one school.
        Assert.Equal({"Alpha School", "  TOTAL ="}, Column("SchoolName"))
        Assert.Equal({"4.00", "4.00"}, Column("AAY_ATTA"))
        Assert.Equal({"12", "12.00"}, Column("AAY_RICE"))
        Assert.Equal({"16.00", "16.00"}, Column("TotalQty"))
        Assert.Equal("1", f.co.Text)
        Assert.True(f.AddSchool.Enabled)
    End Sub

    <Fact>
    Public Sub AllDuesThenAddAndRemoveASchool()
        ' Button10 lists the dues of all schools.
        f.Button10.PerformClick()
        Assert.Equal({"Alpha School", "Beta School", "  TOTAL ="}, Column("SchoolName"))
        ' Clicking a school's row removes that school from the list.
        Raise(f.dg1, "OnCellClick", New DataGridViewCellEventArgs(1, 1))
        Assert.Equal({"Alpha School", "  TOTAL ="}, Column("SchoolName"))
        Raise(f.dg1, "OnCellClick", New DataGridViewCellEventArgs(1, 1))
        ' A second click on the same row, now the total row, leaves one row in MemoAdvItemTem.
        Assert.Equal(1, Rows("select * from MemoAdvItemTem").Count)
        f.dnam.Text = "Beta School"
        ' AddSchool puts the school back, and the rice total becomes 7 + 6 = 13.
        f.AddSchool.PerformClick()
        Assert.Equal({"Alpha School", "Beta School", "  TOTAL ="}, Column("SchoolName"))
        Assert.Equal("13.00", Column("AAY_RICE").Last())
    End Sub

    <Fact>
    Public Sub ShowsABatchWithItsVehicle()
        ' Choosing a batch fills its truck.
        f.cNo.SelectedIndex = 0
        Assert.Equal("WB01", f.truck.Text)
        ' allBal shows the batch by GP: Onda got 3 of AAY_RICE.
        f.allBal.PerformClick()
        Assert.Equal({"Onda", "  TOTAL ="}, Column("GP"))
        Assert.Equal({"3.00", "3.00"}, Column("AAY_RICE"))
        ' AddSchool is turned off while a batch is shown.
        Assert.False(f.AddSchool.Enabled)
        Raise(f.dg1, "OnCellClick", New DataGridViewCellEventArgs(3, 0))
        Assert.Equal(1, Rows("select * from MemoAdvItemTem").Count)
    End Sub

    <Fact>
    Public Sub MonthDuesOfTheRegionOpenTheBalanceReport()
        ' The MDM_RICE_PRIMARY advice and sale give Alpha School a second commodity: 10 advised
        ' and 4 sold.
        Advise("Alpha School", "1", "MDM_RICE_PRIMARY", 10, "East")
        Exec("INSERT INTO MemoItem VALUES(25260001,'MDM_RICE_PRIMARY',4,20,80)")
        ' A school with no GP, listed first, does not stop the others.
        Exec("insert into Dealer(DealerCode, Dname) values('0', 'Gamma School')")
        f.cMon.Text = "Apr.2025"
        f.sReg.Text = "East"
        ' Each Q column shows allotment, sale and balance, where balance = allotment - sale: 10 -
        ' 4 = 6 and 10 - 3 = 7.
        f.Button11.PerformClick()
        Assert.Equal({"Allotment Quantity", "Sale", "Balance"}, Column("Particulars"))
        Assert.Equal({"10", "4", "6"}, Column("Q01"))
        Assert.Equal({"10", "3", "7"}, Column("Q02"))
        ' The Balance table is marked "All School", and the viewer opens with all three rows.
        Assert.Equal("All School", Rows("select Daddress from Balance")(0)(0))
        Dim viewer = Application.OpenForms.OfType(Of SaleReg_PRINT).Single().CRV1
        Assert.Equal("BalanceQtyALL", viewer.ReportSource.GetType().Name)
        Assert.Equal(3, viewer.Rows.RowCount)
    End Sub

    <Fact>
    Public Sub SumOfSelectionAndExportToExcel()
        ' The export starts excel.Exe, so the stub is copied into the working folder first.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "excel.Exe"), "excel.Exe")
        f.Button10.PerformClick()
        f.dg1.ClearSelection()
        f.dg1.Rows(0).Cells("AAY_RICE").Selected = True
        f.dg1.Rows(1).Cells("AAY_RICE").Selected = True
        ' dgSum sums the selected cells and shows their count: two cells, 7 + 6 = 13.
        f.dgSum.PerformClick()
        Dim sum = Application.OpenForms.OfType(Of Sum_Display).Single()
        Assert.EndsWith("Total:(2) = 13", sum.t1.Text)
        ' The export writes a tab-separated report.xls with a header line. School codes are
        ' written with a leading apostrophe.
        f.exp_excel.PerformClick()
        Dim lines = File.ReadAllLines("report.xls")
        Assert.Equal("SchoolCode", lines(0).Split(vbTab)(0))
        Assert.Equal({"'1", "'2"}, lines.Skip(1).Take(2).Select(Function(x) x.Split(vbTab)(0)).ToArray())
    End Sub
    <Fact>
    Public Sub CreatesABatchOfChallansFromTheDueListAndDeletesIt()
        For Each c In {"AAY_RICE", "AAY_ATTA"}
            Exec("create table " & c & "(SDate text primary key,Opening number,Received number,Sale number,Shortage number,Closing number,InTransfer Number,FromCommo Text,OutTransfer Number,ToCommo Text)")
        Next
        ' Only AAY_RICE has a rate and a register row before saving.
        Exec("insert into AAY_RICE values('10-04-2025',0,0,5,0,0,0,'',0,'')")
        Exec("update Commo set Rate=20 where Commodity='AAY_RICE'")
        f.Button10.PerformClick()
        f.cdat.Value = New Date(2025, 4, 10)
        f.ctno.Text = "WB09"
        ' Saving makes one locked challan per listed school, numbered after 25260001. They all
        ' carry the date, the truck and batch number 8 in TotalAmt.
        f.SAVE.PerformClick()
        Dim memos = Rows("select MemoNo, MemoDate, forMonth, DealerCode, Truck, TotalAmt, MemoStatus, Dname from MemoMaster where TotalAmt=8 order by MemoNo")
        Assert.Equal({"25260002", "10-04-2025", "Apr.2025", "1", "WB09", "8", "lock", "Alpha School"}, memos(0).ItemArray.Select(Function(x) x.ToString).ToArray())
        Assert.Equal("Beta School", memos(1)("Dname"))
        ' Rice 7 at rate 20 gives 140, while AAY_ATTA's amount is 0.
        Assert.Equal({"AAY_ATTA 4 0", "AAY_RICE 7 140"}, Rows("select Commodity, Qty, Amount from MemoItem where MemoNo=25260002 order by 1").Cast(Of DataRow).Select(Function(x) String.Join(" ", x.ItemArray)).ToArray())
        ' The batch adds 7 + 6 to the existing 5 and creates an AAY_ATTA row with 4.
        Assert.Equal(5.0 + 7 + 6, Rows("select Sale from AAY_RICE where SDate='10-04-2025'")(0)(0))
        Assert.Equal(4.0, Rows("select Sale from AAY_ATTA where SDate='10-04-2025'")(0)(0))
        Assert.Equal("8", f.cNo.Text)
        Assert.Equal({"Alpha School", "Beta School", ""}, Column("SchoolName"))
        ' Button3 deletes batch 8 again: the challans and items go and both Sale values return to
        ' before.
        f.Button3.PerformClick()
        Assert.Equal(0, Rows("select * from MemoMaster where TotalAmt=8").Count)
        Assert.Equal(1, Rows("select * from MemoItem").Count)
        Assert.Equal(5.0, Rows("select Sale from AAY_RICE where SDate='10-04-2025'")(0)(0))
        Assert.Equal(0.0, Rows("select Sale from AAY_ATTA where SDate='10-04-2025'")(0)(0))
        Assert.Equal({"7"}, f.cNo.Items.Cast(Of String).ToArray())
        ' Batch number 0 is rejected.
        f.cNo.Text = "0"
        f.Button3.PerformClick()
        Assert.Equal(" Invalid Month and Week ", Shown.Last())
    End Sub

    <Fact>
    Public Sub PrintsTheBatchChallansAndTheDriverChit()
        ' A second challan joins batch 7, so the batch prints two challans.
        Exec("INSERT INTO MemoMaster VALUES(25260002,'03-04-2025','Apr.2025','West','2','Mejia','O1','WB01',7,'','lock','','Beta School','HIGH')")
        Exec("INSERT INTO MemoItem VALUES(25260002,'AAY_RICE',6,20,120)")
        Dim printed As New StringWriter
        Console.SetOut(printed)
        f.cNo.Text = "7"
        ' PrintChall writes each challan of the batch to the console, where it is captured.
        f.PrintChall.PerformClick()
        Console.SetOut(New StreamWriter(Console.OpenStandardOutput()) With {.AutoFlush = True})
        Dim lines = printed.ToString.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(2, lines.Count(Function(x) x.StartsWith("cr2_memoAllPrint")))
        Assert.Contains(lines, Function(x) x.StartsWith("25260001") AndAlso x.Contains("AAY_RICE"))
        Assert.Contains(lines, Function(x) x.StartsWith("25260002") AndAlso x.Contains("Beta School"))
        Assert.Equal("2 Challans' Print Completed.", Shown.Last())
        ' The summary needs a batch shown first, so allBal is clicked before it.
        f.printSumm.PerformClick()
        Assert.Equal("At First Show Batch.", Shown.Last())
        f.allBal.PerformClick()
        f.printSumm.PerformClick()
        Dim viewer = Application.OpenForms.OfType(Of SaleReg_PRINT).Last().CRV1
        ' The summary opens the BalanceDuePrint report with each GP's total.
        Assert.Equal("BalanceDuePrint", viewer.ReportSource.GetType().Name)
        Assert.Equal({"3.00", "6.00"}, viewer.Rows.Rows.Cast(Of DataGridViewRow).Select(Function(x) Convert.ToString(x.Cells("TotalQty").Value)).ToArray())
    End Sub
End Class
