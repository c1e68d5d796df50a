''' <summary>
''' Asks for the value that fills the empty cells; a value the data type does not allow is
''' refused. Cancel stays "Cancel" unless the value is confirmed.
''' </summary>
Public Class frmFillEmptyCell
    Public WizardClass As clsWizard
    Public Cancel As String = "Cancel"
    Public ReplaceWhat As String = ""

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        If Not WizardClass.IsValidValue(txtReplaceWhat.Text, Text) Then
            txtReplaceWhat.Focus()
            Exit Sub
        End If
        ReplaceWhat = txtReplaceWhat.Text
        Cancel = "Ok"
        Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
End Class
