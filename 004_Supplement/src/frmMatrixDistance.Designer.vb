Partial Class frmMatrixDistance
 Inherits System.Windows.Forms.Form

 Friend WithEvents TabFile As System.Windows.Forms.TabPage
 Friend WithEvents txtOneGrup As System.Windows.Forms.TextBox
 Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
 Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
 Friend WithEvents Label3 As System.Windows.Forms.Label
 Friend WithEvents chkDebug As System.Windows.Forms.CheckBox
 Friend WithEvents Label2 As System.Windows.Forms.Label
 Friend WithEvents cmdOutputPath As System.Windows.Forms.Button
 Friend WithEvents txtOutputPath As System.Windows.Forms.TextBox
 Friend WithEvents Label1 As System.Windows.Forms.Label
 Friend WithEvents lblSumColKey As System.Windows.Forms.Label
 Friend WithEvents lblFile As System.Windows.Forms.Label
 Friend WithEvents cmdPath As System.Windows.Forms.Button
 Friend WithEvents txtVatPathFile As System.Windows.Forms.TextBox
 Friend WithEvents cmdRun As System.Windows.Forms.Button

#Region " Windows Form Designer generated code "

 Public Sub New()
  myHT = New System.Collections.Hashtable()
  cTab = New Collection()
  cTabKB = New Collection()
  cTabKW = New Collection()
  oCommonFunction = New Common.clsCommonFunction()
  InitializeComponent()
 End Sub

 'Form overrides dispose to clean up the component list.
 Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
  If disposing Then
   If Not (components Is Nothing) Then
    components.Dispose()
   End If
  End If
  MyBase.Dispose(disposing)
 End Sub

#End Region
 Friend WithEvents TabFrequ As System.Windows.Forms.TabControl
 Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
 Friend WithEvents RdoKstDissimilarity As System.Windows.Forms.RadioButton
 Friend WithEvents RdoKBDissimilarity As System.Windows.Forms.RadioButton
 Friend WithEvents RdoTdissimilarity As System.Windows.Forms.RadioButton
 Friend WithEvents ChkManhattan As System.Windows.Forms.CheckBox
 Friend WithEvents ChkEuclidean As System.Windows.Forms.CheckBox
 Friend WithEvents lblSignificanceLevel As System.Windows.Forms.Label
 Friend WithEvents cboSignificanceLevel As System.Windows.Forms.ComboBox
 Friend WithEvents GroupTDissimilarity As System.Windows.Forms.GroupBox
 Friend WithEvents GroupKBDissimilarity As System.Windows.Forms.GroupBox
 Friend WithEvents GroupTDissimilarityReport As System.Windows.Forms.GroupBox
 Friend WithEvents GroupVirulenceFrequency As System.Windows.Forms.GroupBox
 Friend WithEvents lblVirulenceFrequency As System.Windows.Forms.Label
 Friend WithEvents DataGridDistance As System.Windows.Forms.DataGrid
 Friend WithEvents TabResultTdissimilarity As System.Windows.Forms.TabPage
 Friend WithEvents TabKB As System.Windows.Forms.TabPage
 Friend WithEvents TabKW As System.Windows.Forms.TabPage
 Friend WithEvents GroupResultKB As System.Windows.Forms.GroupBox
 Friend WithEvents TabResultKB As System.Windows.Forms.TabControl
 Friend WithEvents TabManhattanKB As System.Windows.Forms.TabPage
 Friend WithEvents TabEuclidKB As System.Windows.Forms.TabPage
 Friend WithEvents GroupResultKW As System.Windows.Forms.GroupBox
 Friend WithEvents TabResultKW As System.Windows.Forms.TabControl
 Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
 Friend WithEvents TabTDissimilarity As System.Windows.Forms.TabPage
 Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
 Friend WithEvents Label27 As System.Windows.Forms.Label
 Friend WithEvents Label30 As System.Windows.Forms.Label
 Friend WithEvents TabKBDissimilarity As System.Windows.Forms.TabPage
 Friend WithEvents TabKstDissimilarity As System.Windows.Forms.TabPage
 Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
 Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
 Friend WithEvents lblADWGUEuclidean As System.Windows.Forms.Label
 Friend WithEvents Label22 As System.Windows.Forms.Label
 Friend WithEvents lblADWDUEuclidean As System.Windows.Forms.Label
 Friend WithEvents Label24 As System.Windows.Forms.Label
 Friend WithEvents lblKWGUEuclidean As System.Windows.Forms.Label
 Friend WithEvents Label26 As System.Windows.Forms.Label
 Friend WithEvents lblKWDUEuclidean As System.Windows.Forms.Label
 Friend WithEvents Label28 As System.Windows.Forms.Label
 Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
 Friend WithEvents lblADWGUManhattan As System.Windows.Forms.Label
 Friend WithEvents Label18 As System.Windows.Forms.Label
 Friend WithEvents lblADWDUManhattan As System.Windows.Forms.Label
 Friend WithEvents Label20 As System.Windows.Forms.Label
 Friend WithEvents lblKWGUManhattan As System.Windows.Forms.Label
 Friend WithEvents Label16 As System.Windows.Forms.Label
 Friend WithEvents lblKWDUManhattan As System.Windows.Forms.Label
 Friend WithEvents Label14 As System.Windows.Forms.Label
 Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
 Friend WithEvents Label11 As System.Windows.Forms.Label
 Friend WithEvents Label15 As System.Windows.Forms.Label
 Friend WithEvents Label19 As System.Windows.Forms.Label
 Friend WithEvents Label23 As System.Windows.Forms.Label
 Friend WithEvents lblADWKBManhattan As System.Windows.Forms.Label
 Friend WithEvents lblADWKBEuclidean As System.Windows.Forms.Label
 Friend WithEvents lblKWKBManhattan As System.Windows.Forms.Label
 Friend WithEvents lblKWKBEuclidean As System.Windows.Forms.Label
End Class
