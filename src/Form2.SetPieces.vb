' Sets up the two dead-ball restarts, goal kicks and corners, before they are taken. Each routine
' rolls Dice and uses vpossession to pick the players from row 1 of Visitorstarters or
' homestarters. It then shows the matching zone image on Field and writes a narration line to pbp,
' which is also appended to Matchsummary with the time. Both routines stop the clock by clearing
' clockrun and set a pending flag, goalkickpost or cornerkickpostaction, leaving their picks in
' form fields. Starter names beginning with "-" are skipped as unavailable when choosing corner
' players.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rolls goalkicktype, may remap it by the score margin, then narrates the keeper's
    ''' preparation. goalkicktype is a form field, so the remapped value, not the raw roll, is what
    ''' remains after this call.
    ''' </summary>
    Sub Goalkickpre()
        ' The Select further down has a branch for every value from 1 to 19.
        goalkicktype = Dice.Next(1, 20)
        ' And binds tighter than Or, so this reads (visitor in possession and homeroad >= 3) or
        ' (home in possession and homeroad <= -3). This is tested before the two-goal branch so
        ' the larger margin gets the wider remap. For example, with vpossession True, homeroad 4
        ' and a roll of 17, the value becomes 9, whereas at homeroad 2 a 17 would stay.
        If vpossession = True And homeroad >= 3 Or vpossession = False And homeroad <= -3 Then
            If goalkicktype = 12 Or goalkicktype = 13 Or goalkicktype = 2 Or goalkicktype = 3 Or goalkicktype = 17 Or goalkicktype = 18 Then
                goalkicktype = 9   'force starters kick if 3 goals up
            End If
        ElseIf vpossession = True And homeroad >= 2 Or vpossession = False And homeroad <= -2 Then
            If goalkicktype = 12 Or goalkicktype = 13 Then
                goalkicktype = 9   'force starters kick if 2 goals up
            End If

        ElseIf vpossession = False And homeroad >= 3 Or vpossession = True And homeroad <= -3 Then
            ' 14 becomes 17, and both sit in the 14 to 18 narration group, so only the stored type
            ' changes, not the wording group.
            If goalkicktype = 14 Then
                goalkicktype = 17   'force subs-back kick if 3 goals down
            ElseIf goalkicktype = 8 Then
                goalkicktype = 2   'Hurry things up; nix a few subs
            End If
        ElseIf vpossession = False And homeroad >= 2 Or vpossession = True And homeroad <= -2 Then
            If goalkicktype = 14 Then
                goalkicktype = 17   'force subs-back kick if 2 goals down
            End If

        End If

        ' Picks one of four phrasings, and each inner Select handles exactly 1 through 4.
        Dim preset As Integer = Dice.Next(1, 5)

        Dim keeper As String
        ' The keeper is read from slot 0 of the possessing side's starters, and that side's goalie
        ' zone image is shown.
        If vpossession = True Then
            keeper = Visitorstarters(1, 0).Value
            Field.Image = My.Resources.Resources.zonevgoalie
            Field.Refresh()
        Else
            keeper = homestarters(1, 0).Value
            Field.Image = My.Resources.Resources.zonehgoalie
            Field.Refresh()
        End If
        Select Case goalkicktype
            Case 1, 2, 3

                Select Case preset
                    Case 1
                        pbp.Text = keeper & " sets the ball down for the kick..."
                    Case 2
                        pbp.Text = keeper & " readies the ball to take the goal kick..."
                    Case 3
                        pbp.Text = keeper & " sets the ball for the kick and checks for options..."
                    Case 4
                        pbp.Text = keeper & " readies the goal kick..."
                End Select
            Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13
                Select Case preset
                    Case 1
                        pbp.Text = keeper & " sets the ball down and preps for the kick..."
                    Case 2
                        pbp.Text = keeper & " sets the ball down and retreats for the goal kick..."
                    Case 3
                        pbp.Text = keeper & " readies and takes a few extra steps back for the goal kick..."
                    Case 4
                        pbp.Text = keeper & " readies the ball for play and winds up for the kick..."
                End Select

            ' These slow phrasings are the only goal kick cases that increment refstoppage.
            Case 14, 15, 16, 17, 18
                Select Case preset
                    Case 1
                        pbp.Text = keeper & " waits for teammates to clear, then preps for the goal kick..."
                    Case 2
                        pbp.Text = keeper & " sets the ball down, waits for the attack to develop downfield, then readies the kick..."
                    Case 3
                        pbp.Text = keeper & " waits for the players to settle, then steps back for the goal kick..."
                    Case 4
                        pbp.Text = keeper & " is in no hurry... taking time to survey the field before the kick..."
                End Select
                refstoppage += 1
            ' 19 reuses the phrasing of cases 1 to 3.
            Case 19

                Select Case preset
                    Case 1
                        pbp.Text = keeper & " sets the ball down for the kick..."
                    Case 2
                        pbp.Text = keeper & " readies the ball to take the goal kick..."
                    Case 3
                        pbp.Text = keeper & " sets the ball for the kick and checks for options..."
                    Case 4
                        pbp.Text = keeper & " readies the goal kick..."
                End Select
        End Select

        pbp.Refresh()

        ' Stops the clock and sets goalkickpost to mark the kick as still to be taken; NEXTBUTTON
        ' is not touched here, unlike in cornerkickpre.
        clockrun = False
        goalkickpost = True
        ' Logs the narration on a new line of Matchsummary, prefixed with the current time.
        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
        Matchsummary.Refresh()

    End Sub

    ''' <summary>
    ''' Picks the corner taker, a defender and a target attacker, each through a fallback chain that
    ''' skips names starting with "-". Every cell read must hold at least one character or
    ''' Substring(0, 1) throws.
    ''' </summary>
    Sub cornerkickpre()
        ' attackslot1 chooses the kicker slot, 6 or 10, and attackslot2 chooses which of the two
        ' corner images is shown; kickerslot's initial 11 is always overwritten.
        Dim attackslot1 As Integer = Dice.Next(1, 3)  '1 = 6, 2 = 10'
        Dim attackslot2 As Integer = Dice.Next(1, 3)  '1 = zonehc1 2 = zonehc2
        Dim defendslot As Integer
        Dim attackslot As Integer
        Dim kickerslot As Integer = 11
        ' defendslot lands in 1 to 6 and attackslot in 5 to 10.
        defendslot = Dice.Next(1, 7)
        attackslot = Dice.Next(5, 11)

        If attackslot1 = 1 Then
            kickerslot = 6
        Else
            kickerslot = 10
        End If

        Dim attacker$
        Dim keeper$
        Dim kicker$

        ' With the visitors attacking, the home corner image and home keeper are used; the Else
        ' branch mirrors this with the sides swapped.
        If vpossession = True Then
            If attackslot2 = 1 Then
                Field.Image = My.Resources.Resources.zonehc1
            Else
                Field.Image = My.Resources.Resources.zonehc2
            End If
            Field.Refresh()
            keeper = homestarters(1, 0).Value
            kicker = Visitorstarters(1, kickerslot).Value
            ' Fallback order is 6, 10, 9, 7, 8, 5, 4; slot 4 is taken without a check, so kicker
            ' may still start with "-" if every slot does.
            If kicker.Substring(0, 1) = "-" Then
                kicker = Visitorstarters(1, 6).Value
                If kicker.Substring(0, 1) = "-" Then
                    kicker = Visitorstarters(1, 10).Value
                    If kicker.Substring(0, 1) = "-" Then
                        kicker = Visitorstarters(1, 9).Value
                        If kicker.Substring(0, 1) = "-" Then
                            kicker = Visitorstarters(1, 7).Value
                            If kicker.Substring(0, 1) = "-" Then
                                kicker = Visitorstarters(1, 8).Value
                                If kicker.Substring(0, 1) = "-" Then
                                    kicker = Visitorstarters(1, 5).Value
                                    If kicker.Substring(0, 1) = "-" Then
                                        kicker = Visitorstarters(1, 4).Value
                                    End If
                                End If
                            End If
                        End If

                    End If
                End If
            End If


            ' defender is not declared here, so this writes a form field. The fallback runs
            ' through slots 1 to 6 in order and may revisit the rolled slot.
            defender = homestarters(1, defendslot).Value
            If defender.Substring(0, 1) = "-" Then
                defender = homestarters(1, 1).Value
                If defender.Substring(0, 1) = "-" Then
                    defender = homestarters(1, 2).Value
                    If defender.Substring(0, 1) = "-" Then
                        defender = homestarters(1, 3).Value
                        If defender.Substring(0, 1) = "-" Then
                            defender = homestarters(1, 4).Value
                            If defender.Substring(0, 1) = "-" Then
                                defender = homestarters(1, 5).Value
                                If defender.Substring(0, 1) = "-" Then
                                    defender = homestarters(1, 6).Value
                                End If
                            End If
                        End If

                    End If
                End If
            End If
            attacker = Visitorstarters(1, attackslot).Value
            ' Also rejects the kicker, so the target differs from the taker unless the chain
            ' reaches slot 4, which is taken unchecked. For example, with kickerslot 10 and
            ' attackslot 10, the rolled name equals kicker, slot 10 is tried and rejected again,
            ' and slot 9 is used if it does not start with "-".
            If attacker.Substring(0, 1) = "-" Or attacker = kicker Then
                attacker = Visitorstarters(1, 10).Value
                If attacker.Substring(0, 1) = "-" Or attacker = kicker Then
                    attacker = Visitorstarters(1, 9).Value
                    If attacker.Substring(0, 1) = "-" Or attacker = kicker Then
                        attacker = Visitorstarters(1, 8).Value
                        If attacker.Substring(0, 1) = "-" Or attacker = kicker Then
                            attacker = Visitorstarters(1, 7).Value
                            If attacker.Substring(0, 1) = "-" Or attacker = kicker Then
                                attacker = Visitorstarters(1, 6).Value
                                If attacker.Substring(0, 1) = "-" Or attacker = kicker Then
                                    attacker = Visitorstarters(1, 5).Value
                                    If attacker.Substring(0, 1) = "-" Or attacker = kicker Then
                                        attacker = Visitorstarters(1, 4).Value
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Else
            ' Home side attacking: the visitor keeper and visitor corner image are used, with the
            ' same slot orders as the branch above.
            keeper = Visitorstarters(1, 0).Value
            If attackslot2 = 1 Then
                Field.Image = My.Resources.Resources.zonevc1
            Else
                Field.Image = My.Resources.Resources.zonevc2
            End If
            Field.Refresh()
            kicker = homestarters(1, kickerslot).Value
            If kicker.Substring(0, 1) = "-" Then
                kicker = homestarters(1, 6).Value
                If kicker.Substring(0, 1) = "-" Then
                    kicker = homestarters(1, 10).Value
                    If kicker.Substring(0, 1) = "-" Then
                        kicker = homestarters(1, 9).Value
                        If kicker.Substring(0, 1) = "-" Then
                            kicker = homestarters(1, 7).Value
                            If kicker.Substring(0, 1) = "-" Then
                                kicker = homestarters(1, 8).Value
                                If kicker.Substring(0, 1) = "-" Then
                                    kicker = homestarters(1, 5).Value
                                    If kicker.Substring(0, 1) = "-" Then
                                        kicker = homestarters(1, 4).Value
                                    End If
                                End If
                            End If
                        End If

                    End If
                End If
            End If

            defender = Visitorstarters(1, defendslot).Value
            If defender.Substring(0, 1) = "-" Then
                defender = Visitorstarters(1, 1).Value
                If defender.Substring(0, 1) = "-" Then
                    defender = Visitorstarters(1, 2).Value
                    If defender.Substring(0, 1) = "-" Then
                        defender = Visitorstarters(1, 3).Value
                        If defender.Substring(0, 1) = "-" Then
                            defender = Visitorstarters(1, 4).Value
                            If defender.Substring(0, 1) = "-" Then
                                defender = Visitorstarters(1, 5).Value
                                If defender.Substring(0, 1) = "-" Then
                                    defender = Visitorstarters(1, 6).Value
                                End If
                            End If
                        End If

                    End If
                End If
            End If
            attacker = homestarters(1, attackslot).Value
            If attacker.Substring(0, 1) = "-" Or attacker = kicker Then
                attacker = homestarters(1, 10).Value
                If attacker.Substring(0, 1) = "-" Or attacker = kicker Then
                    attacker = homestarters(1, 9).Value
                    If attacker.Substring(0, 1) = "-" Or attacker = kicker Then
                        attacker = homestarters(1, 8).Value
                        If attacker.Substring(0, 1) = "-" Or attacker = kicker Then
                            attacker = homestarters(1, 7).Value
                            If attacker.Substring(0, 1) = "-" Or attacker = kicker Then
                                attacker = homestarters(1, 6).Value
                                If attacker.Substring(0, 1) = "-" Or attacker = kicker Then
                                    attacker = homestarters(1, 5).Value
                                    If attacker.Substring(0, 1) = "-" Or attacker = kicker Then
                                        attacker = homestarters(1, 4).Value
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        End If
        ' Copies the picks into form fields so they outlive this call for the step that plays the
        ' corner.
        cornerattacker = attacker
        cornerdefender = defender
        cornerkeeper = keeper
        cornerkicker = kicker

        pbp.Text = kicker & " sets the ball and readies for the corner..."
        ' Stops the clock, marks the corner as pending and enables NEXTBUTTON so the user can
        ' advance to the kick.
        clockrun = False
        cornerkickpostaction = True

        NEXTBUTTON.Enabled = True


        ' Logs the set-up line with the current time, the same way the goal kick does.
        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
        Matchsummary.Refresh()
    End Sub
End Class
