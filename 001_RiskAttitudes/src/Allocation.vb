''' <summary>
''' Runs a block of 81 allocation problems in which a participant splits tokens between a red and a
''' yellow option, using a slider or three shortcut buttons, and sees the resulting payouts drawn as
''' bars on a panel. Load reads one parameter line per problem from AllocationParameters.txt,
''' shuffles the problem numbers 1 to 81 and creates empty result and click-log files named from the
''' session values on Cover. Each problem runs Start, then slider or button changes, then Confirm.
''' Confirm appends a result line and either shows Start for the next problem or, after the last
''' one, shows a button that opens the part chosen by Cover.AlloCode. A tick counter timestamps each
''' logged click, and a separate countdown holds Confirm back at the start of each problem.
''' </summary>
Public Class Allocation
#Region "Variable von Rechteck und Balken- und Graphik"
    ''' <summary>
    ''' x0, y0, x1 and y1 are the pixel axis bounds set by AlloDrawPanel. y0 is the bottom of the
    ''' vertical axis and y1 its top. x0 is also one 10-unit step on the horizontal axis, and y1 is
    ''' one pound on the vertical axis. xs and ys are the step counts, 10 and 20.
    ''' </summary>
    Dim x0 As Integer
    Dim y0 As Integer
    Dim x1 As Integer
    Dim y1 As Integer
    Dim xs As Integer
    Dim ys As Integer
    ''' <summary>
    ''' Bar rectangles are recomputed on each draw. Widths are set once per problem in
    ''' AlloStartBtn_Click from the probabilities, and heights come from the money values.
    ''' </summary>
    Dim RedStartX As Single
    Dim RedStartY As Single
    Dim RedWidth As Single
    Dim RedHeight As Single
    Dim YellowStartX As Single
    Dim YellowStartY As Single
    Dim YellowWidth As Single
    Dim YellowHeight As Single
    ''' <summary>
    ''' Shared rectangle for the WhiteSmoke fill that both draw methods paint above their bar.
    ''' </summary>
    Dim DisguiseStartX As Single
    Dim DisguiseStartY As Single
    Dim DisguiseWidth As Single
    Dim DisguiseHeight As Single
#End Region

#Region "Für die Berechnung und Auswertung benötigte Variable"
    ''' <summary>
    ''' AlloExRed and AlloExYellow are rates in tenths of a pound per token, so money equals tokens
    ''' × rate / 10.
    ''' </summary>
    Dim Endow As Decimal
    Dim ProbRed As Single
    Dim ProbYellow As Single
    Dim AlloExRed As Single
    Dim AlloExYellow As Single
    Dim RedValue As Decimal
    Dim YellowValue As Decimal
    ''' <summary>
    ''' AlloProblemNo is the line index into AlloProblem for the current problem, 1 to 81, taken
    ''' from the shuffled order.
    ''' </summary>
    Dim AlloProblemNo As Integer
    Dim AlloProblem() As String
    Dim AlloTotalProblemNo As Integer
    Dim AlloResults As String
    Dim AlloClickLog As String
    ''' <summary>
    ''' Code written to the click log: 0 for Start, 1 for all red, 2 for all yellow, 3 for the equal
    ''' split and -1 for Confirm.
    ''' </summary>
    Dim AlloBtnCode As Integer
    ''' <summary>
    ''' AlloLogCounterP holds the tick count at the previous logged click, so each log line can
    ''' carry the ticks elapsed since then.
    ''' </summary>
    Dim AlloLogCounter As Integer
    Dim AlloLogCounterP As Integer
    Dim PCNo As String
    Dim Session As String
    Dim DateBox As String
    Dim MonthBox As String
    Dim YearBox As String
#End Region

#Region "Für die Durchmischung der Aufgaben benötigte Variable"
    ''' <summary>
    ''' AlloShuffle drains AlloOriPNum into AlloSPNum, the random order of problem numbers.
    ''' AlloPLeft ends at zero, and AlloSIndex is the current position in AlloSPNum.
    ''' </summary>
    Dim AlloOriPNum As New ArrayList
    Dim AlloSPNum() As Integer
    Dim AlloPLeft As Integer
    Dim AlloSIndex As Integer
