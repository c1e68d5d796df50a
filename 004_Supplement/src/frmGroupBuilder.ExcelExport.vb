' Exports the form's distance and diversity result grids to a new Excel workbook, and switches
' every one of those grids between square and non-square display. Excel is driven through
' late-bound COM automation, so all workbook and sheet variables are typed Object. The export runs
' in three passes: fetch sheets, name them, then fill them. Each pass repeats the same Simple,
' Jaccard and Dice checkbox tests, so the sheet variables for an unchecked coefficient stay
' Nothing and are never touched. Each grid is paired with its SD grid, both for export and for the
' square toggle.
Imports Microsoft.VisualBasic.ControlChars


Partial Public Class frmGroupBuilder
	Inherits System.Windows.Forms.Form
    
#Region "BUTTONS"
    ''' <summary>
    ''' Builds the workbook with one sheet per measure and leaves it open in a visible Excel window.
    ''' Sheets 1 to 4 and 20 to 23 are always filled. Sheets 5 to 19 belong to the three coefficient
    ''' checkboxes, and the sheets of an unchecked coefficient are created but neither named nor
    ''' filled here.
    ''' </summary>
    Private Sub cmdExcel_Click(sender As System.Object, e As System.EventArgs) Handles cmdExcel.Click
        ' The wait cursor is reset to the default only at the end of the handler.
        Cursor.Current = Cursors.WaitCursor
		Dim oExcel As New clsExcel
		Dim DataGrid(0) As DataGrid
		Dim DataGridSD(0) As DataGrid
		' Typed Object because every Excel member below is resolved at run time rather than
		' through a compiled interop reference.
		Dim oXL As Object
		Dim oWB As Object
		Dim oSheet1 As Object
		Dim oSheet2 As Object
		Dim oSheet3 As Object
		Dim oSheet4 As Object
		Dim oSheet5 As Object
		Dim oSheet6 As Object
		Dim oSheet7 As Object
		Dim oSheet8 As Object
		Dim oSheet9 As Object
		Dim oSheet10 As Object
		Dim oSheet11 As Object
		Dim oSheet12 As Object
		Dim oSheet13 As Object
		Dim oSheet14 As Object
		Dim oSheet15 As Object
		Dim oSheet16 As Object
		Dim oSheet17 As Object
		Dim oSheet18 As Object
		Dim oSheet19 As Object
		Dim oSheet20 As Object
		Dim oSheet21 As Object
		Dim oSheet22 As Object
		Dim oSheet23 As Object

		' Starts a new Excel instance from its ProgID, which needs Excel to be installed on the
		' machine.
		oXL = CreateObject("Excel.Application")
		oWB = oXL.Workbooks.Add
		' Sheets are later fetched up to index 23, so sheets are added until there are 23.
		Common.clsCommonFunction.setWorksheetsCount(oWB, 23)
		' Sheets 1 to 4 are used whatever the checkbox states are.
		oSheet1 = oWB.Worksheets.Item(1)
		oSheet2 = oWB.Worksheets.Item(2)
		oSheet3 = oWB.Worksheets.Item(3)
		oSheet4 = oWB.Worksheets.Item(4)

		' The three coefficients interleave on sheets 5 to 19. Measure k (0 to 4) of coefficient c
		' (Simple 0, Jaccard 1, Dice 2) is on sheet 5 + 3k + c. For example, Jaccard's fourth
		' measure is on 5 + 9 + 1 = 15, which is oSheet15.
		If ChkSimple.CheckState = CheckState.Checked Then
			oSheet5 = oWB.Worksheets.Item(5)
			oSheet8 = oWB.Worksheets.Item(8)
			oSheet11 = oWB.Worksheets.Item(11)
			oSheet14 = oWB.Worksheets.Item(14)
			oSheet17 = oWB.Worksheets.Item(17)
		End If

		If ChkJaccard.CheckState = CheckState.Checked Then
			oSheet6 = oWB.Worksheets.Item(6)
			oSheet9 = oWB.Worksheets.Item(9)
			oSheet12 = oWB.Worksheets.Item(12)
			oSheet15 = oWB.Worksheets.Item(15)
			oSheet18 = oWB.Worksheets.Item(18)
		End If

		If ChkDice.CheckState = CheckState.Checked Then
			oSheet7 = oWB.Worksheets.Item(7)
			oSheet10 = oWB.Worksheets.Item(10)
			oSheet13 = oWB.Worksheets.Item(13)
			oSheet16 = oWB.Worksheets.Item(16)
			oSheet19 = oWB.Worksheets.Item(19)
		End If
		oSheet20 = oWB.Worksheets.Item(3)
		oSheet4 = oWB.Worksheets.Item(4)
		' Sheets 20 to 23 are fetched unconditionally and receive the Simpson and Shannon grids
		' below.
		oSheet20 = oWB.Worksheets.Item(20)
		oSheet21 = oWB.Worksheets.Item(21)
		oSheet22 = oWB.Worksheets.Item(22)
		oSheet23 = oWB.Worksheets.Item(23)

		' Each title comes from the message lookup by path and code. Excel rejects a sheet name
		' that is longer than 31 characters, contains characters such as / or ?, or duplicates
		' another sheet's name, so the texts behind these codes must meet those limits.
		oSheet1.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111400", "M111400")
		oSheet2.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111410", "M111410")
		oSheet3.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111430", "M111430")
		oSheet4.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111440", "M111440")

		' This test must match the one used when fetching. Otherwise a Nothing sheet variable
		' would be renamed and the late-bound call would fail.
		If ChkSimple.CheckState = CheckState.Checked Then
			oSheet5.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111450", "M111450")
			oSheet8.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111480", "M111480")
			oSheet11.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111425", "M111425")
			oSheet14.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111418", "M111418")
			oSheet17.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350360", "M350360")
		End If

		If ChkJaccard.CheckState = CheckState.Checked Then
			oSheet6.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111460", "M111460")
			oSheet9.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111490", "M111490")
			oSheet12.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111426", "M111426")
			oSheet15.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111419", "M111419")
			oSheet18.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350370", "M350370")
		End If

		If ChkDice.CheckState = CheckState.Checked Then
			oSheet7.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111470", "M111470")
			oSheet10.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111500", "M111500")
			oSheet13.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111427", "M111427")
			oSheet16.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111420", "M111420")
			oSheet19.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350380", "M350380")
		End If
		oSheet20.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350390", "M350390")
		oSheet21.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350400", "M350400")
		oSheet22.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350410", "M350410")
		oSheet23.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350415", "M350415")

		' Every call passes a value grid, its standard-deviation grid and the target sheet. Call
		' order does not follow sheet order, so the sheet argument alone decides placement. For
		' example, DAD Simple goes to sheet 5 and Obdefen GstDU Simple to sheet 11.
		With oExcel
			.setDistanceParametersBetweenSamples(DataGridNei1972, DataGridNei1972SD, oSheet1)
			.setDistanceParametersBetweenSamples(DataGridNei1973, DataGridNei1973SD, oSheet2)
			' These sheet variables are only non-Nothing when the same checkbox was checked during
			' the fetch pass above.
			If ChkSimple.CheckState = CheckState.Checked Then
				.setDistanceParametersBetweenSamples(DataGridObdefenGstDUSimple, DataGridObdefenGstDUSimpleSD, oSheet11)
				.setDistanceParametersBetweenSamples(DataGridObdefenGstGUSimple, DataGridObdefenGstGUSimpleSD, oSheet14)
				.setDistanceParametersBetweenSamples(DataGridDADSimple, DataGridDADSimpleSD, oSheet5)
				.setDistanceParametersBetweenSamples(DataGridKBSimple, DataGridKBSimpleSD, oSheet8)
				.setDistanceParametersBetweenSamples(DataGridDiffAPSimple, DataGridDiffAPSimpleSD, oSheet17)
			End If
			If ChkJaccard.CheckState = CheckState.Checked Then
				.setDistanceParametersBetweenSamples(DataGridObdefenGstDUJaccard, DataGridObdefenGstDUJaccardSD, oSheet12)
				.setDistanceParametersBetweenSamples(DataGridObdefenGstGUJaccard, DataGridObdefenGstGUJaccardSD, oSheet15)
				.setDistanceParametersBetweenSamples(DataGridDADJaccard, DataGridDADJaccardSD, oSheet6)
				.setDistanceParametersBetweenSamples(DataGridKBJaccard, DataGridKBJaccardSD, oSheet9)
				.setDistanceParametersBetweenSamples(DataGridDiffAPJaccard, DataGridDiffAPJaccardSD, oSheet18)
			End If
			If ChkDice.CheckState = CheckState.Checked Then
				.setDistanceParametersBetweenSamples(DataGridObdefenGstDUDice, DataGridObdefenGstDUDiceSD, oSheet13)
				.setDistanceParametersBetweenSamples(DataGridObdefenGstGUDice, DataGridObdefenGstGUDiceSD, oSheet16)
				.setDistanceParametersBetweenSamples(DataGridDADDice, DataGridDADDiceSD, oSheet7)
				.setDistanceParametersBetweenSamples(DataGridKBDice, DataGridKBDiceSD, oSheet10)
				.setDistanceParametersBetweenSamples(DataGridDiffAPDice, DataGridDiffAPDiceSD, oSheet19)
			End If
			' Leonard lands on sheet 4 and Rogers on sheet 3, even though sheet 3's title was set
			' before sheet 4's.
			.setDistanceParametersBetweenSamples(DataGridObdefenLeonard, DataGridObdefenLeonardSD, oSheet4)
			.setDistanceParametersBetweenSamples(DataGridRogers, DataGridRogersSD, oSheet3)
			' Simpson and Shannon, each in DU and GU form, fill sheets 20 to 23 in that order.
			.setDistanceParametersBetweenSamples(DataGridSimpsonDU, DataGridSimpsonDUSD, oSheet20)
			.setDistanceParametersBetweenSamples(DataGridSimpsonGU, DataGridSimpsonGUSD, oSheet21)
			.setDistanceParametersBetweenSamples(DataGridShannonDU, DataGridShannonDUSD, oSheet22)
			.setDistanceParametersBetweenSamples(DataGridShannonGU, DataGridShannonGUSD, oSheet23)
		End With

		' Excel is not quit. Clearing the reference only drops this handler's hold, and the
		' workbook stays open for the user to inspect or save.
		oXL.Visible = True
		oXL = Nothing
        Cursor.Current = Cursors.Default
    End Sub
