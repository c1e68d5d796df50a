' Stand-in for the outside progress window library (assembly ProgressWindow, namespaces
' MWA.Progress and NORTEZA.Progress), which can't be had here. Only the members the analysis
' screens call: the screens queue a thread-pool worker that drives the window through
' IProgressCallback, then show the window with ShowDialog.
Imports System.Threading

Namespace MWA.Progress

    Public Interface IProgressCallback
        Sub Begin(ByVal minimum As Integer, ByVal maximum As Integer)
        Sub SetText(ByVal text As String, ByVal fileFrom As String, ByVal fileTo As String)
        Sub StepTo(ByVal value As Integer)
        ReadOnly Property IsAborting() As Boolean
        Sub [End]()
    End Interface

    Public Class ProgressWindow
        Inherits Form
        Implements IProgressCallback

        ''' <summary>
        ''' "Within" or "Between": one file or a pair of files is shown.
        ''' </summary>
        Public switchValue As String = "Within"
        Public filesCount As Integer
        ''' <summary>
        ''' "Cancel" when the user cancelled, else "OK".
        ''' </summary>
        Public returnValue As String = "OK"

        Private lblText As New Label
        Private lblFiles As New Label
        Private prgBar As New ProgressBar
        Private WithEvents cmdCancel As New Button
        ' Set once the window's handle exists: the worker may start before ShowDialog.
        Private evShown As New ManualResetEvent(False)
        Private evAbort As New ManualResetEvent(False)
        Private bEnding As Boolean

        Public Sub New()
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.ClientSize = New Drawing.Size(420, 130)
            Me.ShowInTaskbar = False
            lblText.SetBounds(12, 10, 396, 20)
            lblFiles.SetBounds(12, 34, 396, 20)
            prgBar.SetBounds(12, 60, 396, 22)
            cmdCancel.SetBounds(320, 94, 88, 26)
            cmdCancel.Text = "Cancel"
            Me.Controls.AddRange(New Control() {lblText, lblFiles, prgBar, cmdCancel})
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            evShown.Set()
        End Sub

        ''' <summary>
        ''' Runs the change on the window's thread once the window is shown; after End it is dropped.
        ''' </summary>
        Private Sub OnWindow(ByVal oChange As MethodInvoker)
            evShown.WaitOne()
            If bEnding OrElse IsDisposed Then Return
            Try
                BeginInvoke(oChange)
            Catch ex As InvalidOperationException
                ' The window closed meanwhile.
            End Try
        End Sub

        Public Sub Begin(ByVal minimum As Integer, ByVal maximum As Integer) Implements IProgressCallback.Begin
            OnWindow(Sub()
                         prgBar.Minimum = minimum
                         prgBar.Maximum = Math.Max(minimum, maximum)
                         prgBar.Value = minimum
                     End Sub)
        End Sub

        Public Sub SetText(ByVal text As String, ByVal fileFrom As String, ByVal fileTo As String) Implements IProgressCallback.SetText
            OnWindow(Sub()
                         lblText.Text = text
                         lblFiles.Text = If(switchValue = "Between", fileFrom & " - " & fileTo, fileFrom)
                     End Sub)
        End Sub

        Public Sub StepTo(ByVal value As Integer) Implements IProgressCallback.StepTo
            OnWindow(Sub() prgBar.Value = Math.Max(prgBar.Minimum, Math.Min(prgBar.Maximum, value)))
        End Sub

        Public ReadOnly Property IsAborting() As Boolean Implements IProgressCallback.IsAborting
            Get
                Return evAbort.WaitOne(0)
            End Get
        End Property

        Public Sub [End]() Implements IProgressCallback.End
            OnWindow(Sub()
                         bEnding = True
                         Close()
                     End Sub)
        End Sub

        Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
            Close()
        End Sub

        ''' <summary>
        ''' A close that End did not ask for is a cancel.
        ''' </summary>
        Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
            If Not bEnding Then
                returnValue = "Cancel"
                evAbort.Set()
                bEnding = True
            End If
            MyBase.OnFormClosing(e)
        End Sub
    End Class

    Public Class ProgressWindowBetween
        Inherits ProgressWindow

        Public Sub New()
            switchValue = "Between"
        End Sub
    End Class

End Namespace

Namespace NORTEZA.Progress

    Public Class ProgressWindow
        Inherits MWA.Progress.ProgressWindow
    End Class

    Public Class ProgressWindowBetween
        Inherits MWA.Progress.ProgressWindowBetween
    End Class

End Namespace
