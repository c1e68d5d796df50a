' Fills the result grids for diversity analysis: a grid of population files with their comments, a
' within-population table of averaged diversity indices, and square between-population matrices.
' Every grid is built the same way. Columns and a DataGridTableStyle come from setColomnsToGrid,
' rows go into a DataTable, and the table's DefaultView becomes the DataSource with new-row entry
' turned off. The populations are the items of lstFilesToRun, each mapped through myHT to a
' clsFileProperty, and their list position gives the P1, P2 and later labels. DoSomeWork1 computes
' each pair of populations and writes into matrices that setDataGridsBetweenPopulationDiversity
' must have shaped first, because cells are addressed by row and column index.
Option Explicit On
Imports System.Data
Imports Common
Imports MWA.Progress

Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists each population to run with its label, file name and comment, one row per
    ''' lstFilesToRun item in list order. The label is the localized prefix plus the 1-based
    ''' position, so the third item shows as "P3" when the message lookup falls back to its default.
    ''' </summary>
    Private Sub setFilesComment()

        Dim i As Long
        Dim sP As String
        Dim MyTableComment As New DataTable
        Dim myTableFilesComment As New DataGridTableStyle

        With DataGridFilesComment

            ' Keeps a 20-pixel margin inside the group box. The comments column below gets
            ' GroupBoxFilesComment.Width - 250, the space left after the two fixed columns, so a
            ' group box 250 pixels wide or less leaves it no positive width.
            .Width = GroupBoxFilesComment.Width - 20
            ' Removes any style from an earlier call so that only the style built here applies.
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False

            With oMessages
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106000", "Population"), _
                   80, MyTableComment, myTableFilesComment)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106100", "Name"), _
                   100, MyTableComment, myTableFilesComment)
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106200", "Comments"), _
                  GroupBoxFilesComment.Width - 250, MyTableComment, myTableFilesComment)
                sP = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106050", "P")
            End With

            myTableFilesComment.AllowSorting = False
            .TableStyles.Add(myTableFilesComment)

            With MyTableComment
                For i = 0 To lstFilesToRun.Items.Count - 1

                    ' The three cells match the three columns added above, in the same order. The
                    ' file properties are looked up by the list item itself, so an item missing
                    ' from myHT yields Nothing and the property reads below fail.
                    Dim myRow(2) As String
                    Dim sFile As clsFileProperty = CType(myHT.Item(lstFilesToRun.Items.Item(i)), clsFileProperty)

                    myRow(0) = sP & (i + 1)
                    myRow(1) = sFile.FileName
                    myRow(2) = sFile.FileComment

                    .Rows.Add(myRow)
                Next i
                ' Hides the grid's empty append row so the user cannot add rows.
                .DefaultView.AllowNew = False
            End With

            .DataSource = MyTableComment.DefaultView

        End With

    End Sub

    ''' <summary>
    ''' Builds the within-population table, with one column per averaged population in
    ''' arrClasesFrequencyAverage and one row per index name. With AverageSE set, each cell holds
    ''' the average, the Chr(177) separator, then the SD; without it, only the average is shown. The
    ''' flag also decides which of cmdAverage and cmdAverageSE stays enabled, so the enabled button
    ''' is the one for the view not on screen.
    ''' </summary>
    Private Sub setDiversityParameters(ByVal AverageSE As Boolean)
        Dim myTable As New DataTable
        Dim myTableDiversityParameters As New DataGridTableStyle
        Dim i As Integer
        Dim iSimpleMismatch As Integer
        Dim iSimpleMismatchSD As Integer
        Dim iJaccardDissimilarity As Integer
        Dim iJaccardDissimilaritySD As Integer
        Dim iDiceDissimilarity As Integer
        Dim iDiceDissimilaritySD As Integer

        ' Centres the label over the group; the Double result of / is rounded when assigned to the
        ' integer Left property.
        lblDiversityParameters.Left = (GroupWithinPopulation.Width - lblDiversityParameters.Width) / 2


        With DataGridDiversityParameters

            .Width = GroupWithinPopulation.Width - 20
            ' The grid takes half the tab height, and GroupBox2 is then moved 20 pixels below it,
            ' aligned to its left edge and 10 pixels wider.
            .Height = TabFrequ.Height / 2
            GroupBox2.Top = .Top + .Height + 20
            GroupBox2.Width = .Width + 10
            GroupBox2.Left = .Left

            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False

            With oMessages
                ' Column 0 holds the row names, followed by one column per population headed by
                ' the prefix and 1-based position, so four populations give five columns.
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106300", " "), 120, myTable, myTableDiversityParameters)

                For i = 0 To arrClasesFrequencyAverage.Length - 1
                    setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106400", "P") & (i + 1), 100, myTable, myTableDiversityParameters)
                Next i
            End With

            myTableDiversityParameters.AllowSorting = False
            .TableStyles.Add(myTableDiversityParameters)

            ' Adds the rows that are always shown, meaning every name but the last six (indexes 0
            ' to Length-7). The writes below go to Rows(0) through Rows(8), and addRowToGrid reads
            ' names 9 to 14, so arrDiversityParametersName needs at least 15 entries; with exactly
            ' 15, this loop adds rows 0 to 8.
            For i = 0 To arrDiversityParametersName.Length - 1 - 6
                ' With upper bound Length, the array has one cell per column: the name plus one
                ' per population. Only the name is set here; the population cells are filled by
                ' the loop below.
                Dim myRow(arrClasesFrequencyAverage.Length) As String

                myRow(0) = arrDiversityParametersName(i)

                myTable.Rows.Add(myRow)

            Next i

            With myTable
                ' Optional rows are appended only for checked measures, and each call returns the
                ' index the row landed on, so the writes below follow whichever boxes are set. For
                ' example, with Simple and Dice checked and Jaccard not, names 9, 11, 12 and 14
                ' become rows 9, 10, 11 and 12. CheckState converts to Boolean here, so
                ' Indeterminate also counts as checked.
                If ChkSimple.CheckState Then iSimpleMismatch = addRowToGrid(9, myTable)
                If ChkJaccard.CheckState Then iJaccardDissimilarity = addRowToGrid(10, myTable)
                If ChkDice.CheckState Then iDiceDissimilarity = addRowToGrid(11, myTable)
                If ChkSimple.CheckState Then iSimpleMismatchSD = addRowToGrid(12, myTable)
                If ChkJaccard.CheckState Then iJaccardDissimilaritySD = addRowToGrid(13, myTable)
                If ChkDice.CheckState Then iDiceDissimilaritySD = addRowToGrid(14, myTable)

            End With

            ' Fills column i+1 for population i; row 0 gets the file name rather than a number.
            For i = 0 To arrClasesFrequencyAverage.Length - 1

                Dim o As clsDiversityParametersAverage
                Dim oSD As clsDiversityParametersAverage

                ' o holds the averages and oSD the matching spreads, and each cell reads the same
                ' property from both.
                o = arrClasesFrequencyAverage(i).DiversityParametersAverage
                oSD = arrClasesFrequencyAverage(i).DiversityParametersAverageSD

                With myTable
                    If AverageSE Then
                        .Rows(0).Item(i + 1) = arrClasesFrequencyAverage(i).cFileProperty.FileName
                        .Rows(1).Item(i + 1) = OneZeroFormat(o.NeiDiversity) & " " & Chr(177) & " " & OneZeroFormat(oSD.NeiDiversity)
                        .Rows(2).Item(i + 1) = OneZeroFormat(o.Simpson) & " " & Chr(177) & " " & OneZeroFormat(oSD.Simpson)
                        .Rows(3).Item(i + 1) = OneZeroFormat(o.NorShannon) & " " & Chr(177) & " " & OneZeroFormat(oSD.NorShannon)
                        .Rows(4).Item(i + 1) = OneZeroFormat(o.ObdefenDiversity) & " " & Chr(177) & " " & OneZeroFormat(oSD.ObdefenDiversity)
                        .Rows(5).Item(i + 1) = OneZeroFormat(o.StoddartIndex) & " " & Chr(177) & " " & OneZeroFormat(oSD.StoddartIndex)
                        .Rows(6).Item(i + 1) = OneZeroFormat(o.Shannon) & " " & Chr(177) & " " & OneZeroFormat(oSD.Shannon)
                        .Rows(7).Item(i + 1) = OneZeroFormat(o.Evenness) & " " & Chr(177) & " " & OneZeroFormat(oSD.Evenness)
                        .Rows(8).Item(i + 1) = OneZeroFormat(o.GleasonIndex) & " " & Chr(177) & " " & OneZeroFormat(oSD.GleasonIndex)
                        ' ADW values go into the first group of optional rows and ASP values into
                        ' the second group, whose index variables end in SD. Indexes of unchecked
                        ' measures stay 0 and are never read, since each write is guarded by the
                        ' same check that created its row.
                        If ChkSimple.CheckState Then
                            .Rows(iSimpleMismatch).Item(i + 1) = OneZeroFormat(o.ADWSimpleMismatch) & " " & Chr(177) & " " & OneZeroFormat(oSD.ADWSimpleMismatch)
                        End If
                        If ChkJaccard.CheckState Then
                            .Rows(iJaccardDissimilarity).Item(i + 1) = OneZeroFormat(o.ADWJaccardDissimilarity) & " " & Chr(177) & " " & OneZeroFormat(oSD.ADWJaccardDissimilarity)
                        End If
                        If ChkDice.CheckState Then
                            .Rows(iDiceDissimilarity).Item(i + 1) = OneZeroFormat(o.ADWDiceDissimilarity) & " " & Chr(177) & " " & OneZeroFormat(oSD.ADWDiceDissimilarity)
                        End If
                        If ChkSimple.CheckState Then
                            .Rows(iSimpleMismatchSD).Item(i + 1) = OneZeroFormat(o.ASPSimpleMismatch) & " " & Chr(177) & " " & OneZeroFormat(oSD.ASPSimpleMismatch)
                        End If
                        If ChkJaccard.CheckState Then
                            .Rows(iJaccardDissimilaritySD).Item(i + 1) = OneZeroFormat(o.ASPJaccardDissimilarity) & " " & Chr(177) & " " & OneZeroFormat(oSD.ASPJaccardDissimilarity)
                        End If
                        If ChkDice.CheckState Then
                            .Rows(iDiceDissimilaritySD).Item(i + 1) = OneZeroFormat(o.ASPDiceDissimilarity) & " " & Chr(177) & " " & OneZeroFormat(oSD.ASPDiceDissimilarity)
                        End If

                        ' These are set inside the loop, so an empty arrClasesFrequencyAverage
                        ' leaves both buttons unchanged.
                        cmdAverage.Enabled = True
                        cmdAverageSE.Enabled = False

                    Else
                        cmdAverage.Enabled = False
                        cmdAverageSE.Enabled = True

                        .Rows(0).Item(i + 1) = arrClasesFrequencyAverage(i).cFileProperty.FileName
                        .Rows(1).Item(i + 1) = OneZeroFormat(o.NeiDiversity)
                        .Rows(2).Item(i + 1) = OneZeroFormat(o.Simpson)
                        .Rows(3).Item(i + 1) = OneZeroFormat(o.NorShannon)
                        .Rows(4).Item(i + 1) = OneZeroFormat(o.ObdefenDiversity)
                        .Rows(5).Item(i + 1) = OneZeroFormat(o.StoddartIndex)
                        .Rows(6).Item(i + 1) = OneZeroFormat(o.Shannon)
                        .Rows(7).Item(i + 1) = OneZeroFormat(o.Evenness)
                        .Rows(8).Item(i + 1) = OneZeroFormat(o.GleasonIndex)
                        If ChkSimple.CheckState Then
                            .Rows(iSimpleMismatch).Item(i + 1) = OneZeroFormat(o.ADWSimpleMismatch)
                        End If
                        If ChkJaccard.CheckState Then
                            .Rows(iJaccardDissimilarity).Item(i + 1) = OneZeroFormat(o.ADWJaccardDissimilarity)
                        End If
                        If ChkDice.CheckState Then
                            .Rows(iDiceDissimilarity).Item(i + 1) = OneZeroFormat(o.ADWDiceDissimilarity)
                        End If
                        If ChkSimple.CheckState Then
                            .Rows(iSimpleMismatchSD).Item(i + 1) = OneZeroFormat(o.ASPSimpleMismatch)
                        End If
                        If ChkJaccard.CheckState Then
                            .Rows(iJaccardDissimilaritySD).Item(i + 1) = OneZeroFormat(o.ASPJaccardDissimilarity)
                        End If
                        If ChkDice.CheckState Then
                            .Rows(iDiceDissimilaritySD).Item(i + 1) = OneZeroFormat(o.ASPDiceDissimilarity)
                        End If
                    End If
                End With
            Next i
            myTable.DefaultView.AllowNew = False
            .DataSource = myTable.DefaultView

        End With
    End Sub

    ''' <summary>
    ''' Appends a row named by arrDiversityParametersName(indexName), as wide as the rows in
    ''' setDiversityParameters, and returns its zero-based position, which is Rows.Count - 1 after
    ''' the add.
    ''' </summary>
    Private Function addRowToGrid(ByVal indexName As Integer, ByRef myDataTableConv As DataTable) As Integer
        With myDataTableConv
            Dim myRow(arrClasesFrequencyAverage.Length) As String
            myRow(0) = arrDiversityParametersName(indexName)
            .Rows.Add(myRow)
            addRowToGrid = .Rows.Count - 1
        End With
    End Function

    ''' <summary>
    ''' Passes the header, width, table and style on to oCommonFunction.setColomnsToGrid; every grid
    ''' in this class gets its columns through this wrapper.
    ''' </summary>
    Private Sub setColomnsToGrid(ByVal name As String, ByVal width As Integer, ByRef myDataTableConv As DataTable, ByRef tableStyle As DataGridTableStyle)
        oCommonFunction.setColomnsToGrid(name, width, myDataTableConv, tableStyle)
    End Sub

    ''' <summary>
    ''' Ignores sFormName and returns the MDI parent, which is Nothing when the form is not an MDI
    ''' child.
    ''' </summary>
    Private Function GetForm(ByVal sFormName As String) As System.Windows.Forms.Form

        Return Me.MdiParent
    End Function

    ''' <summary>
    ''' Shapes an empty square matrix for between-population results: a label column, then one
    ''' column per population, and one row per population whose first cell repeats that column's
    ''' header. Row k and column k+1 therefore stand for the same population, which
    ''' setValueDataGridsBetweenPopulationDiversity relies on when it writes Item(row, col + 1).
    ''' This overload sizes the grid to the between-population tab and uses 40-pixel columns.
    ''' </summary>
    Public Sub setDataGridsBetweenPopulationDiversity(ByVal dataGrid As DataGrid)

        Dim MyTable As New DataTable
        Dim dr As DataRow
        Dim i As Integer
        Dim sName As String
        Dim MyTableStyle As New DataGridTableStyle
        Dim sP As String

        ' Takes its prefix from message M115200, while the other two overloads use M106600; all
        ' three fall back to "P".
        sP = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115200", "P")
        With dataGrid
            .ReadOnly = True
            .TableStyles.Clear()
            .CaptionVisible = False
            .Width = TabBetweenPopDiv.Width - 20
            .Height = TabBetweenPopDiv.Height - 40

            setColomnsToGrid(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115210", " "),
                                40, MyTable, MyTableStyle)
            For i = 0 To lstFilesToRun.Items.Count - 1
                ' For example, three files give the headers label, P1, P2 and P3, and the rows P1
                ' to P3, which makes a 3-by-4 table.
                sName = sP & (i + 1).ToString
                setColomnsToGrid(sName, 40, MyTable, MyTableStyle)
                dr = MyTable.NewRow
                dr(0) = sName
                MyTable.Rows.Add(dr)
            Next i
            MyTableStyle.AllowSorting = False
            .TableStyles.Add(MyTableStyle)
            MyTable.DefaultView.AllowNew = False
            .DataSource = MyTable.DefaultView

        End With
    End Sub
    ''' <summary>
    ''' Builds the same matrix as the first overload, but the caller sets top, width and height, and
    ''' sTitle heads a 100-pixel label column next to 60-pixel population columns.
    ''' </summary>
    Public Sub setDataGridsBetweenPopulationDiversity(ByVal dataGrid As DataGrid, ByVal iWidth As Integer, ByVal iHeight As Integer, ByVal iTop As Integer, ByVal sTitle As String)

        Dim MyTable As New DataTable
        Dim dr As DataRow
        Dim i As Integer
        Dim sName As String
        Dim MyTableStyle As New DataGridTableStyle

        With dataGrid
            .ReadOnly = True
            .TableStyles.Clear()
            .CaptionVisible = False
            .Top = iTop
            .Width = iWidth
            .Height = iHeight

            With oMessages
                setColomnsToGrid(sTitle, 100, MyTable, MyTableStyle)
                For i = 0 To lstFilesToRun.Items.Count - 1
                    sName = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106600", "P") & (i + 1).ToString
                    setColomnsToGrid(sName, 60, MyTable, MyTableStyle)
                    dr = MyTable.NewRow
                    dr(0) = sName
                    MyTable.Rows.Add(dr)
                Next i
            End With

            MyTableStyle.AllowSorting = False
            .TableStyles.Add(MyTableStyle)
            MyTable.DefaultView.AllowNew = False
            .DataSource = MyTable.DefaultView
        End With
    End Sub

    ''' <summary>
    ''' Same as the previous overload, except that the caller also sets the left position.
    ''' </summary>
    Public Sub setDataGridsBetweenPopulationDiversity(ByVal dataGrid As DataGrid, ByVal iWidth As Integer, ByVal iHeight As Integer, ByVal iTop As Integer, ByVal iLeft As Integer, ByVal sTitle As String)

        Dim MyTable As New DataTable
        Dim dr As DataRow
        Dim i As Integer
        Dim sName As String
        Dim MyTableStyle As New DataGridTableStyle

        With dataGrid
            .ReadOnly = True
            .TableStyles.Clear()
            .CaptionVisible = False
            .Top = iTop
            .Width = iWidth
            .Height = iHeight
            .Left = iLeft
            With oMessages
                setColomnsToGrid(sTitle, 100, MyTable, MyTableStyle)
                For i = 0 To lstFilesToRun.Items.Count - 1
                    sName = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106600", "P") & (i + 1).ToString
                    setColomnsToGrid(sName, 60, MyTable, MyTableStyle)
                    dr = MyTable.NewRow
                    dr(0) = sName
                    MyTable.Rows.Add(dr)
                Next i
            End With


            MyTableStyle.AllowSorting = False
            .TableStyles.Add(MyTableStyle)
            MyTable.DefaultView.AllowNew = False
            .DataSource = MyTable.DefaultView
        End With
    End Sub

    ''' <summary>
    ''' Computes one pair of populations, the file at list position iRow against the one at iCol,
    ''' and writes each result into cell (iRow, iCol + 1) of its matrix grid, where the +1 skips the
    ''' label column. A new result object is made for every cell, and the listed fields are cleared
    ''' first, so they read 0 unless getIndexs sets them. On the diagonal getIndexs is not called,
    ''' and the cleared fields show as formatted zeros.
    ''' </summary>
    Private Sub setValueDataGridsBetweenPopulationDiversity(ByVal iRow As Integer, ByVal iCol As Integer, ByVal callback As Object, ByVal startTimeSevice As Long)
        Dim myBetweenPopulationDiversity As New clsBetweenPopulationDiversityAverage
        With myBetweenPopulationDiversity
            .cFileProperty = CType(myHT.Item(lstFilesToRun.Items.Item(iRow)), clsFileProperty)
            .cFilePropertyTo = CType(myHT.Item(lstFilesToRun.Items.Item(iCol)), clsFileProperty)
            ' Every pair in one run receives the same start tick count from DoSomeWork1.
            .startTimeSevice = startTimeSevice

            .NAB = 0
            .GST = 0
            .GST_Obdefen = 0
            .KL = 0
            .RAB = 0
            .DADSimple = 0
            .DADJaccard = 0
            .DADDice = 0
            .KBSimple = 0
            .KBJaccard = 0
            .KBDice = 0
            .KWDUSimple = 0
            .KWDUJaccard = 0
            .KWDUDice = 0
            .KWGUSimple = 0
            .KWGUJaccard = 0
            .KWGUDice = 0
            .KWDUSimpleSD = 0
            .KWDUJaccardSD = 0
            .KWDUDiceSD = 0
            .KWGUSimpleSD = 0
            .KWGUJaccardSD = 0
            .KWGUDiceSD = 0
            .DUsi = 0
            .DUsh = 0
            .GUsi = 0
            .GUsh = 0
            .DUsiSD = 0
            .DUshSD = 0
            .GUsiSD = 0
            .GUshSD = 0
            .DifAssigmentProblem_Simple = 0
            .DifAssigmentProblem_Jaccard = 0
            .DifAssigmentProblem_Dice = 0
            .DifAssigmentProblem_SimpleSD = 0
            .DifAssigmentProblem_JaccardSD = 0
            .DifAssigmentProblem_DiceSD = 0
            If iRow = iCol Then

            Else
                ' The three check states choose which Simple, Jaccard and Dice results are
                ' requested; psbp and the callback are passed on as given.
                .getIndexs(psbp, ChkSimple.Checked, ChkJaccard.Checked, ChkDice.Checked, callback)
            End If

            ' NaN is shown as "0.000" instead of being formatted. IIf evaluates both branches, so
            ' OneZeroFormat still runs on the NaN value before the choice is made.
            DataGridNei1972.Item(iRow, iCol + 1) = IIf(Double.IsNaN(.NAB), "0.000", OneZeroFormat(CType(.NAB, Single)))
            DataGridNei1973.Item(iRow, iCol + 1) = IIf(Double.IsNaN(.GST), "0.000", OneZeroFormat(CType(.GST, Single)))
            DataGridObdefenLeonard.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KL, Single))
            DataGridRogers.Item(iRow, iCol + 1) = OneZeroFormat(CType(.RAB, Single))

            ' This compares against CheckState.Checked, so an Indeterminate box counts as
            ' unchecked here, unlike the Boolean tests in setDiversityParameters.
            If ChkSimple.CheckState = CheckState.Checked Then
                DataGridDADSimple.Item(iRow, iCol + 1) = OneZeroFormat(CType(.DADSimple, Single))
                DataGridKBSimple.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KBSimple, Single))
                DataGridObdefenGstDUSimple.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KWDUSimple, Single))
                DataGridObdefenGstGUSimple.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KWGUSimple, Single))
                DataGridDiffAPSimple.Item(iRow, iCol + 1) = OneZeroFormat(CType(.DifAssigmentProblem_Simple, Single))
            End If

            If ChkJaccard.CheckState = CheckState.Checked Then
                DataGridDADJaccard.Item(iRow, iCol + 1) = OneZeroFormat(CType(.DADJaccard, Single))
                DataGridKBJaccard.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KBJaccard, Single))
                DataGridObdefenGstDUJaccard.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KWDUJaccard, Single))
                DataGridObdefenGstGUJaccard.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KWGUJaccard, Single))
                DataGridDiffAPJaccard.Item(iRow, iCol + 1) = OneZeroFormat(CType(.DifAssigmentProblem_Jaccard, Single))
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                DataGridDADDice.Item(iRow, iCol + 1) = OneZeroFormat(CType(.DADDice, Single))
                DataGridKBDice.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KBDice, Single))
                DataGridObdefenGstDUDice.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KWDUDice, Single))
                DataGridObdefenGstGUDice.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KWGUDice, Single))
                DataGridDiffAPDice.Item(iRow, iCol + 1) = OneZeroFormat(CType(.DifAssigmentProblem_Dice, Single))
            End If

            ' The Simpson and Shannon spread grids are written for every cell whatever the boxes
            ' say, with NaN shown as "0.000".
            DataGridSimpsonDUSD.Item(iRow, iCol + 1) = IIf(Double.IsNaN(.DUsiSD), "0.000", OneZeroFormat(CType(.DUsiSD, Single)))
            DataGridSimpsonGUSD.Item(iRow, iCol + 1) = IIf(Double.IsNaN(.GUsiSD), "0.000", OneZeroFormat(CType(.GUsiSD, Single)))
            DataGridShannonDUSD.Item(iRow, iCol + 1) = IIf(Double.IsNaN(.DUshSD), "0.000", OneZeroFormat(CType(.DUshSD, Single)))
            DataGridShannonGUSD.Item(iRow, iCol + 1) = IIf(Double.IsNaN(.GUshSD), "0.000", OneZeroFormat(CType(.GUshSD, Single)))

            ' NABSD, KLSD and RABSD are formatted with no NaN test, unlike GSTSD on the next line.
            DataGridNei1972SD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.NABSD, Single))
            DataGridNei1973SD.Item(iRow, iCol + 1) = IIf(Double.IsNaN(.GSTSD), "0.000", OneZeroFormat(CType(.GSTSD, Single)))

            DataGridObdefenLeonardSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KLSD, Single))
            DataGridRogersSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.RABSD, Single))
            If ChkSimple.CheckState = CheckState.Checked Then
                DataGridDADSimpleSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.DADSimpleSD, Single))
                DataGridKBSimpleSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KBSimpleSD, Single))
                DataGridObdefenGstDUSimpleSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KWDUSimpleSD, Single))
                DataGridObdefenGstGUSimpleSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KWGUSimpleSD, Single))
                DataGridDiffAPSimpleSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.DifAssigmentProblem_SimpleSD, Single))
            End If

            If ChkJaccard.CheckState = CheckState.Checked Then
                DataGridDADJaccardSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.DADJaccardSD, Single))
                DataGridKBJaccardSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KBJaccardSD, Single))
                DataGridObdefenGstDUJaccardSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KWDUJaccardSD, Single))
                DataGridObdefenGstGUJaccardSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KWGUJaccardSD, Single))
                DataGridDiffAPJaccardSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.DifAssigmentProblem_JaccardSD, Single))
            End If

            If ChkDice.CheckState = CheckState.Checked Then
                DataGridKBDiceSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KBDiceSD, Single))
                DataGridDADDiceSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.DADDiceSD, Single))
                DataGridObdefenGstDUDiceSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KWDUDiceSD, Single))
                DataGridObdefenGstGUDiceSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.KWGUDiceSD, Single))
                DataGridDiffAPDiceSD.Item(iRow, iCol + 1) = OneZeroFormat(CType(.DifAssigmentProblem_DiceSD, Single))
            End If

            ' The Simpson and Shannon value grids are filled last, again mapping NaN to "0.000".
            DataGridSimpsonDU.Item(iRow, iCol + 1) = IIf(Double.IsNaN(.DUsi), "0.000", OneZeroFormat(CType(.DUsi, Single)))
            DataGridSimpsonGU.Item(iRow, iCol + 1) = IIf(Double.IsNaN(.GUsi), "0.000", OneZeroFormat(CType(.GUsi, Single)))
            DataGridShannonDU.Item(iRow, iCol + 1) = IIf(Double.IsNaN(.DUsh), "0.000", OneZeroFormat(CType(.DUsh, Single)))
            DataGridShannonGU.Item(iRow, iCol + 1) = IIf(Double.IsNaN(.GUsh), "0.000", OneZeroFormat(CType(.GUsh, Single)))
        End With
    End Sub

    ''' <summary>
    ''' Fills the between-population matrices for every file in lstFilesToRun, using status as the
    ''' progress callback. For each population i it builds and stores that population's object,
    ''' writes the diagonal cell, then writes the cells below it, so only the diagonal and lower
    ''' triangle get values. For example, three files are written as (0,0), (1,0), (2,0), (1,1),
    ''' (2,1), (2,2), in that order.
    ''' </summary>
    Private Sub DoSomeWork1(ByVal status As Object)
        Dim i As Long, j As Long
        Dim startTimeSevice As Long
        Dim callback As MWA.Progress.IProgressCallback
        Dim oKW As New clsKW

        ' The cast happens before the Try, so a status of another type throws out of the method
        ' without being logged or ending the callback. A Nothing status leaves callback Nothing,
        ' which the Finally block checks for.
        callback = CType(status, IProgressCallback)
        ' Ticks are 100-nanosecond units, read once so that every pair shares one start time.
        startTimeSevice = System.DateTime.Now.Ticks

        Try
            Dim myBetweenPopulationDiversity As clsBetweenPopulationDiversityAverage


            ' Resizes the shared array to one slot per file and keeps existing entries. Slot i is
            ' replaced in pass i, so while pair (j, i) is computed, the slots above i still hold
            ' what they held before this run.
            ReDim Preserve arrClasesBetweenPopulationDiversity(lstFilesToRun.Items.Count - 1)

            For i = 0 To lstFilesToRun.Items.Count - 1

                myBetweenPopulationDiversity = New clsBetweenPopulationDiversityAverage

                With myBetweenPopulationDiversity
                    .cFileProperty = CType(myHT.Item(lstFilesToRun.Items.Item(i)), clsFileProperty)
                    ' Called once per population, before any pair in its column is computed.
                    .getArrComparisonVirulanceFreguencies()
                End With

                arrClasesBetweenPopulationDiversity(i) = myBetweenPopulationDiversity

                setValueDataGridsBetweenPopulationDiversity(i, i, callback, startTimeSevice)

                ' j starts at i + 1, so each unordered pair is computed once and placed in row j,
                ' column i.
                For j = i + 1 To lstFilesToRun.Items.Count - 1
                    setValueDataGridsBetweenPopulationDiversity(j, i, callback, startTimeSevice)
                Next j
            Next i
        Catch ex As Exception
            ' Any failure stops the whole loop, and the exception text goes to the ErrorLog
            ' constructor. Cells not yet reached keep their earlier contents.
            Dim myLog As New cIOFiles.ErrorLog(ex.ToString)
        Finally
            ' callback.End runs on success and on failure, and any exception it throws is
            ' swallowed so that none leaves the method.
            Try
                If callback IsNot Nothing Then callback.End()
            Catch ex As Exception
            End Try
        End Try
    End Sub

End Class
