' Sets up the descriptive-analysis data entry screen: it picks an input folder, translates
' captions, fills the file list and lays out every panel to fit the maximized window. setComponent
' reads the folder from config, falling back to a Files folder under the startup path, then sets
' captions and the diversity parameter names through the message catalog. It then lists the
' folder's files in lstFiles and syncs the transfer buttons. On Load, setControls maximizes the
' form and sizes TabFrequ, then GroupOneFile, and every other group box copies GroupOneFile's
' bounds. Nested tabs and grids are then sized from TabBetweenPopDiv, so that size must be set
' first.
Imports Common.Config
Imports Common.clsCommonFunction
Imports ProgressWindow.frmProgress
Imports System.ComponentModel

Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

#Region "Component"
    ''' <summary>
    ''' Declared WithEvents so Handles clauses can bind to it; the status text set in setControls
    ''' goes through psbp.Panels(0), not through this field.
    ''' </summary>
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    ''' <summary>
    ''' Resolves the working folder, sets captions for all visible controls, fills lstFiles and sets
    ''' the transfer buttons; the wait cursor is shown for the whole run and reset at the end.
    ''' </summary>
    Private Sub setComponent()
        Dim oConfig = New clsConfig("")
        Cursor.Current = Cursors.WaitCursor
        sFilePath = oConfig.FilePathDescriptiveAnalysis
        ' Blank or whitespace-only settings count as unset, so a value of "   " falls back to
        ' Application.StartupPath & "\Files\"; the trailing backslash matches the folder form the
        ' rest of the form expects in sFilePath.
        If sFilePath.Trim.Equals("") Then
            sFilePath = Application.StartupPath & "\Files\"
        End If
        ' Shows the resolved folder, including the fallback, so the user sees where lstFiles was
        ' read from.
        txtVatPathFile.Text = sFilePath
        oMessages = Common.clsMessages.getInstance()
        ' Each call passes a catalog key and a default as its second argument. Most pass the
        ' control's current designer text, so an unmatched key leaves the caption as designed. The
        ' calls that pass the key string itself show that code, such as "M115823", as the caption
        ' instead.
        With oMessages
            cmdRunOneFile.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115800", cmdRunOneFile.Text)
            cmdRun.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115810", cmdRun.Text)
            ChkSaveToFile.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115820", ChkSaveToFile.Text)
            lblNote.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115825", lblNote.Text)
            lblAccrossAll.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115823", "M115823")

            lblFreguencyOfPhenotypes.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117360", lblFreguencyOfPhenotypes.Text)
            lblVirulenceComplexity.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117370", lblVirulenceComplexity.Text)
            cmdAverageSE.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117380", cmdAverageSE.Text)
            cmdAverage.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117390", cmdAverage.Text)
            cmdExcel1.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117400", cmdExcel1.Text)
            lblDissimilarityMeasure.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117420", lblDissimilarityMeasure.Text)
            cmdExcelComparisonOfIndividuals.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117430", cmdExcelComparisonOfIndividuals.Text)
            ChkSquare.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117440", ChkSquare.Text)
            lblVirulenceFrequency.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117450", "M117450")
            cmdAverageSE1.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117460", cmdAverageSE1.Text)
            cmdAverage1.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117470", cmdAverage1.Text)
            cmdExcel2.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117480", cmdExcel2.Text)
            GroupComparisonOfDiff.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117490", GroupComparisonOfDiff.Text)
            ChkSquare1.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117500", ChkSquare1.Text)

            lblBoth.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117505", lblBoth.Text)
            lblAssociation.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117510", lblAssociation.Text)
            lblCorrelation.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117520", lblCorrelation.Text)

            lblListOfCommonPhenotypes.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117530", lblListOfCommonPhenotypes.Text)
            GroupCommonPhenotypes.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117540", GroupCommonPhenotypes.Text)
            lblDiversityParameters.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117550", lblDiversityParameters.Text)
            lblHs.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117560", lblHs.Text)
            lblSi.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117570", lblSi.Text)
            lblAD.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117580", lblAD.Text)
            lblSh.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117590", lblSh.Text)
            lblKd.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117600", lblKd.Text)
            lblADWi.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117610", lblADWi.Text)
            lblSt.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117620", lblSt.Text)
            lblSH1.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117630", lblSH1.Text)
            lblADWd.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117640", lblADWd.Text)
            lblE.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117650", lblE.Text)
            lblG.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117660", lblG.Text)
            lblKWm.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117661", lblKWm.Text)
            lblKWj.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117662", lblKWj.Text)
            lblKWd.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117663", lblKWd.Text)
            lblText.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117670", lblText.Text)
            lblTextHs.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117685", lblTextHs.Text)
            lblTextSi.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117695", lblTextSi.Text)
            lblTextKd.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117705", lblTextKd.Text)
            lblTextSt.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117715", lblTextSt.Text)
            lblTextSH1.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117725", lblTextSH1.Text)
            lblTextE.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117735", lblTextE.Text)
            lblTextG.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117745", lblTextG.Text)
            lblTextSh.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117755", lblTextSh.Text)
            lblTextAD.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117765", lblTextAD.Text)
            lblTextADWi.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117775", lblTextADWi.Text)
            lblTextADWd.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117785", lblTextADWd.Text)
            lblTextKWm.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117795", lblTextKWm.Text)
            lblTextKWj.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117805", lblTextKWj.Text)
            lblTextKWd.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117815", lblTextKWd.Text)
            ' Fills indices 0 to 14, so arrDiversityParametersName needs an upper bound of at
            ' least 14. The defaults are a single space for index 0 and the short symbols Hs, Si,
            ' Sh*, K, St, SH, E, G, ADWsm, ADWj, ADWd, KWm, KWj and KWd for 1 to 14. These names
            ' are kept in this array in that order, separately from the lbl captions above.
            arrDiversityParametersName(0) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115890", " ")
            arrDiversityParametersName(1) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115900", "Hs")
            arrDiversityParametersName(2) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115910", "Si")
            arrDiversityParametersName(3) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115920", "Sh*")
            arrDiversityParametersName(4) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115930", "K")
            arrDiversityParametersName(5) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115940", "St")
            arrDiversityParametersName(6) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115950", "SH")
            arrDiversityParametersName(7) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115960", "E")
            arrDiversityParametersName(8) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115970", "G")
            arrDiversityParametersName(9) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115980", "ADWsm")
            arrDiversityParametersName(10) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115990", "ADWj")
            arrDiversityParametersName(11) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116000", "ADWd")
            arrDiversityParametersName(12) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116010", "KWm")
            arrDiversityParametersName(13) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116020", "KWj")
            arrDiversityParametersName(14) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M116030", "KWd")
            ' Indexes tab pages by position, so TabKB, TabDU and TabGU each need at least three
            ' pages and TabDUGU at least two. A missing page makes the TabPages indexer throw
            ' ArgumentOutOfRangeException and stops the rest of setComponent.
            TabKB.TabPages(0).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117760", TabKB.TabPages(0).Text)
            TabKB.TabPages(1).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117770", TabKB.TabPages(1).Text)
            TabKB.TabPages(2).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117780", TabKB.TabPages(2).Text)
            TabDUGU.TabPages(0).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350040", TabDUGU.TabPages(0).Text)
            TabDUGU.TabPages(1).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350050", TabDUGU.TabPages(1).Text)
            TabDU.TabPages(0).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350060", TabDU.TabPages(0).Text)
            TabDU.TabPages(1).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350070", TabDU.TabPages(1).Text)
            TabDU.TabPages(2).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350080", TabDU.TabPages(2).Text)
            TabGU.TabPages(0).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350090", TabGU.TabPages(0).Text)
            TabGU.TabPages(1).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350100", TabGU.TabPages(1).Text)
            TabGU.TabPages(2).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M350110", TabGU.TabPages(2).Text)
            lblSimple.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117820", lblSimple.Text)
            lblJaccard.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117825", lblJaccard.Text)
            lblDice.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117830", lblDice.Text)
            lblDescriptiveFile.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117835", lblDescriptiveFile.Text)
            lblM117840.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117840", "M117840")

            ChkSquare2.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117841", "M117841")

            GroupIndex.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117845", GroupIndex.Text)

            ' Stored in a form field rather than on a control, so other methods of the form can
            ' reuse this title text.
            sTitleToMesegeBox = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115740", "M115740")
            TabFrequ.TabPages(0).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117870", "M117870")

            lblM115841.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115841", "M115841")
            lblM115842.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115842", "M115842")
            lblM115843.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115843", "M115843")
            lblM115844.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115844", "M115844")

            ' These two keys come from the FRMDATAENTRYDIVERSITYANALYSIS section, not this form's
            ' own section, so the folder label and path button share their wording with the
            ' diversity analysis form.
            lblFolder.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105484", "M105484")
            cmdPath.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105485", "M105485")
        End With

        ' SetFilesList fills lstFiles from the resolved folder; it runs after sFilePath is final,
        ' so the list and txtVatPathFile always show the same folder.
        With oCommonFunction
            .SetFilesList(sFilePath, lstFiles, False)
        End With
        ' Runs after the list is filled so the To-Run buttons match its new item count.
        SetListBoxEnabled()
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region "Form functions"
    ''' <summary>
    ''' Load only does layout; captions and the file list come from setComponent.
    ''' </summary>
    Private Sub frmDataEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setControls()
    End Sub
    ''' <summary>
    ''' Writes the same caption to all nine result group boxes. This also overwrites the localized
    ''' captions that setComponent gave GroupComparisonOfDiff and GroupCommonPhenotypes.
    ''' </summary>
    Private Sub SetGroupBoxsText(ByVal sText As String)
        GroupOneFile.Text = sText
        GroupDistanceParamBetweenSamples.Text = sText
        GroupComparisonOfDiff.Text = sText
        GroupCommonPhenotypes.Text = sText
        GroupWithinPopulation.Text = sText
        GroupAccrossAll.Text = sText
        GroupMoreFiles.Text = sText
        GroupVirulenceFrequency.Text = sText
        GroupBoxFilesComment.Text = sText
    End Sub
    ''' <summary>
    ''' Count - 1 &gt;= 0 is the same as Count &gt; 0: an empty lstFiles gives -1 and disables both
    ''' buttons that move files into lstFilesToRun. One item gives 0 and enables them.
    ''' </summary>
    Public Sub SetListBoxEnabled()
        If (lstFiles.Items.Count - 1) >= 0 Then
            btnToRun.Enabled = True
            btnToRunAll.Enabled = True
        Else
            btnToRun.Enabled = False
            btnToRunAll.Enabled = False
        End If
        ' The same rule for the reverse direction: the From-Run buttons work only while
        ' lstFilesToRun holds at least one file.
        If (lstFilesToRun.Items.Count - 1) >= 0 Then
            btnFromRun.Enabled = True
            btnFromRunAll.Enabled = True
        Else
            btnFromRun.Enabled = False
            btnFromRunAll.Enabled = False
        End If
    End Sub
    ' set the form properties 
    Private Sub setControls()
        Cursor.Current = Cursors.WaitCursor
        ' With the control box hidden, the title bar has no close, minimize or maximize buttons,
        ' so the form must be closed by its own controls.
        ControlBox = False
        WindowState = FormWindowState.Maximized
        With TabFrequ
            ' Every size below is derived from the form's own Width and Height as read after
            ' maximizing. For a 1280x800 form, TabFrequ becomes 1260x750.
            .Width = Me.Width - 20
            .Height = Me.Height - 50
        End With
        With lstFiles
            ' Both file lists get the form height minus 200, and each caption label sits 5 pixels
            ' below its list's bottom edge; lstFilesToRun also takes lstFiles.Top so the two lists
            ' line up.
            .Height = Me.Height - 200
            lblDescriptiveFile.Top = .Top + .Height + 5
        End With
        With lstFilesToRun
            .Top = lstFiles.Top
            .Height = Me.Height - 200
            lblM117840.Top = .Top + .Height + 5
        End With
        ' GroupOneFile is the template for every result panel, so it must be sized here before the
        ' blocks below copy its bounds. With TabFrequ at 1260x750 it becomes 1245x710.
        GroupOneFile.Width = TabFrequ.Width - 15
        GroupOneFile.Height = TabFrequ.Height - 40

        GroupMoreFiles.Width = TabFrequ.Width - 15
        GroupMoreFiles.Height = TabFrequ.Height - 40

        DataGridMatrixOne.Width = GroupOneFile.Width - 15
        ' The two grids split GroupOneFile vertically. Height / 2 is floating-point division, and
        ' the result is rounded when stored in the Integer property. For 710, the matrix gets 355
        ' - 50 = 305 and the complexity grid gets 355 - 55 = 300. An odd 711 gives 355.5 - 50 =
        ' 305.5, which rounds to even, 306.
        DataGridMatrixOne.Height = (GroupOneFile.Height / 2) - 50
        ' Centers the label across the group width. With a width of 1245 and a 200-pixel label,
        ' the left edge is 1045 / 2 = 522.5, which rounds to 522.
        lblFreguencyOfPhenotypes.Left = (GroupOneFile.Width - lblFreguencyOfPhenotypes.Width) / 2
        ' Stacks the complexity caption right under the matrix grid and the complexity grid right
        ' under that caption, so changing the matrix height moves both down.
        lblVirulenceComplexity.Top = DataGridMatrixOne.Top + DataGridMatrixOne.Height
        lblVirulenceComplexity.Left = lblFreguencyOfPhenotypes.Left
        With DataVirulenceComplexity
            .Top = lblVirulenceComplexity.Top + lblVirulenceComplexity.Height
            .Left = DataGridMatrixOne.Left
            .Width = DataGridMatrixOne.Width
            .Height = (GroupOneFile.Height / 2) - 55
        End With

        ' Each result group box takes GroupOneFile's exact bounds, so all panels sit in the same
        ' place. Changing one of them alone shifts it out of line with the others.
        With GroupCommonPhenotypes
            .Top = GroupOneFile.Top
            .Left = GroupOneFile.Left
            .Width = GroupOneFile.Width
            .Height = GroupOneFile.Height
        End With
        With lblListOfCommonPhenotypes
            ' Unlike the label centered earlier, this offset adds the group box's own Left, so the
            ' label is centered relative to the group's position.
            .Left = GroupCommonPhenotypes.Left + (GroupCommonPhenotypes.Width - .Width) / 2
        End With
        With DataCommonPhenoType
            .Left = GroupOneFile.Left + 5
            .Width = GroupOneFile.Width - 10
            ' Leaves room below the grid for its Top offset, the height of lblNote and a 15-pixel
            ' margin. It reads lblNote.Height, which setControls never changes.
            .Height = GroupOneFile.Height - .Top - lblNote.Height - 15
        End With
        With GroupMoreFiles
            .Top = GroupOneFile.Top
            .Left = GroupOneFile.Left
            .Width = GroupOneFile.Width
            .Height = GroupOneFile.Height
        End With

        lblM115842.Left = GroupMoreFiles.Left + (GroupMoreFiles.Width - lblM115842.Width) / 2
        With GroupAccrossAll
            .Top = GroupOneFile.Top
            .Left = GroupOneFile.Left
            .Width = GroupOneFile.Width
            .Height = GroupOneFile.Height
            lblAccrossAll.Left = .Left + (.Width - lblAccrossAll.Width) / 2
            DataGridAccrossAll.Width = .Width - 15
            ' The grid fills the group below its designed Top, keeping the same lblNote-sized gap
            ' at the bottom as DataCommonPhenoType.
            DataGridAccrossAll.Height = .Height - DataGridAccrossAll.Top - lblNote.Height - 15
        End With
        With GroupVirulenceFrequency
            .Top = GroupOneFile.Top
            .Left = GroupOneFile.Left
            .Width = GroupOneFile.Width
            .Height = GroupOneFile.Height
            lblVirulenceFrequency.Left = .Left + (.Width - lblVirulenceFrequency.Width) / 2
            DataGridVirulenceFrequency.Width = .Width - 15
            ' A fixed 80 pixels is reserved here instead of the lblNote-based gap used in the
            ' panels above.
            DataGridVirulenceFrequency.Height = GroupOneFile.Height - 80
        End With
        With GroupWithinPopulation
            .Top = GroupOneFile.Top
            .Left = GroupOneFile.Left
            .Width = GroupOneFile.Width
            .Height = GroupOneFile.Height
        End With
        With GroupComparisonOfDiff
            .Top = GroupOneFile.Top
            .Left = GroupOneFile.Left
            .Width = GroupOneFile.Width
            .Height = GroupOneFile.Height
            DataGridComparisonOfDiff.Width = .Width - 15
            DataGridComparisonOfDiff.Height = GroupOneFile.Height - 80
        End With
        With GroupDistanceParamBetweenSamples
            .Top = GroupOneFile.Top
            .Left = GroupOneFile.Left
            .Width = GroupOneFile.Width
            .Height = GroupOneFile.Height
            ' TabBetweenPopDiv is sized before the setTabLevel1 calls because those read its Width
            ' and Height. With the group at 1245x710 it becomes 1230x615.
            TabBetweenPopDiv.Width = .Width - 15
            TabBetweenPopDiv.Height = .Height - 95
        End With
        ' Places the Excel button 5 pixels right of the dissimilarity combo and 2 pixels higher;
        ' ChkSquare then sits 20 pixels right of the button, so moving the combo moves both.
        With cmdExcelComparisonOfIndividuals
            .Left = cboDissimilarity.Left + cboDissimilarity.Width + 5
            .Top = cboDissimilarity.Top - 2
        End With
        ChkSquare.Left = cmdExcelComparisonOfIndividuals.Left + cmdExcelComparisonOfIndividuals.Width + 20
        With oCommonFunction
            ' TabFrequ is registered into cTab with 1. The eight nested tab controls below all
            ' share the one cTabBetweenPopDiv collection, each with 0.
            .setTabCollection(TabFrequ, cTab, 1)
            .setTabCollection(TabBetweenPopDiv, cTabBetweenPopDiv, 0)
            .setTabCollection(TabDU, cTabBetweenPopDiv, 0)
            .setTabCollection(TabGU, cTabBetweenPopDiv, 0)
            .setTabCollection(TabKB, cTabBetweenPopDiv, 0)
            .setTabCollection(TabDAD, cTabBetweenPopDiv, 0)
            .setTabCollection(TabDissimilarityCoefficients, cTabBetweenPopDiv, 0)
            .setTabCollection(TabDissimilarityCoefficientsMove, cTabBetweenPopDiv, 0)
            .setTabCollection(TabDissimilarityCoefficientsMoveMin, cTabBetweenPopDiv, 0)
        End With

        ' Sizing helpers are applied by nesting depth. Each level-1 tab gets TabBetweenPopDiv's
        ' size minus 20 by 40. The grids and deeper tabs go through the level 0, 1 and 2 helpers.
        setDataGridLevel0(DataGridNei1972)
        setDataGridLevel0(DataGridNei1973)
        setDataGridLevel0(DataGridRogers)
        setDataGridLevel0(DataGridObdefenLeonard)
        setTabLevel1(TabDUGU)
        setTabLevel1(TabKB)
        setTabLevel1(TabDAD)
        setTabLevel1(TabDif)
        setTabLevel1(TabDUGUSimpson)
        setTabLevel1(TabDUGUShannon)
        setDataGridLevel1(DataGridDADSimple)
        setDataGridLevel1(DataGridDADJaccard)
        setDataGridLevel1(DataGridDADDice)
        setDataGridLevel1(DataGridSimpsonDU)
        setDataGridLevel1(DataGridSimpsonGU)
        setDataGridLevel1(DataGridShannonDU)
        setDataGridLevel1(DataGridShannonGU)
        setTabLevel2(TabDU)
        setTabLevel2(TabGU)
        setTabLevel2(TabDissimilarityCoefficients)
        setTabLevel2(TabDissimilarityCoefficientsMove)
        setTabLevel2(TabDissimilarityCoefficientsMoveMin)
        setDataGridLevel2(DataGridObdefenGstDUm)
        setDataGridLevel2(DataGridObdefenGstDUj)
        setDataGridLevel2(DataGridObdefenGstDUd)
        setDataGridLevel2(DataGridObdefenGstGUm)
        setDataGridLevel2(DataGridObdefenGstGUj)
        setDataGridLevel2(DataGridObdefenGstGUd)
        setDataGridLevel2(DataGridDiffAPSimple)
        setDataGridLevel2(DataGridDiffAPJaccard)
        setDataGridLevel2(DataGridDiffAPDice)


        ' The Move and MoveMin grids go through the same level-2 sizing as the three base DiffAP
        ' grids, so all nine grids in these sets stay the same size.
        setDataGridLevel2(DataGridDiffAPSimpleMove)
        setDataGridLevel2(DataGridDiffAPJaccardMove)
        setDataGridLevel2(DataGridDiffAPDiceMove)

        setDataGridLevel2(DataGridDiffAPSimpleMoveMin)
        setDataGridLevel2(DataGridDiffAPJaccardMoveMin)
        setDataGridLevel2(DataGridDiffAPDiceMoveMin)
        With lblNote
            ' Pins lblNote to the bottom of GroupDistanceParamBetweenSamples, 10 pixels above the
            ' bottom edge. With a group height of 710 and a 26-pixel label, Top is 710 - 36 = 674.
            ' Width and Left follow TabBetweenPopDiv so the note spans the tab area.
            .Top = GroupDistanceParamBetweenSamples.Height - (lblNote.Height + 10)
            .Left = TabBetweenPopDiv.Left
            .Width = TabBetweenPopDiv.Width
        End With

        With GroupBoxFilesComment
            .Top = GroupOneFile.Top
            .Left = GroupOneFile.Left
            .Width = GroupOneFile.Width
            .Height = GroupOneFile.Height
        End With
        With DataGridFilesComment
            ' The comment grid leaves 30 pixels of width and 80 of height inside its group box,
            ' unlike the 15-pixel width margin of the other result grids.
            .Width = GroupBoxFilesComment.Width - 30
            .Height = GroupBoxFilesComment.Height - 80
        End With
        ' Lines GroupIndex up with the left edge of the save-to-file checkbox.
        GroupIndex.Left = ChkSaveToFile.Left
        ' Starts with only the Simple coefficient checked and Jaccard and Dice cleared, whatever
        ' state the designer left.
        ChkSimple.Checked = True
        ChkJaccard.Checked = False
        ChkDice.Checked = False
        ' Needs at least one panel in psbp. "Ready..." is hard-coded, so unlike the other captions
        ' it is not localized.
        With psbp.Panels(0)
            .Text = "Ready..."
        End With
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sizes a first-level nested tab to TabBetweenPopDiv's size minus 20 by 40. With
    ''' TabBetweenPopDiv at 1230x615 this gives 1210x575. Calling it before TabBetweenPopDiv is
    ''' sized would give sizes based on its designer size.
    ''' </summary>
    Private Sub setTabLevel1(ByVal obj As TabControl)
        With obj
            .Width = TabBetweenPopDiv.Width - 20
            .Height = TabBetweenPopDiv.Height - 40
        End With
    End Sub
#End Region

End Class
