<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PLPlayOut
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PLCloseBtn = New System.Windows.Forms.Button()
        Me.PLPayoffLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PLPanel = New System.Windows.Forms.Panel()
        Me.PLPayBtn = New System.Windows.Forms.Button()
        Me.PLDrawBtn = New System.Windows.Forms.Button()
        Me.PLStateBox = New System.Windows.Forms.TextBox()
        Me.PLNoBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PLPairBox = New System.Windows.Forms.TextBox()
        Me.PLPairBtn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'PLCloseBtn
        '
        Me.PLCloseBtn.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLCloseBtn.Location = New System.Drawing.Point(653, 552)
        Me.PLCloseBtn.Name = "PLCloseBtn"
        Me.PLCloseBtn.Size = New System.Drawing.Size(113, 44)
        Me.PLCloseBtn.TabIndex = 19
        Me.PLCloseBtn.Text = "Close"
        Me.PLCloseBtn.UseVisualStyleBackColor = True
        '
        'PLPayoffLabel
        '
        Me.PLPayoffLabel.AutoSize = True
        Me.PLPayoffLabel.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLPayoffLabel.Location = New System.Drawing.Point(311, 580)
        Me.PLPayoffLabel.Name = "PLPayoffLabel"
        Me.PLPayoffLabel.Size = New System.Drawing.Size(224, 41)
        Me.PLPayoffLabel.TabIndex = 18
        Me.PLPayoffLabel.Text = "Payoff Label"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(313, 540)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(222, 40)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Your payoff is"
        '
        'PLPanel
        '
        Me.PLPanel.Location = New System.Drawing.Point(682, 52)
        Me.PLPanel.Name = "PLPanel"
        Me.PLPanel.Size = New System.Drawing.Size(371, 404)
        Me.PLPanel.TabIndex = 16
        '
        'PLPayBtn
        '
        Me.PLPayBtn.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLPayBtn.Location = New System.Drawing.Point(320, 493)
        Me.PLPayBtn.Name = "PLPayBtn"
        Me.PLPayBtn.Size = New System.Drawing.Size(113, 44)
        Me.PLPayBtn.TabIndex = 15
        Me.PLPayBtn.Text = "Payoff"
        Me.PLPayBtn.UseVisualStyleBackColor = True
        '
        'PLDrawBtn
        '
        Me.PLDrawBtn.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLDrawBtn.Location = New System.Drawing.Point(211, 92)
        Me.PLDrawBtn.Name = "PLDrawBtn"
        Me.PLDrawBtn.Size = New System.Drawing.Size(113, 44)
        Me.PLDrawBtn.TabIndex = 14
        Me.PLDrawBtn.Text = "Draw"
        Me.PLDrawBtn.UseVisualStyleBackColor = True
        '
        'PLStateBox
        '
        Me.PLStateBox.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLStateBox.Location = New System.Drawing.Point(320, 446)
        Me.PLStateBox.Name = "PLStateBox"
        Me.PLStateBox.Size = New System.Drawing.Size(100, 41)
        Me.PLStateBox.TabIndex = 13
        '
        'PLNoBox
        '
        Me.PLNoBox.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLNoBox.Location = New System.Drawing.Point(211, 45)
        Me.PLNoBox.Name = "PLNoBox"
        Me.PLNoBox.Size = New System.Drawing.Size(100, 41)
        Me.PLNoBox.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(314, 410)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 33)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Random No."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(205, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 33)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Problem No."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(215, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 33)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Pair No."
        '
        'PLPairBox
        '
        Me.PLPairBox.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLPairBox.Location = New System.Drawing.Point(221, 175)
        Me.PLPairBox.Name = "PLPairBox"
        Me.PLPairBox.Size = New System.Drawing.Size(100, 41)
        Me.PLPairBox.TabIndex = 21
        '
        'PLPairBtn
        '
        Me.PLPairBtn.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLPairBtn.Location = New System.Drawing.Point(222, 222)
        Me.PLPairBtn.Name = "PLPairBtn"
        Me.PLPairBtn.Size = New System.Drawing.Size(113, 44)
        Me.PLPairBtn.TabIndex = 22
        Me.PLPairBtn.Text = "Enter"
        Me.PLPairBtn.UseVisualStyleBackColor = True
        '
        'PLPlayOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1351, 648)
        Me.ControlBox = False
        Me.Controls.Add(Me.PLPairBtn)
        Me.Controls.Add(Me.PLPairBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PLCloseBtn)
        Me.Controls.Add(Me.PLPayoffLabel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PLPanel)
        Me.Controls.Add(Me.PLPayBtn)
        Me.Controls.Add(Me.PLDrawBtn)
        Me.Controls.Add(Me.PLStateBox)
        Me.Controls.Add(Me.PLNoBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PLPlayOut"
        Me.Text = "PlayOut"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PLCloseBtn As System.Windows.Forms.Button
    Friend WithEvents PLPayoffLabel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PLPanel As System.Windows.Forms.Panel
    Friend WithEvents PLPayBtn As System.Windows.Forms.Button
    Friend WithEvents PLDrawBtn As System.Windows.Forms.Button
    Friend WithEvents PLStateBox As System.Windows.Forms.TextBox
    Friend WithEvents PLNoBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PLPairBox As System.Windows.Forms.TextBox
    Friend WithEvents PLPairBtn As System.Windows.Forms.Button
End Class
