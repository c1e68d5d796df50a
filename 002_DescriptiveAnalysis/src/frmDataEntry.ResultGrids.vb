' Fills the form's result DataGrids from the frequency analysis. Each method follows the same
' pattern: it clears the grid's table styles, adds columns through setColomnsToGrid into a new
' DataTable and a DataGridTableStyle, fills the rows, turns off the new-row placeholder and binds
' the grid to the table's DefaultView. Row data comes from the node for the selected combo item in
' TmpFreq.xml, from a passed two-dimensional array, or from arrClasesFrequency at the combo or
' caller index. setDataGridVirulenceComplexity and setOneFileBetweenComparisonOfIndividuals both
' overwrite the shared arrFrequency field before reading it. Pair items in cboListFileView have
' the form "name1+name2", and getIndexFile turns each name into its 1-based position in
' lstFilesToRun for the header texts.
Imports System.IO
Imports Common.clsCommonFunction

Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

#Region "Variable declaration"

#End Region
#Region "Methods Comparison Of Phenotypes "
    ''' <summary>
    ''' Set Comparison Of Phenotypes in grid with numbre files = 2, 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setComparisonOfPhenotypes()
        ' Reads the dissimilarity matrix for the selected pair from TmpFreq.xml. The node text
        ' holds CRLF-separated rows of semicolon-separated values; the last character of each row
        ' is dropped before splitting, and the first row fixes the column count.
        Dim i, j As Integer
        ' Row name 
        Dim strColomnName As String
        ' row width 
        Dim irowWidth As Integer
        Dim dtComparisonOfPhenotypes As New DataTable
        Dim tbStyle As New DataGridTableStyle
        ' Starting as empty arrays means an empty node gives one label column and no rows: the
        ' column loop runs once for Length 0, and the row loop does not run.
        Dim tmp0() As String = New String() {}
        Dim tmp1() As String = New String() {}
        Dim RowText As String
        Dim sFirstRowName As String
        Dim x As New Xml.XmlDocument
        Dim y As Xml.XmlNode = Nothing
        Dim arrRowPhenoType() As String
        Dim arrListFileIndex() As String
        With oMessages
            sFirstRowName = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116190", "ph")
            RowText = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116200", "Phenotype")
        End With
        With DataMatrixDissimilarity
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
        End With
        ' The relative file name is resolved against the process's current directory, not the
        ' executable's folder.
        x.Load("TmpFreq.xml")
        ' Index 0, 1 and 2 select three different matrix nodes. Any other value leaves y as
        ' Nothing, and the method exits just below.
        Select Case getDissimilarityIndex()
            Case 0
                y = x.SelectSingleNode("FILES/FILE[@Name =""" & cboListFileView.SelectedItem & """]/SIMPLEMISMATCH")
            Case 1
                y = x.SelectSingleNode("FILES/FILE[@Name =""" & cboListFileView.SelectedItem & """]/JACCATDDISSIMILARITY")
            Case 2
                y = x.SelectSingleNode("FILES/FILE[@Name =""" & cboListFileView.SelectedItem & """]/DICEDISSIMILARITY")
        End Select
        ' On exit here the grid keeps its previous data source, but its table styles have already
        ' been cleared above.
        If IsNothing(y) Then Exit Sub
        If y.InnerText.Trim.Length > 0 Then
            tmp0 = Split(y.InnerText.Trim, vbCrLf)
            ' Example: a first row "0;0.5;" becomes "0;0.5", which gives two values and therefore
            ' three grid columns.
            tmp1 = Split(tmp0(0).Substring(0, tmp0(0).Length - 1), ";")
        End If
        ' Expects a "+" in the item. The next line reads element 1, so an item without "+" raises
        ' an index error.
        arrListFileIndex = cboListFileView.SelectedItem.split("+")
        ' Example: for a pair whose files sit first and third in lstFilesToRun, the label header
        ' is built from the message texts with 1 and 3 appended.
        RowText = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116301", "M116301") & getIndexFile(arrListFileIndex(0)) & " " & RowText & " " & oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116311", "M116311") & getIndexFile(arrListFileIndex(1))
        ' The inclusive upper bound gives tmp1.Length + 1 columns: column 0 for row labels and one
        ' column for each value.
        For i = 0 To tmp1.Length
            If i = 0 Then 'First colomn is repeated 
                strColomnName = RowText
                irowWidth = 150
            Else
                ' With the default prefix, value columns are named ph1, ph2 and so on, matching
                ' the row labels added below, so the matrix reads as phenotype against phenotype.
                strColomnName = sFirstRowName & CStr(i)
                irowWidth = 50
            End If
            setColomnsToGrid(strColomnName, irowWidth, dtComparisonOfPhenotypes, tbStyle)
        Next

        tbStyle.AllowSorting = False
        DataMatrixDissimilarity.TableStyles.Add(tbStyle)
        With dtComparisonOfPhenotypes
            For j = 0 To tmp0.GetLength(0) - 1 'raw
                ' Each row is re-split in the same way as the first. Its values fill slots 1
                ' onward, and slot 0 holds the label.
                tmp1 = Split(tmp0(j).Substring(0, tmp0(j).Length - 1), ";")
                ' ReDim to tmp1.Length allocates Length + 1 slots, one more than the values, to
                ' hold the label.
                ReDim arrRowPhenoType(tmp1.Length)
                arrRowPhenoType(0) = sFirstRowName & CStr(j + 1)
                For i = 0 To tmp1.Length - 1
                    ' Empty cells stay blank.
                    arrRowPhenoType(i + 1) = If(tmp1(i) = Nothing, "", OneZeroFormat(tmp1(i)))
                Next
                .Rows.Add(arrRowPhenoType)
            Next  'raw
            ' Disabling AllowNew hides the blank append row, so the read-only grid shows only the
            ' data rows.
            .DefaultView.AllowNew = False
        End With
        DataMatrixDissimilarity.DataSource = dtComparisonOfPhenotypes.DefaultView
        If Not x Is Nothing Then x = Nothing
    End Sub
    ''' <summary>
    ''' Shows a two-dimensional matrix of individuals. GetLength(0) gives the rows and GetLength(1)
    ''' the columns, and both sets of labels come from getRowsName of the selected file. The name
    ''' list therefore has to be at least as long as either dimension.
    ''' </summary>
    Private Sub setComparisonOfPhenotypes(ByVal arrComparisonOfPhenotypes As System.Array)
        Dim i, j As Integer
        ' Colomn name 
        Dim strColomnName As String
        Dim ArrComparisonOfPhenotypeRow() As String
        Dim RowText, PhenoTypeText, IndividualeText, PhenoName As String
        Dim dtComparisonOfPhenotypes As New DataTable
        Dim tbStyle As New DataGridTableStyle
        Dim arrrowName() As String
        With DataMatrixDissimilarity
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
        End With
        With oMessages
            ' "Individuals" is passed as the second argument of the message lookup for the first
            ' column's header.
            strColomnName = "Individuals"
            setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116220", strColomnName), 100, dtComparisonOfPhenotypes, tbStyle)
            PhenoTypeText = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116230", " i ")
            IndividualeText = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116240", " i ")
        End With
        PhenoName = cboListFileView.SelectedItem
        ' Falls back to the first combo item when nothing is selected, so labels can still be
        ' read. With an empty combo, PhenoName stays empty.
        If PhenoName = Nothing And cboListFileView.Items.Count > 0 Then PhenoName = cboListFileView.Items.Item(0)
        ' The file path is formed by plain concatenation, so sFilePath needs to end with a
        ' separator.
        arrrowName = oCommonFunction.getRowsName(sFilePath & PhenoName)
        For i = 0 To arrComparisonOfPhenotypes.GetLength(1) - 1
            RowText = arrrowName(i).Trim
            setColomnsToGrid(RowText, 45, dtComparisonOfPhenotypes, tbStyle)
        Next
        tbStyle.AllowSorting = False
        DataMatrixDissimilarity.TableStyles.Add(tbStyle)
        With dtComparisonOfPhenotypes
            For j = 0 To arrComparisonOfPhenotypes.GetLength(0) - 1 'raw
                ' Holds one label slot plus one slot for each matrix column.
                ReDim ArrComparisonOfPhenotypeRow(arrComparisonOfPhenotypes.GetLength(1))
                ArrComparisonOfPhenotypeRow(0) = arrrowName(j).Trim
                For i = 0 To arrComparisonOfPhenotypes.GetLength(1) - 1
                    If ChkSquare.Checked Then
                        ' With ChkSquare checked, an empty cell (j, i) is filled from the
                        ' transposed cell (i, j). Example: if (0,1) is empty and (1,0) holds 0.25,
                        ' both positions show 0.25.
                        ArrComparisonOfPhenotypeRow(i + 1) = If(arrComparisonOfPhenotypes(j, i) = Nothing, OneZeroFormat(arrComparisonOfPhenotypes(i, j)), OneZeroFormat(arrComparisonOfPhenotypes(j, i)))
                    Else

                        ' Unchecked, empty cells stay blank, so only the cells actually stored in
                        ' the array are displayed.
                        ArrComparisonOfPhenotypeRow(i + 1) = If(arrComparisonOfPhenotypes(j, i) = Nothing, "", OneZeroFormat(arrComparisonOfPhenotypes(j, i)))
                    End If
                Next
                .Rows.Add(ArrComparisonOfPhenotypeRow)
            Next  'raw
            .DefaultView.AllowNew = False
        End With
        DataMatrixDissimilarity.DataSource = dtComparisonOfPhenotypes.DefaultView
    End Sub
#End Region
#Region "Method CommunPhenoType"
    ''' <summary>
    ''' Set Data Commun PhenoType Grid 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setDataCommonPhenoType()
        ' Lists the phenotypes in the COMMONPHENOTYPES node of the selected pair. Each text line
        ' is a semicolon-separated record whose first field gets the row prefix, laid out over
        ' eleven columns whose headers include both files' positions.
        Dim dtCommonPhenotype As New DataTable
        Dim tbStyle As New DataGridTableStyle
        ' array of Phenotype 
        Dim arCommonPhenotype() As String
        ' row text in grid
        Dim strRowText As String
        Dim x As New Xml.XmlDocument()
        ' Every exception in this block is caught and ignored, for example a missing file, a
        ' missing node or an item without "+". The grid is then left as it was when the exception
        ' occurred.
        Try
            With DataCommonPhenoType
                ' Detaching the data source first makes sure the previous rows are gone even if a
                ' later step fails.
                .DataSource = Nothing
                .TableStyles.Clear()
                .ReadOnly = True
                .CaptionVisible = False
                ' The label stays hidden unless the node turns out to be empty.
                lblDataCommonPhenoTypeRows.Visible = False
            End With
            Dim y As Xml.XmlNode
            Dim tmp1() As String
            Dim File1ID, File2ID As Integer

            Dim tmp As String() = cboListFileView.SelectedItem.split("+")
            File1ID = getIndexFile(tmp(0))

            ' Element 1 exists only when the combo item contains "+". Otherwise the resulting
            ' exception ends the method through the Catch.
            File2ID = getIndexFile(tmp(1))
            With oMessages
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116250", "Phenotype"), 40, dtCommonPhenotype, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116260", "Binary pattern"), 250, dtCommonPhenotype, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116270", "Octal"), 110, dtCommonPhenotype, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116295", "Reverse Octal"), 110, dtCommonPhenotype, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116280", "HexaDecimal"), 110, dtCommonPhenotype, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116290", "BinaryDecimal"), 110, dtCommonPhenotype, tbStyle)
                ' Position numbers are appended to the header texts. For files at positions 2 and
                ' 4, these headers end in 2 and 4 respectively.
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116300", "M116300") & File1ID, 80, dtCommonPhenotype, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116310", "M116310") & File2ID, 80, dtCommonPhenotype, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116340", "Min"), 85, dtCommonPhenotype, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116320", "Freg1") & File1ID, 80, dtCommonPhenotype, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116330", "Freg2") & File2ID, 80, dtCommonPhenotype, tbStyle)
                ' This text is put in front of the first field of every data row.
                strRowText = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116350", "")
            End With
            tbStyle.AllowSorting = False
            DataCommonPhenoType.TableStyles.Add(tbStyle)
            ' With no selection the file is not read, and the grid binds to a table that has
            ' headers but no rows.
            If Not cboListFileView.SelectedIndex = -1 Then
                x.Load("TmpFreq.xml")
                y = x.SelectSingleNode("FILES/FILE[@Name =""" & cboListFileView.SelectedItem & """]/COMMONPHENOTYPES")
                ' If the node is not found, y is Nothing and this line throws, which the Catch
                ' absorbs.
                If y.InnerText.Trim.Length > 0 Then
                    ' The untrimmed text is split. Example: CRLF A CRLF B CRLF yields "", "A",
                    ' "B", "", and the loop below takes only entries 1 and 2.
                    arCommonPhenotype = Split(y.InnerText, vbCrLf)
                    With dtCommonPhenotype
                        Dim intCount As Integer
                        For intCount = 1 To arCommonPhenotype.Length - 2
                            tmp1 = Split(arCommonPhenotype(intCount), ";")
                            tmp1(0) = strRowText & tmp1(0)
                            .Rows.Add(tmp1)
                        Next
                    End With
                Else
                    ' When the node is empty, a message is shown in the label instead of any rows.
                    strRowText = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116351", "M116351")
                    lblDataCommonPhenoTypeRows.Visible = True
                    lblDataCommonPhenoTypeRows.Text = strRowText
                End If
            End If
            DataCommonPhenoType.DataSource = dtCommonPhenotype.DefaultView
        Catch ex As Exception
        End Try
        If Not x Is Nothing Then x = Nothing
    End Sub
#End Region

#Region ""
    ''' <summary>
    ''' Get the Index order of file in LstboxFile item 
    ''' </summary>
    ''' <param name="fileName">the file path</param>
    ''' <returns>the index of file in Listbox</returns>
    ''' <remarks></remarks>
    Private Function getIndexFile(ByVal fileName As String) As Integer
        ' Compares trimmed, upper-cased names, so case and surrounding spaces do not matter.
        ' Returns i + 1, the 1-based position. Example: with items A, B, C, " b" gives 2. A name
        ' that is not found ends the loop at i = Count, so "D" gives 4 and an empty list gives 1.
        Dim i As Integer
        Dim tmp As String
        For i = 0 To lstFilesToRun.Items.Count - 1
            tmp = lstFilesToRun.Items(i).Trim.ToUpper
            fileName = fileName.Trim.ToUpper
            If tmp.Equals(fileName) = True Then Exit For
        Next
        Return i + 1
    End Function
#End Region

#Region "DataGrid virulence frequency "
    ''' <summary>
    ''' Display Data  in the DataGridVirulenceFrequency part "Class of Virulence Wich Frequency phenotype type >0 in each population"
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setDataGridVirulenceFreguency(ByVal AverageSE As Boolean)
        ' Builds a table with one row per differential and one column per file. Row names come
        ' from the comma-separated column names of the first file in lstFilesToRun. Each file's
        ' VirulenceFregArray(j) goes to row j + 1, so the first file needs at least one more
        ' column name than the array has values.
        Dim i, j As Integer
        Dim tmp() As String
        Dim cFileProperty As Common.clsFileProperty
        Dim dtVirHF As New DataTable
        Dim tbStyle As New DataGridTableStyle
        Dim strColomnName As String
        Dim strFileType As String
        ' The first list item is the key for the file properties, so that file's columns label the
        ' rows for every population.
        cFileProperty = myHT(lstFilesToRun.Items(0))
        strFileType = oCommonFunction.getDataType(cFileProperty.FilePath)
        tmp = Split(oCommonFunction.getColomnName(cFileProperty.FilePath), ",")
        With DataGridVirulenceFrequency
            .TableStyles.Clear()
            .CaptionVisible = False
            With oMessages
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116360", " "), 100, dtVirHF, tbStyle)
                For i = 0 To lstFilesToRun.Items.Count - 1
                    ' Because + binds tighter than &, i + 1 is added before joining, which gives
                    ' headers "P1", "P2" and so on.
                    setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116370", "P") & i + 1, 85, dtVirHF, tbStyle)
                Next
                strColomnName = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116380", "Differentials")
            End With
            tbStyle.AllowSorting = False
            DataGridVirulenceFrequency.TableStyles.Add(tbStyle)
            With dtVirHF
                ' All rows are created first so that the value loop can write into them by index.
                For i = 0 To tmp.Length - 1
                    .Rows.Add(.NewRow())
                    If i = 0 Then
                        ' Row 0 carries the heading in column 0 and each file's name in the other
                        ' columns. This means tmp(0) is never shown.
                        .Rows(i).Item(0) = strColomnName
                    Else
                        .Rows(i).Item(0) = tmp(i)
                    End If
                Next
                ' Entry i of arrClasesFrequency fills grid column i + 1. A Nothing entry leaves
                ' its column empty.
                For i = 0 To arrClasesFrequency.Length - 1
                    If Not IsNothing(arrClasesFrequency(i)) Then
                        For j = 0 To arrClasesFrequency(i).VirulenceFregArray.Length - 1
                            If j = 0 Then .Rows(0).Item(i + 1) = arrClasesFrequency(i).cFileProperty.FileName
                            If AverageSE Then
                                ' Shows the mean, then Chr(177) (the plus-minus sign), then the
                                ' standard error formatted with three decimals. Example: a mean of
                                ' 0.5 with an SE of 0.1234 shows the mean followed by ± 0.123.
                                .Rows(j + 1).Item(i + 1) = OneZeroFormat(arrClasesFrequency(i).VirulenceFregArray(j)) & " " & Chr(177) & " " & Format(arrClasesFrequency(i).VirulenceFregSEArray(j), "0.000")
                                ' The button states change only when at least one value is
                                ' written. If every entry is Nothing, they keep their previous
                                ' state.
                                cmdAverage1.Enabled = True
                                cmdAverageSE1.Enabled = False
                            Else
                                cmdAverage1.Enabled = False
                                cmdAverageSE1.Enabled = True
                                .Rows(j + 1).Item(i + 1) = OneZeroFormat(arrClasesFrequency(i).VirulenceFregArray(j))
                            End If
                        Next
                    End If
                Next
                .DefaultView.AllowNew = False
            End With
        End With
        DataGridVirulenceFrequency.DataSource = dtVirHF.DefaultView
    End Sub
#End Region
#Region "Method DataVirulenceComplexity"
    ''' <summary>
    ''' Crate Datatable used as DataSource in DataVirulence grid 
    ''' Display DataVirulenceComplexity grid 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setDataGridVirulenceComplexity()
        ' Lists each phenotype of the selected file with its VC, RVC and U values, followed by two
        ' total rows. Entry 0 of arrFrequency is skipped; example: four entries produce rows ph1
        ' to ph3 from entries 1 to 3.
        Dim i, j As Integer
        Dim PhenoName As String
        Dim dtVirulence As New DataTable
        Dim tbStyle As New DataGridTableStyle
        Dim ArrDataVirulenceComplexity() As String
        Dim cFrequency As Common.clsFreguency
        cFrequency = Nothing
        With cboListFileView
            ' With no selection, arrFrequency keeps whatever an earlier call stored, while
            ' cFrequency stays Nothing.
            If .Items.Count > 0 And .SelectedIndex >= 0 Then
                cFrequency = arrClasesFrequency(.SelectedIndex)
                arrFrequency = arrClasesFrequency(.SelectedIndex).arrFrequency()
            End If
        End With

        With DataVirulenceComplexity
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
            With oMessages
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116390", "Phenotype"), 100, dtVirulence, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116400", "Binary pattern"), 300, dtVirulence, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116410", "VC"), 45, dtVirulence, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116420", "RVC"), 45, dtVirulence, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116430", "U"), 45, dtVirulence, tbStyle)
                PhenoName = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116440", "ph")
            End With
            tbStyle.AllowSorting = False
            .TableStyles.Add(tbStyle)
            With dtVirulence
                ' If arrFrequency is Nothing, only the column headers are shown.
                If Not IsNothing(arrFrequency) Then
                    j = 1
                    For i = 1 To arrFrequency.Length - 1  'phenotype loop
                        ReDim ArrDataVirulenceComplexity(4)
                        ArrDataVirulenceComplexity(0) = PhenoName & CStr(j)
                        ArrDataVirulenceComplexity(1) = arrFrequency(i).PhenoType
                        ' VC is written as it is, while RVC and U pass through OneZeroFormat.
                        ArrDataVirulenceComplexity(2) = arrFrequency(i).VC
                        ArrDataVirulenceComplexity(3) = OneZeroFormat(arrFrequency(i).RVC)
                        ArrDataVirulenceComplexity(4) = OneZeroFormat(arrFrequency(i).U)
                        .Rows.Add(ArrDataVirulenceComplexity)
                        j += 1
                    Next        'phenotype loop
                    ' The two total rows appear only when a combo item is selected, even if
                    ' arrFrequency still holds rows from an earlier call.
                    If Not IsNothing(cFrequency) Then
                        ReDim ArrDataVirulenceComplexity(4)
                        ArrDataVirulenceComplexity(0) = " "
                        ArrDataVirulenceComplexity(1) = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116460", "Total phenotypes ")
                        ArrDataVirulenceComplexity(2) = OneZeroFormat(cFrequency.VCTotalPhenoType)
                        ArrDataVirulenceComplexity(3) = OneZeroFormat(cFrequency.RVCTotalPhenoType)
                        ArrDataVirulenceComplexity(4) = OneZeroFormat(cFrequency.UTotalPhenoType)
                        .Rows.Add(ArrDataVirulenceComplexity)
                        ReDim ArrDataVirulenceComplexity(4)
                        ArrDataVirulenceComplexity(0) = " "

                        ArrDataVirulenceComplexity(1) = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116470", "Total Individuals ")
                        ArrDataVirulenceComplexity(2) = OneZeroFormat(cFrequency.VCTotalIndividuals)
                        ArrDataVirulenceComplexity(3) = OneZeroFormat(cFrequency.RVCTotalIndividuals)
                        ArrDataVirulenceComplexity(4) = OneZeroFormat(cFrequency.UTotalIndividuals)
                        .Rows.Add(ArrDataVirulenceComplexity)
                    End If
                End If
                .DefaultView.AllowNew = False
            End With
        End With
        DataVirulenceComplexity.DataSource = dtVirulence.DefaultView
    End Sub
#End Region
#Region "frequency one  files Data "

    ''' <summary>
    ''' Display datagrid corresponding to frequency  data one file selected in the combobox
    ''' </summary>
    ''' <param name="currentDatagrid"></param>
    ''' <remarks></remarks>
    Private Sub setOneFileBetweenComparisonOfIndividuals(ByVal currentDatagrid As DataGrid, ByVal indexListFile As Integer, ByVal AverageSE As Boolean)
        ' Fills the grid given by the caller from arrClasesFrequency at the caller's index, and
        ' stores that entry's array in the shared arrFrequency. The table has seven columns:
        ' label, binary pattern, octal, reverse octal, hexadecimal, binary-decimal and frequency.
        Dim i, j As Integer
        Dim PhenoName As String
        Dim dtComparisonOfIndividuals As New DataTable
        Dim tbStyle As New DataGridTableStyle
        Dim ArrayComparisonOfIndividualRow() As String
        Dim cFrequency As Common.clsFreguency
        Cursor.Current = Cursors.WaitCursor
        ' A negative index skips the assignment, so rows come from whatever arrFrequency already
        ' held.
        If Not (indexListFile < 0) Then
            cFrequency = arrClasesFrequency(indexListFile)
            arrFrequency = arrClasesFrequency(indexListFile).arrFrequency()
        End If
        With currentDatagrid
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
            With oMessages
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116480", "Phenotype"), 80, dtComparisonOfIndividuals, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116490", "Binary pattern"), 100, dtComparisonOfIndividuals, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116500", "Octal"), 100, dtComparisonOfIndividuals, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116525", "Reverse Octal"), 100, dtComparisonOfIndividuals, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116510", "HexaDecimal"), 100, dtComparisonOfIndividuals, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116520", "BinaryDecimal"), 100, dtComparisonOfIndividuals, tbStyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116530", "FreqPhenoType"), 90, dtComparisonOfIndividuals, tbStyle)
                PhenoName = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116540", "ph")
            End With
            tbStyle.AllowSorting = False
            .TableStyles.Add(tbStyle)
            If Not IsNothing(arrFrequency) Then
                j = 1
                With dtComparisonOfIndividuals
                    ' Starts at 1, the same as the complexity grid, so entry 0 never produces a
                    ' row and the labels run ph1, ph2 and so on.
                    For i = 1 To arrFrequency.Length - 1
                        ReDim ArrayComparisonOfIndividualRow(6)
                        ArrayComparisonOfIndividualRow(0) = PhenoName & CStr(j)
                        ArrayComparisonOfIndividualRow(1) = arrFrequency(i).PhenoType
                        ArrayComparisonOfIndividualRow(2) = arrFrequency(i).Octal
                        ArrayComparisonOfIndividualRow(3) = arrFrequency(i).ReverseOctal
                        ArrayComparisonOfIndividualRow(4) = arrFrequency(i).HexaDecimal
                        ArrayComparisonOfIndividualRow(5) = arrFrequency(i).BinaryDecimal

                        If AverageSE Then
                            ' Shows the frequency, then ±, then its standard error. This toggles
                            ' cmdAverage and cmdAverageSE, not the buttons used by the virulence
                            ' frequency grid.
                            ArrayComparisonOfIndividualRow(6) = OneZeroFormat(arrFrequency(i).FreqPhenoType) & " " & Chr(177) & " " & OneZeroFormat(arrFrequency(i).SEFreqPhenoType)
                            cmdAverage.Enabled = True
                            cmdAverageSE.Enabled = False
                        Else
                            cmdAverage.Enabled = False
                            cmdAverageSE.Enabled = True
                            ArrayComparisonOfIndividualRow(6) = OneZeroFormat(arrFrequency(i).FreqPhenoType)
                        End If

                        .Rows.Add(ArrayComparisonOfIndividualRow)
                        j += 1
                    Next
                End With
            End If
        End With
        currentDatagrid.DataSource = dtComparisonOfIndividuals.DefaultView
        ' Restores the cursor that was set at the start, once the grid has been bound.
        Cursor.Current = Cursors.Default
    End Sub

#End Region


End Class
