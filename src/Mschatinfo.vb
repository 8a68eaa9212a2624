' Reads and edits Microsoft Comic Chat settings in the Windows registry from a form with Main,
' Media, Frames and About panels. On load it confirms the install under LocalMachine, copies the
' current user's character, backdrop, frame and auto-download values into labels, then starts a
' one-shot timer that loads the sound folder list and the play-sounds state. Each button writes
' one value back under the CurrentUser key after calling CheckMSChatRunning to warn that a running
' Chat may overwrite it. The sound folders live in lstSounds and are rewritten as one
' semicolon-joined SoundPath value after every add or remove. Failures go through
' CommonErrorDialog, which shows a message and appends details to a log file.
Imports Microsoft.Win32.Registry
Imports Microsoft.Win32.RegistryKey

Public Class MsChatInfo

#Region " Declarations "

    'Members
    Dim MyKey As Microsoft.Win32.RegistryKey
    ''' <summary>
    ''' Scratch key path and value name, overwritten before each registry access; MediaState relies
    ''' on strLocation already holding the Comic Chat path from an earlier call.
    ''' </summary>
    Dim strLocation As String
    Dim strKey As String
    ''' <summary>
    ''' Set only by Form1_Load; the timer handler skips all media loading while it is False.
    ''' </summary>
    Dim Installed As Boolean

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Controls are built by InitializeComponent here, so they exist before the Load handler fills
    ''' them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " EnableDL "

    ''' <summary>
    ''' Setting must be exactly "Character" or "Background"; any other string writes nothing, though
    ''' the running-Chat warning still appears first.
    ''' </summary>
    Private Sub EnableDL(ByVal Setting As String)

        CheckMSChatRunning()

        strLocation = "SOFTWARE\Microsoft\Microsoft Comic Chat"
        If Setting = "Character" Then
            Try
                ' CreateSubKey opens the key for writing, or creates it if absent, so enabling
                ' works even before Chat has saved any settings.
                MyKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strLocation)
                ' Writes 1 as a DWORD; Form1_Load reads it back through CBool, so 1 shows as
                ' Enabled.
                MyKey.SetValue("AutoDownloadChars", 1)
                MyKey.Close()
                lblAutoC.Text = "Enabled"
                ' Only the button for the opposite action stays visible, so the label and buttons
                ' keep matching the stored value.
                btnEnableDlC.Visible = False
                btnDisableDlC.Visible = True
            Catch exErrorCA As Exception
                CommonErrorDialog(exErrorCA.ToString(), exErrorCA.Message, "There was an error while attempting to enable character downloads.")
            End Try
        End If
        If Setting = "Background" Then
            Try
                MyKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strLocation)
                MyKey.SetValue("AutoDownloadBackdrops", 1)
                MyKey.Close()
                lblAutoB.Text = "Enabled"
                btnEnableDlB.Visible = False
                btnDisableDlB.Visible = True
            Catch exErrorBA As Exception
                CommonErrorDialog(exErrorBA.ToString(), exErrorBA.Message, "There was an error while attempting to enable background downloads.")
            End Try
        End If

    End Sub
#End Region

