' Stand-in for the maker's PDL_OS.exe flasher, which drives a phone and can't be had: it only opens one window titled PDL_OS.
Module PDL_OS

    Sub Main()
        System.Windows.Forms.Application.Run(New System.Windows.Forms.Form With {.Text = "PDL_OS"})
    End Sub

End Module
