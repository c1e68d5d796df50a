' Prepares the between-population result tabs and grids of frmDataEntry, then runs the
' between-population work on a background thread while a modal progress window holds the form.
' fGetArraysMoreOneTable first rebuilds the tab pages. TabBetweenPopDiv always gets ten pages,
' while TabDAD, TabKB, TabDU, TabGU and TabDissimilarityCoefficients each get one page for every
' coefficient checkbox (ChkSimple, ChkJaccard, ChkDice) that is checked. It then sizes the grids
' in two rows: a first row at top 10 and a lower row captioned with the SE message, with the
' coefficient grids again limited to checked boxes. Finally DoSomeWork1 is queued with the
' progress window as its state, and the window's returnValue decides between cancelling and going
' on to fill and optionally save the results.
Imports NORTEZA.Progress
Imports System.Threading
Imports Common

Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False when the progress window reports "Cancel" and True otherwise. The same three
    ''' checkbox tests decide which tab pages are added and which grids are sized, so keep the
    ''' conditions in the tab blocks and the grid blocks matched.
    ''' </summary>
    Private Function fGetArraysMoreOneTable() As Boolean

        ' Declared as Object so the progress panels below can be used late-bound, which needs
        ' Option Strict Off for this file.
        Dim soFarvalue, allvalue As Object
        Dim extraPaneValue As String
        Dim newWdth, newWdth23, newWdth36, newHght, newHght2, newTopVal, newHght3 As Integer
        Dim returnValue As String
        ' Created here but only configured and shown after all tabs and grids are laid out.
        Dim pwbp As New ProgressWindowBetween
        ' The wait cursor covers the layout work below and the modal run that follows.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        With Me.TabBetweenPopDiv.TabPages
            ' Runs before the Adds, and the caption block below addresses pages 0 to 9 by
            ' position, so it relies on these ten being the only pages and on them being in
            ' exactly this order.
            Call oCommonFunction.setRemoveTabPages(TabBetweenPopDiv)
            ' cTabBetweenPopDiv is indexed by the page name string, so each name here must match
            ' its key exactly.
            .Add(Me.cTabBetweenPopDiv("TabNei1972"))
            .Add(Me.cTabBetweenPopDiv("TabNei1973"))
            .Add(Me.cTabBetweenPopDiv("TabRogersDestance"))
            .Add(Me.cTabBetweenPopDiv("TabObdefenLeonard"))
            .Add(Me.cTabBetweenPopDiv("TabObdefenDAD"))
            .Add(Me.cTabBetweenPopDiv("TabObdefenKB"))
            .Add(Me.cTabBetweenPopDiv("TabObdefenGST"))
            .Add(Me.cTabBetweenPopDiv("TabDiffAP"))
            .Add(Me.cTabBetweenPopDiv("TabSimpson"))
            .Add(Me.cTabBetweenPopDiv("TabShannon"))
        End With

        With oMessages
            ' Indexes follow the Add order above, not the message keys. Item(2) is the Rogers page
            ' and Item(6) is the Obdefen GST page with key M111415. Inserting or reordering an Add
            ' shifts every later caption onto the wrong page.
            TabBetweenPopDiv.TabPages.Item(0).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111400", TabBetweenPopDiv.TabPages.Item(0).Text)
            TabBetweenPopDiv.TabPages.Item(1).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111410", TabBetweenPopDiv.TabPages.Item(1).Text)
            TabBetweenPopDiv.TabPages.Item(2).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111430", TabBetweenPopDiv.TabPages.Item(2).Text)
            TabBetweenPopDiv.TabPages.Item(3).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111440", TabBetweenPopDiv.TabPages.Item(3).Text)
            TabBetweenPopDiv.TabPages.Item(4).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111445", TabBetweenPopDiv.TabPages.Item(4).Text)
            TabBetweenPopDiv.TabPages.Item(5).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111475", TabBetweenPopDiv.TabPages.Item(5).Text)
            TabBetweenPopDiv.TabPages.Item(6).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111415", TabBetweenPopDiv.TabPages.Item(6).Text)

            TabBetweenPopDiv.TabPages.Item(7).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350300", TabBetweenPopDiv.TabPages.Item(7).Text)
            TabBetweenPopDiv.TabPages.Item(8).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350310", TabBetweenPopDiv.TabPages.Item(8).Text)
            TabBetweenPopDiv.TabPages.Item(9).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350320", TabBetweenPopDiv.TabPages.Item(9).Text)
            ' TabDUGU, TabDUGUSimpson and TabDUGUShannon are not rebuilt here, only recaptioned,
            ' so each must already hold at least two pages or Item(1) throws.
            TabDUGU.TabPages.Item(0).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111416", TabDUGU.TabPages.Item(0).Text)
            TabDUGU.TabPages.Item(1).Text = .getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111417", TabDUGU.TabPages.Item(1).Text)

            With TabDUGUSimpson
                ' Inside this nested With the leading dot binds to TabDUGUSimpson, so oMessages
                ' has to be named in full.
                .TabPages.Item(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350450", .TabPages.Item(0).Text)
                .TabPages.Item(1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350460", .TabPages.Item(1).Text)
            End With

            With TabDUGUShannon
                .TabPages.Item(0).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350480", .TabPages.Item(0).Text)
                .TabPages.Item(1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350490", .TabPages.Item(1).Text)
            End With

        End With

        With Me.TabDAD.TabPages
            Call oCommonFunction.setRemoveTabPages(TabDAD)
            ' Each page is captioned right after it is added, through Count - 1. For example, with
            ' only Jaccard and Dice checked, Jaccard becomes Item(0) and Dice Item(1). With no box
            ' checked, this control is left with no pages.
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(Me.cTabBetweenPopDiv("TabDADSimple"))

                TabDAD.TabPages.Item(TabDAD.TabPages.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111450", TabDAD.TabPages.Item(TabDAD.TabPages.Count - 1).Text)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(Me.cTabBetweenPopDiv("TabDADJaccard"))

                TabDAD.TabPages.Item(TabDAD.TabPages.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111460", TabDAD.TabPages.Item(TabDAD.TabPages.Count - 1).Text)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(Me.cTabBetweenPopDiv("TabDADDice"))

                TabDAD.TabPages.Item(TabDAD.TabPages.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111470", TabDAD.TabPages.Item(TabDAD.TabPages.Count - 1).Text)
            End If
        End With

        With Me.TabKB.TabPages
            Call oCommonFunction.setRemoveTabPages(TabKB)
            ' Same pattern as TabDAD: one page per checked coefficient, captioned as the last page
            ' just after its Add.
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(Me.cTabBetweenPopDiv("TabKBSimple"))

                TabKB.TabPages.Item(TabKB.TabPages.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111480", TabKB.TabPages.Item(TabKB.TabPages.Count - 1).Text)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(Me.cTabBetweenPopDiv("TabKBJaccard"))

                TabKB.TabPages.Item(TabKB.TabPages.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111490", TabKB.TabPages.Item(TabKB.TabPages.Count - 1).Text)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(Me.cTabBetweenPopDiv("TabKBDice"))

                TabKB.TabPages.Item(TabKB.TabPages.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111500", TabKB.TabPages.Item(TabKB.TabPages.Count - 1).Text)
            End If

        End With


        With Me.TabDU.TabPages
            Call oCommonFunction.setRemoveTabPages(TabDU)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(Me.cTabBetweenPopDiv("TabDUSimple"))

                ' Key M111425 is used again as the caption of DataGridObdefenGstDUSimple below.
                ' The same holds for the other TabDU and TabGU keys and for the
                ' TabDissimilarityCoefficients keys M350360 to M350380.
                TabDU.TabPages.Item(TabDU.TabPages.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111425", TabDU.TabPages.Item(TabDU.TabPages.Count - 1).Text)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(Me.cTabBetweenPopDiv("TabDUJaccard"))

                TabDU.TabPages.Item(TabDU.TabPages.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111426", TabDU.TabPages.Item(TabDU.TabPages.Count - 1).Text)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(Me.cTabBetweenPopDiv("TabDUDice"))

                TabDU.TabPages.Item(TabDU.TabPages.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111427", TabDU.TabPages.Item(TabDU.TabPages.Count - 1).Text)
            End If
        End With

        With Me.TabGU.TabPages
            Call oCommonFunction.setRemoveTabPages(TabGU)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(Me.cTabBetweenPopDiv("TabGUSimple"))

                TabGU.TabPages.Item(TabGU.TabPages.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111418", TabGU.TabPages.Item(TabGU.TabPages.Count - 1).Text)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(Me.cTabBetweenPopDiv("TabGUJaccard"))

                TabGU.TabPages.Item(TabGU.TabPages.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111419", TabGU.TabPages.Item(TabGU.TabPages.Count - 1).Text)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(Me.cTabBetweenPopDiv("TabGUDice"))

                TabGU.TabPages.Item(TabGU.TabPages.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111420", TabGU.TabPages.Item(TabGU.TabPages.Count - 1).Text)
            End If

        End With

        With Me.TabDissimilarityCoefficients.TabPages
            Call oCommonFunction.setRemoveTabPages(TabDissimilarityCoefficients)
            If ChkSimple.CheckState = CheckState.Checked Then
                .Add(Me.cTabBetweenPopDiv("TabDiffSimple"))

                TabDissimilarityCoefficients.TabPages.Item(TabDissimilarityCoefficients.TabPages.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350360", TabDissimilarityCoefficients.TabPages.Item(TabDissimilarityCoefficients.TabPages.Count - 1).Text)
            End If
            If ChkJaccard.CheckState = CheckState.Checked Then
                .Add(Me.cTabBetweenPopDiv("TabDiffJaccard"))

                TabDissimilarityCoefficients.TabPages.Item(TabDissimilarityCoefficients.TabPages.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350370", TabDissimilarityCoefficients.TabPages.Item(TabDissimilarityCoefficients.TabPages.Count - 1).Text)
            End If
            If ChkDice.CheckState = CheckState.Checked Then
                .Add(Me.cTabBetweenPopDiv("TabDiffDice"))

                TabDissimilarityCoefficients.TabPages.Item(TabDissimilarityCoefficients.TabPages.Count - 1).Text = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350380", TabDissimilarityCoefficients.TabPages.Item(TabDissimilarityCoefficients.TabPages.Count - 1).Text)
            End If
        End With

        ' Sizes are Integer results of Double arithmetic. For example, a TabBetweenPopDiv of 800
        ' by 600 gives widths 780 and 760 and a height of 600 / 2 - 60 = 240, so a first-row grid
        ' at top 10 ends at 250.
        newWdth = Me.TabBetweenPopDiv.Width - 20
        newWdth23 = Me.TabBetweenPopDiv.Width - 40
        newHght = CInt(Me.TabBetweenPopDiv.Height / 2 - 60)
        newTopVal = 10
        ' Obdefen Gst grids sit in TabDU and are sized from its dimensions, not from
        ' TabBetweenPopDiv. For a TabDU height of 400, the height is 400 / 2 - 30 = 170 from top
        ' 10, ending at 180. CInt rounds halves to even, so 501 / 2 gives 250, not 251.
        newWdth36 = Me.TabDU.Width - 20
        newHght2 = CInt(Me.TabDU.Height / 2 - 30)

        extraPaneValue = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106500", "Average")

        ' Nei 1972, Nei 1973, Obdefen Leonard and Rogers grids always get the full newWdth. Each
        ' call passes width, height, top and then the message text looked up for that grid.
        setDataGridsBetweenPopulationDiversity(Me.DataGridNei1972, newWdth, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105701", "M105701"))

        setDataGridsBetweenPopulationDiversity(Me.DataGridNei1973, newWdth, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105702", "M105702"))

        setDataGridsBetweenPopulationDiversity(Me.DataGridObdefenLeonard, newWdth, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105704", "M105704"))

        setDataGridsBetweenPopulationDiversity(Me.DataGridRogers, newWdth, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105705", "M105705"))

        ' Simpson and Shannon grids are sized whatever the checkboxes say, using the narrower
        ' newWdth23, 20 px less than the Nei and Rogers grids.
        setDataGridsBetweenPopulationDiversity(Me.DataGridSimpsonDU, newWdth23, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350390", "M350390"))
        setDataGridsBetweenPopulationDiversity(Me.DataGridShannonDU, newWdth23, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350410", "M350410"))
        setDataGridsBetweenPopulationDiversity(Me.DataGridSimpsonGU, newWdth23, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350400", "M350400"))
        setDataGridsBetweenPopulationDiversity(Me.DataGridShannonGU, newWdth23, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350415", "M350415"))

        ' Coefficient-specific grids are sized only when their box is checked, matching the pages
        ' added above, so grids for unchecked coefficients keep their previous layout.
        If ChkSimple.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity(Me.DataGridDADSimple, newWdth23, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105706", "M105706"))
            setDataGridsBetweenPopulationDiversity(Me.DataGridKBSimple, newWdth23, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105707", "M105707"))
            ' Both the DU and GU GST grids take the TabDU-derived width and height, not those of
            ' TabBetweenPopDiv.
            setDataGridsBetweenPopulationDiversity(Me.DataGridObdefenGstDUSimple, newWdth36, newHght2, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111425", "M111425"))
            setDataGridsBetweenPopulationDiversity(Me.DataGridObdefenGstGUSimple, newWdth36, newHght2, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111418", "M111418"))
            setDataGridsBetweenPopulationDiversity(Me.DataGridDiffAPSimple, newWdth23, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350360", "M350360"))
        End If

        If ChkJaccard.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity(Me.DataGridDADJaccard, newWdth23, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105708", "M105708"))
            setDataGridsBetweenPopulationDiversity(Me.DataGridKBJaccard, newWdth23, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105709", "M105709"))
            setDataGridsBetweenPopulationDiversity(Me.DataGridObdefenGstDUJaccard, newWdth36, newHght2, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111426", "M111426"))
            setDataGridsBetweenPopulationDiversity(Me.DataGridObdefenGstGUJaccard, newWdth36, newHght2, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111419", "M111419"))
            setDataGridsBetweenPopulationDiversity(Me.DataGridDiffAPJaccard, newWdth23, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350370", "M350370"))
        End If

        If ChkDice.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity(Me.DataGridDADDice, newWdth23, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105710", "M105710"))
            setDataGridsBetweenPopulationDiversity(Me.DataGridKBDice, newWdth23, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M105711", "M105711"))
            setDataGridsBetweenPopulationDiversity(Me.DataGridObdefenGstDUDice, newWdth36, newHght2, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111427", "M111427"))
            setDataGridsBetweenPopulationDiversity(Me.DataGridObdefenGstGUDice, newWdth36, newHght2, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M111420", "M111420"))
            setDataGridsBetweenPopulationDiversity(Me.DataGridDiffAPDice, newWdth23, newHght, newTopVal, oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M350380", "M350380"))
        End If
        ' The second row starts below the first. With a height of 600 the top is 600 / 2 - 30 =
        ' 270, which is 20 px under the first row ending at 250. The height stays newHght, so
        ' these grids end at 510.
        newTopVal = CInt(Me.TabBetweenPopDiv.Height / 2 - 30)

        ' From here on this single SE caption is shared by every second-row grid, in place of the
        ' per-grid captions of the first row.
        extraPaneValue = oMessages.getMessageDescription("MESSAGES/FORMSMESSAGES/FRMDATAENTRYDIVERSITYANALYSIS/M106510", "SE")
        ' The Obdefen Gst SE grids use this value as their top instead of newTopVal because they
        ' are laid out against TabDU. For a TabDU height of 400, they start at 190, 10 px below
        ' the average grid ending at 180.
        newHght3 = CInt(Me.TabDU.Height / 2 - 10)

        ' Each SD grid mirrors its first-row counterpart's width and height, and differs only in
        ' top and caption.
        setDataGridsBetweenPopulationDiversity(Me.DataGridNei1972SD, newWdth, newHght, newTopVal, extraPaneValue)
        setDataGridsBetweenPopulationDiversity(Me.DataGridNei1973SD, newWdth, newHght, newTopVal, extraPaneValue)
        setDataGridsBetweenPopulationDiversity(Me.DataGridObdefenLeonardSD, newWdth, newHght, newTopVal, extraPaneValue)
        setDataGridsBetweenPopulationDiversity(Me.DataGridRogersSD, newWdth, newHght, newTopVal, extraPaneValue)
        setDataGridsBetweenPopulationDiversity(Me.DataGridSimpsonDUSD, newWdth23, newHght, newTopVal, extraPaneValue)
        setDataGridsBetweenPopulationDiversity(Me.DataGridSimpsonGUSD, newWdth23, newHght, newTopVal, extraPaneValue)
        setDataGridsBetweenPopulationDiversity(Me.DataGridShannonDUSD, newWdth23, newHght, newTopVal, extraPaneValue)
        setDataGridsBetweenPopulationDiversity(Me.DataGridShannonGUSD, newWdth23, newHght, newTopVal, extraPaneValue)

        If ChkSimple.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity(Me.DataGridDADSimpleSD, newWdth23, newHght, newTopVal, extraPaneValue)
            setDataGridsBetweenPopulationDiversity(Me.DataGridKBSimpleSD, newWdth23, newHght, newTopVal, extraPaneValue)
            ' GST SE grids use newHght3 as their top and the TabDU-derived height newHght2 for
            ' their size.
            setDataGridsBetweenPopulationDiversity(Me.DataGridObdefenGstDUSimpleSD, newWdth36, newHght2, newHght3, extraPaneValue)
            setDataGridsBetweenPopulationDiversity(Me.DataGridObdefenGstGUSimpleSD, newWdth36, newHght2, newHght3, extraPaneValue)
            setDataGridsBetweenPopulationDiversity(Me.DataGridDiffAPSimpleSD, newWdth23, newHght, newTopVal, extraPaneValue)
        End If

        If ChkJaccard.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity(Me.DataGridDADJaccardSD, newWdth23, newHght, newTopVal, extraPaneValue)
            setDataGridsBetweenPopulationDiversity(Me.DataGridKBJaccardSD, newWdth23, newHght, newTopVal, extraPaneValue)
            setDataGridsBetweenPopulationDiversity(Me.DataGridObdefenGstDUJaccardSD, newWdth36, newHght2, newHght3, extraPaneValue)
            setDataGridsBetweenPopulationDiversity(Me.DataGridObdefenGstGUJaccardSD, newWdth36, newHght2, newHght3, extraPaneValue)
            setDataGridsBetweenPopulationDiversity(Me.DataGridDiffAPJaccardSD, newWdth23, newHght, newTopVal, extraPaneValue)
        End If

        If ChkDice.CheckState = CheckState.Checked Then
            setDataGridsBetweenPopulationDiversity(Me.DataGridDADDiceSD, newWdth23, newHght, newTopVal, extraPaneValue)
            setDataGridsBetweenPopulationDiversity(Me.DataGridKBDiceSD, newWdth23, newHght, newTopVal, extraPaneValue)
            setDataGridsBetweenPopulationDiversity(Me.DataGridObdefenGstDUDiceSD, newWdth36, newHght2, newHght3, extraPaneValue)
            setDataGridsBetweenPopulationDiversity(Me.DataGridObdefenGstGUDiceSD, newWdth36, newHght2, newHght3, extraPaneValue)
            setDataGridsBetweenPopulationDiversity(Me.DataGridDiffAPDiceSD, newWdth23, newHght, newTopVal, extraPaneValue)
        End If

        ' TabFrequ stays disabled through the run. It is not re-enabled in this method, and on
        ' cancel its pages are removed.
        TabFrequ.Enabled = False

        ' Panels are fetched as Object, so setting Value is resolved at run time. Zeroing panel 1
        ' starts the overall progress from empty for this run.
        soFarvalue = psbp.Panels.Item(0)
        allvalue = psbp.Panels.Item(1)
        allvalue.Value = 0

        With pwbp
            ' switchValue selects the between-population mode of the progress window. filesCount
            ' is the number of queued files as text, so an empty list passes "0".
            .switchValue = "Between"
            .Text = "Work"
            .filesCount = CStr(Me.lstFilesToRun.Items.Count)
            ' Without a control box the user cannot close the dialog from its title bar, so
            ' closing is left to the window's own code.
            .ControlBox = False
            ' Must be queued before ShowDialog, because ShowDialog blocks this thread until the
            ' window closes. The worker receives pwbp as its state object, so progress and
            ' completion flow through that window.
            ThreadPool.QueueUserWorkItem(AddressOf DoSomeWork1, pwbp)
            .ShowDialog()
            ' The result is copied out before Dispose. Only "Cancel" is treated specially, and the
            ' window must leave a non-Nothing value, since Equals is called on it.
            returnValue = .returnValue
            .Dispose()
        End With
        ' String.Equals is ordinal and case-sensitive, so "cancel" or "CANCEL" would fall through
        ' to the success path.
        If returnValue.Equals("Cancel") Then
            ' On cancel no results are filled or saved and the method returns before the cursor
            ' line at the end.
            Call oCommonFunction.TabPagesRemove(TabFrequ)

            Return False
        End If
        ' Runs only after the background work has finished and the dialog has closed, so the
        ' results it uses are complete when it starts.
        Call setArrComparisonVirulanceFreguencies(False)
        ' Saving follows the result fill, so the file reflects what was just computed.
        If ChkSaveToFile.Checked Then
            Call SaveToFileMoreOneTable()
        End If

        ' Returns the cursor to normal after the successful run, undoing the wait cursor set at
        ' the start.
        System.Windows.Forms.Cursor.Current = Cursors.Default

        Return True

    End Function

End Class
