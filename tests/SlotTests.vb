''' <summary>
''' Checks that picking a category and then an item in an equipment slot updates the form's totals
''' and detail boxes. Each test opens its own shown form through ShownForm, so it starts from the
''' form's opening values. Slots 1 and 2 are checked alone, and slots 3 to 6 are checked together as
''' one sum. The last test walks four slots back to なし.
''' </summary>
Public Class SlotTests
    <Fact>
    Public Sub Slot1WeaponAddsBonusAndElement()
        Using form = ShownForm()
            Pick(form.ComboBox2, 1, form.ComboBox8, 0) ' 剣: 木刀
            Assert.Equal("木刀", form.ComboBox8.Text)
            Assert.Equal("5", form.TextBox6.Text)
            Assert.Equal("5", form.TextBox25.Text)
            Assert.Equal("樹", form.TextBox20.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Slot2ShieldShowsDamageTypesAndBonus()
        Using form = ShownForm()
            Pick(form.ComboBox3, 6, form.ComboBox9, 4) ' 盾: 水鏡
            Assert.Equal("斬・打・射・熱・冷・電・光", form.TextBox22.Text)
            Assert.Equal("10", form.TextBox6.Text)
            Assert.Equal("20", form.TextBox17.Text)
            Assert.Equal("3", form.TextBox19.Text)
            ' Setting the category back to index 0 (なし) must clear the damage-type text that the
            ' shield filled in.
            form.ComboBox3.SelectedIndex = 0 ' なし
            Assert.Equal("", form.TextBox22.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ArmourSlots3To6AreSummed()
        Using form = ShownForm()
            Pick(form.ComboBox4, 1, form.ComboBox10, 0) ' レザースーツ
            Pick(form.ComboBox5, 3, form.ComboBox11, 1) ' 帽子
            Pick(form.ComboBox6, 4, form.ComboBox12, 0) ' ワーカーグラブ
            Pick(form.ComboBox7, 5, form.ComboBox13, 0) ' 木ぐつ
            ' These four boxes hold sums over all four armour picks, not the values of any single
            ' piece.
            Assert.Equal("3", form.TextBox6.Text)
            Assert.Equal("27", form.TextBox8.Text)
            Assert.Equal("16", form.TextBox15.Text)
            Assert.Equal("6", form.TextBox19.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NothingDisablesItemPickerAndDropsBonus()
        Using form = ShownForm()
            Dim slots = {({form.ComboBox2, form.ComboBox8}), ({form.ComboBox3, form.ComboBox9}),
                         ({form.ComboBox4, form.ComboBox10}), ({form.ComboBox5, form.ComboBox11})}
            For Each slot In slots
                Pick(slot(0), 1, slot(1), 0)
                ' This guard proves the pick raised at least one total, so the "0" checks below
                ' show a real drop.
                Assert.False(form.TextBox6.Text = "0" AndAlso form.TextBox8.Text = "0")
                slot(0).SelectedIndex = 0
                ' Choosing なし must empty and disable the paired item picker.
                Assert.False(slot(1).Enabled)
                Assert.Equal(0, slot(1).Items.Count)
                Assert.Equal("0", form.TextBox6.Text)
                Assert.Equal("0", form.TextBox8.Text)
            Next
        End Using
    End Sub
End Class
