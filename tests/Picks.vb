''' <summary>
''' Shows a new Form1 for each test; Pick sets a slot's category before its item, whose list follows
''' the category.
''' </summary>
Friend Module Picks
    Function ShownForm() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    Sub Pick(category As ComboBox, categoryIndex As Integer, item As ComboBox, itemIndex As Integer)
        category.SelectedIndex = categoryIndex
        item.SelectedIndex = itemIndex
    End Sub
End Module
