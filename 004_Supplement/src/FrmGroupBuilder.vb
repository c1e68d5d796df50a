' Holds the state of a Windows Forms window: its designer-declared controls, its working fields,
' and an XML path prefix for looking up message text. The first tab page has two group text boxes,
' a folder path box with a button, two file list boxes with four buttons between them, a tree view
' and a run button. The result pages are nested tab controls. Each leaf page declares a pair of
' DataGrid controls, one of which has a name ending in SD. The fields below the designer region
' start at their language defaults until other parts of the class assign them.
Imports System.Xml

Partial Public Class frmGroupBuilder
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The path ends in a slash, so a node name joined directly after it forms a complete path into
    ''' the messages XML.
    ''' </summary>
    Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/"
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' In designer-generated forms this container collects the non-visual components so that they
    ''' are disposed along with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods elsewhere in the partial class attach to these controls' events
    ''' through Handles clauses. The fields stay Nothing until designer initialization creates the
    ''' controls.
    ''' </summary>
    Friend WithEvents TabGroupBulder As System.Windows.Forms.TabControl
    Friend WithEvents TabGroup As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdRun As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtGroup2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtGroup1 As System.Windows.Forms.TextBox
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents lblFolder As System.Windows.Forms.Label
    Friend WithEvents cmdPath As System.Windows.Forms.Button
    Friend WithEvents txtVatPathFile As System.Windows.Forms.TextBox
    Friend WithEvents btnFromRunAll As System.Windows.Forms.Button
    Friend WithEvents btnToRunAll As System.Windows.Forms.Button
    Friend WithEvents btnFromRun As System.Windows.Forms.Button
    Friend WithEvents btnToRun As System.Windows.Forms.Button
    ''' <summary>
    ''' These two list boxes are the only list controls on the form, and the four Run buttons above
    ''' are declared next to them.
    ''' </summary>
    Friend WithEvents lstFilesToRun As System.Windows.Forms.ListBox
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmdSaveGroup As System.Windows.Forms.Button
    Friend WithEvents cmdAddGroup As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TabResult As System.Windows.Forms.TabPage
    Friend WithEvents TabBetweenPopDiv As System.Windows.Forms.TabControl
    Friend WithEvents TabNei1972 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Each result tab page from here on declares two DataGrid controls, which are the older
    ''' Windows Forms grids that bind through DataSource, and one of each pair has a name ending in
    ''' SD.
    ''' </summary>
    Friend WithEvents DataGridNei1972SD As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridNei1972 As System.Windows.Forms.DataGrid
    Friend WithEvents TabNei1973 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridNei1973SD As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridNei1973 As System.Windows.Forms.DataGrid
    Friend WithEvents TabObdefenGST As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Tab controls nest three levels deep here, with a control holding pages that each hold
    ''' another tab control of leaf pages.
    ''' </summary>
    Friend WithEvents TabDUGU As System.Windows.Forms.TabControl
    Friend WithEvents TabKWDU As System.Windows.Forms.TabPage
    Friend WithEvents TabDU As System.Windows.Forms.TabControl
    Friend WithEvents TabDUSimple As System.Windows.Forms.TabPage
    Friend WithEvents DataGridObdefenGstDUSimpleSD As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridObdefenGstDUSimple As System.Windows.Forms.DataGrid
    Friend WithEvents TabDUJaccard As System.Windows.Forms.TabPage
    Friend WithEvents DataGridObdefenGstDUJaccardSD As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridObdefenGstDUJaccard As System.Windows.Forms.DataGrid
    Friend WithEvents TabDUDice As System.Windows.Forms.TabPage
    Friend WithEvents DataGridObdefenGstDUDiceSD As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridObdefenGstDUDice As System.Windows.Forms.DataGrid
    Friend WithEvents TabKWGU As System.Windows.Forms.TabPage
    Friend WithEvents TabGU As System.Windows.Forms.TabControl
    Friend WithEvents TabGUSimple As System.Windows.Forms.TabPage
    Friend WithEvents DataGridObdefenGstGUSimpleSD As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridObdefenGstGUSimple As System.Windows.Forms.DataGrid
    Friend WithEvents TabGUJaccard As System.Windows.Forms.TabPage
    Friend WithEvents DataGridObdefenGstGUJaccardSD As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridObdefenGstGUJaccard As System.Windows.Forms.DataGrid
    Friend WithEvents TabGUDice As System.Windows.Forms.TabPage
    Friend WithEvents DataGridObdefenGstGUDiceSD As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridObdefenGstGUDice As System.Windows.Forms.DataGrid
    Friend WithEvents TabDiffAP As System.Windows.Forms.TabPage
    Friend WithEvents TabDissimilarityCoefficients As System.Windows.Forms.TabControl
    Friend WithEvents TabDiffSimple As System.Windows.Forms.TabPage
    Friend WithEvents DataGridDiffAPSimpleSD As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridDiffAPSimple As System.Windows.Forms.DataGrid
    Friend WithEvents TabDiffJaccard As System.Windows.Forms.TabPage
    Friend WithEvents DataGridDiffAPJaccardSD As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridDiffAPJaccard As System.Windows.Forms.DataGrid
    Friend WithEvents TabDiffDice As System.Windows.Forms.TabPage
    Friend WithEvents DataGridDiffAPDiceSD As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridDiffAPDice As System.Windows.Forms.DataGrid
    Friend WithEvents TabSimpson As System.Windows.Forms.TabPage
    Friend WithEvents TabDUGUSimpson As System.Windows.Forms.TabControl
    Friend WithEvents TabDUsi As System.Windows.Forms.TabPage
    Friend WithEvents DataGridSimpsonDUSD As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridSimpsonDU As System.Windows.Forms.DataGrid
    Friend WithEvents TabGUsi As System.Windows.Forms.TabPage

#End Region

    ''' <summary>
    ''' A class-level Dim is Private, so this panel is visible only inside the form's partial class
    ''' files.
    ''' </summary>
    Dim psbp As Common.ProgressStatusBarPanel
    ''' <summary>
    ''' This integer starts at 0 until the code assigns it.
    ''' </summary>
    Private fileGlobalNumber As Integer
    ''' <summary>
    ''' This flag starts at False, so any first-run handling depends on the code setting it to True
    ''' beforehand.
    ''' </summary>
    Private bFirstRun As Boolean

    ''' <summary>
    ''' Both group indices default to 0 until assigned.
    ''' </summary>
    Private iGroup1 As Integer
    Private iGroup2 As Integer

    ' Messages at XML
    Private oMessages As Common.clsMessages
    ''' <summary>
    ''' An array declared with empty parentheses has no storage and stays Nothing until it is
    ''' ReDim'd or assigned, so indexing it before then throws.
    ''' </summary>
    Private arrClasesBetweenPopulationDiversity() As Common.clsBetweenPopulationDiversityAverage
End Class
