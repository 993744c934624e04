Partial Public Class Form2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Books one starter per side: vcarded1 names a visiting starter and hcarded1 a home starter.
    ''' In each starters grid, column 1 holds the player name and column 3 the card state. Only rows
    ''' 1 to 10 are searched, so a name stored in row 0 or below row 10 is never booked. A first
    ''' booking stores "Y" and writes a "(YC)" line to scoringsummary. A booking on a row already
    ''' holding "Y" does more: it stores "YR", raises that side's red count, lowers its defense by
    ''' one, writes "(YRC)" to scoringsummary and the send-off sentence to Matchsummary, and strikes
    ''' the name out.
    ''' </summary>
    Public Sub cardtime()
        ' There are three branches: only the visitor named, only the home side named, and
        ' everything else. The last branch is meant for both names set, but a call with both names
        ' empty also lands there. In that case each lookup acts only if a name cell compares equal
        ' to the empty string.
        If vcarded1 <> "" And hcarded1 = "" Then
            ' Rows are tried from 1 to 10, and the first row whose name equals vcarded1 is booked.
            ' If two rows carry the same name, the lower-numbered row takes every card. When no
            ' row matches, the visitor side is left unchanged and nothing is logged for it.
            If vcarded1 = Visitorstarters.Item(1, 1).Value Then
                ' Only the exact text "Y" counts as an earlier yellow. An empty cell, or any other
                ' text, takes the Else branch and is overwritten with "Y".
                If Visitorstarters.Item(3, 1).Value = "Y" Then
                    ' "YR" is not "Y", so another match on this row would take the Else branch and
                    ' store "Y" again. The "-" prefix added to the name below is what stops the
                    ' bare name matching this row a second time.
                    Visitorstarters.Item(3, 1).Value = "YR"
                    ' Refresh repaints at once instead of after the handler returns, so the "YR"
                    ' mark is on screen during the pause that follows.
                    Visitorstarters.Refresh()
                    ' Within cardtime, NEXTBUTTON is set to False only on send-off paths and
                    ' before the extra two-team wait. The only statement that sets it back to True
                    ' is the last line of the method, so once this line runs the button stays off
                    ' for the rest of the call.
                    NEXTBUTTON.Enabled = False
                    ' The pause lasts five times speeed, e.g. speeed 300 gives Delay(1500). The
                    ' send-off sentence is set only after it, so the grid change is seen first.
                    Delay(speeed * 5)
                    ' The sentence is built from vcarded1 rather than from the grid cell, so it
                    ' carries no dash. With vcarded1 "Lee", pbp reads "Just like that, Lee is sent
                    ' off! Goodness...". Its first nine characters, "Just like", are what the
                    ' two-team branch later tests in pbp.Text.
                    pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                    ' One red per send-off. The count is copied into vredsb straight away, so the
                    ' label never lags behind it.
                    vreds = vreds + 1
                    vredsb.Text = Convert.ToString(vreds)
                    ' Repaints the label now, while the sequence is still running, rather than
                    ' when the method ends.
                    vredsb.Refresh()
                    ' Each send-off costs one point of defense, floored at zero. For example 3
                    ' becomes 2, while 0 would become -1 and is reset to 0, so further reds at
                    ' zero change nothing.
                    vdefense = vdefense - 1
                    ' The subtraction runs first and the check second, so a vdefense of 0 briefly
                    ' holds -1. Nothing reads it between the two statements, and any negative
                    ' result, not just -1, is reset to 0.
                    If vdefense < 0 Then
                        vdefense = 0
                    End If


                    ' The scoring line starts with a newline, then has tab-separated fields: match
                    ' time, five spaces, " (" + vraw(3) + ") ", "(YRC)", then vcarded1. vraw needs
                    ' an element at index 3. Because of the leading newline, the first entry in an
                    ' empty box sits on the second line.
                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                    ' pbp received its text after the pause. Repainting here shows it alongside
                    ' the updated count and summary.
                    pbp.Refresh()

                    ' The match summary line is the time, a tab, a space and the full send-off
                    ' sentence. Yellow-only bookings are never written here.
                    Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                    ' Repaints so the new line shows before the grid name is altered below.
                    Matchsummary.Refresh()

                    ' Prefixing "-" changes the stored name, so a later booking that passes the
                    ' bare name no longer matches this row. This is what keeps a sent-off player
                    ' from being carded again. It runs after both summaries are written, and those
                    ' use vcarded1, so the logged name never carries the dash.
                    Visitorstarters.Item(1, 1).Value = "-" & Visitorstarters.Item(1, 1).Value
                    ' A Font cannot be changed in place, so a new one is built with the Strikeout
                    ' style. The constructor needs family and size too, hence Microsoft Sans Serif
                    ' 8.25. Only this cell's style is altered.
                    Visitorstarters.Item(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                Else
                    ' First yellow for this row: the grid and the scoring summary change. pbp,
                    ' vreds, vdefense and NEXTBUTTON are left alone.
                    Visitorstarters.Item(3, 1).Value = "Y"
                    ' The "(YC)" line has the same tab layout as "(YRC)", so the two kinds of
                    ' entry differ only in that field.
                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                End If
                ' Runs on both outcomes. After a send-off it repaints the dash and strikeout
                ' applied just above.
                Visitorstarters.Refresh()
            Else
                ' Row 2 takes the same steps as row 1 and is reached only when row 1 did not
                ' match.
                If vcarded1 = Visitorstarters.Item(1, 2).Value Then
                    ' The state cell is read before anything in the row is written. One call
                    ' therefore moves a row at most one step: an empty or other value becomes "Y",
                    ' and "Y" becomes "YR".
                    If Visitorstarters.Item(3, 2).Value = "Y" Then
                        ' The earlier "Y" is overwritten in place and kept nowhere else, so the
                        ' grid holds only the latest state of each row.
                        Visitorstarters.Item(3, 2).Value = "YR"
                        ' Repaint before the pause so "YR" in row 2 is visible while waiting.
                        Visitorstarters.Refresh()

                        ' A first-yellow call skips this line. NEXTBUTTON then keeps whatever
                        ' state it had until the final statement of the method enables it.
                        NEXTBUTTON.Enabled = False
                        Delay(speeed * 5)
                        ' Only the name differs between rows; every row of the visitor-only branch
                        ' gives pbp the same "Just like that" wording.
                        pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                        vreds = vreds + 1
                        ' vredsb holds vreds as text. If vreds was 2 before this card it is now 3,
                        ' and Convert.ToString gives the label "3".
                        vredsb.Text = Convert.ToString(vreds)
                        vredsb.Refresh()
                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If

                        ' The bracketed field is read from vraw(3) whichever row matched, so the
                        ' line carries no row number. That field and the name are what tell a
                        ' visitor entry from a home one, which uses hraw(3).
                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                        ' pbp.Text was assigned several statements earlier, but this is its first
                        ' forced repaint on this path, so the sentence is drawn together with the
                        ' new scoringsummary line.
                        pbp.Refresh()

                        ' Matchsummary copies pbp.Text, so any change to the send-off sentence
                        ' above also changes what is logged here.
                        Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                        Matchsummary.Refresh()

                        ' The & operator joins the dash to the old value, so a stored "Kim"
                        ' becomes "-Kim". On a later call, vcarded1 "Kim" fails the row 2 test and
                        ' the search goes on through rows 3 to 10.
                        Visitorstarters.Item(1, 2).Value = "-" & Visitorstarters.Item(1, 2).Value
                        ' The new font has Strikeout as its only style, so a bold or italic
                        ' setting on this cell is not kept. Other cells keep their own fonts.
                        Visitorstarters.Item(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        Visitorstarters.Item(3, 2).Value = "Y"
                        ' With time.Text "12" and vcarded1 "Kim", the appended text is a newline,
                        ' "12", a tab, five spaces, a tab, " (", vraw(3), ") ", a tab, "(YC)", a
                        ' tab and "Kim".
                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                    End If
                    ' For a first yellow this is the only forced repaint of the grid, so the new
                    ' "Y" in row 2 becomes visible here.
                    Visitorstarters.Refresh()
                Else
                    ' Row 3 is reached only when rows 1 and 2 both failed to match.
                    If vcarded1 = Visitorstarters.Item(1, 3).Value Then
                        If Visitorstarters.Item(3, 3).Value = "Y" Then
                            ' For row 3 the state change is drawn first, then the sentence
                            ' follows, and the name is struck out last, after both summary lines
                            ' are in place.
                            Visitorstarters.Item(3, 3).Value = "YR"
                            Visitorstarters.Refresh()

                            NEXTBUTTON.Enabled = False
                            ' The wait scales with speeed by a factor of five: speeed 200 gives
                            ' Delay(1000), and speeed 40 gives Delay(200).
                            Delay(speeed * 5)
                            pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                            vreds = vreds + 1
                            vredsb.Text = Convert.ToString(vreds)
                            ' vredsb is forced to repaint before pbp is, so the new count is drawn
                            ' ahead of the sentence that was set just above.
                            vredsb.Refresh()
                            vdefense = vdefense - 1
                            ' With vdefense 2 the result is 1 and this check does nothing. The
                            ' reset fires only when the subtraction leaves a negative number, as
                            ' when vdefense was already 0.
                            If vdefense < 0 Then
                                vdefense = 0
                            End If

                            ' time.Text is read here, after the Delay call. The logged time is
                            ' therefore whatever the label holds at this moment, not what it held
                            ' when the booking began.
                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                            pbp.Refresh()

                            ' For vcarded1 "Ann" at time "12", the new line is "12", a tab, one
                            ' space and "Just like that, Ann is sent off! Goodness...".
                            Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                            Matchsummary.Refresh()

                            ' Once dashed, row 3 can no longer be reached by the bare name. A
                            ' later booking for that name would act only if some row from 4 to 10
                            ' held the same undashed name.
                            Visitorstarters.Item(1, 3).Value = "-" & Visitorstarters.Item(1, 3).Value
                            Visitorstarters.Item(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Else
                            ' Storing "Y" is what arms the send-off path: the next call with the
                            ' same vcarded1 finds "Y" in column 3 of row 3 and takes the branch
                            ' above.
                            Visitorstarters.Item(3, 3).Value = "Y"
                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                        End If
                        ' This is the last visitor step in this branch. Control then drops through
                        ' the closing End Ifs to the shared statements at the end of cardtime.
                        Visitorstarters.Refresh()
                    Else
                        ' Row 4 uses the same yellow and red steps as the rows above.
                        If vcarded1 = Visitorstarters.Item(1, 4).Value Then
                            If Visitorstarters.Item(3, 4).Value = "Y" Then
                                Visitorstarters.Item(3, 4).Value = "YR"
                                ' Refresh redraws the whole grid control, so any other cell change
                                ' not yet painted appears at the same moment as this "YR".
                                Visitorstarters.Refresh()

                                NEXTBUTTON.Enabled = False
                                ' The argument is five times speeed: speeed 120 gives 600, and
                                ' speeed 0 gives 0.
                                Delay(speeed * 5)
                                pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                                vreds = vreds + 1
                                vredsb.Text = Convert.ToString(vreds)
                                vredsb.Refresh()
                                ' Every visitor send-off takes exactly one point, whatever
                                ' vdefense was. Two send-offs from 5 leave 3, and five from 3
                                ' leave 0.
                                vdefense = vdefense - 1
                                If vdefense < 0 Then
                                    vdefense = 0
                                End If

                                ' "(YRC)" sits where "(YC)" does in a first-yellow line, so a
                                ' send-off in scoringsummary is found by that field alone. The
                                ' same player's earlier yellow appears as a "(YC)" line with the
                                ' same name.
                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                                pbp.Refresh()

                                ' AppendText adds to the end of the box's current text, and
                                ' nothing here clears it, so lines from successive calls build up
                                ' in the order they were booked.
                                Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                Matchsummary.Refresh()

                                ' The dash is added only on a send-off. A first yellow leaves the
                                ' name as it was, which is why the next call with the same name
                                ' still finds this row.
                                Visitorstarters.Item(1, 4).Value = "-" & Visitorstarters.Item(1, 4).Value
                                Visitorstarters.Item(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            Else
                                Visitorstarters.Item(3, 4).Value = "Y"
                                ' The first-yellow line is written with no Delay call before it,
                                ' so a yellow reaches scoringsummary at once and is drawn by the
                                ' method's closing repaint.
                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                            End If
                            Visitorstarters.Refresh()
                        Else
                            ' Row 5; each row's card state lives in column 3 of that same row.
                            If vcarded1 = Visitorstarters.Item(1, 5).Value Then
                                ' Only row 5's own state cell is read, so a teammate's yellow in
                                ' another row never changes how this player is booked.
                                If Visitorstarters.Item(3, 5).Value = "Y" Then
                                    Visitorstarters.Item(3, 5).Value = "YR"
                                    Visitorstarters.Refresh()

                                    NEXTBUTTON.Enabled = False
                                    Delay(speeed * 5)
                                    ' Nothing restores pbp's earlier text, so after the call it
                                    ' keeps this sentence until other code replaces it.
                                    pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                                    vreds = vreds + 1
                                    vredsb.Text = Convert.ToString(vreds)
                                    vredsb.Refresh()
                                    ' vdefense is shared by every visitor row. One send-off from
                                    ' row 2 and one from row 5 take 4 down to 2.
                                    vdefense = vdefense - 1
                                    If vdefense < 0 Then
                                        vdefense = 0
                                    End If

                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                                    pbp.Refresh()

                                    ' Each summary line starts with Environment.NewLine, so an
                                    ' entry never runs onto the end of the previous line in either
                                    ' box.
                                    Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                    Matchsummary.Refresh()

                                    Visitorstarters.Item(1, 5).Value = "-" & Visitorstarters.Item(1, 5).Value
                                    Visitorstarters.Item(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                Else
                                    ' The first-yellow path neither disables NEXTBUTTON nor calls
                                    ' Delay, so it runs straight through to the grid repaint.
                                    Visitorstarters.Item(3, 5).Value = "Y"
                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                                End If
                                Visitorstarters.Refresh()
                            Else
                                ' Row 6; a match here stops the search, so later rows are not
                                ' examined.
                                If vcarded1 = Visitorstarters.Item(1, 6).Value Then
                                    ' A row that gets here has already matched its name, so the
                                    ' only choice left is whether this booking is the first or the
                                    ' second yellow.
                                    If Visitorstarters.Item(3, 6).Value = "Y" Then
                                        Visitorstarters.Item(3, 6).Value = "YR"
                                        Visitorstarters.Refresh()

                                        ' NEXTBUTTON is switched off before Delay, so it is
                                        ' already off while the "YR" for row 6 is on screen.
                                        NEXTBUTTON.Enabled = False
                                        Delay(speeed * 5)
                                        pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                                        vreds = vreds + 1
                                        vredsb.Text = Convert.ToString(vreds)
                                        vredsb.Refresh()
                                        ' Lowering vdefense happens after the count is shown and
                                        ' before either summary is written. No logged line records
                                        ' the new defense value.
                                        vdefense = vdefense - 1
                                        If vdefense < 0 Then
                                            vdefense = 0
                                        End If
                                        ' The name is the last field on the line, so a name
                                        ' containing spaces cannot shift the time, code or tag
                                        ' fields before it.
                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                                        pbp.Refresh()

                                        Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                        Matchsummary.Refresh()

                                        ' Prefixing changes the cell's stored value, so any later
                                        ' read of column 1 in row 6 sees "-" followed by the name.
                                        Visitorstarters.Item(1, 6).Value = "-" & Visitorstarters.Item(1, 6).Value
                                        Visitorstarters.Item(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                    Else
                                        Visitorstarters.Item(3, 6).Value = "Y"
                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                                    End If
                                    ' The repaint draws row 6's final state, whether that is a
                                    ' plain "Y" or a "YR" with a struck-out name.
                                    Visitorstarters.Refresh()
                                Else
                                    ' Row 7 follows the same order: mark, pause, message, count,
                                    ' defense, logs, strike.
                                    If vcarded1 = Visitorstarters.Item(1, 7).Value Then
                                        ' Row 7 is reached after six failed comparisons. At most
                                        ' ten names are ever compared for this side in one call.
                                        If Visitorstarters.Item(3, 7).Value = "Y" Then
                                            Visitorstarters.Item(3, 7).Value = "YR"
                                            Visitorstarters.Refresh()

                                            NEXTBUTTON.Enabled = False
                                            Delay(speeed * 5)
                                            ' The same sentence form is used at each of the ten
                                            ' visitor rows, so only vcarded1 decides what pbp
                                            ' shows.
                                            pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                                            vreds = vreds + 1
                                            vredsb.Text = Convert.ToString(vreds)
                                            vredsb.Refresh()
                                            ' One point per red: vdefense 4 becomes 3 here.
                                            vdefense = vdefense - 1
                                            If vdefense < 0 Then
                                                vdefense = 0
                                            End If

                                            ' The five spaces between the two tabs fill the field
                                            ' between the time and the bracketed code. Both "(YC)"
                                            ' and "(YRC)" lines keep that field, so their columns
                                            ' line up.
                                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                                            pbp.Refresh()

                                            Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                            Matchsummary.Refresh()

                                            ' After this line row 7's name starts with "-", and
                                            ' the strikeout font is applied next, so the two
                                            ' changes together mark the player as gone.
                                            Visitorstarters.Item(1, 7).Value = "-" & Visitorstarters.Item(1, 7).Value
                                            Visitorstarters.Item(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                        Else
                                            ' A first yellow in row 7 stores "Y" and changes
                                            ' nothing else in the grid; the name stays plain and
                                            ' undashed.
                                            Visitorstarters.Item(3, 7).Value = "Y"
                                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                                        End If
                                        Visitorstarters.Refresh()
                                    Else
                                        ' Row 8 is reached only when rows 1 to 7 all failed to
                                        ' match.
                                        If vcarded1 = Visitorstarters.Item(1, 8).Value Then
                                            ' The "Y" test sees only the exact stored value. After
                                            ' a send-off the cell reads "YR" and the name is
                                            ' dashed, so this branch is not reached again for that
                                            ' player by the bare name.
                                            If Visitorstarters.Item(3, 8).Value = "Y" Then
                                                Visitorstarters.Item(3, 8).Value = "YR"
                                                Visitorstarters.Refresh()

                                                NEXTBUTTON.Enabled = False
                                                ' The wait before the sentence is the same at every
                                                ' row: five times speeed.
                                                Delay(speeed * 5)
                                                pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                                                ' vreds only grows in this method. Nothing here
                                                ' lowers it, so it counts every visitor send-off
                                                ' since it was last set by other code.
                                                vreds = vreds + 1
                                                vredsb.Text = Convert.ToString(vreds)
                                                vredsb.Refresh()
                                                vdefense = vdefense - 1
                                                If vdefense < 0 Then
                                                    vdefense = 0
                                                End If

                                                ' Apart from the tag and the code field, this line
                                                ' is built exactly like the home lines. Any change
                                                ' to the layout has to be made in every row of both
                                                ' sides to keep them alike.
                                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                                                pbp.Refresh()

                                                Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                                Matchsummary.Refresh()

                                                ' As in the other rows, row 8's dash and strikeout
                                                ' are the final steps of the send-off, after every
                                                ' counter and log has changed.
                                                Visitorstarters.Item(1, 8).Value = "-" & Visitorstarters.Item(1, 8).Value
                                                Visitorstarters.Item(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                            Else
                                                ' This "Y" sets up the next booking of the same name
                                                ' to take the send-off branch above for row 8.
                                                Visitorstarters.Item(3, 8).Value = "Y"
                                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                                            End If
                                            Visitorstarters.Refresh()
                                        Else
                                            ' Row 9 is the last row but one.
                                            If vcarded1 = Visitorstarters.Item(1, 9).Value Then
                                                ' Row 9 comes after eight failed comparisons, so a
                                                ' name stored in both row 9 and row 10 is always
                                                ' booked here.
                                                If Visitorstarters.Item(3, 9).Value = "Y" Then
                                                    Visitorstarters.Item(3, 9).Value = "YR"
                                                    Visitorstarters.Refresh()

                                                    NEXTBUTTON.Enabled = False
                                                    ' The Delay call comes after the grid repaint and
                                                    ' before the sentence, in the same position as in
                                                    ' every other row.
                                                    Delay(speeed * 5)
                                                    pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                                                    vreds = vreds + 1
                                                    vredsb.Text = Convert.ToString(vreds)
                                                    vredsb.Refresh()
                                                    ' With vdefense 1 this gives 0, and the check below
                                                    ' leaves it. One more send-off would give -1, which
                                                    ' is reset to 0.
                                                    vdefense = vdefense - 1
                                                    If vdefense < 0 Then
                                                        vdefense = 0
                                                    End If

                                                    ' The line ends with vcarded1 as passed in, so it
                                                    ' matches the name in pbp's sentence letter for
                                                    ' letter.
                                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                                                    pbp.Refresh()

                                                    Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                                    Matchsummary.Refresh()

                                                    ' The dash makes row 9 stop matching. A different
                                                    ' player with the same bare name in row 10 would
                                                    ' still be reachable.
                                                    Visitorstarters.Item(1, 9).Value = "-" & Visitorstarters.Item(1, 9).Value
                                                    Visitorstarters.Item(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                                Else
                                                    ' A first yellow for row 9 changes no counter and
                                                    ' writes nothing to Matchsummary.
                                                    Visitorstarters.Item(3, 9).Value = "Y"
                                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                                                End If
                                                Visitorstarters.Refresh()
                                            Else
                                                ' Row 10 is the last row searched. A visitor name
                                                ' absent from rows 1 to 10 falls through every level
                                                ' with no effect.
                                                If vcarded1 = Visitorstarters.Item(1, 10).Value Then
                                                    ' As in every row, vcarded1 is compared with the
                                                    ' cell's value as it stands, including any dash
                                                    ' added by an earlier send-off.
                                                    If Visitorstarters.Item(3, 10).Value = "Y" Then
                                                        Visitorstarters.Item(3, 10).Value = "YR"
                                                        Visitorstarters.Refresh()

                                                        NEXTBUTTON.Enabled = False
                                                        Delay(speeed * 5)
                                                        ' pbp is assigned once per send-off and never
                                                        ' cleared, so the sentence stays on show after the
                                                        ' method ends.
                                                        pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                                                        vreds = vreds + 1
                                                        vredsb.Text = Convert.ToString(vreds)
                                                        vredsb.Refresh()
                                                        ' This decrement is the only change to vdefense in
                                                        ' the visitor-only branch; a first yellow leaves it
                                                        ' untouched.
                                                        vdefense = vdefense - 1
                                                        If vdefense < 0 Then
                                                            vdefense = 0
                                                        End If

                                                        ' As in the other rows, the scoringsummary line for
                                                        ' a send-off is appended before the Matchsummary
                                                        ' line.
                                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                                                        pbp.Refresh()

                                                        Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                                        Matchsummary.Refresh()

                                                        ' For row 10 too, the dash prefix is what blocks a
                                                        ' second send-off for the same bare name.
                                                        Visitorstarters.Item(1, 10).Value = "-" & Visitorstarters.Item(1, 10).Value
                                                        Visitorstarters.Item(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                                    Else
                                                        ' Any non-"Y" content of row 10's state cell is
                                                        ' replaced by "Y" here.
                                                        Visitorstarters.Item(3, 10).Value = "Y"
                                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                                                    End If
                                                    ' No home row is read in this branch, since hcarded1
                                                    ' is empty whenever this branch runs.
                                                    Visitorstarters.Refresh()

                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Else
            ' Home-only booking. It repeats the visitor steps with homestarters, hreds, hredsb,
            ' hdefense and hraw(3), and the send-off sentence uses the same "Just like that"
            ' wording.
            If hcarded1 <> "" And vcarded1 = "" Then
                ' The first home row whose name equals hcarded1 is booked. No match in rows 1 to
                ' 10 leaves the home side unchanged.
                If hcarded1 = homestarters.Item(1, 1).Value Then
                    ' Only the exact text "Y" leads to the send-off; any other value becomes "Y".
                    If homestarters.Item(3, 1).Value = "Y" Then
                        ' The home state cell becomes "YR" before hreds or hdefense change, the
                        ' same order as on the visitor side.
                        homestarters.Item(3, 1).Value = "YR"
                        homestarters.Refresh()

                        ' Both sides disable the same NEXTBUTTON and rely on the same final enable
                        ' at the end of the method.
                        NEXTBUTTON.Enabled = False
                        Delay(speeed * 5)
                        ' Because this sentence starts with "Just like", a later two-team call
                        ' whose visitor part books no send-off still finds that opening in pbp and
                        ' adds the Delay(2 * speeed) wait.
                        pbp.Text = "Just like that, " + hcarded1 + " is sent off! Goodness..."
                        ' hreds is raised before hredsb is set, so the label shows the new total:
                        ' 0 becomes 1, and the label reads "1".
                        hreds = hreds + 1
                        hredsb.Text = Convert.ToString(hreds)
                        hredsb.Refresh()
                        ' Home defense loses one per red, floored at zero: 1 becomes 0, and 0
                        ' stays 0.
                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If

                        ' Same tab layout as the visitor lines, with hraw(3) in the bracketed
                        ' field. hraw needs an element at index 3.
                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                        ' The home scoring line was appended just above, and this repaint draws
                        ' pbp's sentence next, in the same order as on the visitor side.
                        pbp.Refresh()

                        ' This line appears only for a send-off, never for a first yellow.
                        Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                        ' This repaint makes the new home line visible before the name cell is
                        ' dashed.
                        Matchsummary.Refresh()

                        ' The dash prefix stops the bare home name matching this row again, so a
                        ' sent-off home player is not booked twice.
                        homestarters.Item(1, 1).Value = "-" & homestarters.Item(1, 1).Value
                        ' The struck-out home name is "-" plus its old value: "Ray" becomes
                        ' "-Ray", so hcarded1 "Ray" no longer equals row 1.
                        homestarters.Item(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        ' First home yellow: only the grid and the scoring summary change.
                        homestarters.Item(3, 1).Value = "Y"
                        ' A first home yellow writes the "(YC)" tag with hraw(3) and hcarded1, and
                        ' changes nothing outside the home grid and scoringsummary.
                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                    End If
                    ' Repaints homestarters whichever way row 1 was booked; the visitor grid is
                    ' not touched in this branch.
                    homestarters.Refresh()
                Else
                    ' Home row 2 is tried only when row 1 did not match.
                    If hcarded1 = homestarters.Item(1, 2).Value Then
                        ' Row 2's own state cell decides the path; the state of home row 1 plays
                        ' no part.
                        If homestarters.Item(3, 2).Value = "Y" Then
                            homestarters.Item(3, 2).Value = "YR"
                            homestarters.Refresh()

                            NEXTBUTTON.Enabled = False
                            ' Home send-offs also wait five times speeed, e.g. speeed 250 gives
                            ' Delay(1250).
                            Delay(speeed * 5)
                            pbp.Text = "Just like that, " + hcarded1 + " is sent off! Goodness..."
                            hreds = hreds + 1
                            hredsb.Text = Convert.ToString(hreds)
                            hredsb.Refresh()
                            ' hdefense is shared by every home row, so two home send-offs take 3
                            ' down to 1.
                            hdefense = hdefense - 1
                            If hdefense < 0 Then
                                hdefense = 0
                            End If

                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                            pbp.Refresh()

                            ' The home send-off is logged in Matchsummary with the same time, tab
                            ' and space prefix as a visitor one.
                            Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                            Matchsummary.Refresh()

                            ' Once dashed, home row 2 cannot be matched by the bare hcarded1
                            ' again, and the search for that name carries on to rows 3 to 10.
                            homestarters.Item(1, 2).Value = "-" & homestarters.Item(1, 2).Value
                            homestarters.Item(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Else
                            ' Storing "Y" here is what lets the next booking with the same
                            ' hcarded1 take the send-off branch above.
                            homestarters.Item(3, 2).Value = "Y"
                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                        End If
                        homestarters.Refresh()
                    Else
                        ' Home row 3 takes the same steps as the rows above.
                        If hcarded1 = homestarters.Item(1, 3).Value Then
                            ' Reached only when home rows 1 and 2 did not hold hcarded1.
                            If homestarters.Item(3, 3).Value = "Y" Then
                                homestarters.Item(3, 3).Value = "YR"
                                homestarters.Refresh()

                                NEXTBUTTON.Enabled = False
                                ' The Delay call sits between the "YR" repaint and the sentence,
                                ' so the state change is drawn first.
                                Delay(speeed * 5)
                                pbp.Text = "Just like that, " + hcarded1 + " is sent off! Goodness..."
                                hreds = hreds + 1
                                hredsb.Text = Convert.ToString(hreds)
                                hredsb.Refresh()
                                ' With hdefense 2 this leaves 1, and the check below changes
                                ' nothing.
                                hdefense = hdefense - 1
                                If hdefense < 0 Then
                                    hdefense = 0
                                End If


                                ' With time.Text "30" and hcarded1 "Ray", the line is a newline,
                                ' "30", a tab, five spaces, a tab, " (", hraw(3), ") ", a tab,
                                ' "(YRC)", a tab and "Ray".
                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                pbp.Refresh()

                                Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                Matchsummary.Refresh()

                                ' The dash is prepended to whatever row 3 held, so the cell keeps
                                ' the old name after the "-".
                                homestarters.Item(1, 3).Value = "-" & homestarters.Item(1, 3).Value
                                homestarters.Item(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            Else
                                ' A first home yellow in row 3 leaves hreds, hdefense and pbp as
                                ' they were.
                                homestarters.Item(3, 3).Value = "Y"
                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                            End If
                            homestarters.Refresh()
                        Else
                            ' Home row 4; its state cell is column 3 of this row.
                            If hcarded1 = homestarters.Item(1, 4).Value Then
                                ' Column 3 of home row 4 is read before it is written, so one call
                                ' moves this row at most one step.
                                If homestarters.Item(3, 4).Value = "Y" Then
                                    homestarters.Item(3, 4).Value = "YR"
                                    homestarters.Refresh()

                                    NEXTBUTTON.Enabled = False
                                    Delay(speeed * 5)
                                    ' The home-only sentence differs from the visitor-only one
                                    ' only in the name, which is taken from hcarded1.
                                    pbp.Text = "Just like that, " + hcarded1 + " is sent off! Goodness..."
                                    hreds = hreds + 1
                                    hredsb.Text = Convert.ToString(hreds)
                                    hredsb.Refresh()
                                    ' Every home send-off takes exactly one point: hdefense 5
                                    ' becomes 4.
                                    hdefense = hdefense - 1
                                    If hdefense < 0 Then
                                        hdefense = 0
                                    End If


                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                    pbp.Refresh()

                                    ' The Matchsummary line reuses pbp.Text, here "Just like that,
                                    ' Ray is sent off! Goodness..." for hcarded1 "Ray".
                                    Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                    Matchsummary.Refresh()

                                    homestarters.Item(1, 4).Value = "-" & homestarters.Item(1, 4).Value
                                    homestarters.Item(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                Else
                                    ' Overwrites row 4's state with "Y", whatever it held before,
                                    ' unless it was already "Y".
                                    homestarters.Item(3, 4).Value = "Y"
                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                                End If
                                homestarters.Refresh()
                            Else
                                ' Home row 5; a match here ends the search.
                                If hcarded1 = homestarters.Item(1, 5).Value Then
                                    ' Home row 5 is reached only after four failed comparisons.
                                    If homestarters.Item(3, 5).Value = "Y" Then
                                        homestarters.Item(3, 5).Value = "YR"
                                        homestarters.Refresh()

                                        NEXTBUTTON.Enabled = False
                                        ' NEXTBUTTON was switched off on the line above, so it
                                        ' stays off throughout this Delay call.
                                        Delay(speeed * 5)
                                        pbp.Text = "Just like that, " + hcarded1 + " is sent off! Goodness..."
                                        hreds = hreds + 1
                                        hredsb.Text = Convert.ToString(hreds)
                                        hredsb.Refresh()
                                        ' hdefense and vdefense are separate values, so a home
                                        ' send-off never lowers the visitor figure.
                                        hdefense = hdefense - 1
                                        If hdefense < 0 Then
                                            hdefense = 0
                                        End If

                                        ' The "(YRC)" tag is what marks this home line as a
                                        ' send-off rather than a first yellow.
                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                        pbp.Refresh()

                                        Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                        Matchsummary.Refresh()

                                        ' The dash stops hcarded1 matching row 5 on later calls.
                                        homestarters.Item(1, 5).Value = "-" & homestarters.Item(1, 5).Value
                                        homestarters.Item(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                    Else
                                        homestarters.Item(3, 5).Value = "Y"
                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                                    End If
                                    homestarters.Refresh()
                                Else
                                    ' Home row 6 is reached only when rows 1 to 5 all failed to
                                    ' match.
                                    If hcarded1 = homestarters.Item(1, 6).Value Then
                                        ' Row 6's name cell must equal hcarded1 exactly for this
                                        ' row to be booked.
                                        If homestarters.Item(3, 6).Value = "Y" Then
                                            homestarters.Item(3, 6).Value = "YR"
                                            homestarters.Refresh()

                                            NEXTBUTTON.Enabled = False
                                            Delay(speeed * 5)
                                            ' Every home row in this branch sets the same sentence
                                            ' form; only hcarded1 varies.
                                            pbp.Text = "Just like that, " + hcarded1 + " is sent off! Goodness..."
                                            hreds = hreds + 1
                                            hredsb.Text = Convert.ToString(hreds)
                                            hredsb.Refresh()
                                            hdefense = hdefense - 1
                                            ' The reset below applies only when the subtraction
                                            ' leaves hdefense negative.
                                            If hdefense < 0 Then
                                                hdefense = 0
                                            End If
                                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                            pbp.Refresh()

                                            Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                            Matchsummary.Refresh()

                                            ' The dash makes a second send-off of this player
                                            ' unreachable through row 6.
                                            homestarters.Item(1, 6).Value = "-" & homestarters.Item(1, 6).Value
                                            homestarters.Item(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                        Else
                                            ' A first yellow in row 6 arms the send-off path for
                                            ' the next booking of the same name.
                                            homestarters.Item(3, 6).Value = "Y"
                                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                                        End If
                                        homestarters.Refresh()
                                    Else
                                        ' Home row 7 keeps the same order of steps.
                                        If hcarded1 = homestarters.Item(1, 7).Value Then
                                            ' Only the exact "Y" leads to the send-off steps
                                            ' below.
                                            If homestarters.Item(3, 7).Value = "Y" Then
                                                homestarters.Item(3, 7).Value = "YR"
                                                homestarters.Refresh()

                                                NEXTBUTTON.Enabled = False
                                                Delay(speeed * 5)
                                                ' pbp keeps this sentence after the method returns,
                                                ' until other code sets it again.
                                                pbp.Text = "Just like that, " + hcarded1 + " is sent off! Goodness..."
                                                hreds = hreds + 1
                                                hredsb.Text = Convert.ToString(hreds)
                                                hredsb.Refresh()
                                                ' One red, one point: hdefense 3 becomes 2.
                                                hdefense = hdefense - 1
                                                If hdefense < 0 Then
                                                    hdefense = 0
                                                End If

                                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                                pbp.Refresh()

                                                ' The line starts with Environment.NewLine, so it
                                                ' never joins the previous entry.
                                                Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                                Matchsummary.Refresh()

                                                homestarters.Item(1, 7).Value = "-" & homestarters.Item(1, 7).Value
                                                homestarters.Item(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                            Else
                                                ' Storing "Y" leaves the name in row 7 plain and
                                                ' matchable for the next booking.
                                                homestarters.Item(3, 7).Value = "Y"
                                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                                            End If
                                            homestarters.Refresh()
                                        Else
                                            ' Home row 8 follows the same floor-at-zero rule for
                                            ' defense.
                                            If hcarded1 = homestarters.Item(1, 8).Value Then
                                                ' Home row 8 is tried only after rows 1 to 7 failed.
                                                If homestarters.Item(3, 8).Value = "Y" Then
                                                    homestarters.Item(3, 8).Value = "YR"
                                                    homestarters.Refresh()

                                                    NEXTBUTTON.Enabled = False
                                                    Delay(speeed * 5)
                                                    ' The send-off wording matches the other home-only
                                                    ' rows.
                                                    pbp.Text = "Just like that, " + hcarded1 + " is sent off! Goodness..."
                                                    hreds = hreds + 1
                                                    hredsb.Text = Convert.ToString(hreds)
                                                    hredsb.Refresh()
                                                    ' With hdefense 0 the result is -1, which the check
                                                    ' below turns back to 0.
                                                    hdefense = hdefense - 1
                                                    If hdefense < 0 Then
                                                        hdefense = 0
                                                    End If

                                                    ' The home code field is hraw(3) whichever home row
                                                    ' matched.
                                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                                    pbp.Refresh()

                                                    Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                                    Matchsummary.Refresh()

                                                    ' After this line, row 8's stored name begins with
                                                    ' "-".
                                                    homestarters.Item(1, 8).Value = "-" & homestarters.Item(1, 8).Value
                                                    homestarters.Item(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                                Else
                                                    homestarters.Item(3, 8).Value = "Y"
                                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                                                End If
                                                homestarters.Refresh()
                                            Else
                                                ' Home row 9 is the last row but one.
                                                If hcarded1 = homestarters.Item(1, 9).Value Then
                                                    ' A name held in both row 9 and row 10 is always
                                                    ' booked here, never in row 10.
                                                    If homestarters.Item(3, 9).Value = "Y" Then
                                                        homestarters.Item(3, 9).Value = "YR"
                                                        homestarters.Refresh()

                                                        NEXTBUTTON.Enabled = False
                                                        Delay(speeed * 5)
                                                        pbp.Text = "Just like that, " + hcarded1 + " is sent off! Goodness..."
                                                        ' hreds rises by exactly one per home send-off.
                                                        hreds = hreds + 1
                                                        hredsb.Text = Convert.ToString(hreds)
                                                        hredsb.Refresh()
                                                        hdefense = hdefense - 1
                                                        ' With hdefense 1 this gives 0, and nothing is
                                                        ' reset.
                                                        If hdefense < 0 Then
                                                            hdefense = 0
                                                        End If


                                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                                        pbp.Refresh()

                                                        ' This is the only Matchsummary entry a home-only
                                                        ' call can write.
                                                        Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                                        Matchsummary.Refresh()

                                                        homestarters.Item(1, 9).Value = "-" & homestarters.Item(1, 9).Value
                                                        homestarters.Item(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                                    Else
                                                        ' A first yellow for row 9 sets only the state cell
                                                        ' and a scoringsummary line.
                                                        homestarters.Item(3, 9).Value = "Y"
                                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                                                    End If
                                                    homestarters.Refresh()
                                                Else
                                                    ' Home row 10 is the last home row searched in this
                                                    ' branch.
                                                    If hcarded1 = homestarters.Item(1, 10).Value Then
                                                        ' The test reads row 10's state before any write, as
                                                        ' in the other rows.
                                                        If homestarters.Item(3, 10).Value = "Y" Then
                                                            homestarters.Item(3, 10).Value = "YR"
                                                            homestarters.Refresh()

                                                            NEXTBUTTON.Enabled = False
                                                            Delay(speeed * 5)
                                                            ' The name in the sentence is hcarded1 without any
                                                            ' dash.
                                                            pbp.Text = "Just like that, " + hcarded1 + " is sent off! Goodness..."
                                                            hreds = hreds + 1
                                                            hredsb.Text = Convert.ToString(hreds)
                                                            hredsb.Refresh()
                                                            ' The floor at zero applies here as in every other
                                                            ' home row.
                                                            hdefense = hdefense - 1
                                                            If hdefense < 0 Then
                                                                hdefense = 0
                                                            End If


                                                            ' The scoring line for row 10 follows the same tab
                                                            ' layout as all the others.
                                                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                                            pbp.Refresh()

                                                            Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                                            Matchsummary.Refresh()

                                                            ' The dash blocks later matches of the bare name
                                                            ' against row 10.
                                                            homestarters.Item(1, 10).Value = "-" & homestarters.Item(1, 10).Value
                                                            homestarters.Item(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                                        Else
                                                            ' A first yellow in row 10 leaves every counter
                                                            ' unchanged.
                                                            homestarters.Item(3, 10).Value = "Y"
                                                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                                                        End If
                                                        ' This is the last home step in the home-only
                                                        ' branch; control then reaches the shared final
                                                        ' statements.
                                                        homestarters.Refresh()
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                ' This branch runs when both names are set, or both are empty. The visitor booking
                ' is handled in full first, then the home booking. When both players are sent off,
                ' the visitor sentence therefore reaches Matchsummary before the home one.
                If vcarded1 = Visitorstarters.Item(1, 1).Value Then
                    ' The same first-match search from row 1 as in the visitor-only branch.
                    If Visitorstarters.Item(3, 1).Value = "Y" Then
                        ' The steps match the visitor-only branch; what differs in this branch is
                        ' what follows the visitor search.
                        Visitorstarters.Item(3, 1).Value = "YR"
                        ' Repaints the grid before the pause, as in the single-side branches.
                        Visitorstarters.Refresh()


                        ' NEXTBUTTON can be disabled up to three times in one two-team call: here,
                        ' before the extra wait, and on a home send-off. The single enable at the
                        ' end of the method undoes all of them.
                        NEXTBUTTON.Enabled = False
                        Delay(speeed * 5)
                        ' The visitor send-off keeps the "Just like that" opening, which is what
                        ' the Substring test after the visitor search looks for.
                        pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                        vreds = vreds + 1
                        vredsb.Text = Convert.ToString(vreds)
                        vredsb.Refresh()
                        ' Defense is floored at zero here too.
                        vdefense = vdefense - 1
                        If vdefense < 0 Then
                            vdefense = 0
                        End If


                        ' The visitor scoring line is appended before any home row is read, so in
                        ' scoringsummary a visitor booking always comes before a home booking made
                        ' in the same call.
                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                        pbp.Refresh()


                        ' If the home player is also sent off in this call, this is the first of
                        ' two Matchsummary entries, each stamped with time.Text as read at its own
                        ' append.
                        Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                        Matchsummary.Refresh()


                        ' After this prefix, the visitor row no longer matches the bare name in
                        ' later calls.
                        Visitorstarters.Item(1, 1).Value = "-" & Visitorstarters.Item(1, 1).Value
                        ' The strikeout is applied before the Substring test runs, so the visitor
                        ' grid is final before any home work begins.
                        Visitorstarters.Item(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        ' A visitor first yellow here causes no pause, so the home booking below
                        ' follows at once unless pbp already began with "Just like".
                        Visitorstarters.Item(3, 1).Value = "Y"
                        ' The first-yellow line for the visitor carries vraw(3) and vcarded1,
                        ' exactly as in the visitor-only branch.
                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                    End If
                    ' The visitor grid is repainted before the Substring test and any extra wait.
                    Visitorstarters.Refresh()
                Else
                    ' Visitor row 2 in the two-team case.
                    If vcarded1 = Visitorstarters.Item(1, 2).Value Then
                        ' Visitor row 2 is read only when row 1 did not hold vcarded1.
                        If Visitorstarters.Item(3, 2).Value = "Y" Then
                            Visitorstarters.Item(3, 2).Value = "YR"
                            Visitorstarters.Refresh()


                            NEXTBUTTON.Enabled = False
                            Delay(speeed * 5)
                            ' The sentence set here is what the Substring test reads next, so a
                            ' send-off in any visitor row leads to the extra wait.
                            pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                            vreds = vreds + 1
                            vredsb.Text = Convert.ToString(vreds)
                            vredsb.Refresh()
                            vdefense = vdefense - 1
                            If vdefense < 0 Then
                                vdefense = 0
                            End If

                            ' This visitor scoring line comes before any home line in the same
                            ' call.
                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                            pbp.Refresh()

                            Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                            Matchsummary.Refresh()

                            ' The dash stops row 2 matching the bare vcarded1 in later two-team
                            ' calls too.
                            Visitorstarters.Item(1, 2).Value = "-" & Visitorstarters.Item(1, 2).Value
                            Visitorstarters.Item(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Else
                            Visitorstarters.Item(3, 2).Value = "Y"
                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                        End If
                        ' The repaint ends the visitor part for row 2, and control moves on to the
                        ' Substring test.
                        Visitorstarters.Refresh()
                    Else
                        ' Visitor row 3; reached only when rows 1 and 2 did not match.
                        If vcarded1 = Visitorstarters.Item(1, 3).Value Then
                            ' Row 3 must hold vcarded1 exactly, with no dash, for this row to be
                            ' booked.
                            If Visitorstarters.Item(3, 3).Value = "Y" Then
                                Visitorstarters.Item(3, 3).Value = "YR"
                                Visitorstarters.Refresh()

                                NEXTBUTTON.Enabled = False
                                Delay(speeed * 5)
                                ' A visitor send-off from row 3 leaves pbp starting with "Just
                                ' like" for the test below.
                                pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                                vreds = vreds + 1
                                vredsb.Text = Convert.ToString(vreds)
                                vredsb.Refresh()
                                vdefense = vdefense - 1
                                If vdefense < 0 Then
                                    vdefense = 0
                                End If

                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                                pbp.Refresh()

                                ' This Matchsummary entry comes before any home entry made in the
                                ' same call.
                                Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                Matchsummary.Refresh()

                                Visitorstarters.Item(1, 3).Value = "-" & Visitorstarters.Item(1, 3).Value
                                Visitorstarters.Item(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            Else
                                Visitorstarters.Item(3, 3).Value = "Y"
                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                            End If
                            ' The repaint is followed by the Substring test once the closing End
                            ' Ifs are passed.
                            Visitorstarters.Refresh()
                        Else
                            ' Visitor row 4, with the same steps.
                            If vcarded1 = Visitorstarters.Item(1, 4).Value Then
                                ' Visitor row 4 is reached only after three failed comparisons.
                                If Visitorstarters.Item(3, 4).Value = "Y" Then
                                    Visitorstarters.Item(3, 4).Value = "YR"
                                    Visitorstarters.Refresh()

                                    NEXTBUTTON.Enabled = False
                                    Delay(speeed * 5)
                                    ' Only the name varies in this sentence across the ten visitor
                                    ' rows of this branch.
                                    pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                                    vreds = vreds + 1
                                    vredsb.Text = Convert.ToString(vreds)
                                    vredsb.Refresh()
                                    vdefense = vdefense - 1
                                    If vdefense < 0 Then
                                        vdefense = 0
                                    End If

                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                                    pbp.Refresh()

                                    Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                    Matchsummary.Refresh()

                                    ' Dashing row 4 here affects later calls in every branch,
                                    ' since all of them read the same grid.
                                    Visitorstarters.Item(1, 4).Value = "-" & Visitorstarters.Item(1, 4).Value
                                    Visitorstarters.Item(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                Else
                                    Visitorstarters.Item(3, 4).Value = "Y"
                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                                End If
                                Visitorstarters.Refresh()
                            Else
                                ' Visitor row 5.
                                If vcarded1 = Visitorstarters.Item(1, 5).Value Then
                                    ' Visitor row 5 follows the same first-match rule as the rows
                                    ' above.
                                    If Visitorstarters.Item(3, 5).Value = "Y" Then
                                        Visitorstarters.Item(3, 5).Value = "YR"
                                        Visitorstarters.Refresh()

                                        NEXTBUTTON.Enabled = False
                                        Delay(speeed * 5)
                                        ' The sentence sets up the extra two-speeed wait before
                                        ' the home search.
                                        pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                                        vreds = vreds + 1
                                        vredsb.Text = Convert.ToString(vreds)
                                        vredsb.Refresh()
                                        vdefense = vdefense - 1
                                        If vdefense < 0 Then
                                            vdefense = 0
                                        End If

                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                                        pbp.Refresh()

                                        Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                        Matchsummary.Refresh()

                                        ' The dash keeps the sent-off visitor in row 5 from being
                                        ' matched again by name.
                                        Visitorstarters.Item(1, 5).Value = "-" & Visitorstarters.Item(1, 5).Value
                                        Visitorstarters.Item(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                    Else
                                        Visitorstarters.Item(3, 5).Value = "Y"
                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                                    End If
                                    Visitorstarters.Refresh()
                                Else
                                    ' Visitor row 6.
                                    If vcarded1 = Visitorstarters.Item(1, 6).Value Then
                                        ' Visitor row 6 is tried only when rows 1 to 5 failed.
                                        If Visitorstarters.Item(3, 6).Value = "Y" Then
                                            Visitorstarters.Item(3, 6).Value = "YR"
                                            Visitorstarters.Refresh()

                                            NEXTBUTTON.Enabled = False
                                            Delay(speeed * 5)
                                            ' A send-off here also triggers the extra wait,
                                            ' through the "Just like" opening.
                                            pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                                            vreds = vreds + 1
                                            vredsb.Text = Convert.ToString(vreds)
                                            vredsb.Refresh()
                                            vdefense = vdefense - 1
                                            If vdefense < 0 Then
                                                vdefense = 0
                                            End If
                                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                                            pbp.Refresh()

                                            Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                            Matchsummary.Refresh()

                                            ' After this, row 6's name cell begins with "-".
                                            Visitorstarters.Item(1, 6).Value = "-" & Visitorstarters.Item(1, 6).Value
                                            Visitorstarters.Item(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                        Else
                                            Visitorstarters.Item(3, 6).Value = "Y"
                                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                                        End If
                                        Visitorstarters.Refresh()
                                    Else
                                        ' Visitor row 7.
                                        If vcarded1 = Visitorstarters.Item(1, 7).Value Then
                                            ' Visitor row 7 is tried only when rows 1 to 6 failed.
                                            If Visitorstarters.Item(3, 7).Value = "Y" Then
                                                Visitorstarters.Item(3, 7).Value = "YR"
                                                Visitorstarters.Refresh()

                                                NEXTBUTTON.Enabled = False
                                                Delay(speeed * 5)
                                                ' The sentence is the same for every visitor row,
                                                ' apart from the name.
                                                pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                                                vreds = vreds + 1
                                                vredsb.Text = Convert.ToString(vreds)
                                                vredsb.Refresh()
                                                vdefense = vdefense - 1
                                                If vdefense < 0 Then
                                                    vdefense = 0
                                                End If

                                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                                                pbp.Refresh()

                                                Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                                Matchsummary.Refresh()

                                                ' The dash blocks the bare name from matching row 7
                                                ' later.
                                                Visitorstarters.Item(1, 7).Value = "-" & Visitorstarters.Item(1, 7).Value
                                                Visitorstarters.Item(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                            Else
                                                Visitorstarters.Item(3, 7).Value = "Y"
                                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                                            End If
                                            Visitorstarters.Refresh()
                                        Else
                                            ' Visitor row 8.
                                            If vcarded1 = Visitorstarters.Item(1, 8).Value Then
                                                ' Visitor row 8 is tried only when rows 1 to 7
                                                ' failed.
                                                If Visitorstarters.Item(3, 8).Value = "Y" Then
                                                    Visitorstarters.Item(3, 8).Value = "YR"
                                                    Visitorstarters.Refresh()

                                                    NEXTBUTTON.Enabled = False
                                                    Delay(speeed * 5)
                                                    ' pbp now begins with "Just like", so the home
                                                    ' search below waits first.
                                                    pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                                                    vreds = vreds + 1
                                                    vredsb.Text = Convert.ToString(vreds)
                                                    vredsb.Refresh()
                                                    vdefense = vdefense - 1
                                                    If vdefense < 0 Then
                                                        vdefense = 0
                                                    End If

                                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                                                    pbp.Refresh()

                                                    Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                                    Matchsummary.Refresh()

                                                    ' Row 8's name is struck out only after both summary
                                                    ' lines are written.
                                                    Visitorstarters.Item(1, 8).Value = "-" & Visitorstarters.Item(1, 8).Value
                                                    Visitorstarters.Item(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                                Else
                                                    Visitorstarters.Item(3, 8).Value = "Y"
                                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                                                End If
                                                Visitorstarters.Refresh()
                                            Else
                                                ' Visitor row 9.
                                                If vcarded1 = Visitorstarters.Item(1, 9).Value Then
                                                    ' Visitor row 9 is tried only when rows 1 to 8
                                                    ' failed.
                                                    If Visitorstarters.Item(3, 9).Value = "Y" Then
                                                        Visitorstarters.Item(3, 9).Value = "YR"
                                                        Visitorstarters.Refresh()

                                                        NEXTBUTTON.Enabled = False
                                                        Delay(speeed * 5)
                                                        ' Setting this sentence leads to the Delay(2 *
                                                        ' speeed) wait before the home search.
                                                        pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                                                        vreds = vreds + 1
                                                        vredsb.Text = Convert.ToString(vreds)
                                                        vredsb.Refresh()
                                                        vdefense = vdefense - 1
                                                        If vdefense < 0 Then
                                                            vdefense = 0
                                                        End If

                                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                                                        pbp.Refresh()

                                                        Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                                        Matchsummary.Refresh()

                                                        ' The dash makes row 9 unreachable by the bare name
                                                        ' from now on.
                                                        Visitorstarters.Item(1, 9).Value = "-" & Visitorstarters.Item(1, 9).Value
                                                        Visitorstarters.Item(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                                    Else
                                                        Visitorstarters.Item(3, 9).Value = "Y"
                                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                                                    End If
                                                    Visitorstarters.Refresh()
                                                Else
                                                    ' Last visitor row in this branch. When nothing
                                                    ' matches, control goes straight on to the home
                                                    ' booking below.
                                                    If vcarded1 = Visitorstarters.Item(1, 10).Value Then
                                                        ' Only an exact "Y" in row 10 leads to the visitor
                                                        ' send-off.
                                                        If Visitorstarters.Item(3, 10).Value = "Y" Then
                                                            Visitorstarters.Item(3, 10).Value = "YR"
                                                            Visitorstarters.Refresh()

                                                            NEXTBUTTON.Enabled = False
                                                            Delay(speeed * 5)
                                                            ' The last visitor row sets the same sentence as the
                                                            ' others, so the extra wait below applies.
                                                            pbp.Text = "Just like that, " + vcarded1 + " is sent off! Goodness..."
                                                            vreds = vreds + 1
                                                            vredsb.Text = Convert.ToString(vreds)
                                                            vredsb.Refresh()
                                                            vdefense = vdefense - 1
                                                            If vdefense < 0 Then
                                                                vdefense = 0
                                                            End If

                                                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YRC)" + vbTab + vcarded1)
                                                            pbp.Refresh()

                                                            Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                                            Matchsummary.Refresh()

                                                            ' Dashing row 10 ends the visitor send-off steps for
                                                            ' this call.
                                                            Visitorstarters.Item(1, 10).Value = "-" & Visitorstarters.Item(1, 10).Value
                                                            Visitorstarters.Item(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                                        Else
                                                            Visitorstarters.Item(3, 10).Value = "Y"
                                                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + vraw(3) + ") " + vbTab + "(YC)" + vbTab + vcarded1)

                                                        End If
                                                        ' After this repaint the visitor search is over, and
                                                        ' control goes to the Substring test.
                                                        Visitorstarters.Refresh()

                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' pbp.Text at this point holds the visitor send-off sentence if one was just
                ' shown, or else whatever text pbp held when the method was called.
                Dim X As String = (pbp.Text)
                ' Substring(0, 9) needs pbp.Text to be at least nine characters long, or it throws
                ' ArgumentOutOfRangeException. Nine characters is exactly "Just like", the opening
                ' of the visitor send-off sentence. When it matches, a further pause of twice
                ' speeed is added before the home booking, e.g. speeed 300 gives Delay(600), so
                ' two send-offs are not shown back to back.
                If X.Substring(0, 9) = "Just like" Then
                    ' NEXTBUTTON may already be off after a visitor send-off. Setting it False
                    ' again changes nothing, and the final statement of the method enables it.
                    NEXTBUTTON.Enabled = False
                    ' This wait is shorter than the Delay(speeed * 5) before each send-off
                    ' sentence: for speeed 300 they are 600 and 1500.
                    Delay(2 * speeed)
                End If

                ' The home booking in the two-team case, searched the same way as in the home-only
                ' branch.
                If hcarded1 = homestarters.Item(1, 1).Value Then
                    ' The home search starts only after the visitor search and any extra wait are
                    ' done, so a home send-off is never shown before a visitor send-off from the
                    ' same call.
                    If homestarters.Item(3, 1).Value = "Y" Then
                        homestarters.Item(3, 1).Value = "YR"
                        homestarters.Refresh()

                        ' A home send-off disables NEXTBUTTON even when the visitor part already
                        ' did.
                        NEXTBUTTON.Enabled = False
                        Delay(speeed * 5)
                        ' This is worded differently from the home-only send-off and lacks the
                        ' "Just like" opening. When both players go in one call, the two
                        ' Matchsummary lines therefore read differently.
                        pbp.Text = hcarded1 + " is sent off!  Wow!"
                        ' hreds and vreds are counted separately, so one call can raise both.
                        hreds = hreds + 1
                        ' The label shows the new hreds total, e.g. 1 becomes 2, and the label
                        ' reads "2".
                        hredsb.Text = Convert.ToString(hreds)
                        hredsb.Refresh()
                        hdefense = hdefense - 1
                        If hdefense < 0 Then
                            hdefense = 0
                        End If

                        ' In scoringsummary this home line follows any visitor line written
                        ' earlier in the call.
                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                        pbp.Refresh()

                        ' When both players were sent off in the same call, this line follows the
                        ' visitor's sentence.
                        Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                        ' The repaint draws both Matchsummary lines when both players were sent
                        ' off.
                        Matchsummary.Refresh()

                        ' Same dash prefix as elsewhere, so this home row stops matching the bare
                        ' name.
                        homestarters.Item(1, 1).Value = "-" & homestarters.Item(1, 1).Value
                        ' Home row 1's name is struck out last, after every counter and log has
                        ' changed.
                        homestarters.Item(1, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                    Else
                        ' First home yellow in the two-team case: no pause and no change to pbp.
                        homestarters.Item(3, 1).Value = "Y"
                        ' The first home yellow line uses hraw(3) and hcarded1, exactly as in the
                        ' home-only branch.
                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                    End If
                    ' The home grid is repainted on both outcomes for row 1.
                    homestarters.Refresh()
                Else
                    ' Home row 2 in the two-team case.
                    If hcarded1 = homestarters.Item(1, 2).Value Then
                        ' Home row 2 is read only when row 1 did not hold hcarded1.
                        If homestarters.Item(3, 2).Value = "Y" Then
                            homestarters.Item(3, 2).Value = "YR"
                            homestarters.Refresh()

                            NEXTBUTTON.Enabled = False
                            Delay(speeed * 5)
                            ' Because this sentence lacks the "Just like" opening, a later
                            ' two-team call whose visitor part books no send-off adds no extra
                            ' wait on its account.
                            pbp.Text = hcarded1 + " is sent off!  Wow!"
                            hreds = hreds + 1
                            hredsb.Text = Convert.ToString(hreds)
                            hredsb.Refresh()
                            hdefense = hdefense - 1
                            If hdefense < 0 Then
                                hdefense = 0
                            End If

                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                            pbp.Refresh()

                            ' This entry carries the "Wow" sentence rather than the "Just like
                            ' that" one.
                            Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                            Matchsummary.Refresh()

                            ' The dash stops home row 2 matching the bare hcarded1 in later calls.
                            homestarters.Item(1, 2).Value = "-" & homestarters.Item(1, 2).Value
                            homestarters.Item(1, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                        Else
                            homestarters.Item(3, 2).Value = "Y"
                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                        End If
                        homestarters.Refresh()
                    Else
                        ' Home row 3.
                        If hcarded1 = homestarters.Item(1, 3).Value Then
                            ' Home row 3 is tried only when rows 1 and 2 failed.
                            If homestarters.Item(3, 3).Value = "Y" Then
                                homestarters.Item(3, 3).Value = "YR"
                                homestarters.Refresh()

                                NEXTBUTTON.Enabled = False
                                Delay(speeed * 5)
                                ' The two spaces before "Wow!" are kept in pbp and in the
                                ' Matchsummary line.
                                pbp.Text = hcarded1 + " is sent off!  Wow!"
                                hreds = hreds + 1
                                hredsb.Text = Convert.ToString(hreds)
                                hredsb.Refresh()
                                hdefense = hdefense - 1
                                If hdefense < 0 Then
                                    hdefense = 0
                                End If

                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                pbp.Refresh()

                                Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                Matchsummary.Refresh()

                                ' After this, row 3's stored name begins with "-".
                                homestarters.Item(1, 3).Value = "-" & homestarters.Item(1, 3).Value
                                homestarters.Item(1, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                            Else
                                homestarters.Item(3, 3).Value = "Y"
                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                            End If
                            homestarters.Refresh()
                        Else
                            ' Home row 4.
                            If hcarded1 = homestarters.Item(1, 4).Value Then
                                ' Home row 4 follows the same first-match rule.
                                If homestarters.Item(3, 4).Value = "Y" Then
                                    homestarters.Item(3, 4).Value = "YR"
                                    homestarters.Refresh()

                                    NEXTBUTTON.Enabled = False
                                    Delay(speeed * 5)
                                    ' pbp keeps this sentence after the call, replacing any
                                    ' visitor sentence shown earlier in it.
                                    pbp.Text = hcarded1 + " is sent off!  Wow!"
                                    hreds = hreds + 1
                                    hredsb.Text = Convert.ToString(hreds)
                                    hredsb.Refresh()
                                    hdefense = hdefense - 1
                                    If hdefense < 0 Then
                                        hdefense = 0
                                    End If

                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                    pbp.Refresh()

                                    Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                    Matchsummary.Refresh()

                                    ' The dash blocks later matches of the bare name against row
                                    ' 4.
                                    homestarters.Item(1, 4).Value = "-" & homestarters.Item(1, 4).Value
                                    homestarters.Item(1, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                Else
                                    homestarters.Item(3, 4).Value = "Y"
                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                                End If
                                homestarters.Refresh()
                            Else
                                ' Home row 5.
                                If hcarded1 = homestarters.Item(1, 5).Value Then
                                    ' Home row 5 is tried only when rows 1 to 4 failed.
                                    If homestarters.Item(3, 5).Value = "Y" Then
                                        homestarters.Item(3, 5).Value = "YR"
                                        homestarters.Refresh()

                                        NEXTBUTTON.Enabled = False
                                        Delay(speeed * 5)
                                        ' The home sentence here is set only after the
                                        ' Delay(speeed * 5) call.
                                        pbp.Text = hcarded1 + " is sent off!  Wow!"
                                        hreds = hreds + 1
                                        hredsb.Text = Convert.ToString(hreds)
                                        hredsb.Refresh()
                                        hdefense = hdefense - 1
                                        If hdefense < 0 Then
                                            hdefense = 0
                                        End If

                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                        pbp.Refresh()

                                        Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                        Matchsummary.Refresh()

                                        ' Row 5's name is dashed only after both summaries are
                                        ' written.
                                        homestarters.Item(1, 5).Value = "-" & homestarters.Item(1, 5).Value
                                        homestarters.Item(1, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                    Else
                                        homestarters.Item(3, 5).Value = "Y"
                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                                    End If
                                    homestarters.Refresh()
                                Else
                                    ' Home row 6.
                                    If hcarded1 = homestarters.Item(1, 6).Value Then
                                        ' Home row 6 is tried only when rows 1 to 5 failed.
                                        If homestarters.Item(3, 6).Value = "Y" Then
                                            homestarters.Item(3, 6).Value = "YR"
                                            homestarters.Refresh()

                                            NEXTBUTTON.Enabled = False
                                            Delay(speeed * 5)
                                            ' Only hcarded1 varies in this sentence across the
                                            ' home rows of this branch.
                                            pbp.Text = hcarded1 + " is sent off!  Wow!"
                                            hreds = hreds + 1
                                            hredsb.Text = Convert.ToString(hreds)
                                            hredsb.Refresh()
                                            hdefense = hdefense - 1
                                            If hdefense < 0 Then
                                                hdefense = 0
                                            End If
                                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                            pbp.Refresh()

                                            Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                            Matchsummary.Refresh()

                                            ' The dash keeps the sent-off player in row 6 from
                                            ' being matched again.
                                            homestarters.Item(1, 6).Value = "-" & homestarters.Item(1, 6).Value
                                            homestarters.Item(1, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                        Else
                                            homestarters.Item(3, 6).Value = "Y"
                                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                                        End If
                                        homestarters.Refresh()
                                    Else
                                        ' Home row 7.
                                        If hcarded1 = homestarters.Item(1, 7).Value Then
                                            ' Home row 7 is tried only when rows 1 to 6 failed.
                                            If homestarters.Item(3, 7).Value = "Y" Then
                                                homestarters.Item(3, 7).Value = "YR"
                                                homestarters.Refresh()

                                                NEXTBUTTON.Enabled = False
                                                Delay(speeed * 5)
                                                ' This sentence replaces whatever pbp held,
                                                ' including a visitor send-off sentence from earlier
                                                ' in the call.
                                                pbp.Text = hcarded1 + " is sent off!  Wow!"
                                                hreds = hreds + 1
                                                hredsb.Text = Convert.ToString(hreds)
                                                hredsb.Refresh()
                                                hdefense = hdefense - 1
                                                If hdefense < 0 Then
                                                    hdefense = 0
                                                End If

                                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                                pbp.Refresh()

                                                Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                                Matchsummary.Refresh()

                                                ' After this line, row 7's name begins with "-".
                                                homestarters.Item(1, 7).Value = "-" & homestarters.Item(1, 7).Value
                                                homestarters.Item(1, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                            Else
                                                homestarters.Item(3, 7).Value = "Y"
                                                scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                                            End If
                                            homestarters.Refresh()
                                        Else
                                            ' Home row 8.
                                            If hcarded1 = homestarters.Item(1, 8).Value Then
                                                ' Home row 8 is tried only when rows 1 to 7 failed.
                                                If homestarters.Item(3, 8).Value = "Y" Then
                                                    homestarters.Item(3, 8).Value = "YR"
                                                    homestarters.Refresh()

                                                    NEXTBUTTON.Enabled = False
                                                    Delay(speeed * 5)
                                                    ' The two-team home wording is used for every home
                                                    ' row of this branch.
                                                    pbp.Text = hcarded1 + " is sent off!  Wow!"
                                                    hreds = hreds + 1
                                                    hredsb.Text = Convert.ToString(hreds)
                                                    hredsb.Refresh()
                                                    hdefense = hdefense - 1
                                                    If hdefense < 0 Then
                                                        hdefense = 0
                                                    End If

                                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                                    pbp.Refresh()

                                                    Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                                    Matchsummary.Refresh()

                                                    ' The dash blocks the bare name from matching row 8
                                                    ' later.
                                                    homestarters.Item(1, 8).Value = "-" & homestarters.Item(1, 8).Value
                                                    homestarters.Item(1, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                                Else
                                                    homestarters.Item(3, 8).Value = "Y"
                                                    scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                                                End If
                                                homestarters.Refresh()
                                            Else
                                                ' Home row 9.
                                                If hcarded1 = homestarters.Item(1, 9).Value Then
                                                    ' Home row 9 is tried only when rows 1 to 8 failed.
                                                    If homestarters.Item(3, 9).Value = "Y" Then
                                                        homestarters.Item(3, 9).Value = "YR"
                                                        homestarters.Refresh()

                                                        NEXTBUTTON.Enabled = False
                                                        Delay(speeed * 5)
                                                        ' pbp ends the call with this sentence if the home
                                                        ' player in row 9 is sent off.
                                                        pbp.Text = hcarded1 + " is sent off!  Wow!"
                                                        hreds = hreds + 1
                                                        hredsb.Text = Convert.ToString(hreds)
                                                        hredsb.Refresh()
                                                        hdefense = hdefense - 1
                                                        If hdefense < 0 Then
                                                            hdefense = 0
                                                        End If

                                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                                        pbp.Refresh()

                                                        Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                                        Matchsummary.Refresh()

                                                        ' Row 9's name is struck out after both summary
                                                        ' lines are in place.
                                                        homestarters.Item(1, 9).Value = "-" & homestarters.Item(1, 9).Value
                                                        homestarters.Item(1, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                                    Else
                                                        homestarters.Item(3, 9).Value = "Y"
                                                        scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                                                    End If
                                                    homestarters.Refresh()
                                                Else
                                                    ' Last home row searched. No match here leaves the
                                                    ' home side unchanged.
                                                    If hcarded1 = homestarters.Item(1, 10).Value Then
                                                        ' Only an exact "Y" in home row 10 leads to the
                                                        ' send-off.
                                                        If homestarters.Item(3, 10).Value = "Y" Then
                                                            homestarters.Item(3, 10).Value = "YR"
                                                            homestarters.Refresh()

                                                            NEXTBUTTON.Enabled = False
                                                            Delay(speeed * 5)
                                                            ' This is the last place in the two-team branch
                                                            ' where pbp can be changed.
                                                            pbp.Text = hcarded1 + " is sent off!  Wow!"
                                                            hreds = hreds + 1
                                                            hredsb.Text = Convert.ToString(hreds)
                                                            hredsb.Refresh()
                                                            hdefense = hdefense - 1
                                                            If hdefense < 0 Then
                                                                hdefense = 0
                                                            End If


                                                            ' The scoring line for home row 10 keeps the same
                                                            ' tab layout as every other line.
                                                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YRC)" + vbTab + hcarded1)
                                                            pbp.Refresh()

                                                            Matchsummary.AppendText(Environment.NewLine + time.Text + vbTab & " " & pbp.Text)
                                                            Matchsummary.Refresh()

                                                            ' The dash makes row 10 unreachable by the bare name
                                                            ' in later calls.
                                                            homestarters.Item(1, 10).Value = "-" & homestarters.Item(1, 10).Value
                                                            homestarters.Item(1, 10).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
                                                        Else
                                                            ' A first yellow in home row 10 changes only the
                                                            ' state cell and scoringsummary.
                                                            homestarters.Item(3, 10).Value = "Y"
                                                            scoringsummary.AppendText(Environment.NewLine + time.Text + vbTab + "     " + vbTab + " (" + hraw(3) + ") " + vbTab + "(YC)" + vbTab + hcarded1)

                                                        End If
                                                        ' This is the last home step of the two-team branch;
                                                        ' the method then reaches the shared final enable of
                                                        ' NEXTBUTTON and the scoringsummary repaint.
                                                        homestarters.Refresh()
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        End If

        ' Every path reaches this line, including yellow-only and no-match calls. NEXTBUTTON
        ' therefore ends enabled even if it was disabled before the call.
        NEXTBUTTON.Enabled = True
        ' The yellow-only paths append to scoringsummary without repainting it, so this single
        ' repaint covers them.
        scoringsummary.Refresh()
    End Sub


End Class
