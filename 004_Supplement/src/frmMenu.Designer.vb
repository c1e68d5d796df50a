<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents GroupApplications As System.Windows.Forms.GroupBox
    Friend WithEvents lblDifAmongPopulations As System.Windows.Forms.Label
    Friend WithEvents lblMergeOfFiles As System.Windows.Forms.Label
    Friend WithEvents cmdDifAmongPopulations As System.Windows.Forms.Button
    Friend WithEvents cmdMergeOfFiles As System.Windows.Forms.Button
    Friend WithEvents cmdDescriptiveAnalysis As System.Windows.Forms.Button
    Friend WithEvents lblDescriptiveAnalysis As System.Windows.Forms.Label
    Friend WithEvents cmdADO As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdDiversityAndDistance As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdObdefenMartinov As System.Windows.Forms.Button
    Friend WithEvents cmdNormalizationMatrix As System.Windows.Forms.Button

	'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
	'Può essere modificata in Progettazione Windows Form.  
	'Non modificarla nell'editor del codice.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.GroupApplications = New System.Windows.Forms.GroupBox()
        Me.cmdNormalizationMatrix = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdObdefenMartinov = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdDiversityAndDistance = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdADO = New System.Windows.Forms.Button()
        Me.cmdDescriptiveAnalysis = New System.Windows.Forms.Button()
        Me.lblDescriptiveAnalysis = New System.Windows.Forms.Label()
        Me.cmdMergeOfFiles = New System.Windows.Forms.Button()
        Me.lblMergeOfFiles = New System.Windows.Forms.Label()
        Me.cmdDifAmongPopulations = New System.Windows.Forms.Button()
        Me.lblDifAmongPopulations = New System.Windows.Forms.Label()
        Me.GroupApplications.SuspendLayout()
        Me.SuspendLayout()
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(720, 333)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'GroupApplications
        '
        Me.GroupApplications.Controls.Add(Me.cmdNormalizationMatrix)
        Me.GroupApplications.Controls.Add(Me.Label3)
        Me.GroupApplications.Controls.Add(Me.cmdObdefenMartinov)
        Me.GroupApplications.Controls.Add(Me.Label2)
        Me.GroupApplications.Controls.Add(Me.cmdDiversityAndDistance)
        Me.GroupApplications.Controls.Add(Me.Label1)
        Me.GroupApplications.Controls.Add(Me.cmdADO)
        Me.GroupApplications.Controls.Add(Me.cmdDescriptiveAnalysis)
        Me.GroupApplications.Controls.Add(Me.lblDescriptiveAnalysis)
        Me.GroupApplications.Controls.Add(Me.cmdMergeOfFiles)
        Me.GroupApplications.Controls.Add(Me.lblMergeOfFiles)
        Me.GroupApplications.Controls.Add(Me.cmdDifAmongPopulations)
        Me.GroupApplications.Controls.Add(Me.lblDifAmongPopulations)
        Me.GroupApplications.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.GroupApplications.Location = New System.Drawing.Point(14, 16)
        Me.GroupApplications.Name = "GroupApplications"
        Me.GroupApplications.Size = New System.Drawing.Size(698, 296)
        Me.GroupApplications.TabIndex = 24
        Me.GroupApplications.TabStop = False
        Me.GroupApplications.Text = "M310500"
        '
        'cmdNormalizationMatrix
        '
        Me.cmdNormalizationMatrix.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdNormalizationMatrix.Location = New System.Drawing.Point(608, 240)
        Me.cmdNormalizationMatrix.Name = "cmdNormalizationMatrix"
        Me.cmdNormalizationMatrix.Size = New System.Drawing.Size(56, 48)
        Me.cmdNormalizationMatrix.TabIndex = 34
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.Location = New System.Drawing.Point(592, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 48)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Obdefen-Martinov"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdObdefenMartinov
        '
        Me.cmdObdefenMartinov.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdObdefenMartinov.Location = New System.Drawing.Point(608, 128)
        Me.cmdObdefenMartinov.Name = "cmdObdefenMartinov"
        Me.cmdObdefenMartinov.Size = New System.Drawing.Size(56, 48)
        Me.cmdObdefenMartinov.TabIndex = 32
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label2.Location = New System.Drawing.Point(512, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 48)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Diversity And Distance"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdDiversityAndDistance
        '
        Me.cmdDiversityAndDistance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdDiversityAndDistance.Location = New System.Drawing.Point(524, 129)
        Me.cmdDiversityAndDistance.Name = "cmdDiversityAndDistance"
        Me.cmdDiversityAndDistance.Size = New System.Drawing.Size(56, 48)
        Me.cmdDiversityAndDistance.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.Location = New System.Drawing.Point(424, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 48)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Combined Dissimilarity "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdADO
        '
        Me.cmdADO.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdADO.Location = New System.Drawing.Point(432, 121)
        Me.cmdADO.Name = "cmdADO"
        Me.cmdADO.Size = New System.Drawing.Size(72, 63)
        Me.cmdADO.TabIndex = 28
        '
        'cmdDescriptiveAnalysis
        '
        Me.cmdDescriptiveAnalysis.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdDescriptiveAnalysis.Location = New System.Drawing.Point(320, 112)
        Me.cmdDescriptiveAnalysis.Name = "cmdDescriptiveAnalysis"
        Me.cmdDescriptiveAnalysis.Size = New System.Drawing.Size(85, 85)
        Me.cmdDescriptiveAnalysis.TabIndex = 26
        '
        'lblDescriptiveAnalysis
        '
        Me.lblDescriptiveAnalysis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDescriptiveAnalysis.Location = New System.Drawing.Point(321, 64)
        Me.lblDescriptiveAnalysis.Name = "lblDescriptiveAnalysis"
        Me.lblDescriptiveAnalysis.Size = New System.Drawing.Size(81, 48)
        Me.lblDescriptiveAnalysis.TabIndex = 27
        Me.lblDescriptiveAnalysis.Text = "Metabolite data"
        Me.lblDescriptiveAnalysis.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdMergeOfFiles
        '
        Me.cmdMergeOfFiles.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdMergeOfFiles.Location = New System.Drawing.Point(182, 103)
        Me.cmdMergeOfFiles.Name = "cmdMergeOfFiles"
        Me.cmdMergeOfFiles.Size = New System.Drawing.Size(105, 105)
        Me.cmdMergeOfFiles.TabIndex = 24
        '
        'lblMergeOfFiles
        '
        Me.lblMergeOfFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMergeOfFiles.Location = New System.Drawing.Point(182, 50)
        Me.lblMergeOfFiles.Name = "lblMergeOfFiles"
        Me.lblMergeOfFiles.Size = New System.Drawing.Size(113, 56)
        Me.lblMergeOfFiles.TabIndex = 25
        Me.lblMergeOfFiles.Text = "M310520 - Differentiation"
        Me.lblMergeOfFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdDifAmongPopulations
        '
        Me.cmdDifAmongPopulations.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdDifAmongPopulations.Location = New System.Drawing.Point(17, 93)
        Me.cmdDifAmongPopulations.Name = "cmdDifAmongPopulations"
        Me.cmdDifAmongPopulations.Size = New System.Drawing.Size(125, 125)
        Me.cmdDifAmongPopulations.TabIndex = 14
        '
        'lblDifAmongPopulations
        '
        Me.lblDifAmongPopulations.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDifAmongPopulations.Location = New System.Drawing.Point(22, 30)
        Me.lblDifAmongPopulations.Name = "lblDifAmongPopulations"
        Me.lblDifAmongPopulations.Size = New System.Drawing.Size(114, 58)
        Me.lblDifAmongPopulations.TabIndex = 16
        Me.lblDifAmongPopulations.Text = "M310500 - Diversity with New distances"
        Me.lblDifAmongPopulations.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMenu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(720, 344)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupApplications)
        Me.Controls.Add(Me.Splitter1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMenu"
        Me.GroupApplications.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
