Public Class Cover
    Public PCNoValue As String
    Public SessionValue As String
    Public DateValue As String
    Public MonthValue As String
    Public YearValue As String
    Public section1 As Form
    Public section2 As Form
    Public section3 As Form
    Public section4 As Form
    ''' <summary>
    ''' Each code holds the position, 1 to 4, of its task in this computer's order. For computer 4
    ''' that is AlloCode 1, PCCode 2, PLCode 3 and BDMCode 4. They are declared without a type, so
    ''' they are Object.
    ''' </summary>
    Public AlloCode
    Public BDMCode
    Public PCCode
    Public PLCode
    Dim ControlFile As String
    Private Sub Cover_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' These are set before CoverInterface, which places every control from these two values.
        Me.Width = 1227
        Me.Height = 1026
        CoverStart.Visible = False
        CoverInterface()
        ' The timer is enabled last, after Start is hidden, so the first tick decides whether
        ' Start appears.
        StartCtrl.Enabled = True

    End Sub

    ''' <summary>
    ''' The entries are stored as raw text, and only PCNoValue is read on this screen: a
    ''' Computer No. that is not a number, or is above 24, is refused, as it has no order.
    ''' </summary>
    Private Sub CoverNext_Click(sender As System.Object, e As System.EventArgs) Handles CoverNext.Click
        If Not IsNumeric(PCNoBox.Text) OrElse CDbl(PCNoBox.Text) > 24 Then
            MsgBox("Computer No. Error")
            Exit Sub
        End If
        'Data Storage to Variables
        PCNoValue = PCNoBox.Text
        DateValue = DateBox.Text
        MonthValue = MonthBox.Text
        YearValue = YearBox.Text
        SessionValue = SessionBox.Text
        ' This must run after PCNoValue is stored, because it reads that field.
        SectionArrange()
        CoverNext.Visible = False
        PCNoBox.Visible = False
        DateBox.Visible = False
        MonthBox.Visible = False
        YearBox.Visible = False
        SessionBox.Visible = False
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        CoverStart.Visible = True
    End Sub
    Private Sub CoverInterface()
        ' Centres the label, the 20 pixel gap and the text box as one row. With the designer
        ' sizes, (1227 - 218 - 100 - 20) / 2 = 444.5, which CInt rounds to the even 444.
        Label1.Left = CInt((Me.Width - Label1.Width - PCNoBox.Width - 20) / 2)
        Label1.Top = CInt(Me.Height / 6)

        Label2.Left = Label1.Left
        ' Each row sits one label height plus Height / 13 below the row above. Label1.Top is 1026
        ' / 6 = 171, so Label2 lands at 171 + 37 + 78.9, which rounds to 287.
        Label2.Top = CInt(Label1.Top + Label1.Height + (Me.Height / 13))

        Label3.Left = Label1.Left
        Label3.Top = CInt(Label2.Top + Label2.Height + (Me.Height / 13))

        Label4.Left = Label1.Left
        Label4.Top = CInt(Label3.Top + Label3.Height + (Me.Height / 13))

        Label5.Left = Label1.Left
        Label5.Top = CInt(Label4.Top + Label4.Height + (Me.Height / 13))

        PCNoBox.Left = Label1.Left + Label1.Width + 20
        PCNoBox.Top = Label1.Top

        DateBox.Left = PCNoBox.Left
        DateBox.Top = Label2.Top

        MonthBox.Left = PCNoBox.Left
        MonthBox.Top = Label3.Top

        YearBox.Left = PCNoBox.Left
        YearBox.Top = Label4.Top

        SessionBox.Left = PCNoBox.Left
        SessionBox.Top = Label5.Top

        CoverNext.Left = CInt((Me.Width - CoverNext.Width) / 2)
        ' Centres Next vertically in the space between the bottom of SessionBox and the bottom of
        ' the form.
        CoverNext.Top = CInt((SessionBox.Top + SessionBox.Height + Me.Height - CoverNext.Height) / 2)

        ' Start takes the same spot as Next, which is hidden when the click shows Start.
        CoverStart.Left = CoverNext.Left
        CoverStart.Top = CoverNext.Top
    End Sub
    ''' <summary>
    ''' Maps computer numbers 1 to 24 onto the 24 orders of the four tasks, one order each. Each
    ''' block of six shares the first task, each pair within a block shares the second, and odd or
    ''' even decides which of the last two comes third.
    ''' </summary>
    Private Sub SectionArrange()
        'Set Section Based on Computer No.
        'Cover | Section 1 | Section 2 | Section 3 | Section 4
        'Cover | Allocation | BDM | PC | PL
        ' 1 ~ 6 Allocation First "Cover | Allocation | BDM | PC | PL"
        ' CoverNext_Click lets only numbers up to 24 through. A value of 0 or below follows
        ' computer 2's order.
        If CDbl(PCNoValue) <= 6 Then
            'Experiment Start with Allocation
            section1 = Allocation
            AlloCode = 1
            If CDbl(PCNoValue) <= 2 Then
                'BDM Second
                section2 = BDM
                BDMCode = 2
                If CDbl(PCNoValue) = 1 Then
                    'PC Third; PL Forth
                    section3 = PairwiseC
                    section4 = PriceList
                    PCCode = 3
                    PLCode = 4
                Else
                    'PL Third; PC Forth
                    section3 = PriceList
                    section4 = PairwiseC
                    PLCode = 3
                    PCCode = 4
                End If
            Else
                If CDbl(PCNoValue) <= 4 Then
                    'PC Second
                    section2 = PairwiseC
                    PCCode = 2
                    If CDbl(PCNoValue) = 3 Then
                        'BDM Third; PL Forth
                        section3 = BDM
                        section4 = PriceList
                        BDMCode = 3
                        PLCode = 4
                    Else
                        'PL Third; BDM Forth
                        section3 = PriceList
                        section4 = BDM
                        PLCode = 3
                        BDMCode = 4
                    End If
                Else
                    If CDbl(PCNoValue) <= 6 Then
                        'PL Second
                        section2 = PriceList
                        PLCode = 2
                        If CDbl(PCNoValue) = 5 Then
                            'BDM Third; PC Forth
                            section3 = BDM
                            section4 = PairwiseC
                            BDMCode = 3
                            PCCode = 4
                        Else
                            'PC Third; BDM Forth
                            section3 = PairwiseC
                            section4 = BDM
                            PCCode = 3
                            BDMCode = 4
                        End If
                    End If
                End If
            End If
        Else
            ' 7 ~ 12 BDM First "Cover | BDM | Allocation | PC | PL"
            If CDbl(PCNoValue) <= 12 Then
                'Experiment Start with BDM
                section1 = BDM
                BDMCode = 1
                If CDbl(PCNoValue) <= 8 Then
                    'Allocation Second
                    section2 = Allocation
                    AlloCode = 2
                    If CDbl(PCNoValue) = 7 Then
                        'PC Third; PL Forth
                        section3 = PairwiseC
                        section4 = PriceList
                        PCCode = 3
                        PLCode = 4
                    Else
                        'PL Third; PC Forth
                        section3 = PriceList
                        section4 = PairwiseC
                        PLCode = 3
                        PCCode = 4
                    End If
                Else
                    If CDbl(PCNoValue) <= 10 Then
                        'PC Second
                        section2 = PairwiseC
                        PCCode = 2
                        If CDbl(PCNoValue) = 9 Then
                            'Allocation Third; PL Forth
                            section3 = Allocation
                            section4 = PriceList
                            AlloCode = 3
                            PLCode = 4
                        Else
                            'PL Third; Allocation Forth
                            section3 = PriceList
                            section4 = Allocation
                            PLCode = 3
                            AlloCode = 4
                        End If
                    Else
                        If CDbl(PCNoValue) <= 12 Then
                            'PL Second
                            section2 = PriceList
                            PLCode = 2
                            If CDbl(PCNoValue) = 11 Then
                                'Allocation Third; PC Forth
                                section3 = Allocation
                                section4 = PairwiseC
                                AlloCode = 3
                                PCCode = 4
                            Else
                                'PC Third; Allocation Forth
                                section3 = PairwiseC
                                section4 = Allocation
                                PCCode = 3
                                AlloCode = 4
                            End If
                        End If
                    End If
                End If
            Else
                ' 13 ~ 18 PC First "Cover | PC | Allocation | BDM | PL"
                If CDbl(PCNoValue) <= 18 Then
                    'Experiment Start with PC
                    section1 = PairwiseC
                    PCCode = 1
                    If CDbl(PCNoValue) <= 14 Then
                        'Allocation Second
                        section2 = Allocation
                        AlloCode = 2
                        If CDbl(PCNoValue) = 13 Then
                            'BDM Third; PL Forth
                            section3 = BDM
                            section4 = PriceList
                            BDMCode = 3
                            PLCode = 4
                        Else
                            'PL Third; BDM Forth
                            section3 = PriceList
                            section4 = BDM
                            PLCode = 3
                            BDMCode = 4
                        End If
                    Else
                        If CDbl(PCNoValue) <= 16 Then
                            'BDM Second
                            section2 = BDM
                            BDMCode = 2
                            If CDbl(PCNoValue) = 15 Then
                                'Allocation Third; PL Forth
                                section3 = Allocation
                                section4 = PriceList
                                AlloCode = 3
                                PLCode = 4
                            Else
                                'PL Third; Allocation Forth
                                section3 = PriceList
                                section4 = Allocation
                                PLCode = 3
                                AlloCode = 4
                            End If
                        Else
                            If CDbl(PCNoValue) <= 18 Then
                                'PL Second
                                section2 = PriceList
                                PLCode = 2
                                If CDbl(PCNoValue) = 17 Then
                                    'Allocation Third; BDM Forth
                                    section3 = Allocation
                                    section4 = BDM
                                    AlloCode = 3
                                    BDMCode = 4
                                Else
                                    'BDM Third; Allocation Forth
                                    section3 = BDM
                                    section4 = Allocation
                                    BDMCode = 3
                                    AlloCode = 4
                                End If
                            End If
                        End If
                    End If
                Else
                    ' 19 ~ 24 PL First "Cover | PL | Allocation | BDM | PC"
                    If CDbl(PCNoValue) <= 24 Then
                        'Experiment Start with PL
                        section1 = PriceList
                        PLCode = 1
                        If CDbl(PCNoValue) <= 20 Then
                            'Allocation Second
                            section2 = Allocation
                            AlloCode = 2
                            If CDbl(PCNoValue) = 19 Then
                                'BDM Third; PC Forth
                                section3 = BDM
                                section4 = PairwiseC
                                BDMCode = 3
                                PCCode = 4
                            Else
                                'PC Third; BDM Forth
                                section3 = PairwiseC
                                section4 = BDM
                                PCCode = 3
                                BDMCode = 4
                            End If
                        Else
                            If CDbl(PCNoValue) <= 22 Then
                                'BDM Second
                                section2 = BDM
                                BDMCode = 2
                                If CDbl(PCNoValue) = 21 Then
                                    'Allocation Third; PC Forth
                                    section3 = Allocation
                                    section4 = PairwiseC
                                    AlloCode = 3
                                    PCCode = 4
                                Else
                                    'PC Third; Allocation Forth
                                    section3 = PairwiseC
                                    section4 = Allocation
                                    PCCode = 3
                                    AlloCode = 4
                                End If
                            Else
                                If CDbl(PCNoValue) <= 24 Then
                                    'PC Second
                                    section2 = PairwiseC
                                    PCCode = 2
                                    If CDbl(PCNoValue) = 23 Then
                                        'Allocation Third; BDM Forth
                                        section3 = Allocation
                                        section4 = BDM
                                        AlloCode = 3
                                        BDMCode = 4
                                    Else
                                        'BDM Third; Allocation Forth
                                        section3 = BDM
                                        section4 = Allocation
                                        BDMCode = 3
                                        AlloCode = 4
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub CoverStart_Click(sender As System.Object, e As System.EventArgs) Handles CoverStart.Click
        section1.Show()
        ' Hide rather than Close keeps this form and its stored values in existence while the
        ' sections run.
        Me.Hide()
    End Sub

    Private Sub StartCtrl_Tick(sender As System.Object, e As System.EventArgs) Handles StartCtrl.Tick
        ControlFile = Application.StartupPath & "\ControlFile.txt"
        ' A missing or empty file, as while the experimenter edits it, waits for the next tick.
        If Not System.IO.File.Exists(ControlFile) Then Exit Sub
        Dim strArr As String() = System.IO.File.ReadAllLines(ControlFile)
        If strArr.Length = 0 OrElse Not IsNumeric(strArr(0)) Then Exit Sub
        ' The first line of ControlFile.txt is the go signal, and only the value 1 shows and
        ' enables Start, once Next has set the order of the sections.
        If CDbl(strArr(0)) = 1 And section1 IsNot Nothing Then
            CoverStart.Visible = True
            CoverStart.Enabled = True
        Else
            CoverStart.Visible = False
            CoverStart.Enabled = False
        End If
        If CoverStart.Enabled = True Then
            ' Polling stops only once go has been seen. Until then the file is reread every 1000
            ' ms, and after that, later edits to it no longer hide the button.
            StartCtrl.Enabled = False
        End If
    End Sub
End Class
