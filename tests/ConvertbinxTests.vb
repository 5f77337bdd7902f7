Imports Binxtopdl13

' Each test opens the program's main window through My.Forms, as the program does, in an empty current directory,
' and runs its handlers as a click runs them.
Public Class ConvertbinxTests
    Implements IDisposable

    ''' <summary>
    ''' Captured when the instance is built, before the constructor changes the current directory,
    ''' so Dispose can put it back.
    ''' </summary>
    Private ReadOnly startDir As String = Environment.CurrentDirectory
    ''' <summary>
    ''' A random name under the temp path gives each test instance its own directory, which Dispose
    ''' deletes with everything in it.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Every timer that WhenModalOpens makes is kept here, so Dispose can stop those still ticking
    ''' because no modal window ever opened.
    ''' </summary>
    Private ReadOnly timers As New List(Of Timer)

    ''' <summary>
    ''' Making the new directory current means the files the program unpacks or writes by relative
    ''' name land there, and the tests read them back by the same relative names.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(dir)
        Environment.CurrentDirectory = dir
    End Sub

    ''' <summary>
    ''' Timers go first so none can tick during a later test; clearing the default instance makes
    ''' the next ShowMain build a fresh window; the old directory is made current again before the
    ''' test directory is deleted.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        timers.ForEach(Sub(t) t.Dispose())
        Binxtopdl13.My.Forms.convertbinx = Nothing
        Environment.CurrentDirectory = startDir
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Reading My.Forms.convertbinx creates the default instance on first use. As the Start tests
    ''' check, showing it is enough to unpack the helper tools into the current directory.
    ''' </summary>
    Private Shared Function ShowMain() As convertbinx
        Dim main As convertbinx = Binxtopdl13.My.Forms.convertbinx
        main.Show()
        Return main
    End Function

    ' Closes the next modal window (message box or dialog) once it is open, after handing it to act; what it
    ' closed is added to the list that is returned.
    Private Function WhenModalOpens(Optional act As Action(Of Form) = Nothing) As List(Of Form)
        ' The list is returned empty and filled later by Tick, so a caller reads it only after the
        ' click that opened the modal window has returned.
        Dim seen As New List(Of Form)
        ' A Windows Forms timer ticks on the UI thread, and a modal window's message loop keeps
        ' pumping, so Tick runs while the click is blocked inside ShowDialog.
        Dim timer As New Timer With {.Interval = 200}
        timers.Add(timer)
        AddHandler timer.Tick,
            Sub()
                ' The main window is shown modeless, so only a message box or dialog can match
                ' here.
                Dim modal As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                If modal Is Nothing Then Return
                ' Stopping first means each call handles one modal window; a test that expects two
                ' must call this twice.
                timer.Stop()
                seen.Add(modal)
                If act IsNot Nothing Then act(modal)
                ' act may already have closed the window, for example by clicking Open.
                If Not modal.IsDisposed Then modal.Close()
            End Sub
        timer.Start()
        Return seen
    End Function

    ' Mono starts a program file as "mono PDL_OS.exe", so the process is known by its command line, once it has one.
    Private Shared Function CommandLine(p As Process) As String
        ' The file holds the arguments separated by NUL characters, so Contains finds PDL_OS.exe
        ' inside any one of them.
        Return File.ReadAllText("/proc/" & p.Id & "/cmdline")
    End Function

    ''' <summary>
    ''' GetField returns Nothing when the form has no msgbox_text field, and GetValue then throws,
    ''' so this works only on the message box form.
    ''' </summary>
    Private Shared Function MessageText(box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
    End Function

    <Fact>
    Public Sub Start_OpensMainWindowWithMenuOnTopAndControlsBelowIt()
        Dim main = ShowMain()

        Assert.True(main.Visible)
        Assert.Same(main.mainmenu, main.MainMenuStrip)
        Assert.Equal({"Home", "PDL OS", "About"}, main.mainmenu.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
        Assert.Same(main.GroupBox1, main.choosebinx.Parent)
        Assert.True(main.GroupBox1.Top >= main.mainmenu.Bottom)
        Assert.True(main.Label2.Top >= main.GroupBox1.Bottom)
        Assert.True(main.LinkLabel1.Top >= main.Label2.Bottom)
        Assert.True(main.choosebinx.Right <= main.choosebinxbtn.Left)
    End Sub

    <Fact>
    Public Sub Start_UnpacksEachHelperToolFromItsResource()
        ShowMain()

        Assert.Equal(Binxtopdl13.My.Resources.cecho, File.ReadAllBytes("cecho.exe"))
        Assert.Equal(Binxtopdl13.My.Resources.SkyBinTool, File.ReadAllBytes("SkyBinTool.exe"))
        Assert.Equal(Binxtopdl13.My.Resources.SkyUpdate, File.ReadAllBytes("SkyUpdate.ocx"))
        Assert.Equal(Binxtopdl13.My.Resources.SkyWrapper, File.ReadAllBytes("SkyWrapper.dll"))
        Assert.Equal(Binxtopdl13.My.Resources.PDL_OS, File.ReadAllBytes("PDL_OS.exe"))
    End Sub

    ''' <summary>
    ''' PDL_OS.exe is planted with the resource's exact bytes and an old timestamp; an unchanged
    ''' timestamp shows it was not rewritten. The text "planted" differs from SkyBinTool's resource,
    ''' so that file must be overwritten.
    ''' </summary>
    <Fact>
    Public Sub Start_KeepsAHelperToolThatMatchesItsResourceAndReplacesOneThatDiffers()
        File.WriteAllBytes("PDL_OS.exe", Binxtopdl13.My.Resources.PDL_OS)
        Dim written = New DateTime(2001, 1, 1)
        File.SetLastWriteTime("PDL_OS.exe", written)
        File.WriteAllText("SkyBinTool.exe", "planted")

        ShowMain()

        Assert.Equal(written, File.GetLastWriteTime("PDL_OS.exe"))
        Assert.Equal(Binxtopdl13.My.Resources.SkyBinTool, File.ReadAllBytes("SkyBinTool.exe"))
    End Sub

    <Fact>
    Public Sub ChooseBinx_PutsTheChosenPathIntoTheTextBox()
        Dim main = ShowMain()
        Dim binx = Path.Combine(dir, "fw1.binx")
        File.WriteAllText(binx, "binx")
        main.selectbinx.InitialDirectory = dir
        WhenModalOpens(Sub(dialog)
                           ' The editable combo box is the dialog's file-name box; a full path
                           ' typed there is opened whatever directory is shown.
                           dialog.Controls.OfType(Of ComboBox)().Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = binx
                           dialog.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Open").PerformClick()
                       End Sub)

        main.choosebinxbtn.PerformClick()

        Assert.Equal("BINX File | *.binx", main.selectbinx.Filter)
        Assert.Equal(binx, main.choosebinx.Text)
    End Sub

    <Fact>
    Public Sub Convert_LeavesThePdlInTheCurrentDirectoryAndSaysDone()
        Dim main = ShowMain()
        Directory.CreateDirectory("fw")
        File.WriteAllBytes("fw/fw1.binx", {1, 2, 3, 250})
        main.choosebinx.Text = Path.Combine(dir, "fw", "fw1.binx")
        Dim boxes = WhenModalOpens()

        main.convert.PerformClick()

        ' The .binx sits in fw, yet fw1.pdl must be in the current directory, and the intermediate
        ' fw1.bin must be gone.
        Assert.Equal(New Byte() {1, 2, 3, 250}, File.ReadAllBytes("fw1.pdl"))
        Assert.False(File.Exists("fw1.bin"))
        Assert.Equal(" Hoan tat", MessageText(boxes.Single()))
    End Sub

    <Fact>
    Public Sub Convert_ReportsTheErrorWhenThePdlIsAlreadyThereOrThePathIsEmpty()
        Dim main = ShowMain()
        File.WriteAllBytes("fw1.binx", {1})
        File.WriteAllBytes("fw1.pdl", {9})
        main.choosebinx.Text = Path.Combine(dir, "fw1.binx")
        Dim twice = WhenModalOpens()

        ' fw1.pdl already exists, so this click must fail, and the old byte 9 must survive.
        main.convert.PerformClick()
        main.choosebinx.Text = ""
        Dim empty = WhenModalOpens()
        main.convert.PerformClick()

        Assert.Equal(New Byte() {9}, File.ReadAllBytes("fw1.pdl"))
        Assert.Contains("fw1.pdl", MessageText(twice.Single()))
        Assert.Contains(".bin", MessageText(empty.Single()))
        Assert.Equal({"fw1.pdl"}, Directory.GetFiles(dir, "*.pdl").Select(AddressOf Path.GetFileName))
    End Sub

    <Fact>
    Public Sub RunPdlOs_StartsTheUnpackedFlasher()
        Dim main = ShowMain()
        Dim before = Process.GetProcesses().Select(Function(p) p.Id).ToArray()

        main.RunPDLOSToolStripMenuItem.PerformClick()

        Dim started As Process = Nothing
        ' Polls up to 50 times at 100 ms, about five seconds, because the process starts on its
        ' own schedule.
        For wait = 1 To 50
            started = Process.GetProcesses().FirstOrDefault(Function(p) Not before.Contains(p.Id) AndAlso CommandLine(p).Contains("PDL_OS.exe"))
            If started IsNot Nothing Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.NotNull(started)
        Try
            Assert.False(started.HasExited)
        Finally
            ' Killing in Finally keeps the flasher window from outliving the test, even when the
            ' assertion fails.
            started.Kill()
            started.WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub About_OpensWithItsTextAndIcon()
        Dim main = ShowMain()

        main.AboutToolStripMenuItem.PerformClick()

        Dim about = Application.OpenForms.OfType(Of gioithieuf2)().Single()
        Assert.Contains("Version : 1.3", about.Label2.Text)
        Assert.NotNull(about.Icon)
        about.Close()
    End Sub

    <Fact>
    Public Sub Code_OpensThePageThatStandsBesideTheProgram()
        Dim main = ShowMain()

        main.CodeToolStripMenuItem.PerformClick()

        Dim code = Application.OpenForms.OfType(Of pdlcode)().Single()
        Assert.True(code.Visible)
        ' CodeBase is a URI, so LocalPath turns it into a file path before the directory is taken.
        Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(New Uri(GetType(pdlcode).Assembly.CodeBase).LocalPath), "code.htm")))
        code.Close()
    End Sub

    <Fact>
    Public Sub Quit_ClosesTheMainWindow()
        Dim main = ShowMain()

        main.QuitToolStripMenuItem.PerformClick()

        Assert.True(main.IsDisposed)
    End Sub

End Class