#Region " DisableDL "

    ''' <summary>
    ''' Mirror of EnableDL that writes 0 instead of 1 and swaps which button is shown.
    ''' </summary>
    Private Sub DisableDL(ByVal Setting As String)

        CheckMSChatRunning()

        strLocation = "SOFTWARE\Microsoft\Microsoft Comic Chat"
        If Setting = "Character" Then
            Try
                MyKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strLocation)
                MyKey.SetValue("AutoDownloadChars", 0)
                MyKey.Close()
                lblAutoC.Text = "Disabled"
                btnEnableDlC.Visible = True
                btnDisableDlC.Visible = False
            Catch exErrorCD As Exception
                CommonErrorDialog(exErrorCD.ToString(), exErrorCD.Message, "There was an error while attempting to disable character downloads.")
            End Try

        End If
        If Setting = "Background" Then
            Try
                MyKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strLocation)
                MyKey.SetValue("AutoDownloadBackdrops", 0)
                MyKey.Close()
                lblAutoB.Text = "Disabled"
                btnEnableDlB.Visible = True
                btnDisableDlB.Visible = False
            Catch exErrorBD As Exception
                CommonErrorDialog(exErrorBD.ToString(), exErrorBD.Message, "There was an error while attempting to disable background downloads.")
            End Try
        End If

    End Sub
#End Region

#Region " MediaState "

    ''' <summary>
    ''' Public entry for the play-sounds switch; it takes "enable" or "disable" in lower case and
    ''' ignores anything else without warning.
    ''' </summary>
    Public Sub MediaState(ByVal MediaChange As String)

        If MediaChange = "enable" Then
            CheckMSChatRunning()
            ' Uses strLocation as set by the last method that ran rather than assigning it here,
            ' unlike EnableDL and DisableDL.
            MyKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strLocation)
            MyKey.SetValue("PlaySounds", 1)
            MyKey.Close()
            lblMediaPlay.Text = "Enabled"
            btnMediaEnable.Visible = False
            btnMediaDisable.Visible = True
        ElseIf MediaChange = "disable" Then
            CheckMSChatRunning()
            MyKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strLocation)
            MyKey.SetValue("PlaySounds", 0)
            MyKey.Close()
            lblMediaPlay.Text = "Disabled"
            btnMediaEnable.Visible = True
            btnMediaDisable.Visible = False
        End If

    End Sub

#End Region

#Region " Form Load "

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Verifies that MSChat is installed
        Try
            ' Presence of this key under LocalMachine is the install test; its Basedir value
            ' supplies the folder shown in lblChatPath.
            strLocation = "SOFTWARE\Microsoft\Microsoft Comic Chat"
            MyKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strLocation)

            ' OpenSubKey returns Nothing when the key is absent, so the form stays with Installed
            ' False and the timer later returns at once.
            If MyKey Is Nothing Then
                Installed = False
                MsgBox("Microsoft Chat was not detected", MsgBoxStyle.Critical, "Error - MS Chat not Found")
                lblChatPath.Text = "Microsoft Chat not detected"
                Exit Sub
            End If

            strKey = "Basedir"

            Dim ChatPath As String = MyKey.GetValue(strKey)
            Installed = True

            MyKey.Close()

            ' From here values come from the CurrentUser key; if that key is absent MyKey is
            ' Nothing and the first GetValue throws into the Catch below.
            If Installed = True Then

                Dim strAutoChars As String
                Dim strAutoBackground As String
                Dim strCharacter As String
                Dim strBackground As String
                Dim strUnitsWide As String

                strLocation = "SOFTWARE\Microsoft\Microsoft Comic Chat"

                MyKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strLocation)
                strKey = "Character"
                ' Each value is read only when present, so a missing value leaves its string
                ' Nothing and the label shows empty text, or just ".avb" for the character.
                If Not MyKey.GetValue(strKey) Is Nothing Then
                    strCharacter = MyKey.GetValue(strKey)
                End If

                strKey = "Backdrop"
                If Not MyKey.GetValue(strKey) Is Nothing Then
                    strBackground = MyKey.GetValue(strKey)
                End If

                strKey = "UnitsWide"
                If Not MyKey.GetValue(strKey) Is Nothing Then
                    strUnitsWide = MyKey.GetValue(strKey)
                End If

                strKey = "AutoDownloadChars"
                If Not MyKey.GetValue(strKey) Is Nothing Then
                    ' A DWORD of 1 becomes the string "1", and CBool("1") is True; 0 gives False
                    ' and shows Disabled.
                    strAutoChars = MyKey.GetValue(strKey)
                    If CBool(strAutoChars) Then
                        strAutoChars = "Enabled"
                        ' Only the button for the opposite action is shown; when the value is
                        ' absent this block sets neither button visible.
                        btnDisableDlC.Visible = True
                    Else
                        strAutoChars = "Disabled"
                        btnEnableDlC.Visible = True
                    End If
                End If

                strKey = "AutoDownloadBackdrops"
                If Not MyKey.GetValue(strKey) Is Nothing Then
                    strAutoBackground = MyKey.GetValue(strKey)
                    If CBool(strAutoBackground) Then
                        strAutoBackground = "Enabled"
                        btnDisableDlB.Visible = True
                    Else
                        strAutoBackground = "Disabled"
                        btnEnableDlB.Visible = True
                    End If
                End If

                ' Media loading is deferred to the timer tick so the form can finish loading
                ' first; the tick stops the timer, so it runs once.
                tmrMedia.Enabled = True

                lblChatPath.Text = ChatPath & "\"
                lblCharacter.Text = strCharacter & ".avb"
                lblBackground.Text = strBackground
                lblUnitsWide.Text = strUnitsWide
                lblAutoC.Text = strAutoChars
                lblAutoB.Text = strAutoBackground

                MyKey.Close()

                ' Selecting the first menu entry raises lstMenu_SelectedIndexChanged, which shows
                ' the matching panel.
                lstMenu.SelectedIndex = 0

            End If
        Catch exError As Exception
            CommonErrorDialog(exError.ToString(), exError.Message, "There was an error while attempting to retrieve the main details of your Microsoft Chat installation.")
        End Try
    End Sub 'Form1_Load
#End Region

#Region " btnEnableDLC_Click "

    Private Sub btnEnableDlC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnableDlC.Click
        EnableDL("Character")
    End Sub 'btnEnableDLC_Click
#End Region

#Region " btnEnableDLB_Click "

    Private Sub btnEnableDlB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnableDlB.Click
        EnableDL("Background")
    End Sub 'btnEnableDLB_Click
#End Region

#Region " btnDisableDLC_ "

    Private Sub btnDisableDlC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisableDlC.Click
        DisableDL("Character")
    End Sub 'btnDisableDLC_
#End Region

#Region " btnDisableDLB_ "

    Private Sub btnDisableDlB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisableDlB.Click
        DisableDL("Background")
    End Sub 'btnDisableDLB_
#End Region

#Region " btnExit_Click "

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub 'btnExit_Click
#End Region

#Region " tmrMedia_Tick "

    Private Sub tmrMedia_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMedia.Tick

        ' Stopping first makes this a one-shot handler even if it returns early below.
        tmrMedia.Stop()

        If Installed = False Then    'No point continueing without MSCHAT 
            Exit Sub
        End If

        'Gets each media path (if any) and lists it.
        Dim strSoundPath As String

        Try
            strLocation = "SOFTWARE\Microsoft\Microsoft Comic Chat"
            ' MyKey is left open after this Try because the PlaySounds check below still reads
            ' from it; it is closed further down.
            MyKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strLocation)
            strKey = "SoundPath"
            strSoundPath = MyKey.GetValue(strKey)
        Catch exErrorSnd As Exception
            CommonErrorDialog(exErrorSnd.ToString(), exErrorSnd.Message, "There was an error while attempting to retrieve the current media paths")
            Exit Sub
        End Try

        ' Comparing Nothing with "" is True in Visual Basic, so a missing SoundPath value and an
        ' empty one both skip the list.
        If Not strSoundPath = "" And Not strSoundPath Is Nothing Then

            Dim intNumberPath As Integer

            ' Returns the number of semicolons, which is the highest index Split produces; for
            ' "C:\A;C:\B;C:\C" it returns 2, so the loop adds indexes 0 to 2.
            intNumberPath = GetMediaPaths(strSoundPath)
            Dim strSoundPaths(intNumberPath) As String
            strSoundPaths = Split(strSoundPath, ";")

            Dim intLoopMedia As Integer

            For intLoopMedia = 0 To intNumberPath
                lstSounds.Items.Add(Replace(strSoundPaths(intLoopMedia), ";", ""))
            Next
        End If

        ' Sorting is switched on after adding, so the list shows alphabetically no matter how
        ' SoundPath ordered the folders.
        lstSounds.Sorted = True

        'Sets Media state properly
        If Not MyKey.GetValue("PlaySounds") Is Nothing Then
            ' Only 0 and 1 are handled; any other stored number leaves the label and both buttons
            ' untouched.
            If CInt(MyKey.GetValue("PlaySounds")) = 0 Then
                lblMediaPlay.Text = "Disabled"
                btnMediaEnable.Visible = True
            ElseIf CInt(MyKey.GetValue("PlaySounds")) = 1 Then
                lblMediaPlay.Text = "Enabled"
                btnMediaDisable.Visible = True
            End If
        End If
        MyKey.Close()

        ' Refreshes the path count label once the list is filled.
        NumMediaPath() 'Shows # paths for different folders what you input it as...

    End Sub 'tmrMedia_Tick
#End Region

#Region " lstMenu_SelectedIndexChanged "

    Private Sub lstMenu_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMenu.SelectedIndexChanged

        Dim strCurrent As String
        ' The panel is chosen by the item's text, so renaming a menu entry in the designer without
        ' matching it here leaves the current panel shown.
        strCurrent = lstMenu.SelectedItem
        If strCurrent = "Media" Then
            panMedia.Visible = True
            panMain.Visible = False
            panAbout.Visible = False
            panFrames.Visible = False
        ElseIf strCurrent = "Main" Then
            panMedia.Visible = False
            panMain.Visible = True
            panAbout.Visible = False
            panFrames.Visible = False
        ElseIf strCurrent = "About" Then
            panMedia.Visible = False
            panMain.Visible = False
            panAbout.Visible = True
            panFrames.Visible = False
        ElseIf strCurrent = "Frames" Then
            panMedia.Visible = False
            panMain.Visible = False
            panAbout.Visible = False
            panFrames.Visible = True
        End If
    End Sub 'lstMenu_SelectedIndexChanged
#End Region

#Region " btnMediaEnable_Click "

    Private Sub btnMediaEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMediaEnable.Click
        MediaState("enable")
    End Sub 'btnMediaEnable_Click
#End Region

#Region " btnMediaDisable_Click "

    Private Sub btnMediaDisable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMediaDisable.Click
        MediaState("disable")
    End Sub 'btnMediaDisable_Click
#End Region

#Region " LinkLabel1_LinkClicked "

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.comicchat-tool.example/home.htm")
    End Sub 'LinkLabel1_LinkClicked
#End Region

#Region " btnRemove_Click "

    ''' <summary>
    ''' Removes the selected folder and keeps a selection near it; removing index 3 selects index 2,
    ''' and removing index 0 reselects the new first item when any remain.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        Dim intCurSel As Integer
        intCurSel = lstSounds.SelectedIndex

        lstSounds.Items.Remove(lstSounds.SelectedItem)

        If intCurSel >= 1 Then
            lstSounds.SelectedIndex = intCurSel - 1
        End If

        If lstSounds.Items.Count = 0 Then
            'Do nothing
        ElseIf intCurSel = 0 Then
            lstSounds.SelectedIndex = 0
        End If


        ' The registry is rewritten from the list at once, so every removal is saved without a
        ' separate save step.
        SaveMedia()
        NumMediaPath()
    End Sub 'btnRemove_Click
