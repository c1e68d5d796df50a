' Loads message texts from an XML file in the application startup folder and looks up a message's
' text or its MsgBoxStyle attribute by an XPath expression. Callers share one instance from
' getInstance. The file is chosen from common.TypeOfData on that shared instance, so NewInstance
' must run after common is set for the type-specific file to be used. Lookups catch every failure
' and fall back to the Information style, empty text or a caller's default.
Imports System.Xml
Public Class clsMessages
    Dim doc As XmlDocument = New XmlDocument
    Private mvarObjCommon
    ''' <summary>
    ''' Created lazily by getInstance and returned to every later caller.
    ''' </summary>
    Private Shared oMessages As clsMessages = Nothing

    Public Property common()
        Get
            common = mvarObjCommon
        End Get
        Set(ByVal value)
            mvarObjCommon = value
        End Set
    End Property

    Sub New()
        LoadXmlFileWithMessageDescription()
    End Sub

    Private Sub LoadXmlFileWithMessageDescription()
        Dim strFilePath As String = Application.StartupPath + "\Messages.xml"
        ' The first construction runs inside getInstance before oMessages is assigned, so it
        ' always loads the default Messages.xml; the TypeOfData choice applies only to later
        ' constructions.
        If Not oMessages Is Nothing Then
            If oMessages.common.TypeOfData.Equals("Resistance") Then
                strFilePath = Application.StartupPath + "\MessagesResistance.xml"
            ElseIf oMessages.common.TypeOfData.Equals("Virulence") Then
                strFilePath = Application.StartupPath + "\Messages.xml"
            End If
        End If
        ' If the file is absent, doc stays empty, every SelectSingleNode returns Nothing, and
        ' lookups fall to their defaults.
        If System.IO.File.Exists(strFilePath) Then
            doc.Load(strFilePath)
        End If
    End Sub

    Public Shared Function getInstance() As clsMessages
        If oMessages Is Nothing Then
            oMessages = New clsMessages
        End If
        Return oMessages
    End Function

    ''' <summary>
    ''' Reloads this instance's document from the file for the shared instance's TypeOfData. Any
    ''' value other than "Resistance" or "Virulence" leaves the path empty, so File.Exists is false
    ''' and the current document is kept.
    ''' </summary>
    Public Sub NewInstance()
        Dim strFilePath As String = ""
        If oMessages.common.TypeOfData.Equals("Resistance") Then
            strFilePath = Application.StartupPath + "\MessagesResistance.xml"
        ElseIf oMessages.common.TypeOfData.Equals("Virulence") Then
            strFilePath = Application.StartupPath + "\Messages.xml"
        End If
        If System.IO.File.Exists(strFilePath) Then
            doc.Load(strFilePath)
        End If
    End Sub


    ''' <summary>
    ''' Returns the MsgBoxStyle as numeric text, so "Critical" becomes "16". Attribute text that
    ''' matches no case is returned unchanged. A missing node or attribute throws inside the Try and
    ''' yields the Information style.
    ''' </summary>
    Function getMessageBoxStyle(ByVal nodeMesssage As String) As String
        Dim node As XmlNode
        Dim str As String = ""
        Try
            node = doc.SelectSingleNode(nodeMesssage)
            str = node.Attributes("MsgBoxStyle").Value
            Select Case str.Trim.ToLower
                Case "critical"
                    str = MsgBoxStyle.Critical
                Case "information"
                    str = MsgBoxStyle.Information
                Case "msgboxhelp"
                    str = MsgBoxStyle.MsgBoxHelp
                Case "question"
                    str = MsgBoxStyle.Question
                Case "okcancel"
                    str = MsgBoxStyle.OkCancel
            End Select
        Catch ex As Exception
            str = MsgBoxStyle.Information
        Finally
            Try
            Catch ex As Exception
            End Try
        End Try
        Return str
    End Function

    ''' <summary>
    ''' A missing node throws on InnerText, which is caught, so the result is "" and never Nothing.
    ''' </summary>
    Function getMessageDescription(ByVal nodeMesssage As String) As String
        Dim node As XmlNode
        Dim str As String = ""
        Try
            node = doc.SelectSingleNode(nodeMesssage)
            If node.InnerText.Length > 0 Then
                str = node.InnerText
            End If
        Catch ex As Exception
        Finally
            Try
            Catch ex As Exception
            End Try
        End Try
        Return str
    End Function

    ''' <summary>
    ''' An empty result, from a missing node or empty text, is replaced by difaltValue.
    ''' </summary>
    Function getMessageDescription(ByVal nodeMesssage As String, ByVal difaltValue As String) As String
        Dim str As String = ""
        str = getMessageDescription(nodeMesssage)
        If str.Equals("") Then
            str = difaltValue
        End If
        Return str
    End Function

    ''' <summary>
    ''' After this call doc is Nothing, so later lookups on this instance throw inside their Try
    ''' blocks and return "" or the Information style.
    ''' </summary>
    Public Sub dispose()
        Try
            If Not doc Is Nothing Then
                doc = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
