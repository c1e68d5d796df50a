''' <summary>
''' Holds a frequency, an index and a view flag for one phenotype entry. FreqPhenoType is kept in a
''' String field, so the Double goes through string conversion on both set and get.
''' </summary>
Public Class clsPhenotypeAccrossAll

    Private mvarIndex As Long
    Private mvarAllowView As Boolean
    Private mvarFreqPhenoType As String

    Public Property FreqPhenoType() As Double
        Set(ByVal Value As Double)
            mvarFreqPhenoType = Value
        End Set
        Get
            FreqPhenoType = mvarFreqPhenoType
        End Get
    End Property

    Public Property Index() As Long
        Set(ByVal Value As Long)
            mvarIndex = Value
        End Set
        Get
            Index = mvarIndex
        End Get
    End Property

    Public Property AllowView() As Boolean
        Get
            Return mvarAllowView
        End Get
        Set(ByVal Value As Boolean)
            mvarAllowView = Value
        End Set
    End Property
End Class