#End Region

#Region " lstSounds_KeyDown "

    ''' <summary>
    ''' Only Delete removes an item, but the sort, save and count refresh below run on every key
    ''' press, so any key also triggers the running-Chat check and a registry write.
    ''' </summary>
    Private Sub lstSounds_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstSounds.KeyDown

        Dim intCurSel As Integer

        If e.KeyCode = Keys.Delete Then
            intCurSel = lstSounds.SelectedIndex
            lstSounds.Items.Remove(lstSounds.SelectedItem)

            If intCurSel >= 1 Then
                lstSounds.SelectedIndex = intCurSel - 1
            End If

            If lstSounds.Items.Count = 0 Then
                'Do nothing
            ElseIf intCurSel = 0 Then
                lstSounds.SelectedIndex = 0
            End If
        End If

        lstSounds.Sorted = True

        SaveMedia()
        NumMediaPath()

    End Sub 'lstSounds_KeyDown
#End Region

#Region " Save Media Paths "

    ''' <summary>
    ''' Rebuilds SoundPath from the whole current list rather than editing the stored string, so the
    ''' list is the only source of truth.
    ''' </summary>
    Private Sub SaveMedia()

        Dim newSoundPath As Object
        CheckMSChatRunning()
        Dim x As Integer

        If lstSounds.Items.Count = 0 Then
            Try
                MyKey.Close()
                strLocation = "SOFTWARE\Microsoft\Microsoft Comic Chat"
                ' OpenSubKey with True asks for write access; it returns Nothing when the key is
                ' absent, and the following SetValue then throws into the Catch.
                MyKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strLocation, True)
                strKey = "SoundPath"
                ' An empty list is stored as an empty string, which the timer treats as no paths.
                MyKey.SetValue(strKey, "")
                MyKey.Close()
            Catch exErrorRV As Exception
                CommonErrorDialog(exErrorRV.ToString(), exErrorRV.Message, "There was an error while attempting to alter the registry values the media path(s).")
            End Try

        Else
            ' Joins entries with ";" between them and none at the end; the list A, B, C becomes
            ' "A;B;C". newSoundPath starts as Nothing, and Nothing & "A" gives "A".
            For x = 0 To lstSounds.Items.Count - 1
                If x >= 1 Then
                    newSoundPath = newSoundPath & ";"
                End If
                newSoundPath = newSoundPath & lstSounds.Items(x)
            Next
            Try
                MyKey.Close()
                strLocation = "SOFTWARE\Microsoft\Microsoft Comic Chat"
                MyKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strLocation, True)
                strKey = "SoundPath"
                MyKey.SetValue(strKey, newSoundPath)
                MyKey.Close()
            Catch exErrorMP As Exception
                CommonErrorDialog(exErrorMP.ToString(), exErrorMP.Message, "There was an error while attempting to alter the registry values the media path(s).")
            End Try
        End If


    End Sub 'SaveMedia
