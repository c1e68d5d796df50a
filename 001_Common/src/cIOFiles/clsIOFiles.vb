' Handles file access for one path given at construction, plus an error logger. clsIOFiles keeps
' text in Xml: ReadFile loads the whole file into it, WriteFile replaces the file with it and
' AppendToFile adds it to the end, so Xml must be set before either write. GetListArray parses the
' file as XML and returns one three-string list per ROW element. Each ErrorLog construction writes
' one timestamped line.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Xml
Namespace cIOFiles
    Public Class clsIOFiles
        ''' <summary>
        ''' The only constructor overwrites this default, so instances built through New never use
        ''' it.
        ''' </summary>
        Private sFilePath As String = "Decode.xml"
        Private sXml As String

        Public Sub New(ByVal sPath As String)
            sFilePath = sPath
        End Sub
        Public Property Xml() As String
            Get
                Return sXml
            End Get
            Set(ByVal Value As String)
                sXml = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns True when the file is gone afterwards or never existed, and False only when
        ''' File.Delete throws.
        ''' </summary>
        Public Function DeleteFile() As Boolean
            DeleteFile = True
            Try
                If File.Exists(sFilePath) Then
                    File.Delete(sFilePath)
                End If
            Catch ex As Exception
                DeleteFile = False
            End Try
        End Function
        Public Function GetListArray() As ArrayList
            Dim objReader As StreamReader
            Dim objFS As FileStream
            Dim aryListResult As ArrayList = New ArrayList
            Dim aryListCell As ArrayList
            ' The stream opens outside the Try, so a missing or unreadable file throws to the
            ' caller rather than returning an empty list.
            objFS = New FileStream(sFilePath, FileMode.Open, FileAccess.Read, FileShare.Read)

            Try
                objReader = New StreamReader(objFS)
                Dim strXMLString As String = objReader.ReadToEnd()
                Dim objStrReader As StringReader = New StringReader(strXMLString)
                Dim xmlText As XmlTextReader = New XmlTextReader(objStrReader)
                xmlText.XmlResolver = Nothing
                While (xmlText.Read)
                    If xmlText.NodeType = XmlNodeType.Element Then
                        Select Case xmlText.Name
                            Case "ROW"

                                aryListCell = New ArrayList
                                ' Each pass moves to the next node and ReadString takes its text,
                                ' so <ROW><A>x</A><B>y</B><C>z</C></ROW> yields the list x, y, z.
                                For r As Integer = 0 To 2
                                    xmlText.Read()
                                    aryListCell.Add(xmlText.ReadString().ToString())
                                Next
                                aryListResult.Add(aryListCell)
                        End Select
                    End If

                End While
            Catch exError As Exception

            End Try
            objFS.Close()
            GetListArray = aryListResult
        End Function
        Public Sub WriteFile()

            ' Deleting first means the file holds exactly sXml, with no bytes left over from a
            ' longer earlier file, which OpenOrCreate would otherwise keep.
            If File.Exists(sFilePath) Then
                File.Delete(sFilePath)
            End If

            ' Create a file to write to.
            Dim SW As StreamWriter
            Dim FS As New FileStream(sFilePath, FileMode.OpenOrCreate, FileAccess.Write, FileShare.ReadWrite)
            SW = New StreamWriter(FS)
            SW.Write(sXml)
            SW.Close()
            FS.Close()
        End Sub

        Public Sub AppendToFile()
            Dim SW As StreamWriter
            Dim FS As New FileStream(sFilePath, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
            SW = New StreamWriter(FS)
            SW.Write(sXml)
            SW.Close()
            FS.Close()
        End Sub

        Public Sub ReadFile()
            Try
                Dim SR As StreamReader
                Dim FS As New FileStream(sFilePath, FileMode.Open, FileAccess.Read, FileShare.Read)
                SR = New StreamReader(FS)
                sXml = SR.ReadToEnd()
                SR.Close()
                FS.Close()
            Catch ex As Exception
                ' On failure the message is shown and Xml keeps its previous value.
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End Sub
    End Class

    Public Class ErrorLog
        Private sLogPath, sMsg As String

        Public Sub New(ByVal sErrMsg As String)
            Dim dtNow As Date
            Dim sLogFolder As String = Path.Combine(Application.StartupPath, "LogFileError")
            dtNow = Date.Now
            If Not Directory.Exists(sLogFolder) Then
                Directory.CreateDirectory(sLogFolder)

            End If
            ' One file per day in the folder LogFileError beside the program, named lg followed by
            ' the day, month and year digits.
            sLogPath = Path.Combine(sLogFolder, "lg" & dtNow.ToString("ddMMyyyy") & ".Log")
            sMsg = sErrMsg
            WriteMessage()
        End Sub

        Public Sub New(ByVal sErrMsg As String, ByVal sLogFile As String)
            sLogPath = sLogFile
            sMsg = sErrMsg
            WriteMessage()
        End Sub

        Private Sub WriteMessage()
            Dim dtNow As Date
            dtNow = Date.Now

            Dim SW As StreamWriter
            Dim FS As New FileStream(sLogPath, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
            SW = New StreamWriter(FS)
            ' Each entry starts with the date and short time of writing and ends with CR LF, so
            ' successive messages stack one per line.
            sMsg = dtNow.ToString("dd/MM/yyyy") & " " & dtNow.ToString("t") & " " & sMsg & vbCrLf
            SW.Write(sMsg)
            SW.Close()
            FS.Close()

        End Sub
    End Class
End Namespace
