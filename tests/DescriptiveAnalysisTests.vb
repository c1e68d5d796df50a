Imports DescriptiveAnalysis

Public Class DescriptiveAnalysisTests
    Private oMain As Form
    Private sFolder As String

    ''' <summary>
    ''' Two populations in a new folder, the screen opened on it as VAT opens it, both files queued
    ''' with the screen's button and simple mismatch ticked.
    ''' </summary>
    Private Function OpenScreen() As frmDataEntry
        sFolder = NewFolder()
        ' p1 holds 110, 100, 110 and 001; p2 holds 110, 011 and 001.
        WriteDataFile(sFolder, "p1.vat", {"d1", "d2", "d3"}, {"i1,1,1,0", "i2,1,0,0", "i3,1,1,0", "i4,0,0,1"})
        WriteDataFile(sFolder, "p2.vat", {"d1", "d2", "d3"}, {"j1,1,1,0", "j2,0,1,1", "j3,0,0,1"})
        Dim oConfig As New Common.Config.clsConfig("")
        oConfig.FilePathDescriptiveAnalysis = sFolder
        oMain = NewMainWindow()
        Dim oForm As New frmDataEntry
        With oForm
            .MdiParent = oMain
            .ControlBox = False
            .psbp = StatusBarOf(oMain)
            .Text = ""
            .Show()
        End With
        ' Queues every listed file for the run.
        Find(Of Button)(oForm, "btnToRunAll").PerformClick()
        Find(Of CheckBox)(oForm, "ChkSimple").Checked = True
        Return oForm
    End Function

    Private Sub Click(ByVal oForm As Form, ByVal sButton As String, Optional ByVal sFileName As String = Nothing)
        Dim lstMessages = AnsweringDialogs(Sub() Press(oForm, sButton), sFileName)
        ' Several messages may appear; only the last one, reporting success, is checked.
        Assert.Contains("Action finished with success.", lstMessages.Last)
    End Sub

    ''' <summary>
    ''' The column of file p1.vat in a grid whose first row holds the file names.
    ''' </summary>
    Private Function ColumnOfP1(ByVal oForm As Form, ByVal sGrid As String) As Integer
        ' Gives -1 when p1.vat is not in that row.
        Return Array.IndexOf(Table(oForm, sGrid).Rows(0).ItemArray, "p1.vat")
    End Function

    <Fact>
    Public Sub WithinRun()
        Ui.Run(Sub()
                   Dim oForm = OpenScreen()
                   Click(oForm, "cmdRunOneFile")
                   Find(Of ComboBox)(oForm, "cboListFileView").SelectedItem = "p1.vat"
                   ' Phenotype, binary pattern, octal, reverse octal, hexadecimal, binary decimal, frequency.
                   Assert.Equal({"110", "6", "3", "", "6", "0.500"}, Row(oForm, "DataGridMatrixOne", "110", 1).Skip(1))
                   ' i2 (100) against i1 (110) differs at one of three loci.
                   Assert.Equal("0.333", Row(oForm, "DataMatrixDissimilarity", "i2")(1))
                   ' Three of p1's four individuals have d1 set.
                   Assert.Equal("0.750", Row(oForm, "DataGridVirulenceFrequency", "d1")(ColumnOfP1(oForm, "DataGridVirulenceFrequency")))
                   ' The correlation of d1 (1,1,1,0) with d2 (1,0,1,0) is 0.125 / sqrt(0.1875 ×
                   ' 0.25) = 0.577.
                   Assert.Equal("0.577", Row(oForm, "DataGridComparisonOfDiff", "d1")(2))
                   Dim iP1 As Integer = ColumnOfP1(oForm, "DataGridDiversityParameters")
                   ' Per-locus values of 0.375, 0.5 and 0.375, from frequencies 0.75, 0.5 and
                   ' 0.25, averaged.
                   Assert.Equal("0.417", Row(oForm, "DataGridDiversityParameters", "Hs")(iP1))
                   ' 1 - (0.5² + 0.25² + 0.25²) over the phenotypes 110, 100 and 001.
                   Assert.Equal("0.625", Row(oForm, "DataGridDiversityParameters", "Si")(iP1))
                   ' i1 and i3 pair at 0, and i2 and i4 at 2/3 each, for a total of 4/3 over 4
                   ' individuals.
                   Assert.Equal("0.333", Row(oForm, "DataGridDiversityParameters", "KWm")(iP1))
                   Assert.Equal("comment of p1.vat", Row(oForm, "DataGridFilesComment", "p1.vat", 1)(2))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub BetweenRun()
        Ui.Run(Sub()
                   Dim oForm = OpenScreen()
                   Click(oForm, "cmdRun")
                   ' Phenotypes 110 and 001 stand in both populations.
                   Assert.Equal(2, Table(oForm, "DataCommonPhenoType").Rows.Count)
                   ' P1's column depends on whether p1.vat comes first in the run list.
                   Dim iP1 As Integer = If(Find(Of ListBox)(oForm, "lstFilesToRun").Items(0) = "p1.vat", 6, 7)
                   ' 110 is half of p1.
                   Assert.Equal("0.500", Row(oForm, "DataGridAccrossAll", "110", 1)(iP1))
                   Assert.Equal("0.333", Row(oForm, "DataGridAccrossAll", "110", 1)(8))
                   ' Mean Jx 0.583, Jy 0.556 and Jxy 0.444 give -ln(0.444 / sqrt(0.583 × 0.556)) =
                   ' 0.248.
                   Assert.Equal("0.248", Row(oForm, "DataGridNei1972", "P2")(1))
                   ' Per-locus (HT - HS) / HT is 0.175, 0.029 and 0.175, and their mean is 0.126.
                   Assert.Equal("0.126", Row(oForm, "DataGridNei1973", "P2")(1))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub AcrossAllToExcel()
        Ui.Run(Sub()
                   Dim oForm = OpenScreen()
                   Click(oForm, "cmdRun")
                   Dim oBefore = SavedWorkbooks.Existing()
                   Press(oForm, "cmdExcelAccrossAll")
                   Using oBook = SavedWorkbooks.OpenNew(oBefore)
                       ' The chart's data: a row a population from B4 (P1 first in the run list),
                       ' a column a phenotype that both share.
                       Dim iP1 As Integer = If(Find(Of ListBox)(oForm, "lstFilesToRun").Items(0) = "p1.vat", 4, 5)
                       Assert.Equal("P" & iP1 - 3, oBook.Worksheet(3).Cell(iP1, 2).GetString)
                       ' p1's frequencies of 001 and 110, sorted so that their column order
                       ' doesn't matter.
                       Assert.Equal({0.25, 0.5}, oBook.Worksheet(3).Range(iP1, 3, iP1, 4).Cells.Select(Function(c) Math.Round(CDbl(c.GetString), 3)).OrderBy(Function(d) d))
                   End Using
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub WithinRunReport()
        Ui.Run(Sub()
                   Dim oForm = OpenScreen()
                   Dim sReport As String = sFolder & "report.txt"
                   ' Ticking the box asks for a file, and the answer is sReport.
                   AnsweringDialogs(Sub() Find(Of CheckBox)(oForm, "ChkSaveToFile").Checked = True, sReport)
                   Click(oForm, "cmdRunOneFile")
                   Dim sText As String = IO.File.ReadAllText(sReport)
                   Assert.Contains("Simple Mismatch", sText)
                   ' i2 (100) and i4 (001) differ at two of three loci.
                   Assert.Contains("0.667", sText.Substring(sText.IndexOf("Simple Mismatch")))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub FileWithOtherColumnsIsRefused()
        Ui.Run(Sub()
                   Dim oForm = OpenScreen()
                   ' p3.vat has two columns, where p1 and p2 have three.
                   WriteDataFile(sFolder, "p3.vat", {"d1", "d2"}, {"k1,1,0"})
                   Find(Of Button)(oForm, "btnFromRunAll").PerformClick()
                   Dim lstFiles = Find(Of ListBox)(oForm, "lstFiles")
                   ' p3.vat is put into the list directly.
                   lstFiles.Items.Add("p3.vat")
                   lstFiles.SelectedItem = "p1.vat"
                   Find(Of Button)(oForm, "btnToRun").PerformClick()
                   lstFiles.SelectedItem = "p3.vat"
                   Dim lstMessages = AnsweringDialogs(Sub() Find(Of Button)(oForm, "btnToRun").PerformClick())
                   Assert.Contains("Number of columns in the requested file differs", lstMessages.Single)
                   ' p3.vat is refused, and p1.vat stays the only queued file.
                   Assert.Equal({"p1.vat"}, Find(Of ListBox)(oForm, "lstFilesToRun").Items.Cast(Of String))
                   oMain.Dispose()
               End Sub)
    End Sub
End Class
