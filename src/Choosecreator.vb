''' <summary>
''' Lets the user pick a creation mode: each button sets the shared edittype to CARD or STAT, then
''' opens Createfromcard and hides this form.
''' </summary>
Public Class Choosecreator
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        edittype = "CARD"

        Dim frm As New Createfromcard()
        frm.Show()

        Me.Hide()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        edittype = "STAT"
        Dim frm As New Createfromcard()
        frm.Show()

        Me.Hide()
    End Sub
End Class
