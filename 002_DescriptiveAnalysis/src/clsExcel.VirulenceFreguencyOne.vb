' Exports descriptive-analysis tables to Excel through late-bound COM automation.
' VirulenceFreguencyOne writes a grid's bound table onto sheet 1 through setDataGrid. It then
' copies the grid's second column, with generated labels, onto sheet 3 and charts that range on
' sheet 2. getHtmlForExcel wraps the table markup from getHtmlDataGrid in an HTML page, writes it
' to a temp file and opens that file in Excel. The array overload of setDataGrid stacks several
' grids down one sheet. Both public methods fill the shared oMessages field from
' clsMessages.getInstance before use.
Imports System.IO
Imports System.Security.AccessControl
Imports System.Text
Partial Public Class clsExcel

#Region " Class Member Declarations "

#End Region

    Public Sub VirulenceFreguencyOne(ByVal arrDataGrid As System.Windows.Forms.DataGrid)
        ' With no bound source the method returns before Excel is started. Every later DataSource
        ' access (.table.rows) is resolved at run time, not checked at compile time.
        If IsNothing(arrDataGrid.DataSource) Then Exit Sub
        oMessages = Common.clsMessages.getInstance()

        Dim i As Integer
        Dim j As Integer
        Dim x As String
        Dim arrDataToExport(,) As Object

        'Code to initialize the application.
        Dim oXL As Object
        ' CreateObject needs Excel installed. Because every call on oXL, oWB and the sheets is
        ' late-bound, a misspelled member fails only when that line runs.
        oXL = CreateObject("Excel.Application")

        ' Get a new workbook.
        Dim oWB As Object = oXL.Workbooks.Add
        Dim oSheet As Object
        Dim oSheet_2 As Object
        Dim oSheet_3 As Object

        With oWB
            ' Indexing a sheet that does not exist raises an error, so the new workbook is given
            ' at least three worksheets.
            Common.clsCommonFunction.setWorksheetsCount(oWB, 3)
            ' Sheet roles: sheet 1 takes the title and the full grid, sheet 3 holds the chart's
            ' source cells, and sheet 2 holds the chart.
            oSheet = .Worksheets(1)
            oSheet_2 = .Worksheets(2)
            oSheet_3 = .Worksheets(3)
        End With

        'redimensionnement du tableau
        ReDim arrDataToExport(arrDataGrid.DataSource.table.rows.count - 1, 1)

        Dim sheetTitle As String
        ' The same message text names sheet 1 and fills the merged header cell.
        sheetTitle = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117450", "M117450")
        With oSheet
            .Name = sheetTitle
            ' Columns 3 to 15 are C to O, so the title spans C1:O1.
            With .Range(.Cells(1, 3), .Cells(1, 15))
                .Merge()
                .Value = sheetTitle
                .Font.Name = "Aerial"
                .Font.Bold = True
                .Font.Size = 10
            End With
        End With

        Dim offSetRows As Integer
        Dim offSetColumns As Integer
        ' setDataGrid writes the captions on row offSetRows - 1 (row 5) and the data from row 6,
        ' starting at column 2 (B).
        offSetRows = 6
        offSetColumns = 2
        setDataGrid(arrDataGrid, offSetRows, offSetColumns, oSheet)

        ' Each row i gives a label "C" & (i + 1) and the grid cell (i, 1), which is converted to
        ' String through x. For three rows the labels are C1, C2 and C3.
        For i = 0 To arrDataGrid.DataSource.table.rows.count - 1
            x = arrDataGrid.Item(i, 1)
            arrDataToExport(i, 0) = "C" & i + 1
            arrDataToExport(i, 1) = x
        Next

        ' dans la feuille 3
        With oSheet_3
            ' Element (i, j) goes to row i + 4, column j + 2, so (0, 0) lands in B4 and (0, 1) in
            ' C4.
            For i = 0 To arrDataToExport.GetLength(0) - 1 Step 1
                For j = 0 To arrDataToExport.GetLength(1) - 1 Step 1
                    .Cells(i + 1 + 3, j + 1 + 1).Value = arrDataToExport(i, j)
                Next
            Next
        End With

        Dim oChart2 As Object = oSheet_2.ChartObjects.Add(Left:=100, Width:=700, Top:=100, Height:=250)
        With oChart2.Chart
            ' This line depends on i and j keeping their values after the loops above: i equals
            ' the row count and j equals 2. With three rows the range is B4:C6, exactly the cells
            ' written on sheet 3, so changing those loops changes the chart source.
            .SetSourceData(Source:=oSheet_3.Range(oSheet_3.Cells(4, 2), oSheet_3.Cells(i + 3, j + 1)))
            .HasTitle = True
            .ChartTitle.Caption = "Virulence Freguency"
            ' Changer la taille du titre du chart
            .ChartTitle.Font.Size = 14
        End With

        ' Excel is shown with the workbook unsaved and left to the user. Only the local reference
        ' is dropped.
        oXL.Visible = True
        oXL = Nothing
    End Sub

    Public Sub FreguencyOfPhenotypes(ByVal arrFrequency() As Common.clsFreqMatrixOne,
                                     ByVal arrDataGrid As System.Array,
                                     ByVal cFileProperty As Common.clsFileProperty)

        Dim XmlProvidersNode As String = Me.XmlMessagesNode

        ' A null frequency array returns before the shared message instance is fetched.
        If IsNothing(arrFrequency) Then Exit Sub
        oMessages = New Common.clsMessages
        oMessages = Common.clsMessages.getInstance()

    End Sub

    ' Convert the datagrid to string
    Private Sub getHtmlForExcel(ByRef DataGridProvideName As System.Windows.Forms.DataGrid, ByVal title As String)
        Dim sb As New StringBuilder
        sb.Append("<HTML><HEAD>").Append(vbCrLf)
        sb.Append("<meta http-equiv='Cache-Control' content='no-cache'>").Append(vbCrLf)
        sb.Append("<meta http-equiv='Pragma' content='no-cache'>").Append(vbCrLf)
        sb.Append("<meta http-equiv='Expires' content='0'>").Append(vbCrLf)
        ' The Excel MIME type and the utf-8 charset in this meta tag let Excel open the HTML page
        ' as a worksheet.
        sb.Append("<META HTTP-EQUIV='Content-Type' CONTENT='application/vnd.ms-excel; charset=utf-8'><TITLE></TITLE><HEAD><BODY>").Append(vbCrLf)
        sb.Append("<FORM id='oForm'>").Append(vbCrLf)
        sb.Append("<TABLE BORDER='0' WIDTH='100%' CELLPADDING=1 CELLSPACING=1>").Append(vbCrLf)
        ' conent table 
        ' preparing title    
        sb.Append("<TR>").Append(vbCrLf)
        ' The outer table has three rows: the title, a blank spacer row, then the nested data
        ' table from getHtmlDataGrid.
        sb.Append("<TD>").Append(title).Append("</TD>")
        sb.Append("</TR>").Append(vbCrLf)
        sb.Append("<TR>").Append(vbCrLf)
        sb.Append("<TD>").Append("&nbsp;").Append("</TD>")
        sb.Append("</TR>").Append(vbCrLf)
        sb.Append("<TR>").Append(vbCrLf)
        sb.Append("<TD>").Append(vbCrLf)
        sb.Append(Me.getHtmlDataGrid(DataGridProvideName)).Append(vbCrLf)

        sb.Append("</TD>").Append(vbCrLf)
        sb.Append("</TR>").Append(vbCrLf)
        sb.Append("</TABLE>").Append(vbCrLf)
        sb.Append("</FORM>").Append(vbCrLf)
        sb.Append("</BODY>").Append(vbCrLf)
        sb.Append("</HTML>").Append(vbCrLf)

        Dim filePath As String = Common.clsCommonFunction.getExcelExportFile(Path.GetTempPath())

        Dim fichier As Common.cIOFiles.clsIOFiles
        fichier = New Common.cIOFiles.clsIOFiles(filePath)
        ' The whole HTML string is assigned to the Xml property, and WriteFile then writes it to
        ' filePath.
        fichier.Xml = sb.ToString
        fichier.WriteFile()

        Dim oXL As Object
        oXL = CreateObject("Excel.Application")
        ' Excel parses the HTML tables in the temp file into cells.
        oXL.Workbooks.Open(filePath)
        oXL.Application.Visible = True
        oXL = Nothing
    End Sub

    ' Get All HTML source code including <TABLE> tag to HTML string
    Private Function getHtmlDataGrid(ByRef oDataGrid As System.Windows.Forms.DataGrid) As String
        Dim i, j As Integer
        Dim sb As New StringBuilder
        sb.Append("<TABLE BORDER='0' WIDTH='100%' CELLPADDING='0'>").Append(vbCrLf)
        ' preparing column    
        With oDataGrid.DataSource
            sb.Append("<TR>").Append(vbCrLf)
            ' The leading blank cell is also emitted on every data row, so captions and values
            ' stay in the same columns.
            sb.Append("<TD>").Append("&nbsp;").Append("</TD>")
            For Each col As DataColumn In .Table.Columns
                sb.Append("<TD style='font-weight:bold;'>").Append("<font size='4'>").Append(col.Caption).Append("</font></TD>")
            Next
            sb.Append("</TR>").Append(vbCrLf)
            ' preparing data 
            For Each row As DataRow In .Table.Rows
                sb.Append("<TR>").Append(vbCrLf)
                sb.Append("<TD>").Append("&nbsp;").Append("</TD>")
                For j = 0 To row.ItemArray.Length - 1 Step 1
                    ' Values are appended through StringBuilder.Append(Object), which uses their
                    ' string form, so DBNull values become empty cells.
                    sb.Append("<TD>").Append(row.ItemArray(j)).Append("</TD>")
                Next
                sb.Append("</TR>").Append(vbCrLf)
            Next
        End With
        sb.Append("</TABLE>").Append(vbCrLf)
        Return (sb.ToString)
    End Function

    Private Sub setDataGrid(ByVal curentDataGrid As System.Windows.Forms.DataGrid, ByVal offSetRows As Integer, ByVal offSetColumns As Integer, ByVal objSheet As Object)
        Dim i, j As Integer
        With curentDataGrid.DataSource
            ' Si Dataset définis
            If (curentDataGrid.DataSource IsNot Nothing) Then
                ' Captions go on row offSetRows - 1, and each DataRow goes on the rows from
                ' offSetRows down.
                j = 0
                ' Niveau des colonnes
                For Each oColumn As DataColumn In .Table.Columns
                    ' Alignement à gauche, le texte format
                    objSheet.Cells(offSetRows - 1, j + offSetColumns).NumberFormat = "@"
                    objSheet.Cells(offSetRows - 1, j + offSetColumns).Value = oColumn.Caption
                    j += 1
                Next
                i = 0
                ' Niveau des lignes
                For Each oMyRow As DataRow In .table.rows
                    For j = 0 To oMyRow.ItemArray.Length - 1 Step 1
                        objSheet.Cells(offSetRows + i, j + offSetColumns).NumberFormat = "@"
                        ' With offsets 6 and 2, the caption of column 0 goes to B5 and the first
                        ' row's first value to B6.
                        objSheet.Cells(offSetRows + i, j + offSetColumns).Value = oMyRow(j)
                    Next
                    i = i + 1
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each array element is taken as a DataGrid, and its table is written as one block starting at
    ''' the current offSetRows.
    ''' </summary>
    Private Sub setDataGrid(ByVal arrDataGrid As System.Array, ByVal offSetRows As Integer, ByVal offSetColumns As Integer, ByVal objSheet As Object)
        Dim i, j, k As Integer
        Dim oDatagrid As System.Windows.Forms.DataGrid
        With objSheet
            ' Boucle sur chaque dataGrid (resistance profile) 
            For k = 0 To arrDataGrid.Length - 1 Step 1
                oDatagrid = arrDataGrid(k)
                ' Niveau des colonnes
                For i = 0 To oDatagrid.DataSource.Table.Columns.count - 1 Step 1
                    ' Unlike the data cells below, captions here get no text format.
                    .Cells(offSetRows - 1, i + offSetColumns).Value = oDatagrid.DataSource.Table.Columns.item(i).Caption
                Next
                ' Niveau des lignes
                For i = 0 To oDatagrid.DataSource.Table.Rows.count - 1 Step 1
                    For j = 0 To oDatagrid.DataSource.Table.Columns.count - 1 Step 1
                        .Cells(offSetRows + i, j + offSetColumns).NumberFormat = "@"
                        .Cells(offSetRows + i, j + offSetColumns).Value = oDatagrid.DataSource.Table.Rows(i).item(j)
                    Next
                Next i
                ' Example: a 4-row grid starting at row 6 fills rows 6 to 9. The next offset
                ' becomes 15 with its captions on row 14, which leaves rows 10 to 13 blank.
                offSetRows += oDatagrid.DataSource.Table.Rows.count + 5  'espcace de 5 lignes entre chaque tableau de résultat
            Next
        End With
    End Sub

End Class
