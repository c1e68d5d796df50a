Partial Class frmDataEntry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataEntry))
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
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabFrequ.SuspendLayout()
        Me.TabFields.SuspendLayout()
        Me.GroupIndex.SuspendLayout()
        Me.TabPageComparisonOfPhenotypes.SuspendLayout()
        Me.GroupMoreFiles.SuspendLayout()
        CType(Me.DataGridMatrixOne2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridMatrixOne1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataMatrixDissimilarity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFreguencyOfPhenotypes.SuspendLayout()
        Me.GroupOneFile.SuspendLayout()
        CType(Me.DataVirulenceComplexity, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.DataGridObdefenGstDUm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDUJaccard.SuspendLayout()
        CType(Me.DataGridObdefenGstDUj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDUDice.SuspendLayout()
        CType(Me.DataGridObdefenGstDUd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabKWGU.SuspendLayout()
        Me.TabGU.SuspendLayout()
        Me.TabGUSimple.SuspendLayout()
        CType(Me.DataGridObdefenGstGUm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGUJaccard.SuspendLayout()
        CType(Me.DataGridObdefenGstGUj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGUDice.SuspendLayout()
        CType(Me.DataGridObdefenGstGUd, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabDADDise.SuspendLayout()
        CType(Me.DataGridDADDice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabRogersDestance.SuspendLayout()
        CType(Me.DataGridRogers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiffAP.SuspendLayout()
        Me.TabDif.SuspendLayout()
        Me.TabDiff.SuspendLayout()
        Me.TabDissimilarityCoefficients.SuspendLayout()
        Me.TabDiffSimple.SuspendLayout()
        CType(Me.DataGridDiffAPSimple, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiffJaccard.SuspendLayout()
        CType(Me.DataGridDiffAPJaccard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiffDice.SuspendLayout()
        CType(Me.DataGridDiffAPDice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiffMove.SuspendLayout()
        Me.TabDissimilarityCoefficientsMove.SuspendLayout()
        Me.TabDiffSimpleMove.SuspendLayout()
        CType(Me.DataGridDiffAPSimpleMove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiffJaccardMove.SuspendLayout()
        CType(Me.DataGridDiffAPJaccardMove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiffDiceMove.SuspendLayout()
        CType(Me.DataGridDiffAPDiceMove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiffMoveMin.SuspendLayout()
        Me.TabDissimilarityCoefficientsMoveMin.SuspendLayout()
        Me.TabDiffSimpleMoveMin.SuspendLayout()
        CType(Me.DataGridDiffAPSimpleMoveMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiffJaccardMoveMin.SuspendLayout()
        CType(Me.DataGridDiffAPJaccardMoveMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiffDiceMoveMin.SuspendLayout()
        CType(Me.DataGridDiffAPDiceMoveMin, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabPageAccrossAll.SuspendLayout()
        Me.GroupAccrossAll.SuspendLayout()
        CType(Me.DataGridAccrossAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageListOfCommonPhenotypes.SuspendLayout()
        Me.GroupCommonPhenotypes.SuspendLayout()
        CType(Me.DataCommonPhenoType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabFrequ
        '
        Me.TabFrequ.Controls.Add(Me.TabFields)
        Me.TabFrequ.Controls.Add(Me.TabPageComparisonOfPhenotypes)
        Me.TabFrequ.Controls.Add(Me.TabFreguencyOfPhenotypes)
        Me.TabFrequ.Controls.Add(Me.TabBetweenPopulationDeversity)
        Me.TabFrequ.Controls.Add(Me.TabWithinPopulation)
        Me.TabFrequ.Controls.Add(Me.TabFilesComment)
        Me.TabFrequ.Controls.Add(Me.TabPageComparisonOfDifferentials)
        Me.TabFrequ.Controls.Add(Me.TabPageVirulenceFreguency)
        Me.TabFrequ.Controls.Add(Me.TabPageAccrossAll)
        Me.TabFrequ.Controls.Add(Me.TabPageListOfCommonPhenotypes)
        Me.TabFrequ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabFrequ.Location = New System.Drawing.Point(0, 0)
        Me.TabFrequ.Name = "TabFrequ"
        Me.TabFrequ.SelectedIndex = 0
        Me.TabFrequ.Size = New System.Drawing.Size(1025, 744)
        Me.TabFrequ.TabIndex = 0
        '
        'TabFields
        '
        Me.TabFields.Controls.Add(Me.lblFolder)
        Me.TabFields.Controls.Add(Me.lblM117840)
        Me.TabFields.Controls.Add(Me.lblDescriptiveFile)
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
        '
        'lblFolder
        '
        Me.lblFolder.Location = New System.Drawing.Point(18, 14)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(225, 20)
        Me.lblFolder.TabIndex = 32
        Me.lblFolder.Text = "Folder"
        Me.lblFolder.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblM117840
        '
        Me.lblM117840.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblM117840.Location = New System.Drawing.Point(358, 468)
        Me.lblM117840.Name = "lblM117840"
        Me.lblM117840.Size = New System.Drawing.Size(280, 16)
        Me.lblM117840.TabIndex = 31
        Me.lblM117840.Text = "M117840"
        '
        'lblDescriptiveFile
        '
        Me.lblDescriptiveFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDescriptiveFile.Location = New System.Drawing.Point(16, 468)
        Me.lblDescriptiveFile.Name = "lblDescriptiveFile"
        Me.lblDescriptiveFile.Size = New System.Drawing.Size(280, 16)
        Me.lblDescriptiveFile.TabIndex = 30
        Me.lblDescriptiveFile.Text = "Binary files(original or converted)"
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
        Me.GroupIndex.Location = New System.Drawing.Point(660, 192)
        Me.GroupIndex.Name = "GroupIndex"
        Me.GroupIndex.Size = New System.Drawing.Size(260, 93)
        Me.GroupIndex.TabIndex = 29
        Me.GroupIndex.TabStop = False
        Me.GroupIndex.Text = "Dissimilarity coefficients"
        '
        'lblDice
        '
        Me.lblDice.Location = New System.Drawing.Point(40, 69)
        Me.lblDice.Name = "lblDice"
        Me.lblDice.Size = New System.Drawing.Size(208, 17)
        Me.lblDice.TabIndex = 5
        Me.lblDice.Text = "Dice"
        '
        'lblJaccard
        '
        Me.lblJaccard.Location = New System.Drawing.Point(40, 44)
        Me.lblJaccard.Name = "lblJaccard"
        Me.lblJaccard.Size = New System.Drawing.Size(208, 17)
        Me.lblJaccard.TabIndex = 4
        Me.lblJaccard.Text = "Jaccard"
        '
        'lblSimple
        '
        Me.lblSimple.Location = New System.Drawing.Point(40, 21)
        Me.lblSimple.Name = "lblSimple"
        Me.lblSimple.Size = New System.Drawing.Size(208, 16)
        Me.lblSimple.TabIndex = 3
        Me.lblSimple.Text = "Simple"
        '
        'ChkDice
        '
        Me.ChkDice.Location = New System.Drawing.Point(13, 68)
        Me.ChkDice.Name = "ChkDice"
        Me.ChkDice.Size = New System.Drawing.Size(14, 20)
        Me.ChkDice.TabIndex = 2
        '
        'ChkJaccard
        '
        Me.ChkJaccard.Location = New System.Drawing.Point(13, 42)
        Me.ChkJaccard.Name = "ChkJaccard"
        Me.ChkJaccard.Size = New System.Drawing.Size(14, 21)
        Me.ChkJaccard.TabIndex = 1
        '
        'ChkSimple
        '
        Me.ChkSimple.Location = New System.Drawing.Point(13, 18)
        Me.ChkSimple.Name = "ChkSimple"
        Me.ChkSimple.Size = New System.Drawing.Size(14, 22)
        Me.ChkSimple.TabIndex = 0
        '
        'lblSaveToFile
        '
        Me.lblSaveToFile.Location = New System.Drawing.Point(660, 72)
        Me.lblSaveToFile.Name = "lblSaveToFile"
        Me.lblSaveToFile.Size = New System.Drawing.Size(300, 87)
        Me.lblSaveToFile.TabIndex = 16
        '
        'ChkSaveToFile
        '
        Me.ChkSaveToFile.Location = New System.Drawing.Point(660, 48)
        Me.ChkSaveToFile.Name = "ChkSaveToFile"
        Me.ChkSaveToFile.Size = New System.Drawing.Size(120, 21)
        Me.ChkSaveToFile.TabIndex = 15
        Me.ChkSaveToFile.Text = "Save To File"
        '
        'lblTypeAnalisis
        '
        Me.lblTypeAnalisis.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeAnalisis.ForeColor = System.Drawing.Color.Red
        Me.lblTypeAnalisis.Location = New System.Drawing.Point(660, 16)
        Me.lblTypeAnalisis.Name = "lblTypeAnalisis"
        Me.lblTypeAnalisis.Size = New System.Drawing.Size(300, 16)
        Me.lblTypeAnalisis.TabIndex = 12
        '
        'cmdPath
        '
        Me.cmdPath.Location = New System.Drawing.Point(236, 36)
        Me.cmdPath.Name = "cmdPath"
        Me.cmdPath.Size = New System.Drawing.Size(63, 20)
        Me.cmdPath.TabIndex = 11
        Me.cmdPath.Text = "..."
        '
        'txtVatPathFile
        '
        Me.txtVatPathFile.Location = New System.Drawing.Point(18, 36)
        Me.txtVatPathFile.Name = "txtVatPathFile"
        Me.txtVatPathFile.ReadOnly = True
        Me.txtVatPathFile.Size = New System.Drawing.Size(218, 20)
        Me.txtVatPathFile.TabIndex = 10
        '
        'cmdRunOneFile
        '
        Me.cmdRunOneFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdRunOneFile.Location = New System.Drawing.Point(359, 16)
        Me.cmdRunOneFile.Name = "cmdRunOneFile"
        Me.cmdRunOneFile.Size = New System.Drawing.Size(88, 24)
        Me.cmdRunOneFile.TabIndex = 9
        Me.cmdRunOneFile.Text = "Within"
        '
        'cmdRun
        '
        Me.cmdRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdRun.Location = New System.Drawing.Point(467, 16)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.Size = New System.Drawing.Size(87, 24)
        Me.cmdRun.TabIndex = 7
        Me.cmdRun.Text = "Between"
        '
        'btnFromRunAll
        '
        Me.btnFromRunAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFromRunAll.Location = New System.Drawing.Point(307, 237)
        Me.btnFromRunAll.Name = "btnFromRunAll"
        Me.btnFromRunAll.Size = New System.Drawing.Size(48, 24)
        Me.btnFromRunAll.TabIndex = 6
        Me.btnFromRunAll.Text = "<<"
        '
        'btnToRunAll
        '
        Me.btnToRunAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnToRunAll.Location = New System.Drawing.Point(307, 163)
        Me.btnToRunAll.Name = "btnToRunAll"
        Me.btnToRunAll.Size = New System.Drawing.Size(48, 24)
        Me.btnToRunAll.TabIndex = 5
        Me.btnToRunAll.Text = ">>"
        '
        'btnFromRun
        '
        Me.btnFromRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFromRun.Location = New System.Drawing.Point(307, 200)
        Me.btnFromRun.Name = "btnFromRun"
        Me.btnFromRun.Size = New System.Drawing.Size(48, 24)
        Me.btnFromRun.TabIndex = 4
        Me.btnFromRun.Text = "<"
        '
        'btnToRun
        '
        Me.btnToRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnToRun.Location = New System.Drawing.Point(307, 128)
        Me.btnToRun.Name = "btnToRun"
        Me.btnToRun.Size = New System.Drawing.Size(48, 24)
        Me.btnToRun.TabIndex = 3
        Me.btnToRun.Text = ">"
        '
        'lstFilesToRun
        '
        Me.lstFilesToRun.Location = New System.Drawing.Point(361, 59)
        Me.lstFilesToRun.Name = "lstFilesToRun"
        Me.lstFilesToRun.Size = New System.Drawing.Size(281, 329)
        Me.lstFilesToRun.TabIndex = 2
        '
        'lstFiles
        '
        Me.lstFiles.Location = New System.Drawing.Point(18, 59)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(282, 329)
        Me.lstFiles.TabIndex = 0
        '
        'TabPageComparisonOfPhenotypes
        '
        Me.TabPageComparisonOfPhenotypes.Controls.Add(Me.GroupMoreFiles)
        Me.TabPageComparisonOfPhenotypes.Controls.Add(Me.Splitter4)
        Me.TabPageComparisonOfPhenotypes.Location = New System.Drawing.Point(4, 22)
        Me.TabPageComparisonOfPhenotypes.Name = "TabPageComparisonOfPhenotypes"
        Me.TabPageComparisonOfPhenotypes.Size = New System.Drawing.Size(1017, 718)
        Me.TabPageComparisonOfPhenotypes.TabIndex = 2
        Me.TabPageComparisonOfPhenotypes.Text = "Comparison of individuals"
        '
        'GroupMoreFiles
        '
        Me.GroupMoreFiles.Controls.Add(Me.lblM115846)
        Me.GroupMoreFiles.Controls.Add(Me.lblGridMatrixOne2)
        Me.GroupMoreFiles.Controls.Add(Me.lblGridMatrixOne1)
        Me.GroupMoreFiles.Controls.Add(Me.DataGridMatrixOne2)
        Me.GroupMoreFiles.Controls.Add(Me.DataGridMatrixOne1)
        Me.GroupMoreFiles.Controls.Add(Me.cmdExcelComparisonOfIndividuals)
        Me.GroupMoreFiles.Controls.Add(Me.ChkSquare)
        Me.GroupMoreFiles.Controls.Add(Me.lblM115842)
        Me.GroupMoreFiles.Controls.Add(Me.cboDissimilarity)
        Me.GroupMoreFiles.Controls.Add(Me.lblDissimilarityMeasure)
        Me.GroupMoreFiles.Controls.Add(Me.lblFiles)
        Me.GroupMoreFiles.Controls.Add(Me.DataMatrixDissimilarity)
        Me.GroupMoreFiles.Controls.Add(Me.cboListFileView)
        Me.GroupMoreFiles.Location = New System.Drawing.Point(2, 2)
        Me.GroupMoreFiles.Name = "GroupMoreFiles"
        Me.GroupMoreFiles.Size = New System.Drawing.Size(1045, 678)
        Me.GroupMoreFiles.TabIndex = 10
        Me.GroupMoreFiles.TabStop = False
        Me.GroupMoreFiles.Text = "Two samples"
        '
        'lblM115846
        '
        Me.lblM115846.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM115846.ForeColor = System.Drawing.Color.Blue
        Me.lblM115846.Location = New System.Drawing.Point(369, 341)
        Me.lblM115846.Name = "lblM115846"
        Me.lblM115846.Size = New System.Drawing.Size(368, 20)
        Me.lblM115846.TabIndex = 64
        Me.lblM115846.Text = "M115846"
        '
        'lblGridMatrixOne2
        '
        Me.lblGridMatrixOne2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGridMatrixOne2.Location = New System.Drawing.Point(553, 367)
        Me.lblGridMatrixOne2.Name = "lblGridMatrixOne2"
        Me.lblGridMatrixOne2.Size = New System.Drawing.Size(454, 20)
        Me.lblGridMatrixOne2.TabIndex = 63
        Me.lblGridMatrixOne2.Text = "Label2"
        Me.lblGridMatrixOne2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGridMatrixOne1
        '
        Me.lblGridMatrixOne1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGridMatrixOne1.Location = New System.Drawing.Point(7, 367)
        Me.lblGridMatrixOne1.Name = "lblGridMatrixOne1"
        Me.lblGridMatrixOne1.Size = New System.Drawing.Size(453, 20)
        Me.lblGridMatrixOne1.TabIndex = 62
        Me.lblGridMatrixOne1.Text = "Label1"
        Me.lblGridMatrixOne1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridMatrixOne2
        '
        Me.DataGridMatrixOne2.DataMember = ""
        Me.DataGridMatrixOne2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridMatrixOne2.Location = New System.Drawing.Point(553, 388)
        Me.DataGridMatrixOne2.Name = "DataGridMatrixOne2"
        Me.DataGridMatrixOne2.Size = New System.Drawing.Size(454, 161)
        Me.DataGridMatrixOne2.TabIndex = 61
        '
        'DataGridMatrixOne1
        '
        Me.DataGridMatrixOne1.DataMember = ""
        Me.DataGridMatrixOne1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridMatrixOne1.Location = New System.Drawing.Point(7, 388)
        Me.DataGridMatrixOne1.Name = "DataGridMatrixOne1"
        Me.DataGridMatrixOne1.Size = New System.Drawing.Size(453, 161)
        Me.DataGridMatrixOne1.TabIndex = 60
        '
        'cmdExcelComparisonOfIndividuals
        '
        Me.cmdExcelComparisonOfIndividuals.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdExcelComparisonOfIndividuals.ImageIndex = 0
        Me.cmdExcelComparisonOfIndividuals.ImageList = Me.ImageList1
        Me.cmdExcelComparisonOfIndividuals.Location = New System.Drawing.Point(786, 30)
        Me.cmdExcelComparisonOfIndividuals.Name = "cmdExcelComparisonOfIndividuals"
        Me.cmdExcelComparisonOfIndividuals.Size = New System.Drawing.Size(86, 25)
        Me.cmdExcelComparisonOfIndividuals.TabIndex = 59
        Me.cmdExcelComparisonOfIndividuals.Text = "Excel"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'ChkSquare
        '
        Me.ChkSquare.Location = New System.Drawing.Point(897, 37)
        Me.ChkSquare.Name = "ChkSquare"
        Me.ChkSquare.Size = New System.Drawing.Size(137, 16)
        Me.ChkSquare.TabIndex = 12
        Me.ChkSquare.Text = "Square"
        '
        'lblM115842
        '
        Me.lblM115842.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM115842.ForeColor = System.Drawing.Color.Blue
        Me.lblM115842.Location = New System.Drawing.Point(369, 8)
        Me.lblM115842.Name = "lblM115842"
        Me.lblM115842.Size = New System.Drawing.Size(368, 20)
        Me.lblM115842.TabIndex = 9
        Me.lblM115842.Text = "M115842"
        '
        'cboDissimilarity
        '
        Me.cboDissimilarity.Location = New System.Drawing.Point(562, 34)
        Me.cboDissimilarity.Name = "cboDissimilarity"
        Me.cboDissimilarity.Size = New System.Drawing.Size(208, 21)
        Me.cboDissimilarity.TabIndex = 5
        '
        'lblDissimilarityMeasure
        '
        Me.lblDissimilarityMeasure.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDissimilarityMeasure.Location = New System.Drawing.Point(434, 34)
        Me.lblDissimilarityMeasure.Name = "lblDissimilarityMeasure"
        Me.lblDissimilarityMeasure.Size = New System.Drawing.Size(120, 16)
        Me.lblDissimilarityMeasure.TabIndex = 4
        Me.lblDissimilarityMeasure.Text = "Dissimilarity measure:"
        '
        'lblFiles
        '
        Me.lblFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblFiles.Location = New System.Drawing.Point(8, 34)
        Me.lblFiles.Name = "lblFiles"
        Me.lblFiles.Size = New System.Drawing.Size(136, 16)
        Me.lblFiles.TabIndex = 3
        Me.lblFiles.Text = "M117410Files:"
        '
        'DataMatrixDissimilarity
        '
        Me.DataMatrixDissimilarity.AllowSorting = False
        Me.DataMatrixDissimilarity.DataMember = ""
        Me.DataMatrixDissimilarity.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataMatrixDissimilarity.Location = New System.Drawing.Point(8, 61)
        Me.DataMatrixDissimilarity.Name = "DataMatrixDissimilarity"
        Me.DataMatrixDissimilarity.Size = New System.Drawing.Size(1000, 279)
        Me.DataMatrixDissimilarity.TabIndex = 2
        '
        'cboListFileView
        '
        Me.cboListFileView.Location = New System.Drawing.Point(151, 34)
        Me.cboListFileView.Name = "cboListFileView"
        Me.cboListFileView.Size = New System.Drawing.Size(208, 21)
        Me.cboListFileView.TabIndex = 10
        '
        'Splitter4
        '
        Me.Splitter4.Location = New System.Drawing.Point(0, 0)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(1053, 718)
        Me.Splitter4.TabIndex = 0
        Me.Splitter4.TabStop = False
        '
        'TabFreguencyOfPhenotypes
        '
        Me.TabFreguencyOfPhenotypes.Controls.Add(Me.GroupOneFile)
        Me.TabFreguencyOfPhenotypes.Location = New System.Drawing.Point(4, 22)
        Me.TabFreguencyOfPhenotypes.Name = "TabFreguencyOfPhenotypes"
        Me.TabFreguencyOfPhenotypes.Size = New System.Drawing.Size(1017, 718)
        Me.TabFreguencyOfPhenotypes.TabIndex = 1
        Me.TabFreguencyOfPhenotypes.Text = "Freguency of phenotypes"
        '
        'GroupOneFile
        '
        Me.GroupOneFile.Controls.Add(Me.cmdExcel1)
        Me.GroupOneFile.Controls.Add(Me.cmdAverage)
        Me.GroupOneFile.Controls.Add(Me.cmdAverageSE)
        Me.GroupOneFile.Controls.Add(Me.lblVirulenceComplexity)
        Me.GroupOneFile.Controls.Add(Me.DataVirulenceComplexity)
        Me.GroupOneFile.Controls.Add(Me.lblFreguencyOfPhenotypes)
        Me.GroupOneFile.Controls.Add(Me.DataGridMatrixOne)
        Me.GroupOneFile.Location = New System.Drawing.Point(2, 2)
        Me.GroupOneFile.Name = "GroupOneFile"
        Me.GroupOneFile.Size = New System.Drawing.Size(1013, 628)
        Me.GroupOneFile.TabIndex = 2
        Me.GroupOneFile.TabStop = False
        Me.GroupOneFile.Text = "Sample"
        '
        'cmdExcel1
        '
        Me.cmdExcel1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdExcel1.ImageIndex = 0
        Me.cmdExcel1.ImageList = Me.ImageList1
        Me.cmdExcel1.Location = New System.Drawing.Point(877, 26)
        Me.cmdExcel1.Name = "cmdExcel1"
        Me.cmdExcel1.Size = New System.Drawing.Size(86, 25)
        Me.cmdExcel1.TabIndex = 58
        Me.cmdExcel1.Text = "Excel"
        '
        'cmdAverage
        '
        Me.cmdAverage.Location = New System.Drawing.Point(784, 26)
        Me.cmdAverage.Name = "cmdAverage"
        Me.cmdAverage.Size = New System.Drawing.Size(86, 25)
        Me.cmdAverage.TabIndex = 57
        Me.cmdAverage.Text = "Average"
        '
        'cmdAverageSE
        '
        Me.cmdAverageSE.Location = New System.Drawing.Point(662, 26)
        Me.cmdAverageSE.Name = "cmdAverageSE"
        Me.cmdAverageSE.Size = New System.Drawing.Size(117, 25)
        Me.cmdAverageSE.TabIndex = 56
        Me.cmdAverageSE.Text = "Average + SE"
        '
        'lblVirulenceComplexity
        '
        Me.lblVirulenceComplexity.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVirulenceComplexity.ForeColor = System.Drawing.Color.Blue
        Me.lblVirulenceComplexity.Location = New System.Drawing.Point(360, 240)
        Me.lblVirulenceComplexity.Name = "lblVirulenceComplexity"
        Me.lblVirulenceComplexity.Size = New System.Drawing.Size(248, 21)
        Me.lblVirulenceComplexity.TabIndex = 8
        Me.lblVirulenceComplexity.Text = "Virulence complexity"
        '
        'DataVirulenceComplexity
        '
        Me.DataVirulenceComplexity.DataMember = ""
        Me.DataVirulenceComplexity.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataVirulenceComplexity.Location = New System.Drawing.Point(13, 274)
        Me.DataVirulenceComplexity.Name = "DataVirulenceComplexity"
        Me.DataVirulenceComplexity.Size = New System.Drawing.Size(976, 197)
        Me.DataVirulenceComplexity.TabIndex = 7
        '
        'lblFreguencyOfPhenotypes
        '
        Me.lblFreguencyOfPhenotypes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreguencyOfPhenotypes.ForeColor = System.Drawing.Color.Blue
        Me.lblFreguencyOfPhenotypes.Location = New System.Drawing.Point(369, 8)
        Me.lblFreguencyOfPhenotypes.Name = "lblFreguencyOfPhenotypes"
        Me.lblFreguencyOfPhenotypes.Size = New System.Drawing.Size(291, 20)
        Me.lblFreguencyOfPhenotypes.TabIndex = 5
        Me.lblFreguencyOfPhenotypes.Text = "Freguency of phenotypes"
        '
        'DataGridMatrixOne
        '
        Me.DataGridMatrixOne.DataMember = ""
        Me.DataGridMatrixOne.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridMatrixOne.Location = New System.Drawing.Point(8, 61)
        Me.DataGridMatrixOne.Name = "DataGridMatrixOne"
        Me.DataGridMatrixOne.Size = New System.Drawing.Size(984, 160)
        Me.DataGridMatrixOne.TabIndex = 3
        '
        'TabBetweenPopulationDeversity
        '
        Me.TabBetweenPopulationDeversity.Controls.Add(Me.GroupDistanceParamBetweenSamples)
        Me.TabBetweenPopulationDeversity.Controls.Add(Me.Splitter2)
        Me.TabBetweenPopulationDeversity.Location = New System.Drawing.Point(4, 22)
        Me.TabBetweenPopulationDeversity.Name = "TabBetweenPopulationDeversity"
        Me.TabBetweenPopulationDeversity.Size = New System.Drawing.Size(1017, 718)
        Me.TabBetweenPopulationDeversity.TabIndex = 8
        Me.TabBetweenPopulationDeversity.Text = "Distance parameters between samples"
        '
        'GroupDistanceParamBetweenSamples
        '
        Me.GroupDistanceParamBetweenSamples.Controls.Add(Me.lblM115844)
        Me.GroupDistanceParamBetweenSamples.Controls.Add(Me.lblNote)
        Me.GroupDistanceParamBetweenSamples.Controls.Add(Me.ChkSquare2)
        Me.GroupDistanceParamBetweenSamples.Controls.Add(Me.cmdDistanceParametersBetweenSamples)
        Me.GroupDistanceParamBetweenSamples.Controls.Add(Me.TabBetweenPopDiv)
        Me.GroupDistanceParamBetweenSamples.Location = New System.Drawing.Point(2, 2)
        Me.GroupDistanceParamBetweenSamples.Name = "GroupDistanceParamBetweenSamples"
        Me.GroupDistanceParamBetweenSamples.Size = New System.Drawing.Size(1018, 677)
        Me.GroupDistanceParamBetweenSamples.TabIndex = 20
        Me.GroupDistanceParamBetweenSamples.TabStop = False
        '
        'lblM115844
        '
        Me.lblM115844.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM115844.ForeColor = System.Drawing.Color.Blue
        Me.lblM115844.Location = New System.Drawing.Point(369, 8)
        Me.lblM115844.Name = "lblM115844"
        Me.lblM115844.Size = New System.Drawing.Size(324, 20)
        Me.lblM115844.TabIndex = 70
        Me.lblM115844.Text = "M115844"
        '
        'lblNote
        '
        Me.lblNote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(7, 640)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(827, 28)
        Me.lblNote.TabIndex = 69
        Me.lblNote.Text = "Note: for file names of P1,P2 ... ,see comments sheet."
        Me.lblNote.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkSquare2
        '
        Me.ChkSquare2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkSquare2.Location = New System.Drawing.Point(706, 23)
        Me.ChkSquare2.Name = "ChkSquare2"
        Me.ChkSquare2.Size = New System.Drawing.Size(139, 16)
        Me.ChkSquare2.TabIndex = 68
        Me.ChkSquare2.Text = "Square"
        '
        'cmdDistanceParametersBetweenSamples
        '
        Me.cmdDistanceParametersBetweenSamples.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdDistanceParametersBetweenSamples.ImageIndex = 0
        Me.cmdDistanceParametersBetweenSamples.ImageList = Me.ImageList1
        Me.cmdDistanceParametersBetweenSamples.Location = New System.Drawing.Point(856, 16)
        Me.cmdDistanceParametersBetweenSamples.Name = "cmdDistanceParametersBetweenSamples"
        Me.cmdDistanceParametersBetweenSamples.Size = New System.Drawing.Size(87, 25)
        Me.cmdDistanceParametersBetweenSamples.TabIndex = 67
        Me.cmdDistanceParametersBetweenSamples.Text = "Excel"
        '
        'TabBetweenPopDiv
        '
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
        '
        'TabNei1972
        '
        Me.TabNei1972.Controls.Add(Me.DataGridNei1972)
        Me.TabNei1972.Location = New System.Drawing.Point(4, 40)
        Me.TabNei1972.Name = "TabNei1972"
        Me.TabNei1972.Size = New System.Drawing.Size(1001, 546)
        Me.TabNei1972.TabIndex = 0
        Me.TabNei1972.Text = "Nei's  standardized genetic distance "
        '
        'DataGridNei1972
        '
        Me.DataGridNei1972.DataMember = ""
        Me.DataGridNei1972.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridNei1972.Location = New System.Drawing.Point(8, 10)
        Me.DataGridNei1972.Name = "DataGridNei1972"
        Me.DataGridNei1972.Size = New System.Drawing.Size(752, 384)
        Me.DataGridNei1972.TabIndex = 0
        '
        'TabObdefenGST
        '
        Me.TabObdefenGST.Controls.Add(Me.TabDUGU)
        Me.TabObdefenGST.Location = New System.Drawing.Point(4, 40)
        Me.TabObdefenGST.Name = "TabObdefenGST"
        Me.TabObdefenGST.Size = New System.Drawing.Size(1001, 546)
        Me.TabObdefenGST.TabIndex = 2
        Me.TabObdefenGST.Text = "Obdefen formula for GST "
        Me.TabObdefenGST.Visible = False
        '
        'TabDUGU
        '
        Me.TabDUGU.Controls.Add(Me.TabKWDU)
        Me.TabDUGU.Controls.Add(Me.TabKWGU)
        Me.TabDUGU.Location = New System.Drawing.Point(7, 6)
        Me.TabDUGU.Name = "TabDUGU"
        Me.TabDUGU.SelectedIndex = 0
        Me.TabDUGU.Size = New System.Drawing.Size(944, 546)
        Me.TabDUGU.TabIndex = 1
        '
        'TabKWDU
        '
        Me.TabKWDU.Controls.Add(Me.TabDU)
        Me.TabKWDU.Location = New System.Drawing.Point(4, 22)
        Me.TabKWDU.Name = "TabKWDU"
        Me.TabKWDU.Size = New System.Drawing.Size(936, 520)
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
        Me.TabDU.Size = New System.Drawing.Size(919, 510)
        Me.TabDU.TabIndex = 1
        '
        'TabDUSimple
        '
        Me.TabDUSimple.Controls.Add(Me.DataGridObdefenGstDUm)
        Me.TabDUSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabDUSimple.Name = "TabDUSimple"
        Me.TabDUSimple.Size = New System.Drawing.Size(911, 484)
        Me.TabDUSimple.TabIndex = 1
        Me.TabDUSimple.Text = "KAst_m"
        '
        'DataGridObdefenGstDUm
        '
        Me.DataGridObdefenGstDUm.DataMember = ""
        Me.DataGridObdefenGstDUm.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUm.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstDUm.Name = "DataGridObdefenGstDUm"
        Me.DataGridObdefenGstDUm.Size = New System.Drawing.Size(925, 454)
        Me.DataGridObdefenGstDUm.TabIndex = 3
        '
        'TabDUJaccard
        '
        Me.TabDUJaccard.Controls.Add(Me.DataGridObdefenGstDUj)
        Me.TabDUJaccard.Location = New System.Drawing.Point(4, 22)
        Me.TabDUJaccard.Name = "TabDUJaccard"
        Me.TabDUJaccard.Size = New System.Drawing.Size(911, 484)
        Me.TabDUJaccard.TabIndex = 2
        Me.TabDUJaccard.Text = "KAst_j"
        Me.TabDUJaccard.Visible = False
        '
        'DataGridObdefenGstDUj
        '
        Me.DataGridObdefenGstDUj.DataMember = ""
        Me.DataGridObdefenGstDUj.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUj.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstDUj.Name = "DataGridObdefenGstDUj"
        Me.DataGridObdefenGstDUj.Size = New System.Drawing.Size(925, 202)
        Me.DataGridObdefenGstDUj.TabIndex = 5
        '
        'TabDUDice
        '
        Me.TabDUDice.Controls.Add(Me.DataGridObdefenGstDUd)
        Me.TabDUDice.Location = New System.Drawing.Point(4, 22)
        Me.TabDUDice.Name = "TabDUDice"
        Me.TabDUDice.Size = New System.Drawing.Size(911, 484)
        Me.TabDUDice.TabIndex = 3
        Me.TabDUDice.Text = "KAst_d"
        Me.TabDUDice.Visible = False
        '
        'DataGridObdefenGstDUd
        '
        Me.DataGridObdefenGstDUd.DataMember = ""
        Me.DataGridObdefenGstDUd.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstDUd.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstDUd.Name = "DataGridObdefenGstDUd"
        Me.DataGridObdefenGstDUd.Size = New System.Drawing.Size(925, 218)
        Me.DataGridObdefenGstDUd.TabIndex = 7
        '
        'TabKWGU
        '
        Me.TabKWGU.Controls.Add(Me.TabGU)
        Me.TabKWGU.Location = New System.Drawing.Point(4, 22)
        Me.TabKWGU.Name = "TabKWGU"
        Me.TabKWGU.Size = New System.Drawing.Size(936, 520)
        Me.TabKWGU.TabIndex = 1
        Me.TabKWGU.Text = "GU"
        '
        'TabGU
        '
        Me.TabGU.Controls.Add(Me.TabGUSimple)
        Me.TabGU.Controls.Add(Me.TabGUJaccard)
        Me.TabGU.Controls.Add(Me.TabGUDice)
        Me.TabGU.Location = New System.Drawing.Point(7, 6)
        Me.TabGU.Name = "TabGU"
        Me.TabGU.SelectedIndex = 0
        Me.TabGU.Size = New System.Drawing.Size(911, 498)
        Me.TabGU.TabIndex = 1
        '
        'TabGUSimple
        '
        Me.TabGUSimple.Controls.Add(Me.DataGridObdefenGstGUm)
        Me.TabGUSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabGUSimple.Name = "TabGUSimple"
        Me.TabGUSimple.Size = New System.Drawing.Size(903, 472)
        Me.TabGUSimple.TabIndex = 1
        Me.TabGUSimple.Text = "Kst_m"
        '
        'DataGridObdefenGstGUm
        '
        Me.DataGridObdefenGstGUm.DataMember = ""
        Me.DataGridObdefenGstGUm.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUm.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstGUm.Name = "DataGridObdefenGstGUm"
        Me.DataGridObdefenGstGUm.Size = New System.Drawing.Size(888, 398)
        Me.DataGridObdefenGstGUm.TabIndex = 3
        '
        'TabGUJaccard
        '
        Me.TabGUJaccard.Controls.Add(Me.DataGridObdefenGstGUj)
        Me.TabGUJaccard.Location = New System.Drawing.Point(4, 22)
        Me.TabGUJaccard.Name = "TabGUJaccard"
        Me.TabGUJaccard.Size = New System.Drawing.Size(903, 472)
        Me.TabGUJaccard.TabIndex = 2
        Me.TabGUJaccard.Text = "Kst_j"
        Me.TabGUJaccard.Visible = False
        '
        'DataGridObdefenGstGUj
        '
        Me.DataGridObdefenGstGUj.DataMember = ""
        Me.DataGridObdefenGstGUj.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUj.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstGUj.Name = "DataGridObdefenGstGUj"
        Me.DataGridObdefenGstGUj.Size = New System.Drawing.Size(925, 202)
        Me.DataGridObdefenGstGUj.TabIndex = 5
        '
        'TabGUDice
        '
        Me.TabGUDice.Controls.Add(Me.DataGridObdefenGstGUd)
        Me.TabGUDice.Location = New System.Drawing.Point(4, 22)
        Me.TabGUDice.Name = "TabGUDice"
        Me.TabGUDice.Size = New System.Drawing.Size(903, 472)
        Me.TabGUDice.TabIndex = 3
        Me.TabGUDice.Text = "Kst_d"
        Me.TabGUDice.Visible = False
        '
        'DataGridObdefenGstGUd
        '
        Me.DataGridObdefenGstGUd.DataMember = ""
        Me.DataGridObdefenGstGUd.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenGstGUd.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenGstGUd.Name = "DataGridObdefenGstGUd"
        Me.DataGridObdefenGstGUd.Size = New System.Drawing.Size(925, 218)
        Me.DataGridObdefenGstGUd.TabIndex = 7
        '
        'TabObdefenLeonard
        '
        Me.TabObdefenLeonard.Controls.Add(Me.DataGridObdefenLeonard)
        Me.TabObdefenLeonard.Location = New System.Drawing.Point(4, 40)
        Me.TabObdefenLeonard.Name = "TabObdefenLeonard"
        Me.TabObdefenLeonard.Size = New System.Drawing.Size(1001, 546)
        Me.TabObdefenLeonard.TabIndex = 3
        Me.TabObdefenLeonard.Text = "Mean characters difference"
        Me.TabObdefenLeonard.Visible = False
        '
        'DataGridObdefenLeonard
        '
        Me.DataGridObdefenLeonard.DataMember = ""
        Me.DataGridObdefenLeonard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridObdefenLeonard.Location = New System.Drawing.Point(8, 10)
        Me.DataGridObdefenLeonard.Name = "DataGridObdefenLeonard"
        Me.DataGridObdefenLeonard.Size = New System.Drawing.Size(752, 384)
        Me.DataGridObdefenLeonard.TabIndex = 1
        '
        'TabObdefenKB
        '
        Me.TabObdefenKB.Controls.Add(Me.TabKB)
        Me.TabObdefenKB.Location = New System.Drawing.Point(4, 40)
        Me.TabObdefenKB.Name = "TabObdefenKB"
        Me.TabObdefenKB.Size = New System.Drawing.Size(1001, 546)
        Me.TabObdefenKB.TabIndex = 11
        Me.TabObdefenKB.Text = "KB"
        '
        'TabKB
        '
        Me.TabKB.Controls.Add(Me.TabKBSimple)
        Me.TabKB.Controls.Add(Me.TabKBJaccard)
        Me.TabKB.Controls.Add(Me.TabKBDice)
        Me.TabKB.Location = New System.Drawing.Point(7, 6)
        Me.TabKB.Name = "TabKB"
        Me.TabKB.SelectedIndex = 0
        Me.TabKB.Size = New System.Drawing.Size(953, 530)
        Me.TabKB.TabIndex = 1
        '
        'TabKBSimple
        '
        Me.TabKBSimple.Controls.Add(Me.DataGridKBSimple)
        Me.TabKBSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabKBSimple.Name = "TabKBSimple"
        Me.TabKBSimple.Size = New System.Drawing.Size(945, 504)
        Me.TabKBSimple.TabIndex = 2
        Me.TabKBSimple.Text = "KB Simple"
        Me.TabKBSimple.Visible = False
        '
        'DataGridKBSimple
        '
        Me.DataGridKBSimple.DataMember = ""
        Me.DataGridKBSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBSimple.Location = New System.Drawing.Point(10, 30)
        Me.DataGridKBSimple.Name = "DataGridKBSimple"
        Me.DataGridKBSimple.Size = New System.Drawing.Size(925, 458)
        Me.DataGridKBSimple.TabIndex = 5
        '
        'TabKBJaccard
        '
        Me.TabKBJaccard.Controls.Add(Me.DataGridKBJaccard)
        Me.TabKBJaccard.Location = New System.Drawing.Point(4, 22)
        Me.TabKBJaccard.Name = "TabKBJaccard"
        Me.TabKBJaccard.Size = New System.Drawing.Size(945, 504)
        Me.TabKBJaccard.TabIndex = 1
        Me.TabKBJaccard.Text = "KB Jaccard"
        '
        'DataGridKBJaccard
        '
        Me.DataGridKBJaccard.DataMember = ""
        Me.DataGridKBJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBJaccard.Location = New System.Drawing.Point(10, 30)
        Me.DataGridKBJaccard.Name = "DataGridKBJaccard"
        Me.DataGridKBJaccard.Size = New System.Drawing.Size(925, 458)
        Me.DataGridKBJaccard.TabIndex = 3
        '
        'TabKBDice
        '
        Me.TabKBDice.Controls.Add(Me.DataGridKBDice)
        Me.TabKBDice.Location = New System.Drawing.Point(4, 22)
        Me.TabKBDice.Name = "TabKBDice"
        Me.TabKBDice.Size = New System.Drawing.Size(945, 504)
        Me.TabKBDice.TabIndex = 3
        Me.TabKBDice.Text = "KB Dice"
        Me.TabKBDice.Visible = False
        '
        'DataGridKBDice
        '
        Me.DataGridKBDice.DataMember = ""
        Me.DataGridKBDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKBDice.Location = New System.Drawing.Point(10, 30)
        Me.DataGridKBDice.Name = "DataGridKBDice"
        Me.DataGridKBDice.Size = New System.Drawing.Size(925, 458)
        Me.DataGridKBDice.TabIndex = 7
        '
        'TabSimpson
        '
        Me.TabSimpson.Controls.Add(Me.TabDUGUSimpson)
        Me.TabSimpson.Location = New System.Drawing.Point(4, 40)
        Me.TabSimpson.Name = "TabSimpson"
        Me.TabSimpson.Size = New System.Drawing.Size(1001, 546)
        Me.TabSimpson.TabIndex = 14
        Me.TabSimpson.Text = "Simpson"
        '
        'TabDUGUSimpson
        '
        Me.TabDUGUSimpson.Controls.Add(Me.TabDUsi)
        Me.TabDUGUSimpson.Controls.Add(Me.TabGUsi)
        Me.TabDUGUSimpson.Location = New System.Drawing.Point(7, 6)
        Me.TabDUGUSimpson.Name = "TabDUGUSimpson"
        Me.TabDUGUSimpson.SelectedIndex = 0
        Me.TabDUGUSimpson.Size = New System.Drawing.Size(944, 546)
        Me.TabDUGUSimpson.TabIndex = 2
        '
        'TabDUsi
        '
        Me.TabDUsi.Controls.Add(Me.DataGridSimpsonDU)
        Me.TabDUsi.Location = New System.Drawing.Point(4, 22)
        Me.TabDUsi.Name = "TabDUsi"
        Me.TabDUsi.Size = New System.Drawing.Size(936, 520)
        Me.TabDUsi.TabIndex = 0
        Me.TabDUsi.Text = "DU"
        '
        'DataGridSimpsonDU
        '
        Me.DataGridSimpsonDU.DataMember = ""
        Me.DataGridSimpsonDU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridSimpsonDU.Location = New System.Drawing.Point(10, 30)
        Me.DataGridSimpsonDU.Name = "DataGridSimpsonDU"
        Me.DataGridSimpsonDU.Size = New System.Drawing.Size(925, 454)
        Me.DataGridSimpsonDU.TabIndex = 4
        '
        'TabGUsi
        '
        Me.TabGUsi.Controls.Add(Me.DataGridSimpsonGU)
        Me.TabGUsi.Location = New System.Drawing.Point(4, 22)
        Me.TabGUsi.Name = "TabGUsi"
        Me.TabGUsi.Size = New System.Drawing.Size(936, 520)
        Me.TabGUsi.TabIndex = 1
        Me.TabGUsi.Text = "GU"
        Me.TabGUsi.Visible = False
        '
        'DataGridSimpsonGU
        '
        Me.DataGridSimpsonGU.DataMember = ""
        Me.DataGridSimpsonGU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridSimpsonGU.Location = New System.Drawing.Point(10, 30)
        Me.DataGridSimpsonGU.Name = "DataGridSimpsonGU"
        Me.DataGridSimpsonGU.Size = New System.Drawing.Size(888, 398)
        Me.DataGridSimpsonGU.TabIndex = 4
        '
        'TabObdefenDAD
        '
        Me.TabObdefenDAD.Controls.Add(Me.TabDAD)
        Me.TabObdefenDAD.Location = New System.Drawing.Point(4, 40)
        Me.TabObdefenDAD.Name = "TabObdefenDAD"
        Me.TabObdefenDAD.Size = New System.Drawing.Size(1001, 546)
        Me.TabObdefenDAD.TabIndex = 12
        Me.TabObdefenDAD.Text = "DAD"
        '
        'TabDAD
        '
        Me.TabDAD.Controls.Add(Me.TabDADSimple)
        Me.TabDAD.Controls.Add(Me.TabDADJaccard)
        Me.TabDAD.Controls.Add(Me.TabDADDise)
        Me.TabDAD.Location = New System.Drawing.Point(7, 6)
        Me.TabDAD.Name = "TabDAD"
        Me.TabDAD.SelectedIndex = 0
        Me.TabDAD.Size = New System.Drawing.Size(953, 530)
        Me.TabDAD.TabIndex = 2
        '
        'TabDADSimple
        '
        Me.TabDADSimple.Controls.Add(Me.DataGridDADSimple)
        Me.TabDADSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabDADSimple.Name = "TabDADSimple"
        Me.TabDADSimple.Size = New System.Drawing.Size(945, 504)
        Me.TabDADSimple.TabIndex = 2
        Me.TabDADSimple.Text = "DAD Simple"
        '
        'DataGridDADSimple
        '
        Me.DataGridDADSimple.DataMember = ""
        Me.DataGridDADSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADSimple.Location = New System.Drawing.Point(10, 30)
        Me.DataGridDADSimple.Name = "DataGridDADSimple"
        Me.DataGridDADSimple.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDADSimple.TabIndex = 5
        '
        'TabDADJaccard
        '
        Me.TabDADJaccard.Controls.Add(Me.DataGridDADJaccard)
        Me.TabDADJaccard.Location = New System.Drawing.Point(4, 22)
        Me.TabDADJaccard.Name = "TabDADJaccard"
        Me.TabDADJaccard.Size = New System.Drawing.Size(945, 504)
        Me.TabDADJaccard.TabIndex = 1
        Me.TabDADJaccard.Text = "DAD Jaccard"
        Me.TabDADJaccard.Visible = False
        '
        'DataGridDADJaccard
        '
        Me.DataGridDADJaccard.DataMember = ""
        Me.DataGridDADJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADJaccard.Location = New System.Drawing.Point(10, 30)
        Me.DataGridDADJaccard.Name = "DataGridDADJaccard"
        Me.DataGridDADJaccard.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDADJaccard.TabIndex = 3
        '
        'TabDADDise
        '
        Me.TabDADDise.Controls.Add(Me.DataGridDADDice)
        Me.TabDADDise.Location = New System.Drawing.Point(4, 22)
        Me.TabDADDise.Name = "TabDADDise"
        Me.TabDADDise.Size = New System.Drawing.Size(945, 504)
        Me.TabDADDise.TabIndex = 3
        Me.TabDADDise.Text = "DAD Dice"
        Me.TabDADDise.Visible = False
        '
        'DataGridDADDice
        '
        Me.DataGridDADDice.DataMember = ""
        Me.DataGridDADDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDADDice.Location = New System.Drawing.Point(10, 30)
        Me.DataGridDADDice.Name = "DataGridDADDice"
        Me.DataGridDADDice.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDADDice.TabIndex = 7
        '
        'TabRogersDestance
        '
        Me.TabRogersDestance.Controls.Add(Me.DataGridRogers)
        Me.TabRogersDestance.Location = New System.Drawing.Point(4, 40)
        Me.TabRogersDestance.Name = "TabRogersDestance"
        Me.TabRogersDestance.Size = New System.Drawing.Size(1001, 546)
        Me.TabRogersDestance.TabIndex = 4
        Me.TabRogersDestance.Text = "Rogers destance"
        Me.TabRogersDestance.Visible = False
        '
        'DataGridRogers
        '
        Me.DataGridRogers.DataMember = ""
        Me.DataGridRogers.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridRogers.Location = New System.Drawing.Point(8, 10)
        Me.DataGridRogers.Name = "DataGridRogers"
        Me.DataGridRogers.Size = New System.Drawing.Size(752, 384)
        Me.DataGridRogers.TabIndex = 2
        '
        'TabDiffAP
        '
        Me.TabDiffAP.Controls.Add(Me.TabDif)
        Me.TabDiffAP.Location = New System.Drawing.Point(4, 40)
        Me.TabDiffAP.Name = "TabDiffAP"
        Me.TabDiffAP.Size = New System.Drawing.Size(1001, 546)
        Me.TabDiffAP.TabIndex = 13
        Me.TabDiffAP.Text = "TabDiffAP"
        '
        'TabDif
        '
        Me.TabDif.Controls.Add(Me.TabDiff)
        Me.TabDif.Controls.Add(Me.TabDiffMove)
        Me.TabDif.Controls.Add(Me.TabDiffMoveMin)
        Me.TabDif.Location = New System.Drawing.Point(7, 6)
        Me.TabDif.Name = "TabDif"
        Me.TabDif.SelectedIndex = 0
        Me.TabDif.Size = New System.Drawing.Size(977, 538)
        Me.TabDif.TabIndex = 0
        '
        'TabDiff
        '
        Me.TabDiff.Controls.Add(Me.TabDissimilarityCoefficients)
        Me.TabDiff.Location = New System.Drawing.Point(4, 22)
        Me.TabDiff.Name = "TabDiff"
        Me.TabDiff.Size = New System.Drawing.Size(969, 512)
        Me.TabDiff.TabIndex = 0
        Me.TabDiff.Text = "TabDiff"
        '
        'TabDissimilarityCoefficients
        '
        Me.TabDissimilarityCoefficients.Controls.Add(Me.TabDiffSimple)
        Me.TabDissimilarityCoefficients.Controls.Add(Me.TabDiffJaccard)
        Me.TabDissimilarityCoefficients.Controls.Add(Me.TabDiffDice)
        Me.TabDissimilarityCoefficients.Location = New System.Drawing.Point(7, 6)
        Me.TabDissimilarityCoefficients.Name = "TabDissimilarityCoefficients"
        Me.TabDissimilarityCoefficients.SelectedIndex = 0
        Me.TabDissimilarityCoefficients.Size = New System.Drawing.Size(953, 498)
        Me.TabDissimilarityCoefficients.TabIndex = 4
        '
        'TabDiffSimple
        '
        Me.TabDiffSimple.Controls.Add(Me.DataGridDiffAPSimple)
        Me.TabDiffSimple.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffSimple.Name = "TabDiffSimple"
        Me.TabDiffSimple.Size = New System.Drawing.Size(945, 472)
        Me.TabDiffSimple.TabIndex = 2
        Me.TabDiffSimple.Text = "Diff AP Simple"
        '
        'DataGridDiffAPSimple
        '
        Me.DataGridDiffAPSimple.DataMember = ""
        Me.DataGridDiffAPSimple.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPSimple.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDiffAPSimple.Name = "DataGridDiffAPSimple"
        Me.DataGridDiffAPSimple.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDiffAPSimple.TabIndex = 5
        '
        'TabDiffJaccard
        '
        Me.TabDiffJaccard.Controls.Add(Me.DataGridDiffAPJaccard)
        Me.TabDiffJaccard.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffJaccard.Name = "TabDiffJaccard"
        Me.TabDiffJaccard.Size = New System.Drawing.Size(945, 472)
        Me.TabDiffJaccard.TabIndex = 1
        Me.TabDiffJaccard.Text = "Diff AP Jaccard"
        Me.TabDiffJaccard.Visible = False
        '
        'DataGridDiffAPJaccard
        '
        Me.DataGridDiffAPJaccard.DataMember = ""
        Me.DataGridDiffAPJaccard.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPJaccard.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDiffAPJaccard.Name = "DataGridDiffAPJaccard"
        Me.DataGridDiffAPJaccard.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDiffAPJaccard.TabIndex = 3
        '
        'TabDiffDice
        '
        Me.TabDiffDice.Controls.Add(Me.DataGridDiffAPDice)
        Me.TabDiffDice.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffDice.Name = "TabDiffDice"
        Me.TabDiffDice.Size = New System.Drawing.Size(945, 472)
        Me.TabDiffDice.TabIndex = 3
        Me.TabDiffDice.Text = "Diff AP Dice"
        Me.TabDiffDice.Visible = False
        '
        'DataGridDiffAPDice
        '
        Me.DataGridDiffAPDice.DataMember = ""
        Me.DataGridDiffAPDice.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPDice.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDiffAPDice.Name = "DataGridDiffAPDice"
        Me.DataGridDiffAPDice.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDiffAPDice.TabIndex = 7
        '
        'TabDiffMove
        '
        Me.TabDiffMove.Controls.Add(Me.TabDissimilarityCoefficientsMove)
        Me.TabDiffMove.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffMove.Name = "TabDiffMove"
        Me.TabDiffMove.Size = New System.Drawing.Size(969, 512)
        Me.TabDiffMove.TabIndex = 1
        Me.TabDiffMove.Text = "TabDiffMove"
        '
        'TabDissimilarityCoefficientsMove
        '
        Me.TabDissimilarityCoefficientsMove.Controls.Add(Me.TabDiffSimpleMove)
        Me.TabDissimilarityCoefficientsMove.Controls.Add(Me.TabDiffJaccardMove)
        Me.TabDissimilarityCoefficientsMove.Controls.Add(Me.TabDiffDiceMove)
        Me.TabDissimilarityCoefficientsMove.Location = New System.Drawing.Point(7, 6)
        Me.TabDissimilarityCoefficientsMove.Name = "TabDissimilarityCoefficientsMove"
        Me.TabDissimilarityCoefficientsMove.SelectedIndex = 0
        Me.TabDissimilarityCoefficientsMove.Size = New System.Drawing.Size(953, 530)
        Me.TabDissimilarityCoefficientsMove.TabIndex = 5
        '
        'TabDiffSimpleMove
        '
        Me.TabDiffSimpleMove.Controls.Add(Me.DataGridDiffAPSimpleMove)
        Me.TabDiffSimpleMove.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffSimpleMove.Name = "TabDiffSimpleMove"
        Me.TabDiffSimpleMove.Size = New System.Drawing.Size(945, 504)
        Me.TabDiffSimpleMove.TabIndex = 2
        Me.TabDiffSimpleMove.Text = "Diff Simple Move"
        '
        'DataGridDiffAPSimpleMove
        '
        Me.DataGridDiffAPSimpleMove.DataMember = ""
        Me.DataGridDiffAPSimpleMove.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPSimpleMove.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDiffAPSimpleMove.Name = "DataGridDiffAPSimpleMove"
        Me.DataGridDiffAPSimpleMove.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDiffAPSimpleMove.TabIndex = 5
        '
        'TabDiffJaccardMove
        '
        Me.TabDiffJaccardMove.Controls.Add(Me.DataGridDiffAPJaccardMove)
        Me.TabDiffJaccardMove.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffJaccardMove.Name = "TabDiffJaccardMove"
        Me.TabDiffJaccardMove.Size = New System.Drawing.Size(945, 504)
        Me.TabDiffJaccardMove.TabIndex = 1
        Me.TabDiffJaccardMove.Text = "Diff Jaccard Move"
        Me.TabDiffJaccardMove.Visible = False
        '
        'DataGridDiffAPJaccardMove
        '
        Me.DataGridDiffAPJaccardMove.DataMember = ""
        Me.DataGridDiffAPJaccardMove.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPJaccardMove.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDiffAPJaccardMove.Name = "DataGridDiffAPJaccardMove"
        Me.DataGridDiffAPJaccardMove.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDiffAPJaccardMove.TabIndex = 3
        '
        'TabDiffDiceMove
        '
        Me.TabDiffDiceMove.Controls.Add(Me.DataGridDiffAPDiceMove)
        Me.TabDiffDiceMove.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffDiceMove.Name = "TabDiffDiceMove"
        Me.TabDiffDiceMove.Size = New System.Drawing.Size(945, 504)
        Me.TabDiffDiceMove.TabIndex = 3
        Me.TabDiffDiceMove.Text = "Diff  Dice Move"
        Me.TabDiffDiceMove.Visible = False
        '
        'DataGridDiffAPDiceMove
        '
        Me.DataGridDiffAPDiceMove.DataMember = ""
        Me.DataGridDiffAPDiceMove.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPDiceMove.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDiffAPDiceMove.Name = "DataGridDiffAPDiceMove"
        Me.DataGridDiffAPDiceMove.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDiffAPDiceMove.TabIndex = 7
        '
        'TabDiffMoveMin
        '
        Me.TabDiffMoveMin.Controls.Add(Me.TabDissimilarityCoefficientsMoveMin)
        Me.TabDiffMoveMin.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffMoveMin.Name = "TabDiffMoveMin"
        Me.TabDiffMoveMin.Size = New System.Drawing.Size(969, 512)
        Me.TabDiffMoveMin.TabIndex = 2
        Me.TabDiffMoveMin.Text = "TabDiffMoveMin"
        '
        'TabDissimilarityCoefficientsMoveMin
        '
        Me.TabDissimilarityCoefficientsMoveMin.Controls.Add(Me.TabDiffSimpleMoveMin)
        Me.TabDissimilarityCoefficientsMoveMin.Controls.Add(Me.TabDiffJaccardMoveMin)
        Me.TabDissimilarityCoefficientsMoveMin.Controls.Add(Me.TabDiffDiceMoveMin)
        Me.TabDissimilarityCoefficientsMoveMin.Location = New System.Drawing.Point(7, 6)
        Me.TabDissimilarityCoefficientsMoveMin.Name = "TabDissimilarityCoefficientsMoveMin"
        Me.TabDissimilarityCoefficientsMoveMin.SelectedIndex = 0
        Me.TabDissimilarityCoefficientsMoveMin.Size = New System.Drawing.Size(953, 498)
        Me.TabDissimilarityCoefficientsMoveMin.TabIndex = 5
        '
        'TabDiffSimpleMoveMin
        '
        Me.TabDiffSimpleMoveMin.Controls.Add(Me.DataGridDiffAPSimpleMoveMin)
        Me.TabDiffSimpleMoveMin.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffSimpleMoveMin.Name = "TabDiffSimpleMoveMin"
        Me.TabDiffSimpleMoveMin.Size = New System.Drawing.Size(945, 472)
        Me.TabDiffSimpleMoveMin.TabIndex = 2
        Me.TabDiffSimpleMoveMin.Text = "Diff  Simple Move Min"
        '
        'DataGridDiffAPSimpleMoveMin
        '
        Me.DataGridDiffAPSimpleMoveMin.DataMember = ""
        Me.DataGridDiffAPSimpleMoveMin.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPSimpleMoveMin.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDiffAPSimpleMoveMin.Name = "DataGridDiffAPSimpleMoveMin"
        Me.DataGridDiffAPSimpleMoveMin.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDiffAPSimpleMoveMin.TabIndex = 5
        '
        'TabDiffJaccardMoveMin
        '
        Me.TabDiffJaccardMoveMin.Controls.Add(Me.DataGridDiffAPJaccardMoveMin)
        Me.TabDiffJaccardMoveMin.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffJaccardMoveMin.Name = "TabDiffJaccardMoveMin"
        Me.TabDiffJaccardMoveMin.Size = New System.Drawing.Size(945, 472)
        Me.TabDiffJaccardMoveMin.TabIndex = 1
        Me.TabDiffJaccardMoveMin.Text = "Diff  Jaccard Move Min"
        Me.TabDiffJaccardMoveMin.Visible = False
        '
        'DataGridDiffAPJaccardMoveMin
        '
        Me.DataGridDiffAPJaccardMoveMin.DataMember = ""
        Me.DataGridDiffAPJaccardMoveMin.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPJaccardMoveMin.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDiffAPJaccardMoveMin.Name = "DataGridDiffAPJaccardMoveMin"
        Me.DataGridDiffAPJaccardMoveMin.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDiffAPJaccardMoveMin.TabIndex = 3
        '
        'TabDiffDiceMoveMin
        '
        Me.TabDiffDiceMoveMin.Controls.Add(Me.DataGridDiffAPDiceMoveMin)
        Me.TabDiffDiceMoveMin.Location = New System.Drawing.Point(4, 22)
        Me.TabDiffDiceMoveMin.Name = "TabDiffDiceMoveMin"
        Me.TabDiffDiceMoveMin.Size = New System.Drawing.Size(945, 472)
        Me.TabDiffDiceMoveMin.TabIndex = 3
        Me.TabDiffDiceMoveMin.Text = "Diff  Dice Move Min"
        Me.TabDiffDiceMoveMin.Visible = False
        '
        'DataGridDiffAPDiceMoveMin
        '
        Me.DataGridDiffAPDiceMoveMin.DataMember = ""
        Me.DataGridDiffAPDiceMoveMin.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiffAPDiceMoveMin.Location = New System.Drawing.Point(8, 10)
        Me.DataGridDiffAPDiceMoveMin.Name = "DataGridDiffAPDiceMoveMin"
        Me.DataGridDiffAPDiceMoveMin.Size = New System.Drawing.Size(925, 458)
        Me.DataGridDiffAPDiceMoveMin.TabIndex = 7
        '
        'TabShannon
        '
        Me.TabShannon.Controls.Add(Me.TabDUGUShannon)
        Me.TabShannon.Location = New System.Drawing.Point(4, 40)
        Me.TabShannon.Name = "TabShannon"
        Me.TabShannon.Size = New System.Drawing.Size(1001, 546)
        Me.TabShannon.TabIndex = 15
        Me.TabShannon.Text = "Shannon"
        '
        'TabDUGUShannon
        '
        Me.TabDUGUShannon.Controls.Add(Me.TabDUsh)
        Me.TabDUGUShannon.Controls.Add(Me.TabGUsh)
        Me.TabDUGUShannon.Location = New System.Drawing.Point(7, 6)
        Me.TabDUGUShannon.Name = "TabDUGUShannon"
        Me.TabDUGUShannon.SelectedIndex = 0
        Me.TabDUGUShannon.Size = New System.Drawing.Size(944, 538)
        Me.TabDUGUShannon.TabIndex = 2
        '
        'TabDUsh
        '
        Me.TabDUsh.Controls.Add(Me.DataGridShannonDU)
        Me.TabDUsh.Location = New System.Drawing.Point(4, 22)
        Me.TabDUsh.Name = "TabDUsh"
        Me.TabDUsh.Size = New System.Drawing.Size(936, 512)
        Me.TabDUsh.TabIndex = 0
        Me.TabDUsh.Text = "DU"
        '
        'DataGridShannonDU
        '
        Me.DataGridShannonDU.DataMember = ""
        Me.DataGridShannonDU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridShannonDU.Location = New System.Drawing.Point(10, 30)
        Me.DataGridShannonDU.Name = "DataGridShannonDU"
        Me.DataGridShannonDU.Size = New System.Drawing.Size(925, 454)
        Me.DataGridShannonDU.TabIndex = 4
        '
        'TabGUsh
        '
        Me.TabGUsh.Controls.Add(Me.DataGridShannonGU)
        Me.TabGUsh.Location = New System.Drawing.Point(4, 22)
        Me.TabGUsh.Name = "TabGUsh"
        Me.TabGUsh.Size = New System.Drawing.Size(936, 512)
        Me.TabGUsh.TabIndex = 1
        Me.TabGUsh.Text = "GU"
        Me.TabGUsh.Visible = False
        '
        'DataGridShannonGU
        '
        Me.DataGridShannonGU.DataMember = ""
        Me.DataGridShannonGU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridShannonGU.Location = New System.Drawing.Point(10, 30)
        Me.DataGridShannonGU.Name = "DataGridShannonGU"
        Me.DataGridShannonGU.Size = New System.Drawing.Size(888, 454)
        Me.DataGridShannonGU.TabIndex = 4
        '
        'TabNei1973
        '
        Me.TabNei1973.Controls.Add(Me.DataGridNei1973)
        Me.TabNei1973.Location = New System.Drawing.Point(4, 40)
        Me.TabNei1973.Name = "TabNei1973"
        Me.TabNei1973.Size = New System.Drawing.Size(1001, 546)
        Me.TabNei1973.TabIndex = 1
        Me.TabNei1973.Text = "Nei's coefficient of differentiation (Nei, 1973) :"
        Me.TabNei1973.Visible = False
        '
        'DataGridNei1973
        '
        Me.DataGridNei1973.DataMember = ""
        Me.DataGridNei1973.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridNei1973.Location = New System.Drawing.Point(8, 10)
        Me.DataGridNei1973.Name = "DataGridNei1973"
        Me.DataGridNei1973.Size = New System.Drawing.Size(752, 384)
        Me.DataGridNei1973.TabIndex = 0
        '
        'Splitter2
        '
        Me.Splitter2.Location = New System.Drawing.Point(0, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(1040, 718)
        Me.Splitter2.TabIndex = 0
        Me.Splitter2.TabStop = False
        '
        'TabWithinPopulation
        '
        Me.TabWithinPopulation.Controls.Add(Me.GroupWithinPopulation)
        Me.TabWithinPopulation.Controls.Add(Me.Splitter1)
        Me.TabWithinPopulation.Location = New System.Drawing.Point(4, 22)
        Me.TabWithinPopulation.Name = "TabWithinPopulation"
        Me.TabWithinPopulation.Size = New System.Drawing.Size(1017, 718)
        Me.TabWithinPopulation.TabIndex = 7
        Me.TabWithinPopulation.Text = "Diversity parameters"
        '
        'GroupWithinPopulation
        '
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextKWd)
        Me.GroupWithinPopulation.Controls.Add(Me.lblKWd)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextKWj)
        Me.GroupWithinPopulation.Controls.Add(Me.lblKWj)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextKWm)
        Me.GroupWithinPopulation.Controls.Add(Me.lblKWm)
        Me.GroupWithinPopulation.Controls.Add(Me.cmdDiversityParameters)
        Me.GroupWithinPopulation.Controls.Add(Me.lblText)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextADWd)
        Me.GroupWithinPopulation.Controls.Add(Me.lblADWd)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextADWi)
        Me.GroupWithinPopulation.Controls.Add(Me.lblADWi)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextAD)
        Me.GroupWithinPopulation.Controls.Add(Me.lblAD)
        Me.GroupWithinPopulation.Controls.Add(Me.lblG)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextG)
        Me.GroupWithinPopulation.Controls.Add(Me.lblE)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextE)
        Me.GroupWithinPopulation.Controls.Add(Me.lblSH1)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextSH1)
        Me.GroupWithinPopulation.Controls.Add(Me.lblSt)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextSt)
        Me.GroupWithinPopulation.Controls.Add(Me.lblKd)
        Me.GroupWithinPopulation.Controls.Add(Me.lblTextKd)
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
        '
        'lblTextKWd
        '
        Me.lblTextKWd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextKWd.ForeColor = System.Drawing.Color.Black
        Me.lblTextKWd.Location = New System.Drawing.Point(601, 535)
        Me.lblTextKWd.Name = "lblTextKWd"
        Me.lblTextKWd.Size = New System.Drawing.Size(152, 30)
        Me.lblTextKWd.TabIndex = 72
        Me.lblTextKWd.Text = "Obdefen diversity within(Dice Dissimilarity) ."
        '
        'lblKWd
        '
        Me.lblKWd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKWd.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblKWd.Location = New System.Drawing.Point(534, 535)
        Me.lblKWd.Name = "lblKWd"
        Me.lblKWd.Size = New System.Drawing.Size(67, 29)
        Me.lblKWd.TabIndex = 71
        Me.lblKWd.Text = "KWd -"
        '
        'lblTextKWj
        '
        Me.lblTextKWj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextKWj.ForeColor = System.Drawing.Color.Black
        Me.lblTextKWj.Location = New System.Drawing.Point(336, 535)
        Me.lblTextKWj.Name = "lblTextKWj"
        Me.lblTextKWj.Size = New System.Drawing.Size(154, 30)
        Me.lblTextKWj.TabIndex = 70
        Me.lblTextKWj.Text = "Obdefen diversity within(Jaccard Dissimilarity) ."
        '
        'lblKWj
        '
        Me.lblKWj.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKWj.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblKWj.Location = New System.Drawing.Point(271, 535)
        Me.lblKWj.Name = "lblKWj"
        Me.lblKWj.Size = New System.Drawing.Size(52, 29)
        Me.lblKWj.TabIndex = 69
        Me.lblKWj.Text = "KWj -"
        '
        'lblTextKWm
        '
        Me.lblTextKWm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextKWm.ForeColor = System.Drawing.Color.Black
        Me.lblTextKWm.Location = New System.Drawing.Point(93, 538)
        Me.lblTextKWm.Name = "lblTextKWm"
        Me.lblTextKWm.Size = New System.Drawing.Size(160, 30)
        Me.lblTextKWm.TabIndex = 68
        Me.lblTextKWm.Text = "Obdefen diversity within(simple mismatch) ."
        '
        'lblKWm
        '
        Me.lblKWm.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKWm.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblKWm.Location = New System.Drawing.Point(13, 538)
        Me.lblKWm.Name = "lblKWm"
        Me.lblKWm.Size = New System.Drawing.Size(80, 31)
        Me.lblKWm.TabIndex = 67
        Me.lblKWm.Text = "KWm -"
        '
        'cmdDiversityParameters
        '
        Me.cmdDiversityParameters.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdDiversityParameters.ImageIndex = 0
        Me.cmdDiversityParameters.ImageList = Me.ImageList1
        Me.cmdDiversityParameters.Location = New System.Drawing.Point(680, 30)
        Me.cmdDiversityParameters.Name = "cmdDiversityParameters"
        Me.cmdDiversityParameters.Size = New System.Drawing.Size(86, 25)
        Me.cmdDiversityParameters.TabIndex = 62
        Me.cmdDiversityParameters.Text = "Excel"
        '
        'lblText
        '
        Me.lblText.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblText.Location = New System.Drawing.Point(95, 578)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(865, 39)
        Me.lblText.TabIndex = 43
        Me.lblText.Text = "If number of columns is less less than Log2(number of rows), then the Shannon norm" & _
    "alized estimate distorts actual diversity assessment"
        '
        'lblTextADWd
        '
        Me.lblTextADWd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextADWd.ForeColor = System.Drawing.Color.Black
        Me.lblTextADWd.Location = New System.Drawing.Point(601, 504)
        Me.lblTextADWd.Name = "lblTextADWd"
        Me.lblTextADWd.Size = New System.Drawing.Size(160, 35)
        Me.lblTextADWd.TabIndex = 42
        Me.lblTextADWd.Text = "Average dissimilarity within(Dice Dissimilarity) ."
        '
        'lblADWd
        '
        Me.lblADWd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblADWd.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblADWd.Location = New System.Drawing.Point(534, 504)
        Me.lblADWd.Name = "lblADWd"
        Me.lblADWd.Size = New System.Drawing.Size(67, 28)
        Me.lblADWd.TabIndex = 41
        Me.lblADWd.Text = "ADWd -"
        '
        'lblTextADWi
        '
        Me.lblTextADWi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextADWi.ForeColor = System.Drawing.Color.Black
        Me.lblTextADWi.Location = New System.Drawing.Point(336, 504)
        Me.lblTextADWi.Name = "lblTextADWi"
        Me.lblTextADWi.Size = New System.Drawing.Size(176, 35)
        Me.lblTextADWi.TabIndex = 40
        Me.lblTextADWi.Text = "Average dissimilarity within(Jaccard Dissimilarity) ."
        '
        'lblADWi
        '
        Me.lblADWi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblADWi.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblADWi.Location = New System.Drawing.Point(271, 504)
        Me.lblADWi.Name = "lblADWi"
        Me.lblADWi.Size = New System.Drawing.Size(65, 28)
        Me.lblADWi.TabIndex = 39
        Me.lblADWi.Text = "ADWj -"
        '
        'lblTextAD
        '
        Me.lblTextAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextAD.ForeColor = System.Drawing.Color.Black
        Me.lblTextAD.Location = New System.Drawing.Point(93, 504)
        Me.lblTextAD.Name = "lblTextAD"
        Me.lblTextAD.Size = New System.Drawing.Size(167, 35)
        Me.lblTextAD.TabIndex = 38
        Me.lblTextAD.Text = "Average dissimilarity within(simple mismatch) ."
        '
        'lblAD
        '
        Me.lblAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAD.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblAD.Location = New System.Drawing.Point(13, 504)
        Me.lblAD.Name = "lblAD"
        Me.lblAD.Size = New System.Drawing.Size(87, 28)
        Me.lblAD.TabIndex = 37
        Me.lblAD.Text = "ADWsm -"
        '
        'lblG
        '
        Me.lblG.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblG.Location = New System.Drawing.Point(785, 480)
        Me.lblG.Name = "lblG"
        Me.lblG.Size = New System.Drawing.Size(39, 19)
        Me.lblG.TabIndex = 36
        Me.lblG.Text = "G -"
        '
        'lblTextG
        '
        Me.lblTextG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextG.ForeColor = System.Drawing.Color.Black
        Me.lblTextG.Location = New System.Drawing.Point(823, 482)
        Me.lblTextG.Name = "lblTextG"
        Me.lblTextG.Size = New System.Drawing.Size(144, 16)
        Me.lblTextG.TabIndex = 35
        Me.lblTextG.Text = "Gleason index of richness."
        '
        'lblE
        '
        Me.lblE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblE.Location = New System.Drawing.Point(785, 455)
        Me.lblE.Name = "lblE"
        Me.lblE.Size = New System.Drawing.Size(39, 22)
        Me.lblE.TabIndex = 34
        Me.lblE.Text = "E -"
        '
        'lblTextE
        '
        Me.lblTextE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextE.ForeColor = System.Drawing.Color.Black
        Me.lblTextE.Location = New System.Drawing.Point(823, 458)
        Me.lblTextE.Name = "lblTextE"
        Me.lblTextE.Size = New System.Drawing.Size(93, 16)
        Me.lblTextE.TabIndex = 33
        Me.lblTextE.Tag = ""
        Me.lblTextE.Text = "Evenness."
        '
        'lblSH1
        '
        Me.lblSH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSH1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSH1.Location = New System.Drawing.Point(534, 482)
        Me.lblSH1.Name = "lblSH1"
        Me.lblSH1.Size = New System.Drawing.Size(40, 22)
        Me.lblSH1.TabIndex = 32
        Me.lblSH1.Text = "SH -"
        '
        'lblTextSH1
        '
        Me.lblTextSH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextSH1.ForeColor = System.Drawing.Color.Black
        Me.lblTextSH1.Location = New System.Drawing.Point(601, 481)
        Me.lblTextSH1.Name = "lblTextSH1"
        Me.lblTextSH1.Size = New System.Drawing.Size(116, 16)
        Me.lblTextSH1.TabIndex = 31
        Me.lblTextSH1.Text = "Shannon Diversity."
        '
        'lblSt
        '
        Me.lblSt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSt.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSt.Location = New System.Drawing.Point(534, 456)
        Me.lblSt.Name = "lblSt"
        Me.lblSt.Size = New System.Drawing.Size(39, 22)
        Me.lblSt.TabIndex = 30
        Me.lblSt.Text = "St -"
        '
        'lblTextSt
        '
        Me.lblTextSt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextSt.ForeColor = System.Drawing.Color.Black
        Me.lblTextSt.Location = New System.Drawing.Point(601, 459)
        Me.lblTextSt.Name = "lblTextSt"
        Me.lblTextSt.Size = New System.Drawing.Size(92, 16)
        Me.lblTextSt.TabIndex = 29
        Me.lblTextSt.Text = "Stoddart index."
        '
        'lblKd
        '
        Me.lblKd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKd.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblKd.Location = New System.Drawing.Point(271, 479)
        Me.lblKd.Name = "lblKd"
        Me.lblKd.Size = New System.Drawing.Size(32, 22)
        Me.lblKd.TabIndex = 28
        Me.lblKd.Text = "K -"
        '
        'lblTextKd
        '
        Me.lblTextKd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextKd.ForeColor = System.Drawing.Color.Black
        Me.lblTextKd.Location = New System.Drawing.Point(336, 482)
        Me.lblTextKd.Name = "lblTextKd"
        Me.lblTextKd.Size = New System.Drawing.Size(101, 16)
        Me.lblTextKd.TabIndex = 27
        Me.lblTextKd.Text = "Obdefen index"
        '
        'lblSh
        '
        Me.lblSh.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSh.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSh.Location = New System.Drawing.Point(271, 456)
        Me.lblSh.Name = "lblSh"
        Me.lblSh.Size = New System.Drawing.Size(39, 22)
        Me.lblSh.TabIndex = 26
        Me.lblSh.Text = "Sh -"
        '
        'lblTextSh
        '
        Me.lblTextSh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextSh.ForeColor = System.Drawing.Color.Black
        Me.lblTextSh.Location = New System.Drawing.Point(336, 459)
        Me.lblTextSh.Name = "lblTextSh"
        Me.lblTextSh.Size = New System.Drawing.Size(176, 16)
        Me.lblTextSh.TabIndex = 25
        Me.lblTextSh.Text = "Normalized Shannon Diversity."
        '
        'lblTextSi
        '
        Me.lblTextSi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextSi.ForeColor = System.Drawing.Color.Black
        Me.lblTextSi.Location = New System.Drawing.Point(93, 482)
        Me.lblTextSi.Name = "lblTextSi"
        Me.lblTextSi.Size = New System.Drawing.Size(136, 16)
        Me.lblTextSi.TabIndex = 24
        Me.lblTextSi.Text = "Simpson Diversity ."
        '
        'lblSi
        '
        Me.lblSi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSi.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSi.Location = New System.Drawing.Point(13, 479)
        Me.lblSi.Name = "lblSi"
        Me.lblSi.Size = New System.Drawing.Size(40, 22)
        Me.lblSi.TabIndex = 21
        Me.lblSi.Text = "Si -"
        '
        'lblHs
        '
        Me.lblHs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHs.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblHs.Location = New System.Drawing.Point(13, 456)
        Me.lblHs.Name = "lblHs"
        Me.lblHs.Size = New System.Drawing.Size(40, 19)
        Me.lblHs.TabIndex = 20
        Me.lblHs.Text = "Hs -"
        '
        'lblDiversityParameters
        '
        Me.lblDiversityParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiversityParameters.ForeColor = System.Drawing.Color.Blue
        Me.lblDiversityParameters.Location = New System.Drawing.Point(369, 8)
        Me.lblDiversityParameters.Name = "lblDiversityParameters"
        Me.lblDiversityParameters.Size = New System.Drawing.Size(272, 24)
        Me.lblDiversityParameters.TabIndex = 19
        Me.lblDiversityParameters.Text = "Diversity parameters"
        '
        'lblTextHs
        '
        Me.lblTextHs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextHs.ForeColor = System.Drawing.Color.Black
        Me.lblTextHs.Location = New System.Drawing.Point(93, 459)
        Me.lblTextHs.Name = "lblTextHs"
        Me.lblTextHs.Size = New System.Drawing.Size(136, 15)
        Me.lblTextHs.TabIndex = 18
        Me.lblTextHs.Text = "Nei Diversity"
        '
        'DataGridDiversityParameters
        '
        Me.DataGridDiversityParameters.DataMember = ""
        Me.DataGridDiversityParameters.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiversityParameters.Location = New System.Drawing.Point(8, 61)
        Me.DataGridDiversityParameters.Name = "DataGridDiversityParameters"
        Me.DataGridDiversityParameters.Size = New System.Drawing.Size(947, 351)
        Me.DataGridDiversityParameters.TabIndex = 17
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1087, 718)
        Me.Splitter1.TabIndex = 0
        Me.Splitter1.TabStop = False
        '
        'TabFilesComment
        '
        Me.TabFilesComment.Controls.Add(Me.GroupBoxFilesComment)
        Me.TabFilesComment.Controls.Add(Me.Splitter3)
        Me.TabFilesComment.Location = New System.Drawing.Point(4, 22)
        Me.TabFilesComment.Name = "TabFilesComment"
        Me.TabFilesComment.Size = New System.Drawing.Size(1017, 718)
        Me.TabFilesComment.TabIndex = 9
        Me.TabFilesComment.Text = "Files Comment"
        '
        'GroupBoxFilesComment
        '
        Me.GroupBoxFilesComment.Controls.Add(Me.cmdExcelFileComment)
        Me.GroupBoxFilesComment.Controls.Add(Me.lblM115843)
        Me.GroupBoxFilesComment.Controls.Add(Me.DataGridFilesComment)
        Me.GroupBoxFilesComment.Location = New System.Drawing.Point(2, 2)
        Me.GroupBoxFilesComment.Name = "GroupBoxFilesComment"
        Me.GroupBoxFilesComment.Size = New System.Drawing.Size(934, 441)
        Me.GroupBoxFilesComment.TabIndex = 1
        Me.GroupBoxFilesComment.TabStop = False
        '
        'cmdExcelFileComment
        '
        Me.cmdExcelFileComment.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExcelFileComment.ImageIndex = 0
        Me.cmdExcelFileComment.ImageList = Me.ImageList1
        Me.cmdExcelFileComment.Location = New System.Drawing.Point(832, 16)
        Me.cmdExcelFileComment.Name = "cmdExcelFileComment"
        Me.cmdExcelFileComment.Size = New System.Drawing.Size(86, 25)
        Me.cmdExcelFileComment.TabIndex = 62
        Me.cmdExcelFileComment.Text = "Excel"
        '
        'lblM115843
        '
        Me.lblM115843.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM115843.ForeColor = System.Drawing.Color.Blue
        Me.lblM115843.Location = New System.Drawing.Point(369, 8)
        Me.lblM115843.Name = "lblM115843"
        Me.lblM115843.Size = New System.Drawing.Size(368, 24)
        Me.lblM115843.TabIndex = 10
        Me.lblM115843.Text = "M115843"
        '
        'DataGridFilesComment
        '
        Me.DataGridFilesComment.DataMember = ""
        Me.DataGridFilesComment.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridFilesComment.Location = New System.Drawing.Point(8, 61)
        Me.DataGridFilesComment.Name = "DataGridFilesComment"
        Me.DataGridFilesComment.Size = New System.Drawing.Size(760, 392)
        Me.DataGridFilesComment.TabIndex = 0
        '
        'Splitter3
        '
        Me.Splitter3.Location = New System.Drawing.Point(0, 0)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(968, 718)
        Me.Splitter3.TabIndex = 0
        Me.Splitter3.TabStop = False
        '
        'TabPageComparisonOfDifferentials
        '
        Me.TabPageComparisonOfDifferentials.Controls.Add(Me.GroupComparisonOfDiff)
        Me.TabPageComparisonOfDifferentials.Location = New System.Drawing.Point(4, 22)
        Me.TabPageComparisonOfDifferentials.Name = "TabPageComparisonOfDifferentials"
        Me.TabPageComparisonOfDifferentials.Size = New System.Drawing.Size(1017, 718)
        Me.TabPageComparisonOfDifferentials.TabIndex = 6
        Me.TabPageComparisonOfDifferentials.Text = "Comparison of differentials"
        '
        'GroupComparisonOfDiff
        '
        Me.GroupComparisonOfDiff.Controls.Add(Me.lblM115841)
        Me.GroupComparisonOfDiff.Controls.Add(Me.cmdExcel3)
        Me.GroupComparisonOfDiff.Controls.Add(Me.GroupBox1)
        Me.GroupComparisonOfDiff.Controls.Add(Me.DataGridComparisonOfDiff)
        Me.GroupComparisonOfDiff.Location = New System.Drawing.Point(2, 2)
        Me.GroupComparisonOfDiff.Name = "GroupComparisonOfDiff"
        Me.GroupComparisonOfDiff.Size = New System.Drawing.Size(1008, 624)
        Me.GroupComparisonOfDiff.TabIndex = 0
        Me.GroupComparisonOfDiff.TabStop = False
        Me.GroupComparisonOfDiff.Text = "Comparison Of Differentials"
        '
        'lblM115841
        '
        Me.lblM115841.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM115841.ForeColor = System.Drawing.Color.Blue
        Me.lblM115841.Location = New System.Drawing.Point(369, 8)
        Me.lblM115841.Name = "lblM115841"
        Me.lblM115841.Size = New System.Drawing.Size(351, 20)
        Me.lblM115841.TabIndex = 60
        Me.lblM115841.Text = "M115841"
        '
        'cmdExcel3
        '
        Me.cmdExcel3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdExcel3.ImageIndex = 0
        Me.cmdExcel3.ImageList = Me.ImageList1
        Me.cmdExcel3.Location = New System.Drawing.Point(868, 30)
        Me.cmdExcel3.Name = "cmdExcel3"
        Me.cmdExcel3.Size = New System.Drawing.Size(85, 25)
        Me.cmdExcel3.TabIndex = 59
        Me.cmdExcel3.Text = "Excel"
        '
        'GroupBox1
        '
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
        '
        'ChkSquare1
        '
        Me.ChkSquare1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkSquare1.Location = New System.Drawing.Point(6, 11)
        Me.ChkSquare1.Name = "ChkSquare1"
        Me.ChkSquare1.Size = New System.Drawing.Size(153, 16)
        Me.ChkSquare1.TabIndex = 14
        Me.ChkSquare1.Text = "Square"
        '
        'rdoCorrelation
        '
        Me.rdoCorrelation.Location = New System.Drawing.Point(378, 12)
        Me.rdoCorrelation.Name = "rdoCorrelation"
        Me.rdoCorrelation.Size = New System.Drawing.Size(16, 16)
        Me.rdoCorrelation.TabIndex = 11
        Me.rdoCorrelation.Text = "RadioButton1"
        '
        'lblCorrelation
        '
        Me.lblCorrelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCorrelation.Location = New System.Drawing.Point(293, 12)
        Me.lblCorrelation.Name = "lblCorrelation"
        Me.lblCorrelation.Size = New System.Drawing.Size(72, 16)
        Me.lblCorrelation.TabIndex = 10
        Me.lblCorrelation.Text = "Correlation :"
        '
        'rdoAssociation
        '
        Me.rdoAssociation.Checked = True
        Me.rdoAssociation.Location = New System.Drawing.Point(259, 12)
        Me.rdoAssociation.Name = "rdoAssociation"
        Me.rdoAssociation.Size = New System.Drawing.Size(16, 16)
        Me.rdoAssociation.TabIndex = 9
        Me.rdoAssociation.TabStop = True
        '
        'lblAssociation
        '
        Me.lblAssociation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblAssociation.Location = New System.Drawing.Point(172, 12)
        Me.lblAssociation.Name = "lblAssociation"
        Me.lblAssociation.Size = New System.Drawing.Size(72, 16)
        Me.lblAssociation.TabIndex = 8
        Me.lblAssociation.Text = "Association :"
        '
        'rdoBoth
        '
        Me.rdoBoth.Location = New System.Drawing.Point(457, 12)
        Me.rdoBoth.Name = "rdoBoth"
        Me.rdoBoth.Size = New System.Drawing.Size(12, 16)
        Me.rdoBoth.TabIndex = 7
        Me.rdoBoth.Text = "RadioButton1"
        '
        'lblBoth
        '
        Me.lblBoth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblBoth.Location = New System.Drawing.Point(407, 12)
        Me.lblBoth.Name = "lblBoth"
        Me.lblBoth.Size = New System.Drawing.Size(39, 16)
        Me.lblBoth.TabIndex = 6
        Me.lblBoth.Text = "Both :"
        '
        'DataGridComparisonOfDiff
        '
        Me.DataGridComparisonOfDiff.DataMember = ""
        Me.DataGridComparisonOfDiff.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridComparisonOfDiff.Location = New System.Drawing.Point(8, 61)
        Me.DataGridComparisonOfDiff.Name = "DataGridComparisonOfDiff"
        Me.DataGridComparisonOfDiff.Size = New System.Drawing.Size(952, 304)
        Me.DataGridComparisonOfDiff.TabIndex = 0
        '
        'TabPageVirulenceFreguency
        '
        Me.TabPageVirulenceFreguency.Controls.Add(Me.GroupVirulenceFrequency)
        Me.TabPageVirulenceFreguency.Location = New System.Drawing.Point(4, 22)
        Me.TabPageVirulenceFreguency.Name = "TabPageVirulenceFreguency"
        Me.TabPageVirulenceFreguency.Size = New System.Drawing.Size(1017, 718)
        Me.TabPageVirulenceFreguency.TabIndex = 4
        Me.TabPageVirulenceFreguency.Text = "Virulence freguency"
        '
        'GroupVirulenceFrequency
        '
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
        '
        'cmdExcel2
        '
        Me.cmdExcel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExcel2.ImageIndex = 0
        Me.cmdExcel2.ImageList = Me.ImageList1
        Me.cmdExcel2.Location = New System.Drawing.Point(887, 30)
        Me.cmdExcel2.Name = "cmdExcel2"
        Me.cmdExcel2.Size = New System.Drawing.Size(86, 25)
        Me.cmdExcel2.TabIndex = 61
        Me.cmdExcel2.Text = "Excel"
        '
        'cmdAverage1
        '
        Me.cmdAverage1.ImageList = Me.ImageList1
        Me.cmdAverage1.Location = New System.Drawing.Point(790, 30)
        Me.cmdAverage1.Name = "cmdAverage1"
        Me.cmdAverage1.Size = New System.Drawing.Size(86, 25)
        Me.cmdAverage1.TabIndex = 60
        Me.cmdAverage1.Text = "Average"
        '
        'cmdAverageSE1
        '
        Me.cmdAverageSE1.Location = New System.Drawing.Point(690, 30)
        Me.cmdAverageSE1.Name = "cmdAverageSE1"
        Me.cmdAverageSE1.Size = New System.Drawing.Size(86, 25)
        Me.cmdAverageSE1.TabIndex = 59
        Me.cmdAverageSE1.Text = "Average + SE"
        '
        'DataGridVirulenceFrequency
        '
        Me.DataGridVirulenceFrequency.DataMember = ""
        Me.DataGridVirulenceFrequency.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridVirulenceFrequency.Location = New System.Drawing.Point(8, 61)
        Me.DataGridVirulenceFrequency.Name = "DataGridVirulenceFrequency"
        Me.DataGridVirulenceFrequency.Size = New System.Drawing.Size(968, 294)
        Me.DataGridVirulenceFrequency.TabIndex = 13
        '
        'lblVirulenceFrequency
        '
        Me.lblVirulenceFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVirulenceFrequency.ForeColor = System.Drawing.Color.Blue
        Me.lblVirulenceFrequency.Location = New System.Drawing.Point(369, 8)
        Me.lblVirulenceFrequency.Name = "lblVirulenceFrequency"
        Me.lblVirulenceFrequency.Size = New System.Drawing.Size(288, 24)
        Me.lblVirulenceFrequency.TabIndex = 12
        '
        'TabPageAccrossAll
        '
        Me.TabPageAccrossAll.Controls.Add(Me.GroupAccrossAll)
        Me.TabPageAccrossAll.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAccrossAll.Name = "TabPageAccrossAll"
        Me.TabPageAccrossAll.Size = New System.Drawing.Size(1017, 718)
        Me.TabPageAccrossAll.TabIndex = 3
        Me.TabPageAccrossAll.Text = "Overall common phenotypes"
        '
        'GroupAccrossAll
        '
        Me.GroupAccrossAll.Controls.Add(Me.lblDataGridAccrossAllRows)
        Me.GroupAccrossAll.Controls.Add(Me.cmdExcelAccrossAll)
        Me.GroupAccrossAll.Controls.Add(Me.DataGridAccrossAll)
        Me.GroupAccrossAll.Controls.Add(Me.lblAccrossAll)
        Me.GroupAccrossAll.Location = New System.Drawing.Point(2, 2)
        Me.GroupAccrossAll.Name = "GroupAccrossAll"
        Me.GroupAccrossAll.Size = New System.Drawing.Size(988, 611)
        Me.GroupAccrossAll.TabIndex = 12
        Me.GroupAccrossAll.TabStop = False
        Me.GroupAccrossAll.Text = "Overall common phenotypes"
        '
        'lblDataGridAccrossAllRows
        '
        Me.lblDataGridAccrossAllRows.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDataGridAccrossAllRows.ForeColor = System.Drawing.Color.Red
        Me.lblDataGridAccrossAllRows.Location = New System.Drawing.Point(33, 132)
        Me.lblDataGridAccrossAllRows.Name = "lblDataGridAccrossAllRows"
        Me.lblDataGridAccrossAllRows.Size = New System.Drawing.Size(903, 30)
        Me.lblDataGridAccrossAllRows.TabIndex = 61
        Me.lblDataGridAccrossAllRows.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdExcelAccrossAll
        '
        Me.cmdExcelAccrossAll.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdExcelAccrossAll.ImageIndex = 0
        Me.cmdExcelAccrossAll.ImageList = Me.ImageList1
        Me.cmdExcelAccrossAll.Location = New System.Drawing.Point(680, 30)
        Me.cmdExcelAccrossAll.Name = "cmdExcelAccrossAll"
        Me.cmdExcelAccrossAll.Size = New System.Drawing.Size(86, 25)
        Me.cmdExcelAccrossAll.TabIndex = 60
        Me.cmdExcelAccrossAll.Text = "Excel"
        '
        'DataGridAccrossAll
        '
        Me.DataGridAccrossAll.DataMember = ""
        Me.DataGridAccrossAll.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridAccrossAll.Location = New System.Drawing.Point(8, 61)
        Me.DataGridAccrossAll.Name = "DataGridAccrossAll"
        Me.DataGridAccrossAll.Size = New System.Drawing.Size(960, 379)
        Me.DataGridAccrossAll.TabIndex = 12
        '
        'lblAccrossAll
        '
        Me.lblAccrossAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccrossAll.ForeColor = System.Drawing.Color.Blue
        Me.lblAccrossAll.Location = New System.Drawing.Point(369, 8)
        Me.lblAccrossAll.Name = "lblAccrossAll"
        Me.lblAccrossAll.Size = New System.Drawing.Size(331, 20)
        Me.lblAccrossAll.TabIndex = 11
        Me.lblAccrossAll.Text = "M115823"
        '
        'TabPageListOfCommonPhenotypes
        '
        Me.TabPageListOfCommonPhenotypes.Controls.Add(Me.GroupCommonPhenotypes)
        Me.TabPageListOfCommonPhenotypes.Location = New System.Drawing.Point(4, 22)
        Me.TabPageListOfCommonPhenotypes.Name = "TabPageListOfCommonPhenotypes"
        Me.TabPageListOfCommonPhenotypes.Size = New System.Drawing.Size(1017, 718)
        Me.TabPageListOfCommonPhenotypes.TabIndex = 5
        Me.TabPageListOfCommonPhenotypes.Text = "Pairwise common phenotypes"
        '
        'GroupCommonPhenotypes
        '
        Me.GroupCommonPhenotypes.Controls.Add(Me.lblDataCommonPhenoTypeRows)
        Me.GroupCommonPhenotypes.Controls.Add(Me.cmdExcelPairwiseCommonPhenotypes)
        Me.GroupCommonPhenotypes.Controls.Add(Me.lblListOfCommonPhenotypes)
        Me.GroupCommonPhenotypes.Controls.Add(Me.DataCommonPhenoType)
        Me.GroupCommonPhenotypes.Location = New System.Drawing.Point(2, 2)
        Me.GroupCommonPhenotypes.Name = "GroupCommonPhenotypes"
        Me.GroupCommonPhenotypes.Size = New System.Drawing.Size(1031, 456)
        Me.GroupCommonPhenotypes.TabIndex = 10
        Me.GroupCommonPhenotypes.TabStop = False
        Me.GroupCommonPhenotypes.Text = "Common phenotypes"
        '
        'lblDataCommonPhenoTypeRows
        '
        Me.lblDataCommonPhenoTypeRows.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDataCommonPhenoTypeRows.ForeColor = System.Drawing.Color.Red
        Me.lblDataCommonPhenoTypeRows.Location = New System.Drawing.Point(33, 132)
        Me.lblDataCommonPhenoTypeRows.Name = "lblDataCommonPhenoTypeRows"
        Me.lblDataCommonPhenoTypeRows.Size = New System.Drawing.Size(912, 30)
        Me.lblDataCommonPhenoTypeRows.TabIndex = 63
        Me.lblDataCommonPhenoTypeRows.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdExcelPairwiseCommonPhenotypes
        '
        Me.cmdExcelPairwiseCommonPhenotypes.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdExcelPairwiseCommonPhenotypes.ImageIndex = 0
        Me.cmdExcelPairwiseCommonPhenotypes.ImageList = Me.ImageList1
        Me.cmdExcelPairwiseCommonPhenotypes.Location = New System.Drawing.Point(680, 30)
        Me.cmdExcelPairwiseCommonPhenotypes.Name = "cmdExcelPairwiseCommonPhenotypes"
        Me.cmdExcelPairwiseCommonPhenotypes.Size = New System.Drawing.Size(86, 25)
        Me.cmdExcelPairwiseCommonPhenotypes.TabIndex = 61
        Me.cmdExcelPairwiseCommonPhenotypes.Text = "Excel"
        '
        'lblListOfCommonPhenotypes
        '
        Me.lblListOfCommonPhenotypes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListOfCommonPhenotypes.ForeColor = System.Drawing.Color.Blue
        Me.lblListOfCommonPhenotypes.Location = New System.Drawing.Point(369, 8)
        Me.lblListOfCommonPhenotypes.Name = "lblListOfCommonPhenotypes"
        Me.lblListOfCommonPhenotypes.Size = New System.Drawing.Size(298, 19)
        Me.lblListOfCommonPhenotypes.TabIndex = 16
        Me.lblListOfCommonPhenotypes.Text = "List of common phenotypes"
        '
        'DataCommonPhenoType
        '
        Me.DataCommonPhenoType.DataMember = ""
        Me.DataCommonPhenoType.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataCommonPhenoType.Location = New System.Drawing.Point(8, 61)
        Me.DataCommonPhenoType.Name = "DataCommonPhenoType"
        Me.DataCommonPhenoType.Size = New System.Drawing.Size(756, 290)
        Me.DataCommonPhenoType.TabIndex = 13
        '
        'frmDataEntry
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1025, 744)
        Me.Controls.Add(Me.TabFrequ)
        Me.Name = "frmDataEntry"
        Me.Text = "frmDataEntry"
        Me.TabFrequ.ResumeLayout(False)
        Me.TabFields.ResumeLayout(False)
        Me.TabFields.PerformLayout()
        Me.GroupIndex.ResumeLayout(False)
        Me.TabPageComparisonOfPhenotypes.ResumeLayout(False)
        Me.GroupMoreFiles.ResumeLayout(False)
        CType(Me.DataGridMatrixOne2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridMatrixOne1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataMatrixDissimilarity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFreguencyOfPhenotypes.ResumeLayout(False)
        Me.GroupOneFile.ResumeLayout(False)
        CType(Me.DataVirulenceComplexity, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.DataGridObdefenGstDUm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDUJaccard.ResumeLayout(False)
        CType(Me.DataGridObdefenGstDUj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDUDice.ResumeLayout(False)
        CType(Me.DataGridObdefenGstDUd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabKWGU.ResumeLayout(False)
        Me.TabGU.ResumeLayout(False)
        Me.TabGUSimple.ResumeLayout(False)
        CType(Me.DataGridObdefenGstGUm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGUJaccard.ResumeLayout(False)
        CType(Me.DataGridObdefenGstGUj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGUDice.ResumeLayout(False)
        CType(Me.DataGridObdefenGstGUd, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.TabDADDise.ResumeLayout(False)
        CType(Me.DataGridDADDice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabRogersDestance.ResumeLayout(False)
        CType(Me.DataGridRogers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiffAP.ResumeLayout(False)
        Me.TabDif.ResumeLayout(False)
        Me.TabDiff.ResumeLayout(False)
        Me.TabDissimilarityCoefficients.ResumeLayout(False)
        Me.TabDiffSimple.ResumeLayout(False)
        CType(Me.DataGridDiffAPSimple, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiffJaccard.ResumeLayout(False)
        CType(Me.DataGridDiffAPJaccard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiffDice.ResumeLayout(False)
        CType(Me.DataGridDiffAPDice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiffMove.ResumeLayout(False)
        Me.TabDissimilarityCoefficientsMove.ResumeLayout(False)
        Me.TabDiffSimpleMove.ResumeLayout(False)
        CType(Me.DataGridDiffAPSimpleMove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiffJaccardMove.ResumeLayout(False)
        CType(Me.DataGridDiffAPJaccardMove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiffDiceMove.ResumeLayout(False)
        CType(Me.DataGridDiffAPDiceMove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiffMoveMin.ResumeLayout(False)
        Me.TabDissimilarityCoefficientsMoveMin.ResumeLayout(False)
        Me.TabDiffSimpleMoveMin.ResumeLayout(False)
        CType(Me.DataGridDiffAPSimpleMoveMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiffJaccardMoveMin.ResumeLayout(False)
        CType(Me.DataGridDiffAPJaccardMoveMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiffDiceMoveMin.ResumeLayout(False)
        CType(Me.DataGridDiffAPDiceMoveMin, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.TabPageAccrossAll.ResumeLayout(False)
        Me.GroupAccrossAll.ResumeLayout(False)
        CType(Me.DataGridAccrossAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageListOfCommonPhenotypes.ResumeLayout(False)
        Me.GroupCommonPhenotypes.ResumeLayout(False)
        CType(Me.DataCommonPhenoType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
