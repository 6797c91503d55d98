''' <summary>
''' Replays one recorded session of paired lottery choices and works out its payment. Load takes the
''' session fields from the PlayOutCover form and lays out the controls. The Draw, Pair and Pay
''' buttons are enabled one after another, so they run only in that order. Draw reads the parameter
''' and results files and draws q rows of left and right lottery panels, coloured by which side was
''' chosen. Pair keeps one row, and Pay shows only the chosen lottery of that row and turns an
''' entered state into a payoff. The steps pass data through class fields, which the drawing helpers
''' read instead of taking parameters.
''' </summary>
Public Class PLPlayOut
    ''' <summary>
    ''' Session fields copied from the PlayOutCover form; ReadPLResults joins five of them into the
    ''' results file name.
    ''' </summary>
    Dim DateV As String, MonthV As String, YearV As String, SessionV As String, PCNoV As String, CodeV As String
    ''' <summary>
    ''' PLResultsSum holds the results file's lines in file order; PLResultsRearrange holds the same
    ''' lines indexed by problem number.
    ''' </summary>
    Dim PLResultsSum(), PLResultsRearrange() As String
    ''' <summary>
    ''' Panels currently on PLPanel: 2q after Draw, two after Pair, one after Pay. Index 0 is never
    ''' filled, so the removal loops start at 1.
    ''' </summary>
    Dim PLPanels() As Panel
    ''' <summary>
    ''' PLSelectCode(1..q) marks the left lotteries chosen, and PLSelectCode(q+1..2q) the right
    ''' lotteries of the same rows. PLProblem holds the parameter file's lines, and PLP the split
    ''' fields of the line last read.
    ''' </summary>
    Dim PLSelectCode(), PLProblem(), PLP() As String
    ''' <summary>
    ''' Outcome values and probabilities of the left (L) and right (R) lottery last read. In each
    ''' lottery X comes first along the horizontal axis, and Y takes the remaining share.
    ''' </summary>
    Dim LotXL As Single, LotYL As Single, LotProbXL As Single, LotProbYL As Single, _
    LotXR As Single, LotYR As Single, LotProbXR As Single, LotProbYR As Single
    ''' <summary>
    ''' Axis geometry of the panel being drawn: origin (x0, y0), y-axis top y1, x-axis end x1, with
    ''' xs ticks along x and ys money ticks up y. The bar and payoff-line helpers read these, so the
    ''' axes must be set up for the same panel first.
    ''' </summary>
    Dim x0, y0, x1, y1, xs, ys, xms, xme, yms, yme As Integer
    ''' <summary>
    ''' q is the number of rows per problem and l the chosen problem number. m is the lottery index
    ''' 1 to 2q being drawn (left when m &lt;= q, right when m &gt; q), and k the PLPanels index to
    ''' paint on.
    ''' </summary>
    Dim q, l, m, k As Integer
    ''' <summary>
    ''' Bar rectangles from the last fill. The yellow and black fills start after RedWidth,
    ''' BlueWidth or GrayWidth, so the first bar of a panel must be drawn before its second.
    ''' </summary>
    Dim RedStartX, RedStartY, RedWidth, RedHeight As Single
    Dim YellowStartX, YellowStartY, YellowWidth, YellowHeight As Single
    Dim BlueStartX, BlueStartY, BlueWidth, BlueHeight As Single
    Dim GrayStartX, GrayStartY, GrayWidth, GrayHeight As Single
    Dim BlackStartX, BlackStartY, BlackWidth, BlackHeight As Single
    Dim xa, ya, xb, yb, xc, yc As Integer
    ''' <summary>
    ''' RealState is the entered state divided by 100; Payoff is the value of the outcome that state
    ''' selects.
    ''' </summary>
    Dim RealState, Payoff As Decimal
    ''' <summary>
    ''' Index m of the chosen lottery in the pair kept by Pair; Pay draws it and pays from it.
    ''' </summary>
    Dim PayoffPanelNo As Integer

    Private Sub PLPlayOut_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 1227
        Me.Height = 1026
        ' The PlayOutCover boxes must still hold the session fields when this form loads.
        DateV = PlayOutCover.DateBox.Text
        MonthV = PlayOutCover.MonthBox.Text
        YearV = PlayOutCover.YearBox.Text
        SessionV = PlayOutCover.SessionBox.Text
        PCNoV = PlayOutCover.PCNoBox.Text
        CodeV = PlayOutCover.CodeBox.Text
        PLInterface()
        ' q must be even, because the grid puts q / 2 rows in each column.
        q = 10
    End Sub

    Private Sub PLDrawBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PLDrawBtn.Click
        ' The problem number must be at least 1 and have a line in the results file.
        If Not IsNumeric(PLNoBox.Text) Then
            MsgBox("Please enter a number.")
            Exit Sub
        End If
        ' CInt rounds a decimal entry, so 2.6 becomes 3.
        l = CInt(PLNoBox.Text)
        ' PLProblem must be loaded before PLDrawPanel, which looks up each lottery's line in it.
        ReadPLParameters()
        Try
            ReadPLResults()
        Catch ex As System.IO.FileNotFoundException
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Out-of-range numbers and numbers with no line in the file are refused before anything is
        ' drawn.
        If l < 0 OrElse l > UBound(PLResultsRearrange) OrElse PLResultsRearrange(l) Is Nothing Then
            MsgBox("No result for this problem.")
            Exit Sub
        End If
        ' Field 0 is the problem number. Fields 1 to q are the left-hand choices, 1 for selected
        ' and 0 for not.
        Dim PLSelect() As String = PLResultsRearrange(l).Split(" "c)
        ReDim PLSelectCode(2 * q)
        ' Each right code is the complement of its row's left code. For example, with q = 10 a
        ' left field of 1 for row 3 gives code 1 to lottery 3 and 0 to lottery 13.
        For i = 1 To q
            PLSelectCode(i) = PLSelect(i)
            If PLSelect(i) = 0 Then
                PLSelectCode(i + q) = 1
            ElseIf PLSelect(i) = 1 Then
                PLSelectCode(i + q) = 0
            End If
        Next
        ' The middle line separates rows 1 to q/2 on the left half of PLPanel from the remaining
        ' rows on the right half.
        DrawMiddleLine()
        PLDrawPanel()
        ' Disabling each finished step and enabling the next keeps the Draw, Pair, Pay order that
        ' the shared fields depend on.
        PLDrawBtn.Enabled = False
        PLNoBox.Enabled = False
        PLPairBox.Enabled = True
        PLPairBtn.Enabled = True
    End Sub

    Private Sub PLPairBtn_Click(sender As Object, e As EventArgs) Handles PLPairBtn.Click
        ' The check runs before any panel is removed, so a bad entry leaves the grid in place.
        If Not IsNumeric(PLPairBox.Text) OrElse CInt(PLPairBox.Text) < 1 OrElse CInt(PLPairBox.Text) > q Then
            MsgBox("Please enter a number from 1 to " & q & ".")
            Exit Sub
        End If
        ' PLPanels still holds the 2q grid panels from PLDrawPanel here; PLDrawPair replaces the
        ' array afterwards.
        For j = 1 To 2 * q
            Me.PLPanel.Controls.Remove(PLPanels(j))
            PLPanels(j).Dispose()
        Next
        ' Repainting PLPanel clears the middle line, which was drawn straight onto it.
        PLPanel.Refresh()
        PLDrawPair()
        PLPairBtn.Enabled = False
        PLPairBox.Enabled = False
        PLStateBox.Enabled = True
        PLPayBtn.Enabled = True
    End Sub

    Private Sub PLPayBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PLPayBtn.Click
        If Not IsNumeric(PLStateBox.Text) Then
            MsgBox("Please enter a number.")
            Exit Sub
        End If
        ' Removes the two pair panels so that only the chosen lottery is shown next.
        For j = 1 To 2
            Me.PLPanel.Controls.Remove(PLPanels(j))
            PLPanels(j).Dispose()
        Next
        PLPanel.Refresh()
        ' Dividing by 100 puts the state on the same 0 to 1 scale as the probabilities, so 35
        ' becomes 0.35.
        RealState = CDec(PLStateBox.Text / 100)
        ' This must come before the payoff choice. Through DrawSelectedPanel it reloads the Lot
        ' values of the chosen lottery, which the comparison below reads.
        PLDrawPayPanel()
        ' The X outcome covers states up to and including its probability. For example, with
        ' LotProbXL 0.4, LotXL 8 and LotYL 2, a state of 40 pays 8 and a state of 41 pays 2.
        If PayoffPanelNo <= q Then
            If RealState <= LotProbXL Then
                Payoff = LotXL
            Else
                Payoff = LotYL
            End If
        ElseIf PayoffPanelNo > q Then
            If RealState <= LotProbXR Then
                Payoff = LotXR
            Else
                Payoff = LotYR
            End If
        End If
        PLPayoffLabel.Text = "£" & CStr(Payoff)
        Label3.Visible = True
        PLPayoffLabel.Visible = True
        ' This uses the axis values left by PLDrawPayPanel, so it must follow it.
        PLDrawPayoffLine()
        PLStateBox.Enabled = False
        PLPayBtn.Enabled = False
    End Sub

    Private Sub PLCloseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PLCloseBtn.Click
        Me.Close()
    End Sub

    Private Sub ReadPLParameters()
        ' Reads every line of the parameter file beside the executable. DrawSelectedPanel and
        ' DrawUnselectedPanel index into it by problem and row.
        Dim PLParameterFile As String = Application.StartupPath & "\PLParameters.txt"
        PLProblem = System.IO.File.ReadAllLines(PLParameterFile)
    End Sub

    Private Sub ReadPLResults()
        ' The name joins PC number, session, date, month and year with hyphens and ends in
        ' "-PL.txt".
        Dim PLResultsfile As String = Application.StartupPath & "\" & PCNoV & "-" & SessionV & "-" & DateV & "-" & MonthV & "-" & YearV & "-" & "PL.txt"
        PLResultsSum = System.IO.File.ReadAllLines(PLResultsfile)
        ' This local l hides the class field l, so the loop does not overwrite the problem number
        ' chosen in PLDrawBtn_Click.
        Dim i, l As Integer
        ' Problem numbers run from 0 to 100, and a larger one throws. A duplicate keeps the later
        ' line. A missing one stays Nothing, and PLDrawBtn_Click then refuses it.
        ReDim PLResultsRearrange(0 To 100)
        For i = 0 To UBound(PLResultsSum)
            Dim v() As String = PLResultsSum(i).Split(" "c)
            ' The first space-separated field of each line is its problem number.
            l = CInt(v(0))
            PLResultsRearrange(l) = PLResultsSum(i)
        Next
    End Sub

    Private Sub PLDrawPanel()
        Dim PLPen As New Pen(Color.Black, 2)
        Dim PLFont As New Font("Arial", 6)
        PLPen.DashStyle = Drawing2D.DashStyle.Solid
        ReDim PLPanels(q * 2)
        Dim i, j As Integer
        Dim g As Graphics
        For i = 1 To q * 2
            PLPanels(i) = New System.Windows.Forms.Panel
            PLPanels(i).Name = "PLPanel_" & CStr(i)
            ' Each half of PLPanel's width, less margins, holds two panels with a 10-pixel gap
            ' between them. q/2 rows fit down, with 30 pixels between rows.
            PLPanels(i).Width = (PLPanel.Width / 2 - 30 - 5) / 2 - 10
            PLPanels(i).Height = (PLPanel.Height - 105) / (q / 2) - 25
            PLPanels(i).BackColor = Color.White
            ' Panel i goes in one of four columns of q/2. With q = 10, panels 1-5 are rows 1-5 and
            ' panels 6-10 are rows 6-10 in the right half. Panels 11-20 sit just right of panel i
            ' - q, so each row shows lottery i beside lottery i + q. The subtracted term gives the
            ' 0-based row, e.g. i = 13 gives 2.
            If i <= q / 2 Then
                PLPanels(i).Top = 30 + (PLPanels(i).Height + 30) * (i - (1 + q / 2 * 0))
                PLPanels(i).Left = 15
            ElseIf i >= q / 2 + 1 And i <= q Then
                PLPanels(i).Top = 30 + (PLPanels(i).Height + 30) * (i - (1 + q / 2 * 1))
                PLPanels(i).Left = 15 + PLPanel.Width / 2
            ElseIf i >= q + 1 And i <= q * 1.5 Then
                PLPanels(i).Top = 30 + (PLPanels(i).Height + 30) * (i - (1 + q / 2 * 2))
                PLPanels(i).Left = PLPanels(i - q).Left + PLPanels(i).Width + 10
            ElseIf i >= q * 1.5 + 1 And i <= q * 2 Then
                PLPanels(i).Top = 30 + (PLPanels(i).Height + 30) * (i - (1 + q / 2 * 3))
                PLPanels(i).Left = PLPanels(i - q).Left + PLPanels(i).Width + 10
            End If
            PLPanel.Controls.Add(PLPanels(i))
            ' Lets the new panel handle its pending messages, including its first paint, so that
            ' paint does not cover the lines drawn next.
            Application.DoEvents()
            g = PLPanels(i).CreateGraphics()
            xs = 10
            ys = 15
            ' Splits the panel into xs + 3 columns and ys + 3 rows, with the origin one column in
            ' and one row up from the bottom. For example, width 260 and height 180 give x0 = 20,
            ' x1 = 240, y1 = 10 and y0 = 170.
            x0 = PLPanels(i).Width / (xs + 3)
            y1 = PLPanels(i).Height / (ys + 3)
            x1 = x0 * (xs + 2)
            y0 = y1 * (ys + 2)
            g.DrawLine(PLPen, x0, y0, x0, y1)
            g.DrawLine(PLPen, x0, y0, x1, y0)
            ' Arrowheads at the top of the y axis and the right end of the x axis.
            g.DrawLine(PLPen, x0, y1, x0 - 5, y1 + 10)
            g.DrawLine(PLPen, x0, y1, x0 + 5, y1 + 10)
            g.DrawLine(PLPen, x1, y0, x1 - 10, y0 - 5)
            g.DrawLine(PLPen, x1, y0, x1 - 10, y0 + 5)
            ' X ticks are x0 apart and labelled 10 to 100, so one tick is ten points on the state
            ' scale.
            For j = 1 To xs
                g.DrawLine(PLPen, x0 * (1 + j), y0, x0 * (1 + j), y0 + 3)
                g.DrawString(CStr(j * 10), PLFont, Brushes.Black, x0 * (1 + j) - 5, y0 + 1)
            Next
            ' Y ticks are y1 apart and labelled 1 to 15 money units. Two-digit labels start
            ' further left to stay clear of the axis.
            For j = 1 To ys
                g.DrawLine(PLPen, x0, y1 * (ys + 2 - j), x0 - 3, y1 * (ys + 2 - j))
                If j >= 10 Then
                    g.DrawString(CStr(j), PLFont, Brushes.Black, x0 - 20, y1 * (ys + 2 - j) - 5)
                Else
                    g.DrawString(CStr(j), PLFont, Brushes.Black, x0 - 18, y1 * (ys + 2 - j) - 5)
                End If
            Next
            g.DrawString(CStr(0), PLFont, Brushes.Black, x0 - 10, y0 + 5)
            g.DrawString("Money", PLFont, Brushes.Black, x0 - 20, y1 - 7)
            g.DrawString("Disk", PLFont, Brushes.Black, x1 - 5, y0 + 1)
            g.Dispose()
            ' In the grid the panel index and the lottery index coincide, so k and m both take i.
            k = i
            m = i
            If PLSelectCode(m) = 1 Then
                DrawSelectedPanel()
            ElseIf PLSelectCode(m) = 0 Then
                DrawUnselectedPanel()
            End If
        Next
        PLPen.Dispose()
        PLFont.Dispose()
    End Sub

    Private Sub PLDrawPair()
        Dim PLPen As New Pen(Color.Black, 2)
        Dim PLFont As New Font("Arial", 6)
        PLPen.DashStyle = Drawing2D.DashStyle.Solid
        ReDim PLPanels(2)
        Dim i, j As Integer
        Dim g As Graphics
        For i = 1 To 2
            PLPanels(i) = New System.Windows.Forms.Panel
            PLPanels(i).Name = "PLPanel_" & CStr(i)
            ' Each panel is nearly half the width and half the height. The left offset leaves
            ' three equal gaps (either side and between), and the top offset centres the panels
            ' vertically.
            PLPanels(i).Width = (PLPanel.Width / 2 - 30)
            PLPanels(i).Height = PLPanel.Height * 1 / 2
            PLPanels(i).BackColor = Color.White
            PLPanels(i).Left = i * (PLPanel.Width - 2 * PLPanels(1).Width) / 3 + (i - 1) * PLPanels(i).Width
            PLPanels(i).Top = (PLPanel.Height - PLPanels(1).Height) / 2
            PLPanel.Controls.Add(PLPanels(i))
            Application.DoEvents()
            g = PLPanels(i).CreateGraphics()
            xs = 10
            ys = 15
            x0 = PLPanels(i).Width / (xs + 3)
            y1 = PLPanels(i).Height / (ys + 3)
            x1 = x0 * (xs + 2)
            y0 = y1 * (ys + 2)
            g.DrawLine(PLPen, x0, y0, x0, y1)
            g.DrawLine(PLPen, x0, y0, x1, y0)
            g.DrawLine(PLPen, x0, y1, x0 - 5, y1 + 10)
            g.DrawLine(PLPen, x0, y1, x0 + 5, y1 + 10)
            g.DrawLine(PLPen, x1, y0, x1 - 10, y0 - 5)
            g.DrawLine(PLPen, x1, y0, x1 - 10, y0 + 5)
            For j = 1 To xs
                g.DrawLine(PLPen, x0 * (1 + j), y0, x0 * (1 + j), y0 + 3)
                g.DrawString(CStr(j * 10), PLFont, Brushes.Black, x0 * (1 + j) - 5, y0 + 1)
            Next
            For j = 1 To ys
                g.DrawLine(PLPen, x0, y1 * (ys + 2 - j), x0 - 3, y1 * (ys + 2 - j))
                If j >= 10 Then
                    g.DrawString(CStr(j), PLFont, Brushes.Black, x0 - 20, y1 * (ys + 2 - j) - 5)
                Else
                    g.DrawString(CStr(j), PLFont, Brushes.Black, x0 - 18, y1 * (ys + 2 - j) - 5)
                End If
            Next
            g.DrawString(CStr(0), PLFont, Brushes.Black, x0 - 10, y0 + 5)
            g.DrawString("Money", PLFont, Brushes.Black, x0 - 20, y1 - 7)
            g.DrawString("Disk", PLFont, Brushes.Black, x1 - 5, y0 + 1)
            g.Dispose()
            k = i
            ' The first panel shows the left lottery of the entered row and the second the right
            ' one, so row 3 with q = 10 gives lotteries 3 and 13. Text plus number adds
            ' numerically here.
            m = PLPairBox.Text + (i - 1) * q
            If PLSelectCode(m) = 1 Then
                ' Records which of the two lotteries was chosen, for the Pay step.
                PayoffPanelNo = m
                DrawSelectedPanel()
            ElseIf PLSelectCode(m) = 0 Then
                DrawUnselectedPanel()
            End If
        Next
        PLPen.Dispose()
        PLFont.Dispose()
    End Sub

    Private Sub PLDrawPayPanel()
        Dim PLPen As New Pen(Color.Black, 2)
        Dim PLFont As New Font("Arial", 6)
        PLPen.DashStyle = Drawing2D.DashStyle.Solid
        ' Sized for two, but only index 1 is filled; PLDrawPayoffLine later draws on PLPanels(1).
        ReDim PLPanels(2)
        Dim i, j As Integer
        Dim g As Graphics
        For i = 1 To 1
            PLPanels(i) = New System.Windows.Forms.Panel
            PLPanels(i).Name = "PLPanel_" & CStr(i)
            PLPanels(i).Width = PLPanel.Width - 30
            PLPanels(i).Height = PLPanel.Height * 4 / 5
            PLPanels(i).BackColor = Color.White
            PLPanels(i).Left = 15
            PLPanels(i).Top = PLPanel.Height / 10
            PLPanel.Controls.Add(PLPanels(i))
            Application.DoEvents()
            g = PLPanels(i).CreateGraphics()
            xs = 10
            ys = 15
            x0 = PLPanels(i).Width / (xs + 3)
            y1 = PLPanels(i).Height / (ys + 3)
            x1 = x0 * (xs + 2)
            y0 = y1 * (ys + 2)
            g.DrawLine(PLPen, x0, y0, x0, y1)
            g.DrawLine(PLPen, x0, y0, x1, y0)
            g.DrawLine(PLPen, x0, y1, x0 - 5, y1 + 10)
            g.DrawLine(PLPen, x0, y1, x0 + 5, y1 + 10)
            g.DrawLine(PLPen, x1, y0, x1 - 10, y0 - 5)
            g.DrawLine(PLPen, x1, y0, x1 - 10, y0 + 5)
            For j = 1 To xs
                g.DrawLine(PLPen, x0 * (1 + j), y0, x0 * (1 + j), y0 + 3)
                g.DrawString(CStr(j * 10), PLFont, Brushes.Black, x0 * (1 + j) - 5, y0 + 1)
            Next
            For j = 1 To ys
                g.DrawLine(PLPen, x0, y1 * (ys + 2 - j), x0 - 3, y1 * (ys + 2 - j))
                If j >= 10 Then
                    g.DrawString(CStr(j), PLFont, Brushes.Black, x0 - 20, y1 * (ys + 2 - j) - 5)
                Else
                    g.DrawString(CStr(j), PLFont, Brushes.Black, x0 - 18, y1 * (ys + 2 - j) - 5)
                End If
            Next
            g.DrawString(CStr(0), PLFont, Brushes.Black, x0 - 10, y0 + 5)
            g.DrawString("Money", PLFont, Brushes.Black, x0 - 20, y1 - 7)
            g.DrawString("Disk", PLFont, Brushes.Black, x1 - 5, y0 + 1)
            g.Dispose()
            k = i
            ' Draws only the lottery recorded by PLDrawPair, always in the chosen colours.
            m = PayoffPanelNo
            DrawSelectedPanel()
        Next
        PLPen.Dispose()
        PLFont.Dispose()
    End Sub

    Private Sub DrawSelectedPanel()
        If m <= q Then
            ' Each problem takes q + 1 lines, and row m of problem l is at index (l - 1)(q + 1) +
            ' m. For example, q = 10, l = 2, m = 3 reads index 14. Fields 1 to 3 are the X value,
            ' X probability and Y value.
            PLP = PLProblem(m + q * (l - 1) + l - 1).Split(" "c)
            LotXL = CSng(PLP(1))
            LotProbXL = CSng(PLP(2))
            LotYL = CSng(PLP(3))
            ' Y gets the remaining probability, so the two bars together span the whole x axis.
            LotProbYL = 1 - PLP(2)
            PLDrawRedL()
            PLDrawYellowL()
        ElseIf m >= q + 1 And m <= 2 * q Then
            ' A right lottery m shares the line of row m - q and reads fields 4 to 6, so m = 13
            ' with l = 2 also reads index 14.
            PLP = PLProblem(m + q * (l - 1) + l - 1 - q).Split(" "c)
            LotXR = CSng(PLP(4))
            LotProbXR = CSng(PLP(5))
            LotYR = CSng(PLP(6))
            LotProbYR = 1 - PLP(5)
            PLDrawBlueR()
            PLDrawYellowR()
        End If
    End Sub

    Private Sub DrawUnselectedPanel()
        If m <= q Then
            PLP = PLProblem(m + q * (l - 1) + l - 1).Split(" "c)
            LotXL = CSng(PLP(1))
            LotProbXL = CSng(PLP(2))
            LotYL = CSng(PLP(3))
            LotProbYL = 1 - PLP(2)
            ' Reads the same fields as DrawSelectedPanel but paints them gray and black.
            PLDrawGrayL()
            PLDrawBlackL()
        ElseIf m >= q + 1 And m <= 2 * q Then
            PLP = PLProblem(m + q * (l - 1) + l - 1 - q).Split(" "c)
            LotXR = CSng(PLP(4))
            LotProbXR = CSng(PLP(5))
            LotYR = CSng(PLP(6))
            LotProbYR = 1 - PLP(5)
            PLDrawGrayR()
            PLDrawBlackR()
        End If
    End Sub

    Private Sub PLDrawPayoffLine()
        Dim g As Graphics = PLPanels(1).CreateGraphics()
        Dim PLPen As New Pen(Color.Gray, 3)
        Dim PLFont As New Font("Arial", 10, FontStyle.Bold)
        PLPen.DashStyle = Drawing2D.DashStyle.Solid
        xa = x0
        ' One money unit is y1 pixels, since y0 - y1 spans ys + 1 units.
        ya = y0 - (y0 - y1) / (ys + 1) * Payoff + 1 '+1为了让线条不盖住爆炸那格的条纹
        xb = xa + (x1 - x0) / (xs + 1) * RealState * 10
        yb = ya
        xc = xb
        yc = y0
        g.DrawLine(PLPen, xa, ya, xb, yb)
        g.DrawLine(PLPen, xb, yb, xc, yc)
        g.DrawString(CStr(Payoff), PLFont, Brushes.Red, xa - 40, ya)
        g.DrawString(PLStateBox.Text, PLFont, Brushes.Red, xc, yc + 10)
        g.Dispose()
        PLPen.Dispose()
        PLFont.Dispose()
    End Sub

    Private Sub PLDrawRedL()
        Dim g As Graphics = PLPanels(k).CreateGraphics()
        Dim PLBrush As New SolidBrush(Color.Red)
        ' One x tick (x0 pixels) stands for 0.1 of probability, and y1 pixels for one money unit.
        ' For example, x0 = 20, y1 = 10, LotXL = 8 and LotProbXL = 0.3 give a bar 60 wide from y
        ' 90 down to 169, one pixel above the axis.
        RedStartX = x0 + 1
        RedStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotXL)
        RedWidth = (x1 - x0) / (xs + 1) * LotProbXL * 10
        RedHeight = (y0 - y1) / (ys + 1) * LotXL - 1
        g.FillRectangle(PLBrush, RedStartX, RedStartY, RedWidth, RedHeight)
        PLBrush.Dispose()
        g.Dispose()
    End Sub

    Private Sub PLDrawYellowL()
        Dim g As Graphics = PLPanels(k).CreateGraphics()
        Dim PLBrush As New SolidBrush(Color.Yellow)
        ' Starts right after the red bar, so PLDrawRedL must run first on the same panel.
        YellowStartX = x0 + RedWidth + 1
        YellowStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotYL)
        YellowWidth = (x1 - x0) / (xs + 1) * LotProbYL * 10
        YellowHeight = (y0 - y1) / (ys + 1) * LotYL - 1
        g.FillRectangle(PLBrush, YellowStartX, YellowStartY, YellowWidth, YellowHeight)
        PLBrush.Dispose()
        g.Dispose()
    End Sub

    Private Sub PLDrawYellowR()
        Dim g As Graphics = PLPanels(k).CreateGraphics()
        Dim PLBrush As New SolidBrush(Color.Yellow)
        ' Starts right after the blue bar, so PLDrawBlueR must run first on the same panel.
        YellowStartX = x0 + BlueWidth + 1
        YellowStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotYR)
        YellowWidth = (x1 - x0) / (xs + 1) * LotProbYR * 10
        YellowHeight = (y0 - y1) / (ys + 1) * LotYR - 1
        g.FillRectangle(PLBrush, YellowStartX, YellowStartY, YellowWidth, YellowHeight)
        PLBrush.Dispose()
        g.Dispose()
    End Sub

    Private Sub PLDrawBlueR()
        Dim g As Graphics = PLPanels(k).CreateGraphics()
        Dim PLBrush As New SolidBrush(Color.Blue)
        BlueStartX = x0 + 1
        BlueStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotXR)
        ' Same geometry as the red bar, for the right lottery's X outcome.
        BlueWidth = (x1 - x0) / (xs + 1) * LotProbXR * 10
        BlueHeight = (y0 - y1) / (ys + 1) * LotXR - 1
        g.FillRectangle(PLBrush, BlueStartX, BlueStartY, BlueWidth, BlueHeight)
        PLBrush.Dispose()
        g.Dispose()
    End Sub

    Private Sub PLDrawGrayL()
        Dim g As Graphics = PLPanels(k).CreateGraphics()
        Dim PLBrush As New SolidBrush(Color.Gray)
        ' Same geometry as the red bar; gray marks the X outcome of a lottery that was not chosen.
        GrayStartX = x0 + 1
        GrayStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotXL)
        GrayWidth = (x1 - x0) / (xs + 1) * LotProbXL * 10
        GrayHeight = (y0 - y1) / (ys + 1) * LotXL - 1
        g.FillRectangle(PLBrush, GrayStartX, GrayStartY, GrayWidth, GrayHeight)
        PLBrush.Dispose()
        g.Dispose()
    End Sub

    Private Sub PLDrawBlackL()
        Dim g As Graphics = PLPanels(k).CreateGraphics()
        Dim PLBrush As New SolidBrush(Color.Black)
        ' Starts right after the gray bar drawn just before on this panel.
        BlackStartX = x0 + GrayWidth + 1
        BlackStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotYL)
        BlackWidth = (x1 - x0) / (xs + 1) * LotProbYL * 10
        BlackHeight = (y0 - y1) / (ys + 1) * LotYL - 1
        g.FillRectangle(PLBrush, BlackStartX, BlackStartY, BlackWidth, BlackHeight)
        PLBrush.Dispose()
        g.Dispose()
    End Sub

    Private Sub PLDrawGrayR()
        Dim g As Graphics = PLPanels(k).CreateGraphics()
        Dim PLBrush As New SolidBrush(Color.Gray)
        ' Same geometry as the blue bar, in gray for a right lottery that was not chosen.
        GrayStartX = x0 + 1
        GrayStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotXR)
        GrayWidth = (x1 - x0) / (xs + 1) * LotProbXR * 10
        GrayHeight = (y0 - y1) / (ys + 1) * LotXR - 1
        g.FillRectangle(PLBrush, GrayStartX, GrayStartY, GrayWidth, GrayHeight)
        PLBrush.Dispose()
        g.Dispose()
    End Sub

    Private Sub PLDrawBlackR()
        Dim g As Graphics = PLPanels(k).CreateGraphics()
        Dim PLBrush As New SolidBrush(Color.Black)
        ' Starts after the right-hand gray bar, so PLDrawGrayR must run first on the same panel.
        BlackStartX = x0 + GrayWidth + 1
        BlackStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotYR)
        BlackWidth = (x1 - x0) / (xs + 1) * LotProbYR * 10
        BlackHeight = (y0 - y1) / (ys + 1) * LotYR - 1
        g.FillRectangle(PLBrush, BlackStartX, BlackStartY, BlackWidth, BlackHeight)
        PLBrush.Dispose()
        g.Dispose()
    End Sub

    Private Sub DrawMiddleLine()
        Dim PLPen As New Pen(Color.Black, 2)
        Dim g As Graphics = PLPanel.CreateGraphics()
        PLPen.DashStyle = Drawing2D.DashStyle.Solid
        ' A vertical line at half of PLPanel's width, 10 pixels in from the top and bottom.
        xms = PLPanel.Width / 2
        xme = PLPanel.Width / 2
        yms = 10
        yme = PLPanel.Height - 10
        g.DrawLine(PLPen, xms, yms, xme, yme)
        g.Dispose()
        PLPen.Dispose()
    End Sub

    Private Sub PLInterface()
        PLDrawBtn.Width = PLNoBox.Width
        PLDrawBtn.Height = PLNoBox.Height
        ' Stacks the controls in one column. Each box sits 1.5 label heights below its label and
        ' each button half a label height below its box, with 3 label heights before the next
        ' label.
        Label1.Left = 0.5 * Label1.Width
        Label1.Top = Label1.Height * 1.5
        PLNoBox.Left = Label1.Left
        PLNoBox.Top = Label1.Top + 1.5 * Label1.Height
        PLDrawBtn.Left = Label1.Left
        PLDrawBtn.Top = PLNoBox.Top + PLNoBox.Height + 0.5 * Label1.Height
        Label4.Left = Label1.Left
        Label4.Top = PLDrawBtn.Top + 3 * Label4.Height
        PLPairBox.Left = Label1.Left
        PLPairBox.Top = Label4.Top + 1.5 * Label4.Height
        PLPairBtn.Left = Label1.Left
        PLPairBtn.Top = PLPairBox.Top + PLPairBox.Height + 0.5 * Label4.Height
        ' Only the problem entry starts enabled; the pair and pay controls wait for the previous
        ' step.
        PLPairBox.Enabled = False
        Label2.Left = Label1.Left
        Label2.Top = PLPairBtn.Top + 3 * Label2.Height
        PLStateBox.Left = Label1.Left
        PLStateBox.Top = Label2.Top + 1.5 * Label2.Height
        PLPayBtn.Left = Label1.Left
        PLPayBtn.Top = PLStateBox.Top + PLStateBox.Height + 0.5 * Label2.Height
        PLStateBox.Enabled = False
        Label3.Left = Label1.Left
        Label3.Top = PLPayBtn.Top + 3 * Label3.Height
        PLPayoffLabel.Left = Label1.Left
        PLPayoffLabel.Top = Label3.Top + 1.5 * Label3.Height
        Label3.Visible = False
        PLPayoffLabel.Visible = False
        ' The drawing area sits right of the control column, an eighth of the form height down. It
        ' takes 5/6 of the remaining width and 2/3 of the height.
        PLPanel.Left = Label1.Left + Label1.Width * 2
        PLPanel.Top = Me.Height / 8
        PLPanel.Width = (Me.Width - PLPanel.Left) * (5 / 6)
        PLPanel.Height = Me.Height * (2 / 3)
        PLPanel.BackColor = Color.WhiteSmoke
        PLCloseBtn.Width = Me.Width / 9
        PLCloseBtn.Height = Me.Height / 11
        ' Centres the Close button horizontally near the bottom of the form.
        PLCloseBtn.Left = (Me.Width - PLCloseBtn.Width) / 2
        PLCloseBtn.Top = Me.Height - 1.7 * PLCloseBtn.Height
        PLPairBtn.Enabled = False
        PLPayBtn.Enabled = False
    End Sub


End Class
