' Exports the form's result grids to a new Excel workbook and switches every grid between its
' normal and squared display. The export starts Excel through late-bound COM, makes sure the
' workbook has enough sheets, and binds sheet objects by position. It names each sheet from the
' message catalogue and then passes each grid, with its SD companion grid, to clsExcel to fill a
' sheet. The Simple, Jaccard and Dice check boxes decide which sheet groups are bound, named and
' filled, so those three steps must test the same boxes. The square toggle and the file comment
' export are separate handlers that work through shared helper objects.
#Region "Imports"
Imports Common
#End Region

Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

#Region "Parameters"
    Private Enum eDataType
        Octal
        HexaDecimal
        BinaryDecimal
        ReverseOctal
    End Enum
    Private Enum eData
        Association
        Correlation
        Both
    End Enum
#End Region

#Region "Excel"
    ''' <summary>
    ''' Builds the workbook in a fixed order: create Excel, set the sheet count, bind sheet objects,
    ''' rename them, then fill them. Naming and filling need the bound sheet objects, so this order
    ''' cannot be swapped. The optional sheet variables start as Nothing, and they are only used
    ''' inside blocks guarded by the same check box that bound them. A sheet added to one guarded
    ''' block must therefore be added to the matching blocks for naming and filling too.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Dim oExcel As New Common.clsExcel
        Dim dgGridMatrix() As DataGrid = New DataGrid(0) {}
        Dim dgGridMatrixSD() As DataGrid = New DataGrid(0) {}
        Dim oExcelApp As Object
        Dim oExcelSheet As Object
        Dim sheetCoeffNei1972 As Object
        Dim sheetCoeffNei1973 As Object
        Dim sheetRogers As Object
        Dim sheetObdefen As Object
        Dim sheetCoeffObdefenGstDUSimple As Object = Nothing
        Dim sheetCoeffObdefenGstDUJaccard As Object = Nothing
        Dim sheetCoeffObdefenGstDUDice As Object = Nothing
        Dim sheetCoeffKBSimple As Object = Nothing
        Dim sheetCoeffKBJaccard As Object = Nothing
        Dim sheetCoeffKBDice As Object = Nothing
        Dim sheetCoeffDicePearson As Object = Nothing
        Dim sheetCoeffObdefenGstGUJaccard As Object = Nothing
        Dim sheetCoeffObdefenGstGUDice As Object = Nothing
        Dim sheetCoeffDiffAPSimple As Object = Nothing
        Dim sheetCoeffDiffAPJaccard As Object = Nothing
        Dim sheetCoeffDiffAPDice As Object = Nothing
        Dim sheetCoeffObdefenGstGUSimple As Object = Nothing
        Dim sheetCoeffGstJaccard As Object = Nothing
        Dim sheetCoeffGstDice As Object = Nothing
        Dim sheetSimpsonDU As Object
        Dim sheetSimpsonGU As Object
        Dim sheetShannonDU As Object
        Dim sheetShannonGU As Object
        Cursor.Current = Cursors.WaitCursor
        ' CreateObject needs Excel to be installed. All later calls on oExcelApp and the sheets
        ' are late bound, so a wrong member name only fails at run time.
        oExcelApp = CreateObject("Excel.Application")
        oExcelSheet = oExcelApp.Workbooks.Add
        ' Items up to 23 are read below, so sheets are added until there are 23.
        Common.clsCommonFunction.setWorksheetsCount(oExcelSheet, 23)
        ' Worksheets.Item is 1-based in Excel, so Item(1) is the first sheet of the new workbook.
        ' Sheets 1 to 4 are bound and filled whatever the check boxes say.
        sheetCoeffNei1972 = oExcelSheet.Worksheets.Item(1)
        sheetCoeffNei1973 = oExcelSheet.Worksheets.Item(2)
        sheetObdefen = oExcelSheet.Worksheets.Item(3)
        sheetRogers = oExcelSheet.Worksheets.Item(4)
        ' Sheets 5 to 19 hold three interleaved families of five: Simple uses 5, 8, 11, 14, 17;
        ' Jaccard uses 6, 9, 12, 15, 18; Dice uses 7, 10, 13, 16, 19. The slot is 5 + 3 × position
        ' in the family + the family offset (0, 1 or 2). For example, the third Jaccard sheet is 5
        ' + 3 × 2 + 1 = 12.
        If ChkSimple.CheckState = CheckState.Checked Then
            sheetCoeffObdefenGstDUSimple = oExcelSheet.Worksheets.Item(5)
            sheetCoeffKBSimple = oExcelSheet.Worksheets.Item(8)
            sheetCoeffDicePearson = oExcelSheet.Worksheets.Item(11)
            sheetCoeffDiffAPSimple = oExcelSheet.Worksheets.Item(14)
            sheetCoeffObdefenGstGUSimple = oExcelSheet.Worksheets.Item(17)
        End If
        If ChkJaccard.CheckState = CheckState.Checked Then
            sheetCoeffObdefenGstDUJaccard = oExcelSheet.Worksheets.Item(6)
            sheetCoeffKBJaccard = oExcelSheet.Worksheets.Item(9)
            sheetCoeffObdefenGstGUJaccard = oExcelSheet.Worksheets.Item(12)
            sheetCoeffDiffAPJaccard = oExcelSheet.Worksheets.Item(15)
            sheetCoeffGstJaccard = oExcelSheet.Worksheets.Item(18)
        End If
        ' If a family's box is unchecked, its five sheets still exist because the sheet count was
        ' already set. They are not named from the messages and get no data.
        If ChkDice.CheckState = CheckState.Checked Then
            sheetCoeffObdefenGstDUDice = oExcelSheet.Worksheets.Item(7)
            sheetCoeffKBDice = oExcelSheet.Worksheets.Item(10)
            sheetCoeffObdefenGstGUDice = oExcelSheet.Worksheets.Item(13)
            sheetCoeffDiffAPDice = oExcelSheet.Worksheets.Item(16)
            sheetCoeffGstDice = oExcelSheet.Worksheets.Item(19)
        End If
        sheetSimpsonDU = oExcelSheet.Worksheets.Item(3)
        sheetRogers = oExcelSheet.Worksheets.Item(4)
        ' Sheets 20 to 23 are the four fixed Simpson and Shannon sheets. These last assignments
        ' decide which sheet objects the naming and filling steps below use.
        sheetSimpsonDU = oExcelSheet.Worksheets.Item(20)
        sheetSimpsonGU = oExcelSheet.Worksheets.Item(21)
        sheetShannonDU = oExcelSheet.Worksheets.Item(22)
        sheetShannonGU = oExcelSheet.Worksheets.Item(23)

        'Sheet name
        sheetCoeffNei1972.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111400", "M111400")
        sheetCoeffNei1973.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111410", "M111410")
        sheetObdefen.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111430", "M111430")
        sheetRogers.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111440", "M111440")
        ' This uses the same check box test as the binding block above. Without it, a sheet
        ' variable that is still Nothing would be renamed and fail.
        If ChkSimple.CheckState = CheckState.Checked Then
            sheetCoeffObdefenGstDUSimple.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111450", "M111450")
            sheetCoeffKBSimple.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111480", "M111480")
            sheetCoeffDicePearson.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111425", "M111425")
            sheetCoeffDiffAPSimple.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111418", "M111418")
            sheetCoeffObdefenGstGUSimple.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350360", "M350360")
        End If
        If ChkJaccard.CheckState = CheckState.Checked Then
            sheetCoeffObdefenGstDUJaccard.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111460", "M111460")
            sheetCoeffKBJaccard.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111490", "M111490")
            sheetCoeffObdefenGstGUJaccard.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111426", "M111426")
            sheetCoeffDiffAPJaccard.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111419", "M111419")
            sheetCoeffGstJaccard.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350370", "M350370")
        End If
        If ChkDice.CheckState = CheckState.Checked Then
            sheetCoeffObdefenGstDUDice.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111470", "M111470")
            sheetCoeffKBDice.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111500", "M111500")
            sheetCoeffObdefenGstGUDice.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111427", "M111427")
            sheetCoeffDiffAPDice.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111420", "M111420")
            sheetCoeffGstDice.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350380", "M350380")
        End If
        sheetSimpsonDU.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350390", "M350390")
        sheetSimpsonGU.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350400", "M350400")
        sheetShannonDU.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350410", "M350410")
        sheetShannonGU.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350415", "M350415")

        'Excel object sets data
        With oExcel
            .setDistanceParametersBetweenSamples(DataGridNei1972, DataGridNei1972SD, sheetCoeffNei1972)
            .setDistanceParametersBetweenSamples(DataGridNei1973, DataGridNei1973SD, sheetCoeffNei1973)
            If ChkSimple.CheckState = CheckState.Checked Then
                .setDistanceParametersBetweenSamples(DataGridObdefenGstDUSimple, DataGridObdefenGstDUSimpleSD, sheetCoeffDicePearson)
                .setDistanceParametersBetweenSamples(DataGridObdefenGstGUSimple, DataGridObdefenGstGUSimpleSD, sheetCoeffDiffAPSimple)
                .setDistanceParametersBetweenSamples(DataGridDADSimple, DataGridDADSimpleSD, sheetCoeffObdefenGstDUSimple)
                .setDistanceParametersBetweenSamples(DataGridKBSimple, DataGridKBSimpleSD, sheetCoeffKBSimple)
                .setDistanceParametersBetweenSamples(DataGridDiffAPSimple, DataGridDiffAPSimpleSD, sheetCoeffObdefenGstGUSimple)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .setDistanceParametersBetweenSamples(DataGridObdefenGstDUJaccard, DataGridObdefenGstDUJaccardSD, sheetCoeffObdefenGstGUJaccard)
                .setDistanceParametersBetweenSamples(DataGridObdefenGstGUJaccard, DataGridObdefenGstGUJaccardSD, sheetCoeffDiffAPJaccard)
                .setDistanceParametersBetweenSamples(DataGridDADJaccard, DataGridDADJaccardSD, sheetCoeffObdefenGstDUJaccard)
                .setDistanceParametersBetweenSamples(DataGridKBJaccard, DataGridKBJaccardSD, sheetCoeffKBJaccard)
                .setDistanceParametersBetweenSamples(DataGridDiffAPJaccard, DataGridDiffAPJaccardSD, sheetCoeffGstJaccard)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .setDistanceParametersBetweenSamples(DataGridObdefenGstDUDice, DataGridObdefenGstDUDiceSD, sheetCoeffObdefenGstGUDice)
                .setDistanceParametersBetweenSamples(DataGridObdefenGstGUDice, DataGridObdefenGstGUDiceSD, sheetCoeffDiffAPDice)
                .setDistanceParametersBetweenSamples(DataGridDADDice, DataGridDADDiceSD, sheetCoeffObdefenGstDUDice)
                .setDistanceParametersBetweenSamples(DataGridKBDice, DataGridKBDiceSD, sheetCoeffKBDice)
                .setDistanceParametersBetweenSamples(DataGridDiffAPDice, DataGridDiffAPDiceSD, sheetCoeffGstDice)
            End If
            .setDistanceParametersBetweenSamples(DataGridObdefenLeonard, DataGridObdefenLeonardSD, sheetRogers)
            .setDistanceParametersBetweenSamples(DataGridRogers, DataGridRogersSD, sheetObdefen)
            .setDistanceParametersBetweenSamples(DataGridSimpsonDU, DataGridSimpsonDUSD, sheetSimpsonDU)
            .setDistanceParametersBetweenSamples(DataGridSimpsonGU, DataGridSimpsonGUSD, sheetSimpsonGU)
            .setDistanceParametersBetweenSamples(DataGridShannonDU, DataGridShannonDUSD, sheetShannonDU)
            .setDistanceParametersBetweenSamples(DataGridShannonGU, DataGridShannonGUSD, sheetShannonGU)
        End With
        ' Excel is made visible only after all sheets are filled, and the workbook is handed to
        ' the user unsaved. Clearing oExcelApp only drops this method's reference; the Excel
        ' window stays open.
        oExcelApp.Visible = True
        oExcelApp = Nothing
        Cursor.Current = Cursors.Default
    End Sub


