''' <summary>
''' Computes within-population diversity indices from binary marker rows, one string per individual,
''' where '1' counts as present at that position. getIndexs reads rows from the file described by
''' cFileProperty, or takes them ready-made. getComponent then derives marker-frequency indices
''' (Nei, Muler, Obdefen) and row-frequency indices (Shannon, evenness, Simpson, Stoddart, Gleason),
''' storing them in fields read through read-only properties. When the AllowArithmetic flags are set
''' before the call, it also builds dissimilarity matrices, averages them (ADW) and solves a
''' minimising assignment on them (ASP). The assignment arrays are kept in the arrC properties.
''' </summary>
Public Class clsWithinPopulationDiversity

    ''' <summary>
    ''' Must be set before the parameterless getIndexs, which reads the path, type and delimiters
    ''' from it.
    ''' </summary>
    Private mvarFileProperty As Common.clsFileProperty

    ''' <summary>
    ''' The numeric values matter: getADW and getADWAssigmentProblem take them as Integer and select
    ''' by 0, 1 and 2.
    ''' </summary>
    Private Enum eDissimilarity
        SimpleMismatch = 0
        JaccardDissimilarity = 1
        DiceDissimilarity = 2
    End Enum

    Private mvardNeiDiversity As Double
    Private mvardMulerDiversity As Double
    Private mvardObdefenDiversity As Double
    Private mvardNorShannon As Double
    Private mvardSimpson As Double
    Private mvardStoddartIndex As Double
    Private mvardEvenness As Double
    Private mvardShannon As Double
    Private mvardGleasonIndex As Double
    '-----------------------------
    Private mvardADWSimpleMismatch As Double
    Private mvardADWJaccardDissimilarity As Double
    Private mvardADWDiceDissimilarity As Double
    '-----------------------------
    Private mvardASPSimpleMismatch As Double
    Private mvardASPJaccardDissimilarity As Double
    Private mvardASPDiceDissimilarity As Double
    '-------------------------------------------
    Private mvarbAllowArithmeticSimple As Boolean
    Private mvarbAllowArithmeticJaccard As Boolean
    Private mvarbAllowArithmeticDice As Boolean
    '-------------------------------------------
    Private mvarCSimple As Array
    Private mvarCJaccard As Array
    Private mvarCDice As Array
    '-----------------------------

    Public Property arrCSimple() As Array
        Set(ByVal Value As Array)
            mvarCSimple = Value
        End Set
        Get
            arrCSimple = mvarCSimple
        End Get
    End Property

    Public Property arrCJaccard() As Array
        Set(ByVal Value As Array)
            mvarCJaccard = Value
        End Set
        Get
            arrCJaccard = mvarCJaccard
        End Get
    End Property

    Public Property arrCDice() As Array
        Set(ByVal Value As Array)
            mvarCDice = Value
        End Set
        Get
            arrCDice = mvarCDice
        End Get
    End Property

    Public Property AllowArithmeticSimple() As Boolean
        Set(ByVal Value As Boolean)
            mvarbAllowArithmeticSimple = Value
        End Set
        Get
            AllowArithmeticSimple = mvarbAllowArithmeticSimple
        End Get
    End Property

    Public Property AllowArithmeticJaccard() As Boolean
        Set(ByVal Value As Boolean)
            mvarbAllowArithmeticJaccard = Value
        End Set
        Get
            AllowArithmeticJaccard = mvarbAllowArithmeticJaccard
        End Get
    End Property

    Public Property AllowArithmeticDice() As Boolean
        Set(ByVal Value As Boolean)
            mvarbAllowArithmeticDice = Value
        End Set
        Get
            AllowArithmeticDice = mvarbAllowArithmeticDice
        End Get
    End Property

    Public ReadOnly Property ASPSimpleMismatch() As Double
        Get
            ASPSimpleMismatch = mvardASPSimpleMismatch
        End Get
    End Property

    Public ReadOnly Property ASPJaccardDissimilarity() As Double
        Get
            ASPJaccardDissimilarity = mvardASPJaccardDissimilarity
        End Get
    End Property

    Public ReadOnly Property ASPDiceDissimilarity() As Double
        Get
            ASPDiceDissimilarity = mvardASPDiceDissimilarity
        End Get
    End Property

    Public ReadOnly Property ADWSimpleMismatch() As Double
        Get
            ADWSimpleMismatch = mvardADWSimpleMismatch
        End Get
    End Property

    Public ReadOnly Property ADWJaccardDissimilarity() As Double
        Get
            ADWJaccardDissimilarity = mvardADWJaccardDissimilarity
        End Get
    End Property

    Public ReadOnly Property ADWDiceDissimilarity() As Double
        Get
            ADWDiceDissimilarity = mvardADWDiceDissimilarity
        End Get
    End Property

    Public ReadOnly Property GleasonIndex() As Double
        Get
            GleasonIndex = mvardGleasonIndex
        End Get
    End Property

    Public ReadOnly Property Shannon() As Double
        Get
            Shannon = mvardShannon
        End Get
    End Property

    Public ReadOnly Property Evenness() As Double
        Get
            Evenness = mvardEvenness
        End Get
    End Property

    Public ReadOnly Property StoddartIndex() As Double
        Get
            StoddartIndex = mvardStoddartIndex
        End Get
    End Property

    Public ReadOnly Property Simpson() As Double
        Get
            Simpson = mvardSimpson
        End Get
    End Property

    Public ReadOnly Property NorShannon() As Double
        Get
            NorShannon = mvardNorShannon
        End Get
    End Property

    Public ReadOnly Property ObdefenDiversity() As Double
        Get
            ObdefenDiversity = mvardObdefenDiversity
        End Get
    End Property

    Public ReadOnly Property MulerDiversity() As Double
        Get
            MulerDiversity = mvardMulerDiversity
        End Get
    End Property

    Public ReadOnly Property NeiDiversity() As Double
        Get
            NeiDiversity = mvardNeiDiversity
        End Get
    End Property

    Public Property cFileProperty() As Common.clsFileProperty
        Set(ByVal Value As Common.clsFileProperty)
            mvarFileProperty = Value
        End Set
        Get
            cFileProperty = mvarFileProperty
        End Get
    End Property

    Public Sub getIndexs()
        setComponent()
    End Sub

    ''' <summary>
    ''' Each element must be a string of the same length as the first, because getComponent indexes
    ''' characters by that length.
    ''' </summary>
    Public Sub getIndexs(ByVal arrTemp As Array)
        setComponent(arrTemp)
    End Sub

    Private Sub setComponent()
        Dim cFile As Common.cIOFiles.clsIOFiles
        Dim arrTemp() As String
        Dim strPath, strContent As String

        Dim clsCommon As New clsCommonFunction

        strPath = mvarFileProperty.FilePath
        ' For text files, all column delimiters are stripped and the content is split into rows,
        ' so each row is just its marker characters.
        If mvarFileProperty.FileType = "txt" Then
            cFile = New Common.cIOFiles.clsIOFiles(strPath)
            cFile.ReadFile()
            strContent = cFile.Xml
            strContent = strContent.Replace(mvarFileProperty.ColumnDelimiter, "")
            arrTemp = clsCommonFunction.getTextRows(strContent, mvarFileProperty.RowDelimiter)
        Else
            ' For other files, each row is cut from its first column delimiter and the delimiters
            ' are removed, dropping the leading name: "P1,1,0,1" with "," gives "101". A row
            ' without the delimiter makes IndexOf return -1, and Substring throws.
            strContent = clsCommon.getDataCode(mvarFileProperty)
            arrTemp = Split(strContent, mvarFileProperty.RowDelimiter)
            For iNdex As Integer = 0 To arrTemp.Length - 1
                arrTemp(iNdex) = arrTemp(iNdex).Substring(arrTemp(iNdex).IndexOf(mvarFileProperty.ColumnDelimiter))
                arrTemp(iNdex) = arrTemp(iNdex).Replace(mvarFileProperty.ColumnDelimiter, "").Trim
            Next
        End If
        getComponent(arrTemp)
    End Sub

    Private Sub setComponent(ByVal arrTemp As Array)
        getComponent(arrTemp)
    End Sub

    Private Sub getComponent(ByVal arrTemp As Array)
        Dim i As Long 'i -> columns of marker
        Dim lNumberOfIndividuals As Long 'h -> rows of data
        Dim lFrequency As Long

        Dim dblFreq As Double
        Dim dblFreqj As Double

        Dim j As Integer
        Dim ckName As Integer

        Dim aCounter() As Long
        Dim ht As Hashtable = New Hashtable()

        Dim dNeiDiversity As Double
        Dim dMulerDiversity As Double
        Dim dObdefenDiversity As Double
        Dim dNorShannon As Double
        Dim dSimpson As Double
        Dim dSumSquares As Double
        Dim dStoddartIndex As Double
        Dim dGleasonIndex As Double
        Dim dShannon As Double
        Dim dEvenness As Double

        Dim clsCommon As New clsCommonFunction

        ' The marker count comes from the first row. A shorter later row throws at Chars(j); a
        ' longer one has its extra characters ignored in the marker counts.
        i = arrTemp(0).Length()
        ReDim aCounter(i - 1)

        ' Counts identical rows, keyed by the whole string: rows "101", "101", "011" give {"101":
        ' 2, "011": 1}.
        For ckName = 0 To arrTemp.Length - 1
            If ht(arrTemp(ckName)) Is Nothing Then
                ht.Add(arrTemp(ckName), 1)
            Else
                ht(arrTemp(ckName)) += 1

            End If
        Next

        ' aCounter(j) ends as the number of rows with '1' at position j.
        For j = 0 To i - 1
            For ckName = 0 To arrTemp.Length - 1
                If arrTemp(ckName).Chars(j) = "1"c Then
                    aCounter(j) += 1 'we find '1' values
                End If
            Next
        Next

        lNumberOfIndividuals = arrTemp.Length

        Dim randomPathotypespertrait As Long
        randomPathotypespertrait = getNumberOfDifferentPathotypes(arrTemp)

        For j = 0 To aCounter.Length - 1
            ' Frequency of '1' at marker j. For 3 of 4 rows, 0.75 gives a Nei term of 2*0.75*0.25
            ' = 0.375 and a Obdefen term of min(1.5, 0.5) = 0.5.
            dblFreq = aCounter(j) / lNumberOfIndividuals
            'Compute Nei's genetic diversity
            dNeiDiversity += 2 * dblFreq * (1 - dblFreq)
            ' Accumulated without the factor 2, which the rescaling below supplies.
            dMulerDiversity += (dblFreq * (1 - dblFreq))

            'Compute Koshman AND Singhs Index of nonuniformity of allel frequencies

            dObdefenDiversity += Math.Min(2 * dblFreq, 2 * (1 - dblFreq))
        Next

        'Prepare expectation with & withoput replacement for Muler's Diversities
        dNeiDiversity /= i
        ' N/(N-1) times Nei's diversity: 2*N/(i*(N-1))*sum.
        dMulerDiversity = 2 * lNumberOfIndividuals / (i * (lNumberOfIndividuals - 1)) * dMulerDiversity
        ' Averages the per-marker Obdefen terms over all markers, like Nei above.
        dObdefenDiversity /= i

        Dim iter As IDictionaryEnumerator = ht.GetEnumerator()

        ' Each distinct row's relative frequency feeds Shannon (-Σ p ln p) and the sum of squares.
        ' Counts {2, 1} of 3 give p = 2/3 and 1/3, Shannon ≈ 0.6365 and a sum of squares of 5/9.
        While iter.MoveNext()
            lFrequency = iter.Value
            dblFreqj = lFrequency / lNumberOfIndividuals

            dShannon += (dblFreqj * Math.Log(dblFreqj) * -1)
            dSumSquares += Math.Pow(dblFreqj, 2)

        End While

        ' A single distinct row gives ln 1 = 0, so evenness is set to 1 instead of dividing by
        ' zero. With two distinct rows and the example above, evenness is 0.6365 / ln 2 ≈ 0.918.
        If Math.Log(randomPathotypespertrait) = 0 Then
            dEvenness = 1
        Else
            dEvenness = dShannon / Math.Log(randomPathotypespertrait)
        End If

        ' "/" is floating-point here, so a single row (ln 1 = 0) yields NaN or infinity rather
        ' than an exception. For the 3-row example: NorShannon ≈ 0.579, Simpson ≈ 0.444, Stoddart
        ' = 1.8, Gleason = 1 / ln 3 ≈ 0.910.
        dNorShannon = dShannon / Math.Log(lNumberOfIndividuals)
        dSimpson = 1 - dSumSquares
        dStoddartIndex = 1 / dSumSquares
        dGleasonIndex = (randomPathotypespertrait - 1) / Math.Log(lNumberOfIndividuals)

        'Store results global
        mvardNeiDiversity = dNeiDiversity
        mvardMulerDiversity = dMulerDiversity
        mvardObdefenDiversity = dObdefenDiversity
        mvardNorShannon = dNorShannon
        mvardSimpson = dSimpson
        mvardStoddartIndex = dStoddartIndex
        mvardShannon = dShannon
        mvardEvenness = dEvenness
        mvardGleasonIndex = dGleasonIndex

        ' The assignment total is divided by the number of rows, giving a mean per individual.
        If mvarbAllowArithmeticSimple Then
            mvardADWSimpleMismatch = getADW(arrTemp, eDissimilarity.SimpleMismatch)
            mvardASPSimpleMismatch = getADWAssigmentProblem(arrTemp, eDissimilarity.SimpleMismatch) / lNumberOfIndividuals
        End If

        If mvarbAllowArithmeticJaccard Then
            mvardADWJaccardDissimilarity = getADW(arrTemp, eDissimilarity.JaccardDissimilarity)
            mvardASPJaccardDissimilarity = getADWAssigmentProblem(arrTemp, eDissimilarity.JaccardDissimilarity) / lNumberOfIndividuals
        End If

        If mvarbAllowArithmeticDice Then
            mvardADWDiceDissimilarity = getADW(arrTemp, eDissimilarity.DiceDissimilarity)
            mvardASPDiceDissimilarity = getADWAssigmentProblem(arrTemp, eDissimilarity.DiceDissimilarity) / lNumberOfIndividuals
        End If


    End Sub

    ''' <summary>
    ''' Builds the square dissimilarity matrix of the selected kind and solves a minimising
    ''' assignment on it (Max = False). It keeps the resulting arrC in the matching field and
    ''' returns the value from go.
    ''' </summary>
    Private Function getADWAssigmentProblem(ByVal arrTemp1 As Array, ByVal iNdex As Integer) As Double
        Dim clsDis As New Common.clsDissimilarity("")
        Dim arrDissimilarity As Array
        With clsDis
            .Square = True
            Select Case iNdex
                Case 0
                    .SimpleMismatch(arrTemp1)
                Case 1
                    .JaccardDissimilarity(arrTemp1)
                Case 2
                    .DiceDissimilarity(arrTemp1)
            End Select
            arrDissimilarity = .DissimilarityArray
        End With
        Dim clsAssign As New Common.clsAssigmentProblem
        Dim dbl As Double
        With clsAssign
            .Max = False
            .CrossMatrix = arrDissimilarity
            dbl = .go
            Select Case iNdex
                Case 0
                    mvarCSimple = .arrC
                Case 1
                    mvarCJaccard = .arrC
                Case 2
                    mvarCDice = .arrC
            End Select
        End With
        clsAssign = Nothing
        clsDis = Nothing
        Return dbl
    End Function

    ''' <summary>
    ''' Averages every cell of the N×N dissimilarity matrix, diagonal included, dividing by N². For
    ''' 3 rows whose six off-diagonal cells are each 0.5, the result is 3 / 9 ≈ 0.333.
    ''' </summary>
    Private Function getADW(ByVal arrTemp1 As Array, ByVal iNdex As Integer) As Double
        Dim i, j As Integer
        Dim d As Double
        Dim clsDissimilarity As New clsDissimilarity("")
        clsDissimilarity.Square = True
        With clsDissimilarity
            Select Case iNdex
                Case 0
                    .SimpleMismatch(arrTemp1)
                Case 1
                    .JaccardDissimilarity(arrTemp1)
                Case 2
                    .DiceDissimilarity(arrTemp1)
            End Select
        End With

        Dim arrD As Array = clsDissimilarity.DissimilarityArray

        Dim iLen As Integer = arrD.GetLength(0)

        For i = 0 To iLen - 1
            For j = 0 To iLen - 1
                ' Cells whose Val is 0, including empty ones, are skipped; they would add nothing,
                ' and skipping them keeps blank cells out of the addition.
                If Val(arrD(i, j)) <> 0 Then
                    d = d + arrD(i, j)
                End If

            Next
        Next
        Return d / Math.Pow(iLen, 2)
    End Function

    ''' <summary>
    ''' Averages an already-built square matrix the same way as the private overload, dividing by
    ''' the square of its first dimension.
    ''' </summary>
    Public Function getADW(ByVal arrTemp As Array) As Double
        Dim i, j As Integer
        Dim d As Double
        Dim iLen As Integer = arrTemp.GetLength(0)

        For i = 0 To iLen - 1
            For j = 0 To iLen - 1
                If Val(arrTemp(i, j)) <> 0 Then
                    d = d + arrTemp(i, j)
                End If

            Next
        Next
        Return d / Math.Pow(iLen, 2)
    End Function

    ''' <summary>
    ''' Solves a minimising assignment on a given matrix and returns the total from go, without
    ''' dividing by the row count and without keeping arrC, unlike the private overload.
    ''' </summary>
    Public Function getADWAssigmentProblem(ByVal arrTemp As Array) As Double
        Dim d As Double
        Dim cAssigProblem As New Common.clsAssigmentProblem
        With cAssigProblem
            .Max = False
            .CrossMatrix = arrTemp
            d = .go
        End With
        cAssigProblem = Nothing
        Return d
    End Function

    ''' <summary>
    ''' Returns how many distinct row strings occur; this matches ht.Count in getComponent.
    ''' </summary>
    Private Function getNumberOfDifferentPathotypes(ByVal ArrTemp() As String) As Integer
        Dim j As Long
        Dim ht As Hashtable = New Hashtable()
        For j = 0 To ArrTemp.Length - 1
            If ht(ArrTemp(j)) Is Nothing Then ht.Add(ArrTemp(j), 1)
        Next
        Return ht.Count
    End Function

End Class