#End Region

    Private Sub Allocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
#Region "Initialisierung"
        ' The size is fixed before AlloInterface runs, because it places every control as a
        ' fraction of the form's width and height.
        Me.Width = 1227
        Me.Height = 1026

        AlloInterface()

        PCNo = Cover.PCNoValue
        Session = Cover.SessionValue
        DateBox = Cover.DateValue
        MonthBox = Cover.MonthValue
        YearBox = Cover.YearValue

        ' Seeds Rnd from the PC number before the shuffle. PCNo must be numeric, or CDbl throws.
        Randomize(CDbl(PCNo))
        AlloTotalProblemNo = 81
        AlloPLeft = AlloTotalProblemNo
        AlloLogCounter = 0
        AlloLogCounterP = 0

        Dim ParameterText As String
        ParameterText = Application.StartupPath & "\AllocationParameters.txt"
        ' Each line of the parameter file is one problem, addressed by its index. Because problem
        ' numbers run 1 to 81, index 0 is never used and the file needs at least 82 lines.
        AlloProblem = IO.File.ReadAllLines(ParameterText)

        ' File names combine PC number, session and date, so reopening with the same values
        ' overwrites earlier files. The writers below create or empty each file, and all later
        ' writes append.
        AlloResults = Application.StartupPath & "\" & PCNo & "-S" & Session & "-" & DateBox & "-" & MonthBox & "-" & YearBox & "-Allo.txt"
        Dim Allo_Results_File As System.IO.StreamWriter = New System.IO.StreamWriter(AlloResults)
        Allo_Results_File.Close()

        AlloClickLog = Application.StartupPath & "\" & PCNo & "-S" & Session & "-" & DateBox & "-" & MonthBox & "-" & YearBox & "-AlloClickLog.txt"
        Dim AlloClick_Log_File As System.IO.StreamWriter = New System.IO.StreamWriter(AlloClickLog)
        AlloClick_Log_File.Close()

        AlloRefreshValues()
        ' AlloShuffle must run before the next lines, because it sizes and fills AlloSPNum.
        AlloShuffle()

        AlloSIndex = 0
        ' Points at the first problem in the shuffled order; Start reads its parameters when
        ' clicked.
        AlloProblemNo = AlloSPNum(AlloSIndex)

        AlloControlsInvisible()
        AlloStartBtn.Visible = True
        AlloNextSection.Visible = False
