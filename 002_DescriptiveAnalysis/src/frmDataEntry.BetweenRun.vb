' Sets up the between-population results for a run over more than one input table, then runs the
' computation on a worker thread behind a modal progress window. The result tab controls are
' rebuilt from the stored page collection cTabBetweenPopDiv. The Simple, Jaccard and Dice
' sub-pages are added only for the checked coefficient boxes, and the KB pages only when bKbIndex
' is set. Titles come from oMessages, and the grids for each chosen coefficient are reset.
' DoSomeWork1 then does the work while the dialog blocks the UI thread. Unless the dialog reports
' a cancel, the frequency tab is re-enabled, summary grids filled, first view entries selected,
' results optionally saved, and completion reported.
Imports System.IO
Imports System.Xml
Imports NORTEZA.Progress
Imports Microsoft.VisualBasic.CallType
Imports System.Threading
Imports System.Text
Imports System.Math

Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

#Region "General.."


    ''' <summary>
    ''' Builds the tabs and grids, lists every file pair, then waits on the progress dialog for the
    ''' background work before showing or discarding the results.
    ''' </summary>
    Private Sub fGetArraysMoreOneTable()
        Dim ogClsFreguency As New Common.clsFreguency
        ' Scratch frequency file kept next to the executable; it is deleted further down before
        ' the work starts.
        Dim sFileNameTempFile As String = System.Windows.Forms.Application.StartupPath & "\" & "TmpFreq.xml"
        Dim sMessageBuilder As New StringBuilder
        Dim sMessageBuilderTmp As New StringBuilder
        Dim ogClsDissimilarity As New Common.clsDissimilarity("C:\1D.txt")
        Dim bCalculateFreq As Boolean = True

        Dim lTimeFrequBuild As Long
        Dim oProgressValue As Object, oProgressTotal As Object
        Dim oWorkProgressSimpson As ProgressWindowBetween

        ' The wait cursor stays on through the tab and grid setup and the modal run; on success it
        ' is set back to Default before saving and the final message box.
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Empties the top-level between-population tab control and re-adds its pages from the
        ' stored collection, so the page order here fixes the indexes used for titles below.
        With TabBetweenPopDiv.TabPages
            Call oCommonFunction.setRemoveTabPages(TabBetweenPopDiv)
            .Add(cTabBetweenPopDiv.Item("TabNei1972"))
            .Add(cTabBetweenPopDiv.Item("TabNei1973"))
            .Add(cTabBetweenPopDiv.Item("TabRogersDestance"))
            .Add(cTabBetweenPopDiv.Item("TabObdefenLeonard"))
            .Add(cTabBetweenPopDiv.Item("TabObdefenDAD"))
            .Add(cTabBetweenPopDiv.Item("TabObdefenGST"))
            .Add(cTabBetweenPopDiv.Item("TabDiffAP"))
            .Add(cTabBetweenPopDiv.Item("TabSimpson"))
            .Add(cTabBetweenPopDiv.Item("TabShannon"))
            ' The KB page is added last and only when bKbIndex is set, so it is the only page that
            ' can sit at index 9.
            If bKbIndex Then
                .Add(cTabBetweenPopDiv.Item("TabObdefenKB"))
            End If
        End With
        With TabBetweenPopDiv
            ' Titles are set by fixed index and follow the add order above: for example, index 0
            ' is TabNei1972 and index 7 is TabSimpson. Reordering the Add calls without also
            ' changing these indexes would give pages the wrong captions. The current tab text is
            ' passed as the second argument.
            .TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117680", .TabPages(0).Text)
            .TabPages(1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117690", .TabPages(1).Text)
            .TabPages(2).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117710", .TabPages(2).Text)
            .TabPages(3).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117720", .TabPages(3).Text)
            .TabPages(4).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117721", .TabPages(4).Text)
            .TabPages(5).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117700", .TabPages(5).Text)
            .TabPages(6).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117711", .TabPages(6).Text)
            .TabPages(7).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117916", .TabPages(7).Text)
            .TabPages(8).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117917", .TabPages(8).Text)
            ' Index 9 exists only when the KB page was added, so this guard must match the one on
            ' the Add call; without it TabPages(9) would be out of range.
            If bKbIndex Then
                .TabPages(9).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117755", .TabPages(9).Text)
            End If
        End With

        ' TabDif, TabDUGUSimpson and TabDUGUShannon are not cleared or rebuilt here; only their
        ' existing page captions are refreshed by index.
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


        ' Tab DAD
        With TabDAD.TabPages
            ' Rebuilds the DAD sub-tabs with one page per checked coefficient, always in Simple,
            ' Jaccard, Dice order. With only Jaccard and Dice checked, the control ends up with
            ' two pages.
            Call oCommonFunction.setRemoveTabPages(TabDAD)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabDADSimple"))
                ' Captions the page chosen by getCountCurrentTabPage; because each Add is followed
                ' at once by this line, that index has to point at the page just added for the
                ' caption to match it.
                TabDAD.TabPages(getCountCurrentTabPage(TabDAD)).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117730", "M117730") 'sTitleSimple
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabDADJaccard"))
                TabDAD.TabPages(getCountCurrentTabPage(TabDAD)).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117740", "M117740") 'sTitleJaccard
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabDADDise"))
                TabDAD.TabPages(getCountCurrentTabPage(TabDAD)).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117750", "M117750") 'sTitleDice
            End If
        End With

        ' Tab KB
        If bKbIndex Then
            ' KB sub-tabs follow the same per-coefficient pattern as DAD but are touched only when
            ' bKbIndex is set; otherwise TabKB keeps whatever pages it already had.
            With TabKB.TabPages
                Call oCommonFunction.setRemoveTabPages(TabKB)
                If ChkSimple.CheckState = CheckState.Checked Then
                    .Add(cTabBetweenPopDiv.Item("TabKBSimple"))
                    TabKB.TabPages(getCountCurrentTabPage(TabKB)).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117760", "M117760") 'sTitleSimple
                End If
                If ChkJaccard.CheckState = CheckState.Checked Then
                    .Add(cTabBetweenPopDiv.Item("TabKBJaccard"))
                    TabKB.TabPages(getCountCurrentTabPage(TabKB)).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117770", "M117770") 'sTitleJaccard
                End If
                If ChkDice.CheckState = CheckState.Checked Then
                    .Add(cTabBetweenPopDiv.Item("TabKBDice"))
                    TabKB.TabPages(getCountCurrentTabPage(TabKB)).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117780", "M117780") 'sTitleDice
                End If
            End With
        End If

        ' DU and GU sub-tabs are rebuilt per checked coefficient like DAD, but their page captions
        ' are left as they are.
        With TabDU.TabPages
            Call oCommonFunction.setRemoveTabPages(TabDU)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabDUSimple"))
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabDUJaccard"))
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabDUDice"))
            End If
        End With

        With TabGU.TabPages
            Call oCommonFunction.setRemoveTabPages(TabGU)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabGUSimple"))
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabGUJaccard"))
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabGUDice"))
            End If
        End With

        ' Tab Dissimilarity Coefficients
        With TabDissimilarityCoefficients.TabPages
            ' Builds the three dissimilarity-coefficient tab sets, each with one page per checked
            ' coefficient. These are the plain, Move and MoveMin variants, and each gets captions
            ' from its own message codes.
            Call oCommonFunction.setRemoveTabPages(TabDissimilarityCoefficients)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabDiffSimple"))
                TabDissimilarityCoefficients.TabPages(getCountCurrentTabPage(TabDissimilarityCoefficients)).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117718", "M117718") 'sTitleSimple
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabDiffJaccard"))
                TabDissimilarityCoefficients.TabPages(getCountCurrentTabPage(TabDissimilarityCoefficients)).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117716", "M117716") 'sTitleJaccard
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabDiffDice"))
                TabDissimilarityCoefficients.TabPages(getCountCurrentTabPage(TabDissimilarityCoefficients)).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117717", "M117717")  'sTitleDice
            End If
        End With

        With TabDissimilarityCoefficientsMove.TabPages
            Call oCommonFunction.setRemoveTabPages(TabDissimilarityCoefficientsMove)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabDiffSimpleMove"))
                TabDissimilarityCoefficientsMove.TabPages(getCountCurrentTabPage(TabDissimilarityCoefficientsMove)).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117671", "M117671") 'sTitleSimple
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabDiffJaccardMove"))
                TabDissimilarityCoefficientsMove.TabPages(getCountCurrentTabPage(TabDissimilarityCoefficientsMove)).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117672", "M117672") 'sTitleJaccard
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabDiffDiceMove"))
                TabDissimilarityCoefficientsMove.TabPages(getCountCurrentTabPage(TabDissimilarityCoefficientsMove)).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117673", "M117673")  'sTitleDice
            End If
        End With

        With TabDissimilarityCoefficientsMoveMin.TabPages
            Call oCommonFunction.setRemoveTabPages(TabDissimilarityCoefficientsMoveMin)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabDiffSimpleMoveMin"))
                TabDissimilarityCoefficientsMoveMin.TabPages(getCountCurrentTabPage(TabDissimilarityCoefficientsMoveMin)).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117674", "M117674") 'sTitleSimple
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabDiffJaccardMoveMin"))
                TabDissimilarityCoefficientsMoveMin.TabPages(getCountCurrentTabPage(TabDissimilarityCoefficientsMoveMin)).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117675", "M117675") 'sTitleJaccard
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv.Item("TabDiffDiceMoveMin"))
                TabDissimilarityCoefficientsMoveMin.TabPages(getCountCurrentTabPage(TabDissimilarityCoefficientsMoveMin)).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117676", "M117676") 'sTitleDice
            End If
        End With

        ' Records the start of the run in ticks of 100 nanoseconds.
        lTimeFrequBuild = DateTime.Now.Ticks
        ' Deletes any scratch frequency file left by an earlier run before the new work starts.
        If IO.File.Exists(sFileNameTempFile) Then IO.File.Delete(sFileNameTempFile)

        ' Resets the grids shown whatever coefficients are chosen: Nei 1972 and 1973, Leonard,
        ' Rogers, and the Simpson and Shannon DU/GU pairs. Each is given a caption from the
        ' message catalogue.
        Call setDataGridsBetweenPopulationDiversity(DataGridNei1972, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115751", "M115751")) 'new DataGrid.
        Call setDataGridsBetweenPopulationDiversity(DataGridNei1973, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115752", "M115752")) 'new DataGrid.
        Call setDataGridsBetweenPopulationDiversity(DataGridObdefenLeonard, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115754", "M115754")) 'new DataGrid.
        Call setDataGridsBetweenPopulationDiversity(DataGridRogers, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115755", "M115755")) 'new DataGrid.

        Call setDataGridsBetweenPopulationDiversity(DataGridSimpsonDU, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350180", "M350180")) 'new DataGrid.
        Call setDataGridsBetweenPopulationDiversity(DataGridSimpsonGU, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350220", "M350220")) 'new DataGrid.

        Call setDataGridsBetweenPopulationDiversity(DataGridShannonDU, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350250", "M350250")) 'new DataGrid.
        Call setDataGridsBetweenPopulationDiversity(DataGridShannonGU, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350280", "M350280")) 'new DataGrid.

        ' Grids for one coefficient are reset only when its box is checked, matching the sub-pages
        ' added above. Each checked coefficient resets four grids: DAD, DiffAP, and the Move and
        ' MoveMin variants of DiffAP.
        If ChkSimple.CheckState = CheckState.Checked Then
            Call setDataGridsBetweenPopulationDiversity(DataGridDADSimple, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115756", "M115756")) 'new DataGrid:
            Call setDataGridsBetweenPopulationDiversity(DataGridDiffAPSimple, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117718", "M117718")) 'new DataGrid.
            Call setDataGridsBetweenPopulationDiversity(DataGridDiffAPSimpleMove, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117671", "M117671")) 'new DataGrid.
            Call setDataGridsBetweenPopulationDiversity(DataGridDiffAPSimpleMoveMin, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117674", "M117674")) 'new DataGrid.
        End If

        If ChkJaccard.CheckState = CheckState.Checked Then
            Call setDataGridsBetweenPopulationDiversity(DataGridDADJaccard, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115757", "M115757")) 'new DataGrid:
            Call setDataGridsBetweenPopulationDiversity(DataGridDiffAPJaccard, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117716", "M117716")) 'new DataGrid.
            Call setDataGridsBetweenPopulationDiversity(DataGridDiffAPJaccardMove, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117672", "M117672")) 'new DataGrid.
            Call setDataGridsBetweenPopulationDiversity(DataGridDiffAPJaccardMoveMin, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117675", "M117675")) 'new DataGrid.
        End If

        If ChkDice.CheckState = CheckState.Checked Then
            Call setDataGridsBetweenPopulationDiversity(DataGridDADDice, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115758", "M115758")) 'new DataGrid:
            Call setDataGridsBetweenPopulationDiversity(DataGridDiffAPDice, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117717", "M117717")) 'new DataGrid.
            Call setDataGridsBetweenPopulationDiversity(DataGridDiffAPDiceMove, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117673", "M117673")) 'new DataGrid.
            Call setDataGridsBetweenPopulationDiversity(DataGridDiffAPDiceMoveMin, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117676", "M117676")) 'new DataGrid.
        End If

        ' KB grids need both the coefficient box and bKbIndex, the same condition under which
        ' their tab pages exist. The And operator evaluates both sides, which has no side effect
        ' here.
        If ChkSimple.CheckState = CheckState.Checked And bKbIndex Then
            Call setDataGridsBetweenPopulationDiversity(DataGridKBSimple, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115759", "M115759")) 'new DataGrid
        End If

        If ChkJaccard.CheckState = CheckState.Checked And bKbIndex Then
            Call setDataGridsBetweenPopulationDiversity(DataGridKBJaccard, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115761", "M115761")) 'new DataGrid
        End If

        If ChkDice.CheckState = CheckState.Checked And bKbIndex Then
            Call setDataGridsBetweenPopulationDiversity(DataGridKBDice, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115762", "M115762")) 'new DataGrid
        End If

        If ChkSimple.CheckState = CheckState.Checked Then
            ' The Gst grids go through setDataGridsBetweenPopulationDiversity2 rather than the
            ' first helper, with one DU and one GU grid per checked coefficient.
            Call setDataGridsBetweenPopulationDiversity2(DataGridObdefenGstDUm, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350060", "M350060")) 'new DataGrid:
            Call setDataGridsBetweenPopulationDiversity2(DataGridObdefenGstGUm, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350090", "M350090")) 'new DataGrid:
        End If

        If ChkJaccard.CheckState = CheckState.Checked Then
            Call setDataGridsBetweenPopulationDiversity2(DataGridObdefenGstDUj, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350070", "M350070")) 'new DataGrid:
            Call setDataGridsBetweenPopulationDiversity2(DataGridObdefenGstGUj, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350100", "M350100")) 'new DataGrid:
        End If

        If ChkDice.CheckState = CheckState.Checked Then
            Call setDataGridsBetweenPopulationDiversity2(DataGridObdefenGstDUd, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350080", "M350080")) 'new DataGrid:
            Call setDataGridsBetweenPopulationDiversity2(DataGridObdefenGstGUd, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350110", "M350110")) 'new DataGrid:
        End If

        ' The frequency tab stays disabled for the whole background run. It is re-enabled only on
        ' the success branch, so a cancelled run leaves it disabled with its pages removed.
        TabFrequ.Enabled = False
        Dim l As Integer = lstFilesToRun.Items.Count
        Dim oK As Common.clsFileProperty
        Dim oKp As Common.clsFileProperty

        ' Adds one view entry for every unordered pair of queued files, taking the file properties
        ' from myHT keyed by the list item. For l files this gives l*(l-1)/2 entries: for example,
        ' files a, b and c give "A + B", "A + C" and "B + C" in that order. A single file gives
        ' none.
        For i As Integer = 0 To l - 1
            oK = myHT.Item(lstFilesToRun.Items.Item(i))
            For j As Integer = i + 1 To l - 1
                oKp = myHT.Item(lstFilesToRun.Items.Item(j))
                cboListFileView.Items.Add(oK.FileName.ToUpper & " + " & oKp.FileName.ToUpper)
            Next
        Next

        ' The progress window is also the state object handed to the worker, so the background job
        ' and the dialog share this one instance.
        oWorkProgressSimpson = New ProgressWindowBetween
        ' The status-bar panels are held as Object and used late-bound; the second panel's Value
        ' is reset to zero before the work begins.
        oProgressValue = psbp.Panels.Item(0)
        oProgressTotal = psbp.Panels.Item(1)
        oProgressTotal.Value = 0

        ' The window is configured before the work is queued: switchValue "Between" and the file
        ' count describe the job.
        With oWorkProgressSimpson
            .switchValue = "Between"
            .Text = "Work"
            .filesCount = lstFilesToRun.Items.Count
            ' With ControlBox off, the title bar offers no close button, so the dialog closes only
            ' through its own code or controls.
            .ControlBox = False

            ' The job must be queued before ShowDialog, because ShowDialog blocks this thread
            ' until the window closes. DoSomeWork1 runs on a thread-pool thread with the window as
            ' its state, while the modal dialog keeps the UI responsive.
            ThreadPool.QueueUserWorkItem(AddressOf DoSomeWork1, oWorkProgressSimpson)
            .ShowDialog()

            ' Read only after the dialog has closed; the string "Cancel" selects the discard
            ' branch, and any other value is treated as success.
            Dim sReturnValue As String = .returnValue

            If sReturnValue.Equals("Cancel") Then
                ' On cancel, the frequency tab's pages are removed and none of the grid filling,
                ' saving or reporting below runs.
                Call oCommonFunction.TabPagesRemove(TabFrequ)
            Else
                TabFrequ.Enabled = True

                ' Success path: fills the virulence-frequency grid (called with False) and the
                ' across-all grid from the finished work.
                setDataGridVirulenceFreguency(False)
                setDataGridAccrossAll()

                ' Setting SelectedIndex to 0 on an empty ComboBox throws
                ' ArgumentOutOfRangeException. The list is empty when only one file was run,
                ' because no pairs exist, hence the count check.
                If cboListFileView.Items.Count > 0 Then
                    cboListFileView.SelectedIndex = 0
                End If

                ' The dissimilarity selector is set to its first entry only when at least one of
                ' the three coefficients is checked.
                If ChkSimple.CheckState = CheckState.Checked Or ChkJaccard.CheckState = CheckState.Checked Or ChkDice.CheckState = CheckState.Checked Then
                    cboDissimilarity.SelectedIndex = 0
                End If

                Windows.Forms.Cursor.Current = Cursors.Default

                ' Saving happens only when the checkbox is ticked, and after the grids have been
                ' filled, since it runs once the results are in place.
                If ChkSaveToFile.Checked Then Call saveToFileMoreOneTable()

                If Not ogClsFreguency Is Nothing Then
                    ogClsFreguency = Nothing
                End If

                ' The message form is created on both paths and disposed at the end whether or not
                ' it was shown.
                Dim frmMsgBox As New Common.frmMsgBox

                ' Any text gathered in the temporary builder is shown in the scrolling message
                ' form; otherwise a standard information box reports success, using the catalogue
                ' text or its default.
                If sMessageBuilderTmp.ToString.Length > 0 Then
                    frmMsgBox.txtMsgBox.Text = sMessageBuilderTmp.ToString
                    frmMsgBox.ShowDialog()
                Else
                    MsgBox(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117330", "Action finished with success."), MsgBoxStyle.Information, sTitleToMesegeBox)
                End If
                frmMsgBox.Dispose()
            End If
        End With
    End Sub

#End Region

End Class
