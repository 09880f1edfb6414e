Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Diagnostics

''' <summary>
''' Drives MainForm as a user does, with Baidu's speech stand-in on a free local port behind it. Message boxes and the
''' open-file dialog are answered from a timer on the test's own thread, which ticks inside their modal loops.
''' </summary>
Public Module FormDriver
    Public Const AppKey = "test-key", SecretKey = "test-secret"
    Public ReadOnly ProgramFolder As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly ExportFolder As String = Path.Combine(ProgramFolder, "Export", "BaiDuAi", "TtsOutPut")
    Private port As Integer

    ''' <summary>Starts the stand-in once, writes the settings beside the program to point at it, and opens the form.</summary>
    Public Function OpenForm(Optional secret As String = SecretKey) As Asr.MainForm
        If port = 0 Then
            Dim probe As New TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            port = CType(probe.LocalEndpoint, IPEndPoint).Port
            probe.Stop()
            BaiduSpeechServer.SpeechServer.Start(port, AppKey, SecretKey)
        End If
        Dim url = $"http://127.0.0.1:{port}"
        File.WriteAllText(Path.Combine(ProgramFolder, "BaiduAiPlat.xml"), $"<BaiduAiPlat><app_id>1</app_id><app_key>{AppKey}</app_key>" &
            $"<secret_key>{secret}</secret_key><token_url>{url}/oauth/2.0/token</token_url><asr_url>{url}/server_api</asr_url><tts_url>{url}/text2audio</tts_url></BaiduAiPlat>")
        Dim form As New Asr.MainForm()
        form.Show()
        Return form
    End Function

    Public Function Find(Of T As Control)(form As Form, name As String) As T
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>Clicks the named button and returns the messages it shows; an open-file dialog is given fileNames.</summary>
    Public Function Press(form As Form, name As String, Optional fileNames As String = Nothing) As List(Of String)
        Return Answering(Sub() Find(Of Button)(form, name).PerformClick(), fileNames)
    End Function

    ''' <summary>Runs the action and returns what it printed to the console, as the stand-ins report there.</summary>
    Public Function Printed(action As Action) As String
        Using output As New StringWriter()
            Console.SetOut(output)
            action()
            Console.SetOut(New StreamWriter(Console.OpenStandardOutput()) With {.AutoFlush = True})
            Return output.ToString()
        End Using
    End Function

    ''' <summary>Sets the voice, speed and text, and adds the line through the form's own button.</summary>
    Public Sub AddLine(form As Form, voice As Integer, line As String, Optional speed As Integer = 5)
        Find(Of DevExpress.XtraEditors.ImageComboBoxEdit)(form, "perBox").SelectedIndex = voice
        Find(Of DevExpress.XtraEditors.TrackBarControl)(form, "spdBox").Value = speed
        Find(Of DevExpress.XtraEditors.MemoEdit)(form, "TxtBox").Text = line
        Press(form, "DoAddParamBtn")
    End Sub

    Public Function Answering(action As Action, Optional fileNames As String = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each window In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                        Dim message = window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If message IsNot Nothing Then
                            messages.Add(CStr(message.GetValue(window)))
                            window.Close()
                        Else
                            window.Controls.OfType(Of ComboBox)().First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = fileNames
                            window.Controls.OfType(Of Button)().First(Function(button) button.Text = "Open").PerformClick()
                        End If
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return messages
    End Function

    ''' <summary>Raises a control's own event handler, such as OnMouseClick or OnKeyDown, as WinForms does for the user.</summary>
    Public Function Raise(control As Control, handler As String, e As EventArgs) As List(Of String)
        Return Answering(Sub() control.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e}))
    End Function

    ''' <summary>The audio's length in seconds as sox reads it.</summary>
    Public Function Seconds(audioFile As String) As Double
        Using soxi = Process.Start(New ProcessStartInfo("soxi", $"-D ""{audioFile}""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return Double.Parse(soxi.StandardOutput.ReadToEnd(), Globalization.CultureInfo.InvariantCulture)
        End Using
    End Function
End Module
