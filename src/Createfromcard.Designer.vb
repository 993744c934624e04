<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Createfromcard
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents player0 As System.Windows.Forms.TextBox
    Friend WithEvents player1 As System.Windows.Forms.TextBox
    Friend WithEvents player3 As System.Windows.Forms.TextBox
    Friend WithEvents player2 As System.Windows.Forms.TextBox
    Friend WithEvents player7 As System.Windows.Forms.TextBox
    Friend WithEvents player6 As System.Windows.Forms.TextBox
    Friend WithEvents player5 As System.Windows.Forms.TextBox
    Friend WithEvents player4 As System.Windows.Forms.TextBox
    Friend WithEvents player10 As System.Windows.Forms.TextBox
    Friend WithEvents player9 As System.Windows.Forms.TextBox
    Friend WithEvents player8 As System.Windows.Forms.TextBox
    Friend WithEvents player15 As System.Windows.Forms.TextBox
    Friend WithEvents player14 As System.Windows.Forms.TextBox
    Friend WithEvents player13 As System.Windows.Forms.TextBox
    Friend WithEvents player12 As System.Windows.Forms.TextBox
    Friend WithEvents player11 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents player1pos As System.Windows.Forms.ComboBox
    Friend WithEvents player2pos As System.Windows.Forms.ComboBox
    Friend WithEvents player4pos As System.Windows.Forms.ComboBox
    Friend WithEvents player3pos As System.Windows.Forms.ComboBox
    Friend WithEvents player6pos As System.Windows.Forms.ComboBox
    Friend WithEvents player5pos As System.Windows.Forms.ComboBox
    Friend WithEvents player8pos As System.Windows.Forms.ComboBox
    Friend WithEvents player7pos As System.Windows.Forms.ComboBox
    Friend WithEvents player10pos As System.Windows.Forms.ComboBox
    Friend WithEvents player9pos As System.Windows.Forms.ComboBox
    Friend WithEvents player12pos As System.Windows.Forms.ComboBox
    Friend WithEvents player11pos As System.Windows.Forms.ComboBox
    Friend WithEvents player14pos As System.Windows.Forms.ComboBox
    Friend WithEvents player13pos As System.Windows.Forms.ComboBox
    Friend WithEvents Teamname1 As System.Windows.Forms.TextBox
    Friend WithEvents Teamname2 As System.Windows.Forms.TextBox
    Friend WithEvents homename As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents roaddefense As System.Windows.Forms.Label
    Friend WithEvents roadoffense As System.Windows.Forms.Label
    Friend WithEvents homedefense As System.Windows.Forms.Label
    Friend WithEvents homeoffense As System.Windows.Forms.Label
    Friend WithEvents HDEF As System.Windows.Forms.ComboBox
    Friend WithEvents HOFF As System.Windows.Forms.ComboBox
    Friend WithEvents RDEF As System.Windows.Forms.ComboBox
    Friend WithEvents ROFF As System.Windows.Forms.ComboBox
    Friend WithEvents country As System.Windows.Forms.TextBox
    Friend WithEvents stadium As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents league As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents leaguelevel As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents upperrat As System.Windows.Forms.Label
    Friend WithEvents player0rat As System.Windows.Forms.ComboBox
    Friend WithEvents player1rat As System.Windows.Forms.ComboBox
    Friend WithEvents player2rat As System.Windows.Forms.ComboBox
    Friend WithEvents player4rat As System.Windows.Forms.ComboBox
    Friend WithEvents player3rat As System.Windows.Forms.ComboBox
    Friend WithEvents player9rat As System.Windows.Forms.ComboBox
    Friend WithEvents player8rat As System.Windows.Forms.ComboBox
    Friend WithEvents player7rat As System.Windows.Forms.ComboBox
    Friend WithEvents player6rat As System.Windows.Forms.ComboBox
    Friend WithEvents player5rat As System.Windows.Forms.ComboBox
    Friend WithEvents player10rat As System.Windows.Forms.ComboBox
    Friend WithEvents player14rat As System.Windows.Forms.ComboBox
    Friend WithEvents player13rat As System.Windows.Forms.ComboBox
    Friend WithEvents player12rat As System.Windows.Forms.ComboBox
    Friend WithEvents lowerrat As System.Windows.Forms.Label
    Friend WithEvents player15rat As System.Windows.Forms.ComboBox
    Friend WithEvents player11rat As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents namebackB As System.Windows.Forms.TextBox
    Friend WithEvents namebackG As System.Windows.Forms.TextBox
    Friend WithEvents namebackR As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents nameforeB As System.Windows.Forms.TextBox
    Friend WithEvents nameforeG As System.Windows.Forms.TextBox
    Friend WithEvents nameforeR As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents namebackchange As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ColorDialog2 As System.Windows.Forms.ColorDialog
    Friend WithEvents teamabb As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents levelinfo As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents player16rat As System.Windows.Forms.ComboBox
    Friend WithEvents player16pos As System.Windows.Forms.ComboBox
    Friend WithEvents player16 As System.Windows.Forms.TextBox
    Friend WithEvents player1gp As System.Windows.Forms.TextBox
    Friend WithEvents player1g As System.Windows.Forms.TextBox
    Friend WithEvents player2g As System.Windows.Forms.TextBox
    Friend WithEvents player2gp As System.Windows.Forms.TextBox
    Friend WithEvents player4g As System.Windows.Forms.TextBox
    Friend WithEvents player4gp As System.Windows.Forms.TextBox
    Friend WithEvents player3g As System.Windows.Forms.TextBox
    Friend WithEvents player3gp As System.Windows.Forms.TextBox
    Friend WithEvents player6g As System.Windows.Forms.TextBox
    Friend WithEvents player6gp As System.Windows.Forms.TextBox
    Friend WithEvents player5g As System.Windows.Forms.TextBox
    Friend WithEvents player5gp As System.Windows.Forms.TextBox
    Friend WithEvents player10g As System.Windows.Forms.TextBox
    Friend WithEvents player10gp As System.Windows.Forms.TextBox
    Friend WithEvents player9g As System.Windows.Forms.TextBox
    Friend WithEvents player9gp As System.Windows.Forms.TextBox
    Friend WithEvents player8g As System.Windows.Forms.TextBox
    Friend WithEvents player8gp As System.Windows.Forms.TextBox
    Friend WithEvents player7g As System.Windows.Forms.TextBox
    Friend WithEvents player7gp As System.Windows.Forms.TextBox
    Friend WithEvents player16g As System.Windows.Forms.TextBox
    Friend WithEvents player16gp As System.Windows.Forms.TextBox
    Friend WithEvents player14g As System.Windows.Forms.TextBox
    Friend WithEvents player14gp As System.Windows.Forms.TextBox
    Friend WithEvents player13g As System.Windows.Forms.TextBox
    Friend WithEvents player13gp As System.Windows.Forms.TextBox
    Friend WithEvents player12g As System.Windows.Forms.TextBox
    Friend WithEvents player12gp As System.Windows.Forms.TextBox
    Friend WithEvents player11g As System.Windows.Forms.TextBox
    Friend WithEvents player11gp As System.Windows.Forms.TextBox
    Friend WithEvents gk0rat As System.Windows.Forms.ComboBox
    Friend WithEvents gk1rat As System.Windows.Forms.ComboBox
    Friend WithEvents uppergpg As System.Windows.Forms.Label
    Friend WithEvents lowergpg As System.Windows.Forms.Label
    Friend WithEvents homegoalgame As System.Windows.Forms.Label
    Friend WithEvents roadgoalsgame As System.Windows.Forms.Label
    Friend WithEvents roadallowedgame As System.Windows.Forms.Label
    Friend WithEvents homeallowedgame As System.Windows.Forms.Label
    Friend WithEvents HSG As System.Windows.Forms.ComboBox
    Friend WithEvents HAG As System.Windows.Forms.ComboBox
    Friend WithEvents RSG As System.Windows.Forms.ComboBox
    Friend WithEvents RAG As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
