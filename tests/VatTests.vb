''' <summary>
''' UI tests that open the main window, work its start menu, radio buttons and menu bar, and check
''' which MDI child form is showing, the window title and shared settings afterward. Each test
''' builds its own window with NewMainWindow, runs all its steps inside Ui.Run and disposes the
''' window at the end. Menus are reached by index, so reordering the menu bar or its submenus
''' changes which command a test clicks.
''' </summary>
Public Class VatTests
    <Fact>
    Public Sub MainWindowLoadsWithItsStartMenu()
        Ui.Run(Sub()
                   Dim oMain = NewMainWindow()
                   Dim oStatusBar = StatusBarOf(oMain)
                   ' The status bar must have three panels, and the middle one (index 1) must be a
                   ' progress panel.
                   Assert.Equal(3, oStatusBar.Panels.Count)
                   Assert.IsType(Of Common.ProgressStatusBarPanel)(oStatusBar.Panels(1))
                   ' At startup the start menu must be the only frmMenu child.
                   Assert.Single(oMain.MdiChildren.OfType(Of VAT.frmMenu))
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub TypeOfDataIsChosen()
        Ui.Run(Sub()
                   Dim oMain = NewMainWindow()
                   Dim oMenu = oMain.MdiChildren.OfType(Of VAT.frmMenu).Single
                   ' Checking a radio button writes TypeOfData on the object returned by
                   ' clsCommon.getInstance, so the value is read back from that object and not
                   ' from the form.
                   Find(Of RadioButton)(oMenu, "RdoResistanceData").Checked = True
                   Assert.Equal("Resistance", VAT.clsCommon.getInstance.TypeOfData)
                   Find(Of RadioButton)(oMenu, "RdoVirulenceData").Checked = True
                   Assert.Equal("Virulence", VAT.clsCommon.getInstance.TypeOfData)
                   ' Only the first four top-level captions are compared, so menus added after
                   ' them do not affect this check.
                   Assert.Equal({"File", "Applications", "Function", "Excel"}, oMain.Menu.MenuItems.Cast(Of MenuItem).Take(4).Select(Function(m) m.Text))
                   Assert.Equal("Find Invalid Cell", oMain.Menu.MenuItems(2).MenuItems(1).MenuItems(1).Text)
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub StartMenuOpensEachPart()
        Ui.Run(Sub()
                   Dim oMain = NewMainWindow()
                   ' Each start-menu button name maps to the form type it must open as the only
                   ' MDI child.
                   Dim oScreens As New Dictionary(Of String, Type) From {
                       {"cmdDataEntry", GetType(DataEntry.frmWizard)},
                       {"cmdDataTransformation", GetType(DataEntry.frmDataTransformation)},
                       {"cmdDescriptiveAnalysis", GetType(DescriptiveAnalysis.frmDataEntry)},
                       {"cmdDiversityAnalysis", GetType(DiversityAnalysis.frmDataEntry)},
                       {"cmdSupplement", GetType(Supplement.frmMenu)}}
                   Dim lstTitles As New List(Of String)
                   For Each oScreen In oScreens
                       ' The start menu is looked up again on every pass because the return step
                       ' at the end of the loop reopens it.
                       Press(oMain.MdiChildren.OfType(Of VAT.frmMenu).Single, oScreen.Key)
                       ' Single fails if the new screen opened beside the start menu instead of
                       ' replacing it.
                       Assert.IsType(oScreen.Value, oMain.MdiChildren.Single)
                       lstTitles.Add(oMain.Text)
                       If oScreen.Key = "cmdSupplement" Then
                           ' Suplement Applications: Merge of Files, Heuristic algorithm for optimal sample size.
                           oMain.Menu.MenuItems(4).MenuItems(0).PerformClick()
                           Assert.IsType(Of Supplement.frmMergeOfFiles)(oMain.MdiChildren.Single)
                           oMain.Menu.MenuItems(4).MenuItems(1).PerformClick()
                           Assert.IsType(Of Supplement.frmHAOSS_)(oMain.MdiChildren.Single)
                       End If
                       ' Applications > Main Menu.
                       oMain.Menu.MenuItems(1).MenuItems(5).PerformClick()
                       Assert.IsType(Of VAT.frmMenu)(oMain.MdiChildren.Single)
                   Next
                   ' Titles are listed in the order the loop pressed the buttons.
                   Assert.Equal({"Data Entry Wizard", "Resampling and Coding", "Descriptive analysis", "Diversity analysis", "Miscellaneous"}, lstTitles)
                   oMain.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpShowsAbout()
        Ui.Run(Sub()
                   Dim oMain = NewMainWindow()
                   Dim oShown As Form = Nothing
                   ' The answer callback keeps the shown dialog for the type check below and then
                   ' closes it.
                   AnsweringDialogs(Sub() oMain.Menu.MenuItems(5).MenuItems(0).PerformClick(), answer:=Sub(f)
                                                                                                          oShown = f
                                                                                                          f.Close()
                                                                                                      End Sub)
                   Assert.IsType(Of Common.frmAbout)(oShown)
                   oMain.Dispose()
               End Sub)
    End Sub
End Class
