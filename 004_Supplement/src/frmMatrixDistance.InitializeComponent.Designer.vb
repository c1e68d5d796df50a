Partial Class frmMatrixDistance
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabFrequ = New System.Windows.Forms.TabControl
        Me.TabFile = New System.Windows.Forms.TabPage
        Me.GroupTDissimilarityReport = New System.Windows.Forms.GroupBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabTDissimilarity = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.lblADWAssigmentProblem = New System.Windows.Forms.Label
        Me.lblADW = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.TabKBDissimilarity = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.lblKWKBGeneralJaccard = New System.Windows.Forms.Label
        Me.lblKWKBBrayCurtis = New System.Windows.Forms.Label
        Me.lblADWKBGeneralJaccard = New System.Windows.Forms.Label
        Me.lblADWKBBrayCurtis = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.lblKWKBGeneralJaccardForNormalizedData = New System.Windows.Forms.Label
        Me.lblKWKBBrayCurtisForNormalizedData = New System.Windows.Forms.Label
        Me.lblADWKBGeneralJaccardForNormalizedData = New System.Windows.Forms.Label
        Me.lblADWKBBrayCurtisForNormalizedData = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblKWKBEuclidean = New System.Windows.Forms.Label
        Me.lblKWKBManhattan = New System.Windows.Forms.Label
        Me.lblADWKBEuclidean = New System.Windows.Forms.Label
        Me.lblADWKBManhattan = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TabKstDissimilarity = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.lblADWGUEuclidean = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblADWDUEuclidean = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblKWGUEuclidean = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblKWDUEuclidean = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.lblADWGUManhattan = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblADWDUManhattan = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblKWGUManhattan = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblKWDUManhattan = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtOneGrup = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupTDissimilarity = New System.Windows.Forms.GroupBox
        Me.cboSignificanceLevel = New System.Windows.Forms.ComboBox
        Me.lblSignificanceLevel = New System.Windows.Forms.Label
        Me.GroupKBDissimilarity = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtIteration = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtL = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.ChkDkmNornalazid = New System.Windows.Forms.CheckBox
        Me.ChkDkm = New System.Windows.Forms.CheckBox
        Me.ChkL = New System.Windows.Forms.CheckBox
        Me.ChkGeneralJaccard = New System.Windows.Forms.CheckBox
        Me.ChkGeneralJaccardNormalized = New System.Windows.Forms.CheckBox
        Me.ChkBrayCurtis = New System.Windows.Forms.CheckBox
        Me.ChkBrayCurtisNormalized = New System.Windows.Forms.CheckBox
        Me.ChkEuclidean = New System.Windows.Forms.CheckBox
        Me.ChkManhattan = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.RdoKstDissimilarity = New System.Windows.Forms.RadioButton
        Me.RdoKBDissimilarity = New System.Windows.Forms.RadioButton
        Me.RdoTdissimilarity = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkDebug = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdOutputPath = New System.Windows.Forms.Button
        Me.txtOutputPath = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtColKeyCount = New System.Windows.Forms.TextBox
        Me.lblSumColKey = New System.Windows.Forms.Label
        Me.txtAllColKeyCount = New System.Windows.Forms.TextBox
        Me.lblFile = New System.Windows.Forms.Label
        Me.cmdPath = New System.Windows.Forms.Button
        Me.txtVatPathFile = New System.Windows.Forms.TextBox
        Me.cmdRun = New System.Windows.Forms.Button
        Me.TabKB = New System.Windows.Forms.TabPage
        Me.GroupResultKB = New System.Windows.Forms.GroupBox
        Me.TabResultKB = New System.Windows.Forms.TabControl
        Me.TabManhattanKB = New System.Windows.Forms.TabPage
        Me.TabCorectionManhattan = New System.Windows.Forms.TabControl
        Me.TabManhattan = New System.Windows.Forms.TabPage
        Me.DataGridResultManhattanKB = New System.Windows.Forms.DataGrid
        Me.TabManhattanL = New System.Windows.Forms.TabPage
        Me.DataGridResultManhattanKBMarL = New System.Windows.Forms.DataGrid
        Me.TabManhattanDkm = New System.Windows.Forms.TabPage
        Me.DataGridResultManhattanKBMarDkm = New System.Windows.Forms.DataGrid
        Me.TabManhattanDkmNor = New System.Windows.Forms.TabPage
        Me.DataGridResultManhattanKBMarDkmN = New System.Windows.Forms.DataGrid
        Me.TabEuclidKB = New System.Windows.Forms.TabPage
        Me.TabCorectionEuclid = New System.Windows.Forms.TabControl
        Me.TabEucid = New System.Windows.Forms.TabPage
        Me.DataGridResultEuclidKB = New System.Windows.Forms.DataGrid
        Me.TabL = New System.Windows.Forms.TabPage
        Me.DataGridResultEuclidKBMarL = New System.Windows.Forms.DataGrid
        Me.TabDkm = New System.Windows.Forms.TabPage
        Me.DataGridResultEuclidKBMarDkm = New System.Windows.Forms.DataGrid
        Me.TabDkmNornalazid = New System.Windows.Forms.TabPage
        Me.DataGridResultEuclidKBMarDkmN = New System.Windows.Forms.DataGrid
        Me.TabBrayCurtisKB = New System.Windows.Forms.TabPage
        Me.TabCorectionBrayCurtis = New System.Windows.Forms.TabControl
        Me.TabBrayCurtis = New System.Windows.Forms.TabPage
        Me.DataGridBrayCurtisKB = New System.Windows.Forms.DataGrid
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.DataGridResultBrayCurtisKBMarL = New System.Windows.Forms.DataGrid
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.DataGridResultBrayCurtisKBMarDkm = New System.Windows.Forms.DataGrid
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.DataGridResultBrayCurtisKBMarDkmN = New System.Windows.Forms.DataGrid
        Me.TabBrayCurtisNormalizedKB = New System.Windows.Forms.TabPage
        Me.TabCorectionBrayCurtisN = New System.Windows.Forms.TabControl
        Me.TabBrayCurtisN = New System.Windows.Forms.TabPage
        Me.DataGridBrayCurtisNorDataKB = New System.Windows.Forms.DataGrid
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.DataGridResultBrayCurtisNorDataKBMarL = New System.Windows.Forms.DataGrid
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.DataGridResultBrayCurtisNorDataKBMarDkm = New System.Windows.Forms.DataGrid
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.DataGridResultBrayCurtisNorDataKBMarDkmN = New System.Windows.Forms.DataGrid
        Me.TabGeneralJaccardKB = New System.Windows.Forms.TabPage
        Me.TabCorectionGeneralJacaard = New System.Windows.Forms.TabControl
        Me.TabGeneralJacaard = New System.Windows.Forms.TabPage
        Me.DataGridGeneralJaccardKB = New System.Windows.Forms.DataGrid
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.DataGridResultGeneralJaccardKBMarL = New System.Windows.Forms.DataGrid
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.DataGridResultGeneralJaccardKBMarDkm = New System.Windows.Forms.DataGrid
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.DataGridResultGeneralJaccardKBMarDkmN = New System.Windows.Forms.DataGrid
        Me.TabGeneralJaccardNormalizedKB = New System.Windows.Forms.TabPage
        Me.TabCorectionGeneralJacaardN = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.DataGridGeneralJaccardNorDataKB = New System.Windows.Forms.DataGrid
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.DataGridResultGeneralJaccardNorDataKBMarL = New System.Windows.Forms.DataGrid
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.DataGridResultGeneralJaccardNorDataKBMarDkm = New System.Windows.Forms.DataGrid
        Me.TabPage15 = New System.Windows.Forms.TabPage
        Me.DataGridResultGeneralJaccardNorDataKBMarDkmN = New System.Windows.Forms.DataGrid
        Me.TabResultTdissimilarity = New System.Windows.Forms.TabPage
        Me.GroupVirulenceFrequency = New System.Windows.Forms.GroupBox
        Me.lblVirulenceFrequency = New System.Windows.Forms.Label
        Me.DataGridDistance = New System.Windows.Forms.DataGrid
        Me.TabKW = New System.Windows.Forms.TabPage
        Me.GroupResultKW = New System.Windows.Forms.GroupBox
        Me.TabResultKW = New System.Windows.Forms.TabControl
        Me.TabKWDU = New System.Windows.Forms.TabPage
        Me.TabDU = New System.Windows.Forms.TabControl
        Me.TabManhattanKWDU = New System.Windows.Forms.TabPage
        Me.DataGridResultManhattanKWDU = New System.Windows.Forms.DataGrid
        Me.TabEuclidKWDU = New System.Windows.Forms.TabPage
        Me.DataGridResultEuclidKWDU = New System.Windows.Forms.DataGrid
        Me.TabBrayCurtisKWDU = New System.Windows.Forms.TabPage
        Me.DataGridResultBrayCurtisKWDU = New System.Windows.Forms.DataGrid
        Me.TabBrayCurtisNormalizedKWDU = New System.Windows.Forms.TabPage
        Me.DataGridResultBrayCurtisNorKWDU = New System.Windows.Forms.DataGrid
        Me.TabGeneralJaccardKWDU = New System.Windows.Forms.TabPage
        Me.DataGridResultGeneralJaccardKWDU = New System.Windows.Forms.DataGrid
        Me.TabGeneralJaccardNormalizedKWDU = New System.Windows.Forms.TabPage
        Me.DataGridResultGeneralJaccardNorKWDU = New System.Windows.Forms.DataGrid
        Me.TabKWGU = New System.Windows.Forms.TabPage
        Me.TabGU = New System.Windows.Forms.TabControl
        Me.TabManhattanKWGU = New System.Windows.Forms.TabPage
        Me.DataGridResultManhattanKWGU = New System.Windows.Forms.DataGrid
        Me.TabEuclidKWGU = New System.Windows.Forms.TabPage
        Me.DataGridResultEuclidKWGU = New System.Windows.Forms.DataGrid
        Me.TabBrayCurtisKWGU = New System.Windows.Forms.TabPage
        Me.DataGridResultBrayCurtisKWGU = New System.Windows.Forms.DataGrid
        Me.TabBrayCurtisNormalizedKWGU = New System.Windows.Forms.TabPage
        Me.DataGridResultBrayCurtisNorKWGU = New System.Windows.Forms.DataGrid
        Me.TabGeneralJaccardKWGU = New System.Windows.Forms.TabPage
        Me.DataGridResultGeneralJaccardKWGU = New System.Windows.Forms.DataGrid
        Me.TabGeneralJaccardNormalizedKWGU = New System.Windows.Forms.TabPage
        Me.DataGridResultGeneralJaccardNorKWGU = New System.Windows.Forms.DataGrid
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.TabFrequ.SuspendLayout()
        Me.TabFile.SuspendLayout()
        Me.GroupTDissimilarityReport.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabTDissimilarity.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabKBDissimilarity.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabKstDissimilarity.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupTDissimilarity.SuspendLayout()
        Me.GroupKBDissimilarity.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabKB.SuspendLayout()
        Me.GroupResultKB.SuspendLayout()
        Me.TabResultKB.SuspendLayout()
        Me.TabManhattanKB.SuspendLayout()
        Me.TabCorectionManhattan.SuspendLayout()
        Me.TabManhattan.SuspendLayout()
        CType(Me.DataGridResultManhattanKB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabManhattanL.SuspendLayout()
        CType(Me.DataGridResultManhattanKBMarL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabManhattanDkm.SuspendLayout()
        CType(Me.DataGridResultManhattanKBMarDkm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabManhattanDkmNor.SuspendLayout()
        CType(Me.DataGridResultManhattanKBMarDkmN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEuclidKB.SuspendLayout()
        Me.TabCorectionEuclid.SuspendLayout()
        Me.TabEucid.SuspendLayout()
        CType(Me.DataGridResultEuclidKB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabL.SuspendLayout()
        CType(Me.DataGridResultEuclidKBMarL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDkm.SuspendLayout()
        CType(Me.DataGridResultEuclidKBMarDkm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDkmNornalazid.SuspendLayout()
        CType(Me.DataGridResultEuclidKBMarDkmN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabBrayCurtisKB.SuspendLayout()
        Me.TabCorectionBrayCurtis.SuspendLayout()
        Me.TabBrayCurtis.SuspendLayout()
        CType(Me.DataGridBrayCurtisKB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.DataGridResultBrayCurtisKBMarL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.DataGridResultBrayCurtisKBMarDkm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.DataGridResultBrayCurtisKBMarDkmN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabBrayCurtisNormalizedKB.SuspendLayout()
        Me.TabCorectionBrayCurtisN.SuspendLayout()
        Me.TabBrayCurtisN.SuspendLayout()
        CType(Me.DataGridBrayCurtisNorDataKB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.DataGridResultBrayCurtisNorDataKBMarL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.DataGridResultBrayCurtisNorDataKBMarDkm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        CType(Me.DataGridResultBrayCurtisNorDataKBMarDkmN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGeneralJaccardKB.SuspendLayout()
        Me.TabCorectionGeneralJacaard.SuspendLayout()
        Me.TabGeneralJacaard.SuspendLayout()
        CType(Me.DataGridGeneralJaccardKB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        CType(Me.DataGridResultGeneralJaccardKBMarL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage11.SuspendLayout()
        CType(Me.DataGridResultGeneralJaccardKBMarDkm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage12.SuspendLayout()
        CType(Me.DataGridResultGeneralJaccardKBMarDkmN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGeneralJaccardNormalizedKB.SuspendLayout()
        Me.TabCorectionGeneralJacaardN.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DataGridGeneralJaccardNorDataKB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage13.SuspendLayout()
        CType(Me.DataGridResultGeneralJaccardNorDataKBMarL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage14.SuspendLayout()
        CType(Me.DataGridResultGeneralJaccardNorDataKBMarDkm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage15.SuspendLayout()
        CType(Me.DataGridResultGeneralJaccardNorDataKBMarDkmN, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabFrequ.Controls.Add(Me.TabFile)
        Me.TabFrequ.Controls.Add(Me.TabKB)
        Me.TabFrequ.Controls.Add(Me.TabResultTdissimilarity)
        Me.TabFrequ.Controls.Add(Me.TabKW)
        Me.TabFrequ.Location = New System.Drawing.Point(0, 0)
        Me.TabFrequ.Name = "TabFrequ"
        Me.TabFrequ.SelectedIndex = 0
        Me.TabFrequ.Size = New System.Drawing.Size(1136, 728)
        Me.TabFrequ.TabIndex = 0
        '
        'TabFile
        '
        Me.TabFile.Controls.Add(Me.GroupTDissimilarityReport)
        Me.TabFile.Controls.Add(Me.GroupBox1)
        Me.TabFile.Controls.Add(Me.cmdRun)
        Me.TabFile.Location = New System.Drawing.Point(4, 22)
        Me.TabFile.Name = "TabFile"
        Me.TabFile.Size = New System.Drawing.Size(1128, 702)
        Me.TabFile.TabIndex = 0
        Me.TabFile.Text = "File"
        '
        'GroupTDissimilarityReport
        '
        Me.GroupTDissimilarityReport.Controls.Add(Me.TabControl1)
        Me.GroupTDissimilarityReport.Controls.Add(Me.txtOneGrup)
        Me.GroupTDissimilarityReport.Location = New System.Drawing.Point(479, 11)
        Me.GroupTDissimilarityReport.Name = "GroupTDissimilarityReport"
        Me.GroupTDissimilarityReport.Size = New System.Drawing.Size(522, 616)
        Me.GroupTDissimilarityReport.TabIndex = 7
        Me.GroupTDissimilarityReport.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabTDissimilarity)
        Me.TabControl1.Controls.Add(Me.TabKBDissimilarity)
        Me.TabControl1.Controls.Add(Me.TabKstDissimilarity)
        Me.TabControl1.Location = New System.Drawing.Point(8, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(504, 456)
        Me.TabControl1.TabIndex = 1
        '
        'TabTDissimilarity
        '
        Me.TabTDissimilarity.Controls.Add(Me.GroupBox10)
        Me.TabTDissimilarity.Location = New System.Drawing.Point(4, 22)
        Me.TabTDissimilarity.Name = "TabTDissimilarity"
        Me.TabTDissimilarity.Size = New System.Drawing.Size(496, 430)
        Me.TabTDissimilarity.TabIndex = 0
        Me.TabTDissimilarity.Text = "T-dissimilarity"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.lblADWAssigmentProblem)
        Me.GroupBox10.Controls.Add(Me.lblADW)
        Me.GroupBox10.Controls.Add(Me.Label27)
        Me.GroupBox10.Controls.Add(Me.Label30)
        Me.GroupBox10.Location = New System.Drawing.Point(14, 21)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(344, 80)
        Me.GroupBox10.TabIndex = 8
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "T-dissimilarity"
        '
        'lblADWAssigmentProblem
        '
        Me.lblADWAssigmentProblem.Location = New System.Drawing.Point(64, 20)
        Me.lblADWAssigmentProblem.Name = "lblADWAssigmentProblem"
        Me.lblADWAssigmentProblem.Size = New System.Drawing.Size(80, 19)
        Me.lblADWAssigmentProblem.TabIndex = 12
        Me.lblADWAssigmentProblem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblADW
        '
        Me.lblADW.Location = New System.Drawing.Point(64, 49)
        Me.lblADW.Name = "lblADW"
        Me.lblADW.Size = New System.Drawing.Size(80, 19)
        Me.lblADW.TabIndex = 11
        Me.lblADW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label27.Location = New System.Drawing.Point(13, 49)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(40, 19)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "ADW"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.Location = New System.Drawing.Point(13, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 19)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = "KW"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabKBDissimilarity
        '
        Me.TabKBDissimilarity.Controls.Add(Me.GroupBox11)
        Me.TabKBDissimilarity.Controls.Add(Me.GroupBox9)
        Me.TabKBDissimilarity.Location = New System.Drawing.Point(4, 22)
        Me.TabKBDissimilarity.Name = "TabKBDissimilarity"
        Me.TabKBDissimilarity.Size = New System.Drawing.Size(496, 430)
        Me.TabKBDissimilarity.TabIndex = 1
        Me.TabKBDissimilarity.Text = "KB-dissimilarity"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.lblKWKBGeneralJaccard)
        Me.GroupBox11.Controls.Add(Me.lblKWKBBrayCurtis)
        Me.GroupBox11.Controls.Add(Me.lblADWKBGeneralJaccard)
        Me.GroupBox11.Controls.Add(Me.lblADWKBBrayCurtis)
        Me.GroupBox11.Controls.Add(Me.Label37)
        Me.GroupBox11.Controls.Add(Me.Label38)
        Me.GroupBox11.Controls.Add(Me.Label39)
        Me.GroupBox11.Controls.Add(Me.Label40)
        Me.GroupBox11.Location = New System.Drawing.Point(16, 244)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(473, 172)
        Me.GroupBox11.TabIndex = 11
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "KB-dissimilarity"
        '
        'lblKWKBGeneralJaccard
        '
        Me.lblKWKBGeneralJaccard.Location = New System.Drawing.Point(144, 53)
        Me.lblKWKBGeneralJaccard.Name = "lblKWKBGeneralJaccard"
        Me.lblKWKBGeneralJaccard.Size = New System.Drawing.Size(58, 24)
        Me.lblKWKBGeneralJaccard.TabIndex = 46
        Me.lblKWKBGeneralJaccard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKWKBBrayCurtis
        '
        Me.lblKWKBBrayCurtis.Location = New System.Drawing.Point(144, 21)
        Me.lblKWKBBrayCurtis.Name = "lblKWKBBrayCurtis"
        Me.lblKWKBBrayCurtis.Size = New System.Drawing.Size(58, 24)
        Me.lblKWKBBrayCurtis.TabIndex = 45
        Me.lblKWKBBrayCurtis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblADWKBGeneralJaccard
        '
        Me.lblADWKBGeneralJaccard.Location = New System.Drawing.Point(383, 53)
        Me.lblADWKBGeneralJaccard.Name = "lblADWKBGeneralJaccard"
        Me.lblADWKBGeneralJaccard.Size = New System.Drawing.Size(60, 24)
        Me.lblADWKBGeneralJaccard.TabIndex = 44
        Me.lblADWKBGeneralJaccard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblADWKBBrayCurtis
        '
        Me.lblADWKBBrayCurtis.Location = New System.Drawing.Point(383, 21)
        Me.lblADWKBBrayCurtis.Name = "lblADWKBBrayCurtis"
        Me.lblADWKBBrayCurtis.Size = New System.Drawing.Size(60, 24)
        Me.lblADWKBBrayCurtis.TabIndex = 43
        Me.lblADWKBBrayCurtis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label37.Location = New System.Drawing.Point(237, 53)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(126, 24)
        Me.Label37.TabIndex = 42
        Me.Label37.Text = "ADW(General Jaccard)"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.Location = New System.Drawing.Point(237, 21)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(126, 24)
        Me.Label38.TabIndex = 41
        Me.Label38.Text = "ADW(Bray Curtis)"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label39.Location = New System.Drawing.Point(13, 53)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(115, 24)
        Me.Label39.TabIndex = 40
        Me.Label39.Text = "KW(General Jaccard)"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.Location = New System.Drawing.Point(13, 21)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(115, 24)
        Me.Label40.TabIndex = 39
        Me.Label40.Text = "KW(Bray Curtis)"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.lblKWKBGeneralJaccardForNormalizedData)
        Me.GroupBox9.Controls.Add(Me.lblKWKBBrayCurtisForNormalizedData)
        Me.GroupBox9.Controls.Add(Me.lblADWKBGeneralJaccardForNormalizedData)
        Me.GroupBox9.Controls.Add(Me.lblADWKBBrayCurtisForNormalizedData)
        Me.GroupBox9.Controls.Add(Me.Label25)
        Me.GroupBox9.Controls.Add(Me.Label29)
        Me.GroupBox9.Controls.Add(Me.Label31)
        Me.GroupBox9.Controls.Add(Me.Label32)
        Me.GroupBox9.Controls.Add(Me.lblKWKBEuclidean)
        Me.GroupBox9.Controls.Add(Me.lblKWKBManhattan)
        Me.GroupBox9.Controls.Add(Me.lblADWKBEuclidean)
        Me.GroupBox9.Controls.Add(Me.lblADWKBManhattan)
        Me.GroupBox9.Controls.Add(Me.Label11)
        Me.GroupBox9.Controls.Add(Me.Label15)
        Me.GroupBox9.Controls.Add(Me.Label19)
        Me.GroupBox9.Controls.Add(Me.Label23)
        Me.GroupBox9.Location = New System.Drawing.Point(15, 15)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(473, 217)
        Me.GroupBox9.TabIndex = 10
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "KB-dissimilarity normalized"
        '
        'lblKWKBGeneralJaccardForNormalizedData
        '
        Me.lblKWKBGeneralJaccardForNormalizedData.Location = New System.Drawing.Point(144, 118)
        Me.lblKWKBGeneralJaccardForNormalizedData.Name = "lblKWKBGeneralJaccardForNormalizedData"
        Me.lblKWKBGeneralJaccardForNormalizedData.Size = New System.Drawing.Size(58, 24)
        Me.lblKWKBGeneralJaccardForNormalizedData.TabIndex = 38
        Me.lblKWKBGeneralJaccardForNormalizedData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKWKBBrayCurtisForNormalizedData
        '
        Me.lblKWKBBrayCurtisForNormalizedData.Location = New System.Drawing.Point(144, 86)
        Me.lblKWKBBrayCurtisForNormalizedData.Name = "lblKWKBBrayCurtisForNormalizedData"
        Me.lblKWKBBrayCurtisForNormalizedData.Size = New System.Drawing.Size(58, 24)
        Me.lblKWKBBrayCurtisForNormalizedData.TabIndex = 37
        Me.lblKWKBBrayCurtisForNormalizedData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblADWKBGeneralJaccardForNormalizedData
        '
        Me.lblADWKBGeneralJaccardForNormalizedData.Location = New System.Drawing.Point(383, 118)
        Me.lblADWKBGeneralJaccardForNormalizedData.Name = "lblADWKBGeneralJaccardForNormalizedData"
        Me.lblADWKBGeneralJaccardForNormalizedData.Size = New System.Drawing.Size(60, 24)
        Me.lblADWKBGeneralJaccardForNormalizedData.TabIndex = 36
        Me.lblADWKBGeneralJaccardForNormalizedData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblADWKBBrayCurtisForNormalizedData
        '
        Me.lblADWKBBrayCurtisForNormalizedData.Location = New System.Drawing.Point(383, 86)
        Me.lblADWKBBrayCurtisForNormalizedData.Name = "lblADWKBBrayCurtisForNormalizedData"
        Me.lblADWKBBrayCurtisForNormalizedData.Size = New System.Drawing.Size(60, 24)
        Me.lblADWKBBrayCurtisForNormalizedData.TabIndex = 35
        Me.lblADWKBBrayCurtisForNormalizedData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label25.Location = New System.Drawing.Point(237, 118)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(126, 24)
        Me.Label25.TabIndex = 34
        Me.Label25.Text = "ADW(General Jaccard)"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.Location = New System.Drawing.Point(237, 86)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(126, 24)
        Me.Label29.TabIndex = 33
        Me.Label29.Text = "ADW(Bray Curtis)"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label31.Location = New System.Drawing.Point(13, 118)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(115, 24)
        Me.Label31.TabIndex = 32
        Me.Label31.Text = "KW(General Jaccard)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.Location = New System.Drawing.Point(13, 86)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(115, 24)
        Me.Label32.TabIndex = 31
        Me.Label32.Text = "KW(Bray Curtis)"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKWKBEuclidean
        '
        Me.lblKWKBEuclidean.Location = New System.Drawing.Point(144, 54)
        Me.lblKWKBEuclidean.Name = "lblKWKBEuclidean"
        Me.lblKWKBEuclidean.Size = New System.Drawing.Size(58, 24)
        Me.lblKWKBEuclidean.TabIndex = 30
        Me.lblKWKBEuclidean.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKWKBManhattan
        '
        Me.lblKWKBManhattan.Location = New System.Drawing.Point(144, 22)
        Me.lblKWKBManhattan.Name = "lblKWKBManhattan"
        Me.lblKWKBManhattan.Size = New System.Drawing.Size(58, 24)
        Me.lblKWKBManhattan.TabIndex = 29
        Me.lblKWKBManhattan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblADWKBEuclidean
        '
        Me.lblADWKBEuclidean.Location = New System.Drawing.Point(383, 54)
        Me.lblADWKBEuclidean.Name = "lblADWKBEuclidean"
        Me.lblADWKBEuclidean.Size = New System.Drawing.Size(60, 24)
        Me.lblADWKBEuclidean.TabIndex = 28
        Me.lblADWKBEuclidean.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblADWKBManhattan
        '
        Me.lblADWKBManhattan.Location = New System.Drawing.Point(383, 22)
        Me.lblADWKBManhattan.Name = "lblADWKBManhattan"
        Me.lblADWKBManhattan.Size = New System.Drawing.Size(60, 24)
        Me.lblADWKBManhattan.TabIndex = 27
        Me.lblADWKBManhattan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label11.Location = New System.Drawing.Point(237, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(126, 24)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "ADW(Euclidean)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.Location = New System.Drawing.Point(237, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(126, 24)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "ADW(Manhattan)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label19.Location = New System.Drawing.Point(13, 54)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(115, 24)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "KW(Euclidean)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.Location = New System.Drawing.Point(13, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(115, 24)
        Me.Label23.TabIndex = 19
        Me.Label23.Text = "KW(Manhattan)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabKstDissimilarity
        '
        Me.TabKstDissimilarity.Controls.Add(Me.GroupBox6)
        Me.TabKstDissimilarity.Location = New System.Drawing.Point(4, 22)
        Me.TabKstDissimilarity.Name = "TabKstDissimilarity"
        Me.TabKstDissimilarity.Size = New System.Drawing.Size(496, 430)
        Me.TabKstDissimilarity.TabIndex = 2
        Me.TabKstDissimilarity.Text = "Kst-dissimilarity"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.GroupBox8)
        Me.GroupBox6.Controls.Add(Me.GroupBox7)
        Me.GroupBox6.Location = New System.Drawing.Point(14, 13)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(344, 179)
        Me.GroupBox6.TabIndex = 11
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Kst-dissimilarity"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.lblADWGUEuclidean)
        Me.GroupBox8.Controls.Add(Me.Label22)
        Me.GroupBox8.Controls.Add(Me.lblADWDUEuclidean)
        Me.GroupBox8.Controls.Add(Me.Label24)
        Me.GroupBox8.Controls.Add(Me.lblKWGUEuclidean)
        Me.GroupBox8.Controls.Add(Me.Label26)
        Me.GroupBox8.Controls.Add(Me.lblKWDUEuclidean)
        Me.GroupBox8.Controls.Add(Me.Label28)
        Me.GroupBox8.Location = New System.Drawing.Point(177, 16)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(159, 150)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Euclidean"
        '
        'lblADWGUEuclidean
        '
        Me.lblADWGUEuclidean.Location = New System.Drawing.Point(85, 114)
        Me.lblADWGUEuclidean.Name = "lblADWGUEuclidean"
        Me.lblADWGUEuclidean.Size = New System.Drawing.Size(67, 24)
        Me.lblADWGUEuclidean.TabIndex = 44
        Me.lblADWGUEuclidean.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.Location = New System.Drawing.Point(16, 114)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(58, 24)
        Me.Label22.TabIndex = 43
        Me.Label22.Text = "ADWGU"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblADWDUEuclidean
        '
        Me.lblADWDUEuclidean.Location = New System.Drawing.Point(85, 82)
        Me.lblADWDUEuclidean.Name = "lblADWDUEuclidean"
        Me.lblADWDUEuclidean.Size = New System.Drawing.Size(67, 24)
        Me.lblADWDUEuclidean.TabIndex = 42
        Me.lblADWDUEuclidean.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.Location = New System.Drawing.Point(16, 82)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 24)
        Me.Label24.TabIndex = 41
        Me.Label24.Text = "ADWDU"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKWGUEuclidean
        '
        Me.lblKWGUEuclidean.Location = New System.Drawing.Point(85, 50)
        Me.lblKWGUEuclidean.Name = "lblKWGUEuclidean"
        Me.lblKWGUEuclidean.Size = New System.Drawing.Size(67, 24)
        Me.lblKWGUEuclidean.TabIndex = 40
        Me.lblKWGUEuclidean.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.Location = New System.Drawing.Point(16, 50)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(58, 24)
        Me.Label26.TabIndex = 39
        Me.Label26.Text = "KWGU"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKWDUEuclidean
        '
        Me.lblKWDUEuclidean.Location = New System.Drawing.Point(85, 20)
        Me.lblKWDUEuclidean.Name = "lblKWDUEuclidean"
        Me.lblKWDUEuclidean.Size = New System.Drawing.Size(67, 24)
        Me.lblKWDUEuclidean.TabIndex = 38
        Me.lblKWDUEuclidean.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.Location = New System.Drawing.Point(16, 20)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(58, 24)
        Me.Label28.TabIndex = 37
        Me.Label28.Text = "KWDU"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lblADWGUManhattan)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.lblADWDUManhattan)
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox7.Controls.Add(Me.lblKWGUManhattan)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Controls.Add(Me.lblKWDUManhattan)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Location = New System.Drawing.Point(13, 16)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(155, 150)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Manhattan"
        '
        'lblADWGUManhattan
        '
        Me.lblADWGUManhattan.Location = New System.Drawing.Point(76, 116)
        Me.lblADWGUManhattan.Name = "lblADWGUManhattan"
        Me.lblADWGUManhattan.Size = New System.Drawing.Size(68, 24)
        Me.lblADWGUManhattan.TabIndex = 36
        Me.lblADWGUManhattan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.Location = New System.Drawing.Point(14, 116)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 24)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "ADWGU"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblADWDUManhattan
        '
        Me.lblADWDUManhattan.Location = New System.Drawing.Point(76, 84)
        Me.lblADWDUManhattan.Name = "lblADWDUManhattan"
        Me.lblADWDUManhattan.Size = New System.Drawing.Size(68, 24)
        Me.lblADWDUManhattan.TabIndex = 34
        Me.lblADWDUManhattan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.Location = New System.Drawing.Point(14, 84)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 24)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "ADWDU"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKWGUManhattan
        '
        Me.lblKWGUManhattan.Location = New System.Drawing.Point(76, 52)
        Me.lblKWGUManhattan.Name = "lblKWGUManhattan"
        Me.lblKWGUManhattan.Size = New System.Drawing.Size(68, 24)
        Me.lblKWGUManhattan.TabIndex = 32
        Me.lblKWGUManhattan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.Location = New System.Drawing.Point(14, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 24)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "KWGU"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKWDUManhattan
        '
        Me.lblKWDUManhattan.Location = New System.Drawing.Point(76, 20)
        Me.lblKWDUManhattan.Name = "lblKWDUManhattan"
        Me.lblKWDUManhattan.Size = New System.Drawing.Size(68, 24)
        Me.lblKWDUManhattan.TabIndex = 30
        Me.lblKWDUManhattan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.Location = New System.Drawing.Point(14, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 24)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "KWDU"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOneGrup
        '
        Me.txtOneGrup.Location = New System.Drawing.Point(8, 483)
        Me.txtOneGrup.Multiline = True
        Me.txtOneGrup.Name = "txtOneGrup"
        Me.txtOneGrup.Size = New System.Drawing.Size(344, 120)
        Me.txtOneGrup.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmdOutputPath)
        Me.GroupBox1.Controls.Add(Me.txtOutputPath)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtColKeyCount)
        Me.GroupBox1.Controls.Add(Me.lblSumColKey)
        Me.GroupBox1.Controls.Add(Me.txtAllColKeyCount)
        Me.GroupBox1.Controls.Add(Me.lblFile)
        Me.GroupBox1.Controls.Add(Me.cmdPath)
        Me.GroupBox1.Controls.Add(Me.txtVatPathFile)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(459, 557)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupTDissimilarity)
        Me.GroupBox2.Controls.Add(Me.GroupKBDissimilarity)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.chkDebug)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 152)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(448, 384)
        Me.GroupBox2.TabIndex = 65
        Me.GroupBox2.TabStop = False
        '
        'GroupTDissimilarity
        '
        Me.GroupTDissimilarity.Controls.Add(Me.cboSignificanceLevel)
        Me.GroupTDissimilarity.Controls.Add(Me.lblSignificanceLevel)
        Me.GroupTDissimilarity.Location = New System.Drawing.Point(8, 296)
        Me.GroupTDissimilarity.Name = "GroupTDissimilarity"
        Me.GroupTDissimilarity.Size = New System.Drawing.Size(432, 44)
        Me.GroupTDissimilarity.TabIndex = 75
        Me.GroupTDissimilarity.TabStop = False
        '
        'cboSignificanceLevel
        '
        Me.cboSignificanceLevel.Location = New System.Drawing.Point(202, 12)
        Me.cboSignificanceLevel.Name = "cboSignificanceLevel"
        Me.cboSignificanceLevel.Size = New System.Drawing.Size(152, 21)
        Me.cboSignificanceLevel.TabIndex = 62
        '
        'lblSignificanceLevel
        '
        Me.lblSignificanceLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSignificanceLevel.Location = New System.Drawing.Point(9, 16)
        Me.lblSignificanceLevel.Name = "lblSignificanceLevel"
        Me.lblSignificanceLevel.Size = New System.Drawing.Size(144, 20)
        Me.lblSignificanceLevel.TabIndex = 61
        Me.lblSignificanceLevel.Text = "Significance level :"
        '
        'GroupKBDissimilarity
        '
        Me.GroupKBDissimilarity.Controls.Add(Me.GroupBox3)
        Me.GroupKBDissimilarity.Controls.Add(Me.ChkGeneralJaccard)
        Me.GroupKBDissimilarity.Controls.Add(Me.ChkGeneralJaccardNormalized)
        Me.GroupKBDissimilarity.Controls.Add(Me.ChkBrayCurtis)
        Me.GroupKBDissimilarity.Controls.Add(Me.ChkBrayCurtisNormalized)
        Me.GroupKBDissimilarity.Controls.Add(Me.ChkEuclidean)
        Me.GroupKBDissimilarity.Controls.Add(Me.ChkManhattan)
        Me.GroupKBDissimilarity.Location = New System.Drawing.Point(8, 57)
        Me.GroupKBDissimilarity.Name = "GroupKBDissimilarity"
        Me.GroupKBDissimilarity.Size = New System.Drawing.Size(432, 239)
        Me.GroupKBDissimilarity.TabIndex = 74
        Me.GroupKBDissimilarity.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtIteration)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtL)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 141)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(418, 91)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Obdefen - Martinov correction"
        '
        'txtIteration
        '
        Me.txtIteration.Location = New System.Drawing.Point(169, 57)
        Me.txtIteration.Name = "txtIteration"
        Me.txtIteration.Size = New System.Drawing.Size(64, 21)
        Me.txtIteration.TabIndex = 80
        Me.txtIteration.Text = "1"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(113, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 16)
        Me.Label7.TabIndex = 79
        Me.Label7.Text = "Iteration :"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(9, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 16)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "L :"
        '
        'txtL
        '
        Me.txtL.Location = New System.Drawing.Point(32, 57)
        Me.txtL.Name = "txtL"
        Me.txtL.Size = New System.Drawing.Size(64, 21)
        Me.txtL.TabIndex = 77
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ChkDkmNornalazid)
        Me.GroupBox5.Controls.Add(Me.ChkDkm)
        Me.GroupBox5.Controls.Add(Me.ChkL)
        Me.GroupBox5.Location = New System.Drawing.Point(7, 13)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(401, 35)
        Me.GroupBox5.TabIndex = 76
        Me.GroupBox5.TabStop = False
        '
        'ChkDkmNornalazid
        '
        Me.ChkDkmNornalazid.Location = New System.Drawing.Point(181, 11)
        Me.ChkDkmNornalazid.Name = "ChkDkmNornalazid"
        Me.ChkDkmNornalazid.Size = New System.Drawing.Size(107, 16)
        Me.ChkDkmNornalazid.TabIndex = 6
        Me.ChkDkmNornalazid.Text = "Dkm Nornalazid"
        '
        'ChkDkm
        '
        Me.ChkDkm.Location = New System.Drawing.Point(91, 11)
        Me.ChkDkm.Name = "ChkDkm"
        Me.ChkDkm.Size = New System.Drawing.Size(56, 16)
        Me.ChkDkm.TabIndex = 5
        Me.ChkDkm.Text = "Dkm"
        '
        'ChkL
        '
        Me.ChkL.Location = New System.Drawing.Point(8, 11)
        Me.ChkL.Name = "ChkL"
        Me.ChkL.Size = New System.Drawing.Size(56, 16)
        Me.ChkL.TabIndex = 4
        Me.ChkL.Text = "L"
        '
        'ChkGeneralJaccard
        '
        Me.ChkGeneralJaccard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkGeneralJaccard.Location = New System.Drawing.Point(207, 73)
        Me.ChkGeneralJaccard.Name = "ChkGeneralJaccard"
        Me.ChkGeneralJaccard.Size = New System.Drawing.Size(190, 24)
        Me.ChkGeneralJaccard.TabIndex = 5
        Me.ChkGeneralJaccard.Text = "General Jaccard"
        '
        'ChkGeneralJaccardNormalized
        '
        Me.ChkGeneralJaccardNormalized.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkGeneralJaccardNormalized.Location = New System.Drawing.Point(207, 106)
        Me.ChkGeneralJaccardNormalized.Name = "ChkGeneralJaccardNormalized"
        Me.ChkGeneralJaccardNormalized.Size = New System.Drawing.Size(214, 24)
        Me.ChkGeneralJaccardNormalized.TabIndex = 4
        Me.ChkGeneralJaccardNormalized.Text = "General Jaccard (normalized)"
        '
        'ChkBrayCurtis
        '
        Me.ChkBrayCurtis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkBrayCurtis.Location = New System.Drawing.Point(5, 73)
        Me.ChkBrayCurtis.Name = "ChkBrayCurtis"
        Me.ChkBrayCurtis.Size = New System.Drawing.Size(179, 24)
        Me.ChkBrayCurtis.TabIndex = 3
        Me.ChkBrayCurtis.Text = "Bray Curtis"
        '
        'ChkBrayCurtisNormalized
        '
        Me.ChkBrayCurtisNormalized.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkBrayCurtisNormalized.Location = New System.Drawing.Point(5, 106)
        Me.ChkBrayCurtisNormalized.Name = "ChkBrayCurtisNormalized"
        Me.ChkBrayCurtisNormalized.Size = New System.Drawing.Size(187, 24)
        Me.ChkBrayCurtisNormalized.TabIndex = 2
        Me.ChkBrayCurtisNormalized.Text = "Bray Curtis (normalized)"
        '
        'ChkEuclidean
        '
        Me.ChkEuclidean.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkEuclidean.Location = New System.Drawing.Point(5, 42)
        Me.ChkEuclidean.Name = "ChkEuclidean"
        Me.ChkEuclidean.Size = New System.Drawing.Size(227, 24)
        Me.ChkEuclidean.TabIndex = 1
        Me.ChkEuclidean.Text = "Euclidean (average  for columns)"
        '
        'ChkManhattan
        '
        Me.ChkManhattan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ChkManhattan.Location = New System.Drawing.Point(5, 13)
        Me.ChkManhattan.Name = "ChkManhattan"
        Me.ChkManhattan.Size = New System.Drawing.Size(237, 24)
        Me.ChkManhattan.TabIndex = 0
        Me.ChkManhattan.Text = "Manhattan (average  for columns)"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RdoKstDissimilarity)
        Me.GroupBox4.Controls.Add(Me.RdoKBDissimilarity)
        Me.GroupBox4.Controls.Add(Me.RdoTdissimilarity)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 10)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(432, 44)
        Me.GroupBox4.TabIndex = 72
        Me.GroupBox4.TabStop = False
        '
        'RdoKstDissimilarity
        '
        Me.RdoKstDissimilarity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RdoKstDissimilarity.Location = New System.Drawing.Point(289, 16)
        Me.RdoKstDissimilarity.Name = "RdoKstDissimilarity"
        Me.RdoKstDissimilarity.Size = New System.Drawing.Size(131, 21)
        Me.RdoKstDissimilarity.TabIndex = 72
        Me.RdoKstDissimilarity.Text = "Kst-dissimilarity"
        '
        'RdoKBDissimilarity
        '
        Me.RdoKBDissimilarity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RdoKBDissimilarity.Location = New System.Drawing.Point(142, 16)
        Me.RdoKBDissimilarity.Name = "RdoKBDissimilarity"
        Me.RdoKBDissimilarity.Size = New System.Drawing.Size(131, 21)
        Me.RdoKBDissimilarity.TabIndex = 71
        Me.RdoKBDissimilarity.Text = "KB-dissimilarity"
        '
        'RdoTdissimilarity
        '
        Me.RdoTdissimilarity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RdoTdissimilarity.Location = New System.Drawing.Point(5, 16)
        Me.RdoTdissimilarity.Name = "RdoTdissimilarity"
        Me.RdoTdissimilarity.Size = New System.Drawing.Size(131, 21)
        Me.RdoTdissimilarity.TabIndex = 70
        Me.RdoTdissimilarity.Text = "T-dissimilarity"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 352)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 20)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "Debug :"
        '
        'chkDebug
        '
        Me.chkDebug.Location = New System.Drawing.Point(13, 352)
        Me.chkDebug.Name = "chkDebug"
        Me.chkDebug.Size = New System.Drawing.Size(16, 16)
        Me.chkDebug.TabIndex = 70
        Me.chkDebug.Text = "chkDebug"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Output Path:"
        '
        'cmdOutputPath
        '
        Me.cmdOutputPath.Location = New System.Drawing.Point(347, 47)
        Me.cmdOutputPath.Name = "cmdOutputPath"
        Me.cmdOutputPath.Size = New System.Drawing.Size(25, 19)
        Me.cmdOutputPath.TabIndex = 56
        Me.cmdOutputPath.Text = "..."
        '
        'txtOutputPath
        '
        Me.txtOutputPath.Location = New System.Drawing.Point(91, 47)
        Me.txtOutputPath.Name = "txtOutputPath"
        Me.txtOutputPath.Size = New System.Drawing.Size(256, 20)
        Me.txtOutputPath.TabIndex = 55
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 32)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Key columns for OTUs indentification :"
        '
        'txtColKeyCount
        '
        Me.txtColKeyCount.Location = New System.Drawing.Point(269, 112)
        Me.txtColKeyCount.Name = "txtColKeyCount"
        Me.txtColKeyCount.Size = New System.Drawing.Size(78, 20)
        Me.txtColKeyCount.TabIndex = 51
        Me.txtColKeyCount.Text = "3"
        '
        'lblSumColKey
        '
        Me.lblSumColKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSumColKey.Location = New System.Drawing.Point(8, 81)
        Me.lblSumColKey.Name = "lblSumColKey"
        Me.lblSumColKey.Size = New System.Drawing.Size(176, 20)
        Me.lblSumColKey.TabIndex = 50
        Me.lblSumColKey.Text = "Code length(# of columns) :"
        '
        'txtAllColKeyCount
        '
        Me.txtAllColKeyCount.Location = New System.Drawing.Point(269, 81)
        Me.txtAllColKeyCount.Name = "txtAllColKeyCount"
        Me.txtAllColKeyCount.Size = New System.Drawing.Size(78, 20)
        Me.txtAllColKeyCount.TabIndex = 49
        Me.txtAllColKeyCount.Text = "3"
        '
        'lblFile
        '
        Me.lblFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblFile.Location = New System.Drawing.Point(8, 21)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(80, 20)
        Me.lblFile.TabIndex = 48
        Me.lblFile.Text = "Data:"
        '
        'cmdPath
        '
        Me.cmdPath.Location = New System.Drawing.Point(347, 21)
        Me.cmdPath.Name = "cmdPath"
        Me.cmdPath.Size = New System.Drawing.Size(25, 19)
        Me.cmdPath.TabIndex = 47
        Me.cmdPath.Text = "..."
        '
        'txtVatPathFile
        '
        Me.txtVatPathFile.Location = New System.Drawing.Point(91, 21)
        Me.txtVatPathFile.Name = "txtVatPathFile"
        Me.txtVatPathFile.Size = New System.Drawing.Size(256, 20)
        Me.txtVatPathFile.TabIndex = 46
        '
        'cmdRun
        '
        Me.cmdRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmdRun.Location = New System.Drawing.Point(48, 592)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.Size = New System.Drawing.Size(128, 24)
        Me.cmdRun.TabIndex = 6
        Me.cmdRun.Text = "Run"
        '
        'TabKB
        '
        Me.TabKB.Controls.Add(Me.GroupResultKB)
        Me.TabKB.Location = New System.Drawing.Point(4, 22)
        Me.TabKB.Name = "TabKB"
        Me.TabKB.Size = New System.Drawing.Size(1128, 702)
        Me.TabKB.TabIndex = 2
        Me.TabKB.Text = "KB"
        '
        'GroupResultKB
        '
        Me.GroupResultKB.Controls.Add(Me.TabResultKB)
        Me.GroupResultKB.Location = New System.Drawing.Point(8, 9)
        Me.GroupResultKB.Name = "GroupResultKB"
        Me.GroupResultKB.Size = New System.Drawing.Size(1112, 679)
        Me.GroupResultKB.TabIndex = 0
        Me.GroupResultKB.TabStop = False
        '
        'TabResultKB
        '
        Me.TabResultKB.Controls.Add(Me.TabManhattanKB)
        Me.TabResultKB.Controls.Add(Me.TabEuclidKB)
        Me.TabResultKB.Controls.Add(Me.TabBrayCurtisKB)
        Me.TabResultKB.Controls.Add(Me.TabBrayCurtisNormalizedKB)
        Me.TabResultKB.Controls.Add(Me.TabGeneralJaccardKB)
        Me.TabResultKB.Controls.Add(Me.TabGeneralJaccardNormalizedKB)
        Me.TabResultKB.Location = New System.Drawing.Point(15, 45)
        Me.TabResultKB.Name = "TabResultKB"
        Me.TabResultKB.SelectedIndex = 0
        Me.TabResultKB.Size = New System.Drawing.Size(1072, 607)
        Me.TabResultKB.TabIndex = 1
        '
        'TabManhattanKB
        '
        Me.TabManhattanKB.Controls.Add(Me.TabCorectionManhattan)
        Me.TabManhattanKB.Location = New System.Drawing.Point(4, 22)
        Me.TabManhattanKB.Name = "TabManhattanKB"
        Me.TabManhattanKB.Size = New System.Drawing.Size(1064, 581)
        Me.TabManhattanKB.TabIndex = 0
        Me.TabManhattanKB.Text = "Manhattan"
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
        'TabEuclidKB
        '
        Me.TabEuclidKB.Controls.Add(Me.TabCorectionEuclid)
        Me.TabEuclidKB.Location = New System.Drawing.Point(4, 22)
        Me.TabEuclidKB.Name = "TabEuclidKB"
        Me.TabEuclidKB.Size = New System.Drawing.Size(1064, 581)
        Me.TabEuclidKB.TabIndex = 1
        Me.TabEuclidKB.Text = "Euclid"
        Me.TabEuclidKB.Visible = False
        '
        'TabCorectionEuclid
        '
        Me.TabCorectionEuclid.Controls.Add(Me.TabEucid)
        Me.TabCorectionEuclid.Controls.Add(Me.TabL)
        Me.TabCorectionEuclid.Controls.Add(Me.TabDkm)
        Me.TabCorectionEuclid.Controls.Add(Me.TabDkmNornalazid)
        Me.TabCorectionEuclid.Location = New System.Drawing.Point(15, 5)
        Me.TabCorectionEuclid.Name = "TabCorectionEuclid"
        Me.TabCorectionEuclid.SelectedIndex = 0
        Me.TabCorectionEuclid.Size = New System.Drawing.Size(968, 544)
        Me.TabCorectionEuclid.TabIndex = 75
        '
        'TabEucid
        '
        Me.TabEucid.Controls.Add(Me.DataGridResultEuclidKB)
        Me.TabEucid.Location = New System.Drawing.Point(4, 22)
        Me.TabEucid.Name = "TabEucid"
        Me.TabEucid.Size = New System.Drawing.Size(960, 518)
        Me.TabEucid.TabIndex = 3
        Me.TabEucid.Text = "Eucid"
        '
        'DataGridResultEuclidKB
        '
        Me.DataGridResultEuclidKB.DataMember = ""
        Me.DataGridResultEuclidKB.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultEuclidKB.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultEuclidKB.Name = "DataGridResultEuclidKB"
        Me.DataGridResultEuclidKB.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultEuclidKB.TabIndex = 74
        '
        'TabL
        '
        Me.TabL.Controls.Add(Me.DataGridResultEuclidKBMarL)
        Me.TabL.Location = New System.Drawing.Point(4, 22)
        Me.TabL.Name = "TabL"
        Me.TabL.Size = New System.Drawing.Size(960, 518)
        Me.TabL.TabIndex = 0
        Me.TabL.Text = "L"
        '
        'DataGridResultEuclidKBMarL
        '
        Me.DataGridResultEuclidKBMarL.DataMember = ""
        Me.DataGridResultEuclidKBMarL.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultEuclidKBMarL.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultEuclidKBMarL.Name = "DataGridResultEuclidKBMarL"
        Me.DataGridResultEuclidKBMarL.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultEuclidKBMarL.TabIndex = 75
        '
        'TabDkm
        '
        Me.TabDkm.Controls.Add(Me.DataGridResultEuclidKBMarDkm)
        Me.TabDkm.Location = New System.Drawing.Point(4, 22)
        Me.TabDkm.Name = "TabDkm"
        Me.TabDkm.Size = New System.Drawing.Size(960, 518)
        Me.TabDkm.TabIndex = 1
        Me.TabDkm.Text = "Dkm"
        '
        'DataGridResultEuclidKBMarDkm
        '
        Me.DataGridResultEuclidKBMarDkm.DataMember = ""
        Me.DataGridResultEuclidKBMarDkm.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultEuclidKBMarDkm.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultEuclidKBMarDkm.Name = "DataGridResultEuclidKBMarDkm"
        Me.DataGridResultEuclidKBMarDkm.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultEuclidKBMarDkm.TabIndex = 76
        '
        'TabDkmNornalazid
        '
        Me.TabDkmNornalazid.Controls.Add(Me.DataGridResultEuclidKBMarDkmN)
        Me.TabDkmNornalazid.Location = New System.Drawing.Point(4, 22)
        Me.TabDkmNornalazid.Name = "TabDkmNornalazid"
        Me.TabDkmNornalazid.Size = New System.Drawing.Size(960, 518)
        Me.TabDkmNornalazid.TabIndex = 2
        Me.TabDkmNornalazid.Text = "Dkm Nornalazid"
        '
        'DataGridResultEuclidKBMarDkmN
        '
        Me.DataGridResultEuclidKBMarDkmN.DataMember = ""
        Me.DataGridResultEuclidKBMarDkmN.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultEuclidKBMarDkmN.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultEuclidKBMarDkmN.Name = "DataGridResultEuclidKBMarDkmN"
        Me.DataGridResultEuclidKBMarDkmN.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultEuclidKBMarDkmN.TabIndex = 77
        '
        'TabBrayCurtisKB
        '
        Me.TabBrayCurtisKB.Controls.Add(Me.TabCorectionBrayCurtis)
        Me.TabBrayCurtisKB.Location = New System.Drawing.Point(4, 22)
        Me.TabBrayCurtisKB.Name = "TabBrayCurtisKB"
        Me.TabBrayCurtisKB.Size = New System.Drawing.Size(1064, 581)
        Me.TabBrayCurtisKB.TabIndex = 2
        Me.TabBrayCurtisKB.Text = "Bray Curtis"
        '
        'TabCorectionBrayCurtis
        '
        Me.TabCorectionBrayCurtis.Controls.Add(Me.TabBrayCurtis)
        Me.TabCorectionBrayCurtis.Controls.Add(Me.TabPage4)
        Me.TabCorectionBrayCurtis.Controls.Add(Me.TabPage5)
        Me.TabCorectionBrayCurtis.Controls.Add(Me.TabPage6)
        Me.TabCorectionBrayCurtis.Location = New System.Drawing.Point(15, 5)
        Me.TabCorectionBrayCurtis.Name = "TabCorectionBrayCurtis"
        Me.TabCorectionBrayCurtis.SelectedIndex = 0
        Me.TabCorectionBrayCurtis.Size = New System.Drawing.Size(968, 544)
        Me.TabCorectionBrayCurtis.TabIndex = 76
        '
        'TabBrayCurtis
        '
        Me.TabBrayCurtis.Controls.Add(Me.DataGridBrayCurtisKB)
        Me.TabBrayCurtis.Location = New System.Drawing.Point(4, 22)
        Me.TabBrayCurtis.Name = "TabBrayCurtis"
        Me.TabBrayCurtis.Size = New System.Drawing.Size(960, 518)
        Me.TabBrayCurtis.TabIndex = 3
        Me.TabBrayCurtis.Text = "Bray Curtis"
        '
        'DataGridBrayCurtisKB
        '
        Me.DataGridBrayCurtisKB.DataMember = ""
        Me.DataGridBrayCurtisKB.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridBrayCurtisKB.Location = New System.Drawing.Point(8, 12)
        Me.DataGridBrayCurtisKB.Name = "DataGridBrayCurtisKB"
        Me.DataGridBrayCurtisKB.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridBrayCurtisKB.TabIndex = 75
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.DataGridResultBrayCurtisKBMarL)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(960, 518)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "L"
        '
        'DataGridResultBrayCurtisKBMarL
        '
        Me.DataGridResultBrayCurtisKBMarL.DataMember = ""
        Me.DataGridResultBrayCurtisKBMarL.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultBrayCurtisKBMarL.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultBrayCurtisKBMarL.Name = "DataGridResultBrayCurtisKBMarL"
        Me.DataGridResultBrayCurtisKBMarL.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultBrayCurtisKBMarL.TabIndex = 75
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.DataGridResultBrayCurtisKBMarDkm)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(960, 518)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "Dkm"
        Me.TabPage5.Visible = False
        '
        'DataGridResultBrayCurtisKBMarDkm
        '
        Me.DataGridResultBrayCurtisKBMarDkm.DataMember = ""
        Me.DataGridResultBrayCurtisKBMarDkm.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultBrayCurtisKBMarDkm.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultBrayCurtisKBMarDkm.Name = "DataGridResultBrayCurtisKBMarDkm"
        Me.DataGridResultBrayCurtisKBMarDkm.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultBrayCurtisKBMarDkm.TabIndex = 76
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.DataGridResultBrayCurtisKBMarDkmN)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(960, 518)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "Dkm Nornalazid"
        Me.TabPage6.Visible = False
        '
        'DataGridResultBrayCurtisKBMarDkmN
        '
        Me.DataGridResultBrayCurtisKBMarDkmN.DataMember = ""
        Me.DataGridResultBrayCurtisKBMarDkmN.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultBrayCurtisKBMarDkmN.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultBrayCurtisKBMarDkmN.Name = "DataGridResultBrayCurtisKBMarDkmN"
        Me.DataGridResultBrayCurtisKBMarDkmN.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultBrayCurtisKBMarDkmN.TabIndex = 77
        '
        'TabBrayCurtisNormalizedKB
        '
        Me.TabBrayCurtisNormalizedKB.Controls.Add(Me.TabCorectionBrayCurtisN)
        Me.TabBrayCurtisNormalizedKB.Location = New System.Drawing.Point(4, 22)
        Me.TabBrayCurtisNormalizedKB.Name = "TabBrayCurtisNormalizedKB"
        Me.TabBrayCurtisNormalizedKB.Size = New System.Drawing.Size(1064, 581)
        Me.TabBrayCurtisNormalizedKB.TabIndex = 4
        Me.TabBrayCurtisNormalizedKB.Text = "Bray Curtis For Normalized Data"
        '
        'TabCorectionBrayCurtisN
        '
        Me.TabCorectionBrayCurtisN.Controls.Add(Me.TabBrayCurtisN)
        Me.TabCorectionBrayCurtisN.Controls.Add(Me.TabPage7)
        Me.TabCorectionBrayCurtisN.Controls.Add(Me.TabPage8)
        Me.TabCorectionBrayCurtisN.Controls.Add(Me.TabPage9)
        Me.TabCorectionBrayCurtisN.Location = New System.Drawing.Point(15, 5)
        Me.TabCorectionBrayCurtisN.Name = "TabCorectionBrayCurtisN"
        Me.TabCorectionBrayCurtisN.SelectedIndex = 0
        Me.TabCorectionBrayCurtisN.Size = New System.Drawing.Size(968, 544)
        Me.TabCorectionBrayCurtisN.TabIndex = 78
        '
        'TabBrayCurtisN
        '
        Me.TabBrayCurtisN.Controls.Add(Me.DataGridBrayCurtisNorDataKB)
        Me.TabBrayCurtisN.Location = New System.Drawing.Point(4, 22)
        Me.TabBrayCurtisN.Name = "TabBrayCurtisN"
        Me.TabBrayCurtisN.Size = New System.Drawing.Size(960, 518)
        Me.TabBrayCurtisN.TabIndex = 3
        Me.TabBrayCurtisN.Text = "Bray Curtis For Normalized Data"
        '
        'DataGridBrayCurtisNorDataKB
        '
        Me.DataGridBrayCurtisNorDataKB.DataMember = ""
        Me.DataGridBrayCurtisNorDataKB.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridBrayCurtisNorDataKB.Location = New System.Drawing.Point(8, 12)
        Me.DataGridBrayCurtisNorDataKB.Name = "DataGridBrayCurtisNorDataKB"
        Me.DataGridBrayCurtisNorDataKB.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridBrayCurtisNorDataKB.TabIndex = 78
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.DataGridResultBrayCurtisNorDataKBMarL)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(960, 518)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "L"
        '
        'DataGridResultBrayCurtisNorDataKBMarL
        '
        Me.DataGridResultBrayCurtisNorDataKBMarL.DataMember = ""
        Me.DataGridResultBrayCurtisNorDataKBMarL.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultBrayCurtisNorDataKBMarL.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultBrayCurtisNorDataKBMarL.Name = "DataGridResultBrayCurtisNorDataKBMarL"
        Me.DataGridResultBrayCurtisNorDataKBMarL.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultBrayCurtisNorDataKBMarL.TabIndex = 75
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.DataGridResultBrayCurtisNorDataKBMarDkm)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(960, 518)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "Dkm"
        Me.TabPage8.Visible = False
        '
        'DataGridResultBrayCurtisNorDataKBMarDkm
        '
        Me.DataGridResultBrayCurtisNorDataKBMarDkm.DataMember = ""
        Me.DataGridResultBrayCurtisNorDataKBMarDkm.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultBrayCurtisNorDataKBMarDkm.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultBrayCurtisNorDataKBMarDkm.Name = "DataGridResultBrayCurtisNorDataKBMarDkm"
        Me.DataGridResultBrayCurtisNorDataKBMarDkm.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultBrayCurtisNorDataKBMarDkm.TabIndex = 76
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.DataGridResultBrayCurtisNorDataKBMarDkmN)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(960, 518)
        Me.TabPage9.TabIndex = 2
        Me.TabPage9.Text = "Dkm Nornalazid"
        Me.TabPage9.Visible = False
        '
        'DataGridResultBrayCurtisNorDataKBMarDkmN
        '
        Me.DataGridResultBrayCurtisNorDataKBMarDkmN.DataMember = ""
        Me.DataGridResultBrayCurtisNorDataKBMarDkmN.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultBrayCurtisNorDataKBMarDkmN.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultBrayCurtisNorDataKBMarDkmN.Name = "DataGridResultBrayCurtisNorDataKBMarDkmN"
        Me.DataGridResultBrayCurtisNorDataKBMarDkmN.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultBrayCurtisNorDataKBMarDkmN.TabIndex = 77
        '
        'TabGeneralJaccardKB
        '
        Me.TabGeneralJaccardKB.Controls.Add(Me.TabCorectionGeneralJacaard)
        Me.TabGeneralJaccardKB.Location = New System.Drawing.Point(4, 22)
        Me.TabGeneralJaccardKB.Name = "TabGeneralJaccardKB"
        Me.TabGeneralJaccardKB.Size = New System.Drawing.Size(1064, 581)
        Me.TabGeneralJaccardKB.TabIndex = 3
        Me.TabGeneralJaccardKB.Text = "General Jaccard"
        '
        'TabCorectionGeneralJacaard
        '
        Me.TabCorectionGeneralJacaard.Controls.Add(Me.TabGeneralJacaard)
        Me.TabCorectionGeneralJacaard.Controls.Add(Me.TabPage10)
        Me.TabCorectionGeneralJacaard.Controls.Add(Me.TabPage11)
        Me.TabCorectionGeneralJacaard.Controls.Add(Me.TabPage12)
        Me.TabCorectionGeneralJacaard.Location = New System.Drawing.Point(15, 5)
        Me.TabCorectionGeneralJacaard.Name = "TabCorectionGeneralJacaard"
        Me.TabCorectionGeneralJacaard.SelectedIndex = 0
        Me.TabCorectionGeneralJacaard.Size = New System.Drawing.Size(968, 544)
        Me.TabCorectionGeneralJacaard.TabIndex = 76
        '
        'TabGeneralJacaard
        '
        Me.TabGeneralJacaard.Controls.Add(Me.DataGridGeneralJaccardKB)
        Me.TabGeneralJacaard.Location = New System.Drawing.Point(4, 22)
        Me.TabGeneralJacaard.Name = "TabGeneralJacaard"
        Me.TabGeneralJacaard.Size = New System.Drawing.Size(960, 518)
        Me.TabGeneralJacaard.TabIndex = 3
        Me.TabGeneralJacaard.Text = "General Jacaard"
        '
        'DataGridGeneralJaccardKB
        '
        Me.DataGridGeneralJaccardKB.DataMember = ""
        Me.DataGridGeneralJaccardKB.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridGeneralJaccardKB.Location = New System.Drawing.Point(8, 12)
        Me.DataGridGeneralJaccardKB.Name = "DataGridGeneralJaccardKB"
        Me.DataGridGeneralJaccardKB.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridGeneralJaccardKB.TabIndex = 74
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.DataGridResultGeneralJaccardKBMarL)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(960, 518)
        Me.TabPage10.TabIndex = 0
        Me.TabPage10.Text = "L"
        '
        'DataGridResultGeneralJaccardKBMarL
        '
        Me.DataGridResultGeneralJaccardKBMarL.DataMember = ""
        Me.DataGridResultGeneralJaccardKBMarL.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultGeneralJaccardKBMarL.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultGeneralJaccardKBMarL.Name = "DataGridResultGeneralJaccardKBMarL"
        Me.DataGridResultGeneralJaccardKBMarL.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultGeneralJaccardKBMarL.TabIndex = 75
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.DataGridResultGeneralJaccardKBMarDkm)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(960, 518)
        Me.TabPage11.TabIndex = 1
        Me.TabPage11.Text = "Dkm"
        Me.TabPage11.Visible = False
        '
        'DataGridResultGeneralJaccardKBMarDkm
        '
        Me.DataGridResultGeneralJaccardKBMarDkm.DataMember = ""
        Me.DataGridResultGeneralJaccardKBMarDkm.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultGeneralJaccardKBMarDkm.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultGeneralJaccardKBMarDkm.Name = "DataGridResultGeneralJaccardKBMarDkm"
        Me.DataGridResultGeneralJaccardKBMarDkm.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultGeneralJaccardKBMarDkm.TabIndex = 76
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.DataGridResultGeneralJaccardKBMarDkmN)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(960, 518)
        Me.TabPage12.TabIndex = 2
        Me.TabPage12.Text = "Dkm Nornalazid"
        Me.TabPage12.Visible = False
        '
        'DataGridResultGeneralJaccardKBMarDkmN
        '
        Me.DataGridResultGeneralJaccardKBMarDkmN.DataMember = ""
        Me.DataGridResultGeneralJaccardKBMarDkmN.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultGeneralJaccardKBMarDkmN.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultGeneralJaccardKBMarDkmN.Name = "DataGridResultGeneralJaccardKBMarDkmN"
        Me.DataGridResultGeneralJaccardKBMarDkmN.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultGeneralJaccardKBMarDkmN.TabIndex = 77
        '
        'TabGeneralJaccardNormalizedKB
        '
        Me.TabGeneralJaccardNormalizedKB.Controls.Add(Me.TabCorectionGeneralJacaardN)
        Me.TabGeneralJaccardNormalizedKB.Location = New System.Drawing.Point(4, 22)
        Me.TabGeneralJaccardNormalizedKB.Name = "TabGeneralJaccardNormalizedKB"
        Me.TabGeneralJaccardNormalizedKB.Size = New System.Drawing.Size(1064, 581)
        Me.TabGeneralJaccardNormalizedKB.TabIndex = 5
        Me.TabGeneralJaccardNormalizedKB.Text = "General Jaccard For Normalized Data"
        '
        'TabCorectionGeneralJacaardN
        '
        Me.TabCorectionGeneralJacaardN.Controls.Add(Me.TabPage1)
        Me.TabCorectionGeneralJacaardN.Controls.Add(Me.TabPage13)
        Me.TabCorectionGeneralJacaardN.Controls.Add(Me.TabPage14)
        Me.TabCorectionGeneralJacaardN.Controls.Add(Me.TabPage15)
        Me.TabCorectionGeneralJacaardN.Location = New System.Drawing.Point(15, 5)
        Me.TabCorectionGeneralJacaardN.Name = "TabCorectionGeneralJacaardN"
        Me.TabCorectionGeneralJacaardN.SelectedIndex = 0
        Me.TabCorectionGeneralJacaardN.Size = New System.Drawing.Size(968, 563)
        Me.TabCorectionGeneralJacaardN.TabIndex = 77
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DataGridGeneralJaccardNorDataKB)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(960, 537)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "Corection General Jacaard For Normalized Data"
        '
        'DataGridGeneralJaccardNorDataKB
        '
        Me.DataGridGeneralJaccardNorDataKB.DataMember = ""
        Me.DataGridGeneralJaccardNorDataKB.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridGeneralJaccardNorDataKB.Location = New System.Drawing.Point(8, 12)
        Me.DataGridGeneralJaccardNorDataKB.Name = "DataGridGeneralJaccardNorDataKB"
        Me.DataGridGeneralJaccardNorDataKB.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridGeneralJaccardNorDataKB.TabIndex = 77
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.DataGridResultGeneralJaccardNorDataKBMarL)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(960, 537)
        Me.TabPage13.TabIndex = 0
        Me.TabPage13.Text = "L"
        '
        'DataGridResultGeneralJaccardNorDataKBMarL
        '
        Me.DataGridResultGeneralJaccardNorDataKBMarL.DataMember = ""
        Me.DataGridResultGeneralJaccardNorDataKBMarL.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultGeneralJaccardNorDataKBMarL.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultGeneralJaccardNorDataKBMarL.Name = "DataGridResultGeneralJaccardNorDataKBMarL"
        Me.DataGridResultGeneralJaccardNorDataKBMarL.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultGeneralJaccardNorDataKBMarL.TabIndex = 75
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.DataGridResultGeneralJaccardNorDataKBMarDkm)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(960, 537)
        Me.TabPage14.TabIndex = 1
        Me.TabPage14.Text = "Dkm"
        Me.TabPage14.Visible = False
        '
        'DataGridResultGeneralJaccardNorDataKBMarDkm
        '
        Me.DataGridResultGeneralJaccardNorDataKBMarDkm.DataMember = ""
        Me.DataGridResultGeneralJaccardNorDataKBMarDkm.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultGeneralJaccardNorDataKBMarDkm.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultGeneralJaccardNorDataKBMarDkm.Name = "DataGridResultGeneralJaccardNorDataKBMarDkm"
        Me.DataGridResultGeneralJaccardNorDataKBMarDkm.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultGeneralJaccardNorDataKBMarDkm.TabIndex = 76
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.DataGridResultGeneralJaccardNorDataKBMarDkmN)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(960, 537)
        Me.TabPage15.TabIndex = 2
        Me.TabPage15.Text = "Dkm Nornalazid"
        Me.TabPage15.Visible = False
        '
        'DataGridResultGeneralJaccardNorDataKBMarDkmN
        '
        Me.DataGridResultGeneralJaccardNorDataKBMarDkmN.DataMember = ""
        Me.DataGridResultGeneralJaccardNorDataKBMarDkmN.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridResultGeneralJaccardNorDataKBMarDkmN.Location = New System.Drawing.Point(8, 12)
        Me.DataGridResultGeneralJaccardNorDataKBMarDkmN.Name = "DataGridResultGeneralJaccardNorDataKBMarDkmN"
        Me.DataGridResultGeneralJaccardNorDataKBMarDkmN.Size = New System.Drawing.Size(1033, 227)
        Me.DataGridResultGeneralJaccardNorDataKBMarDkmN.TabIndex = 77
        '
        'TabResultTdissimilarity
        '
        Me.TabResultTdissimilarity.Controls.Add(Me.GroupVirulenceFrequency)
        Me.TabResultTdissimilarity.Location = New System.Drawing.Point(4, 22)
        Me.TabResultTdissimilarity.Name = "TabResultTdissimilarity"
        Me.TabResultTdissimilarity.Size = New System.Drawing.Size(1128, 702)
        Me.TabResultTdissimilarity.TabIndex = 1
        Me.TabResultTdissimilarity.Text = "T-dissimilarity"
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
        Me.TabKW.Size = New System.Drawing.Size(1128, 702)
        Me.TabKW.TabIndex = 3
        Me.TabKW.Text = "KW"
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
        'frmMatrixDistance
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1028, 741)
        Me.Controls.Add(Me.TabFrequ)
        Me.Name = "frmMatrixDistance"
        Me.Text = "frmMatrixDistance"
        Me.TabFrequ.ResumeLayout(False)
        Me.TabFile.ResumeLayout(False)
        Me.GroupTDissimilarityReport.ResumeLayout(False)
        Me.GroupTDissimilarityReport.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabTDissimilarity.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.TabKBDissimilarity.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.TabKstDissimilarity.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupTDissimilarity.ResumeLayout(False)
        Me.GroupKBDissimilarity.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TabKB.ResumeLayout(False)
        Me.GroupResultKB.ResumeLayout(False)
        Me.TabResultKB.ResumeLayout(False)
        Me.TabManhattanKB.ResumeLayout(False)
        Me.TabCorectionManhattan.ResumeLayout(False)
        Me.TabManhattan.ResumeLayout(False)
        CType(Me.DataGridResultManhattanKB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabManhattanL.ResumeLayout(False)
        CType(Me.DataGridResultManhattanKBMarL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabManhattanDkm.ResumeLayout(False)
        CType(Me.DataGridResultManhattanKBMarDkm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabManhattanDkmNor.ResumeLayout(False)
        CType(Me.DataGridResultManhattanKBMarDkmN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEuclidKB.ResumeLayout(False)
        Me.TabCorectionEuclid.ResumeLayout(False)
        Me.TabEucid.ResumeLayout(False)
        CType(Me.DataGridResultEuclidKB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabL.ResumeLayout(False)
        CType(Me.DataGridResultEuclidKBMarL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDkm.ResumeLayout(False)
        CType(Me.DataGridResultEuclidKBMarDkm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDkmNornalazid.ResumeLayout(False)
        CType(Me.DataGridResultEuclidKBMarDkmN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBrayCurtisKB.ResumeLayout(False)
        Me.TabCorectionBrayCurtis.ResumeLayout(False)
        Me.TabBrayCurtis.ResumeLayout(False)
        CType(Me.DataGridBrayCurtisKB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.DataGridResultBrayCurtisKBMarL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.DataGridResultBrayCurtisKBMarDkm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        CType(Me.DataGridResultBrayCurtisKBMarDkmN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBrayCurtisNormalizedKB.ResumeLayout(False)
        Me.TabCorectionBrayCurtisN.ResumeLayout(False)
        Me.TabBrayCurtisN.ResumeLayout(False)
        CType(Me.DataGridBrayCurtisNorDataKB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.DataGridResultBrayCurtisNorDataKBMarL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        CType(Me.DataGridResultBrayCurtisNorDataKBMarDkm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        CType(Me.DataGridResultBrayCurtisNorDataKBMarDkmN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGeneralJaccardKB.ResumeLayout(False)
        Me.TabCorectionGeneralJacaard.ResumeLayout(False)
        Me.TabGeneralJacaard.ResumeLayout(False)
        CType(Me.DataGridGeneralJaccardKB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        CType(Me.DataGridResultGeneralJaccardKBMarL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage11.ResumeLayout(False)
        CType(Me.DataGridResultGeneralJaccardKBMarDkm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage12.ResumeLayout(False)
        CType(Me.DataGridResultGeneralJaccardKBMarDkmN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGeneralJaccardNormalizedKB.ResumeLayout(False)
        Me.TabCorectionGeneralJacaardN.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DataGridGeneralJaccardNorDataKB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage13.ResumeLayout(False)
        CType(Me.DataGridResultGeneralJaccardNorDataKBMarL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage14.ResumeLayout(False)
        CType(Me.DataGridResultGeneralJaccardNorDataKBMarDkm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage15.ResumeLayout(False)
        CType(Me.DataGridResultGeneralJaccardNorDataKBMarDkmN, System.ComponentModel.ISupportInitialize).EndInit()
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
