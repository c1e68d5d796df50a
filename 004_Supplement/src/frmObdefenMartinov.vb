' Runs a calculation from a dialog form and shows its results as text and in data grids. The input
' file path and output folder come from the config object and are saved back to it when chosen.
' The calculation button checks the inputs, reads the file into lines and passes the mode chosen
' by the radio buttons to clsObdefenMartinov, with the L value and iteration count. It then writes
' the text result to the output folder and keeps the HTML from that run. The Excel button exports
' that HTML, so it uses whatever the last calculation produced.
Imports Common
Imports Common.Config
Imports Common.cIOFiles
Imports System.IO
Imports System.Math
Imports System.Text

Public Class frmObdefenMartinov

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Menu Itrms"
    Dim sFilePath As String
    Dim sbExcel As System.Text.StringBuilder
    ''' <summary>
    ''' Shared helper instance, used by setDataGrid to add each grid column.
    ''' </summary>
    Dim oCommonFunction As New clsCommonFunction
    ''' <summary>
    ''' HTML table text taken from the last calculation run and exported later by the Excel button.
    ''' </summary>
    Dim mvarHtmlForExcel As String

#End Region

    Private Sub setControls()

        ' Config is read here only to prefill both path boxes with the last saved input file and
        ' output folder.
        Dim oConfig As New clsConfig("")

        Cursor.Current = Cursors.WaitCursor

        txtVatPathFile.Text = oConfig.FilePathObdefenMartinovDataInput
        txtOutputPath.Text = oConfig.FilePathObdefenMartinovDataOutput

        ControlBox = False
        WindowState = FormWindowState.Maximized
        ' Each size comes from its container with a fixed margin, so the result text box takes
        ' half the group box and the Excel button sits 10 pixels below it.
        TabFrequ.Width = Width - 20
        TabFrequ.Height = Height - 10
        GroupBox2.Width = TabFrequ.Width - 25
        GroupBox2.Height = TabFrequ.Height - 50
        txtRezult.Width = GroupBox2.Width - 15
        txtRezult.Height = CType(GroupBox2.Height / 2, Integer)
        cmdExcel.Top = txtRezult.Top + txtRezult.Height + 10
        ' Nornalazid mode is selected at start, so a run with no user choice uses that mode.
        rdoDkmNornalazid.Checked = True
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub frmObdefenMartinov_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setControls()
    End Sub

    Private Sub cmdKbMar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKbMar.Click
        ' Checks run in order (path, L when in L mode, iteration count, file exists), and the
        ' first failure stops the run, with focus moved to the field that is missing.
        If txtVatPathFile.Text.Trim.Equals("") Then
            MsgBox("Path not Found", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If rdoL.Checked Then
            If txtL.Text.Trim.Equals("") Then
                MsgBox("L not Found", MsgBoxStyle.Critical)
                txtL.Focus()
                Exit Sub
            End If
        End If
        If txtIteration.Text.Trim.Equals("") Then
            MsgBox("Iteration not Found", MsgBoxStyle.Critical)
            txtIteration.Focus()
            Exit Sub
        End If

        If Not (File.Exists(txtVatPathFile.Text.Trim)) Then
            MsgBox("File not Found", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If File.Exists(txtVatPathFile.Text) Then

            Cursor.Current = Cursors.WaitCursor

            sbExcel = New StringBuilder
            sbExcel.Append("<TABLE BORDER='0' WIDTH='100%' CELLPADDING='0'>").Append(ControlChars.NewLine)

            ' The whole input file is read, then trimmed and split into line strings, which are
            ' the calculation's only data input.
            Dim oFile = New cIOFiles.clsIOFiles(txtVatPathFile.Text)
            oFile.ReadFile()
            Dim arrLines As String() = oFile.Xml.Trim.Split(vbCrLf)
            Dim oObdefenMartinov As clsObdefenMartinov = New clsObdefenMartinov()

            ' Each radio button maps to one boolean mode flag, so only the checked mode is True;
            ' the two check boxes set whether the input has a header first row and a first column.
            oObdefenMartinov.L = rdoL.Checked
            oObdefenMartinov.DkmN = rdoDkmNornalazid.Checked
            oObdefenMartinov.Dkm05N = rdoDkm05Correction.Checked
            oObdefenMartinov.DkmNN = rdoDkmNN.Checked
            oObdefenMartinov.Dkm05NN = rdoDkm05NN.Checked
            oObdefenMartinov.FirstRow = chcFirstRow.Checked
            oObdefenMartinov.FirstColumn = chcFirstColumn.Checked
            If rdoL.Checked Then
                ' CType and CInt throw InvalidCastException on text that is not a number, and
                ' nothing here catches it, so bad L or iteration text aborts the click. L is
                ' converted only in L mode.
                oObdefenMartinov.LValue = CType(txtL.Text, Single)
            End If
            oObdefenMartinov.Iteration = CInt(txtIteration.Text)
            ' The calculation returns the report text and also fills the HTML and grid arrays read
            ' on the next lines, so those must be read after this call.
            txtRezult.Text = oObdefenMartinov.getIndexKbAndMartinov(arrLines)

            mvarHtmlForExcel = oObdefenMartinov.HtmlForExcel

            setDataGrid("", DataGrid1, oObdefenMartinov.ArrForGrid1)
            ' The L mode has one result matrix, and no counters or averages.
            If Not rdoL.Checked Then
                setDataGrid("", DataGridCounter, oObdefenMartinov.arrCounter)
                setDataGrid("", DataGrid2, oObdefenMartinov.ArrForGrid2)
            End If

            ' The report goes to a fixed file name inside the output folder, so each run writes to
            ' the same file.
            oFile = New cIOFiles.clsIOFiles(Path.Combine(txtOutputPath.Text, "Obdefen-Martinov.txt"))
            oFile.Xml = txtRezult.Text
            oFile.WriteFile()

            Cursor.Current = Cursors.Default

            MsgBox("Ok !", MsgBoxStyle.Information)

        End If

    End Sub

    Private Sub cmdPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPath.Click

        Dim oConfig As New clsConfig("")
        Dim sInputPath As String = ""
        Dim sFileName As String = ""

        Dim opd As New OpenFileDialog    ' выбор файла

        Try

            sInputPath = oConfig.FilePathObdefenMartinovDataInput
            With opd
                .InitialDirectory = oConfig.FilePathObdefenMartinovDataInput
                ' An empty path box is prefilled with the saved input location before the dialog
                ' opens.
                If txtVatPathFile.Text.Trim.Equals("") Then txtVatPathFile.Text = sInputPath
                ' The start folder is cut back to the last backslash, e.g. "C:\data\in.txt" gives
                ' "C:\data\".
                If Not sInputPath.Trim.Equals("") Then .InitialDirectory = sInputPath.Substring(0, sInputPath.LastIndexOf("\") + 1)
                .FilterIndex = 2
                .RestoreDirectory = True
                If .ShowDialog() = DialogResult.OK Then
                    txtVatPathFile.Text = .FileName
                    ' Only the folder of the chosen file is saved, e.g. "C:\data\x.txt" stores
                    ' "C:\data\", so the next dialog opens there.
                    oConfig.FilePathObdefenMartinovDataInput = .FileName.Substring(0, .FileName.LastIndexOf("\") + 1)
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, sFileName)
        End Try

    End Sub

    Private Sub cmdOutputPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutputPath.Click

        Dim sSelectedPath As String = ""
        Dim sFilePath As String = ""

        Dim oConfig As New clsConfig("")

        Try

            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                sSelectedPath = FolderBrowserDialog1.SelectedPath
            End If

            ' Path box and config change only when the dialog returned OK with a non-empty folder;
            ' a cancel keeps the previous folder.
            If sSelectedPath <> "" Then
                txtOutputPath.Text = sSelectedPath
                oConfig.FilePathObdefenMartinovDataOutput = sSelectedPath
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, sFilePath)
        End Try

    End Sub

    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        getHtmlForExcel(mvarHtmlForExcel, "Obdefen-Martinov")
    End Sub

    ''' <summary>
    ''' Wraps the stored table HTML in a full HTML page, writes it to the export file in the output
    ''' folder, then opens that file in Excel. The return value is always an empty string.
    ''' </summary>
    Private Function getHtmlForExcel(ByVal sXml As String, ByVal title As String) As String

        Dim sbHtml As StringBuilder = New StringBuilder
        sbHtml.Append("<HTML><HEAD>").Append(ControlChars.NewLine)

        sbHtml.Append("<meta http-equiv='Cache-Control' content='no-cache'>").Append(ControlChars.NewLine)
        sbHtml.Append("<meta http-equiv='Pragma' content='no-cache'>").Append(ControlChars.NewLine)
        sbHtml.Append("<meta http-equiv='Expires' content='0'>").Append(ControlChars.NewLine)

        sbHtml.Append("<META HTTP-EQUIV='Content-Type' CONTENT='application/vnd.ms-excel; charset=utf-8'>" & _
                "<TITLE></TITLE><HEAD>" & _
                "<BODY dir='ltr'>").Append(ControlChars.NewLine)

        sbHtml.Append("<FORM id='oForm'>").Append(ControlChars.NewLine)
        sbHtml.Append(sXml).Append(ControlChars.NewLine)
        sbHtml.Append("</FORM>").Append(ControlChars.NewLine)

        sbHtml.Append("</BODY>").Append(ControlChars.NewLine)
        sbHtml.Append("</HTML>").Append(ControlChars.NewLine)

        ' Each export overwrites the same file in the output folder. The Excel content type in the header makes
        ' Excel open this HTML as a workbook.
        Dim sExcelFile As String = clsCommonFunction.getExcelExportFile(txtOutputPath.Text)
        Dim oFile = New cIOFiles.clsIOFiles(sExcelFile)
        oFile.Xml = sbHtml.ToString
        oFile.WriteFile()

        Dim oExcel As Object
        ' Late-bound COM automation needs Excel installed; the workbook is left open and visible
        ' for the user, and only this reference is dropped.
        oExcel = CreateObject("Excel.Application")
        oExcel.Workbooks.Open(sExcelFile)
        oExcel.Application.Visible = True
        oExcel = Nothing

        Return ""
    End Function

    Private Sub rdoL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoL.CheckedChanged
        ' txtL can be edited only while L mode is checked; every other mode disables it.
        txtL.Enabled = False
        If rdoL.Checked Then
            txtL.Enabled = True
        End If
    End Sub

    Private Sub rdoDkmNornalazid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoDkmNornalazid.CheckedChanged
        If rdoDkmNornalazid.Checked Then
            txtL.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills a read-only, unsortable grid from a two-dimensional array, with one DataTable row per
    ''' first-index entry.
    ''' </summary>
    Private Sub setDataGrid(ByVal filename As String, ByVal dataGrid As DataGrid, ByVal arrResult As Array)

        Dim rowCount As Integer = 0
        Dim i As Integer = 0
        Dim evenRow As Integer = 0
        Dim arrEvenRow As String()
        Dim dataTable As New DataTable
        Dim myDataGridTableStyle As New DataGridTableStyle()

        Cursor.Current = Cursors.WaitCursor

        With dataGrid
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
            ' Both the column count and the row buffer come from the first dimension, while cells
            ' are read up to the second, so the array is expected to be square; a 5 by 5 array
            ' gives columns Col1 to Col5 and five rows.
            For i = 0 To arrResult.GetLength(0) - 1
                oCommonFunction.setColomnsToGrid("Col" & (i + 1), 60, dataTable, myDataGridTableStyle)
            Next
            myDataGridTableStyle.AllowSorting = False
            .TableStyles.Add(myDataGridTableStyle)
            With dataTable
                ReDim arrEvenRow(arrResult.GetLength(0) - 1)
                For rowCount = 0 To arrResult.GetLength(0) - 1
                    For i = 0 To arrResult.GetLength(1) - 1
                        ' Empty (Nothing) cells are shown as 0, so gaps in the result display as
                        ' zeros.
                        If arrResult(rowCount, i) Is Nothing Then
                            arrEvenRow(i) = 0
                        Else
                            arrEvenRow(i) = arrResult(rowCount, i)
                        End If
                    Next
                    ' Rows.Add copies the buffer's values into a new row, so reusing one buffer
                    ' for every row does not change rows already added.
                    .Rows.Add(arrEvenRow)
                Next
            End With
            ' The view blocks new rows, so the grid shows only the calculated values.
            dataTable.DefaultView.AllowNew = False
            .DataSource = dataTable.DefaultView
        End With

    End Sub

End Class
