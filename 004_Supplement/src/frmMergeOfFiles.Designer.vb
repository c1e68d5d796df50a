Partial Class frmMergeOfFiles
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents TabFrequ As System.Windows.Forms.TabControl
    Friend WithEvents TabFile As System.Windows.Forms.TabPage
    Friend WithEvents cmdMerge As System.Windows.Forms.Button
    Friend WithEvents lblMergeOfFiles As System.Windows.Forms.Label
    Friend WithEvents cmdPath As System.Windows.Forms.Button
    Friend WithEvents txtVatPathFile As System.Windows.Forms.TextBox
    Friend WithEvents btnFromRunAll As System.Windows.Forms.Button
    Friend WithEvents btnToRunAll As System.Windows.Forms.Button
    Friend WithEvents btnFromRun As System.Windows.Forms.Button
    Friend WithEvents btnToRun As System.Windows.Forms.Button
    Friend WithEvents lstFilesToRun As System.Windows.Forms.ListBox
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents TabResult As System.Windows.Forms.TabPage
    Friend WithEvents GroupVirulenceFrequency As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridMerge As System.Windows.Forms.DataGrid
    Friend WithEvents lblDiversityFile1 As System.Windows.Forms.Label
    Friend WithEvents lblDiversityFile As System.Windows.Forms.Label
    Friend WithEvents lblNewMergOfFileName As System.Windows.Forms.Label
    Friend WithEvents GpBoxMergePathFile As System.Windows.Forms.GroupBox
    Friend WithEvents lblMergeResult As System.Windows.Forms.Label
    Friend WithEvents cmdExcelComparisonOfIndividuals As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblFolder As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoRow As System.Windows.Forms.RadioButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents rdoColumn As System.Windows.Forms.RadioButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMergeOfFiles))
        Me.TabFrequ = New System.Windows.Forms.TabControl()
        Me.TabFile = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoColumn = New System.Windows.Forms.RadioButton()
        Me.rdoRow = New System.Windows.Forms.RadioButton()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.GpBoxMergePathFile = New System.Windows.Forms.GroupBox()
        Me.lblNewMergOfFileName = New System.Windows.Forms.Label()
        Me.lblDiversityFile1 = New System.Windows.Forms.Label()
        Me.lblDiversityFile = New System.Windows.Forms.Label()
        Me.cmdMerge = New System.Windows.Forms.Button()
        Me.lblMergeOfFiles = New System.Windows.Forms.Label()
        Me.cmdPath = New System.Windows.Forms.Button()
        Me.txtVatPathFile = New System.Windows.Forms.TextBox()
        Me.btnFromRunAll = New System.Windows.Forms.Button()
        Me.btnToRunAll = New System.Windows.Forms.Button()
        Me.btnFromRun = New System.Windows.Forms.Button()
        Me.btnToRun = New System.Windows.Forms.Button()
        Me.lstFilesToRun = New System.Windows.Forms.ListBox()
        Me.lstFiles = New System.Windows.Forms.ListBox()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.TabResult = New System.Windows.Forms.TabPage()
        Me.GroupVirulenceFrequency = New System.Windows.Forms.GroupBox()
        Me.cmdExcelComparisonOfIndividuals = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblMergeResult = New System.Windows.Forms.Label()
        Me.DataGridMerge = New System.Windows.Forms.DataGrid()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabFrequ.SuspendLayout()
        Me.TabFile.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GpBoxMergePathFile.SuspendLayout()
        Me.TabResult.SuspendLayout()
        Me.GroupVirulenceFrequency.SuspendLayout()
        CType(Me.DataGridMerge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabFrequ
        '
        Me.TabFrequ.Controls.Add(Me.TabFile)
        Me.TabFrequ.Controls.Add(Me.TabResult)
        Me.TabFrequ.Location = New System.Drawing.Point(0, 0)
        Me.TabFrequ.Name = "TabFrequ"
        Me.TabFrequ.SelectedIndex = 0
        Me.TabFrequ.Size = New System.Drawing.Size(1032, 710)
        Me.TabFrequ.TabIndex = 1
        '
        'TabFile
        '
        Me.TabFile.Controls.Add(Me.GroupBox1)
        Me.TabFile.Controls.Add(Me.lblFolder)
        Me.TabFile.Controls.Add(Me.GpBoxMergePathFile)
        Me.TabFile.Controls.Add(Me.lblDiversityFile1)
        Me.TabFile.Controls.Add(Me.lblDiversityFile)
        Me.TabFile.Controls.Add(Me.cmdMerge)
        Me.TabFile.Controls.Add(Me.lblMergeOfFiles)
        Me.TabFile.Controls.Add(Me.cmdPath)
        Me.TabFile.Controls.Add(Me.txtVatPathFile)
        Me.TabFile.Controls.Add(Me.btnFromRunAll)
        Me.TabFile.Controls.Add(Me.btnToRunAll)
        Me.TabFile.Controls.Add(Me.btnFromRun)
        Me.TabFile.Controls.Add(Me.btnToRun)
        Me.TabFile.Controls.Add(Me.lstFilesToRun)
        Me.TabFile.Controls.Add(Me.lstFiles)
        Me.TabFile.Controls.Add(Me.Splitter4)
        Me.TabFile.Controls.Add(Me.Splitter1)
        Me.TabFile.Location = New System.Drawing.Point(4, 22)
        Me.TabFile.Name = "TabFile"
        Me.TabFile.Size = New System.Drawing.Size(1024, 684)
        Me.TabFile.TabIndex = 0
        Me.TabFile.Text = "File"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoColumn)
        Me.GroupBox1.Controls.Add(Me.rdoRow)
        Me.GroupBox1.Location = New System.Drawing.Point(657, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(287, 64)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'rdoColumn
        '
        Me.rdoColumn.Location = New System.Drawing.Point(164, 24)
        Me.rdoColumn.Name = "rdoColumn"
        Me.rdoColumn.Size = New System.Drawing.Size(112, 24)
        Me.rdoColumn.TabIndex = 1
        Me.rdoColumn.Text = "Column"
        '
        'rdoRow
        '
        Me.rdoRow.Location = New System.Drawing.Point(13, 24)
        Me.rdoRow.Name = "rdoRow"
        Me.rdoRow.Size = New System.Drawing.Size(112, 24)
        Me.rdoRow.TabIndex = 0
        Me.rdoRow.Text = "Row"
        '
        'lblFolder
        '
        Me.lblFolder.Location = New System.Drawing.Point(16, 31)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(232, 20)
        Me.lblFolder.TabIndex = 51
        Me.lblFolder.Text = "Folder"
        Me.lblFolder.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GpBoxMergePathFile
        '
        Me.GpBoxMergePathFile.Controls.Add(Me.lblNewMergOfFileName)
        Me.GpBoxMergePathFile.Location = New System.Drawing.Point(657, 80)
        Me.GpBoxMergePathFile.Name = "GpBoxMergePathFile"
        Me.GpBoxMergePathFile.Size = New System.Drawing.Size(287, 400)
        Me.GpBoxMergePathFile.TabIndex = 50
        Me.GpBoxMergePathFile.TabStop = False
        Me.GpBoxMergePathFile.Text = "Merge Path File"
        '
        'lblNewMergOfFileName
        '
        Me.lblNewMergOfFileName.Location = New System.Drawing.Point(16, 32)
        Me.lblNewMergOfFileName.Name = "lblNewMergOfFileName"
        Me.lblNewMergOfFileName.Size = New System.Drawing.Size(256, 344)
        Me.lblNewMergOfFileName.TabIndex = 0
        '
        'lblDiversityFile1
        '
        Me.lblDiversityFile1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDiversityFile1.Location = New System.Drawing.Point(360, 608)
        Me.lblDiversityFile1.Name = "lblDiversityFile1"
        Me.lblDiversityFile1.Size = New System.Drawing.Size(280, 16)
        Me.lblDiversityFile1.TabIndex = 49
        Me.lblDiversityFile1.Text = "M311565"
        '
        'lblDiversityFile
        '
        Me.lblDiversityFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDiversityFile.Location = New System.Drawing.Point(16, 608)
        Me.lblDiversityFile.Name = "lblDiversityFile"
        Me.lblDiversityFile.Size = New System.Drawing.Size(280, 16)
        Me.lblDiversityFile.TabIndex = 48
        Me.lblDiversityFile.Text = "M311560"
        '
        'cmdMerge
        '
        Me.cmdMerge.Location = New System.Drawing.Point(360, 54)
        Me.cmdMerge.Name = "cmdMerge"
        Me.cmdMerge.Size = New System.Drawing.Size(72, 24)
        Me.cmdMerge.TabIndex = 47
        Me.cmdMerge.Text = "Merge"
        '
        'lblMergeOfFiles
        '
        Me.lblMergeOfFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMergeOfFiles.ForeColor = System.Drawing.Color.Blue
        Me.lblMergeOfFiles.Location = New System.Drawing.Point(288, 8)
        Me.lblMergeOfFiles.Name = "lblMergeOfFiles"
        Me.lblMergeOfFiles.Size = New System.Drawing.Size(128, 24)
        Me.lblMergeOfFiles.TabIndex = 46
        Me.lblMergeOfFiles.Text = "Merge Of Files"
        '
        'cmdPath
        '
        Me.cmdPath.Location = New System.Drawing.Point(234, 56)
        Me.cmdPath.Name = "cmdPath"
        Me.cmdPath.Size = New System.Drawing.Size(63, 20)
        Me.cmdPath.TabIndex = 45
        Me.cmdPath.Text = "..."
        '
        'txtVatPathFile
        '
        Me.txtVatPathFile.Location = New System.Drawing.Point(16, 56)
        Me.txtVatPathFile.Name = "txtVatPathFile"
        Me.txtVatPathFile.ReadOnly = True
        Me.txtVatPathFile.Size = New System.Drawing.Size(218, 20)
        Me.txtVatPathFile.TabIndex = 44
        '
        'btnFromRunAll
        '
        Me.btnFromRunAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFromRunAll.Location = New System.Drawing.Point(305, 264)
        Me.btnFromRunAll.Name = "btnFromRunAll"
        Me.btnFromRunAll.Size = New System.Drawing.Size(47, 24)
        Me.btnFromRunAll.TabIndex = 43
        Me.btnFromRunAll.Text = "<<"
        '
        'btnToRunAll
        '
        Me.btnToRunAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnToRunAll.Location = New System.Drawing.Point(305, 192)
        Me.btnToRunAll.Name = "btnToRunAll"
        Me.btnToRunAll.Size = New System.Drawing.Size(47, 25)
        Me.btnToRunAll.TabIndex = 42
        Me.btnToRunAll.Text = ">>"
        '
        'btnFromRun
        '
        Me.btnFromRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFromRun.Location = New System.Drawing.Point(305, 224)
        Me.btnFromRun.Name = "btnFromRun"
        Me.btnFromRun.Size = New System.Drawing.Size(47, 23)
        Me.btnFromRun.TabIndex = 41
        Me.btnFromRun.Text = "<"
        '
        'btnToRun
        '
        Me.btnToRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnToRun.Location = New System.Drawing.Point(305, 152)
        Me.btnToRun.Name = "btnToRun"
        Me.btnToRun.Size = New System.Drawing.Size(47, 23)
        Me.btnToRun.TabIndex = 40
        Me.btnToRun.Text = ">"
        '
        'lstFilesToRun
        '
        Me.lstFilesToRun.Location = New System.Drawing.Point(360, 80)
        Me.lstFilesToRun.Name = "lstFilesToRun"
        Me.lstFilesToRun.Size = New System.Drawing.Size(280, 407)
        Me.lstFilesToRun.TabIndex = 39
        '
        'lstFiles
        '
        Me.lstFiles.Location = New System.Drawing.Point(16, 80)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(280, 407)
        Me.lstFiles.TabIndex = 38
        '
        'Splitter4
        '
        Me.Splitter4.Location = New System.Drawing.Point(984, 0)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(993, 684)
        Me.Splitter4.TabIndex = 37
        Me.Splitter4.TabStop = False
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(984, 684)
        Me.Splitter1.TabIndex = 36
        Me.Splitter1.TabStop = False
        '
        'TabResult
        '
        Me.TabResult.Controls.Add(Me.GroupVirulenceFrequency)
        Me.TabResult.Location = New System.Drawing.Point(4, 22)
        Me.TabResult.Name = "TabResult"
        Me.TabResult.Size = New System.Drawing.Size(1024, 684)
        Me.TabResult.TabIndex = 1
        Me.TabResult.Text = "Result"
        Me.TabResult.Visible = False
        '
        'GroupVirulenceFrequency
        '
        Me.GroupVirulenceFrequency.Controls.Add(Me.cmdExcelComparisonOfIndividuals)
        Me.GroupVirulenceFrequency.Controls.Add(Me.lblMergeResult)
        Me.GroupVirulenceFrequency.Controls.Add(Me.DataGridMerge)
        Me.GroupVirulenceFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupVirulenceFrequency.Location = New System.Drawing.Point(8, 9)
        Me.GroupVirulenceFrequency.Name = "GroupVirulenceFrequency"
        Me.GroupVirulenceFrequency.Size = New System.Drawing.Size(975, 639)
        Me.GroupVirulenceFrequency.TabIndex = 2
        Me.GroupVirulenceFrequency.TabStop = False
        '
        'cmdExcelComparisonOfIndividuals
        '
        Me.cmdExcelComparisonOfIndividuals.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdExcelComparisonOfIndividuals.ImageIndex = 0
        Me.cmdExcelComparisonOfIndividuals.ImageList = Me.ImageList1
        Me.cmdExcelComparisonOfIndividuals.Location = New System.Drawing.Point(816, 16)
        Me.cmdExcelComparisonOfIndividuals.Name = "cmdExcelComparisonOfIndividuals"
        Me.cmdExcelComparisonOfIndividuals.Size = New System.Drawing.Size(86, 25)
        Me.cmdExcelComparisonOfIndividuals.TabIndex = 73
        Me.cmdExcelComparisonOfIndividuals.Text = "Excel"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'lblMergeResult
        '
        Me.lblMergeResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMergeResult.ForeColor = System.Drawing.Color.Blue
        Me.lblMergeResult.Location = New System.Drawing.Point(369, 11)
        Me.lblMergeResult.Name = "lblMergeResult"
        Me.lblMergeResult.Size = New System.Drawing.Size(320, 21)
        Me.lblMergeResult.TabIndex = 72
        '
        'DataGridMerge
        '
        Me.DataGridMerge.DataMember = ""
        Me.DataGridMerge.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridMerge.Location = New System.Drawing.Point(8, 48)
        Me.DataGridMerge.Name = "DataGridMerge"
        Me.DataGridMerge.Size = New System.Drawing.Size(960, 448)
        Me.DataGridMerge.TabIndex = 71
        '
        'frmMergeOfFiles
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1024, 683)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabFrequ)
        Me.Name = "frmMergeOfFiles"
        Me.Text = "frmMergeOfFiles"
        Me.TabFrequ.ResumeLayout(False)
        Me.TabFile.ResumeLayout(False)
        Me.TabFile.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GpBoxMergePathFile.ResumeLayout(False)
        Me.TabResult.ResumeLayout(False)
        Me.GroupVirulenceFrequency.ResumeLayout(False)
        CType(Me.DataGridMerge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
