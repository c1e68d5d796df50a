' Computes pairwise dissimilarities between strings of '1' and '0' characters under the simple
' mismatch, Jaccard or Dice rule. Input arrives as a string array, as rows read from a
' clsFileProperty through getTempArray, or as two clsFreqMatrixOne arrays compared by PhenoType.
' Each public wrapper hands its input to one of the two getDissimilarity overloads with an
' eDissimilarity code. Every call replaces the shared mvarDissimilarityArray and mvarXml, which
' DissimilarityArray and xml expose afterwards. getVirulenceComplexity overwrites that same matrix
' with a per-row table, and MakeDump writes whatever matrix is current to DumpPath.
Option Strict On
Imports System
Imports System.Text
Imports Common.cIOFiles

Public Class clsDissimilarity
    Public Sub New(ByVal PathDumpFile As String)
        mvarPathDumpFile = PathDumpFile
    End Sub


#Region "Dissimilarity is square sysimetric matrix"

    ''' <summary>
    ''' When True the single-array overload fills both triangles; otherwise only cells with row
    ''' &gt;= column are set and the rest stay Nothing.
    ''' </summary>
    Private mvarSquare As Boolean = False

    Public Property Square() As Boolean
        Get
            Return mvarSquare
        End Get
        Set(ByVal value As Boolean)
            mvarSquare = value
        End Set
    End Property

#End Region

