' Computes two defence ratings from 0 to 7, leaving them in the form fields hdefense and vdefense,
' from letters and a number read out of the hraw and vraw arrays. Each rating first comes from a
' letter-pair lookup that turns the gap between two letters A to G into a value from 0 to 7. The
' selected index of the Intro form's ComboBox3 decides which array slots supply those letters. The
' gap between the two slot-14 values then shifts the ratings in opposite directions, and both are
' clamped to 0 to 7.
Imports System.Media
Partial Public Class Form2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Indexes up to 18 are read from both hraw and vraw, so each must have at least 19 entries.
    ''' Besides the two ratings, the sub also writes the fields hdefensecheck and homeroad.
    ''' </summary>
    Sub defensecalc()
        ' The rating depends only on the second letter minus the first: 0 or -1 gives 3, 1 or 2
        ' gives 4, 3 or 4 gives 5, 5 gives 6, 6 gives 7, -2 or -3 gives 2, -4 gives 1, and -5 or
        ' -6 gives 0. For example, "AD" is 3 minus 0, which is 3, so it rates 5. Any other string,
        ' including lowercase or empty, falls through to 3. The hosts' pair is their home defence
        ' letter and the visitors' road offence letter.
        hdefensecheck = hraw(17) & vraw(16)
        ' Each letter pair belongs to at most one branch, so the order of the branches does not
        ' change the result.
        If hdefensecheck = "FA" Or hdefensecheck = "GA" Or hdefensecheck = "GB" Then
            hdefense = 0
        ElseIf hdefensecheck = "AB" Or hdefensecheck = "AC" Or hdefensecheck = "BC" Or hdefensecheck = "BD" Or hdefensecheck = "CD" Or hdefensecheck = "CE" Or hdefensecheck = "DE" Or hdefensecheck = "DF" Or hdefensecheck = "EF" Or hdefensecheck = "EG" Or hdefensecheck = "FG" Then
            hdefense = 4
        ElseIf hdefensecheck = "EA" Or hdefensecheck = "FB" Or hdefensecheck = "GC" Then
            hdefense = 1
        ElseIf hdefensecheck = "AG" Then
            hdefense = 7
        ElseIf hdefensecheck = "AF" Or hdefensecheck = "BG" Then
            hdefense = 6
        ElseIf hdefensecheck = "AD" Or hdefensecheck = "AE" Or hdefensecheck = "BE" Or hdefensecheck = "BF" Or hdefensecheck = "CF" Or hdefensecheck = "CG" Or hdefensecheck = "DG" Then
            hdefense = 5
        ElseIf hdefensecheck = "CA" Or hdefensecheck = "DA" Or hdefensecheck = "DB" Or hdefensecheck = "EB" Or hdefensecheck = "EC" Or hdefensecheck = "FC" Or hdefensecheck = "FD" Or hdefensecheck = "GD" Or hdefensecheck = "GE" Then
            hdefense = 2
        Else
            hdefense = 3
        End If

        ' This uses the same mapping, with vraw(18) as the first letter and hraw(15) as the
        ' second. In VB, And binds tighter than Or, so each clause is one pair. For example, "B"
        ' and "G" give 6 minus 1, which is 5, so the rating is 6.
        If vraw(18) = "F" And hraw(15) = "A" Or vraw(18) = "G" And hraw(15) = "A" Or vraw(18) = "G" And hraw(15) = "B" Then
            vdefense = 0
        ElseIf vraw(18) = "A" And hraw(15) = "B" Or vraw(18) = "A" And hraw(15) = "C" Or vraw(18) = "B" And hraw(15) = "C" Or vraw(18) = "B" And hraw(15) = "D" Or vraw(18) = "C" And hraw(15) = "D" Or vraw(18) = "C" And hraw(15) = "E" Or vraw(18) = "D" And hraw(15) = "E" Or vraw(18) = "D" And hraw(15) = "F" Or vraw(18) = "E" And hraw(15) = "F" Or vraw(18) = "E" And hraw(15) = "G" Or vraw(18) = "F" And hraw(15) = "G" Then
            vdefense = 4
        ElseIf vraw(18) = "E" And hraw(15) = "A" Or vraw(18) = "F" And hraw(15) = "B" Or vraw(18) = "G" And hraw(15) = "C" Then
            vdefense = 1
        ElseIf vraw(18) = "A" And hraw(15) = "G" Then
            vdefense = 7
        ElseIf vraw(18) = "A" And hraw(15) = "F" Or vraw(18) = "B" And hraw(15) = "G" Then
            vdefense = 6
        ElseIf vraw(18) = "A" And hraw(15) = "D" Or vraw(18) = "A" And hraw(15) = "E" Or vraw(18) = "B" And hraw(15) = "E" Or vraw(18) = "B" And hraw(15) = "F" Or vraw(18) = "C" And hraw(15) = "F" Or vraw(18) = "C" And hraw(15) = "G" Or vraw(18) = "D" And hraw(15) = "G" Then
            vdefense = 5
        ElseIf vraw(18) = "C" And hraw(15) = "A" Or vraw(18) = "D" And hraw(15) = "A" Or vraw(18) = "D" And hraw(15) = "B" Or vraw(18) = "E" And hraw(15) = "B" Or vraw(18) = "E" And hraw(15) = "C" Or vraw(18) = "F" And hraw(15) = "C" Or vraw(18) = "F" And hraw(15) = "D" Or vraw(18) = "G" And hraw(15) = "D" Or vraw(18) = "G" And hraw(15) = "E" Then
            vdefense = 2
        Else
            vdefense = 3
        End If
        ' Only index 1 recomputes both ratings, and the new values overwrite the ones above. Any
        ' other index, including -1 when nothing is selected, keeps the first results.
        If Intro.ComboBox3.SelectedIndex = 1 Then
            ' The hosts' first letter now comes from hraw(18) instead of hraw(17). For example,
            ' hraw(18) "G" and vraw(16) "B" give 1 minus 6, which is -5, so hdefense becomes 0.
            If hraw(18) = "F" And vraw(16) = "A" Or hraw(18) = "G" And vraw(16) = "A" Or hraw(18) = "G" And vraw(16) = "B" Then
                hdefense = 0
            ElseIf hraw(18) = "A" And vraw(16) = "B" Or hraw(18) = "A" And vraw(16) = "C" Or hraw(18) = "B" And vraw(16) = "C" Or hraw(18) = "B" And vraw(16) = "D" Or hraw(18) = "C" And vraw(16) = "D" Or hraw(18) = "C" And vraw(16) = "E" Or hraw(18) = "D" And vraw(16) = "E" Or hraw(18) = "D" And vraw(16) = "F" Or hraw(18) = "E" And vraw(16) = "F" Or hraw(18) = "E" And vraw(16) = "G" Or hraw(18) = "F" And vraw(16) = "G" Then
                hdefense = 4
            ElseIf hraw(18) = "E" And vraw(16) = "A" Or hraw(18) = "F" And vraw(16) = "B" Or hraw(18) = "G" And vraw(16) = "C" Then
                hdefense = 1
            ElseIf hraw(18) = "A" And vraw(16) = "G" Then
                hdefense = 7
            ElseIf hraw(18) = "A" And vraw(16) = "F" Or hraw(18) = "B" And vraw(16) = "G" Then
                hdefense = 6
            ElseIf hraw(18) = "A" And vraw(16) = "D" Or hraw(18) = "A" And vraw(16) = "E" Or hraw(18) = "B" And vraw(16) = "E" Or hraw(18) = "B" And vraw(16) = "F" Or hraw(18) = "C" And vraw(16) = "F" Or hraw(18) = "C" And vraw(16) = "G" Or hraw(18) = "D" And vraw(16) = "G" Then
                hdefense = 5
            ElseIf hraw(18) = "C" And vraw(16) = "A" Or hraw(18) = "D" And vraw(16) = "A" Or hraw(18) = "D" And vraw(16) = "B" Or hraw(18) = "E" And vraw(16) = "B" Or hraw(18) = "E" And vraw(16) = "C" Or hraw(18) = "F" And vraw(16) = "C" Or hraw(18) = "F" And vraw(16) = "D" Or hraw(18) = "G" And vraw(16) = "D" Or hraw(18) = "G" And vraw(16) = "E" Then
                hdefense = 2
            Else
                hdefense = 3
            End If

            ' The visitors' second letter now comes from hraw(16) instead of hraw(15). The first
            ' letter is still vraw(18).
            If vraw(18) = "F" And hraw(16) = "A" Or vraw(18) = "G" And hraw(16) = "A" Or vraw(18) = "G" And hraw(16) = "B" Then
                vdefense = 0
            ElseIf vraw(18) = "A" And hraw(16) = "B" Or vraw(18) = "A" And hraw(16) = "C" Or vraw(18) = "B" And hraw(16) = "C" Or vraw(18) = "B" And hraw(16) = "D" Or vraw(18) = "C" And hraw(16) = "D" Or vraw(18) = "C" And hraw(16) = "E" Or vraw(18) = "D" And hraw(16) = "E" Or vraw(18) = "D" And hraw(16) = "F" Or vraw(18) = "E" And hraw(16) = "F" Or vraw(18) = "E" And hraw(16) = "G" Or vraw(18) = "F" And hraw(16) = "G" Then
                vdefense = 4
            ElseIf vraw(18) = "E" And hraw(16) = "A" Or vraw(18) = "F" And hraw(16) = "B" Or vraw(18) = "G" And hraw(16) = "C" Then
                vdefense = 1
            ElseIf vraw(18) = "A" And hraw(16) = "G" Then
                vdefense = 7
            ElseIf vraw(18) = "A" And hraw(16) = "F" Or vraw(18) = "B" And hraw(16) = "G" Then
                vdefense = 6
            ElseIf vraw(18) = "A" And hraw(16) = "D" Or vraw(18) = "A" And hraw(16) = "E" Or vraw(18) = "B" And hraw(16) = "E" Or vraw(18) = "B" And hraw(16) = "F" Or vraw(18) = "C" And hraw(16) = "F" Or vraw(18) = "C" And hraw(16) = "G" Or vraw(18) = "D" And hraw(16) = "G" Then
                vdefense = 5
            ElseIf vraw(18) = "C" And hraw(16) = "A" Or vraw(18) = "D" And hraw(16) = "A" Or vraw(18) = "D" And hraw(16) = "B" Or vraw(18) = "E" And hraw(16) = "B" Or vraw(18) = "E" And hraw(16) = "C" Or vraw(18) = "F" And hraw(16) = "C" Or vraw(18) = "F" And hraw(16) = "D" Or vraw(18) = "G" And hraw(16) = "D" Or vraw(18) = "G" And hraw(16) = "E" Then
                vdefense = 2
            Else
                vdefense = 3
            End If

        End If
        Dim avalue, hvalue As Integer
        ' Both entries are converted implicitly to Integer, so they must hold values that convert
        ' to whole numbers, or the assignment throws.
        avalue = vraw(14)
        hvalue = hraw(14)
        homeroad = avalue - hvalue
        ' After the sign flip, homeroad equals hvalue minus avalue. It is positive when the hosts'
        ' slot-14 value is the larger one.
        homeroad = homeroad * -1
        ' A nonzero gap is pushed one step further from zero, so any difference moves each rating
        ' by at least 2. For example, hvalue 5 and avalue 3 give 2, which becomes 3. Equal values
        ' leave 0 and change nothing.
        If homeroad > 0 Then
            homeroad = homeroad + 1
        ElseIf homeroad < 0 Then
            homeroad = homeroad - 1
        Else

        End If
        ' The same amount is added to one rating and taken from the other. With homeroad 3,
        ' vdefense 4 becomes 7 and hdefense 5 becomes 2. A negative homeroad works the other way
        ' round.
        vdefense = vdefense + homeroad
        hdefense = hdefense - homeroad
        ' The shift can leave the 0 to 7 range, so the value is clamped. For example, 6 plus 3
        ' gives 9, which becomes 7.
        If vdefense > 7 Then
            vdefense = 7
        ElseIf vdefense < 0 Then
            vdefense = 0
        End If
        ' The hosts' rating is clamped the same way. For example, 1 minus 3 gives -2, which
        ' becomes 0.
        If hdefense > 7 Then
            hdefense = 7
        ElseIf hdefense < 0 Then
            hdefense = 0
        End If
    End Sub

End Class
