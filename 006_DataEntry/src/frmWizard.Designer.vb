Partial Class frmWizard
    Inherits System.Windows.Forms.Form

    Friend WithEvents grpStart As System.Windows.Forms.GroupBox
    Friend WithEvents rdoNew As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOpen As System.Windows.Forms.RadioButton
    Friend WithEvents txtOpenFile As System.Windows.Forms.TextBox
    Friend WithEvents cmdOpenFile As System.Windows.Forms.Button
    Friend WithEvents grpNew As System.Windows.Forms.GroupBox
    Friend WithEvents lblDataType As System.Windows.Forms.Label
    Friend WithEvents cboDataType As System.Windows.Forms.ComboBox
    Friend WithEvents lblRows As System.Windows.Forms.Label
    Friend WithEvents txtRows As System.Windows.Forms.TextBox
    Friend WithEvents lblColumns As System.Windows.Forms.Label
    Friend WithEvents txtColumns As System.Windows.Forms.TextBox
    Friend WithEvents chkDifferentialSet As System.Windows.Forms.CheckBox
    Friend WithEvents cboDifferentialSet As System.Windows.Forms.ComboBox
    Friend WithEvents lblMinValue As System.Windows.Forms.Label
    Friend WithEvents txtMinValue As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxValue As System.Windows.Forms.Label
    Friend WithEvents txtMaxValue As System.Windows.Forms.TextBox
    Friend WithEvents lblCutOffValue As System.Windows.Forms.Label
    Friend WithEvents txtCutOffValue As System.Windows.Forms.TextBox
    Friend WithEvents lblComment As System.Windows.Forms.Label
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents lblExtension As System.Windows.Forms.Label
    Friend WithEvents cmdFinish As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpStart = New System.Windows.Forms.GroupBox()
        Me.rdoNew = New System.Windows.Forms.RadioButton()
        Me.rdoOpen = New System.Windows.Forms.RadioButton()
        Me.txtOpenFile = New System.Windows.Forms.TextBox()
        Me.cmdOpenFile = New System.Windows.Forms.Button()
        Me.grpNew = New System.Windows.Forms.GroupBox()
        Me.lblDataType = New System.Windows.Forms.Label()
        Me.cboDataType = New System.Windows.Forms.ComboBox()
        Me.lblRows = New System.Windows.Forms.Label()
        Me.txtRows = New System.Windows.Forms.TextBox()
        Me.lblColumns = New System.Windows.Forms.Label()
        Me.txtColumns = New System.Windows.Forms.TextBox()
        Me.chkDifferentialSet = New System.Windows.Forms.CheckBox()
        Me.cboDifferentialSet = New System.Windows.Forms.ComboBox()
        Me.lblMinValue = New System.Windows.Forms.Label()
        Me.txtMinValue = New System.Windows.Forms.TextBox()
        Me.lblMaxValue = New System.Windows.Forms.Label()
        Me.txtMaxValue = New System.Windows.Forms.TextBox()
        Me.lblCutOffValue = New System.Windows.Forms.Label()
        Me.txtCutOffValue = New System.Windows.Forms.TextBox()
        Me.lblComment = New System.Windows.Forms.Label()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.lblExtension = New System.Windows.Forms.Label()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'grpStart
        '
        Me.grpStart.Location = New System.Drawing.Point(12, 8)
        Me.grpStart.Name = "grpStart"
        Me.grpStart.Size = New System.Drawing.Size(520, 80)
        Me.grpStart.Text = "Data"
        '
        'rdoNew
        '
        Me.rdoNew.Location = New System.Drawing.Point(12, 20)
        Me.rdoNew.Name = "rdoNew"
        Me.rdoNew.Size = New System.Drawing.Size(200, 20)
        Me.rdoNew.TabIndex = 1
        Me.rdoNew.Text = "New data"
        Me.grpStart.Controls.Add(Me.rdoNew)
        '
        'rdoOpen
        '
        Me.rdoOpen.Location = New System.Drawing.Point(12, 48)
        Me.rdoOpen.Name = "rdoOpen"
        Me.rdoOpen.Size = New System.Drawing.Size(140, 20)
        Me.rdoOpen.TabIndex = 2
        Me.rdoOpen.Text = "Open a data file"
        Me.grpStart.Controls.Add(Me.rdoOpen)
        '
        'txtOpenFile
        '
        Me.txtOpenFile.Location = New System.Drawing.Point(156, 47)
        Me.txtOpenFile.Name = "txtOpenFile"
        Me.txtOpenFile.Size = New System.Drawing.Size(310, 20)
        Me.txtOpenFile.TabIndex = 3
        Me.grpStart.Controls.Add(Me.txtOpenFile)
        '
        'cmdOpenFile
        '
        Me.cmdOpenFile.Location = New System.Drawing.Point(472, 45)
        Me.cmdOpenFile.Name = "cmdOpenFile"
        Me.cmdOpenFile.Size = New System.Drawing.Size(36, 23)
        Me.cmdOpenFile.TabIndex = 4
        Me.cmdOpenFile.Text = "..."
        Me.grpStart.Controls.Add(Me.cmdOpenFile)
        '
        'grpNew
        '
        Me.grpNew.Location = New System.Drawing.Point(12, 96)
        Me.grpNew.Name = "grpNew"
        Me.grpNew.Size = New System.Drawing.Size(520, 300)
        Me.grpNew.Text = "New data"
        '
        'lblDataType
        '
        Me.lblDataType.Location = New System.Drawing.Point(12, 24)
        Me.lblDataType.Name = "lblDataType"
        Me.lblDataType.Size = New System.Drawing.Size(130, 20)
        Me.lblDataType.Text = "Type of data:"
        Me.grpNew.Controls.Add(Me.lblDataType)
        '
        'cboDataType
        '
        Me.cboDataType.Location = New System.Drawing.Point(150, 21)
        Me.cboDataType.Name = "cboDataType"
        Me.cboDataType.Size = New System.Drawing.Size(200, 21)
        Me.cboDataType.TabIndex = 7
        Me.cboDataType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grpNew.Controls.Add(Me.cboDataType)
        '
        'lblRows
        '
        Me.lblRows.Location = New System.Drawing.Point(12, 54)
        Me.lblRows.Name = "lblRows"
        Me.lblRows.Size = New System.Drawing.Size(130, 20)
        Me.lblRows.Text = "Rows:"
        Me.grpNew.Controls.Add(Me.lblRows)
        '
        'txtRows
        '
        Me.txtRows.Location = New System.Drawing.Point(150, 51)
        Me.txtRows.Name = "txtRows"
        Me.txtRows.Size = New System.Drawing.Size(80, 20)
        Me.txtRows.TabIndex = 9
        Me.grpNew.Controls.Add(Me.txtRows)
        '
        'lblColumns
        '
        Me.lblColumns.Location = New System.Drawing.Point(12, 84)
        Me.lblColumns.Name = "lblColumns"
        Me.lblColumns.Size = New System.Drawing.Size(130, 20)
        Me.lblColumns.Text = "Columns:"
        Me.grpNew.Controls.Add(Me.lblColumns)
        '
        'txtColumns
        '
        Me.txtColumns.Location = New System.Drawing.Point(150, 81)
        Me.txtColumns.Name = "txtColumns"
        Me.txtColumns.Size = New System.Drawing.Size(80, 20)
        Me.txtColumns.TabIndex = 11
        Me.grpNew.Controls.Add(Me.txtColumns)
        '
        'chkDifferentialSet
        '
        Me.chkDifferentialSet.Location = New System.Drawing.Point(12, 112)
        Me.chkDifferentialSet.Name = "chkDifferentialSet"
        Me.chkDifferentialSet.Size = New System.Drawing.Size(220, 20)
        Me.chkDifferentialSet.TabIndex = 12
        Me.chkDifferentialSet.Text = "Columns of a differential set:"
        Me.grpNew.Controls.Add(Me.chkDifferentialSet)
        '
        'cboDifferentialSet
        '
        Me.cboDifferentialSet.Location = New System.Drawing.Point(240, 111)
        Me.cboDifferentialSet.Name = "cboDifferentialSet"
        Me.cboDifferentialSet.Size = New System.Drawing.Size(260, 21)
        Me.cboDifferentialSet.TabIndex = 13
        Me.cboDifferentialSet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grpNew.Controls.Add(Me.cboDifferentialSet)
        '
        'lblMinValue
        '
        Me.lblMinValue.Location = New System.Drawing.Point(12, 144)
        Me.lblMinValue.Name = "lblMinValue"
        Me.lblMinValue.Size = New System.Drawing.Size(130, 20)
        Me.lblMinValue.Text = "Minimum:"
        Me.grpNew.Controls.Add(Me.lblMinValue)
        '
        'txtMinValue
        '
        Me.txtMinValue.Location = New System.Drawing.Point(150, 141)
        Me.txtMinValue.Name = "txtMinValue"
        Me.txtMinValue.Size = New System.Drawing.Size(80, 20)
        Me.txtMinValue.TabIndex = 15
        Me.grpNew.Controls.Add(Me.txtMinValue)
        '
        'lblMaxValue
        '
        Me.lblMaxValue.Location = New System.Drawing.Point(240, 144)
        Me.lblMaxValue.Name = "lblMaxValue"
        Me.lblMaxValue.Size = New System.Drawing.Size(80, 20)
        Me.lblMaxValue.Text = "Maximum:"
        Me.grpNew.Controls.Add(Me.lblMaxValue)
        '
        'txtMaxValue
        '
        Me.txtMaxValue.Location = New System.Drawing.Point(320, 141)
        Me.txtMaxValue.Name = "txtMaxValue"
        Me.txtMaxValue.Size = New System.Drawing.Size(80, 20)
        Me.txtMaxValue.TabIndex = 17
        Me.grpNew.Controls.Add(Me.txtMaxValue)
        '
        'lblCutOffValue
        '
        Me.lblCutOffValue.Location = New System.Drawing.Point(12, 174)
        Me.lblCutOffValue.Name = "lblCutOffValue"
        Me.lblCutOffValue.Size = New System.Drawing.Size(130, 20)
        Me.lblCutOffValue.Text = "Cut-off:"
        Me.grpNew.Controls.Add(Me.lblCutOffValue)
        '
        'txtCutOffValue
        '
        Me.txtCutOffValue.Location = New System.Drawing.Point(150, 171)
        Me.txtCutOffValue.Name = "txtCutOffValue"
        Me.txtCutOffValue.Size = New System.Drawing.Size(80, 20)
        Me.txtCutOffValue.TabIndex = 19
        Me.grpNew.Controls.Add(Me.txtCutOffValue)
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(12, 204)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(130, 20)
        Me.lblComment.Text = "Comment:"
        Me.grpNew.Controls.Add(Me.lblComment)
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(150, 201)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(350, 20)
        Me.txtComment.TabIndex = 21
        Me.grpNew.Controls.Add(Me.txtComment)
        '
        'lblFileName
        '
        Me.lblFileName.Location = New System.Drawing.Point(12, 234)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(130, 20)
        Me.lblFileName.Text = "File name:"
        Me.grpNew.Controls.Add(Me.lblFileName)
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(150, 231)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(270, 20)
        Me.txtFileName.TabIndex = 23
        Me.grpNew.Controls.Add(Me.txtFileName)
        '
        'lblExtension
        '
        Me.lblExtension.Location = New System.Drawing.Point(424, 234)
        Me.lblExtension.Name = "lblExtension"
        Me.lblExtension.Size = New System.Drawing.Size(60, 20)
        Me.grpNew.Controls.Add(Me.lblExtension)
        '
        'cmdFinish
        '
        Me.cmdFinish.Location = New System.Drawing.Point(376, 404)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 25)
        Me.cmdFinish.TabIndex = 25
        Me.cmdFinish.Text = "Finish"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(457, 404)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 26
        Me.cmdCancel.Text = "Cancel"
        '
        'frmWizard
        '
        Me.ClientSize = New System.Drawing.Size(545, 440)
        Me.Controls.Add(Me.grpStart)
        Me.Controls.Add(Me.grpNew)
        Me.Controls.Add(Me.cmdFinish)
        Me.Controls.Add(Me.cmdCancel)
        Me.Name = "frmWizard"
        Me.Text = "Data Entry Wizard"
        Me.ResumeLayout(False)
    End Sub
End Class
