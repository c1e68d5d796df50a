' Exports two result matrices into a new Excel workbook started through late-bound COM, one matrix
' per sheet. Each sheet gets a three-line merged title block, then the grid's column captions as
' both column headers and row labels, then the matrix values. arrAssociation fills the first sheet
' and arrCorrelation the second. On any error Excel is quit and released before the error is
' rethrown; on success Excel is made visible and left running.
Option Strict Off
Option Explicit On

Imports Common
Imports System.io
Imports VB = Microsoft.VisualBasic

Partial Public Class clsExcel

    ''' <summary>
    ''' Both arrays are read as two-dimensional arrays of strings, where an empty string marks a
    ''' missing cell. When bSquare is True, an empty cell (i, j) is filled from its mirror cell (j,
    ''' i), so a matrix holding only one triangle prints in full.
    ''' </summary>
    Public Sub setComparisonOfDifferentials(ByVal arrDataGrid As DataGrid, ByVal arrAssociation As Array, ByVal arrCorrelation As Array,
                                            ByVal cFileProperty As clsFileProperty, ByVal bSquare As Boolean)
        ' Returning here, before CreateObject, means a missing association matrix never starts an
        ' Excel process.
        If IsNothing(arrAssociation) Then Exit Sub
        Dim i As Integer
        Dim j As Integer

        Dim xlApp As Object
        ' This call sits outside the Try, so the cleanup in the Catch only covers failures that
        ' happen after Excel has started.
        xlApp = CreateObject("Excel.Application")
        Try

        'Creating the workbook to add rows into
        Dim xlWorkBook As Object
        xlWorkBook = xlApp.Workbooks.Add

        'Addition of the sheets to workbook
        Dim xlWorkSheetPanelTestsDetails As Object
        Dim xlWorkSheetAssociation As Object
        Dim xlWorkSheetCorrelation As Object

        With xlWorkBook
            ' Excel's setting for sheets in a new workbook may give fewer than the three used.
            Common.clsCommonFunction.setWorksheetsCount(xlWorkBook, 3)
            xlWorkSheetPanelTestsDetails = .Worksheets(1)
            xlWorkSheetAssociation = .Worksheets(2)
            xlWorkSheetCorrelation = .Worksheets(3)
        End With

        oMessages = New clsMessages
        oMessages = clsMessages.getInstance()

        'Add details into the Panel Tests sheet
        With xlWorkSheetPanelTestsDetails
            ' The same message text serves as both the sheet tab name and the third title line.
            .Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117510", "M117510")
            With .Range(.Cells(1, 3), .Cells(1, 15))
                .Merge()
                .Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115841", "M115841")
                .Font.Name = "Aerial"
                .Font.Bold = True
                .Font.Size = 10
            End With
            With .Range(.Cells(2, 3), .Cells(2, 15))
                .Merge()
                ' The second title line carries the source file path, so the printout shows where
                ' the data came from.
                .Value = cFileProperty.FilePath
                .Font.Name = "Aerial"
                .Font.Bold = True
                .Font.Size = 10
            End With
            With .Range(.Cells(3, 3), .Cells(3, 15))
                .Merge()
                .Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117510", "M117510")
                .Font.Name = "Aerial"
                .Font.Bold = True
                .Font.Size = 10
            End With
        End With

        Dim TestStartRow As Integer = 5
        'assigning the first column as 2 in the Excel sheet
        Dim TestStartColumn As Integer = 2
        'Inserting Lexics into Excel
        With arrDataGrid.DataSource
            If Not arrDataGrid.DataSource Is Nothing Then
                j = 0
                ' Caption j goes to row 4 at column j + 2 and to column 2 at row j + 4, so caption
                ' 0 lands in the corner cell (4, 2) on both passes. For example, caption 1 heads
                ' column 3 and labels row 5.
                For Each objColumn As DataColumn In .Table.Columns
                    xlWorkSheetPanelTestsDetails.Cells(TestStartRow - 1, j + TestStartColumn).NumberFormat = "@"
                    xlWorkSheetPanelTestsDetails.Cells(TestStartRow - 1, j + TestStartColumn).Value = objColumn.Caption
                    xlWorkSheetPanelTestsDetails.Cells(j + 4, 2).Value = objColumn.Caption
                    j = j + 1
                Next
            End If
        End With

        ' Value (i, j) goes to row i + 5 and column j + 3. This lines it up with caption j + 1
        ' above it and caption i + 1 beside it, so (0, 0) lands in cell (5, 3) under caption 1.
        For i = 0 To arrAssociation.GetLength(0) - 1
            For j = 0 To arrAssociation.GetLength(1) - 1
                If bSquare Then
                    ' For example, if (2, 0) is empty, the value of (0, 2) is shown in its place.
                    xlWorkSheetPanelTestsDetails.Cells(i + 5, j + 1 + 1 + 1).Value = If(arrAssociation(i, j) = "", OneZeroFormat(CDbl(arrAssociation(j, i))), OneZeroFormat(CDbl(arrAssociation(i, j))))
                Else
                    ' Without bSquare, empty cells stay blank instead of being mirrored.
                    xlWorkSheetPanelTestsDetails.Cells(i + 5, j + 1 + 1 + 1).Value = If(arrAssociation(i, j) = "", "", OneZeroFormat(CDbl(arrAssociation(i, j))))
                End If
            Next
        Next

        'Add details into the Matrix sheet
        With xlWorkSheetAssociation
            ' The second sheet uses its own message for both the tab name and the third title
            ' line, while reusing the first two title lines.
            .Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117520", "M117520")
            With .Range(.Cells(1, 3), .Cells(1, 15))
                .Merge()
                .Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115841", "M115841")
                .Font.Name = "Aerial"
                .Font.Bold = True
                .Font.Size = 10
            End With
            With .Range(.Cells(2, 3), .Cells(2, 15))
                .Merge()
                .Value = cFileProperty.FilePath
                .Font.Name = "Aerial"
                .Font.Bold = True
                .Font.Size = 10
            End With
            With .Range(.Cells(3, 3), .Cells(3, 15))
                .Merge()
                .Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117520", "M117520")
                .Font.Name = "Aerial"
                .Font.Bold = True
                .Font.Size = 10
            End With
        End With

        TestStartRow = 5
        'assigning the first column as 2 in the Excel sheet
        TestStartColumn = 2
        'Inserting Lexics into Excel
        With arrDataGrid.DataSource
            If Not arrDataGrid.DataSource Is Nothing Then
                j = 0
                For Each odataColumn As DataColumn In .Table.Columns
                    xlWorkSheetAssociation.Cells(TestStartRow - 1, j + TestStartColumn).NumberFormat = "@"
                    xlWorkSheetAssociation.Cells(TestStartRow - 1, j + TestStartColumn).Value = odataColumn.Caption
                    ' Here TestStartRow - 1 equals 4, so the row labels match the first sheet's
                    ' layout.
                    xlWorkSheetAssociation.Cells(j + TestStartRow - 1, TestStartColumn).Value = odataColumn.Caption
                    j = j + 1
                Next
            End If
        End With

        ' The correlation matrix fills the second sheet with the same offsets and the same
        ' mirroring rule as the association matrix.
        For i = 0 To arrCorrelation.GetLength(0) - 1
            For j = 0 To arrCorrelation.GetLength(1) - 1
                If bSquare Then
                    xlWorkSheetAssociation.Cells(i + TestStartRow, j + 1 + 1 + 1).Value = If(arrCorrelation(i, j) = "", OneZeroFormat(CDbl(arrCorrelation(j, i))), OneZeroFormat(CDbl(arrCorrelation(i, j))))
                Else
                    xlWorkSheetAssociation.Cells(i + TestStartRow, j + 1 + 1 + 1).Value = If(arrCorrelation(i, j) = "", "", OneZeroFormat(CDbl(arrCorrelation(i, j))))
                End If
            Next
        Next
        ' Excel is shown only once both sheets are filled, and it stays open for the user
        ' because it is not quit once the sheets are filled.
        xlApp.Visible = True
        Catch
            ' Alerts are turned off so that Quit does not stop on a save prompt for the unsaved
            ' workbook. The COM reference is then released so the Excel process can end before the
            ' original error is rethrown.
            xlApp.DisplayAlerts = False
            xlApp.Quit()
            If System.Runtime.InteropServices.Marshal.IsComObject(xlApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
            Throw
        End Try
    End Sub

End Class
