' Merges several dissimilarity matrices, each stored as a delimited text file, into one weighted
' matrix. Files whose names contain "txt" in the configured folder appear in lstFiles. Queuing a
' file into lstFilesToRun asks frmImportFile for its delimiters and header options, stores them in
' myHT under the file name, and rebuilds DataGridMy with one weight row per queued file. cmdMerge
' reads the queued files in list order, pairing file k with weight row k, and shows the sum. The
' result can be saved as text and then reopened in Excel as an HTML table.
Imports Common
Public Class frmMergeDistanceMatrix
  Private oCommonFunction As New Common.clsCommonFunction
  Private sFilePath As String 'папка, в которой находятся обрабатываемые файлы
  ''' <summary>
  ''' Maps each queued file name to its clsFileProperty. Entries are added when a file is queued and
  ''' removed when it leaves the queue, and cmdMerge looks up every queued name here, so the map and
  ''' lstFilesToRun must hold the same names.
  ''' </summary>
  Private myHT As New Hashtable

  Public Sub New()
    MyBase.New()
    InitializeComponent()
    ' cmdMerge_Click has no Handles clause, so this is the only place it is connected to the
    ' button.
    AddHandler cmdMerge.Click, AddressOf cmdMerge_Click
  End Sub

  ''' <summary>
  ''' Sizes the tab control, lists, group boxes and grids relative to the maximized form, showing a
  ''' wait cursor while it does so.
  ''' </summary>
  Private Sub setControls()
    Cursor.Current = Cursors.WaitCursor
    ControlBox = False
    WindowState = FormWindowState.Maximized
    TabFrequ.Width = Width - 20
    TabFrequ.Height = Height - 10

    With lstFiles
      .Height = Height - 150
    End With

    With lstFilesToRun
      .Top = lstFiles.Top
      .Height = Height - 150
    End With

    With GroupMergeFile
      .Width = TabFrequ.Width - 25
      .Height = TabFrequ.Height - 40
    End With

    With DataGridMerge
      .Width = GroupMergeFile.Width - 15
      .Height = GroupMergeFile.Height - 60
    End With

    With GroupHs
      .Width = TabFrequ.Width - 25
      .Height = TabFrequ.Height - 40
    End With

    With DataGridHs
      .Width = GroupHs.Width - 15
      .Height = GroupHs.Height - 60
    End With

    Cursor.Current = Cursors.Default
  End Sub


  ''' <summary>
  ''' Rebuilds the weight grid from scratch with one row per queued file. Each row's M is an equal
  ''' share, so any weights the user typed are replaced whenever the queue changes. For example, 4
  ''' files give an M of 0.25 each. With 0 rows the loop body never runs, so the division is never
  ''' evaluated.
  ''' </summary>
  Private Sub setDataGridProvideName(ByVal iRowsNumber As Integer)
    Dim i As Integer
    Dim myDataTableConv As DataTable
    Dim tableStyleConv As DataGridTableStyle
    Dim tableStyle As New DataGridTableStyle


    With DataGridMy
      .CaptionVisible = False

      .TableStyles.Clear()  'очистка коллонок

      myDataTableConv = New DataTable
      tableStyleConv = New DataGridTableStyle
      ' The style's MappingName equals the table's name, so the DataGrid applies these column
      ' styles when the table's view is bound below.
      tableStyle.MappingName = myDataTableConv.TableName

      setColomnsToGrid("#", 50, myDataTableConv, tableStyle)
      ' The weight column is half the grid's width.
      setColomnsToGrid("M", .Width / 2, myDataTableConv, tableStyle)
      .TableStyles.Add(tableStyle)

      For i = 1 To iRowsNumber
        Dim values(1) As String
        values(0) = i
        values(1) = 1 / iRowsNumber
        myDataTableConv.Rows.Add(values)
      Next

      ' Turning off AllowNew stops the grid from offering an extra blank row, so the row count
      ' always equals the number of queued files.
      myDataTableConv.DefaultView.AllowNew = False
      .DataSource = myDataTableConv.DefaultView
    End With
  End Sub

  ''' <summary>
  ''' Adds a column in two places: a grid column style and a DataColumn with the same name. The
  ''' style's MappingName must match the DataColumn's name for the grid to show the column's data in
  ''' that style.
  ''' </summary>
  Private Sub setColomnsToGrid(ByVal name As String, ByVal width As Integer,
                               ByRef myDataTableConv As DataTable, ByRef tableStyle As DataGridTableStyle)
    Dim col As New DataGridTextBoxColumn

    With col
      .TextBox.BorderStyle = BorderStyle.FixedSingle
      .TextBox.BackColor = Color.Azure
      .Alignment = HorizontalAlignment.Left
      .MappingName = name
      .HeaderText = name
      .Width = width
    End With

    tableStyle.GridColumnStyles.Add(col)

    Dim dataColConv As New DataColumn
    With dataColConv
      .DefaultValue = ""
      .ColumnName = name
    End With

    myDataTableConv.Columns.Add(dataColConv)
  End Sub

  ''' <summary>
  ''' Reads the saved folder from the configuration, lists its files, lays out the controls and
  ''' shows an empty weight grid.
  ''' </summary>
  Private Sub frmMergeDistanceMatrix_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Dim cConfig As New Common.Config.clsConfig("")
    sFilePath = cConfig.FilePathMergeDistanceMatrix
    txtVatPathFile.Text = sFilePath
    SetFilesList(sFilePath, lstFiles, True)
    setControls()
    setDataGridProvideName(0)
  End Sub

  Private Sub btnToRun_Click(sender As Object, e As EventArgs) Handles btnToRun.Click
    Dim iTemp As Integer
    Dim fileName As String  'имя текущего файла
    Dim curFileExt As String 'расширение текущего файл
    Dim sRowDelimiter As String
    Dim sColumnDelimiter As String
    Dim iRowsNumber As Integer
    Dim cImportFile As New frmImportFile

    ' The row count is taken before the file is added, as the current queue length plus the one
    ' being queued.
    iRowsNumber = lstFilesToRun.Items.Count + 1
    Dim cFileProperty As clsFileProperty
    Dim sMsg As String = "Choose file !"
    If IsNothing(lstFiles.SelectedItem) Then
      MsgBox(sMsg)
      Exit Sub
    Else
      fileName = lstFiles.SelectedItem
    End If
    curFileExt = fileName.Substring(fileName.IndexOf("."c) + 1)

    If lstFilesToRun.Items.Count < 1 Then     'если это первый файл в листбоксе
    End If
    sRowDelimiter = vbNewLine
    sColumnDelimiter = ","
    ' The dialog is modal. Its delimiter and header choices are read only after it closes. If it
    ' is cancelled, nothing below runs, so the file stays in lstFiles and myHT is unchanged.
    cImportFile.ShowDialog()
    If cImportFile.Cancel.Equals("Cancel") Then
      Exit Sub
    End If
    curFileExt = fileName.Substring(fileName.IndexOf("."c) + 1)

    cFileProperty = New Common.clsFileProperty
    With cFileProperty
      .FileName = fileName
      .FilePath = sFilePath & fileName
      .FileComment = ""
      .FileType = "txt"
      .RowDelimiter = cImportFile.RowDelimiter
      .ColumnDelimiter = cImportFile.ColumnDelmiter
      .FirstRowAsHeader = cImportFile.FirstRowHasColName
      .FirstColumnAsRowName = cImportFile.FirstColumnAsRowName
    End With
    ' The properties are stored before the list moves, because cmdMerge finds them by the same
    ' name that goes into lstFilesToRun. Hashtable.Add throws if the name is already a key.
    myHT.Add(fileName, cFileProperty)

    lstFilesToRun.Items.Add(lstFiles.SelectedItem)
    lstFilesToRun.SelectedIndex = lstFilesToRun.Items.Count - 1
    With lstFiles
      iTemp = .SelectedIndex
      .Items.RemoveAt(iTemp)
    End With


    ' The grid is rebuilt with equal weights for the new queue length.
    setDataGridProvideName(iRowsNumber)
  End Sub

  Private Sub cmdPath_Click(sender As Object, e As EventArgs) Handles cmdPath.Click
    Dim cConfig As New Common.Config.clsConfig("")

    Dim sPosition As String = ""
    Dim sTemp As String = ""
    Try
      If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
        ' File names are appended to the folder, so it ends in "\".
        sPosition = FolderBrowserDialog1.SelectedPath & "\"
      End If
      ' A cancelled folder dialog leaves sPosition empty and skips everything below, so the
      ' current folder, lists and queue stay as they were.
      If sPosition = "" Then Exit Try
      If sPosition <> "" Then
        txtVatPathFile.Text = sPosition
      End If


      ' The configuration is given the new folder, and sFilePath is read back from it so later
      ' file paths use it.
      cConfig.FilePathMergeDistanceMatrix = sPosition
      sFilePath = cConfig.FilePathMergeDistanceMatrix
      SetFilesList(sPosition, lstFiles, True)
      ' Files chosen from the previous folder are dropped from the run list, with their
      ' properties and weights.
      lstFilesToRun.Items.Clear()
      myHT.Clear()
      setDataGridProvideName(0)
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, sTemp)
    End Try
  End Sub

  ''' <summary>
  ''' Combines the queued dissimilarity matrices: each is read with the delimiters chosen for it in
  ''' frmImportFile, must have the size of the first one, is scaled by its largest value and
  ''' weighted by its M in DataGridMy. The weighted sum is shown in DataGridMerge and, when Save To
  ''' File is checked, written tab separated to lblSaveToFile.Text, which cmdExcel reads.
  ''' </summary>
  Private Sub cmdMerge_Click(ByVal sender As Object, ByVal e As EventArgs)
    Dim i, j, k As Integer
    Dim iCountRow, iCountColumn As Integer
    Dim iFirstRow, iFirstColumn As Integer
    Dim arrTemp() As String
    Dim arrRow() As String
    Dim arrNames() As String = Nothing
    Dim arrMerge(,) As Single = Nothing
    Dim rMax, rWeight As Single
    Dim cFileProperty As Common.clsFileProperty
    Dim cIOFiles As Common.cIOFiles.clsIOFiles

    If lstFilesToRun.Items.Count < 1 Then
      MsgBox("Choose file !")
      Exit Sub
    End If
    Cursor.Current = Cursors.WaitCursor
    For k = 0 To lstFilesToRun.Items.Count - 1
      cFileProperty = myHT(lstFilesToRun.Items(k))
      cIOFiles = New Common.cIOFiles.clsIOFiles(cFileProperty.FilePath)
      cIOFiles.ReadFile()
      ' The trailing line breaks are trimmed first so the split does not yield an empty last row.
      ' Each element of arrTemp is then one text row, including any header row.
      arrTemp = Split(cIOFiles.Xml.TrimEnd(ControlChars.Cr, ControlChars.Lf), cFileProperty.RowDelimiter)
      ' iFirstRow and iFirstColumn are 1 when a header row or a row-name column must be skipped,
      ' and 0 otherwise.
      iFirstRow = IIf(cFileProperty.FirstRowAsHeader, 1, 0)
      iFirstColumn = IIf(cFileProperty.FirstColumnAsRowName, 1, 0)
      If k = 0 Then
        ' The last row and column index of the first matrix, as getCheckRowAndColumn counts them.
        iCountRow = arrTemp.Length - 1 - iFirstRow
        ' Columns are counted on arrTemp(1), the first data row when there is a header. For
        ' example, a file with a header and 3 data rows of 4 fields each, one of them a row name,
        ' gives iCountRow = 4 - 1 - 1 = 2 and iCountColumn = 4 - 1 - 1 = 2, so arrMerge is 3 by 3.
        iCountColumn = Split(arrTemp(1), cFileProperty.ColumnDelimiter).Length - 1 - iFirstColumn
        ReDim arrMerge(iCountRow, iCountColumn)
        ' Column names come only from the first file's header, without its row-name cell.
        If cFileProperty.FirstRowAsHeader Then arrNames = Split(arrTemp(0), cFileProperty.ColumnDelimiter).Skip(iFirstColumn).ToArray
      ElseIf getCheckRowAndColumn(arrTemp, iCountRow, iCountColumn, cFileProperty) Then
        Cursor.Current = Cursors.Default
        MsgBox(lstFilesToRun.Items(k) & ": the number of rows or columns differs from the first file.", MsgBoxStyle.Critical)
        Exit Sub
      End If
      ' Each matrix is divided by its own largest value, so every file contributes values between
      ' 0 and its weight. For example, with a weight of 0.5, a cell of 2 in a file whose maximum
      ' is 8 adds 0.5 × 2 / 8 = 0.125.
      rMax = getMaxValue(arrTemp, cFileProperty)
      ' DataGridMy is bound to a DataView, so row k of its table holds the weight of the k-th
      ' queued file.
      rWeight = CSng(DataGridMy.DataSource.Table.Rows(k).Item("M"))
      For i = 0 To iCountRow
        arrRow = Split(arrTemp(i + iFirstRow), cFileProperty.ColumnDelimiter)
        For j = 0 To iCountColumn
          ' A file whose largest value is 0 adds nothing rather than being divided by zero.
          If rMax <> 0 Then arrMerge(i, j) += rWeight * CSng(arrRow(j + iFirstColumn)) / rMax
        Next
      Next
    Next

    Dim dtMerge As New DataTable
    Dim sbMerge As New System.Text.StringBuilder
    ' The first column holds the row number, from 1 up. Its header is a single space.
    dtMerge.Columns.Add(" ")
    For j = 0 To iCountColumn
      ' Without a header in the first file, columns are named 1, 2, 3 and so on.
      dtMerge.Columns.Add(If(arrNames Is Nothing, CStr(j + 1), arrNames(j)))
      ' The text header line begins with a tab, which leaves its first cell empty above the
      ' row-number column.
      sbMerge.Append(ControlChars.Tab).Append(dtMerge.Columns(j + 1).ColumnName)
    Next
    For i = 0 To iCountRow
      Dim arrValues(iCountColumn + 1) As Object
      arrValues(0) = i + 1
      For j = 0 To iCountColumn
        arrValues(j + 1) = oCommonFunction.OneZeroFormat(arrMerge(i, j))
      Next
      dtMerge.Rows.Add(arrValues)
      ' Every row, header included, is joined by tabs. Rows are separated by CR LF, which
      ' getHtmlForExcel splits on.
      sbMerge.Append(vbCrLf).Append(String.Join(ControlChars.Tab, arrValues))
    Next
    DataGridMerge.DataSource = dtMerge.DefaultView
    ' The result tab is added once and reused on later merges.
    If Not TabFrequ.TabPages.Contains(TabResult) Then TabFrequ.TabPages.Add(TabResult)

    If ChkSaveToFile.Checked Then
      cIOFiles = New Common.cIOFiles.clsIOFiles(lblSaveToFile.Text)
      cIOFiles.Xml = sbMerge.ToString
      cIOFiles.WriteFile()
    End If
    Cursor.Current = Cursors.Default
  End Sub

  ''' <summary>
  ''' Returns True when the file's size differs from the first file's. It counts rows and columns
  ''' the same way cmdMerge does for the first file: the last index after skipping a header row or
  ''' row-name column. Columns are again counted on arrTemp(1).
  ''' </summary>
  Private Function getCheckRowAndColumn(ByVal arrTemp() As String,
                                        ByVal iCountRow As Integer, ByVal iCountColumn As Integer,
                                        ByVal cFileProperty As Common.clsFileProperty) As Boolean
    'Сравниваем тек кол-ва и кол-во bind'а, если они совпадают, то прекращаем чтение файла
    Dim bCheckRowAndColumn As Boolean = True
    Dim arrTemp2() As String  'массив четных[из всех элементов (n+1) который определяют в каждой строке colcount]
    Dim iTempCountRow As Integer
    Dim iTempCountColumn As Integer

    arrTemp2 = Split(arrTemp(1), cFileProperty.ColumnDelimiter)

    iTempCountRow = arrTemp.Length - IIf(cFileProperty.FirstRowAsHeader, 2, 1)
    iTempCountColumn = arrTemp2.Length - IIf(cFileProperty.FirstColumnAsRowName, 2, 1)

    If iTempCountRow = iCountRow And iTempCountColumn = iCountColumn Then bCheckRowAndColumn = False
    Return bCheckRowAndColumn
  End Function

  ''' <summary>
  ''' Scans every data cell, skipping the header row and row-name column when they are set, and
  ''' keeps the largest value. The maximum starts at 0, so a matrix with no positive value returns
  ''' 0. If a cell fails to convert, the message is shown and the largest value found so far is
  ''' returned.
  ''' </summary>
  Private Function getMaxValue(ByVal arrTemp As System.Array, ByVal cFileProperty As Common.clsFileProperty) As Single
    Dim i As Integer
    Dim j As Integer
    Dim arr2() As String
    Dim rSingMax As Single = 0.0
    Dim rSingTemp As Single = 0.0


    Try
      For i = IIf(cFileProperty.FirstRowAsHeader, 1, 0) To arrTemp.Length - 1
        arr2 = arrTemp(i).Split(cFileProperty.ColumnDelimiter)
        For j = IIf(cFileProperty.FirstColumnAsRowName, 1, 0) To arr2.Length - 1
          rSingTemp = arr2(j)
          If rSingTemp > rSingMax Then rSingMax = rSingTemp
        Next
      Next
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical)
    End Try
    Return rSingMax
  End Function


  Public Overloads Sub SetFilesList(sFilePath As String, lstFiles As ListBox, bMatrix As Boolean)
    'Находим и добавляем нужные файлы в source lstFiles
    Dim sFile As String
    Dim sFullFile As String
    Dim oCommonFunction As New Common.clsCommonFunction()

    Try
      Dim sTypeFileM As String = "txt"
      lstFiles.Items.Clear()
      ' Dir with a folder path ending in "\" returns the folder's first file name. Each later
      ' Dir() call with no argument returns the next name, and it returns "" when none are left,
      ' which ends the loop.
      sFile = Dir(sFilePath)
      With oCommonFunction
        Do While sFile <> ""  'пока не пустая переменная
          ' The test matches "txt" anywhere in the name, not only in the extension.
          If InStr(sFile, sTypeFileM) <> 0 Then
            sFullFile = sFilePath & sFile
            lstFiles.Items.Add(sFile)
          End If
          sFile = Dir() 'Возвращает очередное имя файла
        Loop
      End With
    Catch EEx As Exception
      ' Errors are written to the error log instead of being shown to the user.
      Dim EncFilesIO As New Common.cIOFiles.ErrorLog(EEx.ToString & " Sub SetFilesList()")
    End Try
  End Sub

  ''' <summary>
  ''' When the box is checked, the user picks a target file. A cancelled dialog gives "", which
  ''' unchecks the box. Unchecking also leaves sTemp empty, so lblSaveToFile is cleared either way.
  ''' Setting Checked here raises this handler again with the box unchecked, which just clears the
  ''' label once more.
  ''' </summary>
  Private Sub ChkSaveToFile_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSaveToFile.CheckedChanged
    Dim sTemp As String = ""
    If ChkSaveToFile.CheckState = CheckState.Checked Then
      sTemp = GetNameFile()
    End If
    If sTemp.Equals("") Then
      ChkSaveToFile.Checked = False
    End If
    lblSaveToFile.Text = sTemp

    Exit Sub
  End Sub

  ''' <summary>
  ''' Returns the chosen path with ".txt" added unless the name already contains ".txt". For
  ''' example, "result" becomes "result.txt". The folder part, up to and including the last "\", is
  ''' saved as the next starting folder. On cancel, LastIndexOf gives -1, so an empty string is
  ''' saved and returned.
  ''' </summary>
  Private Function GetNameFile() As String
    Dim saveDlg As New SaveFileDialog  'диалоговое окно сохранения файла
    Dim cConfig As New Common.Config.clsConfig("")  'путь сохранения построенного файла
    Dim sFileName As String = ""

    With saveDlg
      .InitialDirectory = cConfig.FilePathSaveAs
      .Filter = "text file (*.txt)|*.txt"
      .FilterIndex = 2
      .RestoreDirectory = True

      If saveDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
        sFileName = .FileName & ".txt"
        If InStr(.FileName, ".txt") Then
          sFileName = .FileName
        End If
      End If
    End With
    cConfig.FilePathSaveAs = sFileName.Substring(0, sFileName.LastIndexOf("\") + 1)
    Return sFileName
  End Function

  ''' <summary>
  ''' Builds a clsFileProperty from the given delimiters and adds it to the passed table under the
  ''' file name. The header and row-name options are not set here.
  ''' </summary>
  Public Overloads Sub SetFileProperty(ByVal sFileName As String, ByVal sRowDelimiter As String, ByVal sColumnDelimiter As String,
                                       ByVal sFilePath As String, ByVal myHT As Hashtable)
    Dim fileName As String  'имя текущего файла
    Dim curFileExt As String 'расширение текущего файл
    Dim oCommonFunction As New Common.clsCommonFunction()

    fileName = sFileName
    curFileExt = fileName.Substring(fileName.IndexOf("."c) + 1)

    Dim cFileProperty As New clsFileProperty
    With cFileProperty
      .FileName = sFileName
      .FilePath = sFilePath & sFileName
      .FileComment = ""
      .FileType = "txt"
      .RowDelimiter = sRowDelimiter
      .ColumnDelimiter = sColumnDelimiter
    End With
    myHT.Add(fileName, cFileProperty)
  End Sub

  Private Sub btnFromRun_Click(sender As Object, e As EventArgs) Handles btnFromRun.Click
    Dim iTemp As Integer
    Dim fileName As String  'имя текущего файла

    fileName = lstFilesToRun.SelectedItem
    ' With nothing selected in the queue, nothing changes.
    If fileName = "" Then Exit Sub
    lstFiles.Items.Add(fileName)
    lstFiles.SelectedIndex = lstFiles.Items.Count - 1
    With lstFilesToRun
      iTemp = .SelectedIndex
      .Items.RemoveAt(iTemp)
    End With
    ' The file's stored import settings are dropped, so queuing it again asks for them anew. The
    ' tab pages are then handled by TabPagesRemove, and the weights are reset for the shorter
    ' queue.
    myHT.Remove(fileName)
    oCommonFunction.TabPagesRemove(TabFrequ)
    setDataGridProvideName(lstFilesToRun.Items.Count)
  End Sub

  ''' <summary>
  ''' Queues every listed file as btnToRun does, each with its own import settings; a cancelled
  ''' import stops the queueing.
  ''' </summary>
  Private Sub btnToRunAll_Click(sender As Object, e As EventArgs) Handles btnToRunAll.Click
    Dim iCount As Integer
    Do While lstFiles.Items.Count > 0
      iCount = lstFiles.Items.Count
      lstFiles.SelectedIndex = 0
      btnToRun_Click(sender, e)
      ' If btnToRun_Click did not remove the item, for example because its import was cancelled,
      ' the count is unchanged. Without this check the loop would try the same first file forever.
      If lstFiles.Items.Count = iCount Then Exit Do
    Loop
  End Sub

  ''' <summary>
  ''' Returns every queued file to lstFiles, clears all stored settings and empties the weight grid.
  ''' </summary>
  Private Sub btnFromRunAll_Click(sender As Object, e As EventArgs) Handles btnFromRunAll.Click
    For Each fileName As String In lstFilesToRun.Items
      lstFiles.Items.Add(fileName)
    Next
    lstFilesToRun.Items.Clear()
    myHT.Clear()
    setDataGridProvideName(0)
  End Sub

  Private Sub cmdExcel_Click(sender As Object, e As EventArgs) Handles cmdExcel.Click
    getHtmlForExcel()
  End Sub

  ''' <summary>
  ''' Reads the text saved by cmdMerge from lblSaveToFile, splits it into rows on CR and into cells
  ''' on tabs, and wraps them in an HTML table. Its Content-Type meta tag names the Excel MIME type.
  ''' The page is written to the export file in the data folder and opened in Excel through COM
  ''' automation. The return value is always "".
  ''' </summary>
  Private Function getHtmlForExcel() As String
    Dim i As Integer
    Dim j As Integer
    Dim sb As New System.Text.StringBuilder

    sb.Append("<HTML><HEAD>").Append(vbNewLine)
    sb.Append("<meta http-equiv='Cache-Control' content='no-cache'>").Append(vbNewLine)
    sb.Append("<meta http-equiv='Pragma' content='no-cache'>").Append(vbNewLine)
    sb.Append("<meta http-equiv='Expires' content='0'>").Append(vbNewLine)
    sb.Append("<META HTTP-EQUIV='Content-Type' CONTENT='application/vnd.ms-excel; charset=utf-8'><TITLE></TITLE><HEAD><BODY>").Append(vbNewLine)

    Dim cIOFiles2 As New Common.cIOFiles.clsIOFiles(lblSaveToFile.Text)
    cIOFiles2.ReadFile()
    Dim cIOFiles As Common.cIOFiles.clsIOFiles
    Dim sTemp2 As String = cIOFiles2.Xml

    sb.Append("<TABLE>")
    Dim arrTemp2() As String = sTemp2.Split(Chr(13))
    Dim arr2() As String
    Dim myExcel As Object
    For i = 0 To arrTemp2.Length - 1
      arr2 = arrTemp2(i).Split(Chr(9))
      sb.Append("<TR>").Append(vbNewLine)
      For j = 0 To arr2.Length - 1
        sb.Append("<TD>").Append(arr2(j)).Append("</TD>")
      Next
      sb.Append("</TR>").Append(vbNewLine)
    Next
    sb.Append("</TABLE>").Append(vbNewLine)
    sb.Append("</BODY>").Append(vbNewLine)
    sb.Append("</HTML>").Append(vbNewLine)

    ' The export file in the data folder is cleared first, so each export starts with no file
    ' there.
    Dim sExcelFile As String = clsCommonFunction.getExcelExportFile(sFilePath)

    cIOFiles = New Common.cIOFiles.clsIOFiles(sExcelFile)
    cIOFiles.Xml = sb.ToString
    cIOFiles.WriteFile()

    myExcel = CreateObject("Excel.Application")
    myExcel.Workbooks.Open(sExcelFile)
    myExcel.Application.Visible = True
    ' Only this form's reference to the Excel object is released. The opened workbook stays open
    ' for the user.
    myExcel = Nothing
    Return ""

  End Function

  ''' <summary>
  ''' Opens frmMoveMatrix modeless, so this form stays usable.
  ''' </summary>
  Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
    Dim cMoveMatrix As New frmMoveMatrix
    cMoveMatrix.Show()
  End Sub

  ''' <summary>
  ''' Opens frmGroupBuilder modeless.
  ''' </summary>
  Private Sub cmdGroupBuilder_Click(sender As Object, e As EventArgs) Handles cmdGroupBuilder.Click
    Dim cGroup As New frmGroupBuilder
    cGroup.Show()
  End Sub

  ''' <summary>
  ''' Reads a fixed file and splits it into lines on CR. Starting from the fourth line, the last
  ''' tab-separated field of each line goes into sTemp6 and the other fields go into a row of
  ''' sTemp7. The array widths are taken from the fifth line's field count. For example, the line
  ''' "a, b, c" (tab separated) puts "c" in sTemp6 and "a", "b" in sTemp7.
  ''' </summary>
  Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
    Dim sFile2 As String = "C:\Sm_Morph_89_6p_2w1.txt"
    Dim cIOFiles3 As New Common.cIOFiles.clsIOFiles(sFile2)
    cIOFiles3.ReadFile()
    Dim sTemp3 As String = cIOFiles3.Xml
    sTemp3 = sTemp3.Trim
    Dim sTemp4() As String = sTemp3.Split(Chr(13))
    Dim iColCount As Integer
    Dim iRowCount As Integer
    Dim arrTemp5() As String = sTemp4(4).Split(Chr(9))
    Dim sTemp6(sTemp4.Length - 4) As String
    Dim sTemp7(sTemp4.Length - 4, arrTemp5.Length - 2) As String
    For iRowCount = 3 To sTemp4.Length - 1
      arrTemp5 = sTemp4(iRowCount).Split(Chr(9))
      sTemp6(iRowCount - 3) = arrTemp5(arrTemp5.Length - 1)
      For iColCount = 0 To arrTemp5.Length - 2
        sTemp7(iRowCount - 3, iColCount) = arrTemp5(iColCount)
      Next
    Next
    ' sTemp8 is sTemp7 transposed: row r, column c of sTemp7 becomes row c, column r here.
    Dim sTemp8(sTemp7.GetLength(1) - 1, sTemp7.GetLength(0) - 1) As String
    For iRowCount = 0 To sTemp7.GetLength(0) - 1
      For iColCount = 0 To sTemp7.GetLength(1) - 1
        sTemp8(iColCount, iRowCount) = sTemp7(iRowCount, iColCount)
      Next
    Next

  End Sub

End Class
