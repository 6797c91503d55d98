<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cover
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PCNoBox = New System.Windows.Forms.TextBox()
        Me.DateBox = New System.Windows.Forms.TextBox()
        Me.YearBox = New System.Windows.Forms.TextBox()
        Me.MonthBox = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SessionBox = New System.Windows.Forms.ComboBox()
        Me.CoverNext = New System.Windows.Forms.Button()
        Me.CoverStart = New System.Windows.Forms.Button()
        Me.StartCtrl = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(153, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(218, 37)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Computer No."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(153, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 37)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Date"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(153, 250)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 37)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Month"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(153, 345)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 37)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Year"
        '
        'PCNoBox
        '
        Me.PCNoBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCNoBox.Location = New System.Drawing.Point(448, 70)
        Me.PCNoBox.Name = "PCNoBox"
        Me.PCNoBox.Size = New System.Drawing.Size(100, 44)
        Me.PCNoBox.TabIndex = 4
        '
        'DateBox
        '
        Me.DateBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateBox.Location = New System.Drawing.Point(448, 152)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.Size = New System.Drawing.Size(100, 44)
        Me.DateBox.TabIndex = 5
        Me.DateBox.Text = "06"
        '
        'YearBox
        '
        Me.YearBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YearBox.Location = New System.Drawing.Point(448, 337)
        Me.YearBox.Name = "YearBox"
        Me.YearBox.Size = New System.Drawing.Size(100, 44)
        Me.YearBox.TabIndex = 7
        Me.YearBox.Text = "2014"
        '
        'MonthBox
        '
        Me.MonthBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MonthBox.FormattingEnabled = True
        Me.MonthBox.Items.AddRange(New Object() {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sept", "Oct", "Nov", "Dec"})
        Me.MonthBox.Location = New System.Drawing.Point(448, 250)
        Me.MonthBox.Name = "MonthBox"
        Me.MonthBox.Size = New System.Drawing.Size(121, 45)
        Me.MonthBox.TabIndex = 8
        Me.MonthBox.Text = "Nov"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(153, 429)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 37)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Session"
        '
        'SessionBox
        '
        Me.SessionBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SessionBox.FormattingEnabled = True
        Me.SessionBox.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.SessionBox.Location = New System.Drawing.Point(448, 429)
        Me.SessionBox.Name = "SessionBox"
        Me.SessionBox.Size = New System.Drawing.Size(121, 45)
        Me.SessionBox.TabIndex = 10
        Me.SessionBox.Text = "2"
        '
        'CoverNext
        '
        Me.CoverNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoverNext.Location = New System.Drawing.Point(300, 532)
        Me.CoverNext.Name = "CoverNext"
        Me.CoverNext.Size = New System.Drawing.Size(163, 75)
        Me.CoverNext.TabIndex = 11
        Me.CoverNext.Text = "Next"
        Me.CoverNext.UseVisualStyleBackColor = True
        '
        'CoverStart
        '
        Me.CoverStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoverStart.Location = New System.Drawing.Point(507, 532)
        Me.CoverStart.Name = "CoverStart"
        Me.CoverStart.Size = New System.Drawing.Size(163, 75)
        Me.CoverStart.TabIndex = 12
        Me.CoverStart.Text = "Start"
        Me.CoverStart.UseVisualStyleBackColor = True
        '
        'StartCtrl
        '
        Me.StartCtrl.Interval = 1000
        '
        'Cover
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 651)
        Me.ControlBox = False
        Me.Controls.Add(Me.CoverStart)
        Me.Controls.Add(Me.CoverNext)
        Me.Controls.Add(Me.SessionBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.MonthBox)
        Me.Controls.Add(Me.YearBox)
        Me.Controls.Add(Me.DateBox)
        Me.Controls.Add(Me.PCNoBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Cover"
        Me.Text = "Experiment"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PCNoBox As System.Windows.Forms.TextBox
    Friend WithEvents DateBox As System.Windows.Forms.TextBox
    Friend WithEvents YearBox As System.Windows.Forms.TextBox
    Friend WithEvents MonthBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SessionBox As System.Windows.Forms.ComboBox
    Friend WithEvents CoverNext As System.Windows.Forms.Button
    Friend WithEvents CoverStart As System.Windows.Forms.Button
    Friend WithEvents StartCtrl As System.Windows.Forms.Timer
End Class
