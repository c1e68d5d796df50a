' Merges several .vat files from one folder into a new .vat file, either stacking their rows or
' joining their columns, then shows the result and can export it. The user moves files from
' lstFiles into lstFilesToRun, and each move also stores or drops a file-property entry in myHT
' under the list text, which the merge reads back by that key. On merge, the chosen target path is
' kept in lblNewMergOfFileName.Text and the first run-list file is copied there. Its XML nodes are
' then overwritten with the merged data, and the grid reloads from that same path.
#Region " Imports "

Imports System.IO
Imports Common
Imports Common.Config
Imports System.Text

#End Region

Public Class frmMergeOfFiles
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Folder currently listed; the move buttons pass it to the common helpers as Me.sFilePath, so it
  ''' must match the folder lstFiles was filled from.
  ''' </summary>
  Private sFilePath As String
  Dim oMessages As Common.clsMessages
  ''' <summary>
  ''' File properties for the run list, keyed by the same string shown in lstFilesToRun; every add
  ''' or remove in the lists is mirrored here, and a folder change replaces it.
  ''' </summary>
  Private myHT As New Hashtable
  ''' <summary>
  ''' Tab pages taken off TabFrequ at load, keyed by page Name, so cmdMerge can put TabResult back
  ''' once a merge starts.
  ''' </summary>
  Private cTab As New Collection
  Private oCommonFunction As New Common.clsCommonFunction
  Dim sTitleToMesegeBox As String
  Private Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/FRMMERGEOFFILES/"

