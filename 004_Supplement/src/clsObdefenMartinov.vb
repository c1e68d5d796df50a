''' <summary>
''' Reads a tab-separated square distance matrix from an array of text lines, transforms it over one
''' or more passes, and renders every stage two ways: as a tab-separated text report, which is the
''' return value, and as HTML table rows gathered in sbExcel and published through HtmlForExcel. The
''' boolean flags pick one transform. L blends each distance with the summed row differences; the
''' four Dkm modes each produce a Max matrix, an Average matrix and two per-pair counters. The Dkm
''' subs return nothing: they write their results into the shared arrMatrixDistanceKBMar1/2 and
''' counter fields, which getIndexKbAndMartinov then reads back, prints and feeds into the next
''' pass. Set the flags, LValue and Iteration before calling getIndexKbAndMartinov, and read
''' ArrForGrid1/2, the counters and HtmlForExcel afterwards.
''' </summary>
Public Class clsObdefenMartinov
    ''' <summary>
    ''' Negative tolerance: the test "d &lt; u + addMod" counts a difference u only when it exceeds
    ''' d by more than 0.00001, so values that are equal up to rounding are not counted.
    ''' </summary>
    Private Const addMod As Single = -0.00001

    ''' <summary>
    ''' Number of passes getIndexKbAndMartinov runs; a value of 1 or less still runs the first pass.
    ''' </summary>
    Private mvarIteration As Integer
    Public Property Iteration() As Integer
        Get
            Iteration = mvarIteration
        End Get
        Set(ByVal Value As Integer)
            mvarIteration = Value
        End Set
    End Property

    ''' <summary>
    ''' Weight for the L blend, read only when L is set; a value of 1 leaves the distances
    ''' unchanged.
    ''' </summary>
    Private mvarLValue As Single
    Public Property LValue() As Single
        Get
            LValue = mvarLValue
        End Get
        Set(ByVal Value As Single)
            mvarLValue = Value
        End Set
    End Property

    Private mvarFirstRow, mvarFirstColumn As Boolean
    ''' <summary>
    ''' Mode flags. getIndexKbAndMartinov tests them in the order L, DkmN, Dkm05N, DkmNN, Dkm05NN
    ''' and runs only the first one that is set.
    ''' </summary>
    Private mvarL, mvarDkmN, mvarDkm05N, mvarDkmNN, mvarDkm05NN As Boolean
    Public Property FirstRow() As Boolean
        Get
            FirstRow = mvarFirstRow
        End Get
        Set(ByVal Value As Boolean)
            mvarFirstRow = Value
        End Set
    End Property

    Public Property FirstColumn() As Boolean
        Get
            FirstColumn = mvarFirstColumn
        End Get
        Set(ByVal Value As Boolean)
            mvarFirstColumn = Value
        End Set
    End Property

    Public Property L() As Boolean
        Get
            L = mvarL
        End Get
        Set(ByVal Value As Boolean)
            mvarL = Value
        End Set
    End Property

    Public Property DkmN() As Boolean
        Get
            DkmN = mvarDkmN
        End Get
        Set(ByVal Value As Boolean)
            mvarDkmN = Value
        End Set
    End Property

    Public Property Dkm05N() As Boolean
        Get
            Dkm05N = mvarDkm05N
        End Get
        Set(ByVal Value As Boolean)
            mvarDkm05N = Value
        End Set
    End Property

    Public Property DkmNN() As Boolean
        Get
            DkmNN = mvarDkmNN
        End Get
        Set(ByVal Value As Boolean)
            mvarDkmNN = Value
        End Set
    End Property

    Public Property Dkm05NN() As Boolean
        Get
            Dkm05NN = mvarDkm05NN
        End Get
        Set(ByVal Value As Boolean)
            mvarDkm05NN = Value
        End Set
    End Property

    ''' <summary>
    ''' Replaced at the end of each getIndexKbAndMartinov call with the contents of sbExcel.
    ''' </summary>
    Private mvarHtmlForExcel As String
    Public Property HtmlForExcel() As String
        Get
            HtmlForExcel = mvarHtmlForExcel
        End Get
        Set(ByVal Value As String)
            mvarHtmlForExcel = Value
        End Set
    End Property

    ''' <summary>
    ''' HTML counterpart of the text report; getAppendToStringbulder appends every printed matrix to
    ''' it.
    ''' </summary>
    Private sbExcel As System.Text.StringBuilder

    ''' <summary>
    ''' Each element of arrTemp is one input line. Matrix cells stay strings, and VB converts them
    ''' to numbers wherever arithmetic uses them. Returns the full text report.
    ''' </summary>
    Public Function getIndexKbAndMartinov(ByVal arrTemp As System.Array) As String
        Dim i, n As Integer
        Dim sTemp() As String
        Dim j As Integer
        Dim arrMatrixDistance(,), arrMatrixDistanceKBMar(,) As String
        Dim arrColumnName(), arrRowName() As String
        Dim K_ As Integer

        ' A fresh builder is created on each call, so the HTML never carries over from an earlier
        ' run; it must exist before the first getAppendToStringbulder call below.
        sbExcel = New System.Text.StringBuilder
        sbExcel.Append("<TABLE BORDER='0' WIDTH='100%' CELLPADDING='0'>").Append(vbCrLf)

        ' With neither a header line nor a label column, every line is a data row and the matrix
        ' is Length by Length.
        j = arrTemp.Length - 1
        Dim L As Single
        Dim q As Integer
        Dim t As Integer = 0
        Dim p As System.Text.StringBuilder
        Dim iteration As Integer
        If mvarFirstRow Then
            t = 1
            sTemp = arrTemp(0).Trim.Split(vbTab)
            j = sTemp.Length
            ReDim arrRowName(j - t)
            For q = 0 To j - t
                arrRowName(q) = sTemp(q)
            Next q
        End If
        n = 0
        ' When set, column 0 of each line is a label and data columns start at index n = 1. The
        ' last data line is then the number of data fields, less one, after the t header lines.
        If mvarFirstColumn Then
            n = 1
            sTemp = arrTemp(t).Trim.Split(vbTab)
            j = sTemp.Length - 2 + t
            ReDim arrColumnName(j - t)
        End If
        ' The matrix is square: as many columns as data rows.
        ReDim arrMatrixDistance(j - t, j - t)
        ReDim arrMatrixDistanceKBMar(j - t, j - t)
        ' L stays 0 unless the L mode is on, and only getKbAndMartinov uses it.
        If mvarL Then L = mvarLValue

        p = New System.Text.StringBuilder

        ' Each data line needs at least j - t + 1 values after the label column; fewer raise an
        ' index error, and extra fields are ignored.
        For i = t To j
            sTemp = arrTemp(i).Trim.Split(vbTab)
            ' The label from column 0 goes into arrColumnName, which the report prints at the
            ' start of each row.
            If mvarFirstColumn Then arrColumnName(i - t) = sTemp(0)
            For q = n To j - t + n
                arrMatrixDistance(i - t, q - n) = sTemp(q)
            Next q
        Next i
        iteration = mvarIteration

        p.Append("Main distance matrix").Append(vbCrLf)
        p = getAppendToStringbulder(p, arrMatrixDistance, 0, arrRowName, arrColumnName)

        ' In the first pass the Dkm subs get the parsed matrix as both inputs, so the Max and
        ' Average chains start from the same data.
        If mvarL Then
            arrMatrixDistanceKBMar = CType(getKbAndMartinov(arrMatrixDistance, L), String(,))
        ElseIf mvarDkmN Then
            getDkmN(arrMatrixDistance, arrMatrixDistance)
        ElseIf mvarDkm05N Then
            getDkm05N(arrMatrixDistance, arrMatrixDistance)
        ElseIf mvarDkmNN Then
            getDkmNN(arrMatrixDistance, arrMatrixDistance)
        ElseIf mvarDkm05NN Then
            getDkm05NN(arrMatrixDistance, arrMatrixDistance)
        End If
        mvararrCounter1 = mvararrCounter1

        ' The first pass is always labelled 1; the loop below labels the later passes 2 up to
        ' Iteration.
        p.Append("Iteration number=").Append(1).Append(vbCrLf).Append(vbCrLf)
        p.Append(vbCrLf)
        If mvarL Then
            ' The L mode has one result matrix, shown in the first grid.
            mvarArrForGrid1 = arrMatrixDistanceKBMar
            p = getAppendToStringbulder(p, arrMatrixDistanceKBMar, 1, arrRowName, arrColumnName)
        Else
            ' The Dkm sub has just left its Max and Average matrices in the shared fields, so the
            ' grids show the first-pass results; later passes do not update ArrForGrid1/2.
            mvarArrForGrid1 = mvararrMatrixDistanceKBMar1
            mvarArrForGrid2 = mvararrMatrixDistanceKBMar2
            p = getAppendToStringbulder(p, mvarArrForGrid1, "Max", arrRowName, arrColumnName)
            p = getAppendToStringbulder(p, mvararrCounter1, "Counter Max", arrRowName, arrColumnName)
            p = getAppendToStringbulder(p, mvarArrForGrid2, "Average", arrRowName, arrColumnName)
            p = getAppendToStringbulder(p, mvararrCounter2, "Counter Average", arrRowName, arrColumnName)
        End If

        ' Each further pass feeds the previous output back in. L mode reuses its own result, while
        ' the Dkm modes pass the Max matrix as the first input and the Average matrix as the
        ' second, so the two chains evolve separately.
        For K_ = 1 To iteration - 1
            p.Append("Iteration number=").Append(K_ + 1).Append(vbCrLf).Append(vbCrLf)
            p.Append(vbCrLf)
            If mvarL Then
                arrMatrixDistanceKBMar = CType(getKbAndMartinov(arrMatrixDistanceKBMar, L), String(,))
                p = getAppendToStringbulder(p, arrMatrixDistanceKBMar, K_ + 1, arrRowName, arrColumnName)
            ElseIf mvarDkmN Then
                Call getDkmN(arrMatrixDistanceKBMar1, arrMatrixDistanceKBMar2)
                p = getAppendToStringbulder(p, arrMatrixDistanceKBMar1, "Max", arrRowName, arrColumnName)
                p = getAppendToStringbulder(p, mvararrCounter1, "Counter Max", arrRowName, arrColumnName)
                p = getAppendToStringbulder(p, arrMatrixDistanceKBMar2, "Average", arrRowName, arrColumnName)
                p = getAppendToStringbulder(p, mvararrCounter2, "Counter Average", arrRowName, arrColumnName)
            ElseIf mvarDkm05N Then
                Call getDkm05N(arrMatrixDistanceKBMar1, arrMatrixDistanceKBMar2)
                p = getAppendToStringbulder(p, arrMatrixDistanceKBMar1, "Max", arrRowName, arrColumnName)
                p = getAppendToStringbulder(p, mvararrCounter1, "Counter Max", arrRowName, arrColumnName)
                p = getAppendToStringbulder(p, arrMatrixDistanceKBMar2, "Average", arrRowName, arrColumnName)
                p = getAppendToStringbulder(p, mvararrCounter2, "Counter Average", arrRowName, arrColumnName)
            ElseIf mvarDkmNN Then
                Call getDkmNN(arrMatrixDistanceKBMar1, arrMatrixDistanceKBMar2)
                p = getAppendToStringbulder(p, arrMatrixDistanceKBMar1, "Max", arrRowName, arrColumnName)
                p = getAppendToStringbulder(p, mvararrCounter1, "Counter Max", arrRowName, arrColumnName)
                p = getAppendToStringbulder(p, arrMatrixDistanceKBMar2, "Average", arrRowName, arrColumnName)
                p = getAppendToStringbulder(p, mvararrCounter2, "Counter Average", arrRowName, arrColumnName)
            ElseIf mvarDkm05NN Then
                Call getDkm05NN(arrMatrixDistanceKBMar1, arrMatrixDistanceKBMar2)
                p = getAppendToStringbulder(p, arrMatrixDistanceKBMar1, "Max", arrRowName, arrColumnName)
                p = getAppendToStringbulder(p, mvararrCounter1, "Counter Max", arrRowName, arrColumnName)
                p = getAppendToStringbulder(p, arrMatrixDistanceKBMar2, "Average", arrRowName, arrColumnName)
                p = getAppendToStringbulder(p, mvararrCounter2, "Counter Average", arrRowName, arrColumnName)
            End If
        Next K_
        ' Closes the table opened at the start; the whole HTML is one table holding every printed
        ' matrix.
        sbExcel.Append("</TABLE>").Append(vbCrLf)

        ' The screen writes the text report to its output folder.
        mvarHtmlForExcel = sbExcel.ToString

        Return p.ToString
    End Function

    ''' <summary>
    ''' For each pair i &lt; j, r sums |d(i,k) - d(j,k)| over all k, including k = i and k = j. The
    ''' new value is (L - 2(1 - L)/(n - 2)) * d(i,j) + (1 - L)/(n - 2) * r for n rows. Example: n =
    ''' 4, L = 0.5, d = 2, r = 6 gives 0 * 2 + 0.25 * 6 = 1.5, and L = 1 returns d. The result is
    ''' symmetric, its diagonal is never set, and n must exceed 2 because n - 2 is a divisor.
    ''' </summary>
    Private Function getKbAndMartinov(ByVal arrMatrixDistance As System.Array, ByVal L As Single) As System.Array
        Dim i, j, K_ As Integer
        Dim r As Double
        Dim maxValue As Integer = arrMatrixDistance.GetLength(0)

        ' A new array is built, and the input matrix is only read.
        Dim arrMatrixDistanceKBMar(maxValue - 1, maxValue - 1) As String
        For i = 0 To maxValue - 1
            For j = i + 1 To maxValue - 1
                r = 0
                For K_ = 0 To maxValue - 1
                    r = r + Math.Abs(arrMatrixDistance(i, K_) - arrMatrixDistance(j, K_))
                Next K_
                arrMatrixDistanceKBMar(i, j) = (L - (2 * (1 - L)) / (maxValue - 2)) * arrMatrixDistance(i, j) + ((1 - L) / (maxValue - 2)) * r
                arrMatrixDistanceKBMar(j, i) = arrMatrixDistanceKBMar(i, j)
            Next j
        Next i

        Return arrMatrixDistanceKBMar
    End Function

    ''' <summary>
    ''' Same counting and blending as getDkmN, but both inputs are first scaled by their own
    ''' maximum. Each weight is then the scaled distance itself, and for non-negative input the
    ''' outputs stay within 0 to 1.
    ''' </summary>
    Private Sub getDkmNN(ByVal arrMatrixDistance1 As System.Array, ByVal arrMatrixDistance2 As System.Array)
        Dim i, j, K_ As Integer
        Dim d1, d2 As Single
        Dim t1, t2 As Integer
        Dim u1, u2, r1 As Single
        Dim tempMhj2 As Single
        ' Here maxValue is the upper index bound, not the row count as in getDkmN.
        Dim maxValue As Integer = arrMatrixDistance1.GetLength(0) - 1
        Dim mhj01, mhj02 As Single

        ' getMatrixDistanceNormal divides the passed arrays in place, so the caller's matrices are
        ' rescaled as well.
        arrMatrixDistance1 = getMatrixDistanceNormal(arrMatrixDistance1)
        arrMatrixDistance2 = getMatrixDistanceNormal(arrMatrixDistance2)

        ' mvarArrCounter1/2 name the same fields as mvararrCounter1/2, because VB names ignore
        ' case; each call replaces both counters.
        mvarArrCounter1 = New Integer(maxValue, maxValue) {}
        mvarArrCounter2 = New Integer(maxValue, maxValue) {}

        ' These assign the public properties, so the results reach the caller through shared state
        ' rather than a return value.
        arrMatrixDistanceKBMar1 = New String(maxValue, maxValue) {}
        arrMatrixDistanceKBMar2 = New String(maxValue, maxValue) {}

        For i = 0 To maxValue
            For j = i + 1 To maxValue
                t1 = 0 : t2 = 0
                u1 = 0 : u2 = 0 : r1 = 0 : tempMhj2 = 0
                d1 = arrMatrixDistance1(i, j)
                d2 = arrMatrixDistance2(i, j)
                For K_ = 0 To maxValue
                    ' r1 becomes the largest row difference over k. t1 and t2 count each k whose
                    ' difference exceeds d by more than 0.00001, and for the second matrix the
                    ' single-line If also adds those differences to tempMhj2.
                    u1 = Math.Abs(arrMatrixDistance1(i, K_) - arrMatrixDistance1(j, K_))
                    u2 = Math.Abs(arrMatrixDistance2(i, K_) - arrMatrixDistance2(j, K_))
                    If u1 > r1 Then r1 = u1
                    If d1 < u1 + addMod Then t1 = t1 + 1
                    If d2 < u2 + addMod Then t2 = t2 + 1 : tempMhj2 = tempMhj2 + u2
                Next K_

                mvararrCounter1(i, j) = t1
                mvararrCounter1(j, i) = mvararrCounter1(i, j)
                mvararrCounter2(i, j) = t2
                mvararrCounter2(j, i) = mvararrCounter2(i, j)

                ' The scaled distance is its own weight: d1 = 0.4 and r1 = 0.6 give 0.4 * 0.4 +
                ' 0.6 * 0.6 = 0.52.
                mhj01 = d1 : mhj02 = d2
                If d1 >= r1 Then
                    arrMatrixDistanceKBMar1(i, j) = d1
                Else
                    arrMatrixDistanceKBMar1(i, j) = d1 * mhj01 + (1 - mhj01) * r1
                End If
                arrMatrixDistanceKBMar1(j, i) = arrMatrixDistanceKBMar1(i, j)

                ' When no difference exceeds the distance, the distance is kept, which also avoids
                ' dividing by t2 = 0.
                If t2 = 0 Then
                    arrMatrixDistanceKBMar2(i, j) = d2
                Else
                    arrMatrixDistanceKBMar2(i, j) = d2 * mhj02 + (1 - mhj02) * (tempMhj2 / t2)
                End If
                arrMatrixDistanceKBMar2(j, i) = arrMatrixDistanceKBMar2(i, j)
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Like getDkmNN, with a looser count and the 0.5-style blend of getDkm05N, applied to the
    ''' scaled distances.
    ''' </summary>
    Private Sub getDkm05NN(ByVal arrMatrixDistance1 As System.Array, ByVal arrMatrixDistance2 As System.Array)
        Dim i, j, K_ As Integer
        Dim d1, d2 As Single
        Dim t1, t2 As Integer
        Dim u1, u2, r1 As Single
        Dim tempMhj2 As Single
        Dim maxValue As Integer = arrMatrixDistance1.GetLength(0) - 1
        Dim mhj01, mhj02 As Single

        arrMatrixDistance1 = getMatrixDistanceNormal(arrMatrixDistance1)
        arrMatrixDistance2 = getMatrixDistanceNormal(arrMatrixDistance2)

        mvarArrCounter1 = New Integer(maxValue, maxValue) {}
        mvarArrCounter2 = New Integer(maxValue, maxValue) {}

        arrMatrixDistanceKBMar1 = New String(maxValue, maxValue) {}
        arrMatrixDistanceKBMar2 = New String(maxValue, maxValue) {}

        For i = 0 To maxValue
            For j = i + 1 To maxValue
                t1 = 0 : t2 = 0
                u1 = 0 : u2 = 0 : r1 = 0 : tempMhj2 = 0
                d1 = arrMatrixDistance1(i, j)
                d2 = arrMatrixDistance2(i, j)
                For K_ = 0 To maxValue
                    u1 = Math.Abs(arrMatrixDistance1(i, K_) - arrMatrixDistance1(j, K_))
                    u2 = Math.Abs(arrMatrixDistance2(i, K_) - arrMatrixDistance2(j, K_))
                    If u1 > r1 Then r1 = u1
                    ' The test d < 2u - 0.00001 counts each k whose difference is more than half
                    ' the distance: d1 = 0.5 and u1 = 0.3 counts, since 0.5 < 0.59999.
                    If d1 < u1 + (u1 + addMod) Then t1 = t1 + 1
                    If d2 < u2 + (u2 + addMod) Then t2 = t2 + 1 : tempMhj2 = tempMhj2 + u2
                Next K_

                mvararrCounter1(i, j) = t1
                mvararrCounter1(j, i) = mvararrCounter1(i, j)
                mvararrCounter2(i, j) = t2
                mvararrCounter2(j, i) = mvararrCounter2(i, j)

                mhj01 = d1 : mhj02 = d2
                If d1 >= r1 Then
                    arrMatrixDistanceKBMar1(i, j) = d1
                Else
                    ' The weights 1/(2 - m) and (1 - m)/(2 - m) sum to 1. With m = d1 = 0.4 and r1
                    ' = 0.6: 0.4/1.6 + 0.6/1.6 * 0.6 = 0.25 + 0.225 = 0.475.
                    arrMatrixDistanceKBMar1(i, j) = 1 / (2 - mhj01) * d1 + ((1 - mhj01) / (2 - mhj01)) * r1
                End If
                arrMatrixDistanceKBMar1(j, i) = arrMatrixDistanceKBMar1(i, j)

                If t2 = 0 Then
                    arrMatrixDistanceKBMar2(i, j) = d2
                Else
                    arrMatrixDistanceKBMar2(i, j) = d2 / (2 - mhj02) + ((1 - mhj02) / (2 - mhj02)) * (tempMhj2 / t2)
                End If
                arrMatrixDistanceKBMar2(j, i) = arrMatrixDistanceKBMar2(i, j)
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' For each pair i &lt; j, compares row i with row j column by column. The first matrix gives
    ''' the Max result by blending d with the largest row difference r1. The second gives the
    ''' Average result by blending d with the mean of the differences that exceed d. Both blends
    ''' weight d by d over the matrix maximum, so small distances move further toward the
    ''' row-difference value.
    ''' </summary>
    Private Sub getDkmN(ByVal arrMatrixDistance1 As System.Array, ByVal arrMatrixDistance2 As System.Array)
        Dim i, j, K_ As Integer
        Dim maxValue1 As Single = getMaxValue(arrMatrixDistance1)
        Dim maxValue2 As Single = getMaxValue(arrMatrixDistance2)
        Dim d1, d2 As Single
        Dim t1, t2 As Integer
        Dim u1, u2, r1, r2 As Single
        Dim mhj1, mhj2, tempMhj2 As Single
        ' Unlike the NN variants, the inputs are not rescaled, and maxValue here is the row count.
        Dim maxValue As Integer = arrMatrixDistance1.GetLength(0)

        mvarArrCounter1 = New Integer(maxValue - 1, maxValue - 1) {}
        mvarArrCounter2 = New Integer(maxValue - 1, maxValue - 1) {}

        arrMatrixDistanceKBMar1 = New String(maxValue - 1, maxValue - 1) {}
        arrMatrixDistanceKBMar2 = New String(maxValue - 1, maxValue - 1) {}

        For i = 0 To maxValue - 1
            For j = i + 1 To maxValue - 1
                t1 = 0 : t2 = 0
                u1 = 0 : u2 = 0 : r1 = 0 : r2 = 0 : tempMhj2 = 0
                d1 = arrMatrixDistance1(i, j)
                d2 = arrMatrixDistance2(i, j)
                For K_ = 0 To maxValue - 1
                    u1 = Math.Abs(arrMatrixDistance1(i, K_) - arrMatrixDistance1(j, K_))
                    u2 = Math.Abs(arrMatrixDistance2(i, K_) - arrMatrixDistance2(j, K_))
                    If u1 > r1 Then r1 = u1
                    If d1 < u1 + addMod Then t1 = t1 + 1
                    If d2 < u2 + addMod Then t2 = t2 + 1 : tempMhj2 = tempMhj2 + u2
                Next K_

                mvararrCounter1(i, j) = t1
                mvararrCounter1(j, i) = mvararrCounter1(i, j)
                mvararrCounter2(i, j) = t2
                mvararrCounter2(j, i) = mvararrCounter2(i, j)

                ' Example: maximum 10, d1 = 4, r1 = 6 give mhj1 = 0.4 and 4 * 0.4 + 0.6 * 6 = 5.2.
                ' Also d2 = 4 with exceeding differences 6 and 8 gives t2 = 2, a mean of 7, and
                ' 1.6 + 0.6 * 7 = 5.8.
                mhj1 = d1 / maxValue1 : mhj2 = d2 / maxValue2
                ' A distance that is at least every row difference is kept as it is.
                If d1 >= r1 Then
                    arrMatrixDistanceKBMar1(i, j) = d1
                Else
                    arrMatrixDistanceKBMar1(i, j) = d1 * mhj1 + (1 - mhj1) * r1
                End If
                arrMatrixDistanceKBMar1(j, i) = arrMatrixDistanceKBMar1(i, j)

                If t2 = 0 Then
                    arrMatrixDistanceKBMar2(i, j) = d2
                Else
                    arrMatrixDistanceKBMar2(i, j) = d2 * mhj2 + (1 - mhj2) * (tempMhj2 / t2)
                End If
                arrMatrixDistanceKBMar2(j, i) = arrMatrixDistanceKBMar2(i, j)
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Same comparison and counting as getDkmN, but the blends put weight 1/(2 - m) on d and (1 -
    ''' m)/(2 - m) on the other term, with m = d over the matrix maximum. The two weights sum to 1
    ''' and give d at least half the weight whenever m is between 0 and 1.
    ''' </summary>
    Private Sub getDkm05N(ByVal arrMatrixDistance1 As System.Array, ByVal arrMatrixDistance2 As System.Array)
        Dim i, j, K_ As Integer
        Dim maxValue1 As Single = getMaxValue(arrMatrixDistance1)
        Dim maxValue2 As Single = getMaxValue(arrMatrixDistance2)
        Dim d1, d2 As Single
        Dim t1, t2 As Integer
        Dim u1, u2, r1, r2 As Single
        Dim mhj1, mhj2, tempMhj2 As Single
        Dim maxValue As Integer = arrMatrixDistance1.GetLength(0)

        mvarArrCounter1 = New Integer(maxValue - 1, maxValue - 1) {}
        mvarArrCounter2 = New Integer(maxValue - 1, maxValue - 1) {}

        arrMatrixDistanceKBMar1 = New String(maxValue - 1, maxValue - 1) {}
        arrMatrixDistanceKBMar2 = New String(maxValue - 1, maxValue - 1) {}

        For i = 0 To maxValue - 1
            For j = i + 1 To maxValue - 1
                t1 = 0 : t2 = 0
                u1 = 0 : u2 = 0 : r1 = 0 : r2 = 0 : tempMhj2 = 0
                d1 = arrMatrixDistance1(i, j)
                d2 = arrMatrixDistance2(i, j)
                For K_ = 0 To maxValue - 1
                    u1 = Math.Abs(arrMatrixDistance1(i, K_) - arrMatrixDistance1(j, K_))
                    u2 = Math.Abs(arrMatrixDistance2(i, K_) - arrMatrixDistance2(j, K_))
                    If u1 > r1 Then r1 = u1
                    ' Unlike getDkm05NN, the counting test here is the same as getDkmN's.
                    If d1 < u1 + addMod Then t1 = t1 + 1
                    If d2 < u2 + addMod Then t2 = t2 + 1 : tempMhj2 = tempMhj2 + u2
                Next K_

                mvararrCounter1(i, j) = t1
                mvararrCounter1(j, i) = mvararrCounter1(i, j)
                mvararrCounter2(i, j) = t2
                mvararrCounter2(j, i) = mvararrCounter2(i, j)

                mhj1 = d1 / maxValue1 : mhj2 = d2 / maxValue2
                If d1 >= r1 Then
                    arrMatrixDistanceKBMar1(i, j) = d1
                Else
                    ' Example: maximum 10, d1 = 4, r1 = 6 give m = 0.4, so 4/1.6 + 0.6/1.6 * 6 =
                    ' 2.5 + 2.25 = 4.75, closer to d1 than getDkmN's 5.2.
                    arrMatrixDistanceKBMar1(i, j) = 1 / (2 - mhj1) * d1 + ((1 - mhj1) / (2 - mhj1)) * r1
                End If
                arrMatrixDistanceKBMar1(j, i) = arrMatrixDistanceKBMar1(i, j)

                If t2 = 0 Then
                    arrMatrixDistanceKBMar2(i, j) = d2
                Else
                    arrMatrixDistanceKBMar2(i, j) = d2 / (2 - mhj2) + ((1 - mhj2) / (2 - mhj2)) * (tempMhj2 / t2)
                End If
                arrMatrixDistanceKBMar2(j, i) = arrMatrixDistanceKBMar2(i, j)
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Scans every cell, diagonal included, starting from 0, so a matrix with no positive cell
    ''' yields 0.
    ''' </summary>
    Private Function getMaxValue(ByVal arrMatrixDistance As System.Array) As Double
        Dim i, j, maxValue As Integer
        Dim MaxValue3 As Double = 0
        maxValue = arrMatrixDistance.GetLength(0) - 1
        For i = 0 To maxValue
            For j = 0 To maxValue
                If arrMatrixDistance(i, j) > MaxValue3 Then MaxValue3 = arrMatrixDistance(i, j)
            Next j
        Next i
        getMaxValue = MaxValue3
    End Function

    ''' <summary>
    ''' Divides every cell by the matrix maximum in place and returns the same array; in a String
    ''' array the quotients are stored back as strings. Callers rely on at least one positive cell,
    ''' since the maximum is the divisor.
    ''' </summary>
    Private Function getMatrixDistanceNormal(ByVal arrMatrixDistance As System.Array) As System.Array
        Dim i, j, maxValue As Integer
        Dim maxValue1 As Double = getMaxValue(arrMatrixDistance)
        maxValue = arrMatrixDistance.GetLength(0) - 1
        For i = 0 To maxValue
            For j = 0 To maxValue
                arrMatrixDistance(i, j) = arrMatrixDistance(i, j) / maxValue1
            Next j
        Next i
        getMatrixDistanceNormal = arrMatrixDistance
    End Function

    ''' <summary>
    ''' Appends one matrix to the text report, and the same matrix as HTML rows to sbExcel. The
    ''' iteration argument is only a label: a pass number or a name such as "Max". Callers pass the
    ''' header-line names as the fourth argument and the row labels as the fifth, which is the order
    ''' this method prints them in.
    ''' </summary>
    Private Function getAppendToStringbulder(ByVal sb As System.Text.StringBuilder, ByVal arrMatrixDistanceKBMar As System.Array, ByVal iteration As String, ByVal arrColumnName As System.Array, ByVal arrRowName As System.Array) As System.Text.StringBuilder
        Dim i, j As Integer

        sb.Append(iteration)

        sbExcel.Append("<TR>").Append(vbCrLf)
        ' In the HTML the label follows "Iteration number=", so Dkm sections read, for example,
        ' "Iteration number=Max"; colspan 100 lets the title span the row.
        sbExcel.Append("<TD colspan=100 style='font-weight:bold;'>").Append("<font size='4'>").Append("Iteration number=").Append(iteration).Append("</font></TD>")
        sbExcel.Append("</TR>").Append(vbCrLf)

        ' The header line is printed only when FirstRow is set, and row labels only when
        ' FirstColumn is set. The header line has a corner cell above the row labels.
        If mvarFirstRow Then
            sb.Append(vbCrLf)

            sbExcel.Append("<TR>").Append(vbCrLf)
            If mvarFirstColumn Then sb.Append(vbTab) : sbExcel.Append("<TD></TD>")
            For j = 0 To arrColumnName.Length - 1
                sb.Append(arrColumnName(j)).Append(vbTab)
                sbExcel.Append("<TD style='font-weight:bold;'>").Append("<font size='4'>").Append(arrColumnName(j)).Append("</font></TD>")
            Next j
            sbExcel.Append("</TR>").Append(vbCrLf)
        End If
        sb.Append(vbCrLf).Append(vbCrLf)

        ' The row and column counts come from the matrix itself. When FirstColumn is set, the
        ' row-label array must have at least as many entries as the matrix has rows.
        For i = 0 To arrMatrixDistanceKBMar.GetLength(0) - 1
            sbExcel.Append("<TR>").Append(vbCrLf)
            If mvarFirstColumn Then
                sb.Append(arrRowName(i)).Append(vbTab)
                sbExcel.Append("<TD style='font-weight:bold;'>").Append("<font size='4'>").Append(arrRowName(i)).Append("</font></TD>")
            End If
            For j = 0 To arrMatrixDistanceKBMar.GetLength(1) - 1
                ' Cells that are Nothing or empty, such as the diagonal that the transforms never
                ' assign, print as "0.0000"; other cells print as stored.
                sb.Append(IIf(arrMatrixDistanceKBMar(i, j) = Nothing, "0.0000", arrMatrixDistanceKBMar(i, j))).Append(vbTab)
                sbExcel.Append("<TD>").Append(IIf(arrMatrixDistanceKBMar(i, j) = Nothing, "0.0000", arrMatrixDistanceKBMar(i, j))).Append("</TD>")
            Next j
            sb.Append(vbCrLf)
            sbExcel.Append("</TR>").Append(vbCrLf)
        Next i
        sb.Append(vbCrLf)

        Return sb
    End Function
    ''' <summary>
    ''' Counters from the Dkm subs: for each pair, how many columns had a row difference above the
    ''' distance, for the Max and Average matrices respectively.
    ''' </summary>
    Private mvararrCounter, mvararrCounter1, mvararrCounter2 As System.Array
    ''' <summary>
    ''' Reads and writes the same field as arrCounter1.
    ''' </summary>
    Public Property arrCounter() As System.Array
        Get
            arrCounter = mvararrCounter1
        End Get
        Set(ByVal Value As System.Array)
            mvararrCounter1 = Value
        End Set
    End Property

    Public Property arrCounter1() As System.Array
        Get
            arrCounter1 = mvararrCounter1
        End Get
        Set(ByVal value As System.Array)
            mvararrCounter1 = value
        End Set
    End Property

    Public Property arrCounter2() As System.Array
        Get
            arrCounter2 = mvararrCounter2
        End Get
        Set(ByVal value As System.Array)
            mvararrCounter2 = value
        End Set
    End Property

    Private mvararrMatrixDistanceKBMar As System.Array
    Public Property arrMatrixDistanceKBMar() As System.Array
        Get
            arrMatrixDistanceKBMar = mvararrMatrixDistanceKBMar
        End Get
        Set(ByVal Value As System.Array)
            mvararrMatrixDistanceKBMar = Value
        End Set
    End Property

    ''' <summary>
    ''' Hold the latest Max and Average matrices written by the Dkm subs; each later pass reads them
    ''' as input, then replaces them.
    ''' </summary>
    Private mvararrMatrixDistanceKBMar1, mvararrMatrixDistanceKBMar2 As System.Array
    Public Property arrMatrixDistanceKBMar1() As System.Array
        Get
            arrMatrixDistanceKBMar1 = mvararrMatrixDistanceKBMar1
        End Get
        Set(ByVal value As System.Array)
            mvararrMatrixDistanceKBMar1 = value
        End Set
    End Property

    Public Property arrMatrixDistanceKBMar2() As System.Array
        Get
            arrMatrixDistanceKBMar2 = mvararrMatrixDistanceKBMar2
        End Get
        Set(ByVal value As System.Array)
            mvararrMatrixDistanceKBMar2 = value
        End Set
    End Property

    ''' <summary>
    ''' Set after the first pass to the L result, or to the first Max matrix.
    ''' </summary>
    Private mvarArrForGrid1 As System.Array
    Public Property ArrForGrid1() As System.Array
        Get
            ArrForGrid1 = mvarArrForGrid1
        End Get
        Set(ByVal Value As System.Array)
            mvarArrForGrid1 = Value
        End Set
    End Property

    ''' <summary>
    ''' Set only outside L mode, to the first Average matrix.
    ''' </summary>
    Private mvarArrForGrid2 As System.Array
    Public Property ArrForGrid2() As System.Array
        Get
            ArrForGrid2 = mvarArrForGrid2
        End Get
        Set(ByVal Value As System.Array)
            mvarArrForGrid2 = Value
        End Set
    End Property
End Class
