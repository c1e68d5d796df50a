' Private helper types of the data-entry form: two holder classes that pair a file's properties
' with result arrays, and two enums that pick a data encoding and a dissimilarity measure.
Imports Common
Partial Public Class frmDataEntry
    Inherits Form
    Private Class clsComparisonOfIndividualsData
        Public cFileProperty As clsFileProperty
        ''' <summary>
        ''' Declared as System.Array, so its rank and element type are set only by whatever array
        ''' gets assigned.
        ''' </summary>
        Public arrSimpleMismatch As Array
        Public arrJaccardDissimilarity As Array
        Public arrDiceDissimilarity As Array
    End Class
    Private Class clsComparisonOfDeffData
        Public cFileProperty As clsFileProperty
        Public arrAssociation As Array
        Public arrCorrelation As Array
        Public arrBoth As Array
    End Class
    Private Enum eDataType
        Octal
        HexaDecimal
        BinaryDecimal
        ReverseOctal
    End Enum
    Private Enum eDissimilarity
        SimpleMismatch
        JaccardDissimilarity
        DiceDissimilarity
    End Enum
End Class
