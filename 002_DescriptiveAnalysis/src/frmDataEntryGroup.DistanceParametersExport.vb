' Exports the form's distance and diversity result grids into a new Excel workbook, one worksheet
' per grid, and then shows Excel to the user. Excel is driven through late-bound COM automation,
' which is why Option Strict is off and every workbook and sheet handle is typed Object. The click
' handler works in three phases. It first selects sheets by position and hides those whose
' similarity option (Simple, Jaccard, Dice, and the bKbIndex variants) is not checked. It then
' names the kept sheets from message resources and finally hands each grid with its sheet to
' clsExcel to fill. All three phases must test the same conditions, because a sheet variable is
' only assigned when its condition holds.
Option Strict Off
Option Explicit On

Imports CDCEMSNEWMVC.CalculatorsAndTransforms.DAOAndKindred
Imports Microsoft.VisualBasic.FileIO
Imports _1_CommonCode.TextFileHelper
Imports DAO = Microsoft.Office.Interop.Access.Dao
Imports _1_CommonCode.clsOLEObject
Imports _1_CommonCode.MatchTypeEnum
Imports _1_CommonCode.IntervalEnum
Imports _1_CommonCode.WordFormatEnum
Imports _1_CommonCode.PrintOrientationEnum
Imports _1_CommonCode.ParagraphAlignmentEnum
Imports _1_CommonCode.TableAlignmentEnum
Imports _1_CommonCode.CellAlignmentEnum
Imports _1_CommonCode.MultiPageEnum

