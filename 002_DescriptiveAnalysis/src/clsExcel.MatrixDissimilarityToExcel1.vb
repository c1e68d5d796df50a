' Opens a new Excel instance through late-bound automation and builds a workbook with one sheet
' for each dissimilarity matrix passed in (simple mismatch, Jaccard, Dice), skipping any that is
' Nothing. Each filled sheet gets the same layout: three merged title rows, a header row of column
' captions from the reference grid, and one row per matrix line parsed from a semicolon-separated
' string. Below that come a caption row, two file-name labels and two grids written side by side
' through setDataGrid. Filled sheets are packed from the first sheet onward, so a missing matrix
' leaves no gap, and Excel is shown at the end with the workbook unsaved. Option Strict Off is
' needed because every Excel object is held as Object and the matrix arrays are untyped, so Cells,
' Merge, Substring and the like resolve at run time.
Option Strict Off
Imports System.Windows.Forms
Imports Common

Partial Public Class clsExcel

    ''' <summary>
    ''' sFilesName must hold at least two names joined by "+", since parts 0 and 1 are read in every
    ''' filled block; iFileIndex0 and iFileIndex1 are the numbers shown after "P" in the two file
    ''' labels. Each matrix array holds one string per matrix row. The three matrices are checked
    ''' separately, so any combination of them may be Nothing.
    ''' </summary>
    Public Sub setMatrixDissimilarityToExcel1(ByVal arrDataGrid As DataGrid, ByVal arrSimpleMismatch As Array, ByVal arrJaccardDissimilarity As Array, ByVal arrDiceDissimilarityas As Array, ByVal DataGridMatrixOne1 As DataGrid, ByVal DataGridMatrixOne2 As DataGrid, ByVal sFilesName As String, ByVal iFileIndex0 As Integer, ByVal iFileIndex1 As Integer)
        ' Returning before CreateObject means no Excel process is started when there is no
        ' reference grid, even if matrices are supplied.
        If IsNothing(arrDataGrid) Then Exit Sub
        Dim iRowIndex As Integer
        Dim iColIndex As Integer
        Dim arrLine() As String
        Dim l As Integer
        Dim oExcel As Object
        Dim oBooks As Object
        Dim ws As Object
        Dim wsSimpleMismatch As Object
        Dim wsJaccardMismatch As Object
        Dim wsDiceDissimilarityas As Object
        Dim sCapital As String
        Dim sArrFilesName() As String
        Dim k As Integer
        Dim sMatrixDissimilarity As String
        ' CreateObject starts a new Excel process by its ProgID, so Excel must be installed; the
        ' instance stays hidden until Visible is set at the end.
        oExcel = CreateObject("Excel.Application")
        oBooks = oExcel.Workbooks.Add
        ws = oBooks
        ' Worksheets(3) is read here whether or not Dice data is given, so the new workbook is
        ' given at least three sheets.
        Common.clsCommonFunction.setWorksheetsCount(oBooks, 3)
        wsSimpleMismatch = oBooks.Worksheets(1)
        wsJaccardMismatch = oBooks.Worksheets(2)
        wsDiceDissimilarityas = oBooks.Worksheets(3)
        ws = Nothing
        oMessages = New clsMessages
        ' oMessages is a field of the class, not a local; the object used from here on is the one
        ' returned by getInstance, and every message text on the sheets is looked up through it by
        ' key.
        oMessages = clsMessages.getInstance()
        ' A value such as "A+B" gives "A" and "B" for the two file labels; with fewer than two
        ' parts, sArrFilesName(1) would be out of range when the labels are written.
        sArrFilesName = sFilesName.Split("+")
        ' sCapital is the prefix of each row label in column B, followed by the 1-based row
        ' number, so three matrix rows are labelled with the prefix and 1, 2 and 3.
        sCapital = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116190", "ph")
        ' Fetched once and reused as the row-1 title of every sheet that is filled.
        sMatrixDissimilarity = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115845", "M115845")
        '----------------------------------------------------------------------------------Fill Simple Mismatch Workshot--------------------------------------------------------------------
        If arrSimpleMismatch IsNot Nothing Then
            '-------------------------------Fill Title------------------------------------------------------------------------------------------------------------------------
            With wsSimpleMismatch
                ' The tab is named with the same message text that appears as the third title row,
                ' so tab and heading match.
                .Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117820", "M117820")
                ' Titles span columns C to O (3 to 15); the section caption further down uses the
                ' same span so the headings line up over the matrix.
                With .Range(.Cells(1, 3), .Cells(1, 15))
                    .Merge()
                    .Value = sMatrixDissimilarity
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                End With
                With .Range(.Cells(2, 3), .Cells(2, 15))
                    .Merge()
                    .Value = sFilesName
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                End With
                With .Range(.Cells(3, 3), .Cells(3, 15))
                    .Merge()
                    .Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117820", "M117820")
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                End With
            End With
            '-------------------------------------------------------Fill "Gold Standard" Table ------------------------------------------------------------------------------------------------------------------------
            k = 5 : l = 2
            ' The header row depends only on the grid's data source: when it is Nothing, row 4
            ' stays empty but the matrix rows are still written. DataSource is read late-bound and
            ' must expose Table.Columns, as a DataView does.
            If arrDataGrid.DataSource IsNot Nothing Then
                iColIndex = 0
                Dim dcColumn As DataColumn
                For Each dcColumn In arrDataGrid.DataSource.Table.Columns
                    ' Captions go to row 4 (k - 1) starting at column B (l = 2), one column per
                    ' DataColumn; the "@" text format is set before the value so captions that
                    ' look like numbers or dates are kept as typed.
                    wsSimpleMismatch.Cells(k - 1, iColIndex + l).NumberFormat = "@"
                    wsSimpleMismatch.Cells(k - 1, iColIndex + l).Value = dcColumn.Caption
                    iColIndex = iColIndex + 1
                Next
            End If
            '------------------------------------------------------------------Fill Dissimilarities ------------------------------------------------------------------------------------------------------------------------
            For iRowIndex = 0 To arrSimpleMismatch.GetLength(0) - 1
                ' Each row string is expected to end with one trailing separator, which is dropped
                ' before splitting: "0.5;0.25;" becomes "0.5;0.25" and then two cells. The string
                ' must have at least one character for the Substring length to be valid.
                arrLine = Split(arrSimpleMismatch(iRowIndex).Substring(0, arrSimpleMismatch(iRowIndex).Length - 1), ";")
                ' Matrix row i (0-based) goes to sheet row i + 5, directly under the caption row,
                ' with its label in column B.
                wsSimpleMismatch.Cells(iRowIndex + 5, 2).Value = sCapital & (iRowIndex + 1).ToString
                For iColIndex = 0 To arrLine.GetLength(0) - 1
                    ' Values start at column C (iColIndex + 3). Comparing with vbNullString in
                    ' Visual Basic also matches "", so empty entries are written as an empty
                    ' string and only non-empty ones go through OneZeroFormat; CObj gives both
                    ' branches of If the Object type.
                    wsSimpleMismatch.Cells(iRowIndex + 5, iColIndex + 1 + 1 + 1).Value = If(arrLine(iColIndex) = vbNullString, "", CObj(OneZeroFormat(arrLine(iColIndex))))
                Next
            Next iRowIndex
            '---------------------------------------------------------------- "Matrix Dissimilarity" Fill Table -------------------------------------------------------------------------------------
            k = iRowIndex + 7
            l = 2
            ' After the For loop iRowIndex equals the row count, so with 3 matrix rows (sheet rows
            ' 5 to 7) this caption lands on row 10, labels on 11 and grids on 13. With an empty
            ' array the loop does not run, iRowIndex stays 0 and the caption lands on row 7.
            With wsSimpleMismatch.Range(wsSimpleMismatch.Cells(k, 3), wsSimpleMismatch.Cells(k, 15))
                .Merge()
                .Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115846", "M115846")
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
            '-------------------------------------------------------File Name 1 ------------------------------------------------------------------------------------------------------------------------
            k = iRowIndex + 8
            ' The first file label covers columns C to G on the row after the caption; with
            ' iFileIndex0 = 1 and a first name "A" it reads "P1 - A".
            With wsSimpleMismatch.Range(wsSimpleMismatch.Cells(k, 3), wsSimpleMismatch.Cells(k, 7))
                .Merge()
                .Value = "P" & iFileIndex0 & " - " & sArrFilesName(0)
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
            '-------------------------------------------------------File Name 2 ------------------------------------------------------------------------------------------------------------------------
            k = iRowIndex + 8
            ' The second label covers columns K to O on the same row, so each label sits over the
            ' area where its grid starts (columns B and J).
            With wsSimpleMismatch.Range(wsSimpleMismatch.Cells(k, 11), wsSimpleMismatch.Cells(k, 15))
                .Merge()
                .Value = "P" & iFileIndex1 & " - " & sArrFilesName(1)
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
            '-------------------------------------------------------File Name 2 Table ------------------------------------------------------------------------------------------------------------------------
            k = iRowIndex + 10
            ' Both grids start one blank row below the labels (k = iRowIndex + 10); the first is
            ' given column B and the second column J (l = 10), eight columns further right.
            Call setDataGrid(DataGridMatrixOne1, k, l, wsSimpleMismatch)
            l = 10
            ' l is left at 10 here, but each later block sets l back to 2 before writing its
            ' header and footer, so nothing carries over between sheets.
            Call setDataGrid(DataGridMatrixOne2, k, l, wsSimpleMismatch)
        End If
        '-------------------------------------------------------------------------------End Fill Simple Mismatch -------------------------------------------------------------------
        '----------------------------------------------------------------------------------Fill Jaccard Mismatch Workshot--------------------------------------------------------------------
        If arrJaccardDissimilarity IsNot Nothing Then
            ' The Jaccard matrix takes sheet 2 only when the simple-mismatch sheet was filled,
            ' otherwise sheet 1; wsSimpleMismatch is reused as the current-sheet variable in all
            ' three blocks.
            If arrSimpleMismatch IsNot Nothing Then
                wsSimpleMismatch = oBooks.Worksheets(2)
            Else
                wsSimpleMismatch = oBooks.Worksheets(1)
            End If

            '-------------------------------Fill Title------------------------------------------------------------------------------------------------------------------------
            With wsSimpleMismatch
                ' The layout repeats the first block; the tab name, the third title, the source
                ' array and the centring and border on the file-name row are what differ.
                .Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117825", "M117825")

                With .Range(.Cells(1, 3), .Cells(1, 15))
                    .Merge()
                    .Value = sMatrixDissimilarity
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                End With
                '-------------------------------------------------------File Name 0 ------------------------------------------------------------------------------------------------------------------------
                With .Range(.Cells(2, 3), .Cells(2, 15))
                    .Merge()
                    .Value = sFilesName
                    ' The alignment is passed as a number because late-bound code has no access to
                    ' the Excel enumerations.
                    .HorizontalAlignment = -4108 ' xlCenter
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                    ' Line style 1 draws a continuous outline around the whole merged file-name
                    ' range.
                    .BorderAround(1) ' xlContinuous
                End With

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
            '-------------------------------------------------------Fill "Gold Standard" Table ------------------------------------------------------------------------------------------------------------------------
            k = 5 : l = 2
            ' The header row is written again for this sheet because each sheet is filled on its
            ' own from the same reference grid.
            If arrDataGrid.DataSource IsNot Nothing Then
                iColIndex = 0
                Dim dcColumn As DataColumn
                For Each dcColumn In arrDataGrid.DataSource.Table.Columns
                    wsSimpleMismatch.Cells(k - 1, iColIndex + l).NumberFormat = "@"
                    wsSimpleMismatch.Cells(k - 1, iColIndex + l).Value = dcColumn.Caption
                    iColIndex = iColIndex + 1
                Next
            End If
            ' ---------------------------------------------------------------------Fill Dissimilarities ------------------------------------------------------------------------------------------------------------------------ ---------------------------------------------------------------------Fill Dissimilarities -------------------------------------------------------------------------------------------------------------------------
            For iRowIndex = 0 To arrJaccardDissimilarity.GetLength(0) - 1
                ' Same parsing rule as the first block: the trailing character is dropped, then
                ' the rest is split on ";", with row i going to sheet row i + 5.
                arrLine = Split(arrJaccardDissimilarity(iRowIndex).Substring(0, arrJaccardDissimilarity(iRowIndex).Length - 1), ";")
                wsSimpleMismatch.Cells(iRowIndex + 5, 2).Value = sCapital & (iRowIndex + 1).ToString
                For iColIndex = 0 To arrLine.GetLength(0) - 1
                    wsSimpleMismatch.Cells(iRowIndex + 5, iColIndex + 1 + 1 + 1).Value = If(arrLine(iColIndex) = vbNullString, "", CObj(OneZeroFormat(arrLine(iColIndex))))
                Next
            Next iRowIndex
            '---------------------------------------------------------------- "Matrix Dissimilarity" Fill Table -------------------------------------------------------------------------------------
            k = iRowIndex + 7
            l = 2
            ' k comes from this block's own iRowIndex, so the footer position follows the Jaccard
            ' row count, not that of the earlier sheet.
            With wsSimpleMismatch.Range(wsSimpleMismatch.Cells(k, 3), wsSimpleMismatch.Cells(k, 15))
                .Merge()
                .Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115846", "M115846")
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
            '-------------------------------------------------------File Name 1 ------------------------------------------------------------------------------------------------------------------------
            k = iRowIndex + 8
            With wsSimpleMismatch.Range(wsSimpleMismatch.Cells(k, 3), wsSimpleMismatch.Cells(k, 7))
                .Merge()
                ' The file labels are built the same way on every sheet, from the first two "+"
                ' parts and the two index numbers.
                .Value = "P" & iFileIndex0 & " - " & sArrFilesName(0)
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
            '-------------------------------------------------------File Name 2 ------------------------------------------------------------------------------------------------------------------------
            k = iRowIndex + 8
            With wsSimpleMismatch.Range(wsSimpleMismatch.Cells(k, 11), wsSimpleMismatch.Cells(k, 15))
                .Merge()
                .Value = "P" & iFileIndex1 & " - " & sArrFilesName(1)
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
            '-------------------------------------------------------File Name 2 Table ------------------------------------------------------------------------------------------------------------------------
            k = iRowIndex + 10
            ' Each filled sheet gets both grids under its own matrix, in the same B and J columns.
            Call setDataGrid(DataGridMatrixOne1, k, l, wsSimpleMismatch)
            l = 10
            Call setDataGrid(DataGridMatrixOne2, k, l, wsSimpleMismatch)
        End If
        '-------------------------------------------------------------------------------End Fill Jaccard Mismatch -------------------------------------------------------------------
        '----------------------------------------------------------------------------------Fill DiceMismatch Workshot--------------------------------------------------------------------
        If arrDiceDissimilarityas IsNot Nothing Then
            ' Dice takes the next free sheet: sheet 1 when neither earlier matrix was given, sheet
            ' 2 when exactly one was (the Or branch is reached only when they are not both
            ' Nothing), and sheet 3 when both were. And and Or do not short-circuit here, which
            ' only means both Nothing checks are evaluated.
            If arrSimpleMismatch Is Nothing And arrJaccardDissimilarity Is Nothing Then
                wsSimpleMismatch = oBooks.Worksheets(1)
            ElseIf arrSimpleMismatch Is Nothing Or arrJaccardDissimilarity Is Nothing Then
                wsSimpleMismatch = oBooks.Worksheets(2)
            ElseIf arrSimpleMismatch IsNot Nothing And arrJaccardDissimilarity IsNot Nothing Then
                wsSimpleMismatch = oBooks.Worksheets(3)

            End If

            '-------------------------------Fill Title------------------------------------------------------------------------------------------------------------------------
            With wsSimpleMismatch
                ' The tab name and third title come from the Dice message key; the rest of the
                ' heading matches the other sheets.
                .Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117830", "M117830")
                With .Range(.Cells(1, 3), .Cells(1, 15))
                    .Merge()
                    .Value = sMatrixDissimilarity
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                End With
                '-------------------------------------------------------File Name 0 ------------------------------------------------------------------------------------------------------------------------
                With .Range(.Cells(2, 3), .Cells(2, 15))
                    .Merge()
                    .Value = sFilesName
                    With .Font
                        .Name = "Aerial"
                        .Bold = True
                        .Size = 10
                    End With
                End With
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
            '-------------------------------------------------------Fill "Gold Standard" Table ------------------------------------------------------------------------------------------------------------------------
            k = 5 : l = 2
            ' The header row is filled from the same grid columns as on the other sheets, in row 4
            ' from column B.
            If arrDataGrid.DataSource IsNot Nothing Then
                iColIndex = 0
                Dim dcColumn As DataColumn
                For Each dcColumn In arrDataGrid.DataSource.Table.Columns
                    wsSimpleMismatch.Cells(k - 1, iColIndex + l).NumberFormat = "@"
                    wsSimpleMismatch.Cells(k - 1, iColIndex + l).Value = dcColumn.Caption
                    iColIndex = iColIndex + 1
                Next
            End If
            ' --------------------------------------------------------------------- Fill Dissimilarities ------------------------------------------------------------------------------------------------------------------------ ---------------------------------------------------------------------Fill Dissimilarities -------------------------------------------------------------------------------------------------------------------------
            For iRowIndex = 0 To arrDiceDissimilarityas.GetLength(0) - 1
                ' Dice rows are parsed and placed like the others: trailing character dropped,
                ' split on ";", row i at sheet row i + 5 with values from column C.
                arrLine = Split(arrDiceDissimilarityas(iRowIndex).Substring(0, arrDiceDissimilarityas(iRowIndex).Length - 1), ";")
                wsSimpleMismatch.Cells(iRowIndex + 5, 2).Value = sCapital & (iRowIndex + 1).ToString
                For iColIndex = 0 To arrLine.GetLength(0) - 1
                    wsSimpleMismatch.Cells(iRowIndex + 5, iColIndex + 1 + 1 + 1).Value = If(arrLine(iColIndex) = vbNullString, "", CObj(OneZeroFormat(arrLine(iColIndex))))
                Next
            Next iRowIndex
            '---------------------------------------------------------------- "Matrix Dissimilarity" Fill Table -------------------------------------------------------------------------------------
            k = iRowIndex + 7
            l = 2
            ' As in the other blocks, the caption row sits two rows below the last matrix row, at
            ' iRowIndex + 7.
            With wsSimpleMismatch.Range(wsSimpleMismatch.Cells(k, 3), wsSimpleMismatch.Cells(k, 15))
                .Merge()
                .Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115846", "M115846")
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
            '-------------------------------------------------------File Name 1 ------------------------------------------------------------------------------------------------------------------------
            k = iRowIndex + 8
            With wsSimpleMismatch.Range(wsSimpleMismatch.Cells(k, 3), wsSimpleMismatch.Cells(k, 7))
                .Merge()
                ' The first label pairs iFileIndex0 with the first "+" part, the second label
                ' pairs iFileIndex1 with the second.
                .Value = "P" & iFileIndex0 & " - " & sArrFilesName(0)
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
            '-------------------------------------------------------File Name 2 ------------------------------------------------------------------------------------------------------------------------
            k = iRowIndex + 8
            With wsSimpleMismatch.Range(wsSimpleMismatch.Cells(k, 11), wsSimpleMismatch.Cells(k, 15))
                .Merge()
                .Value = "P" & iFileIndex1 & " - " & sArrFilesName(1)
                With .Font
                    .Name = "Aerial"
                    .Bold = True
                    .Size = 10
                End With
            End With
            '-------------------------------------------------------File Name 2 Table ------------------------------------------------------------------------------------------------------------------------
            k = iRowIndex + 10
            ' The two grids follow at iRowIndex + 10, at columns B and then J, as on the earlier
            ' sheets.
            Call setDataGrid(DataGridMatrixOne1, k, l, wsSimpleMismatch)
            l = 10
            Call setDataGrid(DataGridMatrixOne2, k, l, wsSimpleMismatch)
        End If
        '-------------------------------------------------------------------------------End Fill DiceMismatch -------------------------------------------------------------------
        oExcel.Visible = True
        ' Clearing oExcel drops only this reference to the COM object; the visible Excel window
        ' and its workbook remain open for the user.
        oExcel = Nothing
    End Sub

End Class
