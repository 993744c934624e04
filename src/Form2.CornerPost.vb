' Resolves a corner kick in the match simulation. One roll from 1 to 36 picks the outcome band,
' and a second roll from 1 to 5 picks one of five commentary lines for the pbp label. Each band
' then updates the form's shared match state: possession through balltohom or balltovis, zone and
' the Field image, the shot, save, corner and score counters with their scoreboard labels, and the
' flags clockrun, shotaction, corneraction, FACrollaction and goalkickaction. vpossession decides
' the attacking side, so True credits the visitor and turns the ball over to the home side, and
' False does the reverse. Goals, own goals and the injury branch also append to the scoring and
' match summaries, and they can queue or run automatic substitutions.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Plays out one corner kick. B is uniform over 36 values, which gives these odds: a keeper
    ''' catch 11/36 (about 31%), a headed goal 4/36, an own goal 1/36, a shot from the edge 7/36, a
    ''' save for another corner 3/36, a pass back out 3/36, a defensive clearance 6/36, and a goal
    ''' kick (sometimes with an injury) 1/36. Each branch reads vpossession to find the attacking
    ''' side, so it must name the side taking the corner on entry, and cornerkeeper, cornerattacker
    ''' and cornerdefender must already hold the players' names.
    ''' </summary>
    Sub cornerpost()
        Dim A As Integer
        ' Random.Next excludes its upper bound, so B runs from 1 to 36 and every value falls into
        ' exactly one Case below. Widening one band means narrowing another to keep that full
        ' cover.
        Dim B As Integer = Dice.Next(1, 37)
        ' A runs from 1 to 5, matching the five commentary lines in each band, so pbp.Text is
        ' always replaced before it is shown.
        A = Dice.Next(1, 6)
        Select Case B
            ' Keeper catch, B from 1 to 11. Possession passes to the defending side, and the ball
            ' is placed in that side's goalkeeper zone.
            Case 1 To 11
                ' Every band uses A the same way: it picks one of five lines built by
                ' concatenating the stored player names into fixed text.
                Select Case A
                    Case 1
                        pbp.Text = "The kick comes in... and it's CAUGHT by " + cornerkeeper + "! Very well played!"
                    Case 2
                        pbp.Text = "The kick curls in... and it's CAUGHT by the keeper! " + cornerkeeper + " holds onto it!"
                    Case 3
                        pbp.Text = "The corner sails in... and " + cornerkeeper + " pulls it out of the air! Great grab!"
                    Case 4
                        pbp.Text = "The corner sails in... and " + cornerkeeper + " makes the grab! Excellent play by the keeper!"
                    Case 5
                        pbp.Text = "The corner kick curls in... and " + cornerkeeper + " catches it! Chance denied!"
                End Select
                ' Refresh repaints the label at once, so the commentary shows while the rest of
                ' this method is still running.
                pbp.Refresh()
                ' vpossession True means the visitor took the corner, so the home keeper now holds
                ' the ball in zone 8 with the zonehgoalie image.
                If vpossession = True Then
                    balltohom()
                    zone = 8
                    Field.Image = My.Resources.zonehgoalie
                    Field.Refresh()
                    ' The keeper becomes assistor1, savekick is raised and the clock is stopped;
                    ' the visitor-keeper branch below sets the same three values.
                    assistor1 = cornerkeeper
                    savekick = True
                    clockrun = False
                Else
                    ' The home side took the corner, so the visitor keeper holds the ball in zone
                    ' 1 with the zonevgoalie image.
                    balltovis()
                    zone = 1
                    Field.Image = My.Resources.zonevgoalie
                    Field.Refresh()
                    assistor1 = cornerkeeper
                    savekick = True
                    clockrun = False
                End If
            ' Headed goal, B from 12 to 15 (4 chances in 36). The scorer is cornerattacker, and
            ' the goal is credited to the side in possession.
            Case 12 To 15
                Select Case A
                    Case 1
                        pbp.Text = "The high cross comes in... headed by " + cornerattacker + "... GOAL!!!! Into the upper corner! A marvelous strike!"
                    Case 2
                        pbp.Text = "The low cross comes in... " + cornerattacker + " dives with the header... GOAL!!!! Absolutely brilliant marksmanship!"
                    Case 3
                        pbp.Text = "The corner sails in... headed by " + cornerattacker + "... OH IT'S IN THE NET! GOAL!!! What a header from " + cornerattacker + "!"
                    Case 4
                        pbp.Text = "The corner sails in... " + cornerattacker + " and " + cornerdefender + " go up for it... AND IT'S HEADED IN! " + cornerattacker + " with the goal!"
                    Case 5
                        pbp.Text = "The corner kick curls in... and it's headed in PERFECTLY! GOAL " + cornerattacker + "!!! The keeper never moved!"
                End Select
                pbp.Refresh()
                If vpossession = True Then
                    ' A goal counts as a shot, a shot on goal and a score for the visitor, and all
                    ' three scoreboard labels are rewritten from the new totals.
                    vshots = vshots + 1
                    vsog = vsog + 1
                    vscore = vscore + 1
                    ' For a visitor goal the sound depends on the third combo box of the Intro
                    ' form: index 1 plays the home goal sound and any other index plays the road
                    ' goal sound.
                    If Intro.ComboBox3.SelectedIndex = 1 Then
                        soundhomegoal()
                    Else
                        soundroadgoal()
                    End If
                    vsogsb.Text = vsog.ToString
                    ' vscore is assigned to Text without ToString, so this relies on Visual
                    ' Basic's implicit conversion to string.
                    vscoresb.Text = vscore
                    vshotssb.Text = vshots.ToString
                    ' A visitor goal shows the zonehgoal image, and a home goal shows zonevgoal.
                    Field.Image = My.Resources.zonehgoal
                Else
                    ' The home side's goal updates hshots, hsog and hscore and always plays the
                    ' home goal sound, whatever the Intro setting.
                    hshots = hshots + 1
                    hsog = hsog + 1
                    hscore = hscore + 1
                    soundhomegoal()
                    hsogsb.Text = hsog.ToString
                    hscoresb.Text = hscore
                    hshotssb.Text = hshots.ToString
                    Field.Image = My.Resources.zonevgoal
                End If
                ' With Goldengoal on, only Goldengoaled is raised, and the restart steps in the
                ' Else branch are skipped.
                If Goldengoal = True Then
                    Goldengoaled = True
                Else

                    ' Otherwise startplay is set, the form waits twice the speeed interval, and
                    ' only then does enablesubs run.
                    startplay = True
                    Delay(speeed * 2)
                    enablesubs()

                End If
                ' goalscorer has to be assigned before goalscoreid is called, because that routine
                ' takes no argument.
                goalscorer = cornerattacker
                goalscoreid()
                If vpossession = True Then
                    ' A scoring-summary row has five tab-separated parts: the clock, the score as
                    ' visitor - home, the scoring side's raw(3) value in parentheses, the word
                    ' GOAL, and the scorer. For example, a visitor goal with time.Text at 23:10
                    ' that makes it 2 - 1 adds 23:10, then 2 - 1, then the visitor's raw(3) value,
                    ' then GOAL and the attacker's name.
                    scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & vraw(3) & ") " & vbTab & "GOAL" & vbTab & cornerattacker)
                Else
                    scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & hraw(3) & ") " & vbTab & "GOAL" & vbTab & cornerattacker)
                End If
                scoringsummary.Refresh()
                ' Both assist holders are cleared, so the next play does not inherit a passer from
                ' before the goal.
                assistor1 = ""
                assistor = ""
                ' The full commentary line goes into the match summary after the scoring row, with
                ' a tab and a space between the clock and the text.
                Matchsummary.AppendText(Environment.NewLine & time.Text + vbTab + " " + pbp.Text)
                Matchsummary.Refresh()

                ' A pending automatic substitution for either side runs now. Each flag is cleared
                ' before its routine is called, and the Next button is disabled first; nothing in
                ' this branch enables it again.
                If vautosubtime = True Then
                    NEXTBUTTON.Enabled = False
                    vautosubtime = False
                    vautosub()
                End If
                If hautosubtime = True Then
                    NEXTBUTTON.Enabled = False
                    hautosubtime = False

                    hautosub()
                End If

            ' Own goal, B equal to 16 (1 chance in 36). The counters, sounds and images are the
            ' same as for the headed goal, with the score going to the attacking side.
            Case 16
                Select Case A
                    Case 1
                        pbp.Text = "The high cross comes in... OH NO! " + cornerdefender + " heads it INTO the defensive net!!! It's an own goal!"
                    Case 2
                        pbp.Text = "The low cross comes in... it's off " + cornerdefender + " and INTO THE NET for an own goal!!! DISASTER!"
                    Case 3
                        pbp.Text = "The corner sails in... headed by " + cornerdefender + "... OH IT'S IN THE NET!!! That's an own goal! Disaster!"
                    Case 4
                        pbp.Text = "The corner sails in... " + cornerattacker + " and " + cornerdefender + " go up for it... AND IT'S HEADED IN!!! An own goal off of " + cornerdefender + "!"
                    Case 5
                        pbp.Text = "The corner kick curls in... " + cornerattacker + " and " + cornerdefender + " go for it, AND IT'S HEADED IN!!! An own goal from " + cornerdefender + "! Oh my!"
                End Select
                pbp.Refresh()
                If vpossession = True Then
                    ' An own goal still adds a shot and a shot on goal to the attacking side's
                    ' totals, as well as the score.
                    vshots = vshots + 1
                    vsog = vsog + 1
                    vscore = vscore + 1
                    If Intro.ComboBox3.SelectedIndex = 1 Then
                        soundhomegoal()
                    Else
                        soundroadgoal()
                    End If
                    vsogsb.Text = vsog.ToString
                    vscoresb.Text = vscore
                    vshotssb.Text = vshots.ToString
                    Field.Image = My.Resources.zonehgoal
                Else
                    hshots = hshots + 1
                    hsog = hsog + 1
                    hscore = hscore + 1
                    hsogsb.Text = hsog.ToString
                    soundhomegoal()
                    hscoresb.Text = hscore
                    hshotssb.Text = hshots.ToString
                    Field.Image = My.Resources.zonevgoal
                End If
                ' This uses the same golden-goal rule as the headed goal, so the restart steps run
                ' only when Goldengoal is off.
                If Goldengoal = True Then
                    Goldengoaled = True
                Else
                    startplay = True
                    Delay(speeed * 2)
                    enablesubs()
                End If

                ' This branch neither sets goalscorer nor calls goalscoreid. The defender appears
                ' only in the summary row, followed by (OG).
                If vpossession = True Then
                    scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & vraw(3) & ") " & vbTab & "GOAL" & vbTab & cornerdefender & " (OG)")
                Else
                    scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & hraw(3) & ") " & vbTab & "GOAL" & vbTab & cornerdefender & " (OG)")
                End If
                scoringsummary.Refresh()
                assistor1 = ""
                assistor = ""
                Matchsummary.AppendText(Environment.NewLine & time.Text + vbTab + " " + pbp.Text)
                Matchsummary.Refresh()

                If vautosubtime = True Then
                    NEXTBUTTON.Enabled = False
                    vautosubtime = False
                    vautosub()
                End If
                If hautosubtime = True Then
                    NEXTBUTTON.Enabled = False
                    hautosubtime = False

                    hautosub()
                End If

            ' Shot from the edge of the area, B from 17 to 23 (7 in 36). No shot is resolved here:
            ' shotaction is raised, and the attacker keeps the ball in the attacking zone.
            Case 17 To 23
                Select Case A
                    Case 1
                        pbp.Text = "The kick comes in... top of the penalty area... " + cornerattacker + " has it, turns, and FIRES!"
                    Case 2
                        pbp.Text = "It's a short corner... top of the arc... " + cornerattacker + " looks and SHOOTS!"
                    Case 3
                        pbp.Text = "Short corner, over to " + cornerattacker + " who dribbles in and takes the SHOT!"
                    Case 4
                        pbp.Text = "The corner sails in... received by " + cornerattacker + " outside the box, who SHOOTS!"
                    Case 5
                        pbp.Text = "The corner kick curls in... top of the penalty area... " + cornerattacker + " takes possession and FIRES!"
                End Select
                ' The attacker is recorded as assistor1, and the clock is stopped for the shot.
                assistor1 = cornerattacker
                clockrun = False
                ' This line is logged before pbp.Refresh. Refresh only affects when the label
                ' repaints, not what is written to the summary.
                Matchsummary.AppendText(Environment.NewLine & time.Text + vbTab + " " + pbp.Text)
                Matchsummary.Refresh()
                shotaction = True
                pbp.Refresh()
                ' Zone 7 is used when the visitor attacks and zone 2 when the home side attacks.
                ' changezonegraphic is called after zone is set, so it sees the new value.
                If vpossession = True Then
                    zone = 7
                Else
                    zone = 2
                End If
                changezonegraphic()
            ' Save for another corner, B from 24 to 26 (3 in 36). The sound plays before the
            ' commentary line is chosen.
            Case 24 To 26
                soundhomePKgoal()
                Select Case A
                    Case 1
                        pbp.Text = "The kick comes in... and " + cornerkeeper + " steers it around the far post! That'll be another corner!"
                    Case 2
                        pbp.Text = "The kick curls in... and it's PUNCHED away by the keeper! " + cornerkeeper + "! It's over the bar for another corner!"
                    Case 3
                        pbp.Text = "The corner sails in... headed by " + cornerattacker + "... and " + cornerkeeper + " makes the save!  It's tipped over the bar for another corner!"
                    Case 4
                        pbp.Text = "The corner sails in... headed by " + cornerattacker + "... and it's tipped wide by the keeper! They'll have another corner!"
                    Case 5
                        pbp.Text = "The corner kick curls in... headed by " + cornerattacker + "... SAVE MADE by " + cornerkeeper + "! Punched wide for another corner!"
                End Select
                pbp.Refresh()
                If vpossession = True Then
                    ' A saved header counts as a shot and a shot on goal for the attackers, a save
                    ' for the defending side and a new corner for the attackers. For example, a
                    ' visitor corner adds one each to vshots, vsog, hsaves and vcorners.
                    vshots = vshots + 1
                    vsog = vsog + 1
                    hsaves = hsaves + 1
                    vcorners = vcorners + 1
                    vcornerssb.Text = vcorners
                    hsavessb.Text = hsaves
                    vsogsb.Text = vsog.ToString
                    vshotssb.Text = vshots.ToString
                    ' Both sides show the blank field image in this case.
                    Field.Image = My.Resources.zoneblank
                Else
                    hshots = hshots + 1
                    hsog = hsog + 1
                    vsaves = vsaves + 1
                    hcorners = hcorners + 1
                    hcornerssb.Text = hcorners
                    vsavessb.Text = vsaves
                    hsogsb.Text = hsog.ToString
                    hshotssb.Text = hshots.ToString
                    Field.Image = My.Resources.zoneblank
                End If
                ' Possession stays with the attacking side. The clock keeps running, zone is set
                ' to 4.5, and corneraction is raised.
                clockrun = True
                zone = 4.5
                corneraction = True
            ' Pass back out, B from 27 to 29 (3 in 36). The attacking side keeps the ball, no
            ' counter changes, and FACrollaction is raised.
            Case 27 To 29
                Select Case A
                    Case 1
                        pbp.Text = "Change in strategy, they pass it back out to " + cornerattacker + ", outside the box but still in scoring range..."
                    Case 2
                        pbp.Text = "They actually make a short pass instead! " + cornerattacker + " has is in striking range..."
                    Case 3
                        pbp.Text = "Pressure from the defense forces a pass out to " + cornerattacker + ", who can pass or shoot..."
                    Case 4
                        pbp.Text = "This defense is just relentless!... they pass it out to " + cornerattacker + " instead..."
                    Case 5
                        pbp.Text = "They'll pass it out, and look for a shot elsewhere... " + cornerattacker + " has it, thinking pass or shot..."
                End Select
                pbp.Refresh()
                assistor1 = cornerattacker
                If vpossession = True Then
                    zone = 7
                Else
                    zone = 2
                End If
                changezonegraphic()
                ' The clock keeps running here, unlike the shot case, where it stops.
                clockrun = True
                FACrollaction = True
            ' Defensive clearance, B from 30 to 35 (6 in 36). Possession switches, and the
            ' defender becomes assistor1.
            Case 30 To 35
                Select Case A
                    Case 1
                        pbp.Text = "The kick comes in... and it's HEADED out by the defense! Taken away by " + cornerdefender + "..."
                    Case 2
                        pbp.Text = "The kick curls in... and the defense heads it away!... " + cornerdefender + " comes away with it for the defense..."
                    Case 3
                        pbp.Text = "The corner sails in... " + cornerattacker + " and " + cornerdefender + " go up for it... The defender wins the challenge!  Going the other way..."
                    Case 4
                        pbp.Text = "The corner sails in... and " + cornerattacker + " MISSES on the header! " + cornerdefender + " runs it down and goes the other way..."
                    Case 5
                        pbp.Text = "The corner kick curls in... and " + cornerattacker + " MISSES on the header! " + cornerdefender + " takes it away and runs the ball upfield..."
                End Select
                pbp.Refresh()
                ' vpossession is read before balltohom or balltovis runs, so zone follows the side
                ' that took the corner: 7 after a visitor corner and 2 after a home corner, the
                ' same zones as the shot and pass-out cases.
                If vpossession = True Then
                    balltohom()
                    zone = 7
                    assistor1 = cornerdefender
                Else
                    balltovis()
                    zone = 2
                    assistor1 = cornerdefender
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
            ' Goal kick, B equal to 36 (1 in 36). Two more rolls decide whether someone is injured
            ' on the play, and who.
            Case 36 'injury or goal kick
                ' PC runs from 1 to 100, so the test PC < 18 is true for values 1 to 17, a 17%
                ' chance. PC1 is 1 or 2, which chooses with even odds whether the attacker or the
                ' defender is hurt.
                Dim PC As Integer = Dice.Next(1, 101)
                Dim PC1 As Integer = Dice.Next(1, 3)
                ' Both shoot controls are hidden on every path through this case.
                shooth.Visible = False
                shootv.Visible = False
                If PC < 18 Then 'injury time
                    ' PC1 = 1: the attacker is hurt. refstoppage grows by one, and the attacking
                    ' side loses a point of defense.
                    If PC1 = 1 Then
                        soundlongwhistle()
                        ' The commentary still announces a goal kick, so the field, assistor and
                        ' goalkickaction updates after the injury handling apply here too.
                        pbp.Text = "The corner sails in... players coming together, and everyone missed it!  That's a goal kick.  Wait, " + cornerattacker + " is down hurt, and will have to leave... " + cornerattacker + " will likely miss the next match as well."
                        refstoppage = refstoppage + 1
                        vsubbutton.Visible = True
                        If vpossession = True Then
                            ' vdefense is lowered before the ball goes to the home side, and the
                            ' clamp keeps it at 0 or above after repeated injuries.
                            vdefense = vdefense - 1
                            If vdefense < 0 Then vdefense = 0
                            balltohom()
                            ' The hurt player is found by comparing the name with column 1 of rows
                            ' 1 to 10 of the starters grid, stopping at the first match. The
                            ' matched row gets a leading hyphen in columns 1 and 3 and a
                            ' struck-out font in column 1. Row 0 is never compared, and if nothing
                            ' matches the grid is left as it is.
                            If cornerattacker = Visitorstarters.Rows(1).Cells(1).Value Then
                                Visitorstarters.Rows(1).Cells(1).Value = "-" & Visitorstarters.Rows(1).Cells(1).Value
                                Visitorstarters.Rows(1).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(1).Cells(3).Value = "-" & Visitorstarters.Rows(1).Cells(3).Value
                            ElseIf cornerattacker = Visitorstarters.Rows(2).Cells(1).Value Then
                                Visitorstarters.Rows(2).Cells(1).Value = "-" & Visitorstarters.Rows(2).Cells(1).Value
                                Visitorstarters.Rows(2).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(2).Cells(3).Value = "-" & Visitorstarters.Rows(2).Cells(3).Value
                            ElseIf cornerattacker = Visitorstarters.Rows(3).Cells(1).Value Then
                                Visitorstarters.Rows(3).Cells(1).Value = "-" & Visitorstarters.Rows(3).Cells(1).Value
                                Visitorstarters.Rows(3).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(3).Cells(3).Value = "-" & Visitorstarters.Rows(3).Cells(3).Value
                            ElseIf cornerattacker = Visitorstarters.Rows(4).Cells(1).Value Then
                                Visitorstarters.Rows(4).Cells(1).Value = "-" & Visitorstarters.Rows(4).Cells(1).Value
                                Visitorstarters.Rows(4).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(4).Cells(3).Value = "-" & Visitorstarters.Rows(4).Cells(3).Value
                            ElseIf cornerattacker = Visitorstarters.Rows(5).Cells(1).Value Then
                                Visitorstarters.Rows(5).Cells(1).Value = "-" & Visitorstarters.Rows(5).Cells(1).Value
                                Visitorstarters.Rows(5).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(5).Cells(3).Value = "-" & Visitorstarters.Rows(5).Cells(3).Value
                            ElseIf cornerattacker = Visitorstarters.Rows(6).Cells(1).Value Then
                                Visitorstarters.Rows(6).Cells(1).Value = "-" & Visitorstarters.Rows(6).Cells(1).Value
                                Visitorstarters.Rows(6).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(6).Cells(3).Value = "-" & Visitorstarters.Rows(6).Cells(3).Value
                            ElseIf cornerattacker = Visitorstarters.Rows(7).Cells(1).Value Then
                                Visitorstarters.Rows(7).Cells(1).Value = "-" & Visitorstarters.Rows(7).Cells(1).Value
                                Visitorstarters.Rows(7).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(7).Cells(3).Value = "-" & Visitorstarters.Rows(7).Cells(3).Value
                            ElseIf cornerattacker = Visitorstarters.Rows(8).Cells(1).Value Then
                                Visitorstarters.Rows(8).Cells(1).Value = "-" & Visitorstarters.Rows(8).Cells(1).Value
                                Visitorstarters.Rows(8).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(8).Cells(3).Value = "-" & Visitorstarters.Rows(8).Cells(3).Value
                            ElseIf cornerattacker = Visitorstarters.Rows(9).Cells(1).Value Then
                                Visitorstarters.Rows(9).Cells(1).Value = "-" & Visitorstarters.Rows(9).Cells(1).Value
                                Visitorstarters.Rows(9).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(9).Cells(3).Value = "-" & Visitorstarters.Rows(9).Cells(3).Value
                            ElseIf cornerattacker = Visitorstarters.Rows(10).Cells(1).Value Then
                                Visitorstarters.Rows(10).Cells(1).Value = "-" & Visitorstarters.Rows(10).Cells(1).Value
                                Visitorstarters.Rows(10).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(10).Cells(3).Value = "-" & Visitorstarters.Rows(10).Cells(3).Value
                            End If
                        Else
                            ' This mirrors the visitor branch: the home attacker is hurt, so the
                            ' ball goes to the visitor, hdefense drops by one with a floor of 0,
                            ' and homestarters is searched.
                            balltovis()
                            hdefense = hdefense - 1
                            If hdefense < 0 Then hdefense = 0
                            If cornerattacker = homestarters.Rows(1).Cells(1).Value Then
                                homestarters.Rows(1).Cells(1).Value = "-" & homestarters.Rows(1).Cells(1).Value
                                homestarters.Rows(1).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(1).Cells(3).Value = "-" & homestarters.Rows(1).Cells(3).Value
                            ElseIf cornerattacker = homestarters.Rows(2).Cells(1).Value Then
                                homestarters.Rows(2).Cells(1).Value = "-" & homestarters.Rows(2).Cells(1).Value
                                homestarters.Rows(2).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(2).Cells(3).Value = "-" & homestarters.Rows(2).Cells(3).Value
                            ElseIf cornerattacker = homestarters.Rows(3).Cells(1).Value Then
                                homestarters.Rows(3).Cells(1).Value = "-" & homestarters.Rows(3).Cells(1).Value
                                homestarters.Rows(3).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(3).Cells(3).Value = "-" & homestarters.Rows(3).Cells(3).Value
                            ElseIf cornerattacker = homestarters.Rows(4).Cells(1).Value Then
                                homestarters.Rows(4).Cells(1).Value = "-" & homestarters.Rows(4).Cells(1).Value
                                homestarters.Rows(4).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(4).Cells(3).Value = "-" & homestarters.Rows(4).Cells(3).Value
                            ElseIf cornerattacker = homestarters.Rows(5).Cells(1).Value Then
                                homestarters.Rows(5).Cells(1).Value = "-" & homestarters.Rows(5).Cells(1).Value
                                homestarters.Rows(5).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(5).Cells(3).Value = "-" & homestarters.Rows(5).Cells(3).Value
                            ElseIf cornerattacker = homestarters.Rows(6).Cells(1).Value Then
                                homestarters.Rows(6).Cells(1).Value = "-" & homestarters.Rows(6).Cells(1).Value
                                homestarters.Rows(6).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(6).Cells(3).Value = "-" & homestarters.Rows(6).Cells(3).Value
                            ElseIf cornerattacker = homestarters.Rows(7).Cells(1).Value Then
                                homestarters.Rows(7).Cells(1).Value = "-" & homestarters.Rows(7).Cells(1).Value
                                homestarters.Rows(7).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(7).Cells(3).Value = "-" & homestarters.Rows(7).Cells(3).Value
                            ElseIf cornerattacker = homestarters.Rows(8).Cells(1).Value Then
                                homestarters.Rows(8).Cells(1).Value = "-" & homestarters.Rows(8).Cells(1).Value
                                homestarters.Rows(8).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(8).Cells(3).Value = "-" & homestarters.Rows(8).Cells(3).Value
                            ElseIf cornerattacker = homestarters.Rows(9).Cells(1).Value Then
                                homestarters.Rows(9).Cells(1).Value = "-" & homestarters.Rows(9).Cells(1).Value
                                homestarters.Rows(9).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(9).Cells(3).Value = "-" & homestarters.Rows(9).Cells(3).Value
                            ElseIf cornerattacker = homestarters.Rows(10).Cells(1).Value Then
                                homestarters.Rows(10).Cells(1).Value = "-" & homestarters.Rows(10).Cells(1).Value
                                homestarters.Rows(10).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(10).Cells(3).Value = "-" & homestarters.Rows(10).Cells(3).Value
                            End If
                        End If
                        ' The visitor substitution offer is set up even when the hurt player is on
                        ' the home side. A remaining count of zero is detected only by this exact
                        ' label text; it hides the button and clears both selections.
                        If vsubstitutes.Text = "Substitutions remaining: 0" Then
                            vsubbutton.Visible = False
                            Visitorbench.ClearSelection()
                            Visitorstarters.ClearSelection()
                        Else
                            Visitorbench.ClearSelection()
                            Visitorstarters.ClearSelection()
                            ' With the visitor control selector at index 1, the button is hidden
                            ' and vautosubtime is raised so vautosub is called further down. Any
                            ' other index preselects starters row 10 and bench row 0 for a manual
                            ' swap.
                            If Intro.vcontrol.SelectedIndex = 1 Then
                                vsubbutton.Visible = False
                                vautosubtime = True
                            Else
                                ' Setting CurrentCell and Selected on row 10 needs the starters
                                ' grid to hold at least 11 rows and the bench at least one;
                                ' otherwise the index is out of range.
                                Visitorstarters.CurrentCell = Visitorstarters.Rows(10).Cells(1)
                                Visitorbench.CurrentCell = Visitorbench.Rows(0).Cells(1)
                                Visitorstarters.Rows(10).Selected = True
                                Visitorbench.Rows(0).Selected = True
                            End If
                        End If
                        ' The home side gets the same treatment, so after an injury both teams can
                        ' be offered a substitution.
                        hsubbutton.Visible = True
                        If hsubstitutes.Text = "Substitutions remaining: 0" Then
                            hsubbutton.Visible = False
                            homebench.ClearSelection()
                            homestarters.ClearSelection()
                        Else
                            homebench.ClearSelection()
                            homestarters.ClearSelection()
                            If Intro.hcontrol.SelectedIndex = 1 Then
                                hsubbutton.Visible = False
                                hautosubtime = True
                            Else
                                homestarters.CurrentCell = homestarters.Rows(10).Cells(1)
                                homebench.CurrentCell = homebench.Rows(0).Cells(1)
                                homestarters.Rows(10).Selected = True
                                homebench.Rows(0).Selected = True
                            End If
                        End If
                    Else
                        ' PC1 = 2: the defender is hurt. The ball still passes to the defending
                        ' side, but it is that side's defense value that drops, and the name is
                        ' searched in that side's grid.
                        soundlongwhistle()
                        pbp.Text = "The corner sails in... players coming together, and everyone missed it!  That's a goal kick.  Wait, " + cornerdefender + " is down hurt , and will have to leave... " + cornerdefender + " will likely miss the next match as well."
                        refstoppage = refstoppage + 1
                        vsubbutton.Visible = True
                        If vpossession = True Then
                            ' After a visitor corner the defender plays for the home side, so
                            ' hdefense drops, with a floor of 0, and homestarters is searched.
                            hdefense = hdefense - 1
                            If hdefense < 0 Then hdefense = 0
                            balltohom()
                            If cornerdefender = homestarters.Rows(1).Cells(1).Value Then
                                homestarters.Rows(1).Cells(1).Value = "-" & homestarters.Rows(1).Cells(1).Value
                                homestarters.Rows(1).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(1).Cells(3).Value = "-" & homestarters.Rows(1).Cells(3).Value
                            ElseIf cornerdefender = homestarters.Rows(2).Cells(1).Value Then
                                homestarters.Rows(2).Cells(1).Value = "-" & homestarters.Rows(2).Cells(1).Value
                                homestarters.Rows(2).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(2).Cells(3).Value = "-" & homestarters.Rows(2).Cells(3).Value
                            ElseIf cornerdefender = homestarters.Rows(3).Cells(1).Value Then
                                homestarters.Rows(3).Cells(1).Value = "-" & homestarters.Rows(3).Cells(1).Value
                                homestarters.Rows(3).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(3).Cells(3).Value = "-" & homestarters.Rows(3).Cells(3).Value
                            ElseIf cornerdefender = homestarters.Rows(4).Cells(1).Value Then
                                homestarters.Rows(4).Cells(1).Value = "-" & homestarters.Rows(4).Cells(1).Value
                                homestarters.Rows(4).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(4).Cells(3).Value = "-" & homestarters.Rows(4).Cells(3).Value
                            ElseIf cornerdefender = homestarters.Rows(5).Cells(1).Value Then
                                homestarters.Rows(5).Cells(1).Value = "-" & homestarters.Rows(5).Cells(1).Value
                                homestarters.Rows(5).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(5).Cells(3).Value = "-" & homestarters.Rows(5).Cells(3).Value
                            ElseIf cornerdefender = homestarters.Rows(6).Cells(1).Value Then
                                homestarters.Rows(6).Cells(1).Value = "-" & homestarters.Rows(6).Cells(1).Value
                                homestarters.Rows(6).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(6).Cells(3).Value = "-" & homestarters.Rows(6).Cells(3).Value
                            ElseIf cornerdefender = homestarters.Rows(7).Cells(1).Value Then
                                homestarters.Rows(7).Cells(1).Value = "-" & homestarters.Rows(7).Cells(1).Value
                                homestarters.Rows(7).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(7).Cells(3).Value = "-" & homestarters.Rows(7).Cells(3).Value
                            ElseIf cornerdefender = homestarters.Rows(8).Cells(1).Value Then
                                homestarters.Rows(8).Cells(1).Value = "-" & homestarters.Rows(8).Cells(1).Value
                                homestarters.Rows(8).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(8).Cells(3).Value = "-" & homestarters.Rows(8).Cells(3).Value
                            ElseIf cornerdefender = homestarters.Rows(9).Cells(1).Value Then
                                homestarters.Rows(9).Cells(1).Value = "-" & homestarters.Rows(9).Cells(1).Value
                                homestarters.Rows(9).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(9).Cells(3).Value = "-" & homestarters.Rows(9).Cells(3).Value
                            ElseIf cornerdefender = homestarters.Rows(10).Cells(1).Value Then
                                homestarters.Rows(10).Cells(1).Value = "-" & homestarters.Rows(10).Cells(1).Value
                                homestarters.Rows(10).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                homestarters.Rows(10).Cells(3).Value = "-" & homestarters.Rows(10).Cells(3).Value
                            End If


                        Else
                            ' After a home corner the hurt defender is a visitor, so vdefense
                            ' drops and Visitorstarters is searched.
                            balltovis()
                            vdefense = vdefense - 1
                            If vdefense < 0 Then vdefense = 0
                            If cornerdefender = Visitorstarters.Rows(1).Cells(1).Value Then
                                Visitorstarters.Rows(1).Cells(1).Value = "-" & Visitorstarters.Rows(1).Cells(1).Value
                                Visitorstarters.Rows(1).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(1).Cells(3).Value = "-" & Visitorstarters.Rows(1).Cells(3).Value
                            ElseIf cornerdefender = Visitorstarters.Rows(2).Cells(1).Value Then
                                Visitorstarters.Rows(2).Cells(1).Value = "-" & Visitorstarters.Rows(2).Cells(1).Value
                                Visitorstarters.Rows(2).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(2).Cells(3).Value = "-" & Visitorstarters.Rows(2).Cells(3).Value
                            ElseIf cornerdefender = Visitorstarters.Rows(3).Cells(1).Value Then
                                Visitorstarters.Rows(3).Cells(1).Value = "-" & Visitorstarters.Rows(3).Cells(1).Value
                                Visitorstarters.Rows(3).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(3).Cells(3).Value = "-" & Visitorstarters.Rows(3).Cells(3).Value
                            ElseIf cornerdefender = Visitorstarters.Rows(4).Cells(1).Value Then
                                Visitorstarters.Rows(4).Cells(1).Value = "-" & Visitorstarters.Rows(4).Cells(1).Value
                                Visitorstarters.Rows(4).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(4).Cells(3).Value = "-" & Visitorstarters.Rows(4).Cells(3).Value
                            ElseIf cornerdefender = Visitorstarters.Rows(5).Cells(1).Value Then
                                Visitorstarters.Rows(5).Cells(1).Value = "-" & Visitorstarters.Rows(5).Cells(1).Value
                                Visitorstarters.Rows(5).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(5).Cells(3).Value = "-" & Visitorstarters.Rows(5).Cells(3).Value
                            ElseIf cornerdefender = Visitorstarters.Rows(6).Cells(1).Value Then
                                Visitorstarters.Rows(6).Cells(1).Value = "-" & Visitorstarters.Rows(6).Cells(1).Value
                                Visitorstarters.Rows(6).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(6).Cells(3).Value = "-" & Visitorstarters.Rows(6).Cells(3).Value
                            ElseIf cornerdefender = Visitorstarters.Rows(7).Cells(1).Value Then
                                Visitorstarters.Rows(7).Cells(1).Value = "-" & Visitorstarters.Rows(7).Cells(1).Value
                                Visitorstarters.Rows(7).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(7).Cells(3).Value = "-" & Visitorstarters.Rows(7).Cells(3).Value
                            ElseIf cornerdefender = Visitorstarters.Rows(8).Cells(1).Value Then
                                Visitorstarters.Rows(8).Cells(1).Value = "-" & Visitorstarters.Rows(8).Cells(1).Value
                                Visitorstarters.Rows(8).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(8).Cells(3).Value = "-" & Visitorstarters.Rows(8).Cells(3).Value
                            ElseIf cornerdefender = Visitorstarters.Rows(9).Cells(1).Value Then
                                Visitorstarters.Rows(9).Cells(1).Value = "-" & Visitorstarters.Rows(9).Cells(1).Value
                                Visitorstarters.Rows(9).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(9).Cells(3).Value = "-" & Visitorstarters.Rows(9).Cells(3).Value
                            ElseIf cornerdefender = Visitorstarters.Rows(10).Cells(1).Value Then
                                Visitorstarters.Rows(10).Cells(1).Value = "-" & Visitorstarters.Rows(10).Cells(1).Value
                                Visitorstarters.Rows(10).Cells(1).Style.Font = New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                                Visitorstarters.Rows(10).Cells(3).Value = "-" & Visitorstarters.Rows(10).Cells(3).Value
                            End If
                        End If
                        ' The substitution setup for both teams repeats the one in the
                        ' attacker-injury branch.
                        If vsubstitutes.Text = "Substitutions remaining: 0" Then
                            vsubbutton.Visible = False
                            Visitorbench.ClearSelection()
                            Visitorstarters.ClearSelection()
                        Else
                            Visitorbench.ClearSelection()
                            Visitorstarters.ClearSelection()
                            If Intro.vcontrol.SelectedIndex = 1 Then
                                vsubbutton.Visible = False
                                vautosubtime = True
                            Else
                                Visitorstarters.CurrentCell = Visitorstarters.Rows(10).Cells(1)
                                Visitorbench.CurrentCell = Visitorbench.Rows(0).Cells(1)
                                Visitorstarters.Rows(10).Selected = True
                                Visitorbench.Rows(0).Selected = True
                            End If
                        End If
                        hsubbutton.Visible = True
                        If hsubstitutes.Text = "Substitutions remaining: 0" Then
                            hsubbutton.Visible = False
                            homebench.ClearSelection()
                            homestarters.ClearSelection()
                        Else
                            homebench.ClearSelection()
                            homestarters.ClearSelection()
                            If Intro.hcontrol.SelectedIndex = 1 Then
                                hsubbutton.Visible = False
                                hautosubtime = True
                            Else
                                homestarters.CurrentCell = homestarters.Rows(10).Cells(1)
                                homebench.CurrentCell = homebench.Rows(0).Cells(1)
                                homestarters.Rows(10).Selected = True
                                homebench.Rows(0).Selected = True
                            End If
                        End If
                    End If
                    ' This is the common tail of the injury path. The clock stays stopped,
                    ' goalkickaction is raised with the keeper as assistor1, and enablesubs is not
                    ' called, unlike the plain goal kick.
                    pbp.Refresh()
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()
                    assistor1 = cornerkeeper
                    clockrun = False
                    goalkickaction = True
                    ' The pause comes before the summary line is logged, so the injury text stays
                    ' on screen for twice the speeed interval first.
                    Delay(speeed * 2)
                    Matchsummary.AppendText(Environment.NewLine & time.Text + vbTab + " " + pbp.Text)
                    Matchsummary.Refresh()

                    ' Any automatic substitution queued above runs here, after the log entry.
                    If vautosubtime = True Then
                        NEXTBUTTON.Enabled = False
                        vautosubtime = False
                        vautosub()
                    End If
                    If hautosubtime = True Then
                        NEXTBUTTON.Enabled = False
                        hautosubtime = False

                        hautosub()
                    End If

                    ' This second pair repeats the check. Each flag was cleared just before its
                    ' call, so this pair acts only if the flag was set again after that point.
                    If vautosubtime = True Then
                        NEXTBUTTON.Enabled = False
                        vautosubtime = False
                        vautosub()
                    End If
                    If hautosubtime = True Then
                        NEXTBUTTON.Enabled = False
                        hautosubtime = False

                        hautosub()
                    End If
                Else
                    ' No injury, PC from 18 to 100: a plain goal kick for the defending side.
                    soundshortwhistle()
                    pbp.Text = "The corner sails in... players coming together, and everyone missed it!  That's a goal kick."
                    pbp.Refresh()
                    If vpossession = True Then
                        balltohom()
                    Else
                        balltovis()
                    End If

                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()
                    assistor1 = cornerkeeper
                    ' clockrun is True here but False on the injury path, so the clock keeps
                    ' running only when nobody was hurt.
                    clockrun = True
                    goalkickaction = True
                    Delay(speeed * 2)
                    enablesubs()
                End If
                ' Only the goal-kick case enables the Next button at its end, including after the
                ' automatic substitutions above disabled it. The other cases leave the button as
                ' they found it, except a goal with a pending automatic substitution, which leaves
                ' it disabled.
                NEXTBUTTON.Enabled = True

        End Select
    End Sub
End Class
