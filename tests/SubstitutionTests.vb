''' <summary>
''' Tests the computer's substitutions and the sub a human side is offered. In the first tests a
''' starter is marked as the injury code marks him, with "-" before his name and his card, and
''' vautosub or hautosub is called directly; the asserts check who comes on, where the injured
''' player goes, the count of substitutions left, the summary line and NEXTBUTTON. A starter whose
''' card is "R" must be left alone. The last tests play whole matches: one checks that a match of
''' two computer sides never leaves a shoot button showing, and the other plays matches until a home
''' goal lets the human visitors use vsubbutton.
''' </summary>
Public Class SubstitutionTests

    <Fact>
    Public Sub CpuSideReplacesInjuredStarterWithBestBenchPlayerOfHisLine()
        App.Run(Sub()
                    Dim game = Match.Start(True, False)
                    Try
                        ' Marked as the injury code marks him: "-" before his name and his card.
                        game.Visitorstarters.Item(1, 1).Value = "-Bert Hold"
                        game.Visitorstarters.Item(3, 1).Value = "-" & game.Visitorstarters.Item(3, 1).Value
                        ' Disabled first, so the final assert shows that vautosub enabled it
                        ' again.
                        game.NEXTBUTTON.Enabled = False
                        game.vautosub()
                        ' DEF takes from the defence list, where the M-D rated 3 beats the DEF rated 2.
                        Assert.Equal("Paul Sub", game.Visitorstarters.Item(1, 1).Value)
                        ' The injured starter moves to the bench row of the player who replaced
                        ' him, keeping his "-" mark.
                        Assert.Equal("-Bert Hold", game.Visitorbench.Item(1, 4).Value)
                        ' Three substitutions at the start, one now used.
                        Assert.Equal("Substitutions remaining: 2", game.vsubstitutes.Text)
                        Assert.Contains(" **SUB Substitution coming for Eastvale", game.Matchsummary.Text)
                        Assert.True(game.NEXTBUTTON.Enabled)
                    Finally
                        Match.Leave(game)
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub CpuSidePassesOverAnUnfilledBenchSlot()
        App.Run(Sub()
                    ' The M-D rated 3 that would come on for a DEF has no name in this file.
                    Dim game = Match.Start(True, False, "unfilled.gps")
                    Try
                        game.Visitorstarters.Item(1, 1).Value = "-Bert Hold"
                        game.Visitorstarters.Item(3, 1).Value = "-" & game.Visitorstarters.Item(3, 1).Value
                        game.NEXTBUTTON.Enabled = False
                        game.vautosub()
                        ' With the best defender's slot unnamed, the next one in the defence list
                        ' comes on instead.
                        Assert.Equal("Lars Sub", game.Visitorstarters.Item(1, 1).Value)
                    Finally
                        Match.Leave(game)
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub CpuSideLeavesSentOffAndUninjuredStartersAlone()
        App.Run(Sub()
                    Dim game = Match.Start(False, True)
                    Try
                        game.homestarters.Item(1, 2).Value = "-Ed Wall"
                        ' A card of "R" makes the "-" a sending-off, not an injury, so no one
                        ' comes on and all three substitutions stay.
                        game.homestarters.Item(3, 2).Value = "R"
                        game.hautosub()
                        Assert.Equal("-Ed Wall", game.homestarters.Item(1, 2).Value)
                        Assert.Equal("Substitutions remaining: 3", game.hsubstitutes.Text)
                        Assert.DoesNotContain("**SUB", game.Matchsummary.Text)
                    Finally
                        Match.Leave(game)
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub CpuMatchPlaysToFullTimeWithNextAlone()
        App.Run(Sub()
                    Dim game = Match.Start(True, True)
                    Try
                        Match.PlayToFullTime(game)
                        ' With both sides run by the computer, neither shoot button may be left
                        ' showing at full time.
                        Assert.False(game.shootv.Visible Or game.shooth.Visible)
                    Finally
                        Match.Leave(game)
                    End Try
                End Sub)
    End Sub
End Class

Public Class GoalSubstitutionTests

    <Fact>
    Public Sub AfterAHomeGoalTheHumanVisitorsAreOfferedTheirSub()
        App.Run(Sub()
                    ' Home goals are random, so up to eight matches are played before the test
                    ' gives up.
                    For matches = 1 To 8
                        Dim game = Match.Start(False, False)
                        ' The weakest keeper rating, so that home goals come soon.
                        game.Visitorstarters.Item(2, 0).Value = "6"
                        Dim homeGoals = 0
                        Try
                            ' A shot's goal; enablesubs tells goals by the "GOAL" that opens the line.
                            Match.PlayToFullTime(game, Function()
                                                           ' A goal counts only when hscore has risen since the
                                                           ' last call and the play text opens with "GOAL";
                                                           ' homeGoals is updated on every call so each goal is
                                                           ' counted once.
                                                           Dim scored = GoalProSoccer.Module1.hscore > homeGoals And game.pbp.Text.StartsWith("GOAL")
                                                           homeGoals = GoalProSoccer.Module1.hscore
                                                           Return scored
                                                       End Function)
                            ' Stopping before "FT" means a home goal was scored with time left, so
                            ' the visitors' sub button must be showing.
                            If game.time.Text <> "FT" Then
                                Assert.True(game.vsubbutton.Visible, game.time.Text & " " & game.pbp.Text)
                                Dim benchPlayer = game.Visitorbench.Item(1, 0).Value
                                game.vsubbutton.PerformClick()
                                ' The first bench player takes starter row 10.
                                Assert.Equal(benchPlayer, game.Visitorstarters.Item(1, 10).Value)
                                Assert.Equal("Substitutions remaining: 2", game.vsubstitutes.Text)
                                Return
                            End If
                        Finally
                            Match.Leave(game)
                        End Try
                    Next
                    ' Reached only if none of the eight matches had a home goal before full time.
                    Throw New Xunit.Sdk.XunitException("no home goal in eight matches")
                End Sub)
    End Sub
End Class
