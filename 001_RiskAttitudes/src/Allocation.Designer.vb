<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Allocation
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
        Me.MoneyAlloY = New System.Windows.Forms.Label()
        Me.MoneyAlloR = New System.Windows.Forms.Label()
        Me.AlloProbLeft = New System.Windows.Forms.Label()
        Me.AlloProbLeftTag = New System.Windows.Forms.Label()
        Me.AlloSlider = New System.Windows.Forms.TrackBar()
        Me.AlloExYTag = New System.Windows.Forms.Label()
        Me.AlloExXTag = New System.Windows.Forms.Label()
        Me.AlloCountdownTag = New System.Windows.Forms.Label()
        Me.AlloCountdown = New System.Windows.Forms.Label()
        Me.AllY = New System.Windows.Forms.Button()
        Me.AllR = New System.Windows.Forms.Button()
        Me.Equal = New System.Windows.Forms.Button()
        Me.AlloTimer = New System.Windows.Forms.Timer(Me.components)
        Me.AlloStartBtn = New System.Windows.Forms.Button()
        Me.AllocationConfirm = New System.Windows.Forms.Button()
        Me.EndowmentLabel = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TokenAlloY = New System.Windows.Forms.Label()
        Me.TokenAlloR = New System.Windows.Forms.Label()
        Me.AlloPanel = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.AlloLogTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AlloNextSection = New System.Windows.Forms.Button()
        CType(Me.AlloSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MoneyAlloY
        '
        Me.MoneyAlloY.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MoneyAlloY.AutoSize = True
        Me.MoneyAlloY.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoneyAlloY.Location = New System.Drawing.Point(53, 481)
        Me.MoneyAlloY.Name = "MoneyAlloY"
        Me.MoneyAlloY.Size = New System.Drawing.Size(96, 31)
        Me.MoneyAlloY.TabIndex = 71
        Me.MoneyAlloY.Text = "That is"
        '
        'MoneyAlloR
        '
        Me.MoneyAlloR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MoneyAlloR.AutoSize = True
        Me.MoneyAlloR.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoneyAlloR.Location = New System.Drawing.Point(40, 304)
        Me.MoneyAlloR.Name = "MoneyAlloR"
        Me.MoneyAlloR.Size = New System.Drawing.Size(96, 31)
        Me.MoneyAlloR.TabIndex = 70
        Me.MoneyAlloR.Text = "That is"
        '
        'AlloProbLeft
        '
        Me.AlloProbLeft.AutoSize = True
        Me.AlloProbLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlloProbLeft.Location = New System.Drawing.Point(1187, 31)
        Me.AlloProbLeft.Name = "AlloProbLeft"
        Me.AlloProbLeft.Size = New System.Drawing.Size(45, 25)
        Me.AlloProbLeft.TabIndex = 69
        Me.AlloProbLeft.Text = "0/N"
        '
        'AlloProbLeftTag
        '
        Me.AlloProbLeftTag.AutoSize = True
        Me.AlloProbLeftTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlloProbLeftTag.Location = New System.Drawing.Point(1018, 31)
        Me.AlloProbLeftTag.Name = "AlloProbLeftTag"
        Me.AlloProbLeftTag.Size = New System.Drawing.Size(150, 25)
        Me.AlloProbLeftTag.TabIndex = 68
        Me.AlloProbLeftTag.Text = "Problems Left:"
        '
        'AlloSlider
        '
        Me.AlloSlider.LargeChange = 10
        Me.AlloSlider.Location = New System.Drawing.Point(156, 589)
        Me.AlloSlider.Maximum = 100
        Me.AlloSlider.Name = "AlloSlider"
        Me.AlloSlider.Size = New System.Drawing.Size(295, 45)
        Me.AlloSlider.TabIndex = 67
        '
        'AlloExYTag
        '
        Me.AlloExYTag.AutoSize = True
        Me.AlloExYTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlloExYTag.Location = New System.Drawing.Point(41, 115)
        Me.AlloExYTag.Name = "AlloExYTag"
        Me.AlloExYTag.Size = New System.Drawing.Size(287, 29)
        Me.AlloExYTag.TabIndex = 66
        Me.AlloExYTag.Text = "Exchange Rate of Yellow:"
        '
        'AlloExXTag
        '
        Me.AlloExXTag.AutoSize = True
        Me.AlloExXTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlloExXTag.Location = New System.Drawing.Point(41, 72)
        Me.AlloExXTag.Name = "AlloExXTag"
        Me.AlloExXTag.Size = New System.Drawing.Size(258, 29)
        Me.AlloExXTag.TabIndex = 65
        Me.AlloExXTag.Text = "Exchange Rate of Red:"
        '
        'AlloCountdownTag
        '
        Me.AlloCountdownTag.AutoSize = True
        Me.AlloCountdownTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlloCountdownTag.Location = New System.Drawing.Point(41, 28)
        Me.AlloCountdownTag.Name = "AlloCountdownTag"
        Me.AlloCountdownTag.Size = New System.Drawing.Size(174, 29)
        Me.AlloCountdownTag.TabIndex = 64
        Me.AlloCountdownTag.Text = "Thinking Time:"
        '
        'AlloCountdown
        '
        Me.AlloCountdown.AutoSize = True
        Me.AlloCountdown.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlloCountdown.Location = New System.Drawing.Point(256, 28)
        Me.AlloCountdown.Name = "AlloCountdown"
        Me.AlloCountdown.Size = New System.Drawing.Size(26, 29)
        Me.AlloCountdown.TabIndex = 63
        Me.AlloCountdown.Text = "5"
        '
        'AllY
        '
        Me.AllY.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllY.Location = New System.Drawing.Point(296, 696)
        Me.AllY.Name = "AllY"
        Me.AllY.Size = New System.Drawing.Size(100, 46)
        Me.AllY.TabIndex = 62
        Me.AllY.Text = "All Yellow"
        Me.AllY.UseVisualStyleBackColor = True
        '
        'AllR
        '
        Me.AllR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllR.Location = New System.Drawing.Point(171, 696)
        Me.AllR.Name = "AllR"
        Me.AllR.Size = New System.Drawing.Size(100, 46)
        Me.AllR.TabIndex = 61
        Me.AllR.Text = "All Red"
        Me.AllR.UseVisualStyleBackColor = True
        '
        'Equal
        '
        Me.Equal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Equal.Location = New System.Drawing.Point(46, 696)
        Me.Equal.Name = "Equal"
        Me.Equal.Size = New System.Drawing.Size(100, 46)
        Me.Equal.TabIndex = 60
        Me.Equal.Text = "Equal"
        Me.Equal.UseVisualStyleBackColor = True
        '
        'AlloTimer
        '
        Me.AlloTimer.Interval = 1000
        '
        'AlloStartBtn
        '
        Me.AlloStartBtn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.AlloStartBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlloStartBtn.Location = New System.Drawing.Point(443, 223)
        Me.AlloStartBtn.Name = "AlloStartBtn"
        Me.AlloStartBtn.Size = New System.Drawing.Size(263, 93)
        Me.AlloStartBtn.TabIndex = 59
        Me.AlloStartBtn.Text = "Start"
        Me.AlloStartBtn.UseVisualStyleBackColor = True
        '
        'AllocationConfirm
        '
        Me.AllocationConfirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllocationConfirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllocationConfirm.Location = New System.Drawing.Point(935, 648)
        Me.AllocationConfirm.Name = "AllocationConfirm"
        Me.AllocationConfirm.Size = New System.Drawing.Size(277, 61)
        Me.AllocationConfirm.TabIndex = 58
        Me.AllocationConfirm.Text = "Confirm"
        Me.AllocationConfirm.UseVisualStyleBackColor = True
        '
        'EndowmentLabel
        '
        Me.EndowmentLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.EndowmentLabel.AutoSize = True
        Me.EndowmentLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndowmentLabel.Location = New System.Drawing.Point(255, 153)
        Me.EndowmentLabel.Name = "EndowmentLabel"
        Me.EndowmentLabel.Size = New System.Drawing.Size(52, 29)
        Me.EndowmentLabel.TabIndex = 57
        Me.EndowmentLabel.Text = "£10"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(40, 153)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(147, 29)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "Endowment:"
        '
        'TokenAlloY
        '
        Me.TokenAlloY.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TokenAlloY.AutoSize = True
        Me.TokenAlloY.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TokenAlloY.Location = New System.Drawing.Point(40, 410)
        Me.TokenAlloY.Name = "TokenAlloY"
        Me.TokenAlloY.Size = New System.Drawing.Size(244, 31)
        Me.TokenAlloY.TabIndex = 55
        Me.TokenAlloY.Text = "You have allocated"
        '
        'TokenAlloR
        '
        Me.TokenAlloR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TokenAlloR.AutoSize = True
        Me.TokenAlloR.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TokenAlloR.Location = New System.Drawing.Point(34, 236)
        Me.TokenAlloR.Name = "TokenAlloR"
        Me.TokenAlloR.Size = New System.Drawing.Size(244, 31)
        Me.TokenAlloR.TabIndex = 54
        Me.TokenAlloR.Text = "You have allocated"
        '
        'AlloPanel
        '
        Me.AlloPanel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.AlloPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.AlloPanel.Location = New System.Drawing.Point(694, 91)
        Me.AlloPanel.Name = "AlloPanel"
        Me.AlloPanel.Size = New System.Drawing.Size(759, 486)
        Me.AlloPanel.TabIndex = 53
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(517, 589)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 31)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Yellow"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(34, 589)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 31)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Red"
        '
        'AlloNextSection
        '
        Me.AlloNextSection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AlloNextSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlloNextSection.Location = New System.Drawing.Point(581, 660)
        Me.AlloNextSection.Name = "AlloNextSection"
        Me.AlloNextSection.Size = New System.Drawing.Size(277, 61)
        Me.AlloNextSection.TabIndex = 72
        Me.AlloNextSection.Text = "Next Part"
        Me.AlloNextSection.UseVisualStyleBackColor = True
        '
        'Allocation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 692)
        Me.ControlBox = False
        Me.Controls.Add(Me.AlloNextSection)
        Me.Controls.Add(Me.MoneyAlloY)
        Me.Controls.Add(Me.MoneyAlloR)
        Me.Controls.Add(Me.AlloProbLeft)
        Me.Controls.Add(Me.AlloProbLeftTag)
        Me.Controls.Add(Me.AlloSlider)
        Me.Controls.Add(Me.AlloExYTag)
        Me.Controls.Add(Me.AlloExXTag)
        Me.Controls.Add(Me.AlloCountdownTag)
        Me.Controls.Add(Me.AlloCountdown)
        Me.Controls.Add(Me.AllY)
        Me.Controls.Add(Me.AllR)
        Me.Controls.Add(Me.Equal)
        Me.Controls.Add(Me.AlloStartBtn)
        Me.Controls.Add(Me.AllocationConfirm)
        Me.Controls.Add(Me.EndowmentLabel)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TokenAlloY)
        Me.Controls.Add(Me.TokenAlloR)
        Me.Controls.Add(Me.AlloPanel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Allocation"
        Me.Text = "Allocations"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.AlloSlider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MoneyAlloY As System.Windows.Forms.Label
    Friend WithEvents MoneyAlloR As System.Windows.Forms.Label
    Friend WithEvents AlloProbLeft As System.Windows.Forms.Label
    Friend WithEvents AlloProbLeftTag As System.Windows.Forms.Label
    Friend WithEvents AlloSlider As System.Windows.Forms.TrackBar
    Friend WithEvents AlloExYTag As System.Windows.Forms.Label
    Friend WithEvents AlloExXTag As System.Windows.Forms.Label
    Friend WithEvents AlloCountdownTag As System.Windows.Forms.Label
    Friend WithEvents AlloCountdown As System.Windows.Forms.Label
    Friend WithEvents AllY As System.Windows.Forms.Button
    Friend WithEvents AllR As System.Windows.Forms.Button
    Friend WithEvents Equal As System.Windows.Forms.Button
    Friend WithEvents AlloTimer As System.Windows.Forms.Timer
    Friend WithEvents AlloStartBtn As System.Windows.Forms.Button
    Friend WithEvents AllocationConfirm As System.Windows.Forms.Button
    Friend WithEvents EndowmentLabel As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TokenAlloY As System.Windows.Forms.Label
    Friend WithEvents TokenAlloR As System.Windows.Forms.Label
    Friend WithEvents AlloPanel As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AlloLogTimer As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AlloNextSection As System.Windows.Forms.Button
End Class
