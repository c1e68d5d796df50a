Imports Common

Public Class CommonTests
    Public Sub New()
        ' UseProgramCulture runs in the constructor, so it comes before each test of this class.
        UseProgramCulture()
    End Sub

    ''' <summary>
    ''' Four profiles over two loci, 11, 10, 11 and 00, give phenotype frequencies 0.5, 0.25 and
    ''' 0.25, and frequencies of ones per locus of 0.75 and 0.5.
    ''' </summary>
    <Fact>
    Public Sub WithinPopulationIndices()
        Dim o As New clsWithinPopulationDiversity
        o.AllowArithmeticSimple = True
        o.getIndexs(New String() {"11", "10", "11", "00"})
        ' Per locus 1 - p² - q²: 1 - 0.5625 - 0.0625 = 0.375 and 1 - 0.25 - 0.25 = 0.5, averaged
        ' to 0.4375.
        Assert.Equal(0.4375, o.NeiDiversity, 4)
        ' The same value scaled by n / (n - 1) with n = 4.
        Assert.Equal(4 / 3 * 0.4375, o.MulerDiversity, 4)
        ' 1 - (0.5² + 0.25² + 0.25²) = 0.625 over the phenotype frequencies.
        Assert.Equal(0.625, o.Simpson, 4)
        ' -Σ p ln p over those frequencies: 0.5 ln 2 from 11, and 0.25 ln 4 from each of 10 and
        ' 00.
        Assert.Equal(0.5 * Math.Log(2) + 0.5 * Math.Log(4), o.Shannon, 4)
        ' Mean of the 4x4 simple-mismatch matrix, zero diagonal included.
        Assert.Equal(7 / 16, o.ADWSimpleMismatch, 4)
        ' Least total with no individual paired with itself: 11-11, 11-11, 10-00, 00-10.
        Assert.Equal(0.25, o.ASPSimpleMismatch, 4)
        ' Index 0 holds 0, and each later slot is the 1-based column given to that row: 1 to 3, 2
        ' to 4, 3 to 1 and 4 to 2, the pairing above.
        Assert.Equal(New Integer() {0, 3, 4, 1, 2}, o.arrCSimple)
    End Sub

    ''' <summary>
    ''' 11100 and 01110 share ones at loci 2 and 3 (a = 2), differ at loci 1 and 4 (b = c = 1) and
    ''' share a zero at locus 5.
    ''' </summary>
    <Fact>
    Public Sub DissimilarityCoefficients()
        Dim arrRows() As String = {"11100", "01110"}
        Dim o As New clsDissimilarity("")
        o.Square = True
        o.SimpleMismatch(arrRows)
        ' Two mismatches in five loci.
        Assert.Equal(0.4, CDbl(o.DissimilarityArray(1, 0)), 3)
        o.JaccardDissimilarity(arrRows)
        ' (b + c) / (a + b + c) = 2 / 4.
        Assert.Equal(0.5, CDbl(o.DissimilarityArray(1, 0)), 3)
        o.DiceDissimilarity(arrRows)
        ' (b + c) / (2a + b + c) = 2 / 6; with Square set, the cell above the diagonal is read too
        ' and holds the same value.
        Assert.Equal(0.333, CDbl(o.DissimilarityArray(1, 0)), 3)
        Assert.Equal(0.333, CDbl(o.DissimilarityArray(0, 1)), 3)
    End Sub

    <Fact>
    Public Sub TextFileEndingWithRowDelimiter()
        ' Two profiles; the row delimiter after the last one starts no third.
        Dim sFile As String = NewFolder() & "p.txt"
        IO.File.WriteAllText(sFile, "1,1,1,0,0" & vbCrLf & "0,1,1,1,0" & vbCrLf)
        Dim oFile As New clsFileProperty With {.FileName = "p.txt", .FilePath = sFile, .FileType = "txt", .RowDelimiter = vbCrLf, .ColumnDelimiter = ","}
        Dim oDissimilarity As New clsDissimilarity("")
        oDissimilarity.SimpleMismatch(oFile)
        Assert.Equal(2, oDissimilarity.DissimilarityArray.GetLength(0))
        Assert.Equal(0.4, CDbl(oDissimilarity.DissimilarityArray(1, 0)), 3)
        Dim oWithin As New clsWithinPopulationDiversity With {.AllowArithmeticSimple = True, .cFileProperty = oFile}
        oWithin.getIndexs()
        ' Frequencies of ones per locus of 0.5, 1, 1, 0.5 and 0 give per-locus values 0.5, 0, 0,
        ' 0.5 and 0, a mean of 0.2.
        Assert.Equal(0.2, oWithin.NeiDiversity, 4)
        Dim oDiff As New clsComparisonOfDiff With {.cFileProperty = oFile}
        ' One row per locus of the five-column file.
        Assert.Equal(5, oDiff.getAssociation.GetLength(0))
        ' Both sides read the same file under different, unique names.
        Dim oBetween As New clsBetweenPopulationDiversity With {.cFileProperty = oFile, .cFilePropertyTo = oFile, .FileName = "A" & Guid.NewGuid.ToString, .FileNameTo = "B" & Guid.NewGuid.ToString}
        oBetween.getIndexs(True, False, False)
        ' The two populations are identical, so Nei's distance is -ln(1) = 0.
        Assert.Equal(0.0, oBetween.NAB, 4)
    End Sub

    ''' <summary>
    ''' A is {11, 00} and B is {11, 01}; the frequencies of ones per locus are 0.5 and 0.5 in A, and
    ''' 0.5 and 1 in B.
    ''' </summary>
    <Fact>
    Public Sub BetweenPopulationIndices()
        Dim o As New clsBetweenPopulationDiversity
        o.ObdefenIndex = True
        o.FileName = "A" & Guid.NewGuid.ToString
        o.FileNameTo = "B" & Guid.NewGuid.ToString
        o.getIndexs(New String() {"11", "00"}, New String() {"11", "01"}, True, False, False)
        ' Mean Jx = 0.5, Jy = 0.75 and Jxy = 0.5 over the two loci give -ln(0.5 / sqrt(0.375)) =
        ' 0.2027.
        Assert.Equal(0.2027, o.NAB, 4)
        ' Per locus (HT - HS) / HT: locus 1 has HS = HT = 0.5, giving 0; locus 2 has HS 0.25 and
        ' HT 0.375, giving 1/3; the mean is 1/6.
        Assert.Equal(1 / 6, o.GST, 4)
        ' Cross matrix: the least total pairs 11-11 (0) and 00-01 (0.5), over the side 2.
        Assert.Equal(0.25, o.KBSimple, 4)
        ' Pooled 0.25 less the size-weighted within values 1 and 0.5.
        Assert.Equal(-0.5, o.KWDUSimple, 4)
        ' KWDUSimple over KBSimple: -0.5 / 0.25.
        Assert.Equal(-2.0, o.KWGUSimple, 4)
    End Sub

    ''' <summary>
    ''' Rows are split on the file property's comma delimiter; 11 occurs twice, while 10 and 00
    ''' occur once each.
    ''' </summary>
    <Fact>
    Public Sub PhenotypeFrequencies()
        Dim o As New clsFreguency
        o.cFileProperty = New clsFileProperty With {.ColumnDelimiter = ","}
        Dim arrResult() As clsFreqMatrixOne = o.runFrequency(New String() {"1,1", "1,0", "1,1", "0,0"})
        ' Three phenotypes, read from index 1 on.
        Assert.Equal(4, arrResult.Length)
        With arrResult(1)
            ' The delimiters are gone from the pattern.
            Assert.Equal("11", .PhenoType)
            Assert.Equal(0.5, .FreqPhenoType, 4)
            ' sqrt(p(1 - p) / n) = sqrt(0.5 × 0.5 / 4) = 0.25.
            Assert.Equal(0.25, CDbl(.SEFreqPhenoType), 4)
            ' The number of ones in 11.
            Assert.Equal(2.0!, .VC)
        End With
        Assert.Equal(0.25, arrResult(3).FreqPhenoType, 4)
        ' Three distinct patterns with 2, 1 and 0 ones. A second run on the same object gives the
        ' same mean, not one added to the first.
        o.runFrequency(New String() {"1,1", "1,0", "1,1", "0,0"})
        Assert.Equal(1.0, CDbl(o.VCTotalPhenoType), 4)
    End Sub

    <Fact>
    Public Sub NomenclatureCodes()
        Dim o As New clsConvert
        o.fNomenclatureForBinnaryData("101100")
        ' Three-bit groups read as octal digits: 101 gives 5 and 100 gives 4.
        Assert.Equal("54", o.Gilmour)
        ' The whole pattern read as one binary number with the first locus highest: 32 + 8 + 4 =
        ' 44.
        Assert.Equal("44", o.Habgood)
        ' Six loci give no Roelfs code; the eight-locus pattern below gets one.
        Assert.Equal("", o.Roelfs)
        o.fNomenclatureForBinnaryData("10110001")
        Assert.Equal("PC", o.Roelfs)
        ' Twenty loci: bits 19 and 15 give 2^19 + 2^15.
        o.fNomenclatureForBinnaryData("10001000000000000000")
        Assert.Equal("557056", o.Habgood)
        ' Sixty-four loci, the first one set: 2^63 is past the largest Long.
        o.fNomenclatureForBinnaryData("1" & New String("0"c, 63))
        ' 2^63 = 9223372036854775808 is one more than Long.MaxValue, so the result is not held to
        ' Long's range.
        Assert.Equal("9223372036854775808", o.Habgood)
    End Sub

    <Fact>
    Public Sub AssignmentProblem()
        Dim arrMatrix(,) As String = {{"0", "1", "4"}, {"1", "0", "2"}, {"4", "2", "0"}}
        Dim o As New clsAssigmentProblem
        ' With Max set, the zero diagonal is taken, each row on its own column, for a total of 0;
        ' arrC is 1-based with slot 0 at 0.
        o.Max = True
        o.CrossMatrix = arrMatrix
        Assert.Equal(0.0, o.go())
        Assert.Equal(New Integer() {0, 1, 2, 3}, o.arrC)
        ' No row may take its own column: 1-2-3-1 or its reverse, 1 + 2 + 4.
        o.Max = False
        Assert.Equal(7.0, o.go())
        ' Empty and Nothing cells count as 0.
        o.CrossMatrix = New Object(,) {{"5", Nothing}, {"", "5"}}
        o.Max = True
        Assert.Equal(0.0, o.go())
        ' Row 1 takes column 2 and row 2 takes column 1, the two empty cells, for a total of 0
        ' against 10 on the diagonal.
        Assert.Equal(New Integer() {0, 2, 1}, o.arrC)
    End Sub
End Class

Public Class CommonExcelTests
    <Fact>
    Public Sub ArrayToExcelIsSaved()
        ' The workbooks saved before the export, so the new one can be told apart.
        Dim oBefore = SavedWorkbooks.Existing()
        Dim arrData(,) As String = {{"a", "b"}, {"1", "2"}}
        ' The array is written from row 3, column 2: element (0, 0) lands at (3, 2) and element
        ' (1, 1) at (4, 3).
        Call New clsExcel().setDataGridToExcel(arrData, 3, 2)
        Using oBook = SavedWorkbooks.OpenNew(oBefore)
            Assert.Equal(3, oBook.Worksheets.Count)
            Assert.Equal("a", oBook.Worksheet(1).Cell(3, 2).GetString())
            Assert.Equal("2", oBook.Worksheet(1).Cell(4, 3).GetString())
        End Using
    End Sub
End Class
