' Writes a distance-parameters report onto a late-bound worksheet object. It first adds three
' bold, bordered, merged heading rows across columns C to O (rows 1, 3 and 5), then sends the main
' grid to setDataGrid starting at row 7. When a second grid is supplied, a "Standard Error"
' heading and that grid are placed below the first. That placement depends on the row count of the
' first grid's bound table.
Option Strict Off
Option Explicit On

Imports Common
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

Partial Public Class clsExcel


#Region "THIS REGION HAS METHODS RELATED TO PRODUCT ATTRIBUTES"

    Private Enum eDataType
        Octal
        HexaDecimal
        BinaryDecimal
        ReverseOctal
    End Enum

    ''' <summary>
    ''' Exits quietly when the main grid is Nothing. objSheet is used without a check, so callers
    ''' must pass a worksheet even though it is declared optional.
    ''' </summary>
    Public Sub setDistanceParametersBetweenSamples(ByVal arrDataGrid As System.Windows.Forms.DataGrid, Optional ByVal arrDataGridSD As System.Windows.Forms.DataGrid = Nothing, Optional ByVal objSheet As Object = Nothing)
        If IsNothing(arrDataGrid) Then
            Exit Sub
        End If

        ' The variable ends up holding the shared instance from getInstance, whose message keys
        ' (with fallback codes) supply the heading texts.
        oMessages = New clsMessages
        oMessages = clsMessages.getInstance

        Dim intNextValue As Integer

        ' Each heading row repeats the same pattern: merge C:O, set the text and alignment, set
        ' the font, and draw a border.
        objSheet.Range(objSheet.Cells(1, 3), objSheet.Cells(1, 15)).Merge()
        objSheet.Range(objSheet.Cells(1, 3), objSheet.Cells(1, 15)).Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115844", "M115844")
        objSheet.Range(objSheet.Cells(1, 3), objSheet.Cells(1, 15)).HorizontalAlignment = 1
        objSheet.Range(objSheet.Cells(1, 3), objSheet.Cells(1, 15)).Font.Name = "Aerial"
        objSheet.Range(objSheet.Cells(1, 3), objSheet.Cells(1, 15)).Font.Bold = True
        objSheet.Range(objSheet.Cells(1, 3), objSheet.Cells(1, 15)).Font.Size = 10
        objSheet.Range(objSheet.Cells(1, 3), objSheet.Cells(1, 15)).BorderAround(1)

        objSheet.Range(objSheet.Cells(3, 3), objSheet.Cells(3, 15)).Merge()
        objSheet.Range(objSheet.Cells(3, 3), objSheet.Cells(3, 15)).Value = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115825", "M115825")
        objSheet.Range(objSheet.Cells(3, 3), objSheet.Cells(3, 15)).HorizontalAlignment = 1
        objSheet.Range(objSheet.Cells(3, 3), objSheet.Cells(3, 15)).Font.Name = "Aerial"
        objSheet.Range(objSheet.Cells(3, 3), objSheet.Cells(3, 15)).Font.Bold = True
        objSheet.Range(objSheet.Cells(3, 3), objSheet.Cells(3, 15)).Font.Size = 10
        objSheet.Range(objSheet.Cells(3, 3), objSheet.Cells(3, 15)).BorderAround(1)

        objSheet.Range(objSheet.Cells(5, 3), objSheet.Cells(5, 15)).Merge()
        ' Row 5 shows the worksheet's own name.
        objSheet.Range(objSheet.Cells(5, 3), objSheet.Cells(5, 15)).Value = objSheet.Name
        objSheet.Range(objSheet.Cells(5, 3), objSheet.Cells(5, 15)).HorizontalAlignment = 1
        objSheet.Range(objSheet.Cells(5, 3), objSheet.Cells(5, 15)).Font.Name = "Aerial"
        objSheet.Range(objSheet.Cells(5, 3), objSheet.Cells(5, 15)).Font.Bold = True
        objSheet.Range(objSheet.Cells(5, 3), objSheet.Cells(5, 15)).Font.Size = 10
        objSheet.Range(objSheet.Cells(5, 3), objSheet.Cells(5, 15)).BorderAround(1)

        ' Row 7 is where the first grid starts, leaving row 6 blank under the headings.
        intNextValue = 7
        setDataGrid(arrDataGrid, intNextValue, 1, objSheet)
        If Not arrDataGridSD Is Nothing Then
            ' The offset is the first grid's table row count plus 5; for example, 10 rows gives 7
            ' + 10 + 5 = 22.
            intNextValue = intNextValue + arrDataGrid.DataSource.table.rows.count
            intNextValue = intNextValue + 5
            With objSheet
                ' The heading goes two rows above the second grid (row 20 in the example), and
                ' this range spans columns B and C.
                .Range(.Cells(intNextValue - 2, 3), .Cells(intNextValue - 2, 2)).Merge()
                .Range(.Cells(intNextValue - 2, 3), .Cells(intNextValue - 2, 2)).Value = "Standard Error"
                .Range(.Cells(intNextValue - 2, 3), .Cells(intNextValue - 2, 2)).HorizontalAlignment = 1
                .Range(.Cells(intNextValue - 2, 3), .Cells(intNextValue - 2, 2)).Font.Name = "Aerial"
                .Range(.Cells(intNextValue - 2, 3), .Cells(intNextValue - 2, 2)).Font.Bold = True
                .Range(.Cells(intNextValue - 2, 3), .Cells(intNextValue - 2, 2)).Font.Size = 10
                .Range(.Cells(intNextValue - 2, 3), .Cells(intNextValue - 2, 2)).BorderAround(1)
            End With
            ' The second grid starts at the computed row, in the same column argument as the
            ' first.
            setDataGrid(arrDataGridSD, intNextValue, 1, objSheet)
        End If
    End Sub


#End Region

End Class
