Imports System.Net
Imports System.Text
Imports System.Web.Script.Serialization
Imports System.Xml.Linq

Namespace BaiduAi

    ''' <summary>
    ''' 百度语音 REST 接口：取令牌、语音识别、语音合成，以及用 Windows Media Player 播放
    ''' </summary>
    Public Class IM_BaiduAiPlat

        ' 令牌、识别与合成服务的地址，由 LoadApp 从配置文件读入
        Private Shared TokenUrl, AsrUrl, TtsUrl As String
        ''' <summary>
        ''' Created on the first Play and shared with Stop; its calls are late-bound, which needs
        ''' Option Strict Off.
        ''' </summary>
        Private Shared Player As Object
        ''' <summary>
        ''' A recognition request holds the whole audio as base64, which can exceed the serializer's
        ''' default limit of 2,097,152 characters, so the limit is lifted.
        ''' </summary>
        Private Shared ReadOnly Json As New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
        Private Shared ReadOnly Cuid As String = Environment.MachineName

        Private ReadOnly app_key, secret_key As String
        ''' <summary>
        ''' Nothing until the first request; GetToken then keeps it for the instance's life and
        ''' never fetches another.
        ''' </summary>
        Private token As String

        ''' <summary>
        ''' app_id names the application; the REST calls need only its app_key and secret_key.
        ''' </summary>
        Public Sub New(app_id As String, app_key As String, secret_key As String)
            Me.app_key = app_key
            Me.secret_key = secret_key
        End Sub

        ''' <summary>
        ''' 读程序目录下的 &lt;name&gt;.xml：应用的 app_id、app_key、secret_key 与三个服务地址
        ''' </summary>
        Public Shared Function LoadApp(name As String) As MD_BaiduAiPlat
            ' Element gives Nothing for a missing child, so a file lacking any of the six elements
            ' throws NullReferenceException on .Value.
            Dim app = XElement.Load(IO.Path.Combine(Path.IM_AppPath.GetPath, name & ".xml"))
            ' The URLs are Shared: every instance uses the ones from the latest LoadApp, and
            ' requests made before any LoadApp have no address.
            TokenUrl = app.Element("token_url").Value
            AsrUrl = app.Element("asr_url").Value
            TtsUrl = app.Element("tts_url").Value
            Return New MD_BaiduAiPlat With {.app_id = app.Element("app_id").Value, .app_key = app.Element("app_key").Value, .secret_key = app.Element("secret_key").Value}
        End Function

        ''' <summary>
        ''' 识别音频文件，返回识别的文本；失败时返回错误信息
        ''' </summary>
        Public Function DoAsr(asr As MD_ASR) As String
            Try
                Dim speech = File.ReadAllBytes(asr.filePath)
                ' Rate and channel are always 16000 and 1, whatever the file holds, and len is the
                ' raw byte count, not the base64 length. GetToken runs here, so a token failure
                ' throws before anything is posted.
                Dim request As New Dictionary(Of String, Object) From {
                    {"format", asr.format.ToLower()}, {"rate", 16000}, {"channel", 1}, {"cuid", Cuid}, {"token", GetToken(asr.Timeout)},
                    {"dev_pid", asr.dev_pid}, {"speech", Convert.ToBase64String(speech)}, {"len", speech.Length}}
                Dim answer = ReadJson(Post(AsrUrl, "application/json", Encoding.UTF8.GetBytes(Json.Serialize(request)), asr.Timeout).Body)
                ' Any non-zero err_no comes back as "code：message" through the same String return
                ' as recognized text.
                If CInt(answer("err_no")) <> 0 Then Return $"{answer("err_no")}：{answer("err_msg")}"
                ' result is a JSON array of strings. It is read through IEnumerable, whatever list
                ' type the serializer builds, and joined with no separator, so ["ab", "c"] gives
                ' "abc".
                Return String.Join("", CType(answer("result"), IEnumerable).Cast(Of Object)())
            Catch ex As Exception
                Return ex.Message
            End Try
        End Function

        ''' <summary>
        ''' 合成一行文本，写入 tts.SaveFileName；失败时返回 False
        ''' </summary>
        Public Function DoTts(tts As MD_TTS) As Boolean
            Dim audio = Synthesize(tts)
            If audio Is Nothing Then Return False
            File.WriteAllBytes(tts.SaveFileName, audio)
            Return True
        End Function

        ''' <summary>
        ''' 按顺序合成每一行，各用自己的参数，拼成一个文件；有一行失败即返回 False
        ''' </summary>
        Public Function DoAdvTts(ttsList As List(Of MD_TTS), SaveFileName As String) As Boolean
            Dim parts As New List(Of Byte())
            For Each tts In ttsList
                Dim audio = Synthesize(tts)
                ' Stops at the first failing line; the parts already made are dropped and no file
                ' is written.
                If audio Is Nothing Then Return False
                parts.Add(audio)
            Next
            ' Lines may use different aue values, but JoinAudio looks only at the first part to
            ' decide whether to merge WAV headers.
            File.WriteAllBytes(SaveFileName, JoinAudio(parts))
            Return True
        End Function

        Public Shared Sub Play(fileName As String)
            If Player Is Nothing Then Player = CreateObject("WMPlayer.OCX")
            Player.URL = fileName
            Player.controls.play()
        End Sub

        Public Shared Sub [Stop]()
            If Player IsNot Nothing Then Player.controls.stop()
        End Sub

        ''' <summary>
        ''' 合成一行，返回音频；服务答以错误、连不上或令牌取不到时返回 Nothing
        ''' </summary>
        Private Function Synthesize(tts As MD_TTS) As Byte()
            Try
                Dim form = $"tex={Uri.EscapeDataString(tts.Txt)}&tok={Uri.EscapeDataString(GetToken(tts.Timeout))}&cuid={Cuid}&ctp=1&lan=zh" &
                    $"&spd={tts.spd}&pit={tts.pit}&vol={tts.vol}&per={tts.per}&aue={tts.aue}"
                Dim answer = Post(TtsUrl, "application/x-www-form-urlencoded", Encoding.UTF8.GetBytes(form), tts.Timeout)
                If answer.Type.StartsWith("audio") Then Return answer.Body
            Catch ex As Exception
            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' 每个实例只取一次令牌；取不到时抛出带服务错误信息的异常
        ''' </summary>
        Private Function GetToken(timeout As Integer) As String
            If token Is Nothing Then
                Dim url = $"{TokenUrl}?grant_type=client_credentials&client_id={Uri.EscapeDataString(app_key)}&client_secret={Uri.EscapeDataString(secret_key)}"
                Dim answer = ReadJson(Post(url, "application/x-www-form-urlencoded", {}, timeout).Body)
                ' A reply without access_token throws with its error and error_description; DoAsr
                ' returns that message as its result, while Synthesize swallows it.
                If Not answer.ContainsKey("access_token") Then Throw New Exception($"{answer("error")}：{answer("error_description")}")
                token = answer("access_token")
            End If
            Return token
        End Function

        Private Shared Function ReadJson(body As Byte()) As Dictionary(Of String, Object)
            Return Json.Deserialize(Of Dictionary(Of String, Object))(Encoding.UTF8.GetString(body))
        End Function

        ''' <summary>
        ''' POST 一个请求，返回应答的内容类型与内容；错误状态（如 401）的应答也照样返回
        ''' </summary>
        Private Shared Function Post(url As String, contentType As String, body As Byte(), timeout As Integer) As (Type As String, Body As Byte())
            Dim request = CType(WebRequest.Create(url), HttpWebRequest)
            request.Method = "POST"
            request.ContentType = contentType
            request.Timeout = timeout
            request.ReadWriteTimeout = timeout
            Using stream = request.GetRequestStream()
                stream.Write(body, 0, body.Length)
            End Using
            Dim response As WebResponse
            Try
                response = request.GetResponse()
            Catch ex As WebException When ex.Response IsNot Nothing
                response = ex.Response
            End Try
            Using response
                Dim content As New MemoryStream()
                response.GetResponseStream().CopyTo(content)
                Return (response.ContentType, content.ToArray())
            End Using
        End Function

        ''' <summary>
        ''' 拼接各段音频。MP3、PCM 按顺序相接；WAV 只留第一段的文件头，RIFF 与 data 的长度改为全部数据之和
        ''' </summary>
        Private Shared Function JoinAudio(parts As List(Of Byte())) As Byte()
            ' 0 unless the first part is WAV; otherwise the length of its header up to the data,
            ' such as 44 for a file holding fmt and then data.
            Dim header = WavDataStart(parts(0))
            Using joined As New MemoryStream()
                joined.Write(parts(0), 0, header)
                For Each part In parts
                    Dim start = WavDataStart(part)
                    joined.Write(part, start, part.Length - start)
                Next
                Dim audio = joined.ToArray()
                If header > 0 Then
                    ' Two WAV parts of 44+1000 and 44+500 bytes give 1544 bytes. The RIFF size at
                    ' offset 4 becomes 1536, and the data size, the four bytes just before the
                    ' data, becomes 1500.
                    BitConverter.GetBytes(audio.Length - 8).CopyTo(audio, 4)
                    BitConverter.GetBytes(audio.Length - header).CopyTo(audio, header - 4)
                End If
                Return audio
            End Using
        End Function

        ''' <summary>
        ''' WAV 的 data 块内容的起点；不是 WAV 时为 0
        ''' </summary>
        Private Shared Function WavDataStart(audio As Byte()) As Integer
            ' A RIFF file opens with "RIFF", a size and a form type, so chunks begin at byte 12.
            If audio.Length < 12 OrElse Encoding.ASCII.GetString(audio, 0, 4) <> "RIFF" Then Return 0
            Dim chunk = 12
            Do While chunk + 8 <= audio.Length
                If Encoding.ASCII.GetString(audio, chunk, 4) = "data" Then Return chunk + 8
                Dim size = BitConverter.ToInt32(audio, chunk + 4)
                ' Each chunk is an 8-byte id and size, then its data padded to an even length. An
                ' fmt chunk of size 16 at 12 puts the next chunk at 36; a data chunk there returns
                ' 44.
                chunk += 8 + size + (size And 1)
            Loop
            Return 0
        End Function

    End Class

End Namespace
