' Lets the user pick data files from a folder, queue them, bundle the queue into numbered group
' nodes in TreeView1, then compare two chosen groups and save everything as XML. File properties
' live in the shared Hashtable myHT, keyed by file name. Queuing a file adds its entry, moving it
' back removes it, and grouping stamps group and global numbers on it. The tree alone records
' group membership, and SaveToFileVAT reads it with myHT to write file paths, the checked
' coefficients and the result grids. cmdRun_Click validates input, fills group1 and group2 from
' the tree, calls fGetArraysMoreOneTable and then saves, asking for a file name through
' GetNameFile when the stored path does not exist.
Imports System.Xml
Imports System.IO
Imports System.Xml.Serialization
Imports System.Text
Imports System.Math
Imports Common.Config
Imports Common.Array
Imports Common.LinqOrderSimilarityValuesEngine
Imports Common.cIOFiles


Partial Public Class frmGroupBuilder
    Inherits System.Windows.Forms.Form

#Region " Private Methods "
    ''' <summary>
    ''' Load file and create Hast with File Properties
    ''' reinize the old version
    ''' </summary>

    ' Hashtavle is used in a instruction like ht.Add(key, MyobjValue
    ' Value of object muss not be primitive.

#End Region
    ''' <summary>
    ''' Asks where to save and returns the full file name, or an empty string when the dialog is
    ''' cancelled. A name without ".xml" gets it appended, but one containing ".xml" anywhere is
    ''' kept as typed, so "run" becomes "run.xml" while "run.xml" stays. The folder part, including
    ''' its trailing backslash, is written back to FilePathSaveAs, the property the dialog opens in.
    ''' After a cancel, LastIndexOf gives -1, so that folder becomes an empty string.
    ''' </summary>
    Private Function GetNameFile() As String
        Dim dlg As New SaveFileDialog()
        Dim oClsConfig As New clsConfig("")
        Dim s1 As String = ""
        With dlg
            .InitialDirectory = oClsConfig.FilePathSaveAs
            .Filter = "xml file (*.xml)|*.xml"
            .FilterIndex = 2
            .RestoreDirectory = True
            If dlg.ShowDialog() = DialogResult.OK Then
                s1 = .FileName + ".xml"
                If InStr(.FileName, ".xml") <> 0 Then
                    s1 = .FileName
                End If
            End If
        End With
        oClsConfig.FilePathSaveAs = s1.Substring(0, s1.LastIndexOf("\") + 1)

        Return s1
    End Function

    ''' <summary>
    ''' save the groups of files
    ''' </summary>
    Public Function SaveToFileVAT() As Boolean

        ' Stays True unless building or writing the XML throws. The Catch then shows the message
        ' and returns False, and the callers here ignore the result, so the message box is the
        ' only sign of failure.
        SaveToFileVAT = True

        Dim oSBValue As New StringBuilder
        Dim oSBGroup As New StringBuilder
        Dim oSBGroupGridS As New StringBuilder
        Dim sPathFile As String
        Dim iCounter As Integer
        Dim iCounter2 As Integer
        Dim iCounter3 As Integer
        Dim sFilePath As String
        Dim s As String = "0"
        Dim sCommaDoubleQ As String = Chr(34)

        ' This handler writes to whatever txtPathGroupFiles holds; only cmdRun_Click checks the
        ' path first.
        sPathFile = txtPathGroupFiles.Text

        Dim oClsFileP As Common.clsFileProperty

        Dim oSB As System.Text.StringBuilder

        Try
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim iNumFilesTmp As Integer
            iNumFilesTmp = 0
            Dim iNumGroupTmp As Integer
            iNumGroupTmp = 0
            'serialize  the group files load in tree1
            Dim iCounterFiles As Integer = 1
            Dim iCounterGroup As Integer = 1

            Dim ht As Hashtable = New Hashtable
            ' The group section goes into its own builder first because the file total, written
            ' before it in the document, is only known after every file node has been counted.
            oSB = oSBGroup
            oSB.Append("<GROUPS>")
            For Each nodeGroup As TreeNode In TreeView1.Nodes
                ' Groups are numbered from 1 in tree order. Names pass through
                ' SecurityElement.Escape, so an apostrophe, quote, ampersand or angle bracket
                ' cannot break the single-quoted attribute.
                oSB.Append("<GROUP numberGroup='").Append(iCounterGroup).Append("' name='").Append(System.Security.SecurityElement.Escape(nodeGroup.Text)).Append("'>")
                For iCounter = 0 To nodeGroup.Nodes.Count - 1
                    ' The file node's text is the key into myHT. A node with no entry yields
                    ' Nothing, so the FilePath read throws and the method returns False.
                    oClsFileP = DirectCast(myHT(nodeGroup.Nodes(iCounter).Text), Common.clsFileProperty)
                    ' numberFile runs across all groups instead of restarting: groups of 3 and 2
                    ' files get numbers 1 to 5.
                    oSB.Append("<FILE numberFile='").Append(iCounterFiles).Append("'>")
                    'object of File Property do no serialaize propertly
                    'so get only the file name

                    oSB.Append(System.Security.SecurityElement.Escape(oClsFileP.FilePath))
                    oSB.Append("</FILE>")
                    iCounterFiles += 1
                Next
                iCounterGroup += 1
                oSB.Append("</GROUP>")
            Next
            oSB.Append("</GROUPS>")
            ' oSB only aliases a builder; clearing it leaves oSBGroup intact for the insert below.
            oSB = Nothing


            oSB = oSBValue
            oSB.Append("<?xml version=" & sCommaDoubleQ & "1.0" & sCommaDoubleQ _
                        & " encoding=" & sCommaDoubleQ & "utf-8") _
            .Append(sCommaDoubleQ & "?>")
            oSB.Append("<DATA>")

            oSB.Append("<FILES>")
            ' iCounterFiles started at 1 and rose after each file, so minus 1 gives the total;
            ' with no groups this writes 0.
            oSB.Append(iCounterFiles - 1)
            oSB.Append("</FILES>")

            oSB.Append("<DissimilarityCoefficients>")
            oSB.Append("<Simple>").Append(IIf(ChkSimple.Checked, 1, 0)).Append("</Simple>")
            oSB.Append("<Jaccard>").Append(IIf(ChkJaccard.Checked, 1, 0)).Append("</Jaccard>")
            oSB.Append("<Dice>").Append(IIf(ChkDice.Checked, 1, 0)).Append("</Dice>")
            oSB.Append("</DissimilarityCoefficients>")

            ' The resulting element order is FILES, DissimilarityCoefficients (each box stored as
            ' 1 or 0), GROUPS, DATAGRIDS.
            oSB.Append(oSBGroup.ToString)


            ' Each result grid is wrapped in an element named after it, every measure followed by
            ' its SD grid, with the content produced by saveToXmlFile.
            oSB.Append("<DATAGRIDS>")

            oSB.Append("<Nei1972>")
            oSB.Append(saveToXmlFile(DataGridNei1972))
            oSB.Append("</Nei1972>")

            oSB.Append("<Nei1972SD>")
            oSB.Append(saveToXmlFile(DataGridNei1972SD))
            oSB.Append("</Nei1972SD>")

            oSB.Append("<Nei1973>")
            oSB.Append(saveToXmlFile(DataGridNei1973))
            oSB.Append("</Nei1973>")

            oSB.Append("<Nei1973SD>")
            oSB.Append(saveToXmlFile(DataGridNei1973SD))
            oSB.Append("</Nei1973SD>")

            oSB.Append("<ObdefenGstDUSimple>")
            oSB.Append(saveToXmlFile(DataGridObdefenGstDUSimple))
            oSB.Append("</ObdefenGstDUSimple>")

            oSB.Append("<ObdefenGstDUSimpleSD>")
            oSB.Append(saveToXmlFile(DataGridObdefenGstDUSimpleSD))
            oSB.Append("</ObdefenGstDUSimpleSD>")

            oSB.Append("<ObdefenGstDUJaccard>")
            oSB.Append(saveToXmlFile(DataGridObdefenGstDUJaccard))
            oSB.Append("</ObdefenGstDUJaccard>")

            oSB.Append("<ObdefenGstDUJaccardSD>")
            oSB.Append(saveToXmlFile(DataGridObdefenGstDUJaccardSD))
            oSB.Append("</ObdefenGstDUJaccardSD>")

            oSB.Append("<ObdefenGstDUDice>")
            oSB.Append(saveToXmlFile(DataGridObdefenGstDUDice))
            oSB.Append("</ObdefenGstDUDice>")

            oSB.Append("<ObdefenGstDUDiceSD>")
            oSB.Append(saveToXmlFile(DataGridObdefenGstDUDiceSD))
            oSB.Append("</ObdefenGstDUDiceSD>")

            oSB.Append("<ObdefenGstGUSimple>")
            oSB.Append(saveToXmlFile(DataGridObdefenGstGUSimple))
            oSB.Append("</ObdefenGstGUSimple>")

            oSB.Append("<ObdefenGstGUSimpleSD>")
            oSB.Append(saveToXmlFile(DataGridObdefenGstGUSimpleSD))
            oSB.Append("</ObdefenGstGUSimpleSD>")

            oSB.Append("<ObdefenGstGUJaccard>")
            oSB.Append(saveToXmlFile(DataGridObdefenGstGUJaccard))
            oSB.Append("</ObdefenGstGUJaccard>")

            oSB.Append("<ObdefenGstGUJaccardSD>")
            oSB.Append(saveToXmlFile(DataGridObdefenGstGUJaccardSD))
            oSB.Append("</ObdefenGstGUJaccardSD>")

            oSB.Append("<ObdefenGstGUDice>")
            oSB.Append(saveToXmlFile(DataGridObdefenGstGUDice))
            oSB.Append("</ObdefenGstGUDice>")

            oSB.Append("<ObdefenGstGUDiceSD>")
            oSB.Append(saveToXmlFile(DataGridObdefenGstGUDiceSD))
            oSB.Append("</ObdefenGstGUDiceSD>")

            oSB.Append("<DiffAPSimple>")
            oSB.Append(saveToXmlFile(DataGridDiffAPSimple))
            oSB.Append("</DiffAPSimple>")

            oSB.Append("<DiffAPSimpleSD>")
            oSB.Append(saveToXmlFile(DataGridDiffAPSimpleSD))
            oSB.Append("</DiffAPSimpleSD>")

            oSB.Append("<DiffAPJaccard>")
            oSB.Append(saveToXmlFile(DataGridDiffAPJaccard))
            oSB.Append("</DiffAPJaccard>")

            oSB.Append("<DiffAPJaccardSD>")
            oSB.Append(saveToXmlFile(DataGridDiffAPJaccardSD))
            oSB.Append("</DiffAPJaccardSD>")

            oSB.Append("<DiffAPDice>")
            oSB.Append(saveToXmlFile(DataGridDiffAPDice))
            oSB.Append("</DiffAPDice>")

            oSB.Append("<DiffAPDiceSD>")
            oSB.Append(saveToXmlFile(DataGridDiffAPDiceSD))
            oSB.Append("</DiffAPDiceSD>")

            oSB.Append("<SimpsonDU>")
            oSB.Append(saveToXmlFile(DataGridSimpsonDU))
            oSB.Append("</SimpsonDU>")

            oSB.Append("<SimpsonDUSD>")
            oSB.Append(saveToXmlFile(DataGridSimpsonDUSD))
            oSB.Append("</SimpsonDUSD>")

            oSB.Append("<SimpsonGU>")
            oSB.Append(saveToXmlFile(DataGridSimpsonGU))
            oSB.Append("</SimpsonGU>")

            oSB.Append("<SimpsonGUSD>")
            oSB.Append(saveToXmlFile(DataGridSimpsonGUSD))
            oSB.Append("</SimpsonGUSD>")

            oSB.Append("<ObdefenLeonard>")
            oSB.Append(saveToXmlFile(DataGridObdefenLeonard))
            oSB.Append("</ObdefenLeonard>")

            oSB.Append("<ObdefenLeonardSD>")
            oSB.Append(saveToXmlFile(DataGridObdefenLeonardSD))
            oSB.Append("</ObdefenLeonardSD>")

            oSB.Append("<KBSimple>")
            oSB.Append(saveToXmlFile(DataGridKBSimple))
            oSB.Append("</KBSimple>")

            oSB.Append("<KBSimpleSD>")
            oSB.Append(saveToXmlFile(DataGridKBSimpleSD))
            oSB.Append("</KBSimpleSD>")

            oSB.Append("<KBJaccard>")
            oSB.Append(saveToXmlFile(DataGridKBJaccard))
            oSB.Append("</KBJaccard>")

            oSB.Append("<KBJaccardSD>")
            oSB.Append(saveToXmlFile(DataGridKBJaccardSD))
            oSB.Append("</KBJaccardSD>")

            oSB.Append("<KBDice>")
            oSB.Append(saveToXmlFile(DataGridKBDice))
            oSB.Append("</KBDice>")

            oSB.Append("<KBDiceSD>")
            oSB.Append(saveToXmlFile(DataGridKBDiceSD))
            oSB.Append("</KBDiceSD>")

            oSB.Append("<Rogers>")
            oSB.Append(saveToXmlFile(DataGridRogers))
            oSB.Append("</Rogers>")

            oSB.Append("<RogersSD>")
            oSB.Append(saveToXmlFile(DataGridRogersSD))
            oSB.Append("</RogersSD>")

            oSB.Append("<DADSimple>")
            oSB.Append(saveToXmlFile(DataGridDADSimple))
            oSB.Append("</DADSimple>")

            oSB.Append("<DADSimpleSD>")
            oSB.Append(saveToXmlFile(DataGridDADSimpleSD))
            oSB.Append("</DADSimpleSD>")

            oSB.Append("<DADJaccard>")
            oSB.Append(saveToXmlFile(DataGridDADJaccard))
            oSB.Append("</DADJaccard>")

            oSB.Append("<DADJaccardSD>")
            oSB.Append(saveToXmlFile(DataGridDADJaccardSD))
            oSB.Append("</DADJaccardSD>")

            oSB.Append("<DADDice>")
            oSB.Append(saveToXmlFile(DataGridDADDice))
            oSB.Append("</DADDice>")

            oSB.Append("<DADDiceSD>")
            oSB.Append(saveToXmlFile(DataGridDADDiceSD))
            oSB.Append("</DADDiceSD>")

            oSB.Append("<ShannonDU>")
            oSB.Append(saveToXmlFile(DataGridShannonDU))
            oSB.Append("</ShannonDU>")

            oSB.Append("<ShannonDUSD>")
            oSB.Append(saveToXmlFile(DataGridShannonDUSD))
            oSB.Append("</ShannonDUSD>")

            oSB.Append("<ShannonGU>")
            oSB.Append(saveToXmlFile(DataGridShannonGU))
            oSB.Append("</ShannonGU>")

            oSB.Append("<ShannonGUSD>")
            oSB.Append(saveToXmlFile(DataGridShannonGUSD))
            oSB.Append("</ShannonGUSD>")


            oSB.Append("</DATAGRIDS>")
            oSB.Append("</DATA>")
            oSB = Nothing

            ' The finished document is handed to clsIOFiles to write to sPathFile; anything it
            ' throws is reported by the Catch like the other errors.
            Dim oCltIOFiles As New clsIOFiles(sPathFile)
            oCltIOFiles.Xml = oSBValue.ToString
            oCltIOFiles.WriteFile()

            oSBValue = Nothing
            oCltIOFiles = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
            SaveToFileVAT = False

        End Try

    End Function

