''' <summary>
''' Converts between digit strings and binary-style strings, and derives three codes from one bit
''' sequence, all in the radix held by Base, which is 2 unless changed. sBin renders an integer in
''' that radix and iBin reads a digit string back; the other methods are built on these two.
''' fNomenclatureForBinnaryData fills Gilmour, Roelfs and Habgood, which keep their values until the
''' next call. SetValue4 and GetValue4 map between the letters B to T and the values 0 to 15.
''' </summary>
Public Class clsConvert
    Private sGilmour As String
    Private sRoelfs As String
    Private sHabgood As String
    Private sOctalReverse As String
    Private iBase As Long = 2
    Public Property Base() As Integer
        Get
            Base = iBase
        End Get
        Set(ByVal value As Integer)
            iBase = value
        End Set
    End Property
    Public Property Habgood() As String
        Get
            Return sHabgood
        End Get
        Set(ByVal value As String)
            sHabgood = value
        End Set
    End Property
    Public Property Roelfs() As String
        Get
            Return sRoelfs
        End Get
        Set(ByVal value As String)
            sRoelfs = value
        End Set
    End Property
    Public Property OctalReverse() As String
        Get
            Return sOctalReverse
        End Get
        Set(ByVal value As String)
            sOctalReverse = value
        End Set
    End Property
    Public Property Gilmour() As String
        Get
            Return sGilmour
        End Get
        Set(ByVal value As String)
            sGilmour = value
        End Set
    End Property

    Public Function getOctal(ByVal sOctal As String) As String
        Dim i As Integer
        Dim functionReturnValue As String = ""
        If sOctal.Trim.Length > 0 Then
            For i = 0 To sOctal.Length - 1
                ' Each character must be a decimal digit or CInt throws. In base 2, "57" gives
                ' "101" and "111", so the result is "101111".
                functionReturnValue = functionReturnValue & (Right("000" & sBin(CInt(sOctal.Substring(i, 1))), 3))
            Next
        Else
            functionReturnValue = "0"
        End If
        Return functionReturnValue
    End Function

    Public Function getHexaDecimal(ByVal sOctal As String) As String
        Dim i As Integer
        Dim functionReturnValue As String = ""
        For i = 0 To sOctal.Length - 1
            ' "CT" maps to 1 and 15, giving "0001" & "1111" = "00011111"; a letter outside the
            ' table gives "0000".
            functionReturnValue = functionReturnValue & SetValue4(sOctal.Substring(i, 1))
        Next
        Return functionReturnValue
    End Function

    Public Function getDecimal(ByVal sOctal As String, ByVal iMaxLength As Integer) As String
        Dim functionReturnValue As String = ""
        Dim sFormat As String = ""
        sFormat = Space(iMaxLength)
        sFormat = sFormat.Replace(" ", "0")
        ' The whole string is read as one number: "5" with length 4 gives "0101". A value with
        ' more than iMaxLength digits keeps only its last iMaxLength.
        functionReturnValue = Right(sFormat & sBin(CInt(sOctal)), iMaxLength)
        Return functionReturnValue
    End Function

    Public Sub fNomenclatureForBinnaryData(ByVal aLine As System.Array, ByVal index As Long)
        Dim i As Long
        ' For a zero-based array, j is both the last column index and the number of bits read from
        ' columns 1 to j; column 0 is not read.
        Dim j As Long = aLine.GetLength(1) - 1
        Dim sString As String
        Dim sHab As String
        Dim sGil As String
        Dim sRoel As String
        Dim sHabResult As String
        Dim sRoelResult As String
        sString = ""
        sGil = ""
        sRoel = ""
        sHabResult = ""
        sHab = ""
        sRoelResult = ""

        For i = 1 To j
            sString = sString & aLine(index, i).ToString
            sGil = sGil & aLine(index, i).ToString
            ' In base 2, bits 101100 form the groups 5 and 4, so sHab is "54".
            If i Mod 3 = 0 Then
                sHab = sHab & iBin(sGil)
                sGil = ""
            End If
            sRoel = sRoel & aLine(index, i).ToString
            ' The group 1011 is 11, which maps to "P".
            If i Mod 4 = 0 Then
                sRoelResult = sRoelResult & GetValue4(iBin(sRoel))
                sRoel = ""
            End If
        Next

        ' The 64-digit cap keeps a base-2 value within ULong; longer input leaves Habgood empty.
        ' For 101100, Habgood is "44".
        If sString.Length <= 64 Then
            sHabResult = sHabResult & iBin(sString)
        End If
        ' A code is set only when the length is an exact multiple of its group size; otherwise it
        ' is set to empty.
        If j Mod 3 = 0 Then sGilmour = sHab Else sGilmour = ""
        If j Mod 4 = 0 Then sRoelfs = sRoelResult Else sRoelfs = ""
        sHabgood = sHabResult
    End Sub
    ''' <summary>
    ''' Same derivation as the array overload, but it reads the characters of aLine instead of an
    ''' array row.
    ''' </summary>
    Public Sub fNomenclatureForBinnaryData(ByVal aLine As String)
        Dim i As Long
        Dim j As Long = aLine.Length
        Dim sString As String
        Dim sHab As String
        Dim sGil As String
        Dim sRoel As String
        Dim sHabResult As String
        Dim sRoelResult As String
        sString = ""
        sGil = ""
        sRoel = ""
        sHabResult = ""
        sHab = ""
        sRoelResult = ""

        For i = 1 To j
            sString = sString & aLine.Substring(i - 1, 1).ToString
            sGil = sGil & aLine.Substring(i - 1, 1).ToString
            If i Mod 3 = 0 Then
                sHab = sHab & iBin(sGil)
                sGil = ""
            End If
            sRoel = sRoel & aLine.Substring(i - 1, 1).ToString
            If i Mod 4 = 0 Then
                sRoelResult = sRoelResult & GetValue4(iBin(sRoel))
                sRoel = ""
            End If
        Next

        If sString.Length <= 64 Then
            sHabResult = sHabResult & iBin(sString)
        End If
        If j Mod 3 = 0 Then sGilmour = sHab Else sGilmour = ""
        If j Mod 4 = 0 Then sRoelfs = sRoelResult Else sRoelfs = ""
        sHabgood = sHabResult
    End Sub

    Private Function iBin(ByVal Source As String) As ULong
        Dim iResult As ULong
        Dim i As Integer
        For i = 1 To Len(Source)
            ' Horner's rule: "101" in base 2 goes 0, 1, 2, 5. Every non-"0" character adds 1, so
            ' digits above 1 do not count at their own value.
            iResult = iResult * CULng(iBase)
            If Mid(Source, i, 1) <> "0" Then
                iResult += 1UL
            End If
        Next
        Return iResult
    End Function

    Public Function sBin(ByVal Source As Integer) As String
        Dim sResult As String = ""
        Dim l As Integer
        If Source < 0 Then
            ' Negative input is mapped into 16 bits with the top bit set: -1 becomes 32767 Or
            ' 32768 = 65535, which is sixteen ones in base 2.
            l = (Source And &H7FFF&) Or &H8000&
        Else
            l = Source
        End If
        While l > 0
            sResult = Chr(l Mod iBase + &H30) & sResult
            l = l \ iBase
        End While
        If sResult = "" Then Return "0" Else Return sResult
    End Function

    Private Function SetValue4(ByVal sValue As String) As String
        Dim iValue As Integer

        Select Case sValue.ToUpper
            Case "B" : iValue = 0
            Case "C" : iValue = 1
            Case "D" : iValue = 2
            Case "F" : iValue = 3
            Case "G" : iValue = 4
            Case "H" : iValue = 5
            Case "J" : iValue = 6
            Case "K" : iValue = 7
            Case "L" : iValue = 8
            Case "M" : iValue = 9
            Case "N" : iValue = 10
            Case "P" : iValue = 11
            Case "Q" : iValue = 12
            Case "R" : iValue = 13
            Case "S" : iValue = 14
            Case "T" : iValue = 15
        End Select
        Return Right("0000" & sBin(iValue), 4)
    End Function
    Private Function GetValue4(ByVal iValue As Integer) As String
        Dim s As String = ""
        Select Case iValue
            Case 0 : s = "B"
            Case 1 : s = "C"
            Case 2 : s = "D"
            Case 3 : s = "F"
            Case 4 : s = "G"
            Case 5 : s = "H"
            Case 6 : s = "J"
            Case 7 : s = "K"
            Case 8 : s = "L"
            Case 9 : s = "M"
            Case 10 : s = "N"
            Case 11 : s = "P"
            Case 12 : s = "Q"
            Case 13 : s = "R"
            Case 14 : s = "S"
            Case 15 : s = "T"

        End Select
        ' Values outside 0 to 15 return an empty string; this can happen for four-digit groups
        ' when Base is above 2.
        Return s
    End Function

End Class
