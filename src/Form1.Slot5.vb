Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This fills the fifth slot's bonus array Eq5 from two choices: the group picked in ComboBox6
    ''' and the item picked in ComboBox12. ComboBox12's index has no meaning on its own; the same
    ''' index selects a different item in each group. The groups have 7, 28, 8, 8, 8, 24, 14 and 12
    ''' items, for groups 1 to 8 in order. WinForms also raises this event when SelectedIndex is set
    ''' from code, including to -1, and that value falls through every Case.
    ''' </summary>
    Private Sub ComboBox12_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox12.SelectedIndexChanged

        ' i is the counter for both the reset loop and the Anima scan further down. Each For
        ' assigns it afresh at its start, so the 15 left in i after the reset loop ends is never
        ' read.
        Dim i As Integer

        ' Clear all fifteen entries before choosing an item. Each Case below writes only the
        ' entries its item uses, so any entry it skips must already be zero. Otherwise the
        ' previous item's value for that entry would stay in the slot. If a Case ever writes an
        ' index above 14, this bound has to be raised with it.
        For i = 0 To 14
            ' Indices 0 through 14 must all exist in Eq5, so the array needs at least fifteen
            ' elements, or this line throws IndexOutOfRangeException before any Case runs. Because
            ' every index is rewritten on each call, the same pair of selections always yields the
            ' same Eq5, whatever was picked before.
            Eq5(i) = 0
        Next i
        ' NoAnima(4) is reset because the scan at the end writes only when it finds a flag. An
        ' item without a flag therefore ends with NoAnima(4) at 0. This is the only NoAnima entry
        ' this handler touches.
        NoAnima(4) = 0

        ' Only groups 1 to 8 are handled. If ComboBox6's index is 0, -1 (nothing selected) or
        ' above 8, no Case matches and Eq5 keeps the zeros set above. The same happens inside a
        ' group when ComboBox12's index is past that group's last Case.
        Select Case ComboBox6.SelectedIndex
            ' VB's Select Case runs at most one matching branch and never falls through, so only
            ' one group's table is consulted per call. ComboBox6 is read only when ComboBox12
            ' raises this event, so a different group reaches Eq5 here only once this handler runs
            ' again.
            Case 1

                ' In this group Eq5(12) always equals Eq5(2). Items 3 to 6 share a fixed shape:
                ' Eq5(0) of -40, Eq5(1) of -5, Eq5(10) of 20, and Eq5(13) left at zero.
                Select Case ComboBox12.SelectedIndex
                    ' Worked example: group 1 with item 0 leaves Eq5, for indices 0 to 14, as 0,
                    ' 0, 18, 18, 18, 10, 10, 10, 10, 10, 0, 0, 18, 2, 0. Indices 0, 1, 10, 11 and
                    ' 14 are not written in this Case, so their zeros come from the reset loop.
                    Case 0
                        Eq5(2) = 18
                        Eq5(3) = 18
                        Eq5(4) = 18
                        Eq5(5) = 10
                        Eq5(6) = 10
                        Eq5(7) = 10
                        Eq5(8) = 10
                        Eq5(9) = 10
                        Eq5(12) = 18
                        Eq5(13) = 2
                    ' Item 1 does not simply scale item 0: Eq5(5) and Eq5(6) are 34 while Eq5(7)
                    ' to Eq5(9) are 14, so the five entries from 5 to 9 do not move together.
                    ' Eq5(0) again keeps the 0 from the reset.
                    Case 1
                        Eq5(2) = 24
                        Eq5(3) = 24
                        Eq5(4) = 24
                        Eq5(5) = 34
                        Eq5(6) = 34
                        Eq5(7) = 14
                        Eq5(8) = 14
                        Eq5(9) = 14
                        Eq5(12) = 24
                        Eq5(13) = 2
                        ' Throughout the table Eq5(14) is only ever 0 or 1. Eq5(13) stays between
                        ' 0 and 5.
                        Eq5(14) = 1
                    ' Item 2 is the first in this group with a nonzero Eq5(0), at 5. Its Eq5(3) is
                    ' 20 while Eq5(2) and Eq5(4) are 30, and Eq5(12) takes the 30 of Eq5(2), not
                    ' the 20 of Eq5(3).
                    Case 2
                        Eq5(0) = 5
                        Eq5(2) = 30
                        Eq5(3) = 20
                        Eq5(4) = 30
                        Eq5(5) = 20
                        Eq5(6) = 20
                        Eq5(7) = 20
                        Eq5(8) = 20
                        Eq5(9) = 20
                        Eq5(12) = 30
                        Eq5(13) = 2
                    ' Items 3 to 6 form a rising series: Eq5(2), Eq5(3), Eq5(4) and Eq5(12) go 21,
                    ' 26, 34 and 40, while Eq5(0), Eq5(1) and Eq5(10) stay at -40, -5 and 20.
                    ' Changing one of those three shared values means editing all four Cases by
                    ' hand, since each writes them as literals.
                    Case 3
                        ' Across all groups, every item with a negative Eq5(0) also has a negative
                        ' Eq5(1), a nonzero Eq5(10) and no Eq5(13). The reverse does not hold.
                        ' Items 17 and 21 of group 2 and item 6 of group 5 set Eq5(10) while
                        ' Eq5(0) is positive.
                        Eq5(0) = -40
                        Eq5(1) = -5
                        Eq5(2) = 21
                        Eq5(3) = 21
                        Eq5(4) = 21
                        Eq5(5) = 14
                        Eq5(6) = 14
                        Eq5(7) = 7
                        Eq5(8) = 14
                        Eq5(9) = 14
                        Eq5(10) = 20
                        Eq5(12) = 21
                    ' Against item 3, Eq5(7) falls from 7 to 6 here even though Eq5(5), Eq5(6),
                    ' Eq5(8) and Eq5(9) rise from 14 to 16. Eq5(7) therefore has its own value in
                    ' each item and is not derived from the other four.
                    Case 4
                        Eq5(0) = -40
                        Eq5(1) = -5
                        Eq5(2) = 26
                        Eq5(3) = 26
                        Eq5(4) = 26
                        Eq5(5) = 16
                        Eq5(6) = 16
                        Eq5(7) = 6
                        Eq5(8) = 16
                        Eq5(9) = 16
                        Eq5(10) = 20
                        Eq5(12) = 26
                    ' Eq5(7) is 10 in both items 5 and 6 while the other four entries from 5 to 9
                    ' go from 22 to 25. Across items 3 to 6 Eq5(7) sits below its neighbours each
                    ' time: 7, 6, 10 and 10 against 14, 16, 22 and 25.
                    Case 5
                        Eq5(0) = -40
                        Eq5(1) = -5
                        Eq5(2) = 34
                        Eq5(3) = 34
                        Eq5(4) = 34
                        Eq5(5) = 22
                        Eq5(6) = 22
                        Eq5(7) = 10
                        Eq5(8) = 22
                        Eq5(9) = 22
                        Eq5(10) = 20
                        Eq5(12) = 34
                    ' Item 6 carries the largest values in group 1: 40 in Eq5(2), Eq5(3), Eq5(4)
                    ' and Eq5(12), and 25 in Eq5(5), Eq5(6), Eq5(8) and Eq5(9).
                    Case 6
                        Eq5(0) = -40
                        Eq5(1) = -5
                        Eq5(2) = 40
                        Eq5(3) = 40
                        Eq5(4) = 40
                        Eq5(5) = 25
                        Eq5(6) = 25
                        Eq5(7) = 10
                        Eq5(8) = 25
                        Eq5(9) = 25
                        Eq5(10) = 20
                        Eq5(12) = 40
                End Select


            ' Group 2 has the longest list, Cases 0 to 27. Items 0 to 21 each set Eq5(13) to a
            ' value from 1 to 5, while items 22 to 27 leave it at 0, so a ComboBox12 index of 28
            ' or more here ends with only the reset zeros.
            Case 2

                ' Here Eq5(12) equals Eq5(2) for every item except item 10, which has 12 against
                ' 18. Items 22 to 27 repeat the shape of group 1's items 3 to 6, with a negative
                ' Eq5(0) and Eq5(1), a nonzero Eq5(10) and no Eq5(13).
                Select Case ComboBox12.SelectedIndex
                    ' Item 0 has Eq5(0) at 10 while its other entries are small: 4 for Eq5(2) to
                    ' Eq5(4) and Eq5(12), and 2 for Eq5(5) to Eq5(9). Eq5(0) does not grow with
                    ' the other entries in this group; item 2, with larger values, leaves Eq5(0)
                    ' at 0.
                    Case 0
                        Eq5(0) = 10
                        Eq5(2) = 4
                        Eq5(3) = 4
                        Eq5(4) = 4
                        Eq5(5) = 2
                        Eq5(6) = 2
                        Eq5(7) = 2
                        Eq5(8) = 2
                        Eq5(9) = 2
                        Eq5(12) = 4
                        Eq5(13) = 2
                    ' Eq5(3) is 9 here while Eq5(2) and Eq5(4) are 6, and Eq5(12) takes the 6.
                    ' Items 6 (15 against 10) and 10 (12 against 18) also give Eq5(3) its own
                    ' value, so Eq5(2), Eq5(3) and Eq5(4) cannot be merged into one entry.
                    Case 1
                        Eq5(0) = 5
                        Eq5(2) = 6
                        Eq5(3) = 9
                        Eq5(4) = 6
                        Eq5(5) = 5
                        Eq5(6) = 5
                        Eq5(7) = 5
                        Eq5(8) = 5
                        Eq5(9) = 5
                        Eq5(12) = 6
                        Eq5(13) = 1
                    ' Item 2 raises only Eq5(6), to 9, over the 3 shared by Eq5(5), Eq5(7), Eq5(8)
                    ' and Eq5(9). Neither Eq5(0) nor Eq5(1) is written, so both stay at 0.
                    Case 2
                        Eq5(2) = 6
                        Eq5(3) = 6
                        Eq5(4) = 6
                        Eq5(5) = 3
                        Eq5(6) = 9
                        Eq5(7) = 3
                        Eq5(8) = 3
                        Eq5(9) = 3
                        Eq5(12) = 6
                        Eq5(13) = 3
                    ' Eq5(5) is assigned 0 here, the same value the reset already left, so this
                    ' item ends with 0 for Eq5(5) against 5 for Eq5(6) to Eq5(9).
                    Case 3
                        Eq5(0) = 5
                        Eq5(2) = 8
                        Eq5(3) = 8
                        Eq5(4) = 8
                        Eq5(5) = 0
                        Eq5(6) = 5
                        Eq5(7) = 5
                        Eq5(8) = 5
                        Eq5(9) = 5
                        Eq5(12) = 8
                        Eq5(13) = 2
                    Case 4
                        Eq5(2) = 8
                        Eq5(3) = 8
                        Eq5(4) = 8
                        Eq5(5) = 4
                        Eq5(6) = 4
                        Eq5(7) = 4
                        Eq5(8) = 4
                        Eq5(9) = 4
                        Eq5(12) = 8
                        Eq5(13) = 3
                    ' Item 5 matches item 4 in Eq5(2) to Eq5(9), Eq5(12) and Eq5(13), with 8, 4
                    ' and 3; it differs only by adding Eq5(0) = 10 and Eq5(1) = 1.
                    Case 5
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 8
                        Eq5(3) = 8
                        Eq5(4) = 8
                        Eq5(5) = 4
                        Eq5(6) = 4
                        Eq5(7) = 4
                        Eq5(8) = 4
                        Eq5(9) = 4
                        Eq5(12) = 8
                        Eq5(13) = 3
                    Case 6
                        Eq5(0) = 5
                        Eq5(2) = 10
                        Eq5(3) = 15
                        Eq5(4) = 10
                        Eq5(5) = 5
                        Eq5(6) = 5
                        Eq5(7) = 5
                        Eq5(8) = 5
                        Eq5(9) = 5
                        Eq5(12) = 10
                        Eq5(13) = 1
                    ' Item 7 follows item 5 one step up: Eq5(0) = 10, Eq5(1) = 1 and Eq5(13) = 3
                    ' again, with 10 and 6 in place of 8 and 4 for the other entries.
                    Case 7
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 10
                        Eq5(3) = 10
                        Eq5(4) = 10
                        Eq5(5) = 6
                        Eq5(6) = 6
                        Eq5(7) = 6
                        Eq5(8) = 6
                        Eq5(9) = 6
                        Eq5(12) = 10
                        Eq5(13) = 3
                    ' Eq5(5) is 43 here, far above the 5 of Eq5(6) to Eq5(9). Items 13 and 18 of
                    ' this group also lift Eq5(5) alone, to 48 and 28, while the rest of Eq5(5) to
                    ' Eq5(9) stay level.
                    Case 8
                        Eq5(2) = 11
                        Eq5(3) = 11
                        Eq5(4) = 11
                        Eq5(5) = 43
                        Eq5(6) = 5
                        Eq5(7) = 5
                        Eq5(8) = 5
                        Eq5(9) = 5
                        Eq5(12) = 11
                        Eq5(13) = 3
                    Case 9
                        Eq5(0) = 10
                        Eq5(2) = 12
                        Eq5(3) = 12
                        Eq5(4) = 12
                        Eq5(5) = 6
                        Eq5(6) = 6
                        Eq5(7) = 6
                        Eq5(8) = 6
                        Eq5(9) = 6
                        Eq5(12) = 12
                        Eq5(13) = 2
                    ' Eq5(12) is 12 here, matching Eq5(3) rather than Eq5(2), whose 18 is shared
                    ' with Eq5(4).
                    Case 10
                        Eq5(2) = 18
                        Eq5(3) = 12
                        Eq5(4) = 18
                        Eq5(5) = 7
                        Eq5(6) = 7
                        Eq5(7) = 7
                        Eq5(8) = 7
                        Eq5(9) = 7
                        Eq5(12) = 12
                        Eq5(13) = 3
                    ' Eq5(4) drops to 1 in this item while every other entry it writes, apart from
                    ' Eq5(13) = 3, is 13.
                    Case 11
                        Eq5(2) = 13
                        Eq5(3) = 13
                        Eq5(4) = 1
                        Eq5(5) = 13
                        Eq5(6) = 13
                        Eq5(7) = 13
                        Eq5(8) = 13
                        Eq5(9) = 13
                        Eq5(12) = 13
                        Eq5(13) = 3
                    Case 12
                        Eq5(0) = 5
                        Eq5(2) = 15
                        Eq5(3) = 15
                        Eq5(4) = 15
                        Eq5(5) = 8
                        Eq5(6) = 8
                        Eq5(7) = 8
                        Eq5(8) = 8
                        Eq5(9) = 8
                        Eq5(12) = 15
                        Eq5(13) = 1
                    ' Eq5(5) is exactly twice Eq5(6) to Eq5(9) here, 48 against 24, while Eq5(2)
                    ' to Eq5(4) and Eq5(12) are 16.
                    Case 13
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 16
                        Eq5(3) = 16
                        Eq5(4) = 16
                        Eq5(5) = 48
                        Eq5(6) = 24
                        Eq5(7) = 24
                        Eq5(8) = 24
                        Eq5(9) = 24
                        Eq5(12) = 16
                        Eq5(13) = 3
                        Eq5(14) = 1
                        ' This is the only item in group 2 that sets an Anima flag. It reaches
                        ' NoAnima(4) as 1 through the scan at the end.
                        Anima(0) = 1
                    Case 14
                        Eq5(0) = 5
                        Eq5(1) = 1
                        Eq5(2) = 17
                        Eq5(3) = 17
                        Eq5(4) = 9
                        Eq5(5) = 9
                        Eq5(6) = 9
                        Eq5(7) = 9
                        Eq5(8) = 9
                        Eq5(9) = 9
                        Eq5(12) = 17
                        Eq5(13) = 1
                    ' Item 15 reaches the top of Eq5(13)'s range at 5 and has the group's highest
                    ' Eq5(0), 20, with Eq5(1) at 2. All five of Eq5(5) to Eq5(9) are 28, above the
                    ' 18 of Eq5(2) to Eq5(4).
                    Case 15
                        Eq5(0) = 20
                        Eq5(1) = 2
                        Eq5(2) = 18
                        Eq5(3) = 18
                        Eq5(4) = 18
                        Eq5(5) = 28
                        Eq5(6) = 28
                        Eq5(7) = 28
                        Eq5(8) = 28
                        Eq5(9) = 28
                        Eq5(12) = 18
                        Eq5(13) = 5
                        Eq5(14) = 1
                    ' Eq5(3) is half of Eq5(2) in items 16, 17, 18, 20 and 21: 20/10, 22/11,
                    ' 24/12, 28/14 and 30/15. Item 19 breaks the pattern with 26 in both. The
                    ' halves are written as literals, so editing Eq5(2) in one of these Cases does
                    ' not move Eq5(3).
                    Case 16
                        Eq5(0) = 5
                        Eq5(2) = 20
                        Eq5(3) = 10
                        Eq5(4) = 20
                        Eq5(5) = 10
                        Eq5(6) = 10
                        Eq5(7) = 10
                        Eq5(8) = 10
                        Eq5(9) = 10
                        Eq5(12) = 20
                        Eq5(13) = 1
                    Case 17
                        Eq5(0) = 5
                        Eq5(2) = 22
                        Eq5(3) = 11
                        Eq5(4) = 22
                        Eq5(5) = 11
                        Eq5(6) = 11
                        Eq5(7) = 11
                        Eq5(8) = 11
                        Eq5(9) = 11
                        ' This is fractional, unlike every other value in the table; item 21 of
                        ' this group repeats it. Whether the half survives depends on Eq5's
                        ' element type. An integer array would store 2, because VB's implicit
                        ' conversion rounds half to even.
                        Eq5(10) = 2.5
                        Eq5(12) = 22
                        Eq5(13) = 2
                        Eq5(14) = 1
                    ' Item 18 raises Eq5(5) to 28 over the 12 shared by Eq5(3) and Eq5(6) to
                    ' Eq5(9), and has Eq5(0) = 10 without any Eq5(1).
                    Case 18
                        Eq5(0) = 10
                        Eq5(2) = 24
                        Eq5(3) = 12
                        Eq5(4) = 24
                        Eq5(5) = 28
                        Eq5(6) = 12
                        Eq5(7) = 12
                        Eq5(8) = 12
                        Eq5(9) = 12
                        Eq5(12) = 24
                        Eq5(13) = 2
                    ' Item 19 keeps Eq5(3) equal to Eq5(2) at 26, unlike its neighbours, and
                    ' lowers Eq5(7) to 3 against 13 for Eq5(5), Eq5(6), Eq5(8) and Eq5(9).
                    Case 19
                        Eq5(0) = 10
                        Eq5(2) = 26
                        Eq5(3) = 26
                        Eq5(4) = 26
                        Eq5(5) = 13
                        Eq5(6) = 13
                        Eq5(7) = 3
                        Eq5(8) = 13
                        Eq5(9) = 13
                        Eq5(12) = 26
                        Eq5(13) = 2
                        Eq5(14) = 1
                    ' Here Eq5(9) is 28, equal to Eq5(2), while Eq5(5) to Eq5(8) are 14, the value
                    ' of Eq5(3).
                    Case 20
                        Eq5(0) = 5
                        Eq5(2) = 28
                        Eq5(3) = 14
                        Eq5(4) = 28
                        Eq5(5) = 14
                        Eq5(6) = 14
                        Eq5(7) = 14
                        Eq5(8) = 14
                        Eq5(9) = 28
                        Eq5(12) = 28
                        Eq5(13) = 1
                        Eq5(14) = 1
                    ' Item 21 leaves Eq5(0) and Eq5(1) at 0, which makes it the only item in the
                    ' table that sets Eq5(10) without writing either of them.
                    Case 21
                        Eq5(2) = 30
                        Eq5(3) = 15
                        Eq5(4) = 30
                        Eq5(5) = 15
                        Eq5(6) = 15
                        Eq5(7) = 15
                        Eq5(8) = 15
                        Eq5(9) = 15
                        Eq5(10) = 2.5
                        Eq5(12) = 30
                        Eq5(13) = 1
                    ' Items 22, 23, 25, 26 and 27 share Eq5(0) = -30, Eq5(1) = -5 and Eq5(10) =
                    ' 15, and in each Eq5(7) is exactly 6 below Eq5(5): 10 and 4, 14 and 8, 15 and
                    ' 9, 16 and 10, 17 and 11.
                    Case 22
                        Eq5(0) = -30
                        Eq5(1) = -5
                        Eq5(2) = 18
                        Eq5(3) = 18
                        Eq5(4) = 18
                        Eq5(5) = 10
                        Eq5(6) = 10
                        Eq5(7) = 4
                        Eq5(8) = 10
                        Eq5(9) = 10
                        Eq5(10) = 15
                        Eq5(12) = 18
                    Case 23
                        Eq5(0) = -30
                        Eq5(1) = -5
                        Eq5(2) = 22
                        Eq5(3) = 22
                        Eq5(4) = 22
                        Eq5(5) = 14
                        Eq5(6) = 14
                        Eq5(7) = 8
                        Eq5(8) = 14
                        Eq5(9) = 14
                        Eq5(10) = 15
                        Eq5(12) = 22
                    ' Item 24 departs from its neighbours: Eq5(0) = -20, Eq5(1) = -2 and Eq5(10) =
                    ' 10 instead of -30, -5 and 15, Eq5(4) is 17 against 25, and it alone in this
                    ' run sets Eq5(14). Its Eq5(7) sits 8 below Eq5(5), 12 against 20.
                    Case 24
                        Eq5(0) = -20
                        Eq5(1) = -2
                        Eq5(2) = 25
                        Eq5(3) = 25
                        Eq5(4) = 17
                        Eq5(5) = 20
                        Eq5(6) = 20
                        Eq5(7) = 12
                        Eq5(8) = 20
                        Eq5(9) = 20
                        Eq5(10) = 10
                        Eq5(12) = 25
                        Eq5(14) = 1
                    Case 25
                        Eq5(0) = -30
                        Eq5(1) = -5
                        Eq5(2) = 26
                        Eq5(3) = 26
                        Eq5(4) = 26
                        Eq5(5) = 15
                        Eq5(6) = 15
                        Eq5(7) = 9
                        Eq5(8) = 15
                        Eq5(9) = 15
                        Eq5(10) = 15
                        Eq5(12) = 26
                    Case 26
                        Eq5(0) = -30
                        Eq5(1) = -5
                        Eq5(2) = 31
                        Eq5(3) = 31
                        Eq5(4) = 31
                        Eq5(5) = 16
                        Eq5(6) = 16
                        Eq5(7) = 10
                        Eq5(8) = 16
                        Eq5(9) = 16
                        Eq5(10) = 15
                        Eq5(12) = 31
                    Case 27
                        Eq5(0) = -30
                        Eq5(1) = -5
                        Eq5(2) = 37
                        Eq5(3) = 37
                        Eq5(4) = 37
                        Eq5(5) = 17
                        Eq5(6) = 17
                        Eq5(7) = 11
                        Eq5(8) = 17
                        Eq5(9) = 17
                        Eq5(10) = 15
                        Eq5(12) = 37
                End Select

            ' In group 3, Eq5(12) equals Eq5(2) in all eight items, and no item writes Eq5(1) or
            ' Eq5(10), so both stay 0 for every selection in this group.
            Case 3

                ' No item in this group sets an Anima flag, so NoAnima(4) stays 0 for all of them.
                ' Item 0 leaves Eq5(5) to Eq5(9) at zero. Item 4 is the only place in the whole
                ' table where Eq5(11) is set.
                Select Case ComboBox12.SelectedIndex
                    ' Worked example: group 3 with item 0 leaves Eq5, for indices 0 to 14, as 5,
                    ' 0, 1, 1, 1, 0, 0, 0, 0, 0, 0, 0, 1, 3, 0.
                    Case 0
                        Eq5(0) = 5
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(12) = 1
                        Eq5(13) = 3
                    Case 1
                        Eq5(2) = 3
                        Eq5(3) = 3
                        Eq5(4) = 3
                        Eq5(5) = 2
                        Eq5(6) = 2
                        Eq5(7) = 2
                        Eq5(8) = 2
                        Eq5(9) = 2
                        Eq5(12) = 3
                        Eq5(13) = 1
                    Case 2
                        Eq5(0) = 5
                        Eq5(2) = 3
                        Eq5(3) = 3
                        Eq5(4) = 3
                        Eq5(5) = 2
                        Eq5(6) = 2
                        Eq5(7) = 2
                        Eq5(8) = 2
                        Eq5(9) = 2
                        Eq5(12) = 3
                        Eq5(13) = 2
                        Eq5(14) = 1
                    ' Item 3 is the only one in this group with Eq5(0) = 2, and it lifts Eq5(6) to
                    ' 8 over the 3 of the other four entries from 5 to 9.
                    Case 3
                        Eq5(0) = 2
                        Eq5(2) = 4
                        Eq5(3) = 4
                        Eq5(4) = 4
                        Eq5(5) = 3
                        Eq5(6) = 8
                        Eq5(7) = 3
                        Eq5(8) = 3
                        Eq5(9) = 3
                        Eq5(12) = 4
                        Eq5(13) = 2
                    Case 4
                        Eq5(0) = 5
                        Eq5(2) = 4
                        Eq5(3) = 4
                        Eq5(4) = 4
                        Eq5(5) = 3
                        Eq5(6) = 3
                        Eq5(7) = 3
                        Eq5(8) = 3
                        Eq5(9) = 3
                        Eq5(11) = 20
                        Eq5(12) = 4
                        Eq5(13) = 2
                        Eq5(14) = 1
                    Case 5
                        Eq5(2) = 5
                        Eq5(3) = 5
                        Eq5(4) = 5
                        Eq5(5) = 4
                        Eq5(6) = 4
                        Eq5(7) = 4
                        Eq5(8) = 4
                        Eq5(9) = 4
                        Eq5(12) = 5
                        Eq5(13) = 1
                    ' Item 6 sets Eq5(5) to Eq5(8) at 12 but Eq5(9) at 4, so Eq5(9) breaks from
                    ' the rest of that run here.
                    Case 6
                        Eq5(0) = 5
                        Eq5(2) = 5
                        Eq5(3) = 5
                        Eq5(4) = 5
                        Eq5(5) = 12
                        Eq5(6) = 12
                        Eq5(7) = 12
                        Eq5(8) = 12
                        Eq5(9) = 4
                        Eq5(12) = 5
                        Eq5(13) = 3
                        Eq5(14) = 1
                    Case 7
                        Eq5(0) = 5
                        Eq5(2) = 8
                        Eq5(3) = 8
                        Eq5(4) = 8
                        Eq5(5) = 7
                        Eq5(6) = 7
                        Eq5(7) = 7
                        Eq5(8) = 7
                        Eq5(9) = 7
                        Eq5(12) = 8
                        Eq5(13) = 3
                End Select

            ' Eq5(0) in group 4 runs 0, 3, 10, 3, 3, 0, -10 and -10 for items 0 to 7, and only
            ' items 6 and 7 write Eq5(10), both as 5. Eq5(14) is set only in items 2 and 7.
            Case 4

                ' Items 1 to 4 set Anima flags and the rest set none. Item 2 sets both Anima(0)
                ' and Anima(4), which the scan resolves to NoAnima(4) = 5.
                Select Case ComboBox12.SelectedIndex
                    ' Item 0 writes no Eq5(0) and no flag: Eq5(2) to Eq5(4) and Eq5(12) are 4,
                    ' Eq5(5) to Eq5(9) are 3, and Eq5(13) is 1.
                    Case 0
                        Eq5(2) = 4
                        Eq5(3) = 4
                        Eq5(4) = 4
                        Eq5(5) = 3
                        Eq5(6) = 3
                        Eq5(7) = 3
                        Eq5(8) = 3
                        Eq5(9) = 3
                        Eq5(12) = 4
                        Eq5(13) = 1
                    Case 1
                        Eq5(0) = 3
                        Eq5(2) = 4
                        Eq5(3) = 4
                        Eq5(4) = 4
                        Eq5(5) = 3
                        Eq5(6) = 3
                        Eq5(7) = 3
                        Eq5(8) = 3
                        Eq5(9) = 3
                        Eq5(12) = 4
                        Eq5(13) = 2
                        Anima(0) = 1
                    ' Item 2 sets Eq5(5) to 17 over 1 for Eq5(6) to Eq5(9), the only such spread
                    ' in this group, and pairs Eq5(0) = 10 with Eq5(1) = 1.
                    Case 2
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 4
                        Eq5(3) = 4
                        Eq5(4) = 4
                        Eq5(5) = 17
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 4
                        Eq5(13) = 3
                        Eq5(14) = 1
                        Anima(0) = 1
                        Anima(4) = 1
                    ' Items 3 and 4 halve Eq5(3) against Eq5(2), 3 against 6 and 4 against 8. They
                    ' flag Anima(1) and Anima(3), which the scan's one-based mapping turns into 2
                    ' and 4.
                    Case 3
                        Eq5(0) = 3
                        Eq5(2) = 6
                        Eq5(3) = 3
                        Eq5(4) = 6
                        Eq5(5) = 3
                        Eq5(6) = 3
                        Eq5(7) = 3
                        Eq5(8) = 3
                        Eq5(9) = 3
                        Eq5(12) = 6
                        Eq5(13) = 2
                        Anima(1) = 1
                    Case 4
                        Eq5(0) = 3
                        Eq5(2) = 8
                        Eq5(3) = 4
                        Eq5(4) = 8
                        Eq5(5) = 4
                        Eq5(6) = 4
                        Eq5(7) = 4
                        Eq5(8) = 4
                        Eq5(9) = 4
                        Eq5(12) = 8
                        Eq5(13) = 1
                        Anima(3) = 1
                    ' Item 5 writes neither Eq5(0) nor Eq5(13) and sets no flag. Its entries are
                    ' 12 for Eq5(2) to Eq5(4) and Eq5(12), and 11 for Eq5(5) to Eq5(9).
                    Case 5
                        Eq5(2) = 12
                        Eq5(3) = 12
                        Eq5(4) = 12
                        Eq5(5) = 11
                        Eq5(6) = 11
                        Eq5(7) = 11
                        Eq5(8) = 11
                        Eq5(9) = 11
                        Eq5(12) = 12
                    ' Items 6 and 7 use the negative shape at a smaller scale, with Eq5(0) = -10,
                    ' Eq5(1) = -2 and Eq5(10) = 5. They differ in their other entries, 6 and 5
                    ' against 9 and 7, and in item 7's Eq5(14).
                    Case 6
                        Eq5(0) = -10
                        Eq5(1) = -2
                        Eq5(2) = 6
                        Eq5(3) = 6
                        Eq5(4) = 6
                        Eq5(5) = 5
                        Eq5(6) = 5
                        Eq5(7) = 5
                        Eq5(8) = 5
                        Eq5(9) = 5
                        Eq5(10) = 5
                        Eq5(12) = 6
                    Case 7
                        Eq5(0) = -10
                        Eq5(1) = -2
                        Eq5(2) = 9
                        Eq5(3) = 9
                        Eq5(4) = 9
                        Eq5(5) = 7
                        Eq5(6) = 7
                        Eq5(7) = 7
                        Eq5(8) = 7
                        Eq5(9) = 7
                        Eq5(10) = 5
                        Eq5(12) = 9
                        Eq5(14) = 1
                End Select

            ' Every item in group 5 except item 7 writes Eq5(13), and Eq5(12) equals Eq5(2)
            ' throughout the group.
            Case 5


                ' Only item 6 in this group sets a flag. It sets Anima(3), which gives NoAnima(4)
                ' = 4.
                Select Case ComboBox12.SelectedIndex
                    Case 0
                        Eq5(0) = 3
                        Eq5(2) = 2
                        Eq5(3) = 2
                        Eq5(4) = 2
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 2
                        Eq5(13) = 2
                    ' Item 1 lifts Eq5(6) to 10 over the 4 of the other entries from 5 to 9.
                    Case 1
                        Eq5(0) = 3
                        Eq5(2) = 5
                        Eq5(3) = 5
                        Eq5(4) = 5
                        Eq5(5) = 4
                        Eq5(6) = 10
                        Eq5(7) = 4
                        Eq5(8) = 4
                        Eq5(9) = 4
                        Eq5(12) = 5
                        Eq5(13) = 1
                    ' Item 2 puts Eq5(7) at 37, the largest value in group 5, while Eq5(5),
                    ' Eq5(6), Eq5(8) and Eq5(9) stay at 5.
                    Case 2
                        Eq5(0) = 3
                        Eq5(2) = 6
                        Eq5(3) = 6
                        Eq5(4) = 6
                        Eq5(5) = 5
                        Eq5(6) = 5
                        Eq5(7) = 37
                        Eq5(8) = 5
                        Eq5(9) = 5
                        Eq5(12) = 6
                        Eq5(13) = 2
                    Case 3
                        Eq5(0) = 3
                        Eq5(2) = 7
                        Eq5(3) = 7
                        Eq5(4) = 7
                        Eq5(5) = 6
                        Eq5(6) = 6
                        Eq5(7) = 6
                        Eq5(8) = 6
                        Eq5(9) = 6
                        Eq5(12) = 7
                        Eq5(13) = 1
                    ' Item 4 is the only item in this group that leaves Eq5(0) at 0.
                    Case 4
                        Eq5(2) = 8
                        Eq5(3) = 8
                        Eq5(4) = 8
                        Eq5(5) = 7
                        Eq5(6) = 7
                        Eq5(7) = 7
                        Eq5(8) = 7
                        Eq5(9) = 7
                        Eq5(12) = 8
                        Eq5(13) = 1
                    Case 5
                        Eq5(0) = 10
                        Eq5(2) = 8
                        Eq5(3) = 8
                        Eq5(4) = 8
                        Eq5(5) = 5
                        Eq5(6) = 5
                        Eq5(7) = 5
                        Eq5(8) = 5
                        Eq5(9) = 5
                        Eq5(12) = 8
                        Eq5(13) = 4
                        Eq5(14) = 1
                    ' Item 6 has Eq5(3) at half of Eq5(2), 6 against 12, and Eq5(7) at 18, three
                    ' times the 6 of the other entries from 5 to 9.
                    Case 6
                        Eq5(0) = 3
                        Eq5(2) = 12
                        Eq5(3) = 6
                        Eq5(4) = 12
                        Eq5(5) = 6
                        Eq5(6) = 6
                        Eq5(7) = 18
                        Eq5(8) = 6
                        Eq5(9) = 6
                        Eq5(10) = 5
                        Eq5(12) = 12
                        Eq5(13) = 2
                        Eq5(14) = 1
                        Anima(3) = 1
                    ' Item 7 uses the same negative values as group 4's items 6 and 7, -10, -2 and
                    ' 5, with 8 and 7 for the other entries, and leaves Eq5(13) at 0.
                    Case 7
                        Eq5(0) = -10
                        Eq5(1) = -2
                        Eq5(2) = 8
                        Eq5(3) = 8
                        Eq5(4) = 8
                        Eq5(5) = 7
                        Eq5(6) = 7
                        Eq5(7) = 7
                        Eq5(8) = 7
                        Eq5(9) = 7
                        Eq5(10) = 5
                        Eq5(12) = 8
                End Select

            ' Eq5(12) no longer follows Eq5(2) in this group: items 1 and 5 have Eq5(2) at 5 and 7
            ' but Eq5(12) at 1. Eq5(12) is 1 for every item except 22, which has 3.
            Case 6

                ' Every item in this group except 23 sets at least one Anima flag. Items 0 to 8
                ' raise at most one of Eq5(5) to Eq5(9) and rely on the reset for the rest. Items
                ' 17 to 22 set two flags each, so the scan keeps the higher one. Items 17, 20 and
                ' 21 give NoAnima(4) = 5, items 18 and 19 give 6, and item 22 gives 4.
                Select Case ComboBox12.SelectedIndex
                    ' Items 0 to 8 pair each flag with the entry they raise: Anima(4) with Eq5(9),
                    ' Anima(5) with Eq5(6), Anima(0) with Eq5(5), Anima(3) with Eq5(7), Anima(2)
                    ' with Eq5(4), and Anima(1) with Eq5(2) and Eq5(3). Items 6 to 8 repeat items
                    ' 0, 2 and 3 with smaller bonuses, Eq5(0) = 2 and Eq5(13) = 2.
                    Case 0
                        Eq5(0) = 3
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(9) = 8
                        Eq5(12) = 1
                        Eq5(13) = 1
                        Anima(4) = 1
                    Case 1
                        Eq5(0) = 3
                        Eq5(2) = 5
                        Eq5(3) = 5
                        Eq5(4) = 1
                        Eq5(7) = 4
                        Eq5(12) = 1
                        Eq5(13) = 1
                        Anima(3) = 1
                    Case 2
                        Eq5(0) = 3
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(6) = 8
                        Eq5(12) = 1
                        Eq5(13) = 1
                        Anima(5) = 1
                    Case 3
                        Eq5(0) = 3
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 8
                        Eq5(12) = 1
                        Eq5(13) = 1
                        Anima(0) = 1
                    Case 4
                        Eq5(0) = 3
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 9
                        Eq5(12) = 1
                        Eq5(13) = 1
                        Anima(2) = 1
                    Case 5
                        Eq5(0) = 3
                        Eq5(2) = 7
                        Eq5(3) = 7
                        Eq5(4) = 1
                        Eq5(12) = 1
                        Eq5(13) = 1
                        Anima(1) = 1
                    Case 6
                        Eq5(0) = 2
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(9) = 2
                        Eq5(12) = 1
                        Eq5(13) = 2
                        Anima(4) = 1
                    Case 7
                        Eq5(0) = 2
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(6) = 3
                        Eq5(12) = 1
                        Eq5(13) = 2
                        Anima(5) = 1
                    Case 8
                        Eq5(0) = 2
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 3
                        Eq5(12) = 1
                        Eq5(13) = 2
                        Anima(0) = 1
                    ' Items 9 and 10 both flag Anima(0) and put 1 in Eq5(2) to Eq5(6), Eq5(8) and
                    ' Eq5(9). Item 9 has Eq5(0) = 10, Eq5(7) = -9 and Eq5(13) = 1, where item 10
                    ' has 3, 1 and 2.
                    Case 9
                        Eq5(0) = 10
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = -9
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 1
                        Anima(0) = 1
                    Case 10
                        Eq5(0) = 3
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 2
                        Anima(0) = 1
                    ' Only items 11, 16, 20 and 21 of this group write Eq5(1), each as 1. Item 11
                    ' also lifts Eq5(5) to 11 and sets Eq5(14).
                    Case 11
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 11
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 3
                        Eq5(14) = 1
                        Anima(0) = 1
                    Case 12
                        Eq5(0) = 5
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 5
                        Eq5(6) = 5
                        Eq5(7) = 5
                        Eq5(8) = 5
                        Eq5(9) = 5
                        Eq5(12) = 1
                        Eq5(13) = 2
                        Eq5(14) = 1
                        Anima(2) = 1

                    ' Items 13 and 14 are identical except for Eq5(0), 1 against 3; both put 1 in
                    ' every entry from Eq5(2) to Eq5(9) and in Eq5(12) and Eq5(13), and flag
                    ' Anima(1).
                    Case 13
                        Eq5(0) = 1
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 1
                        Anima(1) = 1
                    Case 14
                        Eq5(0) = 3
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 1
                        Anima(1) = 1
                    ' Items 15 and 16 differ only in Eq5(1), which item 16 sets to 1; both have
                    ' Eq5(0) = 10, Eq5(13) = 2, Eq5(14) = 1 and Anima(1).
                    Case 15
                        Eq5(0) = 10
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 2
                        Eq5(14) = 1
                        Anima(1) = 1
                    Case 16
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 2
                        Eq5(14) = 1
                        Anima(1) = 1
                    ' Item 17 writes nothing from Eq5(5) to Eq5(9), so those five keep the reset
                    ' zeros; it is the only item from 9 to 23 in this group to leave them all
                    ' unset.
                    Case 17
                        Eq5(0) = 3
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(12) = 1
                        Eq5(13) = 2
                        Anima(4) = 1
                        Anima(3) = 1
                    ' Items 18 and 19 share Eq5(0) = 10, Eq5(13) = 2 and the flags Anima(4) and
                    ' Anima(5). They differ only in which entry gets 11: Eq5(6) for item 18 and
                    ' Eq5(9) for item 19.
                    Case 18
                        Eq5(0) = 10
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 11
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 2
                        Anima(4) = 1
                        Anima(5) = 1
                    Case 19
                        Eq5(0) = 10
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 11
                        Eq5(12) = 1
                        Eq5(13) = 2
                        Anima(4) = 1
                        Anima(5) = 1
                    Case 20
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 2
                        Anima(4) = 1
                        Anima(2) = 1
                    ' Item 21 is the only one in this group with Eq5(13) = 5, and its Eq5(9) of 11
                    ' matches item 19's.
                    Case 21
                        Eq5(0) = 5
                        Eq5(1) = 1
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 11
                        Eq5(12) = 1
                        Eq5(13) = 5
                        Anima(4) = 1
                        Anima(3) = 1
                    ' Item 22 puts 3 rather than 1 in Eq5(2) to Eq5(9) and Eq5(12), and is the
                    ' only item in this group to flag both Anima(3) and Anima(1).
                    Case 22
                        Eq5(0) = 3
                        Eq5(2) = 3
                        Eq5(3) = 3
                        Eq5(4) = 3
                        Eq5(5) = 3
                        Eq5(6) = 3
                        Eq5(7) = 3
                        Eq5(8) = 3
                        Eq5(9) = 3
                        Eq5(12) = 3
                        Eq5(13) = 2
                        Anima(3) = 1
                        Anima(1) = 1
                    ' Item 23 gives Eq5(7) 11 against 1 for the other entries from Eq5(2) to
                    ' Eq5(9).
                    Case 23
                        Eq5(0) = 3
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 11
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 1
                End Select

            ' Every item of group 7 puts 1 in Eq5(2), Eq5(3), Eq5(4) and Eq5(12). Items 6 to 11
            ' have Eq5(0) = 20 with Eq5(1) = 2; item 0 has 10 with 2, and the rest have 10 with 1.
            Case 7

                ' Every item in this group sets an Anima flag. Items 12 and 13 set two flags each,
                ' which the scan turns into NoAnima(4) values of 5 and 3.
                Select Case ComboBox12.SelectedIndex
                    ' Item 0 lifts Eq5(9) to 17 against 1 for Eq5(5) to Eq5(8), and pairs that
                    ' with Anima(4), as group 6's items 0 and 6 do with Eq5(9).
                    Case 0
                        Eq5(0) = 10
                        Eq5(1) = 2
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 17
                        Eq5(12) = 1
                        Eq5(13) = 4
                        Eq5(14) = 1
                        Anima(4) = 1
                    Case 1
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 3
                        Anima(3) = 1
                    ' Items 2 and 3 both flag Anima(5) and raise Eq5(6), to 33 and 17; item 2 has
                    ' Eq5(13) = 3 and item 3 has 4.
                    Case 2
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 33
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 3
                        Anima(5) = 1
                    Case 3
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 17
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 4
                        Anima(5) = 1
                    Case 4
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 11
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 4
                        Eq5(14) = 1
                        Anima(0) = 1
                    Case 5
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 4
                        Eq5(14) = 1
                        Anima(1) = 1
                    ' Items 6, 7, 9, 10 and 11 carry the same numbers: Eq5(0) = 20, Eq5(1) = 2, 1
                    ' in Eq5(2) to Eq5(4) and Eq5(12), 9 in Eq5(5) to Eq5(9), Eq5(13) = 5 and
                    ' Eq5(14) = 1. With item 8, items 6 to 11 flag Anima(4), Anima(3), Anima(5),
                    ' Anima(0), Anima(2) and Anima(1), one index each.
                    Case 6
                        Eq5(0) = 20
                        Eq5(1) = 2
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 9
                        Eq5(6) = 9
                        Eq5(7) = 9
                        Eq5(8) = 9
                        Eq5(9) = 9
                        Eq5(12) = 1
                        Eq5(13) = 5
                        Eq5(14) = 1
                        Anima(4) = 1
                    Case 7
                        Eq5(0) = 20
                        Eq5(1) = 2
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 9
                        Eq5(6) = 9
                        Eq5(7) = 9
                        Eq5(8) = 9
                        Eq5(9) = 9
                        Eq5(12) = 1
                        Eq5(13) = 5
                        Eq5(14) = 1
                        Anima(3) = 1
                    ' Item 8 departs from items 6, 7 and 9 to 11 by putting 128 in Eq5(5) and 1 in
                    ' Eq5(6) to Eq5(9); 128 is the largest value anywhere in the table.
                    Case 8
                        Eq5(0) = 20
                        Eq5(1) = 2
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 128
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 5
                        Eq5(14) = 1
                        Anima(5) = 1
                    Case 9
                        Eq5(0) = 20
                        Eq5(1) = 2
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 9
                        Eq5(6) = 9
                        Eq5(7) = 9
                        Eq5(8) = 9
                        Eq5(9) = 9
                        Eq5(12) = 1
                        Eq5(13) = 5
                        Eq5(14) = 1
                        Anima(0) = 1
                    Case 10
                        Eq5(0) = 20
                        Eq5(1) = 2
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 9
                        Eq5(6) = 9
                        Eq5(7) = 9
                        Eq5(8) = 9
                        Eq5(9) = 9
                        Eq5(12) = 1
                        Eq5(13) = 5
                        Eq5(14) = 1
                        Anima(2) = 1
                    Case 11
                        Eq5(0) = 20
                        Eq5(1) = 2
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 9
                        Eq5(6) = 9
                        Eq5(7) = 9
                        Eq5(8) = 9
                        Eq5(9) = 9
                        Eq5(12) = 1
                        Eq5(13) = 5
                        Eq5(14) = 1
                        Anima(1) = 1
                    ' Item 12 matches item 5 except that it leaves Eq5(14) at 0 and adds Anima(4)
                    ' to the Anima(1) flag both items set.
                    Case 12
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 4
                        Anima(4) = 1
                        Anima(1) = 1
                    ' Item 13 pairs Eq5(5) = 17 with Anima(0) and Anima(2), and adds the Eq5(14) =
                    ' 1 that item 12 lacks.
                    Case 13
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 17
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 4
                        Eq5(14) = 1
                        Anima(0) = 1
                        Anima(2) = 1
                End Select

            ' Eq5(0) spans its widest range within group 8, from -30 in item 0 to 30 in item 11,
            ' and that 30 is the highest Eq5(0) in the table.
            Case 8

                ' Item 0 sets only Eq5(0), Eq5(1) and Eq5(10). Item 8 sets only Eq5(0), Eq5(1),
                ' Eq5(13) and one flag. Every other entry of those two items comes from the reset
                ' at the top. Item 5 here and item 9 of group 6 are the only items with a negative
                ' value among Eq5(5) to Eq5(9).
                Select Case ComboBox12.SelectedIndex
                    ' Items 0 and 1 use -1 for Eq5(1), where the negative items of other groups
                    ' use -5 or -2.
                    Case 0
                        Eq5(0) = -30
                        Eq5(1) = -1
                        Eq5(10) = 15
                    ' Item 1 keeps the negative shape with Eq5(0) = -20 and Eq5(10) = 10, the same
                    ' two values as group 2's item 24, but puts 1 in each of Eq5(2) to Eq5(9) and
                    ' in Eq5(12).
                    Case 1
                        Eq5(0) = -20
                        Eq5(1) = -1
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(10) = 10
                        Eq5(12) = 1
                    Case 2
                        Eq5(0) = 3
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 4
                        Eq5(6) = 4
                        Eq5(7) = 4
                        Eq5(8) = 4
                        Eq5(9) = 4
                        Eq5(12) = 1
                        Eq5(13) = 1
                    ' Item 3 writes nothing to Eq5(5), Eq5(7), Eq5(8) or Eq5(9), so Eq5(6) at 16
                    ' is the only nonzero entry among Eq5(5) to Eq5(9).
                    Case 3
                        Eq5(0) = 10
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(6) = 16
                        Eq5(12) = 1
                        Eq5(13) = 3
                    Case 4
                        Eq5(0) = 5
                        Eq5(2) = 2
                        Eq5(3) = 2
                        Eq5(4) = 2
                        Eq5(5) = 6
                        Eq5(6) = 6
                        Eq5(7) = 6
                        Eq5(8) = 6
                        Eq5(9) = 6
                        Eq5(12) = 2
                        Eq5(13) = 1
                        Eq5(14) = 1
                    ' Item 5 writes no Eq5(0) and gives all five of Eq5(5) to Eq5(9) -18, while
                    ' Eq5(2) to Eq5(4) and Eq5(12) are 2.
                    Case 5
                        Eq5(2) = 2
                        Eq5(3) = 2
                        Eq5(4) = 2
                        Eq5(5) = -18
                        Eq5(6) = -18
                        Eq5(7) = -18
                        Eq5(8) = -18
                        Eq5(9) = -18
                        Eq5(12) = 2
                        Eq5(13) = 2
                        Eq5(14) = 1
                    Case 6
                        Eq5(0) = 5
                        Eq5(2) = 2
                        Eq5(3) = 2
                        Eq5(4) = 2
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 2
                        Eq5(13) = 2
                    ' Item 7 sets Eq5(5) to 23 over 3 for Eq5(6) to Eq5(9).
                    Case 7
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 4
                        Eq5(3) = 4
                        Eq5(4) = 4
                        Eq5(5) = 23
                        Eq5(6) = 3
                        Eq5(7) = 3
                        Eq5(8) = 3
                        Eq5(9) = 3
                        Eq5(12) = 4
                        Eq5(13) = 2
                        Eq5(14) = 1
                    ' Item 8 is the only item of group 8 that writes an Anima flag; the scan's
                    ' one-based mapping turns Anima(3) into 4.
                    Case 8
                        Eq5(0) = 1
                        Eq5(1) = 1
                        Eq5(13) = 3
                        Anima(3) = 1
                    ' Items 9 and 10 differ only in Eq5(0), 1 against 10; both put 1 in Eq5(1), in
                    ' every entry from Eq5(2) to Eq5(9), and in Eq5(12) and Eq5(13).
                    Case 9
                        Eq5(0) = 1
                        Eq5(1) = 1
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 1
                    Case 10
                        Eq5(0) = 10
                        Eq5(1) = 1
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 1
                    ' Item 11 pairs the table's highest Eq5(0), 30, with Eq5(13) = 5 and leaves
                    ' Eq5(1) at 0.
                    Case 11
                        Eq5(0) = 30
                        Eq5(2) = 1
                        Eq5(3) = 1
                        Eq5(4) = 1
                        Eq5(5) = 1
                        Eq5(6) = 1
                        Eq5(7) = 1
                        Eq5(8) = 1
                        Eq5(9) = 1
                        Eq5(12) = 1
                        Eq5(13) = 5
                End Select
        End Select

        ' This loop turns the item's Anima flags into one number for the slot. It runs upward and
        ' overwrites on every hit, so when two flags are set the higher index wins. For example,
        ' Anima(3) and Anima(4) give NoAnima(4) = 5, and Anima(0) and Anima(2) give 3. The upper
        ' bound of 5 covers every Anima index the Cases write.
        For i = 0 To 5
            ' Only an exact 1 counts as a flag. Every Case writes 1, so a flag written with any
            ' other value would be passed over here.
            If Anima(i) = 1 Then
                ' The value is stored one-based so that 0 can mean that no flag was found.
                ' Anima(0) yields 1 and Anima(5) yields 6.
                NoAnima(4) = i + 1
            End If
        Next

        ' Recalculate only after Eq5 and NoAnima(4) are final. Calling Keisan any earlier would
        ' compute the figures from a slot that is only partly filled.
        Keisan()
    End Sub
End Class
