''' <summary>
''' On load, fixes the form's size and centres three labels horizontally, stacking them around the
''' form's middle with 20-pixel gaps.
''' </summary>
Public Class Ending

    Private Sub Ending_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Width = 1227
        Me.Height = 1026

        Label2.Left = (Me.Width - Label2.Width) / 2
        Label2.Top = (Me.Height - Label2.Height) / 2

        Label1.Left = (Me.Width - Label1.Width) / 2
        ' Label2 must be placed first, because Label1 and Label3 take their Top from its position.
        Label1.Top = Label2.Top - Label1.Height - 20

        Label3.Left = (Me.Width - Label3.Width) / 2
        Label3.Top = Label2.Top + Label2.Height + 20

    End Sub
End Class
