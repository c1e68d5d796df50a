''' <summary>
''' Acts as a launcher screen inside an MDI container: on load it fills the group title and two
''' labels with text from a shared message store, and each button handler opens one analysis form in
''' its place. Every handler follows the same sequence: show a wait cursor, pass oMenu, the value 5
''' and the MDI parent to setMainMenu, attach the new form to this form's parent, show it, then
''' close this menu. Only Load fills oMessages, and no button handler uses it. oMenu is only read
''' here, so whoever creates this form must set it before any button is pressed.
''' </summary>
Public Class frmMenu
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Declared with no type, so it is Object and every use is late-bound; nothing in this class
    ''' assigns it.
    ''' </summary>
    Public oMenu
    ''' <summary>
    ''' Message keys are this path plus a code, so the key for lblMergeOfFiles becomes
    ''' "MESSAGES/FORMSMESSAGES/FRMMENUSUPPLEMENT/M310520".
    ''' </summary>
    Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/FRMMENUSUPPLEMENT/"
    Dim oMessages As Common.clsMessages
    ''' <summary>
    ''' One helper instance, created with the form and reused by every button handler.
    ''' </summary>
    Dim oCommonFunction As New Common.clsCommonFunction()

    Private Sub cmdDifAmongPopulations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDifAmongPopulations.Click
        Dim oDifAmongPopulations As New frmDifAmongPopulations()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        With oCommonFunction
            .setMainMenu(oMenu, 5, Me.MdiParent)
        End With
        With oDifAmongPopulations
            ' For an MDI child, ParentForm returns its MDI parent, so the new form joins the same
            ' container; this is read before Me.Close below.
            .MdiParent = Me.ParentForm
            .ControlBox = False
            .Text = ""
            .Show()
        End With
        ' Closing comes after Show, so the new form already sits in the container when the menu
        ' disappears.
        Me.Close()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' getInstance supplies the shared message object rather than a new one per load.
        oMessages = Common.clsMessages.getInstance ' access to page Messages
        With oMessages
            ' The group title and both labels are set in one pass, each from its own message code.
            GroupApplications.Text = .getMessageDescription(XmlMessagesNode & "M310500")
            lblDifAmongPopulations.Text = .getMessageDescription(XmlMessagesNode & "M310510")
            lblMergeOfFiles.Text = .getMessageDescription(XmlMessagesNode & "M310520")
        End With
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdMergeOfFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMergeOfFiles.Click
        Dim oFrmMergeOfFiles As New frmMergeOfFiles()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        With oCommonFunction
            .setMainMenu(oMenu, 5, Me.MdiParent)
        End With
        With oFrmMergeOfFiles
            .MdiParent = Me.ParentForm
            .ControlBox = False
            .Text = ""
            .Show()
        End With
        Me.Close()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdDescriptiveAnalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDescriptiveAnalysis.Click
        ' This button opens frmMatrixDistance, not a form named after the button.
        Dim oFrmDescriptiveAnalysis As New frmMatrixDistance()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        With oCommonFunction
            .setMainMenu(oMenu, 5, Me.MdiParent)
        End With
        With oFrmDescriptiveAnalysis
            .MdiParent = Me.ParentForm
            .ControlBox = False
            .Text = ""
            .Show()
        End With
        Me.Close()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdADO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdADO.Click
        Dim oFrmMergeDistanceMatrix As New frmMergeDistanceMatrix()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        With oCommonFunction
            .setMainMenu(oMenu, 5, Me.MdiParent)
        End With
        With oFrmMergeDistanceMatrix
            .MdiParent = Me.ParentForm
            ' Unlike the other handlers, ControlBox is left unchanged here, so this form keeps its
            ' own setting.
            .Text = ""
            .Show()
        End With
        Me.Close()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdDiversityAndDistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDiversityAndDistance.Click
        Dim oFrmDiversityAndDistance As New frmDiversityAndDistance()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        With oCommonFunction
            .setMainMenu(oMenu, 5, Me.MdiParent)
        End With
        With oFrmDiversityAndDistance
            .MdiParent = Me.ParentForm
            .ControlBox = False
            .Text = ""
            .Show()
        End With
        Me.Close()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdObdefenMartinov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdObdefenMartinov.Click
        Dim oFrmObdefenMartinov As New frmObdefenMartinov()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        With oCommonFunction
            .setMainMenu(oMenu, 5, Me.MdiParent)
        End With
        With oFrmObdefenMartinov
            .MdiParent = Me.ParentForm
            .ControlBox = False
            .Text = ""
            .Show()
        End With
        Me.Close()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdNormalizationMatrix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNormalizationMatrix.Click
        Dim oFrmNormalizationMatrix As New frmNormalizationMatrix()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        With oCommonFunction
            .setMainMenu(oMenu, 5, Me.MdiParent)
        End With
        With oFrmNormalizationMatrix
            ' Same attach, hide-title and show pattern as the other handlers, here for
            ' frmNormalizationMatrix.
            .MdiParent = Me.ParentForm
            .ControlBox = False
            .Text = ""
            .Show()
        End With
        Me.Close()
        ' The default cursor is restored after Close, so the wait cursor lasts through the whole
        ' switch.
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
End Class
