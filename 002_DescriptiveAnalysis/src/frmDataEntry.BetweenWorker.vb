' Compares every pair of files listed in lstFilesToRun and writes the results as XML. For each
' file it builds a frequency table, then pairs it with each later file, lists the phenotypes the
' two share and appends one FILE element per pair to TmpFreq.xml in the startup folder. Phenotypes
' that the first file shares with other files are also gathered in hAccrossAll. The checked
' dissimilarity options add Simple Mismatch, Jaccard or Dice output. Progress is reported through
' the IProgressCallback passed as status. Several form-level arrays and tables are overwritten
' along the way.
Imports System.IO

Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

#Region "PRIVATES VARIABLES"

#End Region

    ''' <summary>
    ''' The status argument must implement MWA.Progress.IProgressCallback. Exceptions are logged
    ''' rather than rethrown, and End is called on the callback in every case.
    ''' </summary>
    Private Sub DoSomeWork1(ByVal status As Object)

        Dim i As Long
        Dim j As Long
        Dim k As Long
        Dim l As Long
        Dim obj As Long

        Dim cFilePropertyFrom As Common.clsFileProperty = Nothing
        Dim cFilePropertyTo As Common.clsFileProperty
        ' The XML is built in pieces and appended to this file. The header goes first, one FILE
        ' element follows per pair, and the closing tag comes last, so the append order matters.
        Dim xmlFile As String = Application.StartupPath & "\TmpFreq.xml"

        Dim strXML As Text.StringBuilder
        Dim sErrorLog As Text.StringBuilder = New Text.StringBuilder
        Dim cDissimilarity As Common.clsDissimilarity = New Common.clsDissimilarity("C:\1D.txt")
        Dim bCanContinue As Boolean = True
        Dim bFileCanContinue As Boolean
        Dim oClsAccrossAll As clsAccrossAll
        Dim cFreguency As Common.clsFreguency
        Dim ArrAux() As String
        Dim y As Double
        Dim Loop_time As Long, lCommonPhenotypeNumber As Long

        Dim timeDiff As TimeSpan
        Dim str As String
        Dim objPrBarProgressCallBack As MWA.Progress.IProgressCallback = status
        objPrBarProgressCallBack = status
        Dim new_time As Long = DateTime.Now.Ticks
        Try
            strXML = New Text.StringBuilder
            cFreguency = New Common.clsFreguency

            ' Only the opening of the root element is written here; the matching </FILES> is
            ' appended after both loops finish.
            strXML.Append("<?xml version='1.0' encoding='utf-8'?>").Append(vbCrLf)
            strXML.Append("<FILES>").Append(vbCrLf)
            Call cFreguency.WriteAppend(xmlFile, strXML.ToString)

            ' With l files the loops visit l*(l-1)/2 pairs; for 4 files that is
            ' (0,1),(0,2),(0,3),(1,2),(1,3),(2,3), six in all.
            l = lstFilesToRun.Items.Count
            ' arrClasesFrequency keeps one clsFreguency per file, indexed like lstFilesToRun.
            ReDim Preserve arrClasesFrequency(l - 1)
            ' hAccrossAll is rebuilt on every run, so phenotypes from an earlier run do not carry
            ' over.
            hAccrossAll = New Hashtable
            Me.oBetweenPopulationDiversity = New Common.clsBetweenPopulationDiversity

            objPrBarProgressCallBack.Begin(0, l)

            For j = 0 To l - 1
                Try
                    bCanContinue = True
                    ' myHT maps each list entry to its clsFileProperty; the from-file for all of
                    ' this file's pairs is fixed here.
                    cFilePropertyFrom = myHT.Item(lstFilesToRun.Items.Item(j))
                    cFreguency = New Common.clsFreguency
                    cFreguency.cFileProperty = cFilePropertyFrom
                    arrFrequency = cFreguency.runFrequency
                    arrClasesFrequency(j) = cFreguency

                    ' The dissimilarity array is sized once, from the first file's table: one row
                    ' per entry, and columns with upper bound count+5. For 4 files that gives 10
                    ' columns.
                    If j = 0 Then
                        ReDim arrDissimilarityArray(arrFrequency.GetLength(0) - 1, Me.lstFilesToRun.Items.Count + 2 + 3)
                    End If
                Catch ex As Exception
                    ' False suppresses this file's pair blocks below, since arrFrequency still
                    ' holds the previous file's table.
                    bCanContinue = False
                    Dim errorLog = New Common.cIOFiles.ErrorLog(ex.ToString & "Sub fGetArraysMoreOneTable")
                End Try
                ' The per-file outcome is saved so it can be restored after each pair; a failure
                ' on one to-file then does not suppress the later pairs.
                bFileCanContinue = bCanContinue
                Me.setValueDataGridsBetweenPopulationDiversity(j, j)
                ' Only later files are paired, so each unordered pair is processed once and no
                ' file is paired with itself.
                For k = j + 1 To l - 1
                    cFilePropertyTo = myHT.Item(lstFilesToRun.Items.Item(k))
                    ' The same clsFreguency keeps the from-file's state; setting cFilePropertyTo
                    ' before runFrequencyTo selects which file is compared against it.
                    cFreguency.cFilePropertyTo = cFilePropertyTo

                    Loop_time = DateTime.Now.Ticks
                    ' Elapsed time is measured from new_time, taken when the method started, so
                    ' the shown minutes are cumulative for the whole run.
                    timeDiff = New TimeSpan(Loop_time - new_time)
                    str = j + 1 & " " & cFilePropertyFrom.FileName & " + " & cFilePropertyTo.FileName & "  " _
                          & "Total Minutes  " & OneZeroFormat(timeDiff.TotalMinutes)

                    Call oCommonFunction.setPanels(j + 1, str, l - 1, psbp)
                    timeDiff = New TimeSpan(DateTime.Now.Ticks - new_time)
                    str = String.Format("Average  Total time: " & timeDiff.TotalMinutes.ToString("0.00") & " min.  Performing op: {0}", j + 1)

                    objPrBarProgressCallBack.SetText(str, cFilePropertyFrom.FileName.ToString, cFilePropertyTo.FileName.ToString)

                    objPrBarProgressCallBack.StepTo(j + 1)

                    Try
                        ' arrFrequencyTo and the table sorted by phenotype frequency both come
                        ' from the current from/to pair and are used by the dissimilarity calls
                        ' below.
                        arrFrequencyTo = cFreguency.runFrequencyTo

                        arrFrequencySortByFreqPhenoType = cFreguency.arrFrequencySortByFreqPhenoType
                    Catch ex As Exception
                        bCanContinue = False
                        Dim errorLog = New Common.cIOFiles.ErrorLog(ex.ToString & "Sub fGetArraysMoreOneTable")
                    End Try

                    timeDiff = New TimeSpan(DateTime.Now.Ticks - new_time)
                    str = String.Format("Average  Total time: " & timeDiff.TotalMinutes.ToString("0.00") & " min.  Performing op: {0}", j + 1)

                    objPrBarProgressCallBack.SetText(str, cFilePropertyFrom.FileName.ToString, cFilePropertyTo.FileName.ToString)

                    Me.setValueDataGridsBetweenPopulationDiversity(k, j)

                    timeDiff = New TimeSpan(DateTime.Now.Ticks - new_time)
                    str = String.Format("Average  Total time: " & timeDiff.TotalMinutes.ToString("0.00") & " min.  Performing op: {0}", j + 1)

                    objPrBarProgressCallBack.SetText(str, cFilePropertyFrom.FileName.ToString, cFilePropertyTo.FileName.ToString)
                    strXML = New Text.StringBuilder
                    ' The pair is written only if the from-table exists and neither the from-file
                    ' nor this to-file failed.
                    If Not IsNothing(arrFrequency) And bCanContinue Then

                        ' The pair name is XML-escaped because file names can hold characters such
                        ' as ' or &.
                        strXML.Append("<FILE ").Append("Name = '").Append(Security.SecurityElement.Escape(cFilePropertyFrom.FileName.ToUpper & " + " & cFilePropertyTo.FileName.ToUpper)).Append("'>").Append(vbCrLf)

                        strXML.Append("<COMMONPHENOTYPES>").Append(vbCrLf)

                        ' The 1-based running number of common phenotypes written for the pair.
                        lCommonPhenotypeNumber = 1

                        ' Index 0 of the frequency table is skipped, and a Find result of 0 counts
                        ' as no match, so entry 0 is never treated as a phenotype.
                        For i = 1 To arrFrequency.Length - 1
                            obj = Find(arrFrequency(i).PhenoType, arrFrequencyTo)

                            If obj > 0 Then
                                ' hAccrossAll is filled only while the first file is the
                                ' from-file, so it holds phenotypes of file 0 that also occur in
                                ' at least one other file.
                                If j = 0 Then
                                    If hAccrossAll.Item(arrFrequency(i).PhenoType) Is Nothing Then

                                        ' ReDim with upper bound Count gives Count+1 slots. With 4
                                        ' files that is indexes 0 to 4, and slot j or k holds each
                                        ' file's frequency.
                                        ReDim ArrAux(lstFilesToRun.Items.Count)

                                        oClsAccrossAll = New clsAccrossAll

                                        With oClsAccrossAll

                                            .ArrFreqPhenoType = ArrAux

                                            .ArrFreqPhenoType(j) = CStr(arrFrequency(i).FreqPhenoType)
                                            .ArrFreqPhenoType(k) = CStr(arrFrequencyTo(obj).FreqPhenoType)

                                            .PhenoType = arrFrequency(i).PhenoType

                                            .Octal = arrFrequency(i).Octal
                                            .ReverseOctal = arrFrequency(i).ReverseOctal
                                            .HexaDecimal = arrFrequency(i).HexaDecimal
                                            .BinaryDecimal = arrFrequency(i).BinaryDecimal

                                            .FreqPhenoType = CStr(arrFrequency(i).FreqPhenoType)

                                            ' dMin starts as the smaller of the two frequencies.
                                            ' Later matches lower it further, so with 0.4, 0.3 and
                                            ' 0.2 it ends at 0.2.
                                            y = Math.Min(arrFrequency(i).FreqPhenoType, arrFrequencyTo(obj).FreqPhenoType)
                                            .dMin = y
                                            ' Count goes up once per later file sharing the
                                            ' phenotype; a match in files 1 and 3 gives 2.
                                            .Count += 1
                                        End With
                                        hAccrossAll.Add(arrFrequency(i).PhenoType, oClsAccrossAll)
                                    Else
                                        ' On later matches only the to-file's slot, the minimum
                                        ' and the count change; file 0's data stays as first
                                        ' stored.
                                        oClsAccrossAll = hAccrossAll.Item(arrFrequency(i).PhenoType)
                                        With oClsAccrossAll
                                            .ArrFreqPhenoType(k) = CStr(arrFrequencyTo(obj).FreqPhenoType)

                                            y = Math.Min(.dMin, arrFrequencyTo(obj).FreqPhenoType)
                                            .dMin = y
                                            .Count += 1
                                        End With
                                        hAccrossAll.Item(arrFrequency(i).PhenoType) = oClsAccrossAll
                                    End If

                                End If

                                ' Each common phenotype becomes one semicolon-separated line:
                                ' running number, phenotype, four encodings, both row counts,
                                ' their minimum, then both frequencies.
                                strXML.Append(lCommonPhenotypeNumber.ToString).Append(";")
                                strXML.Append(arrFrequency(i).PhenoType).Append(";")

                                strXML.Append(arrFrequency(i).Octal).Append(";")
                                strXML.Append(arrFrequency(i).ReverseOctal).Append(";")
                                strXML.Append(arrFrequency(i).HexaDecimal).Append(";").Append(arrFrequency(i).BinaryDecimal).Append(";")

                                strXML.Append(arrFrequency(i).RowCount).Append(";")
                                strXML.Append(arrFrequencyTo(obj).RowCount).Append(";")
                                ' The smaller row count is the shared count, so 12 and 7 rows give
                                ' 7.
                                strXML.Append(Math.Min(arrFrequency(i).RowCount, arrFrequencyTo(obj).RowCount)).Append(";")

                                strXML.Append(OneZeroFormat(arrFrequency(i).FreqPhenoType)).Append(";")
                                strXML.Append(OneZeroFormat(arrFrequencyTo(obj).FreqPhenoType)).Append(vbCrLf)

                                lCommonPhenotypeNumber += 1
                            End If
                        Next

                        strXML.Append("</COMMONPHENOTYPES>").Append(vbCrLf)
                        ' Each checked measure is computed on the same pair of tables. A failing
                        ' measure adds its name, both file names and DIF_COL_ERROR to sErrorLog
                        ' and writes no output; otherwise its XML goes into this FILE element.
                        If Me.ChkSimple.CheckState = CheckState.Checked Then
                            bCanContinue = cDissimilarity.SimpleMismatch(arrFrequency, arrFrequencySortByFreqPhenoType)
                            If Not bCanContinue Then
                                sErrorLog.Append("Simple Mismatch").Append(vbCrLf)
                                sErrorLog.Append(DIF_COL_ERROR).Append(vbCrLf)
                                sErrorLog.Append(cFilePropertyFrom.FileName.ToUpper).Append(vbCrLf)
                                sErrorLog.Append(cFilePropertyTo.FileName.ToUpper).Append(vbCrLf)

                                ' The flag is reset after a Simple Mismatch failure so the
                                ' measures that follow are not affected.
                                bCanContinue = True

                                strXML.Append("")
                            Else
                                strXML.Append(cDissimilarity.xml)
                            End If
                        End If
                        ' A Jaccard failure leaves bCanContinue False, but Dice below still runs
                        ' because it does not test the flag.
                        If Me.ChkJaccard.CheckState = CheckState.Checked Then
                            bCanContinue = cDissimilarity.JaccardDissimilarity(arrFrequency, arrFrequencySortByFreqPhenoType)

                            If Not bCanContinue Then
                                sErrorLog.Append("Jaccard Dissimilarity").Append(vbCrLf)
                                sErrorLog.Append(DIF_COL_ERROR).Append(vbCrLf)
                                sErrorLog.Append(cFilePropertyFrom.FileName.ToUpper).Append(vbCrLf)
                                sErrorLog.Append(cFilePropertyTo.FileName.ToUpper).Append(vbCrLf)
                                strXML.Append("")
                            Else
                                strXML.Append(cDissimilarity.xml)
                            End If
                        End If

                        If Me.ChkDice.CheckState = CheckState.Checked Then
                            bCanContinue = cDissimilarity.DiceDissimilarity(arrFrequency, arrFrequencySortByFreqPhenoType)

                            If Not bCanContinue Then
                                sErrorLog.Append("Dice Dissimilarity").Append(vbCrLf)
                                sErrorLog.Append(DIF_COL_ERROR).Append(vbCrLf)
                                sErrorLog.Append(cFilePropertyFrom.FileName.ToUpper).Append(vbCrLf)
                                sErrorLog.Append(cFilePropertyTo.FileName.ToUpper).Append(vbCrLf)
                                strXML.Append("")
                            Else
                                strXML.Append(cDissimilarity.xml)
                            End If

                        End If

                        ' The pair's whole element is appended in one write, after all of its
                        ' content is built.
                        strXML.Append("</FILE>").Append(vbCrLf)
                        cFreguency.WriteAppend(xmlFile, strXML.ToString)
                    Else
                        ' Skipped pairs leave no FILE element, only an entry in sErrorLog.
                        sErrorLog.Append(DIF_COL_ERROR).Append(vbCrLf)
                    End If
                    ' This restores the from-file's outcome, so the next to-file starts from it
                    ' rather than from this pair's result.
                    bCanContinue = bFileCanContinue

                    timeDiff = New TimeSpan(DateTime.Now.Ticks - new_time)
                    str = String.Format("Average  Total time: " & timeDiff.TotalMinutes.ToString("0.00") & " min.  Performing op: {0}", j)
                    objPrBarProgressCallBack.SetText(str, cFilePropertyFrom.FileName.ToString, cFilePropertyTo.FileName.ToString)

                Next
            Next

            ' Closing the root element completes the XML document; it is appended through
            ' whichever clsFreguency instance was created last.
            strXML = New Text.StringBuilder
            strXML.Append("</FILES>").Append(vbCrLf)
            cFreguency.WriteAppend(xmlFile, strXML.ToString)
        Catch ex As Exception
            Dim errorLog = New Common.cIOFiles.ErrorLog(ex.ToString)

        Finally
            ' Errors raised while ending the progress display are swallowed so they cannot replace
            ' an exception already logged.
            Try
                If objPrBarProgressCallBack IsNot Nothing Then
                    objPrBarProgressCallBack.End()
                End If
            Catch

            End Try

        End Try
    End Sub

End Class
