' Pools several groups of item strings into one merged list and measures how well the groups
' separate. Each addGroop variant appends a group's items to arrMerge. It records the 1-based
' group of every merged position in htGroupVector, and for each distinct string it records in
' htVector the set of groups that string occurs in. The file variant and addGroop1 also add
' row-weighted Simpson and Shannon totals. Once all groups are added,
' getDifferentialAssigmentProblem compares merged diversity with the weighted group average and
' scores the assignment from a coefficient array. The Move functions repeat that scoring on random
' reorderings of the merged list, and because nothing is ever cleared, each new set of groups
' needs a new instance.
Imports System.Collections
Public Class clsDifferentialAssigmentProblem

    ''' <summary>
    ''' Next 1-based merged position; it only increases, so key k of htGroupVector always describes
    ''' arrMerge(k - 1).
    ''' </summary>
    Private iCount As Integer
    Private htVector As Hashtable
    ''' <summary>
    ''' Key is a 1-based merged position as a string; value is that item's 1-based group number.
    ''' </summary>
    Private htGroupVector As New Hashtable
    Private mvarMinDeffMoveFromAverage As Single
#Region " MERGER PROPERTY "

    Private mvarMergeSimpson As Single
    Public Property MergeSimpson() As Single
        Get
            Return mvarMergeSimpson
        End Get
        Set(ByVal Value As Single)
            mvarMergeSimpson = Value
        End Set
    End Property

    Private mvarMergeShennon As Single
    Public Property MergeShennon() As Single
        Get
            Return mvarMergeShennon
        End Get
        Set(ByVal Value As Single)
            mvarMergeShennon = Value
        End Set
    End Property

    ''' <summary>
    ''' Every added item in order of addition; repeated strings are kept here, unlike in htVector.
    ''' </summary>
    Private arrMerge() As String
    ''' <summary>
    ''' Running sums of each group's Simpson and Shannon value multiplied by its row count; divided
    ''' by mvarRowsCount they give row-weighted means.
    ''' </summary>
    Private mvarAwSi As Single
    Private mvarAwSh As Single
    Private mvarRowsCount As Integer
#End Region

