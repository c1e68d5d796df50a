' Shows a dialog that gathers settings for importing a delimited file and hands them back through
' its properties once it closes. The load handler binds the two delimiter combo boxes to lists of
' clsCombo entries whose ShortName is the delimiter text itself, with "0" marking the unselected
' "Select" entry. Pressing OK validates the choices, copies them into the backing fields and sets
' Cancel to "Ok". Closing any other way leaves Cancel as it was, which is "Cancel" on a new form,
' so callers should check Cancel before reading the other properties.
Option Explicit On 

Imports System.ComponentModel
Imports common


Partial Public Class frmImportFile

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Starts as "Cancel" so a form closed without pressing OK reports cancellation; cmdOk_Click is
    ''' the only place that sets it to "Ok".
    ''' </summary>
    Dim mvarsCancel As String = "Cancel"

    Dim mvariFileType As Int32
    Dim mvarsRowDelimiter As String
    Dim mvarsColumnDelmiter As String
    ''' <summary>
    ''' Holds 1 when the first row has column names; on a new form it stays 0 unless OK is pressed
    ''' with the box checked.
    ''' </summary>
    Dim mvarsFirstRow As Integer
    Dim mvarFirstColumnAsRowName As Boolean
    Dim mvarSkipRows As Integer

    Public Property FileType() As Int32
        Get
            Return mvariFileType
        End Get
        Set(ByVal Value As Int32)
            mvariFileType = Value
        End Set
    End Property
    Public Property ColumnDelmiter() As String
        Get
            Return mvarsColumnDelmiter
        End Get
        Set(ByVal Value As String)
            mvarsColumnDelmiter = Value
        End Set
    End Property
    Public Property RowDelimiter() As String
        Get
            Return mvarsRowDelimiter
        End Get
        Set(ByVal Value As String)
            mvarsRowDelimiter = Value
        End Set
    End Property
    Public Property FirstRowHasColName() As Integer
        Get
            Return mvarsFirstRow
        End Get
        Set(ByVal Value As Integer)
            mvarsFirstRow = Value
        End Set
    End Property
    Public Property FirstColumnAsRowName() As Boolean
        Get
            Return mvarFirstColumnAsRowName
        End Get
        Set(ByVal Value As Boolean)
            mvarFirstColumnAsRowName = Value
        End Set
    End Property
    Public Property SkipRows() As Int32
        Get
            Return mvarSkipRows
        End Get
        Set(ByVal Value As Int32)
            mvarSkipRows = Value
        End Set
    End Property
    Public Property Cancel() As String
        Get
            Return mvarsCancel
        End Get
        Set(ByVal Value As String)
            mvarsCancel = Value
        End Set
    End Property

    ''' <summary>
    ''' Resets the result to "Cancel" so a form reused after an earlier OK still reports
    ''' cancellation.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        mvarsCancel = "Cancel"
        Me.Close()
    End Sub

    Private Sub cmdFileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dlgOpen As New OpenFileDialog

        dlgOpen.InitialDirectory = "c:\"
        dlgOpen.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        dlgOpen.FilterIndex = 2
        dlgOpen.RestoreDirectory = True


    End Sub


    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        ' Rejects both the "Select" entry (value "0") and an empty value. The load handler
        ' preselects {CR}{LF}, so this only triggers if the user picks "Select".
        If cboRowDelimiter.SelectedValue = "" Or cboRowDelimiter.SelectedValue = "0" Then
            MsgBox("Row delimiter is mandatary !")
            cboRowDelimiter.Focus()
            Exit Sub
        End If

        ' The "Other" entry carries an empty value, so it passes only when txtOther has text;
        ' "Select" is always rejected.
        If (cboColumnDelmiter.SelectedValue = "" And txtOther.Text = "") Or cboColumnDelmiter.SelectedValue = "0" Then
            MsgBox("Column delimiter is mandatary !")
            cboColumnDelmiter.Focus()
            Exit Sub
        End If
        mvarsRowDelimiter = cboRowDelimiter.SelectedValue

        ' These checkboxes only ever set their fields and never clear them, so an unchecked box
        ' leaves the earlier value in place.
        If chcFirstRow.Checked = True Then
            mvarsFirstRow = 1
        End If
        If chcFirstColumn.Checked = True Then
            mvarFirstColumnAsRowName = True
        End If
        ' The numeric box's text is converted implicitly to Integer, so "3" gives 3.
        mvarSkipRows = Me.NupSkipRows.Text
        ' An empty value means "Other" was chosen, and the check above guarantees txtOther is not
        ' empty here.
        If cboColumnDelmiter.SelectedValue = "" Then
            mvarsColumnDelmiter = txtOther.Text
        Else
            mvarsColumnDelmiter = cboColumnDelmiter.SelectedValue
        End If


        mvarsCancel = "Ok"
        Me.Close()

    End Sub

    Private Sub frmImportFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dvProductLine As Collections.ArrayList
        Dim dvRowDelimiter As Collections.ArrayList
        Dim dvColDelimiter As Collections.ArrayList

        dvProductLine = New Collections.ArrayList
        With dvProductLine
            .Add(New clsCombo("Select", "0"))
            .Add(New clsCombo("User XML", "1"))
            .Add(New clsCombo("Text File", "2"))
        End With

        dvRowDelimiter = New Collections.ArrayList
        With dvRowDelimiter
            .Add(New clsCombo("Select", "0"))
            ' ShortName holds the actual delimiter characters, so SelectedValue can be copied
            ' straight into the result fields.
            .Add(New clsCombo("{CR}{LF}", ControlChars.CrLf))
            .Add(New clsCombo("{CR}", ControlChars.Cr))
            .Add(New clsCombo("{LF}", ControlChars.Lf))
            .Add(New clsCombo("Semicolon", ";"))
            .Add(New clsCombo("Comma", ","))
            .Add(New clsCombo("Tab", ControlChars.Tab))
        End With

        With Me.cboRowDelimiter
            .DataSource = dvRowDelimiter
            .DisplayMember = "LongName"
            .ValueMember = "ShortName"
        End With


        ' Index 1 is {CR}{LF}, which makes it the preselected row delimiter.
        Me.cboRowDelimiter.SelectedIndex = 1

        dvColDelimiter = New Collections.ArrayList
        With dvColDelimiter
            .Add(New clsCombo("Select", "0"))
            .Add(New clsCombo("Semicolon", ";"))
            .Add(New clsCombo("Comma", ","))
            .Add(New clsCombo("Tab", ControlChars.Tab))
            ' An empty ShortName signals that a custom delimiter is typed into txtOther.
            .Add(New clsCombo("Other", ""))
        End With

        With Me.cboColumnDelmiter
            .DataSource = dvColDelimiter
            .DisplayMember = "LongName"
            .ValueMember = "ShortName"
        End With


    End Sub

    Private Sub cboColumnDelmiter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColumnDelmiter.SelectedIndexChanged
        Dim sShortName As String
        Dim clsCom As New clsCombo("", "")

        clsCom = CType(cboColumnDelmiter.SelectedItem, clsCombo)
        sShortName = clsCom.ShortName


        ' Only "Other" enables the free-text box. Any other choice clears and disables it, so
        ' leftover text cannot become the delimiter.
        If sShortName = "" Then
            txtOther.Enabled = True
        Else
            txtOther.Text = ""
            txtOther.Enabled = False
        End If

    End Sub
End Class
