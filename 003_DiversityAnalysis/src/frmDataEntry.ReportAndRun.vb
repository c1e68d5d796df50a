' Writes a multi-population diversity report to a tab-separated text file, rebuilds the result
' tabs for single-table and multi-table runs, and fills the comparison-of-differentials grids.
' SaveToFileMoreOneTable starts the report with an empty WriteFile call and writes the virulence
' frequency table. It then calls writeIndexs once per index grid, and each call appends one block
' to the same lblSaveToFile path, so the file's section order is the call order. fRunOneTable and
' fRunMoreOneTable reset the TabFrequ pages and localize their captions. They then return the
' Boolean result of the matching array-building function. setDataGridComparisonOfDiff binds a
' read-only average grid and a read-only SE grid for the file selected in cboListFileView.
Imports System.Data.SqlClient
Imports Common.InsertIntoDB
Imports System.Text
Imports _ImportTools = Common.InsertIntoDB
Imports System.IO
Imports System.IO.File
Imports Common.cIOFiles
Imports Common.clsExcel
Imports Common.cData
Imports ProgressWindow
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

#Region "Save to file begin"

    ''' <summary>
    ''' Builds the report for a run over several files. It reads arrClasesBetweenPopulationDiversity
    ''' and every DataGrid named below, so it must run after those arrays and grids have been
    ''' filled.
    ''' </summary>
    Private Sub SaveToFileMoreOneTable()
        ' The empty WriteFile call comes before every AppendToFile that follows, including the
        ' ones inside writeIndexs, and all of them target this same lblSaveToFile path.
        Dim ioo As New clsIOFiles(lblSaveToFile.Text)
        ioo.Xml = ""
        ioo.WriteFile()
        Dim s As StringBuilder
        Dim i, jj As Integer
        s = New StringBuilder
        s.Append(Constants.vbNewLine)
        s.Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105750", "Population")).Append(Constants.vbTab)
        s.Append(Constants.vbNewLine)

        Dim arrCol() As String
        ' Column names come only from the first file listed in lstFilesToRun, split on commas.
        ' Element 0 is skipped by the row loop below, so names {"X","A","B"} produce rows A and B.
        arrCol = Split(oCommonFunction.getColomnName(myHT(lstFilesToRun.Items(0)).FilePath), ",")
        s.Append(Constants.vbNewLine)
        s.Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115440", "Virulence Freguency")).Append(Constants.vbNewLine)
        s.Append(Constants.vbNewLine)
        s.Append(Constants.vbTab).Append(Constants.vbTab)
        ' Writes one "P" caption per population (P1, P2, ...), each followed by two tabs so it
        ' lines up with the two-tab value cells below.
        For i = 0 To arrClasesBetweenPopulationDiversity.Length - 1
            s.Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115460", "P") & CStr(i + 1)).Append(Constants.vbTab).Append(Constants.vbTab)
        Next
        s.Append(Constants.vbNewLine)
        s.Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115470", "File name")).Append(Constants.vbTab).Append(Constants.vbTab)
        For i = 0 To arrClasesBetweenPopulationDiversity.Length - 1
            s.Append(arrClasesBetweenPopulationDiversity(i).cFileProperty.FileName).Append(Constants.vbTab).Append(Constants.vbTab)
        Next
        s.Append(Constants.vbNewLine)
        ' File row jj reads array index jj - 1 because arrCol(0) is the label column. For example,
        ' jj = 1 prints arrCol(1) with the average and SD stored at index 0 of each population.
        For jj = 1 To arrCol.Length - 1
            s.Append(arrCol(jj)).Append(Constants.vbTab).Append(Constants.vbTab)
            For i = 0 To myHT.Count - 1
                ' The form-level fields arrVirulenceFreguencyAverage and
                ' arrVirulenceFreguencyAverageSd are overwritten for each population. After the
                ' loop they hold the last population's arrays.
                arrVirulenceFreguencyAverage = arrClasesBetweenPopulationDiversity(i).ArrComparisonVirulanceFreguenciesAverage
                arrVirulenceFreguencyAverageSd = arrClasesBetweenPopulationDiversity(i).ArrComparisonVirulanceFreguenciesSD
                ' Each cell is the average, a space, the plus-minus sign Chr(177), a space, then
                ' the SD, with both numbers passed through OneZeroFormat.
                s.Append(OneZeroFormat(arrVirulenceFreguencyAverage(jj - 1)) & " " & Chr(177) & " " & OneZeroFormat(arrVirulenceFreguencyAverageSd(jj - 1))).Append(Constants.vbTab).Append(Constants.vbTab)
            Next
            s.Append(Constants.vbNewLine)
        Next
        s.Append(Constants.vbNewLine)
        s.Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115435", "M115435"))
        s.Append(Constants.vbNewLine)

        ' The virulence block and the trailing heading are written in one append, before any index
        ' section is added.
        ioo.Xml = s.ToString
        ioo.AppendToFile()

        With oMessages
            ' Each writeIndexs call appends one section. The Nei, Rogers and Obdefen/Leonard pairs
            ' are written on every save, each mean grid followed by its SD grid.
            writeIndexs(DataGridNei1972, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111400", "Nei1972"))
            writeIndexs(DataGridNei1972SD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115590", "Nei1972SD"))
            writeIndexs(DataGridNei1973, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111410", "Nei1973"))
            writeIndexs(DataGridNei1973SD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115600", "Nei1973SD"))
            writeIndexs(DataGridRogers, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111430", "Rogers"))
            writeIndexs(DataGridRogersSD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115630", "RogersSD"))
            writeIndexs(DataGridObdefenLeonard, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111440", "ObdefenLeonard"))
            writeIndexs(DataGridObdefenLeonardSD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115620", "ObdefenLeonardSD"))

            ' The checkboxes gate the similarity coefficients, and each checked coefficient
            ' adds its DAD, KB and Obdefen/DiffAP sections. The report groups by index first
            ' and coefficient second, so moving these blocks changes the section order in the
            ' file.
            If ChkSimple.CheckState = CheckState.Checked Then
                writeIndexs(DataGridDADSimple, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111450", "DADSimple"))
                writeIndexs(DataGridDADSimpleSD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115640", "DADSimpleSD"))
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                writeIndexs(DataGridDADJaccard, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111460", "DADJaccard"))
                writeIndexs(DataGridDADJaccardSD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115650", "DADJaccardSD"))
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                writeIndexs(DataGridDADDice, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111470", "DADDice"))
                writeIndexs(DataGridDADDiceSD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115660", "DADDiceSD"))
            End If
            If ChkSimple.CheckState = CheckState.Checked Then
                writeIndexs(DataGridKBSimple, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111480", "KBSimple"))
                writeIndexs(DataGridKBSimpleSD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115670", "KBSimpleSD"))
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                writeIndexs(DataGridKBJaccard, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111490", "KBJaccard"))
                writeIndexs(DataGridKBJaccardSD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115680", "KBJaccardSD"))
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                writeIndexs(DataGridKBDice, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111500", "KBDice"))
                writeIndexs(DataGridKBDiceSD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115690", "KBDiceSD"))
            End If
            If ChkSimple.CheckState = CheckState.Checked Then
                writeIndexs(DataGridObdefenGstDUSimple, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115581", "KWDUSimple"))
                writeIndexs(DataGridObdefenGstDUSimpleSD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115681", "KWDUSimpleSD"))
                writeIndexs(DataGridObdefenGstGUSimple, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115584", "KWGUSimple"))
                writeIndexs(DataGridObdefenGstGUSimpleSD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115684", "KWGUSimpleSD"))
                writeIndexs(DataGridDiffAPSimple, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350360", "M350360"))
                ' The DiffAP, Simpson and Shannon SD sections have no message key of their own.
                ' They reuse the mean caption with an "SE of " prefix.
                writeIndexs(DataGridDiffAPSimpleSD, "SE of " & .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350360", "M350360"))
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                writeIndexs(DataGridObdefenGstDUJaccard, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115582", "KWDUJaccard"))
                writeIndexs(DataGridObdefenGstDUJaccardSD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115682", "KWDUJaccardSD"))
                writeIndexs(DataGridObdefenGstGUJaccard, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115585", "KWGUJaccard"))
                writeIndexs(DataGridObdefenGstGUJaccardSD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115685", "KWGUJaccardSD"))
                writeIndexs(DataGridDiffAPJaccard, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350370", "M350370"))
                writeIndexs(DataGridDiffAPJaccardSD, "SE of " & .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350370", "M350370"))
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                writeIndexs(DataGridObdefenGstDUDice, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115583", "KWDUDice"))
                writeIndexs(DataGridObdefenGstDUDiceSD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115683", "KWDUDiceSD"))
                writeIndexs(DataGridObdefenGstGUDice, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115586", "KWGUDice"))
                writeIndexs(DataGridObdefenGstGUDiceSD, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115686", "KWGUDiceSD"))
                writeIndexs(DataGridDiffAPDice, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350380", "M350380"))
                writeIndexs(DataGridDiffAPDiceSD, "SE of " & .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350380", "M350380"))
            End If
            ' The Simpson and Shannon sections do not depend on the coefficient checkboxes and are
            ' always written.
            writeIndexs(DataGridSimpsonDU, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350390", "M350390"))
            writeIndexs(DataGridSimpsonDUSD, "SE of " & .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350390", "M350390"))
            writeIndexs(DataGridSimpsonGU, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350400", "M350400"))
            writeIndexs(DataGridSimpsonGUSD, "SE of " & .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350400", "M350400"))
            writeIndexs(DataGridShannonDU, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350410", "M350410"))
            writeIndexs(DataGridShannonDUSD, "SE of " & .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350410", "M350410"))
            writeIndexs(DataGridShannonGU, .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350415", "M350415"))
            writeIndexs(DataGridShannonGUSD, "SE of " & .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350415", "M350415"))
        End With
        ' The files comment grid closes the report, after all the index sections.
        Call writeToFileValuesFromDataGrid(DataGridFilesComment, lblM105483.Text)
    End Sub

    ''' <summary>
    ''' Appends one labelled matrix from a grid to the report file. A grid whose DataSource is
    ''' Nothing still adds two blank lines but no caption, so an index without data leaves only
    ''' spacing. Rows and columns are reached through late binding on DataSource.table, so the bound
    ''' object must expose a table property, as a DataView does.
    ''' </summary>
    Private Sub writeIndexs(ByVal datagrid As DataGrid, ByVal indexName As String)
        Dim ioo As New clsIOFiles(lblSaveToFile.Text)
        Dim s As StringBuilder
        Dim str As String
        Dim ii, jj As Integer
        s = New StringBuilder
        With s
            .Append(Constants.vbNewLine)
            If Not datagrid.DataSource Is Nothing Then
                .Append(indexName).Append(Constants.vbNewLine)
                .Append(Constants.vbNewLine)
                ' Column 0 holds the row labels, so its header cell is left blank and only a tab
                ' is written for it.
                For ii = 0 To CInt(datagrid.DataSource.table.columns.count - 1)
                    If ii = 0 Then
                        .Append(Constants.vbTab)
                    Else
                        .Append(datagrid.DataSource.table.columns.item(ii).ToString).Append(Constants.vbTab)
                    End If
                Next
                .Append(Constants.vbNewLine)
                For ii = 0 To CInt(datagrid.DataSource.table.rows.count - 1)
                    For jj = 0 To CInt(datagrid.DataSource.table.columns.count - 1)
                        ' A blank cell is filled from its mirrored cell. Data column jj maps to
                        ' matrix index jj - 1, so cell (row ii, column jj) reads row jj - 1,
                        ' column ii + 1. For example, row 0, column 3 reads row 2, column 1, which
                        ' turns a triangular grid into a full square in the file.
                        If datagrid.Item(ii, jj) = "" Then
                            str = datagrid.Item(jj - 1, ii + 1)
                        Else
                            str = CStr(datagrid.Item(ii, jj))
                        End If
                        .Append(str).Append(Constants.vbTab)
                    Next
                    .Append(Constants.vbNewLine)
                Next
            End If
            .Append(Constants.vbNewLine)
        End With
        ' This method opens its own clsIOFiles on the shared path and appends to it, so sections
        ' land in the file in the order the methods are called.
        ioo.Xml = s.ToString
        ioo.AppendToFile()
    End Sub
#End Region


#Region "run begin"

    ''' <summary>
    ''' Prepares the result tabs for a single-table run, then returns whatever fGetArraysOneTable
    ''' reports.
    ''' </summary>
    Private Function fRunOneTable() As Boolean
        oCommonFunction.TabPagesRemove(TabFrequ)
        ' DoEvents lets the form process pending messages after the pages are removed and before
        ' they are rebuilt.
        System.Windows.Forms.Application.DoEvents()
        With TabFrequ.TabPages
            ' The rebuild expects exactly one page to survive TabPagesRemove. Only then are the
            ' five result pages added through cTab; with any other count the existing pages are
            ' kept as they are.
            If .Count = 1 Then
                .Add(cTab("TabFreguencyOfPhenotypes"))
                .Add(cTab("TabPageVirulenceFreguency"))
                .Add(cTab("TabPageComparisonOfDifferentials"))
                .Add(cTab("TabWithinPopulation"))
                .Add(cTab("TabFilesComment"))
            End If
        End With
        With oMessages
            ' The captions below address pages 1 to 5 by position, so they depend on the add order
            ' above. Each caption is looked up by message key, with the page's current text as the
            ' fallback.
            TabFrequ.TabPages.Item(1).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115432", TabFrequ.TabPages.Item(1).Text)
            TabFrequ.TabPages.Item(2).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115433", TabFrequ.TabPages.Item(2).Text)
            TabFrequ.TabPages.Item(3).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115434", TabFrequ.TabPages.Item(3).Text)
            TabFrequ.TabPages.Item(4).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115436", TabFrequ.TabPages.Item(4).Text)
            TabFrequ.TabPages.Item(5).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115437", TabFrequ.TabPages.Item(5).Text)

        End With
        ' DoEvents runs again before setFilesComment and the array computation, both of which run
        ' on the UI thread.
        System.Windows.Forms.Application.DoEvents()
        Call setFilesComment()

        Return fGetArraysOneTable()
    End Function

    ''' <summary>
    ''' Multi-table counterpart of fRunOneTable. It deletes the file at sFilePath if it exists,
    ''' rebuilds three pages and localizes their captions by position, then returns the result of
    ''' fGetArraysMoreOneTable.
    ''' </summary>
    Private Function fRunMoreOneTable() As Boolean
        oCommonFunction.TabPagesRemove(TabFrequ)
        If System.IO.File.Exists(sFilePath) Then File.Delete(sFilePath)
        With TabFrequ.TabPages
            If .Count = 1 Then
                .Add(cTab("TabPageVirulenceFreguency"))
                .Add(cTab("TabBetweenPopulationDeversity"))
                .Add(cTab("TabFilesComment"))
            End If
        End With

        With oMessages
            TabFrequ.TabPages.Item(1).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115433", TabFrequ.TabPages.Item(1).Text)
            TabFrequ.TabPages.Item(2).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115435", TabFrequ.TabPages.Item(2).Text)
            TabFrequ.TabPages.Item(3).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115437", TabFrequ.TabPages.Item(3).Text)
        End With
        System.Windows.Forms.Application.DoEvents()
        Return fGetArraysMoreOneTable()

    End Function

