''' <summary>
''' Runs a timed pairwise choice task in which a participant sees two two-outcome money lotteries
''' per trial, picks one, and has each pick and each button press appended to per-session text
''' files. On load, the form reads the problem lines from PCParameters.txt, creates empty result and
''' click-log files, and shuffles the problem numbers into a random order. Each Start/Next press
''' then splits the current line into a left and a right lottery, draws them as bar charts, and
''' opens the choice buttons after a countdown. A choice writes the result and advances PCSIndex
''' through the shuffled order. After the last problem, the form offers a button that opens the next
''' form chosen by Cover.PCCode.
''' </summary>
Public Class PairwiseC
    Dim PCNo As String
    Dim Session As String
    Dim DateBox As String
    Dim MonthBox As String
    Dim YearBox As String

    ''' <summary>
    ''' Axis geometry for the left (…1) and right (…2) panels, in pixels: x0/y0 is the origin at
    ''' bottom-left, x1/y1 are the far ends of the horizontal and vertical axes, and xs/ys are the
    ''' numbers of tick intervals.
    ''' </summary>
    Dim x01, y01, x11, y11, xs1, ys1 As Integer
    Dim x02, y02, x12, y12, xs2, ys2 As Integer

    ''' <summary>
    ''' Outcomes and probabilities of the lotteries as placed on screen: X comes with ProbX and Y
    ''' with ProbY = 1 - ProbX.
    ''' </summary>
    Dim LeftX, LeftY, RightX, RightY, LeftProbX, LeftProbY, RightProbX, RightProbY As Single
    Dim YellowStartX, YellowStartY, YellowWidth, YellowHeight As Single
    Dim RedStartX, RedStartY, RedWidth, RedHeight As Single
    Dim BlueStartX, BlueStartY, BlueWidth, BlueHeight As Single

    ''' <summary>
    ''' PCResults and PCClickLog hold full paths built from the participant number, session and
    ''' date, so each session gets its own pair of files.
    ''' </summary>
    Dim PCResults As String
    Dim SubChoice As String
    ''' <summary>
    ''' Outcomes of the lottery the participant chose, copied from the Left or Right fields just
    ''' before PCWriter runs.
    ''' </summary>
    Dim LotX, LotY, LotProbX As Decimal
    Dim PCTotalProblemNo, PCProblemNo As Integer

    ''' <summary>
    ''' PCProblem holds every line of PCParameters.txt; PCP holds the space-separated fields of the
    ''' line currently shown.
    ''' </summary>
    Dim PCProblem() As String
    Dim PCP() As String
    ''' <summary>
    ''' Drawn once per session, so the same left/right placement rule holds for all problems; its
    ''' value is appended to the results file at the end.
    ''' </summary>
    Dim RndLR As Single
    ''' <summary>
    ''' Largest of the four outcomes, rounded to an integer on assignment; both panels draw money
    ''' ticks from 1 up to this value.
    ''' </summary>
    Dim k As Integer

    Dim PCClickLog As String
    Dim PCBtnCode As Integer
    ''' <summary>
    ''' PCLogCounter counts PCLogTimer ticks since the first Start press; PCLogCounterP keeps its
    ''' value at the previous logged press, so their difference is the time between presses.
    ''' </summary>
    Dim PCLogCounter, PCLogCounterP As Integer

    ''' <summary>
    ''' PCOriPNum is the pool of unused problem numbers during the shuffle; PCSPNum is the resulting
    ''' order; PCPLeft is the pool size; PCSIndex is the current position in PCSPNum.
    ''' </summary>
    Dim PCOriPNum As New ArrayList
    Dim PCSPNum() As Integer
    Dim PCPLeft, PCSIndex As Integer

    Private Sub PairwiseC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 1227
        Me.Height = 1026

        ' Layout runs right after the form size is set, because every position is computed from
        ' Me.Width and Me.Height.
        PCInterface()

        'Set Parameters and Hide Buttons and Labels
        PCNo = Cover.PCNoValue
        Session = Cover.SessionValue
        DateBox = Cover.DateValue
        MonthBox = Cover.MonthValue
        YearBox = Cover.YearValue
        ' Seeds the random generator from the participant number before any Rnd call, so both
        ' RndLR and the shuffle come from that seed.
        Randomize(PCNo)
        PCTotalProblemNo = 80
        PCLogCounter = 0
        PCLogCounterP = 0

        RndLR = Rnd()

        'Set Parameters and Random Shuffle
        Dim P As String
        P = Application.StartupPath & "\PCParameters.txt"
        PCProblem = System.IO.File.ReadAllLines(P)
        PCProblemNo = 1

        ' Initialize the StreamWriter.
        PCResults = Application.StartupPath & "\" & PCNo & "-" & "S" & Session & "-" & DateBox & "-" & MonthBox & "-" & YearBox & "-PC.txt"
        ' Opening without append creates or empties the file; every later write opens it in append
        ' mode.
        Dim ResultsFile As New System.IO.StreamWriter(PCResults)
        ' Close the writer and underlying file.
        ResultsFile.Close()

        ' Initialize the StreamWriter.
        PCClickLog = Application.StartupPath & "\" & PCNo & "-" & "S" & Session & "-" & DateBox & "-" & MonthBox & "-" & YearBox & "-PCClickLog.txt"
        Dim ClickLogFile As New System.IO.StreamWriter(PCClickLog)
        ' Close the writer and underlying file.
        ClickLogFile.Close()

        ' PCShuffle counts PCPLeft down to zero, so it must be set to the full count first.
        PCPLeft = PCTotalProblemNo

        PCShuffle()

        PCSIndex = 0
        ' PCSIndex is the position in the shuffled order (0 to 79); PCProblemNo is the file line
        ' shown at that position.
        PCProblemNo = PCSPNum(PCSIndex)

        'Set Controls
        PCControlsInvisible()
        PCStartBtn.Visible = True
        PCNextSection.Visible = False
    End Sub

    Private Sub PCStartBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCStartBtn.Click
        ' The log timer starts on the first Start press and keeps running until the last problem
        ' is answered.
        If PCLogTimer.Enabled = False Then
            PCLogTimer.Enabled = True
        End If

        PCBtnCode = 0
        ' Code 0 marks a Start/Next press; PCLogCounterP is updated only after the write, so the
        ' logged gap is measured from the previous press.
        PCLogWriter()
        PCLogCounterP = PCLogCounter

        ' Order matters: PCRndLotteryLR fills the outcome fields and k, which both drawing
        ' routines read.
        PCRndLotteryLR()
        PCDrawPanelL()
        PCDrawPanelR()
        PCControlsVisible()
        PCStartBtn.Visible = False
        PCStartBtn.Text = "Next"


        ' The choices stay disabled until PCTimer has counted the displayed value down from 5 to
        ' 0.
        ChoiceLeft.Enabled = False
        ChoiceRight.Enabled = False
        PCCountdown.Text = 5
        PCTimer.Enabled = True

        ' Shows the number of problems remaining after the current one; at PCSIndex 0 of 80 this
        ' reads "79/80".
        PCProbLeft.Text = (PCTotalProblemNo - (PCSIndex + 1)) & "/" & PCTotalProblemNo
    End Sub

    Private Sub ChoiceLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChoiceLeft.Click
        PCBtnCode = 1
        PCLogWriter()
        PCLogCounterP = PCLogCounter

        ' The chosen side's values are copied before PCWriter, which writes only the Lot fields
        ' and SubChoice.
        LotX = LeftX
        LotY = LeftY
        LotProbX = LeftProbX
        ' SubChoice records the screen side (1 left, 2 right), not which lottery on the line was
        ' picked; RndLR, logged at the end, gives that mapping.
        SubChoice = "1"
        PCWriter()
        PCToNextProblem()
    End Sub

    Private Sub ChoiceRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChoiceRight.Click
        PCBtnCode = 2
        PCLogWriter()
        PCLogCounterP = PCLogCounter

        LotX = RightX
        LotY = RightY
        LotProbX = RightProbX
        SubChoice = "2"
        PCWriter()
        PCToNextProblem()
    End Sub

    Private Sub PCRndLotteryLR()
        ' Fields 1-3 of a line are one lottery (outcome, its probability, other outcome) and
        ' fields 4-6 the other; field 0 is not used here.
        PCP = PCProblem(PCProblemNo).Split(" ")
        ' RndLR at or below 0.5 puts fields 1-3 on the left; otherwise the two lotteries swap
        ' sides.
        If RndLR <= 0.5 Then
            LeftX = CSng(PCP(1))
            LeftProbX = CSng(PCP(2))
            LeftY = CSng(PCP(3))
            LeftProbY = 1 - LeftProbX
            RightX = CSng(PCP(4))
            RightProbX = CSng(PCP(5))
            RightY = CSng(PCP(6))
            RightProbY = 1 - RightProbX
        Else

            LeftX = CSng(PCP(4))
            LeftProbX = CSng(PCP(5))
            LeftY = CSng(PCP(6))
            LeftProbY = 1 - LeftProbX

            RightX = CSng(PCP(1))
            RightProbX = CSng(PCP(2))
            RightY = CSng(PCP(3))
            RightProbY = 1 - RightProbX

        End If

        ' A probability strictly between 0 and 1 shows the two-outcome labels; 0 or 1 shows a
        ' single certainty line instead.
        If LeftProbX <> 0 And LeftProbX <> 1 Then
            Label3.Visible = True
            Label4.Visible = True
            Label6.Visible = True
            Label7.Visible = True
            LeftCertaintyLabel.Visible = False
            Label4.Text = "receive £" + CStr(LeftX) + " with chance " + CStr(LeftProbX)
            Label7.Text = "receive £" + CStr(LeftY) + " with chance " + CStr(LeftProbY)
        Else
            Label3.Visible = False
            Label4.Visible = False
            Label6.Visible = False
            Label7.Visible = False
            LeftCertaintyLabel.Visible = True
            ' ProbX = 1 means X for sure; ProbX = 0 makes ProbY = 1, so Y is the sure amount.
            If LeftProbX = 1 Then
                LeftCertaintyLabel.Text = "You will receive £" + CStr(LeftX) + " for sure"
            ElseIf LeftProbY = 1 Then
                LeftCertaintyLabel.Text = "You will receive £" + CStr(LeftY) + " for sure"
            End If
        End If

        If RightProbX <> 0 And RightProbX <> 1 Then
            Label9.Visible = True
            Label10.Visible = True
            Label12.Visible = True
            Label13.Visible = True
            RightCertaintyLabel.Visible = False
            Label10.Text = "receive £" + CStr(RightX) + " with chance " + CStr(RightProbX)
            Label13.Text = "receive £" + CStr(RightY) + " with chance " + CStr(RightProbY)
        Else
            Label9.Visible = False
            Label10.Visible = False
            Label12.Visible = False
            Label13.Visible = False
            RightCertaintyLabel.Visible = True
            If RightProbX = 1 Then
                RightCertaintyLabel.Text = "You will receive £" + CStr(RightX) + " for sure"
            ElseIf RightProbY = 1 Then
                RightCertaintyLabel.Text = "You will receive £" + CStr(RightY) + " for sure"
            End If
        End If

        ' Example: outcomes 10, 0, 6 and 4 give k = 10, so both panels draw money ticks 1 to 10.
        k = Math.Max(LeftX, Math.Max(LeftY, Math.Max(RightX, RightY)))
    End Sub

    Private Sub PCDrawPanelL()
        ' Create graphics object for drawing.
        Dim myGraphics As Graphics = PCPanelL.CreateGraphics()

        ' Create pen object for drawing.
        Dim blackPen As New Pen(Color.Black, 2)

        ' Create Font object for drawing text.
        Dim myFont As New Font("Arial", 8)

        ' Create Graphics and SolidBrush objects for filling the bars.
        Dim myBarGraphics As Graphics = PCPanelL.CreateGraphics()
        Dim myBrushRed As New SolidBrush(Color.Red)
        Dim myBrushYellow As New SolidBrush(Color.Yellow)

        xs1 = 10
        ys1 = 15

        ' Splits the panel into 13 columns and 18 rows. The origin sits one column in and one row
        ' above the bottom row, the horizontal axis ends at column 12, and the vertical axis ends
        ' at row 1.
        x01 = PCPanelL.Width / (xs1 + 3)
        y11 = PCPanelL.Height / (ys1 + 3)
        x11 = x01 * (xs1 + 2)
        y01 = y11 * (ys1 + 2)

        blackPen.DashStyle = Drawing2D.DashStyle.Solid

        myGraphics.DrawLine(blackPen, x01, y01, x01, y11)

        myGraphics.DrawLine(blackPen, x01, y01, x11, y01)

        ' The two short lines at the top of the vertical axis and the two at the right end of the
        ' horizontal axis form arrowheads.
        myGraphics.DrawLine(blackPen, x01, y11, x01 - 5, y11 + 10)

        myGraphics.DrawLine(blackPen, x01, y11, x01 + 5, y11 + 10)

        myGraphics.DrawLine(blackPen, x11, y01, x11 - 10, y01 - 5)
        myGraphics.DrawLine(blackPen, x11, y01, x11 - 10, y01 + 5)

        For i = 1 To xs1
            ' Horizontal ticks are one column apart and labelled 10 to 100, so each column is 10
            ' percent of the disk.
            myGraphics.DrawLine(blackPen, x01 * (1 + i), y01, x01 * (1 + i), y01 + 3)
            myGraphics.DrawString(CStr(i * 10), myFont, Brushes.Black, x01 * (1 + i) - 5, y01 + 5)
        Next

        For j = 1 To k
            ' Money tick j sits j rows above the origin, so one money unit equals y11 pixels.
            myGraphics.DrawLine(blackPen, x01, y11 * (ys1 + 2 - j), x01 - 3, y11 * (ys1 + 2 - j))
            If j >= 10 Then
                myGraphics.DrawString(CStr(j), myFont, Brushes.Black, x01 - 25, y11 * (ys1 + 2 - j) - 5)
            Else
                myGraphics.DrawString(CStr(j), myFont, Brushes.Black, x01 - 18, y11 * (ys1 + 2 - j) - 5)
            End If
        Next

        myGraphics.DrawString(CStr(0), myFont, Brushes.Black, x01 - 10, y01 + 5)
        myGraphics.DrawString("Money", myFont, Brushes.Black, x01 - 20, y11 - 20)
        myGraphics.DrawString("Disk", myFont, Brushes.Black, x11 - 20, y01 + 5)

        YellowStartX = x01 + 1
        ' (y01 - y11) / 16 equals y11, so this start is y01 - y11 * LeftX. The bar's top therefore
        ' lines up with money tick LeftX, and the height, 1 pixel short, keeps it off the axis
        ' line.
        YellowStartY = y11 + (y01 - y11) / (ys1 + 1) * (ys1 + 1 - LeftX)
        ' (x11 - x01) / 11 equals x01, so the width is x01 * LeftProbX * 10. For example,
        ' probability 0.3 gives 3 columns, ending at the 30 tick.
        YellowWidth = (x11 - x01) / (xs1 + 1) * LeftProbX * 10
        YellowHeight = (y01 - y11) / (ys1 + 1) * LeftX - 1
        myBarGraphics.FillRectangle(myBrushYellow, YellowStartX, YellowStartY, YellowWidth, YellowHeight)

        ' The red bar starts where the yellow one ends, so together they span the full 10 columns,
        ' up to the 100 tick.
        RedStartX = x01 + YellowWidth + 1
        RedStartY = y11 + (y01 - y11) / (ys1 + 1) * (ys1 + 1 - LeftY)
        RedWidth = (x11 - x01) / (xs1 + 1) * LeftProbY * 10
        RedHeight = (y01 - y11) / (ys1 + 1) * LeftY - 1
        myBarGraphics.FillRectangle(myBrushRed, RedStartX, RedStartY, RedWidth, RedHeight)

        myGraphics.Dispose()
        blackPen.Dispose()
        myFont.Dispose()
        myBrushRed.Dispose()
        myBrushYellow.Dispose()
        myBarGraphics.Dispose()
    End Sub

    Private Sub PCDrawPanelR()
        ' Create graphics object for drawing.
        Dim myGraphics As Graphics = PCPanelR.CreateGraphics()

        ' Create pen object for drawing.
        Dim blackPen As New Pen(Color.Black, 2)

        ' Create Font object for drawing text.
        Dim myFont As New Font("Arial", 8)

        ' Create Graphics and SolidBrush objects for filling the bars.
        Dim myBarGraphics As Graphics = PCPanelR.CreateGraphics()
        Dim myBrushYellow As New SolidBrush(Color.Yellow)
        Dim myBrushBlue As New SolidBrush(Color.Blue)

        ' Same grid as the left panel, computed from the right panel's size.
        xs2 = 10
        ys2 = 15

        x02 = PCPanelR.Width / (xs2 + 3)
        y12 = PCPanelR.Height / (ys2 + 3)
        x12 = x02 * (xs2 + 2)
        y02 = y12 * (ys2 + 2)

        blackPen.DashStyle = Drawing2D.DashStyle.Solid

        myGraphics.DrawLine(blackPen, x02, y02, x02, y12)

        myGraphics.DrawLine(blackPen, x02, y02, x12, y02)

        myGraphics.DrawLine(blackPen, x02, y12, x02 - 5, y12 + 10)

        myGraphics.DrawLine(blackPen, x02, y12, x02 + 5, y12 + 10)

        myGraphics.DrawLine(blackPen, x12, y02, x12 - 10, y02 - 5)
        myGraphics.DrawLine(blackPen, x12, y02, x12 - 10, y02 + 5)

        For i = 1 To xs2
            myGraphics.DrawLine(blackPen, x02 * (1 + i), y02, x02 * (1 + i), y02 + 3)
            myGraphics.DrawString(CStr(i * 10), myFont, Brushes.Black, x02 * (1 + i) - 5, y02 + 5)
        Next

        For j = 1 To k
            myGraphics.DrawLine(blackPen, x02, y12 * (ys2 + 2 - j), x02 - 3, y12 * (ys2 + 2 - j))
            If j >= 10 Then
                myGraphics.DrawString(CStr(j), myFont, Brushes.Black, x02 - 25, y12 * (ys2 + 2 - j) - 5)
            Else
                myGraphics.DrawString(CStr(j), myFont, Brushes.Black, x02 - 18, y12 * (ys2 + 2 - j) - 5)
            End If
        Next

        myGraphics.DrawString(CStr(0), myFont, Brushes.Black, x02 - 10, y02 + 5)
        myGraphics.DrawString("Money", myFont, Brushes.Black, x02 - 20, y12 - 20)
        myGraphics.DrawString("Disk", myFont, Brushes.Black, x12 - 20, y02 + 5)

        YellowStartX = x02 + 1
        ' Same mapping as the left yellow bar: the top lines up with money tick RightX and the
        ' width covers RightProbX of the 10 columns.
        YellowStartY = y12 + (y02 - y12) / (ys2 + 1) * (ys2 + 1 - RightX)
        YellowWidth = (x12 - x02) / (xs2 + 1) * RightProbX * 10
        YellowHeight = (y02 - y12) / (ys2 + 1) * RightX - 1
        myBarGraphics.FillRectangle(myBrushYellow, YellowStartX, YellowStartY, YellowWidth, YellowHeight)

        BlueStartX = x01 + YellowWidth + 1
        BlueStartY = y11 + (y01 - y11) / (ys1 + 1) * (ys1 + 1 - RightY)
        BlueWidth = (x11 - x01) / (xs1 + 1) * RightProbY * 10
        BlueHeight = (y01 - y11) / (ys1 + 1) * RightY - 1
        myBarGraphics.FillRectangle(myBrushBlue, BlueStartX, BlueStartY, BlueWidth, BlueHeight)

        myGraphics.Dispose()
        blackPen.Dispose()
        myFont.Dispose()
        myBrushYellow.Dispose()
        myBrushBlue.Dispose()
        myBarGraphics.Dispose()
    End Sub

    Private Sub PCWriter()
        ' Appends one line per choice: problem number (the file line), screen side, then the
        ' chosen lottery's X, ProbX and Y.
        Dim varfile As New System.IO.StreamWriter(PCResults, True)

        ' Write the string to the file.
        varfile.WriteLine(PCProblemNo & " " & SubChoice & " " & LotX & " " & LotProbX & " " & LotY)

        ' Close the writer and underlying file.
        varfile.Close()

    End Sub

    Private Sub PCLogWriter()
        ' Appends the button code (0 Start/Next, 1 left, 2 right), the running tick count, and the
        ' ticks since the previous logged press.
        Dim varfile As New System.IO.StreamWriter(PCClickLog, True)

        ' Write the string to the file.
        varfile.WriteLine(PCBtnCode & " " & PCLogCounter & " " & PCLogCounter - PCLogCounterP)

        ' Close the writer and underlying file.
        varfile.Close()

    End Sub

    Private Sub PCToNextProblem()
        ' Clears both charts before the Start button reappears, so the next problem is drawn on
        ' blank panels.
        PCPanelL.Refresh()
        PCPanelR.Refresh()
        ' Positions run 0 to 79; only after position 79 is answered does the else branch end the
        ' task.
        If PCSIndex < (PCTotalProblemNo - 1) Then
            PCSIndex = PCSIndex + 1
            PCProblemNo = PCSPNum(PCSIndex)
            PCControlsInvisible()
            PCStartBtn.Visible = True
        Else
            PCLogTimer.Enabled = False
            Dim varfile As New System.IO.StreamWriter(PCResults, True)
            ' Records the single value that set left/right placement for every problem in this
            ' session.
            varfile.WriteLine("Rnd Num for Lottery L/R: " & RndLR)
            varfile.Close()
            PCControlsInvisible()
            PCStartBtn.Visible = False

            ' PCCode 4 leads to Ending in PCEnterNextSection, hence "Finish".
            If Cover.PCCode = 4 Then
                PCNextSection.Text = "Finish"

            Else
                PCNextSection.Text = "Next Part"


            End If

            ' PCNextSection takes over the Start button's position and size, set in PCInterface.
            PCNextSection.Visible = True
        End If

    End Sub

    Private Sub PCControlsInvisible()
        ' Hides the lottery labels too; PCRndLotteryLR decides which of them to show again, so
        ' PCControlsVisible does not touch them.
        Label3.Visible = False
        Label4.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        Label12.Visible = False
        Label13.Visible = False

        LeftCertaintyLabel.Visible = False
        RightCertaintyLabel.Visible = False

        PCCountdownTag.Visible = False
        PCCountdown.Visible = False
        PCProbLeftTag.Visible = False
        PCProbLeft.Visible = False

        ChoiceLeft.Visible = False
        ChoiceRight.Visible = False

    End Sub

    Private Sub PCControlsVisible()
        PCCountdownTag.Visible = True
        PCCountdown.Visible = True
        PCProbLeftTag.Visible = True
        PCProbLeft.Visible = True

        ChoiceLeft.Visible = True
        ChoiceRight.Visible = True

    End Sub

    Private Sub PCShuffle()

        ' Fills the pool with problem numbers 1 to PCPLeft.
        For i = 1 To PCPLeft
            PCOriPNum.Add(i)
        Next

        ReDim PCSPNum(0 To (PCPLeft - 1))

        Dim RndIndex As Integer
        ' The loop bound is evaluated once, so it runs 80 times while PCPLeft shrinks inside it.
        For i = 0 To PCPLeft - 1
            ' Rnd is below 1, so the index is always between 0 and the current pool size minus 1.
            RndIndex = Int(Rnd() * PCPLeft)
            PCSPNum(i) = PCOriPNum(RndIndex)
            ' Removes the drawn number from the pool, so every number appears exactly once in
            ' PCSPNum. The numbers are unique, so removing by value removes the drawn entry.
            PCOriPNum.Remove(PCOriPNum(RndIndex))
            PCPLeft = PCPLeft - 1
        Next
    End Sub

    Private Sub PCInterface()
        'Set Size of PCPanelL
        PCPanelL.Width = Me.Width * (13 / 30)
        PCPanelL.Height = Me.Height * 0.6
        PCPanelL.Left = Me.Width * (1 / 30)
        PCPanelL.Top = Me.Height * 0.1

        'Set Size of PCPanelR
        PCPanelR.Width = Me.Width * (13 / 30)
        PCPanelR.Height = Me.Height * 0.6
        PCPanelR.Left = Me.Width * (1 / 30) + Me.Width * 0.5
        PCPanelR.Top = Me.Height * 0.1

        'Set Position of Labels
        Label1.Left = Me.Width * 0.25 - Label1.Width * 0.5
        Label1.Top = Me.Height * 0.05 - Label1.Height * 0.5
        Label2.Left = Me.Width * 0.75 - Label2.Width * 0.5
        Label2.Top = Me.Height * 0.05 - Label2.Height * 0.5

        'Set Size of PCStartBtn
        PCStartBtn.Width = Me.Width * 0.25
        ' The button is 0.15 of the form height. The top formula centres it in the bottom 30
        ' percent, putting its middle at 0.85 of the height.
        PCStartBtn.Height = ((Me.Height * 0.4 - Me.Height * 0.1) * 0.5)
        PCStartBtn.Left = ((Me.Width - PCStartBtn.Width) * 1 / 2)
        PCStartBtn.Top = Me.Height - PCStartBtn.Height - ((Me.Height * 0.4 - Me.Height * 0.1 - PCStartBtn.Height) * 0.5)
        ' Font size grows with the square root of the button height; for example, 150 pixels gives
        ' about 38.7 points.
        PCStartBtn.Font = New Font("Miriam Transparent", CSng(Math.Sqrt(PCStartBtn.Height * 10)), FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

        'Set Position of Left Labels
        Label3.Left = PCPanelL.Left
        ' Stacks the four left labels 10 pixels apart and centres the block vertically in the
        ' space below the left panel.
        Label3.Top = (Me.Height - (PCPanelL.Top + PCPanelL.Height) - (Label3.Height + Label4.Height + Label6.Height + Label7.Height + 90)) / 2 + PCPanelL.Top + PCPanelL.Height
        Label4.Left = PCPanelL.Left
        Label4.Top = Label3.Top + Label3.Height + 10
        Label6.Left = PCPanelL.Left
        Label6.Top = Label4.Top + Label4.Height + 10
        Label7.Left = PCPanelL.Left
        Label7.Top = Label6.Top + Label6.Height + 10

        'Set Position of Right Labels
        Label13.Left = Me.Width - Label13.Width - Label3.Left
        Label13.Top = Label7.Top
        Label12.Left = Label13.Left
        Label12.Top = Label6.Top
        Label10.Left = Label13.Left
        Label10.Top = Label4.Top
        Label9.Left = Label10.Left
        Label9.Top = Label3.Top

        ' Each certainty label takes the place of the first label in its column, since only one of
        ' them is shown at a time.
        LeftCertaintyLabel.Left = Label3.Left
        LeftCertaintyLabel.Top = Label3.Top

        RightCertaintyLabel.Left = Label9.Left
        RightCertaintyLabel.Top = Label9.Top

        'Set Countdown Timers
        PCCountdownTag.Left = 5
        PCCountdownTag.Top = 5
        PCCountdown.Left = PCCountdownTag.Left + PCCountdownTag.Width
        PCCountdown.Top = PCCountdownTag.Top

        PCProbLeftTag.Left = Me.Width - 1.7 * PCProbLeftTag.Width
        PCProbLeftTag.Top = 5
        PCProbLeft.Left = PCProbLeftTag.Left + PCProbLeftTag.Width
        PCProbLeft.Top = PCProbLeftTag.Top

        ' The choice button is two thirds of the gap between the left labels and the panel's right
        ' edge, centred in that gap, and bottom-aligned with Label7.
        ChoiceLeft.Width = (PCPanelL.Left + PCPanelL.Width - (Label7.Left + Label7.Width)) * (2 / 3)
        ChoiceLeft.Height = (Label7.Top + Label7.Height - Label3.Top) * (2 / 3)
        ChoiceLeft.Left = (PCPanelL.Left + PCPanelL.Width - (Label7.Left + Label7.Width) - ChoiceLeft.Width) / 2 + Label7.Left + Label7.Width
        ChoiceLeft.Top = Label7.Top + Label7.Height - ChoiceLeft.Height
        ChoiceLeft.Font = New Font("Miriam Transparent", CSng(Math.Sqrt(ChoiceLeft.Height * 5)), FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

        ChoiceRight.Width = ChoiceLeft.Width
        ChoiceRight.Height = ChoiceLeft.Height
        ' Centres the right button in the gap between the right panel's left edge and the right
        ' labels, mirroring the left button.
        ChoiceRight.Left = (Label13.Left - PCPanelR.Left - ChoiceRight.Width) / 2 + PCPanelR.Left
        ChoiceRight.Top = Label13.Top + Label13.Height - ChoiceRight.Height
        ChoiceRight.Font = ChoiceLeft.Font

        'Set PCNextSection
        PCNextSection.Left = PCStartBtn.Left
        PCNextSection.Top = PCStartBtn.Top
        PCNextSection.Width = PCStartBtn.Width
        PCNextSection.Height = PCStartBtn.Height

    End Sub

    Private Sub PCLogTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCLogTimer.Tick
        PCLogCounter = PCLogCounter + 1
    End Sub

    Private Sub PCTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCTimer.Tick
        ' The countdown value is kept only in the label text, so this reads, decrements and writes
        ' it back on each tick.
        Dim Countdown As Integer = PCCountdown.Text
        Countdown = Countdown - 1
        PCCountdown.Text = Countdown

        ' After five ticks from the value set on Start, the choices unlock and the countdown is
        ' hidden.
        If PCCountdown.Text = 0 Then
            PCTimer.Enabled = False
            ChoiceLeft.Enabled = True
            ChoiceRight.Enabled = True
            PCCountdown.Visible = False
            PCCountdownTag.Visible = False
        End If
    End Sub

    Private Sub PCEnterNextSection()
        ' PCCode 1 to 3 open section2 to section4 and 4 opens Ending; any other value opens no
        ' form.
        If Cover.PCCode = 1 Then
            Cover.section2.Show()

        ElseIf Cover.PCCode = 2 Then
            Cover.section3.Show()

        ElseIf Cover.PCCode = 3 Then
            Cover.section4.Show()

        ElseIf Cover.PCCode = 4 Then
            Ending.Show()

        End If

    End Sub

    Private Sub PCNextSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCNextSection.Click
        ' The next form is shown before this one closes.
        PCEnterNextSection()

        Me.Close()

    End Sub
End Class
