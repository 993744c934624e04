Partial Public Class Form2
    Inherits Form

    ''' <summary>
    ''' Resolves one long pass by the side in possession. It moves the ball three zones, picks one
    ''' of five commentary lines, and sets the flags for what comes next. Visitors move toward zone
    ''' 8 and home toward zone 1. A zone past either end means the ball is over a goal line; an
    ''' in-bounds pass with no one near is treated as over the touch line. The method reads and
    ''' writes the form-level play state: zone, vpossession, assistor, assistor1, starter, attacker
    ''' and defender.
    ''' </summary>
    Sub PASS3action()
        ' Every branch below tests attacker and defender against a single space " ", not an empty
        ' string, so this call comes before any of those tests.
        Call nameattackerdefender()
        ' ownteam is the side with the ball. Despite its name, homeguy is always the side without
        ' it (hraw(0) when vpossession is True), so it names whoever is awarded the ball on a
        ' stoppage or a turnover.
        Dim ownteam As String
        Dim homeguy As String
        ' vpossession alone fixes the orientation of everything below: the direction of the
        ' three-zone move, which end counts as the goal line, which mirrored zone pair a branch
        ' matches, and whether balltohom or balltovis is called. This method never assigns
        ' vpossession itself.
        If vpossession = True Then
            ' ownteam is read only by two turnover lines for the midfield zone pair, where it
            ' names the end the ball is cleared out of. homeguy appears far more often. In the
            ' live-ball lines it names the defending side's end or zone, as in "into the homeguy
            ' zone".
            ownteam = vraw(0)
            homeguy = hraw(0)
        Else
            ownteam = hraw(0)
            homeguy = vraw(0)
        End If

        ' No Select below has a Case Else. A roll outside 1 to 5 would match no Case, nothing
        ' would be written, and pbp would keep the text from the previous action.
        Dim diceroll As Integer
        ' The roll is drawn once and shared by whichever Select below runs. If Dice is a
        ' System.Random, the upper bound is exclusive, so Next(1, 6) yields 1 to 5, one value per
        ' Case.
        diceroll = Dice.Next(1, 6)

        ' This method ends by setting assistor1 to the receiver or to the defender who won the
        ' ball. When it is set, that player becomes the passer for this action. An empty assistor1
        ' keeps the current assistor.
        If assistor1 <> "" Then
            ' This hand-off runs before the zone moves and before any text is built, so every
            ' commentary line below already names the new passer. Each stoppage in this method
            ' empties assistor1. On the call that follows, this copy is skipped and assistor keeps
            ' its value.
            assistor = assistor1
        End If

        ' Visitors move up the zones and home moves down. A half zone after the move is snapped
        ' back toward the passer's own end: 4.5 + 3 = 7.5 becomes 7 for visitors, and 4.5 - 3 =
        ' 1.5 becomes 2 for home.
        If vpossession = True Then
            ' Example: a visitor pass from zone 5 ends at 8 and stays in play. From 6 it ends at
            ' 9, the goal-line case. From 7 it ends at 10 and from 8 at 11, and both get the "in
            ' the stands" wording.
            zone = zone + 3
            ' 9.5 is not in this list, so a visitor pass from 6.5 stays at 9.5. That counts as out
            ' of play but not as zone 9, so it gets the "in the stands" lines below instead of the
            ' goal-line ones.
            If CDbl(zone) = 2.5 Or CDbl(zone) = 3.5 Or CDbl(zone) = 4.5 Or CDbl(zone) = 5.5 Or CDbl(zone) = 6.5 Or CDbl(zone) = 7.5 Or CDbl(zone) = 8.5 Then
                ' Example: 5.5 + 3 = 8.5 snaps to 8, so a visitor pass from the half zone next to
                ' the far end stays in play instead of crossing the line. Whole and half values
                ' are exact in binary floating point, so these equality tests hold as long as zone
                ' carries only such values.
                zone = zone - 0.5
            End If
        Else
            ' Example: a home pass from zone 4 ends at 1 and stays in play. From 3 it ends at 0,
            ' the goal-line case. From 2 it ends at -1 and from 1 at -2, and both are treated as
            ' well past the line.
            zone = zone - 3
            ' This mirrors the visitor list, and -0.5 is left alone. A home pass from 2.5 stays at
            ' -0.5, which is out of play but not zone 0.
            If CDbl(zone) = 2.5 Or CDbl(zone) = 3.5 Or CDbl(zone) = 4.5 Or CDbl(zone) = 5.5 Or CDbl(zone) = 6.5 Or CDbl(zone) = 1.5 Or CDbl(zone) = 0.5 Then
                ' Example: 3.5 - 3 = 0.5 snaps up to 1, so a home pass from that half zone stays
                ' in play. If the zone before the move is a whole or half value from 1 to 8, every
                ' in-bounds result is a whole zone after snapping. Visitors land on 4 to 8 and
                ' home on 1 to 5, which are exactly the zones the live-ball branches test.
                zone = zone + 0.5
            End If
        End If
        ' This runs after the snapping, so it sees the final zone, including a value beyond 1 to 8
        ' when the ball has gone out.
        Call changezonegraphic()

        ' A zone above 8 or below 1 always ends in a goal kick for the defending side, whoever is
        ' near the ball. Where a branch splits on zone 9 or 0, the ball has just crossed the line.
        ' Anything further, such as 10, -1 or 9.5, uses the "in the stands" wording.
        If zone > 8 Or zone < 1 Then
            ' Both shoot controls are hidden as soon as the ball is known to be out, before any of
            ' the four player combinations is examined. No shot option can stay visible through a
            ' dead ball.
            shooth.Visible = False
            shootv.Visible = False
            ' The four attacker and defender combinations under this stoppage change only the
            ' commentary. Each one ends the same way: possession flips, goalkickaction is set, and
            ' the passer fields are cleared.
            If defender = " " And attacker = " " Then
                ' The whistle is called before the commentary is chosen. In every stoppage branch
                ' the sound call comes first, then the text, then Refresh.
                Call soundshortwhistle()
                ' Only exact whole values pass this test. 9 is reached from visitor zone 6 and 0
                ' from home zone 3. The values 10, 11, 9.5, -1, -2 and -0.5 all fall to the Else.
                If zone = 9 Or zone = 0 Then
                    ' assistor is the passer in every line, and homeguy names the side awarded the
                    ' goal kick.
                    Select Case diceroll
                        Case 1
                            ' No player is near the ball in this branch, so each line names only
                            ' the passer and the side awarded the ball. The five lines differ only
                            ' in wording.
                            pbp.Text = assistor & " sends a strong pass to nobody in particular.  It's over the goal line. " & homeguy & " ball."
                        Case 2
                            pbp.Text = assistor & " sends a very long curling pass well wide of the mark... It rolls over the goal line. " & homeguy & " ball."
                        Case 3
                            pbp.Text = assistor & " fires a very long pass... nobody will get to it. It's over the goal line for a  " & homeguy & " goal kick."
                        Case 4
                            pbp.Text = assistor & " passes much harder than expected... It's over everyone, and a goal kick for  " & homeguy & "."
                        Case 5
                            pbp.Text = assistor & " sends a very long errant pass that rolls through the attacking zone and out of play. " & homeguy & " gets the goal kick."
                    End Select
                Else
                    Select Case diceroll
                        Case 1
                            ' These lines are for a ball that went further than just over the
                            ' line, such as zone 10 or 11 for visitors or -1 or -2 for home. The
                            ' text therefore stresses how far the pass overshot.
                            pbp.Text = assistor & " crushes a pass WAY over the goal line... Goodness.  " & homeguy & " ball."
                        Case 2
                            pbp.Text = assistor & " blasts a pass well beyond the goal line... No finesse at all...  " & homeguy & " ball."
                        Case 3
                            pbp.Text = assistor & " fires a very long pass... so long it lands in the stands for a  " & homeguy & " goal kick."
                        Case 4
                            pbp.Text = assistor & " passes WAY too hard... It's in the stands, and a goal kick for  " & homeguy & "."
                        Case 5
                            pbp.Text = assistor & " lobs a LONG pass... too long--it's past the end line and in the stands for a  " & homeguy & " gets the goal kick."
                    End Select
                End If
                ' Refresh draws the new line at once rather than at the form's next repaint, so it
                ' is visible before Delay runs.
                pbp.Refresh()
                ' On a stoppage the ball goes to the side that was defending: balltohom when
                ' visitors had it, balltovis otherwise.
                If vpossession = True Then
                    ' The side that was defending receives the ball. balltohom is called when
                    ' visitors had it and balltovis when home had it, so this always matches the
                    ' homeguy named in the text.
                    Call balltohom()
                Else
                    Call balltovis()
                End If
                ' clockrun is set True on every path through this method, whether the ball goes
                ' dead or stays live.
                clockrun = True
                ' Every stoppage sets FACrollaction False. Only the in-bounds branches where the
                ' ball stays live set it True.
                FACrollaction = False

                ' goalkickaction is raised only in the four branches where the zone ends beyond 1
                ' to 8. The touch-line stoppage raises throwin instead, and the live-ball branches
                ' raise neither flag.
                goalkickaction = True
                ' Stoppages pass speeed * 2 to Delay and call enablesubs. The branches where play
                ' continues do neither.
                Delay(speeed * 2)
                ' enablesubs is called only after Delay returns, so it follows the pause that lets
                ' the stoppage text be read.
                Call enablesubs()
                ' All three fields are emptied so the next call cannot reuse this passer. A
                ' leftover assistor1 would overwrite assistor at the top of the next call.
                assistor = ""
                assistor1 = ""
                starter = ""
            ElseIf defender = " " And attacker <> " " Then
                Call soundshortwhistle()
                ' When assistor equals attacker, the passer kept the ball and ran with it, so
                ' these lines describe a dribble lost over the line rather than an overhit pass.
                If assistor = attacker Then
                    ' In the dribble case, zone 9 or 0 means the carrier lost the ball right at
                    ' the line. The Else lines describe the ball running on well beyond it.
                    If zone = 9 Or zone = 0 Then
                        shooth.Visible = False
                        shootv.Visible = False
                        Select Case diceroll
                            Case 1
                                ' attacker and assistor are the same player on this path, so each
                                ' line names only the carrier. homeguy, where it appears, names
                                ' the side taking the goal kick.
                                pbp.Text = assistor & " has a burst of speed... through everyone!... To the box, but the ball is free!...  It's over the line for a " & homeguy & " goal kick..."
                            Case 2
                                pbp.Text = assistor & " makes a nice move... now another!...  cutting free to the box! Oh! The ball is free! Out of bounds for a goal kick! Chance wasted!"
                            Case 3
                                pbp.Text = assistor & " makes a nice move, then another! Racing in on goal!... OH! The ball is tackled free, off " & assistor & " for the goal kick..."
                            Case 4
                                pbp.Text = assistor & " Races deeper into the zone... now to the box! OH! One move too many! The ball rolls free and across the end line for a " & homeguy & " goal kick..."
                            Case 5
                                pbp.Text = assistor & " races in, trying to do it all!  To the box!... Too much! The ball is over the goal line for a " & homeguy & " goal kick..."
                        End Select
                    Else
                        Select Case diceroll
                            Case 1
                                pbp.Text = assistor & " bursts to the box, but loses the ball!  It's over the goal line for a " & homeguy & " goal kick..."
                            Case 2
                                pbp.Text = assistor & " makes a nice move, cutting to the box, but the ball comes free! Out of bounds for a goal kick! Chance wasted!"
                            Case 3
                                ' Case 3 names assistor twice, once as the runner and once as the
                                ' player the ball came off. On this path that is still the same
                                ' player.
                                pbp.Text = assistor & " makes a nice move, then another! Oh! the ball is tackled free, off " & assistor & " for the goal kick..."
                            Case 4
                                pbp.Text = assistor & " tries to do too much!  The ball rolls free and across the end line for a " & homeguy & " goal kick..."
                            Case 5
                                pbp.Text = assistor & " races in, but it's too much! Over the goal line for a " & homeguy & " goal kick..."
                        End Select
                    End If
                Else
                    shooth.Visible = False
                    shootv.Visible = False
                    ' Zone 9 or 0 gets the "very long" lines. A ball further past the line gets
                    ' the plainer set in the Else.
                    If zone = 9 Or zone = 0 Then
                        Select Case diceroll
                            Case 1
                                ' Here the target was a different attacker, so each line names
                                ' both the passer and the intended receiver. The outcome is always
                                ' the same: the pass is too long and goes out.
                                pbp.Text = assistor & " passes for VERY long for " & attacker & ", but it's too far!  Goal kick for " & homeguy & "..."
                            Case 2
                                pbp.Text = assistor & " sharply passes DEEP for " & attacker & ", who CAN'T run it down! Over the line for a goal kick..."
                            Case 3
                                pbp.Text = assistor & " lobs a DEEP volley for " & attacker & ", who lets it go--the flag would've gone up.  It's out for a goal kick..."
                            Case 4
                                pbp.Text = assistor & " passes as far as possible to " & attacker & "--NO! It's behind the attacker, and out of bounds for the goal kick..."
                            Case 5
                                pbp.Text = assistor & " decides to air one out for " & attacker & ", but the ball is long, and rolls out of play for the goal kick..."
                        End Select
                    Else
                        Select Case diceroll
                            Case 1
                                ' The Else lines describe the same overhit pass for a ball that
                                ' ended well past the goal line rather than just over it.
                                pbp.Text = assistor & " passes for " & attacker & ", but it's way too far!  Goal kick for " & homeguy & "..."
                            Case 2
                                pbp.Text = assistor & " sharply passes for " & attacker & ", who CAN'T run it down! It lands over the line for a goal kick..."
                            Case 3
                                pbp.Text = assistor & " fires for " & attacker & ", who lets it go--the flag would've gone up.  It's out for a goal kick..."
                            Case 4
                                pbp.Text = assistor & " passes to " & attacker & "--NO! It's behind the attacker, and even lands out of bounds for the goal kick..."
                            Case 5
                                pbp.Text = assistor & " decides to pass it deep for " & attacker & ", but the ball is long, and hits out of play for the goal kick..."

                        End Select
                    End If
                    pbp.Refresh()
                End If
                ' This is the same ending as the no-player stoppage: possession flips, then the
                ' goal kick is flagged.
                If vpossession = True Then
                    ' This ending runs whichever inner path wrote the text, dribble or overhit
                    ' pass. Possession, flags, pause and cleared passer fields are identical to
                    ' the no-player branch.
                    Call balltohom()
                Else
                    Call balltovis()
                End If
                clockrun = True
                FACrollaction = False

                goalkickaction = True
                Delay(speeed * 2)
                Call enablesubs()
                assistor = ""
                assistor1 = ""
                starter = ""
            ElseIf defender <> " " And attacker = " " Then
                ' A defender near the ball does not change the outcome of an overhit pass. The
                ' ball still goes out for a goal kick, and none of the ten lines on this path
                ' names the defender.
                shooth.Visible = False
                shootv.Visible = False
                Call soundshortwhistle()
                If zone = 9 Or zone = 0 Then
                    Select Case diceroll
                        Case 1
                            ' Zone 9 or 0 gets the stronger "very strong", "crushes" and
                            ' "powerful" wording. The Else lines below are for a ball that went
                            ' further.
                            pbp.Text = assistor & " sends a VERY strong pass to nobody in particular.  It's rolls over the goal line. " & homeguy & " ball."
                        Case 2
                            pbp.Text = assistor & " crushes a curling pass well wide of the mark... It rolls over the goal line. " & homeguy & " ball."
                        Case 3
                            pbp.Text = assistor & " fires a pass VERY deep... nobody will get to it. It rolls over the goal line for a  " & homeguy & " goal kick."
                        Case 4
                            pbp.Text = assistor & " passes MUCH harder than expected... It's over everyone, and a goal kick for  " & homeguy & "."
                        Case 5
                            pbp.Text = assistor & " sends a powerful pass that overshoots everyone and flies and out of play. " & homeguy & " gets the goal kick."
                    End Select
                Else
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " sends a strong pass to nobody in particular.  It lands over the goal line. " & homeguy & " ball."
                        Case 2
                            pbp.Text = assistor & " sends a curling pass well wide and long of the mark... It hits over the goal line. " & homeguy & " ball."
                        Case 3
                            pbp.Text = assistor & " fires a bad pass... nobody will get to it. It's in the stands for a  " & homeguy & " goal kick."
                        Case 4
                            pbp.Text = assistor & " passes harder than expected... It's in the stands, and a goal kick for  " & homeguy & "."
                        Case 5
                            pbp.Text = assistor & " sends a bad pass that rolls through the attacking zone and out of play. " & homeguy & " gets the goal kick."
                    End Select
                End If
                pbp.Refresh()
                ' Possession passes to the defending side through the goal kick rather than a
                ' tackle. The ending matches the other stoppage branches.
                If vpossession = True Then
                    Call balltohom()
                Else
                    Call balltovis()
                End If
                clockrun = True
                FACrollaction = False

                goalkickaction = True
                Delay(speeed * 2)
                Call enablesubs()
                ' These three assignments are independent of one another, so their order here has
                ' no effect on the result.
                assistor1 = ""
                starter = ""
                assistor = ""
            Else
                ' With both players near, the ball still goes out for a goal kick. The defender's
                ' only role is in the commentary, where they are the one who knocks the ball loose
                ' or watches it go out.
                shooth.Visible = False
                shootv.Visible = False
                Call soundshortwhistle()
                ' When assistor equals attacker, the carrier loses the ball against the defender.
                ' Otherwise the pass is overhit toward the attacker with the defender close by.
                If assistor = attacker Then
                    Select Case diceroll
                        Case 1
                            ' In the dribble lines the defender contests the run and the ball ends
                            ' up over the line. The side awarded the ball is still homeguy,
                            ' through the call to balltohom or balltovis below.
                            pbp.Text = assistor & " bursts deeper in, met by " & defender & ", and the ball comes free!  It's over the line for a goal kick..."
                        Case 2
                            pbp.Text = assistor & " makes a hard run, then a nice move, fighting with " & defender & ", and the ball comes free! Out of bounds for a goal kick! Chance wasted!"
                        Case 3
                            pbp.Text = assistor & " makes a nice move and races to the box against " & defender & ", but the ball is tackled free, off " & assistor & " and out for the goal kick!"
                        Case 4
                            pbp.Text = assistor & " fakes the long shot, races in, challenged by " & defender & ", and the ball rolls free and across the end line for a " & homeguy & " goal kick!..."
                        Case 5
                            pbp.Text = assistor & " takes off! Racing downfield!... Into the box! BROUGHT DOWN BY " & defender & "! NO CALL! It's over the line for a goal kick! Oh my!"
                    End Select
                Else
                    Select Case diceroll
                        Case 1
                            ' In these lines the pass is meant for a different attacker, and the
                            ' defender is described as pushing the passer, marking the receiver or
                            ' watching the ball go out.
                            pbp.Text = assistor & ", pushed by " & defender & ", passes VERY long for " & attacker & ", but it's too far! Out for the goal kick!..."
                        Case 2
                            pbp.Text = assistor & " passes DEEP downfield for " & attacker & ", who's tangled with " & defender & " and can't get there! It'll be a goal kick..."
                        Case 3
                            pbp.Text = assistor & " fires hard past " & defender & " for " & attacker & ", who lets it go--the flag would've gone up.  It's out for a goal kick..."
                        Case 4
                            pbp.Text = assistor & " passes downfield to " & attacker & ", guarded by " & defender & ", but the pass is long and out of bounds for the goal kick..."
                        Case 5
                            pbp.Text = assistor & " passes long for " & attacker & ", but it's too long, and " & defender & " watches it land out of play for the goal kick..."
                    End Select
                End If
                pbp.Refresh()
                If vpossession = True Then

                    ' The handling after the text is the same as in the other three goal-kick
                    ' branches: possession flips, then the clock, roll and goal-kick flags are
                    ' set, then the pause, substitutions and cleared passer fields.
                    Call balltohom()
                Else
                    Call balltovis()
                End If
                clockrun = True
                FACrollaction = False

                goalkickaction = True
                Delay(speeed * 2)
                Call enablesubs()
                assistor1 = ""
                starter = ""
                assistor = ""
            End If
        ElseIf defender = " " And attacker = " " Then
            ' This touch-line stoppage is reached only when the zone is still in bounds and nobody
            ' is near the ball. If any player is near, an in-bounds pass always stays live.
            Call soundshortwhistle()
            Select Case diceroll
                Case 1
                    ' homeguy names the side awarded the throw-in. That side matches the balltohom
                    ' or balltovis call below.
                    pbp.Text = assistor & " blasts a long cross pass to nobody in particular.  It's over the touch line. " & homeguy & " ball."
                Case 2
                    pbp.Text = assistor & " sends a long curling pass away from everyone and over the touch line. " & homeguy & " ball."
                Case 3
                    pbp.Text = assistor & " fires a long pass over everyone and across the touch line. " & homeguy & " ball."
                Case 4
                    pbp.Text = assistor & " sends a LONG pass far over the touch line and out of play. " & homeguy & " ball."
                Case 5
                    pbp.Text = assistor & " sends a bad pass well downfield, over the touch line and out of play. " & homeguy & " ball."
            End Select
            pbp.Refresh()
            ' The passer fields are emptied for the same reason as on a goal kick, so the next
            ' call starts with a fresh passer.
            starter = ""
            assistor = ""
            assistor1 = ""
            ' As with a goal kick, the side that was defending receives the ball. Here the passer
            ' fields are cleared before the possession call rather than after it.
            If vpossession = True Then
                Call balltohom()
            Else
                Call balltovis()
            End If
            shootv.Visible = False
            shooth.Visible = False
            ' throwin is the only restart flag raised here, and goalkickaction is not touched. The
            ' shoot controls are hidden after the possession call, because the out-of-play branch
            ' that hides them first is not taken here.
            throwin = True
            Delay(speeed * 2)
            Call enablesubs()
            ' clockrun is set last in this branch, after Delay and enablesubs, while the goal-kick
            ' branches set it before the pause. Every path still ends with clockrun True.
            clockrun = True
        ElseIf defender = " " And attacker <> " " Then
            ' When assistor equals attacker, the carrier dribbled the three zones rather than
            ' passing.
            If assistor = attacker Then
                ' Zone text is mirrored for the two sides: visitor zone z reads the same as home
                ' zone 9 - z. For example, visitor 6 and home 3 both put the ball at the edge of
                ' striking range. Only visitor zones 4 to 8 and home zones 1 to 5 have lines; in
                ' any other zone no branch writes pbp, so its previous text stays.
                If (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                    ' Visitor zone 4 or home zone 5 is the shortest a three-zone move can end,
                    ' from visitor zone 1 or home zone 8. These lines describe a run that ends
                    ' near midfield.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " flies up the field! Still coming! Unmarked near midfield..."
                        Case 2
                            pbp.Text = assistor & " dribbles through traffic, finds a BIG hole, and breaks out near midfield!..."
                        Case 3
                            pbp.Text = assistor & " picks up the pace in a BIG way, flying past defenders, alone near midfield..."
                        Case 4
                            pbp.Text = assistor & " moves the ball deep through the zone... STILL coming!... Near midfield, no defender in the area..."
                        Case 5
                            pbp.Text = assistor & ", racing through the defensive end, still coming! Near midfield!..."
                    End Select
                ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                    ' Visitor zone 5 or home zone 4 is one zone further on. Example: a visitor
                    ' dribble from zone 2 ends at 5, and a home dribble from zone 7 ends at 4. The
                    ' lines describe crossing midfield into the attacking end.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " takes off unmarked, gaining big yards! All the way into the attacking end!..."
                        Case 2
                            pbp.Text = assistor & " races up through the defensive end... alone to midfield!... now across midfield!..."
                        Case 3
                            pbp.Text = assistor & " has field to spare! Still running! Near midfield... Across midfield! No defender!..."
                        Case 4
                            pbp.Text = assistor & " cuts to the outside, now races up! To midfield... now back to the middle in the " & homeguy & "end!..."
                        Case 5
                            pbp.Text = assistor & " fights through a defender and breaks free!  Still coming! Unmarked across midfield!..."
                    End Select
                ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                    ' Visitor zone 6 or home zone 3 is reached from visitor zone 3 or home zone 6.
                    ' The lines place the carrier at the edge of striking range.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " dribbles quickly through space... across midfield alone... still coming!... to the edge of striking range!..."
                        Case 2
                            pbp.Text = assistor & " makes a nice move, accelerates... crosses midfield... Still coming!... Into striking range!..."
                        Case 3
                            pbp.Text = assistor & " breaks free!... What a run!... Across the the center line!... With speed!... To the edge of striking range, with space..."
                        Case 4
                            pbp.Text = assistor & " burst quickly upfield... into the " & homeguy & " zone... still coming with speed!... Near striking range with no defender..."
                        Case 5
                            ' attacker equals assistor on this path, so naming attacker here still
                            ' names the carrier.
                            pbp.Text = assistor & " fakes the pass and races up... to midfield... beyond!... " & attacker & " sheds the defense and breaks into striking range!..."
                    End Select
                ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                    ' Visitor zone 7 or home zone 2 is the second-last zone before the goal line.
                    ' The lines place the carrier deep in shooting range.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " cuts across midfield... still coming!... DEEP into shooting range with no defenders nearby..."
                        Case 2
                            pbp.Text = assistor & " accelerates hard across the center line... Still coming! DEEP into range with shooting space..."
                        Case 3
                            pbp.Text = assistor & " crosses midfield and turns on the speed!  Into the open!  Straight downfield with room to line up a shot!..."
                        Case 4
                            pbp.Text = assistor & " crosses the center line, fakes the pass and bursts downfield... Wow! Into the middle, unmarked and in range!..."
                        Case 5
                            pbp.Text = assistor & ", past midfield, flying past defenders! Into shooting range alone!... Looking for a shot!..."
                    End Select
                ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                    ' Visitor zone 8 or home zone 1 is the last zone before the goal line, reached
                    ' from visitor zone 5 or home zone 4. Every line ends with the carrier at or
                    ' heading into the box.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " makes a move!... Cutting through the defense!... Still not stopping!...  Into the box all alone!..."
                        Case 2
                            pbp.Text = assistor & " makes a nice move!... Still coming with space!... Watch out! " & assistor & " will take it all the way to the box!..."
                        Case 3
                            pbp.Text = assistor & " fakes left, cuts right... still coming!... STILL coming!... Where's the defense?... To the edge of the box!..."
                        Case 4
                            pbp.Text = assistor & " holds, sees an opening... Takes it... speeding up the middle!... STILL coming! Straight to the box!..."
                        Case 5
                            ' As in the zone 6 pair, attacker and assistor are the same player
                            ' here, so the line names the carrier twice.
                            pbp.Text = assistor & " splits the defense, fakes a pass... Still moving!... " & attacker & " wants the shot!... To the BOX!..."
                    End Select
                End If
            Else
                ' In this Else the ball went to a different attacker, so every line names both the
                ' passer and the receiver.
                If (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                    ' The receiver branch uses the same mirrored zone pairs as the dribble branch
                    ' above. Only the wording changes: each line describes a long pass collected
                    ' by an unmarked attacker.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " CRUSHES a pass up near midfield to " & attacker & ", who is clearly unmarked..."
                        Case 2
                            pbp.Text = assistor & " HAMMERS a long pass, chested down by " & attacker & ", who has room near midfield..."
                        Case 3
                            pbp.Text = assistor & " blasts a LONG pass all the way up to midfield and " & attacker & ", who has no defender on him..."
                        Case 4
                            pbp.Text = assistor & " sends a LONG pass deep to " & attacker & " near midfield, unchallenged..."
                        Case 5
                            pbp.Text = assistor & " puts a foot into one, DEEP downfield, where " & attacker & " chests it down near midfield with space..."
                    End Select
                ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                    ' Visitor zone 5 or home zone 4: the pass crosses midfield. Case 5 uses
                    ' homeguy to say the receiver is in the defending side's zone.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " BLASTS a pass all the way out of the zone, finding " & attacker & " unmarked..."
                        Case 2
                            pbp.Text = assistor & " sends a LONG pass all the way out to " & attacker & ", who chests it down across midfield... room to move..."
                        Case 3
                            pbp.Text = assistor & " holds, then rockets a pass DEEP, " & attacker & " chests it down across midfield, room to operate..."
                        Case 4
                            pbp.Text = assistor & " clears it deep, across midfield, where it's somehow taken by " & attacker & ", who is unchallenged..."
                        Case 5
                            pbp.Text = assistor & " drives it DEEP downfield to " & attacker & " in the " & homeguy & " zone, unmarked..."
                    End Select
                ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                    ' Visitor zone 6 or home zone 3: the receiver is in the attacking end at the
                    ' edge of striking range.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " HAMMERS a ball out of the zone, deep into the attacking end where it's chested down by " & attacker & "!... Unmarked and in striking range!..."
                        Case 2
                            pbp.Text = assistor & " blasts a ball out of the zone, past midfield and then some... Oh! " & attacker & ", gets there first!... Space on the attack..."
                        Case 3
                            pbp.Text = assistor & " rockets a ball out of the zone, DEEP downfield to " & attacker & ", who has it with room to strike!..."
                        Case 4
                            pbp.Text = assistor & " pounds a deep ball, well downfield to " & attacker & ", who has it onside, unchallenged, and in a dangerous spot!..."
                        Case 5
                            pbp.Text = assistor & " clears it DEEP downfield, where " & attacker & " chests it down, onside!  Alone on the attack!..."
                    End Select
                ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                    ' Visitor zone 7 or home zone 2: each line stresses that the receiver is
                    ' onside and free to shoot or pass.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " blasts a long pass up to " & attacker & ", onside and unmarked deep in striking range!..."
                        Case 2
                            pbp.Text = assistor & " crushes a ball DEEP to " & attacker & ", who has it alone in a prime scoring area!..."
                        Case 3
                            pbp.Text = assistor & " holds, sends a DEEP ball onside to " & attacker & ", who has it with room to pass or shoot!..."
                        Case 4
                            pbp.Text = assistor & " HAMMERS a DEEP ball to a wide open " & attacker & "--onsides--who can pass or shoot it!..."
                        Case 5
                            pbp.Text = assistor & " sees a play developing and sends a DEEP ball an onside for " & attacker & ", unmarked and well within shooting range!..."
                    End Select
                ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                    ' Visitor zone 8 or home zone 1: the receiver is at or racing into the box.
                    ' Case 5 names the attacker twice.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " waits and blasts a PERFECT DEEP BALL onsides to " & attacker & ", who races into the box alone!..."
                        Case 2
                            pbp.Text = assistor & " sends a ball deep to " & attacker & ", who has it! Onsides! Breaking alone to the box!..."
                        Case 3
                            pbp.Text = assistor & " makes a nice move and sends it deep beautifully for " & attacker & "!... YES! Onsides at the edge of the box!..."
                        Case 4
                            pbp.Text = assistor & " holds, looks, and hammers one deep... " & attacker & " chests it down with space! Onsides! Looking on net!..."
                        Case 5
                            pbp.Text = assistor & " sends a DEEP ball for " & attacker & "! Got it! " & attacker & " is onsides, unmarked and looking for an angle!..."
                    End Select
                End If
            End If
            ' This one Refresh covers whichever of the ten zone Selects in this branch wrote the
            ' text. Unlike the stoppages, no whistle sounds before it.
            pbp.Refresh()
            ' Setting FACrollaction True marks play as continuing.
            FACrollaction = True
            ' starter is left untouched in this branch, so it carries into the next action
            ' unchanged. The marked-attacker branch at the end clears it.
            clockrun = True
            ' This hands the ball to the receiver, who becomes assistor at the top of the next
            ' call. If the carrier dribbled, assistor already equals attacker, so the same player
            ' carries on.
            assistor1 = attacker
        ElseIf defender <> " " And attacker = " " Then
            ' This uses the same mirrored zone pairs as the attacker branch, seen from the side
            ' that lost the ball.
            If (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                ' Here the defender wins the ball, so each line names the passer and the defender.
                ' Most lines also name homeguy, the side that now has the ball.
                Select Case diceroll
                    Case 1
                        pbp.Text = assistor & " blasts one downfield... Collected by " & defender & " for " & homeguy & " in the attacking zone..."
                    Case 2
                        pbp.Text = assistor & " just HAMMERS one up near midfield... Taken by " & defender & " for " & homeguy & "..."
                    Case 3
                        pbp.Text = assistor & " blasts the ball deep up near midfield, chested down by " & defender & " for " & homeguy & "..."
                    Case 4
                        pbp.Text = assistor & " misses his man on the long pass... Not quite a clear... " & defender & " takes over at midfield..."
                    Case 5
                        pbp.Text = assistor & " runs into trouble and just boots a DEEP ball back to " & defender & " at midfield..."
                End Select
            ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                ' Visitor zone 5 or home zone 4: the ball is cleared across midfield. Cases 1 and
                ' 2 are the only uses of ownteam, naming the end the ball leaves.
                Select Case diceroll
                    Case 1
                        pbp.Text = assistor & " winds up and clears the ball out of the " & ownteam & " end, " & defender & " retrieves it for " & homeguy & "..."
                    Case 2
                        pbp.Text = assistor & " sends a DEEP ball out of the " & ownteam & " end, " & defender & " collecting it for " & homeguy & "..."
                    Case 3
                        pbp.Text = assistor & " BLASTS the ball over the midfield stripe, chested down by " & defender & " for " & homeguy & "..."
                    Case 4
                        pbp.Text = assistor & " clears the ball deep, over midfield... " & defender & " runs it down for " & homeguy & "..."
                    Case 5
                        pbp.Text = assistor & " runs into some tough defense and crushes a clearing attempt past midfield... " & defender & " picks it up for " & homeguy & "..."
                End Select
            ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                ' Visitor zone 6 or home zone 3: the ball reaches the attacking end before the
                ' defender collects it.
                Select Case diceroll
                    Case 1
                        pbp.Text = assistor & " blasts it deep into the attacking end... " & defender & " runs it down for " & homeguy & "..."
                    Case 2
                        pbp.Text = assistor & " clears it well, deep into the " & homeguy & " end... " & defender & " collects for the defense..."
                    Case 3
                        pbp.Text = assistor & " clears it deep into the " & homeguy & " end... " & defender & " takes it for the defense..."
                    Case 4
                        pbp.Text = assistor & " is in trouble, and boots it deep downfield... " & defender & " runs it down for " & homeguy & "..."
                    Case 5
                        pbp.Text = assistor & " gives up possession, blasting one deep downfield... " & defender & " chests it down..."
                End Select
            ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                ' Visitor zone 7 or home zone 2: the lines describe a kick that goes too deep and
                ' is taken by the defender.
                Select Case diceroll
                    Case 1
                        pbp.Text = assistor & " boots it way too far downfield... " & defender & " takes it for the defense..."
                    Case 2
                        pbp.Text = assistor & " hammers a pass too far downfield, where it's taken away by " & defender & "..."
                    Case 3
                        pbp.Text = assistor & " holds, then crushes one downfield... picked off by " & defender & "..."
                    Case 4
                        pbp.Text = assistor & " blasts a kick too far and loses possession to " & defender & "! They'll go the other way..."
                    Case 5
                        pbp.Text = assistor & " kicks it WAY too deep downfield... " & defender & " collects the ball in the defensive end..."
                End Select
            ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                ' Visitor zone 8 or home zone 1: the defender collects the ball at or in the box.
                Select Case diceroll
                    Case 1
                        pbp.Text = assistor & " dumps in deep... Taken by " & defender & " at the edge of the box..."
                    Case 2
                        pbp.Text = assistor & " holds then clears one into the box... " & defender & " takes it away..."
                    Case 3
                        pbp.Text = assistor & " makes a nice move, then BLASTS a long pass into the box! Intercepted by " & defender & "!..."
                    Case 4
                        pbp.Text = assistor & " sends a VERY long pass to the box... too much! " & defender & " takes it for the defense..."
                    Case 5
                        pbp.Text = assistor & " fires downfield, but it's too far! " & defender & " catches up to the rolling ball in the box!..."
                End Select
            End If
            ' Possession flips as on a stoppage, but FACrollaction True below keeps the ball live.
            If vpossession = True Then
                ' The side that was defending now has the ball through the defender. Unlike a
                ' stoppage, there is no whistle, no pause and no restart flag.
                Call balltohom()
            Else
                Call balltovis()
            End If
            clockrun = True
            FACrollaction = True
            ' The defender becomes the passer of the other side's next action. starter is cleared
            ' because the attacking move has ended.
            assistor1 = defender
            ' assistor is not cleared here. The copy at the top of the next call replaces it with
            ' the defender, because assistor1 was just set to that player.
            starter = ""
        Else
            ' When assistor equals attacker, the carrier ran the three zones while marked.
            ' Otherwise the ball reached a receiver who is under pressure.
            If assistor = attacker Then
                ' The zone pairs match those of the unmarked branches. Each line adds the defender
                ' as the player chasing or contesting the run, and the carrier keeps the ball in
                ' every case.
                If (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " BURSTS up the field!... Gaining huge yardage!... " & defender & " chasing near midfield..."
                        Case 2
                            pbp.Text = assistor & " dribbles through " & defender & ", still advancing the ball!... racing out near midfield!..."
                        Case 3
                            pbp.Text = assistor & " picks up the pace, cutting through the zone... flying past " & defender & "!... Racing near midfield!..."
                        Case 4
                            pbp.Text = assistor & " moves the ball deep through the zone... still coming!... " & defender & " challenging near midfield..."
                        Case 5
                            pbp.Text = assistor & ", racing through the defensive end, makes a few defenders miss!... Near midfield, " & defender & " close nearby..."
                    End Select
                ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                    ' Visitor zone 5 or home zone 4: the carrier crosses midfield against the
                    ' defender. Case 4 uses homeguy for the defending side's end.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " takes off against " & defender & ", gaining big yards!... All the way into the attacking end..."
                        Case 2
                            pbp.Text = assistor & " races up, reversing field... fighting past " & defender & ", to midfield!... now across midfield..."
                        Case 3
                            pbp.Text = assistor & " jostles with " & defender & " but keeps moving!... Now breaking free!...  Near midfield... Across midfield..."
                        Case 4
                            pbp.Text = assistor & " cuts to the outside against " & defender & "... rushing to midfield... back to the middle in the " & homeguy & "end!..."
                        Case 5
                            pbp.Text = assistor & " takes a big run... fights through " & defender & " and heads to midfield!... past the center stripe!..."
                    End Select
                ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                    ' Visitor zone 6 or home zone 3: the carrier reaches the edge of striking
                    ' range while still marked. Case 2 names assistor twice.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " runs hard up the middle... across midfield versus " & defender & "... still coming!... to the edge of striking range!..."
                        Case 2
                            pbp.Text = assistor & " pushes towards midfield... " & defender & " trying to slow the charge, but " & assistor & " flies downfield! All the way into striking range!..."
                        Case 3
                            pbp.Text = assistor & " heads towards midfield... then crosses the center line and turns on the jets!... Near striking range against " & defender & "!..."
                        Case 4
                            pbp.Text = assistor & " pushes forward quickly!... Into the " & homeguy & " zone... still coming!... puts a move on " & defender & "... near striking range!..."
                        Case 5
                            pbp.Text = assistor & " races upfield with speed!... crosses midfield... shoved by " & defender & ", but breaking into striking range!..."
                    End Select
                ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                    ' Visitor zone 7 or home zone 2: the carrier reaches shooting range with the
                    ' defender still close.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " cuts through " & defender & "... makes another nice move!... racing DEEP into shooting range!..."
                        Case 2
                            pbp.Text = assistor & " accelerates hard, gaining big ground!... fighting off " & defender & ", racing deep into the attacking end!..."
                        Case 3
                            pbp.Text = assistor & " cuts hard against " & defender & " and runs straight downfield!  Flying through the defense!... Room to line up a shot..."
                        Case 4
                            pbp.Text = assistor & " fakes the pass and bursts downfield... running with purpose!... into the middle versus " & defender & ", well in range!..."
                        Case 5
                            pbp.Text = assistor & " holds then flies past two defenders!... picked up by " & defender & "... flying into shooting range!..."
                    End Select
                ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                    ' Visitor zone 8 or home zone 1: the carrier reaches the box. Case 2 names
                    ' assistor twice.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " makes a gorgeous move!...  racing in!... taking it all the way?... " & defender & " chasing!...  Into the box!..."
                        Case 2
                            pbp.Text = assistor & " makes a nice move!... " & assistor & "!... Racing with speed!.. All the way to the box against " & defender & "!..."
                        Case 3
                            pbp.Text = assistor & " fakes left, cuts right... still marked by " & defender & "!... Another move!... Still coming!... To the edge of the box!..."
                        Case 4
                            pbp.Text = assistor & " holds, working against " & defender & "... then a sudden burst of speed!... Racing for an angle!... Straight to the box!..."
                        Case 5
                            pbp.Text = assistor & " splits the defense, then fights off " & defender & "!... Still moving!... Racing towards the goal!...  All the way to the box!..."
                    End Select
                End If
            Else
                ' The pass reached a different attacker with the defender near. In every line the
                ' attack continues, even in Cases 4 and 5 here and in the zone 6 pair, where the
                ' text says the defender misplayed the ball.
                If (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " looks off " & defender & " and passes it all the way up near midfield to " & attacker & "!..."
                        Case 2
                            pbp.Text = assistor & " sends a deep ball out to " & attacker & ", met by " & defender & " near midfield..."
                        Case 3
                            pbp.Text = assistor & " sees " & defender & ", changes the angle and blasts a pass out to midfield and " & attacker & "..."
                        Case 4
                            pbp.Text = assistor & " winds up and clears a ball deep downfield... Oh! It's misplayed by " & defender & " and taken by " & attacker & " near midfield!..."
                        Case 5
                            pbp.Text = assistor & " looks and boots one LONG near midfield, finding " & attacker & ", who fights for position with " & defender & "!..."
                    End Select
                ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then
                    ' Visitor zone 5 or home zone 4: the receiver is across midfield and
                    ' challenged. Case 5 uses homeguy for the defending side's zone.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " looks off " & defender & " and clears the zone, blasting it into the attacking end for " & attacker & "..."
                        Case 2
                            pbp.Text = assistor & " sends a LONG pass downfield... Chested down by " & attacker & " across midfield... challenged by " & defender & "..."
                        Case 3
                            pbp.Text = assistor & " holds, then rockets a ball across midfield, finding " & attacker & ", worked on by " & defender & "..."
                        Case 4
                            pbp.Text = assistor & " looks off " & defender & " and boots one LONG, all the way across midfield to " & attacker & "..."
                        Case 5
                            pbp.Text = assistor & " drives it downfield to " & attacker & ", all the way in the " & homeguy & " zone, who battles " & defender & "..."
                    End Select
                ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then
                    ' Visitor zone 6 or home zone 3: the receiver is in striking range with the
                    ' defender marking.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " BLASTS the ball well across midfield, deep to " & attacker & ", in striking range against " & defender & "..."
                        Case 2
                            pbp.Text = assistor & " CRUSHES a ball deep into the attacking end to " & attacker & ", working on " & defender & ", barely in range..."
                        Case 3
                            pbp.Text = assistor & " takes a challenge from " & defender & " and uncorks a DEEP ball, well into the attacking end for " & attacker & "..."
                        Case 4
                            pbp.Text = assistor & " passes nicely past " & defender & ", DEEP downfield to " & attacker & " at the edge of the danger zone..."
                        Case 5
                            pbp.Text = assistor & " hammers a long ball well past midfield!... " & defender & " misplays it, and " & attacker & " is on the attack..."
                    End Select
                ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                    ' Visitor zone 7 or home zone 2: the lines stress that the receiver is onside
                    ' and deep in range, with the defender chasing or beaten.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " takes a shot from " & defender & " and crushes a LONG pass to " & attacker & ", onsides, deep in striking range..."
                        Case 2
                            pbp.Text = assistor & " breaks past " & defender & " and kicks a DEEP ball out to " & attacker & ", who's onsides in a prime scoring area..."
                        Case 3
                            pbp.Text = assistor & " holds, freezing " & defender & ", then blasts a deep ball onside to " & attacker & ", who can pass or shoot!..."
                        Case 4
                            pbp.Text = assistor & " passes VERY deep, where " & attacker & " wins a challenge from " & defender & " deep in the attacking end!..."
                        Case 5
                            pbp.Text = assistor & " sends an onside ball DEEP downfield to " & attacker & ", well within shooting range as " & defender & " gives chase!..."
                    End Select
                ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then
                    ' Visitor zone 8 or home zone 1: the receiver is at the box with an angle on
                    ' the defender. Case 2 names the attacker twice.
                    Select Case diceroll
                        Case 1
                            pbp.Text = assistor & " shakes " & defender & " and hammers a PERFECT deep ball onsides to " & attacker & ", who races to the box!..."
                        Case 2
                            pbp.Text = assistor & " waits, then crushes a deep ball to the edge of the box, where " & attacker & " has it, and has the angle on " & defender & "!... " & attacker & " to the box!..."
                        Case 3
                            pbp.Text = assistor & " makes a nice move on " & defender & " and unloads a LONG pass downfield--beautifully received by " & attacker & "!... Onsides at the edge of the box..."
                        Case 4
                            pbp.Text = assistor & " holds, looks off " & defender & ", and blasts DEEP to " & attacker & ", who has it onsides! Racing in on net!..."
                        Case 5
                            pbp.Text = assistor & " sends one VERY long!  It's onsides deep to " & attacker & ", who has the shooting angle on " & defender & "!..."
                    End Select
                End If
            End If
            ' This one Refresh covers whichever of the ten zone Selects in this Else wrote the
            ' text.
            pbp.Refresh()
            ' As in the attacker-only branch, the ball stays live with the attacking side.
            FACrollaction = True
            ' As in the other live-ball branches, this path has no whistle, no Delay and no
            ' possession call. The attacking side keeps the ball.
            clockrun = True
            ' This is the only live-ball path where the attacking side keeps the ball and starter
            ' is cleared. The unmarked-attacker branch leaves starter as it was.
            starter = ""
            ' This is the same hand-off as the attacker-only branch, and starter is also cleared
            ' here.
            assistor1 = attacker
        End If
    End Sub
End Class
