''' <summary>
''' When the site's Version.XML names 1.1.0 instead of ProgramVersion, opening the main form asks
''' exactly one update question, which carries the news text. Answering No leaves the form usable,
''' and an equal version asks nothing.
''' </summary>
Public Class UpdateTests

    <Fact>
    Sub StartOffersTheSitesVersionWhenItIsAnother()
        Try
            Dim Main As Monitey.Form1 = Nothing
            Dim Question As String = Assert.Single(Answering(DialogResult.No, Sub() Main = OpenMainForm("1.1.0")))
            Assert.StartsWith("Confirmation: New Version Available: 1.1.0" & Environment.NewLine & "Your Current Version: " & ProgramVersion, Question)
            Assert.Contains("News :Faster pings", Question)
            Assert.EndsWith("Want Update Now ?", Question)
            Assert.True(Main.Visible)
            Assert.True(Main.Button3.Enabled)
            CloseForms()

            Assert.Empty(Answering(DialogResult.No, Sub() OpenMainForm(ProgramVersion)))
        Finally
            CloseForms()
        End Try
    End Sub

End Class
