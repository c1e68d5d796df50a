' Fills the form's result grids for descriptive analysis: dissimilarity matrices between
' phenotypes or individuals, phenotypes common to two files, virulence frequency per file, and
' virulence complexity and phenotype frequencies for one file. Each builder clears the target
' grid's table styles, adds columns through setColomnsToGrid into a new DataTable and
' DataGridTableStyle, adds rows as string arrays, and binds the table's DefaultView. Data comes
' either from TmpFreq.xml, keyed by the name selected in cboListFileView, or from the in-memory
' arrClasesFrequency list, indexed by a combo or list position. Two builders write the shared
' arrFrequency field, so calling one without a valid index shows whatever the previous call left
' there. Paired entries of the form "A+B" are turned into 1-based positions in lstFilesToRun by
' getIndexFile.
Imports Common

Partial Public Class frmDataEntryGroup
    Inherits System.Windows.Forms.Form

#Region "Variables declaration"
#End Region

#Region "Calculate Comparison of Phenotypes"

    ''' <summary>
    ''' Shows the dissimilarity matrix stored in TmpFreq.xml for the selected file pair, using the
    ''' measure picked in cboDissimilarity, where index 0, 1 or 2 each maps to its own child
    ''' element. The node text holds one CRLF-separated line per phenotype, each a ";"-separated
    ''' list whose last character is dropped before splitting.
    ''' </summary>
    Private Sub setComparisonOfPhenotypes()
        Dim rowCount As Integer, colCount As Integer
        Dim dt As New DataTable()
        Dim colStyle As New DataGridTableStyle()
        Dim arrResult As String(), arrValues As String()
        Dim colNameToGrid As String, widthToGrid As Integer
        Dim n As String, Ph As String, xmlDoc As New Xml.XmlDocument, xmlNode As Xml.XmlNode = Nothing
        Dim arrStr As String(), arrStrTmp As String()

        n = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116190", "ph")
        Ph = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116200", "Phenotype")
        ' Styles are cleared before the early exits below, so a missing or empty node still
        ' removes the old layout while the data source is left as it was.
        With DataMatrixDissimilarity
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
        End With
        xmlDoc.Load("TmpFreq.xml")
        ' Any other index leaves xmlNode as Nothing and the method returns at the check below.
        Select Case cboDissimilarity.SelectedIndex
            Case 0
                xmlNode = xmlDoc.SelectSingleNode("FILES/FILE[@Name ='" + cboListFileView.SelectedItem + "']/SIMPLEMISMATCH")
            Case 1
                xmlNode = xmlDoc.SelectSingleNode("FILES/FILE[@Name ='" + cboListFileView.SelectedItem + "']/JACCATDDISSIMILARITY")
            Case 2
                xmlNode = xmlDoc.SelectSingleNode("FILES/FILE[@Name ='" + cboListFileView.SelectedItem + "']/DICEDISSIMILARITY")
        End Select

        If IsNothing(xmlNode) Then
            Exit Sub
        End If
        If xmlNode.InnerText.Trim.Length > 0 Then
            ' Trimming first removes a trailing CRLF, so no empty final line is produced. The
            ' first line alone sets the column count: "0;0.5;" becomes "0;0.5", giving two values
            ' and so three grid columns (the header column plus n1 and n2).
            arrResult = Split(xmlNode.InnerText.Trim(), vbCrLf)
            arrValues = Split(arrResult(0).Substring(0, arrResult(0).Length - 1), ";")
        Else
            Exit Sub
        End If

        ' The selected item names two files joined by "+"; each part is turned into its 1-based
        ' position in lstFilesToRun and built into the first column's header.
        arrStrTmp = cboListFileView.SelectedItem.split("+")
        Ph = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116301", "M116301") & getIndexFile(arrStrTmp(0)) & " " & Ph & " " & oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116311", "M116311") & getIndexFile(arrStrTmp(1))


        ' Runs arrValues.Length + 1 times: column 0 is the wide header column, and columns 1..N
        ' are labelled n followed by the column number.
        For colCount = 0 To arrValues.Length
            If colCount = 0 Then
                colNameToGrid = Ph
                widthToGrid = 150
            Else
                colNameToGrid = n & colCount
                widthToGrid = 50
            End If
            setColomnsToGrid(colNameToGrid, widthToGrid, dt, colStyle)
        Next
        colStyle.AllowSorting = False
        DataMatrixDissimilarity.TableStyles.Add(colStyle)

        With dt
            ' Each row is labelled n & (rowCount + 1), because + binds tighter than &, so row 0
            ' gets the same suffix 1 as the first value column. Fields equal to Nothing, which in
            ' VB includes empty strings, are shown blank instead of being formatted.
            For rowCount = 0 To arrResult.GetLength(0) - 1
                arrValues = Split(arrResult(rowCount).Substring(0, arrResult(rowCount).Length - 1), ";")
                ' Sized one slot larger than the values, because slot 0 holds the row label.
                ReDim arrStr(arrValues.Length)
                arrStr(0) = n & rowCount + 1
                For colCount = 0 To arrValues.Length - 1
                    If arrValues(colCount) = Nothing Then arrStr(colCount + 1) = "" Else arrStr(colCount + 1) = OneZeroFormat(CType(arrValues(colCount), Single))
                Next
                .Rows.Add(arrStr)
            Next
            .DefaultView.AllowNew = False
        End With
        DataMatrixDissimilarity.DataSource = dt.DefaultView
        If Not xmlDoc Is Nothing Then
            xmlDoc = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Overload that builds the individual-by-individual matrix from a two-dimensional array:
    ''' dimension 0 gives the rows and dimension 1 gives the columns. Both the row and column
    ''' headers come from the names getRowsName returns for the selected file, so that list needs at
    ''' least as many entries as either dimension.
    ''' </summary>
    Private Sub setComparisonOfPhenotypes(ByVal arrComparisonOfPhenotypes As Array)
        Dim rowCount As Integer, colCount As Integer
        Dim dt As New DataTable()
        Dim colStyle As New DataGridTableStyle()
        Dim arrValues As String()
        Dim colNameToGrid As String, n As String, Ph As String
        Dim arrIndividualsName As String()

        With DataMatrixDissimilarity
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
        End With

        With oMessages
            setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116220", "Individuals"), 100, dt, colStyle)
            n = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116230", " i ")
            Ph = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116240", " i ")
        End With

        arrIndividualsName = oCommonFunction.getRowsName(sFilePath & cboListFileView.SelectedItem)
        For colCount = 0 To arrComparisonOfPhenotypes.GetLength(1) - 1
            colNameToGrid = arrIndividualsName(colCount).Trim
            setColomnsToGrid(colNameToGrid, 45, dt, colStyle)
        Next
        colStyle.AllowSorting = False
        DataMatrixDissimilarity.TableStyles.Add(colStyle)

        With dt
            For rowCount = 0 To arrComparisonOfPhenotypes.GetLength(0) - 1
                ReDim arrValues(arrComparisonOfPhenotypes.GetLength(1))
                arrValues(0) = arrIndividualsName(rowCount).Trim
                For colCount = 0 To arrComparisonOfPhenotypes.GetLength(1) - 1
                    ' With ChkSquare checked, an empty cell (r, c) is filled from its mirror (c,
                    ' r), which turns a triangular matrix into a full square one; for example, an
                    ' empty (0,2) shows the value stored at (2,0). This reads (c, r), so in this
                    ' mode the array must be square. When unchecked, empty cells stay blank.
                    If ChkSquare.Checked Then
                        arrValues(colCount + 1) = IIf(arrComparisonOfPhenotypes(rowCount, colCount) = Nothing, _
                                          OneZeroFormat(CType(arrComparisonOfPhenotypes(colCount, rowCount), Single)), _
                                          OneZeroFormat(CType(arrComparisonOfPhenotypes(rowCount, colCount), Single)))
                    Else
                        arrValues(colCount + 1) = IIf(arrComparisonOfPhenotypes(rowCount, colCount) = Nothing, "", OneZeroFormat(CType(arrComparisonOfPhenotypes(rowCount, colCount), Single)))

                    End If
                Next
                .Rows.Add(arrValues)
            Next
            .DefaultView.AllowNew = False
        End With
        DataMatrixDissimilarity.DataSource = dt.DefaultView
    End Sub


