' Fills the form's result grids for the diversity analysis from per-file result objects, and
' handles the buttons, tabs and selections that redraw or export those grids. Each grid builder
' follows the same steps: it clears the grid's table styles, declares columns with
' setColomnsToGrid on a new DataTable and DataGridTableStyle, adds rows as string arrays, and
' binds the table's DefaultView as the DataSource. The AverageSE flag chooses between bare
' averages and "average ± deviation" text, and in most builders it also swaps which button of an
' Average/AverageSE pair is enabled, so only the other view can be asked for next. The single-file
' views read arrClasesFrequencyAverage at the index selected in cboListFileView, and cmdRun_Click
' resets the form state before calling fRunMoreOneTable.
Option Strict Off
Option Explicit On
Imports Common
Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the virulence frequency grid for the files in lstFilesToRun. There is one column per
    ''' file (column i+1 for file i) and one row per column name of the first file. Row 0 holds file
    ''' names and row k+1 holds the k-th average. With three files the columns are a blank label
    ''' column and then P1, P2, P3, using the fallback text. Rows are created only from the header
    ''' names, so no averages array may be longer than that name count minus one.
    ''' </summary>
    Public Sub setArrComparisonVirulanceFreguencies(ByVal AverageSE As Boolean)

        Dim i As Integer
        Dim k As Integer
        Dim titleTable As String
        Dim arrFileName() As String
        Dim cFileProp As Common.clsFileProperty

        Dim oDataTable As New DataTable
        Dim oTablestyle As New DataGridTableStyle

        ' myHT maps a list item to its clsFileProperty. Only the first file's header labels the
        ' rows.
        cFileProp = myHT(Me.lstFilesToRun.Items(0))
        ' Element 0 of this comma split is never shown, because row 0 gets the "File name" label
        ' instead. So name i labels row i, which lines up with value k+1 when k = i - 1.
        arrFileName = Split(Me.oCommonFunction.getColomnName(cFileProp.FilePath), ",")
        Dim dg As DataGrid
        dg = Me.DataGridVirulenceFrequency
        Me.GroupVirulenceFrequency.Top = Me.GroupOneFile.Top
        ' Centres the label horizontally in the group. For example, a 600-wide group and a
        ' 200-wide label give Left = 200.
        Me.lblVirulenceFrequency.Left = (Me.GroupVirulenceFrequency.Width - Me.lblVirulenceFrequency.Width) / 2

        dg.TableStyles.Clear()
        dg.CaptionVisible = (False)

        ' The first column holds the row labels and has a blank header. The per-file columns are
        ' added after it, so file i lands in column i+1.
        setColomnsToGrid(" ", 100, oDataTable, oTablestyle)
        For i = 0 To Me.lstFilesToRun.Items.Count - 1
            setColomnsToGrid(Me.oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115040", "P") & (i + 1).ToString, 85, oDataTable, oTablestyle)
        Next i
        oTablestyle.AllowSorting = False
        dg.TableStyles.Add(oTablestyle)

        With oDataTable
            For i = 0 To arrFileName.Length - 1
                ' The row must exist before Rows(i) can be written, so each row is added empty and
                ' then filled.
                .Rows.Add(.NewRow())
                If (i = 0) Then
                    .Rows(i).Item(0) = (Me.oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115050", "File name"))
                Else
                    .Rows(i).Item(0) = (arrFileName(i))
                End If
            Next i

            ' Columns were created from the lstFilesToRun count, so this array must not hold more
            ' entries than there are files.
            For i = 0 To arrClasesBetweenPopulationDiversity.Length - 1
                For k = 0 To arrClasesBetweenPopulationDiversity(i).ArrComparisonVirulanceFreguenciesAverage.Length - 1
                    ' The file name goes into header row 0 only once per column, on the first
                    ' value.
                    If (k = 0) Then
                        .Rows(0).Item(i + 1) = (arrClasesBetweenPopulationDiversity(i).cFileProperty.FileName)
                    End If
                    If (AverageSE) Then
                        ' "0.000" gives three decimals and Chr(177) is the ± sign. For example, an
                        ' average of 0.25 with a deviation of 0.0312 is shown as "0.250 ± 0.031".
                        .Rows(k + 1).Item(i + 1) = Format(arrClasesBetweenPopulationDiversity(i).ArrComparisonVirulanceFreguenciesAverage(k), "0.000") + " " + Chr(177) + " " + Format(arrClasesBetweenPopulationDiversity(i).ArrComparisonVirulanceFreguenciesSD(k), "0.000")

                        ' The button that would redraw the current view is disabled. This runs for
                        ' every cell, but the result is the same each time. With no values the
                        ' buttons keep their earlier state.
                        cmdAverage1.Enabled = True
                        cmdAverageSE1.Enabled = False
                    Else
                        cmdAverage1.Enabled = False
                        cmdAverageSE1.Enabled = True
                        .Rows(k + 1).Item(i + 1) = Format(arrClasesBetweenPopulationDiversity(i).ArrComparisonVirulanceFreguenciesAverage(k), "0.000")
                    End If

                Next k
            Next i
            ' Hides the blank new-row line that the grid would otherwise offer at the bottom.
            .DefaultView.AllowNew = False
        End With
        dg.DataSource = (oDataTable.DefaultView)
    End Sub

    ''' <summary>
    ''' Same layout as setArrComparisonVirulanceFreguencies, but it reads arrClasesFrequencyAverage.
    ''' Row labels come from the first item in cboListFileView, the column count from
    ''' arrClasesFrequencyAverage.Length, and the loop bound from myHT.Count, so myHT.Count must not
    ''' exceed that array's length. Values pass through CSng and OneZeroFormat.
    ''' </summary>
    Private Sub setDataGridVirulenceFreguency(ByVal AverageSE As Boolean)

        Dim i As Integer
        Dim k As Integer
        Dim StringToAdd As String
        Dim titleTable As String
        Dim arrFileName() As String
        Dim oDataTable As New DataTable
        Dim oTablestyle As New DataGridTableStyle

        arrFileName = Split(Me.oCommonFunction.getColomnName(Me.myHT(cboListFileView.Items(0)).FilePath), ",")
        Dim dg As DataGrid
        dg = (DataGridVirulenceFrequency)
        Me.GroupVirulenceFrequency.Top = Me.GroupOneFile.Top
        Me.lblVirulenceFrequency.Left = (Me.GroupVirulenceFrequency.Width - Me.lblVirulenceFrequency.Width) / 2

        dg.TableStyles.Clear()
        dg.ReadOnly = (True)
        dg.CaptionVisible = (False)
        setColomnsToGrid(Me.oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115060", " "), 100, oDataTable, oTablestyle)

        ' Columns are 100 wide here and are numbered from 1, matching column i+1 for result i
        ' below.
        For i = 0 To arrClasesFrequencyAverage.Length - 1
            setColomnsToGrid(Me.oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115070", "P") & i + 1, 100, oDataTable, oTablestyle)
        Next i
        oTablestyle.AllowSorting = False
        dg.TableStyles.Add(oTablestyle)

        With oDataTable
            For i = 0 To arrFileName.Length - 1
                .Rows.Add(.NewRow())
                If (i = 0) Then
                    .Rows(i).Item(0) = (Me.oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115080", "File name"))
                Else
                    .Rows(i).Item(0) = (arrFileName(i))
                End If
            Next i
        End With

        ' arrVirulenceFreguencyAverage and arrVirulenceFreguencyAverageSd are form-level fields.
        ' After the loop they hold the arrays of the last file shown.
        For i = 0 To myHT.Count - 1
            arrVirulenceFreguencyAverage = arrClasesFrequencyAverage(i).VirulenceFregAverageArray
            If (AverageSE) Then
                ' The deviation array is reloaded only in ± mode. Otherwise the field keeps its
                ' previous contents, which this method then does not read.
                arrVirulenceFreguencyAverageSd = arrClasesFrequencyAverage(i).VirulenceFregAverageSD
            End If
            ' GetLength(0) is the first-dimension length, so one row is filled per average,
            ' starting at row 1.
            For k = 0 To arrVirulenceFreguencyAverage.GetLength(0) - 1
                If (k = 0) Then
                    oDataTable.Rows(0).Item(i + 1) = (arrClasesFrequencyAverage(i).cFileProperty.FileName)
                End If
                If (AverageSE) Then
                    StringToAdd = OneZeroFormat(CSng(arrVirulenceFreguencyAverage(k))) + " " + Chr(177) + " " + OneZeroFormat(CSng(arrVirulenceFreguencyAverageSd(k)))

                    cmdAverage1.Enabled = True
                    cmdAverageSE1.Enabled = False
                Else
                    cmdAverage1.Enabled = False
                    cmdAverageSE1.Enabled = True
                    StringToAdd = OneZeroFormat(CSng(arrVirulenceFreguencyAverage(k)))
                End If
                ' Both modes build StringToAdd first, so a single assignment writes the cell.
                oDataTable.Rows(k + 1).Item(i + 1) = (StringToAdd)
            Next k
        Next i

        dg.DataSource = (oDataTable.DefaultView)
    End Sub

    ''' <summary>
    ''' Fills two grids for the file selected in cboListFileView. The first lists each phenotype
    ''' with its VC, RVC and U values, followed by two total rows. The second shows resampling
    ''' averages of those totals. If nothing is selected, arrPhenotype and cFreqAverage stay
    ''' Nothing, so both grids get their columns but no rows. Unlike the other builders, this method
    ''' does not toggle any buttons.
    ''' </summary>
    Private Sub setDataGridViralenceComplexity(ByVal AverageSE As Boolean)
        Dim i As Integer
        Dim k As Integer
        'Name	    VC	RVC	   U
        'the first rowe  total phenotype
        'the second rowe total individuals

        Dim VirulenceComplexityArray As Object
        Dim StringToAdd() As String
        Dim oDataTable As New DataTable
        Dim oDataTable1 As New DataTable
        Dim oTablestyle As New DataGridTableStyle
        Dim oTablestyle1 As New DataGridTableStyle
        Dim oDataGridtableStyle As DataGridTableStyle
        Dim cFreqAverage As clsFrequencyAverage = Nothing
        Dim cFreq As New clsFreguency
        Dim arrPhenotype() As clsFreqMatrixOne = Nothing
        Dim widthPB As Integer
        Dim Title As String
        Dim arrFileName() As String

        With Me.cboListFileView
            If (.Items.Count > 0) And (.SelectedIndex >= 0) Then
                With arrClasesFrequencyAverage(.SelectedIndex)
                    cFreq = .OFreguency
                    arrPhenotype = .arrFrequency
                End With
                cFreqAverage = arrClasesFrequencyAverage(Me.cboListFileView.SelectedIndex)
            End If
        End With

        With Me.DataViralenceComplexity
            .TableStyles.Clear()
            .ReadOnly = (True)
            .CaptionVisible = (False)
            ' The binary pattern column takes the grid width minus 240. A 700-wide grid gives a
            ' 460-wide column.
            widthPB = .Width - 240

            With Me.oMessages
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113700", "Phenotype"), 60, oDataTable, oTablestyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113800", "Binary pattern"), widthPB, oDataTable, oTablestyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113900", "VC"), 40, oDataTable, oTablestyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M114000", "RVC"), 40, oDataTable, oTablestyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M114100", "U"), 40, oDataTable, oTablestyle)
                Title = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M114200", "ph") 'phenotype
            End With
            oTablestyle.AllowSorting = False
            .TableStyles.Add(oTablestyle)

            With oDataTable
                If Not IsNothing(arrPhenotype) Then
                    ' Starts at index 1, so element 0 of arrPhenotype is not listed. Rows are
                    ' labelled Title plus the index, which is "ph1", "ph2" and so on with the
                    ' fallback text.
                    For i = 1 To arrPhenotype.Length - 1
                        ' A five-element array (indices 0 to 4) is created for each row, one value
                        ' per declared column.
                        ReDim StringToAdd(4)
                        StringToAdd(0) = Title + CStr(i)
                        StringToAdd(1) = arrPhenotype(i).PhenoType
                        StringToAdd(2) = arrPhenotype(i).VC
                        StringToAdd(3) = OneZeroFormat(CSng(arrPhenotype(i).RVC))
                        StringToAdd(4) = OneZeroFormat(CSng(arrPhenotype(i).U))
                        .Rows.Add(StringToAdd)
                    Next i
                    ' Two summary rows follow the phenotypes. They take their totals from cFreq,
                    ' the OFreguency object of the same selected file.
                    ReDim StringToAdd(4)
                    StringToAdd(0) = " "
                    StringToAdd(1) = Me.oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M114300", "Total phenotypes")
                    StringToAdd(2) = CStr(cFreq.VCTotalPhenoType)
                    StringToAdd(3) = OneZeroFormat(CSng(cFreq.RVCTotalPhenoType))
                    StringToAdd(4) = OneZeroFormat(CSng(cFreq.UTotalPhenoType))
                    .Rows.Add(StringToAdd)
                    ReDim StringToAdd(4)
                    StringToAdd(0) = " "
                    StringToAdd(1) = Me.oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M114400", "Total Individuals ")
                    StringToAdd(2) = CStr(cFreq.VCTotalIndividuals)
                    StringToAdd(3) = OneZeroFormat(CSng(cFreq.RVCTotalIndividuals))
                    StringToAdd(4) = OneZeroFormat(CSng(cFreq.UTotalIndividuals))
                    .Rows.Add(StringToAdd)
                End If
                .DefaultView.AllowNew = False
            End With
        End With

        Me.DataViralenceComplexity.DataSource = (oDataTable.DefaultView)

        ' The second grid is built into its own table and style, so the two grids do not share
        ' columns.
        With Me.DataViralenceComplexityAverage
            .TableStyles.Clear()
            .ReadOnly = (True)
            .CaptionVisible = (False)
            With Me.oMessages
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M114450", "Resampling estimates"), 150, oDataTable1, oTablestyle1)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M114500", "VC"), 90, oDataTable1, oTablestyle1)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M114600", "RVC"), 90, oDataTable1, oTablestyle1)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M114700", "U"), 90, oDataTable1, oTablestyle1)
            End With
            oTablestyle1.AllowSorting = False
            .TableStyles.Add(oTablestyle1)
            If Not IsNothing(cFreqAverage) Then
                With cFreqAverage
                    ReDim StringToAdd(3)
                    ' In ± mode each cell reads "average ± deviation". Otherwise only the average
                    ' is shown, and the row labels are the same in both cases.
                    If (AverageSE) Then
                        StringToAdd(0) = (Me.oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M114800", "Total phenotypes"))
                        StringToAdd(1) = OneZeroFormat(CSng(.VCTotalPhenoTypeAverage)) + " " + Chr(177) + " " + OneZeroFormat(CSng(.VCTotalPhenoTypeSd))

                        StringToAdd(2) = OneZeroFormat(CSng(.RVCTotalPhenoTypeAverage)) + " " + Chr(177) + " " + OneZeroFormat(CSng(.RVCTotalPhenoTypeSd))

                        StringToAdd(3) = OneZeroFormat(CSng(.UTotalPhenoTypeAverage)) + " " + Chr(177) + " " + OneZeroFormat(CSng(.UTotalPhenoTypeSd))
                        oDataTable1.Rows.Add(StringToAdd)

                        ReDim StringToAdd(3)
                        StringToAdd(0) = (Me.oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M114900", "Total Individuals"))
                        StringToAdd(1) = OneZeroFormat(CSng(.VCTotalIndividualsAverage)) + " " + Chr(177) + " " + OneZeroFormat(CSng(.VCTotalIndividualsSd))
                        StringToAdd(2) = OneZeroFormat(CSng(.RVCTotalIndividualsAverage)) + " " + Chr(177) + " " + OneZeroFormat(CSng(.RVCTotalIndividualsSd))
                        StringToAdd(3) = OneZeroFormat(CSng(.UTotalIndividualsAverage)) + " " + Chr(177) + " " + OneZeroFormat(CSng(.UTotalIndividualsSd))
                        oDataTable1.Rows.Add(StringToAdd)
                    Else

                        StringToAdd(0) = (Me.oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M114800", "Total phenotypes"))
                        StringToAdd(1) = OneZeroFormat(CSng(.VCTotalPhenoTypeAverage))
                        StringToAdd(2) = OneZeroFormat(CSng(.RVCTotalPhenoTypeAverage))
                        StringToAdd(3) = OneZeroFormat(CSng(.UTotalPhenoTypeAverage))
                        oDataTable1.Rows.Add(StringToAdd)


                        ReDim StringToAdd(3)
                        StringToAdd(0) = (Me.oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M114900", "Total Individuals"))
                        StringToAdd(1) = OneZeroFormat(CSng(.VCTotalIndividualsAverage))
                        StringToAdd(2) = OneZeroFormat(CSng(.RVCTotalIndividualsAverage))
                        StringToAdd(3) = OneZeroFormat(CSng(.UTotalIndividualsAverage))
                        oDataTable1.Rows.Add(StringToAdd)
                    End If

                    ' AllowNew is turned off only when rows were added. With no selection the view
                    ' keeps its default.
                    oDataTable1.DefaultView.AllowNew = False
                End With
            End If

        End With

        Me.DataViralenceComplexityAverage.DataSource = (oDataTable1.DefaultView)


    End Sub

    ''' <summary>
    ''' Fills DataGridMatrixOne for the selected file. There is one row per phenotype, showing its
    ''' binary pattern, its octal, reverse octal, hexadecimal and binary-decimal forms, and its
    ''' frequency. The order of phenotypes comes from arrFrequency, while the values come from
    ''' hFreqMatrixOneAverage looked up by the phenotype string. With no selection it returns at
    ''' once and leaves the grid unchanged. It also sets the form field arrFrequencyAverage.
    ''' </summary>
    Private Sub setOneFile(ByVal AverageSE As Boolean)

        Dim i As Integer
        Dim wiDthPB As Integer
        Dim oTablestyle As New DataGridTableStyle
        Dim cFreqMatrxOne As clsFreqMatrixOne
        Dim oHTFreqMatrxOne As Hashtable
        Dim arrPhenotype() As clsFreqMatrixOne
        Dim Title As String

        Dim oDataTable As New DataTable

        i = Me.cboListFileView.SelectedIndex
        If (i = -1) Then
            Exit Sub
        End If
        With arrClasesFrequencyAverage(i)
            arrPhenotype = .arrFrequency
            arrFrequencyAverage = .arrFrequencyAverage
            oHTFreqMatrxOne = .hFreqMatrixOneAverage
        End With

        With Me.DataGridMatrixOne
            .TableStyles.Clear()
            .ReadOnly = (True)
            .CaptionVisible = (False)
            With Me.oMessages
                ' The six fixed columns take 65 + 5 × 100 = 565. The pattern column gets the grid
                ' width minus 620, so a 1000-wide grid gives 380.
                wiDthPB = Me.DataGridMatrixOne.Width - 620
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113000", "Phenotype"), 65, oDataTable, oTablestyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113100", "Binary pattern"), wiDthPB, oDataTable, oTablestyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113200", "Octal"), 100, oDataTable, oTablestyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113450", "ReverseOctal"), 100, oDataTable, oTablestyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113300", "HexaDecimal"), 100, oDataTable, oTablestyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113400", "BinaryDecimal"), 100, oDataTable, oTablestyle)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113500", "FreqPhenoType"), 100, oDataTable, oTablestyle)
                Title = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M113600", "ph")
            End With
            oTablestyle.AllowSorting = False
            .TableStyles.Add(oTablestyle)
            ' Without the averages hashtable the grid keeps its new columns but no rows, and the
            ' button pair keeps its earlier state.
            If Not IsNothing(oHTFreqMatrxOne) Then
                For i = 1 To arrPhenotype.Length - 1
                    ' Each phenotype in arrFrequency must be a key of the hashtable. A Hashtable
                    ' returns Nothing for a missing key, and the With block below would then
                    ' throw.
                    cFreqMatrxOne = oHTFreqMatrxOne(arrPhenotype(i).PhenoType)
                    With oDataTable
                        With cFreqMatrxOne

                            ' Seven values (indices 0 to 6) match the seven columns declared
                            ' above.
                            Dim StringToAdd(6) As String
                            StringToAdd(0) = Title + CStr(i)
                            StringToAdd(1) = .PhenoType
                            StringToAdd(2) = .Octal
                            StringToAdd(3) = .ReverseOctal
                            StringToAdd(4) = .HexaDecimal
                            StringToAdd(5) = .BinaryDecimal

                            If (AverageSE) Then
                                ' The frequency and its deviation come from the same averaged
                                ' entry, and both go through OneZeroFormat.
                                StringToAdd(6) = OneZeroFormat(CSng(.FreqPhenoType)) + " " + Chr(177) + " " + OneZeroFormat(CSng(cFreqMatrxOne.SdFreqPhenoType))

                                cmdAverage2.Enabled = True
                                cmdAverageSE2.Enabled = False
                            Else
                                cmdAverage2.Enabled = False
                                cmdAverageSE2.Enabled = True
                                StringToAdd(6) = OneZeroFormat(CSng(.FreqPhenoType))
                            End If

                            oDataTable.Rows.Add(StringToAdd)
                        End With
                    End With
                Next
            End If
            oDataTable.DefaultView.AllowNew = False
        End With

        Me.DataGridMatrixOne.DataSource = (oDataTable.DefaultView)
    End Sub

    ''' <summary>
    ''' In single-file mode, moves the file label and combo box onto whichever results tab is
    ''' visible. Adding a control to another container's Controls re-parents it, so the same pair
    ''' follows the user between GroupOneFile (tab 1) and GroupComparisonOfDiff (tab 3). Errors are
    ''' only written to the error log.
    ''' </summary>
    Private Sub TabFrequ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabFrequ.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            If (bRunOneFile) Then
                Select Case TabFrequ.TabPages.Item(1).Visible
                    Case True
                        With GroupOneFile.Controls
                            .Add(lblFiles)
                            .Add(cboListFileView)
                        End With
                    Case Else
                        If (TabFrequ.TabPages.Item(3).Visible) Then
                            With GroupComparisonOfDiff.Controls
                                .Add(lblFiles)
                                .Add(cboListFileView)
                            End With
                        End If
                End Select
            End If
        Catch e1 As Exception
            Dim oEr As New Common.cIOFiles.ErrorLog(e1.ToString() + "Sub TabFrequ_Click")
        End Try
        ' The cursor is reset after the Try block, so it is restored even when an error was
        ' logged.
        System.Windows.Forms.Cursor.Current = Cursors.Default


    End Sub

    ''' <summary>
    ''' Maps the radio buttons to a mode for setDataGridComparisonOfDiff: 0 for association, 1 for
    ''' correlation and 2 for both. The checks are separate Ifs, so one call is made for each button
    ''' that is checked. cboListFileView must hold at least one item.
    ''' </summary>
    Private Sub setComparisonOfDiff()
        Dim cComparisonOfDiff As New clsComparisonOfDiff
        Dim cFileProp As Common.clsFileProperty
        Cursor.Current = Cursors.WaitCursor
        cFileProp = myHT(Me.cboListFileView.Items(0))
        cComparisonOfDiff.cFileProperty = cFileProp
        If (Me.rdoAssociation.Checked) Then
            setDataGridComparisonOfDiff(0)
        End If
        If (Me.rdoCorrelation.Checked) Then
            setDataGridComparisonOfDiff(1)
        End If

        If (Me.rdoBoth.Checked) Then
            setDataGridComparisonOfDiff(2)
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' All three radio handlers run the same dispatcher. It reads the current Checked states, not
    ''' the sender.
    ''' </summary>
    Private Sub rdoCorrelation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoCorrelation.Click
        setComparisonOfDiff()
    End Sub

    Private Sub rdoAssociation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoAssociation.Click
        setComparisonOfDiff()
    End Sub

    Private Sub rdoBoth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoBoth.Click
        setComparisonOfDiff()

    End Sub

    ''' <summary>
    ''' Redraws the diversity parameters with averages only. The SE handler below passes True to get
    ''' "average ± deviation".
    ''' </summary>
    Private Sub cmdAverage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAverage.Click
        Cursor.Current = Cursors.WaitCursor
        setDiversityParameters(False)
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub cmdAverageSE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAverageSE.Click
        Cursor.Current = Cursors.WaitCursor
        setDiversityParameters(True)
        Cursor.Current = Cursors.Default

    End Sub
    Private Sub cmdExel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExel.Click
        Dim AverageSE As Boolean
        Dim cExcel As New clsExcel
        ' A disabled AverageSE button means the ± view is on screen, so the flag reads True in
        ' that case.
        If (Me.cmdAverageSE.Enabled) Then
            AverageSE = (False)
        Else
            AverageSE = (True)
        End If
        ' Exports DataGridDiversityParameters as it is currently displayed.
        cExcel.setDiversityParametersAverage(Me.DataGridDiversityParameters)
    End Sub

    ''' <summary>
    ''' Exports the three phenotype grids together with the properties of the selected file.
    ''' SelectedItem is the key into myHT.
    ''' </summary>
    Private Sub cmdExcel3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcel3.Click
        Dim cPhenotypeFrequencies As clsExcel

        cPhenotypeFrequencies = (New clsExcel)
        Cursor.Current = Cursors.WaitCursor
        Dim cFileProp As Common.clsFileProperty
        cFileProp = Me.myHT(Me.cboListFileView.SelectedItem)


        cPhenotypeFrequencies.setPhenotypeFrequencies(cFileProp, DataGridMatrixOne, DataViralenceComplexity, DataViralenceComplexityAverage)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Redraws both single-file phenotype grids with averages only. setOneFile swaps the
    ''' cmdAverage2 and cmdAverageSE2 buttons.
    ''' </summary>
    Private Sub cmdAverage2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAverage2.Click
        Cursor.Current = Cursors.WaitCursor
        setOneFile(False)
        setDataGridViralenceComplexity(False)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdAverageSE2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAverageSE2.Click
        Cursor.Current = Cursors.WaitCursor
        setOneFile(True)
        setDataGridViralenceComplexity(True)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks for a text file name, starting in the configured save folder. The result is the chosen
    ''' path with ".txt" appended unless ".txt" already occurs anywhere in it; for example, a path
    ''' ending in "res" comes back ending in "res.txt". If the dialog is cancelled, the result is an
    ''' empty string.
    ''' </summary>
    Private Function GetNameFile() As String
        Dim oSaveFile As New SaveFileDialog()
        Dim oConfig As New Config.clsConfig("")
        Dim sStr As String = ""
        With oSaveFile
            .InitialDirectory = oConfig.FilePathSaveAs
            .Filter = "text file (*.txt)|*.txt"
            .FilterIndex = 2
            .RestoreDirectory = True
            If (.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                sStr = .FileName + ".txt"
                If (InStr(.FileName, ".txt") <> 0) Then 'if the file already has the txt extension we keep the file name as it is
                    sStr = .FileName
                End If
            End If
        End With

        ' Keeps the folder part including its trailing backslash. After a cancel the string is
        ' empty, LastIndexOf returns -1, and Substring(0, 0) assigns an empty string.
        oConfig.FilePathSaveAs = sStr.Substring(0, sStr.LastIndexOf("\") + 1)
        Return (sStr)
    End Function

    ''' <summary>
    ''' In single-file mode, a new file choice redraws the phenotype grid, the complexity grids and
    ''' the comparison grid, all in averages-only mode. Errors are only logged.
    ''' </summary>
    Private Sub cboListFileView_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboListFileView.SelectedValueChanged
        Cursor.Current = Cursors.WaitCursor

        If (bRunOneFile) Then
            Try
                setOneFile(False)
                setDataGridViralenceComplexity(False)
                setComparisonOfDiff()
            Catch ex As Exception
                Dim er As New Common.cIOFiles.ErrorLog(ex.ToString)
            End Try
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Checking the box asks for a file name, and cancelling unchecks the box again. Unchecking
    ''' raises this handler a second time. That run gets an empty name, leaves the box unchecked and
    ''' clears lblSaveToFile.
    ''' </summary>
    Private Sub ChkSaveToFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSaveToFile.CheckedChanged
        Dim sNameFile As String = ""
        If (Me.ChkSaveToFile.CheckState = CheckState.Checked) Then
            sNameFile = GetNameFile()
        End If

        If (sNameFile.Equals("")) Then
            Me.ChkSaveToFile.Checked = False
        End If
        Me.lblSaveToFile.Text = sNameFile
    End Sub

    ''' <summary>
    ''' Runs the analysis over several files. It needs more than one entry in lstFilesToRun, so a
    ''' count of 0 or 1 stops with a message. It then resets the form state, calls fRunMoreOneTable,
    ''' and reports success only when that returns True.
    ''' </summary>
    Private Sub cmdRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRun.Click
        Dim lngCount As Long
        Dim result As Boolean
        Dim sMessage As String
        Cursor.Current = Cursors.WaitCursor

        If (Me.lstFilesToRun.Items.Count <= 1) Then
            sMessage = Me.oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115240", "Choose file !")
            MsgBox(sMessage, MsgBoxStyle.Critical, Me.sTitleToMesegeBox)
            Exit Sub
        Else
            ' When no dissimilarity index is checked, the user may still go on. Answering No
            ' aborts the run.
            If ((Me.ChkSimple.CheckState <> CheckState.Checked) And (Me.ChkJaccard.CheckState <> CheckState.Checked) And (Me.ChkDice.CheckState <> CheckState.Checked)) Then
                'To continue you must select the dissimilarity index 
                Dim res As Integer
                sMessage = Me.oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115225", "M115225")
                res = MsgBox(sMessage, MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.sTitleToMesegeBox)  'Nu selectati nici un indice de disimilaritate sau corelaţie.
                If (res = MsgBoxResult.No) Then
                    Exit Sub
                End If
            End If

            Me.lblTypeAnalisis.Text = Me.oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105601", "M105601")
            ' Switches the form out of single-file mode. From here the tab and selection handlers
            ' stop moving controls and redrawing the single-file grids.
            bRunOneFile = (False)

            ' Clears each entry of arrTabDirection to 0 before the new run.
            For lngCount = 0 To Me.arrTabDirection.Length - 1
                Me.arrTabDirection(lngCount) = (0)
            Next lngCount

            ' Removes any earlier file at sFilePath, so the run starts without one at that path.
            If (IO.File.Exists((Me.sFilePath))) Then
                IO.File.Delete((Me.sFilePath))
            End If

            Me.ChkSquare.CheckState = (CheckState.Unchecked)
            Me.ChkSquare1.CheckState = (CheckState.Unchecked)

            setFilesComment()

            With cboListFileView
                ' The file selector is emptied before the run.
                .Items.Clear()
            End With
            result = fRunMoreOneTable()

            With Me.TabFrequ
                .Enabled = (True)
            End With

            ' Unchecking raises ChkSaveToFile_CheckedChanged, which clears lblSaveToFile.
            Me.ChkSaveToFile.CheckState = (CheckState.Unchecked)

            Me.oCommonFunction.setPanelsAfterRuning(Me.psbp, Me.lblTypeAnalisis)
            If (result) Then
                ' The group box titles are changed only when the run reports success.
                SetGroupBoxsText(oMessages.getMessageDescription(("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105750"), ""))
                MsgBox((Me.oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115250", "Action finished with success.")), MsgBoxStyle.Information, Me.sTitleToMesegeBox)
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

End Class
