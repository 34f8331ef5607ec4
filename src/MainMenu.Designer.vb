<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainMenu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.EXITToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.COMPANYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeliveryOrderHandleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArrivalReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdviceListEntryOrEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdviseListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CashMemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckRegisterOfAWeekToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CancelChallanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BalanceQtyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BalanceTyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SaleReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StockToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateStockRegisterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.StockReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TranserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferNormalToAdditionalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferNormalToNormalToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ReceiveFromOtherDistributorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferToOtherDistributorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TruckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportOnTruckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeRateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RebateBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnnexureFAToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShortageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpeningBalanceEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MonthlyOpeningBalanceEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserHandleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DataBackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MidDayMealToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BillForDistributorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DealerBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.AdviceListEntryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AdviceListDisplayToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateStockRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.use = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EXITToolStripMenuItem1
        '
        Me.EXITToolStripMenuItem1.Name = "EXITToolStripMenuItem1"
        Me.EXITToolStripMenuItem1.Size = New System.Drawing.Size(51, 25)
        Me.EXITToolStripMenuItem1.Text = "&Exit"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.COMPANYToolStripMenuItem, Me.DOToolStripMenuItem, Me.MemoToolStripMenuItem, Me.BalanceQtyToolStripMenuItem, Me.BalanceTyToolStripMenuItem, Me.SaleToolStripMenuItem1, Me.StockToolStripMenuItem1, Me.TranserToolStripMenuItem, Me.TruckToolStripMenuItem, Me.ShortageToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.MidDayMealToolStripMenuItem, Me.ToolStripMenuItem2, Me.EXITToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1182, 29)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'COMPANYToolStripMenuItem
        '
        Me.COMPANYToolStripMenuItem.Name = "COMPANYToolStripMenuItem"
        Me.COMPANYToolStripMenuItem.Size = New System.Drawing.Size(74, 25)
        Me.COMPANYToolStripMenuItem.Text = "&School"
        '
        'DOToolStripMenuItem
        '
        Me.DOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeliveryOrderHandleToolStripMenuItem, Me.ArrivalReportToolStripMenuItem})
        Me.DOToolStripMenuItem.Name = "DOToolStripMenuItem"
        Me.DOToolStripMenuItem.Size = New System.Drawing.Size(52, 25)
        Me.DOToolStripMenuItem.Text = "D.O."
        '
        'DeliveryOrderHandleToolStripMenuItem
        '
        Me.DeliveryOrderHandleToolStripMenuItem.Name = "DeliveryOrderHandleToolStripMenuItem"
        Me.DeliveryOrderHandleToolStripMenuItem.Size = New System.Drawing.Size(258, 26)
        Me.DeliveryOrderHandleToolStripMenuItem.Text = "Delivery Order Handle"
        '
        'ArrivalReportToolStripMenuItem
        '
        Me.ArrivalReportToolStripMenuItem.Name = "ArrivalReportToolStripMenuItem"
        Me.ArrivalReportToolStripMenuItem.Size = New System.Drawing.Size(258, 26)
        Me.ArrivalReportToolStripMenuItem.Text = "Arrival Report && Others"
        '
        'MemoToolStripMenuItem
        '
        Me.MemoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdviceListEntryOrEditToolStripMenuItem, Me.AdviseListToolStripMenuItem, Me.CashMemoToolStripMenuItem, Me.CheckRegisterOfAWeekToolStripMenuItem, Me.CancelChallanToolStripMenuItem})
        Me.MemoToolStripMenuItem.Name = "MemoToolStripMenuItem"
        Me.MemoToolStripMenuItem.Size = New System.Drawing.Size(80, 25)
        Me.MemoToolStripMenuItem.Text = "Challan"
        '
        'AdviceListEntryOrEditToolStripMenuItem
        '
        Me.AdviceListEntryOrEditToolStripMenuItem.Name = "AdviceListEntryOrEditToolStripMenuItem"
        Me.AdviceListEntryOrEditToolStripMenuItem.Size = New System.Drawing.Size(297, 26)
        Me.AdviceListEntryOrEditToolStripMenuItem.Text = "Advice List Entry or Edit"
        '
        'AdviseListToolStripMenuItem
        '
        Me.AdviseListToolStripMenuItem.Name = "AdviseListToolStripMenuItem"
        Me.AdviseListToolStripMenuItem.Size = New System.Drawing.Size(297, 26)
        Me.AdviseListToolStripMenuItem.Text = "Advice List Display or Delete"
        '
        'CashMemoToolStripMenuItem
        '
        Me.CashMemoToolStripMenuItem.Name = "CashMemoToolStripMenuItem"
        Me.CashMemoToolStripMenuItem.Size = New System.Drawing.Size(297, 26)
        Me.CashMemoToolStripMenuItem.Text = "Road Challan"
        '
        'CheckRegisterOfAWeekToolStripMenuItem
        '
        Me.CheckRegisterOfAWeekToolStripMenuItem.Name = "CheckRegisterOfAWeekToolStripMenuItem"
        Me.CheckRegisterOfAWeekToolStripMenuItem.Size = New System.Drawing.Size(297, 26)
        Me.CheckRegisterOfAWeekToolStripMenuItem.Text = "Check Register of a Week"
        Me.CheckRegisterOfAWeekToolStripMenuItem.Visible = False
        '
        'CancelChallanToolStripMenuItem
        '
        Me.CancelChallanToolStripMenuItem.Name = "CancelChallanToolStripMenuItem"
        Me.CancelChallanToolStripMenuItem.Size = New System.Drawing.Size(297, 26)
        Me.CancelChallanToolStripMenuItem.Text = "Cancel Challan"
        '
        'BalanceQtyToolStripMenuItem
        '
        Me.BalanceQtyToolStripMenuItem.Name = "BalanceQtyToolStripMenuItem"
        Me.BalanceQtyToolStripMenuItem.Size = New System.Drawing.Size(84, 25)
        Me.BalanceQtyToolStripMenuItem.Text = "Due Qty"
        '
        'BalanceTyToolStripMenuItem
        '
        Me.BalanceTyToolStripMenuItem.Name = "BalanceTyToolStripMenuItem"
        Me.BalanceTyToolStripMenuItem.Size = New System.Drawing.Size(113, 25)
        Me.BalanceTyToolStripMenuItem.Text = "Balance Qty"
        Me.BalanceTyToolStripMenuItem.Visible = False
        '
        'SaleToolStripMenuItem1
        '
        Me.SaleToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaleReportToolStripMenuItem})
        Me.SaleToolStripMenuItem1.Name = "SaleToolStripMenuItem1"
        Me.SaleToolStripMenuItem1.Size = New System.Drawing.Size(54, 25)
        Me.SaleToolStripMenuItem1.Text = "Sale"
        '
        'SaleReportToolStripMenuItem
        '
        Me.SaleReportToolStripMenuItem.Name = "SaleReportToolStripMenuItem"
        Me.SaleReportToolStripMenuItem.Size = New System.Drawing.Size(178, 26)
        Me.SaleReportToolStripMenuItem.Text = "Sale Register"
        '
        'StockToolStripMenuItem1
        '
        Me.StockToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateStockRegisterToolStripMenuItem1, Me.StockReportToolStripMenuItem})
        Me.StockToolStripMenuItem1.Name = "StockToolStripMenuItem1"
        Me.StockToolStripMenuItem1.Size = New System.Drawing.Size(64, 25)
        Me.StockToolStripMenuItem1.Text = "Stock"
        '
        'CreateStockRegisterToolStripMenuItem1
        '
        Me.CreateStockRegisterToolStripMenuItem1.Name = "CreateStockRegisterToolStripMenuItem1"
        Me.CreateStockRegisterToolStripMenuItem1.Size = New System.Drawing.Size(241, 26)
        Me.CreateStockRegisterToolStripMenuItem1.Text = "Create Stock Register"
        Me.CreateStockRegisterToolStripMenuItem1.Visible = False
        '
        'StockReportToolStripMenuItem
        '
        Me.StockReportToolStripMenuItem.Name = "StockReportToolStripMenuItem"
        Me.StockReportToolStripMenuItem.Size = New System.Drawing.Size(241, 26)
        Me.StockReportToolStripMenuItem.Text = "Stock Report"
        '
        'TranserToolStripMenuItem
        '
        Me.TranserToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TransferNormalToAdditionalToolStripMenuItem, Me.TransferNormalToNormalToolStripMenuItem1, Me.ReceiveFromOtherDistributorToolStripMenuItem, Me.TransferToOtherDistributorToolStripMenuItem})
        Me.TranserToolStripMenuItem.Name = "TranserToolStripMenuItem"
        Me.TranserToolStripMenuItem.Size = New System.Drawing.Size(83, 25)
        Me.TranserToolStripMenuItem.Text = "Transfer"
        '
        'TransferNormalToAdditionalToolStripMenuItem
        '
        Me.TransferNormalToAdditionalToolStripMenuItem.Name = "TransferNormalToAdditionalToolStripMenuItem"
        Me.TransferNormalToAdditionalToolStripMenuItem.Size = New System.Drawing.Size(364, 26)
        Me.TransferNormalToAdditionalToolStripMenuItem.Text = "&Transfer Normal To Additional "
        Me.TransferNormalToAdditionalToolStripMenuItem.Visible = False
        '
        'TransferNormalToNormalToolStripMenuItem1
        '
        Me.TransferNormalToNormalToolStripMenuItem1.Name = "TransferNormalToNormalToolStripMenuItem1"
        Me.TransferNormalToNormalToolStripMenuItem1.Size = New System.Drawing.Size(364, 26)
        Me.TransferNormalToNormalToolStripMenuItem1.Text = "Transfer from one Type  to other Type"
        '
        'ReceiveFromOtherDistributorToolStripMenuItem
        '
        Me.ReceiveFromOtherDistributorToolStripMenuItem.Name = "ReceiveFromOtherDistributorToolStripMenuItem"
        Me.ReceiveFromOtherDistributorToolStripMenuItem.Size = New System.Drawing.Size(364, 26)
        Me.ReceiveFromOtherDistributorToolStripMenuItem.Text = "Receive From other Distributor "
        '
        'TransferToOtherDistributorToolStripMenuItem
        '
        Me.TransferToOtherDistributorToolStripMenuItem.Name = "TransferToOtherDistributorToolStripMenuItem"
        Me.TransferToOtherDistributorToolStripMenuItem.Size = New System.Drawing.Size(364, 26)
        Me.TransferToOtherDistributorToolStripMenuItem.Text = "Delivery To other Distributor"
        '
        'TruckToolStripMenuItem
        '
        Me.TruckToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReportOnTruckToolStripMenuItem, Me.ChangeRateToolStripMenuItem, Me.RebateBillToolStripMenuItem, Me.AnnexureFAToolStripMenuItem1})
        Me.TruckToolStripMenuItem.Name = "TruckToolStripMenuItem"
        Me.TruckToolStripMenuItem.Size = New System.Drawing.Size(94, 25)
        Me.TruckToolStripMenuItem.Text = "Transport"
        '
        'ReportOnTruckToolStripMenuItem
        '
        Me.ReportOnTruckToolStripMenuItem.Name = "ReportOnTruckToolStripMenuItem"
        Me.ReportOnTruckToolStripMenuItem.Size = New System.Drawing.Size(271, 26)
        Me.ReportOnTruckToolStripMenuItem.Text = "Report on Transportation"
        Me.ReportOnTruckToolStripMenuItem.Visible = False
        '
        'ChangeRateToolStripMenuItem
        '
        Me.ChangeRateToolStripMenuItem.Name = "ChangeRateToolStripMenuItem"
        Me.ChangeRateToolStripMenuItem.Size = New System.Drawing.Size(271, 26)
        Me.ChangeRateToolStripMenuItem.Text = "Change Rate/Qtl"
        '
        'RebateBillToolStripMenuItem
        '
        Me.RebateBillToolStripMenuItem.Name = "RebateBillToolStripMenuItem"
        Me.RebateBillToolStripMenuItem.Size = New System.Drawing.Size(271, 26)
        Me.RebateBillToolStripMenuItem.Text = "Rebate Bill"
        Me.RebateBillToolStripMenuItem.Visible = False
        '
        'AnnexureFAToolStripMenuItem1
        '
        Me.AnnexureFAToolStripMenuItem1.Name = "AnnexureFAToolStripMenuItem1"
        Me.AnnexureFAToolStripMenuItem1.Size = New System.Drawing.Size(271, 26)
        Me.AnnexureFAToolStripMenuItem1.Text = "Annexure-FA"
        Me.AnnexureFAToolStripMenuItem1.Visible = False
        '
        'ShortageToolStripMenuItem
        '
        Me.ShortageToolStripMenuItem.Name = "ShortageToolStripMenuItem"
        Me.ShortageToolStripMenuItem.Size = New System.Drawing.Size(91, 25)
        Me.ShortageToolStripMenuItem.Text = "Shortage"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpeningBalanceEntryToolStripMenuItem, Me.MonthlyOpeningBalanceEntryToolStripMenuItem, Me.UserHandleToolStripMenuItem, Me.SupportToolStripMenuItem, Me.HelpToolStripMenuItem, Me.DataBackupToolStripMenuItem, Me.RefreshToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(62, 25)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'OpeningBalanceEntryToolStripMenuItem
        '
        Me.OpeningBalanceEntryToolStripMenuItem.Name = "OpeningBalanceEntryToolStripMenuItem"
        Me.OpeningBalanceEntryToolStripMenuItem.Size = New System.Drawing.Size(324, 26)
        Me.OpeningBalanceEntryToolStripMenuItem.Text = "&Opening Balance Entry"
        '
        'MonthlyOpeningBalanceEntryToolStripMenuItem
        '
        Me.MonthlyOpeningBalanceEntryToolStripMenuItem.Name = "MonthlyOpeningBalanceEntryToolStripMenuItem"
        Me.MonthlyOpeningBalanceEntryToolStripMenuItem.Size = New System.Drawing.Size(324, 26)
        Me.MonthlyOpeningBalanceEntryToolStripMenuItem.Text = "&Monthly Opening Balance Entry"
        Me.MonthlyOpeningBalanceEntryToolStripMenuItem.Visible = False
        '
        'UserHandleToolStripMenuItem
        '
        Me.UserHandleToolStripMenuItem.Name = "UserHandleToolStripMenuItem"
        Me.UserHandleToolStripMenuItem.Size = New System.Drawing.Size(324, 26)
        Me.UserHandleToolStripMenuItem.Text = "&User Handle"
        '
        'SupportToolStripMenuItem
        '
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        Me.SupportToolStripMenuItem.Size = New System.Drawing.Size(324, 26)
        Me.SupportToolStripMenuItem.Text = "&Support"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(324, 26)
        Me.HelpToolStripMenuItem.Text = "&Help"
        Me.HelpToolStripMenuItem.Visible = False
        '
        'DataBackupToolStripMenuItem
        '
        Me.DataBackupToolStripMenuItem.Name = "DataBackupToolStripMenuItem"
        Me.DataBackupToolStripMenuItem.Size = New System.Drawing.Size(324, 26)
        Me.DataBackupToolStripMenuItem.Text = "&Data Backup"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(324, 26)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        Me.RefreshToolStripMenuItem.Visible = False
        '
        'MidDayMealToolStripMenuItem
        '
        Me.MidDayMealToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BillForDistributorToolStripMenuItem, Me.DealerBillToolStripMenuItem})
        Me.MidDayMealToolStripMenuItem.Name = "MidDayMealToolStripMenuItem"
        Me.MidDayMealToolStripMenuItem.Size = New System.Drawing.Size(47, 25)
        Me.MidDayMealToolStripMenuItem.Text = "Bill"
        '
        'BillForDistributorToolStripMenuItem
        '
        Me.BillForDistributorToolStripMenuItem.Name = "BillForDistributorToolStripMenuItem"
        Me.BillForDistributorToolStripMenuItem.Size = New System.Drawing.Size(192, 26)
        Me.BillForDistributorToolStripMenuItem.Text = "Distributor Bill"
        '
        'DealerBillToolStripMenuItem
        '
        Me.DealerBillToolStripMenuItem.Name = "DealerBillToolStripMenuItem"
        Me.DealerBillToolStripMenuItem.Size = New System.Drawing.Size(192, 26)
        Me.DealerBillToolStripMenuItem.Text = "School Bill"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.AdviceListEntryToolStripMenuItem1, Me.AdviceListDisplayToolStripMenuItem1, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.CreateStockRegisterToolStripMenuItem, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(92, 25)
        Me.ToolStripMenuItem2.Text = "Non-PDS"
        Me.ToolStripMenuItem2.Visible = False
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(241, 26)
        Me.ToolStripMenuItem8.Text = "Purchase"
        '
        'AdviceListEntryToolStripMenuItem1
        '
        Me.AdviceListEntryToolStripMenuItem1.Name = "AdviceListEntryToolStripMenuItem1"
        Me.AdviceListEntryToolStripMenuItem1.Size = New System.Drawing.Size(241, 26)
        Me.AdviceListEntryToolStripMenuItem1.Text = "Advice List Entry"
        '
        'AdviceListDisplayToolStripMenuItem1
        '
        Me.AdviceListDisplayToolStripMenuItem1.Name = "AdviceListDisplayToolStripMenuItem1"
        Me.AdviceListDisplayToolStripMenuItem1.Size = New System.Drawing.Size(241, 26)
        Me.AdviceListDisplayToolStripMenuItem1.Text = "Advice List Display"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(241, 26)
        Me.ToolStripMenuItem3.Text = "Memo"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(241, 26)
        Me.ToolStripMenuItem4.Text = "Shortage"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(241, 26)
        Me.ToolStripMenuItem5.Text = "Sale Register"
        '
        'CreateStockRegisterToolStripMenuItem
        '
        Me.CreateStockRegisterToolStripMenuItem.Name = "CreateStockRegisterToolStripMenuItem"
        Me.CreateStockRegisterToolStripMenuItem.Size = New System.Drawing.Size(241, 26)
        Me.CreateStockRegisterToolStripMenuItem.Text = "Create Stock Register"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(241, 26)
        Me.ToolStripMenuItem6.Text = "Stock Register"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(241, 26)
        Me.ToolStripMenuItem7.Text = "Set Opening Balance"
        '
        'use
        '
        Me.use.AutoSize = True
        Me.use.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.use.ForeColor = System.Drawing.Color.Red
        Me.use.Location = New System.Drawing.Point(813, 42)
        Me.use.Name = "use"
        Me.use.Size = New System.Drawing.Size(120, 18)
        Me.use.TabIndex = 35
        Me.use.Text = "Current User : "
        Me.use.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 406)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1182, 174)
        Me.Panel1.TabIndex = 42
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(58, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(218, 31)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "SUNRISE TRADERS"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(19, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(306, 48)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Greenfield, PO:-Example Road," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dist.:-Sampletown, Pin:-000000."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(96, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 24)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "M.R. Distributor"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(386, 73)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "2025 - 2026"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(12, 242)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(640, 108)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "Mid-Day-Meal"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Location = New System.Drawing.Point(0, 29)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1182, 551)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1182, 580)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'MainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1182, 580)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.use)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Name = "MainMenu"
        Me.Text = "SUNRISE TRADERS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EXITToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents COMPANYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents use As System.Windows.Forms.Label
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserHandleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataBackupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents StockToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateStockRegisterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaleReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeliveryOrderHandleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TranserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShortageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdviseListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashMemoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferNormalToAdditionalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferNormalToNormalToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpeningBalanceEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TruckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportOnTruckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeRateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdviceListEntryOrEditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckRegisterOfAWeekToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrivalReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthlyOpeningBalanceEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MidDayMealToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillForDistributorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DealerBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReceiveFromOtherDistributorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferToOtherDistributorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RebateBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdviceListEntryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdviceListDisplayToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateStockRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnexureFAToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalanceQtyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BalanceTyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelChallanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
