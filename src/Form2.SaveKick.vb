' Plays out a goalkeeper's restart for the side in possession and writes it up as play-by-play
' text. savekickaction draws an outcome number and a text variant. It shifts the outcome by
' homeroad, then takes the keeper, a teammate and an opposing player from the Visitorstarters and
' homestarters grids. Each outcome sets pbp.Text, zone, clockrun and the action flags, and may
' hand the ball over or book a card. balltohom, with its visitor counterpart balltovis, flips
' vpossession and repaints the possession banner, so possession can change partway through a call.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads vpossession and homeroad and writes zone, assistor1, clockrun, and FACrollaction or
    ''' shotaction. It also writes savekick and the foul and card tallies. Outcomes that end in a
    ''' turnover call balltohom or balltovis before zone is set. Zone is always given from the
    ''' kicking side's view: on visitor possession each case uses a zone number, and on home
    ''' possession it uses 9 minus that number (3 and 6, 4 and 5, 8 and 1, 2 and 7). Any change to
    ''' one branch's zone should keep that pairing.
    ''' </summary>
    Public Sub savekickaction()
        ' Row index in the kicking side's grid for the teammate who receives the ball. With Next's
        ' upper bound exclusive, as on System.Random, this is rows 5 through 10.
        Dim cross As Integer = Dice.Next(5, 11)
        Dim oppstarterposition As String
        ' Row index in the opposing grid for the defender named in turnovers, fouls and
        ' interceptions. With an exclusive upper bound this is rows 7 through 10, matching the
        ' fallback rows used below.
        Dim opptarget As Integer = Dice.Next(7, 11)
        ' goalkicktype is a class member, not a local, so the outcome drawn here stays visible
        ' after the call. The Select below handles every value from 1 through 36, so an in-range
        ' draw always produces text.
        goalkicktype = Dice.Next(1, 37)
        Dim pitcher As String
        Dim pitchtype As Integer
        Dim foul As Integer
        Dim oppstarter As String
        ' And binds tighter than Or in VB, so each test reads as (visitors in possession and
        ' homeroad at least 3) or (home in possession and homeroad at most -3). homeroad therefore
        ' leans toward the visitors when positive and the home side when negative. Only the first
        ' matching branch runs, so a lean of 3 or more never also applies the milder rules of the
        ' lean-2 branch.
        If vpossession = True And homeroad >= 3 Or vpossession = False And homeroad <= -3 Then
            ' With a strong lean to the kicking side, the turnover outcomes 2, 3, 17, 18 and 34
            ' become 9, a deep kick kept in possession. Example: visitors in possession, homeroad
            ' 4, draw 17; 17 becomes 9, so the ball reaches zone 5 with the kicker's team still
            ' holding it.
            If goalkicktype = 34 Or goalkicktype = 2 Or goalkicktype = 3 Or goalkicktype = 17 Or goalkicktype = 18 Then goalkicktype = 9
        ElseIf vpossession = True And homeroad >= 2 Or vpossession = False And homeroad <= -2 Then
            ' A milder lean of exactly 2 toward the kicker only removes the assisted-shot
            ' turnovers 2 and 3.
            If goalkicktype = 2 Or goalkicktype = 3 Then goalkicktype = 9
        ElseIf vpossession = False And homeroad >= 3 Or vpossession = True And homeroad <= -3 Then
            ' With a strong lean against the kicker, the far-break shots 13 and 14 become 17, a
            ' tackled-away turnover. The deep-kick outcomes 8, 9 and 10 become 2, an interception
            ' that ends in an opposing shot.
            If goalkicktype = 14 Or goalkicktype = 13 Then
                goalkicktype = 17
            ElseIf goalkicktype = 8 Or goalkicktype = 9 Or goalkicktype = 10 Then
                goalkicktype = 2
            End If
        ElseIf vpossession = False And homeroad >= 2 Or vpossession = True And homeroad <= -2 Then
            ' With a lean of exactly 2 against the kicker, 13, 14 and 8 all become 17. Example:
            ' home in possession, homeroad 2, draw 8; 8 becomes 17, so the ball goes to the
            ' visitors in zone 6.
            If goalkicktype = 14 Or goalkicktype = 13 Or goalkicktype = 8 Then goalkicktype = 17
        End If
        ' pitcher is always row 0 of the kicking side's grid. oppstarter is a teammate from the
        ' same grid, and oppstarterposition comes from the other side's grid.
        If vpossession = True Then
            pitcher = Visitorstarters.Item(1, 0).Value
            oppstarter = Visitorstarters.Item(1, cross).Value
            ' A name starting with "-" is skipped. Every cell read here must hold at least one
            ' character, because Substring(0, 1) throws on an empty string. The fallback writes to
            ' oppstarter and tries rows 8, 7, 9, 6, 10, 5, then 4. Row 4 is taken without a check.
            If oppstarter.Substring(0, 1) = "-" Then
                oppstarter = Visitorstarters.Item(1, 8).Value
                If oppstarter.Substring(0, 1) = "-" Then
                    oppstarter = Visitorstarters.Item(1, 7).Value
                    If oppstarter.Substring(0, 1) = "-" Then
                        oppstarter = Visitorstarters.Item(1, 9).Value
                        If oppstarter.Substring(0, 1) = "-" Then
                            oppstarter = Visitorstarters.Item(1, 6).Value
                            If oppstarter.Substring(0, 1) = "-" Then
                                oppstarter = Visitorstarters.Item(1, 10).Value
                                If oppstarter.Substring(0, 1) = "-" Then
                                    oppstarter = Visitorstarters.Item(1, 5).Value
                                    If oppstarter.Substring(0, 1) = "-" Then oppstarter = Visitorstarters.Item(1, 4).Value
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Opposing player for the visitor kick, read from the home grid. Names beginning with
            ' "-" fall back through rows 7, 10, 9 and then 8. Row 8 is taken without a check, and
            ' every cell read must be non-empty for Substring(0, 1).
            oppstarterposition = homestarters.Item(1, opptarget).Value
            If oppstarterposition.Substring(0, 1) = "-" Then
                oppstarterposition = homestarters.Item(1, 7).Value
                If oppstarterposition.Substring(0, 1) = "-" Then
                    oppstarterposition = homestarters.Item(1, 10).Value
                    If oppstarterposition.Substring(0, 1) = "-" Then
                        oppstarterposition = homestarters.Item(1, 9).Value
                        If oppstarterposition.Substring(0, 1) = "-" Then oppstarterposition = homestarters.Item(1, 8).Value
                    End If
                End If
            End If
        Else
            ' Home possession mirrors the visitor branch: the keeper, and the teammate with its
            ' fallback order 8, 7, 9, 6, 10, 5, 4, come from homestarters.
            pitcher = homestarters.Item(1, 0).Value
            oppstarter = homestarters.Item(1, cross).Value
            If oppstarter.Substring(0, 1) = "-" Then
                oppstarter = homestarters.Item(1, 8).Value
                If oppstarter.Substring(0, 1) = "-" Then
                    oppstarter = homestarters.Item(1, 7).Value
                    If oppstarter.Substring(0, 1) = "-" Then
                        oppstarter = homestarters.Item(1, 9).Value
                        If oppstarter.Substring(0, 1) = "-" Then
                            oppstarter = homestarters.Item(1, 6).Value
                            If oppstarter.Substring(0, 1) = "-" Then
                                oppstarter = homestarters.Item(1, 10).Value
                                If oppstarter.Substring(0, 1) = "-" Then
                                    oppstarter = homestarters.Item(1, 5).Value
                                    If oppstarter.Substring(0, 1) = "-" Then oppstarter = homestarters.Item(1, 4).Value
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' The opponent for a home kick comes from Visitorstarters, with the same fallback rows
            ' 7, 10, 9, 8 as the visitor branch.
            oppstarterposition = Visitorstarters.Item(1, opptarget).Value
            If oppstarterposition.Substring(0, 1) = "-" Then
                oppstarterposition = Visitorstarters.Item(1, 7).Value
                If oppstarterposition.Substring(0, 1) = "-" Then
                    oppstarterposition = Visitorstarters.Item(1, 10).Value
                    If oppstarterposition.Substring(0, 1) = "-" Then
                        oppstarterposition = Visitorstarters.Item(1, 9).Value
                        If oppstarterposition.Substring(0, 1) = "-" Then oppstarterposition = Visitorstarters.Item(1, 8).Value
                    End If
                End If
            End If
        End If
        ' Picks one of the four wordings used in every case below. The wording changes only the
        ' text; the state changes within a case are the same for all four.
        pitchtype = Dice.Next(1, 5)
        ' Outcomes that keep possession set FACrollaction and leave clockrun True. Shot outcomes
        ' set shotaction and stop the clock instead. Turnovers hand over possession and credit
        ' oppstarterposition as assistor1 rather than oppstarter.
        Select Case goalkicktype
            Case 1 '- SHORT PASS -
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " sends a crisp pass up to " & oppstarter & "..."
                    Case 2
                        pbp.Text = pitcher & " boots it up the field to " & oppstarter & "..."
                    Case 3
                        pbp.Text = pitcher & " sends a pass up to " & oppstarter & "..."
                    Case 4
                        pbp.Text = pitcher & " boots a pass upfield to " & oppstarter & "..."
                End Select
                ' Short pass keeps possession in zone 3, or zone 6 for the home side.
                If vpossession = True Then
                    zone = 3
                Else
                    zone = 6
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = oppstarter
            ' The defender steals the kick and shoots at once. Possession flips first, then zone 3
            ' or 6 is set: the kicker's own defensive third, where the shot is taken.
            Case 2, 3 '- ASSISTED SHOT -
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " kicks a weak ball, intercepted by " & oppstarterposition & "!... " & oppstarterposition & " turns and fires!"
                    Case 2
                        pbp.Text = pitcher & " boots it up the field, taken away by " & oppstarterposition & "!... " & oppstarterposition & " races in for the shot!"
                    Case 3
                        pbp.Text = pitcher & " sends a pass up to " & oppstarter & ", but it's a bad ball! " & oppstarterposition & " takes it away and FIRES a shot!"
                    Case 4
                        pbp.Text = pitcher & " boots a bad pass! Taken away by " & oppstarterposition & "!... Racing in!... Looks and SHOOTS!"
                End Select
                ' The If has already chosen its branch, so zone still follows the kicking side
                ' even though balltohom or balltovis has just changed vpossession.
                If vpossession = True Then
                    balltohom()
                    zone = 3
                Else
                    balltovis()
                    zone = 6
                End If
                ' shotaction is set and clockrun cleared rather than setting FACrollaction, so the
                ' shot is resolved next instead of a roll for the following play.
                shotaction = True
                changezonegraphic()
                clockrun = False
                assistor1 = oppstarterposition
            ' Four values out of 36 give a midfield reception, zone 4 or 5, with the kicker's team
            ' keeping the ball.
            Case 4, 5, 6, 7 '- SHORT MIDDLE -
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " crushes the goal kick downfield... chested down by " & oppstarter & "..."
                    Case 2
                        pbp.Text = pitcher & " boots a deep ball near midfield... " & oppstarter & " gaining possession..."
                    Case 3
                        pbp.Text = pitcher & " sends the goal kick sailing up near midfield... " & oppstarter & " comes away with control..."
                    Case 4
                        pbp.Text = pitcher & " fires the goal kick downfield... " & oppstarterposition & " and " & oppstarter & " battle near midfield... Taken by " & oppstarter & "..."
                End Select
                If vpossession = True Then
                    zone = 4
                Else
                    zone = 5
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = oppstarter
            ' Deep kicks land one zone past midfield: zone 5 for visitors, 4 for home. The
            ' homeroad rules move several draws into this case (9) or out of it (8, 9, 10).
            Case 8, 9, 10, 11 '- FAR MIDDLE
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " crushes the goal kick DEEP downfield... Across the center line!... Chested down by " & oppstarter & "..."
                    Case 2
                        pbp.Text = pitcher & " boots a deep ball... Wow! Over midfield!... " & oppstarter & " gaining possession..."
                    Case 3
                        pbp.Text = pitcher & " sends the goal kick sailing!  All the way out of the zone!... " & oppstarter & " comes away with control..."
                    Case 4
                        pbp.Text = pitcher & " hammers the goal kick DEEP downfield... " & oppstarter & " somehow comes away with it!..."
                End Select
                If vpossession = True Then
                    zone = 5
                Else
                    zone = 4
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = oppstarter
            ' Same midfield zone as the short-middle case, but the ball is won by the opposing
            ' player. Possession flips and the opposing player becomes assistor1.
            Case 12 '- SHORT DEFENSIVE INTERCEPTION
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " crushes the goal kick downfield, but it's taken away by " & oppstarterposition & "..."
                    Case 2
                        pbp.Text = pitcher & " boots a deep ball near midfield, but it's chested down by " & oppstarterposition & "..."
                    Case 3
                        pbp.Text = pitcher & " sends the goal kick sailing up near midfield... " & oppstarterposition & " comes away with it for the defense..."
                    Case 4
                        pbp.Text = pitcher & " fires the goal kick downfield... " & oppstarterposition & " and " & oppstarter & " battle near midfield... Taken by " & oppstarterposition & " for the defense..."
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
                assistor1 = oppstarterposition
            ' Break straight to a shot in the far end: zone 8 for visitors, zone 1 for home. This
            ' is the only outcome that reaches the opposing goal zone directly.
            Case 13, 14 '- FAR BREAK
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " crushes the goal kick across the center line!... " & oppstarter & " has it alone!... Racing in with space!... " & oppstarter & " FIRES!"
                    Case 2
                        pbp.Text = pitcher & " boots a deep ball over midfield!... " & oppstarter & " has it with space!... still coming!... " & oppstarter & " SHOOTS!"
                    Case 3
                        pbp.Text = pitcher & " sends the goal kick sailing all the way out of the zone!... " & oppstarter & " has it alone!... Racing in on net!... SHOT!"
                    Case 4
                        pbp.Text = pitcher & " hammers the goal kick DEEP downfield... " & oppstarter & " somehow comes away with it in the clear!... " & oppstarter & " races in on net and SHOOTS!"
                End Select
                If vpossession = True Then
                    zone = 8
                Else
                    zone = 1
                End If
                shotaction = True
                changezonegraphic()
                clockrun = False
                assistor1 = oppstarter
            ' Same state changes and text as cases 4 to 7. The wider midfield chance comes from
            ' both case groups together, 6 of 36 draws.
            Case 15, 16 '- SHORT MIDDLE -
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " crushes the goal kick downfield... chested down by " & oppstarter & "..."
                    Case 2
                        pbp.Text = pitcher & " boots a deep ball near midfield... " & oppstarter & " gaining possession..."
                    Case 3
                        pbp.Text = pitcher & " sends the goal kick sailing up near midfield... " & oppstarter & " comes away with control..."
                    Case 4
                        pbp.Text = pitcher & " fires the goal kick downfield... " & oppstarterposition & " and " & oppstarter & " battle near midfield... Taken by " & oppstarter & "..."
                End Select
                If vpossession = True Then
                    zone = 4
                Else
                    zone = 5
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = oppstarter
            ' A turnover in the kicker's defensive third, zone 3 or 6. Possession flips and the
            ' opposing player is recorded as assistor1.
            Case 17, 18 '- REGULAR PASS TACKLED AWAY -
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " sends a crisp pass up to " & oppstarter & ", but it's taken away by " & oppstarterposition & "..."
                    Case 2
                        pbp.Text = pitcher & " boots it up the field POORLY... Taken away by " & oppstarterposition & "..."
                    Case 3
                        pbp.Text = pitcher & " sends a pass up towards " & oppstarter & ", but it's tackled away in the attacking end by " & oppstarterposition & "..."
                    Case 4
                        pbp.Text = pitcher & " boots a pass upfield to " & oppstarter & ", who loses the ball back to " & oppstarterposition & "!..."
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
                assistor1 = oppstarterposition
            ' No ball movement. The keeper is fouled and the kick is taken again, with savekick
            ' set True. foul is a separate roll: values 2 to 4 give a warning with a short
            ' whistle, and only 1 gives a card.
            Case 19 '- FOUL ON THE KEEPER, KICK AGAIN -
                foul = Dice.Next(1, 5)
                ' With an exclusive upper bound, foul ranges over 1 to 4, so a warning is three
                ' times as likely as a card.
                If foul > 1 Then
                    soundshortwhistle()
                    Select Case pitchtype
                        Case 1
                            pbp.Text = "Now the whistle blows... " & pitcher & " was being pressured by " & oppstarterposition & ", who earns a scolding from the referee..."
                        Case 2
                            pbp.Text = "Now a whistle... " & oppstarterposition & " was crowding " & pitcher & ", and after a few words with the referee " & oppstarterposition & " retreats downfield..."
                        Case 3
                            pbp.Text = "Now a whistle... " & oppstarterposition & " was in too tight on the keeper... " & oppstarterposition & " is escorted back a few yards, and we're ready for the kick again..."
                        Case 4
                            pbp.Text = "Now a whistle... " & pitcher & " was being harassed by " & oppstarterposition & ", who receives a stern warning from the referee, but no card..."
                    End Select
                Else
                    soundlongwhistle()
                    Select Case pitchtype
                        Case 1
                            pbp.Text = "Now the whistle blows... " & pitcher & " was being pressured by " & oppstarterposition & ", who won't stand for that!  The card comes out!"
                        Case 2
                            pbp.Text = "Now a whistle... " & oppstarterposition & " was crowding " & pitcher & ", and after a few words with the referee " & oppstarterposition & " is carded!"
                        Case 3
                            pbp.Text = "Now a whistle... " & oppstarterposition & " was in too tight on the keeper... " & oppstarterposition & " shares a few too many words, and is carded!"
                        Case 4
                            pbp.Text = "Now a whistle... " & pitcher & " was being harassed by " & oppstarterposition & ", who quickly draws a card from the referee!"
                    End Select
                    ' The foul is charged to the side without the ball. On a visitor kick the home
                    ' player is carded, and the home fouls and yellows rise by one and are shown
                    ' on their scoreboard labels.
                    If vpossession = True Then
                        hcarded1 = oppstarterposition
                        ' Only one carded slot is filled per booking. The other three are blanked
                        ' so no earlier name carries into cardtime.
                        vcarded1 = ""
                        hcarded2 = ""
                        vcarded2 = ""
                        hfouls += 1
                        hfoulssb.Text = hfouls.ToString
                        hfoulssb.Refresh()
                        hyellows += 1
                        hyellowsb.Text = hyellows.ToString
                        hyellowsb.Refresh()
                    Else
                        vcarded1 = oppstarterposition
                        hcarded1 = ""
                        hcarded2 = ""
                        vcarded2 = ""
                        vfouls += 1
                        vfoulssb.Text = vfouls.ToString
                        vfoulssb.Refresh()
                        vyellows += 1
                        vyellowsb.Text = vyellows.ToString
                        vyellowsb.Refresh()
                    End If
                    ' cardtime runs after the tallies and carded names are set, so it sees this
                    ' booking.
                    cardtime()
                End If
                ' refstoppage counts every keeper foul, whether it ended in a warning or a card.
                refstoppage += 1
                ' The ball goes back to the kicking side's own end: zone 1 for visitors, 8 for
                ' home, the opposite ends from where their far breaks finish. The clock stays
                ' stopped for the retaken kick.
                If vpossession = True Then
                    zone = 1
                Else
                    zone = 8
                End If
                clockrun = False
                savekick = True
            ' Short roll-outs keep the ball in zone 2 or 7, the kicking side's area next to the
            ' goal zone.
            Case 20, 21, 22, 23 '- SHORT ROLL OUT -
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " rolls the ball out to " & oppstarter & ", just right of the box..."
                    Case 2
                        pbp.Text = pitcher & " rolls the ball to " & oppstarter & ", just left of the box..."
                    Case 3
                        pbp.Text = pitcher & " tosses the ball to " & oppstarter & ", right of the box..."
                    Case 4
                        pbp.Text = pitcher & " tosses the ball to " & oppstarter & ", left of the box..."
                End Select
                If vpossession = True Then
                    zone = 2
                Else
                    zone = 7
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = oppstarter
            ' Holding before a short distribution ends in the same zone 2 or 7 and the same flags
            ' as a roll-out.
            Case 24 '- HOLD AND DISTRIBUTE -
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " holds the ball, shouts some instructions, the distributes to " & oppstarter & "..."
                    Case 2
                        pbp.Text = pitcher & " holds the ball, directs the defenders, then passes to " & oppstarter & "..."
                    Case 3
                        pbp.Text = pitcher & " holds the ball, barks some signals, then rolls the ball out to " & oppstarter & "..."
                    Case 4
                        pbp.Text = pitcher & " holds the ball, waiting for the players to clear, then tosses to " & oppstarter & "..."
                End Select
                If vpossession = True Then
                    zone = 2
                Else
                    zone = 7
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = oppstarter
            ' Throws upfield reach zone 3 or 6. Cases 25 to 29 differ only in wording, so together
            ' they give 5 of 36 draws for this result.
            Case 25, 26, 27 '- THROW UPFIELD -
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " lobs a pass downfield to " & oppstarter & "..."
                    Case 2
                        pbp.Text = pitcher & " makes a strong throw up the field to " & oppstarter & "..."
                    Case 3
                        pbp.Text = pitcher & " throws a long ball upfield to " & oppstarter & "..."
                    Case 4
                        pbp.Text = pitcher & " lobs a pass out to " & oppstarter & "..."
                End Select
                If vpossession = True Then
                    zone = 3
                Else
                    zone = 6
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = oppstarter
            ' Stronger wording, but the same zone and flags as cases 25 to 27.
            Case 28, 29 '- STRONG THROW UPFIELD -
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " hurls the ball downfield to " & oppstarter & "..."
                    Case 2
                        pbp.Text = pitcher & " makes a strong sidearm throw up the field to " & oppstarter & "..."
                    Case 3
                        pbp.Text = pitcher & " throws a great ball upfield to " & oppstarter & "..."
                    Case 4
                        pbp.Text = pitcher & " lobs a strong pass out to " & oppstarter & "..."
                End Select
                If vpossession = True Then
                    zone = 3
                Else
                    zone = 6
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = oppstarter
            ' A held-then-long kick gets to midfield, zone 4 or 5, without the deeper carry of
            ' cases 8 to 11.
            Case 30, 31, 32 '- LONG GOAL KICK -
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " holds the ball while attackers swarm nearby... Now " & pitcher & " crushes a ball downfield, where it's taken by " & oppstarter & "..."
                    Case 2
                        pbp.Text = pitcher & " holds the ball while the players clear, then crushes a ball close to midfield and " & oppstarter & "..."
                    Case 3
                        pbp.Text = pitcher & " holds the ball while the attackers retreat, then blasts one downfield... " & oppstarter & "..."
                    Case 4
                        pbp.Text = pitcher & " holds the ball while the attackers retreat, then hammers one close to midfield... chested down by " & oppstarter & "..."
                End Select
                If vpossession = True Then
                    zone = 4
                Else
                    zone = 5
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = oppstarter
            ' Despite the deeper wording, the zone is still 4 or 5, the same as the long goal
            ' kick.
            Case 33 '- DOMINANT GOAL KICK -
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " sends a LONG downfield to " & oppstarter & ", who has it close to midfield..."
                    Case 2
                        pbp.Text = pitcher & " sidearms the ball DEEP downfield... it bounces once, and is picked up by " & oppstarter & "..."
                    Case 3
                        pbp.Text = pitcher & " throws a great ball DEEP--almost out of the defensive end--" & oppstarter & " chests it down and controls..."
                    Case 4
                        pbp.Text = pitcher & " lobs a LONG throw out to " & oppstarter & "... Taken with space near the center stripe..."
                End Select
                If vpossession = True Then
                    zone = 4
                Else
                    zone = 5
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = oppstarter
            ' Short distribution lost near goal. Possession flips in zone 2 or 7, the turnover
            ' closest to the kicker's goal. Draw 34 is turned into 9 when homeroad leans strongly
            ' toward the kicker.
            Case 34, 35 '- REGULAR PASS TACKLED AWAY - 
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " throws the ball back into play, but it's taken away by " & oppstarterposition & "!..."
                    Case 2
                        pbp.Text = pitcher & " rolls the ball out, but it takes a funny bounce! Taken away by " & oppstarterposition & "!..."
                    Case 3
                        pbp.Text = pitcher & " sends a pass up towards " & oppstarter & ", but it's a bad throw! Tackled away by " & oppstarterposition & "!..."
                    Case 4
                        pbp.Text = pitcher & " passes it short to " & oppstarter & ", who loses the ball back to " & oppstarterposition & "! Oh my!..."
                End Select
                If vpossession = True Then
                    balltohom()
                    zone = 2
                Else
                    balltovis()
                    zone = 7
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = oppstarterposition
            ' Repeats case 24, so hold-and-distribute covers 2 of 36 draws.
            Case 36 '- HOLD AND DISTRIBUTE -
                Select Case pitchtype
                    Case 1
                        pbp.Text = pitcher & " holds the ball, shouts some instructions, the distributes to " & oppstarter & "..."
                    Case 2
                        pbp.Text = pitcher & " holds the ball, directs the defenders, then passes to " & oppstarter & "..."
                    Case 3
                        pbp.Text = pitcher & " holds the ball, barks some signals, then rolls the ball out to " & oppstarter & "..."
                    Case 4
                        pbp.Text = pitcher & " holds the ball, waiting for the players to clear, then tosses to " & oppstarter & "..."
                End Select
                If vpossession = True Then
                    zone = 2
                Else
                    zone = 7
                End If
                changezonegraphic()
                clockrun = True
                FACrollaction = True
                assistor1 = oppstarter
        End Select
    End Sub
    ''' <summary>
    ''' Hands the ball to the home side. It relabels the possession banner with hraw(0) in upper
    ''' case, copies homename's colors, and clears vpossession. Callers in savekickaction set zone
    ''' afterwards in the kicking side's terms.
    ''' </summary>
    Private Sub balltohom()
        possession.Text = "POSSESSION: " & hraw(0).ToUpper
        possession.ForeColor = homename.ForeColor
        possession.BackColor = homename.BackColor
        ' Other code that branches on vpossession after this call treats the home side as holding
        ' the ball. Refresh then repaints the banner at once instead of waiting for the next
        ' paint.
        vpossession = False
        possession.Refresh()
    End Sub
End Class
