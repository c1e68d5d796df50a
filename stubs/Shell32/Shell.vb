' Stand-in for the Windows shell's COM library Shell32, which can't be had off Windows. Only the
' members that Common.clsCommonFunction.openDirSelectDialog calls: a folder dialog, and the chosen
' folder and its parents as Folder objects whose titles the caller walks up to the root.

Public Enum ShellSpecialFolderConstants
    ssfDRIVES = 17
End Enum

Public Class Shell
    ''' <summary>
    ''' Shows a folder dialog; Nothing when it is cancelled. hwnd, options and root are not used.
    ''' </summary>
    Public Function BrowseForFolder(ByVal hwnd As Integer, ByVal title As String, ByVal options As Integer, ByVal root As Object) As Folder
        Using dlg As New FolderBrowserDialog
            dlg.Description = title
            If dlg.ShowDialog() <> DialogResult.OK Then Return Nothing
            Return New Folder(New IO.DirectoryInfo(dlg.SelectedPath))
        End Using
    End Function
End Class

Public Class Folder
    Private mvarDirectory As IO.DirectoryInfo

    Friend Sub New(ByVal oDirectory As IO.DirectoryInfo)
        mvarDirectory = oDirectory
    End Sub

    ''' <summary>
    ''' The folder's name; a drive holds its letter in parentheses, as the shell shows it, e.g.
    ''' "Local Disk (C:)".
    ''' </summary>
    Public ReadOnly Property Title() As String
        Get
            If mvarDirectory.Parent Is Nothing Then Return "Local Disk (" & mvarDirectory.FullName.TrimEnd("\"c, "/"c) & ")"
            Return mvarDirectory.Name
        End Get
    End Property

    Public Function ParentFolder() As Folder
        If mvarDirectory.Parent Is Nothing Then Return Nothing
        Return New Folder(mvarDirectory.Parent)
    End Function
End Class
