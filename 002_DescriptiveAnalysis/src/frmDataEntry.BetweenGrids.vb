' Builds and fills square comparison grids on the data-entry form, with one row and one column per
' file in lstFilesToRun. setDataGridsBetweenPopulationDiversity lays out an empty labelled matrix
' in a grid. setValueDataGridsBetweenPopulationDiversity then computes one pair of files and
' writes that pair's results into the same cell of every result grid, so the layout must exist
' before values are written. The shared oBetweenPopulationDiversity object carries the pair's
' measures from the computation to the writes, and the Simple, Jaccard and Dice check boxes decide
' which coefficient grids get values.
Imports Common
Partial Public Class frmDataEntry
    Inherits Form

#Region "Attributes"

    '********************BetweenPopulationDiversity****************************************

#End Region

#Region "Controls"

#End Region

#Region "BetweenPopulationDiversity"

    ''' <summary>
    ''' Produces N rows and N+1 columns for N listed files. Column 0 holds the row labels under
    ''' sTitle, and column k holds population k. For three files, the rows read label+"1", label+"2"
    ''' and label+"3", and the header shows the title followed by the same three names.
    ''' </summary>
    Private Sub setDataGridsBetweenPopulationDiversity(dgGrid As DataGrid, sTitle As String)
        Dim dtTable As New DataTable
        Dim tableStytle As New DataGridTableStyle
        Dim i As Integer, sItem As String
        Dim row As DataRow
        Dim sPopulationText As String

        With dgGrid
            .ReadOnly = True
            ' Clearing first means each call leaves only the one table style built here on the
            ' grid.
            .TableStyles.Clear()
            .CaptionVisible = False
            With oMessages
                setColomnsToGrid(sTitle, 55, dtTable, tableStytle)
                sPopulationText = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116060", "P")
            End With

            ' Each pass adds a column and a row with the same label, which keeps the matrix
            ' square.
            For i = 0 To lstFilesToRun.Items.Count - 1
                sItem = sPopulationText & (i + 1).ToString
                setColomnsToGrid(sItem, 40, dtTable, tableStytle)
                row = dtTable.NewRow
                row(0) = sItem
                dtTable.Rows.Add(row)
            Next

            With tableStytle
                .AllowSorting = False
            End With
            .TableStyles.Add(tableStytle)
            ' With AllowNew off, the view offers no blank entry row, so the row count stays equal
            ' to the file count.
            dtTable.DefaultView.AllowNew = False
            .DataSource = dtTable.DefaultView
        End With
    End Sub

    ''' <summary>
    ''' Compares the file at list position iCol with the file at position iRow and writes the
    ''' results to cell (iRow, iCol+1) of each result grid. The +1 skips the label column, so iRow=0
    ''' and iCol=2 land in row P1, column P3.
    ''' </summary>
    Private Sub setValueDataGridsBetweenPopulationDiversity(iRow As Integer, iCol As Integer)
        Dim oDifferentialAssigmentProblem As clsDifferentialAssigmentProblem
        ' Every measure is zeroed because the object is shared between calls. On the diagonal
        ' (iCol = iRow) getIndexs is skipped, so those cells show zeros rather than values left
        ' from the previous pair.
        With oBetweenPopulationDiversity
            .NAB = 0
            .GST = 0
            .GST_Obdefen = 0
            .KL = 0
            .RAB = 0
            .KWDUSimple = 0
            .KWGUSimple = 0
            .KWDUJaccard = 0
            .KWGUJaccard = 0
            .KWDUDice = 0
            .KWGUDice = 0
            .DADSimple = 0
            .DADJaccard = 0
            .DADDice = 0
            .KBSimple = 0
            .KBJaccard = 0
            .KBDice = 0
            .DUsi = 0
            .DUsh = 0
            .GUsi = 0
            .GUsh = 0


            ' Files are looked up in myHT by the list item itself, so each listed item must be a
            ' key there. The column index picks the source file and the row index picks the target
            ' file.
            .cFileProperty = CType(myHT.Item(lstFilesToRun.Items(iCol)), clsFileProperty)
            .cFilePropertyTo = CType(myHT.Item(lstFilesToRun.Items(iRow)), clsFileProperty)
            .FileName = .cFileProperty.FileName
            .FileNameTo = .cFilePropertyTo.FileName

            If iCol <> iRow Then
                .ObdefenIndex = bKbIndex
                .getIndexs(ChkSimple.Checked, ChkJaccard.Checked, ChkDice.Checked)
            End If
            DataGridNei1972.Item(iRow, iCol + 1) = OneZeroFormat(.NAB)
            DataGridNei1973.Item(iRow, iCol + 1) = OneZeroFormat(.GST)
            DataGridObdefenLeonard.Item(iRow, iCol + 1) = OneZeroFormat(.KL)
            DataGridRogers.Item(iRow, iCol + 1) = OneZeroFormat(.RAB)
            If ChkSimple.CheckState = CheckState.Checked Then     'simple
                DataGridObdefenGstDUm.Item(iRow, iCol + 1) = OneZeroFormat(.KWDUSimple)
                DataGridObdefenGstGUm.Item(iRow, iCol + 1) = OneZeroFormat(.KWGUSimple)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then     'jaccard
                DataGridObdefenGstDUj.Item(iRow, iCol + 1) = OneZeroFormat(.KWDUJaccard)
                DataGridObdefenGstGUj.Item(iRow, iCol + 1) = OneZeroFormat(.KWGUJaccard)
            End If
            If ChkDice.CheckState = CheckState.Checked Then      'Dice
                DataGridObdefenGstDUd.Item(iRow, iCol + 1) = OneZeroFormat(.KWDUDice)
                DataGridObdefenGstGUd.Item(iRow, iCol + 1) = OneZeroFormat(.KWGUDice)
            End If

            If ChkSimple.CheckState = CheckState.Checked Then
                DataGridDADSimple.Item(iRow, iCol + 1) = OneZeroFormat(.DADSimple)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                DataGridDADJaccard.Item(iRow, iCol + 1) = OneZeroFormat(.DADJaccard)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                DataGridDADDice.Item(iRow, iCol + 1) = OneZeroFormat(.DADDice)
            End If

            ' The KB grids are filled only when bKbIndex is set, the same flag passed as
            ' ObdefenIndex before the indices are computed.
            If ChkSimple.CheckState = CheckState.Checked And bKbIndex Then      'simple
                DataGridKBSimple.Item(iRow, iCol + 1) = OneZeroFormat(.KBSimple)
            End If
            If ChkJaccard.CheckState = CheckState.Checked And bKbIndex Then
                DataGridKBJaccard.Item(iRow, iCol + 1) = OneZeroFormat(.KBJaccard)
            End If
            If ChkDice.CheckState = CheckState.Checked And bKbIndex Then       'Dice
                DataGridKBDice.Item(iRow, iCol + 1) = OneZeroFormat(.KBDice)
            End If

            ' A new object for each call keeps groups from an earlier pair out of this one. Group
            ' 0 is the column file and group 1 is the row file. Unlike getIndexs, these results
            ' are also computed on the diagonal.
            oDifferentialAssigmentProblem = New clsDifferentialAssigmentProblem
            With oDifferentialAssigmentProblem
                ''''' simple
                .addGroop(oBetweenPopulationDiversity.cFileProperty, 0)
                .addGroop(oBetweenPopulationDiversity.cFilePropertyTo, 1)
                If ChkSimple.CheckState = CheckState.Checked Then
                    ' The first argument is 0, 1 or 2 in the Simple, Jaccard and Dice blocks
                    ' respectively.
                    DataGridDiffAPSimple.Item(iRow, iCol + 1) = .getDifferentialAssigmentProblem(0)
                    DataGridDiffAPSimpleMove.Item(iRow, iCol + 1) = .getMoveDifferentialAssigmentProblemAverage(0, DifferentialAssigmentProblemMoveCount)
                    ' Each Min grid takes MinDeffMoveFromAverage as it stands right after that
                    ' block's moving-average call, so reordering the lines changes which call
                    ' precedes each read.
                    DataGridDiffAPSimpleMoveMin.Item(iRow, iCol + 1) = .MinDeffMoveFromAverage
                End If
                '''' jaccard
                If ChkJaccard.CheckState = CheckState.Checked Then
                    DataGridDiffAPJaccard.Item(iRow, iCol + 1) = .getDifferentialAssigmentProblem(1)
                    DataGridDiffAPJaccardMove.Item(iRow, iCol + 1) = .getMoveDifferentialAssigmentProblemAverage(1, DifferentialAssigmentProblemMoveCount)
                    DataGridDiffAPJaccardMoveMin.Item(iRow, iCol + 1) = .MinDeffMoveFromAverage
                End If
                '''' dice
                If ChkDice.CheckState = CheckState.Checked Then
                    DataGridDiffAPDice.Item(iRow, iCol + 1) = .getDifferentialAssigmentProblem(2)
                    DataGridDiffAPDiceMove.Item(iRow, iCol + 1) = .getMoveDifferentialAssigmentProblemAverage(2, DifferentialAssigmentProblemMoveCount)
                    DataGridDiffAPDiceMoveMin.Item(iRow, iCol + 1) = .MinDeffMoveFromAverage
                End If
            End With

            ' Simpson and Shannon values use a fixed three-decimal format instead of
            ' OneZeroFormat, and they are written for every pair whatever the check boxes say.
            DataGridSimpsonDU.Item(iRow, iCol + 1) = Format(oBetweenPopulationDiversity.DUsi, "0.000")
            DataGridSimpsonGU.Item(iRow, iCol + 1) = Format(oBetweenPopulationDiversity.GUsi, "0.000")

            DataGridShannonDU.Item(iRow, iCol + 1) = Format(oBetweenPopulationDiversity.DUsh, "0.000")
            DataGridShannonGU.Item(iRow, iCol + 1) = Format(oBetweenPopulationDiversity.GUsh, "0.000")
        End With
    End Sub

    ''' <summary>
    ''' Drops everything before the first ColumnDelimiter in each line, removes all remaining
    ''' delimiters and trims the result. With ";" as the delimiter, "A;12;3 " becomes "123". An
    ''' empty input gives an empty array.
    ''' </summary>
    Private Function getArray(arrTemp As String(),
                                cFileProperty As clsFileProperty) As Array
        Dim i As Integer
        Dim arrNew() As String
        ReDim Preserve arrNew(arrTemp.Length - 1)
        For i = 0 To arrTemp.Length - 1
            ' For a line with no delimiter, IndexOf returns -1, which Substring rejects with an
            ' ArgumentOutOfRangeException.
            arrNew(i) = arrTemp(i).Substring(arrTemp(i).IndexOf(cFileProperty.ColumnDelimiter))
            arrNew(i) = arrNew(i).Replace(cFileProperty.ColumnDelimiter, "").Trim
        Next
        getArray = arrNew
    End Function

    ''' <summary>
    ''' Returns the index of the last tab page rather than the page count, so three pages give 2 and
    ''' no pages give -1.
    ''' </summary>
    Private Function getCountCurrentTabPage(cntrTab As TabControl) As Integer
        getCountCurrentTabPage = cntrTab.TabPages.Count - 1
    End Function

#End Region

End Class
