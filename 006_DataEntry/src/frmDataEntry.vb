Imports System.IO
Imports System.Xml

''' <summary>
''' The data-entry grid (menu mode 1). Column 0 holds the row (isolate) names and the other columns
''' the values; the coded types hold one code column. The main window's Function menu calls the
''' public members, which act on the grid's current cell; Save and Save as write the program's
''' data file.
''' </summary>
Public Class frmDataEntry
    Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/DATAENTRY/"
    ''' <summary>
    ''' A data file with every node the readers look for and nothing in them.
    ''' </summary>
    Const EmptyDataFile As String = "<DATA><PARAMETRS><DATATYPE/><ROWS/><COLUMNS/><VALIDDATA>0</VALIDDATA>" &
        "<MINVALUE/><MAXVALUE/><DIFFERENTIALSETFILEPATH/></PARAMETRS><DECODEPARAMETRS><DECODEPARAMETR>" &
        "<CUTOFFVALUE/></DECODEPARAMETR></DECODEPARAMETRS><COLOMNNAME/><DATAENTRY/><DATADECODE/><CONVERT/>" &
        "<MATRIX/><COMMENT/></DATA>"
    Private mvarWizard As clsWizard
    Private dtData As DataTable
    Private oCommonFunction As New clsCommonFunction
    Private oMessages As clsMessages = clsMessages.getInstance

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property WizardClass() As clsWizard
        Get
            Return mvarWizard
        End Get
        Friend Set(ByVal value As clsWizard)
            mvarWizard = value
        End Set
    End Property

    Private Sub frmDataEntry_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Maximized
        Text = mvarWizard.FilePath
        GoReset()
    End Sub

    Private Function getMessage(ByVal sKey As String, ByVal sDefault As String) As String
        Return oMessages.getMessageDescription(XmlMessagesNode & sKey, sDefault)
    End Function

#Region " Grid "

    ''' <summary>
    ''' Back to the data as last loaded or saved: the file's DATAENTRY rows, or for a new file
    ''' the wizard's number of rows, named 1 to n and empty.
    ''' </summary>
    Public Sub GoReset()
        Dim i As Integer
        dtData = New DataTable
        addColumn(dtData, getMessage("M200500", "Name"))
        If mvarWizard.IsCoded Then
            addColumn(dtData, oCommonFunction.setDataType(mvarWizard.DataType))
        Else
            For Each sName As String In mvarWizard.ColumnNames
                addColumn(dtData, sName)
            Next
        End If
        If File.Exists(mvarWizard.FilePath) Then
            For Each sRow As String In oCommonFunction.getDataEntry(mvarWizard.FilePath).Split(ControlChars.Cr)
                If sRow.Trim <> "" Then dtData.Rows.Add(sRow.Trim.Split(","c).Take(dtData.Columns.Count).ToArray)
            Next
        Else
            For i = 1 To mvarWizard.Rows
                AddRow()
            Next
        End If
        setGrid()
    End Sub

    Private Sub setGrid()
        dtData.DefaultView.AllowNew = False
        grdData.DataSource = Nothing
        grdData.DataSource = dtData.DefaultView
    End Sub

    ''' <summary>
    ''' New cells start empty. A name the table already has gets the column's number added.
    ''' </summary>
    Private Function addColumn(ByVal dt As DataTable, ByVal sName As String) As DataColumn
        If dt.Columns.Contains(sName) Then sName = sName & "_" & dt.Columns.Count
        Dim oColumn As New DataColumn(sName) With {.DefaultValue = ""}
        dt.Columns.Add(oColumn)
        Return oColumn
    End Function

    Private ReadOnly Property CurrentRow() As Integer
        Get
            Return Math.Max(0, Math.Min(grdData.CurrentCell.RowNumber, dtData.Rows.Count - 1))
        End Get
    End Property

    Private ReadOnly Property CurrentColumn() As Integer
        Get
            Return grdData.CurrentCell.ColumnNumber
        End Get
    End Property

    ''' <summary>
    ''' A cell that holds a value the data type does not allow; empty cells are missing data.
    ''' </summary>
    Private Function isInvalid(ByVal sValue As String) As Boolean
        Return sValue <> "" AndAlso Not mvarWizard.IsValidValue(sValue)
    End Function

    ''' <summary>
    ''' Moves to the first value cell after the current one, row by row and round to the start,
    ''' for which bMatch holds; False when there is none.
    ''' </summary>
    Private Function goToCell(ByVal bMatch As Func(Of String, Boolean)) As Boolean
        Dim iColumns As Integer = dtData.Columns.Count - 1
        Dim iCells As Integer = dtData.Rows.Count * iColumns
        Dim iStart As Integer = CurrentRow * iColumns + CurrentColumn - 1
        Dim k, iCell As Integer
        For k = 1 To iCells
            iCell = (iStart + k + iCells) Mod iCells
            If bMatch(CStr(dtData.Rows(iCell \ iColumns)(iCell Mod iColumns + 1))) Then
                grdData.CurrentCell = New DataGridCell(iCell \ iColumns, iCell Mod iColumns + 1)
                Return True
            End If
        Next
        Return False
    End Function

#End Region

#Region " Function menu "

    Public Sub AddRow()
        dtData.Rows.Add(CStr(dtData.Rows.Count + 1))
    End Sub

    Public Sub InsertRow()
        Dim oRow As DataRow = dtData.NewRow
        oRow(0) = CStr(dtData.Rows.Count + 1)
        dtData.Rows.InsertAt(oRow, CurrentRow)
    End Sub

    Public Sub DelRow()
        If dtData.Rows.Count > 0 Then dtData.Rows.RemoveAt(CurrentRow)
    End Sub

    Public Sub AddCol()
        addColumn(dtData, CStr(dtData.Columns.Count))
        setGrid()
    End Sub

    Public Sub InsertCol()
        addColumn(dtData, CStr(dtData.Columns.Count)).SetOrdinal(Math.Max(1, CurrentColumn))
        setGrid()
    End Sub

    Public Sub DelCol()
        Dim iColumn As Integer = CurrentColumn
        If iColumn < 1 Then Exit Sub
        grdData.CurrentCell = New DataGridCell(CurrentRow, iColumn - 1)
        dtData.Columns.RemoveAt(iColumn)
        setGrid()
    End Sub

    Public Sub RenameRowNameInGrid()
        Dim sName As String = InputBox(getMessage("M200510", "Name"), Text, CStr(dtData.Rows(CurrentRow)(0)))
        If sName <> "" Then dtData.Rows(CurrentRow)(0) = sName
    End Sub

    Public Sub RenameColumnNameInGrid()
        If CurrentColumn < 1 Then Exit Sub
        Dim sName As String = InputBox(getMessage("M200510", "Name"), Text, dtData.Columns(CurrentColumn).ColumnName)
        If sName = "" OrElse dtData.Columns.Contains(sName) Then Exit Sub
        dtData.Columns(CurrentColumn).ColumnName = sName
        setGrid()
    End Sub

    ''' <summary>
    ''' Rows become columns: the row names are the new column names and the column names the new
    ''' row names.
    ''' </summary>
    Public Sub Transposition()
        Dim i, j As Integer
        Dim dtNew As New DataTable
        addColumn(dtNew, dtData.Columns(0).ColumnName)
        For Each oRow As DataRow In dtData.Rows
            addColumn(dtNew, CStr(oRow(0)))
        Next
        For j = 1 To dtData.Columns.Count - 1
            Dim arrValues(dtData.Rows.Count) As Object
            arrValues(0) = dtData.Columns(j).ColumnName
            For i = 0 To dtData.Rows.Count - 1
                arrValues(i + 1) = dtData.Rows(i)(j)
            Next
            dtNew.Rows.Add(arrValues)
        Next
        dtData = dtNew
        setGrid()
    End Sub

    Public Sub ZeroOneTranformation()
        For Each oRow As DataRow In dtData.Rows
            For j As Integer = 1 To dtData.Columns.Count - 1
                If CStr(oRow(j)) = "0" Then
                    oRow(j) = "1"
                ElseIf CStr(oRow(j)) = "1" Then
                    oRow(j) = "0"
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Replaces every value cell that equals sFindWhat, in the current column only when
    ''' bAllColumn_Row is set without bAllData; without bAllowReplace it moves to the next such
    ''' cell instead.
    ''' </summary>
    Public Sub CorrectionMissingData(ByVal bAllColumn_Row As Boolean, ByVal bAllData As Boolean, ByVal bAllowReplace As Boolean,
                                     ByVal sFindWhat As String, ByVal sReplaceWhat As String)
        Dim iCount As Integer
        If Not bAllowReplace Then
            If Not goToCell(Function(s) s = sFindWhat) Then MsgBox(getMessage("M200520", "Not found."), MsgBoxStyle.Information, Text)
            Exit Sub
        End If
        For Each oRow As DataRow In dtData.Rows
            For j As Integer = 1 To dtData.Columns.Count - 1
                If CStr(oRow(j)) = sFindWhat AndAlso (Not bAllColumn_Row OrElse bAllData OrElse j = CurrentColumn) Then
                    oRow(j) = sReplaceWhat
                    iCount += 1
                End If
            Next
        Next
        MsgBox(getMessage("M200530", "Replaced cells: ") & iCount, MsgBoxStyle.Information, Text)
    End Sub

    Public Sub FillEmptyCellDataGrid(ByVal sValue As String)
        For Each oRow As DataRow In dtData.Rows
            For j As Integer = 1 To dtData.Columns.Count - 1
                If CStr(oRow(j)) = "" Then oRow(j) = sValue
            Next
        Next
    End Sub

    ''' <summary>
    ''' Deletes the rows that hold an empty cell.
    ''' </summary>
    Public Sub DelMissingDataRow()
        For Each oRow As DataRow In dtData.Rows.Cast(Of DataRow).ToArray
            If oRow.ItemArray.Skip(1).Any(Function(x) CStr(x) = "") Then dtData.Rows.Remove(oRow)
        Next
    End Sub

    ''' <summary>
    ''' Deletes the value columns that hold an empty cell.
    ''' </summary>
    Public Sub DelMissingDataCol()
        For j As Integer = dtData.Columns.Count - 1 To 1 Step -1
            If dtData.Rows.Cast(Of DataRow).Any(Function(r) CStr(r(j)) = "") Then dtData.Columns.RemoveAt(j)
        Next
        setGrid()
    End Sub

    ''' <summary>
    ''' Deletes the rows that hold a code the data type does not allow.
    ''' </summary>
    Public Sub DeleteRowInGrid()
        For Each oRow As DataRow In dtData.Rows.Cast(Of DataRow).ToArray
            If oRow.ItemArray.Skip(1).Any(Function(x) isInvalid(CStr(x))) Then dtData.Rows.Remove(oRow)
        Next
    End Sub

    Public Sub FindInvalidCell()
        If Not goToCell(AddressOf isInvalid) Then MsgBox(getMessage("M200540", "No invalid cell."), MsgBoxStyle.Information, Text)
    End Sub

    Public Sub ListInvalidCell()
        Dim sb As New System.Text.StringBuilder
        For Each oRow As DataRow In dtData.Rows
            For j As Integer = 1 To dtData.Columns.Count - 1
                If isInvalid(CStr(oRow(j))) Then sb.Append(oRow(0)).Append(", ").Append(dtData.Columns(j).ColumnName).Append(": ").Append(oRow(j)).Append(vbCrLf)
            Next
        Next
        If sb.Length = 0 Then
            MsgBox(getMessage("M200540", "No invalid cell."), MsgBoxStyle.Information, Text)
        Else
            Dim oMsgBox As New frmMsgBox
            oMsgBox.Text = Text
            oMsgBox.txtMsgBox.Text = sb.ToString
            oMsgBox.ShowDialog()
        End If
    End Sub

    Public Sub DataEntryExcel()
        Dim oExcel As New clsExcel
        Dim oExcelApp As Object = CreateObject("Excel.Application")
        Dim oWorkBook As Object = oExcelApp.Workbooks.Add
        oExcel.setDataGridToExcel(grdData, 5, 1, oWorkBook.Worksheets(1), Path.GetFileNameWithoutExtension(mvarWizard.FilePath))
        oExcelApp.Visible = True
        oExcelApp = Nothing
    End Sub

#End Region

#Region " Save "

    ''' <summary>
    ''' "Save" writes the current file, "SaveAs" the file sName, given with or without its folder
    ''' and extension (the current file's folder and the type of data's .vat or .rat).
    ''' </summary>
    Public Sub SetDataExportVAT(ByVal sName As String, ByVal nType As Integer, ByVal sMode As String)
        Dim sFilePath As String = mvarWizard.FilePath
        If sMode = "SaveAs" Then
            sFilePath = Path.Combine(Path.GetDirectoryName(mvarWizard.FilePath), sName)
            If Not sFilePath.EndsWith(clsWizard.FileExtension) Then sFilePath &= clsWizard.FileExtension
        End If
        writeDataFile(sFilePath)
        mvarWizard.FilePath = sFilePath
        Text = sFilePath
    End Sub

    ''' <summary>
    ''' The settings and the grid's rows; the derived DATADECODE, CONVERT and MATRIX nodes keep what
    ''' the current file holds.
    ''' </summary>
    Private Sub writeDataFile(ByVal sFilePath As String)
        Dim xmlDoc As New XmlDocument
        Dim xmlOld As New XmlDocument
        xmlDoc.LoadXml(EmptyDataFile)
        If File.Exists(mvarWizard.FilePath) Then
            xmlOld.Load(mvarWizard.FilePath)
            For Each sNode As String In {"DATA/DATADECODE", "DATA/CONVERT", "DATA/MATRIX"}
                If xmlOld.SelectSingleNode(sNode) IsNot Nothing Then xmlDoc.SelectSingleNode(sNode).InnerText = xmlOld.SelectSingleNode(sNode).InnerText
            Next
        End If
        With mvarWizard
            .Rows = dtData.Rows.Count
            If Not .IsCoded Then .ColumnNames = dtData.Columns.Cast(Of DataColumn).Skip(1).Select(Function(c) c.ColumnName).ToArray
            xmlDoc.SelectSingleNode("DATA/PARAMETRS/DATATYPE").InnerText = .DataType
            xmlDoc.SelectSingleNode("DATA/PARAMETRS/ROWS").InnerText = .Rows
            xmlDoc.SelectSingleNode("DATA/PARAMETRS/COLUMNS").InnerText = .ColumnNames.Length
            xmlDoc.SelectSingleNode("DATA/PARAMETRS/MINVALUE").InnerText = .MinValue
            xmlDoc.SelectSingleNode("DATA/PARAMETRS/MAXVALUE").InnerText = .MaxValue
            xmlDoc.SelectSingleNode("DATA/PARAMETRS/DIFFERENTIALSETFILEPATH").InnerText = .DifferentialSetFilePath
            xmlDoc.SelectSingleNode("DATA/DECODEPARAMETRS/DECODEPARAMETR/CUTOFFVALUE").InnerText = .CutOffValue
            xmlDoc.SelectSingleNode("DATA/COLOMNNAME").InnerText = "," & String.Join(",", .ColumnNames)
            xmlDoc.SelectSingleNode("DATA/COMMENT").InnerText = .Comment
        End With
        xmlDoc.SelectSingleNode("DATA/DATAENTRY").InnerText = String.Join(vbCrLf, dtData.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
        xmlDoc.Save(sFilePath)
    End Sub

    ''' <summary>
    ''' Delimited text: nSkipRows empty rows, the column names when nFirstRowHasColName is 1, then
    ''' the rows.
    ''' </summary>
    Public Sub SetDataExportTXT(ByVal sName As String, ByVal sRowDelimiter As String, ByVal sColumnDelimiter As String,
                                ByVal nSkipRows As Integer, ByVal nFirstRowHasColName As Integer, ByVal sMode As String)
        Dim sb As New System.Text.StringBuilder
        Dim oIOFiles As New Common.cIOFiles.clsIOFiles(sName)
        For i As Integer = 1 To nSkipRows
            sb.Append(sRowDelimiter)
        Next
        If nFirstRowHasColName = 1 Then sb.Append(String.Join(sColumnDelimiter, dtData.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))).Append(sRowDelimiter)
        For Each oRow As DataRow In dtData.Rows
            sb.Append(String.Join(sColumnDelimiter, oRow.ItemArray)).Append(sRowDelimiter)
        Next
        oIOFiles.Xml = sb.ToString
        oIOFiles.WriteFile()
    End Sub

#End Region

End Class
