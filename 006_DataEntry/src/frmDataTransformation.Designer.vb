Partial Class frmDataTransformation
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblFolder As System.Windows.Forms.Label
    Friend WithEvents txtVatPathFile As System.Windows.Forms.TextBox
    Friend WithEvents cmdPath As System.Windows.Forms.Button
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents lblResampleCount As System.Windows.Forms.Label
    Friend WithEvents txtResampleCount As System.Windows.Forms.TextBox
    Friend WithEvents lblResampleSize As System.Windows.Forms.Label
    Friend WithEvents txtResampleSize As System.Windows.Forms.TextBox
    Friend WithEvents cmdResampling As System.Windows.Forms.Button
    Friend WithEvents cmdCoding As System.Windows.Forms.Button
    Friend WithEvents lblTypeAnalisis As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.txtVatPathFile = New System.Windows.Forms.TextBox()
        Me.cmdPath = New System.Windows.Forms.Button()
        Me.lstFiles = New System.Windows.Forms.ListBox()
        Me.lblResampleCount = New System.Windows.Forms.Label()
        Me.txtResampleCount = New System.Windows.Forms.TextBox()
        Me.lblResampleSize = New System.Windows.Forms.Label()
        Me.txtResampleSize = New System.Windows.Forms.TextBox()
        Me.cmdResampling = New System.Windows.Forms.Button()
        Me.cmdCoding = New System.Windows.Forms.Button()
        Me.lblTypeAnalisis = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'lblFolder
        '
        Me.lblFolder.Location = New System.Drawing.Point(12, 15)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(100, 20)
        Me.lblFolder.Text = "Folder:"
        '
        'txtVatPathFile
        '
        Me.txtVatPathFile.Location = New System.Drawing.Point(120, 12)
        Me.txtVatPathFile.Name = "txtVatPathFile"
        Me.txtVatPathFile.Size = New System.Drawing.Size(400, 20)
        Me.txtVatPathFile.TabIndex = 1
        Me.txtVatPathFile.ReadOnly = True
        '
        'cmdPath
        '
        Me.cmdPath.Location = New System.Drawing.Point(526, 10)
        Me.cmdPath.Name = "cmdPath"
        Me.cmdPath.Size = New System.Drawing.Size(36, 23)
        Me.cmdPath.TabIndex = 2
        Me.cmdPath.Text = "..."
        '
        'lstFiles
        '
        Me.lstFiles.Location = New System.Drawing.Point(120, 42)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(442, 300)
        Me.lstFiles.TabIndex = 3
        Me.lstFiles.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        '
        'lblResampleCount
        '
        Me.lblResampleCount.Location = New System.Drawing.Point(12, 354)
        Me.lblResampleCount.Name = "lblResampleCount"
        Me.lblResampleCount.Size = New System.Drawing.Size(100, 20)
        Me.lblResampleCount.Text = "Resamples:"
        '
        'txtResampleCount
        '
        Me.txtResampleCount.Location = New System.Drawing.Point(120, 351)
        Me.txtResampleCount.Name = "txtResampleCount"
        Me.txtResampleCount.Size = New System.Drawing.Size(80, 20)
        Me.txtResampleCount.TabIndex = 5
        Me.txtResampleCount.Text = "10"
        '
        'lblResampleSize
        '
        Me.lblResampleSize.Location = New System.Drawing.Point(212, 354)
        Me.lblResampleSize.Name = "lblResampleSize"
        Me.lblResampleSize.Size = New System.Drawing.Size(200, 20)
        Me.lblResampleSize.Text = "Individuals a resample (all):"
        '
        'txtResampleSize
        '
        Me.txtResampleSize.Location = New System.Drawing.Point(420, 351)
        Me.txtResampleSize.Name = "txtResampleSize"
        Me.txtResampleSize.Size = New System.Drawing.Size(80, 20)
        Me.txtResampleSize.TabIndex = 7
        '
        'cmdResampling
        '
        Me.cmdResampling.Location = New System.Drawing.Point(120, 384)
        Me.cmdResampling.Name = "cmdResampling"
        Me.cmdResampling.Size = New System.Drawing.Size(120, 25)
        Me.cmdResampling.TabIndex = 8
        Me.cmdResampling.Text = "Resampling"
        '
        'cmdCoding
        '
        Me.cmdCoding.Location = New System.Drawing.Point(250, 384)
        Me.cmdCoding.Name = "cmdCoding"
        Me.cmdCoding.Size = New System.Drawing.Size(120, 25)
        Me.cmdCoding.TabIndex = 9
        Me.cmdCoding.Text = "Coding"
        '
        'lblTypeAnalisis
        '
        Me.lblTypeAnalisis.Location = New System.Drawing.Point(120, 418)
        Me.lblTypeAnalisis.Name = "lblTypeAnalisis"
        Me.lblTypeAnalisis.Size = New System.Drawing.Size(442, 20)
        '
        'frmDataTransformation
        '
        Me.ClientSize = New System.Drawing.Size(580, 450)
        Me.Controls.Add(Me.lblFolder)
        Me.Controls.Add(Me.txtVatPathFile)
        Me.Controls.Add(Me.cmdPath)
        Me.Controls.Add(Me.lstFiles)
        Me.Controls.Add(Me.lblResampleCount)
        Me.Controls.Add(Me.txtResampleCount)
        Me.Controls.Add(Me.lblResampleSize)
        Me.Controls.Add(Me.txtResampleSize)
        Me.Controls.Add(Me.cmdResampling)
        Me.Controls.Add(Me.cmdCoding)
        Me.Controls.Add(Me.lblTypeAnalisis)
        Me.Name = "frmDataTransformation"
        Me.Text = "Resampling and Coding"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
