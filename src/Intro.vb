''' <summary>
''' Sets up a match from two comma-separated team files. Button1_Click and Button2_Click each read a
''' file, split it into a field array (hraw for home, vraw for visitor), and fill a name banner, a
''' locale line, four rating labels and two three-column grids. The grids hold eleven starters and
''' six bench players, coloured from RGB fields in the record. The swap buttons exchange the current
''' starter row with the current bench row, and double-clicking a bench row toggles a leading "-"
''' that blocks that player from being swapped on. Loading both teams, in either order, enables
''' Button3 and reveals secondleg; Button3 then copies the visitor lineup and optional first-leg
''' scores into shared variables, shows a new Form2 and hides this form. Other buttons open a team
''' for editing, switch to other forms, or end the program.
''' </summary>
Public Class Intro

    ''' <summary>
    ''' Gives each combo box a starting selection when the form loads, so none starts at -1. subs
    ''' starts on its third entry (index 2), so its list must hold at least three items or the
    ''' assignment throws ArgumentOutOfRangeException. Assigning ComboBox3 also runs
    ''' ComboBox3_SelectedIndexChanged below, so the home rating labels start in the index-0 font
    ''' arrangement.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0
        subs.SelectedIndex = 2
        vcontrol.SelectedIndex = 0
        hcontrol.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Loads the home team. The user picks a file, its whole text is read into one string and split
    ''' on commas into hraw, and fixed positions of that array fill the home banner, locale, rating
    ''' labels and both home grids. A cancelled dialog or a file that fails the checks below changes
    ''' nothing. hraw keeps its contents after this handler returns, and secondleg_CheckedChanged
    ''' reads hraw(3) again later.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim line As String = ""

        OpenFileDialog2.Title = "Please Select a Team"
        ' Clearing FileName first means a cancelled dialog leaves it empty. File.Exists then
        ' returns False for the empty path and the handler falls through without touching the
        ' current home lineup.
        OpenFileDialog2.FileName = ""
        OpenFileDialog2.InitialDirectory = "C:\GoalProSoccer\"
        OpenFileDialog2.Filter = "Goal Pro Team Files (.gps) | *.gps"
        ' The dialog's return value is not examined; only whether the chosen FileName exists and
        ' ends in ".gps" decides whether loading goes ahead.
        OpenFileDialog2.ShowDialog()
        Dim filepath = OpenFileDialog2.FileName
        If System.IO.File.Exists(filepath) Then
            Dim file_ext As String = System.IO.Path.GetExtension(filepath)
            ' The extension test is an exact, case-sensitive string comparison, so a file named
            ' TEAM.GPS passes the dialog filter but is skipped here.
            If file_ext = ".gps" Then

                Dim reader As New System.IO.StreamReader(filepath)
                If System.IO.File.Exists(filepath) Then
                    ' Peek returns -1 once the stream is exhausted, so the loop runs once per line
                    ' of the file.
                    While reader.Peek <> -1
                        ' ReadLine strips line breaks and the lines are joined with nothing
                        ' between them, so the file is treated as one comma-separated record. A
                        ' record broken over two lines fuses its halves: "a,b" followed by "c,d"
                        ' becomes "a,bc,d", three fields instead of four, and every later index
                        ' shifts.
                        line = line & reader.ReadLine()
                    End While
                    ' Label4 receives the raw joined record, before any parsing.
                    Label4.Text = line
                    reader.Close()
                Else
                    MsgBox("File Does Not Exist")
                End If

                Dim counter As Integer = 0
                Dim data = line
                ' Split gives one element per comma plus one. Every read below needs indexes 0 to
                ' 69, so a record needs at least 70 fields (69 commas). A shorter record throws
                ' IndexOutOfRangeException part-way through, after earlier controls may already
                ' have been updated.
                hraw = line.Split(New Char() {","c})
                For counter = 0 To UBound(hraw)
                Next

                ' Field 2 acts as a flag. "0" shows field 0 alone as the team name; anything else
                ' joins fields 0 and 1 with a space. For example, "Rovers,United,1" shows "Rovers
                ' United", while "Rovers,United,0" shows "Rovers". It is a plain string test, so "
                ' 0" or "00" count as not zero.
                If hraw(2) = "0" Then
                    homename.Text = hraw(0)
                Else
                    homename.Text = hraw(0) + " " + hraw(1)
                End If
                ' Fields 9-11 give the text colour and fields 6-8 the background, each as red,
                ' green, blue. The strings are converted to Integer implicitly, so each must be a
                ' whole number from 0 to 255, or the call throws. For example, background fields
                ' "0,0,128" with text fields "255,255,255" give white on navy. These two colours
                ' are copied to every grid cell below.
                homename.ForeColor = Color.FromArgb(hraw(9), hraw(10), hraw(11))
                homename.BackColor = Color.FromArgb(hraw(6), hraw(7), hraw(8))
                ' Refresh repaints the banner at once, so the new name and colours show while the
                ' long grid setup below is still running.
                homename.Refresh()
                ' Field 13 is shown first and field 12 follows in parentheses. For example, field
                ' 12 "East" and field 13 "Town" display as "Town - (East)".
                homelocale.Text = hraw(13) + " - (" + hraw(12) + ")"
                homelocale.Refresh()
                ' Row sizing is fixed before any rows are added, because RowTemplate only affects
                ' rows created afterwards. With auto-sizing off and user resizing blocked, every
                ' row stays 15 pixels tall.
                homestarters.AllowUserToResizeRows = False
                homestarters.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
                homestarters.RowTemplate.Height = 15

                homebench.AllowUserToResizeRows = False
                homebench.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
                homebench.RowTemplate.Height = 15

                ' Clearing both grids first makes a second home load replace the lineup instead of
                ' appending more rows. Appended rows would shift the row indexes that the swap
                ' rules in Button4_Click depend on.
                homestarters.Rows.Clear()
                homebench.Rows.Clear()

                ' Starters occupy fields 19 to 51 as eleven rows of three consecutive fields: row
                ' n takes fields 19+3n, 20+3n and 21+3n, into grid columns 0, 1 and 2. Row 0 takes
                ' fields 19-21, and row 10 takes fields 49-51.
                homestarters.Rows.Add(New String() {hraw(19), hraw(20), hraw(21)})

                homestarters.Rows.Add(New String() {hraw(22), hraw(23), hraw(24)})

                homestarters.Rows.Add(New String() {hraw(25), hraw(26), hraw(27)})

                homestarters.Rows.Add(New String() {hraw(28), hraw(29), hraw(30)})

                homestarters.Rows.Add(New String() {hraw(31), hraw(32), hraw(33)})

                homestarters.Rows.Add(New String() {hraw(34), hraw(35), hraw(36)})

                homestarters.Rows.Add(New String() {hraw(37), hraw(38), hraw(39)})

                homestarters.Rows.Add(New String() {hraw(40), hraw(41), hraw(42)})

                homestarters.Rows.Add(New String() {hraw(43), hraw(44), hraw(45)})

                homestarters.Rows.Add(New String() {hraw(46), hraw(47), hraw(48)})

                homestarters.Rows.Add(New String() {hraw(49), hraw(50), hraw(51)})

                ' Item takes (column, row), so the assignments from here to the bench rows paint
                ' all 33 starter cells, columns 0-2 of rows 0-10, with the banner colours. The
                ' order of these assignments does not matter.
                homestarters.Item(0, 0).Style.BackColor = homename.BackColor
                homestarters.Item(0, 0).Style.ForeColor = homename.ForeColor
                homestarters.Item(0, 1).Style.BackColor = homename.BackColor
                homestarters.Item(0, 1).Style.ForeColor = homename.ForeColor
                homestarters.Item(0, 2).Style.BackColor = homename.BackColor
                homestarters.Item(0, 2).Style.ForeColor = homename.ForeColor

                homestarters.Item(1, 0).Style.BackColor = homename.BackColor
                homestarters.Item(1, 0).Style.ForeColor = homename.ForeColor
                homestarters.Item(1, 1).Style.BackColor = homename.BackColor
                homestarters.Item(1, 1).Style.ForeColor = homename.ForeColor
                homestarters.Item(1, 2).Style.BackColor = homename.BackColor
                homestarters.Item(1, 2).Style.ForeColor = homename.ForeColor

                homestarters.Item(2, 0).Style.BackColor = homename.BackColor
                homestarters.Item(2, 0).Style.ForeColor = homename.ForeColor
                homestarters.Item(2, 1).Style.BackColor = homename.BackColor
                homestarters.Item(2, 1).Style.ForeColor = homename.ForeColor
                homestarters.Item(2, 2).Style.BackColor = homename.BackColor
                homestarters.Item(2, 2).Style.ForeColor = homename.ForeColor


                homestarters.Item(0, 3).Style.BackColor = homename.BackColor
                homestarters.Item(0, 3).Style.ForeColor = homename.ForeColor
                homestarters.Item(1, 3).Style.BackColor = homename.BackColor
                homestarters.Item(1, 3).Style.ForeColor = homename.ForeColor
                homestarters.Item(2, 3).Style.BackColor = homename.BackColor
                homestarters.Item(2, 3).Style.ForeColor = homename.ForeColor

                homestarters.Item(0, 4).Style.BackColor = homename.BackColor
                homestarters.Item(0, 4).Style.ForeColor = homename.ForeColor
                homestarters.Item(1, 4).Style.BackColor = homename.BackColor
                homestarters.Item(1, 4).Style.ForeColor = homename.ForeColor
                homestarters.Item(2, 4).Style.BackColor = homename.BackColor
                homestarters.Item(2, 4).Style.ForeColor = homename.ForeColor

                homestarters.Item(0, 5).Style.BackColor = homename.BackColor
                homestarters.Item(0, 5).Style.ForeColor = homename.ForeColor
                homestarters.Item(1, 5).Style.BackColor = homename.BackColor
                homestarters.Item(1, 5).Style.ForeColor = homename.ForeColor
                homestarters.Item(2, 5).Style.BackColor = homename.BackColor
                homestarters.Item(2, 5).Style.ForeColor = homename.ForeColor

                homestarters.Item(0, 6).Style.BackColor = homename.BackColor
                homestarters.Item(0, 6).Style.ForeColor = homename.ForeColor
                homestarters.Item(1, 6).Style.BackColor = homename.BackColor
                homestarters.Item(1, 6).Style.ForeColor = homename.ForeColor
                homestarters.Item(2, 6).Style.BackColor = homename.BackColor
                homestarters.Item(2, 6).Style.ForeColor = homename.ForeColor

                homestarters.Item(0, 7).Style.BackColor = homename.BackColor
                homestarters.Item(0, 7).Style.ForeColor = homename.ForeColor
                homestarters.Item(1, 7).Style.BackColor = homename.BackColor
                homestarters.Item(1, 7).Style.ForeColor = homename.ForeColor
                homestarters.Item(2, 7).Style.BackColor = homename.BackColor
                homestarters.Item(2, 7).Style.ForeColor = homename.ForeColor

                homestarters.Item(0, 8).Style.BackColor = homename.BackColor
                homestarters.Item(0, 8).Style.ForeColor = homename.ForeColor
                homestarters.Item(1, 8).Style.BackColor = homename.BackColor
                homestarters.Item(1, 8).Style.ForeColor = homename.ForeColor
                homestarters.Item(2, 8).Style.BackColor = homename.BackColor
                homestarters.Item(2, 8).Style.ForeColor = homename.ForeColor

                homestarters.Item(0, 9).Style.BackColor = homename.BackColor
                homestarters.Item(0, 9).Style.ForeColor = homename.ForeColor
                homestarters.Item(1, 9).Style.BackColor = homename.BackColor
                homestarters.Item(1, 9).Style.ForeColor = homename.ForeColor
                homestarters.Item(2, 9).Style.BackColor = homename.BackColor
                homestarters.Item(2, 9).Style.ForeColor = homename.ForeColor
                homestarters.Item(0, 10).Style.BackColor = homename.BackColor
                homestarters.Item(0, 10).Style.ForeColor = homename.ForeColor
                homestarters.Item(1, 10).Style.BackColor = homename.BackColor
                homestarters.Item(1, 10).Style.ForeColor = homename.ForeColor
                homestarters.Item(2, 10).Style.BackColor = homename.BackColor
                homestarters.Item(2, 10).Style.ForeColor = homename.ForeColor

                ' The bench uses fields 52 to 69 in the same three-per-row pattern, giving exactly
                ' six rows, indexes 0 to 5. The special treatment of bench row 5 in Button4_Click
                ' relies on this fixed count.
                homebench.Rows.Add(New String() {hraw(52), hraw(53), hraw(54)})
                homebench.Rows.Add(New String() {hraw(55), hraw(56), hraw(57)})

                homebench.Rows.Add(New String() {hraw(58), hraw(59), hraw(60)})

                homebench.Rows.Add(New String() {hraw(61), hraw(62), hraw(63)})

                homebench.Rows.Add(New String() {hraw(64), hraw(65), hraw(66)})

                homebench.Rows.Add(New String() {hraw(67), hraw(68), hraw(69)})
                ' These assignments give all 18 bench cells (columns 0-2 of rows 0-5) the same
                ' banner colours as the starters.
                homebench.Item(0, 0).Style.BackColor = homename.BackColor
                homebench.Item(0, 0).Style.ForeColor = homename.ForeColor
                homebench.Item(0, 1).Style.BackColor = homename.BackColor
                homebench.Item(0, 1).Style.ForeColor = homename.ForeColor
                homebench.Item(0, 2).Style.BackColor = homename.BackColor
                homebench.Item(0, 2).Style.ForeColor = homename.ForeColor

                homebench.Item(1, 0).Style.BackColor = homename.BackColor
                homebench.Item(1, 0).Style.ForeColor = homename.ForeColor
                homebench.Item(1, 1).Style.BackColor = homename.BackColor
                homebench.Item(1, 1).Style.ForeColor = homename.ForeColor
                homebench.Item(1, 2).Style.BackColor = homename.BackColor
                homebench.Item(1, 2).Style.ForeColor = homename.ForeColor

                homebench.Item(2, 0).Style.BackColor = homename.BackColor
                homebench.Item(2, 0).Style.ForeColor = homename.ForeColor
                homebench.Item(2, 1).Style.BackColor = homename.BackColor
                homebench.Item(2, 1).Style.ForeColor = homename.ForeColor
                homebench.Item(2, 2).Style.BackColor = homename.BackColor
                homebench.Item(2, 2).Style.ForeColor = homename.ForeColor


                homebench.Item(0, 3).Style.BackColor = homename.BackColor
                homebench.Item(0, 3).Style.ForeColor = homename.ForeColor
                homebench.Item(1, 3).Style.BackColor = homename.BackColor
                homebench.Item(1, 3).Style.ForeColor = homename.ForeColor
                homebench.Item(2, 3).Style.BackColor = homename.BackColor
                homebench.Item(2, 3).Style.ForeColor = homename.ForeColor

                homebench.Item(0, 4).Style.BackColor = homename.BackColor
                homebench.Item(0, 4).Style.ForeColor = homename.ForeColor
                homebench.Item(1, 4).Style.BackColor = homename.BackColor
                homebench.Item(1, 4).Style.ForeColor = homename.ForeColor
                homebench.Item(2, 4).Style.BackColor = homename.BackColor
                homebench.Item(2, 4).Style.ForeColor = homename.ForeColor

                homebench.Item(0, 5).Style.BackColor = homename.BackColor
                homebench.Item(0, 5).Style.ForeColor = homename.ForeColor
                homebench.Item(1, 5).Style.BackColor = homename.BackColor
                homebench.Item(1, 5).Style.ForeColor = homename.ForeColor
                homebench.Item(2, 5).Style.BackColor = homename.BackColor
                homebench.Item(2, 5).Style.ForeColor = homename.ForeColor

                ' Selection colours are the banner colours reversed, so a highlighted row swaps
                ' text and background. For example, a white-on-navy side highlights as
                ' navy-on-white. Together, the blocks from here on cover all 33 starter cells and
                ' all 18 bench cells.
                homestarters.Item(0, 0).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(0, 0).Style.selectionforeColor = homename.BackColor
                homestarters.Item(1, 0).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(1, 0).Style.selectionforeColor = homename.BackColor
                homestarters.Item(2, 0).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(2, 0).Style.selectionforeColor = homename.BackColor

                homestarters.Item(0, 1).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(0, 1).Style.selectionforeColor = homename.BackColor
                homestarters.Item(1, 1).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(1, 1).Style.selectionforeColor = homename.BackColor
                homestarters.Item(2, 1).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(2, 1).Style.selectionforeColor = homename.BackColor

                homestarters.Item(0, 2).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(0, 2).Style.selectionforeColor = homename.BackColor
                homestarters.Item(1, 2).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(1, 2).Style.selectionforeColor = homename.BackColor
                homestarters.Item(2, 2).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(2, 2).Style.selectionforeColor = homename.BackColor

                homestarters.Item(0, 3).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(0, 3).Style.selectionforeColor = homename.BackColor
                homestarters.Item(1, 3).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(1, 3).Style.selectionforeColor = homename.BackColor
                homestarters.Item(2, 3).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(2, 3).Style.selectionforeColor = homename.BackColor

                homestarters.Item(0, 4).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(0, 4).Style.selectionforeColor = homename.BackColor
                homestarters.Item(1, 4).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(1, 4).Style.selectionforeColor = homename.BackColor
                homestarters.Item(2, 4).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(2, 4).Style.selectionforeColor = homename.BackColor

                homestarters.Item(0, 5).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(0, 5).Style.selectionforeColor = homename.BackColor
                homestarters.Item(1, 5).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(1, 5).Style.selectionforeColor = homename.BackColor
                homestarters.Item(2, 5).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(2, 5).Style.selectionforeColor = homename.BackColor

                homebench.Item(0, 0).Style.selectionBackColor = homename.ForeColor
                homebench.Item(0, 0).Style.selectionforeColor = homename.BackColor
                homebench.Item(1, 0).Style.selectionBackColor = homename.ForeColor
                homebench.Item(1, 0).Style.selectionforeColor = homename.BackColor
                homebench.Item(2, 0).Style.selectionBackColor = homename.ForeColor
                homebench.Item(2, 0).Style.selectionforeColor = homename.BackColor

                homebench.Item(0, 1).Style.selectionBackColor = homename.ForeColor
                homebench.Item(0, 1).Style.selectionforeColor = homename.BackColor
                homebench.Item(1, 1).Style.selectionBackColor = homename.ForeColor
                homebench.Item(1, 1).Style.selectionforeColor = homename.BackColor
                homebench.Item(2, 1).Style.selectionBackColor = homename.ForeColor
                homebench.Item(2, 1).Style.selectionforeColor = homename.BackColor

                homebench.Item(0, 2).Style.selectionBackColor = homename.ForeColor
                homebench.Item(0, 2).Style.selectionforeColor = homename.BackColor
                homebench.Item(1, 2).Style.selectionBackColor = homename.ForeColor
                homebench.Item(1, 2).Style.selectionforeColor = homename.BackColor
                homebench.Item(2, 2).Style.selectionBackColor = homename.ForeColor
                homebench.Item(2, 2).Style.selectionforeColor = homename.BackColor

                homebench.Item(0, 3).Style.selectionBackColor = homename.ForeColor
                homebench.Item(0, 3).Style.selectionforeColor = homename.BackColor
                homebench.Item(1, 3).Style.selectionBackColor = homename.ForeColor
                homebench.Item(1, 3).Style.selectionforeColor = homename.BackColor
                homebench.Item(2, 3).Style.selectionBackColor = homename.ForeColor
                homebench.Item(2, 3).Style.selectionforeColor = homename.BackColor

                homebench.Item(0, 4).Style.selectionBackColor = homename.ForeColor
                homebench.Item(0, 4).Style.selectionforeColor = homename.BackColor
                homebench.Item(1, 4).Style.selectionBackColor = homename.ForeColor
                homebench.Item(1, 4).Style.selectionforeColor = homename.BackColor
                homebench.Item(2, 4).Style.selectionBackColor = homename.ForeColor
                homebench.Item(2, 4).Style.selectionforeColor = homename.BackColor

                homebench.Item(0, 5).Style.selectionBackColor = homename.ForeColor
                homebench.Item(0, 5).Style.selectionforeColor = homename.BackColor
                homebench.Item(1, 5).Style.selectionBackColor = homename.ForeColor
                homebench.Item(1, 5).Style.selectionforeColor = homename.BackColor
                homebench.Item(2, 5).Style.selectionBackColor = homename.ForeColor
                homebench.Item(2, 5).Style.selectionforeColor = homename.BackColor

                homestarters.Item(0, 6).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(0, 6).Style.selectionforeColor = homename.BackColor
                homestarters.Item(1, 6).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(1, 6).Style.selectionforeColor = homename.BackColor
                homestarters.Item(2, 6).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(2, 6).Style.selectionforeColor = homename.BackColor

                homestarters.Item(0, 7).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(0, 7).Style.selectionforeColor = homename.BackColor
                homestarters.Item(1, 7).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(1, 7).Style.selectionforeColor = homename.BackColor
                homestarters.Item(2, 7).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(2, 7).Style.selectionforeColor = homename.BackColor

                homestarters.Item(0, 8).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(0, 8).Style.selectionforeColor = homename.BackColor
                homestarters.Item(1, 8).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(1, 8).Style.selectionforeColor = homename.BackColor
                homestarters.Item(2, 8).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(2, 8).Style.selectionforeColor = homename.BackColor

                homestarters.Item(0, 9).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(0, 9).Style.selectionforeColor = homename.BackColor
                homestarters.Item(1, 9).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(1, 9).Style.selectionforeColor = homename.BackColor
                homestarters.Item(2, 9).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(2, 9).Style.selectionforeColor = homename.BackColor
                homestarters.Item(0, 10).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(0, 10).Style.selectionforeColor = homename.BackColor
                homestarters.Item(1, 10).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(1, 10).Style.selectionforeColor = homename.BackColor
                homestarters.Item(2, 10).Style.selectionBackColor = homename.ForeColor
                homestarters.Item(2, 10).Style.selectionforeColor = homename.BackColor
                ' Clears any selection left in the bench grid after filling, before a current
                ' bench cell is chosen further down.
                homebench.ClearSelection()

                ' The home-side labels and controls are revealed only once a load reaches this
                ' point, so before the first successful load they keep whatever visibility they
                ' start with.
                Label1.Visible = True
                Label3.Visible = True
                Label6.Visible = True
                Label7.Visible = True
                Label8.Visible = True
                ' Fields 15 to 18 fill the four home rating labels in order.
                ' ComboBox3_SelectedIndexChanged later decides which pair of them is shown bold.
                home_ho.Text = hraw(15)
                home_ro.Text = hraw(16)
                home_hd.Text = hraw(17)
                home_rd.Text = hraw(18)
                home_ho.Visible = True
                home_ro.Visible = True
                home_hd.Visible = True
                hcontrol.Visible = True
                home_rd.Visible = True
                ' Besides revealing the swap button, Button4 becoming visible marks the home side
                ' as loaded. The gate at the end of this handler and of Button2_Click reads it.
                Button4.Visible = True
                homename.Visible = True
                homelocale.Visible = True
                homebench.Visible = True
                homestarters.Visible = True
                Label2.Visible = True
                ' Setting CurrentCell to column 0 of bench row 5 makes the last bench row current.
                ' Per Button4_Click's rules, that is the only bench row starter row 0 may swap
                ' with.
                homebench.CurrentCell = homebench.Item(0, 5)
                ' Field 3 goes to homleg, the home caption beside the first-leg score box.
                ' secondleg_CheckedChanged rewrites it from the same field.
                homleg.Text = hraw(3)
                ' Each load resets both first-leg scores to "0", so loading either team again
                ' clears any scores already typed.
                vislegonescore.Text = "0"
                homlegonescore.Text = "0"
                ' Button3 and secondleg open up only once both Button4 and Button5 are visible,
                ' that is, once this handler and Button2_Click have each finished a load, in
                ' either order. The score boxes are zeroed again here as well.
                If Button4.Visible And Button5.Visible Then
                    Button3.Enabled = True
                    secondleg.Visible = True
                    vislegonescore.Text = "0"
                    homlegonescore.Text = "0"
                Else
                End If
            Else
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Swaps the current row of the home starters grid with the current row of the home bench grid,
    ''' exchanging all three columns. CurrentRow.Index is read at once, so both grids need a current
    ''' row.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim homebenchrow As Integer
        Dim homestartersrow As Integer
        homestartersrow = homestarters.CurrentRow.Index
        homebenchrow = homebench.CurrentRow.Index
        Dim whitespacestatus As String = ""
        Dim inabench As String = ""
        Dim posofstarter As String = ""
        Dim ratofstarter As String = ""
        Dim inastarter As String = ""
        Dim posofbench As String = ""
        Dim ratofbench As String = ""

        ' Column 1 of the bench row is checked first. A value starting with a space, an empty
        ' value, or one starting with "-" (the mark set by homebench_CellDoubleClick) ends the
        ' swap, so a struck-out bench player can never be brought on.
        whitespacestatus = homebench.Item(1, homebenchrow).Value
        Dim checkwhitespace = Strings.Left(whitespacestatus, 1)
        If checkwhitespace = " " Or checkwhitespace = "" Or checkwhitespace = "-" Then
            Exit Sub
        End If
        ' Starter row 0 and bench row 5 form a closed pair: row 0 may only swap with bench row 5,
        ' and bench row 5 only with row 0. For example, starter 0 with bench 3 exits at the first
        ' test, starter 4 with bench 5 exits at the second, and starter 4 with bench 2 passes
        ' both.
        If homestartersrow = 0 And homebenchrow <> 5 Then
            Exit Sub
        End If
        If homestartersrow <> 0 And homebenchrow = 5 Then
            Exit Sub
        End If
        ' All six values are read before any cell is written, so no write overwrites a value the
        ' exchange still needs. Each column is exchanged with the same column of the other grid.
        inastarter = homestarters.Item(0, homestartersrow).Value
        posofstarter = homestarters.Item(1, homestartersrow).Value
        ratofstarter = homestarters.Item(2, homestartersrow).Value
        inabench = homebench.Item(1, homebenchrow).Value
        ratofbench = homebench.Item(2, homebenchrow).Value
        posofbench = homebench.Item(0, homebenchrow).Value
        ' Only values move; each cell keeps its own style. A bench cell left bold by a
        ' double-click therefore stays bold for whichever player is moved into it.
        homestarters.Item(1, homestartersrow).Value = inabench
        homestarters.Item(2, homestartersrow).Value = ratofbench
        homestarters.Item(0, homestartersrow).Value = posofbench

        homebench.Item(0, homebenchrow).Value = inastarter
        homebench.Item(1, homebenchrow).Value = posofstarter
        homebench.Item(2, homebenchrow).Value = ratofstarter


    End Sub

    ''' <summary>
    ''' Toggles a home bench player between available and struck out, using a leading "-" in column
    ''' 1 as the flag that Button4_Click refuses to swap. It acts on the grid's current row, not on
    ''' the coordinates carried in e.
    ''' </summary>
    Private Sub homebench_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles homebench.CellDoubleClick
        Dim homebenchrow As Integer
        Dim whitespacestatus As String = ""
        homebenchrow = homebench.CurrentRow.Index
        Dim positionval As String = homebench.Item(1, homebenchrow).Value
        whitespacestatus = homebench.Item(1, homebenchrow).Value

        ' For example, "Smith" becomes "-Smith" in strikeout; a second double-click removes the
        ' first character, giving "Smith", and sets an 8.25-point bold font. A value starting with
        ' a space, or an empty one, is left unchanged.
        Dim checkwhitespace = Strings.Left(whitespacestatus, 1)
        If checkwhitespace = " " Or checkwhitespace = "" Or checkwhitespace = "-" Then
            If checkwhitespace = "-" Then
                whitespacestatus = whitespacestatus.Remove(0, 1)
                homebench.Item(1, homebenchrow).Value = whitespacestatus
                homebench.Item(1, homebenchrow).Style.font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)

            End If
        Else
            homebench.Item(1, homebenchrow).Value = "-" + positionval
            homebench.Item(1, homebenchrow).Style.font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)

        End If

    End Sub

    ''' <summary>
    ''' Loads the visitor team the same way Button1_Click loads the home team, but through
    ''' OpenFileDialog1 and into vraw, Label5, the visitor grids and the road_ labels. The same
    ''' field positions apply: 0-2 name, 3 leg caption, 6-11 colours, 12-13 locale, 15-18 ratings,
    ''' 19-51 starters and 52-69 bench.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim line As String = ""

        OpenFileDialog1.Title = "Please Select a Team"
        ' Clearing FileName makes a cancelled dialog fall through the File.Exists test with
        ' nothing changed, as on the home side.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = "C:\GoalProSoccer\"
        OpenFileDialog1.Filter = "Goal Pro Team Files (.gps) | *.gps"
        OpenFileDialog1.ShowDialog()
        Dim filepath = OpenFileDialog1.FileName
        If System.IO.File.Exists(filepath) Then
            Dim file_ext As String = System.IO.Path.GetExtension(filepath)
            If file_ext = ".gps" Then

                Dim reader As New System.IO.StreamReader(filepath)
                If System.IO.File.Exists(filepath) Then
                    ' The lines are joined with no separator, exactly as in the home load, so the
                    ' record must sit on one logical line of fields.
                    While reader.Peek <> -1
                        line = line & reader.ReadLine()
                    End While
                    Label5.Text = line
                    reader.Close()
                Else
                    MsgBox("File Does Not Exist")
                End If

                Dim counter As Integer = 0
                ' Both visitor grids are cleared before the record is split. A record with too few
                ' fields therefore leaves them empty rather than still showing the previous
                ' lineup.
                visitorstarters.Rows.Clear()
                visitorbench.Rows.Clear()
                Dim data = line
                vraw = line.Split(New Char() {","c})

                counter = 0
                For counter = 0 To UBound(vraw)
                Next

                ' Uses the same name rule as the home side: "0" in field 2 shows field 0 alone,
                ' and any other value appends field 1 after a space.
                If vraw(2) = "0" Then
                    visitorname.Text = vraw(0)
                Else
                    visitorname.Text = vraw(0) + " " + vraw(1)
                End If
                ' Fields 9-11 are the text colour and fields 6-8 the background, each converted
                ' implicitly to Integer and required to be 0 to 255.
                visitorname.ForeColor = Color.FromArgb(vraw(9), vraw(10), vraw(11))
                visitorname.BackColor = Color.FromArgb(vraw(6), vraw(7), vraw(8))
                visitorname.Refresh()
                visitorlocale.Text = vraw(13) + " - (" + vraw(12) + ")"
                visitorlocale.Refresh()
                visitorstarters.AllowUserToResizeRows = False
                visitorstarters.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
                visitorstarters.RowTemplate.Height = 15

                visitorbench.AllowUserToResizeRows = False
                visitorbench.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
                visitorbench.RowTemplate.Height = 15

                ' Starters again take fields 19-51, three per row for rows 0 to 10.
                visitorstarters.Rows.Add(New String() {vraw(19), vraw(20), vraw(21)})

                visitorstarters.Rows.Add(New String() {vraw(22), vraw(23), vraw(24)})

                visitorstarters.Rows.Add(New String() {vraw(25), vraw(26), vraw(27)})

                visitorstarters.Rows.Add(New String() {vraw(28), vraw(29), vraw(30)})

                visitorstarters.Rows.Add(New String() {vraw(31), vraw(32), vraw(33)})

                visitorstarters.Rows.Add(New String() {vraw(34), vraw(35), vraw(36)})

                visitorstarters.Rows.Add(New String() {vraw(37), vraw(38), vraw(39)})

                visitorstarters.Rows.Add(New String() {vraw(40), vraw(41), vraw(42)})

                visitorstarters.Rows.Add(New String() {vraw(43), vraw(44), vraw(45)})

                visitorstarters.Rows.Add(New String() {vraw(46), vraw(47), vraw(48)})

                visitorstarters.Rows.Add(New String() {vraw(49), vraw(50), vraw(51)})

                ' Item is (column, row), so the assignments down to the bench rows paint all 33
                ' visitor starter cells in the banner colours.
                visitorstarters.Item(0, 0).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(0, 0).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(0, 1).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(0, 1).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(0, 2).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(0, 2).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Item(1, 0).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(1, 0).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(1, 1).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(1, 1).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(1, 2).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(1, 2).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Item(2, 0).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(2, 0).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(2, 1).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(2, 1).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(2, 2).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(2, 2).Style.ForeColor = visitorname.ForeColor


                visitorstarters.Item(0, 3).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(0, 3).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(1, 3).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(1, 3).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(2, 3).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(2, 3).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Item(0, 4).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(0, 4).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(1, 4).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(1, 4).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(2, 4).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(2, 4).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Item(0, 5).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(0, 5).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(1, 5).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(1, 5).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(2, 5).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(2, 5).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Item(0, 6).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(0, 6).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(1, 6).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(1, 6).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(2, 6).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(2, 6).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Item(0, 7).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(0, 7).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(1, 7).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(1, 7).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(2, 7).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(2, 7).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Item(0, 8).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(0, 8).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(1, 8).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(1, 8).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(2, 8).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(2, 8).Style.ForeColor = visitorname.ForeColor

                visitorstarters.Item(0, 9).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(0, 9).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(1, 9).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(1, 9).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(2, 9).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(2, 9).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(0, 10).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(0, 10).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(1, 10).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(1, 10).Style.ForeColor = visitorname.ForeColor
                visitorstarters.Item(2, 10).Style.BackColor = visitorname.BackColor
                visitorstarters.Item(2, 10).Style.ForeColor = visitorname.ForeColor

                'visitorbench list
                visitorbench.Rows.Add(New String() {vraw(52), vraw(53), vraw(54)})
                ' Fields 52-69 fill six bench rows. Row 5 is the one Button5_Click pairs with
                ' starter row 0.
                visitorbench.Rows.Add(New String() {vraw(55), vraw(56), vraw(57)})

                visitorbench.Rows.Add(New String() {vraw(58), vraw(59), vraw(60)})

                visitorbench.Rows.Add(New String() {vraw(61), vraw(62), vraw(63)})

                visitorbench.Rows.Add(New String() {vraw(64), vraw(65), vraw(66)})

                visitorbench.Rows.Add(New String() {vraw(67), vraw(68), vraw(69)})

                ' These assignments give all 18 visitor bench cells the banner colours.
                visitorbench.Item(0, 0).Style.BackColor = visitorname.BackColor
                visitorbench.Item(0, 0).Style.ForeColor = visitorname.ForeColor
                visitorbench.Item(0, 1).Style.BackColor = visitorname.BackColor
                visitorbench.Item(0, 1).Style.ForeColor = visitorname.ForeColor
                visitorbench.Item(0, 2).Style.BackColor = visitorname.BackColor
                visitorbench.Item(0, 2).Style.ForeColor = visitorname.ForeColor

                visitorbench.Item(1, 0).Style.BackColor = visitorname.BackColor
                visitorbench.Item(1, 0).Style.ForeColor = visitorname.ForeColor
                visitorbench.Item(1, 1).Style.BackColor = visitorname.BackColor
                visitorbench.Item(1, 1).Style.ForeColor = visitorname.ForeColor
                visitorbench.Item(1, 2).Style.BackColor = visitorname.BackColor
                visitorbench.Item(1, 2).Style.ForeColor = visitorname.ForeColor

                visitorbench.Item(2, 0).Style.BackColor = visitorname.BackColor
                visitorbench.Item(2, 0).Style.ForeColor = visitorname.ForeColor
                visitorbench.Item(2, 1).Style.BackColor = visitorname.BackColor
                visitorbench.Item(2, 1).Style.ForeColor = visitorname.ForeColor
                visitorbench.Item(2, 2).Style.BackColor = visitorname.BackColor
                visitorbench.Item(2, 2).Style.ForeColor = visitorname.ForeColor


                visitorbench.Item(0, 3).Style.BackColor = visitorname.BackColor
                visitorbench.Item(0, 3).Style.ForeColor = visitorname.ForeColor
                visitorbench.Item(1, 3).Style.BackColor = visitorname.BackColor
                visitorbench.Item(1, 3).Style.ForeColor = visitorname.ForeColor
                visitorbench.Item(2, 3).Style.BackColor = visitorname.BackColor
                visitorbench.Item(2, 3).Style.ForeColor = visitorname.ForeColor

                visitorbench.Item(0, 4).Style.BackColor = visitorname.BackColor
                visitorbench.Item(0, 4).Style.ForeColor = visitorname.ForeColor
                visitorbench.Item(1, 4).Style.BackColor = visitorname.BackColor
                visitorbench.Item(1, 4).Style.ForeColor = visitorname.ForeColor
                visitorbench.Item(2, 4).Style.BackColor = visitorname.BackColor
                visitorbench.Item(2, 4).Style.ForeColor = visitorname.ForeColor

                visitorbench.Item(0, 5).Style.BackColor = visitorname.BackColor
                visitorbench.Item(0, 5).Style.ForeColor = visitorname.ForeColor
                visitorbench.Item(1, 5).Style.BackColor = visitorname.BackColor
                visitorbench.Item(1, 5).Style.ForeColor = visitorname.ForeColor
                visitorbench.Item(2, 5).Style.BackColor = visitorname.BackColor
                visitorbench.Item(2, 5).Style.ForeColor = visitorname.ForeColor

                ' Selection colours are the reverse of the banner colours, as on the home side,
                ' across all starter and bench cells in the blocks that follow.
                visitorstarters.Item(0, 0).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(0, 0).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(1, 0).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(1, 0).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(2, 0).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(2, 0).Style.selectionforeColor = visitorname.BackColor

                visitorstarters.Item(0, 1).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(0, 1).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(1, 1).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(1, 1).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(2, 1).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(2, 1).Style.selectionforeColor = visitorname.BackColor

                visitorstarters.Item(0, 2).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(0, 2).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(1, 2).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(1, 2).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(2, 2).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(2, 2).Style.selectionforeColor = visitorname.BackColor

                visitorstarters.Item(0, 3).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(0, 3).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(1, 3).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(1, 3).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(2, 3).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(2, 3).Style.selectionforeColor = visitorname.BackColor

                visitorstarters.Item(0, 4).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(0, 4).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(1, 4).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(1, 4).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(2, 4).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(2, 4).Style.selectionforeColor = visitorname.BackColor

                visitorstarters.Item(0, 5).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(0, 5).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(1, 5).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(1, 5).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(2, 5).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(2, 5).Style.selectionforeColor = visitorname.BackColor

                visitorbench.Item(0, 0).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(0, 0).Style.selectionforeColor = visitorname.BackColor
                visitorbench.Item(1, 0).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(1, 0).Style.selectionforeColor = visitorname.BackColor
                visitorbench.Item(2, 0).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(2, 0).Style.selectionforeColor = visitorname.BackColor

                visitorbench.Item(0, 1).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(0, 1).Style.selectionforeColor = visitorname.BackColor
                visitorbench.Item(1, 1).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(1, 1).Style.selectionforeColor = visitorname.BackColor
                visitorbench.Item(2, 1).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(2, 1).Style.selectionforeColor = visitorname.BackColor

                visitorbench.Item(0, 2).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(0, 2).Style.selectionforeColor = visitorname.BackColor
                visitorbench.Item(1, 2).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(1, 2).Style.selectionforeColor = visitorname.BackColor
                visitorbench.Item(2, 2).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(2, 2).Style.selectionforeColor = visitorname.BackColor

                visitorbench.Item(0, 3).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(0, 3).Style.selectionforeColor = visitorname.BackColor
                visitorbench.Item(1, 3).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(1, 3).Style.selectionforeColor = visitorname.BackColor
                visitorbench.Item(2, 3).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(2, 3).Style.selectionforeColor = visitorname.BackColor

                visitorbench.Item(0, 4).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(0, 4).Style.selectionforeColor = visitorname.BackColor
                visitorbench.Item(1, 4).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(1, 4).Style.selectionforeColor = visitorname.BackColor
                visitorbench.Item(2, 4).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(2, 4).Style.selectionforeColor = visitorname.BackColor

                visitorbench.Item(0, 5).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(0, 5).Style.selectionforeColor = visitorname.BackColor
                visitorbench.Item(1, 5).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(1, 5).Style.selectionforeColor = visitorname.BackColor
                visitorbench.Item(2, 5).Style.selectionBackColor = visitorname.ForeColor
                visitorbench.Item(2, 5).Style.selectionforeColor = visitorname.BackColor

                visitorstarters.Item(0, 6).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(0, 6).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(1, 6).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(1, 6).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(2, 6).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(2, 6).Style.selectionforeColor = visitorname.BackColor

                visitorstarters.Item(0, 7).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(0, 7).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(1, 7).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(1, 7).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(2, 7).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(2, 7).Style.selectionforeColor = visitorname.BackColor

                visitorstarters.Item(0, 8).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(0, 8).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(1, 8).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(1, 8).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(2, 8).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(2, 8).Style.selectionforeColor = visitorname.BackColor

                visitorstarters.Item(0, 9).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(0, 9).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(1, 9).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(1, 9).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(2, 9).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(2, 9).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(0, 10).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(0, 10).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(1, 10).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(1, 10).Style.selectionforeColor = visitorname.BackColor
                visitorstarters.Item(2, 10).Style.selectionBackColor = visitorname.ForeColor
                visitorstarters.Item(2, 10).Style.selectionforeColor = visitorname.BackColor
                ' Clears any selection left after filling, before the visitor controls are
                ' revealed and a current bench cell is chosen.
                visitorbench.ClearSelection()
                Label1.Visible = True
                Label13.Visible = True
                Label14.Visible = True
                Label15.Visible = True
                Label16.Visible = True
                ' Button5 becoming visible marks the visitor side as loaded for the gate below and
                ' the matching gate in Button1_Click.
                Button5.Visible = True
                visitorname.Visible = True
                visitorlocale.Visible = True
                visitorbench.Visible = True
                visitorstarters.Visible = True
                ' Fields 15 to 18 fill road_ho, road_ro, road_hd and road_rd in that order.
                road_ho.Text = vraw(15)
                road_ro.Text = vraw(16)
                road_hd.Text = vraw(17)
                road_rd.Text = vraw(18)
                road_ho.Visible = True
                road_ro.Visible = True
                road_hd.Visible = True
                vcontrol.Visible = True
                road_rd.Visible = True
                Label2.Visible = True
                ' Field 3 goes to visleg, the visitor caption beside the first-leg score box.
                visleg.Text = vraw(3)
                ' Loading the visitor also resets both first-leg scores to "0", even if only the
                ' home side had them typed in.
                vislegonescore.Text = "0"
                homlegonescore.Text = "0"
                ' Makes visitor bench row 5 the current row, the only row Button5_Click lets swap
                ' with starter row 0.
                visitorbench.CurrentCell = visitorbench.Item(0, 5)
                ' This gate is the same as at the end of Button1_Click: Button3 and secondleg open
                ' up only once both sides have loaded.
                If Button4.Visible And Button5.Visible Then
                    Button3.Enabled = True
                    secondleg.Visible = True
                    vislegonescore.Text = "0"
                    homlegonescore.Text = "0"
                Else
                End If
            Else
            End If
        Else
        End If

    End Sub

    ''' <summary>
    ''' Swaps the current visitor starter row with the current visitor bench row, with the same
    ''' rules as Button4_Click.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim visitorbenchrow As Integer
        Dim visitorstartersrow As Integer
        visitorstartersrow = visitorstarters.CurrentRow.Index
        visitorbenchrow = visitorbench.CurrentRow.Index
        Dim whitespacestatus As String = ""
        Dim inabench As String = ""
        Dim posofstarter As String = ""
        Dim ratofstarter As String = ""
        Dim inastarter As String = ""
        Dim posofbench As String = ""
        Dim ratofbench As String = ""

        ' A bench value that starts with a space, is empty, or carries the "-" strike mark ends
        ' the swap before anything is read or written.
        whitespacestatus = visitorbench.Item(1, visitorbenchrow).Value
        Dim checkwhitespace = Strings.Left(whitespacestatus, 1)
        If checkwhitespace = " " Or checkwhitespace = "" Or checkwhitespace = "-" Then
            Exit Sub
        End If
        ' Starter row 0 swaps only with bench row 5, and bench row 5 only with starter row 0. For
        ' example, starter 0 with bench 2 exits, starter 7 with bench 5 exits, and starter 7 with
        ' bench 1 swaps.
        If visitorstartersrow = 0 And visitorbenchrow <> 5 Then
            Exit Sub
        End If
        If visitorstartersrow <> 0 And visitorbenchrow = 5 Then
            Exit Sub
        End If
        ' The six values are captured before any write, and each column is exchanged with the same
        ' column of the other grid; cell styles stay where they are.
        inastarter = visitorstarters.Item(0, visitorstartersrow).Value
        posofstarter = visitorstarters.Item(1, visitorstartersrow).Value
        ratofstarter = visitorstarters.Item(2, visitorstartersrow).Value
        inabench = visitorbench.Item(1, visitorbenchrow).Value
        ratofbench = visitorbench.Item(2, visitorbenchrow).Value
        posofbench = visitorbench.Item(0, visitorbenchrow).Value
        visitorstarters.Item(1, visitorstartersrow).Value = inabench
        visitorstarters.Item(2, visitorstartersrow).Value = ratofbench
        visitorstarters.Item(0, visitorstartersrow).Value = posofbench

        visitorbench.Item(0, visitorbenchrow).Value = inastarter
        visitorbench.Item(1, visitorbenchrow).Value = posofstarter
        visitorbench.Item(2, visitorbenchrow).Value = ratofstarter
    End Sub

    ''' <summary>
    ''' Toggles the "-" strike mark on column 1 of the visitor bench grid's current row, as
    ''' homebench_CellDoubleClick does for the home side.
    ''' </summary>
    Private Sub visitorbench_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles visitorbench.CellDoubleClick
        Dim visitorbenchrow As Integer
        Dim whitespacestatus As String = ""
        visitorbenchrow = visitorbench.CurrentRow.Index
        Dim positionval As String = visitorbench.Item(1, visitorbenchrow).Value
        whitespacestatus = visitorbench.Item(1, visitorbenchrow).Value

        ' For example, "Jones" becomes "-Jones" in strikeout, and a second double-click gives
        ' "Jones" in bold. A value starting with a space, or an empty one, is left unchanged.
        Dim checkwhitespace = Strings.Left(whitespacestatus, 1)
        If checkwhitespace = " " Or checkwhitespace = "" Or checkwhitespace = "-" Then
            If checkwhitespace = "-" Then

                whitespacestatus = whitespacestatus.Remove(0, 1)
                visitorbench.Item(1, visitorbenchrow).Value = whitespacestatus
                visitorbench.Item(1, visitorbenchrow).Style.font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)

            End If
        Else
            visitorbench.Item(1, visitorbenchrow).Value = "-" + positionval
            visitorbench.Item(1, visitorbenchrow).Style.font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Strikeout)


        End If
    End Sub

    ''' <summary>
    ''' The End statement stops the whole program at once, including any forms hidden by the other
    ''' buttons, rather than just closing this one.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        End
    End Sub

    ''' <summary>
    ''' Starts the match. It records first-leg scores when secondleg is checked, copies the visitor
    ''' starting eleven and team name into shared variables, then shows a new Form2 and hides this
    ''' form. Because the form is hidden rather than closed, its grids and fields keep their values.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' A fresh Form2 is created on every click.
        Dim A As New Form2()
        ' The first-leg totals are taken as the text typed in the two score boxes. When secondleg
        ' is unchecked they are not assigned here and keep whatever they held before. The KeyPress
        ' filters allow only digits and backspace, but a box the user has emptied still passes ""
        ' along.
        If secondleg.Checked = True Then
            vislegonetotal = vislegonescore.Text
            homlegonetotal = homlegonescore.Text
        End If
        ' Only the visitor grid is read here. Row 0 supplies name and rating, rows 1 to 9 supply
        ' position, name and rating, and row 10 again supplies only name and rating. Reading
        ' happens at click time, so the copied lineup reflects any swaps already made.
        vplayername1 = visitorstarters.Item(1, 0).Value
        vplayerrating1 = visitorstarters.Item(2, 0).Value
        vplayerposition2 = visitorstarters.Item(0, 1).Value
        vplayername2 = visitorstarters.Item(1, 1).Value
        vplayerrating2 = visitorstarters.Item(2, 1).Value
        vplayerposition3 = visitorstarters.Item(0, 2).Value
        vplayername3 = visitorstarters.Item(1, 2).Value
        vplayerrating3 = visitorstarters.Item(2, 2).Value
        vplayerposition4 = visitorstarters.Item(0, 3).Value
        vplayername4 = visitorstarters.Item(1, 3).Value
        vplayerrating4 = visitorstarters.Item(2, 3).Value
        vplayerposition5 = visitorstarters.Item(0, 4).Value
        vplayername5 = visitorstarters.Item(1, 4).Value
        vplayerrating5 = visitorstarters.Item(2, 4).Value
        vplayerposition6 = visitorstarters.Item(0, 5).Value
        vplayername6 = visitorstarters.Item(1, 5).Value
        vplayerrating6 = visitorstarters.Item(2, 5).Value
        vplayerposition7 = visitorstarters.Item(0, 6).Value
        vplayername7 = visitorstarters.Item(1, 6).Value
        vplayerrating7 = visitorstarters.Item(2, 6).Value
        vplayerposition8 = visitorstarters.Item(0, 7).Value
        vplayername8 = visitorstarters.Item(1, 7).Value
        vplayerrating8 = visitorstarters.Item(2, 7).Value
        vplayerposition9 = visitorstarters.Item(0, 8).Value
        vplayername9 = visitorstarters.Item(1, 8).Value
        vplayerrating9 = visitorstarters.Item(2, 8).Value
        vplayerposition10 = visitorstarters.Item(0, 9).Value
        vplayername10 = visitorstarters.Item(1, 9).Value
        vplayerrating10 = visitorstarters.Item(2, 9).Value
        vplayername11 = visitorstarters.Item(1, 10).Value
        vplayerrating11 = visitorstarters.Item(2, 10).Value

        ' The banner text is copied as shown, so it already follows the field-2 rule: field 0
        ' alone, or fields 0 and 1 joined.
        vteamname = visitorname.Text


        ' Form2 is shown before this form hides, so at least one window stays on screen
        ' throughout.
        A.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Opens a new Choosecreator and hides this form, leaving any loaded lineups in place.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim D As New Choosecreator()
        D.Show()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Opens a team file for editing. The dialog and read steps match the home load, but the record
    ''' goes into craw and edittype is set to "EDIT". A new Createfromcard is then shown and this
    ''' form hides. No field positions are read here, so no minimum field count applies at this
    ''' point.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click


        Dim line As String = ""

        ' This handler shares OpenFileDialog2 with Button1_Click, which is why its title, name,
        ' folder and filter are all set again before showing.
        OpenFileDialog2.Title = "Please Select a Team"
        OpenFileDialog2.FileName = ""
        OpenFileDialog2.InitialDirectory = "C:\GoalProSoccer\"
        OpenFileDialog2.Filter = "Goal Pro Team Files (.gps) | *.gps"
        OpenFileDialog2.ShowDialog()
        Dim filepath = OpenFileDialog2.FileName
        If System.IO.File.Exists(filepath) Then
            Dim file_ext As String = System.IO.Path.GetExtension(filepath)
            If file_ext = ".gps" Then

                Dim reader As New System.IO.StreamReader(filepath)
                If System.IO.File.Exists(filepath) Then
                    While reader.Peek <> -1
                        line = line & reader.ReadLine()
                    End While
                    ' Label4 also holds the home record, so opening a file for editing overwrites
                    ' the raw home text shown there.
                    Label4.Text = line
                    reader.Close()
                Else
                    MsgBox("File Does Not Exist")
                End If

                Dim counter As Integer
                Dim data = line
                ' craw holds one element per comma-separated field of the joined record.
                craw = line.Split(New Char() {","c})
                For counter = 0 To UBound(craw)
                Next
                ' edittype and craw are both assigned before Createfromcard is constructed and
                ' shown.
                edittype = "EDIT"
                Dim creatorForm As New Createfromcard()
                creatorForm.Show()
                Me.Hide()
            Else

            End If
        Else

        End If
    End Sub

    Private Sub homestarters_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles homestarters.CellContentClick

    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Index 0 bolds Label3, Label6, home_ho and home_hd and sets Label7, Label8, home_ro and
        ' home_rd to regular. Any other index reverses the two groups. Each change builds eight
        ' new Font objects of the same family and size.
        If ComboBox3.SelectedIndex = 0 Then
            Label3.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            Label6.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            home_ho.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            home_hd.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            Label8.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)
            Label7.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)
            home_ro.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)
            home_rd.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)

        Else
            Label3.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)
            Label6.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)
            home_ho.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)
            home_hd.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Regular)
            Label8.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            Label7.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            home_ro.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)
            home_rd.Font = New Font(New FontFamily("Microsoft sans serif"), 8.25, FontStyle.Bold)

        End If
    End Sub

    ''' <summary>
    ''' Checking secondleg shows the first-leg captions and score boxes, refreshes the captions from
    ''' field 3 of each record, zeroes both scores, moves ComboBox2 to its fifth entry (index 4) and
    ''' locks it. Unchecking hides and zeroes the same controls and unlocks ComboBox2 but leaves it
    ''' on index 4. hraw and vraw are read without checks; the load handlers make secondleg visible
    ''' only after both have run, at which point both arrays are filled.
    ''' </summary>
    Private Sub secondleg_CheckedChanged(sender As Object, e As EventArgs) Handles secondleg.CheckedChanged
        If secondleg.Checked = True Then
            firstlegscore.Visible = True
            visleg.Text = vraw(3)
            homleg.Text = hraw(3)
            visleg.Visible = True
            homleg.Visible = True
            vislegonescore.Visible = True
            homlegonescore.Visible = True
            vislegonescore.Text = "0"
            homlegonescore.Text = "0"
            ' ComboBox2 must hold at least five entries, or this assignment throws
            ' ArgumentOutOfRangeException.
            ComboBox2.SelectedIndex = 4
            ComboBox2.Enabled = False
        Else
            firstlegscore.Visible = False
            visleg.Visible = False
            homleg.Visible = False
            vislegonescore.Visible = False
            homlegonescore.Visible = False
            vislegonescore.Text = "0"
            homlegonescore.Text = "0"
            ComboBox2.Enabled = True
        End If

    End Sub

    Private Sub vislegonescore_KeyPress(sender As Object, e As KeyPressEventArgs) Handles vislegonescore.KeyPress
        ' Code 8 (backspace) always passes. Other keys pass only if their code lies from 48 to 57,
        ' the characters '0' to '9'. For example, "a" (97) or "-" (45) is swallowed by clearing
        ' KeyChar and setting Handled. Only keystrokes are filtered; text assigned by code, such
        ' as the "0" resets, does not pass through here.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub homlegonescore_KeyPress(sender As Object, e As KeyPressEventArgs) Handles homlegonescore.KeyPress
        ' Applies the same digit-and-backspace rule to the home first-leg score box. For example,
        ' "3" (51) passes while "." (46) is dropped.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' Form6 is used through its default instance rather than with New, so repeated clicks show
        ' the same Form6 object instead of creating new ones.
        Form6.Show()
        Me.Hide()
    End Sub
End Class
