''' <summary>
''' Holds application-wide settings in one shared instance. getInstance creates the instance on its
''' first call and returns that same object on later calls, and the private constructor stops other
''' code from creating one. TypeOfData starts as "Virulence". The two population tables stay Nothing
''' until a caller assigns them. The differential-set path sits under the startup folder and ends in
''' a backslash, so a file name can be appended to it directly.
''' </summary>
Public Class clsCommon
    Private mvarTypeOfData As String = "Virulence"
    Private mvarHWithinPopulation As Hashtable
    Private mvarHBetweenPopulation As Hashtable
    Private mvarDifferentialSetFilePath As String = Application.StartupPath & "\DifferentialSets\"
    Private mvarMenu As Object

    Private Sub New()

    End Sub

    Private Shared oCommon As clsCommon = Nothing

    ReadOnly Property DifferentialSetFilePath() As String
        Get
            Return mvarDifferentialSetFilePath
        End Get

    End Property
    Public Property TypeOfData() As String
        Get
            Return mvarTypeOfData
        End Get
        Set(ByVal Value As String)
            mvarTypeOfData = Value
        End Set
    End Property
    Public Property TabWithinPopulation() As Hashtable
        Get
            Return mvarHWithinPopulation
        End Get
        Set(ByVal Value As Hashtable)


            mvarHWithinPopulation = Value
        End Set
    End Property
    Public Property TabBetweenPopulation() As Hashtable
        Get
            Return mvarHBetweenPopulation
        End Get
        Set(ByVal Value As Hashtable)
            mvarHBetweenPopulation = Value
        End Set
    End Property

    Public Shared Function getInstance() As clsCommon

        If oCommon Is Nothing Then
            oCommon = New clsCommon()
        End If
        Return oCommon
    End Function
End Class
