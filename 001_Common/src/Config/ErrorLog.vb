' Appends one timestamped line to a log file as a side effect of construction, so creating an
' instance is the whole act of logging. The one-argument constructor picks a per-day file in a
' fixed folder and creates that folder if needed; the two-argument one writes to the path it is
' given.
Imports System.IO
Namespace Config
    Public Class ErrorLog
        Private sLogPath, sMsg As String
        Public Sub New(ByVal sErrMsg As String)
            Dim localPath As String = "C:\LogFileError"
            Dim localTime As DateTime = Date.Now
            If Not Directory.Exists(localPath) Then
                Directory.CreateDirectory(localPath)
            End If
            ' Naming the file by day, month and year gives one file per day, so entries from the
            ' same day collect in one file.
            sLogPath = localPath & "\lg" & localTime.ToString("ddMMyyyy") & ".Log"
            sMsg = sErrMsg
            WriteMessage()
        End Sub

        Public Sub New(ByVal sErrMsg As String, ByVal sLogFile As String)
            sLogPath = sLogFile
            sMsg = sErrMsg
            WriteMessage()
        End Sub

        Private Sub WriteMessage()
            Dim localTime As DateTime = Date.Now
            Dim ErrLogWrite As StreamWriter
            ' Append mode creates the file when it is absent, and ReadWrite sharing lets other
            ' writers hold it open at the same time.
            Dim aFile As New FileStream(sLogPath, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
            ErrLogWrite = New StreamWriter(aFile)
            sMsg = localTime.ToString("dd/MM/yyyy") & " " & localTime.ToString("t") & " " & sMsg & vbNewLine
            ErrLogWrite.Write(sMsg)

            ErrLogWrite.Close()
            aFile.Close()

        End Sub
    End Class
End Namespace
