Imports System.IO

Partial Public Class Createfromcard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the form in a fixed order, shows one message for the first missing item, and saves
    ''' nothing in that case. When every item is present, it normalises the colours, computes
    ''' ratings in STAT mode, asks for a file name and writes the team file.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' A box counts as blank only when it is "" or exactly one space. Only one of the two name
        ' boxes needs to be filled, and the name branches at save time rely on that to always pick
        ' a first name.
        If (Teamname1.Text = "" Or Teamname1.Text = " ") And (Teamname2.Text = "" Or Teamname2.Text = " ") Then
            ' The checks form one If/ElseIf chain, so a click shows at most one message, and the
            ' user learns of the next missing item only on the next click.
            MsgBox("Please name this team.", vbOKOnly, "Goal Pro Soccer!")
        ElseIf stadium.Text = "" Or stadium.Text = " " Then
            ' The stadium is written as the sixth field of the first saved line (index 5), and in
            ' EDIT mode Load reads that field back into this box.
            MsgBox("Please add the team's home stadium.", vbOKOnly, "Goal Pro Soccer!")
        ElseIf country.Text = "" Or country.Text = " " Then
            ' Country and league go on the second saved line, league at index 12 and country at
            ' 13, right after the six colour values.
            MsgBox("Please add the team's home country.", vbOKOnly, "Goal Pro Soccer!")
        ElseIf league.Text = "" Or league.Text = " " Then
            ' League is checked after country, although the file writes league first. The order of
            ' the checks only decides which message appears first.
            MsgBox("Please add the team's home league.", vbOKOnly, "Goal Pro Soccer!")
        ElseIf teamabb.Text = "" Or teamabb.Text = " " Then
            ' The abbreviation is field 3 of the first line. Field 2, between the names and the
            ' abbreviation, holds uselast.
            MsgBox("Please add the team's abbreviation.", vbOKOnly, "Goal Pro Soccer!")
        ElseIf player0.Text = "" Or player1.Text = "" Or player2.Text = "" Or player3.Text = "" Or player4.Text = "" Or player5.Text = "" Or player6.Text = "" Or player7.Text = "" Or player8.Text = "" Or player9.Text = "" Or player10.Text = "" Or player11.Text = "" Or player12.Text = "" Or player13.Text = "" Or player14.Text = "" Or player15.Text = "" Or player16.Text = "" Then
            ' All seventeen name boxes, player0 to player16, are tested, goalkeepers included. A
            ' squad can be saved only when every slot has a name.
            MsgBox("Please make sure all player spots are filled.", vbOKOnly, "Goal Pro Soccer!")
        ElseIf player0.Text = " " Or player1.Text = " " Or player2.Text = " " Or player3.Text = " " Or player4.Text = " " Or player5.Text = " " Or player6.Text = " " Or player7.Text = " " Or player8.Text = " " Or player9.Text = " " Or player10.Text = " " Or player11.Text = " " Or player12.Text = " " Or player13.Text = " " Or player14.Text = " " Or player15.Text = " " Or player16.Text = " " Then
            ' This second pass catches the single-space boxes that the first pass lets through. A
            ' name of two or more spaces passes both passes and is saved as typed.
            MsgBox("Please make sure all player spots are filled.", vbOKOnly, "Goal Pro Soccer!")
        Else
            ' Only an empty or non-numeric box or a value above 255 is rewritten: "" or " "
            ' becomes "0" and 300 becomes "255". This runs before the mode check, so both file
            ' writers emit the clamped text.
            ' The boxes keep the new values even if the save dialog is later cancelled.
            If Not IsNumeric(nameforeR.Text) Then
                ' IsNumeric rejects "", " " and letters, so each of these becomes "0". After these
                ' blocks every colour box holds text that reads as a number.
                nameforeR.Text = "0"
            ElseIf CInt(nameforeR.Text) > 255 Then
                ' CInt rounds instead of truncating. A pasted "255.6" reads as 256 and is replaced
                ' by "255", while "255.4" reads as 255 and is left as typed.
                nameforeR.Text = "255"
            End If
            If Not IsNumeric(nameforeG.Text) Then
                ' Green and blue follow the same two-step rule as red. Nothing ties the three
                ' channels together, so one channel can be clamped while the others keep their
                ' values.
                nameforeG.Text = "0"
            ElseIf CInt(nameforeG.Text) > 255 Then
                nameforeG.Text = "255"
            End If
            If Not IsNumeric(nameforeB.Text) Then
                nameforeB.Text = "0"
            ElseIf CInt(nameforeB.Text) > 255 Then
                nameforeB.Text = "255"
            End If
            ' The background boxes are checked last but written first: the second saved line holds
            ' background R, G, B before text R, G, B.
            If Not IsNumeric(namebackR.Text) Then
                namebackR.Text = "0"
            ElseIf CInt(namebackR.Text) > 255 Then
                namebackR.Text = "255"
            End If
            If Not IsNumeric(namebackG.Text) Then
                namebackG.Text = "0"
            ElseIf CInt(namebackG.Text) > 255 Then
                namebackG.Text = "255"
            End If
            If Not IsNumeric(namebackB.Text) Then
                namebackB.Text = "0"
            ElseIf CInt(namebackB.Text) > 255 Then
                namebackB.Text = "255"
            End If
            ' Only STAT mode derives ratings from the statistics boxes. In any other mode, the
            ' ratings are read directly from the combo boxes when the file is written.
            If edittype = "STAT" Then
                ' CInt cannot convert an empty string, so empty or single-space goal and game
                ' boxes are set to "0" before the rating blocks read them. The boxes themselves
                ' are changed, so the user sees the zeros afterwards.
                If player1gp.Text = "" Or player1gp.Text = " " Then
                    ' Players 1 to 14 and 16 each have a games box (gp) and a goals box (g).
                    ' player0 and player15 have neither, so they are absent from this list.
                    player1gp.Text = "0"
                End If
                If player1g.Text = "" Or player1g.Text = " " Then
                    ' Both boxes must be filled because the rating block tests games and goals
                    ' separately. CInt on text that is not a number raises a conversion error.
                    player1g.Text = "0"
                End If
                If player2gp.Text = "" Or player2gp.Text = " " Then
                    player2gp.Text = "0"
                End If
                If player2g.Text = "" Or player2g.Text = " " Then
                    player2g.Text = "0"
                End If
                If player3gp.Text = "" Or player3gp.Text = " " Then
                    player3gp.Text = "0"
                End If
                If player3g.Text = "" Or player3g.Text = " " Then
                    player3g.Text = "0"
                End If
                If player4gp.Text = "" Or player4gp.Text = " " Then
                    player4gp.Text = "0"
                End If
                If player4g.Text = "" Or player4g.Text = " " Then
                    player4g.Text = "0"
                End If
                If player5gp.Text = "" Or player5gp.Text = " " Then
                    player5gp.Text = "0"
                End If
                If player5g.Text = "" Or player5g.Text = " " Then
                    player5g.Text = "0"
                End If
                If player6gp.Text = "" Or player6gp.Text = " " Then
                    player6gp.Text = "0"
                End If
                If player6g.Text = "" Or player6g.Text = " " Then
                    player6g.Text = "0"
                End If
                If player7gp.Text = "" Or player7gp.Text = " " Then
                    player7gp.Text = "0"
                End If
                If player7g.Text = "" Or player7g.Text = " " Then
                    player7g.Text = "0"
                End If
                If player8gp.Text = "" Or player8gp.Text = " " Then
                    player8gp.Text = "0"
                End If
                If player8g.Text = "" Or player8g.Text = " " Then
                    player8g.Text = "0"
                End If
                If player9gp.Text = "" Or player9gp.Text = " " Then
                    player9gp.Text = "0"
                End If
                If player9g.Text = "" Or player9g.Text = " " Then
                    player9g.Text = "0"
                End If
                If player10gp.Text = "" Or player10gp.Text = " " Then
                    player10gp.Text = "0"
                End If
                If player10g.Text = "" Or player10g.Text = " " Then
                    player10g.Text = "0"
                End If
                If player11gp.Text = "" Or player11gp.Text = " " Then
                    player11gp.Text = "0"
                End If
                If player11g.Text = "" Or player11g.Text = " " Then
                    player11g.Text = "0"
                End If
                If player12gp.Text = "" Or player12gp.Text = " " Then
                    player12gp.Text = "0"
                End If
                If player12g.Text = "" Or player12g.Text = " " Then
                    player12g.Text = "0"
                End If
                If player13gp.Text = "" Or player13gp.Text = " " Then
                    player13gp.Text = "0"
                End If
                If player13g.Text = "" Or player13g.Text = " " Then
                    player13g.Text = "0"
                End If
                If player14gp.Text = "" Or player14gp.Text = " " Then
                    player14gp.Text = "0"
                End If
                If player14g.Text = "" Or player14g.Text = " " Then
                    player14g.Text = "0"
                End If
                ' The list skips player15, the second goalkeeper, and goes on with player16.
                If player16gp.Text = "" Or player16gp.Text = " " Then
                    player16gp.Text = "0"
                End If
                If player16g.Text = "" Or player16g.Text = " " Then
                    player16g.Text = "0"
                End If
                ' Goals are divided by games below, so a "0" in either box gives rating "0" before
                ' any division happens. The test compares text, which is why blank boxes were
                ' turned into "0" first; games written otherwise, such as "00", are caught when
                ' read as a number. The same block repeats for players 2 to 14 and 16.
                ' player0 and player15 are the goalkeepers and are rated from their own lists
                ' instead.
                If player1gp.Text = "0" Or player1g.Text = "0" OrElse CInt(player1gp.Text) = 0 Then
                    ' The rating is kept as text in player1createrat. The STAT writer puts it in
                    ' the third field of player1's line.
                    player1createrat = "0"
                Else
                    ' The / operator on two integers yields a Double, which is stored here as
                    ' Decimal. So 3 goals in 4 games gives 0.75, not an integer quotient.
                    Dim playervalue As Decimal = CInt(player1g.Text) / CInt(player1gp.Text)
                    ' Each band's upper bound equals the next band's lower bound, and the first
                    ' match wins. So exactly 0.25 rates "0", exactly 0.5 rates "1", 0.75 falls in
                    ' the 0.5 to 0.75 band, and exactly 1 falls in the 0.75 to 1 band. A ratio
                    ' below 0 or above 100000000 matches no band and leaves whatever rating the
                    ' field already held. Example: 12 goals in 16 games gives 0.75, which rates
                    ' "2" with 10 or more goals.
                    If playervalue >= 0 And playervalue <= 0.25D Then
                        ' Example: 4 goals in 20 games gives 0.2 and rates "0". A ratio of exactly
                        ' 0 arrives here only through goals written as "00", which slip past the
                        ' text test above.
                        player1createrat = "0"
                    ElseIf playervalue >= 0.25D And playervalue <= 0.5D Then
                        ' Example: 1 goal in 3 games gives about 0.333, which lands in this band
                        ' and rates "1".
                        player1createrat = "1"
                    ElseIf playervalue >= 0.5D And playervalue <= 0.75D Then
                        ' A player with fewer than 10 goals is held one step lower here and capped
                        ' at "2" in every higher band, so a small sample cannot reach "3" or "4".
                        ' Example: 8 goals in 8 games gives 1.0 and rates "2", while 20 goals in
                        ' 10 games gives 2.0 and rates "4".
                        If CInt(player1g.Text) < 10 Then
                            ' Example: 9 goals in 15 games gives 0.6 and rates "1". 12 goals in 20
                            ' games gives the same 0.6 but rates "2", because it has 10 or more
                            ' goals.
                            player1createrat = "1"
                        Else
                            player1createrat = "2"
                        End If
                    ElseIf playervalue >= 0.75D And playervalue <= 1 Then
                        If CInt(player1g.Text) < 10 Then
                            ' Example: 8 goals in 10 games gives 0.8 and rates "2". 16 goals in 20
                            ' games is also 0.8 but rates "3".
                            player1createrat = "2"
                        Else
                            player1createrat = "3"
                        End If
                    ElseIf playervalue >= 1 And playervalue <= 100000000 Then
                        If CInt(player1g.Text) < 10 Then
                            ' Example: 9 goals in 6 games gives 1.5 but stays at "2" with fewer
                            ' than 10 goals. 30 goals in 20 games gives the same 1.5 and rates
                            ' "4".
                            player1createrat = "2"
                        Else
                            player1createrat = "4"
                        End If
                    End If
                End If
                ' Same rule as player1, filling player2createrat. Example: 11 goals in 22 games is
                ' exactly 0.5. The second band takes it first, so the rating is "1" even with 10
                ' or more goals.
                If player2gp.Text = "0" Or player2g.Text = "0" OrElse CInt(player2gp.Text) = 0 Then
                    player2createrat = "0"
                Else
                    ' Each Else declares its own playervalue, scoped to that block, so repeating
                    ' the name in every player block causes no clash.
                    Dim playervalue As Decimal = CInt(player2g.Text) / CInt(player2gp.Text)
                    If playervalue >= 0 And playervalue <= 0.25D Then
                        player2createrat = "0"
                    ElseIf playervalue >= 0.25D And playervalue <= 0.5D Then
                        player2createrat = "1"
                    ElseIf playervalue >= 0.5D And playervalue <= 0.75D Then
                        If CInt(player2g.Text) < 10 Then
                            player2createrat = "1"
                        Else
                            player2createrat = "2"
                        End If
                    ElseIf playervalue >= 0.75D And playervalue <= 1 Then
                        If CInt(player2g.Text) < 10 Then
                            player2createrat = "2"
                        Else
                            player2createrat = "3"
                        End If
                    ElseIf playervalue >= 1 And playervalue <= 100000000 Then
                        If CInt(player2g.Text) < 10 Then
                            player2createrat = "2"
                        Else
                            player2createrat = "4"
                        End If
                    End If
                End If
                ' player3: 15 goals in 20 games is exactly 0.75. The third band takes it before
                ' the fourth, so with 15 goals the rating is "2", not "3".
                If player3gp.Text = "0" Or player3g.Text = "0" OrElse CInt(player3gp.Text) = 0 Then
                    player3createrat = "0"
                Else
                    Dim playervalue As Decimal = CInt(player3g.Text) / CInt(player3gp.Text)
                    If playervalue >= 0 And playervalue <= 0.25D Then
                        player3createrat = "0"
                    ElseIf playervalue >= 0.25D And playervalue <= 0.5D Then
                        player3createrat = "1"
                    ElseIf playervalue >= 0.5D And playervalue <= 0.75D Then
                        If CInt(player3g.Text) < 10 Then
                            player3createrat = "1"
                        Else
                            player3createrat = "2"
                        End If
                    ElseIf playervalue >= 0.75D And playervalue <= 1 Then
                        If CInt(player3g.Text) < 10 Then
                            player3createrat = "2"
                        Else
                            player3createrat = "3"
                        End If
                    ElseIf playervalue >= 1 And playervalue <= 100000000 Then
                        If CInt(player3g.Text) < 10 Then
                            player3createrat = "2"
                        Else
                            player3createrat = "4"
                        End If
                    End If
                End If
                ' player4: 10 goals in 10 games is exactly 1, which falls in the fourth band and
                ' rates "3". 11 goals in the same 10 games gives 1.1 and rates "4".
                If player4gp.Text = "0" Or player4g.Text = "0" OrElse CInt(player4gp.Text) = 0 Then
                    player4createrat = "0"
                Else
                    Dim playervalue As Decimal = CInt(player4g.Text) / CInt(player4gp.Text)
                    If playervalue >= 0 And playervalue <= 0.25D Then
                        player4createrat = "0"
                    ElseIf playervalue >= 0.25D And playervalue <= 0.5D Then
                        player4createrat = "1"
                    ElseIf playervalue >= 0.5D And playervalue <= 0.75D Then
                        If CInt(player4g.Text) < 10 Then
                            player4createrat = "1"
                        Else
                            player4createrat = "2"
                        End If
                    ElseIf playervalue >= 0.75D And playervalue <= 1 Then
                        If CInt(player4g.Text) < 10 Then
                            player4createrat = "2"
                        Else
                            player4createrat = "3"
                        End If
                    ElseIf playervalue >= 1 And playervalue <= 100000000 Then
                        If CInt(player4g.Text) < 10 Then
                            player4createrat = "2"
                        Else
                            player4createrat = "4"
                        End If
                    End If
                End If
                ' player5: games "0" with goals "7" rates "0" without any division. Games "7" with
                ' goals "0" rates "0" too.
                If player5gp.Text = "0" Or player5g.Text = "0" OrElse CInt(player5gp.Text) = 0 Then
                    player5createrat = "0"
                Else
                    Dim playervalue As Decimal = CInt(player5g.Text) / CInt(player5gp.Text)
                    If playervalue >= 0 And playervalue <= 0.25D Then
                        player5createrat = "0"
                    ElseIf playervalue >= 0.25D And playervalue <= 0.5D Then
                        player5createrat = "1"
                    ElseIf playervalue >= 0.5D And playervalue <= 0.75D Then
                        If CInt(player5g.Text) < 10 Then
                            player5createrat = "1"
                        Else
                            player5createrat = "2"
                        End If
                    ElseIf playervalue >= 0.75D And playervalue <= 1 Then
                        If CInt(player5g.Text) < 10 Then
                            player5createrat = "2"
                        Else
                            player5createrat = "3"
                        End If
                    ElseIf playervalue >= 1 And playervalue <= 100000000 Then
                        If CInt(player5g.Text) < 10 Then
                            player5createrat = "2"
                        Else
                            player5createrat = "4"
                        End If
                    End If
                End If
                ' player6: 2 goals in 1 game is a ratio of 2.0, but with fewer than 10 goals it
                ' still rates only "2".
                If player6gp.Text = "0" Or player6g.Text = "0" OrElse CInt(player6gp.Text) = 0 Then
                    player6createrat = "0"
                Else
                    Dim playervalue As Decimal = CInt(player6g.Text) / CInt(player6gp.Text)
                    If playervalue >= 0 And playervalue <= 0.25D Then
                        player6createrat = "0"
                    ElseIf playervalue >= 0.25D And playervalue <= 0.5D Then
                        player6createrat = "1"
                    ElseIf playervalue >= 0.5D And playervalue <= 0.75D Then
                        If CInt(player6g.Text) < 10 Then
                            player6createrat = "1"
                        Else
                            player6createrat = "2"
                        End If
                    ElseIf playervalue >= 0.75D And playervalue <= 1 Then
                        If CInt(player6g.Text) < 10 Then
                            player6createrat = "2"
                        Else
                            player6createrat = "3"
                        End If
                    ElseIf playervalue >= 1 And playervalue <= 100000000 Then
                        If CInt(player6g.Text) < 10 Then
                            player6createrat = "2"
                        Else
                            player6createrat = "4"
                        End If
                    End If
                End If
                ' player7: 5 goals in 40 games is 0.125, well inside the first band, so "0".
                If player7gp.Text = "0" Or player7g.Text = "0" OrElse CInt(player7gp.Text) = 0 Then
                    player7createrat = "0"
                Else
                    Dim playervalue As Decimal = CInt(player7g.Text) / CInt(player7gp.Text)
                    If playervalue >= 0 And playervalue <= 0.25D Then
                        player7createrat = "0"
                    ElseIf playervalue >= 0.25D And playervalue <= 0.5D Then
                        player7createrat = "1"
                    ElseIf playervalue >= 0.5D And playervalue <= 0.75D Then
                        If CInt(player7g.Text) < 10 Then
                            player7createrat = "1"
                        Else
                            player7createrat = "2"
                        End If
                    ElseIf playervalue >= 0.75D And playervalue <= 1 Then
                        If CInt(player7g.Text) < 10 Then
                            player7createrat = "2"
                        Else
                            player7createrat = "3"
                        End If
                    ElseIf playervalue >= 1 And playervalue <= 100000000 Then
                        If CInt(player7g.Text) < 10 Then
                            player7createrat = "2"
                        Else
                            player7createrat = "4"
                        End If
                    End If
                End If
                ' player8: 12 goals in 30 games is 0.4 and rates "1" whatever the goal count,
                ' since the 10-goal test applies only from 0.5 upward.
                If player8gp.Text = "0" Or player8g.Text = "0" OrElse CInt(player8gp.Text) = 0 Then
                    player8createrat = "0"
                Else
                    Dim playervalue As Decimal = CInt(player8g.Text) / CInt(player8gp.Text)
                    If playervalue >= 0 And playervalue <= 0.25D Then
                        player8createrat = "0"
                    ElseIf playervalue >= 0.25D And playervalue <= 0.5D Then
                        player8createrat = "1"
                    ElseIf playervalue >= 0.5D And playervalue <= 0.75D Then
                        If CInt(player8g.Text) < 10 Then
                            player8createrat = "1"
                        Else
                            player8createrat = "2"
                        End If
                    ElseIf playervalue >= 0.75D And playervalue <= 1 Then
                        If CInt(player8g.Text) < 10 Then
                            player8createrat = "2"
                        Else
                            player8createrat = "3"
                        End If
                    ElseIf playervalue >= 1 And playervalue <= 100000000 Then
                        If CInt(player8g.Text) < 10 Then
                            player8createrat = "2"
                        Else
                            player8createrat = "4"
                        End If
                    End If
                End If
                ' player9: 14 goals in 20 games is 0.7, in the third band with 10 or more goals,
                ' so "2".
                If player9gp.Text = "0" Or player9g.Text = "0" OrElse CInt(player9gp.Text) = 0 Then
                    player9createrat = "0"
                Else
                    Dim playervalue As Decimal = CInt(player9g.Text) / CInt(player9gp.Text)
                    If playervalue >= 0 And playervalue <= 0.25D Then
                        player9createrat = "0"
                    ElseIf playervalue >= 0.25D And playervalue <= 0.5D Then
                        player9createrat = "1"
                    ElseIf playervalue >= 0.5D And playervalue <= 0.75D Then
                        If CInt(player9g.Text) < 10 Then
                            player9createrat = "1"
                        Else
                            player9createrat = "2"
                        End If
                    ElseIf playervalue >= 0.75D And playervalue <= 1 Then
                        If CInt(player9g.Text) < 10 Then
                            player9createrat = "2"
                        Else
                            player9createrat = "3"
                        End If
                    ElseIf playervalue >= 1 And playervalue <= 100000000 Then
                        If CInt(player9g.Text) < 10 Then
                            player9createrat = "2"
                        Else
                            player9createrat = "4"
                        End If
                    End If
                End If
                ' player10: 9 goals in 10 games is 0.9 and rates "2". One more goal in the same
                ' games, 10 in 10, gives 1.0 with 10 goals and rates "3".
                If player10gp.Text = "0" Or player10g.Text = "0" OrElse CInt(player10gp.Text) = 0 Then
                    player10createrat = "0"
                Else
                    Dim playervalue As Decimal = CInt(player10g.Text) / CInt(player10gp.Text)
                    If playervalue >= 0 And playervalue <= 0.25D Then
                        player10createrat = "0"
                    ElseIf playervalue >= 0.25D And playervalue <= 0.5D Then
                        player10createrat = "1"
                    ElseIf playervalue >= 0.5D And playervalue <= 0.75D Then
                        If CInt(player10g.Text) < 10 Then
                            player10createrat = "1"
                        Else
                            player10createrat = "2"
                        End If
                    ElseIf playervalue >= 0.75D And playervalue <= 1 Then
                        If CInt(player10g.Text) < 10 Then
                            player10createrat = "2"
                        Else
                            player10createrat = "3"
                        End If
                    ElseIf playervalue >= 1 And playervalue <= 100000000 Then
                        If CInt(player10g.Text) < 10 Then
                            player10createrat = "2"
                        Else
                            player10createrat = "4"
                        End If
                    End If
                End If
                ' player11: 25 goals in 25 games is exactly 1 and rates "3". 26 goals in 25 games
                ' gives 1.04, moves to the last band and rates "4".
                If player11gp.Text = "0" Or player11g.Text = "0" OrElse CInt(player11gp.Text) = 0 Then
                    player11createrat = "0"
                Else
                    Dim playervalue As Decimal = CInt(player11g.Text) / CInt(player11gp.Text)
                    If playervalue >= 0 And playervalue <= 0.25D Then
                        player11createrat = "0"
                    ElseIf playervalue >= 0.25D And playervalue <= 0.5D Then
                        player11createrat = "1"
                    ElseIf playervalue >= 0.5D And playervalue <= 0.75D Then
                        If CInt(player11g.Text) < 10 Then
                            player11createrat = "1"
                        Else
                            player11createrat = "2"
                        End If
                    ElseIf playervalue >= 0.75D And playervalue <= 1 Then
                        If CInt(player11g.Text) < 10 Then
                            player11createrat = "2"
                        Else
                            player11createrat = "3"
                        End If
                    ElseIf playervalue >= 1 And playervalue <= 100000000 Then
                        If CInt(player11g.Text) < 10 Then
                            player11createrat = "2"
                        Else
                            player11createrat = "4"
                        End If
                    End If
                End If
                ' player12: 1 goal in 1 game is 1.0, in the fourth band, and with fewer than 10
                ' goals it rates "2".
                If player12gp.Text = "0" Or player12g.Text = "0" OrElse CInt(player12gp.Text) = 0 Then
                    player12createrat = "0"
                Else
                    Dim playervalue As Decimal = CInt(player12g.Text) / CInt(player12gp.Text)
                    If playervalue >= 0 And playervalue <= 0.25D Then
                        player12createrat = "0"
                    ElseIf playervalue >= 0.25D And playervalue <= 0.5D Then
                        player12createrat = "1"
                    ElseIf playervalue >= 0.5D And playervalue <= 0.75D Then
                        If CInt(player12g.Text) < 10 Then
                            player12createrat = "1"
                        Else
                            player12createrat = "2"
                        End If
                    ElseIf playervalue >= 0.75D And playervalue <= 1 Then
                        If CInt(player12g.Text) < 10 Then
                            player12createrat = "2"
                        Else
                            player12createrat = "3"
                        End If
                    ElseIf playervalue >= 1 And playervalue <= 100000000 Then
                        If CInt(player12g.Text) < 10 Then
                            player12createrat = "2"
                        Else
                            player12createrat = "4"
                        End If
                    End If
                End If
                ' player13: 6 goals in 24 games is exactly 0.25, which the first band includes, so
                ' "0".
                If player13gp.Text = "0" Or player13g.Text = "0" OrElse CInt(player13gp.Text) = 0 Then
                    player13createrat = "0"
                Else
                    Dim playervalue As Decimal = CInt(player13g.Text) / CInt(player13gp.Text)
                    If playervalue >= 0 And playervalue <= 0.25D Then
                        player13createrat = "0"
                    ElseIf playervalue >= 0.25D And playervalue <= 0.5D Then
                        player13createrat = "1"
                    ElseIf playervalue >= 0.5D And playervalue <= 0.75D Then
                        If CInt(player13g.Text) < 10 Then
                            player13createrat = "1"
                        Else
                            player13createrat = "2"
                        End If
                    ElseIf playervalue >= 0.75D And playervalue <= 1 Then
                        If CInt(player13g.Text) < 10 Then
                            player13createrat = "2"
                        Else
                            player13createrat = "3"
                        End If
                    ElseIf playervalue >= 1 And playervalue <= 100000000 Then
                        If CInt(player13g.Text) < 10 Then
                            player13createrat = "2"
                        Else
                            player13createrat = "4"
                        End If
                    End If
                End If
                ' player14: 40 goals in 20 games is 2.0 with 10 or more goals, so "4".
                If player14gp.Text = "0" Or player14g.Text = "0" OrElse CInt(player14gp.Text) = 0 Then
                    player14createrat = "0"
                Else
                    Dim playervalue As Decimal = CInt(player14g.Text) / CInt(player14gp.Text)
                    If playervalue >= 0 And playervalue <= 0.25D Then
                        player14createrat = "0"
                    ElseIf playervalue >= 0.25D And playervalue <= 0.5D Then
                        player14createrat = "1"
                    ElseIf playervalue >= 0.5D And playervalue <= 0.75D Then
                        If CInt(player14g.Text) < 10 Then
                            player14createrat = "1"
                        Else
                            player14createrat = "2"
                        End If
                    ElseIf playervalue >= 0.75D And playervalue <= 1 Then
                        If CInt(player14g.Text) < 10 Then
                            player14createrat = "2"
                        Else
                            player14createrat = "3"
                        End If
                    ElseIf playervalue >= 1 And playervalue <= 100000000 Then
                        If CInt(player14g.Text) < 10 Then
                            player14createrat = "2"
                        Else
                            player14createrat = "4"
                        End If
                    End If
                End If
                ' Index 0 is the top rating "10", falling to "7" at index 3. Any other index,
                ' including -1 when nothing is selected, gives "6".
                If gk0rat.SelectedIndex = 0 Then
                    goalie0createrat = "10"
                ElseIf gk0rat.SelectedIndex = 1 Then
                    goalie0createrat = "9"
                ElseIf gk0rat.SelectedIndex = 2 Then
                    goalie0createrat = "8"
                ElseIf gk0rat.SelectedIndex = 3 Then
                    goalie0createrat = "7"
                Else
                    goalie0createrat = "6"
                End If
                ' gk1rat rates player15, the second goalkeeper, whose line is written last. It
                ' uses the same index-to-number mapping as gk0rat, so index 2 gives "8" and no
                ' selection gives "6".
                If gk1rat.SelectedIndex = 0 Then
                    goalie1createrat = "10"
                ElseIf gk1rat.SelectedIndex = 1 Then
                    goalie1createrat = "9"
                ElseIf gk1rat.SelectedIndex = 2 Then
                    goalie1createrat = "8"
                ElseIf gk1rat.SelectedIndex = 3 Then
                    goalie1createrat = "7"
                Else
                    goalie1createrat = "6"
                End If
                ' player16 is rated with the same goals-per-game bands as players 1 to 14.
                If player16gp.Text = "0" Or player16g.Text = "0" OrElse CInt(player16gp.Text) = 0 Then
                    player16createrat = "0"
                Else
                    ' Example: 3 goals in 4 games is 0.75 and, with fewer than 10 goals, rates
                    ' "1".
                    Dim playervalue As Decimal = CInt(player16g.Text) / CInt(player16gp.Text)
                    If playervalue >= 0 And playervalue <= 0.25D Then
                        player16createrat = "0"
                    ElseIf playervalue >= 0.25D And playervalue <= 0.5D Then
                        player16createrat = "1"
                    ElseIf playervalue >= 0.5D And playervalue <= 0.75D Then
                        If CInt(player16g.Text) < 10 Then
                            player16createrat = "1"
                        Else
                            player16createrat = "2"
                        End If
                    ElseIf playervalue >= 0.75D And playervalue <= 1 Then
                        If CInt(player16g.Text) < 10 Then
                            player16createrat = "2"
                        Else
                            player16createrat = "3"
                        End If
                    ElseIf playervalue >= 1 And playervalue <= 100000000 Then
                        If CInt(player16g.Text) < 10 Then
                            player16createrat = "2"
                        Else
                            player16createrat = "4"
                        End If
                    End If
                End If
                ' Index 0 gives "A" and index 5 gives "F". Any other index, including -1 when
                ' nothing is selected, gives "G".
                If HSG.SelectedIndex = 0 Then
                    homeoffensiverating = "A"
                ElseIf HSG.SelectedIndex = 1 Then
                    homeoffensiverating = "B"
                ElseIf HSG.SelectedIndex = 2 Then
                    homeoffensiverating = "C"
                ElseIf HSG.SelectedIndex = 3 Then
                    homeoffensiverating = "D"
                ElseIf HSG.SelectedIndex = 4 Then
                    homeoffensiverating = "E"
                ElseIf HSG.SelectedIndex = 5 Then
                    homeoffensiverating = "F"
                Else
                    homeoffensiverating = "G"
                End If
                ' Road offence uses the same letters as home offence: index 3 gives "D" and no
                ' selection gives "G".
                If RSG.SelectedIndex = 0 Then
                    roadoffensiverating = "A"
                ElseIf RSG.SelectedIndex = 1 Then
                    roadoffensiverating = "B"
                ElseIf RSG.SelectedIndex = 2 Then
                    roadoffensiverating = "C"
                ElseIf RSG.SelectedIndex = 3 Then
                    roadoffensiverating = "D"
                ElseIf RSG.SelectedIndex = 4 Then
                    roadoffensiverating = "E"
                ElseIf RSG.SelectedIndex = 5 Then
                    roadoffensiverating = "F"
                Else
                    roadoffensiverating = "G"
                End If
                ' These letters run the opposite way from the offence lists: index 0 gives "G" and
                ' the fallback gives "A". Reordering the list items changes which letter is
                ' written.
                If HAG.SelectedIndex = 0 Then
                    homedefensiverating = "G"
                ElseIf HAG.SelectedIndex = 1 Then
                    homedefensiverating = "F"
                ElseIf HAG.SelectedIndex = 2 Then
                    homedefensiverating = "E"
                ElseIf HAG.SelectedIndex = 3 Then
                    homedefensiverating = "D"
                ElseIf HAG.SelectedIndex = 4 Then
                    homedefensiverating = "C"
                ElseIf HAG.SelectedIndex = 5 Then
                    homedefensiverating = "B"
                Else
                    homedefensiverating = "A"
                End If
                ' Road defence mirrors home defence: index 1 gives "F" and no selection gives "A".
                If RAG.SelectedIndex = 0 Then
                    roaddefensiverating = "G"
                ElseIf RAG.SelectedIndex = 1 Then
                    roaddefensiverating = "F"
                ElseIf RAG.SelectedIndex = 2 Then
                    roaddefensiverating = "E"
                ElseIf RAG.SelectedIndex = 3 Then
                    roaddefensiverating = "D"
                ElseIf RAG.SelectedIndex = 4 Then
                    roaddefensiverating = "C"
                ElseIf RAG.SelectedIndex = 5 Then
                    roaddefensiverating = "B"
                Else
                    roaddefensiverating = "A"
                End If
            End If
            ' Cancelling the dialog writes nothing, but the colour and statistic defaults set
            ' above stay in the form.
            Dim SaveF As New SaveFileDialog
            ' The filter string pairs a label with a pattern, separated by "|", so the dialog
            ' lists only .gps files.
            SaveF.Filter = "Goal Pro Soccer Team files (*.gps)|*.gps"
            SaveF.FilterIndex = 2
            ' RestoreDirectory puts the process's current directory back after the dialog closes.
            ' Later relative paths are therefore unaffected by where the user browsed.
            SaveF.RestoreDirectory = True
            ' Only OK writes anything. Each writer below sits in a Using block, which closes the
            ' StreamWriter and flushes its text even if a later line raises an error.
            If SaveF.ShowDialog() = DialogResult.OK Then
                ' The rating variables written by the STAT branch are only refreshed when edittype
                ' is "STAT". This test has to agree with the one above, or stale values from an
                ' earlier save would be written.
                If edittype = "STAT" Then
                    ' False overwrites an existing file of the same name instead of appending to
                    ' it.
                    Using STREAM As New StreamWriter(SaveF.FileName, False)
                        ' Exactly one of these three branches runs, because the check at the top
                        ' rejected the case where both names are blank, using the same blank test.
                        ' With both names filled, uselast is 1. With one filled, that name becomes
                        ' firstname, the blank text goes to lastname, and uselast is 0. firstname,
                        ' lastname and uselast are not declared in this method, so their values
                        ' outlive the save.
                        If Teamname1.Text <> " " And Teamname1.Text <> "" And Teamname2.Text <> " " And Teamname2.Text <> "" Then
                            firstname = Teamname1.Text
                            lastname = Teamname2.Text
                            uselast = 1
                        ElseIf Teamname1.Text <> " " And Teamname1.Text <> "" And (Teamname2.Text = " " Or Teamname2.Text = "") Then
                            firstname = Teamname1.Text
                            lastname = Teamname2.Text
                            uselast = 0
                        ElseIf Teamname2.Text <> " " And Teamname2.Text <> "" And (Teamname1.Text = " " Or Teamname1.Text = "") Then
                            firstname = Teamname2.Text
                            lastname = Teamname1.Text
                            uselast = 0
                        End If
                        ' The first line has six fields and a trailing comma: the names at 0 and
                        ' 1, uselast at 2, the abbreviation at 3, the literal CITY at 4 and the
                        ' stadium at 5. Load's craw indices depend on this layout.
                        STREAM.WriteLine(firstname & "," & lastname & "," & uselast.ToString & "," & teamabb.Text & "," & "CITY" & "," & stadium.Text & ",")
                        ' The second line carries nine fields, 6 to 14 in craw's numbering:
                        ' background R, G, B, text R, G, B, league, country and league level. A
                        ' level with nothing selected is concatenated as an empty field.
                        STREAM.WriteLine(namebackR.Text & "," & namebackG.Text & "," & namebackB.Text & "," & nameforeR.Text & "," & nameforeG.Text & "," & nameforeB.Text & "," & league.Text & "," & country.Text & "," & leaguelevel.SelectedItem & ",")
                        ' Lines three and four hold the letters the STAT block chose, fields 15
                        ' and 16, then 17 and 18. Load reads them back into HOFF, ROFF, HDEF and
                        ' RDEF.
                        STREAM.WriteLine(homeoffensiverating & "," & roadoffensiverating & ",")
                        STREAM.WriteLine(homedefensiverating & "," & roaddefensiverating & ",")
                        ' Every player line holds position, name and rating. A goalkeeper line
                        ' puts the fixed text GK where the position goes, which keeps three fields
                        ' per line, so player1 starts at field 22.
                        STREAM.WriteLine("GK," & player0.Text & "," & goalie0createrat & ",")
                        ' If no position was picked, SelectedItem is Nothing and concatenation
                        ' writes an empty position field. The line still has three fields.
                        STREAM.WriteLine(player1pos.SelectedItem & "," & player1.Text & "," & player1createrat & ",")
                        STREAM.WriteLine(player2pos.SelectedItem & "," & player2.Text & "," & player2createrat & ",")
                        STREAM.WriteLine(player3pos.SelectedItem & "," & player3.Text & "," & player3createrat & ",")
                        STREAM.WriteLine(player4pos.SelectedItem & "," & player4.Text & "," & player4createrat & ",")
                        STREAM.WriteLine(player5pos.SelectedItem & "," & player5.Text & "," & player5createrat & ",")
                        STREAM.WriteLine(player6pos.SelectedItem & "," & player6.Text & "," & player6createrat & ",")
                        STREAM.WriteLine(player7pos.SelectedItem & "," & player7.Text & "," & player7createrat & ",")
                        STREAM.WriteLine(player8pos.SelectedItem & "," & player8.Text & "," & player8createrat & ",")
                        STREAM.WriteLine(player9pos.SelectedItem & "," & player9.Text & "," & player9createrat & ",")
                        STREAM.WriteLine(player10pos.SelectedItem & "," & player10.Text & "," & player10createrat & ",")
                        Dim positioncounter As Integer = 1
                        STREAM.WriteLine(player11pos.SelectedItem & "," & player11.Text & "," & player11createrat & ",")
                        STREAM.WriteLine(player12pos.SelectedItem & "," & player12.Text & "," & player12createrat & ",")
                        STREAM.WriteLine(player13pos.SelectedItem & "," & player13.Text & "," & player13createrat & ",")
                        STREAM.WriteLine(player14pos.SelectedItem & "," & player14.Text & "," & player14createrat & ",")
                        ' player16 is written before player15 because player15 is the second
                        ' goalkeeper, which goes last.
                        STREAM.WriteLine(player16pos.SelectedItem & "," & player16.Text & "," & player16createrat & ",")
                        ' The closing GK line fills fields 67 to 69. Load skips 67 and reads the
                        ' name from 68 and the rating from 69.
                        STREAM.WriteLine("GK," & player15.Text & "," & goalie1createrat & ",")
                    End Using
                Else
                    ' This writer uses the same 21-line layout as the STAT writer. Only the rating
                    ' sources differ: here they are the combo boxes' selected items rather than
                    ' computed values.
                    Using SW As New StreamWriter(SaveF.FileName, False)
                        ' The name choice repeats the STAT writer's. Whichever branch runs,
                        ' uselast ends as 1 only when both name boxes are filled.
                        If Teamname1.Text <> " " And Teamname1.Text <> "" And Teamname2.Text <> " " And Teamname2.Text <> "" Then
                            firstname = Teamname1.Text
                            lastname = Teamname2.Text
                            uselast = 1
                        ElseIf Teamname1.Text <> " " And Teamname1.Text <> "" And (Teamname2.Text = " " Or Teamname2.Text = "") Then
                            firstname = Teamname1.Text
                            lastname = Teamname2.Text
                            uselast = 0
                        ElseIf Teamname2.Text <> " " And Teamname2.Text <> "" And (Teamname1.Text = " " Or Teamname1.Text = "") Then
                            firstname = Teamname2.Text
                            lastname = Teamname1.Text
                            uselast = 0
                        End If
                        ' These two lines match the STAT writer's field for field, so both writers
                        ' put the same kind of value at each index Load reads.
                        SW.WriteLine(firstname & "," & lastname & "," & uselast.ToString & "," & teamabb.Text & "," & "CITY" & "," & stadium.Text & ",")
                        SW.WriteLine(namebackR.Text & "," & namebackG.Text & "," & namebackB.Text & "," & nameforeR.Text & "," & nameforeG.Text & "," & nameforeB.Text & "," & league.Text & "," & country.Text & "," & leaguelevel.SelectedItem & ",")
                        ' The letters come straight from the card combos. With nothing selected
                        ' the field is empty, not a default letter as in the STAT branch's "G" or
                        ' "A" fallback.
                        SW.WriteLine(HOFF.SelectedItem & "," & ROFF.SelectedItem & ",")
                        SW.WriteLine(HDEF.SelectedItem & "," & RDEF.SelectedItem & ",")
                        ' In this mode the goalkeeper ratings come from player0rat and
                        ' player15rat, not from gk0rat and gk1rat.
                        SW.WriteLine("GK," & player0.Text & "," & player0rat.SelectedItem & ",")
                        ' Each rating is whatever item the player's rat combo holds, written as
                        ' text. In EDIT mode Load selects that item again from the same index.
                        SW.WriteLine(player1pos.SelectedItem & "," & player1.Text & "," & player1rat.SelectedItem & ",")
                        SW.WriteLine(player2pos.SelectedItem & "," & player2.Text & "," & player2rat.SelectedItem & ",")
                        SW.WriteLine(player3pos.SelectedItem & "," & player3.Text & "," & player3rat.SelectedItem & ",")
                        SW.WriteLine(player4pos.SelectedItem & "," & player4.Text & "," & player4rat.SelectedItem & ",")
                        SW.WriteLine(player5pos.SelectedItem & "," & player5.Text & "," & player5rat.SelectedItem & ",")
                        SW.WriteLine(player6pos.SelectedItem & "," & player6.Text & "," & player6rat.SelectedItem & ",")
                        SW.WriteLine(player7pos.SelectedItem & "," & player7.Text & "," & player7rat.SelectedItem & ",")
                        SW.WriteLine(player8pos.SelectedItem & "," & player8.Text & "," & player8rat.SelectedItem & ",")
                        SW.WriteLine(player9pos.SelectedItem & "," & player9.Text & "," & player9rat.SelectedItem & ",")
                        SW.WriteLine(player10pos.SelectedItem & "," & player10.Text & "," & player10rat.SelectedItem & ",")
                        Dim positioncounter As Integer = 1
                        SW.WriteLine(player11pos.SelectedItem & "," & player11.Text & "," & player11rat.SelectedItem & ",")
                        SW.WriteLine(player12pos.SelectedItem & "," & player12.Text & "," & player12rat.SelectedItem & ",")
                        SW.WriteLine(player13pos.SelectedItem & "," & player13.Text & "," & player13rat.SelectedItem & ",")
                        SW.WriteLine(player14pos.SelectedItem & "," & player14.Text & "," & player14rat.SelectedItem & ",")
                        ' As in the STAT writer, player16 comes before the second goalkeeper, and
                        ' Load reads player16 from fields 64 to 66.
                        SW.WriteLine(player16pos.SelectedItem & "," & player16.Text & "," & player16rat.SelectedItem & ",")
                        SW.WriteLine("GK," & player15.Text & "," & player15rat.SelectedItem & ",")
                    End Using
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lays the screen out for the mode in edittype: "CARD" (ratings from the combo boxes), "STAT"
    ''' (ratings from season statistics) or "EDIT" (the card layout filled from craw, the fields of
    ''' the team file chosen with Intro's TEAM EDITOR).
    ''' </summary>
    Private Sub Createfromcard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The statistics note belongs to STAT mode only.
        Label7.Visible = (edittype = "STAT")
        ' Any edittype other than STAT or EDIT, such as CARD, changes nothing here, and the
        ' designer's layout stays as it is.
        If edittype = "STAT" Then
            ' The statistics boxes the designer hides take the place of the rating combos and the
            ' offence and defence letters, which SAVE does not read in this mode.
            For Each k As Integer In New Integer() {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 16}
                ' Controls(name) finds a box by its Name among the form's own child controls, so
                ' these boxes must sit directly on the form. k skips 15 because player15 has no
                ' statistics boxes.
                Controls("player" & k & "gp").Visible = True
                Controls("player" & k & "g").Visible = True
            Next
            ' gk0rat and gk1rat stand in for the two goalkeepers' rating combos. HSG, HAG, RSG and
            ' RAG supply the letters that SAVE maps in this mode.
            For Each statcontrol As Control In New Control() {gk0rat, gk1rat, uppergpg, lowergpg, homegoalgame, homeallowedgame, roadgoalsgame, roadallowedgame, HSG, HAG, RSG, RAG}
                statcontrol.Visible = True
            Next
            For k As Integer = 0 To 16
                ' All seventeen rating combos, 0 to 16, are hidden, the goalkeepers' included. The
                ' STAT writer does not read any of them.
                Controls("player" & k & "rat").Visible = False
            Next
            For Each cardcontrol As Control In New Control() {upperrat, lowerrat, HOFF, HDEF, ROFF, RDEF, homeoffense, homedefense, roadoffense, roaddefense, Label23}
                cardcontrol.Visible = False
            Next
        ElseIf edittype = "EDIT" Then
            ' The fields sit where SAVE's card writer puts them, so saving writes the same file
            ' back.
            Teamname1.Text = craw(0)
            ' Field 2 (uselast) and field 4 (CITY) are never read. uselast is worked out again
            ' from the two name boxes at save time. If only the second name box was filled when
            ' saving, that name now comes back in Teamname1, since field 0 held firstname.
            Teamname2.Text = craw(1)
            teamabb.Text = craw(3)
            stadium.Text = craw(5)
            ' The colour texts go into the boxes exactly as stored. The preview colours are set
            ' from the same fields at the end of this branch.
            namebackR.Text = craw(6)
            namebackG.Text = craw(7)
            namebackB.Text = craw(8)
            nameforeR.Text = craw(9)
            nameforeG.Text = craw(10)
            nameforeB.Text = craw(11)
            league.Text = craw(12)
            country.Text = craw(13)
            ' Setting the item raises leaguelevel_SelectedIndexChanged whenever the selection
            ' changes, which also fills levelinfo.
            leaguelevel.SelectedItem = craw(14)
            ' Fields 15 to 18 are read in file order: home then road offence, then home then road
            ' defence.
            HOFF.SelectedItem = craw(15)
            ROFF.SelectedItem = craw(16)
            HDEF.SelectedItem = craw(17)
            RDEF.SelectedItem = craw(18)
            ' Field 19 holds the literal GK and is skipped. The first goalkeeper's name and rating
            ' are fields 20 and 21.
            player0.Text = craw(20)
            player0rat.SelectedItem = craw(21)
            ' Players 1 to 14 take three fields each from field 22: position, name, rating.
            For k As Integer = 1 To 14
                ' Controls(...) returns a Control, which has no SelectedItem, hence the cast to
                ' ComboBox. For k = 1 the fields are 22, 23 and 24; for k = 14 they are 61, 62 and
                ' 63.
                CType(Controls("player" & k & "pos"), ComboBox).SelectedItem = craw(19 + 3 * k)
                ' Text is a member of Control, so the name box needs no cast.
                Controls("player" & k).Text = craw(20 + 3 * k)
                CType(Controls("player" & k & "rat"), ComboBox).SelectedItem = craw(21 + 3 * k)
            Next
            ' player16 follows player14 in the file, at fields 64 to 66, matching both writers.
            player16pos.SelectedItem = craw(64)
            player16.Text = craw(65)
            player16rat.SelectedItem = craw(66)
            ' Field 67 is the literal GK. The second goalkeeper's name and rating are fields 68
            ' and 69.
            player15.Text = craw(68)
            player15rat.SelectedItem = craw(69)
            ' craw holds text, and Color.FromArgb takes integer R, G, B values, so each field is
            ' converted on the way in. Each value must lie from 0 to 255, or FromArgb throws. Text
            ' colour comes from 9 to 11 and background from 6 to 8.
            homename.ForeColor = Color.FromArgb(craw(9), craw(10), craw(11))
            homename.BackColor = Color.FromArgb(craw(6), craw(7), craw(8))
        End If
    End Sub

    ''' <summary>
    ''' End stops the program at once, like Intro's EXIT.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        End
    End Sub

    ''' <summary>
    ''' Back to Intro; Hide keeps this form undisposed, as Form6's back button does.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Intro here is the Visual Basic default instance of that form, the one object every use
        ' of the name Intro refers to.
        Intro.Show()
        ' Load runs only before a form is first shown. When this hidden instance is shown again,
        ' its boxes keep their text and its layout is not redone for a new edittype.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The chosen text colour goes into the R, G and B boxes that SAVE writes, and into the preview.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            ' Color.R is a Byte from 0 to 255, so the box receives a value that SAVE's clamp
            ' leaves untouched.
            nameforeR.Text = ColorDialog1.Color.R
            nameforeG.Text = ColorDialog1.Color.G
            nameforeB.Text = ColorDialog1.Color.B
            ' The preview label shows the colour at once. SAVE never reads the label, only the
            ' three boxes.
            homename.ForeColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' The background counterpart of Button2_Click.
    ''' </summary>
    Private Sub namebackchange_Click(sender As Object, e As EventArgs) Handles namebackchange.Click
        If ColorDialog2.ShowDialog() = DialogResult.OK Then
            ' The background channels go to namebackR, G and B, which SAVE writes ahead of the
            ' text colour on the second line.
            namebackR.Text = ColorDialog2.Color.R
            namebackG.Text = ColorDialog2.Color.G
            namebackB.Text = ColorDialog2.Color.B
            ' The preview background updates together with the boxes, so it matches what the next
            ' save writes.
            homename.BackColor = ColorDialog2.Color
        End If
    End Sub

    ''' <summary>
    ''' Says what the chosen league level means: 1 is the top division of a country, and each
    ''' number is one division lower.
    ''' </summary>
    Private Sub leaguelevel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles leaguelevel.SelectedIndexChanged
        ' Index -1, when the selection is cleared, matches no Case, and levelinfo keeps its
        ' previous text.
        Select Case leaguelevel.SelectedIndex
            Case 0
                levelinfo.Text = "Level 1: the top division of the team's country."
            Case 1
                levelinfo.Text = "Level 2: the second division, one below the top."
            Case 2
                levelinfo.Text = "Level 3: the third division, two below the top."
            Case 3
                levelinfo.Text = "Level 4: the fourth division, three below the top."
            Case 4
                levelinfo.Text = "Level 5: the fifth division, four below the top."
            Case 5
                levelinfo.Text = "Level 6: the sixth division, five below the top."
        End Select
    End Sub

    ''' <summary>
    ''' Only digits 0-9 (codes 48-57) and backspace (code 8) pass, as in Intro's score boxes, so
    ''' SAVE's CInt can read the colour, games and goals boxes.
    ''' </summary>
    Private Sub nameforeR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles nameforeR.KeyPress, nameforeG.KeyPress, nameforeB.KeyPress, namebackR.KeyPress, namebackG.KeyPress, namebackB.KeyPress,
        player1gp.KeyPress, player2gp.KeyPress, player3gp.KeyPress, player4gp.KeyPress, player5gp.KeyPress, player6gp.KeyPress, player7gp.KeyPress, player8gp.KeyPress, player9gp.KeyPress, player10gp.KeyPress, player16gp.KeyPress,
        player1g.KeyPress, player2g.KeyPress, player3g.KeyPress, player4g.KeyPress, player5g.KeyPress, player6g.KeyPress, player7g.KeyPress, player8g.KeyPress, player9g.KeyPress, player10g.KeyPress, player16g.KeyPress
        ' Asc gives the character code. Backspace (8) is let through before the digit test, so the
        ' user can still delete.
        If Asc(e.KeyChar) <> 8 Then
            ' Example: "7" is code 55 and passes, "a" is 97 and is dropped, and "-" is 45 and is
            ' dropped, so negative numbers cannot be typed.
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
                ' Handled = True stops the TextBox from inserting the key. Setting KeyChar to
                ' ChrW(0) as well leaves nothing to insert in any case.
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' A comma would split the team file's fields, so the name boxes refuse it.
    ''' </summary>
    Private Sub Teamname1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Teamname1.KeyPress, Teamname2.KeyPress, teamabb.KeyPress,
        player0.KeyPress, player1.KeyPress, player2.KeyPress, player3.KeyPress, player4.KeyPress, player5.KeyPress, player6.KeyPress, player7.KeyPress, player8.KeyPress,
        player9.KeyPress, player10.KeyPress, player11.KeyPress, player12.KeyPress, player13.KeyPress, player14.KeyPress, player15.KeyPress, player16.KeyPress
        ' ","c is a Char literal, so this tests the single key just typed.
        If e.KeyChar = ","c Then
            e.KeyChar = ChrW(0)
            ' Only the comma is blocked. Spaces and other punctuation pass, so a name of one space
            ' still reaches SAVE's blank test.
            e.Handled = True
        End If
    End Sub
End Class
