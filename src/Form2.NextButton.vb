' Drives the match one step per press of NEXTBUTTON. A single handler tests form-level flags in a
' fixed priority order and runs only the first branch whose flag is set. That branch usually
' clears its own flag and sets the one for the next step, so successive clicks walk through
' kick-off, open play, set pieces, penalties and the shootout. Player availability is read from
' the starters and bench grids, where a name beginning with "-" is treated as unavailable and
' drawn struck out. Some branches call the handler again after a Delay to chain steps without a
' click.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every NEXT press and is also re-entered directly with Nothing for both arguments;
    ''' neither argument is read. Each call acts on at most one branch of the ElseIf chain, so the
    ''' order of that chain decides which pending event wins when several flags are set at once.
    ''' </summary>
    Private Sub NEXTBUTTON_Click(sender As Object, e As EventArgs) Handles NEXTBUTTON.Click
        ' The button is turned off first so a second click cannot start another step while this
        ' one runs its delays. The tail of the method turns it back on unless the clock text has
        ' become "FT".
        NEXTBUTTON.Enabled = False
        'SELECTION RESETS:
        If vpksubs = True Or pkwalkup = True Then
            'do nothing
        Else
            ' Selections in the visitors' grids are kept while a shootout substitution or a
            ' shootout kicker choice is pending (vpksubs or pkwalkup), because those branches read
            ' Visitorstarters.CurrentRow. Otherwise any leftover highlight is cleared.
            Visitorbench.ClearSelection()
            Visitorstarters.ClearSelection()
        End If
        If hpksubs = True Or pkwalkup = True Then
            'do nothing
        Else
            ' The same rule for the home grids, keyed on hpksubs and pkwalkup, so a pending home
            ' choice survives until its branch reads homestarters.CurrentRow.
            homebench.ClearSelection()
            homestarters.ClearSelection()
        End If
        ' Repainting now lets the cleared selections show before the rest of the step runs,
        ' instead of only after the handler returns.
        homebench.Refresh()
        homestarters.Refresh()
        Visitorbench.Refresh()
        Visitorstarters.Refresh()
        ' Both substitution buttons are hidden at the start of every step.
        vsubbutton.Visible = False
        hsubbutton.Visible = False


        'GAME START:

        If startplay = True Then

            ' Kick-off state: the free-kick marker is cleared, zone is set to 4.5 with the zonem
            ' field image, and the shoot buttons are hidden before either side is chosen to start.
            comingofffreekick = False
            zone = 4.5
            Field.Image = My.Resources.zonem
            startplay = False
            NEXTBUTTON.Enabled = False
            shooth.Visible = False
            shootv.Visible = False


            'HOME TEAM GAME START
            If time.Text = "0'" And vballinsecondhalf = True Then
                ' Picks the kick-off taker from the home starters' name column (column 1). Rows 6,
                ' 7, 8, 5 and 9 are tried in that order, skipping any name that begins with "-".
                ' Row 4 is taken without a check if all five are unavailable. Example: with rows 6
                ' and 7 dashed and row 8 available, starter is the row 8 name.
                starter = homestarters.Item(1, 6).Value
                If starter.Substring(0, 1) = "-" Then
                    starter = homestarters.Item(1, 7).Value
                    If starter.Substring(0, 1) = "-" Then
                        starter = homestarters.Item(1, 8).Value
                        If starter.Substring(0, 1) = "-" Then
                            starter = homestarters.Item(1, 5).Value
                            If starter.Substring(0, 1) = "-" Then
                                starter = homestarters.Item(1, 9).Value
                                If starter.Substring(0, 1) = "-" Then
                                    starter = homestarters.Item(1, 4).Value
                                End If
                            End If
                        End If
                    End If
                End If
                ' hraw(0) supplies the home team's label in this and every later home narration
                ' line.
                pbp.Text = starter & " will start play for " & hraw(0) & "..."
                soundshortwhistle()
                ' Possession is handed to the home side before the kick-off is narrated, so the
                ' following kick-off designation branch reads vpossession as False and passes
                ' among home starters.
                balltohom()
                pbp.Refresh()
                ' startattack makes the next click run the kick-off designation branch. assistor
                ' keeps the kick-off taker's name.
                startattack = True
                NEXTBUTTON.Enabled = True
                assistor = starter

                'VISITING TEAM GAME START
            ElseIf time.Text = "0'" And vballinsecondhalf = False Then
                ' Visitor mirror of the home kick-off: the same 6, 7, 8, 5, 9, 4 row order is used
                ' on Visitorstarters, and the ball goes to the visitors.
                starter = Visitorstarters.Item(1, 6).Value
                If starter.Substring(0, 1) = "-" Then
                    starter = Visitorstarters.Item(1, 7).Value
                    If starter.Substring(0, 1) = "-" Then
                        starter = Visitorstarters.Item(1, 8).Value
                        If starter.Substring(0, 1) = "-" Then
                            starter = Visitorstarters.Item(1, 5).Value
                            If starter.Substring(0, 1) = "-" Then
                                starter = Visitorstarters.Item(1, 9).Value
                                If starter.Substring(0, 1) = "-" Then
                                    starter = Visitorstarters.Item(1, 4).Value
                                End If
                            End If
                        End If
                    End If
                End If
                pbp.Text = starter & " will start play for " & vraw(0) & "..."
                soundshortwhistle()
                balltovis()
                pbp.Refresh()
                startattack = True
                NEXTBUTTON.Enabled = True
                assistor = starter

            Else
                'GAME RESTART AFTER HALFTIME:
                If time.Text = "HT" Then time.Text = timer & "'"
                ' The side not in possession restarts. When vpossession is True the ball goes to
                ' home and a home starter is chosen with the same fallback row order; otherwise
                ' the visitors restart.
                If vpossession = True Then
                    balltohom()
                    starter = homestarters.Item(1, 6).Value
                    If starter.Substring(0, 1) = "-" Then
                        starter = homestarters.Item(1, 7).Value
                        If starter.Substring(0, 1) = "-" Then
                            starter = homestarters.Item(1, 8).Value
                            If starter.Substring(0, 1) = "-" Then
                                starter = homestarters.Item(1, 5).Value
                                If starter.Substring(0, 1) = "-" Then
                                    starter = homestarters.Item(1, 9).Value
                                    If starter.Substring(0, 1) = "-" Then
                                        starter = homestarters.Item(1, 4).Value
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' The restart uses "will restart for" instead of "will start play for". It
                    ' otherwise sets the same flags as a kick-off, so the next click again runs
                    ' kick-off designation.
                    pbp.Text = starter & " will restart for " & hraw(0) & "..."
                    soundshortwhistle()
                    balltohom()
                    pbp.Refresh()
                    startattack = True
                    NEXTBUTTON.Enabled = True
                    assistor = starter
                Else
                    ' Visitors restart when the home side held possession; the taker is found with
                    ' the same row order on Visitorstarters.
                    balltovis()
                    starter = Visitorstarters.Item(1, 6).Value
                    If starter.Substring(0, 1) = "-" Then
                        starter = Visitorstarters.Item(1, 7).Value
                        If starter.Substring(0, 1) = "-" Then
                            starter = Visitorstarters.Item(1, 8).Value
                            If starter.Substring(0, 1) = "-" Then
                                starter = Visitorstarters.Item(1, 5).Value
                                If starter.Substring(0, 1) = "-" Then
                                    starter = Visitorstarters.Item(1, 9).Value
                                    If starter.Substring(0, 1) = "-" Then
                                        starter = Visitorstarters.Item(1, 4).Value
                                    End If
                                End If
                            End If
                        End If
                    End If
                    pbp.Text = starter & " will restart for " & vraw(0) & "..."
                    soundshortwhistle()
                    balltovis()
                    pbp.Refresh()
                    startattack = True
                    NEXTBUTTON.Enabled = True
                    assistor = starter
                End If
            End If

            'CONTINUE PLAY:
        ElseIf FACrollaction = True Then
            ' The flag is cleared before FACAction runs. Only a later assignment brings the next
            ' click back to open play.
            FACrollaction = False
            FACAction()
            ' FACtype is read right after FACAction returns and selects the follow-up action. Any
            ' value other than the six listed strings, including an empty one, falls through to
            ' tacklenums.
            If FACtype = "PASS1" Then
                PASS1action()
            ElseIf FACtype = "PASS2" Then
                PASS2action()
            ElseIf FACtype = "PASS3" Then
                PASS3action()
            ElseIf FACtype = "TACKLE" Then
                TACKLEaction()
            ElseIf FACtype = "PASS1W" Then
                pass1waction()
            ElseIf FACtype = "PASS0" Then
                PASS0action()
            Else
                tacklenums()
            End If

            'KICK OFF DESIGNATION:
        ElseIf startattack = True Then
            ' Kick-off designation: the taker plays the ball back to a teammate, and open play is
            ' armed for the next click.
            startattack = False
            If vpossession = True Then
                ' closing starts as "-" so the loop draws at least once. It rerolls until the
                ' drawn name is not dashed and differs from starter. Taking Dice.Next's upper
                ' bound as exclusive (the 1 To 100 cases further down rely on the same), roll is 2
                ' to 7 and d1 is a row from 1 to 6. Example: roll 5 reads row 4.
                Dim closing As String = "-"
                While closing = "-" Or attacker = starter
                    Dim roll As Integer
                    Dim d1 As Integer
                    roll = Dice.Next(2, 8)
                    d1 = roll - 1
                    attacker = Visitorstarters.Item(1, d1).Value
                    closing = attacker.Substring(0, 1)
                End While
                pbp.Text = starter & " sends it back to " & attacker & "..."
                ' The receiver becomes assistor1, the name later branches use as the player on the
                ' ball.
                assistor1 = attacker
                ' The zone set here differs by side: 4 when visitors receive and 5 when home
                ' receives (below). Both sit next to the 4.5 set at kick-off.
                zone = 4
            Else
                ' Home mirror of the visitor draw: rows 1 to 6 of homestarters, rerolled past
                ' dashed names and the kick-off taker.
                Dim closing As String = "-"
                While closing = "-" Or attacker = starter
                    Dim roll As Integer
                    Dim d1 As Integer
                    roll = Dice.Next(2, 8)
                    d1 = roll - 1
                    attacker = homestarters.Item(1, d1).Value
                    closing = attacker.Substring(0, 1)
                End While
                pbp.Text = starter & " sends it back to " & attacker & "..."
                assistor1 = attacker
                zone = 5
            End If
            ' changezonegraphic redraws the field for the new zone. clockrun False keeps
            ' clockmotion from running at the end of this click. FACrollaction sends the next
            ' click into open play.
            changezonegraphic()
            clockrun = False
            FACrollaction = True
            ' Every narrated event is logged as a new line of clock text, a tab, a space and the
            ' pbp text, e.g. "0'", tab, " ", then "... sends it back to ...".
            Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
            Matchsummary.Refresh()

            'SHOT CHECK
        ElseIf shotaction = True Then
            ' Cleared before checkshot so a shot is checked once per queued flag.
            shotaction = False
            checkshot()

            'GOAL KICK SELECTION
        ElseIf goalkickaction = True Then
            ' The flag is cleared before Goalkickpre, so the goal kick setup runs once per time
            ' the flag is set.
            goalkickaction = False
            Goalkickpre()

            'SENDS KICK TO GOALKICK **IF COMINGFROMGOALKICK THEN GOALKICK IF SHOT CHECK SAYS SO
        ElseIf goalkickpost = True Then
            ' goalkickpost is not cleared in this branch. It stays set until other code clears it,
            ' and while it is set none of the branches below it can run.
            goalkickpostaction()

            'SAVEKICK SELECTION
        ElseIf savekick = True Then
            ' Cleared before savekickaction runs, matching the other set-piece branches.
            savekick = False
            savekickaction()

            'SUB-OUT FOR INJURIES (GOALIE):
        ElseIf goalieisinjured = True Then
            ' Goalkeeper injury: the flag is cleared and refstoppage counts one more stoppage
            ' before the substitution is made.
            goalieisinjured = False
            refstoppage = refstoppage + 1
            Dim starteroff As String
            Dim subkeeper As String
            Dim subrating As String
            soundhorn()
            ' The side in possession has its keeper replaced. The starter in row 0 is swapped with
            ' the bench player in row 5, whose rating is read from bench column 2.
            If vpossession = True Then
                starteroff = Visitorstarters.Item(1, 0).Value
                subkeeper = Visitorbench.Item(1, 5).Value
                subrating = Visitorbench.Item(2, 5).Value
                pbp.Text = subkeeper & " races out onto the field..."
                ' Remaining substitutions exist only as label text. Each exact value from 6 to 1
                ' steps down by one, and any other text, including "0", is left as it is, so the
                ' keeper change still happens when the count already reads zero.
                If vsubstitutes.Text = "Substitutions remaining: 6" Then
                    vsubstitutes.Text = "Substitutions remaining: 5"
                ElseIf vsubstitutes.Text = "Substitutions remaining: 5" Then
                    vsubstitutes.Text = "Substitutions remaining: 4"
                ElseIf vsubstitutes.Text = "Substitutions remaining: 4" Then
                    vsubstitutes.Text = "Substitutions remaining: 3"
                ElseIf vsubstitutes.Text = "Substitutions remaining: 3" Then
                    vsubstitutes.Text = "Substitutions remaining: 2"
                ElseIf vsubstitutes.Text = "Substitutions remaining: 2" Then
                    vsubstitutes.Text = "Substitutions remaining: 1"
                ElseIf vsubstitutes.Text = "Substitutions remaining: 1" Then
                    vsubstitutes.Text = "Substitutions remaining: 0"
                Else
                End If
                ' Row 0 of the starters grid holds the keeper name (column 1) and rating (column
                ' 2). The outgoing keeper moves to bench row 5 with a "-" prefix, so later dash
                ' checks treat that bench slot as used. Bench column 3 is set to "-" as well.
                Visitorstarters.Item(1, 0).Value = subkeeper
                Visitorbench.Item(1, 5).Value = "-" & starteroff
                Visitorstarters.Item(1, 0).Value = subkeeper
                Visitorstarters.Item(2, 0).Value = subrating
                ' The strikeout font is the visual counterpart of the "-" prefix on the bench
                ' name.
                Visitorbench.Item(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                Visitorbench.Item(3, 5).Value = "-"
                Visitorbench.Refresh()

            Else
                ' Home mirror: homestarters row 0 is replaced by homebench row 5, and the home
                ' label is decremented the same way.
                starteroff = homestarters.Item(1, 0).Value
                subkeeper = homebench.Item(1, 5).Value
                subrating = homebench.Item(2, 5).Value
                pbp.Text = subkeeper & " races out onto the field..."
                If hsubstitutes.Text = "Substitutions remaining: 6" Then
                    hsubstitutes.Text = "Substitutions remaining: 5"
                ElseIf hsubstitutes.Text = "Substitutions remaining: 5" Then
                    hsubstitutes.Text = "Substitutions remaining: 4"
                ElseIf hsubstitutes.Text = "Substitutions remaining: 4" Then
                    hsubstitutes.Text = "Substitutions remaining: 3"
                ElseIf hsubstitutes.Text = "Substitutions remaining: 3" Then
                    hsubstitutes.Text = "Substitutions remaining: 2"
                ElseIf hsubstitutes.Text = "Substitutions remaining: 2" Then
                    hsubstitutes.Text = "Substitutions remaining: 1"
                ElseIf hsubstitutes.Text = "Substitutions remaining: 1" Then
                    hsubstitutes.Text = "Substitutions remaining: 0"
                Else
                End If
                homestarters.Item(1, 0).Value = subkeeper
                homebench.Item(1, 5).Value = "-" & starteroff
                homestarters.Item(1, 0).Value = subkeeper
                homestarters.Item(2, 0).Value = subrating
                homebench.Item(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                homebench.Item(3, 5).Value = "-"
                homebench.Refresh()

            End If
            ' Both substitution labels are repainted whichever side changed, then the event is
            ' logged.
            pbp.Refresh()
            hsubstitutes.Refresh()
            vsubstitutes.Refresh()
            Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
            Matchsummary.Refresh()
            ' goalkickaction makes the next click run Goalkickpre, so play resumes with a goal
            ' kick after the change.
            goalkickaction = True

        ElseIf corneraction = True Then
            ' Corner setup runs once; cornerpost is reached only after something sets
            ' cornerkickpostaction.
            corneraction = False
            cornerkickpre()

        ElseIf cornerkickpostaction = True Then
            cornerkickpostaction = False
            cornerpost()

        ElseIf IDKaction = True Then
            ' idk runs once per time IDKaction is set. Its outcome is read through IDKresult on a
            ' later click.
            IDKaction = False
            idk()
        ElseIf IDKresult <> "" Then
            ' "PASS1" continues with PASS1action, and any other non-empty result with PASS0action.
            ' The string is emptied before the call so this branch is not taken again.
            If IDKresult = "PASS1" Then
                IDKresult = ""
                PASS1action()
            Else
                IDKresult = ""
                PASS0action()
            End If

        ElseIf DKaction = True Then
            ' dk runs once per time DKaction is set. Its outcome comes back through DFKresult on a
            ' later click.
            DKaction = False
            dk()
        ElseIf DFKresult <> "" Then
            ' DFKresult "PASS1" and "PASS2" continue as ordinary passes, and "SHOT" narrates a
            ' direct shot. Any other non-empty value is handled as a penalty kick in the Else
            ' part.
            If DFKresult = "PASS1" Then
                DFKresult = ""
                PASS1action()
            ElseIf DFKresult = "PASS2" Then
                DFKresult = ""
                PASS2action()
            ElseIf DFKresult = "SHOT" Then
                DFKresult = ""
                ' The shot is narrated and shotaction queued. After a pause of three speeed units
                ' the handler is re-entered, so checkshot runs without another click.
                ' comingofffreekick is cleared before that.
                pbp.Text = assistor1 & " curls a shot around the wall..."
                NEXTBUTTON.Enabled = False
                comingofffreekick = False
                pbp.Refresh()
                Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
                Matchsummary.Refresh()
                shotaction = True
                Delay(speeed * 3)
                ' NEXTBUTTON was disabled just above. The re-entered call reaches the shotaction
                ' branch, and its own tail re-enables the button.
                NEXTBUTTON_Click(Nothing, Nothing)
            Else
                ' Any other DFKresult value becomes a penalty: the pkpre0 step is skipped and
                ' pKpre1 is set directly. Taker selection then repeats the pkpre0 branch further
                ' down.
                DFKresult = ""
                pkpre0 = False
                pKpre1 = True
                If vpossession = True Then
                    Visitorstarters.ClearSelection()
                    ' When vcontrol's index is 1 the taker is chosen automatically. Rows 10 down
                    ' to 2 are scanned (the loop stops before row 1 and never reaches row 0), and
                    ' the highest column-2 value wins among names not starting with "-" or a
                    ' space. The strict > keeps the higher row on ties. Example: rows 10, 9 and 8
                    ' rated 5, 7 and 7 give o = 9.
                    If Intro.vcontrol.SelectedIndex = 1 Then
                        Dim n As Integer = -1
                        Dim g As Integer = -1
                        Dim p As String = ""
                        Dim o As Integer = -1
                        Dim j As Integer = 10
                        While j <> 1
                            g = Visitorstarters.Item(2, j).Value
                            p = Visitorstarters.Item(1, j).Value.substring(0, 1)
                            If g > n And p <> "-" And p <> " " Then
                                n = g
                                o = j
                            End If
                            j = j - 1
                        End While
                        ' A pause of two speeed units before the selection shows the choice being
                        ' made.
                        Delay(speeed * 2)
                        ' The chosen row is selected and the handler re-entered. The pKpre1 branch
                        ' then reads it through CurrentRow exactly as if the user had clicked it
                        ' and pressed NEXT.
                        Visitorstarters.CurrentCell = Visitorstarters.Item(1, o)
                        Visitorstarters.Rows(o).Selected = True
                        NEXTBUTTON_Click(Nothing, Nothing)
                    Else
                        ' With manual control the user chooses. Row 10 is preselected as a
                        ' default, and the prompt waits for the next NEXT press, which the pKpre1
                        ' branch handles.
                        pbp.Text = "[Select a " & vraw(0) & " player currently on the field to take the penalty kick, and push NEXT.]"
                        Visitorstarters.CurrentCell = Visitorstarters.Item(1, 10)
                        Visitorstarters.Rows(10).Selected = True
                    End If
                Else
                    ' Home mirror, driven by Intro.hcontrol and homestarters.
                    homestarters.ClearSelection()
                    If Intro.hcontrol.SelectedIndex = 1 Then
                        Dim n As Integer = -1
                        Dim g As Integer = -1
                        Dim p As String = ""
                        Dim o As Integer = -1
                        Dim j As Integer = 10
                        While j <> 1
                            g = homestarters.Item(2, j).Value
                            p = homestarters.Item(1, j).Value.substring(0, 1)
                            If g > n And p <> "-" And p <> " " Then
                                n = g
                                o = j
                            End If
                            j = j - 1
                        End While
                        Delay(speeed * 2)
                        homestarters.CurrentCell = homestarters.Item(1, o)
                        homestarters.Rows(o).Selected = True
                        NEXTBUTTON_Click(Nothing, Nothing)
                    Else
                        pbp.Text = "[Select a " & hraw(0) & " player currently on the field to take the penalty kick, and push NEXT.]"
                        homestarters.CurrentCell = homestarters.Item(1, 10)
                        homestarters.Rows(10).Selected = True
                    End If
                End If
                pbp.Refresh()
            End If

        ElseIf throwin = True Then
            throwin = False
            ' The three names are seeded with "-" so each loop below draws at least once.
            assistor1 = "-"
            attacker = "-"
            defender = "-"
            If vpossession = True Then
                ' The thrower is drawn from rows 1 to 8 of the team in possession. The receiver
                ' comes from rows 3 to 10 and must differ from the thrower. The defender comes
                ' from the other team's rows 1 to 4. Each loop rerolls while the drawn name starts
                ' with "-", with ranges read as exclusive at the top.
                While assistor1.Substring(0, 1) = "-"
                    Dim throwerrow As Integer
                    throwerrow = Dice.Next(1, 9)
                    assistor1 = Visitorstarters.Item(1, throwerrow).Value
                End While
                While attacker.Substring(0, 1) = "-" Or attacker = assistor1
                    Dim roll As Integer
                    roll = Dice.Next(3, 11)
                    attacker = Visitorstarters.Item(1, roll).Value
                End While
                While defender.Substring(0, 1) = "-"
                    Dim roll As Integer
                    roll = Dice.Next(1, 5)
                    defender = homestarters.Item(1, roll).Value
                End While
            Else
                While assistor1.Substring(0, 1) = "-"
                    Dim throwerrow As Integer
                    throwerrow = Dice.Next(1, 9)
                    assistor1 = homestarters.Item(1, throwerrow).Value
                End While
                While attacker.Substring(0, 1) = "-" Or attacker = assistor1
                    Dim roll As Integer
                    roll = Dice.Next(3, 11)
                    attacker = homestarters.Item(1, roll).Value
                End While
                While defender.Substring(0, 1) = "-"
                    Dim roll As Integer
                    roll = Dice.Next(1, 5)
                    defender = Visitorstarters.Item(1, roll).Value
                End While
            End If
            Dim dice1 As Integer
            ' dice1 runs from 1 to 10. Values 1 to 7 keep the ball (seven chances in ten) and the
            ' receiver becomes assistor1. Values 8 to 10 give it to the defender and switch
            ' possession. Example: dice1 = 7 falls into the last keeping message, "chested down".
            dice1 = Dice.Next(1, 11)
            If dice1 < 8 Then
                If dice1 = 1 Or dice1 = 2 Then
                    pbp.Text = assistor1 & " throws it in, taken by " & attacker & "..."
                ElseIf dice1 = 3 Or dice1 = 4 Then
                    pbp.Text = assistor1 & " throws it in for " & attacker & ", guarded closely by " & defender & "..."
                ElseIf dice1 = 5 Or dice1 = 6 Then
                    pbp.Text = assistor1 & " throws it in to " & attacker & "..."
                Else
                    pbp.Text = assistor1 & " throws it in... chested down by " & attacker & "..."
                End If
                ' The receiver now holds the ball, so assistor1 follows it for the open play that
                ' comes next.
                assistor1 = attacker
            Else
                If dice1 = 8 Then
                    pbp.Text = assistor1 & " throws it in, where it's intercepted by " & defender & "..."
                ElseIf dice1 = 9 Then
                    pbp.Text = assistor1 & " throws it in for " & attacker & ", but it's quickly taken away by " & defender & "..."
                Else
                    pbp.Text = assistor1 & " throws it in for " & attacker & ", but " & defender & " wins the ball back with a nice challenge..."
                End If
                ' On a lost throw the defender holds the ball, and possession moves to the
                ' defender's side with balltohom or balltovis.
                assistor1 = defender
                If vpossession = True Then
                    balltohom()
                Else
                    balltovis()
                End If
            End If
            pbp.Refresh()
            ' clockrun lets clockmotion run at the end of this click. FACrollaction makes the next
            ' click continue open play.
            clockrun = True
            FACrollaction = True

        ElseIf pkpre0 = True Then
            ' Penalty preparation: pkpre0 hands over to pKpre1, which reads the chosen taker on
            ' the next pass through the handler.
            pkpre0 = False
            pKpre1 = True
            If vpossession = True Then
                Visitorstarters.ClearSelection()
                ' Same automatic choice as the free-kick penalty path: the highest column-2 value
                ' among non-dashed names in rows 10 down to 2, ties kept by the higher row, then
                ' the handler is re-entered.
                If Intro.vcontrol.SelectedIndex = 1 Then
                    Dim n As Integer = -1
                    Dim g As Integer = -1
                    Dim p As String = ""
                    Dim o As Integer = -1
                    Dim j As Integer = 10
                    While j <> 1
                        g = Visitorstarters.Item(2, j).Value
                        p = Visitorstarters.Item(1, j).Value.substring(0, 1)
                        If g > n And p <> "-" And p <> " " Then
                            n = g
                            o = j
                        End If
                        j = j - 1
                    End While
                    Delay(speeed * 2)
                    Visitorstarters.CurrentCell = Visitorstarters.Item(1, o)
                    Visitorstarters.Rows(o).Selected = True
                    NEXTBUTTON_Click(Nothing, Nothing)
                Else
                    ' Manual control: row 10 is preselected and the user is prompted to pick a
                    ' player and press NEXT.
                    pbp.Text = "[Select a " & vraw(0) & " player currently on the field to take the penalty kick, and push NEXT.]"
                    Visitorstarters.CurrentCell = Visitorstarters.Item(1, 10)
                    Visitorstarters.Rows(10).Selected = True
                End If
            Else
                homestarters.ClearSelection()
                If Intro.hcontrol.SelectedIndex = 1 Then
                    Dim n As Integer = -1
                    Dim g As Integer = -1
                    Dim p As String = ""
                    Dim o As Integer = -1
                    Dim j As Integer = 10
                    While j <> 1
                        g = homestarters.Item(2, j).Value
                        p = homestarters.Item(1, j).Value.substring(0, 1)
                        If g > n And p <> "-" And p <> " " Then
                            n = g
                            o = j
                        End If
                        j = j - 1
                    End While
                    Delay(speeed * 2)
                    homestarters.CurrentCell = homestarters.Item(1, o)
                    homestarters.Rows(o).Selected = True
                    NEXTBUTTON_Click(Nothing, Nothing)
                Else
                    pbp.Text = "[Select a " & hraw(0) & " player currently on the field to take the penalty kick, and push NEXT.]"
                    homestarters.CurrentCell = homestarters.Item(1, 10)
                    homestarters.Rows(10).Selected = True
                End If
            End If
            pbp.Refresh()

        ElseIf pKpre1 = True Then
            Dim pick As Integer
            Dim row As Integer
            Dim shooter As String
            ' pick, from 1 to 4, only chooses one of four wordings for the kick.
            pick = Dice.Next(1, 5)
            If vpossession = True Then
                ' CurrentRow is the taker chosen by the user or by the automatic pick. A name
                ' starting with "-" is refused with a prompt, and pKpre1 stays set so the next
                ' click comes back here.
                row = Visitorstarters.CurrentRow.Index
                shooter = Visitorstarters.Item(1, row).Value
                If shooter.Substring(0, 1) = "-" Then
                    pbp.Text = "[Please choose another player, one who isn't injured or sent off.]"
                    pbp.Refresh()
                Else
                    ' Only rows 0 to 10 are accepted, and only then is pKpre1 cleared and the kick
                    ' narrated.
                    If row > -1 And row < 11 Then
                        pKpre1 = False
                        soundshortwhistle()
                        If pick = 1 Then
                            pbp.Text = shooter & " studies the goal, preps for the penalty, approaches the ball and SHOOTS!"
                        ElseIf pick = 2 Then
                            pbp.Text = shooter & " is ready to take the penalty... wasting no time, " & shooter & " steps into a SHOT!"
                        ElseIf pick = 3 Then
                            pbp.Text = shooter & " studies the keeper, takes a few stutter step and FIRES the penalty kick!"
                        ElseIf pick = 4 Then
                            pbp.Text = shooter & " to take the penalty kick... " & shooter & " carefully picks a spot, approaches the ball, and SHOOTS!"
                        End If
                        pbp.Refresh()
                        ' Both visitor grids are cleared once the kick is taken, so the highlight
                        ' does not carry into later steps.
                        Visitorbench.ClearSelection()
                        Visitorstarters.ClearSelection()
                    End If
                End If
            Else
                row = homestarters.CurrentRow.Index
                shooter = homestarters.Item(1, row).Value
                If shooter.Substring(0, 1) = "-" Then
                    pbp.Text = "[Please choose another player, one who isn't injured or sent off.]"
                    pbp.Refresh()
                Else
                    If row > -1 And row < 11 Then
                        pKpre1 = False
                        soundshortwhistle()
                        If pick = 1 Then
                            pbp.Text = shooter & " studies the goal, preps for the penalty, approaches the ball and SHOOTS!"
                        ElseIf pick = 2 Then
                            pbp.Text = shooter & " is ready to take the penalty... wasting no time, " & shooter & " steps into a SHOT!"
                        ElseIf pick = 3 Then
                            pbp.Text = shooter & " studies the keeper, takes a few stutter step and FIRES the penalty kick!"
                        ElseIf pick = 4 Then
                            pbp.Text = shooter & " to take the penalty kick... " & shooter & " carefully picks a spot, approaches the ball, and SHOOTS!"
                        End If
                        pbp.Refresh()
                        homebench.ClearSelection()
                        homestarters.ClearSelection()
                    End If
                End If
            End If
            ' PKpost and PKshooter are set even when the choice was refused. Because pKpre1 comes
            ' before PKpost in the chain, the pending reselection still runs first.
            PKpost = True
            PKshooter = shooter
            Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
            Matchsummary.Refresh()

        ElseIf PKpost = True Then
            PKpost = False

            Dim roll As Integer
            ' roll runs from 1 to 100 and decides the penalty. 1 to 10 is a miss leading to a goal
            ' kick. 11 to 15 is a save conceding a corner. 16 is a save cleared by a defender. 17
            ' is a save with a rebound shot. 18 to 100 is a goal, so 83 rolls in 100 score.
            roll = Dice.Next(1, 101)
            Dim goal As Boolean = False
            Dim clearer As String = "-"
            Dim finish As String = "-"
            Dim saver As String
            Dim dice2 As Integer
            Dim dice3 As Integer

            ' saver is the defending keeper in row 0. finish is drawn from attacking rows 8 to 10
            ' and clearer from defending rows 1 to 4, both rerolled past dashed names. They are
            ' drawn on every kick, though only rolls 16 and 17 use them.
            If vpossession = True Then
                saver = homestarters.Item(1, 0).Value
                While finish.Substring(0, 1) = "-"
                    dice2 = Dice.Next(8, 11)
                    finish = Visitorstarters.Item(1, dice2).Value
                End While
                While clearer.Substring(0, 1) = "-"
                    dice3 = Dice.Next(1, 5)
                    clearer = homestarters.Item(1, dice3).Value
                End While
            Else
                saver = Visitorstarters.Item(1, 0).Value
                While finish.Substring(0, 1) = "-"
                    dice2 = Dice.Next(8, 11)
                    finish = homestarters.Item(1, dice2).Value
                End While
                While clearer.Substring(0, 1) = "-"
                    dice3 = Dice.Next(1, 5)
                    clearer = Visitorstarters.Item(1, dice3).Value
                End While
            End If

            Select Case roll
                Case 1 To 5
                    pbp.Text = "OH! The shot misses high and wide! What a waste!"
                    pbp.Refresh()

                    If vpossession = True Then
                        ' A miss still counts as a shot for the kicking side. The scoreboard label
                        ' is set from the counter.
                        vshots = vshots + 1
                        vshotssb.Text = vshots
                        ' For a visiting kick, which of the two sounds plays depends on
                        ' Intro.ComboBox3's index. Home kicks in these miss and save cases always
                        ' use soundroadgoal.
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                        vshotssb.Refresh()
                        ' After a miss the ball goes to the defending side, and goalkickaction
                        ' queues the goal kick for the next click.
                        balltohom()
                    Else
                        hshots = hshots + 1
                        hshotssb.Text = hshots
                        soundroadgoal()
                        hshotssb.Refresh()
                        balltovis()
                    End If
                    goalkickaction = True
                    Delay(speeed * 2)
                    ' enablesubs runs after the pause. A pending automatic substitution for either
                    ' side then runs at once, with NEXT disabled before each call.
                    enablesubs()
                    Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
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

                Case 6 To 10
                    ' Same handling as the wide miss, with a pause of one speeed unit instead of
                    ' two.
                    pbp.Text = "OH! The shot misses high! " & PKshooter & " can't believe it!"
                    pbp.Refresh()
                    If vpossession = True Then
                        vshots = vshots + 1
                        vshotssb.Text = vshots
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                        vshotssb.Refresh()
                        balltohom()
                    Else
                        hshots = hshots + 1
                        hshotssb.Text = hshots
                        soundroadgoal()
                        hshotssb.Refresh()
                        balltovis()
                    End If
                    goalkickaction = True
                    Delay(speeed)
                    enablesubs()
                    Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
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

                ' A save over the bar counts a shot for the kicker, a save for the defending
                ' keeper and a corner for the attacking side. corneraction queues the corner for
                ' the next click.
                Case 11 To 13
                    pbp.Text = "SAVE MADE! " & saver & " punched it over the bar for the corner!"
                    pbp.Refresh()
                    If vpossession = True Then
                        vshots = vshots + 1
                        vshotssb.Text = vshots
                        vshotssb.Refresh()
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                        hsaves = hsaves + 1
                        hsavessb.Text = hsaves
                        hsavessb.Refresh()
                        vcorners = vcorners + 1
                        vcornerssb.Text = vcorners
                        vcornerssb.Refresh()
                    Else
                        hshots = hshots + 1
                        hshotssb.Text = hshots
                        hshotssb.Refresh()
                        vsaves = vsaves + 1
                        soundroadgoal()
                        vsavessb.Text = vsaves
                        vsavessb.Refresh()
                        hcorners = hcorners + 1
                        hcornerssb.Text = hcorners
                        hcornerssb.Refresh()
                    End If
                    corneraction = True
                    Delay(speeed)
                    enablesubs()
                    Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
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


                ' A save tipped wide: identical bookkeeping to rolls 11 to 13, with different
                ' wording.
                Case 14 To 15
                    pbp.Text = "SAVE MADE! " & saver & " tipped it wide for the corner!"
                    pbp.Refresh()
                    If vpossession = True Then
                        vshots = vshots + 1
                        vshotssb.Text = vshots
                        vshotssb.Refresh()
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                        hsaves = hsaves + 1
                        hsavessb.Text = hsaves
                        hsavessb.Refresh()
                        vcorners = vcorners + 1
                        vcornerssb.Text = vcorners
                        vcornerssb.Refresh()
                    Else
                        hshots = hshots + 1
                        hshotssb.Text = hshots
                        hshotssb.Refresh()
                        soundroadgoal()
                        vsaves = vsaves + 1
                        vsavessb.Text = vsaves
                        vsavessb.Refresh()
                        hcorners = hcorners + 1
                        hcornerssb.Text = hcorners
                        hcornerssb.Refresh()
                    End If
                    corneraction = True
                    Delay(speeed)
                    enablesubs()
                    Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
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

                ' The keeper saves and a defender clears. Possession flips, and zone becomes 8
                ' when home clears or 1 when the visitors clear. FACrollaction then continues open
                ' play without a goal kick or corner.
                Case 16
                    pbp.Text = "SAVE MADE! " & saver & "! The rebound is swept away by " & clearer & "..."
                    pbp.Refresh()
                    If vpossession = True Then
                        vshots = vshots + 1
                        vshotssb.Text = vshots
                        vshotssb.Refresh()
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                        hsaves = hsaves + 1
                        hsavessb.Text = hsaves
                        hsavessb.Refresh()
                        balltohom()
                        zone = 8
                    Else
                        hshots = hshots + 1
                        hshotssb.Text = hshots
                        hshotssb.Refresh()
                        vsaves = vsaves + 1
                        soundroadgoal()
                        vsavessb.Text = vsaves
                        vsavessb.Refresh()
                        balltovis()
                        zone = 1
                    End If
                    changezonegraphic()
                    FACrollaction = True

                ' The save is counted, but the attacking side keeps the ball. zone is set to 8 for
                ' a visiting rebound or 1 for a home one.
                Case 17
                    pbp.Text = "SAVE MADE by " & saver & ", but the rebound is taken by " & finish & " who SHOOTS!"
                    pbp.Refresh()
                    If vpossession = True Then
                        vshots = vshots + 1
                        vshotssb.Text = vshots
                        vshotssb.Refresh()
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                        hsaves = hsaves + 1
                        hsavessb.Text = hsaves
                        hsavessb.Refresh()
                    Else
                        hshots = hshots + 1
                        hshotssb.Text = hshots
                        hshotssb.Refresh()
                        soundroadgoal()
                        vsaves = vsaves + 1
                        vsavessb.Text = vsaves
                        vsavessb.Refresh()
                    End If
                    If vpossession = True Then
                        zone = 8
                    Else
                        zone = 1
                    End If
                    changezonegraphic()
                    ' The rebound taker becomes assistor1 for the queued shot check, and
                    ' plus2bonus is set alongside shotaction.
                    assistor1 = finish
                    plus2bonus = True
                    shotaction = True

                Case 18 To 38
                    ' The goal rolls only choose wording and set goal. All scoring bookkeeping
                    ' happens once, after the Select.
                    goal = True
                    pbp.Text = "GOAL!!! " & saver & " Never had a chance!"
                    pbp.Refresh()

                Case 39 To 58
                    goal = True
                    pbp.Text = "GOAL!!! " & saver & " guessed wrong, and " & PKshooter & " buried it!"
                    pbp.Refresh()

                Case 59 To 78
                    goal = True
                    pbp.Text = "GOAL!!! " & PKshooter & " DRILLED the top corner!"
                    pbp.Refresh()

                Case 79 To 90
                    goal = True
                    pbp.Text = "GOAL!!! " & saver & " got a piece of it, but couldn't stop the blistering shot!"
                    pbp.Refresh()

                Case 91 To 100
                    goal = True
                    pbp.Text = "GOAL!!! " & PKshooter & " hammered it past the diving keeper!"
                    pbp.Refresh()
            End Select
            ' Every roll is logged, including the rebound and clearance cases that have no delay
            ' of their own.
            Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
            Matchsummary.Refresh()

            NEXTBUTTON.Enabled = True

            ' A goal adds a shot, a shot on goal and a point to the kicking side, then shows that
            ' side's goal image on the field.
            If goal = True Then
                goal = False
                If vpossession = True Then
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
                    soundhomegoal()
                    hsogsb.Text = hsog.ToString
                    hscoresb.Text = hscore
                    hshotssb.Text = hshots.ToString
                    Field.Image = My.Resources.zonevgoal
                End If
                Field.Refresh()
                ' In golden-goal play the goal ends the match: Goldengoaled makes the next click
                ' run the final-score branch. Otherwise startplay queues a kick-off.
                If Goldengoal = True Then
                    Goldengoaled = True
                Else
                    startplay = True
                End If
                ' goalscoreid is called after goalscorer is set to the penalty taker's name.
                goalscorer = PKshooter
                goalscoreid()
                If vpossession = True Then
                    ' Scoring lines hold the clock, a tab, the score written visitors first, a
                    ' tab, the team label from raw(3) in brackets, a tab, "GOAL", a tab and the
                    ' taker with "(PK)". Example: the first visiting penalty goal shows "1 - 0".
                    scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & vscore.ToString & " - " & hscore.ToString & Chr(9) & " (" & vraw(3) & ") " & Chr(9) & "GOAL" & Chr(9) & PKshooter & " (PK)")
                Else
                    scoringsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & vscore.ToString & " - " & hscore.ToString & Chr(9) & " (" & hraw(3) & ") " & Chr(9) & "GOAL" & Chr(9) & PKshooter & " (PK)")
                End If
                scoringsummary.Refresh()
                ' The penalty taker and both assist names are cleared, so none of them carries
                ' into the kick-off that follows.
                PKshooter = ""
                assistor1 = ""
                assistor = ""
                NEXTBUTTON.Enabled = True

            End If

        ElseIf Goldengoaled = True Then
            ' Final whistle after a golden goal. Setting the clock text to "FT" stops the tail of
            ' the handler from re-enabling NEXT, and pending automatic substitutions are
            ' cancelled.
            sounddoublewhistle()
            time.Text = "FT"
            vautosubtime = False
            hautosubtime = False
            ' The side that leads is named first. A level or home-leading score takes the Else
            ' branch, which names home first.
            If vscore > hscore Then
                ' Intro.ComboBox3 index 0 adds "from" and hraw(5) to the sentence. A raw(2) value
                ' of "1" puts "The" before a team's raw(0) and adds raw(1) after it, and the four
                ' pairings of those flags each have their own wording.
                If Intro.ComboBox3.SelectedIndex = 0 Then
                    If vraw(2) = "1" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                    Else
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                    End If
                Else
                    If vraw(2) = "1" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore & "!"
                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score: " & vraw(0) & " " & vscore.ToString & " and the " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & "!"
                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                        pbp.Text = "That'll do it! Our final score: The " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                    Else
                        pbp.Text = "That'll do it! Our final score: " & vraw(0) & " " & vscore.ToString & " and " & hraw(0) & " " & hscore.ToString & "!"
                    End If
                End If
                pbp.Refresh()
                Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
                Matchsummary.Refresh()
            Else
                ' Home-first wording. The middle cases are tested in the opposite order to the
                ' visitor-first block, so each article still lands on the team whose raw(2) is
                ' "1".
                If Intro.ComboBox3.SelectedIndex = 0 Then
                    If vraw(2) = "1" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": " & hraw(0) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                    Else
                        pbp.Text = "That'll do it! Our final score from " & hraw(5) & ": " & hraw(0) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                    End If
                Else
                    If vraw(2) = "1" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score: The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                        pbp.Text = "That'll do it! Our final score: " & hraw(0) & " " & hscore.ToString & " and the " & vraw(0) & " " & vraw(1) & " " & vscore.ToString & "!"
                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                        pbp.Text = "That'll do it! Our final score: The " & hraw(0) & " " & hraw(1) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                    Else
                        pbp.Text = "That'll do it! Our final score: " & hraw(0) & " " & hscore.ToString & " and " & vraw(0) & " " & vscore.ToString & "!"
                    End If
                    pbp.Refresh()
                End If
                pbp.Refresh()
                Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
                Matchsummary.Refresh()
            End If
            ' Both golden-goal flags are reset and NEXT stays off, leaving no flag set for another
            ' step.
            Goldengoal = False
            Goldengoaled = False
            NEXTBUTTON.Enabled = False

        ElseIf PKshootout = True Then
            ' Shootout start: the clock label becomes "PK", both shootout tallies are zeroed, the
            ' round counter starts at 1 and the clock is stopped before PKSHOOTTIME takes over.
            PKshootout = False
            time.Text = "PK"
            time.Refresh()
            vpks = 0
            hpks = 0
            pkround = 1
            clockrun = False
            PKSHOOTTIME()

        ElseIf vpksubs = True Then
            ' The selected visiting starter is marked unavailable for the shootout: columns 3 and
            ' 1 get a "-" prefix and the name is struck out. A selection on row 0 changes nothing.
            ' PKSHOOTTIME then resumes the shootout either way.
            vpksubs = False
            Dim rowspot As Integer
            rowspot = Visitorstarters.CurrentRow.Index
            If rowspot = 0 Then
                'do nothing
            Else
                Visitorstarters.Item(3, rowspot).Value = "-" & Visitorstarters.Item(3, rowspot).Value
                Visitorstarters.Item(1, rowspot).Value = "-" & Visitorstarters.Item(1, rowspot).Value
                Visitorstarters.Item(1, rowspot).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                Visitorstarters.Refresh()
                Visitorstarters.ClearSelection()
            End If
            PKSHOOTTIME()

        ElseIf hpksubs = True Then
            hpksubs = False
            Dim rowspot As Integer
            ' Home mirror of the shootout substitution, on homestarters.
            rowspot = homestarters.CurrentRow.Index
            If rowspot = 0 Then
                'do nothing
            Else
                homestarters.Item(3, rowspot).Value = "-" & homestarters.Item(3, rowspot).Value
                homestarters.Item(1, rowspot).Value = "-" & homestarters.Item(1, rowspot).Value
                homestarters.Item(1, rowspot).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                homestarters.Refresh()
                homestarters.ClearSelection()
            End If
            PKSHOOTTIME()

        ElseIf pkwalkup = True Then
            Dim pick As Integer : Dim rowspot As Integer
            ' pick, from 1 to 4, only varies the wording of the kick.
            pick = Dice.Next(1, 5)
            If vpossession = True Then
                rowspot = Visitorstarters.CurrentRow.Index
                shootoutshooter = Visitorstarters.Item(1, rowspot).Value
                ' Dashed names are refused with a prompt, and pkwalkup stays set so the next click
                ' asks again.
                If shootoutshooter.Substring(0, 1) = "-" Then
                    pbp.Text = "[Please choose another player]"
                    pbp.Refresh()
                Else
                    ' Only rows 0 to 10 are accepted. A valid choice clears pkwalkup and narrates
                    ' the kick.
                    If rowspot > -1 And rowspot < 11 Then
                        pkwalkup = False
                        soundshortwhistle()
                        If pick = 1 Then
                            pbp.Text = shootoutshooter & " studies the goal, preps for the penalty, approaches the ball and SHOOTS!"
                        ElseIf pick = 2 Then
                            pbp.Text = shootoutshooter & " is ready to take the penalty... wasting no time, " & shootoutshooter & " steps into a SHOT!"
                        ElseIf pick = 3 Then
                            pbp.Text = shootoutshooter & " studies the keeper, takes a few stutter step and FIRES the penalty kick!"
                        ElseIf pick = 4 Then
                            pbp.Text = shootoutshooter & " to take the penalty kick... " & shootoutshooter & " carefully picks a spot, approaches the ball, and SHOOTS!"
                        End If
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
                        Matchsummary.Refresh()
                        ' After the kick the taker is dashed and struck out, so the dash check
                        ' above refuses the same player if picked again.
                        rowspot = Visitorstarters.CurrentRow.Index
                        Dim extracodename As String = Visitorstarters.Item(1, rowspot).Value
                        Visitorstarters.Item(1, rowspot).Value = "-" & extracodename
                        Visitorstarters.Item(1, rowspot).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.ClearSelection()
                        Visitorstarters.Refresh()
                        ' pkshootoutresult makes the next click roll the outcome of this kick.
                        pkshootoutresult = True
                    End If
                End If

            Else
                rowspot = homestarters.CurrentRow.Index
                shootoutshooter = homestarters.Item(1, rowspot).Value
                If shootoutshooter.Substring(0, 1) = "-" Then
                    pbp.Text = "[Please choose another player]"
                    pbp.Refresh()
                Else
                    If rowspot > -1 And rowspot < 11 Then
                        pkwalkup = False
                        soundshortwhistle()
                        If pick = 1 Then
                            pbp.Text = shootoutshooter & " studies the goal, preps for the penalty, approaches the ball and SHOOTS!"
                        ElseIf pick = 2 Then
                            pbp.Text = shootoutshooter & " is ready to take the penalty... wasting no time, " & shootoutshooter & " steps into a SHOT!"
                        ElseIf pick = 3 Then
                            ' Home wording differs slightly from the visitor set for picks 3 and
                            ' 4.
                            pbp.Text = shootoutshooter & " studies the keeper, takes a few stutter steps and FIRES the penalty kick!"
                        ElseIf pick = 4 Then
                            pbp.Text = shootoutshooter & " to take the penalty kick, feeling some pressure... " & shootoutshooter & " carefully picks a spot, approaches the ball, and SHOOTS!"
                        End If
                        pbp.Refresh()
                        Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
                        Matchsummary.Refresh()
                        rowspot = homestarters.CurrentRow.Index
                        Dim extracodename As String = homestarters.Item(1, rowspot).Value
                        homestarters.Item(1, rowspot).Value = "-" & extracodename
                        homestarters.Item(1, rowspot).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.ClearSelection()
                        homestarters.Refresh()
                        pkshootoutresult = True
                    End If
                End If
            End If

        ElseIf pkshootoutresult = True Then
            pkshootoutresult = False
            Dim roll As Integer
            ' roll runs from 1 to 100. 1 to 17 is no goal: misses, woodwork or saves, with the
            ' field blanked or, for 16 and 17, showing the zonehgoalie image. 18 to 100 scores.
            roll = Dice.Next(1, 101)
            Dim goal As Boolean = False
            Dim saver As String
            ' The defending keeper in starters row 0 is named in the save and goal wording.
            If vpossession = True Then
                saver = homestarters.Item(1, 0).Value
            Else
                saver = Visitorstarters.Item(1, 0).Value
            End If

            Select Case roll
                Case 1 To 3
                    pbp.Text = "OH! The shot misses high and wide! What a waste!"
                    If vpossession = True Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()

                Case 4 To 5
                    pbp.Text = "OFF THE POST! NO GOAL! " & shootoutshooter & " is in shock!"
                    If vpossession = True Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()

                Case 6 To 8
                    pbp.Text = "OH! The shot misses high! " & shootoutshooter & " can't believe it!"
                    If vpossession = True Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()

                Case 9 To 10
                    pbp.Text = "OFF THE BAR! NO GOAL! " & shootoutshooter & " can't believe it!"
                    If vpossession = True Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()

                Case 11 To 13
                    pbp.Text = "SAVE MADE! " & saver & " punched it over the bar!!!"
                    If vpossession = True Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()

                Case 14 To 15
                    pbp.Text = "SAVE MADE! " & saver & " tipped it wide!!!"
                    If vpossession = True Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()

                Case 16
                    pbp.Text = "SAVE MADE! A superb play by " & saver & "!"
                    If vpossession = True Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()
                    Field.Image = My.Resources.zonehgoalie
                    Field.Refresh()

                Case 17
                    pbp.Text = "SAVE MADE by " & saver & "! Simply remarkable!"
                    If vpossession = True Then
                        If Intro.ComboBox3.SelectedIndex = 1 Then
                            soundroadgoal()
                        Else
                            soundhomegoal()
                        End If
                    Else
                        soundroadgoal()
                    End If
                    pbp.Refresh()
                    Field.Image = My.Resources.zonehgoalie
                    Field.Refresh()

                Case 18 To 38
                    goal = True
                    pbp.Text = "GOAL! " & saver & " never had a chance!"
                    pbp.Refresh()

                Case 39 To 58
                    goal = True
                    pbp.Text = "GOAL! " & saver & " guessed wrong, and " & shootoutshooter & " buried it!"
                    pbp.Refresh()

                Case 59 To 78
                    goal = True
                    pbp.Text = "GOAL! " & shootoutshooter & " DRILLED the top corner!"
                    pbp.Refresh()

                Case 79 To 90
                    goal = True
                    pbp.Text = "GOAL! " & saver & " got a piece of it, but couldn't stop the blistering shot!"
                    pbp.Refresh()

                Case 91 To 100
                    goal = True
                    pbp.Text = "GOAL! " & shootoutshooter & " hammered it past the diving keeper!"
                    pbp.Refresh()
            End Select
            Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
            Matchsummary.Refresh()

            ' NEXT is re-enabled here so the next kick can follow. The completion check below
            ' turns it off again if the shootout is over.
            NEXTBUTTON.Enabled = True

            ' A converted kick adds one to the kicking side's shootout tally: vpks for the
            ' visitors, hpks for home.
            If goal = True Then
                goal = False
                If vpossession = True Then
                    vpks = vpks + 1
                    Field.Image = My.Resources.zonehgoal
                    If Intro.ComboBox3.SelectedIndex = 1 Then
                        soundhomePKgoal()
                    Else
                        soundroadPKgoal()
                    End If
                Else
                    hpks = hpks + 1
                    Field.Image = My.Resources.zonehgoal
                    soundhomePKgoal()
                End If
                Field.Refresh()
            Else

            End If

            ' pkdone and PKresult ("V" or "H") are decided from the tallies and the round number
            ' after every kick.
            Dim pkdone As Boolean = False
            Dim PKresult As String = ""
            ' vhdiff is the visitors' lead in converted kicks. A level tally never ends the
            ' shootout; it only advances pkround.
            Dim vhdiff As Integer = vpks - hpks
            ' With vballinsecondhalf True, odd rounds end it for the visitors at 3-0, at a lead of
            ' 1 or more in round 9, 2 or more in round 7, or any lead after round 9. They end it
            ' for home at a deficit of 3 or more in round 7 or 2 or more in round 9. Example:
            ' round 7 at 4 to 2 gives vhdiff 2 and PKresult "V".
            If vballinsecondhalf = True Then
                If vhdiff <> 0 Then
                    If pkround Mod 2 <> 0 Then
                        If vpks = 3 And hpks = 0 Then
                            pkdone = True
                            PKresult = "V"
                        ElseIf vhdiff >= 1 And pkround = 9 Then
                            pkdone = True
                            PKresult = "V"
                        ElseIf vhdiff >= 2 And pkround = 7 Then
                            pkdone = True
                            PKresult = "V"
                        ElseIf pkround > 9 And vhdiff > 0 Then
                            pkdone = True
                            PKresult = "V"
                        ElseIf vhdiff <= -3 And pkround = 7 Then
                            pkdone = True
                            PKresult = "H"
                        ElseIf vhdiff <= -2 And pkround = 9 Then
                            pkdone = True
                            PKresult = "H"
                        Else
                        End If
                    Else
                        ' Even rounds check both sides: a 3-0 tally, a margin of 1 or more in
                        ' round 10, 2 or more in round 8, or any margin from round 12 on. Example:
                        ' round 10 at 4 to 5 gives vhdiff -1 and PKresult "H".
                        If hpks = 3 And vpks = 0 Then
                            pkdone = True
                            PKresult = "H"
                        ElseIf vhdiff <= -1 And pkround = 10 Then
                            pkdone = True
                            PKresult = "H"
                        ElseIf vhdiff <= -2 And pkround = 8 Then
                            pkdone = True
                            PKresult = "H"
                        ElseIf pkround > 11 And vhdiff < 0 Then
                            pkdone = True
                            PKresult = "H"
                        ElseIf vpks = 3 And hpks = 0 Then
                            pkdone = True
                            PKresult = "V"
                        ElseIf vhdiff >= 1 And pkround = 10 Then
                            pkdone = True
                            PKresult = "V"
                        ElseIf vhdiff >= 2 And pkround = 8 Then
                            pkdone = True
                            PKresult = "V"
                        ElseIf pkround > 11 And vhdiff > 0 Then
                            pkdone = True
                            PKresult = "V"
                        Else
                        End If
                    End If
                End If
            Else
                ' With vballinsecondhalf False the odd-round tests are mirrored. Home wins at 0-3,
                ' at a deficit of 1 or more in round 9, 2 or more in round 7, or any deficit after
                ' round 9. The visitors win at a lead of 3 or more in round 7 or 2 or more in
                ' round 9.
                If vhdiff <> 0 Then
                    If pkround Mod 2 <> 0 Then
                        If hpks = 3 And vpks = 0 Then
                            pkdone = True
                            PKresult = "H"
                        ElseIf vhdiff <= -1 And pkround = 9 Then
                            pkdone = True
                            PKresult = "H"
                        ElseIf vhdiff <= -2 And pkround = 7 Then
                            pkdone = True
                            PKresult = "H"
                        ElseIf pkround > 9 And vhdiff < 0 Then
                            pkdone = True
                            PKresult = "H"
                        ElseIf vhdiff >= 3 And pkround = 7 Then
                            pkdone = True
                            PKresult = "V"
                        ElseIf vhdiff >= 2 And pkround = 9 Then
                            pkdone = True
                            PKresult = "V"
                        Else
                        End If
                    Else
                        ' Even-round tests here match the even-round block above, with the visitor
                        ' conditions checked before the home ones.
                        If vpks = 3 And hpks = 0 Then
                            pkdone = True
                            PKresult = "V"
                        ElseIf vhdiff >= 1 And pkround = 10 Then
                            pkdone = True
                            PKresult = "V"
                        ElseIf vhdiff >= 2 And pkround = 8 Then
                            pkdone = True
                            PKresult = "V"
                        ElseIf pkround > 11 And vhdiff > 0 Then
                            pkdone = True
                            PKresult = "V"
                        ElseIf hpks = 3 And vpks = 0 Then
                            pkdone = True
                            PKresult = "H"
                        ElseIf vhdiff <= -1 And pkround = 10 Then
                            pkdone = True
                            PKresult = "H"
                        ElseIf vhdiff <= -2 And pkround = 8 Then
                            pkdone = True
                            PKresult = "H"
                        ElseIf pkround > 11 And vhdiff < 0 Then
                            pkdone = True
                            PKresult = "H"
                        Else
                        End If
                    End If
                Else
                End If
            End If
            If pkdone = True Then

                ' Shootout over: double whistle, NEXT disabled, a pause of four speeed units, then
                ' the clock reads "FT", which also keeps the tail from re-enabling the button.
                sounddoublewhistle()
                NEXTBUTTON.Enabled = False
                Delay(speeed * 4)

                time.Text = "FT"
                vautosubtime = False
                hautosubtime = False
                time.Refresh()

                ' The winner's count is written first both in the narration and in PKresultforbox.
                ' Example: home winning 4 to 3 gives "(4-3 PKs)".
                If PKresult = "H" Then
                    pbp.Text = "That'll do it! " & hraw(0) & " wins in penalties, " & hpks & " to " & vpks & "!"
                    PKresultforbox = "(" & hpks & "-" & vpks & " PKs)"
                Else
                    pbp.Text = "That'll do it! " & vraw(0) & " wins in penalties, " & vpks & " to " & hpks & "!"
                    PKresultforbox = "(" & vpks & "-" & hpks & " PKs)"
                End If
                Matchsummary.AppendText(Environment.NewLine & time.Text & Chr(9) & " " & pbp.Text)
                Matchsummary.Refresh()
            Else
                ' Otherwise the round counter advances, and pkshootoutredux makes the next click
                ' call PKPREACTION for the next kick.
                pkround = pkround + 1
                pkshootoutredux = True
            End If

        ElseIf pkshootoutredux = True Then
            ' Cleared before PKPREACTION, so each round is prepared once per time the flag is set.
            pkshootoutredux = False
            PKPREACTION()
        End If


        ' Unless the clock text reads "FT", NEXT is re-enabled after a 0.2 pause. This also
        ' overrides any Enabled = False set by the branch that ran, including those set before an
        ' automatic substitution.
        If time.Text <> "FT" Then
            Delay(0.2)
            NEXTBUTTON.Enabled = True
        End If
        If clockrun = True Then
            ' clockmotion runs only when clockrun is True at this point. Kick-off designation and
            ' the shootout start set it False, throw-ins set it True, and other branches leave it
            ' as they found it.
            clockmotion()
        End If

    End Sub

End Class
