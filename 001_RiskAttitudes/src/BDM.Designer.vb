<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BDM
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
        Me.BDMConfirmBtn = New System.Windows.Forms.Button()
        Me.BDMStartBtn = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BDMPanelR = New System.Windows.Forms.Panel()
        Me.BDMLogTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BDMTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BDMProbLeft = New System.Windows.Forms.Label()
        Me.BDMProbLeftTag = New System.Windows.Forms.Label()
        Me.BDMSlider = New System.Windows.Forms.TrackBar()
        Me.BDMMinusLabel = New System.Windows.Forms.Label()
        Me.BDMPlusLabel = New System.Windows.Forms.Label()
        Me.BDMCountdownTag = New System.Windows.Forms.Label()
        Me.BDMCountdown = New System.Windows.Forms.Label()
        Me.BDMNextSection = New System.Windows.Forms.Button()
        CType(Me.BDMSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BDMConfirmBtn
        '
        Me.BDMConfirmBtn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BDMConfirmBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDMConfirmBtn.Location = New System.Drawing.Point(691, 622)
        Me.BDMConfirmBtn.Name = "BDMConfirmBtn"
        Me.BDMConfirmBtn.Size = New System.Drawing.Size(263, 93)
        Me.BDMConfirmBtn.TabIndex = 50
        Me.BDMConfirmBtn.Text = "Confirm"
        Me.BDMConfirmBtn.UseVisualStyleBackColor = True
        '
        'BDMStartBtn
        '
        Me.BDMStartBtn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BDMStartBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDMStartBtn.Location = New System.Drawing.Point(691, 621)
        Me.BDMStartBtn.Name = "BDMStartBtn"
        Me.BDMStartBtn.Size = New System.Drawing.Size(263, 93)
        Me.BDMStartBtn.TabIndex = 49
        Me.BDMStartBtn.Text = "Start"
        Me.BDMStartBtn.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1111, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 31)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "The Lottery"
        '
        'BDMPanelR
        '
        Me.BDMPanelR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BDMPanelR.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BDMPanelR.Location = New System.Drawing.Point(880, 116)
        Me.BDMPanelR.Name = "BDMPanelR"
        Me.BDMPanelR.Size = New System.Drawing.Size(650, 415)
        Me.BDMPanelR.TabIndex = 47
        '
        'BDMTimer
        '
        Me.BDMTimer.Interval = 1000
        '
        'BDMProbLeft
        '
        Me.BDMProbLeft.AutoSize = True
        Me.BDMProbLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDMProbLeft.Location = New System.Drawing.Point(1189, 35)
        Me.BDMProbLeft.Name = "BDMProbLeft"
        Me.BDMProbLeft.Size = New System.Drawing.Size(45, 25)
        Me.BDMProbLeft.TabIndex = 57
        Me.BDMProbLeft.Text = "0/N"
        '
        'BDMProbLeftTag
        '
        Me.BDMProbLeftTag.AutoSize = True
        Me.BDMProbLeftTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDMProbLeftTag.Location = New System.Drawing.Point(1020, 35)
        Me.BDMProbLeftTag.Name = "BDMProbLeftTag"
        Me.BDMProbLeftTag.Size = New System.Drawing.Size(150, 25)
        Me.BDMProbLeftTag.TabIndex = 56
        Me.BDMProbLeftTag.Text = "Problems Left:"
        '
        'BDMSlider
        '
        Me.BDMSlider.LargeChange = 10
        Me.BDMSlider.Location = New System.Drawing.Point(1101, 622)
        Me.BDMSlider.Maximum = 100
        Me.BDMSlider.Name = "BDMSlider"
        Me.BDMSlider.Size = New System.Drawing.Size(190, 45)
        Me.BDMSlider.TabIndex = 55
        '
        'BDMMinusLabel
        '
        Me.BDMMinusLabel.AutoSize = True
        Me.BDMMinusLabel.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDMMinusLabel.Location = New System.Drawing.Point(1043, 627)
        Me.BDMMinusLabel.Name = "BDMMinusLabel"
        Me.BDMMinusLabel.Size = New System.Drawing.Size(29, 40)
        Me.BDMMinusLabel.TabIndex = 54
        Me.BDMMinusLabel.Text = "-"
        '
        'BDMPlusLabel
        '
        Me.BDMPlusLabel.AutoSize = True
        Me.BDMPlusLabel.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDMPlusLabel.Location = New System.Drawing.Point(1330, 627)
        Me.BDMPlusLabel.Name = "BDMPlusLabel"
        Me.BDMPlusLabel.Size = New System.Drawing.Size(37, 40)
        Me.BDMPlusLabel.TabIndex = 53
        Me.BDMPlusLabel.Text = "+"
        '
        'BDMCountdownTag
        '
        Me.BDMCountdownTag.AutoSize = True
        Me.BDMCountdownTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDMCountdownTag.Location = New System.Drawing.Point(54, 35)
        Me.BDMCountdownTag.Name = "BDMCountdownTag"
        Me.BDMCountdownTag.Size = New System.Drawing.Size(153, 25)
        Me.BDMCountdownTag.TabIndex = 52
        Me.BDMCountdownTag.Text = "Thinking Time:"
        '
        'BDMCountdown
        '
        Me.BDMCountdown.AutoSize = True
        Me.BDMCountdown.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDMCountdown.Location = New System.Drawing.Point(268, 35)
        Me.BDMCountdown.Name = "BDMCountdown"
        Me.BDMCountdown.Size = New System.Drawing.Size(24, 25)
        Me.BDMCountdown.TabIndex = 51
        Me.BDMCountdown.Text = "5"
        '
        'BDMNextSection
        '
        Me.BDMNextSection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BDMNextSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDMNextSection.Location = New System.Drawing.Point(547, 316)
        Me.BDMNextSection.Name = "BDMNextSection"
        Me.BDMNextSection.Size = New System.Drawing.Size(277, 61)
        Me.BDMNextSection.TabIndex = 73
        Me.BDMNextSection.Text = "Next Part"
        Me.BDMNextSection.UseVisualStyleBackColor = True
        '
        'BDM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 692)
        Me.ControlBox = False
        Me.Controls.Add(Me.BDMNextSection)
        Me.Controls.Add(Me.BDMConfirmBtn)
        Me.Controls.Add(Me.BDMStartBtn)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BDMPanelR)
        Me.Controls.Add(Me.BDMProbLeft)
        Me.Controls.Add(Me.BDMProbLeftTag)
        Me.Controls.Add(Me.BDMSlider)
        Me.Controls.Add(Me.BDMMinusLabel)
        Me.Controls.Add(Me.BDMPlusLabel)
        Me.Controls.Add(Me.BDMCountdownTag)
        Me.Controls.Add(Me.BDMCountdown)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BDM"
        Me.Text = "Lottery Choices"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BDMSlider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BDMConfirmBtn As System.Windows.Forms.Button
    Friend WithEvents BDMStartBtn As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BDMPanelR As System.Windows.Forms.Panel
    Friend WithEvents BDMLogTimer As System.Windows.Forms.Timer
    Friend WithEvents BDMTimer As System.Windows.Forms.Timer
    Friend WithEvents BDMProbLeft As System.Windows.Forms.Label
    Friend WithEvents BDMProbLeftTag As System.Windows.Forms.Label
    Friend WithEvents BDMSlider As System.Windows.Forms.TrackBar
    Friend WithEvents BDMMinusLabel As System.Windows.Forms.Label
    Friend WithEvents BDMPlusLabel As System.Windows.Forms.Label
    Friend WithEvents BDMCountdownTag As System.Windows.Forms.Label
    Friend WithEvents BDMCountdown As System.Windows.Forms.Label
    Friend WithEvents BDMNextSection As System.Windows.Forms.Button
End Class
