<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PriceList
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
        Me.PLLogTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PLTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PLProbLeft = New System.Windows.Forms.Label()
        Me.PLProbLeftTag = New System.Windows.Forms.Label()
        Me.PLCountdownTag = New System.Windows.Forms.Label()
        Me.PLCountdown = New System.Windows.Forms.Label()
        Me.PLNextSection = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'PLTimer
        '
        Me.PLTimer.Interval = 1000
        '
        'PLProbLeft
        '
        Me.PLProbLeft.AutoSize = True
        Me.PLProbLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLProbLeft.Location = New System.Drawing.Point(1153, 22)
        Me.PLProbLeft.Name = "PLProbLeft"
        Me.PLProbLeft.Size = New System.Drawing.Size(45, 25)
        Me.PLProbLeft.TabIndex = 8
        Me.PLProbLeft.Text = "1/N"
        '
        'PLProbLeftTag
        '
        Me.PLProbLeftTag.AutoSize = True
        Me.PLProbLeftTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLProbLeftTag.Location = New System.Drawing.Point(1008, 22)
        Me.PLProbLeftTag.Name = "PLProbLeftTag"
        Me.PLProbLeftTag.Size = New System.Drawing.Size(150, 25)
        Me.PLProbLeftTag.TabIndex = 7
        Me.PLProbLeftTag.Text = "Problems Left:"
        '
        'PLCountdownTag
        '
        Me.PLCountdownTag.AutoSize = True
        Me.PLCountdownTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLCountdownTag.Location = New System.Drawing.Point(21, 22)
        Me.PLCountdownTag.Name = "PLCountdownTag"
        Me.PLCountdownTag.Size = New System.Drawing.Size(153, 25)
        Me.PLCountdownTag.TabIndex = 6
        Me.PLCountdownTag.Text = "Thinking Time:"
        '
        'PLCountdown
        '
        Me.PLCountdown.AutoSize = True
        Me.PLCountdown.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLCountdown.Location = New System.Drawing.Point(219, 22)
        Me.PLCountdown.Name = "PLCountdown"
        Me.PLCountdown.Size = New System.Drawing.Size(24, 25)
        Me.PLCountdown.TabIndex = 5
        Me.PLCountdown.Text = "5"
        '
        'PLNextSection
        '
        Me.PLNextSection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PLNextSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLNextSection.Location = New System.Drawing.Point(631, 316)
        Me.PLNextSection.Name = "PLNextSection"
        Me.PLNextSection.Size = New System.Drawing.Size(193, 61)
        Me.PLNextSection.TabIndex = 73
        Me.PLNextSection.Text = "Next Part"
        Me.PLNextSection.UseVisualStyleBackColor = True
        '
        'PriceList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 692)
        Me.ControlBox = False
        Me.Controls.Add(Me.PLNextSection)
        Me.Controls.Add(Me.PLProbLeft)
        Me.Controls.Add(Me.PLProbLeftTag)
        Me.Controls.Add(Me.PLCountdownTag)
        Me.Controls.Add(Me.PLCountdown)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PriceList"
        Me.Text = "Lists"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PLLogTimer As System.Windows.Forms.Timer
    Friend WithEvents PLTimer As System.Windows.Forms.Timer
    Friend WithEvents PLProbLeft As System.Windows.Forms.Label
    Friend WithEvents PLProbLeftTag As System.Windows.Forms.Label
    Friend WithEvents PLCountdownTag As System.Windows.Forms.Label
    Friend WithEvents PLCountdown As System.Windows.Forms.Label
    Friend WithEvents PLNextSection As System.Windows.Forms.Button
End Class
