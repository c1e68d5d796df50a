' Writes the between-files descriptive analysis report as tab-separated text to the file path
' shown in lblSaveToFile. saveToFileMoreOneTable drives the report: a title block, then for each
' file in cboListFileView its common phenotypes and optional phenotype comparisons, then the
' across-all phenotypes, virulence frequencies with standard errors, and the index grids.
' Phenotype data is read from TmpFreq.xml by a relative path, so that file must exist in the
' current directory. Only the title block uses WriteFile; every later section is appended, each
' helper opening its own clsIOFiles on the same path, so call order fixes section order in the
' file.
Imports System.Resources
Imports System.IO
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.OleDb
Imports System.Text
Imports System.Xml
Imports ProgressBarForm
Imports Common


Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

#Region "Save to file"

    ''' <summary>
    ''' Builds the whole multi-file report in a fixed sequence of sections, turning each one into a
    ''' string and writing it before the next starts. It reads form state (cboListFileView,
    ''' lstFilesToRun, hAccrossAll, arrClasesFrequency, myHT, the measure check boxes, bKbIndex), so
    ''' those must already be filled by the analysis.
    ''' </summary>
    Private Sub saveToFileMoreOneTable()
        Dim Lntj As Long
        Dim Lnti As Long
        Dim Lntz As Long

        Dim arrCommonPhenotypes() As String
        Dim arrColheader() As String
        Dim oXmlDocument As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        Dim StrPhType As String

        ' This writer handles the title, per-file, across-all and virulence sections. The helpers
        ' called below open their own writers on the same path.
        Dim oInstructions As Common.cIOFiles.clsIOFiles = New Common.cIOFiles.clsIOFiles(lblSaveToFile.Text)
        Dim sBof As New StringBuilder
        Dim arrValues() As String

        With sBof
            .Append(ControlChars.CrLf)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115745", "M115745")).Append(ControlChars.CrLf)
            .Append(ControlChars.CrLf)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116970", "Common Phenotype")).Append(ControlChars.CrLf)
            .Append(ControlChars.CrLf)
        End With

        oInstructions.Xml = sBof.ToString

        ' The title block is the only part written with WriteFile; every later section goes
        ' through AppendToFile and lands after it.
        oInstructions.WriteFile()
        StrPhType = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117080", "ph")
        ' One pass per file listed in cboListFileView. A fresh StringBuilder each pass means each
        ' file's section is appended alone, not re-appended with earlier sections.
        For Lntz = 0 To cboListFileView.Items.Count - 1
            sBof = New StringBuilder
            With sBof
                .Append(ControlChars.CrLf)
                .Append(cboListFileView.Items(Lntz)).Append(ControlChars.Tab).Append(ControlChars.CrLf)
                .Append(ControlChars.CrLf)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116980", "Phenotype")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116990", "Binary pattern")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117000", "Octal")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117025", "ReverseOctal")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117010", "HexaDecimal")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117020", "BinaryDecimal")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117030", "P1")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117040", "P2")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117050", "Freg1")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117060", "Freg2")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117070", "Min")).Append(ControlChars.Tab)
                .Append(ControlChars.CrLf)

                If Not cboListFileView.Items.Count = -1 Then

                    ' The XML file is reloaded on every pass, so each file's node is read from the
                    ' current file on disk.
                    oXmlDocument.Load("TmpFreq.xml")
                    xmlNode = oXmlDocument.SelectSingleNode("FILES/FILE[@Name =""" & cboListFileView.Items(Lntz) & """]/COMMONPHENOTYPES")
                    If xmlNode.InnerText.Trim.Length > 0 Then


                        ' The loop below takes pieces 1 to Length-2, skipping the first and last
                        ' pieces of the split. For text like CrLf "3;0101" CrLf "7;1100" CrLf the
                        ' split gives four pieces, and only the two middle ones, the empty ends
                        ' excluded, become rows.
                        arrCommonPhenotypes = Split(xmlNode.InnerText, ControlChars.CrLf)

                        For Lntj = 1 To arrCommonPhenotypes.Length - 2

                            ' The first field of a line gets the phenotype label in front; the
                            ' remaining fields are copied as they are, one tab-separated cell
                            ' each.
                            arrColheader = Split(arrCommonPhenotypes(Lntj), ";")
                            .Append(StrPhType & arrColheader(0)).Append(ControlChars.Tab)
                            For Lnti = 1 To arrColheader.Length - 1
                                .Append(arrColheader(Lnti)).Append(ControlChars.Tab)
                            Next
                            .Append(ControlChars.CrLf)
                        Next
                    End If
                End If
                .Append(ControlChars.CrLf)
            End With
            oInstructions.Xml = sBof.ToString
            ' The common-phenotype section is appended before the comparison tables below, so each
            ' file's comparisons follow its own phenotypes in the report.
            oInstructions.AppendToFile()
            If ChkSimple.CheckState = CheckState.Checked Then WComparisonOfPhenotypes("FILES/FILE[@Name =""" & cboListFileView.Items(Lntz) & """]/SIMPLEMISMATCH", "Simple Mismatch")

            If ChkJaccard.CheckState = CheckState.Checked Then WComparisonOfPhenotypes("FILES/FILE[@Name =""" & cboListFileView.Items(Lntz) & """]/JACCATDDISSIMILARITY", "Jaccart Dissimilarity")
            If ChkDice.CheckState = CheckState.Checked Then WComparisonOfPhenotypes("FILES/FILE[@Name =""" & cboListFileView.Items(Lntz) & """]/DICEDISSIMILARITY", "Dice Dissimilarity")
        Next
        ' Starts the across-all section. Its P columns are numbered 1 to the count of
        ' lstFilesToRun items.
        sBof = New StringBuilder

        With sBof

            .Append(ControlChars.CrLf)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117090", "Accross All")).Append(ControlChars.Tab).Append(ControlChars.CrLf)
            .Append(ControlChars.CrLf)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117100", "Phenotype")).Append(ControlChars.Tab)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117110", "Binary pattern")).Append(ControlChars.Tab)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117120", "Octal")).Append(ControlChars.Tab)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117145", "Reverse Octal")).Append(ControlChars.Tab)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117130", "HexaDecimal")).Append(ControlChars.Tab)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117140", "BinaryDecimal")).Append(ControlChars.Tab)
            Dim StrP As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117150", "P")
            For Lnti = 1 To lstFilesToRun.Items.Count
                .Append(StrP & Lnti).Append(ControlChars.Tab)
            Next
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117160", "Min")).Append(ControlChars.CrLf)
        End With
        ' Rows come out in the dictionary's own enumeration order; no sorting is applied here.
        Dim oEnumerator As System.Collections.IDictionaryEnumerator = hAccrossAll.GetEnumerator
        StrPhType = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117170", "")
        Dim oClsAccrossAll As clsAccrossAll
        Dim lCntr As Long
        Dim arrFreqPhenoType() As String

        Do While oEnumerator.MoveNext
            oClsAccrossAll = oEnumerator.Value

            ' Only entries whose Count is one less than the number of files run are written. With
            ' 3 files, an entry with Count 2 is listed and one with Count 1 is not.
            If oClsAccrossAll.Count + 1 = lstFilesToRun.Items.Count Then

                ' lCntr grows only for written rows, so the row labels run 1, 2, 3 with no gaps
                ' for skipped entries.
                sBof.Append(StrPhType & lCntr + 1).Append(ControlChars.Tab)
                sBof.Append(oClsAccrossAll.PhenoType).Append(ControlChars.Tab)
                sBof.Append(oClsAccrossAll.Octal).Append(ControlChars.Tab)
                sBof.Append(oClsAccrossAll.ReverseOctal).Append(ControlChars.Tab).Append(ControlChars.Tab)
                sBof.Append(oClsAccrossAll.HexaDecimal).Append(ControlChars.Tab).Append(ControlChars.Tab)
                sBof.Append(oClsAccrossAll.BinaryDecimal).Append(ControlChars.Tab).Append(ControlChars.Tab)
                arrFreqPhenoType = oClsAccrossAll.ArrFreqPhenoType

                For Lnti = 0 To arrFreqPhenoType.Length - 1
                    ' Frequency slots that are Nothing are skipped, so a row can have fewer cells
                    ' than the P headers above it.
                    If Not arrFreqPhenoType(Lnti) Is Nothing Then sBof.Append(OneZeroFormat(arrFreqPhenoType(Lnti))).Append(ControlChars.Tab)
                Next
                sBof.Append(OneZeroFormat(oClsAccrossAll.dMin)).Append(ControlChars.CrLf)
                lCntr = lCntr + 1
            End If
        Loop
        sBof.Append(ControlChars.CrLf)
        oInstructions.Xml = sBof.ToString
        oInstructions.AppendToFile()

        ' Column names are taken from the first file run only and split on commas. Every file is
        ' assumed to share these columns.
        arrValues = Split(oCommonFunction.getColomnName(myHT.Item(lstFilesToRun.Items(0)).FilePath), ",")
        sBof = New StringBuilder

        With sBof
            .Append(ControlChars.CrLf)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117180", "Comparison of virulence frequencies.") & ControlChars.CrLf)
            .Append(ControlChars.CrLf)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117190", " ")).Append(ControlChars.Tab)
            Dim StrP As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117200", "P")
            ' One P header per entry of arrClasesFrequency, each followed by two tabs to line up
            ' with the file-name row below.
            For Lnti = 0 To arrClasesFrequency.Length - 1
                sBof.Append(StrP & Lnti + 1).Append(ControlChars.Tab).Append(ControlChars.Tab)
            Next
            .Append(ControlChars.CrLf)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117210", "File name")).Append(ControlChars.Tab)
            For Lnti = 0 To arrClasesFrequency.Length - 1
                .Append(arrClasesFrequency(Lnti).cFileProperty.FileName).Append(ControlChars.Tab).Append(ControlChars.Tab)
            Next

            .Append(ControlChars.CrLf)
            Dim arrSE() As Double
            ' Starts at 1, skipping the first column name, and reads frequency index Lntj-1. For
            ' columns "Id,V1,V2", V1 uses index 0 and V2 uses index 1.
            For Lntj = 1 To arrValues.Length - 1
                .Append(arrValues(Lntj)).Append(ControlChars.Tab).Append(ControlChars.Tab)

                ' Loops to myHT.Count but indexes arrClasesFrequency, so both must hold the same
                ' number of files.
                For Lnti = 0 To myHT.Count - 1
                    ' Assigns the form-level arrVirulenceFreguency field rather than a local, so
                    ' it holds the last file's frequencies after this loop.
                    arrVirulenceFreguency = arrClasesFrequency(Lnti).VirulenceFregArray
                    arrSE = arrClasesFrequency(Lnti).VirulenceFregSEArray
                    ' Chr(177) is the plus-minus sign, so each cell reads as frequency ± standard
                    ' error, both passed through OneZeroFormat.
                    .Append(OneZeroFormat(arrVirulenceFreguency(Lntj - 1)) & " " & Chr(177) & " " & OneZeroFormat(arrSE(Lntj - 1))).Append(ControlChars.Tab)
                Next
                .Append(ControlChars.CrLf)
            Next
            .Append(ControlChars.CrLf)
            ' This section must be appended before the writeIndexs calls, because each of them
            ' appends its own table to the same file.
            oInstructions.Xml = .ToString
            oInstructions.AppendToFile()
            ' The order of these calls fixes the order of the index tables in the report. Nei,
            ' Obdefen-Leonard, Rogers, Simpson and Shannon tables are always written; the rest
            ' depend on the measure check boxes.
            writeIndexs(DataGridNei1972, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117220", "Nei1972"))
            writeIndexs(DataGridNei1973, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117230", "Nei1973"))
            writeIndexs(DataGridObdefenLeonard, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117250", "ObdefenLeonard"))
            writeIndexs(DataGridRogers, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117260", "Rogers"))
            If ChkSimple.CheckState = CheckState.Checked Then

                writeIndexs(DataGridObdefenGstDUm, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117321", "DADSimple"))
                writeIndexs(DataGridObdefenGstGUm, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117322", "DADSimple"))

            End If
            If ChkJaccard.CheckState = CheckState.Checked Then

                writeIndexs(DataGridObdefenGstDUj, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117323", "DADSimple"))
                writeIndexs(DataGridObdefenGstGUj, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117324", "DADSimple"))

            End If
            If ChkDice.CheckState = CheckState.Checked Then

                writeIndexs(DataGridObdefenGstDUd, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117325", "DADSimple"))
                writeIndexs(DataGridObdefenGstGUd, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117326", "DADSimple"))

            End If


            If ChkSimple.CheckState = CheckState.Checked Then writeIndexs(DataGridDADSimple, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117270", "DADSimple"))
            If ChkJaccard.CheckState = CheckState.Checked Then writeIndexs(DataGridDADJaccard, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117280", "DADJaccard"))
            If ChkDice.CheckState = CheckState.Checked Then writeIndexs(DataGridDADDice, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117290", "DADDice"))

            ' The KB tables need both the measure's check box and bKbIndex. If bKbIndex is false,
            ' they are left out even when the box is checked.
            If ChkSimple.CheckState = CheckState.Checked And bKbIndex Then writeIndexs(DataGridKBSimple, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117300", "KBSimple"))
            If ChkJaccard.CheckState = CheckState.Checked And bKbIndex Then writeIndexs(DataGridKBJaccard, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117310", "KBJaccard"))
            If ChkDice.CheckState = CheckState.Checked And bKbIndex Then writeIndexs(DataGridKBDice, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117320", "KBDice"))

            If ChkSimple.CheckState = CheckState.Checked Then
                writeIndexs(DataGridDiffAPSimple, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117718", "M117718"))
                writeIndexs(DataGridDiffAPSimpleMove, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117671", "M117671"))
                writeIndexs(DataGridDiffAPSimpleMoveMin, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117674", "M117674"))
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                writeIndexs(DataGridDiffAPJaccard, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117716", "M117716"))
                writeIndexs(DataGridDiffAPJaccardMove, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117672", "M117672"))
                writeIndexs(DataGridDiffAPJaccardMoveMin, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117675", "M117675"))
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                writeIndexs(DataGridDiffAPDice, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117717", "M117717"))
                writeIndexs(DataGridDiffAPDiceMove, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117673", "M117673"))
                writeIndexs(DataGridDiffAPDiceMoveMin, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117676", "M117676"))
            End If
            writeIndexs(DataGridSimpsonDU, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350180", "SiA_st"))
            writeIndexs(DataGridSimpsonGU, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350220", "Si_st"))
            writeIndexs(DataGridShannonDU, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350250", "SHA_st"))
            writeIndexs(DataGridShannonGU, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350280", "SH_st"))

            ' The file-comment grid goes last and is written by the shared common function, not
            ' writeIndexs.
            writeToFileValuesFromDataGrid(DataGridFilesComment, lblM115843.Text)

        End With
        ' Only drops this method's reference to the XML document; nothing else holds state from
        ' it.
        If Not (oXmlDocument Is Nothing) Then
            oXmlDocument = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the shared writer with the same output path, so its table is appended to this
    ''' report.
    ''' </summary>
    Private Sub writeToFileValuesFromDataGrid(ByVal datagrid As System.Windows.Forms.DataGrid, ByVal indexName As String)
        oCommonFunction.writeToFileValuesFromDataGrid(datagrid, indexName, lblSaveToFile.Text)

    End Sub

    ''' <summary>
    ''' Appends one grid as a titled tab-separated table. It is late-bound through DataSource.table,
    ''' so the grid's data source must expose a table with columns and rows.
    ''' </summary>
    Private Sub writeIndexs(ByVal datagrid As System.Windows.Forms.DataGrid, ByVal indexName As String)
        Dim oInstructions As New Common.cIOFiles.clsIOFiles(lblSaveToFile.Text)
        Dim oStringBuilder As New StringBuilder
        oStringBuilder.Append(ControlChars.CrLf)
        ' A grid with no data source still adds two line breaks and nothing else, so it leaves no
        ' title in the report.
        If datagrid.DataSource IsNot Nothing Then
            oStringBuilder.Append(indexName).Append(ControlChars.CrLf)
            oStringBuilder.Append(ControlChars.CrLf)
            Dim Lnti, Lntj As Integer
            Dim value As String
            For Lnti = 0 To datagrid.DataSource.table.columns.count - 1
                ' The first header cell is left empty. Every other column's name becomes a header
                ' cell.
                If Lnti = 0 Then
                    oStringBuilder.Append(ControlChars.Tab)
                Else
                    oStringBuilder.Append(datagrid.DataSource.table.columns.Item(Lnti).ToString).Append(ControlChars.Tab)
                End If
            Next
            oStringBuilder.Append(ControlChars.CrLf)
            For Lnti = 0 To datagrid.DataSource.table.rows.count - 1
                For Lntj = 0 To datagrid.DataSource.table.columns.count - 1
                    ' An empty cell at row r, column c is replaced by the grid's value at (c-1,
                    ' r+1). For example, an empty cell at row 2, column 1 takes the value at row
                    ' 0, column 3.
                    If datagrid.Item(Lnti, Lntj) = "" Then
                        value = datagrid.Item(Lntj - 1, Lnti + 1)
                    Else
                        value = datagrid.Item(Lnti, Lntj)
                    End If
                    oStringBuilder.Append(value).Append(ControlChars.Tab)
                Next
                oStringBuilder.Append(ControlChars.CrLf)
            Next
        End If
        oStringBuilder.Append(ControlChars.CrLf)
        oInstructions.Xml = oStringBuilder.ToString
        oInstructions.AppendToFile()
    End Sub
    ''' <summary>
    ''' Appends one comparison table for a single file and measure. It reads the semicolon-separated
    ''' lines under the given XPath node in TmpFreq.xml and writes each value through OneZeroFormat.
    ''' </summary>
    Private Sub WComparisonOfPhenotypes(ByVal node As String, ByVal title As String)
        Dim lnti, lntj As Integer
        Dim arrVirulence() As String = Nothing
        Dim arrValues() As String = Nothing
        Dim FrequencyTmp As Single
        Dim oXmlDocument As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        Dim oInstructions As New Common.cIOFiles.clsIOFiles(lblSaveToFile.Text)

        ' Loaded separately from saveToFileMoreOneTable's copy, so this method depends only on the
        ' node path and title it is given.
        oXmlDocument.Load("TmpFreq.xml")
        Dim oStringBuilder As New StringBuilder


        With oStringBuilder
            .Append(ControlChars.CrLf)
            ' This heading is a fixed English string, while the column headers below come from the
            ' message catalogue.
            .Append("Comparison Of Phenotypes").Append(ControlChars.CrLf)
            .Append(ControlChars.CrLf)
            .Append(title).Append(ControlChars.CrLf)

            xmlNode = oXmlDocument.SelectSingleNode(node)
            ' If the node is missing, only the headings and a trailing blank line are written.
            If Not IsNothing(xmlNode) Then
                If xmlNode.InnerText.Trim.Length > 0 Then
                    ' Trimming first removes leading and trailing line breaks, so every piece of
                    ' the split is a data line and none are skipped.
                    arrVirulence = Split(xmlNode.InnerText.Trim, ControlChars.CrLf)
                    arrValues = Split(arrVirulence(0), ";")
                Else
                    arrVirulence = New String() {}
                    arrValues = New String() {}
                End If

                Dim P As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117350", "ph")
                ' The header width comes from the first line's field count. A first line
                ' "0.1;0.2;0.3;" has four fields, giving Phenotype, ph1, ph2, ph3.
                For lnti = 0 To arrValues.GetLength(0) - 1
                    If lnti = 0 Then
                        .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117340", "Phenotype")).Append(ControlChars.Tab)
                    Else
                        .Append(P & lnti).Append(ControlChars.Tab)

                    End If
                Next
                .Append(ControlChars.CrLf)

                For lnti = 0 To arrVirulence.GetLength(0) - 1
                    arrValues = Split(arrVirulence(lnti), ";")
                    ' Row labels are numbered from 1. Two tabs follow each label, so the values
                    ' start one column to the right of it.
                    .Append(P & lnti + 1).Append(ControlChars.Tab).Append(ControlChars.Tab)
                    ' Stops before the last field. For "0.1;0.2;0.3;" the empty field after the
                    ' final semicolon is not written, leaving three values.
                    For lntj = 0 To arrValues.GetLength(0) - 2
                        ' In Visual Basic a string compared equal to Nothing is also true for an
                        ' empty string, so blank fields become empty cells instead of being
                        ' converted.
                        If arrValues(lntj) = Nothing Then
                            .Append(ControlChars.Tab)
                            Continue For
                        End If
                        ' The text is converted implicitly to Single, so a field that is not
                        ' numeric raises an InvalidCastException here.
                        FrequencyTmp = arrValues(lntj)
                        .Append(OneZeroFormat(FrequencyTmp)).Append(ControlChars.Tab)
                    Next
                    .Append(ControlChars.CrLf)
                Next
            End If
            .Append(ControlChars.CrLf)
            oInstructions.Xml = .ToString
            oInstructions.AppendToFile()
        End With
    End Sub

#End Region

End Class
