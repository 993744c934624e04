' Resolves the play that follows a goal kick for whichever side holds the ball, turning a pre-set
' goalkicktype roll into play-by-play text, a new zone and possession, and flags that steer the
' next step of the match. The kicker, an intended receiver and an opposing defender are read from
' the two starters grids. One branch per outcome band then writes pbp, moves the zone through
' changezonegraphic, and sets clockrun along with one of FACrollaction, shotaction or
' goalkickaction. Shots and the referee stoppage are also appended to Matchsummary, and a carded
' stoppage updates the fouls and yellows counters and their labels before calling cardtime.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Callers are expected to have set goalkicktype (handled here as 1 to 19) and vpossession
    ''' first; a value outside 1 to 19 matches no case, so only the flag reset and dice rolls happen
    ''' and pbp keeps its old text.
    ''' </summary>
    Sub goalkickpostaction()
        ' Cleared on entry, regardless of which outcome branch runs below.
        goalkickpost = False
        ' Next's upper bound is exclusive, so the receiver row rolls 5 through 10 of the kicking
        ' side's grid.
        Dim gkdice As Integer = Dice.Next(5, 11)
        Dim dfsstr As String
        ' The defender row rolls 7 through 10 of the opposing grid, a narrower band than the
        ' receiver's.
        Dim mkdice As Integer = Dice.Next(7, 11)
        Dim gkname As String
        Dim plaction As Integer
        Dim mksstr As String
        ' vpossession picks the kicking side: True reads the kicker and receiver from
        ' Visitorstarters and the defender from homestarters; the Else branch mirrors this with
        ' the grids swapped.
        If vpossession = True Then
            ' Row 0, column 1 of the grid holds the keeper's name, used as the kicker in every
            ' message.
            gkname = Visitorstarters.Item(1, 0).Value
            mksstr = Visitorstarters.Item(1, gkdice).Value
            ' A name beginning with "-" is treated as unavailable, so the chain falls back through
            ' rows 8, 7, 9, 6, 10, 5 and 4 in that order, each test replacing the value only while
            ' the current one still starts with "-". Example: a roll of 10 on a "-" entry with row
            ' 8 usable settles on row 8, and every later test leaves it. If all candidates begin
            ' with "-", mksstr ends with row 4's value.
            If mksstr.Substring(0, 1) = "-" Then mksstr = Visitorstarters.Item(1, 8).Value
            If mksstr.Substring(0, 1) = "-" Then mksstr = Visitorstarters.Item(1, 7).Value
            If mksstr.Substring(0, 1) = "-" Then mksstr = Visitorstarters.Item(1, 9).Value
            If mksstr.Substring(0, 1) = "-" Then mksstr = Visitorstarters.Item(1, 6).Value
            If mksstr.Substring(0, 1) = "-" Then mksstr = Visitorstarters.Item(1, 10).Value
            If mksstr.Substring(0, 1) = "-" Then mksstr = Visitorstarters.Item(1, 5).Value
            If mksstr.Substring(0, 1) = "-" Then mksstr = Visitorstarters.Item(1, 4).Value
            ' The defender gets the same "-" fallback, but only through rows 7, 10, 9 and 8.
            dfsstr = homestarters.Item(1, mkdice).Value
            If dfsstr.Substring(0, 1) = "-" Then dfsstr = homestarters.Item(1, 7).Value
            If dfsstr.Substring(0, 1) = "-" Then dfsstr = homestarters.Item(1, 10).Value
            If dfsstr.Substring(0, 1) = "-" Then dfsstr = homestarters.Item(1, 9).Value
            If dfsstr.Substring(0, 1) = "-" Then dfsstr = homestarters.Item(1, 8).Value
        Else
            ' Home team takes the kick here, with the same row choices and fallback orders as the
            ' visitor branch.
            gkname = homestarters.Item(1, 0).Value
            mksstr = homestarters.Item(1, gkdice).Value
            If mksstr.Substring(0, 1) = "-" Then mksstr = homestarters.Item(1, 8).Value
            If mksstr.Substring(0, 1) = "-" Then mksstr = homestarters.Item(1, 7).Value
            If mksstr.Substring(0, 1) = "-" Then mksstr = homestarters.Item(1, 9).Value
            If mksstr.Substring(0, 1) = "-" Then mksstr = homestarters.Item(1, 6).Value
            If mksstr.Substring(0, 1) = "-" Then mksstr = homestarters.Item(1, 10).Value
            If mksstr.Substring(0, 1) = "-" Then mksstr = homestarters.Item(1, 5).Value
            If mksstr.Substring(0, 1) = "-" Then mksstr = homestarters.Item(1, 4).Value
            dfsstr = Visitorstarters.Item(1, mkdice).Value
            If dfsstr.Substring(0, 1) = "-" Then dfsstr = Visitorstarters.Item(1, 7).Value
            If dfsstr.Substring(0, 1) = "-" Then dfsstr = Visitorstarters.Item(1, 10).Value
            If dfsstr.Substring(0, 1) = "-" Then dfsstr = Visitorstarters.Item(1, 9).Value
            If dfsstr.Substring(0, 1) = "-" Then dfsstr = Visitorstarters.Item(1, 8).Value
        End If
        ' plaction, 1 to 4, only picks which of four wordings is shown; within each outcome band
        ' the game effects are the same for every wording.
        plaction = Dice.Next(1, 5)
        ' Bands of goalkicktype map to outcomes: 1 short pass kept, 2–3 interception with an
        ' immediate shot, 4–7 and 15–16 kept near midfield, 8–11 kept past midfield, 12–13 lost
        ' near midfield, 14 breakaway shot, 17–18 lost in the kicker's half, 19 referee stoppage.
        Select Case goalkicktype
            Case 1
                Select Case plaction
                    Case 1
                        pbp.Text = gkname & " sends a crisp pass up to " & mksstr & "..."
                    Case 2
                        pbp.Text = gkname & " boots it up the field to " & mksstr & "..."
                    Case 3
                        pbp.Text = gkname & " sends a pass up to " & mksstr & "..."
                    Case 4
                        pbp.Text = gkname & " boots a pass upfield to " & mksstr & "..."
                End Select
                ' Zones are mirrored by side: the visitors' goal area is zone 1 and the home goal
                ' area zone 8 (see the retake in case 19), so the visitors' zone 3 and the home
                ' side's zone 6 lie the same distance from each kicker's own goal.
                If vpossession = True Then
                    zone = 3
                Else
                    zone = 6
                End If
                ' Called after zone is set so the graphic shows the new field position.
                changezonegraphic()
                clockrun = True
                ' Outcomes where play simply continues set FACrollaction with the clock running;
                ' the shot outcomes set shotaction and stop the clock, and the stoppage sets
                ' goalkickaction, so at most one of the three is raised per kick.
                FACrollaction = True
                ' assistor1 records whoever now has the ball, the receiver when it is kept and the
                ' defender when it is lost.
                assistor1 = mksstr
            ' Possession flips before the zone is set, so zone 3 or 6 is read from the new
            ' attacking side's view, deep in the kicking team's half.
            Case 2, 3
                Select Case plaction
                    Case 1
                        pbp.Text = gkname & " kicks a weak ball, intercepted by " & dfsstr & "!... " & dfsstr & " turns and fires!"
                    Case 2
                        pbp.Text = gkname & " boots it up the field, taken away by " & dfsstr & "!... " & dfsstr & " races in for the shot!"
                    Case 3
                        pbp.Text = gkname & " sends a pass up to " & mksstr & ", but it's a bad ball! " + dfsstr & " takes it away and FIRES a shot!"
                    Case 4
                        pbp.Text = gkname & " boots a bad pass! Taken away by " + dfsstr & "!... Racing in!... Looks and SHOOTS!"
                End Select
                If vpossession = True Then
                    balltohom()
                    zone = 3
                Else
                    balltovis()
                    zone = 6
                End If
                ' shotaction with the clock stopped sends play straight into a shot by dfsstr, who
                ' is also stored in assistor1.
                shotaction = True
                changezonegraphic()
                clockrun = False
                assistor1 = dfsstr
                ' Only the shot outcomes and the referee stoppage are logged to Matchsummary, each
                ' prefixed by the clock text and a tab; Refresh repaints the box immediately.
                Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab + " " & pbp.Text)
                Matchsummary.Refresh()
            ' Ball kept near midfield: zone 4 for visitors and 5 for home, one zone short of the
            ' center line from each side.
            Case 4, 5, 6, 7
                Select Case plaction
                    Case 1
                        pbp.Text = gkname & " crushes the goal kick downfield... chested down by " & mksstr & "..."
                    Case 2
                        pbp.Text = gkname & " boots a deep ball near midfield... " & mksstr & " gaining possession..."
                    Case 3
                        pbp.Text = gkname & " sends the goal kick sailing up near midfield... " & mksstr & " comes away with control..."
                    Case 4
                        pbp.Text = gkname & " fires the goal kick downfield... " + dfsstr & " and " + mksstr & " battle near midfield... Taken by " + mksstr & "..."
                End Select
                If vpossession = True Then
                    zone = 4
                Else
                    zone = 5
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = mksstr
            ' Deep kick: the zones swap to 5 for visitors and 4 for home, putting the receiver
            ' just across the center line.
            Case 8, 9, 10, 11
                Select Case plaction
                    Case 1
                        pbp.Text = gkname & " crushes the goal kick DEEP downfield... Across the center line!... Chested down by " & mksstr & "..."
                    Case 2
                        pbp.Text = gkname & " boots a deep ball... Wow! Over midfield!... " & mksstr & " gaining possession..."
                    Case 3
                        pbp.Text = gkname & " sends the goal kick sailing!  All the way out of the zone!... " & mksstr & " comes away with control..."
                    Case 4
                        pbp.Text = gkname & " hammers the goal kick DEEP downfield... " & mksstr & " somehow comes away with it!..."
                End Select
                If vpossession = True Then
                    zone = 5
                Else
                    zone = 4
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = mksstr
            ' Lost near midfield: possession flips, then zone 4 or 5 is set, still on the kicking
            ' team's side of the center.
            Case 12, 13
                Select Case plaction
                    Case 1
                        pbp.Text = gkname & " crushes the goal kick downfield, but it's taken away by " & dfsstr & "..."
                    Case 2
                        pbp.Text = gkname & " boots a deep ball near midfield, but it's chested down by " & dfsstr & "..."
                    Case 3
                        pbp.Text = gkname & " sends the goal kick sailing up near midfield... " + dfsstr & " comes away with it for the defense..."
                    Case 4
                        pbp.Text = gkname & " fires the goal kick downfield... " & dfsstr & " and " + mksstr & " battle near midfield... Taken by " + dfsstr & " for the defense..."
                End Select
                If vpossession = True Then
                    balltohom()
                    zone = 4
                Else
                    balltovis()
                    zone = 5
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = dfsstr
            ' Breakaway: zone 8 for visitors or 1 for home is the opponent's goal area, and the
            ' clock stops for the shot by mksstr.
            Case 14
                Select Case plaction
                    Case 1
                        pbp.Text = gkname & " crushes the goal kick across the center line!... " + mksstr & " has it alone!... Racing in with space!... " & mksstr & " FIRES!"
                    Case 2
                        pbp.Text = gkname & " boots a deep ball over midfield!... " + mksstr & " has it with space!... still coming!... " & mksstr & " SHOOTS!"
                    Case 3
                        pbp.Text = gkname & " sends the goal kick sailing all the way out of the zone!... " + mksstr & " has it alone!... Racing in on net!... SHOT!"
                    Case 4
                        pbp.Text = gkname & " hammers the goal kick DEEP downfield... " & mksstr & " somehow comes away with it in the clear!... " & mksstr & " races in on net and SHOOTS!"
                End Select
                If vpossession = True Then
                    zone = 8
                Else
                    zone = 1
                End If
                shotaction = True
                changezonegraphic()
                clockrun = False
                assistor1 = mksstr
                Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab + " " & pbp.Text)
                Matchsummary.Refresh()
            ' Same texts and effects as the 4–7 band.
            Case 15, 16
                Select Case plaction
                    Case 1
                        pbp.Text = gkname & " crushes the goal kick downfield... chested down by " & mksstr & "..."
                    Case 2
                        pbp.Text = gkname & " boots a deep ball near midfield... " & mksstr & " gaining possession..."
                    Case 3
                        pbp.Text = gkname & " sends the goal kick sailing up near midfield... " & mksstr & " comes away with control..."
                    Case 4
                        pbp.Text = gkname & " fires the goal kick downfield... " + dfsstr & " and " + mksstr & " battle near midfield... Taken by " + mksstr & "..."
                End Select
                If vpossession = True Then
                    zone = 4
                Else
                    zone = 5
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = mksstr
            ' Lost in the kicker's half: possession flips and zone 3 or 6 is set as in the 2–3
            ' band, but no shot follows and the clock keeps running.
            Case 17, 18
                Select Case plaction
                    Case 1
                        pbp.Text = gkname & " sends a crisp pass up to " & mksstr & ", but it's taken away by " & dfsstr & "..."
                    Case 2
                        pbp.Text = gkname & " boots it up the field POORLY... Taken away by " & dfsstr & "..."
                    Case 3
                        pbp.Text = gkname & " sends a pass up towards " & mksstr & ", but it's tackled away in the attacking end by " & dfsstr & "..."
                    Case 4
                        pbp.Text = gkname & " boots a pass upfield to " & mksstr & ", who loses the ball back to " & dfsstr & "!..."
                End Select
                If vpossession = True Then
                    balltohom()
                    zone = 3
                Else
                    balltovis()
                    zone = 6
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = dfsstr
            ' Referee stoppage for crowding the keeper; possession does not change.
            Case 19
                ' whistledice rolls 1 to 4: values 2–4 (three in four) give a warning with the
                ' short whistle, and 1 (one in four) gives a card with the long whistle.
                Dim whistledice As Integer = Dice.Next(1, 5)
                If whistledice > 1 Then
                    soundshortwhistle()
                    Select Case plaction
                        Case 1
                            pbp.Text = "Now the whistle blows... " & gkname & " was being pressured by " & dfsstr & ", who earns a scolding from the referee..."
                        Case 2
                            pbp.Text = "Now a whistle... " & dfsstr & " was crowding " + gkname & ", and after a few words with the referee " & dfsstr & " retreats downfield..."
                        Case 3
                            pbp.Text = "Now a whistle... " & dfsstr & " was in too tight on the keeper... " & dfsstr & " is escorted back a few yards, and we're ready for the kick again..."
                        Case 4
                            pbp.Text = "Now a whistle... " & gkname & " was being harassed by " & dfsstr & ", who receives a stern warning from the referee, but no card..."
                    End Select
                    pbp.Refresh()
                Else
                    soundlongwhistle()
                    Select Case plaction
                        Case 1
                            pbp.Text = "Now the whistle blows... " & gkname & " was being pressured by " & dfsstr & ", the ref won't stand for that!  The card comes out!"
                        Case 2
                            pbp.Text = "Now a whistle... " & dfsstr & " was crowding " + gkname & ", and the card comes out after a few words with the referee!"
                        Case 3
                            pbp.Text = "Now a whistle... " & dfsstr & " was in too tight on the keeper... " & dfsstr & " shares a few too many words, and is carded!"
                        Case 4
                            pbp.Text = "Now a whistle... " & gkname & " was being harassed by " & dfsstr & ", who quickly draws a card from the referee!"
                    End Select
                    pbp.Refresh()
                    ' The defender belongs to the side not kicking, so a visitor kick cards a home
                    ' player and the home counters rise.
                    If vpossession = True Then
                        hcarded1 = dfsstr
                        ' The other three carded slots are blanked, so only the newly carded
                        ' player is set when cardtime runs.
                        vcarded1 = ""
                        hcarded2 = ""
                        vcarded2 = ""
                        ' Foul and yellow totals each rise by one, and their scoreboard labels are
                        ' rewritten and repainted.
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls.ToString
                        hfoulssb.Refresh()
                        hyellows = hyellows + 1
                        hyellowsb.Text = hyellows.ToString
                        hyellowsb.Refresh()
                    Else
                        vcarded1 = dfsstr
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
                    ' Called only for a card, after the carded name and counters are in place.
                    cardtime()
                End If
                ' goalkickaction with zone 1 or 8 puts the ball back at the kicker's own goal area
                ' for a retaken kick, whether or not a card was shown.
                goalkickaction = True
                ' refstoppage counts referee interruptions, one per stoppage here.
                refstoppage = refstoppage + 1
                If vpossession = True Then
                    zone = 1
                Else
                    zone = 8
                End If
                clockrun = False
                ' The keeper keeps the ball, so assistor1 names the kicker.
                assistor1 = gkname
                Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab + " " & pbp.Text)
                Matchsummary.Refresh()
        End Select
    End Sub
End Class
