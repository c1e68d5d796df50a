' Stand-in for Microsoft Excel, which the program starts with CreateObject("Excel.Application")
' and which can't be had off Windows. Only the members the program calls. It holds what the
' program writes in ClosedXML workbooks; when the program makes the application visible, each
' workbook is saved as an .xlsx file in the folder Excel under the working directory, the charts
' it can't draw listed (type, title, source range) in a text file beside it. A file opened with
' Workbooks.Open is copied there as it is.
Imports ClosedXML.Excel

<Runtime.InteropServices.ProgId("Excel.Application")>
Public Class Application
    Private mvarWorkbooks As New Workbooks
    Private mvarVisible As Boolean
    Private mvarDisplayAlerts As Boolean = True

    Public ReadOnly Property Workbooks() As Workbooks
        Get
            Return mvarWorkbooks
        End Get
    End Property

    Public ReadOnly Property Application() As Application
        Get
            Return Me
        End Get
    End Property

    Public Property Visible() As Boolean
        Get
            Return mvarVisible
        End Get
        Set(ByVal value As Boolean)
            mvarVisible = value
            ' Real Excel writes nothing to disk when made visible. This stub saves every open
            ' workbook at that moment, and again each time Visible is set to True.
            If value Then mvarWorkbooks.Save()
        End Set
    End Property

    Public Property DisplayAlerts() As Boolean
        Get
            Return mvarDisplayAlerts
        End Get
        Set(ByVal value As Boolean)
            ' The value is only stored. Nothing in this stub prompts, so it has no effect, unlike
            ' Excel, where it controls confirmation prompts.
            mvarDisplayAlerts = value
        End Set
    End Property

    ''' <summary>
    ''' Ends the application: its workbooks are closed unsaved.
    ''' </summary>
    Public Sub Quit()
        mvarWorkbooks.Close()
    End Sub
End Class

Public Class Workbooks
    Private mvarBooks As New List(Of Workbook)

    ''' <summary>
    ''' Template is ignored and the workbook always starts with three blank sheets, unlike Excel,
    ''' which bases the workbook on the given template.
    ''' </summary>
    Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
        Dim oBook As New Workbook(Nothing)
        mvarBooks.Add(oBook)
        Return oBook
    End Function

    Public Function Open(ByVal Filename As String, Optional ByVal UpdateLinks As Object = Nothing,
                         Optional ByVal [ReadOnly] As Object = Nothing, Optional ByVal Format As Object = Nothing) As Workbook
        ' UpdateLinks, ReadOnly and Format are ignored. The file is held as raw bytes and its
        ' Worksheets is Nothing, unlike Excel, which exposes the opened sheets.
        Dim oBook As New Workbook(Filename)
        mvarBooks.Add(oBook)
        Return oBook
    End Function

    Friend Sub Save()
        Dim sFolder As String = IO.Path.Combine(Environment.CurrentDirectory, "Excel")
        IO.Directory.CreateDirectory(sFolder)
        For Each oBook As Workbook In mvarBooks
            oBook.Save(sFolder)
        Next
    End Sub

    Friend Sub Close()
        For Each oBook As Workbook In mvarBooks
            oBook.Close(False)
        Next
    End Sub
End Class

Public Class Workbook
    Private mvarBook As XLWorkbook
    Private mvarSheets As Sheets
    Private mvarOpenedFile() As Byte
    Private mvarOpenedName As String
    Private mvarSavedPath As String
    Private mvarClosed As Boolean

    Friend Sub New(ByVal sOpenedFile As String)
        If sOpenedFile Is Nothing Then
            mvarBook = New XLWorkbook
            mvarSheets = New Sheets(mvarBook)
        Else
            mvarOpenedFile = IO.File.ReadAllBytes(sOpenedFile)
            mvarOpenedName = IO.Path.GetFileName(sOpenedFile.Replace("\", "/"))
        End If
    End Sub

    Public ReadOnly Property Worksheets() As Sheets
        Get
            Return mvarSheets
        End Get
    End Property

    ''' <summary>
    ''' A closed workbook is no longer saved when the application is made visible.
    ''' </summary>
    Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
        ' SaveChanges is ignored and nothing is written, unlike Excel, which saves the workbook
        ' when SaveChanges is True.
        mvarClosed = True
    End Sub

    Friend Sub Save(ByVal sFolder As String)
        If mvarClosed Then Return
        If mvarSavedPath Is Nothing Then
            Dim sExtension As String = If(mvarOpenedFile Is Nothing, ".xlsx", IO.Path.GetExtension(mvarOpenedName))
            Dim iNumber As Integer = 1
            Do While IO.File.Exists(IO.Path.Combine(sFolder, "Book" & iNumber & sExtension))
                iNumber += 1
            Loop
            mvarSavedPath = IO.Path.Combine(sFolder, "Book" & iNumber & sExtension)
        End If
        If mvarOpenedFile IsNot Nothing Then
            IO.File.WriteAllBytes(mvarSavedPath, mvarOpenedFile)
            Return
        End If
        mvarBook.SaveAs(mvarSavedPath)
        Dim sb As New Text.StringBuilder
        For Each oSheet As Worksheet In mvarSheets.All
            For Each oChart As ChartObject In oSheet.ChartObjects.All
                With oChart.Chart
                    sb.Append(oSheet.Name).Append(vbTab).Append(.ChartType).Append(vbTab).Append(.ChartTitle.Caption).Append(vbTab).Append(.SourceAddress).AppendLine()
                End With
            Next
        Next
        If sb.Length > 0 Then IO.File.WriteAllText(IO.Path.ChangeExtension(mvarSavedPath, ".charts.txt"), sb.ToString)
    End Sub
