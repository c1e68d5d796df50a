' Exports the form's distance and diversity result grids to a new Excel workbook, one grid per
' worksheet, using late-bound COM automation. Each result has a fixed sheet position from 1 to 29.
' The Simple, Jaccard and Dice check boxes, plus bKbIndex for the KB sheets, decide which
' positions are filled and named and which are hidden. Control runs from creating Excel, to
' padding the workbook to 29 sheets, binding sheet variables, naming them from message lookups,
' and writing each grid through clsExcel.setDistanceParametersBetweenSamples, before the finished
' workbook is shown. Option Strict Off is needed because every Excel call is made on Object
' variables.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports DescriptiveAnalysis.clsGeneralTools
Imports DescriptiveAnalysis.clsGeneralTools.clsLanguage
Imports DescriptiveAnalysis.clsGeneralTools.clsConstraint
Imports DescriptiveAnalysis.clsGeneralTools.clsDataXML

Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the check boxes many times instead of once, so the same condition must guard a sheet's
    ''' binding, its naming and its write. If a guard on naming or writing is looser than the guard
    ''' on binding, the code touches a sheet variable that is still Nothing, and the late-bound call
    ''' throws.
    ''' </summary>
    Private Sub cmdDistanceParametersBetweenSamples_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDistanceParametersBetweenSamples.Click
        ' Writes the grid contents into worksheets; one instance serves every write in the With
        ' block below.
        Dim objExcel As New clsExcel
        Dim arrData(0) As DataGrid
        Dim arrResult(0) As DataGrid

        ' Positions 1 and 2 always receive the DataGridNei1972 and DataGridNei1973 grids, whatever
        ' the check boxes say.
        Dim oExcelApp As Object
        Dim oWorkbook As Object
        Dim oSheet1 As Object
        Dim oSheet2 As Object
        ' These start as Nothing and stay Nothing when their check box is off, which is why each
        ' later use repeats the check box test.
        Dim oSheetObdefenGstDUm As Object = Nothing
        Dim oSheetObdefenGstDUj As Object = Nothing
        Dim oSheetObdefenGstDUd As Object = Nothing
        Dim oSheetObdefenGstGUm As Object = Nothing
        Dim oSheetObdefenGstGUj As Object = Nothing
        Dim oSheetObdefenGstGUd As Object = Nothing
        Dim oSheetObdefenLeonard As Object = Nothing
        Dim oSheetRogers As Object = Nothing
        Dim oSheetDADSimple As Object = Nothing
        Dim oSheetDADJaccard As Object = Nothing
        Dim oSheetDADDice As Object = Nothing
        Dim oSheetKBSimple As Object = Nothing
        Dim oSheetKBJaccard As Object = Nothing
        Dim oSheetKBDice As Object = Nothing
        Dim oSheetDiffAPSimple As Object = Nothing
        Dim oSheetDiffAPJaccard As Object = Nothing
        Dim oSheetDiffAPDice As Object = Nothing
        Dim oSheetDiffAPSimpleMove As Object = Nothing
        Dim oSheetDiffAPJaccardMove As Object = Nothing
        Dim oSheetDiffAPDiceMove As Object = Nothing
        Dim oSheetDiffAPSimpleMoveMin As Object = Nothing
        Dim oSheetDiffAPJaccardMoveMin As Object = Nothing
        Dim oSheetDiffAPDiceMoveMin As Object = Nothing
        Dim oSheetSimpsonDU As Object = Nothing
        Dim oSheetSimpsonGU As Object = Nothing
        Dim oSheetShannonDU As Object = Nothing
        Dim oSheetShannonGU As Object = Nothing

        ' Shows the wait cursor for the whole export, because the COM calls below can take
        ' noticeable time; it is reset at the end of the method.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Starts a new Excel instance through COM, so Excel must be installed and registered on
        ' the machine. The instance stays invisible until every sheet is filled.
        oExcelApp = CreateObject("Excel.Application")
        ' The new workbook starts with Excel's default number of sheets, which depends on user
        ' settings. That is why the count is fixed right after.
        oWorkbook = oExcelApp.Workbooks.Add

        ' Positions up to 29 are used below, so sheets are added until there are 29. The added
        ' sheets are blank, so where Excel inserts them does not matter; only the final count
        ' does.
        Common.clsCommonFunction.setWorksheetsCount(oWorkbook, 29)

        ' Worksheets.Item is 1-based and works by position, so these indexes must match the layout
        ' used throughout the method.
        oSheet1 = oWorkbook.Worksheets.Item(1)
        oSheet2 = oWorkbook.Worksheets.Item(2)

        ' Rogers at position 3 and Leonard at position 4 are always used.
        oSheetRogers = oWorkbook.Worksheets.Item(3)
        oSheetObdefenLeonard = oWorkbook.Worksheets.Item(4)

        ' Unused sheets are hidden instead of deleted. Deleting sheet 5 would shift sheets 6 to 29
        ' down one place, and every later Item(n) lookup would then return the wrong sheet. A
        ' hidden sheet keeps its default name and stays in the workbook.
        If ChkSimple.CheckState = CheckState.Checked Then
            oSheetDADSimple = oWorkbook.Worksheets.Item(5)
        Else
            oWorkbook.Worksheets.Item(5).Visible = False
        End If

        If ChkJaccard.CheckState = CheckState.Checked Then
            oSheetDADJaccard = oWorkbook.Worksheets.Item(6)
        Else
            oWorkbook.Worksheets.Item(6).Visible = False
        End If

        If ChkDice.CheckState = CheckState.Checked Then
            oSheetDADDice = oWorkbook.Worksheets.Item(7)
        Else
            oWorkbook.Worksheets.Item(7).Visible = False
        End If

        ' KB sheets need both the metric's check box and bKbIndex. For example, if Simple is
        ' checked but bKbIndex is False, sheet 8 is hidden while sheet 5 is still used.
        If ChkSimple.CheckState = CheckState.Checked And bKbIndex = True Then
            oSheetKBSimple = oWorkbook.Worksheets.Item(8)
        Else
            oWorkbook.Worksheets.Item(8).Visible = False
        End If

        If ChkJaccard.CheckState = CheckState.Checked And bKbIndex = True Then
            oSheetKBJaccard = oWorkbook.Worksheets.Item(9)
        Else
            oWorkbook.Worksheets.Item(9).Visible = False
        End If

        If ChkDice.CheckState = CheckState.Checked And bKbIndex = True Then
            oSheetKBDice = oWorkbook.Worksheets.Item(10)
        Else
            oWorkbook.Worksheets.Item(10).Visible = False
        End If

        ' Sheet names come from message lookups. Excel rejects a rename that duplicates another
        ' sheet's name or exceeds 31 characters, so every message used for a name here must be
        ' unique and short enough.
        oSheet1.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117680", "M117680")
        oSheet2.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117690", "M117690")

        ' Positions 11 to 13 hold the DU grids and 14 to 16 the GU grids, ordered Simple, Jaccard,
        ' Dice within each group.
        If ChkSimple.CheckState = CheckState.Checked Then
            oSheetObdefenGstDUm = oWorkbook.Worksheets.Item(11)
        Else
            oWorkbook.Worksheets.Item(11).Visible = False
        End If

        If ChkJaccard.CheckState = CheckState.Checked Then
            oSheetObdefenGstDUj = oWorkbook.Worksheets.Item(12)
        Else
            oWorkbook.Worksheets.Item(12).Visible = False
        End If

        If ChkDice.CheckState = CheckState.Checked Then
            oSheetObdefenGstDUd = oWorkbook.Worksheets.Item(13)
        Else
            oWorkbook.Worksheets.Item(13).Visible = False
        End If

        If ChkSimple.CheckState = CheckState.Checked Then
            oSheetObdefenGstGUm = oWorkbook.Worksheets.Item(14)
        Else
            oWorkbook.Worksheets.Item(14).Visible = False
        End If

        If ChkJaccard.CheckState = CheckState.Checked Then
            oSheetObdefenGstGUj = oWorkbook.Worksheets.Item(15)
        Else
            oWorkbook.Worksheets.Item(15).Visible = False
        End If

        If ChkDice.CheckState = CheckState.Checked Then
            oSheetObdefenGstGUd = oWorkbook.Worksheets.Item(16)
        Else
            oWorkbook.Worksheets.Item(16).Visible = False
        End If

        ' Each metric owns three consecutive positions: 17 to 19 for Simple, 20 to 22 for Jaccard
        ' and 23 to 25 for Dice. All three are bound or hidden together.
        If ChkSimple.CheckState = CheckState.Checked Then
            oSheetDiffAPSimple = oWorkbook.Worksheets.Item(17)
            oSheetDiffAPSimpleMove = oWorkbook.Worksheets.Item(18)
            oSheetDiffAPSimpleMoveMin = oWorkbook.Worksheets.Item(19)
        Else
            oWorkbook.Worksheets.Item(17).Visible = False
            oWorkbook.Worksheets.Item(18).Visible = False
            oWorkbook.Worksheets.Item(19).Visible = False
        End If

        If ChkJaccard.CheckState = CheckState.Checked Then
            oSheetDiffAPJaccard = oWorkbook.Worksheets.Item(20)
            oSheetDiffAPJaccardMove = oWorkbook.Worksheets.Item(21)
            oSheetDiffAPJaccardMoveMin = oWorkbook.Worksheets.Item(22)
        Else
            oWorkbook.Worksheets.Item(20).Visible = False
            oWorkbook.Worksheets.Item(21).Visible = False
            oWorkbook.Worksheets.Item(22).Visible = False
        End If

        If ChkDice.CheckState = CheckState.Checked Then
            oSheetDiffAPDice = oWorkbook.Worksheets.Item(23)
            oSheetDiffAPDiceMove = oWorkbook.Worksheets.Item(24)
            oSheetDiffAPDiceMoveMin = oWorkbook.Worksheets.Item(25)
        Else
            oWorkbook.Worksheets.Item(23).Visible = False
            oWorkbook.Worksheets.Item(24).Visible = False
            oWorkbook.Worksheets.Item(25).Visible = False
        End If

        ' Positions 26 to 29 are always used. Position 29 is the highest index in the method,
        ' which is why the workbook is padded to at least 29 sheets.
        oSheetSimpsonDU = oWorkbook.Worksheets.Item(26)
        oSheetSimpsonGU = oWorkbook.Worksheets.Item(27)
        oSheetShannonDU = oWorkbook.Worksheets.Item(28)
        oSheetShannonGU = oWorkbook.Worksheets.Item(29)

        ' Renaming does not move sheets, and the variables already hold sheet references, so
        ' naming after binding is safe.
        oSheetRogers.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117710", "M117710")
        oSheetObdefenLeonard.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117720", "M117720")

        ' Same guard as the binding at 142 to 149; without it, renaming a Nothing variable would
        ' throw.
        If ChkSimple.CheckState = CheckState.Checked Then
            oSheetObdefenGstDUm.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350060", "M350060")
            oSheetDiffAPSimple.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117718", "M117718")
            oSheetDiffAPSimpleMove.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117671", "M117671")
            oSheetDiffAPSimpleMoveMin.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117674", "M117674")
        End If

        If ChkJaccard.CheckState = CheckState.Checked Then
            oSheetObdefenGstDUj.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350070", "M350070")
            oSheetDiffAPJaccard.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117716", "M117716")
            oSheetDiffAPJaccardMove.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117672", "M117672")
            oSheetDiffAPJaccardMoveMin.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117675", "M117675")
        End If

        If ChkDice.CheckState = CheckState.Checked Then
            oSheetObdefenGstDUd.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350080", "M350080")
            oSheetDiffAPDice.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117717", "M117717")
            oSheetDiffAPDiceMove.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117673", "M117673")
            oSheetDiffAPDiceMoveMin.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117676", "M117676")
        End If

        ' The GU names follow the same per-metric guards as the GU binding at 124 to 139.
        If ChkSimple.CheckState = CheckState.Checked Then oSheetObdefenGstGUm.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350090", "M350090")
        If ChkJaccard.CheckState = CheckState.Checked Then oSheetObdefenGstGUj.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350100", "M350100")
        If ChkDice.CheckState = CheckState.Checked Then oSheetObdefenGstGUd.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350110", "M350110")

        ' The DAD names mirror the bindings at positions 5 to 7, and the KB names below mirror the
        ' combined check box and bKbIndex test at positions 8 to 10.
        If ChkSimple.CheckState = CheckState.Checked Then oSheetDADSimple.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117730", "M117730")
        If ChkJaccard.CheckState = CheckState.Checked Then oSheetDADJaccard.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117740", "M117740")
        If ChkDice.CheckState = CheckState.Checked Then oSheetDADDice.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117750", "M117750")
        If ChkSimple.CheckState = CheckState.Checked And bKbIndex = True Then oSheetKBSimple.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117760", "M117760")
        If ChkJaccard.CheckState = CheckState.Checked And bKbIndex = True Then oSheetKBJaccard.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117770", "M117770")
        If ChkDice.CheckState = CheckState.Checked And bKbIndex = True Then oSheetKBDice.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117780", "M117780")

        ' Unconditional, matching the unconditional binding of positions 26 to 29.
        oSheetSimpsonDU.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350180", "M350180")
        oSheetSimpsonGU.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350220", "M350220")
        oSheetShannonDU.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350250", "M350250")
        oSheetShannonGU.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350280", "M350280")
        ' Each call copies one grid into one sheet. The middle optional argument is left out, so
        ' its default applies.
        With objExcel
            ' The write order differs from the sheet order. This is harmless because each call
            ' names its target sheet explicitly.
            .setDistanceParametersBetweenSamples(DataGridNei1972, , oSheet1)
            .setDistanceParametersBetweenSamples(DataGridNei1973, , oSheet2)

            ' The guards repeat those used for binding, so a grid is written only when its sheet
            ' variable was assigned.
            If ChkSimple.CheckState = CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridObdefenGstDUm, , oSheetObdefenGstDUm)
            If ChkJaccard.CheckState = CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridObdefenGstDUj, , oSheetObdefenGstDUj)
            If ChkDice.CheckState = CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridObdefenGstDUd, , oSheetObdefenGstDUd)

            If ChkSimple.CheckState = CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridObdefenGstGUm, , oSheetObdefenGstGUm)
            If ChkJaccard.CheckState = CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridObdefenGstGUj, , oSheetObdefenGstGUj)
            If ChkDice.CheckState = CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridObdefenGstGUd, , oSheetObdefenGstGUd)

            ' Leonard and Rogers are written unconditionally, matching positions 4 and 3.
            .setDistanceParametersBetweenSamples(DataGridObdefenLeonard, , oSheetObdefenLeonard)
            .setDistanceParametersBetweenSamples(DataGridRogers, , oSheetRogers)

            ' One check box covers the DAD sheet and all three DiffAP sheets of that metric,
            ' matching the grouped binding above.
            If ChkSimple.CheckState = CheckState.Checked Then
                .setDistanceParametersBetweenSamples(DataGridDADSimple, , oSheetDADSimple)

                .setDistanceParametersBetweenSamples(DataGridDiffAPSimple, , oSheetDiffAPSimple)
                .setDistanceParametersBetweenSamples(DataGridDiffAPSimpleMove, , oSheetDiffAPSimpleMove)
                .setDistanceParametersBetweenSamples(DataGridDiffAPSimpleMoveMin, , oSheetDiffAPSimpleMoveMin)
            End If

            If ChkJaccard.CheckState = CheckState.Checked Then
                .setDistanceParametersBetweenSamples(DataGridDADJaccard, , oSheetDADJaccard)

                .setDistanceParametersBetweenSamples(DataGridDiffAPJaccard, , oSheetDiffAPJaccard)
                .setDistanceParametersBetweenSamples(DataGridDiffAPJaccardMove, , oSheetDiffAPJaccardMove)
                .setDistanceParametersBetweenSamples(DataGridDiffAPJaccardMoveMin, , oSheetDiffAPJaccardMoveMin)
            End If

            If ChkDice.CheckState = CheckState.Checked Then
                .setDistanceParametersBetweenSamples(DataGridDADDice, , oSheetDADDice)

                .setDistanceParametersBetweenSamples(DataGridDiffAPDice, , oSheetDiffAPDice)
                .setDistanceParametersBetweenSamples(DataGridDiffAPDiceMove, , oSheetDiffAPDiceMove)
                .setDistanceParametersBetweenSamples(DataGridDiffAPDiceMoveMin, , oSheetDiffAPDiceMoveMin)
            End If

            ' Uses the same check box and bKbIndex test as at 85 to 100; loosening it here alone
            ' would write to a Nothing sheet.
            If ChkSimple.CheckState = CheckState.Checked And bKbIndex = True Then .setDistanceParametersBetweenSamples(DataGridKBSimple, , oSheetKBSimple)
            If ChkJaccard.CheckState = CheckState.Checked And bKbIndex = True Then .setDistanceParametersBetweenSamples(DataGridKBJaccard, , oSheetKBJaccard)
            If ChkDice.CheckState = CheckState.Checked And bKbIndex = True Then .setDistanceParametersBetweenSamples(DataGridKBDice, , oSheetKBDice)

            ' The Simpson and Shannon grids always fill positions 26 to 29.
            .setDistanceParametersBetweenSamples(DataGridSimpsonDU, , oSheetSimpsonDU)
            .setDistanceParametersBetweenSamples(DataGridSimpsonGU, , oSheetSimpsonGU)

            .setDistanceParametersBetweenSamples(DataGridShannonDU, , oSheetShannonDU)
            .setDistanceParametersBetweenSamples(DataGridShannonGU, , oSheetShannonGU)

        End With

        ' The workbook is handed to the user only after every write, so they never see it half
        ' filled. Excel is left open and the workbook is not saved here.
        oExcelApp.Visible = True

        ' Drops only this method's reference to Excel; the visible Excel instance keeps running
        ' under the user's control.
        oExcelApp = Nothing

        ' Restores the cursor set at the start of the method.
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

End Class