#Region " PROPERTY "

    Private mvarXml As String
    ''' <summary>
    ''' Text of the last computed matrix: values each followed by ';', between an opening and a
    ''' closing tag line that name the measure.
    ''' </summary>
    Public ReadOnly Property xml() As String
        Get
            Return mvarXml
        End Get
    End Property

    Private mvarDissimilarityArray(,) As String
    ''' <summary>
    ''' Returns the stored array reference, so changes through it alter the stored matrix.
    ''' </summary>
    Public ReadOnly Property DissimilarityArray() As Array
        Get
            Return mvarDissimilarityArray
        End Get
    End Property
    Private mvarDump As Boolean

    Private mvarPathDumpFile As String
    Public Property DumpPath() As String
        Get
            Return mvarPathDumpFile
        End Get
        Set(ByVal Value As String)
            mvarPathDumpFile = Value
        End Set
    End Property

    ''' <summary>
    ''' For FileType 'txt' the whole file is read and every column delimiter is removed before
    ''' getTextRows splits rows, so all columns stay joined. Otherwise each getDataCode row loses
    ''' the text before its first delimiter, then every delimiter and outer spaces; a row without a
    ''' delimiter makes Substring(-1) throw.
    ''' </summary>
    Public Function getTempArray(ByVal fileProperty As clsFileProperty) As Array
        Dim lRow As Long
        Dim sTemp As String
        Dim ArrTemp() As String

        Dim cCommonFunction As New clsCommonFunction
        With fileProperty

            If .FileType = "txt" Then
                Dim cIOFiles As New cIOFiles.clsIOFiles(.FilePath)
                cIOFiles.ReadFile()
                sTemp = cIOFiles.Xml
                sTemp = sTemp.Replace(.ColumnDelimiter, "")
                ArrTemp = clsCommonFunction.getTextRows(sTemp, .RowDelimiter)
            Else
                sTemp = cCommonFunction.getDataCode(fileProperty)

                ArrTemp = Split(sTemp, .RowDelimiter)
                For lRow = 0 To ArrTemp.Length - 1
                    ArrTemp(CInt(lRow)) = ArrTemp(CInt(lRow)).Substring(ArrTemp(CInt(lRow)).IndexOf(.ColumnDelimiter))
                    ArrTemp(CInt(lRow)) = ArrTemp(CInt(lRow)).Replace(.ColumnDelimiter, "").Trim
                Next
            End If
        End With

        Return ArrTemp

    End Function


#End Region


#Region " SimpleMismatch "

    ''' <summary>
    ''' Wrappers return getDissimilarity's Boolean; the values themselves are read from xml and
    ''' DissimilarityArray.
    ''' </summary>
    Public Function SimpleMismatch(ByVal arrTemp As String()) As Boolean
        With Me
            Return .getDissimilarity(arrTemp, CInt(eDissimilarity.SimpleMismatch))
        End With
    End Function

    Public Function SimpleMismatch(ByVal fileProperty As clsFileProperty) As Boolean
        Dim arrTemp As String()
        arrTemp = CType(getTempArray(fileProperty), String())
        With Me
            Return .getDissimilarity(arrTemp, CInt(eDissimilarity.SimpleMismatch))
        End With
    End Function

    Public Function SimpleMismatch(ByVal arrFrequency As clsFreqMatrixOne(), ByVal arrFrequencyTo As clsFreqMatrixOne()) As Boolean
        With Me
            Return .getDissimilarity(arrFrequency, arrFrequencyTo, CInt(eDissimilarity.SimpleMismatch))
        End With
    End Function

#End Region


#Region " JaccardDissimilarity "

    Public Function JaccardDissimilarity(ByVal arrTemp As String()) As Boolean
        With Me
            Return .getDissimilarity(arrTemp, CInt(eDissimilarity.JaccardDissimilarity))
        End With
    End Function

    Public Function JaccardDissimilarity(ByVal fileProperty As clsFileProperty) As Boolean
        Dim arrTemp() As String = CType(getTempArray(fileProperty), String())
        With Me
            Return .getDissimilarity(arrTemp, CInt(eDissimilarity.JaccardDissimilarity))
        End With
    End Function

    Public Function JaccardDissimilarity(ByVal arrFrequency As clsFreqMatrixOne(), ByVal arrFrequencyTo As clsFreqMatrixOne()) As Boolean
        With Me
            Return .getDissimilarity(arrFrequency, arrFrequencyTo, CInt(eDissimilarity.JaccardDissimilarity))
        End With
    End Function

#End Region


#Region " DiceDissimilarity "

    Public Function DiceDissimilarity(ByVal arrTemp As String()) As Boolean
        With Me
            Return .getDissimilarity(arrTemp, CInt(eDissimilarity.DiceDissimilarity))
        End With
    End Function

    Public Function DiceDissimilarity(ByVal fileProperty As clsFileProperty) As Boolean
        Dim arrTemp As String() = CType(getTempArray(fileProperty), String())
        With Me
            Return .getDissimilarity(arrTemp, CInt(eDissimilarity.DiceDissimilarity))
        End With
    End Function

    Public Function DiceDissimilarity(ByVal arrFrequency As clsFreqMatrixOne(), ByVal arrFrequencyTo As clsFreqMatrixOne()) As Boolean
        With Me
            Return getDissimilarity(arrFrequency, arrFrequencyTo, CInt(eDissimilarity.DiceDissimilarity))
        End With
    End Function

#End Region

    ''' <summary>
    ''' Builds an n×4 table, one row per file line: index, count of '1' characters, that count over
    ''' row length minus one, and 1 - 2 × min(ratio, 1 - ratio). Example: '10110' has 3 ones and
    ''' ratio 0.75, so column 3 is 0.5; ratios 0 or 1 give 1, and 0.5 gives 0.
    ''' </summary>
    Public Function getVirulenceComplexity(ByVal fileProperty As clsFileProperty) As Array

        Dim i, j, l As Long
        Dim dRatio As Double
        Dim sTemp As String
        Dim arrTemp() As String

        Dim cIOFiles As New cIOFiles.clsIOFiles(fileProperty.FilePath)
        cIOFiles.ReadFile()
        sTemp = cIOFiles.Xml
        sTemp = sTemp.Replace(fileProperty.ColumnDelimiter, "")
        arrTemp = Split(sTemp, fileProperty.RowDelimiter)


        ReDim mvarDissimilarityArray(arrTemp.GetLength(0) - 1, 3)
        For i = 0 To arrTemp.GetLength(0) - 1
            l = 0
            For j = 0 To arrTemp(CInt(i)).Length - 1
                If arrTemp(CInt(i))(CInt(j)) = "1"c Then
                    l += 1
                End If
            Next
            mvarDissimilarityArray(CInt(i), 0) = CStr(i)
            mvarDissimilarityArray(CInt(i), 1) = CStr(l)
            ' '/' here is floating division, so a one-character row gives Infinity or NaN rather
            ' than an exception.
            dRatio = l / (arrTemp(CInt(i)).Length - 1)
            mvarDissimilarityArray(CInt(i), 2) = CStr(dRatio)
            mvarDissimilarityArray(CInt(i), 3) = CStr(1 - 2 * Math.Min(dRatio, 1 - dRatio))
        Next

        Return mvarDissimilarityArray
    End Function
