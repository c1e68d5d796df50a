' Holds a message-path constant, a messages holder and a helper that passes Doubles to the shared
' common-function object for formatting.
Partial Public Class clsExcel

    #Region "LocalVariables Declaration"

    Private Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/"
    Private oMessages As Common.clsMessages
    Private oCommonFunction As New Common.clsCommonFunction

    #End Region

    #Region "Common Function"

    Public Function OneZeroFormat(ByVal value As Double) As String
        ' CSng narrows the value to Single first, so digits beyond Single precision are lost
        ' before formatting.
        Return oCommonFunction.OneZeroFormat(CSng(value))
    End Function

    #End Region

End Class
