Imports System.IO

Public Class ReportAndRatingTests

    <Fact>
    Public Sub SaveStatsWritesTheMatchReport()
        ' The report is read only after App.Run returns, so the save has finished by then; the
        ' GUID keeps the temp name unique.
        Dim report = Path.Combine(Path.GetTempPath(), "report-" & Guid.NewGuid().ToString("N") & ".txt")
        App.Run(Sub()
                    Dim game = Match.Start(True, True)
                    Try
                        Match.PlayToFullTime(game)
                        ' The next file dialog is answered with this path, so Button5's save goes
                        ' there with no one at the screen.
                        App.AnswerNextDialog(report)
                        game.Button5.PerformClick()
                    Finally
                        Match.Leave(game)
                    End Try
                End Sub)
        Dim text = File.ReadAllText(report)
        ' The report opens with the visitors @ the home side and the ground in parentheses.
        Assert.StartsWith("Eastvale United @ Riverton Rovers   (Riverside Park)", text)
        Assert.Contains("    INDIVIDUAL STATS", text)
        Assert.Contains("Alan Guard (GK)", text)
        Assert.Contains("Harold Keeper (GK)", text)
        Assert.Contains("90'", text)
        File.Delete(report)
    End Sub

    <Fact>
    Public Sub SaveStatsWritesTheWholeReportWithAnUnfilledBenchSlot()
        Dim report = Path.Combine(Path.GetTempPath(), "report-" & Guid.NewGuid().ToString("N") & ".txt")
        App.Run(Sub()
                    ' The third argument picks a team file that has an empty bench slot.
                    Dim game = Match.Start(True, True, "unfilled.gps")
                    ' Should the report stop partway, its error message is closed so that the test ends.
                    Dim errorBox As New Windows.Forms.Timer With {.Interval = 2000}
                    AddHandler errorBox.Tick, Sub()
                                                  errorBox.Stop()
                                                  ' Called with no path, the helper answers whatever
                                                  ' dialog is open, here the error message.
                                                  App.AnswerNextDialog()
                                              End Sub
                    Try
                        App.AnswerNextDialog(report)
                        ' Started just before the click, since PerformClick does not return until
                        ' the save and any message box close, and a WinForms timer still ticks
                        ' while the box is up.
                        errorBox.Start()
                        game.Button5.PerformClick()
                        ' Stopped after a save that ends without an error, so it cannot fire on a
                        ' later dialog.
                        errorBox.Stop()
                    Finally
                        Match.Leave(game)
                    End Try
                End Sub)
        Dim text = File.ReadAllText(report)
        Assert.Contains("Ray Backup (GK)", text)
        Assert.Contains("Sam Reserve (GK)", text)
        ' Both keepers and the MATCH SUMMARY section near the end show that the report was written
        ' past the empty slot.
        Assert.Contains("    MATCH SUMMARY", text)
        File.Delete(report)
    End Sub

    <Fact>
    Public Sub DefenceIsRatedFromTheLettersOfTheSite()
        App.Run(Sub()
                    Dim game = Match.Start(False, False)
                    Try
                        ' Both leagues are level 3, so no level shift.
                        GoalProSoccer.Module1.hraw(17) = "A"
                        GoalProSoccer.Module1.hraw(18) = "G"
                        GoalProSoccer.Module1.vraw(16) = "G"
                        game.defensecalc()
                        ' From these letters the rating comes out at 7; the same letters with
                        ' ComboBox3 at index 1 give 3.
                        Assert.Equal(7, GoalProSoccer.Module1.hdefense)
                        App.Intro.ComboBox3.SelectedIndex = 1
                        game.defensecalc()
                        Assert.Equal(3, GoalProSoccer.Module1.hdefense)
                    Finally
                        ' ComboBox3 lives on the shared Intro form, so it is reset for later
                        ' tests.
                        App.Intro.ComboBox3.SelectedIndex = 0
                        Match.Leave(game)
                    End Try
                End Sub)
    End Sub
End Class