#End Region
    End Sub

    Private Sub AlloStartBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlloStartBtn.Click
        ' The log clock starts with the first Start and keeps running across problems until the
        ' last one is confirmed.
        If AlloLogTimer.Enabled = False Then
            AlloLogTimer.Enabled = True
        End If

        ' Logs the Start click, then makes it the reference point for the elapsed ticks on the
        ' next log line.
        AlloBtnCode = 0
        AlloLogWriter()
        AlloLogCounterP = AlloLogCounter

        Dim AlloProblemResource As String
        Dim AlloProblemParameter() As String
        AlloProblemResource = AlloProblem(AlloProblemNo)

        ' Fields are space-separated: 1 is the endowment, 2 and 3 are the red and yellow
        ' probabilities, and 4 and 5 are the per-token rates. Field 0 is not read here, and the
        ' values convert implicitly from text.
        AlloProblemParameter = AlloProblemResource.Split(" "c)
        Endow = AlloProblemParameter(1)
        AlloExRed = AlloProblemParameter(4)
        AlloExYellow = AlloProblemParameter(5)

        TokenAlloR.Text = "You have allocated " & 100 - AlloSlider.Value & " tokens to RED"
        TokenAlloY.Text = "You have allocated " & AlloSlider.Value & " tokens to YELLOW"
        MoneyAlloR.Text = "That is £" & RedValue & " with chance " & ProbRed
        MoneyAlloY.Text = "That is £" & YellowValue & " with chance " & ProbYellow
        EndowmentLabel.Text = Endow & " tokens"
        ' Rates are stored in tenths of a pound, so a rate of 1.5 shows as 15 pence.
        AlloExXTag.Text = "Red: One token = " & AlloExRed * 10 & " pence"
        AlloExYTag.Text = "Yellow: One token = " & AlloExYellow * 10 & " pence"

        ' The probabilities must be set before the bar widths below and before AlloInitiation
        ' rewrites the money labels with them.
        ProbRed = AlloProblemParameter(2)
        ProbYellow = AlloProblemParameter(3)

        ' AlloDrawPanel must run before the widths are computed, because it sets x0, x1 and xs.
        AlloDrawPanel()
        AlloControlsVisible()
        AlloStartBtn.Visible = False
        ' Start becomes the Next button and moves onto Confirm's spot. It stays hidden until this
        ' problem is confirmed.
        AlloStartBtn.Text = "Next"
        AlloStartBtn.Top = AllocationConfirm.Top
        AlloStartBtn.Left = AllocationConfirm.Left
        AlloStartBtn.Width = AllocationConfirm.Width
        AlloStartBtn.Height = AllocationConfirm.Height

        ' (x1 - x0)/(xs + 1) equals x0, one 10-unit step, so probability p gives a bar reaching
        ' the p × 100 tick. With the form 1227 pixels wide, x0 is 41, and ProbRed 0.5 gives 41 × 5
        ' = 205 pixels. The yellow bar starts where the red bar ends.
        RedWidth = (x1 - x0) / (xs + 1) * ProbRed * 10
        YellowWidth = (x1 - x0) / (xs + 1) * ProbYellow * 10

        AlloInitiation()
        AlloDisableEnable()

        ' Starts the countdown. Confirm stays hidden until AlloTimer_Tick brings the countdown to
        ' 0.
        AlloCountdown.Text = 5
        AlloTimer.Enabled = True
        AllocationConfirm.Enabled = False
        AllocationConfirm.Visible = False
        ' Shows the problems still to come after this one; on the first problem, index 0 gives
        ' 80/81.
        AlloProbLeft.Text = (AlloTotalProblemNo - (AlloSIndex + 1)) & "/" & AlloTotalProblemNo
    End Sub

    ''' <summary>
    ''' The slider value is the yellow token count, and 100 minus it is the red count. Money is
    ''' tokens × rate / 10, rounded to pence: a value of 40 with AlloExRed 1.5 gives 60 red tokens
    ''' and £9. Slider moves are not written to the click log.
    ''' </summary>
    Private Sub AlloSlider_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlloSlider.Scroll
        AlloRefreshValues()
        RedValue = System.Math.Round((100 - AlloSlider.Value) * AlloExRed / 10, 2)
        YellowValue = System.Math.Round((AlloSlider.Value) * AlloExYellow / 10, 2)
        TokenAlloR.Text = "You have allocated " & 100 - AlloSlider.Value & " tokens to RED"
        TokenAlloY.Text = "You have allocated " & AlloSlider.Value & " tokens to YELLOW"
        MoneyAlloR.Text = "That is £" & RedValue & " with chance " & ProbRed
        MoneyAlloY.Text = "That is £" & YellowValue & " with chance " & ProbYellow
        AlloDisableEnable()
        AlloDrawRed()
        AlloDrawYellow()
        AlloEnableConfirm()
    End Sub

    Private Sub Equal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Equal.Click
        AlloBtnCode = 3
        AlloLogWriter()
        AlloLogCounterP = AlloLogCounter

        ' Endow / 2 is stored into the integer slider value, so an odd endowment is rounded there,
        ' while the money below uses the exact half.
        AlloSlider.Value = Endow / 2
        AlloRefreshValues()
        RedValue = System.Math.Round(((Endow / 2) * AlloExRed / 10), 2)
        YellowValue = System.Math.Round(((Endow / 2) * AlloExYellow / 10), 2)
        TokenAlloR.Text = "You have allocated " & 100 - AlloSlider.Value & " tokens to RED"
        TokenAlloY.Text = "You have allocated " & AlloSlider.Value & " tokens to YELLOW"
        MoneyAlloR.Text = "That is £" & RedValue & " with chance " & ProbRed
        MoneyAlloY.Text = "That is £" & YellowValue & " with chance " & ProbYellow
        AlloDisableEnable()
        AlloDrawRed()
        AlloDrawYellow()
        AlloEnableConfirm()
    End Sub

    Private Sub AllR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllR.Click
        AlloBtnCode = 1
        AlloLogWriter()
        AlloLogCounterP = AlloLogCounter

        ' A value of 0 puts every token on red, so yellow pays nothing.
        AlloSlider.Value = 0
        AlloRefreshValues()
        RedValue = System.Math.Round((Endow * AlloExRed / 10), 2)
        YellowValue = 0
        TokenAlloR.Text = "You have allocated " & 100 - AlloSlider.Value & " tokens to RED"
        TokenAlloY.Text = "You have allocated " & AlloSlider.Value & " tokens to YELLOW"
        MoneyAlloR.Text = "That is £" & RedValue & " with chance " & ProbRed
        MoneyAlloY.Text = "That is £" & YellowValue & " with chance " & ProbYellow
        AlloDisableEnable()
        AlloDrawRed()
        AlloDrawYellow()
        AlloEnableConfirm()
    End Sub

    Private Sub AllY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllY.Click
        AlloBtnCode = 2
        AlloLogWriter()
        AlloLogCounterP = AlloLogCounter

        ' Setting the slider to Endow puts every token on yellow, so red is 0 and yellow gets
        ' Endow × rate / 10.
        AlloSlider.Value = Endow
        AlloRefreshValues()
        RedValue = 0
        YellowValue = System.Math.Round((Endow * AlloExYellow / 10), 2)
        TokenAlloR.Text = "You have allocated " & 100 - AlloSlider.Value & " tokens to RED"
        TokenAlloY.Text = "You have allocated " & AlloSlider.Value & " tokens to YELLOW"
        MoneyAlloR.Text = "That is £" & RedValue & " with chance " & ProbRed
        MoneyAlloY.Text = "That is £" & YellowValue & " with chance " & ProbYellow
        AlloDisableEnable()
        AlloDrawRed()
        AlloDrawYellow()
        AlloEnableConfirm()
    End Sub

    Private Sub AllocationConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllocationConfirm.Click
        ' The result line uses the slider and money values exactly as they stand when Confirm is
        ' clicked.
        AlloBtnCode = -1
        AlloLogWriter()
        AlloLogCounterP = AlloLogCounter
        AlloWriter()
        AlloToNextProblem()
    End Sub

#Region "Subs"
    ''' <summary>
    ''' Draws the axes, arrowheads and tick labels straight onto the panel surface. Drawings made
    ''' through CreateGraphics are not kept and are lost on the next repaint, which is how
    ''' AlloToNextProblem clears a problem.
    ''' </summary>
    Private Sub AlloDrawPanel()
        xs = 10
        ys = 20

        ' With the default 532 × 616 panel, x0 = 41, x1 = 492, y1 = 26 and y0 = 572.
        x0 = AlloPanel.Width / (xs + 3)
        y1 = AlloPanel.Height / (ys + 3.5)

        x1 = x0 * (xs + 2)
        y0 = y1 * (ys + 2)

        Dim dc As Graphics
        dc = AlloPanel.CreateGraphics
        Dim MyPen As New Pen(Color.Black, 2)
        Dim MyFont As New Font("Arial", 10)
        MyPen.DashStyle = Drawing.Drawing2D.DashStyle.Solid


        dc.DrawLine(MyPen, x0, y0, x0, y1)
        dc.DrawLine(MyPen, x0, y0, x1, y0)

        dc.DrawLine(MyPen, x0, y1, x0 - 5, y1 + 10)
        dc.DrawLine(MyPen, x0, y1, x0 + 5, y1 + 10)

        dc.DrawLine(MyPen, x1, y0, x1 - 10, y0 - 5)
        dc.DrawLine(MyPen, x1, y0, x1 - 10, y0 + 5)


        ' Ten ticks at multiples of x0, labelled 10 to 100.
        For i = 1 To xs
            dc.DrawLine(MyPen, x0 * (1 + i), y0, x0 * (1 + i), y0 + 3)
            dc.DrawString((i * 10), MyFont, Brushes.Black, x0 * (1 + i) - 5, y0 + 5)
        Next

        ' Draws one tick per pound up to the largest payout the problem allows, Endow × the larger
        ' rate / 10; Endow 100 with rate 1.5 gives 15 ticks. Tick k sits k × y1 above y0, and
        ' two-digit labels start further left.
        For k = 1 To Endow * Math.Max(AlloExRed, AlloExYellow) / 10
            dc.DrawLine(MyPen, CSng(x0), CSng(y1 * (ys + 2 - k)), CSng(x0 - 3), CSng(y1 * (ys + 2 - k)))

            If k >= 10 Then
                dc.DrawString(k, MyFont, Brushes.Black, CSng(x0 - 25), CSng(y1 * (ys + 2 - k) - 5))
            Else
                dc.DrawString(k, MyFont, Brushes.Black, CSng(x0 - 18), CSng(y1 * (ys + 2 - k) - 5))
            End If
        Next

        dc.DrawString(0, MyFont, Brushes.Black, x0 - 10, y0 + 5)

        dc.DrawString("Money", MyFont, Brushes.Black, x0 - 20, y1 - 16)

        dc.DrawString("Disk", MyFont, Brushes.Black, x1 - 15, y0 + 5)
        dc.Dispose()
        MyPen.Dispose()
        MyFont.Dispose()
    End Sub

    Private Sub AlloDrawRed()
