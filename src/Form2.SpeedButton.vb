' Cycles the speed button through its labels, keeping the current step only in the button's own
' text and setting the shared speeed factor for each step.
Imports System
Imports System.Drawing.Color

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub Button4_Click_1(sender As Object, e As EventArgs) Handles Button4.Click

        If Button4.Text = "SPEED [100%]" Then
            speeed = 1.1
            Button4.Text = "SPEED [90%]"

        ElseIf Button4.Text = "SPEED [90%]" Then

            speeed = 1.25
            Button4.Text = "SPEED [75%]"

        ElseIf Button4.Text = "SPEED [75%]" Then
            speeed = 1.5
            Button4.Text = "SPEED [50%]"

        ElseIf Button4.Text = "SPEED [50%]" Then
            speeed = 2
            Button4.Text = "SPEED [25%]"
        Else
            speeed = 1
            Button4.Text = "SPEED [100%]"

        End If

    End Sub
End Class
