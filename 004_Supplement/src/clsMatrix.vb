' Compares groups of tab-separated rows column by column and writes how often each pair of groups
' differs. run reads the input file and groups rows by their first ColKeyCount fields. For each
' value column after the first AllColKeyCount fields, it builds a DetailsGroup per key holding
' that column's values, their mean and an interval of the mean plus or minus SEParameter standard
' errors. getDistance scores each pair of intervals 0 or 1, run writes that matrix for the column,
' and SumToMatrix adds it into a running total. After the last column the total is divided by the
' column count and written as a summary matrix. run reads the path, key-count and SEParameter
' settings only when it starts, so set them before calling it.
Imports System.IO
Imports System.Text
Imports Common

Public Class clsMatrix
    Dim mvarFilePath As String
    Dim mvarOutputPath As String
    Dim mvarColKeyCount As Integer
    Dim mvarAllColKeyCount As Integer
    Dim mvarSEParameter As Single

    Private oCommonFunction As New clsCommonFunction

    ''' <summary>
    ''' Per-group accumulator for one value column: each row with the same key appends a value to
    ''' ColGroupVector and raises VectorLength and SumVectorValue together, and run later derives
    ''' AverageValue, SE1 and the interval bounds a1 and b1 from them.
    ''' </summary>
    Private Class DetailsGroup
        Dim mvarVectorLength As Integer

        Dim mvarSumVectorValue As Single
        Dim mvarArrColGroupVector As Single()
        Dim mvarAverageValue As Single
        Dim mvarSE1 As Single
        Dim mvara1 As Single
        Dim mvarb1 As Single

        Public Property a1() As Single
            Get
                Return mvara1
            End Get
            Set(ByVal Value As Single)
                mvara1 = Value
            End Set
        End Property
        Public Property b1() As Single
            Get
                Return mvarb1
            End Get
            Set(ByVal Value As Single)
                mvarb1 = Value
            End Set
        End Property
        Public Property SE1() As Single
            Get
                Return mvarSE1
            End Get
            Set(ByVal Value As Single)
                mvarSE1 = Value
            End Set
        End Property
        Public Property AverageValue() As Single
            Get
                Return mvarAverageValue
            End Get
            Set(ByVal Value As Single)
                mvarAverageValue = Value
            End Set
        End Property
        Public Property SumVectorValue() As Single
            Get
                Return mvarSumVectorValue
            End Get
            Set(ByVal Value As Single)
                mvarSumVectorValue = Value
            End Set
        End Property

        Public Property VectorLength() As Integer
            Get
                Return mvarVectorLength
            End Get
            Set(ByVal Value As Integer)
                mvarVectorLength = Value
            End Set
        End Property

        ''' <summary>
        ''' Typed as Array but holds a Single array; run casts it back to Single() to grow it and
        ''' then assigns the result back, because ReDim Preserve creates a new array rather than
        ''' growing the stored one.
        ''' </summary>
        Public Property ColGroupVector() As Array
            Get
                Return mvarArrColGroupVector
            End Get
            Set(ByVal Value As Array)
                mvarArrColGroupVector = Value
            End Set
        End Property
        Public Sub New()
        End Sub
    End Class
    ''' <summary>
    ''' Multiplier on each group's standard error; with 2 every interval becomes mean minus and plus
    ''' twice the standard error.
    ''' </summary>
    Public Property SEParameter() As Single
        Get
            Return mvarSEParameter
        End Get
        Set(ByVal Value As Single)
            mvarSEParameter = Value
        End Set
    End Property
    ''' <summary>
    ''' Number of leading fields in every row that are not values; the first value is read at this
    ''' zero-based field index, and the value column count is the first row's field count minus
    ''' this.
    ''' </summary>
    Public Property AllColKeyCount() As Integer
        Get
            Return mvarAllColKeyCount
        End Get
        Set(ByVal Value As Integer)
            mvarAllColKeyCount = Value
        End Set
    End Property

    ''' <summary>
    ''' Number of leading fields (0 to ColKeyCount - 1) joined with spaces into the group key.
    ''' </summary>
    Public Property ColKeyCount() As Integer
        Get
            Return mvarColKeyCount
        End Get
        Set(ByVal Value As Integer)
            mvarColKeyCount = Value
        End Set
    End Property

    Public Property FilePath() As String
        Get
            Return mvarFilePath
        End Get
        Set(ByVal Value As String)
            mvarFilePath = Value
        End Set
    End Property

    ''' <summary>
    ''' Concatenated directly with the output file names, so it needs a trailing directory separator
    ''' to place the files inside a folder.
    ''' </summary>
    Public Property OutputPath() As String
        Get
            Return mvarOutputPath
        End Get
        Set(ByVal Value As String)
            mvarOutputPath = Value
        End Set
    End Property

    ''' <summary>
    ''' Exits quietly when FilePath does not exist. Needs at least one value column, because the
    ''' summary matrix is allocated only on the pass where k = 1.
    ''' </summary>
    Public Sub run()
        Dim h As New Hashtable
        Dim strKey As String
        Dim strRow As String()
        Dim strRow1 As String()
        Dim strArrKey As String() = Nothing
        Dim oIOFiles As cIOFiles.clsIOFiles
        Dim oDetailsGroup As DetailsGroup
        Dim oDetailsGroup1 As DetailsGroup
        Dim sbY As StringBuilder
        Dim i, j, k As Integer
        Dim lVectorLength As Integer
        Dim arrSumMatrixDistance(,) As Single = Nothing
        If File.Exists(mvarFilePath) = False Then Exit Sub

        oIOFiles = New cIOFiles.clsIOFiles(mvarFilePath)
        oIOFiles.ReadFile()
        ' Trim removes surrounding whitespace, including trailing line breaks, so no empty final
        ' row is split and grouped.
        strRow = oIOFiles.Xml.Trim.Split(vbCr)

        ' Example: with AllColKeyCount 2 and a first row of 6 fields there are 4 value columns, so
        ' k runs 1 to 4 and reads zero-based fields 2 to 5.
        lVectorLength = strRow(0).Split(vbTab).Length - mvarAllColKeyCount

        'k- count > 1 
        For k = 1 To lVectorLength
            ' Groups are rebuilt from scratch for every value column, so each pass sees only that
            ' column's numbers.
            Dim hRowDetailsGroup As New Hashtable
            For i = 0 To strRow.Length - 1 'count of lines
                strRow1 = strRow(i).Split(vbTab)
                'get key
                sbY = New StringBuilder
                ' Key fields are joined by spaces, so "A"+"BC" and "AB"+"C" are different groups.
                For j = 0 To mvarColKeyCount - 1
                    sbY.Append(strRow1(j)).Append(" ")
                Next j
                strKey = sbY.ToString.Trim
                'get group
                If hRowDetailsGroup.ContainsKey(strKey) Then
                    oDetailsGroup = CType(hRowDetailsGroup(strKey), DetailsGroup)
                    oDetailsGroup.VectorLength += 1
                    'fill vector
                    Dim arrColGroupVector As Single() = oDetailsGroup.ColGroupVector
                    ReDim Preserve arrColGroupVector(oDetailsGroup.VectorLength - 1)
                    arrColGroupVector(oDetailsGroup.VectorLength - 1) = CSng(strRow1(mvarAllColKeyCount - 1 + k))
                    'fill sum
                    oDetailsGroup.SumVectorValue += arrColGroupVector(oDetailsGroup.VectorLength - 1)

                    oDetailsGroup.ColGroupVector = arrColGroupVector
                Else
                    oDetailsGroup = New DetailsGroup
                    'add first elemen
                    oDetailsGroup.VectorLength = 1
                    Dim arrColGroupVector As Single() = oDetailsGroup.ColGroupVector
                    ReDim Preserve arrColGroupVector(oDetailsGroup.VectorLength - 1)
                    arrColGroupVector(0) = CSng(strRow1(mvarAllColKeyCount - 1 + k))
                    oDetailsGroup.SumVectorValue += arrColGroupVector(0)
                    oDetailsGroup.ColGroupVector = arrColGroupVector
                    'add row in Hashtable
                    hRowDetailsGroup.Add(strKey, oDetailsGroup)
                    'fill arr key
                    ReDim Preserve strArrKey(hRowDetailsGroup.Count - 1)
                    ' strArrKey keeps keys in first-seen order and is not cleared between passes;
                    ' every pass reads the same rows, so it is rewritten with the same keys in the
                    ' same order, and that order fixes the rows and columns of every matrix.
                    strArrKey(hRowDetailsGroup.Count - 1) = strKey
                End If
            Next i 'lines
            'part 2
            '________________________________________________________
            'calculation of AverageValue and SE

            Dim iEnumratorDetailsGroup As IDictionaryEnumerator = hRowDetailsGroup.GetEnumerator

            While (iEnumratorDetailsGroup.MoveNext())
                oDetailsGroup = iEnumratorDetailsGroup.Value
                oDetailsGroup.AverageValue = oDetailsGroup.SumVectorValue / oDetailsGroup.VectorLength

                For i = 0 To oDetailsGroup.ColGroupVector.Length - 1

                    ' SE1 starts at 0 for each new group and first collects the sum of squared
                    ' deviations, which is replaced by the standard error below.
                    oDetailsGroup.SE1 = oDetailsGroup.SE1 + (oDetailsGroup.ColGroupVector(i) - oDetailsGroup.AverageValue) ^ 2

                Next i

                Dim n As Integer = oDetailsGroup.VectorLength
                If n = 1 Then
                    ' A single value has no spread, so its interval collapses to the mean itself.
                    oDetailsGroup.SE1 = 0
                Else
                    ' Standard error of the mean. Example: values 2, 4, 6 give mean 4, squared
                    ' deviations summing to 8, and sqrt(8 / (3 * 2)) ≈ 1.155; with SEParameter 2
                    ' the interval is about [1.69, 6.31].
                    oDetailsGroup.SE1 = CSng(Math.Sqrt(oDetailsGroup.SE1 / (n * (n - 1))))
                End If

                oDetailsGroup.SE1 = oDetailsGroup.SE1 * mvarSEParameter
                oDetailsGroup.a1 = oDetailsGroup.AverageValue - oDetailsGroup.SE1
                oDetailsGroup.b1 = oDetailsGroup.AverageValue + oDetailsGroup.SE1
            End While

            'part 3 Matrix
            Dim arrMatrixDistance(hRowDetailsGroup.Count - 1, hRowDetailsGroup.Count - 1) As Integer
            ' Only pairs with j >= i are computed and each result is mirrored, so the matrix is
            ' symmetric and the diagonal holds each group compared with itself.
            For i = 0 To strArrKey.Length - 1
                oDetailsGroup = hRowDetailsGroup(strArrKey(i))

                For j = i To strArrKey.Length - 1
                    oDetailsGroup1 = hRowDetailsGroup(strArrKey(j))

                    arrMatrixDistance(j, i) = getDistance(oDetailsGroup, oDetailsGroup1)
                    arrMatrixDistance(i, j) = arrMatrixDistance(j, i)
                Next j
            Next i

            ' The running total is sized on the first pass. Later passes add into it, which relies
            ' on every pass producing the same number of groups.
            If k = 1 Then
                ReDim arrSumMatrixDistance(hRowDetailsGroup.Count - 1, hRowDetailsGroup.Count - 1)
            End If
            SumToMatrix(arrSumMatrixDistance, arrMatrixDistance)
            'add
            h.Add(k.ToString, arrMatrixDistance)
            ' One file per value column, with rows and columns labelled by the keys in strArrKey
            ' order; each cell is followed by two tabs.
            oIOFiles = New cIOFiles.clsIOFiles(mvarOutputPath & "MatrixDistance" & k & ".txt")
            sbY = New StringBuilder
            For i = 0 To arrMatrixDistance.GetLength(0) - 1
                sbY.Append(vbTab).Append(strArrKey(i)).Append(vbTab)
            Next
            sbY.Append(vbNewLine)
            For i = 0 To arrMatrixDistance.GetLength(0) - 1
                sbY.Append(strArrKey(i)).Append(vbTab)
                For j = 0 To arrMatrixDistance.GetLength(1) - 1
                    sbY.Append(arrMatrixDistance(i, j)).Append(vbTab).Append(vbTab)
                Next
                sbY.Append(vbNewLine)
            Next
            oIOFiles.Xml = sbY.ToString
            oIOFiles.WriteFile()
        Next k
        'GetSumMatrix
        '_________________________________________________________________________________
        For i = 0 To arrSumMatrixDistance.GetLongLength(0) - 1
            For j = 0 To arrSumMatrixDistance.GetLongLength(1) - 1
                ' Dividing by the number of value columns turns counts into the fraction of
                ' columns where two groups' intervals do not overlap: differing in 3 of 4 columns
                ' gives 0.75.
                arrSumMatrixDistance(i, j) = arrSumMatrixDistance(i, j) / lVectorLength
            Next j
        Next i


        ' After the loop k is one more than the column count, so 4 value columns produce
        ' SumMatrixDistance5.txt.
        oIOFiles = New cIOFiles.clsIOFiles(mvarOutputPath & "SumMatrixDistance" & k & ".txt")
        sbY = New StringBuilder
        For i = 0 To arrSumMatrixDistance.GetLength(0) - 1
            sbY.Append(vbTab).Append(strArrKey(i))
        Next
        sbY.Append(vbNewLine)
        For i = 0 To arrSumMatrixDistance.GetLength(0) - 1
            sbY.Append(strArrKey(i)).Append(vbTab)

            For j = 0 To arrSumMatrixDistance.GetLength(1) - 1
                ' The ".000" format gives three decimals with no leading zero, so 0.75 is written
                ' as .750 and 1 as 1.000.
                sbY.Append(Format(arrSumMatrixDistance(i, j), ".000")).Append(vbTab)
            Next
            sbY.Append(vbNewLine)
        Next
        oIOFiles.Xml = sbY.ToString
        oIOFiles.WriteFile()
    End Sub 'run

    ''' <summary>
    ''' Adds the current 0/1 matrix into the total element by element, walking the dimensions of the
    ''' total. Both are passed as Array, so indexing is late-bound and each Integer cell is added
    ''' into the Single total.
    ''' </summary>
    Private Sub SumToMatrix(ByRef arrSumMatrixDistance As System.Array, ByVal arrCurrentMatrixDistance As System.Array)
        Dim i, j As Integer
        For i = 0 To arrSumMatrixDistance.GetLongLength(0) - 1
            For j = 0 To arrSumMatrixDistance.GetLongLength(1) - 1
                arrSumMatrixDistance(i, j) = arrSumMatrixDistance(i, j) + arrCurrentMatrixDistance(i, j)
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Returns 0 when the two groups' intervals [a1, b1] overlap, otherwise 1. Both bounds are
    ''' tested, so argument order does not matter. A group compared with
    ''' itself gives 0 while SEParameter is not negative.
    ''' </summary>
    Private Function getDistance(ByVal oDetailsGroup As DetailsGroup, ByVal oDetailsGroup1 As DetailsGroup) As Integer
        ' Starts at 1 and drops to 0 only when every test below holds.
        Dim l As Integer = 1
        ' Intervals that only touch at an endpoint count as overlapping, because the tests use <=.
        ' The last two tests reject an inverted interval (a1 > b1, which occurs when SEParameter
        ' is negative), so such a group scores 1 against every group, itself included.
        If oDetailsGroup1.a1 <= oDetailsGroup.b1 And oDetailsGroup.a1 <= oDetailsGroup1.b1 And oDetailsGroup.a1 <= oDetailsGroup.b1 And oDetailsGroup1.a1 <= oDetailsGroup1.b1 Then
            l = 0
        End If
        Return l
    End Function

End Class
