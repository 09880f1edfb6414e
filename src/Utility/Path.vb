Namespace Path

    Public Class IM_AppPath

        ''' <summary>
        ''' 程序所在目录，末尾不带分隔符
        ''' </summary>
        Public Shared ReadOnly Property GetPath As String
            Get
                ' BaseDirectory normally ends with a separator; trimming it keeps callers that add
                ' their own separator from doubling it.
                Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
            End Get
        End Property

        ''' <summary>
        ''' 目录不存在时创建
        ''' </summary>
        Public Shared Sub IsExistAndCreate(folder As String)
            ' CreateDirectory also makes any missing parent folders.
            If Not Directory.Exists(folder) Then Directory.CreateDirectory(folder)
        End Sub

    End Class

End Namespace
