''' <summary>
''' Manipulador de matrices en los que se requieren transposición de filas y columnas,
''' de tal forma que facilita la captura de los datos para un mapeo conveniente
''' </summary>
Public Class clsMoveMatrix
    ''' <summary>
    ''' Matriz fuente a convertirse
    ''' </summary>
    Private mvarArrGetMatrix As System.Array
    ''' <summary>
    ''' Matriz resultante de la conversión
    ''' </summary>
    Private mvarArrSetMatrix As System.Array
    ''' <summary>
    ''' Vector que guarda los índices a dar posición en la matriz resultante.
    ''' </summary>
    Private mvarArrVector As System.Array
    ''' <summary>
    ''' Indica si se desea mover los renglones
    ''' </summary>
    Private mvarMoveRow As Boolean
    ''' <summary>
    ''' Indica si se desea mover las columnas
    ''' </summary>
    Private mvarMoveColumn As Boolean

    ''' <summary>
    ''' Indica si se desea mover las columnas
    ''' </summary>
    ''' <value>Boolean</value>
    ''' <returns>Boolean</returns>
    Public Property MoveColumn() As Boolean
        Get
            Return mvarMoveColumn
        End Get
        Set(ByVal Value As Boolean)
            mvarMoveColumn = Value
        End Set
    End Property

    ''' <summary>
    '''  Indica si se desea mover los renglones
    ''' </summary>
    ''' <value>Boolean</value>
    ''' <returns>Boolean</returns>
    Public Property MoveRow() As Boolean
        Get
            Return mvarMoveRow
        End Get
        Set(ByVal Value As Boolean)
            mvarMoveRow = Value
        End Set
    End Property

    ''' <summary>
    ''' Matriz fuente a convertirse
    ''' </summary>
    ''' <value>Array</value>
    ''' <returns>Array</returns>
    Public Property ArrGetMatrix() As System.Array
        Get
            Return mvarArrGetMatrix
        End Get
        Set(ByVal Value As System.Array)
            mvarArrGetMatrix = Value
        End Set
    End Property

    ''' <summary>
    ''' Matriz resultante de la conversión
    ''' </summary>
    ''' <value>Array</value>
    ''' <returns>Array</returns>
    Public Property ArrSetMatrix() As System.Array
        Get
            Return mvarArrSetMatrix
        End Get
        Set(ByVal Value As System.Array)
            mvarArrSetMatrix = Value
        End Set
    End Property

    ''' <summary>
    '''  Vector que guarda los índices a dar posición en la matriz resultante.
    ''' </summary>
    ''' <value>Array</value>
    ''' <returns>Array</returns>
    Public Property ArrVector() As System.Array
        Get
            Return mvarArrVector
        End Get
        Set(ByVal Value As System.Array)
            mvarArrVector = Value
        End Set
    End Property

    ''' <summary>
    ''' Ejecuta la conversión
    ''' </summary>
    ''' <returns>Array</returns>
    Public Function getArrayMove() As System.Array
        ' Row and column moves both copy from the untouched source into the same target. With both
        ' flags set, the column pass runs second, so every cell it writes replaces the row-pass
        ' value.
        If mvarMoveRow Then
            mvarArrSetMatrix = getArrayMoveRow()
        End If
        If mvarMoveColumn Then
            mvarArrSetMatrix = getArrayMoveColumn()
        End If
        ' With neither flag set, the target is returned as it was assigned.
        Return mvarArrSetMatrix
    End Function

    ''' <summary>
    '''  Conversión de filas
    ''' </summary>
    ''' <returns>Array</returns>
    Private Function getArrayMoveRow() As System.Array
        Dim i As Integer
        Dim J As Integer
        ' The target must already be allocated, because nothing here creates it. The source must
        ' be two-dimensional, and the vector needs an entry for every source row.
        For i = 0 To mvarArrGetMatrix.GetLength(0) - 1
            For J = 0 To mvarArrGetMatrix.GetLength(1) - 1
                ' Row i goes to target row ArrVector(i). For example, with {2,0,1}, source row 0
                ' lands in row 2 and row 1 in row 0. Duplicate indices keep the later row, and
                ' target rows that no index names keep their old values.
                mvarArrSetMatrix(ArrVector(i), J) = mvarArrGetMatrix(i, J)
            Next J
        Next i
        Return mvarArrSetMatrix
    End Function

    ''' <summary>
    '''   Conversión de columnas
    ''' </summary>
    ''' <returns>Array</returns>
    Private Function getArrayMoveColumn() As System.Array
        Dim i As Integer
        Dim J As Integer
        ' The vector needs an entry for every source column, and each of its values must be a
        ' valid target column.
        For i = 0 To mvarArrGetMatrix.GetLength(0) - 1
            For J = 0 To mvarArrGetMatrix.GetLength(1) - 1
                ' Column J goes to target column ArrVector(J). Duplicate indices keep the later
                ' column.
                mvarArrSetMatrix(i, ArrVector(J)) = mvarArrGetMatrix(i, J)
            Next J
        Next i
        Return mvarArrSetMatrix
    End Function
End Class