#End Region

#Region "Common Phenotype"
    ''' <summary>
    ''' Lists the phenotypes shared by the two files of the selected pair, read from the
    ''' COMMONPHENOTYPES element of TmpFreq.xml. The count and frequency headers carry each file's
    ''' 1-based position, so they follow the file order in lstFilesToRun.
    ''' </summary>
    Private Sub setDataCommonPhenoType()
        Dim rowCount As Integer
        Dim dt As New DataTable()
        Dim colStyle As New DataGridTableStyle()
        Dim arrResult As String()
        Dim freq As String
        Dim xmlDoc As New Xml.XmlDocument, xmlNode As Xml.XmlNode
        Dim arrValues As String(), arrStrTmp As String()
        Dim indexFile1 As Integer, indexFile2 As Integer

        With DataCommonPhenoType
            .DataSource = Nothing
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
        End With
        lblDataCommonPhenoTypeRows.Visible = False

        ' With no selection both indexes stay 0, so "0" is appended to the per-file headers, and
        ' the columns are still built and an empty table is bound at the end.
        If cboListFileView.SelectedIndex <> -1 Then
            arrStrTmp = cboListFileView.SelectedItem.split("+")
            indexFile1 = getIndexFile(arrStrTmp(0))
            indexFile2 = getIndexFile(arrStrTmp(1))
        End If

        With oMessages
            setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116250", "Phenotype"), 40, dt, colStyle)
            setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116260", "Binary pattern"), 250, dt, colStyle)
            setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116270", "Octal"), 110, dt, colStyle)
            setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116280", "HexaDecimal"), 110, dt, colStyle)
            setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116290", "BinaryDecimal"), 110, dt, colStyle)
            setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116300", "M116300") & indexFile1, 80, dt, colStyle)
            setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116310", "M116310") & indexFile2, 80, dt, colStyle)
            setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116340", "Min"), 85, dt, colStyle)
            setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116320", "Freg1") & indexFile1, 80, dt, colStyle)
            setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116330", "Freg2") & indexFile2, 80, dt, colStyle)
            ' freq is a prefix placed before each phenotype identifier in the first column.
            freq = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116350", "")
        End With

        colStyle.AllowSorting = False
        DataCommonPhenoType.TableStyles.Add(colStyle)

        If cboListFileView.SelectedIndex <> -1 Then
            xmlDoc.Load("TmpFreq.xml")
            xmlNode = xmlDoc.SelectSingleNode("FILES/FILE[@Name ='" + cboListFileView.SelectedItem + "']/COMMONPHENOTYPES")
            If xmlNode.InnerText.Trim.Length > 0 Then
                ' Unlike the dissimilarity text, this text is split without trimming, and the loop
                ' skips the first and last entries. For example, "h" CRLF "a;b" CRLF "c;d" CRLF
                ' splits into four entries, and only "a;b" and "c;d" become rows. Each line
                ' supplies the column values in order; only the first value gets the prefix.
                arrResult = Split(xmlNode.InnerText, vbCrLf)

                With dt
                    For rowCount = 1 To arrResult.Length - 2
                        arrValues = Split(arrResult(rowCount), ";")
                        arrValues(0) = freq & arrValues(0)
                        .Rows.Add(arrValues)
                    Next
                End With
            Else
                ' Empty text shows message M116351 in the label instead of rows, and the grid is
                ' still bound to the empty table.
                freq = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116351", "M116351")
                lblDataCommonPhenoTypeRows.Visible = True
                lblDataCommonPhenoTypeRows.Text = freq
            End If
        End If
        DataCommonPhenoType.DataSource = dt.DefaultView
        If Not xmlDoc Is Nothing Then
            xmlDoc = Nothing
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Returns the 1-based position of fileName in lstFilesToRun, comparing trimmed, upper-cased
    ''' text. Exit For keeps count at the matching index. Without a match the loop ends with count
    ''' equal to Items.Count, so the result is one past the last position. Example: with three items
    ''' and a match at index 1 it returns 2; with no match it returns 4.
    ''' </summary>
    Private Function getIndexFile(ByVal fileName As String) As Integer
        Dim count As Integer
        Dim file As String
        For count = 0 To lstFilesToRun.Items.Count - 1
            file = lstFilesToRun.Items(count).Trim.ToUpper()
            fileName = fileName.Trim.ToUpper()
            If file.Equals(fileName) Then
                Exit For
            End If
        Next
        Return count + 1
    End Function

#Region "Virulence Frequency"

    ''' <summary>
    ''' Builds a table with one row per column name of the first file and one column per file in
    ''' lstFilesToRun. Row 0 holds the caption and each file name. Frequency value j of
    ''' arrClasesFrequency item i goes to row j+1 and column i+1.
    ''' </summary>
    Private Sub setDataGridVirulenceFreguency(ByVal AverageSE As Boolean)
        Dim i As Integer, j As Integer, arrValues As String()
        Dim dt As New DataTable()
        Dim colStyle As New DataGridTableStyle()
        Dim oFileProperty As clsFileProperty
        Dim DataType As String, colname As String
        ' myHT is looked up by the list item text. The first file's column names give the row
        ' captions for every file, so each item's VirulenceFregArray must have fewer entries than
        ' this name list.
        oFileProperty = myHT(lstFilesToRun.Items(0))
        DataType = oCommonFunction.getDataType(oFileProperty.FilePath)
        Dim arrColname() As String = Split(oCommonFunction.getColomnName(oFileProperty.FilePath), ",")

        With DataGridVirulenceFrequency
            .TableStyles.Clear()
            .CaptionVisible = False
        End With

        With oMessages
            setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116360", " "), 100, dt, colStyle)
            For i = 0 To lstFilesToRun.Items.Count - 1
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116370", "P") & i + 1, 85, dt, colStyle)
            Next
            colname = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116380", "Differentials")
        End With

        colStyle.AllowSorting = False
        DataGridVirulenceFrequency.TableStyles.Add(colStyle)

        With dt
            For i = 0 To arrColname.Length() - 1
                .Rows.Add(.NewRow)
                ' Entry 0 of the name list is replaced by the caption, and entries from 1 on label
                ' the rows that frequency index j fills at row j+1.
                If (i = 0) Then
                    .Rows(i).Item(0) = colname
                Else
                    .Rows(i).Item(0) = arrColname(i)
                End If
            Next

            For i = 0 To arrClasesFrequency.Length - 1
                For j = 0 To arrClasesFrequency(i).VirulenceFregArray.Length - 1
                    If (j = 0) Then
                        .Rows(0).Item(i + 1) = arrClasesFrequency(i).cFileProperty.FileName
                    End If
                    ' AverageSE appends a plus-minus sign and the standard error, formatted to
                    ' three decimals. The button toggles leave only the button for the other view
                    ' enabled. They run once per value, so with no frequency values the buttons
                    ' keep their previous state.
                    If (AverageSE) Then
                        .Rows(j + 1).Item(i + 1) = _
                            OneZeroFormat(CType(arrClasesFrequency(i).VirulenceFregArray(j), Single)) + " " + CType(Chr(177), String) + " " + _
                            Format(arrClasesFrequency(i).VirulenceFregSEArray(j), "0.000")
                        cmdAverage1.Enabled = True
                        cmdAverageSE1.Enabled = False
                    Else
                        cmdAverage1.Enabled = False
                        cmdAverageSE1.Enabled = True
                        .Rows(j + 1).Item(i + 1) = OneZeroFormat(CType(arrClasesFrequency(i).VirulenceFregArray(j), Single))
                    End If
                Next
            Next
            .DefaultView.AllowNew = False
        End With

        DataGridVirulenceFrequency.DataSource = dt.DefaultView

    End Sub

