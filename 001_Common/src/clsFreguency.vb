' Tallies phenotype strings, one per row, where a '1' marks a set position. The run methods take
' rows from a caller array, or through getArrTemp from the source described by cFileProperty or
' cFilePropertyTo. They strip column delimiters and pass the rows to getFrequency or
' getFrequencyTo. Both count each distinct string in a Hashtable, convert it through clsConvert,
' and insert one clsFreqMatrixOne per string into an array kept ordered by AddAndSort, whose index
' 0 is a blank placeholder. getFrequency also fills the column and average statistics exposed as
' properties, and getFrequencyTo re-sorts by phenotype for Find.
Imports VB = Microsoft.VisualBasic
Imports System.IO
Public Class clsFreguency
#Region "private variables"
    ''' <summary>
    ''' The PhenoType totals become means over distinct phenotypes, each counted once.
    ''' </summary>
    Private mvarVCTotalPhenoType As Single
    Private mvarRVCTotalPhenoType As Single
    Private mvarUTotalPhenoType As Single
    ''' <summary>
    ''' The Individuals totals become means over all rows, so frequent phenotypes weigh more.
    ''' </summary>
    Private mvarVCTotalIndividuals As Single
    Private mvarRVCTotalIndividuals As Single
    Private mvarUTotalIndividuals As Single

    Private mvarFileProperty As clsFileProperty
    Private mvarFilePropertyTo As clsFileProperty
    ''' <summary>
    ''' One slot per character of the first row, holding after getFrequency the share of rows with
    ''' '1' there and its standard error.
    ''' </summary>
    Private mvarVirulenceFregArray() As Double
    Private mvarVirulenceFregSEArray() As Double
