Imports System.IO

''' <summary>Road Challan (CashMemo). Its Load holds the expiry check, so the form is not shown.</summary>
Public Class ChallanTests
    Inherits TestDb

    Private ReadOnly f As New CashMemo

    Public Sub New()
        ' The date box, the grid and the edit buttons work as on the shown form; the form itself is not shown.
        Dim host As New Form
        ' A control's Visible reads False while its parent is not shown, so the edit buttons are
        ' hosted on a shown form to let the tests set and read their visibility.
        host.Controls.AddRange({f.cdat, f.dg1, f.caddList2, f.deleList2, f.cUpdate, f.cDELETE, f.cStock})
        host.Show()
        SchoolTests.AddSchool("1", "Onda", "Alpha School", "PRIMARY", "East", "")
        SchoolTests.AddSchool("2", "Mejia", "Beta School", "HIGH", "West", "")
        ' Rates are set so that amounts can be worked out: 20 for AAY_RICE and 30 for AAY_ATTA.
        Exec("update Commo set Rate=20 where Commodity='AAY_RICE'")
        Exec("update Commo set Rate=30 where Commodity='AAY_ATTA'")
        For Each c In {"AAY_RICE", "AAY_ATTA"}
            ' Each commodity gets a stock register table keyed by date, and posting a challan adds
            ' its quantity to Sale on the row with the challan's date.
            Exec("create table " & c & "(SDate text primary key,Opening number,Received number,Sale number,Shortage number,Closing number,InTransfer Number,FromCommo Text,OutTransfer Number,ToCommo Text)")
        Next
        ' Only AAY_RICE starts with a row for the challan date, with Sale 5, so every later Sale
        ' value is 5 plus or minus the posted quantities.
        Exec("insert into AAY_RICE values('10-04-2025',0,0,5,0,0,0,'',0,'')")
        utype = "admin"
    End Sub

    ''' <summary>
    ''' Inserts a challan numbered 25260000 + n, dated 10-04-2025 for Apr.2025, and gives it truck
    ''' WB01. items alternates commodity and quantity at rate 20 with amount 0, so an odd count
    ''' fails when items(k + 1) is read.
    ''' </summary>
    Friend Shared Sub Memo(ByVal n As Integer, ByVal school As String, ByVal code As String, ByVal gp As String, ByVal status As String, ByVal ParamArray items() As Object)
        Exec("INSERT INTO MemoMaster VALUES(?,'10-04-2025','Apr.2025','East',?,?,'O1','WB01',0,'','" & status & "','',?,'PRIMARY')", 25260000 + n, code, gp, school)
        For k = 0 To items.Length - 1 Step 2
            Exec("INSERT INTO MemoItem VALUES(?,?,?,20,0)", 25260000 + n, items(k), items(k + 1))
        Next
    End Sub

    ''' <summary>
    ''' Reads the register's Sale on the challan date and fails when that date has no row.
    ''' </summary>
    Private Shared Function Sale(ByVal commodity As String) As Double
        Return Val(Rows("select Sale from " & commodity & " where SDate='10-04-2025'")(0)(0).ToString)
    End Function

    ''' <summary>
    ''' Returns one grid column as text and skips the grid's new-row placeholder.
    ''' </summary>
    Private Function Grid(ByVal column As Integer) As String()
        Return f.dg1.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) Convert.ToString(x.Cells(column).Value)).ToArray()
    End Function

    <Fact>
    Public Sub RefreshProposesTheNextNumberAndSchoolsLoad()
        ' With no challans at all the first number proposed is "0001".
        Click(f.new_inv)
        Assert.Equal("0001", f.cNo.Text)
        Memo(3, "Alpha School", "1", "Onda", "lock")
        ' The list holds only the existing 0003 and the proposal is one past the highest, "0004";
        ' the missing lower numbers are not reused.
        Click(f.new_inv)
        Assert.Equal({"0003"}, f.cNo.Items.Cast(Of String).ToArray())
        Assert.Equal("0004", f.cNo.Text)
        f.rema.Text = "Urgent"
        ' cnew keeps the proposed number and the remarks already typed.
        Click(f.cnew)
        Assert.Equal({"0004", "Urgent"}, {f.cNo.Text, f.rema.Text})
        f.dblo.Text = "Mejia"
        ' Button5 lists the schools of the GP in dblo; Button6 then lists the codes of all
        ' schools.
        Click(f.Button5)
        Assert.Equal({"Beta School"}, f.dnam.Items.Cast(Of String).ToArray())
        Click(f.Button6)
        Assert.Equal({"1", "2"}, f.dcod.Items.Cast(Of String).ToArray())
        f.dnam.Text = "Beta School"
        ' Choosing a school by name fills its code, GP, type and region.
        Click(f.MemoName)
        Assert.Equal({"2", "Mejia", "HIGH", "West"}, {f.dcod.Text, f.dblo.Text, f.sTyp.Text, f.sReg.Text})
        Click(f.ctno)
        Assert.Equal({"WB01"}, f.ctno.Items.Cast(Of String).ToArray())
    End Sub

    <Fact>
    Public Sub AdviceListFillsWhatIsStillDue()
        ' Challan 1 has already delivered 3 of AAY_RICE, so of the 10.5 advised only 7.5 is still
        ' due.
        Memo(1, "Alpha School", "1", "Onda", "lock", "AAY_RICE", 3)
        Exec("insert into Commo(Commodity, Rate) values('DAL', 50)")
        DueTests.Advise("Alpha School", "1", "AAY_RICE", 10.5, "East")
        DueTests.Advise("Alpha School", "1", "DAL", 2, "East")
        f.cMon.Text = "Apr.2025"
        ' AdvDealer lists the school codes that have advice for the month.
        Click(f.AdvDealer)
        Assert.Equal({"1"}, f.dcod.Items.Cast(Of String).ToArray())
        f.dcod.Text = "1"
        f.dnam.Text = "Alpha School"
        ' The school already has a challan this month, so loading gives a warning but still fills
        ' the boxes.
        Click(f.loadAdvList)
        Assert.Contains(Shown, Function(x) x.StartsWith(" Already Exist Challan"))
        ' The due 10.5 - 3 = 7.5 shows as "7" and "50" in the quantity boxes.
        Assert.Equal({"7", "50", "000"}, {f.qty15.Text, f.qty25.Text, f.qty35.Text})
        ' DAL has no quantity box, so its due goes to the extra list MemoItemTem as 2 at rate 50,
        ' amount 100.
        Assert.Equal({"DAL 2 50 100"}, Rows("select * from MemoItemTem").Cast(Of DataRow).Select(Function(x) String.Join(" ", x.ItemArray)).ToArray())
    End Sub

    <Fact>
    Public Sub ExtraCommodityIsAddedToAndDeletedFromTheList()
        f.cnam.Text = "AAY_ATTA"
        f.rat0.Text = "30"
        f.qty10.Text = "1" : f.qty20.Text = "50" : f.qty30.Text = ""
        ' The quantity is 1 + 50/100 = 1.5 and an empty third box counts as nothing, so 1.5 × 30
        ' gives 45.00.
        Click(f.amt0)
        Assert.Equal("45.00", f.amt0.Text)
        ' caddList stores the line in MemoItemTem and adds its amount into the grand total.
        Click(f.caddList)
        Assert.Equal({"AAY_ATTA 1.5 30 45"}, Rows("select * from MemoItemTem").Cast(Of DataRow).Select(Function(x) String.Join(" ", x.ItemArray)).ToArray())
        Assert.Equal("45.00", f.gtot.Text)
        Click(f.deleList)
        Assert.Equal(0, Rows("select * from MemoItemTem").Count)
        ' A quantity of 0 and 29 is 0.29; the totals show it as "0", "29", "000".
        f.qty10.Text = "0" : f.qty20.Text = "29"
        Click(f.caddList)
        Assert.Equal({"0", "29", "000"}, {f.totqty11.Text, f.totqty21.Text, f.totqty31.Text})
    End Sub

    <Fact>
    Public Sub SavesANewChallanAndPostsItOnce()
        Click(f.new_inv)
        Exec("insert into MemoItemTem values('AAY_ATTA', 1.5, 30, 45)")
        ' The code and name must belong to the same school; the last check below changes only the
        ' name and the save is refused.
        f.dcod.Text = "1" : f.dnam.Text = "Alpha School" : f.dblo.Text = "Onda" : f.cMon.Text = "Apr.2025"
        f.cdat.Value = New Date(2025, 4, 10)
        f.qty15.Text = "2"
        For Each button As Control In {f.caddList2, f.deleList2, f.cUpdate, f.cStock}
            button.Visible = True
        Next
        ' Saving joins the 2 AAY_RICE typed in the quantity box with the 1.5 AAY_ATTA from the
        ' extra list. It locks the challan, posts the stock and empties the extra list. Rice Sale
        ' becomes 5 + 2 = 7, and AAY_ATTA gets a row with Sale 1.5.
        Click(f.SAVE)
        Assert.False(f.caddList2.Visible Or f.deleList2.Visible Or f.cUpdate.Visible Or f.cStock.Visible)
        Dim m = Rows("select MemoNo, MemoDate, DealerCode, Dname, MemoStatus from MemoMaster")(0)
        Assert.Equal({"25260001", "10-04-2025", "1", "Alpha School", "lock"}, m.ItemArray.Select(Function(x) x.ToString).ToArray())
        Assert.Equal({"AAY_ATTA 1.5", "AAY_RICE 2"}, Rows("select Commodity, Qty from MemoItem order by 1").Cast(Of DataRow).Select(Function(x) String.Join(" ", x.ItemArray)).ToArray())
        Assert.Equal(7.0, Sale("AAY_RICE"))
        Assert.Equal(1.5, Sale("AAY_ATTA"))
        Assert.Equal(0, Rows("select * from MemoItemTem").Count)
        ' A locked challan is not posted a second time, so Sale stays 7.
        Click(f.cStock)
        Assert.Equal(" The Challan is already updated for Stock Register.", Shown.Last())
        Assert.Equal(7.0, Sale("AAY_RICE"))
        ' Saving the same number again is refused and adds no master or item rows.
        Click(f.SAVE)
        Assert.StartsWith("Already Exist Challan.", Shown.Last())
        Assert.Equal({1, 2}, {Rows("select * from MemoMaster").Count, Rows("select * from MemoItem").Count})
        f.dnam.Text = "Beta School"
        Click(f.SAVE)
        Assert.Equal("School-No and School-Name not Matching.", Shown.Last())
    End Sub

    <Fact>
    Public Sub OpensChallansByNumberStepsThroughThemAndListsThem()
        Memo(1, "Alpha School", "1", "Onda", "lock", "AAY_RICE", 3)
        Memo(2, "Beta School", "2", "Mejia", "unlock", "AAY_ATTA", 4)
        ' Opening a challan by number loads its header and items into the form.
        Click(f.new_inv)
        f.cNo.Text = "0001"
        Assert.Equal({"Alpha School", "1", "Onda", "WB01"}, {f.dnam.Text, f.dcod.Text, f.dblo.Text, f.ctno.Text})
        Assert.Equal({"AAY_RICE"}, Grid(0))
        ' The delete and update buttons stay hidden for a locked challan.
        Assert.False(f.cDELETE.Visible Or f.cUpdate.Visible)
        ' upMemo and downMemo step to the next and the previous challan number.
        Click(f.upMemo)
        Assert.Equal("Beta School", f.dnam.Text)
        Click(f.downMemo)
        Assert.Equal("Alpha School", f.dnam.Text)
        ' unUpdatedcm lists only challans still marked "unlock".
        Click(f.unUpdatedcm)
        Assert.Equal({"0002"}, f.cNo.Items.Cast(Of String).ToArray())
        f.cMon.Text = "Apr.2025"
        Click(f.Button1)
        Assert.Equal({"0001", "0002"}, f.cNo.Items.Cast(Of String).ToArray())
        f.dcod.Text = "2"
        ' Button1 lists the challans of the month, and dealerMemo narrows that list to one school
        ' code.
        Click(f.dealerMemo)
        Assert.Equal({"0002"}, f.cNo.Items.Cast(Of String).ToArray())
    End Sub

    <Fact>
    Public Sub EditsTheItemsAndHeaderOfASavedChallan()
        Memo(2, "Beta School", "2", "Mejia", "unlock", "AAY_ATTA", 4)
        Click(f.new_inv)
        f.cNo.Text = "0002"
        ' The item is typed as 1 and 50 hundredths, which is 1.5.
        f.cnam.Text = "AAY_RICE" : f.rat0.Text = "20" : f.amt0.Text = "30" : f.qty10.Text = "1" : f.qty20.Text = "50"
        ' caddList2 writes the item straight into the saved challan's MemoItem rows rather than
        ' into the extra list.
        Click(f.caddList2)
        Assert.Equal({"AAY_ATTA", "AAY_RICE"}, Grid(0))
        f.cnam.Text = "AAY_ATTA"
        ' deleList2 removes the item named in cnam from the saved challan.
        Click(f.deleList2)
        Assert.Equal({"AAY_RICE 1.5"}, Rows("select Commodity, Qty from MemoItem").Cast(Of DataRow).Select(Function(x) String.Join(" ", x.ItemArray)).ToArray())
        f.ctno.Text = "WB77"
        ' cUpdate rewrites the header, here the truck number, and keeps the school.
        Click(f.cUpdate)
        Assert.Equal({"WB77", "Beta School"}, Rows("select Truck, Dname from MemoMaster")(0).ItemArray.Select(Function(x) x.ToString).ToArray())
    End Sub

    <Fact>
    Public Sub PostsRevertsAndCancelsAChallan()
        Memo(2, "Beta School", "2", "Mejia", "unlock", "AAY_RICE", 4)
        Click(f.new_inv)
        f.cNo.Text = "0002"
        ' Posting the unlocked challan adds its 4 to Sale (5 + 4 = 9) and locks it.
        Click(f.cStock)
        Assert.Equal(9.0, Sale("AAY_RICE"))
        Assert.Equal("lock", Rows("select MemoStatus from MemoMaster")(0)(0))
        ' crevert takes the quantity back (9 - 4 = 5) and unlocks the challan.
        Click(f.crevert)
        Assert.Equal(5.0, Sale("AAY_RICE"))
        Assert.Equal("unlock", Rows("select MemoStatus from MemoMaster")(0)(0))
        Click(f.cStock)
        ' With 0001 present, cancelling 0002 makes the highest number 0001 again.
        Memo(1, "Alpha School", "1", "Onda", "lock")
        f.cNo.Text = "0002"
        ' Cancelling takes back the posted 4 (9 - 4 = 5), deletes the master and item rows, and
        ' copies both into the Dele tables.
        Click(f.cDELETE)
        Assert.Equal(5.0, Sale("AAY_RICE"))
        Assert.Equal(0, Rows("select * from MemoMaster where MemoNo=25260002").Count + Rows("select * from MemoItem").Count)
        Assert.Equal({"25260002 Beta School"}, Rows("select MemoNo, Dname from MemoMasterDele").Cast(Of DataRow).Select(Function(x) String.Join(" ", x.ItemArray)).ToArray())
        Assert.Equal(1, Rows("select * from MemoItemDele where Commodity='AAY_RICE' and Qty=4").Count)
        ' The number is free again: a new challan takes it, and it can be cancelled too.
        Assert.Equal("0002", f.cNo.Text)
        ' The new challan saves as 25260002 again, so the Dele table ends up with two rows of that
        ' number, one per school.
        Exec("insert into MemoItemTem values('AAY_ATTA', 1.5, 30, 45)")
        f.dcod.Text = "1" : f.dnam.Text = "Alpha School" : f.dblo.Text = "Onda" : f.cMon.Text = "Apr.2025"
        Click(f.SAVE)
        f.cNo.Text = "0002"
        Click(f.cDELETE)
        Assert.Equal(" Successfully Deleted Challan.", Shown.Last())
        Assert.Equal({"25260001"}, Rows("select MemoNo from MemoMaster").Cast(Of DataRow).Select(Function(x) x(0).ToString).ToArray())
        Assert.Equal({"25260002 Beta School", "25260002 Alpha School"}, Rows("select MemoNo, Dname from MemoMasterDele").Cast(Of DataRow).Select(Function(x) String.Join(" ", x.ItemArray)).ToArray())
    End Sub

    <Fact>
    Public Sub DeletesAllChallansOfAMonthAndGp()
        ' Memo does not post stock, so Sale stays at 5 until something is taken back.
        Memo(1, "Alpha School", "1", "Onda", "lock", "AAY_RICE", 3)
        Memo(2, "Beta School", "2", "Onda", "unlock", "AAY_RICE", 4)
        Memo(3, "Beta School", "2", "Mejia", "unlock", "AAY_RICE", 1)
        ' AAY_ATTA's register has no row on the challan's date, so challan 4 can't be taken back whole and stays.
        Memo(4, "Alpha School", "1", "Onda", "lock", "AAY_RICE", 2, "AAY_ATTA", 1)
        ' deleteAll works on the challans of this month and GP, which are 1, 2 and 4; challan 3
        ' belongs to Mejia.
        f.cMon.Text = "Apr.2025" : f.dblo.Text = "Onda"
        Click(f.deleteAll)
        ' Only locked challans have stock to take back: challan 1 gives back 3 (5 - 3 = 2), and
        ' unlocked challan 2 gives back nothing. Challan 4 is refused, so its rice stays posted;
        ' two challans are deleted and three item rows remain.
        Assert.Equal({"25260003", "25260004"}, Rows("select MemoNo from MemoMaster order by 1").Cast(Of DataRow).Select(Function(x) x(0).ToString).ToArray())
        Assert.Equal(3, Rows("select * from MemoItem").Count)
        Assert.Equal(2.0, Sale("AAY_RICE"))
        Assert.Equal({"Wrong Commodity=AAY_ATTA", " Successfully Delete ALL Memos. No=2"}, Shown.Skip(Shown.Count - 2))
    End Sub

    <Fact>
    Public Sub PrintsOneChallanWithItsTotalsAndAllOfAMonthAndGp()
        Memo(1, "Alpha School", "1", "Onda", "lock", "AAY_RICE", 3, "AAY_ATTA", 2)
        Memo(2, "Beta School", "2", "Onda", "lock", "AAY_RICE", 4)
        f.cNo.Text = "0001"
        ' Button3 fills MemoPrint with one row per item of challan 0001, and each row repeats the
        ' challan's totals per commodity.
        Click(f.Button3)
        Dim p = Application.OpenForms.OfType(Of CashMemo_PRINT).Single()
        Assert.Equal({"3 2 0 0", "3 2 0 0"}, Rows("select tQtyRice, tQtyAtta, tQtyWheat, tQtySugar from MemoPrint").Cast(Of DataRow).Select(Function(x) String.Join(" ", x.ItemArray)).ToArray())
        Assert.Equal(2, p.CRV1.Rows.RowCount)
        Assert.Equal("cr2_orig_2_Orginal", p.CRV3.ReportSource.GetType().Name)
        Dim printed As New StringWriter
        ' printAll writes each printed report to the console, so console output is captured while
        ' it runs and normal output is restored afterwards.
        Console.SetOut(printed)
        f.cMon.Text = "Apr.2025" : f.dblo.Text = "Onda"
        Click(f.printAll)
        Console.SetOut(New StreamWriter(Console.OpenStandardOutput()) With {.AutoFlush = True})
        ' The month and GP hold two challans, so two reports are printed.
        Assert.Equal(2, printed.ToString.Split({vbLf}, StringSplitOptions.None).Count(Function(x) x.StartsWith("cr2_memoAllPrint")))
        Assert.Contains("Beta School", printed.ToString)
    End Sub

    <Fact>
    Public Sub AmountInWords()
        FillWords(f)
        ' Paise are not spelled out, and the amount is grouped by lakh: 1,23,415 gives One Lac,
        ' Twenty Three Thousand, Four Hundred Fifteen.
        f.gtot.Text = "123415.50"
        Assert.Equal(" One Lac  Twenty  Three Thousand  Four Hundred  Fifteen", f.cinw1.Text)
    End Sub
End Class
