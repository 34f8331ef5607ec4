' Forms the menus open whose screens are not part of this program: each is titled after its menu item.

Public Class userHandle
    Inherits Form

    Public Sub New()
        Text = "User Handle"
    End Sub
End Class

Public Class Manual
    Inherits Form

    Public Sub New()
        Text = "Help"
    End Sub
End Class

Public Class backup
    Inherits Form

    Public Sub New()
        Text = "Data Backup"
    End Sub
End Class

Public Class MDMindentReg
    Inherits Form

    Public Sub New()
        Text = "Delivery Order Handle"
    End Sub
End Class

Public Class AdvisedList
    Inherits Form

    Public Sub New()
        Text = "Advice List Display or Delete"
    End Sub
End Class

Public Class TransferQ
    Inherits Form

    Public Sub New()
        Text = "Transfer Normal To Additional"
    End Sub
End Class

Public Class TransferBCtoBC
    Inherits Form

    Public Sub New()
        Text = "Transfer from one Type to other Type"
    End Sub
End Class

Public Class SetOpening
    Inherits Form

    Public Sub New()
        Text = "Opening Balance Entry"
    End Sub
End Class

Public Class TruckReport
    Inherits Form

    Public Sub New()
        Text = "Report on Transportation"
    End Sub
End Class

Public Class RateChange
    Inherits Form

    Public Sub New()
        Text = "Change Rate/Qtl"
    End Sub
End Class

Public Class AdvisedEntry
    Inherits Form

    Public Sub New()
        Text = "Advice List Entry or Edit"
    End Sub
End Class

Public Class checkRegister
    Inherits Form

    Public Sub New()
        Text = "Check Register of a Week"
    End Sub
End Class

Public Class DoRepo
    Inherits Form

    Public Sub New()
        Text = "Arrival Report & Others"
    End Sub
End Class

Public Class SetOpenMonth
    Inherits Form

    Public Sub New()
        Text = "Monthly Opening Balance Entry"
    End Sub
End Class

Public Class MDMbillDistributor
    Inherits Form

    Public Sub New()
        Text = "Distributor Bill"
    End Sub
End Class

Public Class MDMbillDealerTot
    Inherits Form

    Public Sub New()
        Text = "School Bill"
    End Sub
End Class

Public Class BalanceQty
    Inherits Form

    Public Sub New()
        Text = "Balance Qty"
    End Sub
End Class

''' <summary>
''' The Support form; its callers set the message in mes.
''' </summary>
Public Class Developer
    Inherits Form
    Friend WithEvents mes As New Label() With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

    Public Sub New()
        Text = "Support"
        Controls.Add(mes)
    End Sub
End Class

''' <summary>
''' Receive From / Delivery To other Distributor: the caller checks r1 (delivery) or r2 (receive).
''' </summary>
Public Class TransWithDistri
    Inherits Form
    Friend WithEvents r1 As New RadioButton() With {.Text = "Delivery To other Distributor", .AutoSize = True, .Location = New Point(12, 12)}
    Friend WithEvents r2 As New RadioButton() With {.Text = "Receive From other Distributor", .AutoSize = True, .Location = New Point(12, 40)}

    Public Sub New()
        Text = "Transfer with other Distributor"
        Controls.Add(r1)
        Controls.Add(r2)
    End Sub
End Class

''' <summary>
''' Shows the text its caller puts in t1, such as the sum of the selected cells.
''' </summary>
Public Class Sum_Display
    Inherits Form
    Friend WithEvents t1 As New TextBox() With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Sum of Selection"
        Controls.Add(t1)
    End Sub
End Class
