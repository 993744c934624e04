Public Class IntroTests

    <Fact>
    Public Sub StartOpensIntroAsMainForm()
        App.Run(Sub()
                    Assert.Same(App.Intro, GoalProSoccer.My.MyProject.Application.ApplicationContext.MainForm)
                    Assert.True(App.Intro.Visible)
                End Sub)
    End Sub

    <Fact>
    Public Sub LoadButtonsFillBothTeams()
        App.Run(Sub()
                    App.LoadTeams(App.Data("visitor.gps"), App.Data("home.gps"))
                    Dim intro = App.Intro
                    Assert.Equal("Eastvale United", intro.visitorname.Text)
                    Assert.Equal("Riverton Rovers", intro.homename.Text)
                    Assert.Equal("Alan Guard", intro.visitorstarters.Item(1, 0).Value)
                    Assert.Equal("4", intro.visitorstarters.Item(2, 10).Value)
                    Assert.Equal("Sam Reserve", intro.homebench.Item(1, 5).Value)
                    Assert.Equal("C", intro.home_ho.Text)
                    Assert.True(intro.Button3.Enabled)
                End Sub)
    End Sub
End Class
