Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the match report to a text file the user picks. Sections in order: fixture header,
    ''' result line, scoring/card summary, team stats, player lines for the visitor then the home
    ''' side, and the match summary. Before reading, it writes a space into empty card cells of the
    ''' four player grids.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click

        ' A new dialog object is built on every click, so the suggested name is rebuilt each time
        ' from the current labels and scores instead of keeping a name typed during an earlier
        ' save. Nothing is read from the grids and nothing is written to disk until the user
        ' confirms a name in this dialog.
        Dim D1 As New SaveFileDialog
        ' The suggested file name is vraw(3) and its score, then hraw(3) and its score, visitor
        ' first. These are the same labels used as the team stats column headers. Example: labels
        ' "A" and "B" with scores 2 and 1 give "A 2 B 1".
        D1.FileName = vraw(3) & " " & vscore & " " & hraw(3) & " " & hscore
        ' The filter has a single entry, so the dialog lists only files ending in .txt. The
        ' suggested name built above carries no extension of its own. Whatever path the dialog
        ' returns in FileName is the exact path the writer opens below.
        D1.Filter = "Text Files (*.txt)|*.txt"
        D1.Title = "Save"
        ' Cancelling returns before any file is opened, so an existing file with the chosen name
        ' is left untouched.
        If D1.ShowDialog() <> DialogResult.OK Then
            ' Leaving here also skips the whole Try block. So a cancelled save pads no grid cell,
            ' writes no file and can never show the error message box.
            Exit Sub
        End If

        ' Everything from opening the file to the last report line runs inside this Try. Any step
        ' may throw, for example a grid cell that is Nothing or a name too short for Substring.
        ' When that happens, control jumps to the Catch at the end. The Using block still disposes
        ' the writer on the way out, so the lines written before the failure are flushed and the
        ' chosen file is left holding a partial report.
        Try
            ' Opening by path creates the file, or empties an existing one, and writes UTF-8 text.
            ' The user already confirmed the name in the dialog.
            Using SW As New StreamWriter(D1.FileName)

            ' SelectedIndex 0 gives the home-site form "visitor @ home", followed by hraw(5) in
            ' parentheses. Every other index, including -1 when nothing is selected, gives
            ' "visitor vs home   (Neutral site)", and hraw(5) is not printed.
            If Intro.ComboBox3.SelectedIndex = 0 Then
                ' A flag of "1" in vraw(2) or hraw(2) adds name part 1 after part 0 for that side.
                ' Any pair the three tests do not match, including flags other than "0" and "1",
                ' falls to the last Else and prints part 0 only. Example: vraw(0..2) = "North",
                ' "Hawks", "1" and hraw(0..2) = "South", "Owls", "0" give "North Hawks @ South
                ' (" & hraw(5) & ")".
                If vraw(2) = "1" And hraw(2) = "1" Then
                    ' Both flags are "1", so both sides print parts 0 and 1. Example: "North",
                    ' "Hawks", "1" against "South", "Owls", "1" gives "North Hawks @ South Owls
                    ' (" & hraw(5) & ")". Three spaces always separate the fixture text from the
                    ' opening parenthesis.
                    SW.WriteLine(vraw(0) & " " & vraw(1) & " @ " & hraw(0) & " " & hraw(1) & "   (" & hraw(5) & ")")
                Else

                    If vraw(2) = "0" And hraw(2) = "1" Then
                        ' Visitor flag "0" and home flag "1": only the home side gets its part 1.
                        ' Example: "North" against "South", "Owls" gives "North @ South Owls   ("
                        ' & hraw(5) & ")".
                        SW.WriteLine(vraw(0) & " @ " & hraw(0) & " " & hraw(1) & "   (" & hraw(5) & ")")
                    Else

                        ' Visitor flag "1" and home flag "0". The three tests are checked in
                        ' order, but each matches a different pair of flags, so at most one of
                        ' them can be true. Reordering the tests would not change which line is
                        ' written.
                        If vraw(2) = "1" And hraw(2) = "0" Then
                            SW.WriteLine(vraw(0) & " " & vraw(1) & " @ " & hraw(0) & "   (" & hraw(5) & ")")
                        Else

                            ' Reached when both flags are "0", and also for any other pair.
                            ' Example: vraw(2) = "2" with hraw(2) = "1" matches none of the three
                            ' tests, so even the home side drops its part 1 and the line is "North
                            ' @ South   (" & hraw(5) & ")". A flag stored as " 1" with a leading
                            ' space is also unmatched, because the comparison is on the exact
                            ' text.
                            SW.WriteLine(vraw(0) & " @ " & hraw(0) & "   (" & hraw(5) & ")")
                        End If

                    End If
                End If

            Else

                ' The same four flag cases as the home-site branch, joined with "vs" and tagged as
                ' a neutral site.
                If vraw(2) = "1" And hraw(2) = "1" Then
                    ' Neutral form with both flags "1". Example: "North Hawks vs South Owls
                    ' (Neutral site)". hraw(5) is not read anywhere on this path, so its value
                    ' never reaches the file when the site is neutral.
                    SW.WriteLine(vraw(0) & " " & vraw(1) & " vs " & hraw(0) & " " & hraw(1) & "   (Neutral site)")
                Else

                    If vraw(2) = "0" And hraw(2) = "1" Then
                        ' Visitor "0" and home "1": the example names give "North vs South Owls
                        ' (Neutral site)".
                        SW.WriteLine(vraw(0) & " vs " & hraw(0) & " " & hraw(1) & "   (Neutral site)")
                    Else

                        If vraw(2) = "1" And hraw(2) = "0" Then
                            ' Visitor "1" and home "0": the example names give "North Hawks vs
                            ' South   (Neutral site)".
                            SW.WriteLine(vraw(0) & " " & vraw(1) & " vs " & hraw(0) & "   (Neutral site)")
                        Else

                            ' Both flags "0", or any unmatched pair, as in the home-site branch:
                            ' "North vs South   (Neutral site)". For any pair of flags, the
                            ' neutral line and the home-site line differ only in the joining word
                            ' and in the text inside the parentheses.
                            SW.WriteLine(vraw(0) & " vs " & hraw(0) & "   (Neutral site)")
                        End If

                    End If
                End If

            End If

            ' Separator under the fixture header. The same dashed line follows each section title
            ' below.
            SW.WriteLine("---------------------------------------------------------------")
            ' Spacer lines in this report are a single space, not empty lines.
            SW.WriteLine(" ")
            ' The result line is always visitor first: name part 0 and score, then home name part
            ' 0 and score, then the clock text and PKresultforbox as they stand. Example: "North
            ' 2, South 1 - " & time.Text & " " & PKresultforbox.
            SW.WriteLine(vraw(0) & " " & vscore & ", " & hraw(0) & " " & hscore & " - " & time.Text & " " & PKresultforbox)
            SW.WriteLine(" ")
            ' Section titles are indented four spaces, and each is followed by the long dashed
            ' rule. This is the first of the four section titles. TEAM STATS, INDIVIDUAL STATS and
            ' MATCH SUMMARY follow, in that order, and nothing else is written between them except
            ' spacers, tables and player lines.
            SW.WriteLine("    SCORING/CARD SUMMARY")
            SW.WriteLine("---------------------------------------------------------------")
            ' Write, not WriteLine, keeps the summary text's own line breaks. The next line ends a
            ' last line that has no trailing break. If the text already ends with a break, an
            ' extra spacer line appears.
            SW.Write(scoringsummary.Text)
            SW.WriteLine(" ")
            ' This second spacer separates the scoring text from the TEAM STATS title. Example:
            ' scoring text "Goal 12'" with no trailing break is closed by the line above as "Goal
            ' 12' ", and this line adds one spacer. If the scoring text is empty, both lines
            ' become spacers directly under the dashed rule.
            SW.WriteLine(" ")

            ' Team stats: one row per statistic, visitor value first, then home value.
            SW.WriteLine("    TEAM STATS")
            SW.WriteLine("---------------------------------------------------------------")
            ' Spacer between the dashed rule and the column header row of the team stats table.
            SW.WriteLine(" ")
            ' Every row label below is 13 characters wide, the same as these 13 spaces. The tab
            ' after each label therefore puts the two value columns on the same tab stops as the
            ' vraw(3) and hraw(3) headers. Each value is wrapped in single spaces.
            SW.WriteLine("             " & vbTab & vraw(3) & vbTab & hraw(3))
            ' Goals reuse vscore and hscore, the same values that go into the suggested file name
            ' and the result line, so all three places show the same score. Example: scores 2 and
            ' 1 give " GOALS SCORED" & tab & " 2 " & tab & " 1 ", with each value padded by one
            ' space on both sides.
            SW.WriteLine(" GOALS SCORED" & vbTab & " " & vscore & " " & vbTab & " " & hscore & " ")
            ' Each row below follows the same pattern: a label padded on the left to 13
            ' characters, then the visitor field, then the home field. Each field is a value
            ' between single spaces. Values are joined with & as they stand, so no number
            ' formatting or rounding is applied.
            SW.WriteLine("  SHOTS TAKEN" & vbTab & " " & vshots & " " & vbTab & " " & hshots & " ")
            ' Example: vsog 4 and hsog 3 give " SHOTS ON NET" & tab & " 4 " & tab & " 3 ".
            SW.WriteLine(" SHOTS ON NET" & vbTab & " " & vsog & " " & vbTab & " " & hsog & " ")
            SW.WriteLine("   SAVES MADE" & vbTab & " " & vsaves & " " & vbTab & " " & hsaves & " ")
            ' CORNERS TAKEN is the only label with no leading space, because its text alone
            ' already fills the 13-character width.
            SW.WriteLine("CORNERS TAKEN" & vbTab & " " & vcorners & " " & vbTab & " " & hcorners & " ")
            SW.WriteLine("   TEAM FOULS" & vbTab & " " & vfouls & " " & vbTab & " " & hfouls & " ")
            ' Yellows and reds are read from their own fields. They are not counted from the card
            ' cells in the player grids, so the two parts of the report show whatever each source
            ' holds at the moment of saving.
            SW.WriteLine(" TEAM YELLOWS" & vbTab & " " & vyellows & " " & vbTab & " " & hyellows & " ")
            ' Last team stats row. Its label needs four leading spaces to reach 13 characters,
            ' because "TEAM REDS" is nine.
            SW.WriteLine("    TEAM REDS" & vbTab & " " & vreds & " " & vbTab & " " & hreds & " ")

            ' Spacer closing the team stats table before the INDIVIDUAL STATS title.
            SW.WriteLine(" ")
            ' Individual stats list each side's goalkeeper, ten starters and the bench, one player
            ' per line.
            SW.WriteLine("    INDIVIDUAL STATS")
            SW.WriteLine("---------------------------------------------------------------")
            ' Spacer between the section rule and the visitor team heading.
            SW.WriteLine(" ")
            ' The team heading always joins name parts 0 and 1, whatever the flag in vraw(2) says.
            SW.WriteLine(vraw(0) & " " & vraw(1))
            ' The team heading gets a shorter dashed rule than the section titles. The same short
            ' rule is used under the home heading, so the two team blocks have the same shape.
            SW.WriteLine("-----------------------------")
            ' Header for the visitor starters. Its two tab-separated words line up over the goals
            ' and cards fields of the player lines; the name follows in the third field.
            SW.WriteLine("GOALS" & vbTab & "CARDS")

            ' Row 0 of the starters grid is the goalkeeper. Only the name from column 1 is
            ' printed, and " (GK)" is appended. Two blank five-space fields put the name under the
            ' name column. A leading "-" marker is dropped first. This also needs a non-empty name
            ' cell.
            If Visitorstarters.Item(1, 0).Value.substring(0, 1) = "-" Then
                ' Only the first character is tested and removed. Example: "-Keeper" prints as
                ' five spaces, tab, five spaces, tab, "Keeper (GK)". A name such as "--Keeper"
                ' keeps its second "-" and prints as "-Keeper (GK)".
                SW.WriteLine("     " & vbTab & "     " & vbTab & Visitorstarters.Item(1, 0).Value.Remove(0, 1).ToString & " (GK)")
            Else
                ' Without the marker, the name is written whole after the two blank fields. Each
                ' blank field is five spaces, the same width as a goals or cards field holding one
                ' character on the player lines. This keeps the goalkeeper name in line with the
                ' other names.
                SW.WriteLine("     " & vbTab & "     " & vbTab & Visitorstarters.Item(1, 0).Value.ToString & " (GK)")
            End If

            ' Substring(0, 1) throws on an empty string, and that would end the report at this
            ' point. So every card cell in column 3 that is read below is first set to a single
            ' space. In Visual Basic a Nothing cell compares equal to "", so it is replaced too.
            ' The space is written back into the grid, so these cells still hold " " on screen
            ' after saving.
            If Visitorstarters.Item(3, 1).Value = "" Then
                ' After this step, a card cell that was empty prints as "  " & " " & "  ", which
                ' is five spaces, as wide as a field holding one character. A padded cell does not
                ' start with "-", so such rows always take the no-marker card branches below.
                Visitorstarters.Item(3, 1).Value = " "
            End If

            If Visitorstarters.Item(3, 2).Value = "" Then
                Visitorstarters.Item(3, 2).Value = " "
            End If

            If Visitorstarters.Item(3, 3).Value = "" Then
                Visitorstarters.Item(3, 3).Value = " "
            End If

            If Visitorstarters.Item(3, 4).Value = "" Then
                Visitorstarters.Item(3, 4).Value = " "
            End If

            If Visitorstarters.Item(3, 5).Value = "" Then
                Visitorstarters.Item(3, 5).Value = " "
            End If

            If Visitorstarters.Item(3, 6).Value = "" Then
                Visitorstarters.Item(3, 6).Value = " "
            End If

            If Visitorstarters.Item(3, 7).Value = "" Then
                Visitorstarters.Item(3, 7).Value = " "
            End If

            If Visitorstarters.Item(3, 8).Value = "" Then
                Visitorstarters.Item(3, 8).Value = " "
            End If

            If Visitorstarters.Item(3, 9).Value = "" Then
                Visitorstarters.Item(3, 9).Value = " "
            End If

            If Visitorstarters.Item(3, 10).Value = "" Then
                ' Row 10 is the last outfield starter read below. Rows after 10 in this grid are
                ' neither padded nor printed.
                Visitorstarters.Item(3, 10).Value = " "
            End If

            ' Same padding for the home starters, rows 1 to 10. Row 0 is the goalkeeper, whose
            ' card cell is never read.
            If homestarters.Item(3, 1).Value = "" Then
                ' The home grid is padded before any home line is written, in the same pass as the
                ' visitor grids. So all four grids are changed even if the report later stops
                ' partway through the visitor lines.
                homestarters.Item(3, 1).Value = " "
            End If

            If homestarters.Item(3, 2).Value = "" Then
                homestarters.Item(3, 2).Value = " "
            End If

            If homestarters.Item(3, 3).Value = "" Then
                homestarters.Item(3, 3).Value = " "
            End If

            If homestarters.Item(3, 4).Value = "" Then
                homestarters.Item(3, 4).Value = " "
            End If

            If homestarters.Item(3, 5).Value = "" Then
                homestarters.Item(3, 5).Value = " "
            End If

            If homestarters.Item(3, 6).Value = "" Then
                homestarters.Item(3, 6).Value = " "
            End If

            If homestarters.Item(3, 7).Value = "" Then
                homestarters.Item(3, 7).Value = " "
            End If

            If homestarters.Item(3, 8).Value = "" Then
                homestarters.Item(3, 8).Value = " "
            End If

            If homestarters.Item(3, 9).Value = "" Then
                homestarters.Item(3, 9).Value = " "
            End If

            If homestarters.Item(3, 10).Value = "" Then
                homestarters.Item(3, 10).Value = " "
            End If

            ' Bench rows 0 to 4 are padded. Row 5 is the bench goalkeeper, printed from column 1
            ' only, so its card cell is not needed. Row 0 coming last here has no effect, because
            ' all padding finishes before any row is read.
            If Visitorbench.Item(3, 1).Value = "" Then
                Visitorbench.Item(3, 1).Value = " "
            End If

            If Visitorbench.Item(3, 2).Value = "" Then
                Visitorbench.Item(3, 2).Value = " "
            End If

            If Visitorbench.Item(3, 3).Value = "" Then
                Visitorbench.Item(3, 3).Value = " "
            End If

            If Visitorbench.Item(3, 4).Value = "" Then
                Visitorbench.Item(3, 4).Value = " "
            End If

            If Visitorbench.Item(3, 0).Value = "" Then
                Visitorbench.Item(3, 0).Value = " "
            End If

            If homebench.Item(3, 1).Value = "" Then
                homebench.Item(3, 1).Value = " "
            End If

            If homebench.Item(3, 2).Value = "" Then
                homebench.Item(3, 2).Value = " "
            End If

            If homebench.Item(3, 3).Value = "" Then
                homebench.Item(3, 3).Value = " "
            End If

            If homebench.Item(3, 4).Value = "" Then
                homebench.Item(3, 4).Value = " "
            End If

            If homebench.Item(3, 0).Value = "" Then
                ' This is the last of thirty padding checks: ten for each starters grid and five
                ' for each bench. Only after all of them does the report read any player row.
                homebench.Item(3, 0).Value = " "
            End If

            ' Each outfield row becomes one line: goals from column 4, cards from column 3, name
            ' from column 1. A leading "-" in the cards or name cell is a marker, and Remove(0, 1)
            ' drops it before writing. The four branches cover the marker being present or absent
            ' in each of the two cells. Goals are written as stored. Example: column 4 "1", column
            ' 3 "-Y" and column 1 "Player" give "  1  " & tab & "  Y  " & tab & "Player". The name
            ' cell is not padded above, so it needs at least one character for the Substring test.
            If Visitorstarters.Item(3, 1).Value.substring(0, 1) = "-" Then
                ' The name cell is tested after the card cell, and both tests look at the first
                ' character alone. A one-character name "-" passes the test, and Remove then
                ' leaves an empty name at the end of the line.
                If Visitorstarters.Item(1, 1).Value.substring(0, 1) = "-" Then
                    ' Both markers present. Example: column 4 "0", column 3 "-R" and column 1
                    ' "-Player" give "  0  " & tab & "  R  " & tab & "Player".
                    SW.WriteLine("  " & Visitorstarters.Item(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 1).Value.Remove(0, 1).ToString)
                Else
                    ' Card marker only: the card text loses its first character, while the name is
                    ' printed whole. Example: "-Y" with "Player" gives "  Y  " & tab & "Player"
                    ' after the goals field.
                    SW.WriteLine("  " & Visitorstarters.Item(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 1).Value.ToString)
                End If
            Else
                If Visitorstarters.Item(1, 1).Value.substring(0, 1) = "-" Then
                    ' Name marker only: the card cell is written as stored. After padding this may
                    ' be a single space, which gives a five-space card field before the name.
                    SW.WriteLine("  " & Visitorstarters.Item(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 1).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 1).Value.Remove(0, 1).ToString)
                Else
                    ' Neither marker. Column 4 is never padded. An empty goals text still prints
                    ' as four spaces, but a goals cell holding Nothing has no ToString to call, so
                    ' the report ends at that row through the Catch.
                    SW.WriteLine("  " & Visitorstarters.Item(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 1).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 1).Value.ToString)
                End If
            End If

            ' Rows 2 to 10 repeat the row 1 block with only the row index changed. Any change to
            ' the player line layout has to be made in all four branches of every row, here and in
            ' the bench and home blocks. Otherwise players with and without markers will be
            ' printed in different layouts.
            If Visitorstarters.Item(3, 2).Value.substring(0, 1) = "-" Then
                If Visitorstarters.Item(1, 2).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 2).Value.ToString)
                End If
            Else
                If Visitorstarters.Item(1, 2).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 2).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 2).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 2).Value.ToString)
                End If
            End If

            If Visitorstarters.Item(3, 3).Value.substring(0, 1) = "-" Then
                If Visitorstarters.Item(1, 3).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 3).Value.ToString)
                End If
            Else
                If Visitorstarters.Item(1, 3).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 3).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 3).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 3).Value.ToString)
                End If
            End If

            If Visitorstarters.Item(3, 4).Value.substring(0, 1) = "-" Then
                If Visitorstarters.Item(1, 4).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 4).Value.ToString)
                End If
            Else
                If Visitorstarters.Item(1, 4).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 4).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 4).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 4).Value.ToString)
                End If
            End If

            ' Players are written in grid row index order, so the report is not sorted by goals or
            ' cards.
            If Visitorstarters.Item(3, 5).Value.substring(0, 1) = "-" Then
                If Visitorstarters.Item(1, 5).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 5).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 5).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 5).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 5).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 5).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 5).Value.ToString)
                End If
            Else
                If Visitorstarters.Item(1, 5).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 5).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 5).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 5).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 5).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 5).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 5).Value.ToString)
                End If
            End If

            If Visitorstarters.Item(3, 6).Value.substring(0, 1) = "-" Then
                If Visitorstarters.Item(1, 6).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 6).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 6).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 6).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 6).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 6).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 6).Value.ToString)
                End If
            Else
                If Visitorstarters.Item(1, 6).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 6).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 6).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 6).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 6).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 6).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 6).Value.ToString)
                End If
            End If

            If Visitorstarters.Item(3, 7).Value.substring(0, 1) = "-" Then
                If Visitorstarters.Item(1, 7).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 7).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 7).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 7).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 7).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 7).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 7).Value.ToString)
                End If
            Else
                If Visitorstarters.Item(1, 7).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 7).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 7).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 7).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 7).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 7).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 7).Value.ToString)
                End If
            End If

            If Visitorstarters.Item(3, 8).Value.substring(0, 1) = "-" Then
                If Visitorstarters.Item(1, 8).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 8).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 8).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 8).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 8).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 8).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 8).Value.ToString)
                End If
            Else
                If Visitorstarters.Item(1, 8).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 8).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 8).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 8).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 8).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 8).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 8).Value.ToString)
                End If
            End If

            If Visitorstarters.Item(3, 9).Value.substring(0, 1) = "-" Then
                If Visitorstarters.Item(1, 9).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 9).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 9).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 9).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 9).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 9).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 9).Value.ToString)
                End If
            Else
                If Visitorstarters.Item(1, 9).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 9).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 9).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 9).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 9).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 9).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 9).Value.ToString)
                End If
            End If

            ' Row 10 is the last starter. With the goalkeeper from row 0, this block prints eleven
            ' lines for the visitor side, unless a cell with an empty or Nothing value stops it
            ' earlier.
            If Visitorstarters.Item(3, 10).Value.substring(0, 1) = "-" Then
                If Visitorstarters.Item(1, 10).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 10).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 10).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 10).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 10).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 10).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorstarters.Item(1, 10).Value.ToString)
                End If
            Else
                If Visitorstarters.Item(1, 10).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & Visitorstarters.Item(4, 10).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 10).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 10).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorstarters.Item(4, 10).Value.ToString & "  " & vbTab & "  " & Visitorstarters.Item(3, 10).Value.ToString & "  " & vbTab & Visitorstarters.Item(1, 10).Value.ToString)
                End If
            End If
            ' The bench block starts straight after the starters with its own header and no spacer
            ' line.
            SW.WriteLine("GOALS" & vbTab & "CARDS")

            ' Bench rows 0 to 4 use the same line layout and "-" marker handling as the starters.
            ' Their name test reads the first character with Left, so a slot left unfilled (an
            ' empty name) is written with an empty name instead of stopping the report.
            If Visitorbench.Item(3, 0).Value.substring(0, 1) = "-" Then
                ' Left returns "" for an empty name and also for a name that is Nothing, so this
                ' test itself does not throw. The branch taken next still calls ToString on the
                ' cell, so a name cell holding Nothing fails there, and the Catch ends the report.
                If Microsoft.VisualBasic.Left(Visitorbench.Item(1, 0).Value, 1) = "-" Then
                    ' Both markers on a bench row: "-Y" and "-Player" with goals "0" give "  0  "
                    ' & tab & "  Y  " & tab & "Player", laid out exactly like a starter line.
                    SW.WriteLine("  " & Visitorbench.Item(4, 0).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 0).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench.Item(1, 0).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench.Item(4, 0).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 0).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench.Item(1, 0).Value.ToString)
                End If
            Else
                If Microsoft.VisualBasic.Left(Visitorbench.Item(1, 0).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench.Item(4, 0).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 0).Value.ToString & "  " & vbTab & Visitorbench.Item(1, 0).Value.Remove(0, 1).ToString)
                Else
                    ' No markers. An empty name string gives a line that ends right after the
                    ' second tab. Example: goals "0" and a padded card cell give "  0  " & tab & "
                    ' " & tab with nothing after it.
                    SW.WriteLine("  " & Visitorbench.Item(4, 0).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 0).Value.ToString & "  " & vbTab & Visitorbench.Item(1, 0).Value.ToString)
                End If
            End If

            If Visitorbench.Item(3, 1).Value.substring(0, 1) = "-" Then
                If Microsoft.VisualBasic.Left(Visitorbench.Item(1, 1).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench.Item(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench.Item(1, 1).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench.Item(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench.Item(1, 1).Value.ToString)
                End If
            Else
                If Microsoft.VisualBasic.Left(Visitorbench.Item(1, 1).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench.Item(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 1).Value.ToString & "  " & vbTab & Visitorbench.Item(1, 1).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench.Item(4, 1).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 1).Value.ToString & "  " & vbTab & Visitorbench.Item(1, 1).Value.ToString)
                End If
            End If

            If Visitorbench.Item(3, 2).Value.substring(0, 1) = "-" Then
                If Microsoft.VisualBasic.Left(Visitorbench.Item(1, 2).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench.Item(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench.Item(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench.Item(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench.Item(1, 2).Value.ToString)
                End If
            Else
                If Microsoft.VisualBasic.Left(Visitorbench.Item(1, 2).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench.Item(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 2).Value.ToString & "  " & vbTab & Visitorbench.Item(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench.Item(4, 2).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 2).Value.ToString & "  " & vbTab & Visitorbench.Item(1, 2).Value.ToString)
                End If
            End If

            If Visitorbench.Item(3, 3).Value.substring(0, 1) = "-" Then
                If Microsoft.VisualBasic.Left(Visitorbench.Item(1, 3).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench.Item(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench.Item(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench.Item(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench.Item(1, 3).Value.ToString)
                End If
            Else
                If Microsoft.VisualBasic.Left(Visitorbench.Item(1, 3).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench.Item(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 3).Value.ToString & "  " & vbTab & Visitorbench.Item(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench.Item(4, 3).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 3).Value.ToString & "  " & vbTab & Visitorbench.Item(1, 3).Value.ToString)
                End If
            End If

            ' Row 4 is the last outfield bench row. The visitor bench block prints five outfield
            ' lines and then the bench goalkeeper line.
            If Visitorbench.Item(3, 4).Value.substring(0, 1) = "-" Then
                If Microsoft.VisualBasic.Left(Visitorbench.Item(1, 4).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench.Item(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench.Item(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench.Item(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & Visitorbench.Item(1, 4).Value.ToString)
                End If
            Else
                If Microsoft.VisualBasic.Left(Visitorbench.Item(1, 4).Value, 1) = "-" Then
                    SW.WriteLine("  " & Visitorbench.Item(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 4).Value.ToString & "  " & vbTab & Visitorbench.Item(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & Visitorbench.Item(4, 4).Value.ToString & "  " & vbTab & "  " & Visitorbench.Item(3, 4).Value.ToString & "  " & vbTab & Visitorbench.Item(1, 4).Value.ToString)
                End If
            End If

            ' Row 5 of the bench grid is the bench goalkeeper. Like the starting goalkeeper, only
            ' the name is printed, the marker is dropped, and " (GK)" is added.
            If Microsoft.VisualBasic.Left(Visitorbench.Item(1, 5).Value, 1) = "-" Then
                ' Example: "-Keeper" gives the two five-space fields with their tabs, then "Keeper
                ' (GK)". A name of just "-" gives an empty name, so the line ends in " (GK)" right
                ' after the tabs.
                SW.WriteLine("     " & vbTab & "     " & vbTab & Visitorbench.Item(1, 5).Value.Remove(0, 1).ToString & " (GK)")
            Else
                ' Without the marker, the name is printed whole, for example "Keeper (GK)". An
                ' empty name string still produces a line ending in " (GK)". A Nothing cell
                ' reaches this line because Left gave "", and ToString then throws.
                SW.WriteLine("     " & vbTab & "     " & vbTab & Visitorbench.Item(1, 5).Value.ToString & " (GK)")
            End If

            ' Spacer between the last visitor bench line and the home team heading.
            SW.WriteLine(" ")
            ' The home block follows the same order as the visitor block: heading, goalkeeper from
            ' row 0, starters 1 to 10, bench header, bench rows 0 to 4, and the bench goalkeeper
            ' from row 5.
            SW.WriteLine(hraw(0) & " " & hraw(1))
            SW.WriteLine("-----------------------------")

            ' Starters header for the home side, written straight under the short rule, as on the
            ' visitor side.
            SW.WriteLine("GOALS" & vbTab & "CARDS")

            ' The home goalkeeper name is read with Substring, like the visitor one, so it needs
            ' at least one character. "-Keeper" prints as "Keeper (GK)".
            If homestarters.Item(1, 0).Value.substring(0, 1) = "-" Then
                SW.WriteLine("     " & vbTab & "     " & vbTab & homestarters.Item(1, 0).Value.Remove(0, 1).ToString & " (GK)")
            Else
                SW.WriteLine("     " & vbTab & "     " & vbTab & homestarters.Item(1, 0).Value.ToString & " (GK)")
            End If

            ' Same layout as the visitor starters: goals from column 4, cards from column 3, name
            ' from column 1, with any leading "-" removed from cards and name.
            If homestarters.Item(3, 1).Value.substring(0, 1) = "-" Then
                ' Every value in the home rows comes from homestarters. Nothing from the visitor
                ' grids is read here, so editing one block's layout does not affect the other.
                If homestarters.Item(1, 1).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 1).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 1).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 1).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 1).Value.ToString)
                End If
            Else
                If homestarters.Item(1, 1).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 1).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 1).Value.ToString & "  " & vbTab & homestarters.Item(1, 1).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 1).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 1).Value.ToString & "  " & vbTab & homestarters.Item(1, 1).Value.ToString)
                End If
            End If

            If homestarters.Item(3, 2).Value.substring(0, 1) = "-" Then
                If homestarters.Item(1, 2).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 2).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 2).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 2).Value.ToString)
                End If
            Else
                If homestarters.Item(1, 2).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 2).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 2).Value.ToString & "  " & vbTab & homestarters.Item(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 2).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 2).Value.ToString & "  " & vbTab & homestarters.Item(1, 2).Value.ToString)
                End If
            End If

            If homestarters.Item(3, 3).Value.substring(0, 1) = "-" Then
                If homestarters.Item(1, 3).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 3).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 3).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 3).Value.ToString)
                End If
            Else
                If homestarters.Item(1, 3).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 3).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 3).Value.ToString & "  " & vbTab & homestarters.Item(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 3).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 3).Value.ToString & "  " & vbTab & homestarters.Item(1, 3).Value.ToString)
                End If
            End If

            If homestarters.Item(3, 4).Value.substring(0, 1) = "-" Then
                If homestarters.Item(1, 4).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 4).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 4).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 4).Value.ToString)
                End If
            Else
                If homestarters.Item(1, 4).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 4).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 4).Value.ToString & "  " & vbTab & homestarters.Item(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 4).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 4).Value.ToString & "  " & vbTab & homestarters.Item(1, 4).Value.ToString)
                End If
            End If

            If homestarters.Item(3, 5).Value.substring(0, 1) = "-" Then
                If homestarters.Item(1, 5).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 5).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 5).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 5).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 5).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 5).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 5).Value.ToString)
                End If
            Else
                If homestarters.Item(1, 5).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 5).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 5).Value.ToString & "  " & vbTab & homestarters.Item(1, 5).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 5).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 5).Value.ToString & "  " & vbTab & homestarters.Item(1, 5).Value.ToString)
                End If
            End If

            If homestarters.Item(3, 6).Value.substring(0, 1) = "-" Then
                If homestarters.Item(1, 6).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 6).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 6).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 6).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 6).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 6).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 6).Value.ToString)
                End If
            Else
                If homestarters.Item(1, 6).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 6).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 6).Value.ToString & "  " & vbTab & homestarters.Item(1, 6).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 6).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 6).Value.ToString & "  " & vbTab & homestarters.Item(1, 6).Value.ToString)
                End If
            End If

            If homestarters.Item(3, 7).Value.substring(0, 1) = "-" Then
                If homestarters.Item(1, 7).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 7).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 7).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 7).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 7).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 7).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 7).Value.ToString)
                End If
            Else
                If homestarters.Item(1, 7).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 7).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 7).Value.ToString & "  " & vbTab & homestarters.Item(1, 7).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 7).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 7).Value.ToString & "  " & vbTab & homestarters.Item(1, 7).Value.ToString)
                End If
            End If

            If homestarters.Item(3, 8).Value.substring(0, 1) = "-" Then
                If homestarters.Item(1, 8).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 8).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 8).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 8).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 8).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 8).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 8).Value.ToString)
                End If
            Else
                If homestarters.Item(1, 8).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 8).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 8).Value.ToString & "  " & vbTab & homestarters.Item(1, 8).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 8).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 8).Value.ToString & "  " & vbTab & homestarters.Item(1, 8).Value.ToString)
                End If
            End If

            If homestarters.Item(3, 9).Value.substring(0, 1) = "-" Then
                If homestarters.Item(1, 9).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 9).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 9).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 9).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 9).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 9).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 9).Value.ToString)
                End If
            Else
                If homestarters.Item(1, 9).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 9).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 9).Value.ToString & "  " & vbTab & homestarters.Item(1, 9).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 9).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 9).Value.ToString & "  " & vbTab & homestarters.Item(1, 9).Value.ToString)
                End If
            End If

            If homestarters.Item(3, 10).Value.substring(0, 1) = "-" Then
                If homestarters.Item(1, 10).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 10).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 10).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 10).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homestarters.Item(4, 10).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 10).Value.Remove(0, 1).ToString & "  " & vbTab & homestarters.Item(1, 10).Value.ToString)
                End If
            Else
                If homestarters.Item(1, 10).Value.substring(0, 1) = "-" Then
                    SW.WriteLine("  " & homestarters.Item(4, 10).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 10).Value.ToString & "  " & vbTab & homestarters.Item(1, 10).Value.Remove(0, 1).ToString)
                Else
                    ' After row 10, the home starters block is complete: one goalkeeper line and
                    ' ten player lines, matching the visitor side.
                    SW.WriteLine("  " & homestarters.Item(4, 10).Value.ToString & "  " & vbTab & "  " & homestarters.Item(3, 10).Value.ToString & "  " & vbTab & homestarters.Item(1, 10).Value.ToString)
                End If
            End If

            ' Header for the home bench, again with no spacer line before it.
            SW.WriteLine("GOALS" & vbTab & "CARDS")

            ' Home bench rows 0 to 4 rely on the padding above for column 3.
            If homebench.Item(3, 0).Value.substring(0, 1) = "-" Then
                ' Home bench names are tested with Left, like the visitor bench names, so an empty
                ' name string passes the test without throwing.
                If Microsoft.VisualBasic.Left(homebench.Item(1, 0).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench.Item(4, 0).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 0).Value.Remove(0, 1).ToString & "  " & vbTab & homebench.Item(1, 0).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench.Item(4, 0).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 0).Value.Remove(0, 1).ToString & "  " & vbTab & homebench.Item(1, 0).Value.ToString)
                End If
            Else
                If Microsoft.VisualBasic.Left(homebench.Item(1, 0).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench.Item(4, 0).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 0).Value.ToString & "  " & vbTab & homebench.Item(1, 0).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench.Item(4, 0).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 0).Value.ToString & "  " & vbTab & homebench.Item(1, 0).Value.ToString)
                End If
            End If

            If homebench.Item(3, 1).Value.substring(0, 1) = "-" Then
                If Microsoft.VisualBasic.Left(homebench.Item(1, 1).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench.Item(4, 1).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & homebench.Item(1, 1).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench.Item(4, 1).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 1).Value.Remove(0, 1).ToString & "  " & vbTab & homebench.Item(1, 1).Value.ToString)
                End If
            Else
                If Microsoft.VisualBasic.Left(homebench.Item(1, 1).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench.Item(4, 1).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 1).Value.ToString & "  " & vbTab & homebench.Item(1, 1).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench.Item(4, 1).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 1).Value.ToString & "  " & vbTab & homebench.Item(1, 1).Value.ToString)
                End If
            End If

            If homebench.Item(3, 2).Value.substring(0, 1) = "-" Then
                If Microsoft.VisualBasic.Left(homebench.Item(1, 2).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench.Item(4, 2).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & homebench.Item(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench.Item(4, 2).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 2).Value.Remove(0, 1).ToString & "  " & vbTab & homebench.Item(1, 2).Value.ToString)
                End If
            Else
                If Microsoft.VisualBasic.Left(homebench.Item(1, 2).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench.Item(4, 2).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 2).Value.ToString & "  " & vbTab & homebench.Item(1, 2).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench.Item(4, 2).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 2).Value.ToString & "  " & vbTab & homebench.Item(1, 2).Value.ToString)
                End If
            End If

            If homebench.Item(3, 3).Value.substring(0, 1) = "-" Then
                If Microsoft.VisualBasic.Left(homebench.Item(1, 3).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench.Item(4, 3).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & homebench.Item(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench.Item(4, 3).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 3).Value.Remove(0, 1).ToString & "  " & vbTab & homebench.Item(1, 3).Value.ToString)
                End If
            Else
                If Microsoft.VisualBasic.Left(homebench.Item(1, 3).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench.Item(4, 3).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 3).Value.ToString & "  " & vbTab & homebench.Item(1, 3).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench.Item(4, 3).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 3).Value.ToString & "  " & vbTab & homebench.Item(1, 3).Value.ToString)
                End If
            End If

            ' Last outfield home bench row. The home bench then closes with the bench goalkeeper
            ' from row 5, mirroring the visitor bench.
            If homebench.Item(3, 4).Value.substring(0, 1) = "-" Then
                If Microsoft.VisualBasic.Left(homebench.Item(1, 4).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench.Item(4, 4).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & homebench.Item(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench.Item(4, 4).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 4).Value.Remove(0, 1).ToString & "  " & vbTab & homebench.Item(1, 4).Value.ToString)
                End If
            Else
                If Microsoft.VisualBasic.Left(homebench.Item(1, 4).Value, 1) = "-" Then
                    SW.WriteLine("  " & homebench.Item(4, 4).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 4).Value.ToString & "  " & vbTab & homebench.Item(1, 4).Value.Remove(0, 1).ToString)
                Else
                    SW.WriteLine("  " & homebench.Item(4, 4).Value.ToString & "  " & vbTab & "  " & homebench.Item(3, 4).Value.ToString & "  " & vbTab & homebench.Item(1, 4).Value.ToString)
                End If
            End If

            ' Row 5 of the home bench is the bench goalkeeper, printed like the visitor one.
            If Microsoft.VisualBasic.Left(homebench.Item(1, 5).Value, 1) = "-" Then
                ' Only the first character is tested, so "--Keeper" prints as "-Keeper (GK)". A
                ' name cell holding Nothing passes Left as "" and fails at ToString on the Else
                ' line.
                SW.WriteLine("     " & vbTab & "     " & vbTab & homebench.Item(1, 5).Value.Remove(0, 1).ToString & " (GK)")
            Else
                SW.WriteLine("     " & vbTab & "     " & vbTab & homebench.Item(1, 5).Value.ToString & " (GK)")
            End If

            ' Spacer between the last home bench line and the MATCH SUMMARY title.
            SW.WriteLine(" ")
            ' Final section title. The match summary is the only section after the player lists.
            SW.WriteLine("    MATCH SUMMARY")
            SW.WriteLine("---------------------------------------------------------------")
            ' Written raw like the scoring summary, so its own line breaks are kept. The two
            ' spacer lines that follow end it.
            SW.Write(Matchsummary.Text)
            ' Ends the summary's last line if it has no trailing break. Example: summary "Full
            ' time" becomes "Full time " followed by one spacer line. An empty summary leaves two
            ' spacer lines under the dashed rule.
            SW.WriteLine(" ")
            SW.WriteLine(" ")
            ' Closing flushes the buffered text to disk. Before this point the file on disk may
            ' hold only part of the report.
            SW.Close()
            End Using
        Catch ex As Exception
            ' The message box shows only the exception's message, with the program title and an OK
            ' button. The save is not retried and the dialog is not reopened. Any spaces already
            ' written into empty card cells stay in the grids.
            MsgBox(ex.Message, vbOKOnly, "Goal Pro Soccer!")
        End Try
    End Sub

End Class
