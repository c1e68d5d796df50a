''' <summary>
''' Shows a longer message, such as a list of errors, in a read-only multi-line text box; the
''' caller sets txtMsgBox.Text and calls ShowDialog.
''' </summary>
Public Class frmMsgBox
    Inherits System.Windows.Forms.Form

    Public WithEvents txtMsgBox As New System.Windows.Forms.TextBox

    Public Sub New()
        With txtMsgBox
            .Multiline = True
            .ReadOnly = True
            .ScrollBars = ScrollBars.Both
            .Dock = DockStyle.Fill
        End With
        Me.Controls.Add(txtMsgBox)
        Me.ClientSize = New System.Drawing.Size(500, 300)
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub
End Class
