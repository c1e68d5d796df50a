' Exports the grids shown on this data-entry form to Excel and switches a group of distance grids
' between square and triangle display. Each export handler shows the wait cursor and checks that
' its source grid has a data source. It then either passes the grid to a Common.clsExcel helper or
' drives Excel itself through late-bound COM. The individuals comparison export has two paths,
' chosen by bRunOneFile: it recomputes the dissimilarity matrices from the selected file's
' properties, or it reads saved matrix text for the selected file pair from TmpFreq.xml. The
' Simple, Jaccard and Dice check boxes decide which matrices are built and which grids are
' switched.
Imports System.IO
Imports Common.clsCommonFunction
Imports Common.clsFileProperty
Imports Common.clsMachineProperty
Imports System.Windows.Forms.DataGrid
Imports Common.clsExcel
Imports Common.clsDissimilarity
Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

    '' THIS SUBROUTINE save data displayed on the grid matrix dissimalrity on excel sheet 
    ' ONE: IF ONLY ONE FILE IS RUN  OR MORE THAN ONE FILE IN OBE DIRECTION (TRIANGLE OR SQUARE)
    ' CREATE A NEW WORKSHEET IN EXCEL AND 3 GRIDS ON MATRIX PRESENTED SIDE BY SIDE IN FORMAT (N*N)
    '' TWO: MORE THAN ONE FILE IS RUN 
    '' NOTE: N FILES THAT CREATED  IN GRID matrix dissimalrity ON SITE (N*N BUT THIS DEPEND ON MODE triangle or square)
    '' IN EXCEL WILL  SAVE N*(N+1)/2 GRIDS
    Private Sub cmdExcelComparisonOfIndividuals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelComparisonOfIndividuals.Click
        Dim oExcel As New clsExcel
        Dim oFilePropertyArray As Common.clsFileProperty
        ' The one dissimilarity object is reused for all three measures. Each result is read from
        ' DissimilarityArray right after its own measure call, before the next measure runs.
        Dim myDissimilarity As New Common.clsDissimilarity("C:\1D.txt")

        ' A measure whose check box is unchecked leaves its array as Nothing, and the Excel helper
        ' receives Nothing for that slot.
        Dim objSimpleMismatch As Array = Nothing ' get simple mismatch
        ' matrix for each combination
        Dim objJaccardDissimilarity As Array = Nothing ' get Jaccard
        ' dissimilarity matrix for each combination
        Dim objDiceDissimilarity As Array = Nothing
        Dim xmlDoc As New Xml.XmlDocument
        Cursor.Current = Cursors.WaitCursor
        If bRunOneFile = True Then
            If Not IsNothing(Me.DataMatrixDissimilarity.DataSource()) Then
                ' The file properties are looked up in myHT by the text of the selected list item,
                ' so an item must be selected here.
                oFilePropertyArray = myHT(Me.cboListFileView.Items(Me.cboListFileView.SelectedIndex))
                If ChkSimple.Checked = True Then
                    myDissimilarity.SimpleMismatch(oFilePropertyArray) ' get simple mismatch matrix
                    objSimpleMismatch = myDissimilarity.DissimilarityArray
                End If
                If Me.ChkJaccard.Checked = True Then ' get Jaccard dissimilarity matrix
                    myDissimilarity.JaccardDissimilarity(oFilePropertyArray)
                    objJaccardDissimilarity = myDissimilarity.DissimilarityArray
                End If
                If Me.ChkDice.Checked Then ' get Dice dissimilarity matrix
                    myDissimilarity.DiceDissimilarity(oFilePropertyArray)
                    objDiceDissimilarity = myDissimilarity.DissimilarityArray
                End If

                oExcel.setMatrixDissimilarityToExcel(Me.DataMatrixDissimilarity, objSimpleMismatch, objJaccardDissimilarity, objDiceDissimilarity, oFilePropertyArray, Me.ChkSquare.Checked)
            End If
        Else

            ' The relative file name is resolved against the process's current directory. Each
            ' matrix sits under FILES/FILE[@Name=selected item] as a child element of its own.
            xmlDoc.Load("TmpFreq.xml")
            Dim myXmlDoc As Xml.XmlNode

            ' A missing node or blank text leaves the array as Nothing. Otherwise the trimmed text
            ' is split on carriage return plus line feed, giving one string per line; text with
            ' three lines becomes a three-element array.
            myXmlDoc = xmlDoc.SelectSingleNode("FILES/FILE[@Name =""" + Me.cboListFileView.SelectedItem + """]/" + "SIMPLEMISMATCH")
            If Not myXmlDoc Is Nothing Then
                If myXmlDoc.InnerText.Trim.Length > 0 Then
                    objSimpleMismatch = Split(myXmlDoc.InnerText.Trim, ControlChars.NewLine)
                End If
            End If


            ' The element name is matched exactly as written, because XPath names are
            ' case-sensitive and must equal what the XML holds.
            myXmlDoc = xmlDoc.SelectSingleNode("FILES/FILE[@Name =""" + Me.cboListFileView.SelectedItem + """]/" + "JACCATDDISSIMILARITY")
            If Not myXmlDoc Is Nothing Then
                If myXmlDoc.InnerText.Trim.Length > 0 Then
                    objJaccardDissimilarity = Split(myXmlDoc.InnerText.Trim, ControlChars.NewLine)
                End If
            End If

            myXmlDoc = xmlDoc.SelectSingleNode("FILES/FILE[@Name =""" + Me.cboListFileView.SelectedItem + """]/" + "DICEDISSIMILARITY")
            If Not myXmlDoc Is Nothing Then
                If myXmlDoc.InnerText.Trim.Length > 0 Then
                    objDiceDissimilarity = Split(myXmlDoc.InnerText.Trim, ControlChars.NewLine)
                End If
            End If
            Dim str() As String
            ' In multi-file mode the item text holds two file names joined by a plus sign, so the
            ' item must contain one. For example, "fileA+fileB" gives str(0)="fileA" and
            ' str(1)="fileB", and each name is then turned into its file index.
            str = Me.cboListFileView.Items(Me.cboListFileView.SelectedIndex).split("+")
            Dim index1 As Integer = Me.getIndexFile(str(0))
            Dim index2 As Integer = Me.getIndexFile(str(1))

            ' Unlike the single-file path, this call also passes the two individual file grids and
            ' both file indexes alongside the pair name.
            oExcel.setMatrixDissimilarityToExcel1(Me.DataMatrixDissimilarity, objSimpleMismatch, objJaccardDissimilarity, objDiceDissimilarity, Me.DataGridMatrixOne1, DataGridMatrixOne2, CStr(Me.cboListFileView.SelectedItem), index1, index2)
        End If

        ' The cursor is reset only when the export finishes without an exception.
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub cmdExcelAccrossAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelAccrossAll.Click
        Dim oExcel As New clsExcel
        Cursor.Current = Cursors.WaitCursor
        ' The count minus one is passed, which is the highest index in the run file list. For five
        ' files that is 4.
        oExcel.AccrossAll(Me.DataGridAccrossAll, Me.lstFilesToRun.Items.Count - 1, Me.hAccrossAll)
        Cursor.Current = Cursors.Default
    End Sub


    Private Sub cmdExcelPairwiseCommonPhenotypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelPairwiseCommonPhenotypes.Click

        Dim myRange As Object

        Dim str As String = ""

        Dim oExcel As New Common.clsExcel
        Cursor.Current = Cursors.WaitCursor
        ' The workbook is created before the data check, so the empty-grid branch below must close
        ' it again.
        Dim MyExcel As Object = CreateObject("Excel.Application")

        Dim WorkBook As Object = MyExcel.Workbooks.Add

        Dim mysheet As Object = WorkBook.Worksheets(1)

        If Not IsNothing(Me.DataCommonPhenoType.DataSource()) Then
            If Me.cboListFileView.SelectedIndex > -1 Then
                str = Me.cboListFileView.Items(cboListFileView.SelectedIndex)
            End If
            With mysheet
                ' The title block merges row 2 from column 3 to column 15 (C2:O2). When no file is
                ' selected, str stays empty and the merged title is blank.
                myRange = .Range(.Cells(2, 3), .Cells(2, 15))
                myRange.Merge()

                'Change the Value of the cell to the selected file
                myRange.Value = str

                'Set the Horizontal alignment of the cell
                myRange.HorizontalAlignment = 1

                'Change the font type from Arial to Aerial 
                myRange.Font.Name = "Aerial"

                'Make the font bold 
                myRange.Font.Bold = True

                'Set the font size to 10 pt 
                myRange.Font.Size = 10
                'Create a border around the cell 
                myRange.BorderAround(1)
            End With

            ' The title occupies row 2, and the grid is handed over with 5 and 2 as its position
            ' arguments. The diversity export uses 5 and 1.
            oExcel.setDataGridToExcel(Me.DataCommonPhenoType, 5, 2, mysheet, lblListOfCommonPhenotypes.Text)


            ' Showing Excel hands the workbook to the user. Clearing the variable only drops this
            ' reference and does not quit Excel, so the sheet stays open.
            MyExcel.Visible = True
            MyExcel = Nothing
        Else
            ' With no data, the blank workbook is closed without saving and Excel is told to quit,
            ' so this click leaves no Excel instance running.
            WorkBook.Close(False)
            MyExcel.Quit()
            MyExcel = Nothing
        End If

        Cursor.Current = Cursors.Default
    End Sub
    Private Sub cmdDiversityParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDiversityParameters.Click
        Dim oExcel As New Common.clsExcel
        Cursor.Current = Cursors.WaitCursor
        ' Same pattern as the common phenotypes export, but with no merged title row: the grid and
        ' its label go straight to the helper.
        Dim MyExcel As Object = CreateObject("Excel.Application")
        Dim WorkBook As Object = MyExcel.Workbooks.Add
        Dim mysheet As Object = WorkBook.Worksheets(1)

        If Not IsNothing(Me.DataGridDiversityParameters.DataSource()) Then
            oExcel.setDataGridToExcel(Me.DataGridDiversityParameters, 5, 1, mysheet, lblDiversityParameters.Text)

            MyExcel.Visible = True
            MyExcel = Nothing
        Else
            WorkBook.Close(False)
            MyExcel.Quit()
            MyExcel = Nothing
        End If
        Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' Switches the four base distance grids, plus the DAD and KB grids of each checked measure.
    ''' This method has no Handles clause.
    ''' </summary>
    Private Sub ChkSquare2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Cursor.Current = Cursors.WaitCursor
        ' CheckState is converted to Boolean: Unchecked (0) gives False, while Checked (1) and
        ' Indeterminate (2) both give True, meaning square layout.
        Dim isChecked As Boolean = Me.ChkSquare2.CheckState()
        With Me.oCommonFunction
            .setSquareDataGrid(Me.DataGridNei1972, isChecked)

            .setSquareDataGrid(Me.DataGridNei1973, isChecked)

            .setSquareDataGrid(Me.DataGridObdefenLeonard, isChecked)
            .setSquareDataGrid(Me.DataGridRogers, isChecked)
            ' Grids that belong to an unchecked measure keep whatever layout they already had.
            If Me.ChkSimple.CheckState = CheckState.Checked Then
                .setSquareDataGrid(Me.DataGridDADSimple, isChecked)
                .setSquareDataGrid(Me.DataGridKBSimple, isChecked)
            End If

            If Me.ChkJaccard.CheckState = CheckState.Checked Then

                .setSquareDataGrid(Me.DataGridDADJaccard, isChecked)
                .setSquareDataGrid(Me.DataGridKBJaccard, isChecked)
            End If

            If Me.ChkDice.CheckState = CheckState.Checked Then
                .setSquareDataGrid(Me.DataGridDADDice, isChecked)
                .setSquareDataGrid(Me.DataGridKBDice, isChecked)


            End If
        End With
        Cursor.Current = Cursors.Default

    End Sub
    Private Sub ChkSquare2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSquare2.CheckedChanged
        Cursor.Current = Cursors.WaitCursor
        ' Same conversion as in ChkSquare2_Click: any non-zero CheckState counts as square.
        Dim isChecked As Boolean = Me.ChkSquare2.CheckState()
        With Me.oCommonFunction
            .setSquareDataGrid(Me.DataGridNei1972, isChecked)

            .setSquareDataGrid(Me.DataGridNei1973, isChecked)

            .setSquareDataGrid(Me.DataGridObdefenLeonard, isChecked)
            .setSquareDataGrid(Me.DataGridRogers, isChecked)
            ' For each checked measure, this handler switches seven grids: DAD, KB, two Obdefen
            ' Gst grids and three DiffAP variants.
            If Me.ChkSimple.CheckState = CheckState.Checked Then
                .setSquareDataGrid(Me.DataGridDADSimple, isChecked)
                .setSquareDataGrid(Me.DataGridKBSimple, isChecked)
                .setSquareDataGrid(Me.DataGridObdefenGstDUm, isChecked)
                .setSquareDataGrid(Me.DataGridObdefenGstGUm, isChecked)
                .setSquareDataGrid(Me.DataGridDiffAPSimple, isChecked)
                .setSquareDataGrid(Me.DataGridDiffAPSimpleMove, isChecked)
                .setSquareDataGrid(Me.DataGridDiffAPSimpleMoveMin, isChecked)
            End If

            If Me.ChkJaccard.CheckState = CheckState.Checked Then

                .setSquareDataGrid(Me.DataGridDADJaccard, isChecked)
                .setSquareDataGrid(Me.DataGridKBJaccard, isChecked)
                .setSquareDataGrid(Me.DataGridObdefenGstDUj, isChecked)
                .setSquareDataGrid(Me.DataGridObdefenGstGUj, isChecked)
                .setSquareDataGrid(Me.DataGridDiffAPJaccard, isChecked)
                .setSquareDataGrid(Me.DataGridDiffAPJaccardMove, isChecked)
                .setSquareDataGrid(Me.DataGridDiffAPJaccardMoveMin, isChecked)
            End If


            If Me.ChkDice.CheckState = CheckState.Checked Then
                .setSquareDataGrid(Me.DataGridDADDice, isChecked)
                .setSquareDataGrid(Me.DataGridKBDice, isChecked)
                .setSquareDataGrid(Me.DataGridObdefenGstDUd, isChecked)
                .setSquareDataGrid(Me.DataGridObdefenGstGUd, isChecked)
                .setSquareDataGrid(Me.DataGridDiffAPDice, isChecked)
                .setSquareDataGrid(Me.DataGridDiffAPDiceMove, isChecked)
                .setSquareDataGrid(Me.DataGridDiffAPDiceMoveMin, isChecked)
            End If
            ' The Simpson and Shannon grids are switched no matter which measure check boxes are
            ' set.
            .setSquareDataGrid(Me.DataGridSimpsonDU, isChecked)
            .setSquareDataGrid(Me.DataGridSimpsonGU, isChecked)

            .setSquareDataGrid(Me.DataGridShannonDU, isChecked)
            .setSquareDataGrid(Me.DataGridShannonGU, isChecked)
        End With
        Cursor.Current = Cursors.Default
    End Sub


    Private Sub cmdExcelFileComment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelFileComment.Click


        Dim oExcel As New Common.clsExcel
        Cursor.Current = Cursors.WaitCursor

        ' No Excel object is created here. FilesCommentExcel receives the grid only when it has a
        ' data source; otherwise the click does nothing apart from the cursor change.
        If Not IsNothing(Me.DataGridFilesComment.DataSource()) Then
            oExcel.FilesCommentExcel(Me.DataGridFilesComment)
        End If

        Cursor.Current = Cursors.Default

    End Sub

End Class
