Public Class frmAbout

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent creates the controls; they are Nothing before it runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

End Class
