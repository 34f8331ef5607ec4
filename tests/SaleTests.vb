Imports System.IO

''' <summary>Sale Register (SaleReg).</summary>
Public Class SaleTests
    Inherits TestDb

    Private ReadOnly f As New SaleReg

    Public Sub New()
        SchoolTests.AddSchool("1", "Onda", "Alpha School", "PRIMARY", "East", "")
        SchoolTests.AddSchool("2", "Mejia", "Beta School", "HIGH", "West", "")
        ' Challans 1 and 2 fall in April; challan 2 gets batch 5 and its own date.
        ChallanTests.Memo(1, "Alpha School", "1", "Onda", "lock", "AAY_RICE", 3, "AAY_ATTA", 2)
        ChallanTests.Memo(2, "Beta School", "2", "Mejia", "lock", "AAY_RICE", 4)
        Exec("update MemoMaster set TotalAmt=5, MemoDate='12-04-2025' where MemoNo=25260002")
        ' Challan 3 is in May and lies outside the April period set below.
        Exec("INSERT INTO MemoMaster VALUES(25260003,'02-05-2025','May.2025','East','1','Onda','O2','WB03',0,'','lock','','Alpha School','PRIMARY')")
        Exec("INSERT INTO MemoItem VALUES(25260003,'AAY_RICE',6,20,120)")
        ' Amounts become quantity times rate, so 3 × 20 = 60 and 4 × 20 = 80.
        Exec("update MemoItem set Amount=Qty*Rate")
        noCommo()
        f.Show()
        ' The period is April 1 to 30, so the periodic reports see challans 1 and 2 only.
        f.dp1.Value = New Date(2025, 4, 1)
        f.dp2.Value = New Date(2025, 4, 30)
    End Sub

    Private Function Column(ByVal name As String) As String()
        Return f.dg1.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) Convert.ToString(x.Cells(name).Value)).ToArray()
    End Function

    Private Function Columns() As String()
        Return f.dg1.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name).ToArray()
    End Function

    <Fact>
    Public Sub LoadListsThenGpRefreshAndClose()
        ' Each list starts with "NA"; cNo holds the batch numbers 0 and 5.
        Assert.Equal({"NA", "Mejia", "Onda"}, f.dblo.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray())
        Assert.Equal({"NA", "Apr.2025", "May.2025"}, f.cMon.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray())
        Assert.Equal({"NA", "0", "5"}, f.cNo.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray())
        Assert.Equal({"AAY_ATTA", "AAY_RICE"}, f.cnam.Items.Cast(Of String).ToArray())
        Exec("update MemoMaster set forMonth='Jun.2025' where MemoNo=25260003")
        ' Clicking cMon reloads the months from the challans.
        Raise(f.cMon, "OnClick", EventArgs.Empty)
        Assert.Equal({"NA", "Apr.2025", "Jun.2025"}, f.cMon.Items.Cast(Of String).ToArray())
        f.dblo.SelectedIndex = 1
        Assert.Equal({"Beta School"}, f.dnam.Items.Cast(Of String).ToArray())
        f.cnam.Text = "AAY_RICE"
        ' Button2 clears the commodity and resets the total to 0.
        f.Button2.PerformClick()
        Assert.Equal({"", "0"}, {f.cnam.Text, f.toS.Text})
        f.Button9.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub DealerAccountAddsTheAdditionalIssuesOfTheSecondDatabase()
        ' The same database is copied under the second name, so each Additional value equals its
        ' NFSA value.
        File.Copy("MDMDistributor.mdb", "RationAddi.mdb")
        Click(f.dealerAccount)
        Assert.Equal("Loading Complete.", Shown.Last())
        Assert.Equal({"100", "80"}, Column("NFSA"))
        Assert.Equal({"100", "80"}, Column("Additional"))
    End Sub

    <Fact>
    Public Sub PeriodicRegisterKeepsTheSoldCommoditiesQuantityAndAmount()
        ' The periodic register has one row per challan and a Qty/Amount column pair per commodity
        ' sold: nine fixed columns plus 2 × 2.
        f.Button8.PerformClick()
        Assert.Equal({"1", "2"}, Column("MemoNo"))
        Assert.Equal({"3", "4"}, Column("AAY_RICE_Qty"))
        Assert.Equal({"60", "80"}, Column("AAY_RICE_Amount"))
        Assert.Equal({"2", "0"}, Column("AAY_ATTA_Qty"))
        ' saleConsol drops the pairs of the commodities with no sale.
        Assert.DoesNotContain("AAY_SUGAR_Qty", Columns())
        Assert.Equal(9 + 4, Columns().Length)
        ' The shared type is set to "register".
        Assert.Equal("register", Module1.type)
        Assert.Equal("Periodic Sale Register", f.ti.Text)
    End Sub

    <Fact>
    Public Sub MonthlyRegisterIsTheMonthsChallans()
        f.cMon.Text = ""
        ' An empty month is refused with a message.
        f.Button7.PerformClick()
        Assert.Equal("Month Not Selected", Shown.Last())
        f.cMon.Text = "May.2025"
        ' May holds only challan 3, and only rice was sold, so there are 9 + 2 columns.
        f.Button7.PerformClick()
        Assert.Equal({"3"}, Column("MemoNo"))
        Assert.Equal({"6"}, Column("AAY_RICE_Qty"))
        Assert.Equal({"May.2025"}, Column("NoOfHead"))
        Assert.Equal(9 + 2, Columns().Length)
        Assert.Equal("Monthly Sale Register", f.ti.Text)
    End Sub

    <Fact>
    Public Sub SummaryPeriodicAndMonthlyTotalEachGp()
        ' Button11 totals each GP over the period, and the total row is formatted with five
        ' decimals.
        f.Button11.PerformClick()
        Assert.Equal({"Onda", "Mejia", ""}, Column("GP"))
        Assert.Equal({"3.00", "4.00", "7.00000"}, Column("AAY_RICE"))
        ' Onda's TotalQty is 3 rice + 2 atta = 5.
        Assert.Equal({"5.00", "4.00", "9.00"}, Column("TotalQty"))
        f.cMon.Text = "May.2025"
        ' Button10 does the same for the month in cMon.
        f.Button10.PerformClick()
        Assert.Equal({"Onda", ""}, Column("GP"))
        Assert.Equal({"6.00", "6.00000"}, Column("AAY_RICE"))
    End Sub

    <Fact>
    Public Sub PeriodicSummaryAndDetailsOfACommodity()
        f.cnam.Text = "AAY_RICE"
        ' Button12 totals the commodity over the period: 3 + 4 = 7.
        f.Button12.PerformClick()
        Assert.Equal("7.00000", f.toS.Text)
        ' dealCommBased lists the commodity per school and challan, with the same total.
        f.dealCommBased.PerformClick()
        Assert.Equal({"Alpha School", "Beta School"}, Column("School"))
        Assert.Equal({"1", "2"}, Column("Challan"))
        Assert.Equal("7.00000", f.toS.Text)
    End Sub

    <Fact>
    Public Sub BatchShowsItsChallansPerSchool()
        ' Index 2 is batch 5, which holds only Beta School's challan.
        f.cNo.SelectedIndex = 2
        Assert.Equal({"Beta School", ""}, Column("SchoolName"))
        Assert.Equal({"4", "4.00000"}, Column("AAY_RICE"))
    End Sub

    <Fact>
    Public Sub ExportsTheRegisterAndSumsTheSelection()
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "excel.Exe"), "excel.Exe")
        ' The export writes the register with MemoNo in the second column.
        f.Button8.PerformClick()
        f.dg1.ClearSelection()
        f.dg1.Rows(0).Cells("AAY_RICE_Qty").Selected = True
        f.dg1.Rows(1).Cells("AAY_RICE_Qty").Selected = True
        ' Selecting the two rice quantities sums to 3 + 4 = 7.
        f.dgSum.PerformClick()
        Assert.EndsWith("Total:(2) = 7", Application.OpenForms.OfType(Of Sum_Display).Single().t1.Text)
        f.exp_excel.PerformClick()
        Dim lines = File.ReadAllLines("report.xls")
        Assert.Equal("MemoNo", lines(0).Split(vbTab)(1))
        Assert.Equal("1", lines(1).Split(vbTab)(1))
    End Sub
End Class
