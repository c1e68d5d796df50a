' Writes up to three dissimilarity matrices (simple mismatch, Jaccard, Dice) into a new Excel
' workbook through late-bound COM automation, then shows the workbook to the user without saving
' it. Each non-null array gets its own worksheet, and the sheets are filled in a fixed order, so a
' matrix's sheet index depends on which earlier arrays were present. Every filled sheet has the
' same layout: three merged title rows across columns C to O, captions from the grid's data source
' as row and column labels, and the matrix values starting at row 5, column C. Any failure closes
' the workbook, quits Excel, releases the COM object and rethrows.
Imports Common
Imports ProgressWindow
Imports System.Runtime.InteropServices

Partial Public Class clsExcel
    '''' This module is used for saving data to excel file

    '''' ''' Ticket#1305 - Draw Matrix Dissimilarity into Excel
    Public Sub setMatrixDissimilarityToExcel(ByVal arrDataGrid As System.Windows.Forms.DataGrid, ByVal arrSimpleMismatch As System.Array, ByVal arrJaccardDissimilarity As System.Array, ByVal arrDiceDissimilarityas As System.Array, ByVal cFileProperty As clsFileProperty, ByVal bSquare As Boolean)
        '************************Start of Code************************
        Dim oExcel As Object 'Declaration of Excel
        Dim oBook As Object
        Dim oSheet As Object
        Dim oSheet2 As Object
        Dim oSheet3 As Object
        ' Row 5 is the first data row, and column 2 (B) holds the row labels. Each matrix section
        ' resets these values before writing its own header row.
        Dim iStartRowIndex, iStartColIndex As Integer
        Dim cString As Object
        Dim r As Integer
        Dim c As Integer

        ' A missing grid stops here, before Excel is started, so nothing needs cleaning up.
        If IsNothing(arrDataGrid) Then
            Exit Sub
        End If

        ' Excel is created outside the Try block. If creation fails, the Catch below never runs,
        ' so it can always rely on oExcel being set.
        oExcel = CreateObject("Excel.Application")
        Try
        oBook = oExcel.Workbooks.Add
        With oBook
            ' Three sheets are prepared whatever the inputs are. If some arrays are null, the
            ' spare sheets stay blank with their default names, and if all three are null the user
            ' gets an empty three-sheet workbook.
            Common.clsCommonFunction.setWorksheetsCount(oBook, 3)
            oSheet = .Worksheets(1)
            oSheet2 = .Worksheets(2)
            oSheet3 = .Worksheets(3)
        End With

        'Formating Excel Sheet
        oMessages = New clsMessages
        ' The instance returned here replaces the one just constructed. It is stored in the class
        ' member oMessages, which supplies every sheet name and title below.
        oMessages = clsMessages.getInstance()

        '' 2. Simple Mismatch
        If Not arrSimpleMismatch Is Nothing Then
            With oSheet
                ' The sheet name and the third title come from the same message, so the tab and
                ' the heading always match.
                .Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117820", "M117820")
                ''First Title "Matrix Dissimilarity"
                With .Range(.Cells(1, 3), .Cells(1, 15))
                    .Merge()
                    .Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115842", "M115842")
                    ' Only this first sheet sets title alignment and borders; the Jaccard and Dice
                    ' sheets set font only.
                    .HorizontalAlignment = 1
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                    .BorderAround(1)
                End With
                ' Second Title "Data Base File"
                With .Range(.Cells(2, 3), .Cells(2, 15))
                    .Merge()
                    ' cFileProperty is dereferenced here. If it is null, the exception lands in
                    ' the Catch block and Excel is shut down.
                    .Value = cFileProperty.FilePath
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                End With
                ' Third Title "Simple  Mismatch"
                With .Range(.Cells(3, 3), .Cells(3, 15))
                    .Merge()
                    .Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117820", "M117820")
                    .HorizontalAlignment = 2
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                    .BorderAround(1)
                End With
            End With
            iStartRowIndex = 5
            iStartColIndex = 2
            '' To get attribute names and data from data grid for matrix
            cString = arrDataGrid.DataSource
            ' DataSource is accessed late-bound through its Table property, so any source without
            ' a Table that exposes DataColumns fails at run time and goes to the Catch cleanup.
            If Not arrDataGrid.DataSource Is Nothing Then
                c = 0
                For Each dc As DataColumn In cString.Table.Columns
                    ' The text format "@" keeps Excel from turning numeric-looking captions into
                    ' numbers or dates. Only the header row gets it, plus B4 through the overlap
                    ' described next.
                    oSheet.Cells(iStartRowIndex - 1, c + iStartColIndex).NumberFormat = "@"
                    oSheet.Cells(iStartRowIndex - 1, c + iStartColIndex).Value = dc.Caption
                    ' Column headers run across row 4 from B, and row labels run down column B
                    ' from row 4, so the first caption fills the shared corner B4 twice. As a
                    ' result, matrix row r and column c are labeled by caption r+1 and c+1. For
                    ' example, with captions Id, A, B, cell C5 (entry 0,0) sits under C4 "A" and
                    ' beside B5 "A".
                    oSheet.Cells(c + 4, 2).Value = dc.Caption

                    c = c + 1
                Next
            End If
            cString = Nothing

            ' Entry (r, c) goes to sheet row r+5 and column c+3. For example, entry (0, 2) lands
            ' in E5. Note that the grid captions are not checked against the array size.
            For r = 0 To arrSimpleMismatch.GetLength(0) - 1
                For c = 0 To arrSimpleMismatch.GetLength(1) - 1
                    If bSquare = True Then
                        ' With bSquare the array must be square or the transposed index goes out
                        ' of range. An empty cell takes the value mirrored across the diagonal, so
                        ' one filled triangle produces a full symmetric matrix.
                        oSheet.Cells(r + 5, c + 1 + 1 + 1).Value = If(arrSimpleMismatch(r, c) = "", OneZeroFormat(arrSimpleMismatch(c, r)), OneZeroFormat(arrSimpleMismatch(r, c)))
                    Else
                        ' Without bSquare, empty entries stay blank.
                        oSheet.Cells(r + 5, c + 1 + 1 + 1).Value = If(arrSimpleMismatch(r, c) = "", "", OneZeroFormat(arrSimpleMismatch(r, c)))
                    End If
                Next
            Next

        End If


        ''3. Jacaard Dissimilarity

        If Not arrJaccardDissimilarity Is Nothing Then
            ' Jaccard uses sheet 2 only when the simple mismatch sheet has taken sheet 1.
            If Not arrSimpleMismatch Is Nothing Then
                oSheet = oBook.Worksheets(2)
            Else
                oSheet = oBook.Worksheets(1)
            End If
            With oSheet
                ' The header and data loops below repeat the simple mismatch layout exactly. A
                ' layout change has to be made in all three sections to keep the sheets aligned.
                .Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117825", "M117825")
                ''First Title "Matrix Dissimilarity"
                With .Range(.Cells(1, 3), .Cells(1, 15))
                    .Merge()
                    .Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115842", "M115842")
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                End With
                ' Second Title "Data Base File"
                With .Range(.Cells(2, 3), .Cells(2, 15))
                    .Merge()
                    .Value = cFileProperty.FilePath
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                End With
                ' Third Title "Jaccard Dissimilarity"
                With .Range(.Cells(3, 3), .Cells(3, 15))
                    .Merge()
                    .Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117825", "M117825")
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                End With
            End With
            iStartRowIndex = 5
            iStartColIndex = 2
            ' '' To get attribute names and data from data grid for matrix
            cString = arrDataGrid.DataSource
            If Not arrDataGrid.DataSource Is Nothing Then
                c = 0
                For Each dc As DataColumn In cString.Table.Columns
                    oSheet.Cells(iStartRowIndex - 1, c + iStartColIndex).NumberFormat = "@"
                    oSheet.Cells(iStartRowIndex - 1, c + iStartColIndex).Value = dc.Caption
                    oSheet.Cells(c + 4, 2).Value = dc.Caption

                    c = c + 1
                Next
            End If
            cString = Nothing

            ' ' To display Atrribute all data
            For r = 0 To arrJaccardDissimilarity.GetLength(0) - 1
                ' In square mode with a 3x3 array, an empty entry (0, 2) is filled from (2, 0) and
                ' written to E5.
                For c = 0 To arrJaccardDissimilarity.GetLength(1) - 1
                    If bSquare = True Then
                        ' As above, bSquare requires a square array.
                        oSheet.Cells(r + 5, c + 1 + 1 + 1).Value = If(arrJaccardDissimilarity(r, c) = "", OneZeroFormat(arrJaccardDissimilarity(c, r)), OneZeroFormat(arrJaccardDissimilarity(r, c)))
                    Else
                        oSheet.Cells(r + 5, c + 1 + 1 + 1).Value = If(arrJaccardDissimilarity(r, c) = "", "", OneZeroFormat(arrJaccardDissimilarity(r, c)))
                    End If
                Next
            Next

        End If

        ''4. Dice Dissimilarity

        If Not arrDiceDissimilarityas Is Nothing Then
            ' Dice takes the next free sheet: sheet 1 when neither earlier array was given, sheet
            ' 2 when exactly one was, and sheet 3 when both were. The Or test is reached only
            ' after the And test fails, so it means exactly one is null.
            If arrSimpleMismatch Is Nothing And arrJaccardDissimilarity Is Nothing Then
                oSheet = oBook.Worksheets(1)
            ElseIf arrSimpleMismatch Is Nothing Or arrJaccardDissimilarity Is Nothing Then
                oSheet = oBook.Worksheets(2)
            ElseIf Not arrSimpleMismatch Is Nothing And Not arrJaccardDissimilarity Is Nothing Then
                oSheet = oBook.Worksheets(3)
            End If
            With oSheet
                .Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117830", "M117830")
                ''First Title "Matrix Dissimilarity"
                With .Range(.Cells(1, 3), .Cells(1, 15))
                    .Merge()
                    .Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115842", "M115842")
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                End With
                ' Second Title "Data Base File"
                With .Range(.Cells(2, 3), .Cells(2, 15))
                    .Merge()
                    .Value = cFileProperty.FilePath
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                End With
                ' Third Title "Dice Dissimilarity"
                With .Range(.Cells(3, 3), .Cells(3, 15))
                    .Merge()
                    .Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117830", "M117830")
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                End With
            End With
            iStartRowIndex = 5
            iStartColIndex = 2
            ' '' To get attribute names and data from data grid for matrix
            cString = arrDataGrid.DataSource
            If Not arrDataGrid.DataSource Is Nothing Then
                c = 0
                For Each dc As DataColumn In cString.Table.Columns
                    oSheet.Cells(iStartRowIndex - 1, c + iStartColIndex).NumberFormat = "@"
                    oSheet.Cells(iStartRowIndex - 1, c + iStartColIndex).Value = dc.Caption
                    oSheet.Cells(c + 4, 2).Value = dc.Caption

                    c = c + 1
                Next
            End If
            cString = Nothing

            ' ' To display Atrribute all data
            For r = 0 To arrDiceDissimilarityas.GetLength(0) - 1
                ' Same placement as the other matrices: row r+5, column c+3, with row and column
                ' labels shifted by one caption.
                For c = 0 To arrDiceDissimilarityas.GetLength(1) - 1
                    If bSquare = True Then
                        ' As above, bSquare requires a square array.
                        oSheet.Cells(r + 5, c + 1 + 1 + 1).Value = If(arrDiceDissimilarityas(r, c) = "", OneZeroFormat(arrDiceDissimilarityas(c, r)), OneZeroFormat(arrDiceDissimilarityas(r, c)))
                    Else
                        oSheet.Cells(r + 5, c + 1 + 1 + 1).Value = If(arrDiceDissimilarityas(r, c) = "", "", OneZeroFormat(arrDiceDissimilarityas(r, c)))
                    End If
                Next
            Next
        End If
        Catch
            ' Teardown order matters. Sheet references are dropped first, then the workbook is
            ' closed without saving, Excel is quit, and the COM object is released. This keeps an
            ' orphaned Excel process from lingering after an error.
            oSheet = Nothing
            oSheet2 = Nothing
            oSheet3 = Nothing
            ' oBook can still be Nothing here when Workbooks.Add itself threw.
            If Not oBook Is Nothing Then oBook.Close(False)
            oBook = Nothing
            oExcel.Quit()
            If Marshal.IsComObject(oExcel) Then Marshal.FinalReleaseComObject(oExcel)
            oExcel = Nothing
            ' Collecting and then waiting for finalizers lets runtime wrappers around the sheet
            ' and workbook objects release their references, so Excel can actually exit.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            ' Rethrow keeps the original exception and stack trace for the caller after cleanup.
            Throw
        End Try
        ' On success, Excel is left running and visible with an unsaved workbook. Only the local
        ' reference is dropped, so closing or saving is up to the user.
        oExcel.Visible = True
        oExcel = Nothing

        '************************End of Code************************
    End Sub

End Class
