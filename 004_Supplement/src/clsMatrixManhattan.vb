' Computes dissimilarity matrices between the rows and between the groups of rows of a
' tab-separated table, and writes them as text reports into OutputPath. Each row has
' AllColKeyCount leading key fields, of which the first ColKeyCount form the group key, followed
' by numeric measurement columns in which "md" marks a missing value; values are scaled by
' dividing by their column's maximum. run first finds the column maxima and gathers each group's
' raw lines. It then fills row-by-row Manhattan, Euclid, Bray Curtis and General Jaccard matrices,
' and, when KW or KB is set, passes the groups through getKW, or through getArrTemp,
' getDissimilarity and getValue, to fill the DU, GU and KB results that the properties expose.
' run1 is a separate path that compares group mean profiles, and callers set FilePath, OutputPath,
' the two key counts and the measure flags before calling either method.
Imports System.IO
Imports System.Text

''' <summary>
''' All results live in instance fields, so each run or run1 call overwrites what an earlier call
''' left, but only for the stages and measures that call actually executes; a KB matrix whose flag
''' is off keeps whatever an earlier call or a caller stored there.
''' </summary>
Public Class clsMatrixManhattan
    ''' <summary>
    ''' Per-group accumulator stored in the Hashtables under the group key. run uses VectorLength as
    ''' the group's row count and MatrixString as its raw lines; run1 uses VectorLength,
    ''' ColGroupVector, SumVectorValue and AverageValue to average the group's normalized values
    ''' within one column.
    ''' </summary>
    Private Class DetailsGroup
        Private mvarMatrixString As String
        ''' <summary>
        ''' Holds the group's input lines joined by CR LF: the first line is trimmed, later ones are
        ''' appended as split, so getArrTemp and getDissimilarityKW can split the text back into one
        ''' line per row.
        ''' </summary>
        Public Property MatrixString() As String
            Set(ByVal value As String)
                mvarMatrixString = value
            End Set
            Get
                MatrixString = mvarMatrixString
            End Get
        End Property

        Private mvara1 As Double
        Public Property a1() As Double
            Set(ByVal value As Double)
                mvara1 = value
            End Set
            Get
                a1 = mvara1
            End Get
        End Property
        Private mvarb1 As Double
        Public Property b1() As Double
            Set(ByVal value As Double)
                mvarb1 = value
            End Set
            Get
                b1 = mvarb1
            End Get
        End Property
        Private mvarSE1 As Double
        Public Property SE1() As Double
            Set(ByVal value As Double)
                mvarSE1 = value
            End Set
            Get
                SE1 = mvarSE1
            End Get
        End Property
        Private mvarAverageValue As Double
        Public Property AverageValue() As Double
            Set(ByVal Value As Double)
                mvarAverageValue = Value
            End Set
            Get
                AverageValue = mvarAverageValue
            End Get
        End Property
        Private mvarSumVectorValue As Double
        Public Property SumVectorValue() As Double
            Set(ByVal Value As Double)
                mvarSumVectorValue = Value
            End Set
            Get
                SumVectorValue = mvarSumVectorValue
            End Get
        End Property
        Private mvarVectorLength As Integer
        ''' <summary>
        ''' Count of rows added to the group so far; run1 sizes ColGroupVector to this count, so the
        ''' newest value always sits at index VectorLength - 1.
        ''' </summary>
        Public Property VectorLength() As Integer
            Set(ByVal Value As Integer)
                mvarVectorLength = Value
            End Set
            Get
                VectorLength = mvarVectorLength
            End Get
        End Property
        Private mvarArrColGroupVector() As Double
        ''' <summary>
        ''' Exposed as Array but backed by a Double array, so the setter converts the value and
        ''' fails on anything that is not a one-dimensional Double array. The getter returns Nothing
        ''' until the first assignment, and run1 relies on that, because ReDim Preserve on Nothing
        ''' simply creates a new array.
        ''' </summary>
        Public Property ColGroupVector() As Array
            Set(ByVal Value As Array)
                mvarArrColGroupVector = Value
            End Set
            Get
                ColGroupVector = mvarArrColGroupVector
            End Get
        End Property
        Private mvarArrColAverageGroupVector() As Double
        Public Property ColAverageGroupVector() As Array
            Set(ByVal Value As Array)
                mvarArrColAverageGroupVector = Value
            End Set
            Get
                ColAverageGroupVector = mvarArrColAverageGroupVector
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for the six square row-by-row matrices that getDissimilarityKW builds from one block
    ''' of lines. getKW reuses a single instance, so every getDissimilarityKW call replaces all six
    ''' matrices left by the previous call.
    ''' </summary>
    Private Class KWArrays
        Public arrMatrixDistanceManhattan As Array
        Public arrMatrixDistanceEuclid As Array
        Public arrBrayCurtis As Array
        Public arrBrayCurtisForNormalizedData As Array
        Public arrGeneralJaccard As Array
        Public arrGeneralJaccardForNormalizedData As Array
    End Class

    ''' <summary>
    ''' Holder for the six cross matrices that getDissimilarity builds between two groups. run first
    ''' fills it with Double matrices, but getDissimilarity replaces every member with square String
    ''' matrices before getKBAssigmentProblem reads any of them.
    ''' </summary>
    Private Class KBArrays
        Private mvarArrMatrixDistanceManhattan As Array
        Public Property arrMatrixDistanceManhattan() As Array
            Set(ByVal Value As Array)
                mvarArrMatrixDistanceManhattan = Value
            End Set
            Get
                arrMatrixDistanceManhattan = mvarArrMatrixDistanceManhattan
            End Get
        End Property


        Public arrMatrixDistanceEuclid As Array
        Public arrBrayCurtis As Array
        Public arrBrayCurtisForNormalizedData As Array
        Public arrGeneralJaccard As Array
        Public arrGeneralJaccardForNormalizedData As Array
    End Class

    Private oCommonFunction As Common.clsCommonFunction

    Public Sub New()
        oCommonFunction = New Common.clsCommonFunction()
    End Sub

    Private mvarFilePath As String
    ''' <summary>
    ''' Path of the input table; run and run1 return without doing anything when no file exists at
    ''' this path.
    ''' </summary>
    Public Property FilePath() As String
        Get
            FilePath = mvarFilePath
        End Get
        Set(ByVal Value As String)
            mvarFilePath = Value
        End Set
    End Property
    ''' <summary>
    ''' The folder the reports are written into.
    ''' </summary>
    Private mvarOutputPath As String
    Public Property OutputPath() As String
        Get
            OutputPath = mvarOutputPath
        End Get
        Set(ByVal Value As String)
            mvarOutputPath = Value
        End Set
    End Property
    Private mvarColKeyCount As Integer
    ''' <summary>
    ''' Number of leading fields joined, with single spaces, into the group key; fields 0 to
    ''' ColKeyCount - 1 are used.
    ''' </summary>
    Public Property ColKeyCount() As Integer
        Get
            ColKeyCount = mvarColKeyCount
        End Get
        Set(ByVal Value As Integer)
            mvarColKeyCount = Value
        End Set
    End Property
    Private mvarAllColKeyCount As Integer
    ''' <summary>
    ''' Number of leading non-measurement fields. Measurement columns start at this field index, and
    ''' their count is the first line's field count minus this value: with 6 fields and
    ''' AllColKeyCount 2 there are 4 measurement columns, numbered 1 to 4 in the maxima array.
    ''' </summary>
    Public Property AllColKeyCount() As Integer
        Get
            AllColKeyCount = mvarAllColKeyCount
        End Get
        Set(ByVal Value As Integer)
            mvarAllColKeyCount = Value
        End Set
    End Property
    Private mvarSEParameter As Double
    Public Property SEParameter() As Double
        Get
            SEParameter = mvarSEParameter
        End Get
        Set(ByVal Value As Double)
            mvarSEParameter = Value
        End Set
    End Property

    Private mvarMatrixDistanceDebug As Boolean
    Public Property MatrixDistanceDebug() As Boolean
        Get
            MatrixDistanceDebug = mvarMatrixDistanceDebug
        End Get
        Set(ByVal Value As Boolean)
            mvarMatrixDistanceDebug = Value
        End Set
    End Property
    Private mvarADW As Double
    ''' <summary>
    ''' Set only by run1, from its group-by-group Manhattan matrix.
    ''' </summary>
    Public Property ADW() As Double
        Get
            ADW = mvarADW
        End Get
        Set(ByVal Value As Double)
            mvarADW = Value
        End Set
    End Property
    Private mvarADWAssigmentProblem As Double
    ''' <summary>
    ''' Set only by run1: the getADWAssigmentProblem result divided by the number of groups.
    ''' </summary>
    Public Property ADWAssigmentProblem() As Double
        Get
            ADWAssigmentProblem = mvarADWAssigmentProblem
        End Get
        Set(ByVal Value As Double)
            mvarADWAssigmentProblem = Value
        End Set
    End Property

    Private mvarArrMatrixDistanceManhattan As Array
    ''' <summary>
    ''' Group-by-group KB Manhattan matrix from run, assigned only when both KB and Manhattan are
    ''' set.
    ''' </summary>
    Public Property ArrMatrixDistanceManhattan() As Array
        Set(ByVal value As Array)
            mvarArrMatrixDistanceManhattan = value
        End Set
        Get
            ArrMatrixDistanceManhattan = mvarArrMatrixDistanceManhattan
        End Get
    End Property
    Private mvarArrMatrixDistanceEuclid As Array
    Public Property ArrMatrixDistanceEuclid() As Array
        Set(ByVal value As Array)
            mvarArrMatrixDistanceEuclid = value
        End Set
        Get
            ArrMatrixDistanceEuclid = mvarArrMatrixDistanceEuclid
        End Get
    End Property
    Private mvarArrBrayCurtis As Array
    Private mvarArrBrayCurtisForNormalizedData As Array
    Private mvarArrGeneralJaccard As Array
    Private mvarArrGeneralJaccardForNormalizedData As Array

    Private mvarArrManhattanKW As Array

    Private mvarArrEuclidKW As Array

    Private mvarArrManhattanDU As Array
    Private mvarArrEuclidDU As Array
    Private mvarArrManhattanGU As Array
    Private mvarArrEuclidGU As Array

    Private mvarArrBrayCurtisDU As Array
    Private mvarArrBrayCurtisForNormalizedDataDU As Array
    Private mvarArrBrayCurtisGU As Array
    Private mvarArrBrayCurtisForNormalizedDataGU As Array
    Private mvarArrGeneralJaccardDU As Array
    Private mvarArrGeneralJaccardForNormalizedDataDU As Array
    Private mvarArrGeneralJaccardGU As Array
    Private mvarArrGeneralJaccardForNormalizedDataGU As Array

    Private mvarArrKeys As Array
    ''' <summary>
    ''' Group keys in order of first appearance, matching the row and column order of the KW and KB
    ''' matrices; both getKW and the KB stage of run write it.
    ''' </summary>
    Public Property ArrKeys() As Array
        Get
            ArrKeys = mvarArrKeys
        End Get
        Set(ByVal value As Array)
            mvarArrKeys = value
        End Set
    End Property
    ''' <summary>
    ''' KB and KW switch run's two group-level stages on, and the six measure flags choose which
    ''' matrices run fills. In the full report a measure whose flag is off shows zeros; in the KB
    ''' stage it is neither stored nor written. getKW computes all six measures whatever these flags
    ''' say.
    ''' </summary>
    Private mvarbKB As Boolean
    Private mvarbKW As Boolean
    Private mvarbManhattan As Boolean
    Private mvarbEuclid As Boolean
    Private mvarbBrayCurtis As Boolean
    Private mvarbBrayCurtisNormalized As Boolean
    Private mvarbGeneralJaccard As Boolean
    Private mvarbGeneralJaccardNormalized As Boolean

    Public Property KB() As Boolean
        Get
            KB = mvarbKB
        End Get
        Set(ByVal value As Boolean)
            mvarbKB = value
        End Set
    End Property
    Public Property KW() As Boolean
        Get
            KW = mvarbKW
        End Get
        Set(ByVal value As Boolean)
            mvarbKW = value
        End Set
    End Property
    Public Property Manhattan() As Boolean
        Get
            Manhattan = mvarbManhattan
        End Get
        Set(ByVal Value As Boolean)
            mvarbManhattan = Value
        End Set
    End Property
    Public Property Euclid() As Boolean
        Get
            Euclid = mvarbEuclid
        End Get
        Set(ByVal Value As Boolean)
            mvarbEuclid = Value
        End Set
    End Property
    Public Property BrayCurtis() As Boolean
        Get
            BrayCurtis = mvarbBrayCurtis
        End Get
        Set(ByVal Value As Boolean)
            mvarbBrayCurtis = Value
        End Set
    End Property
    Public Property BrayCurtisNormalized() As Boolean
        Get
            BrayCurtisNormalized = mvarbBrayCurtisNormalized
        End Get
        Set(ByVal Value As Boolean)
            mvarbBrayCurtisNormalized = Value
        End Set
    End Property
    Public Property GeneralJaccard() As Boolean
        Get
            GeneralJaccard = mvarbGeneralJaccard
        End Get
        Set(ByVal Value As Boolean)
            mvarbGeneralJaccard = Value
        End Set
    End Property
    Public Property GeneralJaccardNormalized() As Boolean
        Get
            GeneralJaccardNormalized = mvarbGeneralJaccardNormalized
        End Get
        Set(ByVal Value As Boolean)
            mvarbGeneralJaccardNormalized = Value
        End Set
    End Property


    ''' <summary>
    ''' Filled only in run's KB stage, each only when its measure flag is set; the AssigmentProblem
    ''' values are the getADWAssigmentProblem result divided by the group count.
    ''' </summary>
    Private mvarKBManhattanADW As Double
    Private mvarKBEuclidADW As Double
    Private mvarKBManhattanADWAssigmentProblem As Double
    Private mvarKBEuclidADWAssigmentProblem As Double
    Private mvarKBBrayCurtisADW As Double
    Private mvarKBBrayCurtisADWAssigmentProblem As Double
    Private mvarKBBrayCurtisForNormalizedDataADW As Double
    Private mvarKBBrayCurtisForNormalizedDataADWAssigmentProblem As Double
    Private mvarKBGeneralJaccardADW As Double
    Private mvarKBGeneralJaccardADWAssigmentProblem As Double
    Private mvarKBGeneralJaccardForNormalizedDataADW As Double
    Private mvarKBGeneralJaccardForNormalizedDataADWAssigmentProblem As Double

    ''' <summary>
    ''' Filled in run's KW stage from the DU and GU matrices that getKW leaves; run assigns only the
    ''' Manhattan and Euclid entries of this set.
    ''' </summary>
    Private mvarDUManhattanADW As Double
    Private mvarGUManhattanADW As Double
    Private mvarDUEuclidADW As Double
    Private mvarGUEuclidADW As Double
    Private mvarDUManhattanADWAssigmentProblem As Double
    Private mvarGUManhattanADWAssigmentProblem As Double
    Private mvarDUEuclidADWAssigmentProblem As Double
    Private mvarGUEuclidADWAssigmentProblem As Double
    Private mvarDUBrayCurtisADWAssigmentProblem As Double
    Private mvarGUBrayCurtisADWAssigmentProblem As Double
    Private mvarDUGeneralJaccardADWAssigmentProblem As Double
    Private mvarGUGeneralJaccardADWAssigmentProblem As Double
    Private mvarDUBrayCurtisForNormalizedDataADWAssigmentProblem As Double
    Private mvarGUBrayCurtisForNormalizedDataADWAssigmentProblem As Double
    Private mvarDUGeneralJaccardForNormalizedDataADWAssigmentProblem As Double
    Private mvarGUGeneralJaccardForNormalizedDataADWAssigmentProblem As Double


    Public Property KBManhattanADW() As Double
        Get
            KBManhattanADW = mvarKBManhattanADW
        End Get
        Set(ByVal Value As Double)
            mvarKBManhattanADW = Value
        End Set
    End Property
    Public Property KBEuclidADW() As Double
        Get
            KBEuclidADW = mvarKBEuclidADW
        End Get
        Set(ByVal Value As Double)
            mvarKBEuclidADW = Value
        End Set
    End Property
    Public Property KBManhattanADWAssigmentProblem() As Double
        Get
            KBManhattanADWAssigmentProblem = mvarKBManhattanADWAssigmentProblem
        End Get
        Set(ByVal Value As Double)
            mvarKBManhattanADWAssigmentProblem = Value
        End Set
    End Property
    Public Property KBEuclidADWAssigmentProblem() As Double
        Get
            KBEuclidADWAssigmentProblem = mvarKBEuclidADWAssigmentProblem
        End Get
        Set(ByVal Value As Double)
            mvarKBEuclidADWAssigmentProblem = Value
        End Set
    End Property
    Public Property KBBrayCurtisADW() As Double
        Get
            KBBrayCurtisADW = mvarKBBrayCurtisADW
        End Get
        Set(ByVal value As Double)
            mvarKBBrayCurtisADW = value
        End Set
    End Property
    Public Property KBBrayCurtisADWAssigmentProblem() As Double
        Get
            KBBrayCurtisADWAssigmentProblem = mvarKBBrayCurtisADWAssigmentProblem
        End Get
        Set(ByVal value As Double)
            mvarKBBrayCurtisADWAssigmentProblem = value
        End Set
    End Property
    Public Property KBBrayCurtisForNormalizedDataADW() As Double
        Get
            KBBrayCurtisForNormalizedDataADW = mvarKBBrayCurtisForNormalizedDataADW
        End Get
        Set(ByVal value As Double)
            mvarKBBrayCurtisForNormalizedDataADW = value
        End Set
    End Property
    Public Property KBBrayCurtisForNormalizedDataADWAssigmentProblem() As Double
        Get
            KBBrayCurtisForNormalizedDataADWAssigmentProblem = mvarKBBrayCurtisForNormalizedDataADWAssigmentProblem
        End Get
        Set(ByVal value As Double)
            mvarKBBrayCurtisForNormalizedDataADWAssigmentProblem = value
        End Set
    End Property
    Public Property KBGeneralJaccardADW() As Double
        Get
            KBGeneralJaccardADW = mvarKBGeneralJaccardADW
        End Get
        Set(ByVal value As Double)
            mvarKBGeneralJaccardADW = value
        End Set
    End Property
    Public Property KBGeneralJaccardADWAssigmentProblem() As Double
        Get
            KBGeneralJaccardADWAssigmentProblem = mvarKBGeneralJaccardADWAssigmentProblem
        End Get
        Set(ByVal value As Double)
            mvarKBGeneralJaccardADWAssigmentProblem = value
        End Set
    End Property
    Public Property KBGeneralJaccardForNormalizedDataADW() As Double
        Get
            KBGeneralJaccardForNormalizedDataADW = mvarKBGeneralJaccardForNormalizedDataADW
        End Get
        Set(ByVal value As Double)
            mvarKBGeneralJaccardForNormalizedDataADW = value
        End Set
    End Property
    Public Property KBGeneralJaccardForNormalizedDataADWAssigmentProblem() As Double
        Get
            KBGeneralJaccardForNormalizedDataADWAssigmentProblem = mvarKBGeneralJaccardForNormalizedDataADWAssigmentProblem
        End Get
        Set(ByVal value As Double)
            mvarKBGeneralJaccardForNormalizedDataADWAssigmentProblem = value
        End Set
    End Property


    Public Property DUManhattanADW() As Double
        Get
            DUManhattanADW = mvarDUManhattanADW
        End Get
        Set(ByVal Value As Double)
            mvarDUManhattanADW = Value
        End Set
    End Property
    Public Property GUManhattanADW() As Double
        Get
            GUManhattanADW = mvarGUManhattanADW
        End Get
        Set(ByVal Value As Double)
            mvarGUManhattanADW = Value
        End Set
    End Property
    Public Property DUEuclidADW() As Double
        Get
            DUEuclidADW = mvarDUEuclidADW
        End Get
        Set(ByVal Value As Double)
            mvarDUEuclidADW = Value
        End Set
    End Property
    Public Property GUEuclidADW() As Double
        Get
            GUEuclidADW = mvarGUEuclidADW
        End Get
        Set(ByVal Value As Double)
            mvarGUEuclidADW = Value
        End Set
    End Property
    Public Property DUManhattanADWAssigmentProblem() As Double
        Get
            DUManhattanADWAssigmentProblem = mvarDUManhattanADWAssigmentProblem
        End Get
        Set(ByVal Value As Double)
            mvarDUManhattanADWAssigmentProblem = Value
        End Set
    End Property
    Public Property GUManhattanADWAssigmentProblem() As Double
        Get
            GUManhattanADWAssigmentProblem = mvarGUManhattanADWAssigmentProblem
        End Get
        Set(ByVal Value As Double)
            mvarGUManhattanADWAssigmentProblem = Value
        End Set
    End Property
    Public Property DUEuclidADWAssigmentProblem() As Double
        Get
            DUEuclidADWAssigmentProblem = mvarDUEuclidADWAssigmentProblem
        End Get
        Set(ByVal Value As Double)
            mvarDUEuclidADWAssigmentProblem = Value
        End Set
    End Property
    Public Property GUEuclidADWAssigmentProblem() As Double
        Get
            GUEuclidADWAssigmentProblem = mvarGUEuclidADWAssigmentProblem
        End Get
        Set(ByVal Value As Double)
            mvarGUEuclidADWAssigmentProblem = Value
        End Set
    End Property


    ''' <summary>
    ''' Group-by-group value from getKW for the merged lines of each pair of groups, taken before
    ''' the within-group part is subtracted; the diagonal stays zero.
    ''' </summary>
    Public Property ArrManhattanKW() As Array
        Get
            ArrManhattanKW = mvarArrManhattanKW
        End Get
        Set(ByVal Value As Array)
            mvarArrManhattanKW = Value
        End Set
    End Property

    Public Property ArrEuclidKW() As Array
        Get
            ArrEuclidKW = mvarArrEuclidKW
        End Get
        Set(ByVal Value As Array)
            mvarArrEuclidKW = Value
        End Set
    End Property

    ''' <summary>
    ''' From getKW: for each pair of groups, the merged value minus the size-weighted mean of the
    ''' two groups' own values.
    ''' </summary>
    Public Property ArrManhattanDU() As Array
        Get
            ArrManhattanDU = mvarArrManhattanDU
        End Get
        Set(ByVal Value As Array)
            mvarArrManhattanDU = Value
        End Set
    End Property

    Public Property ArrEuclidDU() As Array
        Get
            ArrEuclidDU = mvarArrEuclidDU
        End Get
        Set(ByVal Value As Array)
            mvarArrEuclidDU = Value
        End Set
    End Property

    ''' <summary>
    ''' From getKW: the DU value divided by the merged value; with a merged value of 0.5 and DU 0.18
    ''' this is 0.36.
    ''' </summary>
    Public Property ArrManhattanGU() As Array
        Get
            ArrManhattanGU = mvarArrManhattanGU
        End Get
        Set(ByVal Value As Array)
            mvarArrManhattanGU = Value
        End Set
    End Property

    Public Property ArrEuclidGU() As Array
        Get
            ArrEuclidGU = mvarArrEuclidGU
        End Get
        Set(ByVal Value As Array)
            mvarArrEuclidGU = Value
        End Set
    End Property


    Public Property ArrBrayCurtisDU() As Array
        Get
            ArrBrayCurtisDU = mvarArrBrayCurtisDU
        End Get
        Set(ByVal Value As Array)
            mvarArrBrayCurtisDU = Value
        End Set
    End Property

    Public Property ArrBrayCurtisForNormalizedDataDU() As Array
        Get
            ArrBrayCurtisForNormalizedDataDU = mvarArrBrayCurtisForNormalizedDataDU
        End Get
        Set(ByVal Value As Array)
            mvarArrBrayCurtisForNormalizedDataDU = Value
        End Set
    End Property

    Public Property ArrBrayCurtisGU() As Array
        Get
            ArrBrayCurtisGU = mvarArrBrayCurtisGU
        End Get
        Set(ByVal Value As Array)
            mvarArrBrayCurtisGU = Value
        End Set
    End Property

    Public Property ArrBrayCurtisForNormalizedDataGU() As Array
        Get
            ArrBrayCurtisForNormalizedDataGU = mvarArrBrayCurtisForNormalizedDataGU
        End Get
        Set(ByVal Value As Array)
            mvarArrBrayCurtisForNormalizedDataGU = Value
        End Set
    End Property


    Public Property ArrGeneralJaccardDU() As Array
        Get
            ArrGeneralJaccardDU = mvarArrGeneralJaccardDU
        End Get
        Set(ByVal Value As Array)
            mvarArrGeneralJaccardDU = Value
        End Set
    End Property

    Public Property ArrGeneralJaccardForNormalizedDataDU() As Array
        Get
            ArrGeneralJaccardForNormalizedDataDU = mvarArrGeneralJaccardForNormalizedDataDU
        End Get
        Set(ByVal Value As Array)
            mvarArrGeneralJaccardForNormalizedDataDU = Value
        End Set
    End Property

    Public Property ArrGeneralJaccardGU() As Array
        Get
            ArrGeneralJaccardGU = mvarArrGeneralJaccardGU
        End Get
        Set(ByVal Value As Array)
            mvarArrGeneralJaccardGU = Value
        End Set
    End Property

    Public Property ArrGeneralJaccardForNormalizedDataGU() As Array
        Get
            ArrGeneralJaccardForNormalizedDataGU = mvarArrGeneralJaccardForNormalizedDataGU
        End Get
        Set(ByVal Value As Array)
            mvarArrGeneralJaccardForNormalizedDataGU = Value
        End Set
    End Property

    ''' <summary>
    ''' KB Bray Curtis group matrix, assigned only when both KB and BrayCurtis are set.
    ''' </summary>
    Public Property ArrBrayCurtis() As Array
        Set(ByVal value As Array)
            mvarArrBrayCurtis = value
        End Set
        Get
            ArrBrayCurtis = mvarArrBrayCurtis
        End Get
    End Property
    Public Property ArrBrayCurtisForNormalizedData() As Array
        Set(ByVal value As Array)
            mvarArrBrayCurtisForNormalizedData = value
        End Set
        Get
            ArrBrayCurtisForNormalizedData = mvarArrBrayCurtisForNormalizedData
        End Get
    End Property
    Public Property ArrGeneralJaccard() As Array
        Set(ByVal value As Array)
            mvarArrGeneralJaccard = value
        End Set
        Get
            ArrGeneralJaccard = mvarArrGeneralJaccard
        End Get
    End Property
    Public Property ArrGeneralJaccardForNormalizedData() As Array
        Set(ByVal value As Array)
            mvarArrGeneralJaccardForNormalizedData = value
        End Set
        Get
            ArrGeneralJaccardForNormalizedData = mvarArrGeneralJaccardForNormalizedData
        End Get
    End Property

    ''' <summary>
    ''' Group-profile variant: for each measurement column it averages each group's values after
    ''' dividing by the column maximum, then compares the groups' mean vectors with Manhattan (mean
    ''' absolute difference) and Euclid (root mean square difference). It does not check for "md",
    ''' so every measurement field has to convert to Double. It sets ADW and ADWAssigmentProblem and
    ''' writes a single report.
    ''' </summary>
    Public Sub run1()
        Dim row As Integer
        Dim oIOFile As Common.cIOFiles.clsIOFiles
        Dim sKey As String
        Dim arrLine(), arrTab() As String
        Dim sb As StringBuilder
        Dim dg As DetailsGroup
        Dim x, countColumn1 As Integer
        Dim arrAvGroup() As Double
        Dim arrAveragecolumn(), arrPQ(,) As Double
        Dim col, col1, countRow1 As Integer
        Dim hTable1 As Hashtable = Nothing
        Dim enumH1 As IDictionaryEnumerator
        Dim arrMatrixDistanceManhattan(,), arrMatrixDistanceEuclid(,) As Double
        Dim arrKey() As String = Nothing
        ' A missing input file ends the call silently, leaving every result from an earlier call
        ' in place.
        If System.IO.File.Exists(mvarFilePath) = False Then
            Exit Sub
        End If
        oIOFile = New Common.cIOFiles.clsIOFiles(mvarFilePath)
        oIOFile.ReadFile()
        ' Trimming before the split on CR drops a trailing line break, so no empty last row
        ' appears; every later line still starts with the LF of its CR LF pair.
        arrLine = oIOFile.Xml.Trim().Split(Chr(13))
        ' The first line's field count fixes the number of measurement columns for all rows.
        arrTab = arrLine(0).Split(Chr(9))
        countColumn1 = (arrTab.Length - mvarAllColKeyCount)
        ' Index 0 is unused; measurement column col, counted from 1, is read from field
        ' AllColKeyCount - 1 + col. Because the maximum starts at 0, a column with only negative
        ' values keeps 0 as its maximum.
        ReDim Preserve arrAveragecolumn(countColumn1)
        For col = 1 To countColumn1
            For row = 0 To arrLine.Length - 1
                arrTab = arrLine(row).Split(Chr(9))
                ' The text field is converted to Double for the comparison, and the largest value
                ' ends up in arrAveragecolumn, which holds the column maximum, not an average.
                If arrAveragecolumn(col) <= arrTab(mvarAllColKeyCount - 1 + col) Then
                    arrAveragecolumn(col) = arrTab(mvarAllColKeyCount - 1 + col)
                End If
            Next
        Next

        For col = 1 To countColumn1
            ' A new table on each column pass rebuilds the groups for that column; rows are read
            ' in the same order every time, so arrKey is refilled with the same keys in the same
            ' slots.
            hTable1 = New Hashtable
            For row = 0 To arrLine.Length - 1
                arrTab = arrLine(row).Split(Chr(9))
                sb = New StringBuilder
                For x = 0 To mvarColKeyCount - 1
                    sb.Append(arrTab(x)).Append(" ")
                Next
                sKey = sb.ToString().Trim()
                ' An existing group gets one more slot holding the value divided by the column
                ' maximum; a value of 3 with maximum 12 stores 0.25. A maximum of 0 makes the
                ' quotient infinite or NaN.
                If hTable1.ContainsKey(sKey) Then
                    dg = hTable1(sKey)
                    dg.VectorLength += 1
                    arrAvGroup = dg.ColGroupVector
                    ReDim Preserve arrAvGroup(dg.VectorLength - 1)
                    arrAvGroup(dg.VectorLength - 1) = CDbl(arrTab(mvarAllColKeyCount - 1 + col)) / arrAveragecolumn(col)
                    dg.SumVectorValue += arrAvGroup(dg.VectorLength - 1)
                    dg.ColGroupVector = arrAvGroup
                Else
                    dg = New DetailsGroup
                    dg.VectorLength = 1
                    ' ColGroupVector is Nothing for a new group, so this ReDim Preserve creates a
                    ' one-element array.
                    arrAvGroup = dg.ColGroupVector
                    ReDim Preserve arrAvGroup(dg.VectorLength - 1)
                    arrAvGroup(0) = CDbl(arrTab(mvarAllColKeyCount - 1 + col)) / arrAveragecolumn(col)
                    dg.SumVectorValue += arrAvGroup(0)
                    dg.ColGroupVector = arrAvGroup
                    hTable1.Add(sKey, dg)
                    ReDim Preserve arrKey(hTable1.Count - 1)
                    arrKey(hTable1.Count - 1) = sKey
                End If
            Next
            ' arrPQ is sized once, on the first column, with one row per group and one column per
            ' measurement column; later passes reuse it, which holds because every pass finds the
            ' same groups.
            If col = 1 Then
                ReDim arrPQ(hTable1.Count() - 1, countColumn1 - 1)
            End If
            ' The enumerator only counts iterations; rows are read through arrKey, so arrPQ rows
            ' follow first-appearance order rather than Hashtable order and stay aligned with the
            ' labels written later.
            enumH1 = hTable1.GetEnumerator
            countRow1 = 0
            While enumH1.MoveNext()
                dg = hTable1(arrKey(countRow1))
                ' Example: a group with normalized values 0.25 and 0.75 in this column gets an
                ' average of 0.5.
                dg.AverageValue = dg.SumVectorValue / CDbl(dg.VectorLength)

                arrPQ(countRow1, col - 1) = dg.AverageValue
                countRow1 += 1
            End While
        Next

        Dim countRow As Integer = hTable1.Count - 1
        Dim countCol As Integer = hTable1.Count - 1
        Dim sumTotal, sumSquaredTotal As Double
        ReDim arrMatrixDistanceManhattan(countCol, countCol)
        ReDim arrMatrixDistanceEuclid(countCol, countCol)
        ' Only pairs with countRow >= countRow1 are computed and each result is mirrored, so both
        ' matrices are symmetric with a zero diagonal.
        For countRow1 = 0 To arrPQ.GetLongLength(0) - 1
            For countRow = countRow1 To arrPQ.GetLongLength(0) - 1
                sumTotal = 0
                sumSquaredTotal = 0
                For col1 = 0 To arrPQ.GetLongLength(1) - 1
                    sumTotal = sumTotal + Math.Abs(arrPQ(countRow1, col1) - arrPQ(countRow, col1))
                    sumSquaredTotal = sumSquaredTotal + Math.Pow(arrPQ(countRow1, col1) - arrPQ(countRow, col1), 2)
                Next
                ' Example with two columns: profiles (0.2, 0.6) and (0.5, 0.2) differ by 0.3 and
                ' 0.4, so Manhattan = 0.7 / 2 = 0.35 and Euclid = sqrt((0.09 + 0.16) / 2) ≈ 0.354.
                arrMatrixDistanceManhattan(countRow, countRow1) = sumTotal / arrPQ.GetLongLength(1)
                arrMatrixDistanceManhattan(countRow1, countRow) = arrMatrixDistanceManhattan(countRow, countRow1)
                arrMatrixDistanceEuclid(countRow, countRow1) = Math.Sqrt(sumSquaredTotal / arrPQ.GetLongLength(1))
                arrMatrixDistanceEuclid(countRow1, countRow) = arrMatrixDistanceEuclid(countRow, countRow1)
            Next
        Next


        Dim oADW As New Common.clsWithinPopulationDiversity()
        mvarADW = oADW.getADW(arrMatrixDistanceManhattan)
        ' The getADWAssigmentProblem result is divided by the number of groups, the matrix side,
        ' the same way run treats its own matrices.
        mvarADWAssigmentProblem = (oADW.getADWAssigmentProblem(arrMatrixDistanceManhattan) / arrMatrixDistanceManhattan.GetLength(0))

        ' col still holds the value it had after the last column pass, countColumn1 + 1, so with
        ' three measurement columns the report is named arrMatrixDistance4.txt.
        oIOFile = New Common.cIOFiles.clsIOFiles(System.IO.Path.Combine(mvarOutputPath, "arrMatrixDistance" + CStr(col) + ".txt"))

        sb = New StringBuilder
        ' Each block is a title line, a header line of group keys each preceded by a tab, then one
        ' line per group: the key, a tab, and each value formatted with ".0000", which prints 0.5
        ' as .5000 without a leading zero.
        sb.Append(Chr(9)).Append("Manhattan").Append(Chr(13)).Append(Chr(10))
        For row = 0 To arrMatrixDistanceManhattan.GetLength(0) - 1
            sb.Append(Chr(9)).Append(arrKey(row))
        Next
        sb.Append(Chr(13)).Append(Chr(10))
        For row = 0 To arrMatrixDistanceManhattan.GetLength(0) - 1
            sb.Append(arrKey(row)).Append(Chr(9))
            For col = 0 To arrMatrixDistanceManhattan.GetLength(1) - 1
                sb.Append(Format(arrMatrixDistanceManhattan(row, col), ".0000")).Append(Chr(9))
            Next
            sb.Append(Chr(13)).Append(Chr(10))
        Next
        sb.Append(Chr(13)).Append(Chr(10))

        sb.Append(Chr(9)).Append("Euclid").Append(Chr(13)).Append(Chr(10))
        For row = 0 To arrMatrixDistanceEuclid.GetLength(0) - 1
            sb.Append(Chr(9)).Append(arrKey(row))
        Next
        sb.Append(Chr(13)).Append(Chr(10))
        For row = 0 To arrMatrixDistanceEuclid.GetLength(0) - 1
            sb.Append(arrKey(row)).Append(Chr(9))
            For col = 0 To arrMatrixDistanceEuclid.GetLength(1) - 1
                sb.Append(Format(arrMatrixDistanceEuclid(row, col), ".0000")).Append(Chr(9))
            Next
            sb.Append(Chr(13)).Append(Chr(10))
        Next
        ' The whole report is built in memory and then written by a single WriteFile call.
        oIOFile.Xml = sb.ToString()
        oIOFile.WriteFile()
    End Sub
    ''' <summary>
    ''' Main entry. Pass one finds the column maxima and each group's raw lines; pass two fills
    ''' row-by-row matrices over all input rows and writes arrMatrixDistanceFull.txt. When KW is
    ''' set, getKW then compares groups through their merged lines, and when KB is set each pair of
    ''' groups is compared through a square cross matrix of row distances. hTable1, arrKey and
    ''' arrAveragecolumn from pass one feed both later stages.
    ''' </summary>
    Public Sub run()
        Dim row As Integer
        Dim oIOFile As Common.cIOFiles.clsIOFiles
        Dim sKey As String
        Dim arrLine(), arrTab() As String
        Dim sb As StringBuilder
        Dim dg As DetailsGroup
        Dim x, countColumn1 As Integer
        Dim arrAveragecolumn() As Double
        Dim col, col1 As Integer
        Dim hTable1 As Hashtable = Nothing
        Dim hTable As Hashtable = Nothing
        Dim arrMatrixDistanceManhattan(,), arrMatrixDistanceEuclid(,), arrMatrixDistanceBrayCurtis(,), arrMatrixDistanceBrayCurtisForNormalizedData(,), arrMatrixDistanceGeneralJaccard(,), arrMatrixDistanceGeneralJaccardForNormalizedData(,) As Double
        Dim sumBrayCurtisDividerTotal, sumBrayCurtisNormalizedDividerTotal, sumGeneralJaccardDividerTotal, sumGeneralJaccardNormalizedDividerTotal As Double
        Dim sKeyTemp As String
        Dim arrKey() As String = Nothing
        Dim arrKeyTemp As String() = Nothing
        Dim currentRow As Integer
        If System.IO.File.Exists(mvarFilePath) = False Then
            Exit Sub
        End If
        oIOFile = New Common.cIOFiles.clsIOFiles(mvarFilePath)
        oIOFile.ReadFile()
        arrLine = oIOFile.Xml.Trim().Split(Chr(13))
        arrTab = arrLine(0).Split(Chr(9))
        ' Fields 0 to AllColKeyCount - 1 are keys; the remaining fields of the first line are the
        ' measurement columns.
        countColumn1 = (arrTab.Length - mvarAllColKeyCount)
        ReDim Preserve arrAveragecolumn(countColumn1)
        Dim percent As Double
        Dim volume, bias, manhattanBias, euclidBias As Double
        For col = 1 To countColumn1
            ' Rebuilding hTable1 on every column pass means that after the last pass each
            ' DetailsGroup's MatrixString lists its group's lines once, not once per column.
            hTable1 = New Hashtable
            For row = 0 To arrLine.Length - 1
                arrTab = arrLine(row).Split(Chr(9))
                sb = New StringBuilder
                For x = 0 To mvarColKeyCount - 1
                    sb.Append(arrTab(x)).Append(" ")
                Next
                ' The key is the first ColKeyCount fields joined by spaces and then trimmed, so
                ' fields "A","B1" and fields "AB","1" are different groups. The trim also removes
                ' the line feed left by the carriage-return split.
                sKey = sb.ToString().Trim()
                If hTable1.ContainsKey(sKey) Then
                    dg = hTable1(sKey)
                    dg.VectorLength += 1
                    ' Later lines of a group are appended untrimmed, so they keep the LF left by
                    ' the CR split; every reader works only on fields from AllColKeyCount onward.
                    dg.MatrixString = dg.MatrixString + Chr(13) + Chr(10) + arrLine(row)
                Else
                    dg = New DetailsGroup
                    dg.VectorLength = 1
                    dg.MatrixString = arrLine(row).Trim()
                    hTable1.Add(sKey, dg)
                    ' arrKey records keys in order of first appearance; each pass sees rows in the
                    ' same order, so later passes write the same keys into the same slots.
                    ReDim Preserve arrKey(hTable1.Count - 1)
                    arrKey(hTable1.Count - 1) = sKey
                End If
                ' "md" cells are left out of the maximum. The comparison converts the text field
                ' to Double, so any other non-numeric text in a measurement column throws at this
                ' point.
                If arrTab(mvarAllColKeyCount - 1 + col).Equals("md") = False Then
                    If arrAveragecolumn(col) <= arrTab(mvarAllColKeyCount - 1 + col) Then
                        arrAveragecolumn(col) = arrTab(mvarAllColKeyCount - 1 + col)
                    End If
                End If
            Next
        Next

        ' hTable here only counts rows per key to build the row labels; its DetailsGroups are
        ' separate from those in hTable1.
        hTable = New Hashtable
        Dim sumTotal, manhattanKBDistanceTotal, euclidKBDistanceTotal As Double
        ' The matrices have one row and one column per input line, and all six are allocated
        ' whether or not their flag is set.
        ReDim arrMatrixDistanceManhattan(arrLine.Length - 1, arrLine.Length - 1)
        ReDim arrMatrixDistanceEuclid(arrLine.Length - 1, arrLine.Length - 1)
        ReDim arrMatrixDistanceBrayCurtis(arrLine.Length - 1, arrLine.Length - 1)
        ReDim arrMatrixDistanceBrayCurtisForNormalizedData(arrLine.Length - 1, arrLine.Length - 1)
        ReDim arrMatrixDistanceGeneralJaccard(arrLine.Length - 1, arrLine.Length - 1)
        ReDim arrMatrixDistanceGeneralJaccardForNormalizedData(arrLine.Length - 1, arrLine.Length - 1)

        For row = 0 To arrLine.Length - 1
            arrTab = arrLine(row).Split(Chr(9))
            sb = New StringBuilder
            For x = 0 To mvarColKeyCount - 1
                sb.Append(arrTab(x)).Append(" ")
            Next
            sKey = sb.ToString().Trim()
            If hTable.ContainsKey(sKey) Then
                dg = hTable(sKey)
            Else
                dg = New DetailsGroup
                hTable.Add(sKey, dg)
            End If
            ' Each group keeps its own row count in VectorLength, so the suffix numbers a group's
            ' rows 1, 2, 3 wherever they sit. Example: rows A, B, B, A are labelled A_1, B_1,
            ' B_2, A_2.
            dg.VectorLength += 1
            sKey = sKey + "_" + CStr(dg.VectorLength)
            ReDim Preserve arrKeyTemp(row)
            arrKeyTemp(row) = sKey
            ' currentRow starts at row, so each unordered pair of lines is computed once and
            ' mirrored, and the diagonal compares a line with itself.
            For currentRow = row To arrLine.Length - 1
                col = 0
                sumTotal = 0
                euclidKBDistanceTotal = 0
                manhattanKBDistanceTotal = 0
                sumBrayCurtisDividerTotal = 0
                sumBrayCurtisNormalizedDividerTotal = 0
                sumGeneralJaccardDividerTotal = 0
                sumGeneralJaccardNormalizedDividerTotal = 0
                Dim arrTemp1() As String
                arrTemp1 = arrLine(currentRow).Split(Chr(9))
                ' The loop bound is row's field count, so currentRow's line needs at least as many
                ' fields.
                For x = mvarAllColKeyCount To arrTab.Length - 1
                    ' A column where either line has "md" is counted in col; countColumn1 - col
                    ' below is then the number of columns that were not skipped.
                    If arrTab(x).Equals("md") Or arrTemp1(x).Equals("md") Then
                        col += 1
                    Else
                        ' percent is the column maximum; volume and bias are the two values
                        ' divided by it, while manhattanBias and euclidBias hold the raw values. A
                        ' column with maximum 0 or below adds nothing to any sum but still counts
                        ' in the averaging divisor.
                        percent = arrAveragecolumn(x - mvarAllColKeyCount + 1)
                        If percent > 0 Then
                            volume = arrTab(x) / percent
                            bias = arrTemp1(x) / percent
                            manhattanBias = arrTab(x)
                            euclidBias = arrTemp1(x)
                            ' Example for one column with maximum 8 and values 4 and 2: volume 0.5
                            ' and bias 0.25, so the column adds 0.25 to sumTotal, 0.0625 to the
                            ' squared sum, 2 to the raw difference, 6 to the Bray Curtis divider,
                            ' 4 to the General Jaccard divider, and 0.75 and 0.5 to the two
                            ' normalized dividers.
                            sumTotal = sumTotal + Math.Abs(volume - bias)
                            euclidKBDistanceTotal = euclidKBDistanceTotal + Math.Pow(volume - bias, 2)
                            manhattanKBDistanceTotal = manhattanKBDistanceTotal + Math.Abs(manhattanBias - euclidBias)
                            sumBrayCurtisDividerTotal = sumBrayCurtisDividerTotal + (manhattanBias + euclidBias)
                            sumGeneralJaccardDividerTotal = sumGeneralJaccardDividerTotal + Math.Max(manhattanBias, euclidBias)
                            sumBrayCurtisNormalizedDividerTotal = sumBrayCurtisNormalizedDividerTotal + (volume + bias)
                            sumGeneralJaccardNormalizedDividerTotal = sumGeneralJaccardNormalizedDividerTotal + Math.Max(volume, bias)
                        End If
                    End If
                Next
                If mvarbManhattan Then
                    ' Manhattan is the mean absolute normalized difference over the columns not
                    ' skipped for md: 0.25 / 1 = 0.25 in the example. If every column is md the
                    ' divisor is 0, and the Double division gives NaN.
                    arrMatrixDistanceManhattan(currentRow, row) = sumTotal / (countColumn1 - col)
                    arrMatrixDistanceManhattan(row, currentRow) = arrMatrixDistanceManhattan(currentRow, row)
                End If
                If mvarbEuclid Then
                    ' Euclid is the root of the mean squared normalized difference: sqrt(0.0625 /
                    ' 1) = 0.25 in the example.
                    arrMatrixDistanceEuclid(currentRow, row) = Math.Sqrt(euclidKBDistanceTotal / (countColumn1 - col))
                    arrMatrixDistanceEuclid(row, currentRow) = arrMatrixDistanceEuclid(currentRow, row)
                End If
                If mvarbBrayCurtis Then
                    ' Bray Curtis uses raw values, the summed absolute difference over the summed
                    ' pairs: 2 / 6 ≈ 0.3333 in the example. On the diagonal the numerator is 0, so
                    ' the value is 0, unless every included value is 0, which gives 0 / 0 and NaN.
                    arrMatrixDistanceBrayCurtis(currentRow, row) = manhattanKBDistanceTotal / sumBrayCurtisDividerTotal
                    arrMatrixDistanceBrayCurtis(row, currentRow) = arrMatrixDistanceBrayCurtis(currentRow, row)
                End If
                If mvarbBrayCurtisNormalized Then
                    ' The normalized form divides the normalized difference sum by the normalized
                    ' pair sum: 0.25 / 0.75 ≈ 0.3333, equal to the raw form whenever only one
                    ' column is included.
                    arrMatrixDistanceBrayCurtisForNormalizedData(currentRow, row) = sumTotal / sumBrayCurtisNormalizedDividerTotal
                    arrMatrixDistanceBrayCurtisForNormalizedData(row, currentRow) = arrMatrixDistanceBrayCurtisForNormalizedData(currentRow, row)
                End If
                If mvarbGeneralJaccard Then
                    ' General Jaccard divides the raw difference sum by the sum of the larger raw
                    ' values: 2 / 4 = 0.5 in the example.
                    arrMatrixDistanceGeneralJaccard(currentRow, row) = manhattanKBDistanceTotal / sumGeneralJaccardDividerTotal
                    arrMatrixDistanceGeneralJaccard(row, currentRow) = arrMatrixDistanceGeneralJaccard(currentRow, row)
                End If
                If mvarbGeneralJaccardNormalized Then
                    ' The normalized form uses the larger normalized values: 0.25 / 0.5 = 0.5 in
                    ' the example.
                    arrMatrixDistanceGeneralJaccardForNormalizedData(currentRow, row) = sumTotal / sumGeneralJaccardNormalizedDividerTotal
                    arrMatrixDistanceGeneralJaccardForNormalizedData(row, currentRow) = arrMatrixDistanceGeneralJaccardForNormalizedData(currentRow, row)
                End If
            Next
        Next
        ' The full report is written on every call and always has all six blocks; a block whose
        ' flag is off contains only zeros.
        oIOFile = New Common.cIOFiles.clsIOFiles(System.IO.Path.Combine(mvarOutputPath, "arrMatrixDistanceFull.txt"))
        sb = New StringBuilder
        sb.Append(Chr(9)).Append("Manhattan").Append(Chr(13)).Append(Chr(10))
        sb.Append(Chr(9))
        For row = 0 To arrMatrixDistanceManhattan.GetLength(0) - 1
            ' Labels are the key_n names from arrKeyTemp, in input order, matching the matrix
            ' rows.
            sb.Append(arrKeyTemp(row)).Append(Chr(9))
        Next
        sb.Append(Chr(13)).Append(Chr(10))
        For row = 0 To arrMatrixDistanceManhattan.GetLength(0) - 1
            sb.Append(arrKeyTemp(row)).Append(Chr(9))
            For col = 0 To arrMatrixDistanceManhattan.GetLength(1) - 1
                sb.Append(Format(arrMatrixDistanceManhattan(row, col), ".0000")).Append(Chr(9))
            Next
            sb.Append(Chr(13)).Append(Chr(10))
        Next
        sb.Append(Chr(13)).Append(Chr(10))

        sb.Append(Chr(9)).Append("Euclid").Append(Chr(13)).Append(Chr(10))
        sb.Append(Chr(9))
        For row = 0 To arrMatrixDistanceEuclid.GetLength(0) - 1
            sb.Append(arrKeyTemp(row)).Append(Chr(9))
        Next
        sb.Append(Chr(13)).Append(Chr(10))
        For row = 0 To arrMatrixDistanceEuclid.GetLength(0) - 1
            sb.Append(arrKeyTemp(row)).Append(Chr(9))
            For col = 0 To arrMatrixDistanceEuclid.GetLength(1) - 1
                sb.Append(Format(arrMatrixDistanceEuclid(row, col), ".0000")).Append(Chr(9))
            Next
            sb.Append(Chr(13)).Append(Chr(10))
        Next

        ' The Euclid block is not followed by a blank line, so this title comes directly after its
        ' last row.
        sb.Append(Chr(9)).Append("Bray Curtis").Append(Chr(13)).Append(Chr(10))
        sb.Append(Chr(9))
        For row = 0 To arrMatrixDistanceBrayCurtis.GetLength(0) - 1
            sb.Append(arrKeyTemp(row)).Append(Chr(9))
        Next
        sb.Append(Chr(13)).Append(Chr(10))
        For row = 0 To arrMatrixDistanceBrayCurtis.GetLength(0) - 1
            sb.Append(arrKeyTemp(row)).Append(Chr(9))
            For col = 0 To arrMatrixDistanceBrayCurtis.GetLength(1) - 1
                sb.Append(Format(arrMatrixDistanceBrayCurtis(row, col), ".0000")).Append(Chr(9))
            Next
            sb.Append(Chr(13)).Append(Chr(10))
        Next

        sb.Append(Chr(9)).Append("Bray Curtis For Normalized Data").Append(Chr(13)).Append(Chr(10))
        sb.Append(Chr(9))
        For row = 0 To arrMatrixDistanceBrayCurtisForNormalizedData.GetLength(0) - 1
            sb.Append(arrKeyTemp(row)).Append(Chr(9))
        Next
        sb.Append(Chr(13)).Append(Chr(10))
        For row = 0 To arrMatrixDistanceBrayCurtisForNormalizedData.GetLength(0) - 1
            sb.Append(arrKeyTemp(row)).Append(Chr(9))
            For col = 0 To arrMatrixDistanceBrayCurtisForNormalizedData.GetLength(1) - 1
                sb.Append(Format(arrMatrixDistanceBrayCurtisForNormalizedData(row, col), ".0000")).Append(Chr(9))
            Next
            sb.Append(Chr(13)).Append(Chr(10))
        Next

        sb.Append(Chr(9)).Append("General Jaccard").Append(Chr(13)).Append(Chr(10))
        sb.Append(Chr(9))
        For row = 0 To arrMatrixDistanceGeneralJaccard.GetLength(0) - 1
            sb.Append(arrKeyTemp(row)).Append(Chr(9))
        Next
        sb.Append(Chr(13)).Append(Chr(10))
        For row = 0 To arrMatrixDistanceGeneralJaccard.GetLength(0) - 1
            sb.Append(arrKeyTemp(row)).Append(Chr(9))
            For col = 0 To arrMatrixDistanceGeneralJaccard.GetLength(1) - 1
                sb.Append(Format(arrMatrixDistanceGeneralJaccard(row, col), ".0000")).Append(Chr(9))
            Next
            sb.Append(Chr(13)).Append(Chr(10))
        Next

        sb.Append(Chr(9)).Append("General Jaccard For Normalized Data").Append(Chr(13)).Append(Chr(10))
        sb.Append(Chr(9))
        For row = 0 To arrMatrixDistanceGeneralJaccardForNormalizedData.GetLength(0) - 1
            sb.Append(arrKeyTemp(row)).Append(Chr(9))
        Next
        sb.Append(Chr(13)).Append(Chr(10))
        For row = 0 To arrMatrixDistanceGeneralJaccardForNormalizedData.GetLength(0) - 1
            sb.Append(arrKeyTemp(row)).Append(Chr(9))
            For col = 0 To arrMatrixDistanceGeneralJaccardForNormalizedData.GetLength(1) - 1
                sb.Append(Format(arrMatrixDistanceGeneralJaccardForNormalizedData(row, col), ".0000")).Append(Chr(9))
            Next
            sb.Append(Chr(13)).Append(Chr(10))
        Next

        oIOFile.Xml = sb.ToString()
        oIOFile.WriteFile()

        If mvarbKW Then
            ' getKW reads hTable1 from the last column pass, so at least one measurement column is
            ' needed. getKW assigns the DU and GU arrays for any number of groups; with one group
            ' they are 1 by 1 matrices of zeros.
            getKW(hTable1, arrKey, arrAveragecolumn, countColumn1)
            ' The DU and GU matrices come from getKW; each assignment-problem result is divided by
            ' the group count, which is the matrices' side length.
            Dim oADW As New Common.clsWithinPopulationDiversity()
            mvarDUManhattanADW = oADW.getADW(mvarArrManhattanDU)
            mvarGUManhattanADW = oADW.getADW(mvarArrManhattanGU)
            mvarDUEuclidADW = oADW.getADW(mvarArrEuclidDU)
            mvarGUEuclidADW = oADW.getADW(mvarArrEuclidGU)
            mvarDUManhattanADWAssigmentProblem = (oADW.getADWAssigmentProblem(mvarArrManhattanDU) / mvarArrManhattanDU.GetLength(0))
            mvarGUManhattanADWAssigmentProblem = (oADW.getADWAssigmentProblem(mvarArrManhattanGU) / mvarArrManhattanGU.GetLength(0))
            mvarDUEuclidADWAssigmentProblem = (oADW.getADWAssigmentProblem(mvarArrEuclidDU) / mvarArrEuclidDU.GetLength(0))
            mvarGUEuclidADWAssigmentProblem = (oADW.getADWAssigmentProblem(mvarArrEuclidGU) / mvarArrEuclidGU.GetLength(0))
        End If
        If mvarbKB Then
            ' Builds a group-by-group matrix: for each pair of groups, getDissimilarity produces a
            ' square cross matrix of row distances, and getKBAssigmentProblem reduces it to one
            ' value.
            Dim countCol1 As Integer = hTable1.Count - 1
            Dim countRow As Integer = 0
            Dim oKBArrays As New KBArrays
            oIOFile = New Common.cIOFiles.clsIOFiles(System.IO.Path.Combine(mvarOutputPath, "arrMatrixDistanceKB.txt"))
            ' These Double matrices are only a starting value; getDissimilarity replaces them for
            ' every pair before any of them is read.
            oKBArrays.arrMatrixDistanceManhattan = New Double(countCol1, countCol1) {}
            oKBArrays.arrMatrixDistanceEuclid = New Double(countCol1, countCol1) {}
            oKBArrays.arrBrayCurtis = New Double(countCol1, countCol1) {}
            oKBArrays.arrBrayCurtisForNormalizedData = New Double(countCol1, countCol1) {}
            oKBArrays.arrGeneralJaccard = New Double(countCol1, countCol1) {}
            oKBArrays.arrGeneralJaccardForNormalizedData = New Double(countCol1, countCol1) {}
            ' The run-wide matrices are reused at group size, discarding the row-by-row values
            ' that are already in the full report; every cell starts at zero, so the diagonal
            ' stays 0.
            ReDim arrMatrixDistanceManhattan(countCol1, countCol1)
            ReDim arrMatrixDistanceEuclid(countCol1, countCol1)
            ReDim arrMatrixDistanceBrayCurtis(countCol1, countCol1)
            ReDim arrMatrixDistanceBrayCurtisForNormalizedData(countCol1, countCol1)
            ReDim arrMatrixDistanceGeneralJaccard(countCol1, countCol1)
            ReDim arrMatrixDistanceGeneralJaccardForNormalizedData(countCol1, countCol1)
            Dim oBADW As New Common.clsBetweenPopulationDiversity
            Dim arrTempA, arrTempB As Array
            Dim vectorLengthA, vectorLengthB As Integer
            sb = New StringBuilder
            ' col and col1 index arrKey, so row i of each KB matrix belongs to group arrKey(i);
            ' only pairs with col1 > col are computed and then mirrored.
            For col = 0 To arrKey.Length - 1
                dg = hTable1.Item(arrKey(col))
                vectorLengthA = dg.VectorLength
                ' sKeyTemp and sKey hold group lines here, not keys.
                sKeyTemp = dg.MatrixString
                For col1 = col To arrKey.Length - 1
                    If col <> col1 Then
                        dg = hTable1.Item(arrKey(col1))
                        vectorLengthB = dg.VectorLength
                        sKey = dg.MatrixString
                        ' Both string matrices are rebuilt for every pair, so group col's lines
                        ' are parsed again for each partner; each has one row per line of its
                        ' group and countColumn1 columns.
                        arrTempA = getArrTemp(sKeyTemp, countColumn1)
                        arrTempB = getArrTemp(sKey, countColumn1)
                        ' oKBArrays is passed ByRef and all six members are replaced. The square
                        ' side is the shared row count when both groups have the same number of
                        ' rows, and otherwise the least common multiple of the two counts.
                        getDissimilarity(arrTempA, arrTempB, arrAveragecolumn, oKBArrays)

                        ' kb1 is reset for each pair; a measure whose flag is off is skipped and
                        ' its cell keeps 0.
                        Dim kb1 As Double = 0
                        If mvarbManhattan Then
                            kb1 = oBADW.getKBAssigmentProblem(oKBArrays.arrMatrixDistanceManhattan)
                            arrMatrixDistanceManhattan(col1, col) = kb1
                            arrMatrixDistanceManhattan(col, col1) = arrMatrixDistanceManhattan(col1, col)
                        End If

                        If mvarbEuclid Then
                            kb1 = oBADW.getKBAssigmentProblem(oKBArrays.arrMatrixDistanceEuclid)
                            arrMatrixDistanceEuclid(col1, col) = kb1
                            arrMatrixDistanceEuclid(col, col1) = arrMatrixDistanceEuclid(col1, col)
                        End If

                        If mvarbBrayCurtis Then
                            kb1 = oBADW.getKBAssigmentProblem(oKBArrays.arrBrayCurtis)
                            arrMatrixDistanceBrayCurtis(col1, col) = kb1
                            arrMatrixDistanceBrayCurtis(col, col1) = arrMatrixDistanceBrayCurtis(col1, col)
                        End If
                        If mvarbBrayCurtisNormalized Then
                            kb1 = oBADW.getKBAssigmentProblem(oKBArrays.arrBrayCurtisForNormalizedData)
                            arrMatrixDistanceBrayCurtisForNormalizedData(col1, col) = kb1
                            arrMatrixDistanceBrayCurtisForNormalizedData(col, col1) = arrMatrixDistanceBrayCurtisForNormalizedData(col1, col)
                        End If

                        If mvarbGeneralJaccard Then
                            kb1 = oBADW.getKBAssigmentProblem(oKBArrays.arrGeneralJaccard)
                            arrMatrixDistanceGeneralJaccard(col1, col) = kb1
                            arrMatrixDistanceGeneralJaccard(col, col1) = arrMatrixDistanceGeneralJaccard(col1, col)
                        End If
                        If mvarbGeneralJaccardNormalized Then
                            kb1 = oBADW.getKBAssigmentProblem(oKBArrays.arrGeneralJaccardForNormalizedData)
                            arrMatrixDistanceGeneralJaccardForNormalizedData(col1, col) = kb1
                            arrMatrixDistanceGeneralJaccardForNormalizedData(col, col1) = arrMatrixDistanceGeneralJaccardForNormalizedData(col1, col)
                        End If
                    End If
                Next
            Next

            ' Group matrices are stored, scored and appended to the report only for measures whose
            ' flag is set, so the KB file holds one block per enabled measure, each laid out by
            ' AppendStringBuilder.
            Dim oADW1 As New Common.clsWithinPopulationDiversity()
            If mvarbManhattan Then
                mvarKBManhattanADW = oADW1.getADW(arrMatrixDistanceManhattan)
                mvarKBManhattanADWAssigmentProblem = (oADW1.getADWAssigmentProblem(arrMatrixDistanceManhattan) / arrMatrixDistanceManhattan.GetLength(0))
                mvarArrMatrixDistanceManhattan = arrMatrixDistanceManhattan
                sb = AppendStringBuilder("Manhattan", arrMatrixDistanceManhattan, arrKey, sb)
            End If

            If mvarbEuclid Then
                mvarKBEuclidADW = oADW1.getADW(arrMatrixDistanceEuclid)
                ' The divisor uses the Manhattan matrix's side, which equals the Euclid matrix's
                ' because both were sized to the group count above.
                mvarKBEuclidADWAssigmentProblem = (oADW1.getADWAssigmentProblem(arrMatrixDistanceEuclid) / arrMatrixDistanceManhattan.GetLength(0))
                mvarArrMatrixDistanceEuclid = arrMatrixDistanceEuclid
                sb = AppendStringBuilder("Euclid", arrMatrixDistanceEuclid, arrKey, sb)
            End If
            If mvarbBrayCurtis Then
                mvarKBBrayCurtisADW = oADW1.getADW(arrMatrixDistanceBrayCurtis)
                mvarKBBrayCurtisADWAssigmentProblem = (oADW1.getADWAssigmentProblem(arrMatrixDistanceBrayCurtis) / arrMatrixDistanceBrayCurtis.GetLength(0))
                mvarArrBrayCurtis = arrMatrixDistanceBrayCurtis
                sb = AppendStringBuilder("Bray Curtis", arrMatrixDistanceBrayCurtis, arrKey, sb)
            End If
            If mvarbBrayCurtisNormalized Then
                mvarKBBrayCurtisForNormalizedDataADW = oADW1.getADW(arrMatrixDistanceBrayCurtisForNormalizedData)
                mvarKBBrayCurtisForNormalizedDataADWAssigmentProblem = (oADW1.getADWAssigmentProblem(arrMatrixDistanceBrayCurtisForNormalizedData) / arrMatrixDistanceBrayCurtisForNormalizedData.GetLength(0))
                mvarArrBrayCurtisForNormalizedData = arrMatrixDistanceBrayCurtisForNormalizedData
                sb = AppendStringBuilder("Bray Curtis For Normalized Data", arrMatrixDistanceBrayCurtisForNormalizedData, arrKey, sb)
            End If
            If mvarbGeneralJaccard Then
                mvarKBGeneralJaccardADW = oADW1.getADW(arrMatrixDistanceGeneralJaccard)
                mvarKBGeneralJaccardADWAssigmentProblem = (oADW1.getADWAssigmentProblem(arrMatrixDistanceGeneralJaccard) / arrMatrixDistanceGeneralJaccard.GetLength(0))
                mvarArrGeneralJaccard = arrMatrixDistanceGeneralJaccard
                sb = AppendStringBuilder("General Jaccard", arrMatrixDistanceGeneralJaccard, arrKey, sb)
            End If
            If mvarbGeneralJaccardNormalized Then
                mvarKBGeneralJaccardForNormalizedDataADW = oADW1.getADW(arrMatrixDistanceGeneralJaccardForNormalizedData)
                mvarKBGeneralJaccardForNormalizedDataADWAssigmentProblem = (oADW1.getADWAssigmentProblem(arrMatrixDistanceGeneralJaccardForNormalizedData) / arrMatrixDistanceGeneralJaccardForNormalizedData.GetLength(0))
                mvarArrGeneralJaccardForNormalizedData = arrMatrixDistanceGeneralJaccardForNormalizedData
                sb = AppendStringBuilder("General Jaccard For Normalized Data", arrMatrixDistanceGeneralJaccardForNormalizedData, arrKey, sb)
            End If


            ' ArrKeys is overwritten with arrKey, the same order as the rows of every KB matrix.
            mvarArrKeys = arrKey
            oIOFile.Xml = sb.ToString()
            oIOFile.WriteFile()
        End If
    End Sub


    ''' <summary>
    ''' Appends one labelled matrix block to sb and returns the same instance, so callers can chain
    ''' blocks. The header line lists the keys, each followed by a tab, with no leading tab; values
    ''' use "0.0000", which prints 0.5 as 0.5000 with a leading zero. arrKeys needs at least as many
    ''' entries as the matrix has rows.
    ''' </summary>
    Private Function AppendStringBuilder(ByVal title As String, ByVal ArrGeneral As Array, ByVal arrKeys As Array, ByVal sb As StringBuilder) As StringBuilder
        Dim row, col As Integer
        sb.Append(title).Append(Chr(13)).Append(Chr(10))
        For row = 0 To ArrGeneral.GetLength(0) - 1
            sb.Append(arrKeys(row)).Append(Chr(9))
        Next
        sb.Append(Chr(13)).Append(Chr(10))
        For row = 0 To ArrGeneral.GetLength(0) - 1
            sb.Append(arrKeys(row)).Append(Chr(9))
            For col = 0 To ArrGeneral.GetLength(1) - 1
                sb.Append(Format(ArrGeneral(row, col), "0.0000")).Append(Chr(9))
            Next
            sb.Append(Chr(13)).Append(Chr(10))
        Next
        sb.Append(Chr(13)).Append(Chr(10))
        Return sb
    End Function
    ''' <summary>
    ''' Compares groups through merged lines. For each group it solves the assignment problem on the
    ''' group's own row-by-row matrices and divides by its row count; for each pair of groups it
    ''' does the same on the matrices of both groups' lines together, then subtracts the
    ''' size-weighted mean of the two groups' values. Results go to the DU, GU, KW and key fields
    ''' and to arrMatrixDistanceKW.txt. currentCol is the measurement column count and becomes the
    ''' averaging divisor in getDissimilarityKW.
    ''' </summary>
    Private Sub getKW(ByVal hTable As Hashtable, ByVal arrKeys1 As Array, ByVal ArrMaxColValue As Array, ByVal currentCol As Integer)
        Dim col, col1, row, nodColumn, nodColumn1, nodColumn2 As Integer
        Dim key1, key2, key As String
        ' countColumn1 here is the group count minus one, the upper bound of every per-group and
        ' group-by-group array in this method.
        Dim countColumn1 As Integer = hTable.Count - 1
        Dim dg As DetailsGroup

        Dim sumMTotal, sumETotal, sumBCTotal, sumBCNTotal, sumGJTotal, sumGJNTotal As Double
        Dim arrKWDUM(), arrKWDUE(), arrKWDUBC(), arrKWDUBCN(), arrKWDUGBJ(), arrKWDUGJN() As Double
        Dim arrKWTotalM(,), arrKWTotalE(,), arrKWBCTotal(,), arrKWBCNTotal(,), arrKWGJTotal(,), arrKWGJNTotal(,) As Double
        Dim arrKWDUTotalM(,), arrKWDUTotalE(,), arrKWDUBCTotal(,), arrKWDUBCNTotal(,), arrKWDUGJTotal(,), arrKWDUGJNTotal(,), arrKWGUTotalM(,), arrKWGUTotalE(,), arrKWGUBCTotal(,), arrKWGUBCNTotal(,), arrKWGUGJTotal(,), arrKWGUGJNTotal(,) As Double
        Dim arrMatrix As New KWArrays
        ReDim arrKWDUM(countColumn1), arrKWDUE(countColumn1), arrKWDUBC(countColumn1), arrKWDUBCN(countColumn1), arrKWDUGBJ(countColumn1), arrKWDUGJN(countColumn1)

        ReDim arrKWTotalM(countColumn1, countColumn1), arrKWTotalE(countColumn1, countColumn1), arrKWBCTotal(countColumn1, countColumn1), arrKWBCNTotal(countColumn1, countColumn1), arrKWGJTotal(countColumn1, countColumn1), arrKWGJNTotal(countColumn1, countColumn1)
        ReDim arrKWDUTotalM(countColumn1, countColumn1), arrKWDUTotalE(countColumn1, countColumn1), arrKWDUBCTotal(countColumn1, countColumn1), arrKWDUBCNTotal(countColumn1, countColumn1), arrKWDUGJTotal(countColumn1, countColumn1), arrKWDUGJNTotal(countColumn1, countColumn1), arrKWGUTotalM(countColumn1, countColumn1), arrKWGUTotalE(countColumn1, countColumn1), arrKWGUBCTotal(countColumn1, countColumn1), arrKWGUBCNTotal(countColumn1, countColumn1), arrKWGUGJTotal(countColumn1, countColumn1), arrKWGUGJNTotal(countColumn1, countColumn1)

        Dim manhattanDU As Double
        Dim euclidDU As Double
        Dim bCDU As Double
        Dim bCNDU As Double
        Dim gBJDU As Double
        Dim gJNDU As Double

        Dim totalMDU As Double
        Dim totalEDU As Double
        Dim totalBCDU As Double
        Dim totalBCNDU As Double
        Dim totalGJDU As Double
        Dim totalGJNDU As Double

        Dim manhattanGU As Double
        Dim euclidGU As Double
        Dim bCGU As Double
        Dim bCNGU As Double
        Dim gBJGU As Double
        Dim gJNGU As Double

        Dim oAssigmentProblem As New Common.clsAssigmentProblem
        Dim Max As Integer
        Dim oIOFile As Common.cIOFiles.clsIOFiles
        Dim sb As StringBuilder

        For col = 0 To arrKeys1.Length - 1
            dg = hTable.Item(arrKeys1(col))
            key1 = dg.MatrixString
            getDissimilarityKW(key1, currentCol, ArrMaxColValue, arrMatrix)
            With oAssigmentProblem
                ' .Max is set False before each solve. The local Max is a separate integer that
                ' holds the matrix side, the group's row count, and the result of go is divided by
                ' it to give a per-row value.
                .Max = False
                ' The Euclid side length divides both the Manhattan and the Euclid results;
                ' getDissimilarityKW sizes both matrices from the same lines, so the sides are
                ' equal.
                Max = arrMatrix.arrMatrixDistanceEuclid.GetLongLength(1)

                .CrossMatrix = arrMatrix.arrMatrixDistanceManhattan
                manhattanDU = .go / Max

                .CrossMatrix = arrMatrix.arrMatrixDistanceEuclid
                euclidDU = .go / Max


                Max = arrMatrix.arrBrayCurtis.GetLongLength(1)
                .CrossMatrix = arrMatrix.arrBrayCurtis
                bCDU = .go / Max


                Max = arrMatrix.arrBrayCurtisForNormalizedData.GetLongLength(1)
                .CrossMatrix = arrMatrix.arrBrayCurtisForNormalizedData
                bCNDU = .go / Max


                Max = arrMatrix.arrGeneralJaccard.GetLongLength(1)
                .CrossMatrix = arrMatrix.arrGeneralJaccard
                gBJDU = .go / Max


                Max = arrMatrix.arrGeneralJaccardForNormalizedData.GetLongLength(1)
                .CrossMatrix = arrMatrix.arrGeneralJaccardForNormalizedData
                gJNDU = .go / Max

            End With
            ' Per-group values are stored by the group's index in arrKeys1, so the pair loop
            ' reuses them without solving again.
            arrKWDUM(col) = manhattanDU
            arrKWDUE(col) = euclidDU
            arrKWDUBC(col) = bCDU
            arrKWDUBCN(col) = bCNDU
            arrKWDUGBJ(col) = gBJDU
            arrKWDUGJN(col) = gJNDU
        Next
        For col = 0 To arrKeys1.Length - 1
            dg = hTable.Item(arrKeys1(col))
            key1 = dg.MatrixString
            ' Only pairs with row > col are visited; key joins the two groups' lines with CR LF,
            ' so getDissimilarityKW treats them as one block of lines.
            For row = col + 1 To arrKeys1.Length - 1
                dg = hTable.Item(arrKeys1(row))
                key2 = dg.MatrixString
                key = key1 + Chr(13) + Chr(10) + key2

                ' A new solver instance is created for each pair.
                oAssigmentProblem = New Common.clsAssigmentProblem
                With oAssigmentProblem
                    .Max = False

                    ' Recomputing group 1's matrices here yields its row count nodColumn1 and the
                    ' input for debugPrintFile; the per-group value itself comes from arrKWDUM.
                    getDissimilarityKW(key1, currentCol, ArrMaxColValue, arrMatrix)

                    ' debugPrintFile writes group1.txt into OutputPath for every pair, whatever
                    ' MatrixDistanceDebug says, and each call overwrites the previous one, so the
                    ' file ends with the matrices of the first group of the last pair.
                    debugPrintFile("group1", arrKeys1, arrMatrix)

                    nodColumn1 = arrMatrix.arrMatrixDistanceEuclid.GetLongLength(1)
                    manhattanDU = arrKWDUM(col)
                    euclidDU = arrKWDUE(col)
                    bCDU = arrKWDUBC(col)
                    bCNDU = arrKWDUBCN(col)
                    gBJDU = arrKWDUGBJ(col)
                    gJNDU = arrKWDUGJN(col)
                    ' Weighted sum of the per-row values: with 0.2 over 2 rows and 0.4 over 3 rows
                    ' the total becomes 0.4 + 1.2 = 1.6 once the second group is added.
                    totalMDU = manhattanDU * nodColumn1
                    totalEDU = euclidDU * nodColumn1
                    totalBCDU = bCDU * nodColumn1
                    totalBCNDU = bCNDU * nodColumn1
                    totalGJDU = gBJDU * nodColumn1
                    totalGJNDU = gJNDU * nodColumn1
                    getDissimilarityKW(key2, currentCol, ArrMaxColValue, arrMatrix)


                    nodColumn2 = arrMatrix.arrMatrixDistanceEuclid.GetLongLength(1)
                    manhattanGU = arrKWDUM(row)
                    euclidGU = arrKWDUE(row)
                    bCGU = arrKWDUBC(row)
                    bCNGU = arrKWDUBCN(row)
                    gBJGU = arrKWDUGBJ(row)
                    gJNGU = arrKWDUGJN(row)
                    totalMDU += manhattanGU * nodColumn2
                    totalEDU += euclidGU * nodColumn2
                    totalBCDU += bCGU * nodColumn2
                    totalBCNDU += bCNGU * nodColumn2
                    totalGJDU += gBJGU * nodColumn2
                    totalGJNDU += gJNGU * nodColumn2

                    ' The merged matrices cover nodColumn1 + nodColumn2 rows; each solution
                    ' divided by that side gives the pair value stored in the KW matrices.
                    getDissimilarityKW(key, currentCol, ArrMaxColValue, arrMatrix)

                    nodColumn = arrMatrix.arrMatrixDistanceManhattan.GetLongLength(1)
                    .CrossMatrix = arrMatrix.arrMatrixDistanceManhattan
                    manhattanGU = .go / nodColumn
                    nodColumn = arrMatrix.arrMatrixDistanceEuclid.GetLongLength(1)
                    .CrossMatrix = arrMatrix.arrMatrixDistanceEuclid
                    euclidGU = .go / nodColumn
                    nodColumn = arrMatrix.arrBrayCurtis.GetLongLength(1)
                    .CrossMatrix = arrMatrix.arrBrayCurtis
                    bCGU = .go / nodColumn
                    nodColumn = arrMatrix.arrBrayCurtisForNormalizedData.GetLongLength(1)
                    .CrossMatrix = arrMatrix.arrBrayCurtisForNormalizedData
                    bCNGU = .go / nodColumn
                    nodColumn = arrMatrix.arrGeneralJaccard.GetLongLength(1)
                    .CrossMatrix = arrMatrix.arrGeneralJaccard
                    gBJGU = .go / nodColumn
                    nodColumn = arrMatrix.arrGeneralJaccardForNormalizedData.GetLongLength(1)
                    .CrossMatrix = arrMatrix.arrGeneralJaccardForNormalizedData
                    gJNGU = .go / nodColumn
                End With

                sumMTotal = manhattanGU
                sumETotal = euclidGU
                sumBCTotal = bCGU
                sumBCNTotal = bCNGU
                sumGJTotal = gBJGU
                sumGJNTotal = gJNGU
                arrKWTotalM(row, col) = sumMTotal
                arrKWTotalM(col, row) = sumMTotal
                arrKWTotalE(row, col) = sumETotal
                arrKWTotalE(col, row) = sumETotal

                ' Division binds before subtraction, so this is the merged value minus the
                ' weighted mean: with merged 0.5 and the totals above, 0.5 - 1.6 / 5 = 0.18.
                Dim noktwBadwFraction1m As Double = sumMTotal - totalMDU / (nodColumn1 + nodColumn2)
                arrKWDUTotalM(row, col) = noktwBadwFraction1m
                arrKWDUTotalM(col, row) = arrKWDUTotalM(row, col)

                Dim noktwBadwFraction1e As Double = sumETotal - totalEDU / (nodColumn1 + nodColumn2)
                arrKWDUTotalE(row, col) = noktwBadwFraction1e
                arrKWDUTotalE(col, row) = arrKWDUTotalE(row, col)

                Dim noktwBadwFraction1bc As Double = sumBCTotal - totalBCDU / (nodColumn1 + nodColumn2)
                arrKWDUBCTotal(row, col) = noktwBadwFraction1bc
                arrKWDUBCTotal(col, row) = arrKWDUBCTotal(row, col)
                Dim noktwBadwFraction1bcn As Double = sumBCNTotal - totalBCNDU / (nodColumn1 + nodColumn2)
                arrKWDUBCNTotal(row, col) = noktwBadwFraction1bcn
                arrKWDUBCNTotal(col, row) = arrKWDUBCNTotal(row, col)

                Dim noktwBadwFraction1gj As Double = sumGJTotal - totalGJDU / (nodColumn1 + nodColumn2)
                arrKWDUGJTotal(row, col) = noktwBadwFraction1gj
                arrKWDUGJTotal(col, row) = arrKWDUGJTotal(row, col)
                Dim noktwBadwFraction1gjn As Double = sumGJNTotal - totalGJNDU / (nodColumn1 + nodColumn2)
                arrKWDUGJNTotal(row, col) = noktwBadwFraction1gjn
                arrKWDUGJNTotal(col, row) = arrKWDUGJNTotal(row, col)

                ' GU scales DU by the merged value: 0.18 / 0.5 = 0.36. A merged value of 0 gives
                ' an infinite or NaN result.
                Dim noktwBadwFraction2m As Double = noktwBadwFraction1m / sumMTotal
                arrKWGUTotalM(row, col) = noktwBadwFraction2m
                arrKWGUTotalM(col, row) = arrKWGUTotalM(row, col)

                Dim noktwBadwFraction2e As Double = noktwBadwFraction1e / sumETotal
                arrKWGUTotalE(row, col) = noktwBadwFraction2e
                arrKWGUTotalE(col, row) = arrKWGUTotalE(row, col)

                Dim noktwBadwFraction2bc As Double = noktwBadwFraction1bc / sumBCTotal
                arrKWGUBCTotal(row, col) = noktwBadwFraction2bc
                arrKWGUBCTotal(col, row) = arrKWGUBCTotal(row, col)
                Dim noktwBadwFraction2bcn As Double = noktwBadwFraction1bcn / sumBCNTotal
                arrKWGUBCNTotal(row, col) = noktwBadwFraction2bcn
                arrKWGUBCNTotal(col, row) = arrKWGUBCNTotal(row, col)

                Dim noktwBadwFraction2gj As Double = noktwBadwFraction1gj / sumGJTotal
                arrKWGUGJTotal(row, col) = noktwBadwFraction2gj
                arrKWGUGJTotal(col, row) = arrKWGUGJTotal(row, col)
                Dim noktwBadwFraction2gjn As Double = noktwBadwFraction1gjn / sumGJNTotal
                arrKWGUGJNTotal(row, col) = noktwBadwFraction2gjn
                arrKWGUGJNTotal(col, row) = arrKWGUGJNTotal(row, col)
            Next
        Next

        ' These fields receive the arrays once both loops end, so a single group yields 1 by 1
        ' matrices of zeros.
        mvarArrManhattanDU = arrKWDUTotalM
        mvarArrManhattanGU = arrKWGUTotalM
        mvarArrEuclidDU = arrKWDUTotalE
        mvarArrEuclidGU = arrKWGUTotalE

        mvarArrBrayCurtisDU = arrKWDUBCTotal
        mvarArrBrayCurtisGU = arrKWGUBCTotal
        mvarArrBrayCurtisForNormalizedDataDU = arrKWDUBCNTotal
        mvarArrBrayCurtisForNormalizedDataGU = arrKWGUBCNTotal

        mvarArrGeneralJaccardDU = arrKWDUGJTotal
        mvarArrGeneralJaccardGU = arrKWGUGJTotal
        mvarArrGeneralJaccardForNormalizedDataDU = arrKWDUGJNTotal
        mvarArrGeneralJaccardForNormalizedDataGU = arrKWGUGJNTotal

        ' arrKeys1 is the caller's arrKey, so ArrKeys follows the group order of these matrices.
        mvarArrKeys = arrKeys1
        mvarArrManhattanKW = arrKWTotalM

        mvarArrEuclidKW = arrKWTotalE


        ' The KW report holds only the Manhattan and Euclid DU and GU blocks; the Bray Curtis and
        ' General Jaccard DU and GU matrices are reached only through their properties.
        oIOFile = New Common.cIOFiles.clsIOFiles(System.IO.Path.Combine(mvarOutputPath, "arrMatrixDistanceKW.txt"))
        sb = New StringBuilder
        With sb
            ' Headers list each key followed by a tab, with no leading tab before the first, and
            ' values use ".0000".
            .Append(Chr(9)).Append("Manhattan DU").Append(Chr(13)).Append(Chr(10))
            For col1 = 0 To arrKeys1.Length - 1
                .Append(arrKeys1(col1)).Append(Chr(9))
            Next
            .Append(Chr(13)).Append(Chr(10))
            For row = 0 To mvarArrManhattanDU.GetLength(0) - 1
                .Append(arrKeys1(row)).Append(Chr(9))
                For col = 0 To mvarArrManhattanDU.GetLength(1) - 1
                    .Append(Format(mvarArrManhattanDU(row, col), ".0000")).Append(Chr(9))
                Next
                .Append(Chr(13)).Append(Chr(10))
            Next
            .Append(Chr(13)).Append(Chr(10))

            .Append(Chr(9)).Append("Euclid DU").Append(Chr(13)).Append(Chr(10))
            For col = 0 To arrKWDUTotalE.GetLength(0) - 1
                .Append(arrKeys1(col)).Append(Chr(9))
            Next
            .Append(Chr(13)).Append(Chr(10))
            For row = 0 To arrKWDUTotalE.GetLength(0) - 1
                .Append(arrKeys1(row)).Append(Chr(9))
                For col = 0 To arrKWDUTotalE.GetLength(1) - 1
                    .Append(Format(arrKWDUTotalE(row, col), ".0000")).Append(Chr(9))
                Next
                .Append(Chr(13)).Append(Chr(10))
            Next
            .Append(Chr(13)).Append(Chr(10))

            .Append(Chr(9)).Append("Manhattan GU").Append(Chr(13)).Append(Chr(10))
            For col1 = 0 To arrKeys1.Length - 1
                .Append(arrKeys1(col1)).Append(Chr(9))
            Next
            .Append(Chr(13)).Append(Chr(10))
            For row = 0 To mvarArrManhattanGU.GetLength(0) - 1
                .Append(arrKeys1(row)).Append(Chr(9))
                For col = 0 To mvarArrManhattanGU.GetLength(1) - 1
                    .Append(Format(mvarArrManhattanGU(row, col), ".0000")).Append(Chr(9))
                Next
                .Append(Chr(13)).Append(Chr(10))
            Next
            .Append(Chr(13)).Append(Chr(10))

            .Append(Chr(9)).Append("Euclid GU").Append(Chr(13)).Append(Chr(10))
            For col = 0 To arrKWGUTotalE.GetLength(0) - 1
                .Append(arrKeys1(col)).Append(Chr(9))
            Next
            .Append(Chr(13)).Append(Chr(10))
            For row = 0 To arrKWGUTotalE.GetLength(0) - 1
                .Append(arrKeys1(row)).Append(Chr(9))
                For col = 0 To arrKWGUTotalE.GetLength(1) - 1
                    .Append(Format(arrKWGUTotalE(row, col), ".0000")).Append(Chr(9))
                Next
                .Append(Chr(13)).Append(Chr(10))
            Next
            .Append(Chr(13)).Append(Chr(10))
            oIOFile.Xml = .ToString()
            oIOFile.WriteFile()
        End With
    End Sub

    ''' <summary>
    ''' Writes the raw Manhattan and Euclid matrices of a KWArrays to fileName.txt in OutputPath,
    ''' with values in default Double text and no row or column labels.
    ''' </summary>
    Private Sub debugPrintFile(ByVal fileName As String, ByVal arrKeys1() As String, ByVal arrEuclidKW As KWArrays)
        Dim row, col As Integer
        Dim oIOFile As Common.cIOFiles.clsIOFiles = New Common.cIOFiles.clsIOFiles(System.IO.Path.Combine(mvarOutputPath, fileName + ".txt"))
        Dim sb As StringBuilder = New StringBuilder
        With sb
            .Append(Chr(9)).Append("Manhattan").Append(Chr(13)).Append(Chr(10))
            .Append(Chr(13)).Append(Chr(10))
            For row = 0 To arrEuclidKW.arrMatrixDistanceManhattan.GetLength(0) - 1
                For col = 0 To arrEuclidKW.arrMatrixDistanceManhattan.GetLength(1) - 1
                    .Append(arrEuclidKW.arrMatrixDistanceManhattan(row, col)).Append(Chr(9))
                Next
                .Append(Chr(13)).Append(Chr(10))
            Next
            .Append(Chr(13)).Append(Chr(10))

            .Append(Chr(9)).Append("Euclid").Append(Chr(13)).Append(Chr(10))
            .Append(Chr(13)).Append(Chr(10))
            For row = 0 To arrEuclidKW.arrMatrixDistanceEuclid.GetLength(0) - 1
                For col = 0 To arrEuclidKW.arrMatrixDistanceEuclid.GetLength(1) - 1
                    .Append(arrEuclidKW.arrMatrixDistanceEuclid(row, col)).Append(Chr(9))
                Next
                .Append(Chr(13)).Append(Chr(10))
            Next
            .Append(Chr(13)).Append(Chr(10))
            oIOFile.Xml = .ToString()
            oIOFile.WriteFile()
        End With
    End Sub
    ''' <summary>
    ''' Builds six cross matrices between every row of group A and every row of group B, using the
    ''' same measures as run, then makes them square for getKBAssigmentProblem. Each value is
    ''' converted to Single before use, so the differences carry Single precision, and results are
    ''' stored as text through CStr.
    ''' </summary>
    Private Sub getDissimilarity(ByVal arrTempA As Array, ByVal arrTempB As Array, ByVal ArrMaxColValue As Array, ByRef oKBArrays As KBArrays)
        Dim col, row, col1, row1, zaTable, zbTable As Integer
        Dim sumTotal As Double = 0
        Dim euclidKBDistanceTotal As Double = 0
        Dim manhattanKBDistanceTotal As Double
        Dim sumBrayCurtisDividerTotal, sumBrayCurtisNormalizedDividerTotal, sumGeneralJaccardDividerTotal, sumGeneralJaccardNormalizedDividerTotal As Double
        Dim percent As Double
        Dim difference As Double
        Dim normalizedDifference As Double
        Dim arrSumTotalDistance(,) As String
        Dim arrSumTotalVarudskyEuclid(,) As String
        Dim arrSumTotalClayton(,) As String
        Dim arrSumTotalRenkonen(,) As String
        Dim arrSumTotalTanimoto(,) As String
        Dim arrSumTotalCosine(,) As String
        ' zaTable and zbTable are the two row counts; the cross matrices are zaTable by zbTable
        ' before squaring.
        zaTable = arrTempA.GetLength(0)
        zbTable = arrTempB.GetLength(0)
        ReDim arrSumTotalDistance(zaTable - 1, zbTable - 1)
        ReDim arrSumTotalVarudskyEuclid(zaTable - 1, zbTable - 1)
        ReDim arrSumTotalClayton(zaTable - 1, zbTable - 1)
        ReDim arrSumTotalRenkonen(zaTable - 1, zbTable - 1)
        ReDim arrSumTotalTanimoto(zaTable - 1, zbTable - 1)
        ReDim arrSumTotalCosine(zaTable - 1, zbTable - 1)
        Dim commonSize As Integer
        Dim manhattanBiasVarudskyEuclid As Single
        Dim euclidBiasVarudskyEuclid As Single
        For row = 0 To arrTempA.GetLength(0) - 1
            For row1 = 0 To arrTempB.GetLength(0) - 1
                col = 0
                sumTotal = 0
                euclidKBDistanceTotal = 0
                manhattanKBDistanceTotal = 0
                sumBrayCurtisDividerTotal = 0
                sumBrayCurtisNormalizedDividerTotal = 0
                sumGeneralJaccardDividerTotal = 0
                sumGeneralJaccardNormalizedDividerTotal = 0
                For col1 = 0 To arrTempA.GetLength(1) - 1
                    ' GetValue returns an Object, and Equals compares it with "md" as text.
                    If arrTempA.GetValue(row, col1).Equals("md") Or arrTempB.GetValue(row1, col1).Equals("md") Then
                        col += 1
                    Else
                        ' Column 0 of getArrTemp's matrix is measurement column 1, hence the + 1
                        ' into the 1-based maxima array.
                        percent = ArrMaxColValue(col1 + 1)
                        ' The text cells are converted to Single here, so a non-numeric value
                        ' other than "md" throws.
                        manhattanBiasVarudskyEuclid = arrTempA.GetValue(row, col1)
                        euclidBiasVarudskyEuclid = arrTempB.GetValue(row1, col1)

                        If percent > 0 Then
                            difference = manhattanBiasVarudskyEuclid - euclidBiasVarudskyEuclid
                            normalizedDifference = (manhattanBiasVarudskyEuclid - euclidBiasVarudskyEuclid) / percent
                            sumTotal = sumTotal + Math.Abs(normalizedDifference)
                            euclidKBDistanceTotal = euclidKBDistanceTotal + Math.Pow(normalizedDifference, 2)
                            manhattanKBDistanceTotal = manhattanKBDistanceTotal + Math.Abs(difference)
                            sumBrayCurtisDividerTotal = sumBrayCurtisDividerTotal + (manhattanBiasVarudskyEuclid + euclidBiasVarudskyEuclid)
                            sumGeneralJaccardDividerTotal = sumGeneralJaccardDividerTotal + Math.Max(manhattanBiasVarudskyEuclid, euclidBiasVarudskyEuclid)
                            sumBrayCurtisNormalizedDividerTotal = sumBrayCurtisNormalizedDividerTotal + (manhattanBiasVarudskyEuclid + euclidBiasVarudskyEuclid) / percent
                            sumGeneralJaccardNormalizedDividerTotal = sumGeneralJaccardNormalizedDividerTotal + Math.Max(manhattanBiasVarudskyEuclid, euclidBiasVarudskyEuclid) / percent
                        End If
                    End If
                Next
                ' The divisor is the full column count minus the md columns, matching run's
                ' row-by-row Manhattan and Euclid.
                arrSumTotalDistance(row, row1) = CStr(sumTotal / (arrTempA.GetLength(1) - col))
                arrSumTotalVarudskyEuclid(row, row1) = CStr(Math.Sqrt(euclidKBDistanceTotal / (arrTempA.GetLength(1) - col)))
                ' arrSumTotalClayton receives the raw Bray Curtis ratio, arrSumTotalRenkonen the
                ' normalized one, arrSumTotalTanimoto the raw General Jaccard and
                ' arrSumTotalCosine the normalized one, as their assignments to oKBArrays below
                ' show.
                arrSumTotalClayton(row, row1) = CStr(manhattanKBDistanceTotal / sumBrayCurtisDividerTotal)
                arrSumTotalRenkonen(row, row1) = CStr(sumTotal / sumBrayCurtisNormalizedDividerTotal)
                arrSumTotalTanimoto(row, row1) = CStr(manhattanKBDistanceTotal / sumGeneralJaccardDividerTotal)
                arrSumTotalCosine(row, row1) = CStr(sumTotal / sumGeneralJaccardNormalizedDividerTotal)
            Next
        Next

        commonSize = 0
        ' Unequal row counts: the matrix is tiled to a square whose side is the least common
        ' multiple. Example: 2 and 3 rows give side 6, and cell (4, 5) copies source cell (4 mod
        ' 2, 5 mod 3) = (0, 2); each source cell appears 3 × 2 = 6 times.
        If zaTable <> zbTable Then
            commonSize = NOK(zaTable, zbTable)
            oKBArrays.arrMatrixDistanceManhattan = New String(commonSize - 1, commonSize - 1) {}
            oKBArrays.arrMatrixDistanceEuclid = New String(commonSize - 1, commonSize - 1) {}
            oKBArrays.arrBrayCurtis = New String(commonSize - 1, commonSize - 1) {}
            oKBArrays.arrBrayCurtisForNormalizedData = New String(commonSize - 1, commonSize - 1) {}
            oKBArrays.arrGeneralJaccard = New String(commonSize - 1, commonSize - 1) {}
            oKBArrays.arrGeneralJaccardForNormalizedData = New String(commonSize - 1, commonSize - 1) {}
            For row = 0 To commonSize - 1
                For col1 = 0 To commonSize - 1
                    oKBArrays.arrMatrixDistanceManhattan(row, col1) = getValue(row, col1, arrSumTotalDistance)
                    oKBArrays.arrMatrixDistanceEuclid(row, col1) = getValue(row, col1, arrSumTotalVarudskyEuclid)
                    oKBArrays.arrBrayCurtis(row, col1) = getValue(row, col1, arrSumTotalClayton)
                    oKBArrays.arrBrayCurtisForNormalizedData(row, col1) = getValue(row, col1, arrSumTotalRenkonen)
                    oKBArrays.arrGeneralJaccard(row, col1) = getValue(row, col1, arrSumTotalTanimoto)
                    oKBArrays.arrGeneralJaccardForNormalizedData(row, col1) = getValue(row, col1, arrSumTotalCosine)
                Next
            Next
        Else
            ' Equal row counts already give a square matrix, so it is used as built.
            oKBArrays.arrMatrixDistanceManhattan = arrSumTotalDistance
            oKBArrays.arrMatrixDistanceEuclid = arrSumTotalVarudskyEuclid
            oKBArrays.arrBrayCurtis = arrSumTotalClayton
            oKBArrays.arrBrayCurtisForNormalizedData = arrSumTotalRenkonen
            oKBArrays.arrGeneralJaccard = arrSumTotalTanimoto
            oKBArrays.arrGeneralJaccardForNormalizedData = arrSumTotalCosine
        End If
    End Sub
    ''' <summary>
    ''' Reads a cell with both indices wrapped by the source dimensions, which tiles the matrix; for
    ''' a 2 by 3 source, (5, 4) maps to (1, 1).
    ''' </summary>
    Private Function getValue(ByVal i As Integer, ByVal j As Integer, ByVal arrMatrixDistance As Array) As String
        Dim num1 As Integer = arrMatrixDistance.GetLength(0)
        Dim num2 As Integer = arrMatrixDistance.GetLength(1)
        Dim modZ As Integer = i Mod num1
        Dim modS As Integer = j Mod num2

        Return arrMatrixDistance(modZ, modS)
    End Function
    ''' <summary>
    ''' Computes only the Manhattan and Euclid cross matrices between two groups' rows, with no md
    ''' handling, dividing by the full column count. The result is square with the larger row count
    ''' as its side; when the counts differ, cells beyond the smaller group stay Nothing.
    ''' </summary>
    Private Sub getDissimilarity1(ByVal arrTempA As Array, ByVal arrTempB As Array, ByVal ArrMaxColValue As Array, ByRef arrMatrixDistanceManhattanKB As Array, ByRef arrMatrixDistanceEuclidKB As Array)
        Dim row, col1, row1 As Integer
        Dim sumTotal As Double = 0
        Dim manhattanKBDistanceTotal As Double = 0
        Dim percent As Double
        Dim maxLen As Long
        Dim arrSumTotalDistance(,) As String
        Dim arrSumTotalVarudskyEuclid(,) As String

        maxLen = Math.Max(arrTempA.GetLength(0) - 1, arrTempB.GetLength(0) - 1)
        ReDim arrSumTotalDistance(maxLen, maxLen)
        ReDim arrSumTotalVarudskyEuclid(maxLen, maxLen)
        For row = 0 To arrTempA.GetLength(0) - 1
            For row1 = 0 To arrTempB.GetLength(0) - 1
                sumTotal = 0
                manhattanKBDistanceTotal = 0
                For col1 = 0 To arrTempA.GetLength(1) - 1
                    percent = ArrMaxColValue(col1 + 1)
                    If percent > 0 Then
                        ' Both values are divided by the column maximum before subtracting, so
                        ' each term equals |a - b| / max.
                        sumTotal = sumTotal + Math.Abs(arrTempA.GetValue(row, col1) / percent - arrTempB.GetValue(row1, col1) / percent)

                        manhattanKBDistanceTotal = manhattanKBDistanceTotal + (arrTempA.GetValue(row, col1) / percent - arrTempB.GetValue(row1, col1) / percent) ^ 2

                    End If
                Next

                arrSumTotalDistance(row, row1) = CStr(sumTotal / arrTempA.GetLength(1))

                arrSumTotalVarudskyEuclid(row, row1) = CStr(Math.Sqrt(manhattanKBDistanceTotal / arrTempA.GetLength(1)))
            Next
        Next
        arrMatrixDistanceManhattanKB = arrSumTotalDistance
        arrMatrixDistanceEuclidKB = arrSumTotalVarudskyEuclid
    End Sub

    ''' <summary>
    ''' Builds six symmetric row-by-row matrices for the lines in Group. The Manhattan and Euclid
    ''' averages divide by currentCol, the full measurement column count, even when columns were
    ''' skipped, so skipped columns lower those averages. Results replace all six members of
    ''' oKWArrays.
    ''' </summary>
    Private Sub getDissimilarityKW(ByVal Group As String, ByVal currentCol As Integer, ByVal ArrMaxColValue As Array, ByRef oKWArrays As KWArrays)
        Dim col, row, col1 As Integer
        Dim sumTotal As Double = 0
        Dim euclidDistanceTotal As Double = 0
        Dim bias, manhattanBias, percent As Double
        Dim euclidBias, manhattanDistanceTotal, gBJP1Total, gBJOtal, bCP1Total, bCTotal, volume As Double
        ' Lines are split on CR only, so every line after the first keeps a leading LF; with
        ' AllColKeyCount of at least 1 it sits in a key field and not in a measurement field.
        Dim arrTemp() As String = Group.Trim().Split(Chr(13))
        Dim row0 As Integer = arrTemp.Length - 1
        Dim arrTempA, arrTempB As String()
        Dim arrtotalKWM(row0, row0) As Double
        Dim arrtotalKWE(row0, row0) As Double
        Dim arrtotalKWBC(row0, row0) As Double
        Dim arrtotalKWBCN(row0, row0) As Double
        Dim arrtotalKWGBJ(row0, row0) As Double
        Dim arrtotalKWGJN(row0, row0) As Double

        For row = 0 To arrTemp.Length - 1
            arrTempA = arrTemp(row).Split(Chr(9))
            ' col starts at row, so each pair of lines is computed once and mirrored.
            For col = row To arrTemp.Length - 1
                sumTotal = 0
                euclidDistanceTotal = 0
                manhattanDistanceTotal = 0
                gBJP1Total = 0
                bCP1Total = 0
                gBJOtal = 0
                bCTotal = 0

                arrTempB = arrTemp(col).Split(Chr(9))
                ' Columns where either cell is "md", and columns with a non-positive maximum, are
                ' left out of the sums.
                For col1 = mvarAllColKeyCount To arrTempA.Length - 1
                    ' Field col1 maps to maxima index col1 - AllColKeyCount + 1.
                    percent = ArrMaxColValue(col1 - mvarAllColKeyCount + 1)
                    If percent > 0 AndAlso Not arrTempA(col1).Equals("md") AndAlso Not arrTempB(col1).Equals("md") Then
                        volume = arrTempA(col1) / percent
                        bias = arrTempB(col1) / percent
                        manhattanBias = arrTempA(col1)
                        euclidBias = arrTempB(col1)
                        sumTotal = sumTotal + Math.Abs(volume - bias)
                        euclidDistanceTotal = euclidDistanceTotal + Math.Pow(volume - bias, 2)
                        manhattanDistanceTotal = manhattanDistanceTotal + Math.Abs(manhattanBias - euclidBias)

                        ' gBJP1Total and bCP1Total are the raw and normalized pair sums used as
                        ' the Bray Curtis dividers; gBJOtal and bCTotal sum the larger raw and
                        ' normalized values for General Jaccard.
                        gBJP1Total = gBJP1Total + (manhattanBias + euclidBias)
                        gBJOtal = gBJOtal + Math.Max(manhattanBias, euclidBias)


                        bCP1Total = bCP1Total + (volume + bias)
                        bCTotal = bCTotal + Math.Max(volume, bias)

                    End If
                Next

                ' Example with currentCol 3 and one usable column whose normalized values differ
                ' by 0.3: Manhattan is 0.3 / 3 = 0.1 and Euclid is sqrt(0.09 / 3) ≈ 0.173.
                arrtotalKWM(col, row) = sumTotal / currentCol
                arrtotalKWM(row, col) = arrtotalKWM(col, row)

                arrtotalKWE(col, row) = Math.Sqrt(euclidDistanceTotal / currentCol)
                arrtotalKWE(row, col) = arrtotalKWE(col, row)

                ' The ratios are computed for every pair, including the diagonal, where the
                ' numerator is 0; if every included value is 0 or no column is included, 0 / 0
                ' gives NaN.
                arrtotalKWBC(col, row) = (manhattanDistanceTotal / gBJP1Total)
                arrtotalKWBC(row, col) = arrtotalKWBC(col, row)

                arrtotalKWBCN(col, row) = (sumTotal / bCP1Total)
                arrtotalKWBCN(row, col) = arrtotalKWBCN(col, row)

                arrtotalKWGBJ(col, row) = manhattanDistanceTotal / gBJOtal
                arrtotalKWGBJ(row, col) = arrtotalKWGBJ(col, row)

                arrtotalKWGJN(col, row) = (sumTotal / bCTotal)
                arrtotalKWGJN(row, col) = arrtotalKWGJN(col, row)
            Next
        Next
        oKWArrays.arrMatrixDistanceManhattan = arrtotalKWM
        oKWArrays.arrMatrixDistanceEuclid = arrtotalKWE
        oKWArrays.arrBrayCurtis = arrtotalKWBC
        oKWArrays.arrBrayCurtisForNormalizedData = arrtotalKWBCN
        oKWArrays.arrGeneralJaccard = arrtotalKWGBJ
        oKWArrays.arrGeneralJaccardForNormalizedData = arrtotalKWGJN
    End Sub
    ''' <summary>
    ''' Turns a group's CR LF-joined lines into a string matrix of lines by currentCol that holds
    ''' only the measurement fields. A line with more measurement fields than currentCol throws an
    ''' index exception, and a shorter one leaves its last cells Nothing.
    ''' </summary>
    Private Function getArrTemp(ByVal sString As String, ByVal currentCol As Integer) As Array
        Dim row, col, col1 As Integer
        Dim lines(), arrTab() As String
        ' Splitting on the full CR LF pair leaves any LF kept from the earlier CR split at the
        ' start of the next line's first field.
        lines = Split(sString, vbCrLf)
        Dim arrTemp(lines.Length - 1, currentCol - 1) As String
        For row = 0 To lines.Length - 1
            arrTab = lines(row).Split(Chr(9))
            col1 = 0
            For col = mvarAllColKeyCount To arrTab.Length - 1
                arrTemp(row, col1) = arrTab(col)
                col1 += 1
            Next
        Next
        Return arrTemp
    End Function
    ''' <summary>
    ''' Greatest common divisor by the recursive Euclidean algorithm: NOD(4, 6) calls NOD(2, 4),
    ''' then NOD(0, 2), and returns 2; NOD(0, y) returns y.
    ''' </summary>
    Public Function NOD(ByVal x As Integer, ByVal y As Integer) As Integer
        If x <> 0 Then
            Return NOD(y Mod x, x)
        Else
            Return y
        End If
    End Function
    ''' <summary>
    ''' Least common multiple as x / gcd × y; the / is floating-point division and CInt rounds the
    ''' product back. NOK(4, 6) = 4 / 2 × 6 = 12. getDissimilarity calls it only with two different
    ''' positive row counts.
    ''' </summary>
    Public Function NOK(ByVal x As Integer, ByVal y As Integer) As Integer
        Return CInt((x / NOD(x, y)) * y)
    End Function
End Class
