' Acts as the MDI parent window that shows one screen at a time in its client area and routes the
' data-entry menu's commands to the open child named frmDataEntry. Every screen switch first goes
' through closeCurrentForms, which asks before closing a data-entry child and returns False when
' the user cancels. Only after that does it show the new child and set up the menu through
' setMainMenu. Menu commands find their target with GetForm, a lookup by form Name, and skip the
' command when no such child is open. The messages object loaded in the constructor and the
' clsCommon instance fetched on Load are shared with the children, and bExitConfirmed links
' MainMenuExit to the Closing handler so the exit question is asked only once.
Imports DataEntry
Imports System.ComponentModel

Public Class frmMain
    ''' <summary>
    ''' Prefix of this form's message paths; message ids such as M100300 and M100350 are appended to
    ''' it before the lookup in clsMessages.
    ''' </summary>
    Private Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/FRMMAIN/"

    ''' <summary>
    ''' Progress panel added to StatusBar1 on Load; it is the second panel in the bar, so it sits at
    ''' index 1.
    ''' </summary>
    Private psbp As Common.ProgressStatusBarPanel
    Dim oMessages As Common.clsMessages
    Dim oCommonFunction As New Common.clsCommonFunction
    ''' <summary>
    ''' Set from clsCommon.getInstance on Load and handed to the wizard and analysis screens, so
    ''' they receive the value this form holds.
    ''' </summary>
    Dim oCommon As clsCommon
    ''' <summary>
    ''' True only while Application.Exit runs inside MainMenuExit; while it is True, frmMain_Closing
    ''' skips its own yes/no question.
    ''' </summary>
    Private bExitConfirmed As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Loads the messages object right after the controls are built, so prompts can be looked
        ' up from Load onward and in every menu handler and in the Closing handler.
        setComponent()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The status bar is built in order: panel 0 shows the ready text, the progress panel is
        ' added next and this date panel last, giving indices 0, 1 and 2.
        Dim statusPanel As New StatusBarPanel
        psbp = New Common.ProgressStatusBarPanel(Me.StatusBar1)
        StatusBar1.Panels(0).Text = "Ready..."
        StatusBar1.Panels.Add(psbp)
        psbp.AutoSize = StatusBarPanelAutoSize.Spring
        psbp.Style = StatusBarPanelStyle.OwnerDraw
        StatusBar1.Panels.Add(statusPanel)
        statusPanel.BorderStyle = StatusBarPanelBorderStyle.Sunken
        ' Both the time in the tooltip and the date in the text are taken once, when the form
        ' loads.
        statusPanel.ToolTipText = DateTime.Now.ToShortTimeString
        statusPanel.Text = DateTime.Today.ToLongDateString
        statusPanel.AutoSize = StatusBarPanelAutoSize.Contents
        StatusBar1.ShowPanels = True
        ' Index 1 is the progress panel psbp, which is right-aligned here and given the date
        ' panel's width plus 40 pixels; for example, a 200-pixel date panel gives it 240 pixels.
        StatusBar1.Panels(1).Alignment = HorizontalAlignment.Right
        StatusBar1.Panels(1).Width = statusPanel.Width + 40
        ' Panel 0 gets the form width less the date panel and a 140-pixel margin: a 900-pixel form
        ' with a 200-pixel date panel gives 900 - 200 - 140 = 560 pixels.
        StatusBar1.Panels(0).Width = Me.Width - statusPanel.Width - 140
        ' Fetched before setMenu, so the shared instance exists before any screen that receives it
        ' can be opened.
        oCommon = clsCommon.getInstance
        setMenu()

    End Sub
    Public Sub setComponent()
        oMessages = Common.clsMessages.getInstance
    End Sub
    ''' <summary>
    ''' Replaces the current children with the borderless frmMenu start screen; if the user cancels
    ''' in closeCurrentForms, the open screens stay and nothing is shown.
    ''' </summary>
    Public Sub setMenu()
        Dim ofrmMenu As New frmMenu
        If Me.closeCurrentForms Then
            ' The start screen uses the same MainMenuDataEntry menu but makes no setMainMenu call.
            Me.Menu = Me.MainMenuDataEntry
            With ofrmMenu
                .MdiParent = Me
                .ControlBox = False
                .FormBorderStyle = FormBorderStyle.None
                .Show()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens the data entry wizard with oCommon after the current children close. The number given
    ''' to setMainMenu differs per screen: 2 for data transformation, 3 descriptive, 4 diversity, 5
    ''' supplement and 7 here.
    ''' </summary>
    Public Sub setDataEntry()
        Dim ofrmWizard As New frmWizard
        If Me.closeCurrentForms Then
            Me.Menu = Me.MainMenuDataEntry
            oCommonFunction.setMainMenu(Me.MainMenuDataEntry, 7, Me)
            With ofrmWizard
                .oCommon = oCommon
                .MdiParent = Me
                .ControlBox = False
                .FormBorderStyle = FormBorderStyle.None
                .Show()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Opens the descriptive analysis screen with the wait cursor shown. It reuses a child named
    ''' frmDataEntry if one is still open; otherwise it creates one and hands it oCommon and the
    ''' status bar.
    ''' </summary>
    Private Sub setMainDescriptiveAnalysis()
        Dim ofrmDataEntry As DescriptiveAnalysis.frmDataEntry
        With Me
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            If Me.closeCurrentForms Then
                Me.Menu = Me.MainMenuDataEntry
                oCommonFunction.setMainMenu(Me.MainMenuDataEntry, 3, Me)
                ' GetForm returns a Form, which is converted implicitly to the declared type; the
                ' .psbp set below receives StatusBar1 itself, not this form's progress panel.
                ofrmDataEntry = Me.GetForm("frmDataEntry")
                If IsNothing(ofrmDataEntry) Then
                    ofrmDataEntry = New DescriptiveAnalysis.frmDataEntry
                    With ofrmDataEntry
                        .MdiParent = Me
                        .ControlBox = False
                        .oCommon = oCommon
                        .psbp = Me.StatusBar1
                        .Text = ""
                        .Show()
                    End With
                End If
            End If
        End With
        ' Reset outside the If, so the wait cursor also ends when the user cancels.
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Same steps as setMainDescriptiveAnalysis for the diversity screen; both look up the Name
    ''' frmDataEntry, so a child of either kind with that Name counts as already open.
    ''' </summary>
    Private Sub setMainDiversityAnalysis()
        Dim ofrmDataEntry As DiversityAnalysis.frmDataEntry
        With Me
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            If Me.closeCurrentForms Then
                Me.Menu = Me.MainMenuDataEntry
                oCommonFunction.setMainMenu(Me.MainMenuDataEntry, 4, Me)
                ofrmDataEntry = Me.GetForm("frmDataEntry")
                If IsNothing(ofrmDataEntry) Then
                    ofrmDataEntry = New DiversityAnalysis.frmDataEntry
                    With ofrmDataEntry
                        .MdiParent = Me
                        .ControlBox = False
                        .oCommon = oCommon
                        .psbp = Me.StatusBar1
                        .Text = ""
                        .Show()
                    End With
                End If
            End If
        End With
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns the first MDI child whose Name equals sFormName, or Nothing when none matches; only
    ''' the Name is compared, never the form's type.
    ''' </summary>
    Private Function GetForm(ByVal sFormName As String) As Form
        With Me
            Dim itm As Form
            For Each itm In .MdiChildren
                If itm.Name = sFormName Then
                    Return itm
                End If
            Next
            Return Nothing
        End With
    End Function

    ''' <summary>
    ''' Closes every MDI child. It asks first for each child from the DataEntry assembly named
    ''' frmDataEntry or frmDifferentialSet, and returns False when any such prompt is cancelled.
    ''' </summary>
    Private Function closeCurrentForms() As Boolean
        Dim ofrm As System.Windows.Forms.Form
        Dim retval As Boolean
        Dim oName As String
        Dim oTitle As String
        Dim intRetVal As Integer


        With Me
            retval = True
            ' MdiChildren returns an array, so closing children inside the loop does not disturb
            ' the iteration.
            For Each ofrm In .MdiChildren
                ' And and Or evaluate all their operands here; CompanyName comes from the assembly
                ' that holds the child form.
                If ofrm.CompanyName.Equals("DataEntry") And
                    (ofrm.Name.Equals("frmDataEntry") Or ofrm.Name.Equals("frmDifferentialSet")) Then


                    oTitle = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/" & "DATAENTRY" & "/" & "TITLE")
                    oName = oMessages.getMessageDescription(XmlMessagesNode & "M100350", "M100350")
                    intRetVal = MsgBox(oName, MsgBoxStyle.OkCancel + MsgBoxStyle.Question, oTitle)
                    ' Once retval is False it stays False: children before the cancelled one are
                    ' already closed, the rest stay open, and any later matching child still gets
                    ' its prompt. Example: with children A, B (data entry, cancelled) and C, A
                    ' closes while B and C remain.
                    If intRetVal = vbCancel Then
                        retval = False
                    End If
                End If
                If retval Then ofrm.Close()
            Next

            ' With no children the loop is skipped and the result is True, so the caller goes
            ' ahead.
            closeCurrentForms = retval
        End With
    End Function

    ''' <summary>
    ''' Asks yes/no and exits; unlike MainMenuExit it leaves bExitConfirmed False, so
    ''' frmMain_Closing asks its own question as well.
    ''' </summary>
    Private Sub MenuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim intRetVal As Integer
        Dim oName As String
        oName = oMessages.getMessageDescription(XmlMessagesNode & "M100300", " Are you sure ?")
        intRetVal = MsgBox(oName, MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If intRetVal = vbYes Then
            Application.Exit()
        End If
    End Sub


    Private Sub MenuDataEntryExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntryExit.Click
        MainMenuExit()
    End Sub

    ''' <summary>
    ''' Shows the export dialog, then passes its settings to the open frmDataEntry. Type 1 goes to
    ''' SetDataExportVAT, type 2 goes to SetDataExportTXT with the delimiters, skip count and header
    ''' flag, and any other type does nothing.
    ''' </summary>
    Private Sub MenuDataEntrySaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntrySaveAs.Click
        Dim ofrmSaveAs As New frmExportData
        With ofrmSaveAs
            .ShowDialog()
        End With
        ' The dialog reports cancellation by setting Cancel to the string "Cancel".
        If ofrmSaveAs.Cancel = "Cancel" Then
            Exit Sub
        End If
        Dim oName As String
        oName = ofrmSaveAs.txtFileName.Text
        Dim nType As Integer
        nType = ofrmSaveAs.FileType
        Dim oColumnDelimiter As String
        oColumnDelimiter = ofrmSaveAs.ColumnDelmiter
        Dim oRowDelimiter As String
        oRowDelimiter = ofrmSaveAs.RowDelimiter
        Dim nSkipRows As Integer
        nSkipRows = ofrmSaveAs.SkipRows
        Dim nFirstRowHasColName As Integer
        nFirstRowHasColName = ofrmSaveAs.FirstRowHasColName
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        ' The dialog is shown even when no data entry child is open; its input is then dropped.
        If Not IsNothing(ofrmDataEntry) Then
            Select Case (nType)
                Case 1 'Export of VAT.mdf
                    ofrmDataEntry.SetDataExportVAT(oName, nType, "SaveAs")

                Case 2  '*.txt

                    ofrmDataEntry.SetDataExportTXT(oName, oRowDelimiter, oColumnDelimiter, nSkipRows, nFirstRowHasColName, "SaveAs")

            End Select
        End If
    End Sub


    ''' <summary>
    ''' Save passes an empty name, nType left at its default 0 and the mode "Save"; which file is
    ''' written is decided inside SetDataExportVAT.
    ''' </summary>
    Private Sub MenuDataEntrySave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntrySave.Click
        Dim nType As Integer
        Dim oName As String
        oName = ""
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.SetDataExportVAT(oName, nType, "Save")
        End If
    End Sub

    Private Sub MenuDataEntryAndTransformations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntryAndTransformations.Click
        Me.setDataEntry()
    End Sub

    Private Sub MenuDataEntryDescriptiveAnalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntryDescriptiveAnalysis.Click
        Me.setMainDescriptiveAnalysis()
    End Sub

    Private Sub MenuDataEntryDiversityAnalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntryDiversityAnalysis.Click
        Me.setMainDiversityAnalysis()
    End Sub

    Private Sub MenuDataEntryTransposition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntryTransposition.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.Transposition()
        End If

    End Sub

    Private Sub MenuDataEntryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntryReset.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.GoReset()
        End If
    End Sub

    ''' <summary>
    ''' Opens frmReplace with the data entry form's WizardClass, then applies its find and replace
    ''' values through CorrectionMissingData.
    ''' </summary>
    Private Sub MenuDataEntryReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntryReplace.Click
        Dim ofrmReplace As New frmReplace
        Dim ofrmDataEntry As frmDataEntry
        Dim bAllColumn_Row As Boolean
        Dim bAllData As Boolean
        Dim bAllowReplace As Boolean
        Dim oFindWhat As String
        Dim oReplaceWhat As String
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If IsNothing(ofrmDataEntry) Then
            Exit Sub
        End If
        With ofrmReplace
            .WizardClass = ofrmDataEntry.WizardClass
            ' ShowDialog blocks until the dialog closes, so its properties are read only after the
            ' user has finished.
            .ShowDialog()
            If .Cancel = "Cancel" Then
                Exit Sub
            End If
            bAllowReplace = .AllowReplace
            oFindWhat = .FindWhat
            oReplaceWhat = .ReplaceWhat
        End With
        If Not IsNothing(ofrmDataEntry) Then
            ' bAllColumn_Row and bAllData are never assigned, so both are passed as False.
            ofrmDataEntry.CorrectionMissingData(bAllColumn_Row, bAllData, bAllowReplace, oFindWhat, oReplaceWhat)
        End If
    End Sub

    Private Sub MenuDataEntryTransformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntryTransformation.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.ZeroOneTranformation()
        End If

    End Sub

    Private Sub MenuDataEntryExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntryExcel.Click
        Dim ofrmDataEntry As New frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.DataEntryExcel()
        End If
    End Sub

    Private Sub MainMenuDiversityAnalysisDataEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.setDataEntry()
    End Sub

    Private Sub MainMenuDescriptiveAnalysisExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MainMenuExit()
    End Sub

    Private Sub MainMenuDescriptiveAnalysisDataEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.setDataEntry()
    End Sub

    Private Sub MainMenuDiversityAnalysisExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MainMenuExit()
    End Sub

    Private Sub MainMenuSupplementExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MainMenuExit()
    End Sub

    ''' <summary>
    ''' Shared exit path for the Exit menu commands; only a Yes answer starts the shutdown.
    ''' </summary>
    Private Sub MainMenuExit()
        Dim oName As String
        Dim intRetVal As Integer

        oName = oMessages.getMessageDescription(XmlMessagesNode & "M100300", " Are you sure ?")
        intRetVal = MsgBox(oName, MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If intRetVal = vbYes Then
            ' The flag is True only while Application.Exit runs, so frmMain_Closing, raised from
            ' inside it, skips the second question. If a data-entry prompt cancels the close, Exit
            ' returns and the flag is cleared, so a later close asks again.
            bExitConfirmed = True
            Application.Exit()
            bExitConfirmed = False
        End If
    End Sub

    Private Sub MainMenuSupplementHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim oHelp As String
        Dim oProcess As System.Diagnostics.Process
        ' Opens Help\VAT.HLP under the startup folder through the shell, so the program registered
        ' for .HLP files shows it; WaitForExit then blocks this window until that process ends.
        oHelp = Application.StartupPath & "\Help\" & "VAT" & ".HLP"
        oProcess = New System.Diagnostics.Process
        With oProcess
            .StartInfo.FileName = oHelp
            .StartInfo.UseShellExecute = True
            .StartInfo.RedirectStandardInput = False
            .Start()
            .WaitForExit()
            .Close()
        End With

    End Sub

    Private Sub MainMenuDataTransformationDataEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.setDataEntry()
    End Sub

    ''' <summary>
    ''' Runs on each close of the main window, whether from the window button or from
    ''' Application.Exit. Each data-entry child gets an OK/Cancel prompt, and Cancel on any of them
    ''' keeps the application open.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim intRetVal As Integer
        Dim oName As String = " Are you sure exit from application ? "
        Dim ofrm As System.Windows.Forms.Form
        Dim retval As Boolean
        Dim oTitle As String

        With Me
            retval = True
            ' Unlike closeCurrentForms, this loop closes nothing; it only sets e.Cancel, and an OK
            ' on a later child does not undo an earlier Cancel.
            For Each ofrm In .MdiChildren
                If ofrm.CompanyName.Equals("DataEntry") And
                    (ofrm.Name.Equals("frmDataEntry") Or ofrm.Name.Equals("frmDifferentialSet")) Then
                    oTitle = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/" & "DATAENTRY" & "/" & "TITLE")
                    oName = oMessages.getMessageDescription(XmlMessagesNode & "M100350", "M100350")
                    intRetVal = MsgBox(oName, MsgBoxStyle.OkCancel + MsgBoxStyle.Question, oTitle)
                    If intRetVal = vbCancel Then
                        retval = False
                        e.Cancel = True
                    End If
                End If
            Next
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            ' The final yes/no runs only when no prompt was cancelled and MainMenuExit has not
            ' already asked.
            If retval And Not bExitConfirmed Then
                ' oName still holds the built-in text unless the loop asked, in which case it
                ' holds the M100350 text; either one is passed as the second argument of the
                ' lookup.
                oName = oMessages.getMessageDescription(XmlMessagesNode & "M100300", oName)
                intRetVal = MsgBox(oName, MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If intRetVal = vbNo Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            End If
        End With
        ' Restored outside the With, so it runs whether or not the close was cancelled.
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the data transformation screen the same way as the analysis screens, looking it up by
    ''' the Name frmDataTransformation; it is given the status bar only.
    ''' </summary>
    Private Sub setMainDataTransformation()
        Dim ofrmDataTransformation As DataEntry.frmDataTransformation
        With Me
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            If Me.closeCurrentForms Then
                Me.Menu = Me.MainMenuDataEntry
                oCommonFunction.setMainMenu(Me.MainMenuDataEntry, 2, Me)
                ofrmDataTransformation = Me.GetForm("frmDataTransformation")
                If IsNothing(ofrmDataTransformation) Then
                    ofrmDataTransformation = New DataEntry.frmDataTransformation
                    With ofrmDataTransformation
                        .MdiParent = Me
                        .ControlBox = False
                        .psbp = Me.StatusBar1
                        .Text = ""
                        .Show()
                    End With
                End If
            End If
        End With
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub
    Private Sub MenuDataEntryDataTransformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntryDataTransformation.Click
        Me.setMainDataTransformation()
    End Sub

    Private Sub MenuDataEntryMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntryMainMenu.Click
        Me.setMenu()
    End Sub

    ''' <summary>
    ''' Like the other grid commands in this form, this forwards to the open frmDataEntry and does
    ''' nothing when none is open.
    ''' </summary>
    Private Sub MenuMenuDataEntryAddCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMenuDataEntryAddCol.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.AddCol()
        End If
    End Sub

    Private Sub MenuMenuDataEntryAddRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMenuDataEntryAddRow.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.AddRow()
        End If

    End Sub


    Private Sub MenuMenuDataEntryInsertCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMenuDataEntryInsertCol.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.InsertCol()
        End If
    End Sub

    Private Sub MenuMenuDataEntryInsertRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMenuDataEntryInsertRow.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")

        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.InsertRow()
        End If
    End Sub

    Private Sub MenuMenuDataEntryDelCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMenuDataEntryDelCol.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.DelCol()
        End If
    End Sub

    Private Sub MenuMenuDataEntryDelRow_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMenuDataEntryDelRow.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.DelRow()
        End If
    End Sub

    Private Sub MenuMenuDataEntryRenameColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMenuDataEntryRenameColumn.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.RenameColumnNameInGrid()
        End If
    End Sub

    ''' <summary>
    ''' Opens the menu of the supplementary tools after closing the current children, as the start
    ''' menu's Supplement button does.
    ''' </summary>
    Private Sub MenuDataEntrySuplement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntrySuplement.Click
        ' The supplement menu receives MainMenuDataEntry through oMenu, and setMainMenu is given 5
        ' for this screen.
        Dim ofrmSupplement As New Supplement.frmMenu
        If Me.closeCurrentForms Then
            Me.Menu = Me.MainMenuDataEntry
            oCommonFunction.setMainMenu(Me.MainMenuDataEntry, 5, Me)
            With ofrmSupplement
                .oMenu = Me.MainMenuDataEntry
                .MdiParent = Me
                .ControlBox = False
                .FormBorderStyle = FormBorderStyle.None
                .Show()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Suplement Applications > Merge of Files.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        openSupplement(New Supplement.frmMergeOfFiles)
    End Sub

    ''' <summary>
    ''' Suplement Applications > Heuristic algorithm for optimal sample size.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        openSupplement(New Supplement.frmHAOSS_)
    End Sub

    ''' <summary>
    ''' Shows a supplementary screen in place of the current children, as Supplement.frmMenu opens
    ''' its screens.
    ''' </summary>
    Private Sub openSupplement(ByVal oForm As Form)
        ' The menu is left as it is, with no setMainMenu call, unlike MenuDataEntrySuplement.
        If Me.closeCurrentForms Then
            With oForm
                .MdiParent = Me
                .ControlBox = False
                .Text = ""
                .Show()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Looks up the data entry child each time, since the user may have switched screens since the
    ''' last command.
    ''' </summary>
    Private Sub MenuDataEntryFindInvalidCell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntryFindInvalidCell.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.FindInvalidCell()
        End If
    End Sub

    Private Sub MenuDataEntryListInvalidCell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataEntryListInvalidCell.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.ListInvalidCell()
        End If
    End Sub

    Private Sub MenuMenuDataEntryMissingDataDelRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMenuDataEntryMissingDataDelRow.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.DelMissingDataRow()
        End If
    End Sub

    Private Sub MenuMenuDataEntryMissingDataDelCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMenuDataEntryMissingDataDelCol.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.DelMissingDataCol()
        End If
    End Sub

    Private Sub MenuMenuDataEntryRenameRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMenuDataEntryRenameRow.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.RenameRowNameInGrid()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the replace command: the dialog gets WizardClass, a "Cancel" result stops
    ''' the command, and otherwise ReplaceWhat is handed to FillEmptyCellDataGrid.
    ''' </summary>
    Private Sub MenuMenuDataEntryMissingDataEmpty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMenuDataEntryMissingDataEmpty.Click
        Dim oFillEmptyCell As New DataEntry.frmFillEmptyCell
        Dim ofrmDataEntry As frmDataEntry
        Dim sReplaceWhat As String
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If IsNothing(ofrmDataEntry) Then
            Exit Sub
        End If
        With oFillEmptyCell
            .WizardClass = ofrmDataEntry.WizardClass
            .ShowDialog()

            If .Cancel = "Cancel" Then
                Exit Sub
            End If

            sReplaceWhat = .ReplaceWhat
        End With
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.FillEmptyCellDataGrid(sReplaceWhat)
        End If
    End Sub

    Private Sub MenuMenuDataEntryMissingDataRows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMenuDataEntryMissingDataRows.Click
        Dim ofrmDataEntry As frmDataEntry
        ofrmDataEntry = Me.GetForm("frmDataEntry")
        If Not IsNothing(ofrmDataEntry) Then
            ofrmDataEntry.DeleteRowInGrid()
        End If
    End Sub
    ''' <summary>
    ''' Shows the About box modally; it does not depend on which child is open.
    ''' </summary>
    Private Sub MenuDataEntryAbout_Click(sender As Object, e As EventArgs) Handles MenuDataEntryAbout.Click
        Dim ofrmAbout As New Common.frmAbout
        ofrmAbout.ShowDialog()
    End Sub
End Class
