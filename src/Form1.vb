Imports System.Net
Imports System.Xml


Public Class Form1

    ' Thread Execution State Flags
    <FlagsAttribute()>
    Public Enum ExecutionState As UInteger
        ES_SYSTEM_REQUIRED = &H1UI
    End Enum

    ' Keep System Awake API
    Private Declare Auto Function SetThreadExecutionState Lib "Kernel32.DLL" (ByVal esFlags As ExecutionState) As ExecutionState


    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ' GetWebPage Function
    Public Shared Function GetWebPage(ByVal URL As String) As String

        ' Object
        Dim Request As System.Net.HttpWebRequest
        Dim Response As System.Net.HttpWebResponse
        Dim Stream As System.IO.Stream
        Dim Reader As System.IO.StreamReader


        ' Request Web Page
        Request = WebRequest.Create(New Uri(URL))
        With Request
            .Method = "GET"
            .MaximumAutomaticRedirections = 4
            .MaximumResponseHeadersLength = 4
            .ContentLength = 0
        End With

        Reader = Nothing
        Response = Nothing

        ' Return Response
        GetWebPage = String.Empty

        Try
            ' Get Response
            Response = DirectCast(Request.GetResponse, System.Net.HttpWebResponse)

            ' Request Stream
            Stream = Response.GetResponseStream()
            Reader = New System.IO.StreamReader(Stream, System.Text.Encoding.UTF8)
            GetWebPage = Reader.ReadToEnd()

            ' Release Sources
            Response.Close()
            Reader.Close()
        Catch ex As Exception
            GetWebPage = String.Empty
        End Try
    End Function

    ' Check_Update Function
    Sub Check_Update()

        ' Declare
        Dim Curr_Version As String = Me.ProductVersion

        Try
            ' Download File XML 
            Dim xmlDoc As XmlDocument = New XmlDocument()
            xmlDoc.XmlResolver = Nothing
            xmlDoc.LoadXml(GetWebPage("http://product-site.example/monitey/Version.XML"))

            ' Get Value VERSION and INFO Form File XML 
            Dim Version As String = xmlDoc.SelectSingleNode("/*/VERSION").InnerText
            Dim Info As String = xmlDoc.SelectSingleNode("/*/INFO").InnerText

            ' Compare Version 
            If Not Curr_Version = Version Then

                ' Ask the user whether to update now.
                Dim response As Windows.Forms.DialogResult = MessageBox.Show("New Version Available: " & Version & Environment.NewLine & "Your Current Version: " & Curr_Version & Environment.NewLine & Environment.NewLine & "News :" & Info & Environment.NewLine & Environment.NewLine & "Want Update Now ?", "Confirmation", MessageBoxButtons.YesNo)

                If response = DialogResult.Yes Then
                    ' Download the new version.
                    System.Diagnostics.Process.Start("http://product-site.example/monitey/Monitey.exe")
                ElseIf response = DialogResult.No Then
                    ' Do nothing.

                End If

            End If

        Catch ex As Exception

        End Try


    End Sub

    ' ConnectionAvailable Function
    Sub ConnectionAvailable(ByVal strServer As String)

        ' Declare
        Dim objWebReq As Net.HttpWebRequest
        Dim objResp As Net.HttpWebResponse


        Try
            ' Set Form Request
            objWebReq = DirectCast(Net.WebRequest.Create(strServer), Net.HttpWebRequest)

            ' Set Timeout Request 
            objWebReq.Timeout = 10000

            ' Request Response
            objResp = DirectCast(objWebReq.GetResponse, Net.HttpWebResponse)

            If Net.HttpStatusCode.OK = objResp.StatusCode Then ' Success Ping
                ' Close http connection
                objResp.Close()

                ' Write The Report On The Form's Thread
                Me.Invoke(Sub()
                              ' Insert text to Report RichtexBox
                              RichTextBox1.AppendText(TextBox1.Text + " : Ping")

                              ' Change text color to Green, then back to Black
                              RichTextBox1.SelectionColor = Color.Green
                              RichTextBox1.AppendText(" - ONLINE")
                              RichTextBox1.SelectionColor = Color.Black
                              RichTextBox1.AppendText(Environment.NewLine + "     Date > " + Now)

                              ' Move to new Line
                              RichTextBox1.AppendText(Environment.NewLine)
                              RichTextBox1.ScrollToCaret()
                          End Sub)


            ElseIf objResp.StatusCode = System.Net.HttpStatusCode.NotFound Then ' Failed Ping
                ' Close http connection
                objResp.Close()

                ' Write The Report On The Form's Thread
                Me.Invoke(Sub()
                              ' Insert text to Report RichtexBox
                              RichTextBox1.AppendText(TextBox1.Text + " : Ping")

                              ' Change text color to Red, then back to Black
                              RichTextBox1.SelectionColor = Color.Red
                              RichTextBox1.AppendText(" - OFFLINE " + objResp.StatusCode.ToString())
                              RichTextBox1.SelectionColor = Color.Black
                              RichTextBox1.AppendText(Environment.NewLine + "     Date > " + Now)

                              ' Move to new Line
                              RichTextBox1.AppendText(Environment.NewLine)
                              RichTextBox1.ScrollToCaret()

                              ' Show Balloon To Sys-Tray
                              NotifyIcon1.ShowBalloonTip(1000, "Monitey Alert", "Monitoring connection error !!!", ToolTipIcon.Info)
                          End Sub)

            Else
                ' Close http connection
                objResp.Close()

            End If

        Catch ex As Exception

            ' Write The Report On The Form's Thread
            Me.Invoke(Sub()
                          ' Insert text to Report RichtexBox
                          RichTextBox1.AppendText(TextBox1.Text + " : Ping")

                          ' Change text color to Red, then back to Black
                          RichTextBox1.SelectionColor = Color.Red
                          RichTextBox1.AppendText(" - OFFLINE " + ex.Message)
                          RichTextBox1.SelectionColor = Color.Black
                          RichTextBox1.AppendText(Environment.NewLine + "     Date > " + Now)

                          ' Move to new Line
                          RichTextBox1.AppendText(Environment.NewLine)
                          RichTextBox1.ScrollToCaret()

                          ' Show Balloon To Sys-Tray
                          NotifyIcon1.ShowBalloonTip(1000, "Monitey Alert", ex.Message, ToolTipIcon.Info)
                      End Sub)

        End Try

    End Sub



    ' Click Maximaiz Form Event Function
    Private Sub ReturnWindow(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' Close System Tray 
        NotifyIcon1.Visible = False

        ' Show In Taskbar
        Me.ShowInTaskbar = True
        Me.Show()

    End Sub

    ' Click Websites Form Event Function
    Private Sub Btn_Websites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form2.Show()
    End Sub

    ' Thread For Monitoring
    Private MonitorThread As Threading.Thread

    ' Click Start-Button Function
    Private Sub Btn_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Interval In Minutes
        Dim Interval As Integer

        ' Reset System Idle Timer
        SetThreadExecutionState(ExecutionState.ES_SYSTEM_REQUIRED)

        ' Monitoring Start Source
        My.Settings.Monitor = True

        ' New Thread For Monitoring
        MonitorThread = New Threading.Thread(Sub()
                                                 Do While My.Settings.Monitor AndAlso MonitorThread Is Threading.Thread.CurrentThread ' Until Stop Or A New Start
                                                     ConnectionAvailable(Me.Invoke(Function() TextBox1.Text))
                                                     Threading.Thread.Sleep(60000 * Interval)
                                                 Loop
                                                 If Not My.Settings.Monitor Then
                                                     MonitorThread.Abort()
                                                 End If
                                             End Sub)

        If My.Computer.Network.IsAvailable = False Then ' Is There Connection To Internet ?
            MessageBox.Show("There's No Internt Connection, Check That! & Try Again...", "Monitey", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Exit Sub
        Else
            If TextBox1.Text = String.Empty Or TextBox1.Text.Length <= 7 Then ' Empty String Address Or String Length 
                MessageBox.Show("Server Address Empty or Invalid...", "Monitey", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            Else
                ' Check HTTP in String Address
                Dim Is_HTTP As String = TextBox1.Text.Substring(0, 7)
                If Is_HTTP.Contains("http://") = False Then
                    MessageBox.Show("Server Address Empty or Invalid..." & Environment.NewLine & "String address should be starting with http:// !!!", "Monitey", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If

            End If

            If IsNumeric(TextBox2.Text) = False OrElse CInt(TextBox2.Text) < 0 Then ' Empty Or Invalid Interval
                MessageBox.Show("Interval Empty or Invalid...", "Monitey", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            Interval = CInt(TextBox2.Text)

            If Interval = 0 Then ' If Interval = 0 Test Ping And Exit Sub
                ConnectionAvailable(TextBox1.Text)
                Exit Sub
            Else
                ' Disable and Enable Button
                Button4.Enabled = True
                Button3.Enabled = False
                Button3.Text = "Monitoring..."

            End If

            If MonitorThread.IsAlive = False Then ' Is Thread Not Running ?
                MonitorThread.IsBackground = True ' Ends With The Program
                MonitorThread.Start()
            End If

        End If

    End Sub

    ' Load Form Function Event
    Private Sub LoadMainForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Run Once: Mono Raises Load Again Whenever ShowInTaskbar Changes
        Static Loaded As Boolean
        If Loaded Then Exit Sub
        Loaded = True

        ' Check Update
        Check_Update()

        ' Close System Tray 
        NotifyIcon1.Visible = False

        ' Disable Maximaiz 
        Me.MaximizeBox = False

        ' Check Cross Thread
        Control.CheckForIllegalCrossThreadCalls = False

        ' Disable And Enable Button
        Button4.Enabled = False

    End Sub

    ' Click Stop Button Function Event
    Private Sub Btn_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        My.Settings.Monitor = False
        Button3.Enabled = True
        Button4.Enabled = False
        Button3.Text = "Start"
    End Sub

    ' Click Clear Report Button Function Event
    Private Sub Btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        RichTextBox1.Text = String.Empty
    End Sub

    ' Click Save Report Button Function Event
    Private Sub SaveReport(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim SaveFileDialog1 As New SaveFileDialog
        SaveFileDialog1.Filter = "TXT files (*.txt)|*.txt"
        SaveFileDialog1.CheckPathExists = True
        SaveFileDialog1.Title = "Save"

        If SaveFileDialog1.ShowDialog(Me) <> DialogResult.OK Then Exit Sub

        Dim writer As System.IO.StreamWriter
        Try
            writer = System.IO.File.CreateText(SaveFileDialog1.FileName)
            writer.Write(RichTextBox1.Text)
            writer.Flush()
            writer.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Monitey", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try


    End Sub

    ' Load Form Function Event
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ' Click MinimizeToTray Button 
    Private Sub MinimizeToSystemTray(sender As System.Object, e As System.EventArgs) Handles MinimizeToTrayToolStripMenuItem1.Click

        Try

            NotifyIcon1.Visible = True
            Me.ShowInTaskbar = False
            Me.Hide()
            NotifyIcon1.ShowBalloonTip(1000, "Monitey", "Minimize To System Tray", ToolTipIcon.Info)

        Catch ex As Exception

        End Try

    End Sub

    ' Click Quit Button 
    Private Sub QuitApp(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem1.Click

        End

    End Sub

    ' Click Manual Button 
    Private Sub ShowManual(sender As System.Object, e As System.EventArgs) Handles ManualToolStripMenuItem1.Click
        System.Diagnostics.Process.Start("http://product-site.example/monitey/Help.htm")
    End Sub

    ' Click OnlineHelp Button 
    Private Sub ShowOnlineHelp(sender As System.Object, e As System.EventArgs) Handles OnlineHelpToolStripMenuItem1.Click
        System.Diagnostics.Process.Start("http://product-site.example/monitey/ContactUs.htm")
    End Sub

    ' Click RequestAFeature Button 
    Private Sub RequestAFeature(sender As System.Object, e As System.EventArgs) Handles RequestAFeatureToolStripMenuItem1.Click
        System.Diagnostics.Process.Start("http://www.product-site.example/monitey/RequestAFeature.htm")
    End Sub

End Class
