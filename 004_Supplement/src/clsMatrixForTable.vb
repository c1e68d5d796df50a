' Builds a matrix of how often groups of tab-separated rows differ significantly, using a pooled
' two-sample t-test for each value column. run groups rows by their first ColKeyCount fields,
' computes each group's mean and sample standard deviation per column, and drops groups that have
' a single row. getDistance then compares every remaining pair against a critical value looked up
' in DFPTable by degrees of freedom and P. SumToMatrix adds the per-column 0/1 matrices into a
' total, which run averages over the columns and writes out. The averaged matrix, the kept keys,
' two figures from clsWithinPopulationDiversity and the list of dropped groups are left in
' properties for the caller. DFPTable, P, the paths and the column counts must be set before run.
Imports System.IO
Imports System.Text
Imports Common
Public Class clsMatrixForTable
    Dim mvarFilePath As String
    Dim mvarOutputPath As String
    Dim mvarColKeyCount As Integer
    Dim mvarAllColKeyCount As Integer
    Dim mvarMatrixDistanceDebug As Boolean
    Dim mvarSEParameter As Single
    Dim hTableDF As Hashtable
    Dim mvarP As Integer
    Dim mvarOneGrupList As String
    Dim mvarADW As Single
    Dim mvarADWAssigmentProblem As Single
    Dim mvarArrSumMatrixDistance As System.Array
    Dim mvarArrKeysNotOne As System.Array
    Dim oCommonFunction As New clsCommonFunction
    Dim oIODebug As cIOFiles.clsIOFiles
    ''' <summary>
    ''' Keys of the groups kept in the matrices, in first-seen input order, matching the rows and
    ''' columns of ArrSumMatrixDistance; set by run.
    ''' </summary>
    Public Property ArrKeysNotOne() As System.Array
        Get
            Return mvarArrKeysNotOne
        End Get
        Set(ByVal Value As System.Array)
            mvarArrKeysNotOne = Value
        End Set
    End Property

    ''' <summary>
    ''' Averaged matrix from the last run: each cell is the fraction of value columns in which the
    ''' t-test separated the two groups.
    ''' </summary>
    Public Property ArrSumMatrixDistance() As System.Array
        Get
            Return mvarArrSumMatrixDistance
        End Get
        Set(ByVal Value As System.Array)
            mvarArrSumMatrixDistance = Value
        End Set
    End Property

    ''' <summary>
    ''' Result of clsWithinPopulationDiversity.getADW on the averaged matrix, set by run.
    ''' </summary>
    Public Property ADW() As Single
        Get
            Return mvarADW
        End Get
        Set(ByVal Value As Single)
            mvarADW = Value
        End Set
    End Property

    ''' <summary>
    ''' Result of getADWAssigmentProblem on the averaged matrix, divided by the number of groups
    ''' kept in the matrix.
    ''' </summary>
    Public Property ADWAssigmentProblem() As Single
        Get
            Return mvarADWAssigmentProblem
        End Get
        Set(ByVal Value As Single)
            mvarADWAssigmentProblem = Value
        End Set
    End Property

    ''' <summary>
    ''' Names of groups that had only one row and were left out of the matrices, one per line; empty
    ''' when there are none.
    ''' </summary>
    Public Property OneGrupList() As String
        Get
            Return mvarOneGrupList
        End Get
        Set(ByVal Value As String)
            mvarOneGrupList = Value
        End Set
    End Property

    ''' <summary>
    ''' When true, run writes a matrix file per value column, and getDistance appends every pair's
    ''' t-test figures to MatrixDistanceDebug.txt in OutputPath.
    ''' </summary>
    Public Property MatrixDistanceDebug() As Boolean
        Get
            Return mvarMatrixDistanceDebug
        End Get
        Set(ByVal Value As Boolean)
            mvarMatrixDistanceDebug = Value
        End Set
    End Property

    ''' <summary>
    ''' Critical t values keyed by the degrees of freedom, an underscore and P, for example "4_"
    ''' &amp; P; getDistance converts the looked-up value with CSng.
    ''' </summary>
    Public Property DFPTable() As Hashtable
        Get
            Return hTableDF
        End Get
        Set(ByVal Value As Hashtable)
            hTableDF = Value
        End Set
    End Property

    ''' <summary>
    ''' Second part of every DFPTable key, placed after the degrees of freedom and the underscore.
    ''' </summary>
    Public Property P() As Integer
        Get
            Return mvarP
        End Get
        Set(ByVal Value As Integer)
            mvarP = Value
        End Set
    End Property

    ''' <summary>
    ''' Per-group data for one value column. Here SE1 ends as the sample standard deviation, and run
    ''' does not set a1 or b1.
    ''' </summary>
    Private Class DetailsGroup
        Dim mvarGroupName As String
        Dim mvarVectorLength As Integer

        Dim mvarSumVectorValue As Single
        Dim mvarArrColGroupVector As Single()
        Dim mvarAverageValue As Single
        Dim mvarSE1 As Single
        Dim mvara1 As Single
        Dim mvarb1 As Single
        ''' <summary>
        ''' The group key, used only to label the debug output.
        ''' </summary>
        Public Property GroupName() As String
            Get
                Return mvarGroupName
            End Get
            Set(ByVal Value As String)
                mvarGroupName = Value
            End Set
        End Property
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
        ''' Holds a Single array behind an Array type; run casts it to Single(), grows it with ReDim
        ''' Preserve and assigns the new array back.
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

    Public Property SEParameter() As Single
        Get
            Return mvarSEParameter
        End Get
        Set(ByVal Value As Single)
            mvarSEParameter = Value
        End Set
    End Property
    ''' <summary>
    ''' Number of leading non-value fields; the first value is read at this zero-based field index.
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
    ''' Number of leading fields joined with spaces into the group key.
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
    ''' Output folder; file names are joined to it with Path.Combine, so a trailing separator is
    ''' optional.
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
    ''' summary matrix is allocated only when k = 1.
    ''' </summary>
    Public Sub run()
        Dim h As New Hashtable
        Dim strKey As String
        Dim strRow As String()
        Dim strRow1 As String()
        Dim strArrKey As String() = Nothing
        Dim arrStrKeyNotOne As String() = Nothing
        Dim oIOFiles As cIOFiles.clsIOFiles
        Dim oDetailsGroup As DetailsGroup
        Dim oDetailsGroup1 As DetailsGroup
        Dim sbY As StringBuilder
        Dim sbYS As StringBuilder
        Dim i, j, k As Integer
        Dim lVectorLength As Integer
        Dim arrMatrixDistance(,) As Integer
        Dim arrSumMatrixDistance(,) As Single
        Dim iEnumratorDetailsGroup As IDictionaryEnumerator
        Dim arrGroupNotOne As String() = Nothing
        Dim lengthMatrixDistance As Integer
        ' Counts the names stored in arrGroupNotOne. The count is kept across passes, so a one-row
        ' group found for an earlier column is not added again.
        Dim iiGroupNotOne As Integer = 0
        Dim iiKeyNotOne As Integer = 0
        If File.Exists(mvarFilePath) = False Then Exit Sub

        oIOFiles = New cIOFiles.clsIOFiles(mvarFilePath)
        oIOFiles.ReadFile()
        strRow = oIOFiles.Xml.Trim.Split(vbCr)

        lVectorLength = strRow(0).Split(vbTab).Length - mvarAllColKeyCount
        ' The debug file object is created once, before any pass, so getDistance can append to it
        ' for every pair in every column.
        If mvarMatrixDistanceDebug Then
            oIODebug = New cIOFiles.clsIOFiles(System.IO.Path.Combine(mvarOutputPath, "MatrixDistanceDebug.txt"))
        End If

        'k- count > 1 
        For k = 1 To lVectorLength
            ' Groups are rebuilt for every value column; only strArrKey and arrGroupNotOne carry
            ' over between passes.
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
                    oDetailsGroup.GroupName = strKey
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
                    ' strArrKey is not cleared between passes, but every pass reads the same rows,
                    ' so it is rewritten with the same keys in the same order.
                    strArrKey(hRowDetailsGroup.Count - 1) = strKey
                End If
            Next i 'lines
            'part 2
            '________________________________________________________
            'calculation of AverageValue and SE

            iEnumratorDetailsGroup = hRowDetailsGroup.GetEnumerator

            While (iEnumratorDetailsGroup.MoveNext())
                oDetailsGroup = iEnumratorDetailsGroup.Value
                oDetailsGroup.AverageValue = oDetailsGroup.SumVectorValue / oDetailsGroup.VectorLength

                For i = 0 To oDetailsGroup.ColGroupVector.Length - 1

                    ' SE1 first collects the sum of squared deviations from the mean.
                    oDetailsGroup.SE1 = oDetailsGroup.SE1 + (oDetailsGroup.ColGroupVector(i) - oDetailsGroup.AverageValue) ^ 2

                Next i

                Dim n As Integer = oDetailsGroup.VectorLength
                If n = 1 Then
                    ' A one-row group is recorded once across all passes; its SE1 stays as its sum
                    ' of squared deviations, which is 0 for a single value.
                    If Not getGroupExists(arrGroupNotOne, iEnumratorDetailsGroup.Key) Then
                        ReDim Preserve arrGroupNotOne(iiGroupNotOne)
                        arrGroupNotOne(iiGroupNotOne) = iEnumratorDetailsGroup.Key
                        iiGroupNotOne += 1
                    End If

                Else
                    ' Sample standard deviation with n - 1: values 2, 4, 6 give mean 4, squared
                    ' deviations summing to 8, and sqrt(8 / 2) = 2.
                    oDetailsGroup.SE1 = CSng(Math.Sqrt(oDetailsGroup.SE1 / (n - 1)))
                End If

            End While
            'Номера не інформативних груп з ветором 1 
            '___________________________________________________________________
            If arrGroupNotOne IsNot Nothing Then
                For i = 0 To arrGroupNotOne.Length - 1
                    ' Hashtable.Remove does nothing for an absent key, so removing every name
                    ' recorded so far is harmless.
                    hRowDetailsGroup.Remove(arrGroupNotOne(i))
                Next i

            End If

            ' Highest index of the kept groups. The matrices run from 0 to this, and the
            ' assignment figure is later divided by this plus one.
            lengthMatrixDistance = hRowDetailsGroup.Count - 1

            ReDim arrStrKeyNotOne(lengthMatrixDistance)
            iiKeyNotOne = 0
            ' Filters strArrKey in order, so the kept keys keep the input's first-seen order and
            ' line up with the matrix indices.
            For i = 0 To strArrKey.Length - 1
                If hRowDetailsGroup.ContainsKey(strArrKey(i)) Then
                    arrStrKeyNotOne(iiKeyNotOne) = strArrKey(i)
                    iiKeyNotOne = iiKeyNotOne + 1
                End If

            Next i
            'part 3 Matrix

            ReDim arrMatrixDistance(lengthMatrixDistance, lengthMatrixDistance)

            ' Only pairs with j >= i are tested, and each result is mirrored. On the diagonal the
            ' means are equal, so the cell is 0 unless the looked-up critical value is 0 or less
            ' and the group has nonzero spread.
            For i = 0 To arrStrKeyNotOne.Length - 1
                oDetailsGroup = hRowDetailsGroup(arrStrKeyNotOne(i))

                For j = i To arrStrKeyNotOne.Length - 1
                    oDetailsGroup1 = hRowDetailsGroup(arrStrKeyNotOne(j))

                    arrMatrixDistance(j, i) = getDistance(oDetailsGroup, oDetailsGroup1)
                    arrMatrixDistance(i, j) = arrMatrixDistance(j, i)
                Next j
            Next i

            ' The running total is sized on the first pass and added to on later ones, which
            ' relies on each pass keeping the same number of groups.
            If k = 1 Then
                ReDim arrSumMatrixDistance(lengthMatrixDistance, lengthMatrixDistance)
            End If
            SumToMatrix(arrSumMatrixDistance, arrMatrixDistance)
            'add
            h.Add(k.ToString, arrMatrixDistance)
            If mvarMatrixDistanceDebug Then
                ' Per-column matrix, written only in debug mode, with each cell followed by two
                ' tabs.
                oIOFiles = New cIOFiles.clsIOFiles(System.IO.Path.Combine(mvarOutputPath, "MatrixDistance" & k & ".txt"))
                sbY = New StringBuilder
                For i = 0 To arrMatrixDistance.GetLength(0) - 1
                    sbY.Append(vbTab).Append(arrStrKeyNotOne(i)).Append(vbTab)
                Next
                sbY.Append(vbNewLine)
                For i = 0 To arrMatrixDistance.GetLength(0) - 1
                    sbY.Append(arrStrKeyNotOne(i)).Append(vbTab)
                    For j = 0 To arrMatrixDistance.GetLength(1) - 1
                        sbY.Append(arrMatrixDistance(i, j)).Append(vbTab).Append(vbTab)
                    Next
                    sbY.Append(vbNewLine)
                Next
                oIOFiles.Xml = sbY.ToString
                oIOFiles.WriteFile()
            End If
        Next k
        'GetSumMatrix
        '_________________________________________________________________________________
        For i = 0 To arrSumMatrixDistance.GetLongLength(0) - 1
            For j = 0 To arrSumMatrixDistance.GetLongLength(1) - 1
                ' Turns counts into fractions of value columns: a pair separated in 3 of 4 columns
                ' gets 0.75.
                arrSumMatrixDistance(i, j) = arrSumMatrixDistance(i, j) / lVectorLength
            Next j
        Next i

        ' The averaged matrix and its keys are published first, and the diversity figures below
        ' are then computed from the same matrix.
        mvarArrSumMatrixDistance = arrSumMatrixDistance
        mvarArrKeysNotOne = arrStrKeyNotOne

        '__________________________________________________________________________________________
        Dim oClsWithinPopulationDiversity As New clsWithinPopulationDiversity
        mvarADW = oClsWithinPopulationDiversity.getADW(arrSumMatrixDistance)
        ' lengthMatrixDistance + 1 is the number of kept groups from the last pass, so with 5
        ' groups the assignment result is divided by 5.
        mvarADWAssigmentProblem = oClsWithinPopulationDiversity.getADWAssigmentProblem(arrSumMatrixDistance) / (lengthMatrixDistance + 1)


        ' After the loop k is one more than the column count, so 4 value columns produce
        ' SumMatrixDistance5.txt.
        oIOFiles = New cIOFiles.clsIOFiles(System.IO.Path.Combine(mvarOutputPath, "SumMatrixDistance" & k & ".txt"))
        sbY = New StringBuilder
        sbYS = New StringBuilder
        For i = 0 To arrSumMatrixDistance.GetLength(0) - 1
            sbY.Append(vbTab).Append(arrStrKeyNotOne(i))
        Next
        sbY.Append(vbNewLine)
        ' sbYS starts with a copy of the header and then receives only the lower triangle (j <=
        ' i), with each upper cell left as two tabs. It is appended after the full matrix and a
        ' blank line, so the file holds both forms.
        sbYS.Append(sbY.ToString)
        For i = 0 To arrSumMatrixDistance.GetLength(0) - 1
            sbY.Append(arrStrKeyNotOne(i)).Append(vbTab)
            sbYS.Append(arrStrKeyNotOne(i)).Append(vbTab)
            For j = 0 To arrSumMatrixDistance.GetLength(1) - 1
                ' The ".000" format keeps three decimals without a leading zero, so 0.75 is
                ' written as .750.
                sbY.Append(Format(arrSumMatrixDistance(i, j), ".000")).Append(vbTab)
                If j <= i Then
                    sbYS.Append(Format(arrSumMatrixDistance(i, j), ".000")).Append(vbTab)
                Else
                    sbYS.Append(vbTab).Append(vbTab)
                End If
            Next
            sbY.Append(vbNewLine)
            sbYS.Append(vbNewLine)
        Next
        sbY.Append(vbNewLine)
        sbY.Append(sbYS.ToString)
        oIOFiles.Xml = sbY.ToString
        oIOFiles.WriteFile()
        '_______________________________________________________________________
        Dim sb As New StringBuilder
        ' Dropped groups are listed in the order they were first found.
        If arrGroupNotOne IsNot Nothing Then
            For i = 0 To arrGroupNotOne.Length - 1
                sb.Append(arrGroupNotOne(i)).Append(vbNewLine)
            Next i
        End If
        mvarOneGrupList = sb.ToString

    End Sub 'run

    ''' <summary>
    ''' Returns True when key equals an element of arrOne. A null array, meaning no group has been
    ''' recorded yet, gives False.
    ''' </summary>
    Private Function getGroupExists(ByVal arrOne As System.Array, ByVal key As String) As Boolean
        Dim exists As Boolean = False
        If Not arrOne Is Nothing Then
            If Array.IndexOf(arrOne, key) >= 0 Then
                exists = True
            End If
        End If
        Return exists
    End Function

    ''' <summary>
    ''' Adds the current 0/1 matrix into the total element by element over the total's dimensions;
    ''' indexing through Array is late-bound.
    ''' </summary>
    Private Sub SumToMatrix(ByRef arrSumMatrixDistance As Array, ByVal arrCurrentMatrixDistance As Array)
        Dim i, j As Integer
        For i = 0 To arrSumMatrixDistance.GetLongLength(0) - 1
            For j = 0 To arrSumMatrixDistance.GetLongLength(1) - 1
                arrSumMatrixDistance(i, j) = arrSumMatrixDistance(i, j) + arrCurrentMatrixDistance(i, j)
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Pooled two-sample t-test on the means of two groups. Returns 1 when t reaches the critical
    ''' value from DFPTable for df = n1 + n2 - 2 and P, and 0 otherwise; in debug mode it also logs
    ''' every figure.
    ''' </summary>
    Private Function getDistance(ByVal oDetailsGroup1 As DetailsGroup, ByVal oDetailsGroup2 As DetailsGroup) As Integer
        Dim strZ As String = ""
        Dim n1, n2 As Integer
        Dim X1, X2, Sx1, Sx2 As Single
        Dim Sx1x2, t, tp As Single
        Dim df As Integer
        Dim sbD As StringBuilder
        Dim lValue As Integer


        n1 = oDetailsGroup1.VectorLength
        n2 = oDetailsGroup2.VectorLength
        X1 = oDetailsGroup1.AverageValue
        X2 = oDetailsGroup2.AverageValue
        Sx1 = oDetailsGroup1.SE1
        Sx2 = oDetailsGroup2.SE1


        ' The pooled standard deviation weights each group's variance by its n - 1.
        Sx1x2 = CSng(Math.Sqrt(((n1 - 1) * (Sx1 ^ 2) + (n2 - 1) * (Sx2 ^ 2)) / (n1 + n2 - 2)))
        ' Example: n1 = n2 = 3, means 4 and 7, both standard deviations 2: pooled 2, t = 3 / (2 *
        ' sqrt(2/3)) ≈ 1.84, df = 4.
        t = CSng(Math.Abs(X1 - X2) / (Sx1x2 * Math.Sqrt(1 / n1 + 1 / n2)))

        df = n1 + n2 - 2
        ' df up to 30 is looked up by its exact value, so df = 4 uses key "4_" & P. Above 30 the
        ' largest tabled df not above it is used: 30, 40, 50, 60, 80, 100 or 120.
        If df <= 30 Then
            strZ = df & "_" & mvarP
        ElseIf df <= 39 Then
            strZ = "30_" & mvarP
        ElseIf df <= 49 Then
            strZ = "40_" & mvarP
        ElseIf df <= 59 Then
            strZ = "50_" & mvarP
        ElseIf df <= 79 Then
            strZ = "60_" & mvarP
        ElseIf df <= 99 Then
            strZ = "80_" & mvarP
        ElseIf df <= 119 Then
            strZ = "100_" & mvarP
        Else
            strZ = "120_" & mvarP
        End If

        ' A key absent from the table reads as Nothing, which CSng turns into 0, so any t that is
        ' not NaN then scores 1.
        tp = CSng(hTableDF(strZ))


        ' If both groups have zero spread and equal means, t is 0/0 = NaN, both tests are false
        ' and lValue keeps its default 0. With zero spread and different means, t is infinite and
        ' the result is 1.
        If t >= tp Then
            lValue = 1
        End If
        If t < tp Then
            lValue = 0
        End If


        ' oIODebug exists only when run saw the flag set, and each pair's block is appended to the
        ' same file.
        If mvarMatrixDistanceDebug Then
            sbD = New StringBuilder
            sbD.Append(oDetailsGroup1.GroupName).Append("-").Append(oDetailsGroup2.GroupName).Append(vbNewLine)
            sbD.Append("n1=").Append(n1).Append(" n2=").Append(n2).Append(vbNewLine)
            sbD.Append("X1=").Append(X1).Append(" X2=").Append(X2).Append(vbNewLine)
            sbD.Append("Sx1=").Append(Sx1).Append(" Sx2=").Append(Sx2).Append(vbNewLine)
            sbD.Append("Sx1x2=").Append(Sx1x2).Append(vbNewLine)
            sbD.Append("DF=").Append(df).Append(vbNewLine)
            sbD.Append("t=").Append(t).Append(vbNewLine)
            sbD.Append("tp=").Append(tp).Append(vbNewLine)
            sbD.Append("Result=").Append(lValue).Append(vbNewLine)
            sbD.Append(vbNewLine)
            oIODebug.Xml = sbD.ToString
            oIODebug.AppendToFile()
        End If

        Return lValue

    End Function

End Class
