' Event handlers of the data-entry form that move files between an available list and a run queue,
' run the analysis on the queued files, switch the averaged view and export grids to Excel.
' Choosing a folder fills lstFiles and empties both the queue and myHT. Queueing a file checks it
' against the first queued file and stores its properties in myHT, and dequeuing removes the entry
' keyed by the file name, so myHT follows lstFilesToRun. Running sets bRunOneFile, which the two
' average buttons read later to choose which view to rebuild.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.IO
Imports Common.Config
Imports Common
Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

#Region "Menus Events"

    Private Sub cmdRunOneFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRunOneFile.Click
        Dim iselectedIndex As Integer
        Dim bSuccesfull As Boolean = False

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The status label is set before the checks below, so it shows this text even when the run
        ' is cancelled.
        lblTypeAnalisis.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105501", "M105501")

        ' With an empty queue the tab is re-enabled and nothing runs.
        If lstFilesToRun.Items.Count <= 0 Then
            Dim msg2 As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115220", "Choose file !")
            MsgBox(msg2, MsgBoxStyle.Critical, sTitleToMesegeBox)
            TabFrequ.Enabled = True
            Exit Sub
        End If

        ' If none of the Simple, Jaccard or Dice boxes is checked, the user must confirm with Yes
        ' before the run goes on; No ends the handler.
        If ChkSimple.CheckState <> System.Windows.Forms.CheckState.Checked And _
           ChkJaccard.CheckState <> System.Windows.Forms.CheckState.Checked And _
           ChkDice.CheckState <> System.Windows.Forms.CheckState.Checked Then

            Dim msg5 As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115225", "M115225")
            Dim iResult2 As Integer = MsgBox(msg5, MsgBoxStyle.Question + MsgBoxStyle.YesNo, sTitleToMesegeBox)
            If iResult2 = vbNo Then
                Exit Sub
            End If

        End If

        ' Set before the run so that the average buttons later rebuild the one-file grid instead
        ' of the comparison array.
        bRunOneFile = True
        TabFrequ.Enabled = False
        ' The combo is refilled in queue order, so a combo index equals a queue index; the
        ' comparison export passes cboListFileView.SelectedIndex.
        Dim objComboBox As ComboBox = cboListFileView
        objComboBox.Items.Clear()
        'add list files to run into combo box
        For iselectedIndex = 0 To lstFilesToRun.Items.Count - 1
            objComboBox.Items.Add(lstFilesToRun.Items(iselectedIndex))
        Next

        ' Both square options are cleared before each run.
        ChkSquare.CheckState = CheckState.Unchecked
        ChkSquare1.CheckState = CheckState.Unchecked
        ' TabFrequ stays disabled while fRunOneTable works and is re-enabled whatever it returns.
        bSuccesfull = fRunOneTable()

        TabFrequ.Enabled = True
        ChkSaveToFile.CheckState = CheckState.Unchecked

        oCommonFunction.setPanelsAfterRuning(psbp, lblTypeAnalisis)

        ' The group box text and the success message appear only when fRunOneTable returns True.
        If bSuccesfull Then
            SetGroupBoxsText(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105760", ""))
            Dim msg1 As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115230", "Action finished with success.")
            MsgBox(msg1, MsgBoxStyle.Information, sTitleToMesegeBox)
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPath.Click
        Dim oConfig As New Config.clsConfig("")
        Dim sFolderPath As String = ""
        Try
            ' Cancelling leaves sFolderPath empty. The steps below still run with it, so the
            ' stored path, file list and queue are all reset.
            ' Common appends the file names to the folder, so it ends in "\".
            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then sFolderPath = FolderBrowserDialog1.SelectedPath & "\"
            If sFolderPath <> "" Then
                txtVatPathFile.Text = sFolderPath

            End If

            ' The chosen folder goes through the config object and is read back into sFilePath,
            ' the folder the queueing handlers read files from.
            oConfig.FilePathDiversityAnalysis = sFolderPath
            sFilePath = oConfig.FilePathDiversityAnalysis

            oCommonFunction.SetFilesList(sFolderPath, lstFiles, True)
            SetListBoxEnabled()
            lstFilesToRun.Items.Clear()
            ' A new table drops the properties of files queued from the previous folder.
            myHT = New Hashtable

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, sTitleToMesegeBox)
        End Try

    End Sub

#End Region

