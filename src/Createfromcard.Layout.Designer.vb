Partial Class Createfromcard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Createfromcard))
        Me.player0 = New System.Windows.Forms.TextBox
        Me.player1 = New System.Windows.Forms.TextBox
        Me.player3 = New System.Windows.Forms.TextBox
        Me.player2 = New System.Windows.Forms.TextBox
        Me.player7 = New System.Windows.Forms.TextBox
        Me.player6 = New System.Windows.Forms.TextBox
        Me.player5 = New System.Windows.Forms.TextBox
        Me.player4 = New System.Windows.Forms.TextBox
        Me.player10 = New System.Windows.Forms.TextBox
        Me.player9 = New System.Windows.Forms.TextBox
        Me.player8 = New System.Windows.Forms.TextBox
        Me.player15 = New System.Windows.Forms.TextBox
        Me.player14 = New System.Windows.Forms.TextBox
        Me.player13 = New System.Windows.Forms.TextBox
        Me.player12 = New System.Windows.Forms.TextBox
        Me.player11 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.player1pos = New System.Windows.Forms.ComboBox
        Me.player2pos = New System.Windows.Forms.ComboBox
        Me.player4pos = New System.Windows.Forms.ComboBox
        Me.player3pos = New System.Windows.Forms.ComboBox
        Me.player6pos = New System.Windows.Forms.ComboBox
        Me.player5pos = New System.Windows.Forms.ComboBox
        Me.player8pos = New System.Windows.Forms.ComboBox
        Me.player7pos = New System.Windows.Forms.ComboBox
        Me.player10pos = New System.Windows.Forms.ComboBox
        Me.player9pos = New System.Windows.Forms.ComboBox
        Me.player12pos = New System.Windows.Forms.ComboBox
        Me.player11pos = New System.Windows.Forms.ComboBox
        Me.player14pos = New System.Windows.Forms.ComboBox
        Me.player13pos = New System.Windows.Forms.ComboBox
        Me.Teamname1 = New System.Windows.Forms.TextBox
        Me.Teamname2 = New System.Windows.Forms.TextBox
        Me.homename = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.roaddefense = New System.Windows.Forms.Label
        Me.roadoffense = New System.Windows.Forms.Label
        Me.homedefense = New System.Windows.Forms.Label
        Me.homeoffense = New System.Windows.Forms.Label
        Me.HDEF = New System.Windows.Forms.ComboBox
        Me.HOFF = New System.Windows.Forms.ComboBox
        Me.RDEF = New System.Windows.Forms.ComboBox
        Me.ROFF = New System.Windows.Forms.ComboBox
        Me.country = New System.Windows.Forms.TextBox
        Me.stadium = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.league = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.leaguelevel = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.upperrat = New System.Windows.Forms.Label
        Me.player0rat = New System.Windows.Forms.ComboBox
        Me.player1rat = New System.Windows.Forms.ComboBox
        Me.player2rat = New System.Windows.Forms.ComboBox
        Me.player4rat = New System.Windows.Forms.ComboBox
        Me.player3rat = New System.Windows.Forms.ComboBox
        Me.player9rat = New System.Windows.Forms.ComboBox
        Me.player8rat = New System.Windows.Forms.ComboBox
        Me.player7rat = New System.Windows.Forms.ComboBox
        Me.player6rat = New System.Windows.Forms.ComboBox
        Me.player5rat = New System.Windows.Forms.ComboBox
        Me.player10rat = New System.Windows.Forms.ComboBox
        Me.player14rat = New System.Windows.Forms.ComboBox
        Me.player13rat = New System.Windows.Forms.ComboBox
        Me.player12rat = New System.Windows.Forms.ComboBox
        Me.lowerrat = New System.Windows.Forms.Label
        Me.player15rat = New System.Windows.Forms.ComboBox
        Me.player11rat = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.namebackB = New System.Windows.Forms.TextBox
        Me.namebackG = New System.Windows.Forms.TextBox
        Me.namebackR = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.nameforeB = New System.Windows.Forms.TextBox
        Me.nameforeG = New System.Windows.Forms.TextBox
        Me.nameforeR = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.namebackchange = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.ColorDialog2 = New System.Windows.Forms.ColorDialog
        Me.teamabb = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.levelinfo = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.player16rat = New System.Windows.Forms.ComboBox
        Me.player16pos = New System.Windows.Forms.ComboBox
        Me.player16 = New System.Windows.Forms.TextBox
        Me.player1gp = New System.Windows.Forms.TextBox
        Me.player1g = New System.Windows.Forms.TextBox
        Me.player2g = New System.Windows.Forms.TextBox
        Me.player2gp = New System.Windows.Forms.TextBox
        Me.player4g = New System.Windows.Forms.TextBox
        Me.player4gp = New System.Windows.Forms.TextBox
        Me.player3g = New System.Windows.Forms.TextBox
        Me.player3gp = New System.Windows.Forms.TextBox
        Me.player6g = New System.Windows.Forms.TextBox
        Me.player6gp = New System.Windows.Forms.TextBox
        Me.player5g = New System.Windows.Forms.TextBox
        Me.player5gp = New System.Windows.Forms.TextBox
        Me.player10g = New System.Windows.Forms.TextBox
        Me.player10gp = New System.Windows.Forms.TextBox
        Me.player9g = New System.Windows.Forms.TextBox
        Me.player9gp = New System.Windows.Forms.TextBox
        Me.player8g = New System.Windows.Forms.TextBox
        Me.player8gp = New System.Windows.Forms.TextBox
        Me.player7g = New System.Windows.Forms.TextBox
        Me.player7gp = New System.Windows.Forms.TextBox
        Me.player16g = New System.Windows.Forms.TextBox
        Me.player16gp = New System.Windows.Forms.TextBox
        Me.player14g = New System.Windows.Forms.TextBox
        Me.player14gp = New System.Windows.Forms.TextBox
        Me.player13g = New System.Windows.Forms.TextBox
        Me.player13gp = New System.Windows.Forms.TextBox
        Me.player12g = New System.Windows.Forms.TextBox
        Me.player12gp = New System.Windows.Forms.TextBox
        Me.player11g = New System.Windows.Forms.TextBox
        Me.player11gp = New System.Windows.Forms.TextBox
        Me.gk0rat = New System.Windows.Forms.ComboBox
        Me.gk1rat = New System.Windows.Forms.ComboBox
        Me.uppergpg = New System.Windows.Forms.Label
        Me.lowergpg = New System.Windows.Forms.Label
        Me.homegoalgame = New System.Windows.Forms.Label
        Me.roadgoalsgame = New System.Windows.Forms.Label
        Me.roadallowedgame = New System.Windows.Forms.Label
        Me.homeallowedgame = New System.Windows.Forms.Label
        Me.HSG = New System.Windows.Forms.ComboBox
        Me.HAG = New System.Windows.Forms.ComboBox
        Me.RSG = New System.Windows.Forms.ComboBox
        Me.RAG = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'player0
        '
        Me.player0.Location = New System.Drawing.Point(64, 22)
        Me.player0.Name = "player0"
        Me.player0.Size = New System.Drawing.Size(186, 20)
        Me.player0.TabIndex = 13
        '
        'player1
        '
        Me.player1.Location = New System.Drawing.Point(64, 48)
        Me.player1.Name = "player1"
        Me.player1.Size = New System.Drawing.Size(186, 20)
        Me.player1.TabIndex = 16
        '
        'player3
        '
        Me.player3.Location = New System.Drawing.Point(64, 99)
        Me.player3.Name = "player3"
        Me.player3.Size = New System.Drawing.Size(186, 20)
        Me.player3.TabIndex = 22
        '
        'player2
        '
        Me.player2.Location = New System.Drawing.Point(64, 73)
        Me.player2.Name = "player2"
        Me.player2.Size = New System.Drawing.Size(186, 20)
        Me.player2.TabIndex = 19
        '
        'player7
        '
        Me.player7.Location = New System.Drawing.Point(64, 202)
        Me.player7.Name = "player7"
        Me.player7.Size = New System.Drawing.Size(186, 20)
        Me.player7.TabIndex = 34
        '
        'player6
        '
        Me.player6.Location = New System.Drawing.Point(64, 176)
        Me.player6.Name = "player6"
        Me.player6.Size = New System.Drawing.Size(186, 20)
        Me.player6.TabIndex = 31
        '
        'player5
        '
        Me.player5.Location = New System.Drawing.Point(64, 151)
        Me.player5.Name = "player5"
        Me.player5.Size = New System.Drawing.Size(186, 20)
        Me.player5.TabIndex = 28
        '
        'player4
        '
        Me.player4.Location = New System.Drawing.Point(64, 125)
        Me.player4.Name = "player4"
        Me.player4.Size = New System.Drawing.Size(186, 20)
        Me.player4.TabIndex = 25
        '
        'player10
        '
        Me.player10.Location = New System.Drawing.Point(64, 279)
        Me.player10.Name = "player10"
        Me.player10.Size = New System.Drawing.Size(186, 20)
        Me.player10.TabIndex = 43
        '
        'player9
        '
        Me.player9.Location = New System.Drawing.Point(64, 253)
        Me.player9.Name = "player9"
        Me.player9.Size = New System.Drawing.Size(186, 20)
        Me.player9.TabIndex = 40
        '
        'player8
        '
        Me.player8.Location = New System.Drawing.Point(64, 228)
        Me.player8.Name = "player8"
        Me.player8.Size = New System.Drawing.Size(186, 20)
        Me.player8.TabIndex = 37
        '
        'player15
        '
        Me.player15.Location = New System.Drawing.Point(64, 454)
        Me.player15.Name = "player15"
        Me.player15.Size = New System.Drawing.Size(186, 20)
        Me.player15.TabIndex = 60
        '
        'player14
        '
        Me.player14.Location = New System.Drawing.Point(64, 406)
        Me.player14.Name = "player14"
        Me.player14.Size = New System.Drawing.Size(186, 20)
        Me.player14.TabIndex = 54
        '
        'player13
        '
        Me.player13.Location = New System.Drawing.Point(64, 381)
        Me.player13.Name = "player13"
        Me.player13.Size = New System.Drawing.Size(186, 20)
        Me.player13.TabIndex = 51
        '
        'player12
        '
        Me.player12.Location = New System.Drawing.Point(64, 355)
        Me.player12.Name = "player12"
        Me.player12.Size = New System.Drawing.Size(186, 20)
        Me.player12.TabIndex = 48
        '
        'player11
        '
        Me.player11.Location = New System.Drawing.Point(64, 329)
        Me.player11.Name = "player11"
        Me.player11.Size = New System.Drawing.Size(186, 20)
        Me.player11.TabIndex = 45
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(61, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Starter Player Names **"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(61, 307)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Bench Player Names"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "GK"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 459)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "GK"
        '
        'player1pos
        '
        Me.player1pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player1pos.FormattingEnabled = True
        Me.player1pos.Items.AddRange(New Object() {"DEF", "M-D", "MID", "M-F", "FWD"})
        Me.player1pos.Location = New System.Drawing.Point(5, 48)
        Me.player1pos.Name = "player1pos"
        Me.player1pos.Size = New System.Drawing.Size(53, 21)
        Me.player1pos.TabIndex = 15
        '
        'player2pos
        '
        Me.player2pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player2pos.FormattingEnabled = True
        Me.player2pos.Items.AddRange(New Object() {"DEF", "M-D", "MID", "M-F", "FWD"})
        Me.player2pos.Location = New System.Drawing.Point(5, 72)
        Me.player2pos.Name = "player2pos"
        Me.player2pos.Size = New System.Drawing.Size(53, 21)
        Me.player2pos.TabIndex = 18
        '
        'player4pos
        '
        Me.player4pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player4pos.FormattingEnabled = True
        Me.player4pos.Items.AddRange(New Object() {"DEF", "M-D", "MID", "M-F", "FWD"})
        Me.player4pos.Location = New System.Drawing.Point(5, 123)
        Me.player4pos.Name = "player4pos"
        Me.player4pos.Size = New System.Drawing.Size(53, 21)
        Me.player4pos.TabIndex = 24
        '
        'player3pos
        '
        Me.player3pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player3pos.FormattingEnabled = True
        Me.player3pos.Items.AddRange(New Object() {"DEF", "M-D", "MID", "M-F", "FWD"})
        Me.player3pos.Location = New System.Drawing.Point(5, 99)
        Me.player3pos.Name = "player3pos"
        Me.player3pos.Size = New System.Drawing.Size(53, 21)
        Me.player3pos.TabIndex = 21
        '
        'player6pos
        '
        Me.player6pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player6pos.FormattingEnabled = True
        Me.player6pos.Items.AddRange(New Object() {"DEF", "M-D", "MID", "M-F", "FWD"})
        Me.player6pos.Location = New System.Drawing.Point(5, 175)
        Me.player6pos.Name = "player6pos"
        Me.player6pos.Size = New System.Drawing.Size(53, 21)
        Me.player6pos.TabIndex = 30
        '
        'player5pos
        '
        Me.player5pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player5pos.FormattingEnabled = True
        Me.player5pos.Items.AddRange(New Object() {"DEF", "M-D", "MID", "M-F", "FWD"})
        Me.player5pos.Location = New System.Drawing.Point(5, 151)
        Me.player5pos.Name = "player5pos"
        Me.player5pos.Size = New System.Drawing.Size(53, 21)
        Me.player5pos.TabIndex = 27
        '
        'player8pos
        '
        Me.player8pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player8pos.FormattingEnabled = True
        Me.player8pos.Items.AddRange(New Object() {"DEF", "M-D", "MID", "M-F", "FWD"})
        Me.player8pos.Location = New System.Drawing.Point(5, 226)
        Me.player8pos.Name = "player8pos"
        Me.player8pos.Size = New System.Drawing.Size(53, 21)
        Me.player8pos.TabIndex = 36
        '
        'player7pos
        '
        Me.player7pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player7pos.FormattingEnabled = True
        Me.player7pos.Items.AddRange(New Object() {"DEF", "M-D", "MID", "M-F", "FWD"})
        Me.player7pos.Location = New System.Drawing.Point(5, 202)
        Me.player7pos.Name = "player7pos"
        Me.player7pos.Size = New System.Drawing.Size(53, 21)
        Me.player7pos.TabIndex = 33
        '
        'player10pos
        '
        Me.player10pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player10pos.FormattingEnabled = True
        Me.player10pos.Items.AddRange(New Object() {"DEF", "M-D", "MID", "M-F", "FWD"})
        Me.player10pos.Location = New System.Drawing.Point(5, 277)
        Me.player10pos.Name = "player10pos"
        Me.player10pos.Size = New System.Drawing.Size(53, 21)
        Me.player10pos.TabIndex = 42
        '
        'player9pos
        '
        Me.player9pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player9pos.FormattingEnabled = True
        Me.player9pos.Items.AddRange(New Object() {"DEF", "M-D", "MID", "M-F", "FWD"})
        Me.player9pos.Location = New System.Drawing.Point(5, 253)
        Me.player9pos.Name = "player9pos"
        Me.player9pos.Size = New System.Drawing.Size(53, 21)
        Me.player9pos.TabIndex = 39
        '
        'player12pos
        '
        Me.player12pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player12pos.FormattingEnabled = True
        Me.player12pos.Items.AddRange(New Object() {"DEF", "M-D", "MID", "M-F", "FWD"})
        Me.player12pos.Location = New System.Drawing.Point(5, 354)
        Me.player12pos.Name = "player12pos"
        Me.player12pos.Size = New System.Drawing.Size(53, 21)
        Me.player12pos.TabIndex = 47
        '
        'player11pos
        '
        Me.player11pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player11pos.FormattingEnabled = True
        Me.player11pos.Items.AddRange(New Object() {"DEF", "M-D", "MID", "M-F", "FWD"})
        Me.player11pos.Location = New System.Drawing.Point(5, 330)
        Me.player11pos.Name = "player11pos"
        Me.player11pos.Size = New System.Drawing.Size(53, 21)
        Me.player11pos.TabIndex = 45
        '
        'player14pos
        '
        Me.player14pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player14pos.FormattingEnabled = True
        Me.player14pos.Items.AddRange(New Object() {"DEF", "M-D", "MID", "M-F", "FWD"})
        Me.player14pos.Location = New System.Drawing.Point(5, 406)
        Me.player14pos.Name = "player14pos"
        Me.player14pos.Size = New System.Drawing.Size(53, 21)
        Me.player14pos.TabIndex = 53
        '
        'player13pos
        '
        Me.player13pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player13pos.FormattingEnabled = True
        Me.player13pos.Items.AddRange(New Object() {"DEF", "M-D", "MID", "M-F", "FWD"})
        Me.player13pos.Location = New System.Drawing.Point(5, 382)
        Me.player13pos.Name = "player13pos"
        Me.player13pos.Size = New System.Drawing.Size(53, 21)
        Me.player13pos.TabIndex = 50
        '
        'Teamname1
        '
        Me.Teamname1.Location = New System.Drawing.Point(494, 49)
        Me.Teamname1.Name = "Teamname1"
        Me.Teamname1.Size = New System.Drawing.Size(124, 20)
        Me.Teamname1.TabIndex = 0
        '
        'Teamname2
        '
        Me.Teamname2.Location = New System.Drawing.Point(494, 89)
        Me.Teamname2.Name = "Teamname2"
        Me.Teamname2.Size = New System.Drawing.Size(124, 20)
        Me.Teamname2.TabIndex = 1
        '
        'homename
        '
        Me.homename.BackColor = System.Drawing.Color.Black
        Me.homename.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.homename.ForeColor = System.Drawing.Color.White
        Me.homename.Location = New System.Drawing.Point(323, 21)
        Me.homename.Name = "homename"
        Me.homename.Size = New System.Drawing.Size(290, 25)
        Me.homename.TabIndex = 37
        Me.homename.Text = "Team Name"
        Me.homename.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(313, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 13)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Team name part 1:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(313, 94)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(178, 13)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Team name part 2 (if needed):"
        '
        'roaddefense
        '
        Me.roaddefense.AutoSize = True
        Me.roaddefense.Location = New System.Drawing.Point(485, 281)
        Me.roaddefense.Name = "roaddefense"
        Me.roaddefense.Size = New System.Drawing.Size(94, 13)
        Me.roaddefense.TabIndex = 377
        Me.roaddefense.Text = "ROAD DEFENSE:"
        '
        'roadoffense
        '
        Me.roadoffense.AutoSize = True
        Me.roadoffense.Location = New System.Drawing.Point(486, 259)
        Me.roadoffense.Name = "roadoffense"
        Me.roadoffense.Size = New System.Drawing.Size(93, 13)
        Me.roadoffense.TabIndex = 376
        Me.roadoffense.Text = "ROAD OFFENSE:"
        '
        'homedefense
        '
        Me.homedefense.AutoSize = True
        Me.homedefense.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.homedefense.Location = New System.Drawing.Point(332, 281)
        Me.homedefense.Name = "homedefense"
        Me.homedefense.Size = New System.Drawing.Size(95, 13)
        Me.homedefense.TabIndex = 375
        Me.homedefense.Text = "HOME DEFENSE:"
        '
        'homeoffense
        '
        Me.homeoffense.AutoSize = True
        Me.homeoffense.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.homeoffense.Location = New System.Drawing.Point(332, 259)
        Me.homeoffense.Name = "homeoffense"
        Me.homeoffense.Size = New System.Drawing.Size(94, 13)
        Me.homeoffense.TabIndex = 374
        Me.homeoffense.Text = "HOME OFFENSE:"
        '
        'HDEF
        '
        Me.HDEF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HDEF.FormattingEnabled = True
        Me.HDEF.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G"})
        Me.HDEF.Location = New System.Drawing.Point(432, 279)
        Me.HDEF.Name = "HDEF"
        Me.HDEF.Size = New System.Drawing.Size(35, 21)
        Me.HDEF.TabIndex = 6
        '
        'HOFF
        '
        Me.HOFF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HOFF.FormattingEnabled = True
        Me.HOFF.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G"})
        Me.HOFF.Location = New System.Drawing.Point(432, 255)
        Me.HOFF.Name = "HOFF"
        Me.HOFF.Size = New System.Drawing.Size(35, 21)
        Me.HOFF.TabIndex = 5
        '
        'RDEF
        '
        Me.RDEF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RDEF.FormattingEnabled = True
        Me.RDEF.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G"})
        Me.RDEF.Location = New System.Drawing.Point(585, 279)
        Me.RDEF.Name = "RDEF"
        Me.RDEF.Size = New System.Drawing.Size(35, 21)
        Me.RDEF.TabIndex = 8
        '
        'ROFF
        '
        Me.ROFF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ROFF.FormattingEnabled = True
        Me.ROFF.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G"})
        Me.ROFF.Location = New System.Drawing.Point(585, 255)
        Me.ROFF.Name = "ROFF"
        Me.ROFF.Size = New System.Drawing.Size(35, 21)
        Me.ROFF.TabIndex = 7
        '
        'country
        '
        Me.country.Location = New System.Drawing.Point(432, 327)
        Me.country.Name = "country"
        Me.country.Size = New System.Drawing.Size(186, 20)
        Me.country.TabIndex = 10
        '
        'stadium
        '
        Me.stadium.Location = New System.Drawing.Point(432, 306)
        Me.stadium.Name = "stadium"
        Me.stadium.Size = New System.Drawing.Size(186, 20)
        Me.stadium.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(318, 308)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 13)
        Me.Label11.TabIndex = 384
        Me.Label11.Text = "Home Stadium Name:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(320, 330)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 13)
        Me.Label12.TabIndex = 385
        Me.Label12.Text = "Home Country Name:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(320, 352)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 13)
        Me.Label13.TabIndex = 387
        Me.Label13.Text = "Home League Name:"
        '
        'league
        '
        Me.league.Location = New System.Drawing.Point(432, 349)
        Me.league.Name = "league"
        Me.league.Size = New System.Drawing.Size(186, 20)
        Me.league.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(319, 378)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(106, 13)
        Me.Label14.TabIndex = 388
        Me.Label14.Text = "Home League Level:"
        '
        'leaguelevel
        '
        Me.leaguelevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.leaguelevel.FormattingEnabled = True
        Me.leaguelevel.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.leaguelevel.Location = New System.Drawing.Point(431, 375)
        Me.leaguelevel.Name = "leaguelevel"
        Me.leaguelevel.Size = New System.Drawing.Size(45, 21)
        Me.leaguelevel.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(19, 3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 13)
        Me.Label15.TabIndex = 390
        Me.Label15.Text = "POS"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(19, 307)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 13)
        Me.Label16.TabIndex = 391
        Me.Label16.Text = "POS"
        '
        'upperrat
        '
        Me.upperrat.AutoSize = True
        Me.upperrat.Location = New System.Drawing.Point(263, 3)
        Me.upperrat.Name = "upperrat"
        Me.upperrat.Size = New System.Drawing.Size(29, 13)
        Me.upperrat.TabIndex = 392
        Me.upperrat.Text = "RAT"
        '
        'player0rat
        '
        Me.player0rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player0rat.FormattingEnabled = True
        Me.player0rat.Items.AddRange(New Object() {"6", "7", "8", "9", "10"})
        Me.player0rat.Location = New System.Drawing.Point(256, 22)
        Me.player0rat.Name = "player0rat"
        Me.player0rat.Size = New System.Drawing.Size(40, 21)
        Me.player0rat.TabIndex = 14
        '
        'player1rat
        '
        Me.player1rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player1rat.FormattingEnabled = True
        Me.player1rat.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.player1rat.Location = New System.Drawing.Point(256, 48)
        Me.player1rat.Name = "player1rat"
        Me.player1rat.Size = New System.Drawing.Size(40, 21)
        Me.player1rat.TabIndex = 17
        '
        'player2rat
        '
        Me.player2rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player2rat.FormattingEnabled = True
        Me.player2rat.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.player2rat.Location = New System.Drawing.Point(256, 73)
        Me.player2rat.Name = "player2rat"
        Me.player2rat.Size = New System.Drawing.Size(40, 21)
        Me.player2rat.TabIndex = 20
        '
        'player4rat
        '
        Me.player4rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player4rat.FormattingEnabled = True
        Me.player4rat.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.player4rat.Location = New System.Drawing.Point(256, 124)
        Me.player4rat.Name = "player4rat"
        Me.player4rat.Size = New System.Drawing.Size(40, 21)
        Me.player4rat.TabIndex = 26
        '
        'player3rat
        '
        Me.player3rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player3rat.FormattingEnabled = True
        Me.player3rat.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.player3rat.Location = New System.Drawing.Point(256, 99)
        Me.player3rat.Name = "player3rat"
        Me.player3rat.Size = New System.Drawing.Size(40, 21)
        Me.player3rat.TabIndex = 23
        '
        'player9rat
        '
        Me.player9rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player9rat.FormattingEnabled = True
        Me.player9rat.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.player9rat.Location = New System.Drawing.Point(256, 253)
        Me.player9rat.Name = "player9rat"
        Me.player9rat.Size = New System.Drawing.Size(40, 21)
        Me.player9rat.TabIndex = 41
        '
        'player8rat
        '
        Me.player8rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player8rat.FormattingEnabled = True
        Me.player8rat.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.player8rat.Location = New System.Drawing.Point(256, 228)
        Me.player8rat.Name = "player8rat"
        Me.player8rat.Size = New System.Drawing.Size(40, 21)
        Me.player8rat.TabIndex = 38
        '
        'player7rat
        '
        Me.player7rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player7rat.FormattingEnabled = True
        Me.player7rat.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.player7rat.Location = New System.Drawing.Point(256, 202)
        Me.player7rat.Name = "player7rat"
        Me.player7rat.Size = New System.Drawing.Size(40, 21)
        Me.player7rat.TabIndex = 35
        '
        'player6rat
        '
        Me.player6rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player6rat.FormattingEnabled = True
        Me.player6rat.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.player6rat.Location = New System.Drawing.Point(256, 177)
        Me.player6rat.Name = "player6rat"
        Me.player6rat.Size = New System.Drawing.Size(40, 21)
        Me.player6rat.TabIndex = 32
        '
        'player5rat
        '
        Me.player5rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player5rat.FormattingEnabled = True
        Me.player5rat.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.player5rat.Location = New System.Drawing.Point(256, 151)
        Me.player5rat.Name = "player5rat"
        Me.player5rat.Size = New System.Drawing.Size(40, 21)
        Me.player5rat.TabIndex = 29
        '
        'player10rat
        '
        Me.player10rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player10rat.FormattingEnabled = True
        Me.player10rat.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.player10rat.Location = New System.Drawing.Point(256, 279)
        Me.player10rat.Name = "player10rat"
        Me.player10rat.Size = New System.Drawing.Size(40, 21)
        Me.player10rat.TabIndex = 44
        '
        'player14rat
        '
        Me.player14rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player14rat.FormattingEnabled = True
        Me.player14rat.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.player14rat.Location = New System.Drawing.Point(256, 407)
        Me.player14rat.Name = "player14rat"
        Me.player14rat.Size = New System.Drawing.Size(40, 21)
        Me.player14rat.TabIndex = 55
        '
        'player13rat
        '
        Me.player13rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player13rat.FormattingEnabled = True
        Me.player13rat.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.player13rat.Location = New System.Drawing.Point(256, 381)
        Me.player13rat.Name = "player13rat"
        Me.player13rat.Size = New System.Drawing.Size(40, 21)
        Me.player13rat.TabIndex = 52
        '
        'player12rat
        '
        Me.player12rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player12rat.FormattingEnabled = True
        Me.player12rat.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.player12rat.Location = New System.Drawing.Point(256, 356)
        Me.player12rat.Name = "player12rat"
        Me.player12rat.Size = New System.Drawing.Size(40, 21)
        Me.player12rat.TabIndex = 49
        '
        'lowerrat
        '
        Me.lowerrat.AutoSize = True
        Me.lowerrat.Location = New System.Drawing.Point(262, 311)
        Me.lowerrat.Name = "lowerrat"
        Me.lowerrat.Size = New System.Drawing.Size(29, 13)
        Me.lowerrat.TabIndex = 404
        Me.lowerrat.Text = "RAT"
        '
        'player15rat
        '
        Me.player15rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player15rat.FormattingEnabled = True
        Me.player15rat.Items.AddRange(New Object() {"6", "7", "8", "9", "10"})
        Me.player15rat.Location = New System.Drawing.Point(256, 456)
        Me.player15rat.Name = "player15rat"
        Me.player15rat.Size = New System.Drawing.Size(40, 21)
        Me.player15rat.TabIndex = 61
        '
        'player11rat
        '
        Me.player11rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player11rat.FormattingEnabled = True
        Me.player11rat.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.player11rat.Location = New System.Drawing.Point(256, 330)
        Me.player11rat.Name = "player11rat"
        Me.player11rat.Size = New System.Drawing.Size(40, 21)
        Me.player11rat.TabIndex = 46
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(313, 72)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(302, 13)
        Me.Label19.TabIndex = 411
        Me.Label19.Text = "Examples: Seattle, Arsenal, Chelsea, FC Dallas, Brazil, Hull City"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(313, 114)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(301, 13)
        Me.Label20.TabIndex = 412
        Me.Label20.Text = "Examples: Sounders, Wolves, Silverbacks, Revolution, Tigers "
        '
        'namebackB
        '
        Me.namebackB.Location = New System.Drawing.Point(538, 188)
        Me.namebackB.MaxLength = 3
        Me.namebackB.Name = "namebackB"
        Me.namebackB.Size = New System.Drawing.Size(25, 20)
        Me.namebackB.TabIndex = 422
        Me.namebackB.Text = "0"
        Me.namebackB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'namebackG
        '
        Me.namebackG.Location = New System.Drawing.Point(506, 188)
        Me.namebackG.MaxLength = 3
        Me.namebackG.Name = "namebackG"
        Me.namebackG.Size = New System.Drawing.Size(25, 20)
        Me.namebackG.TabIndex = 421
        Me.namebackG.Text = "0"
        Me.namebackG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'namebackR
        '
        Me.namebackR.Location = New System.Drawing.Point(475, 188)
        Me.namebackR.MaxLength = 3
        Me.namebackR.Name = "namebackR"
        Me.namebackR.Size = New System.Drawing.Size(25, 20)
        Me.namebackR.TabIndex = 420
        Me.namebackR.Text = "0"
        Me.namebackR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(480, 175)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(77, 13)
        Me.Label22.TabIndex = 419
        Me.Label22.Text = "R     G      B"
        '
        'nameforeB
        '
        Me.nameforeB.Location = New System.Drawing.Point(428, 188)
        Me.nameforeB.MaxLength = 3
        Me.nameforeB.Name = "nameforeB"
        Me.nameforeB.Size = New System.Drawing.Size(25, 20)
        Me.nameforeB.TabIndex = 418
        Me.nameforeB.Text = "255"
        Me.nameforeB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nameforeG
        '
        Me.nameforeG.Location = New System.Drawing.Point(396, 188)
        Me.nameforeG.MaxLength = 3
        Me.nameforeG.Name = "nameforeG"
        Me.nameforeG.Size = New System.Drawing.Size(25, 20)
        Me.nameforeG.TabIndex = 417
        Me.nameforeG.Text = "255"
        Me.nameforeG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nameforeR
        '
        Me.nameforeR.Location = New System.Drawing.Point(365, 188)
        Me.nameforeR.MaxLength = 3
        Me.nameforeR.Name = "nameforeR"
        Me.nameforeR.Size = New System.Drawing.Size(25, 20)
        Me.nameforeR.TabIndex = 416
        Me.nameforeR.Text = "255"
        Me.nameforeR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(370, 175)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 13)
        Me.Label21.TabIndex = 415
        Me.Label21.Text = "R     G      B"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(358, 153)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(101, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Text color"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'namebackchange
        '
        Me.namebackchange.Location = New System.Drawing.Point(462, 153)
        Me.namebackchange.Name = "namebackchange"
        Me.namebackchange.Size = New System.Drawing.Size(116, 23)
        Me.namebackchange.TabIndex = 4
        Me.namebackchange.Text = "Background color"
        Me.namebackchange.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.Color.DarkRed
        Me.Label23.Location = New System.Drawing.Point(321, 210)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(292, 39)
        Me.Label23.TabIndex = 423
        Me.Label23.Text = "Player rating note: 90% of field players should be rated a 0.  A 4 rating is rese" & _
            "rved for the most elite players in the world, and should be used sparingly. Goal" & _
            " keepers are rated 6-10."
        '
        'teamabb
        '
        Me.teamabb.Location = New System.Drawing.Point(494, 133)
        Me.teamabb.Name = "teamabb"
        Me.teamabb.Size = New System.Drawing.Size(47, 20)
        Me.teamabb.TabIndex = 2
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(314, 135)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(116, 13)
        Me.Label24.TabIndex = 425
        Me.Label24.Text = "Team abbreviation:"
        '
        'levelinfo
        '
        Me.levelinfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.levelinfo.ForeColor = System.Drawing.Color.DarkRed
        Me.levelinfo.Location = New System.Drawing.Point(323, 399)
        Me.levelinfo.Name = "levelinfo"
        Me.levelinfo.Size = New System.Drawing.Size(307, 77)
        Me.levelinfo.TabIndex = 426
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(482, 380)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(148, 13)
        Me.Label25.TabIndex = 427
        Me.Label25.Text = "If league isn't shown, estimate"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(650, 387)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 85)
        Me.Button1.TabIndex = 428
        Me.Button1.Text = "EXIT"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(650, 32)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(98, 153)
        Me.Button3.TabIndex = 429
        Me.Button3.Text = "SAVE"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(650, 212)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(98, 153)
        Me.Button4.TabIndex = 430
        Me.Button4.Text = "RETURN"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(314, 3)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(414, 13)
        Me.Label26.TabIndex = 431
        Me.Label26.Text = "** The lower a player is in the list of starters, the more scoring chances they " & _
            "will receive"
        '
        'player16rat
        '
        Me.player16rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player16rat.FormattingEnabled = True
        Me.player16rat.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.player16rat.Location = New System.Drawing.Point(256, 432)
        Me.player16rat.Name = "player16rat"
        Me.player16rat.Size = New System.Drawing.Size(40, 21)
        Me.player16rat.TabIndex = 58
        '
        'player16pos
        '
        Me.player16pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.player16pos.FormattingEnabled = True
        Me.player16pos.Items.AddRange(New Object() {"DEF", "M-D", "MID", "M-F", "FWD"})
        Me.player16pos.Location = New System.Drawing.Point(5, 431)
        Me.player16pos.Name = "player16pos"
        Me.player16pos.Size = New System.Drawing.Size(53, 21)
        Me.player16pos.TabIndex = 56
        '
        'player16
        '
        Me.player16.Location = New System.Drawing.Point(64, 431)
        Me.player16.Name = "player16"
        Me.player16.Size = New System.Drawing.Size(186, 20)
        Me.player16.TabIndex = 57
        '
        'player1gp
        '
        Me.player1gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player1gp.Location = New System.Drawing.Point(251, 48)
        Me.player1gp.MaxLength = 3
        Me.player1gp.Name = "player1gp"
        Me.player1gp.Size = New System.Drawing.Size(25, 18)
        Me.player1gp.TabIndex = 17
        Me.player1gp.Text = "0"
        Me.player1gp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player1gp.Visible = False
        '
        'player1g
        '
        Me.player1g.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player1g.Location = New System.Drawing.Point(276, 48)
        Me.player1g.MaxLength = 3
        Me.player1g.Name = "player1g"
        Me.player1g.Size = New System.Drawing.Size(20, 18)
        Me.player1g.TabIndex = 18
        Me.player1g.Text = "0"
        Me.player1g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player1g.Visible = False
        '
        'player2g
        '
        Me.player2g.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player2g.Location = New System.Drawing.Point(276, 73)
        Me.player2g.MaxLength = 3
        Me.player2g.Name = "player2g"
        Me.player2g.Size = New System.Drawing.Size(20, 18)
        Me.player2g.TabIndex = 21
        Me.player2g.Text = "0"
        Me.player2g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player2g.Visible = False
        '
        'player2gp
        '
        Me.player2gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player2gp.Location = New System.Drawing.Point(251, 73)
        Me.player2gp.MaxLength = 3
        Me.player2gp.Name = "player2gp"
        Me.player2gp.Size = New System.Drawing.Size(25, 18)
        Me.player2gp.TabIndex = 20
        Me.player2gp.Text = "0"
        Me.player2gp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player2gp.Visible = False
        '
        'player4g
        '
        Me.player4g.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player4g.Location = New System.Drawing.Point(276, 125)
        Me.player4g.MaxLength = 3
        Me.player4g.Name = "player4g"
        Me.player4g.Size = New System.Drawing.Size(20, 18)
        Me.player4g.TabIndex = 27
        Me.player4g.Text = "0"
        Me.player4g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player4g.Visible = False
        '
        'player4gp
        '
        Me.player4gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player4gp.Location = New System.Drawing.Point(251, 125)
        Me.player4gp.MaxLength = 3
        Me.player4gp.Name = "player4gp"
        Me.player4gp.Size = New System.Drawing.Size(25, 18)
        Me.player4gp.TabIndex = 26
        Me.player4gp.Text = "0"
        Me.player4gp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player4gp.Visible = False
        '
        'player3g
        '
        Me.player3g.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player3g.Location = New System.Drawing.Point(276, 99)
        Me.player3g.MaxLength = 3
        Me.player3g.Name = "player3g"
        Me.player3g.Size = New System.Drawing.Size(20, 18)
        Me.player3g.TabIndex = 24
        Me.player3g.Text = "0"
        Me.player3g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player3g.Visible = False
        '
        'player3gp
        '
        Me.player3gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player3gp.Location = New System.Drawing.Point(251, 99)
        Me.player3gp.MaxLength = 3
        Me.player3gp.Name = "player3gp"
        Me.player3gp.Size = New System.Drawing.Size(25, 18)
        Me.player3gp.TabIndex = 23
        Me.player3gp.Text = "0"
        Me.player3gp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player3gp.Visible = False
        '
        'player6g
        '
        Me.player6g.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player6g.Location = New System.Drawing.Point(276, 176)
        Me.player6g.MaxLength = 3
        Me.player6g.Name = "player6g"
        Me.player6g.Size = New System.Drawing.Size(20, 18)
        Me.player6g.TabIndex = 33
        Me.player6g.Text = "0"
        Me.player6g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player6g.Visible = False
        '
        'player6gp
        '
        Me.player6gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player6gp.Location = New System.Drawing.Point(251, 176)
        Me.player6gp.MaxLength = 3
        Me.player6gp.Name = "player6gp"
        Me.player6gp.Size = New System.Drawing.Size(25, 18)
        Me.player6gp.TabIndex = 32
        Me.player6gp.Text = "0"
        Me.player6gp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player6gp.Visible = False
        '
        'player5g
        '
        Me.player5g.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player5g.Location = New System.Drawing.Point(276, 152)
        Me.player5g.MaxLength = 3
        Me.player5g.Name = "player5g"
        Me.player5g.Size = New System.Drawing.Size(20, 18)
        Me.player5g.TabIndex = 30
        Me.player5g.Text = "0"
        Me.player5g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player5g.Visible = False
        '
        'player5gp
        '
        Me.player5gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player5gp.Location = New System.Drawing.Point(251, 152)
        Me.player5gp.MaxLength = 3
        Me.player5gp.Name = "player5gp"
        Me.player5gp.Size = New System.Drawing.Size(25, 18)
        Me.player5gp.TabIndex = 29
        Me.player5gp.Text = "0"
        Me.player5gp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player5gp.Visible = False
        '
        'player10g
        '
        Me.player10g.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player10g.Location = New System.Drawing.Point(276, 279)
        Me.player10g.MaxLength = 3
        Me.player10g.Name = "player10g"
        Me.player10g.Size = New System.Drawing.Size(20, 18)
        Me.player10g.TabIndex = 45
        Me.player10g.Text = "0"
        Me.player10g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player10g.Visible = False
        '
        'player10gp
        '
        Me.player10gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player10gp.Location = New System.Drawing.Point(251, 279)
        Me.player10gp.MaxLength = 3
        Me.player10gp.Name = "player10gp"
        Me.player10gp.Size = New System.Drawing.Size(25, 18)
        Me.player10gp.TabIndex = 44
        Me.player10gp.Text = "0"
        Me.player10gp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player10gp.Visible = False
        '
        'player9g
        '
        Me.player9g.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player9g.Location = New System.Drawing.Point(276, 255)
        Me.player9g.MaxLength = 3
        Me.player9g.Name = "player9g"
        Me.player9g.Size = New System.Drawing.Size(20, 18)
        Me.player9g.TabIndex = 42
        Me.player9g.Text = "0"
        Me.player9g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player9g.Visible = False
        '
        'player9gp
        '
        Me.player9gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player9gp.Location = New System.Drawing.Point(251, 255)
        Me.player9gp.MaxLength = 3
        Me.player9gp.Name = "player9gp"
        Me.player9gp.Size = New System.Drawing.Size(25, 18)
        Me.player9gp.TabIndex = 41
        Me.player9gp.Text = "0"
        Me.player9gp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player9gp.Visible = False
        '
        'player8g
        '
        Me.player8g.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player8g.Location = New System.Drawing.Point(276, 228)
        Me.player8g.MaxLength = 3
        Me.player8g.Name = "player8g"
        Me.player8g.Size = New System.Drawing.Size(20, 18)
        Me.player8g.TabIndex = 39
        Me.player8g.Text = "0"
        Me.player8g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player8g.Visible = False
        '
        'player8gp
        '
        Me.player8gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player8gp.Location = New System.Drawing.Point(251, 228)
        Me.player8gp.MaxLength = 3
        Me.player8gp.Name = "player8gp"
        Me.player8gp.Size = New System.Drawing.Size(25, 18)
        Me.player8gp.TabIndex = 38
        Me.player8gp.Text = "0"
        Me.player8gp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player8gp.Visible = False
        '
        'player7g
        '
        Me.player7g.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player7g.Location = New System.Drawing.Point(276, 202)
        Me.player7g.MaxLength = 3
        Me.player7g.Name = "player7g"
        Me.player7g.Size = New System.Drawing.Size(20, 18)
        Me.player7g.TabIndex = 36
        Me.player7g.Text = "0"
        Me.player7g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player7g.Visible = False
        '
        'player7gp
        '
        Me.player7gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player7gp.Location = New System.Drawing.Point(251, 202)
        Me.player7gp.MaxLength = 3
        Me.player7gp.Name = "player7gp"
        Me.player7gp.Size = New System.Drawing.Size(25, 18)
        Me.player7gp.TabIndex = 35
        Me.player7gp.Text = "0"
        Me.player7gp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player7gp.Visible = False
        '
        'player16g
        '
        Me.player16g.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player16g.Location = New System.Drawing.Point(276, 431)
        Me.player16g.MaxLength = 3
        Me.player16g.Name = "player16g"
        Me.player16g.Size = New System.Drawing.Size(20, 18)
        Me.player16g.TabIndex = 59
        Me.player16g.Text = "0"
        Me.player16g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player16g.Visible = False
        '
        'player16gp
        '
        Me.player16gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player16gp.Location = New System.Drawing.Point(251, 431)
        Me.player16gp.MaxLength = 3
        Me.player16gp.Name = "player16gp"
        Me.player16gp.Size = New System.Drawing.Size(25, 18)
        Me.player16gp.TabIndex = 58
        Me.player16gp.Text = "0"
        Me.player16gp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player16gp.Visible = False
        '
        'player14g
        '
        Me.player14g.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player14g.Location = New System.Drawing.Point(276, 407)
        Me.player14g.MaxLength = 3
        Me.player14g.Name = "player14g"
        Me.player14g.Size = New System.Drawing.Size(20, 18)
        Me.player14g.TabIndex = 56
        Me.player14g.Text = "0"
        Me.player14g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player14g.Visible = False
        '
        'player14gp
        '
        Me.player14gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player14gp.Location = New System.Drawing.Point(251, 407)
        Me.player14gp.MaxLength = 3
        Me.player14gp.Name = "player14gp"
        Me.player14gp.Size = New System.Drawing.Size(25, 18)
        Me.player14gp.TabIndex = 55
        Me.player14gp.Text = "0"
        Me.player14gp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player14gp.Visible = False
        '
        'player13g
        '
        Me.player13g.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player13g.Location = New System.Drawing.Point(276, 380)
        Me.player13g.MaxLength = 3
        Me.player13g.Name = "player13g"
        Me.player13g.Size = New System.Drawing.Size(20, 18)
        Me.player13g.TabIndex = 53
        Me.player13g.Text = "0"
        Me.player13g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player13g.Visible = False
        '
        'player13gp
        '
        Me.player13gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player13gp.Location = New System.Drawing.Point(251, 380)
        Me.player13gp.MaxLength = 3
        Me.player13gp.Name = "player13gp"
        Me.player13gp.Size = New System.Drawing.Size(25, 18)
        Me.player13gp.TabIndex = 52
        Me.player13gp.Text = "0"
        Me.player13gp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player13gp.Visible = False
        '
        'player12g
        '
        Me.player12g.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player12g.Location = New System.Drawing.Point(276, 354)
        Me.player12g.MaxLength = 3
        Me.player12g.Name = "player12g"
        Me.player12g.Size = New System.Drawing.Size(20, 18)
        Me.player12g.TabIndex = 50
        Me.player12g.Text = "0"
        Me.player12g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player12g.Visible = False
        '
        'player12gp
        '
        Me.player12gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player12gp.Location = New System.Drawing.Point(251, 354)
        Me.player12gp.MaxLength = 3
        Me.player12gp.Name = "player12gp"
        Me.player12gp.Size = New System.Drawing.Size(25, 18)
        Me.player12gp.TabIndex = 49
        Me.player12gp.Text = "0"
        Me.player12gp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player12gp.Visible = False
        '
        'player11g
        '
        Me.player11g.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player11g.Location = New System.Drawing.Point(276, 328)
        Me.player11g.MaxLength = 3
        Me.player11g.Name = "player11g"
        Me.player11g.Size = New System.Drawing.Size(20, 18)
        Me.player11g.TabIndex = 47
        Me.player11g.Text = "0"
        Me.player11g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player11g.Visible = False
        '
        'player11gp
        '
        Me.player11gp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.player11gp.Location = New System.Drawing.Point(251, 328)
        Me.player11gp.MaxLength = 3
        Me.player11gp.Name = "player11gp"
        Me.player11gp.Size = New System.Drawing.Size(25, 18)
        Me.player11gp.TabIndex = 46
        Me.player11gp.Text = "0"
        Me.player11gp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.player11gp.Visible = False
        '
        'gk0rat
        '
        Me.gk0rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.gk0rat.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gk0rat.FormattingEnabled = True
        Me.gk0rat.Items.AddRange(New Object() {"Elite", "Good", "Average", "Poor", "Terrible"})
        Me.gk0rat.Location = New System.Drawing.Point(256, 22)
        Me.gk0rat.Name = "gk0rat"
        Me.gk0rat.Size = New System.Drawing.Size(61, 20)
        Me.gk0rat.TabIndex = 14
        Me.gk0rat.Visible = False
        '
        'gk1rat
        '
        Me.gk1rat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.gk1rat.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gk1rat.FormattingEnabled = True
        Me.gk1rat.Items.AddRange(New Object() {"Elite", "Good", "Average", "Poor", "Terrible"})
        Me.gk1rat.Location = New System.Drawing.Point(256, 455)
        Me.gk1rat.Name = "gk1rat"
        Me.gk1rat.Size = New System.Drawing.Size(61, 20)
        Me.gk1rat.TabIndex = 61
        Me.gk1rat.Visible = False
        '
        'uppergpg
        '
        Me.uppergpg.AutoSize = True
        Me.uppergpg.Location = New System.Drawing.Point(260, 6)
        Me.uppergpg.Name = "uppergpg"
        Me.uppergpg.Size = New System.Drawing.Size(33, 13)
        Me.uppergpg.TabIndex = 464
        Me.uppergpg.Text = "GP G"
        Me.uppergpg.Visible = False
        '
        'lowergpg
        '
        Me.lowergpg.AutoSize = True
        Me.lowergpg.Location = New System.Drawing.Point(259, 312)
        Me.lowergpg.Name = "lowergpg"
        Me.lowergpg.Size = New System.Drawing.Size(33, 13)
        Me.lowergpg.TabIndex = 465
        Me.lowergpg.Text = "GP G"
        Me.lowergpg.Visible = False
        '
        'homegoalgame
        '
        Me.homegoalgame.AutoSize = True
        Me.homegoalgame.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.homegoalgame.Location = New System.Drawing.Point(431, 216)
        Me.homegoalgame.Name = "homegoalgame"
        Me.homegoalgame.Size = New System.Drawing.Size(111, 12)
        Me.homegoalgame.TabIndex = 466
        Me.homegoalgame.Text = "HOME SCORED/GAME:"
        Me.homegoalgame.Visible = False
        '
        'roadgoalsgame
        '
        Me.roadgoalsgame.AutoSize = True
        Me.roadgoalsgame.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.roadgoalsgame.Location = New System.Drawing.Point(433, 259)
        Me.roadgoalsgame.Name = "roadgoalsgame"
        Me.roadgoalsgame.Size = New System.Drawing.Size(110, 12)
        Me.roadgoalsgame.TabIndex = 467
        Me.roadgoalsgame.Text = "ROAD SCORED/GAME:"
        Me.roadgoalsgame.Visible = False
        '
        'roadallowedgame
        '
        Me.roadallowedgame.AutoSize = True
        Me.roadallowedgame.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.roadallowedgame.Location = New System.Drawing.Point(428, 281)
        Me.roadallowedgame.Name = "roadallowedgame"
        Me.roadallowedgame.Size = New System.Drawing.Size(116, 12)
        Me.roadallowedgame.TabIndex = 469
        Me.roadallowedgame.Text = "ROAD ALLOWED/GAME:"
        Me.roadallowedgame.Visible = False
        '
        'homeallowedgame
        '
        Me.homeallowedgame.AutoSize = True
        Me.homeallowedgame.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.homeallowedgame.Location = New System.Drawing.Point(427, 237)
        Me.homeallowedgame.Name = "homeallowedgame"
        Me.homeallowedgame.Size = New System.Drawing.Size(117, 12)
        Me.homeallowedgame.TabIndex = 468
        Me.homeallowedgame.Text = "HOME ALLOWED/GAME:"
        Me.homeallowedgame.Visible = False
        '
        'HSG
        '
        Me.HSG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HSG.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HSG.FormattingEnabled = True
        Me.HSG.Items.AddRange(New Object() {"2.26+", "2.01-2.25", "1.76-2.0", "1.51-1.75", "1.26-1.5", "1-1.25", "< 1"})
        Me.HSG.Location = New System.Drawing.Point(541, 212)
        Me.HSG.Name = "HSG"
        Me.HSG.Size = New System.Drawing.Size(79, 20)
        Me.HSG.TabIndex = 5
        Me.HSG.Visible = False
        '
        'HAG
        '
        Me.HAG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HAG.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HAG.FormattingEnabled = True
        Me.HAG.Items.AddRange(New Object() {"2.26+", "2.01-2.25", "1.76-2.0", "1.51-1.75", "1.26-1.5", "1-1.25", "< 1"})
        Me.HAG.Location = New System.Drawing.Point(541, 233)
        Me.HAG.Name = "HAG"
        Me.HAG.Size = New System.Drawing.Size(79, 20)
        Me.HAG.TabIndex = 6
        Me.HAG.Visible = False
        '
        'RSG
        '
        Me.RSG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RSG.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RSG.FormattingEnabled = True
        Me.RSG.Items.AddRange(New Object() {"2.26+", "2.01-2.25", "1.76-2.0", "1.51-1.75", "1.26-1.5", "1-1.25", "< 1"})
        Me.RSG.Location = New System.Drawing.Point(542, 256)
        Me.RSG.Name = "RSG"
        Me.RSG.Size = New System.Drawing.Size(79, 20)
        Me.RSG.TabIndex = 7
        Me.RSG.Visible = False
        '
        'RAG
        '
        Me.RAG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RAG.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RAG.FormattingEnabled = True
        Me.RAG.Items.AddRange(New Object() {"2.26+", "2.01-2.25", "1.76-2.0", "1.51-1.75", "1.26-1.5", "1-1.25", "< 1"})
        Me.RAG.Location = New System.Drawing.Point(542, 279)
        Me.RAG.Name = "RAG"
        Me.RAG.Size = New System.Drawing.Size(79, 20)
        Me.RAG.TabIndex = 8
        Me.RAG.Visible = False
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.DarkRed
        Me.Label7.Location = New System.Drawing.Point(318, 211)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 87)
        Me.Label7.TabIndex = 470
        Me.Label7.Text = "Goalkeepers are rated based on the drop-down box, while outfield players need gam" & _
            "es played and goal scored stats."
        '
        'Createfromcard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(759, 478)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.RAG)
        Me.Controls.Add(Me.RSG)
        Me.Controls.Add(Me.HAG)
        Me.Controls.Add(Me.HSG)
        Me.Controls.Add(Me.roadallowedgame)
        Me.Controls.Add(Me.homeallowedgame)
        Me.Controls.Add(Me.roadgoalsgame)
        Me.Controls.Add(Me.homegoalgame)
        Me.Controls.Add(Me.lowergpg)
        Me.Controls.Add(Me.uppergpg)
        Me.Controls.Add(Me.gk1rat)
        Me.Controls.Add(Me.gk0rat)
        Me.Controls.Add(Me.player16g)
        Me.Controls.Add(Me.player16gp)
        Me.Controls.Add(Me.player14g)
        Me.Controls.Add(Me.player14gp)
        Me.Controls.Add(Me.player13g)
        Me.Controls.Add(Me.player13gp)
        Me.Controls.Add(Me.player12g)
        Me.Controls.Add(Me.player12gp)
        Me.Controls.Add(Me.player11g)
        Me.Controls.Add(Me.player11gp)
        Me.Controls.Add(Me.player10g)
        Me.Controls.Add(Me.player10gp)
        Me.Controls.Add(Me.player9g)
        Me.Controls.Add(Me.player9gp)
        Me.Controls.Add(Me.player8g)
        Me.Controls.Add(Me.player8gp)
        Me.Controls.Add(Me.player7g)
        Me.Controls.Add(Me.player7gp)
        Me.Controls.Add(Me.player6g)
        Me.Controls.Add(Me.player6gp)
        Me.Controls.Add(Me.player5g)
        Me.Controls.Add(Me.player5gp)
        Me.Controls.Add(Me.player4g)
        Me.Controls.Add(Me.player4gp)
        Me.Controls.Add(Me.player3g)
        Me.Controls.Add(Me.player3gp)
        Me.Controls.Add(Me.player2g)
        Me.Controls.Add(Me.player2gp)
        Me.Controls.Add(Me.player1g)
        Me.Controls.Add(Me.player1gp)
        Me.Controls.Add(Me.player16rat)
        Me.Controls.Add(Me.player16pos)
        Me.Controls.Add(Me.player16)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.levelinfo)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.teamabb)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.namebackB)
        Me.Controls.Add(Me.namebackG)
        Me.Controls.Add(Me.namebackR)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.nameforeB)
        Me.Controls.Add(Me.nameforeG)
        Me.Controls.Add(Me.nameforeR)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.namebackchange)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.player11rat)
        Me.Controls.Add(Me.player15rat)
        Me.Controls.Add(Me.player14rat)
        Me.Controls.Add(Me.player13rat)
        Me.Controls.Add(Me.player12rat)
        Me.Controls.Add(Me.lowerrat)
        Me.Controls.Add(Me.player10rat)
        Me.Controls.Add(Me.player9rat)
        Me.Controls.Add(Me.player8rat)
        Me.Controls.Add(Me.player7rat)
        Me.Controls.Add(Me.player6rat)
        Me.Controls.Add(Me.player5rat)
        Me.Controls.Add(Me.player4rat)
        Me.Controls.Add(Me.player3rat)
        Me.Controls.Add(Me.player2rat)
        Me.Controls.Add(Me.player1rat)
        Me.Controls.Add(Me.player0rat)
        Me.Controls.Add(Me.upperrat)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.leaguelevel)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.league)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.country)
        Me.Controls.Add(Me.stadium)
        Me.Controls.Add(Me.RDEF)
        Me.Controls.Add(Me.ROFF)
        Me.Controls.Add(Me.HDEF)
        Me.Controls.Add(Me.HOFF)
        Me.Controls.Add(Me.roaddefense)
        Me.Controls.Add(Me.roadoffense)
        Me.Controls.Add(Me.homedefense)
        Me.Controls.Add(Me.homeoffense)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.homename)
        Me.Controls.Add(Me.Teamname2)
        Me.Controls.Add(Me.Teamname1)
        Me.Controls.Add(Me.player14pos)
        Me.Controls.Add(Me.player13pos)
        Me.Controls.Add(Me.player12pos)
        Me.Controls.Add(Me.player11pos)
        Me.Controls.Add(Me.player10pos)
        Me.Controls.Add(Me.player9pos)
        Me.Controls.Add(Me.player8pos)
        Me.Controls.Add(Me.player7pos)
        Me.Controls.Add(Me.player6pos)
        Me.Controls.Add(Me.player5pos)
        Me.Controls.Add(Me.player4pos)
        Me.Controls.Add(Me.player3pos)
        Me.Controls.Add(Me.player2pos)
        Me.Controls.Add(Me.player1pos)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.player15)
        Me.Controls.Add(Me.player14)
        Me.Controls.Add(Me.player13)
        Me.Controls.Add(Me.player12)
        Me.Controls.Add(Me.player11)
        Me.Controls.Add(Me.player10)
        Me.Controls.Add(Me.player9)
        Me.Controls.Add(Me.player8)
        Me.Controls.Add(Me.player7)
        Me.Controls.Add(Me.player6)
        Me.Controls.Add(Me.player5)
        Me.Controls.Add(Me.player4)
        Me.Controls.Add(Me.player3)
        Me.Controls.Add(Me.player2)
        Me.Controls.Add(Me.player1)
        Me.Controls.Add(Me.player0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Createfromcard"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Goal Pro Soccer!"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
