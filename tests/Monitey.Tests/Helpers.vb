Imports System.IO
Imports System.Net
Imports System.Reflection

' The forms, My.Settings and the web proxy are shared by the whole program, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers

    ' One stand-in product site for all tests: Form1's Load reads Version.XML through it as its web proxy,
    ' and the pings reach it directly on 127.0.0.1.
    Friend ReadOnly SiteFolder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "monitey")).Parent.FullName
    Friend ReadOnly Site As New ProductSite.ProductSite(SiteFolder)
    Friend ReadOnly OnlineAddress As String = "http://127.0.0.1:" & Site.Port & "/monitey/Version.XML"
    Friend Const ProgramVersion As String = "1.0.0.0"

    Friend Sub ServeVersion(ByVal Version As String)
        File.WriteAllText(Path.Combine(SiteFolder, "monitey", "Version.XML"), "<MONITEY><VERSION>" & Version & "</VERSION><INFO>Faster pings</INFO></MONITEY>")
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", Site.Port) With {.BypassProxyOnLocal = True}
    End Sub

    ' The main form as the start makes it: My.Application's OnCreateMainForm, then shown.
    Friend Function OpenMainForm(Optional ByVal SiteVersion As String = ProgramVersion) As Monitey.Form1
        ServeVersion(SiteVersion)
        Dim App As Monitey.My.MyApplication = Monitey.My.MyProject.Application
        GetType(Monitey.My.MyApplication).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(App, Nothing)
        Dim Main As Form = App.ApplicationContext.MainForm
        Main.Show()
        Application.DoEvents()
        Return CType(Main, Monitey.Form1)
    End Function

    ' Closes the program's forms, so that the next test starts with new default instances.
    Friend Sub CloseForms()
        Monitey.My.MyProject.Forms.Form3 = Nothing
        Monitey.My.MyProject.Forms.Form2 = Nothing
        Monitey.My.MyProject.Forms.Form1 = Nothing
    End Sub

    ' Runs Action; each MessageBox that it meets is answered with Answer, and a file dialog gets FileName and
    ' its accept button, or Cancel where FileName is Nothing. Returns the MessageBoxes' captions and texts.
    Friend Function Answering(ByVal Answer As DialogResult, ByVal Action As Action, Optional ByVal FileName As String = Nothing) As List(Of String)
        Dim Texts As New List(Of String)
        Using Ticker As New Timer With {.Interval = 50}
            AddHandler Ticker.Tick, Sub()
                                        For Each Box As Form In Application.OpenForms.Cast(Of Form)().Reverse() ' The newest first
                                            If Not Box.Visible OrElse Box.DialogResult <> DialogResult.None Then Continue For
                                            If Box.GetType().Name = "MessageBoxForm" Then
                                                Texts.Add(Box.Text & ": " & CStr(Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box)))
                                                Box.DialogResult = Answer
                                                Exit For
                                            ElseIf Box.AcceptButton IsNot Nothing Then
                                                ' Clicked after this tick, so that a MessageBox it opens meets the next one.
                                                Dim Choice As Button = CType(If(FileName Is Nothing, Box.CancelButton, Box.AcceptButton), Button)
                                                If FileName IsNot Nothing Then Box.ActiveControl.Text = FileName
                                                Box.BeginInvoke(New Action(AddressOf Choice.PerformClick))
                                                Exit For
                                            End If
                                        Next
                                    End Sub
            Ticker.Start()
            Action()
        End Using
        Return Texts
    End Function

    ' The texts of the tray icons' balloons on screen.
    Friend Function Balloons() As IEnumerable(Of String)
        Return Application.OpenForms.Cast(Of Form)().Where(Function(Balloon) Balloon.Visible AndAlso Balloon.GetType().Name = "BalloonWindow").Select(Function(Balloon) Balloon.Text)
    End Function

    ' Pumps the forms' messages until Condition holds, for 20 seconds at most.
    Friend Function WaitFor(ByVal Condition As Func(Of Boolean)) As Boolean
        Dim Deadline As Date = Now.AddSeconds(20)
        Do Until Condition() OrElse Now > Deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return Condition()
    End Function

End Module
