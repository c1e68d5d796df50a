Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' The forms live on one UI thread with its own message loop, as in the program; a test body runs
''' there. The host is built as VAT's frmMain builds its status bar.
''' </summary>
Public Module Ui
    Private oMarshal As Form

    Public Sub Run(ByVal action As Action)
        If oMarshal Is Nothing Then
            Dim evReady As New ManualResetEvent(False)
            Dim oThread As New Thread(Sub()
                                          UseProgramCulture()
                                          oMarshal = New Form
                                          oMarshal.CreateControl()
                                          Dim h As IntPtr = oMarshal.Handle
                                          evReady.Set()
                                          Application.Run()
                                      End Sub)
            oThread.IsBackground = True
            oThread.SetApartmentState(ApartmentState.STA)
            oThread.Start()
            evReady.WaitOne()
        End If
        Dim oError As Exception = Nothing
        oMarshal.Invoke(Sub()
                            Try
                                action()
                            Catch ex As Exception
                                oError = ex
                            End Try
                        End Sub)
        If oError IsNot Nothing Then ExceptionDispatchInfo.Capture(oError).Throw()
    End Sub

    ''' <summary>
    ''' What VAT's clsCommon gives Common.clsMessages: the type of data.
    ''' </summary>
    Public Class TypeOfDataHolder
        Public TypeOfData As String = "Virulence"
    End Class

    ''' <summary>
    ''' An MDI main window with the status bar of VAT's frmMain: a text panel and a
    ''' Common.ProgressStatusBarPanel.
    ''' </summary>
    Public Function NewMainWindow() As Form
        If Common.clsMessages.getInstance().common Is Nothing Then Common.clsMessages.getInstance().common = New TypeOfDataHolder
        Dim oMain As New Form With {.IsMdiContainer = True, .Width = 1024, .Height = 768}
        Dim oStatusBar As New StatusBar With {.Name = "StatusBar1", .ShowPanels = True}
        oStatusBar.Panels.Add("Ready...")
        oStatusBar.Panels.Add(New Common.ProgressStatusBarPanel(oStatusBar))
        oMain.Controls.Add(oStatusBar)
        oMain.Show()
        Return oMain
    End Function

    Public Function StatusBarOf(ByVal oMain As Form) As StatusBar
        Return oMain.Controls.Find("StatusBar1", False)(0)
    End Function

    Public Function Find(Of T As Control)(ByVal oForm As Control, ByVal sName As String) As T
        Dim arr = oForm.Controls.Find(sName, True)
        Assert.True(arr.Length > 0, sName & " not found")
        Return CType(arr(0), T)
    End Function

    ''' <summary>
    ''' Runs the action while answering each message box that opens with Yes/OK, and each file
    ''' dialog with sFileName; returns the message boxes' texts.
    ''' </summary>
    Public Function AnsweringDialogs(ByVal action As Action, Optional ByVal sFileName As String = Nothing) As List(Of String)
        Dim lstTexts As New List(Of String)
        Dim oTimer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToArray
                                        If oForm.GetType.Name = "MessageBoxForm" Then
                                            ' Mono's message box draws its text; it keeps it in a field.
                                            lstTexts.Add(String.Join(" ", oForm.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) CStr(f.GetValue(oForm)))))
                                            oForm.DialogResult = DialogResult.Yes
                                            oForm.Close()
                                        ElseIf oForm.GetType.Name = "DialogForm" AndAlso sFileName IsNot Nothing Then
                                            oForm.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = sFileName
                                            oForm.Controls.OfType(Of Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                                        End If
                                    Next
                                End Sub
        oTimer.Start()
        Try
            action()
        Finally
            oTimer.Stop()
        End Try
        Return lstTexts
    End Function

    ''' <summary>
    ''' Clicks the button as the user does, after bringing forward the tab pages it stands on.
    ''' </summary>
    Public Sub Press(ByVal oForm As Control, ByVal sButton As String)
        Dim oButton = Find(Of Button)(oForm, sButton)
        Dim oParent As Control = oButton.Parent
        While oParent IsNot Nothing
            If TypeOf oParent Is TabPage Then CType(oParent.Parent, TabControl).SelectedTab = oParent
            oParent = oParent.Parent
        End While
        oButton.PerformClick()
    End Sub

    Public Function Table(ByVal oForm As Control, ByVal sGrid As String) As DataTable
        Return CType(Find(Of DataGrid)(oForm, sGrid).DataSource, DataView).Table
    End Function

    ''' <summary>
    ''' The cells of the grid's row whose first cell is sRow (or whose cell in column iKey is).
    ''' </summary>
    Public Function Row(ByVal oForm As Control, ByVal sGrid As String, ByVal sRow As String, Optional ByVal iKey As Integer = 0) As String()
        Return Table(oForm, sGrid).Rows.Cast(Of DataRow).First(Function(r) r(iKey).ToString = sRow).ItemArray.Select(Function(x) x.ToString).ToArray
    End Function
End Module
