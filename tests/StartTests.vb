<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test shows a real Form1. The assembly attribute above stops xUnit from running test
''' collections in parallel.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub FormOpensWithCategoryLists()
        Using form = ShownForm()
            Assert.True(form.Visible)
            Assert.Equal({"なし", "剣", "斧", "杖", "槍", "弓"}, form.ComboBox2.Items.Cast(Of String)())
            Assert.Equal({"なし", "剣", "斧", "杖", "槍", "弓", "盾"}, form.ComboBox3.Items.Cast(Of String)())
            Dim armour = {"なし", "全身", "体", "頭", "腕", "足", "ツール", "クヴェル", "その他"}
            ' All four armour pickers must offer the same nine categories, in this order.
            For Each picker In {form.ComboBox4, form.ComboBox5, form.ComboBox6, form.ComboBox7}
                Assert.Equal(armour, picker.Items.Cast(Of String)())
            Next
        End Using
    End Sub
End Class
