' Manages the distance form's option panel and fills its result grids. Choosing the T
' dissimilarity radio clears both metric checkboxes, disables the KB panel and shows the T report.
' Choosing either the KB or the Kst radio disables the T panel and checks both Manhattan and
' Euclidean. The two grid builders turn a key list and a two-dimensional result array into a
' read-only DataTable view, with one row per key: a label column followed by values formatted to
' four decimals. The checkbox handlers switch dependent inputs on and off, and the L textbox is
' emptied whenever its checkbox changes.
Imports System.Windows.Forms
Imports System.Math
Partial Public Class frmMatrixDistance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, so the metric boxes are cleared and
    ''' the KB group disabled even when T is being deselected; the T panel setup runs only on the
    ''' checked side.
    ''' </summary>
    Private Sub RdoTdissimilarity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoTdissimilarity.CheckedChanged
        ChkManhattan.Checked = False
        ChkEuclidean.Checked = False
        GroupKBDissimilarity.Enabled = False
        If RdoTdissimilarity.Checked = True Then
            GroupTDissimilarity.Enabled = True
            GroupTDissimilarityReport.Visible = True
            ClearTdissimilarityControls()
        End If
    End Sub

    Private Sub RdoKBDissimilarity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoKBDissimilarity.CheckedChanged
        GroupTDissimilarity.Enabled = False
        If RdoKBDissimilarity.Checked = True Then
            GroupKBDissimilarity.Enabled = True
            ChkManhattan.Checked = True
            ChkEuclidean.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same behaviour as the KB handler: Kst uses the same KB group and turns on the same two
    ''' metric checkboxes.
    ''' </summary>
    Private Sub RdoKstDissimilarity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoKstDissimilarity.CheckedChanged
        GroupTDissimilarity.Enabled = False
        If RdoKstDissimilarity.Checked = True Then
            GroupKBDissimilarity.Enabled = True
            ChkManhattan.Checked = True
            ChkEuclidean.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Fills DataGridDistance from the form fields mvarArrKeysNotOne and mvarArrSumMatrixDistance.
    ''' Both the column headers and the row labels come from the key list, so the matrix is expected
    ''' to have one row and one column per key.
    ''' </summary>
    Private Sub setDataGridTDissimilarity()
        Dim i, j As Integer
        Dim tempDataTable As New DataTable
        Dim tempDataTableStyle As New DataGridTableStyle
        Dim sNewRow() As String

        Cursor.Current = Cursors.WaitCursor
        With DataGridDistance
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
            oCommonFunction.setColomnsToGrid("?", 80, tempDataTable, tempDataTableStyle)
            For i = 0 To mvarArrKeysNotOne.Length - 1
                oCommonFunction.setColomnsToGrid(mvarArrKeysNotOne(i), 60, tempDataTable, tempDataTableStyle)
            Next
            tempDataTableStyle.AllowSorting = False
            .TableStyles.Add(tempDataTableStyle)

            With tempDataTable
                ' Sized to the row count plus one, so slot 0 holds the key and the remaining slots
                ' hold the values; with 3 keys, ReDim(3) gives 4 slots. The same array is reused
                ' for every row because Rows.Add copies its values into a new row.
                ReDim sNewRow(mvarArrSumMatrixDistance.GetLength(0))
                For i = 0 To mvarArrSumMatrixDistance.GetLength(0) - 1
                    sNewRow(0) = mvarArrKeysNotOne(i)
                    For j = 0 To mvarArrSumMatrixDistance.GetLength(1) - 1
                        ' Four-decimal formatting rounds the value, so 0.12345 is shown as
                        ' "0.1235".
                        sNewRow(j + 1) = Format(mvarArrSumMatrixDistance(i, j), "0.0000")
                    Next
                    .Rows.Add(sNewRow)
                Next
            End With
            ' Hides the blank add-new row so the view shows only the computed rows.
            tempDataTable.DefaultView.AllowNew = False
            .DataSource = tempDataTable.DefaultView
        End With
    End Sub

    ''' <summary>
    ''' Overload that takes the grid, header keys and results as parameters, so any result grid can
    ''' be filled with the same layout.
    ''' </summary>
    Private Sub setDataGridTDissimilarity(ByVal DataGridResult As DataGrid, ByVal ArrKeysForHeder As Array, ByVal ArrResult As Array)
        Dim i, j As Integer
        Dim tempDataTable As New DataTable
        Dim tempDataTableStyle As New DataGridTableStyle
        Dim oNewRow() As String
        Dim vEntry As Single

        Cursor.Current = Cursors.WaitCursor
        With DataGridResult
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
            oCommonFunction.setColomnsToGrid("?", 80, tempDataTable, tempDataTableStyle)
            For i = 0 To ArrKeysForHeder.Length - 1
                oCommonFunction.setColomnsToGrid(ArrKeysForHeder(i), 60, tempDataTable, tempDataTableStyle)
            Next
            tempDataTableStyle.AllowSorting = False
            .TableStyles.Add(tempDataTableStyle)

            With tempDataTable
                ReDim oNewRow(ArrResult.GetLength(0))
                For i = 0 To ArrResult.GetLength(0) - 1
                    oNewRow(0) = ArrKeysForHeder(i)
                    For j = 0 To ArrResult.GetLength(1) - 1
                        vEntry = ArrResult(i, j)
                        ' Cells equal to Nothing, which covers an empty slot or a numeric zero,
                        ' are written directly as "0.0000".
                        If ArrResult(i, j) = Nothing Then
                            oNewRow(j + 1) = "0.0000"
                        Else
                            oNewRow(j + 1) = Format(vEntry, "0.0000")
                        End If
                    Next
                    .Rows.Add(oNewRow)
                Next
            End With
            tempDataTable.DefaultView.AllowNew = False
            .DataSource = tempDataTable.DefaultView
        End With
    End Sub

    ''' <summary>
    ''' Disables the dependent check controls while the sender is checked and enables them again
    ''' when it is cleared.
    ''' </summary>
    Private Sub ChkNoCorection_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender.Checked = True Then
            setChkControlEnabled(False)
        Else
            setChkControlEnabled(True)
        End If
    End Sub

    ''' <summary>
    ''' The text is emptied on both enable and disable, so a typed L value is discarded whenever the
    ''' checkbox is toggled.
    ''' </summary>
    Private Sub setLControlEnabled(ByVal b As Boolean)
        txtL.Text = ""
        txtL.Enabled = b
    End Sub

    Private Sub ChkL_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkL.CheckedChanged
        If sender.Checked = True Then
            setLControlEnabled(True)
        Else
            setLControlEnabled(False)
        End If
    End Sub

End Class
