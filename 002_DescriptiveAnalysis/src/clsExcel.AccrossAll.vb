' Exports a descriptive-analysis result to a new Excel workbook through late-bound COM automation,
' which is why strict typing is off. The first worksheet gets a title, a second header and the
' grid contents through setDataGrid. The third worksheet gets a table built from the hashtable,
' with one row for each index from 0 to FilesToRun and one column for each entry's phenotype
' frequencies. The second worksheet holds a clustered column chart whose source is that table. The
' chart range comes from the loop counters left over after the table is written, so that step must
' run first.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Common
Imports Common.clsExecute
Imports Common.clsExceptions
Imports Common.clsUtilities
Imports Common.clsMessages
Imports System.Windows.Forms

Partial Public Class clsExcel
   ''' <summary>
   ''' Each clsAccrossAll value in hAccrossAll needs an ArrFreqPhenoType array with at least
   ''' FilesToRun + 1 elements, because rows are filled for indexes 0 through FilesToRun inclusive.
   ''' </summary>
   Public Sub AccrossAll(ByVal oDataGrid As DataGrid, ByVal FilesToRun As Integer, ByVal hAccrossAll As Hashtable)
        Dim oChartSheet As Object
        Dim oPlotSheet As Object
        Dim oChartSheetData As Object
        Dim lCounterRow As Integer
        Dim lCounterColumn As Integer
        Dim oApp As Object
        Dim oBook As Object 'Excel.Workbook
        Dim lStartRow As Integer
        Dim lStartColumn As Integer
        Dim chChart As Object
        Dim arrData(,) As Object
        Dim xlChart As Object = Nothing
        Dim xlAxis As Object = Nothing
        Dim sPhenoTypes() As String
        Dim oAccrossAll As clsAccrossAll
        Dim oTemp As IDictionaryEnumerator
        ' Returns before Excel is started, so a missing grid opens no workbook.
        If IsNothing(oDataGrid) Then Exit Sub

        oMessages = New clsMessages()
        ''Get our one and only instance of that class:
        oMessages = clsMessages.getInstance()

        Dim sChartSheetName As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115823", "M115823")

        oApp = CreateObject("Excel.Application")
        oBook = oApp.Workbooks.Add
        Common.clsCommonFunction.setWorksheetsCount(oBook, 3)
        ''Instantiate the worksheet objects:
        With oBook
            oChartSheet = .Worksheets(1)
        End With
        oChartSheet = oBook.Worksheets(1)
        oPlotSheet = oBook.Worksheets(2)
        oChartSheetData = oBook.Worksheets(3)

        With oChartSheet
            ''Name the worksheet
            If sChartSheetName.Length > 31 Then
                .Name = sChartSheetName.Substring(0, 30)
            Else
                .Name = sChartSheetName
            End If

            With .Range(.Cells(1, 3), .Cells(1, 15))
                .Merge()
                .Value = sChartSheetName
                .HorizontalAlignment = -4108 ' xlCenter
                .Font.Name = "Aerial"
                .Font.Bold = True
                .Font.Size = 10
                .BorderAround(1) ' xlContinuous
            End With

            With .Range(.Cells(3, 3), .Cells(3, 15))
                .Merge()
                .Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115825", "M115825")
                .HorizontalAlignment = -4108 ' xlCenter
                .Font.Name = "Aerial"
                .Font.Bold = True
                .Font.Size = 10
                .BorderAround(1) ' xlContinuous
            End With
        End With

        lStartColumn = 6
        lStartRow = 2
        setDataGrid(oDataGrid, lStartColumn, lStartRow, oChartSheet)
        ' Both bounds are inclusive upper indexes, so FilesToRun = 2 with three entries gives 3
        ' rows by 4 columns, with column 0 holding the label.
        ReDim arrData(FilesToRun, hAccrossAll.Count)
        For lCounterRow = 0 To FilesToRun
            ' Labels such as P1 and P2 in the first column become the chart's category names.
            arrData(lCounterRow, 0) = "P" & lCounterRow + 1
            lCounterColumn = 1
            ' The enumerator is recreated for every row, and column order follows the hashtable's
            ' enumeration order, which Hashtable does not tie to insertion order.
            oTemp = hAccrossAll.GetEnumerator()
            Do While oTemp.MoveNext()

                oAccrossAll = CType(oTemp.Value, clsAccrossAll)
                sPhenoTypes = oAccrossAll.ArrFreqPhenoType
                arrData(lCounterRow, lCounterColumn) = sPhenoTypes(lCounterRow)
                lCounterColumn = lCounterColumn + 1
            Loop
        Next
        With oChartSheetData
            For lCounterRow = 0 To arrData.GetLength(0) - 1
                For lCounterColumn = 0 To arrData.GetLength(1) - 1
                    ' The offsets place array cell (0,0) at row 4, column B.
                    .Cells(lCounterRow + 1 + 3, lCounterColumn + 1 + 1).Value = arrData(lCounterRow, lCounterColumn)
                Next
            Next
        End With
        ''_______________________________________________________________________________________________________________
        '' Add a clustered column chart of the frequencies to the second worksheet.
        ''_______________________________________________________________________________________________________________
        chChart = oPlotSheet.ChartObjects.Add(Left:=100, Width:=700, Top:=100, Height:=250)
        With chChart.Chart
            .ChartType = 51 ' xlColumnClustered
            ' After the loops the counters equal the array lengths, so in the 3 by 4 example the
            ' range runs from B4 to E6, exactly covering the written table.
            .SetSourceData(Source:=oChartSheetData.Range(oChartSheetData.Cells(4, 2), oChartSheetData.Cells(lCounterRow + 3, lCounterColumn + 1)))

            .HasTitle = True
            .ChartTitle.Caption = "Freguencies of Common Phenotypes"
            .ChartTitle.Font.Size = 14

            ''Set the X Axis Title
            ''--------------------
            With .Axes(1) ' xlCategory
                .HasTitle = True
                .AxisTitle.Caption = "Phenotypes"
                .AxisTitle.Orientation = -4128 ' xlHorizontal

            End With
            ''Set the Y Axis Title
            ''--------------------
            With .Axes(2) ' xlValue
                .HasTitle = True
                .AxisTitle.Caption = "Frequency"
                .AxisTitle.Orientation = -4166 ' xlVertical

            End With
        End With
        ' Releasing the reference afterwards leaves the visible Excel instance open for the user.
        oApp.Visible = True
        oApp = Nothing
    End Sub

End Class
