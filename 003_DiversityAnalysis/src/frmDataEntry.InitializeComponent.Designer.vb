' The view of the inferential analysis screen, laid out as its sibling screen in
' DescriptiveAnalysis lays out the controls they share.
Partial Class frmDataEntry
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataEntry))
        Me.TabFrequ = New System.Windows.Forms.TabControl()
        Me.TabFields = New System.Windows.Forms.TabPage()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.lblDiversityFile1 = New System.Windows.Forms.Label()
        Me.lblDiversityFile = New System.Windows.Forms.Label()
        Me.GroupIndex = New System.Windows.Forms.GroupBox()
        Me.lblDice = New System.Windows.Forms.Label()
        Me.lblJaccard = New System.Windows.Forms.Label()
        Me.lblSimple = New System.Windows.Forms.Label()
        Me.ChkDice = New System.Windows.Forms.CheckBox()
        Me.ChkJaccard = New System.Windows.Forms.CheckBox()
        Me.ChkSimple = New System.Windows.Forms.CheckBox()
        Me.lblSaveToFile = New System.Windows.Forms.Label()
        Me.ChkSaveToFile = New System.Windows.Forms.CheckBox()
        Me.lblTypeAnalisis = New System.Windows.Forms.Label()
        Me.cmdPath = New System.Windows.Forms.Button()
        Me.txtVatPathFile = New System.Windows.Forms.TextBox()
        Me.cmdRunOneFile = New System.Windows.Forms.Button()
        Me.cmdRun = New System.Windows.Forms.Button()
        Me.btnFromRunAll = New System.Windows.Forms.Button()
        Me.btnToRunAll = New System.Windows.Forms.Button()
        Me.btnFromRun = New System.Windows.Forms.Button()
        Me.btnToRun = New System.Windows.Forms.Button()
        Me.lstFilesToRun = New System.Windows.Forms.ListBox()
        Me.lstFiles = New System.Windows.Forms.ListBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ChkSquare = New System.Windows.Forms.CheckBox()
        Me.lblFiles = New System.Windows.Forms.Label()
        Me.cboListFileView = New System.Windows.Forms.ComboBox()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.TabFreguencyOfPhenotypes = New System.Windows.Forms.TabPage()
        Me.GroupOneFile = New System.Windows.Forms.GroupBox()
        Me.cmdExcel3 = New System.Windows.Forms.Button()
        Me.cmdAverage2 = New System.Windows.Forms.Button()
        Me.cmdAverageSE2 = New System.Windows.Forms.Button()
        Me.lblVirulenceComplexity = New System.Windows.Forms.Label()
        Me.DataViralenceComplexity = New System.Windows.Forms.DataGrid()
        Me.lblFreguencyOfPhenotypes = New System.Windows.Forms.Label()
        Me.DataGridMatrixOne = New System.Windows.Forms.DataGrid()
        Me.TabBetweenPopulationDeversity = New System.Windows.Forms.TabPage()
        Me.GroupDistanceParamBetweenSamples = New System.Windows.Forms.GroupBox()
        Me.lblM105482 = New System.Windows.Forms.Label()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.ChkSquare = New System.Windows.Forms.CheckBox()
        Me.cmdExcel = New System.Windows.Forms.Button()
        Me.TabBetweenPopDiv = New System.Windows.Forms.TabControl()
        Me.TabNei1972 = New System.Windows.Forms.TabPage()
        Me.DataGridNei1972 = New System.Windows.Forms.DataGrid()
        Me.TabObdefenGST = New System.Windows.Forms.TabPage()
        Me.TabDUGU = New System.Windows.Forms.TabControl()
        Me.TabKWDU = New System.Windows.Forms.TabPage()
        Me.TabDU = New System.Windows.Forms.TabControl()
        Me.TabDUSimple = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstDUSimple = New System.Windows.Forms.DataGrid()
        Me.TabDUJaccard = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstDUJaccard = New System.Windows.Forms.DataGrid()
        Me.TabDUDice = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstDUDice = New System.Windows.Forms.DataGrid()
        Me.TabKWGU = New System.Windows.Forms.TabPage()
        Me.TabGU = New System.Windows.Forms.TabControl()
        Me.TabGUSimple = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstGUSimple = New System.Windows.Forms.DataGrid()
        Me.TabGUJaccard = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstGUJaccard = New System.Windows.Forms.DataGrid()
        Me.TabGUDice = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstGUDice = New System.Windows.Forms.DataGrid()
        Me.TabObdefenLeonard = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenLeonard = New System.Windows.Forms.DataGrid()
        Me.TabObdefenKB = New System.Windows.Forms.TabPage()
        Me.TabKB = New System.Windows.Forms.TabControl()
        Me.TabKBSimple = New System.Windows.Forms.TabPage()
        Me.DataGridKBSimple = New System.Windows.Forms.DataGrid()
        Me.TabKBJaccard = New System.Windows.Forms.TabPage()
        Me.DataGridKBJaccard = New System.Windows.Forms.DataGrid()
        Me.TabKBDice = New System.Windows.Forms.TabPage()
        Me.DataGridKBDice = New System.Windows.Forms.DataGrid()
        Me.TabSimpson = New System.Windows.Forms.TabPage()
        Me.TabDUGUSimpson = New System.Windows.Forms.TabControl()
        Me.TabDUsi = New System.Windows.Forms.TabPage()
        Me.DataGridSimpsonDU = New System.Windows.Forms.DataGrid()
        Me.TabGUsi = New System.Windows.Forms.TabPage()
        Me.DataGridSimpsonGU = New System.Windows.Forms.DataGrid()
        Me.TabObdefenDAD = New System.Windows.Forms.TabPage()
        Me.TabDAD = New System.Windows.Forms.TabControl()
        Me.TabDADSimple = New System.Windows.Forms.TabPage()
        Me.DataGridDADSimple = New System.Windows.Forms.DataGrid()
        Me.TabDADJaccard = New System.Windows.Forms.TabPage()
        Me.DataGridDADJaccard = New System.Windows.Forms.DataGrid()
        Me.TabDADDice = New System.Windows.Forms.TabPage()
        Me.DataGridDADDice = New System.Windows.Forms.DataGrid()
        Me.TabRogersDestance = New System.Windows.Forms.TabPage()
        Me.DataGridRogers = New System.Windows.Forms.DataGrid()
        Me.TabDiffAP = New System.Windows.Forms.TabPage()
        Me.TabDissimilarityCoefficients = New System.Windows.Forms.TabControl()
        Me.TabDiffSimple = New System.Windows.Forms.TabPage()
        Me.DataGridDiffAPSimple = New System.Windows.Forms.DataGrid()
        Me.TabDiffJaccard = New System.Windows.Forms.TabPage()
        Me.DataGridDiffAPJaccard = New System.Windows.Forms.DataGrid()
        Me.TabDiffDice = New System.Windows.Forms.TabPage()
        Me.DataGridDiffAPDice = New System.Windows.Forms.DataGrid()
        Me.TabShannon = New System.Windows.Forms.TabPage()
        Me.TabDUGUShannon = New System.Windows.Forms.TabControl()
        Me.TabDUsh = New System.Windows.Forms.TabPage()
        Me.DataGridShannonDU = New System.Windows.Forms.DataGrid()
        Me.TabGUsh = New System.Windows.Forms.TabPage()
        Me.DataGridShannonGU = New System.Windows.Forms.DataGrid()
        Me.TabNei1973 = New System.Windows.Forms.TabPage()
        Me.DataGridNei1973 = New System.Windows.Forms.DataGrid()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.TabWithinPopulation = New System.Windows.Forms.TabPage()
        Me.GroupWithinPopulation = New System.Windows.Forms.GroupBox()
        Me.lblTextKWd = New System.Windows.Forms.Label()
        Me.lblKWd = New System.Windows.Forms.Label()
        Me.lblTextKWj = New System.Windows.Forms.Label()
        Me.lblKWj = New System.Windows.Forms.Label()
        Me.lblTextKWm = New System.Windows.Forms.Label()
        Me.lblKWm = New System.Windows.Forms.Label()
        Me.cmdExel = New System.Windows.Forms.Button()
        Me.lblTextSh1 = New System.Windows.Forms.Label()
        Me.lblTextADWd = New System.Windows.Forms.Label()
        Me.lblADWd = New System.Windows.Forms.Label()
        Me.lblTextADWj = New System.Windows.Forms.Label()
        Me.lblADWj = New System.Windows.Forms.Label()
        Me.lblTextADWsm = New System.Windows.Forms.Label()
        Me.lblADWsm = New System.Windows.Forms.Label()
        Me.lblG = New System.Windows.Forms.Label()
        Me.lblTextG = New System.Windows.Forms.Label()
        Me.lblE = New System.Windows.Forms.Label()
        Me.lblTextE = New System.Windows.Forms.Label()
        Me.lblSH2 = New System.Windows.Forms.Label()
        Me.lblTextSH2 = New System.Windows.Forms.Label()
        Me.lblSt = New System.Windows.Forms.Label()
        Me.lblTextSt = New System.Windows.Forms.Label()
        Me.lblK = New System.Windows.Forms.Label()
        Me.lblTextK = New System.Windows.Forms.Label()
        Me.lblSh = New System.Windows.Forms.Label()
        Me.lblTextSh = New System.Windows.Forms.Label()
        Me.lblTextSi = New System.Windows.Forms.Label()
        Me.lblSi = New System.Windows.Forms.Label()
        Me.lblHs = New System.Windows.Forms.Label()
        Me.lblDiversityParameters = New System.Windows.Forms.Label()
        Me.lblTextHs = New System.Windows.Forms.Label()
        Me.DataGridDiversityParameters = New System.Windows.Forms.DataGrid()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.TabFilesComment = New System.Windows.Forms.TabPage()
        Me.GroupBoxFilesComment = New System.Windows.Forms.GroupBox()
        Me.cmdExcelFileComment = New System.Windows.Forms.Button()
        Me.lblM105483 = New System.Windows.Forms.Label()
        Me.DataGridFilesComment = New System.Windows.Forms.DataGrid()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.TabPageComparisonOfDifferentials = New System.Windows.Forms.TabPage()
        Me.GroupComparisonOfDiff = New System.Windows.Forms.GroupBox()
        Me.lblM105481 = New System.Windows.Forms.Label()
        Me.cmdExcelComparisonOfDifferentials = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkSquare1 = New System.Windows.Forms.CheckBox()
        Me.rdoCorrelation = New System.Windows.Forms.RadioButton()
        Me.lblCorrelation = New System.Windows.Forms.Label()
        Me.rdoAssociation = New System.Windows.Forms.RadioButton()
        Me.lblAssociation = New System.Windows.Forms.Label()
        Me.rdoBoth = New System.Windows.Forms.RadioButton()
        Me.lblBoth = New System.Windows.Forms.Label()
        Me.DataGridComparisonOfDiff = New System.Windows.Forms.DataGrid()
        Me.TabPageVirulenceFreguency = New System.Windows.Forms.TabPage()
        Me.GroupVirulenceFrequency = New System.Windows.Forms.GroupBox()
        Me.cmdExcel2 = New System.Windows.Forms.Button()
        Me.cmdAverage1 = New System.Windows.Forms.Button()
        Me.cmdAverageSE1 = New System.Windows.Forms.Button()
        Me.DataGridVirulenceFrequency = New System.Windows.Forms.DataGrid()
        Me.lblVirulenceFrequency = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.DataGridComparisonOfDiffSD = New System.Windows.Forms.DataGrid()
        Me.DataGridDADDiceSD = New System.Windows.Forms.DataGrid()
        Me.DataGridDADJaccardSD = New System.Windows.Forms.DataGrid()
        Me.DataGridDADSimpleSD = New System.Windows.Forms.DataGrid()
        Me.DataGridDiffAPDiceSD = New System.Windows.Forms.DataGrid()
        Me.DataGridDiffAPJaccardSD = New System.Windows.Forms.DataGrid()
        Me.DataGridDiffAPSimpleSD = New System.Windows.Forms.DataGrid()
        Me.DataGridKBDiceSD = New System.Windows.Forms.DataGrid()
        Me.DataGridKBJaccardSD = New System.Windows.Forms.DataGrid()
        Me.DataGridKBSimpleSD = New System.Windows.Forms.DataGrid()
        Me.DataGridNei1972SD = New System.Windows.Forms.DataGrid()
        Me.DataGridNei1973SD = New System.Windows.Forms.DataGrid()
        Me.DataGridObdefenGstDUDiceSD = New System.Windows.Forms.DataGrid()
        Me.DataGridObdefenGstDUJaccardSD = New System.Windows.Forms.DataGrid()
        Me.DataGridObdefenGstDUSimpleSD = New System.Windows.Forms.DataGrid()
        Me.DataGridObdefenGstGUDiceSD = New System.Windows.Forms.DataGrid()
        Me.DataGridObdefenGstGUJaccardSD = New System.Windows.Forms.DataGrid()
        Me.DataGridObdefenGstGUSimpleSD = New System.Windows.Forms.DataGrid()
        Me.DataGridObdefenLeonardSD = New System.Windows.Forms.DataGrid()
        Me.DataGridRogersSD = New System.Windows.Forms.DataGrid()
        Me.DataGridShannonDUSD = New System.Windows.Forms.DataGrid()
        Me.DataGridShannonGUSD = New System.Windows.Forms.DataGrid()
        Me.DataGridSimpsonDUSD = New System.Windows.Forms.DataGrid()
        Me.DataGridSimpsonGUSD = New System.Windows.Forms.DataGrid()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxResampledData = New System.Windows.Forms.GroupBox()
        Me.DataViralenceComplexityAverage = New System.Windows.Forms.DataGrid()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdAverage = New System.Windows.Forms.Button()
        Me.cmdAverageSE = New System.Windows.Forms.Button()
        CType(Me.DataGridComparisonOfDiffSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDADDiceSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDADJaccardSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDADSimpleSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiffAPDiceSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiffAPJaccardSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiffAPSimpleSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridKBDiceSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridKBJaccardSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridKBSimpleSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridNei1972SD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridNei1973SD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstDUDiceSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstDUJaccardSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstDUSimpleSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstGUDiceSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstGUJaccardSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstGUSimpleSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenLeonardSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridRogersSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridShannonDUSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridShannonGUSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridSimpsonDUSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridSimpsonGUSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataViralenceComplexityAverage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFrequ.SuspendLayout()
        Me.TabFields.SuspendLayout()
        Me.GroupIndex.SuspendLayout()
        Me.TabFreguencyOfPhenotypes.SuspendLayout()
        Me.GroupOneFile.SuspendLayout()
        CType(Me.DataViralenceComplexity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridMatrixOne, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabBetweenPopulationDeversity.SuspendLayout()
        Me.GroupDistanceParamBetweenSamples.SuspendLayout()
        Me.TabBetweenPopDiv.SuspendLayout()
        Me.TabNei1972.SuspendLayout()
        CType(Me.DataGridNei1972, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabObdefenGST.SuspendLayout()
        Me.TabDUGU.SuspendLayout()
        Me.TabKWDU.SuspendLayout()
        Me.TabDU.SuspendLayout()
        Me.TabDUSimple.SuspendLayout()
        CType(Me.DataGridObdefenGstDUSimple, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDUJaccard.SuspendLayout()
        CType(Me.DataGridObdefenGstDUJaccard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDUDice.SuspendLayout()
        CType(Me.DataGridObdefenGstDUDice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabKWGU.SuspendLayout()
        Me.TabGU.SuspendLayout()
        Me.TabGUSimple.SuspendLayout()
        CType(Me.DataGridObdefenGstGUSimple, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGUJaccard.SuspendLayout()
        CType(Me.DataGridObdefenGstGUJaccard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGUDice.SuspendLayout()
        CType(Me.DataGridObdefenGstGUDice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabObdefenLeonard.SuspendLayout()
        CType(Me.DataGridObdefenLeonard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabObdefenKB.SuspendLayout()
        Me.TabKB.SuspendLayout()
        Me.TabKBSimple.SuspendLayout()
        CType(Me.DataGridKBSimple, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabKBJaccard.SuspendLayout()
        CType(Me.DataGridKBJaccard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabKBDice.SuspendLayout()
        CType(Me.DataGridKBDice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSimpson.SuspendLayout()
        Me.TabDUGUSimpson.SuspendLayout()
        Me.TabDUsi.SuspendLayout()
        CType(Me.DataGridSimpsonDU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGUsi.SuspendLayout()
        CType(Me.DataGridSimpsonGU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabObdefenDAD.SuspendLayout()
        Me.TabDAD.SuspendLayout()
        Me.TabDADSimple.SuspendLayout()
        CType(Me.DataGridDADSimple, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDADJaccard.SuspendLayout()
        CType(Me.DataGridDADJaccard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDADDice.SuspendLayout()
        CType(Me.DataGridDADDice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabRogersDestance.SuspendLayout()
        CType(Me.DataGridRogers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiffAP.SuspendLayout()
        Me.TabDissimilarityCoefficients.SuspendLayout()
        Me.TabDiffSimple.SuspendLayout()
        CType(Me.DataGridDiffAPSimple, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiffJaccard.SuspendLayout()
        CType(Me.DataGridDiffAPJaccard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiffDice.SuspendLayout()
        CType(Me.DataGridDiffAPDice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabShannon.SuspendLayout()
        Me.TabDUGUShannon.SuspendLayout()
        Me.TabDUsh.SuspendLayout()
        CType(Me.DataGridShannonDU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGUsh.SuspendLayout()
        CType(Me.DataGridShannonGU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabNei1973.SuspendLayout()
        CType(Me.DataGridNei1973, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabWithinPopulation.SuspendLayout()
        Me.GroupWithinPopulation.SuspendLayout()
        CType(Me.DataGridDiversityParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFilesComment.SuspendLayout()
        Me.GroupBoxFilesComment.SuspendLayout()
        CType(Me.DataGridFilesComment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageComparisonOfDifferentials.SuspendLayout()
        Me.GroupComparisonOfDiff.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridComparisonOfDiff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageVirulenceFreguency.SuspendLayout()
        Me.GroupVirulenceFrequency.SuspendLayout()
        CType(Me.DataGridVirulenceFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.TabFrequ.Controls.Add(Me.TabFields)
        Me.TabFrequ.Controls.Add(Me.TabFreguencyOfPhenotypes)
        Me.TabFrequ.Controls.Add(Me.TabBetweenPopulationDeversity)
        Me.TabFrequ.Controls.Add(Me.TabWithinPopulation)
        Me.TabFrequ.Controls.Add(Me.TabFilesComment)
        Me.TabFrequ.Controls.Add(Me.TabPageComparisonOfDifferentials)
        Me.TabFrequ.Controls.Add(Me.TabPageVirulenceFreguency)
        Me.TabFrequ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabFrequ.Location = New System.Drawing.Point(0, 0)
        Me.TabFrequ.Name = "TabFrequ"
        Me.TabFrequ.SelectedIndex = 0
        Me.TabFrequ.Size = New System.Drawing.Size(1025, 744)
        Me.TabFrequ.TabIndex = 0
        Me.TabFields.Controls.Add(Me.lblFolder)
        Me.TabFields.Controls.Add(Me.lblDiversityFile1)
        Me.TabFields.Controls.Add(Me.lblDiversityFile)
        Me.TabFields.Controls.Add(Me.GroupIndex)
        Me.TabFields.Controls.Add(Me.lblSaveToFile)
        Me.TabFields.Controls.Add(Me.ChkSaveToFile)
        Me.TabFields.Controls.Add(Me.lblTypeAnalisis)
        Me.TabFields.Controls.Add(Me.cmdPath)
        Me.TabFields.Controls.Add(Me.txtVatPathFile)
        Me.TabFields.Controls.Add(Me.cmdRunOneFile)
        Me.TabFields.Controls.Add(Me.cmdRun)
        Me.TabFields.Controls.Add(Me.btnFromRunAll)
        Me.TabFields.Controls.Add(Me.btnToRunAll)
        Me.TabFields.Controls.Add(Me.btnFromRun)
        Me.TabFields.Controls.Add(Me.btnToRun)
        Me.TabFields.Controls.Add(Me.lstFilesToRun)
        Me.TabFields.Controls.Add(Me.lstFiles)
        Me.TabFields.Location = New System.Drawing.Point(4, 22)
        Me.TabFields.Name = "TabFields"
        Me.TabFields.Size = New System.Drawing.Size(1017, 718)
        Me.TabFields.TabIndex = 0
        Me.TabFields.Text = "Files"
        Me.lblFolder.Location = New System.Drawing.Point(18, 14)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(225, 20)
        Me.lblFolder.TabIndex = 32
        Me.lblFolder.Text = "Folder"
        Me.lblFolder.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblDiversityFile1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDiversityFile1.Location = New System.Drawing.Point(358, 468)
        Me.lblDiversityFile1.Name = "lblDiversityFile1"
        Me.lblDiversityFile1.Size = New System.Drawing.Size(280, 16)
        Me.lblDiversityFile1.TabIndex = 31
        Me.lblDiversityFile1.Text = "M117840"
        Me.lblDiversityFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDiversityFile.Location = New System.Drawing.Point(16, 468)
        Me.lblDiversityFile.Name = "lblDiversityFile"
        Me.lblDiversityFile.Size = New System.Drawing.Size(280, 16)
        Me.lblDiversityFile.TabIndex = 30
        Me.lblDiversityFile.Text = "Binary files(original or converted)"
        Me.GroupIndex.Controls.Add(Me.lblDice)
        Me.GroupIndex.Controls.Add(Me.lblJaccard)
        Me.GroupIndex.Controls.Add(Me.lblSimple)
        Me.GroupIndex.Controls.Add(Me.ChkDice)
        Me.GroupIndex.Controls.Add(Me.ChkJaccard)
        Me.GroupIndex.Controls.Add(Me.ChkSimple)
        Me.GroupIndex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupIndex.Location = New System.Drawing.Point(660, 192)
        Me.GroupIndex.Name = "GroupIndex"
        Me.GroupIndex.Size = New System.Drawing.Size(260, 93)
        Me.GroupIndex.TabIndex = 29
        Me.GroupIndex.TabStop = False
        Me.GroupIndex.Text = "Dissimilarity coefficients"
        Me.lblDice.Location = New System.Drawing.Point(40, 69)
        Me.lblDice.Name = "lblDice"
        Me.lblDice.Size = New System.Drawing.Size(208, 17)
        Me.lblDice.TabIndex = 5
        Me.lblDice.Text = "Dice"
        Me.lblJaccard.Location = New System.Drawing.Point(40, 44)
        Me.lblJaccard.Name = "lblJaccard"
        Me.lblJaccard.Size = New System.Drawing.Size(208, 17)
        Me.lblJaccard.TabIndex = 4
        Me.lblJaccard.Text = "Jaccard"
        Me.lblSimple.Location = New System.Drawing.Point(40, 21)
        Me.lblSimple.Name = "lblSimple"
        Me.lblSimple.Size = New System.Drawing.Size(208, 16)
        Me.lblSimple.TabIndex = 3
        Me.lblSimple.Text = "Simple"
        Me.ChkDice.Location = New System.Drawing.Point(13, 68)
        Me.ChkDice.Name = "ChkDice"
        Me.ChkDice.Size = New System.Drawing.Size(14, 20)
        Me.ChkDice.TabIndex = 2
        Me.ChkJaccard.Location = New System.Drawing.Point(13, 42)
        Me.ChkJaccard.Name = "ChkJaccard"
        Me.ChkJaccard.Size = New System.Drawing.Size(14, 21)
        Me.ChkJaccard.TabIndex = 1
        Me.ChkSimple.Location = New System.Drawing.Point(13, 18)
        Me.ChkSimple.Name = "ChkSimple"
        Me.ChkSimple.Size = New System.Drawing.Size(14, 22)
        Me.ChkSimple.TabIndex = 0
        Me.lblSaveToFile.Location = New System.Drawing.Point(660, 72)
        Me.lblSaveToFile.Name = "lblSaveToFile"
        Me.lblSaveToFile.Size = New System.Drawing.Size(300, 87)
        Me.lblSaveToFile.TabIndex = 16
        Me.ChkSaveToFile.Location = New System.Drawing.Point(660, 48)
        Me.ChkSaveToFile.Name = "ChkSaveToFile"
        Me.ChkSaveToFile.Size = New System.Drawing.Size(120, 21)
        Me.ChkSaveToFile.TabIndex = 15
        Me.ChkSaveToFile.Text = "Save To File"
        Me.lblTypeAnalisis.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeAnalisis.ForeColor = System.Drawing.Color.Red
        Me.lblTypeAnalisis.Location = New System.Drawing.Point(660, 16)
        Me.lblTypeAnalisis.Name = "lblTypeAnalisis"
        Me.lblTypeAnalisis.Size = New System.Drawing.Size(300, 16)
        Me.lblTypeAnalisis.TabIndex = 12
        Me.cmdPath.Location = New System.Drawing.Point(236, 36)
        Me.cmdPath.Name = "cmdPath"
        Me.cmdPath.Size = New System.Drawing.Size(63, 20)
        Me.cmdPath.TabIndex = 11
        Me.cmdPath.Text = "..."
        Me.txtVatPathFile.Location = New System.Drawing.Point(18, 36)
        Me.txtVatPathFile.Name = "txtVatPathFile"
        Me.txtVatPathFile.ReadOnly = True
        Me.txtVatPathFile.Size = New System.Drawing.Size(218, 20)
        Me.txtVatPathFile.TabIndex = 10
        Me.cmdRunOneFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdRunOneFile.Location = New System.Drawing.Point(359, 16)
        Me.cmdRunOneFile.Name = "cmdRunOneFile"
        Me.cmdRunOneFile.Size = New System.Drawing.Size(88, 24)
        Me.cmdRunOneFile.TabIndex = 9
        Me.cmdRunOneFile.Text = "Within"
        Me.cmdRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdRun.Location = New System.Drawing.Point(467, 16)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.Size = New System.Drawing.Size(87, 24)
        Me.cmdRun.TabIndex = 7
        Me.cmdRun.Text = "Between"
        Me.btnFromRunAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFromRunAll.Location = New System.Drawing.Point(307, 237)
        Me.btnFromRunAll.Name = "btnFromRunAll"
        Me.btnFromRunAll.Size = New System.Drawing.Size(48, 24)
        Me.btnFromRunAll.TabIndex = 6
        Me.btnFromRunAll.Text = "<<"
        Me.btnToRunAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnToRunAll.Location = New System.Drawing.Point(307, 163)
        Me.btnToRunAll.Name = "btnToRunAll"
        Me.btnToRunAll.Size = New System.Drawing.Size(48, 24)
        Me.btnToRunAll.TabIndex = 5
        Me.btnToRunAll.Text = ">>"
        Me.btnFromRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFromRun.Location = New System.Drawing.Point(307, 200)
        Me.btnFromRun.Name = "btnFromRun"
        Me.btnFromRun.Size = New System.Drawing.Size(48, 24)
        Me.btnFromRun.TabIndex = 4
        Me.btnFromRun.Text = "<"
        Me.btnToRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnToRun.Location = New System.Drawing.Point(307, 128)
        Me.btnToRun.Name = "btnToRun"
        Me.btnToRun.Size = New System.Drawing.Size(48, 24)
        Me.btnToRun.TabIndex = 3
        Me.btnToRun.Text = ">"
        Me.lstFilesToRun.Location = New System.Drawing.Point(361, 59)
        Me.lstFilesToRun.Name = "lstFilesToRun"
        Me.lstFilesToRun.Size = New System.Drawing.Size(281, 329)
        Me.lstFilesToRun.TabIndex = 2
        Me.lstFiles.Location = New System.Drawing.Point(18, 59)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(282, 329)
        Me.lstFiles.TabIndex = 0
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ChkSquare.Location = New System.Drawing.Point(897, 37)
        Me.ChkSquare.Name = "ChkSquare"
        Me.ChkSquare.Size = New System.Drawing.Size(137, 16)
        Me.ChkSquare.TabIndex = 12
        Me.ChkSquare.Text = "Square"
        Me.lblFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblFiles.Location = New System.Drawing.Point(8, 34)
        Me.lblFiles.Name = "lblFiles"
        Me.lblFiles.Size = New System.Drawing.Size(136, 16)
        Me.lblFiles.TabIndex = 3
        Me.lblFiles.Text = "M117410Files:"
        Me.cboListFileView.Location = New System.Drawing.Point(151, 34)
        Me.cboListFileView.Name = "cboListFileView"
        Me.cboListFileView.Size = New System.Drawing.Size(208, 21)
        Me.cboListFileView.TabIndex = 10
        Me.Splitter4.Location = New System.Drawing.Point(0, 0)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(1053, 718)
        Me.Splitter4.TabIndex = 0
        Me.Splitter4.TabStop = False
        Me.TabFreguencyOfPhenotypes.Controls.Add(Me.GroupOneFile)
        Me.TabFreguencyOfPhenotypes.Location = New System.Drawing.Point(4, 22)
        Me.TabFreguencyOfPhenotypes.Name = "TabFreguencyOfPhenotypes"
        Me.TabFreguencyOfPhenotypes.Size = New System.Drawing.Size(1017, 718)
        Me.TabFreguencyOfPhenotypes.TabIndex = 1
        Me.TabFreguencyOfPhenotypes.Text = "Freguency of phenotypes"
        Me.GroupOneFile.Controls.Add(Me.cmdExcel3)
        Me.GroupOneFile.Controls.Add(Me.cmdAverage2)
        Me.GroupOneFile.Controls.Add(Me.cmdAverageSE2)
        Me.GroupOneFile.Controls.Add(Me.lblVirulenceComplexity)
        Me.GroupBox4.Controls.Add(Me.DataViralenceComplexity)
        Me.GroupOneFile.Controls.Add(Me.lblFreguencyOfPhenotypes)
        Me.GroupOneFile.Controls.Add(Me.DataGridMatrixOne)
        Me.GroupOneFile.Location = New System.Drawing.Point(2, 2)
        Me.GroupOneFile.Name = "GroupOneFile"
        Me.GroupOneFile.Size = New System.Drawing.Size(1013, 628)
        Me.GroupOneFile.TabIndex = 2
        Me.GroupOneFile.TabStop = False
        Me.GroupOneFile.Text = "Sample"
        Me.cmdExcel3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdExcel3.ImageIndex = 0
        Me.cmdExcel3.ImageList = Me.ImageList1
        Me.cmdExcel3.Location = New System.Drawing.Point(877, 26)
        Me.cmdExcel3.Name = "cmdExcel3"
        Me.cmdExcel3.Size = New System.Drawing.Size(86, 25)
        Me.cmdExcel3.TabIndex = 58
        Me.cmdExcel3.Text = "Excel"
        Me.cmdAverage2.Location = New System.Drawing.Point(784, 26)
        Me.cmdAverage2.Name = "cmdAverage2"
        Me.cmdAverage2.Size = New System.Drawing.Size(86, 25)
        Me.cmdAverage2.TabIndex = 57
        Me.cmdAverage2.Text = "Average"
        Me.cmdAverageSE2.Location = New System.Drawing.Point(662, 26)
        Me.cmdAverageSE2.Name = "cmdAverageSE2"
        Me.cmdAverageSE2.Size = New System.Drawing.Size(117, 25)
        Me.cmdAverageSE2.TabIndex = 56
        Me.cmdAverageSE2.Text = "Average + SE"
        Me.lblVirulenceComplexity.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVirulenceComplexity.ForeColor = System.Drawing.Color.Blue
        Me.lblVirulenceComplexity.Location = New System.Drawing.Point(360, 240)
        Me.lblVirulenceComplexity.Name = "lblVirulenceComplexity"
        Me.lblVirulenceComplexity.Size = New System.Drawing.Size(248, 21)
        Me.lblVirulenceComplexity.TabIndex = 8
        Me.lblVirulenceComplexity.Text = "Virulence complexity"
        Me.DataViralenceComplexity.DataMember = ""
        Me.DataViralenceComplexity.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataViralenceComplexity.Location = New System.Drawing.Point(10, 15)
        Me.DataViralenceComplexity.Name = "DataViralenceComplexity"
        Me.DataViralenceComplexity.Size = New System.Drawing.Size(976, 197)
        Me.DataViralenceComplexity.TabIndex = 7
        Me.lblFreguencyOfPhenotypes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreguencyOfPhenotypes.ForeColor = System.Drawing.Color.Blue
        Me.lblFreguencyOfPhenotypes.Location = New System.Drawing.Point(369, 8)
        Me.lblFreguencyOfPhenotypes.Name = "lblFreguencyOfPhenotypes"
        Me.lblFreguencyOfPhenotypes.Size = New System.Drawing.Size(291, 20)
        Me.lblFreguencyOfPhenotypes.TabIndex = 5
        Me.lblFreguencyOfPhenotypes.Text = "Freguency of phenotypes"
        Me.DataGridMatrixOne.DataMember = ""
        Me.DataGridMatrixOne.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridMatrixOne.Location = New System.Drawing.Point(8, 61)
        Me.DataGridMatrixOne.Name = "DataGridMatrixOne"
        Me.DataGridMatrixOne.Size = New System.Drawing.Size(984, 160)
        Me.DataGridMatrixOne.TabIndex = 3
        Me.TabBetweenPopulationDeversity.Controls.Add(Me.GroupDistanceParamBetweenSamples)
        Me.TabBetweenPopulationDeversity.Controls.Add(Me.Splitter2)
        Me.TabBetweenPopulationDeversity.Location = New System.Drawing.Point(4, 22)
        Me.TabBetweenPopulationDeversity.Name = "TabBetweenPopulationDeversity"
        Me.TabBetweenPopulationDeversity.Size = New System.Drawing.Size(1017, 718)
        Me.TabBetweenPopulationDeversity.TabIndex = 8
        Me.TabBetweenPopulationDeversity.Text = "Distance parameters between samples"
        Me.GroupDistanceParamBetweenSamples.Controls.Add(Me.lblM105482)
        Me.GroupDistanceParamBetweenSamples.Controls.Add(Me.lblNote)
        Me.GroupDistanceParamBetweenSamples.Controls.Add(Me.ChkSquare)
        Me.GroupDistanceParamBetweenSamples.Controls.Add(Me.cmdExcel)
        Me.GroupDistanceParamBetweenSamples.Controls.Add(Me.TabBetweenPopDiv)
        Me.GroupDistanceParamBetweenSamples.Location = New System.Drawing.Point(2, 2)
        Me.GroupDistanceParamBetweenSamples.Name = "GroupDistanceParamBetweenSamples"
        Me.GroupDistanceParamBetweenSamples.Size = New System.Drawing.Size(1018, 677)
        Me.GroupDistanceParamBetweenSamples.TabIndex = 20
        Me.GroupDistanceParamBetweenSamples.TabStop = False
        Me.lblM105482.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM105482.ForeColor = System.Drawing.Color.Blue
        Me.lblM105482.Location = New System.Drawing.Point(369, 8)
        Me.lblM105482.Name = "lblM105482"
        Me.lblM105482.Size = New System.Drawing.Size(324, 20)
        Me.lblM105482.TabIndex = 70
        Me.lblM105482.Text = "M115844"
        Me.lblNote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(7, 640)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(827, 28)
        Me.lblNote.TabIndex = 69
        Me.lblNote.Text = "Note: for file names of P1,P2 ... ,see comments sheet."
        Me.lblNote.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkSquare.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkSquare.Location = New System.Drawing.Point(706, 23)
        Me.ChkSquare.Name = "ChkSquare"
        Me.ChkSquare.Size = New System.Drawing.Size(139, 16)
        Me.ChkSquare.TabIndex = 68
        Me.ChkSquare.Text = "Square"
        Me.cmdExcel.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdExcel.ImageIndex = 0
        Me.cmdExcel.ImageList = Me.ImageList1
        Me.cmdExcel.Location = New System.Drawing.Point(856, 16)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(87, 25)
        Me.cmdExcel.TabIndex = 67
        Me.cmdExcel.Text = "Excel"
        Me.TabBetweenPopDiv.Controls.Add(Me.TabNei1972)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabObdefenGST)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabObdefenLeonard)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabObdefenKB)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabSimpson)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabObdefenDAD)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabRogersDestance)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabDiffAP)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabShannon)
        Me.TabBetweenPopDiv.Controls.Add(Me.TabNei1973)
        Me.TabBetweenPopDiv.ItemSize = New System.Drawing.Size(185, 18)
        Me.TabBetweenPopDiv.Location = New System.Drawing.Point(7, 42)
        Me.TabBetweenPopDiv.Multiline = True
        Me.TabBetweenPopDiv.Name = "TabBetweenPopDiv"
        Me.TabBetweenPopDiv.SelectedIndex = 0
        Me.TabBetweenPopDiv.Size = New System.Drawing.Size(1009, 590)
        Me.TabBetweenPopDiv.TabIndex = 66
        Me.TabNei1972.Controls.Add(Me.DataGridNei1972)
        Me.TabNei1972.Location = New System.Drawing.Point(4, 40)
        Me.TabNei1972.Name = "TabNei1972"
        Me.TabNei1972.Size = New System.Drawing.Size(1001, 546)
        Me.TabNei1972.TabIndex = 0
        Me.TabNei1972.Text = "Nei's  standardized genetic distance "
        Me.DataGridNei1972.DataMember = ""
        Me.DataGridNei1972.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridNei1972.Location = New System.Drawing.Point(8, 10)
        Me.DataGridNei1972.Name = "DataGridNei1972"
        Me.DataGridNei1972.Size = New System.Drawing.Size(752, 384)
        Me.DataGridNei1972.TabIndex = 0
        Me.TabObdefenGST.Controls.Add(Me.TabDUGU)
        Me.TabObdefenGST.Location = New System.Drawing.Point(4, 40)
        Me.TabObdefenGST.Name = "TabObdefenGST"
        Me.TabObdefenGST.Size = New System.Drawing.Size(1001, 546)
        Me.TabObdefenGST.TabIndex = 2
        Me.TabObdefenGST.Text = "Obdefen formula for GST "
        Me.TabObdefenGST.Visible = False
        Me.TabDUGU.Controls.Add(Me.TabKWDU)
        Me.TabDUGU.Controls.Add(Me.TabKWGU)
        Me.TabDUGU.Location = New System.Drawing.Point(7, 6)
        Me.TabDUGU.Name = "TabDUGU"
        Me.TabDUGU.SelectedIndex = 0
        Me.TabDUGU.Size = New System.Drawing.Size(944, 546)
        Me.TabDUGU.TabIndex = 1
        Me.TabKWDU.Controls.Add(Me.TabDU)
        Me.TabKWDU.Location = New System.Drawing.Point(4, 22)
        Me.TabKWDU.Name = "TabKWDU"
        Me.TabKWDU.Size = New System.Drawing.Size(936, 520)
        Me.TabKWDU.TabIndex = 0
        Me.TabKWDU.Text = "DU"
        Me.TabDU.Controls.Add(Me.TabDUSimple)
        Me.TabDU.Controls.Add(Me.TabDUJaccard)
        Me.TabDU.Controls.Add(Me.TabDUDice)
        Me.TabDU.Location = New System.Drawing.Point(7, 6)
        Me.TabDU.Name = "TabDU"
        Me.TabDU.SelectedIndex = 0
        Me.TabDU.Size = New System.Drawing.Size(919, 510)
        Me.TabDU.TabIndex = 1
        Me.TabDUSimple.Controls.Add(Me.DataGridObdefenGstDUSimple)
        Me.TabDUSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabDUSimple.Name = "TabDUSimple"
        Me.TabDUSimple.Size = New System.Drawing.Size(911, 484)
        Me.TabDUSimple.TabIndex = 1
        Me.TabDUSimple.Text = "KAst_m"
        Me.DataGridObdefenGstDUSimple.DataMember = ""
        Me.DataGridObdefenGstDUSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUSimple.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstDUSimple.Name = "DataGridObdefenGstDUSimple"
        Me.DataGridObdefenGstDUSimple.Size = New System.Drawing.Size(925, 454)
        Me.DataGridObdefenGstDUSimple.TabIndex = 3
        Me.TabDUJaccard.Controls.Add(Me.DataGridObdefenGstDUJaccard)
        Me.TabDUJaccard.Location = New System.Drawing.Point(4, 22)
        Me.TabDUJaccard.Name = "TabDUJaccard"
        Me.TabDUJaccard.Size = New System.Drawing.Size(911, 484)
        Me.TabDUJaccard.TabIndex = 2
        Me.TabDUJaccard.Text = "KAst_j"
        Me.TabDUJaccard.Visible = False
        Me.DataGridObdefenGstDUJaccard.DataMember = ""
        Me.DataGridObdefenGstDUJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUJaccard.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstDUJaccard.Name = "DataGridObdefenGstDUJaccard"
        Me.DataGridObdefenGstDUJaccard.Size = New System.Drawing.Size(925, 202)
        Me.DataGridObdefenGstDUJaccard.TabIndex = 5
        Me.TabDUDice.Controls.Add(Me.DataGridObdefenGstDUDice)
        Me.TabDUDice.Location = New System.Drawing.Point(4, 22)
        Me.TabDUDice.Name = "TabDUDice"
        Me.TabDUDice.Size = New System.Drawing.Size(911, 484)
        Me.TabDUDice.TabIndex = 3
        Me.TabDUDice.Text = "KAst_d"
        Me.TabDUDice.Visible = False
        Me.DataGridObdefenGstDUDice.DataMember = ""
        Me.DataGridObdefenGstDUDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUDice.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstDUDice.Name = "DataGridObdefenGstDUDice"
        Me.DataGridObdefenGstDUDice.Size = New System.Drawing.Size(925, 218)
        Me.DataGridObdefenGstDUDice.TabIndex = 7
        Me.TabKWGU.Controls.Add(Me.TabGU)
        Me.TabKWGU.Location = New System.Drawing.Point(4, 22)
        Me.TabKWGU.Name = "TabKWGU"
        Me.TabKWGU.Size = New System.Drawing.Size(936, 520)
        Me.TabKWGU.TabIndex = 1
        Me.TabKWGU.Text = "GU"
        Me.TabGU.Controls.Add(Me.TabGUSimple)
        Me.TabGU.Controls.Add(Me.TabGUJaccard)
        Me.TabGU.Controls.Add(Me.TabGUDice)
        Me.TabGU.Location = New System.Drawing.Point(7, 6)
        Me.TabGU.Name = "TabGU"
        Me.TabGU.SelectedIndex = 0
        Me.TabGU.Size = New System.Drawing.Size(911, 498)
        Me.TabGU.TabIndex = 1
        Me.TabGUSimple.Controls.Add(Me.DataGridObdefenGstGUSimple)
        Me.TabGUSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabGUSimple.Name = "TabGUSimple"
        Me.TabGUSimple.Size = New System.Drawing.Size(903, 472)
        Me.TabGUSimple.TabIndex = 1
        Me.TabGUSimple.Text = "Kst_m"
        Me.DataGridObdefenGstGUSimple.DataMember = ""
        Me.DataGridObdefenGstGUSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUSimple.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstGUSimple.Name = "DataGridObdefenGstGUSimple"
        Me.DataGridObdefenGstGUSimple.Size = New System.Drawing.Size(888, 398)
        Me.DataGridObdefenGstGUSimple.TabIndex = 3
        Me.TabGUJaccard.Controls.Add(Me.DataGridObdefenGstGUJaccard)
        Me.TabGUJaccard.Location = New System.Drawing.Point(4, 22)
        Me.TabGUJaccard.Name = "TabGUJaccard"
        Me.TabGUJaccard.Size = New System.Drawing.Size(903, 472)
        Me.TabGUJaccard.TabIndex = 2
        Me.TabGUJaccard.Text = "Kst_j"
        Me.TabGUJaccard.Visible = False
        Me.DataGridObdefenGstGUJaccard.DataMember = ""
        Me.DataGridObdefenGstGUJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUJaccard.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstGUJaccard.Name = "DataGridObdefenGstGUJaccard"
        Me.DataGridObdefenGstGUJaccard.Size = New System.Drawing.Size(925, 202)
        Me.DataGridObdefenGstGUJaccard.TabIndex = 5
        Me.TabGUDice.Controls.Add(Me.DataGridObdefenGstGUDice)
        Me.TabGUDice.Location = New System.Drawing.Point(4, 22)
        Me.TabGUDice.Name = "TabGUDice"
        Me.TabGUDice.Size = New System.Drawing.Size(903, 472)
        Me.TabGUDice.TabIndex = 3
        Me.TabGUDice.Text = "Kst_d"
        Me.TabGUDice.Visible = False
        Me.DataGridObdefenGstGUDice.DataMember = ""
        Me.DataGridObdefenGstGUDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUDice.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstGUDice.Name = "DataGridObdefenGstGUDice"
        Me.DataGridObdefenGstGUDice.Size = New System.Drawing.Size(925, 218)
        Me.DataGridObdefenGstGUDice.TabIndex = 7
        Me.TabObdefenLeonard.Controls.Add(Me.DataGridObdefenLeonard)
        Me.TabObdefenLeonard.Location = New System.Drawing.Point(4, 40)
        Me.TabObdefenLeonard.Name = "TabObdefenLeonard"
        Me.TabObdefenLeonard.Size = New System.Drawing.Size(1001, 546)
        Me.TabObdefenLeonard.TabIndex = 3
        Me.TabObdefenLeonard.Text = "Mean characters difference"
        Me.TabObdefenLeonard.Visible = False
        Me.DataGridObdefenLeonard.DataMember = ""
        Me.DataGridObdefenLeonard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenLeonard.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenLeonard.Name = "DataGridObdefenLeonard"
        Me.DataGridObdefenLeonard.Size = New System.Drawing.Size(752, 384)
        Me.DataGridObdefenLeonard.TabIndex = 1
        Me.TabObdefenKB.Controls.Add(Me.TabKB)
        Me.TabObdefenKB.Location = New System.Drawing.Point(4, 40)
        Me.TabObdefenKB.Name = "TabObdefenKB"
        Me.TabObdefenKB.Size = New System.Drawing.Size(1001, 546)
        Me.TabObdefenKB.TabIndex = 11
        Me.TabObdefenKB.Text = "KB"
        Me.TabKB.Controls.Add(Me.TabKBSimple)
        Me.TabKB.Controls.Add(Me.TabKBJaccard)
        Me.TabKB.Controls.Add(Me.TabKBDice)
        Me.TabKB.Location = New System.Drawing.Point(7, 6)
        Me.TabKB.Name = "TabKB"
        Me.TabKB.SelectedIndex = 0
        Me.TabKB.Size = New System.Drawing.Size(953, 530)
        Me.TabKB.TabIndex = 1
        Me.TabKBSimple.Controls.Add(Me.DataGridKBSimple)
        Me.TabKBSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabKBSimple.Name = "TabKBSimple"
        Me.TabKBSimple.Size = New System.Drawing.Size(945, 504)
        Me.TabKBSimple.TabIndex = 2
        Me.TabKBSimple.Text = "KB Simple"
        Me.TabKBSimple.Visible = False
        Me.DataGridKBSimple.DataMember = ""
        Me.DataGridKBSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBSimple.Location = New System.Drawing.Point(10, 30)
        Me.DataGridKBSimple.Name = "DataGridKBSimple"
        Me.DataGridKBSimple.Size = New System.Drawing.Size(925, 458)
        Me.DataGridKBSimple.TabIndex = 5
        Me.TabKBJaccard.Controls.Add(Me.DataGridKBJaccard)
        Me.TabKBJaccard.Location = New System.Drawing.Point(4, 22)
        Me.TabKBJaccard.Name = "TabKBJaccard"
        Me.TabKBJaccard.Size = New System.Drawing.Size(945, 504)
        Me.TabKBJaccard.TabIndex = 1
        Me.TabKBJaccard.Text = "KB Jaccard"
        Me.DataGridKBJaccard.DataMember = ""
        Me.DataGridKBJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBJaccard.Location = New System.Drawing.Point(10, 30)
        Me.DataGridKBJaccard.Name = "DataGridKBJaccard"
        Me.DataGridKBJaccard.Size = New System.Drawing.Size(925, 458)
        Me.DataGridKBJaccard.TabIndex = 3
        Me.TabKBDice.Controls.Add(Me.DataGridKBDice)
        Me.TabKBDice.Location = New System.Drawing.Point(4, 22)
        Me.TabKBDice.Name = "TabKBDice"
        Me.TabKBDice.Size = New System.Drawing.Size(945, 504)
        Me.TabKBDice.TabIndex = 3
        Me.TabKBDice.Text = "KB Dice"
        Me.TabKBDice.Visible = False
        Me.DataGridKBDice.DataMember = ""
        Me.DataGridKBDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBDice.Location = New System.Drawing.Point(10, 30)
        Me.DataGridKBDice.Name = "DataGridKBDice"
        Me.DataGridKBDice.Size = New System.Drawing.Size(925, 458)
        Me.DataGridKBDice.TabIndex = 7
        Me.TabSimpson.Controls.Add(Me.TabDUGUSimpson)
        Me.TabSimpson.Location = New System.Drawing.Point(4, 40)
        Me.TabSimpson.Name = "TabSimpson"
        Me.TabSimpson.Size = New System.Drawing.Size(1001, 546)
        Me.TabSimpson.TabIndex = 14
        Me.TabSimpson.Text = "Simpson"
        Me.TabDUGUSimpson.Controls.Add(Me.TabDUsi)
        Me.TabDUGUSimpson.Controls.Add(Me.TabGUsi)
        Me.TabDUGUSimpson.Location = New System.Drawing.Point(7, 6)
        Me.TabDUGUSimpson.Name = "TabDUGUSimpson"
        Me.TabDUGUSimpson.SelectedIndex = 0
        Me.TabDUGUSimpson.Size = New System.Drawing.Size(944, 546)
        Me.TabDUGUSimpson.TabIndex = 2
        Me.TabDUsi.Controls.Add(Me.DataGridSimpsonDU)
        Me.TabDUsi.Location = New System.Drawing.Point(4, 22)
        Me.TabDUsi.Name = "TabDUsi"
        Me.TabDUsi.Size = New System.Drawing.Size(936, 520)
        Me.TabDUsi.TabIndex = 0
        Me.TabDUsi.Text = "DU"
        Me.DataGridSimpsonDU.DataMember = ""
        Me.DataGridSimpsonDU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridSimpsonDU.Location = New System.Drawing.Point(10, 30)
        Me.DataGridSimpsonDU.Name = "DataGridSimpsonDU"
        Me.DataGridSimpsonDU.Size = New System.Drawing.Size(925, 454)
        Me.DataGridSimpsonDU.TabIndex = 4
        Me.TabGUsi.Controls.Add(Me.DataGridSimpsonGU)
        Me.TabGUsi.Location = New System.Drawing.Point(4, 22)
        Me.TabGUsi.Name = "TabGUsi"
        Me.TabGUsi.Size = New System.Drawing.Size(936, 520)
        Me.TabGUsi.TabIndex = 1
        Me.TabGUsi.Text = "GU"
        Me.TabGUsi.Visible = False
        Me.DataGridSimpsonGU.DataMember = ""
        Me.DataGridSimpsonGU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridSimpsonGU.Location = New System.Drawing.Point(10, 30)
        Me.DataGridSimpsonGU.Name = "DataGridSimpsonGU"
        Me.DataGridSimpsonGU.Size = New System.Drawing.Size(888, 398)
        Me.DataGridSimpsonGU.TabIndex = 4
        Me.TabObdefenDAD.Controls.Add(Me.TabDAD)
        Me.TabObdefenDAD.Location = New System.Drawing.Point(4, 40)
        Me.TabObdefenDAD.Name = "TabObdefenDAD"
        Me.TabObdefenDAD.Size = New System.Drawing.Size(1001, 546)
        Me.TabObdefenDAD.TabIndex = 12
        Me.TabObdefenDAD.Text = "DAD"
        Me.TabDAD.Controls.Add(Me.TabDADSimple)
        Me.TabDAD.Controls.Add(Me.TabDADJaccard)
        Me.TabDAD.Controls.Add(Me.TabDADDice)
        Me.TabDAD.Location = New System.Drawing.Point(7, 6)
        Me.TabDAD.Name = "TabDAD"
        Me.TabDAD.SelectedIndex = 0
        Me.TabDAD.Size = New System.Drawing.Size(953, 530)
        Me.TabDAD.TabIndex = 2
        Me.TabDADSimple.Controls.Add(Me.DataGridDADSimple)
        Me.TabDADSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabDADSimple.Name = "TabDADSimple"
        Me.TabDADSimple.Size = New System.Drawing.Size(945, 504)
        Me.TabDADSimple.TabIndex = 2
        Me.TabDADSimple.Text = "DAD Simple"
        Me.DataGridDADSimple.DataMember = ""
        Me.DataGridDADSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADSimple.Location = New System.Drawing.Point(10, 30)
        Me.DataGridDADSimple.Name = "DataGridDADSimple"
        Me.DataGridDADSimple.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDADSimple.TabIndex = 5
        Me.TabDADJaccard.Controls.Add(Me.DataGridDADJaccard)
        Me.TabDADJaccard.Location = New System.Drawing.Point(4, 22)
        Me.TabDADJaccard.Name = "TabDADJaccard"
        Me.TabDADJaccard.Size = New System.Drawing.Size(945, 504)
        Me.TabDADJaccard.TabIndex = 1
        Me.TabDADJaccard.Text = "DAD Jaccard"
        Me.TabDADJaccard.Visible = False
        Me.DataGridDADJaccard.DataMember = ""
        Me.DataGridDADJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADJaccard.Location = New System.Drawing.Point(10, 30)
        Me.DataGridDADJaccard.Name = "DataGridDADJaccard"
        Me.DataGridDADJaccard.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDADJaccard.TabIndex = 3
        Me.TabDADDice.Controls.Add(Me.DataGridDADDice)
        Me.TabDADDice.Location = New System.Drawing.Point(4, 22)
        Me.TabDADDice.Name = "TabDADDice"
        Me.TabDADDice.Size = New System.Drawing.Size(945, 504)
        Me.TabDADDice.TabIndex = 3
        Me.TabDADDice.Text = "DAD Dice"
        Me.TabDADDice.Visible = False
        Me.DataGridDADDice.DataMember = ""
        Me.DataGridDADDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADDice.Location = New System.Drawing.Point(10, 30)
        Me.DataGridDADDice.Name = "DataGridDADDice"
        Me.DataGridDADDice.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDADDice.TabIndex = 7
        Me.TabRogersDestance.Controls.Add(Me.DataGridRogers)
        Me.TabRogersDestance.Location = New System.Drawing.Point(4, 40)
        Me.TabRogersDestance.Name = "TabRogersDestance"
        Me.TabRogersDestance.Size = New System.Drawing.Size(1001, 546)
        Me.TabRogersDestance.TabIndex = 4
        Me.TabRogersDestance.Text = "Rogers destance"
        Me.TabRogersDestance.Visible = False
        Me.DataGridRogers.DataMember = ""
        Me.DataGridRogers.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridRogers.Location = New System.Drawing.Point(8, 10)
        Me.DataGridRogers.Name = "DataGridRogers"
        Me.DataGridRogers.Size = New System.Drawing.Size(752, 384)
        Me.DataGridRogers.TabIndex = 2
        Me.TabDiffAP.Location = New System.Drawing.Point(4, 40)
        Me.TabDiffAP.Name = "TabDiffAP"
        Me.TabDiffAP.Size = New System.Drawing.Size(1001, 546)
        Me.TabDiffAP.TabIndex = 13
        Me.TabDiffAP.Text = "TabDiffAP"
        Me.TabDissimilarityCoefficients.Controls.Add(Me.TabDiffSimple)
        Me.TabDissimilarityCoefficients.Controls.Add(Me.TabDiffJaccard)
        Me.TabDissimilarityCoefficients.Controls.Add(Me.TabDiffDice)
        Me.TabDissimilarityCoefficients.Location = New System.Drawing.Point(7, 6)
        Me.TabDissimilarityCoefficients.Name = "TabDissimilarityCoefficients"
        Me.TabDissimilarityCoefficients.SelectedIndex = 0
        Me.TabDissimilarityCoefficients.Size = New System.Drawing.Size(953, 498)
        Me.TabDissimilarityCoefficients.TabIndex = 4
        Me.TabDiffSimple.Controls.Add(Me.DataGridDiffAPSimple)
        Me.TabDiffSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffSimple.Name = "TabDiffSimple"
        Me.TabDiffSimple.Size = New System.Drawing.Size(945, 472)
        Me.TabDiffSimple.TabIndex = 2
        Me.TabDiffSimple.Text = "Diff AP Simple"
        Me.DataGridDiffAPSimple.DataMember = ""
        Me.DataGridDiffAPSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPSimple.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDiffAPSimple.Name = "DataGridDiffAPSimple"
        Me.DataGridDiffAPSimple.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDiffAPSimple.TabIndex = 5
        Me.TabDiffJaccard.Controls.Add(Me.DataGridDiffAPJaccard)
        Me.TabDiffJaccard.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffJaccard.Name = "TabDiffJaccard"
        Me.TabDiffJaccard.Size = New System.Drawing.Size(945, 472)
        Me.TabDiffJaccard.TabIndex = 1
        Me.TabDiffJaccard.Text = "Diff AP Jaccard"
        Me.TabDiffJaccard.Visible = False
        Me.DataGridDiffAPJaccard.DataMember = ""
        Me.DataGridDiffAPJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPJaccard.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDiffAPJaccard.Name = "DataGridDiffAPJaccard"
        Me.DataGridDiffAPJaccard.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDiffAPJaccard.TabIndex = 3
        Me.TabDiffDice.Controls.Add(Me.DataGridDiffAPDice)
        Me.TabDiffDice.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffDice.Name = "TabDiffDice"
        Me.TabDiffDice.Size = New System.Drawing.Size(945, 472)
        Me.TabDiffDice.TabIndex = 3
        Me.TabDiffDice.Text = "Diff AP Dice"
        Me.TabDiffDice.Visible = False
        Me.DataGridDiffAPDice.DataMember = ""
        Me.DataGridDiffAPDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPDice.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDiffAPDice.Name = "DataGridDiffAPDice"
        Me.DataGridDiffAPDice.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDiffAPDice.TabIndex = 7
        Me.TabShannon.Controls.Add(Me.TabDUGUShannon)
        Me.TabShannon.Location = New System.Drawing.Point(4, 40)
        Me.TabShannon.Name = "TabShannon"
        Me.TabShannon.Size = New System.Drawing.Size(1001, 546)
        Me.TabShannon.TabIndex = 15
        Me.TabShannon.Text = "Shannon"
        Me.TabDUGUShannon.Controls.Add(Me.TabDUsh)
        Me.TabDUGUShannon.Controls.Add(Me.TabGUsh)
        Me.TabDUGUShannon.Location = New System.Drawing.Point(7, 6)
        Me.TabDUGUShannon.Name = "TabDUGUShannon"
        Me.TabDUGUShannon.SelectedIndex = 0
        Me.TabDUGUShannon.Size = New System.Drawing.Size(944, 538)
        Me.TabDUGUShannon.TabIndex = 2
        Me.TabDUsh.Controls.Add(Me.DataGridShannonDU)
        Me.TabDUsh.Location = New System.Drawing.Point(4, 22)
        Me.TabDUsh.Name = "TabDUsh"
        Me.TabDUsh.Size = New System.Drawing.Size(936, 512)
        Me.TabDUsh.TabIndex = 0
        Me.TabDUsh.Text = "DU"
        Me.DataGridShannonDU.DataMember = ""
        Me.DataGridShannonDU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridShannonDU.Location = New System.Drawing.Point(10, 30)
        Me.DataGridShannonDU.Name = "DataGridShannonDU"
        Me.DataGridShannonDU.Size = New System.Drawing.Size(925, 454)
        Me.DataGridShannonDU.TabIndex = 4
        Me.TabGUsh.Controls.Add(Me.DataGridShannonGU)
        Me.TabGUsh.Location = New System.Drawing.Point(4, 22)
        Me.TabGUsh.Name = "TabGUsh"
        Me.TabGUsh.Size = New System.Drawing.Size(936, 512)
        Me.TabGUsh.TabIndex = 1
        Me.TabGUsh.Text = "GU"
        Me.TabGUsh.Visible = False
        Me.DataGridShannonGU.DataMember = ""
        Me.DataGridShannonGU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridShannonGU.Location = New System.Drawing.Point(10, 30)
        Me.DataGridShannonGU.Name = "DataGridShannonGU"
        Me.DataGridShannonGU.Size = New System.Drawing.Size(888, 454)
        Me.DataGridShannonGU.TabIndex = 4
        Me.TabNei1973.Controls.Add(Me.DataGridNei1973)
        Me.TabNei1973.Location = New System.Drawing.Point(4, 40)
        Me.TabNei1973.Name = "TabNei1973"
        Me.TabNei1973.Size = New System.Drawing.Size(1001, 546)
        Me.TabNei1973.TabIndex = 1
        Me.TabNei1973.Text = "Nei's coefficient of differentiation (Nei, 1973) :"
        Me.TabNei1973.Visible = False
        Me.DataGridNei1973.DataMember = ""
        Me.DataGridNei1973.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridNei1973.Location = New System.Drawing.Point(8, 10)
        Me.DataGridNei1973.Name = "DataGridNei1973"
        Me.DataGridNei1973.Size = New System.Drawing.Size(752, 384)
        Me.DataGridNei1973.TabIndex = 0
        Me.Splitter2.Location = New System.Drawing.Point(0, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(1040, 718)
        Me.Splitter2.TabIndex = 0
        Me.Splitter2.TabStop = False
        Me.TabWithinPopulation.Controls.Add(Me.GroupWithinPopulation)
        Me.TabWithinPopulation.Controls.Add(Me.Splitter1)
        Me.TabWithinPopulation.Location = New System.Drawing.Point(4, 22)
        Me.TabWithinPopulation.Name = "TabWithinPopulation"
        Me.TabWithinPopulation.Size = New System.Drawing.Size(1017, 718)
        Me.TabWithinPopulation.TabIndex = 7
        Me.TabWithinPopulation.Text = "Diversity parameters"
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextKWd)
        Me.GroupWithinPopulation.Controls.Add(Me.lblKWd)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextKWj)
        Me.GroupWithinPopulation.Controls.Add(Me.lblKWj)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextKWm)
        Me.GroupWithinPopulation.Controls.Add(Me.lblKWm)
        Me.GroupWithinPopulation.Controls.Add(Me.cmdExel)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextSh1)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextADWd)
        Me.GroupWithinPopulation.Controls.Add(Me.lblADWd)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextADWj)
        Me.GroupWithinPopulation.Controls.Add(Me.lblADWj)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextADWsm)
        Me.GroupWithinPopulation.Controls.Add(Me.lblADWsm)
        Me.GroupWithinPopulation.Controls.Add(Me.lblG)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextG)
        Me.GroupWithinPopulation.Controls.Add(Me.lblE)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextE)
        Me.GroupWithinPopulation.Controls.Add(Me.lblSH2)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextSH2)
        Me.GroupWithinPopulation.Controls.Add(Me.lblSt)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextSt)
        Me.GroupWithinPopulation.Controls.Add(Me.lblK)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextK)
        Me.GroupWithinPopulation.Controls.Add(Me.lblSh)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextSh)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextSi)
        Me.GroupWithinPopulation.Controls.Add(Me.lblSi)
        Me.GroupWithinPopulation.Controls.Add(Me.lblHs)
        Me.GroupWithinPopulation.Controls.Add(Me.lblDiversityParameters)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextHs)
        Me.GroupWithinPopulation.Controls.Add(Me.DataGridDiversityParameters)
        Me.GroupWithinPopulation.Location = New System.Drawing.Point(2, 2)
        Me.GroupWithinPopulation.Name = "GroupWithinPopulation"
        Me.GroupWithinPopulation.Size = New System.Drawing.Size(1046, 696)
        Me.GroupWithinPopulation.TabIndex = 1
        Me.GroupWithinPopulation.TabStop = False
        Me.lblTextKWd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextKWd.ForeColor = System.Drawing.Color.Black
        Me.lblTextKWd.Location = New System.Drawing.Point(601, 535)
        Me.lblTextKWd.Name = "lblTextKWd"
        Me.lblTextKWd.Size = New System.Drawing.Size(152, 30)
        Me.lblTextKWd.TabIndex = 72
        Me.lblTextKWd.Text = "Obdefen diversity within(Dice Dissimilarity) ."
        Me.lblKWd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKWd.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblKWd.Location = New System.Drawing.Point(534, 535)
        Me.lblKWd.Name = "lblKWd"
        Me.lblKWd.Size = New System.Drawing.Size(67, 29)
        Me.lblKWd.TabIndex = 71
        Me.lblKWd.Text = "KWd -"
        Me.lblTextKWj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextKWj.ForeColor = System.Drawing.Color.Black
        Me.lblTextKWj.Location = New System.Drawing.Point(336, 535)
        Me.lblTextKWj.Name = "lblTextKWj"
        Me.lblTextKWj.Size = New System.Drawing.Size(154, 30)
        Me.lblTextKWj.TabIndex = 70
        Me.lblTextKWj.Text = "Obdefen diversity within(Jaccard Dissimilarity) ."
        Me.lblKWj.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKWj.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblKWj.Location = New System.Drawing.Point(271, 535)
        Me.lblKWj.Name = "lblKWj"
        Me.lblKWj.Size = New System.Drawing.Size(52, 29)
        Me.lblKWj.TabIndex = 69
        Me.lblKWj.Text = "KWj -"
        Me.lblTextKWm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextKWm.ForeColor = System.Drawing.Color.Black
        Me.lblTextKWm.Location = New System.Drawing.Point(93, 538)
        Me.lblTextKWm.Name = "lblTextKWm"
        Me.lblTextKWm.Size = New System.Drawing.Size(160, 30)
        Me.lblTextKWm.TabIndex = 68
        Me.lblTextKWm.Text = "Obdefen diversity within(simple mismatch) ."
        Me.lblKWm.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKWm.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblKWm.Location = New System.Drawing.Point(13, 538)
        Me.lblKWm.Name = "lblKWm"
        Me.lblKWm.Size = New System.Drawing.Size(80, 31)
        Me.lblKWm.TabIndex = 67
        Me.lblKWm.Text = "KWm -"
        Me.cmdExel.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdExel.ImageIndex = 0
        Me.cmdExel.ImageList = Me.ImageList1
        Me.cmdExel.Location = New System.Drawing.Point(680, 30)
        Me.cmdExel.Name = "cmdExel"
        Me.cmdExel.Size = New System.Drawing.Size(86, 25)
        Me.cmdExel.TabIndex = 62
        Me.cmdExel.Text = "Excel"
        Me.lblTextSh1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblTextSh1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTextSh1.Location = New System.Drawing.Point(95, 578)
        Me.lblTextSh1.Name = "lblTextSh1"
        Me.lblTextSh1.Size = New System.Drawing.Size(865, 39)
        Me.lblTextSh1.TabIndex = 43
        Me.lblTextSh1.Text = "If number of columns is less less than Log2(number of rows), then the Shannon norm" & _
    "alized estimate distorts actual diversity assessment"
        Me.lblTextADWd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextADWd.ForeColor = System.Drawing.Color.Black
        Me.lblTextADWd.Location = New System.Drawing.Point(601, 504)
        Me.lblTextADWd.Name = "lblTextADWd"
        Me.lblTextADWd.Size = New System.Drawing.Size(160, 35)
        Me.lblTextADWd.TabIndex = 42
        Me.lblTextADWd.Text = "Average dissimilarity within(Dice Dissimilarity) ."
        Me.lblADWd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblADWd.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblADWd.Location = New System.Drawing.Point(534, 504)
        Me.lblADWd.Name = "lblADWd"
        Me.lblADWd.Size = New System.Drawing.Size(67, 28)
        Me.lblADWd.TabIndex = 41
        Me.lblADWd.Text = "ADWd -"
        Me.lblTextADWj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextADWj.ForeColor = System.Drawing.Color.Black
        Me.lblTextADWj.Location = New System.Drawing.Point(336, 504)
        Me.lblTextADWj.Name = "lblTextADWj"
        Me.lblTextADWj.Size = New System.Drawing.Size(176, 35)
        Me.lblTextADWj.TabIndex = 40
        Me.lblTextADWj.Text = "Average dissimilarity within(Jaccard Dissimilarity) ."
        Me.lblADWj.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblADWj.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblADWj.Location = New System.Drawing.Point(271, 504)
        Me.lblADWj.Name = "lblADWj"
        Me.lblADWj.Size = New System.Drawing.Size(65, 28)
        Me.lblADWj.TabIndex = 39
        Me.lblADWj.Text = "ADWj -"
        Me.lblTextADWsm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextADWsm.ForeColor = System.Drawing.Color.Black
        Me.lblTextADWsm.Location = New System.Drawing.Point(93, 504)
        Me.lblTextADWsm.Name = "lblTextADWsm"
        Me.lblTextADWsm.Size = New System.Drawing.Size(167, 35)
        Me.lblTextADWsm.TabIndex = 38
        Me.lblTextADWsm.Text = "Average dissimilarity within(simple mismatch) ."
        Me.lblADWsm.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblADWsm.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblADWsm.Location = New System.Drawing.Point(13, 504)
        Me.lblADWsm.Name = "lblADWsm"
        Me.lblADWsm.Size = New System.Drawing.Size(87, 28)
        Me.lblADWsm.TabIndex = 37
        Me.lblADWsm.Text = "ADWsm -"
        Me.lblG.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblG.Location = New System.Drawing.Point(785, 480)
        Me.lblG.Name = "lblG"
        Me.lblG.Size = New System.Drawing.Size(39, 19)
        Me.lblG.TabIndex = 36
        Me.lblG.Text = "G -"
        Me.lblTextG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextG.ForeColor = System.Drawing.Color.Black
        Me.lblTextG.Location = New System.Drawing.Point(823, 482)
        Me.lblTextG.Name = "lblTextG"
        Me.lblTextG.Size = New System.Drawing.Size(144, 16)
        Me.lblTextG.TabIndex = 35
        Me.lblTextG.Text = "Gleason index of richness."
        Me.lblE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblE.Location = New System.Drawing.Point(785, 455)
        Me.lblE.Name = "lblE"
        Me.lblE.Size = New System.Drawing.Size(39, 22)
        Me.lblE.TabIndex = 34
        Me.lblE.Text = "E -"
        Me.lblTextE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextE.ForeColor = System.Drawing.Color.Black
        Me.lblTextE.Location = New System.Drawing.Point(823, 458)
        Me.lblTextE.Name = "lblTextE"
        Me.lblTextE.Size = New System.Drawing.Size(93, 16)
        Me.lblTextE.TabIndex = 33
        Me.lblTextE.Tag = ""
        Me.lblTextE.Text = "Evenness."
        Me.lblSH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSH2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSH2.Location = New System.Drawing.Point(534, 482)
        Me.lblSH2.Name = "lblSH2"
        Me.lblSH2.Size = New System.Drawing.Size(40, 22)
        Me.lblSH2.TabIndex = 32
        Me.lblSH2.Text = "SH -"
        Me.lblTextSH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextSH2.ForeColor = System.Drawing.Color.Black
        Me.lblTextSH2.Location = New System.Drawing.Point(601, 481)
        Me.lblTextSH2.Name = "lblTextSH2"
        Me.lblTextSH2.Size = New System.Drawing.Size(116, 16)
        Me.lblTextSH2.TabIndex = 31
        Me.lblTextSH2.Text = "Shannon Diversity."
        Me.lblSt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSt.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSt.Location = New System.Drawing.Point(534, 456)
        Me.lblSt.Name = "lblSt"
        Me.lblSt.Size = New System.Drawing.Size(39, 22)
        Me.lblSt.TabIndex = 30
        Me.lblSt.Text = "St -"
        Me.lblTextSt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextSt.ForeColor = System.Drawing.Color.Black
        Me.lblTextSt.Location = New System.Drawing.Point(601, 459)
        Me.lblTextSt.Name = "lblTextSt"
        Me.lblTextSt.Size = New System.Drawing.Size(92, 16)
        Me.lblTextSt.TabIndex = 29
        Me.lblTextSt.Text = "Stoddart index."
        Me.lblK.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblK.Location = New System.Drawing.Point(271, 479)
        Me.lblK.Name = "lblK"
        Me.lblK.Size = New System.Drawing.Size(32, 22)
        Me.lblK.TabIndex = 28
        Me.lblK.Text = "K -"
        Me.lblTextK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextK.ForeColor = System.Drawing.Color.Black
        Me.lblTextK.Location = New System.Drawing.Point(336, 482)
        Me.lblTextK.Name = "lblTextK"
        Me.lblTextK.Size = New System.Drawing.Size(101, 16)
        Me.lblTextK.TabIndex = 27
        Me.lblTextK.Text = "Obdefen index"
        Me.lblSh.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSh.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSh.Location = New System.Drawing.Point(271, 456)
        Me.lblSh.Name = "lblSh"
        Me.lblSh.Size = New System.Drawing.Size(39, 22)
        Me.lblSh.TabIndex = 26
        Me.lblSh.Text = "Sh -"
        Me.lblTextSh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextSh.ForeColor = System.Drawing.Color.Black
        Me.lblTextSh.Location = New System.Drawing.Point(336, 459)
        Me.lblTextSh.Name = "lblTextSh"
        Me.lblTextSh.Size = New System.Drawing.Size(176, 16)
        Me.lblTextSh.TabIndex = 25
        Me.lblTextSh.Text = "Normalized Shannon Diversity."
        Me.lblTextSi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextSi.ForeColor = System.Drawing.Color.Black
        Me.lblTextSi.Location = New System.Drawing.Point(93, 482)
        Me.lblTextSi.Name = "lblTextSi"
        Me.lblTextSi.Size = New System.Drawing.Size(136, 16)
        Me.lblTextSi.TabIndex = 24
        Me.lblTextSi.Text = "Simpson Diversity ."
        Me.lblSi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSi.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSi.Location = New System.Drawing.Point(13, 479)
        Me.lblSi.Name = "lblSi"
        Me.lblSi.Size = New System.Drawing.Size(40, 22)
        Me.lblSi.TabIndex = 21
        Me.lblSi.Text = "Si -"
        Me.lblHs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHs.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblHs.Location = New System.Drawing.Point(13, 456)
        Me.lblHs.Name = "lblHs"
        Me.lblHs.Size = New System.Drawing.Size(40, 19)
        Me.lblHs.TabIndex = 20
        Me.lblHs.Text = "Hs -"
        Me.lblDiversityParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiversityParameters.ForeColor = System.Drawing.Color.Blue
        Me.lblDiversityParameters.Location = New System.Drawing.Point(369, 8)
        Me.lblDiversityParameters.Name = "lblDiversityParameters"
        Me.lblDiversityParameters.Size = New System.Drawing.Size(272, 24)
        Me.lblDiversityParameters.TabIndex = 19
        Me.lblDiversityParameters.Text = "Diversity parameters"
        Me.lblTextHs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextHs.ForeColor = System.Drawing.Color.Black
        Me.lblTextHs.Location = New System.Drawing.Point(93, 459)
        Me.lblTextHs.Name = "lblTextHs"
        Me.lblTextHs.Size = New System.Drawing.Size(136, 15)
        Me.lblTextHs.TabIndex = 18
        Me.lblTextHs.Text = "Nei Diversity"
        Me.DataGridDiversityParameters.DataMember = ""
        Me.DataGridDiversityParameters.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiversityParameters.Location = New System.Drawing.Point(8, 61)
        Me.DataGridDiversityParameters.Name = "DataGridDiversityParameters"
        Me.DataGridDiversityParameters.Size = New System.Drawing.Size(947, 351)
        Me.DataGridDiversityParameters.TabIndex = 17
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1087, 718)
        Me.Splitter1.TabIndex = 0
        Me.Splitter1.TabStop = False
        Me.TabFilesComment.Controls.Add(Me.GroupBoxFilesComment)
        Me.TabFilesComment.Controls.Add(Me.Splitter3)
        Me.TabFilesComment.Location = New System.Drawing.Point(4, 22)
        Me.TabFilesComment.Name = "TabFilesComment"
        Me.TabFilesComment.Size = New System.Drawing.Size(1017, 718)
        Me.TabFilesComment.TabIndex = 9
        Me.TabFilesComment.Text = "Files Comment"
        Me.GroupBoxFilesComment.Controls.Add(Me.cmdExcelFileComment)
        Me.GroupBoxFilesComment.Controls.Add(Me.lblM105483)
        Me.GroupBoxFilesComment.Controls.Add(Me.DataGridFilesComment)
        Me.GroupBoxFilesComment.Location = New System.Drawing.Point(2, 2)
        Me.GroupBoxFilesComment.Name = "GroupBoxFilesComment"
        Me.GroupBoxFilesComment.Size = New System.Drawing.Size(934, 441)
        Me.GroupBoxFilesComment.TabIndex = 1
        Me.GroupBoxFilesComment.TabStop = False
        Me.cmdExcelFileComment.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExcelFileComment.ImageIndex = 0
        Me.cmdExcelFileComment.ImageList = Me.ImageList1
        Me.cmdExcelFileComment.Location = New System.Drawing.Point(832, 16)
        Me.cmdExcelFileComment.Name = "cmdExcelFileComment"
        Me.cmdExcelFileComment.Size = New System.Drawing.Size(86, 25)
        Me.cmdExcelFileComment.TabIndex = 62
        Me.cmdExcelFileComment.Text = "Excel"
        Me.lblM105483.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM105483.ForeColor = System.Drawing.Color.Blue
        Me.lblM105483.Location = New System.Drawing.Point(369, 8)
        Me.lblM105483.Name = "lblM105483"
        Me.lblM105483.Size = New System.Drawing.Size(368, 24)
        Me.lblM105483.TabIndex = 10
        Me.lblM105483.Text = "M115843"
        Me.DataGridFilesComment.DataMember = ""
        Me.DataGridFilesComment.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridFilesComment.Location = New System.Drawing.Point(8, 61)
        Me.DataGridFilesComment.Name = "DataGridFilesComment"
        Me.DataGridFilesComment.Size = New System.Drawing.Size(760, 392)
        Me.DataGridFilesComment.TabIndex = 0
        Me.Splitter3.Location = New System.Drawing.Point(0, 0)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(968, 718)
        Me.Splitter3.TabIndex = 0
        Me.Splitter3.TabStop = False
        Me.TabPageComparisonOfDifferentials.Controls.Add(Me.GroupComparisonOfDiff)
        Me.TabPageComparisonOfDifferentials.Location = New System.Drawing.Point(4, 22)
        Me.TabPageComparisonOfDifferentials.Name = "TabPageComparisonOfDifferentials"
        Me.TabPageComparisonOfDifferentials.Size = New System.Drawing.Size(1017, 718)
        Me.TabPageComparisonOfDifferentials.TabIndex = 6
        Me.TabPageComparisonOfDifferentials.Text = "Comparison of differentials"
        Me.GroupComparisonOfDiff.Controls.Add(Me.lblM105481)
        Me.GroupComparisonOfDiff.Controls.Add(Me.cmdExcelComparisonOfDifferentials)
        Me.GroupComparisonOfDiff.Controls.Add(Me.GroupBox1)
        Me.GroupComparisonOfDiff.Controls.Add(Me.DataGridComparisonOfDiff)
        Me.GroupComparisonOfDiff.Location = New System.Drawing.Point(2, 2)
        Me.GroupComparisonOfDiff.Name = "GroupComparisonOfDiff"
        Me.GroupComparisonOfDiff.Size = New System.Drawing.Size(1008, 624)
        Me.GroupComparisonOfDiff.TabIndex = 0
        Me.GroupComparisonOfDiff.TabStop = False
        Me.GroupComparisonOfDiff.Text = "Comparison Of Differentials"
        Me.lblM105481.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM105481.ForeColor = System.Drawing.Color.Blue
        Me.lblM105481.Location = New System.Drawing.Point(369, 8)
        Me.lblM105481.Name = "lblM105481"
        Me.lblM105481.Size = New System.Drawing.Size(351, 20)
        Me.lblM105481.TabIndex = 60
        Me.lblM105481.Text = "M115841"
        Me.cmdExcelComparisonOfDifferentials.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdExcelComparisonOfDifferentials.ImageIndex = 0
        Me.cmdExcelComparisonOfDifferentials.ImageList = Me.ImageList1
        Me.cmdExcelComparisonOfDifferentials.Location = New System.Drawing.Point(868, 30)
        Me.cmdExcelComparisonOfDifferentials.Name = "cmdExcelComparisonOfDifferentials"
        Me.cmdExcelComparisonOfDifferentials.Size = New System.Drawing.Size(85, 25)
        Me.cmdExcelComparisonOfDifferentials.TabIndex = 59
        Me.cmdExcelComparisonOfDifferentials.Text = "Excel"
        Me.GroupBox1.Controls.Add(Me.ChkSquare1)
        Me.GroupBox1.Controls.Add(Me.rdoCorrelation)
        Me.GroupBox1.Controls.Add(Me.lblCorrelation)
        Me.GroupBox1.Controls.Add(Me.rdoAssociation)
        Me.GroupBox1.Controls.Add(Me.lblAssociation)
        Me.GroupBox1.Controls.Add(Me.rdoBoth)
        Me.GroupBox1.Controls.Add(Me.lblBoth)
        Me.GroupBox1.Location = New System.Drawing.Point(373, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(486, 34)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.ChkSquare1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkSquare1.Location = New System.Drawing.Point(6, 11)
        Me.ChkSquare1.Name = "ChkSquare1"
        Me.ChkSquare1.Size = New System.Drawing.Size(153, 16)
        Me.ChkSquare1.TabIndex = 14
        Me.ChkSquare1.Text = "Square"
        Me.rdoCorrelation.Location = New System.Drawing.Point(378, 12)
        Me.rdoCorrelation.Name = "rdoCorrelation"
        Me.rdoCorrelation.Size = New System.Drawing.Size(16, 16)
        Me.rdoCorrelation.TabIndex = 11
        Me.rdoCorrelation.Text = "RadioButton1"
        Me.lblCorrelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCorrelation.Location = New System.Drawing.Point(293, 12)
        Me.lblCorrelation.Name = "lblCorrelation"
        Me.lblCorrelation.Size = New System.Drawing.Size(72, 16)
        Me.lblCorrelation.TabIndex = 10
        Me.lblCorrelation.Text = "Correlation :"
        Me.rdoAssociation.Checked = True
        Me.rdoAssociation.Location = New System.Drawing.Point(259, 12)
        Me.rdoAssociation.Name = "rdoAssociation"
        Me.rdoAssociation.Size = New System.Drawing.Size(16, 16)
        Me.rdoAssociation.TabIndex = 9
        Me.rdoAssociation.TabStop = True
        Me.lblAssociation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblAssociation.Location = New System.Drawing.Point(172, 12)
        Me.lblAssociation.Name = "lblAssociation"
        Me.lblAssociation.Size = New System.Drawing.Size(72, 16)
        Me.lblAssociation.TabIndex = 8
        Me.lblAssociation.Text = "Association :"
        Me.rdoBoth.Location = New System.Drawing.Point(457, 12)
        Me.rdoBoth.Name = "rdoBoth"
        Me.rdoBoth.Size = New System.Drawing.Size(12, 16)
        Me.rdoBoth.TabIndex = 7
        Me.rdoBoth.Text = "RadioButton1"
        Me.lblBoth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblBoth.Location = New System.Drawing.Point(407, 12)
        Me.lblBoth.Name = "lblBoth"
        Me.lblBoth.Size = New System.Drawing.Size(39, 16)
        Me.lblBoth.TabIndex = 6
        Me.lblBoth.Text = "Both :"
        Me.DataGridComparisonOfDiff.DataMember = ""
        Me.DataGridComparisonOfDiff.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridComparisonOfDiff.Location = New System.Drawing.Point(8, 61)
        Me.DataGridComparisonOfDiff.Name = "DataGridComparisonOfDiff"
        Me.DataGridComparisonOfDiff.Size = New System.Drawing.Size(952, 304)
        Me.DataGridComparisonOfDiff.TabIndex = 0
        Me.TabPageVirulenceFreguency.Controls.Add(Me.GroupVirulenceFrequency)
        Me.TabPageVirulenceFreguency.Location = New System.Drawing.Point(4, 22)
        Me.TabPageVirulenceFreguency.Name = "TabPageVirulenceFreguency"
        Me.TabPageVirulenceFreguency.Size = New System.Drawing.Size(1017, 718)
        Me.TabPageVirulenceFreguency.TabIndex = 4
        Me.TabPageVirulenceFreguency.Text = "Virulence freguency"
        Me.GroupVirulenceFrequency.Controls.Add(Me.cmdExcel2)
        Me.GroupVirulenceFrequency.Controls.Add(Me.cmdAverage1)
        Me.GroupVirulenceFrequency.Controls.Add(Me.cmdAverageSE1)
        Me.GroupVirulenceFrequency.Controls.Add(Me.DataGridVirulenceFrequency)
        Me.GroupVirulenceFrequency.Controls.Add(Me.lblVirulenceFrequency)
        Me.GroupVirulenceFrequency.Location = New System.Drawing.Point(2, 2)
        Me.GroupVirulenceFrequency.Name = "GroupVirulenceFrequency"
        Me.GroupVirulenceFrequency.Size = New System.Drawing.Size(992, 609)
        Me.GroupVirulenceFrequency.TabIndex = 1
        Me.GroupVirulenceFrequency.TabStop = False
        Me.GroupVirulenceFrequency.Text = "Virulence frequency"
        Me.cmdExcel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExcel2.ImageIndex = 0
        Me.cmdExcel2.ImageList = Me.ImageList1
        Me.cmdExcel2.Location = New System.Drawing.Point(887, 30)
        Me.cmdExcel2.Name = "cmdExcel2"
        Me.cmdExcel2.Size = New System.Drawing.Size(86, 25)
        Me.cmdExcel2.TabIndex = 61
        Me.cmdExcel2.Text = "Excel"
        Me.cmdAverage1.ImageList = Me.ImageList1
        Me.cmdAverage1.Location = New System.Drawing.Point(790, 30)
        Me.cmdAverage1.Name = "cmdAverage1"
        Me.cmdAverage1.Size = New System.Drawing.Size(86, 25)
        Me.cmdAverage1.TabIndex = 60
        Me.cmdAverage1.Text = "Average"
        Me.cmdAverageSE1.Location = New System.Drawing.Point(690, 30)
        Me.cmdAverageSE1.Name = "cmdAverageSE1"
        Me.cmdAverageSE1.Size = New System.Drawing.Size(86, 25)
        Me.cmdAverageSE1.TabIndex = 59
        Me.cmdAverageSE1.Text = "Average + SE"
        Me.DataGridVirulenceFrequency.DataMember = ""
        Me.DataGridVirulenceFrequency.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridVirulenceFrequency.Location = New System.Drawing.Point(8, 61)
        Me.DataGridVirulenceFrequency.Name = "DataGridVirulenceFrequency"
        Me.DataGridVirulenceFrequency.Size = New System.Drawing.Size(968, 294)
        Me.DataGridVirulenceFrequency.TabIndex = 13
        Me.lblVirulenceFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVirulenceFrequency.ForeColor = System.Drawing.Color.Blue
        Me.lblVirulenceFrequency.Location = New System.Drawing.Point(369, 8)
        Me.lblVirulenceFrequency.Name = "lblVirulenceFrequency"
        Me.lblVirulenceFrequency.Size = New System.Drawing.Size(288, 24)
        Me.lblVirulenceFrequency.TabIndex = 12
        '
        'DataGridComparisonOfDiffSD
        '
        Me.DataGridComparisonOfDiffSD.DataMember = ""
        Me.DataGridComparisonOfDiffSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridComparisonOfDiffSD.Name = "DataGridComparisonOfDiffSD"
        '
        'DataGridDADDiceSD
        '
        Me.DataGridDADDiceSD.DataMember = ""
        Me.DataGridDADDiceSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADDiceSD.Name = "DataGridDADDiceSD"
        '
        'DataGridDADJaccardSD
        '
        Me.DataGridDADJaccardSD.DataMember = ""
        Me.DataGridDADJaccardSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADJaccardSD.Name = "DataGridDADJaccardSD"
        '
        'DataGridDADSimpleSD
        '
        Me.DataGridDADSimpleSD.DataMember = ""
        Me.DataGridDADSimpleSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADSimpleSD.Name = "DataGridDADSimpleSD"
        '
        'DataGridDiffAPDiceSD
        '
        Me.DataGridDiffAPDiceSD.DataMember = ""
        Me.DataGridDiffAPDiceSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPDiceSD.Name = "DataGridDiffAPDiceSD"
        '
        'DataGridDiffAPJaccardSD
        '
        Me.DataGridDiffAPJaccardSD.DataMember = ""
        Me.DataGridDiffAPJaccardSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPJaccardSD.Name = "DataGridDiffAPJaccardSD"
        '
        'DataGridDiffAPSimpleSD
        '
        Me.DataGridDiffAPSimpleSD.DataMember = ""
        Me.DataGridDiffAPSimpleSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPSimpleSD.Name = "DataGridDiffAPSimpleSD"
        '
        'DataGridKBDiceSD
        '
        Me.DataGridKBDiceSD.DataMember = ""
        Me.DataGridKBDiceSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBDiceSD.Name = "DataGridKBDiceSD"
        '
        'DataGridKBJaccardSD
        '
        Me.DataGridKBJaccardSD.DataMember = ""
        Me.DataGridKBJaccardSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBJaccardSD.Name = "DataGridKBJaccardSD"
        '
        'DataGridKBSimpleSD
        '
        Me.DataGridKBSimpleSD.DataMember = ""
        Me.DataGridKBSimpleSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBSimpleSD.Name = "DataGridKBSimpleSD"
        '
        'DataGridNei1972SD
        '
        Me.DataGridNei1972SD.DataMember = ""
        Me.DataGridNei1972SD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridNei1972SD.Name = "DataGridNei1972SD"
        '
        'DataGridNei1973SD
        '
        Me.DataGridNei1973SD.DataMember = ""
        Me.DataGridNei1973SD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridNei1973SD.Name = "DataGridNei1973SD"
        '
        'DataGridObdefenGstDUDiceSD
        '
        Me.DataGridObdefenGstDUDiceSD.DataMember = ""
        Me.DataGridObdefenGstDUDiceSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUDiceSD.Name = "DataGridObdefenGstDUDiceSD"
        '
        'DataGridObdefenGstDUJaccardSD
        '
        Me.DataGridObdefenGstDUJaccardSD.DataMember = ""
        Me.DataGridObdefenGstDUJaccardSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUJaccardSD.Name = "DataGridObdefenGstDUJaccardSD"
        '
        'DataGridObdefenGstDUSimpleSD
        '
        Me.DataGridObdefenGstDUSimpleSD.DataMember = ""
        Me.DataGridObdefenGstDUSimpleSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUSimpleSD.Name = "DataGridObdefenGstDUSimpleSD"
        '
        'DataGridObdefenGstGUDiceSD
        '
        Me.DataGridObdefenGstGUDiceSD.DataMember = ""
        Me.DataGridObdefenGstGUDiceSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUDiceSD.Name = "DataGridObdefenGstGUDiceSD"
        '
        'DataGridObdefenGstGUJaccardSD
        '
        Me.DataGridObdefenGstGUJaccardSD.DataMember = ""
        Me.DataGridObdefenGstGUJaccardSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUJaccardSD.Name = "DataGridObdefenGstGUJaccardSD"
        '
        'DataGridObdefenGstGUSimpleSD
        '
        Me.DataGridObdefenGstGUSimpleSD.DataMember = ""
        Me.DataGridObdefenGstGUSimpleSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUSimpleSD.Name = "DataGridObdefenGstGUSimpleSD"
        '
        'DataGridObdefenLeonardSD
        '
        Me.DataGridObdefenLeonardSD.DataMember = ""
        Me.DataGridObdefenLeonardSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenLeonardSD.Name = "DataGridObdefenLeonardSD"
        '
        'DataGridRogersSD
        '
        Me.DataGridRogersSD.DataMember = ""
        Me.DataGridRogersSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridRogersSD.Name = "DataGridRogersSD"
        '
        'DataGridShannonDUSD
        '
        Me.DataGridShannonDUSD.DataMember = ""
        Me.DataGridShannonDUSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridShannonDUSD.Name = "DataGridShannonDUSD"
        '
        'DataGridShannonGUSD
        '
        Me.DataGridShannonGUSD.DataMember = ""
        Me.DataGridShannonGUSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridShannonGUSD.Name = "DataGridShannonGUSD"
        '
        'DataGridSimpsonDUSD
        '
        Me.DataGridSimpsonDUSD.DataMember = ""
        Me.DataGridSimpsonDUSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridSimpsonDUSD.Name = "DataGridSimpsonDUSD"
        '
        'DataGridSimpsonGUSD
        '
        Me.DataGridSimpsonGUSD.DataMember = ""
        Me.DataGridSimpsonGUSD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridSimpsonGUSD.Name = "DataGridSimpsonGUSD"
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(8, 330)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(480, 280)
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Original data"
        '
        'GroupBoxResampledData
        '
        Me.GroupBoxResampledData.Location = New System.Drawing.Point(498, 330)
        Me.GroupBoxResampledData.Name = "GroupBoxResampledData"
        Me.GroupBoxResampledData.Size = New System.Drawing.Size(470, 280)
        Me.GroupBoxResampledData.TabStop = False
        Me.GroupBoxResampledData.Text = "Resampled data"
        '
        'DataViralenceComplexityAverage
        '
        Me.DataViralenceComplexityAverage.DataMember = ""
        Me.DataViralenceComplexityAverage.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataViralenceComplexityAverage.Name = "DataViralenceComplexityAverage"
        Me.DataViralenceComplexityAverage.Location = New System.Drawing.Point(10, 15)
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(8, 460)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(960, 150)
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = ""
        '
        'cmdAverage
        '
        Me.cmdAverage.Location = New System.Drawing.Point(588, 30)
        Me.cmdAverage.Name = "cmdAverage"
        Me.cmdAverage.Size = New System.Drawing.Size(86, 25)
        Me.cmdAverage.Text = "Average"
        '
        'cmdAverageSE
        '
        Me.cmdAverageSE.Location = New System.Drawing.Point(466, 30)
        Me.cmdAverageSE.Name = "cmdAverageSE"
        Me.cmdAverageSE.Size = New System.Drawing.Size(117, 25)
        Me.cmdAverageSE.Text = "Average + SE"
        Me.GroupComparisonOfDiff.Controls.Add(Me.DataGridComparisonOfDiffSD)
        Me.TabDADDice.Controls.Add(Me.DataGridDADDiceSD)
        Me.TabDADJaccard.Controls.Add(Me.DataGridDADJaccardSD)
        Me.TabDADSimple.Controls.Add(Me.DataGridDADSimpleSD)
        Me.TabDiffDice.Controls.Add(Me.DataGridDiffAPDiceSD)
        Me.TabDiffJaccard.Controls.Add(Me.DataGridDiffAPJaccardSD)
        Me.TabDiffSimple.Controls.Add(Me.DataGridDiffAPSimpleSD)
        Me.TabKBDice.Controls.Add(Me.DataGridKBDiceSD)
        Me.TabKBJaccard.Controls.Add(Me.DataGridKBJaccardSD)
        Me.TabKBSimple.Controls.Add(Me.DataGridKBSimpleSD)
        Me.TabNei1972.Controls.Add(Me.DataGridNei1972SD)
        Me.TabNei1973.Controls.Add(Me.DataGridNei1973SD)
        Me.TabDUDice.Controls.Add(Me.DataGridObdefenGstDUDiceSD)
        Me.TabDUJaccard.Controls.Add(Me.DataGridObdefenGstDUJaccardSD)
        Me.TabDUSimple.Controls.Add(Me.DataGridObdefenGstDUSimpleSD)
        Me.TabGUDice.Controls.Add(Me.DataGridObdefenGstGUDiceSD)
        Me.TabGUJaccard.Controls.Add(Me.DataGridObdefenGstGUJaccardSD)
        Me.TabGUSimple.Controls.Add(Me.DataGridObdefenGstGUSimpleSD)
        Me.TabObdefenLeonard.Controls.Add(Me.DataGridObdefenLeonardSD)
        Me.TabRogersDestance.Controls.Add(Me.DataGridRogersSD)
        Me.TabDUsh.Controls.Add(Me.DataGridShannonDUSD)
        Me.TabGUsh.Controls.Add(Me.DataGridShannonGUSD)
        Me.TabDUsi.Controls.Add(Me.DataGridSimpsonDUSD)
        Me.TabGUsi.Controls.Add(Me.DataGridSimpsonGUSD)
        Me.GroupOneFile.Controls.Add(Me.GroupBox4)
        Me.GroupOneFile.Controls.Add(Me.GroupBoxResampledData)
        Me.GroupBoxResampledData.Controls.Add(Me.DataViralenceComplexityAverage)
        Me.GroupWithinPopulation.Controls.Add(Me.GroupBox2)
        Me.GroupWithinPopulation.Controls.Add(Me.cmdAverage)
        Me.GroupWithinPopulation.Controls.Add(Me.cmdAverageSE)
        Me.GroupOneFile.Controls.Add(Me.lblFiles)
        Me.GroupOneFile.Controls.Add(Me.cboListFileView)
        Me.TabDiffAP.Controls.Add(Me.TabDissimilarityCoefficients)
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1025, 744)
        Me.Controls.Add(Me.TabFrequ)
        Me.Name = "frmDataEntry"
        Me.Text = "frmDataEntry"
        Me.TabFrequ.ResumeLayout(False)
        Me.TabFields.ResumeLayout(False)
        Me.TabFields.PerformLayout()
        Me.GroupIndex.ResumeLayout(False)
        Me.TabFreguencyOfPhenotypes.ResumeLayout(False)
        Me.GroupOneFile.ResumeLayout(False)
        CType(Me.DataViralenceComplexity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridMatrixOne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBetweenPopulationDeversity.ResumeLayout(False)
        Me.GroupDistanceParamBetweenSamples.ResumeLayout(False)
        Me.TabBetweenPopDiv.ResumeLayout(False)
        Me.TabNei1972.ResumeLayout(False)
        CType(Me.DataGridNei1972, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabObdefenGST.ResumeLayout(False)
        Me.TabDUGU.ResumeLayout(False)
        Me.TabKWDU.ResumeLayout(False)
        Me.TabDU.ResumeLayout(False)
        Me.TabDUSimple.ResumeLayout(False)
        CType(Me.DataGridObdefenGstDUSimple, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDUJaccard.ResumeLayout(False)
        CType(Me.DataGridObdefenGstDUJaccard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDUDice.ResumeLayout(False)
        CType(Me.DataGridObdefenGstDUDice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabKWGU.ResumeLayout(False)
        Me.TabGU.ResumeLayout(False)
        Me.TabGUSimple.ResumeLayout(False)
        CType(Me.DataGridObdefenGstGUSimple, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGUJaccard.ResumeLayout(False)
        CType(Me.DataGridObdefenGstGUJaccard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGUDice.ResumeLayout(False)
        CType(Me.DataGridObdefenGstGUDice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabObdefenLeonard.ResumeLayout(False)
        CType(Me.DataGridObdefenLeonard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabObdefenKB.ResumeLayout(False)
        Me.TabKB.ResumeLayout(False)
        Me.TabKBSimple.ResumeLayout(False)
        CType(Me.DataGridKBSimple, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabKBJaccard.ResumeLayout(False)
        CType(Me.DataGridKBJaccard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabKBDice.ResumeLayout(False)
        CType(Me.DataGridKBDice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSimpson.ResumeLayout(False)
        Me.TabDUGUSimpson.ResumeLayout(False)
        Me.TabDUsi.ResumeLayout(False)
        CType(Me.DataGridSimpsonDU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGUsi.ResumeLayout(False)
        CType(Me.DataGridSimpsonGU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabObdefenDAD.ResumeLayout(False)
        Me.TabDAD.ResumeLayout(False)
        Me.TabDADSimple.ResumeLayout(False)
        CType(Me.DataGridDADSimple, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDADJaccard.ResumeLayout(False)
        CType(Me.DataGridDADJaccard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDADDice.ResumeLayout(False)
        CType(Me.DataGridDADDice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabRogersDestance.ResumeLayout(False)
        CType(Me.DataGridRogers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiffAP.ResumeLayout(False)
        Me.TabDissimilarityCoefficients.ResumeLayout(False)
        Me.TabDiffSimple.ResumeLayout(False)
        CType(Me.DataGridDiffAPSimple, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiffJaccard.ResumeLayout(False)
        CType(Me.DataGridDiffAPJaccard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiffDice.ResumeLayout(False)
        CType(Me.DataGridDiffAPDice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabShannon.ResumeLayout(False)
        Me.TabDUGUShannon.ResumeLayout(False)
        Me.TabDUsh.ResumeLayout(False)
        CType(Me.DataGridShannonDU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGUsh.ResumeLayout(False)
        CType(Me.DataGridShannonGU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabNei1973.ResumeLayout(False)
        CType(Me.DataGridNei1973, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabWithinPopulation.ResumeLayout(False)
        Me.GroupWithinPopulation.ResumeLayout(False)
        CType(Me.DataGridDiversityParameters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFilesComment.ResumeLayout(False)
        Me.GroupBoxFilesComment.ResumeLayout(False)
        CType(Me.DataGridFilesComment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageComparisonOfDifferentials.ResumeLayout(False)
        Me.GroupComparisonOfDiff.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridComparisonOfDiff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageVirulenceFreguency.ResumeLayout(False)
        Me.GroupVirulenceFrequency.ResumeLayout(False)
        CType(Me.DataGridVirulenceFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridComparisonOfDiffSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDADDiceSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDADJaccardSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDADSimpleSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiffAPDiceSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiffAPJaccardSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiffAPSimpleSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridKBDiceSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridKBJaccardSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridKBSimpleSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridNei1972SD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridNei1973SD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstDUDiceSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstDUJaccardSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstDUSimpleSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstGUDiceSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstGUJaccardSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstGUSimpleSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenLeonardSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridRogersSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridShannonDUSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridShannonGUSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridSimpsonDUSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridSimpsonGUSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataViralenceComplexityAverage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
