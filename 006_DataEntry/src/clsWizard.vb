Imports System.Xml
Imports Common.clsCommonFunction

''' <summary>
''' The settings of one data file, gathered by frmWizard and kept by frmDataEntry: where the file
''' is, the type of its values and the rules a value must follow. frmReplace and frmFillEmptyCell
''' check their values with IsValidValue.
''' </summary>
Public Class clsWizard
    Private oCommonFunction As New clsCommonFunction

    ''' <summary>
    ''' Full path of the data file; it need not exist until the grid is saved.
    ''' </summary>
    Public Property FilePath As String = ""
    ''' <summary>
    ''' DATATYPE, one of clsCommonFunction.eDataType.
    ''' </summary>
    Public Property DataType As Integer = eDataType.Binary
    Public Property Rows As Integer
    ''' <summary>
    ''' The names of COLOMNNAME without its leading row-name entry: one a column for Regular and
    ''' Binary data, one a locus of the code for the coded types.
    ''' </summary>
    Public Property ColumnNames As String() = {}
    Public Property DifferentialSetFilePath As String = ""
    Public Property MinValue As String = ""
    Public Property MaxValue As String = ""
    Public Property CutOffValue As String = ""
    Public Property Comment As String = ""

    ''' <summary>
    ''' Octal, letter code, binary-decimal, N-decimal and reverse octal data keep one code a row.
    ''' </summary>
    Public ReadOnly Property IsCoded() As Boolean
        Get
            Return DataType <> eDataType.Regular AndAlso DataType <> eDataType.Binary
        End Get
    End Property

    ''' <summary>
    ''' ".rat" for resistance data, ".vat" for virulence data, by the type of data the main window
    ''' gave Common's messages.
    ''' </summary>
    Public Shared ReadOnly Property FileExtension() As String
        Get
            If clsMessages.getInstance.common.TypeOfData = "Resistance" Then Return ".rat"
            Return ".vat"
        End Get
    End Property

    ''' <summary>
    ''' Fills the settings from an existing data file through Common's readers.
    ''' </summary>
    Public Sub Read(ByVal sFilePath As String)
        Dim xmlDoc As New XmlDocument
        FilePath = sFilePath
        With oCommonFunction
            DataType = CInt(.getDataType(sFilePath))
            Rows = CInt(.getRowsCount(sFilePath))
            ColumnNames = .getColomnNameForCoding(sFilePath).Split(","c).Skip(1).ToArray
            MinValue = .getMinValue(sFilePath)
            MaxValue = .getMaxValue(sFilePath)
            CutOffValue = .getCutOffValue(sFilePath)
            Comment = .getFileComment(sFilePath)
        End With
        xmlDoc.Load(sFilePath)
        DifferentialSetFilePath = xmlDoc.SelectSingleNode("DATA/PARAMETRS/DIFFERENTIALSETFILEPATH").InnerText
    End Sub

    ''' <summary>
    ''' Binary: 0 or 1. Octal and reverse octal: digits 0 to 7. Letter code: the letters B to T
    ''' that getAllowChar allows. Binary-decimal and N-decimal: digits. Regular: a number within
    ''' MinValue and MaxValue when they are set.
    ''' </summary>
    Public Function IsValidValue(ByVal sValue As String) As Boolean
        Dim dValue As Double
        If sValue = "" Then Return False
        Select Case DataType
            Case eDataType.Binary
                Return sValue = "0" OrElse sValue = "1"
            Case eDataType.Octal, eDataType.ReverseOctal
                Return sValue.All(Function(c) c >= "0"c AndAlso c <= "7"c)
            Case eDataType.Hexadecimal
                Return sValue.All(Function(c) oCommonFunction.getAllowChar(AscW(c)))
            Case eDataType.BinaryDecimal, eDataType.NDecimal
                Return sValue.All(Function(c) Char.IsDigit(c))
            Case Else
                If Not Double.TryParse(sValue, dValue) Then Return False
                If MinValue <> "" AndAlso dValue < CDbl(MinValue) Then Return False
                If MaxValue <> "" AndAlso dValue > CDbl(MaxValue) Then Return False
                Return True
        End Select
    End Function
    ''' <summary>
    ''' A whole number of at least 1: a count of rows, columns or resamples.
    ''' </summary>
    Friend Shared Function IsCount(ByVal sValue As String) As Boolean
        Return IsNumeric(sValue) AndAlso Val(sValue) >= 1 AndAlso Val(sValue) = Int(Val(sValue))
    End Function
    ''' <summary>
    ''' As IsValidValue, telling the user in a message box titled sTitle when the value is refused.
    ''' </summary>
    Public Function IsValidValue(ByVal sValue As String, ByVal sTitle As String) As Boolean
        If IsValidValue(sValue) Then Return True
        MsgBox(clsMessages.getInstance.getMessageDescription("MESSAGES/FORMSMESSAGES/DATAENTRY/M200550", "The value does not fit the data type."), MsgBoxStyle.Critical, sTitle)
        Return False
    End Function
End Class