End Class

Public Class Sheets
    Private mvarBook As XLWorkbook
    Private mvarSheets As New List(Of Worksheet)

    ''' <summary>
    ''' A new workbook has three sheets, as the program expects; the first is active.
    ''' </summary>
    Friend Sub New(ByVal oBook As XLWorkbook)
        mvarBook = oBook
        For i As Integer = 1 To 3
            mvarSheets.Add(New Worksheet(mvarBook.Worksheets.Add("Sheet" & i)))
        Next
    End Sub

    ''' <summary>
    ''' 1-based, as in Excel.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As Worksheet
        Get
            Return mvarSheets(Index - 1)
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return mvarSheets.Count
        End Get
    End Property

    ''' <summary>
    ''' As Excel does: the new sheet goes before the active sheet and becomes the active one, so
    ''' with nothing else activated each new sheet is the first.
    ''' </summary>
    Public Function Add() As Worksheet
        Dim iNumber As Integer = mvarSheets.Count + 1
        Do While mvarBook.Worksheets.Contains("Sheet" & iNumber)
            iNumber += 1
        Loop
        Dim oSheet As New Worksheet(mvarBook.Worksheets.Add("Sheet" & iNumber, 1))
        mvarSheets.Insert(0, oSheet)
        Return oSheet
    End Function

    Friend ReadOnly Property All() As List(Of Worksheet)
        Get
            Return mvarSheets
        End Get
    End Property
End Class

Public Class Worksheet
    Friend ReadOnly Sheet As IXLWorksheet
    Private mvarCharts As New ChartObjects

    Friend Sub New(ByVal oSheet As IXLWorksheet)
        Sheet = oSheet
    End Sub

    Public Property Name() As String
        Get
            Return Sheet.Name
        End Get
        Set(ByVal value As String)
            Sheet.Name = value
        End Set
    End Property

    Public Property Visible() As Boolean
        Get
            Return Sheet.Visibility = XLWorksheetVisibility.Visible
        End Get
        Set(ByVal value As Boolean)
            Sheet.Visibility = If(value, XLWorksheetVisibility.Visible, XLWorksheetVisibility.Hidden)
        End Set
    End Property

    Public Function Cells(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
        Return New Range(Sheet.Range(RowIndex, ColumnIndex, RowIndex, ColumnIndex))
    End Function

    Public Function Range(ByVal Cell1 As Range, ByVal Cell2 As Range) As Range
        ' The rectangle between the two corners, in whichever order they are given.
        Dim a As IXLAddress = Cell1.Target.FirstCell.Address, b As IXLAddress = Cell2.Target.LastCell.Address
        Return New Range(Sheet.Range(Math.Min(a.RowNumber, b.RowNumber), Math.Min(a.ColumnNumber, b.ColumnNumber),
                                     Math.Max(a.RowNumber, b.RowNumber), Math.Max(a.ColumnNumber, b.ColumnNumber)))
    End Function

    Public ReadOnly Property ChartObjects() As ChartObjects
        Get
            Return mvarCharts
        End Get
    End Property
End Class

Public Class Range
    Friend ReadOnly Target As IXLRange

    Friend Sub New(ByVal oRange As IXLRange)
        Target = oRange
    End Sub

    Public Property Value() As Object
        Get
            ' The first cell is always returned as text, unlike Excel, which returns a typed
            ' value, or an array for a multi-cell range.
            Return Target.FirstCell.Value.ToString
        End Get
        Set(ByVal value As Object)
            If value Is Nothing OrElse TypeOf value Is DBNull Then
                Target.Value = Blank.Value
            Else
                Target.Value = XLCellValue.FromObject(value)
            End If
        End Set
    End Property

    Public Property NumberFormat() As String
        Get
            Return Target.Style.NumberFormat.Format
        End Get
        Set(ByVal value As String)
            Target.Style.NumberFormat.Format = value
        End Set
    End Property

    ''' <summary>
    ''' Excel's alignment codes: 1 general, -4131 left, -4108 center, -4152 right.
    ''' </summary>
    Public WriteOnly Property HorizontalAlignment() As Integer
        Set(ByVal value As Integer)
            Select Case value
                Case -4131
                    Target.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Left
                Case -4108
                    Target.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center
                Case -4152
                    Target.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Right
                Case Else
                    Target.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.General
            End Select
        End Set
    End Property

    Public ReadOnly Property Font() As Font
        Get
            Return New Font(Target.Style.Font)
        End Get
    End Property

    Public Sub Merge()
        Target.Merge()
    End Sub

    Public Sub BorderAround(Optional ByVal LineStyle As Object = Nothing, Optional ByVal Weight As Object = Nothing)
        ' LineStyle and Weight are ignored and the border is always thin, unlike Excel, which
        ' applies the given style and weight.
        Target.Style.Border.OutsideBorder = XLBorderStyleValues.Thin
    End Sub

    ''' <summary>
    ''' Nothing is shown, so there is nothing to select.
    ''' </summary>
    Public Sub [Select]()
    End Sub
End Class

Public Class Font
    Private mvarFont As IXLFont
    Private mvarSize As Double

    Friend Sub New(ByVal oFont As IXLFont)
        mvarFont = oFont
    End Sub

    Public WriteOnly Property Name() As String
        Set(ByVal value As String)
            If mvarFont IsNot Nothing Then mvarFont.FontName = value
        End Set
    End Property

    Public WriteOnly Property Bold() As Boolean
        Set(ByVal value As Boolean)
            If mvarFont IsNot Nothing Then mvarFont.Bold = value
        End Set
    End Property

    Public WriteOnly Property Size() As Double
        Set(ByVal value As Double)
            If mvarFont IsNot Nothing Then mvarFont.FontSize = value
        End Set
    End Property
End Class

Public Class ChartObjects
    Private mvarCharts As New List(Of ChartObject)

    ''' <summary>
    ''' Position and size are ignored, since nothing is drawn.
    ''' </summary>
    Public Function Add(ByVal Left As Double, ByVal Top As Double, ByVal Width As Double, ByVal Height As Double) As ChartObject
        Dim oChart As New ChartObject
        mvarCharts.Add(oChart)
        Return oChart
    End Function

    Friend ReadOnly Property All() As List(Of ChartObject)
        Get
            Return mvarCharts
        End Get
    End Property