#Region "Modife Region"
        Dim gr As Graphics
        gr = AlloPanel.CreateGraphics

        Dim bc As SolidBrush = New SolidBrush(Color.Red)
        Dim sc As SolidBrush = New SolidBrush(Color.WhiteSmoke)
#End Region

#Region "Draw Red"
        ' One pound is (y0 - y1)/(ys + 1), which equals y1 pixels, so the bar top lands on the
        ' RedValue tick. With y1 = 26 and £9, the bar spans 338 to 571, one pixel above the axis
        ' line.
        RedStartX = x0 + 1
        RedStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - RedValue)
        RedHeight = (y0 - y1) / (ys + 1) * RedValue - 1

        gr.FillRectangle(bc, RedStartX, RedStartY, RedWidth, RedHeight)
#End Region

#Region "Disguise Red"
        ' Drawing never clears earlier bars, so the column is painted WhiteSmoke from the £20
        ' level down to just above the new bar top. This erases a taller bar left by a previous
        ' move; for £9 the fill covers 52 to 336.
        DisguiseStartX = RedStartX
        DisguiseStartY = y1 + (y0 - y1) / (ys + 1)
        DisguiseWidth = RedWidth
        DisguiseHeight = (y0 - y1) * (ys / (ys + 1)) - RedHeight - 2

        gr.FillRectangle(sc, DisguiseStartX, DisguiseStartY, DisguiseWidth, DisguiseHeight)
