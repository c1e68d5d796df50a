' Computes, for two populations given as a pair of clsFileProperty objects, the mean and the
' standard error of a set of between-population diversity indices over matching rows of their
' matrix data. It also computes per-position character frequency means and standard errors for the
' first population alone. getIndexs runs setComponent, which reads code and matrix text through
' clsCommonFunction and rebuilds each row's sequences from both files. A fresh
' clsBetweenPopulationDiversity computes that row's indices, and the results are averaged; a
' second pass turns squared deviations into standard errors. getArrComparisonVirulanceFreguencies
' follows the same read-and-rebuild path on cFileProperty only and fills the two Double arrays.
' Callers set cFileProperty, cFilePropertyTo and startTimeSevice first and read the results back
' through the properties; a progress object passed in reports progress and can stop the run.
Option Explicit On

Imports System.Object
Public Class clsBetweenPopulationDiversityAverage
    ''' <summary>
    ''' First population. Its matrix line count sets how many rows setComponent and
    ''' getArrComparisonVirulanceFreguencies process, and its column delimiter is stripped from its
    ''' own sequences.
    ''' </summary>
    Private mvarFileProperty As clsFileProperty
    ''' <summary>
    ''' Second population, read only by setComponent. Row i of its matrix is paired with row i of
    ''' the first file's matrix, so it needs at least as many matrix lines as the first file.
    ''' </summary>
    Private mvarFilePropertyTo As clsFileProperty
    ''' <summary>
    ''' Each ...Average field starts as a running sum of per-row values and becomes a mean only when
    ''' setComponent divides it by the row count after its first pass. The sums add onto the current
    ''' value, so correct means assume the fields start at zero, as they do on a new instance.
    ''' </summary>
    Private mvardNABAverage As Double
    Private mvardGSTAverage As Double
    Private mvardGST_ObdefenAverage As Double
    Private mvardKLAverage As Double
    Private mvardRABAverage As Double
    Private mvardDAD_SimpleAverage As Double
    Private mvardDAD_JaccardAverage As Double
    Private mvardDAD_DiceAverage As Double
    Private mvardKB_SimpleAverage As Double
    Private mvardKB_JaccardAverage As Double
    Private mvardKB_DiceAverage As Double
    ''' <summary>
    ''' Each ...SD field holds a sum of squared deviations from the finished mean during
    ''' setComponent's second pass. It is then replaced by sqrt(sum / (n * (n - 1))), the standard
    ''' error of the mean over n rows.
    ''' </summary>
    Private mvardNABSD As Double
    Private mvardGSTSD As Double
    Private mvardGST_ObdefenSD As Double
    Private mvardKLSD As Double
    Private mvardRABSD As Double
    Private mvardDAD_SimpleSD As Double
    Private mvardDAD_JaccardSD As Double
    Private mvardDAD_DiceSD As Double
    Private mvardKB_SimpleSD As Double
    Private mvardKB_JaccardSD As Double
    Private mvardKB_DiceSD As Double
    Private mvardKWDU_SimpleAverage As Double
    Private mvardKWDU_JaccardAverage As Double
    Private mvardKWDU_DiceAverage As Double
    Private mvardKWGU_SimpleAverage As Double
    Private mvardKWGU_JaccardAverage As Double
    Private mvardKWGU_DiceAverage As Double
    Private mvardKWDU_SimpleSD As Double
    Private mvardKWDU_JaccardSD As Double
    Private mvardKWDU_DiceSD As Double
    Private mvardKWGU_SimpleSD As Double
    Private mvardKWGU_JaccardSD As Double
    Private mvardKWGU_DiceSD As Double
    Private mvarDUsiAverage As Double
    Private mvarDUshAverage As Double
    Private mvarGUsiAverage As Double
    Private mvarGUshAverage As Double

    Private mvarDUsi_SD As Double
    Private mvarDUsh_SD As Double
    Private mvarGUsi_SD As Double
    Private mvarGUsh_SD As Double
    ''' <summary>
    ''' The assignment-problem index follows the same mean and SD pattern as the fields above, in
    ''' three forms.
    ''' </summary>
    Private mvarDifAssigmentProblem_SimpleAverage As Double
    Private mvarDifAssigmentProblem_JaccardAverage As Double
    Private mvarDifAssigmentProblem_DiceAverage As Double
    Private mvarDifAssigmentProblem_SimpleSD As Double
    Private mvarDifAssigmentProblem_JaccardSD As Double
    Private mvarDifAssigmentProblem_DiceSD As Double
    ''' <summary>
    ''' Unsuffixed properties return the mean field and ...SD properties return the standard error.
    ''' Setters only overwrite the stored value and start no computation, so a value set before
    ''' setComponent runs is added into its sums.
    ''' </summary>
    Public Property DifAssigmentProblem_Simple() As Double
        Get
            DifAssigmentProblem_Simple = mvarDifAssigmentProblem_SimpleAverage
        End Get
        Set(value As Double)
            mvarDifAssigmentProblem_SimpleAverage = value
        End Set
    End Property

    Public Property DifAssigmentProblem_Jaccard() As Double
        Get
            DifAssigmentProblem_Jaccard = mvarDifAssigmentProblem_JaccardAverage
        End Get
        Set(value As Double)
            mvarDifAssigmentProblem_JaccardAverage = value
        End Set
    End Property

    Public Property DifAssigmentProblem_Dice() As Double
        Get
            DifAssigmentProblem_Dice = mvarDifAssigmentProblem_DiceAverage
        End Get
        Set(value As Double)
            mvarDifAssigmentProblem_DiceAverage = value
        End Set
    End Property

    Public Property DifAssigmentProblem_SimpleSD() As Double
        Get
            DifAssigmentProblem_SimpleSD = mvarDifAssigmentProblem_SimpleSD
        End Get
        Set(value As Double)
            mvarDifAssigmentProblem_SimpleSD = value
        End Set
    End Property

    Public Property DifAssigmentProblem_JaccardSD() As Double
        Get
            DifAssigmentProblem_JaccardSD = mvarDifAssigmentProblem_JaccardSD
        End Get
        Set(value As Double)
            mvarDifAssigmentProblem_JaccardSD = value
        End Set
    End Property

    Public Property DifAssigmentProblem_DiceSD() As Double
        Get
            DifAssigmentProblem_DiceSD = mvarDifAssigmentProblem_DiceSD
        End Get
        Set(value As Double)
            mvarDifAssigmentProblem_DiceSD = value
        End Set
    End Property

    Public Property DUsh() As Double

        Get
            DUsh = mvarDUshAverage
        End Get
        Set(value As Double)
            mvarDUshAverage = value
        End Set
    End Property

    Public Property GUsh() As Double
        Get
            GUsh = mvarGUshAverage
        End Get
        Set(value As Double)
            mvarGUshAverage = value
        End Set
    End Property

    Public Property DUsi() As Double
        Get
            DUsi = mvarDUsiAverage
        End Get
        Set(value As Double)
            mvarDUsiAverage = value
        End Set
    End Property

    Public Property GUsi() As Double
        Get
            GUsi = mvarGUsiAverage
        End Get
        Set(value As Double)
            mvarGUsiAverage = value
        End Set
    End Property

    Public Property DUshSD() As Double
        Get
            DUshSD = mvarDUsh_SD
        End Get
        Set(value As Double)
            mvarDUsh_SD = value
        End Set
    End Property

    Public Property GUshSD() As Double
        Get
            GUshSD = mvarGUsh_SD
        End Get
        Set(value As Double)
            mvarGUsh_SD = value
        End Set
    End Property

    Public Property DUsiSD() As Double
        Get
            DUsiSD = mvarDUsi_SD
        End Get
        Set(value As Double)
            mvarDUsi_SD = value
        End Set
    End Property

    Public Property GUsiSD() As Double
        Get
            GUsiSD = mvarGUsi_SD
        End Get
        Set(value As Double)
            mvarGUsi_SD = value
        End Set
    End Property

    Public Property KWDUSimple() As Double
        Get
            KWDUSimple = mvardKWDU_SimpleAverage
        End Get
        Set(value As Double)
            mvardKWDU_SimpleAverage = value
        End Set
    End Property

    Public Property KWDUJaccard() As Double
        Get
            KWDUJaccard = mvardKWDU_JaccardAverage
        End Get
        Set(value As Double)
            mvardKWDU_JaccardAverage = value
        End Set
    End Property

    Public Property KWDUDice() As Double
        Get
            KWDUDice = mvardKWDU_DiceAverage
        End Get
        Set(value As Double)
            mvardKWDU_DiceAverage = value
        End Set
    End Property

    Public Property KWGUSimple() As Double
        Get
            KWGUSimple = mvardKWGU_SimpleAverage
        End Get
        Set(value As Double)
            mvardKWGU_SimpleAverage = value
        End Set
    End Property

    Public Property KWGUJaccard() As Double
        Get
            KWGUJaccard = mvardKWGU_JaccardAverage
        End Get
        Set(value As Double)
            mvardKWGU_JaccardAverage = value
        End Set
    End Property

    Public Property KWGUDice() As Double
        Get
            KWGUDice = mvardKWGU_DiceAverage
        End Get
        Set(value As Double)
            mvardKWGU_DiceAverage = value
        End Set
    End Property

    Public Property KWDUSimpleSD() As Double
        Get
            KWDUSimpleSD = mvardKWDU_SimpleSD
        End Get
        Set(value As Double)
            mvardKWDU_SimpleSD = value
        End Set
    End Property

    Public Property KWDUJaccardSD() As Double
        Get
            KWDUJaccardSD = mvardKWDU_JaccardSD
        End Get
        Set(value As Double)
            mvardKWDU_JaccardSD = value
        End Set
    End Property

    Public Property KWDUDiceSD() As Double
        Get
            KWDUDiceSD = mvardKWDU_DiceSD
        End Get
        Set(value As Double)
            mvardKWDU_DiceSD = value
        End Set
    End Property

    Public Property KWGUSimpleSD() As Double
        Get
            KWGUSimpleSD = mvardKWGU_SimpleSD
        End Get
        Set(value As Double)
            mvardKWGU_SimpleSD = value
        End Set
    End Property

    Public Property KWGUJaccardSD() As Double
        Get
            KWGUJaccardSD = mvardKWGU_JaccardSD
        End Get
        Set(value As Double)
            mvardKWGU_JaccardSD = value
        End Set
    End Property

    Public Property KWGUDiceSD() As Double
        Get
            KWGUDiceSD = mvardKWGU_DiceSD
        End Get
        Set(value As Double)
            mvardKWGU_DiceSD = value
        End Set
    End Property
    ''' <summary>
    ''' Tick count that the elapsed time in status messages is measured from. The caller sets it,
    ''' normally from DateTime.Now.Ticks, before starting the run.
    ''' </summary>
    Private mvarstartTimeSevice As Long
    Public Property startTimeSevice() As Long
        Get
            startTimeSevice = mvarstartTimeSevice
        End Get
        Set(value As Long)
            mvarstartTimeSevice = value
        End Set
    End Property
    Private Enum eDissimilarity
        SimpleMismatch = 0
        JaccardDissimilarity = 1
        DiceDissimilarity = 2
    End Enum

    ''' <summary>
    ''' Per-position frequency mean across rows, with one entry per character of the first sequence.
    ''' It is filled by getArrComparisonVirulanceFreguencies and rounded to three decimals.
    ''' </summary>
    Private mvarArrComparisonVirulanceFreguenciesAverage() As Double
    ''' <summary>
    ''' Per-position standard error that matches the average array entry by entry. It is computed in
    ''' the second half of the same method.
    ''' </summary>
    Private mvarArrComparisonVirulanceFreguenciesSD() As Double
    ''' <summary>
    ''' Exposed as Array over a Double() field, so the setter relies on an implicit conversion and
    ''' needs an array that converts to Double().
    ''' </summary>
    Public Property ArrComparisonVirulanceFreguenciesSD() As Array
        Get
            ArrComparisonVirulanceFreguenciesSD = mvarArrComparisonVirulanceFreguenciesSD
        End Get
        Set(value As Array)
            mvarArrComparisonVirulanceFreguenciesSD = value
        End Set
    End Property
    Public Property ArrComparisonVirulanceFreguenciesAverage() As Array
        Get
            ArrComparisonVirulanceFreguenciesAverage = mvarArrComparisonVirulanceFreguenciesAverage
        End Get
        Set(value As Array)
            mvarArrComparisonVirulanceFreguenciesAverage = value
        End Set
    End Property


    Public Property KBDice() As Double
        Get
            KBDice = mvardKB_DiceAverage
        End Get
        Set(value As Double)
            mvardKB_DiceAverage = value
        End Set
    End Property

    Public Property KBJaccard() As Double
        Get
            KBJaccard = mvardKB_JaccardAverage
        End Get
        Set(value As Double)
            mvardKB_JaccardAverage = value
        End Set
    End Property

    Public Property KBSimple() As Double
        Get
            KBSimple = mvardKB_SimpleAverage
        End Get
        Set(value As Double)
            mvardKB_SimpleAverage = value
        End Set
    End Property

    Public Property DADSimple() As Double
        Get
            DADSimple = mvardDAD_SimpleAverage
        End Get
        Set(value As Double)
            mvardDAD_SimpleAverage = value
        End Set
    End Property

    Public Property DADJaccard() As Double
        Get
            DADJaccard = mvardDAD_JaccardAverage
        End Get
        Set(value As Double)
            mvardDAD_JaccardAverage = value
        End Set
    End Property

    Public Property DADDice() As Double
        Get
            DADDice = mvardDAD_DiceAverage
        End Get
        Set(value As Double)
            mvardDAD_DiceAverage = value
        End Set
    End Property

    Public Property NAB() As Double
        Get
            NAB = mvardNABAverage
        End Get
        Set(value As Double)
            mvardNABAverage = value
        End Set
    End Property

    Public Property GST() As Double
        Get
            GST = mvardGSTAverage
        End Get
        Set(value As Double)
            mvardGSTAverage = value
        End Set
    End Property

    Public Property GST_Obdefen() As Double
        Get
            GST_Obdefen = mvardGST_ObdefenAverage
        End Get
        Set(value As Double)
            mvardGST_ObdefenAverage = value
        End Set
    End Property

    Public Property KL() As Double
        Get
            KL = mvardKLAverage
        End Get
        Set(value As Double)
            mvardKLAverage = value
        End Set
    End Property

    Public Property RAB() As Double
        Get
            RAB = mvardRABAverage
        End Get
        Set(value As Double)
            mvardRABAverage = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before getIndexs or getArrComparisonVirulanceFreguencies is called. It is also
    ''' handed to each per-row clsBetweenPopulationDiversity.
    ''' </summary>
    Public Property cFileProperty() As clsFileProperty
        Get
            cFileProperty = mvarFileProperty
        End Get
        Set(value As clsFileProperty)
            mvarFileProperty = value
        End Set
    End Property

    ''' <summary>
    ''' Read only in setComponent, where it is paired row by row with cFileProperty and passed to
    ''' each per-row object.
    ''' </summary>
    Public Property cFilePropertyTo() As clsFileProperty
        Get
            cFilePropertyTo = mvarFilePropertyTo
        End Get
        Set(value As clsFileProperty)
            mvarFilePropertyTo = value
        End Set
    End Property
    Public Property KBDiceSD() As Double
        Get
            KBDiceSD = mvardKB_DiceSD
        End Get
        Set(value As Double)
            mvardKB_DiceSD = value
        End Set
    End Property

    Public Property KBJaccardSD() As Double
        Get
            KBJaccardSD = mvardKB_JaccardSD
        End Get
        Set(value As Double)
            mvardKB_JaccardSD = value
        End Set
    End Property

    Public Property KBSimpleSD() As Double
        Get
            KBSimpleSD = mvardKB_SimpleSD
        End Get
        Set(value As Double)
            mvardKB_SimpleSD = value
        End Set
    End Property

    Public Property DADSimpleSD() As Double
        Get
            DADSimpleSD = mvardDAD_SimpleSD
        End Get
        Set(value As Double)
            mvardDAD_SimpleSD = value
        End Set
    End Property

    Public Property DADJaccardSD() As Double
        Get
            DADJaccardSD = mvardDAD_JaccardSD
        End Get
        Set(value As Double)
            mvardDAD_JaccardSD = value
        End Set
    End Property

    Public Property DADDiceSD() As Double
        Get
            DADDiceSD = mvardDAD_DiceSD
        End Get
        Set(value As Double)
            mvardDAD_DiceSD = value
        End Set
    End Property

    Public Property NABSD() As Double
        Get
            NABSD = mvardNABSD
        End Get
        Set(value As Double)
            mvardNABSD = value
        End Set
    End Property

    Public Property GSTSD() As Double
        Get
            GSTSD = mvardGSTSD
        End Get
        Set(value As Double)
            mvardGSTSD = value
        End Set
    End Property

    Public Property GST_ObdefenSD() As Double
        Get
            GST_ObdefenSD = mvardGST_ObdefenSD
        End Get
        Set(value As Double)
            mvardGST_ObdefenSD = value
        End Set
    End Property

    Public Property KLSD() As Double
        Get
            KLSD = mvardKLSD
        End Get
        Set(value As Double)
            mvardKLSD = value
        End Set
    End Property

    Public Property RABSD() As Double
        Get
            RABSD = mvardRABSD
        End Get
        Set(value As Double)
            mvardRABSD = value
        End Set
    End Property

    ''' <summary>
    ''' Public entry point. The three flags are passed to each per-row computation. callback is
    ''' typed Object, so Begin, SetText, StepTo and IsAborting are resolved at run time and the
    ''' object passed in must provide all four.
    ''' </summary>
    Public Sub getIndexs(ByRef psbp As Object, ByVal bSimple As Boolean,
                         ByVal bJaccard As Boolean, ByVal bDice As Boolean, ByVal callback As Object)
        Call setComponent(psbp, bSimple, bJaccard, bDice, callback)
    End Sub

    ''' <summary>
    ''' Makes two passes over the matrix rows. The first computes and sums per-row indices and then
    ''' divides the sums into means. The second needs those finished means to sum squared
    ''' deviations. Exiting on abort leaves the fields part done: sums not yet divided after the
    ''' first pass, or squared sums not yet rooted after the second.
    ''' </summary>
    Private Sub setComponent(ByRef psbp As Object, ByVal bSimple As Boolean,
                             ByVal bJaccard As Boolean, ByVal bDice As Boolean, ByVal callback As Object)

        Dim i, j As Integer
        Dim lTotalcFilePropertyCount As Long
        Dim sFileName As String
        Dim strSequence(), strSequenceTo(), strAux(),
            strAuxTo() As String
        strSequence = Nothing
        strSequenceTo = Nothing
        strAux = Nothing
        strAuxTo = Nothing
        Dim scf As New clsCommonFunction
        Dim strFileCodeLines(), strFileCodeLinesTo(), strFileMatrixLines(),
            strFileMatrixLinesTo() As String

        With scf
            ' Code text is split into lines that matrix entries address by zero-based index.
            ' Matrix text gives one row per line, each a list of comma-separated indices.
            strFileCodeLines = Split(.getDataCode(mvarFileProperty), vbNewLine, , vbBinaryCompare)
            strFileCodeLinesTo = Split(.getDataCode(mvarFilePropertyTo), vbNewLine, , vbBinaryCompare)
            strFileMatrixLines = Split(.getDataMatrix(mvarFileProperty), vbNewLine, , vbBinaryCompare)
            strFileMatrixLinesTo = Split(.getDataMatrix(mvarFilePropertyTo), vbNewLine, , vbBinaryCompare)

        ' The row count n comes from the first file's matrix only, and both loops and both
        ' divisions use it.
        lTotalcFilePropertyCount = strFileMatrixLines.Length
        Dim b As clsBetweenPopulationDiversity
        Dim barray() As clsBetweenPopulationDiversity

        ' Holds each row's result object for the second pass. It gets n + 1 slots, but only 0 to n
        ' - 1 are filled and read.
        ReDim Preserve barray(lTotalcFilePropertyCount)
        sFileName = mvarFilePropertyTo.FileName & "+" & mvarFileProperty.FileName
        ' The object for row 0 is created here and a new one for every later row. Each barray
        ' entry therefore refers to its own results instead of one shared instance.
        b = New clsBetweenPopulationDiversity

        ' Progress runs from 0 to n and is advanced to the current row index after each row.
        callback.Begin(0, lTotalcFilePropertyCount)

        For i = 0 To CInt(lTotalcFilePropertyCount - 1)
            ' Each comma-separated entry is a line number into the code lines, so it must parse as
            ' an integer for CInt.
            Dim strAuxColumn() As String = Split(strFileMatrixLines(i), ",")
            Dim strAuxColumnTo() As String = Split(strFileMatrixLinesTo(i), ",")
            For j = 0 To strAuxColumn.Length - 1

                If j = 0 Then
                    ' Resizing on the first column fits the reused array to this row's column
                    ' count. Every kept slot is then overwritten, so no entry from the previous
                    ' row survives.
                    ReDim Preserve strSequence(strAuxColumn.Length - 1)
                End If
                ' Each entry picks one code line; an index past the last code line throws.
                strSequence(j) = strFileCodeLines(CInt(strAuxColumn(j)))
            Next
            ' Drops the text up to and including the first comma, then removes every column
            ' delimiter. With delimiter ';', the line 'p3,1;0;1' becomes '101'. A line with no
            ' comma is kept whole, because IndexOf returns -1 and the substring then starts at 0.
            For j = 0 To CInt(strSequence.GetLength(0) - 1)
                strSequence(j) = strSequence(j).Substring(CInt(strSequence(j).IndexOf(",") + 1))
                strSequence(j) = strSequence(j).Replace(mvarFileProperty.ColumnDelimiter, "").Trim
            Next

            ' Same rebuild for the second file, using its own code lines and delimiter and the
            ' matrix row with the same index i.
            For j = 0 To strAuxColumnTo.Length - 1

                If j = 0 Then
                    ReDim Preserve strSequenceTo(strAuxColumnTo.Length - 1)
                End If
                strSequenceTo(j) = strFileCodeLinesTo(CInt(strAuxColumnTo(j)))
            Next
            For j = 0 To CInt(strSequenceTo.GetLength(0) - 1)
                strSequenceTo(j) = strSequenceTo(j).Substring(CInt(strSequenceTo(j).IndexOf(",") + 1))
                strSequenceTo(j) = strSequenceTo(j).Replace(mvarFilePropertyTo.ColumnDelimiter, "").Trim
            Next

            If i > 0 Then b = New clsBetweenPopulationDiversity
            With b
                .NAB = 0.0
                .GST = 0.0
                .GST_Obdefen = 0.0
                .KL = 0.0
                .RAB = 0.0
                .KWDUSimple = 0.0
                .KWGUSimple = 0.0
                .KWDUJaccard = 0.0
                .KWGUJaccard = 0.0
                .KWDUDice = 0.0
                .KWGUDice = 0.0

                .DADSimple = 0.0
                .DADJaccard = 0.0
                .DADDice = 0.0
                .KBSimple = 0.0
                .KBJaccard = 0.0
                .KBDice = 0.0
                .DUsi = 0
                .DUsh = 0
                .GUsi = 0
                .GUsh = 0
                .DifAssigmentProblem_Simple = 0
                .DifAssigmentProblem_Jaccard = 0
                .DifAssigmentProblem_Dice = 0
                .cFileProperty = mvarFileProperty
                .cFilePropertyTo = mvarFilePropertyTo
                ' The row index is appended to each file name, so row 3 of a file named pop
                ' carries the name pop3.
                .FileName = mvarFileProperty.FileName & i
                .FileNameTo = mvarFilePropertyTo.FileName & i
                .ObdefenIndex = True

                ' The zeroed indices, file names and ObdefenIndex are all set before this call so
                ' the pair computes with them.
                .getIndexs(strSequence, strSequenceTo, bSimple,
                               bJaccard, bDice)

                ' Adds this row's values into the running sums. They become means only after the
                ' loop ends.
                mvardNABAverage += .NAB
                mvardGSTAverage += .GST
                mvardGST_ObdefenAverage += .GST_Obdefen
                mvardKLAverage += .KL
                mvardRABAverage += .RAB
                mvardDAD_SimpleAverage += .DADSimple
                mvardDAD_JaccardAverage += .DADJaccard
                mvardDAD_DiceAverage += .DADDice
                mvardKB_SimpleAverage += .KBSimple
                mvardKB_JaccardAverage += .KBJaccard
                mvardKB_DiceAverage += .KBDice
                mvardKWDU_SimpleAverage += .KWDUSimple
                mvardKWDU_JaccardAverage += .KWDUJaccard
                mvardKWDU_DiceAverage += .KWDUDice
                mvardKWGU_SimpleAverage += .KWGUSimple
                mvardKWGU_JaccardAverage += .KWGUJaccard
                mvardKWGU_DiceAverage += .KWGUDice

                mvarDUsiAverage += .DUsi
                mvarGUsiAverage += .GUsi
                mvarDUshAverage += .DUsh
                mvarGUshAverage += .GUsh
                mvarDifAssigmentProblem_SimpleAverage += .DifAssigmentProblem_Simple
                mvarDifAssigmentProblem_JaccardAverage += .DifAssigmentProblem_Jaccard
                mvarDifAssigmentProblem_DiceAverage += .DifAssigmentProblem_Dice

                barray(i) = b
            End With
            ' Elapsed time is the difference from startTimeSevice in ticks, so it is meaningful
            ' only when that field holds a tick count taken at the start of the run.
            Dim timeElapsed As TimeSpan = New TimeSpan(DateTime.Now.Ticks - mvarstartTimeSevice)


            ' Status text holds the pass name, the elapsed minutes to two decimals and the row
            ' index; both file names are passed alongside it.
            Dim strStatus As String = String.Format("Average  Total time: " & timeElapsed.TotalMinutes.ToString("0.00") & " min.  Performing op: {0}", i)
            callback.SetText(strStatus, mvarFilePropertyTo.FileName.ToString, mvarFileProperty.FileName.ToString)

            callback.StepTo(i)

            ' Checked after each row. Exiting here skips the division below, so the average fields
            ' keep partial sums.
            If callback.IsAborting Then
                Exit Sub
            End If
        Next

        ' Turns the sums into means. For per-row NAB values 0.2, 0.4 and 0.6, the sum 1.2 divided
        ' by n = 3 gives 0.4.
        mvardNABAverage /= lTotalcFilePropertyCount
        mvardGSTAverage /= lTotalcFilePropertyCount
        mvardGST_ObdefenAverage /= lTotalcFilePropertyCount
        mvardKLAverage /= lTotalcFilePropertyCount
        mvardRABAverage /= lTotalcFilePropertyCount
        mvardDAD_SimpleAverage /= lTotalcFilePropertyCount
        mvardDAD_JaccardAverage /= lTotalcFilePropertyCount
        mvardDAD_DiceAverage /= lTotalcFilePropertyCount
        mvardKB_SimpleAverage /= lTotalcFilePropertyCount
        mvardKB_JaccardAverage /= lTotalcFilePropertyCount
        mvardKB_DiceAverage /= lTotalcFilePropertyCount
        mvardKWDU_SimpleAverage /= lTotalcFilePropertyCount
        mvardKWDU_JaccardAverage /= lTotalcFilePropertyCount
        mvardKWDU_DiceAverage /= lTotalcFilePropertyCount
        mvardKWGU_SimpleAverage /= lTotalcFilePropertyCount
        mvardKWGU_JaccardAverage /= lTotalcFilePropertyCount
        mvardKWGU_DiceAverage /= lTotalcFilePropertyCount
        mvarDUsiAverage /= lTotalcFilePropertyCount
        mvarGUsiAverage /= lTotalcFilePropertyCount
        mvarDUshAverage /= lTotalcFilePropertyCount
        mvarGUshAverage /= lTotalcFilePropertyCount
        mvarDifAssigmentProblem_SimpleAverage /= lTotalcFilePropertyCount
        mvarDifAssigmentProblem_JaccardAverage /= lTotalcFilePropertyCount
        mvarDifAssigmentProblem_DiceAverage /= lTotalcFilePropertyCount

        ' The second pass restarts progress. It needs the finished means, so it cannot be folded
        ' into the first loop.
        callback.Begin(0, lTotalcFilePropertyCount)
        For i = 0 To CInt(lTotalcFilePropertyCount - 1)
            sFileName = mvarFilePropertyTo.FileName & "+" & mvarFileProperty.FileName
            With barray(i)
                ' Adds the squared deviation from the mean. For the values 0.2, 0.4 and 0.6 with
                ' mean 0.4, the terms are 0.04, 0 and 0.04, summing to 0.08.
                mvardNABSD += (.NAB - mvardNABAverage) ^ 2
                mvardGSTSD += (.GST - mvardGSTAverage) ^ 2

                mvardGST_ObdefenSD += (.GST_Obdefen - mvardGST_ObdefenAverage) ^ 2
                mvardKLSD += (.KL - mvardKLAverage) ^ 2

                mvardRABSD += (.RAB - mvardRABAverage) ^ 2
                mvardDAD_SimpleSD += (.DADSimple - mvardDAD_SimpleAverage) ^ 2
                mvardDAD_JaccardSD += (.DADJaccard - mvardDAD_JaccardAverage) ^ 2
                mvardDAD_DiceSD += (.DADDice - mvardDAD_DiceAverage) ^ 2

                mvardKB_SimpleSD += (.KBSimple - mvardKB_SimpleAverage) ^ 2
                mvardKB_JaccardSD += (.KBJaccard - mvardKB_JaccardAverage) ^ 2
                mvardKB_DiceSD += (.KBDice - mvardKB_DiceAverage) ^ 2
                mvardKWDU_SimpleSD += (.KWDUSimple - mvardKWDU_SimpleAverage) ^ 2
                mvardKWDU_JaccardSD += (.KWDUJaccard - mvardKWDU_JaccardAverage) ^ 2
                mvardKWDU_DiceSD += (.KWDUDice - mvardKWDU_DiceAverage) ^ 2
                mvardKWGU_SimpleSD += (.KWGUSimple - mvardKWGU_SimpleAverage) ^ 2
                mvardKWGU_JaccardSD += (.KWGUJaccard - mvardKWGU_JaccardAverage) ^ 2
                mvardKWGU_DiceSD += (.KWGUDice - mvardKWGU_DiceAverage) ^ 2
                mvarDUsi_SD += (.DUsi - mvarDUsiAverage) ^ 2
                mvarDUsh_SD += (.DUsh - mvarDUshAverage) ^ 2
                mvarGUsi_SD += (.GUsi - mvarGUsiAverage) ^ 2
                mvarGUsh_SD += (.GUsh - mvarGUshAverage) ^ 2

                mvarDifAssigmentProblem_SimpleSD += (.DifAssigmentProblem_Simple - mvarDifAssigmentProblem_SimpleAverage) ^ 2
                mvarDifAssigmentProblem_JaccardSD += (.DifAssigmentProblem_Jaccard - mvarDifAssigmentProblem_JaccardAverage) ^ 2
                mvarDifAssigmentProblem_DiceSD += (.DifAssigmentProblem_Dice - mvarDifAssigmentProblem_DiceAverage) ^ 2

            End With
            Dim timeElapsed As TimeSpan = New TimeSpan(DateTime.Now.Ticks - mvarstartTimeSevice)

            Dim strStatus As String = String.Format("SE  Total time: " & timeElapsed.TotalMinutes.ToString("0.00") & " min.  Performing op: {0}", i)
            callback.SetText(strStatus, mvarFilePropertyTo.FileName.ToString, mvarFileProperty.FileName.ToString)

            callback.StepTo(i)

            ' Aborting here leaves the SD fields as sums of squares that have not been divided or
            ' rooted.
            If callback.IsAborting Then
                Exit Sub
            End If

        Next

        ' Divides by n(n - 1) to give the standard error of the mean: 0.08 / (3 * 2) = 0.01333,
        ' whose root is about 0.115. With n = 1 the divisor is 0 and the single deviation is 0, so
        ' the Double division yields NaN.
        mvardNABSD = Math.Sqrt(mvardNABSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardGSTSD = Math.Sqrt(mvardGSTSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardGST_ObdefenSD = Math.Sqrt(mvardGST_ObdefenSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardKLSD = Math.Sqrt(mvardKLSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardRABSD = Math.Sqrt(mvardRABSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardDAD_SimpleSD = Math.Sqrt(mvardDAD_SimpleSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardDAD_JaccardSD = Math.Sqrt(mvardDAD_JaccardSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardDAD_DiceSD = Math.Sqrt(mvardDAD_DiceSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardKB_SimpleSD = Math.Sqrt(mvardKB_SimpleSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardKB_JaccardSD = Math.Sqrt(mvardKB_JaccardSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardKB_DiceSD = Math.Sqrt(mvardKB_DiceSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardKWDU_SimpleSD = Math.Sqrt(mvardKWDU_SimpleSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardKWDU_JaccardSD = Math.Sqrt(mvardKWDU_JaccardSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardKWDU_DiceSD = Math.Sqrt(mvardKWDU_DiceSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardKWGU_SimpleSD = Math.Sqrt(mvardKWGU_SimpleSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardKWGU_JaccardSD = Math.Sqrt(mvardKWGU_JaccardSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvardKWGU_DiceSD = Math.Sqrt(mvardKWGU_DiceSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvarDUsi_SD = Math.Sqrt(mvarDUsi_SD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvarDUsh_SD = Math.Sqrt(mvarDUsh_SD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvarGUsi_SD = Math.Sqrt(mvarGUsi_SD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvarGUsh_SD = Math.Sqrt(mvarGUsh_SD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvarDifAssigmentProblem_SimpleSD = Math.Sqrt(mvarDifAssigmentProblem_SimpleSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvarDifAssigmentProblem_JaccardSD = Math.Sqrt(mvarDifAssigmentProblem_JaccardSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))
        mvarDifAssigmentProblem_DiceSD = Math.Sqrt(mvarDifAssigmentProblem_DiceSD / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))

        End With
    End Sub

    ''' <summary>
    ''' Works on cFileProperty alone. For each matrix row it finds, at each position, the share of
    ''' that row's sequences holding a one. It averages these shares over rows, then rereads the
    ''' data to sum squared deviations from the means and turn them into standard errors. Both
    ''' results are stored rounded to three decimals.
    ''' </summary>
    Public Sub getArrComparisonVirulanceFreguencies()

        Dim i, j, k As Integer
        Dim lTotalcFilePropertyCount As Long

        Dim strSequence(), strAux() As String
        strSequence = Nothing
        strAux = Nothing
        Dim scf As New clsCommonFunction

        With scf

            ' Text is read and split the same way as in setComponent, one code line per sequence
            ' and one matrix line per row.
            Dim strFileCodeLines() As String = Split(.getDataCode(mvarFileProperty), vbNewLine, , vbBinaryCompare)
            Dim strFileMatrixLines() As String = Split(.getDataMatrix(mvarFileProperty), vbNewLine, , vbBinaryCompare)


            lTotalcFilePropertyCount = strFileMatrixLines.Length


            For i = 0 To CInt(lTotalcFilePropertyCount - 1)
                Dim strAuxColumn() As String = Split(strFileMatrixLines(i), ",")


                For j = 0 To strAuxColumn.Length - 1

                    If j = 0 Then
                        ReDim Preserve strSequence(strAuxColumn.Length - 1)
                    End If
                    strSequence(j) = strFileCodeLines(CInt(strAuxColumn(j)))
                Next

                For j = 0 To CInt(strSequence.GetLength(0) - 1)
                    strSequence(j) = strSequence(j).Substring(CInt(strSequence(j).IndexOf(",") + 1))
                    strSequence(j) = strSequence(j).Replace(mvarFileProperty.ColumnDelimiter, "").Trim
                Next

                ' Holds one count per character of this row's first sequence. Later sequences must
                ' not be longer, or k runs past the end. The array is of String, so each += and
                ' the later division rely on implicit conversion between text and numbers.
                strAux = New String(strSequence(0).Length - 1) {}
                ' Plain ReDim without Preserve at row 0 clears any earlier result, so repeated
                ' calls start from zero.
                If i = 0 Then ReDim mvarArrComparisonVirulanceFreguenciesAverage(strSequence(0).Length - 1)

                For j = 0 To strSequence.Length - 1
                    For k = 0 To strSequence(j).Length - 1

                        ' Val turns each character into its digit value, so the count sums digits.
                        ' For text of only 0 and 1, that sum equals the number of ones.
                        strAux(k) += Val(strSequence(j).Substring(k, 1))
                    Next
                Next
                ' Converts counts into this row's frequencies and adds them to the totals. With
                ' sequences '10' and '11', the counts 2 and 1 over 2 sequences give 1.0 and 0.5.
                For k = 0 To strAux.GetLength(0) - 1

                    mvarArrComparisonVirulanceFreguenciesAverage(k) += strAux(k) / strSequence.GetLength(0)
                Next

            Next
            For k = 0 To mvarArrComparisonVirulanceFreguenciesAverage.GetLength(0) - 1
                ' Takes the mean over rows, formats it to three decimals and converts it back to
                ' Double, so the stored value is rounded; for example, 0.33333 becomes 0.333.
                mvarArrComparisonVirulanceFreguenciesAverage(k) = (mvarArrComparisonVirulanceFreguenciesAverage(k) / lTotalcFilePropertyCount).ToString("0.000")
            Next
        End With
        ' The second pass rereads and rebuilds the same sequences, because the means must be
        ' complete before deviations can be taken.
        With scf
            Dim strFileCodeLines() As String = Split(.getDataCode(mvarFileProperty), vbNewLine, , vbBinaryCompare)
            Dim strFileMatrixLines() As String = Split(.getDataMatrix(mvarFileProperty), vbNewLine, , vbBinaryCompare)
            lTotalcFilePropertyCount = strFileMatrixLines.Length
            For i = 0 To CInt(lTotalcFilePropertyCount - 1)
                Dim strAuxColumn() As String = Split(strFileMatrixLines(i), ",")
                For j = 0 To strAuxColumn.Length - 1
                    If j = 0 Then
                        ReDim Preserve strSequence(strAuxColumn.Length - 1)
                    End If
                    strSequence(j) = strFileCodeLines(CInt(strAuxColumn(j)))
                Next

                For j = 0 To CInt(strSequence.GetLength(0) - 1)
                    strSequence(j) = strSequence(j).Substring(CInt(strSequence(j).IndexOf(",") + 1))
                    strSequence(j) = strSequence(j).Replace(cFileProperty.ColumnDelimiter, "").Trim
                Next

                strAux = New String(strSequence(0).Length - 1) {}
                ' Sized from the first sequence of row 0, which fixes the number of positions for
                ' all rows.
                If i = 0 Then ReDim mvarArrComparisonVirulanceFreguenciesSD(strSequence(0).Length - 1)
                For j = 0 To strSequence.Length - 1
                    For k = 0 To strSequence(j).Length - 1
                        ' Only the character '1' is counted here, while the first pass sums digit
                        ' values. The two agree when sequences hold only 0 and 1.
                        If strSequence(j).Chars(k) = "1"c Then
                            strAux(k) += 1

                        End If
                    Next
                Next
                For k = 0 To mvarArrComparisonVirulanceFreguenciesSD.Length - 1
                    ' Adds the squared deviation of this row's frequency from the rounded mean, so
                    ' the rounding carries into the deviations.
                    mvarArrComparisonVirulanceFreguenciesSD(k) += ((strAux(k) / strSequence.GetLength(0)) - mvarArrComparisonVirulanceFreguenciesAverage(k)) ^ 2
                Next
            Next
            For k = 0 To mvarArrComparisonVirulanceFreguenciesSD.Length - 1
                ' Standard error per position, sqrt(sum / (n(n - 1))), rounded to three decimals.
                ' With a single matrix row the divisor is 0.
                mvarArrComparisonVirulanceFreguenciesSD(k) = Math.Sqrt((mvarArrComparisonVirulanceFreguenciesSD(k) / (lTotalcFilePropertyCount * (lTotalcFilePropertyCount - 1)))).ToString("0.000")
            Next

        End With

    End Sub

End Class
