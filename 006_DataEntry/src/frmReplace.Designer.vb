Partial Class frmReplace
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblFindWhat As System.Windows.Forms.Label
    Friend WithEvents txtFindWhat As System.Windows.Forms.TextBox
    Friend WithEvents lblReplaceWhat As System.Windows.Forms.Label
    Friend WithEvents txtReplaceWhat As System.Windows.Forms.TextBox
    Friend WithEvents chkReplace As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFindWhat = New System.Windows.Forms.Label()
        Me.txtFindWhat = New System.Windows.Forms.TextBox()
        Me.lblReplaceWhat = New System.Windows.Forms.Label()
        Me.txtReplaceWhat = New System.Windows.Forms.TextBox()
        Me.chkReplace = New System.Windows.Forms.CheckBox()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblFindWhat
        '
        Me.lblFindWhat.Location = New System.Drawing.Point(12, 15)
        Me.lblFindWhat.Name = "lblFindWhat"
        Me.lblFindWhat.Size = New System.Drawing.Size(90, 20)
        Me.lblFindWhat.Text = "Find what:"
        '
        'txtFindWhat
        '
        Me.txtFindWhat.Location = New System.Drawing.Point(110, 12)
        Me.txtFindWhat.Name = "txtFindWhat"
        Me.txtFindWhat.Size = New System.Drawing.Size(160, 20)
        Me.txtFindWhat.TabIndex = 0
        '
        'lblReplaceWhat
        '
        Me.lblReplaceWhat.Location = New System.Drawing.Point(12, 45)
        Me.lblReplaceWhat.Name = "lblReplaceWhat"
        Me.lblReplaceWhat.Size = New System.Drawing.Size(90, 20)
        Me.lblReplaceWhat.Text = "Replace with:"
        '
        'txtReplaceWhat
        '
        Me.txtReplaceWhat.Location = New System.Drawing.Point(110, 42)
        Me.txtReplaceWhat.Name = "txtReplaceWhat"
        Me.txtReplaceWhat.Size = New System.Drawing.Size(160, 20)
        Me.txtReplaceWhat.TabIndex = 1
        '
        'chkReplace
        '
        Me.chkReplace.Checked = True
        Me.chkReplace.Location = New System.Drawing.Point(110, 70)
        Me.chkReplace.Name = "chkReplace"
        Me.chkReplace.Size = New System.Drawing.Size(160, 20)
        Me.chkReplace.TabIndex = 2
        Me.chkReplace.Text = "Replace"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(110, 100)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 25)
        Me.cmdOk.TabIndex = 3
        Me.cmdOk.Text = "Ok"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(195, 100)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        '
        'frmReplace
        '
        Me.AcceptButton = Me.cmdOk
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(285, 138)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblFindWhat, Me.txtFindWhat, Me.lblReplaceWhat, Me.txtReplaceWhat, Me.chkReplace, Me.cmdOk, Me.cmdCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmReplace"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Replace"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
