''' <summary>
''' Shows the splash form and calls DoEvents so it can paint. It then creates the DifferentialSets
''' and Files folders under the current working directory if they are missing, and switches the
''' thread culture to en-US. After a five-second pause it hides the splash and runs the main form's
''' message loop on the same thread.
''' </summary>
Public Class clsApp
    Private Shared s As New frmSplash
    Private Shared frmMain As New frmMain
    Public Shared Sub main()
        Dim oCurrentThread As System.Threading.Thread
        Dim oCultureInfo As System.Globalization.CultureInfo
        oCurrentThread = System.Threading.Thread.CurrentThread
        oCultureInfo = oCurrentThread.CurrentCulture
        s.Show()
        Application.DoEvents()
        If Not System.IO.Directory.Exists("DifferentialSets") Then
            System.IO.Directory.CreateDirectory("DifferentialSets")
        End If

        If Not System.IO.Directory.Exists("Files") Then
            System.IO.Directory.CreateDirectory("Files")
        End If
        oCurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        System.Threading.Thread.Sleep(5000)
        s.Hide()
        Application.Run(frmMain)
    End Sub

End Class