#Region " My events "

  ''' <summary>
  ''' setComponent runs here, before Load, so lstFiles is already filled from the configured merge
  ''' folder when the form first appears.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    InitializeComponent()
    setComponent()
  End Sub

  Private Sub frmMergeOfFiles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim nCount As Integer
    oMessages = clsMessages.getInstance()
    sTitleToMesegeBox = oMessages.getMessageDescription(XmlMessagesNode & "M311520", "M311520")
    lblMergeOfFiles.Text = oMessages.getMessageDescription(XmlMessagesNode & "M311525", "M311525")
    cmdMerge.Text = oMessages.getMessageDescription(XmlMessagesNode & "M311530", "M311530")
    GpBoxMergePathFile.Text = oMessages.getMessageDescription(XmlMessagesNode & "M311535", "M311535")
    lblMergeResult.Text = oMessages.getMessageDescription(XmlMessagesNode & "M311550", "M311550")
    lblFolder.Text = oMessages.getMessageDescription(XmlMessagesNode & "M311555", "M311555")
    lblDiversityFile.Text = oMessages.getMessageDescription(XmlMessagesNode & "M311560", "M311560")
    lblDiversityFile1.Text = oMessages.getMessageDescription(XmlMessagesNode & "M311565", "M311565")
    With TabFrequ
      ' Walks backwards from the last page down to index 1 so each removal does not shift pages
      ' still to be visited; page 0 stays. For example, with three pages, page 2 and then page 1
      ' are stored and removed.
      For nCount = .TabPages.Count - 1 To 1 Step -1
        cTab.Add(.TabPages(nCount), .TabPages(nCount).Name)
        .TabPages.Remove(.TabPages(nCount))
      Next nCount
    End With
    oCommonFunction.TabPagesRemove(Me.TabFrequ)
    setControls()
  End Sub

#End Region

#Region " setControls "

  ''' <summary>
  ''' Sizes both lists relative to the maximized form and places each count label 5 pixels under its
  ''' list; the later Height - 200 values are the ones that remain.
  ''' </summary>
  Private Sub setControls()
    Cursor.Current = Cursors.WaitCursor
    ControlBox = False  'Remove control box
    Me.WindowState = FormWindowState.Maximized
    TabFrequ.Width = Me.Width - 20
    TabFrequ.Height = Me.Height - 10

    With lstFiles
      .Height = Me.Height - 150
    End With

    With lstFilesToRun
      .Top = lstFiles.Top
      .Height = Me.Height - 150
    End With

    With lstFiles
      .Height = Me.Height - 200
      lblDiversityFile.Top = .Top + .Height + 5
    End With

    With lstFilesToRun
      .Top = lstFiles.Top
      .Height = Me.Height - 200
      lblDiversityFile1.Top = .Top + .Height + 5
    End With
    ' Row merge is the default mode each time the form loads.
    rdoRow.Checked = True
    Cursor.Current = Cursors.Default
  End Sub

#End Region

#Region " cmdMerge_Click "

  Private Sub cmdMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMerge.Click
    Dim sMsg As String
    Dim sMergePathFile As String

    Cursor.Current = Cursors.WaitCursor
    ' Cleared so getMergePathFile returns an empty string if the save dialog is cancelled, which
    ' the empty check below then reports.
    Me.lblNewMergOfFileName.Text = ""
    oCommonFunction.TabPagesRemove(Me.TabFrequ)

    ' A merge needs at least one file in the run list.
    If Not (Me.lstFilesToRun.Items.Count > 0) Then
      sMsg = oMessages.getMessageDescription(XmlMessagesNode & "M311505", "M311505")
      MsgBox(sMsg, MsgBoxStyle.Critical, sTitleToMesegeBox)
      Me.TabFrequ.Enabled = True
    Else
      sMergePathFile = getMergePathFile()

      If sMergePathFile.Trim.Equals("") Then
        sMsg = oMessages.getMessageDescription(XmlMessagesNode & "M311510", "M311510")
        MsgBox(sMsg, MsgBoxStyle.Critical, sTitleToMesegeBox)
      Else
        With TabFrequ.TabPages
          ' Expects the restored page to land at index 1, after the page kept at load.
          .Add(cTab("TabResult"))
          TabFrequ.TabPages.Item(1).Text = oMessages.getMessageDescription(XmlMessagesNode & "M311545", "M311545") ' Change the name of the tab page
        End With

        ' If neither option is checked, nothing is merged, but the result tab is still shown.
        If rdoRow.Checked Then
          setMergeFileRow(sMergePathFile)
        ElseIf rdoColumn.Checked Then
          setMergeFileColumn(sMergePathFile)
        End If
        Cursor.Current = Cursors.Default
      End If
    End If
  End Sub


#End Region

#Region " setMergeFile "

  ''' <summary>
  ''' Joins files side by side. Every file must match the first run-list file's row count and the
  ''' first field of each row, in the same order. Fields after the first are appended to the
  ''' matching row. Column names from later files skip their first entry, and a name already in the
  ''' first file gets _ plus the file's position in the run list. Example: names Name,A,B and
  ''' Name,B,C give Name,A,B,B_1,C, and rows x,1,0 and x,0,1 give x,1,0,0,1.
  ''' </summary>
  Private Sub setMergeFileColumn(ByVal sMergeFile As String)

    Dim i As Integer
    Dim nFileClm As Integer
    Dim sClmsNm As String = ""

    Dim i1 As Integer
    Dim i2 As Integer
    Dim ii As Integer
    Dim nFileRow As Integer
    Dim sColumnName() As String
    Dim sColumnNameMinColumnsName() As String
    Dim sDataFileMin() As String
    Dim sDataFile() As String
    Dim sDataEntryMin As String
    Dim sDataEntry As String
    Dim sData As String
    Dim nRowsCountMin As Integer
    Dim sClmsName As String
    Dim nSameClmsName As Integer

    Dim oFileProperty As Common.clsFileProperty
    oFileProperty = myHT.Item(lstFilesToRun.Items(0))

    If System.IO.File.Exists(Me.lblNewMergOfFileName.Text) Then
      System.IO.File.Delete(Me.lblNewMergOfFileName.Text)
    End If
    ' The first file is copied to the target so that every node not overwritten below keeps the
    ' first file's values.
    System.IO.File.Copy(oFileProperty.FilePath, Me.lblNewMergOfFileName.Text)

    nFileRow = 0
    nFileClm = 0
    ' The first file's row count is the yardstick each later file must equal.
    nRowsCountMin = oCommonFunction.getRowsCount(oFileProperty.FilePath)
    nFileClm = oCommonFunction.getColomnsCount(oFileProperty.FilePath)
    sClmsName = oCommonFunction.getColomnName(oFileProperty.FilePath)
    sColumnNameMinColumnsName = oCommonFunction.getColomnName(oFileProperty.FilePath).Split(",")
    sDataFileMin = oCommonFunction.getDataEntry(oFileProperty.FilePath).Split(vbCr)

    Dim sb As New StringBuilder()
    For i1 = 1 To Me.lstFilesToRun.Items.Count - 1
      ' i counts the later files from 1 and supplies the suffix for repeated column names.
      i = i + 1
      oFileProperty = myHT.Item(lstFilesToRun.Items(i1))
      nFileRow = oCommonFunction.getRowsCount(oFileProperty.FilePath)

      ' Stops before any XML is written, leaving the target as a plain copy of the first file.
      If nRowsCountMin <> nFileRow Then
        MsgBox("Number Row " & oFileProperty.FilePath & " not equally.")
        Exit Sub
      End If
      sColumnName = oCommonFunction.getColomnName(oFileProperty.FilePath).Split(",")

      For i2 = 1 To sColumnName.Length() - 1
        ' Only the first file's names are searched, so a name shared by two later files gets no
        ' suffix.
        nSameClmsName = Array.IndexOf(sColumnNameMinColumnsName, sColumnName(i2))
        If nSameClmsName <> -1 Then
          sClmsNm = "_" & i
        Else
          sClmsNm = ""
        End If
        sClmsName = sClmsName & "," & sColumnName(i2) & sClmsNm
      Next i2

      ' COLUMNS becomes the sum of the counts reported for every file.
      nFileClm = nFileClm + oCommonFunction.getColomnsCount(oFileProperty.FilePath)
      sDataFile = oCommonFunction.getDataEntry(oFileProperty.FilePath).Split(vbCr)

      For ii = 0 To sDataFileMin.Length() - 1
        ' The key is the text before the first comma; rows are matched by position, not looked up,
        ' so the order must agree.
        sDataEntryMin = sDataFileMin(ii).Substring(0, sDataFileMin(ii).IndexOf(","))
        sDataEntry = sDataFile(ii).Substring(0, sDataFile(ii).IndexOf(","))

        If sDataEntryMin.Equals(sDataEntry) Then
          sDataFileMin(ii) = sDataFileMin(ii) & sDataFile(ii).Substring(sDataFile(ii).IndexOf(","))
        Else
          MsgBox("Name Row " & oFileProperty.FilePath & " not equally.")
          Exit Sub
        End If
      Next ii
    Next i1

    ' DATADECODE receives the same joined text as DATAENTRY.
    sData = Join(sDataFileMin, vbCrLf)
    With oCommonFunction
      .setXmlNode("DATA/DATAENTRY", sData, sMergeFile)
      .setXmlNode("DATA/DATADECODE", sData, sMergeFile)
      .setXmlNode("DATA/PARAMETRS/COLUMNS", nFileClm.ToString(), sMergeFile)
      .setXmlNode("DATA/COLOMNNAME", sClmsName, sMergeFile)
      .setXmlNode("DATA/CONVERT", "", sMergeFile)
      .setXmlNode("DATA/MATRIX", "", sMergeFile)
      .setXmlNode("DATA/COMMENT", "", sMergeFile)
    End With
    setDataGridMergeRow()
    Dim smsg As String = oMessages.getMessageDescription(XmlMessagesNode & "M311540", "M311540")
    MsgBox(smsg, MsgBoxStyle.Information, sTitleToMesegeBox)
  End Sub

  ''' <summary>
  ''' Stacks files in run-list order, so each file's rows follow those of the file before it. ROWS
  ''' becomes the sum, for example 3 and 4 rows give 7. Column names and COLUMNS stay as copied from
  ''' the first file, so the files are expected to share them. btnToRun gates this through
  ''' getColomnsAndName against the first run-list file.
  ''' </summary>
  Private Sub setMergeFileRow(ByVal sMergeFile As String)
    Dim i As Integer
    Dim oFileProperty As Common.clsFileProperty
    oFileProperty = myHT.Item(lstFilesToRun.Items(0))

    If System.IO.File.Exists(Me.lblNewMergOfFileName.Text) Then
      System.IO.File.Delete(Me.lblNewMergOfFileName.Text)
    End If
    System.IO.File.Copy(oFileProperty.FilePath, Me.lblNewMergOfFileName.Text)

    Dim nFileRow As Integer = 0
    Dim sb As New StringBuilder()
    ' The 0/1 rows the analyses read: DATAENTRY for binary data, DATADECODE for coded types.
    Dim sbDecode As New StringBuilder()
    ' Starts at 0, unlike the column merge, since the first file's rows belong in the result too;
    ' each file's block ends with a line break.
    For i = 0 To Me.lstFilesToRun.Items.Count - 1
      oFileProperty = myHT.Item(lstFilesToRun.Items(i))
      nFileRow = nFileRow + oCommonFunction.getRowsCount(oFileProperty.FilePath)
      sb.Append(oCommonFunction.getDataEntry(oFileProperty.FilePath)).Append(vbCrLf)
      sbDecode.Append(oCommonFunction.getDataCode(oFileProperty.FilePath)).Append(vbCrLf)
    Next i

    With oCommonFunction
      .setXmlNode("DATA/DATAENTRY", sb.ToString(), sMergeFile)
      .setXmlNode("DATA/DATADECODE", sbDecode.ToString(), sMergeFile)
      .setXmlNode("DATA/PARAMETRS/ROWS", nFileRow.ToString(), sMergeFile)
      .setXmlNode("DATA/CONVERT", "", sMergeFile)
      .setXmlNode("DATA/MATRIX", "", sMergeFile)
      .setXmlNode("DATA/COMMENT", "", sMergeFile)
    End With
    setDataGridMergeRow()
    Dim smsg As String = oMessages.getMessageDescription(XmlMessagesNode & "M311540", "M311540")
    MsgBox(smsg, MsgBoxStyle.Information, sTitleToMesegeBox)
  End Sub

