Namespace My

    ''' <summary>
    ''' The start: the Visual Basic application framework opens the default instance of Intro as
    ''' the main form, and the program ends when Intro closes.
    ''' </summary>
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GoalProSoccer.Intro
        End Sub
    End Class
End Namespace
