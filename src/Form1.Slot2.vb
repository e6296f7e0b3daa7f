' Turns the pair of selections in ComboBox3 and ComboBox9 into a set of numbers in the shared Eq2
' array and one number in NoAnima(1), then calls Keisan. ComboBox3 picks which table of cases
' applies (indexes 1 to 6), and ComboBox9 picks the row within that table. Each change of
' ComboBox9 starts from a cleared Eq2, so the values written are the whole result for this slot
' and are not added to the previous pick. A row may also set one flag in Anima, and the highest
' set flag becomes NoAnima(1) as a 1-based number. Only the table for ComboBox3 index 6 also
' writes text into TextBox22.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its SelectedIndexChanged event is the entry point below, and its index chooses the row
    ''' within the table that ComboBox3 selects.
    ''' </summary>
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Only read here: its index, 1 to 6, selects the table, and index 0 or any other value matches
    ''' no case.
    ''' </summary>
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Written only when ComboBox3 index is 6; for the other tables its text is left as it was.
    ''' </summary>
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Works in a fixed order: clear Eq2 and NoAnima(1), write the chosen row's values, derive
    ''' NoAnima(1) from Anima, then call Keisan, which comes last so it sees the finished values.
    ''' </summary>
    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        Dim i As Integer
        ' Clearing entries 0 to 14 first makes every entry a row does not name end up 0; without
        ' it, values from the previous row would remain, e.g. Eq2(9) = -30 from table 1 row 13
        ' would still be there after picking row 3.
        For i = 0 To 14
            Eq2(i) = 0
        Next
        ' Rebuilt below from Anima; it stays 0 when no Anima flag is 1.
        NoAnima(1) = 0
        ' There is no Case Else at either level, so a ComboBox3 index outside 1 to 6, or a
        ' ComboBox9 index with no matching row (including -1 when nothing is selected), leaves Eq2
        ' all zero.
        Select Case ComboBox3.SelectedIndex
            Case 1
                Select Case ComboBox9.SelectedIndex
                    Case 0
                        Eq2(0) = 5 '0
                        Anima(4) = 1
                    ' This row sets no Anima flag, so NoAnima(1) stays 0 unless some Anima flag
                    ' was already 1 before this call.
                    Case 1
                        Eq2(1) = 1
                        Eq2(5) = 10
                        Eq2(6) = 10
                        Eq2(7) = 10
                        Eq2(8) = 10
                        Eq2(9) = 30
                        Eq2(10) = 15
                    Case 2
                        Eq2(0) = 5 '2
                        Anima(3) = 1
                    Case 3
                        Eq2(0) = 5 '3
                        Anima(1) = 1
                    Case 4
                        Eq2(0) = 5 '4
                        Anima(4) = 1
                    Case 5
                        Eq2(0) = 5 '5
                        Eq2(5) = 10
                        Anima(5) = 1
                    Case 6
                        Eq2(0) = 5 '6
                        Anima(1) = 1
                    Case 7
                        Eq2(0) = 10
                        Anima(4) = 1
                    Case 8
                        Eq2(0) = 10
                        Anima(0) = 1
                    Case 9
                        Eq2(0) = 5 '9
                        Anima(1) = 1
                    Case 10
                        Eq2(0) = 5 '10
                        Anima(2) = 1
                    ' A Case list shares one row: indexes 11 and 12 give identical values.
                    Case 11, 12
                        Eq2(0) = 20
                        Eq2(1) = 2
                        Eq2(6) = 30
                        Anima(5) = 1
                    Case 13
                        Eq2(0) = 10
                        Eq2(1) = 1
                        Eq2(2) = 10
                        Eq2(3) = 10
                        Eq2(4) = 10
                        ' Negative values are stored as given; this row sets Eq2(9) to -30 while
                        ' the other rows in this table that touch Eq2(9) use 10.
                        Eq2(9) = -30
                        Anima(1) = 1
                    ' This row writes twelve entries and sets no Anima flag.
                    Case 14
                        Eq2(0) = 3
                        Eq2(1) = 1
                        Eq2(2) = 10
                        Eq2(3) = 10
                        Eq2(4) = 10
                        Eq2(5) = 10
                        Eq2(6) = 10
                        Eq2(7) = 10
                        Eq2(8) = 10
                        Eq2(9) = 10
                        Eq2(12) = 10
                        Eq2(13) = 5
                    Case 15
                        Eq2(0) = 10
                        Eq2(1) = 1
                        Anima(3) = 1
                    Case 16
                        Eq2(0) = 10
                        Eq2(1) = 1
                        Anima(5) = 1
                    Case 17
                        Eq2(0) = 7
                    ' Indexes 18, 20 and 24 share one row; the rows from here to the end of this
                    ' table pair negative Eq2(0) and Eq2(1) with positive Eq2(9) and Eq2(10), and
                    ' none of them set an Anima flag.
                    Case 18, 20, 24
                        Eq2(0) = -50
                        Eq2(1) = -2
                        Eq2(9) = 10
                        Eq2(10) = 25
                    Case 19, 21
                        Eq2(0) = -20
                        Eq2(1) = -3
                        Eq2(9) = 10
                        Eq2(10) = 10
                    Case 22
                        Eq2(0) = -40
                        Eq2(1) = -2
                        Eq2(9) = 10
                        Eq2(10) = 20
                    Case 23
                        Eq2(0) = -30
                        Eq2(1) = -3
                        Eq2(9) = 10
                        Eq2(10) = 15
                    Case 25
                        Eq2(0) = -50
                        Eq2(1) = -3
                        Eq2(9) = 10
                        Eq2(10) = 25
                End Select
            ' This table has rows 0 to 6 only; a ComboBox9 index of 7 or more falls through and
            ' leaves Eq2 all zero.
            Case 2
                Select Case ComboBox9.SelectedIndex
                    Case 0, 2, 5
                        Eq2(0) = 5 '0
                        Anima(3) = 1
                    Case 1
                        Eq2(0) = 5 '1
                        Anima(5) = 1
                    Case 3
                        Eq2(0) = 5 '3
                        Anima(0) = 1
                    Case 4, 6
                        Eq2(0) = 5 '4
                        Anima(1) = 1
                End Select
            Case 3
                Select Case ComboBox9.SelectedIndex
                    Case 0
                        Eq2(0) = 5 '0
                        Anima(4) = 1
                    Case 1
                        Eq2(0) = 10
                        Anima(4) = 1
                    Case 2
                        Eq2(0) = 15
                        Anima(4) = 1
                    Case 3
                        Eq2(0) = 10
                        Eq2(1) = 1
                        Anima(1) = 1
                    Case 4
                        Eq2(0) = 10
                        Eq2(5) = 10
                        Anima(0) = 1
                    Case 5
                        Eq2(0) = 10
                        Eq2(7) = 10
                        Eq2(10) = 5
                        Anima(2) = 1
                    Case 6
                        Eq2(0) = 10
                        Eq2(6) = 10
                        Anima(3) = 1
                    Case 7
                        Eq2(0) = 30
                        Eq2(1) = 1
                    Case 8
                        Eq2(0) = 10
                        Eq2(5) = 10
                        Anima(0) = 1
                    Case 9
                        Eq2(0) = 5
                        Anima(3) = 1
                End Select
            Case 4
                Select Case ComboBox9.SelectedIndex
                    Case 0, 3, 9
                        Eq2(0) = 5 '0
                        Anima(4) = 1
                    Case 1
                        Eq2(0) = 5 '1
                        Anima(5) = 1
                    Case 2
                        Eq2(0) = 5 '2
                        Anima(0) = 1
                    Case 4, 5
                        Eq2(0) = 5 '4
                        Anima(1) = 1
                    Case 6
                        Eq2(0) = 20
                        Eq2(1) = 1
                        Eq2(5) = 20
                        Anima(0) = 1
                    Case 7
                        Eq2(0) = 5 '7
                        Anima(3) = 1
                    Case 8
                        Eq2(0) = 20
                        Eq2(1) = 1
                        Anima(1) = 1
                    Case 10
                        Eq2(0) = 10
                        Anima(0) = 1
                    Case 11
                        Eq2(0) = -20
                        Eq2(1) = -3
                        Eq2(9) = 10
                        Eq2(10) = 10
                    Case 12
                        Eq2(0) = -30
                        Eq2(1) = -3
                        Eq2(9) = 10
                        Eq2(10) = 15
                End Select
            Case 5
                Select Case ComboBox9.SelectedIndex
                    Case 0
                        Eq2(0) = 5 '0
                        Anima(5) = 1
                    Case 1
                        Eq2(0) = 5 '1
                        Anima(4) = 1
                    Case 2
                        Eq2(0) = 5 '2
                        Anima(0) = 1
                    Case 3
                        Eq2(0) = 5 '3
                        Anima(2) = 1
                    Case 4
                        Eq2(0) = 10
                        Anima(1) = 1
                    Case 5
                        Eq2(0) = 20
                        Eq2(1) = 1
                        Eq2(14) = 1
                        Anima(2) = 1
                    Case 6
                        Eq2(0) = 10
                        Anima(2) = 1
                    Case 7
                        Eq2(0) = 10
                        Anima(4) = 1
                    Case 8
                        Eq2(0) = 5 '8
                        Anima(1) = 1
                    Case 9
                        Eq2(0) = -20
                        Eq2(1) = -3
                        Eq2(9) = 10
                        Eq2(10) = 10
                    Case 10
                        Eq2(0) = -30
                        Eq2(1) = -3
                        Eq2(9) = 10
                        Eq2(10) = 15
                End Select
            ' Only this table writes TextBox22; every row sets Eq2(11), which never falls as the
            ' row index grows (8 at row 0 up to 30 at row 7), and no row sets an Anima flag.
            Case 6
                Select Case ComboBox9.SelectedIndex
                    Case 0
                        Eq2(11) = 8
                        Eq2(13) = 1
                        ' The list of names joined by "・" replaces the whole text rather than
                        ' being appended.
                        TextBox22.Text = "斬・打"
                    Case 1
                        Eq2(0) = 5 '1
                        Eq2(11) = 12
                        Eq2(13) = 1
                        TextBox22.Text = "斬・打"
                    Case 2
                        Eq2(0) = 10
                        Eq2(11) = 16
                        Eq2(13) = 1
                        TextBox22.Text = "斬・打・射"
                    Case 3
                        Eq2(11) = 20
                        TextBox22.Text = "斬・打・射"
                    Case 4
                        Eq2(0) = 10
                        Eq2(11) = 20
                        Eq2(13) = 3
                        Eq2(14) = 1
                        TextBox22.Text = "斬・打・射・熱・冷・電・光"
                    Case 5
                        Eq2(0) = 5 '5
                        Eq2(6) = 10
                        Eq2(11) = 24
                        Eq2(13) = 2
                        TextBox22.Text = "斬・打・射・熱"
                    Case 6
                        Eq2(0) = 5 '6
                        Eq2(5) = 10
                        Eq2(11) = 24
                        Eq2(13) = 2
                        TextBox22.Text = "斬・打・射・冷"
                    Case 7
                        Eq2(0) = -10
                        Eq2(10) = 5
                        Eq2(11) = 30
                        TextBox22.Text = "斬・打・射"
                End Select
        End Select
        ' Scans flags 0 to 5 upward and overwrites NoAnima(1) on each hit, so the highest set flag
        ' wins and the stored number is one more than its index. Example: ComboBox3 = 1 and
        ' ComboBox9 = 3 set Anima(1), giving NoAnima(1) = 2; if Anima(4) were also 1, the result
        ' would be 5. Anima is not cleared in this handler, so flags that were already 1 take part
        ' as well.
        For i = 0 To 5
            If Anima(i) = 1 Then
                NoAnima(1) = i + 1
            End If
        Next
        ' Called after Eq2 and NoAnima(1) are final so it works on the new selection; placed above
        ' the loop, it would see NoAnima(1) still at 0.
        Keisan()
    End Sub
End Class
