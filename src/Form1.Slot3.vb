Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This handler also fires when SelectedIndex is set from code, including -1 when the list is
    ''' cleared. In that case no inner case matches and the slot contributes zeros.
    ''' </summary>
    Private Sub ComboBox10_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox10.SelectedIndexChanged
        ' The same counter serves both the reset loop and the Anima scan. The two loops never
        ' overlap, so sharing it is harmless.
        Dim i As Integer

        'じかんし
        For i = 0 To 14
            ' Every entry from 0 to 14 is zeroed first because each case writes only the entries
            ' it uses. Without this reset, values from the previously chosen item would leak into
            ' entries the new item leaves out. The array needs at least 15 elements.
            Eq3(i) = 0
        Next
        ' This clears the result for this slot before any case runs. A selection that flags no
        ' Anima entry, with no flag already at 1, then leaves NoAnima(2) at 0 after the scan
        ' below.
        NoAnima(2) = 0

        ' ComboBox4.SelectedIndex picks the item category, and ComboBox10.SelectedIndex picks an
        ' item within it. Category 0, -1 (no selection) or any index above 8 matches no branch, so
        ' Eq3 stays all zero.
        Select Case ComboBox4.SelectedIndex
            ' Category 1 raises no Anima flag, so for any of its items NoAnima(2) comes only from
            ' flags already at 1 when the handler starts. In every case below, entries 2, 4 and 12
            ' receive the same number, and entry 11 is never written.
            Case 1
                ' Item indexes here are positions in ComboBox10's list for category 1, and only 0
                ' to 6 are handled. Reordering or inserting list items shifts which bonus block an
                ' entry receives.
                Select Case ComboBox10.SelectedIndex
                    ' Index 0 writes ten entries and leaves entries 0, 1, 10, 11 and 14 at their
                    ' reset value of 0. Entries 5 to 9 all get 10, while entries 2, 3, 4 and 12
                    ' get 18.
                    Case 0
                        Eq3(2) = 18
                        Eq3(3) = 18
                        Eq3(4) = 18
                        Eq3(5) = 10
                        Eq3(6) = 10
                        Eq3(7) = 10
                        Eq3(8) = 10
                        Eq3(9) = 10
                        Eq3(12) = 18
                        Eq3(13) = 2
                    ' Index 1 splits entries 5 to 9 into two levels: entries 5 and 6 receive 34,
                    ' and entries 7 to 9 receive 14. It is the only category 1 item that writes
                    ' entry 14.
                    Case 1
                        Eq3(2) = 24
                        Eq3(3) = 24
                        Eq3(4) = 24
                        Eq3(5) = 34
                        Eq3(6) = 34
                        Eq3(7) = 14
                        Eq3(8) = 14
                        Eq3(9) = 14
                        Eq3(12) = 24
                        Eq3(13) = 2
                        ' Every write to Eq3(14) in this handler stores 1. After the handler runs,
                        ' that entry is therefore either 0 or 1.
                        Eq3(14) = 1
                    ' Index 2 is the only category 1 item with a positive entry 0, stored as 5.
                    ' Entry 3 gets 20, below the 30 written to entries 2, 4 and 12.
                    Case 2
                        Eq3(0) = 5
                        Eq3(2) = 30
                        Eq3(3) = 20
                        Eq3(4) = 30
                        Eq3(5) = 20
                        Eq3(6) = 20
                        Eq3(7) = 20
                        Eq3(8) = 20
                        Eq3(9) = 20
                        Eq3(12) = 30
                        Eq3(13) = 2
                    ' Indexes 3 to 6 write identical values to entries 0, 1 and 10 (-40, -5 and
                    ' 20) and differ only in entries 2 to 9 and 12. In each of them entry 7 is
                    ' lower than entries 5, 6, 8 and 9, for example 7 against 14 here.
                    Case 3
                        ' Entries 0 and 1 can be negative, and they are stored as given. Nothing
                        ' in this handler clamps them, so Keisan receives the signed value.
                        Eq3(0) = -40
                        Eq3(1) = -5
                        Eq3(2) = 21
                        Eq3(3) = 21
                        Eq3(4) = 21
                        Eq3(5) = 14
                        Eq3(6) = 14
                        Eq3(7) = 7
                        Eq3(8) = 14
                        Eq3(9) = 14
                        Eq3(10) = 20
                        Eq3(12) = 21
                    ' Compared with index 3, every entry from 2 to 9 and entry 12 rises except
                    ' entry 7, which drops from 7 to 6. Entries 5, 6, 8 and 9 go from 14 to 16,
                    ' and entries 2, 3, 4 and 12 go from 21 to 26.
                    Case 4
                        Eq3(0) = -40
                        Eq3(1) = -5
                        Eq3(2) = 26
                        Eq3(3) = 26
                        Eq3(4) = 26
                        Eq3(5) = 16
                        Eq3(6) = 16
                        Eq3(7) = 6
                        Eq3(8) = 16
                        Eq3(9) = 16
                        Eq3(10) = 20
                        Eq3(12) = 26
                    ' Index 5 raises entries 2, 3, 4 and 12 to 34 and entries 5, 6, 8 and 9 to 22,
                    ' while entry 7 returns to 10 and stays below its neighbours.
                    Case 5
                        Eq3(0) = -40
                        Eq3(1) = -5
                        Eq3(2) = 34
                        Eq3(3) = 34
                        Eq3(4) = 34
                        Eq3(5) = 22
                        Eq3(6) = 22
                        Eq3(7) = 10
                        Eq3(8) = 22
                        Eq3(9) = 22
                        Eq3(10) = 20
                        Eq3(12) = 34
                    ' Index 6 holds the largest category 1 values, 40 in entries 2, 3, 4 and 12
                    ' and 25 in entries 5, 6, 8 and 9. Entry 7 stays at 10, the same as at index
                    ' 5.
                    Case 6
                        Eq3(0) = -40
                        Eq3(1) = -5
                        Eq3(2) = 40
                        Eq3(3) = 40
                        Eq3(4) = 40
                        Eq3(5) = 25
                        Eq3(6) = 25
                        Eq3(7) = 10
                        Eq3(8) = 25
                        Eq3(9) = 25
                        Eq3(10) = 20
                        Eq3(12) = 40
                End Select

            Case 2
                ' Category 2 handles indexes 0 to 27. Any higher index falls through with every
                ' Eq3 entry left at 0.
                Select Case ComboBox10.SelectedIndex
                    ' Indexes 0 to 21 of this category all write entry 13, with values from 1 to
                    ' 5. Entry 10 is written only at indexes 17 and 21 in that range, and entry 11
                    ' is never written in this category. Index 0 pairs entry 0 = 10 with small
                    ' values of 4 and 2 elsewhere.
                    Case 0
                        Eq3(0) = 10
                        Eq3(2) = 4
                        Eq3(3) = 4
                        Eq3(4) = 4
                        Eq3(5) = 2
                        Eq3(6) = 2
                        Eq3(7) = 2
                        Eq3(8) = 2
                        Eq3(9) = 2
                        Eq3(12) = 4
                        Eq3(13) = 2
                    ' Index 1 raises entry 3 to 9 while entries 2, 4 and 12 stay at 6, so entry 12
                    ' follows entry 2 here rather than entry 3.
                    Case 1
                        Eq3(0) = 5
                        Eq3(2) = 6
                        Eq3(3) = 9
                        Eq3(4) = 6
                        Eq3(5) = 5
                        Eq3(6) = 5
                        Eq3(7) = 5
                        Eq3(8) = 5
                        Eq3(9) = 5
                        Eq3(12) = 6
                        Eq3(13) = 1
                    ' Index 2 lifts entry 6 alone to 9, and entries 5, 7, 8 and 9 stay at 3. Entry
                    ' 0 is not written, so it keeps the 0 from the reset.
                    Case 2
                        Eq3(2) = 6
                        Eq3(3) = 6
                        Eq3(4) = 6
                        Eq3(5) = 3
                        Eq3(6) = 9
                        Eq3(7) = 3
                        Eq3(8) = 3
                        Eq3(9) = 3
                        Eq3(12) = 6
                        Eq3(13) = 3
                    Case 3
                        Eq3(0) = 5
                        Eq3(2) = 8
                        Eq3(3) = 8
                        Eq3(4) = 8
                        Eq3(5) = 0
                        Eq3(6) = 5
                        Eq3(7) = 5
                        Eq3(8) = 5
                        Eq3(9) = 5
                        Eq3(12) = 8
                        Eq3(13) = 2
                    Case 4
                        Eq3(2) = 8
                        Eq3(3) = 8
                        Eq3(4) = 8
                        Eq3(5) = 4
                        Eq3(6) = 4
                        Eq3(7) = 4
                        Eq3(8) = 4
                        Eq3(9) = 4
                        Eq3(12) = 8
                        Eq3(13) = 3
                    ' Index 5 repeats index 4's values for entries 2 to 9, 12 and 13, and adds
                    ' entry 0 = 10 and entry 1 = 1. Only those two entries separate the two items
                    ' in Eq3.
                    Case 5
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 8
                        Eq3(3) = 8
                        Eq3(4) = 8
                        Eq3(5) = 4
                        Eq3(6) = 4
                        Eq3(7) = 4
                        Eq3(8) = 4
                        Eq3(9) = 4
                        Eq3(12) = 8
                        Eq3(13) = 3
                    ' Index 6 has the same shape as index 1, with entry 3 half again as large as
                    ' entries 2 and 4: 15 against 10 here, as 9 was against 6 there.
                    Case 6
                        Eq3(0) = 5
                        Eq3(2) = 10
                        Eq3(3) = 15
                        Eq3(4) = 10
                        Eq3(5) = 5
                        Eq3(6) = 5
                        Eq3(7) = 5
                        Eq3(8) = 5
                        Eq3(9) = 5
                        Eq3(12) = 10
                        Eq3(13) = 1
                    Case 7
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 10
                        Eq3(3) = 10
                        Eq3(4) = 10
                        Eq3(5) = 6
                        Eq3(6) = 6
                        Eq3(7) = 6
                        Eq3(8) = 6
                        Eq3(9) = 6
                        Eq3(12) = 10
                        Eq3(13) = 3
                    ' Index 8 lifts entry 5 to 43 while entries 6 to 9 stay at 5, and it leaves
                    ' entry 0 unwritten.
                    Case 8
                        Eq3(2) = 11
                        Eq3(3) = 11
                        Eq3(4) = 11
                        Eq3(5) = 43
                        Eq3(6) = 5
                        Eq3(7) = 5
                        Eq3(8) = 5
                        Eq3(9) = 5
                        Eq3(12) = 11
                        Eq3(13) = 3
                    Case 9
                        Eq3(0) = 10
                        Eq3(2) = 12
                        Eq3(3) = 12
                        Eq3(4) = 12
                        Eq3(5) = 6
                        Eq3(6) = 6
                        Eq3(7) = 6
                        Eq3(8) = 6
                        Eq3(9) = 6
                        Eq3(12) = 12
                        Eq3(13) = 2
                    ' Index 10 is one of the items where entry 12 does not follow entry 2. Entries
                    ' 2 and 4 get 18, but entry 12 takes 12, the value of entry 3.
                    Case 10
                        Eq3(2) = 18
                        Eq3(3) = 12
                        Eq3(4) = 18
                        Eq3(5) = 7
                        Eq3(6) = 7
                        Eq3(7) = 7
                        Eq3(8) = 7
                        Eq3(9) = 7
                        Eq3(12) = 12
                        Eq3(13) = 3
                    ' Index 11 sets entry 4 to 1 while entries 2, 3 and 5 to 9 all get 13, so a
                    ' large entry 2 does not imply a large entry 4.
                    Case 11
                        Eq3(2) = 13
                        Eq3(3) = 13
                        Eq3(4) = 1
                        Eq3(5) = 13
                        Eq3(6) = 13
                        Eq3(7) = 13
                        Eq3(8) = 13
                        Eq3(9) = 13
                        Eq3(12) = 13
                        Eq3(13) = 3
                    Case 12
                        Eq3(0) = 5
                        Eq3(2) = 15
                        Eq3(3) = 15
                        Eq3(4) = 15
                        Eq3(5) = 8
                        Eq3(6) = 8
                        Eq3(7) = 8
                        Eq3(8) = 8
                        Eq3(9) = 8
                        Eq3(12) = 15
                        Eq3(13) = 1
                    ' Index 13 gives entry 5 double the value of entries 6 to 9, 48 against 24. It
                    ' also writes entry 14, so selecting it sets entries 13 and 14 and an Anima
                    ' flag together.
                    Case 13
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 16
                        Eq3(3) = 16
                        Eq3(4) = 16
                        Eq3(5) = 48
                        Eq3(6) = 24
                        Eq3(7) = 24
                        Eq3(8) = 24
                        Eq3(9) = 24
                        Eq3(12) = 16
                        Eq3(13) = 3
                        Eq3(14) = 1
                        ' This is the only category 2 entry that raises an Anima flag. On its own
                        ' it yields NoAnima(2) = 1.
                        Anima(0) = 1
                    ' Index 14 sets entry 4 to 9, the same value as entries 5 to 9, while entries
                    ' 2, 3 and 12 get 17.
                    Case 14
                        Eq3(0) = 5
                        Eq3(1) = 1
                        Eq3(2) = 17
                        Eq3(3) = 17
                        Eq3(4) = 9
                        Eq3(5) = 9
                        Eq3(6) = 9
                        Eq3(7) = 9
                        Eq3(8) = 9
                        Eq3(9) = 9
                        Eq3(12) = 17
                        Eq3(13) = 1
                    ' Index 15 writes the largest entry 0 and entry 1 of this category, 20 and 2,
                    ' and puts 28 in each of entries 5 to 9.
                    Case 15
                        Eq3(0) = 20
                        Eq3(1) = 2
                        Eq3(2) = 18
                        Eq3(3) = 18
                        Eq3(4) = 18
                        Eq3(5) = 28
                        Eq3(6) = 28
                        Eq3(7) = 28
                        Eq3(8) = 28
                        Eq3(9) = 28
                        Eq3(12) = 18
                        ' Entry 13 reaches 5 here, the largest value written to that entry
                        ' anywhere in the handler. The range it takes across all cases is 0 to 5.
                        Eq3(13) = 5
                        Eq3(14) = 1
                    ' From here to index 21, most items store entry 3 at half of entry 2: 10
                    ' against 20 here, then 11 against 22, 12 against 24, 14 against 28 and 15
                    ' against 30 at indexes 17, 18, 20 and 21. Index 19 keeps the two entries
                    ' equal.
                    Case 16
                        Eq3(0) = 5
                        Eq3(2) = 20
                        Eq3(3) = 10
                        Eq3(4) = 20
                        Eq3(5) = 10
                        Eq3(6) = 10
                        Eq3(7) = 10
                        Eq3(8) = 10
                        Eq3(9) = 10
                        Eq3(12) = 20
                        Eq3(13) = 1
                    Case 17
                        Eq3(0) = 5
                        Eq3(2) = 22
                        Eq3(3) = 11
                        Eq3(4) = 22
                        Eq3(5) = 11
                        Eq3(6) = 11
                        Eq3(7) = 11
                        Eq3(8) = 11
                        Eq3(9) = 11
                        ' Writing 2.5 keeps its fraction only if Eq3 is a floating-point or
                        ' Decimal type. An Integer element would round 2.5 to 2 under Visual
                        ' Basic's round-half-to-even conversion.
                        Eq3(10) = 2.5
                        Eq3(12) = 22
                        Eq3(13) = 2
                        Eq3(14) = 1
                    ' Index 18 raises entry 5 to 28, while entries 6 to 9 get 12, the same value
                    ' as entry 3.
                    Case 18
                        Eq3(0) = 10
                        Eq3(2) = 24
                        Eq3(3) = 12
                        Eq3(4) = 24
                        Eq3(5) = 28
                        Eq3(6) = 12
                        Eq3(7) = 12
                        Eq3(8) = 12
                        Eq3(9) = 12
                        Eq3(12) = 24
                        Eq3(13) = 2
                    ' Index 19 drops entry 7 to 3 against 13 for entries 5, 6, 8 and 9, the same
                    ' kind of dip in entry 7 seen at category 1 indexes 3 to 6.
                    Case 19
                        Eq3(0) = 10
                        Eq3(2) = 26
                        Eq3(3) = 26
                        Eq3(4) = 26
                        Eq3(5) = 13
                        Eq3(6) = 13
                        Eq3(7) = 3
                        Eq3(8) = 13
                        Eq3(9) = 13
                        Eq3(12) = 26
                        Eq3(13) = 2
                        Eq3(14) = 1
                    ' Index 20 lifts entry 9 to 28, matching entries 2, 4 and 12, while entries 5
                    ' to 8 stay at 14. It writes both entry 13 = 1 and entry 14 = 1.
                    Case 20
                        Eq3(0) = 5
                        Eq3(2) = 28
                        Eq3(3) = 14
                        Eq3(4) = 28
                        Eq3(5) = 14
                        Eq3(6) = 14
                        Eq3(7) = 14
                        Eq3(8) = 14
                        Eq3(9) = 28
                        Eq3(12) = 28
                        Eq3(13) = 1
                        Eq3(14) = 1
                    ' Index 21 leaves entry 0 unwritten, so it stays 0, and it is the last
                    ' category 2 item to write entry 13.
                    Case 21
                        Eq3(2) = 30
                        Eq3(3) = 15
                        Eq3(4) = 30
                        Eq3(5) = 15
                        Eq3(6) = 15
                        Eq3(7) = 15
                        Eq3(8) = 15
                        Eq3(9) = 15
                        ' This is the same fractional value as category 2 index 17, so it depends
                        ' on Eq3 holding non-integer numbers in the same way.
                        Eq3(10) = 2.5
                        Eq3(12) = 30
                        Eq3(13) = 1
                    Case 22
                        ' Category 2 indexes 22 to 27 follow the same shape as category 1 indexes
                        ' 3 to 6. They combine negative entries 0 and 1 with a positive Eq3(10),
                        ' and entry 13 stays at 0.
                        Eq3(0) = -30
                        Eq3(1) = -5
                        Eq3(2) = 18
                        Eq3(3) = 18
                        Eq3(4) = 18
                        Eq3(5) = 10
                        Eq3(6) = 10
                        Eq3(7) = 4
                        Eq3(8) = 10
                        Eq3(9) = 10
                        Eq3(10) = 15
                        Eq3(12) = 18
                    ' Indexes 23, 25, 26 and 27 keep entries 0, 1 and 10 at -30, -5 and 15, as at
                    ' index 22, and grow entries 2 to 9 and 12. In each of these items, and at
                    ' index 22, entry 7 sits 6 below entries 5, 6, 8 and 9, for example 8 against
                    ' 14 here.
                    Case 23
                        Eq3(0) = -30
                        Eq3(1) = -5
                        Eq3(2) = 22
                        Eq3(3) = 22
                        Eq3(4) = 22
                        Eq3(5) = 14
                        Eq3(6) = 14
                        Eq3(7) = 8
                        Eq3(8) = 14
                        Eq3(9) = 14
                        Eq3(10) = 15
                        Eq3(12) = 22
                    ' Index 24 departs from its neighbours. Entries 0 and 1 are -20 and -2 instead
                    ' of -30 and -5, entry 10 is 10 instead of 15, and entry 4 is 17 while entries
                    ' 2, 3 and 12 are 25.
                    Case 24
                        Eq3(0) = -20
                        Eq3(1) = -2
                        Eq3(2) = 25
                        Eq3(3) = 25
                        Eq3(4) = 17
                        Eq3(5) = 20
                        Eq3(6) = 20
                        Eq3(7) = 12
                        Eq3(8) = 20
                        Eq3(9) = 20
                        Eq3(10) = 10
                        Eq3(12) = 25
                        ' This entry sets Eq3(14) but leaves entry 13 at 0, so the two entries are
                        ' written independently of each other.
                        Eq3(14) = 1
                    Case 25
                        Eq3(0) = -30
                        Eq3(1) = -5
                        Eq3(2) = 26
                        Eq3(3) = 26
                        Eq3(4) = 26
                        Eq3(5) = 15
                        Eq3(6) = 15
                        Eq3(7) = 9
                        Eq3(8) = 15
                        Eq3(9) = 15
                        Eq3(10) = 15
                        Eq3(12) = 26
                    Case 26
                        Eq3(0) = -30
                        Eq3(1) = -5
                        Eq3(2) = 31
                        Eq3(3) = 31
                        Eq3(4) = 31
                        Eq3(5) = 16
                        Eq3(6) = 16
                        Eq3(7) = 10
                        Eq3(8) = 16
                        Eq3(9) = 16
                        Eq3(10) = 15
                        Eq3(12) = 31
                    ' Index 27 has the largest values of indexes 22 to 27, with 37 in entries 2,
                    ' 3, 4 and 12 and 17 in entries 5, 6, 8 and 9.
                    Case 27
                        Eq3(0) = -30
                        Eq3(1) = -5
                        Eq3(2) = 37
                        Eq3(3) = 37
                        Eq3(4) = 37
                        Eq3(5) = 17
                        Eq3(6) = 17
                        Eq3(7) = 11
                        Eq3(8) = 17
                        Eq3(9) = 17
                        Eq3(10) = 15
                        Eq3(12) = 37
                End Select

            Case 3
                ' Category 3 handles indexes 0 to 7. A higher index leaves the slot at all zeros.
                Select Case ComboBox10.SelectedIndex
                    ' Category 3 raises no Anima flag and writes no negative value. Index 0 leaves
                    ' entries 5 to 9 at 0, writes 1 to entries 2, 3, 4 and 12, and sets entry 0 =
                    ' 5 and entry 13 = 3.
                    Case 0
                        Eq3(0) = 5
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(12) = 1
                        Eq3(13) = 3
                    Case 1
                        Eq3(2) = 3
                        Eq3(3) = 3
                        Eq3(4) = 3
                        Eq3(5) = 2
                        Eq3(6) = 2
                        Eq3(7) = 2
                        Eq3(8) = 2
                        Eq3(9) = 2
                        Eq3(12) = 3
                        Eq3(13) = 1
                    ' Index 2 repeats index 1's values for entries 2 to 9 and 12. It differs by
                    ' entry 0 = 5, by entry 13 = 2 instead of 1, and by entry 14 = 1.
                    Case 2
                        Eq3(0) = 5
                        Eq3(2) = 3
                        Eq3(3) = 3
                        Eq3(4) = 3
                        Eq3(5) = 2
                        Eq3(6) = 2
                        Eq3(7) = 2
                        Eq3(8) = 2
                        Eq3(9) = 2
                        Eq3(12) = 3
                        Eq3(13) = 2
                        Eq3(14) = 1
                    ' Index 3 stores the only entry 0 of 2 in this category and lifts entry 6 to
                    ' 8, while entries 5, 7, 8 and 9 get 3.
                    Case 3
                        Eq3(0) = 2
                        Eq3(2) = 4
                        Eq3(3) = 4
                        Eq3(4) = 4
                        Eq3(5) = 3
                        Eq3(6) = 8
                        Eq3(7) = 3
                        Eq3(8) = 3
                        Eq3(9) = 3
                        Eq3(12) = 4
                        Eq3(13) = 2
                    ' Index 4 matches index 3 on entries 2 to 4, 12 and 13, but keeps entry 6
                    ' level with entries 5, 7, 8 and 9 at 3, and uses entry 0 = 5.
                    Case 4
                        Eq3(0) = 5
                        Eq3(2) = 4
                        Eq3(3) = 4
                        Eq3(4) = 4
                        Eq3(5) = 3
                        Eq3(6) = 3
                        Eq3(7) = 3
                        Eq3(8) = 3
                        Eq3(9) = 3
                        ' This is the only place in the handler that writes Eq3(11). Every other
                        ' selection leaves it at 0 from the reset.
                        Eq3(11) = 20
                        Eq3(12) = 4
                        Eq3(13) = 2
                        Eq3(14) = 1
                    ' Index 5 writes neither entry 0 nor entry 14. Entries 5 to 9 get 4, and
                    ' entries 2, 3, 4 and 12 get 5.
                    Case 5
                        Eq3(2) = 5
                        Eq3(3) = 5
                        Eq3(4) = 5
                        Eq3(5) = 4
                        Eq3(6) = 4
                        Eq3(7) = 4
                        Eq3(8) = 4
                        Eq3(9) = 4
                        Eq3(12) = 5
                        Eq3(13) = 1
                    ' Index 6 lifts entries 5 to 8 to 12 but leaves entry 9 at 4, so here entry 9
                    ' does not follow its neighbours.
                    Case 6
                        Eq3(0) = 5
                        Eq3(2) = 5
                        Eq3(3) = 5
                        Eq3(4) = 5
                        Eq3(5) = 12
                        Eq3(6) = 12
                        Eq3(7) = 12
                        Eq3(8) = 12
                        Eq3(9) = 4
                        Eq3(12) = 5
                        Eq3(13) = 3
                        Eq3(14) = 1
                    ' Index 7 gives entries 2, 3, 4 and 12 their highest value in this category,
                    ' 8, and sets entry 13 = 3.
                    Case 7
                        Eq3(0) = 5
                        Eq3(2) = 8
                        Eq3(3) = 8
                        Eq3(4) = 8
                        Eq3(5) = 7
                        Eq3(6) = 7
                        Eq3(7) = 7
                        Eq3(8) = 7
                        Eq3(9) = 7
                        Eq3(12) = 8
                        Eq3(13) = 3
                End Select

            Case 4
                ' Category 4 handles indexes 0 to 7. Several entries here also raise an Anima
                ' flag, which feeds the scan after the Select.
                Select Case ComboBox10.SelectedIndex
                    ' Index 0 writes no entry 0 and raises no flag, so NoAnima(2) depends only on
                    ' flags already at 1.
                    Case 0
                        Eq3(2) = 4
                        Eq3(3) = 4
                        Eq3(4) = 4
                        Eq3(5) = 3
                        Eq3(6) = 3
                        Eq3(7) = 3
                        Eq3(8) = 3
                        Eq3(9) = 3
                        Eq3(12) = 4
                        Eq3(13) = 1
                    ' Index 1 repeats index 0's values for entries 2 to 9 and 12, and adds entry 0
                    ' = 3 and entry 13 = 2 instead of 1.
                    Case 1
                        Eq3(0) = 3
                        Eq3(2) = 4
                        Eq3(3) = 4
                        Eq3(4) = 4
                        Eq3(5) = 3
                        Eq3(6) = 3
                        Eq3(7) = 3
                        Eq3(8) = 3
                        Eq3(9) = 3
                        Eq3(12) = 4
                        Eq3(13) = 2
                        ' Flag 0 alone yields NoAnima(2) = 1 when no other flag is set.
                        Anima(0) = 1
                    ' Index 2 concentrates on entry 5, 17 against 1 for entries 6 to 9, and it is
                    ' the only category 4 item with a positive entry 1.
                    Case 2
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 4
                        Eq3(3) = 4
                        Eq3(4) = 4
                        Eq3(5) = 17
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 4
                        Eq3(13) = 3
                        Eq3(14) = 1
                        ' With flags 0 and 4 both set, the scan keeps the higher one, so
                        ' NoAnima(2) becomes 5, not 1.
                        Anima(0) = 1
                        Anima(4) = 1
                    ' Index 3 raises flag 1, which on its own yields NoAnima(2) = 2. Entry 3 is 3
                    ' while entries 2, 4 and 12 are 6, the same half-size entry 3 seen in several
                    ' category 2 items.
                    Case 3
                        Eq3(0) = 3
                        Eq3(2) = 6
                        Eq3(3) = 3
                        Eq3(4) = 6
                        Eq3(5) = 3
                        Eq3(6) = 3
                        Eq3(7) = 3
                        Eq3(8) = 3
                        Eq3(9) = 3
                        Eq3(12) = 6
                        Eq3(13) = 2
                        Anima(1) = 1
                    ' Index 4 raises flag 3, giving NoAnima(2) = 4 when neither flag 4 nor flag 5
                    ' is already set. Entry 3 is again half of entry 2, 4 against 8.
                    Case 4
                        Eq3(0) = 3
                        Eq3(2) = 8
                        Eq3(3) = 4
                        Eq3(4) = 8
                        Eq3(5) = 4
                        Eq3(6) = 4
                        Eq3(7) = 4
                        Eq3(8) = 4
                        Eq3(9) = 4
                        Eq3(12) = 8
                        Eq3(13) = 1
                        Anima(3) = 1
                    ' Index 5 writes neither entry 0 nor entry 13 and raises no flag. Entries 5 to
                    ' 9 get 11, one below the 12 of entries 2, 3, 4 and 12.
                    Case 5
                        Eq3(2) = 12
                        Eq3(3) = 12
                        Eq3(4) = 12
                        Eq3(5) = 11
                        Eq3(6) = 11
                        Eq3(7) = 11
                        Eq3(8) = 11
                        Eq3(9) = 11
                        Eq3(12) = 12
                    Case 6
                        ' Category 4 indexes 6 and 7 pair negative entries 0 and 1 with Eq3(10) =
                        ' 5 and leave entry 13 at 0.
                        Eq3(0) = -10
                        Eq3(1) = -2
                        Eq3(2) = 6
                        Eq3(3) = 6
                        Eq3(4) = 6
                        Eq3(5) = 5
                        Eq3(6) = 5
                        Eq3(7) = 5
                        Eq3(8) = 5
                        Eq3(9) = 5
                        Eq3(10) = 5
                        Eq3(12) = 6
                    ' Index 7 adds entry 14 = 1 to index 6's pattern, raises entries 2, 3, 4 and
                    ' 12 from 6 to 9, and raises entries 5 to 9 from 5 to 7.
                    Case 7
                        Eq3(0) = -10
                        Eq3(1) = -2
                        Eq3(2) = 9
                        Eq3(3) = 9
                        Eq3(4) = 9
                        Eq3(5) = 7
                        Eq3(6) = 7
                        Eq3(7) = 7
                        Eq3(8) = 7
                        Eq3(9) = 7
                        Eq3(10) = 5
                        Eq3(12) = 9
                        Eq3(14) = 1
                End Select

            Case 5
                ' Category 5 handles indexes 0 to 7. Only index 6 raises an Anima flag.
                Select Case ComboBox10.SelectedIndex
                    ' Index 0 has the smallest values of this category, 2 in entries 2, 3, 4 and
                    ' 12 and 1 in entries 5 to 9.
                    Case 0
                        Eq3(0) = 3
                        Eq3(2) = 2
                        Eq3(3) = 2
                        Eq3(4) = 2
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 2
                        Eq3(13) = 2
                    ' Index 1 lifts entry 6 to 10 while entries 5, 7, 8 and 9 stay at 4.
                    Case 1
                        Eq3(0) = 3
                        Eq3(2) = 5
                        Eq3(3) = 5
                        Eq3(4) = 5
                        Eq3(5) = 4
                        Eq3(6) = 10
                        Eq3(7) = 4
                        Eq3(8) = 4
                        Eq3(9) = 4
                        Eq3(12) = 5
                        Eq3(13) = 1
                    ' Index 2 lifts entry 7 to 37 against 5 for entries 5, 6, 8 and 9.
                    Case 2
                        Eq3(0) = 3
                        Eq3(2) = 6
                        Eq3(3) = 6
                        Eq3(4) = 6
                        Eq3(5) = 5
                        Eq3(6) = 5
                        Eq3(7) = 37
                        Eq3(8) = 5
                        Eq3(9) = 5
                        Eq3(12) = 6
                        Eq3(13) = 2
                    Case 3
                        Eq3(0) = 3
                        Eq3(2) = 7
                        Eq3(3) = 7
                        Eq3(4) = 7
                        Eq3(5) = 6
                        Eq3(6) = 6
                        Eq3(7) = 6
                        Eq3(8) = 6
                        Eq3(9) = 6
                        Eq3(12) = 7
                        Eq3(13) = 1
                    ' Index 4 is the only category 5 item that does not write entry 0, so its
                    ' entry 0 stays at 0.
                    Case 4
                        Eq3(2) = 8
                        Eq3(3) = 8
                        Eq3(4) = 8
                        Eq3(5) = 7
                        Eq3(6) = 7
                        Eq3(7) = 7
                        Eq3(8) = 7
                        Eq3(9) = 7
                        Eq3(12) = 8
                        Eq3(13) = 1
                    ' Index 5 writes entry 13 = 4, the highest value of that entry in this
                    ' category, and pairs it with entry 0 = 10 and entry 14 = 1.
                    Case 5
                        Eq3(0) = 10
                        Eq3(2) = 8
                        Eq3(3) = 8
                        Eq3(4) = 8
                        Eq3(5) = 5
                        Eq3(6) = 5
                        Eq3(7) = 5
                        Eq3(8) = 5
                        Eq3(9) = 5
                        Eq3(12) = 8
                        Eq3(13) = 4
                        Eq3(14) = 1
                    Case 6
                        ' Index 6 is the only category 5 item that writes a positive entry 0
                        ' together with entry 10, 3 and 5. Entry 7 reaches 18 while entries 5, 6,
                        ' 8 and 9 get 6, and entry 3 is half of entry 2.
                        Eq3(0) = 3
                        Eq3(2) = 12
                        Eq3(3) = 6
                        Eq3(4) = 12
                        Eq3(5) = 6
                        Eq3(6) = 6
                        Eq3(7) = 18
                        Eq3(8) = 6
                        Eq3(9) = 6
                        Eq3(10) = 5
                        Eq3(12) = 12
                        Eq3(13) = 2
                        Eq3(14) = 1
                        ' This is the only category 5 entry with an Anima flag. Flag 3 alone
                        ' yields NoAnima(2) = 4.
                        Anima(3) = 1
                    Case 7
                        ' This has the same shape as category 4 indexes 6 and 7: negative entries
                        ' 0 and 1, Eq3(10) = 5, and no entry 13.
                        Eq3(0) = -10
                        Eq3(1) = -2
                        Eq3(2) = 8
                        Eq3(3) = 8
                        Eq3(4) = 8
                        Eq3(5) = 7
                        Eq3(6) = 7
                        Eq3(7) = 7
                        Eq3(8) = 7
                        Eq3(9) = 7
                        Eq3(10) = 5
                        Eq3(12) = 8
                End Select

            Case 6
                ' Category 6 handles indexes 0 to 23. Most entries raise one or two Anima flags,
                ' and only the higher flag index decides NoAnima(2).
                Select Case ComboBox10.SelectedIndex
                    ' Indexes 0 to 8 each raise exactly one flag and lift one or two entries above
                    ' the rest. Index 0 lifts entry 9 to 8, leaves entries 5 to 8 at 0, and raises
                    ' flag 4, so NoAnima(2) becomes 5 unless flag 5 is already set.
                    Case 0
                        Eq3(0) = 3
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(9) = 8
                        Eq3(12) = 1
                        Eq3(13) = 1
                        Anima(4) = 1
                    ' Index 1 lifts entries 2 and 3 to 5 and entry 7 to 4 while entry 12 stays at
                    ' 1. It raises flag 3, for NoAnima(2) = 4 when no higher flag is set.
                    Case 1
                        Eq3(0) = 3
                        Eq3(2) = 5
                        Eq3(3) = 5
                        Eq3(4) = 1
                        Eq3(7) = 4
                        Eq3(12) = 1
                        Eq3(13) = 1
                        Anima(3) = 1
                    ' Index 2 lifts entry 6 to 8 and raises flag 5. That is the top flag, so
                    ' NoAnima(2) becomes 6 whatever other flags are set.
                    Case 2
                        Eq3(0) = 3
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(6) = 8
                        Eq3(12) = 1
                        Eq3(13) = 1
                        Anima(5) = 1
                    ' Index 3 lifts entry 5 to 8 and raises flag 0. Flag 0 is the lowest, so it
                    ' decides NoAnima(2), as 1, only when no other flag is at 1.
                    Case 3
                        Eq3(0) = 3
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 8
                        Eq3(12) = 1
                        Eq3(13) = 1
                        Anima(0) = 1
                    ' Index 4 lifts entry 4 to 9 and raises flag 2, giving NoAnima(2) = 3 when
                    ' flags 3 to 5 are all clear.
                    Case 4
                        Eq3(0) = 3
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 9
                        Eq3(12) = 1
                        Eq3(13) = 1
                        Anima(2) = 1
                    ' Index 5 lifts entries 2 and 3 to 7 while entries 4 and 12 stay at 1. It
                    ' raises flag 1, for NoAnima(2) = 2 when flags 2 to 5 are clear.
                    Case 5
                        Eq3(0) = 3
                        Eq3(2) = 7
                        Eq3(3) = 7
                        Eq3(4) = 1
                        Eq3(12) = 1
                        Eq3(13) = 1
                        Anima(1) = 1
                    ' Indexes 6, 7 and 8 repeat indexes 0, 2 and 3 at a smaller size. Entry 9,
                    ' entry 6 or entry 5 is lifted to 2 or 3 instead of 8, with the same flags 4,
                    ' 5 and 0, and entry 0 drops to 2 while entry 13 rises to 2.
                    Case 6
                        Eq3(0) = 2
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(9) = 2
                        Eq3(12) = 1
                        Eq3(13) = 2
                        Anima(4) = 1
                    Case 7
                        Eq3(0) = 2
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(6) = 3
                        Eq3(12) = 1
                        Eq3(13) = 2
                        Anima(5) = 1
                    Case 8
                        Eq3(0) = 2
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 3
                        Eq3(12) = 1
                        Eq3(13) = 2
                        Anima(0) = 1
                    Case 9
                        Eq3(0) = 10
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        ' Negative values can also appear in entries 5 to 9. Here entry 7 becomes
                        ' -9 while its neighbours are 1.
                        Eq3(7) = -9
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 1
                        Anima(0) = 1
                    ' Index 10 writes 1 to every entry from 2 to 9 and to entry 12. That matches
                    ' index 9 except for entry 7, and the two items also differ in entry 0 (3
                    ' against 10) and entry 13 (2 against 1).
                    Case 10
                        Eq3(0) = 3
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 2
                        Anima(0) = 1
                    ' Index 11 lifts entry 5 to 11 and raises flag 0, the same pairing of a lifted
                    ' entry 5 with flag 0 as at indexes 3 and 8. It also writes entries 1 and 14.
                    Case 11
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 11
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 3
                        Eq3(14) = 1
                        Anima(0) = 1
                    ' Index 12 raises flag 2, for NoAnima(2) = 3 when no higher flag is set. It
                    ' sets entries 5 to 9 to 5 while entries 2, 3, 4 and 12 stay at 1.
                    Case 12
                        Eq3(0) = 5
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 5
                        Eq3(6) = 5
                        Eq3(7) = 5
                        Eq3(8) = 5
                        Eq3(9) = 5
                        Eq3(12) = 1
                        Eq3(13) = 2
                        Eq3(14) = 1
                        Anima(2) = 1
                    ' Indexes 13 to 16 all raise flag 1, so each gives NoAnima(2) = 2 unless a
                    ' higher flag is set. They store 1 in entries 2 to 9 and 12 and differ only in
                    ' entries 0, 1, 13 and 14. Index 13 writes 1 to every entry it touches.
                    Case 13
                        Eq3(0) = 1
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 1
                        Anima(1) = 1
                    Case 14
                        Eq3(0) = 3
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 1
                        Anima(1) = 1
                    Case 15
                        Eq3(0) = 10
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 2
                        Eq3(14) = 1
                        Anima(1) = 1
                    Case 16
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 2
                        Eq3(14) = 1
                        Anima(1) = 1
                    ' Index 17 leaves entries 5 to 9 unwritten, so they stay at 0 from the reset.
                    Case 17
                        Eq3(0) = 3
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(12) = 1
                        Eq3(13) = 2
                        ' Both flags stay at 1, but only index 4 matters to the scan. If no higher
                        ' flag is already set, NoAnima(2) becomes 5.
                        Anima(4) = 1
                        Anima(3) = 1
                    ' Index 18 lifts entry 6 to 11, and index 19 lifts entry 9 to 11 instead.
                    ' Apart from that, the two items write the same Eq3 values.
                    Case 18
                        Eq3(0) = 10
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 11
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 2
                        ' Flags 4 and 5 give NoAnima(2) = 6, which is the largest value the scan
                        ' can produce.
                        Anima(4) = 1
                        Anima(5) = 1
                    Case 19
                        Eq3(0) = 10
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 11
                        Eq3(12) = 1
                        Eq3(13) = 2
                        ' This repeats index 18's flag pair, so NoAnima(2) again comes out as 6.
                        Anima(4) = 1
                        Anima(5) = 1
                    ' Index 20 writes 10 to entry 0, 1 to entries 1 to 9 and 12, and 2 to entry
                    ' 13, so no single entry stands above the others.
                    Case 20
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 2
                        ' Index 4 outranks index 2 in the scan, so NoAnima(2) becomes 5 whichever
                        ' of the two lines comes first.
                        Anima(4) = 1
                        Anima(2) = 1
                    ' Index 21 writes entry 13 = 5, the highest value of that entry in this
                    ' category, and lifts entry 9 to 11.
                    Case 21
                        Eq3(0) = 5
                        Eq3(1) = 1
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 11
                        Eq3(12) = 1
                        Eq3(13) = 5
                        ' Index 4 outranks index 3, so NoAnima(2) becomes 5.
                        Anima(4) = 1
                        Anima(3) = 1
                    ' Index 22 stores 3 in entry 0, in each entry from 2 to 9 and in entry 12, and
                    ' it leaves entry 1 at 0.
                    Case 22
                        Eq3(0) = 3
                        Eq3(2) = 3
                        Eq3(3) = 3
                        Eq3(4) = 3
                        Eq3(5) = 3
                        Eq3(6) = 3
                        Eq3(7) = 3
                        Eq3(8) = 3
                        Eq3(9) = 3
                        Eq3(12) = 3
                        Eq3(13) = 2
                        ' Index 3 outranks index 1, so NoAnima(2) becomes 4 unless a higher flag
                        ' is already set.
                        Anima(3) = 1
                        Anima(1) = 1
                    Case 23
                        ' This category 6 entry raises no Anima flag, so NoAnima(2) depends only
                        ' on flags already at 1. With none set, it stays 0.
                        Eq3(0) = 3
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 11
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 1
                End Select

            Case 7
                ' Category 7 handles indexes 0 to 13. Every entry raises at least one Anima flag.
                Select Case ComboBox10.SelectedIndex
                    ' Every category 7 item writes entries 0, 1, 12 and 13, with entry 0 at 10 or
                    ' 20 and entry 13 from 3 to 5. Index 0 lifts entry 9 to 17 and raises flag 4.
                    Case 0
                        Eq3(0) = 10
                        Eq3(1) = 2
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 17
                        Eq3(12) = 1
                        Eq3(13) = 4
                        Eq3(14) = 1
                        Anima(4) = 1
                    ' Index 1 writes 1 to entries 2 to 9 and 12 and raises flag 3, for NoAnima(2)
                    ' = 4 when flags 4 and 5 are clear.
                    Case 1
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 3
                        Anima(3) = 1
                    ' Indexes 2 and 3 both lift entry 6 and raise flag 5, so each always gives
                    ' NoAnima(2) = 6. Index 2 uses 33 with entry 13 = 3, and index 3 uses 17 with
                    ' entry 13 = 4.
                    Case 2
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 33
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 3
                        Anima(5) = 1
                    Case 3
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 17
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 4
                        Anima(5) = 1
                    ' Index 4 lifts entry 5 to 11 and raises flag 0, the same pairing of entry 5
                    ' with flag 0 found in category 6.
                    Case 4
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 11
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 4
                        Eq3(14) = 1
                        Anima(0) = 1
                    ' Index 5 keeps entries 2 to 9 and 12 at 1 and raises flag 1, so it gives
                    ' NoAnima(2) = 2 only when flags 2 to 5 are clear.
                    Case 5
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 4
                        Eq3(14) = 1
                        Anima(1) = 1
                    ' Indexes 6, 7, 9, 10 and 11 store the same Eq3 values: 20 in entry 0, 2 in
                    ' entry 1, 9 in entries 5 to 9, 5 in entry 13 and 1 elsewhere. They differ
                    ' only in the flag (4, 3, 0, 2 and 1), so with no other flag set NoAnima(2)
                    ' comes out as 5, 4, 1, 3 and 2.
                    Case 6
                        Eq3(0) = 20
                        Eq3(1) = 2
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 9
                        Eq3(6) = 9
                        Eq3(7) = 9
                        Eq3(8) = 9
                        Eq3(9) = 9
                        Eq3(12) = 1
                        Eq3(13) = 5
                        Eq3(14) = 1
                        Anima(4) = 1
                    Case 7
                        Eq3(0) = 20
                        Eq3(1) = 2
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 9
                        Eq3(6) = 9
                        Eq3(7) = 9
                        Eq3(8) = 9
                        Eq3(9) = 9
                        Eq3(12) = 1
                        Eq3(13) = 5
                        Eq3(14) = 1
                        Anima(3) = 1
                    ' Index 8 keeps the entry 0, 1, 13 and 14 values of indexes 6 to 11, but puts
                    ' 128 in entry 5 and 1 in entries 6 to 9. It raises flag 5, so NoAnima(2)
                    ' becomes 6.
                    Case 8
                        Eq3(0) = 20
                        Eq3(1) = 2
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        ' The value is stored as written. No scaling or limit is applied before
                        ' Keisan runs.
                        Eq3(5) = 128
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 5
                        Eq3(14) = 1
                        Anima(5) = 1
                    Case 9
                        Eq3(0) = 20
                        Eq3(1) = 2
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 9
                        Eq3(6) = 9
                        Eq3(7) = 9
                        Eq3(8) = 9
                        Eq3(9) = 9
                        Eq3(12) = 1
                        Eq3(13) = 5
                        Eq3(14) = 1
                        Anima(0) = 1
                    Case 10
                        Eq3(0) = 20
                        Eq3(1) = 2
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 9
                        Eq3(6) = 9
                        Eq3(7) = 9
                        Eq3(8) = 9
                        Eq3(9) = 9
                        Eq3(12) = 1
                        Eq3(13) = 5
                        Eq3(14) = 1
                        Anima(2) = 1
                    Case 11
                        Eq3(0) = 20
                        Eq3(1) = 2
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 9
                        Eq3(6) = 9
                        Eq3(7) = 9
                        Eq3(8) = 9
                        Eq3(9) = 9
                        Eq3(12) = 1
                        Eq3(13) = 5
                        Eq3(14) = 1
                        Anima(1) = 1
                    ' Index 12 writes 1 to entries 2 to 9 and 12 and leaves entry 14 at 0, unlike
                    ' index 13 after it.
                    Case 12
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 4
                        ' Index 4 outranks index 1, so NoAnima(2) becomes 5.
                        Anima(4) = 1
                        Anima(1) = 1
                    ' Index 13 lifts entry 5 to 17 and sets flag 0, but flag 2 is also set and
                    ' decides the scan.
                    Case 13
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 17
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 4
                        Eq3(14) = 1
                        ' Index 2 outranks index 0, so NoAnima(2) becomes 3. This matches the
                        ' worked case at the scan below.
                        Anima(0) = 1
                        Anima(2) = 1
                End Select

            Case 8
                ' Category 8 handles indexes 0 to 11. Only index 8 raises an Anima flag.
                Select Case ComboBox10.SelectedIndex
                    ' This entry writes only entries 0, 1 and 10. The rest stay 0 from the reset
                    ' at the top.
                    Case 0
                        Eq3(0) = -30
                        Eq3(1) = -1
                        Eq3(10) = 15
                    ' Entry 13 is not written here, so it remains 0 for this item.
                    Case 1
                        Eq3(0) = -20
                        Eq3(1) = -1
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(10) = 10
                        Eq3(12) = 1
                    ' Index 2 writes 4 to entries 5 to 9 against 1 for entries 2, 3, 4 and 12,
                    ' with entry 0 = 3.
                    Case 2
                        Eq3(0) = 3
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 4
                        Eq3(6) = 4
                        Eq3(7) = 4
                        Eq3(8) = 4
                        Eq3(9) = 4
                        Eq3(12) = 1
                        Eq3(13) = 1
                    ' Index 3 lifts entry 6 to 16. It does not write entries 5, 7, 8 or 9, so they
                    ' stay at 0.
                    Case 3
                        Eq3(0) = 10
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(6) = 16
                        Eq3(12) = 1
                        Eq3(13) = 3
                    ' Index 4 writes 6 to entries 5 to 9, 2 to entries 2, 3, 4 and 12, and sets
                    ' both entry 13 and entry 14.
                    Case 4
                        Eq3(0) = 5
                        Eq3(2) = 2
                        Eq3(3) = 2
                        Eq3(4) = 2
                        Eq3(5) = 6
                        Eq3(6) = 6
                        Eq3(7) = 6
                        Eq3(8) = 6
                        Eq3(9) = 6
                        Eq3(12) = 2
                        Eq3(13) = 1
                        Eq3(14) = 1
                    ' Index 5 leaves entries 0 and 1 at 0. It still writes positive values to
                    ' entries 2, 3, 4 and 12 and to entries 13 and 14.
                    Case 5
                        Eq3(2) = 2
                        Eq3(3) = 2
                        Eq3(4) = 2
                        ' All five of entries 5 to 9 are negative for this item. Any consumer
                        ' summing slots must accept negative contributions.
                        Eq3(5) = -18
                        Eq3(6) = -18
                        Eq3(7) = -18
                        Eq3(8) = -18
                        Eq3(9) = -18
                        Eq3(12) = 2
                        Eq3(13) = 2
                        Eq3(14) = 1
                    ' Index 6 writes 1 to entries 5 to 9 and 2 to entries 2, 3, 4, 12 and 13, with
                    ' entry 0 = 5.
                    Case 6
                        Eq3(0) = 5
                        Eq3(2) = 2
                        Eq3(3) = 2
                        Eq3(4) = 2
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 2
                        Eq3(13) = 2
                    ' Index 7 lifts entry 5 to 23 against 3 for entries 6 to 9, and sets entry 14
                    ' = 1.
                    Case 7
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 4
                        Eq3(3) = 4
                        Eq3(4) = 4
                        Eq3(5) = 23
                        Eq3(6) = 3
                        Eq3(7) = 3
                        Eq3(8) = 3
                        Eq3(9) = 3
                        Eq3(12) = 4
                        Eq3(13) = 2
                        Eq3(14) = 1
                    ' Only three stat entries plus one Anima flag are written here. Every other
                    ' Eq3 entry keeps its reset value of 0.
                    Case 8
                        ' The flag 3 set below yields NoAnima(2) = 4 unless flag 4 or flag 5 is
                        ' already at 1.
                        Eq3(0) = 1
                        Eq3(1) = 1
                        Eq3(13) = 3
                        Anima(3) = 1
                    ' Indexes 9 and 10 write identical values except for entry 0, 1 against 10.
                    ' Both set entries 1 to 9, 12 and 13 to 1 and raise no flag.
                    Case 9
                        Eq3(0) = 1
                        Eq3(1) = 1
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 1
                    Case 10
                        Eq3(0) = 10
                        Eq3(1) = 1
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 1
                    ' Index 11 stores 30 in entry 0, the largest value that entry receives
                    ' anywhere in this handler. It also sets entry 13 = 5 and leaves entry 1
                    ' unwritten.
                    Case 11
                        Eq3(0) = 30
                        Eq3(2) = 1
                        Eq3(3) = 1
                        Eq3(4) = 1
                        Eq3(5) = 1
                        Eq3(6) = 1
                        Eq3(7) = 1
                        Eq3(8) = 1
                        Eq3(9) = 1
                        Eq3(12) = 1
                        Eq3(13) = 5
                End Select
        End Select


        ' Only the highest flagged Anima index survives this scan. The value is stored one-based
        ' so that 0 can mean no affinity. For example, with Anima(0) and Anima(2) both at 1, i=0
        ' writes 1 and i=2 then overwrites it with 3, so NoAnima(2) ends as 3.
        For i = 0 To 5
            ' The scan reads all six Anima entries, not only those written in this call. It looks
            ' at every flag currently at 1 and does not check where the flag was set.
            If Anima(i) = 1 Then
                ' This assignment overwrites rather than adds, so flag order in Anima matters and
                ' assignment order in the cases above does not. NoAnima(2) always ends between 0
                ' and 6, since i runs from 0 to 5.
                NoAnima(2) = i + 1
            End If
        Next

        ' Keisan runs last, after Eq3 and NoAnima(2) are both final for this selection. Moving the
        ' call above the Anima scan would let it see 0 or an older affinity value.
        Keisan()

    End Sub

End Class
