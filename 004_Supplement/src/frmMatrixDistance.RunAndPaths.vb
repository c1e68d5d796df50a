' Handles the form's run and browse buttons. The browse handlers fill the input-file and
' output-folder boxes and save the chosen folders through clsConfig. The run handler reads those
' boxes, checks each entry, then computes dissimilarity matrices and shows them. With the
' T-dissimilarity option, a clsMatrixForTable run fills two labels, a text box and form fields;
' otherwise one clsMatrixManhattan run serves KB or KW mode, and in KB mode each checked measure's
' matrix can also go through setObdefenMartinov up to three times. Last, result tab pages are
' added to match the mode and measures chosen.
Imports Common.Config
Imports System.IO


Partial Public Class frmMatrixDistance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validation runs in a fixed order and stops at the first failing entry with a message, so
    ''' nothing is cleared or computed until every required entry passes. The L and iteration boxes
    ''' are checked only in the cases where later code converts them, so non-numeric text in an
    ''' unchecked case never reaches CSng or CInt.
    ''' </summary>
    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click

        ' A blank or whitespace-only path is rejected before File.Exists so that an empty box and
        ' a wrong path get different messages.
        If txtVatPathFile.Text.Trim.Equals("") Then
            MsgBox("Path not Found", MsgBoxStyle.Critical)
            Return
        End If
        ' File.Exists returns False for a missing file but also for a folder or an invalid path,
        ' so all of these get the same message.
        If Not File.Exists(txtVatPathFile.Text.Trim) Then
            MsgBox("File not Found", MsgBoxStyle.Critical)
            Return
        End If
        If txtAllColKeyCount.Text.Trim.Equals("") Then
            MsgBox("Code length(# of columns) is mandatory", MsgBoxStyle.Critical)
            Return
        End If
        ' Val reads the leading number of the text and ignores the rest, so "12abc" passes as 12
        ' while "abc" gives 0 and is rejected here; the same Val result is later rounded with
        ' CInt.
        If Not (Val(txtAllColKeyCount.Text) > 0) Then
            MsgBox("Code length(# of columns) mast by > 0", MsgBoxStyle.Critical)
            Return
        End If
        If txtColKeyCount.Text.Trim.Equals("") Then
            MsgBox("Key columns for OTUs indentification is mandatory", MsgBoxStyle.Critical)
            Return
        End If
        ' This check demands at least 1, which is stricter than the greater-than-zero test above:
        ' "0.5" passes the code-length check but fails here.
        If Not (Val(txtColKeyCount.Text) >= 1) Then
            MsgBox("Key columns for OTUs indentification mast by > 0", MsgBoxStyle.Critical)
            Return
        End If
        ' The output folder is only checked for being filled, not for existing; it is handed to
        ' the calculation classes as typed.
        If txtOutputPath.Text.Trim.Equals("") Then
            MsgBox("Output Path is mandatory", MsgBoxStyle.Critical)
            Return
        End If
        ' L must be filled whenever its box is checked, but it must be numeric only in KB mode,
        ' the only place where CSng(txtL.Text) runs.
        If ChkL.Checked Then
            If txtL.Text.Trim.Equals("") Then
                MsgBox("L is mandatory", MsgBoxStyle.Critical)
                txtL.Focus()
                Return
            ElseIf RdoKBDissimilarity.Checked AndAlso Not IsNumeric(txtL.Text) Then
                MsgBox("L must be a number", MsgBoxStyle.Critical)
                txtL.Focus()
                Return
            End If
        End If
        ' Iteration is converted with CInt only inside the KB branch when one of the L, Dkm or
        ' auto-normalized Dkm options is on, so exactly that combination is checked here; CInt on
        ' non-numeric text would throw later.
        If RdoKBDissimilarity.Checked AndAlso (ChkL.Checked OrElse ChkDkm.Checked OrElse ChkDkmNornalazid.Checked) Then
            If Not IsNumeric(txtIteration.Text) Then
                MsgBox("Iteration must be a number", MsgBoxStyle.Critical)
                txtIteration.Focus()
                Return
            End If
        End If

        ' The wait cursor stays until the end of the handler, where it is set back to the default
        ' just before the final message.
        Cursor.Current = Cursors.WaitCursor

        Dim i As Integer
        With TabFrequ
            ' Removal runs from the last page down so that removing a page does not shift the
            ' indices still to be visited; stopping at 1 keeps the first page, which the Count = 1
            ' test further down relies on to add exactly one result tab per run.
            For i = .TabPages.Count - 1 To 1 Step -1
                .TabPages.Remove(.TabPages(i))
            Next
        End With
        With TabResultKB
            ' Here every page goes, index 0 included, because the KB result pages are all re-added
            ' from the measure checkboxes after the calculation.
            For i = .TabPages.Count - 1 To 0 Step -1
                .TabPages.Remove(.TabPages(i))
            Next
        End With
        ' Blanking these labels first means a measure or mode not run this time shows nothing
        ' instead of the previous run's score.
        lblADWAssigmentProblem.Text = ""
        lblADW.Text = ""
        lblADWKBManhattan.Text = ""
        lblKWKBManhattan.Text = ""
        lblADWKBEuclidean.Text = ""
        lblKWKBEuclidean.Text = ""
        lblADWDUManhattan.Text = ""
        lblADWGUManhattan.Text = ""
        lblKWDUManhattan.Text = ""
        lblKWGUManhattan.Text = ""
        lblADWDUEuclidean.Text = ""
        lblADWGUEuclidean.Text = ""
        lblKWDUEuclidean.Text = ""
        lblKWGUEuclidean.Text = ""

        ' The T-dissimilarity option uses its own class; every other option falls to the
        ' clsMatrixManhattan branch below, which covers both KB and KW modes.
        If RdoTdissimilarity.Checked Then
            Dim T_dissimilarity As clsMatrixForTable = New clsMatrixForTable
            With T_dissimilarity
                .FilePath = txtVatPathFile.Text
                .AllColKeyCount = CInt(Val(txtAllColKeyCount.Text))
                .ColKeyCount = CInt(Val(txtColKeyCount.Text))
                .OutputPath = txtOutputPath.Text
                ' P receives the selected position in the significance list, not a number parsed
                ' from its text; with nothing selected SelectedIndex is -1.
                .P = cboSignificanceLevel.SelectedIndex
                .DFPTable = hTableDF
                ' CBool of a CheckState maps Unchecked (0) to False and both Checked (1) and
                ' Indeterminate (2) to True.
                .MatrixDistanceDebug = CBool(chkDebug.CheckState)
                ' run must come after every property above is set, and the results read below are
                ' only taken once it returns.
                .run()
                txtOneGrup.Text = .OneGrupList
                ' Format with "0.000" gives three decimals, so 0.12345 shows as "0.123" and 2
                ' shows as "2.000".
                lblADWAssigmentProblem.Text = Format(.ADWAssigmentProblem, "0.000")
                lblADW.Text = Format(.ADW, "0.000")
                ' These two arrays are copied into form fields just before
                ' setDataGridTDissimilarity is called with no arguments, so anything that call
                ' shows of this run must come from form state such as these fields; keep this
                ' order.
                mvarArrSumMatrixDistance = .ArrSumMatrixDistance
                mvarArrKeysNotOne = .ArrKeysNotOne
                setDataGridTDissimilarity()
            End With

        Else
            ' One object serves both KB and KW; which of its results are read afterwards depends
            ' on the option buttons and the measure checkboxes.
            Dim Matrix As clsMatrixManhattan = New clsMatrixManhattan
            With Matrix
                .FilePath = txtVatPathFile.Text
                .AllColKeyCount = CInt(Val(txtAllColKeyCount.Text))
                .ColKeyCount = CInt(Val(txtColKeyCount.Text))
                .OutputPath = txtOutputPath.Text
                .KB = RdoKBDissimilarity.Checked
                .KW = RdoKstDissimilarity.Checked

                ' The blocks below read results only for measures whose checkbox is set, matching
                ' the flags passed here.
                .Manhattan = ChkManhattan.Checked
                .Euclid = ChkEuclidean.Checked
                .BrayCurtis = ChkBrayCurtis.Checked
                .BrayCurtisNormalized = ChkBrayCurtisNormalized.Checked
                .GeneralJaccard = ChkGeneralJaccard.Checked
                .GeneralJaccardNormalized = ChkGeneralJaccardNormalized.Checked
                .MatrixDistanceDebug = CBool(chkDebug.CheckState)
                .run()

                ' Each of the six KB blocks follows one pattern: two score labels, the distance
                ' grid, then up to three clsObdefenMartinov runs on the same matrix (L with
                ' LValue, Dkm with DkmN, auto-normalized Dkm with DkmNN), each shown in its own
                ' grid.
                If RdoKBDissimilarity.Checked Then
                    If (ChkBrayCurtisNormalized.CheckState = CheckState.Checked) Then
                        lblADWKBBrayCurtisForNormalizedData.Text = Format(.KBBrayCurtisForNormalizedDataADW, "0.000")
                        lblKWKBBrayCurtisForNormalizedData.Text = Format(.KBBrayCurtisForNormalizedDataADWAssigmentProblem, "0.000")
                        setDataGridTDissimilarity(Me.DataGridBrayCurtisNorDataKB, .ArrKeys, .ArrBrayCurtisForNormalizedData)
                        'L
                        Dim ObdefenMartinov As clsObdefenMartinov = New clsObdefenMartinov
                        ' A fresh clsObdefenMartinov is made for each variant, so a setting made
                        ' for one, such as L or LValue, cannot carry into the next; when the box
                        ' is unchecked the object is simply not used.
                        If (ChkL.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = True
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ' CInt rounds the validated text to the nearest integer with ties
                            ' going to the even number, so "2.5" gives 2 and "3.7" gives 4.
                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ' CSng succeeds here because the L text was checked with IsNumeric
                            ' whenever KB mode is on.
                            ObdefenMartinov.LValue = CSng(txtL.Text)
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrBrayCurtisForNormalizedData, Me.DataGridResultBrayCurtisNorDataKBMarL)
                        End If

                        'DKM : .L := FALSE;      
                        ObdefenMartinov = New clsObdefenMartinov
                        ' In the Dkm variant L is False and DkmN is set; no LValue is given, so
                        ' the L text plays no part.
                        If (ChkDkm.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = False
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.DkmN = True
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrBrayCurtisForNormalizedData, Me.DataGridResultBrayCurtisNorDataKBMarDkm)
                        End If

                        'DKM : .L := FALSE;  AUTO NORMALIZED     
                        ObdefenMartinov = New clsObdefenMartinov
                        ' The auto-normalized variant has the same setup as Dkm but sets DkmNN
                        ' instead of DkmN, and its result goes to the grid ending in DkmN.
                        If (ChkDkmNornalazid.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = False
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.DkmNN = True
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrBrayCurtisForNormalizedData, Me.DataGridResultBrayCurtisNorDataKBMarDkmN)
                        End If

                    End If
                    ' The same pattern as the normalized Bray-Curtis block, applied to
                    ' ArrBrayCurtis and its own labels and grids.
                    If (ChkBrayCurtis.CheckState = CheckState.Checked) Then
                        lblADWKBBrayCurtis.Text = Format(.KBBrayCurtisADW, "0.000")
                        lblKWKBBrayCurtis.Text = Format(.KBBrayCurtisADWAssigmentProblem, "0.000")
                        setDataGridTDissimilarity(Me.DataGridBrayCurtisKB, .ArrKeys, .ArrBrayCurtis)
                        'L
                        Dim ObdefenMartinov As clsObdefenMartinov = New clsObdefenMartinov
                        If (ChkL.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = True
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.LValue = CSng(txtL.Text)
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrBrayCurtis, Me.DataGridResultBrayCurtisKBMarL)
                        End If

                        'DKM : .L := FALSE;      
                        ObdefenMartinov = New clsObdefenMartinov
                        If (ChkDkm.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = False
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.DkmN = True
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrBrayCurtis, Me.DataGridResultBrayCurtisKBMarDkm)
                        End If

                        'DKM : .L := FALSE;  AUTO NORMALIZED     
                        ObdefenMartinov = New clsObdefenMartinov
                        If (ChkDkmNornalazid.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = False
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.DkmNN = True
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrBrayCurtis, Me.DataGridResultBrayCurtisKBMarDkmN)
                        End If

                    End If
                    ' The same pattern again, on the normalized General Jaccard matrix.
                    If (ChkGeneralJaccardNormalized.CheckState = CheckState.Checked) Then
                        lblADWKBGeneralJaccardForNormalizedData.Text = Format(.KBGeneralJaccardForNormalizedDataADW, "0.000")
                        lblKWKBGeneralJaccardForNormalizedData.Text = Format(.KBGeneralJaccardForNormalizedDataADWAssigmentProblem, "0.000")
                        setDataGridTDissimilarity(Me.DataGridGeneralJaccardNorDataKB, .ArrKeys, .ArrGeneralJaccardForNormalizedData)
                        'L
                        Dim ObdefenMartinov As clsObdefenMartinov = New clsObdefenMartinov
                        If (ChkL.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = True
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.LValue = CSng(txtL.Text)
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrGeneralJaccardForNormalizedData, Me.DataGridResultGeneralJaccardNorDataKBMarL)
                        End If

                        'DKM : .L := FALSE;      
                        ObdefenMartinov = New clsObdefenMartinov
                        If (ChkDkm.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = False
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.DkmN = True
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrGeneralJaccardForNormalizedData, Me.DataGridResultGeneralJaccardNorDataKBMarDkm)
                        End If

                        'DKM : .L := FALSE;  AUTO NORMALIZED     
                        ObdefenMartinov = New clsObdefenMartinov
                        If (ChkDkmNornalazid.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = False
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.DkmNN = True
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrGeneralJaccardForNormalizedData, Me.DataGridResultGeneralJaccardNorDataKBMarDkmN)
                        End If

                    End If
                    ' The same pattern again, on the General Jaccard matrix.
                    If (ChkGeneralJaccard.CheckState = CheckState.Checked) Then
                        lblADWKBGeneralJaccard.Text = Format(.KBGeneralJaccardADW, "0.000")
                        lblKWKBGeneralJaccard.Text = Format(.KBGeneralJaccardADWAssigmentProblem, "0.000")
                        setDataGridTDissimilarity(Me.DataGridGeneralJaccardKB, .ArrKeys, .ArrGeneralJaccard)
                        'L
                        Dim ObdefenMartinov As clsObdefenMartinov = New clsObdefenMartinov
                        If (ChkL.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = True
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.LValue = CSng(txtL.Text)
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrGeneralJaccard, Me.DataGridResultGeneralJaccardKBMarL)
                        End If

                        'DKM : .L := FALSE;      
                        ObdefenMartinov = New clsObdefenMartinov
                        If (ChkDkm.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = False
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.DkmN = True
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrGeneralJaccard, Me.DataGridResultGeneralJaccardKBMarDkm)
                        End If

                        'DKM : .L := FALSE;  AUTO NORMALIZED     
                        ObdefenMartinov = New clsObdefenMartinov
                        If (ChkDkmNornalazid.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = False
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.DkmNN = True
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrGeneralJaccard, Me.DataGridResultGeneralJaccardKBMarDkmN)
                        End If

                    End If
                    ' Manhattan is handled after the Bray-Curtis and Jaccard blocks here, yet its
                    ' tab page is the first one added to TabResultKB further down.
                    If (ChkManhattan.CheckState = CheckState.Checked) Then
                        lblADWKBManhattan.Text = Format(.KBManhattanADW, "0.000")
                        lblKWKBManhattan.Text = Format(.KBManhattanADWAssigmentProblem, "0.000")

                        setDataGridTDissimilarity(Me.DataGridResultManhattanKB, .ArrKeys, .ArrMatrixDistanceManhattan)

                        'L
                        Dim ObdefenMartinov As clsObdefenMartinov = New clsObdefenMartinov
                        If (ChkL.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = True
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.LValue = CSng(txtL.Text)
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrMatrixDistanceManhattan, Me.DataGridResultManhattanKBMarL)
                        End If

                        'DKM : .L := FALSE;      
                        ObdefenMartinov = New clsObdefenMartinov
                        If (ChkDkm.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = False
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.DkmN = True
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrMatrixDistanceManhattan, Me.DataGridResultManhattanKBMarDkm)
                        End If

                        'DKM : .L := FALSE;  AUTO NORMALIZED     
                        ObdefenMartinov = New clsObdefenMartinov
                        If (ChkDkmNornalazid.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = False
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.DkmNN = True
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrMatrixDistanceManhattan, Me.DataGridResultManhattanKBMarDkmN)
                        End If

                    End If
                    ' The same pattern again, on the Euclidean matrix.
                    If (ChkEuclidean.CheckState = CheckState.Checked) Then
                        lblADWKBEuclidean.Text = Format(.KBEuclidADW, "0.000")
                        lblKWKBEuclidean.Text = Format(.KBEuclidADWAssigmentProblem, "0.000")
                        setDataGridTDissimilarity(Me.DataGridResultEuclidKB, .ArrKeys, .ArrMatrixDistanceEuclid)
                        'L
                        Dim ObdefenMartinov As clsObdefenMartinov = New clsObdefenMartinov
                        If (ChkL.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = True
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.LValue = CSng(txtL.Text)
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrMatrixDistanceEuclid, Me.DataGridResultEuclidKBMarL)
                        End If

                        'DKM : .L := FALSE;      
                        ObdefenMartinov = New clsObdefenMartinov
                        If (ChkDkm.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = False
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.DkmN = True
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrMatrixDistanceEuclid, Me.DataGridResultEuclidKBMarDkm)
                        End If

                        'DKM : .L := FALSE;  AUTO NORMALIZED     
                        ObdefenMartinov = New clsObdefenMartinov
                        If (ChkDkmNornalazid.CheckState = CheckState.Checked) Then
                            ObdefenMartinov.L = False
                            ObdefenMartinov.FirstRow = False
                            ObdefenMartinov.FirstColumn = False

                            ObdefenMartinov.Iteration = CInt(txtIteration.Text)
                            ObdefenMartinov.DkmNN = True
                            setObdefenMartinov(ObdefenMartinov, .ArrKeys, .ArrMatrixDistanceEuclid, Me.DataGridResultEuclidKBMarDkmN)
                        End If

                    End If
                End If

                ' In KW mode each checked measure fills one DU grid and one GU grid. Only
                ' Manhattan and Euclidean also have score labels, so the Bray-Curtis and Jaccard
                ' measures show grids alone, and no Obdefen-Martinov runs happen in this mode.
                If RdoKstDissimilarity.Checked Then
                    If (ChkManhattan.CheckState = CheckState.Checked) Then
                        lblADWDUManhattan.Text = Format(.DUManhattanADW, "0.000")
                        lblADWGUManhattan.Text = Format(.GUManhattanADW, "0.000")
                        lblKWDUManhattan.Text = Format(.DUManhattanADWAssigmentProblem, "0.000")
                        lblKWGUManhattan.Text = Format(.GUManhattanADWAssigmentProblem, "0.000")

                        setDataGridTDissimilarity(Me.DataGridResultManhattanKWDU, .ArrKeys, .ArrManhattanDU)
                        setDataGridTDissimilarity(Me.DataGridResultManhattanKWGU, .ArrKeys, .ArrManhattanGU)
                    End If
                    If (ChkEuclidean.CheckState = CheckState.Checked) Then
                        lblADWDUEuclidean.Text = Format(.DUEuclidADW, "0.000")
                        lblADWGUEuclidean.Text = Format(.GUEuclidADW, "0.000")
                        lblKWDUEuclidean.Text = Format(.DUEuclidADWAssigmentProblem, "0.000")
                        lblKWGUEuclidean.Text = Format(.GUEuclidADWAssigmentProblem, "0.000")
                        setDataGridTDissimilarity(Me.DataGridResultEuclidKWDU, .ArrKeys, .ArrEuclidDU)
                        setDataGridTDissimilarity(Me.DataGridResultEuclidKWGU, .ArrKeys, .ArrEuclidGU)
                    End If
                    If (ChkBrayCurtis.CheckState = CheckState.Checked) Then
                        setDataGridTDissimilarity(Me.DataGridResultBrayCurtisKWDU, .ArrKeys, .ArrBrayCurtisDU)
                        setDataGridTDissimilarity(Me.DataGridResultBrayCurtisKWGU, .ArrKeys, .ArrBrayCurtisGU)
                    End If
                    If (ChkBrayCurtisNormalized.CheckState = CheckState.Checked) Then
                        setDataGridTDissimilarity(Me.DataGridResultBrayCurtisNorKWDU, .ArrKeys, .ArrBrayCurtisForNormalizedDataDU)
                        setDataGridTDissimilarity(Me.DataGridResultBrayCurtisNorKWGU, .ArrKeys, .ArrBrayCurtisForNormalizedDataGU)
                    End If
                    If (ChkGeneralJaccard.CheckState = CheckState.Checked) Then
                        setDataGridTDissimilarity(Me.DataGridResultGeneralJaccardKWDU, .ArrKeys, .ArrGeneralJaccardDU)
                        setDataGridTDissimilarity(Me.DataGridResultGeneralJaccardKWGU, .ArrKeys, .ArrGeneralJaccardGU)
                    End If
                    If (ChkGeneralJaccardNormalized.CheckState = CheckState.Checked) Then
                        setDataGridTDissimilarity(Me.DataGridResultGeneralJaccardNorKWDU, .ArrKeys, .ArrGeneralJaccardForNormalizedDataDU)
                        setDataGridTDissimilarity(Me.DataGridResultGeneralJaccardNorKWGU, .ArrKeys, .ArrGeneralJaccardForNormalizedDataGU)
                    End If
                End If

            End With
        End If
        ' Count is 1 after the earlier removal, so exactly one mode tab from cTab joins the first
        ' page; if none of the three options is checked, nothing is added.
        With TabFrequ.TabPages
            If .Count = 1 Then
                If RdoTdissimilarity.Checked Then
                    .Add(cTab("TabResultTdissimilarity"))
                ElseIf RdoKBDissimilarity.Checked Then
                    .Add(cTab("TabKB"))
                ElseIf RdoKstDissimilarity.Checked Then
                    .Add(cTab("TabKW"))
                End If
            End If
        End With


        ' Pages are added in this fixed order whatever the computation order was: checking
        ' Euclidean and General Jaccard gives two pages, Euclidean first. Nothing is added in KW
        ' or T mode, so the cleared control stays empty.
        With TabResultKB.TabPages

            If RdoKBDissimilarity.Checked Then 'if Matrix distance KB
                If (ChkManhattan.CheckState = CheckState.Checked) Then
                    .Add(cTabKB("TabManhattanKB"))
                End If
                If (ChkEuclidean.CheckState = CheckState.Checked) Then
                    .Add(cTabKB("TabEuclidKB"))
                End If
                If (ChkBrayCurtis.CheckState = CheckState.Checked) Then
                    .Add(cTabKB("TabBrayCurtisKB"))
                End If
                If (ChkBrayCurtisNormalized.CheckState = CheckState.Checked) Then
                    .Add(cTabKB("TabBrayCurtisNormalizedKB"))
                End If
                If (ChkGeneralJaccard.CheckState = CheckState.Checked) Then
                    .Add(cTabKB("TabGeneralJaccardKB"))
                End If
                If (ChkGeneralJaccardNormalized.CheckState = CheckState.Checked) Then
                    .Add(cTabKB("TabGeneralJaccardNormalizedKB"))
                End If

            End If

        End With
        ' In KW mode the DU pages follow the same measure order; TabGU below gets the matching GU
        ' pages.
        With TabDU.TabPages
            If RdoKstDissimilarity.Checked Then 'is KW-DU
                If (ChkManhattan.CheckState = CheckState.Checked) Then
                    .Add(cTabKW("TabManhattanKWDU"))
                End If
                If (ChkEuclidean.CheckState = CheckState.Checked) Then
                    .Add(cTabKW("TabEuclidKWDU"))
                End If
                If (ChkBrayCurtis.CheckState = CheckState.Checked) Then
                    .Add(cTabKW("TabBrayCurtisKWDU"))
                End If
                If (ChkBrayCurtisNormalized.CheckState = CheckState.Checked) Then
                    .Add(cTabKW("TabBrayCurtisNormalizedKWDU"))
                End If
                If (ChkGeneralJaccard.CheckState = CheckState.Checked) Then
                    .Add(cTabKW("TabGeneralJaccardKWDU"))
                End If
                If (ChkGeneralJaccardNormalized.CheckState = CheckState.Checked) Then
                    .Add(cTabKW("TabGeneralJaccardNormalizedKWDU"))
                End If

            End If
        End With
        With TabGU.TabPages
            If RdoKstDissimilarity.Checked Then 'is KW-GU
                If (ChkManhattan.CheckState = CheckState.Checked) Then
                    .Add(cTabKW("TabManhattanKWGU"))
                End If
                If (ChkEuclidean.CheckState = CheckState.Checked) Then
                    .Add(cTabKW("TabEuclidKWGU"))
                End If
                If (ChkBrayCurtis.CheckState = CheckState.Checked) Then
                    .Add(cTabKW("TabBrayCurtisKWGU"))
                End If
                If (ChkBrayCurtisNormalized.CheckState = CheckState.Checked) Then
                    .Add(cTabKW("TabBrayCurtisNormalizedKWGU"))
                End If
                If (ChkGeneralJaccard.CheckState = CheckState.Checked) Then
                    .Add(cTabKW("TabGeneralJaccardKWGU"))
                End If
                If (ChkGeneralJaccardNormalized.CheckState = CheckState.Checked) Then
                    .Add(cTabKW("TabGeneralJaccardNormalizedKWGU"))
                End If

            End If
        End With

        Cursor.Current = Cursors.Default
        ' This message appears only after all calculations and tab changes have finished.
        MsgBox("Ok", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Runs the Obdefen-Martinov correction set up in ObdefenMartinov on a measure's KB matrix,
    ''' handed over as tab-separated lines without names, and shows the corrected matrix.
    ''' </summary>
    Private Sub setObdefenMartinov(ByVal ObdefenMartinov As clsObdefenMartinov, ByVal ArrKeys As Array, ByVal ArrResult As Array, ByVal DataGridResult As DataGrid)
        ' The 2-D matrix becomes one text line per row, with cells joined by a tab: a row {0, 0.5,
        ' 1} becomes "0", "0.5" and "1" separated by tabs. CStr follows the current culture, so
        ' the decimal separator matches the system settings.
        Dim i, j As Integer
        ' With zero rows this declares an empty array, the loop is skipped and an empty line list
        ' is still passed on.
        Dim arrLines(ArrResult.GetLength(0) - 1) As String
        For i = 0 To ArrResult.GetLength(0) - 1
            ' ArrResult must be two-dimensional, since GetLength(1) throws for a one-dimensional
            ' array; every row gets the same number of cells.
            Dim arrRow(ArrResult.GetLength(1) - 1) As String
            For j = 0 To ArrResult.GetLength(1) - 1
                arrRow(j) = CStr(ArrResult(i, j))
            Next
            arrLines(i) = String.Join(vbTab, arrRow)
        Next
        ' ArrForGrid1 is read only after getIndexKbAndMartinov has processed the lines, and the
        ' original ArrKeys go along to the grid unchanged.
        ObdefenMartinov.getIndexKbAndMartinov(arrLines)
        setDataGridTDissimilarity(DataGridResult, ArrKeys, ObdefenMartinov.ArrForGrid1)
    End Sub

    ''' <summary>
    ''' Lets the user pick the input file; the folder of the chosen file is saved as the next
    ''' starting folder.
    ''' </summary>
    Private Sub cmdPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPath.Click
        ' A new clsConfig is created on every click with an empty argument, and it is used both to
        ' read and to write the stored input folder.
        Dim config As clsConfig = New clsConfig("")
        Dim Module_Name As String = ""
        Dim OPF As OpenFileDialog = New OpenFileDialog
        Try
            Dim path As String = config.FilePathMetaboliteDataInput
            With OPF
                .InitialDirectory = config.FilePathMetaboliteDataInput
                ' When the text box is empty it shows the stored value before the dialog opens. On
                ' cancel it keeps its value.
                If txtVatPathFile.Text.Trim.Equals("") Then txtVatPathFile.Text = path
                If Not path.Trim.Equals("") Then
                    ' Keeps everything up to and including the last backslash, so "C:\data\in.txt"
                    ' gives "C:\data\"; a value with no backslash makes LastIndexOf return -1 and
                    ' the start folder empty.
                    .InitialDirectory = path.Substring(0, path.LastIndexOf("\") + 1)
                End If

                .FilterIndex = 2
                ' RestoreDirectory makes the dialog put back the process's current directory after
                ' it closes, so browsing does not change where relative paths resolve.
                .RestoreDirectory = True

                ' On cancel, neither the text box nor the stored folder changes.
                If .ShowDialog() = DialogResult.OK Then
                    txtVatPathFile.Text = .FileName
                    ' Only the folder, with its trailing backslash, is saved, not the file name,
                    ' using the same cut as above.
                    config.FilePathMetaboliteDataInput = .FileName.Substring(0, .FileName.LastIndexOf("\") + 1)
                End If
            End With
        Catch ex As Exception
            ' Module_Name is empty, so the message box shows an empty title.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Module_Name)
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Picks the output folder; on cancel sSelectedPath stays empty, so neither the text box nor
    ''' the stored output folder is touched.
    ''' </summary>
    Private Sub cmdOutputPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutputPath.Click
        Dim sSelectedPath As String = ""
        Dim Module_Name As String = ""
        Dim config As clsConfig = New clsConfig("")
        Try
            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                sSelectedPath = FolderBrowserDialog1.SelectedPath
            End If
            If sSelectedPath <> "" Then
                txtOutputPath.Text = sSelectedPath
                ' The folder is stored as SelectedPath returns it, with no backslash appended as
                ' is done for the input folder.
                config.FilePathMetaboliteDataOutput = sSelectedPath
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Module_Name)
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Empties the three outputs that the T-dissimilarity run fills: the group text box and the two
    ''' score labels.
    ''' </summary>
    Private Sub ClearTdissimilarityControls()
        txtOneGrup.Text = ""
        lblADW.Text = ""
        lblADWAssigmentProblem.Text = ""

    End Sub

End Class
