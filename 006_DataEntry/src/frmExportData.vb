''' <summary>
''' The Save as dialog: the file name, the type (1 the program's data file, 2 delimited text) and,
''' for text, the delimiters, the empty rows written first and whether the first row holds the
''' column names. Cancel stays "Cancel" unless the choice is confirmed.
''' </summary>
Public Class frmExportData
    ''' <summary>
    ''' Callers read this after the dialog closes. Only cmdOk_Click sets "Ok", so the Cancel button
    ''' and the window's own close box both leave "Cancel".
    ''' </summary>
    Public Cancel As String = "Cancel"
    Public FileType As Integer
    Public RowDelimiter As String = ""
    Public ColumnDelmiter As String = ""
    Public SkipRows As Integer
    ''' <summary>
    ''' Set to 1 when the check box is ticked and 0 when it is not, so callers get a number rather
    ''' than a Boolean.
    ''' </summary>
    Public FirstRowHasColName As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmExportData_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' setCombo selects the first item of each list, so the defaults are Data file, {CR}{LF}
        ' between rows and a semicolon between columns.
        setCombo(cboFileType, New clsCombo("Data file", "1"), New clsCombo("Text file", "2"))
        setCombo(cboRowDelimiter, New clsCombo("{CR}{LF}", ControlChars.CrLf), New clsCombo("{CR}", ControlChars.Cr),
                 New clsCombo("{LF}", ControlChars.Lf), New clsCombo("Semicolon", ";"), New clsCombo("Comma", ","), New clsCombo("Tab", ControlChars.Tab))
        setCombo(cboColumnDelmiter, New clsCombo("Semicolon", ";"), New clsCombo("Comma", ","), New clsCombo("Tab", ControlChars.Tab))
    End Sub

    Private Sub setCombo(ByVal cbo As ComboBox, ByVal ParamArray arrItems() As clsCombo)
        With cbo
            .DataSource = New ArrayList(arrItems)
            .DisplayMember = "LongName"
            ' SelectedValue then yields the chosen item's ShortName, which is what cmdOk_Click
            ' copies into the public fields.
            .ValueMember = "ShortName"
            .SelectedIndex = 0
        End With
    End Sub

    Private Sub cmdFileName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFileName.Click
        Dim dlgSave As New SaveFileDialog
        If dlgSave.ShowDialog() = DialogResult.OK Then txtFileName.Text = dlgSave.FileName
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        ' The file name is the only value checked. Every combo already has a selection from
        ' setCombo, so SelectedValue always has a value below.
        If txtFileName.Text.Trim = "" Then
            MsgBox(clsMessages.getInstance.getMessageDescription("MESSAGES/FORMSMESSAGES/DATAENTRY/M200560", "File name is mandatory !"), MsgBoxStyle.Critical, Text)
            txtFileName.Focus()
            Exit Sub
        End If
        ' The value is the text "1" or "2", so choosing Text file gives FileType = 2.
        FileType = CInt(cboFileType.SelectedValue)
        RowDelimiter = cboRowDelimiter.SelectedValue
        ColumnDelmiter = cboColumnDelmiter.SelectedValue
        SkipRows = CInt(NupSkipRows.Value)
        FirstRowHasColName = If(chcFirstRow.Checked, 1, 0)
        ' Cancel is set only after every field is filled, so a caller that sees "Ok" can rely on
        ' all the values.
        Cancel = "Ok"
        Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
End Class
