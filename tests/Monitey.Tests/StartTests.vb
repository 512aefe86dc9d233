''' <summary>
''' Opens the main form as the program's start does, and checks that it is the visible Form1 default
''' instance, titled "Monitey", with Button4 disabled.
''' </summary>
Public Class StartTests

    <Fact>
    Sub MainFormOpensAsTheProgramStartsIt()
        Dim Main As Monitey.Form1 = OpenMainForm()
        Try
            Assert.Same(Monitey.My.MyProject.Forms.Form1, Main)
            Assert.True(Main.Visible)
            Assert.Equal("Monitey", Main.Text)
            Assert.False(Main.Button4.Enabled)
        Finally
            CloseForms()
        End Try
    End Sub

End Class
