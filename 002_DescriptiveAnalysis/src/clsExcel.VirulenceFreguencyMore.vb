' Opens a new Excel workbook from an array of grids and charts the first grid's numeric columns as
' clustered column charts. Every grid column after the first becomes one series labelled P1, P2
' and so on. These series are written transposed to the first sheet, and one overall chart of all
' rows is placed on the second sheet. Then each grid row gets its own smaller chart, laid out two
' per line beneath it.
Partial Public Class clsExcel
    Public Sub VirulenceFreguencyMore(ByVal arrDataGrid As Array)
        Dim xlApp As Object = Nothing
        Dim xlBook As Object = Nothing
        Dim xlFirstSheet As Object
        Dim xlSecondSheet As Object
        Dim xlDataSheet As Object
        Dim xlcharrt As Object
        Dim xlColAxeType As Object = Nothing
        Dim xlRowAxeType As Object = Nothing

        ' Returning here on a missing array means Excel is never started.
        If IsNothing(arrDataGrid) Then Return

        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Add()
        ' The indexing below reads three worksheets.
        Common.clsCommonFunction.setWorksheetsCount(xlBook, 3)

        With xlBook
            xlDataSheet = .Worksheets(1)
        End With
        xlDataSheet = xlBook.Worksheets(1)
        xlFirstSheet = xlBook.Worksheets(2)
        xlSecondSheet = xlBook.Worksheets(3)

        Dim I As Integer
        Dim II As Integer
        Dim intRows As Integer
        Dim intCols As Integer
        Dim intTopPoint As Integer
        Dim cpuci(,) As Object
        Dim intYForDataGridInOneColumn As Integer

        Call setDataGrid(arrDataGrid, 5, 1, xlSecondSheet)

        intRows = 0

        intRows = arrDataGrid(0).DataSource.Rows.count
        ' First dimension: one slot per grid column except column 0. Second dimension: the label
        ' in slot 0, then one slot per grid row.
        ReDim cpuci(arrDataGrid(0).DataSource.columns.count - 2, intRows)
        For I = 0 To arrDataGrid(0).DataSource.columns.count - 2
            intCols = 1
            cpuci(I, 0) = "P" & I + 1
            For II = 1 To arrDataGrid(0).DataSource.Rows.count
                ' Grid column I+1 fills series I, so grid column 0 is never plotted.
                cpuci(I, intCols) = arrDataGrid(0)(II - 1, I + 1)
                intCols = intCols + 1
            Next
        Next

        With xlDataSheet
            For I = 0 To cpuci.GetLength(0) - 1
                For II = 0 To cpuci.GetLength(1) - 1
                    ' The block starts at row 4, column 2 (B). For 3 series and 4 rows, cpuci is 3
                    ' by 5 and fills B4:F6.
                    .Cells(I + 1 + 3, II + 1 + 1).Value = cpuci(I, II)
                Next
            Next
        End With
        xlcharrt = xlFirstSheet.ChartObjects.Add(Left:=100, Width:=700, Top:=100, Height:=250)

        With xlcharrt.Chart
            .ChartType = 51 ' xlColumnClustered
            .SetSourceData(Source:=xlDataSheet.Range(xlDataSheet.Cells(4, 2),
                            xlDataSheet.Cells(I + 3, II + 1)))
            .HasTitle = True
            .ChartTitle.Caption = "Comparison of virulence frequencies."
            .ChartTitle.Font.Size = 14

            With .Axes(1) ' xlCategory
                .HasTitle = True
                .AxisTitle.Caption = "rhrthrfh"
                .AxisTitle.Orientation = xlRowAxeType.xlHorizontal
            End With
            With .Axes(2) ' xlValue
                .HasTitle = True
                .AxisTitle.Caption = "value"
                .AxisTitle.Orientation = xlRowAxeType.xlVertical

            End With
        End With

        intYForDataGridInOneColumn = cpuci.GetLength(0)

        ' The labels are copied below the block, starting at row length+5. For 3 series that is
        ' rows 8 to 10 of column B.
        For I = 0 To intYForDataGridInOneColumn - 1
            xlDataSheet.Cells(intYForDataGridInOneColumn + I + 5, 2).Value = cpuci(I, 0)
        Next

        For I = 1 To arrDataGrid(0).DataSource.Rows.count
            For II = 0 To cpuci.GetLength(0) - 1
                ' Column C is overwritten on each pass, so it ends holding the last grid row.
                xlDataSheet.Cells(intYForDataGridInOneColumn + II + 5, 3).Value = cpuci(II, I)
            Next

            If I Mod 2 <> 0 Then
                intTopPoint = intTopPoint + 350
                xlcharrt = xlFirstSheet.ChartObjects.Add(Left:=100, Width:=350, Top:=intTopPoint, Height:=250)

            Else
                xlcharrt = xlFirstSheet.ChartObjects.Add(Left:=450, Width:=350, Top:=intTopPoint, Height:=250)

            End If

            With xlcharrt.Chart
                .ChartType = 51 ' xlColumnClustered
                ' Sheet column I+2 holds grid row I's values for every series.
                .SetSourceData(Source:=xlDataSheet.Range(xlDataSheet.Cells(4, I + 2),
                            xlDataSheet.Cells(4 + intYForDataGridInOneColumn - 1, I + 2)))
                .HasTitle = True
                .ChartTitle.Caption = "Comparison of virulence frequencies."
                .ChartTitle.Font.Size = 14

                With .Axes(1) ' xlCategory
                    .HasTitle = True
                    .AxisTitle.Caption = "rhrthrfh"
                    .AxisTitle.Orientation = xlRowAxeType.xlHorizontal
                End With
                With .Axes(2) ' xlValue
                    .HasTitle = True
                    .AxisTitle.Caption = "value"
                    .AxisTitle.Orientation = xlRowAxeType.xlVertical

                End With

            End With
        Next

        xlApp.Visible = True
        ' This releases only the local reference, so the workbook stays open in Excel.
        xlApp = Nothing
    End Sub

End Class
