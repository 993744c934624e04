' Narrates one step of a simulated soccer match as a line of play-by-play text, written to pbp.
' The text depends on four inputs: whether attacker and defender hold a name or a single space,
' whether the passer is also the attacker, which zone the ball is in (read from the side in
' possession), and Roll. Roll picks one of five wordings in every Select. The outcome is a ball
' sent out of play, an unopposed hold or pass, a turnover, or a contested hold or pass. Each
' outcome sets clockrun and leaves form-wide state for the next call: assistor1 carries the next
' ball carrier, and the out-of-play and turnover outcomes hand the ball over through balltohom or
' balltovis.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. Every input and output is a form member: possession,
    ''' zone, the player names, the free-kick flag, the text in pbp, the clock and the hand-off
    ''' fields. A change to any of those fields elsewhere changes what the next call narrates.
    ''' </summary>
    Sub PASS0action()
        ' When comingofffreekick is True, the nameattackerdefender call is skipped, so the
        ' attacker and defender already held by the form are narrated as they stand. Otherwise
        ' they are named afresh before anything is read.
        If comingofffreekick = True Then
        Else
            Call nameattackerdefender()
        End If
        ' The flag is cleared on both paths, so a free kick suppresses the naming call for only
        ' this one pass step.
        comingofffreekick = False
        Dim attack As String
        Dim defend As String
        ' attack and defend are element 0 of the visitor or home array, chosen by possession, and
        ' are used in the text as the names of the side with the ball and the side without it.
        ' They are captured here, before any balltohom or balltovis call below, so they still
        ' describe the possession this step started with.
        If vpossession Then
            attack = vraw(0)
            defend = hraw(0)
        Else
            attack = hraw(0)
            defend = vraw(0)
        End If

        ' Every Select below has cases 1 through 5 only. If Dice is a System.Random, the upper
        ' bound of Next is exclusive, so Roll always lands on one of those five cases.
        Dim Roll As Integer = Dice.Next(1, 6)
        ' assistor1 is the hand-off from the previous call. The unopposed and contested outcomes
        ' store the attacker there, and a turnover stores the defender, so whoever received or won
        ' the ball last time becomes the passer now. An empty assistor1 leaves assistor as it was.
        If assistor1 <> "" Then
            assistor = assistor1
        End If
        ' A single space, not an empty string, marks a missing attacker or defender. With neither
        ' present, the pass has no one to reach, so the ball goes over the touch line and
        ' possession changes.
        If defender = " " And attacker = " " Then
            Select Case Roll
                Case 1
                    ' defend was fixed from the possession before the ball changes hands, so each
                    ' of these lines names the side that gets the throw-in.
                    pbp.Text = assistor & " sends a cross pass to nobody in particular.  It's over the touch line. " & defend & " ball."
                Case 2
                    pbp.Text = assistor & " sends a curling pass away from everyone and over the touch line. " & defend & " ball."
                Case 3
                    pbp.Text = assistor & " fires a bad lateral pass over everyone and across the touch line. " & defend & " ball."
                Case 4
                    pbp.Text = assistor & " sends a bad pass over the touch line and out of play. " & defend & " ball."
                Case 5
                    pbp.Text = assistor & " sends a bad pass to nobody over the touch line and out of play. " & defend & " ball."
            End Select
            ' Refresh repaints pbp at once. The Delay further down would otherwise hold the UI
            ' thread before the new text could be drawn.
            Call soundshortwhistle()
            pbp.Refresh()
            ' All three passer fields are cleared here, and only in this outcome. The next call
            ' therefore starts with no carried-over passer after a ball out of play.
            starter = ""
            assistor = ""
            assistor1 = ""
            ' Possession moves to the side that did not touch it last: a visitor pass out of play
            ' gives the ball to the home side, and a home pass out of play gives it to the
            ' visitors.
            If vpossession Then
                Call balltohom()
            Else
                Call balltovis()
            End If
            ' Both shoot controls are hidden, because a throw-in restarts play and no shot is
            ' possible from this state.
            shootv.Visible = False
            shooth.Visible = False
            ' throwin is set only in this outcome, so only a ball over the touch line marks the
            ' restart as a throw-in.
            throwin = True
            ' The pause is twice the usual speeed value (for example, speeed 500 gives
            ' Delay(1000)). enablesubs and the clock restart happen only after that pause.
            Call Delay(speeed * 2)
            Call enablesubs()
            clockrun = True
        ElseIf defender = " " And attacker <> " " Then
            ' If the carried-over passer is also the player named as attacker, there is no second
            ' teammate to pass to. The texts in this branch therefore describe the carrier holding
            ' or moving the ball alone rather than passing.
            If assistor = attacker Then
                ' And binds tighter than Or, so this reads as (visitor and zone 2) or (home and
                ' zone 7), then the same for zone 1 and zone 8. The pairs mirror the field: for the
                ' visitor, zone n reads as zone 9 - n does for the home side, e.g. 2 and 7, 3 and 6,
                ' 4 and 5. Zone 2 for the visitor is deep in its own end, and zone 7 is near the
                ' home goal; zones 1 and 8 are the boxes at those ends.
                If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Or vpossession = True And zone = 1 Or vpossession = False And zone = 8 Then

                    Select Case Roll
                        Case 1
                            pbp.Text = assistor & " holds the ball to think, all alone deep in the " & attack & " end..."
                        Case 2
                            pbp.Text = assistor & " moves the ball laterally with plenty of room to move in the defensive end..."
                        Case 3
                            pbp.Text = assistor & " dribbles the ball laterally alone, deep in the " & attack & " end..."
                        Case 4
                            pbp.Text = assistor & " holds the ball all alone in the defensive end..."
                        Case 5
                            pbp.Text = assistor & " backs up a step to survey the field, no defender to be found..."
                    End Select
                ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                    Select Case Roll
                        Case 1
                            pbp.Text = assistor & " waits patiently, completely unmarked..."
                        Case 2
                            pbp.Text = assistor & " slows things down with plenty of space..."
                        Case 3
                            pbp.Text = assistor & " looks for help with time and space..."
                        Case 4
                            pbp.Text = assistor & " waits for things to develop downfield, plenty of time in the defensive end..."
                        Case 5
                            pbp.Text = assistor & " has no pressure, and moves accordingly..."
                    End Select
                ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                    Select Case Roll
                        Case 1
                            pbp.Text = assistor & " holds the ball nmarked near midfield..."
                        Case 2
                            pbp.Text = assistor & " dribbles towards the touch line with space near midfield..."
                        Case 3
                            pbp.Text = assistor & " races towards the touch line, alone near midfield..."
                        Case 4
                            pbp.Text = assistor & " waits patiently near midfield, no defender in the area..."
                        Case 5
                            pbp.Text = assistor & " has space to plan the attack, holding alone near midfield..."
                    End Select
                ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                    Select Case Roll
                        Case 1
                            pbp.Text = assistor & " looks for help in the " & defend & " end, completely unmarked..."
                        Case 2
                            pbp.Text = assistor & " holds on the attacking side with plenty of space..."
                        Case 3
                            pbp.Text = assistor & " isn't forcing the attack with space just on the " & defend & " side of midfield..."
                        Case 4
                            pbp.Text = assistor & " retreats back near midfield--no defender to force the issue..."
                        Case 5
                            pbp.Text = assistor & " waits for the attack to develop... Plenty of time across midfield..."
                    End Select
                ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                    Select Case Roll
                        Case 1
                            pbp.Text = assistor & " moves left to gain space, looking for an angle from far out..."
                        Case 2
                            pbp.Text = assistor & " holds all alone while the team floods deeper into scoring range..."
                        Case 3
                            pbp.Text = assistor & " looks for an angle and holds at the edge of striking range, all alone..."
                        Case 4
                            pbp.Text = assistor & " is still patiently waiting at the edge of the scoring zone, defense retreating..."
                        Case 5
                            pbp.Text = assistor & " moves right to gain space, just in striking range..."
                    End Select
                ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                    Select Case Roll
                        Case 1
                            pbp.Text = assistor & " cuts dead right in the attacking zone to gain space..."
                        Case 2
                            pbp.Text = assistor & " cuts hard right in a scoring area--now with space..."
                        Case 3
                            pbp.Text = assistor & " backs off into space, well within range with room to line up a shot..."
                        Case 4
                            pbp.Text = assistor & " works laterally, fooling the defense--watch out!..."
                        Case 5
                            pbp.Text = assistor & " races over to a better shooting angle, now with a hole..."
                    End Select
                End If
            ElseIf vpossession = True And zone = 2 Or vpossession = False And zone = 7 Or vpossession = True And zone = 1 Or vpossession = False And zone = 8 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " passes laterally to " & attacker & ", unchallenged deep in the defensive end..."
                    Case 2
                        pbp.Text = assistor & " passes sideways to " & attacker & ", who has room to move in the " & attack & " end..."
                    Case 3
                        pbp.Text = assistor & " sends a short lateral pass to " & attacker & ", who is unguarded at the moment..."
                    Case 4
                        pbp.Text = assistor & " passes backwards to " & attacker & ", unmarked deep in the " & attack & " end..."
                    Case 5
                        pbp.Text = assistor & " passes it back to " & attacker & ", who has plenty of room to move..."
                End Select
            ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " quickly passes it back to " & attacker & ", who is unmarked in the defensive end..."
                    Case 2
                        pbp.Text = assistor & " zips a clean cross pass over to " & attacker & ", who has room to move..."
                    Case 3
                        pbp.Text = assistor & " fires a short pass to the far side for " & attacker & ", who has room to plan a breakout..."
                    Case 4
                        pbp.Text = assistor & " passes a short ball near side to " & attacker & ", working unchallenged in the " & attack & " end..."
                    Case 5
                        pbp.Text = assistor & " passes it back to " & attacker & ", who has room to move..."
                End Select
            ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " sends it back to " & attacker & ", who is clearly unmarked..."
                    Case 2
                        pbp.Text = assistor & " moves it laterally to " & attacker & " with room..."
                    Case 3
                        pbp.Text = assistor & " passes it back over to " & attacker & ", who has no defender on him..."
                    Case 4
                        pbp.Text = assistor & " works it back to " & attacker & ", unchallenged..."
                    Case 5
                        pbp.Text = assistor & " looks laterally and finds " & attacker & " with room to move..."
                End Select
            ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " passes it back to midfield for " & attacker & ", who is unmarked..."
                    Case 2
                        pbp.Text = assistor & " looks and retreats, sending a short pass over to " & attacker & "... room to move..."
                    Case 3
                        pbp.Text = assistor & " holds, then passes over to " & attacker & " around midfield with room to operate..."
                    Case 4
                        pbp.Text = assistor & " passes the width of the field to " & attacker & ", who is unchallenged..."
                    Case 5
                        pbp.Text = assistor & " dumps it towards the bench for " & attacker & ", unmarked..."
                End Select
            ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " passes it laterally to " & attacker & ", unmarked and still in striking range..."
                    Case 2
                        pbp.Text = assistor & " bends a short lateral pass to " & attacker & ", who has space, still on the attack..."
                    Case 3
                        pbp.Text = assistor & " sends one over to " & attacker & ", who still has room to strike..."
                    Case 4
                        pbp.Text = assistor & " connects laterally with " & attacker & ", unchallenged, still in scoring range..."
                    Case 5
                        pbp.Text = assistor & " fires a short pass back to " & attacker & "... working alone on the attack..."
                End Select
            ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " moves it towards the middle for " & attacker & ", unmarked still deep in striking range..."
                    Case 2
                        pbp.Text = assistor & " looks and passes laterally to " & attacker & ", alone deep in the scoring area..."
                    Case 3
                        pbp.Text = assistor & " holds, then passes back to " & attacker & ", who has room to pass or shoot..."
                    Case 4
                        pbp.Text = assistor & " passes back to a wide open " & attacker & ", he can pass or shoot it..."
                    Case 5
                        pbp.Text = assistor & " sends a good lateral ball to " & attacker & ", unmarked and within shooting range..."
                End Select
            End If
            ' The unopposed outcome keeps possession, starter and assistor as they are. It only
            ' repaints, sets FACrollaction and restarts the clock, with no whistle and no delay.
            pbp.Refresh()
            FACrollaction = True
            clockrun = True
            ' The attacker becomes the next passer. When the carrier kept the ball itself
            ' (assistor = attacker), this stores the same name again, so the carrier holds on into
            ' the next call.
            assistor1 = attacker
        ElseIf defender <> " " And attacker = " " Then
            If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " makes a TERRIBLE pass!  Intercepted by " & defender & ", deep in the " & attack & " end..."
                    Case 2
                        pbp.Text = assistor & " makes a BAD pass!  Collected by " & defender & ", well within striking range..."
                    Case 3
                        pbp.Text = assistor & " sends a poor pass to empty space! Taken by " & defender & ", who starts the counterattack!..."
                    Case 4
                        pbp.Text = "Oh! " & assistor & " has a soft pass intercepted by " & defender & ", who is in deep!..."
                    Case 5
                        pbp.Text = assistor & " turns it over deep in the defensive end! " & defender & "!..."
                End Select
            ElseIf vpossession = True And zone = 1 Or vpossession = False And zone = 8 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " makes a HORRIBLE pass in the " & attack & " end! " & defender & " has it at the edge of the box..."
                    Case 2
                        pbp.Text = "OH NO! " & assistor & " turns the ball over to " & defender & " just outside the box!..."
                    Case 3
                        pbp.Text = assistor & " passes it RIGHT to " & defender & "! Oh No! " & defender & " races in alone!..."
                    Case 4
                        pbp.Text = "OH NO! " & assistor & " passed it right to the defending " & defender & ", who's in alone!..."
                    Case 5
                        pbp.Text = assistor & " turns it over right outside the box! A TERRIBLE MISTAKE! " & defender & " races in alone!..."
                End Select
            ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " makes a bad pass in the defensive end! " & defender & " has it at the edge of striking range..."
                    Case 2
                        pbp.Text = assistor & " turns the ball over to " & defender & "! The counterattack begins at the edge of striking range..."
                    Case 3
                        pbp.Text = assistor & " chunks a poor pass, and " & defender & " collects it at the edge of striking range..."
                    Case 4
                        pbp.Text = "Oh! " & assistor & " passed it right to the defending " & defender & ", who might be in range..."
                    Case 5
                        pbp.Text = assistor & " turns it over in the defensive end! " & defender & " has it, and may be in range..."
                End Select
            ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " sends an errant pass to no one... Collected by " & defender & " in the attacking zone..."
                    Case 2
                        pbp.Text = assistor & " makes a bad pass, taken by " & defender & " on the " & attack & " side of midfield..."
                    Case 3
                        pbp.Text = assistor & " floats a weak pass near midfield, chested down by " & defender & ", who looks the other way..."
                    Case 4
                        pbp.Text = assistor & " misses his man on the pass... " & defender & " takes over at midfield..."
                    Case 5
                        pbp.Text = assistor & " chunks the pass, taken over by " & defender & " at midfield..."
                End Select
            ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " lost the handle on the pass, " & defender & " retrieves it short of midfield..."
                    Case 2
                        pbp.Text = assistor & " passes it to an empty space on the field... " & defender & " takes it away..."
                    Case 3
                        pbp.Text = assistor & " turns the ball over to " & defender & " on the " & defend & " side of midfield..."
                    Case 4
                        pbp.Text = assistor & " loses the ball to " & defender & ", on the defensive side of midfield..."
                    Case 5
                        pbp.Text = assistor & " passes to... well, nobody. " & defender & " picks it up..."
                End Select
            ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " turns the ball over to " & defender & "..."
                    Case 2
                        pbp.Text = assistor & " passes to an empty spot on the field... " & defender & " collects for the defense..."
                    Case 3
                        pbp.Text = assistor & " sends an errant pass near the sideline... " & defender & " collects for the defense..."
                    Case 4
                        pbp.Text = assistor & " loses the ball to " & defender & " on a bad pass..."
                    Case 5
                        pbp.Text = assistor & " makes a bad pass... " & defender & " takes possession..."
                End Select
            ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " turns it over to " & defender & "! The scoring chance is wasted!..."
                    Case 2
                        pbp.Text = assistor & " passes it wildly, where it's taken away by " & defender & "..."
                    Case 3
                        pbp.Text = assistor & " holds, then fires a pass... picked off by " & defender & "..."
                    Case 4
                        pbp.Text = assistor & " loses the ball to " & defender & "! They'll go the other way..."
                    Case 5
                        pbp.Text = assistor & " passes it to... nobody... " & defender & " gets to the ball first in the defensive end..."
                End Select
            End If
            ' The flip is done after the text is written, so attack and defend in the texts above
            ' still name the side that lost the ball and the side that won it.
            If vpossession Then
                Call balltohom()
            Else
                Call balltovis()
            End If
            clockrun = True
            FACrollaction = True
            ' The defender who won the ball is stored as the next passer, so the next call
            ' narrates the new possession starting from that defender. starter is cleared as in
            ' the other changes of play.
            assistor1 = defender
            starter = ""

        Else
            ' Both names are present, so the carrier is under pressure. As in the unopposed
            ' branch, assistor = attacker picks solo-carry texts, and any other attacker picks
            ' pass texts that mention both players and the defender.
            If assistor = attacker Then
                If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                    Select Case Roll
                        Case 1
                            pbp.Text = assistor & " makes no headway up with the ball, " & defender & " applying pressure deep..."
                        Case 2
                            pbp.Text = assistor & " works the ball towards the sideline, challenged by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " dribbles the ball back, deep in the " & attack & " end... pressured by " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " moves the ball left, pressured by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " moves the ball right, " & defender & " in tow..."
                    End Select
                ElseIf vpossession = True And zone = 1 Or vpossession = False And zone = 8 Then
                    Select Case Roll
                        Case 1
                            pbp.Text = assistor & " may be in trouble! " & defender & " applying tenacious defense in deep..."
                        Case 2
                            pbp.Text = assistor & " works the ball towards the far corner, challenged by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " dribbles the ball back to the near corner, DEEP in the " & attack & " end, pressured by " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " looks for help, trapped deep in the defensive end, pressured by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " needs help, trapped deep in the " & attack & " end, worked on intensely by " & defender & "..."
                    End Select
                ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                    Select Case Roll
                        Case 1
                            pbp.Text = assistor & " cuts towards the middle, impeded by " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " backs up with the ball, guarded well by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " works towards the far side against " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " dribbles near side, worked on by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " holds the ball against " & defender & "..."
                    End Select
                ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                    Select Case Roll
                        Case 1
                            pbp.Text = assistor & " works one-on-one against " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " moves back, fighting off " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " makes a move, then retreats... Great defense from " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " fakes the pass and dribbles laterally against " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " moves to the side, challenged by " & defender & "..."
                    End Select
                ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                    Select Case Roll
                        Case 1
                            pbp.Text = assistor & " takes it back to midfield, challenged by " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " rushes hard right, defended expertly by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " cuts left with no room, marked tightly by " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " cuts back to midfield... Excellent defense from " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " holds and waits... " & defender & " slowing the rush..."
                    End Select
                ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                    Select Case Roll
                        Case 1
                            pbp.Text = assistor & " battles " & defender & " at the edge of striking range..."
                        Case 2
                            pbp.Text = assistor & " fights for the scoring angle against " & defender & "... it would be a long shot..."
                        Case 3
                            pbp.Text = assistor & " cuts left against " & defender & "... looking for room for a long shot..."
                        Case 4
                            pbp.Text = assistor & " takes it right, still on the edge of scoring range, defended by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " heads towards the middle against " & defender & "... still at the edge of striking range..."
                    End Select
                ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                    Select Case Roll
                        Case 1
                            pbp.Text = assistor & " cuts hard right, looking for a shooting angle against " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " races to the left, fighting off " & defender & ", looking for a shot or pass..."
                        Case 3
                            pbp.Text = assistor & " is challenged by " & defender & ", still looking for that perfect spot..."
                        Case 4
                            pbp.Text = assistor & " cuts back against " & defender & ", still looking for the best angle..."
                        Case 5
                            pbp.Text = assistor & " takes " & defender & " one-on-one, and gets pushed back... still well within range..."
                    End Select
                End If
            ElseIf vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " passes laterally to " & attacker & ", who is challenged by " & defender & "..."
                    Case 2
                        pbp.Text = assistor & " smartly passes back away from " & defender & ", finding " & attacker & " in the " & attack & " end..."
                    Case 3
                        pbp.Text = assistor & " sends a short pass back to " & attacker & ", who fights off " & defender & "..."
                    Case 4
                        pbp.Text = assistor & " connects laterally with " & attacker & ", marked immediately by " & defender & "..."
                    Case 5
                        pbp.Text = assistor & " passes it back to " & attacker & ", who collects the ball against " & defender & "..."
                End Select
            ElseIf vpossession = True And zone = 1 Or vpossession = False And zone = 8 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " quickly passes it over to " & attacker & ", guarded by " & defender & " in DEEP..."
                    Case 2
                        pbp.Text = assistor & " moves a short pass towards the corner for " & attacker & ", worked on by " & defender & "..."
                    Case 3
                        pbp.Text = assistor & " fires a short pass over to " & attacker & ", nearly taken by " & defender & "! Goodness!..."
                    Case 4
                        pbp.Text = assistor & " passes a short ball back to " & attacker & ", aggressively challenged by " & defender & "..."
                    Case 5
                        pbp.Text = assistor & " passes it back to " & attacker & ", " & defender & " trying to disrupt things..."
                End Select
            ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " quickly looks to " & attacker & " on the near side, guarded tightly by " & defender & "..."
                    Case 2
                        pbp.Text = assistor & " moves a short lateral pass to " & attacker & ", worked on by " & defender & "..."
                    Case 3
                        pbp.Text = assistor & " fires a short lateral pass over to " & attacker & ", nearly taken by " & defender & "..."
                    Case 4
                        pbp.Text = assistor & " passes it backwards to " & attacker & "--met immediately by " & defender & "..."
                    Case 5
                        pbp.Text = assistor & " holds and passes it back to " & attacker & ", working against " & defender & "..."
                End Select
            ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " passes it laterally to " & attacker & ", pushed by " & defender & "..."
                    Case 2
                        pbp.Text = assistor & " moves it back to " & attacker & ", nearly intercepted by " & defender & "..."
                    Case 3
                        pbp.Text = assistor & " holds and dumps to the sideline for " & attacker & ", " & defender & " giving chase..."
                    Case 4
                        pbp.Text = assistor & " sends it back for " & attacker & ", " & defender & " working in tight..."
                    Case 5
                        pbp.Text = assistor & " looks upfield, but passes to " & attacker & ", guarded loosely by " & defender & "..."
                End Select
            ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " passes it back toward midfield for " & attacker & ", challenge coming from " & defender & "..."
                    Case 2
                        pbp.Text = assistor & " sends it right side for " & attacker & "... " & defender & " slowing the attack..."
                    Case 3
                        pbp.Text = assistor & " looks off " & defender & ", then passes laterally to " & attacker & "..."
                    Case 4
                        pbp.Text = assistor & " holds then passes back to " & attacker & "... " & defender & " defending..."
                    Case 5
                        pbp.Text = assistor & " dumps it left side for " & attacker & ", who gets pushed back near midfield by " & defender & "..."
                End Select
            ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & " passes it far side to " & attacker & ", still marked by " & defender & " at the edge of striking range..."
                    Case 2
                        pbp.Text = assistor & " looks off " & defender & ", and passes back to " & attacker & ", who can still cut one loose..."
                    Case 3
                        pbp.Text = assistor & " makes a bad pass around " & defender & ", but " & attacker & " recovers, still in striking range..."
                    Case 4
                        pbp.Text = assistor & " has the angle cut off by " & defender & ", so the pass is to " & attacker & " at the edge of shooting range..."
                    Case 5
                        pbp.Text = assistor & " fires a short pass laterally around " & defender & " to " & attacker & "... it's a long shot from here..."
                End Select
            ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                Select Case Roll
                    Case 1
                        pbp.Text = assistor & ", troubled by " & defender & ", passes back to " & attacker & ", still deep in striking range..."
                    Case 2
                        pbp.Text = assistor & " looks around " & defender & " and passes back to " & attacker & " in scoring range..."
                    Case 3
                        pbp.Text = assistor & " holds while " & defender & " presses, then passes laterally to " & attacker & "..."
                    Case 4
                        pbp.Text = assistor & " passes laterally to " & attacker & "... " & defender & " trying to cut off the potential shot..."
                    Case 5
                        ' assistor appears twice in this line, first as the player looking to the
                        ' box and then as the one who holds and passes.
                        pbp.Text = assistor & " looks to the box, but " & defender & " is in the way... " & assistor & " holds, and passes back to " & attacker & "..."
                End Select
            End If
            ' Like the unopposed outcome, the contested one keeps possession. It differs only in
            ' clearing starter below.
            pbp.Refresh()
            FACrollaction = True
            clockrun = True

            ' starter is cleared in every outcome except the unopposed one, which leaves it
            ' untouched.
            starter = ""

            ' The attacker becomes the next passer whether the step was a contested carry or a
            ' contested pass, so the next call picks up with the attacker as the ball carrier.
            assistor1 = attacker
        End If
    End Sub

End Class
