Namespace Log

    ''' <summary>
    ''' 消息类型
    ''' </summary>
    Public Enum MsgType
        Information
        Err
    End Enum

    Public Class IM_Log

        ''' <summary>
        ''' 以消息框显示消息，图标随消息类型
        ''' </summary>
        Public Shared Sub Showlog(message As String, type As MsgType)
            ' MessageBox.Show is modal, so this returns only when the box is closed. Only Err gets
            ' the error title and icon; any other value shows as information.
            If type = MsgType.Err Then
                MessageBox.Show(message, "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(message, "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Sub

    End Class

End Namespace