#End Region

#Region "Rets DatagridComparisonOfDiff"

    ''' <summary>
    ''' Fills the average grid and the SE grid for the file selected in cboListFileView. eD chooses
    ''' which pair of matrices is shown: 0 association, 1 correlation, 2 both. Any other value
    ''' leaves frequ and frequSD as Nothing.
    ''' </summary>
    Private Sub setDataGridComparisonOfDiff(ByVal eD As Integer)
        Dim i, j As Integer
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        Dim sPageStyle As New DataGridTableStyle
        Dim sPageStyleSD As New DataGridTableStyle
        Dim colom() As String
        Dim frequ As Array = Nothing
        Dim frequSD As Array = Nothing
        Dim jyjabom() As String
        With DataGridComparisonOfDiff
            .ReadOnly = True
            .TableStyles.Clear()
            .CaptionVisible = False
            With arrClasesFrequencyAverage(cboListFileView.SelectedIndex)
                If eD = 0 Then
                    frequ = .ComparisonOfDiffAssociationAverage
                    frequSD = .ComparisonOfDiffAssociationSD
                End If
                If eD = 1 Then
                    frequ = .ComparisonOfDiffCorrelationAverage
                    frequSD = .ComparisonOfDiffCorrelationSD
                End If
                If eD = 2 Then
                    frequ = .ComparisonOfDiffBothAverage
                    frequSD = .ComparisonOfDiffBothSD
                End If
            End With

            ' Headers always come from the first file in cboListFileView, whatever file is
            ' selected, with element 0 skipped. The grid gets one column per row of frequ, so the
            ' matrix is treated as square.
            colom = Split(oCommonFunction.getColomnName(myHT(cboListFileView.Items(0)).FilePath), ",")
            ' The first column, "Average", is 80 wide and holds the row names; every matrix column
            ' is 60 wide.
            setColomnsToGrid(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115130", "Average"), 80, dt, sPageStyle)
            For i = 0 To frequ.GetLength(0) - 1
                Call setColomnsToGrid(colom(i + 1), 60, dt, sPageStyle)
            Next
            sPageStyle.AllowSorting = False
            .TableStyles.Add(sPageStyle)

            For i = 0 To frequ.GetLength(0) - 1
                ' ReDim jyjabom(n) gives n + 1 slots: slot 0 for the row name and slots 1 to n for
                ' the matrix columns.
                ReDim jyjabom(frequ.GetLength(1))
                jyjabom(0) = colom(i + 1)

                For j = 0 To frequ.GetLength(1) - 1
                    ' When ChkSquare1 is checked, a blank cell shows the transposed value frequ(j,
                    ' i), so if (0,1) is blank it shows the value stored at (1,0). When unchecked,
                    ' blank cells stay blank. The If operator evaluates only the branch it picks.
                    If ChkSquare1.Checked Then
                        jyjabom(j + 1) = If(frequ(i, j) = "", OneZeroFormat(CDbl(frequ(j, i))), OneZeroFormat(CDbl(frequ(i, j))))
                    Else
                        jyjabom(j + 1) = If(frequ(i, j) = "", "", OneZeroFormat(CDbl(frequ(i, j))))
                    End If
                Next
                dt.Rows.Add(jyjabom)
            Next

            ' AllowNew = False stops the grid from showing an empty new-row line under the data.
            dt.DefaultView.AllowNew = False
            .DataSource = dt.DefaultView
        End With
        With DataGridComparisonOfDiffSD
            .ReadOnly = True
            .TableStyles.Clear()
            .CaptionVisible = False

            ' The SE grid repeats the header setup with its own table and style, so both grids
            ' share the same headers but keep separate rows.
            colom = Split(oCommonFunction.getColomnName(myHT(cboListFileView.Items(0)).FilePath), ",")

            setColomnsToGrid(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115140", "SE"), 80, dt1, sPageStyleSD)
            For i = 0 To frequSD.GetLength(0) - 1
                Call setColomnsToGrid(colom(i + 1), 60, dt1, sPageStyleSD)
            Next
            sPageStyleSD.AllowSorting = False
            .TableStyles.Add(sPageStyleSD)

            With frequSD

                For i = 0 To .GetLength(0) - 1
                    ReDim jyjabom(.GetLength(1))
                    jyjabom(0) = colom(i + 1)

                    For j = 0 To .GetLength(1) - 1
                        If ChkSquare1.Checked Then
                            ' Unlike the average grid, SE cells are trimmed before the blank test,
                            ' so cells holding only spaces also take the transposed value or stay
                            ' empty.
                            If (frequSD(i, j).Trim).Equals("") Then
                                jyjabom(j + 1) = OneZeroFormat(CDbl(frequSD(j, i)))
                            Else
                                jyjabom(j + 1) = OneZeroFormat(CDbl(frequSD(i, j)))
                            End If

                        Else
                            If (frequSD(i, j).Trim).Equals("") Then
                                jyjabom(j + 1) = ""
                            Else
                                jyjabom(j + 1) = OneZeroFormat(CDbl(frequSD(i, j)))
                            End If

                        End If
                    Next
                    dt1.Rows.Add(jyjabom)
                Next

            End With
            dt1.DefaultView.AllowNew = False
            .DataSource = dt1.DefaultView

        End With

    End Sub

#End Region

End Class
