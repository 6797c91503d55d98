<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PlayOutCover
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MonthBox = New System.Windows.Forms.ComboBox()
        Me.SessionBox = New System.Windows.Forms.ComboBox()
        Me.DateBox = New System.Windows.Forms.TextBox()
        Me.YearBox = New System.Windows.Forms.TextBox()
        Me.NextBtn = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PCNoBox = New System.Windows.Forms.TextBox()
        Me.ClearBtn = New System.Windows.Forms.Button()
        Me.CodeBox = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(187, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(187, 157)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 40)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Month"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(187, 264)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 40)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Year"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(178, 336)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(138, 40)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Session"
        '
        'MonthBox
        '
        Me.MonthBox.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MonthBox.FormattingEnabled = True
        Me.MonthBox.Items.AddRange(New Object() {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sept", "Oct", "Nov", "Dec"})
        Me.MonthBox.Location = New System.Drawing.Point(385, 154)
        Me.MonthBox.Name = "MonthBox"
        Me.MonthBox.Size = New System.Drawing.Size(121, 48)
        Me.MonthBox.TabIndex = 6
        Me.MonthBox.Text = "Nov"
        '
        'SessionBox
        '
        Me.SessionBox.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SessionBox.FormattingEnabled = True
        Me.SessionBox.Items.AddRange(New Object() {"S1", "S2", "S3", "S4", "S5"})
        Me.SessionBox.Location = New System.Drawing.Point(385, 362)
        Me.SessionBox.Name = "SessionBox"
        Me.SessionBox.Size = New System.Drawing.Size(121, 48)
        Me.SessionBox.TabIndex = 8
        Me.SessionBox.Text = "S2"
        '
        'DateBox
        '
        Me.DateBox.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateBox.Location = New System.Drawing.Point(385, 50)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.Size = New System.Drawing.Size(100, 48)
        Me.DateBox.TabIndex = 9
        Me.DateBox.Text = "06"
        '
        'YearBox
        '
        Me.YearBox.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YearBox.Location = New System.Drawing.Point(385, 256)
        Me.YearBox.Name = "YearBox"
        Me.YearBox.Size = New System.Drawing.Size(100, 48)
        Me.YearBox.TabIndex = 10
        Me.YearBox.Text = "2014"
        '
        'NextBtn
        '
        Me.NextBtn.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NextBtn.Location = New System.Drawing.Point(629, 336)
        Me.NextBtn.Name = "NextBtn"
        Me.NextBtn.Size = New System.Drawing.Size(182, 64)
        Me.NextBtn.TabIndex = 11
        Me.NextBtn.Text = "Next"
        Me.NextBtn.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(178, 442)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(196, 40)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Subject No."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(178, 508)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 40)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Part"
        '
        'PCNoBox
        '
        Me.PCNoBox.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCNoBox.Location = New System.Drawing.Point(406, 420)
        Me.PCNoBox.Name = "PCNoBox"
        Me.PCNoBox.Size = New System.Drawing.Size(100, 48)
        Me.PCNoBox.TabIndex = 14
        '
        'ClearBtn
        '
        Me.ClearBtn.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearBtn.Location = New System.Drawing.Point(629, 452)
        Me.ClearBtn.Name = "ClearBtn"
        Me.ClearBtn.Size = New System.Drawing.Size(182, 64)
        Me.ClearBtn.TabIndex = 16
        Me.ClearBtn.Text = "Clear"
        Me.ClearBtn.UseVisualStyleBackColor = True
        '
        'CodeBox
        '
        Me.CodeBox.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeBox.FormattingEnabled = True
        Me.CodeBox.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.CodeBox.Location = New System.Drawing.Point(385, 499)
        Me.CodeBox.Name = "CodeBox"
        Me.CodeBox.Size = New System.Drawing.Size(121, 48)
        Me.CodeBox.TabIndex = 17
        '
        'PlayOutCover
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 593)
        Me.ControlBox = False
        Me.Controls.Add(Me.CodeBox)
        Me.Controls.Add(Me.ClearBtn)
        Me.Controls.Add(Me.PCNoBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.NextBtn)
        Me.Controls.Add(Me.YearBox)
        Me.Controls.Add(Me.DateBox)
        Me.Controls.Add(Me.SessionBox)
        Me.Controls.Add(Me.MonthBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PlayOutCover"
        Me.Text = "RAPlayOut"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MonthBox As System.Windows.Forms.ComboBox
    Friend WithEvents SessionBox As System.Windows.Forms.ComboBox
    Friend WithEvents DateBox As System.Windows.Forms.TextBox
    Friend WithEvents YearBox As System.Windows.Forms.TextBox
    Friend WithEvents NextBtn As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PCNoBox As System.Windows.Forms.TextBox
    Friend WithEvents ClearBtn As System.Windows.Forms.Button
    Friend WithEvents CodeBox As System.Windows.Forms.ComboBox

End Class
