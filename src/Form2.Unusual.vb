Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plays one random incident in the middle of a move. attacker, defender and assistor1 must
    ''' already name the current move's players, and vpossession must say which side has the ball.
    ''' It writes commentary to pbp, appends it to Matchsummary, and updates fouls, cards, defense,
    ''' the starters grids and the substitution controls.
    ''' </summary>
    Sub unusual()
        Dim number3, number As Integer
        ' Each incident's chance is set only by how many values its Case range covers. Widening
        ' one range, or changing the bounds passed here, shifts the odds of all the others. A
        ' value that falls outside every range runs no incident, so the routine returns with
        ' nothing changed.
        number = Dice.Next(1, 20)
        ' vgame is a copy taken on entry and is read only by the If below. Every later branch
        ' tests vpossession directly, and this routine never assigns vpossession, so the two stay
        ' equal for the whole call.
        Dim vgame As Boolean = vpossession
        Dim team, otherteam As String

        ' vpossession True means the visitors have the ball, so attacker and assistor1 are
        ' visitors and defender is a home player. Every branch below uses this mapping to pick
        ' which grid, counter and card slot to change.
        If vgame = True Then
            ' team is the side in possession, and only the pitch-invader text uses it, to name who
            ' gets the restart.
            team = vraw(0)
            otherteam = hraw(0)
        Else
            ' With the home side on the ball the two arrays swap roles, so hraw(0) becomes the
            ' side named for the restart in the pitch-invader text and vraw(0) goes into
            ' otherteam.
            team = hraw(0)
            otherteam = vraw(0)
        End If

        ' The Case ranges together cover 1 to 19, and any other number matches no Case and changes
        ' nothing. With equal odds per value, fights with two reds and the home chant take three
        ' values each. The other six incidents take two each.
        Select Case number

            Case 1 To 2
                ' The short whistle is used only for this pitch-invader stoppage. Every other case
                ' that whistles calls soundlongwhistle, and the two chant cases play no whistle at
                ' all.
                soundshortwhistle()
                ' The commentary is built from the current move's names, so assistor1 and attacker
                ' must be set before this routine is called.
                pbp.Text = assistor1 & " passes to " & attacker & ", but we have a whistle... An intoxicated fan has run onto the pitch, and the ref halted play. Security will deal with him, and " & team & " will get the restart."
                ' Refresh repaints the label at once. Without it the new text would only show once
                ' the UI thread gets back to its message loop, after this routine and any Delay
                ' have finished.
                pbp.Refresh()
                ' refstoppage goes up for the pitch invasion, the two-red fight, the single
                ' booking and both injury cases. The two-yellow fight at 3 to 4 and both chants
                ' leave it unchanged, so a change to how stoppages are counted has to be made in
                ' each of those cases separately.
                refstoppage = refstoppage + 1
                ' The attacker becomes the passer, so the restart begins with the attacker on the
                ' ball.
                assistor1 = attacker
                ' This case sets IDKaction and leaves DKaction alone. The two fights and the
                ' single booking set DKaction instead. The season-ending injury sets only
                ' IDKaction, and the shorter injury sets both, so which flag ends up True depends
                ' on the number drawn.
                IDKaction = True
                ' clockrun is set False here, as it is in every case except 8 to 9, which sets it
                ' True after its log entry and leaves it True when the routine returns.
                clockrun = False
                ' shooth and shootv are hidden in every case that stops play. The two chant cases
                ' never touch them, so whatever visibility they had before a chant is kept.
                shooth.Visible = False
                shootv.Visible = False
                shooth.Visible = False
                shootv.Visible = False
                ' pbp.Text must be set before this line, because the match log copies it. Each log
                ' entry starts with the clock text and a tab.
                Matchsummary.AppendText(vbNewLine & time.Text & vbTab & " " & pbp.Text)
                ' Every AppendText to Matchsummary in this routine is followed by Refresh on the
                ' box, so the new line is painted at once rather than after the routine returns.
                Matchsummary.Refresh()

            ' In this fight both players are only booked. No starters row, red count or defense
            ' value changes, and the two cards reach cardtime() through the carded slots alone.
            ' Worked example: with 0 yellows each beforehand, both yellow labels read 1
            ' afterwards.
            Case 3 To 4
                soundlongwhistle()
                ' The text names attacker and defender twice each. Both come straight from the
                ' fields set before the call, and neither grid is searched in this case.
                pbp.Text = assistor1 & " passes to " & attacker & ", who is dropped by " & defender & "! There's the whistle! Oh! Now " & attacker & " and " & defender & " are fighting! The ref separates them and books them both!"
                pbp.Refresh()
                ' Both sides get one foul for the fight, and the side without the ball gets one
                ' more inside the If. With vpossession True and 2 fouls each beforehand, home ends
                ' at 4 and the visitors at 3.
                hfouls = hfouls + 1
                ' Assigning the Integer straight to Text relies on VB's implicit conversion to
                ' String, while the yellow counters use ToString.
                hfoulssb.Text = hfouls
                ' Each counter change is followed by Refresh on its label, so the scoreboard
                ' repaints at once instead of after the routine returns.
                hfoulssb.Refresh()
                vfouls = vfouls + 1
                vfoulssb.Text = vfouls
                vfoulssb.Refresh()

                shooth.Visible = False
                shootv.Visible = False
                clockrun = False
                ' Visitors have the ball here, so the home defender and the visiting attacker are
                ' the two booked.
                If vpossession = True Then
                    ' Each side's first card slot gets that side's own fighter, so cardtime()
                    ' finds one home name in hcarded1 and one visiting name in vcarded1.
                    hcarded1 = defender
                    vcarded1 = attacker
                    ' Both second card slots are emptied, so when cardtime() runs only the two
                    ' fighters are named in these four fields.
                    hcarded2 = ""
                    vcarded2 = ""
                    ' Each side gets exactly one yellow, whichever side had the ball.
                    hyellows = hyellows + 1
                    hyellowsb.Text = hyellows.ToString
                    hyellowsb.Refresh()
                    vyellows = vyellows + 1
                    vyellowsb.Text = vyellows.ToString
                    vyellowsb.Refresh()
                    ' The extra foul goes to the home side because its player made the tackle. The
                    ' label is written again so that it shows the total after both home fouls, not
                    ' the value set above.
                    hfouls = hfouls + 1
                    hfoulssb.Text = hfouls
                    hfoulssb.Refresh()

                Else
                    ' With the home side on the ball the mapping flips: the visiting defender
                    ' fills vcarded1 and the home attacker fills hcarded1. The two second slots
                    ' are blanked as in the other branch.
                    vcarded1 = defender
                    hcarded1 = attacker
                    hcarded2 = ""
                    vcarded2 = ""
                    vyellows = vyellows + 1
                    vyellowsb.Text = vyellows.ToString
                    vyellowsb.Refresh()
                    hyellows = hyellows + 1
                    hyellowsb.Text = hyellows.ToString
                    hyellowsb.Refresh()
                    ' Here the visitors take the extra foul. Worked example: with 1 foul each
                    ' beforehand, home ends at 2 and the visitors at 3.
                    vfouls = vfouls + 1
                    vfoulssb.Text = vfouls
                    vfoulssb.Refresh()
                End If
                ' cardtime() is called only after both card slots and both yellow counts are set.
                cardtime()
                ' DKaction is set only after cardtime() returns, so any reading of DKaction made
                ' inside cardtime() still sees its value from before this incident.
                DKaction = True
                shooth.Visible = False
                shootv.Visible = False
                ' assistor1 is set to '-' rather than to a player after the booking.
                assistor1 = "-"
                clockrun = False
                ' The log line is written at the end of this case, after cardtime(). If cardtime()
                ' appends to Matchsummary, its lines land above this incident's line, while the
                ' single booking at 8 to 9 logs first and calls cardtime() afterwards.
                Matchsummary.AppendText(vbNewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()

            ' No card slot is filled and cardtime() is not called in this fight. The send-offs are
            ' written straight into the starters grids, the red counters, the defense values and
            ' scoringsummary by the branches below.
            Case 5 To 7
                soundlongwhistle()
                ' In this fight both players are sent off, so each side loses a player, a point of
                ' defense, and gains a red and two fouls.
                pbp.Text = assistor1 & " passes to " & attacker & ", who is HAMMERED by " & defender & "! " & attacker & " is up throwing punches! There's the whistle as players come together! Both players will be sent off as referees regain control!"
                ' pbp is painted before any counter changes, so the commentary is already showing
                ' while the grids and scoreboard are updated below.
                pbp.Refresh()
                shooth.Visible = False
                shootv.Visible = False
                ' These lines give each side its first foul of the fight before the possession
                ' test. The second foul for each side is added inside whichever branch runs.
                hfouls = hfouls + 1
                hfoulssb.Text = hfouls
                hfoulssb.Refresh()
                vfouls = vfouls + 1
                vfoulssb.Text = vfouls
                vfoulssb.Refresh()
                ' vpossession decides only which fighter is searched for in which grid. The counts
                ' change by the same amounts in both branches: one extra foul, one red and one
                ' point of defense for each side.
                If vpossession Then
                    ' The home side gets a second foul here and the visitors a second one below,
                    ' in both branches. Each side ends the fight two fouls up: hfouls 3 becomes 5
                    ' and vfouls 1 becomes 3.
                    hfouls = hfouls + 1

                    ' The red count and defense change before the grid lookup, so they change even
                    ' when the name is not found in the grid.
                    hreds = hreds + 1
                    ' Worked example: with hreds at 0 before the fight, the label reads 1
                    ' afterwards, whether or not the defender's row is found below.
                    hredsb.Text = hreds
                    hredsb.Refresh()
                    ' Defense drops by one for the player sent off and is clamped at 0. A value of
                    ' 0 stays 0 and 2 becomes 1.
                    hdefense = hdefense - 1
                    If hdefense < 0 Then
                        hdefense = 0
                    End If
                    ' The scoreboard is updated again so it shows the second home foul.
                    hfoulssb.Text = hfouls
                    hfoulssb.Refresh()
                    ' Only rows 1 to 10 of column 1 are compared with the player's name, and row 0
                    ' is never checked. The first matching row wins, so with a duplicate name only
                    ' the lowest row is marked. If no row matches, the grid and the summary stay
                    ' as they were, but reds, fouls and defense have already changed above.
                    If defender = homestarters(1, 1).Value Then
                        ' Column 3 of the same row is overwritten with 'R' for a red card.
                        homestarters(3, 1).Value = "R"
                        ' The '-' prefix marks the player out in the text as well as the font. The
                        ' cell no longer equals the bare name, so a later incident naming this
                        ' player finds no row and marks nothing.
                        homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                        ' The strike-out font goes on this one cell's Style, so other rows keep
                        ' their normal font.
                        homestarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ' The grid is refreshed after all three cell changes, so the 'R', the '-'
                        ' prefix and the strike-out font appear together.
                        homestarters.Refresh()

                        ' Each red card adds one line: the clock, spacing, hraw(3) in brackets,
                        ' '(RC)' and the player's name, separated by tabs.
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        ' The name on this line is taken from defender, not from the grid cell, so
                        ' it holds the bare name without the '-' just added to the cell.
                        scoringsummary.Refresh()
                        pbp.Refresh()

                    ElseIf defender = homestarters(1, 2).Value Then
                        homestarters(3, 2).Value = "R"
                        homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                        homestarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()

                    ElseIf defender = homestarters(1, 3).Value Then
                        homestarters(3, 3).Value = "R"
                        homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                        homestarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()

                    ElseIf defender = homestarters(1, 4).Value Then
                        homestarters(3, 4).Value = "R"
                        homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                        homestarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()

                    ElseIf defender = homestarters(1, 5).Value Then
                        homestarters(3, 5).Value = "R"
                        homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                        homestarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()

                    ElseIf defender = homestarters(1, 6).Value Then
                        homestarters(3, 6).Value = "R"
                        homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                        homestarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()

                    ElseIf defender = homestarters(1, 7).Value Then
                        homestarters(3, 7).Value = "R"
                        homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                        homestarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = homestarters(1, 8).Value Then
                        homestarters(3, 8).Value = "R"
                        homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                        homestarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = homestarters(1, 9).Value Then
                        homestarters(3, 9).Value = "R"
                        homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                        homestarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = homestarters(1, 10).Value Then
                        homestarters(3, 10).Value = "R"
                        homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                        homestarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    End If

                    ' The visiting side is charged in the same way: a second foul, a red, and one
                    ' point off vdefense, which is also clamped at 0.
                    vfouls = vfouls + 1
                    vfoulssb.Text = vfouls
                    vfoulssb.Refresh()
                    ' vreds grows here even when the attacker's row is not found below, as hreds
                    ' did above for the defender.
                    vreds = vreds + 1
                    vredsb.Text = vreds
                    vredsb.Refresh()
                    ' Worked example: vdefense 1 becomes 0, and a vdefense already at 0 stays 0
                    ' after the clamp.
                    vdefense = vdefense - 1
                    If vdefense < 0 Then
                        vdefense = 0
                    End If


                    ' Here the attacker is the visitor sent off.
                    If attacker = Visitorstarters(1, 1).Value Then
                        ' The visitors' grid is marked the same way as the home grid: 'R' in
                        ' column 3, a '-' before the name, and a strike-out font on the name cell
                        ' alone.
                        Visitorstarters(3, 1).Value = "R"
                        Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                        Visitorstarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        ' The bracketed label comes from vraw(3), so a visiting red-card line
                        ' differs from a home one only in that label and in the name.
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 2).Value Then
                        Visitorstarters(3, 2).Value = "R"
                        Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                        Visitorstarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 3).Value Then
                        Visitorstarters(3, 3).Value = "R"
                        Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                        Visitorstarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 4).Value Then
                        Visitorstarters(3, 4).Value = "R"
                        Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                        Visitorstarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 5).Value Then
                        Visitorstarters(3, 5).Value = "R"
                        Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                        Visitorstarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 6).Value Then
                        Visitorstarters(3, 6).Value = "R"
                        Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                        Visitorstarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 7).Value Then
                        Visitorstarters(3, 7).Value = "R"
                        Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                        Visitorstarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 8).Value Then
                        Visitorstarters(3, 8).Value = "R"
                        Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                        Visitorstarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 9).Value Then
                        Visitorstarters(3, 9).Value = "R"
                        Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                        Visitorstarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = Visitorstarters(1, 10).Value Then
                        Visitorstarters(3, 10).Value = "R"
                        Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                        Visitorstarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    End If

                Else
                    ' The home side has the ball here, so the attacker is the home player sent off
                    ' and the defender is the visitor sent off.
                    hfouls = hfouls + 1

                    ' In this branch too, the home red and defense change come before the home
                    ' attacker is searched, so they apply even if the name is not in the grid.
                    hreds = hreds + 1
                    hredsb.Text = hreds
                    hredsb.Refresh()
                    hdefense = hdefense - 1
                    If hdefense < 0 Then
                        hdefense = 0
                    End If
                    hfoulssb.Text = hfouls
                    hfoulssb.Refresh()
                    ' The same lookup rules apply: rows 1 to 10 are searched, the first match
                    ' wins, and a missing name leaves the grid unchanged.
                    If attacker = homestarters(1, 1).Value Then
                        ' The attacker is compared here because in this branch the home player
                        ' sent off is the one who had the ball.
                        homestarters(3, 1).Value = "R"
                        homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                        homestarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 2).Value Then
                        homestarters(3, 2).Value = "R"
                        homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                        homestarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 3).Value Then
                        homestarters(3, 3).Value = "R"
                        homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                        homestarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 4).Value Then
                        homestarters(3, 4).Value = "R"
                        homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                        homestarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 5).Value Then
                        homestarters(3, 5).Value = "R"
                        homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                        homestarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 6).Value Then
                        homestarters(3, 6).Value = "R"
                        homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                        homestarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 7).Value Then
                        homestarters(3, 7).Value = "R"
                        homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                        homestarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 8).Value Then
                        homestarters(3, 8).Value = "R"
                        homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                        homestarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 9).Value Then
                        homestarters(3, 9).Value = "R"
                        homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                        homestarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf attacker = homestarters(1, 10).Value Then
                        homestarters(3, 10).Value = "R"
                        homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                        homestarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        homestarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ") " & vbTab & "(RC)" & vbTab & attacker)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    End If

                    ' The visitors are charged the same second foul, red and point of defense as
                    ' in the other branch, so whichever side had the ball, every counter in this
                    ' case moves by the same amount.
                    vfouls = vfouls + 1
                    vfoulssb.Text = vfouls
                    vfoulssb.Refresh()
                    vreds = vreds + 1
                    vredsb.Text = vreds
                    vredsb.Refresh()
                    vdefense = vdefense - 1
                    If vdefense < 0 Then
                        vdefense = 0
                    End If

                    ' The visiting defender is looked up in the same way and gets the visitors'
                    ' team label from vraw(3).
                    If defender = Visitorstarters(1, 1).Value Then
                        Visitorstarters(3, 1).Value = "R"
                        Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                        Visitorstarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 2).Value Then
                        Visitorstarters(3, 2).Value = "R"
                        Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                        Visitorstarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 3).Value Then
                        Visitorstarters(3, 3).Value = "R"
                        Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                        Visitorstarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 4).Value Then
                        Visitorstarters(3, 4).Value = "R"
                        Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                        Visitorstarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 5).Value Then
                        Visitorstarters(3, 5).Value = "R"
                        Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                        Visitorstarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 6).Value Then
                        Visitorstarters(3, 6).Value = "R"
                        Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                        Visitorstarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 7).Value Then
                        Visitorstarters(3, 7).Value = "R"
                        Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                        Visitorstarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 8).Value Then
                        Visitorstarters(3, 8).Value = "R"
                        Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                        Visitorstarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 9).Value Then
                        Visitorstarters(3, 9).Value = "R"
                        Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                        Visitorstarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    ElseIf defender = Visitorstarters(1, 10).Value Then
                        Visitorstarters(3, 10).Value = "R"
                        Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                        Visitorstarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Visitorstarters.Refresh()
                        scoringsummary.AppendText(vbNewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ") " & vbTab & "(RC)" & vbTab & defender)
                        scoringsummary.Refresh()
                        pbp.Refresh()
                    End If
                End If
                assistor1 = assistor1
                ' DKaction is set and the clock stopped only after both send-offs have been
                ' recorded in the grids and counters.
                DKaction = True
                clockrun = False
                ' This stoppage is counted once, even though two players leave the pitch.
                refstoppage = refstoppage + 1

                ' This case logs the incident once, after both players have been marked.
                Matchsummary.AppendText(vbNewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()
            ' This is the only case that appends to Matchsummary straight after setting pbp,
            ' before any counter or card slot changes.
            Case 8 To 9
                soundlongwhistle()
                pbp.Text = assistor1 & " passes to " & attacker & ", who is HIT HARD by " & defender & "! There's the whistle, AND a card for the foul! Now the players are all coming together! The referee has control, so nothing more will come of this..."
                pbp.Refresh()
                ' Logged before cardtime(), which writes its own line for a send-off.
                Matchsummary.AppendText(vbNewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()
                'They're coming together, so only one card is warranted here I think
                clockrun = True
                ' Only the defender is carded, and only the defending side's foul and yellow
                ' counts grow. Every other card slot is emptied.
                If vpossession = True Then
                    ' With the visitors on the ball the home defender fills hcarded1. The other
                    ' three slots are blanked, so only hcarded1 holds a name when cardtime() runs.
                    hcarded1 = defender
                    vcarded1 = ""
                    hcarded2 = ""
                    vcarded2 = ""
                    hfouls = hfouls + 1
                    ' hfoulssb gets hfouls.ToString here, while the fight cases assign the Integer
                    ' directly. Both give the same digits on the label.
                    hfoulssb.Text = hfouls.ToString
                    hfoulssb.Refresh()
                    hyellows = hyellows + 1
                    hyellowsb.Text = hyellows.ToString
                    hyellowsb.Refresh()

                Else
                    ' With the home side on the ball the visiting defender is booked, and only the
                    ' visitors' counts grow. Worked example: vfouls 4 becomes 5 and vyellows 1
                    ' becomes 2, while hfouls and hyellows are left unchanged.
                    vcarded1 = defender
                    hcarded1 = ""
                    hcarded2 = ""
                    vcarded2 = ""
                    vfouls = vfouls + 1
                    vfoulssb.Text = vfouls.ToString
                    vfoulssb.Refresh()
                    vyellows = vyellows + 1
                    vyellowsb.Text = vyellows.ToString
                    vyellowsb.Refresh()

                End If
                ' cardtime() runs after the card slots and counters are set and after this
                ' incident's log line, so anything it appends to Matchsummary follows the
                ' commentary.
                cardtime()
                DKaction = True
                shooth.Visible = False
                refstoppage = refstoppage + 1
                shootv.Visible = False
                ' The fouled attacker takes over as passer, as in the pitch-invader case, whereas
                ' the yellow-card fight sets assistor1 to '-'.
                assistor1 = attacker
                ' Next is enabled at the end of this case. The first three cases never touch
                ' NEXTBUTTON, so they leave it as it was.
                NEXTBUTTON.Enabled = True
                'hand attacker the ball
            Case 10 To 11
                ' Index 1 on this Intro combo box selects the neutral-site wording. Every other
                ' index uses the away-fans wording.
                If Intro.ComboBox3.SelectedIndex = 1 Then
                    ' Both wordings name vraw(0), the same element that fills team when the
                    ' visitors have the ball.
                    pbp.Text = "Quite a few " & vraw(0) & " supporters have ventured to this neutral site, and they're chanting the team song to fire up the team!"
                Else
                    pbp.Text = "A small cadre of away fans are chanting the team song of " & vraw(0) & "! This should light a fire under them!"
                End If

                pbp.Refresh()
                ' vdefense is held between 0 and 7. Drops clamp at 0 and this lift clamps at 7, so
                ' 6 becomes 7 and 7 stays 7.
                vdefense = vdefense + 1
                ' The lift goes to the visitors whichever side has the ball, because vpossession
                ' is not read in this case. Worked example: vdefense 6 becomes 7.
                If vdefense > 7 Then
                    vdefense = 7
                End If
                clockrun = False

                ' Only the commentary is logged here. The change to vdefense leaves no trace in
                ' Matchsummary or on any label.
                Matchsummary.AppendText(vbNewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()
                ' FACrollaction is set only by the two chant cases.
                FACrollaction = True

                ' comingofffreekick is cleared only by the two chant cases, and Next is enabled
                ' straight afterwards.
                comingofffreekick = False
                NEXTBUTTON.Enabled = True
            ' With equal odds per value, the home chant takes three values against two for the
            ' away chant. A home lift is therefore half again as likely.
            Case 12 To 14
                ' The same combo box index picks the neutral-site wording for the home chant. Both
                ' wordings name hraw(0).
                If Intro.ComboBox3.SelectedIndex = 1 Then
                    pbp.Text = "Although we're at a neutral site, quite a few " & hraw(0) & " supporters made the trip, and they're chanting the team song to energize the team!"
                Else
                    pbp.Text = "Listen to this home crowd, chanting the team song of " & hraw(0) & "! You can feel the energy going into this team!"
                End If

                pbp.Refresh()
                ' The same 0-to-7 range applies to hdefense: 7 stays 7 and 5 becomes 6.
                hdefense = hdefense + 1
                ' The clamp runs after the add, so any result above 7, not only 8, is set back to
                ' 7. Worked example: hdefense 7 plus 1 gives 8, which becomes 7.
                If hdefense > 7 Then
                    hdefense = 7
                End If
                clockrun = False
                Matchsummary.AppendText(vbNewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()
                FACrollaction = True

                comingofffreekick = False
                NEXTBUTTON.Enabled = True
            ' Both injury cases follow the same path: they mark the injured player's row, lower
            ' that side's defense, then offer both sides a substitution. They differ in the
            ' commentary and in when an automatic substitution runs.
            Case 15 To 17
                ' The shot buttons are hidden before either injury branch runs.
                shooth.Visible = False
                shootv.Visible = False
                ' A long whistle sounds here and again inside whichever branch runs, so two long
                ' whistles play for every injury in this case.
                soundlongwhistle()
                ' Only 16 injures the defender, and 15 and 17 injure the attacker. The attacker is
                ' therefore hurt twice as often in this case.
                If number = 16 Then
                    soundlongwhistle()
                    pbp.Text = assistor1 & " passes to " & attacker & ", who collides with " & defender & ", and " & defender & " goes down hard! Physio is sprinting out, but it looks like a broken leg, and " & defender & " will miss the rest of the season!"
                    ' IDKaction is set here and set again after both branches, so it is True at
                    ' the end whichever player was hurt.
                    IDKaction = True
                    ' The injured defender is a home player here, so hdefense and the home grid
                    ' are changed.
                    If vpossession Then
                        ' Worked example: with vpossession True and hdefense 1, the home defender
                        ' is hurt and hdefense ends at 0. A second injury like this keeps it at 0.
                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If

                        ' A name already marked with '-' by an earlier send-off or injury no
                        ' longer equals the bare name. Worked example: a row holding '-' plus the
                        ' player's name does not match a second injury to that player, so no row
                        ' changes, although hdefense has already dropped above.
                        If defender = homestarters(1, 1).Value Then
                            ' For an injury, column 3 keeps its old value behind a '-' instead of
                            ' being overwritten with 'R'. This tells injured players apart from
                            ' sent-off ones. No red count or scoring-summary line is written for
                            ' an injury.
                            homestarters(3, 1).Value = "-" & homestarters(3, 1).Value
                            homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                            homestarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

                        ElseIf defender = homestarters(1, 2).Value Then
                            homestarters(3, 2).Value = "-" & homestarters(3, 2).Value
                            homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                            homestarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 3).Value Then
                            homestarters(3, 3).Value = "-" & homestarters(3, 3).Value
                            homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                            homestarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 4).Value Then
                            homestarters(3, 4).Value = "-" & homestarters(3, 4).Value
                            homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                            homestarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 5).Value Then
                            homestarters(3, 5).Value = "-" & homestarters(3, 5).Value
                            homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                            homestarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 6).Value Then
                            homestarters(3, 6).Value = "-" & homestarters(3, 6).Value
                            homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                            homestarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 7).Value Then
                            homestarters(3, 7).Value = "-" & homestarters(3, 7).Value
                            homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                            homestarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 8).Value Then
                            homestarters(3, 8).Value = "-" & homestarters(3, 8).Value
                            homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                            homestarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 9).Value Then
                            homestarters(3, 9).Value = "-" & homestarters(3, 9).Value
                            homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                            homestarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 10).Value Then
                            homestarters(3, 10).Value = "-" & homestarters(3, 10).Value
                            homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                            homestarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        End If

                        ' The grid is refreshed once after the chain, and it is refreshed even
                        ' when no row matched.
                        homestarters.Refresh()
                    Else
                        ' With the home side on the ball the hurt defender is a visitor, so
                        ' vdefense drops, for example from 4 to 3, and the visitors' grid is
                        ' searched instead of the home grid.
                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If

                        ' Column 3 of the visitors' grid takes the same '-' prefix as the home
                        ' grid does for an injury, and no red count or scoringsummary line is
                        ' written.
                        If defender = Visitorstarters(1, 1).Value Then
                            Visitorstarters(3, 1).Value = "-" & Visitorstarters(3, 1).Value
                            Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                            Visitorstarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 2).Value Then
                            Visitorstarters(3, 2).Value = "-" & Visitorstarters(3, 2).Value
                            Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                            Visitorstarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 3).Value Then
                            Visitorstarters(3, 3).Value = "-" & Visitorstarters(3, 3).Value
                            Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                            Visitorstarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 4).Value Then
                            Visitorstarters(3, 4).Value = "-" & Visitorstarters(3, 4).Value
                            Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                            Visitorstarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 5).Value Then
                            Visitorstarters(3, 5).Value = "-" & Visitorstarters(3, 5).Value
                            Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                            Visitorstarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 6).Value Then
                            Visitorstarters(3, 6).Value = "-" & Visitorstarters(3, 6).Value
                            Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                            Visitorstarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 7).Value Then
                            Visitorstarters(3, 7).Value = "-" & Visitorstarters(3, 7).Value
                            Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                            Visitorstarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 8).Value Then
                            Visitorstarters(3, 8).Value = "-" & Visitorstarters(3, 8).Value
                            Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                            Visitorstarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 9).Value Then
                            Visitorstarters(3, 9).Value = "-" & Visitorstarters(3, 9).Value
                            Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                            Visitorstarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 10).Value Then
                            Visitorstarters(3, 10).Value = "-" & Visitorstarters(3, 10).Value
                            Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                            Visitorstarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        End If

                        Visitorstarters.Refresh()
                    End If

                    ' Both sides are offered a substitution, whichever side the injured player is
                    ' on.
                    vsubbutton.Visible = True
                    ' This compares the whole label text. The button is hidden only when the label
                    ' reads exactly 'Substitutions remaining: 0', so any change to that wording
                    ' where the label is written must be matched here.
                    If vsubstitutes.Text = "Substitutions remaining: 0" Then
                        ' The button was made visible just above and is hidden again here. It
                        ' therefore ends visible unless the label reads zero or automatic
                        ' substitution is chosen below.
                        vsubbutton.Visible = False
                        ' Any old selection is cleared on both grids, whether or not a
                        ' substitution is still possible.
                        Visitorbench.ClearSelection()
                        Visitorstarters.ClearSelection()
                    Else
                        Visitorbench.ClearSelection()
                        Visitorstarters.ClearSelection()
                        ' Index 1 on vcontrol hands the visitors' substitution to vautosub. The
                        ' call is only flagged here and made after the incident is logged.
                        If Intro.vcontrol.SelectedIndex = 1 Then
                            ' With automatic substitution the manual button stays hidden and only
                            ' vautosubtime is set. vautosub() itself is called near the end of
                            ' this case, once the incident has been logged.
                            vsubbutton.Visible = False
                            vautosubtime = True
                        Else
                            ' Starter row 10 and bench row 0 are preselected whatever row the
                            ' injured player sits in. The starters grid needs at least eleven rows
                            ' and the bench at least one, or these indexers throw.
                            Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                            Visitorbench.CurrentCell = Visitorbench(1, 0)
                            Visitorstarters.Rows(10).Selected = True
                            Visitorbench.Rows(0).Selected = True
                        End If

                    End If
                    ' The home side goes through the same steps, always after the visitors.
                    hsubbutton.Visible = True
                    If hsubstitutes.Text = "Substitutions remaining: 0" Then
                        hsubbutton.Visible = False
                        homebench.ClearSelection()
                        homestarters.ClearSelection()
                    Else
                        homebench.ClearSelection()
                        homestarters.ClearSelection()
                        ' Index 1 on hcontrol flags an automatic home substitution, which is made
                        ' after the visitors' one.
                        If Intro.hcontrol.SelectedIndex = 1 Then
                            hsubbutton.Visible = False
                            hautosubtime = True
                        Else
                            ' The home side is preselected at the same positions as the visitors:
                            ' starters row 10 and bench row 0.
                            homestarters.CurrentCell = homestarters(1, 10)
                            homebench.CurrentCell = homebench(1, 0)
                            homestarters.Rows(10).Selected = True
                            homebench.Rows(0).Selected = True
                        End If

                    End If

                Else
                    soundlongwhistle()
                    ' The attacker-injury text names attacker twice as the injured player, while
                    ' the defender only appears as the other party in the collision.
                    pbp.Text = assistor1 & " passes to " & attacker & ", who collides with " & defender & ", and " & attacker & " goes down hard! Physio is sprinting out, but it looks like a broken leg, and " & attacker & " will miss the rest of the season!"
                    IDKaction = True
                    ' Delay(speeed * 5) runs only in this attacker-injury branch. The
                    ' defender-injury branch goes straight to the grid changes with no pause.
                    Delay(speeed * 5)

                    ' Visitors have the ball here, so the injured attacker is a visitor and
                    ' vdefense and the visitors' grid are changed.
                    If vpossession Then
                        ' Worked example: vdefense 2 becomes 1 for the injured visiting attacker,
                        ' and 0 would stay 0.
                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If

                        If attacker = Visitorstarters(1, 1).Value Then
                            Visitorstarters(3, 1).Value = "-" & Visitorstarters(3, 1).Value
                            Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                            Visitorstarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 2).Value Then
                            Visitorstarters(3, 2).Value = "-" & Visitorstarters(3, 2).Value
                            Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                            Visitorstarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 3).Value Then
                            Visitorstarters(3, 3).Value = "-" & Visitorstarters(3, 3).Value
                            Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                            Visitorstarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 4).Value Then
                            Visitorstarters(3, 4).Value = "-" & Visitorstarters(3, 4).Value
                            Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                            Visitorstarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 5).Value Then
                            Visitorstarters(3, 5).Value = "-" & Visitorstarters(3, 5).Value
                            Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                            Visitorstarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 6).Value Then
                            Visitorstarters(3, 6).Value = "-" & Visitorstarters(3, 6).Value
                            Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                            Visitorstarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 7).Value Then
                            Visitorstarters(3, 7).Value = "-" & Visitorstarters(3, 7).Value
                            Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                            Visitorstarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 8).Value Then
                            Visitorstarters(3, 8).Value = "-" & Visitorstarters(3, 8).Value
                            Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                            Visitorstarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 9).Value Then
                            Visitorstarters(3, 9).Value = "-" & Visitorstarters(3, 9).Value
                            Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                            Visitorstarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 10).Value Then
                            Visitorstarters(3, 10).Value = "-" & Visitorstarters(3, 10).Value
                            Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                            Visitorstarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        End If
                        Visitorstarters.Refresh()
                    Else
                        ' The home side has the ball here, so the injured attacker is a home
                        ' player.
                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If

                        ' When the home side had the ball, the injured attacker is searched for in
                        ' homestarters, with the same first-match rule over rows 1 to 10.
                        If attacker = homestarters(1, 1).Value Then
                            homestarters(3, 1).Value = "-" & homestarters(3, 1).Value
                            homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                            homestarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 2).Value Then
                            homestarters(3, 2).Value = "-" & homestarters(3, 2).Value
                            homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                            homestarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 3).Value Then
                            homestarters(3, 3).Value = "-" & homestarters(3, 3).Value
                            homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                            homestarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 4).Value Then
                            homestarters(3, 4).Value = "-" & homestarters(3, 4).Value
                            homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                            homestarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 5).Value Then
                            homestarters(3, 5).Value = "-" & homestarters(3, 5).Value
                            homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                            homestarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 6).Value Then
                            homestarters(3, 6).Value = "-" & homestarters(3, 6).Value
                            homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                            homestarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 7).Value Then
                            homestarters(3, 7).Value = "-" & homestarters(3, 7).Value
                            homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                            homestarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 8).Value Then
                            homestarters(3, 8).Value = "-" & homestarters(3, 8).Value
                            homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                            homestarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 9).Value Then
                            homestarters(3, 9).Value = "-" & homestarters(3, 9).Value
                            homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                            homestarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 10).Value Then
                            homestarters(3, 10).Value = "-" & homestarters(3, 10).Value
                            homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                            homestarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        End If
                        homestarters.Refresh()
                    End If

                    ' This substitution block repeats the one after a defender injury line for
                    ' line, so a change to one has to be made in both, and in the two blocks of
                    ' the next case.
                    vsubbutton.Visible = True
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
                            Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                            Visitorbench.CurrentCell = Visitorbench(1, 0)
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
                            homestarters.CurrentCell = homestarters(1, 10)
                            homebench.CurrentCell = homebench(1, 0)
                            homestarters.Rows(10).Selected = True
                            homebench.Rows(0).Selected = True
                        End If

                    End If

                End If
                ' Both injury branches end here, so the refresh, the stoppage count and the log
                ' entry happen once whichever player was hurt.
                pbp.Refresh()
                IDKaction = True
                ' The stoppage is counted once here, after both branches, so it is not counted
                ' twice when a second whistle plays inside a branch.
                refstoppage = refstoppage + 1
                clockrun = False
                Matchsummary.AppendText(vbNewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()
                ' Automatic substitutions run last in this case, after the incident is in
                ' Matchsummary. Next stays disabled while each one runs. The flag is cleared
                ' before the call, so this routine meets it False again on the next injury.
                If vautosubtime = True Then
                    NEXTBUTTON.Enabled = False
                    vautosubtime = False
                    vautosub()
                End If
                ' The home automatic substitution always runs after the visitors' one when both
                ' are flagged.
                If hautosubtime = True Then
                    NEXTBUTTON.Enabled = False
                    hautosubtime = False
                    hautosub()
                End If
                ' Next is enabled again whether or not an automatic substitution ran.
                NEXTBUTTON.Enabled = True


            Case 18 To 19
                ' number3 only feeds the commentary text. No count, grid or other state uses it.
                number3 = Dice.Next(2, 13)
                shooth.Visible = False
                shootv.Visible = False
                ' This case plays a long whistle here and another inside each branch, the same as
                ' the season-ending case.
                soundlongwhistle()
                ' 18 injures the defender and 19 the attacker, one value each.
                If number = 18 Then
                    soundlongwhistle()
                    ' number3 is joined into the text by implicit conversion, so the commentary
                    ' shows it as plain digits. It appears only in pbp and in the Matchsummary
                    ' line copied from it.
                    pbp.Text = assistor1 & " passes to " & attacker & ", who collides with " & defender & ", and " & defender & " goes down hard! Physio is sprinting out, but it looks like " & defender & " will be out a while, perhaps " & number3 & " games..."
                    ' IDKaction is set inside the branch here as well, and this case also sets
                    ' DKaction after the branches, so both flags end True.
                    IDKaction = True
                    ' Visitors have the ball, so the injured defender is a home player. The home
                    ' grid and hdefense are changed exactly as for a season-ending injury.
                    If vpossession Then
                        ' The home grid and hdefense change exactly as for a season-ending injury.
                        ' Nothing in the grid tells a shorter injury from a season-ending one;
                        ' only the commentary differs.
                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If

                        If defender = homestarters(1, 1).Value Then
                            homestarters(3, 1).Value = "-" & homestarters(3, 1).Value
                            homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                            homestarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 2).Value Then
                            homestarters(3, 2).Value = "-" & homestarters(3, 2).Value
                            homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                            homestarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 3).Value Then
                            homestarters(3, 3).Value = "-" & homestarters(3, 3).Value
                            homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                            homestarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 4).Value Then
                            homestarters(3, 4).Value = "-" & homestarters(3, 4).Value
                            homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                            homestarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 5).Value Then
                            homestarters(3, 5).Value = "-" & homestarters(3, 5).Value
                            homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                            homestarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 6).Value Then
                            homestarters(3, 6).Value = "-" & homestarters(3, 6).Value
                            homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                            homestarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 7).Value Then
                            homestarters(3, 7).Value = "-" & homestarters(3, 7).Value
                            homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                            homestarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 8).Value Then
                            homestarters(3, 8).Value = "-" & homestarters(3, 8).Value
                            homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                            homestarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 9).Value Then
                            homestarters(3, 9).Value = "-" & homestarters(3, 9).Value
                            homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                            homestarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = homestarters(1, 10).Value Then
                            homestarters(3, 10).Value = "-" & homestarters(3, 10).Value
                            homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                            homestarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        End If

                        ' The grid is refreshed once after the lookup, whether or not a row
                        ' matched.
                        homestarters.Refresh()
                    Else
                        ' Worked example: a vdefense already at 0 stays 0 after the clamp, and 3
                        ' becomes 2.
                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If

                        If defender = Visitorstarters(1, 1).Value Then
                            Visitorstarters(3, 1).Value = "-" & Visitorstarters(3, 1).Value
                            Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                            Visitorstarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 2).Value Then
                            Visitorstarters(3, 2).Value = "-" & Visitorstarters(3, 2).Value
                            Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                            Visitorstarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 3).Value Then
                            Visitorstarters(3, 3).Value = "-" & Visitorstarters(3, 3).Value
                            Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                            Visitorstarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 4).Value Then
                            Visitorstarters(3, 4).Value = "-" & Visitorstarters(3, 4).Value
                            Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                            Visitorstarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 5).Value Then
                            Visitorstarters(3, 5).Value = "-" & Visitorstarters(3, 5).Value
                            Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                            Visitorstarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 6).Value Then
                            Visitorstarters(3, 6).Value = "-" & Visitorstarters(3, 6).Value
                            Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                            Visitorstarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 7).Value Then
                            Visitorstarters(3, 7).Value = "-" & Visitorstarters(3, 7).Value
                            Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                            Visitorstarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 8).Value Then
                            Visitorstarters(3, 8).Value = "-" & Visitorstarters(3, 8).Value
                            Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                            Visitorstarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 9).Value Then
                            Visitorstarters(3, 9).Value = "-" & Visitorstarters(3, 9).Value
                            Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                            Visitorstarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf defender = Visitorstarters(1, 10).Value Then
                            Visitorstarters(3, 10).Value = "-" & Visitorstarters(3, 10).Value
                            Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                            Visitorstarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        End If

                        Visitorstarters.Refresh()
                    End If

                    vsubbutton.Visible = True
                    If vsubstitutes.Text = "Substitutions remaining: 0" Then
                        vsubbutton.Visible = False
                        Visitorbench.ClearSelection()
                        Visitorstarters.ClearSelection()
                    Else
                        Visitorbench.ClearSelection()
                        Visitorstarters.ClearSelection()
                        ' Here vautosub runs at once, before the commentary is refreshed and
                        ' logged. In the season-ending injury case it is held back until after
                        ' logging.
                        If Intro.vcontrol.SelectedIndex = 1 Then
                            ' Next stays disabled through the automatic substitution and is only
                            ' enabled again at the end of this case.
                            NEXTBUTTON.Enabled = False
                            ' vsubbutton is hidden before vautosub() runs, so the manual button is
                            ' not shown while the automatic substitution is made.
                            vsubbutton.Visible = False
                            ' Because vautosub() runs inside the branch, it finishes before the
                            ' home block below decides whether to call hautosub(). vautosubtime is
                            ' neither set nor read in this case.
                            vautosub()
                        Else
                            Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                            Visitorbench.CurrentCell = Visitorbench(1, 0)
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
                        ' The home automatic substitution also runs immediately, after the
                        ' visitors' one.
                        If Intro.hcontrol.SelectedIndex = 1 Then
                            NEXTBUTTON.Enabled = False
                            hsubbutton.Visible = False
                            ' hautosub() also runs at once, after the home starters and bench have
                            ' had their selections cleared just above.
                            hautosub()
                        Else
                            homestarters.CurrentCell = homestarters(1, 10)
                            homebench.CurrentCell = homebench(1, 0)
                            homestarters.Rows(10).Selected = True
                            homebench.Rows(0).Selected = True
                        End If

                    End If

                Else
                    soundlongwhistle()
                    ' This text has the attacker as the injured player. The marking below follows
                    ' the same side mapping as the season-ending attacker injury.
                    pbp.Text = assistor1 & " passes to " & attacker & ", who collides with " & defender & ", and " & attacker & " goes down hard! Physio is sprinting out, but it looks like " & attacker & " will be out a while, perhaps " & number3 & " games..."
                    IDKaction = True
                    ' The pause again comes only in the attacker branch, after pbp.Text is set and
                    ' before the grid is changed.
                    Delay(speeed * 5)
                    ' The injured attacker is a visitor when visitors have the ball.
                    If vpossession Then
                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If

                        If attacker = Visitorstarters(1, 1).Value Then
                            Visitorstarters(3, 1).Value = "-" & Visitorstarters(3, 1).Value
                            Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                            Visitorstarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 2).Value Then
                            Visitorstarters(3, 2).Value = "-" & Visitorstarters(3, 2).Value
                            Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                            Visitorstarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 3).Value Then
                            Visitorstarters(3, 3).Value = "-" & Visitorstarters(3, 3).Value
                            Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                            Visitorstarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 4).Value Then
                            Visitorstarters(3, 4).Value = "-" & Visitorstarters(3, 4).Value
                            Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                            Visitorstarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 5).Value Then
                            Visitorstarters(3, 5).Value = "-" & Visitorstarters(3, 5).Value
                            Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                            Visitorstarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 6).Value Then
                            Visitorstarters(3, 6).Value = "-" & Visitorstarters(3, 6).Value
                            Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                            Visitorstarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 7).Value Then
                            Visitorstarters(3, 7).Value = "-" & Visitorstarters(3, 7).Value
                            Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                            Visitorstarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 8).Value Then
                            Visitorstarters(3, 8).Value = "-" & Visitorstarters(3, 8).Value
                            Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                            Visitorstarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 9).Value Then
                            Visitorstarters(3, 9).Value = "-" & Visitorstarters(3, 9).Value
                            Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                            Visitorstarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = Visitorstarters(1, 10).Value Then
                            Visitorstarters(3, 10).Value = "-" & Visitorstarters(3, 10).Value
                            Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                            Visitorstarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        End If
                        Visitorstarters.Refresh()
                    Else
                        ' The home side has the ball here, so the home attacker is marked injured
                        ' and hdefense drops, clamped at 0.
                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If

                        If attacker = homestarters(1, 1).Value Then
                            homestarters(3, 1).Value = "-" & homestarters(3, 1).Value
                            homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                            homestarters(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 2).Value Then
                            homestarters(3, 2).Value = "-" & homestarters(3, 2).Value
                            homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                            homestarters(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 3).Value Then
                            homestarters(3, 3).Value = "-" & homestarters(3, 3).Value
                            homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                            homestarters(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 4).Value Then
                            homestarters(3, 4).Value = "-" & homestarters(3, 4).Value
                            homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                            homestarters(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 5).Value Then
                            homestarters(3, 5).Value = "-" & homestarters(3, 5).Value
                            homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                            homestarters(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 6).Value Then
                            homestarters(3, 6).Value = "-" & homestarters(3, 6).Value
                            homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                            homestarters(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 7).Value Then
                            homestarters(3, 7).Value = "-" & homestarters(3, 7).Value
                            homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                            homestarters(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 8).Value Then
                            homestarters(3, 8).Value = "-" & homestarters(3, 8).Value
                            homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                            homestarters(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 9).Value Then
                            homestarters(3, 9).Value = "-" & homestarters(3, 9).Value
                            homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                            homestarters(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        ElseIf attacker = homestarters(1, 10).Value Then
                            homestarters(3, 10).Value = "-" & homestarters(3, 10).Value
                            homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                            homestarters(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        End If
                        homestarters.Refresh()
                    End If

                    ' Both sides are offered a substitution here as well, and the same exact-label
                    ' test decides whether the button is hidden.
                    vsubbutton.Visible = True
                    If vsubstitutes.Text = "Substitutions remaining: 0" Then
                        vsubbutton.Visible = False
                        Visitorbench.ClearSelection()
                        Visitorstarters.ClearSelection()
                    Else
                        Visitorbench.ClearSelection()
                        Visitorstarters.ClearSelection()
                        ' If vautosub() runs here, it comes before the home block, so when both
                        ' sides use automatic substitution the visitors' substitution is made
                        ' first.
                        If Intro.vcontrol.SelectedIndex = 1 Then
                            NEXTBUTTON.Enabled = False
                            vsubbutton.Visible = False
                            vautosub()
                        Else
                            Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                            Visitorbench.CurrentCell = Visitorbench(1, 0)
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
                            NEXTBUTTON.Enabled = False
                            hsubbutton.Visible = False
                            hautosub()
                        Else
                            homestarters.CurrentCell = homestarters(1, 10)
                            homebench.CurrentCell = homebench(1, 0)
                            homestarters.Rows(10).Selected = True
                            homebench.Rows(0).Selected = True
                        End If

                    End If

                End If
                ' pbp is refreshed only after both substitution blocks, including any automatic
                ' substitution that has already run.
                pbp.Refresh()
                ' This case ends with DKaction True as well as the IDKaction set in its branch,
                ' while the season-ending case sets only IDKaction.
                DKaction = True
                refstoppage = refstoppage + 1
                ' The clock is stopped at the end of this case, after any automatic substitution,
                ' as it is at the end of the season-ending case.
                clockrun = False
                ' The log entry is written after any automatic substitution has already run in
                ' this case.
                Matchsummary.AppendText(vbNewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()
                ' Next is enabled at the end of this case, including after an automatic
                ' substitution disabled it.
                NEXTBUTTON.Enabled = True
        End Select

    End Sub
End Class
