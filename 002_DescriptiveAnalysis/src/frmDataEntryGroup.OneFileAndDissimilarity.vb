' Fills the phenotype-frequency grid, the dissimilarity and difference-comparison views and a
' spreadsheet export on a partial form, all driven by the entry chosen in cboListFileView. The
' combo box's selected index picks the entry in arrClasesFrequency. Its item text keys myHT to a
' clsFileProperty, whose FileName in turn keys hComparisonOfIndividualsData and
' hComparisonOfDeffData, so the combo box order must match arrClasesFrequency. setOneFile copies
' the chosen entry's rows into the form-level arrFrequency, which the export later checks. The tab
' click handler moves the shared label and combo box into whichever tab group is visible, and
' radio buttons and check boxes just re-run the same fill routines.
Imports Common
Imports System.Text
Imports System.IO
Imports DescriptiveAnalysis.DescriptiveAnalysis
Imports Common.cIOFiles
Imports Common.clsAllTypes
Imports System.Math
Imports System.Runtime.InteropServices
Partial Public Class frmDataEntryGroup
    Inherits System.Windows.Forms.Form


#Region "one file"
    ''' <summary>
    ''' Rebuilds DataGridMatrixOne from the phenotype frequencies of the selected entry. When
    ''' AverageSE is True the last column shows the frequency with its standard error; otherwise it
    ''' shows the frequency alone.
    ''' </summary>
    Private Sub setOneFile(AverageSE As Boolean)
        Dim j As Integer, i As Integer
        Dim dtfint As New DataTable
        Dim tsMapp As New DataGridTableStyle
        Cursor.Current = Cursors.WaitCursor
        Dim oFreguency As clsFreguency
        Dim ls As String, MyArray() As String
        With cboListFileView
            ' With no items or no selection, arrFrequency keeps what an earlier call left in it,
            ' so the grid is rebuilt from those earlier rows.
            If .Items.Count > 0 And .SelectedIndex >= 0 Then
                oFreguency = arrClasesFrequency(.SelectedIndex)
                arrFrequency = arrClasesFrequency(.SelectedIndex).arrFrequency
            End If
        End With
        With DataGridMatrixOne
            ' Clearing the styles before tsMapp is added below keeps repeated calls from stacking
            ' table styles on the grid.
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
        End With
        With cboListFileView
            ' The three buttons sit 5 pixels above the combo box so they line up with it wherever
            ' the tab handler has placed it.
            cmdAverageSE.Top = .Top - 5
            cmdAverage.Top = .Top - 5
            cmdExcel1.Top = .Top - 5

        End With
        With oMessages
            ' Six columns are defined in this order, and the MyArray positions 0 to 5 filled below
            ' must follow the same order. Each message key has an English fallback text.
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116480", "Phenotype"), 100, dtfint, tsMapp)
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116490", "Binary pattern"), 300, dtfint, tsMapp)
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116500", "Octal"), 110, dtfint, tsMapp)
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116510", "HexaDecimal"), 110, dtfint, tsMapp)
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116520", "BinaryDecimal"), 110, dtfint, tsMapp)
            oCommonFunction.setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116530", "FreqPhenoType"), 110, dtfint, tsMapp)
            ' ls is the row-label prefix, so rows read as the prefix followed by a running count,
            ' for example prefix1, prefix2.
            ls = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116540", "ph")
        End With
        tsMapp.AllowSorting = False
        DataGridMatrixOne.TableStyles.Add(tsMapp)
        If Not IsNothing(arrFrequency) Then
            Dim iCount As Integer = 1
            With dtfint
                ' Element 0 of arrFrequency is skipped. An array of length 4 therefore gives three
                ' rows, labelled with counts 1 to 3.
                For j = 1 To arrFrequency.Length - 1
                    ReDim MyArray(5)

                    MyArray(0) = ls & iCount
                    MyArray(1) = arrFrequency(j).PhenoType
                    MyArray(2) = arrFrequency(j).Octal
                    MyArray(3) = arrFrequency(j).HexaDecimal
                    MyArray(4) = arrFrequency(j).BinaryDecimal
                    ' The two buttons toggle: the view now on screen disables its own button and
                    ' enables the other. Because this is set inside the loop, an empty
                    ' arrFrequency leaves both buttons as they were.
                    If AverageSE = True Then
                        ' Frequency and standard error are joined by Chr(177), the plus-minus
                        ' sign, with both numbers passed through OneZeroFormat.
                        MyArray(5) = OneZeroFormat(arrFrequency(j).FreqPhenoType) & " " & Chr(177) & " " & OneZeroFormat(arrFrequency(j).SEFreqPhenoType)
                        cmdAverage.Enabled = True
                        cmdAverageSE.Enabled = False
                    Else
                        cmdAverage.Enabled = False
                        cmdAverageSE.Enabled = True
                        MyArray(5) = OneZeroFormat(arrFrequency(j).FreqPhenoType)
                    End If

                    .Rows.Add(MyArray)
                    iCount = iCount + 1
                Next
            End With
        End If
        ' The grid binds to the DataView; the export reads its table back through DataSource, so
        ' this binding must stay a DataView.
        DataGridMatrixOne.DataSource = dtfint.DefaultView
        ' The virulence-complexity grid is refreshed after the frequency grid, so both show the
        ' same selection.
        setDataGridVirulenceComplexity()
        Cursor.Current = Cursors.Default
    End Sub
#End Region
    ''' <summary>
    ''' Delegating to oCommonFunction gives the grid and the export the same number formatting.
    ''' </summary>
    Function OneZeroFormat(value As Single) As String
        OneZeroFormat = oCommonFunction.OneZeroFormat(value)
    End Function

    ''' <summary>
    ''' Binary search over MyArray by PhenoType, starting at index 1, that returns the matching
    ''' index. It returns 0 when lMyValue is below zero or no match is found, so MyArray must be
    ''' sorted ascending by PhenoType.
    ''' </summary>
    Function Find(ByVal lMyValue As String, ByVal MyArray() As clsFreqMatrixOne) As Integer
        Find = 0
        If lMyValue >= 0 Then


            Dim lFrom As Integer = 1, _
                lTo As Integer = MyArray.Length
            ' The midpoint uses Int, which truncates: with lFrom = 1 and lTo = 8 it probes index
            ' 4. The loop stops on a match or when the bounds become adjacent.
            Do While Not MyArray(Int((lTo + lFrom) / 2)).PhenoType.Equals(lMyValue) And (lTo - lFrom) <> 1
                ' A larger midpoint value moves the upper bound down to the midpoint; otherwise
                ' the lower bound moves up to it. The midpoint itself stays inside the range.
                If MyArray(Int((lTo + lFrom) / 2)).PhenoType > lMyValue Then
                    lTo = Int((lTo + lFrom) / 2)
                Else
                    lFrom = Int((lTo + lFrom) / 2)
                End If
            Loop
            ' Only a match at the final midpoint is returned; otherwise the initial Find = 0
            ' stands.
            If MyArray(Int((lTo + lFrom) / 2)).PhenoType.Equals(lMyValue) Then Return Int((lTo + lFrom) / 2)

        End If
    End Function

    ''' <summary>
    ''' In one-file mode, iNdex picks one of three stored matrices for the selected file: 0 simple
    ''' mismatch, 1 Jaccard, 2 Dice. Any other value passes Nothing on. In the other mode the
    ''' comparison runs only once a dissimilarity measure is chosen.
    ''' </summary>
    Private Sub setDissimilarity(ByVal iNdex As Integer)
        Dim ArrayList As Array = Nothing
        Cursor.Current = Cursors.WaitCursor
        If bRunOneFile Then
            Dim oFileProperty As clsFileProperty
            With cboListFileView
                ' The combo box item text is the key into myHT.
                oFileProperty = myHT(.Items(.SelectedIndex))
            End With
            Dim oComparisonOfIndividualsData As New clsComparisonOfIndividualsData

            ' The new instance created above is replaced by the one stored for this file name.
            oComparisonOfIndividualsData = hComparisonOfIndividualsData(oFileProperty.FileName)
            With oComparisonOfIndividualsData
                Select Case iNdex
                    Case 0
                        ArrayList = .arrSimpleMismatch
                    Case 1
                        ArrayList = .arrJaccardDissimilarity
                    Case 2
                        ArrayList = .arrDiceDissimilarity
                End Select
            End With
            ' The ArrayList overload of setComparisonOfPhenotypes shows the chosen matrix. In the
            ' other mode the parameterless overload is called.
            setComparisonOfPhenotypes(ArrayList)
        Else
            If cboDissimilarity.SelectedIndex <> -1 Then
                setComparisonOfPhenotypes()
                setBetweenComparisonOfIndividuals()
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' In this mode a combo box item holds two file names joined by "+". Each name is looked up and
    ''' shown in its own grid, so the item must contain the separator.
    ''' </summary>
    Private Sub setBetweenComparisonOfIndividuals()
        Dim MyArray() As String = cboListFileView.Items(cboListFileView.SelectedIndex).split("+")
        Dim i1 As Integer = getIndexFile(MyArray(0))
        Dim i2 As Integer = getIndexFile(MyArray(1))
        Dim lpheno As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116750", "M116750")
        lblM115846.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115846", "M115846")
        ' getIndexFile's result is treated as 1-based. A result of 3 passes index 2 to the grid
        ' and labels it "P3 - name".
        setOneFileBetweenComparisonOfIndividuals(DataGridMatrixOne1, i1 - 1, False)
        setOneFileBetweenComparisonOfIndividuals(DataGridMatrixOne2, i2 - 1, False)
        lblGridMatrixOne1.Text = "P" & CStr(i1) & " - " & MyArray(0)
        lblGridMatrixOne2.Text = "P" & CStr(i2) & " - " & MyArray(1)
    End Sub


    ''' <summary>
    ''' One lblFiles and one cboListFileView are shared across the tabs. Adding them to the visible
    ''' tab's group moves them there, because a Windows Forms control has a single parent.
    ''' </summary>
    Private Sub TabFrequ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabFrequ.Click
        Cursor.Current = Cursors.WaitCursor
        Try
            If bRunOneFile Then
                ' In one-file mode the page count decides which indexes hold the groups: with 7
                ' pages they are 1, 2 and 4, and with 6 pages they are 1 and 3.
                If TabFrequ.TabPages.Count = 7 Then
                    If TabFrequ.TabPages(1).Visible Then
                        With GroupOneFile.Controls
                            .Add(lblFiles)
                            .Add(cboListFileView)
                        End With
                        With cboListFileView
                            .Top = cboDissimilarity.Top - 2
                        End With
                    ElseIf TabFrequ.TabPages(2).Visible Then
                        With GroupMoreFiles.Controls
                            .Add(lblFiles)
                            .Add(cboListFileView)

                        End With
                        With cboListFileView
                            .Top = cboDissimilarity.Top
                        End With
                    ElseIf TabFrequ.TabPages(4).Visible Then
                        With GroupComparisonOfDiff.Controls
                            .Add(lblFiles)
                            .Add(cboListFileView)
                        End With

                    End If
                    ' After moving them, the label is aligned with the combo box, and the combo
                    ' box sits 3 pixels to its right.
                    With cboListFileView
                        lblFiles.Top = .Top
                        .Left = lblFiles.Left + lblFiles.Width + 3
                    End With
                ElseIf TabFrequ.TabPages.Count = 6 Then
                    If TabFrequ.TabPages(1).Visible Then
                        With GroupOneFile.Controls
                            .Add(lblFiles)
                            .Add(cboListFileView)
                        End With
                        With cboListFileView
                            .Top = cboDissimilarity.Top - 2
                        End With
                    ElseIf TabFrequ.TabPages(3).Visible Then
                        With GroupComparisonOfDiff.Controls
                            .Add(lblFiles)
                            .Add(cboListFileView)
                        End With

                    End If
                    With cboListFileView
                        lblFiles.Top = .Top
                        .Left = lblFiles.Left + lblFiles.Width + 3
                    End With
                End If
            Else
                ' In the multi-file mode, lblNote also moves between groups and is left-aligned
                ' with that tab's main control.
                If TabFrequ.TabPages(1).Visible Then
                    With GroupCommonPhenotypes.Controls
                        .Add(lblFiles)
                        .Add(cboListFileView)
                        .Add(lblNote)
                        lblNote.Left = DataCommonPhenoType.Left
                    End With
                ElseIf TabFrequ.TabPages(2).Visible Then
                    With GroupMoreFiles.Controls
                        .Add(lblFiles)
                        .Add(cboListFileView)
                    End With
                ElseIf TabFrequ.TabPages(3).Visible Then
                    GroupAccrossAll.Controls.Add(lblNote)
                    lblNote.Left = DataGridAccrossAll.Left
                ElseIf TabFrequ.TabPages(5).Visible Then
                    GroupDistanceParamBetweenSamples.Controls.Add(lblNote)
                    lblNote.Left = TabBetweenPopDiv.Left
                End If
                cboListFileView.Top = cboDissimilarity.Top
            End If
        Catch ex As Exception
            ' Exceptions are not shown to the user. Their text and the routine name go to
            ' cIOFiles.ErrorLog.
            Dim oerror As New cIOFiles.ErrorLog(ex.ToString() & "Sub TabFrequ_Click")
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills the difference grid from the stored comparison data of the selected file. The result
    ''' depends on which radio button is checked, and with none checked the grid is left as it was.
    ''' </summary>
    Private Sub setComparisonOfDiff()
        Cursor.Current = Cursors.WaitCursor
        Dim oFileProperty As clsFileProperty
        With cboListFileView
            oFileProperty = myHT(.Items(.SelectedIndex))
        End With
        Dim oComparisonOfDeffData As clsComparisonOfDeffData
        oComparisonOfDeffData = hComparisonOfDeffData(oFileProperty.FileName)
        With oComparisonOfDeffData
            If rdoAssociation.Checked Then
                setDataGridComparisonOfDiff(.arrAssociation)
            End If
            If rdoCorrelation.Checked Then
                setDataGridComparisonOfDiff(.arrCorrelation)
            End If
            If rdoBoth.Checked Then
                setDataGridComparisonOfDiff(.arrBoth)
            End If
        End With
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' The three radio handlers and ChkSquare1 all re-run setComparisonOfDiff, which reads the
    ''' current radio state itself.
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
    ''' Lets the user pick a data folder, then stores it in the config and sFilePath and lists its
    ''' files in lstFiles.
    ''' </summary>
    Private Sub cmdPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPath.Click
        Dim oConfig As New Common.Config.clsConfig("")
        Dim sVat As String = ""
        Try
            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                sVat = FolderBrowserDialog1.SelectedPath
            End If
            ' The text box changes only when a folder was actually chosen.
            If sVat <> "" Then
                txtVatPathFile.Text = sVat
            End If
            oConfig.FilePathDescriptiveAnalysis = sVat
            sFilePath = oConfig.FilePathDescriptiveAnalysis
            With oCommonFunction
                .SetFilesList(sVat, lstFiles, False)
            End With
            SetListBoxEnabled()
            ' The run list and myHT are emptied so no file properties from the previous folder
            ' stay in use.
            lstFilesToRun.Items().Clear()
            myHT = New Hashtable
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, sTitleToMesegeBox)
        End Try
    End Sub


    ''' <summary>
    ''' Passes the combo box's selected index as the dissimilarity case, so positions 0 to 2 map to
    ''' the three measures in setDissimilarity.
    ''' </summary>
    Private Sub ChkSquare_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        setDissimilarity(cboListFileView.SelectedIndex)
    End Sub
    Private Sub ChkSquare1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSquare1.Click
        setComparisonOfDiff()
    End Sub


    ''' <summary>
    ''' Builds one HTML header row from the column captions of the table behind the grid. The
    ''' leading blank cell matches the blank first cell of each exported data row.
    ''' </summary>
    Private Function getDataGridColumnName(ByVal dg As DataGrid) As String
        Dim ret As New System.Text.StringBuilder

        ' DataSource is held as Object and read late-bound, so it must expose a Table property, as
        ' the DataView bound in setOneFile does.
        Dim d As Object = dg.DataSource

        ret.Append("<TR>").Append(vbNewLine)

        ret.Append("<TD>").Append("&nbsp;").Append("</TD>")
        Dim c As DataColumn
        For Each c In d.Table.Columns()
            ret.Append("<TD style='font-weight:bold;font-size:12px'>").Append(c.Caption).Append("</TD>")
        Next
        ret.Append("</TR>").Append(vbNewLine)
        Return ret.ToString()
    End Function

    ''' <summary>
    ''' Writes every file's frequency and virulence-complexity tables into one HTML document with an
    ''' Excel content type, saves it, and opens it in Excel through COM automation.
    ''' </summary>
    Private Sub cmdExcel1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel1.Click
        Dim i As Integer, j As Integer, ccounter As Integer
        Dim myXls As New clsExcel
        Dim grid(1) As DataGrid
        Dim oIOFiles As clsIOFiles
        Cursor.Current = Cursors.WaitCursor
        Dim objExcel As Object
        Dim htmFILE As New StringBuilder, _
            str1 As New StringBuilder, _
            str2 As New StringBuilder


        ' Nothing is exported until arrFrequency has been loaded by setOneFile.
        If IsNothing(arrFrequency) Then Exit Sub
        'Excel...............
        Cursor.Current = Cursors.WaitCursor

        Dim oFileProperty As clsFileProperty = myHT(cboListFileView.Items(cboListFileView.SelectedIndex))
        Dim lpheno As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116540", "ph")
        Dim s603 As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117360", "M117360")
        Dim lVirulenceComplexity As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117370", "M117370")

        With htmFILE

            .Append("<HTML><HEAD>").Append(vbNewLine)
            .Append("<meta http-equiv='Cache-Control' content='no-cache'>").Append(vbNewLine)
            .Append("<meta http-equiv='Pragma' content='no-cache'>").Append(vbNewLine)
            .Append("<meta http-equiv='Expires' content='0'>").Append(vbNewLine)
            .Append("<META HTTP-EQUIV='Content-Type' CONTENT='application/vnd.ms-excel; charset=utf-8'><TITLE></TITLE><HEAD><BODY>").Append(vbNewLine)
            .Append("<FORM id='oForm'>").Append(vbNewLine)
            .Append("<TABLE BORDER='0' WIDTH='100%' CELLPADDING='0'>").Append(vbNewLine)
            .Append("<TR>").Append(vbNewLine)
            .Append("<TD>").Append("&nbsp;").Append("</TD>")
            .Append("</TR>").Append(vbNewLine)
            .Append("<TR><TD>&nbsp;</TD></TR>").Append(vbNewLine)
            .Append("</TABLE>").Append(vbNewLine)
            ' ccounter indexes both the combo box items and arrClasesFrequency, so each file name
            ' is printed above that same position's data.
            For ccounter = 0 To cboListFileView.Items.Count() - 1
                oFileProperty = myHT(cboListFileView.Items(ccounter))
                .Append("<TABLE BORDER='0' WIDTH='100%' CELLPADDING='0'>").Append(vbNewLine)
                .Append("<TR>").Append(vbNewLine)
                .Append("<TD>").Append("&nbsp;").Append("</TD>")
                .Append("<TD style='font-weight:bold;font-size:17px'>").Append(oFileProperty.FileName).Append("</TD>")
                .Append("</TR>").Append(vbNewLine)
                .Append("<TR>").Append(vbNewLine)
                .Append("<TD colspan=10 align='center' style='font-weight:bold;font-size:14px'>").Append(s603).Append("</TD>")
                .Append("</TR>").Append(vbNewLine)

                ' The header captions come from DataGridMatrixOne, so the cells of the rows below
                ' must follow that grid's column order.
                .Append(getDataGridColumnName(DataGridMatrixOne)).Append(vbNewLine)

                i = 1
                For j = 1 To arrClasesFrequency(ccounter).arrFrequency.Length - 1
                    .Append("<TR>").Append(vbNewLine)
                    .Append("<TD>").Append("&nbsp;").Append("</TD>")
                    .Append("<TD align='left'>").Append(lpheno).Append(i).Append("</TD>")
                    .Append("<TD align='left'>'").Append(arrClasesFrequency(ccounter).arrFrequency(j).PhenoType).Append("</TD>")
                    .Append("<TD align='left'>").Append(arrClasesFrequency(ccounter).arrFrequency(j).Octal).Append("</TD>")
                    .Append("<TD align='left'>").Append(arrClasesFrequency(ccounter).arrFrequency(j).HexaDecimal).Append("</TD>")
                    .Append("<TD align='left'>").Append(arrClasesFrequency(ccounter).arrFrequency(j).BinaryDecimal).Append("</TD>")
                    .Append("<TD align='left'>").Append(OneZeroFormat(arrClasesFrequency(ccounter).arrFrequency(j).FreqPhenoType)).Append("</TD>")
                    .Append("</TR>").Append(vbNewLine)
                    i = i + 1
                Next
                .Append("</TABLE>").Append(vbNewLine)

                ' second table
                .Append("<TABLE BORDER='0' WIDTH='100%' CELLPADDING='0'>").Append(vbNewLine)
                ' The second table lists, per phenotype, VC as stored and RVC and U formatted,
                ' followed by two rows of totals.
                .Append("<TR>").Append("<TD align='center' colspan=10 style='font-weight:bold;font-size:14px'>").Append(lVirulenceComplexity).Append("</TD>").Append("</TR>").Append(vbNewLine)

                .Append(getDataGridColumnName(DataVirulenceComplexity)).Append(vbNewLine)
                i = 1
                For j = 1 To arrClasesFrequency(ccounter).arrFrequency.Length - 1
                    .Append("<TR>").Append(vbNewLine)
                    .Append("<TD>").Append("&nbsp;").Append("</TD>")
                    .Append("<TD align='left'>").Append(lpheno).Append(i).Append("</TD>")
                    .Append("<TD align='left'>'").Append(arrClasesFrequency(ccounter).arrFrequency(j).PhenoType).Append("</TD>")
                    .Append("<TD align='left'>").Append(arrClasesFrequency(ccounter).arrFrequency(j).VC).Append("</TD>")
                    .Append("<TD align='left'>").Append(OneZeroFormat(arrClasesFrequency(ccounter).arrFrequency(j).RVC)).Append("</TD>")
                    .Append("<TD align='left'>").Append(OneZeroFormat(arrClasesFrequency(ccounter).arrFrequency(j).U)).Append("</TD>")
                    i = i + 1
                Next

                ' The two blank cells shift the total labels so the three totals fall under the
                ' VC, RVC and U columns.
                .Append("<TR>").Append(vbNewLine)
                .Append("<TD>").Append("&nbsp;").Append("</TD>")
                .Append("<TD>").Append("&nbsp;").Append("</TD>")
                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116460", "Total phenotypes ")).Append("</TD>")
                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(OneZeroFormat(arrClasesFrequency(ccounter).VCTotalPhenoType)).Append("</TD>")
                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(OneZeroFormat(arrClasesFrequency(ccounter).RVCTotalPhenoType)).Append("</TD>")
                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(OneZeroFormat(arrClasesFrequency(ccounter).UTotalPhenoType)).Append("</TD>")

                .Append("</TR>").Append(vbNewLine)
                .Append("<TR>").Append(vbNewLine)
                .Append("<TD>").Append("&nbsp;").Append("</TD>")
                .Append("<TD>").Append("&nbsp;").Append("</TD>")
                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116470", "Total Individuals ")).Append("</TD>")
                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(OneZeroFormat(arrClasesFrequency(ccounter).VCTotalIndividuals)).Append("</TD>")
                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(OneZeroFormat(arrClasesFrequency(ccounter).RVCTotalIndividuals)).Append("</TD>")
                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(OneZeroFormat(arrClasesFrequency(ccounter).UTotalIndividuals)).Append("</TD>")
                .Append("</TR>").Append(vbNewLine)

                .Append("</TABLE>").Append(vbNewLine)

            Next

            .Append("</FORM>").Append(vbNewLine)
            .Append("</BODY>").Append(vbNewLine)
            .Append("</HTML>").Append(vbNewLine)
        End With

        ' str1 now refers to the same builder as htmFILE, not a copy.
        str1 = htmFILE

        ' Every export reuses one path in the data folder. The old file is removed first so the
        ' new content fully replaces it.
        Dim sExcelFile As String = clsCommonFunction.getExcelExportFile(sFilePath)
        oIOFiles = New clsIOFiles(sExcelFile)
        With oIOFiles
            .Xml = str1.ToString
            .WriteFile()
        End With
        ' Excel is started late-bound. Workbooks.Open receives the file, UpdateLinks True and
        ' ReadOnly True, so the workbook opens read-only.
        objExcel = CreateObject("Excel.Application")
        With objExcel
            .Workbooks.Open(sExcelFile, True, True, True)
            .Application.Visible = True
        End With
        ' Only this reference is dropped; the visible Excel instance stays open for the user.
        objExcel = Nothing
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Re-runs setOneFile with standard errors shown, which also swaps the enabled state of the two
    ''' average buttons.
    ''' </summary>
    Private Sub cmdAverageSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAverageSE.Click
        Cursor.Current = Cursors.WaitCursor
        setOneFile(True)
        Cursor.Current = Cursors.Default
    End Sub


End Class