#Region " getDissimilarity "

    Private Enum eDissimilarity
        SimpleMismatch
        JaccardDissimilarity
        DiceDissimilarity
    End Enum

    ''' <summary>
    ''' Compares every arrFrequency entry with every arrFrequencyTo entry, both starting at index 1.
    ''' The first pair with unequal PhenoType lengths returns False, leaving the matrix partly
    ''' filled and mvarXml from the previous call.
    ''' </summary>
    Private Function getDissimilarity(ByVal arrFrequency As clsFreqMatrixOne(), ByVal arrFrequencyTo As clsFreqMatrixOne(), ByVal iDissimilarityType As Integer) As Boolean

        Dim i, j, k As Long
        Dim l01, l10, l1, l0, lK As Long
        Dim sTemp As New StringBuilder
        l01 = 0
        l10 = 0
        l1 = 0
        l0 = 0
        lK = 0
        Dim dissimilarity As Single = 0
        ReDim mvarDissimilarityArray(CInt(arrFrequency.GetLength(0) - 1), CInt(arrFrequencyTo.GetLength(0) - 1))

        Select Case iDissimilarityType
            Case CInt(eDissimilarity.SimpleMismatch)
                sTemp.Append("<SIMPLEMISMATCH>").Append(ControlChars.CrLf)
            Case CInt(eDissimilarity.JaccardDissimilarity)
                sTemp.Append("<JACCATDDISSIMILARITY>").Append(ControlChars.CrLf)
            Case CInt(eDissimilarity.DiceDissimilarity)
                sTemp.Append("<DICEDISSIMILARITY>").Append(ControlChars.CrLf)
        End Select

        ' Row i is stored at i - 1 and column j at j - 1, so the last row and column stay Nothing.
        For i = 1 To arrFrequency.GetLength(0) - 1
            For j = 1 To arrFrequencyTo.GetLength(0) - 1

                If arrFrequency(CInt(i)).PhenoType.Length = arrFrequencyTo(CInt(j)).PhenoType.Length Then
                    For k = 0 To arrFrequency(CInt(i)).PhenoType.Length - 1
                        ' l1 counts positions where both are '1', l01 first '1' and second '0',
                        ' l10 the reverse, and l0 both '0'; any other character counts nowhere.
                        If arrFrequency(CInt(i)).PhenoType(CInt(k)) = "1"c And arrFrequencyTo(CInt(j)).PhenoType(CInt(k)) = "1"c Then
                            l1 = l1 + 1
                        End If
                        If arrFrequency(CInt(i)).PhenoType(CInt(k)) = "1"c And arrFrequencyTo(CInt(j)).PhenoType(CInt(k)) = "0"c Then
                            l01 = l01 + 1
                        End If
                        If arrFrequency(CInt(i)).PhenoType(CInt(k)) = "0"c And arrFrequencyTo(CInt(j)).PhenoType(CInt(k)) = "1"c Then
                            l10 = l10 + 1
                        End If
                        If arrFrequency(CInt(i)).PhenoType(CInt(k)) = "0"c And arrFrequencyTo(CInt(j)).PhenoType(CInt(k)) = "0"c Then
                            l0 = l0 + 1
                        End If
                    Next

                    Select Case iDissimilarityType
                        Case CInt(eDissimilarity.SimpleMismatch)
                            ' Equals the pair's own length, since any length mismatch has already
                            ' returned False.
                            lK = arrFrequencyTo(1).PhenoType.Length
                        Case CInt(eDissimilarity.JaccardDissimilarity)
                            lK = l1 + l01 + l10
                        Case CInt(eDissimilarity.DiceDissimilarity)
                            lK = 2 * l1 + l01 + l10
                    End Select


                    ' '/' on Long is floating division, so the 0/0 that IIf still evaluates when
                    ' lK is 0 yields NaN without throwing, and the 0 branch is returned.
                    dissimilarity = CSng(IIf(lK = 0, 0, (l01 + l10) / lK))
                    mvarDissimilarityArray(CInt(i - 1), CInt(j - 1)) = CStr(dissimilarity)
                    sTemp.Append(mvarDissimilarityArray(CInt(i - 1), CInt(j - 1))).Append(";")
                Else
                    Return False
                End If

                l01 = 0
                l10 = 0
                l1 = 0
                l0 = 0
            Next
            ' One text line per compared arrFrequency entry.
            sTemp.Append(ControlChars.CrLf)
        Next


        Select Case iDissimilarityType
            Case CInt(eDissimilarity.SimpleMismatch)
                sTemp.Append("</SIMPLEMISMATCH>").Append(ControlChars.CrLf)
            Case CInt(eDissimilarity.JaccardDissimilarity)
                sTemp.Append("</JACCATDDISSIMILARITY>").Append(ControlChars.CrLf)
            Case CInt(eDissimilarity.DiceDissimilarity)
                sTemp.Append("</DICEDISSIMILARITY>").Append(ControlChars.CrLf)
        End Select
        mvarXml = sTemp.ToString


        Return True

    End Function

    ''' <summary>
    ''' Compares each row with itself and every later row. Example: '1100' against '1010' gives l1 =
    ''' 1, l01 = 1 and l10 = 1, so simple mismatch gives 2/4 = 0.5, Jaccard 2/3 ≈ 0.667 and Dice 2/4
    ''' = 0.5.
    ''' </summary>
    Private Function getDissimilarity(ByVal mvarBaseArray As String(), ByVal iDissimilarityType As Integer) As Boolean

        Dim i, j, k As Long
        Dim l01, l10, l1, l0, lK As Long
        Dim sTemp As New StringBuilder
        l01 = 0
        l10 = 0
        l1 = 0
        l0 = 0
        lK = 0
        Dim dissimilarity As Single = 0
        ReDim mvarDissimilarityArray(CInt(mvarBaseArray.GetLength(0) - 1), CInt(mvarBaseArray.GetLength(0) - 1))
        Select Case iDissimilarityType
            Case CInt(eDissimilarity.SimpleMismatch)
                sTemp.Append("<SIMPLEMISMATCH>").Append(ControlChars.CrLf)
            Case CInt(eDissimilarity.JaccardDissimilarity)
                sTemp.Append("<JACCATDDISSIMILARITY>").Append(ControlChars.CrLf)
            Case CInt(eDissimilarity.DiceDissimilarity)
                sTemp.Append("<DICEDISSIMILARITY>").Append(ControlChars.CrLf)
        End Select

        For i = 0 To mvarBaseArray.GetLength(0) - 1
            For j = i To mvarBaseArray.GetLength(0) - 1
                ' The loop follows row i's length: a shorter row j throws
                ' IndexOutOfRangeException, and extra characters in a longer row j are ignored.
                For k = 0 To mvarBaseArray(CInt(i)).Length - 1
                    If mvarBaseArray(CInt(i))(CInt(k)) = "1"c And mvarBaseArray(CInt(j))(CInt(k)) = "1"c Then
                        l1 = l1 + 1
                    End If
                    If mvarBaseArray(CInt(i))(CInt(k)) = "1"c And mvarBaseArray(CInt(j))(CInt(k)) = "0"c Then
                        l01 = l01 + 1
                    End If
                    If mvarBaseArray(CInt(i))(CInt(k)) = "0"c And mvarBaseArray(CInt(j))(CInt(k)) = "1"c Then
                        l10 = l10 + 1
                    End If
                    If mvarBaseArray(CInt(i))(CInt(k)) = "0"c And mvarBaseArray(CInt(j))(CInt(k)) = "0"c Then
                        l0 = l0 + 1
                    End If
                Next

                Select Case iDissimilarityType
                    Case CInt(eDissimilarity.SimpleMismatch)
                        ' Simple mismatch divides by the first row's length for every pair.
                        lK = mvarBaseArray(0).Length
                    Case CInt(eDissimilarity.JaccardDissimilarity)
                        lK = l1 + l01 + l10
                    Case CInt(eDissimilarity.DiceDissimilarity)
                        lK = 2 * l1 + l01 + l10
                End Select


                dissimilarity = CSng(IIf(lK = 0, 0, (l01 + l10) / lK))
                ' Since j starts at i, this cell is on or below the diagonal.
                mvarDissimilarityArray(CInt(j), CInt(i)) = CStr(dissimilarity)
                If mvarSquare = True Then
                    mvarDissimilarityArray(CInt(i), CInt(j)) = CStr(dissimilarity)
                End If
                ' No line breaks between rows here, so the values sit on one line, column by
                ' column: (0,0), (1,0), ..., then (1,1), (2,1), ...
                sTemp.Append(mvarDissimilarityArray(CInt(j), CInt(i))).Append(";")
                l01 = 0
                l10 = 0
                l1 = 0
                l0 = 0
            Next
        Next


        Select Case iDissimilarityType
            Case CInt(eDissimilarity.SimpleMismatch)
                sTemp.Append("</SIMPLEMISMATCH>").Append(ControlChars.CrLf)
            Case CInt(eDissimilarity.JaccardDissimilarity)
                sTemp.Append("</JACCATDDISSIMILARITY>").Append(ControlChars.CrLf)
            Case CInt(eDissimilarity.DiceDissimilarity)
                sTemp.Append("</DICEDISSIMILARITY>").Append(ControlChars.CrLf)
        End Select
        mvarXml = sTemp.ToString

        Return True

    End Function

#End Region

    ''' <summary>
    ''' Writes the current matrix one line per row, each cell followed by ';'; a Nothing cell
    ''' becomes a bare ';'.
    ''' </summary>
    Private Sub MakeDump()

        Dim i, j As Long
        Dim sTemp As New StringBuilder
        Dim sLineTemp As String = ""
        For i = 0 To mvarDissimilarityArray.GetLength(0) - 1
            For j = 0 To mvarDissimilarityArray.GetLength(1) - 1
                sLineTemp = CStr(mvarDissimilarityArray(CInt(i), CInt(j))) & ";"
                sTemp.Append(sLineTemp.ToString)
            Next
            sTemp.Append(ControlChars.CrLf)
        Next
        Dim cfn As New cIOFiles.clsIOFiles(mvarPathDumpFile)
        cfn.Xml = sTemp.ToString
        cfn.WriteFile()

    End Sub

End Class
