Imports System.ComponentModel

Partial Class frmMain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MainMenuDataEntry As System.Windows.Forms.MainMenu
    Friend WithEvents MenuDataEntryExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntrySaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntrySave As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryFile As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryApplications As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryAndTransformations As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryDescriptiveAnalysis As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryDiversityAnalysis As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryFunction As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryTransposition As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryValidate As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryReset As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryReplace As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryTransformation As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryExcel As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryHelp As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryAbout As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryDataTransformation As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntrySuplement As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryMainMenu As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryAdd As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryInsert As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryDel As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryAddCol As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryAddRow As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryInsertCol As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryInsertRow As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryDelCol As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryDelRow As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryRename As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryRenameColumn As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryRenameRow As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryMissingData As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryMissingDataDelRow As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryMissingDataDelCol As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryMissingDataEmpty As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMenuDataEntryMissingDataRows As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryFindInvalidCell As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDataEntryListInvalidCell As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.MainMenuDataEntry = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuDataEntryFile = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntrySave = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntrySaveAs = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryExit = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryApplications = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryAndTransformations = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryDataTransformation = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryDescriptiveAnalysis = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryDiversityAnalysis = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntrySuplement = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryMainMenu = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryFunction = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryTransposition = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryValidate = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryListInvalidCell = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryFindInvalidCell = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryReset = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryReplace = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryTransformation = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryAdd = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryAddRow = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryAddCol = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryInsert = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryInsertRow = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryInsertCol = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryDel = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryDelRow = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryDelCol = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryRename = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryRenameRow = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryRenameColumn = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryMissingData = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryMissingDataDelRow = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryMissingDataDelCol = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryMissingDataEmpty = New System.Windows.Forms.MenuItem()
        Me.MenuMenuDataEntryMissingDataRows = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryExcel = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryHelp = New System.Windows.Forms.MenuItem()
        Me.MenuDataEntryAbout = New System.Windows.Forms.MenuItem()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 456)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(716, 23)
        Me.StatusBar1.TabIndex = 5
        Me.StatusBar1.Text = "StatusBar1"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Text = "panel1"
        Me.StatusBarPanel1.Width = 650
        '
        'MainMenuDataEntry
        '
        Me.MainMenuDataEntry.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuDataEntryFile, Me.MenuDataEntryApplications, Me.MenuDataEntryFunction, Me.MenuDataEntryExcel, Me.MenuItem4, Me.MenuDataEntryHelp})
        '
        'MenuDataEntryFile
        '
        Me.MenuDataEntryFile.Index = 0
        Me.MenuDataEntryFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuDataEntrySave, Me.MenuDataEntrySaveAs, Me.MenuDataEntryExit})
        Me.MenuDataEntryFile.Text = "File"
        '
        'MenuDataEntrySave
        '
        Me.MenuDataEntrySave.Index = 0
        Me.MenuDataEntrySave.Text = "Save"
        '
        'MenuDataEntrySaveAs
        '
        Me.MenuDataEntrySaveAs.Index = 1
        Me.MenuDataEntrySaveAs.Text = "Save as"
        '
        'MenuDataEntryExit
        '
        Me.MenuDataEntryExit.Index = 2
        Me.MenuDataEntryExit.Text = "Exit"
        '
        'MenuDataEntryApplications
        '
        Me.MenuDataEntryApplications.Index = 1
        Me.MenuDataEntryApplications.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuDataEntryAndTransformations, Me.MenuDataEntryDataTransformation, Me.MenuDataEntryDescriptiveAnalysis, Me.MenuDataEntryDiversityAnalysis, Me.MenuDataEntrySuplement, Me.MenuDataEntryMainMenu})
        Me.MenuDataEntryApplications.Text = "Applications"
        '
        'MenuDataEntryAndTransformations
        '
        Me.MenuDataEntryAndTransformations.Index = 0
        Me.MenuDataEntryAndTransformations.Text = "Data entry "
        '
        'MenuDataEntryDataTransformation
        '
        Me.MenuDataEntryDataTransformation.Index = 1
        Me.MenuDataEntryDataTransformation.Text = "Data Transformation"
        '
        'MenuDataEntryDescriptiveAnalysis
        '
        Me.MenuDataEntryDescriptiveAnalysis.Index = 2
        Me.MenuDataEntryDescriptiveAnalysis.Text = "Descriptive analysis"
        '
        'MenuDataEntryDiversityAnalysis
        '
        Me.MenuDataEntryDiversityAnalysis.Index = 3
        Me.MenuDataEntryDiversityAnalysis.Text = "Inferential Analysis"
        '
        'MenuDataEntrySuplement
        '
        Me.MenuDataEntrySuplement.Index = 4
        Me.MenuDataEntrySuplement.Text = "Suplement"
        '
        'MenuDataEntryMainMenu
        '
        Me.MenuDataEntryMainMenu.Index = 5
        Me.MenuDataEntryMainMenu.Text = "Main Menu"
        '
        'MenuDataEntryFunction
        '
        Me.MenuDataEntryFunction.Index = 2
        Me.MenuDataEntryFunction.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuDataEntryTransposition, Me.MenuDataEntryValidate, Me.MenuDataEntryReset, Me.MenuDataEntryReplace, Me.MenuDataEntryTransformation, Me.MenuMenuDataEntryAdd, Me.MenuMenuDataEntryInsert, Me.MenuMenuDataEntryDel, Me.MenuMenuDataEntryRename, Me.MenuMenuDataEntryMissingData})
        Me.MenuDataEntryFunction.Text = "Function"
        '
        'MenuDataEntryTransposition
        '
        Me.MenuDataEntryTransposition.Index = 0
        Me.MenuDataEntryTransposition.Text = "Transposition"
        '
        'MenuDataEntryValidate
        '
        Me.MenuDataEntryValidate.Index = 1
        Me.MenuDataEntryValidate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuDataEntryListInvalidCell, Me.MenuDataEntryFindInvalidCell})
        Me.MenuDataEntryValidate.Text = "Validate"
        '
        'MenuDataEntryListInvalidCell
        '
        Me.MenuDataEntryListInvalidCell.Index = 0
        Me.MenuDataEntryListInvalidCell.Text = "List Invalid Cell"
        '
        'MenuDataEntryFindInvalidCell
        '
        Me.MenuDataEntryFindInvalidCell.Index = 1
        Me.MenuDataEntryFindInvalidCell.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.MenuDataEntryFindInvalidCell.Text = "Find Invalid Cell"
        '
        'MenuDataEntryReset
        '
        Me.MenuDataEntryReset.Index = 2
        Me.MenuDataEntryReset.Text = "Reset"
        '
        'MenuDataEntryReplace
        '
        Me.MenuDataEntryReplace.Index = 3
        Me.MenuDataEntryReplace.Text = "Replace"
        '
        'MenuDataEntryTransformation
        '
        Me.MenuDataEntryTransformation.Index = 4
        Me.MenuDataEntryTransformation.Text = "0-1 Transformation"
        '
        'MenuMenuDataEntryAdd
        '
        Me.MenuMenuDataEntryAdd.Index = 5
        Me.MenuMenuDataEntryAdd.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuMenuDataEntryAddRow, Me.MenuMenuDataEntryAddCol})
        Me.MenuMenuDataEntryAdd.Text = "Add"
        '
        'MenuMenuDataEntryAddRow
        '
        Me.MenuMenuDataEntryAddRow.Index = 0
        Me.MenuMenuDataEntryAddRow.Text = "Row"
        '
        'MenuMenuDataEntryAddCol
        '
        Me.MenuMenuDataEntryAddCol.Index = 1
        Me.MenuMenuDataEntryAddCol.Text = "Col"
        '
        'MenuMenuDataEntryInsert
        '
        Me.MenuMenuDataEntryInsert.Index = 6
        Me.MenuMenuDataEntryInsert.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuMenuDataEntryInsertRow, Me.MenuMenuDataEntryInsertCol})
        Me.MenuMenuDataEntryInsert.Text = "Insert"
        '
        'MenuMenuDataEntryInsertRow
        '
        Me.MenuMenuDataEntryInsertRow.Index = 0
        Me.MenuMenuDataEntryInsertRow.Text = "Row"
        '
        'MenuMenuDataEntryInsertCol
        '
        Me.MenuMenuDataEntryInsertCol.Index = 1
        Me.MenuMenuDataEntryInsertCol.Text = "Col"
        '
        'MenuMenuDataEntryDel
        '
        Me.MenuMenuDataEntryDel.Index = 7
        Me.MenuMenuDataEntryDel.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuMenuDataEntryDelRow, Me.MenuMenuDataEntryDelCol})
        Me.MenuMenuDataEntryDel.Text = "Del"
        '
        'MenuMenuDataEntryDelRow
        '
        Me.MenuMenuDataEntryDelRow.Index = 0
        Me.MenuMenuDataEntryDelRow.Text = "Row"
        '
        'MenuMenuDataEntryDelCol
        '
        Me.MenuMenuDataEntryDelCol.Index = 1
        Me.MenuMenuDataEntryDelCol.Text = "Col"
        '
        'MenuMenuDataEntryRename
        '
        Me.MenuMenuDataEntryRename.Index = 8
        Me.MenuMenuDataEntryRename.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuMenuDataEntryRenameRow, Me.MenuMenuDataEntryRenameColumn})
        Me.MenuMenuDataEntryRename.Text = "Rename"
        '
        'MenuMenuDataEntryRenameRow
        '
        Me.MenuMenuDataEntryRenameRow.Index = 0
        Me.MenuMenuDataEntryRenameRow.Text = "Rename Row name in grid"
        '
        'MenuMenuDataEntryRenameColumn
        '
        Me.MenuMenuDataEntryRenameColumn.Index = 1
        Me.MenuMenuDataEntryRenameColumn.Text = "Rename Column name in grid"
        '
        'MenuMenuDataEntryMissingData
        '
        Me.MenuMenuDataEntryMissingData.Index = 9
        Me.MenuMenuDataEntryMissingData.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuMenuDataEntryMissingDataDelRow, Me.MenuMenuDataEntryMissingDataDelCol, Me.MenuMenuDataEntryMissingDataEmpty, Me.MenuMenuDataEntryMissingDataRows})
        Me.MenuMenuDataEntryMissingData.Text = "Missing Data"
        '
        'MenuMenuDataEntryMissingDataDelRow
        '
        Me.MenuMenuDataEntryMissingDataDelRow.Index = 0
        Me.MenuMenuDataEntryMissingDataDelRow.Text = "Del Row"
        '
        'MenuMenuDataEntryMissingDataDelCol
        '
        Me.MenuMenuDataEntryMissingDataDelCol.Index = 1
        Me.MenuMenuDataEntryMissingDataDelCol.Text = "Del Col"
        '
        'MenuMenuDataEntryMissingDataEmpty
        '
        Me.MenuMenuDataEntryMissingDataEmpty.Index = 2
        Me.MenuMenuDataEntryMissingDataEmpty.Text = "Empty Cell"
        '
        'MenuMenuDataEntryMissingDataRows
        '
        Me.MenuMenuDataEntryMissingDataRows.Index = 3
        Me.MenuMenuDataEntryMissingDataRows.Text = "Rows was in "
        '
        'MenuDataEntryExcel
        '
        Me.MenuDataEntryExcel.Index = 3
        Me.MenuDataEntryExcel.Text = "Excel"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem6})
        Me.MenuItem4.Text = "Suplement Applications"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "Merge of Files"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.Text = "Heuristic algorithm for optimal sample size"
        '
        'MenuDataEntryHelp
        '
        Me.MenuDataEntryHelp.Index = 5
        Me.MenuDataEntryHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuDataEntryAbout})
        Me.MenuDataEntryHelp.Text = "Help"
        '
        'MenuDataEntryAbout
        '
        Me.MenuDataEntryAbout.Index = 0
        Me.MenuDataEntryAbout.Text = "About"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(716, 479)
        Me.Controls.Add(Me.StatusBar1)
        Me.IsMdiContainer = True
        Me.Name = "frmMain"
        Me.Text = "GIF"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
