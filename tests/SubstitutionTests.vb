Public Class SubstitutionTests

    <Fact>
    Public Sub CpuSideReplacesInjuredStarterWithBestBenchPlayerOfHisLine()
        App.Run(Sub()
                    Dim game = Match.Start(True, False)
                    Try
                        ' Marked as the injury code marks him: "-" before his name and his card.
                        game.Visitorstarters.Item(1, 1).Value = "-Bert Hold"
                        game.Visitorstarters.Item(3, 1).Value = "-" & game.Visitorstarters.Item(3, 1).Value
                        game.NEXTBUTTON.Enabled = False
                        game.vautosub()
                        ' DEF takes from the defence list, where the M-D rated 3 beats the DEF rated 2.
                        Assert.Equal("Paul Sub", game.Visitorstarters.Item(1, 1).Value)
                        Assert.Equal("-Bert Hold", game.Visitorbench.Item(1, 4).Value)
                        Assert.Equal("Substitutions remaining: 2", game.vsubstitutes.Text)
                        Assert.Contains(" **SUB Substitution coming for Eastvale", game.Matchsummary.Text)
                        Assert.True(game.NEXTBUTTON.Enabled)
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
                        Assert.False(game.shootv.Visible Or game.shooth.Visible)
                    Finally
                        Match.Leave(game)
                    End Try
                End Sub)
    End Sub
End Class