#End Region


#Region "CHECK BOX"
    ''' <summary>
    ''' Reapplies the square setting to all 46 grids whenever the checkbox changes. Unlike the
    ''' export, this is not filtered by the Simple, Jaccard or Dice checkboxes, so grids for
    ''' unselected coefficients are switched as well.
    ''' </summary>
    Private Sub ChkSquare_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkSquare.CheckedChanged
        Cursor.Current = Cursors.WaitCursor
        Dim bSquare As Boolean

        ' CheckState converts to Boolean by value. Unchecked (0) gives False, while Checked (1)
        ' and Indeterminate (2) both give True.
        bSquare = ChkSquare.CheckState

        ' The value grids come first and their SD grids follow in the same order, but each
        ' setSquareDataGrid call is independent, so this order has no effect on the result.
        With oCommonFunction
            .setSquareDataGrid(DataGridNei1972, bSquare)
            .setSquareDataGrid(DataGridNei1973, bSquare)
            .setSquareDataGrid(DataGridObdefenGstDUSimple, bSquare)
            .setSquareDataGrid(DataGridObdefenGstGUSimple, bSquare)
            .setSquareDataGrid(DataGridObdefenGstDUJaccard, bSquare)
            .setSquareDataGrid(DataGridObdefenGstGUJaccard, bSquare)
            .setSquareDataGrid(DataGridObdefenGstDUDice, bSquare)
            .setSquareDataGrid(DataGridObdefenGstGUDice, bSquare)
            .setSquareDataGrid(DataGridObdefenLeonard, bSquare)
            .setSquareDataGrid(DataGridRogers, bSquare)
            .setSquareDataGrid(DataGridDADSimple, bSquare)
            .setSquareDataGrid(DataGridDADJaccard, bSquare)
            .setSquareDataGrid(DataGridDADDice, bSquare)
            .setSquareDataGrid(DataGridKBSimple, bSquare)
            .setSquareDataGrid(DataGridKBJaccard, bSquare)
            .setSquareDataGrid(DataGridKBDice, bSquare)
            .setSquareDataGrid(DataGridNei1972SD, bSquare)
            .setSquareDataGrid(DataGridNei1973SD, bSquare)
            .setSquareDataGrid(DataGridObdefenGstDUSimpleSD, bSquare)
            .setSquareDataGrid(DataGridObdefenGstGUSimpleSD, bSquare)
            .setSquareDataGrid(DataGridObdefenGstDUJaccardSD, bSquare)
            .setSquareDataGrid(DataGridObdefenGstGUJaccardSD, bSquare)
            .setSquareDataGrid(DataGridObdefenGstDUDiceSD, bSquare)
            .setSquareDataGrid(DataGridObdefenGstGUDiceSD, bSquare)
            .setSquareDataGrid(DataGridObdefenLeonardSD, bSquare)
            .setSquareDataGrid(DataGridRogersSD, bSquare)
            .setSquareDataGrid(DataGridDADSimpleSD, bSquare)
            .setSquareDataGrid(DataGridDADJaccardSD, bSquare)
            .setSquareDataGrid(DataGridDADDiceSD, bSquare)
            .setSquareDataGrid(DataGridKBSimpleSD, bSquare)
            .setSquareDataGrid(DataGridKBJaccardSD, bSquare)
            .setSquareDataGrid(DataGridKBDiceSD, bSquare)
            ' The DiffAP, Simpson and Shannon grids are listed after the first SD block but get
            ' the same flag as all the others.
            .setSquareDataGrid(DataGridDiffAPSimple, bSquare)
            .setSquareDataGrid(DataGridDiffAPJaccard, bSquare)
            .setSquareDataGrid(DataGridDiffAPDice, bSquare)
            .setSquareDataGrid(DataGridDiffAPSimpleSD, bSquare)
            .setSquareDataGrid(DataGridDiffAPJaccardSD, bSquare)
            .setSquareDataGrid(DataGridDiffAPDiceSD, bSquare)
            .setSquareDataGrid(DataGridSimpsonDU, bSquare)
            .setSquareDataGrid(DataGridSimpsonGU, bSquare)
            .setSquareDataGrid(DataGridSimpsonDUSD, bSquare)
            .setSquareDataGrid(DataGridSimpsonGUSD, bSquare)
            .setSquareDataGrid(DataGridShannonDU, bSquare)
            .setSquareDataGrid(DataGridShannonGU, bSquare)
            .setSquareDataGrid(DataGridShannonDUSD, bSquare)
            .setSquareDataGrid(DataGridShannonGUSD, bSquare)
        End With

        ' The cursor is restored after all grids have been reformatted.
        Cursor.Current = Cursors.Default
    End Sub
#End Region

End Class
