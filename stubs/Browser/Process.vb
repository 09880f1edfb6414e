' Stand-in for the web browser that 点击申请账号 opens with Process.Start(address). Mono can't open an address on
' Linux (its shell-execute gives up before it tries xdg-open), so this class, which VB finds before the imported
' System.Diagnostics.Process, prints the address it would open, as the player stand-in prints what it plays.

Public NotInheritable Class Process

    Public Shared Function Start(fileName As String) As System.Diagnostics.Process
        Console.WriteLine($"Browser: opening {fileName}")
        Return Nothing
    End Function

End Class
