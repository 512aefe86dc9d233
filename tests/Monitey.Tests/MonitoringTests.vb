Public Class MonitoringTests

    ''' <summary>
    ''' Selecting the first occurrence of Word makes SelectionColor give that word's colour, so it
    ''' is called only after StartsWith has shown that the word is there.
    ''' </summary>
    Private Shared Function ColorOf(ByVal Main As Monitey.Form1, ByVal Word As String) As Color
        Main.RichTextBox1.Select(Main.RichTextBox1.Text.IndexOf(Word), Word.Length)
        Return Main.RichTextBox1.SelectionColor
    End Function

    <Fact>
    Sub SinglePingOfAnAnsweringServerIsOnline()
        Dim Main As Monitey.Form1 = OpenMainForm()
        Try
            Main.TextBox1.Text = OnlineAddress
            Main.Button3.PerformClick()
            Assert.True(WaitFor(Function() Main.RichTextBox1.Text.Contains("Date >")))
            ' The report's lines are separated by a single LF, and the date follows the result on
            ' a second line indented by five spaces.
            Assert.StartsWith(OnlineAddress & " : Ping - ONLINE" & vbLf & "     Date > ", Main.RichTextBox1.Text)
            Assert.Equal(Color.Green.ToArgb(), ColorOf(Main, "ONLINE").ToArgb())
            Assert.True(Main.Button3.Enabled)
        Finally
            CloseForms()
        End Try
    End Sub

    <Fact>
    Sub SinglePingOfAMissingPageAClosedPortOrAMalformedAddressIsOffline()
        Dim Main As Monitey.Form1 = OpenMainForm()
        Try
            ' A page the server does not have, a port where nothing listens, and a host name with a space.
            For Each Offline As String() In {New String() {"http://127.0.0.1:" & Site.Port & "/missing", "(404)"}, New String() {"http://127.0.0.1:9/", ""}, New String() {"http://exa mple/", "Invalid URI"}}
                Main.RichTextBox1.Clear()
                Main.TextBox1.Text = Offline(0)
                Main.Button3.PerformClick()
                Assert.True(WaitFor(Function() Main.RichTextBox1.Text.Contains("Date >")))
                Assert.StartsWith(Offline(0) & " : Ping - OFFLINE ", Main.RichTextBox1.Text)
                Assert.Contains(Offline(1), Main.RichTextBox1.Text)
                Assert.Equal(Color.Red.ToArgb(), ColorOf(Main, "OFFLINE").ToArgb())
                ' The rest of the first line after the OFFLINE prefix, the error text, must also
                ' appear as a tray balloon.
                Assert.Contains(Main.RichTextBox1.Lines(0).Substring((Offline(0) & " : Ping - OFFLINE ").Length), Balloons())
            Next
        Finally
            CloseForms()
        End Try
    End Sub

    <Fact>
    Sub MonitoringPingsAtOnceUntilStopAndOnlyTheLastStartGoesOn()
        Dim Main As Monitey.Form1 = OpenMainForm()
        Try
            ' The monitoring thread must reach the form through the form's own thread.
            Control.CheckForIllegalCrossThreadCalls = True
            Main.TextBox1.Text = OnlineAddress
            Main.TextBox2.Text = "1"
            ' With interval 1, the first ping comes at once, and the next one is a minute later,
            ' as the 63-second wait below relies on.
            Main.Button3.PerformClick()
            Assert.Equal("Monitoring...", Main.Button3.Text)
            Assert.False(Main.Button3.Enabled)
            Assert.True(Main.Button4.Enabled)
            Assert.True(WaitFor(Function() Main.RichTextBox1.Text.Contains("Date >")))
            Assert.StartsWith(OnlineAddress & " : Ping - ONLINE", Main.RichTextBox1.Text)
            Main.Button4.PerformClick()
            Assert.False(Monitey.My.MySettings.Default.Monitor)
            Assert.Equal("Start", Main.Button3.Text)
            Assert.True(Main.Button3.Enabled)
            Assert.False(Main.Button4.Enabled)

            ' Started again while the stopped thread sleeps: a minute later only the new thread pings.
            Main.Button3.PerformClick()
            Assert.True(WaitFor(Function() Main.RichTextBox1.Lines.Count(Function(Line) Line.Contains("Date >")) = 2))
            ' WaitFor gives up after its 20 seconds, so the empty loop calls it again and keeps
            ' pumping messages until the 63 seconds have passed.
            Dim Later As Date = Now.AddSeconds(63)
            Do Until WaitFor(Function() Now > Later) : Loop
            ' One more line, from the new thread; a fourth would mean that the stopped thread woke
            ' up and pinged as well.
            Assert.Equal(3, Main.RichTextBox1.Lines.Count(Function(Line) Line.Contains("Date >")))
            Main.Button4.PerformClick()
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
            CloseForms()
        End Try
    End Sub

    <Fact>
    Sub AnEmptyShortOrNonHttpAddressOrAnEmptyIntervalIsWarnedOfAndNotPinged()
        Dim Main As Monitey.Form1 = OpenMainForm()
        Try
            For Each Address As String In {"", "http:/", "ftp://127.0.0.1/"}
                Main.TextBox1.Text = Address
                Dim Warnings As List(Of String) = Answering(DialogResult.OK, Sub() Main.Button3.PerformClick())
                Assert.StartsWith("Monitey: Server Address Empty or Invalid...", Assert.Single(Warnings))
            Next
            Main.TextBox1.Text = OnlineAddress
            Main.TextBox2.Text = ""
            ' A valid address with an empty interval brings only the interval warning.
            Assert.Equal("Monitey: Interval Empty or Invalid...", Assert.Single(Answering(DialogResult.OK, Sub() Main.Button3.PerformClick())))
            Assert.Equal("", Main.RichTextBox1.Text)
            Assert.True(Main.Button3.Enabled)
        Finally
            CloseForms()
        End Try
    End Sub

End Class
