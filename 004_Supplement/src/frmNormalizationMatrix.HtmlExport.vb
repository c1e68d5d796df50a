' Builds an HTML table from the grid's bound data, writes it to the output folder's export file,
' and opens that file in Excel through late-bound automation. The markup declares an Excel content
' type so Excel reads the table as cells, and the caption, headers and values are XML-escaped
' first.
Imports Common
Partial Public Class frmNormalizationMatrix
    Inherits System.Windows.Forms.Form

	Private Sub setHtmlForExcel(ByVal datagrid As DataGrid, ByVal Desc As String)

		Dim builder As _
		   New System.Text.StringBuilder

		builder.Append("<HTML><HEAD>").Append(ControlChars.CrLf)
		builder.Append("<meta http-equiv='Cache-Control' content='no-cache'>").Append(ControlChars.CrLf)
		builder.Append("<meta http-equiv='Pragma' content='no-cache'>").Append(ControlChars.CrLf)
		builder.Append("<meta http-equiv='Expires' content='0'>").Append(ControlChars.CrLf)
		builder.Append("<META HTTP-EQUIV='Content-Type' CONTENT='" & _
		   "application/vnd.ms-excel; charset=utf-8'>" & _
		   "<TITLE></TITLE><HEAD><BODY>").Append(ControlChars.CrLf)
		builder.Append("<FORM id='oForm'>").Append(ControlChars.CrLf)
		builder.Append("<TABLE BORDER='0' WIDTH='100%' CELLPADDING=1 CELLSPACING=1>").Append(ControlChars.CrLf)
		' The caption cell spans 100 columns so it sits above the header row instead of only its
		' first column.
		builder.Append("<TR>").Append("<TD colspan=100>").Append(System.Security.SecurityElement.Escape(Desc)).Append("</TD>").Append("</TR>")

		builder.Append("<TR>")
		' With no data source, the export holds only the caption row.
		If Not datagrid.DataSource Is Nothing Then
			builder.Append(ControlChars.Tab)

			' DataSource is reached late-bound through its table member, so it must expose a
			' DataTable-like table or this fails at run time.
			For Each col As DataColumn In datagrid.DataSource.table.columns
				builder.Append("<TD>").Append(System.Security.SecurityElement.Escape(col.Caption)).Append("</TD>")
			Next
			builder.Append("</TR>")

			Dim drTemp As DataRow
			For Each drTemp In datagrid.DataSource.table.rows
				builder.Append("<TR>")
				Dim objTemp As Object
				For Each objTemp In drTemp.ItemArray
					' Convert.ToString turns DBNull and Nothing into an empty string, so null
					' fields export as blank cells.
					Dim strTemp As String = Convert.ToString(objTemp)
					builder.Append("<TD>").Append(System.Security.SecurityElement.Escape(strTemp)).Append("</TD>")
				Next
				builder.Append("</TR>")
			Next
		End If

		builder.Append("</TABLE>")
		builder.Append("</FORM>")
		builder.Append("</BODY>").Append(ControlChars.CrLf)
		builder.Append("</HTML>")

		' The file 1.xls in the output folder; each export replaces the previous one.
		Dim sExcelFile As String = clsCommonFunction.getExcelExportFile(txtOutputPath.Text)
		Dim clsFiles As New cIOFiles.clsIOFiles(sExcelFile)
		With clsFiles
			.Xml = CType(builder.ToString(), String)
			.WriteFile()
		End With

		Dim objApp As Object
		' CreateObject starts a new Excel instance for each export, and Excel must be installed
		' for this to work.
		objApp = CreateObject("Excel.Application")
		With objApp
			.Workbooks.Open(sExcelFile)
			.Application.Visible = True
		End With
		objApp = Nothing
	End Sub

End Class
