Imports System.Media


Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Narrates one long pass by the team in possession and settles the result. The ball goes out
    ''' over the goal line, out over the touch line, to a defender, or to the attacker. Possession,
    ''' clock and restart flags are updated to match.
    ''' </summary>
    Sub PASS2action()
        ' Both u and v are assigned on each path of the If below before any text is built, so
        ' neither is read unset. u appears only in a few in-play lines, where it names the passing
        ' side's own end.
        Dim u As String
        ' In the out-of-play lines, v is the side named with the goal kick or throw-in. In
        ' turnover lines it is the team the defender collects for. In the other in-play lines it
        ' names the opponent's end or zone.
        Dim v As String

        ' After a free kick, the attacker and defender already set are kept. Otherwise
        ' nameattackerdefender picks them fresh for this pass.
        If comingofffreekick = True Then

        Else
            ' Every branch below compares defender and attacker with a single space. So whatever
            ' this call leaves in them, or a preceding free kick left there, decides which of the
            ' result groups runs.
            nameattackerdefender()

        End If

        ' Cleared on every call, so only the pass straight after a free kick skips picking new
        ' players.
        comingofffreekick = False

        'Identify the team names

        If vpossession = True Then
            ' u is the team passing and v is the opponent. Both are fixed before any possession
            ' change below, so v always names the side that gets the goal kick, throw-in or
            ' turnover.
            u = vraw(0)
            ' Only element 0 of vraw and hraw is read, and only as a team name in the text. For
            ' example, when a visitor pass goes out, hraw(0) is the team named with the restart.
            v = hraw(0)
        Else
            u = hraw(0)
            ' With the home side passing, the roles swap: a home pass that goes out names vraw(0)
            ' as the team with the restart.
            v = vraw(0)
        End If

        ' Picks one of five commentary lines. Every Select Case below has only Case 1 to 5, so any
        ' other value leaves pbp.Text showing the previous text.
        Dim goalpass As Integer = Dice.Next(1, 6)
        ' A receiver named by the previous action in assistor1 becomes this pass's passer. An
        ' empty assistor1 keeps assistor as it is.
        If assistor1 <> "" Then
            ' For example, after a pass to an unmarked attacker X, assistor1 holds X, so X is the
            ' passer now. If the attacker set above is X again, assistor equals attacker and the
            ' run-with-the-ball lines are used. Out-of-play results clear both assistor and
            ' assistor1, so after one of them this line leaves assistor empty unless it was set
            ' again before this call.
            assistor = assistor1
        End If

        '''''''''pass action up the field

        If vpossession = True Then

            ' Visitors attack toward zone 8 and the home side toward zone 1. A long pass moves the
            ' ball two zones.
            zone = zone + 2

            ' A half zone is rounded back toward the passer, e.g. 4.5 + 2 = 6.5, which becomes 6.
            ' A value past 8.5 is not in the list and stays as it is, so the goal-line test below
            ' catches it.
            If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 7.5 Or zone = 8.5 Then

                ' Examples: zone 6 becomes 8 and stays in play, and 6.5 becomes 8.5, then 8, also
                ' in play. Zone 7 becomes 9 and 7.5 becomes 9.5; both are past 8 and so go over
                ' the goal line. Exact equality is used, so only these seven half values are
                ' rounded.
                zone = zone - 0.5
            End If
        Else

            ' Home side passes downfield, so the zone drops by two.
            zone = zone - 2

            ' Same rounding for the home side, again back toward the passer, e.g. 3.5 - 2 = 1.5,
            ' which becomes 2.
            If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 1.5 Or zone = 0.5 Then

                ' Examples: zone 3 becomes 1 and stays in play. Zone 2.5 becomes 0.5 and is
                ' rounded up to 1, still in play. Zone 2 becomes 0 and 1.5 becomes -0.5; both are
                ' below 1 and so go over the goal line.
                zone = zone + 0.5

            End If

        End If

        ' Runs before the out-of-play test, so the graphic gets the new zone even when it is past
        ' 8 or below 1.
        changezonegraphic()

        'over the goal line
        If zone > 8 Or zone < 1 Then

            ' Over the goal line: the ball is dead, so both shoot controls are hidden before the
            ' restart.
            shooth.Visible = False
            shootv.Visible = False
            ' A single space means no player. An empty string would count as a named player in
            ' these tests.
            If defender = " " And attacker = " " Then ' no mark no attacker

                ' Each goal-line and touch-line result in this method whistles. The three in-play
                ' groups (unmarked attacker, turnover and contested ball) never call
                ' soundshortwhistle.
                soundshortwhistle()
                ' One roll serves the whole call, so the same goalpass value picks the line in
                ' whichever branch is reached. The branches exclude each other, so only one Select
                ' Case runs per call.
                Select Case goalpass
                    Case 1
                        ' The passer is named first. v is the opponent of the passing side and
                        ' takes the goal kick.
                        pbp.Text = assistor & " sends a strong pass to nobody in particular.  It's over the goal line. " & v & " ball."
                    Case 2
                        pbp.Text = assistor & " sends a curling pass well wide of the mark... It rolls over the goal line. " & v & " ball."
                    Case 3
                        pbp.Text = assistor & " fires a bad pass... nobody will get to it. It's over the goal line for a  " & v & " goal kick."
                    Case 4
                        pbp.Text = assistor & " passes harder than expected... It's over everyone, and a goal kick for  " & v & "."
                    Case 5
                        pbp.Text = assistor & " sends a bad pass that rolls through the attacking zone and out of play. " & v & " gets the goal kick."
                End Select
                ' Refresh makes pbp repaint at once instead of waiting for the message loop. The
                ' new text is therefore drawn before the possession change and the pause that
                ' follow.
                pbp.Refresh()
                ' Possession flips to the other side only after the text is shown. balltohom is
                ' called when the visitors had the ball, and balltovis when the home side had it.
                If vpossession = True Then
                    ' vpossession is not read again after this flip within the call, so the change
                    ' cannot steer the code into another branch.
                    balltohom()
                Else
                    balltovis()
                End If
                ' The goal kick is flagged as the next restart, and FACrollaction is switched off
                ' for it.
                clockrun = True
                ' clockrun is set True on every path through this method, the stoppages included.
                FACrollaction = False

                ' This method only ever sets goalkickaction and never clears it. The touch-line
                ' result sets throwin instead and leaves goalkickaction as it was.
                goalkickaction = True

                ' Only out-of-play results pause with Delay and call enablesubs. Passes that stay
                ' in play go straight on.
                Delay(speeed * 2)

                enablesubs()
                ' Passer names are cleared so nobody carries over into the goal kick through
                ' assistor1.
                assistor = ""
                assistor1 = ""
                ' starter is cleared on every path except a pass to an unmarked attacker, which
                ' leaves it as it was for the next action.
                starter = ""
            ElseIf defender = " " And attacker <> " " Then

                ' When the passer is also the chosen attacker, the text reads as the passer
                ' running with the ball, not as a pass.
                If assistor = attacker Then
                    shooth.Visible = False
                    shootv.Visible = False
                    soundshortwhistle()

                    Select Case goalpass
                        Case 1
                            ' All five lines have the passer lose the ball. Cases 1, 4 and 5 also
                            ' name v, while cases 2 and 3 name no team.
                            pbp.Text = assistor & " bursts to the box, but loses the ball!  It's over the goal line for a " & v & " goal kick..."
                        Case 2
                            pbp.Text = assistor & " makes a nice move, cutting to the box, but the ball comes free! Out of bounds for a goal kick! Chance wasted!"
                        Case 3
                            ' assistor is named twice here, once as the runner and once as the
                            ' player the ball is tackled off.
                            pbp.Text = assistor & " makes a nice move, then another! Oh! the ball is tackled free, off " & assistor & " for the goal kick..."
                        Case 4
                            pbp.Text = assistor & " tries to do too much!  The ball rolls free and across the end line for a " & v & " goal kick..."
                        Case 5
                            pbp.Text = assistor & " races in, but it's too much! Over the goal line for a " & v & " goal kick..."
                    End Select
                Else
                    shooth.Visible = False
                    shootv.Visible = False
                    soundshortwhistle()

                    Select Case goalpass
                        Case 1
                            ' In this group only case 1 names v. The other four mention the goal
                            ' kick without a team.
                            pbp.Text = assistor & " passes for " & attacker & ", but it's too far!  Goal kick for " & v & "..."
                        Case 2
                            pbp.Text = assistor & " sharply passes for " & attacker & ", who CAN'T run it down! Over the line for a goal kick..."
                        Case 3
                            pbp.Text = assistor & " fires for " & attacker & ", who lets it go--the flag would've gone up.  It's out for a goal kick..."
                        Case 4
                            pbp.Text = assistor & " passes to " & attacker & "--NO! It's behind the attacker, and out of bounds for the goal kick..."
                        Case 5
                            pbp.Text = assistor & " decides to pass it for " & attacker & ", but the ball is long, and rolls out of play for the goal kick..."
                    End Select


                End If


                ' The same goal-kick restart as the no-attacker case: flip possession, flag the
                ' goal kick, pause and clear names.
                pbp.Refresh()
                ' vpossession still holds the value that chose u and v, so this flip gives the
                ' ball to the side the text named.
                If vpossession = True Then
                    balltohom()
                Else
                    balltovis()
                End If
                clockrun = True
                FACrollaction = False

                goalkickaction = True

                Delay(speeed * 2)

                enablesubs()
                assistor = ""
                assistor1 = ""
                starter = ""

            ElseIf defender <> " " And attacker = " " Then ' no attacker
                ' A defender with no attacker is narrated exactly like the empty case; the
                ' defender's name is not used.
                shooth.Visible = False
                shootv.Visible = False
                soundshortwhistle()

                Select Case goalpass
                    Case 1
                        ' These five strings repeat the no-player group word for word. Editing
                        ' only one set makes the two results read differently.
                        pbp.Text = assistor & " sends a strong pass to nobody in particular.  It's over the goal line. " & v & " ball."
                    Case 2
                        pbp.Text = assistor & " sends a curling pass well wide of the mark... It rolls over the goal line. " & v & " ball."
                    Case 3
                        pbp.Text = assistor & " fires a bad pass... nobody will get to it. It's over the goal line for a  " & v & " goal kick."
                    Case 4
                        pbp.Text = assistor & " passes harder than expected... It's over everyone, and a goal kick for  " & v & "."
                    Case 5
                        pbp.Text = assistor & " sends a bad pass that rolls through the attacking zone and out of play. " & v & " gets the goal kick."
                End Select

                pbp.Refresh()
                If vpossession = True Then
                    balltohom()
                Else
                    balltovis()
                End If

                clockrun = True
                FACrollaction = False

                goalkickaction = True

                Delay(speeed * 2)

                enablesubs()
                ' The same three names are cleared as in the other goal-line cases, only in
                ' another order. None of them is read again before the method ends, so the order
                ' has no effect.
                assistor1 = ""
                starter = ""
                assistor = ""

            Else
                ' Both players are named, so the text can mention the defender. The restart steps
                ' after it are the same as the other goal-line cases.
                shooth.Visible = False
                shootv.Visible = False
                ' The passer carries the ball himself and loses it over the end line.
                If assistor = attacker Then

                    soundshortwhistle()

                    Select Case goalpass
                        Case 1
                            ' All five lines name the defender who took part in the play. Only
                            ' case 4 in this group also names v.
                            pbp.Text = assistor & " bursts to the box, gets tangled with " & defender & " and loses the ball!  It's over the line for a goal kick..."
                        Case 2
                            pbp.Text = assistor & " makes a nice move, fights with " & defender & ", and the ball comes free! Out of bounds for a goal kick! Chance wasted!"

                        Case 3
                            pbp.Text = assistor & " makes a nice move, gets around " & defender & ", but the ball is tackled free, off " & assistor & " and out for the goal kick!"
                        Case 4
                            pbp.Text = assistor & " races in, challenged by " & defender & ", and the ball rolls free and across the end line for a " & v & " goal kick!..."

                        Case 5
                            pbp.Text = assistor & " races in, and is brought down in the box by " & defender & "! NO CALL! It's over the line for a goal kick! Oh my!"
                    End Select

                Else
                    soundshortwhistle()

                    Select Case goalpass
                        Case 1
                            ' All five lines name passer, attacker and defender, and none of them
                            ' names v.
                            pbp.Text = assistor & ", pushed by " & defender & ", passes long for " & attacker & ", but it's too far! Out for the goal kick!..."
                        Case 2
                            pbp.Text = assistor & " passes downfield for " & attacker & ", who's tangled with " & defender & " and can't get there! It'll be a goal kick..."
                        Case 3
                            pbp.Text = assistor & " fires hard past " & defender & " for " & attacker & ", who lets it go--the flag would've gone up.  It's out for a goal kick..."
                        Case 4
                            pbp.Text = assistor & " passes downfield to " & attacker & ", guarded by " & defender & ", but the pass is long and out of bounds for the goal kick..."
                        Case 5
                            pbp.Text = assistor & " passes long upfield for " & attacker & ", but it's too long, and " & defender & " watches it roll out of play for the goal kick..."
                    End Select

                End If

                pbp.Refresh()
                If vpossession = True Then
                    balltohom()
                Else
                    balltovis()
                End If


                clockrun = True
                FACrollaction = False

                goalkickaction = True

                Delay(speeed * 2)

                enablesubs()
                assistor1 = ""
                starter = ""
                assistor = ""

            End If

        Else
            ' Still in the field, but nobody is near the ball: narrated as going over the touch
            ' line, with v given the throw-in.
            If defender = " " And attacker = " " Then ' out of bounds over the touch line no contact


                ' Every line in this touch-line group ends with v and "ball". The goal-line groups
                ' differ: several of their lines name no team.
                soundshortwhistle()

                Select Case goalpass
                    Case 1
                        pbp.Text = assistor & " sends a long cross pass to nobody in particular.  It's over the touch line. " & v & " ball."
                    Case 2
                        pbp.Text = assistor & " sends a long curling pass away from everyone and over the touch line. " & v & " ball."
                    Case 3
                        pbp.Text = assistor & " fires a long pass over everyone and across the touch line. " & v & " ball."
                    Case 4
                        pbp.Text = assistor & " sends a bad pass far over the touch line and out of play. " & v & " ball."
                    Case 5
                        pbp.Text = assistor & " sends a bad pass downfield over the touch line and out of play. " & v & " ball."
                End Select

                ' Refresh draws the text before the names are cleared and possession flips, so the
                ' passer's name is already on screen when assistor is emptied.
                pbp.Refresh()
                ' Names are cleared before possession changes, so the throw-in starts with no
                ' carried-over passer or starter.
                starter = ""
                assistor = ""
                assistor1 = ""

                ' The throw-in goes to the other side, the same way as a goal kick.
                If vpossession = True Then
                    balltohom()
                Else
                    balltovis()
                End If
                ' The goal-line results hide both shoot controls before any text. This path hides
                ' them only after the possession change.
                shootv.Visible = False
                shooth.Visible = False

                ' This branch sets only throwin. goalkickaction and FACrollaction are left as they
                ' were.
                throwin = True

                ' The pause comes after throwin is set and before enablesubs and clockrun. During
                ' it the throw-in flag is already up, while this path has not yet set clockrun.
                Delay(speeed * 2)
                enablesubs()
                ' This path sets clockrun after the pause, whereas the goal-line results set it
                ' before theirs.
                clockrun = True

            ElseIf defender = " " And attacker <> " " Then ' no defender

                ' The passer is also the attacker, so the text reads as a solo run into the zone
                ' the ball reached.
                If assistor = attacker Then


                    ' The zone tests mirror each other: visitor zone z pairs with home zone 9 - z,
                    ' e.g. visitors in 5 and home in 4 are both just past midfield. The first pair
                    ' is still in the passer's own end. Only visitor zones 3 to 8 and home zones 1
                    ' to 6 get text here.
                    If (vpossession = True And zone = 3) Or (vpossession = False And zone = 6) Then
                        ' Examples: a visitor ball starting in any whole or half zone from 1 to 8
                        ' lands in zone 3 or higher after the move. A home ball from the same
                        ' range lands in zone 6 or lower. So for such starts, these six pairs
                        ' cover every zone the ball can occupy while still on the field.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " bursts upfield, completely unmarked..."
                            Case 2
                                pbp.Text = assistor & " makes a move and is in a full sprint with plenty of space..."
                            Case 3
                                pbp.Text = assistor & " has a BIG opening, and rushes upfield all alone..."
                            Case 4
                                ' u is the passing side, so "the u end" is the passer's own half,
                                ' which matches this first zone pair.
                                pbp.Text = assistor & " races it up, gaining ground all alone in the " & u & " end..."
                            Case 5
                                pbp.Text = assistor & " shows a burst of speed, there's no defender..."
                        End Select
                    ElseIf (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                        ' Visitor 4 and home 5 are the last zone before midfield as seen from the
                        ' passer, so every line here places the run "near midfield".
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " flies up the field! Unmarked near midfield..."
                            Case 2
                                pbp.Text = assistor & " dribbles through traffic and breaks out near midfield!..."
                            Case 3
                                pbp.Text = assistor & " picks up the pace, flying past defenders, racing alone near midfield..."
                            Case 4
                                pbp.Text = assistor & " moves the ball deep through the zone, near midfield, no defender in the area..."
                            Case 5
                                pbp.Text = assistor & ", racing through the defensive end, has it near midfield..."
                        End Select

                    ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                        ' Visitor 5 and home 4 are just across midfield into the opponent's half.
                        ' That is why case 4 places the runner in v's end.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " takes off unmarked, gaining big yards! Into the attacking end..."
                            Case 2
                                pbp.Text = assistor & " races up alone, to midfield... now across midfield..."
                            Case 3
                                pbp.Text = assistor & " has field to spare!  Near midfield... Across midfield, no defender..."
                            Case 4
                                pbp.Text = assistor & " cuts to the outside at midfield... back to the middle in the " & v & "end..."
                            Case 5
                                pbp.Text = assistor & " fights through a defender and races unmarked across midfield..."
                        End Select

                    ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                        ' Visitor 6 and home 3 are treated as the edge of striking range. Case 4
                        ' names v because the ball is now in the opponent's zone.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " is across midfield alone... still coming!... to the edge of striking range..."
                            Case 2
                                pbp.Text = assistor & " crosses midfield... Still alone!... Into striking range!..."
                            Case 3
                                pbp.Text = assistor & " crosses the center line and turns on the jets!... To the edge of striking range, with space..."
                            Case 4
                                pbp.Text = assistor & " enters the " & v & " zone... still coming!... Near striking range with no defender..."
                            Case 5
                                pbp.Text = assistor & " crosses midfield... sheds the defense and breaks into striking range!..."
                        End Select
                    ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                        ' Visitor 7 and home 2 are narrated as shooting range. None of these lines
                        ' names a team.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " cuts through space, deep into shooting range with no defenders nearby..."
                            Case 2
                                pbp.Text = assistor & " accelerates hard, racing deep into the end with shooting space..."
                            Case 3
                                pbp.Text = assistor & " cuts into the open and runs hard straight downfield!... Room to line up a shot..."
                            Case 4
                                pbp.Text = assistor & " fakes the pass and bursts downfield... into the middle, unmarked and in range--watch out!..."
                            Case 5
                                pbp.Text = assistor & " holds then flies past two defenders! Into shooting range alone, looking for a shot..."
                        End Select
                    ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                        ' Visitor 8 and home 1 are the zone next to the opponent's goal line, so
                        ' every line takes the runner to the box.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " makes a magical move!  Cutting through the defense!  Into the box all alone!..."
                            Case 2
                                ' assistor is named twice, as the mover and again as the player
                                ' reaching the box.
                                pbp.Text = assistor & " makes a nice move!... The defense seems confused, " & assistor & " all the way to the box!..."
                            Case 3
                                pbp.Text = assistor & " fakes left, cuts right... still moving alone!... To the edge of the box!..."
                            Case 4
                                pbp.Text = assistor & " holds, sees an opening... speeding up the middle!... Oh! Straight to the box!..."
                            Case 5
                                pbp.Text = assistor & " splits the defense, racing in alone!... Still moving!... To the box! Could it be?!?..."
                        End Select

                    End If

                Else
                    ' A pass to an unmarked attacker, using the same mirrored zone tests as the
                    ' run above.
                    If (vpossession = True And zone = 3) Or (vpossession = False And zone = 6) Then
                        ' A pass to an unmarked attacker, using the same mirrored zone pairs as
                        ' the solo run. Each line names passer and attacker, and none names a
                        ' defender.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " passes it nicely up to " & attacker & ", who is unmarked in the defensive end..."
                            Case 2
                                pbp.Text = assistor & " passes upfield to " & attacker & ", who has room to move..."

                            Case 3
                                pbp.Text = assistor & " fires a nice pass over to " & attacker & ", who has room to plan a breakout..."
                            Case 4
                                ' "the u end" again means the passing side's own half, which fits
                                ' this first zone pair.
                                pbp.Text = assistor & " passes a good ball to " & attacker & ", unchallenged in the " & u & " end..."
                            Case 5
                                pbp.Text = assistor & " passes it smoothly upfield to " & attacker & ", who has room to move..."
                        End Select
                    ElseIf (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                        ' Second pair, near midfield on the passer's side. The ball stays with the
                        ' passing team whatever line is picked.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " passes it up near midfield to " & attacker & ", who is clearly unmarked..."
                            Case 2
                                pbp.Text = assistor & " moves it nicely to " & attacker & ", who has room near midfield..."

                            Case 3
                                pbp.Text = assistor & " passes it strongly to midfield and " & attacker & ", who has no defender on him..."
                            Case 4
                                pbp.Text = assistor & " sends it flying up to " & attacker & " near midfield, unchallenged..."
                            Case 5
                                pbp.Text = assistor & " looks long near midfield and finds " & attacker & " with room to move..."
                        End Select
                    ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                        ' Just across midfield. Case 5 names v because the attacker is now in the
                        ' opponent's zone.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " clears the zone, passing nicely into the attacking end for " & attacker & ", who is unmarked..."
                            Case 2
                                pbp.Text = assistor & " sends a great pass to " & attacker & " across midfield... room to move..."

                            Case 3
                                pbp.Text = assistor & " holds, then rockets a pass across midfield to " & attacker & ", who has room to operate..."
                            Case 4
                                pbp.Text = assistor & " passes long, across midfield to " & attacker & ", who is unchallenged..."
                            Case 5
                                pbp.Text = assistor & " drives it downfield to " & attacker & " in the " & v & " zone, unmarked..."
                        End Select
                    ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                        ' Visitor 6 and home 3 again, which the lines call striking range.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " passes it deep into the attacking end to " & attacker & ", unmarked and in striking range..."
                            Case 2
                                pbp.Text = assistor & " bends a nice long pass over midfield to " & attacker & ", who has space on the attack..."

                            Case 3
                                pbp.Text = assistor & " sends one deep to " & attacker & ", who has room to strike..."
                            Case 4
                                pbp.Text = assistor & " passes nicely, well downfield to " & attacker & ", unchallenged in a dangerous spot..."
                            Case 5
                                pbp.Text = assistor & " fires a long pass deep to " & attacker & " alone on the attack..."
                        End Select
                    ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                        ' Visitor 7 and home 2. Several lines stress the pass being onside, but no
                        ' offside check is made here; the result is already fixed by the branch.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " rips a pass up to " & attacker & ", who is unmarked deep in striking range..."
                            Case 2
                                pbp.Text = assistor & " passes deep to " & attacker & ", alone in a prime scoring area..."
                            Case 3
                                pbp.Text = assistor & " holds, then passes long, but onside to " & attacker & ", who has room to pass or shoot..."
                            Case 4
                                pbp.Text = assistor & " passes deep to a wide open " & attacker & ", who can pass or shoot it..."
                            Case 5
                                pbp.Text = assistor & " sends an onside ball deep to " & attacker & ", unmarked and well within shooting range..."
                        End Select

                    ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                        ' Last zone before the opponent's goal line. Each line has the attacker
                        ' reach or near the box, which is where the next action starts.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " fires a PERFECT long pass onsides to " & attacker & ", who races into the box alone!..."
                            Case 2
                                pbp.Text = assistor & " sends a PERFECT ball deep to " & attacker & ", onsides and alone to the box!..."

                            Case 3
                                pbp.Text = assistor & " makes a nice move and passes downfield beautifully to " & attacker & "... Onsides at the edge of the box..."
                            Case 4
                                pbp.Text = assistor & " holds, looks, and passes deep to a wide open " & attacker & "! Racing in alone!..."
                            Case 5
                                pbp.Text = assistor & " sends one long!  It's onsides to " & attacker & ", unmarked and looking for an angle!..."
                        End Select

                    End If


                End If


                ' The ball stays in play with the same team, so possession is not changed here.
                pbp.Refresh()

                ' FACrollaction is switched on for the next action in open play.
                FACrollaction = True
                clockrun = True
                ' The attacker becomes the next passer through assistor1 at the top of the next
                ' call.
                assistor1 = attacker

            ElseIf defender <> " " And attacker = " " Then ' no attacker but defender

                ' A defender alone near the ball means a turnover. The text again depends on how
                ' far the ball travelled from the passer's end.
                If (vpossession = True And zone = 3) Or (vpossession = False And zone = 6) Then
                    ' The lines are told from the side that wins the ball. Visitor zone 3 is deep
                    ' in the visitors' own end, so the home defender who takes it there is near
                    ' striking range toward zone 1.
                    Select Case goalpass
                        Case 1
                            pbp.Text = assistor & " makes a bad pass that won't clear the defensive end! " & defender & " has it at the edge of striking range..."
                        Case 2
                            pbp.Text = assistor & " turns the ball over downfield to " & defender & "! The counterattack begins at the edge of striking range..."
                        Case 3
                            pbp.Text = assistor & " chunks a poor pass downfield, and " & defender & " collects it at the edge of striking range..."
                        Case 4
                            ' This is the only line in the method that does not begin with the
                            ' passer's name.
                            pbp.Text = "Oh! " & assistor & " passed it downfield right to the defending " & defender & ", who might be in range..."
                        Case 5
                            ' u names the passing side, so the text stresses that the turnover
                            ' happens in the passer's own end.
                            pbp.Text = assistor & " tries to clear, but turns it over still in the " & u & " end! " & defender & " has it, and may be in range..."
                    End Select
                ElseIf (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                    ' Visitor 4 and home 5 are near midfield, and the defender collects the ball
                    ' there. Only cases 1 to 3 name v.
                    Select Case goalpass
                        Case 1
                            ' v is named as the defender's team, and possession does flip to v
                            ' just after this text.
                            pbp.Text = assistor & " sends one downfield... Collected by " & defender & " for " & v & " in the attacking zone..."
                        Case 2
                            pbp.Text = assistor & " just kicks one up near midfield... Taken by " & defender & " for " & v & "..."
                        Case 3
                            pbp.Text = assistor & " blasts the ball up near midfield, chested down by " & defender & " for " & v & "..."
                        Case 4
                            pbp.Text = assistor & " misses his man on the long pass... " & defender & " takes over at midfield..."
                        Case 5
                            pbp.Text = assistor & " runs into trouble and boots it back to " & defender & " at midfield..."
                    End Select
                ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                    ' Just past midfield: the ball has left the u end, which is what cases 1 and 2
                    ' say.
                    Select Case goalpass
                        Case 1
                            pbp.Text = assistor & " clears the ball out of the " & u & " end, " & defender & " retrieves it for " & v & "..."
                        Case 2
                            pbp.Text = assistor & " sends the ball out of the " & u & " end, " & defender & " collecting it for " & v & "..."
                        Case 3
                            pbp.Text = assistor & " blasts the ball over the midfield stripe, chested down by " & defender & " for " & v & "..."
                        Case 4
                            pbp.Text = assistor & " clears the ball over midfield... " & defender & " runs it down for " & v & "..."
                        Case 5
                            pbp.Text = assistor & " runs into some tough defense and clears past midfield... " & defender & " picks it up for " & v & "..."
                    End Select
                ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                    ' The ball is deep in the opponent's half, which is the defender's own end;
                    ' cases 2 and 3 call it the v end.
                    Select Case goalpass
                        Case 1
                            pbp.Text = assistor & " blasts it deep into the attacking end... " & defender & " runs it down for " & v & "..."

                        Case 2
                            pbp.Text = assistor & " clears it deep into the " & v & " end... " & defender & " collects for the defense..."

                        Case 3
                            pbp.Text = assistor & " kicks it deep into the " & v & " end... " & defender & " takes it for the defense..."
                        Case 4
                            pbp.Text = assistor & " is in trouble, and boots it deep downfield... " & defender & " runs it down for " & v & "..."
                        Case 5
                            pbp.Text = assistor & " gives up possession, kicking it deep downfield... " & defender & " chests it down..."
                    End Select
                ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                    ' Visitor 7 and home 2 are close to the defender's own goal, so the lines
                    ' speak of the defender taking it "for the defense".
                    Select Case goalpass
                        Case 1
                            pbp.Text = assistor & " boots it too far downfield... " & defender & " takes it for the defense..."
                        Case 2
                            pbp.Text = assistor & " passes too far downfield, where it's taken away by " & defender & "..."

                        Case 3
                            pbp.Text = assistor & " holds, then sends it well downfield... picked off by " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " passes too far and loses possession to " & defender & "! They'll go the other way..."
                        Case 5
                            pbp.Text = assistor & " kicks it too deep downfield... " & defender & " collects the ball in the defensive end..."
                    End Select
                ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                    ' Last zone: the ball is intercepted at or in the box, right in front of the
                    ' defender's goal.
                    Select Case goalpass
                        Case 1
                            pbp.Text = assistor & " fires in deep... INTERCEPTED by " & defender & " at the edge of the box!..."
                        Case 2
                            pbp.Text = assistor & " holds then passes into the box! " & defender & " takes it away!..."

                        Case 3
                            pbp.Text = assistor & " makes a nice move, firing a long pass into the box! Intercepted by " & defender & "!..."
                        Case 4
                            pbp.Text = assistor & " sends a long pass to the box... too much! " & defender & " takes it for the defense..."
                        Case 5
                            pbp.Text = assistor & " fires downfield, but it's ONE pass too many! " & defender & " comes away with it in the box!..."
                    End Select

                End If
                ''''possession change to the defense

                If vpossession = True Then
                    ' Possession goes to the defending team. The zone is kept, so play continues
                    ' from where the ball landed.
                    balltohom()
                Else
                    ' After the flip, u and v no longer match who has the ball. Neither is read
                    ' again in this call.
                    balltovis()
                End If

                ' The ball stays in play after the turnover, so the clock keeps running and
                ' FACrollaction is on.
                clockrun = True
                ' The goal-line results set FACrollaction False, while every in-play result, this
                ' turnover included, sets it True.
                FACrollaction = True
                ' The defender who won the ball becomes the next passer. Starter is cleared
                ' because the new team's move begins here.
                assistor1 = defender
                starter = ""
            Else

                ' A contested ball that the passing team keeps, either by the passer running or by
                ' a pass to the attacker under pressure.
                If assistor = attacker Then

                    ' The zone tests mirror the unmarked case, with the defender named in every
                    ' line.
                    If (vpossession = True And zone = 3) Or (vpossession = False And zone = 6) Then
                        ' The passer runs the ball while the defender challenges. Every line names
                        ' the defender, yet the passing team keeps the ball.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " bursts upfield, " & defender & " trying to slow the rush..."

                            Case 2
                                pbp.Text = assistor & " makes a move on " & defender & " and is on a full sprint upfield..."
                            Case 3
                                pbp.Text = assistor & " avoids a tackle from " & defender & ", and rushes quickly upfield..."

                            Case 4
                                ' "the u end" is the passer's own half, matching visitor 3 and
                                ' home 6.
                                pbp.Text = assistor & " races it up, speeding past " & defender & " in the " & u & " end..."
                            Case 5
                                pbp.Text = assistor & " shows a burst of speed upfield, " & defender & " giving chase..."
                        End Select
                    ElseIf (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                        ' Near midfield on the passer's side, with the defender chasing or
                        ' challenging.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " flies up the field! " & defender & " chasing near midfield..."
                            Case 2
                                pbp.Text = assistor & " dribbles through " & defender & ", racing out near midfield!..."

                            Case 3
                                pbp.Text = assistor & " picks up the pace, flying past " & defender & ", racing near midfield..."
                            Case 4
                                pbp.Text = assistor & " moves the ball deep through the zone, " & defender & " challenging near midfield..."
                            Case 5
                                pbp.Text = assistor & ", racing through the defensive end, has it near midfield, " & defender & " close nearby..."
                        End Select

                    ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                        ' Just across midfield. Case 4 names v as the end the runner has reached.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " takes off against " & defender & ", gaining big yards! Into the attacking end..."

                            Case 2
                                pbp.Text = assistor & " races up, fighting past " & defender & ", to midfield... now across midfield..."
                            Case 3
                                pbp.Text = assistor & " jostles with " & defender & " but keeps moving!...  Near midfield... Across midfield..."

                            Case 4
                                pbp.Text = assistor & " cuts to the outside against " & defender & " at midfield... back to the middle in the " & v & "end..."
                            Case 5
                                pbp.Text = assistor & " fights through " & defender & " and races across midfield..."
                        End Select

                    ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                        ' Edge of striking range. Case 4 names v's zone, the opponent's half.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " is across midfield against " & defender & "... still coming!... to the edge of striking range..."

                            Case 2
                                pbp.Text = assistor & " crosses midfield... " & defender & " trying to slow the charge... Into striking range!..."
                            Case 3
                                pbp.Text = assistor & " crosses the center line and turns on the jets!... To the edge of striking range against " & defender & "..."
                            Case 4
                                pbp.Text = assistor & " enters the " & v & " zone... still coming!... puts a move on " & defender & "... near striking range!..."
                            Case 5
                                pbp.Text = assistor & " crosses midfield... sheds " & defender & " and breaks into striking range!..."
                        End Select
                    ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                        ' Shooting range. The defender is beaten or fought off in each line, and
                        ' possession does not change.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " cuts through " & defender & ", deep into shooting range..."
                            Case 2
                                pbp.Text = assistor & " accelerates hard, fighting off " & defender & ", racing deep into the attacking end..."
                            Case 3
                                pbp.Text = assistor & " cuts hard against " & defender & " and runs straight downfield!... Room to line up a shot..."
                            Case 4
                                pbp.Text = assistor & " fakes the pass and bursts downfield... into the middle versus " & defender & " and in range--watch out!..."
                            Case 5
                                pbp.Text = assistor & " holds then flies past " & defender & " Into shooting range, looking for that shot..."
                        End Select
                    ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                        ' The box. Case 2 names assistor twice, as mover and as the player
                        ' reaching the box.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " makes a gorgeous move!...  racing past " & defender & "!...  Into the box!..."
                            Case 2
                                pbp.Text = assistor & " makes a nice move!... " & assistor & " all the way to the box against " & defender & "!..."

                            Case 3
                                pbp.Text = assistor & " fakes left, cuts right... still marked by " & defender & "!... To the edge of the box!..."
                            Case 4
                                pbp.Text = assistor & " holds, sees an opening against " & defender & "... speeds up the middle!... Straight to the box!..."
                            Case 5
                                pbp.Text = assistor & " splits the defense, then fights off " & defender & "!... Still moving!... To the box!..."
                        End Select

                    End If

                Else
                    ' A pass to the attacker while the defender challenges. It stays with the
                    ' passing team in every zone.
                    If (vpossession = True And zone = 3) Or (vpossession = False And zone = 6) Then
                        ' A pass reaching the attacker despite the defender. These lines name all
                        ' three players, whatever the zone.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " avoids a trap from " & defender & " ands passes nicely up to " & attacker & "..."
                            Case 2
                                pbp.Text = assistor & " passes upfield to " & attacker & ", met quickly by " & defender & "..."

                            Case 3
                                pbp.Text = assistor & " fires a nice pass over " & defender & " to " & attacker & "..."
                            Case 4
                                pbp.Text = assistor & " passes a good ball past a charging " & defender & " to " & attacker & "..."
                            Case 5
                                pbp.Text = assistor & " passes it smoothly upfield to " & attacker & ", marked by " & defender & "..."
                        End Select
                    ElseIf (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                        ' Near midfield. Case 4 has the defender misplay the ball, which still
                        ' ends with the attacker in possession.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " spots the lurking " & defender & " and passes it up near midfield to " & attacker & "..."
                            Case 2
                                pbp.Text = assistor & " moves it nicely to " & attacker & ", met by " & defender & " near midfield..."

                            Case 3
                                pbp.Text = assistor & " fools " & defender & " and passes it strongly to midfield and " & attacker & "..."
                            Case 4
                                pbp.Text = assistor & " sends it flying upfield, misplayed by " & defender & " and taken by " & attacker & " near midfield..."
                            Case 5
                                pbp.Text = assistor & " looks long near midfield and finds " & attacker & ", fighting for position with " & defender & "..."
                        End Select
                    ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                        ' Across midfield. Case 5 names v's zone and has the attacker win the ball
                        ' from the defender.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " feels some pressure from " & defender & " and clears the zone, passing nicely into the attacking end for " & attacker & "..."
                            Case 2
                                pbp.Text = assistor & " sends a great pass to " & attacker & " across midfield... challenged by " & defender & "..."

                            Case 3
                                pbp.Text = assistor & " holds, then rockets a pass across midfield to " & attacker & ", worked on by " & defender & "..."
                            Case 4
                                pbp.Text = assistor & " sees " & defender & " causing problems and passes long, across midfield to " & attacker & "..."
                            Case 5
                                pbp.Text = assistor & " drives it downfield to " & attacker & " in the " & v & " zone, who wins the ball from " & defender & "..."
                        End Select
                    ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                        ' Visitor 6 and home 3 again, told as the edge of the attacking danger
                        ' area.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " passes it across midfield, deep to " & attacker & ", in striking range against " & defender & "..."
                            Case 2
                                pbp.Text = assistor & " fires a nice long pass into the attacking end to " & attacker & ", working on " & defender & ", barely in range..."

                            Case 3
                                pbp.Text = assistor & " fakes out " & defender & " and sends one deep into the attacking end for " & attacker & "..."
                            Case 4
                                pbp.Text = assistor & " passes nicely past " & defender & ", deep downfield to " & attacker & " at the edge of the danger zone..."
                            Case 5
                                pbp.Text = assistor & " fires a long ball well past midfield... " & defender & " misplays it, and " & attacker & " is on the attack..."
                        End Select
                    ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                        ' Shooting range. Case 4 has the attacker win a challenge, so possession
                        ' still stays with the passing team.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " passes to " & attacker & ", who takes an elbow from " & defender & " deep in striking range..."
                            Case 2
                                pbp.Text = assistor & " fakes out " & defender & " and passes deep to " & attacker & " in a prime scoring area..."

                            Case 3
                                pbp.Text = assistor & " holds, freezing " & defender & ", then passes long, but onside to " & attacker & ", who can pass or shoot..."
                            Case 4
                                pbp.Text = assistor & " passes deep, where " & attacker & " wins a challenge from " & defender & " deep in the attacking end!..."
                            Case 5
                                pbp.Text = assistor & " sends an onside ball deep to " & attacker & ", well within shooting range as " & defender & " gives chase!..."
                        End Select

                    ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                        ' Last zone. Case 2 names the attacker twice, as receiver and as the
                        ' player heading to the box.
                        Select Case goalpass
                            Case 1
                                pbp.Text = assistor & " shakes " & defender & " and fires a PERFECT long pass onsides to " & attacker & ", who races to the box!..."
                            Case 2
                                pbp.Text = assistor & " sends one long downfield where " & attacker & " has the angle on " & defender & "!... " & attacker & " to the box!..."

                            Case 3
                                pbp.Text = assistor & " makes a nice pass just beyond " & defender & ", downfield beautifully to " & attacker & "... Onsides at the edge of the box..."
                            Case 4
                                pbp.Text = assistor & " holds, looks off " & defender & ", and passes deep to " & attacker & "! Racing in on net!..."
                            Case 5
                                pbp.Text = assistor & " sends one long!  It's onsides deep to " & attacker & ", who has the shooting angle on " & defender & "!..."
                        End Select

                    End If


                End If

                ' As in the unmarked case, the ball stays in play and possession does not change.
                pbp.Refresh()

                ' FACrollaction is on and the clock keeps running for the next action.
                FACrollaction = True
                clockrun = True

                ' Starter is cleared here, while assistor1 carries the attacker forward as the
                ' next passer.
                starter = ""
                ' In the run case assistor equals attacker, so the same player stays the passer
                ' next call. For example, runner X reaches zone 8, and in the next call X acts
                ' from there.
                assistor1 = attacker


            End If
        End If

    End Sub


End Class