#End Region

#Region "Virulence Complexity"

    ''' <summary>
    ''' Shows virulence complexity for the file selected in cboListFileView. Entries of its
    ''' frequency array from index 1 on (entry 0 is skipped) become rows labelled Ph plus a counter,
    ''' followed by two total rows, one for phenotypes and one for individuals.
    ''' </summary>
    Private Sub setDataGridVirulenceComplexity()
        Dim i As Integer, j As Integer, arrFreqPhenoType As String(), iCpt As Integer
        Dim dt As New DataTable()
        Dim colStyle As New DataGridTableStyle()
        Dim oFreq As clsFreguency = Nothing
        Dim Ph As String

        With cboListFileView
            ' arrClasesFrequency is indexed by the combo position, so its order must match the
            ' combo list. Without a selection oFreq stays Nothing and arrFrequency keeps its
            ' earlier value, so phenotype rows from a previous call may show while the total rows
            ' are left out.
            If .Items.Count > 0 And .SelectedIndex >= 0 Then
                oFreq = arrClasesFrequency(.SelectedIndex)
                arrFrequency = arrClasesFrequency(.SelectedIndex).arrFrequency
            End If
        End With

        With DataVirulenceComplexity
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
        End With

        With oMessages
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116390", "Phenotype"), 100, dt, colStyle)
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116400", "Binary pattern"), 300, dt, colStyle)
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116410", "VC"), 45, dt, colStyle)
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116420", "RVC"), 45, dt, colStyle)
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116430", "U"), 45, dt, colStyle)
            Ph = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116440", "ph")
        End With

        colStyle.AllowSorting = False
        DataVirulenceComplexity.TableStyles.Add(colStyle)

        With dt
            If Not IsNothing(arrFrequency) Then
                iCpt = 1
                ' iCpt starts at 1 like i and rises with it, so each label suffix equals the array
                ' index; for example, entry 3 is shown as Ph & 3.
                For i = 1 To arrFrequency.Length - 1
                    ' VC is placed as it is, while RVC and U are formatted through OneZeroFormat.
                    arrFreqPhenoType = New String() {Ph & iCpt, arrFrequency(i).PhenoType, arrFrequency(i).VC, _
                                                     OneZeroFormat(arrFrequency(i).RVC), OneZeroFormat(arrFrequency(i).U)}
                    .Rows.Add(arrFreqPhenoType)
                    iCpt += 1
                Next

                If Not IsNothing(oFreq) Then
                    arrFreqPhenoType = New String() {" ", oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116460", "Total phenotypes "), OneZeroFormat(oFreq.VCTotalPhenoType), OneZeroFormat(oFreq.RVCTotalPhenoType), OneZeroFormat(oFreq.UTotalPhenoType)}
                    .Rows.Add(arrFreqPhenoType)
                    arrFreqPhenoType = New String() {" ", oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116470", "Total Individuals "), OneZeroFormat(oFreq.VCTotalIndividuals), OneZeroFormat(oFreq.RVCTotalIndividuals), OneZeroFormat(oFreq.UTotalIndividuals)}
                    .Rows.Add(arrFreqPhenoType)
                End If
            End If
            .DefaultView.AllowNew = False
        End With
        DataVirulenceComplexity.DataSource = dt.DefaultView
    End Sub

#End Region

#Region "Comparison Of Individuals"

    ''' <summary>
    ''' Fills the given grid with the phenotype frequency table for the file at indexListFile in
    ''' arrClasesFrequency, skipping array entry 0. A negative index leaves arrFrequency as the
    ''' previous call set it, so the grid shows that earlier data.
    ''' </summary>
    Private Sub setOneFileBetweenComparisonOfIndividuals(ByVal currentDatagrid As DataGrid, ByVal indexListFile As Integer, ByVal AverageSE As Boolean)
        Dim i As Integer, arrFreqPhenoType As String(), iCpt As Integer
        Dim dt As New DataTable()
        Dim colStyle As New DataGridTableStyle()
        Dim Ph As String
        Dim oFreq As clsFreguency
        Cursor.Current = Cursors.WaitCursor

        If Not indexListFile < 0 Then
            oFreq = arrClasesFrequency(indexListFile)
            arrFrequency = arrClasesFrequency(indexListFile).arrFrequency
        End If

        With currentDatagrid
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
        End With

        With oMessages
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116480", "Phenotype"), 80, dt, colStyle)
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116490", "Binary pattern"), 100, dt, colStyle)
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116500", "Octal"), 100, dt, colStyle)
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116510", "HexaDecimal"), 100, dt, colStyle)
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116520", "BinaryDecimal"), 100, dt, colStyle)
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116530", "FreqPhenoType"), 90, dt, colStyle)
            Ph = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116540", "ph")
        End With

        colStyle.AllowSorting = False
        currentDatagrid.TableStyles.Add(colStyle)

        If Not IsNothing(arrFrequency) Then
            iCpt = 1
            With dt
                For i = 1 To arrFrequency.Length - 1
                    ' This array is replaced in both branches below. The final column shows the
                    ' phenotype frequency, with a plus-minus sign and its standard error added
                    ' when AverageSE is set.
                    arrFreqPhenoType = New String() {Ph & iCpt, arrFrequency(i).PhenoType, arrFrequency(i).Octal, _
                                                     arrFrequency(i).HexaDecimal, arrFrequency(i).BinaryDecimal}
                    If AverageSE Then
                        arrFreqPhenoType = New String() {Ph & iCpt, arrFrequency(i).PhenoType, _
                                                    arrFrequency(i).Octal, arrFrequency(i).HexaDecimal, _
                                                    arrFrequency(i).BinaryDecimal, _
                                                         OneZeroFormat(CType(arrFrequency(i).FreqPhenoType, Single)) & _
                                                         " " + CType(Chr(177), String) + " " + OneZeroFormat(arrFrequency(i).SEFreqPhenoType)}
                        ' As in the virulence frequency grid, only the button for the other view
                        ' stays enabled, and when there are no rows the buttons keep their state.
                        cmdAverage.Enabled = True
                        cmdAverageSE.Enabled = False
                    Else
                        cmdAverage.Enabled = False
                        cmdAverageSE.Enabled = True
                        arrFreqPhenoType = New String() {Ph & iCpt, arrFrequency(i).PhenoType, _
                                                    arrFrequency(i).Octal, arrFrequency(i).HexaDecimal, _
                                                    arrFrequency(i).BinaryDecimal, OneZeroFormat(CType(arrFrequency(i).FreqPhenoType, Single))}
                    End If

                    .Rows.Add(arrFreqPhenoType)
                    iCpt += 1
                Next
            End With
        End If
        currentDatagrid.DataSource = dt.DefaultView
        Cursor.Current = Cursors.Default
    End Sub

#End Region

End Class
