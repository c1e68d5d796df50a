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
    ''' VAT's main window as clsApp.main builds it, with the type of data VAT's splash hands to
    ''' Common's messages; its start menu is shown. Dispose it at the end: closing asks the user.
    ''' </summary>
    Public Function NewMainWindow() As VAT.frmMain
        Common.clsMessages.getInstance().common = VAT.clsCommon.getInstance()
        Dim oMain As New VAT.frmMain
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
    ''' Runs the action while answering each message box that opens with Yes/OK, each file dialog
    ''' with sFileName and any other dialog with answer; returns the message boxes' texts.
    ''' </summary>
    Public Function AnsweringDialogs(ByVal action As Action, Optional ByVal sFileName As String = Nothing, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim lstTexts As New List(Of String)
        Dim lstAnswered As New List(Of Form)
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
                                        ElseIf oForm.Modal AndAlso answer IsNot Nothing AndAlso Not lstAnswered.Contains(oForm) Then
                                            lstAnswered.Add(oForm)
                                            answer(oForm)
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

    ''' <summary>
    ''' Answers an input box with sText.
    ''' </summary>
    Public Function InputBoxAnswer(ByVal sText As String) As Action(Of Form)
        Return Sub(oForm)
                   oForm.Controls.OfType(Of TextBox).First.Text = sText
                   oForm.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
               End Sub
    End Function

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
