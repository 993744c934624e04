''' <summary>
''' Opens the help form through Intro's Button9, takes it from App.OpenForm, and checks that it
''' replaces the intro on screen and that each of its five text boxes opens with its own heading;
''' its Button1 must then bring the intro back and hide the help form.
''' </summary>
Public Class ReadmeTests

    <Fact>
    Public Sub ReadmeShowsItsFiveTextsAndBackReturnsToIntro()
        App.Run(Sub()
                    App.Intro.Button9.PerformClick()
                    Dim help = App.OpenForm(Of GoalProSoccer.Form6)()
                    Assert.True(help.Visible)
                    Assert.False(App.Intro.Visible)
                    Assert.StartsWith("INTRODUCTION" & vbCrLf, help.TextBox1.Text)
                    Assert.StartsWith("HOW TO PLAY", help.TextBox2.Text)
                    Assert.StartsWith("COMPUTER AI", help.TextBox3.Text)
                    Assert.StartsWith("CHANGES FROM TABLETOP", help.TextBox4.Text)
                    Assert.StartsWith("BEHIND THE NUMBERS", help.TextBox5.Text)
                    help.Button1.PerformClick()
                    Assert.True(App.Intro.Visible)
                    Assert.False(help.Visible)
                End Sub)
    End Sub
End Class
