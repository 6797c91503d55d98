''' <summary>
''' On load the form places six labels in a column left of centre and six input boxes in a column
''' right of centre, each box level with its label. Next needs every box filled, then reads the code
''' box. Codes 1 to 4 open one of four other forms. Any other value, including non-numeric text,
''' shows an error. Clear empties only the PC number and code boxes, so date, month, year and
''' session stay for the next entry.
''' </summary>
Public Class PlayOutCover
    Dim CodeV As String
    Private Sub PlayOutCover_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Width = 1227
        Me.Height = 1026
        ' Label1 is the anchor: two label widths left of centre and eight label heights above it;
        ' each later label sits two heights below the one before.
        Label1.Left = 0.5 * Me.Width - 2 * Label1.Width
        Label1.Top = 0.5 * Me.Height - 8 * Label1.Height
        Label2.Left = Label1.Left
        Label2.Top = Label1.Top + 2 * Label1.Height
        Label3.Left = Label1.Left
        Label3.Top = Label2.Top + 2 * Label2.Height
        Label4.Left = Label1.Left
        Label4.Top = Label3.Top + 2 * Label3.Height
        Label5.Left = Label1.Left
        Label5.Top = Label4.Top + 2 * Label4.Height
        Label6.Left = Label1.Left
        Label6.Top = Label5.Top + 2 * Label5.Height

        DateBox.Left = 0.5 * Me.Width + 1 * Label1.Width
        DateBox.Top = Label1.Top
        MonthBox.Left = DateBox.Left
        MonthBox.Top = Label2.Top
        YearBox.Left = DateBox.Left
        YearBox.Top = Label3.Top
        SessionBox.Left = DateBox.Left
        SessionBox.Top = Label4.Top
        PCNoBox.Left = DateBox.Left
        PCNoBox.Top = Label5.Top
        CodeBox.Left = DateBox.Left
        CodeBox.Top = Label6.Top

        ' Both buttons are a ninth of the form's size; Next is centred across, and Clear's right
        ' edge stops half a button width from the form's right side.
        NextBtn.Width = Me.Width / 9
        NextBtn.Height = Me.Height / 9
        NextBtn.Left = (Me.Width - NextBtn.Width) / 2
        NextBtn.Top = Me.Height - 2 * NextBtn.Height
        ClearBtn.Width = NextBtn.Width
        ClearBtn.Height = NextBtn.Height
        ClearBtn.Left = Me.Width - 1.5 * ClearBtn.Width
        ClearBtn.Top = NextBtn.Top
    End Sub

    Private Sub NextBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextBtn.Click
        CodeV = CodeBox.Text
        If DateBox.Text <> "" And MonthBox.Text <> "" And YearBox.Text <> "" And SessionBox.Text <> "" And
            PCNoBox.Text <> "" And CodeBox.Text <> "" Then

            ' IsNumeric runs first so the comparisons below only convert numeric text; a number
            ' such as 2.5 matches no code and falls to the Else error.
            If Not IsNumeric(CodeV) Then
                MsgBox("Code Error")
            ElseIf CodeV = 1 Then
                AlloPlayOut.Show()
            ElseIf CodeV = 2 Then
                BDMPlayOut.Show()
            ElseIf CodeV = 3 Then
                PCPlayOut.Show()
            ElseIf CodeV = 4 Then
                PLPlayOut.Show()
            Else
                MsgBox("Code Error")
            End If
        Else
            MsgBox("Please fill in the blank.")
        End If
    End Sub

    Private Sub ClearBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearBtn.Click
        PCNoBox.Text = ""
        CodeBox.Text = ""
    End Sub
End Class