#End Region

    ''' <summary>
    ''' This is the array last built by getFrequency, including the blank entry at index 0.
    ''' </summary>
    Public ReadOnly Property arrFrequency() As Array
        Get
            Return marrArrFrequency
        End Get
    End Property

    Public ReadOnly Property UTotalPhenoType() As Single
        Get
            Return mvarUTotalPhenoType
        End Get
    End Property

    Public ReadOnly Property RVCTotalPhenoType() As Single
        Get
            Return mvarRVCTotalPhenoType
        End Get
    End Property

    Public ReadOnly Property VCTotalPhenoType() As Single
        Get
            Return mvarVCTotalPhenoType
        End Get
    End Property

    Public ReadOnly Property UTotalIndividuals() As Single
        Get
            Return mvarUTotalIndividuals
        End Get
    End Property

    Public ReadOnly Property RVCTotalIndividuals() As Single
        Get
            Return mvarRVCTotalIndividuals
        End Get
    End Property

    Public ReadOnly Property VCTotalIndividuals() As Single
        Get
            Return mvarVCTotalIndividuals
        End Get
    End Property

    ''' <summary>
    ''' This refers to the same array getFrequencyTo sorted by frequency, so its RowNumber values
    ''' are the ranks assigned there.
    ''' </summary>
    Public ReadOnly Property arrFrequencySortByFreqPhenoType() As Array
        Get
            Return m_arrFrequencySortByFreqPhenoType
        End Get
    End Property

    Public ReadOnly Property VirulenceFregSEArray() As Array
        Get
            Return mvarVirulenceFregSEArray
        End Get
    End Property

    Public ReadOnly Property VirulenceFregArray() As Array
        Get
            Return mvarVirulenceFregArray
        End Get
    End Property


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
    ''' The caller's array elements are replaced in place with the cleaned text, because an array
    ''' passed ByVal still shares its elements.
    ''' </summary>
    Public Function runFrequency(ByVal arrTemp() As String) As Array
        Dim i As Long
        For i = 0 To arrTemp.Length - 1
            arrTemp(i) = arrTemp(i).Replace(mvarFileProperty.ColumnDelimiter, "").Trim
        Next
        runFrequency = getFrequency(arrTemp)
    End Function

    Public Function runFrequency() As Array
        runFrequency = getFrequency(getArrTemp(mvarFileProperty))
    End Function

    Private Function getArrTemp(ByVal oFileProperty As clsFileProperty) As Array

        Dim i As Long
        Dim sXml As String
        Dim arrTemp() As String
        Dim oCommonFunction As New clsCommonFunction
        With oFileProperty
            ' Text files have every column delimiter removed from the whole text before splitting
            ' into rows, so a row's fields run together.
            If .FileType = "txt" Then
                sXml = ReadFile(.FilePath)
                sXml = sXml.Replace(.ColumnDelimiter, "")
                arrTemp = clsCommonFunction.getTextRows(sXml, .RowDelimiter)
            Else
                sXml = oCommonFunction.getDataCode(oFileProperty)
                arrTemp = Split(sXml, .RowDelimiter)
                For i = 0 To arrTemp.Length - 1
                    ' Each row must contain the column delimiter, or IndexOf gives -1 and
                    ' Substring throws. The part before the first delimiter is dropped, so with
                    ' ',' the row A7,0,1,1 becomes 011.
                    arrTemp(i) = arrTemp(i).Substring(arrTemp(i).IndexOf(.ColumnDelimiter))
                    arrTemp(i) = arrTemp(i).Replace(.ColumnDelimiter, "").Trim
                Next
            End If
        End With
        getArrTemp = arrTemp
    End Function


    Public Function runFrequencyTo() As Array
        runFrequencyTo = getFrequencyTo(getArrTemp(mvarFilePropertyTo))
    End Function
    Public Function runFrequencyTo(ByVal arrTemp() As String) As Array
        Dim i As Long
        For i = 0 To arrTemp.Length - 1
            ' The delimiter removed here comes from cFileProperty, so that property must be set
            ' even when only cFilePropertyTo is used.
            arrTemp(i) = arrTemp(i).Replace(mvarFileProperty.ColumnDelimiter, "").Trim
        Next
        runFrequencyTo = getFrequencyTo(arrTemp)
    End Function

    Private Function getFrequency(ByVal arrTemp() As String) As Array
        Dim orderedNumber As Long = 1
        Dim result() As clsFreqMatrixOne
        Dim oConvert As New clsConvert
        Dim x As Long
        Dim i As Integer
        Dim t As Integer
        Dim j As Integer
        Dim tmpHashVaule As Long
        Dim htInputData As New Hashtable
        Dim hashKey As System.Collections.IDictionaryEnumerator
        Dim gilmour As String = 0
        Dim roelfs As String = 0
        Dim habgood As String = 0
        Dim reverseOctal As String = 0
        Dim freqPhenoType As Double = 0
        Dim vc As Single = 0
        Dim rvc As Single = 0
        Dim u As Single = 0
        Dim sumVC As Single = 0
        Dim sumRVC As Single = 0
        Dim sumU As Single = 0
        Dim oFreqMatrix As clsFreqMatrixOne
        Dim oCommonFunction As New clsCommonFunction
        ' arrTemp needs at least one row, and the column arrays are sized by the first row, so no
        ' row may be longer than the first.
        x = arrTemp.Length  'Rows count

        ReDim mvarVirulenceFregArray(arrTemp(0).Length - 1)
        ReDim mvarVirulenceFregSEArray(arrTemp(0).Length - 1)
        mvarVCTotalPhenoType = 0
        mvarRVCTotalPhenoType = 0
        mvarUTotalPhenoType = 0

        ' Index 0 holds a blank clsFreqMatrixOne that AddAndSort never compares or replaces, so
        ' real entries start at index 1.
        ReDim Preserve result(0)
        oFreqMatrix = New clsFreqMatrixOne
        result(0) = oFreqMatrix
        For i = 0 To x - 1
            ' A Hashtable returns Nothing for an absent key, so the first occurrence adds the key
            ' with count 1 and later ones increment it.
            If htInputData(arrTemp(i)) Is Nothing Then
                htInputData.Add(arrTemp(i), 1)
            Else
                htInputData(arrTemp(i)) += 1
            End If
            'count one for each row
            For t = 0 To arrTemp(i).Length - 1
                If arrTemp(i)(t) = "1"c Then
                    mvarVirulenceFregArray(t) += 1
                    mvarVCTotalIndividuals += 1
                End If
            Next
        Next
        For i = 0 To x - 1
            vc = 0
            rvc = 0
            u = 0
            For t = 0 To arrTemp(i).Length - 1
                If arrTemp(i)(t) = "1"c Then
                    vc += 1
                End If
            Next
            ' For each row, vc counts the '1's, rvc is vc over the row length, and u is 1 minus
            ' twice the smaller of rvc and 1-rvc. For 0001 this gives vc=1, rvc=0.25 and u=0.5. u
            ' is 1 for all-0 or all-1 rows and 0 for half-set rows.
            rvc = vc / arrTemp(i).Length
            u = 1 - 2 * Math.Min(rvc, 1 - rvc)
            sumVC += vc
            sumRVC += rvc
            sumU += u
        Next

        hashKey = htInputData.GetEnumerator
        While hashKey.MoveNext
            tmpHashVaule = hashKey.Value
            With oConvert
                ' clsConvert fills Gilmour, Roelfs and Habgood for this phenotype. They are stored
                ' as Octal, HexaDecimal and BinaryDecimal, and Gilmour also feeds
                ' getReverseOctalCode.
                .fNomenclatureForBinnaryData(hashKey.Key)
                gilmour = .Gilmour
                roelfs = .Roelfs
                habgood = .Habgood
            End With
            reverseOctal = oCommonFunction.getReverseOctalCode(gilmour)

            ' This is the share of all rows with exactly this phenotype. For 3 of 12 rows it is
            ' 0.25, with standard error sqrt(0.25*0.75/12) = 0.125.
            freqPhenoType = tmpHashVaule / x
            vc = 0
            rvc = 0
            u = 0
            For j = 0 To hashKey.Key.Length - 1
                If hashKey.Key.Chars(j) = "1"c Then
                    vc += 1
                    mvarVCTotalPhenoType += 1
                End If
            Next
            rvc = vc / hashKey.Key.Length
            u = 1 - 2 * Math.Min(rvc, 1 - rvc)
            mvarRVCTotalPhenoType += rvc
            mvarUTotalPhenoType += u
            oFreqMatrix = New clsFreqMatrixOne

            With oFreqMatrix
                .PhenoType = hashKey.Key
                .Octal = gilmour
                .HexaDecimal = roelfs
                .BinaryDecimal = habgood
                .ReverseOctal = reverseOctal
                .FreqPhenoType = freqPhenoType
                .SEFreqPhenoType = Math.Sqrt((freqPhenoType * (1 - freqPhenoType)) / x)
                .RowCount = tmpHashVaule
                ' RowNumber records the order in which the Hashtable enumerator yielded the key,
                ' which follows no sort.
                .RowNumber = orderedNumber
                .VC = vc
                .RVC = rvc
                .U = u
            End With
            AddAndSort(oFreqMatrix, result)
            orderedNumber += 1
        End While

        ' Dividing by the number of distinct phenotypes gives unweighted means, and the count is
        ' at least 1 because arrTemp has rows.
        mvarVCTotalPhenoType /= htInputData.Count
        mvarRVCTotalPhenoType /= htInputData.Count
        mvarUTotalPhenoType /= htInputData.Count
        mvarVCTotalIndividuals = sumVC / x
        mvarRVCTotalIndividuals = sumRVC / x
        mvarUTotalIndividuals = sumU / x
        For j = 0 To mvarVirulenceFregArray.Length - 1
            ' Column counts become frequencies here. A column with '1' in 6 of 12 rows gives 0.5
            ' and an error of sqrt(0.25/12), about 0.144.
            mvarVirulenceFregArray(j) /= x
            mvarVirulenceFregSEArray(j) = Math.Sqrt((mvarVirulenceFregArray(j) * (1 - mvarVirulenceFregArray(j))) / x)
        Next
        marrArrFrequency = result
        getFrequency = result

    End Function
    Private m_arrFrequencySortByFreqPhenoType() As clsFreqMatrixOne
    Private marrArrFrequency() As clsFreqMatrixOne

    ''' <summary>
    ''' Counts phenotypes as getFrequency does, but fills only the code, frequency and count fields.
    ''' It returns the entries re-sorted by phenotype string, each carrying its frequency rank in
    ''' RowNumber.
    ''' </summary>
    Public Function getFrequencyTo(ByVal arrTemp() As String) As Array
        Dim orderedNumber As Long = 1
        Dim arrToCodeBinnary() As clsFreqMatrixOne
        Dim arrFrequency() As clsFreqMatrixOne
        Dim oConvert As New clsConvert
        Dim x As Long
        Dim i As Long
        Dim tmpHashVaule As Long
        Dim htInputData As New Hashtable
        Dim hashKey As System.Collections.IDictionaryEnumerator
        Dim gilmour As String = 0
        Dim roelfs As String = 0
        Dim habgood As String = 0
        Dim freqPhenoType As Double = 0

        x = arrTemp.Length  'Rows count
        ReDim Preserve arrFrequency(0)
        ReDim Preserve arrToCodeBinnary(0)
        Dim oFreqMatrix As New clsFreqMatrixOne
        arrFrequency(0) = oFreqMatrix

        For i = 0 To x - 1
            If htInputData(arrTemp(i)) Is Nothing Then
                htInputData.Add(arrTemp(i), 1)
            Else
                htInputData(arrTemp(i)) += 1
            End If
        Next
        hashKey = htInputData.GetEnumerator
        While hashKey.MoveNext
            tmpHashVaule = hashKey.Value

            With oConvert
                .fNomenclatureForBinnaryData(hashKey.Key)
                gilmour = .Gilmour
                roelfs = .Roelfs
                habgood = .Habgood
            End With
            freqPhenoType = tmpHashVaule / x


            oFreqMatrix = New clsFreqMatrixOne
            With oFreqMatrix
                .PhenoType = hashKey.Key
                .Octal = gilmour
                .HexaDecimal = roelfs
                .BinaryDecimal = habgood
                .FreqPhenoType = freqPhenoType
                .RowCount = tmpHashVaule
                .RowNumber = orderedNumber
            End With
            AddAndSort(oFreqMatrix, arrFrequency)
            orderedNumber += 1

        End While
        ' The assignment stores a reference, so the renumbering below also shows through
        ' arrFrequencySortByFreqPhenoType.
        m_arrFrequencySortByFreqPhenoType = (arrFrequency)
        For i = 1 To arrFrequency.Length - 1
            ' RowNumber becomes the rank by descending frequency, with 1 the most frequent.
            ' Starting at 1 keeps the placeholder out of the phenotype array.
            arrFrequency(i).RowNumber = i
            AddAndSortByPhenoType(arrFrequency(i), arrToCodeBinnary)
        Next
        getFrequencyTo = arrToCodeBinnary
    End Function

    ''' <summary>
    ''' Binary insertion into an array kept in descending FreqPhenoType order from index 1. The
    ''' midpoint always lies strictly between min and max, so index 0 is never read. With [blank,
    ''' 0.5, 0.3] and 0.4: mid 1 holds 0.5&gt;=0.4, so min=1; mid 2 holds 0.3, so max=2; 0.4 goes to
    ''' index 2. Ties land after equal values.
    ''' </summary>
    Private Sub AddAndSort(ByVal lMyValue As clsFreqMatrixOne, ByRef arrFrequency() As clsFreqMatrixOne)
        Dim lMyArrayUpper As Integer = arrFrequency.Length - 1
        Dim lMyArrayMax As Integer
        Dim lMyArrayMin As Integer = 0
        Dim c As Integer
        '===========find the index that new item should be insert
        lMyArrayMax = lMyArrayUpper + 1
        Do Until (lMyArrayMax - lMyArrayMin) = 1
            If arrFrequency(Int((lMyArrayMax + lMyArrayMin) / 2)).FreqPhenoType >= lMyValue.FreqPhenoType Then
                lMyArrayMin = Int((lMyArrayMax + lMyArrayMin) / 2)
            Else
                lMyArrayMax = Int((lMyArrayMax + lMyArrayMin) / 2)
            End If
        Loop
        '===========Expand the array and move the items in array that are to the right
        ReDim Preserve arrFrequency(lMyArrayUpper + 1)
        Dim oEmpty As New clsFreqMatrixOne
        arrFrequency(lMyArrayUpper + 1) = oEmpty
        For c = arrFrequency.Length - 1 To lMyArrayMax Step -1
            arrFrequency(c) = arrFrequency(c - 1)
        Next c
        arrFrequency(lMyArrayMax) = lMyValue
    End Sub
    ''' <summary>
    ''' This is the same insertion as AddAndSort, but ascending by PhenoType under VB string
    ''' comparison, with equal phenotypes placed after existing ones. Find depends on this order.
    ''' </summary>
    Private Sub AddAndSortByPhenoType(ByVal lMyValue As clsFreqMatrixOne, ByRef arrFrequency() As clsFreqMatrixOne)
        Dim lMyArrayUpper As Integer = arrFrequency.Length - 1
        Dim lMyArrayMax As Integer
        Dim lMyArrayMin As Integer = 0
        Dim c As Integer
        '===========find the index that new item should be insert
        lMyArrayMax = lMyArrayUpper + 1
        Do Until (lMyArrayMax - lMyArrayMin) = 1
            If arrFrequency(Int((lMyArrayMax + lMyArrayMin) / 2)).PhenoType > lMyValue.PhenoType Then
                lMyArrayMax = Int((lMyArrayMax + lMyArrayMin) / 2)
            Else
                lMyArrayMin = Int((lMyArrayMax + lMyArrayMin) / 2)
            End If
        Loop
        '===========Expand the array and move the items in array that are to the right
        ReDim Preserve arrFrequency(lMyArrayUpper + 1)
        Dim oEmpty As New clsFreqMatrixOne
        arrFrequency(lMyArrayUpper + 1) = oEmpty
        For c = arrFrequency.Length - 1 To lMyArrayMax Step -1
            arrFrequency(c) = arrFrequency(c - 1)
        Next c
        arrFrequency(lMyArrayMax) = lMyValue
    End Sub
    ''' <summary>
    ''' Binary search by PhenoType over indexes 1 to the end. It returns the index, or 0 when
    ''' absent, which the placeholder at 0 keeps unambiguous. For [blank, 00, 01, 10, 11] and 10:
    ''' mid 2 holds 01, so min=2; mid 3 matches and 3 is returned.
    ''' </summary>
    Public Function Find(ByVal lMyValue As String, ByVal MyArray() As clsFreqMatrixOne) As Integer
        ' An empty string returns 0 without a search.
        If Len(lMyValue) > 0 Then
            Dim lMyArrayMax As Integer
            Dim lMyArrayMin As Integer = 1
            lMyArrayMax = MyArray.Length - 1

            ' Do while the middle item isn't the wanted value and
            '      lMyArrayMin isn't to the immediate left of lMyArrayMax
            Do While (MyArray(Int((lMyArrayMax + lMyArrayMin) / 2)).PhenoType <> lMyValue) And (lMyArrayMax - lMyArrayMin > 1)
                If MyArray(Int((lMyArrayMax + lMyArrayMin) / 2)).PhenoType > lMyValue Then
                    lMyArrayMax = Int((lMyArrayMax + lMyArrayMin) / 2)
                Else
                    lMyArrayMin = Int((lMyArrayMax + lMyArrayMin) / 2)
                End If
            Loop
            If MyArray(Int((lMyArrayMax + lMyArrayMin) / 2)).PhenoType = lMyValue Then
                Return Int((lMyArrayMax + lMyArrayMin) / 2)
            ElseIf MyArray(lMyArrayMax).PhenoType = lMyValue Then
                Return lMyArrayMax
            Else
                Return 0
            End If
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Deleting first stops OpenOrCreate from leaving bytes of a longer old file after the new
    ''' text.
    ''' </summary>
    Public Sub WriteFile(ByVal sFilePath As String, ByVal s As String)

        If File.Exists(sFilePath) Then
            File.Delete(sFilePath)
        End If

        ' Create a file to write to.
        Dim SW As StreamWriter
        Dim FS As New FileStream(sFilePath, FileMode.OpenOrCreate, FileAccess.Write, FileShare.ReadWrite)
        SW = New StreamWriter(FS)
        SW.Write(s)
        SW.Close()
        FS.Close()
    End Sub

    Public Sub WriteAppend(ByVal sFilePath As String, ByVal s As String)
        Dim SW As StreamWriter
        Dim FS As New FileStream(sFilePath, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
        SW = New StreamWriter(FS)
        SW.Write(s)
        SW.Close()
        FS.Close()
    End Sub

    ''' <summary>
    ''' This method catches nothing, so a missing file throws to the caller.
    ''' </summary>
    Public Function ReadFile(ByVal sFilePath As String) As String
        Dim SR As StreamReader
        Dim FS As FileStream
        Dim s As String = ""
        FS = New FileStream(sFilePath, FileMode.Open, FileAccess.Read, FileShare.Read)
        SR = New StreamReader(FS)
        s = SR.ReadToEnd()
        SR.Close()
        FS.Close()
        ReadFile = s
    End Function
End Class

''' <summary>
''' One table row: a phenotype string with its code forms, count, frequency and standard error, plus
''' the vc, rvc and u figures that getFrequency sets.
''' </summary>
Public Class clsFreqMatrixOne
    Private mvarRowNumber As Long
    Private mvarRowCount As Long
    Private mvarPhenoType As String
    Private mvarOctal As String
    Private mvarHexaDecimal As String
    Private mvarBinaryDecimal As String
    Private mvarReverseOctal As String
    Private mvarFreqPhenoType As Double
    Private mvarVC As Single
    Private mvarRVC As Single
    Private mvarU As Double
    Private mvarSdU As Single
    Private mvarSdVC As Single
    Private mvarSdRVC As Single
    Private mvarRVCAverege As Single
    Private mvarSdFreqPhenoType As Double
    Private mvarSEFreqPhenoType As Single
    Private mvarSEVirulenceFreq As Double

    Public Property SEVirulenceFreq() As Single
        Get
            Return mvarSEVirulenceFreq
        End Get
        Set(ByVal Value As Single)
            mvarSEVirulenceFreq = Value
        End Set
    End Property
    Public Property SEFreqPhenoType() As Single
        Get
            Return mvarSEFreqPhenoType
        End Get
        Set(ByVal Value As Single)
            mvarSEFreqPhenoType = Value
        End Set
    End Property
    Public Property RVCAverege() As Long
        Get
            Return mvarRVCAverege
        End Get
        Set(ByVal Value As Long)
            mvarRVCAverege = Value
        End Set
    End Property

    Public Property RowCount() As Long
        Get
            Return mvarRowCount
        End Get
        Set(ByVal Value As Long)
            mvarRowCount = Value
        End Set
    End Property

    Public Property FreqPhenoType() As Double
        Get
            Return mvarFreqPhenoType
        End Get
        Set(ByVal Value As Double)
            mvarFreqPhenoType = Value
        End Set
    End Property

    Public Property BinaryDecimal() As String
        Get
            Return mvarBinaryDecimal
        End Get
        Set(ByVal Value As String)
            mvarBinaryDecimal = Value
        End Set
    End Property

    Public Property HexaDecimal() As String
        Get
            Return mvarHexaDecimal
        End Get
        Set(ByVal Value As String)
            mvarHexaDecimal = Value
        End Set
    End Property

    Public Property Octal() As String
        Get
            Return mvarOctal
        End Get
        Set(ByVal Value As String)
            mvarOctal = Value
        End Set
    End Property

    Public Property ReverseOctal() As String
        Get
            Return mvarReverseOctal
        End Get
        Set(ByVal Value As String)
            mvarReverseOctal = Value
        End Set
    End Property


    Public Property PhenoType() As String
        Get
            Return mvarPhenoType
        End Get
        Set(ByVal Value As String)
            mvarPhenoType = Value
        End Set
    End Property

    Public Property RowNumber() As Long
        Get
            Return mvarRowNumber
        End Get
        Set(ByVal Value As Long)
            mvarRowNumber = Value
        End Set
    End Property

    Public Property VC() As Single
        Get
            Return mvarVC
        End Get
        Set(ByVal Value As Single)
            mvarVC = Value
        End Set
    End Property

    Public Property RVC() As Single
        Get
            Return mvarRVC
        End Get
        Set(ByVal Value As Single)
            mvarRVC = Value
        End Set
    End Property
    Public Property U() As Double
        Get
            Return mvarU
        End Get
        Set(ByVal Value As Double)
            mvarU = Value
        End Set
    End Property
    Public Property SdU() As Single
        Get
            Return mvarSdU
        End Get
        Set(ByVal Value As Single)
            mvarSdU = Value
        End Set
    End Property
    Public Property SdVC() As Single
        Get
            Return mvarSdVC
        End Get
        Set(ByVal Value As Single)
            mvarSdVC = Value
        End Set
    End Property

    Public Property SdRVC() As Single
        Get
            Return mvarSdRVC
        End Get
        Set(ByVal Value As Single)
            mvarSdRVC = Value
        End Set
    End Property
    Public Property SdFreqPhenoType() As Double
        Get
            Return mvarSdFreqPhenoType
        End Get
        Set(ByVal Value As Double)
            mvarSdFreqPhenoType = Value
        End Set
    End Property
End Class
