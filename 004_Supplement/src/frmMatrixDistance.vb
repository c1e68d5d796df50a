' Declares the controls and private state of a Windows Forms form, as one part of a partial class
' whose declarations the compiler merges with any other part of the same class. The controls are
' labels, check boxes, text boxes, tab controls with their tab pages, DataGrid result grids and a
' folder dialog. Their names pair check boxes with tab pages and result grids for Euclid,
' Manhattan, Bray-Curtis and General Jaccard variants. No field here has an initializer, so each
' holds Nothing until other code assigns it, and reading one before that raises a
' NullReferenceException.
Partial Public Class frmMatrixDistance
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared Friend WithEvents, so code in the same assembly can reach it, and
    ''' methods in any part of this class can bind to its events with Handles clauses; assigning a
    ''' new instance to the field rebinds those handlers automatically.
    ''' </summary>
    Friend WithEvents lblADW As System.Windows.Forms.Label
    Friend WithEvents lblADWAssigmentProblem As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' A GroupBox only visually groups the controls it holds, and check boxes placed in it stay
    ''' independent of each other, unlike radio buttons.
    ''' </summary>
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents lblKWKBBrayCurtisForNormalizedData As System.Windows.Forms.Label
    Friend WithEvents lblADWKBBrayCurtisForNormalizedData As System.Windows.Forms.Label
    Friend WithEvents lblKWKBBrayCurtis As System.Windows.Forms.Label
    Friend WithEvents lblADWKBBrayCurtis As System.Windows.Forms.Label
    Friend WithEvents lblADWKBGeneralJaccardForNormalizedData As System.Windows.Forms.Label
    Friend WithEvents lblKWKBGeneralJaccardForNormalizedData As System.Windows.Forms.Label
    Friend WithEvents lblADWKBGeneralJaccard As System.Windows.Forms.Label
    Friend WithEvents lblKWKBGeneralJaccard As System.Windows.Forms.Label
    Friend WithEvents TabBrayCurtisKB As System.Windows.Forms.TabPage
    Friend WithEvents TabGeneralJaccardKB As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The check box names match tab pages with the same suffixes (BrayCurtis,
    ''' BrayCurtisNormalized, GeneralJaccard, GeneralJaccardNormalized); a change to one set of
    ''' names usually needs the matching change to the other.
    ''' </summary>
    Friend WithEvents ChkBrayCurtis As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBrayCurtisNormalized As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGeneralJaccardNormalized As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGeneralJaccard As System.Windows.Forms.CheckBox
    Friend WithEvents TabBrayCurtisNormalizedKB As System.Windows.Forms.TabPage
    Friend WithEvents TabGeneralJaccardNormalizedKB As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A TextBox holds its value as a String, so any numeric use of these counts needs an explicit
    ''' conversion, and empty or non-numeric text will fail that conversion.
    ''' </summary>
    Friend WithEvents txtColKeyCount As System.Windows.Forms.TextBox
    Friend WithEvents txtAllColKeyCount As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the key count boxes, txtIteration and txtL hold String text; they sit beside check
    ''' boxes ChkL, ChkDkm and ChkDkmNornalazid, whose suffixes repeat in the tab pages and grids
    ''' below.
    ''' </summary>
    Friend WithEvents txtIteration As System.Windows.Forms.TextBox
    Friend WithEvents txtL As System.Windows.Forms.TextBox
    Friend WithEvents ChkL As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDkm As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDkmNornalazid As System.Windows.Forms.CheckBox
    Friend WithEvents TabL As System.Windows.Forms.TabPage
    Friend WithEvents TabDkm As System.Windows.Forms.TabPage
    Friend WithEvents TabDkmNornalazid As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Each of these TabControl fields has its own L, Dkm and DkmN grids, so keeping the three
    ''' suffixes in step across metrics avoids a grid being left without its sibling tabs.
    ''' </summary>
    Friend WithEvents TabCorectionEuclid As System.Windows.Forms.TabControl
    ''' <summary>
    ''' These use the legacy System.Windows.Forms.DataGrid rather than DataGridView, so they are
    ''' filled through DataSource or SetDataBinding and draw their own column styles.
    ''' </summary>
    Friend WithEvents DataGridResultEuclidKBMarL As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultEuclidKBMarDkm As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultEuclidKBMarDkmN As System.Windows.Forms.DataGrid
    Friend WithEvents TabCorectionManhattan As System.Windows.Forms.TabControl
    Friend WithEvents DataGridResultManhattanKBMarL As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultManhattanKBMarDkm As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultManhattanKBMarDkmN As System.Windows.Forms.DataGrid
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Bray-Curtis and General Jaccard each have a plain and an N tab control, mirrored by the
    ''' NorData grids that follow.
    ''' </summary>
    Friend WithEvents TabCorectionBrayCurtis As System.Windows.Forms.TabControl
    Friend WithEvents TabCorectionBrayCurtisN As System.Windows.Forms.TabControl
    Friend WithEvents TabCorectionGeneralJacaard As System.Windows.Forms.TabControl
    Friend WithEvents TabCorectionGeneralJacaardN As System.Windows.Forms.TabControl
    Friend WithEvents DataGridResultBrayCurtisKBMarL As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultBrayCurtisKBMarDkm As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultBrayCurtisKBMarDkmN As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultGeneralJaccardKBMarL As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultGeneralJaccardKBMarDkm As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultGeneralJaccardKBMarDkmN As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultGeneralJaccardNorDataKBMarL As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultGeneralJaccardNorDataKBMarDkm As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultGeneralJaccardNorDataKBMarDkmN As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultBrayCurtisNorDataKBMarL As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultBrayCurtisNorDataKBMarDkm As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultBrayCurtisNorDataKBMarDkmN As System.Windows.Forms.DataGrid
    Friend WithEvents TabManhattanL As System.Windows.Forms.TabPage
    Friend WithEvents TabManhattanDkm As System.Windows.Forms.TabPage
    Friend WithEvents TabManhattanDkmNor As System.Windows.Forms.TabPage
    Friend WithEvents TabManhattan As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The KB grids here carry no L, Dkm or DkmN suffix, so they stand apart from the per-suffix
    ''' grids above.
    ''' </summary>
    Friend WithEvents DataGridResultManhattanKB As System.Windows.Forms.DataGrid
    Friend WithEvents TabEucid As System.Windows.Forms.TabPage
    Friend WithEvents DataGridResultEuclidKB As System.Windows.Forms.DataGrid
    Friend WithEvents TabBrayCurtis As System.Windows.Forms.TabPage
    Friend WithEvents DataGridBrayCurtisKB As System.Windows.Forms.DataGrid
    Friend WithEvents TabBrayCurtisN As System.Windows.Forms.TabPage
    Friend WithEvents DataGridBrayCurtisNorDataKB As System.Windows.Forms.DataGrid
    Friend WithEvents TabGeneralJacaard As System.Windows.Forms.TabPage
    Friend WithEvents DataGridGeneralJaccardKB As System.Windows.Forms.DataGrid
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridGeneralJaccardNorDataKB As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' The KWDU and KWGU grids split across the TabDU and TabGU tab controls, each holding one grid
    ''' per metric in plain and Nor forms.
    ''' </summary>
    Friend WithEvents DataGridResultEuclidKWDU As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultManhattanKWDU As System.Windows.Forms.DataGrid
    Friend WithEvents TabDU As System.Windows.Forms.TabControl
    Friend WithEvents TabGU As System.Windows.Forms.TabControl
    Friend WithEvents DataGridResultManhattanKWGU As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultEuclidKWGU As System.Windows.Forms.DataGrid
    Friend WithEvents TabKWDU As System.Windows.Forms.TabPage
    Friend WithEvents TabKWGU As System.Windows.Forms.TabPage
    Friend WithEvents TabManhattanKWDU As System.Windows.Forms.TabPage
    Friend WithEvents TabEuclidKWDU As System.Windows.Forms.TabPage
    Friend WithEvents TabManhattanKWGU As System.Windows.Forms.TabPage
    Friend WithEvents TabEuclidKWGU As System.Windows.Forms.TabPage
    Friend WithEvents TabBrayCurtisKWDU As System.Windows.Forms.TabPage
    Friend WithEvents TabBrayCurtisNormalizedKWDU As System.Windows.Forms.TabPage
    Friend WithEvents TabGeneralJaccardKWDU As System.Windows.Forms.TabPage
    Friend WithEvents TabGeneralJaccardNormalizedKWDU As System.Windows.Forms.TabPage
    Friend WithEvents TabBrayCurtisKWGU As System.Windows.Forms.TabPage
    Friend WithEvents TabBrayCurtisNormalizedKWGU As System.Windows.Forms.TabPage
    Friend WithEvents TabGeneralJaccardKWGU As System.Windows.Forms.TabPage
    Friend WithEvents TabGeneralJaccardNormalizedKWGU As System.Windows.Forms.TabPage
    Friend WithEvents DataGridResultBrayCurtisKWDU As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultBrayCurtisNorKWDU As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultGeneralJaccardKWDU As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultGeneralJaccardNorKWDU As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultBrayCurtisKWGU As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultBrayCurtisNorKWGU As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridResultGeneralJaccardKWGU As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' A FolderBrowserDialog returns its choice through SelectedPath only after ShowDialog returns
    ''' DialogResult.OK; on cancel SelectedPath keeps its previous value.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents DataGridResultGeneralJaccardNorKWGU As System.Windows.Forms.DataGrid

