' Runs a descriptive analysis over every file in lstFilesToRun, in list order, on a
' progress-callback worker, and fills the form's grids as it goes. For each file it computes
' allele frequencies, within-population diversity indices, per-individual dissimilarity arrays and
' between-differential comparison arrays. The diversity and virulence-frequency grids gain one
' column per file at index i + 1, while column 0 holds row labels. Per-file results also go into
' arrClasesFrequency and the two hashtables keyed by file name. The averaging buttons are switched
' only after a run that is not aborted.
Imports MWA.Progress


Partial Public Class frmDataEntryGroup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' status must be the IProgressCallback driving the dialog; the assignment below casts it
    ''' late-bound, before the Try, so a wrong type fails before any grid is touched.
    ''' </summary>
    Private Sub DoSomeWork(ByVal status As Object)
        Dim i1 As IProgressCallback
        i1 = status
        Dim cComparisonOfDiff As clsComparisonOfDiff
        Dim cFileProperty As Common.clsFileProperty = Nothing
        Dim cComparisonOfIndividualsData As clsComparisonOfIndividualsData
        Dim cComparisonOfDeffData As clsComparisonOfDeffData
        Dim cWithinPopulationDiversity As Common.clsWithinPopulationDiversity

        Dim i As Integer
        Dim j As Integer

        Dim iside_SimpleMismatch As Integer
        Dim iside_JaccardDissimilarity As Integer
        Dim iside_DiceDissimilarity As Integer
        Dim iside_ASPSimpleMismatch As Integer
        Dim iside_ASPJaccardDissimilarity As Integer
        Dim iside_ASPDiceDissimilarity As Integer

        Dim cFreguency As Common.clsFreguency
        Dim FileDiff As String
        Dim G_SOLT_Message As String

        Dim Panel1 As Object
        Dim Panel2 As Object
        Panel1 = psbp.Panels.Item(0)
        Panel2 = psbp.Panels.Item(1)
        Dim StartTime As Long
        Dim Text As String
        Try
            Dim iresid As Integer
            ' iresid is the last file index; with an empty list it is -1, the array becomes empty
            ' and the loop body never runs.
            iresid = lstFilesToRun.Items.Count - 1
            ' Sized so that slot i holds the frequency object of list item i; later code reads it
            ' back by the same index.
            ReDim Preserve arrClasesFrequency(iresid)
            StartTime = Now.Ticks
            Call i1.Begin(0, lstFilesToRun.Items.Count)

            ' Centres the label inside its group box; the Double result of the division is rounded
            ' when assigned to Left.
            lblDiversityParameters.Left = (GroupWithinPopulation.Width - lblDiversityParameters.Width) / 2

            With DataGridDiversityParameters.DataSource.table

                ' Optional rows are appended after the existing ones, so their indices depend on
                ' the row count at this point. If the table already holds nine rows and all three
                ' boxes are checked, Simple, Jaccard and Dice get 9 to 11, and their ASP rows get
                ' 12 to 14.
                If ChkSimple.CheckState = CheckState.Checked Then
                    DataGridDiversityParameters.DataSource.table.Rows.Add(DataGridDiversityParameters.DataSource.table.NewRow)
                    iside_SimpleMismatch = DataGridDiversityParameters.DataSource.table.rows.count - 1
                    DataGridDiversityParameters.DataSource.table.Rows(iside_SimpleMismatch).item(0) = arrDiversityParametersName(9)

                End If
                If ChkJaccard.CheckState = CheckState.Checked Then
                    .Rows.Add(.NewRow)
                    iside_JaccardDissimilarity = .rows.count - 1
                    .Rows(iside_JaccardDissimilarity).item(0) = arrDiversityParametersName(10)

                End If
                If ChkDice.CheckState = CheckState.Checked Then
                    .Rows.Add(.NewRow)
                    iside_DiceDissimilarity = .rows.count - 1
                    .Rows(iside_DiceDissimilarity).item(0) = arrDiversityParametersName(11)

                End If

                If ChkSimple.CheckState = CheckState.Checked Then
                    .Rows.Add(.NewRow)
                    iside_ASPSimpleMismatch = .rows.count - 1
                    .Rows(iside_ASPSimpleMismatch).item(0) = arrDiversityParametersName(12)
                End If

                If ChkJaccard.CheckState = CheckState.Checked Then
                    .Rows.Add(.NewRow)
                    iside_ASPJaccardDissimilarity = .rows.count - 1
                    .Rows(iside_ASPJaccardDissimilarity).item(0) = arrDiversityParametersName(13)

                End If
                If ChkDice.CheckState = CheckState.Checked Then
                    .Rows.Add(.NewRow)
                    iside_ASPDiceDissimilarity = .rows.count - 1
                    .Rows(iside_ASPDiceDissimilarity).item(0) = arrDiversityParametersName(14)
                End If

                ' For CBool on a CheckState, Unchecked gives False and Checked gives True, so the
                ' engine computes only the measures whose boxes are ticked.
                cWithinPopulationDiversity = New Common.clsWithinPopulationDiversity
                cWithinPopulationDiversity.AllowArithmeticSimple = CBool(ChkSimple.CheckState)
                cWithinPopulationDiversity.AllowArithmeticJaccard = CBool(ChkJaccard.CheckState)
                cWithinPopulationDiversity.AllowArithmeticDice = CBool(ChkDice.CheckState)

                ' Both tables are rebuilt on every run. Add throws on a duplicate key, so two list
                ' entries with the same FileName end the run through the Catch below.
                hComparisonOfDeffData = New Hashtable
                hComparisonOfIndividualsData = New Hashtable

                For i = 0 To lstFilesToRun.Items.Count - 1
                    cFileProperty = myHT(lstFilesToRun.Items(i))
                    ' The elapsed time is measured from StartTime over the whole run, not per
                    ' file. For example, 90 seconds of ticks shows as 1.50 min.
                    Dim ts As New TimeSpan(Now.Ticks - StartTime)
                    Text = String.Format("Average  Total time: " & _
                            ts.TotalMinutes.ToString("0.00") & " min.  Performing op: {0}", i)
                    Call i1.SetText(Text, cFileProperty.FileName.ToString, cFileProperty.FileName.ToString)
                    Call i1.StepTo(i)
                    Call oCommonFunction.setPanels((i + 1), cFileProperty.FileName, iresid, Panel1, Panel2)
                    cFreguency = New Common.clsFreguency
                    cFreguency.cFileProperty = cFileProperty
                    cFreguency.runFrequency()
                    arrClasesFrequency(i) = cFreguency
                    ' One diversity object is reused for every file, so getIndexs must run after
                    ' each cFileProperty change and before any index property is read.
                    cWithinPopulationDiversity.cFileProperty = cFileProperty
                    cWithinPopulationDiversity.getIndexs()

                    ' Rows 0 to 8 are written directly, so the table must already contain them;
                    ' row 0 takes the file name and the rest take indices formatted to three
                    ' decimals.
                    With .Rows(0)
                        .item(i + 1) = lstFilesToRun.Items(i)
                    End With
                    With .Rows(1)
                        .item(i + 1) = Format$(cWithinPopulationDiversity.NeiDiversity, "0.000")
                    End With
                    With .Rows(2)
                        .item(i + 1) = Format$(cWithinPopulationDiversity.Simpson, "0.000")
                    End With
                    With .Rows(3)
                        .item(i + 1) = Format$(cWithinPopulationDiversity.NorShannon, "0.000")
                    End With
                    With .Rows(4)
                        .item(i + 1) = Format$(cWithinPopulationDiversity.ObdefenDiversity, "0.000")
                    End With
                    With .Rows(5)
                        .item(i + 1) = Format$(cWithinPopulationDiversity.StoddartIndex, "0.000")
                    End With
                    With .Rows(6)
                        .item(i + 1) = Format$(cWithinPopulationDiversity.Shannon, "0.000")
                    End With
                    With .Rows(7)
                        .item(i + 1) = Format$(cWithinPopulationDiversity.Evenness, "0.000")
                    End With
                    With .Rows(8)
                        .item(i + 1) = Format$(cWithinPopulationDiversity.GleasonIndex, "0.000")
                    End With

                    ' These writes use the row indices recorded above, which were set under the
                    ' same checkbox tests; the two sets of indices stay consistent only if no box
                    ' changes during the run.
                    If ChkSimple.CheckState = CheckState.Checked Then
                        With .Rows(iside_SimpleMismatch)
                            .item(i + 1) = Format$(cWithinPopulationDiversity.ADWSimpleMismatch, "0.000")
                        End With
                        With .Rows(iside_ASPSimpleMismatch)
                            .item(i + 1) = Format$(cWithinPopulationDiversity.ASPSimpleMismatch, "0.000")
                        End With
                    End If

                    If ChkJaccard.CheckState = CheckState.Checked Then
                        With .Rows(iside_JaccardDissimilarity)
                            .item(i + 1) = Format$(cWithinPopulationDiversity.ADWJaccardDissimilarity, "0.000")

                        End With
                        With .Rows(iside_ASPJaccardDissimilarity)
                            .item(i + 1) = Format$(cWithinPopulationDiversity.ASPJaccardDissimilarity, "0.000")

                        End With
                    End If

                    If ChkDice.CheckState = CheckState.Checked Then
                        With .Rows(iside_DiceDissimilarity)
                            .item(i + 1) = Format$(cWithinPopulationDiversity.ADWDiceDissimilarity, "0.000")

                        End With
                        With .Rows(iside_ASPDiceDissimilarity)
                            .item(i + 1) = Format$(cWithinPopulationDiversity.ASPDiceDissimilarity, "0.000")

                        End With
                    End If

                    With DataGridVirulenceFrequency.DataSource.table
                        ' The first file's column names define the row labels. Row 0 gets the
                        ' localized "Differentials" caption in place of the first name. Rows are
                        ' indexed from 0, so the table is expected to be empty at this point.
                        If (i = 0) Then
                            Dim arrColomnNames() As String
                            arrColomnNames = Split(oCommonFunction.getColomnName((cFileProperty.FilePath)), ",")
                            G_SOLT_Message = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116380",
                                                                             "Differentials")
                            For j = 0 To arrColomnNames.Length - 1
                                .Rows.Add(.NewRow)
                                If (j = 0) Then
                                    .Rows(j).Item(0) = G_SOLT_Message
                                Else
                                    .Rows(j).Item(0) = arrColomnNames(j)
                                End If
                            Next
                        End If
                        ' Row j + 1 holds differential j, so each file's frequency array is
                        ' expected to be no longer than the label rows created from the first
                        ' file.
                        For j = 0 To arrClasesFrequency(i).VirulenceFregArray.Length - 1
                            If (j = 0) Then
                                .Rows(0).item(i + 1) = arrClasesFrequency(i).cFileProperty.FileName
                            End If
                            .Rows(j + 1).item(i + 1) = OneZeroFormat(arrClasesFrequency(i).VirulenceFregArray(j))

                        Next

                    End With

                    FileDiff = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115880", "P")

                    With DataGridFilesComment.DataSource.table
                        Dim vec(2) As String
                        With cFileProperty
                            ' The label is the message text plus the file's 1-based position; the
                            ' third file gets its text followed by 3.
                            vec(0) = FileDiff & CStr(i + 1)
                            vec(1) = .FileName
                            vec(2) = .FileComment
                        End With

                        .Rows.Add(vec)

                    End With

                    'TO CALCULATE THE DISSIMILARITY VALUE FOR EACH INDIVIDUAL

                    Dim cDissimilary As New Common.clsDissimilarity("C:\1D.txt")
                    ' One dissimilarity object serves all three measures, so each
                    ' DissimilarityArray is read right after its own call, before the next measure
                    ' runs.
                    cComparisonOfIndividualsData = New clsComparisonOfIndividualsData
                    With cDissimilary
                        If ChkSimple.Checked = True Then
                            .SimpleMismatch(cFileProperty)
                            cComparisonOfIndividualsData.arrSimpleMismatch = .DissimilarityArray
                        End If

                        If ChkJaccard.Checked = True Then
                            .JaccardDissimilarity(cFileProperty)
                            cComparisonOfIndividualsData.arrJaccardDissimilarity = .DissimilarityArray
                        End If

                        If ChkDice.Checked = True Then
                            .DiceDissimilarity(cFileProperty)
                            cComparisonOfIndividualsData.arrDiceDissimilarity = .DissimilarityArray
                        End If

                    End With
                    ' Keyed by FileName, so the file name is the lookup key for later use of these
                    ' per-individual arrays.
                    hComparisonOfIndividualsData.Add(cFileProperty.FileName, cComparisonOfIndividualsData)
                    'Done measuring within population diversity
                    ' Comparison between the different files in the groups

                    cComparisonOfDiff = New clsComparisonOfDiff
                    cComparisonOfDiff.cFileProperty = cFileProperty
                    cComparisonOfDeffData = New clsComparisonOfDeffData
                    With cComparisonOfDeffData
                        .arrAssociation = cComparisonOfDiff.getAssociation
                        .arrCorrelation = cComparisonOfDiff.getCorrelation()
                        .arrBoth = cComparisonOfDiff.getBoth
                    End With
                    hComparisonOfDeffData.Add(cFileProperty.FileName, cComparisonOfDeffData)

                    ' The abort check comes after the current file is fully stored, so tables and
                    ' grids never hold a half-processed file. Exit Sub still runs the Finally
                    ' block, but skips the button changes below.
                    If (i1.IsAborting) Then
                        Exit Sub
                    End If
                Next
                cWithinPopulationDiversity = Nothing
            End With

            ' Reached only when every file has been processed. It moves the user from the first
            ' averaging step to the step with standard errors.
            cmdAverage1.Enabled = False
            cmdAverageSE1.Enabled = True

        Catch ex1 As Exception
            ' The full exception text is logged first. It is then rethrown wrapped, naming the
            ' file in progress, or no name if the failure came before the first file was read.
            Dim cc As New Common.cIOFiles.ErrorLog(ex1.ToString)
            Throw New TypeLoadException("Error. " & If(cFileProperty Is Nothing, "", cFileProperty.FileName) & " - is not valid.", ex1)
        Finally
            ' Set status back to non-busy.
            Try
                ' End is always attempted so the progress dialog closes on success, abort or
                ' error. Any failure inside End is swallowed so it cannot replace an exception
                ' already propagating.
                If Not i1 Is Nothing Then
                    i1.End()
                End If
            Catch ex As Exception
            End Try

        End Try
    End Sub


End Class
