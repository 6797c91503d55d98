''' <summary>
''' Drives the play-out program's screens for subject 31 in session S2, each test on a thread of its
''' own through OnOwnThread. OpenPart fills in the cover and clicks Next, which opens the screen
''' whose part code was typed. WriteResults first puts a results file where that screen reads it. On
''' a screen the tests enter a problem number and press Draw, then enter a draw and press Pay to get
''' the payoff label.
''' </summary>
Public Class RAPlayOutTests
    ''' <summary>Fills in PlayOutCover for subject 31 of session S2 and clicks Next.</summary>
    Private Shared Sub OpenPart(part As String)
        Dim cover = PO.Forms.PlayOutCover
        cover.Show()
        cover.PCNoBox.Text = "31"
        cover.CodeBox.Text = part
        cover.NextBtn.PerformClick()
    End Sub

    Private Shared Sub WriteResults(part As String, ParamArray resultLines As String())
        ' The file name joins subject 31, session S2, the cover's default date boxes and the part
        ' code, so it must match what the cover holds after Clear.
        File.WriteAllLines(Path.Combine(Folder, "31-S2-06-Nov-2014-" & part & ".txt"), resultLines)
    End Sub

    <Fact>
    Public Sub NextOpensTheScreenOfEachPart()
        OnOwnThread(
            Sub()
                ' Indexed by part code minus one: code 1 opens AlloPlayOut and code 4 opens
                ' PLPlayOut.
                Dim screens As Form() = {PO.Forms.AlloPlayOut, PO.Forms.BDMPlayOut, PO.Forms.PCPlayOut, PO.Forms.PLPlayOut}
                For part = 1 To 4
                    OpenPart(part)
                    Assert.True(screens(part - 1).Visible)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub NextRefusesABlankBoxAndAnUnknownPartAndClearKeepsTheSession()
        OnOwnThread(
            Sub()
                Dim cover = PO.Forms.PlayOutCover
                ' A blank code gets its own message, while text and a number above 4 both get Code
                ' Error.
                For Each entry In {("", "Please fill in the blank."), ("abc", "Code Error"), ("5", "Code Error")}
                    Assert.Equal(entry.Item2, MsgBoxText(Sub() OpenPart(entry.Item1)))
                    ' Only the cover is still open, so a refused Next opens no screen.
                    Assert.Equal(1, Application.OpenForms.Count)
                Next
                cover.ClearBtn.PerformClick()
                ' Clear empties the subject and code boxes but leaves the date, month, year and
                ' session boxes as they were.
                Assert.Equal({"", "", "06", "Nov", "2014", "S2"}, {cover.PCNoBox.Text, cover.CodeBox.Text, cover.DateBox.Text, cover.MonthBox.Text, cover.YearBox.Text, cover.SessionBox.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub AllocationPaysRedUpToItsChanceAndYellowAbove()
        OnOwnThread(
            Sub()
                ' With no results file, the first Draw that has a number meets the missing-file
                ' message.
                File.Delete(Path.Combine(Folder, "31-S2-06-Nov-2014-Allo.txt"))
                OpenPart("1")
                Dim screen = PO.Forms.AlloPlayOut
                Assert.Equal("Please enter a number.", MsgBoxText(Sub() screen.AlloDrawBtn.PerformClick()))
                screen.AlloNoBox.Text = "5"
                Assert.StartsWith("Could not find file", MsgBoxText(Sub() screen.AlloDrawBtn.PerformClick()))
                ' One line for problem 5, with chance 0.4, so the red/yellow boundary is a draw of
                ' 40.
                WriteResults("Allo", "5 40 8 60 6 0.4 2 1")
                ' Neither problem 6 nor problem 90 has a line in the file, so both are refused.
                For Each problem In {"6", "90"}
                    screen.AlloNoBox.Text = problem
                    Assert.Equal("No result for this problem.", MsgBoxText(Sub() screen.AlloDrawBtn.PerformClick()))
                Next
                screen.AlloNoBox.Text = "5"
                screen.AlloDrawBtn.PerformClick()
                Assert.Equal("Please enter a number.", MsgBoxText(Sub() screen.AlloPayBtn.PerformClick()))
                ' A draw of 40 is the last one paid red (£8), and 41 is paid yellow (£6).
                For Each draw In {("40", "£8"), ("41", "£6")}
                    screen.AlloStateBox.Text = draw.Item1
                    screen.AlloPayBtn.PerformClick()
                    Assert.Equal(draw.Item2, screen.AlloPayoffLabel.Text)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub BDMPaysXInTheRedShareYInTheYellowShareAndTheLineBetween()
        OnOwnThread(
            Sub()
                ' Problem 3 has chance 0.5, so draws 25, 50 and 75 test the red share, the
                ' dividing line and the yellow share, paying £2, £8 and £10.
                WriteResults("BDM", "3 6 2 0.5 10")
                OpenPart("2")
                Dim screen = PO.Forms.BDMPlayOut
                screen.BDMNoBox.Text = "3"
                screen.BDMDrawBtn.PerformClick()
                For Each draw In {("25", "£2"), ("50", "£8"), ("75", "£10")}
                    screen.BDMStateBox.Text = draw.Item1
                    screen.BDMPayBtn.PerformClick()
                    Assert.Equal(draw.Item2, screen.BDMPayoffLabel.Text)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub PairwiseChoicePaysXUpToItsChanceAndYAbove()
        OnOwnThread(
            Sub()
                ' The second line is not a problem line, yet Draw still finds problem 7. Chance
                ' 0.3 means a draw of 30 pays £15 and a draw of 31 pays £0.
                WriteResults("PC", "7 1 15 0.3 0", "Rnd Num for Lottery L/R: 0.2")
                OpenPart("3")
                Dim screen = PO.Forms.PCPlayOut
                screen.PCNoBox.Text = "7"
                screen.PCDrawBtn.PerformClick()
                For Each draw In {("30", "£15"), ("31", "£0")}
                    screen.PCStateBox.Text = draw.Item1
                    screen.PCPayBtn.PerformClick()
                    Assert.Equal(draw.Item2, screen.PCPayoffLabel.Text)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub PairwiseChoiceReadsTheLastProblemOfAnUnfinishedPart()
        OnOwnThread(
            Sub()
                ' Two problem lines and nothing after them: problem 7 is the last one, and Draw
                ' reads it.
                WriteResults("PC", "3 2 4 0.5 12", "7 1 15 0.3 0")
                OpenPart("3")
                Dim screen = PO.Forms.PCPlayOut
                screen.PCNoBox.Text = "7"
                screen.PCDrawBtn.PerformClick()
                screen.PCStateBox.Text = "30"
                screen.PCPayBtn.PerformClick()
                Assert.Equal("£15", screen.PCPayoffLabel.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PriceListPaysTheSideChosenInTheEnteredRow()
        OnOwnThread(
            Sub()
                ' Problem 17 with ten row choices, where the first three rows hold 1.
                WriteResults("PL", "17 1 1 1 0 0 0 0 0 0 0")
                OpenPart("4")
                Dim screen = PO.Forms.PLPlayOut
                screen.PLNoBox.Text = "17"
                screen.PLDrawBtn.PerformClick()
                screen.PLPairBox.Text = "11"
                Assert.Equal("Please enter a number from 1 to 10.", MsgBoxText(Sub() screen.PLPairBtn.PerformClick()))
                screen.PLPairBox.Text = "4"
                screen.PLPairBtn.PerformClick()
                screen.PLStateBox.Text = "41"
                screen.PLPayBtn.PerformClick()
                Dim row = Fields("PLParameters.txt", 11 * 16 + 4)
                Assert.Equal("£" & row(6), screen.PLPayoffLabel.Text)
            End Sub)
    End Sub
End Class
