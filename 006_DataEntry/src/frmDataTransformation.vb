Imports System.IO
Imports Common.clsCommonFunction

''' <summary>
''' Resampling and Coding (menu mode 2). For the data files chosen in the folder's list it writes
''' the resamples, DATA/MATRIX (a line a resample of zero-based row indices drawn with
''' replacement), and the coding, DATA/DATADECODE (the 0/1 rows the analyses read, decoded from
''' DATAENTRY by the file's DATATYPE). Progress goes to the main window's status bar.
''' </summary>
Public Class frmDataTransformation
    Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/DATAENTRY/"
    ''' <summary>
    ''' The main window's StatusBar: Panels(0) text, Panels(1) a Common.ProgressStatusBarPanel.
    ''' </summary>
    Public psbp As Object
    Private sFilePath As String
    Private oCommonFunction As New clsCommonFunction
    Private oMessages As clsMessages = clsMessages.getInstance

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmDataTransformation_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Maximized
        sFilePath = New Config.clsConfig("").FilePathDataTransformation
        ' Common appends the file names to the folder, so it ends in "\".
        If sFilePath.Trim = "" Then sFilePath = Application.StartupPath & "\Files\"
        setFolder(sFilePath)
    End Sub

    Private Sub setFolder(ByVal sFolder As String)
        sFilePath = sFolder
        txtVatPathFile.Text = sFolder
        oCommonFunction.SetFilesList(sFolder, lstFiles)
    End Sub

    Private Sub cmdPath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPath.Click
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim oConfig As New Config.clsConfig("")
        oConfig.FilePathDataTransformation = FolderBrowserDialog1.SelectedPath & "\"
        setFolder(oConfig.FilePathDataTransformation)
    End Sub

    Private Function getMessage(ByVal sKey As String, ByVal sDefault As String) As String
        Return oMessages.getMessageDescription(XmlMessagesNode & sKey, sDefault)
    End Function

    ''' <summary>
    ''' Runs writeNode on every chosen file, showing each on the status bar.
    ''' </summary>
    Private Sub runFiles(ByVal writeNode As Action(Of String))
        Dim i As Integer
        If lstFiles.SelectedItems.Count = 0 Then
            MsgBox(getMessage("M200620", "Choose file !"), MsgBoxStyle.Critical, Text)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        For Each sName As String In lstFiles.SelectedItems
            i += 1
            oCommonFunction.setPanels(i, sName, lstFiles.SelectedItems.Count, psbp)
            Application.DoEvents()
            writeNode(sFilePath & sName)
        Next
        oCommonFunction.setPanelsAfterRuning(psbp, lblTypeAnalisis)
        Cursor.Current = Cursors.Default
        MsgBox(getMessage("M200630", "Action finished with success."), MsgBoxStyle.Information, Text)
    End Sub

    ''' <summary>
    ''' The number of resamples, and of individuals a resample when given (else the file's ROWS).
    ''' </summary>
    Private Sub cmdResampling_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdResampling.Click
        For Each txtCount As TextBox In {txtResampleCount, txtResampleSize}
            If (txtCount.Text <> "" OrElse txtCount Is txtResampleCount) AndAlso Not clsWizard.IsCount(txtCount.Text) Then
                MsgBox(getMessage("M200640", "The number of resamples must be a whole number !"), MsgBoxStyle.Critical, Text)
                txtCount.Focus()
                Exit Sub
            End If
        Next
        Randomize()
        runFiles(Sub(sFile) oCommonFunction.setXmlNode("DATA/MATRIX", getResamples(sFile), sFile))
    End Sub

    Private Function getResamples(ByVal sFile As String) As String
        Dim i, j As Integer
        Dim iRows As Integer = CInt(oCommonFunction.getRowsCount(sFile))
        Dim iSize As Integer = If(txtResampleSize.Text = "", iRows, CInt(txtResampleSize.Text))
        Dim arrLines(CInt(txtResampleCount.Text) - 1) As String
        For i = 0 To arrLines.Length - 1
            Dim arrIndices(iSize - 1) As String
            For j = 0 To iSize - 1
                arrIndices(j) = CStr(Int(Rnd() * iRows))
            Next
            arrLines(i) = String.Join(",", arrIndices)
        Next
        Return String.Join(vbCrLf, arrLines)
    End Function

    Private Sub cmdCoding_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCoding.Click
        runFiles(Sub(sFile) oCommonFunction.setXmlNode("DATA/DATADECODE", getDecode(sFile), sFile))
    End Sub

    ''' <summary>
    ''' One "name,b1,...,bk" row a DATAENTRY row. Regular: 1 where the value reaches the cut-off.
    ''' Binary: the values as they are. Octal: 3 bits a digit; reverse octal the same after
    ''' getOctalCode. Letter code: 4 bits a letter (B to T). Binary-decimal and N-decimal: the number
    ''' in as many bits as getColomnNameForCoding gives names.
    ''' </summary>
    Private Function getDecode(ByVal sFile As String) As String
        Dim oConvert As New clsConvert
        Dim iDataType As Integer = CInt(oCommonFunction.getDataType(sFile))
        Dim sCutOff As String = oCommonFunction.getCutOffValue(sFile)
        Dim iWidth As Integer = oCommonFunction.getColomnNameForCoding(sFile).Split(","c).Length - 1
        Dim sBits As String
        Dim lstRows As New List(Of String)
        For Each sRow As String In oCommonFunction.getDataEntry(sFile).Split(ControlChars.Cr)
            Dim arrCells() As String = sRow.Trim.Split(","c)
            Select Case iDataType
                Case eDataType.Regular
                    sBits = String.Concat(arrCells.Skip(1).Select(Function(s) If(Val(s) >= Val(sCutOff), "1", "0")))
                Case eDataType.Binary
                    sBits = String.Concat(arrCells.Skip(1))
                Case eDataType.Octal
                    sBits = oConvert.getOctal(arrCells(1))
                Case eDataType.ReverseOctal
                    sBits = oConvert.getOctal(oCommonFunction.getOctalCode(arrCells(1)))
                Case eDataType.Hexadecimal
                    sBits = oConvert.getHexaDecimal(arrCells(1))
                Case Else
                    sBits = oConvert.getDecimal(arrCells(1), iWidth)
            End Select
            lstRows.Add(arrCells(0) & "," & String.Join(",", sBits.Select(Function(c) CStr(c))))
        Next
        Return String.Join(vbCrLf, lstRows)
    End Function
End Class
