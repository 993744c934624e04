''' <summary>
''' Checks the opening form through App.Run: that it is the application's main form and is visible,
''' that loading a visitor and a home .gps file fills both names, the starter and bench grids and a
''' rating field and enables Button3, and that a copy of a team file given a .txt extension, picked
''' in Button1's dialog, does not bring that team's name in as the home name.
''' </summary>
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
                    ' Grid cells are Item(column, row): column 1 holds the player's name and
                    ' column 2 his rating, so row 0 is the first starter and row 10 the eleventh.
                    Assert.Equal("Alan Guard", intro.visitorstarters.Item(1, 0).Value)
                    Assert.Equal("4", intro.visitorstarters.Item(2, 10).Value)
                    Assert.Equal("Sam Reserve", intro.homebench.Item(1, 5).Value)
                    Assert.Equal("C", intro.home_ho.Text)
                    Assert.True(intro.Button3.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub LoadIgnoresAFileThatIsNotGps()
        ' A GUID in the temp name keeps repeated or parallel runs apart, since File.Copy throws
        ' when the target already exists.
        Dim renamed = IO.Path.Combine(IO.Path.GetTempPath(), "visitor-" & Guid.NewGuid().ToString("N") & ".txt")
        IO.File.Copy(App.Data("visitor.gps"), renamed)
        App.Run(Sub()
                    App.AnswerNextDialog(renamed)
                    App.Intro.Button1.PerformClick()
                    Assert.NotEqual("Eastvale United", App.Intro.homename.Text)
                End Sub)
        IO.File.Delete(renamed)
    End Sub
End Class
