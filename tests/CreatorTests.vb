Imports System.IO
Imports GoalProSoccer

''' <summary>
''' Each test drives the team creator on the program's UI thread through App.Run, and closes the
''' card with Button4 so the next test starts again from Intro.
''' </summary>
Public Class CreatorTests

    ''' <summary>
    ''' Intro's Button8 opens the chooser. Button2 picks the statistics card and Button1 the plain
    ''' card. The result is the shown Createfromcard, or Nothing if none appears within OpenForm's
    ''' wait.
    ''' </summary>
    Private Shared Function OpenCreator(statistics As Boolean) As Createfromcard
        App.Intro.Button8.PerformClick()
        Dim chooser = App.OpenForm(Of Choosecreator)()
        If statistics Then chooser.Button2.PerformClick() Else chooser.Button1.PerformClick()
        Return App.OpenForm(Of Createfromcard)()
    End Function

    ''' <summary>
    ''' Only player0 and player15 get a name and no position or rating; these are the two keepers.
    ''' Every other slot gets both its position and rating index from k Mod 5, so player 10 gets
    ''' index 0 and player 16 gets index 1.
    ''' </summary>
    Private Shared Sub FillTeam(card As Createfromcard)
        card.Teamname1.Text = "Northby"
        card.Teamname2.Text = "Foxes"
        card.teamabb.Text = "NOR"
        card.stadium.Text = "North Field"
        card.country.Text = "Testland"
        card.league.Text = "Test League"
        card.leaguelevel.SelectedIndex = 1
        card.player0.Text = "Keeper One"
        card.player15.Text = "Keeper Two"
        For Each k In {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 16}
            ' Controls(name) searches only the card's direct children, so each of these boxes must
            ' sit on the form itself and not inside a container.
            card.Controls("player" & k).Text = "Player " & k
            CType(card.Controls("player" & k & "pos"), ComboBox).SelectedIndex = k Mod 5
            CType(card.Controls("player" & k & "rat"), ComboBox).SelectedIndex = k Mod 5
        Next
    End Sub

    ''' <summary>
    ''' Lines are joined with no separator before splitting, so a line break never counts as a field
    ''' boundary. The indexes used in the tests therefore count comma-separated fields across the
    ''' whole file.
    ''' </summary>
    Private Shared Function Fields(file As String) As String()
        Return String.Concat(IO.File.ReadAllLines(file)).Split(","c)
    End Function

    ''' <summary>
    ''' A fresh name per call keeps tests from reading one another's files.
    ''' </summary>
    Private Shared Function NewPath() As String
        Return Path.Combine(Path.GetTempPath(), "team-" & Guid.NewGuid().ToString("N") & ".gps")
    End Function

    <Fact>
    Public Sub CardTeamSavesAndLoadsBackThroughIntro()
        Dim file = NewPath()
        App.Run(Sub()
                    Dim card = OpenCreator(False)
                    ' Label7 shows only on the statistics card.
                    Assert.False(card.Label7.Visible)
                    FillTeam(card)
                    card.player0rat.SelectedItem = "9"
                    card.player15rat.SelectedItem = "6"
                    card.HOFF.SelectedItem = "B"
                    card.ROFF.SelectedItem = "C"
                    card.HDEF.SelectedItem = "D"
                    card.RDEF.SelectedItem = "E"
                    ' A single space in the blue box is expected to load back as blue 0, which the
                    ' final assertion checks.
                    card.namebackB.Text = " "
                    ' The answer must be armed before the click, because the click blocks inside
                    ' the modal save dialog until the timer answers it.
                    App.AnswerNextDialog(file)
                    card.Button3.PerformClick()
                    card.Button4.PerformClick()
                    Assert.True(App.Intro.Visible)
                    Assert.False(card.Visible)
                    ' Button2 loads the visitor side, so the saved team reappears in the visitor
                    ' boxes.
                    App.AnswerNextDialog(file)
                    App.Intro.Button2.PerformClick()
                    Dim intro = App.Intro
                    Assert.Equal("Northby Foxes", intro.visitorname.Text)
                    Assert.Equal("Keeper One", intro.visitorstarters.Item(1, 0).Value)
                    Assert.Equal("9", intro.visitorstarters.Item(2, 0).Value)
                    Assert.Equal("M-D", intro.visitorstarters.Item(0, 1).Value)
                    Assert.Equal("Player 10", intro.visitorstarters.Item(1, 10).Value)
                    Assert.Equal("Player 16", intro.visitorbench.Item(1, 4).Value)
                    Assert.Equal("1", intro.visitorbench.Item(2, 4).Value)
                    Assert.Equal("Keeper Two", intro.visitorbench.Item(1, 5).Value)
                    Assert.Equal("E", intro.road_rd.Text)
                    Assert.Equal(0, intro.visitorname.BackColor.B)
                End Sub)
        ' This runs on the test thread after App.Run has returned, so the save has finished.
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub StatTeamIsRatedFromItsStatistics()
        Dim file = NewPath()
        App.Run(Sub()
                    Dim card = OpenCreator(True)
                    Try
                        ' The statistics card shows goals and games boxes in place of the rating
                        ' and HOFF combos.
                        Assert.True(card.Label7.Visible)
                        Assert.True(card.player1gp.Visible)
                        Assert.False(card.player1rat.Visible)
                        Assert.False(card.HOFF.Visible)
                        FillTeam(card)
                        card.player1g.Text = "12" : card.player1gp.Text = "16"
                        card.player2g.Text = "20" : card.player2gp.Text = "10"
                        card.player3g.Text = "3" : card.player3gp.Text = "4"
                        card.player4g.Text = "5" : card.player4gp.Text = "00"
                        card.gk0rat.SelectedIndex = 0
                        card.gk1rat.SelectedIndex = 4
                        card.HSG.SelectedIndex = 0
                        card.RSG.SelectedIndex = 6
                        card.HAG.SelectedIndex = 0
                        card.RAG.SelectedIndex = 6
                        App.AnswerNextDialog(file)
                        card.Button3.PerformClick()
                    Finally
                        ' Finally closes the card even when an assertion fails, so Intro is shown
                        ' for the next test.
                        card.Button4.PerformClick()
                    End Try
                End Sub)
        Dim team = Fields(file)
        ' Fields 15 to 18 hold the positions of players 1 to 4, which FillTeam set from k Mod 5.
        Assert.Equal({"A", "G", "G", "A"}, team.Skip(15).Take(4))
        Assert.Equal("10", team(21))
        ' 12 in 16 is 0.75 with ten goals or more: 2; 20 in 10: 4; 3 in 4 with fewer than ten: 1;
        ' no games ("00"): 0.
        Assert.Equal({"2", "4", "1", "0"}, {team(24), team(27), team(30), team(33)})
        Assert.Equal("6", team(69))
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub TeamEditorFillsEveryBoxAndSavesTheFileBackUnchanged()
        Dim file = NewPath()
        App.Run(Sub()
                    ' Button7 opens a team file in the editor, answered here with the home team
                    ' data file.
                    App.AnswerNextDialog(App.Data("home.gps"))
                    App.Intro.Button7.PerformClick()
                    Dim card = App.OpenForm(Of Createfromcard)()
                    Try
                        Assert.Equal("Riverton", card.Teamname1.Text)
                        Assert.Equal("Rob Spare", card.player16.Text)
                        Assert.Equal(Drawing.Color.FromArgb(0, 0, 128).ToArgb(), card.homename.BackColor.ToArgb())
                        Assert.Equal("Level 3: the third division, two below the top.", card.levelinfo.Text)
                        App.AnswerNextDialog(file)
                        card.Button3.PerformClick()
                    Finally
                        card.Button4.PerformClick()
                    End Try
                End Sub)
        ' Comparing field arrays rather than raw text ignores differences in line breaks, and
        ' checks that every field survives the load and save unchanged.
        Assert.Equal(Fields(App.Data("home.gps")), Fields(file))
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub BlankTeamNameShowsTheMessageAndSavesNothing()
        App.Run(Sub()
                    Dim card = OpenCreator(False)
                    Try
                        ' Clearing Answered first means text left by an earlier dialog cannot
                        ' satisfy the checks below.
                        App.Answered = ""
                        ' With no path, the timer records the message box title and text in
                        ' Answered and presses OK.
                        App.AnswerNextDialog()
                        card.Button3.PerformClick()
                        Assert.StartsWith("Goal Pro Soccer!: ", App.Answered)
                        Assert.Contains("Please name this team.", App.Answered)
                        FillTeam(card)
                        ' Everything else is filled, so only the empty bench slot can trigger the
                        ' second message.
                        card.player16.Text = ""
                        App.AnswerNextDialog()
                        card.Button3.PerformClick()
                        Assert.Contains("Please make sure all player spots are filled.", App.Answered)
                    Finally
                        card.Button4.PerformClick()
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub ColourButtonsSetTheBoxesAndThePreview()
        App.Run(Sub()
                    Dim card = OpenCreator(False)
                    Try
                        ' The colour dialog is answered with OK and so returns this preset colour.
                        ' The button then copies it into the R, G and B boxes and the preview.
                        card.ColorDialog1.Color = Drawing.Color.FromArgb(10, 20, 30)
                        App.AnswerNextDialog()
                        card.Button2.PerformClick()
                        card.ColorDialog2.Color = Drawing.Color.FromArgb(200, 150, 100)
                        App.AnswerNextDialog()
                        card.namebackchange.PerformClick()
                        Assert.Equal({"10", "20", "30", "200", "150", "100"}, {card.nameforeR.Text, card.nameforeG.Text, card.nameforeB.Text, card.namebackR.Text, card.namebackG.Text, card.namebackB.Text})
                        Assert.Equal(Drawing.Color.FromArgb(10, 20, 30).ToArgb(), card.homename.ForeColor.ToArgb())
                        Assert.Equal(Drawing.Color.FromArgb(200, 150, 100).ToArgb(), card.homename.BackColor.ToArgb())
                    Finally
                        card.Button4.PerformClick()
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub NameBoxesRefuseCommasAndNumberBoxesRefuseLetters()
        App.Run(Sub()
                    Dim card = OpenCreator(True)
                    Try
                        ' True means the box refused the key. Name boxes refuse commas but accept
                        ' letters, colour boxes refuse letters but accept digits, goals boxes
                        ' refuse commas, and backspace passes in a games box.
                        Assert.True(Typed(card.Teamname1, ","c))
                        Assert.True(Typed(card.player16, ","c))
                        Assert.False(Typed(card.player16, "a"c))
                        Assert.True(Typed(card.nameforeR, "a"c))
                        Assert.True(Typed(card.player16g, ","c))
                        Assert.False(Typed(card.namebackB, "7"c))
                        Assert.False(Typed(card.player1gp, ChrW(8)))
                    Finally
                        card.Button4.PerformClick()
                    End Try
                End Sub)
    End Sub

    ''' <summary>Raises KeyPress on the box as a key press would; True when the box refused it.</summary>
    Private Shared Function Typed(box As TextBox, key As Char) As Boolean
        ' Handled starts False, so a box with no KeyPress handler counts as accepting the key.
        Dim press As New KeyPressEventArgs(key)
        ' OnKeyPress is protected, so reflection is used to raise the KeyPress handlers as a real
        ' key press would. Any handler that sets Handled marks the key as refused.
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {press})
        Return press.Handled
    End Function
End Class
