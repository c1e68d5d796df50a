' Compares every unordered pair of files in lstFilesToRun and writes the phenotypes each pair
' shares to a temporary XML file in the application's startup folder. Each file's phenotype
' frequencies are computed once, then matched against each later file. DoSomeWork1 receives a
' progress callback as its status argument and reports elapsed time and the current pair through
' it, so it runs off the UI thread and reaches the file-view combo box only through Invoke. Along
' the way it fills the form's shared fields arrClasesFrequency, arrDissimilarityArray and
' hAccrossAll. Optional Simple Mismatch, Jaccard and Dice results, chosen by checkboxes, are added
' to each pair's element.
Imports System.Text

Partial Public Class frmDataEntryGroup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The status argument must be an IProgressCallback or Nothing, since it is cast before the Try
    ''' and an invalid cast would escape this method.
    ''' </summary>
    Private Sub DoSomeWork1(ByVal status As Object)
        Dim i As Long, j As Long, x As Long, y As Long, r As Long, k As Long
        Dim oFileProperty As Common.clsFileProperty = Nothing, oFilePropertyMain As Common.clsFileProperty
        Dim arrFile As Common.clsFreguency
        ' Every piece of XML output goes to this one path through successive WriteAppend calls, so
        ' the document is complete only once the closing FILES tag has been written.
        Dim tempFileName As String = Application.StartupPath & "\TmpFreq.xml"
        Dim sb As StringBuilder
        Dim sbError As New StringBuilder
        ' One dissimilarity object serves every pair; after each measure its xml property is read
        ' at once, before the next measure runs.
        Dim td As New Common.clsDissimilarity("C:\1D.txt")
        Dim bSuccess As Boolean = True
        ' Records whether file i's own frequencies loaded, so each of its pairs starts from that
        ' state rather than from the previous pair's result.
        Dim bFileSuccess As Boolean = True
        Dim oaccrossAll As clsAccrossAll
        Dim arrFreqString() As String
        Dim dMin As Double
        Dim l As MWA.Progress.IProgressCallback
        l = CType(status, MWA.Progress.IProgressCallback)
        Dim timeStarted As Long
        timeStarted = Date.Now.Ticks
        Dim startTicks As Long
        Dim elapsedTicks As TimeSpan
        Dim title As String
        Dim status_AsString As String
        l = CType(status, MWA.Progress.IProgressCallback)
        Dim tmpT As TimeSpan

        Try
            sb = New StringBuilder
            arrFile = New Common.clsFreguency
            ' The XML declaration and the opening FILES tag go out before any file is processed;
            ' every pair element follows inside FILES.
            sb.Append("<?xml version='1.0' encoding='utf-8'?>").Append(vbCrLf)
            sb.Append("<FILES>").Append(vbCrLf)
            arrFile.WriteAppend(tempFileName, sb.ToString())
            r = lstFilesToRun.Items.Count
            ' Holds one frequency object per listed file, indexed like lstFilesToRun; with no
            ' files the array is empty and the loop below never runs.
            ReDim Preserve arrClasesFrequency(r - 1)
            hAccrossAll = New Hashtable
            oBetweenPopulationDiversity = New Common.clsBetweenPopulationDiversity
            ' The progress range runs from 0 to the file count, and StepTo(i + 1) advances it once
            ' for each pair.
            l.Begin(0, r)
            For i = 0 To r - 1
                Try
                    bSuccess = True
                    oFileProperty = myHT(lstFilesToRun.Items(i))
                    ' A new frequency object is made for file i only; it stays the source for all
                    ' of its pairs, and only cFilePropertyTo is changed for each later file j.
                    arrFile = New Common.clsFreguency
                    arrFile.cFileProperty = oFileProperty
                    arrFrequency = arrFile.runFrequency()
                    arrClasesFrequency(i) = arrFile
                    If i = 0 Then
                        ' Sized once, from the first file's frequency rows. With 4 listed files
                        ' the column upper bound is 4 + 2 + 3 = 9, giving 10 columns.
                        ReDim arrDissimilarityArray(arrFrequency.GetLength(0) - 1, lstFilesToRun.Items.Count + 2 + 3)
                    End If
                Catch ex As Exception
                    bSuccess = False
                    Dim errklog As New Common.cIOFiles.ErrorLog(ex.ToString() & "Sub fGetArraysMoreOneTable")
                End Try
                ' If file i failed to load, bFileSuccess is False, and every pair (i, j) skips its
                ' XML output below.
                bFileSuccess = bSuccess
                Call setValueDataGridsBetweenPopulationDiversity(i, i)
                ' Starting j at i + 1 visits each unordered pair once; with 3 files the pairs are
                ' (0,1), (0,2) and (1,2).
                For j = i + 1 To r - 1
                    oFilePropertyMain = myHT(lstFilesToRun.Items(j))
                    arrFile.cFilePropertyTo = oFilePropertyMain
                    startTicks = Date.Now.Ticks
                    elapsedTicks = New TimeSpan(startTicks - timeStarted)
                    status_AsString = (i + 1) & " " & oFileProperty.FileName & " + " & oFilePropertyMain.FileName & "  Total Minutes  " & OneZeroFormat(CSng(elapsedTicks.TotalMinutes))
                    oCommonFunction.setPanels(i + 1, status_AsString, r - 1, psbp)
                    tmpT = New TimeSpan(Date.Now.Ticks - timeStarted)
                    title = String.Format("Average  Total time: " & tmpT.TotalMinutes.ToString("0.00") & " min.  Performing op: {0}", i + 1)
                    l.SetText(title, oFileProperty.FileName.ToString, oFilePropertyMain.FileName.ToString)
                    l.StepTo(i + 1)
                    Try
                        ' Computes file j's frequencies against file i; a failure here sets
                        ' bSuccess to False for this pair only.
                        arrFrequencyTo = arrFile.runFrequencyTo()
                        arrFrequencySortByFreqPhenoType = arrFile.arrFrequencySortByFreqPhenoType
                    Catch ex As Exception
                        bSuccess = False
                        Dim errklog As New Common.cIOFiles.ErrorLog(ex.ToString() & "Sub fGetArraysMoreOneTable")
                    End Try
                    tmpT = New TimeSpan(Date.Now.Ticks - timeStarted)
                    title = String.Format("Average  Total time: " & tmpT.TotalMinutes.ToString("0.00") & " min.  Performing op: {0}", i + 1)
                    l.SetText(title, oFileProperty.FileName.ToString, oFilePropertyMain.FileName.ToString)
                    Call setValueDataGridsBetweenPopulationDiversity(j, i)
                    tmpT = New TimeSpan(Date.Now.Ticks - timeStarted)
                    title = String.Format("Average  Total time: " & tmpT.TotalMinutes.ToString("0.00") & " min.  Performing op: {0}", i + 1)
                    l.SetText(title, oFileProperty.FileName.ToString, oFilePropertyMain.FileName.ToString)
                    sb = New StringBuilder
                    ' A pair is written only if file i's frequencies exist and both files loaded.
                    ' Otherwise only a column error note is added to sbError.
                    If Not IsNothing(arrFrequency) And bSuccess Then
                        sb.Append("<FILE ").Append("Name = '").Append(oFileProperty.FileName.ToUpper & " + " & oFilePropertyMain.FileName.ToUpper).Append("'>").Append(vbCrLf)
                        sb.Append("<COMMONPHENOTYPES>").Append(vbCrLf)
                        ' Adding to the combo box has to run on the thread that owns the control,
                        ' so Invoke carries the Add call there.
                        cboListFileView.Invoke(New Func(Of Object, Integer)(AddressOf cboListFileView.Items.Add), oFileProperty.FileName.ToUpper & " + " & oFilePropertyMain.FileName.ToUpper)
                        k = 1
                        ' Index 0 of arrFrequency is never compared, so matching begins at the
                        ' second entry.
                        For x = 1 To arrFrequency.Length - 1
                            y = Find(arrFrequency(x).PhenoType, arrFrequencyTo)
                            ' Only a positive index from Find counts as a match; k numbers the
                            ' matched rows from 1 within this pair.
                            If y > 0 Then
                                ' hAccrossAll is filled only from pairs with the first file, so
                                ' its entries hold only phenotypes found in file 0 and in at least
                                ' one other file.
                                If i = 0 Then
                                    If hAccrossAll(arrFrequency(x).PhenoType) Is Nothing Then
                                        ' ReDim with the file count as upper bound gives one slot
                                        ' per file plus one. Slot 0 holds file 0's frequency, and
                                        ' slot j holds the frequency of the file it was paired
                                        ' with.
                                        ReDim arrFreqString(lstFilesToRun.Items.Count)
                                        oaccrossAll = New clsAccrossAll
                                        With oaccrossAll
                                            .ArrFreqPhenoType = arrFreqString
                                            .ArrFreqPhenoType(i) = arrFrequency(x).FreqPhenoType
                                            .ArrFreqPhenoType(j) = arrFrequencyTo(y).FreqPhenoType
                                            .PhenoType = arrFrequency(x).PhenoType
                                            .Octal = arrFrequency(x).Octal
                                            .HexaDecimal = arrFrequency(x).HexaDecimal
                                            .BinaryDecimal = arrFrequency(x).BinaryDecimal
                                            .FreqPhenoType = arrFrequency(x).FreqPhenoType

                                            ' dMin starts as the smaller of the two frequencies
                                            ' and is later lowered by each further matching file.
                                            ' Count records how many files, besides file 0,
                                            ' contained the phenotype.
                                            dMin = Math.Min(arrFrequency(x).FreqPhenoType, arrFrequencyTo(y).FreqPhenoType)
                                            .dMin = dMin
                                            .Count += 1
                                        End With
                                        hAccrossAll.Add(arrFrequency(x).PhenoType, oaccrossAll)
                                    Else
                                        ' The phenotype was already seen in an earlier pair with
                                        ' file 0, so only file j's slot, the running minimum and
                                        ' the count are updated.
                                        oaccrossAll = CType(hAccrossAll(arrFrequency(x).PhenoType), clsAccrossAll)
                                        With oaccrossAll

                                            .ArrFreqPhenoType(j) = arrFrequencyTo(y).FreqPhenoType
                                            dMin = Math.Min(.dMin, arrFrequencyTo(y).FreqPhenoType)
                                            .dMin = dMin
                                            .Count += 1
                                        End With
                                        hAccrossAll(arrFrequency(x).PhenoType) = oaccrossAll
                                    End If
                                End If
                                ' Each common phenotype row is semicolon-separated: row number,
                                ' phenotype, octal, hexadecimal and binary forms, both row counts,
                                ' the smaller row count, then both frequencies formatted by
                                ' OneZeroFormat.
                                sb.Append(k.ToString).Append(";")
                                sb.Append(arrFrequency(x).PhenoType).Append(";")
                                sb.Append(arrFrequency(x).Octal).Append(";")
                                sb.Append(arrFrequency(x).HexaDecimal).Append(";").Append(arrFrequency(x).BinaryDecimal).Append(";")
                                sb.Append(arrFrequency(x).RowCount).Append(";")
                                sb.Append(arrFrequencyTo(y).RowCount).Append(";")
                                sb.Append(Math.Min(arrFrequency(x).RowCount, arrFrequencyTo(y).RowCount)).Append(";")
                                sb.Append(OneZeroFormat(CSng(arrFrequency(x).FreqPhenoType))).Append(";")
                                sb.Append(OneZeroFormat(CSng(arrFrequencyTo(y).FreqPhenoType))).Append(vbCrLf)
                                k += 1
                            End If
                        Next
                        sb.Append("</COMMONPHENOTYPES>").Append(vbCrLf)
                        ' On failure each checked measure adds its name, the column error text and
                        ' both file names to sbError, and contributes nothing to the pair's XML.
                        If ChkSimple.CheckState = CheckState.Checked Then
                            bSuccess = td.SimpleMismatch(arrFrequency, arrFrequencySortByFreqPhenoType)
                            If Not bSuccess Then
                                sbError.Append("Simple Mismatch").Append(vbCrLf)
                                sbError.Append(DIF_COL_ERROR).Append(vbCrLf)
                                sbError.Append(oFileProperty.FileName.ToUpper).Append(vbCrLf)
                                sbError.Append(oFilePropertyMain.FileName.ToUpper).Append(vbCrLf)
                                ' After a failed Simple Mismatch, bSuccess is set back to True
                                ' before the next measure runs.
                                bSuccess = True
                                sb.Append("")
                            Else
                                sb.Append(td.xml)
                            End If
                        End If
                        If ChkJaccard.CheckState = CheckState.Checked Then
                            bSuccess = td.JaccardDissimilarity(arrFrequency, arrFrequencySortByFreqPhenoType)
                            If Not bSuccess Then
                                sbError.Append("Jaccard Dissimilarity").Append(vbCrLf)
                                sbError.Append(DIF_COL_ERROR).Append(vbCrLf)
                                sbError.Append(oFileProperty.FileName.ToUpper).Append(vbCrLf)
                                sbError.Append(oFilePropertyMain.FileName.ToUpper).Append(vbCrLf)
                                sb.Append("")
                            Else
                                sb.Append(td.xml)
                            End If
                        End If
                        If ChkDice.CheckState = CheckState.Checked Then
                            bSuccess = td.DiceDissimilarity(arrFrequency, arrFrequencySortByFreqPhenoType)
                            If Not bSuccess Then
                                sbError.Append("Dice Dissimilarity").Append(vbCrLf)
                                sbError.Append(DIF_COL_ERROR).Append(vbCrLf)
                                sbError.Append(oFileProperty.FileName.ToUpper).Append(vbCrLf)
                                sbError.Append(oFilePropertyMain.FileName.ToUpper).Append(vbCrLf)
                                sb.Append("")
                            Else
                                sb.Append(td.xml)
                            End If
                        End If
                        sb.Append("</FILE>").Append(vbCrLf)
                        ' The whole pair element, from FILE through its closing tag, is built in
                        ' memory and appended in one write.
                        arrFile.WriteAppend(tempFileName, sb.ToString())
                    Else
                        sbError.Append(DIF_COL_ERROR).Append(vbCrLf)
                    End If
                    ' Restores the file-level state, so a failure inside one pair does not
                    ' suppress the later pairs of the same file.
                    bSuccess = bFileSuccess
                    tmpT = New TimeSpan(Date.Now.Ticks - timeStarted)
                    title = String.Format("Average  Total time: " & tmpT.TotalMinutes.ToString("0.00") & " min.  Performing op: {0}", i)
                    l.SetText(title, oFileProperty.FileName.ToString, oFilePropertyMain.FileName.ToString)

                Next
            Next
            ' Reached only if no exception escaped the loops; otherwise the outer handler logs the
            ' error and the closing FILES tag is never written.
            sb = New StringBuilder
            sb.Append("</FILES>").Append(vbCrLf)
            arrFile.WriteAppend(tempFileName, sb.ToString())
        Catch ex As Exception
            Dim errklog As New Common.cIOFiles.ErrorLog(ex.ToString)
        Finally
            ' The callback is closed in every case, even after a failure. Any error from End is
            ' discarded so it cannot replace the original outcome.
            Try
                If Not (l Is Nothing) Then
                    l.End()
                End If
            Catch
            End Try
        End Try
    End Sub

End Class
