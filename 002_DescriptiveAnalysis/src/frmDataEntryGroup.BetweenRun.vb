' Prepares, runs and then displays the between-population diversity analysis for the files listed
' in lstFilesToRun. First the result tab controls are rebuilt so they hold only the pages for the
' checked Simple, Jaccard and Dice coefficients, plus the KB pages when bKbIndex is set, and their
' captions are taken from oMessages. Next each result grid gets its title, before any calculation
' starts. The calculation runs in DoSomeWork1 on a thread pool thread while a modal progress
' window blocks the form. Only after that window closes are the frequency grids filled, the files
' optionally saved and a completion message shown.
Imports System.IO
Imports System.Text
Imports System.Threading
Imports NORTEZA.Progress
Imports Common.clsCommonFunctions
Imports Common.clsFreguency
Imports Common

Partial Public Class frmDataEntryGroup
    Inherits Form

    ''' <summary>
    ''' Sets up the tabs and grids for the selected coefficients and hands the calculation to
    ''' DoSomeWork1 behind a modal progress window. On success it refreshes the frequency views,
    ''' saves to file if asked and reports completion. If the progress window returns "Cancel", the
    ''' TabFrequ pages are removed and the method returns before any of those later steps.
    ''' </summary>
    Private Sub fGetArraysMoreOneTable()
        Dim oFreqProcess As New clsFreguency

        Dim sFileName As String = Application.StartupPath & "\TmpFreq.xml"
        Dim sbMsgES As New StringBuilder
        Dim sbMsgEB As New StringBuilder

        Dim oDissimilar As New clsDissimilarity("C:\1D.txt")
        Dim bPopHome As Boolean = True

        ' The wait cursor covers the tab and grid setup below. It is set back to the default only
        ' on the success path, after the progress window has closed.
        Cursor.Current = Cursors.WaitCursor
        Dim lTickS As Long

        ' Pages are removed and re-added in a fixed order because the captions in the next block
        ' are assigned by position; for example, index 5 is TabObdefenGST and gets M117700.
        ' Inserting or reordering an Add here means the matching caption line must move with it.
        With TabBetweenPopDiv.TabPages
            oCommonFunction.setRemoveTabPages(TabBetweenPopDiv)
            .Add(cTabBetweenPopDiv("TabNei1972"))
            .Add(cTabBetweenPopDiv("TabNei1973"))
            .Add(cTabBetweenPopDiv("TabRogersDestance"))
            .Add(cTabBetweenPopDiv("TabObdefenLeonard"))
            .Add(cTabBetweenPopDiv("TabObdefenDAD"))
            .Add(cTabBetweenPopDiv("TabObdefenGST"))
            .Add(cTabBetweenPopDiv("TabDiffAP"))
            .Add(cTabBetweenPopDiv("TabSimpson"))
            .Add(cTabBetweenPopDiv("TabShannon"))
            ' The KB page is the tenth page, at index 9, and exists only when bKbIndex is set. Its
            ' caption below is guarded by the same flag, so index 9 is only read when that page is
            ' present.
            If bKbIndex Then .Add(cTabBetweenPopDiv("TabObdefenKB"))
        End With

        With TabBetweenPopDiv
            ' Each caption is looked up in oMessages by its message path, with the page's current
            ' text passed as the second argument.
            .TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117680", TabBetweenPopDiv.TabPages(0).Text)
            .TabPages(1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117690", TabBetweenPopDiv.TabPages(1).Text)
            .TabPages(2).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117710", TabBetweenPopDiv.TabPages(2).Text)
            .TabPages(3).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117720", TabBetweenPopDiv.TabPages(3).Text)
            .TabPages(4).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117721", TabBetweenPopDiv.TabPages(4).Text)
            .TabPages(5).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117700", TabBetweenPopDiv.TabPages(5).Text)
            .TabPages(6).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117711", TabBetweenPopDiv.TabPages(6).Text)
            .TabPages(7).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117916", TabBetweenPopDiv.TabPages(7).Text)
            .TabPages(8).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117917", TabBetweenPopDiv.TabPages(8).Text)
            If bKbIndex Then .TabPages(9).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117755", TabBetweenPopDiv.TabPages(9).Text)
        End With

        ' TabDif, TabDUGUSimpson and TabDUGUShannon are not rebuilt; only the captions of their
        ' existing pages are replaced. They must therefore already hold at least as many pages as
        ' the indexes used here.
        With TabDif
            .TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117712", .TabPages(0).Text)
            .TabPages(1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117713", .TabPages(1).Text)
            .TabPages(2).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117714", .TabPages(2).Text)
        End With

        With TabDUGUSimpson
            .TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350000", .TabPages(0).Text)
            .TabPages(1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350010", .TabPages(1).Text)
        End With

        With TabDUGUShannon
            .TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350020", .TabPages(0).Text)
            .TabPages(1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350030", .TabPages(1).Text)
        End With

        With TabDAD.TabPages
            oCommonFunction.setRemoveTabPages(TabDAD)
            ' Pages are added in the order Simple, Jaccard, Dice. Simple can use index 0 because
            ' it is the first page added after the removal call. Jaccard and Dice use .Count - 1,
            ' the page just added, so with only Jaccard and Dice checked they land at 0 and 1 and
            ' still get the right captions.
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDADSimple"))
                TabDAD.TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117730", TabDAD.TabPages(0).Text)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDADJaccard"))
                TabDAD.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117740", TabDAD.TabPages(.Count - 1).Text)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDADDise"))
                TabDAD.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117750", TabDAD.TabPages(.Count - 1).Text)
            End If
        End With

        ' The KB tabs are built only when bKbIndex is set and follow the same Simple, Jaccard,
        ' Dice pattern as TabDAD, each page with its own caption message.
        If bKbIndex Then
            With TabKB.TabPages
                oCommonFunction.setRemoveTabPages(TabKB)
                If ChkSimple.CheckState = CheckState.Checked Then
                    .Add(cTabBetweenPopDiv("TabKBSimple"))
                    TabKB.TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117760", TabKB.TabPages(0).Text)
                End If
                If ChkJaccard.CheckState = CheckState.Checked Then
                    .Add(cTabBetweenPopDiv("TabKBJaccard"))
                    TabKB.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117770", TabKB.TabPages(.Count - 1).Text)
                End If
                If ChkDice.CheckState = CheckState.Checked Then
                    .Add(cTabBetweenPopDiv("TabKBDice"))
                    TabKB.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117780", TabKB.TabPages(.Count - 1).Text)
                End If
            End With
        End If

        ' The DU and GU tabs get the pages for the checked coefficients but keep the captions
        ' those pages already carry.
        With TabDU.TabPages
            oCommonFunction.setRemoveTabPages(TabDU)
            If ChkSimple.CheckState = CheckState.Checked Then .Add(cTabBetweenPopDiv("TabDUSimple"))
            If ChkJaccard.CheckState = CheckState.Checked Then .Add(cTabBetweenPopDiv("TabDUJaccard"))
            If ChkDice.CheckState = CheckState.Checked Then .Add(cTabBetweenPopDiv("TabDUDice"))
        End With

        With TabGU.TabPages
            oCommonFunction.setRemoveTabPages(TabGU)
            If ChkSimple.CheckState = CheckState.Checked Then .Add(cTabBetweenPopDiv("TabGUSimple"))
            If ChkJaccard.CheckState = CheckState.Checked Then .Add(cTabBetweenPopDiv("TabGUJaccard"))
            If ChkDice.CheckState = CheckState.Checked Then .Add(cTabBetweenPopDiv("TabGUDice"))
        End With

        ' The three dissimilarity coefficient tab controls (plain, Move and MoveMin) repeat the
        ' pattern: Simple at index 0, the others at .Count - 1, each with its own message.
        With TabDissimilarityCoefficients.TabPages
            oCommonFunction.setRemoveTabPages(TabDissimilarityCoefficients)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDiffSimple"))
                TabDissimilarityCoefficients.TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117718", TabDissimilarityCoefficients.TabPages(0).Text)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDiffJaccard"))
                TabDissimilarityCoefficients.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117716", TabDissimilarityCoefficients.TabPages(.Count - 1).Text)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDiffDice"))
                TabDissimilarityCoefficients.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117717", TabDissimilarityCoefficients.TabPages(.Count - 1).Text)
            End If
        End With

        With TabDissimilarityCoefficientsMove.TabPages
            oCommonFunction.setRemoveTabPages(TabDissimilarityCoefficientsMove)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDiffSimpleMove"))
                TabDissimilarityCoefficientsMove.TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117671", TabDissimilarityCoefficientsMove.TabPages(0).Text)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDiffJaccardMove"))
                TabDissimilarityCoefficientsMove.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117672", TabDissimilarityCoefficientsMove.TabPages(.Count - 1).Text)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDiffDiceMove"))
                TabDissimilarityCoefficientsMove.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117673", TabDissimilarityCoefficientsMove.TabPages(.Count - 1).Text)
            End If
        End With

        With TabDissimilarityCoefficientsMoveMin.TabPages
            oCommonFunction.setRemoveTabPages(TabDissimilarityCoefficientsMoveMin)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDiffSimpleMoveMin"))
                TabDissimilarityCoefficientsMoveMin.TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117674", TabDissimilarityCoefficientsMoveMin.TabPages(0).Text)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDiffJaccardMoveMin"))
                TabDissimilarityCoefficientsMoveMin.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117675", TabDissimilarityCoefficientsMoveMin.TabPages(.Count - 1).Text)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDiffDiceMoveMin"))
                TabDissimilarityCoefficientsMoveMin.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117676", TabDissimilarityCoefficientsMoveMin.TabPages(.Count - 1).Text)
            End If
        End With

        ' Start tick of the run, taken after all tab pages are in place.
        lTickS = Date.Now.Ticks

        ' A leftover TmpFreq.xml from an earlier run is deleted before the grids are prepared and
        ' the work is queued.
        If IO.File.Exists(sFileName) Then IO.File.Delete(sFileName)

        ' These eight grids are set up on every run, whatever coefficients are checked. Each gets
        ' a title from oMessages, with the message ID itself passed as the second argument.
        setDataGridsBetweenPopulationDiversity(DataGridNei1972, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115751", "M115751"))
        setDataGridsBetweenPopulationDiversity(DataGridNei1973, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115752", "M115752"))
        setDataGridsBetweenPopulationDiversity(DataGridObdefenLeonard, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115754", "M115754"))
        setDataGridsBetweenPopulationDiversity(DataGridRogers, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115755", "M115755"))

        setDataGridsBetweenPopulationDiversity(DataGridSimpsonDU, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350180", "M350180"))
        setDataGridsBetweenPopulationDiversity(DataGridSimpsonGU, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350220", "M350220"))
        setDataGridsBetweenPopulationDiversity(DataGridShannonDU, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350250", "M350250"))
        setDataGridsBetweenPopulationDiversity(DataGridShannonGU, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350280", "M350280"))

        ' For each checked coefficient, its DAD grid and its three DiffAP grids (plain, Move,
        ' MoveMin) are prepared, matching the tab pages created above.
        If ChkSimple.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity(DataGridDADSimple, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115756", "M115756"))
            setDataGridsBetweenPopulationDiversity(DataGridDiffAPSimple, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117718", "M117718"))
            setDataGridsBetweenPopulationDiversity(DataGridDiffAPSimpleMove, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117671", "M117671"))
            setDataGridsBetweenPopulationDiversity(DataGridDiffAPSimpleMoveMin, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117674", "M117674"))
        End If

        If ChkJaccard.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity(DataGridDADJaccard, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115757", "M115757"))

            setDataGridsBetweenPopulationDiversity(DataGridDiffAPJaccard, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117716", "M117716"))
            setDataGridsBetweenPopulationDiversity(DataGridDiffAPJaccardMove, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117672", "M117672"))
            setDataGridsBetweenPopulationDiversity(DataGridDiffAPJaccardMoveMin, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117675", "M117675"))
        End If

        If ChkDice.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity(DataGridDADDice, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115758", "M115758"))
            setDataGridsBetweenPopulationDiversity(DataGridDiffAPDice, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117717", "M117717"))
            setDataGridsBetweenPopulationDiversity(DataGridDiffAPDiceMove, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117673", "M117673"))
            setDataGridsBetweenPopulationDiversity(DataGridDiffAPDiceMoveMin, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117676", "M117676"))
        End If

        ' A KB grid needs both its coefficient box and bKbIndex, which is the same condition under
        ' which its tab page was created.
        If ChkSimple.CheckState = CheckState.Checked And bKbIndex Then
            setDataGridsBetweenPopulationDiversity(DataGridKBSimple, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115759", "M115759"))
        End If
        If ChkJaccard.CheckState = CheckState.Checked And bKbIndex Then
            setDataGridsBetweenPopulationDiversity(DataGridKBJaccard, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115761", "M115761"))
        End If
        If ChkDice.CheckState = CheckState.Checked And bKbIndex Then
            setDataGridsBetweenPopulationDiversity(DataGridKBDice, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115762", "M115762"))
        End If

        ' The Obdefen GST grids use the second setup routine. There is one DU grid and one GU grid
        ' per checked coefficient.
        If ChkSimple.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity2(DataGridObdefenGstDUm, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350060", "M350060"))
            setDataGridsBetweenPopulationDiversity2(DataGridObdefenGstGUm, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350090", "M350090"))
        End If
        If ChkJaccard.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity2(DataGridObdefenGstDUj, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350070", "M350070"))
            setDataGridsBetweenPopulationDiversity2(DataGridObdefenGstGUj, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350100", "M350100"))
        End If
        If ChkDice.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity2(DataGridObdefenGstDUd, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350080", "M350080"))
            setDataGridsBetweenPopulationDiversity2(DataGridObdefenGstGUd, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350110", "M350110"))
        End If

        ' TabFrequ stays disabled while the background work runs. It is re-enabled only when the
        ' run is not cancelled.
        TabFrequ.Enabled = False

        Dim oProgressForm As New ProgressWindowBetween

        'The Popup Form for progress
        Dim oProgressBar = psbp.Panels.Item(0)
        Dim oLabel1 = psbp.Panels.Item(1)

        ' The second status panel's value is reset to zero before the new run starts.
        oLabel1.Value = 0

        Dim sReturn As String

        'Initialise the popup form
        With oProgressForm
            ' The mode "Between" and filesCount, the number of entries in lstFilesToRun, are set
            ' before the worker is queued. That way they are already in place whenever the worker
            ' starts.
            .switchValue = "Between"
            .Text = "Work"
            .filesCount = lstFilesToRun.Items.Count
            ' With the control box hidden, the window's title bar offers no close button.
            .ControlBox = False
            'Assign the work to be executed in a seperate thread
            Dim WorkerThread As New Threading.WaitCallback(AddressOf DoSomeWork1)
            ' The progress form is passed as the work item's state. The item is queued before
            ' ShowDialog because ShowDialog blocks this thread until the window closes, so the
            ' worker may start before the window is visible.
            Threading.ThreadPool.QueueUserWorkItem(WorkerThread, oProgressForm)
            'Display the popup form
            .ShowDialog()

            ' returnValue is read only after the modal window has closed. It must not be Nothing,
            ' because Equals is called on it directly below.
            sReturn = .returnValue
        End With

        ' On "Cancel" the TabFrequ pages are removed and the method returns with TabFrequ still
        ' disabled and the wait cursor not reset. It also skips the grid refresh, saving and the
        ' completion message.
        If sReturn.Equals("Cancel") Then
            oCommonFunction.TabPagesRemove(TabFrequ)
            Exit Sub
        End If

        TabFrequ.Enabled = True

        ' The frequency and across-all grids are filled only here, after the worker has finished
        ' and the progress window has closed.
        setDataGridVirulenceFreguency(False)
        setDataGridAccrossAll()

        ' The first file in cboListFileView is selected. The dissimilarity combo is selected only
        ' when at least one coefficient is checked, since otherwise no coefficient pages or grids
        ' were prepared above.
        cboListFileView.SelectedIndex = 0
        If ChkSimple.CheckState = CheckState.Checked Or ChkJaccard.CheckState = CheckState.Checked Or ChkDice.CheckState = CheckState.Checked Then cboDissimilarity.SelectedIndex = 0

        Cursor.Current = Cursors.Default

        ' Saving runs after the grids are filled, and only when ChkSaveToFile is checked.
        If ChkSaveToFile.Checked Then
            saveToFileMoreOneTable()
        End If

        If Not (oFreqProcess Is Nothing) Then
            oFreqProcess = Nothing
        End If

        ' A non-empty sbMsgEB is shown in frmMsgBox. Otherwise the success message from oMessages
        ' is shown in a standard message box titled sTitleToMesegeBox.
        Dim oMsgBox As New frmMsgBox
        If sbMsgEB.ToString.Length > 0 Then
            oMsgBox.txtMsgBox.Text = sbMsgEB.ToString
            oMsgBox.ShowDialog()
        Else
            MsgBox(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117330", "Action finished with success."), MsgBoxStyle.Information, sTitleToMesegeBox)
        End If

    End Sub

End Class
