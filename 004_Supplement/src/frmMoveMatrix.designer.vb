<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMoveMatrix
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRow As System.Windows.Forms.TextBox
    Friend WithEvents txtColumns As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdRun As System.Windows.Forms.Button
    Friend WithEvents cmdGo As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoRow As System.Windows.Forms.RadioButton
    Friend WithEvents rdoColumns As System.Windows.Forms.RadioButton
    Friend WithEvents Vector As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridSetArray As System.Windows.Forms.DataGrid
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridGetArray As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridVector As System.Windows.Forms.DataGrid
    Friend WithEvents cmdTsp As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdTsp = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.DataGridGetArray = New System.Windows.Forms.DataGrid()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DataGridSetArray = New System.Windows.Forms.DataGrid()
        Me.Vector = New System.Windows.Forms.GroupBox()
        Me.DataGridVector = New System.Windows.Forms.DataGrid()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdoColumns = New System.Windows.Forms.RadioButton()
        Me.rdoRow = New System.Windows.Forms.RadioButton()
        Me.cmdGo = New System.Windows.Forms.Button()
        Me.cmdRun = New System.Windows.Forms.Button()
        Me.txtColumns = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRow = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGridGetArray, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGridSetArray, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Vector.SuspendLayout()
        CType(Me.DataGridVector, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdTsp)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Vector)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.cmdGo)
        Me.GroupBox1.Controls.Add(Me.cmdRun)
        Me.GroupBox1.Controls.Add(Me.txtColumns)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtRow)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(576, 584)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'cmdTsp
        '
        Me.cmdTsp.Location = New System.Drawing.Point(200, 544)
        Me.cmdTsp.Name = "cmdTsp"
        Me.cmdTsp.Size = New System.Drawing.Size(104, 24)
        Me.cmdTsp.TabIndex = 13
        Me.cmdTsp.Text = "TSP"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DataGridGetArray)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 49)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(561, 176)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Array"
        '
        'DataGridGetArray
        '
        Me.DataGridGetArray.DataMember = ""
        Me.DataGridGetArray.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridGetArray.Location = New System.Drawing.Point(8, 13)
        Me.DataGridGetArray.Name = "DataGridGetArray"
        Me.DataGridGetArray.Size = New System.Drawing.Size(544, 156)
        Me.DataGridGetArray.TabIndex = 5
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DataGridSetArray)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 344)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(561, 184)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Result Array"
        '
        'DataGridSetArray
        '
        Me.DataGridSetArray.DataMember = ""
        Me.DataGridSetArray.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridSetArray.Location = New System.Drawing.Point(8, 17)
        Me.DataGridSetArray.Name = "DataGridSetArray"
        Me.DataGridSetArray.Size = New System.Drawing.Size(544, 160)
        Me.DataGridSetArray.TabIndex = 6
        '
        'Vector
        '
        Me.Vector.Controls.Add(Me.DataGridVector)
        Me.Vector.Location = New System.Drawing.Point(7, 232)
        Me.Vector.Name = "Vector"
        Me.Vector.Size = New System.Drawing.Size(561, 104)
        Me.Vector.TabIndex = 10
        Me.Vector.TabStop = False
        Me.Vector.Text = "Vector"
        '
        'DataGridVector
        '
        Me.DataGridVector.DataMember = ""
        Me.DataGridVector.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridVector.Location = New System.Drawing.Point(8, 22)
        Me.DataGridVector.Name = "DataGridVector"
        Me.DataGridVector.Size = New System.Drawing.Size(544, 68)
        Me.DataGridVector.TabIndex = 10
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdoColumns)
        Me.GroupBox2.Controls.Add(Me.rdoRow)
        Me.GroupBox2.Location = New System.Drawing.Point(415, 11)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(152, 37)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        '
        'rdoColumns
        '
        Me.rdoColumns.Location = New System.Drawing.Point(65, 13)
        Me.rdoColumns.Name = "rdoColumns"
        Me.rdoColumns.Size = New System.Drawing.Size(71, 16)
        Me.rdoColumns.TabIndex = 1
        Me.rdoColumns.Text = "Columns"
        '
        'rdoRow
        '
        Me.rdoRow.Location = New System.Drawing.Point(8, 13)
        Me.rdoRow.Name = "rdoRow"
        Me.rdoRow.Size = New System.Drawing.Size(48, 16)
        Me.rdoRow.TabIndex = 0
        Me.rdoRow.Text = "Row"
        '
        'cmdGo
        '
        Me.cmdGo.Location = New System.Drawing.Point(230, 21)
        Me.cmdGo.Name = "cmdGo"
        Me.cmdGo.Size = New System.Drawing.Size(32, 24)
        Me.cmdGo.TabIndex = 7
        Me.cmdGo.Text = "Go"
        '
        'cmdRun
        '
        Me.cmdRun.Location = New System.Drawing.Point(8, 544)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.Size = New System.Drawing.Size(104, 24)
        Me.cmdRun.TabIndex = 6
        Me.cmdRun.Text = "Run"
        '
        'txtColumns
        '
        Me.txtColumns.Location = New System.Drawing.Point(177, 23)
        Me.txtColumns.Name = "txtColumns"
        Me.txtColumns.Size = New System.Drawing.Size(44, 20)
        Me.txtColumns.TabIndex = 3
        Me.txtColumns.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(113, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Columns :"
        '
        'txtRow
        '
        Me.txtRow.Location = New System.Drawing.Point(60, 23)
        Me.txtRow.Name = "txtRow"
        Me.txtRow.Size = New System.Drawing.Size(44, 20)
        Me.txtRow.TabIndex = 1
        Me.txtRow.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Rows :"
        '
        'frmMoveMatrix
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(848, 637)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmMoveMatrix"
        Me.Text = "frmMoveMatrix"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DataGridGetArray, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DataGridSetArray, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Vector.ResumeLayout(False)
        CType(Me.DataGridVector, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
