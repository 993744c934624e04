Option Strict Off
Option Explicit On


Partial Public Class Form2
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Ranks the first five rows of Visitorbench into three lists of up to five names each:
    ''' VDEF1-5, VMID1-5 and VFWD1-5, best first. Column 0 holds the position code, column 1 the
    ''' name and column 2 the rating. Rows are read in order 0 to 4, and each row is inserted into
    ''' the lists built from the rows before it.
    ''' </summary>
    Public Sub vsubranking()
        ' Every slot is reset to "-" first, so names from an earlier call never carry over. "-" is
        ' the empty marker that every later branch tests for. A real name can never equal it,
        ' because rows whose name starts with "-" are skipped.
        VDEF1 = "-"
        ' Slots 2 to 5 need the reset as much as slot 1. Later rows count how many names a list
        ' already holds by testing which of slots 2, 3 and 4 still read "-". A name left over from
        ' an earlier call would send a row into the branch meant for a fuller list.
        VDEF2 = "-"
        VDEF3 = "-"
        VDEF4 = "-"
        VDEF5 = "-"

        ' The midfield list is reset the same way. Its "-" marker is read by the MID branches
        ' below.
        VMID1 = "-"
        ' As with defence, the later MID branches pick the one-, two-, three- or four-name case
        ' only from which VMID slots read "-", so all five slots are reset together.
        VMID2 = "-"
        VMID3 = "-"
        VMID4 = "-"
        VMID5 = "-"

        ' The attack list is reset the same way. Its "-" marker is read by the FWD branches below.
        VFWD1 = "-"
        ' VFWD2 to VFWD5 are cleared for the same counting reason. Only VFWD1 to VFWD4 are ever
        ' tested, and VFWD5 is written only inside the row 4 block.
        VFWD2 = "-"
        VFWD3 = "-"
        VFWD4 = "-"
        VFWD5 = "-"

        ' Row 0 is left out of every list when its name starts with "-" or a space, or is empty
        ' (an unfilled bench slot). Row 0 needs no rating comparison because all lists are still
        ' empty here.
        If (Microsoft.VisualBasic.Left(Visitorbench.Item(1, 0).Value, 1) <> "-") And (Microsoft.VisualBasic.Left(Visitorbench.Item(1, 0).Value, 1) <> " ") And (Visitorbench.Item(1, 0).Value <> "") Then
            ' "M-D" counts for both defence and midfield, so one row can fill a slot in two lists.
            ' Any position text other than the five codes used here keeps the row out of all three
            ' lists.
            If (Visitorbench.Item(0, 0).Value = "DEF") Or (Visitorbench.Item(0, 0).Value = "M-D") Then
                ' Writing row 0 into slot 1 starts the rule every later block depends on. Each
                ' list fills from slot 1 downward with no gaps, so if a slot reads "-", every slot
                ' after it does too. A list's length can therefore be read from its first "-".
                VDEF1 = Visitorbench.Item(1, 0).Value
            End If
            ' "M-D" and "M-F" both count as midfield. A dual-position player therefore shows up in
            ' MID and also in DEF or FWD.
            If (Visitorbench.Item(0, 0).Value = "M-D") Or (Visitorbench.Item(0, 0).Value = "MID") Or (Visitorbench.Item(0, 0).Value = "M-F") Then
                ' A "M-D" row passes both this test and the DEF test above, so the same name can
                ' sit in slot 1 of two lists at once. Each list is then ranked on its own by later
                ' rows.
                VMID1 = Visitorbench.Item(1, 0).Value
            End If
            ' "M-F" counts for both midfield and attack.
            If (Visitorbench.Item(0, 0).Value = "M-F") Or (Visitorbench.Item(0, 0).Value = "FWD") Then
                ' "DEF" never reaches this list and "FWD" never reaches the MID list, so only the
                ' two dual codes put one name into more than one list.
                VFWD1 = Visitorbench.Item(1, 0).Value
            End If

        End If
        ' Row 1 block. Before it, each list holds at most one name, and that name can only be row
        ' 0's.
        If (Microsoft.VisualBasic.Left(Visitorbench.Item(1, 1).Value, 1) <> "-") And (Microsoft.VisualBasic.Left(Visitorbench.Item(1, 1).Value, 1) <> " ") And (Visitorbench.Item(1, 1).Value <> "") Then
            ' Position is tested per row and per list. Row 1 can enter a list that row 0 did not,
            ' and the two lists a dual-position row enters are handled by separate, independent
            ' blocks that each do their own comparison.
            If (Visitorbench.Item(0, 1).Value = "DEF") Or (Visitorbench.Item(0, 1).Value = "M-D") Then
                ' An empty slot 1 means row 0 did not qualify for this list, so row 1 takes the
                ' top without any comparison.
                If (VDEF1 = "-") Then
                    ' Slot 2 stays "-" here, so the list still reads as one name long when row 2
                    ' is placed.
                    VDEF1 = Visitorbench.Item(1, 1).Value
                Else
                    ' A filled slot 1 here can only hold row 0, so the ratings of rows 1 and 0 are
                    ' compared directly. The test is strictly greater, so on a tie row 0 keeps
                    ' slot 1. CInt throws on rating text it cannot convert to a number. For
                    ' example, ratings 75 and 70 give row 1 the top slot; 70 and 70 leave row 0
                    ' there.
                    If (CInt(Visitorbench.Item(2, 1).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        ' The copy down must come before the overwrite. VDEF1 is read into VDEF2
                        ' first; in the other order row 0's name would be lost and row 1's name
                        ' would fill both slots.
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 1).Value
                    Else
                        ' Row 1 goes below row 0 whenever its rating is equal or lower. After this
                        ' block the list is in descending rating order, with ties kept in row
                        ' order, and every later block relies on that order.
                        VDEF2 = Visitorbench.Item(1, 1).Value
                    End If
                End If
            End If
            ' Same placement as the defence block above, applied to the midfield list. Row 1
            ' qualifies with "M-D", "MID" or "M-F".
            If (Visitorbench.Item(0, 1).Value = "M-D") Or (Visitorbench.Item(0, 1).Value = "MID") Or (Visitorbench.Item(0, 1).Value = "M-F") Then
                ' The midfield list can only have been filled by row 0 when that row held "M-D",
                ' "MID" or "M-F", so a filled VMID1 here is known to be row 0's name.
                If (VMID1 = "-") Then
                    VMID1 = Visitorbench.Item(1, 1).Value
                Else
                    ' Because that one occupant is row 0, its rating is read straight from cell
                    ' (2, 0). No name lookup is needed until row 2, when a single occupant could
                    ' come from either earlier row.
                    If (CInt(Visitorbench.Item(2, 1).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 1).Value
                    Else
                        ' Equal ratings land here, which keeps row 0 first in midfield just as in
                        ' defence.
                        VMID2 = Visitorbench.Item(1, 1).Value
                    End If
                End If
            End If
            ' Same placement applied to the attack list. Row 1 qualifies with "M-F" or "FWD".
            If (Visitorbench.Item(0, 1).Value = "M-F") Or (Visitorbench.Item(0, 1).Value = "FWD") Then
                ' Only "M-F" or "FWD" on row 0 can have filled VFWD1, so the comparison below with
                ' row 0's rating is always paired with the right occupant.
                If (VFWD1 = "-") Then
                    VFWD1 = Visitorbench.Item(1, 1).Value
                Else
                    ' Example: row 0 "FWD" rated 64 and row 1 "M-F" rated 66. Since 66 > 64, row 1
                    ' moves to VFWD1 and row 0 to VFWD2; row 1 also entered the midfield list in
                    ' the block above.
                    If (CInt(Visitorbench.Item(2, 1).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 1).Value
                    Else
                        VFWD2 = Visitorbench.Item(1, 1).Value
                    End If
                End If
            End If

        End If
        ' Row 2 block. Each list now holds zero, one or two names, drawn only from rows 0 and 1.
        If (Microsoft.VisualBasic.Left(Visitorbench.Item(1, 2).Value, 1) <> "-") And (Microsoft.VisualBasic.Left(Visitorbench.Item(1, 2).Value, 1) <> " ") And (Visitorbench.Item(1, 2).Value <> "") Then
            ' From row 2 on, a filled slot can hold a name from more than one earlier row. Each
            ' block must therefore find which row a slot's name came from, by matching names,
            ' before it can read that row's rating.
            If (Visitorbench.Item(0, 2).Value = "DEF") Or (Visitorbench.Item(0, 2).Value = "M-D") Then

                ' No earlier row qualified, so row 2 goes straight to slot 1.
                If (VDEF1 = "-") And (VDEF2 = "-") Then
                    VDEF1 = Visitorbench.Item(1, 2).Value
                ElseIf (VDEF2 = "-") And (VDEF1 <> "-") Then
                    ' With exactly one name in the list, it came from row 0 or row 1, and this
                    ' name test decides which row's rating cell to compare with. Any name other
                    ' than row 0's is taken as row 1's in the Else branch.
                    If (VDEF1 = Visitorbench.Item(1, 0).Value) Then
                        ' The test is strictly greater again, so a row 2 rating equal to row 0's
                        ' leaves row 0 in slot 1 and puts row 2 second. CInt rounds fractional
                        ' text to the nearest whole number, with halves going to the even one, so
                        ' "70.5" compares as 70 and "71.5" as 72.
                        If (CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench.Item(1, 2).Value
                        Else
                            VDEF2 = Visitorbench.Item(1, 2).Value
                        End If
                    Else
                        ' Example: row 0 is "MID" and stays out of this list, row 1 is "DEF" "B"
                        ' 68, and row 2 is "M-D" "C" 71. VDEF1 is "B", not row 0's name, so 71 is
                        ' compared with 68 and the list becomes C, B.
                        If CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 1).Value) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench.Item(1, 2).Value
                        Else
                            VDEF2 = Visitorbench.Item(1, 2).Value
                        End If
                    End If
                ElseIf (VDEF1 <> "-") And (VDEF2 <> "-") Then
                    ' Each test pairs a slot with the row whose name it holds and then compares
                    ' ratings. VB's And does not short-circuit, so CInt runs on both ratings even
                    ' when the names differ. If two bench players share a name, the name match
                    ' picks whichever row is tested first.
                    If (VDEF1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        ' The shift runs from the bottom up, VDEF3 first, so each slot's name is
                        ' copied down before the slot above overwrites it. In the reverse order
                        ' VDEF1 would be copied across the whole list.
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 2).Value
                    ElseIf (VDEF1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 2).Value

                    ElseIf (VDEF2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 2).Value

                    ElseIf (VDEF2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        ' The slot 2 tests check row 1 before row 0, the reverse of the slot 1
                        ' tests. With distinct names only one owner test per slot can match, so
                        ' this order does not change the result.
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 2).Value
                    Else
                        ' Row 2 outrated neither occupant, or tied with one, so it is appended as
                        ' slot 3. Ties never move a newcomer above an earlier row.
                        VDEF3 = Visitorbench.Item(1, 2).Value

                    End If
                End If
            End If

            ' Midfield insertion for row 2, with the same structure as the defence block above.
            If (Visitorbench.Item(0, 2).Value = "MID") Or (Visitorbench.Item(0, 2).Value = "M-D") Or (Visitorbench.Item(0, 2).Value = "M-F") Then

                ' No earlier row is in the midfield list, so row 2 takes slot 1.
                If (VMID1 = "-") And (VMID2 = "-") Then
                    ' Row 2 is the first midfield entry here: neither earlier row had a midfield
                    ' code, or the name filter skipped them.
                    VMID1 = Visitorbench.Item(1, 2).Value
                ElseIf (VMID2 = "-") And (VMID1 <> "-") Then
                    ' Same owner lookup as in defence: a single name that is not row 0's is
                    ' treated as row 1's in the Else branch below.
                    If (VMID1 = Visitorbench.Item(1, 0).Value) Then
                        ' Example: row 0 "MID" "A" 60 and row 2 "M-F" "C" 60 tie. Since 60 > 60
                        ' fails, the list is A, C and the earlier row keeps the top.
                        If (CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench.Item(1, 2).Value
                        Else
                            VMID2 = Visitorbench.Item(1, 2).Value
                        End If
                    Else
                        ' Reached when row 1 filled VMID1, because row 0 was skipped by the name
                        ' filter or carried "DEF" or "FWD".
                        If CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 1).Value) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench.Item(1, 2).Value

                        Else
                            VMID2 = Visitorbench.Item(1, 2).Value

                        End If
                    End If

                ElseIf (VMID1 <> "-") And (VMID2 <> "-") Then
                    ' Each of the four tests converts both ratings through CInt before And
                    ' combines them. The rating cells of rows 0, 1 and 2 are therefore all
                    ' converted here, including a row the name filter skipped, even though at most
                    ' one test can match by name.
                    If (VMID1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 2).Value
                    ElseIf (VMID1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 2).Value
                    ElseIf (VMID2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        ' Row 2 takes slot 2 and the former slot 2 name drops to slot 3. VMID1 is
                        ' untouched.
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 2).Value
                    ElseIf (VMID2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 2).Value
                    Else

                        ' Row 2 is placed last in midfield because it beat neither earlier
                        ' occupant.
                        VMID3 = Visitorbench.Item(1, 2).Value
                    End If
                End If
            End If


            ' Attack insertion for row 2, with the same structure as the defence block above.
            If (Visitorbench.Item(0, 2).Value = "FWD") Or (Visitorbench.Item(0, 2).Value = "M-F") Then

                ' No earlier row is in the attack list, so row 2 takes slot 1.
                If (VFWD1 = "-") And (VFWD2 = "-") Then
                    ' Row 2 leads the attack list when neither row 0 nor row 1 carried "FWD" or
                    ' "M-F" with a name that passed the filter.
                    VFWD1 = Visitorbench.Item(1, 2).Value
                ElseIf (VFWD2 = "-") And (VFWD1 <> "-") Then
                    ' A single name that matches row 0 is compared with row 0's rating. Any other
                    ' single name is compared with row 1's rating in the Else branch.
                    If (VFWD1 = Visitorbench.Item(1, 0).Value) Then
                        If (CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench.Item(1, 2).Value
                        Else
                            VFWD2 = Visitorbench.Item(1, 2).Value
                        End If
                    Else
                        If CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 1).Value) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench.Item(1, 2).Value

                        Else
                            VFWD2 = Visitorbench.Item(1, 2).Value

                        End If
                    End If
                ElseIf (VFWD1 <> "-") And (VFWD2 <> "-") Then
                    ' This is the same four-test chain as in defence and midfield: slot 1 against
                    ' rows 0 and 1, then slot 2 against rows 1 and 0, falling through to slot 3.
                    If (VFWD1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 2).Value
                    ElseIf (VFWD1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 2).Value

                    ElseIf (VFWD2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        ' Example: the FWD list is A 72 (row 0), B 65 (row 1), and row 2 is rated
                        ' 70. It fails 70 > 72 for slot 1, fails the row 1 name test for slot 1,
                        ' then 70 > 65 places it at slot 2, giving A, C, B.
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 2).Value

                    ElseIf (VFWD2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 2).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 2).Value
                    Else
                        ' Row 2 rated no higher than both occupants, so it is appended at VFWD3. A
                        ' tie with slot 2 therefore keeps the earlier row above it.
                        VFWD3 = Visitorbench.Item(1, 2).Value

                    End If
                End If
            End If

        End If
        ' Row 3 block. Each list holds up to three names from rows 0 to 2, so row 3 can reach at
        ' most slot 4.
        If (Microsoft.VisualBasic.Left(Visitorbench.Item(1, 3).Value, 1) <> "-") And (Microsoft.VisualBasic.Left(Visitorbench.Item(1, 3).Value, 1) <> " ") And (Visitorbench.Item(1, 3).Value <> "") Then
            ' From here each slot can hold a name from any of rows 0 to 2, so every chain below
            ' tests each slot against three possible owners.
            If (Visitorbench.Item(0, 3).Value = "DEF") Or (Visitorbench.Item(0, 3).Value = "M-D") Then

                ' No earlier row qualified for defence, so row 3 takes slot 1.
                If (VDEF1 = "-") And (VDEF2 = "-") And (VDEF3 = "-") Then
                    ' Under the no-gap rule, VDEF1 reading "-" already means the whole list is
                    ' empty. Row 3 lands in slot 1 and the other slots stay "-".
                    VDEF1 = Visitorbench.Item(1, 3).Value
                ElseIf (VDEF2 = "-") And (VDEF1 <> "-") And (VDEF3 = "-") Then
                    ' With one name present, the lookup tries row 0 and then row 1. Row 2 is left
                    ' to the Else branch, so the last possible owner never needs its own name
                    ' test.
                    If (VDEF1 = Visitorbench.Item(1, 0).Value) Then
                        If (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench.Item(1, 3).Value
                        Else
                            VDEF2 = Visitorbench.Item(1, 3).Value
                        End If
                    ElseIf (VDEF1 = Visitorbench.Item(1, 1).Value) Then
                        ' Example: row 1 "DEF" "B" 70 is alone and row 3 "DEF" "D" is rated 70.
                        ' Since 70 > 70 fails, B stays first and D becomes slot 2.
                        If (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench.Item(1, 3).Value
                        Else
                            VDEF2 = Visitorbench.Item(1, 3).Value
                        End If
                    Else
                        ' Reached only when the single name matched neither row 0 nor row 1. It is
                        ' taken to be row 2's name, so row 2's rating is the one compared.
                        If (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench.Item(1, 3).Value
                        Else
                            VDEF2 = Visitorbench.Item(1, 3).Value
                        End If
                    End If
                ElseIf (VDEF1 <> "-") And (VDEF2 <> "-") And (VDEF3 = "-") Then
                    ' Worked example. Suppose row 0 is DEF "A" 70, row 1 is M-D "B" 75 and row 3
                    ' is DEF "D" 72. The list before row 3 is B, A. Slot 1 is B (row 1), and 72 is
                    ' not above 75. Slot 2 is A (row 0), and 72 is above 70. The result is B, D,
                    ' A.
                    If (VDEF1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        ' Three assignments move slots 1 and 2 down to slots 2 and 3 before row 3
                        ' takes slot 1, bottom up as in the row 2 block.
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 3).Value
                    ElseIf (VDEF1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 3).Value
                    ElseIf (VDEF1 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 3).Value

                    ElseIf (VDEF2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        ' Six tests cover two slots with three possible owners each. The first
                        ' test that passes decides the placement, and slot 1's tests always run
                        ' before slot 2's, so row 3 never lands below a slot it outrates.
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 3).Value

                    ElseIf (VDEF2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 3).Value

                    ElseIf (VDEF2 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 3).Value
                    Else
                        ' Row 3 beat neither occupant, so it becomes slot 3.
                        VDEF3 = Visitorbench.Item(1, 3).Value

                    End If
                ElseIf (VDEF1 <> "-") And (VDEF2 <> "-") And (VDEF3 <> "-") Then
                    ' With three names present the chain has nine tests, three owners for each of
                    ' slots 1 to 3. Example: A 80 (row 0), B 75 (row 1), C 60 (row 2), and row 3
                    ' rated 70. It fails every slot 1 and slot 2 test, then passes 70 > 60 against
                    ' row 2 at slot 3, giving A, B, D, C.
                    If (VDEF1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        ' A four-step shift moves slots 1 to 3 down one place before row 3 takes
                        ' slot 1. VDEF4 is first written by the row 3 block, since no list can
                        ' reach four names earlier.
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 3).Value
                    ElseIf (VDEF1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 3).Value
                    ElseIf (VDEF1 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 3).Value
                    ElseIf (VDEF2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 3).Value

                    ElseIf (VDEF2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 3).Value

                    ElseIf (VDEF2 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 3).Value
                    ElseIf (VDEF3 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        ' A slot 3 placement moves only the old third name down to slot 4. Slots 1
                        ' and 2 are unchanged.
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench.Item(1, 3).Value

                    ElseIf (VDEF3 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench.Item(1, 3).Value

                    ElseIf (VDEF3 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench.Item(1, 3).Value
                    Else
                        ' Row 3 rated no higher than any of the three, so it becomes slot 4.
                        VDEF4 = Visitorbench.Item(1, 3).Value
                    End If

                End If

            End If
            ' Midfield insertion for row 3, with the same structure as the defence block above.
            If (Visitorbench.Item(0, 3).Value = "MID") Or (Visitorbench.Item(0, 3).Value = "M-D") Or (Visitorbench.Item(0, 3).Value = "M-F") Then

                ' No earlier row is in the midfield list, so row 3 takes slot 1.
                If (VMID1 = "-") And (VMID2 = "-") And (VMID3 = "-") Then
                    ' An empty midfield list at row 3 means none of rows 0 to 2 both passed the
                    ' name filter and carried a midfield code.
                    VMID1 = Visitorbench.Item(1, 3).Value
                ElseIf (VMID2 = "-") And (VMID1 <> "-") And (VMID3 = "-") Then
                    ' Owner lookup for a single midfield name: row 0, then row 1, then row 2 by
                    ' elimination in the final Else.
                    If (VMID1 = Visitorbench.Item(1, 0).Value) Then
                        If (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench.Item(1, 3).Value
                        Else
                            VMID2 = Visitorbench.Item(1, 3).Value
                        End If
                    ElseIf (VMID1 = Visitorbench.Item(1, 1).Value) Then
                        If (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench.Item(1, 3).Value

                        Else
                            VMID2 = Visitorbench.Item(1, 3).Value
                        End If

                    Else

                        ' Example: row 2 is alone in midfield as "M-D" "C" 58 and row 3 is "MID"
                        ' "D" 63. The name is neither row 0's nor row 1's, so 63 > 58 puts D
                        ' first, giving D, C.
                        If (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench.Item(1, 3).Value

                        Else
                            VMID2 = Visitorbench.Item(1, 3).Value

                        End If

                    End If


                ElseIf (VMID1 <> "-") And (VMID2 <> "-") And (VMID3 = "-") Then
                    ' Two-name midfield chain for row 3: slot 1 against rows 0, 1 and 2, then slot
                    ' 2 against rows 1, 0 and 2. If no test passes, row 3 is appended at VMID3.
                    If (VMID1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 3).Value
                    ElseIf (VMID1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 3).Value
                    ElseIf (VMID1 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 3).Value

                    ElseIf (VMID2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 3).Value

                    ElseIf (VMID2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 3).Value

                    ElseIf (VMID2 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 3).Value
                    Else
                        ' Row 3 rated no higher than either occupant, so it is appended as the
                        ' third midfield name.
                        VMID3 = Visitorbench.Item(1, 3).Value

                    End If
                ElseIf (VMID1 <> "-") And (VMID2 <> "-") And (VMID3 <> "-") Then
                    ' Three-name midfield chain with nine tests in slot order. A name that matches
                    ' its owner but fails the rating test lets the chain carry on to the next
                    ' slot's tests.
                    If (VMID1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 3).Value
                    ElseIf (VMID1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 3).Value
                    ElseIf (VMID1 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 3).Value
                    ElseIf (VMID2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 3).Value

                    ElseIf (VMID2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 3).Value

                    ElseIf (VMID2 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 3).Value
                    ElseIf (VMID3 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        ' Row 3 enters at slot 3, pushing the previous third name to slot 4. Slots
                        ' 1 and 2 keep their names.
                        VMID4 = VMID3
                        VMID3 = Visitorbench.Item(1, 3).Value

                    ElseIf (VMID3 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID4 = VMID3
                        VMID3 = Visitorbench.Item(1, 3).Value

                    ElseIf (VMID3 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VMID4 = VMID3
                        VMID3 = Visitorbench.Item(1, 3).Value
                    Else
                        ' Row 3 becomes the fourth midfield entry.
                        VMID4 = Visitorbench.Item(1, 3).Value
                    End If
                End If
            End If


            ' Attack insertion for row 3, with the same structure as the defence block above.
            If (Visitorbench.Item(0, 3).Value = "FWD") Or (Visitorbench.Item(0, 3).Value = "M-F") Then

                ' No earlier row is in the attack list, so row 3 takes slot 1.
                If (VFWD1 = "-") And (VFWD2 = "-") And (VFWD3 = "-") Then
                    ' Row 3 is the first attacker when rows 0 to 2 held no "FWD" or "M-F" entry
                    ' that passed the name filter.
                    VFWD1 = Visitorbench.Item(1, 3).Value
                ElseIf (VFWD2 = "-") And (VFWD1 <> "-") And (VFWD3 = "-") Then
                    ' As in the other lists, the single attack name is matched by name to row 0 or
                    ' row 1, and is otherwise attributed to row 2.
                    If (VFWD1 = Visitorbench.Item(1, 0).Value) Then
                        If (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench.Item(1, 3).Value
                        Else
                            VFWD2 = Visitorbench.Item(1, 3).Value
                        End If
                    ElseIf (VFWD1 = Visitorbench.Item(1, 1).Value) Then
                        If (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench.Item(1, 3).Value

                        Else
                            VFWD2 = Visitorbench.Item(1, 3).Value

                        End If

                    Else
                        ' Reached when the single attacker is row 2's name, so row 3's rating is
                        ' compared with cell (2, 2).
                        If (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench.Item(1, 3).Value

                        Else
                            VFWD2 = Visitorbench.Item(1, 3).Value

                        End If

                    End If


                ElseIf (VFWD1 <> "-") And (VFWD2 <> "-") And (VFWD3 = "-") Then
                    ' Two-name attack chain for row 3, in the same slot-then-owner order as
                    ' defence: three owner tests for slot 1, then three for slot 2.
                    If (VFWD1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 3).Value
                    ElseIf (VFWD1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 3).Value
                    ElseIf (VFWD1 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 3).Value

                    ElseIf (VFWD2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 3).Value

                    ElseIf (VFWD2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 3).Value

                    ElseIf (VFWD2 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 3).Value
                    Else
                        ' Row 3 is not above either attacker, so it is appended as VFWD3.
                        VFWD3 = Visitorbench.Item(1, 3).Value

                    End If
                ElseIf (VFWD1 <> "-") And (VFWD2 <> "-") And (VFWD3 <> "-") Then
                    ' Three-name attack chain. A newcomer tied with every occupant fails each
                    ' strict comparison, falls through to the Else and is placed fourth.
                    If (VFWD1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 3).Value
                    ElseIf (VFWD1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 3).Value
                    ElseIf (VFWD1 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 3).Value
                    ElseIf (VFWD2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 3).Value

                    ElseIf (VFWD2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 3).Value

                    ElseIf (VFWD2 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 3).Value
                    ElseIf (VFWD3 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        ' A slot 3 placement leaves slots 1 and 2 untouched and pushes the old
                        ' third attacker down to VFWD4.
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench.Item(1, 3).Value

                    ElseIf (VFWD3 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench.Item(1, 3).Value

                    ElseIf (VFWD3 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 3).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench.Item(1, 3).Value
                    Else
                        ' Row 3 is appended at VFWD4. VFWD5 still reads "-" at this point and can
                        ' only change in the row 4 block.
                        VFWD4 = Visitorbench.Item(1, 3).Value

                    End If
                End If
            End If

        End If
        ' Row 4 block, the last row read. Each list holds up to four names from rows 0 to 3, so
        ' slot 5 can only ever be filled here. Rows past 4 are never read.
        If (Microsoft.VisualBasic.Left(Visitorbench.Item(1, 4).Value, 1) <> "-") And (Microsoft.VisualBasic.Left(Visitorbench.Item(1, 4).Value, 1) <> " ") And (Visitorbench.Item(1, 4).Value <> "") Then
            ' Each slot can now hold a name from any of rows 0 to 3, so every chain below has four
            ' possible owners per slot.
            If (Visitorbench.Item(0, 4).Value = "DEF") Or (Visitorbench.Item(0, 4).Value = "M-D") Then

                ' No earlier row qualified for defence, so row 4 takes slot 1.
                If (VDEF1 = "-") And (VDEF2 = "-") And (VDEF3 = "-") And (VDEF4 = "-") Then
                    ' All four "-" tests together mark an empty list. Only VDEF1 to VDEF4 are
                    ' checked because VDEF5 cannot have been filled before this block.
                    VDEF1 = Visitorbench.Item(1, 4).Value
                ElseIf (VDEF2 = "-") And (VDEF1 <> "-") And (VDEF3 = "-") And (VDEF4 = "-") Then
                    ' Single-name lookup now tries rows 0, 1 and 2 by name, with row 3 as the Else
                    ' case.
                    If (VDEF1 = Visitorbench.Item(1, 0).Value) Then
                        If (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench.Item(1, 4).Value
                        Else
                            VDEF2 = Visitorbench.Item(1, 4).Value
                        End If
                    ElseIf (VDEF1 = Visitorbench.Item(1, 1).Value) Then
                        If (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench.Item(1, 4).Value

                        Else
                            VDEF2 = Visitorbench.Item(1, 4).Value

                        End If

                    ElseIf (VDEF1 = Visitorbench.Item(1, 2).Value) Then
                        ' Example: row 2 "M-D" "C" 66 is alone in defence and row 4 is "DEF" "E"
                        ' 70. The name matches row 2 and 70 > 66, so the list becomes E, C.
                        If (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench.Item(1, 4).Value

                        Else
                            VDEF2 = Visitorbench.Item(1, 4).Value

                        End If

                    Else
                        ' The remaining owner is row 3, so its rating cell (2, 3) is the
                        ' comparison.
                        If (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                            VDEF2 = VDEF1
                            VDEF1 = Visitorbench.Item(1, 4).Value

                        Else
                            VDEF2 = Visitorbench.Item(1, 4).Value

                        End If

                    End If


                ElseIf (VDEF1 <> "-") And (VDEF2 <> "-") And (VDEF3 = "-") Then
                    ' With two names taken from any two of rows 0 to 3, the chain checks each slot
                    ' against all four rows. All four rating cells pass through CInt.
                    If (VDEF1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF1 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF1 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 4).Value

                    ElseIf (VDEF2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        ' A slot 2 placement here moves only the old second name down to VDEF3.
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 4).Value

                    ElseIf (VDEF2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 4).Value

                    ElseIf (VDEF2 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF2 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 4).Value
                    Else
                        ' Row 4 rated no higher than either name, so it is appended as VDEF3.
                        VDEF3 = Visitorbench.Item(1, 4).Value
                    End If

                ElseIf (VDEF1 <> "-") And (VDEF2 <> "-") And (VDEF3 <> "-") And (VDEF4 = "-") Then
                    ' Three-name chain with twelve tests: four owners for each of slots 1 to 3,
                    ' checked in slot order so the first pass is the highest slot row 4 outrates.
                    If (VDEF1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF1 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF1 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        ' A four-step shift moves slots 1 to 3 down one place. VDEF4 receives the
                        ' old third name before row 4 takes slot 1.
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 4).Value

                    ElseIf (VDEF2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF2 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 4).Value

                    ElseIf (VDEF2 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF3 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        ' A slot 3 placement moves the old third name to VDEF4 and leaves slots 1
                        ' and 2 as they are.
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench.Item(1, 4).Value

                    ElseIf (VDEF3 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench.Item(1, 4).Value

                    ElseIf (VDEF3 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF3 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench.Item(1, 4).Value
                    Else
                        ' Row 4 rated no higher than any of the three, so it becomes slot 4.
                        VDEF4 = Visitorbench.Item(1, 4).Value
                    End If


                Else
                    ' This Else takes every case the branches above did not, which under the
                    ' no-gap rule is a full four-name list, so VDEF5 is filled only here. At most
                    ' four names exist before row 4, so the five-slot shift never pushes a name
                    ' out of the list.
                    If (VDEF1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        ' Five assignments, bottom up: VDEF5 receives the old fourth name first,
                        ' so no name is lost when row 4 takes slot 1.
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF1 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF1 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = VDEF1
                        VDEF1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 4).Value

                    ElseIf (VDEF2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF2 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 4).Value

                    ElseIf (VDEF2 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = VDEF2
                        VDEF2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF3 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench.Item(1, 4).Value

                    ElseIf (VDEF3 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench.Item(1, 4).Value

                    ElseIf (VDEF3 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF3 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VDEF5 = VDEF4
                        VDEF4 = VDEF3
                        VDEF3 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF4 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        ' Slot 4 tests compare row 4 with whichever row holds the fourth name.
                        ' Example: defenders rated 80, 75, 70, 60 with the 60 on row 0, and row 4
                        ' rated 65. Row 4 fails the first twelve tests, then passes 65 > 60,
                        ' becomes fourth, and the row 0 name goes to VDEF5.
                        VDEF5 = VDEF4
                        VDEF4 = Visitorbench.Item(1, 4).Value

                    ElseIf (VDEF4 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VDEF5 = VDEF4
                        VDEF4 = Visitorbench.Item(1, 4).Value

                    ElseIf (VDEF4 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VDEF5 = VDEF4
                        VDEF4 = Visitorbench.Item(1, 4).Value
                    ElseIf (VDEF4 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VDEF5 = VDEF4
                        VDEF4 = Visitorbench.Item(1, 4).Value
                    Else
                        ' Row 4 is the lowest-rated defender, or tied with the lowest, so it fills
                        ' slot 5.
                        VDEF5 = Visitorbench.Item(1, 4).Value
                    End If
                End If

            End If

            ' Midfield insertion for row 4, with the same structure as the defence block above.
            If (Visitorbench.Item(0, 4).Value = "MID") Or (Visitorbench.Item(0, 4).Value = "M-D") Or (Visitorbench.Item(0, 4).Value = "M-F") Then

                ' No earlier row is in the midfield list, so row 4 takes slot 1.
                If (VMID1 = "-") And (VMID2 = "-") And (VMID3 = "-") And (VMID4 = "-") Then
                    ' An empty midfield list at row 4 means none of rows 0 to 3 qualified, so row
                    ' 4 takes VMID1 with no comparison.
                    VMID1 = Visitorbench.Item(1, 4).Value
                ElseIf (VMID2 = "-") And (VMID1 <> "-") And (VMID3 = "-") And (VMID4 = "-") Then
                    ' Single midfield name: the owner is found by name among rows 0 to 2, with row
                    ' 3 by elimination.
                    If (VMID1 = Visitorbench.Item(1, 0).Value) Then
                        If (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench.Item(1, 4).Value
                        Else
                            VMID2 = Visitorbench.Item(1, 4).Value
                        End If

                    ElseIf (VMID1 = Visitorbench.Item(1, 1).Value) Then
                        If (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench.Item(1, 4).Value

                        Else
                            VMID2 = Visitorbench.Item(1, 4).Value

                        End If

                    ElseIf (VMID1 = Visitorbench.Item(1, 2).Value) Then
                        If (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench.Item(1, 4).Value

                        Else
                            VMID2 = Visitorbench.Item(1, 4).Value

                        End If

                    Else
                        ' The single name matched none of rows 0 to 2, so row 3's rating is the
                        ' one compared.
                        If (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                            VMID2 = VMID1
                            VMID1 = Visitorbench.Item(1, 4).Value

                        Else
                            VMID2 = Visitorbench.Item(1, 4).Value

                        End If

                    End If


                ElseIf (VMID1 <> "-") And (VMID2 <> "-") And (VMID3 = "-") Then
                    ' Two-name midfield chain for row 4: eight tests in slot order before the
                    ' append to VMID3.
                    If (VMID1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID1 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID1 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 4).Value

                    ElseIf (VMID2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID2 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID2 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 4).Value
                    Else
                        ' Row 4 outrated neither occupant, so it is appended as the third midfield
                        ' name.
                        VMID3 = Visitorbench.Item(1, 4).Value
                    End If

                ElseIf (VMID1 <> "-") And (VMID2 <> "-") And (VMID3 <> "-") And (VMID4 = "-") Then
                    ' Three-name midfield chain. A passing test for slot k shifts slots k to 3
                    ' down one place before row 4 takes slot k.
                    If (VMID1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID1 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID1 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 4).Value

                    ElseIf (VMID2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID2 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 4).Value

                    ElseIf (VMID2 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID3 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VMID4 = VMID3
                        VMID3 = Visitorbench.Item(1, 4).Value

                    ElseIf (VMID3 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID4 = VMID3
                        VMID3 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID3 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VMID4 = VMID3
                        VMID3 = Visitorbench.Item(1, 4).Value

                    ElseIf (VMID3 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VMID4 = VMID3
                        VMID3 = Visitorbench.Item(1, 4).Value
                    Else
                        ' No test passed, so row 4 is appended as VMID4.
                        VMID4 = Visitorbench.Item(1, 4).Value

                    End If


                Else
                    ' Reached with four midfield names present. The shifts below can fill VMID5
                    ' without dropping any earlier name.
                    If (VMID1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID1 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID1 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = VMID1
                        VMID1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 4).Value

                    ElseIf (VMID2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID2 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 4).Value

                    ElseIf (VMID2 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = VMID2
                        VMID2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID3 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = Visitorbench.Item(1, 4).Value

                    ElseIf (VMID3 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = Visitorbench.Item(1, 4).Value

                    ElseIf (VMID3 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID3 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VMID5 = VMID4
                        VMID4 = VMID3
                        VMID3 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID4 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        ' A slot 4 midfield placement moves the old fourth name to VMID5 and puts
                        ' row 4 in VMID4.
                        VMID5 = VMID4
                        VMID4 = Visitorbench.Item(1, 4).Value

                    ElseIf (VMID4 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VMID5 = VMID4
                        VMID4 = Visitorbench.Item(1, 4).Value

                    ElseIf (VMID4 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VMID5 = VMID4
                        VMID4 = Visitorbench.Item(1, 4).Value
                    ElseIf (VMID4 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VMID5 = VMID4
                        VMID4 = Visitorbench.Item(1, 4).Value
                    Else
                        ' Row 4 becomes the fifth midfield entry.
                        VMID5 = Visitorbench.Item(1, 4).Value

                    End If

                End If

            End If

            ' Attack insertion for row 4, with the same structure as the defence block above.
            If (Visitorbench.Item(0, 4).Value = "FWD") Or (Visitorbench.Item(0, 4).Value = "M-F") Then

                ' No earlier row is in the attack list, so row 4 takes slot 1.
                If (VFWD1 = "-") And (VFWD2 = "-") And (VFWD3 = "-") And (VFWD4 = "-") Then
                    ' Row 4 becomes the only attacker when rows 0 to 3 gave no "FWD" or "M-F"
                    ' entry with a name that passed the filter.
                    VFWD1 = Visitorbench.Item(1, 4).Value
                ElseIf (VFWD2 = "-") And (VFWD1 <> "-") And (VFWD3 = "-") And (VFWD4 = "-") Then
                    ' Single-attacker lookup across rows 0 to 2 by name, with row 3 as the Else
                    ' case, as in defence.
                    If (VFWD1 = Visitorbench.Item(1, 0).Value) Then
                        If (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench.Item(1, 4).Value
                        Else
                            VFWD2 = Visitorbench.Item(1, 4).Value
                        End If
                    ElseIf (VFWD1 = Visitorbench.Item(1, 1).Value) Then
                        If (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench.Item(1, 4).Value

                        Else
                            VFWD2 = Visitorbench.Item(1, 4).Value

                        End If

                    ElseIf (VFWD1 = Visitorbench.Item(1, 2).Value) Then
                        If (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench.Item(1, 4).Value

                        Else
                            VFWD2 = Visitorbench.Item(1, 4).Value

                        End If

                    Else
                        ' Row 3 owns the single attack name here, so its rating is the one
                        ' compared.
                        If (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                            VFWD2 = VFWD1
                            VFWD1 = Visitorbench.Item(1, 4).Value

                        Else
                            VFWD2 = Visitorbench.Item(1, 4).Value

                        End If

                    End If


                ElseIf (VFWD1 <> "-") And (VFWD2 <> "-") And (VFWD3 = "-") Then
                    ' Two-attacker chain for row 4: eight tests, then an append at VFWD3.
                    If (VFWD1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD1 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD1 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 4).Value

                    ElseIf (VFWD2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD2 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD2 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 4).Value
                    Else
                        ' Row 4 rated no higher than either attacker, so it is appended third.
                        VFWD3 = Visitorbench.Item(1, 4).Value
                    End If

                ElseIf (VFWD1 <> "-") And (VFWD2 <> "-") And (VFWD3 <> "-") And (VFWD4 = "-") Then
                    ' Three-attacker chain: twelve tests over slots 1 to 3, with the append to
                    ' VFWD4 as the fall-through.
                    If (VFWD1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD1 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD1 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 4).Value

                    ElseIf (VFWD2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD2 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 4).Value

                    ElseIf (VFWD2 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD3 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench.Item(1, 4).Value

                    ElseIf (VFWD3 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench.Item(1, 4).Value

                    ElseIf (VFWD3 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD3 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench.Item(1, 4).Value
                    Else
                        ' No test passed, so row 4 is appended as VFWD4.
                        VFWD4 = Visitorbench.Item(1, 4).Value

                    End If

                Else
                    ' Four attackers are already listed, and this is the only path that writes
                    ' VFWD5.
                    If (VFWD1 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD1 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD1 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD1 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = VFWD1
                        VFWD1 = Visitorbench.Item(1, 4).Value

                    ElseIf (VFWD2 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD2 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 4).Value

                    ElseIf (VFWD2 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 4).Value

                    ElseIf (VFWD2 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = VFWD2
                        VFWD2 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD3 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench.Item(1, 4).Value

                    ElseIf (VFWD3 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench.Item(1, 4).Value

                    ElseIf (VFWD3 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD3 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VFWD5 = VFWD4
                        VFWD4 = VFWD3
                        VFWD3 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD4 = Visitorbench.Item(1, 1).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 1).Value)) Then
                        ' Slot 4 attack tests: a pass moves the old fourth attacker to VFWD5 and
                        ' puts row 4 in VFWD4.
                        VFWD5 = VFWD4
                        VFWD4 = Visitorbench.Item(1, 4).Value

                    ElseIf (VFWD4 = Visitorbench.Item(1, 0).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 0).Value)) Then
                        VFWD5 = VFWD4
                        VFWD4 = Visitorbench.Item(1, 4).Value

                    ElseIf (VFWD4 = Visitorbench.Item(1, 2).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 2).Value)) Then
                        VFWD5 = VFWD4
                        VFWD4 = Visitorbench.Item(1, 4).Value
                    ElseIf (VFWD4 = Visitorbench.Item(1, 3).Value) And (CInt(Visitorbench.Item(2, 4).Value) > CInt(Visitorbench.Item(2, 3).Value)) Then
                        VFWD5 = VFWD4
                        VFWD4 = Visitorbench.Item(1, 4).Value
                    Else
                        ' Row 4 rated no higher than any earlier attacker, so it fills slot 5.
                        VFWD5 = Visitorbench.Item(1, 4).Value

                    End If

                End If

            End If


        End If


    End Sub

    ''' <summary>
    ''' Computer substitutions for the visitors: each injured starter on rows 1 to 10 (name marked
    ''' "-", not sent off) is replaced by the first name of vsubranking's list for his position,
    ''' through vsubbutton_Click as a human's swap would be, while substitutions remain.
    ''' </summary>
    Public Sub vautosub()
        ' Row 0 of the starters grid is outside this loop and is never considered for replacement.
        ' Rows are visited in order, so when few substitutions remain, lower-numbered injured
        ' starters are served first.
        For row As Integer = 1 To 10
            ' These conditions are checked at the top of every pass rather than once. If a
            ' substitution for an earlier row leaves the label reading "Substitutions remaining:
            ' 0", the loop stops before the next row. The label test is an exact text match, so
            ' only that wording ends the loop.
            If time.Text = "FT" Or time.Text = "PK" Or vsubstitutes.Text = "Substitutions remaining: 0" Then Exit For
            ' Column 3 of the starters grid is read as text. "R" and "YR" both keep the starter on
            ' the pitch here, and any other value lets the row through.
            Dim card As String = Visitorstarters.Item(3, row).Value
            ' Both parts of the And are evaluated, so the card tests run even for a starter whose
            ' name has no "-". StartsWith is bound at run time on the cell value because Option
            ' Strict is Off.
            If Visitorstarters.Item(1, row).Value.StartsWith("-") And card <> "R" And card <> "YR" Then
                ' The ranking is rebuilt for each injured starter found, so each choice reads the
                ' bench cells as they stand at that moment, not as they stood at the first injury.
                vsubranking()
                ' "-" is the same empty marker the ranking uses, so an empty list and an unmatched
                ' position code both leave it unchanged.
                Dim incoming As String = "-"
                ' The match is on exact text, and only slot 1 of a list is used. "DEF" draws from
                ' the defence list and "FWD" from the attack list, while "M-D" and "M-F" starters
                ' draw from midfield, even though the same bench players may also head VDEF1 or
                ' VFWD1. Any other code matches no Case.
                Select Case Visitorstarters.Item(0, row).Value
                    Case "DEF" : incoming = VDEF1
                    Case "MID", "M-D", "M-F" : incoming = VMID1
                    Case "FWD" : incoming = VFWD1
                End Select
                ' With no qualifying bench player for that position, no swap is made. The starter
                ' stays and the loop moves on to the next row.
                If incoming <> "-" Then
                    ' The chosen name is mapped back to a bench row by matching column 1 over rows
                    ' 0 to 4, the same rows the ranking reads. If two rows share the name, the
                    ' first match wins.
                    For benchrow As Integer = 0 To 4
                        If Visitorbench.Item(1, benchrow).Value = incoming Then
                            ' Both grids' current cells are set to the name column before the
                            ' handler runs. This leaves the selection on this starter and the
                            ' chosen bench player, the state a manual pick would produce.
                            Visitorstarters.CurrentCell = Visitorstarters.Item(1, row)
                            Visitorbench.CurrentCell = Visitorbench.Item(1, benchrow)
                            ' The click handler is called directly as an ordinary method, with
                            ' Nothing for both the sender and the event arguments.
                            vsubbutton_Click(Nothing, Nothing)
                            ' Only the bench search ends here. The outer loop goes on to the next
                            ' starter row and re-checks its stop conditions first.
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
