Imports System.Collections.Specialized
Imports System.Reflection

''' <summary>
''' Exercises the saved websites list. OpenWebsites writes a known list into My.Settings, saves it,
''' and opens Form2 from Form1's Button1. Form2 adds through Form3, removes the selected entry or
''' all entries after a question, and hands a double-clicked address to Form1. Each change is
''' checked in the list box and again after Settings.Reload, so a change kept only in memory would
''' fail.
''' </summary>
Public Class WebsitesTests

    Private Shared ReadOnly Settings As Monitey.My.MySettings = Monitey.My.MySettings.Default

    ' Saves Sites as the program's websites, then opens the Websites list from Form1's button.
    Private Shared Function OpenWebsites(ByVal ParamArray Sites As String()) As Monitey.Form2
        ' Nothing rather than an empty collection when no sites are given.
        Settings.Websites = Nothing
        If Sites.Length > 0 Then
            Settings.Websites = New StringCollection
            Settings.Websites.AddRange(Sites)
        End If
        ' Saving makes the stored list the baseline that Settings.Reload returns to in the tests.
        Settings.Save()
        OpenMainForm().Button1.PerformClick()
        Application.DoEvents()
        Return Monitey.My.MyProject.Forms.Form2
    End Function

    Private Shared Function Listed(ByVal Websites As Monitey.Form2) As String()
        Return Websites.WebsitesListBox.Items.Cast(Of String)().ToArray()
    End Function

    <Fact>
    Sub AddSavesAnHttpAddressAndWarnsOfAnyOther()
        Try
            Dim Websites As Monitey.Form2 = OpenWebsites()
            Assert.True(Websites.Visible)
            Websites.AddButton.PerformClick()
            Dim Adding As Monitey.Form3 = Monitey.My.MyProject.Forms.Form3
            Assert.True(Adding.Visible)
            ' The same three addresses that Form1 refuses; each must give exactly one warning and
            ' leave Form3 open for the next try.
            For Each Address As String In {"", "http:/", "ftp://127.0.0.1/"}
                Adding.UrlTextBox.Text = Address
                Assert.StartsWith("Warning: You must put in a value", Assert.Single(Answering(DialogResult.OK, Sub() Adding.SaveButton.PerformClick())))
            Next
            ' Assert.Empty needs a collection, so by now Websites is no longer Nothing, yet it
            ' holds no address.
            Assert.Empty(Settings.Websites)
            Adding.UrlTextBox.Text = OnlineAddress
            Adding.SaveButton.PerformClick()
            Assert.True(Adding.IsDisposed)
            Assert.Equal({OnlineAddress}, Listed(Websites))
            ' Reload reads the stored settings, so this shows that the address was saved, not only
            ' listed.
            Settings.Reload()
            Assert.Equal({OnlineAddress}, Settings.Websites.Cast(Of String)().ToArray())

            Websites.AddButton.PerformClick()
            Adding = Monitey.My.MyProject.Forms.Form3
            Adding.CancelAddButton.PerformClick()
            Assert.True(Adding.IsDisposed)
        Finally
            CloseForms()
        End Try
    End Sub

    <Fact>
    Sub RemoveAsksAndRemovesTheSelectedWebsite()
        Try
            Dim Websites As Monitey.Form2 = OpenWebsites("http://a.example/", "http://b.example/")
            ' With nothing selected, Remove shows no question.
            Assert.Empty(Answering(DialogResult.Yes, Sub() Websites.RemoveButton.PerformClick()))
            Websites.WebsitesListBox.SelectedIndex = 0
            ' The question names the selected address, and answering No keeps both entries.
            Assert.Equal("Question: Remove 'http://a.example/' from list?", Assert.Single(Answering(DialogResult.No, Sub() Websites.RemoveButton.PerformClick())))
            Assert.Equal(2, Settings.Websites.Count)
            Answering(DialogResult.Yes, Sub() Websites.RemoveButton.PerformClick())
            Assert.Equal({"http://b.example/"}, Listed(Websites))
            Settings.Reload()
            Assert.Equal({"http://b.example/"}, Settings.Websites.Cast(Of String)().ToArray())
        Finally
            CloseForms()
        End Try
    End Sub

    <Fact>
    Sub ClearAllAsksAndEmptiesTheList()
        Try
            ' Before any website was ever saved, Websites is Nothing.
            Answering(DialogResult.Yes, Sub() OpenWebsites().ClearAllButton.PerformClick())
            ' Clearing a list that was never saved, answered Yes, must not fail; the forms are
            ' closed so that the next OpenWebsites opens new ones.
            CloseForms()

            Dim Websites As Monitey.Form2 = OpenWebsites("http://a.example/", "http://b.example/")
            Assert.Equal("Question: Delete all?", Assert.Single(Answering(DialogResult.No, Sub() Websites.ClearAllButton.PerformClick())))
            Assert.Equal(2, Listed(Websites).Length)
            ' Yes empties both the list box and, after Reload, the stored collection.
            Answering(DialogResult.Yes, Sub() Websites.ClearAllButton.PerformClick())
            Assert.Empty(Listed(Websites))
            Settings.Reload()
            Assert.Empty(Settings.Websites)
        Finally
            CloseForms()
        End Try
    End Sub

    <Fact>
    Sub APickedWebsiteIsPingedFromServerAddress()
        Try
            Dim Websites As Monitey.Form2 = OpenWebsites("http://a.example/", OnlineAddress)
            Dim Main As Monitey.Form1 = Monitey.My.MyProject.Forms.Form1
            Websites.WebsitesListBox.SelectedIndex = 1
            ' ListBox has no public way to raise DoubleClick, so Control's protected OnDoubleClick
            ' is invoked; index 1 holds OnlineAddress.
            GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Websites.WebsitesListBox, {EventArgs.Empty})
            ' The pick closes Form2 and fills Form1's TextBox1, from which Button3 pings it as if
            ' it had been typed.
            Assert.True(Websites.IsDisposed)
            Assert.Equal(OnlineAddress, Main.TextBox1.Text)
            Main.Button3.PerformClick()
            Assert.True(WaitFor(Function() Main.RichTextBox1.Text.Contains("Date >")))
            Assert.StartsWith(OnlineAddress & " : Ping - ONLINE", Main.RichTextBox1.Text)
        Finally
            CloseForms()
        End Try
    End Sub

End Class
