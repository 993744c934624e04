' Resolves one shot in a simulated soccer match by rolling dice against tables and then updating
' the form's shared state. The shooter's rating is found by name (assistor1) in the attacking
' side's starter table, shifted by homeroad and by any pending plus1bonus or plus2bonus. That
' rating and zone together decide whether the shot goes high, goes wide, is on net or is
' unstoppable. On-target shots then roll a 1–36 outcome: goals, saves graded by the defending
' keeper's rating, corners, keeper injuries, quick outlets, rebounds, late misses or the woodwork.
' Each path writes counters, scoreboard labels, the field image and the play-by-play text, and
' sets flags such as clockrun, goalkickaction, corneraction, savekick, shotaction and
' FACrollaction for the next step to read. A rebound leaves assistor1 and plus2bonus set, so the
' next call to checkshot shoots again with a bonus.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads vpossession, assistor1, zone, homeroad and the bonus flags as earlier play left them,
    ''' and returns nothing: every result lands in form fields and controls. assistor1 must hold a
    ''' name from row 1 of the attacking side's starter table for the rating lookup to find it.
    ''' </summary>
    Sub checkshot()
        ' Despite its name, defense ends up holding the shooter's rating. That is row 2 of the
        ' attacking side's starter table, in the column where row 1 matches assistor1, shifted by
        ' homeroad and any pending bonus. It starts at 0, so a name that matches no column gives a
        ' rating of 0.
        Dim defense As Integer
        Dim posit As String
        Dim assistortext As Integer
        Dim shottype As String
        Dim positrand As Integer
        Dim dice10 As Integer
        Dim savergroup, savervalue As Integer
        Dim injuryrand As Integer
        ' autogoal holds the 1–36 outcome roll, used only for on-target shots. assistortext (1–5)
        ' only chooses among message wordings and never affects counts.
        Dim autogoal As Integer
        Dim injuredtext As String
        Dim assistorgroup As String
        Dim savingplayer As String
        Dim numberplayer As Integer
        Dim shotbox, shotquality As Integer
        Dim shotcrossbar As Integer
        Dim assistorgroup2 As Integer
        Dim assistorgroup3 As String
        Dim attackerslot, reboundslot As Integer
        ' When vpossession is True the visitors are shooting, so the rating comes from
        ' Visitorstarters. The Else branch mirrors this with homestarters and reversed homeroad
        ' signs.
        If vpossession = True Then
            ' Columns 1 to 10 are searched in order and the first name match wins. Column 0 is
            ' never tried here; later code reads column 0 as the keeper.
            If assistor1 = Visitorstarters(1, 1).Value Then
                defense = CInt(Visitorstarters(2, 1).Value)
            ElseIf assistor1 = Visitorstarters(1, 2).Value Then
                defense = CInt(Visitorstarters(2, 2).Value)
            ElseIf assistor1 = Visitorstarters(1, 3).Value Then
                defense = CInt(Visitorstarters(2, 3).Value)
            ElseIf assistor1 = Visitorstarters(1, 4).Value Then
                defense = CInt(Visitorstarters(2, 4).Value)
            ElseIf assistor1 = Visitorstarters(1, 5).Value Then
                defense = CInt(Visitorstarters(2, 5).Value)
            ElseIf assistor1 = Visitorstarters(1, 6).Value Then
                defense = CInt(Visitorstarters(2, 6).Value)
            ElseIf assistor1 = Visitorstarters(1, 7).Value Then
                defense = CInt(Visitorstarters(2, 7).Value)
            ElseIf assistor1 = Visitorstarters(1, 8).Value Then
                defense = CInt(Visitorstarters(2, 8).Value)
            ElseIf assistor1 = Visitorstarters(1, 9).Value Then
                defense = CInt(Visitorstarters(2, 9).Value)
            ElseIf assistor1 = Visitorstarters(1, 10).Value Then
                defense = CInt(Visitorstarters(2, 10).Value)
            End If
            ' For a visiting shooter, homeroad of 3 or 4 adds 1 and 5 to 9 adds 2. A value of -3
            ' or -4 subtracts 1 and -5 to -9 subtracts 2. Values from -2 to 2, or beyond ±9, leave
            ' the rating unchanged.
            If homeroad = 3 Or homeroad = 4 Then
                defense = defense + 1
                ' The remap after +1 keeps the result at 4 or less when the base is 0–4, and takes
                ' away the gain for a base of 3. So 2 becomes 3, 3 becomes 4 and then back to 3,
                ' and 4 becomes 5 and then back to 4. A base above 4 is not remapped.
                If defense = 4 Then
                    defense = 3
                ElseIf defense = 5 Then
                    defense = 4
                End If
            ElseIf homeroad = 5 Or homeroad = 6 Or homeroad = 7 Or homeroad = 8 Or homeroad = 9 Then
                defense = defense + 2
                ' After +2 the remap gives 1 → 3, 2 → 4 → 3, 3 → 5 → 4 and 4 → 6 → 4. A boosted
                ' rating therefore ends at 4 or less whenever the base is 0–4.
                If defense = 4 Then
                    defense = 3
                ElseIf defense = 5 Or defense = 6 Then
                    defense = 4
                End If
            ElseIf homeroad = -3 Or homeroad = -4 Then
                defense = defense - 1
            ElseIf homeroad = -5 Or homeroad = -6 Or homeroad = -7 Or homeroad = -8 Or homeroad = -9 Then
                defense = defense - 2
            End If
            ' Only the lower bound is enforced after the homeroad shift. For example, a base of 1
            ' under the -2 penalty becomes -1 and is raised to 0.
            If defense < 0 Then
                defense = 0
            End If
        Else
            ' This is the same column 1–10 name lookup for a home shooter, against homestarters.
            If assistor1 = homestarters(1, 1).Value Then
                defense = CInt(homestarters(2, 1).Value)
            ElseIf assistor1 = homestarters(1, 2).Value Then
                defense = CInt(homestarters(2, 2).Value)
            ElseIf assistor1 = homestarters(1, 3).Value Then
                defense = CInt(homestarters(2, 3).Value)
            ElseIf assistor1 = homestarters(1, 4).Value Then
                defense = CInt(homestarters(2, 4).Value)
            ElseIf assistor1 = homestarters(1, 5).Value Then
                defense = CInt(homestarters(2, 5).Value)
            ElseIf assistor1 = homestarters(1, 6).Value Then
                defense = CInt(homestarters(2, 6).Value)
            ElseIf assistor1 = homestarters(1, 7).Value Then
                defense = CInt(homestarters(2, 7).Value)
            ElseIf assistor1 = homestarters(1, 8).Value Then
                defense = CInt(homestarters(2, 8).Value)
            ElseIf assistor1 = homestarters(1, 9).Value Then
                defense = CInt(homestarters(2, 9).Value)
            ElseIf assistor1 = homestarters(1, 10).Value Then
                defense = CInt(homestarters(2, 10).Value)
            End If
            ' For a home shooter the homeroad signs are reversed: negative values boost the rating
            ' and positive values lower it. The 3/4 and 5–9 bands and the remap to at most 4 are
            ' the same as for visitors.
            If homeroad = -3 Or homeroad = -4 Then
                defense = defense + 1
                If defense = 4 Then
                    defense = 3
                ElseIf defense = 5 Then
                    defense = 4
                End If
            ElseIf homeroad = -5 Or homeroad = -6 Or homeroad = -7 Or homeroad = -8 Or homeroad = -9 Then
                defense = defense + 2
                If defense = 4 Then
                    defense = 3
                ElseIf defense = 5 Or defense = 6 Then
                    defense = 4
                End If
            ElseIf homeroad = 3 Or homeroad = 4 Then
                defense = defense - 1
            ElseIf homeroad = 5 Or homeroad = 6 Or homeroad = 7 Or homeroad = 8 Or homeroad = 9 Then
                defense = defense - 2
            End If
            If defense < 0 Then
                defense = 0
            End If
        End If

        ' Each bonus flag is used once: it is cleared as soon as it is applied, so only this shot
        ' gets it. plus2bonus wins when both flags are set. Unlike the homeroad step, these
        ' additions are capped at 4; for example, a rating of 3 with plus2bonus becomes 5 and is
        ' cut to 4.
        If plus2bonus = True Then
            plus2bonus = False
            defense = defense + 2
            If defense > 4 Then
                defense = 4
            End If
        ElseIf plus1bonus = True Then
            plus1bonus = False
            defense = defense + 1
            If defense > 4 Then
                defense = 4
            End If
        End If

        ' shottype starts empty. A rating outside 0–4 matches no Case below and leaves it empty.
        ' An empty shottype is handled by the final Else branch, together with "ON NET".
        shottype = ""
        ' A single 1–100 roll picks the shot's direction from a table chosen by zone and rating.
        ' Odds improve as the rating rises, and as the zone group moves from 6/3 to 7/2 to any
        ' other zone.
        shotbox = Dice.Next(1, 101)
        ' Zones 6 and 3 use the harshest table. Example: at rating 2 a roll of 50 falls in 49–100,
        ' so the shot is ON NET. At that rating the split is 8% high, 40% wide and 52% on net.
        If zone = 6 Or zone = 3 Then
            Select Case defense
                Case Is = 0
                    shotquality = shotbox
                    If shotquality >= 1 And shotquality <= 28 Then
                        shottype = "HIGH"
                    ElseIf shotquality >= 29 And shotquality <= 79 Then
                        shottype = "WIDE"
                    ElseIf shotquality >= 80 And shotquality <= 100 Then
                        shottype = "ON NET"
                    End If
                Case Is = 1
                    shotquality = shotbox
                    If shotquality >= 1 And shotquality <= 17 Then
                        shottype = "HIGH"
                    ElseIf shotquality >= 18 And shotquality <= 66 Then
                        shottype = "WIDE"
                    ElseIf shotquality >= 67 And shotquality <= 100 Then
                        shottype = "ON NET"
                    End If
                Case Is = 2
                    shotquality = shotbox
                    If shotquality >= 1 And shotquality <= 8 Then
                        shottype = "HIGH"
                    ElseIf shotquality >= 9 And shotquality <= 48 Then
                        shottype = "WIDE"
                    ElseIf shotquality >= 49 And shotquality <= 100 Then
                        shottype = "ON NET"
                    End If
                Case Is = 3
                    shotquality = shotbox
                    If shotquality >= 1 And shotquality <= 3 Then
                        shottype = "HIGH"
                    ElseIf shotquality >= 4 And shotquality <= 35 Then
                        shottype = "WIDE"
                    ElseIf shotquality >= 36 And shotquality <= 100 Then
                        shottype = "ON NET"
                    End If
                ' At rating 4 this table has no high band: rolls 1–30 go wide and 31–100 are on
                ' net.
                Case Is = 4
                    shotquality = shotbox
                    If shotquality >= 1 And shotquality <= 30 Then
                        shottype = "WIDE"
                    ElseIf shotquality >= 31 And shotquality <= 100 Then
                        shottype = "ON NET"
                    End If
            End Select

        ElseIf zone = 7 Or zone = 2 Then
            Select Case defense
                Case Is = 0
                    shotquality = shotbox
                    If shotquality >= 1 And shotquality <= 17 Then
                        shottype = "HIGH"
                    ElseIf shotquality >= 18 And shotquality <= 59 Then
                        shottype = "WIDE"
                    ElseIf shotquality >= 60 And shotquality <= 100 Then
                        shottype = "ON NET"
                    End If
                Case Is = 1
                    shotquality = shotbox
                    If shotquality >= 1 And shotquality <= 17 Then
                        shottype = "HIGH"
                    ElseIf shotquality >= 18 And shotquality <= 42 Then
                        shottype = "WIDE"
                    ElseIf shotquality >= 43 And shotquality <= 100 Then
                        shottype = "ON NET"
                    End If
                Case Is = 2
                    shotquality = shotbox
                    If shotquality >= 1 And shotquality <= 8 Then
                        shottype = "HIGH"
                    ElseIf shotquality >= 9 And shotquality <= 27 Then
                        shottype = "WIDE"
                    ElseIf shotquality >= 28 And shotquality <= 100 Then
                        shottype = "ON NET"
                    End If
                Case Is = 3
                    shotquality = shotbox
                    If shotquality >= 1 And shotquality <= 3 Then
                        shottype = "HIGH"
                    ElseIf shotquality >= 4 And shotquality <= 17 Then
                        shottype = "WIDE"
                    ElseIf shotquality >= 18 And shotquality <= 98 Then
                        shottype = "ON NET"
                    ElseIf shotquality >= 99 And shotquality <= 100 Then
                        shottype = "AUTOGOAL"
                    End If
                Case Is = 4
                    shotquality = shotbox
                    If shotquality >= 1 And shotquality <= 14 Then
                        shottype = "WIDE"
                    ElseIf shotquality >= 15 And shotquality <= 96 Then
                        shottype = "ON NET"
                    ElseIf shotquality >= 97 And shotquality <= 100 Then
                        shottype = "AUTOGOAL"
                    End If
            End Select

        Else
            Select Case defense
                Case Is = 0
                    shotquality = shotbox
                    If shotquality >= 1 And shotquality <= 17 Then
                        shottype = "HIGH"
                    ElseIf shotquality >= 18 And shotquality <= 42 Then
                        shottype = "WIDE"
                    ElseIf shotquality >= 43 And shotquality <= 100 Then
                        shottype = "ON NET"
                    End If
                Case Is = 1
                    shotquality = shotbox
                    If shotquality >= 1 And shotquality <= 8 Then
                        shottype = "HIGH"
                    ElseIf shotquality >= 9 And shotquality <= 27 Then
                        shottype = "WIDE"
                    ElseIf shotquality >= 28 And shotquality <= 100 Then
                        shottype = "ON NET"
                    End If
                Case Is = 2
                    shotquality = shotbox
                    If shotquality >= 1 And shotquality <= 3 Then
                        shottype = "HIGH"
                    ElseIf shotquality >= 4 And shotquality <= 17 Then
                        shottype = "WIDE"
                    ElseIf shotquality >= 18 And shotquality <= 98 Then
                        shottype = "ON NET"
                    ElseIf shotquality >= 99 And shotquality <= 100 Then
                        shottype = "AUTOGOAL"
                    End If
                Case Is = 3
                    shotquality = shotbox
                    If shotquality >= 1 And shotquality <= 8 Then
                        shottype = "WIDE"
                    ElseIf shotquality >= 9 And shotquality <= 92 Then
                        shottype = "ON NET"
                    ElseIf shotquality >= 93 And shotquality <= 100 Then
                        shottype = "AUTOGOAL"
                    End If
                Case Is = 4
                    shotquality = shotbox
                    If shotquality >= 1 And shotquality <= 3 Then
                        shottype = "WIDE"
                    ElseIf shotquality >= 4 And shotquality <= 91 Then
                        shottype = "ON NET"
                    ElseIf shotquality >= 92 And shotquality <= 100 Then
                        shottype = "AUTOGOAL"
                    End If
            End Select
        End If

        ' shotcrossbar (1–10) only chooses the message for a high or wide miss. It changes no
        ' count and no possession.
        shotcrossbar = Dice.Next(1, 11)
        ' A high miss counts as a shot but not as a shot on goal. The ball goes to the other side
        ' and a goal kick is flagged.
        If shottype = "HIGH" Then
            Select Case shotcrossbar
                Case Is = 1
                    pbp.Text = "The shot sails too high! That's a goal kick."
                Case Is = 2
                    pbp.Text = "The shot floats high! That's a goal kick."
                Case Is = 3
                    pbp.Text = "The shot misses high! That's a goal kick."
                Case Is = 4
                    pbp.Text = "The shot goes high! That's a goal kick."
                Case Is = 5
                    pbp.Text = "JUST over the bar! That's a goal kick."
                Case Is = 6
                    pbp.Text = "The shot is high! That'll be a goal kick."
                Case Is = 7
                    pbp.Text = "No goal! The shot misses high!"
                Case Is = 8
                    pbp.Text = "No goal! The shot sailed high!"
                Case Is = 9
                    pbp.Text = "JUST over the bar! No goal!"
                Case Is = 10
                    pbp.Text = "OFF THE CROSSBAR! No goal!  It's in the stands for a goal kick."
            End Select

            pbp.Refresh()

            Field.Image = My.Resources.zoneblank
            Field.Refresh()

            ' A visitor miss is added to vshots and the ball goes home through balltohom. The
            ' sound for a visitor miss depends on the index selected in Intro.ComboBox3, while a
            ' home miss always plays soundroadPKgoal.
            If vpossession = True Then
                vshots = vshots + 1
                vshotssb.Text = vshots.ToString
                If Intro.ComboBox3.SelectedIndex = 1 Then
                    soundroadPKgoal()
                Else
                    soundhomePKgoal()
                End If
                balltohom()
            Else
                hshots = hshots + 1

                soundroadPKgoal()
                hshotssb.Text = hshots.ToString
                balltovis()
            End If
            ' The attacker and assistor names are cleared so the next play cannot reuse the
            ' shooter. goalkickaction tells the following step to take a goal kick.
            attacker = ""
            assistor = ""
            assistor1 = ""
            goalkickaction = True

            ' The pause here is speeed times 1; goals and second-stage misses wait twice that.
            ' Substitutions are re-enabled and the clock resumes only after the pause.
            Delay(CDec((speeed) * 1))
            enablesubs()
            clockrun = True

        ElseIf shottype = "WIDE" Then
            Select Case shotcrossbar
                Case Is = 1
                    pbp.Text = "The shot misses well wide! That's a goal kick."
                Case Is = 2
                    pbp.Text = "The shot misses wide! That's a goal kick."
                Case Is = 3
                    pbp.Text = "The shot misses left! That's a goal kick."
                Case Is = 4
                    pbp.Text = "The shot goes wide! That's a goal kick."
                Case Is = 5
                    pbp.Text = "JUST wide of the net! That's a goal kick."
                Case Is = 6
                    pbp.Text = "The shot is wide! That'll be a goal kick."
                Case Is = 7
                    pbp.Text = "No goal! The shot misses right!"
                Case Is = 8
                    pbp.Text = "No goal! The shot sailed wide!"
                Case Is = 9
                    pbp.Text = "JUST wide of the net! No goal!"
                Case Is = 10
                    pbp.Text = "OFF THE POST! No goal!  It's in the stands for a goal kick."
            End Select

            Field.Image = My.Resources.zoneblank
            Field.Refresh()

            pbp.Refresh()

            If vpossession = True Then
                vshots = vshots + 1
                vshotssb.Text = vshots.ToString

                If Intro.ComboBox3.SelectedIndex = 1 Then
                    soundroadPKgoal()
                Else
                    soundhomePKgoal()
                End If
                balltohom()
            Else
                hshots = hshots + 1

                hshotssb.Text = hshots.ToString

                soundroadPKgoal()
                balltovis()
            End If
            attacker = ""
            assistor = ""

            assistor1 = ""

            goalkickaction = True

            Delay(CDec(speeed * 1))
            enablesubs()
            clockrun = True
        ElseIf shottype = "AUTOGOAL" Then
            pbp.Text = "GOAL!!! An unstoppable shot from " & assistor1 & "!"

            ' A visitor goal plays soundhomegoal or soundroadgoal depending on Intro.ComboBox3's
            ' selected index. A home goal always plays soundhomegoal. The field shows zonehgoal
            ' for a visitor goal and zonevgoal for a home goal.
            If vpossession = True Then
                vshots = vshots + 1
                If Intro.ComboBox3.SelectedIndex = 1 Then
                    soundhomegoal()
                Else
                    soundroadgoal()
                End If

                vsog = vsog + 1
                vscore = vscore + 1
                vsogsb.Text = vsog.ToString
                vscoresb.Text = vscore
                vshotssb.Text = vshots.ToString
                Field.Image = My.Resources.zonehgoal

            Else
                hshots = hshots + 1
                soundhomegoal()
                hsog = hsog + 1
                hscore = hscore + 1
                hsogsb.Text = hsog.ToString
                hscoresb.Text = hscore
                hshotssb.Text = hshots.ToString
                Field.Image = My.Resources.zonevgoal
            End If

            ' In golden-goal mode the goal only sets Goldengoaled and skips the restart and the
            ' delay. Otherwise startplay is set so the next step restarts play, and substitutions
            ' return after a double delay.
            If Goldengoal = True Then
                Goldengoaled = True
            Else
                startplay = True
                Delay(CDec(speeed * 2))
                enablesubs()

            End If
            ' goalscorer must be set from assistor1 before goalscoreid runs. The summary lines
            ' below also read assistor1, so it is cleared only after both.
            goalscorer = assistor1
            goalscoreid()

            If vpossession = True Then
                ' The scoring summary line is tab-separated: clock, visitor-home score after the
                ' goal, the attacking side's vraw(3) or hraw(3) in parentheses, "GOAL", and the
                ' scorer's name.
                scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & vraw(3) & ") " & vbTab & "GOAL" & vbTab & assistor1)
            Else
                scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & hraw(3) & ") " & vbTab & "GOAL" & vbTab & assistor1)
            End If

            scoringsummary.Refresh()
            attacker = ""
            assistor = ""

            assistor1 = ""

            ' Matchsummary copies pbp.Text, so this line has to come after the goal message is
            ' written.
            Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
            Matchsummary.Refresh()
            ' A pending automatic substitution disables NEXTBUTTON, clears its own flag so it runs
            ' only once, and calls that side's auto-sub routine. Both sides can be handled after
            ' the same goal.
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
            ' On-target shots roll 1–36 to pick the outcome. 1–7 keeper roll, 8–10 goal, 11–12
            ' save with possible injury, 13–21 save and outlet, 22–30 corner, 31–33 rebound, 34–35
            ' miss, 36 woodwork.
            autogoal = Dice.Next(1, 37)
            assistortext = Dice.Next(1, 6)
            Select Case autogoal

                ' Cases 1–7 (7 chances in 36) rate the defending keeper. The keeper is column 0 of
                ' the defending side's starter table, and the rating is read from row 2.
                Case Is = 1, 2, 3, 4, 5, 6, 7

                    If vpossession = True Then
                        savingplayer = homestarters(1, 0).Value
                        savervalue = CInt(homestarters(2, 0).Value)

                        ' The keeper's home-field shift mirrors the shooter's. A home keeper gains
                        ' when homeroad is negative and a visiting keeper when it is positive: 1
                        ' point in the 3/4 band and 2 in the 5–9 band.
                        If homeroad = -3 Or homeroad = -4 Then
                            savervalue = savervalue + 1
                        ElseIf homeroad = -5 Or homeroad = -6 Or homeroad = -7 Or homeroad = -8 Or homeroad = -9 Then
                            savervalue = savervalue + 2
                        ElseIf homeroad = 3 Or homeroad = 4 Then
                            savervalue = savervalue - 1
                        ElseIf homeroad = 5 Or homeroad = 6 Or homeroad = 7 Or homeroad = 8 Or homeroad = 9 Then
                            savervalue = savervalue - 2
                        End If
                        ' The keeper rating is clamped to 6–10, so only the rows for 6, 7, 8, 9
                        ' and 10-and-up below can be reached. For example, an adjusted rating of
                        ' 11 becomes 10 and one of 4 becomes 6.
                        If savervalue > 10 Then
                            savervalue = 10
                        ElseIf savervalue < 6 Then
                            savervalue = 6
                        End If
                    Else
                        savingplayer = visitorstarters(1, 0).Value
                        savervalue = CInt(visitorstarters(2, 0).Value)

                        If homeroad = 3 Or homeroad = 4 Then
                            savervalue = savervalue + 1
                        ElseIf homeroad = 5 Or homeroad = 6 Or homeroad = 7 Or homeroad = 8 Or homeroad = 9 Then
                            savervalue = savervalue + 2
                        ElseIf homeroad = -3 Or homeroad = -4 Then
                            savervalue = savervalue - 1
                        ElseIf homeroad = -5 Or homeroad = -6 Or homeroad = -7 Or homeroad = -8 Or homeroad = -9 Then
                            savervalue = savervalue - 2
                        End If
                        If savervalue > 10 Then
                            savervalue = 10
                        ElseIf savervalue < 6 Then
                            savervalue = 6
                        End If
                    End If
                    ' savergroup (1–100) picks save (S), corner (C) or goal (G) from the row for
                    ' the keeper's rating. posit starts as "S", so a roll that matches no range
                    ' counts as a save.
                    savergroup = Dice.Next(1, 101)

                    positrand = savervalue
                    posit = "S"

                    ' Higher keeper ratings shift weight from goal to save. Example: at rating 8 a
                    ' roll of 50 lands in 43–72, a corner. At rating 10 the split is 73% save, 19%
                    ' corner and 8% goal; at rating 6 it is 17%, 25% and 58%.
                    Select Case positrand
                        Case -10 To 4
                            Select Case savergroup
                                Case 1 To 3
                                    posit = "S"
                                Case 4 To 17
                                    posit = "C"
                                Case 18 To 100
                                    posit = "G"
                            End Select
                        Case Is = 5
                            Select Case savergroup
                                Case 1 To 9
                                    posit = "S"
                                Case 10 To 29
                                    posit = "C"
                                Case 30 To 100
                                    posit = "G"
                            End Select
                        Case Is = 6
                            Select Case savergroup
                                Case 1 To 17
                                    posit = "S"
                                Case 18 To 42
                                    posit = "C"
                                Case 43 To 100
                                    posit = "G"
                            End Select
                        Case Is = 7
                            Select Case savergroup
                                Case 1 To 28
                                    posit = "S"
                                Case 29 To 58
                                    posit = "C"
                                Case 59 To 100
                                    posit = "G"
                            End Select
                        Case Is = 8
                            Select Case savergroup
                                Case 1 To 42
                                    posit = "S"
                                Case 43 To 72
                                    posit = "C"
                                Case 73 To 100
                                    posit = "G"
                            End Select
                        Case Is = 9
                            Select Case savergroup
                                Case 1 To 59
                                    posit = "S"
                                Case 60 To 84
                                    posit = "C"
                                Case 85 To 100
                                    posit = "G"
                            End Select
                        Case 10 To 100000
                            Select Case savergroup
                                Case 1 To 73
                                    posit = "S"
                                Case 74 To 92
                                    posit = "C"
                                Case 93 To 100
                                    posit = "G"
                            End Select
                    End Select

                    ' A goal from the keeper roll follows the same steps as the unstoppable goal
                    ' above. The one difference is that NEXTBUTTON is re-enabled first, then
                    ' disabled again if an auto-sub is pending.
                    If posit = "G" Then

                        Select Case assistortext
                            Case Is = 1
                                pbp.Text = "GOAL!!! " & assistor1 & "! What a tremendous blast just inside the upper corner!"
                            Case Is = 2
                                pbp.Text = "GOAL!!! " & assistor1 & "! Right on the mark with that one!"
                            Case Is = 3
                                pbp.Text = "GOAL!!! " & assistor1 & "! A cracking shot just past the diving keeper!"
                            Case Is = 4
                                pbp.Text = "GOAL!!! " & assistor1 & "! Oh my! The keeper had no chance on that one!"
                            Case Is = 5
                                pbp.Text = "GOAL!!! " & assistor1 & "! The keeper got a piece, but it wasn't enough to stop the effort!"
                        End Select
                        If vpossession = True Then
                            If Intro.ComboBox3.SelectedIndex = 1 Then
                                soundhomegoal()
                            Else
                                soundroadgoal()
                            End If

                            vshots = vshots + 1
                            vsog = vsog + 1
                            vscore = vscore + 1
                            vsogsb.Text = vsog.ToString
                            vscoresb.Text = vscore
                            vshotssb.Text = vshots.ToString
                            Field.Image = My.Resources.zonehgoal

                        Else
                            hshots = hshots + 1
                            hsog = hsog + 1
                            soundhomegoal()
                            hscore = hscore + 1
                            hsogsb.Text = hsog.ToString
                            hscoresb.Text = hscore
                            hshotssb.Text = hshots.ToString
                            Field.Image = My.Resources.zonevgoal
                        End If

                        If Goldengoal = True Then
                            Goldengoaled = True
                        Else
                            startplay = True
                            Delay(CDec(speeed * 2))
                            enablesubs()

                        End If
                        goalscorer = assistor1
                        goalscoreid()

                        If vpossession = True Then
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & vraw(3) & ") " & vbTab & "GOAL" & vbTab & assistor1)
                        Else
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & hraw(3) & ") " & vbTab & "GOAL" & vbTab & assistor1)
                        End If

                        scoringsummary.Refresh()

                        assistor1 = ""
                        assistor = ""
                        NEXTBUTTON.Enabled = True
                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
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

                    ElseIf posit = "S" Then
                        If vpossession = True Then
                            savingplayer = homestarters(1, 0).Value
                            numberplayer = CInt(homestarters(2, 0).Value)
                        Else
                            savingplayer = visitorstarters(1, 0).Value
                            numberplayer = CInt(visitorstarters(2, 0).Value)
                        End If
                        Select Case assistortext
                            Case Is = 1
                                pbp.Text = "SAVE made by " & savingplayer & "!"
                            Case Is = 2
                                pbp.Text = savingplayer & " makes the save!"
                            Case Is = 3
                                pbp.Text = savingplayer & " is there to make the save!"
                            Case Is = 4
                                pbp.Text = savingplayer & " makes the DIVING save!"
                            Case Is = 5
                                pbp.Text = "SAVE MADE! " & savingplayer & " comes up with it!"
                        End Select

                        pbp.Refresh()
                        soundhomePKgoal()
                        If vpossession = True Then

                            zone = 8

                            Field.Image = My.Resources.zonehgoalie
                            vshots = vshots + 1
                            hsaves = hsaves + 1
                            hsavessb.Text = hsaves.ToString
                            vshotssb.Text = vshots.ToString
                            vshotssb.Refresh()
                            vsog = vsog + 1
                            vsogsb.Text = vsog.ToString
                            vsogsb.Refresh()
                            hsavessb.Refresh()
                            balltohom()
                        Else

                            zone = 1
                            Field.Image = My.Resources.zonevgoalie
                            hshots = hshots + 1
                            vsaves = vsaves + 1
                            vsavessb.Text = vsaves.ToString
                            hshotssb.Text = hshots.ToString
                            hshotssb.Refresh()
                            hsog = hsog + 1
                            hsogsb.Text = hsog.ToString
                            hsogsb.Refresh()
                            vsavessb.Refresh()

                            balltovis()

                        End If
                        clockrun = True
                        savekick = True

                    ElseIf posit = "C" Then

                        ' dice10 takes values 1–9, one for each corner message below.
                        dice10 = Dice.Next(1, 10)
                        soundhomePKgoal()
                        If vpossession = True Then
                            savingplayer = homestarters(1, 0).Value
                            vshots = vshots + 1
                            vsog = vsog + 1
                            vcorners = vcorners + 1

                            hsaves = hsaves + 1
                        Else
                            savingplayer = visitorstarters(1, 0).Value
                            hshots = hshots + 1
                            hsog = hsog + 1
                            hcorners = hcorners + 1

                            vsaves = vsaves + 1
                        End If
                        Select Case dice10
                            Case Is = 1
                                pbp.Text = "The shot is partially blocked by a defender, and it's over the goal line for a corner kick!"
                                If vpossession = True Then
                                    vsog = vsog - 1
                                    hsaves = hsaves - 1
                                Else
                                    hsog = hsog - 1
                                    vsaves = vsaves - 1

                                End If

                            Case Is = 2
                                pbp.Text = savingplayer & " DIVES... and tips it just wide! That's a corner kick!"
                            Case Is = 3
                                pbp.Text = "What a save with the fingertips! " & savingplayer & "! That'll be a corner kick!"

                            Case Is = 4
                                pbp.Text = "A DIVING save tips the ball wide of the post! " & savingplayer & " was fooled, but recovered! It'll be a corner kick!"
                            Case Is = 5
                                pbp.Text = savingplayer & " stretches for a MAGNIFICENT save, tipping the ball wide! Corner kick forthcoming!"
                            Case Is = 6
                                pbp.Text = "SUPERB save by the keeper, tipping the ball just over the bar! That's a corner kick!"
                            Case Is = 7
                                pbp.Text = "ROCKET shot SAVED by the keeper! It's tipped wide for the corner kick!"

                            Case Is = 8
                                pbp.Text = savingplayer & " comes out and gets a piece of it, sending the shot wide! That'll be a corner kick!"

                            Case Is = 9
                                pbp.Text = "BLOCKED by a DIVING defender, and it's over the goal line for a corner kick!"

                                If vpossession = True Then
                                    vsog = vsog - 1
                                    hsaves = hsaves - 1
                                Else
                                    hsog = hsog - 1
                                    vsaves = vsaves - 1

                                End If
                        End Select

                        ' The shooter markers shooth and shootv are hidden and the field image is
                        ' blanked, because play restarts from the corner.
                        shooth.Visible = False
                        shootv.Visible = False
                        Field.Image = My.Resources.zoneblank
                        Field.Refresh()
                        pbp.Refresh()

                        ' All the counters are written to their labels only here, after the block
                        ' adjustment above has changed them.
                        vsogsb.Text = vsog
                        hsogsb.Text = hsog
                        vsavessb.Text = vsaves
                        hsavessb.Text = hsaves

                        vshotssb.Text = vshots

                        hshotssb.Text = hshots

                        vcornerssb.Text = vcorners

                        ' zone 4 and corneraction hand the next step a corner kick. shotaction is
                        ' cleared so no further shot is pending.
                        zone = 4
                        hcornerssb.Text = hcorners

                        vsogsb.Refresh()
                        zone = 4
                        hsogsb.Refresh()
                        vsavessb.Refresh()
                        hsavessb.Refresh()
                        vshotssb.Refresh()
                        hshotssb.Refresh()
                        corneraction = True

                        Delay(CDec(speeed * 2))
                        enablesubs()
                        shotaction = False

                        shooth.Visible = False

                        shootv.Visible = False
                        NEXTBUTTON.Enabled = True
                        clockrun = True
                    End If

                ' Cases 8–10 (3 chances in 36) are goals with no keeper roll. They use the same
                ' counting, golden-goal, summary and auto-sub steps as the other goal paths.
                Case Is = 8, 9, 10
                    Select Case assistortext
                        Case Is = 1
                            pbp.Text = "GOAL!!! " & assistor1 & "! What a tremendous blast just inside the upper corner!"
                        Case Is = 2
                            pbp.Text = "GOAL!!! " & assistor1 & "! Right on the mark with that one!"
                        Case Is = 3
                            pbp.Text = "GOAL!!! " & assistor1 & "! A cracking shot just past the diving keeper!"
                        Case Is = 4
                            pbp.Text = "GOAL!!! " & assistor1 & "! Oh my! The keeper had no chance on that one!"
                        Case Is = 5
                            pbp.Text = "GOAL!!! " & assistor1 & "! The keeper got a piece, but it wasn't enough to stop the effort!"
                    End Select

                    If vpossession = True Then
                        vshots = vshots + 1
                        vsog = vsog + 1
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundhomegoal()
                        Else
                            soundroadgoal()
                        End If
                        vscore = vscore + 1
                        vsogsb.Text = vsog.ToString
                        vscoresb.Text = vscore
                        vshotssb.Text = vshots.ToString
                        Field.Image = My.Resources.zonehgoal

                    Else
                        hshots = hshots + 1
                        hsog = hsog + 1
                        soundhomegoal()
                        hscore = hscore + 1
                        hsogsb.Text = hsog.ToString
                        hscoresb.Text = hscore
                        hshotssb.Text = hshots.ToString
                        Field.Image = My.Resources.zonevgoal
                    End If

                    If Goldengoal = True Then
                        Goldengoaled = True
                    Else
                        startplay = True
                        Delay(CDec(speeed * 2))
                        enablesubs()

                    End If
                    goalscorer = assistor1
                    goalscoreid()

                    If vpossession = True Then
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & vraw(3) & ") " & vbTab & "GOAL" & vbTab & assistor1)
                    Else
                        scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & vscore.ToString & " - " & hscore.ToString & vbTab & " (" & hraw(3) & ") " & vbTab & "GOAL" & vbTab & assistor1)
                    End If
                    scoringsummary.Refresh()

                    Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                    Matchsummary.Refresh()
                    NEXTBUTTON.Enabled = True
                    assistor1 = ""
                    assistor = ""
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

                ' Cases 11–12 are saves that may injure the keeper. savingplayer is the defending
                ' keeper, and injuredtext is the defending bench's column 5 name, which the
                ' condition below checks.
                Case Is = 11, 12
                    injuryrand = Dice.Next(1, 101)
                    If vpossession = True Then
                        savingplayer = homestarters(1, 0).Value
                        injuredtext = homebench(1, 5).Value
                    Else
                        savingplayer = visitorstarters(1, 0).Value
                        injuredtext = Visitorbench(1, 5).Value
                    End If

                    ' The keeper stays on if the roll is above 17, if the defending side's bench
                    ' slot 5 name starts with "-" or is empty (no backup keeper), or if either
                    ' side's label reads exactly "Substitutions remaining: 0". The test compares
                    ' label text, so changing that wording changes this rule.
                    If injuryrand > 17 Or Microsoft.VisualBasic.Left(injuredtext, 1) = "-" Or injuredtext = "" Or hsubstitutes.Text = "Substitutions remaining: 0" Or vsubstitutes.Text = "Substitutions remaining: 0" Then
                        ' The keeper is unhurt, so the save is counted exactly like a plain save:
                        ' same zone, same change of possession, savekick set. Only the message
                        ' differs.
                        soundhomePKgoal()
                        Select Case assistortext
                            Case Is = 1
                                pbp.Text = "SAVE made by " & savingplayer & "! Ooh! " & savingplayer & " took a boot to the head, but seems to be okay!"
                            Case Is = 2
                                pbp.Text = savingplayer & " makes the save! OUCH! " & savingplayer & " took a boot to the chest, but seems to be okay!"
                            Case Is = 3
                                pbp.Text = savingplayer & " is there to make the save! OH! " & savingplayer & " took a boot to the head, but seems to be okay!"
                            Case Is = 4
                                pbp.Text = savingplayer & " makes the DIVING save! Ooh! " & savingplayer & " hit the ground hard, but seems to be okay!"
                            Case Is = 5
                                pbp.Text = "SAVE MADE! " & savingplayer & " comes up with it! OW! " & savingplayer & " took a boot to the chest, but seems to be okay!"
                        End Select

                        pbp.Refresh()
                        If vpossession = True Then

                            zone = 8

                            Field.Image = My.Resources.zonehgoalie
                            vshots = vshots + 1
                            hsaves = hsaves + 1
                            hsavessb.Text = hsaves.ToString
                            vshotssb.Text = vshots.ToString
                            vshotssb.Refresh()
                            vsog = vsog + 1
                            vsogsb.Text = vsog.ToString
                            vsogsb.Refresh()
                            hsavessb.Refresh()
                            balltohom()
                        Else

                            zone = 1
                            Field.Image = My.Resources.zonevgoalie
                            hshots = hshots + 1
                            vsaves = vsaves + 1
                            vsavessb.Text = vsaves.ToString
                            hshotssb.Text = hshots.ToString
                            hshotssb.Refresh()
                            hsog = hsog + 1
                            hsogsb.Text = hsog.ToString
                            hsogsb.Refresh()
                            vsavessb.Refresh()

                            balltovis()

                        End If
                        clockrun = True
                        savekick = True

                    Else
                        ' On the injury path the save is still counted. refstoppage grows by one,
                        ' a long whistle sounds, and goalieisinjured is set so the next step can
                        ' deal with the keeper.
                        soundhomePKgoal()
                        soundlongwhistle()
                        Select Case assistortext
                            Case Is = 1
                                pbp.Text = "SAVE made by " & savingplayer & "! Ooh! " & savingplayer & " took a boot to the head, and seems to be hurt rather badly!"
                            Case Is = 2
                                pbp.Text = savingplayer & " makes the save! OUCH! " & savingplayer & " took a boot to the chest, and is down and out!"
                            Case Is = 3
                                pbp.Text = savingplayer & " is there to make the save! OH! " & savingplayer & " took a boot to the head, and is down!"
                            Case Is = 4
                                pbp.Text = savingplayer & " makes the DIVING save! Ooh! " & savingplayer & " hit the ground hard, and appears to be hurt!"
                            Case Is = 5
                                pbp.Text = "SAVE MADE! " & savingplayer & " comes up with it! OW! " & savingplayer & " took a boot to the chest, and is down!"
                        End Select
                        refstoppage = refstoppage + 1

                        pbp.Refresh()

                        If vpossession = True Then

                            zone = 8

                            Field.Image = My.Resources.zonehgoalie
                            vshots = vshots + 1
                            hsaves = hsaves + 1
                            hsavessb.Text = hsaves.ToString
                            vshotssb.Text = vshots.ToString
                            vshotssb.Refresh()
                            vsog = vsog + 1
                            vsogsb.Text = vsog.ToString
                            vsogsb.Refresh()
                            hsavessb.Refresh()
                            balltohom()
                            ' hdefense is decremented after the home keeper's injury save.
                            hdefense = hdefense - 1

                        Else

                            zone = 1
                            Field.Image = My.Resources.zonevgoalie
                            hshots = hshots + 1
                            vsaves = vsaves + 1
                            vsavessb.Text = vsaves.ToString
                            hshotssb.Text = hshots.ToString
                            hshotssb.Refresh()
                            hsog = hsog + 1
                            hsogsb.Text = hsog.ToString
                            hsogsb.Refresh()
                            vsavessb.Refresh()

                            balltovis()

                        End If
                        ' Unlike every other outcome, clockrun stays False here, so time does not
                        ' run until the injury is handled.
                        clockrun = False

                        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                        Matchsummary.Refresh()
                        goalieisinjured = True
                        NEXTBUTTON.Enabled = True

                    End If
                ' Cases 13–21 are saves that the keeper distributes at once. The defending side
                ' gets the ball, and the outfield player chosen below becomes assistor1 for the
                ' counterattack.
                Case Is = 13, 14, 15, 16, 17, 18, 19, 20, 21
                    ' attackerslot picks column 1–5 of the defending starter table. A name
                    ' starting with "-" is skipped by trying columns 1, 2, 3, 4, 5 and then 6 in
                    ' turn; column 6 is taken without a further check.
                    attackerslot = Dice.Next(1, 6)
                    If vpossession = True Then
                        ' zone is set to 7 when visitors were shooting and to 2 when the home side
                        ' was. changezonegraphic below draws it.
                        zone = 7
                        vshots = vshots + 1
                        hsaves = hsaves + 1
                        hsavessb.Text = hsaves.ToString
                        vshotssb.Text = vshots.ToString
                        vshotssb.Refresh()
                        vsog = vsog + 1
                        vsogsb.Text = vsog.ToString
                        vsogsb.Refresh()
                        hsavessb.Refresh()
                        savingplayer = homestarters(1, 0).Value
                        attacker = homestarters(1, attackerslot).Value
                        If attacker.Substring(0, 1) = "-" Then
                            attacker = homestarters(1, 1).Value
                            If attacker.Substring(0, 1) = "-" Then
                                attacker = homestarters(1, 2).Value
                                If attacker.Substring(0, 1) = "-" Then
                                    attacker = homestarters(1, 3).Value
                                    If attacker.Substring(0, 1) = "-" Then
                                        attacker = homestarters(1, 4).Value
                                        If attacker.Substring(0, 1) = "-" Then
                                            attacker = homestarters(1, 5).Value
                                            If attacker.Substring(0, 1) = "-" Then
                                                attacker = homestarters(1, 6).Value
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Else
                        zone = 2
                        hshots = hshots + 1
                        vsaves = vsaves + 1
                        hshotssb.Text = hshots.ToString
                        vsavessb.Text = vsaves.ToString
                        hsog = hsog + 1
                        hsogsb.Text = hsog.ToString
                        hshotssb.Refresh()
                        hsogsb.Refresh()
                        vsavessb.Refresh()
                        savingplayer = visitorstarters(1, 0).Value
                        attacker = visitorstarters(1, attackerslot).Value
                        If attacker.Substring(0, 1) = "-" Then
                            attacker = visitorstarters(1, 1).Value
                            If attacker.Substring(0, 1) = "-" Then
                                attacker = visitorstarters(1, 2).Value
                                If attacker.Substring(0, 1) = "-" Then
                                    attacker = visitorstarters(1, 3).Value
                                    If attacker.Substring(0, 1) = "-" Then
                                        attacker = visitorstarters(1, 4).Value
                                        If attacker.Substring(0, 1) = "-" Then
                                            attacker = visitorstarters(1, 5).Value
                                            If attacker.Substring(0, 1) = "-" Then
                                                attacker = visitorstarters(1, 6).Value
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    soundhomePKgoal()
                    Select Case assistortext
                        Case Is = 1
                            pbp.Text = "SAVE made by " & savingplayer & "!!! Wasting no time, " & savingplayer & " passes up to " & attacker & "..."
                        Case Is = 2
                            pbp.Text = savingplayer & " makes an easy save!  Quickly, " & savingplayer & " passes up to " & attacker & "..."
                        Case Is = 3
                            pbp.Text = savingplayer & " is there to make the punch save!  The rebound goes the other way to " & attacker & "..."
                        Case Is = 4
                            pbp.Text = savingplayer & " makes the DIVING save!  Quickly back upright, " & savingplayer & " passes up to " & attacker & "..."
                        Case Is = 5
                            pbp.Text = "SAVE MADE! " & savingplayer & " distributes quickly up to " & attacker & "..."
                    End Select
                    ' changezonegraphic runs only after zone and the message are set. The ball
                    ' then goes to the keeper's side.
                    changezonegraphic()
                    If vpossession = True Then
                        balltohom()
                    Else
                        balltovis()
                    End If

                    ' The receiver is passed on through assistor1, and FACrollaction makes the
                    ' next step continue play with that player. comingofffreekick is cleared.
                    assistor1 = attacker

                    FACrollaction = True

                    comingofffreekick = False
                    clockrun = True
                ' Cases 22–30 are corners with the same counts, the same undo for rolls 1 and 9,
                ' and the same label refresh and flags as the corner from the keeper roll. Here
                ' injuredtext only holds the keeper's name for the message.
                Case Is = 22, 23, 24, 25, 26, 27, 28, 29, 30
                    dice10 = Dice.Next(1, 10)
                    If vpossession = True Then
                        injuredtext = homestarters(1, 0).Value
                        vshots = vshots + 1
                        vsog = vsog + 1
                        vcorners = vcorners + 1

                        hsaves = hsaves + 1
                    Else
                        injuredtext = visitorstarters(1, 0).Value
                        hshots = hshots + 1
                        hsog = hsog + 1
                        hcorners = hcorners + 1

                        vsaves = vsaves + 1
                    End If
                    soundhomePKgoal()
                    Select Case dice10
                        Case Is = 1
                            pbp.Text = "The shot is partially blocked by a defender, and it's over the goal line for a corner kick!"
                            If vpossession = True Then
                                vsog = vsog - 1
                                hsaves = hsaves - 1
                            Else
                                hsog = hsog - 1
                                vsaves = vsaves - 1

                            End If

                        Case Is = 2
                            pbp.Text = injuredtext & " DIVES... and tips it just wide! That's a corner kick!"
                        Case Is = 3
                            pbp.Text = "What a save with the fingertips! " & injuredtext & "! That'll be a corner kick!"

                        Case Is = 4
                            pbp.Text = "A DIVING save tips the ball wide of the post! " & injuredtext & " was fooled, but recovered! It'll be a corner kick!"
                        Case Is = 5
                            pbp.Text = injuredtext & " stretches for a MAGNIFICENT save, tipping the ball wide! Corner kick forthcoming!"
                        Case Is = 6
                            pbp.Text = "SUPERB save by the keeper, tipping the ball just over the bar! That's a corner kick!"
                        Case Is = 7
                            pbp.Text = "ROCKET shot SAVED by the keeper! It's tipped wide for the corner kick!"

                        Case Is = 8
                            pbp.Text = injuredtext & " comes out and gets a piece of it, sending the shot wide! That'll be a corner kick!"

                        Case Is = 9
                            pbp.Text = "BLOCKED by a DIVING defender, and it's over the goal line for a corner kick!"

                            If vpossession = True Then
                                vsog = vsog - 1
                                hsaves = hsaves - 1
                            Else
                                hsog = hsog - 1
                                vsaves = vsaves - 1

                            End If
                    End Select

                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()
                    pbp.Refresh()

                    vsogsb.Text = vsog
                    hsogsb.Text = hsog
                    vsavessb.Text = vsaves
                    hsavessb.Text = hsaves

                    vshotssb.Text = vshots

                    hshotssb.Text = hshots

                    vcornerssb.Text = vcorners

                    hcornerssb.Text = hcorners
                    vsogsb.Refresh()
                    zone = 4
                    hsogsb.Refresh()
                    vsavessb.Refresh()
                    hsavessb.Refresh()
                    vshotssb.Refresh()
                    hshotssb.Refresh()
                    corneraction = True

                    Delay(CDec(speeed * 2))
                    enablesubs()
                    shotaction = False

                    shooth.Visible = False

                    shootv.Visible = False
                    NEXTBUTTON.Enabled = True
                    clockrun = True
                Case Is = 31, 32, 33
                    ' On a rebound, reboundslot picks column 8–10 of the shooting side's own
                    ' starter table. When a name starts with "-" it falls back through columns 10,
                    ' 9, 8, 7 and finally 6.
                    reboundslot = Dice.Next(8, 11)
                    ' The save is counted, but possession does not change: neither balltohom nor
                    ' balltovis is called, so the same side shoots again.
                    If vpossession = True Then
                        zone = 8
                        vshots = vshots + 1
                        hsaves = hsaves + 1
                        hsavessb.Text = hsaves.ToString
                        vshotssb.Text = vshots.ToString
                        vshotssb.Refresh()
                        vsog = vsog + 1
                        vsogsb.Text = vsog.ToString
                        vsogsb.Refresh()
                        hsavessb.Refresh()
                        assistorgroup = visitorstarters(1, reboundslot).Value
                        If assistorgroup.Substring(0, 1) = "-" Then
                            assistorgroup = visitorstarters(1, 10).Value
                            If assistorgroup.Substring(0, 1) = "-" Then
                                assistorgroup = visitorstarters(1, 9).Value
                                If assistorgroup.Substring(0, 1) = "-" Then
                                    assistorgroup = visitorstarters(1, 8).Value
                                    If assistorgroup.Substring(0, 1) = "-" Then
                                        assistorgroup = visitorstarters(1, 7).Value
                                        If assistorgroup.Substring(0, 1) = "-" Then
                                            assistorgroup = visitorstarters(1, 6).Value
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Else
                        zone = 1
                        hshots = hshots + 1
                        vsaves = vsaves + 1
                        hshotssb.Text = hshots.ToString
                        vsavessb.Text = vsaves.ToString
                        hsog = hsog + 1
                        hsogsb.Text = hsog.ToString
                        hshotssb.Refresh()
                        hsogsb.Refresh()
                        vsavessb.Refresh()
                        assistorgroup = homestarters(1, reboundslot).Value
                        If assistorgroup.Substring(0, 1) = "-" Then
                            assistorgroup = homestarters(1, 10).Value
                            If assistorgroup.Substring(0, 1) = "-" Then
                                assistorgroup = homestarters(1, 9).Value
                                If assistorgroup.Substring(0, 1) = "-" Then
                                    assistorgroup = homestarters(1, 8).Value
                                    If assistorgroup.Substring(0, 1) = "-" Then
                                        assistorgroup = homestarters(1, 7).Value
                                        If assistorgroup.Substring(0, 1) = "-" Then
                                            assistorgroup = homestarters(1, 6).Value
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                    soundhomePKgoal()
                    Select Case assistortext
                        Case Is = 1
                            pbp.Text = "SAVE MADE! Rebound to " & assistorgroup & ", who SHOOTS!"
                        Case Is = 2
                            pbp.Text = "SAVE MADE! Rebound right to " & assistorgroup & ", who SHOOTS!"
                        Case Is = 3
                            pbp.Text = "SAVE MADE! Rebound to " & assistorgroup & ", who FIRES!"
                        Case Is = 4
                            pbp.Text = "SAVE MADE! The rebound is right to " & assistorgroup & ", who SHOOTS!"
                        Case Is = 5
                            pbp.Text = "SAVE MADE! The rebound is right to " & assistorgroup & ", who FIRES!"
                    End Select
                    ' changezonegraphic draws the zone 8 or 1 set above. NEXTBUTTON is enabled so
                    ' the follow-up shot can be triggered.
                    changezonegraphic()

                    NEXTBUTTON.Enabled = True

                    ' The rebounder becomes assistor1 and plus2bonus is set, so the next checkshot
                    ' rates that player 2 higher, capped at 4. If zone is still 8 or 1, a rating
                    ' of 2 becomes 4: on net rises from 81% to 88% and unstoppable from 2% to 9%.
                    ' shotaction marks a shot as pending.
                    assistor1 = assistorgroup
                    plus2bonus = True
                    shotaction = True
                    ' The rebound message is logged now, before the follow-up shot writes a new
                    ' pbp.Text.
                    Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                    Matchsummary.Refresh()

                ' In cases 34–35 the on-target shot is still scored as a plain miss. It counts as
                ' a shot but not a shot on goal, the ball changes side, a goal kick is flagged,
                ' and the delay is doubled.
                Case Is = 34, 35
                    Select Case assistortext
                        Case Is = 1
                            pbp.Text = "...and the shot misses well wide! That's a goal kick."
                        Case Is = 2
                            pbp.Text = "...and the shot misses right! That's a goal kick."
                        Case Is = 3
                            pbp.Text = "...and the shot misses left! That's a goal kick."
                        Case Is = 4
                            pbp.Text = "...and the shot goes wide! That's a goal kick."
                        Case Is = 5
                            pbp.Text = "...just wide of the net! That's a goal kick."
                    End Select
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()
                    pbp.Refresh()

                    If vpossession = True Then
                        vshots = vshots + 1
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadPKgoal()
                        Else
                            soundhomePKgoal()
                        End If
                        vshotssb.Text = vshots.ToString
                        balltohom()
                    Else
                        hshots = hshots + 1

                        soundroadPKgoal()
                        hshotssb.Text = hshots.ToString
                        balltovis()
                    End If
                    attacker = ""
                    assistor = ""
                    assistor1 = ""
                    goalkickaction = True

                    Delay(CDec(speeed * 2))
                    enablesubs()
                    clockrun = True
                ' Case 36 sends the shot off the woodwork. The defending side takes the ball
                ' through a player from columns 1–5, falling back through columns 1 to 5 when a
                ' name starts with "-". The shot is not added to any counter.
                Case Is = 36
                    soundhomePKgoal()
                    assistorgroup2 = Dice.Next(1, 6)
                    If vpossession = True Then
                        assistorgroup3 = homestarters(1, assistorgroup2).Value
                        If assistorgroup3.Substring(0, 1) = "-" Then
                            assistorgroup3 = homestarters(1, 1).Value
                            If assistorgroup3.Substring(0, 1) = "-" Then
                                assistorgroup3 = homestarters(1, 2).Value
                                If assistorgroup3.Substring(0, 1) = "-" Then
                                    assistorgroup3 = homestarters(1, 3).Value
                                    If assistorgroup3.Substring(0, 1) = "-" Then
                                        assistorgroup3 = homestarters(1, 4).Value
                                        If assistorgroup3.Substring(0, 1) = "-" Then
                                            assistorgroup3 = homestarters(1, 5).Value

                                        End If
                                    End If
                                End If
                            End If
                        End If

                    Else

                        assistorgroup3 = visitorstarters(1, assistorgroup2).Value
                        If assistorgroup3.Substring(0, 1) = "-" Then
                            assistorgroup3 = visitorstarters(1, 1).Value
                            If assistorgroup3.Substring(0, 1) = "-" Then
                                assistorgroup3 = visitorstarters(1, 2).Value
                                If assistorgroup3.Substring(0, 1) = "-" Then
                                    assistorgroup3 = visitorstarters(1, 3).Value
                                    If assistorgroup3.Substring(0, 1) = "-" Then
                                        assistorgroup3 = visitorstarters(1, 4).Value
                                        If assistorgroup3.Substring(0, 1) = "-" Then
                                            assistorgroup3 = visitorstarters(1, 5).Value

                                        End If
                                    End If
                                End If
                            End If
                        End If

                    End If
                    Select Case assistortext
                        Case Is = 1
                            pbp.Text = "OFF THE CROSSBAR! Taken away by " & assistorgroup3 & "!..."
                        Case Is = 2
                            pbp.Text = "OFF THE NEAR POST! Taken away by " & assistorgroup3 & "!..."
                        Case Is = 3
                            pbp.Text = "OFF THE FAR POST! Taken away by " & assistorgroup3 & "!..."
                        Case Is = 4
                            pbp.Text = "IT'S OFF THE BAR! Taken away by " & assistorgroup3 & "!..."
                        Case Is = 5
                            pbp.Text = "OFF THE POST! Taken away by " & assistorgroup3 & "!..."
                    End Select
                    ' As after a save, zone becomes 8 or 1 and the ball goes to the defending side
                    ' before changezonegraphic redraws.
                    If vpossession = True Then
                        zone = 8
                        balltohom()
                    Else
                        zone = 1
                        balltovis()

                    End If

                    changezonegraphic()
                    clockrun = True
                    FACrollaction = True
                    ' The defender who took the ball becomes assistor1, FACrollaction continues
                    ' play with that player, and starter is cleared.
                    assistor1 = assistorgroup3
                    starter = ""
            End Select
            ' Every on-target outcome ends by repainting the play-by-play label.
            pbp.Refresh()

        End If
    End Sub
End Class
