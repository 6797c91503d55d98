' Runs a series of price-list choice screens. For each of p problems, in an order shuffled with
' Rnd, it draws q rows of paired lottery panels (left and right) read from PLParameters.txt, and
' the subject picks one side per row. Clicking a panel picks that side for a whole run of rows and
' fades the partners, and clicking a faded panel undoes that run. Confirm is enabled once every
' row is decided and the countdown reaches zero; it then appends the left-side choices to a
' results file and advances to the next problem. Every Start, panel and Confirm click is appended
' to a click log with timer counts, and after the last problem a button opens the section chosen
' by Cover.PLCode.
Imports System.IO

Public Class PriceList
    Dim PCNo As String
    Dim Session As String
    Dim DateBox As String
    Dim MonthBox As String
    Dim YearBox As String
    ''' <summary>
    ''' Axis geometry of the panel being drawn: x0 and y1 are the plot's left and top, x1 and y0 its
    ''' right and bottom, and xs and ys the tick counts. xms..yme are the ends of the centre
    ''' divider. PLDrawPanel, PLDrawFade and PLDrawRegret all recompute and overwrite these.
    ''' </summary>
    Dim x0, y0, x1, y1, xs, ys, xms, xme, yms, yme As Integer
    Dim PLPanelNameFields As String()
    ''' <summary>
    ''' k and a hold the panel number parsed from the clicked panel's name; k also tells
    ''' PLDrawRegret which partner panel gets the choice handler back.
    ''' </summary>
    Dim k, a As Integer
    Dim LotXL, LotYL, LotProbXL, LotProbYL, LotXR, LotYR, LotProbXR, LotProbYR As Single
    Dim PLPanels As Panel()
    Dim PLPanelsCover As Panel()
    Dim PLConfirm As Button
    Dim RedStartX, RedStartY, RedWidth, RedHeight As Single
    Dim YellowStartX, YellowStartY, YellowWidth, YellowHeight As Single
    Dim BlueStartX, BlueStartY, BlueWidth, BlueHeight As Single
    Dim DisguiseRStartX, DisguiseRStartY, DisguiseRWidth, DisguiseRHeight As Single
    Dim DisguiseYStartX, DisguiseYStartY, DisguiseYWidth, DisguiseYHeight As Single
    Dim PLProblem As String()
    Dim PLP As String()
    ''' <summary>
    ''' q is the number of rows per problem, p the number of problems and l the current problem
    ''' number. m passes a panel index to PLDrawFade and PLDrawRegret, which read it instead of
    ''' taking a parameter.
    ''' </summary>
    Dim q, p, l, m As Integer
    ''' <summary>
    ''' Per-panel state indexed 1..2q: -1 means undecided, 1 the chosen side and 0 the faded
    ''' partner. Panel i (1..q) is row i's left lottery, and panel i+q is the same row's right
    ''' lottery.
    ''' </summary>
    Dim PLRecord As Integer()
    Dim PLResults As String
    Dim PLClickLog As String
    Dim BtnCode As Integer
    ''' <summary>
    ''' PLLogCounter counts PLLogTimer ticks since the first Start. PLLogCounterP keeps its value at
    ''' the previous logged click, so each log line can carry the gap.
    ''' </summary>
    Dim PLLogCounter As Integer
    Dim PLLogCounterP As Integer
    Dim PLResultsLeft As Integer()
    Dim PLResultsStr As String
    Dim R As Single
    Dim PLRndLR As Integer

    Dim PLOriPNum As New ArrayList
    ''' <summary>
    ''' PLOriPNum is the pool of unused problem numbers during PLShuffle. PLSPNum is the resulting
    ''' play order and PLSIndex the zero-based position in it. PLPLeft counts the pool and ends at
    ''' 0.
    ''' </summary>
    Dim PLSPNum As Integer()
    Dim PLPLeft As Integer
    Dim PLSIndex As Integer
    Dim PLStartbtn As Button
    Private Sub PriceList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PCNo = Cover.PCNoValue
        Session = Cover.SessionValue
        DateBox = Cover.DateValue
        MonthBox = Cover.MonthValue
        YearBox = Cover.YearValue

        ' Seeds Rnd from the PC number before the side draw and the shuffle below use it.
        Randomize(PCNo)

        q = 10   ' q should be even
        p = 48
        l = 1

        ' Indices 0..2q; the loops use only 1..2q, one per panel.
        PLRecord = New Integer(2 * q) {}

        Me.Width = 1227
        Me.Height = 1026

        PLLogCounter = 0
        PLLogCounterP = 0

        ' Results and click-log files are named from the session details and created empty here,
        ' so the writers can append later. A file with the same name is overwritten.
        PLResults = Application.StartupPath & "\" & PCNo & "-S" & Session & "-" & DateBox & "-" & MonthBox & "-" & YearBox & "-PL.txt"
        Dim WPLResults As New StreamWriter(PLResults)
        WPLResults.Close()

        PLClickLog = Application.StartupPath & "\" & PCNo & "-S" & Session & "-" & DateBox & "-" & MonthBox & "-" & YearBox & "-PLClickLog.txt"
        Dim WPLClickLog As New StreamWriter(PLClickLog)
        WPLClickLog.Close()

        PLStartbtn = New Button()
        PLStartbtn.Name = "PLStartbtn"
        ' This simplifies to 25*(q/2+1) - 75, i.e. 75 for q = 10. The button sits 20 px below the
        ' divider's bottom end at Height - 150.
        PLStartbtn.Height = Me.Height - (Me.Height - 25 * (q / 2 + 1)) - 75
        PLStartbtn.Width = PLStartbtn.Height * 2
        PLStartbtn.Left = (Me.Width - PLStartbtn.Width) / 2
        PLStartbtn.Top = Me.Height - 25 * (q / 2 + 1) + 20
        PLStartbtn.Text = "Start"
        ' Font size grows with the button: sqrt(75*5) is about 19.4 points.
        PLStartbtn.Font = New Font("Miriam Transparent", Math.Sqrt(PLStartbtn.Height * 5), FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Controls.Add(PLStartbtn)
        AddHandler PLStartbtn.Click, AddressOf PLStartbtn_Click

        Dim CoverLine As New Pen(Color.Black, 2)
        Dim G As Graphics = Me.CreateGraphics
        CoverLine.DashStyle = Drawing2D.DashStyle.Solid
        ' Vertical divider down the middle, from the top to 25*(q/2+1) above the form's bottom,
        ' splitting the two halves of the panel grid.
        xms = Me.Width / 2
        xme = Me.Width / 2
        yms = 1
        yme = Me.Height - 25 * (q / 2 + 1)
        G.DrawLine(CoverLine, xms, yms, xme, yme)

        ' Read Lotteries
        Dim PLParameters As String = Application.StartupPath & "\" & "PLParameters.txt"
        ' One line per lottery row. PLDrawPanel reads q+1 lines per problem, so the file needs at
        ' least p*(q+1) lines (528 for 48 and 10).
        PLProblem = File.ReadAllLines(PLParameters)

        R = Rnd()
        If R <= 0.5 Then
            PLRndLR = 0
        Else
            PLRndLR = 1
        End If

        'Countdown
        PLPLeft = p
        ' After this, PLSPNum holds a random order of 1..p and l is the first problem to show.
        PLShuffle()
        PLSIndex = 0
        l = PLSPNum(PLSIndex)

        PLCountdownTag.Visible = False
        PLCountdown.Visible = False
        PLCountdownTag.Left = 5
        PLCountdownTag.Top = 3
        PLCountdown.Left = Me.PLCountdownTag.Left + Me.PLCountdownTag.Width
        PLCountdown.Top = Me.PLCountdownTag.Top

        PLProbLeftTag.Visible = False
        PLProbLeft.Visible = False
        ' The problems-left label is anchored 1.7 label widths from the right edge, with its value
        ' placed just to its right.
        PLProbLeftTag.Left = Me.Width - 1.7 * PLProbLeftTag.Width
        PLProbLeftTag.Top = 3
        PLProbLeft.Left = Me.PLProbLeftTag.Left + Me.PLProbLeftTag.Width
        PLProbLeft.Top = Me.PLProbLeftTag.Top

        PLNextSection.Visible = False

    End Sub
    Private Sub PLStartbtn_Click(sender As Object, e As EventArgs)
        ' The log timer starts on the first Start and keeps running through later Starts until the
        ' last problem is confirmed.
        If PLLogTimer.Enabled = False Then
            PLLogTimer.Enabled = True
        End If
        ' Code 0 marks a Start click. Taking the counter snapshot after logging makes the next
        ' line's third field the ticks since this click.
        BtnCode = 0
        PLLogWriter()
        PLLogCounterP = PLLogCounter

        PLStartbtn.Visible = False

        ' The same button is shown again between problems, now reading Next.
        PLStartbtn.Text = "Next"
        PLDrawPanel()

        ' The last problem's Confirm, hidden when it was clicked, gives way to a new one.
        If PLConfirm IsNot Nothing Then PLConfirm.Dispose()
        PLConfirm = New Button()
        PLConfirm.Name = "PLConfirmbtn"
        PLConfirm.Height = Me.Height - (Me.Height - 25 * (q / 2 + 1)) - 75
        PLConfirm.Width = PLConfirm.Height * 2
        PLConfirm.Left = (Me.Width - PLConfirm.Width) / 2
        PLConfirm.Top = Me.Height - 25 * (q / 2 + 1) + 20
        PLConfirm.Text = "Confirm"
        PLConfirm.Font = New Font("Miriam Transparent", Math.Sqrt(PLConfirm.Height * 5), FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Controls.Add(PLConfirm)
        AddHandler PLConfirm.Click, AddressOf PLConfirmClick
        PLConfirm.Enabled = False
        PLConfirm.Visible = False
        'Draw Divider for click log
        Dim LogPCX, LogPCY As Integer
        LogPCX = CType(Me.Width / 2, Integer)
        LogPCY = PLConfirm.Top - 20
        Dim PLCoverLine As New Pen(Color.Black, 2)
        PLCoverLine.DashStyle = Drawing2D.DashStyle.Solid
        Dim G As Graphics = Me.CreateGraphics
        G.DrawLine(PLCoverLine, LogPCX, 10, LogPCX, LogPCY)
        PLCoverLine.Dispose()
        G.Dispose()

        ' Every row starts undecided, including index 0, which the sums below skip.
        For i As Integer = 0 To 2 * q
            PLRecord(i) = -1
        Next

        PLCountdownTag.Visible = True
        PLCountdown.Visible = True
        ' The countdown is in PLTimer ticks; Confirm only appears when it reaches 0.
        PLCountdown.Text = 5
        PLTimer.Enabled = True

        PLProbLeftTag.Visible = True
        PLProbLeft.Visible = True
        ' Counts the problems remaining after this one: 47/48 on the first, 0/48 on the last.
        PLProbLeft.Text = CStr(p - (PLSIndex + 1)) & "/" & CStr(p)

        ' Twice Confirm's width and shifted left by half of it, so the end-of-part button shares
        ' Confirm's centre and height.
        PLNextSection.Left = PLConfirm.Left - PLConfirm.Width / 2
        PLNextSection.Top = PLConfirm.Top
        PLNextSection.Width = PLConfirm.Width * 2
        PLNextSection.Height = PLConfirm.Height

    End Sub
    Private Sub PLPanelsClick(sender As Object, e As EventArgs)
        ' Panel names are PLPanel_<n>, so field 1 is the panel number 1..2q.
        PLPanelNameFields = CType(sender, Panel).Name.Split("_")
        k = PLPanelNameFields(1)
        BtnCode = k
        PLLogWriter()
        PLLogCounterP = PLLogCounter
        Dim i, j, LeftCount As Integer
        ' A left panel k picks left for rows 1..k; a right panel k picks right for rows k-q..q.
        ' For q = 10, clicking panel 3 picks left in rows 1-3 and fades panels 11-13, while
        ' clicking panel 17 picks right in rows 7-10 and fades panels 7-10.
        If k <= q Then
            For i = 1 To k
                ' Rows already on this side are skipped, so they are not redrawn again.
                If PLRecord(i) <> 1 Then
                    m = i + q
                    PLRecord(i) = 1
                    PLRecord(m) = 0
                    ' m must be set first, because PLDrawFade reads it to choose the panel to grey
                    ' out.
                    PLDrawFade()
                    RemoveHandler PLPanels(i).Click, AddressOf PLPanelsClick
                    RemoveHandler PLPanels(m).Click, AddressOf PLPanelsClick
                    ' The faded partner now undoes the choice when clicked, while the chosen panel
                    ' stops taking choice clicks.
                    AddHandler PLPanels(m).Click, AddressOf PLPanelsRegretClick
                End If
            Next
        Else
            For i = k To 2 * q
                If PLRecord(i) <> 1 Then
                    m = i - q
                    PLRecord(i) = 1
                    PLRecord(m) = 0
                    PLDrawFade()
                    RemoveHandler PLPanels(i).Click, AddressOf PLPanelsClick
                    RemoveHandler PLPanels(m).Click, AddressOf PLPanelsClick
                    AddHandler PLPanels(m).Click, AddressOf PLPanelsRegretClick
                End If
            Next
        End If

        LeftCount = 0
        For j = 1 To 2 * q
            LeftCount = PLRecord(j) + LeftCount
        Next
        ' Each decided row adds 1 + 0 and each open row adds -1 + -1, so the sum reaches q only
        ' when all rows are decided. Confirm also waits for the countdown to reach 0.
        If LeftCount = q And CDbl(PLCountdown.Text) = 0 Then
            PLConfirm.Enabled = True
        Else
            PLConfirm.Enabled = False
        End If

    End Sub
    Private Sub PLPanelsRegretClick(sender As Object, e As EventArgs)
        PLPanelNameFields = CType(sender, Panel).Name.Split("_")
        a = PLPanelNameFields(1)
        BtnCode = a
        PLLogWriter()
        PLLogCounterP = PLLogCounter
        Dim i, j, LeftCount As Integer
        ' Clicking faded panel a reverts every faded panel on that side from a outward: rows 1..a
        ' for a left panel, rows a-q..q for a right one. Both panels of each such row return to -1
        ' and to their colours.
        If a <= q Then
            For i = 1 To a
                If PLRecord(i) = 0 Then
                    m = i
                    ' k is set to the partner before PLDrawRegret, which gives that partner back
                    ' its choice handler.
                    k = m + q
                    PLRecord(k) = -1
                    PLRecord(m) = -1
                    PLDrawRegret()
                End If
            Next
        Else
            For i = a To 2 * q
                If PLRecord(i) = 0 Then
                    m = i
                    k = m - q
                    PLRecord(k) = -1
                    PLRecord(m) = -1
                    PLDrawRegret()
                End If
            Next
        End If

        LeftCount = 0
        For j = 1 To 2 * q
            LeftCount = PLRecord(j) + LeftCount
        Next
        If LeftCount = q And CDbl(PLCountdown.Text) = 0 Then
            PLConfirm.Enabled = True
        Else
            PLConfirm.Enabled = False
        End If
    End Sub
    Private Sub PLConfirmClick(sender As Object, e As EventArgs)
        BtnCode = -1
        PLLogWriter()
        PLLogCounterP = PLLogCounter

        ' Only the left-side entries are saved: 1 where the row chose left, 0 where it chose
        ' right.
        ReDim PLResultsLeft(q - 1)
        For j As Integer = 1 To q
            PLResultsLeft(j - 1) = PLRecord(j)
        Next

        PLResultsStr = String.Join(" ", PLResultsLeft)

        ' Appends the problem number and then the row values, e.g. "17 1 1 1 1 0 0 0 0 0 0" for a
        ' switch to the right after row 4.
        PLResultsWriter()

        PLConfirm.Visible = False
        PLCountdownTag.Visible = False
        PLCountdown.Visible = False
        PLToNextProblem()
    End Sub
    Private Sub PLDrawPanel()
        Dim PanelLine As New Pen(Color.Black, 2)
        Dim PanelFont As New Font("Arial", 6)
        PanelLine.DashStyle = Drawing2D.DashStyle.Solid

        ' Index 0 stays empty so panel numbers match PLRecord indices.
        ReDim PLPanels(2 * q)
        ReDim PLPanelsCover(2 * q)

        ' These locals shadow the class fields k and m, so drawing does not disturb the click
        ' state.
        Dim k, j, m As Integer
        ' Draw PLPanel
        For k = 1 To 2 * q
            PLPanels(k) = New Panel
            PLPanels(k).Name = "PLPanel_" + CStr(k)

            ' On the fixed 1227x1026 form this gives panels 279 px wide and 165 px high, in four
            ' columns of q/2 panels.
            PLPanels(k).Width = (Me.Width / 2 - 30 - 5) / 2 - 10
            PLPanels(k).Height = (Me.Height - 105) / (q / 2) - 19

            PLPanels(k).BackColor = Color.WhiteSmoke

            ' Columns from the left are panels 1..q/2, then q+1..3q/2, then q/2+1..q past the
            ' centre line, then 3q/2+1..2q. Each right panel k sits level with its left partner
            ' k-q, one panel width plus 10 px to its right, so a row's two lotteries are side by
            ' side.
            If k <= q / 2 Then
                ' The term in k gives the position 0..q/2-1 within the column; each step down is
                ' the panel height plus 5 px.
                PLPanels(k).Top = 0 + 25 + 5 + (PLPanels(k).Height + 5) * (k - (1 + q / 2 * 0))
                PLPanels(k).Left = 15
            ElseIf k >= q / 2 + 1 And k <= q Then
                PLPanels(k).Top = 0 + 25 + 5 + (PLPanels(k).Height + 5) * (k - (1 + q / 2 * 1))
                PLPanels(k).Left = 0 + 15 + Me.Width / 2
            ElseIf k >= q + 1 And k <= q * (3 / 2) Then
                PLPanels(k).Top = 0 + 25 + 5 + (PLPanels(k).Height + 5) * (k - (1 + q / 2 * 2))
                PLPanels(k).Left = PLPanels(k - q).Left + PLPanels(k).Width + 10
            ElseIf k >= q * (3 / 2) + 1 And k <= 2 * q Then
                PLPanels(k).Top = 0 + 25 + 5 + (PLPanels(k).Height + 5) * (k - (1 + q / 2 * 3))
                PLPanels(k).Left = PLPanels(k - q).Left + PLPanels(k).Width + 10
            End If
            Me.Controls.Add(PLPanels(k))
            ' Lets pending messages, including the new panel's first paint, run before drawing
            ' straight onto it.
            Application.DoEvents()
            'Draw background axis and the lottery
            Dim G As Graphics = PLPanels(k).CreateGraphics
            xs = 10    '10 levels of money; we can make it variable
            ys = 15     '15 levels of prob for XL or XR
            ' Splits the panel into 13 horizontal and 18 vertical units. For a 279x165 panel this
            ' gives x0 = 21, y1 = 9, x1 = 252 and y0 = 153, with the origin at (x0, y0) and x
            ' ticks every x0 px.
            x0 = PLPanels(k).Width / (xs + 3)
            y1 = PLPanels(k).Height / (ys + 3)
            x1 = x0 * (xs + 2)
            y0 = y1 * (ys + 2)
            'Must draw in this order, otherwise thw coordinates will screw up
            G.DrawLine(PanelLine, x0, y0, x0, y1)
            G.DrawLine(PanelLine, x0, y0, x1, y0)
            G.DrawLine(PanelLine, x0, y1, x0 - 5, y1 + 10)
            G.DrawLine(PanelLine, x0, y1, x0 + 5, y1 + 10)
            G.DrawLine(PanelLine, x1, y0, x1 - 10, y0 - 5)
            G.DrawLine(PanelLine, x1, y0, x1 - 10, y0 + 5)
            ' X ticks are labelled 10..100, one every x0 px, and y ticks 1..15 upward, one every
            ' y1 px. Two-digit y labels move 2 px further left.
            For j = 1 To xs
                G.DrawLine(PanelLine, x0 * (1 + j), y0, x0 * (1 + j), y0 + 3)
                G.DrawString(CStr(j * 10), PanelFont, Brushes.Black, x0 * (1 + j) - 5, y0 + 2)
            Next
            For m = 1 To ys
                G.DrawLine(PanelLine, x0, y1 * (ys + 2 - m), x0 - 3, y1 * (ys + 2 - m))
                If m >= 10 Then
                    G.DrawString(CStr(m), PanelFont, Brushes.Black, x0 - 20, y1 * (ys + 2 - m) - 5)
                Else
                    G.DrawString(CStr(m), PanelFont, Brushes.Black, x0 - 18, y1 * (ys + 2 - m) - 5)
                End If
            Next
            G.DrawString(CStr(0), PanelFont, Brushes.Black, x0 - 10, y0 + 2)
            G.DrawString("Money", PanelFont, Brushes.Black, x0 - 20, y1 - 8)
            G.DrawString("Disk", PanelFont, Brushes.Black, x1 - 5, y0 + 2)
            G.Dispose()

            If k <= q Then
                ' Problem l's rows sit at indices (l-1)*(q+1)+1 .. (l-1)*(q+1)+q, so each block's
                ' first line is not read; e.g. l = 3, k = 4 reads index 26. Fields split on single
                ' spaces: 1-3 are the left lottery's amount X, X's chance and amount Y, and Y's
                ' chance is 1 minus X's.
                PLP = PLProblem(k + q * (l - 1) + l - 1).Split(" ")

                Dim g1 = PLPanels(k).CreateGraphics
                Dim RedLot As New SolidBrush(Color.Red)
                Dim YellowLot As New SolidBrush(Color.Yellow)
                Dim BlueLot As New SolidBrush(Color.Blue)

                LotXL = PLP(1)
                LotProbXL = PLP(2)
                LotYL = PLP(3)
                LotProbYL = 1 - PLP(2)

                RedStartX = x0 + 1
                ' Each money unit is (y0-y1)/(ys+1) px tall and each 0.1 of chance is one x tick
                ' wide, so a bar's bottom lands 1 px above the x axis. With the sizes above, X =
                ' 10 with chance 0.3 gives a bar starting at y 63, 89 high and 63 wide.
                RedStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotXL)
                RedWidth = (x1 - x0) / (xs + 1) * LotProbXL * 10
                RedHeight = (y0 - y1) / (ys + 1) * LotXL - 1
                g1.FillRectangle(RedLot, RedStartX, RedStartY, RedWidth, RedHeight)

                ' The Y bar starts 1 px past the X bar and fills the rest of the chance axis:
                ' chance 0.7 gives 147 px.
                YellowStartX = x0 + RedWidth + 1
                YellowStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotYL)
                YellowWidth = (x1 - x0) / (xs + 1) * LotProbYL * 10
                YellowHeight = (y0 - y1) / (ys + 1) * LotYL - 1
                g1.FillRectangle(YellowLot, YellowStartX, YellowStartY, YellowWidth, YellowHeight)
                RedLot.Dispose()
                YellowLot.Dispose()
                BlueLot.Dispose()
                g1.Dispose()

            ElseIf k >= q + 1 And k <= 2 * q Then
                ' Right panel k uses the same row line as left panel k-q and reads fields 4-6
                ' instead.
                PLP = PLProblem(k + q * (l - 1) + l - 1 - q).Split(" ")

                LotXR = PLP(4)
                LotProbXR = PLP(5)
                LotYR = PLP(6)
                LotProbYR = 1 - PLP(5)

                Dim g2 = PLPanels(k).CreateGraphics
                Dim BlueLot As New SolidBrush(Color.Blue)
                Dim YellowLot As New SolidBrush(Color.Yellow)

                BlueStartX = x0 + 1
                BlueStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotXR)
                BlueWidth = (x1 - x0) / (xs + 1) * LotProbXR * 10
                BlueHeight = (y0 - y1) / (ys + 1) * LotXR - 1
                g2.FillRectangle(BlueLot, BlueStartX, BlueStartY, BlueWidth, BlueHeight)

                YellowStartX = x0 + BlueWidth
                YellowStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotYR)
                YellowWidth = (x1 - x0) / (xs + 1) * LotProbYR * 10
                YellowHeight = (y0 - y1) / (ys + 1) * LotYR - 1
                g2.FillRectangle(YellowLot, YellowStartX, YellowStartY, YellowWidth, YellowHeight)
                BlueLot.Dispose()
                YellowLot.Dispose()
                g2.Dispose()

            End If

            ' Every panel starts with the choice handler; PLPanelsClick swaps handlers as rows are
            ' decided.
            AddHandler PLPanels(k).Click, AddressOf PLPanelsClick

        Next
        PanelLine.Dispose()
        PanelFont.Dispose()

    End Sub
    Private Sub PLDrawFade()
        'Draw Panel
        PLPanels(m).Refresh()
        Dim PanelLine As New Pen(Color.Black, 2)
        Dim PanelFont As New Font("Arial", 6)
        PanelLine.DashStyle = Drawing2D.DashStyle.Solid

        Dim G As Graphics = PLPanels(m).CreateGraphics
        xs = 10    '10 levels of money; we can make it variable
        ys = 15     '15 levels of prob for XL or XR
        x0 = PLPanels(m).Width / (xs + 3)
        y1 = PLPanels(m).Height / (ys + 3)
        x1 = x0 * (xs + 2)
        y0 = y1 * (ys + 2)
        'Must draw in this order, otherwise thw coordinates will screw up
        G.DrawLine(PanelLine, x0, y0, x0, y1)
        G.DrawLine(PanelLine, x0, y0, x1, y0)
        G.DrawLine(PanelLine, x0, y1, x0 - 5, y1 + 10)
        G.DrawLine(PanelLine, x0, y1, x0 + 5, y1 + 10)
        G.DrawLine(PanelLine, x1, y0, x1 - 10, y0 - 5)
        G.DrawLine(PanelLine, x1, y0, x1 - 10, y0 + 5)
        For i As Integer = 1 To xs
            G.DrawLine(PanelLine, x0 * (1 + i), y0, x0 * (1 + i), y0 + 3)
            G.DrawString(CStr(i * 10), PanelFont, Brushes.Black, x0 * (1 + i) - 5, y0 + 2)
        Next
        For j As Integer = 1 To ys
            G.DrawLine(PanelLine, x0, y1 * (ys + 2 - j), x0 - 3, y1 * (ys + 2 - j))
            If j >= 10 Then
                G.DrawString(CStr(j), PanelFont, Brushes.Black, x0 - 20, y1 * (ys + 2 - j) - 5)
            Else
                G.DrawString(CStr(j), PanelFont, Brushes.Black, x0 - 18, y1 * (ys + 2 - j) - 5)
            End If
        Next
        G.DrawString(CStr(0), PanelFont, Brushes.Black, x0 - 10, y0 + 2)
        G.DrawString("Money", PanelFont, Brushes.Black, x0 - 20, y1 - 8)
        G.DrawString("Disk", PanelFont, Brushes.Black, x1 - 5, y0 + 2)
        G.Dispose()
        PanelLine.Dispose()
        PanelFont.Dispose()

        ' Same bars as PLDrawPanel, but in grey and black to mark the side not chosen. The panel
        ' comes from the class field m and the row data from the current problem l.
        If m <= q Then
            ' Translate Lotteries
            PLP = PLProblem(m + q * (l - 1) + l - 1).Split(" ")

            LotXL = PLP(1)
            LotProbXL = PLP(2)
            LotYL = PLP(3)
            LotProbYL = 1 - PLP(2)
            ' Draw Red lottery
            Dim g1 = PLPanels(m).CreateGraphics
            Dim RedLot As New SolidBrush(Color.Gray)
            Dim YellowLot As New SolidBrush(Color.Black)

            RedStartX = x0 + 1
            RedStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotXL)
            RedWidth = (x1 - x0) / (xs + 1) * LotProbXL * 10
            RedHeight = (y0 - y1) / (ys + 1) * LotXL - 1
            g1.FillRectangle(RedLot, RedStartX, RedStartY, RedWidth, RedHeight)
            YellowStartX = x0 + RedWidth + 1
            YellowStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotYL)
            YellowWidth = (x1 - x0) / (xs + 1) * LotProbYL * 10
            YellowHeight = (y0 - y1) / (ys + 1) * LotYL - 1
            g1.FillRectangle(YellowLot, YellowStartX, YellowStartY, YellowWidth, YellowHeight)
            RedLot.Dispose()
            YellowLot.Dispose()
            g1.Dispose()
        ElseIf m >= q + 1 And m <= 2 * q Then
            'translate Lotteries
            PLP = PLProblem(m + q * (l - 1) + l - 1 - q).Split(" ")

            LotXR = PLP(4)
            LotProbXR = PLP(5)
            LotYR = PLP(6)
            LotProbYR = 1 - PLP(5)

            ' Draw Blue lottery
            Dim g2 = PLPanels(m).CreateGraphics

            Dim BlueLot As New SolidBrush(Color.Gray)
            Dim YellowLot As New SolidBrush(Color.Black)

            BlueStartX = x0 + 1
            BlueStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotXR)
            BlueWidth = (x1 - x0) / (xs + 1) * LotProbXR * 10
            BlueHeight = (y0 - y1) / (ys + 1) * LotXR - 1
            g2.FillRectangle(BlueLot, BlueStartX, BlueStartY, BlueWidth, BlueHeight)

            YellowStartX = x0 + BlueWidth
            YellowStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotYR)
            YellowWidth = (x1 - x0) / (xs + 1) * LotProbYR * 10
            YellowHeight = (y0 - y1) / (ys + 1) * LotYR - 1
            g2.FillRectangle(YellowLot, YellowStartX, YellowStartY, YellowWidth, YellowHeight)
            BlueLot.Dispose()
            YellowLot.Dispose()
            g2.Dispose()
        End If

    End Sub
    Private Sub PLDrawRegret()
        'Draw Panel
        PLPanels(m).Refresh()
        Dim PanelLine As New Pen(Color.Black, 2)
        Dim PanelFont As New Font("Arial", 6)
        PanelLine.DashStyle = Drawing2D.DashStyle.Solid

        Dim G As Graphics = PLPanels(m).CreateGraphics
        xs = 10    '10 levels of money; we can make it variable
        ys = 15     '15 levels of prob for XL or XR
        x0 = PLPanels(m).Width / (xs + 3)
        y1 = PLPanels(m).Height / (ys + 3)
        x1 = x0 * (xs + 2)
        y0 = y1 * (ys + 2)
        'Must draw in this order, otherwise thw coordinates will screw up
        G.DrawLine(PanelLine, x0, y0, x0, y1)
        G.DrawLine(PanelLine, x0, y0, x1, y0)
        G.DrawLine(PanelLine, x0, y1, x0 - 5, y1 + 10)
        G.DrawLine(PanelLine, x0, y1, x0 + 5, y1 + 10)
        G.DrawLine(PanelLine, x1, y0, x1 - 10, y0 - 5)
        G.DrawLine(PanelLine, x1, y0, x1 - 10, y0 + 5)
        For i As Integer = 1 To xs
            G.DrawLine(PanelLine, x0 * (1 + i), y0, x0 * (1 + i), y0 + 3)
            G.DrawString(CStr(i * 10), PanelFont, Brushes.Black, x0 * (1 + i) - 5, y0 + 2)
        Next
        For j As Integer = 1 To ys
            G.DrawLine(PanelLine, x0, y1 * (ys + 2 - j), x0 - 3, y1 * (ys + 2 - j))
            If j >= 10 Then
                G.DrawString(CStr(j), PanelFont, Brushes.Black, x0 - 20, y1 * (ys + 2 - j) - 5)
            Else
                G.DrawString(CStr(j), PanelFont, Brushes.Black, x0 - 18, y1 * (ys + 2 - j) - 5)
            End If
        Next
        G.DrawString(CStr(0), PanelFont, Brushes.Black, x0 - 10, y0 + 2)
        G.DrawString("Money", PanelFont, Brushes.Black, x0 - 20, y1 - 8)
        G.DrawString("Disk", PanelFont, Brushes.Black, x1 - 5, y0 + 2)
        G.Dispose()
        PanelLine.Dispose()
        PanelFont.Dispose()

        ' Redraws panel m in its original colours, with the same bar geometry as PLDrawPanel.
        If m <= q Then
            ' Translate Lotteries
            PLP = PLProblem(m + q * (l - 1) + l - 1).Split(" ")

            LotXL = PLP(1)
            LotProbXL = PLP(2)
            LotYL = PLP(3)
            LotProbYL = 1 - PLP(2)
            ' Draw Red lottery
            Dim g1 = PLPanels(m).CreateGraphics
            Dim RedLot As New SolidBrush(Color.Red)
            Dim YellowLot As New SolidBrush(Color.Yellow)

            RedStartX = x0 + 1
            RedStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotXL)
            RedWidth = (x1 - x0) / (xs + 1) * LotProbXL * 10
            RedHeight = (y0 - y1) / (ys + 1) * LotXL - 1
            g1.FillRectangle(RedLot, RedStartX, RedStartY, RedWidth, RedHeight)
            YellowStartX = x0 + RedWidth + 1
            YellowStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotYL)
            YellowWidth = (x1 - x0) / (xs + 1) * LotProbYL * 10
            YellowHeight = (y0 - y1) / (ys + 1) * LotYL - 1
            g1.FillRectangle(YellowLot, YellowStartX, YellowStartY, YellowWidth, YellowHeight)
            RedLot.Dispose()
            YellowLot.Dispose()
            g1.Dispose()
        ElseIf m >= q + 1 And m <= 2 * q Then
            'translate Lotteries
            PLP = PLProblem(m + q * (l - 1) + l - 1 - q).Split(" ")

            LotXR = PLP(4)
            LotProbXR = PLP(5)
            LotYR = PLP(6)
            LotProbYR = 1 - PLP(5)

            ' Draw Blue lottery
            Dim g2 = PLPanels(m).CreateGraphics

            Dim BlueLot As New SolidBrush(Color.Blue)
            Dim YellowLot As New SolidBrush(Color.Yellow)

            BlueStartX = x0 + 1
            BlueStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotXR)
            BlueWidth = (x1 - x0) / (xs + 1) * LotProbXR * 10
            BlueHeight = (y0 - y1) / (ys + 1) * LotXR - 1
            g2.FillRectangle(BlueLot, BlueStartX, BlueStartY, BlueWidth, BlueHeight)

            YellowStartX = x0 + BlueWidth
            YellowStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotYR)
            YellowWidth = (x1 - x0) / (xs + 1) * LotProbYR * 10
            YellowHeight = (y0 - y1) / (ys + 1) * LotYR - 1
            g2.FillRectangle(YellowLot, YellowStartX, YellowStartY, YellowWidth, YellowHeight)
            BlueLot.Dispose()
            YellowLot.Dispose()
            g2.Dispose()
        End If
        ' Hands both panels of the row back to PLPanelsClick; k must already hold m's partner,
        ' which PLPanelsRegretClick sets.
        RemoveHandler PLPanels(m).Click, AddressOf PLPanelsRegretClick
        AddHandler PLPanels(k).Click, AddressOf PLPanelsClick
        AddHandler PLPanels(m).Click, AddressOf PLPanelsClick
    End Sub
    Private Sub PLResultsWriter()
        ' Appends one line per confirmed problem to the file emptied at load.
        Dim WPL As New StreamWriter(PLResults, True)
        WPL.WriteLine(CStr(l) & " " & PLResultsStr)
        WPL.Close()
    End Sub
    Private Sub PLLogWriter()
        Dim WPL As New StreamWriter(PLClickLog, True)
        ' Line format is code, tick count, then ticks since the previous logged click. Codes are 0
        ' for Start, -1 for Confirm and 1..2q for a panel.
        WPL.WriteLine(CStr(BtnCode) & " " & CStr(PLLogCounter) & " " & CStr(PLLogCounter - PLLogCounterP))
        WPL.Close()
    End Sub
    Private Sub PLToNextProblem()
        ' Panels are rebuilt for every problem, so the old ones are removed and disposed first.
        For i As Integer = 1 To 2 * q
            Me.Controls.Remove(PLPanels(i))
            PLPanels(i).Dispose()
        Next
        ' PLSIndex is a zero-based position in PLSPNum, and l is the problem number at that
        ' position.
        If PLSIndex < p - 1 Then
            PLSIndex = PLSIndex + 1
            l = PLSPNum(PLSIndex)
            PLStartbtn.Visible = True
        Else
            PLLogTimer.Enabled = False
            PLStartbtn.Visible = False
            ' The text depends only on Cover.PLCode, the same value PLEnterNextSection uses to
            ' pick the form to open.
            If Cover.PLCode = 4 Then
                PLNextSection.Text = "Finish"
            Else
                PLNextSection.Text = "Next Part"
            End If

            PLNextSection.Visible = True
        End If

    End Sub
    Private Sub PLShuffle()
        ' Fills the pool with 1..PLPLeft, which is p when this runs.
        For i As Integer = 1 To PLPLeft
            PLOriPNum.Add(i)
        Next

        ' Draws without replacement, one random item from the shrinking pool per pass. The loop
        ' bound is read once, so the loop still runs p times while PLPLeft falls: for p = 48 the
        ' first draw picks from 48 items and the last from 1.
        ReDim PLSPNum(PLPLeft - 1)
        For j As Integer = 0 To PLPLeft - 1
            ' Rnd is below 1, so this index is 0..PLPLeft-1.
            Dim RndIndex As Integer = Int(Rnd() * PLPLeft)
            PLSPNum(j) = PLOriPNum(RndIndex)
            ' Removes by value; the pool holds each number once, so exactly the picked item goes.
            PLOriPNum.Remove(PLOriPNum(RndIndex))
            PLPLeft = PLPLeft - 1
        Next

    End Sub
    Private Sub PLLogTimer_Tick(sender As Object, e As EventArgs) Handles PLLogTimer.Tick
        ' This count is the time stamp in the click log, in units of the timer's interval.
        PLLogCounter = PLLogCounter + 1
    End Sub
    Private Sub PLTimer_Tick(sender As Object, e As EventArgs) Handles PLTimer.Tick
        Dim PLTime As Integer
        ' The countdown value lives only in the label text, which is parsed, decremented and
        ' written back.
        PLTime = PLCountdown.Text
        PLTime = PLTime - 1
        PLCountdown.Text = PLTime
        ' At zero Confirm appears, and it is enabled at once if every row was decided during the
        ' countdown; otherwise a later panel click enables it.
        If CDbl(PLCountdown.Text) = 0 Then
            PLConfirm.Visible = True
            PLTimer.Enabled = False
            PLCountdown.Visible = False
            PLCountdownTag.Visible = False

            Dim LeftCount As Integer = 0
            For j As Integer = 1 To 2 * q
                LeftCount = PLRecord(j) + LeftCount
            Next
            If LeftCount = q Then
                PLConfirm.Enabled = True
            End If

        End If
    End Sub
    Private Sub PLEnterNextSection()
        ' PLCode values 1-3 open the next section form and 4 opens the ending; any other value
        ' opens nothing.
        If Cover.PLCode = 1 Then
            Cover.section2.Show()
        ElseIf Cover.PLCode = 2 Then
            Cover.section3.Show()
        ElseIf Cover.PLCode = 3 Then
            Cover.section4.Show()
        ElseIf Cover.PLCode = 4 Then
            Ending.Show()
        End If
    End Sub
    Private Sub PLNextSection_Click(sender As Object, e As EventArgs) Handles PLNextSection.Click
        PLEnterNextSection()
        ' The form closes even when PLEnterNextSection opened nothing.
        Me.Close()
    End Sub
End Class