Partial Public Class frmDataEntryGroup
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs under a wait cursor while the workbook is built. Sheet positions are fixed: tabs 1 to 4
    ''' and 26 to 29 are always filled, tabs 5 to 25 depend on the three similarity checkboxes, and
    ''' tabs 8 to 10 also depend on bKbIndex. Unchecked sheets are hidden rather than deleted, so
    ''' positions never shift and every later Item index refers to the same tab whatever options are
    ''' chosen.
    ''' </summary>
    Private Sub cmdDistanceParametersBetweenSamples_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDistanceParametersBetweenSamples.Click
        Dim G As clsExcel = New clsExcel
        Dim i As Integer
        Dim DataGrid(0) As System.Windows.Forms.DataGrid
        Dim DataGridTempCoords(0) As System.Windows.Forms.DataGrid

        ' Because these handles are Object, calls such as Workbooks.Add, Worksheets.Item and Name
        ' are resolved at run time, and a wrong member name only fails when that statement is
        ' reached.
        Dim oExcel As Object
        Dim oBook As Object
        Dim obook2 As Object
        ' The numeric suffix does not follow tab position. oSheet4 and oSheet5 are tabs 3 and 4,
        ' oSheet6 to oSheet29 are tabs 5 to 28, and oSheet3 is the last tab, 29.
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
        Dim oSheet24 As Object
        Dim oSheet25 As Object
        Dim oSheet26 As Object
        Dim oSheet27 As Object
        Dim oSheet28 As Object
        Dim oSheet29 As Object

        ' Set before Excel is started, because creating the application and adding sheets can take
        ' noticeable time; it is reset only at the end of the method.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' CreateObject starts a new Excel instance that stays invisible until the end, so the user
        ' never sees sheets being added, hidden or renamed.
        oExcel = CreateObject("Excel.Application")
        oBook = oExcel.Workbooks.Add
        ' Adds 26 sheets to those the new workbook starts with. The highest index read below is
        ' 29, so the method relies on the workbook starting with at least three sheets, as in 3 +
        ' 26 = 29.
        For i = 1 To 26
            oBook.Worksheets.Add()
        Next

        ' Sheets are picked by their position in the Worksheets collection, not by name; at this
        ' point they still carry Excel's default names.
        oSheet1 = oBook.Worksheets.Item(1)
        oSheet2 = oBook.Worksheets.Item(2)
        oSheet4 = oBook.Worksheets.Item(3)
        oSheet5 = oBook.Worksheets.Item(4)

        ' When an option is unchecked, its sheet is hidden and its variable stays Nothing. Every
        ' later rename or fill of that variable must be guarded by the same check, since a
        ' late-bound call on Nothing throws.
        If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then
            oSheet6 = oBook.Worksheets.Item(5)
        Else
            ' Hiding keeps the sheet in the collection, so the later Item indexes still refer to
            ' the same tabs; the hidden sheet keeps its default name and stays empty.
            oBook.Worksheets.Item(5).Visible = False
        End If
        If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then
            oSheet7 = oBook.Worksheets.Item(6)
        Else
            oBook.Worksheets.Item(6).Visible = False
        End If
        If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then
            oSheet8 = oBook.Worksheets.Item(7)
        Else
            oBook.Worksheets.Item(7).Visible = False
        End If
        ' Tabs 8 to 10 appear only when the matching checkbox is checked and bKbIndex is also set.
        ' For example, with Jaccard checked but bKbIndex not set, tab 6 is shown and tab 9 is
        ' hidden.
        If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked And bKbIndex Then
            oSheet9 = oBook.Worksheets.Item(8)
        Else
            oBook.Worksheets.Item(8).Visible = False
        End If
        If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked And bKbIndex Then
            oSheet10 = oBook.Worksheets.Item(9)
        Else
            oBook.Worksheets.Item(9).Visible = False
        End If
        If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked And bKbIndex Then
            oSheet11 = oBook.Worksheets.Item(10)
        Else
            oBook.Worksheets.Item(10).Visible = False
        End If

        ' Sheet names come from the message catalogue by key, with the key code passed again as
        ' the second argument. Excel rejects a sheet name longer than 31 characters or equal to
        ' another sheet's name in the workbook, so each message used here must be short and
        ' distinct.
        oSheet1.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117680", "M117680")
        oSheet2.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117690", "M117690")
        If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then
            oSheet12 = oBook.Worksheets.Item(11)
        Else
            oBook.Worksheets.Item(11).Visible = False
        End If
        If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then
            oSheet13 = oBook.Worksheets.Item(12)
        Else
            oBook.Worksheets.Item(12).Visible = False
        End If
        If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then
            oSheet14 = oBook.Worksheets.Item(13)
        Else
            oBook.Worksheets.Item(13).Visible = False
        End If
        If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then
            oSheet15 = oBook.Worksheets.Item(14)
        Else
            oBook.Worksheets.Item(14).Visible = False
        End If
        If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then
            oSheet16 = oBook.Worksheets.Item(15)
        Else
            oBook.Worksheets.Item(15).Visible = False
        End If
        If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then
            oSheet17 = oBook.Worksheets.Item(16)
        Else
            oBook.Worksheets.Item(16).Visible = False
        End If
        ' Here each checkbox controls three consecutive sheets: Simple tabs 17 to 19, Jaccard tabs
        ' 20 to 22 and Dice tabs 23 to 25.
        If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then
            oSheet18 = oBook.Worksheets.Item(17)
            oSheet19 = oBook.Worksheets.Item(18)
            oSheet20 = oBook.Worksheets.Item(19)
        Else
            oBook.Worksheets.Item(17).Visible = False
            oBook.Worksheets.Item(18).Visible = False
            oBook.Worksheets.Item(19).Visible = False
        End If
        If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then
            oSheet21 = oBook.Worksheets.Item(20)
            oSheet22 = oBook.Worksheets.Item(21)
            oSheet23 = oBook.Worksheets.Item(22)
        Else
            oBook.Worksheets.Item(20).Visible = False
            oBook.Worksheets.Item(21).Visible = False
            oBook.Worksheets.Item(22).Visible = False
        End If
        If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then
            oSheet24 = oBook.Worksheets.Item(23)
            oSheet25 = oBook.Worksheets.Item(24)
            oSheet26 = oBook.Worksheets.Item(25)
        Else
            oBook.Worksheets.Item(23).Visible = False
            oBook.Worksheets.Item(24).Visible = False
            oBook.Worksheets.Item(25).Visible = False
        End If

        ' Tabs 26 to 29 are used whatever the checkboxes are. oSheet3 is bound to the last tab
        ' here, even though it is declared third.
        oSheet27 = oBook.Worksheets.Item(26)
        oSheet28 = oBook.Worksheets.Item(27)
        oSheet29 = oBook.Worksheets.Item(28)
        oSheet3 = oBook.Worksheets.Item(29)

        ' Renames follow the same conditions as the selection above. Each pairing of message key
        ' and sheet variable decides a tab's title, and the fill calls below must send the
        ' matching grid to that same variable.
        oSheet4.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117710", "M117710")
        oSheet5.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117720", "M117720")
        If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then
            oSheet12.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350060", "M350060")
            oSheet18.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117718", "M117718")
            oSheet19.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117671", "M117671")
            oSheet20.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117674", "M117674")
        End If
        If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then
            oSheet13.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350070", "M350070")
            oSheet21.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117716", "M117716")
            oSheet22.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117672", "M117672")
            oSheet23.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117675", "M117675")
        End If
        If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then
            oSheet14.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350080", "M350080")
            oSheet24.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117717", "M117717")
            oSheet25.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117673", "M117673")
            oSheet26.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117676", "M117676")
        End If
        ' Only sheets assigned above are renamed. For example, with Dice unchecked, oSheet8,
        ' oSheet11, oSheet14, oSheet17 and oSheet24 to oSheet26 are Nothing and are skipped.
        If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then oSheet15.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350090", "M350090")
        If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then oSheet16.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350100", "M350100")
        If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then oSheet17.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350110", "M350110")
        If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then oSheet6.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117730", "M117730")
        If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then oSheet7.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117740", "M117740")
        If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then oSheet8.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117750", "M117750")
        ' These renames repeat both conditions used in the selection; testing the checkbox alone
        ' would reach an unassigned variable whenever bKbIndex is not set.
        If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked And bKbIndex Then oSheet9.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117760", "M117760")
        If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked And bKbIndex Then oSheet10.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117770", "M117770")
        If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked And bKbIndex Then oSheet11.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117780", "M117780")
        ' These four names are always set, because tabs 26 to 29 are always assigned.
        oSheet27.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350180", "M350180")
        oSheet28.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350220", "M350220")
        oSheet29.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350250", "M350250")
        oSheet3.Name = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350280", "M350280")

        ' Each call passes one result grid and its destination sheet to clsExcel, leaving the
        ' optional second argument out. The pairing of grid and sheet is what makes each tab's
        ' content match the name given to it above. The order of the calls only changes the order
        ' in which sheets are filled.
        With G
            .setDistanceParametersBetweenSamples(DataGridNei1972, , oSheet1)
            .setDistanceParametersBetweenSamples(DataGridNei1973, , oSheet2)
            ' The DU Gst grids go to tabs 11 to 13 and the GU Gst grids to tabs 14 to 16, each
            ' guarded by its own checkbox.
            If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridObdefenGstDUm, , oSheet12)
            If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridObdefenGstDUj, , oSheet13)
            If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridObdefenGstDUd, , oSheet14)
            If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridObdefenGstGUm, , oSheet15)
            If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridObdefenGstGUj, , oSheet16)
            If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridObdefenGstGUd, , oSheet17)

            ' Obdefen-Leonard goes to oSheet5 (sheet 4) and Rogers to oSheet4 (sheet 3). Swapping
            ' these puts each table under the other's name.
            .setDistanceParametersBetweenSamples(DataGridObdefenLeonard, , oSheet5)
            .setDistanceParametersBetweenSamples(DataGridRogers, , oSheet4)

            ' Each similarity option fills four sheets: its DAD grid on one of tabs 5 to 7 and
            ' three DiffAP grids within tabs 17 to 25. For example, Simple fills tabs 5, 17, 18
            ' and 19.
            If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridDADSimple, , oSheet6)
            If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridDiffAPSimple, , oSheet18)
            If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridDiffAPSimpleMove, , oSheet19)
            If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridDiffAPSimpleMoveMin, , oSheet20)

            If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridDADJaccard, , oSheet7)
            If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridDiffAPJaccard, , oSheet21)
            If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridDiffAPJaccardMove, , oSheet22)
            If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridDiffAPJaccardMoveMin, , oSheet23)

            If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridDADDice, , oSheet8)
            If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridDiffAPDice, , oSheet24)
            If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridDiffAPDiceMove, , oSheet25)
            If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked Then .setDistanceParametersBetweenSamples(DataGridDiffAPDiceMoveMin, , oSheet26)

            ' KB grids are written only when their sheet was selected, so the bKbIndex condition
            ' is repeated here as well.
            If ChkSimple.CheckState = System.Windows.Forms.CheckState.Checked And bKbIndex Then .setDistanceParametersBetweenSamples(DataGridKBSimple, , oSheet9)
            If ChkJaccard.CheckState = System.Windows.Forms.CheckState.Checked And bKbIndex Then .setDistanceParametersBetweenSamples(DataGridKBJaccard, , oSheet10)
            If ChkDice.CheckState = System.Windows.Forms.CheckState.Checked And bKbIndex Then .setDistanceParametersBetweenSamples(DataGridKBDice, , oSheet11)

            ' Simpson and Shannon grids are always exported, to tabs 26, 27 and 28, and finally to
            ' the last tab, 29, through oSheet3.
            .setDistanceParametersBetweenSamples(DataGridSimpsonDU, , oSheet27)
            .setDistanceParametersBetweenSamples(DataGridSimpsonGU, , oSheet28)
            .setDistanceParametersBetweenSamples(DataGridShannonDU, , oSheet29)
            .setDistanceParametersBetweenSamples(DataGridShannonGU, , oSheet3)

        End With

        ' Excel becomes visible only after every selected sheet is filled, leaving the unsaved
        ' workbook open for the user. Setting oExcel to Nothing drops this method's reference
        ' without calling Quit, so Excel stays open.
        oExcel.Visible = True
        oExcel = Nothing
        ' The cursor is restored only on this normal path. No error handling surrounds the method,
        ' so an exception from Excel or from a fill call ends the handler early, with the wait
        ' cursor still set and Excel still hidden.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
End Class
