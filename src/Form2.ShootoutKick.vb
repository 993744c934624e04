' Sets up one shootout kick: it swaps the field picture, strips the leading "-" marks from a
' team's starter grid once all eleven rows carry one, and then uses pkround and vballinsecondhalf
' to choose which team shoots. For that team it either picks a shooter itself and then calls
' NEXTBUTTON_Click, or writes a prompt to pbp and leaves row 10 current for the user. Both grids,
' Visitorstarters and homestarters, are read in column 1 for a leading "-" or space mark and in
' column 3 for "R", "YR" or a leading "-". The score line is built from vraw(0), vpks, hraw(0) and
' hpks, and pkwalkup is set True at the end on every branch.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 1 of all eleven rows in both grids must hold at least one character, since every
    ''' check takes Substring(0, 1) of it. The mark reset runs before the shooter search, so a grid
    ''' whose rows were all marked on entry is searched after the marks of rows not flagged in
    ''' column 3 have been stripped.
    ''' </summary>
    Sub PKPREACTION()
        ' The field picture is swapped and redrawn at once, before any grid work or the delay
        ' below, so it is on screen during the pause.
        Field.Image = My.Resources.zonehpk
        Field.Refresh()
        ' The visitors are reset only when all eleven rows, 0 through 10, start with "-". If even
        ' one row lacks the mark, nothing is stripped, and the search below simply skips the
        ' marked rows. The tests are joined with And, not AndAlso, so all eleven cells are read
        ' every time.
        If Visitorstarters.Item(1, 0).Value.substring(0, 1) = "-" And
            Visitorstarters.Item(1, 1).Value.substring(0, 1) = "-" And
            Visitorstarters.Item(1, 2).Value.substring(0, 1) = "-" And
            Visitorstarters.Item(1, 3).Value.substring(0, 1) = "-" And
            Visitorstarters.Item(1, 4).Value.substring(0, 1) = "-" And
            Visitorstarters.Item(1, 5).Value.substring(0, 1) = "-" And
            Visitorstarters.Item(1, 6).Value.substring(0, 1) = "-" And
            Visitorstarters.Item(1, 7).Value.substring(0, 1) = "-" And
            Visitorstarters.Item(1, 8).Value.substring(0, 1) = "-" And
            Visitorstarters.Item(1, 9).Value.substring(0, 1) = "-" And
            Visitorstarters.Item(1, 10).Value.substring(0, 1) = "-" Then
            ' Rows 0 to 10 match the eleven checks above. Each row is handled on its own, and the
            ' grid is redrawn after each change.
            For iloop As Integer = 0 To 10 Step 1
                ' A row whose column 3 is "R" or "YR", or starts with "-", keeps its mark, so it
                ' stays out of later rounds. An empty column 3 counts as not marked.
                If Visitorstarters.Item(3, iloop).Value <> "R" And Not Visitorstarters.Item(3, iloop).Value.StartsWith("-") And Visitorstarters.Item(3, iloop).Value <> "YR" Then
                    ' Remove(0, 1) drops only the first character, so "-ABC" becomes "ABC" and the
                    ' row can be chosen again by the search below. The block is entered only when
                    ' every row starts with "-", so this always removes a "-".
                    Dim stringvar As String = Visitorstarters.Item(1, iloop).Value.remove(0, 1)
                    Visitorstarters.Item(1, iloop).Value = stringvar
                    ' Each stripped row gets a new bold 6.75-point Microsoft Sans Serif font in
                    ' its cell style. Rows that keep their mark keep whatever font they already
                    ' had.
                    Visitorstarters.Item(1, iloop).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold)
                    Visitorstarters.Refresh()
                Else

                End If
            Next
        End If

        ' The same reset runs for homestarters, tested on its own. One grid can be reset in a
        ' round where the other is not, and both resets run before it is known which team shoots.
        If homestarters.Item(1, 0).Value.substring(0, 1) = "-" And
            homestarters.Item(1, 1).Value.substring(0, 1) = "-" And
            homestarters.Item(1, 2).Value.substring(0, 1) = "-" And
            homestarters.Item(1, 3).Value.substring(0, 1) = "-" And
            homestarters.Item(1, 4).Value.substring(0, 1) = "-" And
            homestarters.Item(1, 5).Value.substring(0, 1) = "-" And
            homestarters.Item(1, 6).Value.substring(0, 1) = "-" And
            homestarters.Item(1, 7).Value.substring(0, 1) = "-" And
            homestarters.Item(1, 8).Value.substring(0, 1) = "-" And
            homestarters.Item(1, 9).Value.substring(0, 1) = "-" And
            homestarters.Item(1, 10).Value.substring(0, 1) = "-" Then
            ' These are the same eleven rows and the same column 3 exclusions as the visitor loop,
            ' applied to the home grid.
            For iloop As Integer = 0 To 10 Step 1
                ' Here a row is skipped when column 3 is "R" or "YR" or starts with "-".
                If homestarters.Item(3, iloop).Value <> "R" And Not homestarters.Item(3, iloop).Value.StartsWith("-") And homestarters.Item(3, iloop).Value <> "YR" Then
                    Dim stringvar As String = homestarters.Item(1, iloop).Value.remove(0, 1)
                    homestarters.Item(1, iloop).Value = stringvar
                    homestarters.Item(1, iloop).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold)
                    homestarters.Refresh()
                Else

                End If
            Next
        End If

        ' The shooting team depends on both the parity of pkround and vballinsecondhalf. With
        ' vballinsecondhalf False, pkround 1 goes to the visitors and pkround 2 to the home team.
        ' With it True, pkround 1 goes home and pkround 2 to the visitors. Even rounds always get
        ' the "bottom of the round" wording.
        If Not vballinsecondhalf Then
            ' Not binds looser than Mod and =, so this reads Not (pkround Mod 2 = 0) and is true
            ' for odd rounds. A negative odd pkround gives Mod -1, which also counts as odd here.
            If Not pkround Mod 2 = 0 Then
                ' balltovis runs before the control check, so it happens whether the shooter is
                ' then picked here or by the user.
                balltovis()
                ' Only index 1 of Intro.vcontrol takes the branch that picks the shooter here. Any
                ' other value falls through to the prompt in the Else.
                If Intro.vcontrol.SelectedIndex = 1 Then
                    ' The selection is cleared first, so after the search the only row that is
                    ' explicitly selected is the one chosen there.
                    Visitorstarters.ClearSelection()
                    ' For example, vraw(0) "A", vpks 3, hraw(0) "B" and hpks 2 give "A 3, B 2... A
                    ' to shoot...". The visitor score always comes first, whichever team is
                    ' shooting.
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... " & vraw(0) & " to shoot..."
                    pbp.Refresh()
                    ' pbp is redrawn before Delay is called with twice speeed, so the announcement
                    ' is visible during the pause and before the shooter is chosen.
                    Delay(speeed * 2)

                    ' This scans rows from 10 down to 1 and takes the first row whose column 1
                    ' starts with neither "-" nor a space. For example, if rows 10 and 9 start
                    ' with "-" and row 8 starts with a letter, row 8 becomes the current cell and
                    ' the selected row. Row 0 is never tested.
                    If Visitorstarters.Item(1, 10).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 10).Value.substring(0, 1) <> " " Then
                        Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                        Visitorstarters.Rows(10).Selected = True
                    Else
                        If Visitorstarters.Item(1, 9).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 9).Value.substring(0, 1) <> " " Then
                            Visitorstarters.CurrentCell = Visitorstarters(1, 9)
                            Visitorstarters.Rows(9).Selected = True
                        Else
                            If Visitorstarters.Item(1, 8).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 8).Value.substring(0, 1) <> " " Then
                                Visitorstarters.CurrentCell = Visitorstarters(1, 8)
                                Visitorstarters.Rows(8).Selected = True
                            Else
                                If Visitorstarters.Item(1, 7).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 7).Value.substring(0, 1) <> " " Then
                                    Visitorstarters.CurrentCell = Visitorstarters(1, 7)
                                    Visitorstarters.Rows(7).Selected = True
                                Else
                                    If Visitorstarters.Item(1, 6).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 6).Value.substring(0, 1) <> " " Then
                                        Visitorstarters.CurrentCell = Visitorstarters(1, 6)
                                        Visitorstarters.Rows(6).Selected = True
                                    Else
                                        If Visitorstarters.Item(1, 5).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 5).Value.substring(0, 1) <> " " Then
                                            Visitorstarters.CurrentCell = Visitorstarters(1, 5)
                                            Visitorstarters.Rows(5).Selected = True
                                        Else
                                            If Visitorstarters.Item(1, 4).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 4).Value.substring(0, 1) <> " " Then
                                                Visitorstarters.CurrentCell = Visitorstarters(1, 4)
                                                Visitorstarters.Rows(4).Selected = True
                                            Else
                                                If Visitorstarters.Item(1, 3).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 3).Value.substring(0, 1) <> " " Then
                                                    Visitorstarters.CurrentCell = Visitorstarters(1, 3)
                                                    Visitorstarters.Rows(3).Selected = True
                                                Else
                                                    If Visitorstarters.Item(1, 2).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 2).Value.substring(0, 1) <> " " Then
                                                        Visitorstarters.CurrentCell = Visitorstarters(1, 2)
                                                        Visitorstarters.Rows(2).Selected = True
                                                    Else
                                                        If Visitorstarters.Item(1, 1).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 1).Value.substring(0, 1) <> " " Then
                                                            Visitorstarters.CurrentCell = Visitorstarters(1, 1)
                                                            Visitorstarters.Rows(1).Selected = True
                                                        Else
                                                            ' Reached only when rows 10 through 1 all start with
                                                            ' "-" or a space. Row 0 is then taken without
                                                            ' looking at its first character.
                                                            Visitorstarters.CurrentCell = Visitorstarters(1, 0)
                                                            Visitorstarters.Rows(0).Selected = True
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' The chosen row is passed on only through CurrentCell and the row selection.
                    ' NEXTBUTTON_Click is called directly, with Nothing for both the sender and
                    ' the event arguments.
                    NEXTBUTTON_Click(Nothing, Nothing)
                Else
                    ' On this path no search runs, there is no Delay or pbp.Refresh, and
                    ' NEXTBUTTON_Click is not called. The pick is left to the user.
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... " & vraw(0) & " -- please select a shooter."
                    ' Row 10 is made current whatever its column 1 mark, unlike the automatic
                    ' search above.
                    Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                    Visitorstarters.Rows(10).Selected = True
                End If
            Else
                balltohom()
                ' This follows the visitor pattern, but Intro.hcontrol decides whether the home
                ' shooter is picked here.
                If Intro.hcontrol.SelectedIndex = 1 Then
                    homestarters.ClearSelection()
                    ' In this branch the home team shoots in even rounds, so the text adds "To the
                    ' bottom of the round we go." before naming the shooter. The score order stays
                    ' visitors first.
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... To the bottom of the round we go. " & hraw(0) & " to shoot..."
                    pbp.Refresh()
                    Delay(speeed * 2)

                    ' This is the same descending search over homestarters rows 10 to 1, with row
                    ' 0 as the fallback that is taken without a check.
                    If homestarters.Item(1, 10).Value.substring(0, 1) <> "-" And homestarters.Item(1, 10).Value.substring(0, 1) <> " " Then
                        homestarters.CurrentCell = homestarters(1, 10)
                        homestarters.Rows(10).Selected = True
                    Else
                        If homestarters.Item(1, 9).Value.substring(0, 1) <> "-" And homestarters.Item(1, 9).Value.substring(0, 1) <> " " Then
                            homestarters.CurrentCell = homestarters(1, 9)
                            homestarters.Rows(9).Selected = True
                        Else
                            If homestarters.Item(1, 8).Value.substring(0, 1) <> "-" And homestarters.Item(1, 8).Value.substring(0, 1) <> " " Then
                                homestarters.CurrentCell = homestarters(1, 8)
                                homestarters.Rows(8).Selected = True
                            Else
                                If homestarters.Item(1, 7).Value.substring(0, 1) <> "-" And homestarters.Item(1, 7).Value.substring(0, 1) <> " " Then
                                    homestarters.CurrentCell = homestarters(1, 7)
                                    homestarters.Rows(7).Selected = True
                                Else
                                    If homestarters.Item(1, 6).Value.substring(0, 1) <> "-" And homestarters.Item(1, 6).Value.substring(0, 1) <> " " Then
                                        homestarters.CurrentCell = homestarters(1, 6)
                                        homestarters.Rows(6).Selected = True
                                    Else
                                        If homestarters.Item(1, 5).Value.substring(0, 1) <> "-" And homestarters.Item(1, 5).Value.substring(0, 1) <> " " Then
                                            homestarters.CurrentCell = homestarters(1, 5)
                                            homestarters.Rows(5).Selected = True
                                        Else
                                            If homestarters.Item(1, 4).Value.substring(0, 1) <> "-" And homestarters.Item(1, 4).Value.substring(0, 1) <> " " Then
                                                homestarters.CurrentCell = homestarters(1, 4)
                                                homestarters.Rows(4).Selected = True
                                            Else
                                                If homestarters.Item(1, 3).Value.substring(0, 1) <> "-" And homestarters.Item(1, 3).Value.substring(0, 1) <> " " Then
                                                    homestarters.CurrentCell = homestarters(1, 3)
                                                    homestarters.Rows(3).Selected = True
                                                Else
                                                    If homestarters.Item(1, 2).Value.substring(0, 1) <> "-" And homestarters.Item(1, 2).Value.substring(0, 1) <> " " Then
                                                        homestarters.CurrentCell = homestarters(1, 2)
                                                        homestarters.Rows(2).Selected = True
                                                    Else
                                                        If homestarters.Item(1, 1).Value.substring(0, 1) <> "-" And homestarters.Item(1, 1).Value.substring(0, 1) <> " " Then
                                                            homestarters.CurrentCell = homestarters(1, 1)
                                                            homestarters.Rows(1).Selected = True
                                                        Else
                                                            homestarters.CurrentCell = homestarters(1, 0)
                                                            homestarters.Rows(0).Selected = True
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' The home pick is handed on the same way: through the current cell and the
                    ' selected row, then a direct call to NEXTBUTTON_Click with Nothing arguments.
                    NEXTBUTTON_Click(Nothing, Nothing)
                Else
                    ' This prompt keeps the bottom-of-round wording and, like the visitor prompt,
                    ' neither delays nor calls NEXTBUTTON_Click.
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... To the bottom of the round we go. " & hraw(0) & " -- please select a shooter."
                    homestarters.CurrentCell = homestarters(1, 10)
                    homestarters.Rows(10).Selected = True
                End If
            End If
        Else
            ' With vballinsecondhalf True the teams are swapped. Odd rounds go to the home team
            ' with the plain wording, and even rounds go to the visitors with the bottom-of-round
            ' wording.
            If Not pkround Mod 2 = 0 Then
                ' balltohom comes before the hcontrol check, as balltovis does on the visitor
                ' side.
                balltohom()
                If Intro.hcontrol.SelectedIndex = 1 Then
                    homestarters.ClearSelection()
                    ' This odd-round text has no bottom-of-round phrase, matching the wording the
                    ' visitors get for odd rounds when vballinsecondhalf is False.
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... " & hraw(0) & " to shoot..."
                    pbp.Refresh()
                    Delay(speeed * 2)

                    ' This is the same descending home search as above: the first of rows 10 to 1
                    ' whose column 1 starts with neither "-" nor a space, with row 0 as the
                    ' fallback.
                    If homestarters.Item(1, 10).Value.substring(0, 1) <> "-" And homestarters.Item(1, 10).Value.substring(0, 1) <> " " Then
                        homestarters.CurrentCell = homestarters(1, 10)
                        homestarters.Rows(10).Selected = True
                    Else
                        If homestarters.Item(1, 9).Value.substring(0, 1) <> "-" And homestarters.Item(1, 9).Value.substring(0, 1) <> " " Then
                            homestarters.CurrentCell = homestarters(1, 9)
                            homestarters.Rows(9).Selected = True
                        Else
                            If homestarters.Item(1, 8).Value.substring(0, 1) <> "-" And homestarters.Item(1, 8).Value.substring(0, 1) <> " " Then
                                homestarters.CurrentCell = homestarters(1, 8)
                                homestarters.Rows(8).Selected = True
                            Else
                                If homestarters.Item(1, 7).Value.substring(0, 1) <> "-" And homestarters.Item(1, 7).Value.substring(0, 1) <> " " Then
                                    homestarters.CurrentCell = homestarters(1, 7)
                                    homestarters.Rows(7).Selected = True
                                Else
                                    If homestarters.Item(1, 6).Value.substring(0, 1) <> "-" And homestarters.Item(1, 6).Value.substring(0, 1) <> " " Then
                                        homestarters.CurrentCell = homestarters(1, 6)
                                        homestarters.Rows(6).Selected = True
                                    Else
                                        If homestarters.Item(1, 5).Value.substring(0, 1) <> "-" And homestarters.Item(1, 5).Value.substring(0, 1) <> " " Then
                                            homestarters.CurrentCell = homestarters(1, 5)
                                            homestarters.Rows(5).Selected = True
                                        Else
                                            If homestarters.Item(1, 4).Value.substring(0, 1) <> "-" And homestarters.Item(1, 4).Value.substring(0, 1) <> " " Then
                                                homestarters.CurrentCell = homestarters(1, 4)
                                                homestarters.Rows(4).Selected = True
                                            Else
                                                If homestarters.Item(1, 3).Value.substring(0, 1) <> "-" And homestarters.Item(1, 3).Value.substring(0, 1) <> " " Then
                                                    homestarters.CurrentCell = homestarters(1, 3)
                                                    homestarters.Rows(3).Selected = True
                                                Else
                                                    If homestarters.Item(1, 2).Value.substring(0, 1) <> "-" And homestarters.Item(1, 2).Value.substring(0, 1) <> " " Then
                                                        homestarters.CurrentCell = homestarters(1, 2)
                                                        homestarters.Rows(2).Selected = True
                                                    Else
                                                        If homestarters.Item(1, 1).Value.substring(0, 1) <> "-" And homestarters.Item(1, 1).Value.substring(0, 1) <> " " Then
                                                            homestarters.CurrentCell = homestarters(1, 1)
                                                            homestarters.Rows(1).Selected = True
                                                        Else
                                                            homestarters.CurrentCell = homestarters(1, 0)
                                                            homestarters.Rows(0).Selected = True
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' The automatic home pick ends the same way, with NEXTBUTTON_Click called
                    ' after the current cell and selected row are set.
                    NEXTBUTTON_Click(Nothing, Nothing)
                Else
                    ' For a manual home pick in an odd round the prompt has no bottom-of-round
                    ' phrase, and row 10 is left current.
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... " & hraw(0) & " -- please select a shooter."
                    homestarters.CurrentCell = homestarters(1, 10)
                    homestarters.Rows(10).Selected = True
                End If
            Else
                ' This is the even-round visitor shot when vballinsecondhalf is True. balltovis
                ' runs before the vcontrol check.
                balltovis()
                If Intro.vcontrol.SelectedIndex = 1 Then
                    Visitorstarters.ClearSelection()
                    ' For example, vraw(0) "A", vpks 4, hraw(0) "B" and hpks 4 give "A 4, B 4...
                    ' To the bottom of the round we go. A to shoot...".
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... To the bottom of the round we go. " & vraw(0) & " to shoot..."
                    pbp.Refresh()
                    Delay(speeed * 2)

                    ' This is the same descending search over Visitorstarters rows 10 to 1,
                    ' skipping rows whose column 1 starts with "-" or a space.
                    If Visitorstarters.Item(1, 10).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 10).Value.substring(0, 1) <> " " Then
                        Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                        Visitorstarters.Rows(10).Selected = True
                    Else
                        If Visitorstarters.Item(1, 9).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 9).Value.substring(0, 1) <> " " Then
                            Visitorstarters.CurrentCell = Visitorstarters(1, 9)
                            Visitorstarters.Rows(9).Selected = True
                        Else
                            If Visitorstarters.Item(1, 8).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 8).Value.substring(0, 1) <> " " Then
                                Visitorstarters.CurrentCell = Visitorstarters(1, 8)
                                Visitorstarters.Rows(8).Selected = True
                            Else
                                If Visitorstarters.Item(1, 7).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 7).Value.substring(0, 1) <> " " Then
                                    Visitorstarters.CurrentCell = Visitorstarters(1, 7)
                                    Visitorstarters.Rows(7).Selected = True
                                Else
                                    If Visitorstarters.Item(1, 6).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 6).Value.substring(0, 1) <> " " Then
                                        Visitorstarters.CurrentCell = Visitorstarters(1, 6)
                                        Visitorstarters.Rows(6).Selected = True
                                    Else
                                        If Visitorstarters.Item(1, 5).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 5).Value.substring(0, 1) <> " " Then
                                            Visitorstarters.CurrentCell = Visitorstarters(1, 5)
                                            Visitorstarters.Rows(5).Selected = True
                                        Else
                                            If Visitorstarters.Item(1, 4).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 4).Value.substring(0, 1) <> " " Then
                                                Visitorstarters.CurrentCell = Visitorstarters(1, 4)
                                                Visitorstarters.Rows(4).Selected = True
                                            Else
                                                If Visitorstarters.Item(1, 3).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 3).Value.substring(0, 1) <> " " Then
                                                    Visitorstarters.CurrentCell = Visitorstarters(1, 3)
                                                    Visitorstarters.Rows(3).Selected = True
                                                Else
                                                    If Visitorstarters.Item(1, 2).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 2).Value.substring(0, 1) <> " " Then
                                                        Visitorstarters.CurrentCell = Visitorstarters(1, 2)
                                                        Visitorstarters.Rows(2).Selected = True
                                                    Else
                                                        If Visitorstarters.Item(1, 1).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 1).Value.substring(0, 1) <> " " Then
                                                            Visitorstarters.CurrentCell = Visitorstarters(1, 1)
                                                            Visitorstarters.Rows(1).Selected = True
                                                        Else
                                                            ' Reached when rows 10 through 1 are all marked. Row
                                                            ' 0 is taken whatever its column 1 holds.
                                                            Visitorstarters.CurrentCell = Visitorstarters(1, 0)
                                                            Visitorstarters.Rows(0).Selected = True
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' The visitor pick is handed on through the current cell and the selected row,
                    ' followed by a direct call to NEXTBUTTON_Click with Nothing arguments.
                    NEXTBUTTON_Click(Nothing, Nothing)
                Else
                    ' For a manual visitor pick in an even round, only the prompt is shown and row
                    ' 10 is made current. No search or delay takes place.
                    pbp.Text = vraw(0) & " " & vpks & ", " & hraw(0) & " " & hpks & "... To the bottom of the round we go. " & vraw(0) & " -- please select a shooter."
                    Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                    Visitorstarters.Rows(10).Selected = True
                End If
            End If
        End If

        ' This is set after every branch, so it is True whether NEXTBUTTON_Click already ran for
        ' an automatic pick or the user still has to choose. In the automatic case it is set only
        ' after that handler returns, so the handler sees the value pkwalkup had when this method
        ' was entered.
        pkwalkup = True
    End Sub

End Class
