<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CashMemo_PRINT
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
        Me.CRV1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.CRV3 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CRV1
        '
        Me.CRV1.AccessibleDescription = "gyygyg"
        Me.CRV1.ActiveViewIndex = -1
        Me.CRV1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRV1.DisplayGroupTree = False
        Me.CRV1.Location = New System.Drawing.Point(1, 29)
        Me.CRV1.Name = "CRV1"
        Me.CRV1.SelectionFormula = ""
        Me.CRV1.Size = New System.Drawing.Size(1130, 373)
        Me.CRV1.TabIndex = 0
        Me.CRV1.ViewTimeSelectionFormula = ""
        '
        'dg1
        '
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Location = New System.Drawing.Point(35, 136)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(217, 148)
        Me.dg1.TabIndex = 1
        Me.dg1.Visible = False
        '
        'CRV3
        '
        Me.CRV3.ActiveViewIndex = -1
        Me.CRV3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRV3.DisplayGroupTree = False
        Me.CRV3.Location = New System.Drawing.Point(1, 434)
        Me.CRV3.Name = "CRV3"
        Me.CRV3.SelectionFormula = ""
        Me.CRV3.Size = New System.Drawing.Size(1130, 286)
        Me.CRV3.TabIndex = 0
        Me.CRV3.ViewTimeSelectionFormula = ""
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Teal
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(1, -3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(1130, 32)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Original and Duplicate Copy"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Teal
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(1, 402)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(1130, 32)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Triplicate and Quadruplicate Copy"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'CashMemo_PRINT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1160, 732)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.CRV3)
        Me.Controls.Add(Me.CRV1)
        Me.Name = "CashMemo_PRINT"
        Me.Text = "Challan Print"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CRV1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents CRV3 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
