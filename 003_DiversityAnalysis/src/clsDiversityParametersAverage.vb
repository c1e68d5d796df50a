''' <summary>
''' Holds one averaged value per diversity index, each as a Single, so about seven significant
''' digits are kept. The class does no computation: values reach it only through the setters, and
''' the properties store and return them without checks. Every value is 0 until it is set.
''' </summary>
Public Class clsDiversityParametersAverage
    ''' <summary>
    ''' Each field is the only store for the property of the same name. No other member reads or
    ''' writes it, so changing one value's type or storage touches only that field and its property.
    ''' </summary>
    Private mvarNeiDiversity As Single
    Private mvarSimpson As Single
    Private mvarNorShannon As Single
    Private mvarObdefenDiversity As Single
    Private mvarStoddartIndex As Single
    Private mvarShannon As Single
    Private mvarEvenness As Single
    Private mvarGleasonIndex As Single
    ''' <summary>
    ''' The ADW and ASP groups each carry the same three measures: simple mismatch, Jaccard
    ''' dissimilarity and Dice dissimilarity.
    ''' </summary>
    Private mvarADWSimpleMismatch As Single
    Private mvarADWJaccardDissimilarity As Single
    Private mvarADWDiceDissimilarity As Single
    Private mvarASPSimpleMismatch As Single
    Private mvarASPJaccardDissimilarity As Single
    Private mvarASPDiceDissimilarity As Single

    ''' <summary>
    ''' The setter keeps whatever Single it receives, including NaN, infinity or a negative number,
    ''' and the getter returns it unchanged. Any range rule for these indices must therefore be kept
    ''' by the caller.
    ''' </summary>
    Public Property ASPDiceDissimilarity() As Single
        Get
            ASPDiceDissimilarity = mvarASPDiceDissimilarity
        End Get
        Set(ByVal Value As Single)
            mvarASPDiceDissimilarity = Value
        End Set
    End Property


    Public Property ASPJaccardDissimilarity() As Single
        Get
            ASPJaccardDissimilarity = mvarASPJaccardDissimilarity
        End Get
        Set(ByVal Value As Single)
            mvarASPJaccardDissimilarity = Value
        End Set
    End Property

    Public Property ASPSimpleMismatch() As Single
        Get
            ASPSimpleMismatch = mvarASPSimpleMismatch
        End Get
        Set(ByVal Value As Single)
            mvarASPSimpleMismatch = Value
        End Set
    End Property

    Public Property ADWDiceDissimilarity() As Single
        Get
            ADWDiceDissimilarity = mvarADWDiceDissimilarity
        End Get
        Set(ByVal Value As Single)
            mvarADWDiceDissimilarity = Value
        End Set
    End Property

    Public Property ADWJaccardDissimilarity() As Single
        Get
            ADWJaccardDissimilarity = mvarADWJaccardDissimilarity
        End Get
        Set(ByVal Value As Single)
            mvarADWJaccardDissimilarity = Value
        End Set
    End Property

    ''' <summary>
    ''' A Double passed in is rounded to the nearest Single. Read back into a Double, a stored 0.1
    ''' appears as about 0.10000000149, so comparisons against computed Doubles need a tolerance
    ''' instead of exact equality.
    ''' </summary>
    Public Property ADWSimpleMismatch() As Single
        Get
            ADWSimpleMismatch = mvarADWSimpleMismatch
        End Get
        Set(ByVal Value As Single)
            mvarADWSimpleMismatch = Value
        End Set
    End Property

    Public Property GleasonIndex() As Single
        Get
            GleasonIndex = mvarGleasonIndex
        End Get
        Set(ByVal Value As Single)
            mvarGleasonIndex = Value
        End Set
    End Property

    Public Property Evenness() As Single
        Get
            Evenness = mvarEvenness
        End Get
        Set(ByVal Value As Single)
            mvarEvenness = Value
        End Set
    End Property

    Public Property Shannon() As Single
        Get
            Shannon = mvarShannon
        End Get
        Set(ByVal Value As Single)
            mvarShannon = Value
        End Set
    End Property

    ''' <summary>
    ''' The same rounding applies here: a value like 1.23456789 keeps only about seven significant
    ''' digits, so storing and rereading it may not reproduce the full computed result.
    ''' </summary>
    Public Property StoddartIndex() As Single
        Get
            StoddartIndex = mvarStoddartIndex
        End Get
        Set(ByVal Value As Single)
            mvarStoddartIndex = Value
        End Set
    End Property

    Public Property ObdefenDiversity() As Single
        Get
            ObdefenDiversity = mvarObdefenDiversity
        End Get
        Set(ByVal Value As Single)
            mvarObdefenDiversity = Value
        End Set
    End Property


    Public Property NorShannon() As Single
        Get
            NorShannon = mvarNorShannon
        End Get
        Set(ByVal Value As Single)
            mvarNorShannon = Value
        End Set
    End Property

    Public Property Simpson() As Single
        Get
            Simpson = mvarSimpson
        End Get
        Set(ByVal Value As Single)
            mvarSimpson = Value
        End Set
    End Property

    ''' <summary>
    ''' NeiDiversity, like every other property here, reads and writes only its own field. Setting
    ''' it leaves all other stored values unchanged, and no property depends on another.
    ''' </summary>
    Public Property NeiDiversity() As Single
        Get
            NeiDiversity = mvarNeiDiversity
        End Get
        Set(ByVal Value As Single)
            mvarNeiDiversity = Value
        End Set
    End Property
End Class