#End Region

#Region "Square"
    ''' <summary>
    ''' Applies the square setting to every value grid and SD grid at once. This does not depend on
    ''' the Simple, Jaccard or Dice boxes, so grids for unchecked families change as well.
    ''' </summary>
    Private Sub ChkSquare_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSquare.CheckedChanged
        Dim bSquare As Boolean
        Cursor.Current = Cursors.WaitCursor
        ' CBool on the CheckState value gives False for Unchecked (0) and True for Checked (1). It
        ' would also give True for Indeterminate (2).
        bSquare = CBool(ChkSquare.CheckState)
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
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Exposes the shared formatting helper as a public member of the form. The returned string is
    ''' whatever oCommonFunction.OneZeroFormat produces for the value.
    ''' </summary>
    Public Function OneZeroFormat(ByVal value As Single) As String
        Return oCommonFunction.OneZeroFormat(value)
    End Function
#End Region

#Region "Excel File Comment"
    ''' <summary>
    ''' Exports the file comment grid to Excel through clsExcel.FilesCommentExcel.
    ''' </summary>
    Private Sub cmdExcelFileComment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelFileComment.Click

        Dim oExcel As New Common.clsExcel
        Cursor.Current = Cursors.WaitCursor
        ' When the grid has no DataSource, nothing is exported and no message is shown. The cursor
        ' is still reset to the default below.
        If Not IsNothing(DataGridFilesComment.DataSource) Then oExcel.FilesCommentExcel(DataGridFilesComment)
        Cursor.Current = Cursors.Default
    End Sub


#End Region

End Class
