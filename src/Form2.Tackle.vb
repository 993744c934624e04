' Narrates and resolves one tackle roll for the side in possession. When no defender is named, the
' ball moves one zone forward and a free-run message is shown; otherwise the named defender wins
' the ball and possession is handed across. The routine reads and writes shared form state
' (vpossession, zone, assistor, assistor1, attacker, defender, clockrun, FACrollaction) and calls
' nameattackerdefender before reading any of the names. Each outcome picks one of five phrasings
' by a die roll, keyed to zone, with zone z for one side matching zone 9 minus z for the other.
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.IO.Ports
Imports System.Media
Imports System.Runtime.InteropServices
Imports System.Timers

Imports VB = Microsoft.VisualBasic

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Public Sub TACKLEaction()
        ' home always holds the possessing side's name and visitor the other side's, whichever of
        ' vraw or hraw they come from, so the messages below can say "the home end" without
        ' checking possession.
        Dim home As String
        Dim visitor As String

        ' Runs before anything else so that defender, attacker and assistor are read only after it
        ' has had its chance to set them.
        Call nameattackerdefender()

        ' With vpossession True the possessing side's name comes from vraw(0); otherwise it comes
        ' from hraw(0).
        If vpossession = True Then
            home = vraw(0)
            visitor = hraw(0)
        Else
            home = hraw(0)
            visitor = vraw(0)
        End If

        ' Random.Next excludes its upper bound, so b is 1 to 5. Every Select Case below has
        ' exactly five cases, Case 1 to Case 5, so one phrasing is always chosen when a zone
        ' branch matches.
        Dim b As Integer = Dice.Next(1, 6)


        ' A non-empty assistor1, left by the previous call, overrides assistor as the ball
        ' carrier. An empty assistor1 keeps whatever assistor already holds.
        If assistor1 <> "" Then assistor = assistor1

        ' A single space, not an empty string, is the marker for no defender. An empty defender
        ' would fall through to the turnover branch.
        If defender = " " Then 'ADV - no defender
            If vpossession = True Then
                ' The side with vpossession True advances toward higher zone numbers, and the
                ' other side toward lower ones.
                zone = zone + 1
                ' Half-zones are snapped back down after the step. For example, zone 4.5 plus 1
                ' gives 5.5, which becomes 5. Whole zones pass through unchanged.
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 7.5 Or zone = 8.5 Then zone = zone - 0.5
            Else
                ' For the other side the step is downward, and a resulting half-zone is snapped
                ' upward. For example, 3.5 minus 1 gives 2.5, which becomes 3.
                zone = zone - 1
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 1.5 Or zone = 0.5 Then zone = zone + 0.5
            End If
            ' Called after zone changes and before the text is set, so the graphic shows the new
            ' zone.
            Call changezonegraphic()


            ' Each branch pairs a zone for the side with vpossession True with its mirror 9 minus
            ' zone for the other side. If the new zone matches no pair (for example vpossession
            ' True and zone 1), no text is set and pbp keeps its previous message.
            If (vpossession = True And zone = 2) Or (vpossession = False And zone = 7) Then 'ADV - to the defensive end
                Select Case b
                    Case 1
                        pbp.Text = assistor + " races up with the ball, alone deep in the " + home + " end..."
                    Case 2
                        pbp.Text = assistor + " brings the ball up, plenty of room to move in the defensive end..."
                    Case 3
                        pbp.Text = assistor + " dribbles the ball upfield alone, deep in the " + home + " end..."
                    Case 4
                        pbp.Text = assistor + " moves the ball upfield, all alone in the defensive end..."
                    Case 5
                        pbp.Text = assistor + " takes the ball upfield, no defender to be found..."
                End Select

            ElseIf (vpossession = True And zone = 3) Or (vpossession = False And zone = 6) Then 'ADV - from DE to MF
                Select Case b
                    Case 1
                        pbp.Text = assistor + " continues upfield, completely unmarked..."
                    Case 2
                        pbp.Text = assistor + " makes a nice move with plenty of space..."
                    Case 3
                        pbp.Text = assistor + " works the ball up the near side, all alone..."
                    Case 4
                        pbp.Text = assistor + " dribbles into space, still in the " + home + " end..."
                    Case 5
                        pbp.Text = assistor + " slows things down and starts upfield, there's no defender..."
                End Select

            ElseIf (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then 'ADV - from MF to A3
                Select Case b
                    Case 1
                        pbp.Text = assistor + " is on the move! Unmarked near midfield..."
                    Case 2
                        pbp.Text = assistor + " dribbles through traffic and has space near midfield..."
                    Case 3
                        pbp.Text = assistor + " picks up the pace, racing alone near midfield..."
                    Case 4
                        pbp.Text = assistor + " moves the ball up to midfield, no defender in the area..."
                    Case 5
                        pbp.Text = assistor + ", working with space, takes it up near midfield..."
                End Select

            ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then 'ADV - from A3 to MF
                Select Case b
                    Case 1
                        pbp.Text = assistor + " takes it into the attacking end, completely unmarked..."
                    Case 2
                        pbp.Text = assistor + " flies into the " + visitor + " zone alone with plenty of space..."
                    Case 3
                        pbp.Text = assistor + " finds space across midfield, no defender..."
                    Case 4
                        pbp.Text = assistor + " cuts to the outside with space across midfield..."
                    Case 5
                        pbp.Text = assistor + " fights through a defender and races unmarked across midfield..."
                End Select

            ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then 'ADV - from MF to DE
                Select Case b
                    Case 1
                        pbp.Text = assistor + " races upfield alone, to the edge of striking range..."
                    Case 2
                        pbp.Text = assistor + " takes the ball into space alone, it would be a long shot from here..."
                    Case 3
                        pbp.Text = assistor + " works the ball to the edge of striking range, all alone..."
                    Case 4
                        pbp.Text = assistor + " takes it to the edge of the attacking zone, no defender..."
                    Case 5
                        pbp.Text = assistor + " brings the ball up with space, just in striking range..."
                End Select

            ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then 'ADV - from DE to A18
                Select Case b
                    Case 1
                        ' visitor here is the non-possessing side, whose end the attacker has
                        ' entered.
                        pbp.Text = assistor + " flies deep into the " + visitor + " end with no defenders nearby..."
                    Case 2
                        pbp.Text = assistor + " races back to the inside, plenty of shooting space..."
                    Case 3
                        pbp.Text = assistor + " cuts into the open, room to line up a shot..."
                    Case 4
                        pbp.Text = assistor + " works the ball in deep, completely unmarked--watch out!..."
                    Case 5
                        pbp.Text = assistor + " takes the ball in alone, looking for a shot..."
                End Select

            ElseIf (vpossession = True And zone = 8) Or (vpossession = False And zone = 1) Then 'ADV - into the A18
                Select Case b
                    Case 1
                        pbp.Text = assistor + " flies into the box all alone!..."
                    Case 2
                        pbp.Text = assistor + " makes a nice move! Alone to the box!..."
                    Case 3
                        pbp.Text = assistor + " dribbles with space to the edge of the box!..."
                    Case 4
                        pbp.Text = assistor + " holds with space, now moves in alone!..."
                    Case 5
                        pbp.Text = assistor + " races in on the attack all alone!..."
                End Select

            End If
            ' Forces an immediate repaint, so the new message shows before any further processing
            ' in this handler.
            pbp.Refresh()

            ' Both flags are raised so that play continues and the clock keeps running after an
            ' unchallenged advance.
            FACrollaction = True
            clockrun = True
            assistor1 = attacker

        Else 'defender


            ' In the turnover branch, zone is not changed here. The message reflects where the
            ' ball was lost, and the same mirror pairing (zone z for one side, 9 minus z for the
            ' other) chooses the branch.
            If (vpossession = True And zone = 2) Or (vpossession = False And zone = 7) Then 'TO - defender in DE 
                Select Case b
                    Case 1
                        pbp.Text = assistor + " has it taken away by " + defender + " deep in the " + home + " end!..."
                    Case 2
                        pbp.Text = assistor + " has it tackled away by " + defender + ", well within striking range!..."
                    Case 3
                        pbp.Text = assistor + " passes it--Intercepted by " + defender + ", who starts the counterattack!..."
                    Case 4
                        pbp.Text = "Oh! " + assistor + " has the ball taken away by " + defender + ", who is in deep!..."
                    Case 5
                        pbp.Text = assistor + " turns it over deep in the defensive end! " + defender + "!..."
                End Select

            ElseIf (vpossession = True And zone = 1) Or (vpossession = False And zone = 8) Then 'TO - defender in striking range
                Select Case b
                    Case 1
                        pbp.Text = assistor + " is challenged fiercely, and " + defender + " takes it away at the edge of the box!..."
                    Case 2
                        pbp.Text = "OH NO! " + assistor + " turns the ball over to " + defender + " just outside the box!..."
                    Case 3
                        pbp.Text = assistor + " passes it RIGHT to " + defender + "! Oh No! " + defender + " races in alone!..."
                    Case 4
                        pbp.Text = "OH NO! " + assistor + " lost the ball! " + defender + " has it! Racing in alone!..."
                    Case 5
                        pbp.Text = assistor + " has it taken away by " + defender + "! Racing in alone!!!..."
                End Select

            ElseIf (vpossession = True And zone = 3) Or (vpossession = False And zone = 6) Then 'TO - defender at top of DE
                Select Case b
                    Case 1
                        pbp.Text = assistor + " goes one-on-one with " + defender + " and loses! " + defender + " has it at the edge of striking range..."
                    Case 2
                        pbp.Text = assistor + " turns the ball over to " + defender + "! The counterattack begins at the edge of striking range..."
                    Case 3
                        pbp.Text = assistor + " chunks a poor pass, and " + defender + " collects it at the edge of striking range..."
                    Case 4
                        pbp.Text = "Oh! " + assistor + " lost it to the defending " + defender + ", who might be in range..."
                    Case 5
                        pbp.Text = assistor + " has it tackled away in the defensive end! " + defender + " has it, and may be in range..."
                End Select

            ElseIf (vpossession = True And zone = 4) Or (vpossession = False And zone = 5) Then 'TO - defender at top of MF
                Select Case b
                    Case 1
                        pbp.Text = assistor + " sends a bad pass wide, collected by " + defender + " in the attacking zone..."
                    Case 2
                        pbp.Text = assistor + " has it tackled away and taken by " + defender + " on the " + home + " side of midfield..."
                    Case 3
                        pbp.Text = assistor + " looks for help, but has it tackled away by " + defender + "..."
                    Case 4
                        pbp.Text = assistor + " misses his man on the pass... " + defender + " takes over at midfield..."
                    Case 5
                        pbp.Text = assistor + " works into some trouble, and it's taken away by " + defender + " at midfield..."
                End Select

            ElseIf (vpossession = True And zone = 5) Or (vpossession = False And zone = 4) Then 'TO - defender at bottom of MF
                Select Case b
                    Case 1
                        pbp.Text = assistor + " lost the handle on the ball, taken by " + defender + " short of midfield..."
                    Case 2
                        pbp.Text = assistor + " is hit by a hard tackle--no call! " + defender + " takes it away..."
                    Case 3
                        pbp.Text = assistor + " hesitates on the pass, and it's taken by " + defender + " on the " + visitor + " side of midfield..."
                    Case 4
                        pbp.Text = assistor + " fights through one tackle, but can't make it through another... " + defender + " takes possession..."
                    Case 5
                        pbp.Text = assistor + " makes a nice move, but lost possession... " + defender + " picks it up..."
                End Select

            ElseIf (vpossession = True And zone = 6) Or (vpossession = False And zone = 3) Then 'TO - defender at bottom of DE
                Select Case b
                    Case 1
                        pbp.Text = assistor + " turns the ball over to " + defender + "..."
                    Case 2
                        pbp.Text = assistor + " has it tackled away... " + defender + " collects for the defense..."
                    Case 3
                        pbp.Text = assistor + " looks to pass, but runs out of time... " + defender + " steals the ball away for " + visitor + "..."
                    Case 4
                        pbp.Text = assistor + " loses the ball to " + defender + " on a bad pass..."
                    Case 5
                        pbp.Text = assistor + " makes a bad pass... " + defender + " takes possession..."
                End Select


            ElseIf (vpossession = True And zone = 7) Or (vpossession = False And zone = 2) Then
                ' The mirror of zone 7 is the possessing side's attacking area near the box, so
                ' the turnover costs a scoring chance. No branch covers vpossession True with zone
                ' 8 here, so that case leaves the text unchanged.
                Select Case b
                    Case 1
                        pbp.Text = assistor + " has it tackled away by " + defender + "! The scoring chance is wasted!..."
                    Case 2
                        pbp.Text = assistor + " passes it into the box, where " + defender + " tackles it away! Oh my!..."
                    Case 3
                        pbp.Text = assistor + " holds, then fires a pass... picked off by " + defender + "! Poor decision!..."
                    Case 4
                        pbp.Text = assistor + " makes a nice move, but loses the ball to " + defender + "! They'll go the other way..."
                    Case 5
                        pbp.Text = assistor + " is tackled HARD, but the referee says play on! " + defender + " is going the other way!..."
                End Select


            End If
            'BALL MOVING

            If vpossession = True Then
                ' The ball call is chosen from possession as it stands before the turnover. The
                ' message above has already been built from that same pre-turnover state.
                Call balltohom()
            Else
                Call balltovis()
            End If

            ' comingofffreekick is cleared because a tackle has now been played.
            clockrun = True
            comingofffreekick = False
            FACrollaction = True

            assistor1 = defender
            ' starter is cleared so no earlier value carries into the next action after the change
            ' of possession.
            starter = ""
        End If

    End Sub


End Class
