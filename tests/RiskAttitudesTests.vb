''' <summary>
''' Drives the experiment program through a whole session, each test on its own thread through
''' OnOwnThread so the default forms start fresh. StartSession types a computer number, presses
''' Next, writes the go signal to the control file and presses Start once it enables, returning that
''' computer's first part. The tests then press the part's buttons or raise its panel and slider
''' events. Afterwards they read the results and click-log files, named from computer, session S2,
''' the cover's date and the part code, and compare them with the parameters file.
''' </summary>
Public Class RiskAttitudesTests
    ''' <summary>The experimenter's Next and go signal, then Start: returns the first part.</summary>
    Private Shared Function StartSession(computer As Integer) As Form
        Dim cover = RA.Forms.Cover
        cover.Show()
        ' The Integer is turned into the box's text by VB's implicit conversion.
        cover.PCNoBox.Text = computer
        cover.CoverNext.PerformClick()
        ' Writing 1 is the go signal. WaitFor pumps the message loop so the cover can notice it
        ' and enable Start.
        File.WriteAllText(Path.Combine(Folder, "ControlFile.txt"), "1")
        WaitFor(Function() cover.CoverStart.Enabled)
        cover.CoverStart.PerformClick()
        ' Next has already filled section1 with the part that comes first for this computer.
        Return cover.section1
    End Function

    Private Shared Function Results(computer As Integer, part As String) As String()
        Return Lines(computer & "-S2-06-Nov-2014-" & part & ".txt")
    End Function

    Private Shared Function ClickCodes(computer As Integer, part As String) As String()
        ' Keeps only the first space-separated field of each click-log line, the click code. From
        ' the tests below, 0 is Start, -1 is Confirm, and a price-list panel logs its own number.
        Return Results(computer, part & "ClickLog").Select(Function(l) l.Split(" "c)(0)).ToArray()
    End Function

    <Fact>
    Public Sub CoverNextMapsEachComputerOntoItsOwnOrderOfTheFourParts()
        OnOwnThread(
            Sub()
                Dim orders As New List(Of String)
                For computer = 1 To 24
                    ' A new Cover rather than the default instance, so each of the 24 passes
                    ' starts unmapped and is disposed at the end.
                    Dim cover As New Risk_Attitudes.Cover()
                    cover.Show()
                    cover.PCNoBox.Text = computer
                    cover.CoverNext.PerformClick()
                    Dim sections = {cover.section1, cover.section2, cover.section3, cover.section4}
                    ' Each part code is the 1-based position of that part among section1 to
                    ' section4. If Allocation is section3, AlloCode is 3.
                    Assert.Equal(1 + Array.IndexOf(sections, RA.Forms.Allocation), CInt(cover.AlloCode))
                    Assert.Equal(1 + Array.IndexOf(sections, RA.Forms.BDM), CInt(cover.BDMCode))
                    Assert.Equal(1 + Array.IndexOf(sections, RA.Forms.PairwiseC), CInt(cover.PCCode))
                    Assert.Equal(1 + Array.IndexOf(sections, RA.Forms.PriceList), CInt(cover.PLCode))
                    orders.Add(String.Join(" ", sections.Select(Function(s) s.Name)))
                    cover.Dispose()
                Next
                ' All 24 computers get different orders.
                Assert.Equal(24, orders.Distinct().Count())
                ' The list is zero-based, so orders(3) is computer 4 and orders(12) is computer
                ' 13. This is why later tests use computer 4 to start on Allocation and computer
                ' 13 to start on PairwiseC.
                Assert.Equal("Allocation PairwiseC PriceList BDM", orders(3))
                Assert.Equal("PairwiseC Allocation BDM PriceList", orders(12))

                ' A Computer No. with no order is refused, and the cover stays as it is.
                For Each computer In {"", "abc", "25"}
                    Dim cover As New Risk_Attitudes.Cover()
                    cover.Show()
                    cover.PCNoBox.Text = computer
                    ' A blank box, text and 25 all give the same message.
                    Assert.Equal("Computer No. Error", MsgBoxText(Sub() cover.CoverNext.PerformClick()))
                    ' Nothing is mapped, and Next stays visible for another try.
                    Assert.Null(cover.section1)
                    Assert.True(cover.CoverNext.Visible)
                    cover.Dispose()
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub StartAppearsOnlyOnTheGoSignalAndOpensTheFirstPart()
        OnOwnThread(
            Sub()
                Dim control = Path.Combine(Folder, "ControlFile.txt")
                ' A missing or empty file, and a go signal before Next, leave Start hidden.
                Dim cover = RA.Forms.Cover
                cover.Show()
                ' Each state of the file (missing, empty, then the go signal) is held for 1.5
                ' seconds while WaitFor pumps messages, so the cover's timers see it before Next.
                For Each signal In {Nothing, "", "1"}
                    If signal Is Nothing Then File.Delete(control) Else File.WriteAllText(control, signal)
                    Dim ticks = Now.AddSeconds(1.5)
                    WaitFor(Function() Now > ticks)
                Next
                ' Even the go signal leaves Start hidden while Next has not been pressed.
                Assert.False(cover.CoverStart.Visible)
                ' After Next, a 0 in the file keeps Start hidden and disabled until the file reads
                ' 1.
                File.WriteAllText(control, "0")
                cover.PCNoBox.Text = "4"
                cover.CoverNext.PerformClick()
                WaitFor(Function() Not cover.CoverStart.Visible)
                Assert.False(cover.CoverStart.Enabled)
                File.WriteAllText(control, "1")
                WaitFor(Function() cover.CoverStart.Visible AndAlso cover.CoverStart.Enabled)
                cover.CoverStart.PerformClick()
                ' Computer 4 starts with Allocation, which opens in place of the cover.
                Assert.True(RA.Forms.Allocation.Visible)
                Assert.False(cover.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub AllocationAllRedWritesTheRedPoundsAndTheClicks()
        OnOwnThread(
            Sub()
                ' Computer 4 begins with Allocation, so the first part can be cast to it.
                Dim allo = DirectCast(StartSession(4), Risk_Attitudes.Allocation)
                allo.AlloStartBtn.PerformClick()
                ' The countdown text is set straight to 0, and the choice and Confirm clicks
                ' follow at once with no WaitFor.
                allo.AlloCountdown.Text = "0"
                allo.AllR.PerformClick()
                allo.AllocationConfirm.PerformClick()
                Dim line = Results(4, "Allo").Single().Split(" "c)
                ' The problem number is passed as a line index, so the parameters file's
                ' zero-based line N holds problem N.
                Dim problem = Fields("AllocationParameters.txt", line(0))
                ' The expected line holds the problem number, 100 in red, the red pounds, two
                ' zeros, then parameter fields 2, 4 and 5. The red pounds are 100 × field 4 / 10,
                ' so a field 4 of 8 gives 80.
                Assert.Equal({line(0), "100", CStr(100 * CSng(problem(4)) / 10), "0", "0", problem(2), problem(4), problem(5)}, line)
                ' Three clicks are logged in order: Start, the all-red button, and Confirm as -1.
                Assert.Equal({"0", "1", "-1"}, ClickCodes(4, "Allo"))
            End Sub)
    End Sub

    <Fact>
    Public Sub BDMWritesTheSellingPriceThatTheSliderSets()
        OnOwnThread(
            Sub()
                ' Computer 7's first part is BDM.
                Dim bdm = DirectCast(StartSession(7), Risk_Attitudes.BDM)
                bdm.BDMStartBtn.PerformClick()
                bdm.BDMSlider.Value = 25
                ' Setting Value does not raise Scroll, so OnScroll is invoked as a mouse drag
                ' would.
                Raise(bdm.BDMSlider, "OnScroll")
                bdm.BDMCountdown.Text = "1"
                WaitFor(Function() bdm.BDMConfirmBtn.Enabled)
                bdm.BDMConfirmBtn.PerformClick()
                Dim line = Results(7, "BDM").Single().Split(" "c)
                Dim problem = Fields("BDMParameters.txt", line(0))
                ' The written price is parameter field 1 plus a tenth of the slider value. With
                ' the slider at 25 and field 1 at 5, that gives 7.5.
                Assert.Equal({line(0), CStr(CSng(problem(1)) + 2.5), problem(1), problem(2), problem(3)}, line)
                Assert.Equal({"0", "-1"}, ClickCodes(7, "BDM"))
            End Sub)
    End Sub

    <Fact>
    Public Sub PairwiseChoiceWritesTheLeftLotteryInFileOrder()
        OnOwnThread(
            Sub()
                ' Computer 13's first part is PairwiseC.
                Dim pc = DirectCast(StartSession(13), Risk_Attitudes.PairwiseC)
                pc.PCStartBtn.PerformClick()
                pc.PCCountdown.Text = "1"
                WaitFor(Function() pc.ChoiceLeft.Enabled)
                pc.ChoiceLeft.PerformClick()
                Dim line = Results(13, "PC").Single().Split(" "c)
                Dim problem = Fields("PCParameters.txt", line(0))
                ' Choice 1 is the left lottery, written as parameter fields 1 to 3, the order the
                ' file holds them in.
                Assert.Equal({line(0), "1", problem(1), problem(2), problem(3)}, line)
                Assert.Equal("receive £" & problem(1) & " with chance " & problem(2), pc.Label4.Text)
                Assert.Equal({"0", "1"}, ClickCodes(13, "PC"))
            End Sub)
    End Sub

    <Fact>
    Public Sub PairwiseChoiceSwappedSessionDescribesTheLotteryDrawnOnTheLeft()
        OnOwnThread(
            Sub()
                ' Computer 14 also starts with PairwiseC, but its problems are shown swapped.
                Dim pc = DirectCast(StartSession(14), Risk_Attitudes.PairwiseC)
                pc.PCStartBtn.PerformClick()
                Assert.True(pc.LeftCertaintyLabel.Visible)
                Assert.True(pc.Label10.Visible)
                pc.PCCountdown.Text = "1"
                WaitFor(Function() pc.ChoiceLeft.Enabled)
                pc.ChoiceLeft.PerformClick()
                Dim line = Results(14, "PC").Single().Split(" "c)
                Dim problem = Fields("PCParameters.txt", line(0))
                ' In the swapped layout the left lottery is parameter fields 4 to 6. It is
                ' described as a sure amount, while Label10 shows the lottery from fields 1 and 2.
                Assert.Equal({line(0), "1", problem(4), problem(5), problem(6)}, line)
                Assert.Equal("You will receive £" & problem(4) & " for sure", pc.LeftCertaintyLabel.Text)
                Assert.Equal("receive £" & problem(1) & " with chance " & problem(2), pc.Label10.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PriceListWritesTheLeftChoicesOfEachRow()
        OnOwnThread(
            Sub()
                ' Computer 19 starts with PriceList. Its controls are found by name in the form's
                ' Controls.
                Dim pl = StartSession(19)
                DirectCast(pl.Controls("PLStartbtn"), Button).PerformClick()
                Raise(pl.Controls("PLPanel_3"), "OnClick")
                Raise(pl.Controls("PLPanel_14"), "OnClick")
                ' Find may return several controls of this name without searching children, and
                ' the last one is taken.
                Dim confirm = pl.Controls.Find("PLConfirmbtn", False).Last()
                DirectCast(pl, Risk_Attitudes.PriceList).PLCountdown.Text = "1"
                WaitFor(Function() confirm.Enabled)
                DirectCast(confirm, Button).PerformClick()
                ' Clicking panel 3 and then panel 14 leaves rows 1 to 3 left (1) and rows 4 to 10
                ' at 0.
                Assert.Matches("^\d+ 1 1 1 0 0 0 0 0 0 0$", Results(19, "PL").Single())
                Assert.Equal({"0", "3", "14", "-1"}, ClickCodes(19, "PL"))
            End Sub)
    End Sub
    <Fact>
    Public Sub PriceListChoosesRowsAboveLeftAndBelowRightUndoesOnGreyAndConfirmsOnlyWhenAllIsDecided()
        OnOwnThread(
            Sub()
                ' Computer 20 also starts with PriceList.
                Dim pl = StartSession(20)
                DirectCast(pl.Controls("PLStartbtn"), Button).PerformClick()
                Dim confirm = pl.Controls.Find("PLConfirmbtn", False).Last()
                Raise(pl.Controls("PLPanel_3"), "OnClick")
                Raise(pl.Controls("PLPanel_16"), "OnClick")
                Raise(pl.Controls("PLPanel_5"), "OnClick")
                ' Rows 1 to 5 are left and 6 to 10 are right, so every row is decided. Confirm
                ' still stays disabled until it becomes visible.
                Assert.False(confirm.Enabled)
                WaitFor(Function() confirm.Visible)
                Assert.True(confirm.Enabled)
                ' The first click on panel 13 disables Confirm again, and the second re-enables
                ' it. Only rows 1 and 2 stay left in the written line.
                Raise(pl.Controls("PLPanel_13"), "OnClick")
                Assert.False(confirm.Enabled)
                Raise(pl.Controls("PLPanel_13"), "OnClick")
                Assert.True(confirm.Enabled)
                DirectCast(confirm, Button).PerformClick()
                Assert.Matches("^\d+ 1 1 0 0 0 0 0 0 0 0$", Results(20, "PL").Single())
            End Sub)
    End Sub

    <Fact>
    Public Sub SessionRunsEveryProblemOfEachPartOnceThenNextPartAndFinishLeadToEnding()
        OnOwnThread(
            Sub()
                Dim allo = DirectCast(StartSession(4), Risk_Attitudes.Allocation)
                ' Computer 4 runs Allocation, PairwiseC, PriceList and BDM in turn, with 81, 80,
                ' 48 and 54 problems. Each loop answers every problem of its part.
                For i = 1 To 81
                    allo.AlloStartBtn.PerformClick()
                    allo.AlloCountdown.Text = "0"
                    allo.AllR.PerformClick()
                    allo.AllocationConfirm.PerformClick()
                Next
                ' After the last problem the button offers the next part, while on the final part
                ' it reads Finish.
                Assert.Equal("Next Part", allo.AlloNextSection.Text)
                allo.AlloNextSection.PerformClick()

                Dim pc = RA.Forms.PairwiseC
                Assert.True(pc.Visible)
                ' A 1 ms timer interval makes each problem's wait end almost at once.
                pc.PCTimer.Interval = 1
                For i = 1 To 80
                    pc.PCStartBtn.PerformClick()
                    WaitFor(Function() pc.ChoiceRight.Enabled)
                    pc.ChoiceRight.PerformClick()
                Next
                pc.PCNextSection.PerformClick()

                Dim pl = RA.Forms.PriceList
                Assert.True(pl.Visible)
                pl.PLTimer.Interval = 1
                For i = 1 To 48
                    DirectCast(pl.Controls("PLStartbtn"), Button).PerformClick()
                    ' Panel 10 alone decides every row, so Confirm enables without further clicks.
                    Raise(pl.Controls("PLPanel_10"), "OnClick")
                    Dim confirm = DirectCast(pl.Controls.Find("PLConfirmbtn", False).Last(), Button)
                    WaitFor(Function() confirm.Enabled)
                    confirm.PerformClick()
                Next
                Assert.Equal("Next Part", pl.PLNextSection.Text)
                pl.PLNextSection.PerformClick()

                Dim bdm = RA.Forms.BDM
                Assert.True(bdm.Visible)
                bdm.BDMTimer.Interval = 1
                For i = 1 To 54
                    bdm.BDMStartBtn.PerformClick()
                    WaitFor(Function() bdm.BDMConfirmBtn.Enabled)
                    bdm.BDMConfirmBtn.PerformClick()
                Next
                Assert.Equal("Finish", bdm.BDMNextSection.Text)
                bdm.BDMNextSection.PerformClick()
                Assert.True(RA.Forms.Ending.Visible)

                For Each part In {("Allo", 81), ("PC", 80), ("PL", 48), ("BDM", 54)}
                    ' Only the first N lines of each results file are checked. Their problem
                    ' numbers, sorted, must be exactly 1 to N, so each problem ran once.
                    Dim numbers = Results(4, part.Item1).Take(part.Item2).Select(Function(l) CInt(l.Split(" "c)(0)))
                    Assert.Equal(Enumerable.Range(1, part.Item2), numbers.OrderBy(Function(n) n))
                Next
            End Sub)
    End Sub
End Class
