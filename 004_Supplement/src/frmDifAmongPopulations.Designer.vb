Partial Class frmDifAmongPopulations
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents TabFrequ As System.Windows.Forms.TabControl
    Friend WithEvents TabResult As System.Windows.Forms.TabPage
    Friend WithEvents lblVirulenceFrequency As System.Windows.Forms.Label
    Friend WithEvents DataGridMerge As System.Windows.Forms.DataGrid
    Friend WithEvents txtSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents TabHs As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridHs As System.Windows.Forms.DataGrid
    Friend WithEvents GroupIndex As System.Windows.Forms.GroupBox
    Friend WithEvents lblDice As System.Windows.Forms.Label
    Friend WithEvents lblJaccard As System.Windows.Forms.Label
    Friend WithEvents lblSimple As System.Windows.Forms.Label
    Friend WithEvents ChkDice As System.Windows.Forms.CheckBox
    Friend WithEvents ChkJaccard As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSimple As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSaveToFile As System.Windows.Forms.CheckBox
    Friend WithEvents GroupMergeFile As System.Windows.Forms.GroupBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupHs As System.Windows.Forms.GroupBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TabFrequ = New System.Windows.Forms.TabControl()
        Me.TabFile = New System.Windows.Forms.TabPage()
        Me.GroupIndex = New System.Windows.Forms.GroupBox()
        Me.lblDice = New System.Windows.Forms.Label()
        Me.lblJaccard = New System.Windows.Forms.Label()
        Me.lblSimple = New System.Windows.Forms.Label()
        Me.ChkDice = New System.Windows.Forms.CheckBox()
        Me.ChkJaccard = New System.Windows.Forms.CheckBox()
        Me.ChkSimple = New System.Windows.Forms.CheckBox()
        Me.ChkSaveToFile = New System.Windows.Forms.CheckBox()
        Me.txtSerialNumber = New System.Windows.Forms.TextBox()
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
        Me.GroupMergeFile = New System.Windows.Forms.GroupBox()
        Me.lblVirulenceFrequency = New System.Windows.Forms.Label()
        Me.DataGridMerge = New System.Windows.Forms.DataGrid()
        Me.TabHs = New System.Windows.Forms.TabPage()
        Me.GroupHs = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataGridHs = New System.Windows.Forms.DataGrid()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabFrequ.SuspendLayout()
        Me.TabFile.SuspendLayout()
        Me.GroupIndex.SuspendLayout()
        Me.TabResult.SuspendLayout()
        Me.GroupMergeFile.SuspendLayout()
        CType(Me.DataGridMerge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabHs.SuspendLayout()
        Me.GroupHs.SuspendLayout()
        CType(Me.DataGridHs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabFrequ
        '
        Me.TabFrequ.Controls.Add(Me.TabFile)
        Me.TabFrequ.Controls.Add(Me.TabResult)
        Me.TabFrequ.Controls.Add(Me.TabHs)
        Me.TabFrequ.Location = New System.Drawing.Point(0, 0)
        Me.TabFrequ.Name = "TabFrequ"
        Me.TabFrequ.SelectedIndex = 0
        Me.TabFrequ.Size = New System.Drawing.Size(1024, 683)
        Me.TabFrequ.TabIndex = 0
        '
        'TabFile
        '
        Me.TabFile.Controls.Add(Me.GroupIndex)
        Me.TabFile.Controls.Add(Me.ChkSaveToFile)
        Me.TabFile.Controls.Add(Me.txtSerialNumber)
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
        Me.TabFile.Size = New System.Drawing.Size(1016, 657)
        Me.TabFile.TabIndex = 0
        Me.TabFile.Text = "File"
        '
        'GroupIndex
        '
        Me.GroupIndex.Controls.Add(Me.lblDice)
        Me.GroupIndex.Controls.Add(Me.lblJaccard)
        Me.GroupIndex.Controls.Add(Me.lblSimple)
        Me.GroupIndex.Controls.Add(Me.ChkDice)
        Me.GroupIndex.Controls.Add(Me.ChkJaccard)
        Me.GroupIndex.Controls.Add(Me.ChkSimple)
        Me.GroupIndex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupIndex.Location = New System.Drawing.Point(657, 214)
        Me.GroupIndex.Name = "GroupIndex"
        Me.GroupIndex.Size = New System.Drawing.Size(260, 93)
        Me.GroupIndex.TabIndex = 50
        Me.GroupIndex.TabStop = False
        Me.GroupIndex.Text = "Dissimilarity coefficients"
        '
        'lblDice
        '
        Me.lblDice.Location = New System.Drawing.Point(40, 71)
        Me.lblDice.Name = "lblDice"
        Me.lblDice.Size = New System.Drawing.Size(216, 16)
        Me.lblDice.TabIndex = 5
        Me.lblDice.Text = "Dice"
        '
        'lblJaccard
        '
        Me.lblJaccard.Location = New System.Drawing.Point(40, 47)
        Me.lblJaccard.Name = "lblJaccard"
        Me.lblJaccard.Size = New System.Drawing.Size(216, 15)
        Me.lblJaccard.TabIndex = 4
        Me.lblJaccard.Text = "Jaccard"
        '
        'lblSimple
        '
        Me.lblSimple.Location = New System.Drawing.Point(40, 19)
        Me.lblSimple.Name = "lblSimple"
        Me.lblSimple.Size = New System.Drawing.Size(216, 17)
        Me.lblSimple.TabIndex = 3
        Me.lblSimple.Text = "Simple"
        '
        'ChkDice
        '
        Me.ChkDice.Location = New System.Drawing.Point(13, 68)
        Me.ChkDice.Name = "ChkDice"
        Me.ChkDice.Size = New System.Drawing.Size(14, 21)
        Me.ChkDice.TabIndex = 2
        '
        'ChkJaccard
        '
        Me.ChkJaccard.Location = New System.Drawing.Point(13, 44)
        Me.ChkJaccard.Name = "ChkJaccard"
        Me.ChkJaccard.Size = New System.Drawing.Size(14, 21)
        Me.ChkJaccard.TabIndex = 1
        '
        'ChkSimple
        '
        Me.ChkSimple.Location = New System.Drawing.Point(13, 19)
        Me.ChkSimple.Name = "ChkSimple"
        Me.ChkSimple.Size = New System.Drawing.Size(14, 17)
        Me.ChkSimple.TabIndex = 0
        '
        'ChkSaveToFile
        '
        Me.ChkSaveToFile.Location = New System.Drawing.Point(657, 84)
        Me.ChkSaveToFile.Name = "ChkSaveToFile"
        Me.ChkSaveToFile.Size = New System.Drawing.Size(309, 17)
        Me.ChkSaveToFile.TabIndex = 49
        Me.ChkSaveToFile.Text = "Save To File"
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Location = New System.Drawing.Point(448, 48)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(96, 20)
        Me.txtSerialNumber.TabIndex = 48
        Me.txtSerialNumber.Text = "10"
        '
        'cmdMerge
        '
        Me.cmdMerge.Location = New System.Drawing.Point(360, 48)
        Me.cmdMerge.Name = "cmdMerge"
        Me.cmdMerge.Size = New System.Drawing.Size(72, 24)
        Me.cmdMerge.TabIndex = 47
        Me.cmdMerge.Text = "Run"
        '
        'lblMergeOfFiles
        '
        Me.lblMergeOfFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMergeOfFiles.ForeColor = System.Drawing.Color.Blue
        Me.lblMergeOfFiles.Location = New System.Drawing.Point(288, 8)
        Me.lblMergeOfFiles.Name = "lblMergeOfFiles"
        Me.lblMergeOfFiles.Size = New System.Drawing.Size(312, 24)
        Me.lblMergeOfFiles.TabIndex = 46
        Me.lblMergeOfFiles.Text = "Differentiation Among Populations"
        '
        'cmdPath
        '
        Me.cmdPath.Location = New System.Drawing.Point(272, 56)
        Me.cmdPath.Name = "cmdPath"
        Me.cmdPath.Size = New System.Drawing.Size(25, 19)
        Me.cmdPath.TabIndex = 45
        Me.cmdPath.Text = "..."
        '
        'txtVatPathFile
        '
        Me.txtVatPathFile.Location = New System.Drawing.Point(16, 56)
        Me.txtVatPathFile.Name = "txtVatPathFile"
        Me.txtVatPathFile.Size = New System.Drawing.Size(256, 20)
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
        Me.Splitter4.Size = New System.Drawing.Size(993, 657)
        Me.Splitter4.TabIndex = 37
        Me.Splitter4.TabStop = False
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(984, 657)
        Me.Splitter1.TabIndex = 36
        Me.Splitter1.TabStop = False
        '
        'TabResult
        '
        Me.TabResult.Controls.Add(Me.GroupMergeFile)
        Me.TabResult.Location = New System.Drawing.Point(4, 22)
        Me.TabResult.Name = "TabResult"
        Me.TabResult.Size = New System.Drawing.Size(1016, 657)
        Me.TabResult.TabIndex = 1
        Me.TabResult.Text = "Result"
        '
        'GroupMergeFile
        '
        Me.GroupMergeFile.Controls.Add(Me.lblVirulenceFrequency)
        Me.GroupMergeFile.Controls.Add(Me.DataGridMerge)
        Me.GroupMergeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupMergeFile.Location = New System.Drawing.Point(8, 9)
        Me.GroupMergeFile.Name = "GroupMergeFile"
        Me.GroupMergeFile.Size = New System.Drawing.Size(975, 639)
        Me.GroupMergeFile.TabIndex = 2
        Me.GroupMergeFile.TabStop = False
        '
        'lblVirulenceFrequency
        '
        Me.lblVirulenceFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVirulenceFrequency.ForeColor = System.Drawing.Color.Blue
        Me.lblVirulenceFrequency.Location = New System.Drawing.Point(369, 8)
        Me.lblVirulenceFrequency.Name = "lblVirulenceFrequency"
        Me.lblVirulenceFrequency.Size = New System.Drawing.Size(320, 21)
        Me.lblVirulenceFrequency.TabIndex = 72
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
        'TabHs
        '
        Me.TabHs.Controls.Add(Me.GroupHs)
        Me.TabHs.Location = New System.Drawing.Point(4, 22)
        Me.TabHs.Name = "TabHs"
        Me.TabHs.Size = New System.Drawing.Size(1016, 657)
        Me.TabHs.TabIndex = 2
        Me.TabHs.Text = "Significance of Differentiation"
        '
        'GroupHs
        '
        Me.GroupHs.Controls.Add(Me.Label1)
        Me.GroupHs.Controls.Add(Me.DataGridHs)
        Me.GroupHs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupHs.Location = New System.Drawing.Point(8, 9)
        Me.GroupHs.Name = "GroupHs"
        Me.GroupHs.Size = New System.Drawing.Size(975, 639)
        Me.GroupHs.TabIndex = 3
        Me.GroupHs.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(369, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 21)
        Me.Label1.TabIndex = 72
        '
        'DataGridHs
        '
        Me.DataGridHs.DataMember = ""
        Me.DataGridHs.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridHs.Location = New System.Drawing.Point(8, 48)
        Me.DataGridHs.Name = "DataGridHs"
        Me.DataGridHs.Size = New System.Drawing.Size(960, 448)
        Me.DataGridHs.TabIndex = 71
        '
        'frmDifAmongPopulations
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1024, 683)
        Me.Controls.Add(Me.TabFrequ)
        Me.Name = "frmDifAmongPopulations"
        Me.TabFrequ.ResumeLayout(False)
        Me.TabFile.ResumeLayout(False)
        Me.TabFile.PerformLayout()
        Me.GroupIndex.ResumeLayout(False)
        Me.TabResult.ResumeLayout(False)
        Me.GroupMergeFile.ResumeLayout(False)
        CType(Me.DataGridMerge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabHs.ResumeLayout(False)
        Me.GroupHs.ResumeLayout(False)
        CType(Me.DataGridHs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
