Imports Supplement

''' <summary>
''' Each test drives a Supplement screen on the UI thread through Ui.Run. It writes its inputs into
''' a fresh temporary folder, opens the tool from a new main window, sets controls, presses buttons
''' with dialogs answered, and then checks the bound grid tables and the files written. The shared
''' fields below are reassigned by every test, so the tests rely on running one at a time.
''' </summary>
Public Class SupplementTests
    ''' <summary>
    ''' Assigned by OpenTool, which replaces it without disposing the previous window. A test that
    ''' opens a second tool, as MergeOfFilesByRowsAndByColumns does, disposes the first window
    ''' before calling OpenTool again.
    ''' </summary>
    Private oMain As VAT.frmMain
    ''' <summary>
    ''' Set from NewFolder, so it ends in a directory separator; WriteMatrix and the tests build
    ''' paths by plain concatenation with &amp;, which depends on that separator.
    ''' </summary>
    Private sFolder As String
    ''' <summary>
    ''' Tests assign the folder property that a screen uses (FileDifAmongPopulations, FilePathMerge,
    ''' FilePathMergeDistanceMatrix) before calling OpenTool.
    ''' </summary>
    Private ReadOnly oConfig As New Common.Config.clsConfig("")

    ''' <summary>
    ''' A screen as Supplement.frmMenu opens it in the main window, the menu opened by the start
    ''' menu's Supplement button.
    ''' </summary>
    Private Function OpenTool(ByVal sButton As String) As Form
        oMain = NewMainWindow()
        ' Single fails unless the new main window holds exactly one VAT start menu among its MDI
        ' children.
        Press(oMain.MdiChildren.OfType(Of VAT.frmMenu).Single, "cmdSupplement")
        ' Through Imports Supplement, frmMenu here is Supplement's menu, a different type from the
        ' VAT.frmMenu on the line above.
        Press(oMain.MdiChildren.OfType(Of frmMenu).Single, sButton)
        ' Single requires the tool screen to be the only MDI child left after the button press, so
        ' any menu still open makes the call throw.
        Return oMain.MdiChildren.Single
    End Function

    ''' <summary>
    ''' A tab-separated matrix file, one line a row.
    ''' </summary>
    Private Function WriteMatrix(ByVal sName As String, ByVal ParamArray arrRows() As String) As String
        ' Spaces become tabs, so callers write cells separated by spaces and no cell can hold a
        ' space; "A B1 1 10" is four cells. Rows are joined by CRLF with no line ending after the
        ' last row.
        IO.File.WriteAllText(sFolder & sName, String.Join(vbCrLf, arrRows.Select(Function(s) s.Replace(" ", vbTab))))
        Return sFolder & sName
    End Function

    ''' <summary>
    ''' Picks sPath in the screen's folder dialog, as cmdPath opens it.
    ''' </summary>
    Private Sub ChooseFolder(ByVal oForm As Form, ByVal sPath As String)
        ' The dialog sits in the form's private field _FolderBrowserDialog1, read by reflection;
        ' if the field has another name, GetField returns Nothing and this line throws.
        ' SelectedPath is set before cmdPath opens the dialog, and the trailing "/" that NewFolder
        ' may append is trimmed off.
        CType(oForm.GetType.GetField("_FolderBrowserDialog1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oForm), FolderBrowserDialog).SelectedPath = sPath.TrimEnd("/"c)
        ' The folder dialog is neither a message box nor a file dialog, so it reaches the answer
        ' callback, which clicks its OK button.
        AnsweringDialogs(Sub() Press(oForm, "cmdPath"), answer:=Sub(f) f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick())
    End Sub

    ''' <summary>
    ''' Reads one cell of the grid's bound table and rounds it to 4 decimals, so asserts can compare
    ''' against exact literals such as 0.625; CDbl parses with the en-US culture that Ui.Run's
    ''' thread sets.
    ''' </summary>
    Private Function Number(ByVal oForm As Control, ByVal sGrid As String, ByVal iRow As Integer, ByVal iColumn As Integer) As Double
        Return Math.Round(CDbl(Table(oForm, sGrid).Rows(iRow)(iColumn)), 4)
    End Function

    <Fact>
    Public Sub DifferentiationAmongPopulations()
        Ui.Run(Sub()
                   sFolder = NewFolder()
                   ' Across p1's four rows d1 is always 1 and d2 alternates between 1 and 0, while
                   ' both columns are 0 in p2's two rows; this gives the within and pooled values
                   ' in the comment below.
                   WriteDataFile(sFolder, "p1.vat", {"d1", "d2"}, {"a,1,1", "b,1,0", "c,1,1", "d,1,0"})
                   WriteDataFile(sFolder, "p2.vat", {"d1", "d2"}, {"e,0,0", "f,0,0"})
                   oConfig.FileDifAmongPopulations = sFolder
                   Dim oForm = OpenTool("cmdDifAmongPopulations")
                   Press(oForm, "btnToRunAll")
                   Find(Of TextBox)(oForm, "txtSerialNumber").Text = "3"
                   ' No file name and no answer are given, so only message boxes are answered,
                   ' each with Yes/OK.
                   AnsweringDialogs(Sub() Press(oForm, "cmdMerge"))
                   ' Hs: 0.25 and 0 within, 0.4444 pooled, so DU 0.2778 and GU 0.625.
                   Dim arrGU = Row(oForm, "DataGridHs", "Hs_GU")
                   ' 0.625 is DU over the pooled Hs, 0.2778 / 0.4444. DU fits the pooled value
                   ' less the within values weighted by row counts, 0.4444 − (4 × 0.25 + 2 × 0) /
                   ' 6.
                   Assert.Equal(0.625, CDbl(arrGU(1)), 3)
                   Assert.InRange(CDbl(arrGU(2)), 0.0, 1.0)
                   ' The Hs_GU row is expected to hold exactly seven cells, its label included.
                   Assert.Equal(7, arrGU.Length)
                   Assert.True(IO.File.Exists(IO.Path.Combine(sFolder, "MergeLog", "MergeFile.txt")))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub MergeOfFilesByRowsAndByColumns()
        Ui.Run(Sub()
                   Dim oReaders As New Common.clsCommonFunction
                   sFolder = NewFolder()
                   ' Type 3 is not binary, so "a,5" goes to DATAENTRY and the 0/1 row "a,1,0,1" to
                   ' DATADECODE; the single matrix line is one resample.
                   WriteDataFile(sFolder, "p1.vat", {"x", "y", "z"}, {"a,5"}, {"0"}, iDataType:=3, arrDecode:={"a,1,0,1"})
                   WriteDataFile(sFolder, "p2.vat", {"x", "y", "z"}, {"b,2"}, {"0"}, iDataType:=3, arrDecode:={"b,0,1,0"})
                   oConfig.FilePathMerge = sFolder
                   Dim oForm = OpenTool("cmdMergeOfFiles")
                   Press(oForm, "btnToRunAll")
                   ' The file dialog that cmdMerge opens is answered with rows.vat in the same
                   ' folder.
                   AnsweringDialogs(Sub() Press(oForm, "cmdMerge"), sFolder & "rows.vat")
                   ' The coded rows of both files.
                   Assert.Equal({"a,1,0,1", "b,0,1,0"}, oReaders.getDataCode(sFolder & "rows.vat").Split(ControlChars.Cr).Select(Function(s) s.Trim).OrderBy(Function(s) s))
                   Assert.Equal("2", oReaders.getRowsCount(sFolder & "rows.vat"))
                   ' The set of workbooks taken before the export lets OpenNew find exactly the
                   ' one workbook this export saves.
                   Dim oBefore = SavedWorkbooks.Existing()
                   Press(oForm, "cmdExcelComparisonOfIndividuals")
                   Using oBook = SavedWorkbooks.OpenNew(oBefore)
                       ' "5" is the entry value of p1's row a, so the comparison sheet must carry
                       ' raw entries and not only the decoded 0/1 values.
                       Assert.Contains(oBook.Worksheet(1).CellsUsed, Function(c) c.GetString = "5")
                   End Using
                   oMain.Dispose()

                   ' A fresh folder keeps p1.vat and p2.vat out of the column merge's file list.
                   sFolder = NewFolder()
                   ' Both files use the row name a, so the column merge has one row to join across
                   ' the two files.
                   WriteDataFile(sFolder, "p3.vat", {"d1", "d2"}, {"a,1,0"}, {"0"})
                   WriteDataFile(sFolder, "p4.vat", {"d1", "d2"}, {"a,0,1"}, {"0"})
                   oConfig.FilePathMerge = sFolder
                   oForm = OpenTool("cmdMergeOfFiles")
                   Press(oForm, "btnToRunAll")
                   Find(Of RadioButton)(oForm, "rdoColumn").Checked = True
                   AnsweringDialogs(Sub() Press(oForm, "cmdMerge"), sFolder & "columns.vat")
                   ' The second file's columns repeat d1 and d2 and are expected with a "_1"
                   ' suffix; the leading comma matches the empty name cell that WriteDataFile
                   ' writes in COLOMNNAME.
                   Assert.Equal(",d1,d2,d1_1,d2_1", oReaders.getColomnName(sFolder & "columns.vat"))
                   ' One row name plus four values, two from each file, gives five comma-separated
                   ' fields.
                   Assert.Equal(5, oReaders.getDataEntry(sFolder & "columns.vat").Split(","c).Length)
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub MetaboliteDistances()
        Ui.Run(Sub()
                   sFolder = NewFolder()
                   ' A's third row comes last, apart from A's other rows, so the check depends on
                   ' grouping by the key column and not on adjacent rows. Both columns of A and B
                   ' run 1–3 / 10–12 against 7–9 / 10–12, and C runs 1–3 / 20–22.
                   Dim sFile = WriteMatrix("met.txt", "A 1 10", "A 2 11", "B 7 10", "B 8 11", "B 9 12", "C 1 20", "C 2 21", "C 3 22", "A 3 12")
                   Dim oForm = OpenTool("cmdDescriptiveAnalysis")
                   Find(Of TextBox)(oForm, "txtVatPathFile").Text = sFile
                   Find(Of TextBox)(oForm, "txtAllColKeyCount").Text = "1"
                   Find(Of TextBox)(oForm, "txtColKeyCount").Text = "1"
                   Find(Of TextBox)(oForm, "txtOutputPath").Text = sFolder
                   AnsweringDialogs(Sub() Press(oForm, "cmdRun"))
                   ' T: a column scores 1 where the groups' t-test is significant; A and B differ in
                   ' the first of two columns, B and C in both.
                   Assert.Equal({"B", "0.5000", "0.0000", "1.0000"}, Row(oForm, "DataGridDistance", "B"))
                   Assert.True(IO.File.Exists(sFolder & "SumMatrixDistance3.txt"))
                   Find(Of RadioButton)(oForm, "RdoKBDissimilarity").Checked = True
                   Find(Of CheckBox)(oForm, "ChkManhattan").Checked = True
                   Find(Of CheckBox)(oForm, "ChkL").Checked = True
                   Find(Of TextBox)(oForm, "txtL").Text = "0.5"
                   AnsweringDialogs(Sub() Press(oForm, "cmdRun"))
                   ' The L correction of 3 groups: -0.5 d + 0.5 r, r the rows' summed differences.
                   Dim arrKB = Row(oForm, "DataGridResultManhattanKB", "B").Skip(1).Select(Function(x) CDbl(x)).ToArray
                   Dim arrL = Row(oForm, "DataGridResultManhattanKBMarL", "B").Skip(1).Select(Function(x) CDbl(x)).ToArray
                   Dim arrC = Row(oForm, "DataGridResultManhattanKB", "C").Skip(1).Select(Function(x) CDbl(x)).ToArray
                   ' dR sums the absolute differences between B's and C's KB rows over all three
                   ' columns.
                   Dim dR As Double = Enumerable.Range(0, 3).Sum(Function(k) Math.Abs(arrKB(k) - arrC(k)))
                   Assert.Equal(-0.5 * arrKB(2) + 0.5 * dR, arrL(2), 3)
                   ' The full sample matrix numbers each group's rows on their own, the last row
                   ' being A's third, and names each column above its values.
                   Dim arrFull() As String = IO.File.ReadAllLines(sFolder & "arrMatrixDistanceFull.txt")
                   Assert.Equal({"", "A_1", "A_2", "B_1"}, arrFull(1).Split(vbTab).Take(4))
                   Assert.StartsWith("A_3" & vbTab, arrFull(10))
                   Find(Of RadioButton)(oForm, "RdoKstDissimilarity").Checked = True
                   Find(Of CheckBox)(oForm, "ChkManhattan").Checked = True
                   AnsweringDialogs(Sub() Press(oForm, "cmdRun"))
                   ' One row for each of the three groups.
                   Assert.Equal(3, Table(oForm, "DataGridResultManhattanKWDU").Rows.Count)
                   Assert.True(IO.File.Exists(sFolder & "arrMatrixDistanceKW.txt"))
                   ' Two key columns: A,B1 and AB,1 are two groups, not one.
                   Find(Of TextBox)(oForm, "txtVatPathFile").Text = WriteMatrix("keys.txt", "A B1 1 10", "A B1 2 11", "AB 1 7 10", "AB 1 8 11")
                   Find(Of TextBox)(oForm, "txtAllColKeyCount").Text = "2"
                   Find(Of TextBox)(oForm, "txtColKeyCount").Text = "2"
                   AnsweringDialogs(Sub() Press(oForm, "cmdRun"))
                   Assert.Equal(2, Table(oForm, "DataGridResultManhattanKWDU").Rows.Count)
                   Find(Of RadioButton)(oForm, "RdoTdissimilarity").Checked = True
                   AnsweringDialogs(Sub() Press(oForm, "cmdRun"))
                   ' The key cells are shown joined by a space.
                   Assert.Equal({"A B1", "AB 1"}, Table(oForm, "DataGridDistance").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
                   oMain.Dispose()
               End Sub)
    End Sub

    ''' <summary>
    ''' Matrices queued through the import dialog with tab-separated columns; with bNames, a header
    ''' row and a name column.
    ''' </summary>
    Private Function QueueMatrices(ByVal oForm As Form, ByVal bNames As Boolean, ByVal ParamArray arrFiles() As String) As Form
        ' Each file is selected and sent with btnToRun, which opens an import dialog answered by
        ' the callback; the form is returned so that calls can be chained, as in
        ' CombinedDissimilarity.
        For Each sFile As String In arrFiles
            Find(Of ListBox)(oForm, "lstFiles").SelectedItem = sFile
            ' lstAnswered in AnsweringDialogs makes the callback run once for each dialog, even if
            ' the timer ticks again before the dialog closes.
            AnsweringDialogs(Sub() Press(oForm, "btnToRun"), answer:=Sub(f)
                                                                         Find(Of CheckBox)(f, "chcFirstRow").Checked = bNames
                                                                         Find(Of CheckBox)(f, "chcFirstColumn").Checked = bNames
                                                                         ' Index 3 is the delimiter entry matching the tabs
                                                                         ' that WriteMatrix writes.
                                                                         Find(Of ComboBox)(f, "cboColumnDelmiter").SelectedIndex = 3
                                                                         Press(f, "cmdOk")
                                                                     End Sub)
        Next
        Return oForm
    End Function

    <Fact>
    Public Sub CombinedDissimilarity()
        Ui.Run(Sub()
                   sFolder = NewFolder()
                   WriteMatrix("m1.txt", "x S1 S2 S3", "S1 0 2 4", "S2 2 0 8", "S3 4 8 0")
                   WriteMatrix("m2.txt", "0 1 1", "1 0 1", "1 1 0")
                   WriteMatrix("m3.txt", "0 9 9", "9 0 9", "9 9 0")
                   oConfig.FilePathMergeDistanceMatrix = sFolder
                   ' Only m1 carries a header row and a name column, so the calls are chained: m1
                   ' is queued with names, then m2 and m3 without.
                   Dim oForm = QueueMatrices(QueueMatrices(OpenTool("cmdADO"), True, "m1.txt"), False, "m2.txt", "m3.txt")
                   ' Taken back: the weights are again one half each, and the result tab goes.
                   Find(Of ListBox)(oForm, "lstFilesToRun").SelectedItem = "m3.txt"
                   Press(oForm, "btnFromRun")
                   ' Checking ChkSaveToFile opens the save dialog, so the change is made inside
                   ' AnsweringDialogs, which answers with combined.txt.
                   AnsweringDialogs(Sub() Find(Of CheckBox)(oForm, "ChkSaveToFile").Checked = True, sFolder & "combined.txt")
                   Press(oForm, "cmdMerge")
                   ' Half of each matrix over its largest value: 0.5 * 2 / 8 + 0.5 * 1 / 1.
                   Assert.Equal(0.625, Number(oForm, "DataGridMerge", 0, 2))
                   ' S2 against S3: 0.5 × 8 / 8 + 0.5 × 1 / 1 = 1.0.
                   Assert.Equal(1.0, Number(oForm, "DataGridMerge", 1, 3))
                   ' The names come from m1's header, with " " as the corner column.
                   Assert.Equal({" ", "S1", "S2", "S3"}, Table(oForm, "DataGridMerge").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
                   Assert.Contains(Find(Of TabControl)(oForm, "TabFrequ").TabPages.Cast(Of TabPage), Function(p) p.Name = "TabResult")
                   Assert.Contains("0.625", IO.File.ReadAllText(sFolder & "combined.txt"))
                   ' Another folder drops the queued files and their weights, so its own m1.txt
                   ' can be queued.
                   Dim sOther As String = NewFolder()
                   ' m2's copy is a 3 × 3 matrix without names, so it is queued with bNames False.
                   IO.File.Copy(sFolder & "m2.txt", sOther & "m1.txt")
                   ChooseFolder(oForm, sOther)
                   QueueMatrices(oForm, False, "m1.txt")
                   ' One queued row shows that the old queue of m1 and m2 was cleared.
                   Assert.Equal(1, Table(oForm, "DataGridMy").Rows.Count)
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub CombinedDissimilarityRefusesAMatrixOfAnotherSize()
        Ui.Run(Sub()
                   sFolder = NewFolder()
                   WriteMatrix("m1.txt", "0 2 4", "2 0 8", "4 8 0")
                   WriteMatrix("m2.txt", "0 1", "1 0")
                   oConfig.FilePathMergeDistanceMatrix = sFolder
                   Dim oForm = QueueMatrices(OpenTool("cmdADO"), False, "m1.txt", "m2.txt")
                   ' m1 is 3 × 3 and m2 is 2 × 2; Single requires exactly one message box during
                   ' the merge.
                   Assert.Contains("differs from the first file", AnsweringDialogs(Sub() Press(oForm, "cmdMerge")).Single)
                   ' A DataSource of Nothing means no result table was bound after the refusal.
                   Assert.Null(Find(Of DataGrid)(oForm, "DataGridMerge").DataSource)
                   oMain.Dispose()
               End Sub)
    End Sub

    ''' <summary>
    ''' Four individuals, P1 the first two and P2 the last two.
    ''' </summary>
    Private Function WriteDistances() As String
        ' Symmetric with a zero diagonal and no names; it is written into sFolder, so the caller
        ' must set sFolder first.
        Return WriteMatrix("d.txt", "0 0.2 0.8 0.6", "0.2 0 0.4 1", "0.8 0.4 0 0.2", "0.6 1 0.2 0")
    End Function

    <Fact>
    Public Sub DiversityAndDistance()
        Ui.Run(Sub()
                   sFolder = NewFolder()
                   Dim oForm = OpenTool("cmdDiversityAndDistance")
                   Find(Of TextBox)(oForm, "txtVatPathFile").Text = WriteDistances()
                   Find(Of ComboBox)(oForm, "cboColumnDelmiter").SelectedIndex = 3
                   Dim dtPopulations = Table(oForm, "DataGridDiversityAndDistanceGroop")
                   ' The grid is expected to start with one row, which is overwritten; P1 gets
                   ' individuals 1 and 2, and the added row gives P2 individuals 3 and 4.
                   dtPopulations.Rows(0).ItemArray = {"1", "P1", "1", "2"}
                   dtPopulations.Rows.Add("2", "P2", "3", "4")
                   ' Without an output folder the run stops and asks for one.
                   Assert.Contains("output path", AnsweringDialogs(Sub() Press(oForm, "cmdRun")).Single)
                   Find(Of TextBox)(oForm, "txtOutputPath").Text = sFolder
                   AnsweringDialogs(Sub() Press(oForm, "cmdRun"))
                   ' ADW: the mean of each 2 x 2 block, diagonal included. KW: the least pairing
                   ' of two individuals over 2. KB: the least pairing across the blocks over 2.
                   Assert.Equal(0.1, Number(oForm, "DataGridADW", 0, 1))
                   Assert.Equal(0.2, Number(oForm, "DataGridKW", 1, 1))
                   Assert.Equal(0.5, Number(oForm, "DataGridKB", 1, 1))
                   ' DAD: ADB 0.7 less the mean of the ADW values.
                   Assert.Equal(0.6, Number(oForm, "DataGridDAD", 1, 1))
                   Assert.True(IO.File.Exists(sFolder & "DAD.txt"))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub ObdefenMartinov()
        Ui.Run(Sub()
                   sFolder = NewFolder()
                   Dim oForm = OpenTool("cmdObdefenMartinov")
                   Find(Of TextBox)(oForm, "txtVatPathFile").Text = WriteDistances()
                   Find(Of TextBox)(oForm, "txtOutputPath").Text = sFolder
                   Find(Of TextBox)(oForm, "txtIteration").Text = "1"
                   Find(Of RadioButton)(oForm, "rdoL").Checked = True
                   Find(Of TextBox)(oForm, "txtL").Text = "0.5"
                   AnsweringDialogs(Sub() Press(oForm, "cmdKbMar"))
                   ' L 0.5 of 4 individuals: a quarter of the rows' summed differences, 1.2.
                   Assert.Equal(0.3, Number(oForm, "DataGrid1", 0, 1))
                   Assert.Contains("Iteration number=1", IO.File.ReadAllText(sFolder & "Obdefen-Martinov.txt"))
                   Find(Of RadioButton)(oForm, "rdoDkmNornalazid").Checked = True
                   AnsweringDialogs(Sub() Press(oForm, "cmdKbMar"))
                   ' d 0.2 is below the largest column gap 0.4: 0.2 * 0.2 + 0.8 * 0.4.
                   Assert.Equal(0.36, Number(oForm, "DataGrid1", 0, 1))
                   ' The same matrix under a header row alone.
                   Find(Of TextBox)(oForm, "txtVatPathFile").Text = WriteMatrix("h.txt", "a b c d", "0 0.2 0.8 0.6", "0.2 0 0.4 1", "0.8 0.4 0 0.2", "0.6 1 0.2 0")
                   ' With the header row skipped, the values and so the result 0.36 stay the same.
                   Find(Of CheckBox)(oForm, "chcFirstRow").Checked = True
                   AnsweringDialogs(Sub() Press(oForm, "cmdKbMar"))
                   Assert.Equal(0.36, Number(oForm, "DataGrid1", 0, 1))
                   ' With no row labels printed, the header line has no corner cell.
                   Assert.Contains("0" & vbCrLf & "a" & vbTab, IO.File.ReadAllText(sFolder & "Obdefen-Martinov.txt"))
                   ' The same matrix under a name column alone.
                   Find(Of TextBox)(oForm, "txtVatPathFile").Text = WriteMatrix("c.txt", "a 0 0.2 0.8 0.6", "b 0.2 0 0.4 1", "c 0.8 0.4 0 0.2", "d 0.6 1 0.2 0")
                   ' The header option is cleared first, so that c.txt is read with only the name
                   ' column.
                   Find(Of CheckBox)(oForm, "chcFirstRow").Checked = False
                   Find(Of CheckBox)(oForm, "chcFirstColumn").Checked = True
                   AnsweringDialogs(Sub() Press(oForm, "cmdKbMar"))
                   Assert.Equal(0.36, Number(oForm, "DataGrid1", 0, 1))
                   ' Output rows start with the names from the name column.
                   Assert.Contains(vbCrLf & "d" & vbTab & "0.6" & vbTab, IO.File.ReadAllText(sFolder & "Obdefen-Martinov.txt"))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub NormalizationBothWays()
        Ui.Run(Sub()
                   sFolder = NewFolder()
                   Dim oForm = OpenTool("cmdNormalizationMatrix")
                   ' The largest value is 4, so B's row 4, 2 becomes 1.000 and 0.500, and the
                   ' dissimilarity grid holds one minus those, 0.000 and 0.500.
                   Find(Of TextBox)(oForm, "txtVatPathFile").Text = WriteMatrix("n.txt", "A B", "A 0 4", "B 4 2")
                   ' FullName has no trailing separator, and the output is still expected inside
                   ' out, named after the input file n.txt.
                   Find(Of TextBox)(oForm, "txtOutputPath").Text = IO.Directory.CreateDirectory(sFolder & "out").FullName
                   ' With the column delimiter not chosen the run stops and asks for it.
                   Assert.Contains("Column Delimiter", AnsweringDialogs(Sub() Press(oForm, "cmdRun")).Single)
                   Find(Of ComboBox)(oForm, "cboColumnDelmiter").SelectedIndex = 3
                   Find(Of CheckBox)(oForm, "chcFirstRow").Checked = True
                   Find(Of CheckBox)(oForm, "chcFirstColumn").Checked = True
                   ' Both choices are expected to fill the two grids with the same values.
                   For Each sRadio In {"rdoSimilerity", "rdoDisemilerity"}
                       Find(Of RadioButton)(oForm, sRadio).Checked = True
                       ' Exactly one message box, whose text is "Ok" once trimmed.
                       Assert.Equal("Ok", AnsweringDialogs(Sub() Press(oForm, "cmdRun")).Single.Trim)
                       Assert.Equal({"B", "1.000", "0.500"}, Row(oForm, "DataGridNormalizetion", "B"))
                       Assert.Equal({"B", "0.000", "0.500"}, Row(oForm, "DataGridDisimelerity", "B"))
                   Next
                   ' Read after the loop, with rdoDisemilerity the last choice made.
                   Assert.Equal("Similarity", Find(Of TabControl)(oForm, "TabDataResult").TabPages(2).Text)
                   Assert.True(IO.File.Exists(IO.Path.Combine(sFolder, "out", "n_Normalizetion.txt")))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub MoveMatrix()
        Ui.Run(Sub()
                   sFolder = NewFolder()
                   oConfig.FilePathMergeDistanceMatrix = sFolder
                   Press(OpenTool("cmdADO"), "Button1")
                   ' The mover is found in Application.OpenForms and not among the main window's
                   ' MDI children, so it is disposed on its own at the end.
                   Dim oForm = Application.OpenForms.OfType(Of frmMoveMatrix).Single
                   Find(Of TextBox)(oForm, "txtRow").Text = "2"
                   Find(Of TextBox)(oForm, "txtColumns").Text = "2"
                   Press(oForm, "cmdGo")
                   ' The grid rows exist once cmdGo has built a 2 × 2 table.
                   Table(oForm, "DataGridGetArray").Rows(0).ItemArray = {"1", "2"}
                   Table(oForm, "DataGridGetArray").Rows(1).ItemArray = {"3", "4"}
                   Find(Of RadioButton)(oForm, "rdoRow").Checked = True
                   Table(oForm, "DataGridVector").Rows(0).ItemArray = {"1", "0"}
                   Press(oForm, "cmdRun")
                   ' The rows came out swapped, which fits the vector entries read as zero-based
                   ' source rows: output row 0 takes row 1, and output row 1 takes row 0.
                   Assert.Equal("3,4;1,2", String.Join(";", Table(oForm, "DataGridSetArray").Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray))))
                   ' A cell left blank counts as 0.
                   Table(oForm, "DataGridGetArray").Rows(1).ItemArray = {"3", ""}
                   Press(oForm, "cmdRun")
                   Assert.Equal("3,0;1,2", String.Join(";", Table(oForm, "DataGridSetArray").Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray))))
                   oForm.Dispose()
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub GroupBuilderRunSavedAndReloaded()
        Ui.Run(Sub()
                   sFolder = NewFolder()
                   ' Both files are binary with two resample lines each, which the Nei 1972
                   ' standard error below is computed over.
                   WriteDataFile(sFolder, "a.vat", {"d1", "d2"}, {"a0,1,1", "a1,0,0"}, {"0,0", "0,1"})
                   WriteDataFile(sFolder, "b.vat", {"d1", "d2"}, {"b0,1,1", "b1,0,1"}, {"0,1", "0,1"})
                   oConfig.FilePathMergeDistanceMatrix = sFolder
                   Press(OpenTool("cmdADO"), "cmdGroupBuilder")
                   Dim oForm = Application.OpenForms.OfType(Of frmGroupBuilder).Single
                   ChooseFolder(oForm, sFolder)
                   ' Each file is queued and then added as a group of its own, so a.vat becomes
                   ' group 1 and b.vat group 2, the numbers entered below.
                   For Each sFile In {"a.vat", "b.vat"}
                       Find(Of ListBox)(oForm, "lstFiles").SelectedItem = sFile
                       Press(oForm, "btnToRun")
                       Press(oForm, "cmdAddGroup")
                   Next
                   Find(Of TextBox)(oForm, "txtGroup1").Text = "1"
                   Find(Of TextBox)(oForm, "txtGroup2").Text = "2"
                   Find(Of CheckBox)(oForm, "ChkSimple").Checked = True
                   ' cmdRun opens a save dialog, answered with groups.xml, which the reload below
                   ' reads.
                   AnsweringDialogs(Sub() Press(oForm, "cmdRun"), sFolder & "groups.xml")
                   ' Nei 1972 over the resample pairs: 0.173 with standard error 0.029.
                   Assert.Equal("0.173", Row(oForm, "DataGridNei1972", "P2")(1))
                   Assert.Equal("0.029", Row(oForm, "DataGridNei1972SD", "P2")(1))
                   oForm.Dispose()
                   ' The ADO screen is the main window's only MDI child left, and a fresh builder
                   ' screen is opened from it to load the saved file.
                   Press(oMain.MdiChildren.Single, "cmdGroupBuilder")
                   oForm = Application.OpenForms.OfType(Of frmGroupBuilder).Single
                   AnsweringDialogs(Sub() Press(oForm, "cmdPathGroupFiles"), sFolder & "groups.xml")
                   Assert.Equal(2, Find(Of TreeView)(oForm, "TreeView1").Nodes.Count)
                   Assert.Equal("0.173", Row(oForm, "DataGridNei1972", "P2")(1))
                   ' Loaded again on the same screen, the file replaces what the first load put there.
                   AnsweringDialogs(Sub() Press(oForm, "cmdPathGroupFiles"), sFolder & "groups.xml")
                   ' Still two nodes after the second load, not four.
                   Assert.Equal(2, Find(Of TreeView)(oForm, "TreeView1").Nodes.Count)
                   Assert.Equal("0.173", Row(oForm, "DataGridNei1972", "P2")(1))
                   oForm.Dispose()
                   oMain.Dispose()
               End Sub)
    End Sub
End Class
