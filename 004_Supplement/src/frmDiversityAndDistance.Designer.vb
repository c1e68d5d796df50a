Partial Class frmDiversityAndDistance
    Inherits System.Windows.Forms.Form

    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents TabFrequ As System.Windows.Forms.TabControl
    Friend WithEvents TabFile As System.Windows.Forms.TabPage
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents GroupMergeFile As System.Windows.Forms.GroupBox
    Friend WithEvents lblVirulenceFrequency As System.Windows.Forms.Label
    Friend WithEvents GroupHs As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabResult As System.Windows.Forms.TabPage
    Friend WithEvents TabHs As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdOutputPath As System.Windows.Forms.Button
    Friend WithEvents txtOutputPath As System.Windows.Forms.TextBox
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents cmdPath As System.Windows.Forms.Button
    Friend WithEvents txtVatPathFile As System.Windows.Forms.TextBox
    Friend WithEvents DataGridDiversityAndDistanceGroop As System.Windows.Forms.DataGrid
    Friend WithEvents cmdRun As System.Windows.Forms.Button
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboColumnDelmiter As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboRowDelimiter As System.Windows.Forms.ComboBox
    Friend WithEvents TabDiversity As System.Windows.Forms.TabControl
    Friend WithEvents TabADW As System.Windows.Forms.TabPage
    Friend WithEvents TabKW As System.Windows.Forms.TabPage
    Friend WithEvents DataGridADW As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridKW As System.Windows.Forms.DataGrid
    Friend WithEvents TabDistance As System.Windows.Forms.TabControl
    Friend WithEvents TabKB As System.Windows.Forms.TabPage
    Friend WithEvents DataGridKB As System.Windows.Forms.DataGrid
    Friend WithEvents TabDAD As System.Windows.Forms.TabPage
    Friend WithEvents DataGridDAD As System.Windows.Forms.DataGrid
    Friend WithEvents cmdExcelDistanceKB As System.Windows.Forms.Button
    Friend WithEvents cmdExcelDistance As System.Windows.Forms.Button
    Friend WithEvents cmdExcelDiversityKW As System.Windows.Forms.Button
    Friend WithEvents cmdExcelDiversityADW As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDiversityAndDistance))
        Me.TabFrequ = New System.Windows.Forms.TabControl()
        Me.TabFile = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboColumnDelmiter = New System.Windows.Forms.ComboBox()
        Me.txtOther = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DataGridDiversityAndDistanceGroop = New System.Windows.Forms.DataGrid()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdOutputPath = New System.Windows.Forms.Button()
        Me.txtOutputPath = New System.Windows.Forms.TextBox()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.cmdPath = New System.Windows.Forms.Button()
        Me.txtVatPathFile = New System.Windows.Forms.TextBox()
        Me.cmdRun = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboRowDelimiter = New System.Windows.Forms.ComboBox()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.TabResult = New System.Windows.Forms.TabPage()
        Me.GroupMergeFile = New System.Windows.Forms.GroupBox()
        Me.TabDiversity = New System.Windows.Forms.TabControl()
        Me.TabADW = New System.Windows.Forms.TabPage()
        Me.cmdExcelDiversityADW = New System.Windows.Forms.Button()
        Me.DataGridADW = New System.Windows.Forms.DataGrid()
        Me.TabKW = New System.Windows.Forms.TabPage()
        Me.cmdExcelDiversityKW = New System.Windows.Forms.Button()
        Me.DataGridKW = New System.Windows.Forms.DataGrid()
        Me.lblVirulenceFrequency = New System.Windows.Forms.Label()
        Me.TabHs = New System.Windows.Forms.TabPage()
        Me.GroupHs = New System.Windows.Forms.GroupBox()
        Me.TabDistance = New System.Windows.Forms.TabControl()
        Me.TabKB = New System.Windows.Forms.TabPage()
        Me.cmdExcelDistanceKB = New System.Windows.Forms.Button()
        Me.DataGridKB = New System.Windows.Forms.DataGrid()
        Me.TabDAD = New System.Windows.Forms.TabPage()
        Me.cmdExcelDistance = New System.Windows.Forms.Button()
        Me.DataGridDAD = New System.Windows.Forms.DataGrid()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabFrequ.SuspendLayout()
        Me.TabFile.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridDiversityAndDistanceGroop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabResult.SuspendLayout()
        Me.GroupMergeFile.SuspendLayout()
        Me.TabDiversity.SuspendLayout()
        Me.TabADW.SuspendLayout()
        CType(Me.DataGridADW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabKW.SuspendLayout()
        CType(Me.DataGridKW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabHs.SuspendLayout()
        Me.GroupHs.SuspendLayout()
        Me.TabDistance.SuspendLayout()
        Me.TabKB.SuspendLayout()
        CType(Me.DataGridKB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDAD.SuspendLayout()
        CType(Me.DataGridDAD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabFrequ
        '
        Me.TabFrequ.Controls.Add(Me.TabFile)
        Me.TabFrequ.Controls.Add(Me.TabResult)
        Me.TabFrequ.Controls.Add(Me.TabHs)
        Me.TabFrequ.Location = New System.Drawing.Point(0, 0)
        Me.TabFrequ.Name = "TabFrequ"
        Me.TabFrequ.SelectedIndex = 0
        Me.TabFrequ.Size = New System.Drawing.Size(979, 640)
        Me.TabFrequ.TabIndex = 2
        '
        'TabFile
        '
        Me.TabFile.Controls.Add(Me.GroupBox1)
        Me.TabFile.Controls.Add(Me.Splitter4)
        Me.TabFile.Location = New System.Drawing.Point(4, 22)
        Me.TabFile.Name = "TabFile"
        Me.TabFile.Size = New System.Drawing.Size(971, 614)
        Me.TabFile.TabIndex = 0
        Me.TabFile.Text = "File"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboColumnDelmiter)
        Me.GroupBox1.Controls.Add(Me.txtOther)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.DataGridDiversityAndDistanceGroop)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmdOutputPath)
        Me.GroupBox1.Controls.Add(Me.txtOutputPath)
        Me.GroupBox1.Controls.Add(Me.lblFile)
        Me.GroupBox1.Controls.Add(Me.cmdPath)
        Me.GroupBox1.Controls.Add(Me.txtVatPathFile)
        Me.GroupBox1.Controls.Add(Me.cmdRun)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cboRowDelimiter)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(939, 561)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        '
        'cboColumnDelmiter
        '
        Me.cboColumnDelmiter.Location = New System.Drawing.Point(135, 88)
        Me.cboColumnDelmiter.Name = "cboColumnDelmiter"
        Me.cboColumnDelmiter.Size = New System.Drawing.Size(80, 21)
        Me.cboColumnDelmiter.TabIndex = 65
        '
        'txtOther
        '
        Me.txtOther.Enabled = False
        Me.txtOther.Location = New System.Drawing.Point(135, 120)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(80, 20)
        Me.txtOther.TabIndex = 64
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 24)
        Me.Label7.TabIndex = 63
        Me.Label7.Text = "Other"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 24)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "Column delimiter:"
        '
        'DataGridDiversityAndDistanceGroop
        '
        Me.DataGridDiversityAndDistanceGroop.DataMember = ""
        Me.DataGridDiversityAndDistanceGroop.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDiversityAndDistanceGroop.Location = New System.Drawing.Point(136, 213)
        Me.DataGridDiversityAndDistanceGroop.Name = "DataGridDiversityAndDistanceGroop"
        Me.DataGridDiversityAndDistanceGroop.Size = New System.Drawing.Size(481, 264)
        Me.DataGridDiversityAndDistanceGroop.TabIndex = 58
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 151)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Output Path:"
        '
        'cmdOutputPath
        '
        Me.cmdOutputPath.Location = New System.Drawing.Point(501, 151)
        Me.cmdOutputPath.Name = "cmdOutputPath"
        Me.cmdOutputPath.Size = New System.Drawing.Size(25, 19)
        Me.cmdOutputPath.TabIndex = 56
        Me.cmdOutputPath.Text = "..."
        '
        'txtOutputPath
        '
        Me.txtOutputPath.Location = New System.Drawing.Point(135, 151)
        Me.txtOutputPath.Name = "txtOutputPath"
        Me.txtOutputPath.Size = New System.Drawing.Size(357, 20)
        Me.txtOutputPath.TabIndex = 55
        '
        'lblFile
        '
        Me.lblFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblFile.Location = New System.Drawing.Point(16, 21)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(80, 20)
        Me.lblFile.TabIndex = 48
        Me.lblFile.Text = "Data:"
        '
        'cmdPath
        '
        Me.cmdPath.Location = New System.Drawing.Point(500, 21)
        Me.cmdPath.Name = "cmdPath"
        Me.cmdPath.Size = New System.Drawing.Size(25, 19)
        Me.cmdPath.TabIndex = 47
        Me.cmdPath.Text = "..."
        '
        'txtVatPathFile
        '
        Me.txtVatPathFile.Location = New System.Drawing.Point(135, 21)
        Me.txtVatPathFile.Name = "txtVatPathFile"
        Me.txtVatPathFile.Size = New System.Drawing.Size(357, 20)
        Me.txtVatPathFile.TabIndex = 46
        '
        'cmdRun
        '
        Me.cmdRun.Location = New System.Drawing.Point(136, 512)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.Size = New System.Drawing.Size(87, 32)
        Me.cmdRun.TabIndex = 59
        Me.cmdRun.Text = "Run"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 24)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Row delimiter:"
        '
        'cboRowDelimiter
        '
        Me.cboRowDelimiter.Location = New System.Drawing.Point(135, 56)
        Me.cboRowDelimiter.Name = "cboRowDelimiter"
        Me.cboRowDelimiter.Size = New System.Drawing.Size(81, 21)
        Me.cboRowDelimiter.TabIndex = 62
        '
        'Splitter4
        '
        Me.Splitter4.Location = New System.Drawing.Point(0, 0)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(993, 614)
        Me.Splitter4.TabIndex = 37
        Me.Splitter4.TabStop = False
        '
        'TabResult
        '
        Me.TabResult.Controls.Add(Me.GroupMergeFile)
        Me.TabResult.Location = New System.Drawing.Point(4, 22)
        Me.TabResult.Name = "TabResult"
        Me.TabResult.Size = New System.Drawing.Size(971, 614)
        Me.TabResult.TabIndex = 1
        Me.TabResult.Text = "Diversity"
        Me.TabResult.Visible = False
        '
        'GroupMergeFile
        '
        Me.GroupMergeFile.Controls.Add(Me.TabDiversity)
        Me.GroupMergeFile.Controls.Add(Me.lblVirulenceFrequency)
        Me.GroupMergeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupMergeFile.Location = New System.Drawing.Point(8, 9)
        Me.GroupMergeFile.Name = "GroupMergeFile"
        Me.GroupMergeFile.Size = New System.Drawing.Size(975, 639)
        Me.GroupMergeFile.TabIndex = 2
        Me.GroupMergeFile.TabStop = False
        '
        'TabDiversity
        '
        Me.TabDiversity.Controls.Add(Me.TabADW)
        Me.TabDiversity.Controls.Add(Me.TabKW)
        Me.TabDiversity.Location = New System.Drawing.Point(11, 57)
        Me.TabDiversity.Name = "TabDiversity"
        Me.TabDiversity.SelectedIndex = 0
        Me.TabDiversity.Size = New System.Drawing.Size(941, 543)
        Me.TabDiversity.TabIndex = 74
        '
        'TabADW
        '
        Me.TabADW.Controls.Add(Me.cmdExcelDiversityADW)
        Me.TabADW.Controls.Add(Me.DataGridADW)
        Me.TabADW.Location = New System.Drawing.Point(4, 22)
        Me.TabADW.Name = "TabADW"
        Me.TabADW.Size = New System.Drawing.Size(933, 517)
        Me.TabADW.TabIndex = 0
        Me.TabADW.Text = "ADW"
        '
        'cmdExcelDiversityADW
        '
        Me.cmdExcelDiversityADW.Image = CType(resources.GetObject("cmdExcelDiversityADW.Image"), System.Drawing.Image)
        Me.cmdExcelDiversityADW.Location = New System.Drawing.Point(712, 8)
        Me.cmdExcelDiversityADW.Name = "cmdExcelDiversityADW"
        Me.cmdExcelDiversityADW.Size = New System.Drawing.Size(87, 32)
        Me.cmdExcelDiversityADW.TabIndex = 75
        '
        'DataGridADW
        '
        Me.DataGridADW.DataMember = ""
        Me.DataGridADW.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridADW.Location = New System.Drawing.Point(8, 52)
        Me.DataGridADW.Name = "DataGridADW"
        Me.DataGridADW.Size = New System.Drawing.Size(912, 494)
        Me.DataGridADW.TabIndex = 72
        '
        'TabKW
        '
        Me.TabKW.Controls.Add(Me.cmdExcelDiversityKW)
        Me.TabKW.Controls.Add(Me.DataGridKW)
        Me.TabKW.Location = New System.Drawing.Point(4, 22)
        Me.TabKW.Name = "TabKW"
        Me.TabKW.Size = New System.Drawing.Size(933, 517)
        Me.TabKW.TabIndex = 1
        Me.TabKW.Text = "KW"
        '
        'cmdExcelDiversityKW
        '
        Me.cmdExcelDiversityKW.Image = CType(resources.GetObject("cmdExcelDiversityKW.Image"), System.Drawing.Image)
        Me.cmdExcelDiversityKW.Location = New System.Drawing.Point(712, 8)
        Me.cmdExcelDiversityKW.Name = "cmdExcelDiversityKW"
        Me.cmdExcelDiversityKW.Size = New System.Drawing.Size(87, 32)
        Me.cmdExcelDiversityKW.TabIndex = 74
        '
        'DataGridKW
        '
        Me.DataGridKW.DataMember = ""
        Me.DataGridKW.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKW.Location = New System.Drawing.Point(8, 52)
        Me.DataGridKW.Name = "DataGridKW"
        Me.DataGridKW.Size = New System.Drawing.Size(912, 494)
        Me.DataGridKW.TabIndex = 73
        '
        'lblVirulenceFrequency
        '
        Me.lblVirulenceFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVirulenceFrequency.ForeColor = System.Drawing.Color.Blue
        Me.lblVirulenceFrequency.Location = New System.Drawing.Point(369, 8)
        Me.lblVirulenceFrequency.Name = "lblVirulenceFrequency"
        Me.lblVirulenceFrequency.Size = New System.Drawing.Size(320, 21)
        Me.lblVirulenceFrequency.TabIndex = 72
        '
        'TabHs
        '
        Me.TabHs.Controls.Add(Me.GroupHs)
        Me.TabHs.Location = New System.Drawing.Point(4, 22)
        Me.TabHs.Name = "TabHs"
        Me.TabHs.Size = New System.Drawing.Size(971, 614)
        Me.TabHs.TabIndex = 2
        Me.TabHs.Text = "Distance"
        Me.TabHs.Visible = False
        '
        'GroupHs
        '
        Me.GroupHs.Controls.Add(Me.TabDistance)
        Me.GroupHs.Controls.Add(Me.Label1)
        Me.GroupHs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupHs.Location = New System.Drawing.Point(8, 9)
        Me.GroupHs.Name = "GroupHs"
        Me.GroupHs.Size = New System.Drawing.Size(975, 639)
        Me.GroupHs.TabIndex = 3
        Me.GroupHs.TabStop = False
        '
        'TabDistance
        '
        Me.TabDistance.Controls.Add(Me.TabKB)
        Me.TabDistance.Controls.Add(Me.TabDAD)
        Me.TabDistance.Location = New System.Drawing.Point(11, 57)
        Me.TabDistance.Name = "TabDistance"
        Me.TabDistance.SelectedIndex = 0
        Me.TabDistance.Size = New System.Drawing.Size(941, 543)
        Me.TabDistance.TabIndex = 75
        '
        'TabKB
        '
        Me.TabKB.Controls.Add(Me.cmdExcelDistanceKB)
        Me.TabKB.Controls.Add(Me.DataGridKB)
        Me.TabKB.Location = New System.Drawing.Point(4, 22)
        Me.TabKB.Name = "TabKB"
        Me.TabKB.Size = New System.Drawing.Size(933, 517)
        Me.TabKB.TabIndex = 0
        Me.TabKB.Text = "KB"
        '
        'cmdExcelDistanceKB
        '
        Me.cmdExcelDistanceKB.Image = CType(resources.GetObject("cmdExcelDistanceKB.Image"), System.Drawing.Image)
        Me.cmdExcelDistanceKB.Location = New System.Drawing.Point(712, 8)
        Me.cmdExcelDistanceKB.Name = "cmdExcelDistanceKB"
        Me.cmdExcelDistanceKB.Size = New System.Drawing.Size(87, 32)
        Me.cmdExcelDistanceKB.TabIndex = 75
        '
        'DataGridKB
        '
        Me.DataGridKB.DataMember = ""
        Me.DataGridKB.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridKB.Location = New System.Drawing.Point(8, 52)
        Me.DataGridKB.Name = "DataGridKB"
        Me.DataGridKB.Size = New System.Drawing.Size(912, 438)
        Me.DataGridKB.TabIndex = 72
        '
        'TabDAD
        '
        Me.TabDAD.Controls.Add(Me.cmdExcelDistance)
        Me.TabDAD.Controls.Add(Me.DataGridDAD)
        Me.TabDAD.Location = New System.Drawing.Point(4, 22)
        Me.TabDAD.Name = "TabDAD"
        Me.TabDAD.Size = New System.Drawing.Size(933, 517)
        Me.TabDAD.TabIndex = 1
        Me.TabDAD.Text = "DAD"
        Me.TabDAD.Visible = False
        '
        'cmdExcelDistance
        '
        Me.cmdExcelDistance.Image = CType(resources.GetObject("cmdExcelDistance.Image"), System.Drawing.Image)
        Me.cmdExcelDistance.Location = New System.Drawing.Point(712, 8)
        Me.cmdExcelDistance.Name = "cmdExcelDistance"
        Me.cmdExcelDistance.Size = New System.Drawing.Size(87, 32)
        Me.cmdExcelDistance.TabIndex = 75
        '
        'DataGridDAD
        '
        Me.DataGridDAD.DataMember = ""
        Me.DataGridDAD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridDAD.Location = New System.Drawing.Point(8, 52)
        Me.DataGridDAD.Name = "DataGridDAD"
        Me.DataGridDAD.Size = New System.Drawing.Size(912, 494)
        Me.DataGridDAD.TabIndex = 73
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(369, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 21)
        Me.Label1.TabIndex = 72
        '
        'frmDiversityAndDistance
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(992, 654)
        Me.Controls.Add(Me.TabFrequ)
        Me.Name = "frmDiversityAndDistance"
        Me.Text = "frmDiversityAndDistance"
        Me.TabFrequ.ResumeLayout(False)
        Me.TabFile.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridDiversityAndDistanceGroop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabResult.ResumeLayout(False)
        Me.GroupMergeFile.ResumeLayout(False)
        Me.TabDiversity.ResumeLayout(False)
        Me.TabADW.ResumeLayout(False)
        CType(Me.DataGridADW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabKW.ResumeLayout(False)
        CType(Me.DataGridKW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabHs.ResumeLayout(False)
        Me.GroupHs.ResumeLayout(False)
        Me.TabDistance.ResumeLayout(False)
        Me.TabKB.ResumeLayout(False)
        CType(Me.DataGridKB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDAD.ResumeLayout(False)
        CType(Me.DataGridDAD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