#End Region

#Region " setDataGridMergeRow "

  ''' <summary>
  ''' Rebuilds the grid from the file just written, so it shows what was saved. The first grid
  ''' column holds the row name, and the other headers come from COLOMNNAME after its first entry.
  ''' </summary>
  Private Sub setDataGridMergeRow() 'This function view the result after the merge
    Dim i As Integer
    Dim dt As New DataTable
    Dim oDataTableStyle As New DataGridTableStyle
    Dim sColomnsName() As String
    Dim sDataEntry() As String
    Dim sResult() As String

    With Me.DataGridMerge
      .TableStyles.Clear()
      .ReadOnly = True
      .CaptionVisible = False
    End With

    sColomnsName = oCommonFunction.getColomnName(Me.lblNewMergOfFileName.Text).Split(",")
    sDataEntry = oCommonFunction.getDataEntry(Me.lblNewMergOfFileName.Text).Split(vbCr)

    'Set the first colnum
    oCommonFunction.setColomnsToGrid("Rows Name", 80, dt, oDataTableStyle)

    For i = 1 To sColomnsName.Length() - 1
      oCommonFunction.setColomnsToGrid(sColomnsName(i), 100, dt, oDataTableStyle)
    Next i

    Me.DataGridMerge.TableStyles.Add(oDataTableStyle)

    For i = 0 To sDataEntry.Length() - 1
      sResult = sDataEntry(i).Split(",")
      ' Splitting on vbCr leaves the following line feed at the start of each row, which Trim
      ' removes from the row name.
      sResult(0) = sResult(0).Trim()
      dt.Rows.Add(sResult)
    Next i

    With dt.DefaultView
      .ApplyDefaultSort = False
      .AllowNew = False
    End With

    dt.DefaultView.AllowNew = False
    Me.DataGridMerge.DataSource = dt.DefaultView
  End Sub

