Public Class MatchTests

    <Fact>
    Public Sub HumanMatchPlaysToFullTime()
        App.Run(Sub()
                    Dim game = Match.Start(False, False)
                    Try
                        Assert.Equal("Alan Guard", game.Visitorstarters.Item(1, 0).Value)
                        Assert.Equal("Harold Keeper", game.homestarters.Item(1, 0).Value)
                        Match.PlayToFullTime(game)
                        Assert.Equal("FT", game.time.Text)
                        Assert.Contains("90'", game.Matchsummary.Text)
                    Finally
                        Match.Leave(game)
                    End Try
                End Sub)
    End Sub
End Class
