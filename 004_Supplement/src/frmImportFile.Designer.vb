Option Explicit On 

Partial Public Class frmImportFile
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboRowDelimiter As System.Windows.Forms.ComboBox
    Friend WithEvents cboColumnDelmiter As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroTextFile As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents chcFirstRow As System.Windows.Forms.CheckBox
    Friend WithEvents NupSkipRows As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chcFirstColumn As System.Windows.Forms.CheckBox
    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmImportFile))
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroTextFile = New System.Windows.Forms.GroupBox()
        Me.txtOther = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NupSkipRows = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chcFirstRow = New System.Windows.Forms.CheckBox()
        Me.cboColumnDelmiter = New System.Windows.Forms.ComboBox()
        Me.cboRowDelimiter = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chcFirstColumn = New System.Windows.Forms.CheckBox()
        Me.GroTextFile.SuspendLayout()
        CType(Me.NupSkipRows, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(16, 202)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(80, 32)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "Ok"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(314, 203)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 32)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 24)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "File Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenFileDialog1
        '
        '
        'GroTextFile
        '
        Me.GroTextFile.Controls.Add(Me.Label1)
        Me.GroTextFile.Controls.Add(Me.chcFirstColumn)
        Me.GroTextFile.Controls.Add(Me.txtOther)
        Me.GroTextFile.Controls.Add(Me.Label7)
        Me.GroTextFile.Controls.Add(Me.Label6)
        Me.GroTextFile.Controls.Add(Me.NupSkipRows)
        Me.GroTextFile.Controls.Add(Me.Label5)
        Me.GroTextFile.Controls.Add(Me.chcFirstRow)
        Me.GroTextFile.Controls.Add(Me.cboColumnDelmiter)
        Me.GroTextFile.Controls.Add(Me.cboRowDelimiter)
        Me.GroTextFile.Controls.Add(Me.Label4)
        Me.GroTextFile.Controls.Add(Me.Label3)
        Me.GroTextFile.Location = New System.Drawing.Point(8, 80)
        Me.GroTextFile.Name = "GroTextFile"
        Me.GroTextFile.Size = New System.Drawing.Size(392, 112)
        Me.GroTextFile.TabIndex = 7
        Me.GroTextFile.TabStop = False
        '
        'txtOther
        '
        Me.txtOther.Enabled = False
        Me.txtOther.Location = New System.Drawing.Point(112, 80)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(80, 20)
        Me.txtOther.TabIndex = 9
        Me.txtOther.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Other"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(213, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Skip rows:"
        '
        'NupSkipRows
        '
        Me.NupSkipRows.Location = New System.Drawing.Point(310, 75)
        Me.NupSkipRows.Name = "NupSkipRows"
        Me.NupSkipRows.Size = New System.Drawing.Size(56, 20)
        Me.NupSkipRows.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(239, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(145, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "First row as name columns"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chcFirstRow
        '
        Me.chcFirstRow.Location = New System.Drawing.Point(212, 22)
        Me.chcFirstRow.Name = "chcFirstRow"
        Me.chcFirstRow.Size = New System.Drawing.Size(16, 16)
        Me.chcFirstRow.TabIndex = 4
        Me.chcFirstRow.Text = "CheckBox1"
        '
        'cboColumnDelmiter
        '
        Me.cboColumnDelmiter.Location = New System.Drawing.Point(112, 49)
        Me.cboColumnDelmiter.Name = "cboColumnDelmiter"
        Me.cboColumnDelmiter.Size = New System.Drawing.Size(80, 21)
        Me.cboColumnDelmiter.TabIndex = 3
        '
        'cboRowDelimiter
        '
        Me.cboRowDelimiter.Location = New System.Drawing.Point(111, 21)
        Me.cboRowDelimiter.Name = "cboRowDelimiter"
        Me.cboRowDelimiter.Size = New System.Drawing.Size(81, 21)
        Me.cboRowDelimiter.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 14)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Column delimiter:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 24)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Row delimiter:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(321, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(72, 56)
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(239, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "First column as name row"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chcFirstColumn
        '
        Me.chcFirstColumn.Location = New System.Drawing.Point(212, 48)
        Me.chcFirstColumn.Name = "chcFirstColumn"
        Me.chcFirstColumn.Size = New System.Drawing.Size(16, 16)
        Me.chcFirstColumn.TabIndex = 10
        Me.chcFirstColumn.Text = "CheckBox1"
        '
        'frmImportFile
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(408, 248)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroTextFile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmImportFile"
        Me.Text = "frmImportFile"
        Me.GroTextFile.ResumeLayout(False)
        CType(Me.NupSkipRows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