#Region "Fields"
    ''' <summary>
    ''' Holds a path as a String; it is Nothing until assigned, so string operations on it need a
    ''' prior check or assignment.
    ''' </summary>
    Private sFilePath As String
    ''' <summary>
    ''' A non-generic Hashtable stores keys and values as Object, so reads need casts; Add with an
    ''' existing key throws ArgumentException, while the indexer setter overwrites the old value.
    ''' </summary>
    Private myHT As Hashtable
    ''' <summary>
    ''' Microsoft.VisualBasic.Collection indexes from 1, not 0, and adding an item under a string
    ''' key that is already present throws an ArgumentException.
    ''' </summary>
    Private cTab As Collection
    Private cTabKB As Collection
    Private cTabKW As Collection
    ''' <summary>
    ''' Holds an instance of Common.clsCommonFunction, which is Nothing until created, so any call
    ''' through it needs an assignment first.
    ''' </summary>
    Private oCommonFunction As Common.clsCommonFunction
    ''' <summary>
    ''' Shares the non-generic Hashtable rules of myHT: Object keys and values, and an exception on
    ''' a duplicate Add.
    ''' </summary>
    Private hTableDF As Hashtable
    ''' <summary>
    ''' Declared as the abstract System.Array type, so neither rank nor element type is fixed here;
    ''' elements are read through GetValue and SetValue or late binding, and indexes follow the
    ''' bounds the array was created with.
    ''' </summary>
    Private mvarArrSumMatrixDistance As Array
    ''' <summary>
    ''' Same System.Array typing as mvarArrSumMatrixDistance, so GetLength and GetUpperBound, not
    ''' the declaration, give its shape.
    ''' </summary>
    Private mvarArrKeysNotOne As Array

#End Region
End Class