#Region " GROUP PROPERTY "
    ''' <summary>
    ''' One record per distinct string: htVectorGroup is keyed by the 1-based groups holding it, and
    ''' myGroupNumber is the group where it was first seen.
    ''' </summary>
    Private Class VectorGroup
        Public Sub New()
            htVectorGroup = New Hashtable
        End Sub
        Public htVectorGroup As Hashtable
        Public myGroupNumber As Long
    End Class


    Public Sub New()
        iCount = 1
        mvarAwSi = 0
        mvarAwSh = 0
        mvarRowsCount = 0

        mvarMinDeffMoveFromAverage = 0
        htVector = New Hashtable

    End Sub

    Private mvarDUsi As Single
    Public Property DUsi() As Single
        Get
            Return mvarDUsi
        End Get
        Set(ByVal Value As Single)
            mvarDUsi = Value
        End Set
    End Property

    Private mvarDUsh As Single
    Public Property DUsh() As Single
        Get
            Return mvarDUsh
        End Get
        Set(ByVal Value As Single)
            mvarDUsh = Value
        End Set
    End Property

    Private mvarGUsi As Single
    Public Property GUsi() As Single
        Get
            Return mvarGUsi
        End Get
        Set(ByVal Value As Single)
            mvarGUsi = Value
        End Set
    End Property

    Private mvarGUsh As Single
    Public Property GUsh() As Single
        Get
            Return mvarGUsh
        End Get
        Set(ByVal Value As Single)
            mvarGUsh = Value
        End Set
    End Property


    ''' <summary>
    ''' Adds an in-memory group and feeds its own diversity indices into the weighted sums, using
    ''' the first dimension's length as row count. iGroupNumber is 0-based and stored as
    ''' iGroupNumber + 1.
    ''' </summary>
    Public Sub addGroop1(ByVal arrTemp As Array, ByVal iGroupNumber As Integer)

        Dim i As Integer
        Dim sKey As String
        Dim myVectorGroup As VectorGroup
        Dim iMergeArraySize As Integer
        Dim iArraySize As Integer
        Dim cCommonFunction As New clsCommonFunction
        Dim cWPDiversity As clsWithinPopulationDiversity
        Dim mRowsCount As Integer = arrTemp.GetLength(0)

        cWPDiversity = New clsWithinPopulationDiversity
        cWPDiversity.AllowArithmeticSimple = False
        cWPDiversity.AllowArithmeticJaccard = False
        cWPDiversity.AllowArithmeticDice = False

        cWPDiversity.getIndexs(arrTemp)
        mvarAwSi += cWPDiversity.Simpson * mRowsCount
        mvarAwSh += cWPDiversity.Shannon * mRowsCount


        mvarRowsCount += mRowsCount

        iMergeArraySize = 0
        iArraySize = arrTemp.Length

        If arrMerge Is Nothing Then
        Else
            iMergeArraySize = arrMerge.Length
        End If

        ' Grows arrMerge by the new group's length: with 3 items stored and 4 added the upper
        ' bound becomes 6, and the new items land at indexes 3 to 6.
        ReDim Preserve arrMerge(iMergeArraySize + iArraySize - 1)

        For i = 0 To arrTemp.Length - 1

            sKey = CStr(arrTemp(i))
            arrMerge(i + iMergeArraySize) = sKey

            htGroupVector.Add(iCount.ToString, iGroupNumber + 1)
            If htVector.ContainsKey(sKey) = True Then
                myVectorGroup = CType(htVector(sKey), VectorGroup)

                ' A string repeated within one group is recorded once for it; a second group
                ' pushes Count above 1, which the scoring treats as shared.
                If myVectorGroup.htVectorGroup.ContainsKey(iGroupNumber + 1) = False Then
                    myVectorGroup.htVectorGroup.Add(iGroupNumber + 1, sKey)
                End If
            Else
                myVectorGroup = New VectorGroup
                myVectorGroup.myGroupNumber = CLng(iGroupNumber + 1)
                myVectorGroup.htVectorGroup.Add(iGroupNumber + 1, sKey)

                htVector.Add(sKey, myVectorGroup)
            End If

            iCount += 1
        Next
    End Sub

    ''' <summary>
    ''' Same bookkeeping as addGroop1, but items come from the file through getDataCode and
    ''' getArray, the row count comes from getRowsCount, and the indices come from cFileProperty.
    ''' </summary>
    Public Sub addGroop(ByVal cFileProperty As clsFileProperty, ByVal iGroupNumber As Integer)

        Dim i As Integer
        Dim sKey As String
        Dim myVectorGroup As VectorGroup
        Dim iMergeArraySize As Integer
        Dim iArraySize As Integer
        Dim arrTemp() As String
        Dim cCommonFunction As New clsCommonFunction
        Dim cWPDiversity As clsWithinPopulationDiversity
        Dim mRowsCount As Integer
        With cFileProperty
            arrTemp = CType(getArray(cCommonFunction.getDataCode(cFileProperty).Split(CChar(.RowDelimiter)), cFileProperty), String())
        End With
        mRowsCount = CInt(cCommonFunction.getRowsCount(cFileProperty.FilePath))

        cWPDiversity = New clsWithinPopulationDiversity
        cWPDiversity.cFileProperty = cFileProperty
        cWPDiversity.AllowArithmeticSimple = False
        cWPDiversity.AllowArithmeticJaccard = False
        cWPDiversity.AllowArithmeticDice = False
        cWPDiversity.getIndexs()
        mvarAwSi += cWPDiversity.Simpson * mRowsCount
        mvarAwSh += cWPDiversity.Shannon * mRowsCount

        mvarRowsCount += mRowsCount

        iMergeArraySize = 0
        iArraySize = arrTemp.Length

        If arrMerge Is Nothing Then
        Else
            iMergeArraySize = arrMerge.Length
        End If

        ReDim Preserve arrMerge(iMergeArraySize + iArraySize - 1)

        For i = 0 To arrTemp.Length - 1

            sKey = CStr(arrTemp(i))
            arrMerge(i + iMergeArraySize) = sKey

            htGroupVector.Add(iCount.ToString, iGroupNumber + 1)
            If htVector.ContainsKey(sKey) = True Then
                myVectorGroup = CType(htVector(sKey), VectorGroup)

                If myVectorGroup.htVectorGroup.ContainsKey(iGroupNumber + 1) = False Then
                    myVectorGroup.htVectorGroup.Add(iGroupNumber + 1, sKey)
                End If
            Else
                myVectorGroup = New VectorGroup
                myVectorGroup.myGroupNumber = CLng(iGroupNumber + 1)
                myVectorGroup.htVectorGroup.Add(iGroupNumber + 1, sKey)
                htVector.Add(sKey, myVectorGroup)
            End If

            iCount += 1
        Next
    End Sub
    ''' <summary>
    ''' Keeps each row from its first column delimiter on, then strips all delimiters and trims;
    ''' with ';' as delimiter 'id;0101' becomes '0101'. A row without the delimiter makes
    ''' Substring(-1) throw.
    ''' </summary>
    Private Function getArray(ByVal arrTemp() As String, ByVal cFileProperty As clsFileProperty) As Array
        Dim b As Integer
        Dim arrTemp2() As String = Nothing
        ReDim Preserve arrTemp2(arrTemp.Length - 1)
        For b = 0 To arrTemp.Length - 1
            arrTemp2(b) = arrTemp(b).Substring(arrTemp(b).IndexOf(cFileProperty.ColumnDelimiter))
            arrTemp2(b) = arrTemp2(b).Replace(cFileProperty.ColumnDelimiter, "").Trim
        Next
        Return arrTemp2
    End Function


    ''' <summary>
    ''' Adds a group without touching the diversity sums or mvarRowsCount; if only this overload is
    ''' used, the averages below become 0/0, which is NaN for Single.
    ''' </summary>
    Public Sub addGroop(ByVal arrTemp As Array, ByVal iGroupNumber As Integer)

        Dim i As Integer
        Dim sKey As String
        Dim myVectorGroup As VectorGroup

        Dim iMergeArraySize As Integer = 0
        Dim iArraySize As Integer = arrTemp.Length

        If arrMerge Is Nothing Then
        Else
            iMergeArraySize = arrMerge.Length
        End If

        ReDim Preserve arrMerge(iMergeArraySize + iArraySize - 1)

        For i = 0 To arrTemp.Length - 1

            sKey = CStr(arrTemp(i))
            arrMerge(i + iMergeArraySize) = sKey

            htGroupVector.Add(iCount.ToString, iGroupNumber + 1)
            If htVector.ContainsKey(sKey) = True Then
                myVectorGroup = CType(htVector(sKey), VectorGroup)

                If myVectorGroup.htVectorGroup.ContainsKey(iGroupNumber + 1) = False Then
                    myVectorGroup.htVectorGroup.Add(iGroupNumber + 1, sKey)
                End If
            Else
                myVectorGroup = New VectorGroup
                myVectorGroup.myGroupNumber = CLng(iGroupNumber + 1)
                myVectorGroup.htVectorGroup.Add(iGroupNumber + 1, sKey)
                htVector.Add(sKey, myVectorGroup)
            End If

            iCount += 1
        Next
    End Sub

    ''' <summary>
    ''' iDissimilarity must be an eDissimilarity code; any other value leaves arrCoeficient Nothing,
    ''' and reading its Length then throws. The merge, DU and GU properties are set as side effects.
    ''' </summary>
    Public Function getDifferentialAssigmentProblem(ByVal iDissimilarity As Integer) As Single 'eDissimilarity
        Dim i, j As Integer
        Dim key As String
        Dim fDAP As Single
        Dim lVal2 As Integer
        Dim arrCoeficient As Array = Nothing
        Dim myVectorGroup As VectorGroup
        Dim cWPDiversity As New clsWithinPopulationDiversity
        cWPDiversity.AllowArithmeticSimple = False
        cWPDiversity.AllowArithmeticJaccard = False
        cWPDiversity.AllowArithmeticDice = False

        Select Case iDissimilarity
            Case CInt(eDissimilarity.SimpleMismatch)
                cWPDiversity.AllowArithmeticSimple = True
            Case CInt(eDissimilarity.JaccardDissimilarity)
                cWPDiversity.AllowArithmeticJaccard = True
            Case CInt(eDissimilarity.DiceDissimilarity)
                cWPDiversity.AllowArithmeticDice = True
        End Select
        cWPDiversity.getIndexs(arrMerge)
        mvarMergeSimpson = CSng(cWPDiversity.Simpson)
        mvarMergeShennon = CSng(cWPDiversity.Shannon)

        ' Example: Simpson 0.5 over 10 rows and 0.8 over 30 rows give mvarAwSi 29 and a mean of
        ' 0.725; with a merged Simpson of 0.9, DUsi is 0.175 and GUsi is about 0.194.
        mvarDUsi = mvarMergeSimpson - mvarAwSi / mvarRowsCount
        mvarDUsh = mvarMergeShennon - mvarAwSh / mvarRowsCount

        mvarGUsi = mvarDUsi / mvarMergeSimpson
        mvarGUsh = mvarDUsh / mvarMergeShennon

        j = 0
        Select Case iDissimilarity
            Case CInt(eDissimilarity.SimpleMismatch)
                arrCoeficient = cWPDiversity.arrCSimple
            Case CInt(eDissimilarity.JaccardDissimilarity)
                arrCoeficient = cWPDiversity.arrCJaccard
            Case CInt(eDissimilarity.DiceDissimilarity)
                arrCoeficient = cWPDiversity.arrCDice
        End Select
        ' Entry i (index 0 skipped) is read as a 1-based merged position lVal2 linked to position
        ' i. j counts links that cross groups, or that stay in one group while the linked string
        ' occurs in several groups.
        For i = 1 To arrCoeficient.Length - 1
            lVal2 = CInt(arrCoeficient(i))
            key = CStr(arrMerge(lVal2 - 1))
            myVectorGroup = CType(htVector(key), VectorGroup)
            If htGroupVector(i.ToString) <> htGroupVector(lVal2.ToString) Then
                j += 1
            Else
                If myVectorGroup.htVectorGroup.Count > 1 Then
                    j += 1
                End If
            End If
        Next

        ' Example: groups {a, b} and {a} give arrMerge a, b, a; a link from position 2 to position
        ' 1 stays in group 1, but 'a' is shared, so j rises. With j = 2 the score is 1 - 2/3 ≈
        ' 0.333.
        fDAP = CSng(1 - j / arrMerge.Length)


        Return fDAP
    End Function

    Public Property MinDeffMoveFromAverage() As Single
        Get
            Return mvarMinDeffMoveFromAverage
        End Get
        Set(ByVal Value As Single)
            mvarMinDeffMoveFromAverage = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs the move score iCount times (the parameter hides the field), keeps the minimum in
    ''' MinDeffMoveFromAverage and returns the mean; 0.6, 0.4 and 0.5 give minimum 0.4 and mean 0.5.
    ''' With iCount 0 the result is NaN.
    ''' </summary>
    Public Function getMoveDifferentialAssigmentProblemAverage(ByVal iDissimilarity As Integer, ByVal iCount As Integer) As Single
        mvarMinDeffMoveFromAverage = 0
        Dim i As Integer
        Dim fSum, fTemp As Single

        For i = 1 To iCount
            fTemp = getMoveDifferentialAssigmentProblem(iDissimilarity)
            If i = 1 Then
                mvarMinDeffMoveFromAverage = fTemp
            Else
                If (mvarMinDeffMoveFromAverage > fTemp) Then
                    mvarMinDeffMoveFromAverage = fTemp
                End If
            End If
            fSum += fTemp
        Next

        Dim fReturn As Single = fSum / iCount
        Return fReturn

    End Function

    ''' <summary>
    ''' Computes the coefficient array on a shuffled copy of arrMerge and maps it back, so group
    ''' labels still come from the original positions.
    ''' </summary>
    Public Function getMoveDifferentialAssigmentProblem(ByVal iDissimilarity As Integer) As Single 'eDissimilarity
        Dim uniq As Boolean = True
        Dim i, j As Integer
        Dim key As String
        Dim fDAP As Single
        Dim lVal2 As Integer
        Dim arrCoeficient As Array = Nothing
        Dim myVectorGroup As VectorGroup
        Dim cWPDiversity As clsWithinPopulationDiversity
        Dim arr2Move() As Integer
        Dim arr2MoveString() As String
        Dim htTMP As New Hashtable
        ReDim Preserve arr2Move(arrMerge.Length - 1)
        ReDim Preserve arr2MoveString(arrMerge.Length - 1)
        Dim myRnd As Integer
        ' Redraws until an unused index appears, producing a permutation that uses each index
        ' 0..n-1 once; draws per slot grow as the permutation fills.
        For i = 0 To arrMerge.Length - 1
            uniq = True
            Do While uniq = True
                myRnd = GetRnd(arrMerge.Length)
                If htTMP.ContainsKey(myRnd) = False Then
                    uniq = False
                    arr2Move(i) = myRnd
                    arr2MoveString(i) = arrMerge(arr2Move(i))
                    htTMP.Add(myRnd, myRnd)
                End If
            Loop
        Next

        cWPDiversity = New clsWithinPopulationDiversity
        cWPDiversity.AllowArithmeticSimple = False
        cWPDiversity.AllowArithmeticJaccard = False
        cWPDiversity.AllowArithmeticDice = False

        Select Case iDissimilarity
            Case CInt(eDissimilarity.SimpleMismatch)
                cWPDiversity.AllowArithmeticSimple = True
            Case CInt(eDissimilarity.JaccardDissimilarity)
                cWPDiversity.AllowArithmeticJaccard = True
            Case CInt(eDissimilarity.DiceDissimilarity)
                cWPDiversity.AllowArithmeticDice = True
        End Select

        cWPDiversity.getIndexs(arr2MoveString)

        j = 0
        fDAP = 0

        Select Case iDissimilarity
            Case CInt(eDissimilarity.SimpleMismatch)
                arrCoeficient = cWPDiversity.arrCSimple
            Case CInt(eDissimilarity.JaccardDissimilarity)
                arrCoeficient = cWPDiversity.arrCJaccard
            Case CInt(eDissimilarity.DiceDissimilarity)
                arrCoeficient = cWPDiversity.arrCDice
        End Select

        ' Turns each coefficient entry, a 1-based shuffled slot, into the 1-based original
        ' position of the item there: if slot 3 holds arrMerge(5), an entry of 3 becomes 6.
        Dim iArr2Move(arrCoeficient.Length - 1) As Integer
        For i = 1 To arrCoeficient.Length - 1
            iArr2Move(i) = arr2Move(CType(arrCoeficient(i) - 1, Integer)) + 1
        Next

        For i = 1 To iArr2Move.Length - 1
            lVal2 = iArr2Move(i)
            key = CStr(arrMerge(lVal2 - 1))
            myVectorGroup = CType(htVector(key), VectorGroup)
            ' arr2Move(i - 1) + 1 is the original position of shuffled slot i, so this is the same
            ' group test as in getDifferentialAssigmentProblem.
            If htGroupVector((arr2Move(i - 1) + 1).ToString) <> htGroupVector(lVal2.ToString) Then
                j += 1
            Else
                If myVectorGroup.htVectorGroup.Count > 1 Then
                    j += 1
                End If
            End If
        Next

        fDAP = CSng(1 - j / arr2MoveString.Length)


        Return fDAP
    End Function

    ''' <summary>
    ''' Rnd returns a value in [0, 1), so the result lies in 0 to iRangMatrix - 1.
    ''' </summary>
    Private Function GetRnd(ByVal iRangMatrix As Integer) As Integer

        Return CInt(Int(iRangMatrix * Rnd()))

    End Function

#End Region

    ''' <summary>
    ''' Integer codes for iDissimilarity: 0 simple mismatch, 1 Jaccard, 2 Dice.
    ''' </summary>
    Private Enum eDissimilarity
        SimpleMismatch
        JaccardDissimilarity
        DiceDissimilarity
    End Enum

End Class
