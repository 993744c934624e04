' Updates the play display from form-level state: one routine picks the field picture for the
' numeric position held in zone, and the other turns numeric attacker and defender codes into
' player names read from the two starters grids. Neither routine takes parameters, so zone,
' attacker, defender, starter and vpossession must be set before the call. The name routine
' overwrites attacker and defender in place. A second call then sees names instead of codes and
' falls to its Case Else, leaving them unchanged unless a name is itself one of the code strings.
Imports VB = Microsoft.VisualBasic

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses Field.Image from zone, one picture per step from 1 to 8 plus the 4.5 midpoint. A
    ''' zone matching no case, such as 12, keeps the previous picture.
    ''' </summary>
    Sub changezonegraphic()
        Select Case zone
            ' Zones at or below 0 and from 9 to 10 both show the empty field picture.
            Case -1 To 0
                Field.Image = My.Resources.zoneblank

            Case 1
                'a
                Field.Image = My.Resources.zonev1

            Case 2
                'b
                Field.Image = My.Resources.zonev2

            Case 3
                'c
                Field.Image = My.Resources.zonev3

            Case 4
                'd
                Field.Image = My.Resources.zonev4

            ' The half step sits between 4 and 5, so zone must hold fractional values for this
            ' picture to appear.
            Case 4.5D
                'e 
                ' 11m
                Field.Image = My.Resources.zonem

            Case 5
                'f
                Field.Image = My.Resources.zoneh4

            Case 6
                'g
                Field.Image = My.Resources.zoneh3

            Case 7
                'h
                Field.Image = My.Resources.zoneh2

            Case 8
                'i
                Field.Image = My.Resources.zoneh1

            Case 9 To 10

                Field.Image = My.Resources.zoneblank


        End Select

        ' Forces an immediate repaint so the new picture shows even while other work keeps the
        ' form busy.
        Field.Refresh()

    End Sub

    ''' <summary>
    ''' Replaces the codes in attacker and defender with names from column 1 of the starters grids,
    ''' using code minus 1 as the row index.
    ''' </summary>
    Sub nameattackerdefender()

        Dim patt, startdef As Integer
        Dim attstartsign, defstartsign, attstartsign2 As String

        ' Only the strings "0" to "11" are resolved; any other attacker value leaves both attacker
        ' and defender untouched.
        Select Case attacker.ToString
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"

                ' With vpossession set, the attacker comes from Visitorstarters and the defender
                ' from homestarters; otherwise the two grids swap.
                If vpossession = True Then

                    ' For example, attacker "3" gives patt 2, so the attacker becomes the name in
                    ' the third row of the grid.
                    patt = CInt(attacker) - 1
                    attacker = Visitorstarters.Item(1, patt).Value
                    Select Case defender
                        Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"
                            startdef = CInt(defender) - 1
                            defender = homestarters.Item(1, startdef).Value
                        Case Else

                    End Select

                    ' If the looked-up attacker is the current starter, another player is taken
                    ' instead: rows 7, 8, 5, 9 and then 4 are tried in turn, moving on while the
                    ' name starts with "-".
                    If starter <> "" Then
                        If starter = attacker Then
                            attacker = Visitorstarters.Item(1, 7).Value
                            attstartsign = attacker.Substring(0, 1)

                            If attstartsign = "-" Then
                                attacker = Visitorstarters.Item(1, 8).Value
                                attstartsign = attacker.Substring(0, 1)

                                If attstartsign = "-" Then
                                    attacker = Visitorstarters.Item(1, 5).Value
                                    attstartsign = attacker.Substring(0, 1)

                                    If attstartsign = "-" Then
                                        attacker = Visitorstarters.Item(1, 9).Value
                                        attstartsign = attacker.Substring(0, 1)

                                        If attstartsign = "-" Then
                                            attacker = Visitorstarters.Item(1, 4).Value

                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If

                    ' A name starting with "-" is blanked to a single space, for both the attacker
                    ' and the defender.
                    attstartsign2 = attacker.Substring(0, 1)

                    If attstartsign2 = "-" Then
                        attacker = " "
                    End If

                    defstartsign = defender.Substring(0, 1)

                    If defstartsign = "-" Then
                        defender = " "
                    End If


                Else

                    ' Mirror of the visitor branch, with the home grid for the attacker and the
                    ' visitor grid for the defender.
                    patt = CInt(attacker) - 1
                    attacker = homestarters.Item(1, patt).Value

                    Select Case defender
                        Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"
                            startdef = CInt(defender) - 1
                            defender = Visitorstarters.Item(1, startdef).Value
                        Case Else

                    End Select

                    ' Same starter fallback order as the visitor branch, read from homestarters.
                    If starter <> "" Then
                        If starter = attacker Then
                            attacker = homestarters.Item(1, 7).Value
                            attstartsign = attacker.Substring(0, 1)

                            If attstartsign = "-" Then
                                attacker = homestarters.Item(1, 8).Value
                                attstartsign = attacker.Substring(0, 1)

                                If attstartsign = "-" Then
                                    attacker = homestarters.Item(1, 5).Value
                                    attstartsign = attacker.Substring(0, 1)

                                    If attstartsign = "-" Then
                                        attacker = homestarters.Item(1, 9).Value
                                        attstartsign = attacker.Substring(0, 1)

                                        If attstartsign = "-" Then
                                            attacker = homestarters.Item(1, 4).Value

                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If


                    attstartsign2 = attacker.Substring(0, 1)

                    If attstartsign2 = "-" Then
                        attacker = " "
                    End If

                    defstartsign = defender.Substring(0, 1)

                    If defstartsign = "-" Then
                        defender = " "
                    End If

                End If

            ' Any non-code attacker, such as a name already filled in, passes through unchanged.
            Case Else


        End Select


    End Sub


End Class
