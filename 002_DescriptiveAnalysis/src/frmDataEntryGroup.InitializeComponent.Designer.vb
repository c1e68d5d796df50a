Partial Class frmDataEntryGroup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabFrequ = New System.Windows.Forms.TabControl()
        Me.TabFields = New System.Windows.Forms.TabPage()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.lblM117840 = New System.Windows.Forms.Label()
        Me.lblDescriptiveFile = New System.Windows.Forms.Label()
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
        Me.TabPageComparisonOfPhenotypes = New System.Windows.Forms.TabPage()
        Me.GroupMoreFiles = New System.Windows.Forms.GroupBox()
        Me.lblM115846 = New System.Windows.Forms.Label()
        Me.lblGridMatrixOne2 = New System.Windows.Forms.Label()
        Me.lblGridMatrixOne1 = New System.Windows.Forms.Label()
        Me.DataGridMatrixOne2 = New System.Windows.Forms.DataGrid()
        Me.DataGridMatrixOne1 = New System.Windows.Forms.DataGrid()
        Me.cmdExcelComparisonOfIndividuals = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ChkSquare = New System.Windows.Forms.CheckBox()
        Me.lblM115842 = New System.Windows.Forms.Label()
        Me.cboDissimilarity = New System.Windows.Forms.ComboBox()
        Me.lblDissimilarityMeasure = New System.Windows.Forms.Label()
        Me.lblFiles = New System.Windows.Forms.Label()
        Me.DataMatrixDissimilarity = New System.Windows.Forms.DataGrid()
        Me.cboListFileView = New System.Windows.Forms.ComboBox()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.TabFreguencyOfPhenotypes = New System.Windows.Forms.TabPage()
        Me.GroupOneFile = New System.Windows.Forms.GroupBox()
        Me.cmdExcel1 = New System.Windows.Forms.Button()
        Me.cmdAverage = New System.Windows.Forms.Button()
        Me.cmdAverageSE = New System.Windows.Forms.Button()
        Me.lblVirulenceComplexity = New System.Windows.Forms.Label()
        Me.DataVirulenceComplexity = New System.Windows.Forms.DataGrid()
        Me.lblFreguencyOfPhenotypes = New System.Windows.Forms.Label()
        Me.DataGridMatrixOne = New System.Windows.Forms.DataGrid()
        Me.TabBetweenPopulationDeversity = New System.Windows.Forms.TabPage()
        Me.GroupDistanceParamBetweenSamples = New System.Windows.Forms.GroupBox()
        Me.lblM115844 = New System.Windows.Forms.Label()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.ChkSquare2 = New System.Windows.Forms.CheckBox()
        Me.cmdDistanceParametersBetweenSamples = New System.Windows.Forms.Button()
        Me.TabBetweenPopDiv = New System.Windows.Forms.TabControl()
        Me.TabNei1972 = New System.Windows.Forms.TabPage()
        Me.DataGridNei1972 = New System.Windows.Forms.DataGrid()
        Me.TabObdefenGST = New System.Windows.Forms.TabPage()
        Me.TabDUGU = New System.Windows.Forms.TabControl()
        Me.TabKWDU = New System.Windows.Forms.TabPage()
        Me.TabDU = New System.Windows.Forms.TabControl()
        Me.TabDUSimple = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstDUm = New System.Windows.Forms.DataGrid()
        Me.TabDUJaccard = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstDUj = New System.Windows.Forms.DataGrid()
        Me.TabDUDice = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstDUd = New System.Windows.Forms.DataGrid()
        Me.TabKWGU = New System.Windows.Forms.TabPage()
        Me.TabGU = New System.Windows.Forms.TabControl()
        Me.TabGUSimple = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstGUm = New System.Windows.Forms.DataGrid()
        Me.TabGUJaccard = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstGUj = New System.Windows.Forms.DataGrid()
        Me.TabGUDice = New System.Windows.Forms.TabPage()
        Me.DataGridObdefenGstGUd = New System.Windows.Forms.DataGrid()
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
        Me.TabDADDise = New System.Windows.Forms.TabPage()
        Me.DataGridDADDice = New System.Windows.Forms.DataGrid()
        Me.TabRogersDestance = New System.Windows.Forms.TabPage()
        Me.DataGridRogers = New System.Windows.Forms.DataGrid()
        Me.TabDiffAP = New System.Windows.Forms.TabPage()
        Me.TabDif = New System.Windows.Forms.TabControl()
        Me.TabDiff = New System.Windows.Forms.TabPage()
        Me.TabDissimilarityCoefficients = New System.Windows.Forms.TabControl()
        Me.TabDiffSimple = New System.Windows.Forms.TabPage()
        Me.DataGridDiffAPSimple = New System.Windows.Forms.DataGrid()
        Me.TabDiffJaccard = New System.Windows.Forms.TabPage()
        Me.DataGridDiffAPJaccard = New System.Windows.Forms.DataGrid()
        Me.TabDiffDice = New System.Windows.Forms.TabPage()
        Me.DataGridDiffAPDice = New System.Windows.Forms.DataGrid()
        Me.TabDiffMove = New System.Windows.Forms.TabPage()
        Me.TabDissimilarityCoefficientsMove = New System.Windows.Forms.TabControl()
        Me.TabDiffSimpleMove = New System.Windows.Forms.TabPage()
        Me.DataGridDiffAPSimpleMove = New System.Windows.Forms.DataGrid()
        Me.TabDiffJaccardMove = New System.Windows.Forms.TabPage()
        Me.DataGridDiffAPJaccardMove = New System.Windows.Forms.DataGrid()
        Me.TabDiffDiceMove = New System.Windows.Forms.TabPage()
        Me.DataGridDiffAPDiceMove = New System.Windows.Forms.DataGrid()
        Me.TabDiffMoveMin = New System.Windows.Forms.TabPage()
        Me.TabDissimilarityCoefficientsMoveMin = New System.Windows.Forms.TabControl()
        Me.TabDiffSimpleMoveMin = New System.Windows.Forms.TabPage()
        Me.DataGridDiffAPSimpleMoveMin = New System.Windows.Forms.DataGrid()
        Me.TabDiffJaccardMoveMin = New System.Windows.Forms.TabPage()
        Me.DataGridDiffAPJaccardMoveMin = New System.Windows.Forms.DataGrid()
        Me.TabDiffDiceMoveMin = New System.Windows.Forms.TabPage()
        Me.DataGridDiffAPDiceMoveMin = New System.Windows.Forms.DataGrid()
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
        Me.cmdDiversityParameters = New System.Windows.Forms.Button()
        Me.lblText = New System.Windows.Forms.Label()
        Me.lblTextADWd = New System.Windows.Forms.Label()
        Me.lblADWd = New System.Windows.Forms.Label()
        Me.lblTextADWi = New System.Windows.Forms.Label()
        Me.lblADWi = New System.Windows.Forms.Label()
        Me.lblTextAD = New System.Windows.Forms.Label()
        Me.lblAD = New System.Windows.Forms.Label()
        Me.lblG = New System.Windows.Forms.Label()
        Me.lblTextG = New System.Windows.Forms.Label()
        Me.lblE = New System.Windows.Forms.Label()
        Me.lblTextE = New System.Windows.Forms.Label()
        Me.lblSH1 = New System.Windows.Forms.Label()
        Me.lblTextSH1 = New System.Windows.Forms.Label()
        Me.lblSt = New System.Windows.Forms.Label()
        Me.lblTextSt = New System.Windows.Forms.Label()
        Me.lblKd = New System.Windows.Forms.Label()
        Me.lblTextKd = New System.Windows.Forms.Label()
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
        Me.lblM115843 = New System.Windows.Forms.Label()
        Me.DataGridFilesComment = New System.Windows.Forms.DataGrid()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.TabPageComparisonOfDifferentials = New System.Windows.Forms.TabPage()
        Me.GroupComparisonOfDiff = New System.Windows.Forms.GroupBox()
        Me.lblM115841 = New System.Windows.Forms.Label()
        Me.cmdExcel3 = New System.Windows.Forms.Button()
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
        Me.TabPageAccrossAll = New System.Windows.Forms.TabPage()
        Me.GroupAccrossAll = New System.Windows.Forms.GroupBox()
        Me.lblDataGridAccrossAllRows = New System.Windows.Forms.Label()
        Me.cmdExcelAccrossAll = New System.Windows.Forms.Button()
        Me.DataGridAccrossAll = New System.Windows.Forms.DataGrid()
        Me.lblAccrossAll = New System.Windows.Forms.Label()
        Me.TabPageListOfCommonPhenotypes = New System.Windows.Forms.TabPage()
        Me.GroupCommonPhenotypes = New System.Windows.Forms.GroupBox()
        Me.lblDataCommonPhenoTypeRows = New System.Windows.Forms.Label()
        Me.cmdExcelPairwiseCommonPhenotypes = New System.Windows.Forms.Button()
        Me.lblListOfCommonPhenotypes = New System.Windows.Forms.Label()
        Me.DataCommonPhenoType = New System.Windows.Forms.DataGrid()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.DataGridMatrixOne2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridMatrixOne1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataMatrixDissimilarity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataVirulenceComplexity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridMatrixOne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridNei1972, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstDUm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstDUj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstDUd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstGUm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstGUj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenGstGUd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridObdefenLeonard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridKBSimple, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridKBJaccard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridKBDice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridSimpsonDU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridSimpsonGU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDADSimple, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDADJaccard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDADDice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridRogers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiffAPSimple, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiffAPJaccard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiffAPDice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiffAPSimpleMove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiffAPJaccardMove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiffAPDiceMove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiffAPSimpleMoveMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiffAPJaccardMoveMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiffAPDiceMoveMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridShannonDU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridShannonGU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridNei1973, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDiversityParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridFilesComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridComparisonOfDiff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridVirulenceFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridAccrossAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataCommonPhenoType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabFrequ
        '
        Me.TabFrequ.Location = New System.Drawing.Point(0, 0)
        Me.TabFrequ.Name = "TabFrequ"
        Me.TabFrequ.SelectedIndex = 0
        Me.TabFrequ.Size = New System.Drawing.Size(200, 100)
        Me.TabFrequ.TabIndex = 0
        '
        'TabFields
        '
        Me.TabFields.Location = New System.Drawing.Point(0, 0)
        Me.TabFields.Name = "TabFields"
        Me.TabFields.Size = New System.Drawing.Size(200, 100)
        Me.TabFields.TabIndex = 0
        '
        'lblFolder
        '
        Me.lblFolder.Location = New System.Drawing.Point(0, 0)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(100, 23)
        Me.lblFolder.TabIndex = 0
        '
        'lblM117840
        '
        Me.lblM117840.Location = New System.Drawing.Point(0, 0)
        Me.lblM117840.Name = "lblM117840"
        Me.lblM117840.Size = New System.Drawing.Size(100, 23)
        Me.lblM117840.TabIndex = 0
        '
        'lblDescriptiveFile
        '
        Me.lblDescriptiveFile.Location = New System.Drawing.Point(0, 0)
        Me.lblDescriptiveFile.Name = "lblDescriptiveFile"
        Me.lblDescriptiveFile.Size = New System.Drawing.Size(100, 23)
        Me.lblDescriptiveFile.TabIndex = 0
        '
        'GroupIndex
        '
        Me.GroupIndex.Location = New System.Drawing.Point(0, 0)
        Me.GroupIndex.Name = "GroupIndex"
        Me.GroupIndex.Size = New System.Drawing.Size(200, 100)
        Me.GroupIndex.TabIndex = 0
        Me.GroupIndex.TabStop = False
        '
        'lblDice
        '
        Me.lblDice.Location = New System.Drawing.Point(0, 0)
        Me.lblDice.Name = "lblDice"
        Me.lblDice.Size = New System.Drawing.Size(100, 23)
        Me.lblDice.TabIndex = 0
        '
        'lblJaccard
        '
        Me.lblJaccard.Location = New System.Drawing.Point(0, 0)
        Me.lblJaccard.Name = "lblJaccard"
        Me.lblJaccard.Size = New System.Drawing.Size(100, 23)
        Me.lblJaccard.TabIndex = 0
        '
        'lblSimple
        '
        Me.lblSimple.Location = New System.Drawing.Point(0, 0)
        Me.lblSimple.Name = "lblSimple"
        Me.lblSimple.Size = New System.Drawing.Size(100, 23)
        Me.lblSimple.TabIndex = 0
        '
        'ChkDice
        '
        Me.ChkDice.Location = New System.Drawing.Point(0, 0)
        Me.ChkDice.Name = "ChkDice"
        Me.ChkDice.Size = New System.Drawing.Size(104, 24)
        Me.ChkDice.TabIndex = 0
        '
        'ChkJaccard
        '
        Me.ChkJaccard.Location = New System.Drawing.Point(0, 0)
        Me.ChkJaccard.Name = "ChkJaccard"
        Me.ChkJaccard.Size = New System.Drawing.Size(104, 24)
        Me.ChkJaccard.TabIndex = 0
        '
        'ChkSimple
        '
        Me.ChkSimple.Location = New System.Drawing.Point(0, 0)
        Me.ChkSimple.Name = "ChkSimple"
        Me.ChkSimple.Size = New System.Drawing.Size(104, 24)
        Me.ChkSimple.TabIndex = 0
        '
        'lblSaveToFile
        '
        Me.lblSaveToFile.Location = New System.Drawing.Point(0, 0)
        Me.lblSaveToFile.Name = "lblSaveToFile"
        Me.lblSaveToFile.Size = New System.Drawing.Size(100, 23)
        Me.lblSaveToFile.TabIndex = 0
        '
        'ChkSaveToFile
        '
        Me.ChkSaveToFile.Location = New System.Drawing.Point(0, 0)
        Me.ChkSaveToFile.Name = "ChkSaveToFile"
        Me.ChkSaveToFile.Size = New System.Drawing.Size(104, 24)
        Me.ChkSaveToFile.TabIndex = 0
        '
        'lblTypeAnalisis
        '
        Me.lblTypeAnalisis.Location = New System.Drawing.Point(0, 0)
        Me.lblTypeAnalisis.Name = "lblTypeAnalisis"
        Me.lblTypeAnalisis.Size = New System.Drawing.Size(100, 23)
        Me.lblTypeAnalisis.TabIndex = 0
        '
        'cmdPath
        '
        Me.cmdPath.Location = New System.Drawing.Point(0, 0)
        Me.cmdPath.Name = "cmdPath"
        Me.cmdPath.Size = New System.Drawing.Size(75, 23)
        Me.cmdPath.TabIndex = 0
        '
        'txtVatPathFile
        '
        Me.txtVatPathFile.Location = New System.Drawing.Point(0, 0)
        Me.txtVatPathFile.Name = "txtVatPathFile"
        Me.txtVatPathFile.Size = New System.Drawing.Size(100, 20)
        Me.txtVatPathFile.TabIndex = 0
        '
        'cmdRunOneFile
        '
        Me.cmdRunOneFile.Location = New System.Drawing.Point(0, 0)
        Me.cmdRunOneFile.Name = "cmdRunOneFile"
        Me.cmdRunOneFile.Size = New System.Drawing.Size(75, 23)
        Me.cmdRunOneFile.TabIndex = 0
        '
        'cmdRun
        '
        Me.cmdRun.Location = New System.Drawing.Point(0, 0)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.Size = New System.Drawing.Size(75, 23)
        Me.cmdRun.TabIndex = 0
        '
        'btnFromRunAll
        '
        Me.btnFromRunAll.Location = New System.Drawing.Point(0, 0)
        Me.btnFromRunAll.Name = "btnFromRunAll"
        Me.btnFromRunAll.Size = New System.Drawing.Size(75, 23)
        Me.btnFromRunAll.TabIndex = 0
        '
        'btnToRunAll
        '
        Me.btnToRunAll.Location = New System.Drawing.Point(0, 0)
        Me.btnToRunAll.Name = "btnToRunAll"
        Me.btnToRunAll.Size = New System.Drawing.Size(75, 23)
        Me.btnToRunAll.TabIndex = 0
        '
        'btnFromRun
        '
        Me.btnFromRun.Location = New System.Drawing.Point(0, 0)
        Me.btnFromRun.Name = "btnFromRun"
        Me.btnFromRun.Size = New System.Drawing.Size(75, 23)
        Me.btnFromRun.TabIndex = 0
        '
        'btnToRun
        '
        Me.btnToRun.Location = New System.Drawing.Point(0, 0)
        Me.btnToRun.Name = "btnToRun"
        Me.btnToRun.Size = New System.Drawing.Size(75, 23)
        Me.btnToRun.TabIndex = 0
        '
        'lstFilesToRun
        '
        Me.lstFilesToRun.Location = New System.Drawing.Point(0, 0)
        Me.lstFilesToRun.Name = "lstFilesToRun"
        Me.lstFilesToRun.Size = New System.Drawing.Size(120, 96)
        Me.lstFilesToRun.TabIndex = 0
        '
        'lstFiles
        '
        Me.lstFiles.Location = New System.Drawing.Point(0, 0)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(120, 96)
        Me.lstFiles.TabIndex = 0
        '
        'TabPageComparisonOfPhenotypes
        '
        Me.TabPageComparisonOfPhenotypes.Location = New System.Drawing.Point(0, 0)
        Me.TabPageComparisonOfPhenotypes.Name = "TabPageComparisonOfPhenotypes"
        Me.TabPageComparisonOfPhenotypes.Size = New System.Drawing.Size(200, 100)
        Me.TabPageComparisonOfPhenotypes.TabIndex = 0
        '
        'GroupMoreFiles
        '
        Me.GroupMoreFiles.Location = New System.Drawing.Point(0, 0)
        Me.GroupMoreFiles.Name = "GroupMoreFiles"
        Me.GroupMoreFiles.Size = New System.Drawing.Size(200, 100)
        Me.GroupMoreFiles.TabIndex = 0
        Me.GroupMoreFiles.TabStop = False
        '
        'lblM115846
        '
        Me.lblM115846.Location = New System.Drawing.Point(0, 0)
        Me.lblM115846.Name = "lblM115846"
        Me.lblM115846.Size = New System.Drawing.Size(100, 23)
        Me.lblM115846.TabIndex = 0
        '
        'lblGridMatrixOne2
        '
        Me.lblGridMatrixOne2.Location = New System.Drawing.Point(0, 0)
        Me.lblGridMatrixOne2.Name = "lblGridMatrixOne2"
        Me.lblGridMatrixOne2.Size = New System.Drawing.Size(100, 23)
        Me.lblGridMatrixOne2.TabIndex = 0
        '
        'lblGridMatrixOne1
        '
        Me.lblGridMatrixOne1.Location = New System.Drawing.Point(0, 0)
        Me.lblGridMatrixOne1.Name = "lblGridMatrixOne1"
        Me.lblGridMatrixOne1.Size = New System.Drawing.Size(100, 23)
        Me.lblGridMatrixOne1.TabIndex = 0
        '
        'DataGridMatrixOne2
        '
        Me.DataGridMatrixOne2.DataMember = ""
        Me.DataGridMatrixOne2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridMatrixOne2.Location = New System.Drawing.Point(0, 0)
        Me.DataGridMatrixOne2.Name = "DataGridMatrixOne2"
        Me.DataGridMatrixOne2.Size = New System.Drawing.Size(130, 80)
        Me.DataGridMatrixOne2.TabIndex = 0
        '
        'DataGridMatrixOne1
        '
        Me.DataGridMatrixOne1.DataMember = ""
        Me.DataGridMatrixOne1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridMatrixOne1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridMatrixOne1.Name = "DataGridMatrixOne1"
        Me.DataGridMatrixOne1.Size = New System.Drawing.Size(130, 80)
        Me.DataGridMatrixOne1.TabIndex = 0
        '
        'cmdExcelComparisonOfIndividuals
        '
        Me.cmdExcelComparisonOfIndividuals.Location = New System.Drawing.Point(0, 0)
        Me.cmdExcelComparisonOfIndividuals.Name = "cmdExcelComparisonOfIndividuals"
        Me.cmdExcelComparisonOfIndividuals.Size = New System.Drawing.Size(75, 23)
        Me.cmdExcelComparisonOfIndividuals.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ChkSquare
        '
        Me.ChkSquare.Location = New System.Drawing.Point(0, 0)
        Me.ChkSquare.Name = "ChkSquare"
        Me.ChkSquare.Size = New System.Drawing.Size(104, 24)
        Me.ChkSquare.TabIndex = 0
        '
        'lblM115842
        '
        Me.lblM115842.Location = New System.Drawing.Point(0, 0)
        Me.lblM115842.Name = "lblM115842"
        Me.lblM115842.Size = New System.Drawing.Size(100, 23)
        Me.lblM115842.TabIndex = 0
        '
        'cboDissimilarity
        '
        Me.cboDissimilarity.Location = New System.Drawing.Point(0, 0)
        Me.cboDissimilarity.Name = "cboDissimilarity"
        Me.cboDissimilarity.Size = New System.Drawing.Size(121, 21)
        Me.cboDissimilarity.TabIndex = 0
        '
        'lblDissimilarityMeasure
        '
        Me.lblDissimilarityMeasure.Location = New System.Drawing.Point(0, 0)
        Me.lblDissimilarityMeasure.Name = "lblDissimilarityMeasure"
        Me.lblDissimilarityMeasure.Size = New System.Drawing.Size(100, 23)
        Me.lblDissimilarityMeasure.TabIndex = 0
        '
        'lblFiles
        '
        Me.lblFiles.Location = New System.Drawing.Point(0, 0)
        Me.lblFiles.Name = "lblFiles"
        Me.lblFiles.Size = New System.Drawing.Size(100, 23)
        Me.lblFiles.TabIndex = 0
        '
        'DataMatrixDissimilarity
        '
        Me.DataMatrixDissimilarity.DataMember = ""
        Me.DataMatrixDissimilarity.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataMatrixDissimilarity.Location = New System.Drawing.Point(0, 0)
        Me.DataMatrixDissimilarity.Name = "DataMatrixDissimilarity"
        Me.DataMatrixDissimilarity.Size = New System.Drawing.Size(130, 80)
        Me.DataMatrixDissimilarity.TabIndex = 0
        '
        'cboListFileView
        '
        Me.cboListFileView.Location = New System.Drawing.Point(0, 0)
        Me.cboListFileView.Name = "cboListFileView"
        Me.cboListFileView.Size = New System.Drawing.Size(121, 21)
        Me.cboListFileView.TabIndex = 0
        '
        'Splitter4
        '
        Me.Splitter4.Location = New System.Drawing.Point(0, 0)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(3, 3)
        Me.Splitter4.TabIndex = 0
        Me.Splitter4.TabStop = False
        '
        'TabFreguencyOfPhenotypes
        '
        Me.TabFreguencyOfPhenotypes.Location = New System.Drawing.Point(0, 0)
        Me.TabFreguencyOfPhenotypes.Name = "TabFreguencyOfPhenotypes"
        Me.TabFreguencyOfPhenotypes.Size = New System.Drawing.Size(200, 100)
        Me.TabFreguencyOfPhenotypes.TabIndex = 0
        '
        'GroupOneFile
        '
        Me.GroupOneFile.Location = New System.Drawing.Point(0, 0)
        Me.GroupOneFile.Name = "GroupOneFile"
        Me.GroupOneFile.Size = New System.Drawing.Size(200, 100)
        Me.GroupOneFile.TabIndex = 0
        Me.GroupOneFile.TabStop = False
        '
        'cmdExcel1
        '
        Me.cmdExcel1.Location = New System.Drawing.Point(0, 0)
        Me.cmdExcel1.Name = "cmdExcel1"
        Me.cmdExcel1.Size = New System.Drawing.Size(75, 23)
        Me.cmdExcel1.TabIndex = 0
        '
        'cmdAverage
        '
        Me.cmdAverage.Location = New System.Drawing.Point(0, 0)
        Me.cmdAverage.Name = "cmdAverage"
        Me.cmdAverage.Size = New System.Drawing.Size(75, 23)
        Me.cmdAverage.TabIndex = 0
        '
        'cmdAverageSE
        '
        Me.cmdAverageSE.Location = New System.Drawing.Point(0, 0)
        Me.cmdAverageSE.Name = "cmdAverageSE"
        Me.cmdAverageSE.Size = New System.Drawing.Size(75, 23)
        Me.cmdAverageSE.TabIndex = 0
        '
        'lblVirulenceComplexity
        '
        Me.lblVirulenceComplexity.Location = New System.Drawing.Point(0, 0)
        Me.lblVirulenceComplexity.Name = "lblVirulenceComplexity"
        Me.lblVirulenceComplexity.Size = New System.Drawing.Size(100, 23)
        Me.lblVirulenceComplexity.TabIndex = 0
        '
        'DataVirulenceComplexity
        '
        Me.DataVirulenceComplexity.DataMember = ""
        Me.DataVirulenceComplexity.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataVirulenceComplexity.Location = New System.Drawing.Point(0, 0)
        Me.DataVirulenceComplexity.Name = "DataVirulenceComplexity"
        Me.DataVirulenceComplexity.Size = New System.Drawing.Size(130, 80)
        Me.DataVirulenceComplexity.TabIndex = 0
        '
        'lblFreguencyOfPhenotypes
        '
        Me.lblFreguencyOfPhenotypes.Location = New System.Drawing.Point(0, 0)
        Me.lblFreguencyOfPhenotypes.Name = "lblFreguencyOfPhenotypes"
        Me.lblFreguencyOfPhenotypes.Size = New System.Drawing.Size(100, 23)
        Me.lblFreguencyOfPhenotypes.TabIndex = 0
        '
        'DataGridMatrixOne
        '
        Me.DataGridMatrixOne.DataMember = ""
        Me.DataGridMatrixOne.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridMatrixOne.Location = New System.Drawing.Point(0, 0)
        Me.DataGridMatrixOne.Name = "DataGridMatrixOne"
        Me.DataGridMatrixOne.Size = New System.Drawing.Size(130, 80)
        Me.DataGridMatrixOne.TabIndex = 0
        '
        'TabBetweenPopulationDeversity
        '
        Me.TabBetweenPopulationDeversity.Location = New System.Drawing.Point(0, 0)
        Me.TabBetweenPopulationDeversity.Name = "TabBetweenPopulationDeversity"
        Me.TabBetweenPopulationDeversity.Size = New System.Drawing.Size(200, 100)
        Me.TabBetweenPopulationDeversity.TabIndex = 0
        '
        'GroupDistanceParamBetweenSamples
        '
        Me.GroupDistanceParamBetweenSamples.Location = New System.Drawing.Point(0, 0)
        Me.GroupDistanceParamBetweenSamples.Name = "GroupDistanceParamBetweenSamples"
        Me.GroupDistanceParamBetweenSamples.Size = New System.Drawing.Size(200, 100)
        Me.GroupDistanceParamBetweenSamples.TabIndex = 0
        Me.GroupDistanceParamBetweenSamples.TabStop = False
        '
        'lblM115844
        '
        Me.lblM115844.Location = New System.Drawing.Point(0, 0)
        Me.lblM115844.Name = "lblM115844"
        Me.lblM115844.Size = New System.Drawing.Size(100, 23)
        Me.lblM115844.TabIndex = 0
        '
        'lblNote
        '
        Me.lblNote.Location = New System.Drawing.Point(0, 0)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(100, 23)
        Me.lblNote.TabIndex = 0
        '
        'ChkSquare2
        '
        Me.ChkSquare2.Location = New System.Drawing.Point(0, 0)
        Me.ChkSquare2.Name = "ChkSquare2"
        Me.ChkSquare2.Size = New System.Drawing.Size(104, 24)
        Me.ChkSquare2.TabIndex = 0
        '
        'cmdDistanceParametersBetweenSamples
        '
        Me.cmdDistanceParametersBetweenSamples.Location = New System.Drawing.Point(0, 0)
        Me.cmdDistanceParametersBetweenSamples.Name = "cmdDistanceParametersBetweenSamples"
        Me.cmdDistanceParametersBetweenSamples.Size = New System.Drawing.Size(75, 23)
        Me.cmdDistanceParametersBetweenSamples.TabIndex = 0
        '
        'TabBetweenPopDiv
        '
        Me.TabBetweenPopDiv.Location = New System.Drawing.Point(0, 0)
        Me.TabBetweenPopDiv.Name = "TabBetweenPopDiv"
        Me.TabBetweenPopDiv.SelectedIndex = 0
        Me.TabBetweenPopDiv.Size = New System.Drawing.Size(200, 100)
        Me.TabBetweenPopDiv.TabIndex = 0
        '
        'TabNei1972
        '
        Me.TabNei1972.Location = New System.Drawing.Point(0, 0)
        Me.TabNei1972.Name = "TabNei1972"
        Me.TabNei1972.Size = New System.Drawing.Size(200, 100)
        Me.TabNei1972.TabIndex = 0
        '
        'DataGridNei1972
        '
        Me.DataGridNei1972.DataMember = ""
        Me.DataGridNei1972.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridNei1972.Location = New System.Drawing.Point(0, 0)
        Me.DataGridNei1972.Name = "DataGridNei1972"
        Me.DataGridNei1972.Size = New System.Drawing.Size(130, 80)
        Me.DataGridNei1972.TabIndex = 0
        '
        'TabObdefenGST
        '
        Me.TabObdefenGST.Location = New System.Drawing.Point(0, 0)
        Me.TabObdefenGST.Name = "TabObdefenGST"
        Me.TabObdefenGST.Size = New System.Drawing.Size(200, 100)
        Me.TabObdefenGST.TabIndex = 0
        '
        'TabDUGU
        '
        Me.TabDUGU.Location = New System.Drawing.Point(0, 0)
        Me.TabDUGU.Name = "TabDUGU"
        Me.TabDUGU.SelectedIndex = 0
        Me.TabDUGU.Size = New System.Drawing.Size(200, 100)
        Me.TabDUGU.TabIndex = 0
        '
        'TabKWDU
        '
        Me.TabKWDU.Location = New System.Drawing.Point(0, 0)
        Me.TabKWDU.Name = "TabKWDU"
        Me.TabKWDU.Size = New System.Drawing.Size(200, 100)
        Me.TabKWDU.TabIndex = 0
        '
        'TabDU
        '
        Me.TabDU.Location = New System.Drawing.Point(0, 0)
        Me.TabDU.Name = "TabDU"
        Me.TabDU.SelectedIndex = 0
        Me.TabDU.Size = New System.Drawing.Size(200, 100)
        Me.TabDU.TabIndex = 0
        '
        'TabDUSimple
        '
        Me.TabDUSimple.Location = New System.Drawing.Point(0, 0)
        Me.TabDUSimple.Name = "TabDUSimple"
        Me.TabDUSimple.Size = New System.Drawing.Size(200, 100)
        Me.TabDUSimple.TabIndex = 0
        '
        'DataGridObdefenGstDUm
        '
        Me.DataGridObdefenGstDUm.DataMember = ""
        Me.DataGridObdefenGstDUm.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUm.Location = New System.Drawing.Point(0, 0)
        Me.DataGridObdefenGstDUm.Name = "DataGridObdefenGstDUm"
        Me.DataGridObdefenGstDUm.Size = New System.Drawing.Size(130, 80)
        Me.DataGridObdefenGstDUm.TabIndex = 0
        '
        'TabDUJaccard
        '
        Me.TabDUJaccard.Location = New System.Drawing.Point(0, 0)
        Me.TabDUJaccard.Name = "TabDUJaccard"
        Me.TabDUJaccard.Size = New System.Drawing.Size(200, 100)
        Me.TabDUJaccard.TabIndex = 0
        '
        'DataGridObdefenGstDUj
        '
        Me.DataGridObdefenGstDUj.DataMember = ""
        Me.DataGridObdefenGstDUj.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUj.Location = New System.Drawing.Point(0, 0)
        Me.DataGridObdefenGstDUj.Name = "DataGridObdefenGstDUj"
        Me.DataGridObdefenGstDUj.Size = New System.Drawing.Size(130, 80)
        Me.DataGridObdefenGstDUj.TabIndex = 0
        '
        'TabDUDice
        '
        Me.TabDUDice.Location = New System.Drawing.Point(0, 0)
        Me.TabDUDice.Name = "TabDUDice"
        Me.TabDUDice.Size = New System.Drawing.Size(200, 100)
        Me.TabDUDice.TabIndex = 0
        '
        'DataGridObdefenGstDUd
        '
        Me.DataGridObdefenGstDUd.DataMember = ""
        Me.DataGridObdefenGstDUd.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUd.Location = New System.Drawing.Point(0, 0)
        Me.DataGridObdefenGstDUd.Name = "DataGridObdefenGstDUd"
        Me.DataGridObdefenGstDUd.Size = New System.Drawing.Size(130, 80)
        Me.DataGridObdefenGstDUd.TabIndex = 0
        '
        'TabKWGU
        '
        Me.TabKWGU.Location = New System.Drawing.Point(0, 0)
        Me.TabKWGU.Name = "TabKWGU"
        Me.TabKWGU.Size = New System.Drawing.Size(200, 100)
        Me.TabKWGU.TabIndex = 0
        '
        'TabGU
        '
        Me.TabGU.Location = New System.Drawing.Point(0, 0)
        Me.TabGU.Name = "TabGU"
        Me.TabGU.SelectedIndex = 0
        Me.TabGU.Size = New System.Drawing.Size(200, 100)
        Me.TabGU.TabIndex = 0
        '
        'TabGUSimple
        '
        Me.TabGUSimple.Location = New System.Drawing.Point(0, 0)
        Me.TabGUSimple.Name = "TabGUSimple"
        Me.TabGUSimple.Size = New System.Drawing.Size(200, 100)
        Me.TabGUSimple.TabIndex = 0
        '
        'DataGridObdefenGstGUm
        '
        Me.DataGridObdefenGstGUm.DataMember = ""
        Me.DataGridObdefenGstGUm.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUm.Location = New System.Drawing.Point(0, 0)
        Me.DataGridObdefenGstGUm.Name = "DataGridObdefenGstGUm"
        Me.DataGridObdefenGstGUm.Size = New System.Drawing.Size(130, 80)
        Me.DataGridObdefenGstGUm.TabIndex = 0
        '
        'TabGUJaccard
        '
        Me.TabGUJaccard.Location = New System.Drawing.Point(0, 0)
        Me.TabGUJaccard.Name = "TabGUJaccard"
        Me.TabGUJaccard.Size = New System.Drawing.Size(200, 100)
        Me.TabGUJaccard.TabIndex = 0
        '
        'DataGridObdefenGstGUj
        '
        Me.DataGridObdefenGstGUj.DataMember = ""
        Me.DataGridObdefenGstGUj.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUj.Location = New System.Drawing.Point(0, 0)
        Me.DataGridObdefenGstGUj.Name = "DataGridObdefenGstGUj"
        Me.DataGridObdefenGstGUj.Size = New System.Drawing.Size(130, 80)
        Me.DataGridObdefenGstGUj.TabIndex = 0
        '
        'TabGUDice
        '
        Me.TabGUDice.Location = New System.Drawing.Point(0, 0)
        Me.TabGUDice.Name = "TabGUDice"
        Me.TabGUDice.Size = New System.Drawing.Size(200, 100)
        Me.TabGUDice.TabIndex = 0
        '
        'DataGridObdefenGstGUd
        '
        Me.DataGridObdefenGstGUd.DataMember = ""
        Me.DataGridObdefenGstGUd.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUd.Location = New System.Drawing.Point(0, 0)
        Me.DataGridObdefenGstGUd.Name = "DataGridObdefenGstGUd"
        Me.DataGridObdefenGstGUd.Size = New System.Drawing.Size(130, 80)
        Me.DataGridObdefenGstGUd.TabIndex = 0
        '
        'TabObdefenLeonard
        '
        Me.TabObdefenLeonard.Location = New System.Drawing.Point(0, 0)
        Me.TabObdefenLeonard.Name = "TabObdefenLeonard"
        Me.TabObdefenLeonard.Size = New System.Drawing.Size(200, 100)
        Me.TabObdefenLeonard.TabIndex = 0
        '
        'DataGridObdefenLeonard
        '
        Me.DataGridObdefenLeonard.DataMember = ""
        Me.DataGridObdefenLeonard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenLeonard.Location = New System.Drawing.Point(0, 0)
        Me.DataGridObdefenLeonard.Name = "DataGridObdefenLeonard"
        Me.DataGridObdefenLeonard.Size = New System.Drawing.Size(130, 80)
        Me.DataGridObdefenLeonard.TabIndex = 0
        '
        'TabObdefenKB
        '
        Me.TabObdefenKB.Location = New System.Drawing.Point(0, 0)
        Me.TabObdefenKB.Name = "TabObdefenKB"
        Me.TabObdefenKB.Size = New System.Drawing.Size(200, 100)
        Me.TabObdefenKB.TabIndex = 0
        '
        'TabKB
        '
        Me.TabKB.Location = New System.Drawing.Point(0, 0)
        Me.TabKB.Name = "TabKB"
        Me.TabKB.SelectedIndex = 0
        Me.TabKB.Size = New System.Drawing.Size(200, 100)
        Me.TabKB.TabIndex = 0
        '
        'TabKBSimple
        '
        Me.TabKBSimple.Location = New System.Drawing.Point(0, 0)
        Me.TabKBSimple.Name = "TabKBSimple"
        Me.TabKBSimple.Size = New System.Drawing.Size(200, 100)
        Me.TabKBSimple.TabIndex = 0
        '
        'DataGridKBSimple
        '
        Me.DataGridKBSimple.DataMember = ""
        Me.DataGridKBSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBSimple.Location = New System.Drawing.Point(0, 0)
        Me.DataGridKBSimple.Name = "DataGridKBSimple"
        Me.DataGridKBSimple.Size = New System.Drawing.Size(130, 80)
        Me.DataGridKBSimple.TabIndex = 0
        '
        'TabKBJaccard
        '
        Me.TabKBJaccard.Location = New System.Drawing.Point(0, 0)
        Me.TabKBJaccard.Name = "TabKBJaccard"
        Me.TabKBJaccard.Size = New System.Drawing.Size(200, 100)
        Me.TabKBJaccard.TabIndex = 0
        '
        'DataGridKBJaccard
        '
        Me.DataGridKBJaccard.DataMember = ""
        Me.DataGridKBJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBJaccard.Location = New System.Drawing.Point(0, 0)
        Me.DataGridKBJaccard.Name = "DataGridKBJaccard"
        Me.DataGridKBJaccard.Size = New System.Drawing.Size(130, 80)
        Me.DataGridKBJaccard.TabIndex = 0
        '
        'TabKBDice
        '
        Me.TabKBDice.Location = New System.Drawing.Point(0, 0)
        Me.TabKBDice.Name = "TabKBDice"
        Me.TabKBDice.Size = New System.Drawing.Size(200, 100)
        Me.TabKBDice.TabIndex = 0
        '
        'DataGridKBDice
        '
        Me.DataGridKBDice.DataMember = ""
        Me.DataGridKBDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBDice.Location = New System.Drawing.Point(0, 0)
        Me.DataGridKBDice.Name = "DataGridKBDice"
        Me.DataGridKBDice.Size = New System.Drawing.Size(130, 80)
        Me.DataGridKBDice.TabIndex = 0
        '
        'TabSimpson
        '
        Me.TabSimpson.Location = New System.Drawing.Point(0, 0)
        Me.TabSimpson.Name = "TabSimpson"
        Me.TabSimpson.Size = New System.Drawing.Size(200, 100)
        Me.TabSimpson.TabIndex = 0
        '
        'TabDUGUSimpson
        '
        Me.TabDUGUSimpson.Location = New System.Drawing.Point(0, 0)
        Me.TabDUGUSimpson.Name = "TabDUGUSimpson"
        Me.TabDUGUSimpson.SelectedIndex = 0
        Me.TabDUGUSimpson.Size = New System.Drawing.Size(200, 100)
        Me.TabDUGUSimpson.TabIndex = 0
        '
        'TabDUsi
        '
        Me.TabDUsi.Location = New System.Drawing.Point(0, 0)
        Me.TabDUsi.Name = "TabDUsi"
        Me.TabDUsi.Size = New System.Drawing.Size(200, 100)
        Me.TabDUsi.TabIndex = 0
        '
        'DataGridSimpsonDU
        '
        Me.DataGridSimpsonDU.DataMember = ""
        Me.DataGridSimpsonDU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridSimpsonDU.Location = New System.Drawing.Point(0, 0)
        Me.DataGridSimpsonDU.Name = "DataGridSimpsonDU"
        Me.DataGridSimpsonDU.Size = New System.Drawing.Size(130, 80)
        Me.DataGridSimpsonDU.TabIndex = 0
        '
        'TabGUsi
        '
        Me.TabGUsi.Location = New System.Drawing.Point(0, 0)
        Me.TabGUsi.Name = "TabGUsi"
        Me.TabGUsi.Size = New System.Drawing.Size(200, 100)
        Me.TabGUsi.TabIndex = 0
        '
        'DataGridSimpsonGU
        '
        Me.DataGridSimpsonGU.DataMember = ""
        Me.DataGridSimpsonGU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridSimpsonGU.Location = New System.Drawing.Point(0, 0)
        Me.DataGridSimpsonGU.Name = "DataGridSimpsonGU"
        Me.DataGridSimpsonGU.Size = New System.Drawing.Size(130, 80)
        Me.DataGridSimpsonGU.TabIndex = 0
        '
        'TabObdefenDAD
        '
        Me.TabObdefenDAD.Location = New System.Drawing.Point(0, 0)
        Me.TabObdefenDAD.Name = "TabObdefenDAD"
        Me.TabObdefenDAD.Size = New System.Drawing.Size(200, 100)
        Me.TabObdefenDAD.TabIndex = 0
        '
        'TabDAD
        '
        Me.TabDAD.Location = New System.Drawing.Point(0, 0)
        Me.TabDAD.Name = "TabDAD"
        Me.TabDAD.SelectedIndex = 0
        Me.TabDAD.Size = New System.Drawing.Size(200, 100)
        Me.TabDAD.TabIndex = 0
        '
        'TabDADSimple
        '
        Me.TabDADSimple.Location = New System.Drawing.Point(0, 0)
        Me.TabDADSimple.Name = "TabDADSimple"
        Me.TabDADSimple.Size = New System.Drawing.Size(200, 100)
        Me.TabDADSimple.TabIndex = 0
        '
        'DataGridDADSimple
        '
        Me.DataGridDADSimple.DataMember = ""
        Me.DataGridDADSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADSimple.Location = New System.Drawing.Point(0, 0)
        Me.DataGridDADSimple.Name = "DataGridDADSimple"
        Me.DataGridDADSimple.Size = New System.Drawing.Size(130, 80)
        Me.DataGridDADSimple.TabIndex = 0
        '
        'TabDADJaccard
        '
        Me.TabDADJaccard.Location = New System.Drawing.Point(0, 0)
        Me.TabDADJaccard.Name = "TabDADJaccard"
        Me.TabDADJaccard.Size = New System.Drawing.Size(200, 100)
        Me.TabDADJaccard.TabIndex = 0
        '
        'DataGridDADJaccard
        '
        Me.DataGridDADJaccard.DataMember = ""
        Me.DataGridDADJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADJaccard.Location = New System.Drawing.Point(0, 0)
        Me.DataGridDADJaccard.Name = "DataGridDADJaccard"
        Me.DataGridDADJaccard.Size = New System.Drawing.Size(130, 80)
        Me.DataGridDADJaccard.TabIndex = 0
        '
        'TabDADDise
        '
        Me.TabDADDise.Location = New System.Drawing.Point(0, 0)
        Me.TabDADDise.Name = "TabDADDise"
        Me.TabDADDise.Size = New System.Drawing.Size(200, 100)
        Me.TabDADDise.TabIndex = 0
        '
        'DataGridDADDice
        '
        Me.DataGridDADDice.DataMember = ""
        Me.DataGridDADDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADDice.Location = New System.Drawing.Point(0, 0)
        Me.DataGridDADDice.Name = "DataGridDADDice"
        Me.DataGridDADDice.Size = New System.Drawing.Size(130, 80)
        Me.DataGridDADDice.TabIndex = 0
        '
        'TabRogersDestance
        '
        Me.TabRogersDestance.Location = New System.Drawing.Point(0, 0)
        Me.TabRogersDestance.Name = "TabRogersDestance"
        Me.TabRogersDestance.Size = New System.Drawing.Size(200, 100)
        Me.TabRogersDestance.TabIndex = 0
        '
        'DataGridRogers
        '
        Me.DataGridRogers.DataMember = ""
        Me.DataGridRogers.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridRogers.Location = New System.Drawing.Point(0, 0)
        Me.DataGridRogers.Name = "DataGridRogers"
        Me.DataGridRogers.Size = New System.Drawing.Size(130, 80)
        Me.DataGridRogers.TabIndex = 0
        '
        'TabDiffAP
        '
        Me.TabDiffAP.Location = New System.Drawing.Point(0, 0)
        Me.TabDiffAP.Name = "TabDiffAP"
        Me.TabDiffAP.Size = New System.Drawing.Size(200, 100)
        Me.TabDiffAP.TabIndex = 0
        '
        'TabDif
        '
        Me.TabDif.Location = New System.Drawing.Point(0, 0)
        Me.TabDif.Name = "TabDif"
        Me.TabDif.SelectedIndex = 0
        Me.TabDif.Size = New System.Drawing.Size(200, 100)
        Me.TabDif.TabIndex = 0
        '
        'TabDiff
        '
        Me.TabDiff.Location = New System.Drawing.Point(0, 0)
        Me.TabDiff.Name = "TabDiff"
        Me.TabDiff.Size = New System.Drawing.Size(200, 100)
        Me.TabDiff.TabIndex = 0
        '
        'TabDissimilarityCoefficients
        '
        Me.TabDissimilarityCoefficients.Location = New System.Drawing.Point(0, 0)
        Me.TabDissimilarityCoefficients.Name = "TabDissimilarityCoefficients"
        Me.TabDissimilarityCoefficients.SelectedIndex = 0
        Me.TabDissimilarityCoefficients.Size = New System.Drawing.Size(200, 100)
        Me.TabDissimilarityCoefficients.TabIndex = 0
        '
        'TabDiffSimple
        '
        Me.TabDiffSimple.Location = New System.Drawing.Point(0, 0)
        Me.TabDiffSimple.Name = "TabDiffSimple"
        Me.TabDiffSimple.Size = New System.Drawing.Size(200, 100)
        Me.TabDiffSimple.TabIndex = 0
        '
        'DataGridDiffAPSimple
        '
        Me.DataGridDiffAPSimple.DataMember = ""
        Me.DataGridDiffAPSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPSimple.Location = New System.Drawing.Point(0, 0)
        Me.DataGridDiffAPSimple.Name = "DataGridDiffAPSimple"
        Me.DataGridDiffAPSimple.Size = New System.Drawing.Size(130, 80)
        Me.DataGridDiffAPSimple.TabIndex = 0
        '
        'TabDiffJaccard
        '
        Me.TabDiffJaccard.Location = New System.Drawing.Point(0, 0)
        Me.TabDiffJaccard.Name = "TabDiffJaccard"
        Me.TabDiffJaccard.Size = New System.Drawing.Size(200, 100)
        Me.TabDiffJaccard.TabIndex = 0
        '
        'DataGridDiffAPJaccard
        '
        Me.DataGridDiffAPJaccard.DataMember = ""
        Me.DataGridDiffAPJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPJaccard.Location = New System.Drawing.Point(0, 0)
        Me.DataGridDiffAPJaccard.Name = "DataGridDiffAPJaccard"
        Me.DataGridDiffAPJaccard.Size = New System.Drawing.Size(130, 80)
        Me.DataGridDiffAPJaccard.TabIndex = 0
        '
        'TabDiffDice
        '
        Me.TabDiffDice.Location = New System.Drawing.Point(0, 0)
        Me.TabDiffDice.Name = "TabDiffDice"
        Me.TabDiffDice.Size = New System.Drawing.Size(200, 100)
        Me.TabDiffDice.TabIndex = 0
        '
        'DataGridDiffAPDice
        '
        Me.DataGridDiffAPDice.DataMember = ""
        Me.DataGridDiffAPDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPDice.Location = New System.Drawing.Point(0, 0)
        Me.DataGridDiffAPDice.Name = "DataGridDiffAPDice"
        Me.DataGridDiffAPDice.Size = New System.Drawing.Size(130, 80)
        Me.DataGridDiffAPDice.TabIndex = 0
        '
        'TabDiffMove
        '
        Me.TabDiffMove.Location = New System.Drawing.Point(0, 0)
        Me.TabDiffMove.Name = "TabDiffMove"
        Me.TabDiffMove.Size = New System.Drawing.Size(200, 100)
        Me.TabDiffMove.TabIndex = 0
        '
        'TabDissimilarityCoefficientsMove
        '
        Me.TabDissimilarityCoefficientsMove.Location = New System.Drawing.Point(0, 0)
        Me.TabDissimilarityCoefficientsMove.Name = "TabDissimilarityCoefficientsMove"
        Me.TabDissimilarityCoefficientsMove.SelectedIndex = 0
        Me.TabDissimilarityCoefficientsMove.Size = New System.Drawing.Size(200, 100)
        Me.TabDissimilarityCoefficientsMove.TabIndex = 0
        '
        'TabDiffSimpleMove
        '
        Me.TabDiffSimpleMove.Location = New System.Drawing.Point(0, 0)
        Me.TabDiffSimpleMove.Name = "TabDiffSimpleMove"
        Me.TabDiffSimpleMove.Size = New System.Drawing.Size(200, 100)
        Me.TabDiffSimpleMove.TabIndex = 0
        '
        'DataGridDiffAPSimpleMove
        '
        Me.DataGridDiffAPSimpleMove.DataMember = ""
        Me.DataGridDiffAPSimpleMove.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPSimpleMove.Location = New System.Drawing.Point(0, 0)
        Me.DataGridDiffAPSimpleMove.Name = "DataGridDiffAPSimpleMove"
        Me.DataGridDiffAPSimpleMove.Size = New System.Drawing.Size(130, 80)
        Me.DataGridDiffAPSimpleMove.TabIndex = 0
        '
        'TabDiffJaccardMove
        '
        Me.TabDiffJaccardMove.Location = New System.Drawing.Point(0, 0)
        Me.TabDiffJaccardMove.Name = "TabDiffJaccardMove"
        Me.TabDiffJaccardMove.Size = New System.Drawing.Size(200, 100)
        Me.TabDiffJaccardMove.TabIndex = 0
        '
        'DataGridDiffAPJaccardMove
        '
        Me.DataGridDiffAPJaccardMove.DataMember = ""
        Me.DataGridDiffAPJaccardMove.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPJaccardMove.Location = New System.Drawing.Point(0, 0)
        Me.DataGridDiffAPJaccardMove.Name = "DataGridDiffAPJaccardMove"
        Me.DataGridDiffAPJaccardMove.Size = New System.Drawing.Size(130, 80)
        Me.DataGridDiffAPJaccardMove.TabIndex = 0
        '
        'TabDiffDiceMove
        '
        Me.TabDiffDiceMove.Location = New System.Drawing.Point(0, 0)
        Me.TabDiffDiceMove.Name = "TabDiffDiceMove"
        Me.TabDiffDiceMove.Size = New System.Drawing.Size(200, 100)
        Me.TabDiffDiceMove.TabIndex = 0
        '
        'DataGridDiffAPDiceMove
        '
        Me.DataGridDiffAPDiceMove.DataMember = ""
        Me.DataGridDiffAPDiceMove.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPDiceMove.Location = New System.Drawing.Point(0, 0)
        Me.DataGridDiffAPDiceMove.Name = "DataGridDiffAPDiceMove"
        Me.DataGridDiffAPDiceMove.Size = New System.Drawing.Size(130, 80)
        Me.DataGridDiffAPDiceMove.TabIndex = 0
        '
        'TabDiffMoveMin
        '
        Me.TabDiffMoveMin.Location = New System.Drawing.Point(0, 0)
        Me.TabDiffMoveMin.Name = "TabDiffMoveMin"
        Me.TabDiffMoveMin.Size = New System.Drawing.Size(200, 100)
        Me.TabDiffMoveMin.TabIndex = 0
        '
        'TabDissimilarityCoefficientsMoveMin
        '
        Me.TabDissimilarityCoefficientsMoveMin.Location = New System.Drawing.Point(0, 0)
        Me.TabDissimilarityCoefficientsMoveMin.Name = "TabDissimilarityCoefficientsMoveMin"
        Me.TabDissimilarityCoefficientsMoveMin.SelectedIndex = 0
        Me.TabDissimilarityCoefficientsMoveMin.Size = New System.Drawing.Size(200, 100)
        Me.TabDissimilarityCoefficientsMoveMin.TabIndex = 0
        '
        'TabDiffSimpleMoveMin
        '
        Me.TabDiffSimpleMoveMin.Location = New System.Drawing.Point(0, 0)
        Me.TabDiffSimpleMoveMin.Name = "TabDiffSimpleMoveMin"
        Me.TabDiffSimpleMoveMin.Size = New System.Drawing.Size(200, 100)
        Me.TabDiffSimpleMoveMin.TabIndex = 0
        '
        'DataGridDiffAPSimpleMoveMin
        '
        Me.DataGridDiffAPSimpleMoveMin.DataMember = ""
        Me.DataGridDiffAPSimpleMoveMin.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPSimpleMoveMin.Location = New System.Drawing.Point(0, 0)
        Me.DataGridDiffAPSimpleMoveMin.Name = "DataGridDiffAPSimpleMoveMin"
        Me.DataGridDiffAPSimpleMoveMin.Size = New System.Drawing.Size(130, 80)
        Me.DataGridDiffAPSimpleMoveMin.TabIndex = 0
        '
        'TabDiffJaccardMoveMin
        '
        Me.TabDiffJaccardMoveMin.Location = New System.Drawing.Point(0, 0)
        Me.TabDiffJaccardMoveMin.Name = "TabDiffJaccardMoveMin"
        Me.TabDiffJaccardMoveMin.Size = New System.Drawing.Size(200, 100)
        Me.TabDiffJaccardMoveMin.TabIndex = 0
        '
        'DataGridDiffAPJaccardMoveMin
        '
        Me.DataGridDiffAPJaccardMoveMin.DataMember = ""
        Me.DataGridDiffAPJaccardMoveMin.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPJaccardMoveMin.Location = New System.Drawing.Point(0, 0)
        Me.DataGridDiffAPJaccardMoveMin.Name = "DataGridDiffAPJaccardMoveMin"
        Me.DataGridDiffAPJaccardMoveMin.Size = New System.Drawing.Size(130, 80)
        Me.DataGridDiffAPJaccardMoveMin.TabIndex = 0
        '
        'TabDiffDiceMoveMin
        '
        Me.TabDiffDiceMoveMin.Location = New System.Drawing.Point(0, 0)
        Me.TabDiffDiceMoveMin.Name = "TabDiffDiceMoveMin"
        Me.TabDiffDiceMoveMin.Size = New System.Drawing.Size(200, 100)
        Me.TabDiffDiceMoveMin.TabIndex = 0
        '
        'DataGridDiffAPDiceMoveMin
        '
        Me.DataGridDiffAPDiceMoveMin.DataMember = ""
        Me.DataGridDiffAPDiceMoveMin.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPDiceMoveMin.Location = New System.Drawing.Point(0, 0)
        Me.DataGridDiffAPDiceMoveMin.Name = "DataGridDiffAPDiceMoveMin"
        Me.DataGridDiffAPDiceMoveMin.Size = New System.Drawing.Size(130, 80)
        Me.DataGridDiffAPDiceMoveMin.TabIndex = 0
        '
        'TabShannon
        '
        Me.TabShannon.Location = New System.Drawing.Point(0, 0)
        Me.TabShannon.Name = "TabShannon"
        Me.TabShannon.Size = New System.Drawing.Size(200, 100)
        Me.TabShannon.TabIndex = 0
        '
        'TabDUGUShannon
        '
        Me.TabDUGUShannon.Location = New System.Drawing.Point(0, 0)
        Me.TabDUGUShannon.Name = "TabDUGUShannon"
        Me.TabDUGUShannon.SelectedIndex = 0
        Me.TabDUGUShannon.Size = New System.Drawing.Size(200, 100)
        Me.TabDUGUShannon.TabIndex = 0
        '
        'TabDUsh
        '
        Me.TabDUsh.Location = New System.Drawing.Point(0, 0)
        Me.TabDUsh.Name = "TabDUsh"
        Me.TabDUsh.Size = New System.Drawing.Size(200, 100)
        Me.TabDUsh.TabIndex = 0
        '
        'DataGridShannonDU
        '
        Me.DataGridShannonDU.DataMember = ""
        Me.DataGridShannonDU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridShannonDU.Location = New System.Drawing.Point(0, 0)
        Me.DataGridShannonDU.Name = "DataGridShannonDU"
        Me.DataGridShannonDU.Size = New System.Drawing.Size(130, 80)
        Me.DataGridShannonDU.TabIndex = 0
        '
        'TabGUsh
        '
        Me.TabGUsh.Location = New System.Drawing.Point(0, 0)
        Me.TabGUsh.Name = "TabGUsh"
        Me.TabGUsh.Size = New System.Drawing.Size(200, 100)
        Me.TabGUsh.TabIndex = 0
        '
        'DataGridShannonGU
        '
        Me.DataGridShannonGU.DataMember = ""
        Me.DataGridShannonGU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridShannonGU.Location = New System.Drawing.Point(0, 0)
        Me.DataGridShannonGU.Name = "DataGridShannonGU"
        Me.DataGridShannonGU.Size = New System.Drawing.Size(130, 80)
        Me.DataGridShannonGU.TabIndex = 0
        '
        'TabNei1973
        '
        Me.TabNei1973.Location = New System.Drawing.Point(0, 0)
        Me.TabNei1973.Name = "TabNei1973"
        Me.TabNei1973.Size = New System.Drawing.Size(200, 100)
        Me.TabNei1973.TabIndex = 0
        '
        'DataGridNei1973
        '
        Me.DataGridNei1973.DataMember = ""
        Me.DataGridNei1973.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridNei1973.Location = New System.Drawing.Point(0, 0)
        Me.DataGridNei1973.Name = "DataGridNei1973"
        Me.DataGridNei1973.Size = New System.Drawing.Size(130, 80)
        Me.DataGridNei1973.TabIndex = 0
        '
        'Splitter2
        '
        Me.Splitter2.Location = New System.Drawing.Point(0, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(3, 3)
        Me.Splitter2.TabIndex = 0
        Me.Splitter2.TabStop = False
        '
        'TabWithinPopulation
        '
        Me.TabWithinPopulation.Location = New System.Drawing.Point(0, 0)
        Me.TabWithinPopulation.Name = "TabWithinPopulation"
        Me.TabWithinPopulation.Size = New System.Drawing.Size(200, 100)
        Me.TabWithinPopulation.TabIndex = 0
        '
        'GroupWithinPopulation
        '
        Me.GroupWithinPopulation.Location = New System.Drawing.Point(0, 0)
        Me.GroupWithinPopulation.Name = "GroupWithinPopulation"
        Me.GroupWithinPopulation.Size = New System.Drawing.Size(200, 100)
        Me.GroupWithinPopulation.TabIndex = 0
        Me.GroupWithinPopulation.TabStop = False
        '
        'lblTextKWd
        '
        Me.lblTextKWd.Location = New System.Drawing.Point(0, 0)
        Me.lblTextKWd.Name = "lblTextKWd"
        Me.lblTextKWd.Size = New System.Drawing.Size(100, 23)
        Me.lblTextKWd.TabIndex = 0
        '
        'lblKWd
        '
        Me.lblKWd.Location = New System.Drawing.Point(0, 0)
        Me.lblKWd.Name = "lblKWd"
        Me.lblKWd.Size = New System.Drawing.Size(100, 23)
        Me.lblKWd.TabIndex = 0
        '
        'lblTextKWj
        '
        Me.lblTextKWj.Location = New System.Drawing.Point(0, 0)
        Me.lblTextKWj.Name = "lblTextKWj"
        Me.lblTextKWj.Size = New System.Drawing.Size(100, 23)
        Me.lblTextKWj.TabIndex = 0
        '
        'lblKWj
        '
        Me.lblKWj.Location = New System.Drawing.Point(0, 0)
        Me.lblKWj.Name = "lblKWj"
        Me.lblKWj.Size = New System.Drawing.Size(100, 23)
        Me.lblKWj.TabIndex = 0
        '
        'lblTextKWm
        '
        Me.lblTextKWm.Location = New System.Drawing.Point(0, 0)
        Me.lblTextKWm.Name = "lblTextKWm"
        Me.lblTextKWm.Size = New System.Drawing.Size(100, 23)
        Me.lblTextKWm.TabIndex = 0
        '
        'lblKWm
        '
        Me.lblKWm.Location = New System.Drawing.Point(0, 0)
        Me.lblKWm.Name = "lblKWm"
        Me.lblKWm.Size = New System.Drawing.Size(100, 23)
        Me.lblKWm.TabIndex = 0
        '
        'cmdDiversityParameters
        '
        Me.cmdDiversityParameters.Location = New System.Drawing.Point(0, 0)
        Me.cmdDiversityParameters.Name = "cmdDiversityParameters"
        Me.cmdDiversityParameters.Size = New System.Drawing.Size(75, 23)
        Me.cmdDiversityParameters.TabIndex = 0
        '
        'lblText
        '
        Me.lblText.Location = New System.Drawing.Point(0, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(100, 23)
        Me.lblText.TabIndex = 0
        '
        'lblTextADWd
        '
        Me.lblTextADWd.Location = New System.Drawing.Point(0, 0)
        Me.lblTextADWd.Name = "lblTextADWd"
        Me.lblTextADWd.Size = New System.Drawing.Size(100, 23)
        Me.lblTextADWd.TabIndex = 0
        '
        'lblADWd
        '
        Me.lblADWd.Location = New System.Drawing.Point(0, 0)
        Me.lblADWd.Name = "lblADWd"
        Me.lblADWd.Size = New System.Drawing.Size(100, 23)
        Me.lblADWd.TabIndex = 0
        '
        'lblTextADWi
        '
        Me.lblTextADWi.Location = New System.Drawing.Point(0, 0)
        Me.lblTextADWi.Name = "lblTextADWi"
        Me.lblTextADWi.Size = New System.Drawing.Size(100, 23)
        Me.lblTextADWi.TabIndex = 0
        '
        'lblADWi
        '
        Me.lblADWi.Location = New System.Drawing.Point(0, 0)
        Me.lblADWi.Name = "lblADWi"
        Me.lblADWi.Size = New System.Drawing.Size(100, 23)
        Me.lblADWi.TabIndex = 0
        '
        'lblTextAD
        '
        Me.lblTextAD.Location = New System.Drawing.Point(0, 0)
        Me.lblTextAD.Name = "lblTextAD"
        Me.lblTextAD.Size = New System.Drawing.Size(100, 23)
        Me.lblTextAD.TabIndex = 0
        '
        'lblAD
        '
        Me.lblAD.Location = New System.Drawing.Point(0, 0)
        Me.lblAD.Name = "lblAD"
        Me.lblAD.Size = New System.Drawing.Size(100, 23)
        Me.lblAD.TabIndex = 0
        '
        'lblG
        '
        Me.lblG.Location = New System.Drawing.Point(0, 0)
        Me.lblG.Name = "lblG"
        Me.lblG.Size = New System.Drawing.Size(100, 23)
        Me.lblG.TabIndex = 0
        '
        'lblTextG
        '
        Me.lblTextG.Location = New System.Drawing.Point(0, 0)
        Me.lblTextG.Name = "lblTextG"
        Me.lblTextG.Size = New System.Drawing.Size(100, 23)
        Me.lblTextG.TabIndex = 0
        '
        'lblE
        '
        Me.lblE.Location = New System.Drawing.Point(0, 0)
        Me.lblE.Name = "lblE"
        Me.lblE.Size = New System.Drawing.Size(100, 23)
        Me.lblE.TabIndex = 0
        '
        'lblTextE
        '
        Me.lblTextE.Location = New System.Drawing.Point(0, 0)
        Me.lblTextE.Name = "lblTextE"
        Me.lblTextE.Size = New System.Drawing.Size(100, 23)
        Me.lblTextE.TabIndex = 0
        '
        'lblSH1
        '
        Me.lblSH1.Location = New System.Drawing.Point(0, 0)
        Me.lblSH1.Name = "lblSH1"
        Me.lblSH1.Size = New System.Drawing.Size(100, 23)
        Me.lblSH1.TabIndex = 0
        '
        'lblTextSH1
        '
        Me.lblTextSH1.Location = New System.Drawing.Point(0, 0)
        Me.lblTextSH1.Name = "lblTextSH1"
        Me.lblTextSH1.Size = New System.Drawing.Size(100, 23)
        Me.lblTextSH1.TabIndex = 0
        '
        'lblSt
        '
        Me.lblSt.Location = New System.Drawing.Point(0, 0)
        Me.lblSt.Name = "lblSt"
        Me.lblSt.Size = New System.Drawing.Size(100, 23)
        Me.lblSt.TabIndex = 0
        '
        'lblTextSt
        '
        Me.lblTextSt.Location = New System.Drawing.Point(0, 0)
        Me.lblTextSt.Name = "lblTextSt"
        Me.lblTextSt.Size = New System.Drawing.Size(100, 23)
        Me.lblTextSt.TabIndex = 0
        '
        'lblKd
        '
        Me.lblKd.Location = New System.Drawing.Point(0, 0)
        Me.lblKd.Name = "lblKd"
        Me.lblKd.Size = New System.Drawing.Size(100, 23)
        Me.lblKd.TabIndex = 0
        '
        'lblTextKd
        '
        Me.lblTextKd.Location = New System.Drawing.Point(0, 0)
        Me.lblTextKd.Name = "lblTextKd"
        Me.lblTextKd.Size = New System.Drawing.Size(100, 23)
        Me.lblTextKd.TabIndex = 0
        '
        'lblSh
        '
        Me.lblSh.Location = New System.Drawing.Point(0, 0)
        Me.lblSh.Name = "lblSh"
        Me.lblSh.Size = New System.Drawing.Size(100, 23)
        Me.lblSh.TabIndex = 0
        '
        'lblTextSh
        '
        Me.lblTextSh.Location = New System.Drawing.Point(0, 0)
        Me.lblTextSh.Name = "lblTextSh"
        Me.lblTextSh.Size = New System.Drawing.Size(100, 23)
        Me.lblTextSh.TabIndex = 0
        '
        'lblTextSi
        '
        Me.lblTextSi.Location = New System.Drawing.Point(0, 0)
        Me.lblTextSi.Name = "lblTextSi"
        Me.lblTextSi.Size = New System.Drawing.Size(100, 23)
        Me.lblTextSi.TabIndex = 0
        '
        'lblSi
        '
        Me.lblSi.Location = New System.Drawing.Point(0, 0)
        Me.lblSi.Name = "lblSi"
        Me.lblSi.Size = New System.Drawing.Size(100, 23)
        Me.lblSi.TabIndex = 0
        '
        'lblHs
        '
        Me.lblHs.Location = New System.Drawing.Point(0, 0)
        Me.lblHs.Name = "lblHs"
        Me.lblHs.Size = New System.Drawing.Size(100, 23)
        Me.lblHs.TabIndex = 0
        '
        'lblDiversityParameters
        '
        Me.lblDiversityParameters.Location = New System.Drawing.Point(0, 0)
        Me.lblDiversityParameters.Name = "lblDiversityParameters"
        Me.lblDiversityParameters.Size = New System.Drawing.Size(100, 23)
        Me.lblDiversityParameters.TabIndex = 0
        '
        'lblTextHs
        '
        Me.lblTextHs.Location = New System.Drawing.Point(0, 0)
        Me.lblTextHs.Name = "lblTextHs"
        Me.lblTextHs.Size = New System.Drawing.Size(100, 23)
        Me.lblTextHs.TabIndex = 0
        '
        'DataGridDiversityParameters
        '
        Me.DataGridDiversityParameters.DataMember = ""
        Me.DataGridDiversityParameters.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiversityParameters.Location = New System.Drawing.Point(0, 0)
        Me.DataGridDiversityParameters.Name = "DataGridDiversityParameters"
        Me.DataGridDiversityParameters.Size = New System.Drawing.Size(130, 80)
        Me.DataGridDiversityParameters.TabIndex = 0
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 3)
        Me.Splitter1.TabIndex = 0
        Me.Splitter1.TabStop = False
        '
        'TabFilesComment
        '
        Me.TabFilesComment.Location = New System.Drawing.Point(0, 0)
        Me.TabFilesComment.Name = "TabFilesComment"
        Me.TabFilesComment.Size = New System.Drawing.Size(200, 100)
        Me.TabFilesComment.TabIndex = 0
        '
        'GroupBoxFilesComment
        '
        Me.GroupBoxFilesComment.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxFilesComment.Name = "GroupBoxFilesComment"
        Me.GroupBoxFilesComment.Size = New System.Drawing.Size(200, 100)
        Me.GroupBoxFilesComment.TabIndex = 0
        Me.GroupBoxFilesComment.TabStop = False
        '
        'cmdExcelFileComment
        '
        Me.cmdExcelFileComment.Location = New System.Drawing.Point(0, 0)
        Me.cmdExcelFileComment.Name = "cmdExcelFileComment"
        Me.cmdExcelFileComment.Size = New System.Drawing.Size(75, 23)
        Me.cmdExcelFileComment.TabIndex = 0
        '
        'lblM115843
        '
        Me.lblM115843.Location = New System.Drawing.Point(0, 0)
        Me.lblM115843.Name = "lblM115843"
        Me.lblM115843.Size = New System.Drawing.Size(100, 23)
        Me.lblM115843.TabIndex = 0
        '
        'DataGridFilesComment
        '
        Me.DataGridFilesComment.DataMember = ""
        Me.DataGridFilesComment.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridFilesComment.Location = New System.Drawing.Point(0, 0)
        Me.DataGridFilesComment.Name = "DataGridFilesComment"
        Me.DataGridFilesComment.Size = New System.Drawing.Size(130, 80)
        Me.DataGridFilesComment.TabIndex = 0
        '
        'Splitter3
        '
        Me.Splitter3.Location = New System.Drawing.Point(0, 0)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(3, 3)
        Me.Splitter3.TabIndex = 0
        Me.Splitter3.TabStop = False
        '
        'TabPageComparisonOfDifferentials
        '
        Me.TabPageComparisonOfDifferentials.Location = New System.Drawing.Point(0, 0)
        Me.TabPageComparisonOfDifferentials.Name = "TabPageComparisonOfDifferentials"
        Me.TabPageComparisonOfDifferentials.Size = New System.Drawing.Size(200, 100)
        Me.TabPageComparisonOfDifferentials.TabIndex = 0
        '
        'GroupComparisonOfDiff
        '
        Me.GroupComparisonOfDiff.Location = New System.Drawing.Point(0, 0)
        Me.GroupComparisonOfDiff.Name = "GroupComparisonOfDiff"
        Me.GroupComparisonOfDiff.Size = New System.Drawing.Size(200, 100)
        Me.GroupComparisonOfDiff.TabIndex = 0
        Me.GroupComparisonOfDiff.TabStop = False
        '
        'lblM115841
        '
        Me.lblM115841.Location = New System.Drawing.Point(0, 0)
        Me.lblM115841.Name = "lblM115841"
        Me.lblM115841.Size = New System.Drawing.Size(100, 23)
        Me.lblM115841.TabIndex = 0
        '
        'cmdExcel3
        '
        Me.cmdExcel3.Location = New System.Drawing.Point(0, 0)
        Me.cmdExcel3.Name = "cmdExcel3"
        Me.cmdExcel3.Size = New System.Drawing.Size(75, 23)
        Me.cmdExcel3.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'ChkSquare1
        '
        Me.ChkSquare1.Location = New System.Drawing.Point(0, 0)
        Me.ChkSquare1.Name = "ChkSquare1"
        Me.ChkSquare1.Size = New System.Drawing.Size(104, 24)
        Me.ChkSquare1.TabIndex = 0
        '
        'rdoCorrelation
        '
        Me.rdoCorrelation.Location = New System.Drawing.Point(0, 0)
        Me.rdoCorrelation.Name = "rdoCorrelation"
        Me.rdoCorrelation.Size = New System.Drawing.Size(104, 24)
        Me.rdoCorrelation.TabIndex = 0
        '
        'lblCorrelation
        '
        Me.lblCorrelation.Location = New System.Drawing.Point(0, 0)
        Me.lblCorrelation.Name = "lblCorrelation"
        Me.lblCorrelation.Size = New System.Drawing.Size(100, 23)
        Me.lblCorrelation.TabIndex = 0
        '
        'rdoAssociation
        '
        Me.rdoAssociation.Location = New System.Drawing.Point(0, 0)
        Me.rdoAssociation.Name = "rdoAssociation"
        Me.rdoAssociation.Size = New System.Drawing.Size(104, 24)
        Me.rdoAssociation.TabIndex = 0
        '
        'lblAssociation
        '
        Me.lblAssociation.Location = New System.Drawing.Point(0, 0)
        Me.lblAssociation.Name = "lblAssociation"
        Me.lblAssociation.Size = New System.Drawing.Size(100, 23)
        Me.lblAssociation.TabIndex = 0
        '
        'rdoBoth
        '
        Me.rdoBoth.Location = New System.Drawing.Point(0, 0)
        Me.rdoBoth.Name = "rdoBoth"
        Me.rdoBoth.Size = New System.Drawing.Size(104, 24)
        Me.rdoBoth.TabIndex = 0
        '
        'lblBoth
        '
        Me.lblBoth.Location = New System.Drawing.Point(0, 0)
        Me.lblBoth.Name = "lblBoth"
        Me.lblBoth.Size = New System.Drawing.Size(100, 23)
        Me.lblBoth.TabIndex = 0
        '
        'DataGridComparisonOfDiff
        '
        Me.DataGridComparisonOfDiff.DataMember = ""
        Me.DataGridComparisonOfDiff.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridComparisonOfDiff.Location = New System.Drawing.Point(0, 0)
        Me.DataGridComparisonOfDiff.Name = "DataGridComparisonOfDiff"
        Me.DataGridComparisonOfDiff.Size = New System.Drawing.Size(130, 80)
        Me.DataGridComparisonOfDiff.TabIndex = 0
        '
        'TabPageVirulenceFreguency
        '
        Me.TabPageVirulenceFreguency.Location = New System.Drawing.Point(0, 0)
        Me.TabPageVirulenceFreguency.Name = "TabPageVirulenceFreguency"
        Me.TabPageVirulenceFreguency.Size = New System.Drawing.Size(200, 100)
        Me.TabPageVirulenceFreguency.TabIndex = 0
        '
        'GroupVirulenceFrequency
        '
        Me.GroupVirulenceFrequency.Location = New System.Drawing.Point(0, 0)
        Me.GroupVirulenceFrequency.Name = "GroupVirulenceFrequency"
        Me.GroupVirulenceFrequency.Size = New System.Drawing.Size(200, 100)
        Me.GroupVirulenceFrequency.TabIndex = 0
        Me.GroupVirulenceFrequency.TabStop = False
        '
        'cmdExcel2
        '
        Me.cmdExcel2.Location = New System.Drawing.Point(0, 0)
        Me.cmdExcel2.Name = "cmdExcel2"
        Me.cmdExcel2.Size = New System.Drawing.Size(75, 23)
        Me.cmdExcel2.TabIndex = 0
        '
        'cmdAverage1
        '
        Me.cmdAverage1.Location = New System.Drawing.Point(0, 0)
        Me.cmdAverage1.Name = "cmdAverage1"
        Me.cmdAverage1.Size = New System.Drawing.Size(75, 23)
        Me.cmdAverage1.TabIndex = 0
        '
        'cmdAverageSE1
        '
        Me.cmdAverageSE1.Location = New System.Drawing.Point(0, 0)
        Me.cmdAverageSE1.Name = "cmdAverageSE1"
        Me.cmdAverageSE1.Size = New System.Drawing.Size(75, 23)
        Me.cmdAverageSE1.TabIndex = 0
        '
        'DataGridVirulenceFrequency
        '
        Me.DataGridVirulenceFrequency.DataMember = ""
        Me.DataGridVirulenceFrequency.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridVirulenceFrequency.Location = New System.Drawing.Point(0, 0)
        Me.DataGridVirulenceFrequency.Name = "DataGridVirulenceFrequency"
        Me.DataGridVirulenceFrequency.Size = New System.Drawing.Size(130, 80)
        Me.DataGridVirulenceFrequency.TabIndex = 0
        '
        'lblVirulenceFrequency
        '
        Me.lblVirulenceFrequency.Location = New System.Drawing.Point(0, 0)
        Me.lblVirulenceFrequency.Name = "lblVirulenceFrequency"
        Me.lblVirulenceFrequency.Size = New System.Drawing.Size(100, 23)
        Me.lblVirulenceFrequency.TabIndex = 0
        '
        'TabPageAccrossAll
        '
        Me.TabPageAccrossAll.Location = New System.Drawing.Point(0, 0)
        Me.TabPageAccrossAll.Name = "TabPageAccrossAll"
        Me.TabPageAccrossAll.Size = New System.Drawing.Size(200, 100)
        Me.TabPageAccrossAll.TabIndex = 0
        '
        'GroupAccrossAll
        '
        Me.GroupAccrossAll.Location = New System.Drawing.Point(0, 0)
        Me.GroupAccrossAll.Name = "GroupAccrossAll"
        Me.GroupAccrossAll.Size = New System.Drawing.Size(200, 100)
        Me.GroupAccrossAll.TabIndex = 0
        Me.GroupAccrossAll.TabStop = False
        '
        'lblDataGridAccrossAllRows
        '
        Me.lblDataGridAccrossAllRows.Location = New System.Drawing.Point(0, 0)
        Me.lblDataGridAccrossAllRows.Name = "lblDataGridAccrossAllRows"
        Me.lblDataGridAccrossAllRows.Size = New System.Drawing.Size(100, 23)
        Me.lblDataGridAccrossAllRows.TabIndex = 0
        '
        'cmdExcelAccrossAll
        '
        Me.cmdExcelAccrossAll.Location = New System.Drawing.Point(0, 0)
        Me.cmdExcelAccrossAll.Name = "cmdExcelAccrossAll"
        Me.cmdExcelAccrossAll.Size = New System.Drawing.Size(75, 23)
        Me.cmdExcelAccrossAll.TabIndex = 0
        '
        'DataGridAccrossAll
        '
        Me.DataGridAccrossAll.DataMember = ""
        Me.DataGridAccrossAll.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridAccrossAll.Location = New System.Drawing.Point(0, 0)
        Me.DataGridAccrossAll.Name = "DataGridAccrossAll"
        Me.DataGridAccrossAll.Size = New System.Drawing.Size(130, 80)
        Me.DataGridAccrossAll.TabIndex = 0
        '
        'lblAccrossAll
        '
        Me.lblAccrossAll.Location = New System.Drawing.Point(0, 0)
        Me.lblAccrossAll.Name = "lblAccrossAll"
        Me.lblAccrossAll.Size = New System.Drawing.Size(100, 23)
        Me.lblAccrossAll.TabIndex = 0
        '
        'TabPageListOfCommonPhenotypes
        '
        Me.TabPageListOfCommonPhenotypes.Location = New System.Drawing.Point(0, 0)
        Me.TabPageListOfCommonPhenotypes.Name = "TabPageListOfCommonPhenotypes"
        Me.TabPageListOfCommonPhenotypes.Size = New System.Drawing.Size(200, 100)
        Me.TabPageListOfCommonPhenotypes.TabIndex = 0
        '
        'GroupCommonPhenotypes
        '
        Me.GroupCommonPhenotypes.Location = New System.Drawing.Point(0, 0)
        Me.GroupCommonPhenotypes.Name = "GroupCommonPhenotypes"
        Me.GroupCommonPhenotypes.Size = New System.Drawing.Size(200, 100)
        Me.GroupCommonPhenotypes.TabIndex = 0
        Me.GroupCommonPhenotypes.TabStop = False
        '
        'lblDataCommonPhenoTypeRows
        '
        Me.lblDataCommonPhenoTypeRows.Location = New System.Drawing.Point(0, 0)
        Me.lblDataCommonPhenoTypeRows.Name = "lblDataCommonPhenoTypeRows"
        Me.lblDataCommonPhenoTypeRows.Size = New System.Drawing.Size(100, 23)
        Me.lblDataCommonPhenoTypeRows.TabIndex = 0
        '
        'cmdExcelPairwiseCommonPhenotypes
        '
        Me.cmdExcelPairwiseCommonPhenotypes.Location = New System.Drawing.Point(0, 0)
        Me.cmdExcelPairwiseCommonPhenotypes.Name = "cmdExcelPairwiseCommonPhenotypes"
        Me.cmdExcelPairwiseCommonPhenotypes.Size = New System.Drawing.Size(75, 23)
        Me.cmdExcelPairwiseCommonPhenotypes.TabIndex = 0
        '
        'lblListOfCommonPhenotypes
        '
        Me.lblListOfCommonPhenotypes.Location = New System.Drawing.Point(0, 0)
        Me.lblListOfCommonPhenotypes.Name = "lblListOfCommonPhenotypes"
        Me.lblListOfCommonPhenotypes.Size = New System.Drawing.Size(100, 23)
        Me.lblListOfCommonPhenotypes.TabIndex = 0
        '
        'DataCommonPhenoType
        '
        Me.DataCommonPhenoType.DataMember = ""
        Me.DataCommonPhenoType.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataCommonPhenoType.Location = New System.Drawing.Point(0, 0)
        Me.DataCommonPhenoType.Name = "DataCommonPhenoType"
        Me.DataCommonPhenoType.Size = New System.Drawing.Size(130, 80)
        Me.DataCommonPhenoType.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(0, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 0
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(0, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 0
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(0, 0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 0
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(120, 96)
        Me.ListBox1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Controls.Add(Me.Button9)
        Me.GroupBox2.Controls.Add(Me.ListBox2)
        Me.GroupBox2.Controls.Add(Me.ListBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 11)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(680, 424)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(28, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(225, 20)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Folder"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(246, 34)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(63, 20)
        Me.Button5.TabIndex = 40
        Me.Button5.Text = "..."
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(28, 34)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(218, 20)
        Me.TextBox1.TabIndex = 39
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button6.Location = New System.Drawing.Point(317, 235)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(48, 24)
        Me.Button6.TabIndex = 38
        Me.Button6.Text = "<<"
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button7.Location = New System.Drawing.Point(317, 161)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(48, 24)
        Me.Button7.TabIndex = 37
        Me.Button7.Text = ">>"
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button8.Location = New System.Drawing.Point(317, 198)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(48, 24)
        Me.Button8.TabIndex = 36
        Me.Button8.Text = "<"
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button9.Location = New System.Drawing.Point(317, 126)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(48, 24)
        Me.Button9.TabIndex = 35
        Me.Button9.Text = ">"
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(371, 57)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(281, 355)
        Me.ListBox2.TabIndex = 34
        '
        'ListBox3
        '
        Me.ListBox3.Location = New System.Drawing.Point(28, 57)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(282, 355)
        Me.ListBox3.TabIndex = 33
        '
        'frmDataEntryGroup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(704, 454)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "frmDataEntryGroup"
        CType(Me.DataGridMatrixOne2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridMatrixOne1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataMatrixDissimilarity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataVirulenceComplexity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridMatrixOne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridNei1972, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstDUm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstDUj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstDUd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstGUm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstGUj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenGstGUd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridObdefenLeonard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridKBSimple, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridKBJaccard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridKBDice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridSimpsonDU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridSimpsonGU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDADSimple, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDADJaccard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDADDice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridRogers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiffAPSimple, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiffAPJaccard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiffAPDice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiffAPSimpleMove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiffAPJaccardMove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiffAPDiceMove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiffAPSimpleMoveMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiffAPJaccardMoveMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiffAPDiceMoveMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridShannonDU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridShannonGU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridNei1973, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDiversityParameters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridFilesComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridComparisonOfDiff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridVirulenceFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridAccrossAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataCommonPhenoType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
