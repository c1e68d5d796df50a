Imports DiversityAnalysis

Public Class DiversityAnalysisTests
    Private oMain As Form
    Private sFolder As String

    ''' <summary>
    ''' Two populations of two resamples each (DATA/MATRIX) and a file without resamples, the
    ''' screen opened on their folder as VAT opens it, the listed files queued, simple mismatch
    ''' ticked.
    ''' </summary>
    Private Function OpenScreen() As frmDataEntry
        sFolder = NewFolder()
        ' Resample lines hold 0-based row indexes, so a.vat's resamples are {a0, a0} = {11, 11}
        ' and {a0, a1} = {11, 00}.
        WriteDataFile(sFolder, "a.vat", {"d1", "d2"}, {"a0,1,1", "a1,0,0"}, {"0,0", "0,1"})
        ' Both of b.vat's resamples are {11, 01}.
        WriteDataFile(sFolder, "b.vat", {"d1", "d2"}, {"b0,1,1", "b1,0,1"}, {"0,1", "0,1"})
        ' This file has no resamples.
        WriteDataFile(sFolder, "c.vat", {"d1", "d2"}, {"c0,1,1", "c1,0,1"})
        Dim oConfig As New Common.Config.clsConfig("")
        oConfig.FilePathDiversityAnalysis = sFolder
        oMain = NewMainWindow()
        Dim oForm As New frmDataEntry
        With oForm
            .MdiParent = oMain
            .ControlBox = False
            .psbp = StatusBarOf(oMain)
            .Text = ""
            .Show()
        End With
        Press(oForm, "btnToRunAll")
        Find(Of CheckBox)(oForm, "ChkSimple").Checked = True
        Return oForm
    End Function

    Private Sub Run(ByVal oForm As Form, ByVal sButton As String)
        ' Only the last message is checked.
        Assert.Contains("Action finished with success.", AnsweringDialogs(Sub() Press(oForm, sButton)).Last)
    End Sub

    <Fact>
    Public Sub FileWithoutResamplesIsNotListed()
        Ui.Run(Sub()
                   Dim oForm = OpenScreen()
                   ' The list is sorted because queue order is not checked; c.vat is absent.
                   Assert.Equal({"a.vat", "b.vat"}, Find(Of ListBox)(oForm, "lstFilesToRun").Items.Cast(Of String).OrderBy(Function(s) s))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub WithinRun()
        Ui.Run(Sub()
                   Dim oForm = OpenScreen()
                   Run(oForm, "cmdRunOneFile")
                   Find(Of ComboBox)(oForm, "cboListFileView").SelectedItem = "a.vat"
                   ' The 11 row is read after this button is pressed.
                   Press(oForm, "cmdAverageSE2")
                   ' a.vat's resamples are {11, 11} and {11, 00}: 11 has frequencies 1 and 0.5.
                   Assert.Equal("0.750" & Chr(177) & " 0.250", Row(oForm, "DataGridMatrixOne", "11", 1)(6).Replace(" " & Chr(177), Chr(177)))
                   Press(oForm, "cmdAverageSE1")
                   Dim iA As Integer = Array.IndexOf(Table(oForm, "DataGridVirulenceFrequency").Rows(0).ItemArray, "a.vat")
                   ' d1 is set in 1 and 0.5 of the individuals of the two resamples, giving a mean
                   ' of 0.750, with 0.250 at the end of the cell.
                   Assert.StartsWith("0.750", Row(oForm, "DataGridVirulenceFrequency", "d1")(iA))
                   Assert.EndsWith("0.250", Row(oForm, "DataGridVirulenceFrequency", "d1")(iA))
                   ' d1 and d2 agree in every row of both resamples.
                   Assert.Equal("1", Row(oForm, "DataGridComparisonOfDiff", "d1")(2))
                   ' Both resamples give 1, so the spread is 0.
                   Assert.Equal("0", Row(oForm, "DataGridComparisonOfDiffSD", "d1")(2))
                   Press(oForm, "cmdAverageSE")
                   iA = Array.IndexOf(Table(oForm, "DataGridDiversityParameters").Rows(0).ItemArray, "a.vat")
                   ' Nei's diversity 0 and 0.5; the assignment index 0 and 1.
                   Assert.Matches("^0.250\D+0.250$", Row(oForm, "DataGridDiversityParameters", "Hs")(iA))
                   ' The mean 0.5 of 0 and 1, with 0.500, half their gap, at the end.
                   Assert.Matches("^0.500\D+0.500$", Row(oForm, "DataGridDiversityParameters", "KWm")(iA))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub BetweenRun()
        Ui.Run(Sub()
                   Dim oForm = OpenScreen()
                   Dim sReport As String = sFolder & "report.txt"
                   AnsweringDialogs(Sub() Find(Of CheckBox)(oForm, "ChkSaveToFile").Checked = True, sReport)
                   Run(oForm, "cmdRun")
                   ' In the saved report each population's header, file name and values share a column.
                   Dim arrLines() As String = IO.File.ReadAllLines(sReport)
                   ' The header line starts with two tabs and then P1.
                   Dim iHeader As Integer = Array.FindIndex(arrLines, Function(s) s.StartsWith(vbTab & vbTab & "P1" & vbTab))
                   Dim iColumn As Integer = Array.IndexOf(arrLines(iHeader).Split(vbTab), "P2")
                   Assert.EndsWith(".vat", arrLines(iHeader + 1).Split(vbTab)(iColumn))
                   ' The values carry the ± sign.
                   Assert.Contains(CStr(Chr(177)), arrLines(iHeader + 2).Split(vbTab)(iColumn))
                   ' Nei 1972 of the two resample pairs: -ln(sqrt(0.75)) = 0.1438 and 0.2027.
                   Assert.Equal("0.173", Row(oForm, "DataGridNei1972", "P2")(1))
                   ' 0.029 is half the gap between 0.1438 and 0.2027.
                   Assert.Equal("0.029", Row(oForm, "DataGridNei1972SD", "P2")(1))
                   ' Pooled minus within assignment index: -0.5 and 0.
                   Assert.Equal("-0.250", Row(oForm, "DataGridObdefenGstDUSimple", "P2")(1))
                   ' Half the gap between -0.5 and 0.
                   Assert.Equal("0.250", Row(oForm, "DataGridObdefenGstDUSimpleSD", "P2")(1))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub BetweenRunToExcel()
        Ui.Run(Sub()
                   Dim oForm = OpenScreen()
                   Run(oForm, "cmdRun")
                   Dim oBefore = SavedWorkbooks.Existing()
                   Press(oForm, "cmdExcel")
                   Using oBook = SavedWorkbooks.OpenNew(oBefore)
                       ' The first used cell holding 0.173 in any sheet; 0.029 must be on that
                       ' same sheet.
                       Dim oCell = oBook.Worksheets.SelectMany(Function(s) s.CellsUsed()).First(Function(c) c.GetString = "0.173")
                       Assert.Contains(oCell.Worksheet.CellsUsed(), Function(c) c.GetString = "0.029")
                   End Using
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub WithinRunReport()
        Ui.Run(Sub()
                   Dim oForm = OpenScreen()
                   Dim sReport As String = sFolder & "report.txt"
                   AnsweringDialogs(Sub() Find(Of CheckBox)(oForm, "ChkSaveToFile").Checked = True, sReport)
                   Run(oForm, "cmdRunOneFile")
                   Dim arrLines() As String = IO.File.ReadAllLines(sReport)
                   ' Each phenotype row stands under the header: phenotype, binary pattern, ...
                   Dim iHeader As Integer = Array.FindIndex(arrLines, Function(s) s.StartsWith("Phenotype" & vbTab & "Binary pattern" & vbTab & "Octal"))
                   ' The first phenotype row has the name ph1 and the pattern 00.
                   Assert.Equal({"ph1", "00"}, arrLines(iHeader + 1).Split(vbTab).Take(2))
                   ' The association matrix's header names every column above its rows.
                   Dim iRow As Integer = Array.FindIndex(arrLines, Array.FindIndex(arrLines, Function(s) s.StartsWith("Association")), Function(s) s.StartsWith("d1" & vbTab))
                   Assert.Equal({"d1", "d2"}, arrLines(iRow - 1).Split(vbTab).Skip(1).Take(2))
                   oMain.Dispose()
               End Sub)
    End Sub
End Class
