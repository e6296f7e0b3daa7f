''' <summary>
''' Each test opens its own shown form through ShownForm, so one test's picks never leak into
''' another. Pick is given a category picker and index, then an item picker and index, after which
''' the test reads the text boxes the recalculation fills.
''' </summary>
Public Class KeisanTests
    <Fact>
    Public Sub CIIsAddedToEquip2To8AndCutTo30()
        Using form = ShownForm()
            ' アニマ結晶体: JP 30, EquipSin(3) 5, 1 in Equip(2) to Equip(9); CI = Truncate(150 / 64) = 2.
            Pick(form.ComboBox4, 8, form.ComboBox10, 11)
            ' Each of these seven boxes expects 3: the item's 1 plus the CI of 2.
            For Each box In {form.TextBox8, form.TextBox9, form.TextBox10, form.TextBox11, form.TextBox12, form.TextBox13, form.TextBox14}
                Assert.Equal("3", box.Text)
            Next
            Assert.Equal("1", form.TextBox15.Text)
            ' Four of them: Truncate(20 * 120 / 64) = 37, cut to 30.
            Pick(form.ComboBox5, 8, form.ComboBox11, 11)
            Pick(form.ComboBox6, 8, form.ComboBox12, 11)
            Pick(form.ComboBox7, 8, form.ComboBox13, 11)
            ' 34 is the four items' 1 each plus CI capped at 30.
            Assert.Equal("34", form.TextBox8.Text)
            Assert.Equal("34", form.TextBox14.Text)
            Assert.Equal("4", form.TextBox15.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MaxJPShowsZeroWhenBelowZero()
        Using form = ShownForm()
            Pick(form.ComboBox4, 8, form.ComboBox10, 0) ' 護呪刀: JP -30
            Assert.Equal("-30", form.TextBox6.Text)
            Assert.Equal("0", form.TextBox25.Text)
            Pick(form.ComboBox5, 8, form.ComboBox11, 11) ' アニマ結晶体: JP 30
            Pick(form.ComboBox6, 8, form.ComboBox12, 11)
            ' -30 + 30 + 30 gives 30, now above zero, so it shows as is.
            Assert.Equal("30", form.TextBox25.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AilmentsAreListedOnceEach()
        Using form = ShownForm()
            Pick(form.ComboBox4, 2, form.ComboBox10, 15) ' 星くずのローブ: 眠り, マヒ
            Pick(form.ComboBox5, 3, form.ComboBox11, 2) ' 海賊のバンダナ: 眠り
            ' 眠り comes from both items but is listed once, and each entry ends with a full-width
            ' space.
            Assert.Equal("眠り　マヒ　", form.TextBox16.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ElementsAreListedOnceInFixedOrder()
        Using form = ShownForm()
            Pick(form.ComboBox2, 1, form.ComboBox8, 0) ' 木刀: 樹
            Pick(form.ComboBox3, 5, form.ComboBox9, 5) ' 妖精王のリラ: 音
            Pick(form.ComboBox4, 6, form.ComboBox10, 3) ' ブルーウォーター: 水
            Pick(form.ComboBox5, 6, form.ComboBox11, 0) ' クロスブランチ: 樹
            ' 樹 comes from two items but is listed once, and the order differs from the order of
            ' the picks.
            Assert.Equal("水音樹", form.TextBox20.Text)
        End Using
        Using form = ShownForm()
            Pick(form.ComboBox6, 7, form.ComboBox12, 13) ' ブラッドスター: code 13
            Assert.Equal("水音", form.TextBox20.Text)
        End Using
    End Sub
End Class
