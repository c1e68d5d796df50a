' Lays out and captions the descriptive-analysis form at run time. On Load, setControls maximizes
' the form and derives sizes in a chain: form, then TabFrequ, then GroupOneFile, then the panels
' that copy GroupOneFile's bounds, then TabBetweenPopDiv and the nested tab controls. Each step
' reads sizes set by the one before it, so the order of assignments matters. setComponent resolves
' the working folder from configuration, replaces captions and the diversity-parameter names with
' message lookups, and fills lstFiles. SetListBoxEnabled then sets the move buttons from the item
' count of each list, and SetGroupBoxsText writes one caption to all nine stacked group boxes.
#Region "Imports"

Imports Common
Imports Common.Config
Imports System.Data.OleDb

#End Region

Partial Public Class frmDataEntryGroup
    Inherits System.Windows.Forms.Form

#Region "Methods"
#Region " Windows Form Designer generated code "

	''' <summary>
	''' Declared WithEvents so handlers in this class can bind to it with Handles clauses; the
	''' "Ready..." text in setControls is written to psbp, not to this status bar.
	''' </summary>
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusBar


    ''' <summary>
    ''' Pulls the working folder and every localized caption into the form, then lists the folder's
    ''' files; the list must be filled before SetListBoxEnabled runs at the end.
    ''' </summary>
    Private Sub setComponent()
        ' Built with an empty string argument; only its FilePathDescriptiveAnalysis value is read
        ' here.
        Dim oConfig As New clsConfig("")

        ' The wait cursor covers the message lookups and the file listing and is set back to
        ' Default as the last step.
        Cursor.Current = Cursors.WaitCursor

        sFilePath = oConfig.FilePathDescriptiveAnalysis
        ' A configured path that is empty or only whitespace falls back to a Files folder under
        ' the executable's startup directory, so sFilePath is never left blank.
        If sFilePath.Trim.Equals("") Then
            sFilePath = Application.StartupPath & "\Files"
        End If
        ' The resolved path goes both into the sFilePath field and into the text box, and the same
        ' value is later given to SetFilesList, so the box and the list agree.
        txtVatPathFile.Text = sFilePath
        ' The messages object comes from getInstance and is kept in the form's oMessages field.
        oMessages = clsMessages.getInstance()
        With oMessages
            ' Each lookup pairs a key under the FRMDATAENTRYDESCRIPTIVEANALYSIS section with a
            ' second argument, usually the control's current designer caption.
            cmdRunOneFile.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115800", cmdRunOneFile.Text)
            cmdRun.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115810", cmdRun.Text)
            ChkSaveToFile.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115820", ChkSaveToFile.Text)

            lblNote.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115825", lblNote.Text)
            ' lblAccrossAll, lblVirulenceFrequency and a few later controls pass the bare message
            ' code as the second argument instead of their current text.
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

            ' Assigns indices 0 through 14, so arrDiversityParametersName must already have an
            ' upper bound of at least 14 or these lines throw IndexOutOfRangeException. Index 0 is
            ' paired with a single space, and indices 1 to 14 with short parameter codes such as
            ' Hs and KWd.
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

            ' Tab pages are addressed by position. TabKB, TabDU and TabGU each need at least three
            ' pages and TabDUGU two, or TabPages(i) throws ArgumentOutOfRangeException.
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

            ' Holds a localized title string rather than a control caption.
            sTitleToMesegeBox = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115740", "M115740")

            ' Only the first page of TabFrequ is captioned here, so TabFrequ needs at least one
            ' page.
            TabFrequ.TabPages(0).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M117870", "M117870")

            lblM115841.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115841", "M115841")
            lblM115842.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115842", "M115842")
            lblM115843.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115843", "M115843")
            lblM115844.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDESCRIPTIVEANALYSIS/M115844", "M115844")
            ' These two keys come from the FRMDATAENTRYDIVERSITYANALYSIS section, so their
            ' captions share that form's message entries.
            lblFolder.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105484", "M105484")
            cmdPath.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105485", "M105485")
        End With
        With oCommonFunction
            ' Called only after sFilePath is final, so lstFiles shows the folder displayed in
            ' txtVatPathFile.
            .SetFilesList(sFilePath, lstFiles, False)
        End With
        ' Runs after the list is filled so the move buttons match the new item count.
        SetListBoxEnabled()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The Load handler only performs the layout pass in setControls; it does not call
    ''' setComponent.
    ''' </summary>
    Private Sub frmDataEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setControls()
    End Sub


    ''' <summary>
    ''' The nine boxes named here all receive GroupOneFile's Top, Left, Width and Height in
    ''' setControls, so one call re-captions the whole stack. It overwrites the captions that
    ''' setComponent gave to GroupComparisonOfDiff and GroupCommonPhenotypes.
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
    ''' Count - 1 &gt;= 0 is the same test as Count &gt; 0; an empty list gives -1 and disables both
    ''' buttons. lstFiles drives the To buttons and lstFilesToRun drives the From buttons, so this
    ''' needs to run again whenever items move between the lists.
    ''' </summary>
    Public Sub SetListBoxEnabled()
        If lstFiles.Items.Count - 1 >= 0 Then
            btnToRun.Enabled = True
            btnToRunAll.Enabled = True
        Else
            btnToRun.Enabled = False
            btnToRunAll.Enabled = False
        End If
        If lstFilesToRun.Items.Count - 1 >= 0 Then
            btnFromRun.Enabled = True
            btnFromRunAll.Enabled = True
        Else
            btnFromRun.Enabled = False
            btnFromRunAll.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Sizes are taken from the form's Width and Height as read after the window state is set. Most
    ''' later sizes read controls sized earlier in this method, so moving a block can leave a
    ''' control sized from stale values.
    ''' </summary>
    Private Sub setControls()
        ' Declared without a type, so t is Object and t.Text is resolved by late binding; this
        ' requires Option Strict Off.
        Dim t

        Cursor.Current = Cursors.WaitCursor

        ' Removing the control box removes the minimize, maximize and close buttons along with the
        ' system menu.
        ControlBox = False
        WindowState = FormWindowState.Maximized

        ' TabFrequ is the root of the size chain: 20 narrower and 50 shorter than the form. For
        ' example, a 1000 by 800 form gives 980 by 750.
        With TabFrequ
            .Width = Width - 20
            .Height = Height - 50
        End With

        ' Both file lists get the form height minus 200, and each caption label sits 5 pixels
        ' below its list. lstFilesToRun also takes lstFiles' Top so the two lists line up.
        With lstFiles
            .Height = Height - 200
            lblDescriptiveFile.Top = .Top + .Height + 5
        End With

        With lstFilesToRun
            .Top = lstFiles.Top
            .Height = Height - 200
            lblM117840.Top = .Top + .Height + 5
        End With

        ' GroupOneFile is TabFrequ less 15 in width and 40 in height, for example 965 by 710. The
        ' other group boxes copy these bounds further down.
        GroupOneFile.Width = TabFrequ.Width - 15
        GroupOneFile.Height = TabFrequ.Height - 40


        GroupMoreFiles.Width = TabFrequ.Width - 15
        GroupMoreFiles.Height = TabFrequ.Height - 40


        DataGridMatrixOne.Width = GroupOneFile.Width - 15
        ' The / operator divides as Double, and the result is converted to Integer on assignment
        ' with halves rounded to even. A 710-high group gives 710/2 - 50 = 305 here and 300 for
        ' DataVirulenceComplexity, splitting the group into upper and lower grids.
        DataGridMatrixOne.Height = GroupOneFile.Height / 2 - 50


        ' Centres the label using widths only, with no Left offset added. A 965-wide group and a
        ' 200-wide label give 382.5, which is stored as 382. lblVirulenceComplexity is then placed
        ' just under the first grid at the same Left.
        lblFreguencyOfPhenotypes.Left = (GroupOneFile.Width - lblFreguencyOfPhenotypes.Width) / 2
        lblVirulenceComplexity.Top = DataGridMatrixOne.Top + DataGridMatrixOne.Height
        lblVirulenceComplexity.Left = lblFreguencyOfPhenotypes.Left

        With DataVirulenceComplexity
            .Top = lblVirulenceComplexity.Top + lblVirulenceComplexity.Height
            .Left = DataGridMatrixOne.Left
            .Width = DataGridMatrixOne.Width
            .Height = GroupOneFile.Height / 2 - 55

        End With

        With GroupCommonPhenotypes
            .Top = GroupOneFile.Top
            .Left = GroupOneFile.Left
            .Width = GroupOneFile.Width
            .Height = GroupOneFile.Height
        End With

        With lblListOfCommonPhenotypes
            ' Unlike the label above, this centring adds the group's Left: Left + (Width - label
            ' width) / 2.
            .Left = GroupCommonPhenotypes.Left + (GroupCommonPhenotypes.Width - .Width) / 2
        End With

        With DataCommonPhenoType
            .Left = GroupOneFile.Left + 5
            .Width = GroupOneFile.Width - 10
            ' The grid keeps its designer Top and stops 15 pixels plus one lblNote height short of
            ' the group's bottom. lblNote's Height is not changed later, so reading it here gives
            ' the same value.
            .Height = GroupOneFile.Height - .Top - lblNote.Height - 15
        End With

        With GroupMoreFiles
            .Top = GroupOneFile.Top
            .Left = GroupOneFile.Left
            .Width = GroupOneFile.Width
            .Height = GroupOneFile.Height
        End With

        ' Centred over GroupMoreFiles, which already holds GroupOneFile's bounds.
        lblM115842.Left = GroupMoreFiles.Left + (GroupMoreFiles.Width - lblM115842.Width) / 2

        ' This and the following group boxes copy GroupOneFile's bounds, and the grids inside each
        ' are sized from those bounds, so they must come after GroupOneFile is set.
        With GroupAccrossAll
            .Top = GroupOneFile.Top
            .Left = GroupOneFile.Left

            .Width = GroupOneFile.Width
            .Height = GroupOneFile.Height

            lblAccrossAll.Left = .Left + (.Width - lblAccrossAll.Width) / 2

            DataGridAccrossAll.Width = .Width - 15
            DataGridAccrossAll.Height = .Height - DataGridAccrossAll.Top - lblNote.Height - 15
        End With

        With GroupVirulenceFrequency
            .Top = GroupOneFile.Top
            .Left = GroupOneFile.Left

            .Width = GroupOneFile.Width
            .Height = GroupOneFile.Height

            lblVirulenceFrequency.Left = .Left + (.Width - lblVirulenceFrequency.Width) / 2

            DataGridVirulenceFrequency.Width = .Width - 15
            ' The grid height is taken from GroupOneFile directly; it equals this group's height,
            ' which was just copied from it.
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

            ' TabBetweenPopDiv is 15 narrower and 95 shorter than its group, for example 950 by
            ' 615. setTabLevel1 reads this size, so those calls must come after it.
            TabBetweenPopDiv.Width = .Width - 15
            TabBetweenPopDiv.Height = .Height - 95
        End With

        ' The Excel button is placed 5 pixels right of cboDissimilarity and 2 pixels higher.
        ' ChkSquare then goes 20 pixels right of the button, so the button must be placed first.
        cmdExcelComparisonOfIndividuals.Left = cboDissimilarity.Left + cboDissimilarity.Width + 5
        cmdExcelComparisonOfIndividuals.Top = cboDissimilarity.Top - 2

        ChkSquare.Left = cmdExcelComparisonOfIndividuals.Left + cmdExcelComparisonOfIndividuals.Width + 20

        With oCommonFunction
            ' TabFrequ is registered into cTab with 1 as the last argument. The other eight tab
            ' controls all go into the shared cTabBetweenPopDiv with 0.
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

        setDataGridLevel0(DataGridNei1972)
        setDataGridLevel0(DataGridNei1973)
        setDataGridLevel0(DataGridRogers)
        setDataGridLevel0(DataGridObdefenLeonard)

        ' These tabs take their size from TabBetweenPopDiv as it stands now; resizing
        ' TabBetweenPopDiv later does not carry over to them.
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

        setDataGridLevel2(DataGridDiffAPSimpleMove)
        setDataGridLevel2(DataGridDiffAPJaccardMove)
        setDataGridLevel2(DataGridDiffAPDiceMove)
        setDataGridLevel2(DataGridDiffAPSimpleMoveMin)
        setDataGridLevel2(DataGridDiffAPJaccardMoveMin)
        setDataGridLevel2(DataGridDiffAPDiceMoveMin)


        With lblNote
            ' lblNote sits 10 pixels above the bottom edge of GroupDistanceParamBetweenSamples and
            ' matches TabBetweenPopDiv's Left and Width, so it spans the same width as the tab
            ' control.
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
            ' The comment grid is inset 30 pixels in width and 80 in height from its group box,
            ' which also holds GroupOneFile's bounds.
            .Width = GroupBoxFilesComment.Width - 30
            .Height = GroupBoxFilesComment.Height - 80
        End With

        ' Only the horizontal position is aligned; GroupIndex keeps its designer Top.
        GroupIndex.Left = ChkSaveToFile.Left

        ' The initial coefficient selection is Simple alone, with Jaccard and Dice cleared.
        ChkSimple.Checked = True
        ChkJaccard.Checked = False
        ChkDice.Checked = False

        ' Takes the first panel of psbp through late binding, so psbp needs at least one panel.
        ' The "Ready..." text is a literal, not a message lookup.
        t = psbp.Panels.Item(0)
        t.Text = "Ready..."

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets the nested tab 20 narrower and 40 shorter than TabBetweenPopDiv's current size, for
    ''' example 950 by 615 becomes 930 by 575. Position is left as designed.
    ''' </summary>
    Private Sub setTabLevel1(ByVal obj As TabControl)
        With obj
            .Width = TabBetweenPopDiv.Width - 20
            .Height = TabBetweenPopDiv.Height - 40

        End With
    End Sub

#End Region
#End Region

End Class
