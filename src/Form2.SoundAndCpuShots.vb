' Keeps a sound on/off state in Button1's caption and plays match sound effects only while that
' caption reads exactly "SOUND [ON]". It also decides, once per call, whether the computer-run
' visiting side (vcpushootcalc) or home side (hcpushootcalc) takes a shot. The two shot routines
' mirror each other. Each one looks up a value for the player held in assistor1 and rolls a 1–100
' die against a threshold set by score difference and zone. It then cancels some low-accuracy
' shots from zone 6 or 3 and forces a shot late in play when the side is not ahead. Finally it
' disables NEXTBUTTON, waits, and calls that side's shoot button handler.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caption text is the only sound state, so every sound sub depends on these two exact
    ''' strings. Any caption other than "SOUND [OFF]" is switched to "SOUND [OFF]".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Button1.Text = "SOUND [OFF]" Then
            Button1.Text = "SOUND [ON]"
        Else
            Button1.Text = "SOUND [OFF]"
        End If
        ' Repaints the button at once so the new caption shows before any further work on the UI
        ' thread.
        Button1.Refresh()
    End Sub
    ''' <summary>
    ''' Each sound sub plays its resource in Background mode, so the call returns immediately.
    ''' Starting a new sound through My.Computer.Audio.Play stops any sound still playing.
    ''' </summary>
    Sub soundhomegoal()
        ' This is an exact caption comparison, so renaming the button text in one place silently
        ' mutes every effect.
        If Button1.Text = "SOUND [ON]" Then
            My.Computer.Audio.Play(My.Resources.homegoal, AudioPlayMode.Background)
        Else

        End If
    End Sub
    Sub soundroadgoal()

        If Button1.Text = "SOUND [ON]" Then
            My.Computer.Audio.Play(My.Resources.roadgoal, AudioPlayMode.Background)
        Else

        End If
    End Sub
    Sub soundhomePKgoal()

        If Button1.Text = "SOUND [ON]" Then
            My.Computer.Audio.Play(My.Resources.homeshootoutgoal, AudioPlayMode.Background)
        Else

        End If
    End Sub
    Sub soundroadPKgoal()

        If Button1.Text = "SOUND [ON]" Then
            My.Computer.Audio.Play(My.Resources.roadshootoutgoal, AudioPlayMode.Background)
        Else

        End If
    End Sub
    Sub soundshortwhistle()

        If Button1.Text = "SOUND [ON]" Then
            My.Computer.Audio.Play(My.Resources.shortwhistle, AudioPlayMode.Background)
        Else

        End If
    End Sub
    Sub soundlongwhistle()

        If Button1.Text = "SOUND [ON]" Then
            My.Computer.Audio.Play(My.Resources.longwhistle, AudioPlayMode.Background)
        Else
        End If
    End Sub

    Sub soundhorn()

        If Button1.Text = "SOUND [ON]" Then
            My.Computer.Audio.Play(My.Resources.horn, AudioPlayMode.Background)
        Else

        End If
    End Sub

    Sub sounddoublewhistle()

        If Button1.Text = "SOUND [ON]" Then
            My.Computer.Audio.Play(My.Resources.doublewhistle, AudioPlayMode.Background)
        Else

        End If
    End Sub
    ''' <summary>
    ''' Decides whether the visiting side shoots now. When it does, it triggers shootv_Click after a
    ''' pause.
    ''' </summary>
    Sub vcpushootcalc()
        Dim scorediff As Integer
        ' This is positive when the visitors lead, for example vscore 2 and hscore 3 gives -1.
        scorediff = vscore - hscore
        ' The initial 5 never survives, because every branch of the lookup below assigns pa.
        Dim pa As Integer = 5
        Dim dice4 As Integer
        Dim s As Integer = 1
        Dim shootnow As Boolean = False
        Dim eff2 As New Decimal
        Dim sogav As New Decimal
        Dim timediff As Integer
        Dim problem1 As Integer

        ' Scans rows 0 to 10 of Visitorstarters for a column 1 value equal to assistor1 and takes
        ' column 2 of the first match. If nothing matches, pa is 0 and only the base threshold
        ' applies.
        If assistor1 = Visitorstarters.Item(1, 0).Value Then
            pa = Visitorstarters.Item(2, 0).Value
        ElseIf assistor1 = Visitorstarters.Item(1, 1).Value Then
            pa = Visitorstarters.Item(2, 1).Value
        ElseIf assistor1 = Visitorstarters.Item(1, 2).Value Then
            pa = Visitorstarters.Item(2, 2).Value
        ElseIf assistor1 = Visitorstarters.Item(1, 3).Value Then
            pa = Visitorstarters.Item(2, 3).Value
        ElseIf assistor1 = Visitorstarters.Item(1, 4).Value Then
            pa = Visitorstarters.Item(2, 4).Value
        ElseIf assistor1 = Visitorstarters.Item(1, 5).Value Then
            pa = Visitorstarters.Item(2, 5).Value
        ElseIf assistor1 = Visitorstarters.Item(1, 6).Value Then
            pa = Visitorstarters.Item(2, 6).Value
        ElseIf assistor1 = Visitorstarters.Item(1, 7).Value Then
            pa = Visitorstarters.Item(2, 7).Value
        ElseIf assistor1 = Visitorstarters.Item(1, 8).Value Then
            pa = Visitorstarters.Item(2, 8).Value
        ElseIf assistor1 = Visitorstarters.Item(1, 9).Value Then
            pa = Visitorstarters.Item(2, 9).Value
        ElseIf assistor1 = Visitorstarters.Item(1, 10).Value Then
            pa = Visitorstarters.Item(2, 10).Value
        Else
            pa = 0
        End If
        ' Next(1, 101) returns 1 to 100, and a shot needs dice4 < problem1, so the chance is
        ' problem1 - 1 percent. For example, tied in zone 7 with pa 4 gives problem1 80 and a 79%
        ' chance.
        dice4 = Dice.Next(1, 101)
        ' Trailing by 2 or more and leading by 1 use the same thresholds. Leading by 2 allows a
        ' shot only in zone 7, and leading by 3 or more never shoots from the roll. Zones other
        ' than 6 and 7 never shoot here.
        Select Case scorediff
            Case -10000 To -2
                ' Zone 6 thresholds are much lower than zone 7 ones, so this side shoots far less
                ' often from zone 6.
                If zone = 6 Then
                    problem1 = 5 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                ElseIf zone = 7 Then
                    problem1 = 40 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                End If
            Case -1
                If zone = 6 Then
                    problem1 = 7 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                ElseIf zone = 7 Then
                    problem1 = 50 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                End If
            Case 0
                If zone = 6 Then
                    problem1 = 10 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                ElseIf zone = 7 Then
                    problem1 = 60 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                End If
            Case 1
                If zone = 6 Then
                    problem1 = 5 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                ElseIf zone = 7 Then
                    problem1 = 40 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                End If
            Case 2
                If zone = 7 Then
                    problem1 = 10 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                End If
            Case 3 To 10000
        End Select

        ' Once more than 4 shots exist, a zone 6 shot is cancelled if the on-target ratio is under
        ' 0.3. For example, vsog 2 and vshots 8 gives 0.25, so the shot is cancelled. The vshots >
        ' 4 guard also keeps the division off zero.
        If shootnow = True And zone = 6 Then
            If vshots > 4 Then
                eff2 = vsog / vshots
                If eff2 < 0.3 Then
                    shootnow = False
                End If
            End If
        End If
        ' This is the gap between refstoppage and extratime that the override below tests against
        ' 3.
        timediff = refstoppage - extratime
        ' This check runs after the cancellation, so while Label2 is visible a side that is level
        ' or behind always shoots when timediff is below 3. That holds whatever the roll or zone.
        If Label2.Visible = True Then
            If vscore <= hscore Then
                If timediff < 3 Then
                    shootnow = True
                End If
            End If
        End If

        ' NEXTBUTTON is disabled before the Delay of speeed * 4 so the user cannot advance during
        ' the pause. The click handler is then called directly with Nothing for sender and e.
        If shootnow = True Then
            shootnow = False
            NEXTBUTTON.Enabled = False
            Call Delay(speeed * 4)
            Call shootv_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors vcpushootcalc for the home side. Zones 3 and 2 take the roles of 6 and 7, the data
    ''' comes from homestarters, hshots and hsog, and the shot goes through shooth_Click.
    ''' </summary>
    Sub hcpushootcalc()
        Dim timediff As Integer

        Dim scorediff As Integer
        ' This is positive when the home side leads.
        scorediff = hscore - vscore
        Dim pa As Integer = 5
        Dim dice4 As Integer
        Dim s As Integer = 1
        Dim shootnow As Boolean = False
        Dim eff2 As New Decimal
        Dim sogav As New Decimal
        Dim problem1 As Integer
        ' This is the same 11-row lookup as for the visitors, but against homestarters, with a
        ' fallback of pa 0.
        If assistor1 = homestarters.Item(1, 0).Value Then
            pa = homestarters.Item(2, 0).Value
        ElseIf assistor1 = homestarters.Item(1, 1).Value Then
            pa = homestarters.Item(2, 1).Value
        ElseIf assistor1 = homestarters.Item(1, 2).Value Then
            pa = homestarters.Item(2, 2).Value
        ElseIf assistor1 = homestarters.Item(1, 3).Value Then
            pa = homestarters.Item(2, 3).Value
        ElseIf assistor1 = homestarters.Item(1, 4).Value Then
            pa = homestarters.Item(2, 4).Value
        ElseIf assistor1 = homestarters.Item(1, 5).Value Then
            pa = homestarters.Item(2, 5).Value
        ElseIf assistor1 = homestarters.Item(1, 6).Value Then
            pa = homestarters.Item(2, 6).Value
        ElseIf assistor1 = homestarters.Item(1, 7).Value Then
            pa = homestarters.Item(2, 7).Value
        ElseIf assistor1 = homestarters.Item(1, 8).Value Then
            pa = homestarters.Item(2, 8).Value
        ElseIf assistor1 = homestarters.Item(1, 9).Value Then
            pa = homestarters.Item(2, 9).Value
        ElseIf assistor1 = homestarters.Item(1, 10).Value Then
            pa = homestarters.Item(2, 10).Value
        Else
            pa = 0
        End If
        ' The roll gives the same (problem1 - 1) percent chance as the visiting side.
        dice4 = Dice.Next(1, 101)
        ' The thresholds match the visiting side's table exactly, with zone 3 as the low-chance
        ' zone and zone 2 as the high-chance zone.
        Select Case scorediff
            Case -10000 To -2
                If zone = 3 Then
                    problem1 = 5 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                ElseIf zone = 2 Then
                    problem1 = 40 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                End If
            Case -1
                If zone = 3 Then
                    problem1 = 7 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                ElseIf zone = 2 Then
                    problem1 = 50 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                End If
            Case 0
                If zone = 3 Then
                    problem1 = 10 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                ElseIf zone = 2 Then
                    problem1 = 60 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                End If
            Case 1
                If zone = 3 Then
                    problem1 = 5 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                ElseIf zone = 2 Then
                    problem1 = 40 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                End If
            Case 2
                If zone = 2 Then
                    problem1 = 10 + (5 * pa)
                    If dice4 < problem1 Then
                        shootnow = True
                    End If
                End If
            Case 3 To 10000
        End Select
        ' A zone 3 shot is cancelled once hshots exceeds 4 and hsog / hshots is under 0.3. For
        ' example, 1 on target from 5 shots gives 0.2.
        If shootnow = True And zone = 3 Then
            If hshots > 4 Then
                eff2 = hsog / hshots
                If eff2 < 0.3 Then
                    shootnow = False
                End If
            End If
        End If
        timediff = refstoppage - extratime
        If Label2.Visible = True Then
            ' The home side counts as not ahead when vscore >= hscore, which mirrors vscore <=
            ' hscore in the visiting routine.
            If vscore >= hscore Then
                If timediff < 3 Then
                    shootnow = True
                End If
            End If
        End If

        ' This uses the same lock-and-pause sequence as the visiting side before calling
        ' shooth_Click with Nothing arguments.
        If shootnow = True Then
            shootnow = False
            NEXTBUTTON.Enabled = False
            Call Delay(speeed * 4)
            Call shooth_Click(Nothing, Nothing)
        End If
    End Sub
End Class