#Region " Private Methods "


    ''' <summary>
    ''' Chooses the data folder, lists its files in lstFiles and empties the run queue. A cancelled
    ''' dialog leaves sPath empty, so the list, queue and myHT stay as they were.
    ''' </summary>
    Private Sub cmdPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPath.Click
        'pu the files name in list box lstFiles
        Dim sPath As String = ""

        Try
            If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Common appends the file names to the folder, so it ends in "\".
                sPath = FolderBrowserDialog1.SelectedPath & "\"
            End If
            If sPath <> "" Then
                txtVatPathFile.Text = sPath
                oCommonFunction.SetFilesList(sPath, lstFiles, False)
                lstFilesToRun.Items.Clear()
                ' Replacing myHT keeps only the properties of files already placed in groups, which
                ' SaveToFileVAT looks up here by name. Nothing changes when the folder dialog is
                ' cancelled.
                Dim htGrouped As Hashtable = myHT
                myHT = New Hashtable
                If htGrouped IsNot Nothing Then
                    For Each nodeGroup As TreeNode In TreeView1.Nodes
                        For Each nodeFile As TreeNode In nodeGroup.Nodes
                            ' A grouped file with no entry in the old table is stored here with a
                            ' Nothing value, not skipped.
                            myHT(nodeFile.Text) = htGrouped(nodeFile.Text)
                        Next
                    Next
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try
    End Sub

    Private Sub cmdSaveGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveGroup.Click
        SaveToFileVAT()
    End Sub


    ''' <summary>
    ''' Queues the file selected in lstFiles. Its properties are recorded in myHT, it is appended to
    ''' lstFilesToRun and selected there, and it leaves lstFiles. Nothing happens when no file is
    ''' selected.
    ''' </summary>
    Private Sub btnToRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToRun.Click
        'add the files on list box for run to 
        If IsNothing(lstFiles.SelectedItem) Then
            Exit Sub
        End If

        Dim iIndex As Integer
        Dim sPath As String = Application.StartupPath & "\"
        ' The startup path is replaced at once; the folder actually used is the one in
        ' txtVatPathFile, which cmdPath_Click ends with a backslash.
        sPath = txtVatPathFile.Text
        'show the last file selected
        Dim sSelectFile As String = lstFiles.SelectedItem
        Dim sExtFile As String = sSelectFile.Substring(sSelectFile.IndexOf("."c) + 1)

        Dim sNewLineCharacter As String
        Dim sDelimeter As String

        ' From the second file on, getColomnsAndName gets the folder, the new file and the first
        ' queued file. A False result returns before any change, so the file stays in lstFiles
        ' with no myHT entry.
        If lstFilesToRun.Items.Count >= 1 Then
            Dim bGetColonFileSelectOK As Boolean
            bGetColonFileSelectOK = oCommonFunction.getColomnsAndName(sPath,
                                                                      sSelectFile,
                                                                      lstFilesToRun.Items(0),
                                                                      ""
                                                                     )

            If bGetColonFileSelectOK = False Then Exit Sub

        End If


        sNewLineCharacter = vbCrLf
        sDelimeter = ","

        oCommonFunction.SetFileProperty(sSelectFile, sNewLineCharacter, sDelimeter, sPath, myHT)

        lstFilesToRun.Items.Add(lstFiles.SelectedItem)
        lstFilesToRun.SelectedIndex = lstFilesToRun.Items.Count - 1

        With lstFiles
            ' The index is read after the item was copied to the queue, so the same file is
            ' removed from lstFiles.
            iIndex = .SelectedIndex
            .Items.RemoveAt(iIndex)
        End With
    End Sub


    Private Sub btnToRunAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToRunAll.Click
        ' The whole move is done by getColomnsAndNameForAllFiles, which is given both lists and
        ' myHT.
        oCommonFunction.getColomnsAndNameForAllFiles(txtVatPathFile.Text, lstFiles, lstFilesToRun, myHT, "")
    End Sub

    ''' <summary>
    ''' Moves the selected queued file back to lstFiles and drops its myHT entry; Hashtable.Remove
    ''' does nothing for an absent key.
    ''' </summary>
    Private Sub btnFromRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFromRun.Click
        If IsNothing(lstFilesToRun.SelectedItem) Then
            Exit Sub
        End If
        Dim sSelectFile As String = lstFilesToRun.SelectedItem
        lstFiles.Items.Add(sSelectFile)
        lstFilesToRun.Items.Remove(sSelectFile)
        myHT.Remove(sSelectFile)
    End Sub

    Private Sub btnFromRunAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFromRunAll.Click
        ' Entries leave myHT inside the loop, but the list is cleared in one step afterwards so
        ' the collection being enumerated is not changed during the loop.
        For Each sFile As String In lstFilesToRun.Items
            lstFiles.Items.Add(sFile)
            myHT.Remove(sFile)
        Next
        lstFilesToRun.Items.Clear()
    End Sub

    ''' <summary>
    ''' Turns the whole run queue into a new group node named "GROUP" plus one more than the current
    ''' group count. With two groups present, it creates GROUP3 with GroupNumber 3. Each file's
    ''' properties are stamped with its group and numbering, and the queue is emptied.
    ''' </summary>
    Private Sub cmdAddGroup_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles cmdAddGroup.Click

        Dim iCounter As Integer
        Dim iNodeCount As Integer

        Dim NodeCount As Integer = TreeView1.Nodes.Count
        TreeView1.BeginUpdate()

        Dim sFilesName As String
        Dim clsFilepropertyTmp As Common.clsFileProperty
        Dim node2 As New TreeNode
        node2.Text = "GROUP" & CStr(NodeCount + 1)
        If Not TreeView1.Nodes.Contains(node2) Then
            TreeView1.Nodes.Add(node2)

            'chek the group
            For iCounter = 0 To lstFilesToRun.Items.Count - 1
                sFilesName = lstFilesToRun.Items(iCounter)

                clsFilepropertyTmp = CType(myHT(sFilesName), Common.clsFileProperty)

                clsFilepropertyTmp.GroupName = node2.Text
                clsFilepropertyTmp.GroupNumber = NodeCount + 1
                ' FileGroupNumber is the 1-based queue position. fileGlobalNumber is a form field
                ' not reset here, so it keeps counting across groups: if it was 5, three queued
                ' files get 6, 7 and 8.
                clsFilepropertyTmp.FileGroupNumber = iCounter + 1
                fileGlobalNumber = fileGlobalNumber + 1
                clsFilepropertyTmp.FileGlobalNumber = fileGlobalNumber

                ' NodeCount was read before the add, so it is the index of the new group node.
                TreeView1.Nodes(NodeCount).Nodes.Add(lstFilesToRun.Items(iCounter))
            Next

        End If

        ' An empty queue still produces a group node, which is then left with no files.
        lstFilesToRun.Items.Clear()
        TreeView1.ExpandAll()
        TreeView1.EndUpdate()
        TreeView1.AllowDrop = True

    End Sub
    '' <summary>
    '' remove a file fro group
    '' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' A file node goes back to the run queue and keeps its myHT entry, so it can be grouped
        ' again. A group node is removed with all its files, which are not re-queued. Remaining
        ' nodes keep their names. cmdRun_Click picks groups by tree position, so deleting the
        ' first of three groups makes the node named GROUP2 answer to number 1.
        Dim oNodeSelected As TreeNode = TreeView1.SelectedNode
        If oNodeSelected Is Nothing Then Exit Sub
        If Not oNodeSelected.Parent Is Nothing Then
            lstFilesToRun.Items.Add(oNodeSelected.Text)
        End If
        oNodeSelected.Remove()
    End Sub

    ''' <summary>
    ''' Both group boxes must be filled and at least one coefficient checked before anything else
    ''' happens. It then resolves the save path, collects the chosen groups' file names, runs
    ''' fGetArraysMoreOneTable and saves.
    ''' </summary>
    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click

        With txtGroup1
            If .Text.Trim.Equals("") Then
                MsgBox("Group 1 is mandatory", MsgBoxStyle.Critical)
                .Focus()
                Exit Sub
            End If
        End With

        With txtGroup2
            If .Text.Trim.Equals("") Then
                .Focus()
                MsgBox("Group 2 is mandatory", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End With

        If ChkSimple.Checked = False And ChkJaccard.Checked = False And ChkDice.Checked = False Then
            MsgBox("Dissimilarity coefficients is mandatory", MsgBoxStyle.Critical)
            Exit Sub
        End If

        'get the files load on TreeView1
        Dim nodeGroup1 As TreeNode
        Dim nodeGroup2 As TreeNode
        Dim sPathFile As String = txtPathGroupFiles.Text
        ' The stored path is reused only if that file exists; otherwise GetNameFile asks for one.
        ' This comes before the group numbers are checked, so the dialog can appear even when a
        ' number is then rejected.
        If Not System.IO.File.Exists(sPathFile) Then
            sPathFile = GetNameFile()
        End If
        txtPathGroupFiles.Text = sPathFile

        ' An empty path means the dialog was cancelled; the text box is already blank and the run
        ' stops.
        If sPathFile.Equals("") Then Return

        'get the node of the groups
        Dim iGroupTmp1 As Integer
        Dim iGroupTmp2 As Integer
        ' Group numbers are 1-based tree positions, not parts of node names: with two groups, "3",
        ' "0" or "x" is rejected.
        If Not Integer.TryParse(txtGroup1.Text.Trim, iGroupTmp1) OrElse iGroupTmp1 < 1 OrElse iGroupTmp1 > TreeView1.Nodes.Count Then
            MsgBox("Group 1 is not valid", MsgBoxStyle.Critical)
            txtGroup1.Focus()
            Exit Sub
        End If
        If Not Integer.TryParse(txtGroup2.Text.Trim, iGroupTmp2) OrElse iGroupTmp2 < 1 OrElse iGroupTmp2 > TreeView1.Nodes.Count Then
            MsgBox("Group 2 is not valid", MsgBoxStyle.Critical)
            txtGroup2.Focus()
            Exit Sub
        End If
        iGroup1 = iGroupTmp1
        iGroup2 = iGroupTmp2

        'add the columns to the grids
        If Not bFirstRun Then
            bFirstRun = True
            setDataGrids()
        End If

        group1.Clear()
        group2.Clear()
        ' Subtracting 1 turns the 1-based group number into the tree index.
        nodeGroup1 = TreeView1.Nodes.Item(iGroup1 - 1)

        Dim iCounter3 As Integer, iCounter2 As Integer

        For iCounter3 = 0 To nodeGroup1.Nodes.Count - 1
            Dim sTmp As String
            sTmp = nodeGroup1.Nodes(iCounter3).Text
            group1.Add(sTmp)
        Next

        ' When both numbers name the same group, group2 stays empty after the Clear above.
        If iGroup1 <> iGroup2 Then
            nodeGroup2 = TreeView1.Nodes(iGroup2 - 1)

            For iCounter2 = 0 To nodeGroup2.Nodes.Count - 1
                Dim sTmp As String
                sTmp = nodeGroup2.Nodes(iCounter2).Text
                group2.Add(sTmp)
            Next
        End If


        ' Called once group1, group2 and the grid columns are ready. The save follows, so the
        ' grids are written in whatever state this call leaves them.
        fGetArraysMoreOneTable()

        'save the tree view Nodes on file 
        'the file name is choice by the user
        SaveToFileVAT()

    End Sub

#End Region

End Class
