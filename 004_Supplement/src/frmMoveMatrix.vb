Public Class frmMoveMatrix

    Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

    End Sub

    'Инициализация назначаемых по размерам элементов
    Private Sub setDataGridRows()

        Dim myDataTableConv As New DataTable() 'Инициализация таблицы
        Dim sdatagridname As String = "Enter the number of rows and columns"

        'Поиск строки 
        If Val(txtRow.Text) = 0 Then
            MsgBox(sdatagridname, MsgBoxStyle.Critical, "")
            txtRow.Focus()
            Exit Sub
        ElseIf Val(txtColumns.Text) = 0 Then
            MsgBox(sdatagridname, MsgBoxStyle.Critical, "")
            txtColumns.Focus()
            Exit Sub
        Else
            ' Val yields 0 for empty, zero or non-numeric row or column text, which stops in the
            ' branches above.
            setDataGridProvideName(DataGridGetArray, CInt(Val(txtRow.Text)), CInt(Val(txtColumns.Text)))
        End If
    End Sub

    Private Sub setDataGridProvideName(ByVal oDataGridGetArray As DataGrid, ByVal iRowsNumber As Integer, ByVal iColumnsNumber As Integer)

        Dim i As Integer
        Dim sColumnName As String = "c"
        Dim tableStyle As System.Windows.Forms.DataGridTableStyle = New System.Windows.Forms.DataGridTableStyle()

        With oDataGridGetArray
            .CaptionVisible = False 'Скрываем заголовок
            .TableStyles.Clear()

            Dim myDataTableConv As New DataTable 'Инициализация таблицы
            Dim columnstyleInfo As DataGridTextBoxColumn

            Dim column As DataGridTableStyle = New DataGridTableStyle()
            Dim cell As DataGridCell
            tableStyle.MappingName = myDataTableConv.TableName
            'Добавление колонок
            For i = 1 To iColumnsNumber
                ' The integer index becomes the column name, so columns are named "1", "2", …; the
                ' style's MappingName and the DataColumn name are the same string, which is how
                ' the style binds to its column.
                setColomnsToGrid(i, 50, myDataTableConv, tableStyle)
            Next

            .TableStyles.Add(tableStyle)
            'Добавление строк
            For i = 1 To iRowsNumber
                Dim rowArray(iColumnsNumber - 1) As String
                ' The first cell of each row gets the row's number, so a 3-row grid starts its
                ' rows with 1, 2, 3.
                rowArray(0) = i
                'Задание нумерации строк
                'Добавление строки
                myDataTableConv.Rows.Add(rowArray)
            Next
            ' Hides the blank new-row line, so the grid keeps exactly iRowsNumber rows.
            myDataTableConv.DefaultView.AllowNew() = False
            .DataSource = myDataTableConv.DefaultView
        End With

    End Sub
    Private Sub setResultDataGrid(ByVal rez As Array, ByVal iRowsNumber As Integer, ByVal iColumnsNumber As Integer)

        Dim i As Integer, ii As Integer
        Dim sColumnName As String = "c"
        Dim tableStyle As System.Windows.Forms.DataGridTableStyle = New System.Windows.Forms.DataGridTableStyle()

        With DataGridSetArray
            .CaptionVisible = False 'Скрываем заголовок
            .TableStyles.Clear()


            Dim myDataTableConv As New DataTable 'Инициализация таблицы
            Dim columnstyleInfo As DataGridTextBoxColumn

            Dim tableColumnStyle As DataGridTableStyle = New DataGridTableStyle()
            Dim cell As DataGridCell
            tableStyle.MappingName = myDataTableConv.TableName
            'Добавление колонок
            For i = 1 To iColumnsNumber
                setColomnsToGrid(i, 50, myDataTableConv, tableStyle)
            Next
            .TableStyles.Add(tableStyle)
            'Добавление строк
            For i = 0 To iRowsNumber - 1

                ' Each row takes its width from rez's second dimension, not from iColumnsNumber,
                ' and rez needs at least iRowsNumber rows.
                Dim rowArray(rez.GetLength(1) - 1) As String
                For ii = 0 To rez.GetLength(1) - 1
                    rowArray(ii) = rez(i, ii)
                Next
                'Добавление строки
                myDataTableConv.Rows.Add(rowArray)
            Next
            myDataTableConv.DefaultView.AllowNew() = False
            .DataSource = myDataTableConv.DefaultView
        End With

    End Sub

    Private Sub setColomnsToGridNumbers(ByVal name As String, ByVal width As Integer, ByRef myDataTableConv As DataTable, ByRef tableStyle As System.Windows.Forms.DataGridTableStyle)


        'настраиваем внешний вид таблицы
        'добавляем в таблицу колонки
        Dim columnstyleInfo As DataGridTextBoxColumn = New DataGridTextBoxColumnNumbers()
        'создаём колонку
        Dim myDataColumn As DataColumn
        With columnstyleInfo
            'задаём стиль её отображения
            .TextBox.BorderStyle = BorderStyle.FixedSingle
            .TextBox.BackColor = Color.Azure
            .Alignment = HorizontalAlignment.Left
            'имя переменной, к которой будет подключен объект
            .MappingName = name
            'подпись в заголовке
            .HeaderText = name
            'ширина колонки
            .Width = width
        End With
        'расширяем объекты в соответствии с заданными ранее значениями
        tableStyle.GridColumnStyles.Add(columnstyleInfo)

        myDataColumn = New DataColumn()
        With myDataColumn
            .DefaultValue = ""
            .ColumnName = name
        End With

        'добавим столбец к таблице
        myDataTableConv.Columns.Add(myDataColumn)

    End Sub
    Private Sub setColomnsToGrid(ByVal name As String, ByVal width As Integer, ByRef myDataTableConv As DataTable, ByRef tableStyle As System.Windows.Forms.DataGridTableStyle)

        'настраиваем внешний вид таблицы
        'добавляем в таблицу колонки
        Dim columnstyleInfo As New DataGridTextBoxColumn
        'создаём колонку
        Dim myDataColumn As DataColumn
        With columnstyleInfo
            'задаём стиль её отображения
            .TextBox.BorderStyle = BorderStyle.FixedSingle
            .TextBox.BackColor = Color.Azure
            .Alignment = HorizontalAlignment.Left
            'имя переменной, к которой будет подключен объект
            .MappingName = name
            'подпись в заголовке
            .HeaderText = name
            'ширина колонки
            .Width = width
        End With
        'расширяем объекты в соответствии с заданными ранее значениями
        tableStyle.GridColumnStyles.Add(columnstyleInfo)

        myDataColumn = New DataColumn()
        With myDataColumn
            ' An empty-string default leaves unfilled cells as "" rather than DBNull.
            .DefaultValue = ""
            .ColumnName = name
        End With

        'добавим столбец к таблице
        myDataTableConv.Columns.Add(myDataColumn)

    End Sub
    Private Sub cmdGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGo.Click
        setDataGridRows()
    End Sub

    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click

        Dim i, ii As Integer
        Dim rez As Array = Nothing
        Dim mDV As New DataView
        Dim clsMV As New clsMoveMatrix
        Dim iRowNum, iColsNum As Integer
        ' Sizes become upper bounds: 3 rows and 4 columns give New Integer(2, 3), indices 0..2 by
        ' 0..3.
        If DataGridGetArray.DataSource Is Nothing Then Exit Sub
        mDV = DataGridGetArray.DataSource
        iRowNum = mDV.Table.Rows.Count - 1
        iColsNum = mDV.Table.Columns.Count - 1
        'Значение для вводимой матрицы
        Dim ARRMG As Array = New Integer(iRowNum, iColsNum) {}
        Dim InsertArr As Array = New Integer(iRowNum, iColsNum) {}


        'Проверяем на столб и в зависимости от этого
        If rdoRow.Checked Then
            ' In Row mode the vector has one cell per matrix row, matching the vector grid built
            ' from txtRow.
            rez = New Integer(iRowNum) {}
        End If
        ' If neither button is checked, rez stays Nothing.
        If rdoColumns.Checked Then
            rez = New Integer(iColsNum) {}
        End If
        If rez Is Nothing OrElse DataGridVector.DataSource Is Nothing Then Exit Sub

        i = 0
        Dim dr As DataRow
        mDV = DataGridVector.DataSource
        ' The vector grid is built with a single row; every row would write from index 0 again.
        For Each dr In mDV.Table.Rows
            For ii = 0 To dr.ItemArray.Length - 1
                ' Cells hold strings (unfilled ones are ""), and each is converted to Integer on
                ' assignment.
                rez(ii) = CInt(Val(dr.ItemArray.GetValue(ii)))
            Next
        Next

        i = 0
        mDV = DataGridGetArray.DataSource
        For Each dr In mDV.Table.Rows
            ' Only the first iColsNum + 1 cells of each row are read, and i counts rows; both
            ' sizes are taken from the grid itself.
            For ii = 0 To iColsNum
                ARRMG(i, ii) = CInt(Val(dr.ItemArray.GetValue(ii)))


            Next
            i = i + 1
        Next

        clsMV.ArrSetMatrix = InsertArr
        clsMV.ArrGetMatrix = ARRMG
        clsMV.ArrVector = rez
        ''''''''''''Передаём информативное сообщение, чтобы можно было строку, или столбец добавить'''''''''''''''
        If rdoColumns.Checked Then clsMV.MoveColumn = True Else clsMV.MoveColumn = False
        If rdoRow.Checked Then clsMV.MoveRow = True Else clsMV.MoveRow = False
        InsertArr = clsMV.getArrayMove
        setResultDataGrid(InsertArr, iRowNum + 1, iColsNum + 1)
    End Sub

    Private Sub rdoRow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoRow.CheckedChanged
        ' CheckedChanged also fires when the button is unchecked, so each switch rebuilds the
        ' vector grid.
        setDataGridProvideName(DataGridVector, 1, txtRow.Text)
    End Sub

    Private Sub rdoColumns_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoColumns.CheckedChanged
        setDataGridProvideName(DataGridVector, 1, txtColumns.Text)
    End Sub

    ''' <summary>
    ''' Text column whose editor accepts only Latin letters, digits and Backspace.
    ''' </summary>
    Public Class DataGridTextBoxColumnNumbers
        Inherits DataGridTextBoxColumn

        Sub New()

            AddHandler Me.TextBox.KeyPress, AddressOf Me.HandleKeyPress

        End Sub

        Private Sub HandleKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

            If _
                Not ((e.KeyChar >= "A"c And e.KeyChar <= "Z"c) Or (e.KeyChar >= "0"c And e.KeyChar <= "9"c) Or _
                     ((e.KeyChar >= "a"c) And e.KeyChar <= "z"c) Or e.KeyChar = ChrW(8)) Then

                ' Marking the key handled drops it, so minus signs and decimal points cannot be
                ' typed.
                e.Handled = True
            Else
                e.Handled = False
            End If

        End Sub

    End Class


    Private Sub cmdTsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTsp.Click
    End Sub
End Class
