' Resolves one pass or dribble in the match simulation and writes a play-by-play line for it into
' pbp. PASS1action reads shared form state: the possession flag vpossession, the numeric zone, and
' the player names attacker, defender, assistor and assistor1. It picks the wording with a
' five-way random roll and branches on which of attacker and defender hold a real name rather than
' a single space. The four outcomes are a ball out of play, an unmarked advance, an interception
' and a contested advance. Advances move zone one step toward the opponent's goal, and the
' out-of-play and interception cases hand the ball to the other side through balltohom or
' balltovis. Every outcome ends by setting flags such as clockrun, FACrollaction or throwin and by
' leaving in assistor1 the name that starts the next action.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads assistor1, zone and vpossession as the previous action left them. The outcome is
    ''' chosen only by which of attacker and defender are blank, and the roll only chooses wording.
    ''' Returns early through Exit Sub for a dead ball; the other outcomes run to End Sub.
    ''' </summary>
    Sub PASS1action()
        ' The Then arm is empty on purpose. After a free kick, nameattackerdefender is not called,
        ' so attacker and defender are used exactly as they stand on entry.
        If comingofffreekick = True Then
        Else
            nameattackerdefender()
        End If
        ' Cleared straight away so the free-kick skip covers only this one call; the next pass
        ' goes through nameattackerdefender again.
        comingofffreekick = False
        ' teama is the side in possession and teamb the other side, each taken from element 0 of
        ' vraw or hraw. They are fixed here, before any possession change below, so every text in
        ' this call treats the passer's side as teama.
        Dim teama As String
        Dim teamb As String
        If vpossession = True Then
            teama = vraw(0)
            teamb = hraw(0)
        Else
            teama = hraw(0)
            teamb = vraw(0)
        End If
        ' One roll serves whichever branch runs. Each Select below has five arms, 1 through 5,
        ' which is the range Next(1, 6) yields when Dice is a System.Random, because its upper
        ' bound is exclusive.
        Dim ResultPASS As Integer = Dice.Next(1, 6)
        ' assistor1 carries the player who ended the previous action: the receiver after an
        ' advance, or the defender after an interception. When it is set, that player becomes the
        ' passer here. An empty string means nothing is carried over, and assistor keeps its
        ' current value.
        If assistor1 <> "" Then
            assistor = assistor1
        End If
        ' attacker and defender use a single space as their no-player marker, while assistor1 and
        ' starter use the empty string. Both being a space means the pass reached nobody.
        If defender = " " And attacker = " " Then

            'ball no longer active

            soundshortwhistle()

            ' Text is written before possession flips, so teamb is the side that gets the ball,
            ' which matches the balltohom or balltovis call below.
            Select Case ResultPASS

                ' The five arms differ only in wording; the outcome is the same out-of-play ball
                ' for every roll.
                Case 1
                    pbp.Text = assistor & " sends a long cross pass to nobody in particular.  It's over the touch line. " & teamb & " ball."
                Case 2
                    pbp.Text = assistor & " sends a curling pass away from everyone and over the touch line. " & teamb & " ball."
                Case 3
                    pbp.Text = assistor & " fires a bad pass over everyone and across the touch line. " & teamb & " ball."
                Case 4
                    pbp.Text = assistor & " sends a bad pass over the touch line and out of play. " & teamb & " ball."
                Case 5
                    pbp.Text = assistor & " sends a bad pass to nobody over the touch line and out of play. " & teamb & " ball."

            End Select
            ' Refresh repaints the label immediately instead of waiting for the form's next paint
            ' cycle, so the line is on screen before the delay below.
            pbp.Refresh()
            ' Clearing starter, assistor and assistor1 means the action after the throw-in begins
            ' with no carried-over passer. The other three outcomes pass a name on through
            ' assistor1 instead.
            starter = ""
            assistor = ""
            assistor1 = ""

            ' Both shoot controls are hidden while the ball is dead.
            shootv.Visible = False
            shooth.Visible = False
            ' Hands the ball to the side the text just named. For example, with vpossession True,
            ' teamb is hraw(0) and balltohom is called.
            If vpossession = True Then
                balltohom()
            Else
                balltovis()
            End If
            ' throwin marks the restart. zone is not changed in this branch, and FACrollaction is
            ' not set here, unlike the three other outcomes.
            throwin = True
            ' Pauses for twice the speeed interval before substitutions are enabled and the clock
            ' runs again. enablesubs is reached only in this dead-ball branch.
            Delay(speeed * 2)
            enablesubs()
            clockrun = True
            ' Returns here, so none of the later branches or shared flag settings run for an
            ' out-of-play pass.
            Exit Sub
        ElseIf defender = " " And attacker <> " " Then
            ' Visitors attack toward higher zone numbers and home toward lower ones. Comparing
            ' zone with .5 values means it holds fractional values, so a step can land on a half
            ' zone that then gets snapped.
            If vpossession = True Then
                ' A visitor at 3 goes to 4 with no adjustment. A visitor at 1.5 goes to 2.5, which
                ' is in the list, and is snapped back to 2, a net gain of only half a zone.
                zone += 1
                ' Every half value from 2.5 to 8.5 is pulled down by 0.5, so a visitor at 7.5 ends
                ' at 8, not 8.5. Results such as 1.5 are not in this list and are left as they
                ' are.
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 7.5 Or zone = 8.5 Then
                    zone = zone - 0.5
                End If
            Else
                ' Home mirrors the visitor rule. At 7.5 home drops to 6.5 and is snapped up to 7.
                ' At 2 it drops to 1 and is left there. At 1.5 it drops to 0.5 and is snapped up
                ' to 1.
                zone = zone - 1
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 1.5 Or zone = 0.5 Then
                    zone = zone + 0.5
                End If
            End If
            ' Called after zone has been snapped, so the graphic shows the final zone rather than
            ' the half value.
            changezonegraphic()
            'team possession of the ball and in zones on the map
            If assistor = attacker Then
                ' assistor equals attacker, so the same player keeps the ball and these texts
                ' describe a dribble. The condition parses as (visitors And zone 2) Or (home And
                ' zone 7) because And binds tighter than Or. Home zone n mirrors visitor zone 9
                ' minus n, so each arm covers the same spot for either side.
                If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " races up with the ball, alone deep in the " & teama & " end..."
                        Case 2
                            pbp.Text = assistor & " brings the ball up, plenty of room to move in the defensive end..."
                        Case 3
                            pbp.Text = assistor & " dribbles the ball upfield alone, deep in the " & teama & " end..."
                        Case 4
                            pbp.Text = assistor & " moves the ball upfield, all alone in the defensive end..."
                        Case 5
                            pbp.Text = assistor & " takes the ball upfield, no defender to be found..."
                    End Select
                ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " continues upfield, completely unmarked..."
                        Case 2
                            pbp.Text = assistor & " makes a nice move with plenty of space..."
                        Case 3
                            pbp.Text = assistor & " works the ball up the near side, all alone..."
                        Case 4
                            pbp.Text = assistor & " dribbles into space, still in the " & teama & " end..."
                        Case 5
                            pbp.Text = assistor & " slows things down and starts upfield, there's no defender..."
                    End Select
                ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " is on the move! Unmarked near midfield..."
                        Case 2
                            pbp.Text = assistor & " dribbles through traffic and has space near midfield..."
                        Case 3
                            pbp.Text = assistor & " picks up the pace, racing alone near midfield..."
                        Case 4
                            pbp.Text = assistor & " moves the ball up to midfield, no defender in the area..."
                        Case 5
                            pbp.Text = assistor & ", working with space, takes it up near midfield..."
                    End Select
                ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " takes it into the attacking end, completely unmarked..."
                        Case 2
                            pbp.Text = assistor & " flies into the " & teamb & " zone alone with plenty of space..."
                        Case 3
                            pbp.Text = assistor & " finds space across midfield, no defender..."
                        Case 4
                            pbp.Text = assistor & " cuts to the outside with space across midfield..."
                        Case 5
                            pbp.Text = assistor & " fights through a defender and races unmarked across midfield..."
                    End Select
                ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " races upfield alone, to the edge of striking range..."
                        Case 2
                            pbp.Text = assistor & " takes the ball into space alone, it would be a long shot from here..."
                        Case 3
                            pbp.Text = assistor & " works the ball to the edge of striking range, all alone..."
                        Case 4
                            pbp.Text = assistor & " takes it to the edge of the attacking zone, no defender..."
                        Case 5
                            pbp.Text = assistor & " brings the ball up with space, just in striking range..."
                    End Select
                ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " flies deep into the " & teamb & " end with no defenders nearby..."
                        Case 2
                            pbp.Text = assistor & " races back to the inside, plenty of shooting space..."
                        Case 3
                            pbp.Text = assistor & " cuts into the open, room to line up a shot..."
                        Case 4
                            pbp.Text = assistor & " works the ball in deep, completely unmarked--watch out!..."
                        Case 5
                            pbp.Text = assistor & " takes the ball in alone, looking for a shot..."
                    End Select
                ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " flies into the box all alone!..."
                        Case 2
                            pbp.Text = assistor & " makes a nice move! Alone to the box!..."
                        Case 3
                            pbp.Text = assistor & " dribbles with space to the edge of the box!..."
                        Case 4
                            pbp.Text = assistor & " holds with space, now moves in alone!..."
                        Case 5
                            pbp.Text = assistor & " races in on the attack all alone!..."
                    End Select
                End If
            Else
                'assistor <> attacker
                If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " passes to " & attacker & ", who is unchallenged deep in the defensive end..."
                        Case 2
                            pbp.Text = assistor & " smartly passes to " & attacker & ", who has room to move in the " & teama & " end..."
                        Case 3
                            pbp.Text = assistor & " sends a short pass upfield to " & attacker & ", who is unguarded with room to move..."
                        Case 4
                            pbp.Text = assistor & " connects with " & attacker & ", who is unmarked deep in the defensive end..."
                        Case 5
                            pbp.Text = assistor & " passes it up to " & attacker & ", who has plenty of room to move..."
                    End Select
                ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " quickly passes it up to " & attacker & ", who is unmarked in the defensive end..."
                        Case 2
                            pbp.Text = assistor & " zips a clean, short pass to " & attacker & ", who has room to move..."
                        Case 3
                            pbp.Text = assistor & " fires a short pass over to " & attacker & ", who has room to plan a breakout..."
                        Case 4
                            pbp.Text = assistor & " passes a short ball to " & attacker & ", unchallenged in the " & teama & " end..."
                        Case 5
                            pbp.Text = assistor & " passes it upfield to " & attacker & ", who has room to move..."
                    End Select
                ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " passes it near midfield to " & attacker & ", who is clearly unmarked..."
                        Case 2
                            pbp.Text = assistor & " moves it to " & attacker & ", who has room near midfield..."
                        Case 3
                            pbp.Text = assistor & " passes it up to midfield and " & attacker & ", who has no defender on him..."
                        Case 4
                            pbp.Text = assistor & " sends it up to " & attacker & " near midfield, unchallenged..."
                        Case 5
                            pbp.Text = assistor & " looks near midfield and finds " & attacker & " with room to move..."
                    End Select
                ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " quickly passes it into the attacking end for " & attacker & ", who is unmarked..."
                        Case 2
                            pbp.Text = assistor & " sends a short pass to " & attacker & " across midfield... room to move..."
                        Case 3
                            pbp.Text = assistor & " holds, then passes across midfield to " & attacker & ", who has room to operate..."
                        Case 4
                            pbp.Text = assistor & " passes across midfield to " & attacker & ", who is unchallenged..."
                        Case 5
                            pbp.Text = assistor & " dumps it to " & attacker & " in the " & teamb & " zone, unmarked..."
                    End Select
                ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " passes it upfield to " & attacker & ", unmarked and in striking range..."
                        Case 2
                            pbp.Text = assistor & " bends a short pass to " & attacker & ", who has space on the attack..."
                        Case 3
                            pbp.Text = assistor & " sends one to " & attacker & ", who has room to strike..."
                        Case 4
                            pbp.Text = assistor & " connects with " & attacker & ", unchallenged in a dangerous spot..."
                        Case 5
                            pbp.Text = assistor & " fires a short pass to " & attacker & " alone on the attack..."
                    End Select
                ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " quickly passes to " & attacker & ", who is unmarked deep in striking range..."
                        Case 2
                            pbp.Text = assistor & " passes to " & attacker & ", alone in a prime scoring area..."
                        Case 3
                            pbp.Text = assistor & " holds, then passes onside to " & attacker & ", who has room to pass or shoot..."
                        Case 4
                            pbp.Text = assistor & " passes to a wide open " & attacker & ", he can pass or shoot it..."
                        Case 5
                            pbp.Text = assistor & " sends an onside ball to " & attacker & ", unmarked and well within shooting range..."
                    End Select
                ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " fires onsides to " & attacker & ", who races into the box alone!..."
                        Case 2
                            pbp.Text = assistor & " passes to " & attacker & ", onsides and alone to the box!..."
                        Case 3
                            pbp.Text = assistor & " makes a nice boot to " & attacker & "... Onsides at the edge of the box..."
                        Case 4
                            pbp.Text = assistor & " holds, looks, and passes to a wide open " & attacker & "! Racing in alone!..."
                        Case 5
                            pbp.Text = assistor & " passes onsides to " & attacker & ", unmarked and looking for an angle!..."
                    End Select
                End If
            End If

            ' Repaints before the flags are set, so the new line shows at once.
            pbp.Refresh()
            ' FACrollaction and clockrun are set as in the other live-ball outcomes. Possession
            ' stays with the same side, so neither balltohom nor balltovis is called.
            FACrollaction = True
            clockrun = True

            ' The receiver becomes the next passer through the assistor1 copy at the top of the
            ' method. starter is not cleared in this branch, unlike the contested advance and the
            ' interception.
            assistor1 = attacker
        ElseIf defender <> " " And attacker = " " Then
            ' Visitors losing the ball at zone 2, deep in their own end, leave the defender close
            ' to goal. After the flip below, home holds the ball at zone 2, which the home arms of
            ' the advance branches describe as deep in attack.
            If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                Select Case ResultPASS
                    Case 1
                        pbp.Text = assistor & " makes a TERRIBLE pass!  Intercepted by " & defender & ", deep in the " & teama & " end..."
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
                Select Case ResultPASS
                    Case 1
                        pbp.Text = assistor & " makes a HORRIBLE pass in the defensive end! " & defender & " has it at the edge of the box..."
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
                Select Case ResultPASS
                    Case 1
                        pbp.Text = assistor & " makes a bad pass in the defensive end! " & defender & " has it at the edge of striking range..."
                    Case 2
                        pbp.Text = assistor & " turns the ball over to " & defender & "! The counterattack begins at the edge of striking range..."
                    Case 3
                        pbp.Text = assistor & " chunks a poor pass, and " & defender & " collects it at the edge of striking range..."
                    Case 4
                        pbp.Text = "Oh! " & assistor & " passed it right to the defending " & defender & ", who might be in range..."
                    Case 5
                        pbp.Text = assistor & " turns it over in the " & teama & " end! " & defender & " has it, and may be in range..."
                End Select

            ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                Select Case ResultPASS
                    Case 1
                        pbp.Text = assistor & " sends an errant pass to no one... Collected by " & defender & " in the attacking zone..."
                    Case 2
                        pbp.Text = assistor & " makes a bad pass, taken by " & defender & " on the attacking side of midfield..."
                    Case 3
                        pbp.Text = assistor & " floats a weak pass near midfield, chested down by " & defender & ", who looks the other way..."
                    Case 4
                        pbp.Text = assistor & " misses his man on the pass... " & defender & " takes over at midfield..."
                    Case 5
                        pbp.Text = assistor & " chunks the pass, taken over by " & defender & " at midfield..."
                End Select
            ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                Select Case ResultPASS
                    Case 1
                        pbp.Text = assistor & " lost the handle on the pass, " & defender & " retrieves it short of midfield..."
                    Case 2
                        pbp.Text = assistor & " passes it to an empty space on the field... " & defender & " takes it away..."
                    Case 3
                        pbp.Text = assistor & " turns the ball over to " & defender & " on the " & teamb & " side of midfield..."
                    Case 4
                        pbp.Text = assistor & " loses the ball to " & defender & ", on the " & teamb & " side of midfield..."
                    Case 5
                        pbp.Text = assistor & " passes to... well, nobody. " & defender & " picks it up..."
                End Select
            ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                Select Case ResultPASS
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
                Select Case ResultPASS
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
            ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                Select Case ResultPASS
                    Case 1
                        pbp.Text = assistor & " fires a pass... INTERCEPTED by " & defender & "! The scoring chance is lost!..."
                    Case 2
                        pbp.Text = assistor & " holds and makes a BAD pass! " & defender & " takes it away deep in the " & teamb & " end..."
                    Case 3
                        pbp.Text = assistor & " makes a nice move but lost the ball in the box! " & defender & " goes the other way..."
                    Case 4
                        pbp.Text = assistor & " sends a difficult pass... too much! " & defender & " has it at the edge of the box..."
                    Case 5
                        pbp.Text = assistor & " tries for ONE pass too many! " & defender & " steals it in the box!..."
                End Select

            End If

            ' Possession passes to the defender's side at the same zone. The texts above were
            ' built with the old teama and teamb, so they still read from the passer's side.
            If vpossession = True Then
                balltohom()
            Else
                balltovis()
            End If
            ' clockrun and FACrollaction are set here as in both advance branches.
            clockrun = True
            FACrollaction = True
            ' The interceptor becomes the next passer through assistor1, and starter is cleared.
            assistor1 = defender
            starter = ""
        Else
            ' Both are named: the ball moves forward under pressure from defender. The zone step
            ' and snapping repeat the unmarked advance exactly, so a change to one must be made in
            ' both copies.
            If vpossession = True Then
                zone += 1
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 7.5 Or zone = 8.5 Then
                    zone = zone - 0.5
                End If
            Else
                ' Home side of the same step. For example, 5.5 drops to 4.5 and is snapped up to
                ' 5, while 3 simply becomes 2.
                zone = zone - 1
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 1.5 Or zone = 0.5 Then
                    zone = zone + 0.5
                End If
            End If
            ' Redrawn after snapping, as in the unmarked advance.
            changezonegraphic()
            'team possession of the ball and in zones on the map
            If assistor = attacker Then
                'assistor=attacker
                If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                    ' Dribble against a defender, zone 2 for visitors or 7 for home. The zone arms
                    ' match the unmarked dribble, with the defender named in each text.
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " races up with the ball, " & defender & " applying pressure deep..."
                        Case 2
                            pbp.Text = assistor & " brings the ball up, challenged by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " dribbles the ball, deep in the " & teama & " end... pressured by " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " moves the ball upfield, pressured by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " takes the ball upfield, " & defender & " in tow..."
                    End Select
                ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                    ' Contested dribble out of the team's own end, zone 3 for visitors or 6 for
                    ' home.
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " continues upfield, defended by " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " makes a nice move upfield against " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " works the ball up the field against " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " dribbles upfield, worked on by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " slowly works upfield against " & defender & "..."
                    End Select
                ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                    ' One-on-one near midfield on the team's own side, zone 4 for visitors or 5
                    ' for home.
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " dribbles one-on-one against " & defender & " near midfield..."
                        Case 2
                            pbp.Text = assistor & " moves upfield, fighting off " & defender & " near midfield..."
                        Case 3
                            pbp.Text = assistor & " accelerates, trying to get the edge on " & defender & " near midfield..."
                        Case 4
                            pbp.Text = assistor & " moves the ball against " & defender & " near midfield..."
                        Case 5
                            pbp.Text = assistor & " races upfield, challenged by " & defender & " near midfield..."
                    End Select
                ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                    ' Contested run across midfield into teamb's end, zone 5 for visitors or 4 for
                    ' home.
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " takes it into the attacking end, challenged by " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " flies into the " & teamb & " end, pursued hotly by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " crosses midfield, marked tightly by " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " cuts to the outside against " & defender & " in the " & teamb & " end..."
                        Case 5
                            pbp.Text = assistor & " fights through " & defender & " and races across midfield..."
                    End Select
                ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                    ' Contested run to the edge of striking range, zone 6 for visitors or 3 for
                    ' home.
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " races upfield against " & defender & "... To the edge of striking range..."
                        Case 2
                            pbp.Text = assistor & " takes the ball deeper in against " & defender & "... it would be a long shot from here..."
                        Case 3
                            pbp.Text = assistor & " works the ball in against " & defender & "... looking for room for a long shot..."
                        Case 4
                            pbp.Text = assistor & " takes it to the edge of a strong shooter's range, worked on by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " brings the ball up versus " & defender & "... just in striking range..."
                    End Select
                ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                    ' Contested run deep in the attacking end, zone 7 for visitors or 2 for home.
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " cuts deep into the attacking zone, looking for room against " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " races to the inside, trying to find shooting space against " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " is shoved by " & defender & ", but moves even deeper in the attacking end..."
                        Case 4
                            pbp.Text = assistor & " works the ball in deep against " & defender & "--watch out!..."
                        Case 5
                            pbp.Text = assistor & " takes " & defender & " one-on-one, pushing deep, looking for a shot..."
                    End Select
                ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                    ' At the box the texts have the dribbler beat the defender and go in alone,
                    ' even though a defender was named.
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " flies past " & defender & " into the box all alone!..."
                        Case 2
                            pbp.Text = assistor & " makes a nice move on " & defender & "! Alone to the box!..."
                        Case 3
                            pbp.Text = assistor & " holds off " & defender & "! Racing to the edge of the box!..."
                        Case 4
                            pbp.Text = assistor & " moves quickly around " & defender & "! In all alone!..."
                        Case 5
                            pbp.Text = assistor & " races by " & defender & "! Into the box all alone!..."
                    End Select
                End If
            Else
                'assistor<>attacker
                If vpossession = True And zone = 2 Or vpossession = False And zone = 7 Then
                    ' Pass to a marked receiver, zone 2 for visitors or 7 for home. Every text
                    ' names passer, receiver and defender.
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " passes to " & attacker & ", who is challenged by " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " smartly passes away from " & defender & ", finding " & attacker & " in the defensive end..."
                        Case 3
                            pbp.Text = assistor & " sends a short pass upfield to " & attacker & ", who fights off " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " connects with " & attacker & ", who is marked immediately by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " passes it up to " & attacker & ", who collects the ball against " & defender & "..."
                    End Select
                ElseIf vpossession = True And zone = 3 Or vpossession = False And zone = 6 Then
                    ' Marked receiver one step out of the own end, zone 3 for visitors or 6 for
                    ' home.
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " quickly passes it up to " & attacker & ", who takes a shove from " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " moves a short pass to " & attacker & ", worked on by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " fires a short pass over to " & attacker & ", nearly taken by " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " passes a short ball to " & attacker & "--met immediately by " & defender & "..."
                        Case 5
                            pbp.Text = assistor & " passes it upfield to " & attacker & ", working around " & defender & "..."
                    End Select
                ElseIf vpossession = True And zone = 4 Or vpossession = False And zone = 5 Then
                    ' Marked receiver near midfield on the own side, zone 4 for visitors or 5 for
                    ' home.
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " passes it near midfield to " & attacker & ", pushed by " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " moves it to " & attacker & ", nearly intercepted by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " passes it up to midfield and " & attacker & ", " & defender & " giving chase..."
                        Case 4
                            pbp.Text = assistor & " sends it up to " & attacker & " near midfield, " & defender & " closing the gap..."
                        Case 5
                            pbp.Text = assistor & " looks near midfield and finds " & attacker & ", who has a step on " & defender & "..."
                    End Select
                ElseIf vpossession = True And zone = 5 Or vpossession = False And zone = 4 Then
                    ' Marked receiver across midfield in teamb's end, zone 5 for visitors or 4 for
                    ' home.
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " passes it into the " & teamb & " end for " & attacker & ", closely marked by " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " sends a short pass to " & attacker & " across midfield... " & defender & " giving chase..."
                        Case 3
                            pbp.Text = assistor & " avoids a challenge from " & defender & ", then passes across midfield to " & attacker & "..."
                        Case 4
                            pbp.Text = assistor & " passes across midfield to " & attacker & "... " & defender & " defending..."
                        Case 5
                            pbp.Text = assistor & " dumps it to " & attacker & ", who takes a hard bump from " & defender & " in the attacking zone..."
                    End Select
                ElseIf vpossession = True And zone = 6 Or vpossession = False And zone = 3 Then
                    ' Marked receiver at the edge of striking range, zone 6 for visitors or 3 for
                    ' home.
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " passes it upfield to " & attacker & ", working against " & defender & " in striking range..."
                        Case 2
                            pbp.Text = assistor & " bends a short pass around " & defender & "... " & attacker & " collects on the attack..."
                        Case 3
                            pbp.Text = assistor & " sends one past " & defender & ", over to " & attacker & " at the edge of striking range..."
                        Case 4
                            pbp.Text = assistor & " connects with " & attacker & ", " & defender & " trying to stop the rush..."
                        Case 5
                            pbp.Text = assistor & " fires a short pass to " & attacker & " on the attack... " & defender & " challenging..."
                    End Select
                ElseIf vpossession = True And zone = 7 Or vpossession = False And zone = 2 Then
                    ' Marked receiver deep in striking range, zone 7 for visitors or 2 for home.
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " quickly passes to " & attacker & ", working deep in striking range against " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " passes to " & attacker & " in a prime scoring area against " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " holds, then passes onside to " & attacker & ", who can pass or shoot against " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " passes to " & attacker & "... he has room against " & defender & " to pass or shoot..."
                        Case 5
                            pbp.Text = assistor & " sends an onside ball to " & attacker & ", marked by " & defender & ", but well within shooting range..."
                    End Select
                ElseIf vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                    ' Pass into the box, zone 8 for visitors or 1 for home, with the receiver
                    ' getting past or shoved by the defender.
                    Select Case ResultPASS
                        Case 1
                            pbp.Text = assistor & " fires a pass through " & defender & ", onsides to " & attacker & ", who races in alone!..."
                        Case 2
                            pbp.Text = assistor & " passes to " & attacker & ", who gets around " & defender & " and heads to the box!..."
                        Case 3
                            pbp.Text = assistor & " looks off " & defender & " and passes to " & attacker & "... Onsides at the box..."
                        Case 4
                            pbp.Text = assistor & " holds, looks, freezes " & defender & ", and passes to " & attacker & " in DEEP!..."
                        Case 5
                            pbp.Text = assistor & " passes onsides to " & attacker & ", who takes a shove from " & defender & ", but heads to the box!..."
                    End Select
                End If
            End If

            ' Repaints so the contested-advance line shows before the next action starts.
            pbp.Refresh()
            ' The ball stays with the same side. As in the unmarked advance, neither balltohom nor
            ' balltovis is called.
            FACrollaction = True
            clockrun = True
            ' Unlike the unmarked advance, starter is cleared here.
            starter = ""
            ' The receiver, or the dribbler when assistor equals attacker, carries into the next
            ' action as its passer.
            assistor1 = attacker
        End If
    End Sub
End Class
