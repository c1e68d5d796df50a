Partial Public Class frmGroupBuilder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGroupBuilder))
        Me.TabGroupBulder = New System.Windows.Forms.TabControl()
        Me.TabGroup = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdPathGroupFiles = New System.Windows.Forms.Button()
        Me.txtPathGroupFiles = New System.Windows.Forms.TextBox()
        Me.GroupIndex = New System.Windows.Forms.GroupBox()
        Me.lblDice = New System.Windows.Forms.Label()
        Me.lblJaccard = New System.Windows.Forms.Label()
        Me.lblSimple = New System.Windows.Forms.Label()
        Me.ChkDice = New System.Windows.Forms.CheckBox()
        Me.ChkJaccard = New System.Windows.Forms.CheckBox()
        Me.ChkSimple = New System.Windows.Forms.CheckBox()
        Me.cmdRun = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtGroup2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtGroup1 = New System.Windows.Forms.TextBox()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.cmdPath = New System.Windows.Forms.Button()
        Me.txtVatPathFile = New System.Windows.Forms.TextBox()
        Me.btnFromRunAll = New System.Windows.Forms.Button()
        Me.btnToRunAll = New System.Windows.Forms.Button()
        Me.btnFromRun = New System.Windows.Forms.Button()
        Me.btnToRun = New System.Windows.Forms.Button()
        Me.lstFilesToRun = New System.Windows.Forms.ListBox()
        Me.lstFiles = New System.Windows.Forms.ListBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cmdSaveGroup = New System.Windows.Forms.Button()
        Me.cmdAddGroup = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TabResult = New System.Windows.Forms.TabPage()
        Me.ChkSquare = New System.Windows.Forms.CheckBox()
        Me.cmdExcel = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabBetweenPopDiv = New System.Windows.Forms.TabControl()
        Me.TabNei1972 = New System.Windows.Forms.TabPage()
        Me.DataGridNei1972SD = New System.Windows.Forms.DataGrid()
        Me.DataGridNei1972 = New System.Windows.Forms.DataGrid()
        Me.TabNei1973 = New System.Windows.Forms.TabPage()
        Me.DataGridNei1973SD = New System.Windows.Forms.DataGrid()
        Me.DataGridNei1973 = New System.Windows.Forms.DataGrid()
        Me.TabObdefenGST = New System.Windows.Forms.TabPage()
        Me.TabDUGU = New System.Windows.Forms.TabControl()
        Me.TabKWDU = New System.Windows.Forms.TabPage()
        Me.TabDU = New System.Windows.Forms.TabControl()
        Me.TabDUSimple = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstDUSimpleSD = New System.Windows.Forms.DataGrid()
        Me.DataGridObdefenGstDUSimple = New System.Windows.Forms.DataGrid()
        Me.TabDUJaccard = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstDUJaccardSD = New System.Windows.Forms.DataGrid()
        Me.DataGridObdefenGstDUJaccard = New System.Windows.Forms.DataGrid()
        Me.TabDUDice = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstDUDiceSD = New System.Windows.Forms.DataGrid()
        Me.DataGridObdefenGstDUDice = New System.Windows.Forms.DataGrid()
        Me.TabKWGU = New System.Windows.Forms.TabPage()
        Me.TabGU = New System.Windows.Forms.TabControl()
        Me.TabGUSimple = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstGUSimpleSD = New System.Windows.Forms.DataGrid()
        Me.DataGridObdefenGstGUSimple = New System.Windows.Forms.DataGrid()
        Me.TabGUJaccard = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstGUJaccardSD = New System.Windows.Forms.DataGrid()
        Me.DataGridObdefenGstGUJaccard = New System.Windows.Forms.DataGrid()
        Me.TabGUDice = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstGUDiceSD = New System.Windows.Forms.DataGrid()
        Me.DataGridObdefenGstGUDice = New System.Windows.Forms.DataGrid()
        Me.TabDiffAP = New System.Windows.Forms.TabPage()
        Me.TabDissimilarityCoefficients = New System.Windows.Forms.TabControl()
        Me.TabDiffSimple = New System.Windows.Forms.TabPage()
        Me.DataGridDiffAPSimpleSD = New System.Windows.Forms.DataGrid()
        Me.DataGridDiffAPSimple = New System.Windows.Forms.DataGrid()
        Me.TabDiffJaccard = New System.Windows.Forms.TabPage()
        Me.DataGridDiffAPJaccardSD = New System.Windows.Forms.DataGrid()
        Me.DataGridDiffAPJaccard = New System.Windows.Forms.DataGrid()
        Me.TabDiffDice = New System.Windows.Forms.TabPage()
        Me.DataGridDiffAPDiceSD = New System.Windows.Forms.DataGrid()
        Me.DataGridDiffAPDice = New System.Windows.Forms.DataGrid()
        Me.TabSimpson = New System.Windows.Forms.TabPage()
        Me.TabDUGUSimpson = New System.Windows.Forms.TabControl()
        Me.TabDUsi = New System.Windows.Forms.TabPage()
        Me.DataGridSimpsonDUSD = New System.Windows.Forms.DataGrid()
        Me.DataGridSimpsonDU = New System.Windows.Forms.DataGrid()
        Me.TabGUsi = New System.Windows.Forms.TabPage()
        Me.DataGridSimpsonGUSD = New System.Windows.Forms.DataGrid()
        Me.DataGridSimpsonGU = New System.Windows.Forms.DataGrid()
        Me.TabObdefenLeonard = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenLeonardSD = New System.Windows.Forms.DataGrid()
        Me.DataGridObdefenLeonard = New System.Windows.Forms.DataGrid()
        Me.TabObdefenKB = New System.Windows.Forms.TabPage()
        Me.TabKB = New System.Windows.Forms.TabControl()
        Me.TabKBSimple = New System.Windows.Forms.TabPage()
        Me.DataGridKBSimpleSD = New System.Windows.Forms.DataGrid()
        Me.DataGridKBSimple = New System.Windows.Forms.DataGrid()
        Me.TabKBJaccard = New System.Windows.Forms.TabPage()
        Me.DataGridKBJaccardSD = New System.Windows.Forms.DataGrid()
        Me.DataGridKBJaccard = New System.Windows.Forms.DataGrid()
        Me.TabKBDice = New System.Windows.Forms.TabPage()
        Me.DataGridKBDiceSD = New System.Windows.Forms.DataGrid()
        Me.DataGridKBDice = New System.Windows.Forms.DataGrid()
        Me.TabRogersDestance = New System.Windows.Forms.TabPage()
        Me.DataGridRogersSD = New System.Windows.Forms.DataGrid()
        Me.DataGridRogers = New System.Windows.Forms.DataGrid()
        Me.TabObdefenDAD = New System.Windows.Forms.TabPage()
        Me.TabDAD = New System.Windows.Forms.TabControl()
        Me.TabDADSimple = New System.Windows.Forms.TabPage()
        Me.DataGridDADSimpleSD = New System.Windows.Forms.DataGrid()
        Me.DataGridDADSimple = New System.Windows.Forms.DataGrid()
        Me.TabDADJaccard = New System.Windows.Forms.TabPage()
        Me.DataGridDADJaccardSD = New System.Windows.Forms.DataGrid()
        Me.DataGridDADJaccard = New System.Windows.Forms.DataGrid()
        Me.TabDADDice = New System.Windows.Forms.TabPage()
        Me.DataGridDADDiceSD = New System.Windows.Forms.DataGrid()
        Me.DataGridDADDice = New System.Windows.Forms.DataGrid()
        Me.TabShannon = New System.Windows.Forms.TabPage()
        Me.TabDUGUShannon = New System.Windows.Forms.TabControl()
        Me.TabDUsh = New System.Windows.Forms.TabPage()
        Me.DataGridShannonDUSD = New System.Windows.Forms.DataGrid()
        Me.DataGridShannonDU = New System.Windows.Forms.DataGrid()
        Me.TabGUsh = New System.Windows.Forms.TabPage()
        Me.DataGridShannonGUSD = New System.Windows.Forms.DataGrid()
        Me.DataGridShannonGU = New System.Windows.Forms.DataGrid()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabGroupBulder.SuspendLayout()
        Me.TabGroup.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupIndex.SuspendLayout()
        Me.TabResult.SuspendLayout()
        Me.TabBetweenPopDiv.SuspendLayout()
        Me.TabNei1972.SuspendLayout()
        CType(Me.DataGridNei1972SD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridNei1972, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabNei1973.SuspendLayout()
        CType(Me.DataGridNei1973SD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridNei1973, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabObdefenGST.SuspendLayout()
        Me.TabDUGU.SuspendLayout()
        Me.TabKWDU.SuspendLayout()
        Me.TabDU.SuspendLayout()
        Me.TabDUSimple.SuspendLayout()
        CType(Me.DataGridObdefenGstDUSimpleSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstDUSimple, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDUJaccard.SuspendLayout()
        CType(Me.DataGridObdefenGstDUJaccardSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstDUJaccard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDUDice.SuspendLayout()
        CType(Me.DataGridObdefenGstDUDiceSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstDUDice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabKWGU.SuspendLayout()
        Me.TabGU.SuspendLayout()
        Me.TabGUSimple.SuspendLayout()
        CType(Me.DataGridObdefenGstGUSimpleSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstGUSimple, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGUJaccard.SuspendLayout()
        CType(Me.DataGridObdefenGstGUJaccardSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstGUJaccard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGUDice.SuspendLayout()
        CType(Me.DataGridObdefenGstGUDiceSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstGUDice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiffAP.SuspendLayout()
        Me.TabDissimilarityCoefficients.SuspendLayout()
        Me.TabDiffSimple.SuspendLayout()
        CType(Me.DataGridDiffAPSimpleSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiffAPSimple, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiffJaccard.SuspendLayout()
        CType(Me.DataGridDiffAPJaccardSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiffAPJaccard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiffDice.SuspendLayout()
        CType(Me.DataGridDiffAPDiceSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiffAPDice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSimpson.SuspendLayout()
        Me.TabDUGUSimpson.SuspendLayout()
        Me.TabDUsi.SuspendLayout()
        CType(Me.DataGridSimpsonDUSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridSimpsonDU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGUsi.SuspendLayout()
        CType(Me.DataGridSimpsonGUSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridSimpsonGU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabObdefenLeonard.SuspendLayout()
        CType(Me.DataGridObdefenLeonardSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenLeonard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabObdefenKB.SuspendLayout()
        Me.TabKB.SuspendLayout()
        Me.TabKBSimple.SuspendLayout()
        CType(Me.DataGridKBSimpleSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridKBSimple, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabKBJaccard.SuspendLayout()
        CType(Me.DataGridKBJaccardSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridKBJaccard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabKBDice.SuspendLayout()
        CType(Me.DataGridKBDiceSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridKBDice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabRogersDestance.SuspendLayout()
        CType(Me.DataGridRogersSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridRogers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabObdefenDAD.SuspendLayout()
        Me.TabDAD.SuspendLayout()
        Me.TabDADSimple.SuspendLayout()
        CType(Me.DataGridDADSimpleSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDADSimple, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDADJaccard.SuspendLayout()
        CType(Me.DataGridDADJaccardSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDADJaccard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDADDice.SuspendLayout()
        CType(Me.DataGridDADDiceSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDADDice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabShannon.SuspendLayout()
        Me.TabDUGUShannon.SuspendLayout()
        Me.TabDUsh.SuspendLayout()
        CType(Me.DataGridShannonDUSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridShannonDU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGUsh.SuspendLayout()
        CType(Me.DataGridShannonGUSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridShannonGU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabGroupBulder
        '
        Me.TabGroupBulder.Controls.Add(Me.TabGroup)
        Me.TabGroupBulder.Controls.Add(Me.TabResult)
        Me.TabGroupBulder.Location = New System.Drawing.Point(8, 8)
        Me.TabGroupBulder.Name = "TabGroupBulder"
        Me.TabGroupBulder.SelectedIndex = 0
        Me.TabGroupBulder.Size = New System.Drawing.Size(976, 632)
        Me.TabGroupBulder.TabIndex = 0
        '
        'TabGroup
        '
        Me.TabGroup.Controls.Add(Me.GroupBox1)
        Me.TabGroup.Location = New System.Drawing.Point(4, 22)
        Me.TabGroup.Name = "TabGroup"
        Me.TabGroup.Size = New System.Drawing.Size(968, 606)
        Me.TabGroup.TabIndex = 0
        Me.TabGroup.Text = "Group"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ProgressBar1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmdPathGroupFiles)
        Me.GroupBox1.Controls.Add(Me.txtPathGroupFiles)
        Me.GroupBox1.Controls.Add(Me.GroupIndex)
        Me.GroupBox1.Controls.Add(Me.cmdRun)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtGroup2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtGroup1)
        Me.GroupBox1.Controls.Add(Me.TreeView1)
        Me.GroupBox1.Controls.Add(Me.lblFolder)
        Me.GroupBox1.Controls.Add(Me.cmdPath)
        Me.GroupBox1.Controls.Add(Me.txtVatPathFile)
        Me.GroupBox1.Controls.Add(Me.btnFromRunAll)
        Me.GroupBox1.Controls.Add(Me.btnToRunAll)
        Me.GroupBox1.Controls.Add(Me.btnFromRun)
        Me.GroupBox1.Controls.Add(Me.btnToRun)
        Me.GroupBox1.Controls.Add(Me.lstFilesToRun)
        Me.GroupBox1.Controls.Add(Me.lstFiles)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.cmdSaveGroup)
        Me.GroupBox1.Controls.Add(Me.cmdAddGroup)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(888, 528)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(248, 216)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(392, 32)
        Me.ProgressBar1.TabIndex = 53
        Me.ProgressBar1.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(627, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(225, 20)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "Folder"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmdPathGroupFiles
        '
        Me.cmdPathGroupFiles.Location = New System.Drawing.Point(847, 40)
        Me.cmdPathGroupFiles.Name = "cmdPathGroupFiles"
        Me.cmdPathGroupFiles.Size = New System.Drawing.Size(32, 20)
        Me.cmdPathGroupFiles.TabIndex = 51
        Me.cmdPathGroupFiles.Text = "..."
        '
        'txtPathGroupFiles
        '
        Me.txtPathGroupFiles.Location = New System.Drawing.Point(627, 40)
        Me.txtPathGroupFiles.Name = "txtPathGroupFiles"
        Me.txtPathGroupFiles.ReadOnly = True
        Me.txtPathGroupFiles.Size = New System.Drawing.Size(218, 20)
        Me.txtPathGroupFiles.TabIndex = 50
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
        Me.GroupIndex.Location = New System.Drawing.Point(350, 427)
        Me.GroupIndex.Name = "GroupIndex"
        Me.GroupIndex.Size = New System.Drawing.Size(260, 93)
        Me.GroupIndex.TabIndex = 49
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
        Me.ChkDice.Text = "CheckBox3"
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
        'cmdRun
        '
        Me.cmdRun.Location = New System.Drawing.Point(248, 491)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.Size = New System.Drawing.Size(80, 24)
        Me.cmdRun.TabIndex = 48
        Me.cmdRun.Text = "Run"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(128, 460)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Group 2 :"
        '
        'txtGroup2
        '
        Me.txtGroup2.Location = New System.Drawing.Point(184, 460)
        Me.txtGroup2.Name = "txtGroup2"
        Me.txtGroup2.Size = New System.Drawing.Size(144, 20)
        Me.txtGroup2.TabIndex = 46
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(128, 432)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Group 1 :"
        '
        'txtGroup1
        '
        Me.txtGroup1.Location = New System.Drawing.Point(184, 432)
        Me.txtGroup1.Name = "txtGroup1"
        Me.txtGroup1.Size = New System.Drawing.Size(144, 20)
        Me.txtGroup1.TabIndex = 44
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(627, 64)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(248, 352)
        Me.TreeView1.TabIndex = 42
        '
        'lblFolder
        '
        Me.lblFolder.Location = New System.Drawing.Point(8, 16)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(225, 20)
        Me.lblFolder.TabIndex = 41
        Me.lblFolder.Text = "Folder"
        Me.lblFolder.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmdPath
        '
        Me.cmdPath.Location = New System.Drawing.Point(224, 40)
        Me.cmdPath.Name = "cmdPath"
        Me.cmdPath.Size = New System.Drawing.Size(32, 20)
        Me.cmdPath.TabIndex = 40
        Me.cmdPath.Text = "..."
        '
        'txtVatPathFile
        '
        Me.txtVatPathFile.Location = New System.Drawing.Point(8, 40)
        Me.txtVatPathFile.Name = "txtVatPathFile"
        Me.txtVatPathFile.ReadOnly = True
        Me.txtVatPathFile.Size = New System.Drawing.Size(218, 20)
        Me.txtVatPathFile.TabIndex = 39
        '
        'btnFromRunAll
        '
        Me.btnFromRunAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFromRunAll.Location = New System.Drawing.Point(264, 240)
        Me.btnFromRunAll.Name = "btnFromRunAll"
        Me.btnFromRunAll.Size = New System.Drawing.Size(48, 24)
        Me.btnFromRunAll.TabIndex = 38
        Me.btnFromRunAll.Text = "<<"
        '
        'btnToRunAll
        '
        Me.btnToRunAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnToRunAll.Location = New System.Drawing.Point(264, 168)
        Me.btnToRunAll.Name = "btnToRunAll"
        Me.btnToRunAll.Size = New System.Drawing.Size(48, 24)
        Me.btnToRunAll.TabIndex = 37
        Me.btnToRunAll.Text = ">>"
        '
        'btnFromRun
        '
        Me.btnFromRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFromRun.Location = New System.Drawing.Point(264, 200)
        Me.btnFromRun.Name = "btnFromRun"
        Me.btnFromRun.Size = New System.Drawing.Size(48, 24)
        Me.btnFromRun.TabIndex = 36
        Me.btnFromRun.Text = "<"
        '
        'btnToRun
        '
        Me.btnToRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnToRun.Location = New System.Drawing.Point(264, 128)
        Me.btnToRun.Name = "btnToRun"
        Me.btnToRun.Size = New System.Drawing.Size(48, 24)
        Me.btnToRun.TabIndex = 35
        Me.btnToRun.Text = ">"
        '
        'lstFilesToRun
        '
        Me.lstFilesToRun.Location = New System.Drawing.Point(321, 64)
        Me.lstFilesToRun.Name = "lstFilesToRun"
        Me.lstFilesToRun.Size = New System.Drawing.Size(248, 355)
        Me.lstFilesToRun.TabIndex = 34
        '
        'lstFiles
        '
        Me.lstFiles.Location = New System.Drawing.Point(8, 64)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(248, 355)
        Me.lstFiles.TabIndex = 33
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button2.Location = New System.Drawing.Point(264, 128)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(48, 24)
        Me.Button2.TabIndex = 35
        Me.Button2.Text = ">"
        '
        'cmdSaveGroup
        '
        Me.cmdSaveGroup.Location = New System.Drawing.Point(628, 432)
        Me.cmdSaveGroup.Name = "cmdSaveGroup"
        Me.cmdSaveGroup.Size = New System.Drawing.Size(88, 24)
        Me.cmdSaveGroup.TabIndex = 43
        Me.cmdSaveGroup.Text = "Save Group"
        '
        'cmdAddGroup
        '
        Me.cmdAddGroup.Location = New System.Drawing.Point(575, 184)
        Me.cmdAddGroup.Name = "cmdAddGroup"
        Me.cmdAddGroup.Size = New System.Drawing.Size(48, 24)
        Me.cmdAddGroup.TabIndex = 43
        Me.cmdAddGroup.Text = "Add"
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button4.Location = New System.Drawing.Point(576, 216)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(48, 24)
        Me.Button4.TabIndex = 36
        Me.Button4.Text = "<"
        '
        'TabResult
        '
        Me.TabResult.Controls.Add(Me.ChkSquare)
        Me.TabResult.Controls.Add(Me.cmdExcel)
        Me.TabResult.Controls.Add(Me.TabBetweenPopDiv)
        Me.TabResult.Location = New System.Drawing.Point(4, 22)
        Me.TabResult.Name = "TabResult"
        Me.TabResult.Size = New System.Drawing.Size(968, 606)
        Me.TabResult.TabIndex = 1
        Me.TabResult.Text = "Result"
        '
        'ChkSquare
        '
        Me.ChkSquare.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkSquare.Location = New System.Drawing.Point(496, 21)
        Me.ChkSquare.Name = "ChkSquare"
        Me.ChkSquare.Size = New System.Drawing.Size(139, 16)
        Me.ChkSquare.TabIndex = 57
        Me.ChkSquare.Text = "Square"
        '
        'cmdExcel
        '
        Me.cmdExcel.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdExcel.ImageIndex = 0
        Me.cmdExcel.ImageList = Me.ImageList1
        Me.cmdExcel.Location = New System.Drawing.Point(736, 16)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(87, 25)
        Me.cmdExcel.TabIndex = 56
        Me.cmdExcel.Text = "Excel"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'TabBetweenPopDiv
        '
        Me.TabBetweenPopDiv.Controls.Add(Me.TabNei1972)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabNei1973)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabObdefenGST)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabDiffAP)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabSimpson)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabObdefenLeonard)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabObdefenKB)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabRogersDestance)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabObdefenDAD)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabShannon)
        Me.TabBetweenPopDiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabBetweenPopDiv.ItemSize = New System.Drawing.Size(185, 18)
        Me.TabBetweenPopDiv.Location = New System.Drawing.Point(7, 58)
        Me.TabBetweenPopDiv.Multiline = True
        Me.TabBetweenPopDiv.Name = "TabBetweenPopDiv"
        Me.TabBetweenPopDiv.SelectedIndex = 0
        Me.TabBetweenPopDiv.Size = New System.Drawing.Size(954, 526)
        Me.TabBetweenPopDiv.TabIndex = 54
        '
        'TabNei1972
        '
        Me.TabNei1972.Controls.Add(Me.DataGridNei1972SD)
        Me.TabNei1972.Controls.Add(Me.DataGridNei1972)
        Me.TabNei1972.Location = New System.Drawing.Point(4, 22)
        Me.TabNei1972.Name = "TabNei1972"
        Me.TabNei1972.Size = New System.Drawing.Size(946, 500)
        Me.TabNei1972.TabIndex = 0
        Me.TabNei1972.Text = "Nei's  standard genetic distance "
        '
        'DataGridNei1972SD
        '
        Me.DataGridNei1972SD.DataMember = ""
        Me.DataGridNei1972SD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridNei1972SD.Location = New System.Drawing.Point(8, 239)
        Me.DataGridNei1972SD.Name = "DataGridNei1972SD"
        Me.DataGridNei1972SD.Size = New System.Drawing.Size(752, 159)
        Me.DataGridNei1972SD.TabIndex = 1
        '
        'DataGridNei1972
        '
        Me.DataGridNei1972.DataMember = ""
        Me.DataGridNei1972.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridNei1972.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridNei1972.Location = New System.Drawing.Point(7, 8)
        Me.DataGridNei1972.Name = "DataGridNei1972"
        Me.DataGridNei1972.Size = New System.Drawing.Size(752, 177)
        Me.DataGridNei1972.TabIndex = 0
        '
        'TabNei1973
        '
        Me.TabNei1973.Controls.Add(Me.DataGridNei1973SD)
        Me.TabNei1973.Controls.Add(Me.DataGridNei1973)
        Me.TabNei1973.Location = New System.Drawing.Point(4, 22)
        Me.TabNei1973.Name = "TabNei1973"
        Me.TabNei1973.Size = New System.Drawing.Size(946, 500)
        Me.TabNei1973.TabIndex = 1
        Me.TabNei1973.Text = "Nei's coefficient of differentiation Gst"
        Me.TabNei1973.Visible = False
        '
        'DataGridNei1973SD
        '
        Me.DataGridNei1973SD.DataMember = ""
        Me.DataGridNei1973SD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridNei1973SD.Location = New System.Drawing.Point(8, 180)
        Me.DataGridNei1973SD.Name = "DataGridNei1973SD"
        Me.DataGridNei1973SD.Size = New System.Drawing.Size(752, 156)
        Me.DataGridNei1973SD.TabIndex = 1
        '
        'DataGridNei1973
        '
        Me.DataGridNei1973.DataMember = ""
        Me.DataGridNei1973.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridNei1973.Location = New System.Drawing.Point(8, 10)
        Me.DataGridNei1973.Name = "DataGridNei1973"
        Me.DataGridNei1973.Size = New System.Drawing.Size(752, 156)
        Me.DataGridNei1973.TabIndex = 0
        '
        'TabObdefenGST
        '
        Me.TabObdefenGST.Controls.Add(Me.TabDUGU)
        Me.TabObdefenGST.Location = New System.Drawing.Point(4, 22)
        Me.TabObdefenGST.Name = "TabObdefenGST"
        Me.TabObdefenGST.Size = New System.Drawing.Size(946, 500)
        Me.TabObdefenGST.TabIndex = 2
        Me.TabObdefenGST.Text = "Obdefen formula for Gst "
        Me.TabObdefenGST.Visible = False
        '
        'TabDUGU
        '
        Me.TabDUGU.Controls.Add(Me.TabKWDU)
        Me.TabDUGU.Controls.Add(Me.TabKWGU)
        Me.TabDUGU.Location = New System.Drawing.Point(7, 6)
        Me.TabDUGU.Name = "TabDUGU"
        Me.TabDUGU.SelectedIndex = 0
        Me.TabDUGU.Size = New System.Drawing.Size(922, 466)
        Me.TabDUGU.TabIndex = 2
        '
        'TabKWDU
        '
        Me.TabKWDU.Controls.Add(Me.TabDU)
        Me.TabKWDU.Location = New System.Drawing.Point(4, 22)
        Me.TabKWDU.Name = "TabKWDU"
        Me.TabKWDU.Size = New System.Drawing.Size(914, 440)
        Me.TabKWDU.TabIndex = 0
        Me.TabKWDU.Text = "DU"
        '
        'TabDU
        '
        Me.TabDU.Controls.Add(Me.TabDUSimple)
        Me.TabDU.Controls.Add(Me.TabDUJaccard)
        Me.TabDU.Controls.Add(Me.TabDUDice)
        Me.TabDU.Location = New System.Drawing.Point(7, 6)
        Me.TabDU.Name = "TabDU"
        Me.TabDU.SelectedIndex = 0
        Me.TabDU.Size = New System.Drawing.Size(895, 424)
        Me.TabDU.TabIndex = 2
        '
        'TabDUSimple
        '
        Me.TabDUSimple.Controls.Add(Me.DataGridObdefenGstDUSimpleSD)
        Me.TabDUSimple.Controls.Add(Me.DataGridObdefenGstDUSimple)
        Me.TabDUSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabDUSimple.Name = "TabDUSimple"
        Me.TabDUSimple.Size = New System.Drawing.Size(887, 398)
        Me.TabDUSimple.TabIndex = 0
        Me.TabDUSimple.Text = "KW sm"
        '
        'DataGridObdefenGstDUSimpleSD
        '
        Me.DataGridObdefenGstDUSimpleSD.DataMember = ""
        Me.DataGridObdefenGstDUSimpleSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUSimpleSD.Location = New System.Drawing.Point(8, 187)
        Me.DataGridObdefenGstDUSimpleSD.Name = "DataGridObdefenGstDUSimpleSD"
        Me.DataGridObdefenGstDUSimpleSD.Size = New System.Drawing.Size(824, 168)
        Me.DataGridObdefenGstDUSimpleSD.TabIndex = 4
        '
        'DataGridObdefenGstDUSimple
        '
        Me.DataGridObdefenGstDUSimple.DataMember = ""
        Me.DataGridObdefenGstDUSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUSimple.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstDUSimple.Name = "DataGridObdefenGstDUSimple"
        Me.DataGridObdefenGstDUSimple.Size = New System.Drawing.Size(824, 168)
        Me.DataGridObdefenGstDUSimple.TabIndex = 3
        '
        'TabDUJaccard
        '
        Me.TabDUJaccard.Controls.Add(Me.DataGridObdefenGstDUJaccardSD)
        Me.TabDUJaccard.Controls.Add(Me.DataGridObdefenGstDUJaccard)
        Me.TabDUJaccard.Location = New System.Drawing.Point(4, 22)
        Me.TabDUJaccard.Name = "TabDUJaccard"
        Me.TabDUJaccard.Size = New System.Drawing.Size(887, 398)
        Me.TabDUJaccard.TabIndex = 1
        Me.TabDUJaccard.Text = "KW Jaccard"
        Me.TabDUJaccard.Visible = False
        '
        'DataGridObdefenGstDUJaccardSD
        '
        Me.DataGridObdefenGstDUJaccardSD.DataMember = ""
        Me.DataGridObdefenGstDUJaccardSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUJaccardSD.Location = New System.Drawing.Point(8, 187)
        Me.DataGridObdefenGstDUJaccardSD.Name = "DataGridObdefenGstDUJaccardSD"
        Me.DataGridObdefenGstDUJaccardSD.Size = New System.Drawing.Size(816, 168)
        Me.DataGridObdefenGstDUJaccardSD.TabIndex = 8
        '
        'DataGridObdefenGstDUJaccard
        '
        Me.DataGridObdefenGstDUJaccard.DataMember = ""
        Me.DataGridObdefenGstDUJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUJaccard.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstDUJaccard.Name = "DataGridObdefenGstDUJaccard"
        Me.DataGridObdefenGstDUJaccard.Size = New System.Drawing.Size(816, 168)
        Me.DataGridObdefenGstDUJaccard.TabIndex = 7
        '
        'TabDUDice
        '
        Me.TabDUDice.Controls.Add(Me.DataGridObdefenGstDUDiceSD)
        Me.TabDUDice.Controls.Add(Me.DataGridObdefenGstDUDice)
        Me.TabDUDice.Location = New System.Drawing.Point(4, 22)
        Me.TabDUDice.Name = "TabDUDice"
        Me.TabDUDice.Size = New System.Drawing.Size(887, 398)
        Me.TabDUDice.TabIndex = 2
        Me.TabDUDice.Text = "KW Dice"
        Me.TabDUDice.Visible = False
        '
        'DataGridObdefenGstDUDiceSD
        '
        Me.DataGridObdefenGstDUDiceSD.DataMember = ""
        Me.DataGridObdefenGstDUDiceSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUDiceSD.Location = New System.Drawing.Point(8, 187)
        Me.DataGridObdefenGstDUDiceSD.Name = "DataGridObdefenGstDUDiceSD"
        Me.DataGridObdefenGstDUDiceSD.Size = New System.Drawing.Size(816, 168)
        Me.DataGridObdefenGstDUDiceSD.TabIndex = 8
        '
        'DataGridObdefenGstDUDice
        '
        Me.DataGridObdefenGstDUDice.DataMember = ""
        Me.DataGridObdefenGstDUDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUDice.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstDUDice.Name = "DataGridObdefenGstDUDice"
        Me.DataGridObdefenGstDUDice.Size = New System.Drawing.Size(816, 168)
        Me.DataGridObdefenGstDUDice.TabIndex = 7
        '
        'TabKWGU
        '
        Me.TabKWGU.Controls.Add(Me.TabGU)
        Me.TabKWGU.Location = New System.Drawing.Point(4, 22)
        Me.TabKWGU.Name = "TabKWGU"
        Me.TabKWGU.Size = New System.Drawing.Size(914, 440)
        Me.TabKWGU.TabIndex = 1
        Me.TabKWGU.Text = "GU"
        Me.TabKWGU.Visible = False
        '
        'TabGU
        '
        Me.TabGU.Controls.Add(Me.TabGUSimple)
        Me.TabGU.Controls.Add(Me.TabGUJaccard)
        Me.TabGU.Controls.Add(Me.TabGUDice)
        Me.TabGU.Location = New System.Drawing.Point(7, 6)
        Me.TabGU.Name = "TabGU"
        Me.TabGU.SelectedIndex = 0
        Me.TabGU.Size = New System.Drawing.Size(897, 424)
        Me.TabGU.TabIndex = 2
        '
        'TabGUSimple
        '
        Me.TabGUSimple.Controls.Add(Me.DataGridObdefenGstGUSimpleSD)
        Me.TabGUSimple.Controls.Add(Me.DataGridObdefenGstGUSimple)
        Me.TabGUSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabGUSimple.Name = "TabGUSimple"
        Me.TabGUSimple.Size = New System.Drawing.Size(889, 398)
        Me.TabGUSimple.TabIndex = 0
        Me.TabGUSimple.Text = "KW sm"
        '
        'DataGridObdefenGstGUSimpleSD
        '
        Me.DataGridObdefenGstGUSimpleSD.DataMember = ""
        Me.DataGridObdefenGstGUSimpleSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUSimpleSD.Location = New System.Drawing.Point(8, 187)
        Me.DataGridObdefenGstGUSimpleSD.Name = "DataGridObdefenGstGUSimpleSD"
        Me.DataGridObdefenGstGUSimpleSD.Size = New System.Drawing.Size(800, 168)
        Me.DataGridObdefenGstGUSimpleSD.TabIndex = 4
        '
        'DataGridObdefenGstGUSimple
        '
        Me.DataGridObdefenGstGUSimple.DataMember = ""
        Me.DataGridObdefenGstGUSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUSimple.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstGUSimple.Name = "DataGridObdefenGstGUSimple"
        Me.DataGridObdefenGstGUSimple.Size = New System.Drawing.Size(800, 168)
        Me.DataGridObdefenGstGUSimple.TabIndex = 3
        '
        'TabGUJaccard
        '
        Me.TabGUJaccard.Controls.Add(Me.DataGridObdefenGstGUJaccardSD)
        Me.TabGUJaccard.Controls.Add(Me.DataGridObdefenGstGUJaccard)
        Me.TabGUJaccard.Location = New System.Drawing.Point(4, 22)
        Me.TabGUJaccard.Name = "TabGUJaccard"
        Me.TabGUJaccard.Size = New System.Drawing.Size(889, 398)
        Me.TabGUJaccard.TabIndex = 1
        Me.TabGUJaccard.Text = "KW Jaccard"
        Me.TabGUJaccard.Visible = False
        '
        'DataGridObdefenGstGUJaccardSD
        '
        Me.DataGridObdefenGstGUJaccardSD.DataMember = ""
        Me.DataGridObdefenGstGUJaccardSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUJaccardSD.Location = New System.Drawing.Point(8, 187)
        Me.DataGridObdefenGstGUJaccardSD.Name = "DataGridObdefenGstGUJaccardSD"
        Me.DataGridObdefenGstGUJaccardSD.Size = New System.Drawing.Size(800, 168)
        Me.DataGridObdefenGstGUJaccardSD.TabIndex = 8
        '
        'DataGridObdefenGstGUJaccard
        '
        Me.DataGridObdefenGstGUJaccard.DataMember = ""
        Me.DataGridObdefenGstGUJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUJaccard.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstGUJaccard.Name = "DataGridObdefenGstGUJaccard"
        Me.DataGridObdefenGstGUJaccard.Size = New System.Drawing.Size(800, 168)
        Me.DataGridObdefenGstGUJaccard.TabIndex = 7
        '
        'TabGUDice
        '
        Me.TabGUDice.Controls.Add(Me.DataGridObdefenGstGUDiceSD)
        Me.TabGUDice.Controls.Add(Me.DataGridObdefenGstGUDice)
        Me.TabGUDice.Location = New System.Drawing.Point(4, 22)
        Me.TabGUDice.Name = "TabGUDice"
        Me.TabGUDice.Size = New System.Drawing.Size(889, 398)
        Me.TabGUDice.TabIndex = 2
        Me.TabGUDice.Text = "KW Dice"
        Me.TabGUDice.Visible = False
        '
        'DataGridObdefenGstGUDiceSD
        '
        Me.DataGridObdefenGstGUDiceSD.DataMember = ""
        Me.DataGridObdefenGstGUDiceSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUDiceSD.Location = New System.Drawing.Point(8, 187)
        Me.DataGridObdefenGstGUDiceSD.Name = "DataGridObdefenGstGUDiceSD"
        Me.DataGridObdefenGstGUDiceSD.Size = New System.Drawing.Size(824, 168)
        Me.DataGridObdefenGstGUDiceSD.TabIndex = 8
        '
        'DataGridObdefenGstGUDice
        '
        Me.DataGridObdefenGstGUDice.DataMember = ""
        Me.DataGridObdefenGstGUDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUDice.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstGUDice.Name = "DataGridObdefenGstGUDice"
        Me.DataGridObdefenGstGUDice.Size = New System.Drawing.Size(824, 168)
        Me.DataGridObdefenGstGUDice.TabIndex = 7
        '
        'TabDiffAP
        '
        Me.TabDiffAP.Controls.Add(Me.TabDissimilarityCoefficients)
        Me.TabDiffAP.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffAP.Name = "TabDiffAP"
        Me.TabDiffAP.Size = New System.Drawing.Size(946, 500)
        Me.TabDiffAP.TabIndex = 13
        Me.TabDiffAP.Text = "DiffAP"
        Me.TabDiffAP.Visible = False
        '
        'TabDissimilarityCoefficients
        '
        Me.TabDissimilarityCoefficients.Controls.Add(Me.TabDiffSimple)
        Me.TabDissimilarityCoefficients.Controls.Add(Me.TabDiffJaccard)
        Me.TabDissimilarityCoefficients.Controls.Add(Me.TabDiffDice)
        Me.TabDissimilarityCoefficients.Location = New System.Drawing.Point(7, 6)
        Me.TabDissimilarityCoefficients.Name = "TabDissimilarityCoefficients"
        Me.TabDissimilarityCoefficients.SelectedIndex = 0
        Me.TabDissimilarityCoefficients.Size = New System.Drawing.Size(929, 474)
        Me.TabDissimilarityCoefficients.TabIndex = 4
        '
        'TabDiffSimple
        '
        Me.TabDiffSimple.Controls.Add(Me.DataGridDiffAPSimpleSD)
        Me.TabDiffSimple.Controls.Add(Me.DataGridDiffAPSimple)
        Me.TabDiffSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffSimple.Name = "TabDiffSimple"
        Me.TabDiffSimple.Size = New System.Drawing.Size(921, 448)
        Me.TabDiffSimple.TabIndex = 0
        Me.TabDiffSimple.Text = "Diff AP Simple"
        '
        'DataGridDiffAPSimpleSD
        '
        Me.DataGridDiffAPSimpleSD.DataMember = ""
        Me.DataGridDiffAPSimpleSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPSimpleSD.Location = New System.Drawing.Point(8, 177)
        Me.DataGridDiffAPSimpleSD.Name = "DataGridDiffAPSimpleSD"
        Me.DataGridDiffAPSimpleSD.Size = New System.Drawing.Size(776, 161)
        Me.DataGridDiffAPSimpleSD.TabIndex = 12
        '
        'DataGridDiffAPSimple
        '
        Me.DataGridDiffAPSimple.DataMember = ""
        Me.DataGridDiffAPSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPSimple.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDiffAPSimple.Name = "DataGridDiffAPSimple"
        Me.DataGridDiffAPSimple.Size = New System.Drawing.Size(776, 161)
        Me.DataGridDiffAPSimple.TabIndex = 11
        '
        'TabDiffJaccard
        '
        Me.TabDiffJaccard.Controls.Add(Me.DataGridDiffAPJaccardSD)
        Me.TabDiffJaccard.Controls.Add(Me.DataGridDiffAPJaccard)
        Me.TabDiffJaccard.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffJaccard.Name = "TabDiffJaccard"
        Me.TabDiffJaccard.Size = New System.Drawing.Size(921, 448)
        Me.TabDiffJaccard.TabIndex = 1
        Me.TabDiffJaccard.Text = "Diff AP Jaccard"
        Me.TabDiffJaccard.Visible = False
        '
        'DataGridDiffAPJaccardSD
        '
        Me.DataGridDiffAPJaccardSD.DataMember = ""
        Me.DataGridDiffAPJaccardSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPJaccardSD.Location = New System.Drawing.Point(8, 179)
        Me.DataGridDiffAPJaccardSD.Name = "DataGridDiffAPJaccardSD"
        Me.DataGridDiffAPJaccardSD.Size = New System.Drawing.Size(776, 161)
        Me.DataGridDiffAPJaccardSD.TabIndex = 14
        '
        'DataGridDiffAPJaccard
        '
        Me.DataGridDiffAPJaccard.DataMember = ""
        Me.DataGridDiffAPJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPJaccard.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDiffAPJaccard.Name = "DataGridDiffAPJaccard"
        Me.DataGridDiffAPJaccard.Size = New System.Drawing.Size(776, 161)
        Me.DataGridDiffAPJaccard.TabIndex = 13
        '
        'TabDiffDice
        '
        Me.TabDiffDice.Controls.Add(Me.DataGridDiffAPDiceSD)
        Me.TabDiffDice.Controls.Add(Me.DataGridDiffAPDice)
        Me.TabDiffDice.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffDice.Name = "TabDiffDice"
        Me.TabDiffDice.Size = New System.Drawing.Size(921, 448)
        Me.TabDiffDice.TabIndex = 2
        Me.TabDiffDice.Text = "Diff AP Dice"
        Me.TabDiffDice.Visible = False
        '
        'DataGridDiffAPDiceSD
        '
        Me.DataGridDiffAPDiceSD.DataMember = ""
        Me.DataGridDiffAPDiceSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPDiceSD.Location = New System.Drawing.Point(8, 184)
        Me.DataGridDiffAPDiceSD.Name = "DataGridDiffAPDiceSD"
        Me.DataGridDiffAPDiceSD.Size = New System.Drawing.Size(776, 161)
        Me.DataGridDiffAPDiceSD.TabIndex = 14
        '
        'DataGridDiffAPDice
        '
        Me.DataGridDiffAPDice.DataMember = ""
        Me.DataGridDiffAPDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPDice.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDiffAPDice.Name = "DataGridDiffAPDice"
        Me.DataGridDiffAPDice.Size = New System.Drawing.Size(776, 161)
        Me.DataGridDiffAPDice.TabIndex = 13
        '
        'TabSimpson
        '
        Me.TabSimpson.Controls.Add(Me.TabDUGUSimpson)
        Me.TabSimpson.Location = New System.Drawing.Point(4, 22)
        Me.TabSimpson.Name = "TabSimpson"
        Me.TabSimpson.Size = New System.Drawing.Size(946, 500)
        Me.TabSimpson.TabIndex = 14
        Me.TabSimpson.Text = "Simpson"
        Me.TabSimpson.Visible = False
        '
        'TabDUGUSimpson
        '
        Me.TabDUGUSimpson.Controls.Add(Me.TabDUsi)
        Me.TabDUGUSimpson.Controls.Add(Me.TabGUsi)
        Me.TabDUGUSimpson.Location = New System.Drawing.Point(7, 6)
        Me.TabDUGUSimpson.Name = "TabDUGUSimpson"
        Me.TabDUGUSimpson.SelectedIndex = 0
        Me.TabDUGUSimpson.Size = New System.Drawing.Size(944, 474)
        Me.TabDUGUSimpson.TabIndex = 3
        '
        'TabDUsi
        '
        Me.TabDUsi.Controls.Add(Me.DataGridSimpsonDUSD)
        Me.TabDUsi.Controls.Add(Me.DataGridSimpsonDU)
        Me.TabDUsi.Location = New System.Drawing.Point(4, 22)
        Me.TabDUsi.Name = "TabDUsi"
        Me.TabDUsi.Size = New System.Drawing.Size(936, 448)
        Me.TabDUsi.TabIndex = 0
        Me.TabDUsi.Text = "DU"
        '
        'DataGridSimpsonDUSD
        '
        Me.DataGridSimpsonDUSD.DataMember = ""
        Me.DataGridSimpsonDUSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridSimpsonDUSD.Location = New System.Drawing.Point(8, 236)
        Me.DataGridSimpsonDUSD.Name = "DataGridSimpsonDUSD"
        Me.DataGridSimpsonDUSD.Size = New System.Drawing.Size(896, 174)
        Me.DataGridSimpsonDUSD.TabIndex = 6
        '
        'DataGridSimpsonDU
        '
        Me.DataGridSimpsonDU.DataMember = ""
        Me.DataGridSimpsonDU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridSimpsonDU.Location = New System.Drawing.Point(8, 10)
        Me.DataGridSimpsonDU.Name = "DataGridSimpsonDU"
        Me.DataGridSimpsonDU.Size = New System.Drawing.Size(896, 174)
        Me.DataGridSimpsonDU.TabIndex = 5
        '
        'TabGUsi
        '
        Me.TabGUsi.Controls.Add(Me.DataGridSimpsonGUSD)
        Me.TabGUsi.Controls.Add(Me.DataGridSimpsonGU)
        Me.TabGUsi.Location = New System.Drawing.Point(4, 22)
        Me.TabGUsi.Name = "TabGUsi"
        Me.TabGUsi.Size = New System.Drawing.Size(936, 448)
        Me.TabGUsi.TabIndex = 1
        Me.TabGUsi.Text = "GU"
        Me.TabGUsi.Visible = False
        '
        'DataGridSimpsonGUSD
        '
        Me.DataGridSimpsonGUSD.DataMember = ""
        Me.DataGridSimpsonGUSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridSimpsonGUSD.Location = New System.Drawing.Point(8, 216)
        Me.DataGridSimpsonGUSD.Name = "DataGridSimpsonGUSD"
        Me.DataGridSimpsonGUSD.Size = New System.Drawing.Size(888, 192)
        Me.DataGridSimpsonGUSD.TabIndex = 6
        '
        'DataGridSimpsonGU
        '
        Me.DataGridSimpsonGU.DataMember = ""
        Me.DataGridSimpsonGU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridSimpsonGU.Location = New System.Drawing.Point(8, 10)
        Me.DataGridSimpsonGU.Name = "DataGridSimpsonGU"
        Me.DataGridSimpsonGU.Size = New System.Drawing.Size(888, 190)
        Me.DataGridSimpsonGU.TabIndex = 5
        '
        'TabObdefenLeonard
        '
        Me.TabObdefenLeonard.Controls.Add(Me.DataGridObdefenLeonardSD)
        Me.TabObdefenLeonard.Controls.Add(Me.DataGridObdefenLeonard)
        Me.TabObdefenLeonard.Location = New System.Drawing.Point(4, 22)
        Me.TabObdefenLeonard.Name = "TabObdefenLeonard"
        Me.TabObdefenLeonard.Size = New System.Drawing.Size(946, 500)
        Me.TabObdefenLeonard.TabIndex = 3
        Me.TabObdefenLeonard.Text = "Mean Characters difference"
        Me.TabObdefenLeonard.Visible = False
        '
        'DataGridObdefenLeonardSD
        '
        Me.DataGridObdefenLeonardSD.DataMember = ""
        Me.DataGridObdefenLeonardSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenLeonardSD.Location = New System.Drawing.Point(8, 180)
        Me.DataGridObdefenLeonardSD.Name = "DataGridObdefenLeonardSD"
        Me.DataGridObdefenLeonardSD.Size = New System.Drawing.Size(752, 163)
        Me.DataGridObdefenLeonardSD.TabIndex = 2
        '
        'DataGridObdefenLeonard
        '
        Me.DataGridObdefenLeonard.DataMember = ""
        Me.DataGridObdefenLeonard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenLeonard.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenLeonard.Name = "DataGridObdefenLeonard"
        Me.DataGridObdefenLeonard.Size = New System.Drawing.Size(752, 163)
        Me.DataGridObdefenLeonard.TabIndex = 1
        '
        'TabObdefenKB
        '
        Me.TabObdefenKB.Controls.Add(Me.TabKB)
        Me.TabObdefenKB.Location = New System.Drawing.Point(4, 22)
        Me.TabObdefenKB.Name = "TabObdefenKB"
        Me.TabObdefenKB.Size = New System.Drawing.Size(946, 500)
        Me.TabObdefenKB.TabIndex = 12
        Me.TabObdefenKB.Text = "KB"
        Me.TabObdefenKB.Visible = False
        '
        'TabKB
        '
        Me.TabKB.Controls.Add(Me.TabKBSimple)
        Me.TabKB.Controls.Add(Me.TabKBJaccard)
        Me.TabKB.Controls.Add(Me.TabKBDice)
        Me.TabKB.Location = New System.Drawing.Point(7, 6)
        Me.TabKB.Name = "TabKB"
        Me.TabKB.SelectedIndex = 0
        Me.TabKB.Size = New System.Drawing.Size(920, 424)
        Me.TabKB.TabIndex = 1
        '
        'TabKBSimple
        '
        Me.TabKBSimple.Controls.Add(Me.DataGridKBSimpleSD)
        Me.TabKBSimple.Controls.Add(Me.DataGridKBSimple)
        Me.TabKBSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabKBSimple.Name = "TabKBSimple"
        Me.TabKBSimple.Size = New System.Drawing.Size(912, 398)
        Me.TabKBSimple.TabIndex = 0
        Me.TabKBSimple.Text = "KB sm"
        '
        'DataGridKBSimpleSD
        '
        Me.DataGridKBSimpleSD.DataMember = ""
        Me.DataGridKBSimpleSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBSimpleSD.Location = New System.Drawing.Point(8, 178)
        Me.DataGridKBSimpleSD.Name = "DataGridKBSimpleSD"
        Me.DataGridKBSimpleSD.Size = New System.Drawing.Size(776, 161)
        Me.DataGridKBSimpleSD.TabIndex = 10
        '
        'DataGridKBSimple
        '
        Me.DataGridKBSimple.DataMember = ""
        Me.DataGridKBSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBSimple.Location = New System.Drawing.Point(8, 10)
        Me.DataGridKBSimple.Name = "DataGridKBSimple"
        Me.DataGridKBSimple.Size = New System.Drawing.Size(776, 161)
        Me.DataGridKBSimple.TabIndex = 9
        '
        'TabKBJaccard
        '
        Me.TabKBJaccard.Controls.Add(Me.DataGridKBJaccardSD)
        Me.TabKBJaccard.Controls.Add(Me.DataGridKBJaccard)
        Me.TabKBJaccard.Location = New System.Drawing.Point(4, 22)
        Me.TabKBJaccard.Name = "TabKBJaccard"
        Me.TabKBJaccard.Size = New System.Drawing.Size(912, 398)
        Me.TabKBJaccard.TabIndex = 1
        Me.TabKBJaccard.Text = "KB Jaccard"
        Me.TabKBJaccard.Visible = False
        '
        'DataGridKBJaccardSD
        '
        Me.DataGridKBJaccardSD.DataMember = ""
        Me.DataGridKBJaccardSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBJaccardSD.Location = New System.Drawing.Point(8, 180)
        Me.DataGridKBJaccardSD.Name = "DataGridKBJaccardSD"
        Me.DataGridKBJaccardSD.Size = New System.Drawing.Size(776, 161)
        Me.DataGridKBJaccardSD.TabIndex = 8
        '
        'DataGridKBJaccard
        '
        Me.DataGridKBJaccard.DataMember = ""
        Me.DataGridKBJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBJaccard.Location = New System.Drawing.Point(8, 10)
        Me.DataGridKBJaccard.Name = "DataGridKBJaccard"
        Me.DataGridKBJaccard.Size = New System.Drawing.Size(776, 161)
        Me.DataGridKBJaccard.TabIndex = 7
        '
        'TabKBDice
        '
        Me.TabKBDice.Controls.Add(Me.DataGridKBDiceSD)
        Me.TabKBDice.Controls.Add(Me.DataGridKBDice)
        Me.TabKBDice.Location = New System.Drawing.Point(4, 22)
        Me.TabKBDice.Name = "TabKBDice"
        Me.TabKBDice.Size = New System.Drawing.Size(912, 398)
        Me.TabKBDice.TabIndex = 2
        Me.TabKBDice.Text = "KB Dice"
        Me.TabKBDice.Visible = False
        '
        'DataGridKBDiceSD
        '
        Me.DataGridKBDiceSD.DataMember = ""
        Me.DataGridKBDiceSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBDiceSD.Location = New System.Drawing.Point(8, 185)
        Me.DataGridKBDiceSD.Name = "DataGridKBDiceSD"
        Me.DataGridKBDiceSD.Size = New System.Drawing.Size(776, 161)
        Me.DataGridKBDiceSD.TabIndex = 9
        '
        'DataGridKBDice
        '
        Me.DataGridKBDice.DataMember = ""
        Me.DataGridKBDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBDice.Location = New System.Drawing.Point(8, 10)
        Me.DataGridKBDice.Name = "DataGridKBDice"
        Me.DataGridKBDice.Size = New System.Drawing.Size(776, 161)
        Me.DataGridKBDice.TabIndex = 8
        '
        'TabRogersDestance
        '
        Me.TabRogersDestance.Controls.Add(Me.DataGridRogersSD)
        Me.TabRogersDestance.Controls.Add(Me.DataGridRogers)
        Me.TabRogersDestance.Location = New System.Drawing.Point(4, 22)
        Me.TabRogersDestance.Name = "TabRogersDestance"
        Me.TabRogersDestance.Size = New System.Drawing.Size(946, 500)
        Me.TabRogersDestance.TabIndex = 4
        Me.TabRogersDestance.Text = "Rogers distance"
        Me.TabRogersDestance.Visible = False
        '
        'DataGridRogersSD
        '
        Me.DataGridRogersSD.DataMember = ""
        Me.DataGridRogersSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridRogersSD.Location = New System.Drawing.Point(8, 180)
        Me.DataGridRogersSD.Name = "DataGridRogersSD"
        Me.DataGridRogersSD.Size = New System.Drawing.Size(752, 163)
        Me.DataGridRogersSD.TabIndex = 3
        '
        'DataGridRogers
        '
        Me.DataGridRogers.DataMember = ""
        Me.DataGridRogers.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridRogers.Location = New System.Drawing.Point(8, 10)
        Me.DataGridRogers.Name = "DataGridRogers"
        Me.DataGridRogers.Size = New System.Drawing.Size(752, 163)
        Me.DataGridRogers.TabIndex = 2
        '
        'TabObdefenDAD
        '
        Me.TabObdefenDAD.Controls.Add(Me.TabDAD)
        Me.TabObdefenDAD.Location = New System.Drawing.Point(4, 22)
        Me.TabObdefenDAD.Name = "TabObdefenDAD"
        Me.TabObdefenDAD.Size = New System.Drawing.Size(946, 500)
        Me.TabObdefenDAD.TabIndex = 11
        Me.TabObdefenDAD.Text = "DAD"
        Me.TabObdefenDAD.Visible = False
        '
        'TabDAD
        '
        Me.TabDAD.Controls.Add(Me.TabDADSimple)
        Me.TabDAD.Controls.Add(Me.TabDADJaccard)
        Me.TabDAD.Controls.Add(Me.TabDADDice)
        Me.TabDAD.Location = New System.Drawing.Point(7, 6)
        Me.TabDAD.Name = "TabDAD"
        Me.TabDAD.SelectedIndex = 0
        Me.TabDAD.Size = New System.Drawing.Size(920, 424)
        Me.TabDAD.TabIndex = 0
        '
        'TabDADSimple
        '
        Me.TabDADSimple.Controls.Add(Me.DataGridDADSimpleSD)
        Me.TabDADSimple.Controls.Add(Me.DataGridDADSimple)
        Me.TabDADSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabDADSimple.Name = "TabDADSimple"
        Me.TabDADSimple.Size = New System.Drawing.Size(912, 398)
        Me.TabDADSimple.TabIndex = 0
        Me.TabDADSimple.Text = "DAD sm"
        '
        'DataGridDADSimpleSD
        '
        Me.DataGridDADSimpleSD.DataMember = ""
        Me.DataGridDADSimpleSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADSimpleSD.Location = New System.Drawing.Point(8, 187)
        Me.DataGridDADSimpleSD.Name = "DataGridDADSimpleSD"
        Me.DataGridDADSimpleSD.Size = New System.Drawing.Size(752, 168)
        Me.DataGridDADSimpleSD.TabIndex = 4
        '
        'DataGridDADSimple
        '
        Me.DataGridDADSimple.DataMember = ""
        Me.DataGridDADSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADSimple.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDADSimple.Name = "DataGridDADSimple"
        Me.DataGridDADSimple.Size = New System.Drawing.Size(752, 168)
        Me.DataGridDADSimple.TabIndex = 3
        '
        'TabDADJaccard
        '
        Me.TabDADJaccard.Controls.Add(Me.DataGridDADJaccardSD)
        Me.TabDADJaccard.Controls.Add(Me.DataGridDADJaccard)
        Me.TabDADJaccard.Location = New System.Drawing.Point(4, 22)
        Me.TabDADJaccard.Name = "TabDADJaccard"
        Me.TabDADJaccard.Size = New System.Drawing.Size(912, 398)
        Me.TabDADJaccard.TabIndex = 1
        Me.TabDADJaccard.Text = "DAD Jaccard"
        Me.TabDADJaccard.Visible = False
        '
        'DataGridDADJaccardSD
        '
        Me.DataGridDADJaccardSD.DataMember = ""
        Me.DataGridDADJaccardSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADJaccardSD.Location = New System.Drawing.Point(8, 187)
        Me.DataGridDADJaccardSD.Name = "DataGridDADJaccardSD"
        Me.DataGridDADJaccardSD.Size = New System.Drawing.Size(776, 155)
        Me.DataGridDADJaccardSD.TabIndex = 5
        '
        'DataGridDADJaccard
        '
        Me.DataGridDADJaccard.DataMember = ""
        Me.DataGridDADJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADJaccard.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDADJaccard.Name = "DataGridDADJaccard"
        Me.DataGridDADJaccard.Size = New System.Drawing.Size(776, 154)
        Me.DataGridDADJaccard.TabIndex = 4
        '
        'TabDADDice
        '
        Me.TabDADDice.Controls.Add(Me.DataGridDADDiceSD)
        Me.TabDADDice.Controls.Add(Me.DataGridDADDice)
        Me.TabDADDice.Location = New System.Drawing.Point(4, 22)
        Me.TabDADDice.Name = "TabDADDice"
        Me.TabDADDice.Size = New System.Drawing.Size(912, 398)
        Me.TabDADDice.TabIndex = 2
        Me.TabDADDice.Text = "DAD Dice"
        Me.TabDADDice.Visible = False
        '
        'DataGridDADDiceSD
        '
        Me.DataGridDADDiceSD.DataMember = ""
        Me.DataGridDADDiceSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADDiceSD.Location = New System.Drawing.Point(8, 187)
        Me.DataGridDADDiceSD.Name = "DataGridDADDiceSD"
        Me.DataGridDADDiceSD.Size = New System.Drawing.Size(776, 161)
        Me.DataGridDADDiceSD.TabIndex = 6
        '
        'DataGridDADDice
        '
        Me.DataGridDADDice.DataMember = ""
        Me.DataGridDADDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADDice.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDADDice.Name = "DataGridDADDice"
        Me.DataGridDADDice.Size = New System.Drawing.Size(776, 161)
        Me.DataGridDADDice.TabIndex = 5
        '
        'TabShannon
        '
        Me.TabShannon.Controls.Add(Me.TabDUGUShannon)
        Me.TabShannon.Location = New System.Drawing.Point(4, 22)
        Me.TabShannon.Name = "TabShannon"
        Me.TabShannon.Size = New System.Drawing.Size(946, 500)
        Me.TabShannon.TabIndex = 15
        Me.TabShannon.Text = "Shannon"
        Me.TabShannon.Visible = False
        '
        'TabDUGUShannon
        '
        Me.TabDUGUShannon.Controls.Add(Me.TabDUsh)
        Me.TabDUGUShannon.Controls.Add(Me.TabGUsh)
        Me.TabDUGUShannon.Location = New System.Drawing.Point(7, 6)
        Me.TabDUGUShannon.Name = "TabDUGUShannon"
        Me.TabDUGUShannon.SelectedIndex = 0
        Me.TabDUGUShannon.Size = New System.Drawing.Size(944, 474)
        Me.TabDUGUShannon.TabIndex = 3
        '
        'TabDUsh
        '
        Me.TabDUsh.Controls.Add(Me.DataGridShannonDUSD)
        Me.TabDUsh.Controls.Add(Me.DataGridShannonDU)
        Me.TabDUsh.Location = New System.Drawing.Point(4, 22)
        Me.TabDUsh.Name = "TabDUsh"
        Me.TabDUsh.Size = New System.Drawing.Size(936, 448)
        Me.TabDUsh.TabIndex = 0
        Me.TabDUsh.Text = "DU"
        '
        'DataGridShannonDUSD
        '
        Me.DataGridShannonDUSD.DataMember = ""
        Me.DataGridShannonDUSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridShannonDUSD.LinkColor = System.Drawing.Color.HotPink
        Me.DataGridShannonDUSD.Location = New System.Drawing.Point(8, 178)
        Me.DataGridShannonDUSD.Name = "DataGridShannonDUSD"
        Me.DataGridShannonDUSD.Size = New System.Drawing.Size(776, 161)
        Me.DataGridShannonDUSD.TabIndex = 6
        '
        'DataGridShannonDU
        '
        Me.DataGridShannonDU.DataMember = ""
        Me.DataGridShannonDU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridShannonDU.Location = New System.Drawing.Point(8, 10)
        Me.DataGridShannonDU.Name = "DataGridShannonDU"
        Me.DataGridShannonDU.Size = New System.Drawing.Size(776, 161)
        Me.DataGridShannonDU.TabIndex = 5
        '
        'TabGUsh
        '
        Me.TabGUsh.Controls.Add(Me.DataGridShannonGUSD)
        Me.TabGUsh.Controls.Add(Me.DataGridShannonGU)
        Me.TabGUsh.Location = New System.Drawing.Point(4, 22)
        Me.TabGUsh.Name = "TabGUsh"
        Me.TabGUsh.Size = New System.Drawing.Size(936, 448)
        Me.TabGUsh.TabIndex = 1
        Me.TabGUsh.Text = "GU"
        Me.TabGUsh.Visible = False
        '
        'DataGridShannonGUSD
        '
        Me.DataGridShannonGUSD.DataMember = ""
        Me.DataGridShannonGUSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridShannonGUSD.Location = New System.Drawing.Point(8, 231)
        Me.DataGridShannonGUSD.Name = "DataGridShannonGUSD"
        Me.DataGridShannonGUSD.Size = New System.Drawing.Size(888, 166)
        Me.DataGridShannonGUSD.TabIndex = 6
        '
        'DataGridShannonGU
        '
        Me.DataGridShannonGU.DataMember = ""
        Me.DataGridShannonGU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridShannonGU.Location = New System.Drawing.Point(8, 10)
        Me.DataGridShannonGU.Name = "DataGridShannonGU"
        Me.DataGridShannonGU.Size = New System.Drawing.Size(888, 166)
        Me.DataGridShannonGU.TabIndex = 5
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 646)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(992, 23)
        Me.StatusBar1.TabIndex = 6
        Me.StatusBar1.Text = "StatusBar1"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Text = "panel1"
        Me.StatusBarPanel1.Width = 650
        '
        'frmGroupBuilder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(992, 669)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.TabGroupBulder)
        Me.Name = "frmGroupBuilder"
        Me.Text = "frmGroupBuilder"
        Me.TabGroupBulder.ResumeLayout(False)
        Me.TabGroup.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupIndex.ResumeLayout(False)
        Me.TabResult.ResumeLayout(False)
        Me.TabBetweenPopDiv.ResumeLayout(False)
        Me.TabNei1972.ResumeLayout(False)
        CType(Me.DataGridNei1972SD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridNei1972, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabNei1973.ResumeLayout(False)
        CType(Me.DataGridNei1973SD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridNei1973, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabObdefenGST.ResumeLayout(False)
        Me.TabDUGU.ResumeLayout(False)
        Me.TabKWDU.ResumeLayout(False)
        Me.TabDU.ResumeLayout(False)
        Me.TabDUSimple.ResumeLayout(False)
        CType(Me.DataGridObdefenGstDUSimpleSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstDUSimple, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDUJaccard.ResumeLayout(False)
        CType(Me.DataGridObdefenGstDUJaccardSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstDUJaccard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDUDice.ResumeLayout(False)
        CType(Me.DataGridObdefenGstDUDiceSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstDUDice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabKWGU.ResumeLayout(False)
        Me.TabGU.ResumeLayout(False)
        Me.TabGUSimple.ResumeLayout(False)
        CType(Me.DataGridObdefenGstGUSimpleSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstGUSimple, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGUJaccard.ResumeLayout(False)
        CType(Me.DataGridObdefenGstGUJaccardSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstGUJaccard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGUDice.ResumeLayout(False)
        CType(Me.DataGridObdefenGstGUDiceSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstGUDice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiffAP.ResumeLayout(False)
        Me.TabDissimilarityCoefficients.ResumeLayout(False)
        Me.TabDiffSimple.ResumeLayout(False)
        CType(Me.DataGridDiffAPSimpleSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiffAPSimple, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiffJaccard.ResumeLayout(False)
        CType(Me.DataGridDiffAPJaccardSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiffAPJaccard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiffDice.ResumeLayout(False)
        CType(Me.DataGridDiffAPDiceSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiffAPDice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSimpson.ResumeLayout(False)
        Me.TabDUGUSimpson.ResumeLayout(False)
        Me.TabDUsi.ResumeLayout(False)
        CType(Me.DataGridSimpsonDUSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridSimpsonDU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGUsi.ResumeLayout(False)
        CType(Me.DataGridSimpsonGUSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridSimpsonGU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabObdefenLeonard.ResumeLayout(False)
        CType(Me.DataGridObdefenLeonardSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenLeonard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabObdefenKB.ResumeLayout(False)
        Me.TabKB.ResumeLayout(False)
        Me.TabKBSimple.ResumeLayout(False)
        CType(Me.DataGridKBSimpleSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridKBSimple, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabKBJaccard.ResumeLayout(False)
        CType(Me.DataGridKBJaccardSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridKBJaccard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabKBDice.ResumeLayout(False)
        CType(Me.DataGridKBDiceSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridKBDice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabRogersDestance.ResumeLayout(False)
        CType(Me.DataGridRogersSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridRogers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabObdefenDAD.ResumeLayout(False)
        Me.TabDAD.ResumeLayout(False)
        Me.TabDADSimple.ResumeLayout(False)
        CType(Me.DataGridDADSimpleSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDADSimple, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDADJaccard.ResumeLayout(False)
        CType(Me.DataGridDADJaccardSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDADJaccard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDADDice.ResumeLayout(False)
        CType(Me.DataGridDADDiceSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDADDice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabShannon.ResumeLayout(False)
        Me.TabDUGUShannon.ResumeLayout(False)
        Me.TabDUsh.ResumeLayout(False)
        CType(Me.DataGridShannonDUSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridShannonDU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGUsh.ResumeLayout(False)
        CType(Me.DataGridShannonGUSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridShannonGU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
