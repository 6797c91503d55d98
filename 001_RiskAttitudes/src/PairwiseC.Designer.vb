<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PairwiseC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.RightCertaintyLabel = New System.Windows.Forms.Label()
        Me.PCProbLeft = New System.Windows.Forms.Label()
        Me.PCProbLeftTag = New System.Windows.Forms.Label()
        Me.PCCountdownTag = New System.Windows.Forms.Label()
        Me.PCCountdown = New System.Windows.Forms.Label()
        Me.PCTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PCLogTimer = New System.Windows.Forms.Timer(Me.components)
        Me.LeftCertaintyLabel = New System.Windows.Forms.Label()
        Me.ChoiceRight = New System.Windows.Forms.Button()
        Me.ChoiceLeft = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PCStartBtn = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PCPanelR = New System.Windows.Forms.Panel()
        Me.PCPanelL = New System.Windows.Forms.Panel()
        Me.PCNextSection = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'RightCertaintyLabel
        '
        Me.RightCertaintyLabel.AutoSize = True
        Me.RightCertaintyLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightCertaintyLabel.Location = New System.Drawing.Point(881, 563)
        Me.RightCertaintyLabel.Name = "RightCertaintyLabel"
        Me.RightCertaintyLabel.Size = New System.Drawing.Size(284, 25)
        Me.RightCertaintyLabel.TabIndex = 101
        Me.RightCertaintyLabel.Text = "You will receive £10 for sure"
        '
        'PCProbLeft
        '
        Me.PCProbLeft.AutoSize = True
        Me.PCProbLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCProbLeft.Location = New System.Drawing.Point(1016, 23)
        Me.PCProbLeft.Name = "PCProbLeft"
        Me.PCProbLeft.Size = New System.Drawing.Size(45, 25)
        Me.PCProbLeft.TabIndex = 99
        Me.PCProbLeft.Text = "0/N"
        '
        'PCProbLeftTag
        '
        Me.PCProbLeftTag.AutoSize = True
        Me.PCProbLeftTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCProbLeftTag.Location = New System.Drawing.Point(857, 23)
        Me.PCProbLeftTag.Name = "PCProbLeftTag"
        Me.PCProbLeftTag.Size = New System.Drawing.Size(150, 25)
        Me.PCProbLeftTag.TabIndex = 98
        Me.PCProbLeftTag.Text = "Problems Left:"
        '
        'PCCountdownTag
        '
        Me.PCCountdownTag.AutoSize = True
        Me.PCCountdownTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCCountdownTag.Location = New System.Drawing.Point(12, 23)
        Me.PCCountdownTag.Name = "PCCountdownTag"
        Me.PCCountdownTag.Size = New System.Drawing.Size(153, 25)
        Me.PCCountdownTag.TabIndex = 97
        Me.PCCountdownTag.Text = "Thinking Time:"
        '
        'PCCountdown
        '
        Me.PCCountdown.AutoSize = True
        Me.PCCountdown.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCCountdown.Location = New System.Drawing.Point(232, 23)
        Me.PCCountdown.Name = "PCCountdown"
        Me.PCCountdown.Size = New System.Drawing.Size(24, 25)
        Me.PCCountdown.TabIndex = 96
        Me.PCCountdown.Text = "5"
        '
        'PCTimer
        '
        Me.PCTimer.Interval = 1000
        '
        'PCLogTimer
        '
        '
        'LeftCertaintyLabel
        '
        Me.LeftCertaintyLabel.AutoSize = True
        Me.LeftCertaintyLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LeftCertaintyLabel.Location = New System.Drawing.Point(339, 563)
        Me.LeftCertaintyLabel.Name = "LeftCertaintyLabel"
        Me.LeftCertaintyLabel.Size = New System.Drawing.Size(284, 25)
        Me.LeftCertaintyLabel.TabIndex = 100
        Me.LeftCertaintyLabel.Text = "You will receive £10 for sure"
        '
        'ChoiceRight
        '
        Me.ChoiceRight.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ChoiceRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChoiceRight.Location = New System.Drawing.Point(1068, 622)
        Me.ChoiceRight.Name = "ChoiceRight"
        Me.ChoiceRight.Size = New System.Drawing.Size(114, 93)
        Me.ChoiceRight.TabIndex = 95
        Me.ChoiceRight.Text = "Right"
        Me.ChoiceRight.UseVisualStyleBackColor = True
        '
        'ChoiceLeft
        '
        Me.ChoiceLeft.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ChoiceLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChoiceLeft.Location = New System.Drawing.Point(679, 622)
        Me.ChoiceLeft.Name = "ChoiceLeft"
        Me.ChoiceLeft.Size = New System.Drawing.Size(114, 93)
        Me.ChoiceLeft.TabIndex = 94
        Me.ChoiceLeft.Text = "Left"
        Me.ChoiceLeft.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(1155, 686)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(298, 25)
        Me.Label13.TabIndex = 93
        Me.Label13.Text = "receive £10.0 with chance 0.1"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(1155, 645)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 25)
        Me.Label12.TabIndex = 92
        Me.Label12.Text = "or"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(1155, 604)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(298, 25)
        Me.Label10.TabIndex = 91
        Me.Label10.Text = "receive £10.0 with chance 0.1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(1155, 563)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(147, 25)
        Me.Label9.TabIndex = 90
        Me.Label9.Text = "You will either"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(91, 686)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(298, 25)
        Me.Label7.TabIndex = 89
        Me.Label7.Text = "receive £10.0 with chance 0.9"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(91, 645)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 25)
        Me.Label6.TabIndex = 88
        Me.Label6.Text = "or"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(91, 604)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(298, 25)
        Me.Label4.TabIndex = 87
        Me.Label4.Text = "receive £10.0 with chance 0.1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(91, 563)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(147, 25)
        Me.Label3.TabIndex = 86
        Me.Label3.Text = "You will either"
        '
        'PCStartBtn
        '
        Me.PCStartBtn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PCStartBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCStartBtn.Location = New System.Drawing.Point(799, 622)
        Me.PCStartBtn.Name = "PCStartBtn"
        Me.PCStartBtn.Size = New System.Drawing.Size(263, 93)
        Me.PCStartBtn.TabIndex = 85
        Me.PCStartBtn.Text = "Start"
        Me.PCStartBtn.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1154, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 31)
        Me.Label2.TabIndex = 84
        Me.Label2.Text = "Lottery 2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(338, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 31)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "Lottery 1"
        '
        'PCPanelR
        '
        Me.PCPanelR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PCPanelR.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PCPanelR.Location = New System.Drawing.Point(988, 114)
        Me.PCPanelR.Name = "PCPanelR"
        Me.PCPanelR.Size = New System.Drawing.Size(650, 415)
        Me.PCPanelR.TabIndex = 82
        '
        'PCPanelL
        '
        Me.PCPanelL.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PCPanelL.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PCPanelL.Location = New System.Drawing.Point(222, 114)
        Me.PCPanelL.Name = "PCPanelL"
        Me.PCPanelL.Size = New System.Drawing.Size(650, 415)
        Me.PCPanelL.TabIndex = 81
        '
        'PCNextSection
        '
        Me.PCNextSection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PCNextSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCNextSection.Location = New System.Drawing.Point(657, 542)
        Me.PCNextSection.Name = "PCNextSection"
        Me.PCNextSection.Size = New System.Drawing.Size(277, 61)
        Me.PCNextSection.TabIndex = 102
        Me.PCNextSection.Text = "Next Part"
        Me.PCNextSection.UseVisualStyleBackColor = True
        '
        'PairwiseC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 692)
        Me.ControlBox = False
        Me.Controls.Add(Me.PCNextSection)
        Me.Controls.Add(Me.RightCertaintyLabel)
        Me.Controls.Add(Me.PCProbLeft)
        Me.Controls.Add(Me.PCProbLeftTag)
        Me.Controls.Add(Me.PCCountdownTag)
        Me.Controls.Add(Me.PCCountdown)
        Me.Controls.Add(Me.LeftCertaintyLabel)
        Me.Controls.Add(Me.ChoiceRight)
        Me.Controls.Add(Me.ChoiceLeft)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PCStartBtn)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PCPanelR)
        Me.Controls.Add(Me.PCPanelL)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PairwiseC"
        Me.Text = "Pairwise Choices"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RightCertaintyLabel As System.Windows.Forms.Label
    Friend WithEvents PCProbLeft As System.Windows.Forms.Label
    Friend WithEvents PCProbLeftTag As System.Windows.Forms.Label
    Friend WithEvents PCCountdownTag As System.Windows.Forms.Label
    Friend WithEvents PCCountdown As System.Windows.Forms.Label
    Friend WithEvents PCTimer As System.Windows.Forms.Timer
    Friend WithEvents PCLogTimer As System.Windows.Forms.Timer
    Friend WithEvents LeftCertaintyLabel As System.Windows.Forms.Label
    Friend WithEvents ChoiceRight As System.Windows.Forms.Button
    Friend WithEvents ChoiceLeft As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PCStartBtn As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PCPanelR As System.Windows.Forms.Panel
    Friend WithEvents PCPanelL As System.Windows.Forms.Panel
    Friend WithEvents PCNextSection As System.Windows.Forms.Button
End Class
