' Estimates how phenotype frequencies and diversity indices vary across resamples of a data file,
' and builds a frequency table of the file's codes. runFrequencyAverage reads the raw rows and
' treats each line of the data matrix as a list of row indices that forms one sample. It runs the
' frequency and within-population diversity classes on each sample and makes two passes over the
' samples: the first sums values and divides them into means, and the second sums squared
' deviations from those means and turns them into standard errors. The results go into private
' fields that the read-only properties expose, so they only have meaning after a complete run that
' was not aborted. runFrequencyTo counts identical codes, ranks them by frequency with AddAndSort,
' then reorders them by phenotype with AddAndSortByPhenoType so that Find can binary-search them.
Imports System.IO
Imports Common

Public Class clsFrequencyAverage
    Private mvarVCTotalPhenoType As Single , mvarRVCTotalPhenoType As Single, mvarUTotalPhenoType As Single
    Private mvarVCTotalIndividuals As Single, mvarRVCTotalIndividuals As Single, mvarUTotalIndividuals As Single
    ''' <summary>
    ''' These hold running sums during the first pass of runFrequencyAverage and are divided by the
    ''' sample count k when that pass ends. They grow from their current value, which is zero only
    ''' on a fresh instance, so one instance gives correct means for a single run.
    ''' </summary>
    Private mvarVCTotalPhenoTypeAverage As Single, mvarRVCTotalPhenoTypeAverage As Single, mvarUTotalPhenoTypeAverage As Single
    Private mvarVCTotalIndividualsAverage As Single, mvarRVCTotalIndividualsAverage As Single, mvarUTotalIndividualsAverage As Single
    ''' <summary>
    ''' These hold sums of squared deviations from the matching Average field during the second
    ''' pass, then become Sqrt(sum / (k*(k-1))). That is the sample standard deviation divided by
    ''' Sqrt(k), a standard error of the mean.
    ''' </summary>
    Private mvarVCTotalPhenoTypeSd As Single, mvarRVCTotalPhenoTypeSd As Single, mvarUTotalPhenoTypeSd As Single
    Private mvarVCTotalIndividualsSd As Single, mvarRVCTotalIndividualsSd As Single, mvarUTotalIndividualsSd As Single
    ''' <summary>
    ''' Filled from clsComparisonOfDiff after each pass of runFrequencyAverage, using the same
    ''' sample count k.
    ''' </summary>
    Private mvarArrComparisonOfDiffBothAverage As Array, mvarArrComparisonOfDiffAssociationAverage As Array, mvarArrComparisonOfDiffCorrelationAverage As Array
    Private mvarArrComparisonOfDiffBothSD As Array, mvarArrComparisonOfDiffAssociationSD As Array, mvarArrComparisonOfDiffCorrelationSD As Array
    Private mvarFileProperty As clsFileProperty
    ''' <summary>
    ''' mvarVirulenceFregArrayAverage and mvarVirulenceFregArraySD receive the per-position mean and
    ''' standard error at the end of runFrequencyAverage.
    ''' </summary>
    Private mvarVirulenceFregArray() As Double, mvarVirulenceFregArrayAverage As Double(), mvarVirulenceFregArraySD As Double()
    ''' <summary>
    ''' Frequency table in descending FreqPhenoType order, set by runFrequencyTo. It holds the same
    ''' objects as that method's result, so the RowNumber values written there also show up here.
    ''' </summary>
    Private m_arrFrequencySortByFreqPhenoType As clsFreqMatrixOne()

    ''' <summary>
    ''' Mean of each within-population diversity index over all samples; the SD field holds their
    ''' standard errors.
    ''' </summary>
    Private marrDiversityParametersAverage As clsDiversityParametersAverage
    Private marrDiversityParametersAverageSD As clsDiversityParametersAverage
    ''' <summary>
    ''' Copies of the full-file frequency entries, taken before the originals are zeroed for
    ''' summing. Slot 0 is left Nothing.
    ''' </summary>
    Private marrArrFrequency() As clsFreqMatrixOne
    ''' <summary>
    ''' Mean frequency entry per phenotype, in Hashtable enumeration order, with no placeholder
    ''' slot.
    ''' </summary>
    Private marrArrFrequencyAverage() As clsFreqMatrixOne
    ''' <summary>
    ''' Keyed by PhenoType and pointing at the same objects as marrArrFrequencyAverage; replaced at
    ''' the end of each complete run.
    ''' </summary>
    Private htFreqMatrixOneAverage As New Hashtable
    Private marrOFreguency As clsFreguency
    ''' <summary>
    ''' These three flags are passed to clsWithinPopulationDiversity and decide which pairwise
    ''' measures are summed, averaged and given standard errors. A measure whose flag is off keeps
    ''' the default value of a new clsDiversityParametersAverage.
    ''' </summary>
    Private mvarbAllowArithmeticSimple As Boolean
    Private mvarbAllowArithmeticJaccard As Boolean
    Private mvarbAllowArithmeticDice As Boolean
    ''' <summary>
    ''' Tick count, as from DateTime.Ticks, from which the elapsed time in progress messages is
    ''' measured.
    ''' </summary>
    Private mvarstartTimeSevice As Long

    Public Property startTimeSevice() As Long
        Get
            startTimeSevice = mvarstartTimeSevice
        End Get
        Set(ByVal value As Long)
            mvarstartTimeSevice = value
        End Set
    End Property

    Public Property AllowArithmeticSimple As Boolean
        Get
            Return mvarbAllowArithmeticSimple
        End Get
        Set(ByVal value As Boolean)
            mvarbAllowArithmeticSimple = value
        End Set
    End Property

    Public Property AllowArithmeticJaccard As Boolean
        Get
            Return mvarbAllowArithmeticJaccard
        End Get
        Set(ByVal value As Boolean)
            mvarbAllowArithmeticJaccard = value
        End Set
    End Property

    Public Property AllowArithmeticDice As Boolean
        Get
            Return mvarbAllowArithmeticDice
        End Get
        Set(ByVal value As Boolean)
            mvarbAllowArithmeticDice = value
        End Set
    End Property

    ''' <summary>
    ''' The clsFreguency instance from the full-file frequency run inside runFrequencyAverage;
    ''' Nothing before that run.
    ''' </summary>
    Public ReadOnly Property OFreguency() As clsFreguency
        Get
            Return marrOFreguency
        End Get
    End Property
    Public ReadOnly Property hFreqMatrixOneAverage As Hashtable
        Get
            Return htFreqMatrixOneAverage
        End Get
    End Property
    ''' <summary>
    ''' Full-file frequency entries with their original values, indexed from 1.
    ''' </summary>
    Public ReadOnly Property arrFrequency() As Array
        Get
            arrFrequency = marrArrFrequency
        End Get
    End Property
    Public ReadOnly Property arrFrequencyAverage() As Array
        Get
            arrFrequencyAverage = marrArrFrequencyAverage
        End Get
    End Property

    Public ReadOnly Property DiversityParametersAverageSD() As clsDiversityParametersAverage
        Get
            DiversityParametersAverageSD = marrDiversityParametersAverageSD
        End Get
    End Property
    Public ReadOnly Property DiversityParametersAverage() As clsDiversityParametersAverage
        Get
            DiversityParametersAverage = marrDiversityParametersAverage
        End Get
    End Property

    Public ReadOnly Property ComparisonOfDiffCorrelationSD() As Array
        Get
            ComparisonOfDiffCorrelationSD = mvarArrComparisonOfDiffCorrelationSD
        End Get
    End Property
    Public ReadOnly Property ComparisonOfDiffAssociationSD() As Array
        Get
            ComparisonOfDiffAssociationSD = mvarArrComparisonOfDiffAssociationSD
        End Get
    End Property
    Public ReadOnly Property ComparisonOfDiffBothSD() As Array
        Get
            ComparisonOfDiffBothSD = mvarArrComparisonOfDiffBothSD
        End Get
    End Property
    Public ReadOnly Property ComparisonOfDiffCorrelationAverage() As Array
        Get
            ComparisonOfDiffCorrelationAverage = mvarArrComparisonOfDiffCorrelationAverage
        End Get
    End Property
    Public ReadOnly Property ComparisonOfDiffAssociationAverage() As Array
        Get
            ComparisonOfDiffAssociationAverage = mvarArrComparisonOfDiffAssociationAverage
        End Get
    End Property
    Public ReadOnly Property ComparisonOfDiffBothAverage() As Array
        Get
            ComparisonOfDiffBothAverage = mvarArrComparisonOfDiffBothAverage
        End Get
    End Property
    ''' <summary>
    ''' The Sd properties return standard errors from the second pass, valid only after
    ''' runFrequencyAverage finishes without aborting.
    ''' </summary>
    Public ReadOnly Property UTotalPhenoTypeSd() As Single
        Get
            UTotalPhenoTypeSd = mvarUTotalPhenoTypeSd
        End Get
    End Property
    Public ReadOnly Property UTotalIndividualsSd() As Single
        Get
            UTotalIndividualsSd = mvarUTotalIndividualsSd
        End Get
    End Property
    Public ReadOnly Property RVCTotalPhenoTypeSd() As Single
        Get
            RVCTotalPhenoTypeSd = mvarRVCTotalPhenoTypeSd
        End Get
    End Property
    Public ReadOnly Property VCTotalPhenoTypeSd() As Single
        Get
            VCTotalPhenoTypeSd = mvarVCTotalPhenoTypeSd
        End Get
    End Property
    Public ReadOnly Property RVCTotalIndividualsSd() As Single
        Get
            RVCTotalIndividualsSd = mvarRVCTotalIndividualsSd
        End Get
    End Property
    Public ReadOnly Property VCTotalIndividualsSd() As Single
        Get
            VCTotalIndividualsSd = mvarVCTotalIndividualsSd
        End Get
    End Property
    Public ReadOnly Property UTotalPhenoTypeAverage() As Single
        Get
            UTotalPhenoTypeAverage = mvarUTotalPhenoTypeAverage
        End Get
    End Property
    Public ReadOnly Property RVCTotalPhenoTypeAverage() As Single
        Get
            RVCTotalPhenoTypeAverage = mvarRVCTotalPhenoTypeAverage
        End Get
    End Property
    Public ReadOnly Property VCTotalPhenoTypeAverage() As Single
        Get
            VCTotalPhenoTypeAverage = mvarVCTotalPhenoTypeAverage
        End Get
    End Property

    Public ReadOnly Property UTotalIndividualsAverage() As Single
        Get
            UTotalIndividualsAverage = mvarUTotalIndividualsAverage
        End Get
    End Property
    Public ReadOnly Property RVCTotalIndividualsAverage() As Single
        Get
            RVCTotalIndividualsAverage = mvarRVCTotalIndividualsAverage
        End Get
    End Property
    Public ReadOnly Property VCTotalIndividualsAverage() As Single
        Get
            VCTotalIndividualsAverage = mvarVCTotalIndividualsAverage
        End Get
    End Property

    Public ReadOnly Property UTotalPhenoType() As Single
        Get
            UTotalPhenoType = mvarUTotalPhenoType
        End Get
    End Property
    Public ReadOnly Property RVCTotalPhenoType() As Single
        Get
            RVCTotalPhenoType = mvarRVCTotalPhenoType
        End Get
    End Property
    Public ReadOnly Property VCTotalPhenoType() As Single
        Get
            VCTotalPhenoType = mvarVCTotalPhenoType
        End Get
    End Property
    Public ReadOnly Property UTotalIndividuals() As Single
        Get
            UTotalIndividuals = mvarUTotalIndividuals
        End Get
    End Property
    Public ReadOnly Property RVCTotalIndividuals() As Single
        Get
            RVCTotalIndividuals = mvarRVCTotalIndividuals
        End Get
    End Property
    Public ReadOnly Property VCTotalIndividuals() As Single
        Get
            VCTotalIndividuals = mvarVCTotalIndividuals
        End Get
    End Property

    ''' <summary>
    ''' Descending-frequency table from runFrequencyTo, with an empty entry in slot 0.
    ''' </summary>
    Public ReadOnly Property arrFrequencySortByFreqPhenoType() As Array
        Get
            arrFrequencySortByFreqPhenoType = m_arrFrequencySortByFreqPhenoType
        End Get
    End Property

    Public ReadOnly Property VirulenceFregArray() As Array
        Get
            VirulenceFregArray = mvarVirulenceFregArray
        End Get

    End Property
    Public ReadOnly Property VirulenceFregAverageArray() As Array
        Get
            VirulenceFregAverageArray = mvarVirulenceFregArrayAverage
        End Get
    End Property
    Public ReadOnly Property VirulenceFregAverageSD() As Array
        Get
            VirulenceFregAverageSD = mvarVirulenceFregArraySD
        End Get
    End Property
    ''' <summary>
    ''' Must be set before runFrequencyAverage or runFrequencyTo, which read its FilePath, FileType,
    ''' delimiters and FileName.
    ''' </summary>
    Public Property cFileProperty() As clsFileProperty
        Set(ByVal Value As clsFileProperty)
            mvarFileProperty = Value
        End Set
        Get
            cFileProperty = mvarFileProperty
        End Get
    End Property

    ''' <summary>
    ''' Runs both passes over the k samples described by the data matrix and returns the mean
    ''' frequency entry for each phenotype. psbp must expose Panels.Item(0) and Panels.Item(1), the
    ''' second with a Value. callback must offer Begin, SetText, StepTo and IsAborting. If
    ''' IsAborting returns True, the function exits with Nothing, and the fields keep whatever
    ''' partial sums they had reached.
    ''' </summary>
    Public Function runFrequencyAverage(ByRef psbp As Object, ByVal callback As Object) As Array
        Dim myFrequencySum As clsFreqMatrixOne, myFrequency As clsFreqMatrixOne
        Dim arrFrequency() As clsFreqMatrixOne
        Dim arrVirulenceFregSum() As Double = Nothing, arrVirulenceFregAverage() As Double = Nothing
        Dim ocFuncCommon As New clsCommonFunction
        Dim arrCode() As String, arrCodes() As String, arrMatrixs() As String, arrMatrix() As String = Nothing
        Dim hSum As New Hashtable, hSD As New Hashtable
        Dim enumHash As IDictionaryEnumerator
        Dim i As Integer,  j As Integer, k As Integer
        Dim scontent As String, s As String
        Dim oDFreguency As clsFreguency
        Dim oComparisonOfDiff As New clsComparisonOfDiff
        Dim oWithinPopulationDiversity As clsWithinPopulationDiversity
        Dim douNeiDiversitySum As New clsDiversityParametersAverage
        Dim douNeiDiversitySD As New clsDiversityParametersAverage
        Dim oNeiDiversity() As clsDiversityParametersAverage, Average As clsDiversityParametersAverage
        Dim arrArrFrequency() As Array
        Dim dte As DateTime, span As TimeSpan
        Dim pPanel, Pmax As Object

        ' Both objects are late bound; the second panel's progress value is reset before work
        ' starts.
        pPanel = psbp.Panels.Item(0)
        Pmax = psbp.Panels.Item(1)
        Pmax.Value = 0

        s = mvarFileProperty.FilePath
        ' Text files lose every column delimiter and split into one code per row. Other sources
        ' drop everything before the first column delimiter of each row, then the delimiters and
        ' surrounding blanks, so "7;0110" with ';' as the delimiter gives "0110". A row without
        ' the delimiter makes IndexOf return -1, and Substring then throws.
        If (mvarFileProperty.FileType = "txt") Then
            scontent = ReadFile(s)
            scontent = scontent.Replace(mvarFileProperty.ColumnDelimiter, "")
            arrCode = Split(scontent, mvarFileProperty.RowDelimiter)
        Else
            scontent = ocFuncCommon.getDataCode(mvarFileProperty)
            arrCode = Split(scontent, mvarFileProperty.RowDelimiter)
            For j = 0 To arrCode.Length - 1
                arrCode(j) = arrCode(j).Substring(arrCode(j).IndexOf(mvarFileProperty.ColumnDelimiter))
                arrCode(j) = arrCode(j).Replace(mvarFileProperty.ColumnDelimiter, "").Trim
            Next
        End If

        ' arrCodes holds every data row in raw form, and each line of arrMatrixs is a
        ' comma-separated list of indices into arrCodes describing one sample.
        arrCodes = Split(ocFuncCommon.getDataCode(mvarFileProperty), vbCrLf, , CompareMethod.Binary)
        arrMatrixs = Split(ocFuncCommon.getDataMatrix(mvarFileProperty), vbCrLf, , CompareMethod.Binary)

        ' k, the number of matrix lines, is the sample count that every mean and standard error
        ' below divides by.
        k = arrMatrixs.Length
        oComparisonOfDiff.cFileProperty = mvarFileProperty
        ' One slot per sample for the per-sample diversity results and frequency arrays.
        ReDim Preserve oNeiDiversity(k - 1)
        ReDim Preserve arrArrFrequency(k - 1)

        '----------------------------------------------------
        ''-- DATA FOR AVERAGE MMCORRELATION - ASSOCIATION TAB
        '-------------------------------- get SUM  values
        oDFreguency = New clsFreguency
        oDFreguency.cFileProperty = mvarFileProperty
        ' This full-file frequency run seeds hSum, so every phenotype found in the whole file has
        ' a sum entry even when a sample lacks it.
        arrFrequency = oDFreguency.runFrequency()
        marrOFreguency = oDFreguency

        ReDim Preserve marrArrFrequency(arrFrequency.Length - 1)
        ' Index 0 of runFrequency output is skipped here and in the loops below, so it is not
        ' treated as a phenotype entry.
        For i = 1 To arrFrequency.Length - 1
            myFrequency = New clsFreqMatrixOne
            marrArrFrequency(i) = myFrequency
            myFrequency = arrFrequency(i)
            ' The copy must be made before the zeroing below. myFrequencySum ends up as the very
            ' object in arrFrequency(i), so zeroing it also clears the original values.
            With marrArrFrequency(i)
                .PhenoType = arrFrequency(i).PhenoType
                .FreqPhenoType = arrFrequency(i).FreqPhenoType
                .HexaDecimal = arrFrequency(i).HexaDecimal
                .Octal = arrFrequency(i).Octal
                .BinaryDecimal = arrFrequency(i).BinaryDecimal
                .U = arrFrequency(i).U
                .VC = arrFrequency(i).VC
                .RVC = arrFrequency(i).RVC
            End With
            ' The full-file entry itself becomes the running sum for its phenotype: frequency, U,
            ' VC and RVC are set to zero, and only FreqPhenoType is added to in the first pass.
            ' hSum.Add throws if two entries share a PhenoType.
            myFrequencySum = New clsFreqMatrixOne
            myFrequencySum = arrFrequency(i)
            With myFrequencySum
                .FreqPhenoType = 0
                .U = 0
                .VC = 0
                .RVC = 0
            End With
            hSum.Add(arrFrequency(i).PhenoType, myFrequencySum)
        Next
        ' First pass: build each sample, compute its frequencies and indices, and add them to the
        ' running sums.
        callback.Begin(0, k)
        For i = 0 To k - 1
            '-- set new arrCode value
            arrMatrix = Split(arrMatrixs(i), ",", , CompareMethod.Binary)
            ' arrCode is resized to the sample size and filled with the rows whose indices the
            ' matrix line lists; each index string is converted to Integer implicitly.
            For j = 0 To arrMatrix.Length - 1
                If j = 0 Then ReDim Preserve arrCode(arrMatrix.Length - 1)
                arrCode(j) = arrCodes(arrMatrix(j))
            Next
            ' Everything up to and including each row's first comma is removed, so "12,0110"
            ' becomes "0110". A row without a comma stays whole, because IndexOf gives -1 and
            ' Substring(0) returns the full string.
            For j = 0 To arrCode.GetLength(0) - 1
                arrCode(j) = arrCode(j).Substring(arrCode(j).IndexOf(",") + 1)
            Next
            oDFreguency = New clsFreguency
            oDFreguency.cFileProperty = mvarFileProperty
            ' Frequency run on the sample rows; its totals, virulence array and per-phenotype
            ' entries feed the sums below.
            arrFrequency = oDFreguency.runFrequency(arrCode)
            arrArrFrequency(i) = arrFrequency
            ' clsComparisonOfDiff keeps its own running sums across samples, which the
            ' get...Average(k) calls after the loop turn into averages.
            With oComparisonOfDiff
                .getBothSum(arrCode)
                .getCorrelationSum(arrCode)
                .getAssociationSum(arrCode)
            End With

            '-------------------------------------------------

            With oDFreguency
                mvarVCTotalPhenoTypeAverage += .VCTotalPhenoType
                mvarRVCTotalPhenoTypeAverage += .RVCTotalPhenoType
                mvarUTotalPhenoTypeAverage += .UTotalPhenoType
                mvarVCTotalIndividualsAverage += .VCTotalIndividuals
                mvarRVCTotalIndividualsAverage += .RVCTotalIndividuals
                mvarUTotalIndividualsAverage += .UTotalIndividuals
                ' The virulence arrays are sized from the first sample, so each later sample's
                ' VirulenceFregArray must have at least that many entries.
                If i = 0 Then
                    ReDim arrVirulenceFregSum(.VirulenceFregArray.Length - 1)
                    ReDim arrVirulenceFregAverage(.VirulenceFregArray.Length - 1)
                End If
                For j = 0 To arrVirulenceFregSum.Length - 1
                    arrVirulenceFregSum(j) += .VirulenceFregArray(j)
                Next
            End With

            ' A phenotype already in hSum adds this sample's frequency. A phenotype missing from
            ' the full-file run is added as this sample's own entry, so its current frequency
            ' becomes the starting sum. A phenotype absent from a sample adds nothing, which after
            ' dividing by k counts as a frequency of zero for that sample.
            For j = 1 To arrFrequency.Length - 1
                myFrequencySum = hSum(arrFrequency(j).PhenoType)
                If myFrequencySum Is Nothing Then
                    myFrequencySum = New clsFreqMatrixOne
                    myFrequencySum = arrFrequency(j)
                    hSum.Add(arrFrequency(j).PhenoType, myFrequencySum)
                Else
                    With myFrequencySum
                        .FreqPhenoType += arrFrequency(j).FreqPhenoType
                    End With
                End If
            Next

            '------------ data for NeiDiversity table


            oWithinPopulationDiversity = New clsWithinPopulationDiversity
            ' The flags and file property are set before getIndexs, which computes the indices
            ' read below.
            With oWithinPopulationDiversity
                .AllowArithmeticSimple = mvarbAllowArithmeticSimple
                .AllowArithmeticJaccard = mvarbAllowArithmeticJaccard
                .AllowArithmeticDice = mvarbAllowArithmeticDice

                .cFileProperty = cFileProperty
                .getIndexs(arrCode)
            End With

            '----------------------------------- Caculte for Neimeresure

            With douNeiDiversitySum

                ' Each index is added into the sum object. After the loop these sums are divided
                ' by k, so douNeiDiversitySum ends up holding means.
                .NeiDiversity += oWithinPopulationDiversity.NeiDiversity
                .Simpson += oWithinPopulationDiversity.Simpson
                .NorShannon += oWithinPopulationDiversity.NorShannon
                .ObdefenDiversity += oWithinPopulationDiversity.ObdefenDiversity
                .StoddartIndex += oWithinPopulationDiversity.StoddartIndex
                .Shannon += oWithinPopulationDiversity.Shannon
                .Evenness += oWithinPopulationDiversity.Evenness
                .GleasonIndex += oWithinPopulationDiversity.GleasonIndex

                If mvarbAllowArithmeticSimple Then
                    .ADWSimpleMismatch += oWithinPopulationDiversity.ADWSimpleMismatch
                    .ASPSimpleMismatch += oWithinPopulationDiversity.ASPSimpleMismatch
                End If
                If mvarbAllowArithmeticJaccard Then
                    .ADWJaccardDissimilarity += oWithinPopulationDiversity.ADWJaccardDissimilarity
                    .ASPJaccardDissimilarity += oWithinPopulationDiversity.ASPJaccardDissimilarity
                End If
                If mvarbAllowArithmeticDice Then
                    .ADWDiceDissimilarity += oWithinPopulationDiversity.ADWDiceDissimilarity
                    .ASPDiceDissimilarity += oWithinPopulationDiversity.ASPDiceDissimilarity
                End If
            End With

            ' A separate copy of this sample's indices is kept in oNeiDiversity(i), so the second
            ' pass can take deviations without running getIndexs again.
            Average = New clsDiversityParametersAverage
            With Average
                .NeiDiversity = oWithinPopulationDiversity.NeiDiversity
                .Simpson = oWithinPopulationDiversity.Simpson
                .NorShannon = oWithinPopulationDiversity.NorShannon
                .ObdefenDiversity = oWithinPopulationDiversity.ObdefenDiversity
                .StoddartIndex = oWithinPopulationDiversity.StoddartIndex
                .Shannon = oWithinPopulationDiversity.Shannon
                .Evenness = oWithinPopulationDiversity.Evenness
                .GleasonIndex = oWithinPopulationDiversity.GleasonIndex

                If mvarbAllowArithmeticSimple Then
                    .ADWSimpleMismatch = oWithinPopulationDiversity.ADWSimpleMismatch
                    .ASPSimpleMismatch = oWithinPopulationDiversity.ASPSimpleMismatch
                End If
                If mvarbAllowArithmeticJaccard Then
                    .ADWJaccardDissimilarity = oWithinPopulationDiversity.ADWJaccardDissimilarity
                    .ASPJaccardDissimilarity = oWithinPopulationDiversity.ASPJaccardDissimilarity
                End If
                If mvarbAllowArithmeticDice Then
                    .ADWDiceDissimilarity = oWithinPopulationDiversity.ADWDiceDissimilarity
                    .ASPDiceDissimilarity = oWithinPopulationDiversity.ASPDiceDissimilarity
                End If
            End With
            oNeiDiversity(i) = Average

            '-------------------- Display progress -------------


            dte = DateTime.Now
            ' Elapsed time is the tick difference between now and startTimeSevice; if that
            ' property was never set, it is measured from tick zero.
            span = New TimeSpan(dte.Ticks - mvarstartTimeSevice)
            ' The minutes are concatenated into the format string, and {0} is filled with the
            ' sample index i.
            scontent = String.Format("Average  Total time: " & span.TotalMinutes.ToString("0.00") & " min.  Performing op: {0}", i)
            callback.SetText(scontent, mvarFileProperty.FileName.ToString, mvarFileProperty.FileName.ToString)
            callback.StepTo(i)

            ' The panels are updated after each sample, with the one-based sample number.
            Call ocFuncCommon.setPanels(i + 1, mvarFileProperty.FileName, k - 1, pPanel, Pmax)
            ' Aborting here skips the division step, so the Average fields stay as raw sums.
            If callback.IsAborting() Then
                Exit Function
            End If
        Next
        '-------------------------------------- divite SUM
        mvarArrComparisonOfDiffBothAverage = oComparisonOfDiff.getBothAverage(k)
        ' Between the passes, every running sum is divided by k to give the means that the second
        ' pass uses as the centre for squared deviations. For example, with k = 4 and per-sample
        ' VC totals 2, 4, 4 and 6, the sum 16 becomes the mean 4.
        mvarArrComparisonOfDiffAssociationAverage = oComparisonOfDiff.getAssociationAverage(k)
        mvarArrComparisonOfDiffCorrelationAverage = oComparisonOfDiff.getCorrelationAverage(k)

        ' Each hSum entry's FreqPhenoType becomes the mean frequency of its phenotype across the
        ' samples.
        enumHash = hSum.GetEnumerator()

        While enumHash.MoveNext()
            myFrequencySum = enumHash.Value
            With myFrequencySum
                .FreqPhenoType = .FreqPhenoType / k
            End With
        End While
        mvarVCTotalPhenoTypeAverage = mvarVCTotalPhenoTypeAverage / k
        mvarRVCTotalPhenoTypeAverage = mvarRVCTotalPhenoTypeAverage / k
        mvarUTotalPhenoTypeAverage = mvarUTotalPhenoTypeAverage / k
        mvarVCTotalIndividualsAverage = mvarVCTotalIndividualsAverage / k
        mvarRVCTotalIndividualsAverage = mvarRVCTotalIndividualsAverage / k
        mvarUTotalIndividualsAverage = mvarUTotalIndividualsAverage / k

        For i = 0 To arrVirulenceFregSum.Length - 1
            ' arrVirulenceFregSum now holds the mean of each virulence position.
            arrVirulenceFregSum(i) = arrVirulenceFregSum(i) / k
        Next

        ' Only the enabled pairwise measures are divided, since only they were summed.
        With douNeiDiversitySum
            .NeiDiversity = .NeiDiversity / k
            .Simpson = .Simpson / k
            .NorShannon = .NorShannon / k
            .ObdefenDiversity = .ObdefenDiversity / k
            .StoddartIndex = .StoddartIndex / k
            .Shannon = .Shannon / k
            .Evenness = .Evenness / k
            .GleasonIndex = .GleasonIndex / k

            If mvarbAllowArithmeticSimple Then
                .ADWSimpleMismatch = .ADWSimpleMismatch / k
                .ASPSimpleMismatch = .ASPSimpleMismatch / k
            End If
            If mvarbAllowArithmeticJaccard Then
                .ADWJaccardDissimilarity = .ADWJaccardDissimilarity / k
                .ASPJaccardDissimilarity = .ASPJaccardDissimilarity / k
            End If
            If mvarbAllowArithmeticDice Then
                .ADWDiceDissimilarity = .ADWDiceDissimilarity / k
                .ASPDiceDissimilarity = .ASPDiceDissimilarity / k
            End If
        End With

        '----------------------------------------------------
        ''-- DATA FOR SD MMCORRELATION - ASSOCIATION TAB
        '-------------------------------- get SUM  values

        callback.Begin(0, k)
        ' Second pass: the same samples are rebuilt and their frequencies recomputed, so squared
        ' deviations from the means can be summed.
        For i = 0 To k - 1
            '-- set new arrCode value
            arrMatrix = Split(arrMatrixs(i), ",", , CompareMethod.Binary)
            For j = 0 To arrMatrix.Length - 1
                If j = 0 Then ReDim Preserve arrCode(arrMatrix.Length - 1)
                arrCode(j) = arrCodes(arrMatrix(j))
            Next
            For j = 0 To arrCode.GetLength(0) - 1
                arrCode(j) = arrCode(j).Substring(arrCode(j).IndexOf(",") + 1)
            Next
            oDFreguency = New clsFreguency
            oDFreguency.cFileProperty = mvarFileProperty
            arrFrequency = oDFreguency.runFrequency(arrCode)
            ' clsComparisonOfDiff gathers its deviation sums here; its averages were produced
            ' between the two passes.
            With oComparisonOfDiff
                .setBothSD(arrCode)
                .setCorrelationSD(arrCode)
                .setAssociationSD(arrCode)
            End With

            '-------------------------------------------------

            With oDFreguency
                ' Continuing the example, deviations from the mean 4 give squares 4, 0, 0 and 4,
                ' which sum to 8.
                mvarVCTotalPhenoTypeSd += Math.Pow(.VCTotalPhenoType - mvarVCTotalPhenoTypeAverage, 2)
                mvarRVCTotalPhenoTypeSd += Math.Pow(.RVCTotalPhenoType - mvarRVCTotalPhenoTypeAverage, 2)
                mvarUTotalPhenoTypeSd += Math.Pow(.UTotalPhenoType - mvarUTotalPhenoTypeAverage, 2)
                mvarVCTotalIndividualsSd += Math.Pow(.VCTotalIndividuals - mvarVCTotalIndividualsAverage, 2)
                mvarRVCTotalIndividualsSd += Math.Pow(.RVCTotalIndividuals - mvarRVCTotalIndividualsAverage, 2)
                mvarUTotalIndividualsSd += Math.Pow(.UTotalIndividuals - mvarUTotalIndividualsAverage, 2)
                ' arrVirulenceFregAverage collects squared deviations from the means in
                ' arrVirulenceFregSum and becomes the standard error after the loop.
                For j = 0 To arrVirulenceFregSum.Length - 1
                    arrVirulenceFregAverage(j) += (.VirulenceFregArray(j) - arrVirulenceFregSum(j)) ^ 2
                Next
            End With
            ' hSD maps each phenotype of this sample to its entry, so every phenotype in hSum can
            ' be compared with it.
            hSD = New Hashtable
            For j = 1 To arrFrequency.Length - 1
                myFrequencySum = New clsFreqMatrixOne
                myFrequencySum = arrFrequency(j)
                hSD.Add(arrFrequency(j).PhenoType, myFrequencySum)
            Next

            enumHash = hSum.GetEnumerator()

            While enumHash.MoveNext()
                myFrequencySum = enumHash.Value
                ' A phenotype missing from the sample counts as frequency 0 and adds the square of
                ' its mean.
                Dim myFrequencySD As New clsFreqMatrixOne
                myFrequencySD = hSD(myFrequencySum.PhenoType)
                With myFrequencySum
                    If IsNothing(myFrequencySD) Then
                        .SdFreqPhenoType += (0 - .FreqPhenoType) ^ 2
                    Else
                        .SdFreqPhenoType += (myFrequencySD.FreqPhenoType - .FreqPhenoType) ^ 2
                    End If
                End With
            End While

            '----------------------------------- Caculte for Neimeresure

            With douNeiDiversitySD

                ' Deviations use the per-sample values kept in the first pass and the means now
                ' held in douNeiDiversitySum.
                .NeiDiversity += (oNeiDiversity(i).NeiDiversity - douNeiDiversitySum.NeiDiversity) ^ 2
                .Simpson += (oNeiDiversity(i).Simpson - douNeiDiversitySum.Simpson) ^ 2
                .NorShannon += (oNeiDiversity(i).NorShannon - douNeiDiversitySum.NorShannon) ^ 2
                .ObdefenDiversity += (oNeiDiversity(i).ObdefenDiversity - douNeiDiversitySum.ObdefenDiversity) ^ 2
                .StoddartIndex += (oNeiDiversity(i).StoddartIndex - douNeiDiversitySum.StoddartIndex) ^ 2
                .Shannon += (oNeiDiversity(i).Shannon - douNeiDiversitySum.Shannon) ^ 2
                .Evenness += (oNeiDiversity(i).Evenness - douNeiDiversitySum.Evenness) ^ 2
                .GleasonIndex += (oNeiDiversity(i).GleasonIndex - douNeiDiversitySum.GleasonIndex) ^ 2


                If mvarbAllowArithmeticSimple Then
                    .ADWSimpleMismatch += (oNeiDiversity(i).ADWSimpleMismatch - douNeiDiversitySum.ADWSimpleMismatch) ^ 2
                    .ASPSimpleMismatch += (oNeiDiversity(i).ASPSimpleMismatch - douNeiDiversitySum.ASPSimpleMismatch) ^ 2
                End If
                If mvarbAllowArithmeticJaccard Then
                    .ADWJaccardDissimilarity += (oNeiDiversity(i).ADWJaccardDissimilarity - douNeiDiversitySum.ADWJaccardDissimilarity) ^ 2
                    .ASPJaccardDissimilarity += (oNeiDiversity(i).ASPJaccardDissimilarity - douNeiDiversitySum.ASPJaccardDissimilarity) ^ 2
                End If
                If mvarbAllowArithmeticDice Then
                    .ADWDiceDissimilarity += (oNeiDiversity(i).ADWDiceDissimilarity - douNeiDiversitySum.ADWDiceDissimilarity) ^ 2
                    .ASPDiceDissimilarity += (oNeiDiversity(i).ASPDiceDissimilarity - douNeiDiversitySum.ASPDiceDissimilarity) ^ 2
                End If
            End With

            '-------------------- Display progress -------------


            dte = DateTime.Now
            span = New TimeSpan(dte.Ticks - mvarstartTimeSevice)
            scontent = String.Format("SE  Total time: " & span.TotalMinutes.ToString("0.00") & " min.  Performing op: {0}", i)
            callback.SetText(scontent, mvarFileProperty.FileName.ToString, mvarFileProperty.FileName.ToString)
            callback.StepTo(i)

            Call ocFuncCommon.setPanels(i + 1, mvarFileProperty.FileName, k - 1, pPanel, Pmax)
            If callback.IsAborting() Then
                Exit Function
            End If
        Next
        '-------------------------------------- divite SUM
        enumHash = hSum.GetEnumerator()

        ' Each sum of squares becomes Sqrt(sum / (k*(k-1))). In the example, 8 / (4*3) is about
        ' 0.667, and its square root is about 0.816, which is the standard deviation 1.633 divided
        ' by Sqrt(4).
        While enumHash.MoveNext()
            myFrequencySum = enumHash.Value
            With myFrequencySum
                .SdFreqPhenoType = Math.Sqrt(.SdFreqPhenoType / (k * (k - 1)))
            End With
        End While
        mvarVCTotalPhenoTypeSd = Math.Sqrt(mvarVCTotalPhenoTypeSd / (k * (k - 1)))
        mvarRVCTotalPhenoTypeSd = Math.Sqrt(mvarRVCTotalPhenoTypeSd / (k * (k - 1)))
        mvarUTotalPhenoTypeSd = Math.Sqrt(mvarUTotalPhenoTypeSd / (k * (k - 1)))
        mvarVCTotalIndividualsSd = Math.Sqrt(mvarVCTotalIndividualsSd / (k * (k - 1)))
        mvarRVCTotalIndividualsSd = Math.Sqrt(mvarRVCTotalIndividualsSd / (k * (k - 1)))
        mvarUTotalIndividualsSd = Math.Sqrt(mvarUTotalIndividualsSd / (k * (k - 1)))
        With douNeiDiversitySD
            .NeiDiversity = Math.Sqrt(.NeiDiversity / (k * (k - 1)))
            .Simpson = Math.Sqrt(.Simpson / (k * (k - 1)))
            .NorShannon = Math.Sqrt(.NorShannon / (k * (k - 1)))
            .ObdefenDiversity = Math.Sqrt(.ObdefenDiversity / (k * (k - 1)))
            .StoddartIndex = Math.Sqrt(.StoddartIndex / (k * (k - 1)))
            .Shannon = Math.Sqrt(.Shannon / (k * (k - 1)))
            .Evenness = Math.Sqrt(.Evenness / (k * (k - 1)))
            .GleasonIndex = Math.Sqrt(.GleasonIndex / (k * (k - 1)))

            If mvarbAllowArithmeticSimple Then
                .ADWSimpleMismatch = Math.Sqrt(.ADWSimpleMismatch / (k * (k - 1)))
                .ASPSimpleMismatch = Math.Sqrt(.ASPSimpleMismatch / (k * (k - 1)))
            End If
            If mvarbAllowArithmeticJaccard Then
                .ADWJaccardDissimilarity = Math.Sqrt(.ADWJaccardDissimilarity / (k * (k - 1)))
                .ASPJaccardDissimilarity = Math.Sqrt(.ASPJaccardDissimilarity / (k * (k - 1)))
            End If
            If mvarbAllowArithmeticDice Then
                .ADWDiceDissimilarity = Math.Sqrt(.ADWDiceDissimilarity / (k * (k - 1)))
                .ASPDiceDissimilarity = Math.Sqrt(.ASPDiceDissimilarity / (k * (k - 1)))
            End If
        End With
        ' The diversity results are published only here, after both passes.
        marrDiversityParametersAverage = douNeiDiversitySum
        marrDiversityParametersAverageSD = douNeiDiversitySD

        '--------------------do deviation for Average ---------------------------
        mvarArrComparisonOfDiffBothSD = oComparisonOfDiff.getBothSD(k)
        ' Standard errors from clsComparisonOfDiff use the same sample count k.
        mvarArrComparisonOfDiffAssociationSD = oComparisonOfDiff.getAssociationSD(k)
        mvarArrComparisonOfDiffCorrelationSD = oComparisonOfDiff.getCorrelationSD(k)
        '-------------------------------------------------------
        For i = 0 To arrVirulenceFregSum.Length - 1
            ' Same standard-error formula, applied to each virulence position.
            arrVirulenceFregAverage(i) = Math.Sqrt(arrVirulenceFregAverage(i) / (k * (k - 1)))
        Next

        ' The result lists hSum's entries in Hashtable enumeration order, which is not sorted.
        ' Unlike runFrequency output, index 0 here is a real entry.
        ReDim arrFrequency(hSum.Count - 1)
        hSum.Values.CopyTo(arrFrequency, 0)
        mvarVirulenceFregArrayAverage = arrVirulenceFregSum
        mvarVirulenceFregArraySD = arrVirulenceFregAverage
        marrArrFrequencyAverage = arrFrequency


        ' Rebuilt on each complete run, keyed by PhenoType and pointing at the same entries as the
        ' returned array.
        htFreqMatrixOneAverage = New Hashtable
        For i = 0 To arrFrequency.Length - 1

            htFreqMatrixOneAverage.Add(arrFrequency(i).PhenoType, arrFrequency(i))
        Next
        Return arrFrequency
    End Function
    ''' <summary>
    ''' Builds the frequency table of the whole file: it counts identical codes, converts each one
    ''' into three notations, ranks the entries by frequency and returns them reordered by
    ''' phenotype.
    ''' </summary>
    Public Function runFrequencyTo() As Array
        Dim oStringBuilder As New System.Text.StringBuilder
        Dim scontent As String, s As String
        Dim N As Long, i As Long, RowNumber As Long
        Dim myArray() As String
        Dim arrFrequency(), arrFrequencyTo() As clsFreqMatrixOne
        Dim ocFuncCommon As New clsCommonFunction
        Dim mvarClsConvert As New clsConvert
        RowNumber = 1

        Dim h As New Hashtable
        s = mvarFileProperty.FilePath

        ' Same row parsing as in runFrequencyAverage: text files lose their column delimiters, and
        ' other sources lose their first column, the delimiters and blanks.
        If (mvarFileProperty.FileType = "txt") Then
            scontent = ReadFile(s)
            scontent = scontent.Replace(mvarFileProperty.ColumnDelimiter, "")
            myArray = Split(scontent, mvarFileProperty.RowDelimiter)

        Else
            scontent = ocFuncCommon.getDataCode(mvarFileProperty)
            myArray = Split(scontent, mvarFileProperty.RowDelimiter)

            For i = 0 To myArray.Length - 1
                myArray(i) = myArray(i).Substring(myArray(i).IndexOf(mvarFileProperty.ColumnDelimiter))
                myArray(i) = myArray(i).Replace(mvarFileProperty.ColumnDelimiter, "").Trim
            Next
        End If

        ' N is the last index, so N + 1 rows are counted.
        N = myArray.Length - 1
        ' Slot 0 of the ranked array gets an empty entry, and slot 0 of arrFrequencyTo stays
        ' Nothing. Neither insertion routine reads slot 0, and callers start at index 1.
        ReDim Preserve arrFrequency(0)
        ReDim Preserve arrFrequencyTo(0)
        Dim myFrequency As New clsFreqMatrixOne
        arrFrequency(0) = myFrequency
        '-- get sum  values
        For i = 0 To N
            ' A key not yet present reads as Nothing; the count is boxed in the Hashtable, so +=
            ' runs through late binding.
            If h(myArray(i)) Is Nothing Then
                h.Add(myArray(i), 1)
            Else
                h(myArray(i)) += 1
            End If
        Next
        ''========== New code ==============
        Dim myEnum As IDictionaryEnumerator, phenoValue As Long, Gilmour As String, Roelfs As String, Habgood As String, FreqPhenoType As Double
        myEnum = h.GetEnumerator()
        While myEnum.MoveNext()
            phenoValue = myEnum.Value

            ' The three notations from clsConvert are stored in Octal, HexaDecimal and
            ' BinaryDecimal respectively.
            With mvarClsConvert
                .fNomenclatureForBinnaryData(myEnum.Key)
                Gilmour = .Gilmour
                Roelfs = .Roelfs
                Habgood = .Habgood
            End With

            ' The frequency is the share of rows with this code; for example, 3 of 10 rows gives
            ' 0.3.
            FreqPhenoType = phenoValue / (N + 1)
            myFrequency = New clsFreqMatrixOne
            With myFrequency
                .PhenoType = myEnum.Key
                .Octal = Gilmour
                .HexaDecimal = Roelfs
                .BinaryDecimal = Habgood
                .FreqPhenoType = FreqPhenoType
                ' RowNumber here follows Hashtable enumeration order and is overwritten below with
                ' the frequency rank.
                .RowCount = phenoValue
                .RowNumber = RowNumber
            End With
            AddAndSort(myFrequency, arrFrequency)
            RowNumber += 1
        End While
        Me.m_arrFrequencySortByFreqPhenoType = arrFrequency
        '==============================
        For i = 1 To arrFrequency.Length - 1
            ' After ranking, RowNumber becomes the one-based rank, 1 for the most frequent code.
            ' Each entry is then inserted into arrFrequencyTo in ascending PhenoType order, so the
            ' same objects sit in both arrays.
            arrFrequency(i).RowNumber = i
            AddAndSortByPhenoType(arrFrequency(i), arrFrequencyTo)
        Next

        Return arrFrequencyTo
    End Function
    ''' <summary>
    ''' Inserts into an array kept in descending FreqPhenoType order, searching only indices 1 to K.
    ''' The insertion point stays between X2 and x1 until they are adjacent, and entries greater
    ''' than or equal to the new one stay before it, so ties keep insertion order. Example: [empty,
    ''' 0.5, 0.3] with 0.4 gives x1 = 3. Midpoint 1 (0.5 ≥ 0.4) sets X2 = 1, and midpoint 2 (0.3
    ''' &lt; 0.4) sets x1 = 2, so 0.4 goes to index 2.
    ''' </summary>
    Private Sub AddAndSort(ByVal lMyValue As clsFreqMatrixOne, ByRef arrFrequency() As clsFreqMatrixOne)

        Dim x1 As Integer
        Dim X2 As Integer
        Dim i As Integer, K As Integer
        X2 = 0
        K = arrFrequency.Length - 1

        x1 = K + 1
        While (x1 - X2) <> 1
            If (arrFrequency(Int((x1 + X2) / 2)).FreqPhenoType >= lMyValue.FreqPhenoType) Then
                X2 = Int((x1 + X2) / 2)
            Else
                x1 = Int((x1 + X2) / 2)
            End If
        End While

        ' The array grows by one, and entries from x1 onward shift up one place; the new object
        ' placed in the last slot is replaced during that shift.
        ReDim Preserve arrFrequency(K + 1)
        Dim myFrequencyNext As New clsFreqMatrixOne
        arrFrequency(K + 1) = myFrequencyNext
        For i = arrFrequency.Length - 1 To x1 Step -1
            arrFrequency(i) = arrFrequency(i - 1)
        Next
        arrFrequency(x1) = lMyValue

    End Sub
    ''' <summary>
    ''' Same insertion as AddAndSort, but in ascending PhenoType order using string comparison, with
    ''' an equal phenotype going after the existing one. The midpoint is never 0 while the loop
    ''' runs, so the Nothing in slot 0 is never read.
    ''' </summary>
    Private Sub AddAndSortByPhenoType(ByVal lMyValue As clsFreqMatrixOne, ByRef arrFrequency() As clsFreqMatrixOne)

        Dim x1 As Integer
        Dim X2 As Integer
        Dim i As Integer, K As Integer
        X2 = 0
        K = arrFrequency.Length - 1

        x1 = K + 1
        While (x1 - X2) <> 1
            If Not (arrFrequency(Int((x1 + X2) / 2)).PhenoType > lMyValue.PhenoType) Then
                X2 = Int((x1 + X2) / 2)
            Else
                x1 = Int((x1 + X2) / 2)
            End If
        End While

        ReDim Preserve arrFrequency(K + 1)
        Dim myFrequencyNext As New clsFreqMatrixOne
        arrFrequency(K + 1) = myFrequencyNext
        For i = arrFrequency.Length - 1 To x1 Step -1
            arrFrequency(i) = arrFrequency(i - 1)
        Next
        arrFrequency(x1) = lMyValue

    End Sub
    ''' <summary>
    ''' Binary search over slots 1..Length-1 of an array sorted ascending by PhenoType. An empty or
    ''' unmatched value returns 0, the slot that holds no phenotype.
    ''' </summary>
    Public Function Find(ByVal lMyValue As String, ByVal MyArray() As clsFreqMatrixOne) As Integer

        Dim LBOUND As Integer, UBOUND As Integer

        If Len(lMyValue) > 0 Then
            LBOUND = 1
            UBOUND = MyArray.Length - 1 'Pooling Categories-1

            ' The range narrows until the midpoint matches or the bounds are adjacent. Because the
            ' midpoint rounds down, the upper bound is checked separately. Example: A, B and C in
            ' slots 1 to 3, looking for C. Midpoint 2 is B, so LBOUND becomes 2; the bounds are
            ' now adjacent, and the UBOUND check returns 3.
            While MyArray(Int((UBOUND + LBOUND) / 2)).PhenoType <> lMyValue And UBOUND - LBOUND > 1
                If Not (MyArray(Int((UBOUND + LBOUND) / 2)).PhenoType > lMyValue) Then
                    LBOUND = Int((UBOUND + LBOUND) / 2)
                Else
                    UBOUND = Int((UBOUND + LBOUND) / 2)
                End If
            End While

            If MyArray(Int((UBOUND + LBOUND) / 2)).PhenoType = lMyValue Then
                Return Int((UBOUND + LBOUND) / 2)
            End If
            If MyArray(UBOUND).PhenoType = lMyValue Then
                Return UBOUND
            End If
            Return Nothing
        Else
            Return Nothing
        End If

    End Function
    ''' <summary>
    ''' The file is deleted first because FileMode.OpenOrCreate does not truncate, so writing
    ''' shorter text over a longer file would otherwise leave the old tail bytes.
    ''' </summary>
    Public Sub WriteFile(ByVal sFilePath As String, ByVal s As String)

        ' Suppose that a file named sFilePath.txt 
        ' Delete the file if it exists.
        If (File.Exists(sFilePath)) Then
            File.Delete(sFilePath)
        End If
        ' Create the file. 
        Dim myfSt As New FileStream(sFilePath, FileMode.OpenOrCreate, FileAccess.Write, FileShare.ReadWrite)
        ' StreamWriter writes UTF-8 without a byte order mark by default, and closing it also
        ' closes the underlying FileStream.
        Dim sw As New StreamWriter(myfSt)
        sw.Write(s)
        sw.Close()
        myfSt.Close()
    End Sub
    Public Sub WriteAppend(ByVal sFilePath As String, ByVal s As String)

        ' Create the file. 
        Dim myfSt As New FileStream(sFilePath, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
        Dim sw As New StreamWriter(myfSt)
        sw.Write(s)
        sw.Close()
        myfSt.Close()
    End Sub
    Public Function ReadFile(ByVal sFilePath As String) As String
        Dim content As String = "", sr As StreamReader, fSt As FileStream
        ' FileShare.Read lets others read but not write while the file is open; a missing file
        ' throws from the FileStream constructor.
        fSt = New FileStream(sFilePath, FileMode.Open, FileAccess.Read, FileShare.Read)
        sr = New StreamReader(fSt)

        ' StreamReader detects the encoding from a byte order mark and otherwise reads UTF-8.
        content = sr.ReadToEnd()

        sr.Close()
        fSt.Close()

        Return content
    End Function

End Class
