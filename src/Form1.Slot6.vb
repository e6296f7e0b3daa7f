Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'マテリア特殊装備設定(ロブ)
    Private Sub ComboBox13_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox13.SelectedIndexChanged
        ' Rebuilds this slot from scratch on every selection. It clears the slot, fills it from
        ' the table for the category in ComboBox7 and the item in ComboBox13, works out the
        ' element in NoAnima(5), and then calls Keisan. Eq6 needs indices 0 to 14 and Anima needs
        ' indices 0 to 5, or the loops below throw IndexOutOfRangeException.
        Dim i As Integer

        ' Each item below assigns only the indices it uses, so every other index relies on this
        ' reset. For example, going from 攻撃魔法 item 3 (Eq6(10) = 20) to item 0, which never touches
        ' index 10, leaves Eq6(10) at 0 only because of this loop.
        For i = 0 To 14
            ' The upper bound 14 matches the highest index any Case below writes, Eq6(14). An item
            ' that wrote index 15 or above would need this bound raised, or that index would keep
            ' whatever value it last held.
            Eq6(i) = 0
        Next

        ' Cleared so that NoAnima(5) reads 0, not the previous item's element, when the loop at
        ' the end finds no Anima entry equal to 1.
        NoAnima(5) = 0

        ' The same ComboBox13 index means a different item in each category. A ComboBox7 index of
        ' 0, -1 or anything above 8 matches no Case, so the slot stays all zeros and Keisan still
        ' runs with those zeros.
        Select Case ComboBox7.SelectedIndex

            ' Items 3 to 6 of 攻撃魔法 keep Eq6(0), Eq6(1) and Eq6(10) fixed and differ only in size
            ' at indices 2 to 9 and 12. Index 2 runs 21, 26, 34, 40 across them, and index 12
            ' copies it each time.
            Case 1 '攻撃魔法,にスイッチ

                ' Each category accepts its own range of item indices: 0 to 6 here, 0 to 27 for
                ' 補助魔法, 0 to 7 for 防御, 特殊魔法 and 属性耐性, 0 to 23 for 状態回復, 0 to 13 for 逃げる and 0 to
                ' 11 for 初期化. An index outside that range matches no Case and leaves the cleared
                ' zeros. That includes -1, when ComboBox13 has no selection.
                Select Case ComboBox13.SelectedIndex

                    ' Eq6(0) is not written here or in item 1, so both leave it at 0. Item 2 is
                    ' the only 攻撃魔法 item with a positive Eq6(0), which is 5.
                    Case 0
                        ' In most entries index 12 repeats index 2, but not in all of them. 補助魔法
                        ' item 10 has 18 at index 2 and 12 at index 12, and 状態回復 item 1 has 5 and
                        ' 1. Set both explicitly when adding an item.
                        Eq6(2) = 18
                        Eq6(3) = 18
                        Eq6(4) = 18
                        ' Indices 5 to 9 form a flat block of 10 under the 18 at indices 2 to 4.
                        ' Item 1 breaks that flatness by lifting indices 5 and 6, while item 2
                        ' keeps the block level at 20.
                        Eq6(5) = 10
                        Eq6(6) = 10
                        Eq6(7) = 10
                        Eq6(8) = 10
                        Eq6(9) = 10
                        Eq6(12) = 18
                        Eq6(13) = 2

                    Case 1
                        Eq6(2) = 24
                        Eq6(3) = 24
                        Eq6(4) = 24
                        ' Indices 5 and 6 (34) exceed indices 2 to 4 (24) here. In every other
                        ' 攻撃魔法 item, indices 5 to 9 sit at or below index 2, for example 10
                        ' against 18 in item 0.
                        Eq6(5) = 34
                        Eq6(6) = 34
                        Eq6(7) = 14
                        Eq6(8) = 14
                        Eq6(9) = 14
                        Eq6(12) = 24
                        Eq6(13) = 2
                        ' This handler only ever assigns 1 to Eq6(14), so after it runs that value
                        ' is 0 or 1. Eq6(13), when set, ranges from 1 to 5.
                        Eq6(14) = 1

                    Case 2
                        Eq6(0) = 5
                        Eq6(2) = 30
                        ' Index 3 drops to 20 while indices 2 and 4 are 30. Index 12 follows index
                        ' 2 (30), not index 3, so copying index 3 into index 12 would change this
                        ' item.
                        Eq6(3) = 20
                        Eq6(4) = 30
                        Eq6(5) = 20
                        Eq6(6) = 20
                        Eq6(7) = 20
                        Eq6(8) = 20
                        Eq6(9) = 20
                        Eq6(12) = 30
                        Eq6(13) = 2

                    Case 3
                        ' Every entry that makes Eq6(1) negative also sets Eq6(10) above zero;
                        ' here it is -5 with 20. The reverse does not hold: 補助魔法 items 17 and 21
                        ' and 属性耐性 item 6 set index 10 without touching index 1. Items 3 to 6 of
                        ' this category leave Eq6(13) at 0, unlike items 0 to 2.
                        Eq6(0) = -40
                        Eq6(1) = -5
                        Eq6(2) = 21
                        Eq6(3) = 21
                        Eq6(4) = 21
                        Eq6(5) = 14
                        Eq6(6) = 14
                        ' Across items 3 to 6, index 7 is always the smallest of indices 5 to 9.
                        ' It is 7 against 14 here, then 6 against 16, 10 against 22 and 10 against
                        ' 25.
                        Eq6(7) = 7
                        Eq6(8) = 14
                        Eq6(9) = 14
                        ' 20 is the largest Eq6(10) written anywhere in this handler, and items 3
                        ' to 6 of this category all share it. Other categories write 15, 10, 5 or
                        ' 2.5 at this index.
                        Eq6(10) = 20
                        Eq6(12) = 21

                    Case 4
                        Eq6(0) = -40
                        Eq6(1) = -5
                        Eq6(2) = 26
                        Eq6(3) = 26
                        Eq6(4) = 26
                        Eq6(5) = 16
                        Eq6(6) = 16
                        ' Index 7 falls from 7 in item 3 to 6 here, although every other index
                        ' this item writes grows over item 3. For example, index 2 goes from 21 to
                        ' 26.
                        Eq6(7) = 6
                        Eq6(8) = 16
                        Eq6(9) = 16
                        Eq6(10) = 20
                        Eq6(12) = 26

                    Case 5
                        Eq6(0) = -40
                        Eq6(1) = -5
                        Eq6(2) = 34
                        Eq6(3) = 34
                        Eq6(4) = 34
                        Eq6(5) = 22
                        Eq6(6) = 22
                        Eq6(7) = 10
                        Eq6(8) = 22
                        Eq6(9) = 22
                        Eq6(10) = 20
                        Eq6(12) = 34

                    Case 6
                        Eq6(0) = -40
                        Eq6(1) = -5
                        Eq6(2) = 40
                        Eq6(3) = 40
                        Eq6(4) = 40
                        Eq6(5) = 25
                        Eq6(6) = 25
                        Eq6(7) = 10
                        Eq6(8) = 25
                        Eq6(9) = 25
                        Eq6(10) = 20
                        ' 40 is the largest value this handler writes to any of indices 2, 3, 4 or
                        ' 12. Only indices 5 to 9 receive larger numbers elsewhere.
                        Eq6(12) = 40

                End Select

            ' In 補助魔法, items 0 to 21 leave Eq6(0) at zero or above (0, 5, 10 or 20). Items 22 to
            ' 27 switch to negative values: -30 or -20 at Eq6(0), with -5 or -2 at Eq6(1).
            Case 2 '補助魔法,にスイッチ

                ' Every item from 0 to 21 writes Eq6(13), with values from 1 to 5. None of items
                ' 22 to 27 writes it, so after any of those six, Eq6(13) stays at its reset 0.
                Select Case ComboBox13.SelectedIndex

                    ' Item 0 has the lowest index 2 in this category (4), with indices 5 to 9 at
                    ' 2. Eq6(0) of 10 is the largest value this item writes.
                    Case 0
                        Eq6(0) = 10
                        Eq6(2) = 4
                        Eq6(3) = 4
                        Eq6(4) = 4
                        Eq6(5) = 2
                        Eq6(6) = 2
                        Eq6(7) = 2
                        Eq6(8) = 2
                        Eq6(9) = 2
                        Eq6(12) = 4
                        Eq6(13) = 2

                    Case 1
                        Eq6(0) = 5
                        Eq6(2) = 6
                        ' Index 3 rises above indices 2 and 4 here (9 against 6), as it does in
                        ' item 6 (15 against 10). In items 10, 16 to 18, 20 and 21 it goes the
                        ' other way and sits below them.
                        Eq6(3) = 9
                        Eq6(4) = 6
                        Eq6(5) = 5
                        Eq6(6) = 5
                        Eq6(7) = 5
                        Eq6(8) = 5
                        Eq6(9) = 5
                        Eq6(12) = 6
                        Eq6(13) = 1

                    Case 2
                        Eq6(2) = 6
                        Eq6(3) = 6
                        Eq6(4) = 6
                        Eq6(5) = 3
                        ' Only index 6 is raised to 9 while indices 5, 7, 8 and 9 stay at 3. No
                        ' Eq6(0) is written, so it remains 0 for this item.
                        Eq6(6) = 9
                        Eq6(7) = 3
                        Eq6(8) = 3
                        Eq6(9) = 3
                        Eq6(12) = 6
                        Eq6(13) = 3

                    Case 3
                        Eq6(0) = 5
                        Eq6(2) = 8
                        Eq6(3) = 8
                        Eq6(4) = 8
                        ' Writing 0 leaves index 5 at the reset value. That makes this the one
                        ' 補助魔法 item whose index 5 ends below indices 6 to 9 (0 against 5).
                        Eq6(5) = 0
                        Eq6(6) = 5
                        Eq6(7) = 5
                        Eq6(8) = 5
                        Eq6(9) = 5
                        Eq6(12) = 8
                        Eq6(13) = 2

                    Case 4
                        Eq6(2) = 8
                        Eq6(3) = 8
                        Eq6(4) = 8
                        Eq6(5) = 4
                        Eq6(6) = 4
                        Eq6(7) = 4
                        Eq6(8) = 4
                        Eq6(9) = 4
                        Eq6(12) = 8
                        Eq6(13) = 3

                    Case 5
                        ' Apart from Eq6(0) = 10 and Eq6(1) = 1, this item writes the same values
                        ' as item 4 above. Changing one of the shared values in only one of them
                        ' splits the pair.
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 8
                        Eq6(3) = 8
                        Eq6(4) = 8
                        Eq6(5) = 4
                        Eq6(6) = 4
                        Eq6(7) = 4
                        Eq6(8) = 4
                        Eq6(9) = 4
                        Eq6(12) = 8
                        Eq6(13) = 3

                    Case 6
                        Eq6(0) = 5
                        Eq6(2) = 10
                        Eq6(3) = 15
                        Eq6(4) = 10
                        Eq6(5) = 5
                        Eq6(6) = 5
                        Eq6(7) = 5
                        Eq6(8) = 5
                        Eq6(9) = 5
                        Eq6(12) = 10
                        Eq6(13) = 1

                    Case 7
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 10
                        Eq6(3) = 10
                        Eq6(4) = 10
                        Eq6(5) = 6
                        Eq6(6) = 6
                        Eq6(7) = 6
                        Eq6(8) = 6
                        Eq6(9) = 6
                        Eq6(12) = 10
                        Eq6(13) = 3

                    Case 8
                        Eq6(2) = 11
                        Eq6(3) = 11
                        Eq6(4) = 11
                        ' 43 at index 5 against 5 at indices 6 to 9 is the second-largest index 5
                        ' in this category. Only item 13 has more, with 48.
                        Eq6(5) = 43
                        Eq6(6) = 5
                        Eq6(7) = 5
                        Eq6(8) = 5
                        Eq6(9) = 5
                        Eq6(12) = 11
                        Eq6(13) = 3

                    Case 9
                        Eq6(0) = 10
                        Eq6(2) = 12
                        Eq6(3) = 12
                        Eq6(4) = 12
                        Eq6(5) = 6
                        Eq6(6) = 6
                        Eq6(7) = 6
                        Eq6(8) = 6
                        Eq6(9) = 6
                        Eq6(12) = 12
                        Eq6(13) = 2

                    Case 10
                        Eq6(2) = 18
                        Eq6(3) = 12
                        Eq6(4) = 18
                        Eq6(5) = 7
                        Eq6(6) = 7
                        Eq6(7) = 7
                        Eq6(8) = 7
                        Eq6(9) = 7
                        Eq6(12) = 12
                        Eq6(13) = 3

                    Case 11
                        Eq6(2) = 13
                        Eq6(3) = 13
                        ' Index 4 falls to 1 while every other index written here is 13. Items 14
                        ' and 24 also put index 4 below indices 2 and 3, at 9 against 17 and at 17
                        ' against 25.
                        Eq6(4) = 1
                        Eq6(5) = 13
                        Eq6(6) = 13
                        Eq6(7) = 13
                        Eq6(8) = 13
                        Eq6(9) = 13
                        Eq6(12) = 13
                        Eq6(13) = 3

                    Case 12
                        Eq6(0) = 5
                        Eq6(2) = 15
                        Eq6(3) = 15
                        Eq6(4) = 15
                        Eq6(5) = 8
                        Eq6(6) = 8
                        Eq6(7) = 8
                        Eq6(8) = 8
                        Eq6(9) = 8
                        Eq6(12) = 15
                        Eq6(13) = 1

                    Case 13
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 16
                        Eq6(3) = 16
                        Eq6(4) = 16
                        ' 48 at index 5 is twice the 24 at indices 6 to 9 and the largest index 5
                        ' in 補助魔法.
                        Eq6(5) = 48
                        Eq6(6) = 24
                        Eq6(7) = 24
                        Eq6(8) = 24
                        Eq6(9) = 24
                        Eq6(12) = 16
                        Eq6(13) = 3
                        ' Items 13, 15, 17, 19, 20 and 24 are the 補助魔法 entries that set Eq6(14).
                        ' Every other item in this category leaves it at 0.
                        Eq6(14) = 1
                        ' This is the only 補助魔法 item that sets an Anima entry. No 攻撃魔法 or 防御 item
                        ' sets one.
                        Anima(0) = 1

                    Case 14
                        Eq6(0) = 5
                        Eq6(1) = 1
                        Eq6(2) = 17
                        Eq6(3) = 17
                        Eq6(4) = 9
                        Eq6(5) = 9
                        Eq6(6) = 9
                        Eq6(7) = 9
                        Eq6(8) = 9
                        Eq6(9) = 9
                        Eq6(12) = 17
                        Eq6(13) = 1

                    Case 15
                        ' Item 15 holds several peaks for 補助魔法. It has the only Eq6(0) of 20, the
                        ' only positive Eq6(1) of 2 and the only Eq6(13) of 5 in this category.
                        Eq6(0) = 20
                        Eq6(1) = 2
                        Eq6(2) = 18
                        Eq6(3) = 18
                        Eq6(4) = 18
                        ' All of indices 5 to 9 (28) exceed indices 2 to 4 (18) here. Item 13 is
                        ' the only other 補助魔法 item where that holds, with 48 and 24 against 16.
                        Eq6(5) = 28
                        Eq6(6) = 28
                        Eq6(7) = 28
                        Eq6(8) = 28
                        Eq6(9) = 28
                        Eq6(12) = 18
                        Eq6(13) = 5
                        Eq6(14) = 1

                    Case 16
                        Eq6(0) = 5
                        Eq6(2) = 20
                        ' From this item through item 21, index 3 is half of index 2 in every item
                        ' except 19. It is 10 of 20 here, then 11 of 22, 12 of 24, 14 of 28 and 15
                        ' of 30, while item 19 has 26 at both.
                        Eq6(3) = 10
                        Eq6(4) = 20
                        Eq6(5) = 10
                        Eq6(6) = 10
                        Eq6(7) = 10
                        Eq6(8) = 10
                        Eq6(9) = 10
                        Eq6(12) = 20
                        Eq6(13) = 1

                    Case 17
                        Eq6(0) = 5
                        Eq6(2) = 22
                        Eq6(3) = 11
                        Eq6(4) = 22
                        Eq6(5) = 11
                        Eq6(6) = 11
                        Eq6(7) = 11
                        Eq6(8) = 11
                        Eq6(9) = 11
                        ' This fraction survives only if Eq6 holds a floating-point type. In an
                        ' Integer array VB would store 2, because the conversion rounds halves to
                        ' even. The same applies to item 21 below.
                        Eq6(10) = 2.5
                        Eq6(12) = 22
                        Eq6(13) = 2
                        Eq6(14) = 1

                    Case 18
                        Eq6(0) = 10
                        Eq6(2) = 24
                        Eq6(3) = 12
                        Eq6(4) = 24
                        ' Index 5 at 28 stands apart from the 12 at indices 6 to 9. Index 12 still
                        ' follows index 2 (24) rather than index 3 (12).
                        Eq6(5) = 28
                        Eq6(6) = 12
                        Eq6(7) = 12
                        Eq6(8) = 12
                        Eq6(9) = 12
                        Eq6(12) = 24
                        Eq6(13) = 2

                    Case 19
                        Eq6(0) = 10
                        Eq6(2) = 26
                        Eq6(3) = 26
                        Eq6(4) = 26
                        Eq6(5) = 13
                        Eq6(6) = 13
                        ' Index 7 drops to 3 against 13 at indices 5, 6, 8 and 9. That is the same
                        ' low-index-7 shape as 攻撃魔法 items 3 to 6.
                        Eq6(7) = 3
                        Eq6(8) = 13
                        Eq6(9) = 13
                        Eq6(12) = 26
                        Eq6(13) = 2
                        Eq6(14) = 1

                    Case 20
                        Eq6(0) = 5
                        Eq6(2) = 28
                        Eq6(3) = 14
                        Eq6(4) = 28
                        Eq6(5) = 14
                        Eq6(6) = 14
                        Eq6(7) = 14
                        Eq6(8) = 14
                        ' Index 9 matches index 2 (28) while indices 5 to 8 are 14. This item
                        ' raises index 9, not index 5 or 6.
                        Eq6(9) = 28
                        Eq6(12) = 28
                        Eq6(13) = 1
                        Eq6(14) = 1

                    ' Items 17 and 21 are the two that give Eq6(10) a fraction. This one leaves
                    ' Eq6(0) and Eq6(14) at 0 and sets Eq6(13) to 1, where item 17 writes 5, 1 and
                    ' 2.
                    Case 21
                        Eq6(2) = 30
                        Eq6(3) = 15
                        Eq6(4) = 30
                        Eq6(5) = 15
                        Eq6(6) = 15
                        Eq6(7) = 15
                        Eq6(8) = 15
                        Eq6(9) = 15
                        Eq6(10) = 2.5
                        Eq6(12) = 30
                        Eq6(13) = 1

                    Case 22
                        ' In items 22, 23, 25, 26 and 27, Eq6(0), Eq6(1) and Eq6(10) are -30, -5
                        ' and 15. Item 24 uses smaller magnitudes: -20, -2 and 10.
                        Eq6(0) = -30
                        Eq6(1) = -5
                        Eq6(2) = 18
                        Eq6(3) = 18
                        Eq6(4) = 18
                        Eq6(5) = 10
                        Eq6(6) = 10
                        ' Index 7 sits 6 below index 5 in items 22, 23, 25, 26 and 27 (4 against
                        ' 10 here). In item 24 the gap is 8 (12 against 20).
                        Eq6(7) = 4
                        Eq6(8) = 10
                        Eq6(9) = 10
                        Eq6(10) = 15
                        Eq6(12) = 18

                    Case 23
                        Eq6(0) = -30
                        Eq6(1) = -5
                        Eq6(2) = 22
                        Eq6(3) = 22
                        Eq6(4) = 22
                        Eq6(5) = 14
                        Eq6(6) = 14
                        Eq6(7) = 8
                        Eq6(8) = 14
                        Eq6(9) = 14
                        Eq6(10) = 15
                        Eq6(12) = 22

                    Case 24
                        Eq6(0) = -20
                        Eq6(1) = -2
                        Eq6(2) = 25
                        Eq6(3) = 25
                        Eq6(4) = 17
                        Eq6(5) = 20
                        Eq6(6) = 20
                        Eq6(7) = 12
                        Eq6(8) = 20
                        Eq6(9) = 20
                        Eq6(10) = 10
                        Eq6(12) = 25
                        ' Item 24 is the only one of items 22 to 27 that sets Eq6(14).
                        Eq6(14) = 1

                    Case 25
                        Eq6(0) = -30
                        Eq6(1) = -5
                        Eq6(2) = 26
                        Eq6(3) = 26
                        Eq6(4) = 26
                        Eq6(5) = 15
                        Eq6(6) = 15
                        Eq6(7) = 9
                        Eq6(8) = 15
                        Eq6(9) = 15
                        Eq6(10) = 15
                        Eq6(12) = 26

                    Case 26
                        Eq6(0) = -30
                        Eq6(1) = -5
                        Eq6(2) = 31
                        Eq6(3) = 31
                        Eq6(4) = 31
                        Eq6(5) = 16
                        Eq6(6) = 16
                        Eq6(7) = 10
                        Eq6(8) = 16
                        Eq6(9) = 16
                        Eq6(10) = 15
                        Eq6(12) = 31

                    Case 27
                        Eq6(0) = -30
                        Eq6(1) = -5
                        ' Index 2 rises 18, 22, 25, 26, 31, 37 over items 22 to 27, and index 12
                        ' copies it in each. Indices 3 and 4 match index 2 in each item except
                        ' item 24, where index 4 is 17.
                        Eq6(2) = 37
                        Eq6(3) = 37
                        Eq6(4) = 37
                        Eq6(5) = 17
                        Eq6(6) = 17
                        Eq6(7) = 11
                        Eq6(8) = 17
                        Eq6(9) = 17
                        Eq6(10) = 15
                        Eq6(12) = 37

                End Select

            ' No item in 防御 writes Eq6(1) or Eq6(10), so both remain at the reset 0 for any item
            ' chosen here.
            Case 3 '防御,にスイッチ

                ' Eq6(0) in this category is only ever 0, 2 or 5. Items 1 and 5 leave it at the
                ' reset 0.
                Select Case ComboBox13.SelectedIndex

                    Case 0
                        ' Item 0 writes nothing at indices 5 to 9, so they stay at 0 while indices
                        ' 2 to 4 and 12 are 1.
                        Eq6(0) = 5
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(12) = 1
                        Eq6(13) = 3

                    Case 1
                        Eq6(2) = 3
                        Eq6(3) = 3
                        Eq6(4) = 3
                        Eq6(5) = 2
                        Eq6(6) = 2
                        Eq6(7) = 2
                        Eq6(8) = 2
                        Eq6(9) = 2
                        Eq6(12) = 3
                        Eq6(13) = 1

                    Case 2
                        ' Item 2 matches item 1 at indices 2 to 9 and 12. It adds Eq6(0) = 5 and
                        ' Eq6(14) = 1 and raises Eq6(13) from 1 to 2.
                        Eq6(0) = 5
                        Eq6(2) = 3
                        Eq6(3) = 3
                        Eq6(4) = 3
                        Eq6(5) = 2
                        Eq6(6) = 2
                        Eq6(7) = 2
                        Eq6(8) = 2
                        Eq6(9) = 2
                        Eq6(12) = 3
                        Eq6(13) = 2
                        Eq6(14) = 1

                    Case 3
                        Eq6(0) = 2
                        Eq6(2) = 4
                        Eq6(3) = 4
                        Eq6(4) = 4
                        Eq6(5) = 3
                        ' Only index 6 is raised to 8, against 3 at indices 5, 7, 8 and 9. Eq6(0)
                        ' here is 2, the lowest nonzero Eq6(0) in 防御.
                        Eq6(6) = 8
                        Eq6(7) = 3
                        Eq6(8) = 3
                        Eq6(9) = 3
                        Eq6(12) = 4
                        Eq6(13) = 2

                    Case 4
                        ' Besides index 11, this item matches item 3 at indices 2 to 4 and 12 (all
                        ' 4). It keeps indices 5 to 9 level at 3, sets Eq6(0) to 5 instead of 2
                        ' and adds Eq6(14) = 1.
                        Eq6(0) = 5
                        Eq6(2) = 4
                        Eq6(3) = 4
                        Eq6(4) = 4
                        Eq6(5) = 3
                        Eq6(6) = 3
                        Eq6(7) = 3
                        Eq6(8) = 3
                        Eq6(9) = 3
                        ' No other entry sets Eq6(11), so for every other item it stays at the
                        ' cleared 0.
                        Eq6(11) = 20
                        Eq6(12) = 4
                        Eq6(13) = 2
                        Eq6(14) = 1

                    Case 5
                        Eq6(2) = 5
                        Eq6(3) = 5
                        Eq6(4) = 5
                        Eq6(5) = 4
                        Eq6(6) = 4
                        Eq6(7) = 4
                        Eq6(8) = 4
                        Eq6(9) = 4
                        Eq6(12) = 5
                        Eq6(13) = 1

                    Case 6
                        Eq6(0) = 5
                        Eq6(2) = 5
                        Eq6(3) = 5
                        Eq6(4) = 5
                        Eq6(5) = 12
                        Eq6(6) = 12
                        Eq6(7) = 12
                        Eq6(8) = 12
                        ' Index 9 stays at 4 while indices 5 to 8 are raised to 12. The item
                        ' writes 12 at four of the five indices and leaves index 9 low.
                        Eq6(9) = 4
                        Eq6(12) = 5
                        Eq6(13) = 3
                        Eq6(14) = 1

                    Case 7
                        Eq6(0) = 5
                        Eq6(2) = 8
                        Eq6(3) = 8
                        Eq6(4) = 8
                        Eq6(5) = 7
                        Eq6(6) = 7
                        Eq6(7) = 7
                        Eq6(8) = 7
                        Eq6(9) = 7
                        Eq6(12) = 8
                        Eq6(13) = 3

                End Select

            ' In 特殊魔法, items 0 to 5 have Eq6(0) of 0, 3 or 10 and leave Eq6(10) at 0. Items 6 and
            ' 7 use Eq6(0) = -10 and Eq6(1) = -2 with Eq6(10) = 5.
            Case 4 '特殊魔法,にスイッチ

                ' Items 1 to 4 set Anima entries, item 2 sets two of them, and items 0 and 5 to 7
                ' set none.
                Select Case ComboBox13.SelectedIndex

                    Case 0
                        Eq6(2) = 4
                        Eq6(3) = 4
                        Eq6(4) = 4
                        Eq6(5) = 3
                        Eq6(6) = 3
                        Eq6(7) = 3
                        Eq6(8) = 3
                        Eq6(9) = 3
                        Eq6(12) = 4
                        Eq6(13) = 1

                    Case 1
                        ' This item is the same as item 0 at indices 2 to 9 and 12. It adds Eq6(0)
                        ' = 3, raises Eq6(13) from 1 to 2 and sets the Anima(0) flag. On its own,
                        ' that flag gives NoAnima(5) = 1.
                        Eq6(0) = 3
                        Eq6(2) = 4
                        Eq6(3) = 4
                        Eq6(4) = 4
                        Eq6(5) = 3
                        Eq6(6) = 3
                        Eq6(7) = 3
                        Eq6(8) = 3
                        Eq6(9) = 3
                        Eq6(12) = 4
                        Eq6(13) = 2
                        Anima(0) = 1

                    Case 2
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 4
                        Eq6(3) = 4
                        Eq6(4) = 4
                        ' Index 5 is 17 against 1 at indices 6 to 9. With Anima(0) and Anima(4)
                        ' both set below, the loop at the end reaches Anima(4) after Anima(0) and
                        ' writes 5, not 1.
                        Eq6(5) = 17
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 4
                        Eq6(13) = 3
                        Eq6(14) = 1
                        Anima(0) = 1
                        Anima(4) = 1

                    Case 3
                        Eq6(0) = 3
                        Eq6(2) = 6
                        ' Index 3 is half of indices 2 and 4 here (3 of 6), as in item 4 (4 of 8).
                        ' Index 12 follows index 2 in both items.
                        Eq6(3) = 3
                        Eq6(4) = 6
                        Eq6(5) = 3
                        Eq6(6) = 3
                        Eq6(7) = 3
                        Eq6(8) = 3
                        Eq6(9) = 3
                        Eq6(12) = 6
                        Eq6(13) = 2
                        Anima(1) = 1

                    Case 4
                        Eq6(0) = 3
                        Eq6(2) = 8
                        Eq6(3) = 4
                        Eq6(4) = 8
                        Eq6(5) = 4
                        Eq6(6) = 4
                        Eq6(7) = 4
                        Eq6(8) = 4
                        Eq6(9) = 4
                        Eq6(12) = 8
                        Eq6(13) = 1
                        Anima(3) = 1

                    Case 5
                        ' This item writes no Eq6(0), Eq6(13) or Anima entry. Of the eight items
                        ' here, only items 5 to 7 leave Eq6(13) at 0.
                        Eq6(2) = 12
                        Eq6(3) = 12
                        Eq6(4) = 12
                        Eq6(5) = 11
                        Eq6(6) = 11
                        Eq6(7) = 11
                        Eq6(8) = 11
                        Eq6(9) = 11
                        Eq6(12) = 12

                    Case 6
                        ' Items 6 and 7 differ mainly in size. Indices 2 to 4 and 12 are 6 against
                        ' 9, and indices 5 to 9 are 5 against 7. Item 7 also adds Eq6(14) = 1.
                        Eq6(0) = -10
                        Eq6(1) = -2
                        Eq6(2) = 6
                        Eq6(3) = 6
                        Eq6(4) = 6
                        Eq6(5) = 5
                        Eq6(6) = 5
                        Eq6(7) = 5
                        Eq6(8) = 5
                        Eq6(9) = 5
                        Eq6(10) = 5
                        Eq6(12) = 6

                    Case 7
                        Eq6(0) = -10
                        Eq6(1) = -2
                        Eq6(2) = 9
                        Eq6(3) = 9
                        Eq6(4) = 9
                        Eq6(5) = 7
                        Eq6(6) = 7
                        Eq6(7) = 7
                        Eq6(8) = 7
                        Eq6(9) = 7
                        Eq6(10) = 5
                        Eq6(12) = 9
                        Eq6(14) = 1

                End Select

            ' In 属性耐性, only item 7 uses -10 at Eq6(0), -2 at Eq6(1) and 5 at Eq6(10). Item 6 also
            ' writes Eq6(10) = 5, but with a positive Eq6(0) of 3 and Eq6(1) left at 0.
            Case 5 '属性耐性,にスイッチ

                ' Items 1, 2 and 6 each lift one index among 5 to 9. Item 1 sets index 6 to 10,
                ' item 2 sets index 7 to 37 and item 6 sets index 7 to 18, while the other indices
                ' in that range stay level.
                Select Case ComboBox13.SelectedIndex

                    Case 0
                        Eq6(0) = 3
                        Eq6(2) = 2
                        Eq6(3) = 2
                        Eq6(4) = 2
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 2
                        Eq6(13) = 2

                    Case 1
                        Eq6(0) = 3
                        Eq6(2) = 5
                        Eq6(3) = 5
                        Eq6(4) = 5
                        Eq6(5) = 4
                        Eq6(6) = 10
                        Eq6(7) = 4
                        Eq6(8) = 4
                        Eq6(9) = 4
                        Eq6(12) = 5
                        Eq6(13) = 1

                    Case 2
                        Eq6(0) = 3
                        Eq6(2) = 6
                        Eq6(3) = 6
                        Eq6(4) = 6
                        Eq6(5) = 5
                        Eq6(6) = 5
                        Eq6(7) = 37
                        Eq6(8) = 5
                        Eq6(9) = 5
                        Eq6(12) = 6
                        Eq6(13) = 2

                    Case 3
                        Eq6(0) = 3
                        Eq6(2) = 7
                        Eq6(3) = 7
                        Eq6(4) = 7
                        Eq6(5) = 6
                        Eq6(6) = 6
                        Eq6(7) = 6
                        Eq6(8) = 6
                        Eq6(9) = 6
                        Eq6(12) = 7
                        Eq6(13) = 1

                    Case 4
                        Eq6(2) = 8
                        Eq6(3) = 8
                        Eq6(4) = 8
                        Eq6(5) = 7
                        Eq6(6) = 7
                        Eq6(7) = 7
                        Eq6(8) = 7
                        Eq6(9) = 7
                        Eq6(12) = 8
                        Eq6(13) = 1

                    Case 5
                        ' Item 5 is the only one here with Eq6(0) above 3 and the only one with
                        ' Eq6(13) = 4.
                        Eq6(0) = 10
                        Eq6(2) = 8
                        Eq6(3) = 8
                        Eq6(4) = 8
                        Eq6(5) = 5
                        Eq6(6) = 5
                        Eq6(7) = 5
                        Eq6(8) = 5
                        Eq6(9) = 5
                        Eq6(12) = 8
                        Eq6(13) = 4
                        Eq6(14) = 1

                    Case 6
                        Eq6(0) = 3
                        ' Index 3 (6) is half of indices 2 and 4 (12). If Anima(3) is the only
                        ' flag set, the loop at the end gives NoAnima(5) = 4.
                        Eq6(2) = 12
                        Eq6(3) = 6
                        Eq6(4) = 12
                        Eq6(5) = 6
                        Eq6(6) = 6
                        Eq6(7) = 18
                        Eq6(8) = 6
                        Eq6(9) = 6
                        Eq6(10) = 5
                        Eq6(12) = 12
                        Eq6(13) = 2
                        Eq6(14) = 1
                        Anima(3) = 1

                    Case 7
                        Eq6(0) = -10
                        Eq6(1) = -2
                        Eq6(2) = 8
                        Eq6(3) = 8
                        Eq6(4) = 8
                        Eq6(5) = 7
                        Eq6(6) = 7
                        Eq6(7) = 7
                        Eq6(8) = 7
                        Eq6(9) = 7
                        Eq6(10) = 5
                        Eq6(12) = 8

                End Select

            ' Every 状態回復 item writes a positive Eq6(0) between 1 and 10 and writes Eq6(13). All of
            ' them except item 22 put 1 at Eq6(12).
            Case 6 '状態回復,にスイッチ

                ' Items 0, 2 and 3 each pair one raised index with one Anima flag, and their
                ' counterparts 6, 7 and 8 do the same. Index 9 goes with Anima(4), index 6 with
                ' Anima(5) and index 5 with Anima(0).
                Select Case ComboBox13.SelectedIndex

                    Case 0
                        ' Only index 9 among indices 5 to 9 is written, so indices 5 to 8 stay at
                        ' the reset 0.
                        Eq6(0) = 3
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(9) = 8
                        Eq6(12) = 1
                        Eq6(13) = 1
                        Anima(4) = 1

                    Case 1
                        Eq6(0) = 3
                        ' Indices 2 and 3 are 5 while index 4 and index 12 are 1. Item 5 has the
                        ' same layout with 7, and in both items indices 5, 6, 8 and 9 stay at 0.
                        Eq6(2) = 5
                        Eq6(3) = 5
                        Eq6(4) = 1
                        Eq6(7) = 4
                        Eq6(12) = 1
                        Eq6(13) = 1
                        Anima(3) = 1

                    Case 2
                        Eq6(0) = 3
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(6) = 8
                        Eq6(12) = 1
                        Eq6(13) = 1
                        Anima(5) = 1

                    Case 3
                        Eq6(0) = 3
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 8
                        Eq6(12) = 1
                        Eq6(13) = 1
                        Anima(0) = 1

                    Case 4
                        Eq6(0) = 3
                        Eq6(2) = 1
                        Eq6(3) = 1
                        ' The raised value sits at index 4 here, not in indices 5 to 9. This item
                        ' writes none of those five indices.
                        Eq6(4) = 9
                        Eq6(12) = 1
                        Eq6(13) = 1
                        Anima(2) = 1

                    Case 5
                        Eq6(0) = 3
                        Eq6(2) = 7
                        Eq6(3) = 7
                        Eq6(4) = 1
                        Eq6(12) = 1
                        Eq6(13) = 1
                        Anima(1) = 1

                    Case 6
                        ' Items 6 to 8 repeat items 0, 2 and 3 with three changes. Eq6(0) drops
                        ' from 3 to 2, the raised index drops from 8 to 2 or 3, and Eq6(13) rises
                        ' from 1 to 2.
                        Eq6(0) = 2
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(9) = 2
                        Eq6(12) = 1
                        Eq6(13) = 2
                        Anima(4) = 1

                    Case 7
                        Eq6(0) = 2
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(6) = 3
                        Eq6(12) = 1
                        Eq6(13) = 2
                        Anima(5) = 1

                    Case 8
                        Eq6(0) = 2
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 3
                        Eq6(12) = 1
                        Eq6(13) = 2
                        Anima(0) = 1

                    Case 9
                        Eq6(0) = 10
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        ' This is the only negative value at indices 5 to 9 outside 初期化 item 5,
                        ' which sets -18 at each of them.
                        Eq6(7) = -9
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 1
                        Anima(0) = 1

                    Case 10
                        Eq6(0) = 3
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 2
                        Anima(0) = 1

                    Case 11
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        ' This item is identical to 逃げる item 4 except at Eq6(13), which is 3 here
                        ' and 4 there. Both raise index 5 to 11, set Eq6(14) and flag Anima(0).
                        Eq6(5) = 11
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 3
                        Eq6(14) = 1
                        Anima(0) = 1

                    ' Indices 5 to 9 are 5 while indices 2 to 4 and 12 stay at 1. On its own,
                    ' Anima(2) would give NoAnima(5) = 3.
                    Case 12
                        Eq6(0) = 5
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 5
                        Eq6(6) = 5
                        Eq6(7) = 5
                        Eq6(8) = 5
                        Eq6(9) = 5
                        Eq6(12) = 1
                        Eq6(13) = 2
                        Eq6(14) = 1
                        Anima(2) = 1

                    Case 13
                        Eq6(0) = 1
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 1
                        Anima(1) = 1

                    ' This item is identical to item 13 except for Eq6(0), which is 3 instead of
                    ' 1.
                    Case 14
                        Eq6(0) = 3
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 1
                        Anima(1) = 1

                    Case 15
                        ' Items 15 and 16 share every value except Eq6(1), which only item 16
                        ' writes, as 1.
                        Eq6(0) = 10
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 2
                        Eq6(14) = 1
                        Anima(1) = 1

                    Case 16
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 2
                        Eq6(14) = 1
                        Anima(1) = 1

                    ' Two Anima entries are set here. The loop at the end keeps the highest index
                    ' equal to 1, whatever the order of these two lines. With only these two set,
                    ' NoAnima(5) = 5, from Anima(4).
                    Case 17
                        Eq6(0) = 3
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        ' No index from 5 to 9 is written in this item, so all five stay at the
                        ' reset 0.
                        Eq6(12) = 1
                        Eq6(13) = 2
                        Anima(4) = 1
                        Anima(3) = 1

                    Case 18
                        ' Items 18 and 19 are identical except that item 18 raises index 6 to 11
                        ' and item 19 raises index 9 to 11. Both set Anima(5), the last index the
                        ' loop checks, so NoAnima(5) always ends at 6 for these two items.
                        Eq6(0) = 10
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 11
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 2
                        Anima(4) = 1
                        Anima(5) = 1

                    Case 19
                        Eq6(0) = 10
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 11
                        Eq6(12) = 1
                        Eq6(13) = 2
                        Anima(4) = 1
                        Anima(5) = 1

                    Case 20
                        ' With Anima(2) and Anima(4) set, NoAnima(5) is at least 5. The loop
                        ' writes 3 at i = 2 and then overwrites it with 5 at i = 4.
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 2
                        Anima(4) = 1
                        Anima(2) = 1

                    Case 21
                        ' Eq6(13) = 5 here is the only 5 at that index in 状態回復. Index 9 is raised
                        ' to 11, as in item 19.
                        Eq6(0) = 5
                        Eq6(1) = 1
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 11
                        Eq6(12) = 1
                        Eq6(13) = 5
                        Anima(4) = 1
                        Anima(3) = 1

                    ' With only Anima(3) and Anima(1) set, the loop at the end gives NoAnima(5) =
                    ' 4.
                    Case 22
                        Eq6(0) = 3
                        ' This is the one item in this category whose indices 2 to 9 and 12 are
                        ' all 3 rather than 1.
                        Eq6(2) = 3
                        Eq6(3) = 3
                        Eq6(4) = 3
                        Eq6(5) = 3
                        Eq6(6) = 3
                        Eq6(7) = 3
                        Eq6(8) = 3
                        Eq6(9) = 3
                        Eq6(12) = 3
                        Eq6(13) = 2
                        Anima(3) = 1
                        Anima(1) = 1

                    ' This is the only 状態回復 item that sets no Anima entry.
                    Case 23
                        Eq6(0) = 3
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        ' Index 7 at 11 is the largest index 7 in 状態回復. Item 1 has 4 and item 22
                        ' has 3.
                        Eq6(7) = 11
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 1

                End Select

            ' Indices 2 to 4 and 12 are 1 in every 逃げる item. The items differ only in Eq6(0),
            ' Eq6(1), indices 5 to 9, Eq6(13), Eq6(14) and the Anima flags.
            Case 7 '逃げる,にスイッチ

                ' Eq6(13) is 3, 4 or 5 in every item here. It is 3 for items 1 and 2, 5 for items
                ' 6 to 11 and 4 for the rest.
                Select Case ComboBox13.SelectedIndex

                    ' Every 逃げる item sets Eq6(0) to 10 or 20, Eq6(1) to 1 or 2, and at least one
                    ' Anima entry. So after any of them the loop at the end finds a flag, and
                    ' NoAnima(5) is not 0.
                    Case 0
                        Eq6(0) = 10
                        ' Item 0 is the only item here that pairs Eq6(0) = 10 with Eq6(1) = 2.
                        ' Every other item with Eq6(0) = 10 has Eq6(1) = 1, and items 6 to 11,
                        ' with 20, have 2.
                        Eq6(1) = 2
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        ' Index 9 at 17 with Anima(4) follows the same pairing as 状態回復 items 0 and
                        ' 6, which raise index 9 with that flag.
                        Eq6(9) = 17
                        Eq6(12) = 1
                        Eq6(13) = 4
                        Eq6(14) = 1
                        Anima(4) = 1

                    Case 1
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 3
                        Anima(3) = 1

                    Case 2
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        ' Items 2 and 3 both raise index 6 with Anima(5). They differ in the size
                        ' of index 6 (33 against 17) and in Eq6(13) (3 against 4).
                        Eq6(6) = 33
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 3
                        Anima(5) = 1

                    Case 3
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 17
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 4
                        Anima(5) = 1

                    Case 4
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 11
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 4
                        Eq6(14) = 1
                        Anima(0) = 1

                    Case 5
                        ' Items 1 and 5 both keep indices 5 to 9 at 1. Item 5 adds Eq6(14) = 1,
                        ' sets Eq6(13) to 4 instead of 3 and flags Anima(1) instead of Anima(3).
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 4
                        Eq6(14) = 1
                        Anima(1) = 1

                    ' Items 6, 7, 9, 10 and 11 carry the same values and differ only in which
                    ' Anima entry they set. On their own they give NoAnima(5) = 5, 4, 1, 3 and 2
                    ' respectively. Item 8 differs in Eq6(5) as well.
                    Case 6
                        Eq6(0) = 20
                        Eq6(1) = 2
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 9
                        Eq6(6) = 9
                        Eq6(7) = 9
                        Eq6(8) = 9
                        Eq6(9) = 9
                        Eq6(12) = 1
                        Eq6(13) = 5
                        Eq6(14) = 1
                        Anima(4) = 1

                    Case 7
                        Eq6(0) = 20
                        Eq6(1) = 2
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 9
                        Eq6(6) = 9
                        Eq6(7) = 9
                        Eq6(8) = 9
                        Eq6(9) = 9
                        Eq6(12) = 1
                        Eq6(13) = 5
                        Eq6(14) = 1
                        Anima(3) = 1

                    Case 8
                        Eq6(0) = 20
                        Eq6(1) = 2
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        ' 128 is the largest value written to any index in this handler. Because
                        ' this item sets Anima(5), the loop at the end always finishes with
                        ' NoAnima(5) = 6 for it.
                        Eq6(5) = 128
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 5
                        Eq6(14) = 1
                        Anima(5) = 1

                    Case 9
                        Eq6(0) = 20
                        Eq6(1) = 2
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 9
                        Eq6(6) = 9
                        Eq6(7) = 9
                        Eq6(8) = 9
                        Eq6(9) = 9
                        Eq6(12) = 1
                        Eq6(13) = 5
                        Eq6(14) = 1
                        Anima(0) = 1

                    Case 10
                        Eq6(0) = 20
                        Eq6(1) = 2
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 9
                        Eq6(6) = 9
                        Eq6(7) = 9
                        Eq6(8) = 9
                        Eq6(9) = 9
                        Eq6(12) = 1
                        Eq6(13) = 5
                        Eq6(14) = 1
                        Anima(2) = 1

                    Case 11
                        Eq6(0) = 20
                        Eq6(1) = 2
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 9
                        Eq6(6) = 9
                        Eq6(7) = 9
                        Eq6(8) = 9
                        Eq6(9) = 9
                        Eq6(12) = 1
                        Eq6(13) = 5
                        Eq6(14) = 1
                        Anima(1) = 1

                    Case 12
                        ' Item 12 keeps the flat block of item 1 but sets Eq6(13) to 4 and flags
                        ' both Anima(1) and Anima(4). The loop reaches index 4 last, so NoAnima(5)
                        ' is at least 5.
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 4
                        Anima(4) = 1
                        Anima(1) = 1

                    ' With only Anima(0) and Anima(2) set, the loop at the end gives NoAnima(5) =
                    ' 3, because the higher index wins.
                    Case 13
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        ' Index 5 at 17 with Anima(0) matches the index 5 pairing of 状態回復 items 3
                        ' and 8. The extra Anima(2) here moves the result past the 1 that Anima(0)
                        ' alone would give.
                        Eq6(5) = 17
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 4
                        Eq6(14) = 1
                        Anima(0) = 1
                        Anima(2) = 1


                End Select

            ' This category fills the slot from its own table like the others. The clearing is
            ' done by the loop at the top, not here.
            Case 8 '初期化

                ' In 初期化, items 0 and 1 carry a negative Eq6(0) (-30 and -20) with a positive
                ' Eq6(10). Items 2 to 11 never write Eq6(10), so it stays at 0 for them.
                Select Case ComboBox13.SelectedIndex

                    Case 0
                        ' This item and item 8 set none of indices 2 to 9 or 12. Every other entry
                        ' sets at least index 2.
                        Eq6(0) = -30
                        ' An Eq6(1) of -1 occurs only in items 0 and 1 of this category. Every
                        ' other negative Eq6(1) in the handler is -2 or -5.
                        Eq6(1) = -1
                        Eq6(10) = 15

                    Case 1
                        ' Item 1 is item 0 at lower magnitudes, with Eq6(0) at -20 against -30 and
                        ' Eq6(10) at 10 against 15. It also adds a flat 1 at indices 2 to 9 and
                        ' 12.
                        Eq6(0) = -20
                        Eq6(1) = -1
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(10) = 10
                        Eq6(12) = 1

                    Case 2
                        Eq6(0) = 3
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 4
                        Eq6(6) = 4
                        Eq6(7) = 4
                        Eq6(8) = 4
                        Eq6(9) = 4
                        Eq6(12) = 1
                        Eq6(13) = 1

                    Case 3
                        Eq6(0) = 10
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        ' Only index 6 among indices 5 to 9 is written, so indices 5, 7, 8 and 9
                        ' stay at 0.
                        Eq6(6) = 16
                        Eq6(12) = 1
                        Eq6(13) = 3

                    Case 4
                        Eq6(0) = 5
                        Eq6(2) = 2
                        Eq6(3) = 2
                        Eq6(4) = 2
                        Eq6(5) = 6
                        Eq6(6) = 6
                        Eq6(7) = 6
                        Eq6(8) = 6
                        Eq6(9) = 6
                        Eq6(12) = 2
                        Eq6(13) = 1
                        Eq6(14) = 1

                    Case 5
                        Eq6(2) = 2
                        Eq6(3) = 2
                        Eq6(4) = 2
                        ' These are the only values below zero at indices 5 to 9 apart from 状態回復
                        ' item 9's Eq6(7) = -9.
                        Eq6(5) = -18
                        Eq6(6) = -18
                        Eq6(7) = -18
                        Eq6(8) = -18
                        Eq6(9) = -18
                        Eq6(12) = 2
                        Eq6(13) = 2
                        Eq6(14) = 1

                    Case 6
                        ' Items 4 and 6 share Eq6(0) = 5 and 2 at indices 2 to 4 and 12. Item 4
                        ' has 6 at indices 5 to 9 with Eq6(13) = 1 and Eq6(14) = 1, while item 6
                        ' has 1, 2 and 0 in those places.
                        Eq6(0) = 5
                        Eq6(2) = 2
                        Eq6(3) = 2
                        Eq6(4) = 2
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 2
                        Eq6(13) = 2

                    Case 7
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 4
                        Eq6(3) = 4
                        Eq6(4) = 4
                        ' Index 5 at 23 stands against 3 at indices 6 to 9. Apart from items 8 to
                        ' 10, this is the only 初期化 item that writes a positive Eq6(1).
                        Eq6(5) = 23
                        Eq6(6) = 3
                        Eq6(7) = 3
                        Eq6(8) = 3
                        Eq6(9) = 3
                        Eq6(12) = 4
                        Eq6(13) = 2
                        Eq6(14) = 1

                    ' With only Anima(3) set, the loop at the end gives NoAnima(5) = 4.
                    Case 8
                        Eq6(0) = 1
                        Eq6(1) = 1
                        ' Besides Eq6(0), Eq6(1) and Eq6(13), this item writes only Anima(3). That
                        ' is the sole Anima write in 初期化.
                        Eq6(13) = 3
                        Anima(3) = 1

                    Case 9
                        Eq6(0) = 1
                        Eq6(1) = 1
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 1

                    Case 10
                        ' Items 9 and 10 differ only in Eq6(0), 1 against 10. Both keep a flat 1
                        ' at indices 2 to 9 and 12.
                        Eq6(0) = 10
                        Eq6(1) = 1
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 1

                    Case 11
                        ' 30 is the largest Eq6(0) written anywhere in this handler. Eq6(13) = 5
                        ' appears with it, while indices 2 to 9 and 12 stay at 1.
                        Eq6(0) = 30
                        Eq6(2) = 1
                        Eq6(3) = 1
                        Eq6(4) = 1
                        Eq6(5) = 1
                        Eq6(6) = 1
                        Eq6(7) = 1
                        Eq6(8) = 1
                        Eq6(9) = 1
                        Eq6(12) = 1
                        Eq6(13) = 5

                End Select

        End Select

        ' Scans all six Anima entries in ascending order and overwrites NoAnima(5) on every hit,
        ' so the highest index equal to 1 wins. Entries holding any value other than 1 are
        ' ignored.
        For i = 0 To 5
            ' Only entries exactly equal to 1 count. For example, with Anima(1) = 1 and Anima(3) =
            ' 1, NoAnima(5) becomes 2 at i = 1 and is then overwritten with 4 at i = 3.
            If Anima(i) = 1 Then
                ' Offset by one so that 0 can mean no element: Anima(0) gives 1 and Anima(5) gives
                ' 6.
                NoAnima(5) = i + 1
            End If
        Next

        ' Runs last so Keisan reads the finished Eq6 values and NoAnima(5). It also runs when no
        ' Case matched and the slot is all zeros.
        Keisan()

    End Sub

End Class
