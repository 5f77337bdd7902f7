' Stand-in for the maker's SkyBinTool.exe, which can't be had. Called as SkyBinTool.exe "<binx path>" "<name>.bin".
' The BINX layout is the maker's and not known here, so the .bin file is written from the .binx file's bytes as they are.
Module SkyBinTool

    Function Main(ByVal args As String()) As Integer
        If args.Length < 2 OrElse Not System.IO.File.Exists(args(0)) Then
            Console.Error.WriteLine("SkyBinTool: no BINX file")
            Return 1
        End If
        System.IO.File.WriteAllBytes(args(1), System.IO.File.ReadAllBytes(args(0)))
        Return 0
    End Function

End Module
