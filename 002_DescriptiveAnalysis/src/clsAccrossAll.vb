''' <summary>
''' A phenotype of the first file that other files share, for the across-all table: its codes,
''' its frequency in each file (slot k for file k), the least of those frequencies, and the number
''' of other files that share it.
''' </summary>
Friend Class clsAccrossAll
    Public PhenoType, Octal, ReverseOctal, HexaDecimal, BinaryDecimal, FreqPhenoType As String
    Public ArrFreqPhenoType() As String
    Public dMin As Double
    Public Count As Integer
End Class
