Namespace BaiduAi

    ''' <summary>
    ''' 语音识别参数
    ''' </summary>
    Public Class MD_ASR
        Public Property filePath As String
        ''' <summary>
        ''' Sent lower-cased as the request's format field, so "WAV" and "wav" give the same
        ''' request.
        ''' </summary>
        Public Property format As String
        Public Property dev_pid As Integer
        ''' <summary>请求超时（毫秒）</summary>
        Public Property Timeout As Integer
    End Class

    ''' <summary>
    ''' 语音合成参数，一行待合成文本
    ''' </summary>
    Public Class MD_TTS
        Public Property Txt As String
        Public Property per As Integer
        ''' <summary>
        ''' Not sent in any request made by IM_BaiduAiPlat; per alone goes into the synthesis form.
        ''' </summary>
        Public Property perStr As String
        Public Property spd As Integer
        Public Property pit As Integer
        Public Property vol As Integer
        Public Property aue As Integer
        ''' <summary>请求超时（毫秒）</summary>
        Public Property Timeout As Integer
        ''' <summary>
        ''' Read only by DoTts; DoAdvTts writes to its own SaveFileName argument and ignores this
        ''' one on each line.
        ''' </summary>
        Public Property SaveFileName As String
    End Class

    ''' <summary>
    ''' 百度 AI 开放平台的应用
    ''' </summary>
    Public Class MD_BaiduAiPlat
        Public Property app_id As String
        Public Property app_key As String
        Public Property secret_key As String
    End Class

End Namespace
