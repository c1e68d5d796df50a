' Runs the descriptive analysis for one file or for several files, then fills the result grids.
' Each of the two Run buttons checks the file list and the Simple, Jaccard and Dice boxes. It then
' lays out the grids, rebuilds cboDissimilarity and calls fRunOneTable or fRunMoreOneTable. Those
' rebuild the TabFrequ result pages with titles from oMessages, then hand over to the
' array-fetching routines. The flags bRunOneFile and bKbIndex, lstFilesToRun, sFilePath and myHT
' are shared state. Two grid builders render the comparison-of-differentials matrix and the
' across-all phenotype table.
Imports Common
Imports System.IO
Imports System.Math
Imports System.Windows.Forms

Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

    ' #### START // PHISHERMEN FUNCTIONS AND SUBS ####

    Private Sub fRunOneTable()

        'remove TabPageStatisic
        oCommonFunction.TabPagesRemove(TabFrequ) '- mahnah se i TabFilesComment
        ' Pages are added only when exactly one page survives TabPagesRemove. That survivor stays
        ' at index 0, so the new pages sit at index 1 onward. If more than one page survives,
        ' nothing is added and no title is changed.
        With TabFrequ.TabPages
            If .Count = 1 Then
                ' When any index box is checked, the comparison-of-phenotypes page goes in second,
                ' giving six pages. Otherwise five are added, and each later page moves up one
                ' index, so its title moves with it.
                If ChkSimple.CheckState = CheckState.Checked Or ChkJaccard.CheckState = CheckState.Checked Or ChkDice.CheckState = CheckState.Checked Then
                    .Add(cTab("TabFreguencyOfPhenotypes"))

                    .Add(cTab("TabPageComparisonOfPhenotypes"))
                    .Add(cTab("TabPageVirulenceFreguency"))

                    .Add(cTab("TabPageComparisonOfDifferentials"))
                    .Add(cTab("TabWithinPopulation"))
                    .Add(cTab("TabFilesComment"))


                    ' Titles are assigned by tab index, so the Add order above and these indices
                    ' must be changed together. The second argument is the text used when no
                    ' message is found for the key.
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

        ' ChkSquare is only offered for a single-file run; cmdRun_Click hides it again before a
        ' multi-file run.
        ChkSquare.Visible = True

        ' DoEvents lets the rebuilt tabs paint before fGetArraysOneTable fills them, so those
        ' pages must already exist at this point.
        Application.DoEvents()
        fGetArraysOneTable()

    End Sub
    ''' <summary>
    ''' Checks that all selected files have the same row count, then rebuilds the multi-file result
    ''' tabs and fetches their arrays. A No answer to the row-count question leaves the tabs and
    ''' arrays untouched.
    ''' </summary>
    Private Sub fRunMoreOneTable()
        Dim iStatus As Integer

        If lstFilesToRun.Items.Count >= 1 Then

            Dim iCountRow1, iCountRow2 As Integer
            ' Every later file is compared with the first. iCountRow1 is read once, when iStatus
            ' is 0, and iCountRow2 holds the row count of the file currently being checked.
            For iStatus = 0 To lstFilesToRun.Items.Count - 1
                Dim sFileName As String = CStr(lstFilesToRun.Items(iStatus))
                Dim clsFileProperty As New clsFileProperty
                clsFileProperty = myHT.Item(sFileName)
                If iStatus = 0 Then
                    iCountRow1 = oCommonFunction.getRowsCount(sFilePath & lstFilesToRun.Items(0))
                Else
                    iCountRow2 = oCommonFunction.getRowsCount(sFilePath & sFileName)
                End If
                ' The iStatus > 0 guard stops the first file being compared with the still-unset
                ' iCountRow2. Example: for row counts 120, 120 and 118, the third file raises the
                ' question.
                If iCountRow1 <> iCountRow2 And iStatus > 0 Then

                    Dim sMesegeBox As String
                    sMesegeBox = "Number of rows in the requested files differ."
                    sMesegeBox &= Chr(13) & Chr(10) & "Calculation of Obdefen's KBSimple, KBJaccard and KBDice indices is impossible."
                    sMesegeBox = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116070", sMesegeBox)
                    Dim iReturn As Integer

                    iReturn = MsgBox(sMesegeBox, MsgBoxStyle.Question + MsgBoxStyle.YesNo, sTitleToMesegeBox)
                    ' No abandons the whole run before any tab is touched. Yes clears bKbIndex and
                    ' stops checking further files, so the run continues without the KB indices.
                    If iReturn = vbNo Then Exit Sub

                    bKbIndex = False
                    Exit For

                End If
            Next iStatus
        End If


        oCommonFunction.TabPagesRemove(TabFrequ)

        'delete previous saved file
        Application.DoEvents()
        If File.Exists(sFilePath) Then
            File.Delete(sFilePath)
        End If

        ' The same rebuild rule as in fRunOneTable applies: pages are added only when one page
        ' survives removal, and titles go by index.
        With TabFrequ.TabPages
            If .Count = 1 Then
                ' With any index checked, the comparison-of-phenotypes page is inserted second,
                ' giving six pages. Without one there are five, and the later titles shift down
                ' one index.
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
        ' The arrays are fetched only after the tabs they fill have been created.
        fGetArraysMoreOneTable()

    End Sub


    ' #### END // PHISHERMEN FUNCTIONS AND SUBS ####

    ' #### START // HANDLES TO CONTROLS ####
    Private Sub cmdRunOneFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRunOneFile.Click
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' A single-file run needs at least one listed file; cmdRun_Click asks for at least two.
        If lstFilesToRun.Items.Count <= 0 Then
            Dim sMessageBox As String
            sMessageBox = "Choose file !"
            sMessageBox = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116080", sMessageBox)
            MsgBox(sMessageBox, MsgBoxStyle.Critical, sTitleToMesegeBox)
        Else
            ' If none of the three indices is checked, the user is asked whether to go on. No ends
            ' the handler before any state or layout changes.
            If Not ChkSimple.CheckState = CheckState.Checked And _
               Not ChkJaccard.CheckState = CheckState.Checked And _
               Not ChkDice.CheckState = CheckState.Checked Then
                Dim sMessageBox As String

                sMessageBox = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116085", "M116085")
                Dim iReturn As Integer

                iReturn = MsgBox(sMessageBox, MsgBoxStyle.Question + MsgBoxStyle.YesNo, sTitleToMesegeBox)
                If iReturn = vbNo Then Exit Sub

            End If

            Dim i As Integer
            ' bRunOneFile marks single-file mode; cmdRun_Click sets it to False.
            bRunOneFile = True

            lblTypeAnalisis.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115801", "M115801")
            lblM115842.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115842", "M115842")

            ' The file viewer combo is refilled with every listed file on each run, so it always
            ' matches lstFilesToRun.
            With cboListFileView
                .Items.Clear()

                For i = 0 To lstFilesToRun.Items.Count - 1
                    .Items.Add(lstFilesToRun.Items(i))
                Next
            End With

            ' TabFrequ stays disabled while the tables are computed and is enabled again once
            ' fRunOneTable returns.
            TabFrequ.Enabled = False
            lblTypeAnalisis.Enabled = True
            DataGridMatrixOne1.DataSource = Nothing
            DataGridMatrixOne2.DataSource = Nothing
            DataGridMatrixOne1.Visible = False
            DataGridMatrixOne2.Visible = False
            lblM115846.Visible = False
            lblGridMatrixOne1.Visible = False
            lblGridMatrixOne2.Visible = False

            Application.DoEvents()

            ' In single-file mode the two lower grids are hidden, so the dissimilarity grid takes
            ' the whole group box. Example: a group width of 800 gives a grid 785 wide.
            With DataMatrixDissimilarity
                .Width = GroupOneFile.Width - 15
                .Height = GroupOneFile.Height - .Top - 10
            End With

            Application.DoEvents()
            ' All three square boxes start unchecked, so each run shows the default triangular
            ' view.
            ChkSquare.CheckState = CheckState.Unchecked
            ChkSquare1.CheckState = CheckState.Unchecked
            ChkSquare2.CheckState = CheckState.Unchecked

            ' The combo is rebuilt before the run so it lists only the indices checked right now.
            setComboDissimilarity()

            fRunOneTable()
            TabFrequ.Enabled = True

            lblFiles.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117410", lblFiles.Text)
            SetGroupBoxsText(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115750", "M115750"))

            ChkSaveToFile.CheckState = CheckState.Unchecked

            oCommonFunction.setPanelsAfterRuning(psbp, lblTypeAnalisis)

            Application.DoEvents()

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' Builds the index choices from the checked boxes. Each index keeps a fixed code: Simple "0",
    ''' Jaccard "1", Dice "2". Jaccard stays "1" even when Simple is unchecked. With no box checked,
    ''' an empty list is bound.
    ''' </summary>
    Private Sub setComboDissimilarity()
        Dim collections As New ArrayList
        With collections
            .Clear()

            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(New clsCombo("Simple mismatch", "0"))
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(New clsCombo("Jaccard dissimilarity", "1"))
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(New clsCombo("Dice dissimilarity", "2"))
            End If
        End With

        ' Binding a new ArrayList replaces any earlier list. LongName is displayed, and ShortName
        ' (the code) becomes SelectedValue.
        With cboDissimilarity
            .DataSource = collections
            .DisplayMember = "LongName"
            .ValueMember = "ShortName"
        End With
    End Sub

    Private Sub cmdRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRun.Click
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' bKbIndex is reset to True on every run, because fRunMoreOneTable clears it when the row
        ' counts differ.
        bKbIndex = True

        ' A comparison needs at least two listed files, so a count of 0 or 1 shows the error
        ' instead.
        If lstFilesToRun.Items.Count <= 1 Then
            Dim sMessageBox As String
            sMessageBox = "Choose file !"
            sMessageBox = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116090", sMessageBox)
            MsgBox(sMessageBox, MsgBoxStyle.Critical, sTitleToMesegeBox)
        Else
            If Not ChkSimple.CheckState = CheckState.Checked And Not _
               ChkJaccard.CheckState = CheckState.Checked And Not _
               ChkDice.CheckState = CheckState.Checked Then
                Dim sMessageBox As String
                sMessageBox = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116085", "M116085")
                Dim iReturn As Integer
                iReturn = MsgBox(sMessageBox, MsgBoxStyle.Question + MsgBoxStyle.YesNo, sTitleToMesegeBox)
                If iReturn = vbNo Then Exit Sub

            End If

            lblTypeAnalisis.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115811", "M115811")
            lblM115842.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115845", "M115845")

            bRunOneFile = False


            TabFrequ.Enabled = True


            ' The dissimilarity matrix takes the top half of the box, with the label and the two
            ' grids side by side below it. Example: for an 800 by 600 box, the matrix is 250 high,
            ' each lower grid is 385 wide and 210 high, and the second grid starts at left 405.
            With DataMatrixDissimilarity
                .Width = GroupOneFile.Width - 15
                .Height = GroupOneFile.Height / 2 - 50
                lblM115846.Top = .Top + .Height
            End With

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
                .Left = DataGridMatrixOne1.Width + 20
                lblGridMatrixOne2.Left = .Left
                .Top = lblGridMatrixOne2.Top + lblGridMatrixOne2.Height + 10
                .Width = GroupOneFile.Width / 2 - 15
                .Height = GroupOneFile.Height / 2 - 90
            End With
            lblTypeAnalisis.Enabled = False
            DataGridMatrixOne1.Visible = True
            DataGridMatrixOne2.Visible = True
            lblM115846.Visible = True
            lblGridMatrixOne1.Visible = True
            lblGridMatrixOne2.Visible = True
            Application.DoEvents()

            ' Any previous output at sFilePath is deleted before a new run, as fRunMoreOneTable
            ' also does.
            If File.Exists(sFilePath) Then
                File.Delete(sFilePath)
            End If

            ChkSquare.CheckState = CheckState.Unchecked
            ChkSquare1.CheckState = CheckState.Unchecked
            ChkSquare2.CheckState = CheckState.Unchecked

            ' setFilesComment and setComboDissimilarity run before fRunMoreOneTable, so the
            ' comments and index choices are in place when the tabs are built.
            setFilesComment()

            setComboDissimilarity()

            ' The file viewer combo is aligned with cboDissimilarity and emptied here; this
            ' handler does not refill it.
            With cboListFileView
                .Top = cboDissimilarity.Top
                .Items.Clear()
            End With


            ' The plain square option belongs to single-file mode only; ChkSquare1 and ChkSquare2
            ' serve the two lower grids.
            ChkSquare.Visible = False

            fRunMoreOneTable()

            ChkSaveToFile.CheckState = CheckState.Unchecked

            oCommonFunction.setPanelsAfterRuning(psbp, lblTypeAnalisis)

            lblFiles.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117415", "M117415")
            SetGroupBoxsText(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115745", "M115745"))
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If


    End Sub

    ''' <summary>
    ''' Renders a two-dimensional comparison array as a read-only table. Row j shows element (j, i)
    ''' in column i. Header names come from getColomnName on the first file in cboListFileView,
    ''' split at commas, with element 0 skipped. Example: "X,A,B" gives columns A and B.
    ''' </summary>
    Private Sub setDataGridComparisonOfDiff(ByVal arrComparisonOfDiff As System.Array)
        Dim i, j As Integer
        Dim dt As New DataTable
        ' This local instance shadows the form-level oCommonFunction within this method.
        Dim oCommonFunction As New clsCommonFunction
        Dim ts As New DataGridTableStyle


        With DataGridComparisonOfDiff
            .ReadOnly = True
            .TableStyles.Clear()
            .CaptionVisible = False
            Dim filesName() As String = Split(oCommonFunction.getColomnName(myHT(cboListFileView.Items(0)).FilePath), ",")
            setColomnsToGrid(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116100", "Differentials"), 130, dt, ts)

            ' One column is added per index of the first dimension. filesName must therefore hold
            ' at least GetLength(0) + 1 entries.
            For i = 0 To arrComparisonOfDiff.GetLength(0) - 1
                setColomnsToGrid(filesName(i + 1), 55, dt, ts)
            Next

            ts.AllowSorting = False
            .TableStyles.Add(ts)

            For j = 0 To arrComparisonOfDiff.GetLength(0) - 1
                With dt
                    ' The row has GetLength(1) + 1 cells; slot 0 takes the row name and the values
                    ' fill slots 1 onward.
                    Dim arrRow(arrComparisonOfDiff.GetLength(1)) As String
                    arrRow(0) = filesName(j + 1)
                    For i = 0 To arrComparisonOfDiff.GetLength(1) - 1
                        If ChkSquare1.Checked Then
                            ' With the box checked, an empty cell is filled from its mirror (i, j),
                            ' so the array must be square here and the full symmetric matrix shows.
                            arrRow(i + 1) = CStr(If(arrComparisonOfDiff(j, i) = "", OneZeroFormat(arrComparisonOfDiff(i, j)), OneZeroFormat(arrComparisonOfDiff(j, i))))
                        Else
                            ' With the box unchecked, empty cells stay blank, so only the filled
                            ' half of the matrix shows.
                            arrRow(i + 1) = CStr(If(arrComparisonOfDiff(j, i) = "", "", OneZeroFormat(arrComparisonOfDiff(j, i))))
                        End If

                    Next
                    .Rows.Add(arrRow)
                End With
            Next

            .DataSource = dt.DefaultView
        End With
    End Sub

    ''' <summary>
    ''' Lists the entries of hAccrossAll in descending order of dMin. It shows only entries whose
    ''' Count is one less than the number of listed files, and numbers the shown rows from 1. If no
    ''' row is shown, a message label appears instead of an empty grid.
    ''' </summary>
    Private Sub setDataGridAccrossAll()

        Dim dt As New DataTable
        Dim ts As New DataGridTableStyle
        Dim i, j As Integer
        Dim MyEnumerator As IDictionaryEnumerator
        Dim RecNo As Long
        Dim sNo As String
        With DataGridAccrossAll
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False

            With oMessages
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116110", "Phenotype"), 50, dt, ts)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116120", "Binary pattern"), 250, dt, ts)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116130", "Octal"), 100, dt, ts)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116155", "Reverse Octal"), 120, dt, ts)

                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116140", "HexaDecimal"), 100, dt, ts)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116150", "BinaryDecimal"), 120, dt, ts)

                Dim sP As String = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116160", "P")
                ' One P column is added per listed file, named P1 to Pn.
                For i = 1 To lstFilesToRun.Items.Count
                    setColomnsToGrid(sP & CStr(i), 80, dt, ts)
                Next
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116170", "Min"), 80, dt, ts)
                ' sNo is the prefix for the running row number written into each row's first cell.
                sNo = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116180", "№")
            End With
            ts.AllowSorting = False
            .TableStyles.Add(ts)


            With dt
                Dim dist As clsAccrossAll
                ' Set up array of keys
                Dim arrKeys(hAccrossAll.Count - 1) As String

                hAccrossAll.Keys.CopyTo(arrKeys, 0)
                ' The sort keys are filled in enumeration order, parallel to arrKeys. The pairing
                ' relies on Keys and the enumerator visiting entries in the same order, so
                ' hAccrossAll must not change in between. Negating dMin makes the ascending sort
                ' put the largest dMin first.
                Dim sortKeys As Single() = New Single(hAccrossAll.Count - 1) {}
                i = 0
                MyEnumerator = hAccrossAll.GetEnumerator()
                While MyEnumerator.MoveNext
                    dist = CType(MyEnumerator.Value, clsAccrossAll)

                    sortKeys(i) = CSng((dist.dMin) * -1)
                    i = i + 1
                End While

                ' Array.Sort reorders arrKeys together with sortKeys. Example: dMin values 0.2,
                ' 0.8 and 0.5 give keys −0.2, −0.8 and −0.5, so rows appear as 0.8, 0.5, 0.2. Ties
                ' have no guaranteed order.
                Array.Sort(sortKeys, arrKeys)

                For i = 0 To arrKeys.Length - 1
                    dist = CType(hAccrossAll.Item(arrKeys(i)), clsAccrossAll)
                    ' With four listed files, only entries with Count 3 are shown; every other
                    ' entry is skipped.
                    If dist.Count + 1 <> lstFilesToRun.Items.Count Then Continue For

                    Dim arrFreqPhenoType As String() = dist.ArrFreqPhenoType
                    ' The first six cells are fixed text fields, the frequencies follow, and the
                    ' last cell of the row receives dMin.
                    Dim arrRow(5 + arrFreqPhenoType.Length) As String
                    ' RecNo counts shown rows only, so the numbering stays consecutive across
                    ' skipped entries.
                    arrRow(0) = sNo & CStr(RecNo + 1)
                    arrRow(1) = dist.PhenoType
                    arrRow(2) = dist.Octal
                    arrRow(3) = dist.ReverseOctal
                    arrRow(4) = dist.HexaDecimal
                    arrRow(5) = dist.BinaryDecimal

                    For j = 0 To arrFreqPhenoType.Length - 1
                        arrRow(5 + j + 1) = OneZeroFormat(CSng(arrFreqPhenoType(j)))
                    Next
                    arrRow(5 + arrFreqPhenoType.Length) = OneZeroFormat(CSng(dist.dMin))
                    RecNo = RecNo + 1
                    .Rows.Add(arrRow)

                Next
            End With
            .DataSource = dt.DefaultView
        End With

        ' A RecNo of 0 means no entry passed the filter, so the message label takes the place of
        ' the empty grid.
        If RecNo = 0 Then
            Dim sMessage As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116181", "M116181")
            lblDataGridAccrossAllRows.Text = sMessage
            lblDataGridAccrossAllRows.Visible = True
        Else
            lblDataGridAccrossAllRows.Visible = False
        End If

    End Sub

End Class
