''' <summary>
''' An owner-drawn status bar panel that fills a bar whose width follows Value within
''' Minimum..Maximum, painted in ForeColor. The constructor hooks the given StatusBar's DrawItem
''' event. Setting Value or ForeColor refreshes the parent status bar, which triggers the repaint.
''' </summary>
Public Class ProgressStatusBarPanel
    Inherits StatusBarPanel

    Public Minimum As Integer
    Public Maximum As Integer
    Dim _value As Integer
    Dim _foreColor As Color

    Property Value() As Integer
        Get
            Return _value
        End Get

        Set(ByVal Value As Integer)
            _value = Value
            ' Refreshing the parent makes the status bar raise DrawItem again, so the new value is
            ' drawn; before the panel is added to a status bar there is nothing to refresh.
            If Me.Parent IsNot Nothing Then Me.Parent.Refresh()

        End Set
    End Property

    Overloads Property ForeColor() As Color
        Get
            Return _foreColor

        End Get

        Set(ByVal Value As Color)
            _foreColor = Value
            If Me.Parent IsNot Nothing Then Me.Parent.Refresh()

        End Set
    End Property

    Sub New(ByVal sb As StatusBar)
        MyBase.New()

        ' Only OwnerDraw panels make the status bar raise DrawItem for them.
        Me.Style = StatusBarPanelStyle.OwnerDraw
        Me.ForeColor = SystemColors.Highlight
        Minimum = 1
        Maximum = 100
        Value = 0

        AddHandler sb.DrawItem, AddressOf sb_DrawItem
    End Sub

    Private Sub sb_DrawItem(ByVal sender As Object, ByVal sbdevent As System.Windows.Forms.StatusBarDrawItemEventArgs)
        ' DrawItem fires for every owner-drawn panel of the status bar, so the handler draws only
        ' when the event is for this panel.
        If sbdevent.Panel.Equals(Me) Then
            ' Maximum must differ from Minimum. With the defaults 1..100, Value 50 on a 198 px
            ' panel gives (50-1)*198/99 = 98 px.
            Dim progresslength As Integer = (Value - Minimum) * sbdevent.Bounds.Width / (Maximum - Minimum)
            Dim progressBrush As SolidBrush = New SolidBrush(Me.ForeColor)
            sbdevent.Graphics.FillRectangle(progressBrush, sbdevent.Bounds.X, sbdevent.Bounds.Y, progresslength, sbdevent.Bounds.Height)
            progressBrush.Dispose()
        End If
    End Sub
End Class
