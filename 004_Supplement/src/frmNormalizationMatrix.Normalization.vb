' Reads a delimited numeric matrix from a text file and shows it in several read-only grids: the
' raw values, each value divided by the file's largest value, one minus that ratio, and that last
' result divided by its own largest value. setControls fills the delimiter combos on load,
' cmdPath_Click and cmdOutputPath_Click pick the input file and output folder, and cmdRun_Click
' checks the choices, calls the grid builders in a fixed order and writes each grid to a file.
' Every builder rereads the file through clsIOFiles and splits it with the selected row and column
' delimiters, using the first-row and first-column checkboxes to mark header names. The last
' builder takes its values from the dissimilarity grid instead of the file, so it depends on the
' builder before it having run.
Imports VB = Microsoft.VisualBasic

Partial Public Class frmNormalizationMatrix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Labels that setTabDescription writes into the tab captions and into lblPreView, swapping
    ''' them according to which radio button is checked.
    ''' </summary>
    Const SIMILERITY As String = "Similarity"
    Const DISEMILERITY As String = "Dissimilarity"

#Region "Set Contorols"
    ''' <summary>
    ''' Sizes the grids relative to the maximized form and binds the delimiter combos. Each clsCombo
    ''' shows its LongName and yields its ShortName as SelectedValue, and the builders pass that
    ''' value to Split as the delimiter.
    ''' </summary>
    Private Sub setControls()
        Dim oListFilesStructure As New Collections.ArrayList
        Dim oConfig As New Common.Config.clsConfig("")
        Dim arlRowDelimiter As ArrayList
        Dim arlColumnDelimiter As ArrayList

        ' The wait cursor covers the layout and binding work and is reset to the default cursor at
        ' the end of this method.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Me.ControlBox = False
        Me.WindowState = FormWindowState.Maximized

        With TabFreq
            .Width = Me.Width - 10
            .Height = Me.Height - 10
        End With

        GroupPreView.Width = Me.Width - 40
        DataGridPreView.Width = Me.Width - 60

        With TabDataResult
            .Width = TabFreq.Width - 20
            .Height = TabFreq.Height - 40
        End With

        With DataGridData
            .Width = TabDataResult.Width - 20
            .Height = TabDataResult.Height - 105
        End With

        With DataGridNormalizetion
            .Width = TabDataResult.Width - 20
            .Height = TabDataResult.Height - 105
        End With

        With DataGridDisimelerity
            .Width = TabDataResult.Width - 20
            .Height = TabDataResult.Height - 105
        End With

        ' Places the label so that its right edge, not its centre, sits at the horizontal middle
        ' of the group box: a group at Left 20 and Width 600 with an 80-wide label gives Left 20 +
        ' 300 - 80 = 240.
        lblPreView.Left = CInt(GroupPreView.Left + GroupPreView.Width / 2 - lblPreView.Width)

        With oListFilesStructure
            .Add(New Common.clsCombo("Select", "0"))
            .Add(New Common.clsCombo("User XML", "1"))
            .Add(New Common.clsCombo("Text File", "2"))
        End With

        arlRowDelimiter = New Collections.ArrayList
        With arlRowDelimiter
            .Add(New Common.clsCombo("Select", "0"))
            ' The row delimiter may be two characters, CR followed by LF, and VB.Split in the
            ' builders splits on the whole string.
            .Add(New Common.clsCombo("{CR}{LF}", Chr(13) + Chr(10)))
            .Add(New Common.clsCombo("{CR}", Chr(13)))
            .Add(New Common.clsCombo("{LF}", Chr(10)))
            .Add(New Common.clsCombo("Semicolon", ";"))
            .Add(New Common.clsCombo("Comma", ","))
            .Add(New Common.clsCombo("Tab", Chr(9)))
        End With

        With cboRowDelimiter
            .DataSource = arlRowDelimiter
            .DisplayMember = "LongName"
            .ValueMember = "ShortName"
        End With
        ' Index 1 preselects CR LF, so a freshly loaded form already splits rows on Windows line
        ' ends.
        cboRowDelimiter.SelectedIndex = 1

        arlColumnDelimiter = New Collections.ArrayList
        With arlColumnDelimiter
            .Add(New Common.clsCombo("Select", "0"))
            .Add(New Common.clsCombo("Semicolon", ";"))
            .Add(New Common.clsCombo("Comma", ","))
            .Add(New Common.clsCombo("Tab", Chr(9)))
            ' The "Other" entry's empty ShortName is the marker that
            ' cboColumnDelmiter_SelectedIndexChanged checks to enable txtOther.
            .Add(New Common.clsCombo("Other", ""))
        End With
        With cboColumnDelmiter
            .DataSource = arlColumnDelimiter
            .DisplayMember = "LongName"
            .ValueMember = "ShortName"
        End With

        ' Setting the radio button raises its CheckedChanged event, which runs setTabDescription
        ' and sets the initial tab captions and the preview label.
        rdoSimilerity.Checked = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub frmNormalizationMatrix_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setControls()
    End Sub

    ''' <summary>
    ''' Enables the free-text box only for the entry whose value is empty. Any other choice clears
    ''' the box and disables it.
    ''' </summary>
    Private Sub cboColumnDelmiter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColumnDelmiter.SelectedIndexChanged
        Dim strColumnDelimiter As String
        Dim combo As New Common.clsCombo("", "")

        combo = cboColumnDelmiter.SelectedItem
        strColumnDelimiter = combo.ShortName

        If strColumnDelimiter = "" Then
            txtOther.Enabled = True
        Else
            txtOther.Text = ""
            txtOther.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the "one minus normalized" grid in DataGridDisimelerity: each value cell v becomes 1
    ''' - v / max, where max comes from getMaxValue. With max 8, a cell of 2 gives 1 - 0.25 = 0.750.
    ''' Row-name cells are copied as they are.
    ''' </summary>
    Private Sub getNormalizetionMatrixAndDisimelerity()
        Dim strAfterColumnDmlArray() As String
        Dim floatMaxValue As Single = 0.0
        Dim strAfterRowDelimiterArray() As String
        Dim i, indexRowCounter, ColomnIndex As Integer
        Dim dtValueDataGrid As New DataTable
        Dim dtsValueDataGrid As New DataGridTableStyle

        ' getMaxValue runs outside this Try, so a cell that does not parse as a number throws
        ' straight to the caller instead of reaching the message box below.
        floatMaxValue = getMaxValue()
        Try
            With New Common.cIOFiles.clsIOFiles(txtVatPathFile.Text)
                .ReadFile()
                strAfterRowDelimiterArray = VB.Split(.Xml.Trim(), cboRowDelimiter.SelectedValue)

                With DataGridDisimelerity
                    .TableStyles.Clear()
                    .ReadOnly = True
                    .CaptionVisible = False
                    If Me.chcFirstColumn.CheckState = CheckState.Checked Then
                        ' With first-column names on, an extra leading "Rows Name" column is added
                        ' before the columns taken from the first line.
                        oCommonFunction.setColomnsToGrid("Rows Name", 80, dtValueDataGrid, dtsValueDataGrid)
                    End If
                    ' The first line decides how many data columns the grid has, whether its cells
                    ' become the column names or not.
                    strAfterColumnDmlArray = VB.Split(strAfterRowDelimiterArray(0).Trim(), cboColumnDelmiter.SelectedValue)
                    If chcFirstRow.CheckState = CheckState.Checked Then
                        indexRowCounter = 1
                        For i = 0 To strAfterColumnDmlArray.Length - 1
                            oCommonFunction.setColomnsToGrid(strAfterColumnDmlArray(i), 100, dtValueDataGrid, dtsValueDataGrid)
                        Next
                    Else
                        indexRowCounter = 0
                        For i = 1 To strAfterColumnDmlArray.Length
                            oCommonFunction.setColomnsToGrid("col" & i.ToString, 100, dtValueDataGrid, dtsValueDataGrid)
                        Next
                    End If

                    .TableStyles.Add(dtsValueDataGrid)

                    ' The loop starts at 1 when the first line served as names, so that line is
                    ' not added as data.
                    For indexRowCounter = indexRowCounter To strAfterRowDelimiterArray.Length - 1
                        strAfterColumnDmlArray = VB.Split(strAfterRowDelimiterArray(indexRowCounter).Trim(), cboColumnDelmiter.SelectedValue)
                        ColomnIndex = 0
                        If chcFirstColumn.CheckState = CheckState.Checked Then
                            ColomnIndex = 1
                        End If
                        For i = ColomnIndex To strAfterColumnDmlArray.Length - 1
                            ' The maximum starts at 0 in getMaxValue, so a file whose values are
                            ' all zero or negative divides by zero here. Double division then
                            ' yields infinity or NaN instead of throwing.
                            strAfterColumnDmlArray(i) = Format(CDbl(1.0 - (CDbl(strAfterColumnDmlArray(i)) / floatMaxValue)), "0.000")
                        Next
                        ' Rows.Add fills the table's columns from the first one in the order of
                        ' the split cells, so the row-name cell lands under "Rows Name".
                        dtValueDataGrid.Rows.Add(strAfterColumnDmlArray)
                    Next

                    With dtValueDataGrid.DefaultView
                        .ApplyDefaultSort = False
                        .AllowNew = False
                    End With
                    dtValueDataGrid.DefaultView.AllowNew = False
                    ' The grid is bound to the table's DefaultView. getDisimelerityNormal later
                    ' reaches the rows through this view's Table.
                    .DataSource = dtValueDataGrid.DefaultView
                End With
            End With
        Catch expErr As Exception
            VB.MsgBox(expErr.Message, vbCritical)
        End Try


    End Sub

    ''' <summary>
    ''' Divides every value in the dissimilarity grid by the largest value in that grid, so the
    ''' largest becomes 1.000. Values 0.750, 0.500 and 0.000 give a maximum of 0.75 and results
    ''' 1.000, 0.667 and 0.000. The file is reread only to rebuild the column headers.
    ''' </summary>
    Private Sub getDisimelerityNormal()
        Dim strAfterColumnDmlArray() As String
        Dim floatMaxValue As Single = 0.0
        Dim strAfterRowDelimiterArray() As String
        Dim i, indexRowCounter As Integer
        Dim dtValueDataGrid As New DataTable
        Dim dtsValueDataGrid As New DataGridTableStyle
        Dim rowDisimelerity As DataRow
        Dim arrayValueDisimelerity() As Object
        Dim valueItem As Integer
        Dim valueItemString As String
        Dim rowValueItem() As String

        ' This scan is outside the Try and starts from 0. Every cell but a "Rows Name" cell goes
        ' through CDbl, so a non-numeric cell throws to the caller.
        For Each rowDisimelerity In DataGridDisimelerity.DataSource.table.rows
            arrayValueDisimelerity = rowDisimelerity.ItemArray

            ' The grid's table holds no header row, since headers became column names, so only the
            ' row-name column has to be skipped.
            For valueItem = IIf(chcFirstColumn.Checked, 1, 0) To arrayValueDisimelerity.Length - 1
                valueItemString = CStr(arrayValueDisimelerity(valueItem))
                If CDbl(valueItemString) > floatMaxValue Then
                    floatMaxValue = CSng(valueItemString)
                End If
            Next
        Next

        Try
            With New Common.cIOFiles.clsIOFiles(txtVatPathFile.Text)
                .ReadFile()
                strAfterRowDelimiterArray = VB.Split(.Xml.Trim(), cboRowDelimiter.SelectedValue)

                ' The output grid gets the same column layout as the other builders, so its
                ' columns line up with the dissimilarity grid it is read from.
                With DataGridDisimelerityNormal
                    .TableStyles.Clear()
                    .ReadOnly = True
                    .CaptionVisible = False
                    If chcFirstColumn.CheckState = CheckState.Checked Then
                        oCommonFunction.setColomnsToGrid("Rows Name", 80, dtValueDataGrid, dtsValueDataGrid)
                    End If

                    strAfterColumnDmlArray = VB.Split(strAfterRowDelimiterArray(0).Trim(), cboColumnDelmiter.SelectedValue)
                    If chcFirstRow.CheckState = CheckState.Checked Then
                        indexRowCounter = 1
                        For i = 0 To strAfterColumnDmlArray.Length - 1
                            oCommonFunction.setColomnsToGrid(strAfterColumnDmlArray(i), 100, dtValueDataGrid, dtsValueDataGrid)
                        Next
                    Else
                        indexRowCounter = 0
                        For i = 1 To strAfterColumnDmlArray.Length
                            oCommonFunction.setColomnsToGrid("col" & i.ToString, 100, dtValueDataGrid, dtsValueDataGrid)
                        Next
                    End If


                    .TableStyles.Add(dtsValueDataGrid)

                    For Each rowDisimelerity In DataGridDisimelerity.DataSource.table.rows

                        i = 0
                        ReDim rowValueItem(rowDisimelerity.ItemArray.Length - 1)
                        arrayValueDisimelerity = rowDisimelerity.ItemArray

                        ' Each cell is taken as a string. The cells were stored as text formatted
                        ' to three decimals, so the values here have already been rounded once.
                        For Each valueItemString In arrayValueDisimelerity
                            ' Only the first cell of a row is a name, and only when the
                            ' first-column option is on. Every other cell is divided.
                            If i = 0 And chcFirstColumn.Checked Then
                                rowValueItem(i) = valueItemString
                            Else
                                rowValueItem(i) = VB.Format(CDbl(valueItemString) / floatMaxValue, "0.000")
                            End If
                            i = i + 1
                        Next

                        dtValueDataGrid.Rows.Add(rowValueItem)
                    Next

                    With dtValueDataGrid.DefaultView
                        .ApplyDefaultSort = False
                        .AllowNew = False
                    End With

                    dtValueDataGrid.DefaultView.AllowNew = False
                    .DataSource = dtValueDataGrid.DefaultView
                End With
            End With
        Catch expErr As Exception
            VB.MsgBox(expErr.Message, vbCritical)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the plain normalized grid in DataGridNormalizetion: each value cell v becomes v /
    ''' max, with max from getMaxValue. With max 8, a cell of 2 gives 0.250, and the largest cell
    ''' gives 1.000.
    ''' </summary>
    Private Sub getNormalizetionMatrix()
        Dim strAfterColumnDmlArray() As String
        Dim floatMaxValue As Single = 0.0
        Dim strAfterRowDelimiterArray() As String
        Dim i, indexRowCounter, ColomnIndex As Integer
        Dim dtValueDataGrid As New DataTable
        Dim dtsValueDataGrid As New DataGridTableStyle

        ' Like the other builders, this reads the file once for the maximum and once more inside
        ' the Try for the cells. A parse error in the first read is not caught here.
        floatMaxValue = getMaxValue()

        Try
            With New Common.cIOFiles.clsIOFiles(txtVatPathFile.Text)
                .ReadFile()
                strAfterRowDelimiterArray = VB.Split(.Xml.Trim(), cboRowDelimiter.SelectedValue)

                With DataGridNormalizetion
                    .TableStyles.Clear()
                    .ReadOnly = True
                    .CaptionVisible = False
                    If Me.chcFirstColumn.CheckState = CheckState.Checked Then
                        oCommonFunction.setColomnsToGrid("Rows Name", 80, dtValueDataGrid, dtsValueDataGrid)
                    End If
                    strAfterColumnDmlArray = VB.Split(strAfterRowDelimiterArray(0).Trim(), cboColumnDelmiter.SelectedValue)
                    If chcFirstRow.CheckState = CheckState.Checked Then
                        indexRowCounter = 1
                        For i = 0 To strAfterColumnDmlArray.Length - 1
                            oCommonFunction.setColomnsToGrid(strAfterColumnDmlArray(i), 100, dtValueDataGrid, dtsValueDataGrid)
                        Next
                    Else
                        indexRowCounter = 0
                        For i = 1 To strAfterColumnDmlArray.Length
                            oCommonFunction.setColomnsToGrid("col" & i.ToString, 100, dtValueDataGrid, dtsValueDataGrid)
                        Next
                    End If

                    .TableStyles.Add(dtsValueDataGrid)

                    For indexRowCounter = indexRowCounter To strAfterRowDelimiterArray.Length - 1
                        strAfterColumnDmlArray = VB.Split(strAfterRowDelimiterArray(indexRowCounter).Trim(), cboColumnDelmiter.SelectedValue)
                        ColomnIndex = 0
                        If chcFirstColumn.CheckState = CheckState.Checked Then
                            ColomnIndex = 1
                        End If

                        For i = ColomnIndex To strAfterColumnDmlArray.Length - 1
                            ' Each row is divided by the single maximum found over the whole file,
                            ' not by a per-row or per-column maximum.
                            strAfterColumnDmlArray(i) = Format(CDbl(CDbl(strAfterColumnDmlArray(i)) / floatMaxValue), "0.000")
                        Next
                        dtValueDataGrid.Rows.Add(strAfterColumnDmlArray)
                    Next

                    With dtValueDataGrid.DefaultView
                        .ApplyDefaultSort = False
                        .AllowNew = False
                    End With
                    dtValueDataGrid.DefaultView.AllowNew = False
                    .DataSource = dtValueDataGrid.DefaultView

                End With
            End With
        Catch expErr As Exception
            VB.MsgBox(expErr.Message, vbCritical)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the largest numeric cell in the file, ignoring the header row and row-name column
    ''' when those options are on. The running maximum starts at 0, so the result is never negative,
    ''' and a file with no value cells returns 0.
    ''' </summary>
    Private Function getMaxValue() As Single
        Dim i, indexColumnCounter As Integer
        Dim strAfterColumnDmlArray() As String
        Dim floatMaxValue As Single = 0.0
        Dim strAfterRowDelimiterArray() As String

        With New Common.cIOFiles.clsIOFiles(txtVatPathFile.Text)
            .ReadFile()
            ' This reader uses String.Split instead of VB.Split, and SelectedValue is passed as an
            ' Object.
            strAfterRowDelimiterArray = .Xml.Trim().Split(cboRowDelimiter.SelectedValue)

            indexColumnCounter = 0

            ' Every value cell in the file must parse as a number here, or CSng throws.
            If chcFirstRow.CheckState = CheckState.Unchecked And chcFirstColumn.CheckState = CheckState.Unchecked Then
                ' With neither header option on, every cell of every line counts as a value.
                For Each strCaseDmlString As String In strAfterRowDelimiterArray
                    i = 0
                    strAfterColumnDmlArray = strCaseDmlString.Trim().Split(cboColumnDelmiter.SelectedValue)
                    For Each strStringResponce As String In strAfterColumnDmlArray
                        If CSng(strStringResponce) > floatMaxValue Then
                            floatMaxValue = CSng(strStringResponce)
                        End If
                        i += 1
                    Next
                    indexColumnCounter += 1
                Next
            Else
                ' The header row and the row-name column hold names, not values.
                For indexColumnCounter = IIf(chcFirstRow.Checked, 1, 0) To strAfterRowDelimiterArray.Length - 1
                    strAfterColumnDmlArray = strAfterRowDelimiterArray(indexColumnCounter).Trim().Split(cboColumnDelmiter.SelectedValue)
                    For i = IIf(chcFirstColumn.Checked, 1, 0) To strAfterColumnDmlArray.Length - 1
                        If CSng(strAfterColumnDmlArray(i)) > floatMaxValue Then
                            floatMaxValue = CSng(strAfterColumnDmlArray(i))
                        End If
                    Next
                Next
            End If
        End With

        Return floatMaxValue
    End Function

    ''' <summary>
    ''' Fills the given grid with the file's cells as they are, with no conversion, using the same
    ''' header rules as the builders. It serves both the Preview button and the Data Source grid
    ''' filled in cmdRun_Click.
    ''' </summary>
    Private Sub setDataGridPreView(ByVal datagrid As System.Windows.Forms.DataGrid)
        Dim strAfterColumnDmlArray() As String

        Dim strAfterRowDelimiterArray() As String
        Dim i, indexRowCounter As Integer
        Dim dtValueDataGrid As New DataTable
        Dim dtsValueDataGrid As New DataGridTableStyle

        Try
            With New Common.cIOFiles.clsIOFiles(txtVatPathFile.Text)
                .ReadFile()
                strAfterRowDelimiterArray = VB.Split(.Xml.Trim(), cboRowDelimiter.SelectedValue)

                With datagrid
                    .TableStyles.Clear()
                    .ReadOnly = True
                    .CaptionVisible = False
                    If Me.chcFirstColumn.CheckState = CheckState.Checked Then
                        oCommonFunction.setColomnsToGrid("Rows Name", 80, dtValueDataGrid, dtsValueDataGrid)
                    End If

                    strAfterColumnDmlArray = VB.Split(strAfterRowDelimiterArray(0).Trim(), cboColumnDelmiter.SelectedValue)
                    If chcFirstRow.CheckState = CheckState.Checked Then
                        indexRowCounter = 1
                        For i = 0 To strAfterColumnDmlArray.Length - 1
                            oCommonFunction.setColomnsToGrid(strAfterColumnDmlArray(i), 100, dtValueDataGrid, dtsValueDataGrid)
                        Next
                    Else
                        indexRowCounter = 0
                        For i = 1 To strAfterColumnDmlArray.Length
                            oCommonFunction.setColomnsToGrid("col" & i.ToString, 100, dtValueDataGrid, dtsValueDataGrid)
                        Next
                    End If

                    .TableStyles.Add(dtsValueDataGrid)

                    For indexRowCounter = indexRowCounter To strAfterRowDelimiterArray.Length - 1
                        strAfterColumnDmlArray = VB.Split(strAfterRowDelimiterArray(indexRowCounter).Trim(), cboColumnDelmiter.SelectedValue)
                        ' Cells are added as text, so nothing here has to be numeric. A file that
                        ' fails to parse elsewhere can still be previewed.
                        dtValueDataGrid.Rows.Add(strAfterColumnDmlArray)
                    Next

                    With dtValueDataGrid.DefaultView
                        .ApplyDefaultSort = False
                        .AllowNew = False
                    End With
                    dtValueDataGrid.DefaultView.AllowNew = False
                    .DataSource = dtValueDataGrid.DefaultView

                End With
            End With
        Catch expErr As Exception
            VB.MsgBox(expErr.Message, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Before the dialog opens, the text box is set to the saved folder. If the user cancels, that
    ''' folder stays in the text box, and cmdRun_Click's File.Exists check then rejects it.
    ''' </summary>
    Private Sub cmdPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPath.Click
        Dim oConfig As New Common.Config.clsConfig("")
        Dim fileName As String = ""
        Dim dlgOpenFile As New OpenFileDialog()

        Try
            Dim strConfigPath As String = oConfig.FilePathMetaboliteDataInput

            With dlgOpenFile
                .InitialDirectory = oConfig.FilePathMetaboliteDataInput
                txtVatPathFile.Text = strConfigPath

                If Not strConfigPath.Trim.Equals("") Then
                    ' Keeps everything up to and including the last backslash. With no backslash,
                    ' LastIndexOf returns -1 and the start directory becomes an empty string.
                    .InitialDirectory = strConfigPath.Substring(0, strConfigPath.LastIndexOf("\") + 1)
                End If
                .FilterIndex = 2
                .RestoreDirectory = True

                If .ShowDialog() = DialogResult.OK Then
                    txtVatPathFile.Text = .FileName
                    ' Only the chosen file's folder, with its trailing backslash, is saved back to
                    ' the configuration for the next time the dialog opens.
                    oConfig.FilePathMetaboliteDataInput = .FileName.Substring(0, .FileName.LastIndexOf("\") + 1)
                End If
            End With


        Catch expErr As Exception
            VB.MsgBox(expErr.Message, vbCritical, fileName)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick the folder that cmdRun_Click writes the four result files into.
    ''' </summary>
    Private Sub cmdOutputPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutputPath.Click
        Dim path As String = ""
        Dim fileName As String = ""
        Dim oConfig As New Common.Config.clsConfig("")

        Try
            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                path = FolderBrowserDialog1.SelectedPath
            End If

            If path <> "" Then 'to avoid cancel path to roll over
                txtOutputPath.Text = path
            End If

            ' Saves the selected folder to the configuration, or an empty string when the dialog
            ' was cancelled.
            oConfig.FilePathObdefenMartinovDataOutput = path
        Catch expErr As Exception
            VB.MsgBox(expErr.Message, vbCritical, fileName)
        End Try
    End Sub

    Private Sub cmdPreView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreView.Click
        setDataGridPreView(DataGridPreView)
    End Sub

    ''' <summary>
    ''' Checks the input in order (file exists, a row delimiter is selected, a real column delimiter
    ''' is chosen, an output folder is set) and stops at the first failure with a message.
    ''' </summary>
    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click

        If Not System.IO.File.Exists(txtVatPathFile.Text) Then
            VB.MsgBox("File not found !")
            Exit Sub
        End If

        ' Only a missing selection is rejected. The "Select" entry at index 0 passes this check.
        If cboRowDelimiter.SelectedIndex = -1 Then
            VB.MsgBox("Row Delimiter not found !")
            Exit Sub
        End If

        ' The "Select" entry's value is "0", so leaving the column combo on its first entry is
        ' rejected here.
        If cboColumnDelmiter.SelectedValue = "0" Then
            VB.MsgBox("Column Delimiter not found !")
            Exit Sub
        End If

        If txtOutputPath.Text.Trim.Equals("") Then
            VB.MsgBox("Choose output path !")
            Exit Sub
        End If

        Try
            ' The builders must run in this order: getDisimelerityNormal reads the grid that
            ' getNormalizetionMatrixAndDisimelerity binds just before it. Each builder catches its
            ' own errors and shows a message, so such a failure does not stop this sequence. Only
            ' the code outside their Try blocks throws to the Catch below.
            setDataGridPreView(DataGridData)

            getNormalizetionMatrix()
            getNormalizetionMatrixAndDisimelerity()
            getDisimelerityNormal()

            With oCommonFunction
                ' Each output name is built from the input name. For an input of run.csv with the
                ' suffix "Normalizetion", the file is run_Normalizetion.csv in the output folder.
                .writeToFileValuesFromDataGrid(DataGridDisimelerityNormal, "Disimelerity Normalizetion Matrix", System.IO.Path.Combine(txtOutputPath.Text, getPrintFileName(txtVatPathFile.Text, "DisimelerityNormalizetion")))
                .writeToFileValuesFromDataGrid(DataGridNormalizetion, "Normalizetion Matrix", System.IO.Path.Combine(txtOutputPath.Text, getPrintFileName(txtVatPathFile.Text, "Normalizetion")))
                ' Tab 2's caption is "Dissimilarity" or "Similarity", depending on the radio
                ' button, so both the heading and this file's name follow the current choice.
                .writeToFileValuesFromDataGrid(DataGridDisimelerity, TabDataResult.TabPages(2).Text + " Matrix", System.IO.Path.Combine(txtOutputPath.Text, getPrintFileName(txtVatPathFile.Text, TabDataResult.TabPages(2).Text)))
                ' The suffix starts with a space, so run.csv gives "run_ DataSource.csv".
                .writeToFileValuesFromDataGrid(DataGridData, " Data Source " + lblPreView.Text, System.IO.Path.Combine(txtOutputPath.Text, getPrintFileName(txtVatPathFile.Text, " DataSource")))
            End With
            VB.MsgBox("Ok", vbInformation)
        Catch expErr As Exception
            VB.MsgBox(expErr.Message, vbCritical)
        End Try

    End Sub

    Private Sub rdoDisemilerity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoDisemilerity.CheckedChanged
        setTabDescription()
    End Sub

    Private Sub rdoSimilerity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSimilerity.CheckedChanged
        setTabDescription()
    End Sub

    ''' <summary>
    ''' Treats the input as whichever kind is checked and labels the 1 - v / max result as the
    ''' opposite kind. With similarity checked, tab 2 reads "Dissimilarity", and with dissimilarity
    ''' checked it reads "Similarity".
    ''' </summary>
    Private Sub setTabDescription()
        Dim strResponse As String
        If rdoSimilerity.Checked Then
            strResponse = SIMILERITY
            TabFreq.TabPages(1).Text = DISEMILERITY
            TabDataResult.TabPages(1).Text = "Normalized  Similarity"
            TabDataResult.TabPages(2).Text = DISEMILERITY
        Else
            strResponse = DISEMILERITY
            TabFreq.TabPages(1).Text = SIMILERITY
            TabDataResult.TabPages(1).Text = "Normalized  Dissimilarity"
            TabDataResult.TabPages(2).Text = SIMILERITY
        End If

        lblPreView.Text = strResponse
    End Sub


#End Region

    ''' <summary>
    ''' Splits the file name at its first dot and puts the suffix before the extension. For
    ''' "a.b.csv", the name is "a" and the extension ".b.csv", giving "a_X.b.csv". A name without
    ''' any dot makes IndexOf return -1, and Substring(-1) throws.
    ''' </summary>
    Private Function getPrintFileName(ByVal dataSourseFileName As String, ByVal addPrintFileName As String) As String
        Dim strFileName, strFileType As String
        Dim strResult As String
        If dataSourseFileName.Equals("") Then
            ' An empty source name only gets a message, and the result falls back to the suffix
            ' plus ".txt".
            VB.MsgBox("Data sourse file name not found !")
            Return addPrintFileName & ".txt"
        Else
            ' The part after the last directory separator. With none, LastIndexOf returns -1 and
            ' the whole string is kept.
            strFileName = dataSourseFileName.Substring(dataSourseFileName.LastIndexOf(System.IO.Path.DirectorySeparatorChar) + 1)
            strFileType = strFileName.Substring(strFileName.IndexOf("."))
            strFileName = strFileName.Substring(0, strFileName.IndexOf("."))
            strResult = strFileName + "_" + addPrintFileName + strFileType
            Return strResult
        End If
    End Function

    ''' <summary>
    ''' Passes the Data Source grid and a title built from the current preview label to
    ''' setHtmlForExcel.
    ''' </summary>
    Private Sub cmdExcelDataSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelDataSource.Click
        setHtmlForExcel(DataGridData, "Data Source " + lblPreView.Text)
    End Sub

    Private Sub cmdExcelNormalizetion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelNormalizetion.Click
        setHtmlForExcel(DataGridNormalizetion, "Normalizetion " + lblPreView.Text)
    End Sub

    ''' <summary>
    ''' Sends the dissimilarity grid to setHtmlForExcel. The title is built from the current preview
    ''' label, like the other two buttons.
    ''' </summary>
    Private Sub cmdExcelDisemilerity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelDisemilerity.Click
        setHtmlForExcel(DataGridDisimelerity, "Normalizetion " + lblPreView.Text)
    End Sub


End Class
