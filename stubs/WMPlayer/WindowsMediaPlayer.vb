' Stand-in for the sound device: Windows Media Player ("WMPlayer.OCX"). There is no sound device here, so it finds
' the file and prints what it plays and stops. It must lie in the program's folder for CreateObject to find it.

<ProgId("WMPlayer.OCX")>
Public Class WindowsMediaPlayer

    Public Property URL As String
    Public ReadOnly Property controls As New PlayerControls(Me)

End Class

Public Class PlayerControls
    Private ReadOnly player As WindowsMediaPlayer

    Friend Sub New(player As WindowsMediaPlayer)
        Me.player = player
    End Sub

    Public Sub play()
        If File.Exists(player.URL) Then
            Console.WriteLine($"WMPlayer: playing {player.URL} ({New FileInfo(player.URL).Length} bytes)")
        Else
            Console.WriteLine($"WMPlayer: cannot find {player.URL}")
        End If
    End Sub

    Public Sub [stop]()
        Console.WriteLine($"WMPlayer: stopped {player.URL}")
    End Sub

End Class
