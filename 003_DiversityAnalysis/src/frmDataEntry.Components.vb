' Sets up a diversity-analysis data-entry form: it loads captions from a shared message table,
' sizes the group boxes, grids and tab controls from the maximized form, and runs a calculation
' behind a modal progress dialog. On Load, setControls builds the layout; most panels take
' GroupOneFile's bounds, so that group must be sized first. setComponent fills captions and the
' arrDiversityParametersName table, stores the configured folder in sFilePath, fills lstFiles from
' it and then sets the list buttons with SetListBoxEnabled. fGetArraysOneTable hands a
' ProgressWindow to DoSomeWork on a pool thread, waits for the dialog to close, and fills the
' result grids only when the dialog did not report "Cancel".
Imports System.Data.OleDb
Imports NORTEZA.Progress
Imports Common

Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
    ''' <summary>
    ''' Declared WithEvents so handlers elsewhere in the class can attach to it with Handles
    ''' clauses.
    ''' </summary>
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusBar

    ''' <summary>
    ''' Fills every caption and the parameter-name table in one pass, then loads the file list for
    ''' the configured folder. The cursor goes back to the default only at the end, after the list
    ''' has been filled.
    ''' </summary>
    Private Sub setComponent()
        '----------------------------
        'Set form language....
        '----------------------------
        Dim oConfig As New Common.Config.clsConfig("")

        ' The wait cursor covers the message lookups and the directory listing done at the end of
        ' this method.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        'Databases variables and strings...
        sFilePath = oConfig.FilePathDiversityAnalysis
        ' sFilePath is kept in a class field, so the text box and the list filled later in this
        ' method show the same folder.
        txtVatPathFile.Text = sFilePath

        'Form...
        '--------------------------------------------
        'Get all strings from messages table for the form...
        oMessages = Common.clsMessages.getInstance()
        With oMessages
            'If not exist return default value...
            '------------------
            ' Form Buttons
            '------------------
            cmdRunOneFile.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105500", cmdRunOneFile.Text)
            ' The fallback here is the control's current designer text, so a missing key leaves
            ' the designer caption unchanged.
            cmdRun.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105600", cmdRun.Text)
            ChkSaveToFile.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105700", ChkSaveToFile.Text)

            '------------------
            'Within Popolation Diversity index
            arrDiversityParametersName(0) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106700", " ")
            ' Index 0 falls back to a single space, and indices 1 to 8 to short within-population
            ' symbols, so the array positions form a fixed map from index number to display name.
            arrDiversityParametersName(1) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106800", "Hs")
            arrDiversityParametersName(2) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106900", "Si")
            arrDiversityParametersName(3) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M107000", "Sh*")
            arrDiversityParametersName(4) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M107100", "K")
            arrDiversityParametersName(5) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M107200", "St")
            arrDiversityParametersName(6) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M107300", "SH")
            arrDiversityParametersName(7) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M107400", "E")
            arrDiversityParametersName(8) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M107500", "G")
            'Between Population Comparison of Diversity
            arrDiversityParametersName(9) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M107600", "ADWsm")
            ' Indices 9 to 14 hold the between-population names, so with index 0 the table has 15
            ' entries.
            arrDiversityParametersName(10) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M107700", "ADWj")
            arrDiversityParametersName(11) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M107800", "ADWd")
            arrDiversityParametersName(12) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M107900", "KWm")
            arrDiversityParametersName(13) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M108000", "KWj")
            arrDiversityParametersName(14) = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M108100", "KWd")

            '------------------
            'Files label....
            '------------------
            lblFiles.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M108150", "M108150") '"Files List:"
            '------------------
            'Group One File 
            ' Label diversity parameters
            '------------------
            lblDiversityParameters.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M108200", "Diversity parameters")
            'Buttons
            cmdAverageSE.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M108300", "Average + SE")
            ' These fallbacks are literal English text rather than the control's own text, so a
            ' missing key replaces the designer caption with this text.
            cmdAverage.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M108400", "Average")
            cmdExel.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M108500", "Exel")
            'Diversity index
            lblHs.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M108600", lblHs.Text)
            lblSi.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M108700", lblSi.Text)
            lblK.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M108900", lblK.Text)
            lblSt.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M109000", lblSt.Text)
            lblSh.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M109100", lblSh.Text)
            lblE.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M109200", lblE.Text)
            lblG.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M109300", lblG.Text)
            lblADWsm.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M109400", lblADWsm.Text)
            lblADWj.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M109500", lblADWj.Text)
            lblADWd.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M109600", lblADWd.Text)
            lblKWm.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M109700", lblKWm.Text)
            lblKWj.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M109800", lblKWj.Text)
            lblKWd.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M109900", lblKWd.Text)
            ' The fallback is the key code itself, so a missing entry shows "M109150" on the label
            ' and is easy to spot.
            lblSH2.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M109150", "M109150")

            '----------------------------
            'Group Comparison of Diversity between Shared and Unshared Virulence factors
            lblTextHs.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M110000", lblTextHs.Text)
            ' The second label set repeats the index list above, each with its own message key.
            lblTextSi.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M110100", lblTextSi.Text)
            lblTextSh1.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M110200", lblTextSh1.Text)
            lblTextK.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M110300", lblTextK.Text)
            lblTextSt.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M110400", lblTextSt.Text)
            lblTextSh.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M110500", lblTextSh.Text)
            lblTextE.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M110600", lblTextE.Text)
            lblTextG.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M110700", lblTextG.Text)
            lblTextADWsm.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M110800", lblTextADWsm.Text)
            lblTextADWj.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M110900", lblTextADWj.Text)
            lblTextADWd.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111000", lblTextADWd.Text)
            lblTextKWm.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111100", lblTextKWm.Text)
            lblTextKWj.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111200", lblTextKWj.Text)
            lblTextKWd.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111300", lblTextKWd.Text)
            ' Like lblSH2 above, this label falls back to its key code instead of its designer
            ' text.
            lblTextSH2.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M110450", "M110450")

            '----------------------------
            'Comparison of Difference Between Samples
            ChkSquare.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111510", ChkSquare.Text)
            ' Captions for the sample-comparison group keep their designer text when the key is
            ' missing.
            cmdExcel.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111520", cmdExcel.Text)
            lblNote.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111530", lblNote.Text)

            '----------------------------
            'Group Frequency And Virulence complexity
            lblFreguencyOfPhenotypes.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M112500", lblFreguencyOfPhenotypes.Text)
            ' Frequency and complexity captions, with the designer text as fallback.
            lblVirulenceComplexity.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M112600", lblVirulenceComplexity.Text)
            'Buttons
            cmdAverageSE2.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M112700", cmdAverageSE2.Text)
            cmdAverage2.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M112800", cmdAverage2.Text)
            cmdExcel3.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M112900", cmdExcel3.Text)
            '----------------------------
            'Group Virulence frequency
            lblVirulenceFrequency.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115000", lblVirulenceFrequency.Text)
            'Buttons
            cmdAverageSE1.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115010", cmdAverageSE1.Text)
            cmdAverage1.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115020", cmdAverage1.Text)
            cmdExcel2.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115030", cmdExcel2.Text)
            'Task 175
            GroupComparisonOfDiff.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115090", GroupComparisonOfDiff.Text)
            ' The group title and its chi-square check box are read from consecutive keys.
            ChkSquare1.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115095", ChkSquare1.Text)
            '-------------------------
            'Between population divergence group
            lblAssociation.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115100", lblAssociation.Text)
            lblCorrelation.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115110", lblCorrelation.Text)
            lblBoth.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115120", lblBoth.Text)
            '-------------------------
            'Index of .....group
            lblSimple.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115695", lblSimple.Text)
            lblJaccard.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115696", lblJaccard.Text)
            lblDice.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115697", lblDice.Text)
            ' Task 1.5.3.1 part 1
            lblDiversityFile.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115698", lblDiversityFile.Text)

            '-----------------------------

            lblDiversityFile1.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115438", "M115438") 'Diversity file

            '-----------------------------
            'Index Group
            GroupIndex.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115699", GroupIndex.Text)
            '-----------------------------
            'Virulence factor resampling data group
            GroupBoxResampledData.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115395", GroupBoxResampledData.Text)
            ' The resampled-data group and GroupBox4 sit side by side under the complexity label,
            ' as laid out in setControls.
            GroupBox4.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115396", GroupBox4.Text)
            '-----------------------------
            'TabFrequ
            '-----------------------------
            TabFrequ.TabPages(0).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M115431", TabFrequ.TabPages(0).Text)
            '------------------
            'MessageBox
            '------------------
            sTitleToMesegeBox = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105480", "M105480")
            '-----------------------------
            lblM105481.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105481", "M105481")
            ' These three labels and the folder controls below use their key codes as fallback.
            lblM105482.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105482", "M105482")
            lblM105483.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105483", "M105483")
            'Task 167
            lblFolder.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105484", "M105484")
            ' The folder button caption also falls back to its key code.
            cmdPath.Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105485", "M105485")

        End With

        'Populate the List of files
        Call oCommonFunction.SetFilesList(sFilePath, lstFiles, True)
        Call SetListBoxEnabled()

        ' Restores the cursor set at the start of the method.
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
#End Region

    ''' <summary>
    ''' Enables the move buttons next to each list only when that list has items. Count - 1 &gt;= 0
    ''' is the same test as Count &gt; 0: an empty list gives -1 and disables both buttons, and a
    ''' list with one file gives 0 and enables them.
    ''' </summary>
    Sub SetListBoxEnabled()
        If lstFiles.Items.Count - 1 >= 0 Then
            btnToRun.Enabled = True
            btnToRunAll.Enabled = True
        Else
            btnToRun.Enabled = False
            btnToRunAll.Enabled = False
        End If
        'lstFilesToRun
        If lstFilesToRun.Items.Count - 1 >= 0 Then
            btnFromRun.Enabled = True
            btnFromRunAll.Enabled = True
        Else
            btnFromRun.Enabled = False
            btnFromRunAll.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the layout through setControls and then puts GroupVirulenceFrequency back at the top
    ''' of its container.
    ''' </summary>
    Private Sub frmDataEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setControls()
        GroupVirulenceFrequency.Top = 0
    End Sub

    ''' <summary>
    ''' Sizes every panel from the form's Width and Height after the form is maximized. Later steps
    ''' read sizes set by earlier ones: GroupOneFile before the groups that copy it, and
    ''' TabBetweenPopDiv and TabDUGU before setTabLevel1 and setTabLevel2. Reordering these blocks
    ''' would size controls from stale values.
    ''' </summary>
    Private Sub setControls()

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The control box is hidden, so the form cannot be closed from its title-bar buttons.
        Me.ControlBox = False

        Me.WindowState = FormWindowState.Maximized

        'TabControl
        With Me.TabFrequ
            'Form Tab control...
            .Width = Me.Width - 20
            ' For a form of 1024 by 768 the tab control becomes 1004 by 718.
            .Height = Me.Height - 50
        End With

        'File list
        With Me.lstFiles
            ' Both file lists are 200 pixels shorter than the form, and each caption label sits 5
            ' pixels below its list.
            .Height = Me.Height - 200
            Me.lblDiversityFile.Top = .Top + .Height + 5
        End With
        'Multi file list
        With Me.lstFilesToRun
            ' Aligns the second list with the first so the two lists line up side by side.
            .Top = lstFiles.Top
            .Height = Me.Height - 200
            Me.lblDiversityFile1.Top = .Top + .Height + 5
        End With
        '-------------------------
        'Group One File 
        '
        'GroupOneFile
        With Me.GroupOneFile
            ' GroupOneFile's bounds are the reference that most other groups copy below.
            .Top = 10
            .Width = Me.TabFrequ.Width - 15
            .Height = Me.TabFrequ.Height - 40
            'DataGridMatrixOne
            With Me.DataGridMatrixOne
                .Width = Me.GroupOneFile.Width - 15
                ' "/" yields a Double that is rounded to an Integer on assignment: a group 678
                ' high gives 339 - 50 = 289.
                .Height = (Me.GroupOneFile.Height / 2) - 50
            End With
            'lblFreguencyOfPhenotypes
            Me.lblFreguencyOfPhenotypes.Left = (Me.GroupOneFile.Width - Me.lblFreguencyOfPhenotypes.Width) / 2
            'lblVirulenceComplexity
            With Me.lblVirulenceComplexity
                ' Places the complexity label directly under the grid, with no gap.
                .Top = Me.DataGridMatrixOne.Top + Me.DataGridMatrixOne.Height
                .Left = Me.lblFreguencyOfPhenotypes.Left
            End With 'With lblVirulenceComplexity

            'GroupBox4
            With Me.GroupBox4
                ' GroupBox4 takes the left half under the label, and the height left after the
                ' grid and a 100 pixel margin.
                .Top = Me.lblVirulenceComplexity.Top + Me.lblVirulenceComplexity.Height
                .Left = Me.DataGridMatrixOne.Left
                .Width = (Me.DataGridMatrixOne.Width / 2)
                .Height = Me.GroupOneFile.Height - Me.DataGridMatrixOne.Height - 100
            End With 'With GroupBox4
            'DataViralenceComplexity 
            With Me.DataViralenceComplexity
                ' Each inner grid is inset by 20 pixels from its group box.
                .Width = Me.GroupBox4.Width - 20
                .Height = Me.GroupBox4.Height - 20
            End With

            'GroupBoxResampledData

            With Me.GroupBoxResampledData
                .Top = Me.lblVirulenceComplexity.Top + Me.lblVirulenceComplexity.Height
                ' The right box starts 10 pixels after GroupBox4 and is 10 pixels narrower than
                ' half the grid, so the two boxes fit within the grid's width.
                .Left = Me.GroupBox4.Left + Me.GroupBox4.Width + 10
                .Width = (Me.DataGridMatrixOne.Width / 2) - 10
                .Height = Me.GroupOneFile.Height - Me.DataGridMatrixOne.Height - 100
            End With

            'DataViralenceComplexityAverage
            With Me.DataViralenceComplexityAverage
                .Width = GroupBoxResampledData.Width - 20
                .Height = GroupBoxResampledData.Height - 20
            End With
        End With

        '========================= 
        'Group File Virulence Frequency
        With Me.GroupVirulenceFrequency
            ' Same value the Load handler sets again after this method returns.
            Me.GroupVirulenceFrequency.Top = 0
            .Left = Me.GroupOneFile.Left
            .Width = Me.GroupOneFile.Width
            .Height = Me.GroupOneFile.Height
            'DataGridVirulenceFrequency
            With Me.DataGridVirulenceFrequency
                .Width = Me.GroupVirulenceFrequency.Width - 20
                ' Subtracting the grid's own Top keeps its bottom edge 10 pixels inside the group.
                .Height = Me.GroupVirulenceFrequency.Height - .Top - 10
            End With
        End With

        '========================= 

        ' Group Within
        With Me.GroupWithinPopulation
            ' The group takes GroupOneFile's exact rectangle, as do the groups sized after it, so
            ' the groups overlap in the same area.
            .Top = Me.GroupOneFile.Top
            .Left = Me.GroupOneFile.Left
            .Width = Me.GroupOneFile.Width
            .Height = Me.GroupOneFile.Height
        End With

        'Group Between
        With Me.GroupComparisonOfDiff
            .Top = Me.GroupOneFile.Top
            .Left = Me.GroupOneFile.Left
            .Width = Me.GroupOneFile.Width
            .Height = Me.GroupOneFile.Height
            'DataGridComparisonOfDiff
            With Me.DataGridComparisonOfDiff
                .Width = Me.GroupComparisonOfDiff.Width - 15
                ' The two comparison grids split the height below the first grid's Top. The first
                ' grid gets half of it minus 10, and the SD grid below gets the same height.
                .Height = ((Me.GroupComparisonOfDiff.Height - .Top) / 2) - 10
            End With
        End With
        '
        With Me.DataGridComparisonOfDiffSD
            ' Placed 70 pixels below the first grid's height to leave room for its caption.
            .Top = Me.DataGridComparisonOfDiff.Height + 70
            .Width = Me.GroupComparisonOfDiff.Width - 15
            .Height = Me.DataGridComparisonOfDiff.Height
        End With
        '
        With Me.oCommonFunction
            ' TabFrequ goes into cTab with a third argument of 1. The six tab controls that follow
            ' all share cTabBetweenPopDiv with 0.
            .setTabCollection(Me.TabFrequ, cTab, 1)
            .setTabCollection(Me.TabBetweenPopDiv, cTabBetweenPopDiv, 0)
            .setTabCollection(Me.TabDU, cTabBetweenPopDiv, 0)
            .setTabCollection(Me.TabGU, cTabBetweenPopDiv, 0)
            .setTabCollection(Me.TabKB, cTabBetweenPopDiv, 0)
            .setTabCollection(Me.TabDAD, cTabBetweenPopDiv, 0)
            .setTabCollection(Me.TabDissimilarityCoefficients, cTabBetweenPopDiv, 0)
        End With

        With Me.GroupDistanceParamBetweenSamples
            .Top = Me.GroupOneFile.Top
            .Left = Me.GroupOneFile.Left
            .Width = Me.GroupOneFile.Width
            .Height = Me.GroupOneFile.Height
            '
            With Me.TabBetweenPopDiv
                ' This size is read by setTabLevel1, so it must be set before the calls at the end
                ' of this method.
                .Width = Me.GroupDistanceParamBetweenSamples.Width - 15
                .Height = Me.GroupDistanceParamBetweenSamples.Height - 95
            End With
            '
            'lblNote
            With Me.lblNote
                ' Keeps the note 10 pixels above the group's bottom edge. The last Left assignment
                ' wins, lining the note up with the tab control.
                .Top = Me.GroupDistanceParamBetweenSamples.Height - (Me.lblNote.Height + 10)
                .Left = Me.GroupDistanceParamBetweenSamples.Left
                .Width = Me.TabBetweenPopDiv.Width
                .Left = Me.TabBetweenPopDiv.Left
            End With
        End With

        '------------------------------------ 
        With Me.GroupBoxFilesComment
            ' Only Top and size are copied from GroupOneFile; Left keeps its designer value.
            .Top = Me.GroupOneFile.Top
            .Width = Me.GroupOneFile.Width
            .Height = Me.GroupOneFile.Height
            'DataGridFilesComment
            With Me.DataGridFilesComment
                .Width = Me.GroupOneFile.Width - 30
                .Height = Me.GroupOneFile.Height - .Top - 10
            End With
        End With

        ' The Simple index starts checked and the Jaccard and Dice indices start cleared.
        Me.GroupIndex.Left = Me.ChkSaveToFile.Left
        Me.ChkSimple.Checked = True
        Me.ChkJaccard.Checked = False
        Me.ChkDice.Checked = False
        ' TabDUGU goes through setTabLevel1 before setTabLevel2(TabDU) runs, because setTabLevel2
        ' sizes from TabDUGU's new bounds.
        Me.setTabLevel1(Me.TabDAD)
        Me.setTabLevel1(Me.TabKB)
        Me.setTabLevel1(Me.TabDUGU)
        Me.setTabLevel1(Me.TabDUGUSimpson)
        Me.setTabLevel1(Me.TabDUGUShannon)
        Me.setTabLevel1(Me.TabDissimilarityCoefficients)
        Me.setTabLevel2(Me.TabDU)
        Me.setTabLevel1(Me.TabGU)
        ' The first status-bar panel shows the idle text until work begins.
        psbp.Panels(0).Text = "Ready..."
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sizes a first-level tab control to fit inside TabBetweenPopDiv: 20 pixels narrower and 50
    ''' pixels shorter.
    ''' </summary>
    Private Sub setTabLevel1(ByVal obj As System.Windows.Forms.TabControl)
        With obj
            .Width = Me.TabBetweenPopDiv.Width - 20
            .Height = Me.TabBetweenPopDiv.Height - 50
        End With
    End Sub
    ''' <summary>
    ''' Sizes a second-level tab control to fit inside TabDUGU: 20 pixels narrower and 40 pixels
    ''' shorter.
    ''' </summary>
    Private Sub setTabLevel2(ByVal obj As System.Windows.Forms.TabControl)
        With obj
            .Width = Me.TabDUGU.Width - 20
            .Height = Me.TabDUGU.Height - 40
        End With
    End Sub

    ''' <summary>
    ''' Gives the same caption to all six overlapping groups, so the title matches whichever group
    ''' is visible.
    ''' </summary>
    Private Sub SetGroupBoxsText(ByVal sText As String)
        '
        Me.GroupComparisonOfDiff.Text = sText
        Me.GroupOneFile.Text = sText
        Me.GroupWithinPopulation.Text = sText
        Me.GroupVirulenceFrequency.Text = sText
        '
        Me.GroupDistanceParamBetweenSamples.Text = sText
        Me.GroupBoxFilesComment.Text = sText
    End Sub

    ''' <summary>
    ''' Runs the background calculation, then fills the result views. ShowDialog blocks this thread
    ''' until the progress window closes, and the window's returnValue decides the result. "Cancel"
    ''' removes the tab pages and returns False. Any other value fills the diversity and
    ''' virulence-frequency views, saves them if asked, and returns True.
    ''' </summary>
    Private Function fGetArraysOneTable() As Boolean

        Dim sResult As String

        'Process the stuff in the background.
        Dim pw As New ProgressWindow
        With pw
            ' The worker gets "Within" as its switch value and the number of files queued in
            ' lstFilesToRun.
            .switchValue = "Within"
            .Text = "Work"
            .filesCount = lstFilesToRun.Items.Count
            .ControlBox = False

            ' Start a thread from the thread pool
            System.Threading.ThreadPool.QueueUserWorkItem(AddressOf DoSomeWork, pw)
            ' Blocks here while the pool thread works, until the dialog is closed.
            .ShowDialog()

            'Read the Return value from the thread (Value of KeyPressed)
            sResult = .returnValue
        End With
        ' Disposed only after returnValue has been read.
        pw.Dispose()

        ' Test the value of the key that was pressed.
        If sResult.Equals("Cancel") Then
            'The user hit some other key to close (X). Let's get outta here.
            Call oCommonFunction.TabPagesRemove(TabFrequ)
            ' After a cancel, the tab pages are removed and False is returned, so the caller knows
            ' no results were produced.
            Return False
        End If

        ' The wait cursor covers filling the grids and the optional save.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        '
        cboListFileView.SelectedIndex = 0
        'Virulence Frequency group
        Call setDiversityParameters(False)
        ' Both views are filled with False as their argument, diversity parameters first.
        Call setDataGridVirulenceFreguency(False)

        'If the ChkSaveToFile checkbox state is true then save the data to file....
        If ChkSaveToFile.Checked Then
            ' The matrix is written to file only when the save check box is ticked.
            Call SaveToFileMatrixOne()
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' True tells the caller that results were produced and shown.
        Return True

    End Function


End Class
