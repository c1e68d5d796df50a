' Declares the state of a Windows Forms form: its child controls, its message and configuration
' constants, and the fields that hold computed results between calls. The controls form tabs of
' data grids, group boxes, list boxes, buttons, radio buttons and check boxes. The result fields
' are arrays of `Common` classes, string and double arrays, and hashtables. None of these fields
' is initialised where it is declared, so each array and hashtable is `Nothing` until other code
' of the partial class assigns it. Anything reading them must assign them first or test for
' `Nothing`.
Partial Public Class frmDataEntryGroup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fixed move count of 10, held as a compile-time constant, so changing it means rebuilding the
    ''' form.
    ''' </summary>
    Private Const DifferentialAssigmentProblemMoveCount As Integer = 10
    ''' <summary>
    ''' Message text for the case where two original data sets have different numbers of columns.
    ''' </summary>
    Private Const DIF_COL_ERROR As String = "Number of columns is not equal for two original data."

    ''' <summary>
    ''' Slash-separated node path ending in a slash, so a child node name can be appended directly
    ''' to form a full lookup path.
    ''' </summary>
    Private Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/"
    ''' <summary>
    ''' Declared `WithEvents` outside the generated region, so methods with a `Handles` clause on
    ''' this field are bound whenever an instance is assigned to it.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog

    ''' <summary>
    ''' Class-level `Dim` is private to the form, so this message object is only reachable through
    ''' this class.
    ''' </summary>
    Dim oMessages As Common.clsMessages

#Region "System Generated Code"
    ''' <summary>
    ''' Container field of the standard designer pattern for components that are not controls.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Every control below is `Friend`, so other code in the same assembly can reach it.
    ''' `WithEvents` lets handlers bind to its events through `Handles` clauses.
    ''' </summary>
    Friend WithEvents TabFrequ As System.Windows.Forms.TabControl
    Friend WithEvents TabFields As System.Windows.Forms.TabPage
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents lstFilesToRun As System.Windows.Forms.ListBox
    Friend WithEvents btnToRun As System.Windows.Forms.Button
    Friend WithEvents btnFromRun As System.Windows.Forms.Button
    Friend WithEvents btnToRunAll As System.Windows.Forms.Button
    Friend WithEvents btnFromRunAll As System.Windows.Forms.Button
    Friend WithEvents cmdRun As System.Windows.Forms.Button
    Friend WithEvents DataGridMatrixOne As System.Windows.Forms.DataGrid
    Friend WithEvents GroupOneFile As System.Windows.Forms.GroupBox
    Friend WithEvents DataVirulenceComplexity As System.Windows.Forms.DataGrid
    Friend WithEvents GroupCommonPhenotypes As System.Windows.Forms.GroupBox
    Friend WithEvents DataCommonPhenoType As System.Windows.Forms.DataGrid
    Friend WithEvents GroupVirulenceFrequency As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridVirulenceFrequency As System.Windows.Forms.DataGrid
    Friend WithEvents GroupAccrossAll As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridAccrossAll As System.Windows.Forms.DataGrid
    Friend WithEvents GroupComparisonOfDiff As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridComparisonOfDiff As System.Windows.Forms.DataGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoBoth As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAssociation As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCorrelation As System.Windows.Forms.RadioButton
    Friend WithEvents TabPageListOfCommonPhenotypes As System.Windows.Forms.TabPage
    Friend WithEvents TabPageComparisonOfPhenotypes As System.Windows.Forms.TabPage
    Friend WithEvents TabPageAccrossAll As System.Windows.Forms.TabPage
    Friend WithEvents TabPageVirulenceFreguency As System.Windows.Forms.TabPage
    Friend WithEvents TabFreguencyOfPhenotypes As System.Windows.Forms.TabPage
    Friend WithEvents TabPageComparisonOfDifferentials As System.Windows.Forms.TabPage
    Friend WithEvents txtVatPathFile As System.Windows.Forms.TextBox
    Friend WithEvents cmdPath As System.Windows.Forms.Button
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents GroupWithinPopulation As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridDiversityParameters As System.Windows.Forms.DataGrid
    Friend WithEvents lblDiversityParameters As System.Windows.Forms.Label
    Friend WithEvents lblHs As System.Windows.Forms.Label
    Friend WithEvents lblSh As System.Windows.Forms.Label
    Friend WithEvents TabBetweenPopulationDeversity As System.Windows.Forms.TabPage
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents TabFilesComment As System.Windows.Forms.TabPage
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents GroupBoxFilesComment As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridFilesComment As System.Windows.Forms.DataGrid
    Friend WithEvents lblTypeAnalisis As System.Windows.Forms.Label
    Friend WithEvents ChkSquare1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmdExcel1 As System.Windows.Forms.Button
    Friend WithEvents cmdAverage As System.Windows.Forms.Button
    Friend WithEvents cmdAverageSE As System.Windows.Forms.Button
    Friend WithEvents cmdAverageSE1 As System.Windows.Forms.Button
    Friend WithEvents cmdAverage1 As System.Windows.Forms.Button
    Friend WithEvents cmdExcel2 As System.Windows.Forms.Button
    Friend WithEvents lblSaveToFile As System.Windows.Forms.Label
    Friend WithEvents ChkSaveToFile As System.Windows.Forms.CheckBox
    Friend WithEvents cmdExcel3 As System.Windows.Forms.Button
    Friend WithEvents lblFreguencyOfPhenotypes As System.Windows.Forms.Label
    Friend WithEvents lblVirulenceComplexity As System.Windows.Forms.Label
    Friend WithEvents lblAssociation As System.Windows.Forms.Label
    Friend WithEvents lblCorrelation As System.Windows.Forms.Label
    Friend WithEvents lblBoth As System.Windows.Forms.Label
    Friend WithEvents lblListOfCommonPhenotypes As System.Windows.Forms.Label
    Friend WithEvents lblADWd As System.Windows.Forms.Label


    Friend WithEvents DataGridSimpsonGU As System.Windows.Forms.DataGrid
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Typed as `Object`, so any value can be assigned and member access on it is late-bound,
    ''' resolved only at run time.
    ''' </summary>
    Public psbp As Object
      Public oCommon As Object
