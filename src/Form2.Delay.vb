Imports System.Math

Partial Public Class Form2

    Inherits System.Windows.Forms.Form

    '       Just a Real quick and Dirty, crude in place, delay type routine
    Public Sub Delay(ByVal dblSecs As Double)

        Dim dblWaitTil As Date

        ' dblSecs = interval in seconds to wait
        Now.AddSeconds(0.000011574074074074073)
        dblWaitTil = Now.AddSeconds(0.000011574074074074073).AddSeconds(dblSecs)
        ' A negative dblSecs is already past the deadline, so no wait occurs.
        Do Until Now > dblWaitTil
            ' Handlers can run here and re-enter Delay.
            Application.DoEvents() ' Allow windows to process events
        Loop
    End Sub

End Class
