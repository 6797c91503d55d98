<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PCPlayOut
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
        Me.PCCloseBtn = New System.Windows.Forms.Button()
        Me.PCPayoffLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PCPanel = New System.Windows.Forms.Panel()
        Me.PCPayBtn = New System.Windows.Forms.Button()
        Me.PCDrawBtn = New System.Windows.Forms.Button()
        Me.PCStateBox = New System.Windows.Forms.TextBox()
        Me.PCNoBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'PCCloseBtn
        '
        Me.PCCloseBtn.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCCloseBtn.Location = New System.Drawing.Point(519, 556)
        Me.PCCloseBtn.Name = "PCCloseBtn"
        Me.PCCloseBtn.Size = New System.Drawing.Size(113, 44)
        Me.PCCloseBtn.TabIndex = 19
        Me.PCCloseBtn.Text = "Close"
        Me.PCCloseBtn.UseVisualStyleBackColor = True
        '
        'PCPayoffLabel
        '
        Me.PCPayoffLabel.AutoSize = True
        Me.PCPayoffLabel.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCPayoffLabel.Location = New System.Drawing.Point(177, 556)
        Me.PCPayoffLabel.Name = "PCPayoffLabel"
        Me.PCPayoffLabel.Size = New System.Drawing.Size(224, 41)
        Me.PCPayoffLabel.TabIndex = 18
        Me.PCPayoffLabel.Text = "Payoff Label"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(177, 495)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(222, 40)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Your payoff is"
        '
        'PCPanel
        '
        Me.PCPanel.Location = New System.Drawing.Point(548, 56)
        Me.PCPanel.Name = "PCPanel"
        Me.PCPanel.Size = New System.Drawing.Size(371, 404)
        Me.PCPanel.TabIndex = 16
        '
        'PCPayBtn
        '
        Me.PCPayBtn.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCPayBtn.Location = New System.Drawing.Point(183, 416)
        Me.PCPayBtn.Name = "PCPayBtn"
        Me.PCPayBtn.Size = New System.Drawing.Size(113, 44)
        Me.PCPayBtn.TabIndex = 15
        Me.PCPayBtn.Text = "Payoff"
        Me.PCPayBtn.UseVisualStyleBackColor = True
        '
        'PCDrawBtn
        '
        Me.PCDrawBtn.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCDrawBtn.Location = New System.Drawing.Point(170, 187)
        Me.PCDrawBtn.Name = "PCDrawBtn"
        Me.PCDrawBtn.Size = New System.Drawing.Size(113, 44)
        Me.PCDrawBtn.TabIndex = 14
        Me.PCDrawBtn.Text = "Draw"
        Me.PCDrawBtn.UseVisualStyleBackColor = True
        '
        'PCStateBox
        '
        Me.PCStateBox.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCStateBox.Location = New System.Drawing.Point(183, 344)
        Me.PCStateBox.Name = "PCStateBox"
        Me.PCStateBox.Size = New System.Drawing.Size(100, 41)
        Me.PCStateBox.TabIndex = 13
        '
        'PCNoBox
        '
        Me.PCNoBox.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCNoBox.Location = New System.Drawing.Point(170, 112)
        Me.PCNoBox.Name = "PCNoBox"
        Me.PCNoBox.Size = New System.Drawing.Size(100, 41)
        Me.PCNoBox.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(177, 287)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 33)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Random No."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(164, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 33)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Problem No."
        '
        'PCPlayOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1083, 657)
        Me.ControlBox = False
        Me.Controls.Add(Me.PCCloseBtn)
        Me.Controls.Add(Me.PCPayoffLabel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PCPanel)
        Me.Controls.Add(Me.PCPayBtn)
        Me.Controls.Add(Me.PCDrawBtn)
        Me.Controls.Add(Me.PCStateBox)
        Me.Controls.Add(Me.PCNoBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PCPlayOut"
        Me.Text = "PlayOut"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PCCloseBtn As System.Windows.Forms.Button
    Friend WithEvents PCPayoffLabel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PCPanel As System.Windows.Forms.Panel
    Friend WithEvents PCPayBtn As System.Windows.Forms.Button
    Friend WithEvents PCDrawBtn As System.Windows.Forms.Button
    Friend WithEvents PCStateBox As System.Windows.Forms.TextBox
    Friend WithEvents PCNoBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
