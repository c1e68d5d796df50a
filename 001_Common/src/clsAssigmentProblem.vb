''' <summary>
''' Linear assignment problem on the square matrix CrossMatrix: go() pairs every row with its own
''' column so that the total is least, by the Hungarian method with potentials (O(n^3)), solved
''' afresh on each call. Nothing, "" and NaN cells count as 0.
''' Max = False is set for one population's (or a pooled) dissimilarity matrix, whose zero
''' diagonal pairs an individual with itself: there no row may take its own column. Max = True
''' is set for a cross matrix between two populations, where the diagonal is an ordinary pair.
''' </summary>
Public Class clsAssigmentProblem
    Public Max As Boolean
    Public CrossMatrix As Array
    ''' <summary>
    ''' 1-based: arrC(i) is the 1-based column given to row i; arrC(0) is not used.
    ''' </summary>
    Public arrC As Array

    Public Function go() As Double
        Dim n As Integer = CrossMatrix.GetLength(0)
        Dim i, j, i0, j0, j1 As Integer
        Dim a(n, n), c(n, n), u(n), v(n), minv(n) As Double
        Dim p(n), way(n), arrAux(n) As Integer
        Dim used(n) As Boolean
        Dim dMaxAbs, delta, cur, dTotal As Double

        For i = 1 To n
            For j = 1 To n
                a(i, j) = getValue(CrossMatrix.GetValue(i - 1, j - 1))
                dMaxAbs = Math.Max(dMaxAbs, Math.Abs(a(i, j)))
            Next
        Next
        ' A diagonal cell that no derangement can beat; with one row there is no derangement and
        ' the row keeps its own column.
        For i = 1 To n
            For j = 1 To n
                c(i, j) = a(i, j)
                If Not Max AndAlso i = j AndAlso n > 1 Then c(i, j) = 2 * n * dMaxAbs + 1
            Next
        Next

        ' p(j) is the row given to column j; row 0 and column 0 are the method's dummies.
        For i = 1 To n
            p(0) = i
            j0 = 0
            For j = 0 To n
                minv(j) = Double.MaxValue
                used(j) = False
            Next
            Do
                used(j0) = True
                i0 = p(j0)
                delta = Double.MaxValue
                j1 = 0
                For j = 1 To n
                    If Not used(j) Then
                        cur = c(i0, j) - u(i0) - v(j)
                        If cur < minv(j) Then
                            minv(j) = cur
                            way(j) = j0
                        End If
                        If minv(j) < delta Then
                            delta = minv(j)
                            j1 = j
                        End If
                    End If
                Next
                For j = 0 To n
                    If used(j) Then
                        u(p(j)) += delta
                        v(j) -= delta
                    Else
                        minv(j) -= delta
                    End If
                Next
                j0 = j1
            Loop While p(j0) <> 0
            Do
                j1 = way(j0)
                p(j0) = p(j1)
                j0 = j1
            Loop While j0 <> 0
        Next

        For j = 1 To n
            arrAux(p(j)) = j
            dTotal += a(p(j), j)
        Next
        arrC = arrAux
        Return dTotal
    End Function

    Private Function getValue(ByVal oValue As Object) As Double
        Dim d As Double
        If oValue Is Nothing OrElse TypeOf oValue Is DBNull Then Return 0
        If TypeOf oValue Is String Then
            If oValue = "" Then Return 0
            If Not Double.TryParse(oValue, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) Then d = Val(oValue)
        Else
            d = CDbl(oValue)
        End If
        If Double.IsNaN(d) Then Return 0
        Return d
    End Function
End Class
