' Fills one cell of each between-population comparison grid for a pair of files chosen from
' lstFilesToRun, and strips leading fields from delimited strings. For each pair, the shared
' oBetweenPopulationDiversity object is reset and given the column file and the row file, which
' are looked up through myHT. Its indices are computed only when the two files differ. The results
' are then written into grids selected by the Simple, Jaccard and Dice check boxes and by
' bKbIndex. A new differential-assignment object is built for each pair, with the column file as
' group 0 and the row file as group 1.
Option Strict Off
Option Explicit On

Imports ProgressWindow.frmProgress
Imports Common.clsExportDataGridToExcel
Imports Common.clsExportDataGridToCsv
Imports Common.General1

Partial Public Class frmDataEntryGroup
    Inherits System.Windows.Forms.Form


#Region "Fill Data Grids of Properties"

    ''' <summary>
    ''' Writes to grid column iCol + 1, so grid column 0 is never touched here. The cell at (iRow,
    ''' iCol + 1) compares file iCol (cFileProperty) with file iRow (cFilePropertyTo).
    ''' </summary>
    Private Sub setValueDataGridsBetweenPopulationDiversity(ByVal iRow As Integer, ByVal iCol As Integer)
        Dim oDifferentialAssigmentProblem As Common.clsDifferentialAssigmentProblem
        With oBetweenPopulationDiversity
            ' Every result field is zeroed first because oBetweenPopulationDiversity is shared
            ' between calls. On the diagonal, getIndexs is skipped, so without this reset the
            ' cells would show the previous pair's results instead of zeros.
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
            .cFileProperty = myHT(lstFilesToRun.Items(iCol))
            .cFilePropertyTo = myHT(lstFilesToRun.Items(iRow))

            .FileName = .cFileProperty.FileName
            .FileNameTo = .cFilePropertyTo.FileName

            ' A file compared with itself keeps the zeroed values.
            If iCol <> iRow Then
                ' ObdefenIndex must be assigned before getIndexs runs on this pair.
                .ObdefenIndex = bKbIndex
                ' Receives the same three check-box states that decide which grids are written
                ' below. Grids for unchecked measures are left holding whatever they had before.
                .getIndexs(ChkSimple.Checked, ChkJaccard.Checked, ChkDice.Checked)
            End If

            ' These four grids are written for every pair, whatever the check boxes say.
            DataGridNei1972.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.NAB))
            DataGridNei1973.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.GST))
            DataGridObdefenLeonard.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.KL))
            DataGridRogers.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.RAB))

            If ChkSimple.CheckState = CheckState.Checked Then
                DataGridObdefenGstDUm.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.KWDUSimple))
                DataGridObdefenGstGUm.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.KWGUSimple))
            End If

            If ChkJaccard.CheckState = CheckState.Checked Then
                DataGridObdefenGstDUj.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.KWDUJaccard))
                DataGridObdefenGstGUj.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.KWGUJaccard))
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                DataGridObdefenGstDUd.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.KWDUDice))
                DataGridObdefenGstGUd.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.KWGUDice))
            End If

            If ChkSimple.CheckState = CheckState.Checked Then DataGridDADSimple.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.DADSimple))
            If ChkJaccard.CheckState = CheckState.Checked Then DataGridDADJaccard.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.DADJaccard))
            If ChkDice.CheckState = CheckState.Checked Then DataGridDADDice.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.DADDice))

            ' The KB grids also need bKbIndex, the same flag passed as ObdefenIndex.
            If ChkSimple.CheckState = CheckState.Checked And bKbIndex Then DataGridKBSimple.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.KBSimple))
            If ChkJaccard.CheckState = CheckState.Checked And bKbIndex Then DataGridKBJaccard.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.KBJaccard))
            If ChkDice.CheckState = CheckState.Checked And bKbIndex Then DataGridKBDice.Item(iRow, iCol + 1) = OneZeroFormat(CSng(.KBDice))

            ' Measure index 0, 1 and 2 match Simple, Jaccard and Dice, as the check-box tests
            ' below show.
            oDifferentialAssigmentProblem = New Common.clsDifferentialAssigmentProblem
            With oDifferentialAssigmentProblem
                .addGroop(oBetweenPopulationDiversity.cFileProperty, 0)
                .addGroop(oBetweenPopulationDiversity.cFilePropertyTo, 1)
                If ChkSimple.CheckState = CheckState.Checked Then
                    DataGridDiffAPSimple.Item(iRow, iCol + 1) = .getDifferentialAssigmentProblem(0)
                    ' MinDeffMoveFromAverage is read right after the matching move-average call
                    ' for the same measure. Keep each read paired with its call when reordering.
                    DataGridDiffAPSimpleMove.Item(iRow, iCol + 1) = .getMoveDifferentialAssigmentProblemAverage(0, DifferentialAssigmentProblemMoveCount)
                    DataGridDiffAPSimpleMoveMin.Item(iRow, iCol + 1) = .MinDeffMoveFromAverage
                End If
                If ChkJaccard.CheckState = CheckState.Checked Then
                    DataGridDiffAPJaccard.Item(iRow, iCol + 1) = .getDifferentialAssigmentProblem(1)
                    DataGridDiffAPJaccardMove.Item(iRow, iCol + 1) = .getMoveDifferentialAssigmentProblemAverage(1, DifferentialAssigmentProblemMoveCount)
                    DataGridDiffAPJaccardMoveMin.Item(iRow, iCol + 1) = .MinDeffMoveFromAverage
                End If
                If ChkDice.CheckState = CheckState.Checked Then
                    DataGridDiffAPDice.Item(iRow, iCol + 1) = .getDifferentialAssigmentProblem(2)
                    DataGridDiffAPDiceMove.Item(iRow, iCol + 1) = .getMoveDifferentialAssigmentProblemAverage(2, DifferentialAssigmentProblemMoveCount)
                    DataGridDiffAPDiceMoveMin.Item(iRow, iCol + 1) = .MinDeffMoveFromAverage
                End If
            End With

            ' These use Format with "0.000" rather than OneZeroFormat and are written for every
            ' pair, so a diagonal cell shows "0.000".
            DataGridSimpsonDU.Item(iRow, iCol + 1) = Format(oBetweenPopulationDiversity.DUsi, "0.000")
            DataGridSimpsonGU.Item(iRow, iCol + 1) = Format(oBetweenPopulationDiversity.GUsi, "0.000")
            DataGridShannonDU.Item(iRow, iCol + 1) = Format(oBetweenPopulationDiversity.DUsh, "0.000")
            DataGridShannonGU.Item(iRow, iCol + 1) = Format(oBetweenPopulationDiversity.GUsh, "0.000")

        End With
    End Sub

    ''' <summary>
    ''' For each string, Substring keeps the first column delimiter and everything after it. Replace
    ''' then removes every delimiter and Trim strips surrounding spaces. For example, with delimiter
    ''' ",", "id,1,0" becomes ",1,0" and then "10". A string without the delimiter makes IndexOf
    ''' return -1, and Substring(-1) throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Function getArray(ByVal arrTemp() As String, ByVal cFileProperty As Common.clsFileProperty) As System.Array
        Dim arrReturn() As String
        Dim lIndex As Integer

        ' An empty input gives arrReturn(-1), an empty array, so the loop does not run and an
        ' empty array is returned.
        ReDim Preserve arrReturn(arrTemp.Length - 1)

        For lIndex = 0 To arrTemp.Length - 1
            arrReturn(lIndex) = arrTemp(lIndex).Substring(arrTemp(lIndex).IndexOf(cFileProperty.ColumnDelimiter))
            arrReturn(lIndex) = arrReturn(lIndex).Replace(cFileProperty.ColumnDelimiter, "").Trim
        Next

        Return arrReturn

    End Function

#End Region

End Class
