' Credits a scored goal to one player by finding the scorer in a starters grid and raising that
' player's goal count by one. The shared form state vpossession picks the grid: Visitorstarters
' when it is true, homestarters otherwise. The name in goalscorer is matched against column 1 of
' rows 1 through 10. The count is kept in column 4 of the same row. goalscorer and vpossession
' must be set before goalscoreid is called, because it reads both without checking them.
Imports System
Imports System.IO.Ports

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns nothing and only changes a grid cell. The caller sees the result in the grid's
    ''' column 4 for the matched player.
    ''' </summary>
    Sub goalscoreid()
        Dim ss As Integer
        ' The team is taken from possession at the time of the call, so the scorer is searched for
        ' only among the team that had the ball.
        If vpossession Then
            ' Item takes the column first and the row second. The ElseIf chain checks rows 1 to 10
            ' in order and stops at the first match, so if a name appears twice, only the upper
            ' row is credited. Row 0 and rows past 10 are never searched, and if no row matches,
            ' no count changes.
            If goalscorer = Visitorstarters.Item(1, 1).Value Then
                ' The cell's Object value is converted to Integer when it is assigned. A cell
                ' holding Nothing converts to 0, so that player's first goal is stored as "1".
                ss = Visitorstarters.Item(4, 1).Value
                ss = ss + 1
                ' The count is written back as text. For example, a cell showing "2" is read as 2,
                ' becomes 3, and is stored as "3".
                Visitorstarters.Item(4, 1).Value = ss.ToString
            ElseIf goalscorer = Visitorstarters.Item(1, 2).Value Then
                ss = Visitorstarters.Item(4, 2).Value
                ss = ss + 1
                Visitorstarters.Item(4, 2).Value = ss.ToString
            ElseIf goalscorer = Visitorstarters.Item(1, 3).Value Then
                ss = Visitorstarters.Item(4, 3).Value
                ss = ss + 1
                Visitorstarters.Item(4, 3).Value = ss.ToString
            ElseIf goalscorer = Visitorstarters.Item(1, 4).Value Then
                ss = Visitorstarters.Item(4, 4).Value
                ss = ss + 1
                Visitorstarters.Item(4, 4).Value = ss.ToString
            ElseIf goalscorer = Visitorstarters.Item(1, 5).Value Then
                ss = Visitorstarters.Item(4, 5).Value
                ss = ss + 1
                Visitorstarters.Item(4, 5).Value = ss.ToString
            ElseIf goalscorer = Visitorstarters.Item(1, 6).Value Then
                ss = Visitorstarters.Item(4, 6).Value
                ss = ss + 1
                Visitorstarters.Item(4, 6).Value = ss.ToString
            ElseIf goalscorer = Visitorstarters.Item(1, 7).Value Then
                ss = Visitorstarters.Item(4, 7).Value
                ss = ss + 1
                Visitorstarters.Item(4, 7).Value = ss.ToString
            ElseIf goalscorer = Visitorstarters.Item(1, 8).Value Then
                ss = Visitorstarters.Item(4, 8).Value
                ss = ss + 1
                Visitorstarters.Item(4, 8).Value = ss.ToString
            ElseIf goalscorer = Visitorstarters.Item(1, 9).Value Then
                ss = Visitorstarters.Item(4, 9).Value
                ss = ss + 1
                Visitorstarters.Item(4, 9).Value = ss.ToString
            ElseIf goalscorer = Visitorstarters.Item(1, 10).Value Then
                ss = Visitorstarters.Item(4, 10).Value
                ss = ss + 1
                Visitorstarters.Item(4, 10).Value = ss.ToString
            End If
            ' The grid is repaint so the new count shows at once. This runs even when no row
            ' matched.
            Visitorstarters.Refresh()
        Else
            ' This is the home-side mirror of the visitor branch, using the same rows 1 to 10 and
            ' the same columns 1 and 4.
            If goalscorer = homestarters.Item(1, 1).Value Then
                ss = homestarters.Item(4, 1).Value
                ss = ss + 1
                homestarters.Item(4, 1).Value = ss.ToString
            ElseIf goalscorer = homestarters.Item(1, 2).Value Then
                ss = homestarters.Item(4, 2).Value
                ss = ss + 1
                homestarters.Item(4, 2).Value = ss.ToString
            ElseIf goalscorer = homestarters.Item(1, 3).Value Then
                ss = homestarters.Item(4, 3).Value
                ss = ss + 1
                homestarters.Item(4, 3).Value = ss.ToString
            ElseIf goalscorer = homestarters.Item(1, 4).Value Then
                ss = homestarters.Item(4, 4).Value
                ss = ss + 1
                homestarters.Item(4, 4).Value = ss.ToString
            ElseIf goalscorer = homestarters.Item(1, 5).Value Then
                ss = homestarters.Item(4, 5).Value
                ss = ss + 1
                homestarters.Item(4, 5).Value = ss.ToString
            ElseIf goalscorer = homestarters.Item(1, 6).Value Then
                ss = homestarters.Item(4, 6).Value
                ss = ss + 1
                homestarters.Item(4, 6).Value = ss.ToString
            ElseIf goalscorer = homestarters.Item(1, 7).Value Then
                ss = homestarters.Item(4, 7).Value
                ss = ss + 1
                homestarters.Item(4, 7).Value = ss.ToString
            ElseIf goalscorer = homestarters.Item(1, 8).Value Then
                ss = homestarters.Item(4, 8).Value
                ss = ss + 1
                homestarters.Item(4, 8).Value = ss.ToString
            ElseIf goalscorer = homestarters.Item(1, 9).Value Then
                ss = homestarters.Item(4, 9).Value
                ss = ss + 1
                homestarters.Item(4, 9).Value = ss.ToString
            ElseIf goalscorer = homestarters.Item(1, 10).Value Then
                ss = homestarters.Item(4, 10).Value
                ss = ss + 1
                homestarters.Item(4, 10).Value = ss.ToString
            End If
            ' The home grid is redrawn whether or not a home starter matched the scorer.
            homestarters.Refresh()
        End If

    End Sub

End Class
