''' <summary>
''' Windows form whose constructor only runs its generated component initialization.
''' </summary>
Public Class frmPermutatiom

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