#End Region

        gr.Dispose()
        bc.Dispose()
        sc.Dispose()
    End Sub

    Private Sub AlloDrawYellow()
#Region "Modifed Region"
        Dim gr As Graphics
        gr = AlloPanel.CreateGraphics

        Dim bc As SolidBrush = New SolidBrush(Color.Yellow)
        Dim sc As SolidBrush = New SolidBrush(Color.WhiteSmoke)
#End Region

#Region "Draw Yellow"
        ' Yellow sits directly right of the red bar and uses the same height scale and cover fill
        ' as AlloDrawRed.
        YellowStartX = x0 + RedWidth
        YellowStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - YellowValue)
        YellowHeight = (y0 - y1) / (ys + 1) * YellowValue - 1

        gr.FillRectangle(bc, YellowStartX, YellowStartY, YellowWidth, YellowHeight)
#End Region

#Region "Disguise Yellow"
        DisguiseStartX = YellowStartX
        DisguiseStartY = y1 + (y0 - y1) / (ys + 1)
        DisguiseWidth = YellowWidth
        DisguiseHeight = (y0 - y1) * (ys / (ys + 1)) - YellowHeight - 2

        gr.FillRectangle(sc, DisguiseStartX, DisguiseStartY, DisguiseWidth, DisguiseHeight)
