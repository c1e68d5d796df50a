' Lays out and initialises the distance-matrix form when it loads. setControls fills the input and
' output path boxes from the configuration, maximises the form, and sizes each tab, group box and
' grid from its parent's size, which has already been set. It then detaches tab pages into
' name-keyed collections. The Load handler runs that layout first, then fills the
' significance-level combo and builds hTableDF, a hashtable of two-sided Student t critical values
' keyed by degrees of freedom and level column. setChkControlEnabled resets the check boxes and
' iteration box and enables or disables them as one group.
Imports Common

Partial Public Class frmMatrixDistance
    Inherits System.Windows.Forms.Form

#Region " Setup Control "
    ''' <summary>
    ''' The sizing steps run top-down and depend on their order: each control's size is taken from a
    ''' parent whose Width and Height were set a few lines earlier. For example, if the form is 1000
    ''' wide, TabFrequ becomes 980, GroupVirulenceFrequency 955 and DataGridDistance 940.
    ''' </summary>
    Private Sub setControls()

        Dim intIndex As Integer

        ' The configuration object is built with an empty string and used only to read the two
        ' metabolite data paths shown in the text boxes.
        Dim clsConfig As New Config.clsConfig("")
        ' The wait cursor is shown for the whole layout pass and set back to Default at the end of
        ' this method.
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Me.txtVatPathFile.Text = clsConfig.FilePathMetaboliteDataInput
        Me.txtOutputPath.Text = clsConfig.FilePathMetaboliteDataOutput
        Me.ControlBox = False
        Me.WindowState = FormWindowState.Maximized

        With TabFrequ
            .Width = MyBase.Width - 20
            .Height = MyBase.Height - 10
        End With

        With GroupVirulenceFrequency
            .Width = TabFrequ.Width - 25
            .Height = TabFrequ.Height - 50
        End With

        ' The distance grid leaves 60 pixels of its group box's height free, while the group boxes
        ' themselves leave 50 of the tab control's height.
        With DataGridDistance
            .Width = GroupVirulenceFrequency.Width - 15
            .Height = GroupVirulenceFrequency.Height - 60
        End With

        With GroupResultKB
            .Width = TabFrequ.Width - 25
            .Height = TabFrequ.Height - 50
        End With

        With GroupResultKW
            .Width = TabFrequ.Width - 25
            .Height = TabFrequ.Height - 50
        End With

        With TabResultKB
            .Width = GroupResultKB.Width - 25
            .Height = GroupResultKB.Height - 60
        End With

        With TabResultKW
            .Width = GroupResultKW.Width - 25
            .Height = GroupResultKW.Height - 60
        End With


        Dim w, h As Integer

        ' w and h are reused working values. Here they give one shared size to all six correction
        ' tabs, and each tab's new size then sets the size of the four grids inside it.
        w = TabResultKB.Width - 35
        h = TabResultKB.Height - 45
        setControlSize(TabCorectionEuclid, w, h)
        setControlSize(TabCorectionManhattan, w, h)
        setControlSize(TabCorectionBrayCurtis, w, h)
        setControlSize(TabCorectionBrayCurtisN, w, h)
        setControlSize(TabCorectionGeneralJacaard, w, h)
        setControlSize(TabCorectionGeneralJacaardN, w, h)
        'Tab-Euclid
        w = TabCorectionEuclid.Width - 20
        ' The four grids on each correction tab all get the same size, 20 narrower and 45 shorter
        ' than that tab.
        h = TabCorectionEuclid.Height - 45
        setControlSize(DataGridResultEuclidKB, w, h)
        setControlSize(DataGridResultEuclidKBMarL, w, h)
        setControlSize(DataGridResultEuclidKBMarDkm, w, h)
        setControlSize(DataGridResultEuclidKBMarDkmN, w, h)
        'Tab-Manhattan
        w = TabCorectionManhattan.Width - 20
        h = TabCorectionManhattan.Height - 45
        setControlSize(DataGridResultManhattanKB, w, h)
        setControlSize(DataGridResultManhattanKBMarL, w, h)
        setControlSize(DataGridResultManhattanKBMarDkm, w, h)
        setControlSize(DataGridResultManhattanKBMarDkmN, w, h)
        'Tab-BrayCurtis
        w = TabCorectionBrayCurtis.Width - 20
        h = TabCorectionBrayCurtis.Height - 45
        setControlSize(DataGridBrayCurtisKB, w, h)
        setControlSize(DataGridResultBrayCurtisKBMarL, w, h)
        setControlSize(DataGridResultBrayCurtisKBMarDkm, w, h)
        setControlSize(DataGridResultBrayCurtisKBMarDkmN, w, h)
        'Tab-Bray Curtis (normal data)
        w = TabCorectionBrayCurtisN.Width - 20
        h = TabCorectionBrayCurtisN.Height - 45
        setControlSize(DataGridBrayCurtisNorDataKB, w, h)
        setControlSize(DataGridResultBrayCurtisNorDataKBMarL, w, h)
        setControlSize(DataGridResultBrayCurtisNorDataKBMarDkm, w, h)
        setControlSize(DataGridResultBrayCurtisNorDataKBMarDkmN, w, h)
        'Tab-General Jacaard
        w = TabCorectionGeneralJacaard.Width - 20
        h = TabCorectionGeneralJacaard.Height - 45
        setControlSize(DataGridGeneralJaccardKB, w, h)
        setControlSize(DataGridResultGeneralJaccardKBMarL, w, h)
        setControlSize(DataGridResultGeneralJaccardKBMarDkm, w, h)
        setControlSize(DataGridResultGeneralJaccardKBMarDkmN, w, h)


        'Tab-General Jacaard (normal data)
        w = TabCorectionGeneralJacaardN.Width - 20
        h = TabCorectionGeneralJacaardN.Height - 45
        setControlSize(DataGridGeneralJaccardNorDataKB, w, h)
        setControlSize(DataGridResultGeneralJaccardNorDataKBMarL, w, h)
        setControlSize(DataGridResultGeneralJaccardNorDataKBMarDkm, w, h)
        setControlSize(DataGridResultGeneralJaccardNorDataKBMarDkmN, w, h)

        With TabFrequ
            ' The loop counts down so that removing a page never shifts the index of a page not
            ' yet visited. It stops at 1, so page 0 stays on TabFrequ while the other pages are
            ' stored in cTab under their Name. With four pages, 3, 2 and 1 are removed.
            For intIndex = .TabPages.Count - 1 To 1 Step -1
                cTab.Add(.TabPages(intIndex), .TabPages(intIndex).Name)
                .TabPages.Remove(.TabPages(intIndex))
            Next
        End With


        With TabResultKB
            ' Unlike TabFrequ, every page of TabResultKB is detached, down to index 0, and kept in
            ' cTabKB by name.
            For intIndex = .TabPages.Count - 1 To 0 Step -1
                cTabKB.Add(.TabPages(intIndex), .TabPages(intIndex).Name)
                .TabPages.Remove(.TabPages(intIndex))
            Next
        End With

        With TabDU
            .Width = TabResultKW.Width - 25
            .Height = TabResultKW.Height - 40
            ' TabDU and TabGU get the same size and both empty their pages into the single
            ' collection cTabKW, so their pages share one key space of page names.
            For intIndex = .TabPages.Count - 1 To 0 Step -1
                cTabKW.Add(.TabPages(intIndex), .TabPages(intIndex).Name)
                .TabPages.Remove(.TabPages(intIndex))
            Next
        End With

        With TabGU
            .Width = TabResultKW.Width - 25
            .Height = TabResultKW.Height - 40
            For intIndex = .TabPages.Count - 1 To 0 Step -1
                cTabKW.Add(.TabPages(intIndex), .TabPages(intIndex).Name)
                .TabPages.Remove(.TabPages(intIndex))
            Next
        End With


        ' Because TabDU and TabGU were given identical sizes just above, TabGU's size serves for
        ' the grids of both: each DU/GU pair gets the same w and h.
        w = TabGU.Width - 22
        h = TabGU.Height - 48

        setControlSize(Me.DataGridResultManhattanKWDU, w, h)
        setControlSize(Me.DataGridResultManhattanKWGU, w, h)

        setControlSize(Me.DataGridResultEuclidKWDU, w, h)
        setControlSize(Me.DataGridResultEuclidKWGU, w, h)


        setControlSize(Me.DataGridResultBrayCurtisKWDU, w, h)
        setControlSize(Me.DataGridResultBrayCurtisKWGU, w, h)

        setControlSize(Me.DataGridResultBrayCurtisNorKWDU, w, h)
        setControlSize(Me.DataGridResultBrayCurtisNorKWGU, w, h)

        setControlSize(Me.DataGridResultGeneralJaccardKWDU, w, h)
        setControlSize(Me.DataGridResultGeneralJaccardKWGU, w, h)

        setControlSize(Me.DataGridResultGeneralJaccardNorKWDU, w, h)
        setControlSize(Me.DataGridResultGeneralJaccardNorKWGU, w, h)

        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
#End Region

#Region " Set Size Control "
    ''' <summary>
    ''' cntr is typed Object, so Width and Height are resolved by late binding at run time. Any
    ''' control works, but an object without those properties fails only when the call runs.
    ''' </summary>
    Private Sub setControlSize(ByVal cntr As Object, ByVal w As Integer, ByVal h As Integer)
        With cntr
            .Width = w
            .Height = h
        End With
    End Sub
#End Region


    Private Sub frmMatrixDistance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim aryCboSignificanceLevels As New ArrayList

        ' Layout runs before the combo is bound and the t table is built.
        setControls()
        ' Each entry pairs a two-sided significance level, written with a comma decimal, with one
        ' minus half that level. For example, 0,05 pairs with 1 - 0.05/2 = 0.975. The first entry
        ' is a "Select" placeholder with value 0.
        With aryCboSignificanceLevels
            .Add(New Common.clsCombo("Select", "0"))
            .Add(New Common.clsCombo("0,2", "0.9"))
            .Add(New Common.clsCombo("0,1", "0.95"))
            .Add(New Common.clsCombo("0,05", "0.975"))
            .Add(New Common.clsCombo("0,02", "0.99"))
            .Add(New Common.clsCombo("0,01", "0.995"))
            .Add(New Common.clsCombo("0,005", "0.9975"))
            .Add(New Common.clsCombo("0,002", "0.999"))
            .Add(New Common.clsCombo("0,001", "0.9995"))
        End With

        With cboSignificanceLevel
            .DataSource = aryCboSignificanceLevels
            .DisplayMember = "LongName"
            .ValueMember = "ShortName"
            ' Index 3 preselects the 0,05 entry, because index 0 is the placeholder.
            .SelectedIndex = 3
        End With

        ' The table is built once per form load and kept in the form-level hTableDF for later
        ' lookups.
        hTableDF = getHachTableDF()

        ' Setting Checked raises the radio button's CheckedChanged event if the value actually
        ' changes; the L-related controls are then disabled.
        RdoTdissimilarity.Checked = True
        setLControlEnabled(False)

    End Sub

    ''' <summary>
    ''' Always clears the three check boxes and puts the iteration count back to 1 before applying
    ''' b. Enabling or disabling therefore never keeps a previous selection.
    ''' </summary>
    Private Sub setChkControlEnabled(ByVal b As Boolean)
        ChkL.Checked = False
        ChkDkm.Checked = False
        ChkDkmNornalazid.Checked = False
        ' The integer 1 is converted implicitly to the text "1".
        txtIteration.Text() = 1

        ChkL.Enabled = b
        ChkDkm.Enabled = b
        ChkDkmNornalazid.Enabled = b
        txtIteration.Enabled = b

        If ChkL.Checked = True Then
            setLControlEnabled(True)
        Else
            setLControlEnabled(False)
        End If

    End Sub

    ''' <summary>
    ''' Turns the fixed critical-value table into a hashtable so a value can be found by a key made
    ''' of degrees of freedom and level column.
    ''' </summary>
    Private Function getHachTableDF() As Hashtable
        Dim hTableDF As New Hashtable

        ' Column 0 holds the degrees of freedom. Columns 1 to 8 hold t critical values in the same
        ' order as the eight real combo levels, 0,2 through 0,001. For example, df 10 at 0,05 is
        ' column 3, which holds 2.228. Rows cover df 1 to 30, then 40, 50, 60, 80, 100 and 120
        ' only.
        Dim tblDF(,) As Single = {{1, 3.078, 6.314, 12.71, 31.82, 63.66, 127.3, 318.3, 636.6}, _
                                {2, 1.886, 2.92, 4.303, 6.965, 9.925, 14.09, 22.33, 31.6}, _
                                {3, 1.638, 2.353, 3.182, 4.541, 5.841, 7.453, 10.21, 12.92}, _
                                {4, 1.533, 2.132, 2.776, 3.747, 4.604, 5.598, 7.173, 8.61}, _
                                {5, 1.476, 2.015, 2.571, 3.365, 4.032, 4.773, 5.893, 6.869}, _
                                {6, 1.44, 1.943, 2.447, 3.143, 3.707, 4.317, 5.208, 5.959}, _
                                {7, 1.415, 1.895, 2.365, 2.998, 3.499, 4.029, 4.785, 5.408}, _
                                {8, 1.397, 1.86, 2.306, 2.896, 3.355, 3.833, 4.501, 5.041}, _
                                {9, 1.383, 1.833, 2.262, 2.821, 3.25, 3.69, 4.297, 4.781}, _
                                {10, 1.372, 1.812, 2.228, 2.764, 3.169, 3.581, 4.144, 4.587}, _
                                {11, 1.363, 1.796, 2.201, 2.718, 3.106, 3.497, 4.025, 4.437}, _
                                {12, 1.356, 1.782, 2.179, 2.681, 3.055, 3.428, 3.93, 4.318}, _
                                {13, 1.35, 1.771, 2.16, 2.65, 3.012, 3.372, 3.852, 4.221}, _
                                {14, 1.345, 1.761, 2.145, 2.624, 2.977, 3.326, 3.787, 4.14}, _
                                {15, 1.341, 1.753, 2.131, 2.602, 2.947, 3.286, 3.733, 4.073}, _
                                {16, 1.337, 1.746, 2.12, 2.583, 2.921, 3.252, 3.686, 4.015}, _
                                {17, 1.333, 1.74, 2.11, 2.567, 2.898, 3.222, 3.646, 3.965}, _
                                {18, 1.33, 1.734, 2.101, 2.552, 2.878, 3.197, 3.61, 3.922}, _
                                {19, 1.328, 1.729, 2.093, 2.539, 2.861, 3.174, 3.579, 3.883}, _
                                {20, 1.325, 1.725, 2.086, 2.528, 2.845, 3.153, 3.552, 3.85}, _
                                {21, 1.323, 1.721, 2.08, 2.518, 2.831, 3.135, 3.527, 3.819}, _
                                {22, 1.321, 1.717, 2.074, 2.508, 2.819, 3.119, 3.505, 3.792}, _
                                {23, 1.319, 1.714, 2.069, 2.5, 2.807, 3.104, 3.485, 3.767}, _
                                {24, 1.318, 1.711, 2.064, 2.492, 2.797, 3.091, 3.467, 3.745}, _
                                {25, 1.316, 1.708, 2.06, 2.485, 2.787, 3.078, 3.45, 3.725}, _
                                {26, 1.315, 1.706, 2.056, 2.479, 2.779, 3.067, 3.435, 3.707}, _
                                {27, 1.314, 1.703, 2.052, 2.473, 2.771, 3.057, 3.421, 3.69}, _
                                {28, 1.313, 1.701, 2.048, 2.467, 2.763, 3.047, 3.408, 3.674}, _
                                {29, 1.311, 1.699, 2.045, 2.462, 2.756, 3.038, 3.396, 3.659}, _
                                {30, 1.31, 1.697, 2.042, 2.457, 2.75, 3.03, 3.385, 3.646}, _
                                {40, 1.303, 1.684, 2.021, 2.423, 2.704, 2.971, 3.307, 3.551}, _
                                {50, 1.299, 1.676, 2.009, 2.403, 2.678, 2.937, 3.261, 3.496}, _
                                {60, 1.296, 1.671, 2, 2.39, 2.66, 2.915, 3.232, 3.46}, _
                                {80, 1.292, 1.664, 1.99, 2.374, 2.639, 2.887, 3.195, 3.416}, _
                                {100, 1.29, 1.66, 1.984, 2.364, 2.626, 2.871, 3.174, 3.39}, _
                                {120, 1.289, 1.658, 1.98, 2.358, 2.617, 2.86, 3.16, 3.373}}


        Dim i, j As Integer
        Dim keyword As String

        ' The outer loop walks every row. The inner loop starts at 1 so the df column itself is
        ' never stored as a value.
        For i = 0 To tblDF.GetLength(0) - 1
            For j = 1 To tblDF.GetLength(1) - 1
                ' The Single df is concatenated as text with the column number. For example, row
                ' df 10 with column 3 gives the key "10_3". Every df and column pair appears once,
                ' so Add never meets a duplicate key.
                keyword = tblDF(i, 0) & "_" & j
                hTableDF.Add(keyword, tblDF(i, j))

            Next
        Next

        ' A key for a df missing from the table, such as 35, has no entry here. Lookups need a df
        ' from the listed rows.
        Return hTableDF

    End Function

#Region "Designer"
#End Region

End Class
