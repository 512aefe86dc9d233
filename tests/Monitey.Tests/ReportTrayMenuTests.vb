Imports System.ComponentModel
Imports System.IO
Imports System.Reflection

''' <summary>
''' Checks Form1's report buttons and its tray and help menu items: saving RichTextBox1 through the
''' save dialog, clearing it, hiding to the tray and coming back, and starting the help pages.
''' Dialogs are answered by Answering. The tray icon's double click is raised through reflection,
''' since NotifyIcon offers no public way to do it.
''' </summary>
Public Class ReportTrayMenuTests

    <Fact>
    Sub SaveWritesTheReportToTheChosenFileAndCancelWritesNothing()
        Dim Main As Monitey.Form1 = OpenMainForm()
        Dim Saved As String = Path.Combine(SiteFolder, "report.txt")
        Try
            Main.RichTextBox1.Text = "first"
            ' Answering types Saved into the save dialog and accepts it; the empty list means no
            ' MessageBox appeared for a file that did not exist yet.
            Assert.Empty(Answering(DialogResult.OK, Sub() Main.Button2.PerformClick(), Saved))
            Main.RichTextBox1.Text = "second"
            Answering(DialogResult.OK, Sub() Main.Button2.PerformClick(), Saved) ' The dialog asks whether to overwrite the file
            ' The overwrite question was answered OK, so the second text replaced the first.
            Assert.Equal("second", File.ReadAllText(Saved))

            ' With FileName Nothing, Answering presses the dialog's Cancel, and the file must keep
            ' its text.
            Assert.Empty(Answering(DialogResult.OK, Sub() Main.Button2.PerformClick(), Nothing))
            Assert.Equal("second", File.ReadAllText(Saved))
        Finally
            CloseForms()
        End Try
    End Sub

    <Fact>
    Sub ClearEmptiesTheReport()
        Dim Main As Monitey.Form1 = OpenMainForm()
        Try
            Main.RichTextBox1.Text = "a report"
            Main.Button5.PerformClick()
            Assert.Equal("", Main.RichTextBox1.Text)
        Finally
            CloseForms()
        End Try
    End Sub

    <Fact>
    Sub MinimizeToTrayHidesTheWindowAndADoubleClickOnTheIconBringsItBack()
        Dim Main As Monitey.Form1 = OpenMainForm()
        Try
            Main.MinimizeToTrayToolStripMenuItem1.PerformClick()
            Assert.False(Main.Visible)
            Assert.False(Main.ShowInTaskbar)
            Assert.True(Main.NotifyIcon1.Visible)
            Assert.Contains("Minimize To System Tray", Balloons())

            ' NotifyIcon's protected OnMouseDoubleClick is invoked with a left-button double
            ' click, which stands for the user's double click on the icon.
            GetType(NotifyIcon).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main.NotifyIcon1, {New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
            Assert.False(Main.NotifyIcon1.Visible)
            Assert.True(Main.Visible)
            Assert.True(Main.ShowInTaskbar)
        Finally
            CloseForms()
        End Try
    End Sub

    ' Mono cannot open an address (Process.Start raises Win32Exception): each item shows that it gets that far.
    <Fact>
    Sub HelpItemsStartTheirProductPages()
        Dim Main As Monitey.Form1 = OpenMainForm()
        Try
            For Each Item As ToolStripMenuItem In {Main.ManualToolStripMenuItem1, Main.OnlineHelpToolStripMenuItem1, Main.RequestAFeatureToolStripMenuItem1}
                Assert.Contains("System.Diagnostics.Process.Start", Assert.Throws(Of Win32Exception)(Sub() Item.PerformClick()).StackTrace)
            Next
        Finally
            CloseForms()
        End Try
    End Sub

End Class
