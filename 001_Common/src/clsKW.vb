''' <summary>
''' Holds three Hashtables, each created empty and replaceable through its property, and one shared
''' instance so separate parts of the program can reach the same tables.
''' </summary>
Public Class clsKW
#Region "private variables"
    Private mvarhKWSimpleAP As New System.Collections.Hashtable
    Private mvarhKWJaccardAP As New System.Collections.Hashtable
    Private mvarhKWDiceAP As New System.Collections.Hashtable
    Private Shared oKW As clsKW = Nothing
#End Region


    Public Property hKWSimpleAP() As System.Collections.Hashtable
        Get
            Return mvarhKWSimpleAP
        End Get
        Set(ByVal Value As System.Collections.Hashtable)
            mvarhKWSimpleAP = Value
        End Set
    End Property
    Public Property hKWJaccardAP() As System.Collections.Hashtable
        Get
            Return mvarhKWJaccardAP
        End Get
        Set(ByVal Value As System.Collections.Hashtable)
            mvarhKWJaccardAP = Value
        End Set
    End Property
    Public Property hKWDiceAP() As System.Collections.Hashtable
        Get
            Return mvarhKWDiceAP
        End Get
        Set(ByVal Value As System.Collections.Hashtable)
            mvarhKWDiceAP = Value
        End Set
    End Property

    ''' <summary>
    ''' Creates the shared instance on the first call and returns that same object afterwards, so
    ''' tables set through it reach every later caller.
    ''' </summary>
    Public Shared Function getInstance() As clsKW
        If oKW Is Nothing Then
            oKW = New clsKW
        End If
        Return oKW
    End Function
End Class
