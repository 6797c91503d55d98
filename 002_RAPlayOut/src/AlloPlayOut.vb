''' <summary>
''' Shows one problem's result from a session's saved results file as a two-bar chart and works out
''' its payoff. On load, the form copies date, session and PC details from PlayOutCover, and
''' ReadAlloResults uses them to build the file name. The draw button parses the chosen problem's
''' line and stores the two money values and the red probability in fields. It then sets the axis
''' geometry in x0, y0, x1 and y1, which the bar and payoff-line routines reuse. The pay button only
''' works after a draw, because it compares the entered percentage with ProbRed and draws at the
''' stored coordinates.
''' </summary>
Public Class AlloPlayOut

    Dim DateV As String
    Dim MonthV As String
    Dim YearV As String

    Dim SessionV As String
    Dim PCNoV As String
    Dim CodeV As String

    Dim AlloResultsSum() As String
    Dim AlloResultsRearrange() As String

    Dim x0, y0, x1, y1 As Integer
    Dim xs, ys As Integer
    Dim xa, ya, xb, yb, xc, yc As Integer

    Dim RedStartX, RedStartY, RedWidth, RedHeight As Single
    Dim YellowStartX, YellowStartY, YellowWidth, YellowHeight As Single
    Dim DisguiseStartX, DisguiseStartY, DisguiseWidth, DisguiseHeight As Single

    Dim RedValue As Decimal
    Dim YellowValue As Decimal
    Dim ProbRed, ProbYellow As Single
    Dim RealState As Decimal
    Dim Payoff As Decimal

    Private Sub AlloPlayOut_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 1227     '---size of form: suitable for output screen with maxinum resolution 1280 x 1024
        Me.Height = 1026

        DateV = PlayOutCover.DateBox.Text
        MonthV = PlayOutCover.MonthBox.Text
        YearV = PlayOutCover.YearBox.Text

        SessionV = PlayOutCover.SessionBox.Text
        PCNoV = PlayOutCover.PCNoBox.Text
        CodeV = PlayOutCover.CodeBox.Text

        AlloInterface() 'interface
    End Sub

    Private Sub AlloDrawBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlloDrawBtn.Click
        ' IsNumeric also accepts decimals, and the Integer conversion below rounds them, so
        ' entering 3.6 selects problem 4.
        If Not IsNumeric(AlloNoBox.Text) Then
            MsgBox("Please enter a number.")
            Exit Sub
        End If
        Try
            ReadAlloResults()
        Catch ex As System.IO.FileNotFoundException
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Dim Number As Integer = AlloNoBox.Text
        ' The slot is Nothing when the file had no line starting with that problem number.
        If Number < 0 OrElse Number > UBound(AlloResultsRearrange) OrElse AlloResultsRearrange(Number) Is Nothing Then
            MsgBox("No result for this problem.")
            Exit Sub
        End If
        Dim ResultLine As String = AlloResultsRearrange(Number)

        ' Fields are separated by single spaces: field 2 is the red amount, field 4 the yellow
        ' amount and field 5 the probability of red as a fraction.
        Dim ResultChar() As String = ResultLine.Split(" "c)
        RedValue = ResultChar(2)
        YellowValue = ResultChar(4)
        ProbRed = ResultChar(5)
        ProbYellow = 1 - ProbRed

        AlloDrawPanel() 'draw panel

        ' (x1 - x0) / (xs + 1) is the width of one axis tick, or 10 percentage points, so ProbRed
        ' 0.3 gives a red bar three ticks wide.
        RedWidth = (x1 - x0) / (xs + 1) * ProbRed * 10
        YellowWidth = (x1 - x0) / (xs + 1) * ProbYellow * 10
        ' Yellow is drawn before red, so red is painted over the seam where the two bars meet.
        AlloDrawYellow()
        AlloDrawRed()

        ' Drawing is allowed only once, and paying is possible only after a draw, because paying
        ' needs the panel geometry and ProbRed.
        AlloDrawBtn.Enabled = False
        AlloPayBtn.Enabled = True
        AlloStateBox.Enabled = True
    End Sub

    Private Sub AlloPayBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlloPayBtn.Click
        If Not IsNumeric(AlloStateBox.Text) Then
            MsgBox("Please enter a number.")
            Exit Sub
        End If
        ' The box holds a percentage, so 30 becomes 0.30. The comparison below uses <=, so with
        ' ProbRed 0.3 an entry of 30 pays red and 31 pays yellow.
        RealState = AlloStateBox.Text / 100

        If RealState <= ProbRed Then
            Payoff = RedValue
        Else
            Payoff = YellowValue
        End If

        AlloPayoffLabel.Text = "£" & Payoff
        Label3.Visible = True
        AlloPayoffLabel.Visible = True

        AlloDrawPayoffLine()
    End Sub


    Private Sub AlloCloseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlloCloseBtn.Click
        Me.Close()
    End Sub

    Private Sub ReadAlloResults()
        Dim path As String = Application.StartupPath & "\" & PCNoV & "-" & SessionV & "-" & DateV & "-" & MonthV & "-" & YearV & "-" & "Allo.txt"
        AlloResultsSum = System.IO.File.ReadAllLines(path)

        ' Each problem is stored at the index given by the first field of its line, so slots 0 to
        ' 81 can be found directly. If two lines share a number, the later one replaces the
        ' earlier.
        ReDim AlloResultsRearrange(0 To 81)
        For i = 0 To UBound(AlloResultsSum)
            Dim line() As String = AlloResultsSum(i).Split(" "c)
            Dim linenumber As Integer = line(0)
            AlloResultsRearrange(linenumber) = AlloResultsSum(i)
        Next
    End Sub

    Private Sub AlloDrawPanel()
        xs = 10     '---number of horizontal panel parts
        ys = 20     '---number of vertical panel parts

        ' The width is cut into xs + 3 units of x0. The axis runs from x0 to 12 * x0, which leaves
        ' one spare unit to the right of the last tick for the arrow and label.
        x0 = AlloPanel.Width / (xs + 3)     '---left margin
        ' The height is cut into ys + 3.5 units of y1. The axis runs from y1 down to 22 * y1,
        ' which puts the top of the axis 21 steps of money above y0.
        y1 = AlloPanel.Height / (ys + 3.5)      '---upper margin
        x1 = x0 * (xs + 2)      '---right margin
        y0 = y1 * (ys + 2)      '---bottom margin

        Dim g As Graphics = AlloPanel.CreateGraphics
        Dim p1 As New Pen(Color.Black, 2)
        Dim f1 As New Font("Arial", 10)
        p1.DashStyle = Drawing2D.DashStyle.Solid

        g.DrawLine(p1, x0, y0, x0, y1)      '---vertical axis
        g.DrawLine(p1, x0, y0, x1, y0)      '---horizontal axis


        ' These two short strokes form the arrow at the top of the vertical axis, and the next two
        ' form the arrow at the right end of the horizontal axis.
        g.DrawLine(p1, x0, y1, x0 - 5, y1 + 10)
        g.DrawLine(p1, x0, y1, x0 + 5, y1 + 10)
        g.DrawLine(p1, x1, y0, x1 - 10, y0 - 5)
        g.DrawLine(p1, x1, y0, x1 - 10, y0 + 5)


        For i = 1 To xs
            g.DrawLine(p1, x0 * (1 + i), y0, x0 * (1 + i), y0 + 3)
            g.DrawString(CStr(i * 10), f1, Brushes.Black, x0 * (1 + i) - 5, y0 + 5)
        Next

        ' Money ticks go one step above the larger amount, so with amounts 5 and 12 they are
        ' labelled 1 to 13.
        For i = 1 To Math.Max(RedValue + 1, YellowValue + 1)
            g.DrawLine(p1, x0, y1 * (ys + 2 - i), x0 - 3, y1 * (ys + 2 - i))
            ' Two-digit labels start further left so they stay clear of the axis.
            If i >= 10 Then
                g.DrawString(CStr(i), f1, Brushes.Black, x0 - 25, y1 * (ys + 2 - i) - 5)
            Else
                g.DrawString(CStr(i), f1, Brushes.Black, x0 - 18, y1 * (ys + 2 - i) - 5)
            End If
        Next

        g.DrawString(CStr(0), f1, Brushes.Black, x0 - 10, y0 + 5)

        g.DrawString("Money", f1, Brushes.Black, x0 - 20, y1 - 16)
        g.DrawString("Disk", f1, Brushes.Black, x1 - 15, y0 + 10)
        g.Dispose()
        p1.Dispose()
        f1.Dispose()
    End Sub

    Private Sub AlloDrawRed()
        Dim g As Graphics = AlloPanel.CreateGraphics
        Dim redbrush As New SolidBrush(Color.Red)

        ' The bar starts one pixel right of the axis, and its height is one pixel short, so the
        ' bar does not cover the axis lines.
        RedStartX = x0 + 1
        ' This places the top of the bar RedValue steps above y0. With the panel height split into
        ' 21 steps, a value of 5 puts the top at y0 - 5 * step.
        RedStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - RedValue)
        RedHeight = (y0 - y1) / (ys + 1) * RedValue - 1

        g.FillRectangle(redbrush, RedStartX, RedStartY, RedWidth, RedHeight)

        g.Dispose()
        redbrush.Dispose()
    End Sub

    Private Sub AlloDrawYellow()
        Dim g As Graphics = AlloPanel.CreateGraphics
        Dim yellowbrush As New SolidBrush(Color.Yellow)

        ' The yellow bar starts where the red bar ends, so the two widths together cover the
        ' probability axis from 0 to 100.
        YellowStartX = x0 + RedWidth
        YellowStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - YellowValue)
        YellowHeight = (y0 - y1) / (ys + 1) * YellowValue - 1

        g.FillRectangle(yellowbrush, YellowStartX, YellowStartY, YellowWidth, YellowHeight)

        g.Dispose()
        yellowbrush.Dispose()
    End Sub

    Private Sub AlloDrawPayoffLine()
        Dim g As Graphics = AlloPanel.CreateGraphics
        Dim p1 As New Pen(Color.Gray, 3)
        Dim f1 As New Font("Arial", 10, FontStyle.Bold)
        p1.DashStyle = Drawing2D.DashStyle.Solid

        xa = x0
        ' The line starts on the vertical axis at the payoff's height. The +1 moves it down one
        ' pixel so it lines up with the tops of the bars, which start one pixel lower.
        ya = y0 - (y0 - y1) / (ys + 1) * Payoff + 1

        ' The line runs right to the drawn percentage and then drops to the horizontal axis,
        ' showing which bar it fell under.
        xb = xa + (x1 - x0) / (xs + 1) * RealState * 10
        yb = ya

        xc = xb
        yc = y0

        g.DrawLine(p1, xa, ya, xb, yb)
        g.DrawLine(p1, xb, yb, xc, yc)
        g.DrawString(CStr(Payoff), f1, Brushes.Red, xa - 40, ya)
        g.DrawString(AlloStateBox.Text, f1, Brushes.Red, xc, yc + 10)
        g.Dispose()
        p1.Dispose()
        f1.Dispose()
    End Sub

    Private Sub AlloInterface()
        AlloDrawBtn.Width = AlloNoBox.Width
        AlloDrawBtn.Height = AlloNoBox.Height

        ' Controls are stacked in one column, with each one placed relative to Label1 and to the
        ' control above it.
        Label1.Left = 0.5 * Label1.Width
        Label1.Top = Label1.Height * 2

        AlloNoBox.Left = Label1.Left
        AlloNoBox.Top = Label1.Top + 1.5 * Label1.Height
        AlloDrawBtn.Left = Label1.Left
        AlloDrawBtn.Top = AlloNoBox.Top + AlloNoBox.Height + 0.5 * Label1.Height

        Label2.Left = Label1.Left
        Label2.Top = AlloDrawBtn.Top + 5 * Label2.Height
        AlloStateBox.Left = Label1.Left
        AlloStateBox.Top = Label2.Top + 1.5 * Label2.Height
        AlloPayBtn.Left = Label1.Left
        AlloPayBtn.Top = AlloStateBox.Top + AlloStateBox.Height + 0.5 * Label2.Height

        AlloStateBox.Enabled = False

        Label3.Left = Label1.Left
        Label3.Top = AlloPayBtn.Top + 5 * Label3.Height
        AlloPayoffLabel.Left = Label1.Left
        AlloPayoffLabel.Top = Label3.Top + 1.5 * Label3.Height

        Label3.Visible = False
        AlloPayoffLabel.Visible = False

        AlloPanel.Left = Label1.Left + Label1.Width * 2
        AlloPanel.Top = Me.Height / 8
        ' The panel takes five sixths of the width to the right of the control column and two
        ' thirds of the form height.
        AlloPanel.Width = (Me.Width - AlloPanel.Left) * (5 / 6)
        AlloPanel.Height = Me.Height * (2 / 3)
        AlloPanel.BackColor = System.Drawing.Color.WhiteSmoke

        AlloCloseBtn.Width = Me.Width / 9
        AlloCloseBtn.Height = Me.Height / 11
        AlloCloseBtn.Left = (Me.Width - AlloCloseBtn.Width) / 2
        AlloCloseBtn.Top = Me.Height - 1.7 * AlloCloseBtn.Height

        AlloPayBtn.Enabled = False
    End Sub
End Class
