Namespace FileSystem.[Date]

    Public Class IM_JsDate

        ''' <summary>
        ''' 当前时间，可用于文件名，精确到 0.1 微秒
        ''' </summary>
        Public Shared Function GetNowDateTimeExStr() As String
            ' Gives 21 digits with no separators: 14 for the date and time to the second, then
            ' seven for the fraction.
            Return DateTime.Now.ToString("yyyyMMddHHmmssfffffff")
        End Function

    End Class

End Namespace