#Region "ListBoxs Events"

    Private Sub btnToRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnToRun.Click
        Dim iSelection As Integer

        Dim msg4 As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105800", "Choose file !")
        If IsNothing(lstFiles.SelectedItem) Then
            MsgBox(msg4, MsgBoxStyle.Critical, sTitleToMesegeBox)
            Exit Sub
        End If

        Dim sFile As String = CStr(lstFiles.SelectedItem)
        Dim sExt As String = sFile.Substring(sFile.IndexOf("."c) + 1)
        Dim bSucc As Boolean


        ' The first file queued is not checked. Each later file is compared with the first queued
        ' one, and both checks must pass or the file is not added.
        If lstFilesToRun.Items.Count >= 1 Then
            'get the files colons and row
            bSucc = oCommonFunction.getColomnsAndName(sFilePath, sFile, CStr(lstFilesToRun.Items.Item(0)), sTitleToMesegeBox)

            If bSucc = False Then Exit Sub

            bSucc = oCommonFunction.getColomnsAndRowsFictiveMatrices(sFilePath, sFile, CStr(lstFilesToRun.Items.Item(0)), sTitleToMesegeBox)

            If bSucc = False Then Exit Sub

        End If

        ' CRLF and comma are passed as the CharSet and Conversion values of the file's property
        ' record in myHT.
        Dim CharSet As String = vbCrLf
        Dim Conversion As String = ","

        oCommonFunction.SetFileProperty(sFile, CharSet, Conversion, sFilePath, myHT) 'get the properties for a file

        ' The file is appended and selected in the queue. It is then removed from lstFiles by its
        ' selected index, which adding to the other list does not change.
        lstFilesToRun.Items.Add(lstFiles.SelectedItem)
        lstFilesToRun.SelectedIndex = lstFilesToRun.Items.Count - 1
        iSelection = lstFiles.SelectedIndex
        lstFiles.Items.RemoveAt(iSelection)
        SetListBoxEnabled()

    End Sub

    Private Sub btnToRunAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnToRunAll.Click
        ' This local instance hides the form's oCommonFunction; the helper moves files into
        ' lstFilesToRun and fills myHT itself.
        Dim oCommonFunction As New clsCommonFunction

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        oCommonFunction.getColomnsAndNameForAllFilesMatrix(sFilePath, lstFiles, lstFilesToRun, myHT, sTitleToMesegeBox)
        SetListBoxEnabled()

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnFromRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFromRun.Click
        Dim iSelection As Integer


        Dim msg6 As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105900", "Choose file !")
        If IsNothing(lstFilesToRun.SelectedItem) Then
            MsgBox(msg6, MsgBoxStyle.Critical, sTitleToMesegeBox)
            Exit Sub
        End If
        ' The name is kept before removal because it is the myHT key removed below.
        Dim sSelectedItem As String = CStr(lstFilesToRun.SelectedItem)
        lstFiles.Items.Add(sSelectedItem)
        lstFiles.SelectedIndex = lstFiles.Items.Count - 1
        iSelection = lstFilesToRun.SelectedIndex
        lstFilesToRun.Items.RemoveAt(iSelection)
        myHT.Remove(sSelectedItem)

        SetListBoxEnabled()
        ' TabPagesRemove is called on TabFrequ after each change to the queue.
        oCommonFunction.TabPagesRemove(TabFrequ)

    End Sub
    ''' <summary>
    ''' Files return to lstFiles in queue order, and then the queue and myHT are cleared together.
    ''' </summary>
    Private Sub btnFromRunAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFromRunAll.Click
        Dim iSelectedIndex As Integer
        For iSelectedIndex = 0 To lstFilesToRun.Items.Count - 1
            lstFiles.Items.Add(lstFilesToRun.Items(iSelectedIndex))
        Next
        lstFilesToRun.Items.Clear()
        myHT.Clear()
        SetListBoxEnabled()
        oCommonFunction.TabPagesRemove(TabFrequ)

    End Sub

#End Region

#Region "Calculation buttons"

    ''' <summary>
    ''' The SE button passes True. For example, after Run One File, bRunOneFile is True, so
    ''' setDataGridVirulenceFreguency(True) runs; otherwise the comparison array is rebuilt.
    ''' </summary>
    Private Sub cmdAverageSE1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAverageSE1.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If bRunOneFile Then
            setDataGridVirulenceFreguency(True)
        Else

            setArrComparisonVirulanceFreguencies(True)

        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same choice as the SE button, but it passes False to either builder.
    ''' </summary>
    Private Sub cmdAverage1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAverage1.Click

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If bRunOneFile Then
            setDataGridVirulenceFreguency(False)
        Else
            setArrComparisonVirulanceFreguencies(False)
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region "Export to Excell"
    Private Sub cmdExcel2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcel2.Click
        Dim oExcel As New clsExcel
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' DataGridVirulenceFrequency is exported as it is on screen, with no recalculation.
        oExcel.VirulenceFreguencyOne(DataGridVirulenceFrequency)
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Private Sub cmdExcelComparisonOfDifferentials_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelComparisonOfDifferentials.Click
        Dim oExcel As New clsExcel
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' ChkSquare1 and the combo index go to the export; SelectedIndex is -1 when no file is
        ' selected in the combo.
        oExcel.setComparisonOfDifferentialsAverage(DataGridComparisonOfDiff, DataGridComparisonOfDiffSD, arrClasesFrequencyAverage, ChkSquare1.Checked, cboListFileView.SelectedIndex)
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

#End Region


#Region "Checkbox Events"

    ''' <summary>
    ''' Every click on ChkSquare1 rebuilds the comparison-of-differentials view.
    ''' </summary>
    Private Sub ChkSquare1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSquare1.Click
        setComparisonOfDiff()
    End Sub

#End Region

End Class
