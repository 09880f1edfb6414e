' Stand-in for Baidu's speech REST service, which can't be reached here. It listens on 127.0.0.1 and answers the
' token, recognition and synthesis addresses in Baidu's shapes, for the one app key and secret given at its start.
' Synthesis is done by espeak-ng and sox, recognition by sox and pocketsphinx_continuous with its US-English model.
Imports System.Diagnostics
Imports System.Net
Imports System.Text
Imports System.Threading
Imports System.Web.Script.Serialization

Public Class SpeechServer
    Private Shared ReadOnly Json As New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
    Private ReadOnly appKey, secretKey As String
    Private ReadOnly token As String = Guid.NewGuid().ToString("N")

    Private Sub New(appKey As String, secretKey As String)
        Me.appKey = appKey
        Me.secretKey = secretKey
    End Sub

    ''' <summary>usage: BaiduSpeechServer.exe port app_key secret_key</summary>
    Public Shared Sub Main(args As String())
        Start(CInt(args(0)), args(1), args(2))
        Console.WriteLine($"Baidu speech stand-in on http://127.0.0.1:{args(0)}/")
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Answers requests on a background thread, one at a time.</summary>
    Public Shared Sub Start(port As Integer, appKey As String, secretKey As String)
        Dim server As New SpeechServer(appKey, secretKey)
        Dim listener As New HttpListener()
        listener.Prefixes.Add($"http://127.0.0.1:{port}/")
        listener.Start()
        Dim worker As New Thread(Sub()
                                   Do
                                       Dim context = listener.GetContext()
                                       Try
                                           server.Answer(context)
                                       Catch ex As Exception ' a request the listener already answered, or a client gone
                                           Console.Error.WriteLine(ex.Message)
                                       End Try
                                   Loop
                               End Sub) With {.IsBackground = True}
        worker.Start()
    End Sub

    Private Sub Answer(context As HttpListenerContext)
        Dim body As Byte()
        Using content As New MemoryStream()
            context.Request.InputStream.CopyTo(content)
            body = content.ToArray()
        End Using
        Dim answer As (Status As Integer, Type As String, Body As Byte())
        Try
            Select Case context.Request.Url.AbsolutePath
                Case "/oauth/2.0/token"
                    answer = GiveToken(context.Request.QueryString)
                Case "/server_api"
                    answer = Recognize(Json.Deserialize(Of Dictionary(Of String, Object))(Encoding.UTF8.GetString(body)))
                Case "/text2audio"
                    answer = Synthesize(ParseForm(Encoding.UTF8.GetString(body)))
                Case Else
                    answer = JsonAnswer(404, New With {.error = "not_found"})
            End Select
        Catch ex As Exception
            answer = JsonAnswer(500, New With {.err_no = 3303, .err_msg = ex.Message})
        End Try
        context.Response.StatusCode = answer.Status
        context.Response.ContentType = answer.Type
        context.Response.OutputStream.Write(answer.Body, 0, answer.Body.Length)
        context.Response.Close()
    End Sub

    ''' <summary>
    ''' grant_type is not checked here; Baidu's token endpoint rejects a request whose grant_type
    ''' isn't client_credentials.
    ''' </summary>
    Private Function GiveToken(query As Specialized.NameValueCollection) As (Integer, String, Byte())
        If query("client_id") <> appKey OrElse query("client_secret") <> secretKey Then
            Return JsonAnswer(401, New With {.error = "invalid_client", .error_description = "unknown client id or secret"})
        End If
        Return JsonAnswer(200, New With {.access_token = token, .expires_in = 2592000})
    End Function

    ''' <summary>Turns the speech into a 16 kHz mono wav with sox (pcm is taken as 16 kHz 16-bit mono), then recognizes it.</summary>
    Private Function Recognize(request As Dictionary(Of String, Object)) As (Integer, String, Byte())
        If CStr(request("token")) <> token Then Return JsonAnswer(200, New With {.err_no = 3302, .err_msg = "authentication failed."})
        Dim work = WorkFolder()
        Try
            ' dev_pid, rate, channel, len and cuid are ignored here, so every request uses the one
            ' model, while Baidu picks the recognition model and language from dev_pid.
            Dim format = CStr(request("format"))
            Dim speech = Path.Combine(work, "speech." & format)
            File.WriteAllBytes(speech, Convert.FromBase64String(CStr(request("speech"))))
            Dim rawType = If(format = "pcm", "-t raw -r 16000 -e signed -b 16 -c 1 ", "")
            If Run("sox", $"{rawType}""{speech}"" -r 16000 -c 1 -b 16 ""{work}/speech16k.wav""").Code <> 0 Then
                Return JsonAnswer(200, New With {.err_no = 3301, .err_msg = "speech quality error."})
            End If
            Dim text = Run("pocketsphinx_continuous", $"-infile ""{work}/speech16k.wav"" -logfn /dev/null").Output.Trim()
            If text = "" Then Return JsonAnswer(200, New With {.err_no = 3301, .err_msg = "no speech found."})
            Return JsonAnswer(200, New With {.err_no = 0, .err_msg = "success.", .result = {text}})
        Finally
            Directory.Delete(work, True)
        End Try
    End Function

    ''' <summary>espeak-ng speaks tex with per's voice and spd, pit, vol; sox converts it to aue's format.</summary>
    Private Function Synthesize(form As Dictionary(Of String, String)) As (Integer, String, Byte())
        If form("tok") <> token Then Return JsonAnswer(200, New With {.err_no = 502, .err_msg = "access token invalid or no longer valid"})
        If form("tex").Trim() = "" Then Return JsonAnswer(200, New With {.err_no = 501, .err_msg = "tex is empty"})
        ' per above 4 falls back to the last voice here; Baidu's service offers further voices
        ' under higher per numbers.
        Dim voice = {"cmn+f3", "cmn", "cmn", "cmn+m3", "cmn+f4"}(Math.Min(CInt(form("per")), 4))
        Dim work = WorkFolder()
        Try
            File.WriteAllText(Path.Combine(work, "text.txt"), form("tex"))
            Run("espeak-ng", $"-v {voice} -s {100 + CInt(form("spd")) * 15} -p {CInt(form("pit")) * 11} -a {CInt(form("vol")) * 20} -w ""{work}/speech.wav"" -f ""{work}/text.txt""")
            Dim target = {("mp3", "-t mp3", "audio/mp3"), ("pcm", "-r 16000 -c 1 -b 16 -e signed -t raw", "audio/basic;codec=pcm;rate=16000;channel=1"),
                          ("pcm", "-r 8000 -c 1 -b 16 -e signed -t raw", "audio/basic;codec=pcm;rate=8000;channel=1"), ("wav", "-r 16000 -c 1 -b 16 -t wav", "audio/wav")}(
                          CInt(form("aue")) - 3)
            If Run("sox", $"""{work}/speech.wav"" {target.Item2} ""{work}/out.{target.Item1}""").Code <> 0 Then
                Return JsonAnswer(200, New With {.err_no = 503, .err_msg = "synthesis failed"})
            End If
            Return (200, target.Item3, File.ReadAllBytes($"{work}/out.{target.Item1}"))
        Finally
            Directory.Delete(work, True)
        End Try
    End Function

    Private Shared Function JsonAnswer(status As Integer, value As Object) As (Integer, String, Byte())
        Return (status, "application/json", Encoding.UTF8.GetBytes(Json.Serialize(value)))
    End Function

    Private Shared Function ParseForm(body As String) As Dictionary(Of String, String)
        Return body.Split({"&"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(pair) pair.Split({"="c}, 2)).ToDictionary(
            Function(pair) pair(0), Function(pair) Uri.UnescapeDataString(If(pair.Length > 1, pair(1), "").Replace("+", " ")))
    End Function

    Private Shared Function WorkFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "baidu-speech-" & Guid.NewGuid().ToString("N"))).FullName
    End Function

    Private Shared Function Run(program As String, arguments As String) As (Code As Integer, Output As String)
        Dim info As New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using process = Diagnostics.Process.Start(info)
            Dim errors = process.StandardError.ReadToEndAsync()
            Dim output = process.StandardOutput.ReadToEnd()
            process.WaitForExit()
            Return (process.ExitCode, output)
        End Using
    End Function

End Class