#End Region

#Region " btnAddPath_Click "

    Private Sub btnAddPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPath.Click

        Dim intResult As DialogResult

        ' fldWavePath is a folder browser; only an OK result changes the list.
        intResult = fldWavePath.ShowDialog() 'Displays the dialog that allows user to select the folder

        If intResult = DialogResult.OK Then 'This means the user selected a folder, and chose the 'okay' button

            Dim strEntry As String
            strEntry = fldWavePath.SelectedPath

            Dim bolFolderDupe As Boolean
            ' The chosen folder is skipped when already listed, but its subfolders are still
            ' checked when chkSubs is ticked.
            bolFolderDupe = CheckFolderDupe(fldWavePath.SelectedPath)

            If bolFolderDupe = False Then
                lstSounds.Items.Add(strEntry)
            End If

            If chkSubs.Checked = True Then

                Dim strDir() As String
                Dim strFolders As String

                ' GetDirectories without a search option returns only immediate subfolders, so
                ' deeper folders are not added.
                strDir = System.IO.Directory.GetDirectories(fldWavePath.SelectedPath)

                For Each strFolders In strDir
                    bolFolderDupe = CheckFolderDupe(strFolders)
                    If bolFolderDupe = False Then
                        lstSounds.Items.Add(strFolders)
                    End If
                Next
            End If

            ' Saves and recounts once after all additions instead of once per folder.
            SaveMedia()
            NumMediaPath()
        End If
    End Sub 'btnAddpath_Click
