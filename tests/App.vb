Imports System.IO
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once through its own start (the application framework, Intro as main form)
''' on one UI thread, and runs each test's steps on that thread, where the default instances live.
''' </summary>
Public Module App
    Private mainForm As Form

    Public ReadOnly Property Data(name As String) As String
        Get
            Return Path.Combine(Path.GetDirectoryName(GetType(App).Assembly.Location), "data", name)
        End Get
    End Property

    ''' <summary>Runs steps on the program's UI thread and hands back what they throw.</summary>
    Public Sub Run(steps As Action)
        If mainForm Is Nothing Then Start()
        Dim failure As Exception = Nothing
        mainForm.Invoke(New MethodInvoker(Sub()
                                              Try
                                                  steps()
                                              Catch ex As Exception
                                                  failure = ex
                                              End Try
                                          End Sub))
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Start()
        Dim ui As New Thread(Sub() GoalProSoccer.My.MyApplication.Main(New String() {}))
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        Dim intro As Form = Nothing
        For i = 1 To 300
            intro = Application.OpenForms.Cast(Of Form).ToArray().FirstOrDefault(Function(f) TypeOf f Is GoalProSoccer.Intro AndAlso f.IsHandleCreated)
            ' Ready once shown with its buttons, so that a click in the first test is not lost.
            If intro IsNot Nothing AndAlso CBool(intro.Invoke(New Func(Of Boolean)(Function() intro.Visible AndAlso CType(intro, GoalProSoccer.Intro).Button8.CanSelect))) Then Exit For
            intro = Nothing
            Thread.Sleep(100)
        Next
        If intro Is Nothing Then Throw New TimeoutException("Intro did not open")
        mainForm = intro
    End Sub

    ''' <summary>The program's default instance of Intro, read on the UI thread.</summary>
    Public ReadOnly Property Intro As GoalProSoccer.Intro
        Get
            Return GoalProSoccer.My.MyProject.Forms.Intro
        End Get
    End Property

    ''' <summary>The newest shown form of a type, given a moment to appear.</summary>
    Public Function OpenForm(Of T As Form)() As T
        For i = 1 To 100
            Dim shown = Application.OpenForms.OfType(Of T)().LastOrDefault(Function(f) f.Visible)
            If shown IsNot Nothing Then Return shown
            Application.DoEvents()
            Thread.Sleep(50)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Answers the next modal dialog from a timer started before the click that opens it: a file
    ''' dialog gets the path in its file name box and its Open or Save button pressed; any other
    ''' modal form (a message box, a colour dialog) has its title and text kept in Answered and its
    ''' OK button pressed.
    ''' </summary>
    Public Sub AnswerNextDialog(Optional filePath As String = Nothing)
        Dim tick As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tick.Tick, Sub()
                                  Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                  If dialog Is Nothing Then Return
                                  tick.Stop()
                                  Dim all = Descendants(dialog).ToList()
                                  Dim nameBox = all.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                  If filePath IsNot Nothing AndAlso nameBox IsNot Nothing Then
                                      nameBox.Text = filePath
                                      all.OfType(Of Button).First(Function(b) b.Text = "Open" Or b.Text = "Save").PerformClick()
                                  Else
                                      ' A message box keeps its text in a private field, not in a control.
                                      Answered = dialog.Text & ": " & String.Join(" ", dialog.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                                          Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) f.GetValue(dialog)))
                                      Dim okButton = all.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "OK")
                                      If okButton IsNot Nothing Then okButton.PerformClick() Else dialog.Close()
                                  End If
                              End Sub
        tick.Start()
    End Sub

    Public Answered As String = ""

    Private Iterator Function Descendants(parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each d In Descendants(c)
                Yield d
            Next
        Next
    End Function

    ''' <summary>Loads both team files through Intro's Load buttons, as a user would.</summary>
    Public Sub LoadTeams(visitorFile As String, homeFile As String)
        AnswerNextDialog(visitorFile)
        Intro.Button2.PerformClick()
        AnswerNextDialog(homeFile)
        Intro.Button1.PerformClick()
    End Sub
End Module

''' <summary>Starts matches from Intro and plays them on Form2 as a user would.</summary>
Public Module Match

    ''' <summary>Loads both teams, sets who controls each side, and presses ADVANCE TO GAME.</summary>
    Public Function Start(visitorCpu As Boolean, homeCpu As Boolean, Optional visitorFile As String = "visitor.gps") As GoalProSoccer.Form2
        GoalProSoccer.Module1.speeed = 0
        App.LoadTeams(App.Data(visitorFile), App.Data("home.gps"))
        App.Intro.vcontrol.SelectedIndex = If(visitorCpu, 1, 0)
        App.Intro.hcontrol.SelectedIndex = If(homeCpu, 1, 0)
        App.Intro.Button3.PerformClick()
        Return App.OpenForm(Of GoalProSoccer.Form2)()
    End Function

    ''' <summary>
    ''' Answers a shoot button when one shows, else presses NEXT, until the clock reads FT or, if
    ''' given, stopAfter holds after a click.
    ''' </summary>
    Public Sub PlayToFullTime(game As GoalProSoccer.Form2, Optional stopAfter As Func(Of Boolean) = Nothing)
        For clicks = 1 To 3000
            If game.time.Text = "FT" Then Return
            If stopAfter IsNot Nothing AndAlso clicks > 1 AndAlso stopAfter() Then Return
            If game.shootv.Visible Then
                game.shootv.PerformClick()
            ElseIf game.shooth.Visible Then
                game.shooth.PerformClick()
            ElseIf game.NEXTBUTTON.Enabled Then
                game.NEXTBUTTON.PerformClick()
            Else
                Throw New Xunit.Sdk.XunitException("NEXT left disabled at " & game.time.Text & ": " & game.pbp.Text)
            End If
        Next
        Throw New Xunit.Sdk.XunitException("no full time after 3000 clicks")
    End Sub

    ''' <summary>MENU: back to Intro, as a user ends a match.</summary>
    Public Sub Leave(game As GoalProSoccer.Form2)
        game.Button2.PerformClick()
    End Sub
End Module
