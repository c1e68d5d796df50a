''' <summary>
''' Asks what to find and what to put in its place; a replacement the data type does not allow is
''' refused. Cancel stays "Cancel" unless the values are confirmed.
''' </summary>
Public Class frmReplace
    Public WizardClass As clsWizard
    Public Cancel As String = "Cancel"
    Public AllowReplace As Boolean
    Public FindWhat As String = ""
    Public ReplaceWhat As String = ""

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        If chkReplace.Checked AndAlso Not WizardClass.IsValidValue(txtReplaceWhat.Text, Text) Then
            txtReplaceWhat.Focus()
            Exit Sub
        End If
        FindWhat = txtFindWhat.Text
        ReplaceWhat = txtReplaceWhat.Text
        AllowReplace = chkReplace.Checked
        Cancel = "Ok"
        Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
End Class
