' Ranks the home side's five bench players by rating into three position lists, then uses those
' lists to replace marked starters without a human's input. hsubranking resets fifteen shared
' fields (HDEF1 to HDEF5, HMID1 to HMID5, HFWD1 to HFWD5) to "-". It then takes the bench rows in
' order and inserts each eligible one into every list its position code belongs to, keeping each
' list in descending rating order. hautosub walks starter rows 1 to 10 and reruns hsubranking
' before each replacement. It takes the first name of the matching list, selects that starter cell
' and bench cell, and hands the swap to hsubbutton_Click. The fields only hold a current ranking
' right after hsubranking has run, so any reader must call it first.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    'setting positon of players in substitute bench according to rank
    Public Sub hsubranking()
        ' Every slot starts as "-", the empty marker that all later tests read. A slot equal to
        ' "-" is free, and the occupancy branches below choose their path from which slots are
        ' still "-". Without this reset the fields would keep names from the previous call, and a
        ' player who has since left the bench could still be ranked or chosen.
        HDEF1 = "-" : HDEF2 = "-" : HDEF3 = "-" : HDEF4 = "-" : HDEF5 = "-"
        HMID1 = "-" : HMID2 = "-" : HMID3 = "-" : HMID4 = "-" : HMID5 = "-"
        ' Each group has five slots because the bench has five rows, so no eligible name is lost
        ' even if every row falls into one group. Slots fill strictly from 1 upward: a new name
        ' either appends at the first free slot or pushes the names below it down by one. So a "-"
        ' in slot n means every later slot is "-" too, and several conditions below rely on that
        ' without testing the later slots.
        HFWD1 = "-" : HFWD2 = "-" : HFWD3 = "-" : HFWD4 = "-" : HFWD5 = "-"
        ' The bench is read as five rows, 0 to 4. In each row, field 0 holds a position code,
        ' field 1 a name and field 2 a rating. A row is skipped when its name starts with "-" or a
        ' space, or is empty (an unfilled bench slot).
        If Microsoft.VisualBasic.Left(homebench(1, 0).Value, 1) <> "-" And Microsoft.VisualBasic.Left(homebench(1, 0).Value, 1) <> " " And homebench(1, 0).Value <> "" Then
            ' Group membership comes from the position code. DEF and M-D join the defender list;
            ' M-D, MID and M-F join the midfield list; M-F and FWD join the forward list. The
            ' three tests are separate Ifs, not ElseIf, so an M-D or M-F player is entered in two
            ' lists and can head both. Any code outside these five leaves the row in no list.
            If homebench(0, 0).Value = "DEF" Or homebench(0, 0).Value = "M-D" Then
                ' Row 0 is the first row examined, so every list is still empty here and it takes
                ' slot 1 with no rating comparison. Its rating is read later, when rows 1 to 4 are
                ' compared against it.
                HDEF1 = homebench(1, 0).Value
            End If
            ' A MID row reaches only this list. M-D and M-F rows reach it as well as one other
            ' list, so they are ranked in each list independently.
            If homebench(0, 0).Value = "M-D" Or homebench(0, 0).Value = "MID" Or homebench(0, 0).Value = "M-F" Then
                HMID1 = homebench(1, 0).Value
            End If
            If homebench(0, 0).Value = "M-F" Or homebench(0, 0).Value = "FWD" Then
                HFWD1 = homebench(1, 0).Value
            End If
        End If
        ' Row 1 passes the same name filter as row 0. In each of its groups at most one slot is
        ' taken at this point, and only row 0 can hold it. So the comparisons below go straight to
        ' row 0's rating without first checking whose name sits in slot 1.
        If Microsoft.VisualBasic.Left(homebench(1, 1).Value, 1) <> "-" And Microsoft.VisualBasic.Left(homebench(1, 1).Value, 1) <> " " And homebench(1, 1).Value <> "" Then
            If homebench(0, 1).Value = "DEF" Or homebench(0, 1).Value = "M-D" Then
                ' Slot 1 is still "-" when row 0 was filtered out or belongs to another group. Row
                ' 1 then heads this list unopposed.
                If HDEF1 = "-" Then
                    HDEF1 = homebench(1, 1).Value
                ElseIf CInt(homebench(2, 1).Value) > CInt(homebench(2, 0).Value) Then
                    ' Row 1 ranks above row 0 only when its rating is strictly greater, so on a
                    ' tie the earlier row keeps slot 1. Slot 2 must copy the old head before slot
                    ' 1 is overwritten; reversing these two lines would lose row 0's name.
                    ' Example: row 0 DEF 60 and row 1 M-D 70 give HDEF1 = row 1 and HDEF2 = row 0,
                    ' and HMID1 = row 1 because row 0 added nothing to midfield.
                    HDEF2 = HDEF1
                    HDEF1 = homebench(1, 1).Value
                Else
                    ' A rating not strictly greater than row 0's, for example 60 against 60,
                    ' leaves row 1 second.
                    HDEF2 = homebench(1, 1).Value
                End If
            End If
            If homebench(0, 1).Value = "M-D" Or homebench(0, 1).Value = "MID" Or homebench(0, 1).Value = "M-F" Then
                ' The midfield choice mirrors the defender choice on its own fields. An M-D row 1
                ' runs both blocks, so its place in one list does not affect its place in the
                ' other.
                If HMID1 = "-" Then
                    HMID1 = homebench(1, 1).Value
                ElseIf CInt(homebench(2, 1).Value) > CInt(homebench(2, 0).Value) Then
                    HMID2 = HMID1
                    HMID1 = homebench(1, 1).Value
                Else
                    HMID2 = homebench(1, 1).Value
                End If
            End If
            If homebench(0, 1).Value = "M-F" Or homebench(0, 1).Value = "FWD" Then
                ' Forward list, reached by M-F and FWD rows. An M-F row has already been placed in
                ' the midfield list above, and it is ranked here only against forwards.
                If HFWD1 = "-" Then
                    HFWD1 = homebench(1, 1).Value
                ElseIf CInt(homebench(2, 1).Value) > CInt(homebench(2, 0).Value) Then
                    HFWD2 = HFWD1
                    HFWD1 = homebench(1, 1).Value
                Else
                    HFWD2 = homebench(1, 1).Value
                End If
            End If
        End If
        ' Row 2 may find zero, one or two slots taken in a group, and each count has its own
        ' branch. Once slot 1 is taken the code can no longer assume it holds row 0. So it first
        ' works out which earlier row a slot holds by matching the slot's name against bench
        ' names, then compares against that row's rating.
        If Microsoft.VisualBasic.Left(homebench(1, 2).Value, 1) <> "-" And Microsoft.VisualBasic.Left(homebench(1, 2).Value, 1) <> " " And homebench(1, 2).Value <> "" Then
            If homebench(0, 2).Value = "DEF" Or homebench(0, 2).Value = "M-D" Then
                ' Both slots are free, meaning rows 0 and 1 added nothing to this group, so row 2
                ' heads it.
                If HDEF1 = "-" And HDEF2 = "-" Then
                    HDEF1 = homebench(1, 2).Value
                ElseIf HDEF2 = "-" And HDEF1 <> "-" Then
                    ' Slot 1 can hold only row 0 or row 1, the rows seen so far. A name equal to
                    ' row 0's selects row 0's rating, and any other name is taken to be row 1.
                    If HDEF1 = homebench(1, 0).Value Then
                        ' A strictly greater rating moves row 2 above the current head, which
                        ' shifts to slot 2. An equal rating keeps the earlier row first.
                        If CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 2).Value
                        Else
                            HDEF2 = homebench(1, 2).Value
                        End If
                    Else
                        ' Slot 1 holds row 1 here, so row 2 is compared with row 1's rating.
                        ' Example: row 0 is filtered out, row 1 is MID 55 and row 2 is MID 58.
                        ' Since 58 > 55, HMID1 becomes row 2 and HMID2 becomes row 1.
                        If CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 2).Value
                        Else
                            HDEF2 = homebench(1, 2).Value
                        End If
                    End If
                ElseIf HDEF1 <> "-" And HDEF2 <> "-" Then
                    ' With both slots taken, row 2 goes in by a top-down scan. Each test pairs a
                    ' slot with the row whose name it holds and asks whether row 2's rating is
                    ' strictly greater. Slot 1 is tested before slot 2, so the first test that
                    ' succeeds gives the highest place row 2 earns, the names below shift down and
                    ' the list stays descending. Ratings must be numeric text for CInt. Because
                    ' VB's And evaluates both sides, each tested row's rating is converted even
                    ' when the name test fails.
                    If HDEF1 = homebench(1, 0).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                        ' Shifting runs from the bottom up: slot 3 is copied from slot 2 before
                        ' slot 2 is copied from slot 1, so no name is overwritten before it has
                        ' been moved.
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 2).Value
                    ElseIf HDEF1 = homebench(1, 1).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 2).Value
                    ElseIf HDEF2 = homebench(1, 1).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 2).Value
                    ElseIf HDEF2 = homebench(1, 0).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                        ' Worked example: row 0 DEF 60 and row 1 DEF 70 leave HDEF1 = row 1 and
                        ' HDEF2 = row 0. For row 2 DEF 65, HDEF1 is row 1 but 65 > 70 fails, HDEF1
                        ' is not row 0 and HDEF2 is not row 1. HDEF2 is row 0 and 65 > 60 holds,
                        ' so this branch gives row 1, row 2, row 0.
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 2).Value
                    Else
                        ' Row 2 is not strictly above either held player, ties included, so it is
                        ' appended in slot 3, the first free slot.
                        HDEF3 = homebench(1, 2).Value
                    End If
                End If
            End If
            ' The midfield and forward blocks for row 2 repeat the defender logic on their own
            ' fields. A change to the ranking rule has to be made in all three blocks, and in the
            ' matching blocks for every row, or the lists will be ordered by different rules.
            If homebench(0, 2).Value = "MID" Or homebench(0, 2).Value = "M-D" Or homebench(0, 2).Value = "M-F" Then
                If HMID1 = "-" And HMID2 = "-" Then
                    HMID1 = homebench(1, 2).Value
                ElseIf HMID2 = "-" And HMID1 <> "-" Then
                    If HMID1 = homebench(1, 0).Value Then
                        If CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                            HMID2 = HMID1
                            HMID1 = homebench(1, 2).Value
                        Else
                            HMID2 = homebench(1, 2).Value
                        End If
                    Else
                        If CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                            HMID2 = HMID1
                            HMID1 = homebench(1, 2).Value
                        Else
                            HMID2 = homebench(1, 2).Value
                        End If
                    End If
                ElseIf HMID1 <> "-" And HMID2 <> "-" Then
                    If HMID1 = homebench(1, 0).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 2).Value
                    ElseIf HMID1 = homebench(1, 1).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 2).Value
                    ElseIf HMID2 = homebench(1, 1).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                        HMID3 = HMID2
                        HMID2 = homebench(1, 2).Value
                    ElseIf HMID2 = homebench(1, 0).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                        HMID3 = HMID2
                        HMID2 = homebench(1, 2).Value
                    Else
                        HMID3 = homebench(1, 2).Value
                    End If
                End If
            End If
            ' Forward list for row 2, reached by FWD and M-F. Row 2 is compared only against names
            ' already placed in the forward list, whatever its midfield placement was.
            If homebench(0, 2).Value = "FWD" Or homebench(0, 2).Value = "M-F" Then
                If HFWD1 = "-" And HFWD2 = "-" Then
                    HFWD1 = homebench(1, 2).Value
                ElseIf HFWD2 = "-" And HFWD1 <> "-" Then
                    If HFWD1 = homebench(1, 0).Value Then
                        If CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 2).Value
                        Else
                            HFWD2 = homebench(1, 2).Value
                        End If
                    Else
                        If CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 2).Value
                        Else
                            HFWD2 = homebench(1, 2).Value
                        End If
                    End If
                ElseIf HFWD1 <> "-" And HFWD2 <> "-" Then
                    If HFWD1 = homebench(1, 0).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 2).Value
                    ElseIf HFWD1 = homebench(1, 1).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 2).Value
                    ElseIf HFWD2 = homebench(1, 1).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 2).Value
                    ElseIf HFWD2 = homebench(1, 0).Value And CInt(homebench(2, 2).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 2).Value
                    Else
                        ' Tie example: forward slots hold row 0 (70) and row 1 (65), and row 2 is
                        ' M-F with 65. The test 65 > 70 fails for slot 1 and 65 > 65 fails for
                        ' slot 2, so row 2 lands in HFWD3 below row 1.
                        HFWD3 = homebench(1, 2).Value
                    End If
                End If
            End If
        End If
        ' Row 3 may find zero to three slots taken in a group, giving four branches. Every
        ' comparison again identifies the earlier row by the name held in a slot and uses that
        ' row's rating.
        If Microsoft.VisualBasic.Left(homebench(1, 3).Value, 1) <> "-" And Microsoft.VisualBasic.Left(homebench(1, 3).Value, 1) <> " " And homebench(1, 3).Value <> "" Then
            If homebench(0, 3).Value = "DEF" Or homebench(0, 3).Value = "M-D" Then
                ' All three slots that earlier rows could have filled are free, so no earlier row
                ' joined this group.
                If HDEF1 = "-" And HDEF2 = "-" And HDEF3 = "-" Then
                    HDEF1 = homebench(1, 3).Value
                ElseIf HDEF2 = "-" And HDEF1 <> "-" And HDEF3 = "-" Then
                    If HDEF1 = homebench(1, 0).Value Then
                        If CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 3).Value
                        Else
                            HDEF2 = homebench(1, 3).Value
                        End If
                    ElseIf HDEF1 = homebench(1, 1).Value Then
                        If CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 3).Value
                        Else
                            HDEF2 = homebench(1, 3).Value
                        End If
                    Else
                        ' Fallback: slot 1 matches neither row 0's name nor row 1's, so it is
                        ' taken to hold row 2 and row 3 is compared with row 2's rating.
                        If CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 3).Value
                        Else
                            HDEF2 = homebench(1, 3).Value
                        End If
                    End If
                ElseIf HDEF1 <> "-" And HDEF2 <> "-" And HDEF3 = "-" Then
                    ' Two slots are taken, so this uses the same top-down scan as row 2, with row
                    ' 2 added as a possible holder. The three slot-1 tests come first, then the
                    ' three slot-2 tests. Within one slot, the order in which rows are tested does
                    ' not change the result when bench names differ, because a slot holds one
                    ' name.
                    If HDEF1 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 3).Value
                    ElseIf HDEF1 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 3).Value
                    ElseIf HDEF1 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 3).Value
                    ElseIf HDEF2 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 3).Value
                    ElseIf HDEF2 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 3).Value
                    ElseIf HDEF2 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 3).Value
                    Else
                        ' Row 3 is not strictly above either held player, so it takes slot 3.
                        HDEF3 = homebench(1, 3).Value
                    End If
                ElseIf HDEF1 <> "-" And HDEF2 <> "-" And HDEF3 <> "-" Then
                    ' Three slots are taken: nine tests, three per slot, scan slots 1 to 3. The
                    ' first match inserts row 3 and shifts everything beneath it down by one, with
                    ' slot 4 receiving the old slot 3.
                    If HDEF1 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 3).Value
                    ElseIf HDEF1 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 3).Value
                    ElseIf HDEF1 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 3).Value
                    ElseIf HDEF2 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                        ' Example: HDEF1 to HDEF3 hold rows 0 (80), 1 (70) and 2 (60), and row 3
                        ' is DEF 75. The slot-1 test for row 0 fails because 75 > 80 is false.
                        ' HDEF2 is row 1 and 75 > 70 holds, so the list becomes rows 0, 3, 1, 2.
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 3).Value
                    ElseIf HDEF2 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 3).Value
                    ElseIf HDEF2 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 3).Value
                    ElseIf HDEF3 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = homebench(1, 3).Value
                    ElseIf HDEF3 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = homebench(1, 3).Value
                    ElseIf HDEF3 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = homebench(1, 3).Value
                    Else
                        ' Row 3 rates no higher than the lowest held player, so it goes to slot 4.
                        HDEF4 = homebench(1, 3).Value
                    End If
                End If
            End If
            ' Midfield list for row 3, using the same four occupancy branches as the defender
            ' block above on the HMID fields.
            If homebench(0, 3).Value = "MID" Or homebench(0, 3).Value = "M-D" Or homebench(0, 3).Value = "M-F" Then
                If HMID1 = "-" And HMID2 = "-" And HMID3 = "-" Then
                    HMID1 = homebench(1, 3).Value
                ElseIf HMID2 = "-" And HMID1 <> "-" And HMID3 = "-" Then
                    If HMID1 = homebench(1, 0).Value Then
                        If CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            HMID2 = HMID1
                            HMID1 = homebench(1, 3).Value
                        Else
                            HMID2 = homebench(1, 3).Value
                        End If
                    ElseIf HMID1 = homebench(1, 1).Value Then
                        If CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            HMID2 = HMID1
                            HMID1 = homebench(1, 3).Value
                        Else
                            HMID2 = homebench(1, 3).Value
                        End If
                    Else
                        If CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HMID2 = HMID1
                            HMID1 = homebench(1, 3).Value
                        Else
                            HMID2 = homebench(1, 3).Value
                        End If
                    End If
                ElseIf HMID1 <> "-" And HMID2 <> "-" And HMID3 = "-" Then
                    ' Two midfield slots are taken. Six tests cover rows 0 to 2 as possible
                    ' holders of slot 1, then of slot 2, before falling to slot 3.
                    If HMID1 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 3).Value
                    ElseIf HMID1 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 3).Value
                    ElseIf HMID1 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 3).Value
                    ElseIf HMID2 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                        HMID3 = HMID2
                        HMID2 = homebench(1, 3).Value
                    ElseIf HMID2 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                        HMID3 = HMID2
                        HMID2 = homebench(1, 3).Value
                    ElseIf HMID2 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                        HMID3 = HMID2
                        HMID2 = homebench(1, 3).Value
                    Else
                        HMID3 = homebench(1, 3).Value
                    End If
                ElseIf HMID1 <> "-" And HMID2 <> "-" And HMID3 <> "-" Then
                    If HMID1 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 3).Value
                    ElseIf HMID1 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 3).Value
                    ElseIf HMID1 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 3).Value
                    ElseIf HMID2 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = homebench(1, 3).Value
                    ElseIf HMID2 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = homebench(1, 3).Value
                    ElseIf HMID2 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = homebench(1, 3).Value
                    ElseIf HMID3 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                        HMID4 = HMID3
                        HMID3 = homebench(1, 3).Value
                    ElseIf HMID3 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                        HMID4 = HMID3
                        HMID3 = homebench(1, 3).Value
                    ElseIf HMID3 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                        HMID4 = HMID3
                        HMID3 = homebench(1, 3).Value
                    Else
                        HMID4 = homebench(1, 3).Value
                    End If
                End If
            End If
            ' Forward list for row 3, using the same branches on the HFWD fields and reached by
            ' FWD and M-F rows.
            If homebench(0, 3).Value = "FWD" Or homebench(0, 3).Value = "M-F" Then
                If HFWD1 = "-" And HFWD2 = "-" And HFWD3 = "-" Then
                    HFWD1 = homebench(1, 3).Value
                ElseIf HFWD2 = "-" And HFWD1 <> "-" And HFWD3 = "-" Then
                    If HFWD1 = homebench(1, 0).Value Then
                        If CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 3).Value
                        Else
                            HFWD2 = homebench(1, 3).Value
                        End If
                    ElseIf HFWD1 = homebench(1, 1).Value Then
                        If CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 3).Value
                        Else
                            HFWD2 = homebench(1, 3).Value
                        End If
                    Else
                        If CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 3).Value
                        Else
                            HFWD2 = homebench(1, 3).Value
                        End If
                    End If
                ElseIf HFWD1 <> "-" And HFWD2 <> "-" And HFWD3 = "-" Then
                    If HFWD1 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 3).Value
                    ElseIf HFWD1 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 3).Value
                    ElseIf HFWD1 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 3).Value
                    ElseIf HFWD2 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 3).Value
                    ElseIf HFWD2 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 3).Value
                    ElseIf HFWD2 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 3).Value
                    Else
                        HFWD3 = homebench(1, 3).Value
                    End If
                ElseIf HFWD1 <> "-" And HFWD2 <> "-" And HFWD3 <> "-" Then
                    If HFWD1 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 3).Value
                    ElseIf HFWD1 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 3).Value
                    ElseIf HFWD1 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                        ' Example: HFWD1 to HFWD3 hold rows 2 (77), 0 (71) and 1 (66), and row 3
                        ' is FWD 80. The slot-1 tests for rows 0 and 1 fail on the name, and the
                        ' test for row 2 succeeds with 80 > 77. Row 3 becomes HFWD1 and the other
                        ' three move down to slots 2 to 4.
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 3).Value
                    ElseIf HFWD2 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 3).Value
                    ElseIf HFWD2 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 3).Value
                    ElseIf HFWD2 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 3).Value
                    ElseIf HFWD3 = homebench(1, 1).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = homebench(1, 3).Value
                    ElseIf HFWD3 = homebench(1, 0).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = homebench(1, 3).Value
                    ElseIf HFWD3 = homebench(1, 2).Value And CInt(homebench(2, 3).Value) > CInt(homebench(2, 2).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = homebench(1, 3).Value
                    Else
                        HFWD4 = homebench(1, 3).Value
                    End If
                End If
            End If
        End If
        ' Row 4, the last bench row, can meet zero to four filled slots, so each group has five
        ' branches and the final Else fills slot 5. When bench names are distinct, each list
        ' afterwards holds its group's eligible bench players from highest to lowest rating, with
        ' earlier rows first on ties, followed by "-" in any unused slots.
        If Microsoft.VisualBasic.Left(homebench(1, 4).Value, 1) <> "-" And Microsoft.VisualBasic.Left(homebench(1, 4).Value, 1) <> " " And homebench(1, 4).Value <> "" Then
            If homebench(0, 4).Value = "DEF" Or homebench(0, 4).Value = "M-D" Then
                ' All four slots that earlier rows could have filled are free, so row 4 heads the
                ' list.
                If HDEF1 = "-" And HDEF2 = "-" And HDEF3 = "-" And HDEF4 = "-" Then
                    HDEF1 = homebench(1, 4).Value
                ElseIf HDEF2 = "-" And HDEF1 <> "-" And HDEF3 = "-" And HDEF4 = "-" Then
                    If HDEF1 = homebench(1, 0).Value Then
                        If CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        Else
                            HDEF2 = homebench(1, 4).Value
                        End If
                    ElseIf HDEF1 = homebench(1, 1).Value Then
                        If CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        Else
                            HDEF2 = homebench(1, 4).Value
                        End If
                    ElseIf HDEF1 = homebench(1, 2).Value Then
                        If CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        Else
                            HDEF2 = homebench(1, 4).Value
                        End If
                    Else
                        ' Fallback: slot 1 matches none of rows 0 to 2 by name, so it is taken to
                        ' hold row 3.
                        If CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HDEF2 = HDEF1
                            HDEF1 = homebench(1, 4).Value
                        Else
                            HDEF2 = homebench(1, 4).Value
                        End If
                    End If
                ElseIf HDEF1 <> "-" And HDEF2 <> "-" And HDEF3 = "-" Then
                    ' Two slots are taken. HDEF4 is not tested here because slots fill in order,
                    ' so a free slot 3 means slot 4 is free too. Eight tests check rows 0 to 3
                    ' against slot 1 and then against slot 2.
                    If HDEF1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 4).Value
                    ElseIf HDEF1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 4).Value
                    ElseIf HDEF1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 4).Value
                    ElseIf HDEF1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 4).Value
                    ElseIf HDEF2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 4).Value
                    ElseIf HDEF2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 4).Value
                    ElseIf HDEF2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 4).Value
                    ElseIf HDEF2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 4).Value
                    Else
                        ' Row 4 is not strictly above either held player, so it takes slot 3.
                        HDEF3 = homebench(1, 4).Value
                    End If
                ElseIf HDEF1 <> "-" And HDEF2 <> "-" And HDEF3 <> "-" And HDEF4 = "-" Then
                    ' Three slots are taken: twelve tests, four candidate rows for each of slots 1
                    ' to 3. A match shifts the names beneath it down toward slot 4.
                    If HDEF1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 4).Value
                    ElseIf HDEF1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 4).Value
                    ElseIf HDEF1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 4).Value
                    ElseIf HDEF1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 4).Value
                    ElseIf HDEF2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 4).Value
                    ElseIf HDEF2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 4).Value
                    ElseIf HDEF2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 4).Value
                    ElseIf HDEF2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 4).Value
                    ElseIf HDEF3 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = homebench(1, 4).Value
                    ElseIf HDEF3 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = homebench(1, 4).Value
                    ElseIf HDEF3 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = homebench(1, 4).Value
                    ElseIf HDEF3 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HDEF4 = HDEF3
                        HDEF3 = homebench(1, 4).Value
                    Else
                        HDEF4 = homebench(1, 4).Value
                    End If
                Else
                    ' Given in-order filling, this Else is reached when slots 1 to 4 are all
                    ' taken. Sixteen tests scan slots 1 to 4, and a match shifts names down toward
                    ' slot 5. Five bench rows can never need more than five slots, so no name is
                    ' pushed past slot 5.
                    If HDEF1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HDEF5 = HDEF4
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 4).Value
                    ElseIf HDEF1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HDEF5 = HDEF4
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 4).Value
                    ElseIf HDEF1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HDEF5 = HDEF4
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 4).Value
                    ElseIf HDEF1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HDEF5 = HDEF4
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = HDEF1
                        HDEF1 = homebench(1, 4).Value
                    ElseIf HDEF2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HDEF5 = HDEF4
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 4).Value
                    ElseIf HDEF2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        ' Example: slots hold rows 1 (72), 0 (68), 3 (61) and 2 (50), and row 4
                        ' has 70. The slot-1 tests fail because 70 > 72 is false, and the first
                        ' slot-2 test fails on the name. This test finds row 0 in slot 2 with 70 >
                        ' 68, so the list becomes rows 1, 4, 0, 3, 2.
                        HDEF5 = HDEF4
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 4).Value
                    ElseIf HDEF2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HDEF5 = HDEF4
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 4).Value
                    ElseIf HDEF2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HDEF5 = HDEF4
                        HDEF4 = HDEF3
                        HDEF3 = HDEF2
                        HDEF2 = homebench(1, 4).Value
                    ElseIf HDEF3 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HDEF5 = HDEF4
                        HDEF4 = HDEF3
                        HDEF3 = homebench(1, 4).Value
                    ElseIf HDEF3 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HDEF5 = HDEF4
                        HDEF4 = HDEF3
                        HDEF3 = homebench(1, 4).Value
                    ElseIf HDEF3 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HDEF5 = HDEF4
                        HDEF4 = HDEF3
                        HDEF3 = homebench(1, 4).Value
                    ElseIf HDEF3 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HDEF5 = HDEF4
                        HDEF4 = HDEF3
                        HDEF3 = homebench(1, 4).Value
                    ElseIf HDEF4 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HDEF5 = HDEF4
                        HDEF4 = homebench(1, 4).Value
                    ElseIf HDEF4 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HDEF5 = HDEF4
                        HDEF4 = homebench(1, 4).Value
                    ElseIf HDEF4 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HDEF5 = HDEF4
                        HDEF4 = homebench(1, 4).Value
                    ElseIf HDEF4 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HDEF5 = HDEF4
                        HDEF4 = homebench(1, 4).Value
                    Else
                        ' Row 4 is not strictly above any of the four held players, so it takes
                        ' slot 5, the last place.
                        HDEF5 = homebench(1, 4).Value
                    End If
                End If
            End If
            ' Midfield list for row 4 uses the same five branches as the defender block on the
            ' HMID fields.
            If homebench(0, 4).Value = "MID" Or homebench(0, 4).Value = "M-D" Or homebench(0, 4).Value = "M-F" Then
                If HMID1 = "-" And HMID2 = "-" And HMID3 = "-" And HMID4 = "-" Then
                    HMID1 = homebench(1, 4).Value
                ElseIf HMID2 = "-" And HMID1 <> "-" And HMID3 = "-" And HMID4 = "-" Then
                    If HMID1 = homebench(1, 0).Value Then
                        If CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        Else
                            HMID2 = homebench(1, 4).Value
                        End If
                    ElseIf HMID1 = homebench(1, 1).Value Then
                        If CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        Else
                            HMID2 = homebench(1, 4).Value
                        End If
                    ElseIf HMID1 = homebench(1, 2).Value Then
                        If CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        Else
                            HMID2 = homebench(1, 4).Value
                        End If
                    Else
                        If CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HMID2 = HMID1
                            HMID1 = homebench(1, 4).Value
                        Else
                            HMID2 = homebench(1, 4).Value
                        End If
                    End If
                ElseIf HMID1 <> "-" And HMID2 <> "-" And HMID3 = "-" Then
                    ' Two midfield slots are taken. The eight tests cover rows 0 to 3 as possible
                    ' holders of slot 1, then of slot 2.
                    If HMID1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 4).Value
                    ElseIf HMID1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 4).Value
                    ElseIf HMID1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 4).Value
                    ElseIf HMID1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 4).Value
                    ElseIf HMID2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HMID3 = HMID2
                        HMID2 = homebench(1, 4).Value
                    ElseIf HMID2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HMID3 = HMID2
                        HMID2 = homebench(1, 4).Value
                    ElseIf HMID2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HMID3 = HMID2
                        HMID2 = homebench(1, 4).Value
                    ElseIf HMID2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HMID3 = HMID2
                        HMID2 = homebench(1, 4).Value
                    Else
                        HMID3 = homebench(1, 4).Value
                    End If
                ElseIf HMID1 <> "-" And HMID2 <> "-" And HMID3 <> "-" And HMID4 = "-" Then
                    If HMID1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 4).Value
                    ElseIf HMID1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 4).Value
                    ElseIf HMID1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 4).Value
                    ElseIf HMID1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 4).Value
                    ElseIf HMID2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = homebench(1, 4).Value
                    ElseIf HMID2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = homebench(1, 4).Value
                    ElseIf HMID2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = homebench(1, 4).Value
                    ElseIf HMID2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = homebench(1, 4).Value
                    ElseIf HMID3 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HMID4 = HMID3
                        HMID3 = homebench(1, 4).Value
                    ElseIf HMID3 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HMID4 = HMID3
                        HMID3 = homebench(1, 4).Value
                    ElseIf HMID3 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HMID4 = HMID3
                        HMID3 = homebench(1, 4).Value
                    ElseIf HMID3 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HMID4 = HMID3
                        HMID3 = homebench(1, 4).Value
                    Else
                        HMID4 = homebench(1, 4).Value
                    End If
                Else
                    ' Full midfield case, reached with four midfield slots taken. Row 4 can still
                    ' land anywhere from slot 1 to slot 5.
                    If HMID1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HMID5 = HMID4
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 4).Value
                    ElseIf HMID1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HMID5 = HMID4
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 4).Value
                    ElseIf HMID1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HMID5 = HMID4
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 4).Value
                    ElseIf HMID1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HMID5 = HMID4
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = HMID1
                        HMID1 = homebench(1, 4).Value
                    ElseIf HMID2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HMID5 = HMID4
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = homebench(1, 4).Value
                    ElseIf HMID2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HMID5 = HMID4
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = homebench(1, 4).Value
                    ElseIf HMID2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HMID5 = HMID4
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = homebench(1, 4).Value
                    ElseIf HMID2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HMID5 = HMID4
                        HMID4 = HMID3
                        HMID3 = HMID2
                        HMID2 = homebench(1, 4).Value
                    ElseIf HMID3 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HMID5 = HMID4
                        HMID4 = HMID3
                        HMID3 = homebench(1, 4).Value
                    ElseIf HMID3 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HMID5 = HMID4
                        HMID4 = HMID3
                        HMID3 = homebench(1, 4).Value
                    ElseIf HMID3 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HMID5 = HMID4
                        HMID4 = HMID3
                        HMID3 = homebench(1, 4).Value
                    ElseIf HMID3 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HMID5 = HMID4
                        HMID4 = HMID3
                        HMID3 = homebench(1, 4).Value
                    ElseIf HMID4 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HMID5 = HMID4
                        HMID4 = homebench(1, 4).Value
                    ElseIf HMID4 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HMID5 = HMID4
                        HMID4 = homebench(1, 4).Value
                    ElseIf HMID4 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HMID5 = HMID4
                        HMID4 = homebench(1, 4).Value
                    ElseIf HMID4 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HMID5 = HMID4
                        HMID4 = homebench(1, 4).Value
                    Else
                        HMID5 = homebench(1, 4).Value
                    End If
                End If
            End If
            ' Forward list for row 4, the same five branches on the HFWD fields.
            If homebench(0, 4).Value = "FWD" Or homebench(0, 4).Value = "M-F" Then
                If HFWD1 = "-" And HFWD2 = "-" And HFWD3 = "-" And HFWD4 = "-" Then
                    HFWD1 = homebench(1, 4).Value
                ElseIf HFWD2 = "-" And HFWD1 <> "-" And HFWD3 = "-" And HFWD4 = "-" Then
                    If HFWD1 = homebench(1, 0).Value Then
                        If CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        Else
                            HFWD2 = homebench(1, 4).Value
                        End If
                    ElseIf HFWD1 = homebench(1, 1).Value Then
                        If CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        Else
                            HFWD2 = homebench(1, 4).Value
                        End If
                    ElseIf HFWD1 = homebench(1, 2).Value Then
                        If CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        Else
                            HFWD2 = homebench(1, 4).Value
                        End If
                    Else
                        If CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                            HFWD2 = HFWD1
                            HFWD1 = homebench(1, 4).Value
                        Else
                            HFWD2 = homebench(1, 4).Value
                        End If
                    End If
                ElseIf HFWD1 <> "-" And HFWD2 <> "-" And HFWD3 = "-" Then
                    If HFWD1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 4).Value
                    ElseIf HFWD1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 4).Value
                    ElseIf HFWD1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 4).Value
                    ElseIf HFWD1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 4).Value
                    ElseIf HFWD2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 4).Value
                    ElseIf HFWD2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 4).Value
                    ElseIf HFWD2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 4).Value
                    ElseIf HFWD2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 4).Value
                    Else
                        HFWD3 = homebench(1, 4).Value
                    End If
                ElseIf HFWD1 <> "-" And HFWD2 <> "-" And HFWD3 <> "-" And HFWD4 = "-" Then
                    If HFWD1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 4).Value
                    ElseIf HFWD1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 4).Value
                    ElseIf HFWD1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 4).Value
                    ElseIf HFWD1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 4).Value
                    ElseIf HFWD2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 4).Value
                    ElseIf HFWD2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 4).Value
                    ElseIf HFWD2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 4).Value
                    ElseIf HFWD2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 4).Value
                    ElseIf HFWD3 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = homebench(1, 4).Value
                    ElseIf HFWD3 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = homebench(1, 4).Value
                    ElseIf HFWD3 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = homebench(1, 4).Value
                    ElseIf HFWD3 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HFWD4 = HFWD3
                        HFWD3 = homebench(1, 4).Value
                    Else
                        HFWD4 = homebench(1, 4).Value
                    End If
                Else
                    ' The forward list's full case mirrors the defender one. HFWD5 is written only
                    ' in this branch, because only the fifth eligible forward can need it.
                    If HFWD1 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 4).Value
                    ElseIf HFWD1 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 4).Value
                    ElseIf HFWD1 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 4).Value
                    ElseIf HFWD1 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = HFWD1
                        HFWD1 = homebench(1, 4).Value
                    ElseIf HFWD2 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 4).Value
                    ElseIf HFWD2 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 4).Value
                    ElseIf HFWD2 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 4).Value
                    ElseIf HFWD2 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = HFWD3
                        HFWD3 = HFWD2
                        HFWD2 = homebench(1, 4).Value
                    ElseIf HFWD3 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = HFWD3
                        HFWD3 = homebench(1, 4).Value
                    ElseIf HFWD3 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = HFWD3
                        HFWD3 = homebench(1, 4).Value
                    ElseIf HFWD3 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = HFWD3
                        HFWD3 = homebench(1, 4).Value
                    ElseIf HFWD3 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = HFWD3
                        HFWD3 = homebench(1, 4).Value
                    ElseIf HFWD4 = homebench(1, 1).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 1).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = homebench(1, 4).Value
                    ElseIf HFWD4 = homebench(1, 0).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 0).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = homebench(1, 4).Value
                    ElseIf HFWD4 = homebench(1, 2).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 2).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = homebench(1, 4).Value
                    ElseIf HFWD4 = homebench(1, 3).Value And CInt(homebench(2, 4).Value) > CInt(homebench(2, 3).Value) Then
                        HFWD5 = HFWD4
                        HFWD4 = homebench(1, 4).Value
                    Else
                        ' Row 4 rates no higher than any of the four forwards already placed, so
                        ' it fills the last slot.
                        HFWD5 = homebench(1, 4).Value
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Computer substitutions for the home side: each injured starter on rows 1 to 10 (name marked
    ''' "-", not sent off) is replaced by the first name of hsubranking's list for his position,
    ''' through hsubbutton_Click as a human's swap would be, while substitutions remain.
    ''' </summary>
    Public Sub hautosub()
        ' Starter rows 1 to 10 are examined in order, and row 0 is never considered. Rows are
        ' handled one at a time, so any swap for an earlier row is finished before the next row is
        ' checked.
        For row As Integer = 1 To 10
            ' This is checked on every pass rather than once before the loop, so the state after
            ' any swap made earlier in this loop decides whether to go on. The substitutions test
            ' is an exact text match on the label, so the loop stops only when that label reads
            ' exactly this string.
            If time.Text = "FT" Or time.Text = "PK" Or hsubstitutes.Text = "Substitutions remaining: 0" Then Exit For
            ' Column 3 of the starter grid holds the card mark. A cell value of Nothing compares
            ' unequal to both R and YR, so a row with no mark still qualifies.
            Dim card As String = homestarters.Item(3, row).Value
            ' The name cell must hold text, because StartsWith is called on it late-bound and a
            ' value of Nothing would raise an exception. And evaluates all three tests regardless
            ' of the first.
            If homestarters.Item(1, row).Value.StartsWith("-") And card <> "R" And card <> "YR" Then
                ' The ranking is rebuilt for each marked starter, so the lists reflect the bench
                ' as it stands after any swap already made in this loop. Fields from an earlier
                ' call are not reused.
                hsubranking()
                ' Stays "-" when the starter's code matches no case below. That is the same marker
                ' hsubranking uses for an empty slot, so both cases lead to the same skip further
                ' down.
                Dim incoming As String = "-"
                ' A starter's code picks a single list. DEF uses the defender head; MID, M-D and
                ' M-F use the midfield head; FWD uses the forward head. An M-D starter therefore
                ' draws from the midfield list, not the defender list, and only slot 1 of any list
                ' is used here.
                Select Case homestarters.Item(0, row).Value
                    Case "DEF" : incoming = HDEF1
                    Case "MID", "M-D", "M-F" : incoming = HMID1
                    Case "FWD" : incoming = HFWD1
                End Select
                ' No eligible bench player exists in that group, so the marked starter stays on
                ' and the loop moves to the next row.
                If incoming <> "-" Then
                    ' The ranking stores names, not row numbers, so the bench row is found again
                    ' by matching the name. The first row holding that exact name is the one used.
                    For benchrow As Integer = 0 To 4
                        If homebench.Item(1, benchrow).Value = incoming Then
                            ' hsubbutton_Click receives Nothing for both sender and event
                            ' arguments, so from here its only input is the two grids' current
                            ' cells. Both cells must be set before the call.
                            homestarters.CurrentCell = homestarters.Item(1, row)
                            homebench.CurrentCell = homebench.Item(1, benchrow)
                            hsubbutton_Click(Nothing, Nothing)
                            ' Leaving after the first matching bench row means each marked starter
                            ' row triggers at most one call to hsubbutton_Click.
                            Exit For
                        End If
                    Next
                End If
            End If
        Next
        ' Callers disable NEXT before the call; a human side's pending shot keeps it off.
        If time.Text <> "FT" And Not shootv.Visible And Not shooth.Visible Then NEXTBUTTON.Enabled = True
    End Sub
End Class
