' Sizes the tab controls and grids on the data-entry form, moves data files between the available
' list and the run list, and prepares the result grids before the analysis runs. The run list and
' the hashtable myHT are kept in step: a file's properties go into myHT through SetFileProperty
' when it is moved to run, and come out when it is moved back. Moving files back also calls
' TabPagesRemove on TabFrequ. fGetArraysOneTable builds result grids with one P column per queued
' file, then hands the progress window to DoSomeWork on a thread-pool thread while that window is
' shown modally, and acts on the value the window returns.
Imports Common
Imports System.Threading

Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fits a nested tab control inside TabDUGU, making it 20 pixels narrower and 40 pixels
    ''' shorter.
    ''' </summary>
    Private Sub setTabLevel2(ByVal obj As System.Windows.Forms.TabControl)
        With obj
            .Width = TabDUGU.Width - 20
            .Height = TabDUGU.Height - 40
        End With
    End Sub

    ''' <summary>
    ''' The three grid sizers differ only in the tab they measure and their margins: Level0 fits
    ''' TabBetweenPopDiv, Level1 fits TabDAD with a larger 65-pixel height margin, and Level2 fits
    ''' TabDU.
    ''' </summary>
    Private Sub setDataGridLevel0(ByVal DataGrid As System.Windows.Forms.DataGrid)
        With DataGrid
            .Width = TabBetweenPopDiv.Width - 25
            .Height = TabBetweenPopDiv.Height - 45
        End With
    End Sub

    Private Sub setDataGridLevel1(ByVal DataGrid As System.Windows.Forms.DataGrid)
        With DataGrid
            .Width = TabDAD.Width - 25
            .Height = TabDAD.Height - 65
        End With
    End Sub

    Private Sub setDataGridLevel2(ByVal DataGrid As System.Windows.Forms.DataGrid)
        With DataGrid
            .Width = TabDU.Width - 25
            .Height = TabDU.Height - 45
        End With
    End Sub

    Private Sub btnToRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToRun.Click
        ' With nothing selected there is nothing to move, so the user is warned and both lists
        ' stay unchanged.
        If IsNothing(lstFiles.SelectedItem) Then
            Dim sMessage As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116080", "Choose file !")
            MsgBox(sMessage, MsgBoxStyle.Critical, sTitleToMesegeBox)
            Exit Sub
        End If
        Dim sVar, sExt As String
        sVar = lstFiles.SelectedItem
        sExt = sVar.Substring(sVar.IndexOf("."c) + 1)
        Dim bResoult As Boolean
        ' The first queued file needs no check. Each later file is checked against item 0 of the
        ' run list through getColomnsAndName, and a False result stops the move so the lists and
        ' myHT stay as they were.
        If lstFilesToRun.Items.Count >= 1 Then
            bResoult = oCommonFunction.getColomnsAndName(sFilePath, sVar, lstFilesToRun.Items(0), sTitleToMesegeBox)
            If bResoult = False Then
                Exit Sub
            End If
        End If
        ' The file is registered in myHT as CRLF-separated rows of comma-separated elements.
        ' SetFileProperty runs before the file is added, so its properties are already stored when
        ' it appears in the run list.
        Dim EndOfRowDelimiter As String = vbCrLf
        Dim DelimiterOfElements As String = ","
        oCommonFunction.SetFileProperty(sVar, EndOfRowDelimiter, DelimiterOfElements, sFilePath, myHT)
        lstFilesToRun.Items.Add(lstFiles.SelectedItem)

        ' The moved file becomes the selection in the run list. RemoveAt then uses the selected
        ' index of lstFiles, which the check at the top guarantees is valid.
        lstFilesToRun.SelectedIndex = lstFilesToRun.Items.Count - 1
        With lstFiles
            .Items.RemoveAt(.SelectedIndex)
        End With
        SetListBoxEnabled()
    End Sub

    Private Sub btnFromRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFromRun.Click
        If IsNothing(lstFilesToRun.SelectedItem) Then
            Dim sMessage As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115830", "Choose file !")
            MsgBox(sMessage, MsgBoxStyle.Critical, sTitleToMesegeBox)
            Exit Sub
        End If
        Dim sVar As String
        sVar = lstFilesToRun.SelectedItem
        Me.lstFiles.Items.Add(sVar)
        lstFiles.SelectedIndex = lstFiles.Items.Count - 1
        With lstFilesToRun
            .Items.RemoveAt(.SelectedIndex)
        End With
        ' Removing the file's myHT entry and the TabFrequ pages keeps the stored properties and
        ' the displayed results in step with the shorter run list.
        myHT.Remove(sVar)
        SetListBoxEnabled()
        oCommonFunction.TabPagesRemove(TabFrequ)
    End Sub

    Private Sub btnToRunAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToRunAll.Click
        oCommonFunction.getColomnsAndNameForAllFiles(sFilePath, lstFiles, lstFilesToRun, myHT, sTitleToMesegeBox)
        SetListBoxEnabled()
    End Sub

    Private Sub btnFromRunAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFromRunAll.Click
        Dim i As Integer
        For i = 0 To lstFilesToRun.Items.Count - 1
            Me.lstFiles.Items.Add(lstFilesToRun.Items(i))
        Next i
        ' The run list is cleared only after every item has been copied back, and myHT is emptied
        ' along with it.
        Me.lstFilesToRun.Items.Clear()
        Me.myHT.Clear()
        SetListBoxEnabled()
        oCommonFunction.TabPagesRemove(TabFrequ)
    End Sub

    Private Sub fGetArraysOneTable()

        Dim bResoult As Boolean = True
        Dim sMessege As String = ""

        Try
            Dim i As Integer
            Dim oProgressWindow As NORTEZA.Progress.ProgressWindow
            Dim dtSum As New DataTable
            Dim dgtsSum As New DataGridTableStyle
            'Diversity Parameters 
            With DataGridDiversityParameters
                ' The grid is kept 10 pixels narrower than its group box.
                .Width = GroupWithinPopulation.Width - 10
                .TableStyles.Clear()
                .ReadOnly = True
                .CaptionVisible = False
                With oMessages
                    ' Column 0 is a label column with a blank header. It is followed by one
                    ' 85-pixel column per queued file, named P1, P2 and so on in run-list order.
                    setColomnsToGrid(" ", 85, dtSum, dgtsSum)
                    For i = 0 To lstFilesToRun.Items.Count - 1
                        setColomnsToGrid("P" & CStr(i + 1), 85, dtSum, dgtsSum)
                    Next i
                End With
                dgtsSum.AllowSorting = False
                .TableStyles.Add(dgtsSum)
                ' Rows take every name except the last six. With 10 names the loop runs i = 0 to
                ' 3, adding 4 rows, and each row is labelled in column 0.
                For i = 0 To (arrDiversityParametersName.Length - 1) - 6
                    With dtSum
                        .Rows.Add(.NewRow)
                        .Rows(i).Item(0) = Me.arrDiversityParametersName(i)
                    End With
                Next i
                dtSum.DefaultView.AllowNew = False
                .DataSource = dtSum.DefaultView
            End With
            'Variables With Names
            Dim dtPValues As New DataTable
            Dim dgtsPValues As New DataGridTableStyle
            ' The virulence-frequency grid gets the same column layout with localized headers but
            ' no rows. Unlike the other two grids, it is not set read-only.
            With DataGridVirulenceFrequency
                .TableStyles.Clear()
                .CaptionVisible = False
                With oMessages
                    setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116360", " "), 100, dtPValues, dgtsPValues)
                    For i = 0 To lstFilesToRun.Items.Count - 1
                        setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116370", "P") & CStr(i + 1), 85, dtPValues, dgtsPValues)
                    Next i
                End With
                dgtsPValues.AllowSorting = False
                dtPValues.DefaultView.AllowNew = False
                .TableStyles.Add(dgtsPValues)
                .DataSource = dtPValues.DefaultView
            End With

            'Comment of files
            Dim dtFilesComment As New DataTable
            Dim dgtsFilesComment As New DataGridTableStyle
            With DataGridFilesComment
                .Width = GroupBoxFilesComment.Width - 20
                .TableStyles.Clear()
                .ReadOnly = True
                .CaptionVisible = False
                With oMessages
                    setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115850", "Population"), 80, dtFilesComment, dgtsFilesComment)
                    setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115860", "Name"), 100, dtFilesComment, dgtsFilesComment)
                    ' The comment column gets the grid width minus 250. With a 600-pixel grid it
                    ' is 350 pixels wide, next to the 80- and 100-pixel columns.
                    setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115870", "Comment"), DataGridFilesComment.Width - 250, dtFilesComment, dgtsFilesComment)
                End With
                dgtsFilesComment.AllowSorting = False
                .TableStyles.Add(dgtsFilesComment)
                .DataSource = dtFilesComment.DefaultView
            End With

            ' The window itself is passed as the work item's state, so DoSomeWork receives it.
            ' ShowDialog blocks this thread until the window closes, so returnValue is read only
            ' afterwards. ControlBox is turned off, so the title bar has no close button.
            oProgressWindow = New NORTEZA.Progress.ProgressWindow
            With oProgressWindow
                .switchValue = "Within"
                .Text = "Work"
                .filesCount = lstFilesToRun.Items.Count
                .ControlBox = False
                ThreadPool.QueueUserWorkItem(AddressOf DoSomeWork, oProgressWindow)
                .ShowDialog()
                sMessege = .returnValue
            End With
            ' On Cancel, the result tabs are removed and the sub returns from inside the Try, so
            ' neither the success message nor the error message is shown.
            If sMessege.Equals("Cancel") Then
                oCommonFunction.TabPagesRemove(TabFrequ)
                Exit Sub
            End If

            'Populat view
            cboListFileView.SelectedIndex = 0

            'Disimilar
            If Me.ChkSimple.CheckState = CheckState.Checked Or _
            Me.ChkJaccard.CheckState = CheckState.Checked Or _
            Me.ChkDice.CheckState = CheckState.Checked Then
                ' The dissimilarity combo is set to its first entry only when at least one of the
                ' Simple, Jaccard or Dice boxes is checked.
                Me.cboDissimilarity.SelectedIndex = 0
            End If
            If ChkSaveToFile.Checked = True Then
                Call saveToFileMatrixOne()
            End If
        Catch ex As Exception
            ' Any exception raised while building the grids, running the progress window or saving
            ' is caught here. Its full text, including the stack trace, is then shown instead of
            ' the success message.
            bResoult = False
            sMessege = ex.ToString
        End Try
        If bResoult = False Then
            MsgBox(sMessege, MsgBoxStyle.Critical, sTitleToMesegeBox)
        Else
            MsgBox(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115840", "Action finished with success."), MsgBoxStyle.Information, sTitleToMesegeBox)
        End If
    End Sub
End Class