#End Region

#Region " setComponent "
  ''' <summary>
  ''' Reads the merge folder from config and lists its files; the messages instance fetched here is
  ''' fetched again in Load.
  ''' </summary>
  Private Sub setComponent()
    Dim oConfig As New Config.clsConfig("")

    Cursor.Current = Cursors.WaitCursor
    'Set the FilePath
    sFilePath = oConfig.FilePathMerge
    Me.txtVatPathFile.Text = sFilePath
    'take all files for *.vat files 
    oCommonFunction.SetFilesList(sFilePath, Me.lstFiles, True)
    oMessages = Common.clsMessages.getInstance()

    Cursor.Current = Cursors.Default

  End Sub
#End Region

#Region "getMergePathFile "
  ''' <summary>
  ''' Returns the chosen path and leaves it in lblNewMergOfFileName.Text, where the merge and grid
  ''' methods read it. On cancel it returns the label's previous text.
  ''' </summary>
  Private Function getMergePathFile() As String
    Dim MySaveFileBox As SaveFileDialog
    MySaveFileBox = New SaveFileDialog()
    Dim display_string As String
    Dim oConfig As New Common.Config.clsConfig("")

    With MySaveFileBox
      .InitialDirectory = oConfig.FilePathMerge
      display_string = Me.lblNewMergOfFileName.Text
      If Not display_string.Trim().Equals("") Then
        ' Keeps the text up to and including the last backslash, so a\b.vat gives a\ as the
        ' starting folder.
        .InitialDirectory = display_string.Substring(0, display_string.LastIndexOf("\") + 1)
      End If

      .Filter = "txt file (*.vat)|*.vat"
      .FilterIndex = 2
      .RestoreDirectory = True
      If .ShowDialog() = DialogResult.OK Then
        Me.lblNewMergOfFileName.Text = .FileName
      End If
    End With

    Return Me.lblNewMergOfFileName.Text
  End Function

#End Region

#Region " cmdPath_Click "

  ''' <summary>
  ''' Switching folders clears the run list and myHT, because the stored properties describe files
  ''' of the old folder.
  ''' </summary>
  Private Sub cmdPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPath.Click
    Dim oConfig As New Config.clsConfig("")
    Dim sPath As String = ""
    ' This local hides the form's title field, so errors here show with an empty title.
    Dim sTitleToMesegeBox As String = ""

    Try
      If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
        ' Common appends the file names to the folder, so it ends in "\".
        sPath = FolderBrowserDialog1.SelectedPath & "\"
      End If

      If sPath <> "" Then
        txtVatPathFile.Text = sPath
      End If

      oConfig.FilePathMerge = sPath
      sFilePath = oConfig.FilePathMerge

      oCommonFunction.SetFilesList(sPath, Me.lstFiles, False)

      SetListBoxEnabled()

      Me.lstFilesToRun.Items.Clear()
      myHT = New Hashtable
    Catch x As Exception
      MsgBox(x.Message, MsgBoxStyle.Critical, sTitleToMesegeBox)
    End Try
  End Sub

#End Region

#Region " setListBoxEnabled "

  ''' <summary>
  ''' Each pair of move buttons is enabled only when its source list has items.
  ''' </summary>
  Public Sub SetListBoxEnabled()
    If Not (Me.lstFiles.Items.Count - 1 < 0) Then
      Me.btnToRun.Enabled = True
      Me.btnToRunAll.Enabled = True
    Else
      Me.btnToRun.Enabled = False
      Me.btnToRunAll.Enabled = False
    End If

    If Not (Me.lstFilesToRun.Items.Count - 1 < 0) Then
      Me.btnFromRun.Enabled = True
      Me.btnFromRunAll.Enabled = True
    Else
      Me.btnFromRun.Enabled = False
      Me.btnFromRunAll.Enabled = False
    End If

  End Sub

#End Region

#Region " Choose run "

  ''' <summary>
  ''' After the first file, each new file must pass getColomnsAndName against the first run-list
  ''' file; if it returns False, the file stays in lstFiles and nothing is stored. Properties go
  ''' into myHT under the file name before the item moves.
  ''' </summary>
  Private Sub btnToRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToRun.Click
    Dim sFileName As String ' File name without path
    Dim sFilePath As String 'File path
    Dim sColumnDelim As String
    Dim sRowsDelim As String
    Dim sMsg As String
    Dim nSelectIndex As Integer

    Dim bIsConditionsForColumnName As Boolean
    If IsNothing(lstFiles.SelectedItem) Then
      sMsg = oMessages.getMessageDescription(XmlMessagesNode & "M311500", "M311500") 'Choose file !!!
      MsgBox(sMsg, MsgBoxStyle.Critical, sTitleToMesegeBox)
    Else
      sFileName = lstFiles.SelectedItem
      sFilePath = sFileName.Substring(sFileName.IndexOf("."c) + 1)
      If Not (Me.lstFilesToRun.Items.Count < 1) Then
        ' Me. selects the form's folder field, not the local of the same name.
        bIsConditionsForColumnName = oCommonFunction.getColomnsAndName(Me.sFilePath, sFileName, lstFilesToRun.Items(0), "Merge")
        If Not (bIsConditionsForColumnName) Then
          Exit Sub
        End If
      End If
      sRowsDelim = vbCrLf
      sColumnDelim = ","
      oCommonFunction.SetFileProperty(sFileName, sRowsDelim, sColumnDelim, Me.sFilePath, myHT)
      Me.lstFilesToRun.Items.Add(lstFiles.SelectedItem)
      lstFilesToRun.SelectedIndex = lstFilesToRun.Items.Count - 1
      nSelectIndex = lstFiles.SelectedIndex
      lstFiles.Items.RemoveAt(nSelectIndex)
      SetListBoxEnabled()
    End If
  End Sub

  ''' <summary>
  ''' Moves the selection back to lstFiles and removes its myHT entry by the same name, keeping the
  ''' list and the table in step.
  ''' </summary>
  Private Sub btnFromRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFromRun.Click
    Dim sSelectItem As String
    Dim sMsg As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMMERGEOFFILES/M105900", "Choose file !")
    Dim nSelectIndex As Integer

    If IsNothing(lstFilesToRun.SelectedItem) Then
      MsgBox(sMsg, MsgBoxStyle.Critical, "")
      Exit Sub
    End If

    sSelectItem = lstFilesToRun.SelectedItem
    Me.lstFiles.Items.Add(sSelectItem)
    lstFiles.SelectedIndex = lstFiles.Items.Count - 1
    nSelectIndex = lstFilesToRun.SelectedIndex
    lstFilesToRun.Items.RemoveAt(nSelectIndex)
    myHT.Remove(sSelectItem)
    SetListBoxEnabled()
  End Sub


  ''' <summary>
  ''' Moving every file and storing its properties is left to the common helper, with Merge passed
  ''' as in the single-file check.
  ''' </summary>
  Private Sub btnToRunAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToRunAll.Click
    oCommonFunction.getColomnsAndNameForAllFiles(Me.sFilePath, lstFiles, lstFilesToRun, myHT, "Merge")
    SetListBoxEnabled()
  End Sub

  ''' <summary>
  ''' Returns every run-list file to lstFiles and empties myHT, so no stale properties remain.
  ''' </summary>
  Private Sub btnFromRunAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFromRunAll.Click
    Dim i As Integer

    For i = 0 To Me.lstFilesToRun.Items.Count - 1
      Me.lstFiles.Items.Add(lstFilesToRun.Items(i))
    Next i

    Me.lstFilesToRun.Items.Clear()
    myHT.Clear()
    SetListBoxEnabled()
  End Sub
#End Region

#Region " Excel "

  ''' <summary>
  ''' The merged data as the grid shows it, in a new workbook.
  ''' </summary>
  Private Sub cmdExcelComparisonOfIndividuals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelComparisonOfIndividuals.Click
    ' Sends the grid to the first sheet of a new workbook through clsExcel, passing 5 and 1 and
    ' the result label's text. Excel is then shown and the local reference dropped, which leaves
    ' Excel open for the user.
    Dim oExcel As New Common.clsExcel
    ' The grid only gets a DataSource after a merge, so nothing is exported before one.
    If IsNothing(Me.DataGridMerge.DataSource) Then Exit Sub
    Cursor.Current = Cursors.WaitCursor
    Dim MyExcel As Object = CreateObject("Excel.Application")
    Dim WorkBook As Object = MyExcel.Workbooks.Add
    oExcel.setDataGridToExcel(Me.DataGridMerge, 5, 1, WorkBook.Worksheets(1), lblMergeResult.Text)
    MyExcel.Visible = True
    MyExcel = Nothing
    Cursor.Current = Cursors.Default
  End Sub

#End Region

End Class
