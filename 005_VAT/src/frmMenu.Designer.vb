<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenu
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
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents cmdDataEntry As System.Windows.Forms.Button
    Friend WithEvents cmdDescriptiveAnalysis As System.Windows.Forms.Button
    Friend WithEvents RdoResistanceData As System.Windows.Forms.RadioButton
    Friend WithEvents RdoVirulenceData As System.Windows.Forms.RadioButton
    Friend WithEvents GroupTypeOfData As System.Windows.Forms.GroupBox
    Friend WithEvents GroupApplications As System.Windows.Forms.GroupBox
    Friend WithEvents lblDataEntry As System.Windows.Forms.Label
    Friend WithEvents lblDescriptiveAnalysis As System.Windows.Forms.Label
    Friend WithEvents lblDiversityAnalysis As System.Windows.Forms.Label
    Friend WithEvents lblSupplement As System.Windows.Forms.Label
    Friend WithEvents cmdSupplement As System.Windows.Forms.Button
    Friend WithEvents cmdDiversityAnalysis As System.Windows.Forms.Button
    Friend WithEvents cmdDataTransformation As System.Windows.Forms.Button
    Friend WithEvents lblDataTransformation As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.GroupApplications = New System.Windows.Forms.GroupBox()
        Me.cmdDataTransformation = New System.Windows.Forms.Button()
        Me.lblDataTransformation = New System.Windows.Forms.Label()
        Me.lblSupplement = New System.Windows.Forms.Label()
        Me.cmdSupplement = New System.Windows.Forms.Button()
        Me.cmdDataEntry = New System.Windows.Forms.Button()
        Me.lblDataEntry = New System.Windows.Forms.Label()
        Me.cmdDescriptiveAnalysis = New System.Windows.Forms.Button()
        Me.cmdDiversityAnalysis = New System.Windows.Forms.Button()
        Me.lblDiversityAnalysis = New System.Windows.Forms.Label()
        Me.lblDescriptiveAnalysis = New System.Windows.Forms.Label()
        Me.GroupTypeOfData = New System.Windows.Forms.GroupBox()
        Me.RdoResistanceData = New System.Windows.Forms.RadioButton()
        Me.RdoVirulenceData = New System.Windows.Forms.RadioButton()
        Me.GroupApplications.SuspendLayout()
        Me.GroupTypeOfData.SuspendLayout()
        Me.SuspendLayout()
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(783, 333)
        Me.Splitter1.TabIndex = 0
        Me.Splitter1.TabStop = False
        '
        'GroupApplications
        '
        Me.GroupApplications.Controls.Add(Me.cmdDataTransformation)
        Me.GroupApplications.Controls.Add(Me.lblDataTransformation)
        Me.GroupApplications.Controls.Add(Me.lblSupplement)
        Me.GroupApplications.Controls.Add(Me.cmdSupplement)
        Me.GroupApplications.Controls.Add(Me.cmdDataEntry)
        Me.GroupApplications.Controls.Add(Me.lblDataEntry)
        Me.GroupApplications.Controls.Add(Me.cmdDescriptiveAnalysis)
        Me.GroupApplications.Controls.Add(Me.cmdDiversityAnalysis)
        Me.GroupApplications.Controls.Add(Me.lblDiversityAnalysis)
        Me.GroupApplications.Controls.Add(Me.lblDescriptiveAnalysis)
        Me.GroupApplications.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.GroupApplications.Location = New System.Drawing.Point(12, 80)
        Me.GroupApplications.Name = "GroupApplications"
        Me.GroupApplications.Size = New System.Drawing.Size(616, 240)
        Me.GroupApplications.TabIndex = 22
        Me.GroupApplications.TabStop = False
        Me.GroupApplications.Text = "Applications"
        '
        'cmdDataTransformation
        '
        Me.cmdDataTransformation.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdDataTransformation.Location = New System.Drawing.Point(182, 93)
        Me.cmdDataTransformation.Name = "cmdDataTransformation"
        Me.cmdDataTransformation.Size = New System.Drawing.Size(105, 105)
        Me.cmdDataTransformation.TabIndex = 24
        Me.cmdDataTransformation.UseVisualStyleBackColor = False
        '
        'lblDataTransformation
        '
        Me.lblDataTransformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDataTransformation.Location = New System.Drawing.Point(182, 40)
        Me.lblDataTransformation.Name = "lblDataTransformation"
        Me.lblDataTransformation.Size = New System.Drawing.Size(113, 56)
        Me.lblDataTransformation.TabIndex = 25
        Me.lblDataTransformation.Text = " Data Transformation"
        Me.lblDataTransformation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSupplement
        '
        Me.lblSupplement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSupplement.Location = New System.Drawing.Point(512, 76)
        Me.lblSupplement.Name = "lblSupplement"
        Me.lblSupplement.Size = New System.Drawing.Size(96, 36)
        Me.lblSupplement.TabIndex = 23
        Me.lblSupplement.Text = "Supplement"
        Me.lblSupplement.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSupplement
        '
        Me.cmdSupplement.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdSupplement.Location = New System.Drawing.Point(538, 120)
        Me.cmdSupplement.Name = "cmdSupplement"
        Me.cmdSupplement.Size = New System.Drawing.Size(50, 50)
        Me.cmdSupplement.TabIndex = 22
        Me.cmdSupplement.UseVisualStyleBackColor = False
        '
        'cmdDataEntry
        '
        Me.cmdDataEntry.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdDataEntry.Location = New System.Drawing.Point(17, 83)
        Me.cmdDataEntry.Name = "cmdDataEntry"
        Me.cmdDataEntry.Size = New System.Drawing.Size(125, 125)
        Me.cmdDataEntry.TabIndex = 14
        Me.cmdDataEntry.UseVisualStyleBackColor = False
        '
        'lblDataEntry
        '
        Me.lblDataEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDataEntry.Location = New System.Drawing.Point(22, 47)
        Me.lblDataEntry.Name = "lblDataEntry"
        Me.lblDataEntry.Size = New System.Drawing.Size(105, 27)
        Me.lblDataEntry.TabIndex = 16
        Me.lblDataEntry.Text = "Data Entry"
        Me.lblDataEntry.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdDescriptiveAnalysis
        '
        Me.cmdDescriptiveAnalysis.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdDescriptiveAnalysis.Location = New System.Drawing.Point(325, 103)
        Me.cmdDescriptiveAnalysis.Name = "cmdDescriptiveAnalysis"
        Me.cmdDescriptiveAnalysis.Size = New System.Drawing.Size(85, 85)
        Me.cmdDescriptiveAnalysis.TabIndex = 15
        Me.cmdDescriptiveAnalysis.UseVisualStyleBackColor = False
        '
        'cmdDiversityAnalysis
        '
        Me.cmdDiversityAnalysis.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdDiversityAnalysis.Location = New System.Drawing.Point(442, 113)
        Me.cmdDiversityAnalysis.Name = "cmdDiversityAnalysis"
        Me.cmdDiversityAnalysis.Size = New System.Drawing.Size(65, 65)
        Me.cmdDiversityAnalysis.TabIndex = 18
        Me.cmdDiversityAnalysis.UseVisualStyleBackColor = False
        '
        'lblDiversityAnalysis
        '
        Me.lblDiversityAnalysis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDiversityAnalysis.Location = New System.Drawing.Point(431, 62)
        Me.lblDiversityAnalysis.Name = "lblDiversityAnalysis"
        Me.lblDiversityAnalysis.Size = New System.Drawing.Size(81, 50)
        Me.lblDiversityAnalysis.TabIndex = 19
        Me.lblDiversityAnalysis.Text = "Diversity analysis"
        Me.lblDiversityAnalysis.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDescriptiveAnalysis
        '
        Me.lblDescriptiveAnalysis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDescriptiveAnalysis.Location = New System.Drawing.Point(327, 56)
        Me.lblDescriptiveAnalysis.Name = "lblDescriptiveAnalysis"
        Me.lblDescriptiveAnalysis.Size = New System.Drawing.Size(81, 48)
        Me.lblDescriptiveAnalysis.TabIndex = 17
        Me.lblDescriptiveAnalysis.Text = "Descriptive analysis"
        Me.lblDescriptiveAnalysis.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupTypeOfData
        '
        Me.GroupTypeOfData.Controls.Add(Me.RdoResistanceData)
        Me.GroupTypeOfData.Controls.Add(Me.RdoVirulenceData)
        Me.GroupTypeOfData.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.GroupTypeOfData.Location = New System.Drawing.Point(12, 18)
        Me.GroupTypeOfData.Name = "GroupTypeOfData"
        Me.GroupTypeOfData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupTypeOfData.Size = New System.Drawing.Size(616, 62)
        Me.GroupTypeOfData.TabIndex = 21
        Me.GroupTypeOfData.TabStop = False
        Me.GroupTypeOfData.Text = "Type of data"
        '
        'RdoResistanceData
        '
        Me.RdoResistanceData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RdoResistanceData.Location = New System.Drawing.Point(359, 27)
        Me.RdoResistanceData.Name = "RdoResistanceData"
        Me.RdoResistanceData.Size = New System.Drawing.Size(176, 16)
        Me.RdoResistanceData.TabIndex = 1
        Me.RdoResistanceData.Text = "Resistance data"
        '
        'RdoVirulenceData
        '
        Me.RdoVirulenceData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RdoVirulenceData.Location = New System.Drawing.Point(119, 27)
        Me.RdoVirulenceData.Name = "RdoVirulenceData"
        Me.RdoVirulenceData.Size = New System.Drawing.Size(176, 16)
        Me.RdoVirulenceData.TabIndex = 0
        Me.RdoVirulenceData.Text = "Virulence data"
        '
        'frmMenu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(783, 399)
        Me.Controls.Add(Me.GroupApplications)
        Me.Controls.Add(Me.GroupTypeOfData)
        Me.Controls.Add(Me.Splitter1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMenu"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmWizard"
        Me.GroupApplications.ResumeLayout(False)
        Me.GroupTypeOfData.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
