' Fills six category drop-downs' matching item lists and turns the first slot's chosen item into
' numbers for a shared calculation. Each category handler owns one slot: ComboBox2 pairs with
' ComboBox8, Eq1 and NoAnima(0), and so on up to ComboBox7 with ComboBox13, Eq6 and NoAnima(5). A
' category change wipes that slot's values and refills its item list from the arrays for that
' category. The ComboBox8 handler rebuilds Eq1 from both the category and item positions, raises
' Anima flags, and derives NoAnima(0) from them. Every handler ends by calling Keisan, so the
' recalculation always sees the reset or new values.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach the SelectedIndexChanged handlers
    ''' to these fields.
    ''' </summary>
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Slot one's category changed: the item box is emptied and refilled for the new category, and
    ''' slot one's values are reset first so a previous item's numbers never stay behind after a
    ''' category switch.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Clearing first means the list holds only the new category's items, and the text is reset
        ' to the placeholder so no earlier item name stays visible.
        ComboBox8.Items.Clear()
        ComboBox8.Text = "アイテム選択"
        ' All 15 entries, indexes 0 to 14, are zeroed because the item handler below can write
        ' anywhere in that range, for example index 14 for category 5, item 5.
        For i = 0 To 14
            Eq1(i) = 0
        Next
        ' Only NoAnima(0) belongs to this slot; the other five entries are reset by their own
        ' handlers.
        NoAnima(0) = 0
        Select ComboBox2.SelectedIndex
            Case 0
                ComboBox8.Enabled = False
            Case 1
                ComboBox8.Enabled = True
                ' AddRange adds the array's elements in order, so ComboBox8.SelectedIndex later
                ' counts positions in this same array; the numbered item cases in
                ' ComboBox8_SelectedIndexChanged rely on that order.
                ComboBox8.Items.AddRange(Sword)
            Case 2
                ComboBox8.Enabled = True
                ComboBox8.Items.AddRange(Axs)
            Case 3
                ComboBox8.Enabled = True
                ComboBox8.Items.AddRange(Meith)
            Case 4
                ComboBox8.Enabled = True
                ComboBox8.Items.AddRange(Spire)
            Case 5
                ComboBox8.Enabled = True
                ComboBox8.Items.AddRange(Arrow)
        End Select
        ' Keisan is called after the reset so it works from the zeroed Eq1 and NoAnima(0) rather
        ' than from the previous item.
        Keisan()
    End Sub
    ''' <summary>
    ''' Same pattern for slot two (ComboBox9, Eq2, NoAnima(1)), with one extra category, 6, that
    ''' loads Shield. It also empties TextBox22, which no other handler in this file touches.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        ComboBox9.Items.Clear()
        ComboBox9.Text = "アイテム選択"
        For i = 0 To 14
            Eq2(i) = 0
        Next
        NoAnima(1) = 0
        TextBox22.Clear()
        Select ComboBox3.SelectedIndex
            Case 0
                ComboBox9.Enabled = False
            Case 1
                ComboBox9.Enabled = True
                ComboBox9.Items.AddRange(Sword)
            Case 2
                ComboBox9.Enabled = True
                ComboBox9.Items.AddRange(Axs)
            Case 3
                ComboBox9.Enabled = True
                ComboBox9.Items.AddRange(Meith)
            Case 4
                ComboBox9.Enabled = True
                ComboBox9.Items.AddRange(Spire)
            Case 5
                ComboBox9.Enabled = True
                ComboBox9.Items.AddRange(Arrow)
            ' Only this slot offers the Shield list; slot one stops at category 5.
            Case 6
                ComboBox9.Enabled = True
                ComboBox9.Items.AddRange(Shield)
        End Select
        Keisan()
    End Sub
    ''' <summary>
    ''' Slots three to six share one list of eight item categories (Shotes through Etc). They differ
    ''' only in which boxes, Eq array and NoAnima entry they reset; here those are ComboBox10, Eq3
    ''' and NoAnima(2).
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        ComboBox10.Items.Clear()
        ComboBox10.Text = "アイテム選択"
        For i = 0 To 14
            Eq3(i) = 0
        Next
        NoAnima(2) = 0
        Select ComboBox4.SelectedIndex
            Case 0
                ComboBox10.Enabled = False
            Case 1
                ComboBox10.Enabled = True
                ComboBox10.Items.AddRange(Shotes)
            Case 2
                ComboBox10.Enabled = True
                ComboBox10.Items.AddRange(Armor)
            Case 3
                ComboBox10.Enabled = True
                ComboBox10.Items.AddRange(Head)
            Case 4
                ComboBox10.Enabled = True
                ComboBox10.Items.AddRange(Arms)
            Case 5
                ComboBox10.Enabled = True
                ComboBox10.Items.AddRange(Shoes)
            Case 6
                ComboBox10.Enabled = True
                ComboBox10.Items.AddRange(Tool)
            Case 7
                ComboBox10.Enabled = True
                ComboBox10.Items.AddRange(Cvel)
            Case 8
                ComboBox10.Enabled = True
                ComboBox10.Items.AddRange(Etc)
        End Select
        Keisan()
    End Sub
    ''' <summary>
    ''' Slot four: ComboBox11, Eq4 and NoAnima(3), with the same categories as slot three.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        ComboBox11.Items.Clear()
        ComboBox11.Text = "アイテム選択"
        For i = 0 To 14
            Eq4(i) = 0
        Next
        NoAnima(3) = 0
        Select ComboBox5.SelectedIndex
            Case 0
                ComboBox11.Enabled = False
            Case 1
                ComboBox11.Enabled = True
                ComboBox11.Items.AddRange(Shotes)
            Case 2
                ComboBox11.Enabled = True
                ComboBox11.Items.AddRange(Armor)
            Case 3
                ComboBox11.Enabled = True
                ComboBox11.Items.AddRange(Head)
            Case 4
                ComboBox11.Enabled = True
                ComboBox11.Items.AddRange(Arms)
            Case 5
                ComboBox11.Enabled = True
                ComboBox11.Items.AddRange(Shoes)
            Case 6
                ComboBox11.Enabled = True
                ComboBox11.Items.AddRange(Tool)
            Case 7
                ComboBox11.Enabled = True
                ComboBox11.Items.AddRange(Cvel)
            Case 8
                ComboBox11.Enabled = True
                ComboBox11.Items.AddRange(Etc)
        End Select
        Keisan()
    End Sub
    ''' <summary>
    ''' Slot five: ComboBox12, Eq5 and NoAnima(4), with the same categories as slot three.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        ComboBox12.Items.Clear()
        ComboBox12.Text = "アイテム選択"
        For i = 0 To 14
            Eq5(i) = 0
        Next
        NoAnima(4) = 0
        Select ComboBox6.SelectedIndex
            Case 0
                ComboBox12.Enabled = False
            Case 1
                ComboBox12.Enabled = True
                ComboBox12.Items.AddRange(Shotes)
            Case 2
                ComboBox12.Enabled = True
                ComboBox12.Items.AddRange(Armor)
            Case 3
                ComboBox12.Enabled = True
                ComboBox12.Items.AddRange(Head)
            Case 4
                ComboBox12.Enabled = True
                ComboBox12.Items.AddRange(Arms)
            Case 5
                ComboBox12.Enabled = True
                ComboBox12.Items.AddRange(Shoes)
            Case 6
                ComboBox12.Enabled = True
                ComboBox12.Items.AddRange(Tool)
            Case 7
                ComboBox12.Enabled = True
                ComboBox12.Items.AddRange(Cvel)
            Case 8
                ComboBox12.Enabled = True
                ComboBox12.Items.AddRange(Etc)
        End Select
        Keisan()
    End Sub
    ''' <summary>
    ''' Slot six: ComboBox13, Eq6 and NoAnima(5), with the same categories as slot three.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged
        ComboBox13.Items.Clear()
        ComboBox13.Text = "アイテム選択"
        For i = 0 To 14
            Eq6(i) = 0
        Next
        NoAnima(5) = 0
        Select ComboBox7.SelectedIndex
            Case 0
                ComboBox13.Enabled = False
            Case 1
                ComboBox13.Enabled = True
                ComboBox13.Items.AddRange(Shotes)
            Case 2
                ComboBox13.Enabled = True
                ComboBox13.Items.AddRange(Armor)
            Case 3
                ComboBox13.Enabled = True
                ComboBox13.Items.AddRange(Head)
            Case 4
                ComboBox13.Enabled = True
                ComboBox13.Items.AddRange(Arms)
            Case 5
                ComboBox13.Enabled = True
                ComboBox13.Items.AddRange(Shoes)
            Case 6
                ComboBox13.Enabled = True
                ComboBox13.Items.AddRange(Tool)
            Case 7
                ComboBox13.Enabled = True
                ComboBox13.Items.AddRange(Cvel)
            Case 8
                ComboBox13.Enabled = True
                ComboBox13.Items.AddRange(Etc)
        End Select
        Keisan()
    End Sub
    ''' <summary>
    ''' Turns slot one's chosen item into numbers. Eq1 is zeroed, then the nested Select picks
    ''' values by category (ComboBox2.SelectedIndex) and by item position (ComboBox8.SelectedIndex).
    ''' The case numbers must track the order of the arrays that ComboBox2_SelectedIndexChanged
    ''' loads.
    ''' </summary>
    Private Sub ComboBox8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox8.SelectedIndexChanged
        ' Zeroing every entry first means each case only has to write the indexes it uses; all the
        ' others read as 0.
        For i = 0 To 14
            Eq1(i) = 0
        Next
        ' NoAnima(0) starts at 0 and only changes if the scan at the end finds a raised flag.
        NoAnima(0) = 0
        Select ComboBox2.SelectedIndex
            Case 1
                Select ComboBox8.SelectedIndex
                    Case 0
                        Eq1(0) = 5
                        Anima(4) = 1
                    Case 1
                        Eq1(1) = 1
                        Eq1(5) = 10
                        Eq1(6) = 10
                        Eq1(7) = 10
                        Eq1(8) = 10
                        Eq1(9) = 30
                        Eq1(10) = 15
                    Case 2
                        Eq1(0) = 5
                        Anima(3) = 1
                    Case 3
                        Eq1(0) = 5
                        Anima(1) = 1
                    Case 4
                        Eq1(0) = 5
                        Anima(4) = 1
                    Case 5
                        Eq1(0) = 5
                        Eq1(5) = 10
                        Anima(5) = 1
                    Case 6
                        Eq1(0) = 5
                        Anima(1) = 1
                    Case 7
                        Eq1(0) = 10
                        Anima(4) = 1
                    Case 8
                        Eq1(0) = 10
                        Anima(0) = 1
                    Case 9
                        Eq1(0) = 5
                        Anima(1) = 1
                    Case 10
                        Eq1(0) = 5
                        Anima(2) = 1
                    ' Items 11 and 12 share one set of values. Case lists such as 18, 20, 24 below
                    ' likewise give several positions identical numbers.
                    Case 11, 12
                        Eq1(0) = 20
                        Eq1(1) = 2
                        Eq1(6) = 30
                        Anima(5) = 1
                    Case 13
                        Eq1(0) = 10
                        Eq1(1) = 1
                        Eq1(2) = 10
                        Eq1(3) = 10
                        Eq1(4) = 10
                        ' Values can be negative; here index 9 drops to -30 while indexes 0 and 2
                        ' to 4 are raised.
                        Eq1(9) = -30
                        Anima(1) = 1
                    Case 14
                        Eq1(0) = 3
                        Eq1(1) = 1
                        Eq1(2) = 10
                        Eq1(3) = 10
                        Eq1(4) = 10
                        Eq1(5) = 10
                        Eq1(6) = 10
                        Eq1(7) = 10
                        Eq1(8) = 10
                        Eq1(9) = 10
                        Eq1(12) = 10
                        Eq1(13) = 5
                    Case 15
                        Eq1(0) = 10
                        Eq1(1) = 1
                        Anima(3) = 1
                    Case 16
                        Eq1(0) = 10
                        Eq1(1) = 1
                        Anima(5) = 1
                    Case 17
                        Eq1(0) = 7
                    ' Items 18 to 25 all pair negative values at indexes 0 and 1 with positive
                    ' values at 9 and 10, so Keisan must accept signed numbers in every index.
                    Case 18, 20, 24
                        Eq1(0) = -50
                        Eq1(1) = -2
                        Eq1(9) = 10
                        Eq1(10) = 25
                    Case 19, 21
                        Eq1(0) = -20
                        Eq1(1) = -3
                        Eq1(9) = 10
                        Eq1(10) = 10
                    Case 22
                        Eq1(0) = -40
                        Eq1(1) = -2
                        Eq1(9) = 10
                        Eq1(10) = 20
                    Case 23
                        Eq1(0) = -30
                        Eq1(1) = -3
                        Eq1(9) = 10
                        Eq1(10) = 15
                    Case 25
                        Eq1(0) = -50
                        Eq1(1) = -3
                        Eq1(9) = 10
                        Eq1(10) = 25
                End Select
            ' Category 2: every listed item sets Eq1(0) to 5 and raises one Anima flag; only the
            ' flag index differs between items.
            Case 2
                Select ComboBox8.SelectedIndex
                    Case 0, 2, 5
                        Eq1(0) = 5
                        Anima(3) = 1
                    Case 1
                        Eq1(0) = 5
                        Anima(5) = 1
                    Case 3
                        Eq1(0) = 5
                        Anima(0) = 1
                    Case 4, 6
                        Eq1(0) = 5
                        Anima(1) = 1
                End Select
            ' Category 3: item 7 is the only item here that raises no Anima flag, so it cannot
            ' change NoAnima(0) by itself.
            Case 3
                Select ComboBox8.SelectedIndex
                    Case 0
                        Eq1(0) = 5
                        Anima(4) = 1
                    Case 1
                        Eq1(0) = 10
                        Anima(4) = 1
                    Case 2
                        Eq1(0) = 15
                        Anima(4) = 1
                    Case 3
                        Eq1(0) = 10
                        Eq1(1) = 1
                        Anima(1) = 1
                    Case 4
                        Eq1(0) = 10
                        Eq1(5) = 10
                        Anima(0) = 1
                    Case 5
                        Eq1(0) = 10
                        Eq1(7) = 10
                        Eq1(10) = 5
                        Anima(2) = 1
                    Case 6
                        Eq1(0) = 10
                        Eq1(6) = 10
                        Anima(3) = 1
                    Case 7
                        Eq1(0) = 30
                        Eq1(1) = 1
                    Case 8
                        Eq1(0) = 10
                        Eq1(5) = 10
                        Anima(0) = 1
                    Case 9
                        Eq1(0) = 5
                        Anima(3) = 1
                End Select
            ' Category 4: items 11 and 12 carry the negative index 0 and 1 pattern and raise no
            ' flag, like the tail of category 1.
            Case 4
                Select ComboBox8.SelectedIndex
                    Case 0, 3, 9
                        Eq1(0) = 5
                        Anima(4) = 1
                    Case 1
                        Eq1(0) = 5
                        Anima(5) = 1
                    Case 2
                        Eq1(0) = 5
                        Anima(0) = 1
                    Case 4, 5
                        Eq1(0) = 5
                        Anima(1) = 1
                    Case 6
                        Eq1(0) = 20
                        Eq1(1) = 1
                        Eq1(5) = 20
                        Anima(0) = 1
                    Case 7
                        Eq1(0) = 5
                        Anima(3) = 1
                    Case 8
                        Eq1(0) = 20
                        Eq1(1) = 1
                        Anima(1) = 1
                    Case 10
                        Eq1(0) = 10
                        Anima(0) = 1
                    Case 11
                        Eq1(0) = -20
                        Eq1(1) = -3
                        Eq1(9) = 10
                        Eq1(10) = 10
                    Case 12
                        Eq1(0) = -30
                        Eq1(1) = -3
                        Eq1(9) = 10
                        Eq1(10) = 15
                End Select
            ' Category 5: the last two items, 9 and 10, use the same signed pattern as category
            ' 4's items 11 and 12.
            Case 5
                Select ComboBox8.SelectedIndex
                    Case 0
                        Eq1(0) = 5
                        Anima(5) = 1
                    Case 1
                        Eq1(0) = 5
                        Anima(4) = 1
                    Case 2
                        Eq1(0) = 5
                        Anima(0) = 1
                    Case 3
                        Eq1(0) = 5
                        Anima(2) = 1
                    Case 4
                        Eq1(0) = 10
                        Anima(1) = 1
                    Case 5
                        Eq1(0) = 20
                        Eq1(1) = 1
                        ' Index 14 is written only here, which is why the reset loops run through
                        ' 14.
                        Eq1(14) = 1
                        Anima(2) = 1
                    Case 6
                        Eq1(0) = 10
                        Anima(2) = 1
                    Case 7
                        Eq1(0) = 10
                        Anima(4) = 1
                    Case 8
                        Eq1(0) = 5
                        Anima(1) = 1
                    Case 9
                        Eq1(0) = -20
                        Eq1(1) = -3
                        Eq1(9) = 10
                        Eq1(10) = 10
                    Case 10
                        Eq1(0) = -30
                        Eq1(1) = -3
                        Eq1(9) = 10
                        Eq1(10) = 15
                End Select
        End Select
        ' Scans the six flags in ascending order, so the last match wins. NoAnima(0) becomes one
        ' plus the highest flagged index. For example, Anima(1)=1 and Anima(4)=1 give 5, while no
        ' flag leaves it at 0.
        For i = 0 To 5
            If Anima(i) = 1 Then
                NoAnima(0) = i + 1
            End If
        Next
        ' Keisan runs only after NoAnima(0) is settled, so it sees both the new Eq1 values and the
        ' flag index derived from them.
        Keisan()
    End Sub
End Class
