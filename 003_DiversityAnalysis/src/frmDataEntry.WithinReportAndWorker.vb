' Writes a tab-separated text report of averaged frequency and diversity results and computes
' those results beforehand. DoSomeWork fills arrClasesFrequencyAverage with one
' clsFrequencyAverage per entry of lstFilesToRun. SaveToFileMatrixOne later reads that array by
' the same index and writes its sections in a fixed order: per-file phenotype and virulence
' tables, a virulence frequency table across files, association and correlation matrices,
' diversity parameters, and finally the file comment grid. The first block goes through WriteFile
' and every later block through AppendToFile, so sections appear in the order they are built.
' Averaged values are printed as average, the Chr(177) character, then SD, each formatted by
' OneZeroFormat.
Imports System.Text
Imports System.IO
Imports System.Runtime.InteropServices

Imports Common
Imports Common.cConstants
Imports Common.cIOFiles
Imports Common.cIOFiles.Exceptions

Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

#Region "frequensAverage"


#End Region


    ''' <summary>
    ''' Writes the whole report for the current batch. It expects arrClasesFrequencyAverage to hold
    ''' one filled entry for each item of lstFilesToRun, at the same index, as DoSomeWork leaves it.
    ''' An empty slot fails at its first property read.
    ''' </summary>
    Private Sub SaveToFileMatrixOne()
        Dim i, j As Integer
        ' Fifteen row buffers for the diversity section. Index 0 collects file names and indexes 1
        ' to 14 each collect one parameter across all files, so that table is built column by
        ' column and joined row by row at the end.
        Dim sbDataBuff(14) As System.Text.StringBuilder
        Dim sbDataFrequence As System.Text.StringBuilder
        Dim sbVirulenceFreguency As System.Text.StringBuilder
        Dim sbComparisonOfDiff As System.Text.StringBuilder
        Dim count As Integer
        Dim DiversityParameters As clsDiversityParametersAverage
        Dim DiversityParametersSD As clsDiversityParametersAverage
        Dim oFrequency As clsFrequencyAverage
        Dim OFreguency As New clsFreguency
        Dim arrFrequency() As clsFreqMatrixOne
        Dim hFreqMatrixOneAverage As Hashtable
        Dim n As Integer
        Dim objphenoType As clsFreqMatrixOne
        Dim arrComparisonOfDiff As System.Array
        Dim arrComparisonOfDiffToWrite As System.Array
        Dim oIOFile As clsIOFiles
        Dim Refstr() As String

        ' The report path comes from lblSaveToFile.Text. writeToFileValuesFromDataGrid reads the
        ' same label, so all sections land in one file.
        oIOFile = New clsIOFiles(lblSaveToFile.Text)
        With oIOFile
            ' The opening message is the only block written with WriteFile, and every later
            ' section is added with AppendToFile, so this call has to come first.
            .Xml = vbCrLf & oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105760", " ") & vbCrLf & vbCrLf
            .WriteFile()
        End With

        'vc
        count = Me.lstFilesToRun.Items.Count - 1
        ' Makes one pass per file to run and builds two buffers. sbDataFrequence holds the
        ' phenotype table and sbVirulenceFreguency holds the VC/RVC/U table. The second buffer is
        ' appended to the first, so each file's block goes out in a single AppendToFile call.
        For i = 0 To count
            sbDataFrequence = New System.Text.StringBuilder
            sbVirulenceFreguency = New System.Text.StringBuilder

            Dim oTempMessages As clsMessages
            oTempMessages = oMessages
            sbVirulenceFreguency.Append(vbCrLf)
            sbVirulenceFreguency.Append(oTempMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M112600", Me.lblVirulenceComplexity.Text)).Append(vbCrLf)
            sbVirulenceFreguency.Append(vbCrLf)
            sbVirulenceFreguency.Append(oTempMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115396", Me.GroupBox4.Text)).Append(vbCrLf)
            sbVirulenceFreguency.Append(vbCrLf)
            sbVirulenceFreguency.Append(oTempMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115260", "Phenotype")).Append(ControlChars.Tab)
            sbVirulenceFreguency.Append(oTempMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115270", "Binary pattern")).Append(ControlChars.Tab)
            sbVirulenceFreguency.Append(oTempMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115280", "VC")).Append(ControlChars.Tab)
            sbVirulenceFreguency.Append(oTempMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115290", "RVC")).Append(ControlChars.Tab)
            sbVirulenceFreguency.Append(oTempMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115300", "U")).Append(ControlChars.Tab).Append(vbCrLf)
            Dim strphen As String
            ' strphen is the prefix of every row label in both tables of this pass. It is followed
            ' by the running number n.
            strphen = oTempMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115310", "ph")
            oTempMessages = Nothing

            ' Takes the per-file results that DoSomeWork computed at the same index i.
            oFrequency = arrClasesFrequencyAverage(i)
            OFreguency = oFrequency.OFreguency
            arrFrequency = oFrequency.arrFrequency
            hFreqMatrixOneAverage = oFrequency.hFreqMatrixOneAverage

            With sbDataFrequence
                .Append(arrClasesFrequencyAverage(i).cFileProperty.FileName).Append(vbCrLf)
                .Append(vbCrLf)
                .Append(TabFrequ.TabPages(1).Text).Append(vbCrLf)
                .Append(vbCrLf)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115320", "Freguency of phenotypes")).Append(vbCrLf)
                .Append(vbCrLf)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113000", "Phenotype")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113100", "Binary pattern")).Append(ControlChars.Tab)

                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113200", "Octal")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113450", "ReverseOctal")).Append(ControlChars.Tab)

                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113300", "HexaDecimal")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113400", "BinaryDecimal")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113500", "FreqPhenoType")).Append(ControlChars.Tab)

                .Append(vbCrLf)
            End With

            ' n numbers rows from 1. Because j also starts at 1 and both advance together, n
            ' always equals j, and element 0 of arrFrequency is never written.
            n = 1
            For j = 1 To arrFrequency.Length - 1
                ' The arrFrequency entry supplies only the phenotype key. The patterns and the
                ' averaged frequency come from hFreqMatrixOneAverage under that key, so every key
                ' must be present there: Hashtable.Item returns Nothing for a missing key, and the
                ' next lines would then fail.
                objphenoType = hFreqMatrixOneAverage.Item(arrFrequency(j).PhenoType)
                With sbDataFrequence
                    .Append(strphen).Append(n).Append(ControlChars.Tab)
                    .Append(objphenoType.PhenoType).Append(ControlChars.Tab)
                    .Append(objphenoType.Octal).Append(ControlChars.Tab)
                    .Append(objphenoType.ReverseOctal).Append(ControlChars.Tab)
                    .Append(objphenoType.HexaDecimal).Append(ControlChars.Tab)
                    .Append(objphenoType.BinaryDecimal).Append(ControlChars.Tab)
                    ' Frequency is written as average, Chr(177), SD with no spaces in between. The
                    ' later cross-file tables put a space on each side of the separator.
                    .Append(Me.OneZeroFormat(objphenoType.FreqPhenoType)).Append(Microsoft.VisualBasic.Chr(177)).Append(Me.OneZeroFormat(objphenoType.SdFreqPhenoType))
                    .Append(vbCrLf)
                End With

                ' Uses the same row label as the phenotype table and the phenotype key itself,
                ' with VC, RVC and U read directly from the arrFrequency entry rather than from
                ' the hashtable.
                With sbVirulenceFreguency
                    .Append(strphen).Append(n).Append(ControlChars.Tab)
                    .Append(arrFrequency(j).PhenoType).Append(ControlChars.Tab)
                    .Append(Me.OneZeroFormat(arrFrequency(j).VC)).Append(ControlChars.Tab)
                    .Append(Me.OneZeroFormat(arrFrequency(j).RVC)).Append(ControlChars.Tab)
                    .Append(Me.OneZeroFormat(arrFrequency(j).U)).Append(ControlChars.Tab).Append(vbCrLf)
                End With
                n = n + 1
            Next
            sbDataFrequence.Append(vbCrLf).Append(vbCrLf)

            '---------------------------------------------------------------------------------
            'total pheno type
            With sbVirulenceFreguency
                ' The first two total rows come from OFreguency and are single values per column.
                ' The block below adds the resampled totals from oFrequency as average and SD
                ' pairs.
                .Append(vbCrLf).Append(vbCrLf)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115330", "Total phenotypes ")).Append(ControlChars.Tab)
                .Append(Me.OneZeroFormat(OFreguency.VCTotalPhenoType)).Append(ControlChars.Tab)
                .Append(Me.OneZeroFormat(OFreguency.RVCTotalPhenoType)).Append(ControlChars.Tab)
                .Append(Me.OneZeroFormat(OFreguency.UTotalPhenoType)).Append(ControlChars.Tab)
                .Append(vbCrLf)

                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115340", "Total Individuals ")).Append(ControlChars.Tab)
                .Append(Me.OneZeroFormat(OFreguency.VCTotalIndividuals)).Append(ControlChars.Tab)
                .Append(Me.OneZeroFormat(OFreguency.RVCTotalIndividuals)).Append(ControlChars.Tab)
                .Append(Me.OneZeroFormat(OFreguency.UTotalIndividuals)).Append(vbCrLf).Append(vbCrLf)

                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115395", Me.GroupBoxResampledData.Text)).Append(vbCrLf)
                .Append(vbCrLf)
                '-----------------------------------------------------------------------------------
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115350", "VC")).Append(ControlChars.Tab).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115360", "RVC")).Append(ControlChars.Tab).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115370", "U")).Append(vbCrLf)

                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115380", "Total phenotypes")).Append(ControlChars.Tab)
                .Append(Me.OneZeroFormat(oFrequency.VCTotalPhenoTypeAverage)).Append(Microsoft.VisualBasic.Chr(177)).Append(Me.OneZeroFormat(oFrequency.VCTotalPhenoTypeSd)).Append(ControlChars.Tab)
                .Append(Me.OneZeroFormat(oFrequency.RVCTotalPhenoTypeAverage)).Append(Microsoft.VisualBasic.Chr(177)).Append(Me.OneZeroFormat(oFrequency.RVCTotalPhenoTypeSd)).Append(ControlChars.Tab)
                .Append(Me.OneZeroFormat(oFrequency.UTotalPhenoTypeAverage)).Append(Microsoft.VisualBasic.Chr(177)).Append(Me.OneZeroFormat(oFrequency.UTotalPhenoTypeSd)).Append(vbCrLf)


                'vcTotInd
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115390", "Total Individuals")).Append(ControlChars.Tab)
                .Append(Me.OneZeroFormat(oFrequency.VCTotalIndividualsAverage)).Append(Microsoft.VisualBasic.Chr(177)).Append(Me.OneZeroFormat(oFrequency.VCTotalIndividualsSd)).Append(ControlChars.Tab)
                .Append(Me.OneZeroFormat(oFrequency.RVCTotalIndividualsAverage)).Append(Microsoft.VisualBasic.Chr(177)).Append(Me.OneZeroFormat(oFrequency.RVCTotalIndividualsSd)).Append(ControlChars.Tab)
                .Append(Me.OneZeroFormat(oFrequency.UTotalIndividualsAverage)).Append(Microsoft.VisualBasic.Chr(177)).Append(Me.OneZeroFormat(oFrequency.UTotalIndividualsSd)).Append(vbCrLf)
            End With
            ' Puts the virulence table under the phenotype table so the file's whole block is
            ' written at once.
            sbDataFrequence.Append(sbVirulenceFreguency.ToString).Append(vbCrLf)

            sbDataFrequence.Append(vbCrLf).Append(vbCrLf)
            'end of VC

            With oIOFile
                ' Each file's block is appended as soon as it is complete, so the report lists
                ' files in lstFilesToRun order.
                .Xml = sbDataFrequence.ToString
                .AppendToFile()
            End With
        Next

        'virulence frequency average        

        sbVirulenceFreguency = New System.Text.StringBuilder
        With sbVirulenceFreguency
            ' Column names come from the file path of the first item in cboListFileView, split on
            ' commas. Refstr(0) is a leading column and is skipped in the rows below, so Refstr(i)
            ' names virulence element i-1. Refstr is reused later as the header for the comparison
            ' matrices.
            Refstr = Split(oCommonFunction.getColomnName(myHT(cboListFileView.Items(0)).FilePath), ",")
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115400", "Virulence Freguency ")).Append(vbCrLf)
            .Append(vbCrLf)
            .Append(ControlChars.Tab).Append(ControlChars.Tab)
            ' Writes one numbered column heading per file, each followed by two tabs like the file
            ' name row below it.
            For j = 0 To (arrClasesFrequencyAverage.Length - 1)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115420", "P") & CStr(j + 1)).Append(ControlChars.Tab).Append(ControlChars.Tab)
            Next
            .Append(vbCrLf)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115430", "File name")).Append(ControlChars.Tab)
            For j = 0 To (arrClasesFrequencyAverage.Length - 1)
                .Append(arrClasesFrequencyAverage(j).cFileProperty.FileName).Append(ControlChars.Tab).Append(ControlChars.Tab)
            Next
            .Append(vbCrLf)
            ' One row per column name from index 1. For example, with four names, rows i = 1..3
            ' read elements 0..2 of each file's VirulenceFregAverageArray and
            ' VirulenceFregAverageSD.
            For i = 1 To Refstr.Length - 1
                .Append(Refstr(i)).Append(ControlChars.Tab).Append(ControlChars.Tab)
                ' Runs over myHT.Count entries while indexing arrClasesFrequencyAverage by j, so
                ' myHT must not hold more entries than that array.
                For j = 0 To myHT.Count - 1
                    With arrClasesFrequencyAverage(j)
                        ' The form-level arrays arrVirulenceFreguencyAverage and
                        ' arrVirulenceFreguencyAverageSd are overwritten on every pass, and after
                        ' this loop they hold the last file's arrays.
                        arrVirulenceFreguencyAverage = .VirulenceFregAverageArray
                        arrVirulenceFreguencyAverageSd = .VirulenceFregAverageSD
                    End With
                    .Append(OneZeroFormat(arrVirulenceFreguencyAverage(i - 1)) & " " & Chr(177) & " " & OneZeroFormat(arrVirulenceFreguencyAverageSd(i - 1))).Append(ControlChars.Tab)
                Next
                .Append(vbCrLf)
            Next
        End With
        'end of virulence frequency average

        With oIOFile
            .Xml = sbVirulenceFreguency.ToString
            .AppendToFile()
        End With

        sbComparisonOfDiff = New System.Text.StringBuilder
        'Association and correlation

        With sbComparisonOfDiff
            .Append(vbCrLf)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115090", Me.GroupComparisonOfDiff.Text)).Append(vbCrLf)
            .Append(vbCrLf)
        End With
        ' Writes four blocks per file: association average, association SD, correlation average,
        ' and correlation SD. Each block is appended to the report as soon as it is built, and a
        ' new builder is started for the next one.
        For i = 0 To count
            With arrClasesFrequencyAverage(i)
                arrComparisonOfDiff = .ComparisonOfDiffAssociationAverage
                arrComparisonOfDiffToWrite = .ComparisonOfDiffAssociationSD
            End With
            With sbComparisonOfDiff
                .Append(arrClasesFrequencyAverage(i).cFileProperty.FileName).Append(vbCrLf)
                .Append(vbCrLf)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115100", Me.lblAssociation.Text)).Append(vbCrLf)
                .Append(vbCrLf)

                ' Refstr(0) is replaced with a caption that getComparisonOfDifferentials prints in
                ' the header corner. The remaining entries name the columns and rows, so Refstr
                ' needs one more entry than the matrix has columns. The virulence table only read
                ' entries from index 1, so changing index 0 here leaves it unaffected.
                Refstr(0) = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106500", "M106500")
                .Append(Me.getComparisonOfDifferentials(arrComparisonOfDiff, Refstr))
            End With
            With oIOFile
                .Xml = sbComparisonOfDiff.ToString
                .AppendToFile()
            End With

            sbComparisonOfDiff = New System.Text.StringBuilder

            With sbComparisonOfDiff
                .Append(vbCrLf)
                ' Swaps the corner caption for the SD variant before printing the SD matrix with
                ' the same row and column names.
                Refstr(0) = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106510", "M106510")
                .Append(Me.getComparisonOfDifferentialsSD(arrComparisonOfDiffToWrite, Refstr))
            End With
            With oIOFile
                .Xml = sbComparisonOfDiff.ToString
                .AppendToFile()
            End With

            sbComparisonOfDiff = New System.Text.StringBuilder

            With arrClasesFrequencyAverage(i)
                arrComparisonOfDiff = .ComparisonOfDiffCorrelationAverage
                arrComparisonOfDiffToWrite = .ComparisonOfDiffCorrelationSD
            End With
            With sbComparisonOfDiff
                .Append(vbCrLf)
                .Append(arrClasesFrequencyAverage(i).cFileProperty.FileName).Append(vbCrLf)
                .Append(vbCrLf)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115110", Me.lblCorrelation.Text)).Append(vbCrLf)
                .Append(vbCrLf)

                ' Resets the corner caption to the average text, because the SD block above
                ' replaced it.
                Refstr(0) = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106500", "M106500")
                .Append(Me.getComparisonOfDifferentials(arrComparisonOfDiff, Refstr))
            End With
            With oIOFile
                .Xml = sbComparisonOfDiff.ToString
                .AppendToFile()
            End With

            sbComparisonOfDiff = New System.Text.StringBuilder

            With sbComparisonOfDiff
                .Append(vbCrLf)
                ' Switches the caption back to the SD text for the correlation SD matrix. This
                ' block also ends with a blank line before the next file.
                Refstr(0) = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106510", "M106510")
                .Append(Me.getComparisonOfDifferentialsSD(arrComparisonOfDiffToWrite, Refstr))
                .Append(vbCrLf)
            End With
            With oIOFile
                .Xml = sbComparisonOfDiff.ToString
                .AppendToFile()
            End With

            sbComparisonOfDiff = New System.Text.StringBuilder
        Next
        'end of Association and correlation

        'diversity parameters
        sbComparisonOfDiff = New System.Text.StringBuilder
        With sbComparisonOfDiff
            .Append(vbCrLf)
            ' The diversity section is titled with the text of tab page index 4.
            .Append(Me.TabFrequ.TabPages(4).Text).Append(vbCrLf)
            .Append(vbCrLf)
        End With

        For j = 0 To 14
            sbDataBuff(j) = New System.Text.StringBuilder
        Next

        ' Each file adds one column to all fifteen buffers: its name to buffer 0, and average ± SD
        ' for each parameter to buffers 1 to 14. This order must match arrDiversityParametersName,
        ' which labels the rows by the same index.
        For i = 0 To arrClasesFrequencyAverage.Length - 1
            With arrClasesFrequencyAverage(i)
                DiversityParameters = .DiversityParametersAverage
                DiversityParametersSD = .DiversityParametersAverageSD

                sbDataBuff(0).Append(.cFileProperty.FileName).Append(ControlChars.Tab).Append(ControlChars.Tab)
            End With

            With DiversityParameters
                sbDataBuff(1).Append(Me.OneZeroFormat(.NeiDiversity) & " " & Microsoft.VisualBasic.Chr(177) & " " & _
                                Me.OneZeroFormat(DiversityParametersSD.NeiDiversity)).Append(ControlChars.Tab)
                sbDataBuff(2).Append(Me.OneZeroFormat(.Simpson) & " " & Microsoft.VisualBasic.Chr(177) & " " & _
                                Me.OneZeroFormat(DiversityParametersSD.Simpson)).Append(ControlChars.Tab)
                sbDataBuff(3).Append(Me.OneZeroFormat(.NorShannon) & " " & Microsoft.VisualBasic.Chr(177) & " " & _
                                Me.OneZeroFormat(DiversityParametersSD.NorShannon)).Append(ControlChars.Tab)
                sbDataBuff(4).Append(Me.OneZeroFormat(.ObdefenDiversity) & " " & Microsoft.VisualBasic.Chr(177) & " " & _
                                Me.OneZeroFormat(DiversityParametersSD.ObdefenDiversity)).Append(ControlChars.Tab)
                sbDataBuff(5).Append(Me.OneZeroFormat(.StoddartIndex) & " " & Microsoft.VisualBasic.Chr(177) & " " & _
                                Me.OneZeroFormat(DiversityParametersSD.StoddartIndex)).Append(ControlChars.Tab)
                sbDataBuff(6).Append(Me.OneZeroFormat(.Shannon) & " " & Microsoft.VisualBasic.Chr(177) & " " & _
                                Me.OneZeroFormat(DiversityParametersSD.Shannon)).Append(ControlChars.Tab)
                sbDataBuff(7).Append(Me.OneZeroFormat(.Evenness) & " " & Microsoft.VisualBasic.Chr(177) & " " & _
                                Me.OneZeroFormat(DiversityParametersSD.Evenness)).Append(ControlChars.Tab)
                sbDataBuff(8).Append(Me.OneZeroFormat(.GleasonIndex) & " " & Microsoft.VisualBasic.Chr(177) & " " & _
                                Me.OneZeroFormat(DiversityParametersSD.GleasonIndex)).Append(ControlChars.Tab)
                sbDataBuff(9).Append(Me.OneZeroFormat(.ADWSimpleMismatch) & " " & Microsoft.VisualBasic.Chr(177) & " " & _
                                Me.OneZeroFormat(DiversityParametersSD.ADWSimpleMismatch)).Append(ControlChars.Tab)
                sbDataBuff(10).Append(Me.OneZeroFormat(.ADWJaccardDissimilarity) & " " & Microsoft.VisualBasic.Chr(177) & " " & _
                                Me.OneZeroFormat(DiversityParametersSD.ADWJaccardDissimilarity)).Append(ControlChars.Tab)
                sbDataBuff(11).Append(Me.OneZeroFormat(.ADWDiceDissimilarity) & " " & Microsoft.VisualBasic.Chr(177) & " " & _
                                Me.OneZeroFormat(DiversityParametersSD.ADWDiceDissimilarity)).Append(ControlChars.Tab)
                sbDataBuff(12).Append(Me.OneZeroFormat(.ASPSimpleMismatch) & " " & Microsoft.VisualBasic.Chr(177) & " " & _
                                Me.OneZeroFormat(DiversityParametersSD.ASPSimpleMismatch)).Append(ControlChars.Tab)
                sbDataBuff(13).Append(Me.OneZeroFormat(.ASPJaccardDissimilarity) & " " & Microsoft.VisualBasic.Chr(177) & " " & _
                                Me.OneZeroFormat(DiversityParametersSD.ASPJaccardDissimilarity)).Append(ControlChars.Tab)
                sbDataBuff(14).Append(Me.OneZeroFormat(.ASPDiceDissimilarity) & " " & Microsoft.VisualBasic.Chr(177) & " " & _
                                Me.OneZeroFormat(DiversityParametersSD.ASPDiceDissimilarity)).Append(ControlChars.Tab)
            End With
        Next

        ' Rows 0 to 8 are always written, and row 0 is the file name row. Append(vbCrLf) closes
        ' the buffer itself before ToString copies it.
        For j = 0 To 8
            With sbComparisonOfDiff
                .Append(arrDiversityParametersName(j)).Append(ControlChars.Tab)
                If j = 0 Then
                    .Append(sbDataBuff(j).Append(vbCrLf).ToString)
                Else
                    .Append(sbDataBuff(j).Append(vbCrLf).ToString)
                End If
            End With
        Next

        ' The last six rows depend on the same three checkboxes that DoSomeWork passed to each
        ' calculation. ChkSimple controls rows 9 and 12, ChkJaccard controls rows 10 and 13, and
        ' ChkDice controls rows 11 and 14. Buffers for unchecked options are filled but not
        ' written.
        If ChkSimple.CheckState = CheckState.Checked Then
            With sbComparisonOfDiff
                .Append(arrDiversityParametersName(9)).Append(ControlChars.Tab)
                .Append(sbDataBuff(9).Append(vbCrLf).ToString)
            End With
        End If
        If ChkJaccard.CheckState = CheckState.Checked Then
            With sbComparisonOfDiff
                .Append(arrDiversityParametersName(10)).Append(ControlChars.Tab)
                .Append(sbDataBuff(10).Append(vbCrLf).ToString)
            End With
        End If
        If ChkDice.CheckState = CheckState.Checked Then
            With sbComparisonOfDiff
                .Append(arrDiversityParametersName(11)).Append(ControlChars.Tab)
                .Append(sbDataBuff(11).Append(vbCrLf).ToString)
            End With
        End If
        If ChkSimple.CheckState = CheckState.Checked Then
            With sbComparisonOfDiff
                .Append(arrDiversityParametersName(12)).Append(ControlChars.Tab)
                .Append(sbDataBuff(12).Append(vbCrLf).ToString)
            End With
        End If
        If ChkJaccard.CheckState = CheckState.Checked Then
            With sbComparisonOfDiff
                .Append(arrDiversityParametersName(13)).Append(ControlChars.Tab)
                .Append(sbDataBuff(13).Append(vbCrLf).ToString)
            End With
        End If
        If ChkDice.CheckState = CheckState.Checked Then
            With sbComparisonOfDiff
                .Append(arrDiversityParametersName(14)).Append(ControlChars.Tab)
                .Append(sbDataBuff(14).Append(vbCrLf).ToString)
            End With
        End If

        ' Writes the whole diversity table in one append once all selected rows are joined.
        With oIOFile
            .Xml = sbComparisonOfDiff.ToString
            .AppendToFile()
        End With

        ' The file comment grid goes last, to the same path.
        writeToFileValuesFromDataGrid(DataGridFilesComment, lblM105483.Text)

    End Sub

    ''' <summary>
    ''' Passes the call to oCommonFunction with the target path taken from lblSaveToFile.Text, so
    ''' grid output joins the same report.
    ''' </summary>
    Private Sub writeToFileValuesFromDataGrid(ByVal datagrid As DataGrid, ByVal indexName As String)
        oCommonFunction.writeToFileValuesFromDataGrid(datagrid, indexName, lblSaveToFile.Text)
    End Sub
    ''' <summary>
    ''' Turns a square two-dimensional matrix of string cells into tab-separated text with
    ''' OneZeroFormat applied to every cell. For a 3×3 matrix with names {caption, A, B, C}, the
    ''' header is "caption A B C" and the three rows start with A, B and C. arrColomnName must
    ''' therefore have GetLength(1)+1 entries, and GetLength(0) must not exceed that count minus
    ''' one.
    ''' </summary>
    Private Function getComparisonOfDifferentials(ByVal arrComparisonOfDiff As System.Array, _
                                                  ByVal arrColomnName As System.Array) As String
        Dim m, n As Integer
        Dim sbDataComparisonOfDiff As System.Text.StringBuilder
        sbDataComparisonOfDiff = New System.Text.StringBuilder
        With sbDataComparisonOfDiff
            ' The header holds the corner caption and then a name for every column.
            For n = 0 To arrComparisonOfDiff.GetLength(1)
                .Append(arrColomnName(n)).Append(ControlChars.Tab)
            Next
            sbDataComparisonOfDiff.Append(vbCrLf)
            ' Row m is labelled with arrColomnName(m+1), because entry 0 is the corner caption
            ' already used in the header.
            For m = 0 To arrComparisonOfDiff.GetLength(0) - 1
                .Append(arrColomnName(m + 1)).Append(ControlChars.Tab)
                For n = 0 To arrComparisonOfDiff.GetLength(1) - 1
                    ' An empty cell means only one half of the symmetric matrix was filled, so the
                    ' mirrored cell (n, m) is shown instead, so the array must be square. A Nothing
                    ' cell compares equal to "" in Visual Basic and falls back to the mirror as
                    ' well.
                    .Append(If(arrComparisonOfDiff(m, n) = "", OneZeroFormat(arrComparisonOfDiff(n, m)), OneZeroFormat(arrComparisonOfDiff(m, n)))).Append(ControlChars.Tab)
                Next
                .Append(vbCrLf)
            Next
        End With
        Return sbDataComparisonOfDiff.ToString
    End Function
    ''' <summary>
    ''' Uses the same layout and mirror rule as getComparisonOfDifferentials, applied to SD
    ''' matrices.
    ''' </summary>
    Private Function getComparisonOfDifferentialsSD(ByVal arrComparisonOfDiffSD As System.Array, _
                                                 ByVal arrColomnName As System.Array) As String
        Dim m, n As Integer
        Dim sbDataComparisonOfDiff As System.Text.StringBuilder
        sbDataComparisonOfDiff = New System.Text.StringBuilder
        With sbDataComparisonOfDiff
            For n = 0 To arrComparisonOfDiffSD.GetLength(1)
                .Append(arrColomnName(n)).Append(ControlChars.Tab)
            Next
            .Append(vbCrLf)
            For m = 0 To arrComparisonOfDiffSD.GetLength(0) - 1
                .Append(arrColomnName(m + 1)).Append(ControlChars.Tab)
                For n = 0 To arrComparisonOfDiffSD.GetLength(1) - 1
                    ' Trims before testing, so a cell holding only spaces also takes the mirrored
                    ' value (n, m). Because Trim is called on every cell, each cell must be a
                    ' string and not Nothing.
                    If arrComparisonOfDiffSD(m, n).Trim.Equals("") Then
                        .Append(Me.OneZeroFormat(arrComparisonOfDiffSD(n, m))).Append(ControlChars.Tab)
                    Else
                        .Append(Me.OneZeroFormat(arrComparisonOfDiffSD(m, n))).Append(ControlChars.Tab)
                    End If
                Next
                .Append(vbCrLf)
            Next

        End With
        Return sbDataComparisonOfDiff.ToString
    End Function
    ''' <summary>
    ''' Computes averaged results for every file in lstFilesToRun. status must be an
    ''' MWA.Progress.IProgressCallback; it is handed to each calculation and ended in Finally
    ''' whether or not the work succeeds.
    ''' </summary>
    Private Sub DoSomeWork(ByVal status As Object)
        Dim oProgress As MWA.Progress.IProgressCallback
        oProgress = CType(status, MWA.Progress.IProgressCallback)
        Try
            oProgress = CType(status, MWA.Progress.IProgressCallback)

            Dim i, CountFiles As Integer
            Dim oFileProperty As clsFileProperty
            Dim oFrequency As clsFrequencyAverage

            CountFiles = Me.lstFilesToRun.Items.Count - 1

            ' Resizes the array to CountFiles + 1 slots, one per list item, while keeping existing
            ' objects. With an empty list, CountFiles is -1, the array becomes empty and the loop
            ' below does not run.
            ReDim Preserve arrClasesFrequencyAverage(CountFiles)
            ' One start tick is taken before the loop and given to every file's calculation, so
            ' all files share the same reference time.
            Dim mlStartTime As Long = System.DateTime.Now.Ticks

            For i = 0 To CountFiles
                ' myHT maps each list item to its file properties.
                oFileProperty = myHT.Item(lstFilesToRun.Items(i))

                oFrequency = New clsFrequencyAverage
                With oFrequency
                    ' The raw CheckState values are assigned to the AllowArithmetic properties.
                    ' SaveToFileMatrixOne reads the same checkboxes to decide which dissimilarity
                    ' rows appear.
                    .AllowArithmeticSimple = Me.ChkSimple.CheckState
                    .AllowArithmeticJaccard = Me.ChkJaccard.CheckState
                    .AllowArithmeticDice = Me.ChkDice.CheckState
                    .startTimeSevice = mlStartTime
                    .cFileProperty = oFileProperty
                    ' runFrequencyAverage does the actual calculation, using psbp and reporting
                    ' through oProgress.
                    .runFrequencyAverage(psbp, oProgress)
                End With

                ' Stored at index i so that SaveToFileMatrixOne can pair each result with the file
                ' at the same position in lstFilesToRun.
                arrClasesFrequencyAverage(i) = oFrequency
            Next
        Catch ex As Exception
            ' Any exception ends the loop and is handed to ErrorLog with its full text. Slots from
            ' the failing index onward keep whatever they held before.
            Dim objErrLog As New ErrorLog(ex.ToString)
        Finally
            ' End runs even after a failure. The inner Try discards any error from End so that
            ' nothing escapes the Finally block.
            Try
                If Not oProgress Is Nothing Then
                    oProgress.End()
                End If
            Catch
            End Try
        End Try
    End Sub
End Class
