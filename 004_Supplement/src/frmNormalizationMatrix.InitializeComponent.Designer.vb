Partial Public Class frmNormalizationMatrix
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNormalizationMatrix))
        Me.TabFrequ = New System.Windows.Forms.TabControl()
        Me.TabKB = New System.Windows.Forms.TabPage()
        Me.TabFreq = New System.Windows.Forms.TabControl()
        Me.TabFiles = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabFile = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupPreView = New System.Windows.Forms.GroupBox()
        Me.lblPreView = New System.Windows.Forms.Label()
        Me.DataGridPreView = New System.Windows.Forms.DataGrid()
        Me.cmdPreView = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroTextFile = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdoDisemilerity = New System.Windows.Forms.RadioButton()
        Me.rdoSimilerity = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chcFirstColumn = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdOutputPath = New System.Windows.Forms.Button()
        Me.txtOutputPath = New System.Windows.Forms.TextBox()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.cmdPath = New System.Windows.Forms.Button()
        Me.txtVatPathFile = New System.Windows.Forms.TextBox()
        Me.txtOther = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NupSkipRows = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chcFirstRow = New System.Windows.Forms.CheckBox()
        Me.cboColumnDelmiter = New System.Windows.Forms.ComboBox()
        Me.cboRowDelimiter = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdRun = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabCorectionManhattan = New System.Windows.Forms.TabControl()
        Me.TabManhattan = New System.Windows.Forms.TabPage()
        Me.DataGridResultManhattanKB = New System.Windows.Forms.DataGrid()
        Me.TabManhattanL = New System.Windows.Forms.TabPage()
        Me.DataGridResultManhattanKBMarL = New System.Windows.Forms.DataGrid()
        Me.TabManhattanDkm = New System.Windows.Forms.TabPage()
        Me.DataGridResultManhattanKBMarDkm = New System.Windows.Forms.DataGrid()
        Me.TabManhattanDkmNor = New System.Windows.Forms.TabPage()
        Me.DataGridResultManhattanKBMarDkmN = New System.Windows.Forms.DataGrid()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.DataGrid2 = New System.Windows.Forms.DataGrid()
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.DataGrid3 = New System.Windows.Forms.DataGrid()
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.DataGrid4 = New System.Windows.Forms.DataGrid()
        Me.TabPage21 = New System.Windows.Forms.TabPage()
        Me.TabControl5 = New System.Windows.Forms.TabControl()
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.DataGrid5 = New System.Windows.Forms.DataGrid()
        Me.TabPage23 = New System.Windows.Forms.TabPage()
        Me.DataGrid6 = New System.Windows.Forms.DataGrid()
        Me.TabPage24 = New System.Windows.Forms.TabPage()
        Me.DataGrid7 = New System.Windows.Forms.DataGrid()
        Me.TabPage25 = New System.Windows.Forms.TabPage()
        Me.DataGrid8 = New System.Windows.Forms.DataGrid()
        Me.TabPage26 = New System.Windows.Forms.TabPage()
        Me.TabControl6 = New System.Windows.Forms.TabControl()
        Me.TabPage27 = New System.Windows.Forms.TabPage()
        Me.DataGrid9 = New System.Windows.Forms.DataGrid()
        Me.TabPage28 = New System.Windows.Forms.TabPage()
        Me.DataGrid10 = New System.Windows.Forms.DataGrid()
        Me.TabPage29 = New System.Windows.Forms.TabPage()
        Me.DataGrid11 = New System.Windows.Forms.DataGrid()
        Me.TabPage30 = New System.Windows.Forms.TabPage()
        Me.DataGrid12 = New System.Windows.Forms.DataGrid()
        Me.TabPage31 = New System.Windows.Forms.TabPage()
        Me.TabControl7 = New System.Windows.Forms.TabControl()
        Me.TabPage32 = New System.Windows.Forms.TabPage()
        Me.DataGrid13 = New System.Windows.Forms.DataGrid()
        Me.TabPage33 = New System.Windows.Forms.TabPage()
        Me.DataGrid14 = New System.Windows.Forms.DataGrid()
        Me.TabPage34 = New System.Windows.Forms.TabPage()
        Me.DataGrid15 = New System.Windows.Forms.DataGrid()
        Me.TabPage35 = New System.Windows.Forms.TabPage()
        Me.DataGrid16 = New System.Windows.Forms.DataGrid()
        Me.TabPage36 = New System.Windows.Forms.TabPage()
        Me.TabControl8 = New System.Windows.Forms.TabControl()
        Me.TabPage37 = New System.Windows.Forms.TabPage()
        Me.DataGrid17 = New System.Windows.Forms.DataGrid()
        Me.TabPage38 = New System.Windows.Forms.TabPage()
        Me.DataGrid18 = New System.Windows.Forms.DataGrid()
        Me.TabPage39 = New System.Windows.Forms.TabPage()
        Me.DataGrid19 = New System.Windows.Forms.DataGrid()
        Me.TabPage40 = New System.Windows.Forms.TabPage()
        Me.DataGrid20 = New System.Windows.Forms.DataGrid()
        Me.TabPage41 = New System.Windows.Forms.TabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DataGrid21 = New System.Windows.Forms.DataGrid()
        Me.TabPage42 = New System.Windows.Forms.TabPage()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.TabControl9 = New System.Windows.Forms.TabControl()
        Me.TabPage43 = New System.Windows.Forms.TabPage()
        Me.TabControl10 = New System.Windows.Forms.TabControl()
        Me.TabPage44 = New System.Windows.Forms.TabPage()
        Me.DataGrid22 = New System.Windows.Forms.DataGrid()
        Me.TabPage45 = New System.Windows.Forms.TabPage()
        Me.DataGrid23 = New System.Windows.Forms.DataGrid()
        Me.TabPage46 = New System.Windows.Forms.TabPage()
        Me.DataGrid24 = New System.Windows.Forms.DataGrid()
        Me.TabPage47 = New System.Windows.Forms.TabPage()
        Me.DataGrid25 = New System.Windows.Forms.DataGrid()
        Me.TabPage48 = New System.Windows.Forms.TabPage()
        Me.DataGrid26 = New System.Windows.Forms.DataGrid()
        Me.TabPage49 = New System.Windows.Forms.TabPage()
        Me.DataGrid27 = New System.Windows.Forms.DataGrid()
        Me.TabPage50 = New System.Windows.Forms.TabPage()
        Me.TabControl11 = New System.Windows.Forms.TabControl()
        Me.TabPage51 = New System.Windows.Forms.TabPage()
        Me.DataGrid28 = New System.Windows.Forms.DataGrid()
        Me.TabPage52 = New System.Windows.Forms.TabPage()
        Me.DataGrid29 = New System.Windows.Forms.DataGrid()
        Me.TabPage53 = New System.Windows.Forms.TabPage()
        Me.DataGrid30 = New System.Windows.Forms.DataGrid()
        Me.TabPage54 = New System.Windows.Forms.TabPage()
        Me.DataGrid31 = New System.Windows.Forms.DataGrid()
        Me.TabPage55 = New System.Windows.Forms.TabPage()
        Me.DataGrid32 = New System.Windows.Forms.DataGrid()
        Me.TabPage56 = New System.Windows.Forms.TabPage()
        Me.DataGrid33 = New System.Windows.Forms.DataGrid()
        Me.TabEuclidKB = New System.Windows.Forms.TabPage()
        Me.TabDataResult = New System.Windows.Forms.TabControl()
        Me.TabData = New System.Windows.Forms.TabPage()
        Me.cmdExcelDataSource = New System.Windows.Forms.Button()
        Me.DataGridData = New System.Windows.Forms.DataGrid()
        Me.TabNormalizetion = New System.Windows.Forms.TabPage()
        Me.cmdExcelNormalizetion = New System.Windows.Forms.Button()
        Me.DataGridNormalizetion = New System.Windows.Forms.DataGrid()
        Me.TabDisimelerity = New System.Windows.Forms.TabPage()
        Me.cmdExcelDisemilerity = New System.Windows.Forms.Button()
        Me.DataGridDisimelerity = New System.Windows.Forms.DataGrid()
        Me.TabDisimelerityNormal = New System.Windows.Forms.TabPage()
        Me.DataGridDisimelerityNormal = New System.Windows.Forms.DataGrid()
        Me.TabResultTdissimilarity = New System.Windows.Forms.TabPage()
        Me.GroupVirulenceFrequency = New System.Windows.Forms.GroupBox()
        Me.lblVirulenceFrequency = New System.Windows.Forms.Label()
        Me.DataGridDistance = New System.Windows.Forms.DataGrid()
        Me.TabKW = New System.Windows.Forms.TabPage()
        Me.GroupResultKW = New System.Windows.Forms.GroupBox()
        Me.TabResultKW = New System.Windows.Forms.TabControl()
        Me.TabKWDU = New System.Windows.Forms.TabPage()
        Me.TabDU = New System.Windows.Forms.TabControl()
        Me.TabManhattanKWDU = New System.Windows.Forms.TabPage()
        Me.DataGridResultManhattanKWDU = New System.Windows.Forms.DataGrid()
        Me.TabEuclidKWDU = New System.Windows.Forms.TabPage()
        Me.DataGridResultEuclidKWDU = New System.Windows.Forms.DataGrid()
        Me.TabBrayCurtisKWDU = New System.Windows.Forms.TabPage()
        Me.DataGridResultBrayCurtisKWDU = New System.Windows.Forms.DataGrid()
        Me.TabBrayCurtisNormalizedKWDU = New System.Windows.Forms.TabPage()
        Me.DataGridResultBrayCurtisNorKWDU = New System.Windows.Forms.DataGrid()
        Me.TabGeneralJaccardKWDU = New System.Windows.Forms.TabPage()
        Me.DataGridResultGeneralJaccardKWDU = New System.Windows.Forms.DataGrid()
        Me.TabGeneralJaccardNormalizedKWDU = New System.Windows.Forms.TabPage()
        Me.DataGridResultGeneralJaccardNorKWDU = New System.Windows.Forms.DataGrid()
        Me.TabKWGU = New System.Windows.Forms.TabPage()
        Me.TabGU = New System.Windows.Forms.TabControl()
        Me.TabManhattanKWGU = New System.Windows.Forms.TabPage()
        Me.DataGridResultManhattanKWGU = New System.Windows.Forms.DataGrid()
        Me.TabEuclidKWGU = New System.Windows.Forms.TabPage()
        Me.DataGridResultEuclidKWGU = New System.Windows.Forms.DataGrid()
        Me.TabBrayCurtisKWGU = New System.Windows.Forms.TabPage()
        Me.DataGridResultBrayCurtisKWGU = New System.Windows.Forms.DataGrid()
        Me.TabBrayCurtisNormalizedKWGU = New System.Windows.Forms.TabPage()
        Me.DataGridResultBrayCurtisNorKWGU = New System.Windows.Forms.DataGrid()
        Me.TabGeneralJaccardKWGU = New System.Windows.Forms.TabPage()
        Me.DataGridResultGeneralJaccardKWGU = New System.Windows.Forms.DataGrid()
        Me.TabGeneralJaccardNormalizedKWGU = New System.Windows.Forms.TabPage()
        Me.DataGridResultGeneralJaccardNorKWGU = New System.Windows.Forms.DataGrid()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabFrequ.SuspendLayout()
        Me.TabKB.SuspendLayout()
        Me.TabFreq.SuspendLayout()
        Me.TabFiles.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabFile.SuspendLayout()
        Me.GroupPreView.SuspendLayout()
        CType(Me.DataGridPreView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroTextFile.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NupSkipRows, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabCorectionManhattan.SuspendLayout()
        Me.TabManhattan.SuspendLayout()
        CType(Me.DataGridResultManhattanKB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabManhattanL.SuspendLayout()
        CType(Me.DataGridResultManhattanKBMarL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabManhattanDkm.SuspendLayout()
        CType(Me.DataGridResultManhattanKBMarDkm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabManhattanDkmNor.SuspendLayout()
        CType(Me.DataGridResultManhattanKBMarDkmN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage16.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage18.SuspendLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage19.SuspendLayout()
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage20.SuspendLayout()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage21.SuspendLayout()
        Me.TabControl5.SuspendLayout()
        Me.TabPage22.SuspendLayout()
        CType(Me.DataGrid5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage23.SuspendLayout()
        CType(Me.DataGrid6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage24.SuspendLayout()
        CType(Me.DataGrid7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage25.SuspendLayout()
        CType(Me.DataGrid8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage26.SuspendLayout()
        Me.TabControl6.SuspendLayout()
        Me.TabPage27.SuspendLayout()
        CType(Me.DataGrid9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage28.SuspendLayout()
        CType(Me.DataGrid10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage29.SuspendLayout()
        CType(Me.DataGrid11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage30.SuspendLayout()
        CType(Me.DataGrid12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage31.SuspendLayout()
        Me.TabControl7.SuspendLayout()
        Me.TabPage32.SuspendLayout()
        CType(Me.DataGrid13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage33.SuspendLayout()
        CType(Me.DataGrid14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage34.SuspendLayout()
        CType(Me.DataGrid15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage35.SuspendLayout()
        CType(Me.DataGrid16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage36.SuspendLayout()
        Me.TabControl8.SuspendLayout()
        Me.TabPage37.SuspendLayout()
        CType(Me.DataGrid17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage38.SuspendLayout()
        CType(Me.DataGrid18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage39.SuspendLayout()
        CType(Me.DataGrid19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage40.SuspendLayout()
        CType(Me.DataGrid20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage41.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.DataGrid21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage42.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TabControl9.SuspendLayout()
        Me.TabPage43.SuspendLayout()
        Me.TabControl10.SuspendLayout()
        Me.TabPage44.SuspendLayout()
        CType(Me.DataGrid22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage45.SuspendLayout()
        CType(Me.DataGrid23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage46.SuspendLayout()
        CType(Me.DataGrid24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage47.SuspendLayout()
        CType(Me.DataGrid25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage48.SuspendLayout()
        CType(Me.DataGrid26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage49.SuspendLayout()
        CType(Me.DataGrid27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage50.SuspendLayout()
        Me.TabControl11.SuspendLayout()
        Me.TabPage51.SuspendLayout()
        CType(Me.DataGrid28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage52.SuspendLayout()
        CType(Me.DataGrid29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage53.SuspendLayout()
        CType(Me.DataGrid30, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage54.SuspendLayout()
        CType(Me.DataGrid31, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage55.SuspendLayout()
        CType(Me.DataGrid32, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage56.SuspendLayout()
        CType(Me.DataGrid33, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEuclidKB.SuspendLayout()
        Me.TabDataResult.SuspendLayout()
        Me.TabData.SuspendLayout()
        CType(Me.DataGridData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabNormalizetion.SuspendLayout()
        CType(Me.DataGridNormalizetion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDisimelerity.SuspendLayout()
        CType(Me.DataGridDisimelerity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDisimelerityNormal.SuspendLayout()
        CType(Me.DataGridDisimelerityNormal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabResultTdissimilarity.SuspendLayout()
        Me.GroupVirulenceFrequency.SuspendLayout()
        CType(Me.DataGridDistance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabKW.SuspendLayout()
        Me.GroupResultKW.SuspendLayout()
        Me.TabResultKW.SuspendLayout()
        Me.TabKWDU.SuspendLayout()
        Me.TabDU.SuspendLayout()
        Me.TabManhattanKWDU.SuspendLayout()
        CType(Me.DataGridResultManhattanKWDU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEuclidKWDU.SuspendLayout()
        CType(Me.DataGridResultEuclidKWDU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabBrayCurtisKWDU.SuspendLayout()
        CType(Me.DataGridResultBrayCurtisKWDU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabBrayCurtisNormalizedKWDU.SuspendLayout()
        CType(Me.DataGridResultBrayCurtisNorKWDU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGeneralJaccardKWDU.SuspendLayout()
        CType(Me.DataGridResultGeneralJaccardKWDU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGeneralJaccardNormalizedKWDU.SuspendLayout()
        CType(Me.DataGridResultGeneralJaccardNorKWDU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabKWGU.SuspendLayout()
        Me.TabGU.SuspendLayout()
        Me.TabManhattanKWGU.SuspendLayout()
        CType(Me.DataGridResultManhattanKWGU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEuclidKWGU.SuspendLayout()
        CType(Me.DataGridResultEuclidKWGU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabBrayCurtisKWGU.SuspendLayout()
        CType(Me.DataGridResultBrayCurtisKWGU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabBrayCurtisNormalizedKWGU.SuspendLayout()
        CType(Me.DataGridResultBrayCurtisNorKWGU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGeneralJaccardKWGU.SuspendLayout()
        CType(Me.DataGridResultGeneralJaccardKWGU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGeneralJaccardNormalizedKWGU.SuspendLayout()
        CType(Me.DataGridResultGeneralJaccardNorKWGU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabFrequ
        '
        Me.TabFrequ.Controls.Add(Me.TabKB)
        Me.TabFrequ.Controls.Add(Me.TabResultTdissimilarity)
        Me.TabFrequ.Controls.Add(Me.TabKW)
        Me.TabFrequ.Location = New System.Drawing.Point(-14, -69)
        Me.TabFrequ.Name = "TabFrequ"
        Me.TabFrequ.SelectedIndex = 0
        Me.TabFrequ.Size = New System.Drawing.Size(1136, 773)
        Me.TabFrequ.TabIndex = 1
        '
        'TabKB
        '
        Me.TabKB.Controls.Add(Me.TabFreq)
        Me.TabKB.Location = New System.Drawing.Point(4, 22)
        Me.TabKB.Name = "TabKB"
        Me.TabKB.Size = New System.Drawing.Size(1128, 747)
        Me.TabKB.TabIndex = 2
        Me.TabKB.Text = "KB"
        Me.TabKB.Visible = False
        '
        'TabFreq
        '
        Me.TabFreq.Controls.Add(Me.TabFiles)
        Me.TabFreq.Controls.Add(Me.TabEuclidKB)
        Me.TabFreq.Location = New System.Drawing.Point(11, 47)
        Me.TabFreq.Name = "TabFreq"
        Me.TabFreq.SelectedIndex = 0
        Me.TabFreq.Size = New System.Drawing.Size(969, 642)
        Me.TabFreq.TabIndex = 2
        '
        'TabFiles
        '
        Me.TabFiles.Controls.Add(Me.TabControl1)
        Me.TabFiles.Location = New System.Drawing.Point(4, 22)
        Me.TabFiles.Name = "TabFiles"
        Me.TabFiles.Size = New System.Drawing.Size(961, 616)
        Me.TabFiles.TabIndex = 0
        Me.TabFiles.Text = "Files"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabFile)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage41)
        Me.TabControl1.Controls.Add(Me.TabPage42)
        Me.TabControl1.Location = New System.Drawing.Point(-36, -74)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1136, 728)
        Me.TabControl1.TabIndex = 1
        '
        'TabFile
        '
        Me.TabFile.Controls.Add(Me.Label9)
        Me.TabFile.Controls.Add(Me.GroupPreView)
        Me.TabFile.Controls.Add(Me.cmdPreView)
        Me.TabFile.Controls.Add(Me.GroupBox1)
        Me.TabFile.Controls.Add(Me.cmdRun)
        Me.TabFile.Location = New System.Drawing.Point(4, 22)
        Me.TabFile.Name = "TabFile"
        Me.TabFile.Size = New System.Drawing.Size(1128, 702)
        Me.TabFile.TabIndex = 0
        Me.TabFile.Text = "File"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label9.Location = New System.Drawing.Point(328, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(368, 32)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Dissimilarity-Similarity Transformation"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupPreView
        '
        Me.GroupPreView.Controls.Add(Me.lblPreView)
        Me.GroupPreView.Controls.Add(Me.DataGridPreView)
        Me.GroupPreView.Location = New System.Drawing.Point(45, 363)
        Me.GroupPreView.Name = "GroupPreView"
        Me.GroupPreView.Size = New System.Drawing.Size(840, 301)
        Me.GroupPreView.TabIndex = 8
        Me.GroupPreView.TabStop = False
        Me.GroupPreView.Text = "PreView"
        '
        'lblPreView
        '
        Me.lblPreView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblPreView.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblPreView.Location = New System.Drawing.Point(329, 16)
        Me.lblPreView.Name = "lblPreView"
        Me.lblPreView.Size = New System.Drawing.Size(119, 24)
        Me.lblPreView.TabIndex = 77
        '
        'DataGridPreView
        '
        Me.DataGridPreView.DataMember = ""
        Me.DataGridPreView.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridPreView.Location = New System.Drawing.Point(10, 46)
        Me.DataGridPreView.Name = "DataGridPreView"
        Me.DataGridPreView.Size = New System.Drawing.Size(822, 241)
        Me.DataGridPreView.TabIndex = 76
        '
        'cmdPreView
        '
        Me.cmdPreView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmdPreView.Location = New System.Drawing.Point(488, 329)
        Me.cmdPreView.Name = "cmdPreView"
        Me.cmdPreView.Size = New System.Drawing.Size(128, 24)
        Me.cmdPreView.TabIndex = 7
        Me.cmdPreView.Text = "PreView"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroTextFile)
        Me.GroupBox1.Location = New System.Drawing.Point(45, 95)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(435, 261)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'GroTextFile
        '
        Me.GroTextFile.Controls.Add(Me.GroupBox2)
        Me.GroTextFile.Controls.Add(Me.Label8)
        Me.GroTextFile.Controls.Add(Me.chcFirstColumn)
        Me.GroTextFile.Controls.Add(Me.Label2)
        Me.GroTextFile.Controls.Add(Me.cmdOutputPath)
        Me.GroTextFile.Controls.Add(Me.txtOutputPath)
        Me.GroTextFile.Controls.Add(Me.lblFile)
        Me.GroTextFile.Controls.Add(Me.cmdPath)
        Me.GroTextFile.Controls.Add(Me.txtVatPathFile)
        Me.GroTextFile.Controls.Add(Me.txtOther)
        Me.GroTextFile.Controls.Add(Me.Label7)
        Me.GroTextFile.Controls.Add(Me.Label6)
        Me.GroTextFile.Controls.Add(Me.NupSkipRows)
        Me.GroTextFile.Controls.Add(Me.Label5)
        Me.GroTextFile.Controls.Add(Me.chcFirstRow)
        Me.GroTextFile.Controls.Add(Me.cboColumnDelmiter)
        Me.GroTextFile.Controls.Add(Me.cboRowDelimiter)
        Me.GroTextFile.Controls.Add(Me.Label1)
        Me.GroTextFile.Controls.Add(Me.Label3)
        Me.GroTextFile.Location = New System.Drawing.Point(14, 17)
        Me.GroTextFile.Name = "GroTextFile"
        Me.GroTextFile.Size = New System.Drawing.Size(410, 231)
        Me.GroTextFile.TabIndex = 59
        Me.GroTextFile.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdoDisemilerity)
        Me.GroupBox2.Controls.Add(Me.rdoSimilerity)
        Me.GroupBox2.Location = New System.Drawing.Point(29, 181)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(331, 37)
        Me.GroupBox2.TabIndex = 66
        Me.GroupBox2.TabStop = False
        '
        'rdoDisemilerity
        '
        Me.rdoDisemilerity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.rdoDisemilerity.Location = New System.Drawing.Point(216, 9)
        Me.rdoDisemilerity.Name = "rdoDisemilerity"
        Me.rdoDisemilerity.Size = New System.Drawing.Size(112, 24)
        Me.rdoDisemilerity.TabIndex = 1
        Me.rdoDisemilerity.Text = DISEMILERITY
        '
        'rdoSimilerity
        '
        Me.rdoSimilerity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.rdoSimilerity.Location = New System.Drawing.Point(16, 9)
        Me.rdoSimilerity.Name = "rdoSimilerity"
        Me.rdoSimilerity.Size = New System.Drawing.Size(96, 24)
        Me.rdoSimilerity.TabIndex = 0
        Me.rdoSimilerity.Text = SIMILERITY
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label8.Location = New System.Drawing.Point(239, 113)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(161, 16)
        Me.Label8.TabIndex = 65
        Me.Label8.Text = "First column as name row"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chcFirstColumn
        '
        Me.chcFirstColumn.Location = New System.Drawing.Point(212, 113)
        Me.chcFirstColumn.Name = "chcFirstColumn"
        Me.chcFirstColumn.Size = New System.Drawing.Size(16, 16)
        Me.chcFirstColumn.TabIndex = 64
        Me.chcFirstColumn.Text = "CheckBox1"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Output Path:"
        '
        'cmdOutputPath
        '
        Me.cmdOutputPath.Location = New System.Drawing.Point(370, 49)
        Me.cmdOutputPath.Name = "cmdOutputPath"
        Me.cmdOutputPath.Size = New System.Drawing.Size(25, 19)
        Me.cmdOutputPath.TabIndex = 62
        Me.cmdOutputPath.Text = "..."
        '
        'txtOutputPath
        '
        Me.txtOutputPath.Location = New System.Drawing.Point(113, 49)
        Me.txtOutputPath.Name = "txtOutputPath"
        Me.txtOutputPath.Size = New System.Drawing.Size(256, 20)
        Me.txtOutputPath.TabIndex = 61
        '
        'lblFile
        '
        Me.lblFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblFile.Location = New System.Drawing.Point(8, 23)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(80, 20)
        Me.lblFile.TabIndex = 60
        Me.lblFile.Text = "Data:"
        '
        'cmdPath
        '
        Me.cmdPath.Location = New System.Drawing.Point(370, 23)
        Me.cmdPath.Name = "cmdPath"
        Me.cmdPath.Size = New System.Drawing.Size(25, 19)
        Me.cmdPath.TabIndex = 59
        Me.cmdPath.Text = "..."
        '
        'txtVatPathFile
        '
        Me.txtVatPathFile.Location = New System.Drawing.Point(113, 23)
        Me.txtVatPathFile.Name = "txtVatPathFile"
        Me.txtVatPathFile.Size = New System.Drawing.Size(256, 20)
        Me.txtVatPathFile.TabIndex = 58
        '
        'txtOther
        '
        Me.txtOther.Location = New System.Drawing.Point(113, 144)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(80, 20)
        Me.txtOther.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label7.Location = New System.Drawing.Point(8, 144)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Other"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label6.Location = New System.Drawing.Point(213, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Skip rows:"
        '
        'NupSkipRows
        '
        Me.NupSkipRows.Location = New System.Drawing.Point(278, 144)
        Me.NupSkipRows.Name = "NupSkipRows"
        Me.NupSkipRows.Size = New System.Drawing.Size(56, 20)
        Me.NupSkipRows.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(239, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(161, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "First row as header"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chcFirstRow
        '
        Me.chcFirstRow.Location = New System.Drawing.Point(212, 86)
        Me.chcFirstRow.Name = "chcFirstRow"
        Me.chcFirstRow.Size = New System.Drawing.Size(16, 16)
        Me.chcFirstRow.TabIndex = 4
        Me.chcFirstRow.Text = "CheckBox1"
        '
        'cboColumnDelmiter
        '
        Me.cboColumnDelmiter.Location = New System.Drawing.Point(113, 113)
        Me.cboColumnDelmiter.Name = "cboColumnDelmiter"
        Me.cboColumnDelmiter.Size = New System.Drawing.Size(80, 21)
        Me.cboColumnDelmiter.TabIndex = 3
        '
        'cboRowDelimiter
        '
        Me.cboRowDelimiter.Location = New System.Drawing.Point(113, 85)
        Me.cboRowDelimiter.Name = "cboRowDelimiter"
        Me.cboRowDelimiter.Size = New System.Drawing.Size(81, 21)
        Me.cboRowDelimiter.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(8, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Column delimiter:"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(8, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 24)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Row delimiter:"
        '
        'cmdRun
        '
        Me.cmdRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmdRun.Location = New System.Drawing.Point(632, 329)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.Size = New System.Drawing.Size(128, 24)
        Me.cmdRun.TabIndex = 6
        Me.cmdRun.Text = "Run"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox12)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1128, 702)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "KB"
        Me.TabPage2.Visible = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.TabControl3)
        Me.GroupBox12.Location = New System.Drawing.Point(8, 9)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(1112, 679)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage3)
        Me.TabControl3.Controls.Add(Me.TabPage16)
        Me.TabControl3.Controls.Add(Me.TabPage21)
        Me.TabControl3.Controls.Add(Me.TabPage26)
        Me.TabControl3.Controls.Add(Me.TabPage31)
        Me.TabControl3.Controls.Add(Me.TabPage36)
        Me.TabControl3.Location = New System.Drawing.Point(15, 45)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(1072, 607)
        Me.TabControl3.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TabCorectionManhattan)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1064, 581)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Manhattan"
        '
        'TabCorectionManhattan
        '
        Me.TabCorectionManhattan.Controls.Add(Me.TabManhattan)
        Me.TabCorectionManhattan.Controls.Add(Me.TabManhattanL)
        Me.TabCorectionManhattan.Controls.Add(Me.TabManhattanDkm)
        Me.TabCorectionManhattan.Controls.Add(Me.TabManhattanDkmNor)
        Me.TabCorectionManhattan.Location = New System.Drawing.Point(15, 5)
        Me.TabCorectionManhattan.Name = "TabCorectionManhattan"
        Me.TabCorectionManhattan.SelectedIndex = 0
        Me.TabCorectionManhattan.Size = New System.Drawing.Size(1041, 548)
        Me.TabCorectionManhattan.TabIndex = 76
        '
        'TabManhattan
        '
        Me.TabManhattan.Controls.Add(Me.DataGridResultManhattanKB)
        Me.TabManhattan.Location = New System.Drawing.Point(4, 22)
        Me.TabManhattan.Name = "TabManhattan"
        Me.TabManhattan.Size = New System.Drawing.Size(1033, 522)
        Me.TabManhattan.TabIndex = 3
        Me.TabManhattan.Text = "Manhattan"
        '
        'DataGridResultManhattanKB
        '
        Me.DataGridResultManhattanKB.DataMember = ""
        Me.DataGridResultManhattanKB.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultManhattanKB.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultManhattanKB.Name = "DataGridResultManhattanKB"
        Me.DataGridResultManhattanKB.Size = New System.Drawing.Size(1033, 485)
        Me.DataGridResultManhattanKB.TabIndex = 73
        '
        'TabManhattanL
        '
        Me.TabManhattanL.Controls.Add(Me.DataGridResultManhattanKBMarL)
        Me.TabManhattanL.Location = New System.Drawing.Point(4, 22)
        Me.TabManhattanL.Name = "TabManhattanL"
        Me.TabManhattanL.Size = New System.Drawing.Size(1033, 522)
        Me.TabManhattanL.TabIndex = 0
        Me.TabManhattanL.Text = "L"
        Me.TabManhattanL.Visible = False
        '
        'DataGridResultManhattanKBMarL
        '
        Me.DataGridResultManhattanKBMarL.DataMember = ""
        Me.DataGridResultManhattanKBMarL.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultManhattanKBMarL.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultManhattanKBMarL.Name = "DataGridResultManhattanKBMarL"
        Me.DataGridResultManhattanKBMarL.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultManhattanKBMarL.TabIndex = 75
        '
        'TabManhattanDkm
        '
        Me.TabManhattanDkm.Controls.Add(Me.DataGridResultManhattanKBMarDkm)
        Me.TabManhattanDkm.Location = New System.Drawing.Point(4, 22)
        Me.TabManhattanDkm.Name = "TabManhattanDkm"
        Me.TabManhattanDkm.Size = New System.Drawing.Size(1033, 522)
        Me.TabManhattanDkm.TabIndex = 1
        Me.TabManhattanDkm.Text = "Dkm"
        Me.TabManhattanDkm.Visible = False
        '
        'DataGridResultManhattanKBMarDkm
        '
        Me.DataGridResultManhattanKBMarDkm.DataMember = ""
        Me.DataGridResultManhattanKBMarDkm.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultManhattanKBMarDkm.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultManhattanKBMarDkm.Name = "DataGridResultManhattanKBMarDkm"
        Me.DataGridResultManhattanKBMarDkm.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultManhattanKBMarDkm.TabIndex = 76
        '
        'TabManhattanDkmNor
        '
        Me.TabManhattanDkmNor.Controls.Add(Me.DataGridResultManhattanKBMarDkmN)
        Me.TabManhattanDkmNor.Location = New System.Drawing.Point(4, 22)
        Me.TabManhattanDkmNor.Name = "TabManhattanDkmNor"
        Me.TabManhattanDkmNor.Size = New System.Drawing.Size(1033, 522)
        Me.TabManhattanDkmNor.TabIndex = 2
        Me.TabManhattanDkmNor.Text = "Dkm Nornalazid"
        Me.TabManhattanDkmNor.Visible = False
        '
        'DataGridResultManhattanKBMarDkmN
        '
        Me.DataGridResultManhattanKBMarDkmN.DataMember = ""
        Me.DataGridResultManhattanKBMarDkmN.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultManhattanKBMarDkmN.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultManhattanKBMarDkmN.Name = "DataGridResultManhattanKBMarDkmN"
        Me.DataGridResultManhattanKBMarDkmN.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultManhattanKBMarDkmN.TabIndex = 77
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.TabControl4)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(1064, 581)
        Me.TabPage16.TabIndex = 1
        Me.TabPage16.Text = "Euclid"
        Me.TabPage16.Visible = False
        '
        'TabControl4
        '
        Me.TabControl4.Controls.Add(Me.TabPage17)
        Me.TabControl4.Controls.Add(Me.TabPage18)
        Me.TabControl4.Controls.Add(Me.TabPage19)
        Me.TabControl4.Controls.Add(Me.TabPage20)
        Me.TabControl4.Location = New System.Drawing.Point(15, 5)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(968, 544)
        Me.TabControl4.TabIndex = 75
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.DataGrid1)
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(960, 518)
        Me.TabPage17.TabIndex = 3
        Me.TabPage17.Text = "Eucid"
        '
        'DataGrid1
        '
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid1.TabIndex = 74
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.DataGrid2)
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Size = New System.Drawing.Size(960, 518)
        Me.TabPage18.TabIndex = 0
        Me.TabPage18.Text = "L"
        Me.TabPage18.Visible = False
        '
        'DataGrid2
        '
        Me.DataGrid2.DataMember = ""
        Me.DataGrid2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid2.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid2.TabIndex = 75
        '
        'TabPage19
        '
        Me.TabPage19.Controls.Add(Me.DataGrid3)
        Me.TabPage19.Location = New System.Drawing.Point(4, 22)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Size = New System.Drawing.Size(960, 518)
        Me.TabPage19.TabIndex = 1
        Me.TabPage19.Text = "Dkm"
        Me.TabPage19.Visible = False
        '
        'DataGrid3
        '
        Me.DataGrid3.DataMember = ""
        Me.DataGrid3.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid3.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid3.TabIndex = 76
        '
        'TabPage20
        '
        Me.TabPage20.Controls.Add(Me.DataGrid4)
        Me.TabPage20.Location = New System.Drawing.Point(4, 22)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Size = New System.Drawing.Size(960, 518)
        Me.TabPage20.TabIndex = 2
        Me.TabPage20.Text = "Dkm Nornalazid"
        Me.TabPage20.Visible = False
        '
        'DataGrid4
        '
        Me.DataGrid4.DataMember = ""
        Me.DataGrid4.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid4.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid4.TabIndex = 77
        '
        'TabPage21
        '
        Me.TabPage21.Controls.Add(Me.TabControl5)
        Me.TabPage21.Location = New System.Drawing.Point(4, 22)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Size = New System.Drawing.Size(1064, 581)
        Me.TabPage21.TabIndex = 2
        Me.TabPage21.Text = "Bray Curtis"
        Me.TabPage21.Visible = False
        '
        'TabControl5
        '
        Me.TabControl5.Controls.Add(Me.TabPage22)
        Me.TabControl5.Controls.Add(Me.TabPage23)
        Me.TabControl5.Controls.Add(Me.TabPage24)
        Me.TabControl5.Controls.Add(Me.TabPage25)
        Me.TabControl5.Location = New System.Drawing.Point(15, 5)
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(968, 544)
        Me.TabControl5.TabIndex = 76
        '
        'TabPage22
        '
        Me.TabPage22.Controls.Add(Me.DataGrid5)
        Me.TabPage22.Location = New System.Drawing.Point(4, 22)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Size = New System.Drawing.Size(960, 518)
        Me.TabPage22.TabIndex = 3
        Me.TabPage22.Text = "Bray Curtis"
        '
        'DataGrid5
        '
        Me.DataGrid5.DataMember = ""
        Me.DataGrid5.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid5.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid5.Name = "DataGrid5"
        Me.DataGrid5.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid5.TabIndex = 75
        '
        'TabPage23
        '
        Me.TabPage23.Controls.Add(Me.DataGrid6)
        Me.TabPage23.Location = New System.Drawing.Point(4, 22)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Size = New System.Drawing.Size(960, 518)
        Me.TabPage23.TabIndex = 0
        Me.TabPage23.Text = "L"
        Me.TabPage23.Visible = False
        '
        'DataGrid6
        '
        Me.DataGrid6.DataMember = ""
        Me.DataGrid6.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid6.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid6.Name = "DataGrid6"
        Me.DataGrid6.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid6.TabIndex = 75
        '
        'TabPage24
        '
        Me.TabPage24.Controls.Add(Me.DataGrid7)
        Me.TabPage24.Location = New System.Drawing.Point(4, 22)
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage24.Size = New System.Drawing.Size(960, 518)
        Me.TabPage24.TabIndex = 1
        Me.TabPage24.Text = "Dkm"
        Me.TabPage24.Visible = False
        '
        'DataGrid7
        '
        Me.DataGrid7.DataMember = ""
        Me.DataGrid7.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid7.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid7.Name = "DataGrid7"
        Me.DataGrid7.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid7.TabIndex = 76
        '
        'TabPage25
        '
        Me.TabPage25.Controls.Add(Me.DataGrid8)
        Me.TabPage25.Location = New System.Drawing.Point(4, 22)
        Me.TabPage25.Name = "TabPage25"
        Me.TabPage25.Size = New System.Drawing.Size(960, 518)
        Me.TabPage25.TabIndex = 2
        Me.TabPage25.Text = "Dkm Nornalazid"
        Me.TabPage25.Visible = False
        '
        'DataGrid8
        '
        Me.DataGrid8.DataMember = ""
        Me.DataGrid8.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid8.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid8.Name = "DataGrid8"
        Me.DataGrid8.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid8.TabIndex = 77
        '
        'TabPage26
        '
        Me.TabPage26.Controls.Add(Me.TabControl6)
        Me.TabPage26.Location = New System.Drawing.Point(4, 22)
        Me.TabPage26.Name = "TabPage26"
        Me.TabPage26.Size = New System.Drawing.Size(1064, 581)
        Me.TabPage26.TabIndex = 4
        Me.TabPage26.Text = "Bray Curtis For Normalized Data"
        Me.TabPage26.Visible = False
        '
        'TabControl6
        '
        Me.TabControl6.Controls.Add(Me.TabPage27)
        Me.TabControl6.Controls.Add(Me.TabPage28)
        Me.TabControl6.Controls.Add(Me.TabPage29)
        Me.TabControl6.Controls.Add(Me.TabPage30)
        Me.TabControl6.Location = New System.Drawing.Point(15, 5)
        Me.TabControl6.Name = "TabControl6"
        Me.TabControl6.SelectedIndex = 0
        Me.TabControl6.Size = New System.Drawing.Size(968, 544)
        Me.TabControl6.TabIndex = 78
        '
        'TabPage27
        '
        Me.TabPage27.Controls.Add(Me.DataGrid9)
        Me.TabPage27.Location = New System.Drawing.Point(4, 22)
        Me.TabPage27.Name = "TabPage27"
        Me.TabPage27.Size = New System.Drawing.Size(960, 518)
        Me.TabPage27.TabIndex = 3
        Me.TabPage27.Text = "Bray Curtis For Normalized Data"
        '
        'DataGrid9
        '
        Me.DataGrid9.DataMember = ""
        Me.DataGrid9.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid9.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid9.Name = "DataGrid9"
        Me.DataGrid9.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid9.TabIndex = 78
        '
        'TabPage28
        '
        Me.TabPage28.Controls.Add(Me.DataGrid10)
        Me.TabPage28.Location = New System.Drawing.Point(4, 22)
        Me.TabPage28.Name = "TabPage28"
        Me.TabPage28.Size = New System.Drawing.Size(960, 518)
        Me.TabPage28.TabIndex = 0
        Me.TabPage28.Text = "L"
        Me.TabPage28.Visible = False
        '
        'DataGrid10
        '
        Me.DataGrid10.DataMember = ""
        Me.DataGrid10.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid10.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid10.Name = "DataGrid10"
        Me.DataGrid10.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid10.TabIndex = 75
        '
        'TabPage29
        '
        Me.TabPage29.Controls.Add(Me.DataGrid11)
        Me.TabPage29.Location = New System.Drawing.Point(4, 22)
        Me.TabPage29.Name = "TabPage29"
        Me.TabPage29.Size = New System.Drawing.Size(960, 518)
        Me.TabPage29.TabIndex = 1
        Me.TabPage29.Text = "Dkm"
        Me.TabPage29.Visible = False
        '
        'DataGrid11
        '
        Me.DataGrid11.DataMember = ""
        Me.DataGrid11.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid11.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid11.Name = "DataGrid11"
        Me.DataGrid11.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid11.TabIndex = 76
        '
        'TabPage30
        '
        Me.TabPage30.Controls.Add(Me.DataGrid12)
        Me.TabPage30.Location = New System.Drawing.Point(4, 22)
        Me.TabPage30.Name = "TabPage30"
        Me.TabPage30.Size = New System.Drawing.Size(960, 518)
        Me.TabPage30.TabIndex = 2
        Me.TabPage30.Text = "Dkm Nornalazid"
        Me.TabPage30.Visible = False
        '
        'DataGrid12
        '
        Me.DataGrid12.DataMember = ""
        Me.DataGrid12.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid12.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid12.Name = "DataGrid12"
        Me.DataGrid12.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid12.TabIndex = 77
        '
        'TabPage31
        '
        Me.TabPage31.Controls.Add(Me.TabControl7)
        Me.TabPage31.Location = New System.Drawing.Point(4, 22)
        Me.TabPage31.Name = "TabPage31"
        Me.TabPage31.Size = New System.Drawing.Size(1064, 581)
        Me.TabPage31.TabIndex = 3
        Me.TabPage31.Text = "General Jaccard"
        Me.TabPage31.Visible = False
        '
        'TabControl7
        '
        Me.TabControl7.Controls.Add(Me.TabPage32)
        Me.TabControl7.Controls.Add(Me.TabPage33)
        Me.TabControl7.Controls.Add(Me.TabPage34)
        Me.TabControl7.Controls.Add(Me.TabPage35)
        Me.TabControl7.Location = New System.Drawing.Point(15, 5)
        Me.TabControl7.Name = "TabControl7"
        Me.TabControl7.SelectedIndex = 0
        Me.TabControl7.Size = New System.Drawing.Size(968, 544)
        Me.TabControl7.TabIndex = 76
        '
        'TabPage32
        '
        Me.TabPage32.Controls.Add(Me.DataGrid13)
        Me.TabPage32.Location = New System.Drawing.Point(4, 22)
        Me.TabPage32.Name = "TabPage32"
        Me.TabPage32.Size = New System.Drawing.Size(960, 518)
        Me.TabPage32.TabIndex = 3
        Me.TabPage32.Text = "General Jacaard"
        '
        'DataGrid13
        '
        Me.DataGrid13.DataMember = ""
        Me.DataGrid13.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid13.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid13.Name = "DataGrid13"
        Me.DataGrid13.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid13.TabIndex = 74
        '
        'TabPage33
        '
        Me.TabPage33.Controls.Add(Me.DataGrid14)
        Me.TabPage33.Location = New System.Drawing.Point(4, 22)
        Me.TabPage33.Name = "TabPage33"
        Me.TabPage33.Size = New System.Drawing.Size(960, 518)
        Me.TabPage33.TabIndex = 0
        Me.TabPage33.Text = "L"
        Me.TabPage33.Visible = False
        '
        'DataGrid14
        '
        Me.DataGrid14.DataMember = ""
        Me.DataGrid14.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid14.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid14.Name = "DataGrid14"
        Me.DataGrid14.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid14.TabIndex = 75
        '
        'TabPage34
        '
        Me.TabPage34.Controls.Add(Me.DataGrid15)
        Me.TabPage34.Location = New System.Drawing.Point(4, 22)
        Me.TabPage34.Name = "TabPage34"
        Me.TabPage34.Size = New System.Drawing.Size(960, 518)
        Me.TabPage34.TabIndex = 1
        Me.TabPage34.Text = "Dkm"
        Me.TabPage34.Visible = False
        '
        'DataGrid15
        '
        Me.DataGrid15.DataMember = ""
        Me.DataGrid15.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid15.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid15.Name = "DataGrid15"
        Me.DataGrid15.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid15.TabIndex = 76
        '
        'TabPage35
        '
        Me.TabPage35.Controls.Add(Me.DataGrid16)
        Me.TabPage35.Location = New System.Drawing.Point(4, 22)
        Me.TabPage35.Name = "TabPage35"
        Me.TabPage35.Size = New System.Drawing.Size(960, 518)
        Me.TabPage35.TabIndex = 2
        Me.TabPage35.Text = "Dkm Nornalazid"
        Me.TabPage35.Visible = False
        '
        'DataGrid16
        '
        Me.DataGrid16.DataMember = ""
        Me.DataGrid16.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid16.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid16.Name = "DataGrid16"
        Me.DataGrid16.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid16.TabIndex = 77
        '
        'TabPage36
        '
        Me.TabPage36.Controls.Add(Me.TabControl8)
        Me.TabPage36.Location = New System.Drawing.Point(4, 22)
        Me.TabPage36.Name = "TabPage36"
        Me.TabPage36.Size = New System.Drawing.Size(1064, 581)
        Me.TabPage36.TabIndex = 5
        Me.TabPage36.Text = "General Jaccard For Normalized Data"
        Me.TabPage36.Visible = False
        '
        'TabControl8
        '
        Me.TabControl8.Controls.Add(Me.TabPage37)
        Me.TabControl8.Controls.Add(Me.TabPage38)
        Me.TabControl8.Controls.Add(Me.TabPage39)
        Me.TabControl8.Controls.Add(Me.TabPage40)
        Me.TabControl8.Location = New System.Drawing.Point(15, 5)
        Me.TabControl8.Name = "TabControl8"
        Me.TabControl8.SelectedIndex = 0
        Me.TabControl8.Size = New System.Drawing.Size(968, 563)
        Me.TabControl8.TabIndex = 77
        '
        'TabPage37
        '
        Me.TabPage37.Controls.Add(Me.DataGrid17)
        Me.TabPage37.Location = New System.Drawing.Point(4, 22)
        Me.TabPage37.Name = "TabPage37"
        Me.TabPage37.Size = New System.Drawing.Size(960, 537)
        Me.TabPage37.TabIndex = 3
        Me.TabPage37.Text = "Corection General Jacaard For Normalized Data"
        '
        'DataGrid17
        '
        Me.DataGrid17.DataMember = ""
        Me.DataGrid17.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid17.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid17.Name = "DataGrid17"
        Me.DataGrid17.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid17.TabIndex = 77
        '
        'TabPage38
        '
        Me.TabPage38.Controls.Add(Me.DataGrid18)
        Me.TabPage38.Location = New System.Drawing.Point(4, 22)
        Me.TabPage38.Name = "TabPage38"
        Me.TabPage38.Size = New System.Drawing.Size(960, 537)
        Me.TabPage38.TabIndex = 0
        Me.TabPage38.Text = "L"
        Me.TabPage38.Visible = False
        '
        'DataGrid18
        '
        Me.DataGrid18.DataMember = ""
        Me.DataGrid18.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid18.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid18.Name = "DataGrid18"
        Me.DataGrid18.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid18.TabIndex = 75
        '
        'TabPage39
        '
        Me.TabPage39.Controls.Add(Me.DataGrid19)
        Me.TabPage39.Location = New System.Drawing.Point(4, 22)
        Me.TabPage39.Name = "TabPage39"
        Me.TabPage39.Size = New System.Drawing.Size(960, 537)
        Me.TabPage39.TabIndex = 1
        Me.TabPage39.Text = "Dkm"
        Me.TabPage39.Visible = False
        '
        'DataGrid19
        '
        Me.DataGrid19.DataMember = ""
        Me.DataGrid19.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid19.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid19.Name = "DataGrid19"
        Me.DataGrid19.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid19.TabIndex = 76
        '
        'TabPage40
        '
        Me.TabPage40.Controls.Add(Me.DataGrid20)
        Me.TabPage40.Location = New System.Drawing.Point(4, 22)
        Me.TabPage40.Name = "TabPage40"
        Me.TabPage40.Size = New System.Drawing.Size(960, 537)
        Me.TabPage40.TabIndex = 2
        Me.TabPage40.Text = "Dkm Nornalazid"
        Me.TabPage40.Visible = False
        '
        'DataGrid20
        '
        Me.DataGrid20.DataMember = ""
        Me.DataGrid20.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid20.Location = New System.Drawing.Point(8, 12)
        Me.DataGrid20.Name = "DataGrid20"
        Me.DataGrid20.Size = New System.Drawing.Size(1033, 227)
        Me.DataGrid20.TabIndex = 77
        '
        'TabPage41
        '
        Me.TabPage41.Controls.Add(Me.GroupBox13)
        Me.TabPage41.Location = New System.Drawing.Point(4, 22)
        Me.TabPage41.Name = "TabPage41"
        Me.TabPage41.Size = New System.Drawing.Size(1128, 702)
        Me.TabPage41.TabIndex = 1
        Me.TabPage41.Text = "T-dissimilarity"
        Me.TabPage41.Visible = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label4)
        Me.GroupBox13.Controls.Add(Me.DataGrid21)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(8, 9)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(975, 639)
        Me.GroupBox13.TabIndex = 3
        Me.GroupBox13.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(369, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(320, 21)
        Me.Label4.TabIndex = 72
        '
        'DataGrid21
        '
        Me.DataGrid21.DataMember = ""
        Me.DataGrid21.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid21.Location = New System.Drawing.Point(8, 48)
        Me.DataGrid21.Name = "DataGrid21"
        Me.DataGrid21.Size = New System.Drawing.Size(960, 448)
        Me.DataGrid21.TabIndex = 71
        '
        'TabPage42
        '
        Me.TabPage42.Controls.Add(Me.GroupBox14)
        Me.TabPage42.Location = New System.Drawing.Point(4, 22)
        Me.TabPage42.Name = "TabPage42"
        Me.TabPage42.Size = New System.Drawing.Size(1128, 702)
        Me.TabPage42.TabIndex = 3
        Me.TabPage42.Text = "KW"
        Me.TabPage42.Visible = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.TabControl9)
        Me.GroupBox14.Location = New System.Drawing.Point(8, 9)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(1096, 656)
        Me.GroupBox14.TabIndex = 0
        Me.GroupBox14.TabStop = False
        '
        'TabControl9
        '
        Me.TabControl9.Controls.Add(Me.TabPage43)
        Me.TabControl9.Controls.Add(Me.TabPage50)
        Me.TabControl9.Location = New System.Drawing.Point(15, 45)
        Me.TabControl9.Name = "TabControl9"
        Me.TabControl9.SelectedIndex = 0
        Me.TabControl9.Size = New System.Drawing.Size(1072, 579)
        Me.TabControl9.TabIndex = 2
        '
        'TabPage43
        '
        Me.TabPage43.Controls.Add(Me.TabControl10)
        Me.TabPage43.Location = New System.Drawing.Point(4, 22)
        Me.TabPage43.Name = "TabPage43"
        Me.TabPage43.Size = New System.Drawing.Size(1064, 553)
        Me.TabPage43.TabIndex = 3
        Me.TabPage43.Text = " DU"
        '
        'TabControl10
        '
        Me.TabControl10.Controls.Add(Me.TabPage44)
        Me.TabControl10.Controls.Add(Me.TabPage45)
        Me.TabControl10.Controls.Add(Me.TabPage46)
        Me.TabControl10.Controls.Add(Me.TabPage47)
        Me.TabControl10.Controls.Add(Me.TabPage48)
        Me.TabControl10.Controls.Add(Me.TabPage49)
        Me.TabControl10.Location = New System.Drawing.Point(8, 8)
        Me.TabControl10.Name = "TabControl10"
        Me.TabControl10.SelectedIndex = 0
        Me.TabControl10.Size = New System.Drawing.Size(960, 528)
        Me.TabControl10.TabIndex = 76
        '
        'TabPage44
        '
        Me.TabPage44.Controls.Add(Me.DataGrid22)
        Me.TabPage44.Location = New System.Drawing.Point(4, 22)
        Me.TabPage44.Name = "TabPage44"
        Me.TabPage44.Size = New System.Drawing.Size(952, 502)
        Me.TabPage44.TabIndex = 0
        Me.TabPage44.Text = "Manhattan"
        '
        'DataGrid22
        '
        Me.DataGrid22.DataMember = ""
        Me.DataGrid22.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid22.Location = New System.Drawing.Point(8, 14)
        Me.DataGrid22.Name = "DataGrid22"
        Me.DataGrid22.Size = New System.Drawing.Size(1033, 507)
        Me.DataGrid22.TabIndex = 76
        '
        'TabPage45
        '
        Me.TabPage45.Controls.Add(Me.DataGrid23)
        Me.TabPage45.Location = New System.Drawing.Point(4, 22)
        Me.TabPage45.Name = "TabPage45"
        Me.TabPage45.Size = New System.Drawing.Size(952, 502)
        Me.TabPage45.TabIndex = 1
        Me.TabPage45.Text = "Euclid"
        Me.TabPage45.Visible = False
        '
        'DataGrid23
        '
        Me.DataGrid23.DataMember = ""
        Me.DataGrid23.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid23.Location = New System.Drawing.Point(8, 14)
        Me.DataGrid23.Name = "DataGrid23"
        Me.DataGrid23.Size = New System.Drawing.Size(1033, 352)
        Me.DataGrid23.TabIndex = 76
        '
        'TabPage46
        '
        Me.TabPage46.Controls.Add(Me.DataGrid24)
        Me.TabPage46.Location = New System.Drawing.Point(4, 22)
        Me.TabPage46.Name = "TabPage46"
        Me.TabPage46.Size = New System.Drawing.Size(952, 502)
        Me.TabPage46.TabIndex = 2
        Me.TabPage46.Text = "Bray Curtis"
        Me.TabPage46.Visible = False
        '
        'DataGrid24
        '
        Me.DataGrid24.DataMember = ""
        Me.DataGrid24.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid24.Location = New System.Drawing.Point(8, 14)
        Me.DataGrid24.Name = "DataGrid24"
        Me.DataGrid24.Size = New System.Drawing.Size(1033, 352)
        Me.DataGrid24.TabIndex = 77
        '
        'TabPage47
        '
        Me.TabPage47.Controls.Add(Me.DataGrid25)
        Me.TabPage47.Location = New System.Drawing.Point(4, 22)
        Me.TabPage47.Name = "TabPage47"
        Me.TabPage47.Size = New System.Drawing.Size(952, 502)
        Me.TabPage47.TabIndex = 3
        Me.TabPage47.Text = "Bray Curtis(normalized)"
        Me.TabPage47.Visible = False
        '
        'DataGrid25
        '
        Me.DataGrid25.DataMember = ""
        Me.DataGrid25.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid25.Location = New System.Drawing.Point(8, 14)
        Me.DataGrid25.Name = "DataGrid25"
        Me.DataGrid25.Size = New System.Drawing.Size(1033, 352)
        Me.DataGrid25.TabIndex = 78
        '
        'TabPage48
        '
        Me.TabPage48.Controls.Add(Me.DataGrid26)
        Me.TabPage48.Location = New System.Drawing.Point(4, 22)
        Me.TabPage48.Name = "TabPage48"
        Me.TabPage48.Size = New System.Drawing.Size(952, 502)
        Me.TabPage48.TabIndex = 4
        Me.TabPage48.Text = "General Jaccard"
        Me.TabPage48.Visible = False
        '
        'DataGrid26
        '
        Me.DataGrid26.DataMember = ""
        Me.DataGrid26.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid26.Location = New System.Drawing.Point(8, 14)
        Me.DataGrid26.Name = "DataGrid26"
        Me.DataGrid26.Size = New System.Drawing.Size(1033, 352)
        Me.DataGrid26.TabIndex = 79
        '
        'TabPage49
        '
        Me.TabPage49.Controls.Add(Me.DataGrid27)
        Me.TabPage49.Location = New System.Drawing.Point(4, 22)
        Me.TabPage49.Name = "TabPage49"
        Me.TabPage49.Size = New System.Drawing.Size(952, 502)
        Me.TabPage49.TabIndex = 5
        Me.TabPage49.Text = "General Jaccard(normalized)"
        Me.TabPage49.Visible = False
        '
        'DataGrid27
        '
        Me.DataGrid27.DataMember = ""
        Me.DataGrid27.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid27.Location = New System.Drawing.Point(8, 14)
        Me.DataGrid27.Name = "DataGrid27"
        Me.DataGrid27.Size = New System.Drawing.Size(1033, 352)
        Me.DataGrid27.TabIndex = 80
        '
        'TabPage50
        '
        Me.TabPage50.Controls.Add(Me.TabControl11)
        Me.TabPage50.Location = New System.Drawing.Point(4, 22)
        Me.TabPage50.Name = "TabPage50"
        Me.TabPage50.Size = New System.Drawing.Size(1064, 553)
        Me.TabPage50.TabIndex = 4
        Me.TabPage50.Text = "GU"
        Me.TabPage50.Visible = False
        '
        'TabControl11
        '
        Me.TabControl11.Controls.Add(Me.TabPage51)
        Me.TabControl11.Controls.Add(Me.TabPage52)
        Me.TabControl11.Controls.Add(Me.TabPage53)
        Me.TabControl11.Controls.Add(Me.TabPage54)
        Me.TabControl11.Controls.Add(Me.TabPage55)
        Me.TabControl11.Controls.Add(Me.TabPage56)
        Me.TabControl11.Location = New System.Drawing.Point(8, 8)
        Me.TabControl11.Name = "TabControl11"
        Me.TabControl11.SelectedIndex = 0
        Me.TabControl11.Size = New System.Drawing.Size(960, 528)
        Me.TabControl11.TabIndex = 77
        '
        'TabPage51
        '
        Me.TabPage51.Controls.Add(Me.DataGrid28)
        Me.TabPage51.Location = New System.Drawing.Point(4, 22)
        Me.TabPage51.Name = "TabPage51"
        Me.TabPage51.Size = New System.Drawing.Size(952, 502)
        Me.TabPage51.TabIndex = 0
        Me.TabPage51.Text = "Manhattan"
        '
        'DataGrid28
        '
        Me.DataGrid28.DataMember = ""
        Me.DataGrid28.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid28.Location = New System.Drawing.Point(8, 14)
        Me.DataGrid28.Name = "DataGrid28"
        Me.DataGrid28.Size = New System.Drawing.Size(1033, 507)
        Me.DataGrid28.TabIndex = 76
        '
        'TabPage52
        '
        Me.TabPage52.Controls.Add(Me.DataGrid29)
        Me.TabPage52.Location = New System.Drawing.Point(4, 22)
        Me.TabPage52.Name = "TabPage52"
        Me.TabPage52.Size = New System.Drawing.Size(952, 502)
        Me.TabPage52.TabIndex = 1
        Me.TabPage52.Text = "Euclid"
        Me.TabPage52.Visible = False
        '
        'DataGrid29
        '
        Me.DataGrid29.DataMember = ""
        Me.DataGrid29.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid29.Location = New System.Drawing.Point(8, 14)
        Me.DataGrid29.Name = "DataGrid29"
        Me.DataGrid29.Size = New System.Drawing.Size(1033, 352)
        Me.DataGrid29.TabIndex = 76
        '
        'TabPage53
        '
        Me.TabPage53.Controls.Add(Me.DataGrid30)
        Me.TabPage53.Location = New System.Drawing.Point(4, 22)
        Me.TabPage53.Name = "TabPage53"
        Me.TabPage53.Size = New System.Drawing.Size(952, 502)
        Me.TabPage53.TabIndex = 2
        Me.TabPage53.Text = "Bray Curtis"
        Me.TabPage53.Visible = False
        '
        'DataGrid30
        '
        Me.DataGrid30.DataMember = ""
        Me.DataGrid30.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid30.Location = New System.Drawing.Point(8, 14)
        Me.DataGrid30.Name = "DataGrid30"
        Me.DataGrid30.Size = New System.Drawing.Size(1033, 507)
        Me.DataGrid30.TabIndex = 77
        '
        'TabPage54
        '
        Me.TabPage54.Controls.Add(Me.DataGrid31)
        Me.TabPage54.Location = New System.Drawing.Point(4, 22)
        Me.TabPage54.Name = "TabPage54"
        Me.TabPage54.Size = New System.Drawing.Size(952, 502)
        Me.TabPage54.TabIndex = 3
        Me.TabPage54.Text = "Bray Curtis(normalized)"
        Me.TabPage54.Visible = False
        '
        'DataGrid31
        '
        Me.DataGrid31.DataMember = ""
        Me.DataGrid31.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid31.Location = New System.Drawing.Point(8, 14)
        Me.DataGrid31.Name = "DataGrid31"
        Me.DataGrid31.Size = New System.Drawing.Size(1033, 507)
        Me.DataGrid31.TabIndex = 78
        '
        'TabPage55
        '
        Me.TabPage55.Controls.Add(Me.DataGrid32)
        Me.TabPage55.Location = New System.Drawing.Point(4, 22)
        Me.TabPage55.Name = "TabPage55"
        Me.TabPage55.Size = New System.Drawing.Size(952, 502)
        Me.TabPage55.TabIndex = 4
        Me.TabPage55.Text = "General Jaccard"
        Me.TabPage55.Visible = False
        '
        'DataGrid32
        '
        Me.DataGrid32.DataMember = ""
        Me.DataGrid32.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid32.Location = New System.Drawing.Point(8, 14)
        Me.DataGrid32.Name = "DataGrid32"
        Me.DataGrid32.Size = New System.Drawing.Size(1033, 507)
        Me.DataGrid32.TabIndex = 79
        '
        'TabPage56
        '
        Me.TabPage56.Controls.Add(Me.DataGrid33)
        Me.TabPage56.Location = New System.Drawing.Point(4, 22)
        Me.TabPage56.Name = "TabPage56"
        Me.TabPage56.Size = New System.Drawing.Size(952, 502)
        Me.TabPage56.TabIndex = 5
        Me.TabPage56.Text = "General Jaccard(normalized)"
        Me.TabPage56.Visible = False
        '
        'DataGrid33
        '
        Me.DataGrid33.DataMember = ""
        Me.DataGrid33.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid33.Location = New System.Drawing.Point(8, 14)
        Me.DataGrid33.Name = "DataGrid33"
        Me.DataGrid33.Size = New System.Drawing.Size(1033, 507)
        Me.DataGrid33.TabIndex = 80
        '
        'TabEuclidKB
        '
        Me.TabEuclidKB.Controls.Add(Me.TabDataResult)
        Me.TabEuclidKB.Location = New System.Drawing.Point(4, 22)
        Me.TabEuclidKB.Name = "TabEuclidKB"
        Me.TabEuclidKB.Size = New System.Drawing.Size(961, 616)
        Me.TabEuclidKB.TabIndex = 1
        Me.TabEuclidKB.Text = "Euclid"
        Me.TabEuclidKB.Visible = False
        '
        'TabDataResult
        '
        Me.TabDataResult.Controls.Add(Me.TabData)
        Me.TabDataResult.Controls.Add(Me.TabNormalizetion)
        Me.TabDataResult.Controls.Add(Me.TabDisimelerity)
        Me.TabDataResult.Controls.Add(Me.TabDisimelerityNormal)
        Me.TabDataResult.Location = New System.Drawing.Point(5, 5)
        Me.TabDataResult.Name = "TabDataResult"
        Me.TabDataResult.SelectedIndex = 0
        Me.TabDataResult.Size = New System.Drawing.Size(968, 544)
        Me.TabDataResult.TabIndex = 75
        '
        'TabData
        '
        Me.TabData.Controls.Add(Me.cmdExcelDataSource)
        Me.TabData.Controls.Add(Me.DataGridData)
        Me.TabData.Location = New System.Drawing.Point(4, 22)
        Me.TabData.Name = "TabData"
        Me.TabData.Size = New System.Drawing.Size(960, 518)
        Me.TabData.TabIndex = 3
        Me.TabData.Text = "Data"
        '
        'cmdExcelDataSource
        '
        Me.cmdExcelDataSource.Image = CType(resources.GetObject("cmdExcelDataSource.Image"), System.Drawing.Image)
        Me.cmdExcelDataSource.Location = New System.Drawing.Point(600, 16)
        Me.cmdExcelDataSource.Name = "cmdExcelDataSource"
        Me.cmdExcelDataSource.Size = New System.Drawing.Size(87, 32)
        Me.cmdExcelDataSource.TabIndex = 75
        '
        'DataGridData
        '
        Me.DataGridData.DataMember = ""
        Me.DataGridData.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridData.Location = New System.Drawing.Point(8, 68)
        Me.DataGridData.Name = "DataGridData"
        Me.DataGridData.Size = New System.Drawing.Size(832, 388)
        Me.DataGridData.TabIndex = 74
        '
        'TabNormalizetion
        '
        Me.TabNormalizetion.Controls.Add(Me.cmdExcelNormalizetion)
        Me.TabNormalizetion.Controls.Add(Me.DataGridNormalizetion)
        Me.TabNormalizetion.Location = New System.Drawing.Point(4, 22)
        Me.TabNormalizetion.Name = "TabNormalizetion"
        Me.TabNormalizetion.Size = New System.Drawing.Size(960, 518)
        Me.TabNormalizetion.TabIndex = 0
        Me.TabNormalizetion.Text = "Normalized "
        Me.TabNormalizetion.Visible = False
        '
        'cmdExcelNormalizetion
        '
        Me.cmdExcelNormalizetion.Image = CType(resources.GetObject("cmdExcelNormalizetion.Image"), System.Drawing.Image)
        Me.cmdExcelNormalizetion.Location = New System.Drawing.Point(600, 16)
        Me.cmdExcelNormalizetion.Name = "cmdExcelNormalizetion"
        Me.cmdExcelNormalizetion.Size = New System.Drawing.Size(87, 32)
        Me.cmdExcelNormalizetion.TabIndex = 76
        '
        'DataGridNormalizetion
        '
        Me.DataGridNormalizetion.DataMember = ""
        Me.DataGridNormalizetion.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridNormalizetion.Location = New System.Drawing.Point(8, 68)
        Me.DataGridNormalizetion.Name = "DataGridNormalizetion"
        Me.DataGridNormalizetion.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridNormalizetion.TabIndex = 75
        '
        'TabDisimelerity
        '
        Me.TabDisimelerity.Controls.Add(Me.cmdExcelDisemilerity)
        Me.TabDisimelerity.Controls.Add(Me.DataGridDisimelerity)
        Me.TabDisimelerity.Location = New System.Drawing.Point(4, 22)
        Me.TabDisimelerity.Name = "TabDisimelerity"
        Me.TabDisimelerity.Size = New System.Drawing.Size(960, 518)
        Me.TabDisimelerity.TabIndex = 4
        Me.TabDisimelerity.Text = "Disimelerity"
        Me.TabDisimelerity.Visible = False
        '
        'cmdExcelDisemilerity
        '
        Me.cmdExcelDisemilerity.Image = CType(resources.GetObject("cmdExcelDisemilerity.Image"), System.Drawing.Image)
        Me.cmdExcelDisemilerity.Location = New System.Drawing.Point(600, 16)
        Me.cmdExcelDisemilerity.Name = "cmdExcelDisemilerity"
        Me.cmdExcelDisemilerity.Size = New System.Drawing.Size(87, 32)
        Me.cmdExcelDisemilerity.TabIndex = 77
        '
        'DataGridDisimelerity
        '
        Me.DataGridDisimelerity.DataMember = ""
        Me.DataGridDisimelerity.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDisimelerity.Location = New System.Drawing.Point(8, 68)
        Me.DataGridDisimelerity.Name = "DataGridDisimelerity"
        Me.DataGridDisimelerity.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridDisimelerity.TabIndex = 76
        '
        'TabDisimelerityNormal
        '
        Me.TabDisimelerityNormal.Controls.Add(Me.DataGridDisimelerityNormal)
        Me.TabDisimelerityNormal.Location = New System.Drawing.Point(4, 22)
        Me.TabDisimelerityNormal.Name = "TabDisimelerityNormal"
        Me.TabDisimelerityNormal.Size = New System.Drawing.Size(960, 518)
        Me.TabDisimelerityNormal.TabIndex = 5
        Me.TabDisimelerityNormal.Text = "Disimelerity normalizetion"
        '
        'DataGridDisimelerityNormal
        '
        Me.DataGridDisimelerityNormal.DataMember = ""
        Me.DataGridDisimelerityNormal.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDisimelerityNormal.Location = New System.Drawing.Point(8, 68)
        Me.DataGridDisimelerityNormal.Name = "DataGridDisimelerityNormal"
        Me.DataGridDisimelerityNormal.Size = New System.Drawing.Size(832, 388)
        Me.DataGridDisimelerityNormal.TabIndex = 75
        '
        'TabResultTdissimilarity
        '
        Me.TabResultTdissimilarity.Controls.Add(Me.GroupVirulenceFrequency)
        Me.TabResultTdissimilarity.Location = New System.Drawing.Point(4, 22)
        Me.TabResultTdissimilarity.Name = "TabResultTdissimilarity"
        Me.TabResultTdissimilarity.Size = New System.Drawing.Size(1128, 747)
        Me.TabResultTdissimilarity.TabIndex = 1
        Me.TabResultTdissimilarity.Text = "T-dissimilarity"
        Me.TabResultTdissimilarity.Visible = False
        '
        'GroupVirulenceFrequency
        '
        Me.GroupVirulenceFrequency.Controls.Add(Me.lblVirulenceFrequency)
        Me.GroupVirulenceFrequency.Controls.Add(Me.DataGridDistance)
        Me.GroupVirulenceFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupVirulenceFrequency.Location = New System.Drawing.Point(8, 9)
        Me.GroupVirulenceFrequency.Name = "GroupVirulenceFrequency"
        Me.GroupVirulenceFrequency.Size = New System.Drawing.Size(975, 639)
        Me.GroupVirulenceFrequency.TabIndex = 3
        Me.GroupVirulenceFrequency.TabStop = False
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
        'DataGridDistance
        '
        Me.DataGridDistance.DataMember = ""
        Me.DataGridDistance.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDistance.Location = New System.Drawing.Point(8, 48)
        Me.DataGridDistance.Name = "DataGridDistance"
        Me.DataGridDistance.Size = New System.Drawing.Size(960, 448)
        Me.DataGridDistance.TabIndex = 71
        '
        'TabKW
        '
        Me.TabKW.Controls.Add(Me.GroupResultKW)
        Me.TabKW.Location = New System.Drawing.Point(4, 22)
        Me.TabKW.Name = "TabKW"
        Me.TabKW.Size = New System.Drawing.Size(1128, 747)
        Me.TabKW.TabIndex = 3
        Me.TabKW.Text = "KW"
        Me.TabKW.Visible = False
        '
        'GroupResultKW
        '
        Me.GroupResultKW.Controls.Add(Me.TabResultKW)
        Me.GroupResultKW.Location = New System.Drawing.Point(8, 9)
        Me.GroupResultKW.Name = "GroupResultKW"
        Me.GroupResultKW.Size = New System.Drawing.Size(1096, 656)
        Me.GroupResultKW.TabIndex = 0
        Me.GroupResultKW.TabStop = False
        '
        'TabResultKW
        '
        Me.TabResultKW.Controls.Add(Me.TabKWDU)
        Me.TabResultKW.Controls.Add(Me.TabKWGU)
        Me.TabResultKW.Location = New System.Drawing.Point(15, 45)
        Me.TabResultKW.Name = "TabResultKW"
        Me.TabResultKW.SelectedIndex = 0
        Me.TabResultKW.Size = New System.Drawing.Size(1072, 579)
        Me.TabResultKW.TabIndex = 2
        '
        'TabKWDU
        '
        Me.TabKWDU.Controls.Add(Me.TabDU)
        Me.TabKWDU.Location = New System.Drawing.Point(4, 22)
        Me.TabKWDU.Name = "TabKWDU"
        Me.TabKWDU.Size = New System.Drawing.Size(1064, 553)
        Me.TabKWDU.TabIndex = 3
        Me.TabKWDU.Text = " DU"
        '
        'TabDU
        '
        Me.TabDU.Controls.Add(Me.TabManhattanKWDU)
        Me.TabDU.Controls.Add(Me.TabEuclidKWDU)
        Me.TabDU.Controls.Add(Me.TabBrayCurtisKWDU)
        Me.TabDU.Controls.Add(Me.TabBrayCurtisNormalizedKWDU)
        Me.TabDU.Controls.Add(Me.TabGeneralJaccardKWDU)
        Me.TabDU.Controls.Add(Me.TabGeneralJaccardNormalizedKWDU)
        Me.TabDU.Location = New System.Drawing.Point(8, 8)
        Me.TabDU.Name = "TabDU"
        Me.TabDU.SelectedIndex = 0
        Me.TabDU.Size = New System.Drawing.Size(960, 528)
        Me.TabDU.TabIndex = 76
        '
        'TabManhattanKWDU
        '
        Me.TabManhattanKWDU.Controls.Add(Me.DataGridResultManhattanKWDU)
        Me.TabManhattanKWDU.Location = New System.Drawing.Point(4, 22)
        Me.TabManhattanKWDU.Name = "TabManhattanKWDU"
        Me.TabManhattanKWDU.Size = New System.Drawing.Size(952, 502)
        Me.TabManhattanKWDU.TabIndex = 0
        Me.TabManhattanKWDU.Text = "Manhattan"
        '
        'DataGridResultManhattanKWDU
        '
        Me.DataGridResultManhattanKWDU.DataMember = ""
        Me.DataGridResultManhattanKWDU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultManhattanKWDU.Location = New System.Drawing.Point(8, 14)
        Me.DataGridResultManhattanKWDU.Name = "DataGridResultManhattanKWDU"
        Me.DataGridResultManhattanKWDU.Size = New System.Drawing.Size(1033, 507)
        Me.DataGridResultManhattanKWDU.TabIndex = 76
        '
        'TabEuclidKWDU
        '
        Me.TabEuclidKWDU.Controls.Add(Me.DataGridResultEuclidKWDU)
        Me.TabEuclidKWDU.Location = New System.Drawing.Point(4, 22)
        Me.TabEuclidKWDU.Name = "TabEuclidKWDU"
        Me.TabEuclidKWDU.Size = New System.Drawing.Size(952, 502)
        Me.TabEuclidKWDU.TabIndex = 1
        Me.TabEuclidKWDU.Text = "Euclid"
        Me.TabEuclidKWDU.Visible = False
        '
        'DataGridResultEuclidKWDU
        '
        Me.DataGridResultEuclidKWDU.DataMember = ""
        Me.DataGridResultEuclidKWDU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultEuclidKWDU.Location = New System.Drawing.Point(8, 14)
        Me.DataGridResultEuclidKWDU.Name = "DataGridResultEuclidKWDU"
        Me.DataGridResultEuclidKWDU.Size = New System.Drawing.Size(1033, 352)
        Me.DataGridResultEuclidKWDU.TabIndex = 76
        '
        'TabBrayCurtisKWDU
        '
        Me.TabBrayCurtisKWDU.Controls.Add(Me.DataGridResultBrayCurtisKWDU)
        Me.TabBrayCurtisKWDU.Location = New System.Drawing.Point(4, 22)
        Me.TabBrayCurtisKWDU.Name = "TabBrayCurtisKWDU"
        Me.TabBrayCurtisKWDU.Size = New System.Drawing.Size(952, 502)
        Me.TabBrayCurtisKWDU.TabIndex = 2
        Me.TabBrayCurtisKWDU.Text = "Bray Curtis"
        Me.TabBrayCurtisKWDU.Visible = False
        '
        'DataGridResultBrayCurtisKWDU
        '
        Me.DataGridResultBrayCurtisKWDU.DataMember = ""
        Me.DataGridResultBrayCurtisKWDU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultBrayCurtisKWDU.Location = New System.Drawing.Point(8, 14)
        Me.DataGridResultBrayCurtisKWDU.Name = "DataGridResultBrayCurtisKWDU"
        Me.DataGridResultBrayCurtisKWDU.Size = New System.Drawing.Size(1033, 352)
        Me.DataGridResultBrayCurtisKWDU.TabIndex = 77
        '
        'TabBrayCurtisNormalizedKWDU
        '
        Me.TabBrayCurtisNormalizedKWDU.Controls.Add(Me.DataGridResultBrayCurtisNorKWDU)
        Me.TabBrayCurtisNormalizedKWDU.Location = New System.Drawing.Point(4, 22)
        Me.TabBrayCurtisNormalizedKWDU.Name = "TabBrayCurtisNormalizedKWDU"
        Me.TabBrayCurtisNormalizedKWDU.Size = New System.Drawing.Size(952, 502)
        Me.TabBrayCurtisNormalizedKWDU.TabIndex = 3
        Me.TabBrayCurtisNormalizedKWDU.Text = "Bray Curtis(normalized)"
        Me.TabBrayCurtisNormalizedKWDU.Visible = False
        '
        'DataGridResultBrayCurtisNorKWDU
        '
        Me.DataGridResultBrayCurtisNorKWDU.DataMember = ""
        Me.DataGridResultBrayCurtisNorKWDU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultBrayCurtisNorKWDU.Location = New System.Drawing.Point(8, 14)
        Me.DataGridResultBrayCurtisNorKWDU.Name = "DataGridResultBrayCurtisNorKWDU"
        Me.DataGridResultBrayCurtisNorKWDU.Size = New System.Drawing.Size(1033, 352)
        Me.DataGridResultBrayCurtisNorKWDU.TabIndex = 78
        '
        'TabGeneralJaccardKWDU
        '
        Me.TabGeneralJaccardKWDU.Controls.Add(Me.DataGridResultGeneralJaccardKWDU)
        Me.TabGeneralJaccardKWDU.Location = New System.Drawing.Point(4, 22)
        Me.TabGeneralJaccardKWDU.Name = "TabGeneralJaccardKWDU"
        Me.TabGeneralJaccardKWDU.Size = New System.Drawing.Size(952, 502)
        Me.TabGeneralJaccardKWDU.TabIndex = 4
        Me.TabGeneralJaccardKWDU.Text = "General Jaccard"
        Me.TabGeneralJaccardKWDU.Visible = False
        '
        'DataGridResultGeneralJaccardKWDU
        '
        Me.DataGridResultGeneralJaccardKWDU.DataMember = ""
        Me.DataGridResultGeneralJaccardKWDU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultGeneralJaccardKWDU.Location = New System.Drawing.Point(8, 14)
        Me.DataGridResultGeneralJaccardKWDU.Name = "DataGridResultGeneralJaccardKWDU"
        Me.DataGridResultGeneralJaccardKWDU.Size = New System.Drawing.Size(1033, 352)
        Me.DataGridResultGeneralJaccardKWDU.TabIndex = 79
        '
        'TabGeneralJaccardNormalizedKWDU
        '
        Me.TabGeneralJaccardNormalizedKWDU.Controls.Add(Me.DataGridResultGeneralJaccardNorKWDU)
        Me.TabGeneralJaccardNormalizedKWDU.Location = New System.Drawing.Point(4, 22)
        Me.TabGeneralJaccardNormalizedKWDU.Name = "TabGeneralJaccardNormalizedKWDU"
        Me.TabGeneralJaccardNormalizedKWDU.Size = New System.Drawing.Size(952, 502)
        Me.TabGeneralJaccardNormalizedKWDU.TabIndex = 5
        Me.TabGeneralJaccardNormalizedKWDU.Text = "General Jaccard(normalized)"
        Me.TabGeneralJaccardNormalizedKWDU.Visible = False
        '
        'DataGridResultGeneralJaccardNorKWDU
        '
        Me.DataGridResultGeneralJaccardNorKWDU.DataMember = ""
        Me.DataGridResultGeneralJaccardNorKWDU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultGeneralJaccardNorKWDU.Location = New System.Drawing.Point(8, 14)
        Me.DataGridResultGeneralJaccardNorKWDU.Name = "DataGridResultGeneralJaccardNorKWDU"
        Me.DataGridResultGeneralJaccardNorKWDU.Size = New System.Drawing.Size(1033, 352)
        Me.DataGridResultGeneralJaccardNorKWDU.TabIndex = 80
        '
        'TabKWGU
        '
        Me.TabKWGU.Controls.Add(Me.TabGU)
        Me.TabKWGU.Location = New System.Drawing.Point(4, 22)
        Me.TabKWGU.Name = "TabKWGU"
        Me.TabKWGU.Size = New System.Drawing.Size(1064, 553)
        Me.TabKWGU.TabIndex = 4
        Me.TabKWGU.Text = "GU"
        Me.TabKWGU.Visible = False
        '
        'TabGU
        '
        Me.TabGU.Controls.Add(Me.TabManhattanKWGU)
        Me.TabGU.Controls.Add(Me.TabEuclidKWGU)
        Me.TabGU.Controls.Add(Me.TabBrayCurtisKWGU)
        Me.TabGU.Controls.Add(Me.TabBrayCurtisNormalizedKWGU)
        Me.TabGU.Controls.Add(Me.TabGeneralJaccardKWGU)
        Me.TabGU.Controls.Add(Me.TabGeneralJaccardNormalizedKWGU)
        Me.TabGU.Location = New System.Drawing.Point(8, 8)
        Me.TabGU.Name = "TabGU"
        Me.TabGU.SelectedIndex = 0
        Me.TabGU.Size = New System.Drawing.Size(960, 528)
        Me.TabGU.TabIndex = 77
        '
        'TabManhattanKWGU
        '
        Me.TabManhattanKWGU.Controls.Add(Me.DataGridResultManhattanKWGU)
        Me.TabManhattanKWGU.Location = New System.Drawing.Point(4, 22)
        Me.TabManhattanKWGU.Name = "TabManhattanKWGU"
        Me.TabManhattanKWGU.Size = New System.Drawing.Size(952, 502)
        Me.TabManhattanKWGU.TabIndex = 0
        Me.TabManhattanKWGU.Text = "Manhattan"
        '
        'DataGridResultManhattanKWGU
        '
        Me.DataGridResultManhattanKWGU.DataMember = ""
        Me.DataGridResultManhattanKWGU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultManhattanKWGU.Location = New System.Drawing.Point(8, 14)
        Me.DataGridResultManhattanKWGU.Name = "DataGridResultManhattanKWGU"
        Me.DataGridResultManhattanKWGU.Size = New System.Drawing.Size(1033, 507)
        Me.DataGridResultManhattanKWGU.TabIndex = 76
        '
        'TabEuclidKWGU
        '
        Me.TabEuclidKWGU.Controls.Add(Me.DataGridResultEuclidKWGU)
        Me.TabEuclidKWGU.Location = New System.Drawing.Point(4, 22)
        Me.TabEuclidKWGU.Name = "TabEuclidKWGU"
        Me.TabEuclidKWGU.Size = New System.Drawing.Size(952, 502)
        Me.TabEuclidKWGU.TabIndex = 1
        Me.TabEuclidKWGU.Text = "Euclid"
        Me.TabEuclidKWGU.Visible = False
        '
        'DataGridResultEuclidKWGU
        '
        Me.DataGridResultEuclidKWGU.DataMember = ""
        Me.DataGridResultEuclidKWGU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultEuclidKWGU.Location = New System.Drawing.Point(8, 14)
        Me.DataGridResultEuclidKWGU.Name = "DataGridResultEuclidKWGU"
        Me.DataGridResultEuclidKWGU.Size = New System.Drawing.Size(1033, 352)
        Me.DataGridResultEuclidKWGU.TabIndex = 76
        '
        'TabBrayCurtisKWGU
        '
        Me.TabBrayCurtisKWGU.Controls.Add(Me.DataGridResultBrayCurtisKWGU)
        Me.TabBrayCurtisKWGU.Location = New System.Drawing.Point(4, 22)
        Me.TabBrayCurtisKWGU.Name = "TabBrayCurtisKWGU"
        Me.TabBrayCurtisKWGU.Size = New System.Drawing.Size(952, 502)
        Me.TabBrayCurtisKWGU.TabIndex = 2
        Me.TabBrayCurtisKWGU.Text = "Bray Curtis"
        Me.TabBrayCurtisKWGU.Visible = False
        '
        'DataGridResultBrayCurtisKWGU
        '
        Me.DataGridResultBrayCurtisKWGU.DataMember = ""
        Me.DataGridResultBrayCurtisKWGU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultBrayCurtisKWGU.Location = New System.Drawing.Point(8, 14)
        Me.DataGridResultBrayCurtisKWGU.Name = "DataGridResultBrayCurtisKWGU"
        Me.DataGridResultBrayCurtisKWGU.Size = New System.Drawing.Size(1033, 507)
        Me.DataGridResultBrayCurtisKWGU.TabIndex = 77
        '
        'TabBrayCurtisNormalizedKWGU
        '
        Me.TabBrayCurtisNormalizedKWGU.Controls.Add(Me.DataGridResultBrayCurtisNorKWGU)
        Me.TabBrayCurtisNormalizedKWGU.Location = New System.Drawing.Point(4, 22)
        Me.TabBrayCurtisNormalizedKWGU.Name = "TabBrayCurtisNormalizedKWGU"
        Me.TabBrayCurtisNormalizedKWGU.Size = New System.Drawing.Size(952, 502)
        Me.TabBrayCurtisNormalizedKWGU.TabIndex = 3
        Me.TabBrayCurtisNormalizedKWGU.Text = "Bray Curtis(normalized)"
        Me.TabBrayCurtisNormalizedKWGU.Visible = False
        '
        'DataGridResultBrayCurtisNorKWGU
        '
        Me.DataGridResultBrayCurtisNorKWGU.DataMember = ""
        Me.DataGridResultBrayCurtisNorKWGU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultBrayCurtisNorKWGU.Location = New System.Drawing.Point(8, 14)
        Me.DataGridResultBrayCurtisNorKWGU.Name = "DataGridResultBrayCurtisNorKWGU"
        Me.DataGridResultBrayCurtisNorKWGU.Size = New System.Drawing.Size(1033, 507)
        Me.DataGridResultBrayCurtisNorKWGU.TabIndex = 78
        '
        'TabGeneralJaccardKWGU
        '
        Me.TabGeneralJaccardKWGU.Controls.Add(Me.DataGridResultGeneralJaccardKWGU)
        Me.TabGeneralJaccardKWGU.Location = New System.Drawing.Point(4, 22)
        Me.TabGeneralJaccardKWGU.Name = "TabGeneralJaccardKWGU"
        Me.TabGeneralJaccardKWGU.Size = New System.Drawing.Size(952, 502)
        Me.TabGeneralJaccardKWGU.TabIndex = 4
        Me.TabGeneralJaccardKWGU.Text = "General Jaccard"
        Me.TabGeneralJaccardKWGU.Visible = False
        '
        'DataGridResultGeneralJaccardKWGU
        '
        Me.DataGridResultGeneralJaccardKWGU.DataMember = ""
        Me.DataGridResultGeneralJaccardKWGU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultGeneralJaccardKWGU.Location = New System.Drawing.Point(8, 14)
        Me.DataGridResultGeneralJaccardKWGU.Name = "DataGridResultGeneralJaccardKWGU"
        Me.DataGridResultGeneralJaccardKWGU.Size = New System.Drawing.Size(1033, 507)
        Me.DataGridResultGeneralJaccardKWGU.TabIndex = 79
        '
        'TabGeneralJaccardNormalizedKWGU
        '
        Me.TabGeneralJaccardNormalizedKWGU.Controls.Add(Me.DataGridResultGeneralJaccardNorKWGU)
        Me.TabGeneralJaccardNormalizedKWGU.Location = New System.Drawing.Point(4, 22)
        Me.TabGeneralJaccardNormalizedKWGU.Name = "TabGeneralJaccardNormalizedKWGU"
        Me.TabGeneralJaccardNormalizedKWGU.Size = New System.Drawing.Size(952, 502)
        Me.TabGeneralJaccardNormalizedKWGU.TabIndex = 5
        Me.TabGeneralJaccardNormalizedKWGU.Text = "General Jaccard(normalized)"
        Me.TabGeneralJaccardNormalizedKWGU.Visible = False
        '
        'DataGridResultGeneralJaccardNorKWGU
        '
        Me.DataGridResultGeneralJaccardNorKWGU.DataMember = ""
        Me.DataGridResultGeneralJaccardNorKWGU.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultGeneralJaccardNorKWGU.Location = New System.Drawing.Point(8, 14)
        Me.DataGridResultGeneralJaccardNorKWGU.Name = "DataGridResultGeneralJaccardNorKWGU"
        Me.DataGridResultGeneralJaccardNorKWGU.Size = New System.Drawing.Size(1033, 507)
        Me.DataGridResultGeneralJaccardNorKWGU.TabIndex = 80
        '
        'frmNormalizationMatrix
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(912, 726)
        Me.Controls.Add(Me.TabFrequ)
        Me.Name = "frmNormalizationMatrix"
        Me.Text = "frmNormalizationMatrix"
        Me.TabFrequ.ResumeLayout(False)
        Me.TabKB.ResumeLayout(False)
        Me.TabFreq.ResumeLayout(False)
        Me.TabFiles.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabFile.ResumeLayout(False)
        Me.GroupPreView.ResumeLayout(False)
        CType(Me.DataGridPreView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroTextFile.ResumeLayout(False)
        Me.GroTextFile.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.NupSkipRows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabCorectionManhattan.ResumeLayout(False)
        Me.TabManhattan.ResumeLayout(False)
        CType(Me.DataGridResultManhattanKB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabManhattanL.ResumeLayout(False)
        CType(Me.DataGridResultManhattanKBMarL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabManhattanDkm.ResumeLayout(False)
        CType(Me.DataGridResultManhattanKBMarDkm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabManhattanDkmNor.ResumeLayout(False)
        CType(Me.DataGridResultManhattanKBMarDkmN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage16.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage18.ResumeLayout(False)
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage19.ResumeLayout(False)
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage20.ResumeLayout(False)
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage21.ResumeLayout(False)
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage22.ResumeLayout(False)
        CType(Me.DataGrid5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage23.ResumeLayout(False)
        CType(Me.DataGrid6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage24.ResumeLayout(False)
        CType(Me.DataGrid7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage25.ResumeLayout(False)
        CType(Me.DataGrid8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage26.ResumeLayout(False)
        Me.TabControl6.ResumeLayout(False)
        Me.TabPage27.ResumeLayout(False)
        CType(Me.DataGrid9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage28.ResumeLayout(False)
        CType(Me.DataGrid10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage29.ResumeLayout(False)
        CType(Me.DataGrid11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage30.ResumeLayout(False)
        CType(Me.DataGrid12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage31.ResumeLayout(False)
        Me.TabControl7.ResumeLayout(False)
        Me.TabPage32.ResumeLayout(False)
        CType(Me.DataGrid13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage33.ResumeLayout(False)
        CType(Me.DataGrid14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage34.ResumeLayout(False)
        CType(Me.DataGrid15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage35.ResumeLayout(False)
        CType(Me.DataGrid16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage36.ResumeLayout(False)
        Me.TabControl8.ResumeLayout(False)
        Me.TabPage37.ResumeLayout(False)
        CType(Me.DataGrid17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage38.ResumeLayout(False)
        CType(Me.DataGrid18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage39.ResumeLayout(False)
        CType(Me.DataGrid19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage40.ResumeLayout(False)
        CType(Me.DataGrid20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage41.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        CType(Me.DataGrid21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage42.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.TabControl9.ResumeLayout(False)
        Me.TabPage43.ResumeLayout(False)
        Me.TabControl10.ResumeLayout(False)
        Me.TabPage44.ResumeLayout(False)
        CType(Me.DataGrid22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage45.ResumeLayout(False)
        CType(Me.DataGrid23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage46.ResumeLayout(False)
        CType(Me.DataGrid24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage47.ResumeLayout(False)
        CType(Me.DataGrid25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage48.ResumeLayout(False)
        CType(Me.DataGrid26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage49.ResumeLayout(False)
        CType(Me.DataGrid27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage50.ResumeLayout(False)
        Me.TabControl11.ResumeLayout(False)
        Me.TabPage51.ResumeLayout(False)
        CType(Me.DataGrid28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage52.ResumeLayout(False)
        CType(Me.DataGrid29, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage53.ResumeLayout(False)
        CType(Me.DataGrid30, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage54.ResumeLayout(False)
        CType(Me.DataGrid31, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage55.ResumeLayout(False)
        CType(Me.DataGrid32, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage56.ResumeLayout(False)
        CType(Me.DataGrid33, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEuclidKB.ResumeLayout(False)
        Me.TabDataResult.ResumeLayout(False)
        Me.TabData.ResumeLayout(False)
        CType(Me.DataGridData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabNormalizetion.ResumeLayout(False)
        CType(Me.DataGridNormalizetion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDisimelerity.ResumeLayout(False)
        CType(Me.DataGridDisimelerity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDisimelerityNormal.ResumeLayout(False)
        CType(Me.DataGridDisimelerityNormal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabResultTdissimilarity.ResumeLayout(False)
        Me.GroupVirulenceFrequency.ResumeLayout(False)
        CType(Me.DataGridDistance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabKW.ResumeLayout(False)
        Me.GroupResultKW.ResumeLayout(False)
        Me.TabResultKW.ResumeLayout(False)
        Me.TabKWDU.ResumeLayout(False)
        Me.TabDU.ResumeLayout(False)
        Me.TabManhattanKWDU.ResumeLayout(False)
        CType(Me.DataGridResultManhattanKWDU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEuclidKWDU.ResumeLayout(False)
        CType(Me.DataGridResultEuclidKWDU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBrayCurtisKWDU.ResumeLayout(False)
        CType(Me.DataGridResultBrayCurtisKWDU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBrayCurtisNormalizedKWDU.ResumeLayout(False)
        CType(Me.DataGridResultBrayCurtisNorKWDU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGeneralJaccardKWDU.ResumeLayout(False)
        CType(Me.DataGridResultGeneralJaccardKWDU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGeneralJaccardNormalizedKWDU.ResumeLayout(False)
        CType(Me.DataGridResultGeneralJaccardNorKWDU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabKWGU.ResumeLayout(False)
        Me.TabGU.ResumeLayout(False)
        Me.TabManhattanKWGU.ResumeLayout(False)
        CType(Me.DataGridResultManhattanKWGU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEuclidKWGU.ResumeLayout(False)
        CType(Me.DataGridResultEuclidKWGU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBrayCurtisKWGU.ResumeLayout(False)
        CType(Me.DataGridResultBrayCurtisKWGU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBrayCurtisNormalizedKWGU.ResumeLayout(False)
        CType(Me.DataGridResultBrayCurtisNorKWGU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGeneralJaccardKWGU.ResumeLayout(False)
        CType(Me.DataGridResultGeneralJaccardKWGU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGeneralJaccardNormalizedKWGU.ResumeLayout(False)
        CType(Me.DataGridResultGeneralJaccardNorKWGU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
