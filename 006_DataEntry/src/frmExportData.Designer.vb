Partial Class frmExportData
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblFileName As System.Windows.Forms.Label
    ''' <summary>
    ''' Public: the main window reads the file name from it.
    ''' </summary>
    Public WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents cmdFileName As System.Windows.Forms.Button
    Friend WithEvents lblFileType As System.Windows.Forms.Label
    Friend WithEvents cboFileType As System.Windows.Forms.ComboBox
    Friend WithEvents lblRowDelimiter As System.Windows.Forms.Label
    Friend WithEvents cboRowDelimiter As System.Windows.Forms.ComboBox
    Friend WithEvents lblColumnDelimiter As System.Windows.Forms.Label
    Friend WithEvents cboColumnDelmiter As System.Windows.Forms.ComboBox
    Friend WithEvents lblSkipRows As System.Windows.Forms.Label
    Friend WithEvents NupSkipRows As System.Windows.Forms.NumericUpDown
    Friend WithEvents chcFirstRow As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.cmdFileName = New System.Windows.Forms.Button()
        Me.lblFileType = New System.Windows.Forms.Label()
        Me.cboFileType = New System.Windows.Forms.ComboBox()
        Me.lblRowDelimiter = New System.Windows.Forms.Label()
        Me.cboRowDelimiter = New System.Windows.Forms.ComboBox()
        Me.lblColumnDelimiter = New System.Windows.Forms.Label()
        Me.cboColumnDelmiter = New System.Windows.Forms.ComboBox()
        Me.lblSkipRows = New System.Windows.Forms.Label()
        Me.NupSkipRows = New System.Windows.Forms.NumericUpDown()
        Me.chcFirstRow = New System.Windows.Forms.CheckBox()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        CType(Me.NupSkipRows, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFileName
        '
        Me.lblFileName.Location = New System.Drawing.Point(12, 15)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(110, 20)
        Me.lblFileName.Text = "File name:"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(130, 12)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(220, 20)
        Me.txtFileName.TabIndex = 0
        '
        'cmdFileName
        '
        Me.cmdFileName.Location = New System.Drawing.Point(356, 10)
        Me.cmdFileName.Name = "cmdFileName"
        Me.cmdFileName.Size = New System.Drawing.Size(30, 23)
        Me.cmdFileName.TabIndex = 1
        Me.cmdFileName.Text = "..."
        '
        'lblFileType
        '
        Me.lblFileType.Location = New System.Drawing.Point(12, 45)
        Me.lblFileType.Name = "lblFileType"
        Me.lblFileType.Size = New System.Drawing.Size(110, 20)
        Me.lblFileType.Text = "File type:"
        '
        'cboFileType
        '
        Me.cboFileType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFileType.Location = New System.Drawing.Point(130, 42)
        Me.cboFileType.Name = "cboFileType"
        Me.cboFileType.Size = New System.Drawing.Size(220, 21)
        Me.cboFileType.TabIndex = 2
        '
        'lblRowDelimiter
        '
        Me.lblRowDelimiter.Location = New System.Drawing.Point(12, 75)
        Me.lblRowDelimiter.Name = "lblRowDelimiter"
        Me.lblRowDelimiter.Size = New System.Drawing.Size(110, 20)
        Me.lblRowDelimiter.Text = "Row delimiter:"
        '
        'cboRowDelimiter
        '
        Me.cboRowDelimiter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRowDelimiter.Location = New System.Drawing.Point(130, 72)
        Me.cboRowDelimiter.Name = "cboRowDelimiter"
        Me.cboRowDelimiter.Size = New System.Drawing.Size(220, 21)
        Me.cboRowDelimiter.TabIndex = 3
        '
        'lblColumnDelimiter
        '
        Me.lblColumnDelimiter.Location = New System.Drawing.Point(12, 105)
        Me.lblColumnDelimiter.Name = "lblColumnDelimiter"
        Me.lblColumnDelimiter.Size = New System.Drawing.Size(110, 20)
        Me.lblColumnDelimiter.Text = "Column delimiter:"
        '
        'cboColumnDelmiter
        '
        Me.cboColumnDelmiter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboColumnDelmiter.Location = New System.Drawing.Point(130, 102)
        Me.cboColumnDelmiter.Name = "cboColumnDelmiter"
        Me.cboColumnDelmiter.Size = New System.Drawing.Size(220, 21)
        Me.cboColumnDelmiter.TabIndex = 4
        '
        'lblSkipRows
        '
        Me.lblSkipRows.Location = New System.Drawing.Point(12, 135)
        Me.lblSkipRows.Name = "lblSkipRows"
        Me.lblSkipRows.Size = New System.Drawing.Size(110, 20)
        Me.lblSkipRows.Text = "Empty rows first:"
        '
        'NupSkipRows
        '
        Me.NupSkipRows.Location = New System.Drawing.Point(130, 132)
        Me.NupSkipRows.Name = "NupSkipRows"
        Me.NupSkipRows.Size = New System.Drawing.Size(60, 20)
        Me.NupSkipRows.TabIndex = 5
        '
        'chcFirstRow
        '
        Me.chcFirstRow.Location = New System.Drawing.Point(130, 160)
        Me.chcFirstRow.Name = "chcFirstRow"
        Me.chcFirstRow.Size = New System.Drawing.Size(220, 20)
        Me.chcFirstRow.TabIndex = 6
        Me.chcFirstRow.Text = "First row holds the column names"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(194, 192)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 25)
        Me.cmdOk.TabIndex = 7
        Me.cmdOk.Text = "Ok"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(275, 192)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "Cancel"
        '
        'frmExportData
        '
        Me.AcceptButton = Me.cmdOk
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(398, 230)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblFileName, Me.txtFileName, Me.cmdFileName, Me.lblFileType, Me.cboFileType, Me.lblRowDelimiter, Me.cboRowDelimiter, Me.lblColumnDelimiter, Me.cboColumnDelmiter, Me.lblSkipRows, Me.NupSkipRows, Me.chcFirstRow, Me.cmdOk, Me.cmdCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmExportData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Save as"
        CType(Me.NupSkipRows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