End Class

Public Class ChartObject
    Public ReadOnly Chart As New Chart
End Class

''' <summary>
''' Not drawn: what the program sets is listed beside the saved workbook.
''' </summary>
Public Class Chart
    Public ChartType As Integer
    Public HasTitle As Boolean
    Public ReadOnly ChartTitle As New ChartTitle
    Friend SourceAddress As String = ""

    Public Sub SetSourceData(ByVal Source As Range, Optional ByVal PlotBy As Object = Nothing)
        SourceAddress = Source.Target.RangeAddress.ToString(XLReferenceStyle.A1, True)
    End Sub

    Public Function Axes(Optional ByVal Type As Object = Nothing, Optional ByVal AxisGroup As Object = Nothing) As Axis
        ' Each call returns a new Axis, so titles set on it are lost, unlike Excel, which returns
        ' the chart's existing axis.
        Return New Axis
    End Function
End Class

Public Class ChartTitle
    Public Caption As String = ""
    ''' <summary>
    ''' This Font wraps Nothing, so the chart title's font settings are dropped.
    ''' </summary>
    Public ReadOnly Font As New Font(Nothing)
End Class

Public Class Axis
    Public HasTitle As Boolean
    Public ReadOnly AxisTitle As New AxisTitle
End Class

Public Class AxisTitle
    Public Caption As String = ""
    Public Orientation As Integer
End Class
