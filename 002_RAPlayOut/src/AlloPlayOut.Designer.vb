<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AlloPlayOut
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.AlloNoBox = New System.Windows.Forms.TextBox
        Me.AlloStateBox = New System.Windows.Forms.TextBox
        Me.AlloDrawBtn = New System.Windows.Forms.Button
        Me.AlloPayBtn = New System.Windows.Forms.Button
        Me.AlloPanel = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.AlloPayoffLabel = New System.Windows.Forms.Label
        Me.AlloCloseBtn = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(38, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 33)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Problem No."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(51, 257)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 33)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Random No."
        '
        'AlloNoBox
        '
        Me.AlloNoBox.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlloNoBox.Location = New System.Drawing.Point(44, 82)
        Me.AlloNoBox.Name = "AlloNoBox"
        Me.AlloNoBox.Size = New System.Drawing.Size(100, 41)
        Me.AlloNoBox.TabIndex = 2
        '
        'AlloStateBox
        '
        Me.AlloStateBox.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlloStateBox.Location = New System.Drawing.Point(57, 314)
        Me.AlloStateBox.Name = "AlloStateBox"
        Me.AlloStateBox.Size = New System.Drawing.Size(100, 41)
        Me.AlloStateBox.TabIndex = 3
        '
        'AlloDrawBtn
        '
        Me.AlloDrawBtn.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlloDrawBtn.Location = New System.Drawing.Point(44, 157)
        Me.AlloDrawBtn.Name = "AlloDrawBtn"
        Me.AlloDrawBtn.Size = New System.Drawing.Size(113, 44)
        Me.AlloDrawBtn.TabIndex = 4
        Me.AlloDrawBtn.Text = "Draw"
        Me.AlloDrawBtn.UseVisualStyleBackColor = True
        '
        'AlloPayBtn
        '
        Me.AlloPayBtn.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlloPayBtn.Location = New System.Drawing.Point(57, 386)
        Me.AlloPayBtn.Name = "AlloPayBtn"
        Me.AlloPayBtn.Size = New System.Drawing.Size(113, 44)
        Me.AlloPayBtn.TabIndex = 5
        Me.AlloPayBtn.Text = "Payoff"
        Me.AlloPayBtn.UseVisualStyleBackColor = True
        '
        'AlloPanel
        '
        Me.AlloPanel.Location = New System.Drawing.Point(422, 26)
        Me.AlloPanel.Name = "AlloPanel"
        Me.AlloPanel.Size = New System.Drawing.Size(371, 404)
        Me.AlloPanel.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(51, 465)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(222, 40)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Your payoff is"
        '
        'AlloPayoffLabel
        '
        Me.AlloPayoffLabel.AutoSize = True
        Me.AlloPayoffLabel.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlloPayoffLabel.Location = New System.Drawing.Point(51, 526)
        Me.AlloPayoffLabel.Name = "AlloPayoffLabel"
        Me.AlloPayoffLabel.Size = New System.Drawing.Size(224, 41)
        Me.AlloPayoffLabel.TabIndex = 8
        Me.AlloPayoffLabel.Text = "Payoff Label"
        '
        'AlloCloseBtn
        '
        Me.AlloCloseBtn.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlloCloseBtn.Location = New System.Drawing.Point(393, 526)
        Me.AlloCloseBtn.Name = "AlloCloseBtn"
        Me.AlloCloseBtn.Size = New System.Drawing.Size(113, 44)
        Me.AlloCloseBtn.TabIndex = 9
        Me.AlloCloseBtn.Text = "Close"
        Me.AlloCloseBtn.UseVisualStyleBackColor = True
        '
        'AlloPlayOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(835, 635)
        Me.ControlBox = False
        Me.Controls.Add(Me.AlloCloseBtn)
        Me.Controls.Add(Me.AlloPayoffLabel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.AlloPanel)
        Me.Controls.Add(Me.AlloPayBtn)
        Me.Controls.Add(Me.AlloDrawBtn)
        Me.Controls.Add(Me.AlloStateBox)
        Me.Controls.Add(Me.AlloNoBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AlloPlayOut"
        Me.Text = "PlayOut"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AlloNoBox As System.Windows.Forms.TextBox
    Friend WithEvents AlloStateBox As System.Windows.Forms.TextBox
    Friend WithEvents AlloDrawBtn As System.Windows.Forms.Button
    Friend WithEvents AlloPayBtn As System.Windows.Forms.Button
    Friend WithEvents AlloPanel As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AlloPayoffLabel As System.Windows.Forms.Label
    Friend WithEvents AlloCloseBtn As System.Windows.Forms.Button
End Class
