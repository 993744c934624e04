' Resolves one tackle card during a match. It reads the card's tackle number and compares it with
' the defense rating of the side without the ball. If the defense rating is high enough, the ball
' advances one zone; otherwise the ball is turned over. Either way, one of five randomly chosen
' play-by-play lines is written into pbp, picked by the ball's zone as seen from the side in
' possession. The routine shares state with the rest of Form2 through fields such as vpossession,
' zone, assistor1, defender, FACtype, clockrun and FACrollaction, and it leaves them set for the
' next play. Zones mirror between the sides: visitor zone n reads like home zone 9 minus n.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

#Region " Tackle Numbers "

    ''' <summary>
    ''' Reads FACtype, zone, vpossession and the two defense ratings. On both outcomes it sets
    ''' FACrollaction and clockrun to True before returning. It also leaves assistor1 naming whoever
    ''' has the ball, so the next call starts from that player.
    ''' </summary>
    Sub tacklenums()

        ' first naming system
        nameattackerdefender()

        ' Define local variables
        ' pbproll selects one of five lines in whichever zone block applies. The Select Case
        ' statements only handle 1 to 5.
        Dim pbproll As Integer
        ' Holds the rating of the side without the ball. The attack goes on whenever this value is
        ' at least assisttype.
        Dim defensestat As Integer
        ' Holds the tackle number, 1 to 7, taken from FACtype. It stays 0 if FACtype matches none
        ' of the seven labels, and then any defensestat of zero or more lets the attack continue.
        Dim assisttype As Integer
        ' Holds the first entry of the raw array for the side in possession. The play-by-play
        ' lines use it to name the attacker's own end.
        Dim tacklezone As String
        ' Holds the first entry of the raw array for the defending side. The play-by-play lines
        ' use it to name the end being attacked or the side that wins the ball.
        Dim defensezone As String

        ' When vpossession is True the visitor has the ball, so visitor data describes the
        ' attacker and home data the defender; otherwise the roles swap.
        If vpossession = True Then
            ' Set together with defensezone so the two names always come from opposite sides.
            tacklezone = vraw(0)
            defensezone = hraw(0)
        Else : tacklezone = hraw(0)
            defensezone = vraw(0)
        End If

        ' Roll a number from 1 - 5 to pick the play-by-play line
        pbproll = Dice.Next(1, 6)


        ' If there is a starting player, use it
        If assistor1 <> "" Then assistor = assistor1

        ' Get the tackle number from the FAC type
        If FACtype = "TACKLE-1" Then
            ' Each TACKLE-n label maps to the number n. The tests are exact string comparisons, so
            ' a label with different case or extra spacing leaves assisttype at 0.
            assisttype = 1

        ElseIf FACtype = "TACKLE-2" Then
            assisttype = 2

        ElseIf FACtype = "TACKLE-3" Then
            assisttype = 3

        ElseIf FACtype = "TACKLE-4" Then
            assisttype = 4

        ElseIf FACtype = "TACKLE-5" Then
            assisttype = 5

        ElseIf FACtype = "TACKLE-6" Then
            assisttype = 6

        ElseIf FACtype = "TACKLE-7" Then
            assisttype = 7

        End If

        ' Find the defense stat that applies
        ' here based on possession
        If vpossession = True Then
            ' Picks the defending side's rating: home when the visitor attacks, visitor when home
            ' attacks.
            defensestat = hdefense
        Else : defensestat = vdefense
        End If

        ' If there is no defender, or the tackle number is less than
        ' or equal to the defense stat of the team on defense,
        ' the attack continues
        If defender = " " Or defensestat >= assisttype Then

            ' The ball is still in play and the attacker
            ' moves it forward
            If vpossession = True Then
                ' This branch runs when defender is a single space or defensestat is at least
                ' assisttype, and both operands of the Or are evaluated. For example, a rating of
                ' 4 with a TACKLE-3 card comes here, while TACKLE-5 goes to the turnover branch.
                ' The visitor attacks toward higher zone numbers, so an advance adds one.
                zone = zone + 1
                ' A half-zone result is rounded down to a whole zone, so the Select blocks below
                ' can match it. For example, 1.5 steps to 2.5 and then becomes 2, and 4.5 steps to
                ' 5.5 and becomes 5.
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 7.5 Or zone = 8.5 Then
                    zone = zone - 0.5
                End If
            Else
                ' Home attacks toward lower zone numbers, so an advance subtracts one.
                zone = zone - 1
                ' Here half-zone results round up instead: 3.5 steps to 2.5 and becomes 3, and 1.5
                ' steps to 0.5 and becomes 1. This list covers 0.5 and 1.5 where the visitor's
                ' list covers 7.5 and 8.5.
                If zone = 2.5 Or zone = 3.5 Or zone = 4.5 Or zone = 5.5 Or zone = 6.5 Or zone = 1.5 Or zone = 0.5 Then
                    zone = zone + 0.5
                End If
            End If

            ' Change the zone graphic after any movement
            changezonegraphic()

            ' Describe the advance based on the zone
            If (vpossession = True And zone = 2) Or _
               (vpossession = False And zone = 7) Then
                ' In the attacker's own end
                Select Case pbproll
                    ' After the step, visitor zone 2 or home zone 7 is still the attacker's own
                    ' end. If the new zone matches none of the pairs tested in this chain, no line
                    ' is chosen and pbp keeps its previous text.
                    Case 1
                        pbp.Text = assistor & " races up with the ball, alone deep in the " & tacklezone & " end..."
                    Case 2
                        pbp.Text = assistor & " brings the ball up, plenty of room to move in the defensive end..."
                    Case 3
                        pbp.Text = assistor & " dribbles the ball upfield alone, deep in the " & tacklezone & " end..."
                    Case 4
                        pbp.Text = assistor & " moves the ball upfield, all alone in the defensive end..."
                    Case 5
                        pbp.Text = assistor & " takes the ball upfield, no defender to be found..."
                End Select

            ElseIf (vpossession = True And zone = 3) Or _
               (vpossession = False And zone = 6) Then
                ' Still in the defensive end
                Select Case pbproll
                    ' Each block reads pbproll, which Dice.Next(1, 6) sets to a value from 1 to 5.
                    ' Each value therefore picks exactly one of the five lines.
                    Case 1
                        pbp.Text = assistor & " continues upfield, completely unmarked..."
                    Case 2
                        pbp.Text = assistor & " makes a nice move with plenty of space..."
                    Case 3
                        pbp.Text = assistor & " works the ball up the near side, all alone..."
                    Case 4
                        pbp.Text = assistor & " dribbles into space, still in the " & tacklezone & " end..."
                    Case 5
                        pbp.Text = assistor & " slows things down and starts upfield, there's no defender..."
                End Select

            ElseIf (vpossession = True And zone = 4) Or _
              (vpossession = False And zone = 5) Then
                ' Near midfield
                Select Case pbproll
                    Case 1
                        pbp.Text = assistor & " is on the move! Unmarked near midfield..."
                    Case 2
                        pbp.Text = assistor & " dribbles through traffic and has space near midfield..."
                    Case 3
                        pbp.Text = assistor & " picks up the pace, racing alone near midfield..."
                    Case 4
                        pbp.Text = assistor & " moves the ball up to midfield, no defender in the area..."
                    Case 5
                        pbp.Text = assistor & ", working with space, takes it up near midfield..."
                End Select

            ElseIf (vpossession = True And zone = 5) Or _
              (vpossession = False And zone = 4) Then
                ' Across midfield
                Select Case pbproll
                    ' Visitor zone 5 or home zone 4 is the first zone past midfield for the
                    ' attacker. Here defensezone names the end being entered.
                    Case 1
                        pbp.Text = assistor & " takes it into the attacking end, completely unmarked..."
                    Case 2
                        pbp.Text = assistor & " flies into the " & defensezone & " zone alone with plenty of space..."
                    Case 3
                        pbp.Text = assistor & " finds space across midfield, no defender..."
                    Case 4
                        pbp.Text = assistor & " cuts to the outside with space across midfield..."
                    Case 5
                        pbp.Text = assistor & " fights through a defender and races unmarked across midfield..."
                End Select

            ElseIf (vpossession = True And zone = 6) Or _
              (vpossession = False And zone = 3) Then
                ' Approaching the edge of striking range
                Select Case pbproll
                    Case 1
                        pbp.Text = assistor & " races upfield alone, to the edge of striking range..."
                    Case 2
                        pbp.Text = assistor & " takes the ball into space alone, it would be a long shot from here..."
                    Case 3
                        pbp.Text = assistor & " works the ball to the edge of striking range, all alone..."
                    Case 4
                        pbp.Text = assistor & " takes it to the edge of the attacking zone, no defender..."
                    Case 5
                        pbp.Text = assistor & " brings the ball up with space, just in striking range..."
                End Select

            ElseIf (vpossession = True And zone = 7) Or _
              (vpossession = False And zone = 2) Then
                ' Setting up a scoring chance
                Select Case pbproll
                    ' Visitor zone 7 or home zone 2 is one step short of the deepest zone this
                    ' chain describes.
                    Case 1
                        pbp.Text = assistor & " flies deep into the " & defensezone & " end with no defenders nearby..."
                    Case 2
                        pbp.Text = assistor & " races back to the inside, plenty of shooting space..."
                    Case 3
                        pbp.Text = assistor & " cuts into the open, room to line up a shot..."
                    Case 4
                        pbp.Text = assistor & " works the ball in deep, completely unmarked--watch out!..."
                    Case 5
                        pbp.Text = assistor & " takes the ball in alone, looking for a shot..."
                End Select

            ElseIf (vpossession = True And zone = 8) Or _
             (vpossession = False And zone = 1) Then
                ' The picture of perfection!
                Select Case pbproll
                    ' Visitor zone 8 or home zone 1 is the farthest advance that gets its own
                    ' text. Each side reaches it one step after the scoring-chance zone.
                    Case 1
                        pbp.Text = assistor & " flies into the box all alone!..."
                    Case 2
                        pbp.Text = assistor & " makes a nice move! Alone to the box!..."
                    Case 3
                        pbp.Text = assistor & " dribbles with space to the edge of the box!..."
                    Case 4
                        pbp.Text = assistor & " holds with space, now moves in alone!..."
                    Case 5
                        pbp.Text = assistor & " races in on the attack all alone!..."
                End Select

            End If  ' Ball is moved as far as FAC

            ' Refresh repaints the label right away instead of waiting for the next paint pass.
            ' This makes the new line visible before any later work.
            pbp.Refresh()

            ' Ready to continue but not put
            ' a person on the free kick
            FACrollaction = True
            clockrun = True
            ' Storing the carrier in assistor1 lets the override near the top of the next call
            ' reuse this player. As a result, one player keeps the ball across consecutive
            ' advances.
            assistor1 = assistor

        Else
            'The tackle succeeds, the ball changes possession
            If (vpossession = True And zone = 2) Or _
               (vpossession = False And zone = 7) Then
                ' Deep in the attacker's own end... the ball
                ' is taken by the defender and the
                ' play changes possession
                Select Case pbproll

                    ' The turnover branch tests the zone the ball is already in and never changes
                    ' zone. Visitor zone 2 or home zone 7 is the attacker's own end.
                    Case 1
                        pbp.Text = assistor & " has it taken away by " & defender & " deep in the " & tacklezone & " end!..."

                    Case 2
                        pbp.Text = assistor & " has it tackled away by " & defender & ", well within striking range!..."

                    Case 3
                        pbp.Text = assistor & " passes it--Intercepted by " & defender & ", who starts the counterattack!..."

                    Case 4
                        pbp.Text = "Oh! " & assistor & " has the ball taken away by " & defender & ", who is in deep!..."

                    Case 5
                        pbp.Text = assistor & " turns it over deep in the defensive end! " & defender & "!..."
                End Select

            ElseIf (vpossession = True And zone = 1) Or _
               (vpossession = False And zone = 8) Then
                ' At the edge of the attacker's own box
                Select Case pbproll

                    ' Visitor zone 1 or home zone 8 is a zone only this branch describes. The
                    ' reverse pair, visitor zone 8 or home zone 1, has no turnover lines, so a
                    ' tackle there leaves pbp with its earlier text.
                    Case 1
                        pbp.Text = assistor & " is challenged fiercely, and " & defender & " takes it away at the edge of the box!..."

                    Case 2
                        pbp.Text = "OH NO! " & assistor & " turns the ball over to " & defender & " just outside the box!..."

                    Case 3
                        pbp.Text = assistor & " passes it RIGHT to " & defender & "! Oh No! " & defender & " races in alone!..."

                    Case 4
                        pbp.Text = "OH NO! " & assistor & " lost the ball! " & defender & " has it! Racing in alone!..."

                    Case 5
                        pbp.Text = assistor & " has it taken away by " & defender & "! Racing in alone!!!..."

                End Select

            ElseIf (vpossession = True And zone = 3) Or _
               (vpossession = False And zone = 6) Then
                ' In the defensive end
                Select Case pbproll

                    Case 1
                        ' Lines in this block repeat defender's name where the text calls for it,
                        ' so the tackler may appear twice in one line.
                        pbp.Text = assistor & " goes one-on-one with " & defender & " and loses! " & defender & " has it at the edge of striking range..."

                    Case 2
                        pbp.Text = assistor & " turns the ball over to " & defender & "! The counterattack begins at the edge of striking range..."

                    Case 3
                        pbp.Text = assistor & " chunks a poor pass, and " & defender & " collects it at the edge of striking range..."

                    Case 4
                        pbp.Text = "Oh! " & assistor & " lost it to the defending " & defender & ", who might be in range..."

                    Case 5
                        pbp.Text = assistor & " has it tackled away in the defensive end! " & defender & " has it, and may be in range..."

                End Select

            ElseIf (vpossession = True And zone = 4) Or _
              (vpossession = False And zone = 5) Then
                ' Near midfield
                Select Case pbproll
                    Case 1
                        pbp.Text = assistor & " sends a bad pass wide, collected by " & defender & " in the attacking zone..."
                    Case 2
                        ' Here tacklezone names the side of midfield where the ball is lost, which
                        ' is the attacker's side.
                        pbp.Text = assistor & " has it tackled away by " & defender & " on the " & tacklezone & " side of midfield..."
                    Case 3
                        pbp.Text = assistor & " looks for help, but has it tackled away by " & defender & "..."
                    Case 4
                        pbp.Text = assistor & " misses his man on the pass... " & defender & " takes over at midfield..."
                    Case 5
                        pbp.Text = assistor & " works into some trouble, and it's taken away by " & defender & " at midfield..."
                End Select

            ElseIf (vpossession = True And zone = 5) Or _
              (vpossession = False And zone = 4) Then
                ' Across midfield
                Select Case pbproll
                    Case 1
                        pbp.Text = assistor & " lost the handle on the ball, taken by " & defender & " short of midfield..."
                    Case 2
                        pbp.Text = assistor & " is hit by a hard tackle--no call! " & defender & " takes it away..."
                    Case 3
                        pbp.Text = assistor & " hesitates on the pass, and it's taken by " & defender & "..."
                    Case 4
                        pbp.Text = assistor & " fights through one tackle, but can't make it through another... " & defender & " takes possession..."
                    Case 5
                        pbp.Text = assistor & " makes a nice move, but lost possession... " & defender & " picks it up..."
                End Select

            ElseIf (vpossession = True And zone = 6) Or _
              (vpossession = False And zone = 3) Then
                ' Approaching the edge of striking range
                Select Case pbproll
                    Case 1
                        pbp.Text = assistor & " turns the ball over to " & defender & "..."
                    Case 2
                        pbp.Text = assistor & " has it tackled away... " & defender & " collects for the defense..."
                    Case 3
                        ' Here defensezone names the side that wins the ball, since it comes from
                        ' the defending team's data.
                        pbp.Text = assistor & " looks to pass, but runs out of time... " & defender & " steals the ball for " & defensezone & "..."
                    Case 4
                        pbp.Text = assistor & " loses the ball to " & defender & " on a bad pass..."
                    Case 5
                        pbp.Text = assistor & " makes a bad pass... " & defender & " takes possession..."
                End Select

            ElseIf (vpossession = True And zone = 7) Or _
              (vpossession = False And zone = 2) Then
                ' Setting up a scoring chance
                Select Case pbproll
                    Case 1
                        pbp.Text = assistor & " has it tackled away by " & defender & "! The scoring chance is wasted!..."
                    Case 2
                        pbp.Text = assistor & " passes it into the box, where " & defender & " tackles it away! Oh my!..."
                    Case 3
                        pbp.Text = assistor & " holds, then fires a pass... picked off by " & defender & "! Poor decision!..."
                    Case 4
                        pbp.Text = assistor & " makes a nice move, but loses the ball to " & defender & "! They'll go the other way..."
                    Case 5
                        pbp.Text = assistor & " is tackled HARD, but the referee says play on! " & defender & " is going the other way!..."
                End Select

            End If ' End setup chance condition

            ' Now the ball is
            ' just turned over and we must switch teams.
            If vpossession = True Then
                ' The helper is chosen by which side had the ball. The play-by-play text is
                ' already built at this point, so it keeps the names as they stood during the
                ' tackle.
                balltohom()
            Else
                balltovis()
            End If

            ' The ball was turned over
            ' and no player gets a freekick
            comingofffreekick = False
            ' comingofffreekick is cleared only on the turnover path; the advance path leaves it
            ' as it was.
            clockrun = True
            FACrollaction = True  ' no one, no button
            ' The tackler becomes assistor1. The override near the top of the next call then makes
            ' defender the starting carrier for the side that now has the ball.
            assistor1 = defender  ' the one who took the ball away
            ' starter is cleared only on a turnover; an advance leaves it unchanged.
            starter = "" ' no starter for next play

        End If ' End tackle check

    End Sub

#End Region

End Class
