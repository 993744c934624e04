' Resolves free kicks for the simulated match. idk and dk each make sure the kicker in assistor1
' is a real player of the side in possession, draw a different teammate as attacker and an
' opposing defender, and roll a result keyed to the zone as seen by the attacking side. Each then
' logs the play-by-play line to Matchsummary; idk stores its outcome in IDKresult and dk in
' DFKresult, and both set comingofffreekick for the code that runs the next step. vpossession
' picks which starters array supplies each role, and balltovis sets that flag and the possession
' label for the visitors.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Sub idk()

        Dim diceroll, vdefenderrow, resultroll, hkickerrow, hattackerrow, vattackerrow, vkickerrow As Integer
        ' A kicker name beginning with "-" is redrawn at random from column 1 of the possessing
        ' side's starters until a name without the leading dash comes up.
        If assistor1.Substring(0, 1) = "-" Then
            If vpossession Then
                While assistor1.Substring(0, 1) = "-"
                    vkickerrow = Dice.Next(1, 11)
                    assistor1 = Visitorstarters(1, vkickerrow).Value
                End While
            Else
                While assistor1.Substring(0, 1) = "-"
                    hkickerrow = Dice.Next(1, 11)
                    assistor1 = homestarters(1, hkickerrow).Value
                End While
            End If
        End If

        ' Seeding both names with "-" makes each drawing loop below run at least once.
        attacker = "-"
        defender = "-"

        If vpossession Then
            ' The loop keeps drawing until the attacker is someone other than the kicker and is
            ' not a dash entry, so the free kick is never received by the kicker himself.
            While Not ((attacker <> assistor1) And (attacker.Substring(0, 1) <> "-"))
                vattackerrow = Dice.Next(1, 11)
                attacker = Visitorstarters(1, vattackerrow).Value
            End While
            ' The defender comes from the other side, so only the dash check is needed here.
            While defender.Substring(0, 1) = "-"
                Dim hdefenderrow = Dice.Next(1, 11)
                defender = homestarters(1, hdefenderrow).Value
            End While
        Else
            While Not ((attacker <> assistor1) And (attacker.Substring(0, 1) <> "-"))
                hattackerrow = Dice.Next(1, 11)
                attacker = homestarters(1, hattackerrow).Value
            End While
            While defender.Substring(0, 1) = "-"
                vdefenderrow = Dice.Next(1, 11)
                defender = Visitorstarters(1, vdefenderrow).Value
            End While
        End If

        ' One of five narration lines is chosen; the text has no effect on the result roll that
        ' follows.
        diceroll = Dice.Next(1, 6)
        Select Case diceroll
            Case 1
                pbp.Text = assistor1 & " sets the ball and scans the field for the free kick..."
            Case 2
                pbp.Text = assistor1 & " sets the ball and preps to pass off the free kick..."
            Case 3
                pbp.Text = assistor1 & " is in position, and looking for a recipient of the free kick..."
            Case 4
                pbp.Text = assistor1 & " is ready, as the ref whistles for the free kick restart..."
            Case 5
                pbp.Text = assistor1 & " looks for recipients of the pending free kick..."
        End Select
        pbp.Refresh()

        resultroll = Dice.Next(1, 7)

        ' And binds tighter than Or, so each test reads as (visitors and zone z) or (home and zone
        ' 9 minus z), which lets both sides share one table on a mirrored pitch.
        If vpossession And zone = 1 Or Not vpossession And zone = 8 Then
            IDKresult = "PASS1"

        ElseIf vpossession And zone = 2 Or Not vpossession And zone = 7 Then
            ' Moving up the mirrored zones, more rolls give PASS0: roll 1 here, then 1 to 2, 1 to
            ' 3, 1 to 4, every roll but 6, and finally all of them. For example, a visitor kick in
            ' zone 4 gives PASS0 on a roll of 3 and PASS1 on a roll of 4.
            Select Case resultroll
                Case 1
                    IDKresult = "PASS0"
                Case Else
                    IDKresult = "PASS1"
            End Select

        ElseIf vpossession And zone = 3 Or Not vpossession And zone = 6 Then
            Select Case resultroll
                Case 1 To 2
                    IDKresult = "PASS0"
                Case Else
                    IDKresult = "PASS1"
            End Select

        ElseIf vpossession And zone = 4 Or Not vpossession And zone = 5 Then
            Select Case resultroll
                Case 1 To 3
                    IDKresult = "PASS0"
                Case Else
                    IDKresult = "PASS1"
            End Select

        ElseIf vpossession And zone = 5 Or Not vpossession And zone = 4 Then
            Select Case resultroll
                Case 1 To 4
                    IDKresult = "PASS0"
                Case Else
                    IDKresult = "PASS1"
            End Select

        ElseIf vpossession And zone = 6 Or Not vpossession And zone = 3 Then
            Select Case resultroll
                Case 6
                    IDKresult = "PASS1"
                Case Else
                    IDKresult = "PASS0"
            End Select

        ElseIf vpossession And zone = 7 Or Not vpossession And zone = 2 Then
            IDKresult = "PASS0"

        Else
            ' Any zone the branches above miss, such as visitor zone 8 or home zone 1, is moved
            ' one step, down for visitors and up for home, and is forced to PASS1.
            If vpossession Then
                zone -= 1I
                IDKresult = "PASS1"
            Else
                zone += 1I
                IDKresult = "PASS1"
            End If
        End If
        ' These three flags are left for the code that handles the next step of play after the
        ' free kick.
        comingofffreekick = True
        FACrollaction = False
        clockrun = False

        ' The narration is appended to the match log as the clock text, a tab and the line.
        Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
        Matchsummary.Refresh()

    End Sub

    Sub dk()
        Dim hkickerrow, vattackerrow, vkickerrow, hattackerrow, vdefenderrow As Integer

        ' Any name starting with "-" triggers a redraw here, like the check in idk.
        If assistor1 Like "-*" Then
            If vpossession Then
                While assistor1.Substring(0, 1) = "-"
                    vkickerrow = Dice.Next(1, 11)
                    assistor1 = Visitorstarters(1, vkickerrow).Value
                End While
            Else
                While assistor1.Substring(0, 1) = "-"
                    hkickerrow = Dice.Next(1, 11)
                    assistor1 = homestarters(1, hkickerrow).Value
                End While
            End If
        End If

        attacker = "-"
        defender = "-"

        ' Uses the same attacker and defender draws as idk, so these roles are set for whatever
        ' DFKresult leads to.
        If vpossession Then
            While Not ((attacker <> assistor1) And (attacker.Substring(0, 1) <> "-"))
                vattackerrow = Dice.Next(1, 11)
                attacker = Visitorstarters(1, vattackerrow).Value
            End While
            While defender.Substring(0, 1) = "-"
                Dim hdefenderrow = Dice.Next(1, 11)
                defender = homestarters(1, hdefenderrow).Value
            End While
        Else
            While Not ((attacker <> assistor1) And (attacker.Substring(0, 1) <> "-"))
                hattackerrow = Dice.Next(1, 11)
                attacker = homestarters(1, hattackerrow).Value
            End While
            While defender.Substring(0, 1) = "-"
                vdefenderrow = Dice.Next(1, 11)
                defender = Visitorstarters(1, vdefenderrow).Value
            End While
        End If

        Dim resultroll = Dice.Next(1, 7)

        ' dk uses the same mirrored zone pairing as idk, but the far zones open up shots. PASS2
        ' grows from roll 1 to rolls 1 to 4. The sixth mirrored zone gives SHOT on 1 to 2, PASS2
        ' on 3 to 4 and PASS1 on 5 to 6, and the seventh gives SHOT on 1 to 5.
        If vpossession And zone = 1 Or Not vpossession And zone = 8 Then
            DFKresult = "PASS1"

        ElseIf vpossession And zone = 2 Or Not vpossession And zone = 7 Then
            If resultroll = 1 Then
                DFKresult = "PASS2"
            Else
                DFKresult = "PASS1"
            End If

        ElseIf vpossession And zone = 3 Or Not vpossession And zone = 6 Then
            If resultroll <= 2 Then
                DFKresult = "PASS2"
            Else
                DFKresult = "PASS1"
            End If

        ElseIf vpossession And zone = 4 Or Not vpossession And zone = 5 Then
            If resultroll <= 3 Then
                DFKresult = "PASS2"
            Else
                DFKresult = "PASS1"
            End If

        ElseIf vpossession And zone = 5 Or Not vpossession And zone = 4 Then
            If resultroll <= 4 Then
                DFKresult = "PASS2"
            Else
                DFKresult = "PASS1"
            End If

        ElseIf vpossession And zone = 6 Or Not vpossession And zone = 3 Then
            If resultroll < 3 Then
                DFKresult = "SHOT"
            ElseIf resultroll > 4 Then
                DFKresult = "PASS1"
            Else
                DFKresult = "PASS2"
            End If

        ElseIf vpossession And zone = 7 Or Not vpossession And zone = 2 Then
            If resultroll <= 5 Then
                DFKresult = "SHOT"
            Else
                DFKresult = "PASS1"
            End If

        Else
            ' Zones past the seventh, such as visitor zone 8, give SHOT on 1 to 5 and a penalty
            ' kick on 6; unlike idk, the zone is left unchanged here.
            If resultroll <= 5 Then
                DFKresult = "SHOT"
            Else
                DFKresult = "PK"
            End If

        End If
        ' The narration is chosen after the result is known, so the text matches what follows; a
        ' penalty gets its own line.
        If DFKresult = "PASS1" Or DFKresult = "PASS2" Then
            pbp.Text = assistor1 & " sets up for the free kick..."
            pbp.Refresh()
        ElseIf DFKresult = "SHOT" Then
            pbp.Text = assistor1 & " stares at the wall, preparing to take this free kick..."
            pbp.Refresh()
        Else
            pbp.Text = "That will be a penalty kick!"
            ' For a penalty, the drawn attacker becomes the taker in assistor1, and clockrun is
            ' cleared.
            assistor1 = attacker
            clockrun = False
        End If

        pbp.Refresh()
        comingofffreekick = True
        ' Enables NEXTBUTTON so the user can move on to the play that the result sets up.
        NEXTBUTTON.Enabled = True
        Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
        Matchsummary.Refresh()

    End Sub

    ''' <summary>
    ''' Gives the ball to the visitors: the label shows vraw(0) in upper case in the visitor name
    ''' label's colours, and vpossession is set so later draws use Visitorstarters for the attacking
    ''' side.
    ''' </summary>
    Private Sub balltovis()
        possession.Text = "POSSESSION: " & vraw(0).ToUpper
        possession.ForeColor = visitorname.ForeColor
        possession.BackColor = visitorname.BackColor
        vpossession = True
        possession.Refresh()
    End Sub

End Class
