' Turns the child elements of one node in TypeOfData.xml, found beside the executable, into a
' table that maps each element name to its trimmed inner XML.
Imports System.Xml
Public Class clsTabPagesCaption
    Private sFilePath As String = Application.StartupPath & "\TypeOfData.xml"
    Public Sub New()

    End Sub

    Public Function getHashTable(ByVal sNode As String) As Hashtable
        Dim hTable As New Hashtable
        Dim xmlDoc As New XmlDocument
        Dim iIndex As Integer
        Dim xmlChildNode As XmlNode


        Try
            xmlDoc.Load(sFilePath)

            ' If the XPath matches nothing, reading ChildNodes throws, and the caller gets an
            ' empty table.
            Dim xmlNode As XmlNode = xmlDoc.SelectSingleNode(sNode)

            For iIndex = 0 To xmlNode.ChildNodes.Count - 1
                xmlChildNode = xmlNode.ChildNodes(iIndex)
                ' A repeated element name makes Add throw, which stops the loop but keeps the
                ' entries already added.
                hTable.Add(xmlChildNode.LocalName, If(xmlChildNode.InnerXml.Trim, ""))
            Next

        Catch ex As Exception

        End Try


        Return hTable
    End Function

End Class
