''' <summary>
''' Each test starts the real form on a registry that it writes itself (HOME and
''' MONO_REGISTRY_PATH point at fresh temporary folders, see tests/run) and works it through its
''' controls. Every modal box is answered with OK by PressOk.
''' </summary>
Public Class MsChatInfoTests
    Implements IDisposable

    ''' <summary>
    ''' Registry path shared by every helper below; Install writes under it in both hives and the
    ''' constructor clears it from both.
    ''' </summary>
    Const Location As String = "SOFTWARE\Microsoft\Microsoft Comic Chat"
    Dim Form As Global.MsChatInfo.MsChatInfo
    Dim Boxes As New List(Of String)
    Dim Answerer As Timer

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test starts with neither key; passing
    ''' False lets DeleteSubKeyTree return quietly when a key is absent.
    ''' </summary>
    Public Sub New()
        Registry.LocalMachine.DeleteSubKeyTree(Location, False)
        Registry.CurrentUser.DeleteSubKeyTree(Location, False)
    End Sub

    ''' <summary>
    ''' xUnit calls this after each test, and Start also calls it so that a second Start disposes
    ''' the earlier form and timer first.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing Then Form.Dispose()
        If Answerer IsNot Nothing Then Answerer.Dispose()
    End Sub

    ''' <summary>Records an installation and the given name/value pairs as the user's settings.</summary>
    Private Sub Install(ByVal ParamArray settings() As Object)
        ' Basedir is always written under LocalMachine, so the form sees an installation; settings
        ' are read as name, value pairs, and Integer values are stored as DWORDs.
        Registry.LocalMachine.CreateSubKey(Location).SetValue("Basedir", "C:\Chat")
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey(Location)
        For i As Integer = 0 To settings.Length - 1 Step 2
            key.SetValue(settings(i), settings(i + 1))
        Next
        key.Close()
    End Sub

    ''' <summary>
    ''' GetValue returns Nothing for a missing name, which FramesOffersCountsAndChangesPanels relies
    ''' on; the user key must already exist, so call this only after Install.
    ''' </summary>
    Private Function Value(ByVal name As String) As Object
        Return Registry.CurrentUser.OpenSubKey(Location).GetValue(name)
    End Function

    ''' <summary>Shows a new form and waits past the media timer's first tick. Until the test
    ''' ends, PressOk answers every modal box.</summary>
    Private Sub Start()
        Dispose()
        Form = New Global.MsChatInfo.MsChatInfo()
        ' A Windows Forms timer ticks on the UI thread, and it keeps ticking inside a modal box's
        ' message loop, so PressOk can close boxes the form opens while it loads or on a click.
        Answerer = New Timer With {.Interval = 300}
        AddHandler Answerer.Tick, AddressOf PressOk
        Answerer.Start()
        Form.Show()
        ' With a 300 ms interval, 1200 ms gives the answerer about four ticks to clear any box
        ' raised during loading.
        Pump(1200)
    End Sub

    ''' <summary>
    ''' Busy-waits while processing messages so that timers and queued events run; the 10 ms sleep
    ''' keeps the loop from spinning flat out.
    ''' </summary>
    Private Shared Sub Pump(ByVal ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Depth-first search through nested containers; returns Nothing when no button captioned OK
    ''' exists.
    ''' </summary>
    Private Shared Function FindOk(ByVal parent As Control) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text = "OK" Then Return c
            Dim inner As Button = FindOk(c)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Presses OK on each open modal box; Boxes collects their captions.</summary>
    Private Sub PressOk(ByVal sender As Object, ByVal e As EventArgs)
        ' ToArray takes a snapshot first, because clicking OK closes the box and changes OpenForms
        ' during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.Modal Then
                Boxes.Add(f.Text)
                FindOk(f).PerformClick()
            End If
        Next
    End Sub

    Private Sub Menu(ByVal item As String)
        ' Setting SelectedItem raises the list's selection change, which the form uses to switch
        ' panels, as MenuShowsOnePanel checks.
        Form.lstMenu.SelectedItem = item
    End Sub

    Private Sub KeyDown(ByVal key As Keys)
        ' OnKeyDown is protected, so reflection calls it on lstSounds to raise KeyDown as if the
        ' key were pressed, without needing keyboard focus.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.lstSounds, {New KeyEventArgs(key)})
    End Sub

    ''' <summary>Clicks button, then checks the stored value, the label, and that only its twin shows.</summary>
    Private Sub Toggle(ByVal button As Button, ByVal twin As Button, ByVal name As String, ByVal stored As Integer, ByVal label As Label)
        ' For example, stored = 1 expects label "Enabled" and the twin (the Disable button)
        ' visible in place of the clicked one.
        button.PerformClick()
        Assert.Equal(stored, Value(name))
        Assert.Equal(If(stored = 1, "Enabled", "Disabled"), label.Text)
        Assert.True(twin.Visible And Not button.Visible)
    End Sub

    <Fact>
    Public Sub StartWithInstallationShowsMainPanel()
        ' Basedir "C:\Chat" should show with a trailing backslash, and Character ANNA as the file
        ' name ANNA.avb.
        Install("Character", "ANNA", "Backdrop", "FIELD.BGB", "UnitsWide", 3, "AutoDownloadChars", 1, "AutoDownloadBackdrops", 0)
        Start()
        Assert.Empty(Boxes)
        Assert.Equal("C:\Chat\", Form.lblChatPath.Text)
        Assert.Equal("ANNA.avb", Form.lblCharacter.Text)
        Assert.Equal("FIELD.BGB", Form.lblBackground.Text)
        Assert.Equal("3", Form.lblUnitsWide.Text)
        Assert.Equal("Enabled", Form.lblAutoC.Text)
        Assert.True(Form.btnDisableDlC.Visible And Not Form.btnEnableDlC.Visible)
        Assert.Equal("Disabled", Form.lblAutoB.Text)
        Assert.True(Form.btnEnableDlB.Visible And Not Form.btnDisableDlB.Visible)
    End Sub

    <Fact>
    Public Sub StartWithoutInstallationSaysNotDetected()
        Start()
        ' Only Basedir is missing here, and exactly one box is expected.
        Assert.Equal({"Error - MS Chat not Found"}, Boxes)
        Assert.Equal("Microsoft Chat not detected", Form.lblChatPath.Text)
    End Sub

    <Fact>
    Public Sub AutoDownloadEnableAndDisable()
        Install("AutoDownloadChars", 0, "AutoDownloadBackdrops", 1)
        Start()
        Toggle(Form.btnEnableDlC, Form.btnDisableDlC, "AutoDownloadChars", 1, Form.lblAutoC)
        Toggle(Form.btnDisableDlC, Form.btnEnableDlC, "AutoDownloadChars", 0, Form.lblAutoC)
        Toggle(Form.btnDisableDlB, Form.btnEnableDlB, "AutoDownloadBackdrops", 0, Form.lblAutoB)
        Toggle(Form.btnEnableDlB, Form.btnDisableDlB, "AutoDownloadBackdrops", 1, Form.lblAutoB)
    End Sub

    <Fact>
    Public Sub MediaPanelListsSoundPathSorted()
        ' The semicolon-separated list should come back split and sorted: "/b;/a;/c" gives /a, /b,
        ' /c.
        Install("PlaySounds", 1, "SoundPath", "/b;/a;/c")
        Start()
        Menu("Media")
        Assert.Equal({"/a", "/b", "/c"}, Form.lstSounds.Items.Cast(Of String)())
        Assert.Equal("# Paths: 3", Form.lblPaths.Text)
        Assert.Equal("Enabled", Form.lblMediaPlay.Text)
        Assert.True(Form.btnMediaDisable.Visible And Not Form.btnMediaEnable.Visible)
    End Sub

    <Fact>
    Public Sub MediaPlayingEnableAndDisable()
        Install("PlaySounds", 0)
        Start()
        Menu("Media")
        Toggle(Form.btnMediaEnable, Form.btnMediaDisable, "PlaySounds", 1, Form.lblMediaPlay)
        Toggle(Form.btnMediaDisable, Form.btnMediaEnable, "PlaySounds", 0, Form.lblMediaPlay)
    End Sub

    <Fact>
    Public Sub AddPathWithAndWithoutSubfolders()
        ' "one" holds a nested "deep" folder, so the expected result shows that only direct
        ' subfolders are added, joined with "/".
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "one", "deep"))
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "two"))
        Install("SoundPath", "")
        Start()
        Menu("Media")
        Form.fldWavePath.SelectedPath = folder
        Form.btnAddPath.PerformClick()
        Assert.Equal(folder, Value("SoundPath"))
        Form.chkSubs.Checked = True
        Form.btnAddPath.PerformClick()
        ' The folder was added twice but appears once, followed by its two direct subfolders.
        Assert.Equal(folder & ";" & folder & "/one;" & folder & "/two", Value("SoundPath"))
        Assert.Equal("# Paths: 3", Form.lblPaths.Text)
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub RemoveAndDeleteDownToEmpty()
        Install("SoundPath", "/a;/b;/c")
        Start()
        Menu("Media")
        ' With nothing selected, Remove must leave all three paths.
        Form.lstSounds.SelectedIndex = -1
        Form.btnRemove.PerformClick()
        Assert.Equal(3, Form.lstSounds.Items.Count)
        Form.lstSounds.SelectedIndex = 1
        Form.btnRemove.PerformClick()
        Assert.Equal("/a;/c", Value("SoundPath"))
        ' After removing "/b" at index 1, the selection moves to index 0 ("/a"), so the next
        ' Delete removes "/a" and leaves "/c"; one more Delete leaves an empty string.
        Assert.Equal(0, Form.lstSounds.SelectedIndex)
        KeyDown(Keys.Delete)
        Assert.Equal("/c", Value("SoundPath"))
        Assert.Equal("# Paths: 1", Form.lblPaths.Text)
        KeyDown(Keys.Delete)
        Assert.Equal("", Value("SoundPath"))
        Assert.Equal("# Paths: 0", Form.lblPaths.Text)
    End Sub

    <Fact>
    Public Sub MenuShowsOnePanel()
        Install()
        Start()
        ' Panel names start with "pan", so Substring(3) turns panMedia into "Media" for comparison
        ' with the menu item.
        Dim panels As Panel() = {Form.panMain, Form.panMedia, Form.panFrames, Form.panAbout}
        For Each item As String In {"Media", "Frames", "About", "Main"}
            Menu(item)
            Assert.Equal({item}, From p In panels Where p.Visible Select p.Name.Substring(3))
        Next
    End Sub

    <Fact>
    Public Sub FramesOffersCountsAndChangesPanels()
        Install()
        Start()
        Menu("Frames")
        ' Pressing Change before choosing a resolution and count must not write UnitsWide.
        Form.btnChangeFrames.PerformClick()
        Assert.Null(Value("UnitsWide"))
        For Each res As String In {"800x600", "960x600", "1280x1024"}
            Form.ddlRes.SelectedItem = res
            ' Only 1280x1024 should offer five frames; the other resolutions offer two to four.
            Assert.Equal(If(res = "1280x1024", {2, 3, 4, 5}, {2, 3, 4}), Form.ddlFrames.Items.Cast(Of Integer)())
        Next
        Form.ddlRes.SelectedItem = "1024x768"
        Form.ddlFrames.SelectedItem = 3
        Form.btnChangeFrames.PerformClick()
        Assert.Equal(3, Value("UnitsWide"))
        Assert.Equal(3381, Value("UPNLHeight"))
        Assert.Equal(3381, Value("UPNLWidth"))
        Assert.Equal("3", Form.lblUnitsWide.Text)
    End Sub

    <Fact>
    Public Sub RunningClientWarnsThenWrites()
        Dim copy As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(copy)
        copy = IO.Path.Combine(copy, "CChat")
        ' A copy of /bin/sleep named CChat and run with 30 keeps a process by that name alive for
        ' 30 seconds.
        IO.File.Copy("/bin/sleep", copy)
        Dim client As Process = Process.Start(copy, "30")
        Try
            Install("AutoDownloadChars", 0)
            Start()
            Form.btnEnableDlC.PerformClick()
            Assert.Equal({"Warning: Microsoft Chat is running"}, Boxes)
            Assert.Equal(1, Value("AutoDownloadChars"))
        Finally
            ' Finally runs even when an assertion fails, so the process is killed and its folder
            ' removed.
            client.Kill()
            IO.Directory.Delete(IO.Path.GetDirectoryName(copy), True)
        End Try
    End Sub

    <Fact>
    Public Sub ErrorsAreShownAndLogged()
        ' The log is deleted first, so the counts below cover only this test's two starts.
        Dim log As String = IO.Path.Combine(Application.StartupPath, "MSInfo_ErrorLog.log")
        IO.File.Delete(log)
        ' Basedir exists but the user key does not, so reading the main details fails on each
        ' start.
        Registry.LocalMachine.CreateSubKey(Location).SetValue("Basedir", "C:\Chat")
        Start()
        Start()
        Assert.Equal({"An error has occurred", "An error has occurred"}, Boxes)
        Dim text As String = IO.File.ReadAllText(log)
        Assert.Equal(1, Split(text, "* Microsoft Chat Information Tool *").Length - 1)
        ' Split gives one more piece than there are matches, so 3 means the message was logged
        ' twice, while the header was written once.
        Assert.Equal(3, Split(text, "retrieve the main details of your Microsoft Chat installation").Length)
    End Sub

    <Fact>
    Public Sub ExitClosesTheForm()
        Install()
        Start()
        ' Exit must close the form, which disposes a form shown with Show.
        Form.btnExit.PerformClick()
        Assert.True(Form.IsDisposed)
    End Sub

End Class
