' Holds the state of a data-entry form: fixed message text and a message-node path, frequency and
' phenotype result arrays, hashtables, collections of tab pages, run flags, and designer controls
' for a grid, a button and a tab page.
Option Strict Off
Option Explicit On
Imports Common

Partial Public Class frmDataEntry
	Inherits System.Windows.Forms.Form
#Region " Constants & Private Variables "
    Private Const DifferentialAssigmentProblemMoveCount As Integer = 10

    Private Const DIF_COL_ERROR As String = "Number of columns is not equal for two original data."

    ''' <summary>
    ''' Slash-separated node path that ends in a separator.
    ''' </summary>
    Private Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/"

    Private oMessages As clsMessages

#End Region

#Region " Customs Properties "

#End Region

#Region " Windows Form Designer generated code "

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	
    Friend WithEvents DataGridSimpsonGU As System.Windows.Forms.DataGrid
#End Region

#Region " Public property "

	''' <summary>
	''' Both names are typed Object, so with Option Strict Off any member call on them is resolved
	''' only at run time.
	''' </summary>
	Public psbp, oCommon As Object

#End Region

#Region " Private variables "

    Private sFilePath As String
    ''' <summary>
    ''' Starts as Nothing until a Hashtable instance is assigned.
    ''' </summary>
    Private myHT As Hashtable
    Private bRunOneFile As Boolean
    Private bKbIndex As Boolean

    ''' <summary>
    ''' The arrays here are declared without bounds, so each stays Nothing until it is ReDim'd or
    ''' assigned.
    ''' </summary>
    Private arrFrequency() As clsFreqMatrixOne
    ''' <summary>
    ''' A two-dimensional string array, indexed by row and column.
    ''' </summary>
    Private arrVirulenceComplexity(,) As String

    Private arrVirulenceFreguency() As Double

    Private arrDissimilarityArray(,) As String
    Private arrDissimilarityArray1(,) As String

    Private arrFrequencyTo() As clsFreqMatrixOne
    Private arrFrequencySortByFreqPhenoType() As clsFreqMatrixOne

    Private arrclsPhenotypeAccrossAll() As clsPhenotypeAccrossAll

    Private oCommonFunction As clsCommonFunction

    'Accross all variables
    Private hAccrossAll As Hashtable

    'Comparison of individuals all variables
    Private hComparisonOfDeffData As Hashtable
    Private hComparisonOfIndividualsData As Hashtable

    Private arrClasesFrequency() As clsFreguency
    Private arrDiversityParametersName() As String


    'Tabs in form
    Private cTab As Collection

    'Hide show tabs in between population diversity
    Private cTabBetweenPopDiv As Collection
    ''' <summary>
    ''' A separate collection from cTabBetweenPopDiv and cTabBetweenKB, so each group of tabs can be
    ''' held apart.
    ''' </summary>
    Private cTabBetweenKW As Collection
    Private cTabBetweenKB As Collection

    Private arrGrid(,) As String

    'TitleToMesegeBox
    Private sTitleToMesegeBox As String

    'Local object
    Private oBetweenPopulationDiversity As clsBetweenPopulationDiversity
#End Region

    Friend WithEvents cmdRunOneFile As System.Windows.Forms.Button
    Friend WithEvents TabWithinPopulation As System.Windows.Forms.TabPage

End Class
