' Ends the program from one button, and from another returns to the intro screen after clearing
' all match flags and statistics.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Timers
Partial Public Class Form2
    Inherits System.Windows.Forms.Form


    Private Sub Button4_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' End stops the program at once, with no further cleanup.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        End
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Intro.Show()
        ' Resetting these shared values makes the next match start with zero scores, stats and
        ' clock.
        startplay = True
        FACrollaction = False
        goalkickaction = False
        throwin = False
        corneraction = False
        clockrun = False
        goalkickpost = False
        Goldengoal = False
        vscore = 0
        hscore = 0
        PKresultforbox = " "
        timer = 0
        vshots = 0
        hshots = 0
        hcorners = 0
        vcorners = 0
        vsog = 0
        hsog = 0
        hsaves = 0
        vsaves = 0
        timer = 0
        ' Once disposed, this form cannot be shown again, so a later match needs a new Form2.
        Me.Dispose()
    End Sub
End Class
