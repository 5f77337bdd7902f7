''' <summary>
''' On load, it points the WebBrowser1 control at code.htm in the application's startup folder.
''' </summary>
Public Class pdlcode

    Private Sub pdlcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dir As String = Application.StartupPath

        WebBrowser1.Navigate(dir & "/code.htm")
    End Sub
End Class
