<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BDMPlayOut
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
        Me.BDMCloseBtn = New System.Windows.Forms.Button()
        Me.BDMPayoffLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BDMPanel = New System.Windows.Forms.Panel()
        Me.BDMPayBtn = New System.Windows.Forms.Button()
        Me.BDMDrawBtn = New System.Windows.Forms.Button()
        Me.BDMStateBox = New System.Windows.Forms.TextBox()
        Me.BDMNoBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'BDMCloseBtn
        '
        Me.BDMCloseBtn.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDMCloseBtn.Location = New System.Drawing.Point(429, 539)
        Me.BDMCloseBtn.Name = "BDMCloseBtn"
        Me.BDMCloseBtn.Size = New System.Drawing.Size(113, 44)
        Me.BDMCloseBtn.TabIndex = 19
        Me.BDMCloseBtn.Text = "Close"
        Me.BDMCloseBtn.UseVisualStyleBackColor = True
        '
        'BDMPayoffLabel
        '
        Me.BDMPayoffLabel.AutoSize = True
        Me.BDMPayoffLabel.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDMPayoffLabel.Location = New System.Drawing.Point(87, 539)
        Me.BDMPayoffLabel.Name = "BDMPayoffLabel"
        Me.BDMPayoffLabel.Size = New System.Drawing.Size(224, 41)
        Me.BDMPayoffLabel.TabIndex = 18
        Me.BDMPayoffLabel.Text = "Payoff Label"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(87, 478)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(222, 40)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Your payoff is"
        '
        'BDMPanel
        '
        Me.BDMPanel.Location = New System.Drawing.Point(458, 39)
        Me.BDMPanel.Name = "BDMPanel"
        Me.BDMPanel.Size = New System.Drawing.Size(371, 404)
        Me.BDMPanel.TabIndex = 16
        '
        'BDMPayBtn
        '
        Me.BDMPayBtn.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDMPayBtn.Location = New System.Drawing.Point(93, 399)
        Me.BDMPayBtn.Name = "BDMPayBtn"
        Me.BDMPayBtn.Size = New System.Drawing.Size(113, 44)
        Me.BDMPayBtn.TabIndex = 15
        Me.BDMPayBtn.Text = "Payoff"
        Me.BDMPayBtn.UseVisualStyleBackColor = True
        '
        'BDMDrawBtn
        '
        Me.BDMDrawBtn.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDMDrawBtn.Location = New System.Drawing.Point(80, 170)
        Me.BDMDrawBtn.Name = "BDMDrawBtn"
        Me.BDMDrawBtn.Size = New System.Drawing.Size(113, 44)
        Me.BDMDrawBtn.TabIndex = 14
        Me.BDMDrawBtn.Text = "Draw"
        Me.BDMDrawBtn.UseVisualStyleBackColor = True
        '
        'BDMStateBox
        '
        Me.BDMStateBox.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDMStateBox.Location = New System.Drawing.Point(93, 327)
        Me.BDMStateBox.Name = "BDMStateBox"
        Me.BDMStateBox.Size = New System.Drawing.Size(100, 41)
        Me.BDMStateBox.TabIndex = 13
        '
        'BDMNoBox
        '
        Me.BDMNoBox.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDMNoBox.Location = New System.Drawing.Point(80, 95)
        Me.BDMNoBox.Name = "BDMNoBox"
        Me.BDMNoBox.Size = New System.Drawing.Size(100, 41)
        Me.BDMNoBox.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(87, 270)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 33)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Random No."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(74, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 33)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Problem No."
        '
        'BDMPlayOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(903, 623)
        Me.ControlBox = False
        Me.Controls.Add(Me.BDMCloseBtn)
        Me.Controls.Add(Me.BDMPayoffLabel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BDMPanel)
        Me.Controls.Add(Me.BDMPayBtn)
        Me.Controls.Add(Me.BDMDrawBtn)
        Me.Controls.Add(Me.BDMStateBox)
        Me.Controls.Add(Me.BDMNoBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BDMPlayOut"
        Me.Text = "PlayOut"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BDMCloseBtn As System.Windows.Forms.Button
    Friend WithEvents BDMPayoffLabel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BDMPanel As System.Windows.Forms.Panel
    Friend WithEvents BDMPayBtn As System.Windows.Forms.Button
    Friend WithEvents BDMDrawBtn As System.Windows.Forms.Button
    Friend WithEvents BDMStateBox As System.Windows.Forms.TextBox
    Friend WithEvents BDMNoBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
