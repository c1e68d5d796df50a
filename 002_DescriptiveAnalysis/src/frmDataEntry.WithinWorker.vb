' Runs the descriptive population analysis for every file in lstFilesToRun, intended to be called
' with a progress callback as its status argument. For each file it computes frequencies,
' within-population diversity indices and per-individual dissimilarity arrays, and writes them
' into three bound grids, with one column per file. It also stores comparison objects keyed by
' file name in two hashtables for later use. Any failure is logged and rethrown naming the current
' file, and the progress callback is always ended.
Imports Common
Imports MWA.Progress

Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form
#Region "Alcula the within population parameters"

    'Function to performe Population Genetic analysis 
    Private Sub DoSomeWork(ByVal status As Object)

        'comment clsWithin populationdiversity
        Dim progress As IProgressCallback = CType(status, IProgressCallback)

        progress = CType(status, IProgressCallback)
        ' Panels 0 and 1 of psbp are handed to setPanels on each file to show which file is being
        ' processed.
        Dim panelfile = psbp.Panels.Item(0)
        Dim panelVansel = psbp.Panels.Item(1)
        'current file
        Dim properties As clsFileProperty = Nothing
        Dim iIndex, jEleIdx As Integer
        Dim strColomnName As String()
        Dim WithIndex As clsWithinPopulationDiversity
        Dim dissimilarityIndex As clsComparisonOfDiff
        Dim comparison1 As clsComparisonOfDeffData
        Dim comparison2 As clsComparisonOfIndividualsData
        Dim intStartRowSimpleWithinP As Integer
        Dim intStartRowDiceWithinP As Integer
        Dim intStartRowJaccardWithinP As Integer
        Dim intStartRowSimpleMismatch As Integer
        Dim intStartRowJaccardMismatch As Integer
        Dim intStartRowDiceMismatch As Integer

        Dim strColomnNameMain As String()
        Dim strXML As String
        Dim intCountFiles As Integer
        Dim Freguency As clsFreguency
        Dim Y As Common.clsDissimilarity
        Try
            ' intCountFiles is the last index, not the count. For an empty list it is -1, the
            ' array becomes empty and the file loop never runs.
            intCountFiles = lstFilesToRun.Items.Count - 1
            ' One frequency object slot per file (0 to intCountFiles); the frequency table loop
            ' below reads back the slot of the current file.
            ReDim Preserve arrClasesFrequency(intCountFiles)

            Dim l = DateTime.Now.Ticks
            ' The bar runs from 0 to the file count, and StepTo(iIndex) is called before a file is
            ' worked, so it shows files already finished.
            progress.Begin(0, lstFilesToRun.Items.Count)

            ' Centres the label in the group box; with a width of 400 and a label of 150 the left
            ' edge becomes 125.
            lblDiversityParameters.Left = (GroupWithinPopulation.Width - lblDiversityParameters.Width) / 2
            'Create the arrays
            With DataGridDiversityParameters.DataSource.table
                'Simple
                If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then
                    ' Same table as the With target, written out in full. Optional rows are
                    ' appended after the existing rows, so their indices depend on the current row
                    ' count; with nine rows already present and all three options checked, they
                    ' land at 9 to 14.
                    DataGridDiversityParameters.DataSource.table.Rows.Add(DataGridDiversityParameters.DataSource.table.NewRow)
                    intStartRowSimpleWithinP = DataGridDiversityParameters.DataSource.table.rows.count - 1
                    DataGridDiversityParameters.DataSource.table.Rows(intStartRowSimpleWithinP).item(0) = arrDiversityParametersName(9)
                End If

                'Jaccard
                If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then
                    .Rows.Add(.NewRow)
                    intStartRowJaccardWithinP = .rows.count - 1
                    .Rows(intStartRowJaccardWithinP).item(0) = arrDiversityParametersName(10)
                End If

                'Dice
                If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then
                    .Rows.Add(.NewRow)
                    intStartRowDiceWithinP = .rows.count - 1
                    .Rows(intStartRowDiceWithinP).item(0) = arrDiversityParametersName(11)
                End If

                'Mismatch

                'Simple
                If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then
                    .Rows.Add(.NewRow)
                    intStartRowSimpleMismatch = .rows.count - 1
                    .Rows(intStartRowSimpleMismatch).item(0) = arrDiversityParametersName(12)
                End If

                'Jaccard
                If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then
                    .Rows.Add(.NewRow)
                    intStartRowJaccardMismatch = .rows.count - 1
                    .Rows(intStartRowJaccardMismatch).item(0) = arrDiversityParametersName(13)
                End If

                'Dice
                If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then
                    .Rows.Add(.NewRow)
                    intStartRowDiceMismatch = .rows.count - 1
                    .Rows(intStartRowDiceMismatch).item(0) = arrDiversityParametersName(14)
                End If

                'file loop
                WithIndex = New clsWithinPopulationDiversity

                ' The same instance is reused for every file, so these switches are set once
                ' before the loop.
                WithIndex.AllowArithmeticSimple = ChkSimple.CheckState
                WithIndex.AllowArithmeticJaccard = ChkJaccard.CheckState
                WithIndex.AllowArithmeticDice = ChkDice.CheckState

                ' Fresh tables on each run; Add throws on a repeated key, so two entries with the
                ' same file name end in the Catch below.
                hComparisonOfDeffData = New Hashtable
                hComparisonOfIndividualsData = New Hashtable

                For iIndex = 0 To lstFilesToRun.Items.Count - 1
                    'Set current file to properties filed
                    properties = myHT.Item(lstFilesToRun.Items(iIndex))

                    ' Elapsed time is measured from the start of the whole run, not per file, and
                    ' {0} is filled with the zero-based file index.
                    Dim elapsedSpan As New TimeSpan(DateTime.Now.Ticks - l)
                    Dim strTemp As String = String.Format("Average  Total time: " + elapsedSpan.TotalMinutes.ToString("0.00") + " min.  " + "Performing op: {0}", iIndex)
                    progress.SetText(strTemp, properties.FileName.ToString, properties.FileName.ToString)
                    'Set progressbar in the status bar
                    progress.StepTo(iIndex)

                    Call oCommonFunction.setPanels(iIndex + 1, properties.FileName, intCountFiles, panelfile, panelVansel)
                    'Freguency
                    Freguency = New clsFreguency
                    Freguency.cFileProperty = properties
                    Freguency.runFrequency()
                    ' Kept per file so the frequency grid below reads it back through
                    ' arrClasesFrequency(iIndex).
                    arrClasesFrequency(iIndex) = Freguency

                    ' With Virulence
                    WithIndex.cFileProperty = properties
                    ' getIndexs must run before the properties below are read, since they reflect
                    ' the file last assigned to cFileProperty.
                    WithIndex.getIndexs()

                    'Base data set for virulence Agent Average index for each popularion
                    .Rows(0).item(iIndex + 1) = lstFilesToRun.Items(iIndex)

                    'Put results in the correct table
                    .Rows(1).item(iIndex + 1) = Format(WithIndex.NeiDiversity, "0.000")
                    ' Column 0 holds row names and file iIndex goes to column iIndex + 1; "0.000"
                    ' turns 0.12345 into "0.123".
                    .Rows(2).item(iIndex + 1) = Format(WithIndex.Simpson, "0.000")
                    .Rows(3).item(iIndex + 1) = Format(WithIndex.NorShannon, "0.000")
                    .Rows(4).item(iIndex + 1) = Format(WithIndex.ObdefenDiversity, "0.000")
                    .Rows(5).item(iIndex + 1) = Format(WithIndex.StoddartIndex, "0.000")
                    .Rows(6).item(iIndex + 1) = Format(WithIndex.Shannon, "0.000")
                    .Rows(7).item(iIndex + 1) = Format(WithIndex.Evenness, "0.000")
                    .Rows(8).item(iIndex + 1) = Format(WithIndex.GleasonIndex, "0.000")

                    'Simple
                    If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then
                        'Simple mism
                        .Rows(intStartRowSimpleWithinP).item(iIndex + 1) = Format(WithIndex.ADWSimpleMismatch, "0.000")
                        ' Each start-row variable stays 0 when its option is unchecked, but it is
                        ' only used under the same check.
                        .Rows(intStartRowSimpleMismatch).item(iIndex + 1) = Format(WithIndex.ASPSimpleMismatch, "0.000")
                    End If

                    'Jaccard
                    If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then
                        'Jacard mism
                        .Rows(intStartRowJaccardWithinP).item(iIndex + 1) = Format(WithIndex.ADWJaccardDissimilarity, "0.000")
                        .Rows(intStartRowJaccardMismatch).item(iIndex + 1) = Format(WithIndex.ASPJaccardDissimilarity, "0.000")
                    End If

                    'Dice
                    If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then
                        'Dice mism
                        .Rows(intStartRowDiceWithinP).item(iIndex + 1) = Format(WithIndex.ADWDiceDissimilarity, "0.000")
                        .Rows(intStartRowDiceMismatch).item(iIndex + 1) = Format(WithIndex.ASPDiceDissimilarity, "0.000")
                    End If

                    ' Nested With: inside this block the dot members refer to the frequency grid's
                    ' table, not the diversity table.
                    With DataGridVirulenceFrequency.DataSource.table
                        ' Row labels are built from the first file's column header only, so every
                        ' file's VirulenceFregArray must be no longer than that header's column
                        ' count minus one, because value jEleIdx goes to row jEleIdx + 1.
                        If iIndex = 0 Then
                            'Put colomn names for frequency table
                            strColomnNameMain = Split(oCommonFunction.getColomnName(properties.FilePath), ",")
                            strXML = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116380", "Differentials") 'Differentials Frequencies
                            For jEleIdx = 0 To strColomnNameMain.Length - 1
                                .Rows.Add(.NewRow)
                                'fill in class col
                                If jEleIdx = 0 Then
                                    ' Row 0 gets the message text as its label, and later receives
                                    ' each file's name per column.
                                    .Rows(jEleIdx).Item(0) = strXML
                                Else
                                    'Frequency
                                    .Rows(jEleIdx).Item(0) = strColomnNameMain(jEleIdx)
                                End If
                            Next
                        End If

                        'Frequency
                        For jEleIdx = 0 To arrClasesFrequency(iIndex).VirulenceFregArray.Length - 1
                            If jEleIdx = 0 Then
                                .Rows(0).item(iIndex + 1) = arrClasesFrequency(iIndex).cFileProperty.FileName
                            End If
                            .Rows(jEleIdx + 1).item(iIndex + 1) = OneZeroFormat(CSng(arrClasesFrequency(iIndex).VirulenceFregArray(jEleIdx)))
                        Next
                    End With

                    'File comment
                    Dim strXP As String
                    ' The lookup falls back to "P" when no message is found, giving row labels
                    ' such as "P1" for the first file.
                    strXP = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115880", "P") 'P

                    With DataGridFilesComment.DataSource.table
                        'Put a new row to data grid
                        strColomnName = New String() {strXP & CStr(iIndex + 1), properties.FileName, properties.FileComment}
                        ' Adds a row from the array: label, file name and file comment, in column
                        ' order.
                        .Rows.Add(strColomnName)
                    End With

                    'Dissimilarity index - run one time for each file
                    'property contan a,b,c,d
                    Y = New Common.clsDissimilarity("C:\1D.txt")
                    ' New objects per file, so each hashtable entry holds only that file's arrays.
                    comparison2 = New clsComparisonOfIndividualsData

                    ' Each measure's result is read from the same DissimilarityArray property
                    ' right after its own call and before the next measure runs.
                    With Y
                        If ChkSimple.Checked = True Then
                            .SimpleMismatch(properties)
                            comparison2.arrSimpleMismatch = .DissimilarityArray
                        End If

                        If ChkJaccard.Checked = True Then
                            .JaccardDissimilarity(properties)
                            comparison2.arrJaccardDissimilarity = .DissimilarityArray
                        End If

                        If ChkDice.Checked = True Then
                            .DiceDissimilarity(properties)
                            comparison2.arrDiceDissimilarity = .DissimilarityArray
                        End If
                    End With
                    ' Keyed by file name; duplicates throw as noted for the hashtables above.
                    hComparisonOfIndividualsData.Add(properties.FileName, comparison2)

                    'With clsComparisonOfDiff
                    dissimilarityIndex = New clsComparisonOfDiff
                    'properties contain now a,b,c,d
                    dissimilarityIndex.cFileProperty = properties

                    'With clsComparisonOfDeffData
                    comparison1 = New clsComparisonOfDeffData
                    With comparison1
                        ' The three arrays come from the file properties assigned just above and
                        ' are stored together per file.
                        .arrAssociation = dissimilarityIndex.getAssociation
                        .arrCorrelation = dissimilarityIndex.getCorrelation
                        .arrBoth = dissimilarityIndex.getBoth
                    End With
                    hComparisonOfDeffData.Add(properties.FileName, comparison1)

                    ' Abort is checked only after a file is fully processed; leaving here still
                    ' runs the Finally block, and rows already filled remain in the grids.
                    If progress.IsAborting Then Exit Sub
                Next

                WithIndex = Nothing
            End With

        Catch ex As Exception
            ' The error is logged through the ErrorLog constructor before being rethrown.
            Dim igeneral = New cIOFiles.ErrorLog(ex.ToString)
            ' If the failure comes before the first file is loaded, properties is Nothing, the ?.
            ' yields Nothing and the message has no file name.
            Throw New TypeLoadException("Error. " + properties?.FileName + " - is not valid.", ex)
        Finally
            ' End is wrapped separately so an exception from it cannot replace the one being
            ' rethrown.
            Try

                progress?.[End]()
            Catch
            End Try

        End Try


    End Sub


#End Region


End Class