#End Region
    ''' <summary>
    ''' Path string that starts as `Nothing` until assigned, so string operations on it need a prior
    ''' assignment.
    ''' </summary>
    Private sFilePath As String

    ''' <summary>
    ''' Declared without bounds, this array is `Nothing` until it is assigned or sized with `ReDim`,
    ''' so `UBound` or indexing before that throws.
    ''' </summary>
    Private arrFrequency() As Common.clsFreqMatrixOne

    ''' <summary>
    ''' Two-dimensional string table, indexed as (row, column) once dimensioned.
    ''' </summary>
    Private arrVirulenceComplexity(,) As String
    ''' <summary>
    ''' One-dimensional `Double` array, unsized and `Nothing` until assigned.
    ''' </summary>
    Private arrVirulenceFreguency() As Double
    Private arrDissimilarityArray(,) As String
    Private arrDissimilarityArray1(,) As String
    Private arrFrequencyTo() As Common.clsFreqMatrixOne
    Private arrFrequencySortByFreqPhenoType() As Common.clsFreqMatrixOne
    Private arrclsPhenotypeAccrossAll() As Common.clsPhenotypeAccrossAll

    ''' <summary>
    ''' Non-generic hashtables whose keys and values are `Object`, so values need casting when read.
    ''' Each stays `Nothing` until created with `New`.
    ''' </summary>
    Private hAccrossAll As Hashtable
    Private hComparisonOfDeffData As Hashtable
    Private hComparisonOfIndividualsData As Hashtable

    Private arrClasesFrequency() As Common.clsFreguency

    ''' <summary>
    ''' Two-dimensional string array, `Nothing` until dimensioned.
    ''' </summary>
    Private arrGrid(,) As String

    ''' <summary>
    ''' Caption string shared by message boxes shown from this form, `Nothing` until assigned.
    ''' </summary>
    Private sTitleToMesegeBox As String
    ''' <summary>
    ''' Single instance field, so each computation held here replaces the previous result.
    ''' </summary>
    Private oBetweenPopulationDiversity As Common.clsBetweenPopulationDiversity
    ''' <summary>
    ''' Declared after the generated region, yet handlers still bind to it through `Handles` clauses
    ''' like the controls above.
    ''' </summary>
    Friend WithEvents cmdRunOneFile As System.Windows.Forms.Button
    Friend WithEvents TabWithinPopulation As TabPage
End Class
