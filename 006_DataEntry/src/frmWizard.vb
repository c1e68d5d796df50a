Imports System.IO
Imports System.Xml
Imports Common.clsCommonFunction

''' <summary>
''' The Data Entry Wizard (menu mode 7): new data, described by its type, size or differential
''' set, limits, comment and file name, or a data file opened. Finish opens frmDataEntry on it in
''' the main window, sets the main menu to data entry for its type and closes the wizard.
''' </summary>
Public Class frmWizard
    ''' <summary>
    ''' refuse appends the message key to this prefix. For example, "M200570" is looked up as
    ''' "MESSAGES/FORMSMESSAGES/DATAENTRY/M200570", with the given English text as the fallback.
    ''' </summary>
    Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/DATAENTRY/"
    ''' <summary>
    ''' VAT's clsCommon: the folder of the differential sets.
    ''' </summary>
    Public oCommon As Object
    Private oCommonFunction As New clsCommonFunction
    Private oMessages As clsMessages = clsMessages.getInstance

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmWizard_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim arrTypes As New ArrayList
        ' The loop adds one item per eDataType value from Regular to ReverseOctal, so it assumes
        ' those values are consecutive integers. The display text comes from setDataType, and the
        ' value is the number as a string.
        For iType As Integer = eDataType.Regular To eDataType.ReverseOctal
            arrTypes.Add(New clsCombo(oCommonFunction.setDataType(iType), CStr(iType)))
        Next
        With cboDataType
            .DataSource = arrTypes
            .DisplayMember = "LongName"
            .ValueMember = "ShortName"
            ' Binary is the default. The value is given as a string because the ValueMember values
            ' are strings.
            .SelectedValue = CStr(eDataType.Binary)
        End With
        ' oCommon is used late-bound, so it must be assigned before the form loads.
        If Directory.Exists(oCommon.DifferentialSetFilePath) Then
            ' Only bare file names are listed. getNewData joins the chosen name back onto the same
            ' folder.
            cboDifferentialSet.Items.AddRange(Directory.GetFiles(oCommon.DifferentialSetFilePath).Select(Function(s) Path.GetFileName(s)).ToArray)
        End If
        lblExtension.Text = clsWizard.FileExtension
        ' Setting this raises CheckedChanged if it changes the value, which applies the enable
        ' rules in rdoNew_CheckedChanged.
        rdoNew.Checked = True
    End Sub

    ''' <summary>
    ''' One handler serves three events and recomputes every Enabled state, so the order of the
    ''' user's changes does not matter.
    ''' </summary>
    Private Sub rdoNew_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdoNew.CheckedChanged, cboDataType.SelectedIndexChanged, chkDifferentialSet.CheckedChanged
        grpNew.Enabled = rdoNew.Checked
        txtOpenFile.Enabled = Not rdoNew.Checked
        cmdOpenFile.Enabled = Not rdoNew.Checked
        ' With a differential set chosen, the columns come from the set's file instead of this
        ' box.
        txtColumns.Enabled = Not chkDifferentialSet.Checked
        cboDifferentialSet.Enabled = chkDifferentialSet.Checked
        ' Limits and cut-off belong to Regular data.
        Dim bRegular As Boolean = CStr(cboDataType.SelectedValue) = CStr(eDataType.Regular)
        txtMinValue.Enabled = bRegular
        txtMaxValue.Enabled = bRegular
        txtCutOffValue.Enabled = bRegular
    End Sub

    ''' <summary>
    ''' The folder of the data files: Config FILEPATH, else Files beside the program.
    ''' </summary>
    Private Function getDataFolder() As String
        Dim sFolder As String = New Config.clsConfig("").FilePath
        If sFolder.Trim = "" Then sFolder = Path.Combine(Application.StartupPath, "Files")
        Return sFolder
    End Function

    Private Sub cmdOpenFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOpenFile.Click
        Dim dlgOpen As New OpenFileDialog
        With dlgOpen
            .InitialDirectory = getDataFolder()
            .Filter = "*" & clsWizard.FileExtension & "|*" & clsWizard.FileExtension
            If .ShowDialog() = DialogResult.OK Then txtOpenFile.Text = .FileName
        End With
    End Sub

    ''' <summary>
    ''' refuse always returns False, so a check can show the message, focus the control and fail
    ''' validation with a single Return refuse(...).
    ''' </summary>
    Private Function refuse(ByVal sKey As String, ByVal sDefault As String, ByVal oControl As Control) As Boolean
        MsgBox(oMessages.getMessageDescription(XmlMessagesNode & sKey, sDefault), MsgBoxStyle.Critical, Text)
        oControl.Focus()
        Return False
    End Function

    ''' <summary>
    ''' The new data's settings, or a message when a value is missing or not a number.
    ''' </summary>
    Private Function getNewData(ByVal oWizard As clsWizard) As Boolean
        Dim i As Integer
        Dim xmlDoc As New XmlDocument
        ' The checks run in this order: rows, then the set or the column count, then the limits,
        ' then the file name. The first failure stops the method with focus on its control, and
        ' oWizard is only partly filled at that point.
        If Not clsWizard.IsCount(txtRows.Text) Then Return refuse("M200570", "Rows must be a number !", txtRows)
        If chkDifferentialSet.Checked Then
            If cboDifferentialSet.SelectedIndex < 0 Then Return refuse("M200580", "Choose a differential set !", cboDifferentialSet)
            oWizard.DifferentialSetFilePath = Path.Combine(oCommon.DifferentialSetFilePath, cboDifferentialSet.Text)
            xmlDoc.Load(oWizard.DifferentialSetFilePath)
            ' There is one column per child of PARAMETERS/COLUMNS, named by the text of that
            ' child's NAME element.
            oWizard.ColumnNames = xmlDoc.SelectSingleNode("PARAMETERS/COLUMNS").ChildNodes.Cast(Of XmlNode).Select(Function(x) x.Item("NAME").InnerText).ToArray
        Else
            If Not clsWizard.IsCount(txtColumns.Text) Then Return refuse("M200590", "Columns must be a number !", txtColumns)
            ' An upper bound of n - 1 gives n elements, named by position. For example, 3 columns
            ' gives {"1", "2", "3"}.
            oWizard.ColumnNames = New String(CInt(txtColumns.Text) - 1) {}
            For i = 1 To oWizard.ColumnNames.Length
                oWizard.ColumnNames(i - 1) = CStr(i)
            Next
        End If
        For Each txtValue As TextBox In {txtMinValue, txtMaxValue, txtCutOffValue}
            ' Empty limits are allowed. Disabled boxes, which means every type except Regular, are
            ' skipped.
            If txtValue.Enabled AndAlso txtValue.Text <> "" AndAlso Not IsNumeric(txtValue.Text) Then Return refuse("M200600", "The value must be a number !", txtValue)
        Next
        If txtFileName.Text.Trim = "" Then Return refuse("M200560", "File name is mandatory !", txtFileName)
        With oWizard
            .DataType = CInt(cboDataType.SelectedValue)
            .Rows = CInt(txtRows.Text)
            ' The limits are copied only for Regular data. Otherwise they keep whatever clsWizard
            ' holds by default.
            If txtMinValue.Enabled Then
                .MinValue = txtMinValue.Text
                .MaxValue = txtMaxValue.Text
                .CutOffValue = txtCutOffValue.Text
            End If
            .Comment = txtComment.Text
            ' The extension is always appended and the file always goes into the data folder. A
            ' name typed with its own folder or extension is not recognised as one.
            .FilePath = Path.Combine(getDataFolder(), txtFileName.Text.Trim & clsWizard.FileExtension)
        End With
        Return True
    End Function

    Private Sub cmdFinish_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFinish.Click
        Dim oWizard As New clsWizard
        If rdoNew.Checked Then
            If Not getNewData(oWizard) Then Exit Sub
        Else
            ' When a file is opened, it must exist, and Read then fills oWizard, including
            ' DataType, in place of getNewData.
            If Not File.Exists(txtOpenFile.Text) Then
                refuse("M200610", "File not found !", txtOpenFile)
                Exit Sub
            End If
            oWizard.Read(txtOpenFile.Text)
        End If
        Dim oForm As New frmDataEntry
        ' The main menu is switched using DataType from whichever branch filled oWizard. MdiParent
        ' must be set, since both this call and the new form use it.
        oCommonFunction.setMainMenu(MdiParent.Menu, eMainMenu.DataEntry, MdiParent, oWizard.DataType)
        With oForm
            ' WizardClass is assigned before Show, so frmDataEntry already has the data when it
            ' loads.
            .WizardClass = oWizard
            .MdiParent = MdiParent
            .ControlBox = False
            .Show()
        End With
        Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
End Class
