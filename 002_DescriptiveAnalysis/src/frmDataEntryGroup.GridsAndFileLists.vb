' Sizes the nested tab controls and data grids to their parent tab pages, moves data files between
' the available list and the to-run list, and builds the empty result grids before starting the
' computation. When a file moves into lstFilesToRun it is passed to SetFileProperty along with
' myHT, and when it moves back it is removed from myHT by name, so myHT follows the to-run list.
' Each move ends with SetListBoxEnabled. fGetArraysOneTable adds one column per queued file, then
' runs DoSomeWork on a thread-pool thread while a modal progress window blocks the form. The
' window's returnValue decides whether the results are kept or the frequency tab pages are
' cleared.
Imports Common
Imports NORTEZA.Progress


Partial Public Class frmDataEntryGroup
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------
    Private Sub setTabLevel2(ByVal obj As TabControl)
        ' Keeps the control inside TabDUGU with a 20-pixel horizontal and 40-pixel vertical
        ' margin, so a 600x400 page gives a 580x360 control.
        With obj
            .Width = TabDUGU.Width - 20
            .Height = TabDUGU.Height - 40

        End With
    End Sub
    ''' <summary>
    ''' Fits a grid to TabBetweenPopDiv. The sibling helpers below do the same for TabDAD, which
    ''' keeps a larger 65-pixel vertical margin, and for TabDU.
    ''' </summary>
    Private Sub setDataGridLevel0(ByVal DataGrid As DataGrid)
        With DataGrid
            .Width = TabBetweenPopDiv.Width - 25
            .Height = TabBetweenPopDiv.Height - 45
        End With
    End Sub
    Private Sub setDataGridLevel1(ByVal DataGrid As DataGrid)
        With DataGrid
            .Width = TabDAD.Width - 25
            .Height = TabDAD.Height - 65
        End With
    End Sub
    Private Sub setDataGridLevel2(ByVal DataGrid As DataGrid)
        With DataGrid
            .Width = TabDU.Width - 25
            .Height = TabDU.Height - 45
        End With
    End Sub
    '----------------------------------------------------------------------
    Private Sub btnToRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnToRun.Click
        Dim iIndex As Integer

        ' With no file selected in the source list, the user gets a message and nothing moves.
        If IsNothing(lstFiles.SelectedItem) Then
            Dim sText1 As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116080", "Choose file !")
            MsgBox(sText1, MsgBoxStyle.Critical, sTitleToMesegeBox)
            Exit Sub
        End If

        Dim sFilePath1 As String = lstFiles.SelectedItem
        Dim sText As String = sFilePath1.Substring(sFilePath1.IndexOf("."c) + 1)

        ' When files are already queued, the new file is checked against the first queued file. A
        ' False result aborts before the file is added or moved.
        If lstFilesToRun.Items.Count >= 1 Then
            Dim bCorectFileStatus As Boolean
            bCorectFileStatus = oCommonFunction.getColomnsAndName(sFilePath, sFilePath1, lstFilesToRun.Items(0), sTitleToMesegeBox)
            If bCorectFileStatus = False Then
                Exit Sub
            End If
        End If

        Dim s1 As String = ControlChars.NewLine
        Dim s2 As String = ","
        ' Passes a newline and a comma together with sFilePath and myHT. btnFromRun_Click later
        ' removes this file's name from myHT.
        oCommonFunction.SetFileProperty(sFilePath1, s1, s2, sFilePath, myHT)

        ' The item is added and selected in the target list before it is removed from the source
        ' at its selected index. The removal uses lstFiles.SelectedIndex, which still points at
        ' the moved item.
        lstFilesToRun.Items.Add(lstFiles.SelectedItem)
        lstFilesToRun.SelectedIndex = lstFilesToRun.Items.Count - 1

        With lstFiles
            iIndex = .SelectedIndex
            .Items.RemoveAt([iIndex])
        End With

        SetListBoxEnabled()

    End Sub
    Private Sub btnFromRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFromRun.Click
        Dim iIndex As Integer
        Dim sel_File As String

        ' Same guard as btnToRun_Click, applied to the to-run list.
        If IsNothing(lstFilesToRun.SelectedItem) Then
            Dim sText1 As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115830", "Choose file !")
            MsgBox(sText1, MsgBoxStyle.Critical, sTitleToMesegeBox)
            Exit Sub
        End If

        sel_File = lstFilesToRun.SelectedItem

        lstFiles.Items.Add(sel_File)
        lstFiles.SelectedIndex = lstFiles.Items.Count - 1
        With lstFilesToRun
            iIndex = .SelectedIndex
            .Items.RemoveAt([iIndex])
        End With

        ' myHT is keyed by the file name as it appears in the list, so the entry is dropped
        ' together with the list item.
        myHT.Remove(sel_File)

        SetListBoxEnabled()
        ' Whenever the queued set shrinks, the pages in TabFrequ are cleared.
        oCommonFunction.TabPagesRemove(TabFrequ)

    End Sub

    '--------------------------------------------

    Private Sub btnToRunAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnToRunAll.Click

        ' The common routine receives both lists and myHT, so the checking and moving of every
        ' file happens there.
        oCommonFunction.getColomnsAndNameForAllFiles(sFilePath, lstFiles, lstFilesToRun, myHT, sTitleToMesegeBox)

        SetListBoxEnabled()

    End Sub
    Private Sub btnFromRunAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFromRunAll.Click

        Dim iCount_i As Integer

        ' Copies the queued files back in order, then clears both the list and myHT so the two
        ' stay in step.
        For iCount_i = 0 To lstFilesToRun.Items.Count - 1
            lstFiles.Items.Add(lstFilesToRun.Items(iCount_i))
        Next
        lstFilesToRun.Items.Clear()
        myHT.Clear()
        SetListBoxEnabled()
        oCommonFunction.TabPagesRemove(TabFrequ)

    End Sub

    '-----------------------------------------

    Private Sub fGetArraysOneTable()
        Dim iCount_i As Integer

        Dim bTest As Boolean = True
        Dim sErrorDescription As String = ""

        Dim sTmp As String
        '----------------------------------------------------------------
        '-diversity parameters
        Dim oDataTableDiversityParameters As New Data.DataTable

        Dim DtsDiversityParameters As New DataGridTableStyle

        'Frequencies of single (unique) virulence factors
        Dim oDataTableVirulenceFrequency As New Data.DataTable

        Dim DtsVirulenceFrequency As New DataGridTableStyle

        '-------------------
        Dim oDataTableFilesComment As New Data.DataTable
        Dim DtsFilesComment As New DataGridTableStyle

        '---
        Dim oDataTableIAClusters As New Data.DataTable
        Dim DtsIAClusters As New DataGridTableStyle
        '---
        Dim oDataTableIACompleteNumber As New Data.DataTable
        Dim DtsIACompleteNumber As New DataGridTableStyle


        Try
            '----------------------------------------------------------------------
            '-DIVERSITY PARAMETERS

            With DataGridDiversityParameters
                .Width = GroupWithinPopulation.Width - 10
                .TableStyles.Clear()
                .ReadOnly = True
                .CaptionVisible = False
                With oMessages
                    ' The first column has a blank header and holds the parameter names. Then one
                    ' 85-wide column "P1".."Pn" is added per queued file, so three files give the
                    ' columns " ", P1, P2 and P3.
                    Call setColomnsToGrid(" ", 85, oDataTableDiversityParameters, DtsDiversityParameters)
                    For iCount_i = 0 To lstFilesToRun.Items.Count - 1
                        Call setColomnsToGrid("P" & (iCount_i + 1), 85, oDataTableDiversityParameters, DtsDiversityParameters)
                    Next
                End With

                DtsDiversityParameters.AllowSorting = False
                .TableStyles.Add(DtsDiversityParameters)

                ' The last six names in arrDiversityParametersName get no row. With 10 names this
                ' loop runs for indexes 0..3 and makes 4 rows. Rows(iCount_i) is valid because
                ' each pass appends exactly one row to a table that starts empty.
                For iCount_i = 0 To arrDiversityParametersName.Length - 1 - 6
                    With oDataTableDiversityParameters
                        .Rows.Add(.NewRow())
                        .Rows(iCount_i).Item(0) = arrDiversityParametersName(iCount_i)
                    End With
                Next
                ' Turning off AllowNew stops the grid from showing an empty row for new entries.
                oDataTableDiversityParameters.DefaultView.AllowNew = False

                .DataSource = oDataTableDiversityParameters.DefaultView
            End With

            '----------------------------------------------------------------------
            '-Frequencies of single (unique) virulence factors
            With DataGridVirulenceFrequency
                .TableStyles.Clear()
                .CaptionVisible = False
                With oMessages
                    ' Gets the same column layout as the diversity grid, with localized headers
                    ' and a wider first column. No rows are added here, and the grid is not set
                    ' ReadOnly.
                    Call setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116360", " "), 100, oDataTableVirulenceFrequency, DtsVirulenceFrequency)

                    For iCount_i = 0 To lstFilesToRun.Items.Count - 1
                        Call setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116370", "P") & (iCount_i + 1), 85, oDataTableVirulenceFrequency, DtsVirulenceFrequency)
                    Next
                End With

                DtsVirulenceFrequency.AllowSorting = False

                oDataTableVirulenceFrequency.DefaultView.AllowNew = False

                .TableStyles.Add(DtsVirulenceFrequency)
                .DataSource = oDataTableVirulenceFrequency.DefaultView

            End With

            '----------------------------------------------------------------------
            '-FILES COMMENTS

            With DataGridFilesComment
                .Width = GroupBoxFilesComment.Width - 20
                .TableStyles.Clear()
                .ReadOnly = True
                .CaptionVisible = False
                With oMessages
                    Call setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115850", "Population"), 80, oDataTableFilesComment, DtsFilesComment)
                    Call setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115860", "Name"), 100, oDataTableFilesComment, DtsFilesComment)
                    ' The width was set from GroupBoxFilesComment just above, so this column takes
                    ' the grid width left after the 80- and 100-wide columns minus a further 70.
                    Call setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115870", "Comment"), DataGridFilesComment.Width - 250, oDataTableFilesComment, DtsFilesComment)
                End With


                DtsFilesComment.AllowSorting = False
                .TableStyles.Add(DtsFilesComment)
                .DataSource = oDataTableFilesComment.DefaultView

            End With

            ' The window is given the file count and no control box. Its returnValue is read only
            ' after it closes.
            Dim objProgWindow As New ProgressWindow
            With objProgWindow
                .switchValue = "Within"
                .Text = "Work"
                .filesCount = lstFilesToRun.Items.Count
                .ControlBox = False

                ' DoSomeWork is queued with the window as its state object before ShowDialog
                ' blocks this thread. The work runs in the background while the modal dialog is
                ' shown.
                Threading.ThreadPool.QueueUserWorkItem(AddressOf DoSomeWork, objProgWindow)
                .ShowDialog()

                sTmp = .returnValue
            End With

            ' On "Cancel", Exit Sub leaves from inside the Try, so neither the grid reset below
            ' nor the success message runs.
            If sTmp.Equals("Cancel") Then
                oCommonFunction.TabPagesRemove(TabFrequ)
                Exit Sub
            Else
                cboListFileView.SelectedIndex = 0

                ' The dissimilarity combo is reset only if at least one of the Simple, Jaccard or
                ' Dice boxes is checked.
                If ChkSimple.CheckState = CheckState.Checked Or ChkJaccard.CheckState = CheckState.Checked Or ChkDice.CheckState = CheckState.Checked Then
                    cboDissimilarity.SelectedIndex = 0
                End If

            End If

            ' Saving happens only after a run that was not cancelled, and only when the checkbox
            ' is set.
            If ChkSaveToFile.Checked = True Then
                saveToFileMatrixOne()
            End If

        Catch ex As Exception
            ' Any exception, including one from the save, is reported in full through ex.ToString
            ' instead of the success message.
            bTest = False
            sErrorDescription = ex.ToString
        End Try

        If bTest = False Then
            MsgBox(sErrorDescription, MsgBoxStyle.Critical, sTitleToMesegeBox)
        Else
            MsgBox(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115840", "Action finished with success."), MsgBoxStyle.Information, sTitleToMesegeBox)
        End If
    End Sub

End Class
