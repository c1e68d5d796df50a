' Averages between-population diversity indices over the lines of two matrix files, where each
' line lists row numbers into a code file whose rows hold profile strings. For line i, the
' test-strain profiles and population-strain profiles named there are compared by one
' clsBetweenPopulationDiversity instance, and the results are kept per line. getIndexs then makes
' two passes: the first sums every index and divides by the line count, and the second sums
' squared deviations from those means and turns them into standard errors. Progress is reported
' through two panels of a late-bound progress object and through a late-bound callback, which can
' stop the run between lines. getArrComparisonVirulanceFreguencies separately gives per-position
' means and standard errors for the test data's profiles.
Imports Common
Public Class clsBetweenPopulationDiversityAverage

#Region "Variables"
	''' <summary>
	''' Source of the test-strain data. Its code and matrix text are read through clsCommonFunction,
	''' and its ColumnDelimiter is stripped from each profile. It must be set before either public
	''' method runs.
	''' </summary>
	Private mvarFileProperty As clsFileProperty
	''' <summary>
	''' Source of the population-strain data, read the same way. Line i of its matrix is read
	''' together with line i of the test matrix, so it needs at least as many lines.
	''' </summary>
	Private mvarFilePropertyTo As clsFileProperty

	Private Enum eDissimilarity
		SimpleMismatch = 0
		JaccardDissimilarity = 1
		DiceDissimilarity = 2
	End Enum
	''' <summary>
	''' While setComponent's first loop runs, each of these fields is a running sum of one index
	''' over the matrix lines. After the loop it is divided by the line count and becomes the mean
	''' that the matching property returns.
	''' </summary>
	Private mvardNABAverage As Double
	Private mvardGSTAverage As Double
	Private mvardGST_ObdefenAverage As Double
	Private mvardKLAverage As Double
	Private mvardRABAverage As Double
	Private mvardDAD_SimpleAverage As Double
	Private mvardDAD_JaccardAverage As Double
	Private mvardDAD_DiceAverage As Double
	Private mvardKB_SimpleAverage As Double
	Private mvardKB_JaccardAverage As Double
	Private mvardKB_DiceAverage As Double

	''' <summary>
	''' During the second loop these hold sums of squared deviations from the means. Afterwards each
	''' becomes sqrt(sum / (n·(n−1))), the standard error of the mean, which the SD properties
	''' return.
	''' </summary>
	Private mvardNABSD As Double
	Private mvardGSTSD As Double
	Private mvardGST_ObdefenSD As Double
	Private mvardKLSD As Double
	Private mvardRABSD As Double
	Private mvardDAD_SimpleSD As Double
	Private mvardDAD_JaccardSD As Double
	Private mvardDAD_DiceSD As Double
	Private mvardKB_SimpleSD As Double
	Private mvardKB_JaccardSD As Double
	Private mvardKB_DiceSD As Double

	Private mvardKWDU_SimpleAverage As Double, mvardKWDU_JaccardAverage As Double, mvardKWDU_DiceAverage As Double
	Private mvardKWGU_SimpleAverage As Double, mvardKWGU_JaccardAverage As Double, mvardKWGU_DiceAverage As Double

	Private mvardKWDU_SimpleSD As Double, mvardKWDU_JaccardSD As Double, mvardKWDU_DiceSD As Double
	Private mvardKWGU_SimpleSD As Double, mvardKWGU_JaccardSD As Double, mvardKWGU_DiceSD As Double

	Private mvarDUsiAverage As Double
	Private mvarDUshAverage As Double
	Private mvarGUsiAverage As Double
	Private mvarGUshAverage As Double

	Private mvarDUsi_SD As Double
	Private mvarDUsh_SD As Double
	Private mvarGUsi_SD As Double
	Private mvarGUsh_SD As Double

	Private mvarDifAssigmentProblem_SimpleAverage As Double
	Private mvarDifAssigmentProblem_JaccardAverage As Double
	Private mvarDifAssigmentProblem_DiceAverage As Double

	Private mvarDifAssigmentProblem_SimpleSD As Double
	Private mvarDifAssigmentProblem_JaccardSD As Double
	Private mvarDifAssigmentProblem_DiceSD As Double

	''' <summary>
	''' Per-position results of getArrComparisonVirulanceFreguencies. They are sized from the first
	''' profile on the first matrix line and rounded to three decimals at the end.
	''' </summary>
	Private mvarArrComparisonVirulanceFreguenciesAverage() As Double
	Private mvarArrComparisonVirulanceFreguenciesSD() As Double

	''' <summary>
	''' DateTime tick count from which the elapsed minutes in the status text are measured. If it is
	''' left at zero, the shown time counts from tick zero.
	''' </summary>
	Private mvarstartTimeSevice As Long
#End Region

#Region "properties"


	''' <summary>
	''' Like every index property here, this returns the mean once getIndexs has finished. After an
	''' abort in the first pass it returns a partial running sum, and its setter changes the value
	''' the next run starts adding onto.
	''' </summary>
	Public Property DifAssigmentProblem_Simple As Double
		Get
			Return mvarDifAssigmentProblem_SimpleAverage
		End Get
		Set(ByVal value As Double)
			mvarDifAssigmentProblem_SimpleAverage = value
		End Set
	End Property


	Public Property DifAssigmentProblem_Jaccard As Double
		Get
			Return mvarDifAssigmentProblem_JaccardAverage
		End Get
		Set(ByVal value As Double)
			mvarDifAssigmentProblem_JaccardAverage = value
		End Set
	End Property

	Public Property DifAssigmentProblem_Dice As Double
		Get
			Return mvarDifAssigmentProblem_DiceAverage
		End Get
		Set(ByVal value As Double)
			mvarDifAssigmentProblem_DiceAverage = value
		End Set
	End Property

	''' <summary>
	''' The SD properties hold zero before the second pass and a partial squared-deviation sum if
	''' the run aborts inside it. They hold the standard error only after getIndexs completes.
	''' </summary>
	Public Property DifAssigmentProblem_SimpleSD As Double
		Get
			Return mvarDifAssigmentProblem_SimpleSD
		End Get
		Set(ByVal value As Double)
			mvarDifAssigmentProblem_SimpleSD = value
		End Set
	End Property


	Public Property DifAssigmentProblem_JaccardSD As Double
		Get
			Return mvarDifAssigmentProblem_JaccardSD
		End Get
		Set(ByVal value As Double)
			mvarDifAssigmentProblem_JaccardSD = value
		End Set
	End Property

	Public Property DifAssigmentProblem_DiceSD As Double
		Get
			Return mvarDifAssigmentProblem_DiceSD
		End Get
		Set(ByVal value As Double)
			mvarDifAssigmentProblem_DiceSD = value
		End Set
	End Property

	Public Property DUsh As Double
		Get
			Return mvarDUshAverage
		End Get
		Set(ByVal value As Double)
			mvarDUshAverage = value
		End Set
	End Property

	Public Property GUsh As Double
		Get
			Return mvarGUshAverage
		End Get
		Set(ByVal value As Double)
			mvarGUshAverage = value
		End Set
	End Property

	Public Property DUsi As Double
		Get
			Return mvarDUsiAverage
		End Get
		Set(ByVal value As Double)
			mvarDUsiAverage = value
		End Set
	End Property

	Public Property GUsi As Double
		Get
			Return mvarGUsiAverage
		End Get
		Set(ByVal value As Double)
			mvarGUsiAverage = value
		End Set
	End Property

	Public Property DUshSD As Double
		Get
			Return mvarDUsh_SD
		End Get
		Set(ByVal value As Double)
			mvarDUsh_SD = value
		End Set
	End Property

	Public Property GUshSD As Double
		Get
			Return mvarGUsh_SD
		End Get
		Set(ByVal value As Double)
			mvarGUsh_SD = value
		End Set
	End Property

	Public Property DUsiSD As Double
		Get
			Return mvarDUsi_SD
		End Get
		Set(ByVal value As Double)
			mvarDUsi_SD = value
		End Set
	End Property

	Public Property GUsiSD As Double
		Get
			Return mvarGUsi_SD
		End Get
		Set(ByVal value As Double)
			mvarGUsi_SD = value
		End Set
	End Property

	Public Property KWDUSimple As Double
		Get
			Return mvardKWDU_SimpleAverage
		End Get
		Set(ByVal value As Double)
			mvardKWDU_SimpleAverage = value
		End Set
	End Property

	Public Property KWDUJaccard As Double
		Get
			Return mvardKWDU_JaccardAverage
		End Get
		Set(ByVal value As Double)
			mvardKWDU_JaccardAverage = value
		End Set
	End Property

	Public Property KWDUDice As Double
		Get
			Return mvardKWDU_DiceAverage
		End Get
		Set(ByVal value As Double)
			mvardKWDU_DiceAverage = value
		End Set
	End Property

	Public Property KWGUSimple As Double
		Get
			Return mvardKWGU_SimpleAverage
		End Get
		Set(ByVal value As Double)
			mvardKWGU_SimpleAverage = value
		End Set
	End Property

	Public Property KWGUJaccard As Double
		Get
			Return mvardKWGU_JaccardAverage
		End Get
		Set(ByVal value As Double)
			mvardKWGU_JaccardAverage = value
		End Set
	End Property

	Public Property KWGUDice As Double
		Get
			Return mvardKWGU_DiceAverage
		End Get
		Set(ByVal value As Double)
			mvardKWGU_DiceAverage = value
		End Set
	End Property

	Public Property KWDUSimpleSD As Double
		Get
			Return mvardKWDU_SimpleSD
		End Get
		Set(ByVal value As Double)
			mvardKWDU_SimpleSD = value
		End Set
	End Property

	Public Property KWDUJaccardSD As Double
		Get
			Return mvardKWDU_JaccardSD
		End Get
		Set(ByVal value As Double)
			mvardKWDU_JaccardSD = value
		End Set
	End Property

	Public Property KWDUDiceSD As Double
		Get
			Return mvardKWDU_DiceSD
		End Get
		Set(ByVal value As Double)
			mvardKWDU_DiceSD = value
		End Set
	End Property

	Public Property KWGUSimpleSD As Double
		Get
			Return mvardKWGU_SimpleSD
		End Get
		Set(ByVal value As Double)
			mvardKWGU_SimpleSD = value
		End Set
	End Property

	Public Property KWGUJaccardSD As Double
		Get
			Return mvardKWGU_JaccardSD
		End Get
		Set(ByVal value As Double)
			mvardKWGU_JaccardSD = value
		End Set
	End Property

	Public Property KWGUDiceSD As Double
		Get
			Return mvardKWGU_DiceSD
		End Get
		Set(ByVal value As Double)
			mvardKWGU_DiceSD = value
		End Set
	End Property

	Public Property startTimeSevice As Long
		Get
			Return mvarstartTimeSevice
		End Get
		Set(ByVal value As Long)
			mvarstartTimeSevice = value
		End Set
	End Property

	''' <summary>
	''' Typed as Array but backed by a Double array, so any value assigned must convert to Double().
	''' The getter returns the array object itself, so changes made through it alter the stored
	''' results.
	''' </summary>
	Public Property ArrComparisonVirulanceFreguenciesSD As Array
		Get
			Return mvarArrComparisonVirulanceFreguenciesSD
		End Get
		Set(ByVal Value As Array)
			mvarArrComparisonVirulanceFreguenciesSD = Value
		End Set
	End Property

	Public Property ArrComparisonVirulanceFreguenciesAverage As Array
		Get
			Return mvarArrComparisonVirulanceFreguenciesAverage
		End Get
		Set(ByVal Value As Array)
			mvarArrComparisonVirulanceFreguenciesAverage = Value
		End Set
	End Property

	Public Property KBDice As Double
		Get
			Return mvardKB_DiceAverage
		End Get
		Set(ByVal value As Double)
			mvardKB_DiceAverage = value
		End Set
	End Property

	Public Property KBJaccard As Double
		Get
			Return mvardKB_JaccardAverage
		End Get
		Set(ByVal value As Double)
			mvardKB_JaccardAverage = value
		End Set
	End Property

	Public Property KBSimple As Double
		Get
			Return mvardKB_SimpleAverage
		End Get
		Set(ByVal value As Double)
			mvardKB_SimpleAverage = value
		End Set
	End Property

	Public Property DADSimple As Double
		Get
			Return mvardDAD_SimpleAverage
		End Get
		Set(ByVal value As Double)
			mvardDAD_SimpleAverage = value
		End Set
	End Property

	Public Property DADJaccard As Double
		Get
			Return mvardDAD_JaccardAverage
		End Get
		Set(ByVal value As Double)
			mvardDAD_JaccardAverage = value
		End Set
	End Property

	Public Property DADDice As Double
		Get
			Return mvardDAD_DiceAverage
		End Get
		Set(ByVal value As Double)
			mvardDAD_DiceAverage = value
		End Set
	End Property

	Public Property NAB As Double
		Get
			Return mvardNABAverage
		End Get
		Set(ByVal value As Double)
			mvardNABAverage = value
		End Set
	End Property

	Public Property GST As Double
		Get
			Return mvardGSTAverage
		End Get
		Set(ByVal value As Double)
			mvardGSTAverage = value
		End Set
	End Property

	Public Property GST_Obdefen As Double
		Get
			Return mvardGST_ObdefenAverage
		End Get
		Set(ByVal value As Double)
			mvardGST_ObdefenAverage = value
		End Set
	End Property

	Public Property KL As Double
		Get
			Return mvardKLAverage
		End Get
		Set(ByVal value As Double)
			mvardKLAverage = value
		End Set
	End Property

	Public Property RAB As Double
		Get
			Return mvardRABAverage
		End Get
		Set(ByVal value As Double)
			mvardRABAverage = value
		End Set
	End Property

	''' <summary>
	''' The second pass of getArrComparisonVirulanceFreguencies reads ColumnDelimiter through this
	''' property, and the first pass reads it through the field; both refer to the same object.
	''' </summary>
	Public Property cFileProperty() As clsFileProperty
		Get
			Return mvarFileProperty
		End Get
		Set(ByVal value As clsFileProperty)
			mvarFileProperty = value
		End Set
	End Property

	Public Property cFilePropertyTo() As clsFileProperty
		Get
			Return mvarFilePropertyTo
		End Get
		Set(ByVal value As clsFileProperty)
			mvarFilePropertyTo = value
		End Set
	End Property
	Public Property KBDiceSD As Double
		Get
			Return mvardKB_DiceSD
		End Get
		Set(ByVal value As Double)
			mvardKB_DiceSD = value
		End Set
	End Property

	Public Property KBJaccardSD As Double
		Get
			Return mvardKB_JaccardSD
		End Get
		Set(ByVal value As Double)
			mvardKB_JaccardSD = value
		End Set
	End Property

	Public Property KBSimpleSD As Double
		Get
			Return mvardKB_SimpleSD
		End Get
		Set(ByVal value As Double)
			mvardKB_SimpleSD = value
		End Set
	End Property

	Public Property DADSimpleSD As Double
		Get
			Return mvardDAD_SimpleSD
		End Get
		Set(ByVal value As Double)
			mvardDAD_SimpleSD = value
		End Set
	End Property

	Public Property DADJaccardSD As Double
		Get
			Return mvardDAD_JaccardSD
		End Get
		Set(ByVal value As Double)
			mvardDAD_JaccardSD = value
		End Set
	End Property

	Public Property DADDiceSD As Double
		Get
			Return mvardDAD_DiceSD
		End Get
		Set(ByVal value As Double)
			mvardDAD_DiceSD = value
		End Set
	End Property

	Public Property NABSD As Double
		Get
			Return mvardNABSD
		End Get
		Set(ByVal value As Double)
			mvardNABSD = value
		End Set
	End Property

	Public Property GSTSD As Double
		Get
			Return mvardGSTSD
		End Get
		Set(ByVal value As Double)
			mvardGSTSD = value
		End Set
	End Property

	Public Property GST_ObdefenSD As Double
		Get
			Return mvardGST_ObdefenSD
		End Get
		Set(ByVal value As Double)
			mvardGST_ObdefenSD = value
		End Set
	End Property

	Public Property KLSD As Double
		Get
			Return mvardKLSD
		End Get
		Set(ByVal value As Double)
			mvardKLSD = value
		End Set
	End Property

	Public Property RABSD As Double
		Get
			Return mvardRABSD
		End Get
		Set(ByVal value As Double)
			mvardRABSD = value
		End Set
	End Property
#End Region

	''' <summary>
	''' Public entry point. The three flags go unchanged to every
	''' clsBetweenPopulationDiversity.getIndexs call, and all results are left in this object's
	''' fields for the properties to read.
	''' </summary>
	Public Sub getIndexs(ByRef psbp As Object, ByVal bSimple As Boolean, ByVal bJaccard As Boolean, ByVal bDice As Boolean, ByVal callback As Object)
		Call setComponent(psbp, bSimple, bJaccard, bDice, callback)
	End Sub

	''' <summary>
	''' psbp must expose Panels with items 0 and 1. callback must expose Begin, SetText, StepTo and
	''' IsAborting; all of these are called late-bound. The accumulator fields are not reset here,
	''' so each run adds onto what they already hold, which is zero on a new instance.
	''' </summary>
	Private Sub setComponent(ByRef psbp As Object, ByVal bSimple As Boolean, ByVal bJaccard As Boolean, ByVal bDice As Boolean, ByVal callback As Object) 'psbp progress bar property
		Dim i As Integer
		Dim j As Integer
		Dim nNoOfFullRef As Long
		Dim sFileName As String
		Dim arrColumns() As String = Nothing
		Dim arrRows() As String
		Dim arrColumnsTo() As String = Nothing
		Dim arrRowsTo() As String
		Dim arrLinesCode() As String
		Dim arrLinesCodeTo() As String
		Dim arrLinesMatrix() As String
		Dim arrLinesMatrixTo() As String
		Dim clCommonFunction As New clsCommonFunction
		Dim clpopulationBetweenDiversty As clsBetweenPopulationDiversity
		Dim arrpopulationBetweenDiversty() As clsBetweenPopulationDiversity
		' Panels 0 and 1 are passed to setPanels in this order on every line of both passes; panel
		' 1 is set to zero first.
		Dim pbpTo As Object = psbp.Panels.Item(0)
		Dim pbpFrom As Object = psbp.Panels.Item(1)
		pbpFrom.Value = 0
		Dim sStatusText As String
		Dim tsElapsed As TimeSpan
		With clCommonFunction
			' Each element of a split is one line of text. An empty string still gives one
			' element, so the line count below is never zero.
			arrLinesCode = Split(.getDataCode(mvarFileProperty), vbNewLine)
			arrLinesCodeTo = Split(.getDataCode(mvarFilePropertyTo), vbNewLine)
			arrLinesMatrix = Split(.getDataMatrix(mvarFileProperty), vbNewLine)
			arrLinesMatrixTo = Split(.getDataMatrix(mvarFilePropertyTo), vbNewLine)
		End With
		' n is the test matrix's line count and drives both passes and every divisor. For example,
		' n = 3 divides the sums by 3 and the squared sums by 3·2 = 6.
		nNoOfFullRef = arrLinesMatrix.Length
		' The upper bound is n, so the array has n+1 slots; only slots 0 to n−1 are filled and
		' read.
		ReDim Preserve arrpopulationBetweenDiversty(nNoOfFullRef)
		' Label for the progress panels, with the population file name first, e.g. "B+A".
		sFileName = mvarFilePropertyTo.FileName + "+" + mvarFileProperty.FileName
		clpopulationBetweenDiversty = New clsBetweenPopulationDiversity


		' Sets the callback's range for the first pass; StepTo(i) is sent after each line.
		callback.Begin(0, nNoOfFullRef)
		For i = 0 To nNoOfFullRef - 1
			With clCommonFunction
				' The current line is passed as a 1-based number, with n−1 as the upper value.
				.setPanels(i + 1, sFileName, nNoOfFullRef - 1, pbpTo, pbpFrom)
			End With
			' Each matrix line is a comma-separated list of row numbers into the code lines. Each
			' entry is converted implicitly to an index, so a non-numeric or out-of-range entry
			' throws.
			arrRows = Split(arrLinesMatrix(i), ",") 'All the rows for the test strain
			arrRowsTo = Split(arrLinesMatrixTo(i), ",") 'All the rows for the population strain
			For j = 0 To arrRows.Length - 1
				' Resized at the first entry of each line so that arrColumns matches this line's
				' entry count; every slot is then overwritten.
				If j = 0 Then ReDim Preserve arrColumns(arrRows.Length - 1)
				arrColumns(j) = arrLinesCode(arrRows(j))
			Next
			' Drops everything up to and including the first comma of a code line, removes the
			' column delimiter and trims. With ";" as delimiter, "s1,1;0;1" becomes "101". A line
			' with no comma gives IndexOf −1, so the whole line is kept.
			For j = 0 To arrColumns.GetLength(0) - 1
				arrColumns(j) = arrColumns(j).Substring(arrColumns(j).IndexOf(",") + 1)
				arrColumns(j) = arrColumns(j).Replace(mvarFileProperty.ColumnDelimiter, "").Trim
			Next
			' The population side is built the same way, from line i of its own matrix and with
			' its own delimiter.
			For j = 0 To arrRowsTo.Length - 1
				If j = 0 Then ReDim Preserve arrColumnsTo(arrRowsTo.Length - 1)
				arrColumnsTo(j) = arrLinesCodeTo(arrRowsTo(j))
			Next
			For j = 0 To arrColumnsTo.GetLength(0) - 1
				arrColumnsTo(j) = arrColumnsTo(j).Substring(arrColumnsTo(j).IndexOf(",") + 1)
				arrColumnsTo(j) = arrColumnsTo(j).Replace(mvarFilePropertyTo.ColumnDelimiter, "").Trim
			Next

			' A fresh instance is created for each line so that no result carries over, and all
			' its result properties are zeroed before the call.
			clpopulationBetweenDiversty = New clsBetweenPopulationDiversity
			With clpopulationBetweenDiversty
				.NAB = 0
				.GST = 0
				.GST_Obdefen = 0
				.KL = 0
				.RAB = 0

				.KWDUSimple = 0
				.KWGUSimple = 0
				.KWDUJaccard = 0
				.KWGUJaccard = 0
				.KWDUDice = 0
				.KWGUDice = 0
				.DADSimple = 0
				.DADJaccard = 0
				.DADDice = 0
				.KBSimple = 0
				.KBJaccard = 0
				.KBDice = 0

				.DUsi = 0
				.DUsh = 0
				.GUsi = 0
				.GUsh = 0
				.DifAssigmentProblem_Simple = 0
				.DifAssigmentProblem_Jaccard = 0
				.DifAssigmentProblem_Dice = 0
				.cFileProperty = mvarFileProperty
				.cFilePropertyTo = mvarFilePropertyTo
				' Each name carries the line index as a suffix, e.g. "A" & 4 gives "A4".
				.FileName = mvarFileProperty.FileName & i
				.FileNameTo = mvarFilePropertyTo.FileName & i
				.ObdefenIndex = True
				' Computes every index for this pair of profile sets. The sums below read its
				' results right after, so this call must come first.
				.getIndexs(arrColumns, arrColumnsTo, bSimple, bJaccard, bDice)

				'Average Calculations
				mvardNABAverage = mvardNABAverage + .NAB
				' Each of this line's index values is added to its running sum.
				mvardGSTAverage = mvardGSTAverage + .GST
				mvardGST_ObdefenAverage = mvardGST_ObdefenAverage + .GST_Obdefen
				mvardKLAverage = mvardKLAverage + .KL
				mvardRABAverage = mvardRABAverage + .RAB
				mvardDAD_SimpleAverage = mvardDAD_SimpleAverage + .DADSimple
				mvardDAD_JaccardAverage = mvardDAD_JaccardAverage + .DADJaccard
				mvardDAD_DiceAverage = mvardDAD_DiceAverage + .DADDice
				mvardKB_SimpleAverage = mvardKB_SimpleAverage + .KBSimple
				mvardKB_JaccardAverage = mvardKB_JaccardAverage + .KBJaccard
				mvardKB_DiceAverage = mvardKB_DiceAverage + .KBDice
				mvardKWDU_SimpleAverage = mvardKWDU_SimpleAverage + .KWDUSimple
				mvardKWDU_JaccardAverage = mvardKWDU_JaccardAverage + .KWDUJaccard
				mvardKWDU_DiceAverage = mvardKWDU_DiceAverage + .KWDUDice
				mvardKWGU_SimpleAverage = mvardKWGU_SimpleAverage + .KWGUSimple
				mvardKWGU_JaccardAverage = mvardKWGU_JaccardAverage + .KWGUJaccard
				mvardKWGU_DiceAverage = mvardKWGU_DiceAverage + .KWGUDice

				mvarDUsiAverage = mvarDUsiAverage + .DUsi
				mvarGUsiAverage = mvarGUsiAverage + .GUsi
				mvarDUshAverage = mvarDUshAverage + .DUsh
				mvarGUshAverage = mvarGUshAverage + .GUsh

				mvarDifAssigmentProblem_SimpleAverage = mvarDifAssigmentProblem_SimpleAverage + .DifAssigmentProblem_Simple
				mvarDifAssigmentProblem_JaccardAverage = mvarDifAssigmentProblem_JaccardAverage + .DifAssigmentProblem_Jaccard
				mvarDifAssigmentProblem_DiceAverage = mvarDifAssigmentProblem_DiceAverage + .DifAssigmentProblem_Dice

				' The instance is kept so the second pass can read the per-line values again once
				' the means are final.
				arrpopulationBetweenDiversty(i) = clpopulationBetweenDiversty
			End With
			' Elapsed minutes come from Now.Ticks minus the start ticks, shown with two decimals;
			' 1,800,000,000 ticks shows "3.00". The pieces are joined before Format, so only {0}
			' is replaced, with i.
			sStatusText = String.Format("Average  " + "Total time: " + (New TimeSpan(System.DateTime.Now.Ticks - mvarstartTimeSevice)).TotalMinutes.ToString("0.00") + " min." + "  Performing op: {0}", i)
			callback.SetText(sStatusText, mvarFilePropertyTo.FileName.ToString, mvarFileProperty.FileName.ToString)
			callback.StepTo(i)
			' An abort leaves the whole method between lines, so the fields stay partial sums and
			' are never divided.
			If callback.IsAborting Then Exit Sub
		Next
		' The division happens only after the full loop, turning each sum into the mean. For
		' example, NAB values 0.2, 0.4 and 0.6 sum to 1.2 and give 0.4.
		mvardNABAverage = mvardNABAverage / nNoOfFullRef
		mvardGSTAverage = mvardGSTAverage / nNoOfFullRef
		mvardGST_ObdefenAverage = mvardGST_ObdefenAverage / nNoOfFullRef
		mvardKLAverage = mvardKLAverage / nNoOfFullRef
		mvardRABAverage = mvardRABAverage / nNoOfFullRef
		mvardDAD_SimpleAverage = mvardDAD_SimpleAverage / nNoOfFullRef
		mvardDAD_JaccardAverage = mvardDAD_JaccardAverage / nNoOfFullRef
		mvardDAD_DiceAverage = mvardDAD_DiceAverage / nNoOfFullRef
		mvardKB_SimpleAverage = mvardKB_SimpleAverage / nNoOfFullRef
		mvardKB_JaccardAverage = mvardKB_JaccardAverage / nNoOfFullRef
		mvardKB_DiceAverage = mvardKB_DiceAverage / nNoOfFullRef
		mvardKWDU_SimpleAverage = mvardKWDU_SimpleAverage / nNoOfFullRef
		mvardKWDU_JaccardAverage = mvardKWDU_JaccardAverage / nNoOfFullRef
		mvardKWDU_DiceAverage = mvardKWDU_DiceAverage / nNoOfFullRef
		mvardKWGU_SimpleAverage = mvardKWGU_SimpleAverage / nNoOfFullRef
		mvardKWGU_JaccardAverage = mvardKWGU_JaccardAverage / nNoOfFullRef
		mvardKWGU_DiceAverage = mvardKWGU_DiceAverage / nNoOfFullRef
		mvarDUsiAverage = mvarDUsiAverage / nNoOfFullRef
		mvarGUsiAverage = mvarGUsiAverage / nNoOfFullRef
		mvarDUshAverage = mvarDUshAverage / nNoOfFullRef
		mvarGUshAverage = mvarGUshAverage / nNoOfFullRef

		mvarDifAssigmentProblem_SimpleAverage = mvarDifAssigmentProblem_SimpleAverage / nNoOfFullRef
		mvarDifAssigmentProblem_JaccardAverage = mvarDifAssigmentProblem_JaccardAverage / nNoOfFullRef
		mvarDifAssigmentProblem_DiceAverage = mvarDifAssigmentProblem_DiceAverage / nNoOfFullRef

		' The second pass needs the final means, so it cannot be merged into the first loop; it
		' restarts the callback's range.
		callback.Begin(0, nNoOfFullRef)
		For i = 0 To nNoOfFullRef - 1
			sFileName = mvarFilePropertyTo.FileName + "+" + mvarFileProperty.FileName
			With clCommonFunction
				.setPanels(i + 1, sFileName, nNoOfFullRef - 1, pbpTo, pbpFrom)
			End With
			' Reads the stored instance for line i. With NAB values 0.2, 0.4, 0.6 and mean 0.4, it
			' adds 0.04, 0 and 0.04, for a total of 0.08.
			With arrpopulationBetweenDiversty(i)
				mvardNABSD = mvardNABSD + (.NAB - mvardNABAverage) ^ 2
				mvardGSTSD = mvardGSTSD + (.GST - mvardGSTAverage) ^ 2
				mvardGST_ObdefenSD = mvardGST_ObdefenSD + (.GST_Obdefen - mvardGST_ObdefenAverage) ^ 2
				mvardKLSD = mvardKLSD + (.KL - mvardKLAverage) ^ 2
				mvardRABSD = mvardRABSD + (.RAB - mvardRABAverage) ^ 2
				mvardDAD_SimpleSD = mvardDAD_SimpleSD + (.DADSimple - mvardDAD_SimpleAverage) ^ 2
				mvardDAD_JaccardSD = mvardDAD_JaccardSD + (.DADJaccard - mvardDAD_JaccardAverage) ^ 2
				mvardDAD_DiceSD = mvardDAD_DiceSD + (.DADDice - mvardDAD_DiceAverage) ^ 2
				mvardKB_SimpleSD = mvardKB_SimpleSD + (.KBSimple - mvardKB_SimpleAverage) ^ 2
				mvardKB_JaccardSD = mvardKB_JaccardSD + (.KBJaccard - mvardKB_JaccardAverage) ^ 2
				mvardKB_DiceSD = mvardKB_DiceSD + (.KBDice - mvardKB_DiceAverage) ^ 2

				mvardKWDU_SimpleSD = mvardKWDU_SimpleSD + (.KWDUSimple - mvardKWDU_SimpleAverage) ^ 2
				mvardKWDU_JaccardSD = mvardKWDU_JaccardSD + (.KWDUJaccard - mvardKWDU_JaccardAverage) ^ 2
				mvardKWDU_DiceSD = mvardKWDU_DiceSD + (.KWDUDice - mvardKWDU_DiceAverage) ^ 2
				mvardKWGU_SimpleSD = mvardKWGU_SimpleSD + (.KWGUSimple - mvardKWGU_SimpleAverage) ^ 2
				mvardKWGU_JaccardSD = mvardKWGU_JaccardSD + (.KWGUJaccard - mvardKWGU_JaccardAverage) ^ 2
				mvardKWGU_DiceSD = mvardKWGU_DiceSD + (.KWGUDice - mvardKWGU_DiceAverage) ^ 2

				mvarDUsi_SD = mvarDUsi_SD + (.DUsi - mvarDUsiAverage) ^ 2
				mvarDUsh_SD = mvarDUsh_SD + (.DUsh - mvarDUshAverage) ^ 2
				mvarGUsi_SD = mvarGUsi_SD + (.GUsi - mvarGUsiAverage) ^ 2
				mvarGUsh_SD = mvarGUsh_SD + (.GUsh - mvarGUshAverage) ^ 2

				mvarDifAssigmentProblem_SimpleSD = mvarDifAssigmentProblem_SimpleSD + (.DifAssigmentProblem_Simple - mvarDifAssigmentProblem_SimpleAverage) ^ 2
				mvarDifAssigmentProblem_JaccardSD = mvarDifAssigmentProblem_JaccardSD + (.DifAssigmentProblem_Jaccard - mvarDifAssigmentProblem_JaccardAverage) ^ 2
				mvarDifAssigmentProblem_DiceSD = mvarDifAssigmentProblem_DiceSD + (.DifAssigmentProblem_Dice - mvarDifAssigmentProblem_DiceAverage) ^ 2
			End With
			' Same status text as in the first pass, but with an "SE" prefix.
			sStatusText = String.Format("SE  " + "Total time: " + (New TimeSpan(System.DateTime.Now.Ticks - mvarstartTimeSevice)).TotalMinutes.ToString("0.00") + " min." + "  Performing op: {0}", i)
			callback.SetText(sStatusText, mvarFilePropertyTo.FileName.ToString, mvarFileProperty.FileName.ToString)
			callback.StepTo(i)
			' An abort here leaves the averages final but the SD fields as partial squared sums.
			If callback.IsAborting Then Exit Sub
		Next
		' Standard error of the mean: for the example, sqrt(0.08 / (3·2)) ≈ 0.115. With n = 1 the
		' divisor is 0 and each result becomes NaN (0/0).
		mvardNABSD = Math.Sqrt(mvardNABSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardGSTSD = Math.Sqrt(mvardGSTSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardGST_ObdefenSD = Math.Sqrt(mvardGST_ObdefenSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardKLSD = Math.Sqrt(mvardKLSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardRABSD = Math.Sqrt(mvardRABSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardDAD_SimpleSD = Math.Sqrt(mvardDAD_SimpleSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardDAD_JaccardSD = Math.Sqrt(mvardDAD_JaccardSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardDAD_DiceSD = Math.Sqrt(mvardDAD_DiceSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardKB_SimpleSD = Math.Sqrt(mvardKB_SimpleSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardKB_JaccardSD = Math.Sqrt(mvardKB_JaccardSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardKB_DiceSD = Math.Sqrt(mvardKB_DiceSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardKWDU_SimpleSD = Math.Sqrt(mvardKWDU_SimpleSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardKWDU_JaccardSD = Math.Sqrt(mvardKWDU_JaccardSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardKWDU_DiceSD = Math.Sqrt(mvardKWDU_DiceSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardKWGU_SimpleSD = Math.Sqrt(mvardKWGU_SimpleSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardKWGU_JaccardSD = Math.Sqrt(mvardKWGU_JaccardSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvardKWGU_DiceSD = Math.Sqrt(mvardKWGU_DiceSD / (nNoOfFullRef * (nNoOfFullRef - 1)))

		mvarDUsi_SD = Math.Sqrt(mvarDUsi_SD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvarDUsh_SD = Math.Sqrt(mvarDUsh_SD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvarGUsi_SD = Math.Sqrt(mvarGUsi_SD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvarGUsh_SD = Math.Sqrt(mvarGUsh_SD / (nNoOfFullRef * (nNoOfFullRef - 1)))

		mvarDifAssigmentProblem_SimpleSD = Math.Sqrt(mvarDifAssigmentProblem_SimpleSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvarDifAssigmentProblem_JaccardSD = Math.Sqrt(mvarDifAssigmentProblem_JaccardSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
		mvarDifAssigmentProblem_DiceSD = Math.Sqrt(mvarDifAssigmentProblem_DiceSD / (nNoOfFullRef * (nNoOfFullRef - 1)))
	End Sub

	''' <summary>
	''' Works on the test data only. For each matrix line it takes the profiles named there and
	''' finds the mean digit value at each position, then averages those per-line values over all
	''' lines and gives their standard error. Unlike getIndexs, the result arrays are created anew
	''' on each call.
	''' </summary>
	Public Sub getArrComparisonVirulanceFreguencies()
		Dim i As Integer
		Dim j As Integer
		Dim k As Integer
		Dim nNoOfFullRef As Long
		Dim arrColumns() As String = Nothing
		Dim arrRows() As String
		Dim arrLinesCode() As String
		Dim arrLinesMatrix() As String
		Dim clCommonFunction As New clsCommonFunction
		Dim AverageSum() As String
		With clCommonFunction
			arrLinesCode = Split(.getDataCode(mvarFileProperty), vbNewLine)
			arrLinesMatrix = Split(.getDataMatrix(mvarFileProperty), vbNewLine)
		End With
		' n counts the test matrix's lines; the same split rules apply as in setComponent.
		nNoOfFullRef = arrLinesMatrix.Length
		For i = 0 To nNoOfFullRef - 1
			arrRows = Split(arrLinesMatrix(i), ",") 'All the rows for the test strain
			For j = 0 To arrRows.Length - 1
				If j = 0 Then ReDim Preserve arrColumns(arrRows.Length - 1)
				arrColumns(j) = arrLinesCode(arrRows(j))
			Next
			For j = 0 To arrColumns.GetLength(0) - 1
				arrColumns(j) = arrColumns(j).Substring(arrColumns(j).IndexOf(",") + 1)
				arrColumns(j) = arrColumns(j).Replace(mvarFileProperty.ColumnDelimiter, "").Trim
			Next
			' The per-line sums are sized from this line's first profile, so a longer profile on
			' the same line throws when AverageSum is indexed.
			ReDim AverageSum(arrColumns(0).Length - 1)
			' The result array is sized once, from the first line, so later lines must not have
			' longer profiles.
			If i = 0 Then ReDim mvarArrComparisonVirulanceFreguenciesAverage(arrColumns(0).Length - 1)
			For k = 0 To arrColumns.Length - 1
				For j = 0 To arrColumns(k).Length - 1
					' Val of each single character adds its digit value. For the profiles "101"
					' and "111" the sums are 2, 1, 2.
					AverageSum(j) += Val(arrColumns(k).Substring(j, 1)) 'sum collection
				Next
			Next
			For j = 0 To AverageSum.GetLength(0) - 1
				' Dividing by the profile count gives this line's per-position mean, here 1, 0.5
				' and 1, which is added to the running sum over lines.
				mvarArrComparisonVirulanceFreguenciesAverage(j) += AverageSum(j) / arrColumns.GetLength(0) 'sum collection
			Next
		Next
		For j = 0 To mvarArrComparisonVirulanceFreguenciesAverage.GetLength(0) - 1
			' Divides by the line count and rounds to three decimals through a formatted string
			' that is converted back to Double. Per-line values 1.0 and 0.5 over two lines give
			' 0.750.
			mvarArrComparisonVirulanceFreguenciesAverage(j) = (mvarArrComparisonVirulanceFreguenciesAverage(j) / nNoOfFullRef).ToString("0.000")
		Next
		'Second calculation for the SD
		arrLinesCode = Split(clCommonFunction.getDataCode(mvarFileProperty), vbNewLine)
		' The data are read again for the second pass, which needs the completed means from the
		' first.
		arrLinesMatrix = Split(clCommonFunction.getDataMatrix(mvarFileProperty), vbNewLine)
		nNoOfFullRef = arrLinesMatrix.Length
		For i = 0 To nNoOfFullRef - 1
			arrRows = Split(arrLinesMatrix(i), ",") 'All the rows for the test strain
			For j = 0 To arrRows.Length - 1
				If j = 0 Then ReDim Preserve arrColumns(arrRows.Length - 1)
				arrColumns(j) = arrLinesCode(arrRows(j))
			Next
			For j = 0 To arrColumns.GetLength(0) - 1
				arrColumns(j) = arrColumns(j).Substring(arrColumns(j).IndexOf(",") + 1)
				arrColumns(j) = arrColumns(j).Replace(cFileProperty.ColumnDelimiter, "").Trim
			Next
			ReDim AverageSum(arrColumns(0).Length - 1)
			' Created anew on the first line, so results from an earlier call are discarded.
			If i = 0 Then ReDim mvarArrComparisonVirulanceFreguenciesSD(arrColumns(0).Length - 1)
			For k = 0 To arrColumns.Length - 1
				For j = 0 To arrColumns(k).Length - 1
					' This pass counts only '1' characters, whereas the first pass summed digit
					' values; the two agree for profiles made of 0s and 1s.
					If arrColumns(k).Chars(j) = "1"c Then AverageSum(j) += 1 'sum collection
				Next
			Next
			For j = 0 To mvarArrComparisonVirulanceFreguenciesSD.Length - 1
				' Adds the squared distance of this line's share from the mean; a share of 0.5
				' against a mean of 0.75 adds 0.0625.
				mvarArrComparisonVirulanceFreguenciesSD(j) += ((AverageSum(j)) / arrColumns.GetLength(0) - mvarArrComparisonVirulanceFreguenciesAverage(j)) ^ 2
			Next
		Next
		For j = 0 To mvarArrComparisonVirulanceFreguenciesSD.Length - 1
			' Same standard error as in getIndexs, rounded to three decimals. Squared sums 0.0625
			' + 0.0625 over two lines give sqrt(0.125 / 2) = 0.25.
			mvarArrComparisonVirulanceFreguenciesSD(j) = Math.Sqrt(mvarArrComparisonVirulanceFreguenciesSD(j) / (nNoOfFullRef * (nNoOfFullRef - 1))).ToString("0.000")
		Next
	End Sub

End Class
