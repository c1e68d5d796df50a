'------------------------------------------------------------------------------
' Project     :	VAT
'
' Name        :	frmMenu
'
' Description : Form used as main form for the selection of application
'
'------------------------------------------------------------------------------
Option Explicit On 

Imports Common.clsCommonFunction
Imports System.Windows.Forms 
Imports VAT.clsCommon
Imports VAT.frmMain

Public Class frmMenu 
    Inherits System.Windows.Forms.Form

#Region			" Const "
    ''' <summary>
    ''' Prefix joined with a message id, for example "MESSAGES/FORMSMESSAGES/FRMMENU/M104200".
    ''' </summary>
    Private Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/FRMMENU/"
#End Region

#Region			" Variable Declaration "
	Private oMessages As Common.clsMessages ' variable used for call xmlfile functions
    Private oCommonFunction As New Common.clsCommonFunction	' variable used to call function in user control
    Private oCommon As VAT.clsCommon
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        ' call function for message
        oMessages = Common.clsMessages.getInstance

    End Sub

    Private Sub closeCurrentForms()
        Dim opencf As Form
        ' MdiChildren returns an array, so closing forms inside the loop does not disturb the
        ' iteration.
        For Each opencf In Me.MdiChildren
            opencf.Close()
        Next
    End Sub


    ''' <summary>
    ''' Returns the first child whose Name matches, or Nothing when none does.
    ''' </summary>
    Private Function GetForm(ByVal sFormName As String) As Form
        Dim aform As Form
        For Each aform In Me.MdiChildren
            If aform.Name = sFormName Then Return aform
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Handles the Load event of the frmMenu control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub frmMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oMDI As frmMain
        oMDI = Me.MdiParent

        With oMessages
            GroupTypeOfData.Text = .getMessageDescription(XmlMessagesNode & "M104200", GroupTypeOfData.Text)
            RdoVirulenceData.Text = .getMessageDescription(XmlMessagesNode & "M104300")
            RdoResistanceData.Text = .getMessageDescription(XmlMessagesNode & "M104400")

            GroupApplications.Text = .getMessageDescription(XmlMessagesNode & "M104500")
            lblDataEntry.Text = .getMessageDescription(XmlMessagesNode & "M104600")
            lblDescriptiveAnalysis.Text = .getMessageDescription(XmlMessagesNode & "M104700")
            lblDiversityAnalysis.Text = .getMessageDescription(XmlMessagesNode & "M104800")
            lblSupplement.Text = .getMessageDescription(XmlMessagesNode & "M104900")
            lblDataTransformation.Text = .getMessageDescription(XmlMessagesNode & "M104950", "Data Transformation")

            ' If neither button is checked yet, this restores the choice stored in
            ' common.TypeOfData. Setting Checked raises CheckedChanged, which runs setTypeOfData,
            ' so captions and the main menu are applied again when the menu reopens.
            If (RdoVirulenceData.Checked = False) And (RdoVirulenceData.Checked = False) Then
                ' Exact, case-sensitive match with the strings written in setTypeOfData; any other
                ' value leaves both buttons unchecked.
                If .common.TypeOfData.Equals("Virulence") Then
                    RdoVirulenceData.Checked = True
                ElseIf .common.TypeOfData.Equals("Resistance") Then
                    RdoResistanceData.Checked = True
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets the type of data.
    ''' </summary>
    Private Sub setTypeOfData()
        Dim oMDI As frmMain
        Dim oTabPagesCaption As VAT.clsTabPagesCaption

        oCommon = clsCommon.getInstance

        With oCommon
            ' change tab captions according to the type of data.
            If RdoVirulenceData.Checked Then
                oTabPagesCaption = New VAT.clsTabPagesCaption
                .TypeOfData = "Virulence"
                ' Tab caption tables are looked up by path, for example
                ' "TYPEOFDATA/VIRULENCE/WITHINPOPULATION"; only the type segment differs between
                ' branches.
                .TabWithinPopulation = oTabPagesCaption.getHashTable("TYPEOFDATA/VIRULENCE/WITHINPOPULATION")
                .TabBetweenPopulation = oTabPagesCaption.getHashTable("TYPEOFDATA/VIRULENCE/BETWEENPOPULATION")
            ElseIf RdoResistanceData.Checked Then
                oTabPagesCaption = New VAT.clsTabPagesCaption
                .TypeOfData = "Resistance"
                .TabWithinPopulation = oTabPagesCaption.getHashTable("TYPEOFDATA/RESISTANCE/WITHINPOPULATION")
                .TabBetweenPopulation = oTabPagesCaption.getHashTable("TYPEOFDATA/RESISTANCE/BETWEENPOPULATION")
            End If
        End With

        With oMessages
            ' Load reads TypeOfData back through oMessages.common, so this assignment is what lets
            ' a reopened menu restore the choice.
            .common = oCommon
            .NewInstance()
        End With

        ' The menu must be shown as a child of a frmMain; any other parent fails this implicit
        ' cast, and no parent leaves oMDI Nothing.
        oMDI = Me.ParentForm
        oMDI.Menu = oMDI.MainMenuDataEntry
        With oCommonFunction
            .setMainMenuText(oMDI.MainMenuDataEntry, oMDI)
            .setMainMenu(oMDI.MainMenuDataEntry, 6, oMDI)
        End With

    End Sub

    ''' <summary>
    ''' Handles the Click event of the cmdExit control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ExitFromApplication()
    End Sub

    ''' <summary>
    ''' Exits from the application.
    ''' </summary>
    Private Sub ExitFromApplication()
        Dim vRes As Integer
        Dim sMsg As String
        sMsg = " Are you sure exit from application ? "
        sMsg = oMessages.getMessageDescription(XmlMessagesNode & "M105100", sMsg)

        ' Only Yes exits; No or closing the box leaves the application running.
        vRes = MsgBox(sMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If vRes = MsgBoxResult.Yes Then
            Application.Exit()
        End If
    End Sub

#Region "Click buttons"
    Private Sub cmdDescriptiveAnalysis_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cmdDescriptiveAnalysis.Click
        Dim oForm As New DescriptiveAnalysis.frmDataEntry
        Dim oMDI As VAT.frmMain

        Cursor.Current = Cursors.WaitCursor

        ' This local hides the oCommon field; both come from clsCommon.getInstance.
        Dim oCommon As VAT.clsCommon = clsCommon.getInstance
        oMDI = MdiParent

        oMDI.Menu = oMDI.MainMenuDataEntry
        oCommonFunction.setMainMenu(oMDI.MainMenuDataEntry, 3, oMDI)

        With oForm
            .MdiParent = ParentForm
            .ControlBox = False
            .oCommon = oCommon
            .psbp = oMDI.StatusBar1
            .Text = ""
            .Show()
        End With

        ' The new child is already shown under the MDI parent, so closing the menu leaves that
        ' screen in front; returning needs a new frmMenu.
        Close()

        Cursor.Current = Cursors.Default

    End Sub
    Private Sub cmdDataEntry_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cmdDataEntry.Click
        Dim oForm As New DataEntry.frmWizard
        Dim oMDI As VAT.frmMain

        Cursor.Current = Cursors.WaitCursor

        Dim oCommon As VAT.clsCommon = clsCommon.getInstance
        oMDI = Me.ParentForm

        oCommonFunction.setMainMenu(oMDI.MainMenuDataEntry, 7, oMDI)

        With oForm
            .oCommon = oCommon
            .MdiParent = ParentForm
            .ControlBox = False
            .Show()
        End With

        Close()

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Handles the CheckedChanged event of the RdoVirulenceData control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub RdoVirulenceData_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles RdoVirulenceData.CheckedChanged

        ' set type of data.
        setTypeOfData()
    End Sub

    ''' <summary>
    ''' Handles the CheckedChanged event of the RdoResistanceData control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
	Private Sub RdoResistanceData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
		Handles RdoResistanceData.CheckedChanged

        ' set type of data
        setTypeOfData()
    End Sub

	Private Sub cmdDiversityAnalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
		Handles cmdDiversityAnalysis.Click
        Dim oForm As New DiversityAnalysis.frmDataEntry
        Dim oMDI As VAT.frmMain

        Cursor.Current = Cursors.WaitCursor

        Dim oCommon As VAT.clsCommon = clsCommon.getInstance
        oMDI = MdiParent

        oMDI.Menu = oMDI.MainMenuDataEntry
        oCommonFunction.setMainMenu(oMDI.MainMenuDataEntry, 4, oMDI)

        With oForm
            .MdiParent = ParentForm
            .ControlBox = False
            .oCommon = oCommon
            .psbp = oMDI.StatusBar1
            .Text = ""
            .Show()
        End With

        Close()
        Cursor.Current = Cursors.Default
    End Sub

	''' <summary>
	''' Opens the menu of the supplementary tools in the main window; its buttons set the main menu
	''' through oMenu.
	''' </summary>
	Private Sub cmdSupplement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
		Handles cmdSupplement.Click
		Dim oForm As New Supplement.frmMenu
		Dim oMDI As VAT.frmMain

		Cursor.Current = Cursors.WaitCursor

		oCommon = clsCommon.getInstance
		oMDI = MdiParent

		oMDI.Menu = oMDI.MainMenuDataEntry
		oCommonFunction.setMainMenu(oMDI.MainMenuDataEntry, 5, oMDI)
		With oForm
			.oMenu = oMDI.MainMenuDataEntry
			.MdiParent = oMDI
			.ControlBox = False
			.FormBorderStyle = FormBorderStyle.None
			.Show()
		End With

		Close()
		Cursor.Current = Cursors.Default
	End Sub

	Private Sub cmdTransformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDataTransformation.Click
		Dim oForm As New DataEntry.frmDataTransformation
        Dim oMDI As VAT.frmMain

        Cursor.Current = Cursors.WaitCursor

		Dim oCommon As VAT.clsCommon = clsCommon.getInstance
        oMDI = Me.ParentForm

        oMDI.Menu = oMDI.MainMenuDataEntry
        oCommonFunction.setMainMenu(oMDI.MainMenuDataEntry, 2, oMDI)

        With oForm
            .MdiParent = ParentForm
            .ControlBox = False
            .psbp = oMDI.StatusBar1
            .Text = ""
            .Show()
        End With


        Close()
        Cursor.Current = Cursors.Default
	End Sub
#End Region

End Class
'----------------------------------------------------------------------------------------------------------------------
'End Of Source
'----------------------------------------------------------------------------------------------------------------------
