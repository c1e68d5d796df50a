' Writes the multi-file comparison report as tab-separated text to the path shown in
' lblSaveToFile. The first block is written with WriteFile and every later block with
' AppendToFile, so sections appear in call order. For each file in cboListFileView it reads that
' file's COMMONPHENOTYPES node and, per checked measure, its comparison matrix from TmpFreq.xml.
' It then writes the across-all phenotypes from hAccrossAll, the virulence frequencies with
' standard errors from arrClasesFrequency, and the index grids through writeIndexs, several gated
' by the Simple, Jaccard and Dice checkboxes. XPathLiteral quotes file names so they can be
' embedded in those XPath queries.
Imports Common.cIOFiles

Imports System.Xml
Imports Common
Imports System.IO
Imports System.Text

Partial Public Class frmDataEntryGroup
    Inherits System.Windows.Forms.Form

#Region "saveToFile More One table"
    ''' <summary>
    ''' Builds each section in a StringBuilder, hands the text to clsIOFiles through its Xml
    ''' property, then writes it before starting the next section, so a later failure leaves the
    ''' earlier sections already on disk.
    ''' </summary>
    Private Sub saveToFileMoreOneTable()

        Dim F As Long
        Dim I As Long
        Dim K As Long
        Dim N As Long

        Dim XML As New XmlDocument
        Dim XNode As XmlNode
        Dim sValue() As String
        Dim oIO As cIOFiles.clsIOFiles
        Dim Res As New System.Text.StringBuilder
        Dim oAccrossAll As clsAccrossAll
        Dim Normal_1 As String
        ' One writer for the whole method; its Xml property is reassigned before every WriteFile
        ' or AppendToFile call.
        oIO = New cIOFiles.clsIOFiles(lblSaveToFile.Text)

        Res = New System.Text.StringBuilder

        With Res
            .Append(vbCrLf)

            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115745", "M115745")).Append(vbCrLf)
            .Append(vbCrLf)

            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116970", "Common Phenotype")).Append(vbCrLf)
            .Append(vbCrLf)
            oIO.Xml = .ToString
            oIO.WriteFile()

        End With
        Res = Nothing
        ' Normal_1 is reused as a prefix and is reassigned before each section, so its value at
        ' any point depends on which section is being built.
        Normal_1 = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117080", "ph")
        ' One block per listed file: name line, column header, common phenotype rows, then that
        ' file's comparison matrices, which are appended right after it by
        ' WComparisonOfPhenotypes.
        For I = 0 To cboListFileView.Items.Count - 1
            Res = New System.Text.StringBuilder
            With Res
                .Append(vbCrLf)

                .Append(cboListFileView.Items.Item(I)).Append(vbTab).Append(vbCrLf)
                .Append(vbCrLf)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116980", "Phenotype")).Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116990", "Binary pattern")).Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117000", "Octal")).Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117010", "HexaDecimal")).Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117020", "BinaryDecimal")).Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117030", "P1")).Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117040", "P2")).Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117050", "Freg1")).Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117060", "Freg2")).Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117070", "Min")).Append(vbTab)

                .Append(vbCrLf)
                If Not cboListFileView.Items.Count = -1 Then
                    ' The XML is reloaded from the relative path TmpFreq.xml on every pass, so it
                    ' is resolved against the current working directory.
                    XML.Load("TmpFreq.xml")
                    ' Selects the COMMONPHENOTYPES child of the FILE element whose Name attribute
                    ' equals this list entry; XPathLiteral keeps names containing quotes from
                    ' breaking the predicate.
                    XNode = XML.SelectSingleNode("FILES/FILE[@Name =" & XPathLiteral(CStr(cboListFileView.Items.Item(I))) & "]/" & "COMMONPHENOTYPES")

                    If XNode.InnerText.Trim.Length > 0 Then
                        ' The loop starts at 1 and stops at Length-2, dropping the first and last
                        ' pieces; for inner text CRLF A;1;2 CRLF B;3 CRLF the split gives "",
                        ' "A;1;2", "B;3", "" and only the two records are written.
                        sValue = Split(XNode.InnerText, vbCrLf)
                        For F = 1 To sValue.Length - 2
                            Dim sValue1() As String

                            ' The first semicolon field becomes the row label with Normal_1
                            ' prepended and the rest are copied as-is; "3;0101;5" is written as
                            ' ph3, 0101, 5, each followed by a tab.
                            sValue1 = Split(sValue(F), ";")
                            .Append(Normal_1 & sValue1(0)).Append(vbTab)
                            For K = 1 To sValue1.Length - 1

                                .Append(sValue1(K)).Append(vbTab)
                            Next
                            .Append(vbCrLf)
                        Next
                    End If

                End If
                .Append(vbCrLf)
                oIO.Xml = .ToString
                oIO.AppendToFile()
            End With
            Res = Nothing
            ' The node names passed here must match the element names stored in TmpFreq.xml
            ' exactly, including their spelling.
            If ChkSimple.CheckState = CheckState.Checked Then
                WComparisonOfPhenotypes("FILES/FILE[@Name =" & XPathLiteral(CStr(cboListFileView.Items.Item(I))) & "]/" & "SIMPLEMISMATCH", "Simple Mismatch")
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                WComparisonOfPhenotypes("FILES/FILE[@Name =" & XPathLiteral(CStr(cboListFileView.Items.Item(I))) & "]/" & "JACCATDDISSIMILARITY", "Jaccart Dissimilarity")
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                WComparisonOfPhenotypes("FILES/FILE[@Name =" & XPathLiteral(CStr(cboListFileView.Items.Item(I))) & "]/" & "DICEDISSIMILARITY", "Dice Dissimilarity")
            End If
        Next

        ' Across-all section; the header gets one P column per file in lstFilesToRun, numbered
        ' from 1, followed by Min.
        Res = New System.Text.StringBuilder
        With Res
            .Append(vbCrLf)

            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117090", "Accross All")).Append(vbTab).Append(vbCrLf)
            .Append(vbCrLf)

            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117100", "Phenotype")).Append(vbTab)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117110", "Binary pattern")).Append(vbTab)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117120", "Octal")).Append(vbTab)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117130", "HexaDecimal")).Append(vbTab)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117140", "BinaryDecimal")).Append(vbTab)
            Normal_1 = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117150", "P")
            For F = 1 To lstFilesToRun.Items.Count
                .Append(Normal_1 & F).Append(vbTab)
            Next
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117160", "Min")).Append(vbCrLf)


            Dim HT As IDictionaryEnumerator = hAccrossAll.GetEnumerator
            Normal_1 = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117170", "")
            While HT.MoveNext
                oAccrossAll = CType(HT.Value, clsAccrossAll)
                ' Only entries whose Count plus one equals the number of files are written; with
                ' three files, an entry with Count 2 is written and one with Count 1 is skipped.
                If oAccrossAll.Count + 1 = lstFilesToRun.Items.Count Then
                    ' Because + binds tighter than &, N + 1 is computed first; N counts written
                    ' rows only, so labels stay consecutive (1, 2, 3…) even when entries are
                    ' skipped.
                    .Append(Normal_1 & N + 1).Append(vbTab)
                    .Append(oAccrossAll.PhenoType).Append(vbTab)
                    .Append(oAccrossAll.Octal).Append(vbTab)
                    .Append(oAccrossAll.HexaDecimal).Append(vbTab).Append(vbTab)
                    .Append(oAccrossAll.BinaryDecimal).Append(vbTab).Append(vbTab)
                    Dim sArr() As String = oAccrossAll.ArrFreqPhenoType

                    For F = 0 To sArr.Length - 1
                        ' Nothing slots in ArrFreqPhenoType are skipped without a placeholder, so
                        ' such a row has fewer cells than the header.
                        If Not (sArr(F) Is Nothing) Then
                            .Append(OneZeroFormat(CType(sArr(F), Single))).Append(vbTab)
                        End If
                    Next
                    .Append(OneZeroFormat(CSng(oAccrossAll.dMin))).Append(vbCrLf)
                    N += 1
                End If
            End While
            .Append(vbCrLf)
            oIO.Xml = .ToString
            oIO.AppendToFile()
        End With

        Res = Nothing

        ' Column names come from the first file's path and are split on commas; index 0 is skipped
        ' by the loop below, so name R(F) pairs with frequency index F-1, e.g. for {id, v1, v2},
        ' v1 uses element 0.
        Dim R() As String = Split(oCommonFunction.getColomnName(Me.myHT(Me.lstFilesToRun.Items.Item(0)).FilePath), ",")
        Res = New System.Text.StringBuilder
        With Res
            .Append(vbCrLf)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117180", "Comparison of virulence frequencies.")).Append(vbCrLf)
            .Append(vbCrLf)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117190", " ")).Append(vbTab)
            Normal_1 = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117200", "P")
            ' Each file gets two tab stops in the header because each data cell holds a value and
            ' its standard error.
            For I = 0 To arrClasesFrequency.Length - 1
                Res.Append(Normal_1 & I + 1).Append(vbTab).Append(vbTab)
            Next
            .Append(vbCrLf)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117210", "File name")).Append(vbTab)

            For I = 0 To arrClasesFrequency.Length - 1
                .Append(arrClasesFrequency(I).cFileProperty.FileName).Append(vbTab).Append(vbTab)
            Next
            .Append(vbCrLf)
            For F = 1 To R.Length - 1
                .Append(R(F)).Append(vbTab).Append(vbTab)
                For I = 0 To Me.myHT.Count - 1
                    ' arrVirulenceFreguency is a form-level field and is overwritten here for each
                    ' file; the cell is the formatted frequency and standard error joined by
                    ' Chr(177) between spaces.
                    arrVirulenceFreguency = CType(arrClasesFrequency(I).VirulenceFregArray, Double())
                    Dim arrVirulenceFreguencySE() As Double
                    arrVirulenceFreguencySE = CType(arrClasesFrequency(I).VirulenceFregSEArray, Double())


                    .Append(OneZeroFormat(CType(arrVirulenceFreguency(F - 1), Single)) & " " & Chr(177) & " " & OneZeroFormat(CType(arrVirulenceFreguencySE(F - 1), Single))).Append(vbTab)
                Next
                .Append(vbCrLf)
            Next

            .Append(vbCrLf)
            oIO.Xml = .ToString
            oIO.AppendToFile()
        End With
        Res = Nothing

        ' These four index grids and the four Simpson and Shannon grids are always written; the
        ' rest depend on the measure checkboxes.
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

        If ChkSimple.CheckState = CheckState.Checked Then
            writeIndexs(DataGridDADSimple, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117270", "DADSimple"))
        End If
        If ChkJaccard.CheckState = CheckState.Checked Then writeIndexs(DataGridDADJaccard, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117280", "DADJaccard"))
        If ChkDice.CheckState = CheckState.Checked Then writeIndexs(DataGridDADDice, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117290", "DADDice"))

        ' KB grids need both the checkbox and bKbIndex; And evaluates both sides, which is
        ' harmless here since both are plain Boolean values.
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

        ' The file comments grid is written last through the shared helper, using the same output
        ' path.
        writeToFileValuesFromDataGrid(DataGridFilesComment, Me.lblM115843.Text)

        If XML IsNot Nothing Then XML = Nothing

    End Sub

    ''' <summary>
    ''' XPath 1.0 string literals have no escape character, so the value is wrapped in single
    ''' quotes, else in double quotes, and when it contains both it is built with concat; a'b"c
    ''' becomes concat('a',"'",'b"c').
    ''' </summary>
    Private Function XPathLiteral(ByVal value As String) As String
        If Not value.Contains("'") Then Return "'" & value & "'"
        If Not value.Contains("""") Then Return """" & value & """"
        Return "concat('" & value.Replace("'", "',""'"",'") & "')"
    End Function

    ''' <summary>
    ''' Delegates to the shared helper, supplying the current output path from lblSaveToFile.
    ''' </summary>
    Private Sub writeToFileValuesFromDataGrid(ByVal datagrid As System.Windows.Forms.DataGrid, ByVal indexName As String)
        oCommonFunction.writeToFileValuesFromDataGrid(datagrid, indexName, lblSaveToFile.Text)
    End Sub

    ''' <summary>
    ''' Each call opens its own writer on the same path and appends one block; when the grid has no
    ''' DataSource the block is just two blank lines with no title.
    ''' </summary>
    Private Sub writeIndexs(ByVal datagrid As System.Windows.Forms.DataGrid, ByVal indexName As String)
        Dim oIO As New cIOFiles.clsIOFiles(lblSaveToFile.Text)

        Dim Res As New System.Text.StringBuilder
        Dim J As Integer
        Dim I As Integer
        Dim sValue As String = ""
        Res = New System.Text.StringBuilder
        With Res
            .Append(vbCrLf)
            ' DataSource is typed Object, so .table, .columns and .rows are resolved by late
            ' binding at run time and require a source exposing a table property.
            If datagrid.DataSource IsNot Nothing Then
                .Append(indexName).Append(vbCrLf)
                .Append(vbCrLf)
                ' The first header cell is left as a bare tab so that the column names line up
                ' over the data columns that follow the row label column.
                For J = 0 To datagrid.DataSource.table.columns.count - 1
                    If J = 0 Then
                        .Append(vbTab)
                    Else
                        .Append(datagrid.DataSource.table.columns.Item(J).ToString).Append(vbTab)
                    End If
                Next
                .Append(vbCrLf)

                ' One output line per table row, with each cell value followed by a tab.
                For J = 0 To datagrid.DataSource.table.rows.count - 1
                    For I = 0 To datagrid.DataSource.table.columns.count - 1
                        If datagrid.Item(J, I) = "" Then
                            sValue = CStr(datagrid.Item(I - 1, J + 1))
                        Else
                            sValue = CStr(datagrid.Item(J, I))
                        End If

                        .Append(sValue).Append(vbTab)
                    Next
                    .Append(vbCrLf)
                Next
            End If
            .Append(vbCrLf)
        End With
        oIO.Xml = Res.ToString
        oIO.AppendToFile()
    End Sub

    ''' <summary>
    ''' Appends a titled matrix read from the TmpFreq.xml node at the given XPath; when the node is
    ''' missing, only the two title lines and the blank separators are written.
    ''' </summary>
    Private Sub WComparisonOfPhenotypes(ByVal node As String, ByVal title As String)
        Dim SingleValue() As String = New String() {}
        Dim Values() As String = New String() {}
        Dim I As Integer, J As Integer
        Dim XML As New XmlDocument
        Dim XComponent As XmlNode
        Dim oIO As New cIOFiles.clsIOFiles(lblSaveToFile.Text)
        Dim sPh As String
        Dim RES As StringBuilder
        Dim sValue As Single

        XML.Load("TmpFreq.xml")

        RES = New System.Text.StringBuilder

        With RES
            .Append(vbCrLf)
            .Append("Comparison Of Phenotypes").Append(vbCrLf)
            .Append(vbCrLf)

            .Append(title).Append(vbCrLf)
            XComponent = XML.SelectSingleNode(node)
            If Not IsNothing(XComponent) Then
                ' If the node text is blank, SingleValue and Values keep their initial empty
                ' arrays, so the header and row loops below write nothing.
                If XComponent.InnerText.Trim.Length > 0 Then
                    SingleValue = Split(XComponent.InnerText.Trim, vbCrLf)
                    Values = Split(SingleValue(0), ";")
                End If
                sPh = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117350", "ph")
                ' Header width comes from the first row; a first row "0;1;1;" has four fields,
                ' giving Phenotype, ph1, ph2, ph3.
                For I = 0 To Values.GetLength(0) - 1
                    If I = 0 Then
                        .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117340", "Phenotype")).Append(vbTab)
                    Else

                        .Append(sPh & CStr(I)).Append(vbTab)
                    End If
                Next
                .Append(vbCrLf)

                ' Each row is labelled ph1, ph2… by position, then two tabs, and the inner loop
                ' stops at Length-2, dropping the last field; "0;0.5;" writes 0 and 0.5 and drops
                ' the empty piece after the trailing semicolon.
                For I = 0 To SingleValue.GetLength(0) - 1
                    Values = Split(SingleValue(I), ";")
                    .Append(sPh & CStr(I + 1)).Append(vbTab).Append(vbTab)
                    For J = 0 To Values.GetLength(0) - 2

                        ' Each field is converted to Single before formatting, so the text in the
                        ' node must hold numbers parsable in the current culture.
                        sValue = CSng(IIf(Values(J) = Nothing, "", Values(J)))
                        .Append(OneZeroFormat(sValue)).Append(vbTab)
                    Next
                    .Append(vbCrLf)
                Next
            End If

            .Append(vbCrLf)
        End With
        oIO.Xml = RES.ToString
        oIO.AppendToFile()
        RES = Nothing
    End Sub

#End Region

End Class
