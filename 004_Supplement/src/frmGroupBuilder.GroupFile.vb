' Loads a saved group file into the group builder form and refills its result grids. The button
' handler lets the user pick an XML file and passes it to setGroups, which rebuilds the tree of
' groups and files, refills myHT with one clsFileProperty per file keyed by file name, and writes
' the stored grid texts back. setValueDataGridsBetweenPopulationDiversity takes two of those keys,
' runs a clsBetweenPopulationDiversityAverage for the pair and writes each value into the same
' cell of every grid. saveToXmlFile turns one grid back into comma-separated text, skipping column
' 0 just as the grid writes use column index plus one.
Imports System.Xml
Imports Common
Imports Common.Config
Imports ProgressWindow

Partial Public Class frmGroupBuilder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one pair of files into every result grid: the row key's file gives the grid row and
    ''' the column key's file gives the grid column. Both keys must be present in myHT, filled by
    ''' setGroups.
    ''' </summary>
    Private Sub setValueDataGridsBetweenPopulationDiversity(ByVal Kej_Row As String, ByVal Kej_Col As String, _
                                              ByVal callback As Object, _
                                              ByVal startTimeSevice As Long)

        Dim FileNumberLine As Integer
        Dim FileNumberColumn As Integer

        Dim ocBetweenPopulationDiversityAverage As New clsBetweenPopulationDiversityAverage
        With ocBetweenPopulationDiversityAverage
            .cFileProperty = CType(myHT.Item(Kej_Row), clsFileProperty)
            .cFilePropertyTo = CType(myHT.Item(Kej_Col), clsFileProperty)

            ' FileGlobalNumber counts from 1, so the row index is one less. Example: row file
            ' number 3 and column file number 5 give FileNumberLine 2 and FileNumberColumn 4, and
            ' every write below goes to Item(2, 5).
            FileNumberLine = .cFileProperty.FileGlobalNumber - 1
            FileNumberColumn = .cFilePropertyTo.FileGlobalNumber - 1

            .startTimeSevice = startTimeSevice

            ' These fields are reset before the call so that when getIndexs is skipped (the same
            ' file on both axes), the cells written below show zero for them.
            .NAB = 0
            .GST = 0
            .GST_Obdefen = 0
            .KL = 0
            .RAB = 0
            .DADSimple = 0
            .DADJaccard = 0
            .DADDice = 0
            .KBSimple = 0
            .KBJaccard = 0
            .KBDice = 0
            .KWDUSimple = 0
            .KWDUJaccard = 0
            .KWDUDice = 0
            .KWGUSimple = 0
            .KWGUJaccard = 0
            .KWGUDice = 0

            .KWDUSimpleSD = 0
            .KWDUJaccardSD = 0
            .KWDUDiceSD = 0
            .KWGUSimpleSD = 0
            .KWGUJaccardSD = 0
            .KWGUDiceSD = 0

            .DUsi = 0
            .DUsh = 0
            .GUsi = 0
            .GUsh = 0

            .DUsiSD = 0
            .DUshSD = 0
            .GUsiSD = 0
            .GUshSD = 0

            .DifAssigmentProblem_Simple = 0
            .DifAssigmentProblem_Jaccard = 0
            .DifAssigmentProblem_Dice = 0

            .DifAssigmentProblem_SimpleSD = 0
            .DifAssigmentProblem_JaccardSD = 0
            .DifAssigmentProblem_DiceSD = 0

            ' A file compared with itself is never computed; only the zeroed values above reach
            ' its diagonal cell.
            If Not (FileNumberLine = FileNumberColumn) Then

                ' Passes the progress panel, the three coefficient check boxes and callback to
                ' getIndexs, which is what fills the fields read below.
                .getIndexs(psbp, ChkSimple.Checked, ChkJaccard.Checked, ChkDice.Checked, callback)
            End If

            ' NaN is written as "0.000". IIf evaluates both arguments, so OneZeroFormat still runs
            ' on NaN and only its result is discarded.
            DataGridNei1972.Item(FileNumberLine, FileNumberColumn + 1) = CStr(IIf(Double.IsNaN(.NAB), "0.000", OneZeroFormat(CSng(.NAB)))).trim
            DataGridNei1973.Item(FileNumberLine, FileNumberColumn + 1) = CStr(IIf(Double.IsNaN(.GST), "0.000", OneZeroFormat(CSng(.GST)))).trim

            DataGridObdefenLeonard.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KL))).trim
            DataGridRogers.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.RAB))).trim

            ' Grids for each coefficient are written only when its box is checked; the boxes are
            ' set and locked by setGroups, so unchecked coefficients leave their grids untouched.
            If ChkSimple.CheckState = CheckState.Checked Then

                DataGridDADSimple.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.DADSimple))).trim
                DataGridKBSimple.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KBSimple))).trim
                DataGridObdefenGstDUSimple.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KWDUSimple))).trim
                DataGridObdefenGstGUSimple.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KWGUSimple))).trim
                DataGridDiffAPSimple.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.DifAssigmentProblem_Simple))).trim
            End If

            If ChkJaccard.CheckState = CheckState.Checked Then

                DataGridDADJaccard.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.DADJaccard))).trim
                DataGridKBJaccard.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KBJaccard))).trim
                DataGridObdefenGstDUJaccard.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KWDUJaccard))).trim
                DataGridObdefenGstGUJaccard.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KWGUJaccard))).trim
                DataGridDiffAPJaccard.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.DifAssigmentProblem_Jaccard))).trim
            End If

            If ChkDice.CheckState = CheckState.Checked Then

                DataGridDADDice.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.DADDice))).trim
                DataGridKBDice.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KBDice))).trim
                DataGridObdefenGstDUDice.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KWDUDice))).trim
                DataGridObdefenGstGUDice.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KWGUDice))).trim
                DataGridDiffAPDice.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.DifAssigmentProblem_Dice))).trim
            End If

            ' Standard-deviation grids follow the same column offset and the same coefficient
            ' checks as the value grids above.
            DataGridSimpsonDUSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(IIf(Double.IsNaN(.DUsiSD), "0.000", OneZeroFormat(CSng(.DUsiSD)))).trim
            DataGridSimpsonGUSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(IIf(Double.IsNaN(.GUsiSD), "0.000", OneZeroFormat(CSng(.GUsiSD)))).trim
            DataGridShannonDUSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(IIf(Double.IsNaN(.DUshSD), "0.000", OneZeroFormat(CSng(.DUshSD)))).trim
            DataGridShannonGUSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(IIf(Double.IsNaN(.GUshSD), "0.000", OneZeroFormat(CSng(.GUshSD)))).trim

            DataGridNei1972SD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.NABSD))).trim
            DataGridNei1973SD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(IIf(Double.IsNaN(.GSTSD), "0.000", OneZeroFormat(CSng(.GSTSD)))).trim


            DataGridObdefenLeonardSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KLSD))).trim
            DataGridRogersSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.RABSD))).trim

            If ChkSimple.CheckState = CheckState.Checked Then

                DataGridDADSimpleSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.DADSimpleSD))).trim
                DataGridKBSimpleSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KBSimpleSD))).trim
                DataGridObdefenGstDUSimpleSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KWDUSimpleSD))).trim
                DataGridObdefenGstGUSimpleSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KWGUSimpleSD))).trim
                DataGridDiffAPSimpleSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.DifAssigmentProblem_SimpleSD))).trim
            End If

            If ChkJaccard.CheckState = CheckState.Checked Then

                DataGridDADJaccardSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.DADJaccardSD))).trim
                DataGridKBJaccardSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KBJaccardSD))).trim
                DataGridObdefenGstDUJaccardSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KWDUJaccardSD))).trim
                DataGridObdefenGstGUJaccardSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KWGUJaccardSD))).trim
                DataGridDiffAPJaccardSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.DifAssigmentProblem_JaccardSD))).trim
            End If

            If ChkDice.CheckState = CheckState.Checked Then

                DataGridKBDiceSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KBDiceSD))).trim
                DataGridDADDiceSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.DADDiceSD))).trim
                DataGridObdefenGstDUDiceSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KWDUDiceSD))).trim
                DataGridObdefenGstGUDiceSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.KWGUDiceSD))).trim
                DataGridDiffAPDiceSD.Item(FileNumberLine, FileNumberColumn + 1) = CStr(OneZeroFormat(CSng(.DifAssigmentProblem_DiceSD))).trim
            End If

            ' The Simpson and Shannon values come last; like the SD cells above, NaN is shown as
            ' "0.000".
            DataGridSimpsonDU.Item(FileNumberLine, FileNumberColumn + 1) = CStr(IIf(Double.IsNaN(.DUsi), "0.000", OneZeroFormat(CSng(.DUsi)))).trim
            DataGridSimpsonGU.Item(FileNumberLine, FileNumberColumn + 1) = CStr(IIf(Double.IsNaN(.GUsi), "0.000", OneZeroFormat(CSng(.GUsi)))).trim
            DataGridShannonDU.Item(FileNumberLine, FileNumberColumn + 1) = CStr(IIf(Double.IsNaN(.DUsh), "0.000", OneZeroFormat(CSng(.DUsh)))).trim
            DataGridShannonGU.Item(FileNumberLine, FileNumberColumn + 1) = CStr(IIf(Double.IsNaN(.GUsh), "0.000", OneZeroFormat(CSng(.GUsh)))).trim

        End With
    End Sub

    ''' <summary>
    ''' Builds the status bar, registers the tabs and prepares the grids when the form opens.
    ''' </summary>
    Private Sub frmGroupBuilder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim StatusBarPanel1 As StatusBarPanel

        StatusBarPanel1 = New StatusBarPanel
        ' psbp is created here and later passed to getIndexs, so it must exist before any pair is
        ' computed.
        Me.psbp = New ProgressStatusBarPanel(StatusBar1)


        Me.StatusBar1.Panels.Item(0).Text = "Ready..."
        Me.StatusBar1.Panels.Add(Me.psbp)
        Me.psbp.AutoSize = StatusBarPanelAutoSize.Spring
        Me.psbp.Style = StatusBarPanelStyle.OwnerDraw
        Me.StatusBar1.Panels.Add(StatusBarPanel1)
        StatusBarPanel1.BorderStyle = StatusBarPanelBorderStyle.Sunken
        StatusBarPanel1.ToolTipText = System.DateTime.Now.ToShortTimeString
        StatusBarPanel1.Text = System.DateTime.Today.ToLongDateString
        StatusBarPanel1.AutoSize = StatusBarPanelAutoSize.Contents
        StatusBar1.ShowPanels = True
        StatusBar1.Panels.Item(1).Alignment = HorizontalAlignment.Right
        ' Panels are ordered text, progress, date, so index 1 is the progress panel. Example: with
        ' a form 800 wide and a date panel 100 wide, the progress panel gets 140 and the text
        ' panel 560.
        StatusBar1.Panels.Item(1).Width = StatusBarPanel1.Width + 40
        StatusBar1.Panels.Item(0).Width = Me.Width - StatusBarPanel1.Width - 140

        oMessages = clsMessages.getInstance

        With oCommonFunction
            .setTabCollection(TabBetweenPopDiv, cTabBetweenPopDiv, 0)

            .setTabCollection(TabDU, cTabBetweenPopDiv, 0)
            .setTabCollection(TabGU, cTabBetweenPopDiv, 0)
            .setTabCollection(TabKB, cTabBetweenPopDiv, 0)
            .setTabCollection(TabDAD, cTabBetweenPopDiv, 0)
            .setTabCollection(TabDissimilarityCoefficients, cTabBetweenPopDiv, 0)
        End With

        setDataGrids()
    End Sub

    ''' <summary>
    ''' Returns the grid as text wrapped in blank lines, one row per line. Columns 1 to count-1 are
    ''' written, separated by commas. With 5 columns, a row reads "a,b,c,d".
    ''' </summary>
    Private Function saveToXmlFile(ByVal datagrid As DataGrid) As String

        ' On a grid with no DataSource the result is just two newlines.
        Dim sb As New Text.StringBuilder

        Dim i As Integer
        Dim j As Integer
        Dim cellValue As String

        With sb

            .Append(vbNewLine)

            If Not datagrid.DataSource Is Nothing Then
                ' DataSource is used late-bound, so it must expose a table with rows and columns;
                ' the row count comes from that table, not from what the grid shows.
                For i = 0 To datagrid.DataSource.table.rows.count - 1
                    ' Column 0 is skipped, matching the plus-one column offset used when the grids
                    ' are filled.
                    For j = 1 To datagrid.DataSource.table.columns.count - 1
                        cellValue = datagrid.Item(i, j)
                        .Append(cellValue)
                        ' The comma is added only between cells, so a row never ends with one.
                        If (j < datagrid.DataSource.table.columns.count - 1) Then
                            .Append(",")
                        End If
                    Next
                    .Append(vbNewLine)
                Next
            End If

            .Append(vbNewLine)

        End With

        Return sb.ToString
    End Function

    ''' <summary>
    ''' Picks a group file, stores its folder in the configuration and loads the file.
    ''' </summary>
    Private Sub cmdPathGroupFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPathGroupFiles.Click
        Dim oConfig As New clsConfig("")
        Dim currentMethodName As String = ""
        Dim oOpenFileDialog As New OpenFileDialog

        Dim pathDATA As String

        Try

            pathDATA = oConfig.FilePathMetaboliteDataInput

            With oOpenFileDialog
                .InitialDirectory = oConfig.FilePathMetaboliteDataInput
                txtPathGroupFiles.Text = pathDATA
                ' The initial folder is cut at the last backslash. Example: "C:\data\groups.xml"
                ' becomes "C:\data\", and a stored folder ending in "\" stays the same.
                If Not pathDATA.Trim.Equals("") Then
                    .InitialDirectory = pathDATA.Substring(0, pathDATA.LastIndexOf("\") + 1)
                End If

                .FilterIndex = 2
                .RestoreDirectory = True

                If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                    txtPathGroupFiles.Text = .FileName
                    ' Only the folder, with its trailing backslash, is saved, so the next dialog
                    ' opens there.
                    oConfig.FilePathMetaboliteDataInput = .FileName.Substring(0, .FileName.LastIndexOf("\") + 1)

                End If

            End With

            ' File.Exists returns false for a folder, so when the dialog is cancelled and the box
            ' still holds the stored folder, nothing is loaded.
            If System.IO.File.Exists(txtPathGroupFiles.Text) Then
                setGroups(txtPathGroupFiles.Text)
            End If

        Catch ex As Exception
            ' Errors from setGroups outside its own Try, such as a missing XML node, end up here
            ' as a message box.
            MsgBox(ex.Message, MsgBoxStyle.Critical, currentMethodName)
        End Try

    End Sub

    ''' <summary>
    ''' Reads a group file: DATA/FILES, the three coefficient flags, the GROUPS tree and the stored
    ''' grid texts under DATA/DATAGRIDS.
    ''' </summary>
    Private Sub setGroups(ByVal pathGroupFiles As String)
        Dim ooXmlDocument As New XmlDocument
        Dim ooTreeNode As TreeNode
        Dim ooXmlNode As XmlNode
        Dim ooXmlGroupNode, _
            ooXmlFileNode, _
            ooXmlDataGridNode As XmlNode

        Dim GroupName As String
        Dim GroupNumber As Integer
        Dim FileGroupNumber As Integer
        Dim FilePath As String
        Dim FileName As String
        Dim NameField As String
        Dim TextField As String
        Dim RowI As Integer

        Dim oFileProperty As clsFileProperty

        Application.DoEvents()

        ' With no resolver, the document loads without fetching external entities or DTDs.
        ooXmlDocument.XmlResolver = Nothing
        ooXmlDocument.Load(pathGroupFiles)

        With ooXmlDocument

            ooXmlNode = .SelectSingleNode("DATA/FILES")
            ' SelectSingleNode returns Nothing for a missing node, so a file without DATA/FILES
            ' fails here, outside the Try below.
            fileGlobalNumber = CInt(ooXmlNode.InnerText)


            'setting dissimilarity coefficients
            ooXmlNode = .SelectSingleNode("DATA/DissimilarityCoefficients/Simple")
            ' Only the value 1 checks a box; any other number unchecks it, and non-numeric text
            ' throws in CDbl. The boxes are then disabled so the loaded choice stays fixed.
            ChkSimple.Checked = CBool(IIf(CDbl(ooXmlNode.InnerText) = 1, True, False))
            ChkSimple.Enabled = False

            ooXmlNode = .SelectSingleNode("DATA/DissimilarityCoefficients/Jaccard")
            ChkJaccard.Checked = CBool(IIf(CDbl(ooXmlNode.InnerText) = 1, True, False))
            ChkJaccard.Enabled = False

            ooXmlNode = .SelectSingleNode("DATA/DissimilarityCoefficients/Dice")
            ChkDice.Checked = CBool(IIf(CDbl(ooXmlNode.InnerText) = 1, True, False))
            ChkDice.Enabled = False

            'END OF setting dissimilarity coefficients

            'setting file nodes
            ooXmlNode = .SelectSingleNode("DATA/GROUPS")

            With TreeView1
                RowI = 0
                .BeginUpdate()
                ' The files of the groups shown so far give way to the loaded ones; files still
                ' waiting in lstFilesToRun keep their properties.
                For Each nodeGroup As TreeNode In .Nodes
                    For Each nodeFile As TreeNode In nodeGroup.Nodes
                        ' Removal uses the node text, which is the file name used as the myHT key
                        ' when it was added below.
                        myHT.Remove(nodeFile.Text)
                    Next
                Next
                .Nodes.Clear()

                ' Each group element needs "name" and "numberGroup" attributes; the tree shows
                ' only "GROUP" plus the number, while the name is kept in each file's property.
                For Each ooXmlGroupNode In ooXmlNode.ChildNodes
                    GroupName = ooXmlGroupNode.Attributes.GetNamedItem("name").InnerText
                    GroupNumber = CInt(ooXmlGroupNode.Attributes.GetNamedItem("numberGroup").InnerText)

                    ooTreeNode = New TreeNode
                    ooTreeNode.Text = "GROUP" & CStr(GroupNumber)
                    .Nodes.Add(ooTreeNode)

                    For Each ooXmlFileNode In ooXmlGroupNode.ChildNodes

                        ' Each file element needs a "numberFile" attribute; its text is the full
                        ' path, and the name is whatever follows the last backslash.
                        FileGroupNumber = CInt(ooXmlFileNode.Attributes.GetNamedItem("numberFile").InnerText)
                        FilePath = ooXmlFileNode.InnerText
                        FileName = FilePath.Substring(FilePath.LastIndexOf("\") + 1)

                        oFileProperty = New clsFileProperty
                        With oFileProperty
                            .GroupName = GroupName
                            .GroupNumber = GroupNumber
                            .FileGroupNumber = FileGroupNumber
                            ' The global number is set to the number within the group, and
                            ' setValueDataGridsBetweenPopulationDiversity turns it into the grid
                            ' row and column.
                            .FileGlobalNumber = FileGroupNumber
                            .RowDelimiter = vbNewLine
                            .ColumnDelimiter = ","
                            .FileName = FileName
                            .FilePath = FilePath
                        End With

                        ' The bare file name is the key later passed as Kej_Row or Kej_Col.
                        myHT.Add(FileName, oFileProperty)
                        ' The tree was cleared above, so RowI is the index of the group node just
                        ' added.
                        .Nodes.Item(RowI).Nodes.Add(FileName)

                    Next

                    RowI += 1
                Next

                .ExpandAll()
                .EndUpdate()
                .AllowDrop = True
            End With

            ' setDataGrids runs after the groups are loaded and before any saved grid values are
            ' written.
            setDataGrids()

            'setting dataGrids
            ooXmlNode = .SelectSingleNode("DATA/DATAGRIDS")

            Try

                With ProgressBar1
                    .Visible = True
                    .Value = 0
                    ' The maximum equals the child count and each child adds one, even when
                    ' skipped, so the bar ends exactly at its maximum.
                    .Maximum = ooXmlNode.ChildNodes.Count

                    For Each ooXmlDataGridNode In ooXmlNode.ChildNodes
                        ' The element name selects the grid control through getDataGridControl,
                        ' and its trimmed text is handed to setDataGridValues; empty elements
                        ' leave that grid as setDataGrids left it.
                        NameField = ooXmlDataGridNode.Name
                        TextField = ooXmlDataGridNode.InnerText.Trim

                        If Not TextField.Equals("") Then
                            setDataGridValues(getDataGridControl(NameField), TextField)
                        End If
                        ProgressBar1.Value += 1
                    Next

                    .Visible = False
                End With

                ' bFirstRun is set only when every grid loaded without an exception; on failure
                ' the full exception text is shown instead.
                bFirstRun = True

                MsgBox("Ok !")

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        End With

    End Sub


End Class
