''' <summary>
''' Button1 swaps back to the Intro form, hiding this one rather than closing it.
''' </summary>
Public Class Form6

    Private Sub TabPage5_Click(sender As Object, e As EventArgs) Handles TabPage5.Click

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Intro.Show()
        Me.Hide()
    End Sub
End Class
