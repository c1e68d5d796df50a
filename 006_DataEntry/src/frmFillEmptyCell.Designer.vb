Partial Class frmFillEmptyCell
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblReplaceWhat As System.Windows.Forms.Label
    Friend WithEvents txtReplaceWhat As System.Windows.Forms.TextBox
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblReplaceWhat = New System.Windows.Forms.Label()
        Me.txtReplaceWhat = New System.Windows.Forms.TextBox()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblReplaceWhat
        '
        Me.lblReplaceWhat.Location = New System.Drawing.Point(12, 15)
        Me.lblReplaceWhat.Name = "lblReplaceWhat"
        Me.lblReplaceWhat.Size = New System.Drawing.Size(90, 20)
        Me.lblReplaceWhat.Text = "Fill with:"
        '
        'txtReplaceWhat
        '
        Me.txtReplaceWhat.Location = New System.Drawing.Point(110, 12)
        Me.txtReplaceWhat.Name = "txtReplaceWhat"
        Me.txtReplaceWhat.Size = New System.Drawing.Size(160, 20)
        Me.txtReplaceWhat.TabIndex = 0
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(110, 45)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 25)
        Me.cmdOk.TabIndex = 1
        Me.cmdOk.Text = "Ok"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(195, 45)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        '
        'frmFillEmptyCell
        '
        Me.AcceptButton = Me.cmdOk
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(285, 83)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblReplaceWhat, Me.txtReplaceWhat, Me.cmdOk, Me.cmdCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmFillEmptyCell"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fill empty cells"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
