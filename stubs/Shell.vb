' Stand-in for Microsoft.VisualBasic's Interaction.Shell, compiled into the program: under Mono that one refuses
' a program file without the execute bit, as PDL_OS.exe is when the program unpacks it.
Module ShellStandIn

    Function Shell(ByVal PathName As String, ByVal Style As AppWinStyle) As Integer
        Return Process.Start(PathName).Id
    End Function

End Module
