' Exports diversity-analysis results to Excel through late-bound COM automation, so Excel must be
' installed and the project compiled with Option Strict Off for the Object-typed calls to resolve
' at run time. Most public methods start Excel, add a workbook and fill one or more worksheets
' with headings, grid contents or computed matrices. Some also add charts. They then make Excel
' visible and drop their reference, which leaves the user with the open workbook. Grid contents
' all go through the private setDataGrid, which writes column captions one row above the given
' start row and the data rows below it. Headings come from the shared Common.clsMessages instance
' by path prefix plus key code, and comparison values are formatted by OneZeroFormat.
Imports System.Windows.Forms

Public Class clsExcel

#Region " public variable"
    ''' <summary>
    ''' Shared message source for headings and sheet names. Each method that uses it assigns it from
    ''' Common.clsMessages.getInstance before its first lookup, so whatever it held from an earlier
    ''' call does not matter.
    ''' </summary>
    Dim oMessages As Common.clsMessages
#End Region
    ''' <summary>
    ''' Created with the class and used only by OneZeroFormat, which forwards matrix values to it
    ''' for formatting.
    ''' </summary>
    Dim oCommonFunction As New Common.clsCommonFunction

#Region " Diversity analysis"

    ''' <summary>
    ''' Writes frequencies of phenotypes in excel
    ''' </summary>
    ''' <param name="cFileProperty"></param>
    ''' <param name="DataGridMatrixOne"></param>
    ''' <param name="DataViralenceComplexity"></param>
    ''' <param name="DataViralenceComplexityAverage"></param>
    Public Sub setPhenotypeFrequencies(ByVal cFileProperty As Common.clsFileProperty, ByVal DataGridMatrixOne As DataGrid, ByVal DataViralenceComplexity As DataGrid, ByVal DataViralenceComplexityAverage As DataGrid) 'Writes frequencies of phenotypes in excel
        ' Lays out one sheet in this order: title, file path and a subtitle in rows 1, 3 and 5,
        ' then the first grid, then a second subtitle row with two grids side by side below it.
        ' Each block's start row is computed from the rows the previous block used.
        Dim objExcel As Object
        Dim objWorkBook As Object
        Dim objWorkSheet As Object
        Dim sTitle As String
        ' Path prefix of the message keys for this form. Each lookup appends a key code and passes
        ' the bare code as the second argument.
        Dim sMessage As String = "MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/"
        Dim iOffSet As Integer

        ' A new workbook always has at least one worksheet, so Worksheets(1) exists here without
        ' resizing the workbook.
        objExcel = CreateObject("Excel.Application")
        objWorkBook = objExcel.Workbooks.Add
        objWorkSheet = objWorkBook.Worksheets(1)

        oMessages = New Common.clsMessages
        ' All lookups in this method run on the shared instance returned here.
        oMessages = Common.clsMessages.getInstance
        ' This first title serves both as the sheet name and as the row-1 heading.
        sTitle = oMessages.getMessageDescription(sMessage & "M115432", "M115432")
        With objWorkSheet
            ' Excel rejects sheet names longer than 31 characters or containing characters such as
            ' : \ / ? * [ ], so the message text must meet those rules or this assignment raises
            ' an error.
            .Name = sTitle
            ' The heading is merged before its Value is set, so the text sits in one wide cell.
            ' The later headings use the same span, so they line up over data that starts in
            ' column C.
            With .Range(.Cells(1, 3), .Cells(1, 15)) 'three to fifteen
                .Merge()
                .Value = sTitle
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
            With .Range(.Cells(3, 3), .Cells(3, 15)) 'three to fifteen
                .Merge()
                .Value = cFileProperty.FilePath
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With

            sTitle = oMessages.getMessageDescription(sMessage & "M112500", "M112500")
            With .Range(.Cells(5, 3), .Cells(5, 15)) 'three to fifteen
                .Merge()
                .Value = sTitle
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
            ' setDataGrid writes captions one row above its start row. A start of 8 therefore puts
            ' captions in row 7 and leaves row 6 empty under the row-5 subtitle.
            iOffSet = 8 ' 4 + 5 -1
            setDataGrid(DataGridMatrixOne, iOffSet, 3, objWorkSheet)

            ' The next block is placed below the last data row. With 10 rows, data fills rows 8 to
            ' 17, and 8 + 10 + 3 = 21 puts the next subtitle after three empty rows. This
            ' late-bound read needs a non-Nothing DataSource that exposes Table.
            iOffSet += DataGridMatrixOne.DataSource.table.rows.count
            iOffSet += 3

            sTitle = oMessages.getMessageDescription(sMessage & "M112600", "M112600")
            With .Range(.Cells(iOffSet, 3), .Cells(iOffSet, 15)) 'three to fifteen
                .Merge()
                .Value = sTitle
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
            ' Two rows further down (row 23 in the example) sit the two side-by-side subtitles.
            iOffSet += 2

            sTitle = oMessages.getMessageDescription(sMessage & "M115395", "M115395")
            ' The left subtitle heads the grid placed at column 3 below. The right one, at columns
            ' 13 to 15, heads the grid placed at column 11.
            With .Range(.Cells(iOffSet, 3), .Cells(iOffSet, 5)) 'three to five
                .Merge()
                .Value = sTitle
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With

            sTitle = oMessages.getMessageDescription(sMessage & "M115396", "M115396")
            With .Range(.Cells(iOffSet, 13), .Cells(iOffSet, 15)) 'thirteen to fifteen
                .Merge()
                .Value = sTitle
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
            ' Grids start two rows below the subtitles (row 25 in the example), so their captions
            ' land in the row between them (row 24).
            iOffSet += 2

            ' Both grids share a start row, and the left one is written first. It has columns 3 to
            ' 10 to itself before the right grid begins at column 11, so it fits only if it has at
            ' most eight columns.
            setDataGrid(DataViralenceComplexityAverage, iOffSet, 3, objWorkSheet)
            setDataGrid(DataViralenceComplexity, iOffSet, 11, objWorkSheet)
        End With

        ' Showing Excel hands the unsaved workbook to the user. The reference is then dropped, and
        ' the visible application stays open.
        objExcel.Visible = True
        objExcel = Nothing
    End Sub

    ''' <summary>
    ''' Exports one grid to a fresh workbook at the caller's position. offSetRows must be at least 2
    ''' because captions go to row offSetRows - 1 and Excel rows start at 1. A Nothing grid returns
    ''' before Excel is started.
    ''' </summary>
    Public Sub setDataGridToExcel(ByVal arrDataGrid As DataGrid, ByVal offSetRows As Integer, ByVal offSetColumns As Integer)
        If IsNothing(arrDataGrid) Then Exit Sub
        Dim objExcel As Object
        Dim objWorkBook As Object, objWorkSheet As Object
        objExcel = CreateObject("Excel.Application")
        objWorkBook = objExcel.Workbooks.Add
        objWorkSheet = objWorkBook.Worksheets(1)

        setDataGrid(arrDataGrid, offSetRows, offSetColumns, objWorkSheet) 'Some offset ie. offsetrows and offsetcolumns

        objExcel.Visible = True
        objExcel = Nothing
    End Sub

    ''' <summary>
    ''' Writes a titled grid into a sheet the caller already holds; it neither starts Excel nor
    ''' changes visibility. The title goes two rows above the data in columns B to F, whatever
    ''' offSetColumns is, so offSetRows must be at least 3. The captions fill the row between title
    ''' and data.
    ''' </summary>
    Public Sub setDataGridToExcel(ByVal arrDataGrid As DataGrid, ByVal offSetRows As Integer, ByVal offSetColumns As Integer, ByVal objSheet As Object, ByVal sTitle As String)
        If IsNothing(arrDataGrid) Then Exit Sub

        With objSheet
            With .Range(.Cells(offSetRows - 2, 2), .Cells(offSetRows - 2, 6))
                .Merge()
                .Value = sTitle
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
        End With
        setDataGrid(arrDataGrid, offSetRows, offSetColumns, objSheet) 'Some offset ie. offsetrows and offsetcolumns
    End Sub

    ''' <summary>
    ''' Shared writer for grid contents. Captions go in row offSetRows - 1 and data row i in row
    ''' offSetRows + i, each starting at column offSetColumns. For offsets (8, 3), captions fill row
    ''' 7 from column C and the first data row is row 8. The DataSource is read late-bound and must
    ''' expose a Table; a Nothing DataSource writes nothing.
    ''' </summary>
    Private Sub setDataGrid(ByVal curentDataGrid As DataGrid, ByVal offSetRows As Integer, ByVal offSetColumns As Integer, ByVal objSheet As Object)
        Dim i As Integer, j As Integer 'Loop variable
        Dim dataGridBindingSource As Object 'DataGrid Datasource

        dataGridBindingSource = curentDataGrid.DataSource 'Getting datasource of the current datagrid
        If Not curentDataGrid.DataSource Is Nothing Then ' Condition For checking that data must be not empty

            j = 0

            'For writing header details of datagrid
            For Each lcColumn As DataColumn In dataGridBindingSource.Table.Columns
                ' Text format is applied before the value so that Excel keeps the caption exactly
                ' as given instead of converting it to a number or date.
                objSheet.Cells(offSetRows - 1, j + offSetColumns).NumberFormat = "@"
                objSheet.Cells(offSetRows - 1, j + offSetColumns).Value = lcColumn.Caption
                j = j + 1
            Next

            i = 0

            'For writing data in a datagrid in a specific excel sheet
            For Each lcRow As DataRow In dataGridBindingSource.table.rows
                ' Rows come from the Table behind the DataSource, so they appear in that table's
                ' own order. Each row writes all of its own fields, and every data cell is
                ' text-formatted before its value, like the captions.
                Dim lLast As Integer = lcRow.ItemArray.Length - 1
                For j = 0 To lLast
                    objSheet.Cells(offSetRows + i, j + offSetColumns).NumberFormat = "@"
                    objSheet.Cells(offSetRows + i, j + offSetColumns).Value = lcRow(j)
                Next
                i = i + 1
            Next
        End If
        dataGridBindingSource = Nothing
    End Sub
    ''' <summary>
    ''' 'For Writing Comparision of differential phenotype frequencies Average
    ''' </summary>
    ''' <param name="arrDataGrid"></param>
    ''' <param name="arrDataGridSD"></param>
    ''' <param name="arrClasesFrequencyAverage"></param>
    ''' <param name="bSquare"></param>
    ''' <param name="iSelectedIndex"></param>
    Public Sub setComparisonOfDifferentialsAverage(ByVal arrDataGrid As DataGrid, ByVal arrDataGridSD As DataGrid, ByVal arrClasesFrequencyAverage() As clsFrequencyAverage, ByVal bSquare As Boolean, ByVal iSelectedIndex As Integer)
        ' Builds three sheets with the same layout, one for each pair of matrices from the
        ' selected clsFrequencyAverage: association, correlation, and the Both pair. Each sheet
        ' gets a three-row heading, an average matrix from row 5 and an SD matrix below it, framed
        ' by captions from arrDataGrid and arrDataGridSD. iSelectedIndex must be a valid index,
        ' and arrDataGridSD must not be Nothing.
        Dim objExcel As Object
        Dim objWorkBook As Object, objWorkSheet As Object, objWorkSheet1 As Object, objWorkSheet2 As Object
        Dim stitle As String
        Dim sMessage As String = "MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/"
        Dim iOffSet As Integer, lOffSetColumns As Integer
        Dim i As Integer, k As Integer
        Dim arrComparisonOfDiffAverage As Array, arrComparisonOfDiffSD As Array

        ' Both checks run before Excel is started, so missing input opens no workbook.
        If IsNothing(arrClasesFrequencyAverage) Then Exit Sub
        If IsNothing(arrDataGrid) Then Exit Sub

        ' Worksheets(3) requires at least three sheets, which Excel's setting for the number of
        ' sheets in a new workbook may not give.
        objExcel = CreateObject("Excel.Application")
        objWorkBook = objExcel.Workbooks.Add
        Common.clsCommonFunction.setWorksheetsCount(objWorkBook, 3)
        objWorkSheet = objWorkBook.Worksheets(1)
        objWorkSheet1 = objWorkBook.Worksheets(2)
        objWorkSheet2 = objWorkBook.Worksheets(3)

        oMessages = New Common.clsMessages
        oMessages = Common.clsMessages.getInstance
        stitle = oMessages.getMessageDescription(sMessage & "M115100", "M115100")
        With objWorkSheet
            ' Sheet 1 takes its name from a key under the descriptive-analysis form rather than
            ' this form's prefix. That name is read back into row 2 below.
            .Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117510", "M117510")
            With .Range(.Cells(1, 3), .Cells(1, 15)) 'three to fifteen
                .Merge()
                .Value = oMessages.getMessageDescription(sMessage & "M105481", "M105481")
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With

            With .Range(.Cells(2, 3), .Cells(2, 15)) 'three to fifteen
                .Merge()
                .Value = objWorkSheet.Name
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With

            With .Range(.Cells(3, 3), .Cells(3, 15)) 'three to fifteen
                .Merge()
                ' Row 3 shows the file path of the selected entry, and the same path is repeated
                ' on the other two sheets.
                .Value = arrClasesFrequencyAverage(iSelectedIndex).cFileProperty.FilePath
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
        End With

        ' Captions are written twice, across row 4 from column B and down column B from row 4. The
        ' first caption lands in corner cell B4, and caption n (counting from 1) heads both column
        ' n + 2 and row n + 4, so matrix index i pairs with caption i + 1.
        iOffSet = 5
        lOffSetColumns = 2
        ' The With evaluates DataSource even when it is Nothing; the inner test is what skips the
        ' captions in that case.
        With arrDataGrid.DataSource
            If Not arrDataGrid.DataSource Is Nothing Then
                k = 0
                For Each lcColumn As DataColumn In .Table.Columns
                    objWorkSheet.Cells(iOffSet - 1, k + lOffSetColumns).NumberFormat = "@"
                    objWorkSheet.Cells(iOffSet - 1, k + lOffSetColumns).Value = lcColumn.Caption
                    objWorkSheet.Cells(k + 4, 2).Value = lcColumn.Caption
                    k = k + 1
                Next
            End If
        End With

        ' The selected entry supplies 2-D arrays whose cells are compared with the empty string.
        ' An empty cell is treated as holding no value.
        With arrClasesFrequencyAverage(iSelectedIndex)
            arrComparisonOfDiffAverage = .ComparisonOfDiffAssociationAverage
            arrComparisonOfDiffSD = .ComparisonOfDiffAssociationSD
        End With

        ' Average value (i, k) goes to row i + 5, column k + 3. With bSquare, an empty cell is
        ' filled from its mirror (k, i), so a triangle prints as a full symmetric square. That
        ' needs GetLength(0) at least GetLength(1) and a number in every mirror, the diagonal
        ' included, since CDbl of an empty string throws. Without bSquare, empty cells stay empty.
        For i = 0 To arrComparisonOfDiffAverage.GetLength(0) - 1
            For k = 0 To arrComparisonOfDiffAverage.GetLength(1) - 1
                If bSquare Then
                    'Only square
                    objWorkSheet.Cells(i + 5, k + 1 + 1 + 1).Value = If(arrComparisonOfDiffAverage(i, k) = "", OneZeroFormat(CDbl(arrComparisonOfDiffAverage(k, i))), OneZeroFormat(CDbl(arrComparisonOfDiffAverage(i, k))))
                Else
                    'Not only square
                    objWorkSheet.Cells(i + 5, k + 1 + 1 + 1).Value = If(arrComparisonOfDiffAverage(i, k) = "", "", OneZeroFormat(CDbl(arrComparisonOfDiffAverage(i, k))))
                End If
            Next
        Next

        ' After the loop, i equals GetLength(0), so the SD block starts ten rows below the first
        ' average row. With 6 average rows (rows 5 to 10), SD captions go in row 15 and SD values
        ' start at row 16.
        iOffSet = i + 10
        lOffSetColumns = 2
        With arrDataGridSD.DataSource
            If Not arrDataGridSD.DataSource Is Nothing Then
                k = 0
                For Each lcColumn As DataColumn In .Table.Columns
                    objWorkSheet.Cells(iOffSet - 1, k + lOffSetColumns).NumberFormat = "@"
                    objWorkSheet.Cells(iOffSet - 1, k + lOffSetColumns).Value = lcColumn.Caption
                    ' The SD captions form the same cross as the average captions, with its corner
                    ' at row iOffSet - 1, column B.
                    objWorkSheet.Cells(k + iOffSet - 1, 2).Value = lcColumn.Caption
                    k = k + 1
                Next
            End If
        End With

        ' SD values follow the same mirroring rule under bSquare. Without it, empty cells are
        ' skipped rather than written.
        For i = 0 To arrComparisonOfDiffSD.GetLength(0) - 1
            For k = 0 To arrComparisonOfDiffSD.GetLength(1) - 1
                If bSquare Then
                    'Only square
                    objWorkSheet.Cells(i + iOffSet, k + 1 + 1 + 1).Value = OneZeroFormat(CDbl(CStr(IIf(arrComparisonOfDiffSD(i, k) = "", arrComparisonOfDiffSD(k, i), arrComparisonOfDiffSD(i, k)))))
                Else
                    'Not only square
                    If arrComparisonOfDiffSD(i, k) <> "" Then
                        objWorkSheet.Cells(i + iOffSet, k + 1 + 1 + 1).Value = IIf(arrComparisonOfDiffSD(i, k) = "", "", OneZeroFormat(CDbl(arrComparisonOfDiffSD(i, k))))
                    End If
                End If
            Next
        Next

        ' The correlation pair is loaded here for the second sheet, which repeats the first
        ' sheet's layout.
        With arrClasesFrequencyAverage(iSelectedIndex)
            arrComparisonOfDiffAverage = .ComparisonOfDiffCorrelationAverage
            arrComparisonOfDiffSD = .ComparisonOfDiffCorrelationSD
        End With

        With objWorkSheet1
            ' Sheet 2 has heading rows 1 to 3, caption crosses from the same two grids, averages
            ' from row 5, and SD values starting ten rows after the first average row.
            .Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117520", "M117520")
            With .Range(.Cells(1, 3), .Cells(1, 15)) 'three to fifteen
                .Merge()
                .Value = oMessages.getMessageDescription(sMessage & "M105481", "M105481")
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With

            With .Range(.Cells(2, 3), .Cells(2, 15)) 'three to fifteen
                .Merge()
                .Value = objWorkSheet1.Name
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With

            With .Range(.Cells(3, 3), .Cells(3, 15)) 'three to fifteen
                .Merge()
                .Value = arrClasesFrequencyAverage(iSelectedIndex).cFileProperty.FilePath
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
        End With

        iOffSet = 5
        lOffSetColumns = 2
        With arrDataGrid.DataSource
            If Not arrDataGrid.DataSource Is Nothing Then
                k = 0
                For Each lcColumn As DataColumn In .Table.Columns
                    objWorkSheet1.Cells(iOffSet - 1, k + lOffSetColumns).NumberFormat = "@"
                    objWorkSheet1.Cells(iOffSet - 1, k + lOffSetColumns).Value = lcColumn.Caption
                    objWorkSheet1.Cells(k + 4, 2).Value = lcColumn.Caption
                    k = k + 1
                Next
            End If
        End With

        For i = 0 To arrComparisonOfDiffAverage.GetLength(0) - 1
            For k = 0 To arrComparisonOfDiffAverage.GetLength(1) - 1
                If bSquare Then
                    'Only square
                    objWorkSheet1.Cells(i + 5, k + 1 + 1 + 1).Value = If(arrComparisonOfDiffAverage(i, k) = "", OneZeroFormat(CDbl(arrComparisonOfDiffAverage(k, i))), OneZeroFormat(CDbl(arrComparisonOfDiffAverage(i, k))))
                Else
                    'Not only square
                    objWorkSheet1.Cells(i + 5, k + 1 + 1 + 1).Value = If(arrComparisonOfDiffAverage(i, k) = "", "", OneZeroFormat(CDbl(arrComparisonOfDiffAverage(i, k))))
                End If
            Next
        Next
        ' As on sheet 1, i now equals the number of average rows, so the SD block's position
        ' depends on the correlation matrix's own size.
        iOffSet = i + 10
        lOffSetColumns = 2

        With arrDataGridSD.DataSource
            If Not arrDataGridSD.DataSource Is Nothing Then
                k = 0
                For Each lcColumn As DataColumn In .Table.Columns
                    objWorkSheet1.Cells(iOffSet - 1, k + lOffSetColumns).NumberFormat = "@"
                    objWorkSheet1.Cells(iOffSet - 1, k + lOffSetColumns).Value = lcColumn.Caption
                    objWorkSheet1.Cells(k + iOffSet - 1, 2).Value = lcColumn.Caption
                    k = k + 1
                Next
            End If
        End With

        For i = 0 To arrComparisonOfDiffSD.GetLength(0) - 1
            For k = 0 To arrComparisonOfDiffSD.GetLength(1) - 1
                If bSquare Then
                    'Only square
                    objWorkSheet1.Cells(i + iOffSet, k + 1 + 1 + 1).Value = OneZeroFormat(CDbl(CStr(IIf(arrComparisonOfDiffSD(i, k) = "", arrComparisonOfDiffSD(k, i), arrComparisonOfDiffSD(i, k)))))
                Else
                    'Not only square
                    If arrComparisonOfDiffSD(i, k) <> "" Then
                        objWorkSheet1.Cells(i + iOffSet, k + 1 + 1 + 1).Value = IIf(arrComparisonOfDiffSD(i, k) = "", "", OneZeroFormat(CDbl(arrComparisonOfDiffSD(i, k))))
                    End If
                End If
            Next
        Next

        With arrClasesFrequencyAverage(iSelectedIndex)
            ' The third sheet uses the Both pair with the same layout again.
            arrComparisonOfDiffAverage = .ComparisonOfDiffBothAverage
            arrComparisonOfDiffSD = .ComparisonOfDiffBothSD
        End With

        With objWorkSheet2
            ' Sheet 3's name comes from another descriptive-analysis key; everything else matches
            ' the two sheets before it.
            .Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117505", "M117505")
            With .Range(.Cells(1, 3), .Cells(1, 15)) 'three to fifteen
                .Merge()
                .Value = oMessages.getMessageDescription(sMessage & "M105481", "M105481")
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With

            With .Range(.Cells(2, 3), .Cells(2, 15)) 'three to fifteen
                .Merge()
                .Value = objWorkSheet2.Name
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With

            With .Range(.Cells(3, 3), .Cells(3, 15)) 'three to fifteen
                .Merge()
                .Value = arrClasesFrequencyAverage(iSelectedIndex).cFileProperty.FilePath
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
        End With

        iOffSet = 5
        lOffSetColumns = 2
        With arrDataGrid.DataSource
            If Not arrDataGrid.DataSource Is Nothing Then
                k = 0
                For Each lcColumn As DataColumn In .Table.Columns
                    objWorkSheet2.Cells(iOffSet - 1, k + lOffSetColumns).NumberFormat = "@"
                    objWorkSheet2.Cells(iOffSet - 1, k + lOffSetColumns).Value = lcColumn.Caption
                    objWorkSheet2.Cells(k + 4, 2).Value = lcColumn.Caption
                    k = k + 1
                Next
            End If
        End With

        For i = 0 To arrComparisonOfDiffAverage.GetLength(0) - 1
            For k = 0 To arrComparisonOfDiffAverage.GetLength(1) - 1
                If bSquare Then
                    'Only square
                    objWorkSheet2.Cells(i + 5, k + 1 + 1 + 1).Value = If(arrComparisonOfDiffAverage(i, k) = "", OneZeroFormat(CDbl(arrComparisonOfDiffAverage(k, i))), OneZeroFormat(CDbl(arrComparisonOfDiffAverage(i, k))))
                Else
                    'Not only square
                    objWorkSheet2.Cells(i + 5, k + 1 + 1 + 1).Value = If(arrComparisonOfDiffAverage(i, k) = "", "", OneZeroFormat(CDbl(arrComparisonOfDiffAverage(i, k))))
                End If
            Next
        Next
        ' i again holds the row count of this sheet's average matrix, which fixes where its SD
        ' block begins.
        iOffSet = i + 10
        lOffSetColumns = 2

        With arrDataGridSD.DataSource
            If Not arrDataGridSD.DataSource Is Nothing Then
                k = 0
                For Each lcColumn As DataColumn In .Table.Columns
                    objWorkSheet2.Cells(iOffSet - 1, k + lOffSetColumns).NumberFormat = "@"
                    objWorkSheet2.Cells(iOffSet - 1, k + lOffSetColumns).Value = lcColumn.Caption
                    objWorkSheet2.Cells(k + iOffSet - 1, 2).Value = lcColumn.Caption
                    k = k + 1
                Next
            End If
        End With

        For i = 0 To arrComparisonOfDiffSD.GetLength(0) - 1
            For k = 0 To arrComparisonOfDiffSD.GetLength(1) - 1
                If bSquare Then
                    'Only square
                    objWorkSheet2.Cells(i + iOffSet, k + 1 + 1 + 1).Value = OneZeroFormat(CDbl(CStr(IIf(arrComparisonOfDiffSD(i, k) = "", arrComparisonOfDiffSD(k, i), arrComparisonOfDiffSD(i, k)))))
                Else
                    'Not only square
                    If arrComparisonOfDiffSD(i, k) <> "" Then
                        objWorkSheet2.Cells(i + iOffSet, k + 1 + 1 + 1).Value = IIf(arrComparisonOfDiffSD(i, k) = "", "", OneZeroFormat(CDbl(arrComparisonOfDiffSD(i, k))))
                    End If
                End If
            Next
        Next

        ' Excel is shown only after all three sheets are filled.
        objExcel.Visible = True
        objExcel = Nothing
    End Sub
    'To get the formatted value of the input
    Public Function OneZeroFormat(ByVal value As Double) As String
        OneZeroFormat = oCommonFunction.OneZeroFormat(value)
    End Function
    ''' <summary>
    ''' Writes one grid to a single-sheet workbook. The sheet is named from a message key, with the
    ''' text "Diversity parameters" passed as the second argument. That name is repeated as the
    ''' title over C1:O1. The grid is written from column A.
    ''' </summary>
    Public Sub setDiversityParametersAverage(ByVal arrDataGrid As DataGrid)
        Dim objExcel As Object
        Dim objWorkBook As Object, objWorkSheetAverage As Object
        Dim iOffSet As Integer
        Dim stitle As String
        Dim sMessage As String = "MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/"
        If IsNothing(arrDataGrid) Then Exit Sub
        If IsNothing(arrDataGrid) Then Exit Sub
        oMessages = Common.clsMessages.getInstance

        objExcel = CreateObject("Excel.Application")
        objWorkBook = objExcel.Workbooks.Add
        objWorkSheetAverage = objWorkBook.Worksheets(1)

        With objWorkSheetAverage
            .Name = oMessages.getMessageDescription(sMessage & "M108200", "Diversity parameters")

            With .Range(.Cells(1, 3), .Cells(1, 15)) 'three to fifteen
                .Merge()
                ' The title shows the name as Excel stored it, read back from the sheet.
                .Value = objWorkSheetAverage.Name
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
        End With

        ' A start row of 5 puts captions in row 4 and data from row 5, which leaves rows 2 and 3
        ' empty under the title.
        iOffSet = 5

        setDataGrid(arrDataGrid, iOffSet, 1, objWorkSheetAverage)

        objExcel.Visible = True
        objExcel = Nothing
    End Sub

    ''' <summary>
    ''' Transposes a dissimilarity array into rows labelled P1, P2 and so on, writes it on sheet 1
    ''' from cell B4 and charts that block as clustered columns on sheet 2. FilesToRun is the last
    ''' row index, so FilesToRun + 1 rows are written. arrclsPhenotypeAccrossAll is used only for
    ''' its length, which sets the column count, and it must not be Nothing.
    ''' </summary>
    Public Sub AccrossAll(ByVal FilesToRun As Integer, ByVal arrDissimilarityArray(,) As String, ByVal arrclsPhenotypeAccrossAll() As Common.clsPhenotypeAccrossAll)
        Dim objExcel As Object
        Dim objWorkBook As Object, objWorkSheetDissimilarity As Object, objWorkSheetDissimilarityMatrix As Object
        Dim i As Integer, k As Integer
        Dim arrDestDissimilarityArray(,) As Object

        Dim objChartObjectDissimilarity As Object
        Dim xlAxisGroup As Object, xlOrientation As Object


        If IsNothing(arrDissimilarityArray) Then Exit Sub

        objExcel = CreateObject("Excel.Application")
        objWorkBook = objExcel.Workbooks.Add
        Common.clsCommonFunction.setWorksheetsCount(objWorkBook, 2)
        objWorkSheetDissimilarity = objWorkBook.Worksheets(1)
        objWorkSheetDissimilarityMatrix = objWorkBook.Worksheets(2)

        ' Example: FilesToRun = 2 and three phenotype entries give a 3 by 3 array, whose row 0
        ' holds P1 followed by source cells (1, 1) and (2, 1). Source row 0 and column 0 are
        ' skipped, so the source needs at least FilesToRun + 2 columns and at most as many rows as
        ' there are phenotype entries.
        ReDim arrDestDissimilarityArray(FilesToRun, arrclsPhenotypeAccrossAll.GetLength(0) - 1)
        For i = 0 To FilesToRun
            arrDestDissimilarityArray(i, 0) = "P" & CStr(i + 1)
            For k = 1 To arrDissimilarityArray.GetLength(0) - 1
                arrDestDissimilarityArray(i, k) = arrDissimilarityArray(k, i + 1)
            Next
        Next

        'For making chart data for Dissimilarity coefficient
        With objWorkSheetDissimilarity
            ' Cell (i, k) goes to row i + 4, column k + 2, so the block starts at B4 with the P
            ' labels in column B.
            For i = 0 To arrDestDissimilarityArray.GetLength(0) - 1
                For k = 0 To arrDestDissimilarityArray.GetLength(1) - 1
                    .Cells(i + 1 + 3, k + 1 + 1).Value = arrDestDissimilarityArray(i, k)
                Next
            Next
        End With

        'For creating the chart
        objChartObjectDissimilarity = objWorkSheetDissimilarityMatrix.ChartObjects.Add(Left:=100, Width:=700, Top:=100, Height:=250)
        With objChartObjectDissimilarity.Chart
            .ChartType = 51 ' xlColumnClustered

            'For making chart data for Dissimilarity coefficient
            .SetSourceData(Source:=objWorkSheetDissimilarity.Range(objWorkSheetDissimilarity.Cells(4, 2), objWorkSheetDissimilarity.Cells(i + 3, k + 1)))

            'Making chart of frequency viralence
            .HasTitle = True
            .ChartTitle.Caption = "Viralence Freguency"
            .ChartTitle.Font.Size = 14

            'xlSeriesAxis
            With .Axes(1) ' xlCategory
                .HasTitle = True
                .AxisTitle.Caption = "rhrthrfh"
                .AxisTitle.Orientation = -4128 ' xlHorizontal
            End With

            'xlValuesAxis
            With .Axes(2) ' xlValue
                .HasTitle = True
                .AxisTitle.Caption = "value"
                .AxisTitle.Orientation = -4166 ' xlVertical
            End With
        End With

        objExcel.Visible = True
        objExcel = Nothing
    End Sub
    ''' <summary>
    ''' Writes a table with one column per population: labels in rows 2 and 3, and values from row
    ''' 4. Each value is either the average alone or the average and SD joined by Chr(177), shown
    ''' with three decimals. The workbook is set to two sheets, but only the first is filled.
    ''' </summary>
    Public Sub ComparisonVirulanceFreguencies(ByVal arrClasesBetweenPopulationDiversity() As clsBetweenPopulationDiversityAverage, ByVal arrColomnName As Array, ByVal bAverageSE As Boolean)
        Dim objExcel As Object
        Dim objWorkBook As Object, objWorkSheetDissimilarity As Object, objWorkSheetDissimilarityMatrix As Object
        Dim i As Integer, k As Integer
        Dim dAverage As Double, dSE As Double
        Dim sAverageSE As String

        If IsNothing(arrClasesBetweenPopulationDiversity) Then Exit Sub

        objExcel = CreateObject("Excel.Application")
        objWorkBook = objExcel.Workbooks.Add
        Common.clsCommonFunction.setWorksheetsCount(objWorkBook, 2)
        objWorkSheetDissimilarity = objWorkBook.Worksheets(1)
        objWorkSheetDissimilarityMatrix = objWorkBook.Worksheets(2)

        With objWorkSheetDissimilarity
            .Cells(2, 2).Value = "Population"
            .Cells(3, 2).Value = "File Name"
            ' Names start at index 1 and go to row k + 3, so arrColomnName(1) lands in row 4. That
            ' is the row of the value at index 0 of each population's array.
            For k = 1 To arrColomnName.Length - 1
                .Cells(k + 3, 2).Value = arrColomnName(k)
            Next

            ' Population i fills column i + 3, so P1 is in column C, next to the label column B.
            For i = 0 To arrClasesBetweenPopulationDiversity.Length - 1
                'writing values in the workheet
                For k = 0 To arrClasesBetweenPopulationDiversity(i).ArrComparisonVirulanceFreguenciesAverage.Length - 1
                    ' The header cells are written only with the first value, so a population with
                    ' an empty average array gets neither its P label nor its file name.
                    If k = 0 Then
                        .Cells(2, i + 1 + 1 + 1).Value = "P" & i + 1
                        .Cells(3, i + 1 + 1 + 1).Value = arrClasesBetweenPopulationDiversity(i).cFileProperty.FileName
                    End If

                    If bAverageSE Then
                        ' The SD array needs at least as many entries as the average array, and
                        ' both entries pass through CDbl, so each must hold a number.
                        dAverage = CDbl(arrClasesBetweenPopulationDiversity(i).ArrComparisonVirulanceFreguenciesAverage(k))
                        dSE = CDbl(arrClasesBetweenPopulationDiversity(i).ArrComparisonVirulanceFreguenciesSD(k))
                        ' ToString("0.000") rounds to three decimals using the current culture's
                        ' separator; for example, 0.12345 becomes 0.123.
                        sAverageSE = dAverage.ToString("0.000") & Chr(177) & dSE.ToString("0.000")
                    Else
                        dAverage = CDbl(arrClasesBetweenPopulationDiversity(i).ArrComparisonVirulanceFreguenciesAverage(k))
                        sAverageSE = dAverage.ToString("0.000")
                    End If

                    .Cells(k + 1 + 3, i + 1 + 1 + 1).Value = sAverageSE
                Next
            Next
        End With

        objExcel.Visible = True
        objExcel = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same layout as setDiversityParametersAverage with a different sheet name. The
    ''' workbook is set to two sheets, and only the first is written.
    ''' </summary>
    Public Sub VirulenceFreguencyOne(ByVal arrDataGrid As DataGrid)
        Dim objExcel As Object
        Dim objWorkBook As Object, objWorkSheetOne As Object, objWorkSheetOneMatrix As Object
        Dim iOffSet As Integer
        Dim stitle As String
        Dim sMessage As String = "MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/"

        If IsNothing(arrDataGrid) Then Exit Sub
        If IsNothing(arrDataGrid) Then Exit Sub


        oMessages = Common.clsMessages.getInstance

        objExcel = CreateObject("Excel.Application")
        objWorkBook = objExcel.Workbooks.Add
        Common.clsCommonFunction.setWorksheetsCount(objWorkBook, 2)
        objWorkSheetOne = objWorkBook.Worksheets(1)
        objWorkSheetOneMatrix = objWorkBook.Worksheets(2)

        With objWorkSheetOne
            .Name = oMessages.getMessageDescription(sMessage & "M115000", "M115000")

            With .Range(.Cells(1, 3), .Cells(1, 15)) 'three to fifteen
                .Merge()
                .Value = objWorkSheetOne.Name
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
        End With

        iOffSet = 5

        setDataGrid(arrDataGrid, iOffSet, 1, objWorkSheetOne)

        objExcel.Visible = True
        objExcel = Nothing
    End Sub

    ''' <summary>
    ''' Charts phenotype frequencies three times, labelled by each entry's binary-decimal,
    ''' hexadecimal and octal code. Sheet 1 gets three two-column blocks (B:C, E:F and H:I, from row
    ''' 4), and sheet 2 gets three stacked column charts, one below another. Element 0 of
    ''' arrFrequency is never written; rows come from entry 1 onward.
    ''' </summary>
    Public Sub FreguencyOfPhenotypes(ByVal arrFrequency() As Common.clsFreqMatrixOne)
        Dim arrArray(,) As Object
        Dim objExcel As Object
        Dim objWorkBook As Object, objWorkSheetViralence As Object, objWorkSheetViralenceMatrix As Object
        Dim i As Integer, k As Integer, m As Integer
        Dim j As Long

        Dim objChartObjectBinaryDecimal As Object, objChartObjectHexaDecimal As Object, objChartObjectOctal As Object
        Dim xlAxisGroup As Object, xlOrientation As Object

        If IsNothing(arrFrequency) Then Exit Sub

        objExcel = CreateObject("Excel.Application")
        objWorkBook = objExcel.Workbooks.Add
        Common.clsCommonFunction.setWorksheetsCount(objWorkBook, 2)
        objWorkSheetViralence = objWorkBook.Worksheets(1)
        objWorkSheetViralenceMatrix = objWorkBook.Worksheets(2)

        'Making chart for Binary Decimal
        ReDim arrArray(arrFrequency.Length - 2, 1)
        j = 1
        For i = 0 To arrFrequency.Length - 2
            ' The label is the code followed by a running count taken from j, which starts at 1.
            arrArray(i, 0) = arrFrequency(i + 1).BinaryDecimal.ToString & "|C " & j.ToString
            ' The frequency is rounded to three decimals as text and read back with Val, so the
            ' cell and chart get a number rather than a string.
            arrArray(i, 1) = Val(arrFrequency(i + 1).FreqPhenoType.ToString("0.000"))
            j = j + 1
        Next

        'For making chart data for Binary Decimal
        With objWorkSheetViralence
            For i = 0 To arrArray.GetLength(0) - 1
                For k = 0 To arrArray.GetLength(1) - 1
                    ' Cell (i, k) goes to row i + 4, column k + 2, putting labels in column B and
                    ' values in column C.
                    .Cells(i + 1 + 3, k + 1 + 1).Value = arrArray(i, k)
                Next
            Next

            ' The corners are given right to left, but the range still spans B2:C2, which holds
            ' the title over the label and value columns.
            With .Range(.Cells(2, 3), .Cells(2, 2))
                .Select()
                .Merge()
                .Value = "Binary Decimal"
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With

            'For creating the chart
            objChartObjectBinaryDecimal = objWorkSheetViralenceMatrix.ChartObjects.Add(Left:=100, Width:=400, Top:=100, Height:=250)
            With objChartObjectBinaryDecimal.Chart
                .ChartType = 52 ' xlColumnStacked

                'For making chart data for Binary Decimal
                .SetSourceData(Source:=objWorkSheetViralence.Range(objWorkSheetViralence.Cells(4, 2), objWorkSheetViralence.Cells(i + 3, k + 1)))

                'Making chart of frequency viralence
                .HasTitle = True
                .ChartTitle.Caption = "Binary Decimal"
                .ChartTitle.Font.Size = 14

                'xlSeriesAxis
                With .Axes(1) ' xlCategory
                    .HasTitle = True
                    .AxisTitle.Caption = "rhrthrfh"
                    .AxisTitle.Orientation = -4128 ' xlHorizontal
                End With

                'xlValuesAxis
                With .Axes(2) ' xlValue
                    .HasTitle = True
                    .AxisTitle.Caption = "value"
                    .AxisTitle.Orientation = -4166 ' xlVertical
                End With
            End With
        End With

        'Making chart for Hexa Decimal
        ReDim arrArray(arrFrequency.Length - 2, 1)
        j = 1
        For i = 0 To arrFrequency.Length - 2
            arrArray(i, 0) = arrFrequency(i + 1).HexaDecimal.ToString & "| C" & j.ToString
            arrArray(i, 1) = Val(arrFrequency(i + 1).FreqPhenoType.ToString("0.000"))
            j = j + 1
        Next

        ' With m = 4, the block uses columns E (labels) and F (values) with header E2:F2, which
        ' leaves column D empty between blocks.
        m = 4 ' Offset for writting the 2 main column
        'For making chart data for HexaDecimal
        With objWorkSheetViralence
            For i = 0 To arrArray.GetLength(0) - 1
                For k = 0 To arrArray.GetLength(1) - 1
                    .Cells(i + 1 + 3, k + m + 1).Value = arrArray(i, k)
                Next
            Next

            With .Range(.Cells(2, m + 1), .Cells(2, 2 + m))
                .Select()
                .Merge()
                .Value = "Hexa Decimal"
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With

            'For creating the chart
            objChartObjectHexaDecimal = objWorkSheetViralenceMatrix.ChartObjects.Add(Left:=100, Width:=400, Top:=400, Height:=250)
            With objChartObjectHexaDecimal.Chart
                .ChartType = 52 ' xlColumnStacked

                'For making chart data for Hexadecimal
                .SetSourceData(Source:=objWorkSheetViralence.Range(objWorkSheetViralence.Cells(4, 1 + m), objWorkSheetViralence.Cells(i + 3, k + m)))

                'Making chart of frequency viralence
                .HasTitle = True
                .ChartTitle.Caption = "Hexa Decimal"
                .ChartTitle.Font.Size = 14

                'xlSeriesAxis
                With .Axes(1) ' xlCategory
                    .HasTitle = True
                    .AxisTitle.Caption = "rhrthrfh"
                    .AxisTitle.Orientation = -4128 ' xlHorizontal
                End With

                'xlValuesAxis
                With .Axes(2) ' xlValue
                    .HasTitle = True
                    .AxisTitle.Caption = "value"
                    .AxisTitle.Orientation = -4166 ' xlVertical
                End With
            End With
        End With

        'Making chart for Octal
        ReDim arrArray(arrFrequency.Length - 2, 1)
        j = 1
        For i = 0 To arrFrequency.Length - 2
            arrArray(i, 0) = arrFrequency(i + 1).Octal.ToString & "| C" & j.ToString
            arrArray(i, 1) = Val(arrFrequency(i + 1).FreqPhenoType.ToString("0.000"))
            j = j + 1
        Next

        ' m = 7 places the octal block in columns H and I, again with one empty column (G) after
        ' the previous block.
        m = 7 ' Offset for writing the 2 main column
        With objWorkSheetViralence
            For i = 0 To arrArray.GetLength(0) - 1
                For k = 0 To arrArray.GetLength(1) - 1
                    .Cells(i + 1 + 3, k + m + 1).Value = arrArray(i, k)
                Next
            Next

            With .Range(.Cells(2, m + 1), .Cells(2, 2 + m))
                .Select()
                .Merge()
                .Value = "Octal"
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With

            'For creating the chart
            objChartObjectOctal = objWorkSheetViralenceMatrix.ChartObjects.Add(Left:=100, Width:=400, Top:=700, Height:=250)
            With objChartObjectOctal.Chart
                .ChartType = 52 ' xlColumnStacked

                'For making chart data for Octal
                .SetSourceData(Source:=objWorkSheetViralence.Range(objWorkSheetViralence.Cells(4, 1 + m), objWorkSheetViralence.Cells(i + 3, k + m)))

                'Making chart of frequency viralence
                .HasTitle = True
                .ChartTitle.Caption = "Octal"
                .ChartTitle.Font.Size = 14

                'xlSeriesAxis
                With .Axes(1) ' xlCategory
                    .HasTitle = True
                    .AxisTitle.Caption = "rhrthrfh"
                    .AxisTitle.Orientation = -4128 ' xlHorizontal
                End With

                'xlValuesAxis
                With .Axes(2) ' xlValue
                    .HasTitle = True
                    .AxisTitle.Caption = "value"
                    .AxisTitle.Orientation = -4166 ' xlVertical
                End With
            End With
        End With

        ' Excel is shown only after all three blocks and their charts exist.
        objExcel.Visible = True
        objExcel = Nothing
    End Sub


#End Region

#Region " enum eDataType "
    Private Enum eDataType
        Octal
        HexaDecimal
        BinaryDecimal
        ReverseOctal
    End Enum

#End Region

End Class
