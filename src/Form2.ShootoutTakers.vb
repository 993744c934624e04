' Decides, as a penalty shootout begins, whether both sides have the same number of eligible
' takers and, if not, makes the larger side drop one. PKSHOOTTIME counts rows 1 to 9 of the
' homestarters and Visitorstarters grids whose status column is neither "R" nor "YR" and whose
' name does not start with "-". When the counts differ, the larger side's vpksubs or hpksubs flag
' is set and a row is selected in its grid. If that side's Intro selector is at index 1, the first
' usable row is picked and NEXTBUTTON_Click runs at once; otherwise a pbp prompt asks the team to
' choose. Equal counts go straight to PKPREACTION.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the grids and may write pbp.Text, vpksubs, hpksubs and the grids' current cell and
    ''' selected row. Either calls NEXTBUTTON_Click or PKPREACTION, or returns and waits for a user
    ''' choice, which is left to code outside this method.
    ''' </summary>
    Sub PKSHOOTTIME()
        Dim x As String
        ' hcount and vcount hold eligible taker counts. For example, nine home rows with two "R"
        ' statuses and one name starting with "-" give hcount = 6.
        Dim hcount As Integer = 0
        Dim vcount As Integer = 0
        Dim i As Integer = 1
        Dim ii As Integer = 1
        ' The loop stops when ii reaches 10, so only rows 1 to 9 are counted and row 10 is never
        ' included.
        Do Until ii = 10
            x = homestarters.Item(1, ii).Value
            ' Column 3 holds the row's status, and column 1 holds the name shown as x.
            If homestarters.Item(3, ii).Value <> "R" And homestarters.Item(3, ii).Value <> "YR" Then
                ' Substring(0, 1) needs at least one character, so every name cell in rows 1 to 9
                ' must be non-empty.
                If x.Substring(0, 1) <> "-" Then
                    hcount = hcount + 1
                End If
            End If
            ii = ii + 1
        Loop
        Dim y As String
        ' This mirrors the home count for the visitors, again covering rows 1 to 9 only.
        Do Until i = 10
            y = Visitorstarters.Item(1, i).Value
            ' VB's And evaluates every operand, so the name's first character is read even when
            ' the status test already fails.
            If Visitorstarters.Item(3, i).Value <> "R" And y.Substring(0, 1) <> "-" And Visitorstarters.Item(3, i).Value <> "YR" Then
                vcount = vcount + 1
            End If
            i = i + 1
        Loop
        ' Only a strict difference leads to a drop. For example, vcount 7 against hcount 6 sends
        ' the visitors down this branch.
        If vcount > hcount Then
            If Intro.vcontrol.SelectedIndex = 1 Then
                ' The flag is set on both paths of this branch so later code knows the visitors
                ' are removing a taker.
                vpksubs = True
                ' These nested checks scan rows 1 to 10 in order and select the first whose name
                ' starts with neither "-" nor a space. Unlike the count, this scan also reaches
                ' row 10 and does not look at the status column. If no row matches, the selection
                ' stays as it was.
                If Visitorstarters.Item(1, 1).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 1).Value.substring(0, 1) <> " " Then
                    Visitorstarters.CurrentCell = Visitorstarters(1, 1)
                    Visitorstarters.Rows(1).Selected = True
                Else
                    If Visitorstarters.Item(1, 2).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 2).Value.substring(0, 1) <> " " Then
                        Visitorstarters.CurrentCell = Visitorstarters(1, 2)
                        Visitorstarters.Rows(2).Selected = True
                    Else
                        If Visitorstarters.Item(1, 3).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 3).Value.substring(0, 1) <> " " Then
                            Visitorstarters.CurrentCell = Visitorstarters(1, 3)
                            Visitorstarters.Rows(3).Selected = True
                        Else
                            If Visitorstarters.Item(1, 4).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 4).Value.substring(0, 1) <> " " Then
                                Visitorstarters.CurrentCell = Visitorstarters(1, 4)
                                Visitorstarters.Rows(4).Selected = True
                            Else
                                If Visitorstarters.Item(1, 5).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 5).Value.substring(0, 1) <> " " Then
                                    Visitorstarters.CurrentCell = Visitorstarters(1, 5)
                                    Visitorstarters.Rows(5).Selected = True
                                Else
                                    If Visitorstarters.Item(1, 6).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 6).Value.substring(0, 1) <> " " Then
                                        Visitorstarters.CurrentCell = Visitorstarters(1, 6)
                                        Visitorstarters.Rows(6).Selected = True
                                    Else
                                        If Visitorstarters.Item(1, 7).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 7).Value.substring(0, 1) <> " " Then
                                            Visitorstarters.CurrentCell = Visitorstarters(1, 7)
                                            Visitorstarters.Rows(7).Selected = True
                                        Else
                                            If Visitorstarters.Item(1, 8).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 8).Value.substring(0, 1) <> " " Then
                                                Visitorstarters.CurrentCell = Visitorstarters(1, 8)
                                                Visitorstarters.Rows(8).Selected = True
                                            Else
                                                If Visitorstarters.Item(1, 9).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 9).Value.substring(0, 1) <> " " Then
                                                    Visitorstarters.CurrentCell = Visitorstarters(1, 9)
                                                    Visitorstarters.Rows(9).Selected = True
                                                Else
                                                    If Visitorstarters.Item(1, 10).Value.substring(0, 1) <> "-" And Visitorstarters.Item(1, 10).Value.substring(0, 1) <> " " Then
                                                        Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                                                        Visitorstarters.Rows(10).Selected = True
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

                ' The drop is confirmed right away through the same handler the button uses,
                ' passing Nothing for both sender and event arguments.
                NEXTBUTTON_Click(Nothing, Nothing)
            Else
                ' vraw(0) and hraw(0) supply the side names. For example, counts of 7 and 6
                ' produce "… has 7 players ready to take PKs, while … only has 6."
                pbp.Text = vraw(0) & " has " & vcount & " players ready to take PKs, while " & hraw(0) & " only has " & hcount & ". " & vraw(0) & ", please select a player to sit out the PKs."
                vpksubs = True
                ' Row 10, column 1 becomes the starting cell for the user's own pick. The method
                ' then returns without advancing.
                Visitorstarters.CurrentCell = Visitorstarters(1, 10)
                Visitorstarters.Rows(10).Selected = True
            End If
        Else
            ' This is reached only when vcount is not greater than hcount, so the else branch
            ' below covers exactly equal counts.
            If hcount > vcount Then
                ' This is the home counterpart of the visitor logic above, using hcontrol, hpksubs
                ' and homestarters.
                If Intro.hcontrol.SelectedIndex = 1 Then

                    hpksubs = True
                    ' This uses the same first-match scan over rows 1 to 10, rejecting names that
                    ' start with "-" or a space.
                    If homestarters.Item(1, 1).Value.substring(0, 1) <> "-" And homestarters.Item(1, 1).Value.substring(0, 1) <> " " Then
                        homestarters.CurrentCell = homestarters(1, 1)
                        homestarters.Rows(1).Selected = True
                    Else
                        If homestarters.Item(1, 2).Value.substring(0, 1) <> "-" And homestarters.Item(1, 2).Value.substring(0, 1) <> " " Then
                            homestarters.CurrentCell = homestarters(1, 2)
                            homestarters.Rows(2).Selected = True
                        Else
                            If homestarters.Item(1, 3).Value.substring(0, 1) <> "-" And homestarters.Item(1, 3).Value.substring(0, 1) <> " " Then
                                homestarters.CurrentCell = homestarters(1, 3)
                                homestarters.Rows(3).Selected = True
                            Else
                                If homestarters.Item(1, 4).Value.substring(0, 1) <> "-" And homestarters.Item(1, 4).Value.substring(0, 1) <> " " Then
                                    homestarters.CurrentCell = homestarters(1, 4)
                                    homestarters.Rows(4).Selected = True
                                Else
                                    If homestarters.Item(1, 5).Value.substring(0, 1) <> "-" And homestarters.Item(1, 5).Value.substring(0, 1) <> " " Then
                                        homestarters.CurrentCell = homestarters(1, 5)
                                        homestarters.Rows(5).Selected = True
                                    Else
                                        If homestarters.Item(1, 6).Value.substring(0, 1) <> "-" And homestarters.Item(1, 6).Value.substring(0, 1) <> " " Then
                                            homestarters.CurrentCell = homestarters(1, 6)
                                            homestarters.Rows(6).Selected = True
                                        Else
                                            If homestarters.Item(1, 7).Value.substring(0, 1) <> "-" And homestarters.Item(1, 7).Value.substring(0, 1) <> " " Then
                                                homestarters.CurrentCell = homestarters(1, 7)
                                                homestarters.Rows(7).Selected = True
                                            Else
                                                If homestarters.Item(1, 8).Value.substring(0, 1) <> "-" And homestarters.Item(1, 8).Value.substring(0, 1) <> " " Then
                                                    homestarters.CurrentCell = homestarters(1, 8)
                                                    homestarters.Rows(8).Selected = True
                                                Else
                                                    If homestarters.Item(1, 9).Value.substring(0, 1) <> "-" And homestarters.Item(1, 9).Value.substring(0, 1) <> " " Then
                                                        homestarters.CurrentCell = homestarters(1, 9)
                                                        homestarters.Rows(9).Selected = True
                                                    Else
                                                        If homestarters.Item(1, 10).Value.substring(0, 1) <> "-" And homestarters.Item(1, 10).Value.substring(0, 1) <> " " Then
                                                            homestarters.CurrentCell = homestarters(1, 10)
                                                            homestarters.Rows(10).Selected = True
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

                    ' As on the visitor side, the automatic pick is committed right away through
                    ' the next-button handler.
                    NEXTBUTTON_Click(Nothing, Nothing)
                Else
                    ' hraw(0) now names the side with more takers, and vraw(0) names the side with
                    ' fewer.
                    pbp.Text = hraw(0) & " has " & hcount & " players ready to take PKs, while " & vraw(0) & " only has " & vcount & ". " & hraw(0) & ", please select a player to sit out the PKs."
                    hpksubs = True
                    ' Row 10 is preselected, and the method waits for the home side to choose.
                    homestarters.CurrentCell = homestarters(1, 10)
                    homestarters.Rows(10).Selected = True
                End If
            Else
                ' Both sides have the same number of eligible takers, so no one is dropped and
                ' control passes to PKPREACTION.
                PKPREACTION()

            End If
        End If
    End Sub

End Class
