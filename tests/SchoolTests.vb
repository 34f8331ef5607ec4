Imports System.IO

''' <summary>School (MDMDealerMR): the schools and their no-delivery wishes.</summary>
Public Class SchoolTests
    Inherits TestDb

    ''' <summary>
    ''' The form under test; the constructor seeds the schools before showing it.
    ''' </summary>
    Private ReadOnly f As New MDMDealerMR

    Public Sub New()
        ' Beta is inserted first with code 2 and remark "n", and Alpha second with code 10 and an
        ' empty remark. Later checks can then tell name order (Alpha, Beta) from code order (2,
        ' 10), and only Beta counts as a no-delivery school.
        AddSchool("2", "Onda", "Beta School", "HIGH", "East", "n")
        AddSchool("10", "Mejia", "Alpha School", "PRIMARY", "West", "")
        f.Show()
    End Sub

    ''' <summary>
    ''' OleDb binds each "?" by position, so the arguments fill Dealer's columns in order: code, gp,
    ''' name, a fixed address, two blanks, type, two zeros, region, remark.
    ''' </summary>
    Friend Shared Sub AddSchool(ByVal code As String, ByVal gp As String, ByVal name As String, ByVal kind As String, ByVal region As String, ByVal remark As String)
        Exec("insert into Dealer values(?,?,?,'Addr','','',?,0,0,?,?)", code, gp, name, kind, region, remark)
    End Sub

    ''' <summary>
    ''' Skips the blank new row an editable grid keeps at its end, so the result holds only data
    ''' rows.
    ''' </summary>
    Private Function Grid(ByVal column As Integer) As String()
        Return f.dg1.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) x.Cells(column).Value.ToString).ToArray()
    End Function

    <Fact>
    Public Sub ListsAllSchoolsAndByTypeGpRegionAndNoDelivery()
        ' The name list is sorted even though Beta was inserted first.
        Assert.Equal({"Alpha School", "Beta School"}, f.dnam.Items.Cast(Of String).ToArray())
        f.Button2.PerformClick()
        Assert.Equal({"2", "10"}, Grid(0))
        ' co holds the row count, 2 here.
        Assert.Equal("2", f.co.Text)
        ' Lowercase "primary" still matches "PRIMARY".
        f.sTy.Text = "primary"
        f.Button4.PerformClick()
        Assert.Equal({"10"}, Grid(0))
        f.dblo.Text = "Onda"
        ' The type box still says "primary", yet only code 2 comes back, so each button filters on
        ' its own field alone.
        f.Button5.PerformClick()
        Assert.Equal({"2"}, Grid(0))
        f.reg.Text = "West"
        f.Button6.PerformClick()
        Assert.Equal({"10"}, Grid(0))
        f.Button7.PerformClick()
        ' Column 2 holds the name; only Beta has the "n" remark.
        Assert.Equal({"Beta School"}, Grid(2))
    End Sub
    <Fact>
    Public Sub SavesANewSchoolButNotADuplicateCode()
        f.dcod.Text = "7" : f.dblo.Text = "Onda" : f.dnam.Text = "Gamma School" : f.sTy.Text = "SSK" : f.reg.Text = "East" : f.dist.Text = "4.5"
        ' rd1 is what stores the "n" remark checked below.
        f.rd1.Checked = True
        f.save.PerformClick()
        Dim r = Rows("select Block, sType, Distance, Remark from Dealer where DealerCode='7'")
        Assert.Equal({"Onda", "SSK", "4.5", "n"}, r(0).ItemArray.Select(Function(x) x.ToString).ToArray())
        ' Code 7 lands between 2 and 10, so the grid is ordered numerically on code; neither
        ' insertion order nor text order would give this.
        Assert.Equal({"2", "7", "10"}, Grid(0))
        ' The padded " 10 " is still refused as a duplicate of 10, and the row count stays 3.
        f.dcod.Text = " 10 "
        f.dnam.Text = "Another"
        f.save.PerformClick()
        Assert.Equal("School already present.", Shown.Last())
        Assert.Equal(3, Rows("select * from Dealer").Count)
    End Sub

    <Fact>
    Public Sub PicksASchoolFromTheGridThenUpdatesAndRemovesIt()
        f.Button2.PerformClick()
        f.dg1.CurrentCell = f.dg1.Rows(1).Cells(2)
        ' A grid cell click cannot be done with PerformClick, so OnCellClick is raised for column
        ' 2, row 1, which is Alpha in code order.
        Raise(f.dg1, "OnCellClick", New DataGridViewCellEventArgs(2, 1))
        Assert.Equal("Alpha School", f.dnam.Text)
        Assert.Equal({"10", "Mejia", "PRIMARY", "West"}, {f.dcod.Text, f.dblo.Text, f.sTy.Text, f.reg.Text})
        ' An empty remark selects rd2.
        Assert.True(f.rd2.Checked)
        f.dblo.Text = "Onda"
        f.modify.PerformClick()
        Assert.Equal("Onda", Rows("select Block from Dealer where DealerCode='10'")(0)(0))
        ' Still two rows, so modify updated code 10 in place.
        Assert.Equal(2, Rows("select * from Dealer").Count)
        f.Button3.PerformClick()
        ' The "?" in the confirm text makes TestDb answer Yes. The first two dialogs are skipped.
        Assert.Equal({"Confirm Delete?", " Successfully Deleted."}, Shown.Skip(2).ToArray())
        Assert.Equal({"2"}, Grid(0))
    End Sub

    <Fact>
    Public Sub NoDeliveryWishesAreSavedShownListedAndDeleted()
        ' Picking Beta selects rd1 from its "n" remark.
        f.dnam.Text = "Beta School"
        Assert.True(f.rd1.Checked)
        f.wdat.Text = "05-01-2026"
        f.wRea.Text = "Holiday"
        f.csave.PerformClick()
        f.csave.PerformClick()
        ' Saving the same date twice keeps one wish.
        Assert.Equal(1, Rows("select * from Dealerwish").Count)
        f.wdat.Text = "02-01-2026"
        f.wRea.Text = "Exam"
        f.csave.PerformClick()
        ' Dates are listed earliest first, whatever order they were saved in.
        Assert.Equal({"02-01-2026", "05-01-2026"}, f.dg2.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) x.Cells(0).Value.ToString).ToArray())
        Raise(f.wRea, "OnClick", EventArgs.Empty)
        ' Clicking the box loads each saved reason once, sorted.
        Assert.Equal({"Exam", "Holiday"}, f.wRea.Items.Cast(Of String).ToArray())
        f.Button8.PerformClick()
        Assert.Equal("Delete Success", Shown.Last())
        f.Button10.PerformClick()
        Assert.Equal("1", f.co2.Text)
        f.dnam.Text = "Alpha School"
        f.wRea.Text = "Exam"
        f.csave.PerformClick()
        ' Alpha has an empty remark, so the save is refused although a reason is filled.
        Assert.Equal("Empty School/Reason/Wishing.", Shown.Last())
    End Sub

    <Fact>
    Public Sub ExportsTheGridToExcelThenRefreshesAndCloses()
        ' TestDb made the temporary folder current, so the export needs excel.Exe copied there.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "excel.Exe"), "excel.Exe")
        f.Button2.PerformClick()
        f.exp_excel.PerformClick()
        ' report.xls is tab-separated text: a header row, then one row per school in grid order.
        Dim lines = File.ReadAllLines("report.xls")
        Assert.Equal("DealerCode", lines(0).Split(vbTab)(0))
        Assert.Equal({"2", "10"}, lines.Skip(1).Select(Function(x) x.Split(vbTab)(0)).ToArray())
        f.Button1.PerformClick()
        Assert.Equal("", f.dnam.Text)
        Assert.Equal(0, f.dg1.RowCount)
        f.Button9.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub
End Class
