' Shared helpers for the data-entry and analysis forms. They read fields from the program's XML
' data files (DATA/PARAMETRS, DATAENTRY, DATADECODE, MATRIX, COLOMNNAME), check that files agree
' in columns and matrix shape before queuing them to run, fill list boxes from a folder, build
' grid columns, set up the shared main menu for each form and data type, and convert octal codes
' to and from their reversed form. Texts come from the clsMessages instance in oMessages, which
' several methods reset to clsMessages.getInstance before use. The file check runs from
' SetFilesList through getColomnsAndNameForAllFiles, or its Matrix variant, to SetFileProperty,
' which records each accepted file in a hashtable keyed by its name.
Imports System.Drawing
Imports System.Drawing.Font
Imports System.Windows.Forms
Imports System.Math
Imports System.IO
Imports Common.cIOFiles

Public Class clsCommonFunction
    ''' <summary>
    ''' Message-store path prefix for this class's own messages. A message key such as M105100 is
    ''' appended to it.
    ''' </summary>
    Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/CLSCOMMONFUNCTION/"
    ''' <summary>
    ''' Message-store path prefix for the main-menu captions set in setMainMenuText.
    ''' </summary>
    Const XmlMessagesNodeMainMenu As String = "MESSAGES/FORMSMESSAGES/FRMMAIN/"
    ''' <summary>
    ''' Starts as an instance of its own, but setDataType, setMainMenuText, setMainMenu1,
    ''' SetFilesList and getDataCode replace it with clsMessages.getInstance. Methods that use it
    ''' without resetting it (ExitFromApplication, the file-comparison methods,
    ''' ZeroOneTranformation) see whichever instance the last of those calls left.
    ''' </summary>
    Private oMessages As New clsMessages
    ''' <summary>
    ''' The numbers match the DATATYPE value stored in a data file. getColomnsCount, getColomnName
    ''' and setMainMenu1 compare against them, so renumbering a member changes how existing files
    ''' are read.
    ''' </summary>
    Public Enum eDataType
        Regular = 1
        Binary = 2
        Octal = 3
        Hexadecimal = 4
        BinaryDecimal = 5
        NDecimal = 6
        ReverseOctal = 7
    End Enum
    ''' <summary>
    ''' Selects which form setMainMenu1 configures the menu for. Each value picks one Select Case
    ''' branch there.
    ''' </summary>
    Public Enum eMainMenu
        DataEntry = 1
        DataTransformation = 2
        DescriptiveAnalysis = 3
        DiversityAnalysis = 4
        Supplement = 5
        MainMenu = 6
        DataEntryWizard = 7
    End Enum
    ''' <summary>
    ''' Moves the pages from index iTo to the last one out of the control and into oCol, keyed by
    ''' page name. It walks backwards so that removing a page does not shift the index of a page
    ''' still to be visited. As a result the last page is added to the collection first. A duplicate
    ''' page name makes Collection.Add throw. An iTo above the last index moves nothing.
    ''' </summary>
    Public Sub setTabCollection(ByVal obj As TabControl, ByVal oCol As Collection, ByVal iTo As Integer)
        Dim I As Integer
        With obj
            For I = .TabPages.Count - 1 To iTo Step -1
                oCol.Add(.TabPages(I), .TabPages(I).Name)
                .TabPages.Remove(.TabPages(I))
            Next
        End With
    End Sub
    ''' <summary>
    ''' Empties the tab control. It removes pages from the end so that each index it visits is still
    ''' valid.
    ''' </summary>
    Public Sub setRemoveTabPages(ByVal objTab As TabControl)
        Dim i As Integer
        With objTab.TabPages
            For i = .Count - 1 To 0 Step -1
                .Remove(.Item(i))
            Next
        End With
    End Sub
    ''' <summary>
    ''' Builds the reversed code one character at a time through getReverseCodeFromOctalCode.
    ''' Example: "13" gives "46". A character that is not an octal digit maps to "" and so
    ''' disappears from the result, which means the output can be shorter than the input.
    ''' </summary>
    Public Function getReverseOctalCode(ByVal OctalCode As String) As String
        Dim i As Integer
        Dim ReverseOctalCode As New System.Text.StringBuilder
        For i = 0 To OctalCode.Length - 1
            ReverseOctalCode.Append(getReverseCodeFromOctalCode(OctalCode.Substring(i, 1)))
        Next
        Return ReverseOctalCode.ToString
    End Function

    ''' <summary>
    ''' The inverse of getReverseOctalCode. The digit table is its own inverse, so "46" returns
    ''' "13". Characters that are not digits 0 to 7 are dropped.
    ''' </summary>
    Public Function getOctalCode(ByVal ReverseOctalCode As String) As String
        Dim i As Integer
        Dim OctalCode As New System.Text.StringBuilder
        For i = 0 To ReverseOctalCode.Length - 1
            OctalCode.Append(getOctalCodeFromReverseCode(ReverseOctalCode.Substring(i, 1)))
        Next
        Return OctalCode.ToString
    End Function

    ''' <summary>
    ''' Maps each octal digit to the digit whose three bits are in reverse order. For example 1
    ''' (001) becomes 4 (100), and 3 (011) becomes 6 (110). Digits 0, 2, 5 and 7 are symmetric and
    ''' map to themselves. Any other input returns "".
    ''' </summary>
    Private Function getReverseCodeFromOctalCode(ByVal OctalCode As String) As String
        Dim ReverseOctalCode As String = ""
        Select Case OctalCode
            Case "0"
                ReverseOctalCode = "0"
            Case "1"
                ReverseOctalCode = "4"
            Case "2"
                ReverseOctalCode = "2"
            Case "3"
                ReverseOctalCode = "6"
            Case "4"
                ReverseOctalCode = "1"
            Case "5"
                ReverseOctalCode = "5"
            Case "6"
                ReverseOctalCode = "3"
            Case "7"
                ReverseOctalCode = "7"
        End Select
        Return ReverseOctalCode
    End Function

    ''' <summary>
    ''' Has the same table as getReverseCodeFromOctalCode, because reversing three bits twice
    ''' restores the original digit. The two tables must stay identical.
    ''' </summary>
    Private Function getOctalCodeFromReverseCode(ByVal ReverseOctalCode As String) As String
        Dim OctalCode As String = ""
        Select Case ReverseOctalCode
            Case "0"
                OctalCode = "0"
            Case "1"
                OctalCode = "4"
            Case "2"
                OctalCode = "2"
            Case "3"
                OctalCode = "6"
            Case "4"
                OctalCode = "1"
            Case "5"
                OctalCode = "5"
            Case "6"
                OctalCode = "3"
            Case "7"
                OctalCode = "7"
        End Select
        Return OctalCode
    End Function

    ''' <summary>
    ''' Returns the display label for a numeric data-type code passed as a string. Select Case
    ''' converts the string to compare it with the enum values, so "4" yields the Hexadecimal label.
    ''' A number with no matching case returns "". A string that is not numeric fails the
    ''' conversion.
    ''' </summary>
    Public Function setDataType(ByVal sDataType As String) As String
        Dim sText As String = ""
        Const XmlMessagesNodeDataEntry As String = "MESSAGES/FORMSMESSAGES/DATAENTRY/"
        ' Replaces the field with the shared message instance before the lookups below.
        oMessages = clsMessages.getInstance()
        With oMessages
            ' Each case reads its label from the data-entry message node by key. The second
            ' argument is the English text paired with that key.
            Select Case sDataType
                Case eDataType.Regular
                    sText = .getMessageDescription(XmlMessagesNodeDataEntry & "M200430", "Regular")
                Case eDataType.Binary
                    sText = .getMessageDescription(XmlMessagesNodeDataEntry & "M200440", "Binary")
                Case eDataType.ReverseOctal
                    sText = .getMessageDescription(XmlMessagesNodeDataEntry & "M200445", "ReverseOctal")
                Case eDataType.Octal
                    sText = .getMessageDescription(XmlMessagesNodeDataEntry & "M200450", "Octal")
                Case eDataType.Hexadecimal
                    sText = .getMessageDescription(XmlMessagesNodeDataEntry & "M200460", "Hexadecimal")
                Case eDataType.BinaryDecimal
                    sText = .getMessageDescription(XmlMessagesNodeDataEntry & "M200470", "Binary Decimal")
                Case eDataType.NDecimal
                    sText = .getMessageDescription(XmlMessagesNodeDataEntry & "M200480", "N-Decimal")
            End Select
        End With
        Return sText
    End Function

    ''' <summary>
    ''' Appends the grid's table as tab-separated text to FileName: a blank line, indexName, a
    ''' header row and then one line per row. DataSource is late-bound and must expose a table
    ''' member, as a DataView does. With no data source only two line breaks are appended.
    ''' </summary>
    Public Sub writeToFileValuesFromDataGrid(ByVal datagrid As System.Windows.Forms.DataGrid, ByVal indexName As String, ByVal FileName As String)
        Dim objIO As New cIOFiles.clsIOFiles(FileName)
        Dim strXml As New System.Text.StringBuilder
        With strXml
            .Append(vbCrLf)
            If Not datagrid.DataSource Is Nothing Then
                .Append(indexName).Append(vbCrLf)
                .Append(vbCrLf)
                ' Column 0 gets an empty header cell, a single tab, because it holds the row
                ' labels. Every other header is followed by a tab, so each header line ends with a
                ' trailing tab.
                Dim iUbound As Integer = datagrid.DataSource.table.columns.count - 1
                Dim i, j As Integer
                Dim sValue As String
                For i = 0 To iUbound
                    If i = 0 Then
                        .Append(vbTab)
                    Else
                        .Append(datagrid.DataSource.table.columns.Item(i).ToString).Append(vbTab)
                    End If
                Next
                .Append(vbCrLf)
                iUbound = datagrid.DataSource.table.rows.count - 1
                ' Every cell of every row is written, including column 0, each followed by a tab.
                For i = 0 To iUbound
                    For j = 0 To datagrid.DataSource.table.columns.count - 1
                        ' A cell the grid cannot return, for example a DBNull that cannot be
                        ' assigned to the string, is written as an empty field, so the export
                        ' keeps going instead of stopping at that row.
                        Try
                            sValue = datagrid.Item(i, j)
                        Catch e As Exception
                            sValue = ""
                        End Try
                        .Append(sValue).Append(vbTab)
                    Next
                    .Append(vbCrLf)
                Next
            End If
        End With
        strXml.Append(vbCrLf)
        ' clsIOFiles takes the text through its Xml property and then appends it, so earlier
        ' exports to the same file are kept.
        objIO.Xml = strXml.ToString
        objIO.AppendToFile()
    End Sub

    ''' <summary>
    ''' Writes exact 0, 1 and -1 as whole numbers and every other value with three decimals in the
    ''' current culture. Example: 0.5 gives "0.500", 1 gives "1", and 1.0004 also gives "1.000"
    ''' because it is not exactly 1.
    ''' </summary>
    Public Function OneZeroFormat(ByVal value As Single) As String
        Dim strValue As String
        If value = 0 Then
            strValue = CStr(0)
        ElseIf value = 1 Then
            strValue = CStr(1)
        ElseIf value = -1 Then
            strValue = CStr(-1)
        Else
            strValue = value.ToString("0.000")
        End If
        Return strValue
    End Function

    ''' <summary>
    ''' Adds a read/write column with non-unique values, as the caller chooses.
    ''' </summary>
    Public Sub setColomnsToGrid(ByVal name As String, ByVal width As Integer, ByRef myDataTableConv As DataTable, ByRef tableStyle As DataGridTableStyle, ByVal bReadOnly As Boolean)
        setColomnsToGrid1(name, width, myDataTableConv, tableStyle, bReadOnly, False)
    End Sub
    Public Sub setColomnsToGrid(ByVal name As String, ByVal width As Integer, ByRef myDataTableConv As DataTable, ByRef tableStyle As DataGridTableStyle, ByVal bReadOnly As Boolean, ByVal bUnique As Boolean)
        setColomnsToGrid1(name, width, myDataTableConv, tableStyle, bReadOnly, bUnique)
    End Sub
    ''' <summary>
    ''' Short form that adds a read-only, non-unique column.
    ''' </summary>
    Public Sub setColomnsToGrid(ByVal name As String, ByVal width As Integer, ByRef myDataTableConv As DataTable, ByRef tableStyle As DataGridTableStyle)
        setColomnsToGrid1(name, width, myDataTableConv, tableStyle, True, False)
    End Sub
    ''' <summary>
    ''' Adds one column to both the table style and the data table under the same name. The
    ''' DataGridTextBoxColumn binds through MappingName, so the two names must match. The style
    ''' colours and header font are set again on every call, with the same values each time.
    ''' </summary>
    Private Sub setColomnsToGrid1(ByVal name As String, ByVal width As Integer, ByRef myDataTableConv As DataTable, ByRef tableStyle As DataGridTableStyle, ByVal bReadOnly As Boolean, ByVal bUnique As Boolean)
        With tableStyle
            .AlternatingBackColor = Color.LightBlue
            .LinkColor = Color.Red
            .HeaderFont = New Font("Verdana", 7.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        End With
        ' Any exception is swallowed, for example DataTable.Columns.Add rejecting a duplicate
        ' column name. The grid column style is added first, so it remains even when adding the
        ' data column fails.
        Try
            Dim myColumn As New DataGridTextBoxColumn
            With myColumn
                .MappingName = name
                .HeaderText = name
                .Width = width
                .ReadOnly = bReadOnly
            End With
            tableStyle.GridColumnStyles.Add(myColumn)
            Dim myDataColumns As New DataColumn
            With myDataColumns
                ' An empty-string default means new rows hold "" rather than DBNull. The string
                ' comparisons in setSquareDataGrid and the grid export rely on cells being
                ' strings.
                .DefaultValue = ""
                .ColumnName = name
                .Unique = bUnique
            End With
            myDataTableConv.Columns.Add(myDataColumns)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Configures the menu with data type 0. No DataType branch matches 0, so in the DataEntry case
    ''' every item under menu 2 stays disabled.
    ''' </summary>
    Public Sub setMainMenu(ByVal menu As Menu, ByVal menuType As Integer, ByVal frm As Form)
        setMainMenu1(menu, menuType, frm, 0)
    End Sub
    Public Sub setMainMenu(ByVal menu As Menu, ByVal menuType As Integer, ByVal frm As Form, ByVal DataType As Integer)
        setMainMenu1(menu, menuType, frm, DataType)
    End Sub
    ''' <summary>
    ''' Localises the captions by fixed position. The menu must have at least five top-level items:
    ''' item 0 with 3 children, item 1 with 6, item 2 with 10, item 3, and item 4 with 1. Under item
    ''' 2, child 1 and children 5 to 8 each need 2 sub-items, and child 9 needs 4. Any other layout
    ''' throws ArgumentOutOfRangeException at the first missing index.
    ''' </summary>
    Public Sub setMainMenuText(ByVal menu As Menu, ByVal frm As Form)
        oMessages = clsMessages.getInstance()
        With menu.MenuItems
            .Item(0).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M100400")
            .Item(0).MenuItems(0).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M100500")
            .Item(0).MenuItems(1).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M100600")
            .Item(0).MenuItems(2).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M100700")

            .Item(1).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M100800")
            .Item(1).MenuItems(0).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M100900")
            .Item(1).MenuItems(1).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101950")
            .Item(1).MenuItems(2).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101000")
            .Item(1).MenuItems(3).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101100")
            .Item(1).MenuItems(4).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101150")
            .Item(1).MenuItems(5).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101160")

            .Item(2).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101200")
            .Item(2).MenuItems(0).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101700")
            .Item(2).MenuItems(1).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101800")
            .Item(2).MenuItems(1).MenuItems(0).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101810")
            .Item(2).MenuItems(1).MenuItems(1).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101820")

            .Item(2).MenuItems(2).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M102200")
            .Item(2).MenuItems(3).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M102300")
            .Item(2).MenuItems(4).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M102400")
            .Item(2).MenuItems(5).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101300")
            .Item(2).MenuItems(5).MenuItems(0).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101320")
            .Item(2).MenuItems(5).MenuItems(1).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101310")
            .Item(2).MenuItems(6).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101500")
            .Item(2).MenuItems(6).MenuItems(0).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101520")
            .Item(2).MenuItems(6).MenuItems(1).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101510")
            .Item(2).MenuItems(7).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101400")
            .Item(2).MenuItems(7).MenuItems(0).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101420")
            .Item(2).MenuItems(7).MenuItems(1).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101410")
            .Item(2).MenuItems(8).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101600")
            .Item(2).MenuItems(8).MenuItems(0).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101620")
            .Item(2).MenuItems(8).MenuItems(1).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M101610")
            .Item(2).MenuItems(9).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M102410")
            .Item(2).MenuItems(9).MenuItems(0).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M102420")
            .Item(2).MenuItems(9).MenuItems(1).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M102430")
            .Item(2).MenuItems(9).MenuItems(2).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M102440")
            .Item(2).MenuItems(9).MenuItems(3).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M102450")

            .Item(3).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M102500")

            .Item(4).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M102600")
            .Item(4).MenuItems(0).Text = oMessages.getMessageDescription(XmlMessagesNodeMainMenu & "M102700")

        End With
    End Sub

    ''' <summary>
    ''' Resets the visible state and then applies the form-specific layout. The reset covers
    ''' top-level items and their direct children only. Third-level items and all Enabled flags keep
    ''' whatever state earlier calls left, except for the Enabled flags under item 2 that the
    ''' DataEntry branch rewrites.
    ''' </summary>
    Public Sub setMainMenu1(ByVal menu As Menu, ByVal menuType As Integer, ByVal frm As Form, ByVal DataType As Integer)
        oMessages = clsMessages.getInstance()

        Dim i, j As Integer
        With menu.MenuItems
            For i = 0 To .Count - 1
                .Item(i).Visible = True
                For j = 0 To .Item(i).MenuItems.Count - 1
                    .Item(i).MenuItems.Item(j).Visible = True
                Next
            Next
            Select Case menuType
                ' Data entry hides item 4 and the first child of item 1. It disables every child
                ' of item 2 and then re-enables a subset depending on the data type. NDecimal and
                ' 0 match no branch, so all of those children stay disabled.
                Case eMainMenu.DataEntry
                    .Item(4).Visible = False
                    .Item(1).MenuItems.Item(0).Visible = False
                    For i = 0 To .Item(2).MenuItems.Count - 1
                        .Item(2).MenuItems.Item(i).Enabled = False
                    Next
                    ' Regular enables children 0 to 3 and 5 to 9 of item 2. Child 4 stays disabled
                    ' from the loop above, and so does sub-item 3 of child 9.
                    If DataType = eDataType.Regular Then
                        .Item(2).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(1).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(1).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(2).Enabled = True
                        .Item(2).MenuItems.Item(3).Enabled = True
                        .Item(2).MenuItems.Item(5).Enabled = True
                        .Item(2).MenuItems.Item(5).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(5).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(6).Enabled = True
                        .Item(2).MenuItems.Item(6).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(6).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(7).Enabled = True
                        .Item(2).MenuItems.Item(7).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(7).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(8).Enabled = True
                        .Item(2).MenuItems.Item(8).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(8).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(9).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(2).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(3).Enabled = False
                    ElseIf DataType = eDataType.Binary Then
                        .Item(2).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(1).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(1).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(2).Enabled = True
                        .Item(2).MenuItems.Item(3).Enabled = False
                        .Item(2).MenuItems.Item(4).Enabled = True
                        .Item(2).MenuItems.Item(5).Enabled = True
                        .Item(2).MenuItems.Item(5).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(5).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(6).Enabled = True
                        .Item(2).MenuItems.Item(6).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(6).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(7).Enabled = True
                        .Item(2).MenuItems.Item(7).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(7).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(8).Enabled = True
                        .Item(2).MenuItems.Item(8).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(8).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(9).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(2).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(3).Enabled = False
                    ElseIf DataType = eDataType.Octal Or DataType = eDataType.ReverseOctal Then
                        .Item(2).MenuItems.Item(0).Enabled = False
                        .Item(2).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(1).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(1).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(2).Enabled = True
                        .Item(2).MenuItems.Item(3).Enabled = False
                        .Item(2).MenuItems.Item(4).Enabled = False
                        .Item(2).MenuItems.Item(5).Enabled = True
                        .Item(2).MenuItems.Item(5).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(5).MenuItems.Item(1).Enabled = False
                        .Item(2).MenuItems.Item(6).Enabled = True
                        .Item(2).MenuItems.Item(6).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(6).MenuItems.Item(1).Enabled = False
                        .Item(2).MenuItems.Item(7).Enabled = True
                        .Item(2).MenuItems.Item(7).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(7).MenuItems.Item(1).Enabled = False
                        .Item(2).MenuItems.Item(8).Enabled = True
                        .Item(2).MenuItems.Item(8).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(8).MenuItems.Item(1).Enabled = False
                        .Item(2).MenuItems.Item(9).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(1).Enabled = False
                        .Item(2).MenuItems.Item(9).MenuItems.Item(2).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(3).Enabled = True
                    ElseIf DataType = eDataType.Hexadecimal Then
                        .Item(2).MenuItems.Item(0).Enabled = False
                        .Item(2).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(1).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(1).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(2).Enabled = True
                        .Item(2).MenuItems.Item(3).Enabled = False
                        .Item(2).MenuItems.Item(4).Enabled = False
                        .Item(2).MenuItems.Item(5).Enabled = True
                        .Item(2).MenuItems.Item(5).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(5).MenuItems.Item(1).Enabled = False
                        .Item(2).MenuItems.Item(6).Enabled = True
                        .Item(2).MenuItems.Item(6).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(6).MenuItems.Item(1).Enabled = False
                        .Item(2).MenuItems.Item(7).Enabled = True
                        .Item(2).MenuItems.Item(7).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(7).MenuItems.Item(1).Enabled = False
                        .Item(2).MenuItems.Item(8).Enabled = True
                        .Item(2).MenuItems.Item(8).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(8).MenuItems.Item(1).Enabled = False
                        .Item(2).MenuItems.Item(9).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(1).Enabled = False
                        .Item(2).MenuItems.Item(9).MenuItems.Item(2).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(3).Enabled = True
                    ElseIf DataType = eDataType.BinaryDecimal Then
                        .Item(2).MenuItems.Item(0).Enabled = False
                        .Item(2).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(1).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(1).MenuItems.Item(1).Enabled = True
                        .Item(2).MenuItems.Item(2).Enabled = True
                        .Item(2).MenuItems.Item(3).Enabled = False
                        .Item(2).MenuItems.Item(4).Enabled = False
                        .Item(2).MenuItems.Item(5).Enabled = True
                        .Item(2).MenuItems.Item(5).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(5).MenuItems.Item(1).Enabled = False
                        .Item(2).MenuItems.Item(6).Enabled = True
                        .Item(2).MenuItems.Item(6).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(6).MenuItems.Item(1).Enabled = False
                        .Item(2).MenuItems.Item(7).Enabled = True
                        .Item(2).MenuItems.Item(7).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(7).MenuItems.Item(1).Enabled = False
                        .Item(2).MenuItems.Item(8).Enabled = True
                        .Item(2).MenuItems.Item(8).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(8).MenuItems.Item(1).Enabled = False
                        .Item(2).MenuItems.Item(9).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(0).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(1).Enabled = False
                        .Item(2).MenuItems.Item(9).MenuItems.Item(2).Enabled = True
                        .Item(2).MenuItems.Item(9).MenuItems.Item(3).Enabled = False
                    End If
                    ' The form title comes from the message store. The DataEntryWizard case below
                    ' uses the same key with a different second argument.
                    frm.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMMENU/M105400", "Data Entry and Transformation")
                ' The wizard and the three analysis forms hide menus 2 to 4 and the first two
                ' children of menu 0. Each then hides one different child of menu 1: child 0 here,
                ' then 1, 2 and 3 for the cases that follow.
                Case eMainMenu.DataEntryWizard
                    .Item(2).Visible = False
                    .Item(3).Visible = False
                    .Item(4).Visible = False
                    .Item(0).MenuItems.Item(0).Visible = False
                    .Item(0).MenuItems.Item(1).Visible = False
                    .Item(1).MenuItems.Item(0).Visible = False

                    frm.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMMENU/M105400", "Data Entry Wizard")
                Case eMainMenu.DataTransformation
                    .Item(2).Visible = False
                    .Item(3).Visible = False
                    .Item(4).Visible = False
                    .Item(0).MenuItems.Item(0).Visible = False
                    .Item(0).MenuItems.Item(1).Visible = False
                    .Item(1).MenuItems.Item(1).Visible = False

                    frm.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMMENU/M105470", "Resampling and Coding")


                Case eMainMenu.DescriptiveAnalysis
                    .Item(2).Visible = False
                    .Item(3).Visible = False
                    .Item(4).Visible = False
                    .Item(0).MenuItems.Item(0).Visible = False
                    .Item(0).MenuItems.Item(1).Visible = False
                    .Item(1).MenuItems.Item(2).Visible = False

                    frm.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMMENU/M105300", "Descriptive analysis")

                Case eMainMenu.DiversityAnalysis
                    .Item(2).Visible = False
                    .Item(3).Visible = False
                    .Item(4).Visible = False
                    .Item(0).MenuItems.Item(0).Visible = False
                    .Item(0).MenuItems.Item(1).Visible = False
                    .Item(1).MenuItems.Item(3).Visible = False

                    frm.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMMENU/M105200", "Diversity analysis")
                ' Supplement keeps menu 4 visible, unlike the analysis forms, and hides only child
                ' 4 of menu 1.
                Case eMainMenu.Supplement
                    .Item(2).Visible = False
                    .Item(3).Visible = False

                    .Item(1).MenuItems.Item(4).Visible = False

                    frm.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMMENU/M105460", "Miscellaneous")
                ' The main window shows only menu 0, minus its first two children.
                Case eMainMenu.MainMenu
                    .Item(1).Visible = False
                    .Item(2).Visible = False
                    .Item(3).Visible = False
                    .Item(4).Visible = False

                    .Item(0).MenuItems.Item(0).Visible = False
                    .Item(0).MenuItems.Item(1).Visible = False

                    frm.Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMMENU/M105450", "  VAT  -  Main Window")
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Asks a yes/no question through MsgBox and ends the message loops only on Yes. The prompt is
    ''' looked up in whichever message instance the field currently holds, with the English sentence
    ''' as the second argument.
    ''' </summary>
    Public Sub ExitFromApplication()
        Dim result As Integer
        Dim sMessages As String = " Are you sure exit from application ? "
        sMessages = oMessages.getMessageDescription(XmlMessagesNode & "M105100", sMessages)
        result = MsgBox(sMessages, MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If result = MsgBoxResult.Yes Then
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Column 0 holds row labels, so the value for row i and column j refers to the pair (i, j-1).
    ''' With bSquare set, each empty cell is filled from its mirror cell at row j-1, column i+1. For
    ''' example, (0,2) takes the value of (1,1). With bSquare cleared, cells with j-1 &gt; i are
    ''' blanked, leaving the lower triangle and the diagonal. Row 0 then keeps only column 1.
    ''' </summary>
    Public Sub setSquareDataGrid(ByVal datagrid As DataGrid, ByVal bSquare As Boolean)
        Dim i, j As Integer
        Try
            With datagrid
                If Not .DataSource Is Nothing Then
                    If bSquare Then
                        For i = 0 To .DataSource.table.rows.count - 1
                            For j = 1 To .DataSource.table.columns.count - 1
                                ' IIf evaluates all three arguments, so the mirror cell (j-1, i+1)
                                ' is read even when the cell is not empty. Every cell therefore
                                ' needs a mirror that exists in the grid. Otherwise the read
                                ' throws, the Catch below logs it, and the remaining cells are
                                ' left as they are.
                                .Item(i, j) = IIf(.Item(i, j) = "", .Item(j - 1, i + 1), .Item(i, j))
                            Next
                        Next
                    End If
                    If Not bSquare Then
                        For i = 0 To .DataSource.table.rows.count - 1
                            For j = 1 To .DataSource.table.columns.count - 1
                                If j - 1 > i Then .Item(i, j) = ""
                            Next
                        Next
                    End If
                End If
            End With
        Catch e As Exception
            ' Errors are only logged through ErrorLog; the grid keeps whatever was changed before
            ' the failure.
            Dim objLog As New ErrorLog(e.ToString & " Sub setSquareDataGrid()")
        End Try
    End Sub


    ''' <summary>
    ''' Removes every page except the first, working backwards so the indexes stay valid. A control
    ''' with one page or none is left unchanged.
    ''' </summary>
    Public Sub TabPagesRemove(ByVal TabContr As TabControl)
        Dim i As Integer
        Try
            With TabContr
                For i = .TabPages.Count - 1 To 1 Step -1
                    .TabPages.Remove(.TabPages(i))
                Next
            End With
        Catch e As Exception
            Dim objLog As New ErrorLog(e.ToString & " Sub TabPagesRemove()")
        End Try
    End Sub

    ''' <summary>
    ''' Fills lstFiles with the names of the files in the folder sFilePath whose names contain the
    ''' substring chosen by the data type, whose VALIDDATA is not "1", and whose matrix (bMatrix) or
    ''' coded data is non-empty. Files are added in the order Dir returns them.
    ''' </summary>
    Public Sub SetFilesList(ByVal sFilePath As String, ByVal lstFiles As ListBox, ByVal bMatrix As Boolean)

        Dim ComFunc As New clsCommonFunction
        Dim sName, sFullFileName As String
        Dim sSearchedString As String = ""


        Try
            oMessages = clsMessages.getInstance()
            With oMessages
                ' The filter substring depends on the shared data-type setting. For any other type
                ' it stays "", and InStr with an empty search string returns 1, so every file name
                ' passes the filter.
                If .common.TypeOfData.Equals("Virulence") Then
                    sSearchedString = "vat"
                ElseIf .common.TypeOfData.Equals("Resistance") Then
                    sSearchedString = "rat"
                End If
            End With

            lstFiles.Items.Clear()

            ' sFilePath serves both as the Dir pattern and as the prefix of each full path, so it
            ' must be a folder path ending in a separator.
            sName = Dir(sFilePath)             'this assignment gets the first file set found

            With ComFunc
                Do While sName <> ""
                    If InStr(sName, sSearchedString) Then             'this does a nice check to verify the extension is the one(s)
                        sFullFileName = sFilePath & sName             'desired
                        ' getValidData returns "0" for a file it cannot read, so an unreadable
                        ' file passes this check and is excluded, if at all, by the content read
                        ' below.
                        If Not .getValidData(sFullFileName).Equals("1") Then
                            If bMatrix Then
                                ' getDataMatrix shows a message box for a file it cannot read and
                                ' returns empty, so that file is left out after the message.
                                ' getDataCode has no error handling, so a file it fails on is
                                ' logged here and left out, and the listing goes on.
                                If .getDataMatrix(sFullFileName).Length > 0 Then
                                    lstFiles.Items.Add(sName)
                                End If
                            Else
                                Try
                                    If .getDataCode(sFullFileName).Length > 0 Then
                                        lstFiles.Items.Add(sName)
                                    End If
                                Catch ex As Exception
                                    Dim objLog As New ErrorLog(ex.ToString & " Sub SetFilesList()")
                                End Try
                            End If
                        End If
                    End If
                    ' Dir keeps a single listing state for the whole process. A Dir call with a
                    ' new pattern made anywhere inside this loop would restart the listing.
                    sName = Dir()         'this re-assignment gets the NEXT found item
                Loop
            End With
        Catch e As Exception
            ' An error outside the inner Try, such as a failing Dir or message lookup, is logged
            ' and ends the listing with the files added so far.
            Dim objLog As New ErrorLog(e.ToString & " Sub SetFilesList()")
        End Try

    End Sub

    ''' <summary>
    ''' Same folder listing as the overload above, but without reading any matrix or coded data. A
    ''' file is listed when its name contains the substring and its VALIDDATA is not "1".
    ''' </summary>
    Public Sub SetFilesList(ByVal sFilePath As String, ByVal lstFiles As ListBox)

        Dim ComFunc As New clsCommonFunction
        Dim sName, sFullFileName As String
        Dim sSearchedString As String = ""


        Try
            oMessages = clsMessages.getInstance()
            With oMessages
                If .common.TypeOfData.Equals("Virulence") Then
                    sSearchedString = "vat"
                ElseIf .common.TypeOfData.Equals("Resistance") Then
                    sSearchedString = "rat"
                End If
            End With

            lstFiles.Items.Clear()

            sName = Dir(sFilePath)             'this assignment gets the first file set found

            Do While sName <> ""
                If InStr(sName, sSearchedString) Then             'this does a nice check to verify the extension is the one(s)
                    sFullFileName = sFilePath & sName             'desired
                    If Not ComFunc.getValidData(sFullFileName).Equals("1") Then
                        lstFiles.Items.Add(sName)
                    End If
                End If
                sName = Dir()         'this re-assignment gets the NEXT found item
            Loop
        Catch e As Exception
            Dim objLog As New ErrorLog(e.ToString & " Sub SetFilesList()")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the shell folder picker rooted at the drives folder and returns the selected path. If
    ''' the user cancels, BrowseForFolder returns Nothing and the result is "".
    ''' </summary>
    Public Function openDirSelectDialog(ByVal iHWND As Integer, ByVal strTitle As String) As String
        Dim objShell As New Shell32.Shell()
        Dim objFolder As Shell32.Folder
        Dim strFolder As String = ""
        objFolder = objShell.BrowseForFolder(iHWND, strTitle, 1, _
        Shell32.ShellSpecialFolderConstants.ssfDRIVES)
        ' Builds the path by walking up through the parent folders and putting each title in
        ' front. A selected folder "Data" under a drive shown as "Local Disk (C:)" gives "…\Local
        ' Disk (C:)\Data\".
        While Not objFolder Is Nothing
            strFolder = objFolder.Title.ToString & "\" & strFolder
            objFolder = objFolder.ParentFolder()
        End While
        If strFolder.Length > 0 Then
            ' Cuts everything up to and including the first "(" and then removes the first ")".
            ' The example above becomes "C:\Data\", which keeps the trailing separator. The code
            ' expects a parenthesised drive letter somewhere in the built string.
            strFolder = strFolder.Remove(0, strFolder.IndexOf("(") + 1)
            strFolder = strFolder.Remove(strFolder.IndexOf(")"), 1)
        End If
        Return strFolder
    End Function
    ''' <summary>
    ''' Shows the counter and file name in panel 0 of the late-bound status control and sets panel
    ''' 1's Value to the percentage done. For example, i = 25 of 200 gives 12.5. Any failure, such
    ''' as missing panels or a value the bar rejects, is swallowed.
    ''' </summary>
    Public Sub setPanels(ByVal i As Long, ByVal sFileName As String, ByVal iMatrixLength As Long, ByRef psbp As Object)
        Dim psb1 As Object = psbp.Panels.Item(0)
        Dim psb2 As Object = psbp.Panels.Item(1)
        Dim prgr As Single
        Try
            With psb1
                .Text = CStr(i) & "   " & sFileName
            End With
            ' Because "/" is floating-point division, an iMatrixLength of 0 gives Infinity or NaN
            ' here rather than an exception. Only the assignment below can fail.
            prgr = (i * 100) / iMatrixLength
            With psb2
                .Value = prgr
            End With
        Catch e As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same progress calculation with the two targets passed separately and no error handling, so a
    ''' rejected Value raises to the caller. The Long counter is converted implicitly when it is
    ''' assigned to Text.
    ''' </summary>
    Public Sub setPanels(ByVal i As Long, ByVal iMatrixLength As Long, ByRef psbp1 As Object, ByRef psbp2 As Object)

        Dim prgr As Single
        With psbp1
            .Text = i
        End With

        prgr = (i * 100) / iMatrixLength
        With psbp2
            .Value = prgr
        End With
    End Sub
    ''' <summary>
    ''' Like the first overload, but the two status targets are passed directly. Failures are
    ''' swallowed in the same way.
    ''' </summary>
    Public Sub setPanels(ByVal i As Long, ByVal sFileName As String, ByVal iMatrixLength As Long, ByRef psbp1 As Object, ByRef psbp2 As Object)

        Dim prgr As Single
        Try
            With psbp1
                .Text = CStr(i) & "   " & sFileName
            End With

            prgr = (i * 100) / iMatrixLength
            With psbp2
                .Value = prgr
            End With
        Catch e As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Adds sheets to a new Excel workbook until it has iCount: Excel's setting for sheets in a
    ''' new workbook may give fewer than an export indexes.
    ''' </summary>
    Public Shared Sub setWorksheetsCount(ByVal oWorkbook As Object, ByVal iCount As Integer)
        ' Late-bound Excel call. When the workbook already has iCount sheets or more, nothing is
        ' added.
        Do While oWorkbook.Worksheets.Count < iCount
            oWorkbook.Worksheets.Add()
        Loop
    End Sub

    ''' <summary>
    ''' The rows of a text data file split on sRowDelimiter. A file ending with a row delimiter
    ''' leaves an empty last element, which is no profile and is dropped.
    ''' </summary>
    Public Shared Function getTextRows(ByVal sText As String, ByVal sRowDelimiter As String) As String()
        ' Example: "a" & vbCrLf & "b" & vbCrLf gives three pieces, the last one empty, and the
        ' result is {"a", "b"}. An empty text stays as a single empty element because the length
        ' check requires more than one piece.
        Dim arrRows() As String = Split(sText, sRowDelimiter)
        If arrRows.Length > 1 AndAlso arrRows(arrRows.Length - 1) = "" Then
            ReDim Preserve arrRows(arrRows.Length - 2)
        End If
        Return arrRows
    End Function

    ''' <summary>
    ''' The file an HTML export for Excel is written to: 1.xls in sFolder, the previous export
    ''' deleted first. While that one is still open and so cannot be deleted, the export gets a
    ''' file of its own, named by the time.
    ''' </summary>
    Public Shared Function getExcelExportFile(ByVal sFolder As String) As String
        Dim sExcelFile As String = Path.Combine(sFolder, "1.xls")
        Try
            If File.Exists(sExcelFile) Then
                ' Only an IOException, as raised for a file still held open, leads to the fallback
                ' name. Other failures, such as denied access, propagate to the caller.
                File.Delete(sExcelFile)
            End If
        Catch ex As IOException
            ' The file name is DateTime ticks, so two exports made within the same tick would
            ' share a name.
            sExcelFile = Path.Combine(sFolder, Now.Ticks & ".xls")
        End Try
        Return sExcelFile
    End Function

    ''' <summary>
    ''' Returns the status bar to its idle state: "Ready..." in panel 0, the bar in panel 1 set to
    ''' 0, and the analysis label cleared.
    ''' </summary>
    Public Sub setPanelsAfterRuning(ByVal psbp As Object, ByVal lblTypeAnalisis As Windows.Forms.Label)
        Dim psb1 As Object = psbp.Panels.Item(0)
        Dim psb2 As Object = psbp.Panels.Item(1)

        psb1.Text = "Ready..."
        psb2.Value = 0
        lblTypeAnalisis.Text = ""
    End Sub

    Public Function getAllowChar(ByVal iValue As Integer) As Boolean
        Dim bAllow As Boolean = False

        Select Case Chr(iValue)
            Case "B", "C", "b", "c"
                bAllow = True
            Case "D", "d"
                bAllow = True
            Case "F", "f"
                bAllow = True
            Case "G", "g"
                bAllow = True
            Case "H", "h"
                bAllow = True
            Case "J", "j"
                bAllow = True
            Case "K", "k"
                bAllow = True
            Case "L", "l"
                bAllow = True
            Case "M", "m"
                bAllow = True
            Case "N", "n"
                bAllow = True
            Case "P", "p"
                bAllow = True
            Case "Q", "q"
                bAllow = True
            Case "R", "r"
                bAllow = True
            Case "S", "s"
                bAllow = True
            Case "T", "t"
                bAllow = True
        End Select

        Return bAllow
    End Function

    ''' <summary>
    ''' Uses the first file already in lstFilesToRun as the reference, or the first file of lstFiles
    ''' when the run list is empty, and sorts every listed file by whether its column count and
    ''' column names match that reference. Matching files are moved to the run list and registered
    ''' in myHT with CRLF rows and comma columns. saVAtFiles collects mismatches and saRatFiles
    ''' collects matches.
    ''' </summary>
    Public Sub getColomnsAndNameForAllFiles(ByVal sFilePath As String, ByVal lstFiles As ListBox, ByVal lstFilesToRun As ListBox, ByVal myHT As Collections.Hashtable, ByVal sTitle As String)
        Dim ComFunc As New clsCommonFunction
        Dim i, j, k, iLBound, iFileCount As Integer
        Dim sName As String
        Dim lp, lr As Integer
        Dim saVAtFiles() As String = Nothing
        Dim saRatFiles() As String = Nothing
        Dim aux() As String
        Dim sMessages As String
        Dim bControlColomnsName As Boolean
        iFileCount = lstFiles.Items.Count - 1
        For i = 0 To iFileCount
            sName = CStr(lstFiles.Items(i))
            With ComFunc
                If lstFilesToRun.Items.Count > 0 Then
                    ' getColomnsCount returns "0" for a file it cannot read, so two unreadable
                    ' files compare equal here. getControlColomnsName returns False on error,
                    ' which still sends such files to the mismatch list.
                    lp = .getColomnsCount(sFilePath & lstFilesToRun.Items(0))
                    lr = .getColomnsCount(sFilePath & sName)
                    bControlColomnsName = .getControlColomnsName(sFilePath & lstFilesToRun.Items(0), sFilePath & sName)
                Else
                    lp = .getColomnsCount(sFilePath & lstFiles.Items(0))
                    lr = .getColomnsCount(sFilePath & sName)
                    bControlColomnsName = .getControlColomnsName(sFilePath & lstFiles.Items(0), sFilePath & sName)
                End If
            End With

            ' When the run list is empty, the first listed file is compared with itself and so
            ' always lands in the match list, unless its names cannot be read.
            If lp <> lr Or bControlColomnsName = False Then
                If IsNothing(saVAtFiles) Then
                    iLBound = 0
                Else
                    iLBound = saVAtFiles.Length
                End If
                ReDim Preserve saVAtFiles(iLBound)
                saVAtFiles(iLBound) = sName
            Else
                If IsNothing(saRatFiles) Then
                    iLBound = 0
                Else
                    iLBound = saRatFiles.Length
                End If
                ReDim Preserve saRatFiles(iLBound)
                saRatFiles(iLBound) = sName
            End If
        Next

        ' With no mismatches, the whole source list is cleared at once and every matching file is
        ' queued in the order it was listed.
        If IsNothing(saVAtFiles) Then
            lstFiles.Items.Clear()
            For i = 0 To saRatFiles.Length - 1
                lstFilesToRun.Items.Add(saRatFiles(i))
                SetFileProperty(saRatFiles(i), vbCrLf, ",", sFilePath, myHT)
            Next
        Else
            ' With mismatches, matching files are moved only when the run list already had an
            ' entry. The user can cancel the move with the OK/Cancel prompt.
            If lstFilesToRun.Items.Count > 0 And Not IsNothing(saRatFiles) Then
                If Not IsNothing(saVAtFiles) Then
                    sMessages = oMessages.getMessageDescription(XmlMessagesNode & "M115737", "M115737")
                    If MsgBox(sMessages, MsgBoxStyle.OkCancel, sTitle) = MsgBoxResult.Cancel Then Exit Sub
                End If
                For i = 0 To saRatFiles.Length - 1
                    lstFilesToRun.Items.Add(saRatFiles(i))
                    ' getIndex returns 0 when the name is not found, so the file removed would
                    ' then be the first in the list. Names are removed one at a time because
                    ' indexes shift after each removal.
                    lstFiles.Items.RemoveAt(getIndex(saRatFiles(i), lstFiles))
                    SetFileProperty(saRatFiles(i), vbCrLf, ",", sFilePath, myHT)
                Next
            Else
                ' No run list or no matching file: the message is shown and nothing is moved.
                sMessages = "Either number or names of columns do not correspond in two requested files at least." & vbCrLf
                sMessages &= "Whould you like to process only comparable files ?"
                sMessages = oMessages.getMessageDescription(XmlMessagesNode & "M115736", sMessages)
                MsgBox(sMessages, MsgBoxStyle.Information, sTitle)
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same sorting as getColomnsAndNameForAllFiles. In addition, a file must have the same number
    ''' of MATRIX rows and the same number of fields in the first matrix row as the reference.
    ''' Unlike the other method, getRowAndColFictiveMatrix has no error handling here, so a file
    ''' without a MATRIX node stops the whole check with an exception.
    ''' </summary>
    Public Sub getColomnsAndNameForAllFilesMatrix(ByVal sFilePath As String, ByVal lstFiles As ListBox, ByVal lstFilesToRun As ListBox, ByVal myHT As Collections.Hashtable, ByVal sTitle As String)
        Dim ComFunc As New clsCommonFunction
        Dim i, j, k, iLBound, iFileCount As Integer
        Dim sName As String
        Dim lp, lr As Integer
        Dim saVAtFiles() As String = Nothing
        Dim saRatFiles() As String = Nothing
        Dim lPfM, lRfM, PcFm, lRcFm As Long
        Dim sMessages As String
        Dim bControlColomnsName As Boolean
        iFileCount = lstFiles.Items.Count - 1
        For i = 0 To iFileCount
            sName = CStr(lstFiles.Items(i))
            With ComFunc
                If lstFilesToRun.Items.Count > 0 Then
                    lp = .getColomnsCount(sFilePath & lstFilesToRun.Items(0))
                    lr = .getColomnsCount(sFilePath & sName)

                    ' The row count is returned, and the column count comes back through the ByRef
                    ' argument. PcFm receives the reference's column count and lRcFm the current
                    ' file's.
                    lPfM = .getRowAndColFictiveMatrix(sFilePath & lstFilesToRun.Items(0), PcFm)
                    lRfM = .getRowAndColFictiveMatrix(sFilePath & sName, lRcFm)


                    bControlColomnsName = .getControlColomnsName(sFilePath & lstFilesToRun.Items(0), sFilePath & sName)


                Else
                    lp = .getColomnsCount(sFilePath & lstFiles.Items(0))
                    lr = .getColomnsCount(sFilePath & sName)


                    lPfM = .getRowAndColFictiveMatrix(sFilePath & lstFiles.Items(0), PcFm)
                    lRfM = .getRowAndColFictiveMatrix(sFilePath & sName, lRcFm)


                    bControlColomnsName = .getControlColomnsName(sFilePath & lstFiles.Items(0), sFilePath & sName)

                End If
            End With

            If lp <> lr Or Not bControlColomnsName Or lPfM <> lRfM Or PcFm <> lRcFm Then
                If IsNothing(saVAtFiles) Then
                    iLBound = 0
                Else
                    iLBound = saVAtFiles.Length
                End If
                ReDim Preserve saVAtFiles(iLBound)
                saVAtFiles(iLBound) = sName
            Else
                If IsNothing(saRatFiles) Then
                    iLBound = 0
                Else
                    iLBound = saRatFiles.Length
                End If
                ReDim Preserve saRatFiles(iLBound)
                saRatFiles(iLBound) = sName
            End If
        Next

        ' When the run list had entries and some files match, the matches are moved. The user is
        ' asked first only when there are mismatches too.
        If lstFilesToRun.Items.Count > 0 And Not IsNothing(saRatFiles) Then
            If Not IsNothing(saVAtFiles) Then
                sMessages = oMessages.getMessageDescription(XmlMessagesNode & "M115710", "M115710")
                If MsgBox(sMessages, MsgBoxStyle.OkCancel, sTitle) = MsgBoxResult.Cancel Then Exit Sub
            End If
            For i = 0 To saRatFiles.Length - 1
                lstFilesToRun.Items.Add(saRatFiles(i))
                lstFiles.Items.RemoveAt(getIndex(saRatFiles(i), lstFiles))
                SetFileProperty(saRatFiles(i), vbCrLf, ",", sFilePath, myHT)
            Next
        Else
            ' With an empty run list and no mismatches, every file is moved one by one rather than
            ' clearing the list, so the result is the same as clearing it.
            If IsNothing(saVAtFiles) = True Then
                For i = 0 To saRatFiles.Length - 1
                    lstFilesToRun.Items.Add(saRatFiles(i))
                    lstFiles.Items.RemoveAt(getIndex(saRatFiles(i), lstFiles))
                    SetFileProperty(saRatFiles(i), vbCrLf, ",", sFilePath, myHT)
                Next
            Else
                sMessages = "Either number or names of columns do not correspond in two requested files at least." & vbCrLf
                sMessages &= "Whould you like to process only comparable files ?"
                sMessages = oMessages.getMessageDescription(XmlMessagesNode & "M115700", sMessages)
                ' Shown as a question but with a single OK button, and the method then returns
                ' without moving anything.
                MsgBox(sMessages, MsgBoxStyle.Question, sTitle)
                Exit Sub
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns the index of the first item equal to the trimmed name. The item must be a String for
    ''' Equals to match. When no item matches, the result is 0, the Integer default.
    ''' </summary>
    Private Function getIndex(ByVal nameFile As String, ByVal lstFiles As ListBox) As Integer
        Dim iIndex As Integer
        Dim i As Integer
        With lstFiles
            For i = 0 To .Items.Count - 1
                If .Items(i).Equals(nameFile.Trim) Then
                    iIndex = i
                    Exit For
                End If
            Next
        End With
        Return iIndex
    End Function

    ''' <summary>
    ''' Creates a clsFileProperty for the file and stores it in myHT under the bare file name.
    ''' Hashtable.Add throws on a duplicate key, so registering the same name twice fails.
    ''' </summary>
    Public Sub SetFileProperty(ByVal sFileName As String, ByVal sRowDelimiter As String, ByVal sColumnDelimiter As String, ByVal sFilePath As String, ByVal myHT As Collections.Hashtable)

        Dim ComFunc As New clsCommonFunction
        Dim sType As String
        ' Takes the text after the first dot. "a.b.txt" gives "b.txt", which matches neither "txt"
        ' nor "xml", so that file keeps the default type. A name without a dot yields the whole
        ' name.
        sType = sFileName.Substring(sFileName.IndexOf("."c) + 1)
        Dim FileProperty As New clsFileProperty
        With FileProperty
            .FileName = sFileName
            .FilePath = sFilePath & sFileName
            ' getFileComment has no error handling, so a file without a DATA/COMMENT node throws
            ' here before anything is added to the hashtable.
            .FileComment = ComFunc.getFileComment(.FilePath)
            .FileType = "vat"
            If sType.ToLower.Equals("txt") Then
                .FileType = "txt"
            End If
            If sType.ToLower.Equals("xml") Then
                .FileType = "xml"
            End If
            .RowDelimiter = sRowDelimiter
            .ColumnDelimiter = sColumnDelimiter
        End With
        myHT.Add(sFileName, FileProperty)
    End Sub

    ''' <summary>
    ''' sFileName1 is the reference. Returns False and shows a message when the matrix row count or
    ''' first-row field count differs from that of sFileName.
    ''' </summary>
    Public Function getColomnsAndRowsFictiveMatrices(ByVal sFilePath As String, ByVal sFileName As String, ByVal sFileName1 As String, ByVal sTitle As String) As Boolean
        Dim bEqual As Boolean = True
        Dim lPcFm, lRcFm, lPfM, lRfM As Long
        Dim sMessages As String
        lRfM = getRowAndColFictiveMatrix(sFilePath & sFileName1, lRcFm)
        lPfM = getRowAndColFictiveMatrix(sFilePath & sFileName, lPcFm)
        If lPcFm <> lRcFm Or lPfM <> lRfM Then
            sMessages = "Either number of fictive matrices after resampling or number of rows in each fictive matrix do not correspond in two requested files at least."
            sMessages = oMessages.getMessageDescription(XmlMessagesNode & "M115720", sMessages)
            MsgBox(sMessages, MsgBoxStyle.Information, sTitle)
            bEqual = False
        End If
        Return bEqual
    End Function

    ''' <summary>
    ''' Checks sFileName against the reference sFileName1: first the column counts, then the names
    ''' position by position over the reference's names. Only the first differing name is reported.
    ''' The second file must have at least as many names as the reference, or the indexing throws.
    ''' </summary>
    Public Function getColomnsAndName(ByVal sFilePath As String, ByVal sFileName As String, ByVal sFileName1 As String, ByVal sTitle As String) As Boolean
        Dim bEqual As Boolean = True

        Dim lPc, lRc As Integer
        Dim i As Integer
        Dim sMessages As String
        lRc = getColomnsCount(sFilePath & sFileName1)
        lPc = getColomnsCount(sFilePath & sFileName)
        If lPc <> lRc Then
            sMessages = "Number of columns in the requested file differs from that in the selected files."
            sMessages = oMessages.getMessageDescription(XmlMessagesNode & "M115735", sMessages)
            MsgBox(sMessages, MsgBoxStyle.Information, sTitle)
            bEqual = False
        End If
        If bEqual Then
            Dim saColomnNameFirstFile() As String
            Dim saColomnNameSecondFile() As String
            saColomnNameFirstFile = Split(getColomnName(sFilePath & sFileName1), ",")
            saColomnNameSecondFile = Split(getColomnName(sFilePath & sFileName), ",")
            For i = 0 To saColomnNameFirstFile.Length - 1
                If saColomnNameFirstFile(i) <> saColomnNameSecondFile(i) Then
                    sMessages = "Names of columns in the requested file differs from those in the corresponding columns of the selected files."
                    sMessages = oMessages.getMessageDescription(XmlMessagesNode & "M115730", sMessages)
                    MsgBox(sMessages, MsgBoxStyle.Information, sTitle)
                    bEqual = False
                    Exit For
                End If
            Next
        End If
        Return bEqual
    End Function


    ''' <summary>
    ''' Returns the trimmed VALIDDATA text. Any failure, whether a missing file, invalid XML or a
    ''' missing node dereferenced as Nothing, returns "0", the same value a file could hold itself.
    ''' </summary>
    Public Function getValidData(ByVal sFilePath As String) As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        Try
            xmlDoc.Load(sFilePath)
            xmlNode = xmlDoc.SelectSingleNode("DATA/PARAMETRS/VALIDDATA")
            Return xmlNode.InnerText.Trim
        Catch ex As Exception
            Return "0"
        End Try
    End Function

    ''' <summary>
    ''' The count comes from the data itself for coded types, because their decoded width depends on
    ''' code length. Types 3 and 7 use 3 bits per octal digit, 4 uses 4 bits per hex digit, and 5
    ''' uses the binary width of the largest number. Types 1 and 2 read the stored COLUMNS value.
    ''' Type 6 and unknown types return "0", and so does any error.
    ''' </summary>
    Public Function getColomnsCount(ByVal sFilePath As String) As String
        Dim sDataType, sData As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        Dim iColCount As String = "0"
        Try
            sDataType = getDataType(sFilePath)
            xmlDoc.Load(sFilePath)
            ' Val turns a non-numeric type into 0, which matches no branch and gives "0".
            With Val(sDataType)
                If .Equals(3) Or .Equals(7) Then
                    iColCount = getOctalColomnsCount(sFilePath)
                ElseIf .Equals(4) Then
                    iColCount = getHexadecimalColomnsCount(sFilePath)
                ElseIf .Equals(5) Then
                    iColCount = getBinaryDecimalColomnsCount(sFilePath)
                Else
                    If .Equals(1) Then
                        xmlNode = xmlDoc.SelectSingleNode("DATA/PARAMETRS/COLUMNS")
                        iColCount = xmlNode.InnerText.Trim
                    ElseIf .Equals(2) Then
                        xmlNode = xmlDoc.SelectSingleNode("DATA/PARAMETRS/COLUMNS")
                        iColCount = xmlNode.InnerText.Trim
                    End If
                End If
            End With

            Return iColCount
        Catch ex As Exception
            Return "0"
        End Try
    End Function

    ''' <summary>
    ''' Returns the raw DATAENTRY text. It has no error handling: a load failure or a missing node
    ''' throws to the caller.
    ''' </summary>
    Public Function getDataEntry(ByVal sFilePath As String) As String
        Dim xmlDoc As New System.Xml.XmlDocument
        xmlDoc.Load(sFilePath)
        Dim xmlNode As System.Xml.XmlNode
        xmlNode = xmlDoc.SelectSingleNode("DATA/DATAENTRY")
        Return xmlNode.InnerText.Trim
    End Function

    ''' <summary>
    ''' Example: rows "a,1F" and "b,A" give a longest second field of 2 characters and a count of 8.
    ''' Every row must have at least two comma fields, otherwise saElem(1) throws, and
    ''' getColomnsCount turns that into "0".
    ''' </summary>
    Private Function getHexadecimalColomnsCount(ByVal sFilePath As String) As Integer
        Dim sData As String = ""
        sData = getDataEntry(sFilePath)
        Dim iMaxLengElem As Integer
        Dim i As Integer
        Dim saRows() As String
        Dim saElem() As String
        Dim iColCount As Integer = 0
        If Not sData.Equals("") Then
            saRows = sData.Split(vbCr)
            For i = 0 To saRows.Length - 1
                saElem = saRows(i).Split(",")
                If saElem(1).Length > iMaxLengElem Then
                    iMaxLengElem = saElem(1).Length
                End If
            Next
            iColCount = iMaxLengElem * 4
        End If
        Return iColCount
    End Function

    ''' <summary>
    ''' Same scan as the hexadecimal count at 3 bits per digit. A longest code of "745" gives 9
    ''' columns.
    ''' </summary>
    Private Function getOctalColomnsCount(ByVal sFilePath As String) As Integer
        Dim sData As String = ""
        sData = getDataEntry(sFilePath)
        Dim iMaxLengElem As Integer
        Dim i As Integer
        Dim saRows() As String
        Dim saElem() As String
        Dim iColCount As Integer = 0
        If Not sData.Equals("") Then
            saRows = sData.Split(vbCr)
            For i = 0 To saRows.Length - 1
                saElem = saRows(i).Split(",")
                If saElem(1).Length > iMaxLengElem Then
                    iMaxLengElem = saElem(1).Length
                End If
            Next
            iColCount = iMaxLengElem * 3
        End If
        Return iColCount
    End Function

    ''' <summary>
    ''' Uses the largest value rather than the longest text. Values 5, 13 and 2 give a maximum of
    ''' 13, which is "1101" in binary, so 4 columns. Val reads a non-numeric field as 0.
    ''' </summary>
    Private Function getBinaryDecimalColomnsCount(ByVal sFilePath As String) As Integer
        Dim sData As String = ""
        sData = getDataEntry(sFilePath)
        Dim iMaxLengElem As Integer
        Dim i As Integer
        Dim saRows() As String
        Dim saElem() As String
        Dim iColCount As Integer = 0
        If Not sData.Equals("") Then
            saRows = sData.Split(vbCr)
            For i = 0 To saRows.Length - 1
                saElem = saRows(i).Split(",")
                If CInt(Val(saElem(1))) > iMaxLengElem Then
                    iMaxLengElem = CInt(Val(saElem(1)))
                End If
            Next
            iColCount = Convert.ToString(iMaxLengElem, 2).Length
        End If
        Return iColCount
    End Function

    ''' <summary>
    ''' Returns the trimmed DATATYPE text. A missing node throws a NullReferenceException, because
    ''' no error handling is done here.
    ''' </summary>
    Public Function getDataType(ByVal sFilePath As String) As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        xmlDoc.Load(sFilePath)
        xmlNode = xmlDoc.SelectSingleNode("DATA/PARAMETRS/DATATYPE")
        Dim sData = xmlNode.InnerText.Trim
        xmlDoc = Nothing
        xmlNode = Nothing
        Return sData
    End Function

    ''' <summary>
    ''' Returns the first comma field of every row, with rows split on vbCr. A path that does not
    ''' exist returns Nothing rather than an empty array.
    ''' </summary>
    Public Function getRowsName(ByVal sFilePath As String) As Array
        Dim sData As String
        Dim saDecodeData() As String
        Dim saDecodeElem() As String
        Dim paRowsName() As String = Nothing
        Dim i As Integer
        If System.IO.File.Exists(sFilePath) Then
            sData = getDataEntry(sFilePath)
            saDecodeData = sData.Split(vbCr)
            ReDim paRowsName(saDecodeData.Length - 1)
            For i = 0 To saDecodeData.Length - 1
                saDecodeElem = saDecodeData(i).Split(",")
                paRowsName(i) = saDecodeElem(0).ToString
            Next
        End If
        Return paRowsName
    End Function
    ''' <summary>
    ''' The ROWS value as stored. Like MAXVALUE and MINVALUE below, a missing node throws because it
    ''' is not handled.
    ''' </summary>
    Public Function getRowsCount(ByVal sFilePath As String) As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        xmlDoc.Load(sFilePath)
        xmlNode = xmlDoc.SelectSingleNode("DATA/PARAMETRS/ROWS")
        Dim sData = xmlNode.InnerText.Trim
        Return sData
    End Function

    Public Function getMaxValue(ByVal sFilePath As String) As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        xmlDoc.Load(sFilePath)
        xmlNode = xmlDoc.SelectSingleNode("DATA/PARAMETRS/MAXVALUE")
        Dim sData = xmlNode.InnerText.Trim
        Return sData
    End Function

    ''' <summary>
    ''' The load sits outside the Try, so a missing file still throws. A missing CUTOFFVALUE node
    ''' only yields "".
    ''' </summary>
    Public Function getCutOffValue(ByVal sFilePath As String) As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        Dim sData As String = ""
        xmlDoc.Load(sFilePath)
        Try
            xmlNode = xmlDoc.SelectSingleNode("DATA/DECODEPARAMETRS/DECODEPARAMETR/CUTOFFVALUE")
            sData = xmlNode.InnerText.Trim
        Catch e As Exception
        End Try
        Return sData
    End Function
    Public Function getMinValue(ByVal sFilePath As String) As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        xmlDoc.Load(sFilePath)
        xmlNode = xmlDoc.SelectSingleNode("DATA/PARAMETRS/MINVALUE")
        Dim sData = xmlNode.InnerText.Trim
        Return sData
    End Function

    ''' <summary>
    ''' Compares names only at positions present in both files, so "a,b,c" against "a,b" returns
    ''' True. Extra names in either file are not checked. Any failure reading either file returns
    ''' False.
    ''' </summary>
    Public Function getControlColomnsName(ByVal sFilePath As String, ByVal sFilePath1 As String) As Boolean
        Dim bControlColomnsName As Boolean = True
        Try
            Dim saColomnNameFirstFile() As String
            Dim saColomnNameSecondFile() As String
            Dim i As Integer
            saColomnNameFirstFile = Split(getColomnName(sFilePath), ",")
            saColomnNameSecondFile = Split(getColomnName(sFilePath1), ",")
            For i = 0 To saColomnNameFirstFile.Length - 1
                If i <= saColomnNameFirstFile.Length - 1 And i <= saColomnNameSecondFile.Length - 1 Then
                    If saColomnNameFirstFile(i) <> saColomnNameSecondFile(i) Then
                        bControlColomnsName = False
                    End If
                End If
            Next
        Catch e As Exception
            bControlColomnsName = False
        End Try
        Return bControlColomnsName
    End Function
    ''' <summary>
    ''' Coded types (hexadecimal, octal, reverse octal, binary decimal) take their names from the
    ''' differential-set file when one is linked. Otherwise the names are numbered from the first
    ''' DATADECODE row. Other types return COLOMNNAME as stored. CDbl throws when DATATYPE is not
    ''' numeric.
    ''' </summary>
    Public Function getColomnName(ByVal sFilePath As String) As String
        Dim sDataType, sColomnName As String

        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        Dim arrTitle() As String
        Dim sFileContent() As String
        Dim sElement As String = ""
        Dim i As Integer
        Dim sTitle As New System.Text.StringBuilder
        xmlDoc.Load(sFilePath)
        sDataType = getDataType(sFilePath)
        If CDbl(sDataType) = eDataType.Hexadecimal Or CDbl(sDataType) = eDataType.Octal Or CDbl(sDataType) = eDataType.ReverseOctal Or CDbl(sDataType) = eDataType.BinaryDecimal Then
            sElement = getColomnNameFromDeferentionalSet(sFilePath)
            If sElement.Equals("") Then
                xmlNode = xmlDoc.SelectSingleNode("DATA/DATADECODE")
                sFileContent = xmlNode.InnerText.Trim.Split(vbCr)
                arrTitle = sFileContent(0).Split(",")
                ' The first field is the row label, so its header stays empty. A first row
                ' "x,01,10" gives ",Col1,Col2", which keeps the same leading empty slot as the
                ' stored name lists.
                arrTitle(0) = ""
                For i = 0 To arrTitle.Length - 1

                    If i = 0 Then
                        sTitle.Append("").Append(",")
                    ElseIf i = arrTitle.Length - 1 Then
                        sTitle.Append("Col").Append(i)
                    Else
                        sTitle.Append("Col").Append(i).Append(",")
                    End If
                Next
                sColomnName = sTitle.ToString

            Else
                sColomnName = sElement
            End If
        Else
            xmlNode = xmlDoc.SelectSingleNode("DATA/COLOMNNAME")
            sColomnName = xmlNode.InnerText.Trim
        End If
        Return sColomnName
    End Function

    ''' <summary>
    ''' Follows DIFFERENTIALSETFILEPATH to another XML file and joins the NAME child of each
    ''' PARAMETERS/COLUMNS child. A leading comma leaves an empty slot for the row-label column, so
    ''' names A and B give ",A,B". A missing path node or file yields "", which getColomnName treats
    ''' as no differential set.
    ''' </summary>
    Public Function getColomnNameFromDeferentionalSet(ByVal sFullFileName As String) As String
        Dim sResult As New System.Text.StringBuilder
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        Dim sFilePath, sAllColumns As String
        sAllColumns = ""
        xmlDoc.Load(sFullFileName)
        xmlNode = xmlDoc.SelectSingleNode("DATA/PARAMETRS/DIFFERENTIALSETFILEPATH")
        If Not xmlNode Is Nothing Then
            sFilePath = xmlNode.InnerText
            If System.IO.File.Exists(sFilePath) Then
                xmlDoc.Load(sFilePath)
                xmlNode = xmlDoc.SelectSingleNode("PARAMETERS/COLUMNS")
                sResult.Append(",")
                Dim i As Integer
                ' A COLUMNS node without children still produces "," and not "", so getColomnName
                ' uses it instead of numbering the columns. Every child must have a NAME element,
                ' or Item returns Nothing and the access throws.
                For i = 1 To xmlNode.ChildNodes.Count
                    If i = xmlNode.ChildNodes.Count Then
                        sResult.Append(xmlNode.ChildNodes(i - 1).Item("NAME").InnerText)
                    Else
                        sResult.Append(xmlNode.ChildNodes(i - 1).Item("NAME").InnerText).Append(",")
                    End If
                Next
                sAllColumns = sResult.ToString
            End If
        End If
        Return sAllColumns
    End Function
    ''' <summary>
    ''' Reads COLOMNNAME directly, whatever the data type, unlike getColomnName.
    ''' </summary>
    Public Function getColomnNameForCoding(ByVal sFilePath As String) As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        Dim sData As String
        xmlDoc.Load(sFilePath)
        xmlNode = xmlDoc.SelectSingleNode("DATA/COLOMNNAME")
        sData = xmlNode.InnerText.Trim
        Return sData
    End Function
    Public Function getFileComment(ByVal sFilePath As String) As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        xmlDoc.Load(sFilePath)
        xmlNode = xmlDoc.SelectSingleNode("DATA/COMMENT")
        Return xmlNode.InnerText.Trim
    End Function
    ''' <summary>
    ''' For data type 2 it returns DATAENTRY after ZeroOneTranformation. For every other type it
    ''' returns DATADECODE as stored. A DATATYPE that is not numeric makes the Integer assignment
    ''' throw.
    ''' </summary>
    Public Function getDataCode(ByVal mvarFileProperty As clsFileProperty) As String
        Dim sFilePath As String
        Dim sData As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        sFilePath = mvarFileProperty.FilePath
        xmlDoc.Load(sFilePath)
        xmlNode = xmlDoc.SelectSingleNode("DATA/PARAMETRS/DATATYPE")
        Dim iDataType As Integer
        iDataType = xmlNode.InnerText
        If iDataType = 2 Then
            ' ZeroOneTranformation reads oMessages.common, so the field is set to the shared
            ' instance before that call.
            oMessages = clsMessages.getInstance()
            xmlNode = xmlDoc.SelectSingleNode("DATA/DATAENTRY")
            sData = xmlNode.InnerText.Trim
            sData = ZeroOneTranformation(mvarFileProperty, sData)
        Else
            xmlNode = xmlDoc.SelectSingleNode("DATA/DATADECODE")
            sData = xmlNode.InnerText.Trim
        End If

        Return sData
    End Function

    ''' <summary>
    ''' Writes value into the first node matching the XPath sNode and saves the file. Returns False
    ''' when the file does not exist. When no node matches, the function ends without a Return and
    ''' so yields the Boolean default, False, and the file is not saved.
    ''' </summary>
    Public Function setXmlNode(ByVal sNode As String, ByVal value As String, ByVal sFullFileName As String) As Boolean
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        If Not File.Exists(sFullFileName) Then Return False
        With xmlDoc
            .Load(sFullFileName)
            xmlNode = .SelectSingleNode(sNode)
            If Not xmlNode Is Nothing Then
                xmlNode.InnerText = value
                .Save(sFullFileName)
                Return True
            End If
        End With

    End Function

    ''' <summary>
    ''' Only when the shared data type is "Resistance": for every column after the first, swaps "1"
    ''' and "0" and keeps other values. Example: "s1,1,0,2" becomes "s1,0,1,2". Blank cells are
    ''' dropped along with their delimiter. For any other data type the text is returned unchanged.
    ''' </summary>
    Private Function ZeroOneTranformation(ByVal mvarFileProperty As clsFileProperty, ByVal value As String) As String
        Dim i, j As Integer
        Dim saElem, saRow As String()
        Dim sResult As New System.Text.StringBuilder
        If oMessages.common.TypeOfData.Equals("Resistance") Then
            saElem = value.Split(mvarFileProperty.RowDelimiter)
            For i = 0 To saElem.Length - 1
                saRow = saElem(i).Split(mvarFileProperty.ColumnDelimiter)
                For j = 0 To saRow.Length - 1
                    If j = 0 Then
                        sResult.Append(saRow(j)).Append(mvarFileProperty.ColumnDelimiter)
                    Else
                        If Not saRow(j).Trim.Equals("") Then
                            If saRow(j).Equals("1") Then
                                value = "0"
                            ElseIf saRow(j).Equals("0") Then
                                value = "1"
                            Else
                                value = saRow(j)
                            End If
                            If j < saRow.Length - 1 Then
                                sResult.Append(value).Append(mvarFileProperty.ColumnDelimiter)
                            Else
                                sResult.Append(value)
                            End If
                        End If
                    End If
                Next
                ' A row delimiter follows every row. The Trim below removes the trailing
                ' whitespace, which includes a CRLF delimiter.
                sResult.Append(mvarFileProperty.RowDelimiter)
            Next
            value = sResult.ToString.Trim
        End If
        Return value
    End Function
    ''' <summary>
    ''' Same selection as the clsFileProperty overload, without the 0/1 swap. It has no error
    ''' handling, which is why the SetFilesList caller wraps it in a Try.
    ''' </summary>
    Public Function getDataCode(ByVal sFilePath As String) As String

        Dim iDataType As Integer
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        xmlDoc.Load(sFilePath)
        xmlNode = xmlDoc.SelectSingleNode("DATA/PARAMETRS/DATATYPE")
        iDataType = xmlNode.InnerText
        If iDataType = 2 Then
            xmlNode = xmlDoc.SelectSingleNode("DATA/DATAENTRY")
        Else
            xmlNode = xmlDoc.SelectSingleNode("DATA/DATADECODE")
        End If
        Return xmlNode.InnerText.Trim
    End Function

    ''' <summary>
    ''' Returns the number of MATRIX rows split on CRLF and passes back, through lCols, the number
    ''' of comma fields in the first row only. "1,2,3" &amp; vbCrLf &amp; "4,5,6" gives 2 rows and 3
    ''' columns. An empty matrix gives 1 and 1, because Split of "" returns one empty element.
    ''' </summary>
    Public Function getRowAndColFictiveMatrix(ByVal sFilePath As String, ByRef lCols As Long) As Long
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        xmlDoc.Load(sFilePath)
        xmlNode = xmlDoc.SelectSingleNode("DATA/MATRIX")
        Dim sMatrix() As String = Split(xmlNode.InnerText.Trim, vbCrLf)
        Dim lRows As Long = sMatrix.GetLength(0)
        Dim Elem() As String = Split(sMatrix(0), ",")
        lCols = Elem.GetLength(0)
        Return lRows
    End Function

    ''' <summary>
    ''' On any failure it shows the path and the error in a message box and returns "". Callers
    ''' treat an empty result as a file to skip.
    ''' </summary>
    Public Function getDataMatrix(ByVal mvarFileProperty As clsFileProperty) As String
        Dim sFilePath As String = ""
        Dim sData As String = ""
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode
        Try
            sFilePath = mvarFileProperty.FilePath
            xmlDoc.Load(sFilePath)
            xmlNode = xmlDoc.SelectSingleNode("DATA/MATRIX")
            sData = xmlNode.InnerText.Trim
        Catch ex As Exception
            MsgBox("File " & sFilePath & vbCrLf & ex.Message, MsgBoxStyle.Information)
        End Try

        Return sData
    End Function

    ''' <summary>
    ''' Same as the overload above, keyed by path. SetFilesList relies on the message box and the
    ''' empty result to skip an unreadable file.
    ''' </summary>
    Public Function getDataMatrix(ByVal sFilePath As String) As String
        Dim sData As String = ""
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode

        Try
            xmlDoc.Load(sFilePath)
            xmlNode = xmlDoc.SelectSingleNode("DATA/MATRIX")
            sData = xmlNode.InnerText.Trim
        Catch ex As Exception
            MsgBox("File " & sFilePath & vbCrLf & ex.Message, MsgBoxStyle.Information)
        End Try

        Return sData
    End Function

    ''' <summary>
    ''' Inserts lMyValue into an array kept in descending FreqPhenoType order by binary search.
    ''' Index 0 is never compared, since the midpoint is always at least Lower+1, so the new entry
    ''' lands at index 1 or later. The array needs at least one element. An entry equal to existing
    ''' ones goes after them.
    ''' </summary>
    Public Sub AddAndSortP(ByVal lMyValue As clsPhenotypeAccrossAll, ByRef arrPhenotypeAccrossAll() As clsPhenotypeAccrossAll)
        Dim lP As Integer = arrPhenotypeAccrossAll.Length - 1
        Dim lLbound As Integer
        Dim j As Integer
        Dim UpperValue As Integer = lP + 1
        Dim LowerValue As Integer = 0
        ' Invariant: Lower points at an entry with frequency greater than or equal to the new one,
        ' and Upper at a smaller entry or one past the end. Example: frequencies {x, 9, 5, 2} with
        ' new value 5 give Lower=2 and then Upper=3, so the new entry is inserted at 3.
        Do Until UpperValue - LowerValue = 1
            If arrPhenotypeAccrossAll(CInt(Int((UpperValue + LowerValue) / 2))).FreqPhenoType >= lMyValue.FreqPhenoType Then
                LowerValue = CInt(Int((UpperValue + LowerValue) / 2))
            Else
                UpperValue = CInt(Int((UpperValue + LowerValue) / 2))
            End If
        Loop

        ' The array grows by one slot. The placeholder object put there is always overwritten,
        ' either by the shift or by the new entry.
        ReDim Preserve arrPhenotypeAccrossAll(lP + 1)
        Dim clsP As New clsPhenotypeAccrossAll
        arrPhenotypeAccrossAll(lP + 1) = clsP
        ' Shifts the entries from Upper onward one slot to the right, starting at the end so that
        ' no entry is overwritten before it is copied. The new entry then fills Upper.
        For j = arrPhenotypeAccrossAll.Length - 1 To UpperValue Step -1
            arrPhenotypeAccrossAll(j) = arrPhenotypeAccrossAll(j - 1)
        Next
        arrPhenotypeAccrossAll(UpperValue) = lMyValue
    End Sub
End Class
