''' <summary>
''' Builds square pairwise-comparison matrices for the columns of a table of '0'/'1' characters,
''' where each string is one row and each character position is one column. The three Exec methods
''' count, for every column pair, how often the pair reads 1/1, 1/0, 0/1 and 0/0. From those counts
''' they write a phi-style coefficient into the upper triangle, a matching score 1 −
''' 2·mismatches/rows into the lower triangle, or both. The Sum methods accumulate such matrices
''' cell by cell across calls, and the Average methods divide those cells in place. The SD methods
''' then add squared differences between further matrices and the stored values and finally take a
''' root, so the usual order is getXSum repeatedly, getXAverage, setXSD for each input, and getXSD;
''' the SD arrays take their size from the sum arrays.
''' </summary>
Public Class clsComparisonOfDiff
    ''' <summary>
    ''' Describes the source file; getArrTemp reads path, type and delimiters from it, so it must be
    ''' set before getBoth, getAssociation or getCorrelation are called.
    ''' </summary>
    Private mvarFileProperty As Common.clsFileProperty
    ''' <summary>
    ''' Scratch matrix shared by all three Exec methods; each call ReDims it to a fresh
    ''' columns×columns String array and returns that array, so a matrix returned earlier is not
    ''' changed by a later Exec call, while the ComparisonOfDiff property shows only the latest one.
    ''' </summary>
    Private mvarComparisonOfDiff(,) As String
    ''' <summary>
    ''' Per-cell totals of squared differences, filled by the setXSD methods and turned into roots
    ''' by the getXSD methods; each is allocated on the first setXSD call with the bounds of the
    ''' matching sum array.
    ''' </summary>
    Private mvarArrBothSD As System.Array
    Private mvarArrAssociationSD As System.Array
    Private mvarArrCorrelationSD As System.Array

    ''' <summary>
    ''' Running cell sums from the getXSum methods; the getXAverage methods overwrite them in place
    ''' with averages, so each field holds sums or averages depending on which method ran last.
    ''' </summary>
    Private mvarArrBothSum As System.Array
    Private mvarArrAssociationSum As System.Array
    Private mvarArrCorrelationSum As System.Array

    ''' <summary>
    ''' The three Average properties return the same fields as the Sum properties below; they show
    ''' averages only after the matching getXAverage call has run, and raw sums before that.
    ''' </summary>
    Public ReadOnly Property ComparisonOfDiffCorrelationAverage() As System.Array
        Get
            ComparisonOfDiffCorrelationAverage = mvarArrCorrelationSum
        End Get
    End Property
    Public ReadOnly Property ComparisonOfDiffAssociationAverage() As System.Array
        Get
            ComparisonOfDiffAssociationAverage = mvarArrAssociationSum
        End Get
    End Property
    Public ReadOnly Property ComparisonOfDiffBothAverage() As System.Array
        Get
            ComparisonOfDiffBothAverage = mvarArrBothSum
        End Get
    End Property
    Public ReadOnly Property ComparisonOfDiffCorrelationSum() As System.Array
        Get
            ComparisonOfDiffCorrelationSum = mvarArrCorrelationSum
        End Get
    End Property
    Public ReadOnly Property ComparisonOfDiffAssociationSum() As System.Array
        Get
            ComparisonOfDiffAssociationSum = mvarArrAssociationSum
        End Get
    End Property
    Public ReadOnly Property ComparisonOfDiffBothSum() As System.Array
        Get
            ComparisonOfDiffBothSum = mvarArrBothSum
        End Get
    End Property
    ''' <summary>
    ''' Latest matrix built by whichever Exec method ran last, including Exec calls made inside the
    ''' Sum and SD methods.
    ''' </summary>
    Public ReadOnly Property ComparisonOfDiff() As System.Array
        Get
            ComparisonOfDiff = mvarComparisonOfDiff
        End Get
    End Property

    Public Property cFileProperty() As Common.clsFileProperty
        Get
            cFileProperty = mvarFileProperty
        End Get
        Set(ByVal Value As Common.clsFileProperty)
            mvarFileProperty = Value
        End Set
    End Property

    '---getCorrelationSD---------------------------------------------------
    Public Function getCorrelationSD(ByVal iMatrixLength As Long) As System.Array
        ' Finishes the correlation spread: each accumulated total S becomes sqrt(S / (N·(N−1)))
        ' with N = iMatrixLength; for example, S = 0.18 and N = 3 give sqrt(0.03) ≈ 0.173. It
        ' needs at least one prior setCorrelationSD, since the array is only allocated there, and
        ' it rewrites the array in place, so a second call would take the root again.
        Dim i As Integer
        Dim j As Integer

        For i = 0 To mvarArrCorrelationSD.GetLength(0) - 1
            For j = 0 To mvarArrCorrelationSD.GetLength(1) - 1
                ' Cells that never received a value (the upper triangle of correlation matrices)
                ' become empty strings instead of being divided.
                If mvarArrCorrelationSD(i, j) = Nothing Then
                    mvarArrCorrelationSD(i, j) = ""
                Else
                    mvarArrCorrelationSD(i, j) = Math.Sqrt(mvarArrCorrelationSD(i, j) / (iMatrixLength * (iMatrixLength - 1)))
                End If
            Next
        Next
        getCorrelationSD = mvarArrCorrelationSD
    End Function
    ''' <summary>
    ''' Adds, per cell, the squared difference between the correlation matrix of arrTemp and the
    ''' stored correlation sum, or the stored average if getCorrelationAverage already ran. It is
    ''' meant to be called once per input set after the sums are complete, followed by
    ''' getCorrelationSD.
    ''' </summary>
    Public Sub setCorrelationSD(ByVal arrTemp() As String)
        Dim i As Integer
        Dim j As Integer
        Dim length1 As String
        Dim length2 As String
        Dim arrCorrelationSD As System.Array


        ' Sized from the sum array, so getCorrelationSum must have run at least once before; later
        ' calls reuse this array and keep adding to it.
        If mvarArrCorrelationSD Is Nothing Then
            mvarArrCorrelationSD = New String(mvarArrCorrelationSum.GetLength(0) - 1, mvarArrCorrelationSum.GetLength(1) - 1) {}
        End If
        ' getCorrelationExec fills only the lower triangle and the diagonal, leaving the
        ' upper-triangle cells Nothing in both arrays, which the check below skips.
        arrCorrelationSD = getCorrelationExec(arrTemp)

        For i = 0 To mvarArrCorrelationSum.GetLength(0) - 1
            For j = 0 To mvarArrCorrelationSum.GetLength(1) - 1
                length1 = mvarArrCorrelationSum(i, j)
                length2 = arrCorrelationSD(i, j)
                If length1 Is Nothing And length2 Is Nothing Then
                Else
                    ' "0*" markers count as 1 before conversion, the same substitution the Sum
                    ' methods make.
                    If length2.Equals("0*") Then length2 = "1"
                    If length1.Equals("0*") Then length1 = "1"

                    ' On the first pass the cell is still Nothing and the addition starts from it;
                    ' for example, a stored 0.800 and a new 0.500 add 0.09.
                    mvarArrCorrelationSD(i, j) = mvarArrCorrelationSD(i, j) + Math.Pow(CSng(length1) - CSng(length2), 2)
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Same computation as getCorrelationSD on the association arrays: sqrt(S / (N·(N−1))) in
    ''' place, with an empty string for cells left Nothing, which here are the lower triangle.
    ''' </summary>
    Public Function getAssociationSD(ByVal iMatrixLength As Long) As System.Array
        Dim i As Integer
        Dim j As Integer

        For i = 0 To mvarArrAssociationSD.GetLength(0) - 1
            For j = 0 To mvarArrAssociationSD.GetLength(1) - 1
                If mvarArrAssociationSD(i, j) = Nothing Then
                    mvarArrAssociationSD(i, j) = ""
                Else
                    mvarArrAssociationSD(i, j) = Math.Sqrt(mvarArrAssociationSD(i, j) / (iMatrixLength * (iMatrixLength - 1)))
                End If
            Next
        Next
        getAssociationSD = mvarArrAssociationSD
    End Function
    ''' <summary>
    ''' Association counterpart of setCorrelationSD; it needs getAssociationSum first for the array
    ''' bounds and adds (stored − new)² for each upper-triangle and diagonal cell.
    ''' </summary>
    Public Sub setAssociationSD(ByVal arrTemp() As String)
        Dim i As Integer
        Dim j As Integer
        Dim length1 As String
        Dim length2 As String
        Dim arrAssociationSD As System.Array

        If mvarArrAssociationSD Is Nothing Then
            mvarArrAssociationSD = New String(mvarArrAssociationSum.GetLength(0) - 1, mvarArrAssociationSum.GetLength(1) - 1) {}
        End If
        arrAssociationSD = getAssociationExec(arrTemp)

        For i = 0 To mvarArrAssociationSum.GetLength(0) - 1
            For j = 0 To mvarArrAssociationSum.GetLength(1) - 1
                length1 = mvarArrAssociationSum(i, j)
                length2 = arrAssociationSD(i, j)
                If length1 Is Nothing And length2 Is Nothing Then
                Else
                    If length2.Equals("0*") Then length2 = "1"
                    If length1.Equals("0*") Then length1 = "1"
                    mvarArrAssociationSD(i, j) = mvarArrAssociationSD(i, j) + Math.Pow(CSng(length1) - CSng(length2), 2)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' There is no Nothing check here because getBothExec fills every cell, so after setBothSD
    ''' every cell holds a total; for example, a total of 0.12 with N = 4 gives sqrt(0.12/12) = 0.1.
    ''' </summary>
    Public Function getBothSD(ByVal iMatrixLength As Long) As System.Array
        Dim i As Integer
        Dim j As Integer

        For i = 0 To mvarArrBothSD.GetLength(0) - 1
            For j = 0 To mvarArrBothSD.GetLength(1) - 1

                mvarArrBothSD(i, j) = Math.Sqrt(mvarArrBothSD(i, j) / (iMatrixLength * (iMatrixLength - 1)))
            Next
        Next
        getBothSD = mvarArrBothSD
    End Function
    ''' <summary>
    ''' Both-matrix version of setCorrelationSD; since both triangles are filled, every cell of
    ''' mvarArrBothSD accumulates.
    ''' </summary>
    Public Sub setBothSD(ByVal arrTemp() As String)
        Dim i As Integer
        Dim j As Integer
        Dim length1 As String
        Dim length2 As String
        Dim arrBothSD As System.Array

        If mvarArrBothSD Is Nothing Then
            mvarArrBothSD = New String(mvarArrBothSum.GetLength(0) - 1, mvarArrBothSum.GetLength(1) - 1) {}
        End If
        arrBothSD = getBothExec(arrTemp)

        For i = 0 To mvarArrBothSum.GetLength(0) - 1
            For j = 0 To mvarArrBothSum.GetLength(1) - 1
                length1 = mvarArrBothSum(i, j)
                length2 = arrBothSD(i, j)
                If length1 Is Nothing And length2 Is Nothing Then
                Else
                    If length2.Equals("0*") Then length2 = "1"
                    If length1.Equals("0*") Then length1 = "1"
                    mvarArrBothSD(i, j) = mvarArrBothSD(i, j) + Math.Pow(CSng(length1) - CSng(length2), 2)
                End If
            Next
        Next

    End Sub


    '---getBothSum---------------------------------------------------
    Public Function getBothSum(ByVal arrTemp() As String) As System.Array
        ' Builds the combined matrix for arrTemp and folds it into mvarArrBothSum: the first call
        ' keeps the matrix itself, and later calls add cell by cell and format the result to three
        ' decimals. It returns the field itself, so the caller holds the live accumulator.
        Dim i As Integer
        Dim j As Integer
        Dim length1 As String
        Dim length2 As String
        Dim arrBoth As System.Array


        arrBoth = getBothExec(arrTemp)

        If mvarArrBothSum Is Nothing Then '--Falls gemittelt werden soll
            ' Keeps the array returned by getBothExec; it stays intact because every later Exec
            ' call ReDims the scratch field into a new array.
            mvarArrBothSum = arrBoth
        Else '---wenn addiert werden soll
            ' Bounds come from the new matrix, so every input needs the same column count as the
            ' first one.
            For i = 0 To arrBoth.GetLength(0) - 1
                For j = 0 To arrBoth.GetLength(1) - 1
                    length1 = mvarArrBothSum(i, j)
                    length2 = arrBoth(i, j)
                    If length1 Is Nothing And length2 Is Nothing Then
                    Else
                        If length2.Equals("0*") Then length2 = "1"
                        If length1.Equals("0*") Then length1 = "1"
                        ' For example, a stored "0.800" plus a new "-0.250" gives "0.550".
                        mvarArrBothSum(i, j) = Format(CSng(length1) + CSng(length2), "0.000")
                    End If
                Next
            Next
        End If

        getBothSum = mvarArrBothSum
    End Function
    '---getAssociationSum--------------------------------------------
    Public Function getAssociationSum(ByVal arrTemp() As String) As System.Array
        ' Association version of getBothSum; only the upper triangle and diagonal carry values,
        ' and the lower-triangle cells are Nothing on both sides and skipped.
        Dim i As Integer
        Dim j As Integer
        Dim length1 As String
        Dim length2 As String
        Dim arrAssociation As System.Array

        arrAssociation = getAssociationExec(arrTemp)
        If mvarArrAssociationSum Is Nothing Then
            mvarArrAssociationSum = arrAssociation
        Else
            For i = 0 To arrAssociation.GetLength(0) - 1
                For j = 0 To arrAssociation.GetLength(1) - 1
                    length1 = mvarArrAssociationSum(i, j)
                    length2 = arrAssociation(i, j)
                    If length1 Is Nothing And length2 Is Nothing Then
                    Else
                        If length2.Equals("0*") Then length2 = "1"
                        If length1.Equals("0*") Then length1 = "1"
                        mvarArrAssociationSum(i, j) = Format(CSng(length1) + CSng(length2), "0.000")
                    End If
                Next
            Next
        End If
        getAssociationSum = mvarArrAssociationSum
    End Function
    '---getCorrelationSum--------------------------------------------
    Public Function getCorrelationSum(ByVal arrTemp() As String) As System.Array
        ' Correlation version of getBothSum; only the lower triangle and diagonal carry values.
        Dim i As Integer
        Dim j As Integer
        Dim length1 As String
        Dim length2 As String
        Dim arrCorrelation As System.Array

        arrCorrelation = getCorrelationExec(arrTemp)
        If mvarArrCorrelationSum Is Nothing Then '--Falls gemittelt werden soll
            mvarArrCorrelationSum = arrCorrelation
        Else '---wenn addiert werden soll
            For i = 0 To arrCorrelation.GetLength(0) - 1
                For j = 0 To arrCorrelation.GetLength(1) - 1
                    length1 = mvarArrCorrelationSum(i, j)
                    length2 = arrCorrelation(i, j)
                    If length1 Is Nothing And length2 Is Nothing Then
                    Else
                        If length2.Equals("0*") Then length2 = "1"
                        If length1.Equals("0*") Then length1 = "1"
                        mvarArrCorrelationSum(i, j) = Format(CSng(length1) + CSng(length2), "0.000")
                    End If
                Next
            Next
        End If
        getCorrelationSum = mvarArrCorrelationSum
    End Function
    '---getBothAverage-----------------------------------------------
    '
    '---------------------------------------------------------------------
    Public Function getBothAverage(ByVal iMatrixLength As Long) As System.Array
        ' Divides each summed cell by iMatrixLength and writes the three-decimal result back into
        ' mvarArrBothSum; for example, a sum of 2.400 with 3 becomes 0.800. Nothing cells stay
        ' Nothing, and calling it twice divides twice.
        Dim i As Integer
        Dim j As Integer
        Dim length1 As String

        For i = 0 To mvarArrBothSum.GetLength(0) - 1
            For j = 0 To mvarArrBothSum.GetLength(1) - 1
                length1 = mvarArrBothSum(i, j)
                If Not length1 Is Nothing Then
                    mvarArrBothSum(i, j) = Format(CSng(length1) / iMatrixLength, "0.000")
                End If
            Next
        Next
        getBothAverage = mvarArrBothSum
    End Function
    '---getAssociationAverage----------------------------------------
    '
    '---------------------------------------------------------------------
    Public Function getAssociationAverage(ByVal iMatrixLength As Long) As System.Array
        ' Same in-place division for the association sums; the lower triangle stays Nothing.
        Dim i As Integer
        Dim j As Integer
        Dim length1 As String

        For i = 0 To mvarArrAssociationSum.GetLength(0) - 1
            For j = 0 To mvarArrAssociationSum.GetLength(1) - 1
                length1 = mvarArrAssociationSum(i, j)
                If Not length1 Is Nothing Then
                    mvarArrAssociationSum(i, j) = Format(CSng(length1) / iMatrixLength, "0.000")
                End If
            Next
        Next
        getAssociationAverage = mvarArrAssociationSum
    End Function
    ''' <summary>
    ''' Same in-place division for the correlation sums; the upper triangle stays Nothing.
    ''' </summary>
    Public Function getCorrelationAverage(ByVal iMatrixLength As Long) As System.Array
        Dim i As Integer
        Dim j As Integer
        Dim length1 As String

        For i = 0 To mvarArrCorrelationSum.GetLength(0) - 1
            For j = 0 To mvarArrCorrelationSum.GetLength(1) - 1
                length1 = mvarArrCorrelationSum(i, j)
                If Not length1 Is Nothing Then
                    mvarArrCorrelationSum(i, j) = Format(CSng(length1) / iMatrixLength, "0.000")
                End If
            Next
        Next
        getCorrelationAverage = mvarArrCorrelationSum
    End Function


    ''' <summary>
    ''' Reads the table described by cFileProperty through getArrTemp and returns its combined
    ''' matrix without touching any sum or SD array.
    ''' </summary>
    Public Function getBoth() As System.Array
        getBoth = getBothExec(getArrTemp)
    End Function
    Public Function getAssociation() As System.Array
        getAssociation = getAssociationExec(getArrTemp)
    End Function
    Public Function getCorrelation() As System.Array
        getCorrelation = getCorrelationExec(getArrTemp)
    End Function

    '----------------------------------------------------------------------------
    'getBoth: Array
    '----------------------------------------------------------------------------
    Public Function getBothExec(ByVal arrTemp() As String) As System.Array
        ' For every column pair (j, k) with k ≥ j, counts over all rows the four combinations:
        ' both '1', j '1' and k '0', j '0' and k '1', and both '0'. The upper cell (j, k) gets the
        ' phi coefficient and the lower cell (k, j) the matching score, so one call yields both
        ' views. Every string must be at least as long as the first one, and characters other than
        ' '0' and '1' fall into none of the counts.
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim lTwoBothOne As Long
        Dim lOneBothZero As Long
        Dim lZeroBothOne As Long
        Dim lTwoBothZero As Long
        Dim lMatrixLength As Long
        Dim dblHelp_1 As Double
        Dim dblHelp_2 As Double

        lTwoBothOne = 0
        lOneBothZero = 0
        lZeroBothOne = 0
        lTwoBothZero = 0
        ' Row count n, used as the divisor of the matching score and as the total that
        ' setExclusion compares against.
        lMatrixLength = arrTemp.Length

        ' Fresh String matrix sized by the first row's length; the Double results below are stored
        ' into it as strings.
        ReDim mvarComparisonOfDiff(arrTemp(0).Length - 1, arrTemp(0).Length - 1)

        For j = 0 To arrTemp(0).Length - 1
            For k = j To arrTemp(0).Length - 1
                For i = 0 To lMatrixLength - 1
                    If (arrTemp(i).Chars(j) = "1"c And arrTemp(i).Chars(k) = "1"c) Then
                        lTwoBothOne = lTwoBothOne + 1
                    End If
                    If (arrTemp(i).Chars(j) = "1"c And arrTemp(i).Chars(k) = "0"c) Then
                        lOneBothZero = lOneBothZero + 1
                    End If
                    If (arrTemp(i).Chars(j) = "0"c And arrTemp(i).Chars(k) = "1"c) Then
                        lZeroBothOne = lZeroBothOne + 1
                    End If
                    If (arrTemp(i).Chars(j) = "0"c And arrTemp(i).Chars(k) = "0"c) Then
                        lTwoBothZero = lTwoBothZero + 1
                    End If
                Next i

                ' Matching score 1 − 2(b + c)/n, where b + c counts rows in which the two columns
                ' differ, rounded to three decimals through ToString; for example, n = 10 with 3
                ' differing rows gives 0.4, and all rows differing gives −1.
                dblHelp_1 = CDbl((1 - (2 * ((lOneBothZero + lZeroBothOne) / lMatrixLength))).ToString("0.000"))
                If (dblHelp_1.Equals(Double.NaN)) Then
                    mvarComparisonOfDiff(k, j) = 1
                Else
                    mvarComparisonOfDiff(k, j) = dblHelp_1
                End If

                ' Phi coefficient (a·d − b·c) / sqrt((a+b)(c+d)(a+c)(b+d)); if any marginal total
                ' is zero, the numerator is zero as well, and when that yields NaN, setExclusion
                ' supplies the value. For example, a = 3, b = 1, c = 1 and d = 5 give 14/24 ≈
                ' 0.583.
                dblHelp_2 = CDbl(((lTwoBothOne * lTwoBothZero - lOneBothZero * lZeroBothOne) / Math.Sqrt((lTwoBothOne + lOneBothZero) * (lZeroBothOne + lTwoBothZero) * (lTwoBothOne + lZeroBothOne) * (lOneBothZero + lTwoBothZero))).ToString("0.000"))
                If (dblHelp_2.Equals(Double.NaN)) Then
                    mvarComparisonOfDiff(j, k) = setExclusion(lTwoBothOne, lOneBothZero, lZeroBothOne, lTwoBothZero, lMatrixLength)
                Else
                    mvarComparisonOfDiff(j, k) = dblHelp_2
                End If
                ' For j = k both writes above land on the same diagonal cell, so it is forced to 1
                ' last.
                If j = k Then
                    mvarComparisonOfDiff(k, j) = 1
                End If
                ' The counters are declared outside the loops, so they must be reset before the
                ' next column pair.
                lTwoBothOne = 0
                lOneBothZero = 0
                lZeroBothOne = 0
                lTwoBothZero = 0
            Next k
        Next j

        getBothExec = mvarComparisonOfDiff

    End Function


    '----------------------------------------------------------------------------
    'getAssociation: Array
    '----------------------------------------------------------------------------
    Public Function getAssociationExec(ByVal arrTemp() As String) As System.Array
        ' Same counting as getBothExec, but only the phi coefficient is written, into the upper
        ' cell (j, k); the lower triangle stays Nothing, which the Sum and SD methods rely on.
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim lTwoBothOne As Long
        Dim lOneBothZero As Long
        Dim lZeroBothOne As Long
        Dim lTwoBothZero As Long
        Dim lMatrixLength As Long
        Dim dblComparisonOfDiff As Double

        lTwoBothOne = 0
        lOneBothZero = 0
        lZeroBothOne = 0
        lTwoBothZero = 0
        lMatrixLength = arrTemp.Length

        ReDim mvarComparisonOfDiff(arrTemp(0).Length - 1, arrTemp(0).Length - 1)

        For j = 0 To arrTemp(0).Length - 1
            For k = j To arrTemp(0).Length - 1
                For i = 0 To lMatrixLength - 1
                    If (arrTemp(i).Chars(j) = "1"c And arrTemp(i).Chars(k) = "1"c) Then
                        lTwoBothOne = lTwoBothOne + 1
                    End If
                    If (arrTemp(i).Chars(j) = "1"c And arrTemp(i).Chars(k) = "0"c) Then
                        lOneBothZero = lOneBothZero + 1
                    End If
                    If (arrTemp(i).Chars(j) = "0"c And arrTemp(i).Chars(k) = "1"c) Then
                        lZeroBothOne = lZeroBothOne + 1
                    End If
                    If (arrTemp(i).Chars(j) = "0"c And arrTemp(i).Chars(k) = "0"c) Then
                        lTwoBothZero = lTwoBothZero + 1
                    End If
                Next i

                dblComparisonOfDiff = CDbl(((lTwoBothOne * lTwoBothZero - lOneBothZero * lZeroBothOne) / Math.Sqrt((lTwoBothOne + lOneBothZero) * (lZeroBothOne + lTwoBothZero) * (lTwoBothOne + lZeroBothOne) * (lOneBothZero + lTwoBothZero))).ToString("0.000"))
                If (dblComparisonOfDiff.Equals(Double.NaN)) Then
                    mvarComparisonOfDiff(j, k) = setExclusion(lTwoBothOne, lOneBothZero, lZeroBothOne, lTwoBothZero, lMatrixLength)
                Else
                    mvarComparisonOfDiff(j, k) = dblComparisonOfDiff
                End If

                If j = k Then
                    mvarComparisonOfDiff(k, j) = 1
                End If
                lTwoBothOne = 0
                lOneBothZero = 0
                lZeroBothOne = 0
                lTwoBothZero = 0
            Next k
        Next j

        getAssociationExec = mvarComparisonOfDiff

    End Function

    ''' <summary>
    ''' Same counting as getBothExec, but only the matching score is written, into the lower cell
    ''' (k, j); the upper triangle stays Nothing.
    ''' </summary>
    Public Function getCorrelationExec(ByVal arrTemp() As String) As System.Array
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim lTwoBothOne As Long
        Dim lOneBothZero As Long
        Dim lZeroBothOne As Long
        Dim lTwoBothZero As Long
        Dim lMatrixLength As Long
        Dim dblComparisonOfDiff As Double

        lTwoBothOne = 0
        lOneBothZero = 0
        lZeroBothOne = 0
        lTwoBothZero = 0
        lMatrixLength = arrTemp.Length

        ReDim mvarComparisonOfDiff(arrTemp(0).Length - 1, arrTemp(0).Length - 1)

        For j = 0 To arrTemp(0).Length - 1
            For k = j To arrTemp(0).Length - 1
                For i = 0 To lMatrixLength - 1
                    If (arrTemp(i).Chars(j) = "1"c And arrTemp(i).Chars(k) = "1"c) Then
                        lTwoBothOne = lTwoBothOne + 1
                    End If
                    If (arrTemp(i).Chars(j) = "1"c And arrTemp(i).Chars(k) = "0"c) Then
                        lOneBothZero = lOneBothZero + 1
                    End If
                    If (arrTemp(i).Chars(j) = "0"c And arrTemp(i).Chars(k) = "1"c) Then
                        lZeroBothOne = lZeroBothOne + 1
                    End If
                    If (arrTemp(i).Chars(j) = "0"c And arrTemp(i).Chars(k) = "0"c) Then
                        lTwoBothZero = lTwoBothZero + 1
                    End If
                Next i

                dblComparisonOfDiff = CDbl((1 - (2 * ((lOneBothZero + lZeroBothOne) / lMatrixLength))).ToString("0.000"))
                ' Unlike getBothExec, a NaN matching score becomes 0 here rather than going
                ' through setExclusion.
                If (dblComparisonOfDiff.Equals(Double.NaN)) Then
                    mvarComparisonOfDiff(k, j) = 0
                Else
                    mvarComparisonOfDiff(k, j) = dblComparisonOfDiff
                End If

                If j = k Then
                    mvarComparisonOfDiff(k, j) = 1
                End If
                lTwoBothOne = 0
                lOneBothZero = 0
                lZeroBothOne = 0
                lTwoBothZero = 0
            Next k
        Next j

        getCorrelationExec = mvarComparisonOfDiff

    End Function

    ''' <summary>
    ''' Replaces an undefined phi value: 1 when all n rows are both-1 or all are both-0, −1 when all
    ''' n rows are 1/0 or all are 0/1, and 0 otherwise. For example, with n = 4, column j all '1'
    ''' and column k all '0' give b = 4 and −1, while j all '1' with k half '1' leaves c + d = 0 but
    ''' no count equal to 4, so 0.
    ''' </summary>
    Private Function setExclusion(ByVal lTwoBothOne As Long, ByVal lOneBothZero As Long, ByVal lZeroBothOne As Long, ByVal lTwoBothZero As Long, ByVal lMatrixLength As Long) As Integer
        Dim lHelp As Integer
        lHelp = 0
        If (lTwoBothOne = lMatrixLength Or lTwoBothZero = lMatrixLength) Then
            lHelp = 1
        End If
        If (lOneBothZero = lMatrixLength Or lZeroBothOne = lMatrixLength) Then
            lHelp = -1
        End If
        setExclusion = lHelp
    End Function

    ''' <summary>
    ''' Turns the file described by cFileProperty into one string per row holding only the cell
    ''' characters, the form the Exec methods expect.
    ''' </summary>
    Private Function getArrTemp() As System.Array
        Dim arrTemp() As String
        Dim sHelp As String
        Dim sFile As String
        Dim clsCF As Common.clsCommonFunction

        clsCF = New Common.clsCommonFunction
        sFile = cFileProperty.FilePath

        ' For text files the whole content is read, every column delimiter is removed, and
        ' clsCommonFunction.getTextRows splits the text into rows.
        If cFileProperty.FileType = "txt" Then
            Dim clsFiles As Common.cIOFiles.clsIOFiles
            clsFiles = New Common.cIOFiles.clsIOFiles(sFile)
            clsFiles.ReadFile()

            sHelp = clsFiles.Xml
            sHelp = sHelp.Replace(cFileProperty.ColumnDelimiter, "")
            arrTemp = clsCommonFunction.getTextRows(sHelp, cFileProperty.RowDelimiter)
        Else
            ' Otherwise the text comes from getDataCode and is split on the row delimiter.
            sHelp = clsCF.getDataCode(cFileProperty)
            arrTemp = Split(sHelp, cFileProperty.RowDelimiter)
            Dim i As Integer
            For i = 0 To arrTemp.Length - 1
                ' Drops everything before the first column delimiter, so the first field of each
                ' row is not part of the data; every row must contain the delimiter, because
                ' IndexOf returns −1 otherwise and Substring rejects a negative start.
                arrTemp(i) = arrTemp(i).Substring(arrTemp(i).IndexOf(cFileProperty.ColumnDelimiter))
                arrTemp(i) = arrTemp(i).Replace(cFileProperty.ColumnDelimiter, "").Trim
            Next
        End If
        getArrTemp = arrTemp
    End Function
End Class
