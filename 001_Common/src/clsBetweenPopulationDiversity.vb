''' <summary>
''' Computes between-population distance and differentiation indices for two populations whose
''' members are strings of '0' and '1' characters of equal length. Each population is passed in as a
''' string array or loaded through a clsFileProperty. setComponent then derives frequency-based
''' indices from per-position '1' frequencies and whole-profile frequencies, plus
''' pairwise-dissimilarity indices under simple mismatch, Jaccard or Dice, and stores each result in
''' a field read back through a property. Dissimilarity matrices are built as strings rounded to
''' three decimals and handed to clsAssigmentProblem or clsDifferentialAssigmentProblem.
''' Within-population KW values are cached across instances in the clsKW singleton, keyed by
''' FileName and FileNameTo, so both names must be set before any KW run.
''' </summary>
Public Class clsBetweenPopulationDiversity
    ''' <summary>
    ''' Source descriptions for the first and second population; only the parameterless getIndexs
    ''' reads them.
    ''' </summary>
    Private mvarFileProperty As clsFileProperty
    Private mvarFilePropertyTo As clsFileProperty
    ''' <summary>
    ''' Used only as cache keys for the per-population KW values. The profile data is never
    ''' compared, so two populations given the same name share one cached entry per measure.
    ''' </summary>
    Private mvarFileName As String
    Private mvarFileNameTo As String


    ''' <summary>
    ''' Frequency-based results of the last run, written at the end of setComponent regardless of
    ''' the three measure flags.
    ''' </summary>
    Private mvardNAB As Double
    Private mvardGST As Double
    Private mvardGST_Obdefen As Double
    Private mvardKL As Double
    Private mvardRAB As Double


    Private mvardDAD_Simple As Double
    Private mvardDAD_Jaccard As Double
    Private mvardDAD_Dice As Double


    Private mvardKB_Simple As Double
    Private mvardKB_Jaccard As Double
    Private mvardKB_Dice As Double

    Private mvardKWDU_Simple As Double
    Private mvardKWDU_Jaccard As Double
    Private mvardKWDU_Dice As Double

    Private mvardKWGU_Simple As Double
    Private mvardKWGU_Jaccard As Double
    Private mvardKWGU_Dice As Double

    Private mvardDifAssigmentProblem_Simple As Double
    Private mvardDifAssigmentProblem_Jaccard As Double
    Private mvardDifAssigmentProblem_Dice As Double

    ''' <summary>
    ''' When False, setComponent leaves the KB fields untouched. The parameterless getIndexs has
    ''' already reset them to 0, while the array overload keeps earlier values.
    ''' </summary>
    Private mvarbObdefenIndex As Boolean

    ''' <summary>
    ''' Handles to the three per-measure tables of the clsKW singleton, refetched and written back
    ''' on every KW computation.
    ''' </summary>
    Private hKWmAP As Hashtable
    Private hKWjAP As Hashtable
    Private hKWdAP As Hashtable
    Private oHashTableKW As clsKW

    ''' <summary>
    ''' Copied from clsDifferentialAssigmentProblem and rounded to three decimals after every run,
    ''' whichever measure flags were set.
    ''' </summary>
    Private mvarDUsi As Double
    Private mvarDUsh As Double
    Private mvarGUsi As Double
    Private mvarGUsh As Double

    ''' <summary>
    ''' Scratch value that getKWAssigmentProblem shares between its lookups for the two populations
    ''' within one call.
    ''' </summary>
    Private oKWTemp As stKWTemp

    ''' <summary>
    ''' Integer codes passed as iDissimilarityType to the dissimilarity builders and to
    ''' clsDifferentialAssigmentProblem.
    ''' </summary>
    Private Enum eDissimilarity As Integer
        SimpleMismatch = 0
        JaccardDissimilarity = 1
        DiceDissimilarity = 2
    End Enum

    ''' <summary>
    ''' One between-population KW result: DU is the pooled value minus the size-weighted within
    ''' value, and GU is DU divided by the pooled value.
    ''' </summary>
    Public Structure stKW
        Public DU As Double
        Public GU As Double
    End Structure

    ''' <summary>
    ''' A within-population KW value together with m, the number of profiles it came from; m weights
    ''' the value when two populations are combined.
    ''' </summary>
    Public Structure stKWTemp
        Public KWValue As Double
        Public m As Integer
    End Structure

    Public Property DifAssigmentProblem_Simple() As Double
        Get
            Return mvardDifAssigmentProblem_Simple
        End Get
        Set(ByVal value As Double)
            mvardDifAssigmentProblem_Simple = value
        End Set
    End Property

    Public Property DifAssigmentProblem_Jaccard() As Double
        Get
            Return mvardDifAssigmentProblem_Jaccard
        End Get
        Set(ByVal value As Double)
            mvardDifAssigmentProblem_Jaccard = value
        End Set
    End Property

    Public Property DifAssigmentProblem_Dice() As Double
        Get
            Return mvardDifAssigmentProblem_Dice
        End Get
        Set(ByVal value As Double)
            mvardDifAssigmentProblem_Dice = value
        End Set
    End Property

    Public Property GUsh() As Double
        Get
            Return mvarGUsh
        End Get
        Set(ByVal value As Double)
            mvarGUsh = value
        End Set
    End Property

    Public Property DUsh() As Double
        Get
            Return mvarDUsh
        End Get
        Set(ByVal value As Double)
            mvarDUsh = value
        End Set
    End Property

    Public Property GUsi() As Double
        Get
            Return mvarGUsi
        End Get
        Set(ByVal value As Double)
            mvarGUsi = value
        End Set
    End Property

    Public Property DUsi() As Double
        Get
            Return mvarDUsi
        End Get
        Set(ByVal value As Double)
            mvarDUsi = value
        End Set
    End Property

    ''' <summary>
    ''' Cache key for the first population's within-population KW values in the clsKW tables.
    ''' </summary>
    Public Property FileName() As String
        Get
            Return mvarFileName
        End Get
        Set(ByVal value As String)
            mvarFileName = value
        End Set
    End Property

    ''' <summary>
    ''' Cache key for the second population's within-population KW values.
    ''' </summary>
    Public Property FileNameTo() As String
        Get
            Return mvarFileNameTo
        End Get
        Set(ByVal value As String)
            mvarFileNameTo = value
        End Set
    End Property

    Public Property KWDUSimple() As Double
        Get
            Return mvardKWDU_Simple
        End Get
        Set(ByVal value As Double)
            mvardKWDU_Simple = value
        End Set
    End Property

    Public Property KWDUJaccard() As Double
        Get
            Return mvardKWDU_Jaccard
        End Get
        Set(ByVal value As Double)
            mvardKWDU_Jaccard = value
        End Set
    End Property

    Public Property KWDUDice() As Double
        Get
            Return mvardKWDU_Dice
        End Get
        Set(ByVal value As Double)
            mvardKWDU_Dice = value
        End Set
    End Property

    Public Property KWGUSimple() As Double
        Get
            Return mvardKWGU_Simple
        End Get
        Set(ByVal value As Double)
            mvardKWGU_Simple = value
        End Set
    End Property

    Public Property KWGUJaccard() As Double
        Get
            Return mvardKWGU_Jaccard
        End Get
        Set(ByVal value As Double)
            mvardKWGU_Jaccard = value
        End Set
    End Property

    Public Property KWGUDice() As Double
        Get
            Return mvardKWGU_Dice
        End Get
        Set(ByVal value As Double)
            mvardKWGU_Dice = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before getIndexs; it gates only the KB indices.
    ''' </summary>
    Public Property ObdefenIndex() As Boolean
        Get
            Return mvarbObdefenIndex
        End Get
        Set(ByVal value As Boolean)
            mvarbObdefenIndex = value
        End Set
    End Property

    Public Property KBDice() As Double
        Get
            Return mvardKB_Dice
        End Get
        Set(ByVal value As Double)
            mvardKB_Dice = value
        End Set
    End Property

    Public Property KBJaccard() As Double
        Get
            Return mvardKB_Jaccard
        End Get
        Set(ByVal value As Double)
            mvardKB_Jaccard = value
        End Set
    End Property

    Public Property KBSimple() As Double
        Get
            Return mvardKB_Simple
        End Get
        Set(ByVal value As Double)
            mvardKB_Simple = value
        End Set
    End Property

    Public Property DADSimple() As Double
        Get
            Return mvardDAD_Simple
        End Get
        Set(ByVal value As Double)
            mvardDAD_Simple = value
        End Set
    End Property

    Public Property DADJaccard() As Double
        Get
            Return mvardDAD_Jaccard
        End Get
        Set(ByVal value As Double)
            mvardDAD_Jaccard = value
        End Set
    End Property

    Public Property DADDice() As Double
        Get
            Return mvardDAD_Dice
        End Get
        Set(ByVal value As Double)
            mvardDAD_Dice = value
        End Set
    End Property

    Public Property NAB() As Double
        Get
            Return mvardNAB
        End Get
        Set(ByVal value As Double)
            mvardNAB = value
        End Set
    End Property

    Public Property GST() As Double
        Get
            Return mvardGST
        End Get
        Set(ByVal value As Double)
            mvardGST = value
        End Set
    End Property

    Public Property GST_Obdefen() As Double
        Get
            Return mvardGST_Obdefen
        End Get
        Set(ByVal value As Double)
            mvardGST_Obdefen = value
        End Set
    End Property

    Public Property KL() As Double
        Get
            Return mvardKL
        End Get
        Set(ByVal value As Double)
            mvardKL = value
        End Set
    End Property

    Public Property RAB() As Double
        Get
            Return mvardRAB
        End Get
        Set(ByVal value As Double)
            mvardRAB = value
        End Set
    End Property

    ''' <summary>
    ''' Read by the parameterless getIndexs to load the first population.
    ''' </summary>
    Public Property cFileProperty() As clsFileProperty
        Get
            Return mvarFileProperty
        End Get
        Set(ByVal value As clsFileProperty)
            mvarFileProperty = value
        End Set
    End Property

    Public Property cFilePropertyTo() As clsFileProperty
        Get
            Return mvarFilePropertyTo
        End Get
        Set(ByVal value As clsFileProperty)
            mvarFilePropertyTo = value
        End Set
    End Property

    ''' <summary>
    ''' Works on profile arrays the caller has already loaded and does not reset the result fields,
    ''' so any index not recomputed keeps its value from an earlier run. Both arrays must be
    ''' non-empty, and every profile must be at least as long as arrTempA(0).
    ''' </summary>
    Public Sub getIndexs(ByVal arrTempA() As String, ByVal arrTempB() As String, ByVal bSimple As Boolean, ByVal bJaccard As Boolean, ByVal bDice As Boolean)
        setComponent(arrTempA, arrTempB, bSimple, bJaccard, bDice)
    End Sub

    Public Sub getIndexs(ByVal bSimple As Boolean, ByVal bJaccard As Boolean, ByVal bDice As Boolean)
        ' All results are reset first. Measures not requested by the flags, and KB values when
        ' ObdefenIndex is off, then read as 0 instead of an earlier run's values.
        mvardNAB = 0
        mvardGST = 0
        mvardGST_Obdefen = 0
        mvardKL = 0
        mvardRAB = 0
        mvardDAD_Simple = 0
        mvardDAD_Jaccard = 0
        mvardDAD_Dice = 0
        mvardKB_Simple = 0
        mvardKB_Jaccard = 0
        mvardKB_Dice = 0
        mvardKWDU_Simple = 0
        mvardKWDU_Jaccard = 0
        mvardKWDU_Dice = 0
        mvardKWGU_Simple = 0
        mvardKWGU_Jaccard = 0
        mvardKWGU_Dice = 0
        mvarDUsi = 0
        mvarDUsh = 0
        mvarGUsi = 0
        mvarGUsh = 0
        mvardDifAssigmentProblem_Simple = 0
        mvardDifAssigmentProblem_Jaccard = 0
        mvardDifAssigmentProblem_Dice = 0

        ' Both populations are loaded before any index is computed, so a failure while loading
        ' leaves every result at 0.
        Dim arrTempA() As String = getArrTemp(mvarFileProperty)
        Dim arrTempB() As String = getArrTemp(mvarFilePropertyTo)
        setComponent(arrTempA, arrTempB, bSimple, bJaccard, bDice)
    End Sub

    ''' <summary>
    ''' Computes every index in three stages. A loop over positions uses the per-position '1'
    ''' frequencies, two loops over distinct profiles use whole-profile frequencies, and the
    ''' pairwise-dissimilarity indices are then built per requested measure. Each population is
    ''' turned into its counts once, up front.
    ''' </summary>
    Private Sub setComponent(ByVal arrTempA() As String, ByVal arrTempB() As String, ByVal bSimple As Boolean, ByVal bJaccard As Boolean, ByVal bDice As Boolean)
        Dim lLoci, lCountA, lCountB, lCount As Long
        Dim dFreqA, dFreqB, dPA, dPB, dJA, dJB, dJAB, dNAB, dGST, dHA, dHB, dHT, dPMean, dGSTObdefen, dKL, dRAB As Double
        Dim i As Integer
        Dim arrFlA(), arrFlB() As Long
        Dim hA As New Hashtable
        Dim hB As New Hashtable
        Dim enA, enB As IDictionaryEnumerator
        Dim oCommon As New clsCommonFunction

        ' Counts of each distinct profile string, for RAB; getArrFl gives the number of '1's at
        ' each position, for the per-position indices.
        hA = getHashtablePathotypes(arrTempA)
        hB = getHashtablePathotypes(arrTempB)
        arrFlA = getArrFl(arrTempA)
        arrFlB = getArrFl(arrTempB)

        ' The number of positions comes from A's first profile alone. Positions past it are
        ' ignored, and every profile in B must reach it, or Chars and arrFlB(i) throw.
        lLoci = arrTempA(0).Length
        lCountA = arrTempA.Length
        lCountB = arrTempB.Length

        Dim oKW As stKW
        Dim oDif As clsDifferentialAssigmentProblem

        ' Worked example for a position with pA = 0.5 and pB = 1. HA = 0.5, HB = 0, the mean is
        ' 0.75 and HT = 0.375, so the GST term is (0.375 - 0.25) / 0.375 = 0.333. The Obdefen term
        ' is 0.25 / (1.5 * 0.5) = 0.333, and KL adds 0.5.
        For i = 0 To arrFlA.Length - 1
            dPA = arrFlA(i) / lCountA
            dPB = arrFlB(i) / lCountB

            ' Each population's own identity and the cross identity are summed over positions,
            ' then averaged over lLoci to give NAB.
            dJA += Math.Pow(dPA, 2) + Math.Pow(1 - dPA, 2)
            dJB += Math.Pow(dPB, 2) + Math.Pow(1 - dPB, 2)
            dJAB += dPA * dPB + (1 - dPA) * (1 - dPB)

            dHA = 1 - Math.Pow(dPA, 2) - Math.Pow(1 - dPA, 2)
            dHB = 1 - Math.Pow(dPB, 2) - Math.Pow(1 - dPB, 2)
            dPMean = (dPA + dPB) / 2
            dHT = 1 - Math.Pow(dPMean, 2) - Math.Pow(1 - dPMean, 2)
            ' HT is 0 only when both populations share one fixed value at the position; such
            ' positions add 0 instead of dividing by zero.
            dGST = dGST + IIf(dHT = 0, 0, (dHT - (dHA + dHB) / 2) / dHT)

            ' Positions fixed at '0' in both populations (sum 0) or at '1' in both (sum 2) make
            ' the denominator zero and are skipped. They still count in the lLoci divisor.
            If Not (dPA + dPB = 0) And Not (dPA + dPB = 2) Then
                dGSTObdefen += Math.Pow(dPA - dPB, 2) / ((dPA + dPB) * (1 - dPA + (1 - dPB)))
            End If

            dKL += Math.Abs(dPA - dPB)
        Next

        dJA /= lLoci
        dJB /= lLoci
        dJAB /= lLoci
        ' Identical frequencies make JAB equal to JA and JB, so NAB = -ln 1 = 0. If at every
        ' position one population is fixed at '0' and the other at '1', JAB is 0 and NAB becomes
        ' positive infinity.
        dNAB = -1 * Math.Log(dJAB / Math.Sqrt(dJA * dJB))
        dGST /= lLoci
        dGSTObdefen /= lLoci
        dKL /= lLoci

        ' Sums |fA - fB| over every profile type present in A. A type missing from B reads as
        ' Nothing from the table and counts as frequency 0.
        enA = hA.GetEnumerator()
        While enA.MoveNext()
            lCount = CLng(enA.Value)
            dFreqA = lCount / lCountA
            dFreqB = hB(enA.Key) / lCountB
            dRAB += Math.Abs(dFreqA - dFreqB)
        End While

        ' Adds only the profile types that are absent from A; types found in both were already
        ' counted by the previous loop.
        enB = hB.GetEnumerator()
        While enB.MoveNext()
            lCount = CLng(enB.Value)
            dFreqB = lCount / lCountB
            dFreqA = hA(enB.Key) / lCountA
            If dFreqA = 0 Then dRAB += Math.Abs(dFreqB - dFreqA)
        End While

        ' Halving keeps RAB between 0 and 1. Example: A = {10, 10, 01} and B = {10, 11} give |2/3
        ' - 1/2| + 1/3 + 1/2 = 1, so RAB = 0.5.
        dRAB /= 2

        mvardNAB = dNAB
        mvardGST = dGST
        mvardGST_Obdefen = dGSTObdefen
        mvardKL = dKL
        mvardRAB = dRAB

        ' Each DAD value needs three full dissimilarity matrices (A with B, A with A, B with B),
        ' so each unrequested measure saves that work.
        If bSimple Then mvardDAD_Simple = getDAD(arrTempA, arrTempB, eDissimilarity.SimpleMismatch)
        If bJaccard Then mvardDAD_Jaccard = getDAD(arrTempA, arrTempB, eDissimilarity.JaccardDissimilarity)
        If bDice Then mvardDAD_Dice = getDAD(arrTempA, arrTempB, eDissimilarity.DiceDissimilarity)

        ' ObdefenIndex gates only the KB indices; all other indices depend on the three flags
        ' alone.
        If mvarbObdefenIndex Then
            If bSimple Then mvardKB_Simple = getKBAssigmentProblem(arrTempA, arrTempB, eDissimilarity.SimpleMismatch)
            If bJaccard Then mvardKB_Jaccard = getKBAssigmentProblem(arrTempA, arrTempB, eDissimilarity.JaccardDissimilarity)
            If bDice Then mvardKB_Dice = getKBAssigmentProblem(arrTempA, arrTempB, eDissimilarity.DiceDissimilarity)
        End If

        ' Each requested measure pools both populations into one matrix and may compute and cache
        ' each population's own KW value the first time a file name is seen.
        oKW = New stKW
        If bSimple Then
            oKW = getKWAssigmentProblem(arrTempA, arrTempB, eDissimilarity.SimpleMismatch)
            mvardKWDU_Simple = oKW.DU
            mvardKWGU_Simple = oKW.GU
        End If
        If bJaccard Then
            oKW = getKWAssigmentProblem(arrTempA, arrTempB, eDissimilarity.JaccardDissimilarity)
            mvardKWDU_Jaccard = oKW.DU
            mvardKWGU_Jaccard = oKW.GU
        End If
        If bDice Then
            oKW = getKWAssigmentProblem(arrTempA, arrTempB, eDissimilarity.DiceDissimilarity)
            mvardKWDU_Dice = oKW.DU
            mvardKWGU_Dice = oKW.GU
        End If

        ' Population A is added as group 0 and B as group 1 before any differential result is
        ' requested.
        oDif = New clsDifferentialAssigmentProblem
        With oDif
            .addGroop1(arrTempA, 0)
            .addGroop1(arrTempB, 1)
            If bSimple Then mvardDifAssigmentProblem_Simple = .getDifferentialAssigmentProblem(eDissimilarity.SimpleMismatch)
            If bJaccard Then mvardDifAssigmentProblem_Jaccard = .getDifferentialAssigmentProblem(eDissimilarity.JaccardDissimilarity)
            If bDice Then mvardDifAssigmentProblem_Dice = .getDifferentialAssigmentProblem(eDissimilarity.DiceDissimilarity)
            ' Format then CDbl rounds to three decimals; both steps use the current culture, so
            ' the decimal separator round-trips.
            mvarDUsi = CDbl(Format(.DUsi, "0.000"))
            mvarGUsi = CDbl(Format(.GUsi, "0.000"))
            mvarDUsh = CDbl(Format(.DUsh, "0.000"))
            mvarGUsh = CDbl(Format(.GUsh, "0.000"))
        End With
    End Sub

    ''' <summary>
    ''' Blanks every later duplicate inside the passed array itself, so the caller's array is
    ''' changed, then counts the entries that are not empty. An input entry that was already empty
    ''' is never counted.
    ''' </summary>
    Private Function getNumberOfDifferentPathotypes(ByVal ArrTemp() As String) As Long
        Dim i, j, lCount As Long

        For i = 0 To ArrTemp.Length - 1
            For j = i + 1 To ArrTemp.Length - 1
                If ArrTemp(j).Equals(ArrTemp(i)) Then ArrTemp(j) = ""
            Next
        Next

        For i = 0 To ArrTemp.Length - 1
            If Not ArrTemp(i).Equals("") Then lCount += 1
        Next

        Return lCount
    End Function

    ''' <summary>
    ''' Returns, for each position of the first profile, how many profiles carry '1' there.
    ''' Characters other than '1' count as absent.
    ''' </summary>
    Private Function getArrFl(ByVal arrTemp() As String) As Array
        Dim lRow, lCol As Long
        Dim arrFl(arrTemp(0).Length - 1) As Long

        For lCol = 0 To arrTemp(0).Length - 1
            For lRow = 0 To arrTemp.Length - 1
                If arrTemp(lRow).Chars(lCol) = "1"c Then
                    arrFl(lCol) += 1
                End If
            Next
        Next

        Return arrFl
    End Function

    ''' <summary>
    ''' Maps each distinct profile string to the number of times it occurs. Because duplicates are
    ''' tallied, the table's values sum to the array length.
    ''' </summary>
    Private Function getHashtablePathotypes(ByVal arrTemp() As String) As Hashtable
        Dim i As Long
        Dim hPathotypes As New Hashtable

        For i = 0 To arrTemp.Length - 1
            If hPathotypes(arrTemp(i)) Is Nothing Then
                hPathotypes.Add(arrTemp(i), 1)
            Else
                hPathotypes(arrTemp(i)) = hPathotypes(arrTemp(i)) + 1
            End If
        Next

        Return hPathotypes
    End Function

    ''' <summary>
    ''' Turns a source into one profile string per element. A text file has all column delimiters
    ''' stripped before it is split into rows; other sources are split on the row delimiter and
    ''' cleaned row by row.
    ''' </summary>
    Private Function getArrTemp(ByVal cFileProperty As clsFileProperty) As Array
        Dim i As Long
        Dim sData As String
        Dim arrData() As String
        Dim oIOFiles As cIOFiles.clsIOFiles
        Dim oCommon As New clsCommonFunction

        If cFileProperty.FileType = "txt" Then
            oIOFiles = New cIOFiles.clsIOFiles(cFileProperty.FilePath)
            oIOFiles.ReadFile()
            sData = oIOFiles.Xml
            sData = sData.Replace(cFileProperty.ColumnDelimiter, "")
            ' Each element must be one full profile.
            arrData = clsCommonFunction.getTextRows(sData, cFileProperty.RowDelimiter)
        Else
            sData = oCommon.getDataCode(cFileProperty)
            arrData = Split(sData, cFileProperty.RowDelimiter)
            For i = 0 To arrData.Length - 1
                ' Drops everything before the first column delimiter in each row. A row without
                ' the delimiter makes IndexOf return -1, and Substring then throws.
                arrData(i) = arrData(i).Substring(arrData(i).IndexOf(cFileProperty.ColumnDelimiter))
                arrData(i) = arrData(i).Replace(cFileProperty.ColumnDelimiter, "").Trim()
            Next
        End If

        Return arrData
    End Function

    ''' <summary>
    ''' Builds the A-by-B matrix of pairwise dissimilarities from match counts per position (a =
    ''' both 1, b = 1/0, c = 0/1). Example: 1100 against 1010 gives a = b = c = 1, so simple = 2/4 =
    ''' 0.5, Jaccard = 2/3 = 0.667 and Dice = 2/4 = 0.5.
    ''' </summary>
    Private Function getDissimilarity(ByVal arrTempA() As String, ByVal arrTempB() As String, ByVal iDissimilarityType As Integer) As Array
        Dim i, j, k As Long
        Dim lA As Long = 0
        Dim lB As Long = 0
        Dim lC As Long = 0
        Dim lD As Long = 0
        Dim sDis As Single = 0
        Dim arrDis(,) As String
        ' The matrix is square with a side equal to the larger population size. When the sizes
        ' differ, the extra cells stay Nothing.
        Dim lMax As Long = Math.Max(arrTempA.GetLength(0) - 1, arrTempB.GetLength(0) - 1)

        ReDim arrDis(lMax, lMax)

        For i = 0 To arrTempA.GetLength(0) - 1
            For j = 0 To arrTempB.GetLength(0) - 1
                For k = 0 To arrTempA(i).Trim().Length - 1
                    If arrTempA(i).Chars(k) = "1"c And arrTempB(j).Chars(k) = "1"c Then lA += 1
                    If arrTempA(i).Chars(k) = "1"c And arrTempB(j).Chars(k) = "0"c Then lB += 1
                    If arrTempA(i).Chars(k) = "0"c And arrTempB(j).Chars(k) = "1"c Then lC += 1
                    If arrTempA(i).Chars(k) = "0"c And arrTempB(j).Chars(k) = "0"c Then lD += 1
                Next

                sDis = 0
                Select Case iDissimilarityType
                    Case eDissimilarity.SimpleMismatch
                        ' The simple measure always divides by the length of A's first profile,
                        ' not by the length of the row being compared.
                        sDis = (lB + lC) / arrTempA(0).Length
                    Case eDissimilarity.JaccardDissimilarity
                        sDis = (lB + lC) / (lA + lB + lC)
                    Case eDissimilarity.DiceDissimilarity
                        sDis = (lB + lC) / (2 * lA + lB + lC)
                End Select

                ' Jaccard and Dice are 0/0 when both profiles contain no '1'; such pairs are
                ' treated as identical.
                If Single.IsNaN(sDis) Then sDis = 0

                ' Cells are stored as strings rounded to three decimals, and every consumer
                ' converts them back to numbers.
                arrDis(i, j) = sDis.ToString("0.000")

                lA = 0
                lB = 0
                lC = 0
                lD = 0
            Next
        Next

        Return arrDis
    End Function

    ''' <summary>
    ''' Mean between-population dissimilarity over all nA * nB pairs. Zero cells and padding cells
    ''' (Nothing, which CDbl turns into 0) add nothing, so the square padding does not change the
    ''' result.
    ''' </summary>
    Private Function getADB(ByVal arrTempA() As String, ByVal arrTempB() As String, ByVal iDissimilarityType As Integer) As Double
        Dim i, j As Integer
        Dim dSum As Double
        Dim arrDis As Array = getDissimilarity(arrTempA, arrTempB, iDissimilarityType)
        Dim iLen As Integer = arrDis.GetLength(0)
        Dim iCountA As Integer = arrTempA.GetLength(0)
        Dim iCountB As Integer = arrTempB.GetLength(0)

        For i = 0 To arrDis.GetLength(0) - 1
            For j = 0 To arrDis.GetLength(1) - 1
                If Not CDbl(arrDis(i, j)) = 0 Then
                    dSum = dSum + arrDis(i, j)
                End If
            Next
        Next

        ' With A passed as both arguments, the zero diagonal stays in the divisor nA * nA.
        Return dSum / (iCountA * iCountB)
    End Function

    ''' <summary>
    ''' Mean of every cell of a caller-supplied 2-D array, with Val parsing each cell. Cells that
    ''' are empty or not numeric add nothing but still count in rows * cols.
    ''' </summary>
    Public Function getADB(ByVal arrTemp As Array) As Double
        Dim i, j As Integer
        Dim dSum As Double
        Dim iLen As Integer = arrTemp.GetLength(0)
        Dim iRows As Integer = arrTemp.GetLength(0)
        Dim iCols As Integer = arrTemp.GetLength(1)

        For i = 0 To arrTemp.GetLength(0) - 1
            For j = 0 To arrTemp.GetLength(1) - 1
                If Not Val(arrTemp(i, j)) = 0 Then
                    dSum = dSum + arrTemp(i, j)
                End If
            Next
        Next

        Return dSum / (iRows * iCols)
    End Function

    ''' <summary>
    ''' Between-population mean minus the average of the two within-population means. Example: 0.5 -
    ''' (0.2 + 0.4) / 2 = 0.2.
    ''' </summary>
    Private Function getDAD(ByVal arrTempA() As String, ByVal arrTempB() As String, ByVal iDissimilarityType As Integer) As Double
        Dim dADB As Double = getADB(arrTempA, arrTempB, iDissimilarityType)
        Dim dADWA As Double = getADB(arrTempA, arrTempA, iDissimilarityType)
        Dim dADWB As Double = getADB(arrTempB, arrTempB, iDissimilarityType)
        Dim dDAD As Double = dADB - (dADWA + dADWB) / 2
        Return dDAD
    End Function

    ''' <summary>
    ''' Within-population mean over the upper-triangle matrix. Cells below the diagonal stay Nothing
    ''' and convert to 0, so the sum covers each unordered pair once but is divided by n squared.
    ''' </summary>
    Private Function getADW(ByVal arrTempA() As String, ByVal iDissimilarityType As Integer) As Double
        Dim i, j As Integer
        Dim dSum As Double
        Dim arrDis As Array = getDissimilarity(arrTempA, iDissimilarityType)
        Dim iLen As Integer = arrDis.GetLength(0)

        For i = 0 To iLen - 1
            For j = 0 To iLen - 1
                If Not CDbl(arrDis(i, j)) = 0 Then
                    dSum = dSum + arrDis(i, j)
                End If
            Next
        Next

        Return dSum / Math.Pow(iLen, 2)
    End Function

    ''' <summary>
    ''' Fills only cells with j &gt;= i; the diagonal is each profile against itself and is always
    ''' 0.
    ''' </summary>
    Private Function getDissimilarity(ByVal arrTempA() As String, ByVal iDissimilarityType As Integer) As Array
        Dim i, j, k As Long
        Dim lA As Long = 0
        Dim lB As Long = 0
        Dim lC As Long = 0
        Dim lD As Long = 0
        Dim dDis As Double
        Dim arrDis(arrTempA.GetLength(0) - 1, arrTempA.GetLength(0) - 1) As String

        For i = 0 To arrTempA.GetLength(0) - 1
            For j = i To arrTempA.GetLength(0) - 1
                For k = 0 To arrTempA(i).Length - 1
                    If arrTempA(i).Chars(k) = "1"c And arrTempA(j).Chars(k) = "1"c Then lA += 1
                    If arrTempA(i).Chars(k) = "1"c And arrTempA(j).Chars(k) = "0"c Then lB += 1
                    If arrTempA(i).Chars(k) = "0"c And arrTempA(j).Chars(k) = "1"c Then lC += 1
                    If arrTempA(i).Chars(k) = "0"c And arrTempA(j).Chars(k) = "0"c Then lD += 1
                Next

                Select Case iDissimilarityType
                    Case eDissimilarity.SimpleMismatch
                        ' If the type code matches no case, dDis keeps the value from the previous
                        ' pair.
                        dDis = (lB + lC) / arrTempA(0).Length
                    Case eDissimilarity.JaccardDissimilarity
                        dDis = (lB + lC) / (lA + lB + lC)
                    Case eDissimilarity.DiceDissimilarity
                        dDis = (lB + lC) / (2 * lA + lB + lC)
                End Select

                If dDis.Equals(Double.NaN) Then dDis = 0

                arrDis(i, j) = dDis.ToString("0.000")

                lA = 0
                lB = 0
                lC = 0
                lD = 0
            Next
        Next

        Return arrDis
    End Function

    ''' <summary>
    ''' Same computation as the single-array getDissimilarity, but each result is mirrored into a
    ''' full symmetric matrix, as the KW computations require.
    ''' </summary>
    Private Function getDissimilarityQ(ByVal arrTempA() As String, ByVal iDissimilarityType As Integer) As Array
        Dim i, j, k As Long
        Dim lA As Long = 0
        Dim lB As Long = 0
        Dim lC As Long = 0
        Dim lD As Long = 0
        Dim dDis As Double
        Dim arrDis(arrTempA.GetLength(0) - 1, arrTempA.GetLength(0) - 1) As String

        For i = 0 To arrTempA.GetLength(0) - 1
            For j = i To arrTempA.GetLength(0) - 1
                For k = 0 To arrTempA(i).Length - 1
                    If arrTempA(i).Chars(k) = "1"c And arrTempA(j).Chars(k) = "1"c Then lA += 1
                    If arrTempA(i).Chars(k) = "1"c And arrTempA(j).Chars(k) = "0"c Then lB += 1
                    If arrTempA(i).Chars(k) = "0"c And arrTempA(j).Chars(k) = "1"c Then lC += 1
                    If arrTempA(i).Chars(k) = "0"c And arrTempA(j).Chars(k) = "0"c Then lD += 1
                Next

                Select Case iDissimilarityType
                    Case eDissimilarity.SimpleMismatch
                        dDis = (lB + lC) / arrTempA(0).Length
                    Case eDissimilarity.JaccardDissimilarity
                        dDis = (lB + lC) / (lA + lB + lC)
                    Case eDissimilarity.DiceDissimilarity
                        dDis = (lB + lC) / (2 * lA + lB + lC)
                End Select

                If dDis.Equals(Double.NaN) Then dDis = 0

                arrDis(i, j) = dDis.ToString("0.000")
                arrDis(j, i) = arrDis(i, j)

                lA = 0
                lB = 0
                lC = 0
                lD = 0
            Next
        Next

        Return arrDis
    End Function

    ''' <summary>
    ''' Pads the A-by-B matrix to a square and runs it through clsAssigmentProblem with Max set to
    ''' True. The result of go is divided by the padded size, that is, the larger population.
    ''' </summary>
    Private Function getKBAssigmentProblem(ByVal arrTempA() As String, ByVal arrTempB() As String, ByVal iDissimilarityType As Integer) As Double
        Dim arrDis As Array
        Dim iLen As Integer
        Dim oAP As New clsAssigmentProblem

        arrDis = getDissimilarity(arrTempA, arrTempB, iDissimilarityType)
        iLen = arrDis.GetLength(0)
        oAP.Max = True
        oAP.CrossMatrix = arrDis
        Return oAP.go() / iLen
    End Function

    ''' <summary>
    ''' The pooled value comes from one symmetric matrix over A followed by B. Each population's own
    ''' value is taken from the clsKW cache for the measure, or computed and cached on a miss. The
    ''' two are then combined into DU and GU.
    ''' </summary>
    Private Function getKWAssigmentProblem(ByVal arrTempA() As String, ByVal arrTempB() As String, ByVal iDissimilarityType As Integer) As stKW
        Dim i, mA, mB As Integer
        Dim arrDis As Array
        Dim iLen As Integer
        Dim arrAll() As String
        Dim dKWAll, dGU, dDU, dKWWithin, dKWA, dKWB As Double
        Dim oAP As New clsAssigmentProblem
        Dim oKW As stKW

        oKW = New stKW
        oHashTableKW = clsKW.getInstance()

        ' ReDim Preserve on an unallocated array simply allocates room for nA + nB profiles.
        ReDim Preserve arrAll(arrTempA.Length + arrTempB.Length - 1)

        Dim sKeyA, sKeyB As String

        For i = 0 To arrTempA.Length - 1
            arrAll(i) = arrTempA(i)
        Next
        For i = 0 To arrTempB.Length - 1
            arrAll(i + arrTempA.Length) = arrTempB(i)
        Next

        arrDis = getDissimilarityQ(arrAll, iDissimilarityType)
        iLen = arrDis.GetLength(0)

        With oAP
            .Max = False
            .CrossMatrix = arrDis
            ' The result of go is divided by the pooled profile count nA + nB.
            dKWAll = .go() / iLen
        End With

        ' Cache hits depend only on these names, so after a population's data changes under the
        ' same name, the stored within value is reused.
        sKeyA = mvarFileName
        sKeyB = mvarFileNameTo

        hKWmAP = oHashTableKW.hKWSimpleAP
        hKWjAP = oHashTableKW.hKWJaccardAP
        hKWdAP = oHashTableKW.hKWDiceAP

        ' Only the table that belongs to the requested measure is consulted; the other two blocks
        ' are skipped.
        If iDissimilarityType = eDissimilarity.SimpleMismatch Then
            oKWTemp = New stKWTemp
            If hKWmAP.ContainsKey(sKeyA) Then
                oKWTemp = hKWmAP(sKeyA)
            Else
                oKWTemp = getKWAssigmentProblem(arrTempA, iDissimilarityType)
                hKWmAP.Add(sKeyA, oKWTemp)
            End If
            dKWA = oKWTemp.KWValue
            mA = oKWTemp.m
        End If

        If eDissimilarity.JaccardDissimilarity = iDissimilarityType Then
            oKWTemp = New stKWTemp
            If hKWjAP.ContainsKey(sKeyA) Then
                oKWTemp = hKWjAP(sKeyA)
            Else
                oKWTemp = getKWAssigmentProblem(arrTempA, iDissimilarityType)
                hKWjAP.Add(sKeyA, oKWTemp)
            End If
            dKWA = oKWTemp.KWValue
            mA = oKWTemp.m
        End If

        If eDissimilarity.DiceDissimilarity = iDissimilarityType Then
            oKWTemp = New stKWTemp
            If hKWdAP.ContainsKey(sKeyA) Then
                oKWTemp = hKWdAP(sKeyA)
            Else
                oKWTemp = getKWAssigmentProblem(arrTempA, iDissimilarityType)
                hKWdAP.Add(sKeyA, oKWTemp)
            End If
            dKWA = oKWTemp.KWValue
            mA = oKWTemp.m
        End If

        If iDissimilarityType = eDissimilarity.SimpleMismatch Then
            oKWTemp = New stKWTemp
            If hKWmAP.ContainsKey(sKeyB) Then
                oKWTemp = hKWmAP(sKeyB)
            Else
                oKWTemp = getKWAssigmentProblem(arrTempB, iDissimilarityType)
                hKWmAP.Add(sKeyB, oKWTemp)
            End If
            dKWB = oKWTemp.KWValue
            mB = oKWTemp.m
        End If

        If eDissimilarity.JaccardDissimilarity = iDissimilarityType Then
            oKWTemp = New stKWTemp
            If hKWjAP.ContainsKey(sKeyB) Then
                oKWTemp = hKWjAP(sKeyB)
            Else
                oKWTemp = getKWAssigmentProblem(arrTempB, iDissimilarityType)
                hKWjAP.Add(sKeyB, oKWTemp)
            End If
            dKWB = oKWTemp.KWValue
            mB = oKWTemp.m
        End If

        If eDissimilarity.DiceDissimilarity = iDissimilarityType Then
            oKWTemp = New stKWTemp
            If hKWdAP.ContainsKey(sKeyB) Then
                oKWTemp = hKWdAP(sKeyB)
            Else
                oKWTemp = getKWAssigmentProblem(arrTempB, iDissimilarityType)
                hKWdAP.Add(sKeyB, oKWTemp)
            End If
            dKWB = oKWTemp.KWValue
            mB = oKWTemp.m
        End If

        oHashTableKW.hKWSimpleAP = hKWmAP
        oHashTableKW.hKWJaccardAP = hKWjAP
        oHashTableKW.hKWDiceAP = hKWdAP

        ' Example: pooled 0.4, A = 0.3 with m = 3 and B = 0.2 with m = 2. Within = (0.9 + 0.4) / 5
        ' = 0.26, so DU = 0.14 and GU = 0.35.
        dKWWithin = (mA * dKWA + mB * dKWB) / (mA + mB)
        dDU = dKWAll - dKWWithin
        ' When the pooled value is 0, GU is not a finite number.
        dGU = dDU / dKWAll

        oKW.DU = dDU
        oKW.GU = dGU

        Return oKW
    End Function

    ''' <summary>
    ''' Computes one population's KW value from its symmetric dissimilarity matrix with Max set to
    ''' False, divided by the population size, and returns that size as m.
    ''' </summary>
    Public Function getKWAssigmentProblem(ByVal arrTemp As Array, ByVal iDissimilarityType As Integer) As stKWTemp
        Dim iLen As Integer
        Dim dKW As Double
        Dim arrDis As Array = getDissimilarityQ(arrTemp, iDissimilarityType)

        iLen = arrDis.GetLength(0)

        Dim oAP As New clsAssigmentProblem
        With oAP
            .Max = False
            .CrossMatrix = arrDis
            dKW = .go() / iLen
        End With

        Return New stKWTemp With {.KWValue = dKW, .m = iLen}
    End Function

    ''' <summary>
    ''' Runs a caller-supplied matrix through clsAssigmentProblem with Max set to True and divides
    ''' the result by the matrix's row count.
    ''' </summary>
    Public Function getKBAssigmentProblem(ByVal arrTrmp As Array) As Double
        Dim iLen As Integer
        Dim dKB As Double
        Dim oAP As New clsAssigmentProblem

        iLen = arrTrmp.GetLength(0)
        With oAP
            .Max = True
            .CrossMatrix = arrTrmp
            dKB = .go() / iLen
        End With

        Return dKB
    End Function

    ''' <summary>
    ''' Same as the KB overload but with Max set to False; the result is divided by the matrix's row
    ''' count.
    ''' </summary>
    Public Function getKWAssigmentProblem(ByVal arrTemp1 As Array) As Double
        Dim iLen As Integer = arrTemp1.GetLength(0)
        Dim dKW As Double
        Dim oAP As New clsAssigmentProblem

        With oAP
            .Max = False
            .CrossMatrix = arrTemp1
            dKW = .go() / iLen
        End With

        Return dKW
    End Function

End Class
