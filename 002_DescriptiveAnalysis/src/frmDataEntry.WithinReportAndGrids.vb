' Builds the descriptive-analysis text report and fills the within-population DataGrids on the
' data-entry form. saveToFileMatrixOne drives the report. It first overwrites the file named in
' lblSaveToFile with a heading. For each population in lstFilesToRun it then appends phenotype
' tables, the optional dissimilarity matrices (through ComparisonOfPhenotypes) and the association
' and correlation matrices. It ends with a virulence-frequency table and the grids
' DataGridDiversityParameters and DataGridFilesComment, which setDiversityParameters and
' setFilesComment fill. The methods share form state: myHT maps list items to clsFileProperty
' objects, arrClasesFrequency holds per-population results by list position, and the Simple,
' Jaccard and Dice check boxes decide which optional sections and rows exist.
#Region " Imports "

Imports System.text
Imports Common.cIOFiles
Imports System.Data
Imports Common
Imports System.Math
Imports System.IO

#End Region

Partial Public Class frmDataEntry
	Inherits System.Windows.Forms.Form

#Region " Constans "

#End Region

#Region " Friend WithEvents "
#End Region

#Region " Variables "

#End Region

#Region " Methods "
	''' <summary>
	''' Writes the whole report in sections, each built in a fresh StringBuilder and flushed before
	''' the next begins. Only the first section uses WriteFile; every later one uses AppendToFile,
	''' so the heading must be written first or the appended sections would land after an earlier
	''' report's contents.
	''' </summary>
	Private Sub saveToFileMatrixOne()
		Dim j As Integer
		Dim i As Integer
		Dim counterChar As Integer
		Dim counter As Integer
		Dim myString As String
		Dim arrFrequency() As Common.clsFreqMatrixOne
		Dim valuesSplited As String()

		' One clsIOFiles instance, bound to the path in lblSaveToFile, is reused for every write;
		' each section is handed over through its Xml property before being written.
		Dim oIOFiles As clsIOFiles = New clsIOFiles(lblSaveToFile.Text)
		Dim sb As New Text.StringBuilder
		Dim oFileProperty As Common.clsFileProperty
		With sb
			.Append(ControlChars.NewLine)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115750", "M115750")).Append(ControlChars.NewLine)
            .Append(ControlChars.NewLine)
			oIOFiles.Xml = .ToString
			oIOFiles.WriteFile()
		End With

		' The population index counterChar addresses lstFilesToRun, cboListFileView and
		' arrClasesFrequency alike, so all three must list the populations in the same order and
		' hold at least as many entries as the list box.
		For counterChar = 0 To lstFilesToRun.Items.Count - 1
			' The file property is looked up through the combo box item, not the list box item; it
			' is used below as the key into hComparisonOfIndividualsData and as the input to
			' clsComparisonOfDiff.
			oFileProperty = CType(myHT(cboListFileView.Items(counterChar)), Common.clsFileProperty)
			sb = New Text.StringBuilder
			With sb
				.Append(arrClasesFrequency(counterChar).cFileProperty.FileName).Append(ControlChars.NewLine)
				.Append(ControlChars.NewLine)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116550", "Phenotype")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116560", "Binary pattern")).Append(ControlChars.Tab).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116570", "Octal")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116595", "Reverse Octal")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116580", "HexaDecimal")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116590", "BinaryDecimal")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116600", "Frequency phenotype")).Append(ControlChars.NewLine)

				' The frequency array is read from element 1 onwards, so element 0 never reaches
				' the report; an array of length 4 yields rows ph1 to ph3.
				arrFrequency = CType(arrClasesFrequency(counterChar).arrFrequency, Common.clsFreqMatrixOne())
				Dim iCount As Integer = 1

                myString = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116610", "ph")
				For i = 1 To arrFrequency.Length - 1
                    ' Rows are numbered by iCount from 1 regardless of array content, with the
                    ' localized "ph" prefix, giving labels such as ph1, ph2.
                    .Append(myString).Append(iCount).Append(ControlChars.Tab).Append(ControlChars.Tab)
                    .Append(arrFrequency(i).PhenoType).Append(ControlChars.Tab)
                    .Append(arrFrequency(i).Octal).Append(ControlChars.Tab)
                    .Append(arrFrequency(i).ReverseOctal).Append(ControlChars.Tab).Append(ControlChars.Tab)
                    .Append(arrFrequency(i).HexaDecimal).Append(ControlChars.Tab).Append(ControlChars.Tab)
                    .Append(arrFrequency(i).BinaryDecimal).Append(ControlChars.Tab).Append(ControlChars.Tab)
                    ' The last column joins the phenotype frequency and its SEFreqPhenoType value
                    ' with the Chr(&HB1) sign, each formatted through OneZeroFormat.
                    .Append(OneZeroFormat(CSng(arrFrequency(i).FreqPhenoType)) & " " & Chr(&HB1) & " " & OneZeroFormat(arrFrequency(i).SEFreqPhenoType)).Append(ControlChars.NewLine)
					iCount += 1
				Next
				.Append(ControlChars.NewLine).Append(ControlChars.NewLine)
				oIOFiles.Xml = .ToString
				oIOFiles.AppendToFile()
			End With
			' The second table reloads the same frequency array and restarts the row counter, so
			' its ph labels line up with the first table's rows.
			sb = New Text.StringBuilder
			With sb
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116620", "Phenotype")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116630", "Binary pattern")).Append(ControlChars.Tab).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116640", "VC")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116650", "RVC")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116660", "U")).Append(ControlChars.Tab).Append(ControlChars.NewLine)

                myString = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116670", "ph")
				arrFrequency = CType(arrClasesFrequency(counterChar).arrFrequency, Common.clsFreqMatrixOne())
				Dim iCount As Integer = 1
				For i = 1 To arrFrequency.Length - 1
                    .Append(myString).Append(iCount).Append(ControlChars.Tab).Append(ControlChars.Tab)
                    .Append(arrFrequency(i).PhenoType).Append(ControlChars.Tab)
                    .Append(OneZeroFormat(arrFrequency(i).VC)).Append(ControlChars.Tab)
                    .Append(OneZeroFormat(arrFrequency(i).RVC)).Append(ControlChars.Tab)
                    .Append(OneZeroFormat(arrFrequency(i).U)).Append(ControlChars.NewLine)
					iCount += 1
				Next
                ' Two totals rows close the table, taken from the population object rather than
                ' summed here: VC, RVC and U totals over phenotypes, then over individuals.
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116680", " ")).Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116690", "Total phenotypes ")).Append(ControlChars.Tab).Append(ControlChars.Tab).Append(ControlChars.Tab)
                .Append(OneZeroFormat(arrClasesFrequency(counterChar).VCTotalPhenoType)).Append(ControlChars.Tab)
                .Append(OneZeroFormat(arrClasesFrequency(counterChar).RVCTotalPhenoType)).Append(ControlChars.Tab)
                .Append(OneZeroFormat(arrClasesFrequency(counterChar).UTotalPhenoType)).Append(ControlChars.Tab).Append(ControlChars.NewLine)
                .Append(" ").Append(ControlChars.Tab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116700", "Total Individuals ")).Append(ControlChars.Tab).Append(ControlChars.Tab).Append(ControlChars.Tab)
                .Append(OneZeroFormat(arrClasesFrequency(counterChar).VCTotalIndividuals)).Append(ControlChars.Tab)
                .Append(OneZeroFormat(arrClasesFrequency(counterChar).RVCTotalIndividuals)).Append(ControlChars.Tab)
                .Append(OneZeroFormat(arrClasesFrequency(counterChar).UTotalIndividuals)).Append(ControlChars.NewLine).Append(ControlChars.NewLine)
				oIOFiles.Xml = .ToString
				oIOFiles.AppendToFile()
			End With
			' The dissimilarity section appears only when at least one of the three measures is
			' checked, and each checked measure then adds its own matrix.
			If (ChkSimple.CheckState = CheckState.Checked) Or (ChkJaccard.CheckState = CheckState.Checked) Or (ChkDice.CheckState = CheckState.Checked) Then
				sb = New Text.StringBuilder
                Dim oDissimilarity As New Common.clsDissimilarity("C:\1D.txt")
				With sb
					.Append(ControlChars.NewLine)
					.Append(lblM115842.Text).Append(ControlChars.NewLine)

					.Append(ControlChars.NewLine)
					oIOFiles.Xml = .ToString
					oIOFiles.AppendToFile()
				End With
				' Each checked index of this population, as the run stored it.
				Dim oIndividuals As clsComparisonOfIndividualsData = hComparisonOfIndividualsData(oFileProperty.FileName)
				' The matrices come from hComparisonOfIndividualsData keyed by file name, so that
				' table must already hold an entry for this population or the lookup yields no
				' data for these calls.
				If ChkSimple.CheckState = CheckState.Checked Then
					Call ComparisonOfPhenotypes(oIndividuals.arrSimpleMismatch, "Simple Mismatch")
				End If
				If ChkJaccard.CheckState = CheckState.Checked Then
					Call ComparisonOfPhenotypes(oIndividuals.arrJaccardDissimilarity, "Jaccard Dissimilarity")
				End If
				If ChkDice.CheckState = CheckState.Checked Then
					Call ComparisonOfPhenotypes(oIndividuals.arrDiceDissimilarity, "Dice Dissimilarity")
				End If
			End If
            ' getAssociation, and getCorrelation below, each return a two-dimensional string array
            ' computed for the population set on cFileProperty, which must be assigned before
            ' either call.
            Dim oComparisonOfDiff As New clsComparisonOfDiff
			oComparisonOfDiff.cFileProperty = oFileProperty
			Dim arrDifferentials As Array = oComparisonOfDiff.getAssociation

			sb = New Text.StringBuilder
			With sb
				.Append(ControlChars.NewLine)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116710", "Comparison Of Diff")).Append(ControlChars.NewLine)
                .Append(ControlChars.NewLine)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117510", "M117510")).Append(ControlChars.NewLine)

                .Append(ControlChars.NewLine)
				' Column names are read from the first population's file and split on commas.
				' Entry 0 is skipped by the i + 1 offset, so matrix row or column i is labelled
				' with name i + 1; with names "Id,V1,V2", index 0 prints V1.
				valuesSplited = Split(oCommonFunction.getColomnName(myHT.Item(cboListFileView.Items(0)).FilePath), ",")
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116720", "Differentials")).Append(ControlChars.Tab)
				' The header uses the first dimension's length for the column labels, so the
				' matrix is expected to be square.
				For i = 0 To arrDifferentials.GetLength(0) - 1
                    .Append(valuesSplited(i + 1)).Append(ControlChars.Tab)
				Next
				.Append(ControlChars.NewLine)
				For i = 0 To arrDifferentials.GetLength(0) - 1
					.Append(valuesSplited(i + 1)).Append(ControlChars.Tab).Append(ControlChars.Tab)
					For j = 0 To arrDifferentials.GetLength(1) - 1
                        ' Only one triangle of the matrix holds text. An empty cell is filled from
                        ' its mirror (j, i), so both halves print the same value; the chosen
                        ' string is then converted to Single for formatting.
                        Dim singleValue As Single = CSng(IIf(arrDifferentials(i, j) = "", arrDifferentials(j, i), arrDifferentials(i, j)))
                        .Append(OneZeroFormat(singleValue)).Append(ControlChars.Tab)
					Next
					.Append(ControlChars.NewLine)
				Next
				.Append(ControlChars.NewLine)
				oIOFiles.Xml = .ToString
				oIOFiles.AppendToFile()
			End With
			sb = New Text.StringBuilder
			' The correlation matrix reuses the column names split for the association matrix and
			' is printed with the same layout and mirroring.
			arrDifferentials = oComparisonOfDiff.getCorrelation()
			With sb
				.Append(ControlChars.NewLine)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116710", "Comparison Of Diff")).Append(ControlChars.NewLine)
                .Append(ControlChars.NewLine)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117520", "M117520")).Append(ControlChars.NewLine)
                .Append(ControlChars.NewLine)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116720", "Differentials")).Append(ControlChars.Tab)
				For i = 0 To arrDifferentials.GetLength(0) - 1
                    .Append(valuesSplited(i + 1)).Append(ControlChars.Tab)
				Next
				.Append(ControlChars.NewLine)
				For i = 0 To arrDifferentials.GetLength(0) - 1
					.Append(valuesSplited(i + 1)).Append(ControlChars.Tab).Append(ControlChars.Tab)
					For j = 0 To arrDifferentials.GetLength(1) - 1
                        Dim singleValue As Single = CSng(IIf(arrDifferentials(i, j) = "", arrDifferentials(j, i), arrDifferentials(i, j)))
                        .Append(OneZeroFormat(singleValue)).Append(ControlChars.Tab)
					Next
					.Append(ControlChars.NewLine)
				Next
				.Append(ControlChars.NewLine)
				oIOFiles.Xml = .ToString
				oIOFiles.AppendToFile()
			End With
		Next
		sb = New Text.StringBuilder
		' The virulence table takes its row names from the first population's file, so every
		' population is expected to share that column list.
		Dim valuesSplited2 As String() = Split(oCommonFunction.getColomnName(myHT.Item(cboListFileView.Items(0)).FilePath), ",")
		With sb
			.Append(ControlChars.NewLine)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116730", "Virulence Freguency")).Append(ControlChars.NewLine)
            .Append(ControlChars.NewLine)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116740", " ")).Append(ControlChars.Tab)
            myString = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116750", "P")
			' Header columns P1, P2 and so on are numbered by position in arrClasesFrequency,
			' matching the file-name row below.
			For counterChar = 0 To arrClasesFrequency.Length - 1
                sb.Append(myString & (counterChar + 1)).Append(ControlChars.Tab).Append(ControlChars.Tab)
            Next
			.Append(ControlChars.NewLine)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116760", "File name")).Append(ControlChars.Tab)
			For counterChar = 0 To arrClasesFrequency.Length - 1
                .Append(arrClasesFrequency(counterChar).cFileProperty.FileName).Append(ControlChars.Tab).Append(ControlChars.Tab)
            Next
			.Append(ControlChars.NewLine)

			' Row counterChar starts at 1 to skip the first column name, while the virulence
			' arrays are read at counterChar - 1. Name 1 therefore pairs with array element 0.
			For counterChar = 1 To valuesSplited2.Length - 1
				.Append(valuesSplited2(counterChar)).Append(ControlChars.Tab).Append(ControlChars.Tab)
				' The inner loop runs over myHT.Count but indexes arrClasesFrequency, so the
				' hashtable and the array must hold the same number of populations.
				For counter = 0 To myHT.Count - 1
					' The form-level arrVirulenceFreguency is overwritten here for each population
					' in turn, so after this loop it holds the last population's array.
					arrVirulenceFreguency = CType(arrClasesFrequency(counter).VirulenceFregArray, Double())
					Dim arrVirulenceFreguencySE As Double() = CType(arrClasesFrequency(counter).VirulenceFregSEArray, Double())
                    ' Each cell pairs the virulence frequency with the value at the same index of
                    ' VirulenceFregSEArray, joined by the Chr(&HB1) sign.
                    .Append(OneZeroFormat(arrVirulenceFreguency(counterChar - 1)) & " " & Chr(&HB1) & " " & OneZeroFormat(arrVirulenceFreguencySE(counterChar - 1))).Append(ControlChars.Tab)
                Next
				.Append(ControlChars.NewLine)
			Next
			oIOFiles.Xml = .ToString
			oIOFiles.AppendToFile()
		End With
		' The report ends with the diversity-parameter grid and the file-comment grid, in that
		' order, each passed with its section title.
		Call writeToFileValuesFromDataGrid(DataGridDiversityParameters, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116770", "Diversity parameters"))
		Call writeToFileValuesFromDataGrid(DataGridFilesComment, Me.lblM115843.Text)
    End Sub
    ''' <summary>
    ''' Appends one labelled matrix to the report file through its own clsIOFiles instance on the
    ''' same path. The header has one column per second-dimension entry, and each first-dimension
    ''' entry gets one row.
    ''' </summary>
    Private Sub ComparisonOfPhenotypes(ByVal arrComparisonOfPhenotypes As Array, ByVal title As String)
        Dim sb As New System.Text.StringBuilder
        Dim str As String
        Dim oIOFiles As clsIOFiles = New clsIOFiles(lblSaveToFile.Text)
        Dim counter, counter1 As Integer
        Dim myString, ind_in As String
		Dim singleValues As Single
		With oMessages
			myString = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116950", " i ")
			ind_in = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116960", " i ")
		End With

		With sb
			.Append(title).Append(ControlChars.NewLine)
			.Append(ControlChars.NewLine)
			.Append("Individuals").Append(ControlChars.Tab)
			For counter = 0 To arrComparisonOfPhenotypes.GetLength(1) - 1
                ' Concatenation binds looser than addition, so this is myString & (counter + 1);
                ' with the default " i " the first label reads " i 1".
                str = myString & counter + 1
                .Append(str).Append(ControlChars.Tab)
            Next
			.Append(ControlChars.NewLine)
			For counter = 0 To arrComparisonOfPhenotypes.GetLength(0) - 1
                .Append(ind_in & counter + 1).Append(ControlChars.Tab).Append(ControlChars.Tab)
                For counter1 = 0 To arrComparisonOfPhenotypes.GetLength(1) - 1
                    ' Cells that are Nothing, including empty strings under VB equality, take the
                    ' mirrored value (counter1, counter), so a matrix stored as one triangle
                    ' prints in full; this needs a square array.
                    singleValues = CSng(IIf(arrComparisonOfPhenotypes(counter, counter1) = Nothing, arrComparisonOfPhenotypes(counter1, counter), arrComparisonOfPhenotypes(counter, counter1)))
                    .Append(OneZeroFormat(singleValues)).Append(ControlChars.Tab)
                Next
                .Append(ControlChars.NewLine)
            Next
            .Append(ControlChars.NewLine)
            oIOFiles.Xml = .ToString
            oIOFiles.AppendToFile()
        End With
    End Sub

    ''' <summary>
    ''' Fills DataGridFilesComment with one read-only row per population: its P label, file name and
    ''' file comment.
    ''' </summary>
    Private Sub setFilesComment()
        Dim i As Long
        Dim myDataTable As New DataTable
        Dim tableStyle As New DataGridTableStyle
        Dim myString As String
        With DataGridFilesComment
            Dim arrValues() As String
            Dim oFileProperty As Common.clsFileProperty
            ' The grid width is set before the columns are defined because the Comment column's
            ' width is derived from it. With a group box 600 wide, the grid is 580 and the Comment
            ' column 330.
            .Width = GroupBoxFilesComment.Width - 20
            .TableStyles.Clear()
            .ReadOnly = True
			.CaptionVisible = False
			With oMessages
				Call setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115850", "Population"), 80, myDataTable, tableStyle)
				Call setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115860", "Name"), 100, myDataTable, tableStyle)
				Call setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115870", "Comment"), DataGridFilesComment.Width - 250, myDataTable, tableStyle)
                myString = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115880", "P")
			End With

			tableStyle.AllowSorting = False
			.TableStyles.Add(tableStyle)
			With myDataTable
				For i = 0 To lstFilesToRun.Items.Count - 1
					ReDim arrValues(2)
					' Properties come from myHT keyed by the list box item itself, so every item
					' in lstFilesToRun must be a key there.
					oFileProperty = CType(myHT(lstFilesToRun.Items(i)), Common.clsFileProperty)
					With oFileProperty
                        arrValues(0) = myString & (i + 1)
						arrValues(1) = .FileName
						arrValues(2) = .FileComment
					End With
					.Rows.Add(arrValues)
				Next
				' Don't forget to set this property! The DataGrid won't be happy otherwise.
				.DefaultView.AllowNew = False
			End With
			' The grid is bound to the table's DefaultView after AllowNew is turned off, so no
			' blank entry row is offered.
			.DataSource = myDataTable.DefaultView
		End With
	End Sub
	''' <summary>
	''' Computes the diversity indices for each population and shows them as a read-only table, one
	''' column per population after a label column. The table has fixed rows first, then optional
	''' rows for the checked dissimilarity measures.
	''' </summary>
	Private Sub setDiversityParameters()
		Dim i As Integer
		Dim j As Integer
		Dim myDataTable As New DataTable
		Dim tableStyle As New DataGridTableStyle
		' Centres the label above the grid within GroupWithinPopulation; the division result is
		' converted to the integer Left value.
		lblDiversityParameters.Left = (GroupWithinPopulation.Width - lblDiversityParameters.Width) / 2
		With DataGridDiversityParameters
			.Width = GroupWithinPopulation.Width - 10
			.TableStyles.Clear()
			.ReadOnly = True
			.CaptionVisible = False
			With oMessages
				'Now we will generate some names
                Call setColomnsToGrid(" ", 85, myDataTable, tableStyle)
                For i = 0 To lstFilesToRun.Items.Count - 1
					Call setColomnsToGrid("P" & (i + 1), 85, myDataTable, tableStyle)
				Next
			End With
			tableStyle.AllowSorting = False
			.TableStyles.Add(tableStyle)
			With myDataTable
				' The fixed rows take every parameter name except the last six. Rows 0 to 8 are
				' written below, so at least nine fixed names are needed.
				For i = 0 To arrDiversityParametersName.Length - 1 - 6
					With myDataTable
						.Rows.Add(.NewRow)
						.Rows(i)(0) = arrDiversityParametersName(i)
                    End With
                Next
                Dim SimplerowIndex As Integer
                Dim JaccaRowIndex As Integer
                Dim DicerowIndex As Integer
                Dim SimpleASProwIndex As Integer
                Dim JaccardASProwIndex As Integer
                Dim DiceASProwIndex As Integer
                With myDataTable
                    ' Optional rows are appended in two passes: first the ADW rows for Simple,
                    ' Jaccard and Dice, then their ASP rows. With only Jaccard and Dice checked
                    ' after nine fixed rows, Jaccard ADW is row 9, Dice ADW row 10, Jaccard ASP
                    ' row 11 and Dice ASP row 12. An unchecked measure's index stays 0 but is read
                    ' only under the same check.
                    If ChkSimple.CheckState = CheckState.Checked Then
                        .Rows.Add(.NewRow)
                        SimplerowIndex = (.Rows.Count - 1)
                        .Rows(SimplerowIndex)(0) = arrDiversityParametersName(9)
                    End If
                    If ChkJaccard.CheckState = CheckState.Checked Then
                        .Rows.Add(.NewRow)
                        JaccaRowIndex = (.Rows.Count - 1)
                        .Rows(JaccaRowIndex)(0) = arrDiversityParametersName(10)
                    End If
                    If ChkDice.CheckState = CheckState.Checked Then
                        .Rows.Add(.NewRow)
                        DicerowIndex = (.Rows.Count - 1)
                        .Rows(DicerowIndex)(0) = arrDiversityParametersName(11)
                    End If
                    If ChkSimple.CheckState = CheckState.Checked Then
                        .Rows.Add(.NewRow)
                        SimpleASProwIndex = (.Rows.Count - 1)
                        .Rows(SimpleASProwIndex)(0) = arrDiversityParametersName(12)
                    End If
                    If ChkJaccard.CheckState = CheckState.Checked Then
                        .Rows.Add(.NewRow)
                        JaccardASProwIndex = (.Rows.Count - 1)
                        .Rows(JaccardASProwIndex)(0) = arrDiversityParametersName(13)
                    End If
                    If ChkDice.CheckState = CheckState.Checked Then
                        .Rows.Add(.NewRow)
                        DiceASProwIndex = (.Rows.Count - 1)
                        .Rows(DiceASProwIndex)(0) = arrDiversityParametersName(14)
                    End If
                End With

                Dim oWithinPopulationDiversity As New Common.clsWithinPopulationDiversity
                ' CBool of a CheckState gives False only for Unchecked. Both Checked and
                ' Indeterminate turn a measure's calculation on, while the row checks above and
                ' below accept only Checked.
                oWithinPopulationDiversity.AllowArithmeticSimple = CBool(ChkSimple.CheckState)
                oWithinPopulationDiversity.AllowArithmeticJaccard = CBool(ChkJaccard.CheckState)
                oWithinPopulationDiversity.AllowArithmeticDice = CBool(ChkDice.CheckState)
                Dim oFileProperty As Common.clsFileProperty
                For i = 0 To lstFilesToRun.Items.Count - 1
                    oFileProperty = arrClasesFrequency(i).cFileProperty
                    ' Updates the progress panels with the population's position, file name and
                    ' total count before the calculation.
                    Call oCommonFunction.setPanels(i + 1, oFileProperty.FileName, lstFilesToRun.Items.Count, psbp)
                    oWithinPopulationDiversity.cFileProperty = oFileProperty
                    ' getIndexs must run after cFileProperty is set and before any index property
                    ' is read; every property used below comes from that one call.
                    oWithinPopulationDiversity.getIndexs()
                    With myDataTable
                        ' Row 0 holds the list box item for this column, and rows 1 to 8 hold the
                        ' indices formatted to three decimals.
                        .Rows(0)(i + 1) = lstFilesToRun.Items(i)
                        .Rows(1)(i + 1) = Format(oWithinPopulationDiversity.NeiDiversity, "0.000")
                        .Rows(2)(i + 1) = Format(oWithinPopulationDiversity.Simpson, "0.000")
                        .Rows(3)(i + 1) = Format(oWithinPopulationDiversity.NorShannon, "0.000")
                        .Rows(4)(i + 1) = Format(oWithinPopulationDiversity.ObdefenDiversity, "0.000")
                        .Rows(5)(i + 1) = Format(oWithinPopulationDiversity.StoddartIndex, "0.000")
                        .Rows(6)(i + 1) = Format(oWithinPopulationDiversity.Shannon, "0.000")
                        .Rows(7)(i + 1) = Format(oWithinPopulationDiversity.Evenness, "0.000")
                        .Rows(8)(i + 1) = Format(oWithinPopulationDiversity.GleasonIndex, "0.000")
                        If ChkSimple.CheckState = CheckState.Checked Then
                            .Rows(SimplerowIndex)(i + 1) = Format(oWithinPopulationDiversity.ADWSimpleMismatch, "0.000")
                            .Rows(SimpleASProwIndex)(i + 1) = Format(oWithinPopulationDiversity.ASPSimpleMismatch, "0.000")
                        End If
                        If ChkJaccard.CheckState = CheckState.Checked Then
                            .Rows(JaccaRowIndex)(i + 1) = Format(oWithinPopulationDiversity.ADWJaccardDissimilarity, "0.000")
                            .Rows(JaccardASProwIndex)(i + 1) = Format(oWithinPopulationDiversity.ASPJaccardDissimilarity, "0.000")
                        End If
                        If ChkDice.CheckState = CheckState.Checked Then
                            .Rows(DicerowIndex)(i + 1) = Format(oWithinPopulationDiversity.ADWDiceDissimilarity, "0.000")
                            .Rows(DiceASProwIndex)(i + 1) = Format(oWithinPopulationDiversity.ASPDiceDissimilarity, "0.000")
                        End If
                    End With
                Next
				' Don't forget to set this property! The DataGrid won't be happy otherwise.
				.DefaultView.AllowNew = False
			End With
			.DataSource = myDataTable.DefaultView
		End With
	End Sub

	' Set colomns to grid
	Private Overloads Sub setColomnsToGrid(ByVal name As String, ByVal width As Integer, ByRef myDataTableConv As DataTable, ByRef tableStyle As DataGridTableStyle)
		' Delegates to oCommonFunction, which adds a column with the given name and width to both
		' the DataTable and the table style passed by reference.
		oCommonFunction.setColomnsToGrid(name, width, myDataTableConv, tableStyle)
	End Sub

	''' <summary>
	''' Ignores sFormName and always returns this form's MdiParent.
	''' </summary>
	Private Function GetForm(ByVal sFormName As String) As System.Windows.Forms.Form
		Return MdiParent
	End Function
	' Set data grid between_population_diversity2
	Private Sub setDataGridsBetweenPopulationDiversity2(ByVal dataGrid As DataGrid, ByVal sTitle As String)
		' Prepares an empty square grid for a between-population matrix. The first column, headed
		' sTitle, holds row labels, and each population gets both a column and a row named P1, P2
		' and so on. All value cells are left empty.
		Dim i As Integer
		Dim myString As String
		Dim myDataTable As New DataTable
		Dim tableStyle As New DataGridTableStyle
		With dataGrid
			.ReadOnly = True
			.TableStyles.Clear()
			.CaptionVisible = False
			' Set first data grid
			With oMessages


                Call setColomnsToGrid(sTitle, 55, myDataTable, tableStyle)
                ' read comment from resource file
                Dim resString As String = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116060", "P")
				' Each pass adds the column and the matching row together, so the row and column
				' counts both equal the number of populations; three files give a 3 by 3 block
				' plus the label column.
				For i = 0 To lstFilesToRun.Items.Count - 1
					myString = resString & (i + 1).ToString
					Call setColomnsToGrid(myString, 40, myDataTable, tableStyle)
					Dim row As DataRow = myDataTable.NewRow
					row.Item(0) = myString
					myDataTable.Rows.Add(row)
				Next
			End With
			' Now set the table style
			tableStyle.AllowSorting = False
			.TableStyles.Add(tableStyle)
			' Don't forget to set this property! The DataGrid won't be happy otherwise.
			myDataTable.DefaultView.AllowNew = False
			' The grid is bound to the DefaultView, whose AllowNew was turned off first, so the
			' grid offers no blank row for adding entries.
			.DataSource = myDataTable.DefaultView
		End With
	End Sub
#End Region
End Class