#End Region

        gr.Dispose()
        bc.Dispose()
        sc.Dispose()
    End Sub

    Private Sub AlloEnableConfirm()
        ' The text is compared with 0 numerically, so Confirm appears only once the countdown has
        ' run out. The input handlers also call this, and it does nothing before then.
        If AlloCountdown.Text = 0 Then
            AllocationConfirm.Visible = True
            AllocationConfirm.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens each problem at the equal split, like the Equal button but without logging.
    ''' </summary>
    Private Sub AlloInitiation()
        AlloSlider.Value = Endow / 2
        AlloRefreshValues()
        RedValue = System.Math.Round(((Endow / 2) * AlloExRed / 10), 2)
        YellowValue = System.Math.Round(((Endow / 2) * AlloExYellow / 10), 2)
        TokenAlloR.Text = "You have allocated " & 100 - AlloSlider.Value & " tokens to RED"
        TokenAlloY.Text = "You have allocated " & AlloSlider.Value & " tokens to YELLOW"
        MoneyAlloR.Text = "That is £" & RedValue & " with chance " & ProbRed
        MoneyAlloY.Text = "That is £" & YellowValue & " with chance " & ProbYellow
        AlloDrawRed()
        AlloDrawYellow()
        AlloEnableConfirm()
    End Sub

    ''' <summary>
    ''' Re-enables all three shortcuts, then disables the one matching the current split. The checks
    ''' run in order, so with Endow 0 only Equal is disabled; with Endow 100 and a value of 50,
    ''' Equal is disabled.
    ''' </summary>
    Private Sub AlloDisableEnable()
        Equal.Enabled = True
        AllR.Enabled = True
        AllY.Enabled = True
        If AlloSlider.Value = Endow / 2 Then
            Equal.Enabled = False
        ElseIf AlloSlider.Value = 0 Then
            AllR.Enabled = False
        ElseIf AlloSlider.Value = Endow Then
            AllY.Enabled = False
        End If
    End Sub

    Private Sub AlloToNextProblem()
        ' Refresh repaints the panel, erasing the bars and axes drawn through CreateGraphics
        ' before the next Start.
        AlloPanel.Refresh()
        ' AlloSIndex is the position in the shuffled order, 0 to 80. After the last problem only
        ' the next-part button is shown.
        If AlloSIndex < (AlloTotalProblemNo - 1) Then
            AlloSIndex = AlloSIndex + 1
            AlloProblemNo = AlloSPNum(AlloSIndex)
            AlloControlsInvisible()
            AlloStartBtn.Visible = True
        Else
            AlloLogTimer.Enabled = False
            AlloControlsInvisible()
            AlloStartBtn.Visible = False


            ' AlloCode 4 makes the button read Finish, and AlloEnterNextSection then opens Ending.
            If Cover.AlloCode = 4 Then
                AlloNextSection.Text = "Finish"
            Else
                AlloNextSection.Text = "Next Part"
            End If
            AlloNextSection.Visible = True

        End If
        ' Clears the money values so none carry into the next problem.
        AlloRefreshValues()
    End Sub

    Private Sub AlloWriter()
        Dim Allo_Results_File As System.IO.StreamWriter = New System.IO.StreamWriter(AlloResults, True)

        ' Writes one space-separated line per confirmed problem: problem number, red tokens, red
        ' pounds, yellow tokens, yellow pounds, ProbRed, red rate and yellow rate. ProbYellow is
        ' not written.
        Allo_Results_File.WriteLine(AlloProblemNo & " " & 100 - AlloSlider.Value & " " & RedValue & " " & AlloSlider.Value & " " & YellowValue & " " & ProbRed & " " & AlloExRed & " " & AlloExYellow)

        Allo_Results_File.Close()
    End Sub

    Private Sub AlloLogWriter()
        Dim AlloClick_Log_File As System.IO.StreamWriter = New System.IO.StreamWriter(AlloClickLog, True)

        ' Writes the button code, the current tick and the ticks since the previous logged click;
        ' a Confirm at tick 120 after a Start at 95 writes -1 120 25. Callers update
        ' AlloLogCounterP only after this call.
        AlloClick_Log_File.WriteLine(AlloBtnCode & " " & AlloLogCounter & " " & AlloLogCounter - AlloLogCounterP)

        AlloClick_Log_File.Close()
    End Sub

    Private Sub AlloRefreshValues()
        RedValue = 0
        YellowValue = 0
    End Sub

    Private Sub AlloControlsInvisible()
        Label1.Visible = False
        Label2.Visible = False
        MoneyAlloR.Visible = False
        TokenAlloR.Visible = False
        MoneyAlloY.Visible = False
        TokenAlloY.Visible = False
        Label10.Visible = False
        EndowmentLabel.Visible = False
        Equal.Visible = False
        AllR.Visible = False
        AllY.Visible = False
        AllocationConfirm.Visible = False
        AlloCountdown.Visible = False
        AlloCountdownTag.Visible = False
        AlloExXTag.Visible = False
        AlloExYTag.Visible = False
        AlloSlider.Visible = False
        AlloProbLeftTag.Visible = False
        AlloProbLeft.Visible = False
    End Sub

    Private Sub AlloControlsVisible()
        Label1.Visible = True
        Label2.Visible = True
        MoneyAlloR.Visible = True
        TokenAlloR.Visible = True
        MoneyAlloY.Visible = True
        TokenAlloY.Visible = True
        Label10.Visible = True
        EndowmentLabel.Visible = True
        Equal.Visible = True
        AllR.Visible = True
        AllY.Visible = True
        AlloCountdown.Visible = True
        AlloCountdownTag.Visible = True
        AlloExXTag.Visible = True
        AlloExYTag.Visible = True
        AlloSlider.Visible = True
        AlloProbLeftTag.Visible = True
        AlloProbLeft.Visible = True
    End Sub

    ''' <summary>
    ''' Draws without replacement: each pass picks a random position among the numbers left, copies
    ''' that number and removes it by value. The loop bound is taken once at entry, so all 81 passes
    ''' run even though AlloPLeft shrinks, giving a permutation of 1 to 81.
    ''' </summary>
    Private Sub AlloShuffle()
        For i = 1 To AlloPLeft
            AlloOriPNum.Add(i)
        Next
        ReDim AlloSPNum(AlloPLeft - 1)
        Dim r As Integer
        For i = 0 To AlloPLeft - 1
            r = Int(Rnd() * AlloPLeft)
            AlloSPNum(i) = AlloOriPNum(r)
            AlloOriPNum.Remove(AlloOriPNum(r))
            AlloPLeft = AlloPLeft - 1
        Next
    End Sub

    ''' <summary>
    ''' The panel takes the right half of the form from 10% down, Start is centred vertically on the
    ''' left, Confirm sits under the panel's middle third, and the labels stack down the left
    ''' column. Font size grows with the square root of button height, so a 102-pixel Start gets
    ''' about 32 points.
    ''' </summary>
    Private Sub AlloInterface()
        AlloPanel.Width = Me.Width * (13 / 30)
        AlloPanel.Height = Me.Height * 0.6
        AlloPanel.Left = Me.Width * 0.5
        AlloPanel.Top = Me.Height * 0.1

        AlloStartBtn.Width = (Me.Width - AlloPanel.Left) / 3
        AlloStartBtn.Height = AlloStartBtn.Width / 2
        AlloStartBtn.Left = AlloStartBtn.Width
        AlloStartBtn.Top = (Me.Height - AlloStartBtn.Height) / 2
        AlloStartBtn.Font = New System.Drawing.Font("Miriam Transparent", Math.Sqrt(AlloStartBtn.Height * 10), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        AllocationConfirm.Width = AlloPanel.Width / 3
        AllocationConfirm.Height = (Me.Height - (AlloPanel.Top + AlloPanel.Height)) / 3
        AllocationConfirm.Left = AlloPanel.Left + (AlloPanel.Width / 3)
        AllocationConfirm.Top = AlloPanel.Top + AlloPanel.Height + AllocationConfirm.Height
        AllocationConfirm.Font = New System.Drawing.Font("Miriam Transparent", Math.Sqrt(AllocationConfirm.Height * 5), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        AlloExXTag.Left = 35
        AlloExXTag.Top = AlloCountdownTag.Top + AlloCountdownTag.Height + 35
        AlloExYTag.Left = AlloExXTag.Left
        AlloExYTag.Top = AlloExXTag.Top + AlloExXTag.Height + 5

        Label10.Left = AlloExYTag.Left
        Label10.Top = AlloExYTag.Top + AlloExYTag.Height + 5
        EndowmentLabel.Top = Label10.Top
        EndowmentLabel.Left = Label10.Left + Label10.Width

        TokenAlloR.Left = Label10.Left
        TokenAlloR.Top = Label10.Top + (Label10.Height * 3)
        MoneyAlloR.Left = Label10.Left
        MoneyAlloR.Top = TokenAlloR.Top + (TokenAlloR.Height * 1.5)

        TokenAlloY.Left = Label10.Left
        TokenAlloY.Top = MoneyAlloR.Top + (MoneyAlloR.Height * 2.5)
        MoneyAlloY.Left = Label10.Left
        MoneyAlloY.Top = TokenAlloY.Top + (TokenAlloY.Height * 1.5)

        Label1.Left = Label10.Left
        Label1.Top = MoneyAlloY.Top + (MoneyAlloY.Height * 4)
        AlloSlider.Left = Label1.Left + (Label1.Width * 1.2)
        AlloSlider.Top = Label1.Top + 10
        Label2.Left = AlloSlider.Left + AlloSlider.Width + (Label1.Width * 0.2)
        Label2.Top = Label1.Top

        Equal.Left = Label10.Left + 20
        Equal.Top = Label2.Top + (Label2.Height * 3)
        AllR.Left = Equal.Left + (Equal.Width * 1.5)
        AllR.Top = Equal.Top
        AllY.Left = AllR.Left + (Equal.Width * 1.5)
        AllY.Top = Equal.Top

        AlloCountdownTag.Left = 5
        AlloCountdownTag.Top = 5
        AlloCountdown.Left = AlloCountdownTag.Left + AlloCountdownTag.Width
        AlloCountdown.Top = AlloCountdownTag.Top

        AlloProbLeftTag.Left = Me.Width - 1.7 * AlloProbLeftTag.Width
        AlloProbLeftTag.Top = 5
        AlloProbLeft.Left = AlloProbLeftTag.Left + AlloProbLeftTag.Width
        AlloProbLeft.Top = AlloProbLeftTag.Top

        ' The next-section button takes Confirm's exact rectangle, as Start does once a problem
        ' begins, so the advancing button always appears in one spot.
        AlloNextSection.Left = AllocationConfirm.Left
        AlloNextSection.Top = AllocationConfirm.Top
        AlloNextSection.Width = AllocationConfirm.Width
        AlloNextSection.Height = AllocationConfirm.Height
    End Sub
#End Region

    Private Sub AlloLogTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlloLogTimer.Tick
        ' Counts only while enabled, from the first Start to the last Confirm; the tick length is
        ' set on the timer itself.
        AlloLogCounter = AlloLogCounter + 1
    End Sub

    Private Sub AlloTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlloTimer.Tick
        Dim Counter As Integer
        ' The countdown lives in the label text itself. At 0 the timer stops, Confirm appears and
        ' the countdown is hidden.
        Counter = CInt(AlloCountdown.Text)
        Counter = Counter - 1
        AlloCountdown.Text = Counter
        If AlloCountdown.Text = 0 Then
            AlloTimer.Enabled = False
            AlloEnableConfirm()
            AlloCountdown.Visible = False
            AlloCountdownTag.Visible = False
        End If
    End Sub

    Private Sub AlloEnterNextSection()
        ' Cover.AlloCode picks the form that follows: 1 to 3 open section2 to section4, 4 opens
        ' Ending, and any other value opens nothing.
        If Cover.AlloCode = 1 Then
            Cover.section2.Show()
        ElseIf Cover.AlloCode = 2 Then
            Cover.section3.Show()
        ElseIf Cover.AlloCode = 3 Then
            Cover.section4.Show()
        ElseIf Cover.AlloCode = 4 Then
            Ending.Show()
        End If
    End Sub

    Private Sub AlloNextSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlloNextSection.Click
        ' The next form is shown before this one closes.
        AlloEnterNextSection()
        Me.Close()
    End Sub
End Class
