''' <summary>
''' Runs a sequence of 54 selling-price problems, each a two-outcome lottery read from
''' BDMParameters.txt, and records the price chosen for each. On load it reads the parameters,
''' creates or empties a results file and a click-log file named from Cover's PC, session and date
''' values, seeds Rnd from the PC number and shuffles the problem order. Each Start click parses the
''' current problem, draws the axes and the initial bar, and runs a five-tick countdown before
''' Confirm appears. Slider scrolls recompute the split probabilities and redraw the coloured
''' picture. Confirm appends a result line and moves to the next shuffled problem; after the last
''' one, BDMNextSection opens the form chosen by Cover.BDMCode.
''' </summary>
Public Class BDM
    Inherits System.Windows.Forms.Form
    '-----------------------------------------------------------------------------BDM Controls--
    Dim x01 As Integer, y01 As Integer, x11 As Integer, y11 As Integer, xs1 As Integer, ys1 As Integer
    ''' <summary>
    ''' Axis geometry of BDMPanelR, set in BDMDrawPanelR and reused by BDMDrawWhileScroll, so a
    ''' slider redraw depends on BDMDrawPanelR having run for the current problem.
    ''' </summary>
    Dim x02 As Integer, y02 As Integer, x12 As Integer, y12 As Integer, xs2 As Integer, ys2 As Integer
    ''' <summary>
    ''' LotX and LotY are the two outcomes and LotProbX is the chance of LotX; the NLotProb fields
    ''' are recomputed on every slider scroll.
    ''' </summary>
    Dim LotX As Single, LotY As Single, LotProbX As Single, LotProbY As Single, NLotProbX As Single
    Dim NLotProbY As Single, NLotProbZ As Single
    Dim RedStartX As Single, RedStartY As Single, RedWidth As Single, RedHeight As Single
    Dim YellowStartX As Single, YellowStartY As Single, YellowWidth As Single, YellowHeight As Single
    Dim DisguiseStartX As Single, DisguiseStartY As Single, DisguiseWidth As Single, DisguiseHeight As Single
    Dim DisguiseRStartX As Single, DisguiseRStartY As Single, DisguiseRWidth As Single, DisguiseRHeight As Single
    Dim DisguiseYStartX As Single, DisguiseYStartY As Single, DisguiseYWidth As Single, DisguiseYHeight As Single
    Dim DisguiseBStartX As Single, DisguiseBStartY As Single, DisguiseBWidth As Single, DisguiseBHeight As Single
    ''' <summary>
    ''' SellValue moves in 0.1 steps between SellValueMin and SellValueMax; SellPrice is its Single
    ''' copy stored at Confirm.
    ''' </summary>
    Dim SellValue As Decimal, SellValueMin As Decimal, SellValueMax As Decimal, SellPrice As Single
    '-----------------------------------------------------------------------------BDM Variables--
    Dim SellPrices() As Single
    Dim k As Integer, BDMProblemNo As Integer, BDMProblem() As String, BDMP() As String
    ''' <summary>
    ''' BDMBtnCode is written to the click log: 0 for Start, -1 for Confirm.
    ''' </summary>
    Dim BDMResults As String, BDMClickLog As String, BDMLogCounter As Integer, BDMLogCounterP As Integer, BDMBtnCode As Integer
    Dim PCNo As String, Session As String, DateBox As String, MonthBox As String, YearBox As String
    ''' <summary>
    ''' BDMSPNum holds problem numbers 1..54 in shuffled order, and BDMSIndex is the position in it.
    ''' BDMPLeft only counts down during the shuffle and ends at 0.
    ''' </summary>
    Dim BDMTotalProblemNo As Integer, BDMOriPNum As New Collections.ArrayList, BDMSPNum() As Integer, BDMPLeft As Integer, BDMSIndex As Integer
    '-----------------------------------------------------------------------------BDM Procedures--
    Private Sub BDM_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The size is set before BDMInterface because the whole layout is computed as fractions of
        ' Me.Width and Me.Height.
        Width = 1227
        Height = 1026
        BDMInterface()
        PCNo = Cover.PCNoValue
        Session = Cover.SessionValue
        DateBox = Cover.DateValue
        MonthBox = Cover.MonthValue
        YearBox = Cover.YearValue
        ' Seeding from the PC number gives the same shuffled order each time the same PC number is
        ' used.
        Randomize(PCNo)
        BDMTotalProblemNo = 54
        ReDim SellPrices(BDMTotalProblemNo)
        BDMLogCounter = 0
        BDMLogCounterP = 0

        Dim BDMParameters As String = Application.StartupPath & "\BDMParameters.txt"
        BDMProblem = IO.File.ReadAllLines(BDMParameters)

        BDMResults = Application.StartupPath & "\" & PCNo & "-S" & Session & "-" & DateBox & "-" & MonthBox & "-" & YearBox & "-" & "BDM.txt"
        ' Opening without append creates the file or empties an existing one with the same name,
        ' so every later write appends.
        Dim FileWrite = New System.IO.StreamWriter(BDMResults)
        FileWrite.Close()
        BDMClickLog = Application.StartupPath & "\" & PCNo & "-S" & Session & "-" & DateBox & "-" & MonthBox & "-" & YearBox & "-" & "BDMClickLog.txt"
        Dim LogFileWrite = New System.IO.StreamWriter(BDMClickLog)
        LogFileWrite.Close()

        ' BDMShuffle reads BDMPLeft as the number of problems to shuffle, so it must be set first.
        BDMPLeft = BDMTotalProblemNo
        BDMShuffle()
        BDMSIndex = 0
        BDMProblemNo = BDMSPNum(BDMSIndex)

        BDMControlsInvisible()
        BDMStartBtn.Visible = True
        BDMNextSection.Visible = False
    End Sub

    ''' <summary>
    ''' Starts the current problem: logs the click, loads the lottery, draws the panel and hides
    ''' Confirm until the countdown ends.
    ''' </summary>
    Private Sub BDMStartBtn_Click(sender As System.Object, e As System.EventArgs) Handles BDMStartBtn.Click
        ' The log timer starts on the first Start click and runs until the last Confirm, so log
        ' counts are measured from that click.
        If BDMLogTimer.Enabled = False Then
            BDMLogTimer.Enabled = True
        End If
        BDMBtnCode = 0
        BDMLogWriter()
        ' Each log line carries the ticks since the previous logged click, so the reference is
        ' reset after every write.
        BDMLogCounterP = BDMLogCounter

        ' Fields are space-separated: field 1 is LotX, field 2 is its probability and field 3 is
        ' LotY; field 0 is not read.
        BDMP = BDMProblem(BDMProblemNo).Split(" "c)
        LotX = CSng(BDMP(1))
        LotProbX = CSng(BDMP(2))
        LotY = CSng(BDMP(3))
        ' For example, LotProbX 0.3 gives LotProbY 0.7.
        LotProbY = 1 - LotProbX
        ' The y-axis tick count comes from the same field as LotY.
        k = CInt(BDMP(3))
        ' The slider always runs from the lower outcome to the higher one, whichever of the two is
        ' listed first.
        If LotX <= LotY Then
            SellValueMin = LotX
            SellValueMax = LotY
        Else
            SellValueMin = LotY
            SellValueMax = LotX
        End If
        SellValue = SellValueMin

        BDMDrawPanelR()

        BDMControlsVisible()
        BDMStartBtn.Visible = False
        BDMStartBtn.Text = "Next"
        BDMConfirmBtn.Enabled = False
        BDMCountdown.Text = 5
        BDMTimer.Enabled = True

        ' Shows the problems left after the current one, so the first problem shows 53/54.
        BDMProbLeft.Text = CStr(BDMTotalProblemNo - (BDMSIndex + 1)) & "/" & CStr(BDMTotalProblemNo)

        ' The slider moves in tenths: LotX 2 and LotY 8 give a range of 6 and a Maximum of 60, so
        ' slider values 0..60 map to 2.0..8.0.
        BDMSlider.LargeChange = (SellValueMax - SellValueMin)
        BDMSlider.Maximum = BDMSlider.LargeChange * 10
        BDMSlider.Value = 0
    End Sub
    ''' <summary>
    ''' Stores the chosen price, appends the result line, clears the panel and either queues the
    ''' next shuffled problem or shows the section button.
    ''' </summary>
    Private Sub BDMConfirmBtn_Click(sender As System.Object, e As System.EventArgs) Handles BDMConfirmBtn.Click
        BDMBtnCode = -1
        BDMLogWriter()
        BDMLogCounterP = BDMLogCounter

        SellPrice = CSng(SellValue)
        SellPrices(BDMProblemNo) = SellPrice

        BDMWriter()

        ' Repainting wipes the shapes drawn through CreateGraphics, so the next problem starts on
        ' an empty panel.
        BDMPanelR.Refresh()

        ' Index 53 is the last position in BDMSPNum.
        If BDMSIndex < (BDMTotalProblemNo - 1) Then
            BDMSIndex = BDMSIndex + 1
            BDMProblemNo = BDMSPNum(BDMSIndex)
            BDMStartBtn.Visible = True
        Else
            BDMLogTimer.Enabled = False
            BDMStartBtn.Visible = False
            ' Code 4 opens Ending in BDMEnterNextSection, so the button reads Finish.
            If Cover.BDMCode = 4 Then
                BDMNextSection.Text = "Finish"
            Else
                BDMNextSection.Text = "Next Part"
            End If
            BDMNextSection.Visible = True
        End If

        BDMControlsInvisible()

    End Sub
    ''' <summary>
    ''' The panel is split into 13 columns and 18 rows. The origin is one column in and 17 rows
    ''' down, and the x axis ends at column 12. For a 736-pixel-wide panel, x02 = 736/13 rounds to
    ''' 57 and x12 = 684.
    ''' </summary>
    Private Sub BDMDrawPanelR()
        Dim Shape1 As Graphics = BDMPanelR.CreateGraphics, AxisColor As New Pen(Color.Black, 2)
        Dim AxisNumber As New Font("Arial", 10), BarShape As Graphics = BDMPanelR.CreateGraphics
        Dim BlueBrush As New SolidBrush(Color.Blue)
        '-----------------------------------------------------Setting out x, y axis as well as the unit spaces--
        xs2 = 10
        ys2 = 15
        x02 = BDMPanelR.Width / (xs2 + 3)
        y12 = BDMPanelR.Height / (ys2 + 3)
        x12 = x02 * (xs2 + 2)
        y02 = y12 * (ys2 + 2)
        '-----------------------------------------------------Drawing the x, y axis as well as the number on each unit--

        AxisColor.DashStyle = Drawing2D.DashStyle.Solid
        Shape1.DrawLine(AxisColor, x02, y02, x02, y12)
        Shape1.DrawLine(AxisColor, x02, y02, x12, y02)
        Shape1.DrawLine(AxisColor, x02, y12, x02 - 5, y12 + 10)
        Shape1.DrawLine(AxisColor, x02, y12, x02 + 5, y12 + 10)
        Shape1.DrawLine(AxisColor, x12, y02, x12 - 10, y02 - 5)
        Shape1.DrawLine(AxisColor, x12, y02, x12 - 10, y02 + 5)
        ' Ten x ticks labelled 10 to 100 sit one column apart, so the bars below span exactly
        ' these 10 columns.
        For Lot = 1 To xs2
            Shape1.DrawLine(AxisColor, x02 * (1 + Lot), y02, x02 * (1 + Lot), y02 + 3)
            Shape1.DrawString(CStr(Lot * 10), AxisNumber, Brushes.Black, x02 * (1 + Lot) - 5, y02 + 5)
        Next Lot
        '-----------------------------------------------------Drawing the x, y axis as well as the number on each unit--
        For Lot = 1 To k
            Shape1.DrawLine(AxisColor, x02, y12 * (ys2 + 2 - Lot), x02 - 3, y12 * (ys2 + 2 - Lot))
            If Lot >= 10 Then
                Shape1.DrawString(CStr(Lot), AxisNumber, Brushes.Black, x02 - 25, y12 * (ys2 + 2 - Lot) - 5)
            Else
                Shape1.DrawString(CStr(Lot), AxisNumber, Brushes.Black, x02 - 18, y12 * (ys2 + 2 - Lot) - 5)
            End If
        Next Lot
        Shape1.DrawString("0", AxisNumber, Brushes.Black, x02 - 10, y02 + 5)
        Shape1.DrawString("Money", AxisNumber, Brushes.Black, x02 - 20, y12 - 20)
        Shape1.DrawString("Disk", AxisNumber, Brushes.Black, x12 - 25, y02 + 10)

        ' Since y02 = 17·y12, a value v maps to pixel y12·(17 − v), matching the tick rows. The
        ' trapezoid runs from SellValue on the left to LotY on the right across all 10 columns.
        Dim P2 As New Point(x02 + 1, CInt((y12 + ((y02 - y12) / (ys2 + 1)) * CDbl(ys2 + 1 - SellValue))))
        Dim P1 As New Point(CInt(x02 + 1 + ((x12 - x02) / (xs2 + 1)) * 10), CInt((y12 + ((y02 - y12) / (ys2 + 1)) * (ys2 + 1 - LotY))))
        Dim P3 As New Point(x02 + 1, y02 - 1)
        Dim P4 As New Point(CInt(x02 + 1 + ((x12 - x02) / (xs2 + 1)) * 10), y02 - 1)

        BarShape.FillPolygon(BlueBrush, {P2, P1, P4, P3})
        Shape1.Dispose()
        AxisColor.Dispose()
        AxisNumber.Dispose()
        BarShape.Dispose()
        BlueBrush.Dispose()
    End Sub
    ''' <summary>
    ''' Draws the split picture for the current slider value: a red block LotX high, a blue
    ''' trapezoid from SellValue up to LotY, and a yellow block LotY high. Their widths are
    ''' NLotProbX, NLotProbZ and NLotProbY times 10 columns. These sum to 10, since t·pX + t·pY + (1
    ''' − t) = 1.
    ''' </summary>
    Private Sub BDMDrawWhileScroll()
        Dim BDMScroll As Graphics = BDMPanelR.CreateGraphics
        Dim RedBrush As New SolidBrush(Color.Red)
        Dim YellowBrush As New SolidBrush(Color.Yellow)
        Dim BlueBrush As New SolidBrush(Color.Blue)
        Dim WhiteDisguiseBrush As New SolidBrush(Color.WhiteSmoke)
        Dim WhiteDisguiseYBrush As New SolidBrush(Color.WhiteSmoke)
        Dim WhiteDisguiseRBrush As New SolidBrush(Color.WhiteSmoke)
        Dim AxisShape As Graphics = BDMPanelR.CreateGraphics, AxisColor As New Pen(Color.Black, 2)
        '---------------------------------------------------------------------------------------
        RedStartX = x02 + 1
        RedStartY = CSng(y12 + (((y02 - y12) / (ys2 + 1)) * (ys2 + 1 - LotX)))
        RedWidth = CSng(((x12 - x02) / (xs2 + 1)) * NLotProbX * 10)
        ' One pixel is taken off the height so the block ends just above the x axis.
        RedHeight = CSng(((y02 - y12) / (ys2 + 1)) * LotX - 1)
        BDMScroll.FillRectangle(RedBrush, RedStartX, RedStartY, RedWidth, RedHeight)
        Dim P2 As New Point(CInt(x02 + RedWidth + 1), CInt(y12 + ((y02 - y12) / (ys2 + 1)) * CDbl(ys2 + 1 - SellValue)))
        Dim P1 As New Point(CInt(x02 + RedWidth + 1 + ((x12 - x02) / (xs2 + 1)) * NLotProbZ * 10), CInt(y12 + ((y02 - y12) / (ys2 + 1)) * (ys2 + 1 - LotY)))
        Dim P3 As New Point(CInt(x02 + RedWidth + 1), y02 - 1)
        Dim P4 As New Point(CInt(x02 + RedWidth + 1 + ((x12 - x02) / (xs2 + 1)) * NLotProbZ * 10), y02 - 1)

        BDMScroll.FillPolygon(BlueBrush, {P2, P1, P4, P3})

        YellowStartX = CSng(x02 + RedWidth + 1 + ((x12 - x02) / (xs2 + 1)) * NLotProbZ * 10)
        YellowStartY = CSng(y12 + ((y02 - y12) / (ys2 + 1)) * (ys2 + 1 - LotY))
        YellowWidth = CSng(((x12 - x02) / (xs2 + 1)) * NLotProbY * 10)
        YellowHeight = CSng(((y02 - y12) / (ys2 + 1)) * LotY - 1)
        BDMScroll.FillRectangle(YellowBrush, YellowStartX, YellowStartY, YellowWidth, YellowHeight)

        DisguiseRStartX = RedStartX
        DisguiseRStartY = CSng(y12 + ((y02 - y12) / (ys2 + 1)))
        DisguiseRWidth = RedWidth
        ' Whitesmoke fills cover the space from the level of value 15 down to each shape's top,
        ' erasing taller shapes left from earlier scrolls.
        DisguiseRHeight = CSng(((y02 - y12) * (CDbl(ys2) / (ys2 + 1))) - RedHeight - 1)
        Dim P6 As New Point(CInt(x02 + RedWidth + 1), CInt(y12 + ((y02 - y12) / (ys2 + 1))))
        Dim P5 As New Point(CInt(x02 + RedWidth + 1 + ((x12 - x02) / (xs2 + 1)) * NLotProbZ * 10), CInt(y12 + ((y02 - y12) / (ys2 + 1))))
        ' Covers the area above the blue trapezoid's slanted top edge in the same way.
        BDMScroll.FillPolygon(WhiteDisguiseRBrush, {P6, P5, P1, P2})
        DisguiseYStartX = YellowStartX
        DisguiseYStartY = CSng(y12 + ((y02 - y12) / (ys2 + 1)))
        DisguiseYWidth = YellowWidth
        DisguiseYHeight = CSng(((y02 - y12) * (CDbl(ys2) / (ys2 + 1))) - YellowHeight - 1)
        BDMScroll.FillRectangle(WhiteDisguiseBrush, DisguiseRStartX, DisguiseRStartY, DisguiseRWidth, DisguiseRHeight)
        BDMScroll.FillRectangle(WhiteDisguiseRBrush, DisguiseBStartX, DisguiseBStartY, DisguiseBWidth, DisguiseBHeight)
        BDMScroll.FillRectangle(WhiteDisguiseYBrush, DisguiseYStartX, DisguiseYStartY, DisguiseYWidth, DisguiseYHeight)

        AxisColor.DashStyle = Drawing2D.DashStyle.Solid
        ' The x axis is redrawn after the fills so it stays visible over them.
        AxisShape.DrawLine(AxisColor, x02, y02, x12, y02)

        BDMScroll.Dispose()
        RedBrush.Dispose()
        YellowBrush.Dispose()
        BlueBrush.Dispose()
        WhiteDisguiseBrush.Dispose()
        WhiteDisguiseYBrush.Dispose()
        WhiteDisguiseRBrush.Dispose()
        AxisShape.Dispose()
        AxisColor.Dispose()
    End Sub
    Private Sub BDMWriter()
        Dim FileWrite = New System.IO.StreamWriter(BDMResults, True)
        ' Result line: problem number, chosen price, LotX, probability of LotX and LotY.
        FileWrite.WriteLine(CStr(BDMProblemNo) & " " & CStr(SellPrice) & " " & CStr(LotX) & " " & CStr(LotProbX) & " " & CStr(LotY))
        FileWrite.Close()
    End Sub
    Private Sub BDMLogWriter()
        Dim LogFileWrite = New System.IO.StreamWriter(BDMClickLog, True)
        ' Log line: button code, total log ticks and ticks since the previous logged click.
        LogFileWrite.WriteLine(BDMBtnCode & " " & CStr(BDMLogCounter) & " " & CStr(BDMLogCounter - BDMLogCounterP))
        LogFileWrite.Close()
    End Sub
    Private Sub BDMControlsInvisible()
        BDMMinusLabel.Visible = False
        BDMPlusLabel.Visible = False
        BDMSlider.Visible = False
        BDMConfirmBtn.Visible = False
        BDMCountdownTag.Visible = False
        BDMCountdown.Visible = False
        BDMProbLeftTag.Visible = False
        BDMProbLeft.Visible = False
        Label2.Visible = False
    End Sub
    Private Sub BDMControlsVisible()
        BDMMinusLabel.Visible = True
        BDMPlusLabel.Visible = True
        BDMSlider.Visible = True
        BDMCountdownTag.Visible = True
        BDMCountdown.Visible = True
        BDMProbLeftTag.Visible = True
        BDMProbLeft.Visible = True
        Label2.Visible = True
    End Sub
    ''' <summary>
    ''' Each pass picks a random position among the remaining numbers, stores that number and
    ''' removes it, so every number from 1 to 54 appears exactly once. Rnd()·BDMPLeft lies in [0,
    ''' BDMPLeft), so the index is always valid. The For bound is fixed at loop entry, so
    ''' decrementing BDMPLeft does not shorten the loop.
    ''' </summary>
    Private Sub BDMShuffle()
        For Pn = 1 To BDMPLeft
            BDMOriPNum.Add(Pn)
        Next Pn
        ReDim BDMSPNum(BDMPLeft - 1)
        Dim RanNum As Integer
        For Cn = 0 To (BDMPLeft - 1)
            RanNum = CInt(Int(Rnd() * BDMPLeft))
            BDMSPNum(Cn) = BDMOriPNum(RanNum)
            BDMOriPNum.Remove(BDMOriPNum(RanNum))
            BDMPLeft = BDMPLeft - 1
        Next Cn
    End Sub
    ''' <summary>
    ''' Places every control as a fraction of the form size; Start and Confirm share one spot.
    ''' </summary>
    Private Sub BDMInterface()
        BDMPanelR.Width = Me.Width * 0.6
        BDMPanelR.Height = Me.Height * (2 / 3)
        BDMPanelR.Left = Me.Width * (1 / 30) + Me.Width * (1 / 3)
        BDMPanelR.Top = Me.Height * (1 / 10)
        '------------------------------------------------------------------
        Label2.Left = Me.Width * (2 / 3) - (Label2.Width * 0.5)
        Label2.Top = Me.Height * (1 / 20) - (Label2.Height * 0.5)

        BDMStartBtn.Width = Me.Width * (1 / 8)
        BDMStartBtn.Height = ((Me.Height * (2 / 5)) - (Me.Height * (1 / 10))) * (1 / 2)
        BDMStartBtn.Left = (Me.Width - BDMStartBtn.Width) * 1 / 8
        BDMStartBtn.Top = (Me.Height - BDMStartBtn.Height) * 1 / 2
        ' The font size is the square root of ten times the button height: a height of 154 gives
        ' about 39 points.
        BDMStartBtn.Font = New System.Drawing.Font("Miriam Transparent", CSng(BDMStartBtn.Height * 10) ^ (0.5), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        BDMConfirmBtn.Width = Me.Width * (1 / 7)
        BDMConfirmBtn.Height = ((Me.Height * (2 / 5)) - (Me.Height * (1 / 10))) * (1 / 2)
        BDMConfirmBtn.Left = (Me.Width - BDMConfirmBtn.Width) * 1 / 8
        BDMConfirmBtn.Top = (Me.Height - BDMConfirmBtn.Height) * 1 / 2
        BDMConfirmBtn.Font = New System.Drawing.Font("Miriam Transparent", CSng(BDMConfirmBtn.Height * 5) ^ (0.5), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        BDMCountdownTag.Left = 5
        BDMCountdownTag.Top = 5
        BDMCountdown.Left = BDMCountdownTag.Left + BDMCountdownTag.Width
        BDMCountdown.Top = BDMCountdownTag.Top

        BDMProbLeftTag.Left = Me.Width - 1.7 * BDMProbLeftTag.Width
        BDMProbLeftTag.Top = 5
        BDMProbLeft.Left = BDMProbLeftTag.Left + BDMProbLeftTag.Width
        BDMProbLeft.Top = BDMProbLeftTag.Top

        BDMMinusLabel.Left = BDMPanelR.Left + 5 * BDMMinusLabel.Width
        BDMMinusLabel.Top = BDMPanelR.Top + BDMPanelR.Height + 3 + BDMMinusLabel.Height
        BDMPlusLabel.Left = BDMPanelR.Left + BDMPanelR.Width - 5 * BDMPlusLabel.Width
        BDMPlusLabel.Top = BDMMinusLabel.Top
        BDMSlider.Left = BDMMinusLabel.Left + BDMPlusLabel.Width
        BDMSlider.Top = BDMMinusLabel.Top + 10
        BDMSlider.Width = BDMPlusLabel.Left - BDMSlider.Left - BDMPlusLabel.Width / 2

        ' BDMNextSection copies Confirm's bounds, so it must come after Confirm is laid out.
        BDMNextSection.Left = BDMConfirmBtn.Left
        BDMNextSection.Top = BDMConfirmBtn.Top
        BDMNextSection.Width = BDMConfirmBtn.Width
        BDMNextSection.Height = BDMConfirmBtn.Height
    End Sub
    Private Sub BDMLogTimer_Tick(sender As System.Object, e As System.EventArgs) Handles BDMLogTimer.Tick
        BDMLogCounter = BDMLogCounter + 1
    End Sub
    Private Sub BDMTimer_Tick(sender As System.Object, e As System.EventArgs) Handles BDMTimer.Tick
        Dim Count As Integer
        ' The remaining count is kept only in the label text, so it is read back from there on
        ' each tick.
        Count = CInt(BDMCountdown.Text)
        Count = Count - 1
        BDMCountdown.Text = CStr(Count)
        If CDbl(BDMCountdown.Text) = 0 Then
            BDMTimer.Enabled = False
            BDMConfirmBtn.Visible = True
            BDMConfirmBtn.Enabled = True
            BDMCountdown.Visible = False
            BDMCountdownTag.Visible = False
        End If
    End Sub
    Private Sub BDMSlider_Scroll(sender As System.Object, e As System.EventArgs) Handles BDMSlider.Scroll
        ' For example, SellValueMin 2 and slider value 37 give SellValue 5.7.
        SellValue = CDec(Math.Round((CDbl(SellValueMin) + (BDMSlider.Value / 10)), 1))

        If LotX <= LotY Then
            ' With t = (SellValue − lower)/(higher − lower), the lotteries' probabilities scale by
            ' t and the blue part gets 1 − t. For LotX 2, LotY 8, pX 0.3 and SellValue 5: t = 0.5,
            ' giving 0.15, 0.35 and 0.5.
            NLotProbX = ((CSng(SellValue) - LotX) / (LotY - LotX)) * LotProbX
            NLotProbY = ((CSng(SellValue) - LotX) / (LotY - LotX)) * LotProbY
            NLotProbZ = 1 - ((CSng(SellValue) - LotX) / (LotY - LotX))
        Else
            NLotProbX = ((CSng(SellValue) - LotY) / (LotX - LotY)) * LotProbX
            NLotProbY = ((CSng(SellValue) - LotY) / (LotX - LotY)) * LotProbY
            NLotProbZ = 1 - ((CSng(SellValue) - LotY) / (LotX - LotY))
        End If
        BDMDrawWhileScroll()
    End Sub
    ''' <summary>
    ''' Any BDMCode outside 1 to 4 opens no form.
    ''' </summary>
    Private Sub BDMEnterNextSection()

        If Cover.BDMCode = 1 Then
            Cover.section2.Show()
        ElseIf Cover.BDMCode = 2 Then
            Cover.section3.Show()
        ElseIf Cover.BDMCode = 3 Then
            Cover.section4.Show()
        ElseIf Cover.BDMCode = 4 Then
            Ending.Show()
        End If
    End Sub
    Private Sub BDMNextSection_Click(sender As System.Object, e As System.EventArgs) Handles BDMNextSection.Click
        BDMEnterNextSection()
        ' The next form is shown before this one closes.
        Me.Close()
    End Sub
End Class
