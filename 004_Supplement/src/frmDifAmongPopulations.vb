' Compares the diversity inside a set of chosen population files with the diversity of all their
' rows pooled, then tests the difference by dealing the pooled rows out at random many times. The
' user picks a folder and moves files from lstFiles to lstFilesToRun; each move stores a
' clsFileProperty in myHT under the item text, and cmdMerge_Click reads it back from there.
' cmdMerge_Click computes the indices for each file, their row-weighted mean (AW) and the pooled
' indices (HU), and shows DU=HU-AW and GU=DU/HU. It then repeats the split txtSerialNumber times
' with random files of the original sizes. The observed value is kept at index 0 and each repeat
' at index k, and addRowToGridIndexResult ranks them to give a significance.
Imports System.Text
Imports Common

Public Class frmDifAmongPopulations
#Region "Constants"
    ''' <summary>
    ''' Prefix of the message keys this form reads; the calls below spell out the full key paths
    ''' instead of using it.
    ''' </summary>
    Private Const XmlMessagesNode As String = "MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/"
#End Region

    ''' <summary>
    ''' Folder holding the data files, with a trailing backslash when set from the folder dialog; it
    ''' is also the base for the MergeLog folder that cmdMerge_Click writes.
    ''' </summary>
    Private sFilePath As String
    ''' <summary>
    ''' Maps each item text in lstFilesToRun to its clsFileProperty; the move buttons keep it in
    ''' step with that list, and a new folder replaces it.
    ''' </summary>
    Private myHT As Hashtable = New Hashtable()
    Private oMessages As clsMessages
    Private oCommonFunction As Common.clsCommonFunction = New Common.clsCommonFunction()
    ''' <summary>
    ''' Column titles for the result grid; index 0 is a blank placeholder, and indices 1 to 9 follow
    ''' the order Hs, ADW m/j/d, KW m/j/d, Si, SH that every result row uses.
    ''' </summary>
    Private arrDiversityParametersName() As String = New String(9) {}
    ''' <summary>
    ''' Indices of the pooled rows (HU), filled by cmdMerge_Click and reused unchanged by every
    ''' random repeat; index 0 is never set.
    ''' </summary>
    Private arrDiversityParametersA() As Single = New Single(9) {}
    ''' <summary>
    ''' Per-repeat plain sums of each file's indices, with Si and SH weighted by row count, cleared
    ''' at the start of each repeat.
    ''' </summary>
    Private arrDiversityParametersA2() As Single = New Single(9) {}
    ''' <summary>
    ''' Sums of each file's index times its row count; dividing by the total row count gives the
    ''' row-weighted mean shown as AW. Index 0 is forced to 0.
    ''' </summary>
    Private arrDiversityParametersAccumulate() As Single = New Single(9) {}

    Private H As Single

    ''' <summary>
    ''' The form is ready to use once setComponent has read the saved folder and filled the file
    ''' list.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        setComponent()
    End Sub

    ''' <summary>
    ''' Loads the saved data folder from the configuration, shows it in the path box and fills
    ''' lstFiles with that folder's files, under a wait cursor.
    ''' </summary>
    Private Sub setComponent()
        Dim cConfig As New Common.Config.clsConfig("")

        Cursor.Current = Cursors.WaitCursor

        sFilePath = cConfig.FileDifAmongPopulations

        txtVatPathFile.Text = sFilePath
        oCommonFunction.SetFilesList(sFilePath, lstFiles, False)

        oMessages = clsMessages.getInstance()
        With oMessages
        End With

        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' On load, the form is maximised and its controls are sized from that size.
    ''' </summary>
    Private Sub frmMergeOfFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setControls()
    End Sub

    ' if there is at least 1 element enable the buttons else disable them.
    Public Sub SetListBoxEnabled()
        'list
        If (lstFiles.Items.Count - 1 >= 0) Then
            btnToRun.Enabled = True
            btnToRunAll.Enabled = True
        Else
            btnToRun.Enabled = False
            btnToRunAll.Enabled = False
        End If

        'listFileRan
        If (lstFilesToRun.Items.Count - 1 >= 0) Then
            btnFromRun.Enabled = True
            btnFromRunAll.Enabled = True
        Else
            btnFromRun.Enabled = False
            btnFromRunAll.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turns each data line into its code string: it drops everything before the first column
    ''' delimiter, removes the remaining delimiters and trims, so "P7,1,0,1" becomes "101". Each
    ''' line must contain the delimiter, because IndexOf returns -1 otherwise and Substring(-1)
    ''' throws. The Trim also removes a line feed left at the start of a line when text was split
    ''' only on the carriage return.
    ''' </summary>
    Private Function getArray(ByVal arrTemp() As String, ByVal cFileProperty As clsFileProperty) As Array
        Dim i As Integer
        Dim arrData() As String
        ReDim Preserve arrData(arrTemp.Length - 1)
        For i = 0 To arrTemp.Length - 1
            arrData(i) = arrTemp(i).Substring(arrTemp(i).IndexOf(cFileProperty.ColumnDelimiter))
            arrData(i) = arrData(i).Replace(cFileProperty.ColumnDelimiter, "").Trim()
        Next
        Return arrData
    End Function


    ''' <summary>
    ''' Returns a whole number from 0 to iRangMatrix - 1, since Rnd is below 1 and Int truncates;
    ''' for example 5 * 0.73 = 3.65 gives 3.
    ''' </summary>
    Private Function GetRnd(ByVal iRangMatrix As Integer) As Integer
        Dim iRnd As Integer = CInt(Int(iRangMatrix * Rnd()))
        Return iRnd
    End Function


#Region "Set Controls"
    ''' <summary>
    ''' Sizes the tab, lists and both grids from the maximised form's size, once at load time. Each
    ''' inner control is set a fixed margin smaller than its container.
    ''' </summary>
    Private Sub setControls()
        Cursor.Current = Cursors.WaitCursor
        ' Without the control box the user cannot close or resize the form from its title bar.
        Me.ControlBox = False
        Me.WindowState = FormWindowState.Maximized

        'Tab
        TabFrequ.Width = Me.Width - 20
        TabFrequ.Height = Me.Height - 10

        'Files
        lstFiles.Height = Me.Height - 150
        lstFilesToRun.Top = lstFiles.Top
        lstFilesToRun.Height = Me.Height - 150


        'Data Grid Merge
        GroupMergeFile.Width = TabFrequ.Width - 25
        GroupMergeFile.Height = TabFrequ.Height - 40

        DataGridMerge.Width = GroupMergeFile.Width - 15
        DataGridMerge.Height = GroupMergeFile.Height - 60

        'Data Grid Hs
        GroupHs.Width = TabFrequ.Width - 25
        GroupHs.Height = TabFrequ.Height - 40

        DataGridHs.Width = GroupHs.Width - 15
        DataGridHs.Height = GroupHs.Height - 60

        Cursor.Current = Cursors.Default
    End Sub
#End Region

    ''' <summary>
    ''' Lets the user choose another data folder, saves it in the configuration, reloads lstFiles
    ''' and clears the chosen list and myHT. File properties from the old folder therefore cannot
    ''' reach a merge.
    ''' </summary>
    Private Sub cmdPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPath.Click
        Dim cConfig As New Common.Config.clsConfig("")
        Dim sFolder As String = ""
        Dim sTitle As String = ""
        Try
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Common appends the file names to the folder, so it ends in "\".
                sFolder = FolderBrowserDialog1.SelectedPath() & "\"
            End If

            ' A cancelled dialog leaves sFolder empty, so nothing changes.
            If sFolder = "" Then
                Exit Sub
            End If

            txtVatPathFile.Text = sFolder

            'save in configuration file
            cConfig.FileDifAmongPopulations = sFolder
            ' Read back from the configuration, so sFilePath holds exactly what was stored.
            sFilePath = cConfig.FileDifAmongPopulations

            'refreshes list
            oCommonFunction.SetFilesList(sFolder, lstFiles, True)
            SetListBoxEnabled()
            ' lstFilesToRun and myHT are cleared together, because cmdMerge_Click looks up every
            ' listed item in myHT.
            lstFilesToRun.Items.Clear()
            myHT = New Hashtable()

        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, sTitle)
        End Try
    End Sub


    ''' <summary>
    ''' Runs the whole analysis in this order: it checks the input, computes the indices for each
    ''' file and their weighted mean, pools the rows, computes the pooled indices, shows DU and GU,
    ''' repeats the split at random txtSerialNumber times, and ranks the observed values among the
    ''' random ones. Shared class arrays pass values between these stages, so moving a stage changes
    ''' the results.
    ''' </summary>
    Private Sub cmdMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMerge.Click

        Dim myGroupNo As Hashtable = New Hashtable()

        Dim i, j, k, m As Integer

        Dim iStartFrom As Integer = 0
        Dim arrFile() As String
        Dim arrDataCode() As String
        Dim newRow() As String

        Dim myStr As StringBuilder
        Dim cFileProperty As clsFileProperty

        Dim total As Integer

        Dim arrMerge() As String
        Dim arrMerge1() As Single

        Dim iRowsAccumulate As Integer
        Dim myWithinPopulationDiversity As clsWithinPopulationDiversity

        Dim myDataTableMerge As DataTable = New DataTable()
        Dim myGridTableStyleMerge As DataGridTableStyle = New DataGridTableStyle()

        Dim myDataTableHs As DataTable = New DataTable()
        Dim myGridTableStyleHs As DataGridTableStyle = New DataGridTableStyle()

        Dim cIOFiles As Common.cIOFiles.clsIOFiles

        Dim tempA As Single
        Dim tempA2 As Single

        Dim arrNr As Hashtable
        Dim htVectorGroupComplete As Hashtable = New Hashtable()

        Cursor.Current = Cursors.WaitCursor

        Dim dstrGroupNo As String
        Dim oVectorGroup As VectorGroup
        Dim lMyNum As Long
        Dim arrX As Array
        Dim arrayNumber() As Integer
        Dim arrStringTemp() As String
        Dim arrRnd As Hashtable
        Dim iRnd As Integer
        Dim iRndIndex As Integer
        Dim iSerialNumber As Integer
        Dim iMySum As Integer
        Dim grdMerge, grdHs As DataGrid
        Dim oList As clsMessages
        Dim colomnsCount As Integer
        Dim myDataTable As DataTable
        Dim cDifferentialAssigmentProblem As clsDifferentialAssigmentProblem
        Dim differentialAssigmentProblem As Single

        Dim bCaptureInitialGroup As Boolean
        Dim arrInitialRndValue() As Integer


        ' A count of repeats and at least one chosen file are needed. The count must be a whole
        ' number, because CInt below throws on other text.
        If Trim(txtSerialNumber.Text).Equals("") Then
            MsgBox("Choose number !", MsgBoxStyle.Critical, "")
            txtSerialNumber.Focus()
            Exit Sub
        ElseIf lstFilesToRun.Items.Count <= 0 Then
            Dim sList As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115220", "Choose file !")
            MsgBox(sList, MsgBoxStyle.Critical, "")
            Me.TabFrequ.Enabled = True
            Exit Sub
        End If

        iSerialNumber = CInt(txtSerialNumber.Text)

        ' Fresh arrays, so a second click does not add to the totals of the first.
        arrDiversityParametersA = New Single(9) {}

        arrDiversityParametersA2 = New Single(9) {}

        arrDiversityParametersAccumulate = New Single(9) {}


        ' Each array holds N + 1 values: index 0 is the observed split and indices 1 to N are the
        ' random repeats. The ND arrays hold DU and the others hold GU.
        Dim NeiDiversity(iSerialNumber) As Single
        Dim NeiDiversityND(iSerialNumber) As Single
        Dim ADWSimpleMismatch(iSerialNumber) As Single
        Dim ADWSimpleMismatchND(iSerialNumber) As Single
        Dim ADWJaccardDissimilarity(iSerialNumber) As Single
        Dim ADWJaccardDissimilarityND(iSerialNumber) As Single
        Dim ADWDiceDissimilarity(iSerialNumber) As Single
        Dim ADWDiceDissimilarityND(iSerialNumber) As Single
        Dim ASPSimpleMismatch(iSerialNumber) As Single
        Dim ASPSimpleMismatchND(iSerialNumber) As Single
        Dim ASPJaccardDissimilarity(iSerialNumber) As Single
        Dim ASPJaccardDissimilarityND(iSerialNumber) As Single
        Dim ASPDiceDissimilarity(iSerialNumber) As Single
        Dim ASPDiceDissimilarityND(iSerialNumber) As Single

        Dim Si(iSerialNumber) As Single
        Dim ShaNon(iSerialNumber) As Single
        Dim SiND(iSerialNumber) As Single
        Dim ShaNonND(iSerialNumber) As Single

        oMessages = clsMessages.getInstance()
        With oMessages
            ' The names are read from the message file, with the short English names as fallbacks.
            arrDiversityParametersName(0) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115890", " ")
            arrDiversityParametersName(1) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115900", "Hs")
            arrDiversityParametersName(2) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115980", "ADWsm")
            arrDiversityParametersName(3) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115990", "ADWj")
            arrDiversityParametersName(4) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M116000", "ADWd")
            arrDiversityParametersName(5) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M116010", "KWm")
            arrDiversityParametersName(6) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M116020", "KWj")
            arrDiversityParametersName(7) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M116030", "KWd")
            arrDiversityParametersName(8) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106900", "Si")
            arrDiversityParametersName(9) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M107300", "SH")
        End With


#Region "Hs Difference : DataGridMerge"

        grdMerge = Me.DataGridMerge

        grdMerge.TableStyles.Clear()
        grdMerge.ReadOnly = True
        grdMerge.CaptionVisible = False


        oList = oMessages

        Call oCommonFunction.setColomnsToGrid("File Name", 180, myDataTableMerge, myGridTableStyleMerge)

        ' Starts at 1, because "File Name" already stands in for the blank name at index 0, giving
        ' ten grid columns to match the ten-cell rows.
        For i = 1 To arrDiversityParametersName.Length - 1
            Call oCommonFunction.setColomnsToGrid(arrDiversityParametersName(i), 50, myDataTableMerge, myGridTableStyleMerge)
        Next

        oList = Nothing

        myGridTableStyleMerge.AllowSorting = False
        grdMerge.TableStyles.Add(myGridTableStyleMerge)
#End Region


        H = 0

        total = 0
        iRowsAccumulate = 0

        myStr = New StringBuilder

        myDataTable = myDataTableMerge

        ' The column count is taken from the first chosen file. btnToRun_Click compares every
        ' later file with that first file before adding it.
        cFileProperty = CType(myHT(lstFilesToRun.Items.Item(0)), clsFileProperty)
        colomnsCount = CInt(oCommonFunction.getColomnsCount(cFileProperty.FilePath))

        cDifferentialAssigmentProblem = New clsDifferentialAssigmentProblem()

        ' lMyNum numbers the pooled records from 1 in the order files are read, and arrNr maps
        ' that number to the 1-based number of the file the record came from.
        lMyNum = 1
        arrNr = New Hashtable()

        ' Files are read in list order; i is zero-based, and i + 1 serves as the file number in
        ' arrNr and VectorGroup.
        For i = 0 To lstFilesToRun.Items.Count - 1
            ReDim arrFile(0)

            cFileProperty = CType(myHT(lstFilesToRun.Items.Item(i)), clsFileProperty)
            ' The row count weights this file's indices in the AW sums below.
            total = CInt(oCommonFunction.getRowsCount(cFileProperty.FilePath))

            myWithinPopulationDiversity = New clsWithinPopulationDiversity()

            myWithinPopulationDiversity.cFileProperty = cFileProperty
            myWithinPopulationDiversity.AllowArithmeticSimple = True
            myWithinPopulationDiversity.AllowArithmeticJaccard = True
            myWithinPopulationDiversity.AllowArithmeticDice = True
            ' Called without data, so it works from the cFileProperty set just above.
            myWithinPopulationDiversity.getIndexs()

            Call addRowToGrid(myDataTableMerge, CStr(lstFilesToRun.Items.Item(i)), myWithinPopulationDiversity)

            arrDiversityParametersAccumulate(0) = 0 'force to 0
            ' Weighting by row count makes AW a mean per row rather than per file; for example, 10
            ' rows with Hs 0.5 and 30 rows with Hs 0.3 give (5 + 9) / 40 = 0.35.
            arrDiversityParametersAccumulate(1) += myWithinPopulationDiversity.NeiDiversity * total
            arrDiversityParametersAccumulate(2) += myWithinPopulationDiversity.ADWSimpleMismatch * total
            arrDiversityParametersAccumulate(3) += myWithinPopulationDiversity.ADWJaccardDissimilarity * total
            arrDiversityParametersAccumulate(4) += myWithinPopulationDiversity.ADWDiceDissimilarity * total
            arrDiversityParametersAccumulate(5) += myWithinPopulationDiversity.ASPSimpleMismatch * total
            arrDiversityParametersAccumulate(6) += myWithinPopulationDiversity.ASPJaccardDissimilarity * total
            arrDiversityParametersAccumulate(7) += myWithinPopulationDiversity.ASPDiceDissimilarity * total
            arrDiversityParametersAccumulate(8) += myWithinPopulationDiversity.Simpson * total
            arrDiversityParametersAccumulate(9) += myWithinPopulationDiversity.Shannon * total

            iRowsAccumulate += total

            ' The raw lines of every file are gathered here to build the pooled data set and the
            ' merge log.
            myStr.Append(oCommonFunction.getDataCode(cFileProperty)).Append(ControlChars.CrLf)

            ' CChar keeps only the first character of the vbCrLf row delimiter, so the split is on
            ' the carriage return and later pieces start with a line feed, which getArray trims
            ' away.
            arrDataCode = oCommonFunction.getDataCode(cFileProperty).Split(CChar(cFileProperty.RowDelimiter))
            arrFile = CType(getArray(arrDataCode, cFileProperty), String())

            cDifferentialAssigmentProblem.addGroop(arrFile, i)

            For j = 0 To arrFile.Length - 1
                dstrGroupNo = arrFile(j)


                arrNr.Add(lMyNum.ToString, i + 1)
                ' htVectorGroupComplete maps each code string to the set of file numbers where it
                ' occurs. A code repeated inside one file is recorded once, so Count > 1 means the
                ' code is shared between files.
                If htVectorGroupComplete.ContainsKey(dstrGroupNo) Then
                    oVectorGroup = CType(htVectorGroupComplete(dstrGroupNo), VectorGroup)

                    If Not oVectorGroup.htVectorGroup.ContainsKey(i + 1) Then
                        oVectorGroup.htVectorGroup.Add(i + 1, dstrGroupNo)
                    End If

                Else
                    oVectorGroup = New VectorGroup()
                    oVectorGroup.myGroupNumber = i + 1
                    oVectorGroup.htVectorGroup.Add(i + 1, dstrGroupNo)
                    htVectorGroupComplete.Add(dstrGroupNo, oVectorGroup)
                End If

                lMyNum += 1
            Next
        Next


        ' The DifAS row fills only its first value cell; the other cells stay empty.
        differentialAssigmentProblem = cDifferentialAssigmentProblem.getDifferentialAssigmentProblem(0)

        newRow = New String(9) {}
        newRow(0) = "DifAS"
        newRow(1) = CStr(differentialAssigmentProblem)
        myDataTable.Rows.Add(newRow)

        Call addRowToGrid(myDataTableMerge, "AW", arrDiversityParametersAccumulate, iRowsAccumulate)

        ' The pooled lines are split on the carriage return, so every line after the first keeps a
        ' leading line feed. This matters to the comma split further down only in the first field,
        ' which holds the label.
        arrMerge = myStr.ToString.Trim().Split(ControlChars.Cr)

        ' Logs go to the folder MergeLog beside the data files, which is created when it does not
        ' exist.
        Dim sLogFolder As String = System.IO.Path.Combine(sFilePath, "MergeLog")
        ' The folder is created on the first run; later runs write into the same place.
        If Not System.IO.Directory.Exists(sLogFolder) Then
            System.IO.Directory.CreateDirectory(sLogFolder)
        End If

        cIOFiles = New Common.cIOFiles.clsIOFiles(System.IO.Path.Combine(sLogFolder, "MergeFile.txt"))

        cIOFiles.Xml = myStr.ToString()
        cIOFiles.WriteFile()


        ' The last file's property supplies the delimiter for the pooled lines, which holds
        ' because btnToRun_Click gives every file a comma.
        arrFile = CType(getArray(arrMerge, cFileProperty), String())
        myWithinPopulationDiversity = New clsWithinPopulationDiversity()

        myWithinPopulationDiversity.AllowArithmeticSimple = True
        myWithinPopulationDiversity.AllowArithmeticJaccard = True
        myWithinPopulationDiversity.AllowArithmeticDice = True

        myWithinPopulationDiversity.getIndexs(arrFile)


        arrDiversityParametersA(1) = CType(myWithinPopulationDiversity.NeiDiversity, Single)
        arrDiversityParametersA(2) = CType(myWithinPopulationDiversity.ADWSimpleMismatch, Single)
        arrDiversityParametersA(3) = CType(myWithinPopulationDiversity.ADWJaccardDissimilarity, Single)
        arrDiversityParametersA(4) = CType(myWithinPopulationDiversity.ADWDiceDissimilarity, Single)
        arrDiversityParametersA(5) = CType(myWithinPopulationDiversity.ASPSimpleMismatch, Single)
        arrDiversityParametersA(8) = CType(myWithinPopulationDiversity.Simpson, Single)
        arrDiversityParametersA(9) = CType(myWithinPopulationDiversity.Shannon, Single)


        Dim cnt As Integer = 0
        Dim dRec As Long

        'value
        ' Key: index of list
        ' value: group number
        ' ex: index: 45, group: 3

        arrX = myWithinPopulationDiversity.arrCSimple
        ' arrCSimple is read from index 1, and each value is a 1-based record number paired with
        ' record i. A pair counts when the two records come from different files, or when they
        ' share a file but the partner's code also occurs in another file.
        For i = 1 To arrX.Length - 1
            dRec = CLng(arrX(i))
            dstrGroupNo = arrFile(dRec - 1)

            oVectorGroup = CType(htVectorGroupComplete(dstrGroupNo), VectorGroup)
            If arrNr(i.ToString) <> arrNr(dRec.ToString) Then
                cnt += 1
            Else
                'In group
                If oVectorGroup.htVectorGroup.Count > 1 Then
                    cnt += 1
                End If
            End If
        Next

        ' "/" is floating division in Visual Basic, so for example 15 counted pairs out of 20
        ' records give 1 - 0.75 = 0.25.
        differentialAssigmentProblem = CType((1 - cnt / arrFile.Length), Single)

        '
        ' Start Random
        '
        differentialAssigmentProblem = cDifferentialAssigmentProblem.getMoveDifferentialAssigmentProblem(0)

        arrRnd = New Hashtable()

        ReDim Preserve arrayNumber(arrFile.Length - 1)
        ReDim Preserve arrStringTemp(arrFile.Length - 1)

        bCaptureInitialGroup = True

        'Create random group
        For j = 0 To arrFile.Length - 1

            bCaptureInitialGroup = True

            Do While bCaptureInitialGroup

                ' Retries grow as the list fills; for n records the expected number of draws is
                ' about n times ln n.
                iRndIndex = GetRnd(arrFile.Length)

                If Not arrRnd.ContainsKey(iRndIndex) Then
                    bCaptureInitialGroup = False

                    arrayNumber(j) = iRndIndex
                    arrStringTemp(j) = arrFile(arrayNumber(j))

                    arrRnd.Add(iRndIndex, iRndIndex)

                End If
            Loop

        Next

        myWithinPopulationDiversity = New clsWithinPopulationDiversity()

        myWithinPopulationDiversity.AllowArithmeticSimple = True
        myWithinPopulationDiversity.AllowArithmeticJaccard = True
        myWithinPopulationDiversity.AllowArithmeticDice = True

        ' The same pooled codes in a random order give the indices that the HU row below shows and
        ' that every repeat compares against.
        myWithinPopulationDiversity.getIndexs(arrStringTemp)


        arrDiversityParametersA(1) = CType(myWithinPopulationDiversity.NeiDiversity, Single)
        arrDiversityParametersA(2) = CType(myWithinPopulationDiversity.ADWSimpleMismatch, Single)
        arrDiversityParametersA(3) = CType(myWithinPopulationDiversity.ADWJaccardDissimilarity, Single)
        arrDiversityParametersA(4) = CType(myWithinPopulationDiversity.ADWDiceDissimilarity, Single)
        arrDiversityParametersA(5) = CType(myWithinPopulationDiversity.ASPSimpleMismatch, Single)
        arrDiversityParametersA(6) = CType(myWithinPopulationDiversity.ASPJaccardDissimilarity, Single)
        arrDiversityParametersA(7) = CType(myWithinPopulationDiversity.ASPDiceDissimilarity, Single)
        arrDiversityParametersA(8) = CType(myWithinPopulationDiversity.Simpson, Single)
        arrDiversityParametersA(9) = CType(myWithinPopulationDiversity.Shannon, Single)



        Dim cnt1 As Integer = 0
        differentialAssigmentProblem = CType(0, Single)

        arrX = myWithinPopulationDiversity.arrCSimple

        ReDim Preserve arrInitialRndValue(arrX.Length - 1)

        'get init values
        For i = 1 To arrX.Length - 1
            ' Maps each partner position in the shuffled list back to its 1-based record number;
            ' for example, if arrX(i) is 3 and arrayNumber(2) is 7, the partner is original record
            ' 8.
            arrInitialRndValue(i) = arrayNumber(CInt(arrX(i) - 1)) + 1
        Next

        For i = 1 To arrInitialRndValue.Length - 1
            dRec = arrInitialRndValue(i)
            dstrGroupNo = arrFile(dRec - 1)

            oVectorGroup = CType(htVectorGroupComplete(dstrGroupNo), VectorGroup)
            ' The record at shuffled position i is original record arrayNumber(i - 1) + 1, so the
            ' file test of the earlier count is made on original record numbers.
            If arrNr((arrayNumber(i - 1) + 1).ToString) <> arrNr(dRec.ToString) Then
                cnt1 += 1
            Else
                'In group
                If oVectorGroup.htVectorGroup.Count > 1 Then
                    cnt1 += 1
                End If
            End If
        Next

        differentialAssigmentProblem = CType((1 - cnt1 / arrStringTemp.Length), Single)

        differentialAssigmentProblem = cDifferentialAssigmentProblem.getMoveDifferentialAssigmentProblemAverage(0, 10)


#Region "MoveAverage"

        arrDiversityParametersA(6) = CType(myWithinPopulationDiversity.ASPJaccardDissimilarity, Single)
        arrDiversityParametersA(7) = CType(myWithinPopulationDiversity.ASPDiceDissimilarity, Single)
        arrDiversityParametersA(8) = CType(myWithinPopulationDiversity.Simpson, Single)
        arrDiversityParametersA(9) = CType(myWithinPopulationDiversity.Shannon, Single)


        ' HU is the pooled row, shown after the AW row of the observed split.
        Call addRowToGrid(myDataTableMerge, "HU", myWithinPopulationDiversity)

        newRow = New String(9) {}
        newRow(0) = "DU=HU-AW"
        For i = 1 To arrDiversityParametersAccumulate.Length - 1
            ' DU is the pooled value minus the row-weighted mean of the files; for example, HU
            ' 0.40 and AW 0.30 give 0.1000.
            newRow(i) = Format(arrDiversityParametersA(i) - arrDiversityParametersAccumulate(i) / iRowsAccumulate, "0.0000")
        Next

        ' Values are read back from the rounded text, so the stored observed DU has four decimals,
        ' like the random ones it is ranked against.
        NeiDiversityND(0) = CSng(newRow(1))
        ADWSimpleMismatchND(0) = CSng(newRow(2))
        ADWJaccardDissimilarityND(0) = CSng(newRow(3))
        ADWDiceDissimilarityND(0) = CSng(newRow(4))
        ASPSimpleMismatchND(0) = CSng(newRow(5))
        ASPJaccardDissimilarityND(0) = CSng(newRow(6))
        ASPDiceDissimilarityND(0) = CSng(newRow(7))
        SiND(0) = CSng(newRow(8))
        ShaNonND(0) = CSng(newRow(9))

        myDataTable.Rows.Add(newRow)

        newRow = New String(9) {}
        newRow(0) = "GU=DU/HU"
        For i = 1 To arrDiversityParametersAccumulate.Length - 1
            tempA = arrDiversityParametersA(i)
            tempA2 = arrDiversityParametersAccumulate(i) / iRowsAccumulate
            ' GU is DU as a share of HU; with HU 0.40 and AW 0.30 this is 0.10 / 0.40 = 0.2500.
            newRow(i) = Format((tempA - tempA2) / tempA, "0.0000")
        Next

        NeiDiversity(0) = CSng(newRow(1))
        ADWSimpleMismatch(0) = CSng(newRow(2))
        ADWJaccardDissimilarity(0) = CSng(newRow(3))
        ADWDiceDissimilarity(0) = CSng(newRow(4))
        ASPSimpleMismatch(0) = CSng(newRow(5))
        ASPJaccardDissimilarity(0) = CSng(newRow(6))
        ASPDiceDissimilarity(0) = CSng(newRow(7))
        Si(0) = CSng(newRow(8))
        ShaNon(0) = CSng(newRow(9))

        myDataTable.Rows.Add(newRow)

#End Region


        With grdMerge
            myDataTable.DefaultView.AllowNew = False
            .DataSource = myDataTable.DefaultView
        End With

#Region "Merge (Many times)"
        ' Each repeat deals the pooled lines at random into files of the original sizes, and its
        ' DU and GU are stored at index k.
        For k = 1 To CInt(txtSerialNumber.Text)

            arrDiversityParametersA2 = New Single(9) {}
            arrDiversityParametersAccumulate = New Single(9) {}
            arrMerge1 = New Single(colomnsCount - 1) {}

            iRowsAccumulate = 0

            ' myGroupNo is shared by all files of one repeat, so a pooled line goes to at most one
            ' file per repeat.
            myGroupNo = New Hashtable()

            For i = 0 To lstFilesToRun.Items.Count - 1

                iStartFrom = 0

                myStr = New StringBuilder

                cFileProperty = CType(myHT(lstFilesToRun.Items.Item(i)), clsFileProperty)
                total = CInt(oCommonFunction.getRowsCount(cFileProperty.FilePath))

                ' Each random file keeps its source file's row count, so the weights in AW stay
                ' the same as in the observed split.
                ReDim arrFile(total - 1)

                ' The loop ends only when total unused lines have been found, so the row counts of
                ' all files together must not exceed arrMerge.Length.
                While Not (iStartFrom = total)

                    iRnd = GetRnd(arrMerge.Length)

                    If Not myGroupNo.ContainsKey(iRnd.ToString()) Then
                        myGroupNo.Add(iRnd.ToString(), iRnd.ToString())

                        ' The raw pooled lines still carry their label field, which the column
                        ' count below skips with j + 1.
                        arrFile(iStartFrom) = arrMerge(iRnd)
                        myStr.Append(arrMerge(iRnd)).Append(ControlChars.CrLf)

                        iStartFrom += 1
                    End If

                End While

                ' For each data column, the share of this file's lines holding "1" is added to
                ' arrMerge1; for example, 3 of 12 lines adds 0.25. The split is fixed on a comma.
                For j = 0 To colomnsCount - 1
                    iMySum = 0

                    For m = 0 To arrFile.Length - 1
                        arrStringTemp = arrFile(m).Split(","c)
                        If arrStringTemp(j + 1).Equals("1") Then
                            iMySum += 1
                        End If
                    Next
                    arrMerge1(j) += iMySum / total
                Next


                ' Each random file is logged as repeat_file_name, for example "5_0_" followed by
                ' the file name for repeat 5 and the first file.
                cIOFiles = New Common.cIOFiles.clsIOFiles(System.IO.Path.Combine(sLogFolder, k & "_" & i & "_" & cFileProperty.FileName & ".txt"))
                cIOFiles.Xml = myStr.ToString()
                cIOFiles.WriteFile()

                ' The raw lines are turned into code strings only after the column count above,
                ' which needs the separate fields.
                arrFile = CType(getArray(arrFile, cFileProperty), String())


                myWithinPopulationDiversity = New clsWithinPopulationDiversity()
                myWithinPopulationDiversity.AllowArithmeticSimple = True
                myWithinPopulationDiversity.AllowArithmeticJaccard = True
                myWithinPopulationDiversity.AllowArithmeticDice = True

                myWithinPopulationDiversity.getIndexs(arrFile)

                Call addRowToGrid(myDataTableMerge, k & "_" & i & "_" & cFileProperty.FileName, myWithinPopulationDiversity)

                arrDiversityParametersAccumulate(0) = 0 'force to 0
                arrDiversityParametersAccumulate(1) += myWithinPopulationDiversity.NeiDiversity * total
                arrDiversityParametersAccumulate(2) += myWithinPopulationDiversity.ADWSimpleMismatch * total
                arrDiversityParametersAccumulate(3) += myWithinPopulationDiversity.ADWJaccardDissimilarity * total
                arrDiversityParametersAccumulate(4) += myWithinPopulationDiversity.ADWDiceDissimilarity * total
                arrDiversityParametersAccumulate(5) += myWithinPopulationDiversity.ASPSimpleMismatch * total
                arrDiversityParametersAccumulate(6) += myWithinPopulationDiversity.ASPJaccardDissimilarity * total
                arrDiversityParametersAccumulate(7) += myWithinPopulationDiversity.ASPDiceDissimilarity * total
                arrDiversityParametersAccumulate(8) += myWithinPopulationDiversity.Simpson * total
                arrDiversityParametersAccumulate(9) += myWithinPopulationDiversity.Shannon * total

                arrDiversityParametersA2(0) = 0 'force to 0
                arrDiversityParametersA2(1) += myWithinPopulationDiversity.NeiDiversity
                arrDiversityParametersA2(2) += myWithinPopulationDiversity.ADWSimpleMismatch
                arrDiversityParametersA2(3) += myWithinPopulationDiversity.ADWJaccardDissimilarity
                arrDiversityParametersA2(4) += myWithinPopulationDiversity.ADWDiceDissimilarity
                arrDiversityParametersA2(5) += myWithinPopulationDiversity.ASPSimpleMismatch
                arrDiversityParametersA2(6) += myWithinPopulationDiversity.ASPJaccardDissimilarity
                arrDiversityParametersA2(7) += myWithinPopulationDiversity.ASPDiceDissimilarity
                arrDiversityParametersA2(8) += myWithinPopulationDiversity.Simpson * total
                arrDiversityParametersA2(9) += myWithinPopulationDiversity.Shannon * total

                iRowsAccumulate += total
            Next

            ' AW for this repeat uses the same weighting as the observed split.
            Call addRowToGrid(myDataTableMerge, "AW", arrDiversityParametersAccumulate, iRowsAccumulate)

            newRow = New String(9) {}
            newRow(0) = "HU"
            ' HU does not change between repeats, because the pooled rows are the same; it is
            ' shown again beside each repeat's AW.
            For i = 1 To arrDiversityParametersA.Length - 1
                newRow(i) = Format(arrDiversityParametersA(i), "0.0000")
            Next
            myDataTable.Rows.Add(newRow)

            newRow = New String(9) {}
            newRow(0) = "DU=HU-AW"
            For i = 1 To arrDiversityParametersAccumulate.Length - 1
                newRow(i) = Format(arrDiversityParametersA(i) - arrDiversityParametersAccumulate(i) / iRowsAccumulate, "0.0000")
            Next

            NeiDiversityND(k) = CSng(newRow(1))
            ADWSimpleMismatchND(k) = CSng(newRow(2))
            ADWJaccardDissimilarityND(k) = CSng(newRow(3))
            ADWDiceDissimilarityND(k) = CSng(newRow(4))
            ASPSimpleMismatchND(k) = CSng(newRow(5))
            ASPJaccardDissimilarityND(k) = CSng(newRow(6))
            ASPDiceDissimilarityND(k) = CSng(newRow(7))
            SiND(k) = CSng(newRow(8))
            ShaNonND(k) = CSng(newRow(9))

            myDataTable.Rows.Add(newRow)

            newRow = New String(9) {}
            newRow(0) = "GU=DU/HU"
            For i = 1 To arrDiversityParametersAccumulate.Length - 1
                tempA = arrDiversityParametersA(i)
                tempA2 = arrDiversityParametersAccumulate(i) / iRowsAccumulate
                newRow(i) = Format((tempA - tempA2) / tempA, "0.0000")
            Next

            NeiDiversity(k) = CSng(newRow(1))
            ADWSimpleMismatch(k) = CSng(newRow(2))
            ADWJaccardDissimilarity(k) = CSng(newRow(3))
            ADWDiceDissimilarity(k) = CSng(newRow(4))
            ASPSimpleMismatch(k) = CSng(newRow(5))
            ASPJaccardDissimilarity(k) = CSng(newRow(6))
            ASPDiceDissimilarity(k) = CSng(newRow(7))
            Si(k) = CSng(newRow(8))
            ShaNon(k) = CSng(newRow(9))

            myDataTable.Rows.Add(newRow)

        Next k

#End Region


#Region "Hs Result : DataGridHs"

        ' The summary grid has a name column, the observed value, its significance and one column
        ' for each of the N + 1 sorted values.
        grdHs = Me.DataGridHs

        grdHs.TableStyles.Clear()
        grdHs.ReadOnly = True
        grdHs.CaptionVisible = False

        Call oCommonFunction.setColomnsToGrid(" Name", 180, myDataTableHs, myGridTableStyleHs)
        Call oCommonFunction.setColomnsToGrid(" Original", 50, myDataTableHs, myGridTableStyleHs)
        Call oCommonFunction.setColomnsToGrid("Significance", 50, myDataTableHs, myGridTableStyleHs)

        For i = 0 To CInt(txtSerialNumber.Text)
            Call oCommonFunction.setColomnsToGrid("I" & (i + 1), 50, myDataTableHs, myGridTableStyleHs)
        Next

        myGridTableStyleMerge.AllowSorting = False

        grdHs.TableStyles.Add(myGridTableStyleHs)
#End Region

        ' Each index gets a GU row and a DU row, with a blank row between index pairs.
        Call addRowToGridIndexResult("Hs_GU", myDataTableHs, NeiDiversity)
        Call addRowToGridIndexResult("Hs_DU", myDataTableHs, NeiDiversityND)

        Call addRowToGridEmptyRow(myDataTableHs)

        Call addRowToGridIndexResult("ADWm_GU", myDataTableHs, ADWSimpleMismatch)
        Call addRowToGridIndexResult("ADWm_DU", myDataTableHs, ADWSimpleMismatchND)
        Call addRowToGridEmptyRow(myDataTableHs)

        Call addRowToGridIndexResult("ADWj_GU", myDataTableHs, ADWJaccardDissimilarity)
        Call addRowToGridIndexResult("ADWj_DU", myDataTableHs, ADWJaccardDissimilarityND)
        Call addRowToGridEmptyRow(myDataTableHs)

        Call addRowToGridIndexResult("ADWd_GU", myDataTableHs, ADWDiceDissimilarity)
        Call addRowToGridIndexResult("ADWd_DU", myDataTableHs, ADWDiceDissimilarityND)
        Call addRowToGridEmptyRow(myDataTableHs)

        Call addRowToGridIndexResult("KWm_GU", myDataTableHs, ASPSimpleMismatch)
        Call addRowToGridIndexResult("KWm_DU", myDataTableHs, ASPSimpleMismatchND)
        Call addRowToGridEmptyRow(myDataTableHs)

        Call addRowToGridIndexResult("KWj_GU", myDataTableHs, ASPJaccardDissimilarity)
        Call addRowToGridIndexResult("KWj_DU", myDataTableHs, ASPJaccardDissimilarityND)
        Call addRowToGridEmptyRow(myDataTableHs)

        Call addRowToGridIndexResult("KWd_GU", myDataTableHs, ASPDiceDissimilarity)
        Call addRowToGridIndexResult("KWd_DU", myDataTableHs, ASPDiceDissimilarityND)
        Call addRowToGridEmptyRow(myDataTableHs)

        Call addRowToGridIndexResult("Si_GU", myDataTableHs, Si)
        Call addRowToGridIndexResult("Si_DU", myDataTableHs, SiND)
        Call addRowToGridEmptyRow(myDataTableHs)

        Call addRowToGridIndexResult("SH_GU", myDataTableHs, ShaNon)
        Call addRowToGridIndexResult("SH_DU", myDataTableHs, ShaNonND)

        With grdHs
            myDataTableHs.DefaultView.AllowNew = False
            .DataSource = myDataTableHs.DefaultView
        End With

        Cursor.Current = Cursors.Default
        MsgBox("Ok !")

    End Sub
    ''' <summary>
    ''' An all-empty row used as a spacer; cells after the end of the array also stay empty.
    ''' </summary>
    Private Sub addRowToGridEmptyRow(ByVal myDataTableHs As DataTable)
        Dim newRow(CInt(CDbl(txtSerialNumber.Text) + 2)) As String

        myDataTableHs.Rows.Add(newRow)
    End Sub
    ''' <summary>
    ''' Puts the observed value from index 0 in the Original column, sorts the values and uses the
    ''' sorted position of the observed value as its significance. Array.Sort reorders the caller's
    ''' array itself, so each array must be passed once, after all its values are filled.
    ''' </summary>
    Private Sub addRowToGridIndexResult(ByVal title As String, ByVal myDataTableHs As DataTable, ByVal arrTemp As Array)
        Dim iGev As Integer
        Dim lPosByValue As Integer

        Dim newRow(CInt(CDbl(txtSerialNumber.Text) + 3)) As String

        newRow(0) = title
        newRow(1) = CType(arrTemp(0), String)

        System.Array.Sort(arrTemp)
        ' BinarySearch needs the sorted order from the line above. When values tie, it may return
        ' any of the equal positions.
        lPosByValue = Array.BinarySearch(arrTemp, CSng(newRow(1)))

        ' The position is divided by the highest index; for example, with 20 repeats there are 21
        ' values, and an observed value at sorted index 19 gives 19 / 20 = 0.95.
        newRow(2) = CType((lPosByValue / (arrTemp.Length - 1)), String)

        For iGev = 0 To arrTemp.Length - 1
            newRow(iGev + 3) = CType(arrTemp(iGev), String)
        Next

        myDataTableHs.Rows.Add(newRow)

    End Sub

    ''' <summary>
    ''' Writes a row whose cells are each A2 sum divided by iFilesCount, rounded to four decimals.
    ''' </summary>
    Private Sub addRowToGridAstar(ByVal myDataTableConv As DataTable, ByVal fileName As String, ByVal iFilesCount As Integer)
        Dim a As Integer
        Dim newRow() As String

        Dim variable As Single

        newRow = New String(9) {}

        newRow(0) = fileName ' Rows name
        For a = 1 To arrDiversityParametersA2.Length - 1
            variable = arrDiversityParametersA2(a) / iFilesCount
            newRow(a) = Format(variable, "0.0000")
        Next


        myDataTableConv.Rows.Add(newRow)

    End Sub
    ''' <summary>
    ''' Turns accumulated weighted sums into row-weighted means by dividing each by the total row
    ''' count; cell 0 holds the row name.
    ''' </summary>
    Private Sub addRowToGrid(ByVal myDataTableConv As DataTable, ByVal fileName As String, ByVal arrDiversityParametersAccumulate As Array, ByVal iRowsAccumulate As Integer)
        Dim i As Integer
        Dim newRow() As String
        newRow = New String(9) {}

        newRow(0) = fileName ' Rows name
        For i = 1 To arrDiversityParametersAccumulate.Length - 1
            newRow(i) = Format(arrDiversityParametersAccumulate(i) / iRowsAccumulate, "0.0000")
        Next

        myDataTableConv.Rows.Add(newRow)
    End Sub

    ''' <summary>
    ''' Writes one ten-cell row with the nine indices of an already computed diversity object, in
    ''' the same column order as the grid.
    ''' </summary>
    Private Sub addRowToGrid(ByVal myDataTableConv As DataTable, ByVal fileName As String, ByVal w As clsWithinPopulationDiversity)
        Dim newRow(9) As String


        newRow(0) = fileName ' Rows name
        newRow(1) = Format(w.NeiDiversity, "0.0000")
        newRow(2) = Format(w.ADWSimpleMismatch, "0.0000")
        newRow(3) = Format(w.ADWJaccardDissimilarity, "0.0000")
        newRow(4) = Format(w.ADWDiceDissimilarity, "0.0000")
        newRow(5) = Format(w.ASPSimpleMismatch, "0.0000")
        newRow(6) = Format(w.ASPJaccardDissimilarity, "0.0000")
        newRow(7) = Format(w.ASPDiceDissimilarity, "0.0000")
        newRow(8) = Format(w.Simpson, "0.0000")
        newRow(9) = Format(w.Shannon, "0.0000")

        myDataTableConv.Rows.Add(newRow)
    End Sub

    ''' <summary>
    ''' Moves the selected file into lstFilesToRun and records its comma and CRLF delimiters in
    ''' myHT. Every file after the first must pass the column and name check against the first
    ''' chosen file.
    ''' </summary>
    Private Sub btnToRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToRun.Click
        Dim sList As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105800", "Choose file !")
        Dim xItem As String
        Dim sExt As String
        Dim RowDelimiter As String
        Dim ColumnDelimiter As String
        Dim bResult As Boolean

        If IsNothing(lstFiles.SelectedItem) Then
            MsgBox(sList)
            Exit Sub
        End If

        xItem = CType(lstFiles.SelectedItem, String)
        sExt = xItem.Substring(xItem.IndexOf("."c) + 1)

        If lstFilesToRun.Items.Count >= 1 Then

            '##########################################################
            '' Check the columns and name

            bResult = oCommonFunction.getColomnsAndName(sFilePath, xItem, _
                CType(lstFilesToRun.Items.Item(0), String), "Merge")
            If Not bResult Then Exit Sub

        End If

        RowDelimiter = vbCrLf
        ColumnDelimiter = ","

        ' cmdMerge_Click later looks up myHT by this item text, so the entry stored here is the
        ' one it finds.
        oCommonFunction.SetFileProperty(xItem, RowDelimiter, _
            ColumnDelimiter, sFilePath, myHT)

        lstFilesToRun.Items.Add(lstFiles.SelectedItem)
        lstFilesToRun.SelectedIndex = lstFilesToRun.Items.Count - 1
        ' The list positions are read before the item leaves lstFiles, because RemoveAt uses the
        ' old index.
        lstFiles.Items.RemoveAt(lstFiles.SelectedIndex)

        SetListBoxEnabled()
    End Sub

    ''' <summary>
    ''' Returns the selected chosen file to lstFiles and drops its myHT entry, so a merge no longer
    ''' sees it.
    ''' </summary>
    Private Sub btnFromRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFromRun.Click
        Dim sList As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105900", "Choose file !")
        Dim xItemFromRun As String

        If IsNothing(lstFilesToRun.SelectedItem) Then
            MsgBox(sList, MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        xItemFromRun = CType(lstFilesToRun.SelectedItem, String)
        lstFiles.Items.Add(xItemFromRun)
        lstFiles.SelectedIndex = lstFiles.Items.Count - 1
        lstFilesToRun.Items.RemoveAt(lstFilesToRun.SelectedIndex)

        myHT.Remove(xItemFromRun)

        SetListBoxEnabled()
    End Sub

    ''' <summary>
    ''' Moving every file is left to Common, which checks, moves and registers each one in myHT; the
    ''' buttons are then updated.
    ''' </summary>
    Private Sub btnToRunAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToRunAll.Click
        oCommonFunction.getColomnsAndNameForAllFiles(sFilePath, lstFiles, lstFilesToRun, myHT, "Merge")
        SetListBoxEnabled()
    End Sub

    ''' <summary>
    ''' Returns every chosen file to lstFiles and empties myHT, so both lists and the table stay in
    ''' step.
    ''' </summary>
    Private Sub btnFromRunAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFromRunAll.Click
        For Each xItemFromRun As String In lstFilesToRun.Items
            lstFiles.Items.Add(xItemFromRun)
        Next
        lstFilesToRun.Items.Clear()
        myHT.Clear()
        SetListBoxEnabled()
    End Sub

    Private Enum eDissimilarity
        SimpleMismatch
        JaccardDissimilarity
        DiceDissimilarity
    End Enum

    ''' <summary>
    ''' Records, for one code string, the file numbers it occurs in (as keys of htVectorGroup) and
    ''' the first file it was seen in.
    ''' </summary>
    Private Class VectorGroup
        Public htVectorGroup As Hashtable
        Public myGroupNumber As Long

        Public Sub New()
            htVectorGroup = New Hashtable()
        End Sub
    End Class

End Class
