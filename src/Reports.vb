Imports CrystalDecisions.CrystalReports.Engine

' The reports SaleReg_PRINT and CashMemo_PRINT show; no .rpt layout stands behind them.
Public Class saleRegRepo
    Inherits ReportClass
End Class

''' <summary>
''' Like every class in this file, it declares no members, so all of its behaviour, such as loading,
''' setting a data source and exporting, comes unchanged from ReportClass.
''' </summary>
Public Class BalanceDuePrint
    Inherits ReportClass
End Class

Public Class BalanceQtyALL
    Inherits ReportClass
End Class

Public Class saleRegNew
    Inherits ReportClass
End Class

Public Class cr2_memoAllPrint
    Inherits ReportClass
End Class

''' <summary>
''' The three rebate classes differ only in name; an instance of any one behaves exactly as a plain
''' ReportClass would.
''' </summary>
Public Class MDMbillDistriRebate
    Inherits ReportClass
End Class

Public Class MDMbillDealRebate
    Inherits ReportClass
End Class

Public Class MDMbillComboRebate
    Inherits ReportClass
End Class

Public Class MDMsaleRegister
    Inherits ReportClass
End Class

Public Class MDMmonthly
    Inherits ReportClass
End Class

Public Class cr2_CommoReg
    Inherits ReportClass
End Class

Public Class MDMmonthlyYear
    Inherits ReportClass
End Class

Public Class MDMmonthlyBlockNew
    Inherits ReportClass
End Class

Public Class MDMmonthlyBlockDetail
    Inherits ReportClass
End Class

''' <summary>
''' Nothing here overrides a ReportClass member, so any change to report behaviour must be made
''' where the report is used.
''' </summary>
Public Class TransferDistributor
    Inherits ReportClass
End Class

Public Class dealerAccount
    Inherits ReportClass
End Class

Public Class saleRegSummTotal
    Inherits ReportClass
End Class

Public Class SaleRegRiceTotal
    Inherits ReportClass
End Class

Public Class saleRegSummOneDay
    Inherits ReportClass
End Class

''' <summary>
''' Being empty, the class holds no state of its own; each new instance starts from ReportClass
''' defaults.
''' </summary>
Public Class cr2_Blockwise
    Inherits ReportClass
End Class

Public Class RateAmtTransport
    Inherits ReportClass
End Class

Public Class RateAmtDOdetails
    Inherits ReportClass
End Class

Public Class ArrivalReportNew
    Inherits ReportClass
End Class

Public Class cr2_Schemewise
    Inherits ReportClass
End Class

Public Class cr2_SchemewiseAmount
    Inherits ReportClass
End Class

Public Class cr2_MonthlyNew
    Inherits ReportClass
End Class

Public Class cr2_Weekly
    Inherits ReportClass
End Class

Public Class MDMcr2_CommoReg
    Inherits ReportClass
End Class

Public Class cr2_Yearly
    Inherits ReportClass
End Class

Public Class cr2_orig
    Inherits ReportClass
End Class

Public Class cr2_orig_2
    Inherits ReportClass
End Class

''' <summary>
''' It has no tie in code to cr2_orig or cr2_orig_2, since all three inherit only from ReportClass.
''' </summary>
Public Class cr2_orig_2_Orginal
    Inherits ReportClass
End Class

