' Form handlers that export the group analysis grids to Excel, pick a text file to save to, and
' refresh or square the result grids when the user changes a selection or toggles a checkbox. Most
' handlers follow one pattern: show the wait cursor, call a form-level routine or a clsExcel /
' Common.clsExcel method with the matching grid, then restore the default cursor. The file list
' combo drives the state: when bRunOneFile is set, each item is one file key into myHT; otherwise
' each item is a pair written as "first+second" and matched by name in TmpFreq.xml. The
' dissimilarity exports depend on which of ChkSimple, ChkJaccard and ChkDice are checked.
Option Strict Off
Option Explicit On 

Partial Public Class frmDataEntryGroup
	Inherits System.Windows.Forms.Form

	Private Sub cmdAverage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAverage.Click
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		setOneFile(False)
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	''' <summary>
	''' Differs from cmdAverage1_Click only in passing True rather than False to
	''' setDataGridVirulenceFreguency.
	''' </summary>
	Private Sub cmdAverageSE1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAverageSE1.Click
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		setDataGridVirulenceFreguency(True)
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	
	
	Private Sub cmdAverage1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAverage1.Click
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		setDataGridVirulenceFreguency(False)
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	
	
	Private Sub cmdExcel2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcel2.Click
		Dim oExcel As New clsExcel
		Dim DataGrid(0) As DataGrid
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		oExcel.VirulenceFreguencyOne(Me.DataGridVirulenceFrequency)
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	
	''' <summary>
	''' Checking the box opens the save dialog; an empty result unchecks it, which raises this event
	''' again with the box unchecked, so strReturn stays "" and the label is cleared.
	''' </summary>
	Private Sub ChkSaveToFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSaveToFile.CheckedChanged
		Dim strReturn As String = ""
		If ChkSaveToFile.CheckState = System.Windows.Forms.CheckState.Checked Then strReturn = GetNameFile()
		If strReturn.Equals("") Then ChkSaveToFile.Checked = False
		lblSaveToFile.Text = strReturn
	End Sub
	
	''' <summary>
	''' Returns the chosen path with a .txt extension, or "" when the dialog is not confirmed, and
	''' stores the chosen folder in the config as the next dialog's starting folder.
	''' </summary>
	Private Function GetNameFile() As String
		
		Dim file As New Common.Config.clsConfig("")
		Dim SaveFileDialog1 As New SaveFileDialog()
		Dim saveFileDialog1Title As String = ""
		
        With SaveFileDialog1
            .InitialDirectory = file.FilePathSaveAs
            .Filter = "text file (*.txt)|*.txt"
            .FilterIndex = 2
            .RestoreDirectory = True

            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                saveFileDialog1Title = .FileName & ".txt"
                ' InStr finds ".txt" anywhere in the name, so "C:\out\run" becomes
                ' "C:\out\run.txt" while "C:\out\a.txt" and "C:\out\a.txt.bak" are kept as typed.
                If InStr(.FileName, ".txt") <> 0 Then
                    saveFileDialog1Title = .FileName
                End If
            End If
        End With
		
		
		' Keeps the folder with its trailing backslash, so "C:\out\run.txt" stores "C:\out\".
		file.FilePathSaveAs = saveFileDialog1Title.Substring(0, saveFileDialog1Title.LastIndexOf("\") + 1)
		GetNameFile = saveFileDialog1Title
	End Function
	
	''' <summary>
	''' XPath 1.0 string literals have no escape for quotes, so a value containing an apostrophe is
	''' split and rejoined with concat; for example a'b becomes concat('a', "'", 'b'), and a value
	''' without one is just wrapped in single quotes.
	''' </summary>
	Private Function XPathLiteral(ByVal value As String) As String
		If value Is Nothing Then value = ""
		If value.IndexOf("'") = -1 Then Return "'" & value & "'"
		Return "concat('" & value.Replace("'", "', ""'"", '") & "')"
	End Function
	
	Private Sub cmdExcel3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcel3.Click
		Dim oExcel As New clsExcel
		Dim comp As New clsComparisonOfDiff
        Dim FileInput As Common.clsFileProperty
		
		Dim array1 As System.Array
		Dim array2 As System.Array
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' The selected item text is the key into myHT, so a file must be selected before this
		' runs.
		FileInput = myHT(cboListFileView.Items(cboListFileView.SelectedIndex))
		comp.cFileProperty = FileInput
		' Both arrays are computed from the selected file before the grid check, and are passed
		' with the grid to the export only when the grid has data.
		array1 = comp.getAssociation
		array2 = comp.getCorrelation
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		If Not IsNothing(Me.DataGridComparisonOfDiff.DataSource) Then
			oExcel.setComparisonOfDifferentials(DataGridComparisonOfDiff, array1, array2, FileInput, ChkSquare1.Checked)
		End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	
	''' <summary>
	''' Writes the table behind DataMatrixDissimilarity to a new workbook and adds a radar chart of
	''' it on the second sheet, then shows Excel to the user.
	''' </summary>
	Private Sub cmdExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim iRow, iCol As Integer
		Dim mys, mySheet, mySheet2, mySheet3 As Object
		Dim dvData As New DataView
		Dim oXLChartObjects1 As Object
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		dvData = DataMatrixDissimilarity.DataSource
		mys = CreateObject("Excel.Application")
		mySheet = mys.Workbooks.Add
		With mySheet
			mySheet2 = .Worksheets(1)
			mySheet3 = .Worksheets(2)
		End With
		
		With mySheet2
			' Reads dvData.Table, so every table row is written in table order; Excel cells are
			' 1-based, so table cell (0,0) lands in A1.
			For iRow = 0 To dvData.Table.Rows.Count - 1
				For iCol = 0 To dvData.Table.Columns.Count - 1
					.Cells(iRow + 1, iCol + 1).Value = dvData.Table.Rows(iRow).ItemArray.GetValue(iCol)
				Next iCol
			Next iRow
			' After the loop iRow equals the row count, so for 5 rows the selected square range is
			' A1:E5.
			.Range(.Cells(1, 1), .Cells(iRow, iRow)).Select()
			
			oXLChartObjects1 = mySheet3.ChartObjects.Add(Left:=100, Width:=400, Top:=100, Height:=250)
			oXLChartObjects1.Chart.ChartType = mys.XlChartType.xlRadar
			oXLChartObjects1.Chart.SetSourceData(Source:=.Range(.Cells(1, 1), .Cells(iRow, iRow)))
		End With
		
		mys.Visible = True
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	
	
	
	Private Sub cboDissimilarity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDissimilarity.SelectedIndexChanged
		setDissimilarity(cboDissimilarity.SelectedIndex)
	End Sub
	
	Private Sub ChkSquare_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSquare.Click
		setDissimilarity(Me.cboDissimilarity.SelectedIndex)
	End Sub
	
	Private Sub cboListFileView_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboListFileView.SelectedValueChanged
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' In single-file mode the individual and differential views are rebuilt only when an item
		' is selected; in pair mode the common-phenotype grid is rebuilt instead.
		If bRunOneFile Then
			If Me.cboListFileView.SelectedIndex <> -1 Then
				setOneFile(False)
				setComparisonOfDiff()
			End If
		Else
			setDataCommonPhenoType()
		End If
		' The dissimilarity grid is refreshed in both modes whenever a measure is chosen.
		If Me.cboDissimilarity.SelectedIndex <> -1 Then setDissimilarity(Me.cboDissimilarity.SelectedIndex)
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cmdExcelComparisonOfIndividuals_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelComparisonOfIndividuals.Click
		Dim oExcel As New clsExcel
		Dim objDis As New Common.clsDissimilarity("C:\1D.txt")
        Dim FileInput As Common.clsFileProperty
		Dim myAssoc As System.Array = Nothing
		Dim myCorr As System.Array = Nothing
		Dim myCorr3 As System.Array = Nothing
		Dim xmlDoc As New Xml.XmlDocument
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' In single-file mode the measures are computed now from the selected file; otherwise they
		' are read back from TmpFreq.xml.
		If bRunOneFile Then
			If Not IsNothing(Me.DataMatrixDissimilarity.DataSource) Then
				FileInput = myHT(cboListFileView.Items(cboListFileView.SelectedIndex))
				
				' DissimilarityArray is read right after each measure call, so each array holds
				' that measure's result before the next call replaces it; unchecked measures stay
				' Nothing.
				If Me.ChkSimple.Checked Then
					objDis.SimpleMismatch(FileInput)
					myAssoc = objDis.DissimilarityArray
				End If
				If Me.ChkJaccard.Checked Then
					objDis.JaccardDissimilarity(FileInput)
					myCorr = objDis.DissimilarityArray
				End If
				If Me.ChkDice.Checked Then
					objDis.DiceDissimilarity(FileInput)
					myCorr3 = objDis.DissimilarityArray
				End If
				oExcel.setMatrixDissimilarityToExcel(Me.DataMatrixDissimilarity, myAssoc, myCorr, myCorr3, FileInput, Me.ChkSquare.Checked)
			End If
		Else
			
			' A relative path, so the file is loaded from the current working directory.
			xmlDoc.Load("TmpFreq.xml")
			Dim nodeTmp As Xml.XmlNode
			' The node is matched by the FILE element's Name attribute equal to the selected pair
			' text, which XPathLiteral quotes.
			nodeTmp = xmlDoc.SelectSingleNode("FILES/FILE[@Name =" + XPathLiteral(cboListFileView.SelectedItem) + "]/SIMPLEMISMATCH")
			If Not nodeTmp Is Nothing Then
				' Blank or missing nodes leave the array as Nothing; otherwise each CRLF-separated
				' line becomes one element.
				If nodeTmp.InnerText.Trim.Length > 0 Then myAssoc = Split(nodeTmp.InnerText.Trim, vbCrLf)
			End If
			nodeTmp = xmlDoc.SelectSingleNode("FILES/FILE[@Name =" + XPathLiteral(cboListFileView.SelectedItem) + "]/JACCATDDISSIMILARITY")
			If Not nodeTmp Is Nothing Then
				If nodeTmp.InnerText.Trim.Length > 0 Then myCorr = Split(nodeTmp.InnerText.Trim, vbCrLf)
			End If
			nodeTmp = xmlDoc.SelectSingleNode("FILES/FILE[@Name =" + XPathLiteral(cboListFileView.SelectedItem) + "]/DICEDISSIMILARITY")
			If Not nodeTmp Is Nothing Then
				If nodeTmp.InnerText.Trim.Length > 0 Then myCorr3 = Split(nodeTmp.InnerText.Trim, vbCrLf)
			End If
			Dim jj, kk As Integer
			Dim myArr() As String
			' A pair item such as "x.txt+y.txt" splits into "x.txt" and "y.txt", and each name is
			' turned into its file index for the export.
			myArr = cboListFileView.Items(cboListFileView.SelectedIndex).split("+")
			jj = getIndexFile(myArr(0))
			kk = getIndexFile(myArr(1))
			oExcel.setMatrixDissimilarityToExcel1(Me.DataMatrixDissimilarity, myAssoc, myCorr, myCorr3, Me.DataGridMatrixOne1, Me.DataGridMatrixOne2, cboListFileView.SelectedItem, jj, kk)
			
		End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	
	Private Sub cmdExcelAccrossAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelAccrossAll.Click
		Dim oExcel As New clsExcel
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' Passes the last index of the file list, which is the item count minus one.
		oExcel.AccrossAll(DataGridAccrossAll, lstFilesToRun.Items.Count - 1, hAccrossAll)
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	
	Private Sub cmdExcelPairwiseCommonPhenotypes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelPairwiseCommonPhenotypes.Click
		Dim strFileName As String = ""
		
		Dim oExcel As New Common.clsExcel
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' Excel is started before the data check, so the empty-grid branch closes the workbook
		' without saving and quits Excel.
		Dim mys As Object = CreateObject("Excel.Application")
		Dim mySheet As Object = mys.Workbooks.Add
		Dim mySheet2 As Object
		
		With mySheet
			mySheet2 = .Worksheets(1)
		End With
		
		If Not IsNothing(Me.DataCommonPhenoType.DataSource) Then
			If Me.cboListFileView.SelectedIndex > -1 Then
				strFileName = cboListFileView.Items(cboListFileView.SelectedIndex)
			End If
			' Merges C2:O2, row 2 from column 3 to 15, into one bordered bold header holding the
			' selected pair name, or "" when nothing is selected.
			With mySheet2.Range(mySheet2.Cells(2, 3), mySheet2.Cells(2, 15))
				.Merge()
				.Value = strFileName
				.HorizontalAlignment = 1
				.Font.Name = "Aerial"
				.Font.Bold = True
				.Font.Size = 10
				.BorderAround(1)
			End With
			
			oExcel.setDataGridToExcel(DataCommonPhenoType, 5, 2, mySheet2, Me.lblListOfCommonPhenotypes.Text)
			mys.Visible = True
			' Clearing the variable drops this reference while the visible Excel stays open for
			' the user.
			mys = Nothing
		Else
			mySheet.Close(False)
			mys.Quit()
			mys = Nothing
		End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cmdDiversityParameters_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDiversityParameters.Click
		Dim oExcel As New Common.clsExcel
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		Dim mys As Object
		Dim mySheet As Object
		Dim mySheet2 As Object
		
		' Follows the same pattern as the common-phenotype export: open a workbook, export the
		' grid if it has data, or else close without saving and quit.
		mys = CreateObject("Excel.Application")
		mySheet = mys.Workbooks.Add
		
		mySheet2 = mySheet.Worksheets(1)
		
		If Not IsNothing(DataGridDiversityParameters.DataSource) Then
            oExcel.setDataGridToExcel(DataGridDiversityParameters, 5, 1, mySheet2, Me.lblDiversityParameters.Text)
			mys.Visible = True
			mys = Nothing
		Else
			mySheet.Close(False)
			mys.Quit()
			mys = Nothing
		End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	
	Private Sub ChkSquare2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' With Option Strict Off the CheckState converts to Boolean, so Unchecked gives False and
		' Checked or Indeterminate gives True.
		Dim bSquare As Boolean = Me.ChkSquare2.CheckState
		With oCommonFunction
			.setSquareDataGrid(DataGridNei1972, bSquare)
			.setSquareDataGrid(DataGridNei1973, bSquare)
			.setSquareDataGrid(DataGridObdefenLeonard, bSquare)
			.setSquareDataGrid(DataGridRogers, bSquare)
			If Me.ChkSimple.CheckState = CheckState.Checked Then
				.setSquareDataGrid(Me.DataGridDADSimple, bSquare)
				.setSquareDataGrid(Me.DataGridKBSimple, bSquare)
			End If
			If Me.ChkJaccard.CheckState = CheckState.Checked Then
				.setSquareDataGrid(Me.DataGridDADJaccard, bSquare)
				.setSquareDataGrid(Me.DataGridKBJaccard, bSquare)
			End If
			If Me.ChkDice.CheckState = CheckState.Checked Then
				.setSquareDataGrid(Me.DataGridDADDice, bSquare)
				.setSquareDataGrid(Me.DataGridKBDice, bSquare)
			End If
		End With
		

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub ChkSquare2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSquare2.CheckedChanged
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' Same conversion as in ChkSquare2_Click; the Nei, Rogers, Simpson and Shannon grids are
        ' squared in every case, and each measure's own grids only when that measure is checked.
        Dim bSquare As Boolean = ChkSquare2.CheckState
		With oCommonFunction
			.setSquareDataGrid(DataGridNei1972, bSquare)
			.setSquareDataGrid(DataGridNei1973, bSquare)
			.setSquareDataGrid(DataGridObdefenLeonard, bSquare)
			.setSquareDataGrid(DataGridRogers, bSquare)
            ' Each measure has seven grids here; the three blocks differ only in their Simple,
            ' Jaccard or Dice suffix.
            If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then
                .setSquareDataGrid(DataGridDADSimple, bSquare)
                .setSquareDataGrid(DataGridKBSimple, bSquare)
                .setSquareDataGrid(DataGridObdefenGstDUm, bSquare)
                .setSquareDataGrid(DataGridObdefenGstGUm, bSquare)
                .setSquareDataGrid(DataGridDiffAPSimple, bSquare)
                .setSquareDataGrid(DataGridDiffAPSimpleMove, bSquare)
                .setSquareDataGrid(DataGridDiffAPSimpleMoveMin, bSquare)
            End If
            If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then
                .setSquareDataGrid(DataGridDADJaccard, bSquare)
                .setSquareDataGrid(DataGridKBJaccard, bSquare)
                .setSquareDataGrid(DataGridObdefenGstDUj, bSquare)
                .setSquareDataGrid(DataGridObdefenGstGUj, bSquare)
                .setSquareDataGrid(DataGridDiffAPJaccard, bSquare)
                .setSquareDataGrid(DataGridDiffAPJaccardMove, bSquare)
                .setSquareDataGrid(DataGridDiffAPJaccardMoveMin, bSquare)
            End If
            If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then
                .setSquareDataGrid(DataGridDADDice, bSquare)
                .setSquareDataGrid(DataGridKBDice, bSquare)
                .setSquareDataGrid(DataGridObdefenGstDUd, bSquare)
                .setSquareDataGrid(DataGridObdefenGstGUd, bSquare)
                .setSquareDataGrid(DataGridDiffAPDice, bSquare)
                .setSquareDataGrid(DataGridDiffAPDiceMove, bSquare)
                .setSquareDataGrid(DataGridDiffAPDiceMoveMin, bSquare)
            End If
            .setSquareDataGrid(DataGridSimpsonDU, bSquare)
			.setSquareDataGrid(DataGridSimpsonGU, bSquare)
			.setSquareDataGrid(DataGridShannonDU, bSquare)
			.setSquareDataGrid(DataGridShannonGU, bSquare)

		End With
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cmdExcelFileComment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelFileComment.Click
		Dim oExcel As New Common.clsExcel
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		
		' Nothing is exported while the comments grid has no data source.
		If Not IsNothing(DataGridFilesComment.DataSource) Then
			oExcel.FilesCommentExcel(DataGridFilesComment)
			
		End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
End Class
