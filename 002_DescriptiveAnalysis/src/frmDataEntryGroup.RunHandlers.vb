' Handles the two run buttons of the analysis form. Each checks the selected file list and the
' chosen dissimilarity indices, lays out the result grids, rebuilds the result tab pages and then
' calls an array builder. cmdRunOneFile_Click runs the per-file path through fRunOneTable to
' fGetArraysOneTable. cmdRun_Click runs the several-file path through fRunMoreOneTable to
' fGetArraysMoreOneTable. Both paths share form state: lstFilesToRun, myHT, the bRunOneFile and
' bKbIndex flags, the three index checkboxes and TabFrequ. setDataGridComparisonOfDiff and
' setDataGridAccrossAll turn computed arrays and the hAccrossAll table into read-only DataGrid
' views.
Imports System.IO
Imports Common.clsFundamentals
Imports Common.clsGlobalization
Imports System.Windows.Forms
Imports Common


Partial Public Class frmDataEntryGroup
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the result tabs for the per-file path, then fills them by calling
    ''' fGetArraysOneTable; cmdRunOneFile_Click calls it after the dissimilarity combo is set.
    ''' </summary>
    Private Sub fRunOneTable()

        oCommonFunction.TabPagesRemove(TabFrequ)
        With TabFrequ.TabPages
            ' Pages are added only when TabPagesRemove left exactly one page. The new pages
            ' therefore start at index 1, which the caption lines below rely on. If any other
            ' count remains, no pages are added.
            If .Count = 1 Then
                ' With any of the three indices checked, the comparison-of-phenotypes page is
                ' included, giving six new pages. Otherwise five are added and every caption after
                ' the first moves down one index.
                If ChkSimple.CheckState = CheckState.Checked Or ChkJaccard.CheckState = CheckState.Checked Or ChkDice.CheckState = CheckState.Checked Then
                    .Add(cTab("TabFreguencyOfPhenotypes"))
                    .Add(cTab("TabPageComparisonOfPhenotypes"))
                    .Add(cTab("TabPageVirulenceFreguency"))
                    .Add(cTab("TabPageComparisonOfDifferentials"))
                    .Add(cTab("TabWithinPopulation"))
                    .Add(cTab("TabFilesComment"))
                    With oMessages
                        TabFrequ.TabPages(1).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117875", "M117875")
                        TabFrequ.TabPages(2).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117880", "M117880")
                        TabFrequ.TabPages(3).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117885", "M117885")
                        TabFrequ.TabPages(4).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117890", "M117890")
                        TabFrequ.TabPages(5).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117895", "M117895")
                        TabFrequ.TabPages(6).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117915", "M117915")
                    End With
                Else
                    .Add(cTab("TabFreguencyOfPhenotypes"))
                    .Add(cTab("TabPageVirulenceFreguency"))
                    .Add(cTab("TabPageComparisonOfDifferentials"))
                    .Add(cTab("TabWithinPopulation"))
                    .Add(cTab("TabFilesComment"))
                    With oMessages
                        TabFrequ.TabPages(1).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117875", "M117875")
                        TabFrequ.TabPages(2).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117885", "M117885")
                        TabFrequ.TabPages(3).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117890", "M117890")
                        TabFrequ.TabPages(4).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117895", "M117895")
                        TabFrequ.TabPages(5).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117915", "M117915")
                    End With

                End If
            End If
        End With
        ' ChkSquare is shown only on this path; cmdRun_Click hides it before the several-file run.
        ChkSquare.Visible = True
        ' Processes pending window messages so the rebuilt tab strip can repaint before the array
        ' build starts.
        Application.DoEvents()
        fGetArraysOneTable()
    End Sub

    ''' <summary>
    ''' Several-file counterpart of fRunOneTable. It first checks that all listed files have the
    ''' same row count, then rebuilds the comparison tabs and calls fGetArraysMoreOneTable.
    ''' </summary>
    Private Sub fRunMoreOneTable()
        Dim sOmit As String
        Dim n As Integer
        Dim ci As clsFileProperty
        Dim sFK As String
        Dim a1 As Integer
        Dim a2 As Integer
        ' The first file's row count goes into a1 and each later file's into a2. For counts 40,
        ' 40, 38, the mismatch is found at the third file.
        If lstFilesToRun.Items.Count >= 1 Then
            For n = 0 To lstFilesToRun.Items.Count - 1
                sFK = lstFilesToRun.Items.Item(n)
                ci = New clsFileProperty
                ci = myHT(sFK)
                If n = 0 Then
                    a1 = oCommonFunction.getRowsCount(sFilePath & lstFilesToRun.Items.Item(0))
                Else
                    a2 = oCommonFunction.getRowsCount(sFilePath & sFK)
                End If
                ' The n > 0 test skips the first pass, where a2 still holds its initial zero.
                If Not a1 = a2 And n > 0 Then
                    sOmit = "Number of rows in the requested files differ."
                    sOmit = sOmit & vbCrLf & "Calculation of Obdefen's KBSimple, KBJaccard and KBDice indices is impossible."
                    sOmit = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116070", sOmit)
                    ' n is reused for the answer, so the loop ends on either branch. No leaves the
                    ' tabs untouched and skips the array build. Yes carries on with bKbIndex
                    ' cleared.
                    n = MsgBox(sOmit, MsgBoxStyle.Question + MsgBoxStyle.YesNo, sTitleToMesegeBox)
                    If n = MsgBoxResult.No Then
                        Exit Sub
                    Else
                        ' bKbIndex is set to True by cmdRun_Click before this call. It stays
                        ' cleared for the rest of this run, so the KB indices are not computed.
                        bKbIndex = False
                        Exit For
                    End If
                End If
            Next
        End If

        ' Tabs are cleared only after the row-count check, so a No answer keeps the previous
        ' results visible.
        oCommonFunction.TabPagesRemove(TabFrequ)
        Application.DoEvents()

        If File.Exists(sFilePath) Then File.Delete(sFilePath)
        With TabFrequ.TabPages
            ' Same rule as in fRunOneTable: pages are added only on top of a single remaining
            ' page, and captions are set by index from 1.
            If .Count = 1 Then
                ' Any checked index adds the comparison-of-phenotypes page as the second new page,
                ' giving six pages instead of five.
                If ChkSimple.CheckState = CheckState.Checked Or ChkJaccard.CheckState = CheckState.Checked Or ChkDice.CheckState = CheckState.Checked Then
                    .Add(cTab("TabPageListOfCommonPhenotypes"))
                    .Add(cTab("TabPageComparisonOfPhenotypes"))
                    .Add(cTab("TabPageAccrossAll"))
                    .Add(cTab("TabPageVirulenceFreguency"))
                    .Add(cTab("TabBetweenPopulationDeversity"))
                    .Add(cTab("TabFilesComment"))
                    With oMessages
                        TabFrequ.TabPages(1).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117905", "M117905")
                        TabFrequ.TabPages(2).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117902", "M117902")
                        TabFrequ.TabPages(3).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117900", "M117900")
                        TabFrequ.TabPages(4).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117885", "M117885")
                        TabFrequ.TabPages(5).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117910", "M117910")
                        TabFrequ.TabPages(6).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117915", "M117915")
                    End With
                Else
                    .Add(cTab("TabPageListOfCommonPhenotypes"))
                    .Add(cTab("TabPageAccrossAll"))
                    .Add(cTab("TabPageVirulenceFreguency"))
                    .Add(cTab("TabBetweenPopulationDeversity"))
                    .Add(cTab("TabFilesComment"))
                    With oMessages
                        TabFrequ.TabPages(1).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117905", "M117905")
                        TabFrequ.TabPages(2).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117900", "M117900")
                        TabFrequ.TabPages(3).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117885", "M117885")
                        TabFrequ.TabPages(4).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117910", "M117910")
                        TabFrequ.TabPages(5).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117915", "M117915")
                    End With

                End If
            End If
        End With
        Application.DoEvents()
        ' Fills the new tabs with the several-file arrays; bKbIndex may have been cleared by the
        ' row-count prompt above.
        fGetArraysMoreOneTable()
    End Sub

    ''' <summary>
    ''' Per-file run. It needs at least one listed file and either a checked index or a Yes to the
    ''' prompt. It prepares the view, then calls fRunOneTable with TabFrequ disabled so the tabs
    ''' cannot be used mid-build.
    ''' </summary>
    Private Sub cmdRunOneFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRunOneFile.Click
        Cursor.Current = Cursors.WaitCursor
        If lstFilesToRun.Items.Count <= 0 Then
            Dim s As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116080", "Choose file !")
            MsgBox(s, MsgBoxStyle.Critical, sTitleToMesegeBox)
            Exit Sub
        End If

        ' No index checked is allowed only after the user confirms. Otherwise the handler exits
        ' before any state is changed.
        If ChkSimple.CheckState <> CheckState.Checked And ChkJaccard.CheckState <> CheckState.Checked And ChkDice.CheckState <> CheckState.Checked Then
            Dim s As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116085", "M116085")
            Dim n As Integer = MsgBox(s, MsgBoxStyle.Question + MsgBoxStyle.YesNo, sTitleToMesegeBox)
            If n = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Dim j As Integer
        ' bRunOneFile marks which path produced the current results; cmdRun_Click sets it back to
        ' False.
        bRunOneFile = True
        lblTypeAnalisis.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115801", "M115801")
        lblM115842.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115842", "M115842")

        ' Every listed file is copied into cboListFileView, so results can be viewed per file.
        With cboListFileView
            .Items.Clear()
            For j = 0 To lstFilesToRun.Items.Count - 1
                .Items.Add(lstFilesToRun.Items.Item(j))
            Next
        End With

        TabFrequ.Enabled = False

        lblTypeAnalisis.Enabled = True
        ' The two lower matrix grids and their labels belong to the several-file layout, so they
        ' are emptied and hidden here.
        DataGridMatrixOne1.DataSource = Nothing
        DataGridMatrixOne2.DataSource = Nothing
        DataGridMatrixOne1.Visible = False
        DataGridMatrixOne2.Visible = False
        lblM115846.Visible = False
        lblGridMatrixOne1.Visible = False
        lblGridMatrixOne2.Visible = False

        Application.DoEvents()
        ' The dissimilarity grid takes the full group box below its own top. With a 600-wide,
        ' 400-high box and Top 40, it becomes 585 by 350.
        With DataMatrixDissimilarity
            .Width = GroupOneFile.Width - 15
            .Height = GroupOneFile.Height - .Top - 10
        End With
        Application.DoEvents()

        ' All three square options are reset so a new run starts from the default layout.
        ChkSquare.CheckState = CheckState.Unchecked
        ChkSquare1.CheckState = CheckState.Unchecked
        ChkSquare2.CheckState = CheckState.Unchecked

        ' The combo must be filled before fRunOneTable, since the tab build reads the same
        ' checkbox states.
        setComboDissimilarity()
        fRunOneTable()

        TabFrequ.Enabled = True

        lblFiles.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117410", lblFiles.Text)

        SetGroupBoxsText(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115750", "M115750"))

        ' Saving to file is switched off after every run, so each new result must be saved by a
        ' fresh choice.
        ChkSaveToFile.CheckState = CheckState.Unchecked

        oCommonFunction.setPanelsAfterRuning(psbp, lblTypeAnalisis)
        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Lists one entry per checked index, always in the order Simple, Jaccard, Dice. With only
    ''' Jaccard and Dice checked, index 0 is Jaccard.
    ''' </summary>
    Private Sub setComboDissimilarity()
        With cboDissimilarity.Items
            .Clear()
            If ChkSimple.CheckState = CheckState.Checked Then .Add("Simple mismatch")
            If ChkJaccard.CheckState = CheckState.Checked Then .Add("Jaccard dissimilarity")
            If ChkDice.CheckState = CheckState.Checked Then .Add("Dice dissimilarity")
        End With
        ' Leaves nothing selected, so a dissimilarity must be picked explicitly after each run.
        cboDissimilarity.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Several-file run, which needs at least two listed files. It lays out three grids, resets the
    ''' options, rebuilds the file comments and the combo, then calls fRunMoreOneTable.
    ''' </summary>
    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click
        Cursor.Current = Cursors.WaitCursor
        ' Set before any checks so each run starts with the KB indices enabled; fRunMoreOneTable
        ' may clear it.
        bKbIndex = True
        If lstFilesToRun.Items.Count <= 1 Then
            Dim s As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116090", "Choose file !")
            MsgBox(s, MsgBoxStyle.Critical, sTitleToMesegeBox)
            Exit Sub
        End If
        If ChkSimple.CheckState <> CheckState.Checked And ChkJaccard.CheckState <> CheckState.Checked And ChkDice.CheckState <> CheckState.Checked Then
            Dim s As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116085", "M116085")
            Dim n As Integer = MsgBox(s, MsgBoxStyle.Question + MsgBoxStyle.YesNo, sTitleToMesegeBox)
            If n = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        lblTypeAnalisis.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115811", "M115811")
        lblM115842.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115845", "M115845")
        bRunOneFile = False

        TabFrequ.Enabled = True
        With DataMatrixDissimilarity
            .Width = GroupOneFile.Width - 15
            ' The dissimilarity grid takes the upper half. Below it sit a label, then two grids
            ' side by side, each half the box width less 15. For an 800 by 600 box: top grid 785
            ' by 250, lower grids 385 by 210 each.
            .Height = GroupOneFile.Height / 2 - 50
            lblM115846.Top = .Top + .Height
            With lblM115846
                lblGridMatrixOne1.Top = .Top + .Height
                lblGridMatrixOne2.Top = .Top + .Height
            End With
            With DataGridMatrixOne1
                lblGridMatrixOne1.Left = .Left
                .Top = lblGridMatrixOne1.Top + lblGridMatrixOne1.Height + 10
                .Width = GroupOneFile.Width / 2 - 15
                .Height = GroupOneFile.Height / 2 - 90
            End With
            With DataGridMatrixOne2
                ' The second grid starts 20 pixels right of the first grid's width. With a
                ' 385-wide first grid it starts at 405.
                .Left = DataGridMatrixOne1.Width + 20
                lblGridMatrixOne2.Left = .Left
                .Top = lblGridMatrixOne2.Top + lblGridMatrixOne2.Height + 10
                .Width = GroupOneFile.Width / 2 - 15
                .Height = GroupOneFile.Height / 2 - 90
            End With
        End With

        lblTypeAnalisis.Enabled = False
        DataGridMatrixOne1.Visible = True
        DataGridMatrixOne2.Visible = True
        lblM115846.Visible = True
        lblGridMatrixOne1.Visible = True
        lblGridMatrixOne2.Visible = True
        Application.DoEvents()

        ' sFilePath is removed only when File.Exists reports a file at that exact path.
        If File.Exists(sFilePath) Then File.Delete(sFilePath)

        ChkSquare.CheckState = CheckState.Unchecked
        ChkSquare1.CheckState = CheckState.Unchecked
        ChkSquare2.CheckState = CheckState.Unchecked

        setFilesComment()
        setComboDissimilarity()
        ' The per-file list is emptied and moved level with the dissimilarity combo for this
        ' layout.
        With cboListFileView
            .Top = cboDissimilarity.Top
            .Items.Clear()
        End With

        ChkSquare.Visible = False
        fRunMoreOneTable()
        ChkSaveToFile.CheckState = CheckState.Unchecked

        oCommonFunction.setPanelsAfterRuning(psbp, lblTypeAnalisis)
        lblFiles.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117415", "M117415")

        SetGroupBoxsText(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115745", "M115745"))
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Fills DataGridComparisonOfDiff from a two-dimensional array. Rows and columns are both
    ''' labelled with column names read from the first file in cboListFileView, so that combo must
    ''' hold at least one entry found in myHT.
    ''' </summary>
    Private Sub setDataGridComparisonOfDiff(ByVal arrComparisonOfDiff As Array)
        Dim i As Integer
        Dim j As Integer
        Dim dtComparisonOfDiff As New DataTable
        Dim ocoF As New clsCommonFunction
        Dim ts As New DataGridTableStyle

        With DataGridComparisonOfDiff

            .ReadOnly = True
            .TableStyles.Clear()
            .CaptionVisible = False

            Dim arrCulumnName() As String
            Dim arrMesseges() As String

            ' Entry 0 of the split names is skipped. Array index i is labelled with name i + 1.
            arrCulumnName = Split(ocoF.getColomnName(myHT(cboListFileView.Items.Item(0)).FilePath), ",")

            Call setColomnsToGrid(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116100", "Differentials"), 130, dtComparisonOfDiff, ts)

            ' One grid column per array row, after the 130-wide label column. Three array rows
            ' give four columns.
            For i = 0 To arrComparisonOfDiff.GetLength(0) - 1

                Call setColomnsToGrid(arrCulumnName(i + 1), 55, dtComparisonOfDiff, ts)
            Next

            ts.AllowSorting = False
            .TableStyles.Add(ts)

            For i = 0 To arrComparisonOfDiff.GetLength(0) - 1
                With dtComparisonOfDiff
                    ' ReDim with the upper bound GetLength(1) gives one extra slot, for the row
                    ' label at index 0.
                    ReDim arrMesseges(arrComparisonOfDiff.GetLength(1))
                    arrMesseges(0) = arrCulumnName(i + 1)

                    For j = 0 To arrComparisonOfDiff.GetLength(1) - 1
                        ' When ChkSquare1 is checked, an empty cell (i, j) is filled from (j, i),
                        ' showing the full mirrored matrix. IIf evaluates both arguments, so (j,
                        ' i) is read for every cell and the array must be square.
                        If ChkSquare1.Checked Then
                            arrMesseges(j + 1) = IIf(arrComparisonOfDiff(i, j) = "", _
                                        oneZeroFormat(arrComparisonOfDiff(j, i)), _
                                        oneZeroFormat(arrComparisonOfDiff(i, j)))
                        Else
                            ' Unchecked, empty cells stay blank, so only the filled half of the
                            ' matrix shows.
                            arrMesseges(j + 1) = IIf(arrComparisonOfDiff(i, j) = "", "", oneZeroFormat(arrComparisonOfDiff(i, j)))
                        End If

                    Next
                    .Rows.Add(arrMesseges)
                End With
            Next
            .DataSource = dtComparisonOfDiff.DefaultView
        End With
    End Sub
    ''' <summary>
    ''' Lists the phenotypes from hAccrossAll that meet the file-count condition, sorted by dMin
    ''' from largest to smallest. A label appears instead when no row qualifies.
    ''' </summary>
    Private Sub setDataGridAccrossAll()
        Dim i As Integer
        Dim iRows As Long
        Dim dt As New DataTable
        Dim ts As New DataGridTableStyle
        With DataGridAccrossAll
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
            With oMessages
                Call setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116110", "Phenotype"), _
                50, dt, ts)

                Call setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116120", "Binary pattern"), _
                250, dt, ts)

                Call setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116130", "Octal"), _
                100, dt, ts)

                Call setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116140", "HexaDecimal"), _
                100, dt, ts)

                Call setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116150", "BinaryDecimal"), _
                120, dt, ts)
                Dim ss As String = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116160", "P")
                ' One frequency column per listed file, named with the message prefix plus its
                ' number: P1, P2, P3 for three files.
                For i = 1 To lstFilesToRun.Items.Count
                    Call setColomnsToGrid(ss & i, 80, dt, ts)
                Next

                Call setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116170", "Min"), _
                80, dt, ts)
            End With

            Dim ss1 As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116180", "")
            ts.AllowSorting = False
            .TableStyles.Add(ts)

            Dim hKeys As Integer
            ' hKeys is the upper bound, so both arrays get exactly one slot per entry.
            hKeys = hAccrossAll.Count - 1
            Dim arrKeysAccrossAll() As String
            ReDim arrKeysAccrossAll(hKeys)
            hAccrossAll.Keys.CopyTo(arrKeysAccrossAll, 0)

            Dim oAcrossAll As clsAccrossAll
            Dim arrAcr() As String
            Dim arrDMIN() As Single

            ReDim arrDMIN(hKeys)

            i = 0
            ' Values are read in enumerator order, while keys were copied from Keys. The pairing
            ' relies on both listing the entries in the same order.
            Dim ia As IDictionaryEnumerator = hAccrossAll.GetEnumerator()
            While (ia.MoveNext())
                oAcrossAll = CType(ia.Value, clsAccrossAll)
                arrDMIN(i) = CSng(oAcrossAll.dMin * (-1))
                i = i + 1
            End While

            ' dMin is negated so the ascending Array.Sort yields descending dMin, with the keys
            ' moved in step. Values 0.2, 0.7, 0.5 become -0.7, -0.5, -0.2, so rows appear as 0.7,
            ' 0.5, 0.2.
            Array.Sort(arrDMIN, arrKeysAccrossAll)

            Dim j As Integer
            Dim arr() As String
            With dt

                For j = 0 To arrKeysAccrossAll.Length - 1
                    oAcrossAll = CType(hAccrossAll.Item(arrKeysAccrossAll(j)), clsAccrossAll)
                    ' A phenotype is listed only if its Count is one less than the number of
                    ' listed files; with three files, Count must be 2.
                    If oAcrossAll.Count + 1 = lstFilesToRun.Items.Count Then

                        arrAcr = oAcrossAll.ArrFreqPhenoType
                        ReDim arr(3 + arrAcr.Length + 1)

                        ' & binds more loosely than +, so this is ss1 followed by iRows + 1; the
                        ' first row gets ss1 & "1".
                        arr(0) = ss1 & iRows + 1
                        arr(1) = oAcrossAll.PhenoType
                        arr(2) = oAcrossAll.Octal
                        arr(3) = oAcrossAll.HexaDecimal
                        arr(4) = oAcrossAll.BinaryDecimal

                        For i = 0 To arrAcr.Length - 1
                            ' Per-file frequencies are placed from index 5, after the label,
                            ' phenotype, octal, hexadecimal and binary-decimal cells.
                            arr(4 + i + 1) = oneZeroFormat(arrAcr(i))
                        Next

                        arr(4 + arrAcr.Length) = oneZeroFormat(oAcrossAll.dMin)
                        iRows = iRows + 1
                        .Rows.Add(arr)
                    End If
                Next
            End With

            .DataSource = dt.DefaultView
        End With

        ' iRows counts only rows that passed the filter. If none did, the grid stays empty and the
        ' label explains why.
        If iRows <> 0 Then
            lblDataGridAccrossAllRows.Visible = False
        Else
            Dim s As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116181", "M116181")
            lblDataGridAccrossAllRows.Text = s
            lblDataGridAccrossAllRows.Visible = True
        End If
    End Sub
End Class
