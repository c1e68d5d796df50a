' Looks up one of the form's DataGrid controls by a measure name and fills a grid from comma- and
' line-delimited text. Each measure name has a matching name with an "SD" suffix that selects a
' separate grid. A grid returned by getDataGridControl can be passed straight to
' setDataGridValues.
Option Explicit On 
Option Strict On

Imports System.Windows.Forms


Partial Public Class frmGroupBuilder
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Maps a measure name to its grid by exact string match.
  ''' </summary>
  Private Function getDataGridControl(ByVal name As String) As DataGrid
    Select Case name
      Case "Nei1972"
        Return DataGridNei1972
      Case "Nei1972SD"
        Return DataGridNei1972SD
      Case "Nei1973"
        Return DataGridNei1973
      Case "Nei1973SD"
        Return DataGridNei1973SD
      Case "ObdefenGstDUSimple"
        Return DataGridObdefenGstDUSimple
      Case "ObdefenGstDUSimpleSD"
        Return DataGridObdefenGstDUSimpleSD
      Case "ObdefenGstDUJaccard"
        Return DataGridObdefenGstDUJaccard
      Case "ObdefenGstDUJaccardSD"
        Return DataGridObdefenGstDUJaccardSD
      Case "ObdefenGstDUDice"
        Return DataGridObdefenGstDUDice
      Case "ObdefenGstDUDiceSD"
        Return DataGridObdefenGstDUDiceSD
      Case "ObdefenGstGUSimple"
        Return DataGridObdefenGstGUSimple
      Case "ObdefenGstGUSimpleSD"
        Return DataGridObdefenGstGUSimpleSD
      Case "ObdefenGstGUJaccard"
        Return DataGridObdefenGstGUJaccard
      Case "ObdefenGstGUJaccardSD"
        Return DataGridObdefenGstGUJaccardSD
      Case "ObdefenGstGUDice"
        Return DataGridObdefenGstGUDice
      Case "ObdefenGstGUDiceSD"
        Return DataGridObdefenGstGUDiceSD
      Case "DiffAPSimple"
        Return DataGridDiffAPSimple
      Case "DiffAPSimpleSD"
        Return DataGridDiffAPSimpleSD
      Case "DiffAPJaccard"
        Return DataGridDiffAPJaccard
      Case "DiffAPJaccardSD"
        Return DataGridDiffAPJaccardSD
      Case "DiffAPDice"
        Return DataGridDiffAPDice
      Case "DiffAPDiceSD"
        Return DataGridDiffAPDiceSD
      Case "SimpsonDU"
        Return DataGridSimpsonDU
      Case "SimpsonDUSD"
        Return DataGridSimpsonDUSD
      Case "SimpsonGU"
        Return DataGridSimpsonGU
      Case "SimpsonGUSD"
        Return DataGridSimpsonGUSD
      Case "ObdefenLeonard"
        Return DataGridObdefenLeonard
      Case "ObdefenLeonardSD"
        Return DataGridObdefenLeonardSD
      Case "KBSimple"
        Return DataGridKBSimple
      Case "KBSimpleSD"
        Return DataGridKBSimpleSD
      Case "KBJaccard"
        Return DataGridKBJaccard
      Case "KBJaccardSD"
        Return DataGridKBJaccardSD
      Case "KBDice"
        Return DataGridKBDice
      Case "KBDiceSD"
        Return DataGridKBDiceSD
      Case "Rogers"
        Return DataGridRogers
      Case "RogersSD"
        Return DataGridRogersSD
      Case "DADSimple"
        Return DataGridDADSimple
      Case "DADSimpleSD"
        Return DataGridDADSimpleSD
      Case "DADJaccard"
        Return DataGridDADJaccard
      Case "DADJaccardSD"
        Return DataGridDADJaccardSD
      Case "DADDice"
        Return DataGridDADDice
      Case "DADDiceSD"
        Return DataGridDADDiceSD
      Case "ShannonDU"
        Return DataGridShannonDU
      Case "ShannonDUSD"
        Return DataGridShannonDUSD
      Case "ShannonGU"
        Return DataGridShannonGU
      Case "ShannonGUSD"
        Return DataGridShannonGUSD

    End Select
    ' Any name not listed falls through to Nothing, so callers must check the result before using
    ' it as a grid.
    Return Nothing

  End Function

  ''' <summary>
  ''' Writes text into the grid one cell at a time, leaving column 0 untouched. For example, "1.2,
  ''' 3.4" followed by a CRLF and "5.6" sets (0,1)="1.2", (0,2)="3.4" and (1,1)="5.6". Values must
  ''' not be Nothing, because Trim is called on it.
  ''' </summary>
  Private Sub setDataGridValues(ByVal dataGrid As DataGrid, ByVal Values As String)
    Dim row As Integer
    Dim col As Integer
    Dim stringrows As String()
    Dim stringCols As String()

    ' CChar keeps only the first character of vbCrLf, so rows are split on the carriage return
    ' alone. The outer Trim stops a trailing line break from producing an empty last row.
    stringrows = Values.Trim.Split(CChar(vbCrLf))
    For row = 0 To stringrows.Length - 1
      stringCols = stringrows(row).Split(CChar(","))
      For col = 0 To stringCols.Length - 1
        ' Trimming each cell removes spaces after the commas and the line feed left at the start
        ' of each later row. The col + 1 offset moves every value one column to the right.
        dataGrid.Item(row, col + 1) = stringCols(col).Trim
      Next
    Next
  End Sub

End Class
