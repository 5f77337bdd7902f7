' Converts a chosen .binx file into a .pdl file by running a helper tool that is written to disk
' from the program's resources. The load handler writes the helpers into the working directory
' first. The user then picks a file, and the convert handler passes its quoted path and a bare
' output name to SkyBinTool.exe, waits for it to exit, and renames the resulting .bin to .pdl.
' Menu items close the form, open other forms, or start PDL_OS.exe from that same directory.
Imports System.IO


Public Class convertbinx

    ''' <summary>
    ''' Helper tools are unpacked into the current working directory when missing or when they differ
    ''' from the program's own copy, so only a file that matches it is kept as is.
    ''' </summary>
    Private Sub convertbinx_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' OrElse matters here: ReadAllBytes runs only when the file exists, so a missing file goes
        ' straight to the write instead of throwing.
        If File.Exists("cecho.exe") = False OrElse Not File.ReadAllBytes("cecho.exe").SequenceEqual(My.Resources.cecho) Then
            System.IO.File.WriteAllBytes("cecho.exe", My.Resources.cecho)
        End If

        If File.Exists("SkyBinTool.exe") = False OrElse Not File.ReadAllBytes("SkyBinTool.exe").SequenceEqual(My.Resources.SkyBinTool) Then
            System.IO.File.WriteAllBytes("SkyBinTool.exe", My.Resources.SkyBinTool)

        End If
        If File.Exists("SkyUpdate.ocx") = False OrElse Not File.ReadAllBytes("SkyUpdate.ocx").SequenceEqual(My.Resources.SkyUpdate) Then
            System.IO.File.WriteAllBytes("SkyUpdate.ocx", My.Resources.SkyUpdate)

        End If
        If File.Exists("SkyWrapper.dll") = False OrElse Not File.ReadAllBytes("SkyWrapper.dll").SequenceEqual(My.Resources.SkyWrapper) Then
            System.IO.File.WriteAllBytes("SkyWrapper.dll", My.Resources.SkyWrapper)

        End If
        If File.Exists("PDL_OS.exe") = False OrElse Not File.ReadAllBytes("PDL_OS.exe").SequenceEqual(My.Resources.PDL_OS) Then
            System.IO.File.WriteAllBytes("PDL_OS.exe", My.Resources.PDL_OS)

        End If

    End Sub
    Private _sbinxpath As String

    Private Property sbinxpath() As String
        Get

            Return _sbinxpath
        End Get
        Set(ByVal value As String)
            _sbinxpath = value
        End Set
    End Property

    Private Sub choosebinxbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles choosebinxbtn.Click
        selectbinx.Filter = "BINX File | *.binx"


        If selectbinx.ShowDialog() = DialogResult.OK Then
            ' The chosen path is kept only in the choosebinx text box, which convert_Click reads
            ' back.
            choosebinx.Text = selectbinx.FileName

        End If
    End Sub



    Private Sub convert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles convert.Click
        Dim proc As Process

        Dim pinfo As ProcessStartInfo

        Dim fbinx As String = choosebinx.Text
        Dim sfileext As String
        Dim lastslash As Integer

        ' If there is no backslash, LastIndexOf gives -1 and Substring(0) keeps the whole text.
        ' For example, "C:\data\fw.binx" becomes "fw.binx", then fname "fw", sbin "fw.bin" and
        ' spdl "fw.pdl".
        lastslash = fbinx.LastIndexOf("\")
        sfileext = fbinx.Substring(lastslash + 1)

        Dim fname As String = System.IO.Path.GetFileNameWithoutExtension(sfileext)
        Dim sbin As String = String.Join(".", fname, "bin")
        Dim spdl As String = String.Join(".", fname, "pdl")
        ' The quotes keep a path that contains spaces together as a single argument.
        Dim sfqbinx As String = ControlChars.Quote & fbinx & ControlChars.Quote


        proc = New Process()
        ' The output argument is a bare file name with no folder.
        pinfo = New ProcessStartInfo("SkyBinTool.exe", sfqbinx & " " & ControlChars.Quote & sbin & ControlChars.Quote)

        proc.StartInfo = pinfo
        proc.Start()
        ' Waiting for exit ensures the rename runs only after the tool has finished. Without it,
        ' the rename could look for the .bin file too early.
        proc.WaitForExit()
        proc.Dispose()
        ' Neither name has a folder, so both resolve against the current working directory.
        ' RenameFile throws if the .bin file is absent or the .pdl name already exists; that error is shown instead.
        Try
            My.Computer.FileSystem.RenameFile(sbin, spdl)
        Catch ex As IOException
            MsgBox(ex.Message)
            Return
        End Try
        ' This is reached only when the rename did not throw.
        MsgBox(" Hoan tat")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.toolsite.example")
    End Sub

    Private Sub QuitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Each click creates a new instance, so repeated clicks open several windows.
        Dim newabout As New gioithieuf2
        newabout.Show()
    End Sub

    Private Sub PDLOSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDLOSToolStripMenuItem.Click

    End Sub

    Private Sub RunPDLOSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunPDLOSToolStripMenuItem.Click
        ' Shell starts the program from the working directory, minimized with focus, and returns
        ' without waiting for it.
        Shell("PDL_OS.exe", AppWinStyle.MinimizedFocus)

    End Sub

    Private Sub CodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodeToolStripMenuItem.Click
        Dim newpdlcode As New pdlcode
        newpdlcode.Show()

    End Sub
End Class
