''' <summary>
''' Drives whole matches through the Match helpers and the shared fields of GoalProSoccer.Module1: a
''' human match to full time, one FACAction under a fixed roll, extra time with the scores forced
''' level, golden-goal state left behind by an abandoned match, and a penalty shootout in which
''' every kick scores. Match state lives in module-level fields and on the Intro form, so each test
''' that changes Dice or an Intro combo box puts it back in Finally, and later tests start from the
''' defaults. FixedRoll stands in for Module1.Dice so that every 1 to 100 roll is known in advance.
''' </summary>
Public Class MatchTests

    <Fact>
    Public Sub HumanMatchPlaysToFullTime()
        App.Run(Sub()
                    Dim game = Match.Start(False, False)
                    Try
                        Assert.Equal("Alan Guard", game.Visitorstarters.Item(1, 0).Value)
                        Assert.Equal("Harold Keeper", game.homestarters.Item(1, 0).Value)
                        Match.PlayToFullTime(game)
                        ' At full time the clock box reads "FT" and the summary holds a 90' line.
                        Assert.Equal("FT", game.time.Text)
                        Assert.Contains("90'", game.Matchsummary.Text)
                    Finally
                        Match.Leave(game)
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub APlayRollOfTwoNamesItsOwnAttackerAndDefender()
        App.Run(Sub()
                    Dim game = Match.Start(False, False)
                    Try
                        ' The previous play's pair, and the visitors with the ball past midfield.
                        GoalProSoccer.Module1.attacker = "5"
                        GoalProSoccer.Module1.defender = "9"
                        GoalProSoccer.Module1.zone = 6
                        GoalProSoccer.Module1.vpossession = True
                        ' With every 1 to 100 roll at 2, the new pair depends only on the zone,
                        ' the possession and the previous pair set above, so the test can expect
                        ' one exact pair.
                        GoalProSoccer.Module1.Dice = New FixedRoll(2)
                        game.FACAction()
                        Assert.Equal("11", GoalProSoccer.Module1.attacker)
                        Assert.Equal("3", GoalProSoccer.Module1.defender)
                    Finally
                        ' Dice is shared, so a fresh Random is put back even when an assert fails;
                        ' otherwise every later test would roll 2.
                        GoalProSoccer.Module1.Dice = New Random()
                        Match.Leave(game)
                    End Try
                End Sub)
    End Sub
End Class

Public Class ExtraTimeTests

    <Fact>
    Public Sub ThirtyMinuteHalvesLevelAfterExtraTimeEndInATie()
        App.Run(Sub()
                    ' These two indexes pick the match length and extra time, so the regulation
                    ' whistle falls at 60' and extra time ends at 90'.
                    App.Intro.ComboBox1.SelectedIndex = 1
                    App.Intro.ComboBox2.SelectedIndex = 2
                    Dim game = Match.Start(True, True)
                    Try
                        ' Level before every click, so that the whistles at 60' and 90' find it level.
                        Match.PlayToFullTime(game, Function()
                                                       GoalProSoccer.Module1.hscore = GoalProSoccer.Module1.vscore
                                                       Return False
                                                   End Function)
                        ' The clock stops at 90: 60 minutes of regulation plus 30 of extra time.
                        Assert.Equal(90, GoalProSoccer.Module1.timer)
                        ' Exactly one announcement shows that extra time began only at the 60'
                        ' whistle and was not started again at 90'.
                        Assert.Single(Text.RegularExpressions.Regex.Matches(game.Matchsummary.Text, "headed to extra time"))
                    Finally
                        Match.Leave(game)
                        App.Intro.ComboBox1.SelectedIndex = 0
                        App.Intro.ComboBox2.SelectedIndex = 0
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub MenuEndsGoldenGoalPlaySoTheNextMatchGoesOnAfterAGoal()
        App.Run(Sub()
                    Dim game = Match.Start(True, True)
                    ' As a golden-goal extra time that ends level leaves it.
                    GoalProSoccer.Module1.Goldengoal = True
                    ' Leaving with Goldengoal still True is the case under test: if the next
                    ' Match.Start kept it, that match's first goal would end it.
                    Match.Leave(game)
                    ' Goals are random, so up to five matches are played; the first one with a
                    ' goal before full time is checked, and the test then returns.
                    For matches = 1 To 5
                        game = Match.Start(True, True)
                        Try
                            ' Play stops at the first goal by either side; a clock that is not yet
                            ' "FT" means the goal came with time left.
                            Match.PlayToFullTime(game, Function() GoalProSoccer.Module1.vscore + GoalProSoccer.Module1.hscore > 0)
                            If game.time.Text <> "FT" Then
                                ' Three more clicks must leave the match running, which would not
                                ' happen if a golden goal still ended play.
                                For clicks = 1 To 3
                                    game.NEXTBUTTON.PerformClick()
                                Next
                                Assert.NotEqual("FT", game.time.Text)
                                Return
                            End If
                        Finally
                            Match.Leave(game)
                        End Try
                    Next
                    ' Reached only if none of the five matches had a goal before full time.
                    Throw New Xunit.Sdk.XunitException("no goal in five matches")
                End Sub)
    End Sub
End Class

Public Class ShootoutTests

    <Fact>
    Public Sub ShootoutLevelAfterElevenKicksEachGoesOnWithTheFirstTakersAgain()
        App.Run(Sub()
                    App.Intro.ComboBox2.SelectedIndex = 1
                    Dim game = Match.Start(True, True)
                    Try
                        Match.PlayToFullTime(game, Function()
                                                       ' Until the clock shows "PK", the scores are
                                                       ' levelled before every click, so regulation and
                                                       ' extra time end tied and a shootout starts.
                                                       If game.time.Text <> "PK" Then
                                                           GoalProSoccer.Module1.hscore = GoalProSoccer.Module1.vscore
                                                           Return False
                                                       End If
                                                       ' Every shootout kick scores.
                                                       GoalProSoccer.Module1.Dice = New FixedRoll(50)
                                                       ' Play stops once pkround passes 24, which the
                                                       ' asserts below take as twelve kicks per side.
                                                       Return GoalProSoccer.Module1.pkround > 24
                                                   End Function)
                        Assert.Equal("PK", game.time.Text)
                        ' Twelve kicks each: the marks were cleared once every visiting taker had
                        ' shot, and row 10 shoots first again (a red card can keep more marked).
                        Assert.StartsWith("-", CStr(game.Visitorstarters.Item(1, 10).Value))
                        ' Between 1 and 10 of the 11 visiting rows carry the "-" mark: row 10 is
                        ' marked again after the marks were cleared, so at least one row is marked
                        ' and not all of them.
                        Assert.InRange(Enumerable.Range(0, 11).Count(Function(row) CStr(game.Visitorstarters.Item(1, row).Value).StartsWith("-")), 1, 10)
                    Finally
                        GoalProSoccer.Module1.Dice = New Random()
                        Match.Leave(game)
                        App.Intro.ComboBox2.SelectedIndex = 0
                    End Try
                End Sub)
    End Sub
End Class

''' <summary>Every roll from 1 to 100 comes up as the given number; other rolls stay random.</summary>
Friend Class FixedRoll
    Inherits Random
    ''' <summary>
    ''' The value returned for every 1 to 100 roll.
    ''' </summary>
    Private ReadOnly roll As Integer
    Public Sub New(roll As Integer)
        Me.roll = roll
    End Sub
    ''' <summary>
    ''' Only the exact call Next(1, 101), a 1 to 100 roll, is fixed; any other range goes to Random,
    ''' so rolls over other ranges still vary.
    ''' </summary>
    Public Overrides Function [Next](minValue As Integer, maxValue As Integer) As Integer
        Return If(minValue = 1 And maxValue = 101, roll, MyBase.Next(minValue, maxValue))
    End Function
End Class