#End Region

#Region " Num Media Path "

    ''' <summary>
    ''' Shows the number of listed folders and turns the label red once the count reaches 100 or
    ''' more.
    ''' </summary>
    Private Sub NumMediaPath()
        If lstSounds.Items.Count <= 0 Then
            lblPaths.Text = "# Paths: 0"
        Else
            lblPaths.Text = "# Paths: " & lstSounds.Items.Count.ToString()
        End If

        If lstSounds.Items.Count >= 100 Then
            lblPaths.ForeColor = Color.Red
        Else
            lblPaths.ForeColor = Color.Navy
        End If
    End Sub 'Num Media Path
#End Region

#Region " Folder Dupe Check "

    ''' <summary>
    ''' Returns True when the folder text already appears in lstSounds; String.Compare here is
    ''' case-sensitive, so "C:\Wav" and "c:\wav" count as different folders.
    ''' </summary>
    Private Function CheckFolderDupe(ByVal strFolderName As String) As Boolean

        Dim intCounter As Integer
        Dim intNumberMediaEntries As Integer

        intNumberMediaEntries = lstSounds.Items.Count - 1

        ' An empty list has a last index of -1, so nothing can be a duplicate.
        If intNumberMediaEntries < 0 Then
            Return False
        End If

        For intCounter = 0 To intNumberMediaEntries
            If (String.Compare(CStr(lstSounds.Items(intCounter)), strFolderName) = 0) Then
                Return True
            End If

        Next
        Return False

    End Function
