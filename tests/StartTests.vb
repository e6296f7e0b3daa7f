<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    <Fact>
    Public Sub FormOpens()
        Using form As New Form1()
            form.Show()
            Assert.True(form.Visible)
        End Using
    End Sub
End Class
