' Writes tabular data from Windows Forms DataGrid controls or two-dimensional arrays into Excel
' worksheets through late-bound COM automation, and defines a property holder for an input file's
' names, numbers, delimiters and header options. Option Strict Off is what lets the Object-typed
' Excel, workbook and sheet variables call members that are resolved only at run time. Some export
' methods start a new Excel instance with a fresh workbook and then show it, while others write
' into a sheet the caller already holds. Apart from FilesCommentExcel, every export ends in one of
' the private setDataGrid overloads, which fill cells one at a time and set text format before
' each value.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms

Public Class clsExcel
    ''' <summary>
    ''' Prefix for message keys in the shared message store; a key name is appended to it to form
    ''' the full path.
    ''' </summary>
    Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/"
    Private oMessages As clsMessages
    Public Sub FilesCommentExcel(ByVal DataGrid1 As System.Windows.Forms.DataGrid)
        ' The shared clsMessages instance returned by getInstance is the one kept for the title
        ' lookup below.
        oMessages = New clsMessages
        oMessages = clsMessages.getInstance()
        Dim i As Integer
        Dim J As Integer
        Dim objExcel As Object
        Dim objexwb As Object
        Dim objexws As Object
        ' Starts a new Excel process through COM, and the first sheet of a new workbook receives
        ' all output.
        objExcel = CreateObject("Excel.Application")
        objexwb = objExcel.Workbooks.Add()
        objexws = objexwb.Worksheets(1)
        With objexws
            ' The sheet is named from message M115843 under the descriptive-analysis node.
            .Name = oMessages.getMessageDescription(XmlMessagesNode & "M115843", "M115843")
            ' Merges C1:O1 into one bold, bordered title cell that holds the sheet name.
            With .Range(.Cells(1, 3), .Cells(1, 15))
                .Merge()
                .Value = objexws.Name
                .HorizontalAlignment = 1
                .Font.Name = "Aerial"
                .Font.Bold = True
                .Font.Size = 10
                .BorderAround(1)
            End With
            ' DataSource is read late-bound, so its Table property must expose Columns and Rows,
            ' as a DataView does, or the loops fail at run time.
            Dim curentDataGrid As Object = DataGrid1.DataSource
            If Not DataGrid1.DataSource Is Nothing Then
                J = 0
                ' Captions go in row 4 starting at column B, so J=2 gives column 2+1+1=4 and the
                ' third caption lands in D4.
                For Each column As DataColumn In curentDataGrid.Table.Columns
                    objexws.Cells(4, J + 1 + 1).Value = column.Caption
                    J = J + 1
                Next
                i = 0
                Dim row As DataRow
                ' Row index i and field J go to cell (i+5, J+2), so the first field of the first
                ' data row lands in B5.
                For Each row In curentDataGrid.table.rows
                    Dim o = row.ItemArray.Length - 1
                    J = 0
                    While J <= o
                        objexws.Cells(i + 1 + 4, J + 1 + 1).Value = row.Item(J)
                        J = J + 1
                    End While
                    i = i + 1
                Next
            End If
            curentDataGrid = Nothing
        End With
        ' Excel is shown and the local reference is dropped, and the workbook stays open for the
        ' user because nothing here saves or closes it.
        objExcel.Visible = True
        objExcel = Nothing
    End Sub

    Public Sub setDataGridToExcel(ByVal arrDataGrid As Array, ByVal offSetRows As Integer, ByVal offSetColumns As Integer)
        ' A null array exits before Excel is started.
        If IsNothing(arrDataGrid) Then Return
        Dim objExcel As Object
        Dim objexwb As Object
        Dim objexws As Object
        objExcel = CreateObject("Excel.Application")
        objexwb = objExcel.Workbooks.Add()
        objexws = objexwb.Worksheets(1)
        ' Resolves to the Array overload of setDataGrid, where the offsets are 1-based Excel row
        ' and column numbers and no header row is written.
        setDataGrid(arrDataGrid, offSetRows, offSetColumns, objexws)
        objExcel.Visible = True
        objExcel = Nothing
    End Sub

    ''' <summary>
    ''' The array must be two-dimensional because GetLength(1) is read, and element (i, j) goes to
    ''' row offSetRows+i and column offSetColumns+j, so with offsets 2 and 3 element (0,0) lands in
    ''' C2.
    ''' </summary>
    Private Sub setDataGrid(ByVal curentDataGrid As Array, ByVal offSetRows As Integer, ByVal offSetColumns As Integer, ByVal objSheet As Object)
        Dim i, j As Integer
        With objSheet
            For i = 0 To curentDataGrid.GetLength(0) - 1
                For J = 0 To curentDataGrid.GetLength(1) - 1
                    ' Setting text format first keeps Excel from converting values such as
                    ' numeric-looking codes or dates.
                    .Cells(offSetRows + i, J + offSetColumns).NumberFormat = "@"
                    .Cells(offSetRows + i, J + offSetColumns).Value = curentDataGrid(i, J)
                Next J
            Next i
        End With
    End Sub

    ''' <summary>
    ''' Writes into a sheet the caller supplies, so the caller owns the Excel instance, and the
    ''' sheet is renamed and titled before the grid is copied with its captions at row offSetRows-1.
    ''' </summary>
    Public Sub setDataGridToExcel(ByVal arrDataGrid As System.Windows.Forms.DataGrid, ByVal offSetRows As Integer, ByVal offSetColumns As Integer, ByVal objSheet As Object, ByVal sTitle As String)
        If IsNothing(arrDataGrid) Then Return
        Dim sSheetName As String
        With objSheet
            ' Excel limits sheet names to 31 characters, so a longer title keeps only its first 30
            ' characters: a 40-character title is cut to 30, while one of exactly 31 is used
            ' whole.
            If sTitle.Length > 31 Then
                sSheetName = sTitle.Substring(0, 30)
            Else
                sSheetName = sTitle
            End If
            .Name = sSheetName
            ' The merged C1:O1 title shows the full title even when the sheet name was shortened.
            With .Range(.Cells(1, 3), .Cells(1, 15))
                .Merge()
                .Value = sTitle
                .HorizontalAlignment = 1
                .Font.Name = "Aerial"
                .Font.Bold = True
                .Font.Size = 10
                .BorderAround(1)
            End With
        End With
        ' Because arrDataGrid is a DataGrid here, this call reaches the DataGrid overload, which
        ' needs offSetRows of at least 2 for its caption row.
        setDataGrid(arrDataGrid, offSetRows, offSetColumns, objSheet)
    End Sub

    ''' <summary>
    ''' Lays out two grids on one caller-supplied sheet, the first starting at column A and the
    ''' second further down under a label, and both title cells reuse the sheet's current name.
    ''' </summary>
    Public Sub setDistanceParametersBetweenSamples(ByVal arrDataGrid As DataGrid, ByVal arrDataGridSD As DataGrid, ByVal objSheet As Object)
        Dim iDataGridLengthFirst As Integer
        Dim sMessage As String = "MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/"

        If IsNothing(arrDataGrid) Then Exit Sub

        oMessages = Common.clsMessages.getInstance

        With objSheet
            With .Range(.Cells(1, 3), .Cells(1, 15))
                .Merge()
                .Value = objSheet.Name
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With

            ' The range runs from C3 back to B3, so the merged cell is B3:C3.
            With .Range(.Cells(3, 3), .Cells(3, 2))
                .Merge()
                .Value = objSheet.Name
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
        End With

        ' The first grid's data starts at row 5, which puts its captions in row 4 just below the
        ' row-3 label.
        iDataGridLengthFirst = 5
        setDataGrid(arrDataGrid, iDataGridLengthFirst, 1, objSheet)

        ' The second grid starts five rows after the first grid's last row, so with 10 rows the
        ' first grid fills rows 5 to 14 and the second starts at row 20, with its label at row 18
        ' and its captions at row 19.
        iDataGridLengthFirst = iDataGridLengthFirst + arrDataGrid.DataSource.table.rows.count
        iDataGridLengthFirst = iDataGridLengthFirst + 5

        With objSheet
            ' The label sits in the merged B:C cells two rows above the second grid's data, one
            ' row above its captions.
            With .Range(.Cells(iDataGridLengthFirst - 2, 3), .Cells(iDataGridLengthFirst - 2, 2))
                .Merge()
                .Value = "Standard Error"
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
        End With

        setDataGrid(arrDataGridSD, iDataGridLengthFirst, 1, objSheet)
    End Sub

    ''' <summary>
    ''' Captions go in row offSetRows-1 and each row's fields follow from row offSetRows on,
    ''' starting at column offSetColumns, while a null DataSource writes nothing at all.
    ''' </summary>
    Private Sub setDataGrid(ByVal curentDataGrid As System.Windows.Forms.DataGrid, ByVal offSetRows As Integer, ByVal offSetColumns As Integer, ByVal objSheet As Object)
        Dim i, J As Integer
        Dim curentTable As Object = curentDataGrid.DataSource
        If Not curentDataGrid.DataSource Is Nothing Then
            J = 0
            For Each column As DataColumn In curentTable.Table.Columns
                objSheet.Cells(offSetRows - 1, J + offSetColumns).NumberFormat = "@"
                objSheet.Cells(offSetRows - 1, J + offSetColumns).Value = column.Caption
                J = J + 1
            Next
            i = 0
            Dim row As DataRow
            For Each row In curentTable.table.rows
                ' The field count is read from each row's own ItemArray, so every field of every
                ' row is written.
                Dim o = row.ItemArray.Length - 1
                J = 0
                While J <= o
                    objSheet.Cells(offSetRows + i, J + offSetColumns).NumberFormat = "@"
                    objSheet.Cells(offSetRows + i, J + offSetColumns).Value = row.Item(J)
                    J = J + 1
                End While
                i = i + 1
            Next
        End If
        curentTable = Nothing
    End Sub
End Class
''' <summary>
''' Holds filename, path and comment
''' </summary>
Public Class clsFileProperty
    ''' <summary>
    ''' Group name and number are only stored and returned, and no check ties them to the per-group
    ''' or global file numbers.
    ''' </summary>
    Private mvarGroupName As String
    Private mvarGroupNumber As Integer
    ''' <summary>
    ''' Number of the file in Group (1 based)
    ''' </summary>
    Private mvarFileGroupNumber As Integer
    Private mvarFileGlobalNumber As Integer
    Private mvarFileName As String
    Private mvarFileType As String
    ''' <summary>
    ''' Delimiters and the two header flags below are kept exactly as given, since no property
    ''' validates or normalizes its value.
    ''' </summary>
    Private mvarRowDelimiter As String
    Private mvarColumnDelimiter As String
    Private mvarFilePath As String
    Private mvarFileComment As String
    Private mvarFirstRowAsHeader As Boolean
    Private mvarFirstColumnAsRowName As Boolean

    Public Property FileGlobalNumber() As Integer
        Get
            Return mvarFileGlobalNumber
        End Get
        Set(ByVal Value As Integer)
            mvarFileGlobalNumber = Value
        End Set
    End Property
    Public Property FileGroupNumber() As Integer
        Get
            Return mvarFileGroupNumber
        End Get
        Set(ByVal Value As Integer)
            mvarFileGroupNumber = Value
        End Set
    End Property
    Public Property GroupNumber() As Integer
        Get
            Return mvarGroupNumber
        End Get
        Set(ByVal Value As Integer)
            mvarGroupNumber = Value
        End Set
    End Property
    Public Property GroupName() As String
        Get
            Return mvarGroupName
        End Get
        Set(ByVal Value As String)
            mvarGroupName = Value
        End Set
    End Property
    Public Property FilePath() As String
        Get
            Return mvarFilePath
        End Get
        Set(ByVal Value As String)
            mvarFilePath = Value
        End Set
    End Property
    Public Property FileName() As String
        Get
            Return mvarFileName
        End Get
        Set(ByVal Value As String)
            mvarFileName = Value
        End Set
    End Property
    Public Property FileType() As String
        Get
            Return mvarFileType
        End Get
        Set(ByVal Value As String)
            mvarFileType = Value
        End Set
    End Property
    Public Property RowDelimiter() As String
        Get
            Return mvarRowDelimiter
        End Get
        Set(ByVal Value As String)
            mvarRowDelimiter = Value
        End Set
    End Property

    Public Property ColumnDelimiter() As String
        Get
            Return mvarColumnDelimiter
        End Get
        Set(ByVal Value As String)
            mvarColumnDelimiter = Value
        End Set
    End Property
    Public Property FileComment() As String
        Get
            Return mvarFileComment
        End Get
        Set(ByVal Value As String)
            mvarFileComment = Value
        End Set
    End Property

    Public Property FirstRowAsHeader() As Boolean
        Get
            Return mvarFirstRowAsHeader
        End Get
        Set(ByVal Value As Boolean)
            mvarFirstRowAsHeader = Value
        End Set
    End Property

    Public Property FirstColumnAsRowName() As Boolean
        Get
            Return mvarFirstColumnAsRowName
        End Get
        Set(ByVal Value As Boolean)
            mvarFirstColumnAsRowName = Value
        End Set
    End Property
End Class
