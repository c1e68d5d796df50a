Partial Class frmDataEntry
    Inherits System.Windows.Forms.Form

#Region " Code généré par le Concepteur Windows Form "

    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Public Sub New()
        MyBase.New()

        myHT = New System.Collections.Hashtable()
        bRunOneFile = True
        bKbIndex = True
        oCommonFunction = New Common.clsCommonFunction()
        arrDiversityParametersName = New String(14) {}
        cTab = New Collection()
        cTabBetweenPopDiv = New Collection()
        cTabBetweenKW = New Collection()
        cTabBetweenKB = New Collection()

        'REMARQUE : L'appel de procédure est requis par le Concepteur Windows Form
        InitializeComponent()

        'Ajoutez une initialisation quelconque après l'appel InitializeComponent()
        setComponent()
    End Sub

    'La méthode substituée Dispose du formulaire pour nettoyer la liste des composants.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents TabFrequ As System.Windows.Forms.TabControl
    Friend WithEvents TabFields As System.Windows.Forms.TabPage
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents lstFilesToRun As System.Windows.Forms.ListBox
    Friend WithEvents btnToRun As System.Windows.Forms.Button
    Friend WithEvents btnFromRun As System.Windows.Forms.Button
    Friend WithEvents btnToRunAll As System.Windows.Forms.Button
    Friend WithEvents btnFromRunAll As System.Windows.Forms.Button
    Friend WithEvents cmdRun As System.Windows.Forms.Button
    Friend WithEvents DataGridMatrixOne As DataGrid
    Friend WithEvents GroupOneFile As GroupBox
    Friend WithEvents DataVirulenceComplexity As DataGrid
    Friend WithEvents GroupCommonPhenotypes As GroupBox
    Friend WithEvents DataCommonPhenoType As DataGrid
    Friend WithEvents GroupVirulenceFrequency As GroupBox
    Friend WithEvents DataGridVirulenceFrequency As DataGrid
    Friend WithEvents GroupAccrossAll As GroupBox
    Friend WithEvents DataGridAccrossAll As DataGrid
    Friend WithEvents GroupComparisonOfDiff As GroupBox
    Friend WithEvents DataGridComparisonOfDiff As DataGrid
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rdoBoth As RadioButton
    Friend WithEvents rdoAssociation As RadioButton
    Friend WithEvents rdoCorrelation As RadioButton
    Friend WithEvents TabPageListOfCommonPhenotypes As TabPage
    Friend WithEvents TabPageComparisonOfPhenotypes As TabPage
    Friend WithEvents TabPageAccrossAll As TabPage
    Friend WithEvents TabPageVirulenceFreguency As TabPage
    Friend WithEvents TabFreguencyOfPhenotypes As TabPage
    Friend WithEvents TabPageComparisonOfDifferentials As TabPage
    Friend WithEvents txtVatPathFile As TextBox
    Friend WithEvents cmdPath As Button
    Friend WithEvents Splitter1 As Splitter
    Friend WithEvents GroupWithinPopulation As GroupBox
    Friend WithEvents DataGridDiversityParameters As DataGrid
    Friend WithEvents lblDiversityParameters As Label
    Friend WithEvents lblHs As Label
    Friend WithEvents lblSh As Label
    Friend WithEvents TabBetweenPopulationDeversity As TabPage
    Friend WithEvents Splitter2 As Splitter
    Friend WithEvents TabFilesComment As TabPage
    Friend WithEvents Splitter3 As Splitter
    Friend WithEvents GroupBoxFilesComment As GroupBox
    Friend WithEvents DataGridFilesComment As DataGrid
    Friend WithEvents lblTypeAnalisis As Label
    Friend WithEvents ChkSquare1 As CheckBox
    Friend WithEvents cmdExcel1 As Button
    Friend WithEvents cmdAverage As Button
    Friend WithEvents cmdAverageSE As Button
    Friend WithEvents cmdAverageSE1 As Button
    Friend WithEvents cmdAverage1 As Button
    Friend WithEvents cmdExcel2 As Button
    Friend WithEvents lblSaveToFile As Label
    Friend WithEvents ChkSaveToFile As CheckBox
    Friend WithEvents cmdExcel3 As Button
    Friend WithEvents lblFreguencyOfPhenotypes As Label
    Friend WithEvents lblVirulenceComplexity As Label
    Friend WithEvents lblAssociation As Label
    Friend WithEvents lblCorrelation As Label
    Friend WithEvents lblBoth As Label
    Friend WithEvents lblListOfCommonPhenotypes As Label
    Friend WithEvents lblADWd As Label

#End Region

End Class
