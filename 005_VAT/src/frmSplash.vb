Public Class frmSplash
    ''' <summary>
    ''' Trailing slash is needed because the message id is appended directly.
    ''' </summary>
    Private Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/FRMSPLASH/"
    Private oMessages As Common.clsMessages
    Private oCommon As clsCommon

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        oCommon = clsCommon.getInstance()
        ' Set here so it is ready before Load reads it.
        oMessages = Common.clsMessages.getInstance()
        oMessages.common = oCommon
    End Sub

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With oMessages
            ' Key becomes MESSAGES/FORMSMESSAGES/FRMSPLASH/M100000; the designer wording is passed
            ' as second argument.
            Me.lblWait.Text = .getMessageDescription(XmlMessagesNode & "M100000", Me.lblWait.Text)
        End With
    End Sub

End Class
