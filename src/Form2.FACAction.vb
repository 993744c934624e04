Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the next play for one action. A roll from 1 to 100 selects a row from one of two
    ''' tables, which sets FACtype, attacker and defender. A second roll may then change FACtype
    ''' toward whichever side homeroad and vpossession together favour. The results stay in those
    ''' fields rather than being returned.
    ''' </summary>
    Sub FACAction()

        ' SCZ holds the first roll and selects one row of whichever table the zone test picks. It
        ' is drawn before that test, so one first roll is taken from Dice on every call, and the
        ' same value indexes either table.
        Dim SCZ As Integer
        ' Both tables list every value from 1 to 100. A roll outside that range would match no
        ' case and leave FACtype, attacker and defender unchanged.
        SCZ = Dice.Next(1, 101)

        ' And binds tighter than Or, so this reads as two pairs. A zone strictly between 4.4 and
        ' 4.6, such as 4.5, passes for either side and always uses this first table. Zone 5 uses
        ' it only when vpossession is True, and zone 3 only when it is False.
        If Convert.ToDouble(zone) > 4.4 And vpossession = True Or Convert.ToDouble(zone) < 4.6 And vpossession = False Then

            ' Bands before any homeroad test: 1 to 29 PASS1 (15 and 23 are PASS1W), 30 to 47
            ' PASS2, 48 PASS3, 49 to 56 mostly PASS0, 57 to 63 plain TACKLE, 64 to 87 numbered
            ' tackles, and 88 to 100 PASS1W.
            Select Case SCZ
                ' Every row in both tables assigns all three of FACtype, attacker and defender, so
                ' a call replaces the previous play completely. Attacker and defender are stored
                ' as text numerals, and across both tables they run only from 2 to 11.
                Case 1
                    FACtype = "PASS1"
                    attacker = "11"
                    defender = "2"
                Case 2
                    ' This defence-favoured test is repeated throughout with threshold 3 or 2. It
                    ' holds when homeroad is at least the threshold while vpossession is False, or
                    ' at most its negative while vpossession is True. With threshold 3, homeroad 4
                    ' gives TACKLE if vpossession is False and PASS1 if it is True. Homeroad 0
                    ' always gives PASS1.
                    If (vpossession = False And homeroad >= 3) Or (vpossession = True And homeroad <= -3) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    ' Attacker and defender are assigned after the homeroad test, so the test only
                    ' swaps FACtype. The named pair stays the same whether the row ends as TACKLE
                    ' or PASS1.
                    attacker = "11"
                    defender = "3"
                Case 3
                    FACtype = "PASS1"
                    attacker = "11"
                    defender = "4"
                ' A Case listing several values gives its row that many chances in 100, so this
                ' row comes up 3% of the time. At homeroad 0 this table yields 27 PASS1, 18 PASS2,
                ' 1 PASS3, 8 PASS0, 7 TACKLE, 24 numbered-tackle and 15 PASS1W rolls.
                Case 4, 5, 6
                    FACtype = "PASS1"
                    attacker = "10"
                    defender = "7"
                Case 7, 8
                    ' Rows 2, 7, 8, 14 and 26 use threshold 3 for PASS1. With homeroad 2 and
                    ' vpossession False they stay PASS1 and face only the 40% second roll, while
                    ' rows 16 to 20 and 24 are already TACKLE.
                    If (vpossession = False And homeroad >= 3) Or (vpossession = True And homeroad <= -3) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "10"
                    defender = "4"
                Case 9
                    FACtype = "PASS1"
                    attacker = "10"
                    defender = "2"
                Case 10, 11
                    FACtype = "PASS1"
                    attacker = "9"
                    defender = "2"
                Case 12
                    FACtype = "PASS1"
                    attacker = "9"
                    defender = "3"
                Case 13
                    FACtype = "PASS1"
                    attacker = "9"
                    defender = "4"
                Case 14
                    If (vpossession = False And homeroad >= 3) Or (vpossession = True And homeroad <= -3) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "9"
                    defender = "5"
                ' Rows 15 and 23 sit inside the PASS1 band but give PASS1W, which no row test or
                ' second roll alters. Together with 88 to 100 they make 15 fixed PASS1W rolls in
                ' this table.
                Case 15
                    FACtype = "PASS1W"
                    attacker = "9"
                    defender = "6"
                Case 16, 17, 18
                    ' These rows use threshold 2 instead of 3. Homeroad 2 with vpossession False,
                    ' or -2 with vpossession True, is already enough to turn them into TACKLE.
                    If (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "8"
                    defender = "11"
                Case 19
                    If (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "8"
                    defender = "3"
                Case 20
                    If (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "8"
                    defender = "6"
                ' A row with no homeroad test keeps the table's PASS1, but the later second roll
                ' can still change it. On the defence side it may become TACKLE. On the attack
                ' side this table's second roll leaves PASS1 alone.
                Case 21
                    FACtype = "PASS1"
                    attacker = "8"
                    defender = "4"
                Case 22
                    FACtype = "PASS1"
                    attacker = "7"
                    defender = "5"
                Case 23
                    FACtype = "PASS1W"
                    attacker = "7"
                    defender = "6"
                Case 24
                    If (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "7"
                    defender = "3"
                Case 25
                    FACtype = "PASS1"
                    attacker = "6"
                    defender = "5"
                Case 26
                    If (vpossession = False And homeroad >= 3) Or (vpossession = True And homeroad <= -3) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "5"
                    defender = "6"
                Case 27
                    FACtype = "PASS1"
                    attacker = "4"
                    defender = "5"
                Case 28
                    FACtype = "PASS1"
                    attacker = "3"
                    defender = "5"
                Case 29
                    FACtype = "PASS1"
                    attacker = "2"
                    defender = "5"
                ' PASS2 rows in this table change only through their own row test, because the
                ' second roll here looks only at PASS1, TACKLE and PASS0. With vpossession False
                ' and homeroad 2, rows 31 to 34 become TACKLE, while row 40 needs 3 and stays
                ' PASS2.
                Case 30
                    FACtype = "PASS2"
                    attacker = "11"
                    defender = "2"
                Case 31
                    If (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "11"
                    defender = "7"
                Case 32
                    If (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "11"
                    defender = "4"
                Case 33, 34
                    If (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "10"
                    defender = "6"
                Case 35
                    FACtype = "PASS2"
                    attacker = "10"
                    defender = "5"
                Case 36
                    FACtype = "PASS2"
                    attacker = "10"
                    defender = "2"
                Case 37
                    FACtype = "PASS2"
                    attacker = "9"
                    defender = "3"
                Case 38
                    FACtype = "PASS2"
                    attacker = "9"
                    defender = "4"
                Case 39
                    FACtype = "PASS2"
                    attacker = "9"
                    defender = "5"
                Case 40
                    If (vpossession = False And homeroad >= 3) Or (vpossession = True And homeroad <= -3) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "9"
                    defender = "6"
                Case 41, 42
                    FACtype = "PASS2"
                    attacker = "8"
                    defender = "4"
                Case 43
                    FACtype = "PASS2"
                    attacker = "8"
                    defender = "5"
                Case 44
                    FACtype = "PASS2"
                    attacker = "8"
                    defender = "3"
                Case 45
                    FACtype = "PASS2"
                    attacker = "7"
                    defender = "3"
                Case 46
                    FACtype = "PASS2"
                    attacker = "7"
                    defender = "6"
                Case 47
                    FACtype = "PASS2"
                    attacker = "7"
                    defender = "11"
                ' This is the table's only PASS3 row, and nothing in this branch tests for or
                ' produces PASS3. Roll 48 therefore gives PASS3 for every homeroad and
                ' vpossession.
                Case 48
                    FACtype = "PASS3"
                    attacker = "5"
                    defender = "4"
                Case 49, 50
                    ' This attack-favoured test mirrors the defence test. It holds when homeroad
                    ' is at least the threshold while vpossession is True, or at most its negative
                    ' while it is False. When it holds, the row moves up from PASS0 to PASS1.
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "PASS0"
                    End If
                    attacker = "9"
                    defender = "6"
                ' Rows 51, 52, 53 and 56 have no row test. Their PASS0 changes only through the
                ' attack-side second roll, which lifts it to PASS1 on 65 or less at threshold 3
                ' and on 40 or less at threshold 2. The defence side leaves PASS0 untouched.
                Case 51
                    FACtype = "PASS0"
                    attacker = "2"
                    defender = "10"
                Case 52
                    FACtype = "PASS0"
                    attacker = "6"
                    defender = "9"
                Case 53
                    FACtype = "PASS0"
                    attacker = "3"
                    defender = "8"
                Case 54, 55
                    ' This row has three outcomes. The attack-favoured test gives PASS1, the
                    ' defence-favoured test gives TACKLE, and homeroad above -2 and below 2 leaves
                    ' PASS0. The two tests never hold together, so checking attack first does not
                    ' change the result.
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS1"
                    ElseIf (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS0"
                    End If
                    attacker = "5"
                    defender = "9"
                Case 56
                    FACtype = "PASS0"
                    attacker = "4"
                    defender = "9"
                ' Rows 57 and 63 are TACKLE with no row test, so the attack-side second roll is
                ' their only route to PASS1. Example: vpossession True, homeroad 3, first roll 57
                ' gives TACKLE, and a second roll of 30 turns it into PASS1.
                Case 57
                    FACtype = "TACKLE"
                    attacker = "11"
                    defender = "5"
                Case 58
                    ' Only this row needs threshold 3 for the PASS1 upgrade. With homeroad 2 and
                    ' vpossession True it stays TACKLE while rows 59 to 62 become PASS1. The
                    ' second roll can still lift it to PASS1 on 40 or less.
                    If (vpossession = True And homeroad >= 3) Or (vpossession = False And homeroad <= -3) Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "10"
                    defender = "5"
                ' Values 59 to 61 share one row, so 3 of the 100 first rolls land here. At
                ' threshold 2 the attack test makes all of 59 to 62 PASS1 before the second roll.
                ' That roll then leaves them alone, because PASS1 is not in this table's attack
                ' set.
                Case 59, 60, 61
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "9"
                    defender = "5"
                Case 62
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "8"
                    defender = "5"
                Case 63
                    FACtype = "TACKLE"
                    attacker = "7"
                    defender = "5"
                Case 64
                    ' The numbered tackle values are separate strings. The second-roll tests
                    ' compare for exactly "TACKLE", so they never change these rows.
                    FACtype = "TACKLE-5"
                    attacker = "6"
                    defender = "4"
                ' Across rows 64 to 87 the suffixes run from -1 to -7. There are three rolls each
                ' for -1, -2, -6 and -7 and four each for -3, -4 and -5, with 85 and 86 sharing
                ' one row. None of these rows has a homeroad test in this table.
                Case 65
                    FACtype = "TACKLE-4"
                    attacker = "5"
                    defender = "5"
                Case 66
                    FACtype = "TACKLE-3"
                    attacker = "4"
                    defender = "6"
                Case 67
                    FACtype = "TACKLE-2"
                    attacker = "3"
                    defender = "2"
                Case 68
                    FACtype = "TACKLE-1"
                    attacker = "2"
                    defender = "3"
                Case 69
                    FACtype = "TACKLE-1"
                    attacker = "7"
                    defender = "6"
                Case 70
                    FACtype = "TACKLE-1"
                    attacker = "5"
                    defender = "10"
                Case 71
                    FACtype = "TACKLE-2"
                    attacker = "8"
                    defender = "6"
                Case 72
                    FACtype = "TACKLE-2"
                    attacker = "5"
                    defender = "8"
                Case 73
                    FACtype = "TACKLE-3"
                    attacker = "2"
                    defender = "6"
                Case 74
                    FACtype = "TACKLE-3"
                    attacker = "8"
                    defender = "5"
                Case 75
                    FACtype = "TACKLE-3"
                    attacker = "11"
                    defender = "5"
                Case 76
                    FACtype = "TACKLE-4"
                    attacker = "3"
                    defender = "4"
                Case 77
                    FACtype = "TACKLE-4"
                    attacker = "11"
                    defender = "4"
                Case 78
                    FACtype = "TACKLE-4"
                    attacker = "10"
                    defender = "2"
                Case 79
                    FACtype = "TACKLE-5"
                    attacker = "9"
                    defender = "6"
                Case 80
                    FACtype = "TACKLE-5"
                    attacker = "7"
                    defender = "5"
                Case 81
                    FACtype = "TACKLE-5"
                    attacker = "6"
                    defender = "11"
                Case 82
                    FACtype = "TACKLE-6"
                    attacker = "10"
                    defender = "4"
                Case 83
                    FACtype = "TACKLE-6"
                    attacker = "8"
                    defender = "3"
                Case 84
                    FACtype = "TACKLE-6"
                    attacker = "10"
                    defender = "5"
                Case 85, 86
                    FACtype = "TACKLE-7"
                    attacker = "9"
                    defender = "4"
                Case 87
                    FACtype = "TACKLE-7"
                    attacker = "4"
                    defender = "7"
                Case 88
                    ' Rows 88 to 100 always give PASS1W, and no second-roll test changes PASS1W.
                    ' This 13% band is therefore the same for every homeroad.
                    FACtype = "PASS1W"
                    attacker = "11"
                    defender = "2"
                Case 89
                    FACtype = "PASS1W"
                    attacker = "10"
                    defender = "4"
                Case 90
                    FACtype = "PASS1W"
                    attacker = "9"
                    defender = "4"
                Case 91
                    FACtype = "PASS1W"
                    attacker = "9"
                    defender = "6"
                Case 92
                    FACtype = "PASS1W"
                    attacker = "8"
                    defender = "6"
                Case 93
                    FACtype = "PASS1W"
                    attacker = "7"
                    defender = "3"
                Case 94, 95
                    FACtype = "PASS1W"
                    attacker = "6"
                    defender = "8"
                Case 96
                    FACtype = "PASS1W"
                    attacker = "5"
                    defender = "5"
                Case 97
                    FACtype = "PASS1W"
                    attacker = "4"
                    defender = "10"
                Case 98
                    FACtype = "PASS1W"
                    attacker = "3"
                    defender = "7"
                ' Values 99 and 100 share this row, giving it 2% in the first table, while the
                ' second table gives 99 and 100 separate rows.
                Case 99, 100
                    FACtype = "PASS1W"
                    attacker = "2"
                    defender = "11"
            End Select

            ' SCZ2 is declared inside this branch, and only the first table's adjustment reads it.
            ' The second table draws its own value, so each call takes exactly two values from
            ' Dice whichever table runs. When homeroad was last set by defensecalc it is 0 or at
            ' least 2 in size, so reaching the empty final Else means homeroad is 0.
            Dim SCZ2 As Integer
            ' The second roll is drawn on every call, even when homeroad is above -2 and below 2
            ' and no branch below uses it.
            SCZ2 = Dice.Next(1, 101)

            ' The defence and attack conditions never hold together, so only one side's branches
            ' can apply. Within each side the threshold-3 test must come before the threshold-2
            ' test. Any homeroad that passes 3 also passes 2, so reversing them would leave only
            ' the 40% shift.
            If (vpossession = False And homeroad >= 3) Or (vpossession = True And homeroad <= -3) Then
                ' A roll of 65 or less is 65 of the 100 values, a 65% chance. Only exact PASS1 is
                ' demoted; PASS0, PASS2, PASS3, PASS1W and the numbered tackles keep their value.
                ' Example: vpossession False, homeroad 3, first roll 1 gives PASS1. A second roll
                ' of 60 makes it TACKLE, while 70 leaves it PASS1.
                If FACtype = "PASS1" And SCZ2 <= 65 Then
                    ' With vpossession False and homeroad 3, the row tests have already made 18
                    ' rolls TACKLE, on top of the 7 in rows 57 to 63. Sixteen rolls are still
                    ' PASS1: 1, 3 to 6, 9 to 13, 21, 22, 25 and 27 to 29. Each of those becomes
                    ' TACKLE here with 65% odds.
                    FACtype = "TACKLE"
                Else
                End If
            ElseIf (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                ' This is a 40% chance, and it stacks with the row-level tests. With vpossession
                ' False and homeroad 2, rows 16 to 20 are already TACKLE, and row 1's PASS1
                ' becomes TACKLE on a second roll of 40 or less.
                If FACtype = "PASS1" And SCZ2 <= 40 Then
                    ' With homeroad 2 the threshold-3 rows 2, 7, 8, 14 and 26 stay PASS1, so 21
                    ' PASS1 rolls reach this 40% check. Homeroad 3 never gets here, because the
                    ' branch above catches it first.
                    FACtype = "TACKLE"
                Else
                End If
            ElseIf (vpossession = True And homeroad >= 3) Or (vpossession = False And homeroad <= -3) Then
                ' This mirrors the defence branch for the attacking side: TACKLE or PASS0 becomes
                ' PASS1 on 65 or less. A row already at PASS1 is not raised further, and PASS2 and
                ' PASS3 are never reached from here.
                If (FACtype = "TACKLE" Or FACtype = "PASS0") And SCZ2 <= 65 Then
                    ' With vpossession True and homeroad 3, the row tests have already turned
                    ' rolls 49, 50, 54, 55 and 58 to 62 into PASS1. That leaves TACKLE on 57 and
                    ' 63 and PASS0 on 51 to 53 and 56, and those six rolls are the only ones this
                    ' branch can lift.
                    FACtype = "PASS1"
                Else
                End If
            ElseIf (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                ' At threshold 2 row 58 stays TACKLE, so seven rolls can be lifted on 40 or less:
                ' 57, 58, 63, 51 to 53 and 56. Example: vpossession False, homeroad -2, first roll
                ' 53 gives PASS0, and a second roll of 12 makes it PASS1.
                If (FACtype = "TACKLE" Or FACtype = "PASS0") And SCZ2 <= 40 Then
                    FACtype = "PASS1"
                Else
                End If
            Else
            End If

        Else

            ' This table is reached when zone is at most 4.4 with vpossession True, or at least
            ' 4.6 with vpossession False. Bands before homeroad tests: 1 to 30 PASS1, 31 to 49
            ' PASS2, 50 to 57 mixed PASS0 to PASS3, 58 to 69 plain TACKLE, 70 to 87 numbered
            ' tackles, and 88 to 100 PASS1W.
            Select Case SCZ
                ' At homeroad 0 the second table yields 30 PASS1, 19 PASS2, 2 PASS3, 6 PASS0, 12
                ' TACKLE, 18 numbered-tackle and 13 PASS1W rolls. Compared with the first table,
                ' it has more plain TACKLE and fewer numbered tackles.
                Case 1, 2
                    FACtype = "PASS1"
                    attacker = "6"
                    defender = "7"
                Case 3, 4
                    ' The threshold-3 defence rows here are 3, 4, 18 and 27 among the PASS1 rows
                    ' and 31, 32 and 36 among the PASS2 rows. The threshold-2 rows are 35, 39, 42
                    ' and 47. So homeroad 2 with vpossession False turns those four PASS2 rows
                    ' into TACKLE and leaves every PASS1 row standing.
                    If (vpossession = False And homeroad >= 3) Or (vpossession = True And homeroad <= -3) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "6"
                    defender = "8"
                Case 5
                    FACtype = "PASS1"
                    attacker = "6"
                    defender = "9"
                Case 6
                    FACtype = "PASS1"
                    attacker = "6"
                    defender = "5"
                Case 7, 8, 9
                    FACtype = "PASS1"
                    attacker = "5"
                    defender = "5"
                Case 10
                    FACtype = "PASS1"
                    attacker = "5"
                    defender = "11"
                Case 11
                    FACtype = "PASS1"
                    attacker = "5"
                    defender = "7"
                Case 12, 13, 14
                    FACtype = "PASS1"
                    attacker = "4"
                    defender = "11"
                Case 15, 16
                    FACtype = "PASS1"
                    attacker = "4"
                    defender = "10"
                Case 17
                    FACtype = "PASS1"
                    attacker = "4"
                    defender = "9"
                Case 18
                    If (vpossession = False And homeroad >= 3) Or (vpossession = True And homeroad <= -3) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "4"
                    defender = "5"
                Case 19, 20
                    FACtype = "PASS1"
                    attacker = "3"
                    defender = "7"
                Case 21
                    FACtype = "PASS1"
                    attacker = "3"
                    defender = "8"
                Case 22
                    FACtype = "PASS1"
                    attacker = "3"
                    defender = "9"
                Case 23
                    FACtype = "PASS1"
                    attacker = "3"
                    defender = "4"
                Case 24
                    FACtype = "PASS1"
                    attacker = "3"
                    defender = "2"
                Case 25, 26
                    FACtype = "PASS1"
                    attacker = "2"
                    defender = "11"
                Case 27
                    If (vpossession = False And homeroad >= 3) Or (vpossession = True And homeroad <= -3) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS1"
                    End If
                    attacker = "2"
                    defender = "10"
                Case 28
                    FACtype = "PASS1"
                    attacker = "2"
                    defender = "9"
                Case 29
                    FACtype = "PASS1"
                    attacker = "2"
                    defender = "3"
                Case 30
                    FACtype = "PASS1"
                    attacker = "2"
                    defender = "6"
                Case 31
                    If (vpossession = False And homeroad >= 3) Or (vpossession = True And homeroad <= -3) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "11"
                    defender = "2"
                Case 32
                    If (vpossession = False And homeroad >= 3) Or (vpossession = True And homeroad <= -3) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "11"
                    defender = "3"
                Case 33
                    FACtype = "PASS2"
                    attacker = "11"
                    defender = "4"
                Case 34
                    FACtype = "PASS2"
                    attacker = "11"
                    defender = "5"
                Case 35
                    ' Row 35 uses threshold 2 while its neighbours 31, 32 and 36 use 3. At
                    ' homeroad 2 on the defence side, it is therefore the only row from 31 to 36
                    ' that becomes TACKLE.
                    If (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"

                    End If
                    attacker = "11"
                    defender = "7"

                Case 36
                    If (vpossession = False And homeroad >= 3) Or (vpossession = True And homeroad <= -3) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "10"
                    defender = "7"
                Case 37
                    FACtype = "PASS2"
                    attacker = "10"
                    defender = "4"
                Case 38
                    FACtype = "PASS2"
                    attacker = "10"
                    defender = "5"
                Case 39
                    If (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "9"
                    defender = "6"
                Case 40
                    FACtype = "PASS2"
                    attacker = "9"
                    defender = "5"
                Case 41
                    FACtype = "PASS2"
                    attacker = "9"
                    defender = "4"
                Case 42
                    If (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "8"
                    defender = "11"
                Case 43
                    FACtype = "PASS2"
                    attacker = "8"
                    defender = "6"
                Case 44
                    FACtype = "PASS2"
                    attacker = "8"
                    defender = "5"
                Case 45, 46
                    FACtype = "PASS2"
                    attacker = "7"
                    defender = "3"
                Case 47
                    If (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                        FACtype = "TACKLE"
                    Else
                        FACtype = "PASS2"
                    End If
                    attacker = "7"
                    defender = "5"
                Case 48
                    FACtype = "PASS2"
                    attacker = "5"
                    defender = "4"
                Case 49
                    FACtype = "PASS2"
                    attacker = "5"
                    defender = "6"
                Case 50
                    ' In rows 50 and 51 the defence-favoured test lowers the play to PASS0;
                    ' otherwise it is PASS3. Rows 52 and 53 run the other way: they stay PASS0
                    ' unless the attack-favoured test at threshold 3 holds.
                    If (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                        ' A PASS0 reached here is final on the defence side, because that side's
                        ' second roll matches only PASS1, PASS2 and PASS3.
                        FACtype = "PASS0"
                    Else
                        FACtype = "PASS3"
                    End If
                    attacker = "9"
                    defender = "6"
                Case 51
                    If (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                        FACtype = "PASS0"
                    Else
                        FACtype = "PASS3"
                    End If
                    attacker = "7"
                    defender = "11"
                Case 52
                    ' Only rows 52 and 53 in this table use the attack test at threshold 3.
                    ' Homeroad 2 with vpossession True leaves them PASS0 while row 55 already
                    ' becomes PASS1, and the 40% second roll can then lift rows 52 and 53 to
                    ' PASS2.
                    If (vpossession = True And homeroad >= 3) Or (vpossession = False And homeroad <= -3) Then
                        FACtype = "PASS3"
                    Else
                        FACtype = "PASS0"
                    End If
                    attacker = "4"
                    defender = "9"
                Case 53
                    If (vpossession = True And homeroad >= 3) Or (vpossession = False And homeroad <= -3) Then
                        FACtype = "PASS3"
                    Else
                        FACtype = "PASS0"
                    End If
                    attacker = "6"
                    defender = "9"
                Case 54
                    FACtype = "PASS0"
                    attacker = "2"
                    defender = "10"
                Case 55
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "PASS0"
                    End If
                    attacker = "5"
                    defender = "10"
                Case 56
                    FACtype = "PASS0"
                    attacker = "3"
                    defender = "8"
                Case 57
                    ' Under the attack-favoured test this row skips PASS1 and goes straight from
                    ' PASS0 to PASS2.
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS2"
                    Else
                        FACtype = "PASS0"
                    End If
                    attacker = "5"
                    defender = "8"
                ' Rows 58, 59 and 67 are the only plain TACKLE rows here without a row test. On
                ' the attack side they can still reach PASS2 through the second roll, and on the
                ' defence side they stay TACKLE.
                Case 58
                    FACtype = "TACKLE"
                    attacker = "2"
                    defender = "11"
                Case 59
                    FACtype = "TACKLE"
                    attacker = "3"
                    defender = "7"
                Case 60
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "4"
                    defender = "11"
                Case 61
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "5"
                    defender = "10"
                Case 62
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "5"
                    defender = "8"
                Case 63, 64
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS1"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "6"
                    defender = "7"
                ' Under the attack test, rows 65 and 66 jump two steps, from TACKLE to PASS2, and
                ' rows 68 and 69 jump to PASS3. PASS2 and PASS3 are outside the second roll's
                ' attack set, so a value reached this way is final for the call.
                Case 65
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS2"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "7"
                    defender = "5"
                Case 66
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS2"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "8"
                    defender = "5"
                Case 67
                    FACtype = "TACKLE"
                    attacker = "9"
                    defender = "11"
                Case 68
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS3"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "10"
                    defender = "5"
                Case 69
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS3"
                    Else
                        FACtype = "TACKLE"
                    End If
                    attacker = "11"
                    defender = "5"
                ' The numbered tackles here run from -1 to -7 over rows 70 to 87. Rows 76, 78, 81
                ' and 84 are the only ones with a row test, and the second roll never matches a
                ' numbered tackle. The other 14 rolls therefore keep their value for every
                ' homeroad.
                Case 70
                    FACtype = "TACKLE-1"
                    attacker = "4"
                    defender = "8"
                Case 71
                    FACtype = "TACKLE-1"
                    attacker = "4"
                    defender = "9"
                Case 72
                    FACtype = "TACKLE-2"
                    attacker = "5"
                    defender = "9"
                Case 73
                    FACtype = "TACKLE-2"
                    attacker = "6"
                    defender = "9"
                Case 74
                    FACtype = "TACKLE-3"
                    attacker = "6"
                    defender = "10"
                Case 75
                    FACtype = "TACKLE-3"
                    attacker = "4"
                    defender = "10"
                Case 76
                    ' Under the attack-favoured test the numbered tackle is replaced outright by
                    ' PASS2. The second roll never touches TACKLE-3 itself, so this row is the
                    ' only way it changes.
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS2"
                    Else
                        FACtype = "TACKLE-3"
                    End If
                    attacker = "9"
                    defender = "7"
                Case 77
                    FACtype = "TACKLE-4"
                    attacker = "2"
                    defender = "9"
                Case 78
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS2"
                    Else
                        FACtype = "TACKLE-4"
                    End If
                    attacker = "10"
                    defender = "6"
                Case 79
                    FACtype = "TACKLE-4"
                    attacker = "3"
                    defender = "9"
                Case 80
                    FACtype = "TACKLE-5"
                    attacker = "3"
                    defender = "8"
                Case 81
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS2"
                    Else
                        FACtype = "TACKLE-5"
                    End If
                    attacker = "8"
                    defender = "4"
                Case 82
                    FACtype = "TACKLE-5"
                    attacker = "11"
                    defender = "7"
                Case 83
                    FACtype = "TACKLE-6"
                    attacker = "2"
                    defender = "10"
                Case 84
                    If (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                        FACtype = "PASS2"
                    Else
                        FACtype = "TACKLE-6"
                    End If
                    attacker = "7"
                    defender = "11"
                Case 85
                    FACtype = "TACKLE-6"
                    attacker = "2"
                    defender = "3"
                Case 86
                    FACtype = "TACKLE-7"
                    attacker = "6"
                    defender = "8"
                Case 87
                    FACtype = "TACKLE-7"
                    attacker = "3"
                    defender = "2"
                ' Rows 88 to 100 give PASS1W here too. This table has no other PASS1W rows, so
                ' exactly 13 rolls are fixed as PASS1W regardless of homeroad.
                Case 88
                    FACtype = "PASS1W"
                    attacker = "11"
                    defender = "2"
                Case 89
                    FACtype = "PASS1W"
                    attacker = "10"
                    defender = "4"
                Case 90
                    FACtype = "PASS1W"
                    attacker = "9"
                    defender = "5"
                Case 91
                    FACtype = "PASS1W"
                    attacker = "8"
                    defender = "6"
                Case 92, 93
                    FACtype = "PASS1W"
                    attacker = "7"
                    defender = "3"
                Case 94
                    FACtype = "PASS1W"
                    attacker = "6"
                    defender = "8"
                Case 95, 96, 97
                    FACtype = "PASS1W"
                    attacker = "5"
                    defender = "9"
                Case 98
                    FACtype = "PASS1W"
                    attacker = "4"
                    defender = "10"
                Case 99
                    FACtype = "PASS1W"
                    attacker = "3"
                    defender = "7"
                Case 100
                    FACtype = "PASS1W"
                    attacker = "2"
                    defender = "11"
            End Select

            ' SCZ3 plays the same role as SCZ2 but belongs to this branch only, so the two
            ' adjustment stages never share a roll.
            Dim SCZ3 As Integer
            ' This is a separate draw, taken on every call whatever homeroad is, as in the first
            ' table.
            SCZ3 = Dice.Next(1, 101)

            ' The branch order and the 65 and 40 odds match the first table, but the sets are
            ' wider. The defence side turns PASS1, PASS2 or PASS3 into TACKLE, and the attack side
            ' lifts TACKLE, PASS0 or PASS1 to PASS2, so a PASS1 can move up here. Example:
            ' vpossession True, homeroad 2, first roll 60 gives PASS1 from its row test. A second
            ' roll of 25 then makes it PASS2.
            If (vpossession = False And homeroad >= 3) Or (vpossession = True And homeroad <= -3) Then
                ' With vpossession False and homeroad 3, the row tests have already turned eleven
                ' PASS1 or PASS2 rolls into TACKLE and rows 50 and 51 into PASS0. That leaves 26
                ' PASS1 and 12 PASS2 rolls, and each of those 38 becomes TACKLE on 65 or less.
                If (FACtype = "PASS1" Or FACtype = "PASS2" Or FACtype = "PASS3") And SCZ3 <= 65 Then
                    FACtype = "TACKLE"
                Else
                End If
            ElseIf (vpossession = False And homeroad >= 2) Or (vpossession = True And homeroad <= -2) Then
                ' At homeroad 2 the threshold-3 rows keep their passes, so 30 PASS1 and 15 PASS2
                ' rolls reach this 40% check. Example: vpossession True, homeroad -2, first roll
                ' 33 gives PASS2. A second roll of 40 makes it TACKLE, while 41 keeps PASS2.
                If (FACtype = "PASS1" Or FACtype = "PASS2" Or FACtype = "PASS3") And SCZ3 <= 40 Then
                    FACtype = "TACKLE"
                Else
                End If
            ElseIf (vpossession = True And homeroad >= 3) Or (vpossession = False And homeroad <= -3) Then
                ' With vpossession True and homeroad 3, the row tests leave TACKLE only on 58, 59
                ' and 67, PASS0 only on 54 and 56, and PASS1 on 36 rolls. That makes 41 rolls that
                ' can become PASS2 here. The six PASS3 rolls (50 to 53, 68 and 69) and every PASS2
                ' stay as they are.
                If (FACtype = "TACKLE" Or FACtype = "PASS0" Or FACtype = "PASS1") And SCZ3 <= 65 Then
                    FACtype = "PASS2"
                Else
                End If
            ElseIf (vpossession = True And homeroad >= 2) Or (vpossession = False And homeroad <= -2) Then
                ' At homeroad 2 rows 52 and 53 stay PASS0 and row 50 and 51 stay PASS3, so the
                ' PASS3 rolls drop to four. The 43 rolls that face this 40% lift are 3 TACKLE, 4
                ' PASS0 and 36 PASS1.
                If (FACtype = "TACKLE" Or FACtype = "PASS0" Or FACtype = "PASS1") And SCZ3 <= 40 Then
                    FACtype = "PASS2"
                Else
                End If
            Else
            End If

        End If

    End Sub
End Class
