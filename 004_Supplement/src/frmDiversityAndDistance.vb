' Lets the user pick a delimited text file holding a matrix whose rows and columns index the same
' items, define population groups as 1-based index ranges in an editable grid, and compute
' within-group and between-group measures. cmdRun_Click checks the inputs and calls getKB. getKB
' reads the file, rebuilds htGroupPopulation from the group grid, cuts one block of the matrix for
' each pair of groups, and passes the blocks to the within-population and between-population
' diversity classes. Results are written as tab-separated text files into the chosen output
' folder. They are also shown in the ADW, KW, KB and DAD grids, whose labels come from the group
' grid's name column. Each result grid can then be exported as an HTML table that opens in Excel.
Imports Common
Imports Common.Config
Imports System.Text
Imports System.IO

Public Class frmDiversityAndDistance
    ''' <summary>
    ''' Holds one row of the group grid: the population number used as its hashtable key, its
    ''' display name, and the inclusive 1-based first and last matrix indices of its members
    ''' (FromGroup and ToGroup).
    ''' </summary>
    Private Class SizeGroupPopulation
        Private mvarPopulation As Integer
        Private mvarFrom As Integer
        Private mvarTo As Integer
        Private mvarNamePopulation As String

        Public Property NumberPopulation() As Integer
            Get
                Return mvarPopulation
            End Get
            Set(ByVal Value As Integer)
                mvarPopulation = Value
            End Set
        End Property

        Public Property NamePopulation() As String
            Get
                Return mvarNamePopulation
            End Get
            Set(ByVal Value As String)
                mvarNamePopulation = Value
            End Set
        End Property

        Public Property ToGroup() As Integer
            Get
                Return mvarTo
            End Get
            Set(ByVal Value As Integer)
                mvarTo = Value
            End Set
        End Property

        Public Property FromGroup() As Integer
            Get
                Return mvarFrom
            End Get
            Set(ByVal Value As Integer)
                mvarFrom = Value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Filled by setHashTableSizeGroupPopulation at the start of each run and keyed by the
    ''' population number as a string. getKB looks up keys "1" up to the row count, so populations
    ''' must be numbered consecutively from 1.
    ''' </summary>
    Private htGroupPopulation As Hashtable

    ''' <summary>
    ''' Supplies the column setup for the read-only result grids.
    ''' </summary>
    Dim oCommonFunction As New clsCommonFunction
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		'Add any initialization after the InitializeComponent() call
	End Sub

    ''' <summary>
    ''' Prepares the form and the two delimiter combos. Each clsCombo item shows its LongName and
    ''' yields its ShortName as SelectedValue.
    ''' </summary>
    Private Sub setControls()
        Cursor.Current = Cursors.WaitCursor
        Me.ControlBox = False
        Me.WindowState = FormWindowState.Maximized
        Me.TabFrequ.Width = Me.Width - 20
        Me.TabFrequ.Height = Me.Height - 10
        Dim arr As New ArrayList

        With arr
            .Add(New Common.clsCombo("Select", "0"))
            .Add(New Common.clsCombo("User XML", "1"))
            .Add(New Common.clsCombo("Text File", "2"))
        End With
        Dim arrRow As ArrayList = New ArrayList
        With arrRow
            ' "0" is the placeholder value that cmdRun_Click rejects for both delimiter combos.
            .Add(New Common.clsCombo("Select", "0"))
            .Add(New Common.clsCombo("{CR}{LF}", vbCrLf))
            .Add(New Common.clsCombo("{CR}", vbCr))
            .Add(New Common.clsCombo("{LF}", vbLf))
            .Add(New Common.clsCombo("Semicolon", ";"))
            .Add(New Common.clsCombo("Comma", ","))
            .Add(New Common.clsCombo("Tab", vbTab))

        End With
        With cboRowDelimiter
            .DataSource = arrRow
            .DisplayMember = "LongName"
            .ValueMember = "ShortName"
        End With
        ' Index 1 makes {CR}{LF} the default row delimiter, so only the column delimiter has to be
        ' picked before a run.
        cboRowDelimiter.SelectedIndex = 1

        Dim arrColumnDelimiter As New ArrayList
        With arrColumnDelimiter
            .Add(New Common.clsCombo("Select", "0"))
            .Add(New Common.clsCombo("Semicolon", ";"))
            .Add(New Common.clsCombo("Comma", ","))
            .Add(New Common.clsCombo("Tab", vbTab))
            ' An empty value marks Other. cboColumnDelmiter_SelectedIndexChanged then enables
            ' txtOther, and getKB uses its text as the column delimiter.
            .Add(New Common.clsCombo("Other", ""))
        End With
        With cboColumnDelmiter
            .DataSource = arrColumnDelimiter
            .DisplayMember = "LongName"
            .ValueMember = "ShortName"
        End With

        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub frmDiversityAndDistance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setControls()
        setDataGridProvideName()
    End Sub
    ''' <summary>
    ''' Builds the editable group grid with the columns Population, Population name, From and To. It
    ''' is seeded with one row whose population number is 1, and the user adds one more row per
    ''' group.
    ''' </summary>
    Private Sub setDataGridProvideName()
        Dim tableStyle As DataGridTableStyle = New DataGridTableStyle()
        With DataGridDiversityAndDistanceGroop
            .CaptionVisible = False
            .TableStyles.Clear()
            Dim myDataTableConv As DataTable = New DataTable()
            Dim tableStyleConv As DataGridTableStyle = New DataGridTableStyle()
            ' A new DataTable has an empty TableName, and the style must carry the same mapping
            ' name to be applied to this table.
            tableStyle.MappingName = myDataTableConv.TableName
            setColomnsToGrid("Population", 100, myDataTableConv, tableStyle)
            setColomnsToGrid("Population name", 100, myDataTableConv, tableStyle)
            setColomnsToGrid("From", .Width / 4, myDataTableConv, tableStyle)
            setColomnsToGrid("To", .Width / 4, myDataTableConv, tableStyle)
            .TableStyles.Add(tableStyle)

            ' Only the first three cells are given; the To column takes its empty default value.
            Dim rowText(2) As String
            rowText(0) = 1
            rowText(1) = ""
            rowText(2) = ""
            myDataTableConv.Rows.Add(rowText)
            ' AllowNew lets the user append group rows directly in the grid.
            myDataTableConv.DefaultView.AllowNew = True
            .DataSource = myDataTableConv.DefaultView
        End With
    End Sub
    ''' <summary>
    ''' Adds a text column style and a DataColumn with the same name, so the style binds to that
    ''' column. The empty default makes new rows start blank rather than null.
    ''' </summary>
    Private Sub setColomnsToGrid(ByVal name As String, ByVal width As Integer, ByRef myDataTableConv As DataTable, ByRef tableStyle As DataGridTableStyle)
        Dim TextColumn As New DataGridTextBoxColumn
        With TextColumn
            .TextBox.BorderStyle = BorderStyle.FixedSingle
            .TextBox.BackColor = Color.Azure
            .Alignment = HorizontalAlignment.Left
            .MappingName = name
            .HeaderText = name
            .Width = width
        End With
        tableStyle.GridColumnStyles.Add(TextColumn)

        Dim dataColumn As New DataColumn
        With dataColumn
            .DefaultValue = ""
            .ColumnName = name
        End With
        myDataTableConv.Columns.Add(dataColumn)
    End Sub
    ''' <summary>
    ''' Opens a file dialog in the folder last remembered in clsConfig. On OK it stores the chosen
    ''' file's folder back, so the next browse starts there.
    ''' </summary>
    Private Sub cmdPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPath.Click
        Dim objConfig As New clsConfig("")
        Dim Caption As String = ""
        Dim dlgOpen As New OpenFileDialog()
        Try
            Dim fileName As String = objConfig.FilePathMetaboliteDataInput
            With dlgOpen
                .InitialDirectory = objConfig.FilePathMetaboliteDataInput
                txtVatPathFile.Text = fileName
                If Not fileName.Trim.Equals("") Then .InitialDirectory = fileName.Substring(0, fileName.LastIndexOf("\") + 1)
                .FilterIndex = 2
                .RestoreDirectory = True
                If (.ShowDialog() = DialogResult.OK) Then
                    txtVatPathFile.Text = .FileName
                    objConfig.FilePathMetaboliteDataInput = .FileName.Substring(0, .FileName.LastIndexOf("\") + 1)
                End If
            End With
        Catch e1 As Exception
            MsgBox(e1.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Caption)
        End Try
    End Sub
    Private Sub cmdOutputPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutputPath.Click
        Dim Path As String = ""
        Dim Caption As String = ""
        Dim objConfig As New clsConfig("")
        Try
            ' Path stays empty when the dialog is cancelled, so the text box keeps its old value;
            ' the config value is assigned either way.
            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then Path = FolderBrowserDialog1.SelectedPath
            If Path <> "" Then txtOutputPath.Text = Path
            objConfig.FilePathMetaboliteDataOutput = Path
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Caption)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order: input file, then row delimiter, then column delimiter, then output
    ''' folder. The first missing one stops the run and gets focus.
    ''' </summary>
    Private Sub cmdRun_Click(sender As Object, e As EventArgs) Handles cmdRun.Click
        If txtVatPathFile.Text = "" Then
            MsgBox("Coose file !", MsgBoxStyle.Critical)
            txtVatPathFile.Focus()
            Exit Sub
        End If

        If cboRowDelimiter.SelectedValue = "0" Then
            MsgBox("Coose Row Delmiter !", MsgBoxStyle.Critical)
            cboRowDelimiter.Focus()
            Exit Sub
        End If

        If cboColumnDelmiter.SelectedValue = "0" Then
            MsgBox("Coose Column Delmiter !", MsgBoxStyle.Critical)
            cboColumnDelmiter.Focus()
            Exit Sub
        End If

        If txtOutputPath.Text = "" Then
            MsgBox("Choose output path !", MsgBoxStyle.Critical)
            txtOutputPath.Focus()
            Exit Sub
        End If
        ' The confirmation appears only after getKB has written every result file and filled the
        ' grids.
        getKB()
        MsgBox("Ok !", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Copies every row of the group grid into htGroupPopulation, replacing the previous table. A
    ''' repeated population number makes Hashtable.Add throw, which ends the run.
    ''' </summary>
    Private Sub setHashTableSizeGroupPopulation()
        Dim row As Integer
        ' Rows.Count - 1 is the last row index. The new-row template offered by AllowNew is not
        ' one of the table rows.
        Dim countSizeHashTable As Integer = DataGridDiversityAndDistanceGroop.DataSource.table.Rows.Count - 1
        htGroupPopulation = New Hashtable
        Dim groupPopulation As SizeGroupPopulation
        Dim numberPopulation, fromGroup, toGroup As Integer
        Dim namePopulation As String

        For row = 0 To countSizeHashTable
            groupPopulation = New SizeGroupPopulation()
            ' Cells are read by row and column index, in the order Population, name, From, To set
            ' up in setDataGridProvideName.
            numberPopulation = DataGridDiversityAndDistanceGroop.Item(row, 0)
            namePopulation = DataGridDiversityAndDistanceGroop.Item(row, 1)
            fromGroup = DataGridDiversityAndDistanceGroop.Item(row, 2)
            toGroup = DataGridDiversityAndDistanceGroop.Item(row, 3)
            groupPopulation = New SizeGroupPopulation
            With groupPopulation
                .NumberPopulation = numberPopulation
                .NamePopulation = namePopulation
                .FromGroup = fromGroup
                .ToGroup = toGroup
            End With
            htGroupPopulation.Add(CStr(numberPopulation), groupPopulation)
            groupPopulation = Nothing
        Next

    End Sub
    ''' <summary>
    ''' Main computation. For each pair of groups it cuts the block whose rows are the members of
    ''' group i1 and whose columns are the members of group j1, and sends it to the diversity
    ''' classes. Diagonal pairs yield ADW and KW; other pairs yield ADB and the KB assignment value,
    ''' each stored symmetrically. It then writes and shows the results and derives DAD from the ADB
    ''' matrix.
    ''' </summary>
    Private Sub getKB()
        Dim rowDel As String = cboRowDelimiter.SelectedValue
        Dim clDel As String = cboColumnDelmiter.SelectedValue
        ' Other has an empty combo value, so the delimiter typed in txtOther is used instead.
        If clDel = "" Then clDel = txtOther.Text
        Dim objRead As New Common.cIOFiles.clsIOFiles(txtVatPathFile.Text)
        objRead.ReadFile()
        ' Each element of arrGen is one matrix row. Trim drops leading and trailing white space,
        ' such as a final line break, before the split.
        Dim arrGen As String() = objRead.Xml.Trim.Split(rowDel)

        ' Must run before the loop, which reads each group's bounds from htGroupPopulation.
        setHashTableSizeGroupPopulation()

        Dim strResult As New Text.StringBuilder
        Dim groupPopulation As SizeGroupPopulation
        Dim adw As New clsWithinPopulationDiversity
        Dim adb As New clsBetweenPopulationDiversity
        Dim i1, j1, i2, j2, row, col, numRowMatrix, numColMatrix, h, nSH, nS2, fromi, toi, fromj, toj As Integer
        Dim arrMatrixDistance(,), arrMatrixEqual(,), arrMatrixExtended(,) As String
        Dim arrDistanceKB(,) As Single
        Dim arrDistanceKW(), arrDistanceADW() As Single
        Dim arrMatrixADB(,) As Single

        ' countCol is the last group index, so every result array gets one slot per group.
        Dim countCol As Integer = DataGridDiversityAndDistanceGroop.DataSource.table.Rows.Count - 1
        ReDim arrDistanceKB(countCol, countCol)
        ReDim arrMatrixADB(countCol, countCol)
        ReDim arrDistanceKW(countCol)
        ReDim arrDistanceADW(countCol)
        For i1 = 0 To countCol
            ' Groups are found by number, so group i1 is population i1 + 1.
            groupPopulation = htGroupPopulation.Item(CStr(i1 + 1))
            With groupPopulation
                fromi = .FromGroup
                toi = .ToGroup
            End With
            nS2 = toi - fromi + 1
            ' j1 runs only up to i1, and each off-diagonal result is mirrored, so the lower
            ' triangle plus the diagonal covers every pair.
            For j1 = 0 To i1
                groupPopulation = htGroupPopulation.Item(CStr(j1 + 1))
                With groupPopulation
                    fromj = .FromGroup
                    toj = .ToGroup
                End With

                nSH = toj - fromj + 1
                ' The block is nS2 rows for group i1 by nSH columns for group j1. For example,
                ' From 3 To 5 against From 6 To 7 gives a 3 by 2 block taken from file rows 3 to 5
                ' and columns 6 to 7.
                ReDim arrMatrixDistance(nS2 - 1, nSH - 1)
                row = 0
                For i2 = fromi - 1 To toi - 1
                    col = 0
                    ' Row i2 is split again on every pass over j1. The -1 turns the 1-based bounds
                    ' into 0-based indices.
                    Dim arrRowGene As String() = arrGen(i2).Split(clDel)
                    For j2 = fromj - 1 To toj - 1
                        arrMatrixDistance(row, col) = arrRowGene(j2)
                        col = col + 1
                    Next
                    row = row + 1
                Next

                ' Groups of different size get a square matrix whose side is lcm(nS2, nSH), built
                ' by tiling the block through getValue. For a 2 by 3 block the side is 6, with the
                ' block repeated three times down and twice across.
                If nS2 <> nSH Then
                    h = NOK(nS2, nSH)
                    ReDim arrMatrixExtended(h - 1, h - 1)
                    For numRowMatrix = 0 To h - 1
                        For numColMatrix = 0 To h - 1
                            arrMatrixExtended(numRowMatrix, numColMatrix) = getValue(numRowMatrix, numColMatrix, arrMatrixDistance)
                        Next
                    Next
                Else
                    ' Equal sizes need no extension, so both names refer to the same array.
                    arrMatrixEqual = arrMatrixDistance
                    arrMatrixExtended = arrMatrixDistance
                End If

                ' On the diagonal both ranges are the same group, so the block is that group's
                ' square within-group matrix. The ADW value is also kept on the diagonal of
                ' arrDistanceKB, which the DAD step below relies on.
                If i1 = j1 Then
                    arrDistanceKB(i1, j1) = adw.getADW(arrMatrixDistance)
                    arrDistanceADW(i1) = arrDistanceKB(i1, j1)
                    arrDistanceKW(i1) = adb.getKWAssigmentProblem(arrMatrixDistance)
                Else

                    ' Off the diagonal, the plain block goes to getADB, while the assignment value
                    ' uses the square extended matrix.
                    arrDistanceKB(i1, j1) = adb.getADB(arrMatrixDistance)
                    arrDistanceKB(j1, i1) = arrDistanceKB(i1, j1)
                    arrMatrixADB(i1, j1) = adb.getKBAssigmentProblem(arrMatrixExtended)
                    arrMatrixADB(j1, i1) = arrMatrixADB(i1, j1)
                End If
            Next
        Next

        ' The ADB file holds arrDistanceKB, whose diagonal is ADW; the KB file holds arrMatrixADB.
        saveFromFile("ADB", arrDistanceKB)
        saveFromFile1("KW", arrDistanceKW)
        saveFromFile1("ADW", arrDistanceADW)
        saveFromFile("KB", arrMatrixADB)
        setDataGrid1("ADW", DataGridADW, arrDistanceADW)
        setDataGrid1("KW", DataGridKW, arrDistanceKW)
        setDataGrid("KB", DataGridKB, arrMatrixADB)

        ' DAD for two groups is their ADB minus the mean of their two ADW values taken from the
        ' diagonal. For example, ADB 0.5 with ADW 0.2 and 0.3 gives 0.5 - 0.25 = 0.25. The
        ' diagonal of arrDAD keeps its default 0, and row 0 is filled by the mirror assignment,
        ' which is why i1 starts at 1.
        Dim arrDAD(,) As Single
        ReDim arrDAD(arrDistanceKB.GetLength(0) - 1, arrDistanceKB.GetLength(0) - 1)
        Dim h1, h2, h3, dad As Single
        For i1 = 1 To arrDistanceKB.GetLength(0) - 1
            For j1 = 0 To i1
                If j1 <> i1 Then
                    h1 = arrDistanceKB(i1, j1)
                    h2 = arrDistanceKB(j1, j1)
                    h3 = arrDistanceKB(i1, i1)
                    dad = h1 - (h2 + h3) / 2
                    arrDAD(i1, j1) = dad
                    arrDAD(j1, i1) = arrDAD(i1, j1)
                End If

            Next
        Next
        saveFromFile("DAD", arrDAD)
        setDataGrid("DAD", DataGridDAD, arrDAD)

    End Sub
    ''' <summary>
    ''' Shows a vector result as a two-column read-only table: the group name from column 1 of the
    ''' group grid, then the value to four decimals. Entry i belongs to group row i.
    ''' </summary>
    Private Sub setDataGrid1(ByVal filename As String, ByVal dataGrid As DataGrid, ByVal arrResult As Array)
        Dim dt As DataTable = New DataTable()
        Dim tableStyle As DataGridTableStyle = New DataGridTableStyle()
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        With dataGrid
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
            oCommonFunction.setColomnsToGrid("?", 80, dt, tableStyle)
            oCommonFunction.setColomnsToGrid(filename, 80, dt, tableStyle)
            tableStyle.AllowSorting = False
            .TableStyles.Add(tableStyle)


            With dt
                Dim row As String() = New String(1) {}
                Dim i As Integer
                For i = 0 To arrResult.GetLength(0) - 1
                    row(0) = DataGridDiversityAndDistanceGroop.Item(i, 1)
                    row(1) = Format(arrResult(i), "0.0000")
                    .Rows.Add(row)
                Next
            End With
            dt.DefaultView.AllowNew = False
            .DataSource = dt.DefaultView
        End With
    End Sub
    ''' <summary>
    ''' Shows a square result matrix: a name column, then one column per group headed by its name,
    ''' with values to four decimals. Rows and columns follow the order of the group grid rows.
    ''' </summary>
    Private Sub setDataGrid(ByVal filename As String, ByVal dataGrid As DataGrid, ByVal arrResult As Array)
        Dim dt As DataTable = New DataTable()
        Dim tableStyle As DataGridTableStyle = New DataGridTableStyle()
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        With dataGrid
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
            Dim j As Integer
            oCommonFunction.setColomnsToGrid("?", 80, dt, tableStyle)
            For j = 0 To arrResult.GetLength(0) - 1
                oCommonFunction.setColomnsToGrid(DataGridDiversityAndDistanceGroop.Item(j, 1), 60, dt, tableStyle)
            Next
            tableStyle.AllowSorting = False
            .TableStyles.Add(tableStyle)


            With dt
                ' One cell for the row label plus one cell per matrix column.
                Dim row As String() = New String(arrResult.GetLength(0)) {}
                Dim i As Integer
                For i = 0 To arrResult.GetLength(0) - 1
                    row(0) = DataGridDiversityAndDistanceGroop.Item(i, 1)
                    For j = 0 To arrResult.GetLength(1) - 1
                        row(j + 1) = Format(arrResult(i, j), "0.0000")

                    Next
                    .Rows.Add(row)
                Next
            End With
            dt.DefaultView.AllowNew = False
            .DataSource = dt.DefaultView
        End With
    End Sub
    ''' <summary>
    ''' Writes a vector result to &lt;output folder&gt;\&lt;filename&gt;.txt, one line per group:
    ''' name, tab, value to three decimals, tab.
    ''' </summary>
    Private Sub saveFromFile1(ByVal filename As String, ByVal arrResult As Array)
        Dim sb As New Text.StringBuilder
        Dim objWrite As New Common.cIOFiles.clsIOFiles(txtOutputPath.Text & "\" & filename & ".txt")
        Dim j As Integer
        For j = 0 To arrResult.Length - 1
            sb.Append(DataGridDiversityAndDistanceGroop.Item(j, 1)).Append(vbTab)
            sb.Append(Format(arrResult(j), "0.000")).Append(vbTab)
            sb.Append(vbCrLf)
        Next
        objWrite.Xml = sb.ToString
        objWrite.WriteFile()
    End Sub
    ''' <summary>
    ''' Writes a square matrix to &lt;output folder&gt;\&lt;filename&gt;.txt as a tab-separated
    ''' table. A header line lists the group names after a leading tab, then each line starts with a
    ''' group's name. GetLength(0) bounds both loops, so the matrix is treated as square.
    ''' </summary>
    Private Sub saveFromFile(ByVal filename As String, ByVal arrResult As Array)
        Dim sb As New Text.StringBuilder
        Dim objWrite As New Common.cIOFiles.clsIOFiles(txtOutputPath.Text & "\" & filename & ".txt")
        Dim i, j As Integer
        For i = 0 To arrResult.GetLength(0) - 1
            If i = 0 Then
                For j = 0 To arrResult.GetLength(0) - 1
                    sb.Append(vbTab).Append(DataGridDiversityAndDistanceGroop.Item(j, 1))
                Next
                sb.Append(vbCrLf)
            End If
            sb.Append(DataGridDiversityAndDistanceGroop.Item(i, 1)).Append(vbTab)
            For j = 0 To arrResult.GetLength(0) - 1
                sb.Append(Format(arrResult(i, j), "0.000")).Append(vbTab)
            Next
            sb.Append(vbCrLf)
        Next
        objWrite.Xml = sb.ToString
        objWrite.WriteFile()
    End Sub
    ''' <summary>
    ''' Maps an index of the extended matrix back into the block with Mod. For example, position (4,
    ''' 5) of a 6 by 6 extension of a 2 by 3 block reads block cell (0, 2).
    ''' </summary>
    Private Function getValue(ByVal i As Integer, ByVal j As Integer, ByVal arrMatrixDistance As Array) As String
        Dim numRowMatrix As Integer = arrMatrixDistance.GetLength(0)
        Dim numColMatrix As Integer = arrMatrixDistance.GetLength(1)

        Dim row As Integer = i Mod numRowMatrix
        Dim col As Integer = j Mod numColMatrix

        Return arrMatrixDistance(row, col)
    End Function
    ''' <summary>
    ''' Greatest common divisor by Euclid's recursion: NOD(4, 6) calls NOD(2, 4), then NOD(0, 2),
    ''' which returns 2.
    ''' </summary>
    Public Function NOD(ByVal x As Integer, ByVal y As Integer) As Integer
        If (x <> 0) Then
            Return NOD(y Mod x, x)
        Else
            Return y
        End If
    End Function
    ''' <summary>
    ''' Least common multiple, dividing before multiplying to keep the intermediate value small:
    ''' NOK(4, 6) = 4 / 2 * 6 = 12.
    ''' </summary>
    Public Function NOK(ByVal x As Integer, ByVal y As Integer) As Integer
        Return x / NOD(x, y) * y
    End Function
    ''' <summary>
    ''' For each group row, reads two bounds from grid columns 1 and 2 and cuts the square block
    ''' between them. The getADW and getADWAssigmentProblem results go into local arrays with one
    ''' slot per grid row.
    ''' </summary>
    Private Sub getKw()
        Dim rowDel As String = cboRowDelimiter.SelectedValue
        Dim clDel As String = cboColumnDelmiter.SelectedValue
        Dim objRead As New Common.cIOFiles.clsIOFiles(txtVatPathFile.Text)
        objRead.ReadFile()
        Dim arrGen As String() = objRead.Xml.Trim.Split(rowDel)

        Dim strResult As New Text.StringBuilder
        Dim i, j, row, col, fromi, toi, nStrain As Integer
        Dim arrDistance(,) As String
        Dim arrADW(), arrKW() As String

        Dim counti As Integer = DataGridDiversityAndDistanceGroop.DataSource.table.Rows.Count - 1
        ReDim Preserve arrADW(counti)
        ReDim Preserve arrKW(counti)

        Dim adw As New clsWithinPopulationDiversity
        For i = 0 To counti
            fromi = DataGridDiversityAndDistanceGroop.Item(i, 1)
            toi = DataGridDiversityAndDistanceGroop.Item(i, 2)
            nStrain = toi - fromi + 1
            ReDim arrDistance(nStrain - 1, nStrain - 1)
            For row = fromi - 1 To fromi - 1 + nStrain - 1
                col = 0
                Dim arrRowGene As String() = arrGen(row).Split(clDel)
                For j = fromi - 1 To toi - 1
                    ' row - fromi + 1 turns the file row into a 0-based block row.
                    arrDistance(row - fromi + 1, col) = arrRowGene(j)
                    col = col + 1
                Next
            Next

            arrADW(i) = adw.getADW(arrDistance)
            arrKW(i) = adw.getADWAssigmentProblem(arrDistance)
        Next
    End Sub

    ''' <summary>
    ''' Keeps txtOther usable only while the Other entry (empty value) is chosen; any other choice
    ''' clears and disables it.
    ''' </summary>
    Private Sub cboColumnDelmiter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColumnDelmiter.SelectedIndexChanged
        Dim sSelect As String
        Dim c As New Common.clsCombo("", "")

        c = CType(cboColumnDelmiter.SelectedItem, Common.clsCombo)
        sSelect = c.ShortName
        If sSelect = "" Then
            txtOther.Enabled = True
        Else
            txtOther.Text = ""
            txtOther.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Renders a result grid's bound table as an HTML page with the Excel content type and saves it
    ''' with an .xls extension in the output folder. It then opens the file in Excel through
    ''' late-bound COM, so Excel must be installed.
    ''' </summary>
    Private Sub setHtmlForExcel(ByVal datagrid As DataGrid, ByVal Desc As String)
        Dim sRet As New Text.StringBuilder
        With sRet
            .Append("<HTML><HEAD>").Append(vbCrLf)
            .Append("<meta http-equiv='Cache-Control' content='no-cache'>").Append(vbCrLf)
            .Append("<meta http-equiv='Pragma' content='no-cache'>").Append(vbCrLf)
            .Append("<meta http-equiv='Expires' content='0'>").Append(vbCrLf)
            .Append("<META HTTP-EQUIV='Content-Type' CONTENT='application/vnd.ms-excel; charset=utf-8'><TITLE></TITLE><HEAD><BODY>").Append(vbCrLf)
            .Append("<FORM id='oForm'>").Append(vbCrLf)
            .Append("<TABLE BORDER='0' WIDTH='100%' CELLPADDING=1 CELLSPACING=1>").Append(vbCrLf)
            .Append("<TR>").Append("<TD colspan=100>").Append(Desc).Append("</TD>").Append("</TR>")
            .Append("<TR>")
            If Not datagrid.DataSource Is Nothing Then
                .Append(vbTab)
                ' Header cells come from the DataTable column captions, which match the grid
                ' column names.
                For Each col As DataColumn In datagrid.DataSource.table.columns
                    .Append("<TD>").Append(col.Caption).Append("</TD>")
                Next
                .Append("</TR>")
                For Each dataRow As DataRow In datagrid.DataSource.table.rows
                    .Append("<TR>")
                    Dim arr() As Object = dataRow.ItemArray
                    For i As Integer = 0 To arr.Length - 1
                        Dim s As String = CStr(arr(i))
                        .Append("<TD>").Append(s).Append("</TD>")

                    Next
                    .Append("</TR>")
                Next

            End If
            .Append("</TABLE>")
            .Append("</FORM>")
            .Append("</BODY>").Append(vbCrLf)
            .Append("</HTML>")
        End With

        ' Rnd with a positive argument returns the next value in [0, 1), so the file name is a
        ' number from 0 to 100. An existing file with that name is deleted first.
        Dim outfilename As String = CInt(Rnd(100) * 100)
        outfilename = Path.Combine(txtOutputPath.Text, outfilename & ".xls")
        If File.Exists(outfilename) Then File.Delete(outfilename)
        Dim objoutfile As New Common.cIOFiles.clsIOFiles(outfilename)
        With objoutfile
            .Xml = sRet.ToString
            .WriteFile()
        End With
        ' CreateObject starts an Excel instance, and Visible hands the opened workbook to the
        ' user; the reference is then simply released.
        Dim xlApp As Object = CreateObject("Excel.Application")
        With xlApp
            .Workbooks.Open(outfilename)
            .Application.Visible = True
        End With
        xlApp = Nothing
    End Sub

    ''' <summary>
    ''' Each export button sends one result grid, with its measure name as the page's title row.
    ''' </summary>
    Private Sub cmdExcelDistanceKB_Click(sender As Object, e As EventArgs) Handles cmdExcelDistanceKB.Click
        setHtmlForExcel(DataGridKB, "KB")

    End Sub

    Private Sub cmdExcelDistance_Click(sender As Object, e As EventArgs) Handles cmdExcelDistance.Click
        setHtmlForExcel(DataGridDAD, "DAD")
    End Sub

    Private Sub cmdExcelDiversityADW_Click(sender As Object, e As EventArgs) Handles cmdExcelDiversityADW.Click
        setHtmlForExcel(DataGridADW, "ADW")
    End Sub

    Private Sub cmdExcelDiversityKW_Click(sender As Object, e As EventArgs) Handles cmdExcelDiversityKW.Click
        setHtmlForExcel(DataGridKW, "KW")
    End Sub
End Class
