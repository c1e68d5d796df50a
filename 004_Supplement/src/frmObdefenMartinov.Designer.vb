Partial Class frmObdefenMartinov
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TabFile As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtIteration As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtL As System.Windows.Forms.TextBox
    Friend WithEvents cmdKbMar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdOutputPath As System.Windows.Forms.Button
    Friend WithEvents txtOutputPath As System.Windows.Forms.TextBox
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents cmdPath As System.Windows.Forms.Button
    Friend WithEvents txtVatPathFile As System.Windows.Forms.TextBox
    Friend WithEvents TabFrequ As System.Windows.Forms.TabControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chcFirstColumn As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chcFirstRow As System.Windows.Forms.CheckBox
    Friend WithEvents txtRezult As System.Windows.Forms.TextBox
    Friend WithEvents cmdExcel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoL As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDkmNornalazid As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDkm05Correction As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDkm05NN As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDkmNN As System.Windows.Forms.RadioButton
    Friend WithEvents TabCounter As System.Windows.Forms.TabPage
    Friend WithEvents GroupVirulenceFrequency As System.Windows.Forms.GroupBox
    Friend WithEvents lblVirulenceFrequency As System.Windows.Forms.Label
    Friend WithEvents DataGridCounter As System.Windows.Forms.DataGrid
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGrid
    Friend WithEvents TabMax As System.Windows.Forms.TabPage
    Friend WithEvents TabAverage As System.Windows.Forms.TabPage

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmObdefenMartinov))
        Me.TabFrequ = New System.Windows.Forms.TabControl()
        Me.TabFile = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoDkm05NN = New System.Windows.Forms.RadioButton()
        Me.rdoDkmNN = New System.Windows.Forms.RadioButton()
        Me.rdoDkm05Correction = New System.Windows.Forms.RadioButton()
        Me.rdoDkmNornalazid = New System.Windows.Forms.RadioButton()
        Me.rdoL = New System.Windows.Forms.RadioButton()
        Me.cmdExcel = New System.Windows.Forms.Button()
        Me.txtRezult = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chcFirstColumn = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chcFirstRow = New System.Windows.Forms.CheckBox()
        Me.txtIteration = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtL = New System.Windows.Forms.TextBox()
        Me.cmdKbMar = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdOutputPath = New System.Windows.Forms.Button()
        Me.txtOutputPath = New System.Windows.Forms.TextBox()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.cmdPath = New System.Windows.Forms.Button()
        Me.txtVatPathFile = New System.Windows.Forms.TextBox()
        Me.TabCounter = New System.Windows.Forms.TabPage()
        Me.GroupVirulenceFrequency = New System.Windows.Forms.GroupBox()
        Me.lblVirulenceFrequency = New System.Windows.Forms.Label()
        Me.DataGridCounter = New System.Windows.Forms.DataGrid()
        Me.TabMax = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.TabAverage = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DataGrid2 = New System.Windows.Forms.DataGrid()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabFrequ.SuspendLayout()
        Me.TabFile.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabCounter.SuspendLayout()
        Me.GroupVirulenceFrequency.SuspendLayout()
        CType(Me.DataGridCounter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMax.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAverage.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabFrequ
        '
        Me.TabFrequ.Controls.Add(Me.TabFile)
        Me.TabFrequ.Controls.Add(Me.TabCounter)
        Me.TabFrequ.Controls.Add(Me.TabMax)
        Me.TabFrequ.Controls.Add(Me.TabAverage)
        Me.TabFrequ.Location = New System.Drawing.Point(0, 0)
        Me.TabFrequ.Name = "TabFrequ"
        Me.TabFrequ.SelectedIndex = 0
        Me.TabFrequ.Size = New System.Drawing.Size(736, 680)
        Me.TabFrequ.TabIndex = 1
        '
        'TabFile
        '
        Me.TabFile.Controls.Add(Me.GroupBox2)
        Me.TabFile.Location = New System.Drawing.Point(4, 22)
        Me.TabFile.Name = "TabFile"
        Me.TabFile.Size = New System.Drawing.Size(728, 654)
        Me.TabFile.TabIndex = 0
        Me.TabFile.Text = "File"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.cmdExcel)
        Me.GroupBox2.Controls.Add(Me.txtRezult)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.chcFirstColumn)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.chcFirstRow)
        Me.GroupBox2.Controls.Add(Me.txtIteration)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtL)
        Me.GroupBox2.Controls.Add(Me.cmdKbMar)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cmdOutputPath)
        Me.GroupBox2.Controls.Add(Me.txtOutputPath)
        Me.GroupBox2.Controls.Add(Me.lblFile)
        Me.GroupBox2.Controls.Add(Me.cmdPath)
        Me.GroupBox2.Controls.Add(Me.txtVatPathFile)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(712, 632)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoDkm05NN)
        Me.GroupBox1.Controls.Add(Me.rdoDkmNN)
        Me.GroupBox1.Controls.Add(Me.rdoDkm05Correction)
        Me.GroupBox1.Controls.Add(Me.rdoDkmNornalazid)
        Me.GroupBox1.Controls.Add(Me.rdoL)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 128)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(436, 40)
        Me.GroupBox1.TabIndex = 75
        Me.GroupBox1.TabStop = False
        '
        'rdoDkm05NN
        '
        Me.rdoDkm05NN.Location = New System.Drawing.Point(327, 15)
        Me.rdoDkm05NN.Name = "rdoDkm05NN"
        Me.rdoDkm05NN.Size = New System.Drawing.Size(96, 16)
        Me.rdoDkm05NN.TabIndex = 5
        Me.rdoDkm05NN.Text = "Dkm 0.5 NN"
        '
        'rdoDkmNN
        '
        Me.rdoDkmNN.Location = New System.Drawing.Point(243, 15)
        Me.rdoDkmNN.Name = "rdoDkmNN"
        Me.rdoDkmNN.Size = New System.Drawing.Size(72, 16)
        Me.rdoDkmNN.TabIndex = 4
        Me.rdoDkmNN.Text = "Dkm NN"
        '
        'rdoDkm05Correction
        '
        Me.rdoDkm05Correction.Location = New System.Drawing.Point(147, 15)
        Me.rdoDkm05Correction.Name = "rdoDkm05Correction"
        Me.rdoDkm05Correction.Size = New System.Drawing.Size(85, 16)
        Me.rdoDkm05Correction.TabIndex = 3
        Me.rdoDkm05Correction.Text = "Dkm 0.5 N"
        '
        'rdoDkmNornalazid
        '
        Me.rdoDkmNornalazid.Location = New System.Drawing.Point(69, 15)
        Me.rdoDkmNornalazid.Name = "rdoDkmNornalazid"
        Me.rdoDkmNornalazid.Size = New System.Drawing.Size(61, 16)
        Me.rdoDkmNornalazid.TabIndex = 2
        Me.rdoDkmNornalazid.Text = "Dkm N"
        '
        'rdoL
        '
        Me.rdoL.Location = New System.Drawing.Point(10, 15)
        Me.rdoL.Name = "rdoL"
        Me.rdoL.Size = New System.Drawing.Size(38, 16)
        Me.rdoL.TabIndex = 0
        Me.rdoL.Text = "L"
        '
        'cmdExcel
        '
        Me.cmdExcel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExcel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExcel.Image = CType(resources.GetObject("cmdExcel.Image"), System.Drawing.Image)
        Me.cmdExcel.Location = New System.Drawing.Point(8, 460)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(88, 30)
        Me.cmdExcel.TabIndex = 74
        Me.cmdExcel.UseVisualStyleBackColor = False
        '
        'txtRezult
        '
        Me.txtRezult.Location = New System.Drawing.Point(8, 252)
        Me.txtRezult.Multiline = True
        Me.txtRezult.Name = "txtRezult"
        Me.txtRezult.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRezult.Size = New System.Drawing.Size(648, 200)
        Me.txtRezult.TabIndex = 73
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 16)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "First column as name row"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chcFirstColumn
        '
        Me.chcFirstColumn.Location = New System.Drawing.Point(152, 104)
        Me.chcFirstColumn.Name = "chcFirstColumn"
        Me.chcFirstColumn.Size = New System.Drawing.Size(16, 16)
        Me.chcFirstColumn.TabIndex = 71
        Me.chcFirstColumn.Text = "CheckBox1"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 16)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "First row as name columns"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chcFirstRow
        '
        Me.chcFirstRow.Location = New System.Drawing.Point(152, 80)
        Me.chcFirstRow.Name = "chcFirstRow"
        Me.chcFirstRow.Size = New System.Drawing.Size(16, 16)
        Me.chcFirstRow.TabIndex = 69
        Me.chcFirstRow.Text = "CheckBox1"
        '
        'txtIteration
        '
        Me.txtIteration.Location = New System.Drawing.Point(152, 196)
        Me.txtIteration.Name = "txtIteration"
        Me.txtIteration.Size = New System.Drawing.Size(64, 20)
        Me.txtIteration.TabIndex = 68
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 196)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "Iteration"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 66
        Me.Label4.Text = "L :"
        '
        'txtL
        '
        Me.txtL.Location = New System.Drawing.Point(152, 172)
        Me.txtL.Name = "txtL"
        Me.txtL.Size = New System.Drawing.Size(64, 20)
        Me.txtL.TabIndex = 65
        '
        'cmdKbMar
        '
        Me.cmdKbMar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmdKbMar.Location = New System.Drawing.Point(8, 220)
        Me.cmdKbMar.Name = "cmdKbMar"
        Me.cmdKbMar.Size = New System.Drawing.Size(128, 24)
        Me.cmdKbMar.TabIndex = 64
        Me.cmdKbMar.Text = "Obdefen-Martinov"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Output Path:"
        '
        'cmdOutputPath
        '
        Me.cmdOutputPath.Location = New System.Drawing.Point(408, 48)
        Me.cmdOutputPath.Name = "cmdOutputPath"
        Me.cmdOutputPath.Size = New System.Drawing.Size(25, 19)
        Me.cmdOutputPath.TabIndex = 62
        Me.cmdOutputPath.Text = "..."
        '
        'txtOutputPath
        '
        Me.txtOutputPath.Location = New System.Drawing.Point(152, 48)
        Me.txtOutputPath.Name = "txtOutputPath"
        Me.txtOutputPath.Size = New System.Drawing.Size(256, 20)
        Me.txtOutputPath.TabIndex = 61
        '
        'lblFile
        '
        Me.lblFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblFile.Location = New System.Drawing.Point(8, 24)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(80, 20)
        Me.lblFile.TabIndex = 60
        Me.lblFile.Text = "Data:"
        '
        'cmdPath
        '
        Me.cmdPath.Location = New System.Drawing.Point(408, 24)
        Me.cmdPath.Name = "cmdPath"
        Me.cmdPath.Size = New System.Drawing.Size(25, 19)
        Me.cmdPath.TabIndex = 59
        Me.cmdPath.Text = "..."
        '
        'txtVatPathFile
        '
        Me.txtVatPathFile.Location = New System.Drawing.Point(152, 24)
        Me.txtVatPathFile.Name = "txtVatPathFile"
        Me.txtVatPathFile.Size = New System.Drawing.Size(256, 20)
        Me.txtVatPathFile.TabIndex = 58
        '
        'TabCounter
        '
        Me.TabCounter.Controls.Add(Me.GroupVirulenceFrequency)
        Me.TabCounter.Location = New System.Drawing.Point(4, 22)
        Me.TabCounter.Name = "TabCounter"
        Me.TabCounter.Size = New System.Drawing.Size(728, 654)
        Me.TabCounter.TabIndex = 1
        Me.TabCounter.Text = "Counter"
        '
        'GroupVirulenceFrequency
        '
        Me.GroupVirulenceFrequency.Controls.Add(Me.lblVirulenceFrequency)
        Me.GroupVirulenceFrequency.Controls.Add(Me.DataGridCounter)
        Me.GroupVirulenceFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupVirulenceFrequency.Location = New System.Drawing.Point(8, 9)
        Me.GroupVirulenceFrequency.Name = "GroupVirulenceFrequency"
        Me.GroupVirulenceFrequency.Size = New System.Drawing.Size(975, 639)
        Me.GroupVirulenceFrequency.TabIndex = 4
        Me.GroupVirulenceFrequency.TabStop = False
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
        'DataGridCounter
        '
        Me.DataGridCounter.DataMember = ""
        Me.DataGridCounter.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridCounter.Location = New System.Drawing.Point(8, 48)
        Me.DataGridCounter.Name = "DataGridCounter"
        Me.DataGridCounter.Size = New System.Drawing.Size(960, 448)
        Me.DataGridCounter.TabIndex = 71
        '
        'TabMax
        '
        Me.TabMax.Controls.Add(Me.GroupBox3)
        Me.TabMax.Location = New System.Drawing.Point(4, 22)
        Me.TabMax.Name = "TabMax"
        Me.TabMax.Size = New System.Drawing.Size(728, 654)
        Me.TabMax.TabIndex = 2
        Me.TabMax.Text = "Max"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.DataGrid1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 9)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(975, 639)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(369, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(320, 21)
        Me.Label6.TabIndex = 72
        '
        'DataGrid1
        '
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(8, 48)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(960, 448)
        Me.DataGrid1.TabIndex = 71
        '
        'TabAverage
        '
        Me.TabAverage.Controls.Add(Me.GroupBox4)
        Me.TabAverage.Location = New System.Drawing.Point(4, 22)
        Me.TabAverage.Name = "TabAverage"
        Me.TabAverage.Size = New System.Drawing.Size(728, 654)
        Me.TabAverage.TabIndex = 3
        Me.TabAverage.Text = "Average"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.DataGrid2)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 9)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(975, 639)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(369, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(320, 21)
        Me.Label7.TabIndex = 72
        '
        'DataGrid2
        '
        Me.DataGrid2.DataMember = ""
        Me.DataGrid2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid2.Location = New System.Drawing.Point(8, 48)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.Size = New System.Drawing.Size(960, 448)
        Me.DataGrid2.TabIndex = 71
        '
        'frmObdefenMartinov
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(976, 733)
        Me.Controls.Add(Me.TabFrequ)
        Me.Name = "frmObdefenMartinov"
        Me.Text = "frmObdefenMartinov"
        Me.TabFrequ.ResumeLayout(False)
        Me.TabFile.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabCounter.ResumeLayout(False)
        Me.GroupVirulenceFrequency.ResumeLayout(False)
        CType(Me.DataGridCounter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMax.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAverage.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
