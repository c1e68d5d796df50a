''' <summary>
''' Holds a long name and a short name as two independent strings, set together by the constructor
''' and later read or replaced through properties; neither value is checked, so Nothing or empty
''' strings are kept unchanged.
''' </summary>
Public Class clsCombo
    Private mvarLongName As String
    'local copy
    Private mvarShortName As String

    'local copy
    Public Sub New(ByVal sLongName As String, ByVal sShortName As String)

        mvarLongName = sLongName
        mvarShortName = sShortName

    End Sub
    Public Property LongName() As String
        Get
            LongName = Me.mvarLongName
        End Get
        Set
            Me.mvarLongName = Value
        End Set
    End Property
    Public Property ShortName() As String
        Get
            ShortName = Me.mvarShortName
        End Get
        Set(ByVal value As String)
            Me.mvarShortName = value
        End Set
    End Property
End Class
