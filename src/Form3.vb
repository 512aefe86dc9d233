Imports System.Collections.Specialized

Public Class Form3
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' This setting has no default value, so it stays Nothing until the first address is saved.
        If My.Settings.Websites Is Nothing Then
            My.Settings.Websites = New StringCollection

            If UrlTextBox.Text = String.Empty Or UrlTextBox.Text.Length < 7 Then
                MessageBox.Show("You must put in a value, Dumbass", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            ElseIf UrlTextBox.Text.Substring(0, 7).Contains("http://") = False Then
                MessageBox.Show("You must put in a value, Dumbass" & Environment.NewLine & "Use: ""http://""", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Else
                ' No duplicate check is made, so saving the same address twice stores it twice.
                My.Settings.Websites.Add(UrlTextBox.Text)
                My.Settings.Save()
                ' Closing happens after Save, and the handler still continues to the list refresh
                ' below.
                Me.Close()
            End If
            ' Skips the second, identical check so the address is not added twice.
            GoTo ender
        End If
        ' This is the same rule as above, for when the collection already exists.
        If UrlTextBox.Text = String.Empty Or UrlTextBox.Text.Length < 7 Then
            MessageBox.Show("You must put in a value, Dumbass", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        ElseIf UrlTextBox.Text.Substring(0, 7).Contains("http://") = False Then
            MessageBox.Show("You must put in a value, Dumbass" & Environment.NewLine & "Use: ""http://""", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        Else
            My.Settings.Websites.Add(UrlTextBox.Text)
            My.Settings.Save()
            Me.Close()
        End If
ender:
        ' Runs on every click, valid or not, so the list window matches settings.
        Form2.WebsitesListBox.Items.Clear()
        ' Addresses are copied in collection order, so the list shows them oldest first.
        For Each site As String In My.Settings.Websites
            Form2.WebsitesListBox.Items.Add(site)
        Next
    End Sub
    Private Sub CancelAddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelAddButton.Click
        Me.Close()
    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both buttons are turned off at load, so this add dialog can't be maximized or minimized.
        Me.MaximizeBox = False
        Me.MinimizeBox = False
    End Sub
End Class
