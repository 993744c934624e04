' Runs two parts of the match play-by-play: shot commentary and player substitutions. The two shot
' handlers each roll 1 to 10 to pick a line worded for the current zone. Each shows the line in
' pbp, logs it with the clock to Matchsummary, sets FACrollaction and shotaction, waits, then
' calls NEXTBUTTON_Click directly. enablesubs runs for the side in possession, and for both sides
' after a line starting "GOAL". It either shows a team's sub button with starter row 10 and bench
' row 0 preselected, or flags an automatic sub when that team's Intro control is at index 1. The
' sub click handlers then swap the selected starter and bench rows. The remaining-substitutions
' count lives only in label text, and a "-" prefix on a bench number marks a player who can no
' longer come on.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The button hides itself and NEXTBUTTON is disabled at once, so neither can be clicked again
    ''' while the line is shown and the Delay runs. Dice.Next(1, 11) excludes its upper bound, so
    ''' shootaction is 1 to 10 and every Case below is reachable. For example, a roll of 5 in zone 6
    ''' gives "&lt;assistor1&gt; BLISTERS a shot from distance!".
    ''' </summary>
    Private Sub shooth_Click(sender As Object, e As EventArgs) Handles shooth.Click
        shooth.Visible = False
        NEXTBUTTON.Enabled = False
        Dim shootaction As Integer
        shootaction = Dice.Next(1, 11)
        ' Zone 6 uses long-range wording, zone 7 a milder set, and every other zone the emphatic
        ' set.
        If zone = 6 Then


            Select Case shootaction
                Case 1 : pbp.Text = assistor1 & " winds up and FIRES a long shot!"
                Case 2 : pbp.Text = assistor1 & " takes the long shot!"
                Case 3 : pbp.Text = assistor1 & " FIRES from distance!"
                Case 4 : pbp.Text = assistor1 & " takes the shot from long range!"
                Case 5 : pbp.Text = assistor1 & " BLISTERS a shot from distance!"
                Case 6 : pbp.Text = assistor1 & " shoots from long range!"
                Case 7 : pbp.Text = assistor1 & " will take the long shot!"
                Case 8 : pbp.Text = assistor1 & " takes the long shot!"
                Case 9 : pbp.Text = assistor1 & " shoots from long range!"
                Case 10 : pbp.Text = assistor1 & " shoots from far out!"
            End Select
        ElseIf zone = 7 Then

            Select Case shootaction
                Case 1 : pbp.Text = assistor1 & " winds up and FIRES!"
                Case 2 : pbp.Text = assistor1 & " takes the shot!"
                Case 3 : pbp.Text = assistor1 & " FIRES a shot!"
                Case 4 : pbp.Text = assistor1 & " shoots!"
                Case 5 : pbp.Text = assistor1 & " BLISTERS a shot!"
                Case 6 : pbp.Text = assistor1 & " turns and shoots!"
                Case 7 : pbp.Text = assistor1 & " takes the shot!"
                Case 8 : pbp.Text = assistor1 & " looks and shoots!"
                Case 9 : pbp.Text = assistor1 & " turns and fires!"
                Case 10 : pbp.Text = assistor1 & " shoots!"
            End Select
        Else

            Select Case shootaction
                Case 1 : pbp.Text = assistor1 & " winds up and FIRES!"
                Case 2 : pbp.Text = assistor1 & " SHOOTS!"
                Case 3 : pbp.Text = assistor1 & " FIRES the shot!"
                Case 4 : pbp.Text = assistor1 & " FIRES!"
                Case 5 : pbp.Text = assistor1 & " turns and FIRES!"
                Case 6 : pbp.Text = assistor1 & " turns and SHOOTS!"
                Case 7 : pbp.Text = assistor1 & " SHOOTS in stride!"
                Case 8 : pbp.Text = assistor1 & " looks and SHOOTS!"
                Case 9 : pbp.Text = assistor1 & " rips a SHOT!"
                Case 10 : pbp.Text = assistor1 & " shoots!"
            End Select

        End If
        ' Repaints the label now, because the Delay below holds the handler and the line would
        ' otherwise not show until later.
        pbp.Refresh()
        ' Both flags are set before the direct NEXTBUTTON_Click call at the end, so that call sees
        ' FACrollaction False and shotaction True.
        FACrollaction = False
        shotaction = True

        ' Each log entry starts with a newline, then the clock text, a tab, a space and the
        ' commentary. The summary therefore grows one line per shot.
        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
        Matchsummary.Refresh()
        ' Pauses for twice speeed, so a larger speeed keeps the shot line on screen longer.
        Delay(speeed * 2)
        ' A direct method call does not check Enabled, so the match advances even though
        ' NEXTBUTTON was disabled above. Sender and e are passed as Nothing.
        NEXTBUTTON_Click(Nothing, Nothing)

    End Sub


    ''' <summary>
    ''' Same flow as shooth_Click but hides shootv. Both handlers name the shooter from assistor1,
    ''' so the commentary is identical whichever button is pressed.
    ''' </summary>
    Private Sub shootv_Click(sender As Object, e As EventArgs) Handles shootv.Click
        shootv.Visible = False
        NEXTBUTTON.Enabled = False
        Dim shootaction As Integer
        shootaction = Dice.Next(1, 11)
        If zone = 6 Then


            Select Case shootaction
                Case 1 : pbp.Text = assistor1 & " winds up and FIRES a long shot!"
                Case 2 : pbp.Text = assistor1 & " takes the long shot!"
                Case 3 : pbp.Text = assistor1 & " FIRES from distance!"
                Case 4 : pbp.Text = assistor1 & " takes the shot from long range!"
                Case 5 : pbp.Text = assistor1 & " BLISTERS a shot from distance!"
                Case 6 : pbp.Text = assistor1 & " shoots from long range!"
                Case 7 : pbp.Text = assistor1 & " will take the long shot!"
                Case 8 : pbp.Text = assistor1 & " takes the long shot!"
                Case 9 : pbp.Text = assistor1 & " shoots from long range!"
                Case 10 : pbp.Text = assistor1 & " shoots from far out!"
            End Select
        ElseIf zone = 7 Then

            Select Case shootaction
                Case 1 : pbp.Text = assistor1 & " winds up and FIRES!"
                Case 2 : pbp.Text = assistor1 & " takes the shot!"
                Case 3 : pbp.Text = assistor1 & " FIRES a shot!"
                Case 4 : pbp.Text = assistor1 & " shoots!"
                Case 5 : pbp.Text = assistor1 & " BLISTERS a shot!"
                Case 6 : pbp.Text = assistor1 & " turns and shoots!"
                Case 7 : pbp.Text = assistor1 & " takes the shot!"
                Case 8 : pbp.Text = assistor1 & " looks and shoots!"
                Case 9 : pbp.Text = assistor1 & " turns and fires!"
                Case 10 : pbp.Text = assistor1 & " shoots!"
            End Select
        Else

            Select Case shootaction
                Case 1 : pbp.Text = assistor1 & " winds up and FIRES!"
                Case 2 : pbp.Text = assistor1 & " SHOOTS!"
                Case 3 : pbp.Text = assistor1 & " FIRES the shot!"
                Case 4 : pbp.Text = assistor1 & " FIRES!"
                Case 5 : pbp.Text = assistor1 & " turns and FIRES!"
                Case 6 : pbp.Text = assistor1 & " turns and SHOOTS!"
                Case 7 : pbp.Text = assistor1 & " SHOOTS in stride!"
                Case 8 : pbp.Text = assistor1 & " looks and SHOOTS!"
                Case 9 : pbp.Text = assistor1 & " rips a SHOT!"
                Case 10 : pbp.Text = assistor1 & " shoots!"
            End Select

        End If
        pbp.Refresh()

        FACrollaction = False
        shotaction = True

        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
        Matchsummary.Refresh()
        Delay(speeed * 2)
        NEXTBUTTON_Click(Nothing, Nothing)
    End Sub




    ''' <summary>
    ''' Prepares the sub controls for the team in possession, and for both teams after a goal line.
    ''' The CurrentCell values set here are what the sub click handlers later read through
    ''' CurrentRow.
    ''' </summary>
    Public Sub enablesubs()
        If vpossession = True Then
            vsubbutton.Visible = True
            ' The count is kept only in label text, so only the exact text "Substitutions
            ' remaining: 0" hides the button. "Unlimited Substitutions" never matches, so an
            ' unlimited team keeps its button.
            If vsubstitutes.Text = "Substitutions remaining: 0" Then
                vsubbutton.Visible = False
                Visitorbench.ClearSelection()
                Visitorstarters.ClearSelection()
            Else
                Visitorbench.ClearSelection()
                Visitorstarters.ClearSelection()
                ' When the Intro control for this team is at index 1, the manual button stays
                ' hidden and vautosubtime is raised instead of preselecting rows.
                If Intro.vcontrol.SelectedIndex = 1 Then
                    vsubbutton.Visible = False
                    vautosubtime = True
                Else
                    ' Item takes (column, row), so this picks starter row 10 and bench row 0 as
                    ' the default pair. The grid needs at least 11 starter rows and one bench row
                    ' for this to work.
                    Visitorstarters.CurrentCell = Visitorstarters.Item(1, 10)
                    Visitorbench.CurrentCell = Visitorbench.Item(1, 0)
                    Visitorstarters.Rows(10).Selected = True
                    Visitorbench.Rows(0).Selected = True
                End If
            End If
        Else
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
                    homestarters.CurrentCell = homestarters.Item(1, 10)
                    homebench.CurrentCell = homebench.Item(1, 0)
                    homestarters.Rows(10).Selected = True
                    homebench.Rows(0).Selected = True

                End If
            End If
        End If
        ' A goal line opens substitutions to both teams, whoever had possession. It needs pbp.Text
        ' to hold at least four characters for Substring(0, 4).
        If pbp.Text.Substring(0, 4) = "GOAL" Then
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
                    ' This branch sets Visible itself, because the possession branch above may
                    ' only have handled the other team.
                    hsubbutton.Visible = True
                    homestarters.CurrentCell = homestarters.Item(1, 10)
                    homebench.CurrentCell = homebench.Item(1, 0)
                    homestarters.Rows(10).Selected = True
                    homebench.Rows(0).Selected = True

                End If
            End If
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
                    vsubbutton.Visible = True
                    Visitorstarters.CurrentCell = Visitorstarters.Item(1, 10)
                    Visitorbench.CurrentCell = Visitorbench.Item(1, 0)
                    Visitorstarters.Rows(10).Selected = True
                    Visitorbench.Rows(0).Selected = True
                End If
            End If
        End If
        ' Repaints all four grids so the new selections show before play continues.
        homebench.Refresh()
        homestarters.Refresh()
        Visitorbench.Refresh()
        Visitorstarters.Refresh()

    End Sub
    ''' <summary>
    ''' Swaps the selected home starter with the selected home bench player and charges one
    ''' substitution. Five columns are exchanged: column 0 name, 1 number, 2 position, and columns 3
    ''' and 4 as stored.
    ''' </summary>
    Private Sub hsubbutton_Click(sender As Object, e As EventArgs) Handles hsubbutton.Click
        Dim position As String
        Dim number As String
        Dim name As String
        Dim position2 As String
        Dim number2 As String
        Dim name2 As String
        Dim position1 As String
        Dim number1 As String
        Dim position0 As String
        Dim number0 As String
        Dim index1 As Integer
        Dim index2 As Integer
        ' CurrentRow comes from enablesubs' preselection or from the user's click in each grid.
        index1 = homestarters.CurrentRow.Index
        index2 = homebench.CurrentRow.Index
        Dim POOL As String

        POOL = homebench.Item(1, index2).Value
        Dim POOL0 As String
        POOL0 = Mid(POOL, 1, 1)

        Dim position4 As String
        position4 = homestarters.Item(3, index1).Value

        ' A blank first character in the bench number, or a "-" prefix written further down,
        ' rejects the swap before the horn or the counter change.
        If POOL0 = " " Or POOL0 = "" Or POOL0 = "-" Then Exit Sub
        ' A starter whose column-3 value is "R" or "YR" cannot be replaced.
        If position4 = "R" Or position4 = "YR" Then Exit Sub
        ' Starter row 0 may only swap with bench row 5, and bench row 5 only with starter row 0.
        ' Starter 0 with bench 3 exits, starter 4 with bench 5 exits, and starter 0 with bench 5
        ' passes.
        If index1 = 0 And Not index2 = 5 Then Exit Sub
        If Not index1 = 0 And index2 = 5 Then Exit Sub


        ' The horn sounds only after every check has passed, so a rejected pick makes no sound.
        soundhorn()

        ' Counts down by matching the exact label text, for example "Substitutions remaining: 3"
        ' becomes "Substitutions remaining: 2". Any other text, such as "Unlimited Substitutions",
        ' falls through the empty Else unchanged.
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
        hsubbutton.Visible = False
        ' The starter's five values are saved before the starter row is overwritten.
        name2 = homestarters.Item(0, index1).Value
        number2 = homestarters.Item(1, index1).Value
        position2 = homestarters.Item(2, index1).Value
        position1 = homestarters.Item(3, index1).Value
        number1 = homestarters.Item(4, index1).Value


        number = homebench.Item(1, index2).Value
        position = homebench.Item(2, index2).Value
        name = homebench.Item(0, index2).Value
        position0 = homebench.Item(3, index2).Value
        number0 = homebench.Item(4, index2).Value

        homestarters.Item(1, index1).Value = number
        homestarters.Item(2, index1).Value = position
        homestarters.Item(0, index1).Value = name
        homestarters.Item(3, index1).Value = position0
        homestarters.Item(4, index1).Value = number0

        ' A leading "-" on the outgoing starter's number is removed before it goes to the bench,
        ' and the starter's number cell gets a bold 6.75 font. number2 must not be empty here.
        If number2.Substring(0, 1) = "-" Then
            number2 = number2.Remove(0, 1)
            homebench.Item(1, index2).Value = number2
            homestarters.Item(1, index1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold)
        Else
            homebench.Item(1, index2).Value = number2

        End If

        homebench.Item(0, index2).Value = name2
        homebench.Item(2, index2).Value = position2
        homebench.Item(3, index2).Value = position1
        homebench.Item(4, index2).Value = number1
        ' The Then branch is empty: with unlimited subs the bench number stays unmarked, so the
        ' player may come back on. Otherwise "7" is stored as "-7" in strikeout, and the
        ' first-character check above then blocks that row.
        If hsubstitutes.Text = "Unlimited Substitutions" Then
        Else
            homebench.Item(1, index2).Value = "-" & number2
            homebench.Item(1, index2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

        End If


        ' The extra pause applies only when this team's Intro control is at index 1.
        If Intro.hcontrol.SelectedIndex = 1 Then
            Delay(speeed * 2)
        End If

        ' The message names the first element of hraw, then the incoming number and the outgoing
        ' number2, already stripped of any "-".
        pbp.Text = "Substitution coming for " & hraw(0) & "... " & number & " is coming on for " & number2 & "..."
        ' The " **SUB " marker separates substitution lines from play lines in the summary.
        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " **SUB " & pbp.Text)
        Matchsummary.Refresh()

        pbp.Refresh()

        ' Clearing both selections leaves no stale pair for the next enablesubs call or click.
        homebench.ClearSelection()
        homestarters.ClearSelection()
        homebench.Refresh()
        homestarters.Refresh()

    End Sub

    ''' <summary>
    ''' Mirrors hsubbutton_Click for the visitors. Here name0 holds the bench name, while name and
    ''' number hold bench columns 3 and 4.
    ''' </summary>
    Private Sub vsubbutton_Click(sender As Object, e As EventArgs) Handles vsubbutton.Click
        Dim index1 As Integer
        Dim index2 As Integer
        index1 = Visitorstarters.CurrentRow.Index
        index2 = Visitorbench.CurrentRow.Index
        Dim POOL As String
        POOL = Visitorbench.Item(1, index2).Value
        Dim POOL0 As String
        POOL0 = Mid(POOL, 1, 1)

        Dim position4 As String
        position4 = Visitorstarters.Item(3, index1).Value
        Dim name As String
        Dim number As String
        Dim number0 As String
        Dim position0 As String
        Dim name0 As String
        Dim number1 As String
        Dim position1 As String
        Dim position2 As String
        Dim number2 As String
        Dim name2 As String

        ' Uses the same guards as the home handler: blank or "-" bench numbers, "R"/"YR" starters,
        ' and the row 0 ↔ row 5 pairing.
        If POOL0 = " " Or POOL0 = "" Or POOL0 = "-" Then Exit Sub
        If position4 = "R" Or position4 = "YR" Then Exit Sub
        If index1 = 0 And Not index2 = 5 Then Exit Sub
        If Not index1 = 0 And index2 = 5 Then Exit Sub


        soundhorn()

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
        vsubbutton.Visible = False
        name2 = Visitorstarters.Item(0, index1).Value
        number2 = Visitorstarters.Item(1, index1).Value
        position2 = Visitorstarters.Item(2, index1).Value
        position1 = Visitorstarters.Item(3, index1).Value
        number1 = Visitorstarters.Item(4, index1).Value


        ' Bench values are read before any bench cell is written, because the "-" handling just
        ' below rewrites the bench number cell.
        number0 = Visitorbench.Item(1, index2).Value
        position0 = Visitorbench.Item(2, index2).Value
        name0 = Visitorbench.Item(0, index2).Value
        name = Visitorbench.Item(3, index2).Value
        number = Visitorbench.Item(4, index2).Value


        ' Here the "-" check runs before the starter row is overwritten. It only writes the bench
        ' number and the starter cell's font, so the result matches the home order.
        If number2.Substring(0, 1) = "-" Then
            number2 = number2.Remove(0, 1)
            Visitorbench.Item(1, index2).Value = number2
            Visitorstarters.Item(1, index1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold)

        Else
            Visitorbench.Item(1, index2).Value = number2

        End If


        ' The starter row takes the bench values saved at 379–383.
        Visitorstarters.Item(1, index1).Value = number0
        Visitorstarters.Item(2, index1).Value = position0
        Visitorstarters.Item(0, index1).Value = name0
        Visitorstarters.Item(3, index1).Value = name
        Visitorstarters.Item(4, index1).Value = number

        Visitorbench.Item(0, index2).Value = name2
        Visitorbench.Item(2, index2).Value = position2
        Visitorbench.Item(3, index2).Value = position1
        Visitorbench.Item(4, index2).Value = number1
        If vsubstitutes.Text = "Unlimited Substitutions" Then
        Else
            ' Outside unlimited mode, the outgoing player is marked "-" with strikeout, and the
            ' guard at 348 then refuses that row.
            Visitorbench.Item(1, index2).Value = "-" & number2
            Visitorbench.Item(1, index2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)
        End If
        If Intro.vcontrol.SelectedIndex = 1 Then
            Delay(speeed * 2)
        End If
        ' The message names the first element of vraw, with number0 as the incoming player's
        ' number.
        pbp.Text = "Substitution coming for " & vraw(0) & "... " & number0 & " is coming on for " & number2 & "..."
        pbp.Refresh()
        Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " **SUB " & pbp.Text)
        Matchsummary.Refresh()
        Visitorbench.ClearSelection()
        Visitorstarters.ClearSelection()
        Visitorbench.Refresh()
        Visitorstarters.Refresh()

    End Sub


End Class
