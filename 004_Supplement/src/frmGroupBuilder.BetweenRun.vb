' Lays out and fills the between-population diversity results of the group builder form.
' setDataGrids rebuilds the result tab pages from the cTabBetweenPopDiv collection, retitles them
' from the message catalogue and places each grid pair: an average grid on top and an SE grid
' below. The Simple, Jaccard and Dice variants appear only when their check boxes are ticked.
' setDataGridsBetweenPopulationDiversity gives every grid an empty square table with one row and
' one column per file. fGetArraysMoreOneTable then shows a modal progress window while DoSomeWork1
' walks the member pairs of the chosen groups on a thread-pool thread, and the dialog's return
' value tells the caller whether the run was cancelled.
Imports MWA.Progress
Imports Common

Partial Public Class frmGroupBuilder
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds every between-population tab and grid for the current file count and coefficient
    ''' check boxes, so it has to run before any pair values are written into the grids.
    ''' </summary>
    Private Sub setDataGrids()
        ' The wait cursor is only put back to default in fGetArraysMoreOneTable, and only on its
        ' non-cancel path.
        Cursor.Current = Cursors.WaitCursor
        With TabBetweenPopDiv.TabPages
            ' The pages are emptied before they are re-added, so repeated calls don't stack
            ' duplicates. The fixed Add order below is what the index-based retitling at indexes 0
            ' to 9 relies on.
            oCommonFunction.setRemoveTabPages(TabBetweenPopDiv)
            .Add(cTabBetweenPopDiv("TabNei1972"))
            .Add(cTabBetweenPopDiv("TabNei1973"))
            .Add(cTabBetweenPopDiv("TabRogersDestance"))
            .Add(cTabBetweenPopDiv("TabObdefenLeonard"))
            .Add(cTabBetweenPopDiv("TabObdefenDAD"))
            .Add(cTabBetweenPopDiv("TabObdefenKB"))
            .Add(cTabBetweenPopDiv("TabObdefenGST"))
            .Add(cTabBetweenPopDiv("TabDiffAP"))
            .Add(cTabBetweenPopDiv("TabSimpson"))
            .Add(cTabBetweenPopDiv("TabShannon"))
        End With
        With oMessages
            ' The page's current text goes in as the default argument of each lookup, so every key
            ' must stay paired with the page added at the same index.
            TabBetweenPopDiv.TabPages(0).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111400", TabBetweenPopDiv.TabPages(0).Text)
            TabBetweenPopDiv.TabPages(1).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111410", TabBetweenPopDiv.TabPages(1).Text)
            TabBetweenPopDiv.TabPages(2).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111430", TabBetweenPopDiv.TabPages(2).Text)
            TabBetweenPopDiv.TabPages(3).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111440", TabBetweenPopDiv.TabPages(3).Text)
            TabBetweenPopDiv.TabPages(4).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111445", TabBetweenPopDiv.TabPages(4).Text)
            TabBetweenPopDiv.TabPages(5).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111475", TabBetweenPopDiv.TabPages(5).Text)
            TabBetweenPopDiv.TabPages(6).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111415", TabBetweenPopDiv.TabPages(6).Text)

            TabBetweenPopDiv.TabPages(7).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350300", TabBetweenPopDiv.TabPages(7).Text)
            TabBetweenPopDiv.TabPages(8).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350310", TabBetweenPopDiv.TabPages(8).Text)
            TabBetweenPopDiv.TabPages(9).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350320", TabBetweenPopDiv.TabPages(9).Text)

            ' TabDUGU and its nested Simpson and Shannon tab controls are not rebuilt here, only
            ' retitled, so their pages must already exist at indexes 0 and 1.
            TabDUGU.TabPages(0).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111416", TabDUGU.TabPages(0).Text)
            TabDUGU.TabPages(1).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111417", TabDUGU.TabPages(1).Text)
            With TabDUGUSimpson
                .TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350450", .TabPages(0).Text)
                .TabPages(1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350460", .TabPages(1).Text)
            End With
            With TabDUGUShannon
                .TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350480", .TabPages(0).Text)
                .TabPages(1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350490", .TabPages(1).Text)
            End With
        End With

        With TabDAD.TabPages
            oCommonFunction.setRemoveTabPages(TabDAD)
            ' Index 0 is right here only because the collection was just emptied and Simple is
            ' always the first variant added.
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDADSimple"))
                TabDAD.TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111450", TabDAD.TabPages(0).Text)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDADJaccard"))
                ' Count - 1 is the page just added: with Simple unticked it is index 0, with
                ' Simple ticked it is index 1. If no box is ticked, this tab control stays empty.
                TabDAD.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111460", TabDAD.TabPages(.Count - 1).Text)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDADDice"))
                TabDAD.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111470", TabDAD.TabPages(.Count - 1).Text)
            End If
        End With

        With TabKB.TabPages
            ' Same emptying and conditional Simple, Jaccard and Dice pattern as TabDAD; the tab
            ' controls that follow differ only in page keys and message keys.
            oCommonFunction.setRemoveTabPages(TabKB)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add((cTabBetweenPopDiv("TabKBSimple")))
                TabKB.TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111480", TabKB.TabPages(0).Text)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add((cTabBetweenPopDiv("TabKBJaccard")))
                TabKB.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111490", TabKB.TabPages(.Count - 1).Text)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add((cTabBetweenPopDiv("TabKBDice")))
                TabKB.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111500", TabKB.TabPages(.Count - 1).Text)
            End If
        End With

        With TabDU.TabPages
            oCommonFunction.setRemoveTabPages(TabDU)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(cTabBetweenPopDiv("TabDUSimple"))
                TabDU.TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111425", TabDU.TabPages(0).Text)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add((cTabBetweenPopDiv("TabDUJaccard")))
                TabDU.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111426", TabDU.TabPages(.Count - 1).Text)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add((cTabBetweenPopDiv("TabDUDice")))
                TabDU.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111427", TabDU.TabPages(.Count - 1).Text)
            End If
        End With

        With TabGU.TabPages
            oCommonFunction.setRemoveTabPages(TabGU)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add((cTabBetweenPopDiv("TabGUSimple")))
                TabGU.TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111418", TabGU.TabPages(0).Text)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add((cTabBetweenPopDiv("TabGUJaccard")))
                TabGU.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111419", TabGU.TabPages(.Count - 1).Text)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add((cTabBetweenPopDiv("TabGUDice")))
                TabGU.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111420", TabGU.TabPages(.Count - 1).Text)
            End If
        End With

        With TabDissimilarityCoefficients.TabPages
            ' The titles reuse keys M350360 to M350380, the same keys later used as first-column
            ' headers of the DiffAP grids.
            oCommonFunction.setRemoveTabPages(TabDissimilarityCoefficients)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add((cTabBetweenPopDiv("TabDiffSimple")))
                TabDissimilarityCoefficients.TabPages(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350360", TabDissimilarityCoefficients.TabPages(0).Text)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add((cTabBetweenPopDiv("TabDiffJaccard")))
                TabDissimilarityCoefficients.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350370", TabDissimilarityCoefficients.TabPages(.Count - 1).Text)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add((cTabBetweenPopDiv("TabDiffDice")))
                TabDissimilarityCoefficients.TabPages(.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350380", TabDissimilarityCoefficients.TabPages(.Count - 1).Text)
            End If
        End With

        Dim iWidth, iWidthSimpson, iHeight, iHeightSE, iTop, iNumOfWidthObdefen, iHeightObdefen As Integer
        ' Sizes for the grid pairs, taken from the outer tab control. With a height of 500 and a
        ' width of 800, each average grid is 780 (or 760 for the narrower grids) wide, 190 high
        ' and starts at top 10.
        iWidth = TabBetweenPopDiv.Width - 20
        iWidthSimpson = TabBetweenPopDiv.Width - 40
        ' The "/" operator divides as Double, and the result is rounded into the Integer, with
        ' halves going to the even number. For example, a height of 501 gives 250.5 - 60 = 190.5,
        ' which becomes 190.
        iHeight = TabBetweenPopDiv.Height / 2 - 60
        iTop = 10
        ' The Obdefen GST grids sit inside TabDU, so their width and height come from TabDU, not
        ' from the outer tab control.
        iNumOfWidthObdefen = TabDU.Width - 20
        iHeightObdefen = TabDU.Height / 2 - 30

        Dim sTitle As String
        sTitle = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106500", "Average") 'Average

        ' Each average grid gets its own localized title as its first column header. If the key
        ' has no text, the key itself is passed as the default.
        setDataGridsBetweenPopulationDiversity(DataGridNei1972, iWidth, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105701", "M105701")) 'Nei's (1972) Distance
        setDataGridsBetweenPopulationDiversity(DataGridNei1973, iWidth, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105702", "M105702")) 'Nei's (1973) Genetic (Unbiased Nei's D = Original)
        setDataGridsBetweenPopulationDiversity(DataGridObdefenLeonard, iWidth, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105704", "M105704"))   'Obdefen & Leonard (2005) Distance
        setDataGridsBetweenPopulationDiversity(DataGridRogers, iWidth, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105705", "M105705")) 'Rogers (1972) Genetic Distance

        setDataGridsBetweenPopulationDiversity(DataGridSimpsonDU, iWidthSimpson, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350390", "M350390")) 'Simpson's coefficient (d) for Dissimilarity Coefficients
        setDataGridsBetweenPopulationDiversity(DataGridShannonDU, iWidthSimpson, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350410", "M350410")) 'Shannon's coefficient (h) for Dissimilarity Coefficients
        setDataGridsBetweenPopulationDiversity(DataGridSimpsonGU, iWidthSimpson, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350400", "M350400")) 'Simpson's coefficient (d) for Genetic Similarity
        setDataGridsBetweenPopulationDiversity(DataGridShannonGU, iWidthSimpson, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350415", "M350415")) 'Shannon's coefficient (h) for Genetic Similarity

        ' Only grids whose coefficient is ticked are set up, which matches the pages added above;
        ' grids for unticked variants keep whatever state they had before.
        If ChkSimple.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity(DataGridDADSimple, iWidthSimpson, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105706", "M105706"))
            setDataGridsBetweenPopulationDiversity(DataGridKBSimple, iWidthSimpson, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105707", "M105707"))
            setDataGridsBetweenPopulationDiversity(DataGridObdefenGstDUSimple, iNumOfWidthObdefen, iHeightObdefen, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111425", "M111425"))         'Obdefen & Leonard (2005) GST
            setDataGridsBetweenPopulationDiversity(DataGridObdefenGstGUSimple, iNumOfWidthObdefen, iHeightObdefen, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111418", "M111418"))         'Obdefen & Leonard (2005) GST
            setDataGridsBetweenPopulationDiversity(DataGridDiffAPSimple, iWidthSimpson, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350360", "M350360"))
        End If
        If ChkJaccard.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity(DataGridDADJaccard, iWidthSimpson, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105708", "M105708"))
            setDataGridsBetweenPopulationDiversity(DataGridKBJaccard, iWidthSimpson, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105709", "M105709"))
            setDataGridsBetweenPopulationDiversity(DataGridObdefenGstDUJaccard, iNumOfWidthObdefen, iHeightObdefen, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111426", "M111426"))      'Obdefen & Leonard (2005) GST
            setDataGridsBetweenPopulationDiversity(DataGridObdefenGstGUJaccard, iNumOfWidthObdefen, iHeightObdefen, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111419", "M111419"))     'Obdefen & Leonard (2005) GST
            setDataGridsBetweenPopulationDiversity(DataGridDiffAPJaccard, iWidthSimpson, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350370", "M350370"))
        End If
        If ChkDice.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity(DataGridDADDice, iWidthSimpson, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105710", "M105710"))
            setDataGridsBetweenPopulationDiversity(DataGridKBDice, iWidthSimpson, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105711", "M105711"))
            setDataGridsBetweenPopulationDiversity(DataGridObdefenGstDUDice, iNumOfWidthObdefen, iHeightObdefen, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111427", "M111427"))      'Obdefen & Leonard (2005) GST
            setDataGridsBetweenPopulationDiversity(DataGridObdefenGstGUDice, iNumOfWidthObdefen, iHeightObdefen, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111420", "M111420"))      'Obdefen & Leonard (2005) GST
            setDataGridsBetweenPopulationDiversity(DataGridDiffAPDice, iWidthSimpson, iHeight, iTop, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350380", "M350380"))
        End If


        ' The SE grids start below the average grids. With a height of 500, the average grid
        ' covers 10 to 200 and the SE grid starts at 220, with the same height of 190.
        iHeightSE = TabBetweenPopDiv.Height / 2 - 30
        sTitle = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106510", "SE")

        ' iTop is reused as the SE top for the Obdefen GST grids only. With a TabDU height of 400,
        ' their average grid is 170 high and ends at 180, and the SE grid starts at 190.
        iTop = TabDU.Height / 2 - 10

        ' The fourth argument here is the top position, so the general SE grids get iHeightSE
        ' while the Obdefen GST SE grids below get the recomputed iTop.
        setDataGridsBetweenPopulationDiversity(DataGridNei1972SD, iWidth, iHeight, iHeightSE, sTitle)
        setDataGridsBetweenPopulationDiversity(DataGridNei1973SD, iWidth, iHeight, iHeightSE, sTitle)
        setDataGridsBetweenPopulationDiversity(DataGridObdefenLeonardSD, iWidth, iHeight, iHeightSE, sTitle)
        setDataGridsBetweenPopulationDiversity(DataGridRogersSD, iWidth, iHeight, iHeightSE, sTitle)

        setDataGridsBetweenPopulationDiversity(DataGridSimpsonDUSD, iWidthSimpson, iHeight, iHeightSE, sTitle)
        setDataGridsBetweenPopulationDiversity(DataGridSimpsonGUSD, iWidthSimpson, iHeight, iHeightSE, sTitle)

        setDataGridsBetweenPopulationDiversity(DataGridShannonDUSD, iWidthSimpson, iHeight, iHeightSE, sTitle)
        setDataGridsBetweenPopulationDiversity(DataGridShannonGUSD, iWidthSimpson, iHeight, iHeightSE, sTitle)

        If ChkSimple.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity(DataGridDADSimpleSD, iWidthSimpson, iHeight, iHeightSE, sTitle)
            setDataGridsBetweenPopulationDiversity(DataGridKBSimpleSD, iWidthSimpson, iHeight, iHeightSE, sTitle)
            setDataGridsBetweenPopulationDiversity(DataGridObdefenGstDUSimpleSD, iNumOfWidthObdefen, iHeightObdefen, iTop, sTitle)
            setDataGridsBetweenPopulationDiversity(DataGridObdefenGstGUSimpleSD, iNumOfWidthObdefen, iHeightObdefen, iTop, sTitle)
            setDataGridsBetweenPopulationDiversity(DataGridDiffAPSimpleSD, iWidthSimpson, iHeight, iHeightSE, sTitle)
        End If
        If ChkJaccard.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity(DataGridDADJaccardSD, iWidthSimpson, iHeight, iHeightSE, sTitle)
            setDataGridsBetweenPopulationDiversity(DataGridKBJaccardSD, iWidthSimpson, iHeight, iHeightSE, sTitle)
            setDataGridsBetweenPopulationDiversity(DataGridObdefenGstDUJaccardSD, iNumOfWidthObdefen, iHeightObdefen, iTop, sTitle)
            setDataGridsBetweenPopulationDiversity(DataGridObdefenGstGUJaccardSD, iNumOfWidthObdefen, iHeightObdefen, iTop, sTitle)
            setDataGridsBetweenPopulationDiversity(DataGridDiffAPJaccardSD, iWidthSimpson, iHeight, iHeightSE, sTitle)
        End If
        If ChkDice.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity(DataGridDADDiceSD, iWidthSimpson, iHeight, iHeightSE, sTitle)
            setDataGridsBetweenPopulationDiversity(DataGridKBDiceSD, iWidthSimpson, iHeight, iHeightSE, sTitle)
            setDataGridsBetweenPopulationDiversity(DataGridObdefenGstDUDiceSD, iNumOfWidthObdefen, iHeightObdefen, iTop, sTitle)
            setDataGridsBetweenPopulationDiversity(DataGridObdefenGstGUDiceSD, iNumOfWidthObdefen, iHeightObdefen, iTop, sTitle)
            setDataGridsBetweenPopulationDiversity(DataGridDiffAPDiceSD, iWidthSimpson, iHeight, iHeightSE, sTitle)
        End If
    End Sub

    ''' <summary>
    ''' Runs the pair computation behind a modal progress window and returns False only when the
    ''' window's returnValue is "Cancel".
    ''' </summary>
    Private Function fGetArraysMoreOneTable() As Boolean
        Dim dlg1 As New ProgressWindowBetween
        Dim sRetValue1 As String
        With dlg1
            ' These properties are set before the work is queued, so the worker sees a fully
            ' configured window when it first reports through the callback.
            .switchValue = "Between"
            .Text = "Work"
            .filesCount = 4
            .ControlBox = False
            ' The work is queued before ShowDialog, which blocks this thread until the window
            ' closes. The dialog itself is the state object that DoSomeWork1 casts to
            ' IProgressCallback.
            System.Threading.ThreadPool.QueueUserWorkItem(AddressOf DoSomeWork1, dlg1)
            .ShowDialog()
            ' The result is read before Dispose, because the window's properties are not used
            ' after it is released.
            sRetValue1 = .returnValue
        End With
        dlg1.Dispose()
        ' Any returnValue other than "Cancel" counts as success, including runs whose worker
        ' logged an exception.
        If sRetValue1.Equals("Cancel") Then
            Return False
        Else
            Cursor.Current = Cursors.Default
            Return True
        End If
    End Function

    ''' <summary>
    ''' Prepares one grid as a read-only square matrix labelled by file: a title column followed by
    ''' one column P1 to Pn per file, and one row per file labelled the same way. Values are filled
    ''' in later.
    ''' </summary>
    Sub setDataGridsBetweenPopulationDiversity(ByVal dataGrid As DataGrid, ByVal iWidth As Integer, ByVal iHeight As Integer, ByVal iTop As Integer, ByVal sTitle As String)
        Dim iCol As Integer
        Dim sColName As String
        ' A new table and table style are built on every call, and the old styles are cleared, so
        ' rebuilding a grid after the file count changes doesn't leave stale columns.
        Dim myDataTIC As New DataTable
        Dim tableStyleIC As New DataGridTableStyle
        Dim myNewRow As DataRow
        With dataGrid
            .ReadOnly = True
            .TableStyles.Clear()
            .CaptionVisible = False
            .Top = iTop
            .Width = iWidth
            .Height = iHeight
            With oMessages
                ' The first column holds the row labels, so it is wider (100) than the value
                ' columns (60).
                setColomnsToGrid(sTitle, 100, myDataTIC, tableStyleIC)
                ' Each pass adds column Pn and then row Pn. For example, with fileGlobalNumber = 3
                ' the columns are title, P1, P2, P3 and the rows are labelled P1, P2, P3. With a
                ' count of 0, the grid has only the title column and no rows.
                For iCol = 0 To fileGlobalNumber - 1
                    ' The "P" prefix is localized through M106600, and the number is 1-based, so
                    ' it runs one above the loop index.
                    sColName = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106600", "P") & (iCol + 1).ToString
                    setColomnsToGrid(sColName, 60, myDataTIC, tableStyleIC)
                    myNewRow = myDataTIC.NewRow
                    ' Column 0 gets the same label as the matching column header, so row n and
                    ' column n refer to the same file.
                    myNewRow.Item(0) = sColName
                    myDataTIC.Rows.Add(myNewRow)
                Next
            End With
            ' Sorting stays off so the rows keep the file order that the row labels and column
            ' headers share.
            tableStyleIC.AllowSorting = False
            .TableStyles.Add(tableStyleIC)
            ' AllowNew is turned off on the bound view so the grid shows no blank new-row line.
            myDataTIC.DefaultView.AllowNew = False
            .DataSource = myDataTIC.DefaultView
        End With
    End Sub

    ''' <summary>
    ''' Forwards column creation to the shared helper. Both the table and the style are passed
    ''' ByRef, so the helper works on this caller's objects.
    ''' </summary>
    Private Sub setColomnsToGrid(ByVal name As String, ByVal width As Integer, ByRef myDataTableConv As DataTable, ByRef tableStyle As DataGridTableStyle)
        oCommonFunction.setColomnsToGrid(name, width, myDataTableConv, tableStyle)
    End Sub


    ''' <summary>
    ''' Formats a value only by delegating to the shared helper, so its output matches the rest of
    ''' the program.
    ''' </summary>
    Function OneZeroFormat(ByVal value As Single) As String
        Return oCommonFunction.OneZeroFormat(value)
    End Function

    ''' <summary>
    ''' Runs on a thread-pool thread. It calls setValueDataGridsBetweenPopulationDiversity once for
    ''' each member pair of the selected groups, passing the group2 (or inner) member first and the
    ''' group1 member second.
    ''' </summary>
    Private Sub DoSomeWork1(ByVal status As Object)
        Dim Callback As IProgressCallback
        Dim StartTime As Long
        Dim i As Long
        Dim j As Long
        Callback = CType(status, IProgressCallback)
        Callback = CType(status, IProgressCallback)
        ' The start time in ticks is taken once and handed to every pair call along with the
        ' callback.
        StartTime = System.DateTime.Now.Ticks
        Dim sGroup1 As String
        Dim sGroup2 As String
        Try
            ' Resizes the results array to one slot per file. Preserve keeps existing entries, and
            ' the array must be sized before any pair call runs.
            ReDim Preserve arrClasesBetweenPopulationDiversity(fileGlobalNumber - 1)
            ' When a group is compared with itself, only the upper triangle plus the diagonal is
            ' visited. Each unordered pair is computed once, with every member also paired with
            ' itself.
            If iGroup1 = iGroup2 Then
                For i = 0 To group1.Count - 1 'Set Array of file number
                    sGroup1 = group1.Item(i)
                    setValueDataGridsBetweenPopulationDiversity(sGroup1, sGroup1, Callback, StartTime)
                    ' Starting at i + 1 skips pairs already done. For members a, b, c the calls
                    ' are (a,a), (b,a), (c,a), (b,b), (c,b), (c,c): six calls, that is n(n+1)/2.
                    For j = i + 1 To group1.Count - 1 'Set Array of file number
                        sGroup2 = group1.Item(j)
                        setValueDataGridsBetweenPopulationDiversity(sGroup2, sGroup1, Callback, StartTime)
                    Next
                Next
            Else
                ' Two different groups give the full cross product. For example, 2 members by 3
                ' members gives 6 calls, with no diagonal call.
                For i = 0 To group1.Count - 1 'Set Array of file number
                    sGroup1 = group1.Item(i)
                    For j = 0 To group2.Count - 1 'Set Array of file number
                        sGroup2 = group2.Item(j)
                        setValueDataGridsBetweenPopulationDiversity(sGroup2, sGroup1, Callback, StartTime)
                    Next
                Next
            End If

        Catch Ex As Exception
            ' Creating the error log from the exception text is the only handling. The remaining
            ' pairs are skipped, and the caller still sees a non-cancel result.
            Dim oError As New cIOFiles.ErrorLog(Ex.ToString)
        Finally
            ' End is called on the callback whether the work finished or threw, and any failure of
            ' that call is swallowed so this thread-pool thread never ends with an unhandled
            ' exception.
            Try
                If Not Callback Is Nothing Then
                    Callback.End()
                End If
            Catch
            End Try
        End Try

    End Sub
End Class
