''' <summary>MainMenu's menus and register build, Stock Report (MDMstockReg) and Shortage (MDMshortage).</summary>
Public Class StockTests
    Inherits TestDb

    Public Sub New()
        ' Only AAY_RICE remains, with rate 20 and an opening of 100 on 01-04-2025, mapped to block
        ' NA.
        Exec("delete from Commo where Commodity<>'AAY_RICE'")
        Exec("update Commo set Rate=20, OpeningQty=100, OpeningDate='01-04-2025'")
        Exec("insert into CommoBlock(Commodity, Block) values('AAY_RICE','NA')")
    End Sub

    ''' <summary>
    ''' The days come as flat groups of four (date, opening, received, sale), so the length must be
    ''' a multiple of 4. Shortage and Closing are stored as 0, which leaves the builders to compute
    ''' Closing.
    ''' </summary>
    Private Shared Sub Register(ByVal ParamArray days() As Object)
        Exec("create table AAY_RICE(SDate text primary key,Opening number,Received number,Sale number,Shortage number,Closing number,InTransfer Number,FromCommo Text,OutTransfer Number,ToCommo Text)")
        For d = 0 To days.Length - 1 Step 4
            Exec("insert into AAY_RICE values(?,?,?,?,?,0,0,'',0,'')", days(d), days(d + 1), days(d + 2), days(d + 3), 0)
        Next
    End Sub

    Private Shared Function Closings(ByVal table As String) As Double()
        ' SDate is dd-MM-yyyy text, which does not sort by date as text, so it is converted before
        ' ordering.
        Return Rows("select Closing from " & table & " order by cdate(SDate)").Cast(Of DataRow).Select(Function(x) CDbl(x(0))).ToArray()
    End Function

    <Fact>
    Public Sub EachVisibleMenuItemOpensItsForm()
        Dim m As New MainMenu
        Dim expected As New Dictionary(Of ToolStripMenuItem, Type) From {
            {m.COMPANYToolStripMenuItem, GetType(MDMDealerMR)}, {m.DeliveryOrderHandleToolStripMenuItem, GetType(MDMindentReg)},
            {m.ArrivalReportToolStripMenuItem, GetType(DoRepo)}, {m.AdviceListEntryOrEditToolStripMenuItem, GetType(AdvisedEntry)},
            {m.AdviseListToolStripMenuItem, GetType(AdvisedList)}, {m.BalanceQtyToolStripMenuItem, GetType(BalanceDue)},
            {m.SaleReportToolStripMenuItem, GetType(SaleReg)}, {m.StockReportToolStripMenuItem, GetType(MDMstockReg)},
            {m.TransferNormalToNormalToolStripMenuItem1, GetType(TransferBCtoBC)}, {m.ReceiveFromOtherDistributorToolStripMenuItem, GetType(TransWithDistri)},
            {m.TransferToOtherDistributorToolStripMenuItem, GetType(TransWithDistri)}, {m.ChangeRateToolStripMenuItem, GetType(RateChange)},
            {m.ShortageToolStripMenuItem, GetType(MDMshortage)}, {m.OpeningBalanceEntryToolStripMenuItem, GetType(SetOpening)},
            {m.UserHandleToolStripMenuItem, GetType(userHandle)}, {m.SupportToolStripMenuItem, GetType(Developer)},
            {m.BillForDistributorToolStripMenuItem, GetType(MDMbillDistributor)},
            {m.DealerBillToolStripMenuItem, GetType(MDMbillDealerTot)}}
        For Each item In expected
            item.Key.PerformClick()
            ' A form of the expected type must be open with a non-empty caption. Both
            ' distributor-transfer items open TransWithDistri.
            Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) f.GetType() Is item.Value AndAlso f.Text <> "")
        Next
        m.DataBackupToolStripMenuItem.PerformClick()
        Assert.Equal("Data Backup", Shown.Single())
        m.RefreshToolStripMenuItem.PerformClick()
        Assert.Equal("Refreshing Done.", Shown.Last())
    End Sub

    <Fact>
    Public Sub CreateStockRegisterCarriesTheBalanceOverDaysWithAndWithoutMovement()
        ' Opening is 100 on 01-04, 50 received and 30 sold on 03-04, and 5 sold on 04-04.
        Register("01-04-2025", 100, 0, 0, "03-04-2025", 0, 50, 30, "04-04-2025", 0, 0, 5)
        Dim m As New MainMenu
        ' The first input box gets the end date; the second gets an empty answer.
        Inputs.Enqueue("05-04-2025")
        Inputs.Enqueue("")
        m.CreateStockRegisterToolStripMenuItem1.PerformClick()
        ' 01-04 stays 100, 02-04 has no row and carries 100, 03-04 gives 100+50-30=120, 04-04
        ' gives 120-5=115, and 05-04 has no row and carries 115.
        Assert.Equal({100.0, 100, 120, 115, 115}, Closings("AAY_RICETemp"))
        Assert.Equal({"Current Opening Balance Date =01-04-2025", "Stock Register Successfully Created."}, Shown.Where(Function(x) x.Contains("=") Or x.Contains("Success")).ToArray())
        Dim day = Rows("select Opening, Received, Total, Sale from AAY_RICETemp where SDate='03-04-2025'")(0)
        ' Total is Opening plus Received: 100+50=150.
        Assert.Equal({100.0, 50, 150, 30}, day.ItemArray.Select(Function(x) CDbl(x)).ToArray())
    End Sub

    <Fact>
    Public Sub NonPdsCreateStockRegisterBuildsUpToToday()
        ' The NonCommo opening date is yesterday, and the register holds yesterday's 10 less 4
        ' sold.
        Exec("insert into NonCommo values('AAY_RICE', 0, 0, ?)", Now.AddDays(-1).ToString("dd-MM-yyyy"))
        Register(Now.AddDays(-1).ToString("dd-MM-yyyy"), 10, 0, 4)
        Dim m As New MainMenu
        m.CreateStockRegisterToolStripMenuItem.PerformClick()
        ' Closings are 6 for yesterday and 6 carried to today, since this build runs up to today
        ' and not to an entered date.
        Assert.Equal({6.0, 6}, Closings("AAY_RICETemp"))
    End Sub

    <Fact>
    Public Sub SummaryStockRebuildsEachRegisterFromItsMovements()
        Exec("insert into MDMDoMaster values('D1','AAY_RICE')")
        Exec("insert into MDMDoQtyLifted values('D1','02-04-2025',50)")
        Exec("insert into TransferDtoD values('03-04-2025','AAY_RICE',5,'rec')")
        Exec("insert into TransferBCtoBC values('03-04-2025','AAY_WHEAT','AAY_RICE',7)")
        Exec("insert into MemoMaster(MemoNo, MemoDate, forMonth) values(25260001,'04-04-2025','Apr.2025')")
        Exec("insert into MemoItem values(25260001,'AAY_RICE',20,20,400)")
        Exec("insert into TransferDtoD values('04-04-2025','AAY_RICE',3,'sal')")
        Exec("insert into TransferBCtoBC values('05-04-2025','AAY_RICE','AAY_WHEAT',4)")
        ' From 100 on 01-04: 02-04 lifts 50 giving 150; 03-04 adds 5 received and 7 transferred in
        ' giving 162; 04-04 takes 20 sold and 3 sent giving 139; 05-04 takes 4 transferred out and
        ' 1 shortage giving 134.
        Exec("insert into MDMshortage values('05-04-2025','AAY_RICE','NA',1)")
        Dim f As New MDMstockReg
        f.Show()
        f.endDateStock.Value = New Date(2025, 4, 6)
        f.dp1.Value = New Date(2025, 4, 1)
        f.dp2.Value = New Date(2025, 4, 6)
        f.cMon1.SelectedIndex = 0
        f.Button3.PerformClick()
        ' Closings holds 01-04 to 06-04; the leading 100 is the opening.
        Assert.Equal({100.0, 100, 150, 162, 139, 134, 134}, {100.0}.Concat(Closings("AAY_RICETemp")).ToArray())
        Dim row = f.dg1.Rows(0)
        ' Received 50 comes from lifting, 12 is 5+7, sale is 20, 7 is 3+4, shortage is 1 and
        ' closing is 134.
        Assert.Equal({"AAY_RICE", "100.00000", "50.00000", "12.00000", "162.00000", "20.00000", "7.00000", "1.00000", "134.00000"},
                     {0, 1, 2, 3, 5, 6, 7, 9, 10}.Select(Function(c) row.Cells(c).Value.ToString).ToArray())
        Assert.Equal({"  TOTAL =", "134.00000"}, {f.dg1.Rows(1).Cells(0).Value, f.dg1.Rows(1).Cells(10).Value})
        ' The month text is stored with a trailing period.
        Assert.Equal(f.cMon1.Text & ".", Rows("select SDate from CommoStockTemp")(0)(0))
        Dim viewer = Application.OpenForms.OfType(Of SaleReg_PRINT).Single().CRV1
        Assert.Equal(1, viewer.Rows.RowCount)
        Assert.Equal("MDMmonthlyBlockNew", viewer.ReportSource.GetType().Name)
    End Sub

    <Fact>
    Public Sub StockRegisterShowsTheChosenCommodityDayByDay()
        Register("01-04-2025", 100, 0, 0, "02-04-2025", 0, 0, 30)
        Dim f As New MDMstockReg
        f.Show()
        f.endDateStock.Value = New Date(2025, 4, 3)
        ' startDat is set before stockR is called directly.
        startDat = "01-04-2025"
        f.stockR("AAY_RICE")
        Assert.Equal({"AAY_RICE"}, f.cnam.Items.Cast(Of String).ToArray())
        ' The first month is April of the current financial year: before April it is last year's,
        ' so in March 2026 it reads Apr.2025.
        Assert.Equal("Apr." & If(Now.Month < 4, Now.Year - 1, Now.Year), f.cMon1.Items(0))
        f.cnam.Text = "AAY_RICE"
        f.dp1.Value = New Date(2025, 4, 2)
        f.dp2.Value = New Date(2025, 4, 3)
        f.Button6.PerformClick()
        Assert.Equal({"02-04-2025", "03-04-2025"}, f.dg1.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) x.Cells(0).Value.ToString).ToArray())
        ' On 03-04 the closing is 100-30=70, carried from 02-04.
        Assert.Equal("70.00000", f.dg1.Rows(1).Cells(10).Value)
        Assert.Equal(2, Application.OpenForms.OfType(Of SaleReg_PRINT).Single().CRV1.Rows.RowCount)
        f.cMon1.SelectedIndex = 0
        f.cMon2.SelectedIndex = 2
        Assert.Equal(f.cMon1.Text & "-To-" & f.cMon2.Text, f.cMon.Text)
        f.Button1.PerformClick()
        Assert.Equal("", f.cMon.Text)
        f.Button9.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub ShortageIsSavedUpdatedForTheSameDayAndRefusedWhenZero()
        Dim f As New MDMshortage
        f.Show()
        f.Button1.PerformClick()
        f.cnam.Text = "AAY_RICE"
        f.sdat.Value = New Date(2025, 4, 5)
        ' No quantity yet, so the save is refused.
        f.save.PerformClick()
        Assert.Equal("Empty Data.", Shown.Last())
        f.cqty.Text = "2.5"
        f.save.PerformClick()
        f.cqty.Text = "4"
        f.save.PerformClick()
        ' The second save on the same day replaced 2.5 with 4, and the block NA came from
        ' CommoBlock.
        Assert.Equal({"05-04-2025", "AAY_RICE", "NA", "4"}, Rows("select * from MDMshortage")(0).ItemArray.Select(Function(x) x.ToString).ToArray())
        f.sdat.Value = New Date(2025, 4, 6)
        f.save.PerformClick()
        f.Button1.PerformClick()
        f.shows.PerformClick()
        ' A new day adds a second row.
        Assert.Equal("2", f.co.Text)
        Assert.Equal(2, f.dg1.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow))
        f.Button9.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub
End Class
