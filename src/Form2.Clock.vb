Imports System.Media
Imports System.Threading
Imports System.Timers
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Advances the match by one step per call: a regular minute, or an added minute while stoppage
    ''' is showing. At each period end it writes the commentary and match log and hands over to half
    ''' time, full time, extra time or penalties. Afterwards it runs at most one pending computer
    ''' shot or substitution.
    ''' </summary>
    Sub clockmotion()
        ' clockrun is cleared first, on every path through the method. It is therefore already
        ' False while the minute, the period-end handling and the deferred actions below run.
        clockrun = False
        ' Label2 doubles as the stoppage-time switch. While it is hidden, each call adds one
        ' regular minute. Once a period's last minute has shown it, calls add stoppage minutes
        ' instead, until the period closes and it is hidden again.
        If Label2.Visible = False Then
            extratime = 0
            ' extratime restarts at zero on every regular minute, so each stoppage period counts
            ' from its first added minute.
            timer = timer + 1
            ' The regular clock text is the minute plus an apostrophe: timer 44 becomes 45 and
            ' shows "45'". The whole string is rebuilt here, so a stoppage suffix such as "+2'"
            ' left from the previous period disappears on the first regular minute after it.
            time.Text = timer.ToString + "'"
            ' Refresh repaints the clock label at once, before the stoppage announcement and shot
            ' prompts below, instead of waiting for the form's next ordinary paint.
            time.Refresh()
            ' The allowance is capped at 6 added minutes, and at 3 before minute 46. For example,
            ' a value of 5 becomes 3 at minute 45 but is kept at minute 90, and a value of 8
            ' becomes 6. The caps run only here, on regular minutes.
            If refstoppage > 6 Then refstoppage = 6
            ' The caps are applied before the stoppage label is built below. So the number
            ' announced on a period's last minute is always the capped one, and the stoppage
            ' branch starts comparing extratime against that same capped value.
            If timer < 46 Then
                If refstoppage > 3 Then refstoppage = 3
            End If
            ' Stoppage is announced on the last minute of each period. ComboBox1 index 0 whistles
            ' at 45 and 90, and index 1 at 30 and 60.
            If timer = 45 And (Intro.ComboBox1.SelectedIndex = 0) Then
                ' The announcement uses the capped refstoppage, so a refstoppage of 2 gives
                ' "STOPPAGE TIME: 2'". All the announcing branches build the same text. They
                ' differ only in which minutes and which ComboBox1 index they accept.
                Label2.Text = "STOPPAGE TIME: " + refstoppage.ToString + "'"
                ' Showing Label2 changes nothing else in this call. The shot prompts below still
                ' run as for a regular minute, and the first added minute is counted on the next
                ' call, when the Else branch takes over.
                Label2.Visible = True
            ElseIf timer = 30 And (Intro.ComboBox1.SelectedIndex = 1) Then
                Label2.Text = "STOPPAGE TIME: " + refstoppage.ToString + "'"
                Label2.Visible = True
            ElseIf timer = 90 And (Intro.ComboBox1.SelectedIndex = 0) Then
                ' With index 0, minute 90 ends regulation. With index 1, minute 90 is not caught
                ' here but by the list below, where the end of its stoppage closes the first
                ' extra-time pair.
                Label2.Text = "STOPPAGE TIME: " + refstoppage.ToString + "'"
                Label2.Visible = True
            ElseIf timer = 60 And (Intro.ComboBox1.SelectedIndex = 1) Then
                ' With index 1 the two 30-minute halves end at minutes 30 and 60, so 60 is the
                ' last regulation minute that announces stoppage.
                Label2.Text = "STOPPAGE TIME: " + refstoppage.ToString + "'"
                Label2.Visible = True
            ElseIf (timer = 75 Or timer = 90 Or timer = 105 Or timer = 120 Or timer = 135 Or timer = 150 Or timer = 165 Or timer = 180 Or timer = 195 Or timer = 210 Or timer = 225 Or
            timer = 240 Or timer = 255 Or timer = 270 Or timer = 285 Or timer = 300 Or timer = 315 Or timer = 330 Or timer = 345 Or timer = 360 Or timer = 375 Or timer = 390 Or
            timer = 405 Or timer = 420 Or timer = 435 Or timer = 450 Or timer = 465 Or timer = 480 Or timer = 495) And (Intro.ComboBox1.SelectedIndex = 1) Then
                ' With index 1, every 15th minute from 75 to 495 is announced. After regulation
                ' ends at 60, extra-time halves run 61 to 75 and 76 to 90, then 91 to 105 and so
                ' on, so each listed minute closes one 15-minute half.
                Label2.Text = "STOPPAGE TIME: " + refstoppage.ToString + "'"
                Label2.Visible = True
            ElseIf (timer = 105 Or timer = 120 Or timer = 135 Or timer = 150 Or timer = 165 Or timer = 180 Or timer = 195 Or timer = 210 Or timer = 225 Or timer = 240 Or timer = 255 Or
            timer = 270 Or timer = 285 Or timer = 300 Or timer = 315 Or timer = 330 Or timer = 345 Or timer = 360 Or timer = 375 Or timer = 390 Or timer = 405 Or timer = 420 Or
            timer = 435 Or timer = 450 Or timer = 465 Or timer = 480 Or timer = 495) And (Intro.ComboBox1.SelectedIndex = 0) Then
                ' With index 0 the list starts at 105, because regulation already ends at 90.
                ' Extra time runs 91 to 105 and 106 to 120, and each further pair adds two more
                ' 15-minute halves to the list.
                Label2.Text = "STOPPAGE TIME: " + refstoppage.ToString + "'"
                Label2.Visible = True
            End If
            ' Zone 1 must be tested before zone < 4, because zone 1 satisfies both. Zone 1 with
            ' the home side in possession forces a shot with NEXT disabled. Zones below 4 only
            ' offer a shot and keep NEXT enabled. The visitor mirror uses zone 8 and zone > 5. A
            ' pending shot, IDK kick, throw-in or corner suppresses every prompt.
            If zone = 1 And vpossession = False And shotaction = False And IDKaction = False And throwin = False And corneraction = False Then
                ' With NEXT disabled in zone 1, the shot is the step that follows. Either shooth
                ' is shown for a user-controlled side, or the deferred hshottime flag makes the
                ' end of this call run shooth_Click after a pause.
                NEXTBUTTON.Enabled = False
                ' With hcontrol index 1 the shot is deferred to the flags handled at the end of
                ' the method. Otherwise the shoot button is shown to the user.
                If Intro.hcontrol.SelectedIndex = 1 Then
                    ' hshottime leads to shooth_Click being called directly at the end of this
                    ' call, after Delay(speeed * 4). If vshottime is also set, the visitor shot
                    ' runs first and hshottime stays set for a later call.
                    hshottime = True
                Else
                    shooth.Visible = True
                End If
            ElseIf zone < 4 And vpossession = False And shotaction = False And IDKaction = False And throwin = False And corneraction = False Then
                ' Zones 2 and 3 with home possession land here. Zone 1 never reaches this test,
                ' because the branch above already takes it under identical flag conditions.
                ' Unlike zone 1, NEXT stays usable alongside the shot option.
                NEXTBUTTON.Enabled = True
                If Intro.hcontrol.SelectedIndex = 1 Then
                    ' Under computer control this choice is deferred differently from zone 1.
                    ' hshotthinktime makes the end of this call run hcpushootcalc, with no pause,
                    ' instead of firing shooth_Click straight away as hshottime does.
                    hshotthinktime = True
                Else
                    shooth.Visible = True
                End If
            ElseIf zone = 8 And vpossession = True And shotaction = False And IDKaction = False And throwin = False And corneraction = False Then
                ' The visitor branches mirror the home ones. Zone 8 forces the shot with NEXT
                ' disabled, and Intro.vcontrol index 1 defers it through vshottime to shootv_Click
                ' at the end of the call.
                NEXTBUTTON.Enabled = False
                If Intro.vcontrol.SelectedIndex = 1 Then
                    vshottime = True
                Else
                    shootv.Visible = True
                End If
            ElseIf zone > 5 And vpossession = True And shotaction = False And IDKaction = False And throwin = False And corneraction = False Then
                ' Zones 6 and 7 with visitor possession offer the shot, since zone 8 was taken by
                ' the branch above. A zone of exactly 5, or the 4.5 set at half time, satisfies
                ' neither zone < 4 nor zone > 5.
                NEXTBUTTON.Enabled = True
                If Intro.vcontrol.SelectedIndex = 1 Then
                    vshotthinktime = True
                Else
                    shootv.Visible = True
                End If
            Else
                ' Every other case lands here: zones 4 to 5 for either side, the side in
                ' possession outside its own range (home in zone 4 or above, visitor in zone 5 or
                ' below), or any pending shot, IDK kick, throw-in or corner. Both shoot buttons
                ' are hidden, and NEXT is enabled even if an earlier call disabled it.
                NEXTBUTTON.Enabled = True
                shootv.Visible = False
                shooth.Visible = False
            End If
            ' Set pieces hide both shoot buttons, even if a branch above just showed one.
            If DKaction = True Or IDKaction = True Or throwin = True Then
                shootv.Visible = False
                shooth.Visible = False
            End If
        Else
            extratime = extratime + 1
            ' The regular minute stays frozen during stoppage. With timer 45 and extratime 2 the
            ' clock reads "45' +2'", and the next regular call shows 46'.
            time.Text = timer.ToString + "' +" + CStr(extratime) + "'"
            ' Stoppage ends once the added minutes reach refstoppage. extratime is incremented
            ' before this test, so at least one added minute is always played. A refstoppage of 0
            ' or 1 closes the period on the first added minute; a refstoppage of 3 closes it on
            ' "45' +3'".
            If extratime >= refstoppage Then
                ' Every period end clears player selections, hides the sub buttons and drops all
                ' pending restarts. No set piece or half-made substitution carries across the
                ' whistle.
                homebench.ClearSelection()
                homestarters.ClearSelection()
                Visitorbench.ClearSelection()
                Visitorstarters.ClearSelection()
                vsubbutton.Visible = False
                hsubbutton.Visible = False
                ' These flags are cleared here for every period end, including the extra-time
                ' halfway and end-of-pair whistles. The half-time and full-time branches below
                ' repeat some of the same clears inside their own blocks.
                FACrollaction = False
                cornerkickpostaction = False
                corneraction = False
                shotaction = False
                IDKaction = False
                DKaction = False
                goalkickpost = False
                goalkickaction = False
                savekick = False
                throwin = False
                ' Half time is the end of stoppage at minute 45 or 30. A given ComboBox1 setting
                ' shows stoppage at only one of those minutes.
                If timer = 45 Or timer = 30 Then
                    ' The last play is logged here, before pbp is overwritten with the half-time
                    ' line. The half-time line itself is logged by the append at the end of the
                    ' method.
                    Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab + " " + pbp.Text)
                    ' Refresh paints the logged last play into the summary before the half-time
                    ' pause starts below.
                    Matchsummary.Refresh()
                    ' NEXT stays disabled through the half-time pause. It is enabled again only
                    ' after the half-time sentence, the field reset and the restart are in place
                    ' further down this branch.
                    NEXTBUTTON.Enabled = False
                    shooth.Visible = False
                    shootv.Visible = False
                    FACrollaction = False
                    cornerkickpostaction = False
                    corneraction = False
                    shotaction = False
                    goalkickpost = False
                    goalkickaction = False
                    savekick = False
                    throwin = False
                    ' The pause lasts four units of speeed and comes before the clock switches to
                    ' HT. The double whistle follows the pause, and the half-time sentence follows
                    ' the whistle.
                    Delay(speeed * 4)
                    time.Text = "HT"
                    DKaction = False
                    IDKaction = False
                    shotaction = False
                    corneraction = False
                    sounddoublewhistle()
                    ' The side ahead is named first; a level score names the visitor first.
                    If vscore >= hscore Then
                        ' Example: vscore 1 and hscore 1 take this branch and name the visitor
                        ' first. vscore 0 and hscore 2 take the Else branch and name the home side
                        ' first. Only element 0 of vraw and hraw is used, so the "The" forms
                        ' chosen by element 2 at full time do not appear at half time.
                        pbp.Text = "There's the whistle... we've reached the half, our score " + vraw(0) + " " + vscore.ToString + ", " + hraw(0) + " " + hscore.ToString + "."
                    Else
                        pbp.Text = "There's the whistle... we've reached the half, our score " + hraw(0) + " " + hscore.ToString + ", " + vraw(0) + " " + vscore.ToString + "."
                    End If
                    ' extratime is zeroed at once here. After the other period ends it is zeroed
                    ' only on the next regular minute.
                    extratime = 0
                    NEXTBUTTON.Enabled = True
                    ' The field picture goes back to zoneblank and is repainted straight away,
                    ' replacing whatever image the last first-half play left before the
                    ' second-half restart.
                    Field.Image = My.Resources.zoneblank
                    Field.Refresh()
                    ' Zone 4.5 lies between the home test (zone < 4) and the visitor test (zone >
                    ' 5), so the second-half kickoff never raises a shot prompt.
                    zone = 4.5
                    ' vballinsecondhalf picks the restart: True calls balltohom and False calls
                    ' balltovis.
                    If vballinsecondhalf = True Then
                        ' balltohom or balltovis runs after zone is set to 4.5. timer is not
                        ' advanced, so the first second-half call in the 30-minute format shows
                        ' 31', just as the 45-minute format shows 46'.
                        balltohom()
                    Else
                        balltovis()
                    End If
                    ' startplay is set on each restart path in this method: half time, a tied
                    ' second leg, each extra-time kickoff, each change of ends and each further
                    ' pair. The final-whistle and penalty paths leave it alone.
                    startplay = True
                Else
                    ' Every period end other than half time whistles here, before the branches
                    ' decide what follows.
                    sounddoublewhistle()
                    ' Minute 90 closes regulation with 45-minute halves (ComboBox1 index 0), and
                    ' minute 60 with 30-minute halves (index 1). This branch settles the result,
                    ' the second-leg aggregate, or which tie-break format follows.
                    If (timer = 90 And (Intro.ComboBox1.SelectedIndex = 0)) Or (timer = 60 And (Intro.ComboBox1.SelectedIndex = 1)) Then
                        ' At full time NEXT is disabled and both shoot buttons hidden before the
                        ' pause. The branches below enable NEXT again only where play goes on: a
                        ' fully tied second leg, penalties or an extra-time start.
                        NEXTBUTTON.Enabled = False
                        shooth.Visible = False
                        shootv.Visible = False
                        FACrollaction = False
                        cornerkickpostaction = False
                        corneraction = False
                        shotaction = False
                        goalkickpost = False
                        goalkickaction = False
                        savekick = False
                        throwin = False
                        ' speeed scales every pause in this method. Full time waits three units;
                        ' half time, extra-time marks and computer shots wait four.
                        Delay(speeed * 3)
                        ' A second leg is always settled here on aggregate and away goals.
                        ' ComboBox2 is not consulted at this whistle.
                        If Intro.secondleg.Checked Then
                            ' Each decided second-leg result below keeps FT on the clock and NEXT
                            ' disabled. Only the case with aggregate and away goals both level
                            ' restores the minute and enables NEXT.
                            time.Text = "FT"
                            ' Clearing the auto-sub flags keeps the dispatch at the end of the
                            ' method from making a substitution after the final whistle.
                            vautosubtime = False
                            hautosubtime = False
                            NEXTBUTTON.Enabled = False
                            shooth.Visible = False
                            shootv.Visible = False
                            ' The aggregate adds the first-leg totals to this match. Example:
                            ' vislegonetotal 2 and homlegonetotal 1, and this match 1-2 (vscore 1,
                            ' hscore 2), give an aggregate of 3-3.
                            visaggregate = vislegonetotal + vscore
                            ' A further example: vislegonetotal 0 and homlegonetotal 3, with this
                            ' match a 2-0 visitor win, give 2-3. The home side goes through on
                            ' aggregate although it lost this match, and the message takes the
                            ' "However" form.
                            homaggregate = homlegonetotal + hscore
                            ' Any difference in aggregate settles the tie outright. The away-goals
                            ' comparison below is reached only when the two aggregates are equal.
                            If visaggregate <> homaggregate Then
                                If visaggregate > homaggregate Then
                                    ' Within each aggregate result, the commentary still names
                                    ' this match's leader first. It adds "However" when that
                                    ' leader lost on aggregate.
                                    If vscore >= hscore Then
                                        ' Example: aggregate 4-2 to the visitor with this match
                                        ' 2-1 to the visitor gives the plain form without
                                        ' "However". A level match such as 1-1 also lands here
                                        ' when the visitor leads on aggregate, because vscore >=
                                        ' hscore names the visitor first.
                                        pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + CStr(hscore) + "! " + vraw(0) + " wins on aggregate, " + CStr(visaggregate) + "-" + CStr(homaggregate) + "!"
                                    Else
                                        ' Example: the visitor wins the aggregate 4-2 but lost
                                        ' this match 1-2. The home side is named first, and
                                        ' "However" introduces the visitor as the aggregate
                                        ' winner.
                                        pbp.Text = "There's the final whistle! Our final score: " + hraw(0) + " " + hscore.ToString + " and " + vraw(0) + " " + CStr(vscore) + "! However, " + vraw(0) + " wins on aggregate, " + CStr(visaggregate) + "-" + CStr(homaggregate) + "!"
                                    End If
                                Else
                                    If vscore >= hscore Then
                                        ' When the home side wins on aggregate, the totals are
                                        ' printed home total first, for example "3-2". The visitor
                                        ' cases print the visitor total first, so the winner's
                                        ' total always leads.
                                        pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + CStr(hscore) + "! However, " + hraw(0) + " wins on aggregate, " + CStr(homaggregate) + "-" + CStr(visaggregate) + "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score: " + hraw(0) + " " + hscore.ToString + " and " + vraw(0) + " " + CStr(vscore) + "! " + hraw(0) + " wins on aggregate, " + CStr(homaggregate) + "-" + CStr(visaggregate) + "!"
                                    End If
                                End If
                            Else
                                ' Away goals compare this match's visitor goals with
                                ' homlegonetotal. In the 3-3 example, vscore 1 equals
                                ' homlegonetotal 1, so the tie goes on. Had this match ended 2-3
                                ' (aggregate 4-4), the visitor would advance 2-1 on away goals.
                                If vscore > homlegonetotal Then
                                    ' Within each away-goals outcome, "However" opens the clause
                                    ' when the side named first does not advance. When the side
                                    ' named first is the one going through, the sentence uses
                                    ' "but" before its name instead.
                                    If vscore >= hscore Then
                                        pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + CStr(hscore) + "! The aggregate is tied, " + CStr(visaggregate) + "-" + CStr(homaggregate) + ", but " + vraw(0) + " advances on away goals, " + CStr(vscore) + "-" + CStr(homlegonetotal) + "!"
                                    Else
                                        ' Example: homlegonetotal 0 and vislegonetotal 2, with
                                        ' this match 1-3 (vscore 1, hscore 3), give an aggregate
                                        ' of 3-3. vscore 1 beats homlegonetotal 0, so the visitor
                                        ' advances 1-0 on away goals while the home side is named
                                        ' first.
                                        pbp.Text = "There's the final whistle! Our final score: " + hraw(0) + " " + hscore.ToString + " and " + vraw(0) + " " + CStr(vscore) + "! However, the aggregate is tied, " + CStr(visaggregate) + "-" + CStr(homaggregate) + ", so " + vraw(0) + " advances on away goals, " + CStr(vscore) + "-" + CStr(homlegonetotal) + "!"
                                    End If
                                ElseIf vscore < homlegonetotal Then
                                    If vscore >= hscore Then
                                        ' Example: homlegonetotal 2 and vislegonetotal 1, with
                                        ' this match 1-0 to the visitor, give an aggregate of 2-2.
                                        ' vscore 1 is below homlegonetotal 2, so the home side
                                        ' advances 2-1 on away goals, and the visitor, named
                                        ' first, takes the "However" form.
                                        pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + CStr(hscore) + "! However, the aggregate is tied, " + CStr(visaggregate) + "-" + CStr(homaggregate) + ", so " + hraw(0) + " advances on away goals, " + CStr(homlegonetotal) + "-" + CStr(vscore) + "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score: " + hraw(0) + " " + hscore.ToString + " and " + vraw(0) + " " + CStr(vscore) + "! The aggregate is tied, " + CStr(visaggregate) + "-" + CStr(homaggregate) + ", but " + hraw(0) + " advances on away goals, " + CStr(homlegonetotal) + "-" + CStr(vscore) + "!"
                                    End If
                                Else
                                    If vscore >= hscore Then
                                        ' The two texts differ only in which side is named first.
                                        ' Both announce extra time and penalties without reading
                                        ' ComboBox2.
                                        pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + CStr(hscore) + "! The aggregate is tied, as are the away goals... So we'll play two :15 halves, and failing that, we go to penalties!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score: " + hraw(0) + " " + hscore.ToString + " and " + vraw(0) + " " + CStr(vscore) + "! The aggregate is tied, as are the away goals... So we'll play two :15 halves, and failing that, we go to penalties!"
                                    End If
                                    pbp.Refresh()
                                    ' Extra-time kickoff: vballinsecondhalf True gives the visitor
                                    ' possession. Every extra-time start below uses the same
                                    ' mapping.
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If
                                    startplay = True
                                    ' The announcement is painted and the pause runs before the
                                    ' scores are replaced. pbp therefore still quotes this match's
                                    ' own score while the scoreboard switches to the aggregate
                                    ' totals afterwards.
                                    Delay(speeed * 4)
                                    ' From here on the match scores hold the aggregates. Extra
                                    ' time adds to the aggregate, and every later result test and
                                    ' message uses those totals. The away-goal comparison is not
                                    ' repeated.
                                    vscore = visaggregate
                                    hscore = homaggregate
                                    ' Assigning an Integer to Text relies on Visual Basic's
                                    ' implicit conversion.
                                    vscoresb.Text = vscore
                                    hscoresb.Text = hscore
                                    ' The clock shows the minute instead of FT because play
                                    ' continues.
                                    time.Text = timer.ToString + "'"
                                    NEXTBUTTON.Enabled = True
                                End If
                            End If
                        ElseIf vscore <> hscore Then
                            ' Outside a second leg, any non-level score at the end of regulation
                            ' ends the match here, whatever ComboBox2 says. ComboBox2 decides only
                            ' what follows a level score, in the branches below.
                            time.Text = "FT"
                            vautosubtime = False
                            hautosubtime = False
                            ' On this path NEXT stays disabled and FT stays on the clock. Nothing
                            ' later in the method enables NEXT again for a finished match.
                            NEXTBUTTON.Enabled = False
                            shooth.Visible = False
                            shootv.Visible = False
                            ' The winner is named first. ComboBox3 index 0 adds hraw(5) to the
                            ' line.
                            If vscore > hscore Then
                                ' ComboBox3 index 0 picks the wording with "from" followed by
                                ' hraw(5). Any other index gives the same four sentence forms with
                                ' no text after "Our final score".
                                If Intro.ComboBox3.SelectedIndex = 0 Then
                                    ' Element 2 of each raw array picks the name form. "1" gives
                                    ' "The" plus elements 0 and 1, and "0" gives element 0 alone.
                                    ' Any combination not listed, including any other value, falls
                                    ' to the last branch with plain names for both sides.
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        ' Example: vraw(2) and hraw(2) both "1" in a 2-1 visitor
                                        ' win gives "... The <vraw(0)> <vraw(1)> 2 and the
                                        ' <hraw(0)> <hraw(1)> 1!". Both sides get "The" and their
                                        ' element 1.
                                        pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        ' Example: vraw(2) "0" and hraw(2) "1" in a 2-1 visitor
                                        ' win gives "<vraw(0)> 2 and the <hraw(0)> <hraw(1)> 1!".
                                        ' Only the home side, named second, gets "the" and its
                                        ' element 1.
                                        pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                    Else
                                        ' A pair of element 2 values that matches none of the
                                        ' three tests above also lands here, for example "1" with
                                        ' any value other than "0" or "1". Both names are then
                                        ' printed from element 0 alone.
                                        pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                    End If
                                Else
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                    End If
                                End If
                                pbp.Refresh()
                            Else
                                ' In the home-win order the two mixed cases are tested the other
                                ' way round. Each still gives "The" only to the side whose element
                                ' 2 is "1".
                                If Intro.ComboBox3.SelectedIndex = 0 Then
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + " and the " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        ' Example: vraw(2) "1" and hraw(2) "0" in a 2-0 home win
                                        ' gives "<hraw(0)> 2 and the <vraw(0)> <vraw(1)> 0!". The
                                        ' visitor, named second, gets "the" and its element 1.
                                        pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + hraw(0) + " " + hscore.ToString + " and the " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + " and " + vraw(0) + " " + vscore.ToString + "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + hraw(0) + " " + hscore.ToString + " and " + vraw(0) + " " + vscore.ToString + "!"
                                    End If
                                Else
                                    If vraw(2) = "1" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + " and the " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + "!"
                                    ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                        pbp.Text = "There's the final whistle! Our final score: " + hraw(0) + " " + hscore.ToString + " and the " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + "!"
                                    ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                        pbp.Text = "There's the final whistle! Our final score: The " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + " and " + vraw(0) + " " + vscore.ToString + "!"
                                    Else
                                        pbp.Text = "There's the final whistle! Our final score: " + hraw(0) + " " + hscore.ToString + " and " + vraw(0) + " " + vscore.ToString + "!"
                                    End If
                                End If
                            End If
                        ElseIf Intro.ComboBox2.SelectedIndex = 0 Then
                            ' A level regulation score with ComboBox2 index 0 ends as a draw. FT
                            ' is set, both auto-sub flags are cleared, and NEXT stays disabled.
                            time.Text = "FT"
                            vautosubtime = False
                            hautosubtime = False
                            NEXTBUTTON.Enabled = False
                            shooth.Visible = False
                            shootv.Visible = False
                            ' The draw reuses the visitor-first sentence forms of a visitor win.
                            ' For example, a 1-1 draw with both element 2 values "0" reads "...
                            ' <vraw(0)> 1 and <hraw(0)> 1!".
                            If Intro.ComboBox3.SelectedIndex = 0 Then
                                If vraw(2) = "1" And hraw(2) = "1" Then
                                    pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                    pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                    pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                Else
                                    pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                End If
                            Else
                                If vraw(2) = "1" And hraw(2) = "1" Then
                                    pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                    pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                    pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                Else
                                    pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                End If
                            End If
                            pbp.Refresh()
                        ElseIf Intro.ComboBox2.SelectedIndex = 1 Then
                            ' Index 1 sends a level game straight to penalties. PKshootout is set
                            ' and NEXT enabled, but time.Text keeps its stoppage text, for example
                            ' "90' +2'". vautosubtime and hautosubtime are not cleared, so a
                            ' pending automatic substitution can still run in this call's
                            ' dispatch.
                            pbp.Text = "There's the final whistle! We're headed to penalty kicks!"
                            pbp.Refresh()
                            NEXTBUTTON.Enabled = True
                            PKshootout = True
                        ElseIf Intro.ComboBox2.SelectedIndex = 2 Then
                            ' Indexes 2 to 10 all start extra time the same way: commentary,
                            ' kickoff possession, startplay, the clock reset to the bare minute,
                            ' and NEXT enabled. They differ only in the text and in whether
                            ' Goldengoal is set. The later halfway and end-of-pair branches read
                            ' the index again to apply each format.
                            pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if we still don't have a winner, the game will end in a tie."
                            pbp.Refresh()
                            If vballinsecondhalf Then
                                vpossession = True
                            Else
                                vpossession = False
                            End If
                            startplay = True
                            ' Rebuilding time.Text drops the stoppage suffix, so "90' +3'" becomes
                            ' "90'". Label2 is hidden at the end of this period, so the next call
                            ' is a regular minute and shows 91'.
                            time.Text = timer.ToString + "'"
                            NEXTBUTTON.Enabled = True
                        ElseIf Intro.ComboBox2.SelectedIndex = 3 Then
                            pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if we still don't have a winner, we play two more until we have a winner!"
                            pbp.Refresh()
                            If vballinsecondhalf Then
                                vpossession = True
                            Else
                                vpossession = False
                            End If
                            startplay = True
                            time.Text = timer.ToString + "'"
                            NEXTBUTTON.Enabled = True
                        ElseIf Intro.ComboBox2.SelectedIndex = 4 Then
                            pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if we still don't have a winner, we go to penalty kicks!"
                            pbp.Refresh()
                            If vballinsecondhalf Then
                                vpossession = True
                            Else
                                vpossession = False
                            End If
                            startplay = True
                            time.Text = timer.ToString + "'"
                            NEXTBUTTON.Enabled = True
                        ElseIf Intro.ComboBox2.SelectedIndex = 5 Then
                            pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if neither side scores, the game will end a tie. The golden goal rule is in effect, so the next goal wins!"
                            pbp.Refresh()
                            If vballinsecondhalf Then
                                vpossession = True
                            Else
                                vpossession = False
                            End If
                            ' Only the golden-goal formats set Goldengoal here. The silver-goal
                            ' formats set no flag; they are enforced by the score check at the
                            ' halfway marks below.
                            Goldengoal = True
                            startplay = True
                            time.Text = timer.ToString + "'"
                            NEXTBUTTON.Enabled = True
                        ElseIf Intro.ComboBox2.SelectedIndex = 6 Then
                            ' Index 6 announces golden-goal extra time that repeats. The repeat
                            ' itself is handled by the end-of-pair branch, which starts another
                            ' pair for index 6 when the score is still level.
                            pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if neither side scores, we'll do it again. The golden goal rule is in effect, so the next goal wins!"
                            pbp.Refresh()
                            If vballinsecondhalf Then
                                vpossession = True
                            Else
                                vpossession = False
                            End If
                            Goldengoal = True
                            startplay = True
                            time.Text = timer.ToString + "'"
                            NEXTBUTTON.Enabled = True
                        ElseIf Intro.ComboBox2.SelectedIndex = 7 Then
                            pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if neither side scores, we go to penalties. Prior to that, the golden goal rule is in effect, so the next goal wins!"
                            pbp.Refresh()
                            If vballinsecondhalf Then
                                vpossession = True
                            Else
                                vpossession = False
                            End If
                            Goldengoal = True
                            startplay = True
                            time.Text = timer.ToString + "'"
                            NEXTBUTTON.Enabled = True
                        ElseIf Intro.ComboBox2.SelectedIndex = 8 Then
                            ' Index 8 sets no flag. A silver-goal lead takes effect only when
                            ' stoppage ends at one of the halfway minutes listed below, where the
                            ' match ends with the leader as winner.
                            pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if neither side scores, the game will end a tie. The rare silver goal rule is in effect, so if a goal is scored, we play out the rest of that half."
                            pbp.Refresh()
                            If vballinsecondhalf Then
                                vpossession = True
                            Else
                                vpossession = False
                            End If
                            startplay = True
                            time.Text = timer.ToString + "'"
                            NEXTBUTTON.Enabled = True
                        ElseIf Intro.ComboBox2.SelectedIndex = 9 Then
                            pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if neither side scores, we'll do it again. The rare silver goal rule is in effect, so if a goal is scored, we play out the rest of that half."
                            pbp.Refresh()
                            If vballinsecondhalf Then
                                vpossession = True
                            Else
                                vpossession = False
                            End If
                            startplay = True
                            time.Text = timer.ToString + "'"
                            NEXTBUTTON.Enabled = True
                        ElseIf Intro.ComboBox2.SelectedIndex = 10 Then
                            pbp.Text = "There's the whistle! We're headed to extra time! We play two 15-minute halves, and if we're still tied we go to penalties. Prior to the PKs, the rare silver goal rule is in effect, so if a goal is scored, we play out the rest of that half."
                            pbp.Refresh()
                            If vballinsecondhalf Then
                                vpossession = True
                            Else
                                vpossession = False
                            End If
                            startplay = True
                            time.Text = timer.ToString + "'"
                            NEXTBUTTON.Enabled = True
                        End If
                    Else
                        ' The listed minutes are treated as the halfway mark of an extra-time
                        ' pair. Any other period end that reaches this point is treated as the end
                        ' of a pair.
                        If (Intro.ComboBox1.SelectedIndex = 1 And (timer = 75 Or timer = 105 Or timer = 135 Or timer = 165 Or timer = 195 Or timer = 225 Or timer = 255 Or
                        timer = 285 Or timer = 315 Or timer = 345 Or timer = 375 Or timer = 405 Or timer = 435 Or timer = 465 Or timer = 495)) Or
                        ((Intro.ComboBox1.SelectedIndex = 0 And (timer = 105 Or timer = 135 Or timer = 165 Or timer = 195 Or timer = 225 Or timer = 255 Or
                        timer = 285 Or timer = 315 Or timer = 345 Or timer = 375 Or timer = 405 Or timer = 435 Or timer = 465 Or timer = 505 Or timer = 535))) Then
                            ' Silver goal: a side leading at the halfway mark wins without playing
                            ' the second half. Golden-goal and plain formats switch ends and play
                            ' on whatever the score.
                            If vscore <> hscore And (Intro.ComboBox2.SelectedIndex = 8 Or Intro.ComboBox2.SelectedIndex = 9 Or Intro.ComboBox2.SelectedIndex = 10) Then
                                ' Example: ComboBox1 index 0, ComboBox2 index 9, and the visitor
                                ' ahead 2-1 when stoppage ends at minute 105. The match ends FT
                                ' here instead of switching ends for minutes 106 to 120.
                                NEXTBUTTON.Enabled = False
                                shooth.Visible = False
                                shootv.Visible = False
                                Delay(speeed * 4)
                                time.Text = "FT"
                                vautosubtime = False
                                hautosubtime = False
                                ' These final-whistle sentences follow the same winner-first and
                                ' element 2 rules as at regulation time. A level score never
                                ' reaches this branch, because the test above requires vscore <>
                                ' hscore.
                                If vscore > hscore Then
                                    If Intro.ComboBox3.SelectedIndex = 0 Then
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        End If
                                    Else
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        End If
                                    End If
                                    pbp.Refresh()
                                Else
                                    If Intro.ComboBox3.SelectedIndex = 0 Then
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + " and the " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + hraw(0) + " " + hscore.ToString + " and the " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + " and " + vraw(0) + " " + vscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + hraw(0) + " " + hscore.ToString + " and " + vraw(0) + " " + vscore.ToString + "!"
                                        End If
                                    Else
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + " and the " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score: " + hraw(0) + " " + hscore.ToString + " and the " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + " and " + vraw(0) + " " + vscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score: " + hraw(0) + " " + hscore.ToString + " and " + vraw(0) + " " + vscore.ToString + "!"
                                        End If
                                    End If
                                End If
                            Else
                                ' A level silver-goal game, or any golden-goal or plain format at
                                ' the halfway mark, switches ends here. Only DKaction and
                                ' IDKaction are cleared again, since the other restart flags were
                                ' already cleared for every period end.
                                NEXTBUTTON.Enabled = False
                                shooth.Visible = False
                                shootv.Visible = False
                                DKaction = False
                                IDKaction = False
                                Delay(speeed * 4)
                                ' The clock drops the stoppage suffix, so "105' +1'" becomes
                                ' "105'". The following regular call shows 106' and carries on
                                ' toward the end of the pair.
                                time.Text = CStr(timer) + "'"
                                pbp.Text = "There's the whistle... we've hit the 15 minute mark here in extra time.  We'll flip the field and play on!"
                                pbp.Refresh()
                                ' Possession is the reverse of the extra-time kickoff mapping, so
                                ' the other side starts the second half of the pair.
                                If vballinsecondhalf Then
                                    vpossession = False
                                    startplay = True
                                Else
                                    vpossession = True
                                End If
                                startplay = True
                                ' NEXT is enabled again only after the pause, the commentary and
                                ' the new possession are in place.
                                NEXTBUTTON.Enabled = True
                            End If
                        Else
                            ' This branch is the end of an extra-time pair, for example minute 120
                            ' with ComboBox1 index 0, or minute 90 with index 1. Neither minute
                            ' appears in its format's halfway list.
                            shooth.Visible = False
                            shootv.Visible = False
                            ' At the end of a pair, any lead ends the match in every format.
                            If vscore <> hscore Then
                                ' Any lead here ends the match, whether or not a golden- or
                                ' silver-goal rule applied during the pair. The sentences use the
                                ' same winner-first and element 2 rules as at regulation.
                                NEXTBUTTON.Enabled = False
                                shooth.Visible = False
                                shootv.Visible = False
                                Delay(speeed * 4)
                                time.Text = "FT"
                                vautosubtime = False
                                hautosubtime = False
                                If vscore > hscore Then
                                    If Intro.ComboBox3.SelectedIndex = 0 Then
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        End If
                                    Else
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        End If
                                    End If
                                    pbp.Refresh()
                                Else
                                    If Intro.ComboBox3.SelectedIndex = 0 Then
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + " and the " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + hraw(0) + " " + hscore.ToString + " and the " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + " and " + vraw(0) + " " + vscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + hraw(0) + " " + hscore.ToString + " and " + vraw(0) + " " + vscore.ToString + "!"
                                        End If
                                    Else
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + " and the " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score: " + hraw(0) + " " + hscore.ToString + " and the " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + " and " + vraw(0) + " " + vscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score: " + hraw(0) + " " + hscore.ToString + " and " + vraw(0) + " " + vscore.ToString + "!"
                                        End If
                                    End If
                                End If
                            Else
                                ' Level after a pair, ComboBox2 chooses between a draw (0, 1, 2,
                                ' 5, 8), another pair (3, 6, 9) or penalties (4, 7, 10).
                                NEXTBUTTON.Enabled = False
                                Delay(speeed * 4)
                                shooth.Visible = False
                                shootv.Visible = False
                                DKaction = False
                                IDKaction = False
                                ' The clock shows the minute first; the drawn endings overwrite it
                                ' with FT.
                                time.Text = CStr(timer) + "'"
                                ' The drawn endings clear both auto-sub flags, so no substitution
                                ' runs after the final whistle. The sentence names the visitor
                                ' first, as for a level score at regulation.
                                If Intro.ComboBox2.SelectedIndex = 0 Or Intro.ComboBox2.SelectedIndex = 1 Then
                                    time.Text = "FT"
                                    vautosubtime = False
                                    hautosubtime = False
                                    If Intro.ComboBox3.SelectedIndex = 0 Then
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        End If
                                    Else
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        End If
                                    End If
                                    pbp.Refresh()
                                ElseIf Intro.ComboBox2.SelectedIndex = 2 Then
                                    ' Index 2 ends a level pair as a draw with the same sentences
                                    ' as indexes 0 and 1. No further pair or shootout is started.
                                    time.Text = "FT"
                                    vautosubtime = False
                                    hautosubtime = False
                                    If Intro.ComboBox3.SelectedIndex = 0 Then
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        End If
                                    Else
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        End If
                                    End If
                                    pbp.Refresh()
                                ElseIf Intro.ComboBox2.SelectedIndex = 3 Then
                                    ' Another pair uses the kickoff mapping again, and the clock
                                    ' keeps counting, so its period ends come from the minute
                                    ' lists above.
                                    pbp.Text = "There's the whistle! We'll take a break, then extra time will continue until we have a winner!"
                                    pbp.Refresh()
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If
                                    startplay = True
                                    time.Text = timer.ToString + "'"
                                    NEXTBUTTON.Enabled = True
                                ElseIf Intro.ComboBox2.SelectedIndex = 4 Then
                                    ' Penalties after a level pair leave the clock at the minute,
                                    ' as with the direct shootout.
                                    pbp.Text = "There's the final whistle! We're headed to penalty kicks!"
                                    pbp.Refresh()
                                    NEXTBUTTON.Enabled = True
                                    ' PKshootout is set with NEXT enabled. As in the shootout
                                    ' straight after regulation, the auto-sub flags are not
                                    ' cleared here, so the dispatch below can still make a pending
                                    ' substitution.
                                    PKshootout = True
                                ElseIf Intro.ComboBox2.SelectedIndex = 5 Then
                                    time.Text = "FT"
                                    vautosubtime = False
                                    hautosubtime = False
                                    If Intro.ComboBox3.SelectedIndex = 0 Then
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        End If
                                    Else
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        End If
                                    End If
                                    pbp.Refresh()
                                ElseIf Intro.ComboBox2.SelectedIndex = 6 Then
                                    ' Index 6 starts another golden-goal pair. Goldengoal is not
                                    ' set again here, so it keeps whatever value it has when this
                                    ' branch runs.
                                    pbp.Text = "There's the whistle! We'll take a break, then extra time will continue until we have a goal scored!"
                                    pbp.Refresh()
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If
                                    startplay = True
                                    time.Text = timer.ToString + "'"
                                    NEXTBUTTON.Enabled = True
                                ElseIf Intro.ComboBox2.SelectedIndex = 7 Then
                                    ' Index 7 goes to penalties after a level golden-goal pair, on
                                    ' the same terms as index 4: PKshootout set, NEXT enabled, and
                                    ' the clock left at the bare minute.
                                    pbp.Text = "There's the final whistle! We're headed to penalty kicks!"
                                    pbp.Refresh()
                                    NEXTBUTTON.Enabled = True
                                    PKshootout = True
                                ElseIf Intro.ComboBox2.SelectedIndex = 8 Then
                                    ' Index 8 ends a level silver-goal pair as a draw, clearing
                                    ' both auto-sub flags and leaving NEXT disabled.
                                    time.Text = "FT"
                                    vautosubtime = False
                                    hautosubtime = False
                                    If Intro.ComboBox3.SelectedIndex = 0 Then
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score from " + hraw(5) + ": " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        End If
                                    Else
                                        If vraw(2) = "1" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + CStr(hscore) + "!"
                                        ElseIf vraw(2) = "0" And hraw(2) = "1" Then
                                            pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and the " + hraw(0) + " " + hraw(1) + " " + hscore.ToString + "!"
                                        ElseIf vraw(2) = "1" And hraw(2) = "0" Then
                                            pbp.Text = "There's the final whistle! Our final score: The " + vraw(0) + " " + vraw(1) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        Else
                                            pbp.Text = "There's the final whistle! Our final score: " + vraw(0) + " " + vscore.ToString + " and " + hraw(0) + " " + hscore.ToString + "!"
                                        End If
                                    End If
                                    pbp.Refresh()
                                ElseIf Intro.ComboBox2.SelectedIndex = 9 Then
                                    ' Index 9 starts another pair with the same text as index 3.
                                    ' The halfway test still accepts index 9, so the silver-goal
                                    ' rule applies again in the new pair.
                                    pbp.Text = "There's the whistle! We'll take a break, then extra time will continue until we have a winner!"
                                    pbp.Refresh()
                                    If vballinsecondhalf Then
                                        vpossession = True
                                    Else
                                        vpossession = False
                                    End If
                                    startplay = True
                                    time.Text = timer.ToString + "'"
                                    NEXTBUTTON.Enabled = True
                                ElseIf Intro.ComboBox2.SelectedIndex = 10 Then
                                    ' Index 10 goes to penalties after a level silver-goal pair,
                                    ' leaving the clock at the bare minute and NEXT enabled.
                                    pbp.Text = "There's the final whistle! We're headed to penalty kicks!"
                                    pbp.Refresh()
                                    NEXTBUTTON.Enabled = True
                                    PKshootout = True
                                End If
                            End If
                        End If
                    End If
                End If
                ' Hiding Label2 returns the next call to regular minutes.
                Label2.Visible = False
                ' Every period end resets the allowance to 1, so the next period starts from one
                ' added minute unless something else raises refstoppage.
                refstoppage = 1
            Else
                ' During stoppage the shot prompts follow the same zone rules as a regular minute.
                ' A side can still be offered, or forced, to shoot in added time, and a computer
                ' side's flags are set for the dispatch below.
                If zone = 1 And vpossession = False And shotaction = False And IDKaction = False And throwin = False And corneraction = False Then
                    NEXTBUTTON.Enabled = False
                    If Intro.hcontrol.SelectedIndex = 1 Then
                        hshottime = True
                    Else
                        shooth.Visible = True
                    End If
                ElseIf zone < 4 And vpossession = False And shotaction = False And IDKaction = False And throwin = False And corneraction = False Then
                    NEXTBUTTON.Enabled = True
                    If Intro.hcontrol.SelectedIndex = 1 Then
                        hshotthinktime = True
                    Else
                        shooth.Visible = True
                    End If
                ElseIf zone = 8 And vpossession = True And shotaction = False And IDKaction = False And throwin = False And corneraction = False Then
                    NEXTBUTTON.Enabled = False
                    If Intro.vcontrol.SelectedIndex = 1 Then
                        vshottime = True
                    Else
                        shootv.Visible = True
                    End If
                ElseIf zone > 5 And vpossession = True And shotaction = False And IDKaction = False And throwin = False And corneraction = False Then
                    NEXTBUTTON.Enabled = True
                    If Intro.vcontrol.SelectedIndex = 1 Then
                        vshotthinktime = True
                    Else
                        shootv.Visible = True
                    End If
                Else
                    NEXTBUTTON.Enabled = True
                    shootv.Visible = False
                    shooth.Visible = False
                End If
                ' In stoppage, a pending shot or corner also hides both shoot buttons.
                If DKaction = True Or shotaction = True Or IDKaction = True Or throwin = True Or corneraction = True Then
                    ' As in the regular minute, only DKaction can newly hide a button here,
                    ' because the other flags already exclude every prompt branch above. A
                    ' computer flag set just above is not cleared and still reaches the dispatch.
                    shootv.Visible = False
                    shooth.Visible = False
                End If
            End If
        End If
        ' Each call logs one line: the clock text and the current commentary, including any
        ' half-time or full-time line set above.
        Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab + " " + pbp.Text)
        ' Refresh repaints the summary box so the new line shows before any deferred shot or
        ' substitution below pauses or runs.
        Matchsummary.Refresh()
        ' At most one deferred computer action runs per call, in this order: visitor shot, home
        ' shot, visitor shot decision, home shot decision, visitor sub, home sub. Flags further
        ' down stay set and are checked again on a later call.
        If vshottime = True Then
            ' A forced computer shot first waits four speeed units, the same pause as at half
            ' time, after the log line for this step has been painted.
            Delay(speeed * 4)
            ' Each flag is cleared before its handler runs, so a flag that the handler sets again
            ' survives.
            vshottime = False
            ' shootv_Click is called directly, with Nothing for both arguments, instead of through
            ' a click on the button. It therefore runs even though the computer-controlled
            ' branches above never show shootv.
            shootv_Click(Nothing, Nothing)
        ElseIf hshottime = True Then
            Delay(speeed * 4)
            hshottime = False
            shooth_Click(Nothing, Nothing)
        ElseIf vshotthinktime = True Then
            vshotthinktime = False
            vcpushootcalc()
        ElseIf hshotthinktime = True Then
            hshotthinktime = False
            hcpushootcalc()
        ElseIf vautosubtime = True Then
            ' NEXT is disabled before an automatic substitution.
            NEXTBUTTON.Enabled = False
            vautosubtime = False
            ' The auto-sub flags come last in the order. Every path above that sets FT also clears
            ' both of them, so an automatic substitution never follows a final whistle from those
            ' paths.
            vautosub()
        ElseIf hautosubtime = True Then
            NEXTBUTTON.Enabled = False
            hautosubtime = False
            hautosub()
        End If


    End Sub

End Class