#End Region

#Region " Check Chat Running "

    ''' <summary>
    ''' Warns when any process with one of these four names is running; it shows one message and
    ''' returns after OK without checking again, so callers go on to write either way.
    ''' </summary>
    Public Sub CheckMSChatRunning()

        Dim bolAlert As Boolean
        bolAlert = False

        If System.Diagnostics.Process.GetProcessesByName("CChat").Length >= 1 Then
            bolAlert = True
        End If
        If System.Diagnostics.Process.GetProcessesByName("CChat play mp3's").Length >= 1 Then
            bolAlert = True
        End If
        If System.Diagnostics.Process.GetProcessesByName("Cchatmp3").Length >= 1 Then
            bolAlert = True
        End If
        If System.Diagnostics.Process.GetProcessesByName("Cchatb").Length >= 1 Then
            bolAlert = True
        End If


        If bolAlert = True Then
            MessageBox.Show(("Please close Microsoft Chat and click OK." & ControlChars.CrLf & _
            "" & ControlChars.CrLf & "Note:  If Microsoft Chat is not closed " & _
            "settings made by this program will be overwritten by Microsoft Chat."), _
            "Warning: Microsoft Chat is running", _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region " Frame Stuff Begins here. "

    Private Sub ddlRes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlRes.SelectedIndexChanged

        Dim strResolution As String
        Dim intHiFrame As Integer
        Dim intCurFrame As Integer

        ' The resolution sets how many frame choices exist: 800x600 and 960x600 offer 2 to 4
        ' frames, every other entry offers 2 to 5.
        strResolution = ddlRes.SelectedItem

        If (strResolution = "800x600") Or (strResolution = "960x600") Then
            intHiFrame = 4
        Else
            intHiFrame = 5
        End If

        ddlFrames.Items.Clear()

        For intCurFrame = 2 To intHiFrame
            ddlFrames.Items.Add(intCurFrame)
        Next

        ' Refilling ddlFrames clears any frame choice, so the change button stays disabled until a
        ' frame count is picked again.
        btnChangeFrames.Enabled = False

    End Sub 'ddlRes_SelectedIndexChanged

    Private Sub ddlFrames_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlFrames.SelectedIndexChanged
        btnChangeFrames.Enabled = True
    End Sub 'ddlFrames_SelectedIndexChanged

    Private Sub btnChangeFrames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeFrames.Click

        ' Both lists need a selection; without one nothing is written and no warning is shown.
        If (ddlFrames.SelectedIndex = -1) Or (ddlRes.SelectedIndex = -1) Then
            Exit Sub
        End If

        CheckMSChatRunning()

        Dim strRes As String
        Dim intFrames As Integer
        Dim intPanelSize As Integer

        strRes = ddlRes.SelectedItem
        ' SelectedItem holds the Integer added by ddlRes_SelectedIndexChanged, so CInt just
        ' unboxes it.
        intFrames = CInt(ddlFrames.SelectedItem)

        'Have to take each resolution/frame and find the correct pixels
        'for best fit.
        Select Case strRes
            Case "800x600"
                If intFrames = 2 Then
                    intPanelSize = 4702
                Else
                    intPanelSize = 3086
                End If
            Case "960x600"
                ' Here 4 frames gives 2556 and the remaining choices, 2 and 3, both give 3906.
                If intFrames = 4 Then
                    intPanelSize = 2556
                Else
                    intPanelSize = 3906
                End If
            Case "1024x768"
                Select Case intFrames
                    Case 2
                        intPanelSize = 5144
                    Case 3
                        intPanelSize = 3381
                    Case 4
                        intPanelSize = 3381
                    Case 5
                        intPanelSize = 2700
                End Select
            Case "1152x864"
                Select Case intFrames
                    Case 2
                        intPanelSize = 5324
                    Case 3
                        intPanelSize = 3189
                    Case 4
                        intPanelSize = 3189
                    Case 5
                        intPanelSize = 2708
                End Select
            Case "1280x800"
                Select Case intFrames
                    Case 2
                        intPanelSize = 6067
                    Case 3
                        intPanelSize = 2961
                    Case 4
                        intPanelSize = 2961
                    Case 5
                        intPanelSize = 2716
                End Select
            Case "1280x1024"
                Select Case intFrames
                    Case 2
                        intPanelSize = 5541
                    Case 3
                        intPanelSize = 3646
                    Case 4
                        intPanelSize = 2698
                    Case 5
                        intPanelSize = 2524
                End Select
        End Select

        Try
            strLocation = "SOFTWARE\Microsoft\Microsoft Comic Chat"
            MyKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strLocation)
            ' The frame count goes to UnitsWide, and the one looked-up size is written to both
            ' UPNLHeight and UPNLWidth.
            MyKey.SetValue("UnitsWide", intFrames)
            MyKey.SetValue("UPNLHeight", intPanelSize)
            MyKey.SetValue("UPNLWidth", intPanelSize)
            MyKey.Close()
            lblUnitsWide.Text = intFrames.ToString()
        Catch exErrorFr As Exception
            CommonErrorDialog(exErrorFr.ToString(), exErrorFr.Message, "There was an error while attempting ot alter the registry values for this setting")
        End Try

    End Sub 'btnChangeFrames_Click
