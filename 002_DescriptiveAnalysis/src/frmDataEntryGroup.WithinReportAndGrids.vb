' Writes a text report of per-population phenotype frequencies, dissimilarity and differential
' matrices, and virulence frequencies, and builds the read-only grids for file comments, diversity
' parameters and between-population matrices. saveToFileMatrixOne starts the report file with
' WriteFile and adds every later section with AppendToFile. It calls ComparisonOfPhenotypes for
' each checked dissimilarity index, then writeToFileValuesFromDataGrid to copy the diversity and
' file-comment grids, so those grids must already be filled by setDiversityParameters and
' setFilesComment. The methods share form state: lstFilesToRun, cboListFileView and
' arrClasesFrequency are read by the same position, and myHT maps list items to clsFileProperty
' objects. Each grid builder makes a fresh DataTable and DataGridTableStyle, adds columns through
' setColomnsToGrid and then binds the table's default view.
Imports System.Data.OleDb
Imports System.Windows.Forms.DataGrid
Imports ProgressWindow
Imports System.IO
Imports Common
Imports Common.clsConn
Imports System.Text
Imports System.Drawing.Printing
Imports Common.clsCommonFunction
Imports Common.clsMessages
Imports Common.cIOFiles
Imports System.Math


Partial Public Class frmDataEntryGroup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole report in sections, each in its own StringBuilder that is flushed to the
    ''' file before the next starts. Section order is the order in the output file: per-population
    ''' tables inside the loop, then the combined virulence table and the two grid copies.
    ''' </summary>
    Private Sub saveToFileMatrixOne()
        ' The target path is whatever text lblSaveToFile holds, and this one clsIOFiles object is
        ' reused for every section of the report.
        Dim cIOFiles As New clsIOFiles(Me.lblSaveToFile.Text)
        Dim mySB As New StringBuilder
        With mySB
            .Append(vbNewLine)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115750", "M115750")).Append(vbNewLine)
            .Append(vbNewLine)
        End With
        cIOFiles.Xml = mySB.ToString
        ' This is the only WriteFile call, so the report begins with this header; every later
        ' section goes through AppendToFile on the same object.
        cIOFiles.WriteFile()

        Dim oFileProperty As clsFileProperty
        Dim arrFreq() As clsFreqMatrixOne
        Dim i, j As Integer
        ' The loop count comes from lstFilesToRun, but the body indexes cboListFileView and
        ' arrClasesFrequency with the same j, so all three must hold the populations in the same
        ' order and be at least this long.
        For j = 0 To Me.lstFilesToRun.Items.Count - 1
            ' oFileProperty is kept for the later lookups in hComparisonOfIndividualsData and for
            ' clsComparisonOfDiff in this pass.
            oFileProperty = CType(Me.myHT(Me.cboListFileView.Items(j)), clsFileProperty)
            mySB = New StringBuilder
            With mySB
                .Append(Me.arrClasesFrequency(j).cFileProperty.FileName).Append(vbNewLine)
                .Append(vbNewLine)

                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116550", "Phenotype")).Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116560", "Binary pattern")).Append(vbTab).Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116570", "Octal")).Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116580", "HexaDecimal")).Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116590", "BinaryDecimal")).Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116600", "Frequency phenotype")).Append(vbNewLine)

                arrFreq = CType(Me.arrClasesFrequency(j).arrFrequency, clsFreqMatrixOne())
                Dim countPhenotype As Integer = 1
                Dim sFormat As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116610", "ph")
                ' Element 0 of the frequency array is skipped, so countPhenotype always equals i;
                ' a 4-element array gives rows ph1, ph2 and ph3 from elements 1 to 3.
                For i = 1 To arrFreq.Length - 1
                    .Append(sFormat).Append(countPhenotype).Append(vbTab).Append(vbTab)
                    .Append(arrFreq(i).PhenoType).Append(vbTab)
                    .Append(arrFreq(i).Octal).Append(vbTab)
                    .Append(arrFreq(i).HexaDecimal).Append(vbTab).Append(vbTab)
                    .Append(arrFreq(i).BinaryDecimal).Append(vbTab).Append(vbTab)
                    ' Writes the frequency and its standard error joined by a plus-minus sign; the
                    ' frequency is converted to Single before OneZeroFormat.
                    .Append(OneZeroFormat(CType(arrFreq(i).FreqPhenoType, Single)) & " " & Chr(177) & " " & OneZeroFormat(arrFreq(i).SEFreqPhenoType)).Append(vbNewLine)
                    countPhenotype += 1
                Next
                .Append(vbNewLine).Append(vbNewLine)
            End With

            'zapisanie zawartosci StringBuilder'a do pliku koncowego
            cIOFiles.Xml = mySB.ToString
            ' Appends this population's first table before the second StringBuilder is started.
            cIOFiles.AppendToFile()

            mySB = New StringBuilder
            With mySB
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116620", "Phenotype")).Append(vbTab) 'Phenotype
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116630", "Binary pattern")).Append(vbTab).Append(vbTab) 'Binary pattern
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116640", "VC")).Append(vbTab) 'VC
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116650", "RVC")).Append(vbTab) 'RVC
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116660", "U")).Append(vbTab).Append(vbNewLine) 'U

                Dim sFormat As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116670", "ph")
                arrFreq = CType(Me.arrClasesFrequency(j).arrFrequency, clsFreqMatrixOne())
                Dim countPhenotypes As Integer = 1
                ' Walks the same elements in the same order as the first table, so the phN labels
                ' refer to the same phenotypes in both tables.
                For i = 1 To arrFreq.Length - 1
                    .Append(sFormat).Append(countPhenotypes).Append(vbTab).Append(vbTab)
                    .Append(arrFreq(i).PhenoType).Append(vbTab)
                    .Append(OneZeroFormat(arrFreq(i).VC)).Append(vbTab)
                    .Append(OneZeroFormat(arrFreq(i).RVC)).Append(vbTab)
                    .Append(OneZeroFormat(CType(arrFreq(i).U, Single))).Append(vbNewLine)
                    countPhenotypes += 1
                Next

                ' The two totals rows have no phN label; their leading tab and three tabs after
                ' the caption line the totals up under the VC, RVC and U columns.
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116680", " ")).Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116690", "Total phenotypes ")).Append(vbTab).Append(vbTab).Append(vbTab) 'Total phenotypes 
                .Append(OneZeroFormat(arrClasesFrequency(j).VCTotalPhenoType)).Append(vbTab) 'VCTotalPhenoType
                .Append(OneZeroFormat(arrClasesFrequency(j).RVCTotalPhenoType)).Append(vbTab) 'RVCTotalPhenoType
                .Append(OneZeroFormat(arrClasesFrequency(j).UTotalPhenoType)).Append(vbTab).Append(vbNewLine) 'UTotalPhenoType

                .Append(" ").Append(vbTab)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116700", "Total Individuals ")).Append(vbTab).Append(vbTab).Append(vbTab) 'Total individuals
                .Append(OneZeroFormat(arrClasesFrequency(j).VCTotalIndividuals)).Append(vbTab) 'VCTotalIndividuals
                .Append(OneZeroFormat(arrClasesFrequency(j).RVCTotalIndividuals)).Append(vbTab) 'RVCTotalIndividuals
                .Append(OneZeroFormat(arrClasesFrequency(j).UTotalIndividuals)).Append(vbNewLine).Append(vbNewLine) 'UTotalIndividuals
            End With

            cIOFiles.Xml = mySB.ToString
            cIOFiles.AppendToFile()
            mySB = Nothing
            'ziel: zapisac macierze dissimilarity variance between cFileProperty'ami
            If Me.ChkSimple.CheckState = CheckState.Checked Or Me.ChkJaccard.CheckState = CheckState.Checked Or Me.ChkDice.CheckState = CheckState.Checked Then
                mySB = New StringBuilder
                Dim oDissimilarity As New clsDissimilarity("C:\1D.txt")
                With mySB
                    .Append(vbNewLine)
                    .Append(Me.lblM115842.Text).Append(vbNewLine)
                    .Append(vbNewLine)
                End With
                cIOFiles.Xml = mySB.ToString
                cIOFiles.AppendToFile()
                mySB = Nothing


                ' Each checked index of this population, as the run stored it.
                Dim oIndividuals As clsComparisonOfIndividualsData = CType(Me.hComparisonOfIndividualsData(oFileProperty.FileName), clsComparisonOfIndividualsData)
                ' Each checked index appends its own matrix through ComparisonOfPhenotypes, which
                ' opens its own writer on the same path, so the file order is Simple, Jaccard,
                ' then Dice.
                If Me.ChkSimple.CheckState = CheckState.Checked Then
                    Me.ComparisonOfPhenotypes(oIndividuals.arrSimpleMismatch, "Simple Mismatch")
                End If

                If Me.ChkJaccard.CheckState = CheckState.Checked Then
                    Me.ComparisonOfPhenotypes(oIndividuals.arrJaccardDissimilarity, "Jaccard Dissimilarity")
                End If

                If Me.ChkDice.CheckState = CheckState.Checked Then
                    Me.ComparisonOfPhenotypes(oIndividuals.arrDiceDissimilarity, "Dice Dissimilarity")
                End If

            End If

            ' cFileProperty must be set before getAssociation and getCorrelation are called, since
            ' they are read from this object for the current population.
            Dim oComparisonOfDiff As New clsComparisonOfDiff
            oComparisonOfDiff.cFileProperty = oFileProperty
            Dim arr As Array = oComparisonOfDiff.getAssociation
            Dim myArr() As String
            mySB = New StringBuilder
            With mySB
                .Append(vbNewLine)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116710", "Comparison Of Diff")).Append(vbNewLine) 'Comparison Of Diff
                .Append(vbNewLine)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117510", "M117510")).Append(vbNewLine)
                .Append(vbNewLine)

                ' Column names come from the first file in cboListFileView for every population,
                ' split on commas; myArr(i + 1) skips element 0, so a name list "A,B,C" labels
                ' matrix indices 0 and 1 as B and C.
                myArr = Split(oCommonFunction.getColomnName(CStr(Me.myHT(Me.cboListFileView.Items(0)).FilePath)), ",")
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116720", "Differentials")).Append(vbTab) 'Differentials
                For i = 0 To arr.GetLength(0) - 1
                    .Append(myArr(i + 1)).Append(vbTab)
                Next
                .Append(vbNewLine)

                For i = 0 To arr.GetLength(0) - 1
                    .Append(myArr(i + 1)).Append(vbTab).Append(vbTab)
                    For c As Integer = 0 To arr.GetLength(1) - 1
                        ' When a cell is an empty string the mirrored cell is used, so a matrix
                        ' stored in one triangle prints as a full square; for example arr(0,2)
                        ' blank reads arr(2,0).
                        Dim oValue As Single = CType(IIf(arr(i, c) = "", arr(c, i), arr(i, c)), Single)
                        .Append(OneZeroFormat(oValue)).Append(vbTab)
                    Next
                    .Append(vbNewLine)
                Next
                .Append(vbNewLine)
            End With

            cIOFiles.Xml = mySB.ToString
            cIOFiles.AppendToFile()
            mySB = Nothing


            mySB = New StringBuilder
            ' The correlation matrix reuses the column names already split into myArr for the
            ' association section.
            arr = oComparisonOfDiff.getCorrelation
            With mySB
                .Append(vbNewLine)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116710", "Comparison Of Diff")).Append(vbNewLine) 'Comparison Of Diff
                .Append(vbNewLine)
                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117520", "M117520")).Append(vbNewLine)
                .Append(vbNewLine)

                .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116720", "Differentials")).Append(vbTab) 'Differentials
                For i = 0 To arr.GetLength(0) - 1
                    .Append(myArr(i + 1)).Append(vbTab)
                Next
                .Append(vbNewLine)

                For i = 0 To arr.GetLength(0) - 1
                    .Append(myArr(i + 1)).Append(vbTab).Append(vbTab)
                    For c As Integer = 0 To arr.GetLength(1) - 1
                        Dim oValue As Single = CType(IIf(arr(i, c) = "", arr(c, i), arr(i, c)), Single)
                        .Append(OneZeroFormat(oValue)).Append(vbTab)
                    Next
                    .Append(vbNewLine)
                Next
                .Append(vbNewLine)
            End With

            cIOFiles.Xml = mySB.ToString
            cIOFiles.AppendToFile()
            mySB = Nothing
        Next

        ' After all populations are written, one virulence table places every population side by
        ' side.
        mySB = New StringBuilder
        Dim myArr2() As String
        ' Row names come from the first file's column list, as in the differential matrices.
        myArr2 = Split(oCommonFunction.getColomnName(CStr(Me.myHT(Me.cboListFileView.Items(0)).FilePath)), ",")
        With mySB
            .Append(vbNewLine)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116730", "Virulence Freguency")).Append(vbNewLine) 'Virulence Freguency
            .Append(vbNewLine)

            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116740", " ")).Append(vbTab)
            Dim countP As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116750", "P")
            ' Headers P1 to Pn are numbered from the position in arrClasesFrequency, the same P
            ' numbering style used in the file-comment grid.
            For j = 0 To Me.arrClasesFrequency.Length - 1
                mySB.Append(countP & CStr(j + 1)).Append(vbTab).Append(vbTab)
            Next
            .Append(vbNewLine)
            .Append(oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116760", "File name")).Append(vbTab) 'File name
            For j = 0 To Me.arrClasesFrequency.Length - 1
                .Append(CStr(Me.arrClasesFrequency(j).cFileProperty.FileName)).Append(vbTab).Append(vbTab)
            Next
            .Append(vbNewLine)

            ' Starting at 1 skips the first column name, and the value index is j - 1; with names
            ' "X,V1,V2", row V1 reads element 0 of each population's array.
            For j = 1 To myArr2.Length - 1
                .Append(myArr2(j)).Append(vbTab).Append(vbTab)
                ' The inner loop counts entries in myHT but indexes arrClasesFrequency, so both
                ' must hold the same number of populations.
                For i = 0 To Me.myHT.Count - 1
                    ' arrVirulenceFreguency is a form-level field that this line overwrites on
                    ' every pass.
                    arrVirulenceFreguency = CType(Me.arrClasesFrequency(i).VirulenceFregArray, Double())
                    Dim arrVirulenceFreguencySE() As Double = CType(Me.arrClasesFrequency(i).VirulenceFregSEArray, Double())
                    .Append(OneZeroFormat(CType(arrVirulenceFreguency(j - 1), Single)) & " " & Chr(177) & " " & OneZeroFormat(CType(arrVirulenceFreguencySE(j - 1), Single))).Append(vbTab) 'VirulenceFreguency +- VirulenceFreguencySE
                Next
                .Append(vbNewLine)
            Next
        End With
        cIOFiles.Xml = mySB.ToString
        cIOFiles.AppendToFile()
        mySB = Nothing

        'Phenotype Diversity parameters; W--withinPop., B--betweenPop		
        writeToFileValuesFromDataGrid(Me.DataGridDiversityParameters, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116770", "Diversity parameters")) 'Diversity parameters

        ' Both grid sections are appended last and copy whatever the grids currently show, so they
        ' reflect the last run of setDiversityParameters and setFilesComment.
        writeToFileValuesFromDataGrid(Me.DataGridFilesComment, Me.lblM115843.Text)
    End Sub

    ''' <summary>
    ''' Appends one titled square matrix of individuals to the report file named by lblSaveToFile,
    ''' creating its own writer so it can be called between the caller's own appends.
    ''' </summary>
    Private Sub ComparisonOfPhenotypes(ByVal arrComparisonOfPhenotypes As Array, ByVal title As String)
        Dim mySB As New StringBuilder
        Dim s, s1, s2 As String
        Dim cIOFiles As New clsIOFiles(Me.lblSaveToFile.Text)
        Dim i, j As Integer
        With oMessages
            ' Both labels come from message entries, s1 for column headers and s2 for row headers,
            ' each followed by a 1-based index.
            s1 = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116950", " i ")
            s2 = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116960", " i ")
        End With

        With mySB
            .Append(title).Append(vbNewLine)
            .Append(vbNewLine)
            .Append("Individuals").Append(vbTab)
            'wiersz naglowka +++++++++++++++++++++
            For j = 0 To arrComparisonOfPhenotypes.GetLength(1) - 1
                s = s1 & CStr(j + 1)
                .Append(s).Append(vbTab)
            Next
            .Append(vbNewLine)
            'end wiersz naglowka +++++++++++++++++++++

            'dane
            For j = 0 To arrComparisonOfPhenotypes.GetLength(0) - 1
                .Append(s2 & CStr(j + 1)).Append(vbTab).Append(vbTab)
                For i = 0 To arrComparisonOfPhenotypes.GetLength(1) - 1
                    ' A cell that compares equal to Nothing is replaced by its mirror (i, j),
                    ' which fills the blank half of a triangular matrix.
                    Dim oValue As Single = CType(IIf(arrComparisonOfPhenotypes(j, i) = Nothing, arrComparisonOfPhenotypes(i, j), arrComparisonOfPhenotypes(j, i)), Single)
                    .Append(OneZeroFormat(oValue)).Append(vbTab)
                Next
                .Append(vbNewLine)
            Next
            .Append(vbNewLine)
        End With
        cIOFiles.Xml = mySB.ToString
        cIOFiles.AppendToFile()
        mySB = Nothing
    End Sub

    ''' <summary>
    ''' Fills DataGridFilesComment with one row per population: its P label, file name and comment,
    ''' read from myHT in lstFilesToRun order.
    ''' </summary>
    Private Sub setFilesComment()
        Dim myDataTableConv As New DataTable
        Dim tableStyle As New DataGridTableStyle
        Dim title As String
        With DataGridFilesComment
            ' The grid is kept 20 pixels narrower than its group box.
            .Width = GroupBoxFilesComment.Width - 20
            .TableStyles.Clear()
            .ReadOnly = True
            .CaptionVisible = False
            With oMessages
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115850", "Population"), 80, myDataTableConv, tableStyle) 'Population
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115860", "Name"), 100, myDataTableConv, tableStyle) 'Name
                ' The comment column takes the grid width minus 250, leaving 70 pixels beyond the
                ' 80 and 100 pixel columns; a 600 pixel grid gives a 350 pixel comment column.
                setColomnsToGrid(.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115870", "Comment"), CType(Me.DataGridFilesComment.Width - 250, Integer), myDataTableConv, tableStyle) 'Comment
                title = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115880", "P") 'P
            End With

            tableStyle.AllowSorting = False
            ' The style is added before the data source is bound, so the grid shows the column
            ' captions and widths set through setColomnsToGrid.
            .TableStyles.Add(tableStyle)

            With myDataTableConv
                Dim arrDataGrid(2) As String
                Dim oFileProperty As clsFileProperty
                Dim j As Long

                For j = 0 To lstFilesToRun.Items.Count - 1
                    ' Looks up myHT by the lstFilesToRun item itself, while saveToFileMatrixOne
                    ' looks it up through cboListFileView.
                    oFileProperty = CType(myHT(lstFilesToRun.Items(CInt(j))), clsFileProperty)
                    With oFileProperty
                        arrDataGrid(0) = title & CStr(j + 1)
                        arrDataGrid(1) = .FileName
                        arrDataGrid(2) = .FileComment
                    End With
                    ' The three values go into the columns in the order they were created: label,
                    ' file name, comment.
                    .Rows.Add(CType(arrDataGrid, Object()))
                Next
            End With
            ' Turning off AllowNew removes the empty add-new row from the read-only grid.
            myDataTableConv.DefaultView.AllowNew = False
            .DataSource = myDataTableConv.DefaultView
        End With
    End Sub

    ''' <summary>
    ''' Computes each population's diversity indices through clsWithinPopulationDiversity and shows
    ''' them in DataGridDiversityParameters, one column per population and one row per index.
    ''' </summary>
    Private Sub setDiversityParameters()
        Dim myDataTableConv As New DataTable
        Dim tableStyle As New DataGridTableStyle


        ' Centres the caption over the group box; a 400 pixel box and 100 pixel label give Left =
        ' 150.
        Me.lblDiversityParameters.Left = CInt((Me.GroupWithinPopulation.Width - lblDiversityParameters.Width) / 2)
        With Me.DataGridDiversityParameters
            'rozmiar ramki zmniejszamy o 15 px zeby sie widzialy vertical scroll bar po prawej stronie
            .Width = Me.GroupWithinPopulation.Width - 15
            .TableStyles.Clear() 'usuniecie wczesniej ustawionych wartosci na gridzie
            .ReadOnly = True
            .CaptionVisible = False
            Dim i As Integer
            With Me.oMessages
                'pierwsza kolomna w miejscu naglowka bedzie pusta   'P1, P2, etc
                setColomnsToGrid(" ", 85, myDataTableConv, tableStyle)
                ' Adds an 85 pixel column P1 to Pn after the blank label column, one per file in
                ' lstFilesToRun.
                For i = 0 To Me.lstFilesToRun.Items.Count - 1
                    setColomnsToGrid("P" & CStr(i + 1), 85, myDataTableConv, tableStyle)
                Next
            End With
            tableStyle.AllowSorting = False
            .TableStyles.Add(tableStyle)

            '*****Description of clsFreqMatrixOne.diversityParameters*****
            'Phenotype Diversity parameters; W:withinPop., B:betweenPop	
            'MeanPheno: Mean phenotype over P populations	
            'NeiDiversity: Nei's genetic diversity	
            'Simpson[i]:  Simpson's genetic diversity	
            'NorShannon[i]: Normalized Shannon's statistic	
            'ObdefenDiversity[i]: Obdefen's diversity index	
            'StoddartIndex[i]: Stoddart's index of diversity	
            'Shannon[i]: Shannon's diversity index	
            'Evenness[i]: Shannon's measure of evenness	
            'MauriGleasonIndex[i]: The Mauri-Gleason diversity index	
            '*****Method 2*****	
            'Arithmetric Between Population Diversity (Simple Mismatch)  [i]: Shannon's diversity for averaged  frequency
            'Arithmetric Population Diversity (Simple Mismatch)  [i]: Shannon's diversity for averaged  frequency
            '*****Method 3*****	
            'Arithmetric Between Population Diversity (Jaccard)  [i]: Shannon's diversity for averaged  frequency
            'Arithmetric Population Diversity (Jaccard)  [i]: Shannon's diversity for averaged  frequency
            '*****Method 4*****	
            'Arithmetric Between Population Diversity (Dice)  [i]: Shannon's diversity for averaged  frequency
            'Arithmetric Population Diversity (Dice)  [i]: Shannon's diversity for averaged  frequency
            '[i]: i - pair number

            Dim SimpleMismatchBetweenRowIndex, SimpleMismatchWithinRowIndex As Integer
            Dim jaccardBetweenRowIndex, jaccardWithinRowIndex As Integer
            Dim diceBetweenRowIndex, diceWithinRowIndex As Integer

            With myDataTableConv

                ' Creates the fixed rows from the name list minus its last six entries; with 15
                ' names this makes rows 0 to 8, matching the nine fixed rows filled below, and
                ' names 9 to 14 are the six optional rows.
                For i = 0 To Me.arrDiversityParametersName.Length - 1 - 6
                    With myDataTableConv
                        .Rows.Add(.NewRow)
                        .Rows(i).Item(0) = Me.arrDiversityParametersName(i)
                    End With
                Next
                With myDataTableConv
                    ' All between-population rows are added before the within-population rows, so
                    ' row positions depend on which boxes are checked; with only Jaccard and Dice
                    ' checked, their between rows are 9 and 10 and their within rows 11 and 12.
                    If Me.ChkSimple.CheckState = CheckState.Checked Then
                        .Rows.Add(.NewRow)
                        SimpleMismatchBetweenRowIndex = .Rows.Count - 1
                        .Rows(SimpleMismatchBetweenRowIndex).Item(0) = Me.arrDiversityParametersName(9)
                    End If
                    If Me.ChkJaccard.CheckState = CheckState.Checked Then
                        .Rows.Add(.NewRow)
                        jaccardBetweenRowIndex = .Rows.Count - 1
                        .Rows(jaccardBetweenRowIndex).Item(0) = Me.arrDiversityParametersName(10)
                    End If
                    If Me.ChkDice.CheckState = CheckState.Checked Then
                        .Rows.Add(.NewRow)
                        diceBetweenRowIndex = .Rows.Count - 1
                        .Rows(diceBetweenRowIndex).Item(0) = Me.arrDiversityParametersName(11)
                    End If
                    If Me.ChkSimple.CheckState = CheckState.Checked Then
                        .Rows.Add(.NewRow)
                        SimpleMismatchWithinRowIndex = .Rows.Count - 1
                        .Rows(SimpleMismatchWithinRowIndex).Item(0) = Me.arrDiversityParametersName(12)
                    End If
                    If Me.ChkJaccard.CheckState = CheckState.Checked Then
                        .Rows.Add(.NewRow)
                        jaccardWithinRowIndex = .Rows.Count - 1
                        .Rows(jaccardWithinRowIndex).Item(0) = Me.arrDiversityParametersName(13)
                    End If

                    If Me.ChkDice.CheckState = CheckState.Checked Then
                        .Rows.Add(.NewRow)
                        diceWithinRowIndex = .Rows.Count - 1
                        .Rows(diceWithinRowIndex).Item(0) = Me.arrDiversityParametersName(14)
                    End If

                End With


                Dim oClsWithinPopulationDiversity As New clsWithinPopulationDiversity
                ' CBool of a CheckState is False only for Unchecked, so an Indeterminate box
                ' enables the calculation even though rows are added only for Checked.
                oClsWithinPopulationDiversity.AllowArithmeticSimple = CBool(Me.ChkSimple.CheckState)
                oClsWithinPopulationDiversity.AllowArithmeticJaccard = CBool(Me.ChkJaccard.CheckState)
                oClsWithinPopulationDiversity.AllowArithmeticDice = CBool(Me.ChkDice.CheckState)
                Dim oFileProperty As clsFileProperty

                ' Each pass fills column i + 1 for the population at position i of
                ' arrClasesFrequency, and updates the progress panels through setPanels.
                For i = 0 To Me.lstFilesToRun.Items.Count - 1
                    oFileProperty = CType(Me.arrClasesFrequency(i).cFileProperty, clsFileProperty)
                    'numer P - meaning  - FileName
                    oCommonFunction.setPanels(i + 1, oFileProperty.FileName, Me.lstFilesToRun.Items.Count, Me.psbp)
                    ' cFileProperty must be set before getIndexs, and the index properties are
                    ' read only after that call for this population.
                    oClsWithinPopulationDiversity.cFileProperty = oFileProperty
                    oClsWithinPopulationDiversity.getIndexs()

                    '*****Description of clsFreqMatrixOne.diversityParameters*****
                    'Phenotype Diversity parameters; W:withinPop., B:betweenPop	
                    'MeanPheno: Mean phenotype over P populations	
                    'NeiDiversity: Nei's genetic diversity	
                    'Simpson[i]:  Simpson's genetic diversity	
                    'NorShannon[i]: Normalized Shannon's statistic	
                    'ObdefenDiversity[i]: Obdefen's diversity index	
                    'StoddartIndex[i]: Stoddart's index of diversity	
                    'Shannon[i]: Shannon's diversity index	
                    'Evenness[i]: Shannon's measure of evenness	
                    'MauriGleasonIndex[i]: The Mauri-Gleason diversity index	
                    '*****Method 2*****	
                    'Arithmetric Between Population Diversity (Simple Mismatch)  [i]: Shannon's diversity for averaged  frequency
                    'Arithmetric Population Diversity (Simple Mismatch)  [i]: Shannon's diversity for averaged  frequency
                    '*****Method 3*****	
                    'Arithmetric Between Population Diversity (Jaccard)  [i]: Shannon's diversity for averaged  frequency
                    'Arithmetric Population Diversity (Jaccard)  [i]: Shannon's diversity for averaged  frequency
                    '*****Method 4*****	
                    'Arithmetric Between Population Diversity (Dice)  [i]: Shannon's diversity for averaged  frequency
                    'Arithmetric Population Diversity (Dice)  [i]: Shannon's diversity for averaged  frequency
                    '[i]: i - pair number

                    With myDataTableConv
                        ' Row 0 takes the file list entry itself, while rows 1 to 8 take computed
                        ' values.
                        .Rows(0).Item(i + 1) = CType(Me.lstFilesToRun.Items(i), String)
                        ' Values are shown with three decimals; 0.12345 appears as 0.123.
                        .Rows(1).Item(i + 1) = CStr(Format(oClsWithinPopulationDiversity.NeiDiversity, "0.000"))
                        .Rows(2).Item(i + 1) = CStr(Format(oClsWithinPopulationDiversity.Simpson, "0.000"))
                        .Rows(3).Item(i + 1) = CStr(Format(oClsWithinPopulationDiversity.NorShannon, "0.000"))
                        .Rows(4).Item(i + 1) = CStr(Format(oClsWithinPopulationDiversity.ObdefenDiversity, "0.000"))
                        .Rows(5).Item(i + 1) = CStr(Format(oClsWithinPopulationDiversity.StoddartIndex, "0.000"))
                        .Rows(6).Item(i + 1) = CStr(Format(oClsWithinPopulationDiversity.Shannon, "0.000"))
                        .Rows(7).Item(i + 1) = CStr(Format(oClsWithinPopulationDiversity.Evenness, "0.000"))
                        .Rows(8).Item(i + 1) = CStr(Format(oClsWithinPopulationDiversity.GleasonIndex, "0.000"))
                        ' Each optional pair is written under the same checkbox test used when its
                        ' rows were created, so the stored row index is only used when that row
                        ' exists.
                        If Me.ChkSimple.CheckState = CheckState.Checked Then
                            .Rows(SimpleMismatchBetweenRowIndex).Item(i + 1) = CStr(Format(oClsWithinPopulationDiversity.ADWSimpleMismatch, "0.000"))
                            .Rows(SimpleMismatchWithinRowIndex).Item(i + 1) = CStr(Format(oClsWithinPopulationDiversity.ASPSimpleMismatch, "0.000"))
                        End If
                        If Me.ChkJaccard.CheckState = CheckState.Checked Then
                            .Rows(jaccardBetweenRowIndex).Item(i + 1) = CStr(Format(oClsWithinPopulationDiversity.ADWJaccardDissimilarity, "0.000"))
                            .Rows(jaccardWithinRowIndex).Item(i + 1) = CStr(Format(oClsWithinPopulationDiversity.ASPJaccardDissimilarity, "0.000"))
                        End If
                        If Me.ChkDice.CheckState = CheckState.Checked Then
                            .Rows(diceBetweenRowIndex).Item(i + 1) = CStr(Format(oClsWithinPopulationDiversity.ADWDiceDissimilarity, "0.000"))
                            .Rows(diceWithinRowIndex).Item(i + 1) = CStr(Format(oClsWithinPopulationDiversity.ASPDiceDissimilarity, "0.000"))
                        End If
                    End With
                Next
            End With
            myDataTableConv.DefaultView.AllowNew = False
            .DataSource = myDataTableConv.DefaultView
        End With
    End Sub

    ''' <summary>
    ''' Passes the table and style by reference so repeated calls add columns to the same DataTable
    ''' and DataGridTableStyle.
    ''' </summary>
    Private Sub setColomnsToGrid(ByVal name As String, ByVal width As Integer, ByRef myDataTableConv As DataTable, ByRef tableStyle As DataGridTableStyle)
        oCommonFunction.setColomnsToGrid(name, width, myDataTableConv, tableStyle)
    End Sub

    ''' <summary>
    ''' Returns the MDI parent form; sFormName is not used.
    ''' </summary>
    Private Function GetForm(ByVal sFormName As String) As Form
        Return Me.MdiParent
    End Function

    ''' <summary>
    ''' Prepares an empty square grid for between-population values: a title column 55 pixels wide,
    ''' then one 40 pixel column per population, and one row per population labelled with the same P
    ''' name.
    ''' </summary>
    Private Sub setDataGridsBetweenPopulationDiversity2(ByVal dataGrid As DataGrid, ByVal sTitle As String)
        'utworzenie nowej tabeli dla wpisania do niej danych
        Dim myDataTableConv As New DataTable
        'styl dla nowo utworzonej tabeli
        Dim tableStyle As New DataGridTableStyle
        'powiazanie z DataGridem
        With dataGrid
            .ReadOnly = True
            .TableStyles.Clear()
            .CaptionVisible = False


            setColomnsToGrid(sTitle, 55, myDataTableConv, tableStyle)

            'P1 P2 etc
            Dim pColomn As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116060", "P")
            Dim j As Integer
            ' Each pass adds column Pj and then a row labelled Pj; columns added after a row still
            ' extend that row, so every row ends with one cell per column.
            For j = 0 To Me.lstFilesToRun.Items.Count - 1
                Dim p As String = pColomn & (j + 1).ToString
                setColomnsToGrid(p, 40, myDataTableConv, tableStyle)
                Dim myDataRow As DataRow = myDataTableConv.NewRow
                myDataRow.Item(0) = CType(p, Object)
                myDataTableConv.Rows.Add(myDataRow)
            Next
            'UWAGA wazny punkt umozliwi pojawienie sie nazw kolomn
            tableStyle.AllowSorting = False
            ' The style is added before binding, and AllowNew is turned off so no blank entry row
            ' appears.
            .TableStyles.Add(tableStyle)
            myDataTableConv.DefaultView.AllowNew = False
            .DataSource = myDataTableConv.DefaultView
        End With

    End Sub

    ''' <summary>
    ''' Builds the same grid layout as setDataGridsBetweenPopulationDiversity2: a 55 pixel title
    ''' column, a 40 pixel column per population, and one labelled row per population, with every
    ''' other cell left empty.
    ''' </summary>
    Private Sub setDataGridsBetweenPopulationDiversity(ByVal dataGrid As DataGrid, ByVal sTitle As String)
        'utworzenie nowej tabeli dla wpisania do niej danych
        Dim myDataTableConv As New DataTable
        'styl dla nowo utworzonej tabeli
        Dim tableStyle As New DataGridTableStyle
        'powiazanie z DataGridem
        With dataGrid
            .ReadOnly = True
            .TableStyles.Clear()
            .CaptionVisible = False


            setColomnsToGrid(sTitle, 55, myDataTableConv, tableStyle)

            'P1 P2 etc
            Dim pColomn As String = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116060", "P")
            Dim j As Integer
            ' Columns and row labels both follow lstFilesToRun order, so cell (row Pa, column Pb)
            ' pairs population a with population b.
            For j = 0 To Me.lstFilesToRun.Items.Count - 1
                Dim p As String = pColomn & (j + 1).ToString
                setColomnsToGrid(p, 40, myDataTableConv, tableStyle)
                Dim myDataRow As DataRow = myDataTableConv.NewRow
                myDataRow.Item(0) = CType(p, Object)
                myDataTableConv.Rows.Add(myDataRow)
            Next
            'UWAGA wazny punkt umozliwi pojawienie sie nazw kolomn
            tableStyle.AllowSorting = False
            .TableStyles.Add(tableStyle)
            myDataTableConv.DefaultView.AllowNew = False
            .DataSource = myDataTableConv.DefaultView
        End With

    End Sub

End Class
