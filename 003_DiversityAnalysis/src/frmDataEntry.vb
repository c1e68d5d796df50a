' Declares the controls and the per-form state of a Windows Forms window for diversity analysis.
' Tab pages, data grids, labels, buttons and radio buttons are held in WithEvents fields, so
' handler methods can bind to their events through Handles clauses. Frequency matrices, averages,
' standard deviations and comparison results are kept in class-level arrays that start as Nothing.
' They live for as long as the form instance does.
Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' The slash-separated node path ends in a slash, so a key joined onto it needs no leading
    ''' separator.
    ''' </summary>
    Private Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/"

    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

    ''' <summary>
    ''' Dim at class level makes this field Private, unlike the Friend control fields around it.
    ''' </summary>
    Dim oMessages As Common.clsMessages
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The tab control is the container for the tab pages declared below; each page is reached
    ''' through its own field.
    ''' </summary>
    Friend WithEvents TabFrequ As System.Windows.Forms.TabControl
    Friend WithEvents TabFields As System.Windows.Forms.TabPage
    Friend WithEvents DataGridMatrixOne As System.Windows.Forms.DataGrid
    Friend WithEvents GroupOneFile As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridComparisonOfDiff As System.Windows.Forms.DataGrid

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The three radio buttons are named to match the Both, Association and Correlation families of
    ''' comparison arrays declared further down.
    ''' </summary>
    Friend WithEvents rdoBoth As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAssociation As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCorrelation As System.Windows.Forms.RadioButton
    Friend WithEvents TabPageVirulenceFreguency As System.Windows.Forms.TabPage
    Friend WithEvents TabFreguencyOfPhenotypes As System.Windows.Forms.TabPage
    Friend WithEvents TabPageComparisonOfDifferentials As System.Windows.Forms.TabPage
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents GroupWithinPopulation As System.Windows.Forms.GroupBox

    Friend WithEvents TabBetweenPopulationDeversity As System.Windows.Forms.TabPage
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents TabFilesComment As System.Windows.Forms.TabPage
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents GroupBoxFilesComment As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridFilesComment As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' This grid's name pairs it with DataGridComparisonOfDiff in the same way that the SD arrays
    ''' pair with the Average arrays.
    ''' </summary>
    Friend WithEvents DataGridComparisonOfDiffSD As System.Windows.Forms.DataGrid
    Friend WithEvents Splitter6 As System.Windows.Forms.Splitter
    Friend WithEvents lblDiversityParameters As System.Windows.Forms.Label
    Friend WithEvents DataGridDiversityParameters As System.Windows.Forms.DataGrid
    Friend WithEvents cmdAverageSE As System.Windows.Forms.Button
    Friend WithEvents cmdAverage As System.Windows.Forms.Button
    Friend WithEvents cmdExel As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSh As System.Windows.Forms.Label
    Friend WithEvents lblHs As System.Windows.Forms.Label
    Friend WithEvents cmdExcel3 As System.Windows.Forms.Button
    Friend WithEvents cmdAverage2 As System.Windows.Forms.Button
    Friend WithEvents cmdAverageSE2 As System.Windows.Forms.Button
    Friend WithEvents cboListFileView As System.Windows.Forms.ComboBox
    Friend WithEvents lblTextSh1 As System.Windows.Forms.Label
    Friend WithEvents lblTextKWd As System.Windows.Forms.Label
    Friend WithEvents lblKWd As System.Windows.Forms.Label
    Friend WithEvents lblTextKWj As System.Windows.Forms.Label
    Friend WithEvents lblKWj As System.Windows.Forms.Label
    Friend WithEvents lblTextKWm As System.Windows.Forms.Label
    Friend WithEvents lblKWm As System.Windows.Forms.Label
    Friend WithEvents lblTextADWd As System.Windows.Forms.Label
    Friend WithEvents lblADWd As System.Windows.Forms.Label
    Friend WithEvents lblTextADWj As System.Windows.Forms.Label
    Friend WithEvents lblADWj As System.Windows.Forms.Label
    Friend WithEvents lblTextADWsm As System.Windows.Forms.Label
    Friend WithEvents lblADWsm As System.Windows.Forms.Label
    Friend WithEvents lblTextG As System.Windows.Forms.Label
    Friend WithEvents lblTextE As System.Windows.Forms.Label
    Friend WithEvents lblSH2 As System.Windows.Forms.Label
    Friend WithEvents lblTextSH2 As System.Windows.Forms.Label
    Friend WithEvents lblSt As System.Windows.Forms.Label
    Friend WithEvents lblTextSt As System.Windows.Forms.Label
    Friend WithEvents lblTextK As System.Windows.Forms.Label
    Friend WithEvents lblTextSh As System.Windows.Forms.Label
    Friend WithEvents lblTextSi As System.Windows.Forms.Label
    Friend WithEvents lblSi As System.Windows.Forms.Label
    Friend WithEvents lblTextHs As System.Windows.Forms.Label
    Friend WithEvents lblE As System.Windows.Forms.Label
    Friend WithEvents lblG As System.Windows.Forms.Label
    Friend WithEvents lblK As System.Windows.Forms.Label
    Friend WithEvents lblVirulenceComplexity As System.Windows.Forms.Label
    Friend WithEvents lblFreguencyOfPhenotypes As System.Windows.Forms.Label
    Friend WithEvents lblAssociation As System.Windows.Forms.Label
    Friend WithEvents lblCorrelation As System.Windows.Forms.Label
    Friend WithEvents lblBoth As System.Windows.Forms.Label
    Friend WithEvents lblFiles As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents lblSaveToFile As System.Windows.Forms.Label


    ''' <summary>
    ''' Both public fields are typed as Object, so any member call on them binds late, at run time,
    ''' and needs Option Strict Off to compile.
    ''' </summary>
    Public psbp As Object
    Public oCommon As Object
#End Region

    ' ************************ Decloration iuside of Module ***************************
    Dim sFilePath As String

    ''' <summary>
    ''' These are dynamic arrays of Common.clsFreqMatrixOne. They stay Nothing until a ReDim or an
    ''' assignment gives them elements, so reading Length or UBound before that throws.
    ''' </summary>
    Dim arrFrequency() As Common.clsFreqMatrixOne
    Dim arrFrequencyAverage() As Common.clsFreqMatrixOne
    ''' <summary>
    ''' This is a two-dimensional String array, addressed as (row, column) once it has been sized.
    ''' </summary>
    Dim arrViralenceComplexity(,) As String
    ''' <summary>
    ''' The average array and the Sd array are separate Double arrays; nothing in the declarations
    ''' ties their lengths together.
    ''' </summary>
    Dim arrVirulenceFreguencyAverage() As Double
    Dim arrVirulenceFreguencyAverageSd() As Double


    ''' <summary>
    ''' These six fields are typed as System.Array, so they can hold an array of any rank and
    ''' element type. Reading elements needs GetValue or a cast, not plain indexing. They split into
    ''' Average and SD for each of Both, Association and Correlation.
    ''' </summary>
    Dim mvarArrComparisonOfDiffBothAverage As Array
    Dim mvarArrComparisonOfDiffAssociationAverage As Array
    Dim mvarArrComparisonOfDiffCorrelationAverage As Array
    Dim mvarArrComparisonOfDiffBothSD As Array
    Dim mvarArrComparisonOfDiffAssociationSD As Array
    Dim mvarArrComparisonOfDiffCorrelationSD As Array

    ''' <summary>
    ''' These are more dynamic arrays of Common.clsFreqMatrixOne; like the ones above, they are
    ''' Nothing until sized.
    ''' </summary>
    Dim arrFrequencyTo() As Common.clsFreqMatrixOne
    Dim arrFrequencySortByFreqPhenoType() As Common.clsFreqMatrixOne
    Dim arrClasesFrequencyAverage() As clsFrequencyAverage

    ''' <summary>
    ''' This array holds clsBetweenPopulationDiversityAverage objects, whose name pairs them with
    ''' the TabBetweenPopulationDeversity page.
    ''' </summary>
    Dim arrClasesBetweenPopulationDiversity() As clsBetweenPopulationDiversityAverage
    Dim sTitleToMesegeBox As String

    ''' <summary>
    ''' This tab page field is declared outside the designer region, but as a Friend WithEvents
    ''' field it can still bind handlers through Handles clauses.
    ''' </summary>
    Friend WithEvents TabWithinPopulation As System.Windows.Forms.TabPage

End Class