#End Region

#Region " Work out how many members there are for timer routine... "

    ''' <summary>
    ''' Counts ";" characters by walking the string with Mid, which is 1-based, so the loop runs
    ''' from 1 to the length; "A;B" returns 1.
    ''' </summary>
    Private Function GetMediaPaths(ByVal Path As String) As Integer
        Dim inti As Integer
        Dim intLen As Integer
        Dim intCount As Integer
        intLen = Path.Length
        intCount = 0

        For inti = 1 To intLen
            If Mid(Path, inti, 1) = ";" Then
                intCount = intCount + 1
            End If
        Next
        Return intCount
    End Function 'GetMediaPaths
#End Region

#Region " Common Error Dialog "

    ''' <summary>
    ''' Shows the user message first, then appends the exception text and details to a log next to
    ''' the executable.
    ''' </summary>
    Private Sub CommonErrorDialog(ByVal strErr As String, ByVal strErrDesc As String, ByVal strErrToUser As String)
        Dim fileError As String
        Dim strErrorMsg As String
        Dim strErrStock As String
        Dim sOutput As System.IO.StreamWriter

        ' The log lives beside the program, so every error from any method lands in the same file.
        fileError = System.Windows.Forms.Application.StartupPath & "\MSInfo_ErrorLog.log"

        strErrStock = "We apologise for any inconvenience caused."

        strErrorMsg = strErrToUser & ControlChars.CrLf & ControlChars.CrLf & "More information about this error has been written to the error log, " & strErrStock

        System.Windows.Forms.MessageBox.Show(strErrorMsg, "An error has occurred", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Try
            ' The banner is written only when the file does not exist yet; every later error is
            ' appended below it.
            If System.IO.File.Exists(fileError) = False Then
                sOutput = New System.IO.StreamWriter(fileError)
                sOutput.WriteLine("***********************************")
                sOutput.WriteLine("* Microsoft Chat Information Tool *")
                sOutput.WriteLine("***********************************")
                sOutput.WriteLine()
                sOutput.Close()
            End If

            ' The True argument opens the file for appending, so earlier entries are kept.
            sOutput = New System.IO.StreamWriter(fileError, True)
            ' The time is rebuilt from TimeOfDay through CDate so ToShortTimeString can format it.
            sOutput.WriteLine("Error occurred on: " & Now.Date.ToShortDateString & " at " & CDate(Now.TimeOfDay.ToString).ToShortTimeString)
            sOutput.WriteLine()

            sOutput.WriteLine("Details:")
            sOutput.WriteLine(strErrToUser)
            sOutput.WriteLine()
            sOutput.WriteLine(strErrDesc)
            sOutput.WriteLine()
            sOutput.WriteLine(strErr)
            sOutput.WriteLine("_____________________________________________________________")
            sOutput.WriteLine("-------------------------------------------------------------")
            sOutput.WriteLine()
            sOutput.Close()
        Catch exLog As Exception
            ' The message is already shown. A log that can't be written, such as one in a
            ' program folder the user may not write to, is left out.
        End Try
    End Sub
#End Region

End Class
