Imports DataEntry

Public Class DataEntryTests
    ''' <summary>
    ''' The main window, set by OpenWizard and disposed at the end of each test.
    ''' </summary>
    Private oMain As VAT.frmMain
    ''' <summary>
    ''' The folder of the current test, set by OpenWizard; OpenGrid writes its file there, and saved
    ''' files are read back from it.
    ''' </summary>
    Private sFolder As String
    ''' <summary>
    ''' Reads back the parts of a saved .vat file: data, column names, row count, cut-off value and
    ''' comment.
    ''' </summary>
    Private ReadOnly oReaders As New Common.clsCommonFunction

    ''' <summary>
    ''' The wizard as the main window's Applications > Data entry opens it, on a new folder.
    ''' </summary>
    Private Function OpenWizard() As frmWizard
        ' sFolder is set here, before OpenGrid writes into it.
        sFolder = NewFolder()
        Dim oConfig As New Common.Config.clsConfig("")
        ' This is set before the main window is made; the save test expects the new file in this
        ' folder.
        oConfig.FilePath = sFolder
        oMain = NewMainWindow()
        oMain.setDataEntry()
        ' Single fails unless exactly one wizard is open.
        Return oMain.MdiChildren.OfType(Of frmWizard).Single
    End Function

    ''' <summary>
    ''' The grid on a file opened through the wizard.
    ''' </summary>
    Private Function OpenGrid(ByVal iDataType As Integer, ByVal ParamArray arrRows() As String) As frmDataEntry
        Dim oWizard = OpenWizard()
        Find(Of RadioButton)(oWizard, "rdoOpen").Checked = True
        ' The file is written with columns d1 and d2 and the given data type, and its path goes
        ' into the box.
        Find(Of TextBox)(oWizard, "txtOpenFile").Text = WriteDataFile(sFolder, "p.vat", {"d1", "d2"}, arrRows, iDataType:=iDataType)
        Press(oWizard, "cmdFinish")
        Return oMain.MdiChildren.OfType(Of frmDataEntry).Single
    End Function

    Private Function Cells(ByVal oGrid As frmDataEntry) As String
        ' Rows are joined by ";" and cells by ",", with the name first, e.g. i1,1,0;i2,0,1.
        Return String.Join(";", Table(oGrid, "grdData").Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray.Select(Function(v) CStr(v)))))
    End Function

    ''' <summary>
    ''' An item of the main window's Function menu, by its place in the menu.
    ''' </summary>
    Private Sub FunctionMenu(ByVal ParamArray arrIndex() As Integer)
        ' MenuItems(2) is the Function menu, and each index goes one level down, so
        ' FunctionMenu(9, 1) clicks item 1 of submenu 9 and FunctionMenu(4) clicks a top item.
        Dim oItem As MenuItem = oMain.Menu.MenuItems(2)
        For Each i As Integer In arrIndex
            oItem = oItem.MenuItems(i)
        Next
        oItem.PerformClick()
    End Sub

    <Fact>
    Public Sub NewDataIsSavedForTheReaders()
        Ui.Run(Sub()
                   Dim oWizard = OpenWizard()
                   ' Seven data types are offered.
                   Assert.Equal(7, Find(Of ComboBox)(oWizard, "cboDataType").Items.Count)
                   Find(Of ComboBox)(oWizard, "cboDataType").SelectedValue = "1"
                   Find(Of TextBox)(oWizard, "txtRows").Text = "2"
                   Find(Of TextBox)(oWizard, "txtColumns").Text = "3"
                   Find(Of TextBox)(oWizard, "txtMaxValue").Text = "9"
                   Find(Of TextBox)(oWizard, "txtCutOffValue").Text = "5"
                   Find(Of TextBox)(oWizard, "txtComment").Text = "field 1"
                   Find(Of TextBox)(oWizard, "txtFileName").Text = "new"
                   Press(oWizard, "cmdFinish")
                   Dim oGrid = oMain.MdiChildren.OfType(Of frmDataEntry).Single
                   ' Two rows named 1 and 2, with three empty value columns.
                   Assert.Equal("1,,,;2,,,", Cells(oGrid))
                   Table(oGrid, "grdData").Rows(0).ItemArray = {"a", "1", "5", "9"}
                   Table(oGrid, "grdData").Rows(1).ItemArray = {"b", "0", "7", "3"}
                   ' The first item of the first menu saves to sFolder under the typed file name
                   ' with .vat added.
                   oMain.Menu.MenuItems(0).MenuItems(0).PerformClick()
                   Dim sFile As String = sFolder & "new.vat"
                   Assert.Equal("a,1,5,9" & vbCrLf & "b,0,7,3", oReaders.getDataEntry(sFile))
                   ' The header row is an empty name cell followed by the new columns 1, 2 and 3.
                   Assert.Equal(",1,2,3", oReaders.getColomnName(sFile))
                   Assert.Equal("2", oReaders.getRowsCount(sFile))
                   Assert.Equal("5", oReaders.getCutOffValue(sFile))
                   Assert.Equal("field 1", oReaders.getFileComment(sFile))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub WizardRefusesRowsThatAreNotANumber()
        Ui.Run(Sub()
                   Dim oWizard = OpenWizard()
                   Find(Of TextBox)(oWizard, "txtRows").Text = "two"
                   Find(Of TextBox)(oWizard, "txtFileName").Text = "new"
                   ' The text is refused with one message, and no grid opens.
                   Assert.Contains("Rows must be a number", AnsweringDialogs(Sub() Press(oWizard, "cmdFinish")).Single)
                   Assert.Empty(oMain.MdiChildren.OfType(Of frmDataEntry))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub RowsAndColumnsAreEdited()
        Ui.Run(Sub()
                   Dim oGrid = OpenGrid(2, "i1,1,0", "i2,0,1")
                   Dim grdData = Find(Of DataGrid)(oGrid, "grdData")
                   ' Items 5,0 and 6,1 together add a row named 3 and insert an empty column at
                   ' position 1, before d1.
                   FunctionMenu(5, 0)
                   grdData.CurrentCell = New DataGridCell(0, 1)
                   FunctionMenu(6, 1)
                   Assert.Equal("i1,,1,0;i2,,0,1;3,,,", Cells(oGrid))
                   grdData.CurrentCell = New DataGridCell(0, 3)
                   ' Cell (0, 3) is on d2; item 7,1 deletes the current column.
                   FunctionMenu(7, 1)
                   grdData.CurrentCell = New DataGridCell(1, 0)
                   ' Row 1 is i2; item 7,0 deletes the current row.
                   FunctionMenu(7, 0)
                   grdData.CurrentCell = New DataGridCell(0, 0)
                   ' Item 8,0 renames the current row from i1 to x1; item 8,1 then renames column
                   ' 1 to e1.
                   AnsweringDialogs(Sub() FunctionMenu(8, 0), answer:=InputBoxAnswer("x1"))
                   grdData.CurrentCell = New DataGridCell(0, 1)
                   AnsweringDialogs(Sub() FunctionMenu(8, 1), answer:=InputBoxAnswer("e1"))
                   Assert.Equal("x1,,1;3,,", Cells(oGrid))
                   FunctionMenu(0)
                   ' Item 0 swaps rows and columns: the row names x1 and 3 become columns, and the
                   ' columns e1 and d1 become rows.
                   Assert.Equal({"Name", "x1", "3"}, Table(oGrid, "grdData").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
                   Assert.Equal("e1,,;d1,1,", Cells(oGrid))
                   FunctionMenu(2)
                   ' Item 2 reloads the file as it was opened, dropping every edit.
                   Assert.Equal("i1,1,0;i2,0,1", Cells(oGrid))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub ValuesAreCheckedAndCorrected()
        Ui.Run(Sub()
                   ' i3 holds a 2, while i2 and i4 each hold an empty cell.
                   Dim oGrid = OpenGrid(2, "i1,1,0", "i2,,1", "i3,2,1", "i4,0,")
                   Dim grdData = Find(Of DataGrid)(oGrid, "grdData")
                   Dim sList As String = ""
                   AnsweringDialogs(Sub() FunctionMenu(1, 0), answer:=Sub(f)
                                                                          sList = CType(f, Common.frmMsgBox).txtMsgBox.Text
                                                                          f.Close()
                                                                      End Sub)
                   ' Only the 2 is listed, as row, column and value; empty cells are not listed.
                   Assert.Equal("i3, d1: 2", sList.Trim)
                   FunctionMenu(1, 1)
                   ' Item 1,1 moves to the row of that value, i3.
                   Assert.Equal(2, grdData.CurrentCell.RowNumber)
                   FunctionMenu(9, 0)
                   ' Item 9,0 deletes every row with an empty cell.
                   Assert.Equal("i1,1,0;i3,2,1", Cells(oGrid))
                   FunctionMenu(2)
                   FunctionMenu(9, 1)
                   ' After a reload, item 9,1 deletes every column with an empty cell; d1 and d2
                   ' both have one.
                   Assert.Equal("i1;i2;i3;i4", Cells(oGrid))
                   FunctionMenu(2)
                   AnsweringDialogs(Sub() FunctionMenu(9, 2), answer:=Sub(f)
                                                                          Find(Of TextBox)(f, "txtReplaceWhat").Text = "0"
                                                                          Press(f, "cmdOk")
                                                                      End Sub)
                   FunctionMenu(4)
                   ' The empty cells were filled with 0; item 4 then turns 0 into 1 and 1 into 0,
                   ' and leaves 2 unchanged.
                   Assert.Equal("i1,0,1;i2,1,0;i3,2,0;i4,1,1", Cells(oGrid))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub RegularValuesAreReplacedWithinTheirLimits()
        Ui.Run(Sub()
                   Dim oWizard = OpenWizard()
                   Find(Of ComboBox)(oWizard, "cboDataType").SelectedValue = "1"
                   Find(Of TextBox)(oWizard, "txtRows").Text = "1"
                   Find(Of TextBox)(oWizard, "txtColumns").Text = "2"
                   Find(Of TextBox)(oWizard, "txtMaxValue").Text = "9"
                   Find(Of TextBox)(oWizard, "txtFileName").Text = "r"
                   Press(oWizard, "cmdFinish")
                   Dim oGrid = oMain.MdiChildren.OfType(Of frmDataEntry).Single
                   ' 12 already exceeds the maximum of 9, yet it can still be found.
                   Table(oGrid, "grdData").Rows(0).ItemArray = {"a", "3", "12"}
                   Dim lstMessages As List(Of String) = Nothing
                   Dim bStillOpen As Boolean
                   AnsweringDialogs(Sub() FunctionMenu(3), answer:=Sub(f)
                                                                       Find(Of TextBox)(f, "txtFindWhat").Text = "12"
                                                                       Find(Of TextBox)(f, "txtReplaceWhat").Text = "15"
                                                                       lstMessages = AnsweringDialogs(Sub() Press(f, "cmdOk"))
                                                                       bStillOpen = f.Visible
                                                                       Find(Of TextBox)(f, "txtReplaceWhat").Text = "9"
                                                                       Press(f, "cmdOk")
                                                                   End Sub)
                   ' 15 is refused with one message and the dialog stays open; the second
                   ' replacement, 9, fits.
                   Assert.Contains("does not fit the data type", lstMessages.Single)
                   Assert.True(bStillOpen)
                   Assert.Equal("a,3,9", Cells(oGrid))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub RowsWithInvalidCodesAreDeleted()
        Ui.Run(Sub()
                   ' Data type 3 holds octal codes: 19 has the digit 9, so only i2 is removed, and
                   ' the empty i3 stays.
                   Dim oGrid = OpenGrid(3, "i1,17", "i2,19", "i3,")
                   FunctionMenu(9, 3)
                   Assert.Equal("i1,17;i3,", Cells(oGrid))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedAsTextAndToExcel()
        Ui.Run(Sub()
                   Dim oGrid = OpenGrid(2, "i1,1,0", "i2,0,1")
                   Dim sText As String = sFolder & "p.txt"
                   AnsweringDialogs(Sub() oMain.Menu.MenuItems(0).MenuItems(1).PerformClick(),
                                    answer:=Sub(f)
                                                Find(Of TextBox)(f, "txtFileName").Text = sText
                                                ' File type 1, column delimiter 2 and a first-row
                                                ' header give the tab-separated file below.
                                                Find(Of ComboBox)(f, "cboFileType").SelectedIndex = 1
                                                Find(Of ComboBox)(f, "cboColumnDelmiter").SelectedIndex = 2
                                                Find(Of CheckBox)(f, "chcFirstRow").Checked = True
                                                Press(f, "cmdOk")
                                            End Sub)
                   ' A header row of Name, d1 and d2, then one line per row, each ending with a
                   ' line break.
                   Assert.Equal("Name" & vbTab & "d1" & vbTab & "d2" & vbCrLf & "i1" & vbTab & "1" & vbTab & "0" & vbCrLf & "i2" & vbTab & "0" & vbTab & "1" & vbCrLf, IO.File.ReadAllText(sText))
                   Dim oBefore = SavedWorkbooks.Existing()
                   ' The fourth menu exports the grid with its header on row 4 from column 1, so
                   ' i2's d1 value sits at (6, 2).
                   oMain.Menu.MenuItems(3).PerformClick()
                   Using oBook = SavedWorkbooks.OpenNew(oBefore)
                       Assert.Equal("d2", oBook.Worksheet(1).Cell(4, 3).GetString)
                       Assert.Equal("0", oBook.Worksheet(1).Cell(6, 2).GetString)
                   End Using
                   oMain.Dispose()
               End Sub)
    End Sub
End Class
