' Simulates one attacking pass for whichever side has the ball and turns a random roll into a
' narrated outcome: a foul, a booking, a throw-in, an offside, a breakaway shot, a red card with a
' penalty, or an injury. Form2's shared fields carry the state in and out: vpossession and zone
' choose the sides and the place, attacker, defender and assistor1 name the players, and the foul,
' yellow and red counters feed their scoreboard labels. nameattackerdefender runs first, then any
' blank or unusable player is redrawn, then changezonegraphic, then the outcome switch. Each
' outcome writes pbp, usually Matchsummary too, and leaves flags such as DKaction, IDKaction,
' FACrollaction, shotaction or pkpre0 and a clockrun setting for the next step. A name beginning
' with "-" is skipped by every pick here, and this method adds that prefix when a player is sent
' off or injured.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The method takes no arguments and returns nothing; it works only through Form2 fields and
    ''' controls. The order inside matters: players are named and repaired before changezonegraphic
    ''' and the outcome switch, because every branch builds its text from attacker, defender and
    ''' assistor1. rollb picks one of 36 equally likely outcomes. rolla is a separate roll that
    ''' splits several of those outcomes into a whistle band and a play-on or card band.
    ''' </summary>
    Sub pass1waction()
        ' rolla spans 1 to 100, using the same bounds as injuryroll below. It is read only in
        ' outcomes 15 to 26, where thresholds such as "below 51" or "below 67" cut it into
        ' percentage bands.
        Dim rolla As Integer = Dice.Next(1, 101)
        ' rollb spans 1 to 36, one value per Case below. A range such as 6 To 11 is therefore
        ' chosen 6 times in 36, or one pass in six.
        Dim rollb As Integer = Dice.Next(1, 37)
        Dim hstarter As Integer
        Dim vstarter As Integer
        Dim dfender As Integer
        Dim afender As Integer
        Dim vhax As String
        Dim hhax As String
        Dim assistoraction As Integer
        Dim assistorstay As Integer
        Dim switcher1 As Integer
        Dim switcher2 As Integer
        Dim switcher3 As Integer
        ' nameattackerdefender runs first and may already fill attacker and defender. The blocks
        ' below only step in when a name comes back blank or unusable.
        nameattackerdefender()
        ' When no attacker was named, one is drawn from the side in possession. With vpossession
        ' True the visitors attack, so the pick reads Visitorstarters; otherwise it reads
        ' homestarters.
        If attacker = " " Or attacker = "" Then
            If vpossession = True Then
                ' Do Until tests before each pass, so the body runs only while the name is blank,
                ' a single space, starts with "-", or equals the passer assistor1. This block is
                ' entered only with a blank attacker, so at least one draw happens. The loop needs
                ' at least one eligible row among 3 to 10 to finish.
                Do Until Microsoft.VisualBasic.Left(attacker, 1) <> "-" And _
                 attacker <> assistor1 And _
                  attacker <> " " And _
                   attacker <> ""
                    ' Grid cells are indexed column first, so Visitorstarters(1, vstarter) is
                    ' column 1 of row vstarter. The draw covers rows 3 to 10, which keeps rows 0
                    ' to 2 out of the attacker pick.
                    vstarter = Dice.Next(3, 11)
                    attacker = Visitorstarters(1, vstarter).Value
                Loop
            Else
                Do Until Microsoft.VisualBasic.Left(attacker, 1) <> "-" And _
                 attacker <> assistor1 And _
                  attacker <> " " And _
                   attacker <> ""
                    hstarter = Dice.Next(3, 11)
                    attacker = homestarters(1, hstarter).Value
                Loop
            End If
        End If
        ' The defender comes from the side without the ball, so the grids swap. With the visitors
        ' in possession, the defender is read from homestarters.
        If defender = " " Or defender = "" Then
            If vpossession = True Then
                ' The exit rule is the same as in the attacker loop, including the comparison with
                ' assistor1. It needs at least one eligible row among 1 to 6 to finish.
                Do Until Microsoft.VisualBasic.Left(defender, 1) <> "-" And _
                 defender <> assistor1 And _
                  defender <> " " And _
                   defender <> ""
                    ' Defenders are drawn only from rows 1 to 6, a different band from the
                    ' attackers' rows 3 to 10. Rows 3 to 6 can supply either role, depending on
                    ' which side is attacking.
                    dfender = Dice.Next(1, 7)
                    defender = homestarters(1, dfender).Value
                Loop
            Else
                Do Until Microsoft.VisualBasic.Left(defender, 1) <> "-" And _
                 defender <> assistor1 And _
                  defender <> " " And _
                   defender <> ""
                    afender = Dice.Next(1, 7)
                    defender = Visitorstarters(1, afender).Value
                Loop
            End If
        End If
        ' hhax takes element 0 of the raw array for the side in possession, and vhax takes it for
        ' the defending side. For example, vpossession True gives hhax = vraw(0) and vhax =
        ' hraw(0). The commentary uses them as side labels, as in the obstruction and restart
        ' lines.
        If vpossession = True Then
            hhax = vraw(0)
            vhax = hraw(0)
        Else
            hhax = hraw(0)
            vhax = vraw(0)
        End If
        switcher1 = Dice.Next(1, 6)


        ' assistor copies the passer only when assistor1 holds something. With assistor1 empty,
        ' the previous assistor value is kept.
        If Not assistor1 = "" Then
            assistor = assistor1
        End If
        If vpossession = True Then
            zone = zone
            ' A second check runs whether or not an attacker was just drawn. If the attacker is
            ' marked with "-" or is the passer, a new one is drawn from rows 3 to 10. This loop
            ' does not test for blanks, so it can stop on a blank cell; that is why Case 1 still
            ' handles a blank attacker.
            Do Until Microsoft.VisualBasic.Left(attacker, 1) <> "-" And _
             attacker <> assistor1
                assistorstay = Dice.Next(3, 11)
                attacker = Visitorstarters(1, assistorstay).Value
            Loop
        Else
            zone = zone
            Do Until Microsoft.VisualBasic.Left(attacker, 1) <> "-" And _
             attacker <> assistor1
                assistoraction = Dice.Next(3, 11)
                attacker = homestarters(1, assistoraction).Value
            Loop
        End If
        ' changezonegraphic runs once the players are settled and before the outcome. Case 26
        ' calls it again whenever it moves zone.
        changezonegraphic()
        ' Each Case sets a complete outcome: the commentary in pbp, the counters, whether the ball
        ' changes sides, who becomes assistor1 for the next pass, whether the clock keeps running,
        ' and which follow-up flag is raised.
        Select Case rollb
            Case 1
                ' And binds tighter than Or in VB, so the condition reads as three alternatives,
                ' each needing a named defender: attacker equal to the passer, attacker empty, or
                ' attacker a single space. In every one, the passer carries the ball alone and is
                ' the player fouled.
                If assistor1 = attacker And defender <> "" And defender <> " " _
                   Or attacker = "" And defender <> "" And defender <> " " _
                   Or attacker = " " And defender <> "" And defender <> " " Then
                    soundlongwhistle()
                    pbp.Text = assistor1 & " races ahead, and is tackled HARD by " & defender & "! There's the whistle, and " & defender & " will be booked for the dangerous play!"
                    Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                    Matchsummary.Refresh()
                    ' With the visitors attacking, the booked defender is a home player. hcarded1
                    ' gets the name and the home foul and yellow counts each rise by one; the Else
                    ' mirrors this for the visitors. Each counter is copied into its label and
                    ' refreshed at once, so the scoreboard is current before cardtime runs.
                    If vpossession = True Then
                        hcarded1 = defender
                        ' The other three carded slots are cleared, so exactly one slot holds a
                        ' name when cardtime is called. A later booking overwrites the slots
                        ' rather than adding to them.
                        vcarded1 = ""
                        hcarded2 = ""
                        vcarded2 = ""
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls.ToString
                        hfoulssb.Refresh()
                        hyellows = hyellows + 1
                        hyellowsb.Text = hyellows.ToString
                        hyellowsb.Refresh()
                    Else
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
                    ' Here, as in every booking below that calls it, cardtime comes after the
                    ' carded slots and counters are set, so it sees the finished state of the
                    ' booking.
                    cardtime()
                    ' A booking stops the phase. IDKaction is raised, both shoot buttons are
                    ' hidden, the clock stops and refstoppage grows by one.
                    IDKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    clockrun = False
                    refstoppage = refstoppage + 1
                    assistor1 = assistor1
                ElseIf Not attacker = "" And Not attacker = " " And Not defender = "" And Not defender = " " Then
                    ' Both players are named, so the pass reaches the attacker before the hard
                    ' tackle. Unlike the branch above, the fouled receiver becomes assistor1, so
                    ' the next pass starts from the player who was fouled.
                    soundlongwhistle()
                    pbp.Text = assistor1 & " passes to " & attacker & ", who's tackled HARD by " & defender & "! There's the whistle! " & defender & " will be booked for the dangerous play!"
                    Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                    Matchsummary.Refresh()
                    If vpossession = True Then
                        hcarded1 = defender
                        vcarded1 = ""
                        hcarded2 = ""
                        vcarded2 = ""
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls.ToString
                        hfoulssb.Refresh()
                        hyellows = hyellows + 1
                        hyellowsb.Text = hyellows.ToString
                        hyellowsb.Refresh()
                    Else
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
                    cardtime()
                    IDKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    clockrun = False
                    refstoppage = refstoppage + 1
                    assistor1 = attacker
                ElseIf (attacker = " " Or attacker = "") And (defender = "" Or defender = " ") Then
                    ' With neither an attacker nor a defender named, the passer simply runs on.
                    ' Nothing goes to Matchsummary, the clock keeps running and FACrollaction is
                    ' raised instead of a stoppage flag.
                    pbp.Text = assistor1 & " races it up alone " & attacker & "..."
                    clockrun = True
                    FACrollaction = True
                ElseIf attacker <> " " And attacker <> "" And (defender = "" Or defender = " ") Then
                    ' A named attacker with no defender is an unopposed pass. assistor1 moves to
                    ' the receiver and play continues as in the branch above.
                    pbp.Text = assistor1 & " passes it up to " & attacker & "..."
                    assistor1 = attacker
                    clockrun = True
                    FACrollaction = True
                End If
                ' Only the first two branches of Case 1 write to Matchsummary; the open-play
                ' branches update pbp alone.
                pbp.Refresh()
            ' Case 2 is an obstruction call. switcher2 takes 1 or 2, so each variant comes up half
            ' the time.
            Case 2
                switcher2 = Dice.Next(1, 3)
                ' switcher2 = 1 blames the side in possession, named by hhax. The ball goes to the
                ' defenders, their new passer is drawn, and the foul is charged to the side that
                ' lost the ball.
                If switcher2 = 1 Then
                    soundshortwhistle()
                    pbp.Text = assistor1 & " passes it up, but we have a whistle... The referee is signalling obstruction on " & hhax & "! A tough, but fair call..."
                    If vpossession = True Then
                        balltohom()
                        ' assistor1 is set to "-" first so that the pre-tested loop below must run
                        ' at least once and pick a fresh passer from the side that now has the
                        ' ball.
                        assistor1 = "-"
                        Do Until Microsoft.VisualBasic.Left(assistor1, 1) <> "-" And assistor1 <> "" And assistor1 <> " "
                            ' The new passer may come from any row from 1 to 10, a wider band than
                            ' the attacker and defender picks.
                            switcher3 = Dice.Next(1, 11)
                            assistor1 = homestarters(1, switcher3).Value
                        Loop
                        ' The foul belongs to the obstructing side: vfouls when the visitors had
                        ' the ball, hfouls in the Else.
                        vfouls = vfouls + 1
                        vfoulssb.Text = vfouls.ToString
                        vfoulssb.Refresh()
                    Else
                        balltovis()
                        assistor1 = "-"
                        Do Until Microsoft.VisualBasic.Left(assistor1, 1) <> "-" And assistor1 <> "" And assistor1 <> " "
                            switcher3 = Dice.Next(1, 11)
                            assistor1 = Visitorstarters(1, switcher3).Value
                        Loop
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls.ToString
                        hfoulssb.Refresh()
                    End If
                    IDKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    clockrun = False
                    shooth.Visible = False
                    shootv.Visible = False
                    NEXTBUTTON.Enabled = True
                Else
                    ' switcher2 = 2 blames the defending side, named by vhax. Its foul count
                    ' rises, while possession and assistor1 stay as they were.
                    soundshortwhistle()
                    pbp.Text = assistor1 & " passes it up, but we have a whistle... The referee is signalling obstruction on " & vhax & "! A tough, but fair call..."
                    If vpossession = True Then
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls.ToString
                        hfoulssb.Refresh()
                    Else
                        vfouls = vfouls + 1
                        vfoulssb.Text = vfouls.ToString
                        vfoulssb.Refresh()
                    End If
                    IDKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    clockrun = False
                    shooth.Visible = False
                    shootv.Visible = False
                    NEXTBUTTON.Enabled = True
                End If
                ' Both obstruction variants share this logging after the If, so either message
                ' reaches the summary.
                Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()
            ' Cases 3, 4 and 5, three chances in 36, put the ball out of touch. Possession changes
            ' sides, throwin is raised and the clock keeps running. This is the only outcome here
            ' that calls Delay and enablesubs, and it logs nothing to Matchsummary and leaves
            ' NEXTBUTTON unchanged.
            Case 3, 4, 5
                soundshortwhistle()
                pbp.Text = assistor1 & " passes it up, but it's over the touch line and out of play."
                pbp.Refresh()
                shooth.Visible = False
                shootv.Visible = False
                If vpossession = True Then
                    balltohom()
                Else
                    balltovis()
                End If
                shootv.Visible = False
                shooth.Visible = False
                throwin = True
                ' Delay gets twice speeed. For example, a speeed of 500 passes 1000, in whatever
                ' unit Delay uses, before substitutions are enabled.
                Delay(speeed * 2)
                enablesubs()
                clockrun = True
            ' Case 6 To 11, one pass in six, is a plain foul by the defender. The inner Select
            ' only chooses the wording, and every variant leads to the same state change below.
            Case 6 To 11
                soundshortwhistle()
                Select Case rollb
                    Case 6
                        pbp.Text = assistor1 & " passes to " & attacker & ", who goes up for it against " & defender & "... There's a whistle, " & defender & " was all over the attacker's back, and is called for the foul."
                    Case 7
                        pbp.Text = assistor1 & " passes to " & attacker & ", who goes down! A whistle! " & defender & " had a " & _
                           "handful of jersey on the attacker, and the ref was keen to call the foul!"
                    Case 8
                        pbp.Text = assistor1 & " passes to " & attacker & ", who's DROPPED by a hard tackle from " & defender & "!... " & _
                          "There's the whistle, and the foul is called!"
                    Case 9
                        pbp.Text = assistor1 & " passes to " & attacker & ", who is HAULED down immediately by " & defender & "... There's the whistle, and the foul! Poor defense from " & defender & "..."
                    Case 10
                        pbp.Text = assistor1 & " passes to " & attacker & ", who chests it down and takes a hard shove from " & defender & "... There's a whistle, the ref is calling that foul!"
                    Case 11
                        pbp.Text = assistor1 & " passes to " & attacker & ", who is tripped by " & defender & "... There's the whistle, and the foul is called!"
                End Select
                pbp.Refresh()
                ' The foul goes to the side without the ball, so with the visitors attacking
                ' hfouls rises.
                If vpossession = True Then
                    hfouls = hfouls + 1
                    hfoulssb.Text = hfouls.ToString
                    hfoulssb.Refresh()
                Else
                    vfouls = vfouls + 1
                    vfoulssb.Text = vfouls.ToString
                    vfoulssb.Refresh()
                End If
                ' Possession stays with the attackers, and the fouled receiver becomes the next
                ' passer. This kind of foul raises DKaction, not IDKaction.
                assistor1 = attacker
                DKaction = True
                shooth.Visible = False
                shootv.Visible = False
                clockrun = False
                Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()
                NEXTBUTTON.Enabled = True
            ' Cases 12 To 14 are a foul by the attacker. The foul is charged to the side in
            ' possession and the ball goes the other way, which is why the home count is tested on
            ' vpossession = False.
            Case 12 To 14
                soundshortwhistle()
                Select Case rollb
                    Case 12
                        pbp.Text = assistor1 & " passes to " & attacker & ", who goes up for it against " & defender & _
                            "... There's a whistle, " & attacker & " pulled the defender down for the foul! We go the other way!"
                    Case 13
                        pbp.Text = assistor1 & " passes to " & attacker & ", who takes down " & defender & "! There's the whistle--foul on " & attacker & " for the elbows, and we go the other way!"
                    Case 14
                        pbp.Text = assistor1 & " passes to " & attacker & ", who runs right THROUGH " & defender & "!... There's the whistle, and the foul! No excuse for an attacker to be out of control like that!"
                End Select
                pbp.Refresh()
                ' With vpossession False the home side had the ball, so the home foul count rises
                ' and balltovis is called. The Else is the mirror case with balltohom.
                If vpossession = False Then
                    hfouls = hfouls + 1
                    hfoulssb.Text = hfouls.ToString
                    hfoulssb.Refresh()
                    balltovis()
                Else
                    vfouls = vfouls + 1
                    vfoulssb.Text = vfouls.ToString
                    vfoulssb.Refresh()
                    balltohom()
                End If
                ' The fouled defender becomes assistor1 because that side now has the ball.
                assistor1 = defender
                DKaction = True
                shooth.Visible = False
                shootv.Visible = False
                clockrun = False
                Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()
                NEXTBUTTON.Enabled = True
            ' Cases 15 to 17 split on rolla. Values 1 to 50 are a called foul by the defender, and
            ' 51 to 100 are play on with the defender winning the ball. Traced through, a called
            ' foul from these three values occurs with chance 3/36 × 50/100 = 1/24, about 4 passes
            ' in 100.
            Case 15 To 17
                If rolla < 51 Then
                    soundshortwhistle()
                    shooth.Visible = False
                    shootv.Visible = False
                    ' The whistle band is cut again for wording only: 1 to 16, 17 to 32, and 33 to
                    ' 50.
                    If rolla < 17 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is tripped by " & defender & "! There's the whistle for the foul!"
                    ElseIf rolla < 33 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is felled by " & defender & "! A nasty slide tackle, and there's the whistle!"
                    Else
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is taken down by " & defender & "! There's the whistle! A hard and foolish challenge!"
                    End If
                    pbp.Refresh()
                    clockrun = False
                    DKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    assistor1 = attacker
                    If vpossession = True Then
                        hfouls = hfouls + 1
                        ' Text is given the Integer directly here and in later Cases, relying on
                        ' VB's implicit conversion, where Case 1 used ToString. Either way the
                        ' label shows the same digits.
                        hfoulssb.Text = hfouls
                        hfoulssb.Refresh()
                    Else
                        vfouls = vfouls + 1
                        vfoulssb.Text = vfouls
                        vfoulssb.Refresh()
                    End If
                Else
                    ' In the play-on band the wording comes from 51 to 66, 67 to 83, and 84 to
                    ' 100. No foul is counted. The ball changes sides, the defender becomes
                    ' assistor1, the clock keeps running and FACrollaction is raised, as in open
                    ' play.
                    If rolla < 67 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is tripped by " & defender & "! No call! The ref calls it a clean tackle as " & defender & " takes it away!"
                    ElseIf rolla < 84 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is DROPPED by " & defender & "! A chippy tackle, but there's NO call! " & defender & " comes away with it!"
                    Else
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is taken down by " & defender & "! The referee says play on! " & defender & " comes away with it!"
                    End If
                    pbp.Refresh()
                    clockrun = True
                    FACrollaction = True
                    assistor1 = defender
                    If vpossession = True Then
                        balltohom()
                    Else
                        balltovis()
                    End If
                End If
                NEXTBUTTON.Enabled = True
            ' Cases 18 and 19 lean further toward the whistle. rolla 1 to 66 is a foul on the
            ' defender, and 67 to 100 is play on with the defender taking the ball.
            Case 18 To 19
                If rolla < 67 Then
                    shooth.Visible = False
                    shootv.Visible = False
                    soundshortwhistle()
                    ' The wording bands are 1 to 21, 22 to 44 and 45 to 66 for the foul, and 67 to
                    ' 77, 78 to 88 and 89 to 100 for play on below.
                    If rolla < 22 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is dropped by " & defender & " on a rough tackle! There's the whistle for the foul!"
                    ElseIf rolla < 45 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is tackled hard by " & defender & "! There's the whistle for the foul!"
                    Else
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is taken down on a rough tackle by " & defender & "! There's the whistle for the foul!"
                    End If
                    pbp.Refresh()
                    clockrun = False
                    DKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    assistor1 = attacker
                    If vpossession = True Then
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls
                        hfoulssb.Refresh()
                    Else
                        vfouls = vfouls + 1
                        vfoulssb.Text = vfouls
                        vfoulssb.Refresh()
                    End If
                Else
                    If rolla < 78 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is dropped by " & defender & "! No call! " & defender & " takes it away!"
                    ElseIf rolla < 89 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is tackled hard by " & defender & "! NO call! " & defender & " comes away with it!"
                    Else
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is taken down on a hard tackle by " & defender & "! The referee says play on! " & defender & " has it!"
                    End If
                    pbp.Refresh()
                    clockrun = True
                    FACrollaction = True
                    assistor1 = defender
                    If vpossession = True Then
                        balltohom()
                    Else
                        balltovis()
                    End If
                End If
                NEXTBUTTON.Enabled = True
            ' Cases 20 to 22 use the same 66/34 split as 18 and 19. Here the upper band is a
            ' yellow card for the defender instead of play on.
            Case 20 To 22
                shooth.Visible = False
                shootv.Visible = False
                ' rolla 1 to 66 gives a plain foul on the defender with the same follow-up as
                ' Cases 15 to 19: the clock stops, DKaction is raised and the receiver becomes
                ' assistor1.
                If rolla < 67 Then
                    soundshortwhistle()
                    If rolla < 22 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is dropped by " & defender & "! A sloppy tackle, and there's the whistle for the foul!"
                    ElseIf rolla < 45 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is held up by " & defender & "... and there's the whistle for the foul!"
                    Else
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is SHOVED by " & defender & "! Not on this referee's pitch! There's the whistle for the foul!"
                    End If
                    pbp.Refresh()
                    clockrun = False
                    DKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    assistor1 = attacker
                    If vpossession = True Then
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls
                        hfoulssb.Refresh()
                    Else
                        vfouls = vfouls + 1
                        vfoulssb.Text = vfouls
                        vfoulssb.Refresh()
                    End If
                Else
                    ' In the card band the long whistle sounds and the defender is booked as in
                    ' Case 1, while the fouled attacker keeps the ball as assistor1. Unlike Case
                    ' 1, clockrun is set True here and DKaction is raised instead of IDKaction.
                    soundlongwhistle()
                    If rolla < 78 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is dropped by " & defender & "! A sloppy tackle, and there's the whistle, AND a card for the foul!"
                    ElseIf rolla < 89 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is held up by " & defender & "... and there's the whistle, OH! " & defender & " will be booked!"
                    Else
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is SHOVED down by " & defender & "! The referee won't have that! There's the whistle, and here comes the card!"
                    End If
                    pbp.Refresh()
                    clockrun = True
                    If vpossession = True Then
                        hcarded1 = defender
                        vcarded1 = ""
                        hcarded2 = ""
                        vcarded2 = ""
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls.ToString
                        hfoulssb.Refresh()
                        hyellows = hyellows + 1
                        hyellowsb.Text = hyellows.ToString
                        hyellowsb.Refresh()
                    Else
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
                    cardtime()
                    DKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    assistor1 = attacker
                    NEXTBUTTON.Enabled = True
                End If
                ' NEXTBUTTON is enabled after the If, so the foul band and the card band both end
                ' with it on.
                NEXTBUTTON.Enabled = True
            ' Case 23 is a push by the attacker. rolla 1 to 66 is a plain foul, and 67 to 100 adds
            ' a yellow card. Either way the foul is charged to the side in possession, the ball
            ' changes sides, the defender becomes assistor1 and the clock keeps running.
            Case 23
                shooth.Visible = False
                shootv.Visible = False
                If rolla < 67 Then
                    soundshortwhistle()
                    pbp.Text = assistor1 & " passes up to " & attacker & ", who is whistled for pushing down " & defender & "! " & attacker & " objects, but walks away..."
                    pbp.Refresh()
                    clockrun = True
                    DKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    assistor1 = defender
                    ' vpossession False means the home side was attacking, so the attacker's foul
                    ' goes on hfouls.
                    If vpossession = False Then
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls
                        hfoulssb.Refresh()
                    Else
                        vfouls = vfouls + 1
                        vfoulssb.Text = vfouls
                        vfoulssb.Refresh()
                    End If
                    If vpossession = True Then
                        balltohom()
                    Else
                        balltovis()
                    End If
                Else
                    soundlongwhistle()
                    pbp.Text = assistor1 & " passes up to " & attacker & ", who is whistled for pushing down " & defender & "! " & attacker & " objects, and out comes the card!"
                    pbp.Refresh()
                    If vpossession = False Then
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls
                        hfoulssb.Refresh()
                    Else
                        vfouls = vfouls + 1
                        vfoulssb.Text = vfouls
                        vfoulssb.Refresh()
                    End If
                    clockrun = True
                    ' The booked player is the attacker, so the carded slot and the yellow count
                    ' belong to the side that had the ball: hcarded1 when the home side was
                    ' attacking.
                    If vpossession = False Then
                        hcarded1 = attacker
                        vcarded1 = ""
                        hcarded2 = ""
                        vcarded2 = ""
                        hyellows = hyellows + 1
                        hyellowsb.Text = hyellows.ToString
                        hyellowsb.Refresh()
                    Else
                        vcarded1 = attacker
                        hcarded1 = ""
                        hcarded2 = ""
                        vcarded2 = ""
                        vyellows = vyellows + 1
                        vyellowsb.Text = vyellows.ToString
                        vyellowsb.Refresh()
                    End If
                    If vpossession = True Then
                        balltohom()
                    Else
                        balltovis()
                    End If
                    cardtime()
                    DKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    assistor1 = defender
                End If
                NEXTBUTTON.Enabled = True
            ' Cases 24 and 25 depend on where play is. Case 26 sets zone 8 for a visitors'
            ' breakaway and zone 1 for a home one, so the first branch covers the attacking side's
            ' last zone. There the attacker is called for pushing off and the ball changes sides.
            Case 24, 25
                ' And binds tighter than Or, so the test reads as (visitors attacking in zone 8)
                ' or (home side attacking in zone 1).
                If vpossession = True And zone = 8 Or vpossession = False And zone = 1 Then
                    soundshortwhistle()
                    pbp.Text = assistor1 & " passes up to " & attacker & ", who races in alone! There's a whistle! Oh! They say " & attacker & " pushed off to get free, and the foul is called!"
                    pbp.Refresh()
                    clockrun = True
                    DKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    assistor1 = defender
                    If vpossession = False Then
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls
                        hfoulssb.Refresh()
                        balltovis()
                    Else
                        vfouls = vfouls + 1
                        vfoulssb.Text = vfouls
                        vfoulssb.Refresh()
                        balltohom()
                    End If
                Else
                    ' In any other zone the defender fouls. rolla only chooses the wording in
                    ' bands 1 to 32, 33 to 66 and 67 to 100. The attackers keep the ball, and the
                    ' receiver becomes assistor1.
                    soundshortwhistle()
                    If rolla < 33 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is dropped by " & defender & " on a rough tackle! There's the whistle for the foul!"
                    ElseIf rolla < 67 Then
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is tackled hard by " & defender & "! There's the whistle for the foul!"
                    Else
                        pbp.Text = assistor1 & " passes up to " & attacker & ", who is taken down on a rough tackle by " & defender & "! There's the whistle for the foul!"
                    End If
                    pbp.Refresh()
                    clockrun = False
                    DKaction = True
                    shooth.Visible = False
                    shootv.Visible = False
                    assistor1 = attacker
                    If vpossession = True Then
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls
                        hfoulssb.Refresh()
                    Else
                        vfouls = vfouls + 1
                        vfoulssb.Text = vfouls
                        vfoulssb.Refresh()
                    End If
                End If
                shooth.Visible = False
                shootv.Visible = False
                NEXTBUTTON.Enabled = True
            ' Case 26 is a long through ball. rolla 1 to 67 is offside, and 68 to 100 is a
            ' breakaway that ends in a shot.
            Case 26
                If rolla < 68 Then
                    ' Before the offside restart, the zone is moved up to the 4/5 boundary when
                    ' play was still behind it for the attacking side. For example, a visitors'
                    ' attack in zone 2 becomes zone 5, and a home attack in zone 7 becomes zone 4.
                    ' Zones already past the boundary are left alone.
                    If vpossession = True And zone < 5 Then
                        zone = 5
                        changezonegraphic()
                    ElseIf vpossession = False And zone > 4 Then
                        zone = 4
                        changezonegraphic()
                    End If
                    soundshortwhistle()
                    pbp.Text = assistor1 & " sends a GREAT ball to " & attacker & ", but the flag goes up... Offsides!"
                    pbp.Refresh()
                    ' The offside gives the ball to the defenders. The defender becomes assistor1,
                    ' IDKaction is raised and the clock keeps running. This branch neither enables
                    ' NEXTBUTTON nor writes to Matchsummary.
                    If vpossession = True Then
                        balltohom()
                    Else
                        balltovis()
                    End If
                    assistor1 = defender
                    clockrun = True
                    IDKaction = True
                Else
                    ' The breakaway jumps straight to the attacking side's last zone, 8 for the
                    ' visitors and 1 for the home side, and redraws the zone graphic before the
                    ' shot text.
                    If vpossession = True Then
                        zone = 8
                    Else
                        zone = 1
                    End If
                    changezonegraphic()
                    pbp.Text = assistor1 & " sends a GREAT ball to " & attacker & ", who has nothing but space!  Alone on the breakaway! " & attacker & " SHOOTS!"
                    pbp.Refresh()
                    ' shotaction and plus1bonus are raised for what follows. The clock stops, and
                    ' the attacker becomes assistor1.
                    shotaction = True
                    plus1bonus = True
                    clockrun = False
                    assistor1 = attacker
                    Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                    Matchsummary.Refresh()
                End If
                shooth.Visible = False
                shootv.Visible = False
            ' Case 27 books both players after an elbow and an argument. Both carded1 slots are
            ' filled at once, so cardtime sees two names. The ball goes to the defenders, and
            ' assistor1 is reset to "-" rather than to a player.
            Case 27
                soundlongwhistle()
                pbp.Text = assistor1 & " passes to " & attacker & ", who elbows " & defender & " hard! There's the whistle for the foul! Now " & attacker & " and " & defender & " are arguing! The ref separates them and books them both!"
                pbp.Refresh()
                ' Both foul counts rise here, and the branch below adds one more to the attacking
                ' side. Traced through: with the visitors attacking, vfouls ends 2 higher and
                ' hfouls 1 higher; with the home side attacking, it is the reverse.
                hfouls = hfouls + 1
                hfoulssb.Text = hfouls
                hfoulssb.Refresh()
                vfouls = vfouls + 1
                vfoulssb.Text = vfouls
                vfoulssb.Refresh()
                shooth.Visible = False
                shootv.Visible = False
                clockrun = False
                ' The defender belongs to the side without the ball. With the visitors attacking,
                ' the home defender goes in hcarded1 and the visiting attacker in vcarded1.
                If vpossession = True Then
                    hcarded1 = defender
                    vcarded1 = attacker
                    hcarded2 = ""
                    vcarded2 = ""
                    vfouls = vfouls + 1
                    vfoulssb.Text = vfouls.ToString
                    vfoulssb.Refresh()
                    hyellows = hyellows + 1
                    hyellowsb.Text = hyellows.ToString
                    hyellowsb.Refresh()
                    vyellows = vyellows + 1
                    vyellowsb.Text = vyellows.ToString
                    vyellowsb.Refresh()
                    balltohom()
                Else
                    vcarded1 = defender
                    hcarded1 = attacker
                    hcarded2 = ""
                    vcarded2 = ""
                    hfouls = hfouls + 1
                    hfoulssb.Text = hfouls.ToString
                    hfoulssb.Refresh()
                    vyellows = vyellows + 1
                    vyellowsb.Text = vyellows.ToString
                    vyellowsb.Refresh()
                    hyellows = hyellows + 1
                    hyellowsb.Text = hyellows.ToString
                    hyellowsb.Refresh()
                    balltovis()
                End If

                cardtime()
                DKaction = True
                shooth.Visible = False
                shootv.Visible = False
                ' assistor1 now holds only the "-" marker. Every pick rejects names starting with
                ' "-", so no drawn player can equal it.
                assistor1 = "-"
                Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()
            ' Cases 28 and 29 are a double foul: one foul to each side and no card. Possession
            ' stays and the receiver becomes assistor1. The two values only change the wording.
            Case 28, 29
                soundshortwhistle()
                If rollb = 28 Then
                    pbp.Text = assistor1 & " passes to " & attacker & ", who gets tangled with " & defender & ", and they both go down! The ref is calling a foul on both players! Possession stays with " & hhax & "..."
                Else
                    pbp.Text = assistor1 & " passes to " & attacker & ", who fights with " & defender & ", and they both go down! A whistle! Both players receive a foul! Wow!... Possession stays with " & hhax & "..."
                End If
                pbp.Refresh()
                hfouls = hfouls + 1
                hfoulssb.Text = hfouls
                hfoulssb.Refresh()
                vfouls = vfouls + 1
                vfoulssb.Text = vfouls
                vfoulssb.Refresh()
                IDKaction = True
                clockrun = False
                assistor1 = attacker
                Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()
                shooth.Visible = False
                shootv.Visible = False
            ' Cases 30 and 31 are a scuffle whose result depends on zone and on who attacks. The
            ' ball changes sides only when the attackers are in their forward half, zones 5 to 8
            ' for the visitors and 1 to 4 for the home side. Elsewhere it stays and the receiver
            ' becomes assistor1. Value 31 also adds a referee stoppage.
            Case 30, 31
                ' Foul counts are raised at three points in this Case: here, inside the first
                ' three branches, and again after the If. Traced through, one scuffle adds 3 to
                ' each side's count in the first three branches and 2 in the last, which has no
                ' increment of its own.
                hfouls = hfouls + 1
                hfoulssb.Text = hfouls
                hfoulssb.Refresh()
                vfouls = vfouls + 1
                vfoulssb.Text = vfouls
                vfoulssb.Refresh()
                soundshortwhistle()
                ' Visitors attacking in zones 5 to 8: balltohom is called and the defender becomes
                ' assistor1.
                If vpossession = True And zone > 4 Then
                    If rollb = 30 Then
                        pbp.Text = assistor1 & " passes to " & attacker & ", who is tangled with " & defender & ", they both go down! There's a whistle! " & _
                            "They're still fighting! The ref separates them... " & vhax & " ball."
                    Else
                        pbp.Text = assistor1 & " passes to " & attacker & ", who fights with " & defender & ", they both go down! A whistle!... " & _
                            "The referee is stopping play, and warns both managers about this rough play... " & vhax & " ball."
                        refstoppage = refstoppage + 1
                    End If
                    hfouls = hfouls + 1
                    hfoulssb.Text = hfouls
                    hfoulssb.Refresh()
                    vfouls = vfouls + 1
                    vfoulssb.Text = vfouls
                    vfoulssb.Refresh()
                    balltohom()
                    assistor1 = defender
                ElseIf vpossession = True And zone < 5 Then
                    ' Visitors attacking in zones 1 to 4: possession does not change, and the
                    ' receiver keeps the ball as assistor1.
                    If rollb = 30 Then
                        pbp.Text = assistor1 & " passes to " & attacker & ", who is tangled with " & defender & ", they both go down! There's a whistle! " & _
                            "They're still fighting! The ref separates them but no cards..."
                    Else
                        pbp.Text = assistor1 & " passes to " & attacker & ", who fights with " & defender & ", they both go down! A whistle!... " & _
                            "The referee is stopping play, and warning both managers about this rough play... " & hhax & " ball..."
                        refstoppage = refstoppage + 1
                    End If
                    hfouls = hfouls + 1
                    hfoulssb.Text = hfouls
                    hfoulssb.Refresh()
                    vfouls = vfouls + 1
                    vfoulssb.Text = vfouls
                    vfoulssb.Refresh()
                    assistor1 = attacker
                ElseIf vpossession = False And zone < 5 Then
                    ' Home side attacking in zones 1 to 4: balltovis is called and the defender
                    ' becomes assistor1.
                    If rollb = 30 Then
                        pbp.Text = assistor1 & " passes to " & attacker & ", who is tangled with " & defender & ", they both go down! There's a whistle! " & _
                            "They're still fighting! The ref separates them... " & vhax & " ball."
                    Else
                        pbp.Text = assistor1 & " passes to " & attacker & ", who fights with " & defender & ", they both go down! A whistle!... " & _
                            "The referee is stopping play, and will warn both managers about this rough play... Possession to " & vhax & "."
                        refstoppage = refstoppage + 1
                    End If
                    balltovis()
                    assistor1 = defender
                    hfouls = hfouls + 1
                    hfoulssb.Text = hfouls
                    hfoulssb.Refresh()
                    vfouls = vfouls + 1
                    vfoulssb.Text = vfouls
                    vfoulssb.Refresh()
                ElseIf vpossession = False And zone > 4 Then
                    ' Home side attacking in zones 5 to 8: possession stays and the receiver
                    ' becomes assistor1.
                    If rollb = 30 Then
                        pbp.Text = assistor1 & " passes to " & attacker & ", who is tangled with " & defender & ", they both go down! There's a whistle! " & _
                            "They're still fighting! The ref splits them up... " & hhax & " ball."
                    Else
                        pbp.Text = assistor1 & " passes to " & attacker & ", who fights with " & defender & ", they both go down! A whistle!... " & _
                            "The referee is stopping play, warning both managers about this rough play... Possession to " & hhax & "..."
                        refstoppage = refstoppage + 1
                    End If
                    assistor1 = attacker
                End If
                pbp.Refresh()
                hfouls = hfouls + 1
                hfoulssb.Text = hfouls
                hfoulssb.Refresh()
                vfouls = vfouls + 1
                vfoulssb.Text = vfouls
                vfoulssb.Refresh()
                ' Every branch of the scuffle ends with IDKaction raised, the clock stopped and
                ' the line logged.
                IDKaction = True
                clockrun = False
                shooth.Visible = False
                shootv.Visible = False
                Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()
            ' Case 32 is a stoppage for a ball from the stands. There is no foul and no change of
            ' possession; the receiver becomes assistor1 and IDKaction is raised.
            Case 32
                soundshortwhistle()
                pbp.Text = assistor1 & " passes to " & attacker & ", but we have a whistle... A ball came in from the stands, so the ref halted play. " & hhax & " will get the restart."
                pbp.Refresh()
                assistor1 = attacker
                IDKaction = True
                clockrun = False
                shooth.Visible = False
                shootv.Visible = False
                Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()
            ' Case 33 is a handball by the defender. Outside the attacking side's last zone it is
            ' a plain foul and the attackers keep the ball. In that zone, 8 for the visitors or 1
            ' for the home side, it becomes a red card and a penalty.
            Case 33
                ' This test is the negation of the Case 24 zone test: any zone except the last one
                ' for the side in possession.
                If vpossession = True And zone <> 8 Or vpossession = False And zone <> 1 Then
                    soundshortwhistle()
                    pbp.Text = assistor1 & " sends a great through ball to " & attacker & ", but it's blocked by " & defender & "... We have a whistle, and the referee is blowing this dead on a handball!"
                    pbp.Refresh()
                    If vpossession = True Then
                        hfouls = hfouls + 1
                        hfoulssb.Text = hfouls
                        hfoulssb.Refresh()
                    Else
                        vfouls = vfouls + 1
                        vfoulssb.Text = vfouls
                        vfoulssb.Refresh()
                    End If
                    assistor1 = attacker
                    DKaction = True
                    clockrun = False
                    shooth.Visible = False
                    shootv.Visible = False
                    Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                    Matchsummary.Refresh()
                Else
                    ' The red-card branch charges the defending side with a foul and a red, lowers
                    ' its defense by one, and marks the defender in its grid. It raises pkpre0
                    ' instead of a free-kick flag and does not call cardtime.
                    soundlongwhistle()
                    pbp.Text = assistor1 & " sends a great through ball to " & attacker & ", but it's HANDED down by " & defender & "! There's the whistle! That should be a send-off and a penalty... AND IT IS!"
                    pbp.Refresh()
                    shooth.Visible = False
                    shootv.Visible = False
                    If vpossession = True Then
                        hfouls = hfouls + 1
                        hreds = hreds + 1
                        hredsb.Text = hreds
                        hredsb.Refresh()
                        ' The clamp keeps defense at zero or above. A side already at 0 stays at 0
                        ' after another sending-off.
                        hdefense = hdefense - 1
                        If hdefense < 0 Then hdefense = 0
                        hfoulssb.Text = hfouls
                        hfoulssb.Refresh()

                        'Home Team 
                        If defender = homestarters(1, 1).Value Then
                            ' The defender is found by comparing the name with column 1 of rows 1
                            ' to 10 in turn; the first match is marked and the rest are skipped.
                            ' Column 3 receives "R", and the name gets a leading "-" and a
                            ' strike-through font. The pick loops test that "-" with Left(..., 1),
                            ' so the player cannot be drawn again. A name not found in these rows
                            ' leaves the grid unchanged, though the counts have already moved.
                            homestarters(3, 1).Value = "R"
                            homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                            homestarters(1, 1).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            homestarters.Refresh()
                            ' A red-card line goes to scoringsummary with the time, element 3 of
                            ' the side's raw array in brackets, the tag "(RC)" and the player's
                            ' name, separated by tabs.
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = homestarters(1, 2).Value Then
                            homestarters(3, 2).Value = "R"
                            homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                            homestarters(1, 2).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            homestarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = homestarters(1, 3).Value Then
                            homestarters(3, 3).Value = "R"
                            homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                            homestarters(1, 3).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            homestarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = homestarters(1, 4).Value Then
                            homestarters(3, 4).Value = "R"
                            homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                            homestarters(1, 4).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            homestarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = homestarters(1, 5).Value Then
                            homestarters(3, 5).Value = "R"
                            homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                            homestarters(1, 5).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            homestarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = homestarters(1, 6).Value Then
                            homestarters(3, 6).Value = "R"
                            homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                            homestarters(1, 6).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            homestarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = homestarters(1, 7).Value Then
                            homestarters(3, 7).Value = "R"
                            homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                            homestarters(1, 7).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            homestarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = homestarters(1, 8).Value Then
                            homestarters(3, 8).Value = "R"
                            homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                            homestarters(1, 8).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            homestarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = homestarters(1, 9).Value Then
                            homestarters(3, 9).Value = "R"
                            homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                            homestarters(1, 9).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            homestarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = homestarters(1, 10).Value Then
                            homestarters(3, 10).Value = "R"
                            homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                            homestarters(1, 10).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            homestarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & hraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        End If
                    Else
                        ' The visitors' red card mirrors the home one, with the defender looked up
                        ' in Visitorstarters. Here the foul label is refreshed straight after the
                        ' count changes.
                        vfouls = vfouls + 1
                        vfoulssb.Text = vfouls
                        vfoulssb.Refresh()
                        vreds = vreds + 1
                        vredsb.Text = vreds
                        vredsb.Refresh()
                        vdefense = vdefense - 1
                        If vdefense < 0 Then vdefense = 0
                        'Visitor Team
                        If defender = Visitorstarters(1, 1).Value Then
                            Visitorstarters(3, 1).Value = "R"
                            Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                            Visitorstarters(1, 1).Style.Font = _
                            New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 2).Value Then
                            Visitorstarters(3, 2).Value = "R"
                            Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                            Visitorstarters(1, 2).Style.Font = _
                            New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 3).Value Then
                            Visitorstarters(3, 3).Value = "R"
                            Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                            Visitorstarters(1, 3).Style.Font = _
                            New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 4).Value Then
                            Visitorstarters(3, 4).Value = "R"
                            Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                            Visitorstarters(1, 4).Style.Font = _
                            New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 5).Value Then
                            Visitorstarters(3, 5).Value = "R"
                            Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                            Visitorstarters(1, 5).Style.Font = _
                            New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 6).Value Then
                            Visitorstarters(3, 6).Value = "R"
                            Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                            Visitorstarters(1, 6).Style.Font = _
                            New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 7).Value Then
                            Visitorstarters(3, 7).Value = "R"
                            Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                            Visitorstarters(1, 7).Style.Font = _
                            New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 8).Value Then
                            Visitorstarters(3, 8).Value = "R"
                            Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                            Visitorstarters(1, 8).Style.Font = _
                            New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 9).Value Then
                            Visitorstarters(3, 9).Value = "R"
                            Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                            Visitorstarters(1, 9).Style.Font = _
                            New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        ElseIf defender = Visitorstarters(1, 10).Value Then
                            Visitorstarters(3, 10).Value = "R"
                            Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                            Visitorstarters(1, 10).Style.Font = _
                            New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            Visitorstarters.Refresh()
                            scoringsummary.AppendText(Environment.NewLine & time.Text & vbTab & "     " & vbTab & " (" & vraw(3) & ")" & " " & vbTab & "(RC)" & vbTab & defender)
                            scoringsummary.Refresh()
                            pbp.Refresh()
                        End If
                    End If
                    ' After the red card the receiver becomes assistor1, pkpre0 is raised for the
                    ' penalty, the clock stops and the call is logged.
                    assistor1 = attacker
                    pkpre0 = True
                    clockrun = False
                    Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                    Matchsummary.Refresh()
                End If
            ' Both shoot buttons are hidden first, since every outcome of this Case stops play.
            Case 34, 35
                shooth.Visible = False
                shootv.Visible = False

                ' injuryroll runs from 1 to 100. Values 25 to 100 (76 in 100) are a knock that only
                ' gives a free kick. Values 1 to 24 (24 in 100) injure a player, who is marked out
                ' of the line-up and brings up the substitution handling. rollb 34 hurts the
                ' defender, and 35 hurts the attacker.
                Dim injuryroll As Integer = Dice.Next(1, 101)
                ' rollb 34 is the defender's injury. Each sub-branch starts with the injuryroll
                ' test described above.
                If rollb = 34 Then
                    If injuryroll > 24 Then
                        soundshortwhistle()
                        ' A knock gives a free kick and IDKaction. No grid or defense count
                        ' changes; the common steps after the If still run.
                        pbp.Text = assistor1 & " passes to " & attacker & ", who gets tangled with " & defender & ", and they both go down! " & defender & " is slow to get up, but will play on.  The ref orders a free kick."
                        pbp.Refresh()
                        IDKaction = True
                    Else
                        soundlongwhistle()
                        pbp.Text = assistor1 & " passes to " & attacker & ", who gets tangled with " & defender & ", and they both go down! " & defender & " is badly hurt, and will leave... I think " & defender & " will miss the next game as well."
                        pbp.Refresh()
                        IDKaction = True
                        ' The visitors' substitution button is shown up front. The block after the
                        ' grid update may hide it again.
                        vsubbutton.Visible = True
                        If vpossession = True Then
                            ' The injured defender belongs to the side without the ball. With the
                            ' visitors attacking, the home defense drops by one (clamped at 0) and
                            ' homestarters is searched.
                            hdefense = hdefense - 1
                            If hdefense < 0 Then hdefense = 0
                            'Home Team 
                            If defender = homestarters(1, 1).Value Then
                                ' An injured player is marked differently from a sent-off one:
                                ' column 3 gets a "-" prefix instead of being overwritten with
                                ' "R". A row whose column 3 held V now holds "-V". The name gets
                                ' the same "-" prefix and strike-through, which keeps the player
                                ' out of later picks.
                                homestarters(3, 1).Value = "-" & homestarters(3, 1).Value
                                homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                                homestarters(1, 1).Style.Font = _
                                    New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 2).Value Then
                                homestarters(3, 2).Value = "-" & homestarters(3, 2).Value
                                homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                                homestarters(1, 2).Style.Font = _
                                    New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 3).Value Then
                                homestarters(3, 3).Value = "-" & homestarters(3, 3).Value
                                homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                                homestarters(1, 3).Style.Font = _
                                    New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 4).Value Then
                                homestarters(3, 4).Value = "-" & homestarters(3, 4).Value
                                homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                                homestarters(1, 4).Style.Font = _
                                    New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 5).Value Then
                                homestarters(3, 5).Value = "-" & homestarters(3, 5).Value
                                homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                                homestarters(1, 5).Style.Font = _
                                    New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 6).Value Then
                                homestarters(3, 6).Value = "-" & homestarters(3, 6).Value
                                homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                                homestarters(1, 6).Style.Font = _
                                    New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 7).Value Then
                                homestarters(3, 7).Value = "-" & homestarters(3, 7).Value
                                homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                                homestarters(1, 7).Style.Font = _
                                    New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 8).Value Then
                                homestarters(3, 8).Value = "-" & homestarters(3, 8).Value
                                homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                                homestarters(1, 8).Style.Font = _
                                    New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 9).Value Then
                                homestarters(3, 9).Value = "-" & homestarters(3, 9).Value
                                homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                                homestarters(1, 9).Style.Font = _
                                    New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = homestarters(1, 10).Value Then
                                homestarters(3, 10).Value = "-" & homestarters(3, 10).Value
                                homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                                homestarters(1, 10).Style.Font = _
                                    New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            End If
                            ' The grid is refreshed once after the search, whichever row matched.
                            homestarters.Refresh()
                        Else
                            vdefense = vdefense - 1
                            If vdefense < 0 Then vdefense = 0
                            'Visitor Team
                            If defender = Visitorstarters(1, 1).Value Then
                                Visitorstarters(3, 1).Value = "-" & Visitorstarters(3, 1).Value
                                Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                                Visitorstarters(1, 1).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 2).Value Then
                                Visitorstarters(3, 2).Value = "-" & Visitorstarters(3, 2).Value
                                Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                                Visitorstarters(1, 2).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 3).Value Then
                                Visitorstarters(3, 3).Value = "-" & Visitorstarters(3, 3).Value
                                Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                                Visitorstarters(1, 3).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 4).Value Then
                                Visitorstarters(3, 4).Value = "-" & Visitorstarters(3, 4).Value
                                Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                                Visitorstarters(1, 4).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 5).Value Then
                                Visitorstarters(3, 5).Value = "-" & Visitorstarters(3, 5).Value
                                Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                                Visitorstarters(1, 5).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 6).Value Then
                                Visitorstarters(3, 6).Value = "-" & Visitorstarters(3, 6).Value
                                Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                                Visitorstarters(1, 6).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 7).Value Then
                                Visitorstarters(3, 7).Value = "-" & Visitorstarters(3, 7).Value
                                Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                                Visitorstarters(1, 7).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 8).Value Then
                                Visitorstarters(3, 8).Value = "-" & Visitorstarters(3, 8).Value
                                Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                                Visitorstarters(1, 8).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 9).Value Then
                                Visitorstarters(3, 9).Value = "-" & Visitorstarters(3, 9).Value
                                Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                                Visitorstarters(1, 9).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf defender = Visitorstarters(1, 10).Value Then
                                Visitorstarters(3, 10).Value = "-" & Visitorstarters(3, 10).Value
                                Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                                Visitorstarters(1, 10).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            End If
                            Visitorstarters.Refresh()
                        End If

                        ' Both sides are then offered a substitution, whichever player was hurt. A
                        ' side whose label reads exactly "Substitutions remaining: 0" gets its
                        ' button hidden and its selections cleared. The match is on the full text,
                        ' so changing how that label is written changes this check.
                        If vsubstitutes.Text = "Substitutions remaining: 0" Then
                            vsubbutton.Visible = False
                            Visitorbench.ClearSelection()
                            Visitorstarters.ClearSelection()
                        Else
                            Visitorbench.ClearSelection()
                            Visitorstarters.ClearSelection()
                            ' When index 1 is selected in the visitors' control on Intro, the
                            ' button is hidden and vautosubtime is raised, so vautosub runs at the
                            ' end of this Case. Otherwise starters row 10 and bench row 0 are made
                            ' current and selected for a manual swap, whichever row was injured.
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
                        ' The home side goes through the same check with hsubstitutes,
                        ' Intro.hcontrol and hautosubtime.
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
                Else
                    ' rollb 35 is the attacker's injury and mirrors 34 with the teams swapped. The
                    ' knock path is the same free kick.
                    If injuryroll > 24 Then
                        soundshortwhistle()
                        pbp.Text = assistor1 & " passes to " & attacker & ", who gets tangled with " & defender & ", and they both go down! " & attacker & " is slow to get up, but will play on. The ref orders a free kick."
                        pbp.Refresh()
                        IDKaction = True
                    Else
                        soundlongwhistle()
                        pbp.Text = assistor1 & " passes to " & attacker & ", who gets tangled with " & defender & ", and they both go down! " & attacker & " is badly hurt, and must leave... I think " & attacker & " will miss the next game as well."
                        pbp.Refresh()
                        IDKaction = True
                        ' The injured attacker belongs to the side in possession. With the
                        ' visitors attacking, vdefense drops by one (clamped at 0) and
                        ' Visitorstarters is searched.
                        If vpossession = True Then
                            vdefense = vdefense - 1
                            If vdefense < 0 Then vdefense = 0
                            'Visitor team
                            If attacker = Visitorstarters(1, 1).Value Then
                                Visitorstarters(3, 1).Value = "-" & Visitorstarters(3, 1).Value
                                Visitorstarters(1, 1).Value = "-" & Visitorstarters(1, 1).Value
                                Visitorstarters(1, 1).Style.Font = _
                                 New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 2).Value Then
                                Visitorstarters(3, 2).Value = "-" & Visitorstarters(3, 2).Value
                                Visitorstarters(1, 2).Value = "-" & Visitorstarters(1, 2).Value
                                Visitorstarters(1, 2).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 3).Value Then
                                Visitorstarters(3, 3).Value = "-" & Visitorstarters(3, 3).Value
                                Visitorstarters(1, 3).Value = "-" & Visitorstarters(1, 3).Value
                                Visitorstarters(1, 3).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 4).Value Then
                                Visitorstarters(3, 4).Value = "-" & Visitorstarters(3, 4).Value
                                Visitorstarters(1, 4).Value = "-" & Visitorstarters(1, 4).Value
                                Visitorstarters(1, 4).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 5).Value Then
                                Visitorstarters(3, 5).Value = "-" & Visitorstarters(3, 5).Value
                                Visitorstarters(1, 5).Value = "-" & Visitorstarters(1, 5).Value
                                Visitorstarters(1, 5).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 6).Value Then
                                Visitorstarters(3, 6).Value = "-" & Visitorstarters(3, 6).Value
                                Visitorstarters(1, 6).Value = "-" & Visitorstarters(1, 6).Value
                                Visitorstarters(1, 6).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 7).Value Then
                                Visitorstarters(3, 7).Value = "-" & Visitorstarters(3, 7).Value
                                Visitorstarters(1, 7).Value = "-" & Visitorstarters(1, 7).Value
                                Visitorstarters(1, 7).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 8).Value Then
                                Visitorstarters(3, 8).Value = "-" & Visitorstarters(3, 8).Value
                                Visitorstarters(1, 8).Value = "-" & Visitorstarters(1, 8).Value
                                Visitorstarters(1, 8).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 9).Value Then
                                Visitorstarters(3, 9).Value = "-" & Visitorstarters(3, 9).Value
                                Visitorstarters(1, 9).Value = "-" & Visitorstarters(1, 9).Value
                                Visitorstarters(1, 9).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = Visitorstarters(1, 10).Value Then
                                Visitorstarters(3, 10).Value = "-" & Visitorstarters(3, 10).Value
                                Visitorstarters(1, 10).Value = "-" & Visitorstarters(1, 10).Value
                                Visitorstarters(1, 10).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            End If
                            Visitorstarters.Refresh()
                        Else
                            hdefense = hdefense - 1
                            If hdefense < 0 Then hdefense = 0

                            'Home Team
                            If attacker = homestarters(1, 1).Value Then
                                homestarters(3, 1).Value = "-" & homestarters(3, 1).Value
                                homestarters(1, 1).Value = "-" & homestarters(1, 1).Value
                                homestarters(1, 1).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 2).Value Then
                                homestarters(3, 2).Value = "-" & homestarters(3, 2).Value
                                homestarters(1, 2).Value = "-" & homestarters(1, 2).Value
                                homestarters(1, 2).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 3).Value Then
                                homestarters(3, 3).Value = "-" & homestarters(3, 3).Value
                                homestarters(1, 3).Value = "-" & homestarters(1, 3).Value
                                homestarters(1, 3).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 4).Value Then
                                homestarters(3, 4).Value = "-" & homestarters(3, 4).Value
                                homestarters(1, 4).Value = "-" & homestarters(1, 4).Value
                                homestarters(1, 4).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 5).Value Then
                                homestarters(3, 5).Value = "-" & homestarters(3, 5).Value
                                homestarters(1, 5).Value = "-" & homestarters(1, 5).Value
                                homestarters(1, 5).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 6).Value Then
                                homestarters(3, 6).Value = "-" & homestarters(3, 6).Value
                                homestarters(1, 6).Value = "-" & homestarters(1, 6).Value
                                homestarters(1, 6).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 7).Value Then
                                homestarters(3, 7).Value = "-" & homestarters(3, 7).Value
                                homestarters(1, 7).Value = "-" & homestarters(1, 7).Value
                                homestarters(1, 7).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 8).Value Then
                                homestarters(3, 8).Value = "-" & homestarters(3, 8).Value
                                homestarters(1, 8).Value = "-" & homestarters(1, 8).Value
                                homestarters(1, 8).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 9).Value Then
                                homestarters(3, 9).Value = "-" & homestarters(3, 9).Value
                                homestarters(1, 9).Value = "-" & homestarters(1, 9).Value
                                homestarters(1, 9).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            ElseIf attacker = homestarters(1, 10).Value Then
                                homestarters(3, 10).Value = "-" & homestarters(3, 10).Value
                                homestarters(1, 10).Value = "-" & homestarters(1, 10).Value
                                homestarters(1, 10).Style.Font = _
                                New Font("Microsoft sans serif", 8.25, FontStyle.Strikeout)
                            End If
                            homestarters.Refresh()

                        End If
                        ' Unlike rollb 34, the visitors' button is shown only after the grid
                        ' update, just before the same substitution checks for both sides.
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
                End If
                ' Every path of Cases 34 and 35, knock or injury, ends here: IDKaction, one more
                ' referee stoppage, the clock stopped and the line logged.
                pbp.Refresh()
                IDKaction = True
                refstoppage = refstoppage + 1
                clockrun = False
                Matchsummary.AppendText(Environment.NewLine & time.Text & vbTab & " " & pbp.Text)
                Matchsummary.Refresh()
                ' The automatic substitutions run last, after the injury is logged. NEXTBUTTON is
                ' disabled first, and each flag is cleared before its routine is called, so each
                ' request is used once.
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
            ' The last value, one chance in 36, hands the pass to unusual. The players, hhax and
            ' vhax, and the zone graphic have already been set up above.
            Case 36
                unusual()
        End Select
    End Sub
End Class
