' Event handlers of the data-entry form export the analysis results to Excel, recompute averages,
' choose a text output file and refresh the dissimilarity view. Each analysed file is looked up in
' myHT using the text shown in cboListFileView, and its frequency results are read from
' arrClasesFrequency at the same position as the combo item. The main export writes the results as
' an HTML page, saves it to the shared export file and opens that file in Excel through late-bound
' automation. The other Excel buttons pass a grid and computed arrays to clsExcel. Changing the
' file, the dissimilarity measure or the square option redraws the dependent grids through shared
' set routines.
Imports System
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Math
Imports System.Collections
Imports System.Data
Imports System.Data.OleDb
Imports DescriptiveAnalysis.clsException
Imports DescriptiveAnalysis.clsComparisonOfDiff
Imports DescriptiveAnalysis.clsDissimilarity
Imports Common
Imports Common.Config
Imports System.Text


Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

#Region "  Excel export "
    ''' <summary>
    ''' Builds one HTML document covering every file in cboListFileView, not only the selected one.
    ''' For each file it writes a frequency/virulence table and then a virulence complexity table
    ''' with totals. Excel then opens the saved file as a workbook.
    ''' </summary>
    Private Sub cmdExcel1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel1.Click
        Dim i, j, k As Integer
        Dim oExcel As New clsExcel
        Dim arrDataGrid(1) As DataGrid

        Cursor.Current = Cursors.WaitCursor

        Dim objApp
        Dim oFileProp As clsFileProperty
        Dim oText As Common.cIOFiles.clsIOFiles

        Dim strHtmlAll As New StringBuilder
        Dim strHtmlStyle As New StringBuilder
        Dim strHtmlPhenoType As New StringBuilder

        ' Nothing is exported until the frequency results exist; the wait cursor is set before
        ' this check, so this early exit leaves it unchanged.
        If IsNothing(arrFrequency) Then Exit Sub
        Cursor.Current = Cursors.WaitCursor

        oFileProp = myHT.Item(cboListFileView.Items(cboListFileView.SelectedIndex))

        Dim TitlePhenoTypeFrequency, TitleFrequencyVirulence As String

        ' Message lookups return localised text, with the second argument used as a fallback;
        ' TitlePhenoTypeFrequency is the label that is numbered per row below.
        TitlePhenoTypeFrequency = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116540", "ph")
        TitleFrequencyVirulence = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117360", _
                                 "M117360")
        Dim TitleVirulenceComplexity As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117370", "M117370")

        With strHtmlAll
            .Append("<HTML><HEAD>").Append(vbNewLine)
            .Append("<meta http-equiv='Cache-Control' content='no-cache'>").Append(vbNewLine)
            .Append("<meta http-equiv='Pragma' content='no-cache'>").Append(vbNewLine)
            .Append("<meta http-equiv='Expires' content='0'>").Append(vbNewLine)
            ' The content type declares the page as an Excel sheet in UTF-8, so Excel reads the
            ' tables as cells rather than showing the markup.
            .Append("<META HTTP-EQUIV='Content-Type' CONTENT='application/vnd.ms-excel; charset=utf-8'><TITLE></TITLE><HEAD><BODY>").Append(vbNewLine)
            .Append("<FORM id='oForm'>").Append(vbNewLine)
            .Append("<TABLE BORDER='0' WIDTH='100%' CELLPADDING='0'>").Append(vbNewLine)
            .Append("<TR>").Append(vbNewLine)
            .Append("<TD>").Append("&nbsp;").Append("</TD>")
            .Append("</TR>").Append(vbNewLine)
            .Append("<TR><TD>&nbsp;</TD></TR>").Append(vbNewLine)
            .Append("</TABLE>").Append(vbNewLine)
        End With


        ' Position k in the combo must match position k in arrClasesFrequency, because both are
        ' indexed with the same counter.
        For k = 0 To cboListFileView.Items.Count - 1

            oFileProp = myHT.Item(cboListFileView.Items(k))

            With strHtmlAll
                .Append("<TABLE BORDER='0' WIDTH='100%' CELLPADDING='0'>").Append(vbNewLine)

                .Append("<TR>").Append(vbNewLine)
                .Append("<TD>").Append("&nbsp;").Append("</TD>")
                .Append("<TD style='font-weight:bold;font-size:17px'>").Append(oFileProp.FileName).Append("</TD>")
                .Append("</TR>").Append(vbNewLine)

                .Append("<TR>").Append(vbNewLine)
                .Append("<TD colspan=10 align='center' style='font-weight:bold;font-size:14px'>").Append(TitleFrequencyVirulence).Append("</TD>")
                .Append("</TR>").Append(vbNewLine)

                ' The header row comes from the column names of DataGridMatrixOne, so the cells
                ' written below must keep the same column order.
                .Append(getDataGridColumnName(DataGridMatrixOne)).Append(vbNewLine)

            End With
            j = 1
            ' Element 0 of arrFrequency is skipped, and j numbers the written rows from 1. For
            ' example, an array of length 4 produces rows i = 1..3 labelled 1, 2 and 3.
            For i = 1 To arrClasesFrequency(k).arrFrequency.Length - 1
                With strHtmlAll
                    .Append("<TR>").Append(vbNewLine)
                    .Append("<TD>").Append("&nbsp;").Append("</TD>")
                    .Append("<TD align='left'>").Append(TitlePhenoTypeFrequency).Append(j).Append("</TD>")
                    .Append("<TD align='left'>'").Append(arrClasesFrequency(k).arrFrequency(i).PhenoType).Append("</TD>")
                    .Append("<TD align='left'>").Append(arrClasesFrequency(k).arrFrequency(i).Octal).Append("</TD>")
                    .Append("<TD align='left'>").Append(arrClasesFrequency(k).arrFrequency(i).ReverseOctal).Append("</TD>")
                    .Append("<TD align='left'>").Append(arrClasesFrequency(k).arrFrequency(i).HexaDecimal).Append("</TD>")
                    .Append("<TD align='left'>").Append(arrClasesFrequency(k).arrFrequency(i).BinaryDecimal).Append("</TD>")
                    ' Frequency values pass through OneZeroFormat before they are written, and the
                    ' code columns are appended unchanged.
                    .Append("<TD align='left'>").Append(OneZeroFormat(arrClasesFrequency(k).arrFrequency(i).FreqPhenoType)).Append("</TD>")
                    .Append("</TR>").Append(vbNewLine)
                End With
                j = j + 1
            Next
            With strHtmlAll
                .Append("</TABLE>").Append(vbNewLine)
            End With

            With strHtmlAll
                .Append("<TABLE BORDER='0' WIDTH='100%' CELLPADDING='0'>").Append(vbNewLine)

                .Append("<TR>").Append("<TD align='center' colspan=10 style='font-weight:bold;font-size:14px'>").Append(TitleVirulenceComplexity).Append("</TD>").Append("</TR>").Append(vbNewLine)

                ' The second table takes its header from DataVirulenceComplexity and lists the VC,
                ' RVC and U values of the same phenotypes, in the same order as the first table.
                .Append(getDataGridColumnName(DataVirulenceComplexity)).Append(vbNewLine)

            End With
            j = 1
            For i = 1 To arrClasesFrequency(k).arrFrequency.Length - 1
                With strHtmlAll
                    .Append("<TR>").Append(vbNewLine)
                    .Append("<TD>").Append("&nbsp;").Append("</TD>")
                    .Append("<TD align='left'>").Append(TitlePhenoTypeFrequency).Append(j).Append("</TD>")
                    .Append("<TD align='left'>'").Append(arrClasesFrequency(k).arrFrequency(i).PhenoType).Append("</TD>")
                    .Append("<TD align='left'>").Append(arrClasesFrequency(k).arrFrequency(i).VC).Append("</TD>")
                    .Append("<TD align='left'>").Append(OneZeroFormat(arrClasesFrequency(k).arrFrequency(i).RVC)).Append("</TD>")
                    .Append("<TD align='left'>").Append(OneZeroFormat(arrClasesFrequency(k).arrFrequency(i).U)).Append("</TD>")

                End With
                j = j + 1
            Next

            'total phenotypes

            With strHtmlAll
                .Append("<TR>").Append(vbNewLine)
                .Append("<TD>").Append("&nbsp;").Append("</TD>")
                .Append("<TD>").Append("&nbsp;").Append("</TD>")
                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116460", "Total phenotypes ")).Append("</TD>") 'Total phenotypes
                ' The totals rows start with two blank cells so that VC, RVC and U line up under
                ' their columns above.
                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(OneZeroFormat(arrClasesFrequency(k).VCTotalPhenoType)).Append("</TD>")
                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(OneZeroFormat(arrClasesFrequency(k).RVCTotalPhenoType)).Append("</TD>")
                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(OneZeroFormat(arrClasesFrequency(k).UTotalPhenoType)).Append("</TD>")
                .Append("</TR>").Append(vbNewLine)

                .Append("<TR>").Append(vbNewLine)
                .Append("<TD>").Append("&nbsp;").Append("</TD>")
                .Append("<TD>").Append("&nbsp;").Append("</TD>")

                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116470", "Total Individuals ")).Append("</TD>") 'Total Individuals

                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(OneZeroFormat(arrClasesFrequency(k).VCTotalIndividuals)).Append("</TD>")
                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(OneZeroFormat(arrClasesFrequency(k).RVCTotalIndividuals)).Append("</TD>")
                .Append("<TD align='left' style='font-weight:bold;font-size:12px'>").Append(OneZeroFormat(arrClasesFrequency(k).UTotalIndividuals)).Append("</TD>")
                .Append("</TR>").Append(vbNewLine)
            End With

            With strHtmlAll
                .Append("</TABLE>").Append(vbNewLine)
            End With
        Next

        With strHtmlAll
            .Append("</FORM>").Append(vbNewLine)
            .Append("</BODY>").Append(vbNewLine)
            .Append("</HTML>").Append(vbNewLine)
        End With

        ' Every export writes to 1.xls in the data folder, so the previous export is deleted first
        ' and then replaced.
        Dim sExcelFile As String = clsCommonFunction.getExcelExportFile(sFilePath)

        ' The whole HTML string is handed to the file writer through its Xml property before
        ' WriteFile is called.
        oText = New cIOFiles.clsIOFiles(sExcelFile)
        With oText
            .Xml = strHtmlAll.ToString
            .WriteFile()
        End With

        objApp = CreateObject("Excel.Application")
        ' The Workbooks.Open arguments are filename, update links, read-only and format, so the
        ' export opens read-only.
        objApp.Workbooks.Open(sExcelFile, True, True, True)
        objApp.Application.Visible = True

        ' Only the reference is released here; Excel stays open and visible for the user.
        objApp = Nothing
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' The two average buttons on this tab call setOneFile and differ only in the flag they pass:
    ''' True here and False in cmdAverage_Click.
    ''' </summary>
    Private Sub cmdAverageSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAverageSE.Click

        Cursor.Current = Cursors.WaitCursor
        setOneFile(True)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdAverage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAverage.Click

        Cursor.Current = Cursors.WaitCursor
        setOneFile(False)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same pairing as above for the virulence frequency grid: this button passes True and
    ''' cmdAverage1_Click passes False.
    ''' </summary>
    Private Sub cmdAverageSE1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAverageSE1.Click

        Cursor.Current = Cursors.WaitCursor
        setDataGridVirulenceFreguency(True)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdAverage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAverage1.Click

        Cursor.Current = Cursors.WaitCursor
        setDataGridVirulenceFreguency(False)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdExcel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel2.Click

        Dim oExcel As New clsExcel
        Dim arrDataGrid(0) As DataGrid
        Cursor.Current = Cursors.WaitCursor
        ' This export works from the grid that is currently displayed, so it reflects whichever
        ' average mode was last chosen.
        oExcel.VirulenceFreguencyOne(DataGridVirulenceFrequency)
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Checking the box opens a file dialog. If no name comes back, or if the box was cleared, the
    ''' box is unchecked and the label is emptied. Unchecking inside the handler raises the event
    ''' once more, but that pass only sets the same empty values again.
    ''' </summary>
    Private Sub ChkSaveToFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSaveToFile.CheckedChanged
        Dim sSaveFile As String = ""
        If ChkSaveToFile.CheckState = CheckState.Checked Then
            sSaveFile = GetNameFile()
        End If
        If sSaveFile.Equals("") Then ChkSaveToFile.Checked = False
        lblSaveToFile.Text = sSaveFile
    End Sub

    ''' <summary>
    ''' Returns the full path chosen in the dialog with a .txt extension, or an empty string if the
    ''' user cancels. It also stores the chosen folder in the configuration as the next starting
    ''' directory.
    ''' </summary>
    Private Function GetNameFile() As String
        Dim oConfig As New clsConfig("")
        Dim saveFileDialog1 As New SaveFileDialog()

        Dim sFileName As String = ""
        With saveFileDialog1
            .InitialDirectory = oConfig.FilePathSaveAs
            .Filter = "text file (*.txt)|*.txt"
            .FilterIndex = 2
            .RestoreDirectory = True
            If .ShowDialog() = DialogResult.OK Then

                ' ".txt" is appended unless the chosen name already contains ".txt" somewhere:
                ' "C:\data\run" becomes "C:\data\run.txt", while "C:\data\run.txt" is kept as it
                ' is.
                sFileName = .FileName & ".txt"
                If InStr(.FileName, ".txt") Then sFileName = .FileName
            End If
        End With
        ' The folder part is kept up to and including the last backslash: "C:\data\run.txt" stores
        ' "C:\data\". After a cancel the name is empty, LastIndexOf returns -1, and the stored
        ' folder becomes "".
        oConfig.FilePathSaveAs = sFileName.Substring(0, sFileName.LastIndexOf("\") + 1)
        Return sFileName

    End Function

    ''' <summary>
    ''' Association and correlation arrays are computed for the currently selected file and passed
    ''' to clsExcel with the displayed comparison grid and the square option.
    ''' </summary>
    Private Sub cmdExcel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel3.Click
        Dim oExcel As New clsExcel
        Dim oCDiff As New clsComparisonOfDiff
        Dim ashArray As Array
        Dim crsArray As Array

        Cursor.Current = Cursors.WaitCursor

        Dim oFileProp As clsFileProperty = myHT.Item(cboListFileView.Items(cboListFileView.SelectedIndex))
        oCDiff.cFileProperty = oFileProp
        ashArray = oCDiff.getAssociation
        crsArray = oCDiff.getCorrelation

        Cursor.Current = Cursors.WaitCursor
        ' The export is skipped when the comparison grid has no data bound yet. The arrays above
        ' are still computed in that case.
        If Not IsNothing(DataGridComparisonOfDiff.DataSource) Then
            oExcel.setComparisonOfDifferentials(DataGridComparisonOfDiff, ashArray, crsArray, oFileProp, ChkSquare1.Checked)
        End If
        Cursor.Current = Cursors.Default

    End Sub

#End Region


#Region "  Excel chart "

    ''' <summary>
    ''' Copies the dissimilarity matrix into the first sheet of a new workbook and places a chart of
    ''' it on the second sheet.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i, j As Integer
        Dim objApp, objBook, objSheet, objSheet2, chartobject, chart
        Dim mydv As New DataView

        Cursor.Current = Cursors.WaitCursor
        mydv = DataMatrixDissimilarity.DataSource

        objApp = CreateObject("Excel.Application")
        objBook = objApp.Workbooks.Add '/* Creates a new instance of Excel Application */

        With objBook
            ' The workbook is given two worksheets so that Worksheets(2) exists for the chart.
            Common.clsCommonFunction.setWorksheetsCount(objBook, 2)
            objSheet = .Worksheets(1)
            objSheet2 = .Worksheets(2)
        End With

        'copy  table into sheet1

        With objSheet
            For i = 0 To mydv.Table.Rows.Count - 1
                For j = 0 To mydv.Table.Columns.Count - 1
                    ' Excel cells are 1-based, so row i and column j of the table go to cell (i +
                    ' 1, j + 1).
                    .Cells(i + 1, j + 1).Value = mydv.Table.Rows(i).ItemArray.GetValue(j)
                Next
            Next

            'copy to sheet2 for name row
            .Range(.Cells(1, 1), .Cells(i, i)).Select()
            ' When the loops end, i equals the row count. The chart source is therefore a square
            ' of rows by rows starting at A1; for example, 5 rows give A1:E5, which fits a square
            ' dissimilarity matrix.
            chartobject = objSheet2.ChartObjects.Add(Left:=100, Width:=400, Top:=100, Height:=250)

            'add chart into sheet2
            chartobject.Chart.ChartType = -4151 ' xlRadar
            chartobject.Chart.SetSourceData(Source:=.Range(.Cells(1, 1), .Cells(i, i)))
        End With

        objApp.Visible = True
        Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region "Visual components ..."
    ''' <summary>
    ''' The dissimilarity grid is recomputed for the selected measure; ChkSquare_Click below runs
    ''' the same call when the square option changes.
    ''' </summary>
    Private Sub cboDissimilarity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDissimilarity.SelectedIndexChanged

        setDissimilarity(getDissimilarityIndex)

    End Sub

    Private Sub ChkSquare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSquare.Click
        setDissimilarity(getDissimilarityIndex)
    End Sub

    Private Sub cboListFileView_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboListFileView.SelectedValueChanged
        Cursor.Current = Cursors.WaitCursor

        ' In single-file mode the per-file grid (with a False flag) and the comparison of
        ' differentials are rebuilt, but only when a file is selected. Otherwise the
        ' common-phenotype view is refreshed.
        If bRunOneFile Then

            If cboListFileView.SelectedIndex <> -1 Then
                setOneFile(False)
                setComparisonOfDiff()
            End If
        Else
            setDataCommonPhenoType()
        End If
        ' The dissimilarity is only refreshed once a measure has been chosen, because
        ' getDissimilarityIndex returns -1 when none is selected.
        If cboDissimilarity.SelectedIndex <> -1 Then setDissimilarity(getDissimilarityIndex())
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns -1 when nothing is selected. Otherwise it returns the ShortName of the selected
    ''' clsCombo item, converted to Integer, which is the value setDissimilarity receives.
    ''' </summary>
    Public Function getDissimilarityIndex() As Integer
        Dim idx As Integer = -1
        Dim oItemData As clsCombo
        If cboDissimilarity.SelectedIndex <> -1 Then
            oItemData = CType(cboDissimilarity.SelectedItem, clsCombo)
            idx = oItemData.ShortName
        End If
        Return idx
    End Function

#End Region

End Class
