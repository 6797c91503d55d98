''' <summary>
''' Runs a play-out for one problem. On load, the form copies session identifiers from PlayOutCover.
''' The draw button reads that session's result file, picks the line for the entered problem number,
''' and turns its sell value and two-outcome lottery into three probability bands. The pay button
''' maps an entered state from 0 to 100 onto those bands to get a payoff. BDMDrawPanel sets axis
''' geometry in shared fields that BDMDrawWhileScroll and BDMDrawPayoffLine reuse, so it must run
''' before them, and pay only becomes possible after a successful draw.
''' </summary>
Public Class BDMPlayOut
    Dim DateV As String
    Dim MonthV As String
    Dim YearV As String
    Dim SessionV As String
    Dim PCNoV As String
    Dim CodeV As String
    Dim BDMResultsSum() As String
    Dim BDMResultsRearrange() As String
    Dim LotX, LotY, LotProbX, LotProbY As Single
    Dim NLotProbX, NLotProbY, NLotProbZ As Decimal
    Dim RedStartX, RedStartY, RedWidth, RedHeight As Single
    Dim YellowStartX, YellowStartY, YellowWidth, YellowHeight As Single
    Dim SellValue As Decimal

    Private Sub BDMPlayOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 1227
        Me.Height = 1026

        ' These six values build the result file name in ReadBDMResults. They are copied once, so
        ' later edits on PlayOutCover do not reach this form.
        DateV = PlayOutCover.DateBox.Text
        MonthV = PlayOutCover.MonthBox.Text
        YearV = PlayOutCover.YearBox.Text
        SessionV = PlayOutCover.SessionBox.Text
        PCNoV = PlayOutCover.PCNoBox.Text
        CodeV = PlayOutCover.CodeBox.Text

        BDMInterface()
    End Sub

    Private Sub BDMDrawBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDMDrawBtn.Click
        If Not IsNumeric(BDMNoBox.Text) Then
            MsgBox("Please enter a number.")
            Exit Sub
        End If
        Try
            ReadBDMResults()
        Catch ex As System.IO.FileNotFoundException
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Dim No As Integer
        Dim ResultsString As String
        Dim ResultsArray() As String
        No = CInt(BDMNoBox.Text)
        ' A problem number with no line in the file leaves its slot Nothing, and that case is
        ' reported here.
        If No < 0 OrElse No > UBound(BDMResultsRearrange) OrElse BDMResultsRearrange(No) Is Nothing Then
            MsgBox("No result for this problem.")
            Exit Sub
        End If
        ResultsString = BDMResultsRearrange(No)
        ResultsArray = ResultsString.Split(" "c)

        ' Fields are split on spaces: field 0 is the problem number, 1 the sell value, 2 the low
        ' amount LotX, 3 its probability p, and 4 the high amount LotY.
        SellValue = CDec(ResultsArray(1))
        LotX = CSng(ResultsArray(2))
        LotY = CSng(ResultsArray(4))
        LotProbX = CSng(ResultsArray(3))
        LotProbY = 1 - LotProbX
        ' With f = (SellValue − LotX)/(LotY − LotX), the bands f·p, f·(1−p) and 1−f always sum to
        ' 1, so LotY must differ from LotX. Example: sell 5, LotX 2, LotY 10 and p 0.4 give f
        ' 0.375, and bands 0.15, 0.225 and 0.625.
        NLotProbX = (CSng(SellValue) - LotX) / (LotY - LotX) * LotProbX
        NLotProbY = (CSng(SellValue) - LotX) / (LotY - LotX) * LotProbY
        NLotProbZ = 1 - ((CSng(SellValue) - LotX) / (LotY - LotX))

        ' Disabling the draw button keeps the drawing tied to one problem. The state box and pay
        ' button open only now.
        BDMDrawBtn.Enabled = False
        BDMPayBtn.Enabled = True
        BDMStateBox.Enabled = True

        BDMDrawPanel()
        BDMDrawWhileScroll()

    End Sub
    Private Sub BDMPayBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDMPayBtn.Click
        If Not IsNumeric(BDMStateBox.Text) Then
            MsgBox("Please enter a number.")
            Exit Sub
        End If
        ' The state is entered as a percentage, so 50 becomes 0.5.
        RealState = CDbl(BDMStateBox.Text) / 100

        ' The first band pays LotX, and the last band (from 1 − NLotProbY up) pays LotY. The
        ' middle band rises linearly from SellValue to LotY. With the example bands, state 50
        ' gives (10−5)·(0.5−0.15)/0.625 + 5 = 7.8.
        If RealState <= NLotProbX Then
            Payoff = LotX
        ElseIf RealState >= (1 - NLotProbY) Then
            Payoff = LotY
        Else
            Payoff = (LotY - CSng(SellValue)) * CSng(RealState - NLotProbX) / CSng(NLotProbZ) + CSng(SellValue)
        End If

        BDMPayoffLabel.Text = "£" & CStr(Payoff)
        Label3.Visible = True
        BDMPayoffLabel.Visible = True

        BDMDrawPayoffLine()

    End Sub
    Private Sub BDMCloseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDMCloseBtn.Click
        Me.Close()
    End Sub
    Private Sub ReadBDMResults()
        Dim BDMResultsName As String
        ' The file is expected next to the executable, named from PC number, session and date
        ' joined by hyphens and ending in -BDM.txt.
        BDMResultsName = Application.StartupPath & "\" & PCNoV & "-" & SessionV & "-" & DateV & "-" & MonthV & "-" & YearV & "-" & "BDM.txt"

        BDMResultsSum = IO.File.ReadAllLines(BDMResultsName)

        ' Lines are stored by their leading problem number, which must lie from 0 to 81. A
        ' repeated number keeps the last such line.
        ReDim BDMResultsRearrange(81)
        Dim i, j As Integer
        Dim ResultsString() As String
        For i = 0 To UBound(BDMResultsSum, 1)
            ResultsString = BDMResultsSum(i).Split(" "c)
            j = CInt(ResultsString(0))
            BDMResultsRearrange(j) = BDMResultsSum(i)

        Next
    End Sub

    ''' <summary>
    ''' Axis geometry shared by the drawing methods: x0 is the left axis and one horizontal tick, y1
    ''' is the top and one money unit, and x1 and y0 are the right and bottom ends.
    ''' </summary>
    Dim x0, y0, x1, y1, xs, ys As Integer
    Private Sub BDMDrawPanel()
        Dim g As Graphics = BDMPanel.CreateGraphics()
        Dim pn As New Pen(Color.Black, 2)
        Dim fn As New Font("Arial", 10)

        xs = 10
        ys = 15

        ' Splitting the panel into xs+3 columns and ys+3 rows makes the plot span 11 tick widths
        ' across and 16 units up.
        x0 = CInt(BDMPanel.Width / (xs + 3))
        y1 = CInt(BDMPanel.Height / (ys + 3))
        x1 = x0 * (xs + 2)
        y0 = y1 * (ys + 2)


        pn.DashStyle = Drawing2D.DashStyle.Solid
        g.DrawLine(pn, x0, y0, x0, y1)
        g.DrawLine(pn, x0, y0, x1, y0)
        g.DrawLine(pn, x0, y1, x0 - 5, y1 + 10)
        g.DrawLine(pn, x0, y1, x0 + 5, y1 + 10)
        g.DrawLine(pn, x1, y0, x1 - 10, y0 - 5)
        g.DrawLine(pn, x1, y0, x1 - 10, y0 + 5)

        Dim k As Integer
        For k = 1 To xs
            g.DrawLine(pn, x0 * (1 + k), y0, x0 * (1 + k), y0 + 3)
            g.DrawString(k * 10, fn, Brushes.Black, x0 * (1 + k) - 5, y0 + 5)
        Next
        Dim m As Single
        ' Money ticks run from 1 to LotY, each m units above the x axis. Two-digit labels are
        ' shifted further left.
        For m = 1 To LotY
            g.DrawLine(pn, x0, y1 * (ys + 2 - m), x0 - 3, y1 * (ys + 2 - m))

            If m >= 10 Then
                g.DrawString(m, fn, Brushes.Black, x0 - 25, y1 * (ys + 2 - m) - 5)
            Else
                g.DrawString(m, fn, Brushes.Black, x0 - 18, y1 * (ys + 2 - m) - 5)
            End If

        Next

        g.DrawString(0, fn, Brushes.Black, x0 - 10, y0 + 5)

        g.DrawString("Money", fn, Brushes.Black, x0 - 20, y1 - 20)
        g.DrawString("Disk", fn, Brushes.Black, x1 - 15, y0 + 10)

        g.Dispose()
        pn.Dispose()
        fn.Dispose()
    End Sub

    Dim xb, yb, xa, ya, xc, yc As Integer
    Private Sub BDMDrawWhileScroll()
        Dim g As Graphics = BDMPanel.CreateGraphics()
        Dim rd As SolidBrush = New SolidBrush(Color.Red)
        Dim yw As SolidBrush = New SolidBrush(Color.Yellow)
        Dim bt As SolidBrush = New SolidBrush(Color.Blue)
        Dim g1 As Graphics = BDMPanel.CreateGraphics()
        Dim blk As Pen = New Pen(Color.Black, 2)
        Dim px0, px1, pm0, pm1 As Point

        RedStartX = x0 + 1
        ' (y0 − y1)/(ys + 1) equals y1, so this is LotX units above y0. Likewise (x1 − x0)/(xs +
        ' 1) equals x0 per 10%, so a band of probability q is q·10·x0 wide.
        RedStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotX)
        RedWidth = (x1 - x0) / (xs + 1) * CDbl(NLotProbX) * 10
        RedHeight = (y0 - y1) / (ys + 1) * LotX - 1

        g.FillRectangle(rd, RedStartX, RedStartY, RedWidth, RedHeight)

        ' The blue quadrilateral covers the middle band. Its top edge climbs from SellValue to
        ' LotY across NLotProbZ, matching the linear payoff in the pay button.
        px0 = New Point(CInt(x0 + RedWidth + 1), CInt(y1 + (y0 - y1) / (ys + 1) * (ys + 1 - SellValue)))
        px1 = New Point(CInt(x0 + RedWidth + 1 + (x1 - x0) / (xs + 1) * CDbl(NLotProbZ) * 10), CInt(y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotY)))
        pm0 = New Point(CInt(x0 + RedWidth + 1), y0 - 1)
        pm1 = New Point(CInt(x0 + RedWidth + 1 + (x1 - x0) / (xs + 1) * CDbl(NLotProbZ) * 10), y0 - 1)

        g.FillPolygon(bt, New Point() {px0, px1, pm1, pm0})
        ' The yellow band starts where the blue one ends and is LotY units high.
        YellowStartX = x0 + RedWidth + 1 + (x1 - x0) / (xs + 1) * CDbl(NLotProbZ) * 10
        YellowStartY = y1 + (y0 - y1) / (ys + 1) * (ys + 1 - LotY)
        YellowWidth = (x1 - x0) / (xs + 1) * CDbl(NLotProbY) * 10
        YellowHeight = (y0 - y1) / (ys + 1) * LotY - 1

        g.FillRectangle(yw, YellowStartX, YellowStartY, YellowWidth, YellowHeight)

        blk.DashStyle = Drawing2D.DashStyle.Solid
        ' The x axis is drawn again over the filled bands so it stays visible along their lower
        ' edges.
        g1.DrawLine(blk, x0, y0, x1, y0)

        g.Dispose()
        rd.Dispose()
        yw.Dispose()
        bt.Dispose()

        g1.Dispose()
        blk.Dispose()
    End Sub
    Dim Payoff, RealState As Decimal
    Private Sub BDMDrawPayoffLine()
        Dim g As Graphics = BDMPanel.CreateGraphics()
        Dim pn As New Pen(Color.Gray, 3)
        Dim fn As New Font("Arial", 10, FontStyle.Bold)
        pn.DashStyle = Drawing2D.DashStyle.Solid

        xa = x0
        ' Payoff sets the height and RealState the horizontal position. The grey line runs from
        ' the money axis across to the state, then down to the x axis.
        ya = CInt(y0 - (y0 - y1) / (ys + 1) * CDbl(Payoff) + 1)
        xb = CInt(xa + (x1 - x0) / (xs + 1) * CDbl(RealState) * 10)
        yb = ya
        xc = xb
        yc = y0

        g.DrawLine(pn, xa, ya, xb, yb)
        g.DrawLine(pn, xb, yb, xc, yc)
        g.DrawString(Payoff, fn, Brushes.Red, xa - 40, ya)
        g.DrawString(BDMStateBox.Text, fn, Brushes.Red, xc, yc + 10)
        g.Dispose()
        pn.Dispose()
        fn.Dispose()
    End Sub
    Private Sub BDMInterface()

        BDMDrawBtn.Width = BDMNoBox.Width
        BDMDrawBtn.Height = BDMNoBox.Height

        ' Controls are stacked in a left column spaced by label heights. The plot panel sits to
        ' their right, and the close button is centred near the bottom.
        Label1.Left = 0.5 * Label1.Width
        Label1.Top = Label1.Height * 2
        BDMNoBox.Left = Label1.Left
        BDMNoBox.Top = (Label1.Top + 1.5 * Label1.Height)
        BDMDrawBtn.Left = Label1.Left
        BDMDrawBtn.Top = BDMNoBox.Top + BDMNoBox.Height + 0.5 * Label1.Height

        Label2.Left = Label1.Left
        Label2.Top = BDMDrawBtn.Top + 5 * Label2.Height
        BDMStateBox.Left = Label1.Left
        BDMStateBox.Top = Label2.Top + 1.5 * Label2.Height
        BDMPayBtn.Left = Label1.Left
        BDMPayBtn.Top = BDMStateBox.Top + BDMStateBox.Height + 0.5 * Label2.Height
        BDMStateBox.Enabled = False
        Label3.Left = Label1.Left
        Label3.Top = BDMPayBtn.Top + 5 * Label3.Height
        BDMPayoffLabel.Left = Label1.Left
        BDMPayoffLabel.Top = Label3.Top + 1.5 * Label3.Height
        Label3.Visible = False
        BDMPayoffLabel.Visible = False

        BDMPanel.Left = Label1.Left + Label1.Width * 2
        BDMPanel.Top = Me.Height / 8
        BDMPanel.Width = (Me.Width - BDMPanel.Left) * (5 / 6)
        BDMPanel.Height = Me.Height * (2 / 3)

        BDMPanel.BackColor = Color.WhiteSmoke

        BDMCloseBtn.Width = Me.Width / 9
        BDMCloseBtn.Height = Me.Height / 11
        BDMCloseBtn.Left = (Me.Width - BDMCloseBtn.Width) / 2
        BDMCloseBtn.Top = Me.Height - 1.7 * BDMCloseBtn.Height

        BDMPayBtn.Enabled = False
    End Sub

End Class
