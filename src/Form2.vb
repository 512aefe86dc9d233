''' <summary>
''' Shows the strings saved in My.Settings.Websites in a list box and lets the user open Form3,
''' remove one entry, clear all entries, or pick one. Remove and Clear change the settings
''' collection, save it, then update the list box. Picking an entry by double-click copies it into
''' Form1.TextBox1 and closes this form.
''' </summary>
Public Class Form2
    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        Form3.Show()
    End Sub
    Private Sub RemoveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveButton.Click
        ' SelectedIndex is -1 when nothing is selected, so the prompt is skipped.
        If WebsitesListBox.SelectedIndex < 0 Then Exit Sub
        Dim dialog As DialogResult = MessageBox.Show("Remove '" & WebsitesListBox.SelectedItem & "' from list?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If dialog = DialogResult.Yes Then
            My.Settings.Websites.Remove(WebsitesListBox.SelectedItem)
            My.Settings.Save()
            ' The list box is refilled from the saved collection, so it matches the settings
            ' exactly.
            WebsitesListBox.Items.Clear()
            For Each site As String In My.Settings.Websites
                WebsitesListBox.Items.Add(site)
            Next
        ElseIf dialog = DialogResult.No Then
            Exit Sub
        End If
    End Sub
    Private Sub ClearAllButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllButton.Click
        If MessageBox.Show("Delete all?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' The null-conditional skips Clear when Websites is Nothing, and Save still runs.
            My.Settings.Websites?.Clear()
            My.Settings.Save()
            WebsitesListBox.Items.Clear()
        End If
    End Sub
    Private Sub WebsitesListBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebsitesListBox.DoubleClick
        ' Each selected item overwrites the text box in turn, so only the last one remains.
        For a As Integer = 0 To WebsitesListBox.SelectedItems.Count - 1
            Form1.TextBox1.Text = WebsitesListBox.SelectedItems(a).ToString
        Next
        Me.Close()
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        ' Any exception while loading is swallowed, leaving the list empty or partly filled.
        Try
            For Each site As String In My.Settings.Websites
                WebsitesListBox.Items.Add(site)
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
