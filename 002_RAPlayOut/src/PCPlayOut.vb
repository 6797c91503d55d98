''' <summary>
''' A form that takes a problem number, reads that problem's line from a results file and draws two
''' prize bars on a panel. It then maps a state typed in percent onto one of the two prizes and
''' marks that point on the chart. Loading copies the session fields from PlayOutCover and lays out
''' the controls. The draw button reads the file, fills the shared prize, probability and axis
''' fields, and draws. The pay button reads those same fields, so it stays disabled until a draw has
''' run; PCDrawPanel sets the axis geometry that every other drawing method uses, so it runs first.
''' </summary>
Public Class PCPlayOut
    ''' <summary>
    ''' Session values copied from PlayOutCover on load; ReadPCResults joins PCNoV, SessionV, DateV,
    ''' MonthV and YearV into the file name.
    ''' </summary>
    Dim DateV, MonthV, YearV, SessionV, PCNoV, CodeV As String
    '/*** Variables for PC Results ***/
    Dim PCResultsSum(), PCResultsRearrange() As String
    ''' <summary>
    ''' Prize amounts for the two bars, in y-axis units.
    ''' </summary>
    Dim LotX, LotY As Integer
    ''' <summary>
    ''' ProbX is the first prize's share of the x axis, from 0 to 1, and ProbY is its complement.
    ''' </summary>
    Dim ProbX, ProbY As Decimal
    ''' <summary>
    ''' 1 selects a red second bar and 2 a blue one; any other value draws no second bar.
    ''' </summary>
    Dim ColourFactor As Integer
    ''' <summary>
    ''' Pixel rectangle of each bar; the widths are set in PCDrawBtn_Click and the rest in the
    ''' drawing methods.
    ''' </summary>
    Dim LotXStartX, LotXStartY, LotXWidth, LotXHeight As Single
    Dim LotYStartX, LotYStartY, LotYWidth, LotYHeight As Single
    ''' <summary>
    ''' Axis geometry from PCDrawPanel: x0 is the y-axis position and x1 the end of the x axis, y0
    ''' the x-axis position and y1 the top of the y axis (y grows downward); xs and ys are tick
    ''' counts.
    ''' </summary>
    Dim x0, y0, x1, y1, xs, ys As Integer
    Dim xa, ya, xb, yb, xc, yc As Integer
    '/*** Variables for PC Results ***/

    '/*** Variables for PC Payoff ***/
    Dim RealState, Payoff As Decimal
    '/*** Variables for PC Payoff ***/
    Private Sub PCPlayOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form size is fixed before PCInterface runs, because PCInterface sizes the panel and
        ' close button from it.
        Me.Width = 1227
        Me.Height = 1026

        DateV = PlayOutCover.DateBox.Text
        MonthV = PlayOutCover.MonthBox.Text
        YearV = PlayOutCover.YearBox.Text
        SessionV = PlayOutCover.SessionBox.Text
        PCNoV = PlayOutCover.PCNoBox.Text
        CodeV = PlayOutCover.CodeBox.Text

        PCInterface()
    End Sub
    Private Sub PCDrawBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCDrawBtn.Click
        If Not IsNumeric(PCNoBox.Text) Then
            MsgBox("Please enter a number.")
            Exit Sub
        End If
        Try
            ReadPCResults()
        Catch ex As System.IO.FileNotFoundException
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' The text is converted (a fractional entry is rounded) and then checked against slots 0
        ' to 81 and against slots that no line filled.
        Dim i As Integer = Me.PCNoBox.Text
        If i < 0 OrElse i > UBound(PCResultsRearrange) OrElse PCResultsRearrange(i) Is Nothing Then
            MsgBox("No result for this problem.")
            Exit Sub
        End If
        ' Fields are split on single spaces: 0 problem number, 1 colour, 2 first prize, 3 its
        ' probability, 4 second prize.
        Dim PCResultSplit() As String = Me.PCResultsRearrange(i).Split(" ")

        ' These conversions throw if a field is missing or not numeric.
        ColourFactor = PCResultSplit(1)
        LotX = PCResultSplit(2)
        LotY = PCResultSplit(4)
        ProbX = PCResultSplit(3)
        ProbY = 1 - PCResultSplit(3)

        ' PCDrawPanel must come first: it sets x0, x1 and xs for the widths, and it reads LotX and
        ' LotY for the y ticks.
        PCDrawPanel()
        ' One x unit is (x1 - x0) / 11 = x0 pixels, and the two widths add up to ten units, the
        ' 100 mark; ProbX 0.3 gives a first bar 3 * x0 wide, ending at the 30 tick.
        LotXWidth = ((x1 - x0) / (1 + xs)) * ProbX * 10
        LotYWidth = ((x1 - x0) / (1 + xs)) * ProbY * 10

        If ColourFactor = 1 Then
            PCDrawRed()
        ElseIf ColourFactor = 2 Then
            PCDrawBlue()
        End If
        ' The yellow bar starts at the y axis, and the second bar begins where it ends.
        PCDrawYellow()
        ' Only one draw is allowed per form; the pay step opens now that the prizes and geometry
        ' are set.
        Me.PCDrawBtn.Enabled = False
        Me.PCPayBtn.Enabled = True
        Me.PCStateBox.Enabled = True
    End Sub

    Private Sub PCPayBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCPayBtn.Click
        If Not IsNumeric(PCStateBox.Text) Then
            MsgBox("Please enter a number.")
            Exit Sub
        End If
        ' The entry is a percent, scaled to 0 to 1 to compare with ProbX.
        RealState = Me.PCStateBox.Text / 100

        ' The bound is inclusive: with ProbX 0.3, a state of 30 pays LotX and 31 pays LotY.
        If RealState <= ProbX Then
            Payoff = LotX
        Else
            Payoff = LotY
        End If
        Me.PCPayoffLabel.Text = "£" & Payoff
        Label3.Visible = True
        PCPayoffLabel.Visible = True
        PCDrawPayoffLine()
    End Sub

    Private Sub PCCloseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCCloseBtn.Click
        Me.Close()
    End Sub

    Private Sub ReadPCResults()
        ' A missing file raises FileNotFoundException, which PCDrawBtn_Click catches and reports.
        Dim StrPCResults As String = Application.StartupPath & "\" & PCNoV & "-" & SessionV & "-" & DateV & "-" & MonthV & "-" & YearV & "-PC.txt"
        PCResultsSum = System.IO.File.ReadAllLines(StrPCResults)
        Dim PCResultsSumSplit() As String
        Dim i, j As Integer
        ' There are slots for problem numbers 0 to 81. A larger number in field 0 throws. The
        ' draw line that ends a finished part has no number in field 0 and is passed over.
        ReDim Me.PCResultsRearrange(81)
        ' A later line with the same problem number replaces an earlier one; blank lines fail the
        ' IsNumeric test and are skipped.
        For j = 0 To UBound(PCResultsSum)
            PCResultsSumSplit = PCResultsSum(j).Split(" ")
            If Not IsNumeric(PCResultsSumSplit(0)) Then Continue For
            i = PCResultsSumSplit(0)
            PCResultsRearrange(i) = PCResultsSum(j)
        Next
    End Sub

    Private Sub PCDrawPanel()
        xs = 10
        ys = 20
        ' x1 = 12 * x0 leaves one x0 of margin on each side; y0 = 22 * y1, so each y unit is about
        ' y1 pixels.
        x0 = PCPanel.Width / (xs + 3)
        y1 = PCPanel.Height / (ys + 3.5)
        x1 = x0 * (xs + 2)
        y0 = y1 * (ys + 2)
        Dim g As Graphics = Me.PCPanel.CreateGraphics
        Dim axisPen As Pen = New Pen(Color.Black, 2)
        Dim axisFont As Font = New Font("Arial", 10)
        axisPen.DashStyle = Drawing2D.DashStyle.Solid
        ' The axes come first, then arrowheads at the top of the y axis and at the right end of
        ' the x axis.
        g.DrawLine(axisPen, Me.x0, Me.y0, Me.x0, Me.y1)
        g.DrawLine(axisPen, Me.x0, Me.y0, Me.x1, Me.y0)
        g.DrawLine(axisPen, Me.x0, Me.y1, Me.x0 - 5, Me.y1 + 10)
        g.DrawLine(axisPen, Me.x0, Me.y1, Me.x0 + 5, Me.y1 + 10)
        g.DrawLine(axisPen, Me.x1, Me.y0, Me.x1 - 10, Me.y0 - 5)
        g.DrawLine(axisPen, Me.x1, Me.y0, Me.x1 - 10, Me.y0 + 5)
        ' x ticks fall every x0 pixels and are labelled 10 to 100 as percentages.
        For i As Integer = 1 To xs
            g.DrawLine(axisPen, x0 * (1 + i), y0, x0 * (1 + i), y0 + 3)
            g.DrawString(i * 10, axisFont, Brushes.Black, x0 * (1 + i) - 5, y0 + 5)
        Next
        ' y ticks go only up to the larger prize; tick j sits j units above the x axis, and
        ' two-digit labels are moved further left.
        For j As Integer = 1 To System.Math.Max(LotX, LotY)
            g.DrawLine(axisPen, x0, y1 * (ys + 2 - j), x0 - 3, y1 * (ys + 2 - j))
            If j >= 10 Then
                g.DrawString(j, axisFont, Brushes.Black, x0 - 25, y1 * (ys + 2 - j) - 5)
            Else
                g.DrawString(j, axisFont, Brushes.Black, x0 - 18, y1 * (ys + 2 - j) - 5)
            End If
        Next
        g.DrawString(0, axisFont, Brushes.Black, x0 - 10, y0 + 5)
        g.DrawString("Money", axisFont, Brushes.Black, x0 - 20, y1 - 16)
        g.DrawString("Disk", axisFont, Brushes.Black, x1 - 15, y0 + 10)
        g.Dispose()
        axisPen.Dispose()
        axisFont.Dispose()
    End Sub
    Private Sub PCDrawYellow()
        Dim g As Graphics = PCPanel.CreateGraphics
        Dim yellowBrush As SolidBrush = New SolidBrush(Color.Yellow)

        LotXStartX = Me.x0 + 1
        ' The unit (y0 - y1) / 21 is about y1, so LotX 5 gives a top of 17 * y1 and a height of 5
        ' * y1 - 1, stopping one pixel above the axis.
        LotXStartY = Me.y1 + ((Me.y0 - Me.y1) / (Me.ys + 1)) * (Me.ys + 1 - Me.LotX)
        LotXHeight = ((Me.y0 - Me.y1) / (Me.ys + 1)) * Me.LotX - 1
        g.FillRectangle(yellowBrush, LotXStartX, LotXStartY, LotXWidth, LotXHeight)

        g.Dispose()
        yellowBrush.Dispose()
    End Sub
    Private Sub PCDrawRed()
        Dim g As Graphics = PCPanel.CreateGraphics
        Dim redBrush As SolidBrush = New SolidBrush(Color.Red)

        ' The bar starts at the right edge of the yellow bar, and its height uses LotY the way
        ' PCDrawYellow uses LotX.
        LotYStartX = Me.x0 + LotXWidth
        LotYStartY = Me.y1 + ((Me.y0 - Me.y1) / (Me.ys + 1)) * (Me.ys + 1 - Me.LotY)
        LotYHeight = ((Me.y0 - Me.y1) / (Me.ys + 1)) * Me.LotY - 1
        g.FillRectangle(redBrush, LotYStartX, LotYStartY, LotYWidth, LotYHeight)

        g.Dispose()
        redBrush.Dispose()
    End Sub
    Private Sub PCDrawBlue()
        Dim g As Graphics = PCPanel.CreateGraphics
        Dim blueBrush As SolidBrush = New SolidBrush(Color.Blue)

        ' Same geometry as PCDrawRed; only the brush differs.
        LotYStartX = x0 + LotXWidth
        LotYStartY = y1 + ((y0 - y1) / (ys + 1)) * (ys + 1 - LotY)
        LotYHeight = ((y0 - y1) / (ys + 1)) * LotY - 1
        g.FillRectangle(blueBrush, LotYStartX, LotYStartY, LotYWidth, LotYHeight)

        g.Dispose()
        blueBrush.Dispose()
    End Sub

    Private Sub PCDrawPayoffLine()
        Dim g As Graphics = PCPanel.CreateGraphics
        Dim payoffPen As Pen = New Pen(Color.Gray, 3)
        Dim labelFont As Font = New Font("Arial", 10, FontStyle.Bold)

        payoffPen.DashStyle = Drawing2D.DashStyle.Solid

        xa = x0
        ' ya is Payoff units above the x axis and xb is RealState * 10 units right of the y axis,
        ' so a state of 0.4 ends at 5 * x0, the 40 tick.
        ya = y0 - ((y0 - y1) / (ys + 1)) * Payoff + 1
        xb = xa + ((x1 - x0) / (xs + 1)) * RealState * 10
        yb = ya
        xc = xb
        yc = y0

        g.DrawLine(payoffPen, xa, ya, xb, yb)
        g.DrawLine(payoffPen, xb, yb, xc, yc)
        ' The payoff is written to the left of the y axis and the typed state below the x axis.
        g.DrawString(Payoff, labelFont, Brushes.Red, xa - 40, ya)
        g.DrawString(PCStateBox.Text, labelFont, Brushes.Red, xc, yc + 10)
        g.Dispose()
        payoffPen.Dispose()
        labelFont.Dispose()
    End Sub

    Private Sub PCInterface()
        ' Every position chains down from Label1, so moving Label1 moves the whole column of
        ' controls.
        PCDrawBtn.Width = PCNoBox.Width
        PCDrawBtn.Height = PCNoBox.Height

        Label1.Left = 0.5 * Label1.Width
        Label1.Top = Label1.Height * 2
        PCNoBox.Left = Label1.Left
        PCNoBox.Top = Label1.Top + 1.5 * Label1.Height

        PCDrawBtn.Left = Label1.Left
        PCDrawBtn.Top = PCNoBox.Top + PCNoBox.Height + 0.5 * Label1.Height

        Label2.Left = Label1.Left
        Label2.Top = PCDrawBtn.Top + 5 * Label2.Height
        PCStateBox.Left = Label1.Left
        PCStateBox.Top = Label2.Top + 1.5 * Label2.Height

        PCPayBtn.Left = Label1.Left
        PCPayBtn.Top = PCStateBox.Top + PCStateBox.Height + 0.5 * Label2.Height

        ' The state box and pay button start disabled and the payoff labels hidden;
        ' PCDrawBtn_Click and PCPayBtn_Click turn them on.
        PCStateBox.Enabled = False

        Label3.Left = Label1.Left
        Label3.Top = PCPayBtn.Top + 5 * Label3.Height

        PCPayoffLabel.Left = Label1.Left
        PCPayoffLabel.Top = Label3.Top + 1.5 * Label3.Height

        Label3.Visible = False
        PCPayoffLabel.Visible = False

        ' The panel is sized from the form size set in Load, and PCDrawPanel later derives its
        ' axes from this width and height.
        PCPanel.Left = Label1.Left + Label1.Width * 2
        PCPanel.Top = Me.Height / 8
        PCPanel.Width = (Me.Width - PCPanel.Left) * (10 / 12)
        PCPanel.Height = Me.Height * (2 / 3)
        PCPanel.BackColor = Color.WhiteSmoke

        ' The close button is a ninth of the form wide and is centred horizontally near the
        ' bottom.
        PCCloseBtn.Width = Me.Width / 9
        PCCloseBtn.Height = Me.Height / 11
        PCCloseBtn.Left = (Me.Width - PCCloseBtn.Width) / 2
        PCCloseBtn.Top = Me.Height - 1.7 * PCCloseBtn.Height

        PCPayBtn.Enabled = False


    End Sub


End Class
