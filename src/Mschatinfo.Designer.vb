Partial Public Class MsChatInfo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblChatPath As System.Windows.Forms.Label
    Friend WithEvents lblInfoPath As System.Windows.Forms.Label
    Friend WithEvents lblInfoBGB As System.Windows.Forms.Label
    Friend WithEvents lblBackground As System.Windows.Forms.Label
    Friend WithEvents lblInfoAutoCh As System.Windows.Forms.Label
    Friend WithEvents btnDisableDlC As System.Windows.Forms.Button
    Friend WithEvents btnDisableDlB As System.Windows.Forms.Button
    Friend WithEvents lblAutoC As System.Windows.Forms.Label
    Friend WithEvents lblAutoB As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblCharacter As System.Windows.Forms.Label
    Friend WithEvents lblInfoAvb As System.Windows.Forms.Label
    Friend WithEvents btnEnableDlC As System.Windows.Forms.Button
    Friend WithEvents btnEnableDlB As System.Windows.Forms.Button
    Friend WithEvents tmrMedia As System.Windows.Forms.Timer
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents panMedia As System.Windows.Forms.Panel
    Friend WithEvents btnMediaDisable As System.Windows.Forms.Button
    Friend WithEvents btnMediaEnable As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lstSounds As System.Windows.Forms.ListBox
    Friend WithEvents lblMediaPlay As System.Windows.Forms.Label
    Friend WithEvents panAbout As System.Windows.Forms.Panel
    Friend WithEvents lstMenu As System.Windows.Forms.ListBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAddPath As System.Windows.Forms.Button
    Friend WithEvents fldWavePath As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkSubs As System.Windows.Forms.CheckBox
    Friend WithEvents lblPaths As System.Windows.Forms.Label
    Friend WithEvents lblInfoFrame As System.Windows.Forms.Label
    Friend WithEvents lblUnitsWide As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents panFrames As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ddlRes As System.Windows.Forms.ComboBox
    Friend WithEvents btnChangeFrames As System.Windows.Forms.Button
    Friend WithEvents ddlFrames As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MsChatInfo))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnEnableDlC = New System.Windows.Forms.Button()
        Me.btnEnableDlB = New System.Windows.Forms.Button()
        Me.lblChatPath = New System.Windows.Forms.Label()
        Me.lblInfoPath = New System.Windows.Forms.Label()
        Me.lblInfoBGB = New System.Windows.Forms.Label()
        Me.lblBackground = New System.Windows.Forms.Label()
        Me.lblInfoAutoCh = New System.Windows.Forms.Label()
        Me.btnDisableDlC = New System.Windows.Forms.Button()
        Me.btnDisableDlB = New System.Windows.Forms.Button()
        Me.lblAutoC = New System.Windows.Forms.Label()
        Me.lblAutoB = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCharacter = New System.Windows.Forms.Label()
        Me.lblInfoAvb = New System.Windows.Forms.Label()
        Me.lstMenu = New System.Windows.Forms.ListBox()
        Me.tmrMedia = New System.Windows.Forms.Timer(Me.components)
        Me.panMain = New System.Windows.Forms.Panel()
        Me.panMedia = New System.Windows.Forms.Panel()
        Me.lblPaths = New System.Windows.Forms.Label()
        Me.chkSubs = New System.Windows.Forms.CheckBox()
        Me.btnAddPath = New System.Windows.Forms.Button()
        Me.lblMediaPlay = New System.Windows.Forms.Label()
        Me.btnMediaDisable = New System.Windows.Forms.Button()
        Me.btnMediaEnable = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lstSounds = New System.Windows.Forms.ListBox()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.panAbout = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.fldWavePath = New System.Windows.Forms.FolderBrowserDialog()
        Me.panFrames = New System.Windows.Forms.Panel()
        Me.ddlFrames = New System.Windows.Forms.ComboBox()
        Me.ddlRes = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblInfoFrame = New System.Windows.Forms.Label()
        Me.lblUnitsWide = New System.Windows.Forms.Label()
        Me.btnChangeFrames = New System.Windows.Forms.Button()
        Me.panMain.SuspendLayout()
        Me.panMedia.SuspendLayout()
        Me.panAbout.SuspendLayout()
        Me.panFrames.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Lavender
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label1.Location = New System.Drawing.Point(7, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(560, 28)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "About Your Microsoft Chat"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnExit.Location = New System.Drawing.Point(224, 231)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(133, 21)
        Me.btnExit.TabIndex = 18
        Me.btnExit.Text = "&Exit"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(56, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(385, 21)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "This program is FREE and may be distributed freely (without modification). "
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(56, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(385, 21)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "This program is provided 'as is' without warranty or guarantee of any kind."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(52, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(388, 21)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "'Microsoft Chat Information' 1.1 By Sam. "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnEnableDlC
        '
        Me.btnEnableDlC.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnEnableDlC.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEnableDlC.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnEnableDlC.Location = New System.Drawing.Point(343, 119)
        Me.btnEnableDlC.Name = "btnEnableDlC"
        Me.btnEnableDlC.Size = New System.Drawing.Size(133, 21)
        Me.btnEnableDlC.TabIndex = 33
        Me.btnEnableDlC.Text = "Enable"
        Me.btnEnableDlC.Visible = False
        '
        'btnEnableDlB
        '
        Me.btnEnableDlB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnEnableDlB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEnableDlB.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnEnableDlB.Location = New System.Drawing.Point(343, 147)
        Me.btnEnableDlB.Name = "btnEnableDlB"
        Me.btnEnableDlB.Size = New System.Drawing.Size(133, 21)
        Me.btnEnableDlB.TabIndex = 34
        Me.btnEnableDlB.Text = "Enable"
        Me.btnEnableDlB.Visible = False
        '
        'lblChatPath
        '
        Me.lblChatPath.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChatPath.ForeColor = System.Drawing.Color.Indigo
        Me.lblChatPath.Location = New System.Drawing.Point(210, 7)
        Me.lblChatPath.Name = "lblChatPath"
        Me.lblChatPath.Size = New System.Drawing.Size(266, 21)
        Me.lblChatPath.TabIndex = 23
        '
        'lblInfoPath
        '
        Me.lblInfoPath.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoPath.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblInfoPath.Location = New System.Drawing.Point(7, 7)
        Me.lblInfoPath.Name = "lblInfoPath"
        Me.lblInfoPath.Size = New System.Drawing.Size(203, 21)
        Me.lblInfoPath.TabIndex = 22
        Me.lblInfoPath.Text = "Comic Chat is installed in:"
        '
        'lblInfoBGB
        '
        Me.lblInfoBGB.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoBGB.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblInfoBGB.Location = New System.Drawing.Point(7, 63)
        Me.lblInfoBGB.Name = "lblInfoBGB"
        Me.lblInfoBGB.Size = New System.Drawing.Size(203, 21)
        Me.lblInfoBGB.TabIndex = 25
        Me.lblInfoBGB.Text = "You last used the background:"
        '
        'lblBackground
        '
        Me.lblBackground.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackground.ForeColor = System.Drawing.Color.Indigo
        Me.lblBackground.Location = New System.Drawing.Point(210, 63)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(266, 21)
        Me.lblBackground.TabIndex = 24
        '
        'lblInfoAutoCh
        '
        Me.lblInfoAutoCh.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoAutoCh.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblInfoAutoCh.Location = New System.Drawing.Point(7, 119)
        Me.lblInfoAutoCh.Name = "lblInfoAutoCh"
        Me.lblInfoAutoCh.Size = New System.Drawing.Size(203, 21)
        Me.lblInfoAutoCh.TabIndex = 27
        Me.lblInfoAutoCh.Text = "Autodownload characters:"
        '
        'btnDisableDlC
        '
        Me.btnDisableDlC.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnDisableDlC.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDisableDlC.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnDisableDlC.Location = New System.Drawing.Point(343, 119)
        Me.btnDisableDlC.Name = "btnDisableDlC"
        Me.btnDisableDlC.Size = New System.Drawing.Size(133, 21)
        Me.btnDisableDlC.TabIndex = 31
        Me.btnDisableDlC.Text = "Disable"
        Me.btnDisableDlC.Visible = False
        '
        'btnDisableDlB
        '
        Me.btnDisableDlB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnDisableDlB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDisableDlB.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnDisableDlB.Location = New System.Drawing.Point(343, 147)
        Me.btnDisableDlB.Name = "btnDisableDlB"
        Me.btnDisableDlB.Size = New System.Drawing.Size(133, 21)
        Me.btnDisableDlB.TabIndex = 32
        Me.btnDisableDlB.Text = "Disable"
        Me.btnDisableDlB.Visible = False
        '
        'lblAutoC
        '
        Me.lblAutoC.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoC.ForeColor = System.Drawing.Color.Indigo
        Me.lblAutoC.Location = New System.Drawing.Point(210, 119)
        Me.lblAutoC.Name = "lblAutoC"
        Me.lblAutoC.Size = New System.Drawing.Size(98, 21)
        Me.lblAutoC.TabIndex = 28
        '
        'lblAutoB
        '
        Me.lblAutoB.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoB.ForeColor = System.Drawing.Color.Indigo
        Me.lblAutoB.Location = New System.Drawing.Point(210, 147)
        Me.lblAutoB.Name = "lblAutoB"
        Me.lblAutoB.Size = New System.Drawing.Size(98, 21)
        Me.lblAutoB.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.Label3.Location = New System.Drawing.Point(7, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(203, 21)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Autodownload backgrounds:"
        '
        'lblCharacter
        '
        Me.lblCharacter.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCharacter.ForeColor = System.Drawing.Color.Indigo
        Me.lblCharacter.Location = New System.Drawing.Point(210, 35)
        Me.lblCharacter.Name = "lblCharacter"
        Me.lblCharacter.Size = New System.Drawing.Size(266, 21)
        Me.lblCharacter.TabIndex = 18
        '
        'lblInfoAvb
        '
        Me.lblInfoAvb.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoAvb.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblInfoAvb.Location = New System.Drawing.Point(7, 35)
        Me.lblInfoAvb.Name = "lblInfoAvb"
        Me.lblInfoAvb.Size = New System.Drawing.Size(203, 21)
        Me.lblInfoAvb.TabIndex = 19
        Me.lblInfoAvb.Text = "You last wore the character: "
        '
        'lstMenu
        '
        Me.lstMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lstMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstMenu.ForeColor = System.Drawing.Color.White
        Me.lstMenu.Items.AddRange(New Object() {"Main", "Media", "Frames", "About"})
        Me.lstMenu.Location = New System.Drawing.Point(7, 42)
        Me.lstMenu.Name = "lstMenu"
        Me.lstMenu.Size = New System.Drawing.Size(63, 184)
        Me.lstMenu.TabIndex = 24
        '
        'tmrMedia
        '
        Me.tmrMedia.Interval = 850
        '
        'panMain
        '
        Me.panMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panMain.Controls.Add(Me.lblAutoC)
        Me.panMain.Controls.Add(Me.lblAutoB)
        Me.panMain.Controls.Add(Me.Label3)
        Me.panMain.Controls.Add(Me.lblCharacter)
        Me.panMain.Controls.Add(Me.lblInfoAvb)
        Me.panMain.Controls.Add(Me.btnEnableDlC)
        Me.panMain.Controls.Add(Me.btnEnableDlB)
        Me.panMain.Controls.Add(Me.lblChatPath)
        Me.panMain.Controls.Add(Me.lblInfoPath)
        Me.panMain.Controls.Add(Me.lblInfoBGB)
        Me.panMain.Controls.Add(Me.lblBackground)
        Me.panMain.Controls.Add(Me.lblInfoAutoCh)
        Me.panMain.Controls.Add(Me.btnDisableDlC)
        Me.panMain.Controls.Add(Me.btnDisableDlB)
        Me.panMain.Location = New System.Drawing.Point(70, 42)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(497, 182)
        Me.panMain.TabIndex = 25
        '
        'panMedia
        '
        Me.panMedia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panMedia.Controls.Add(Me.lblPaths)
        Me.panMedia.Controls.Add(Me.chkSubs)
        Me.panMedia.Controls.Add(Me.btnAddPath)
        Me.panMedia.Controls.Add(Me.lblMediaPlay)
        Me.panMedia.Controls.Add(Me.btnMediaDisable)
        Me.panMedia.Controls.Add(Me.btnMediaEnable)
        Me.panMedia.Controls.Add(Me.Label6)
        Me.panMedia.Controls.Add(Me.lstSounds)
        Me.panMedia.Controls.Add(Me.btnRemove)
        Me.panMedia.Location = New System.Drawing.Point(70, 42)
        Me.panMedia.Name = "panMedia"
        Me.panMedia.Size = New System.Drawing.Size(497, 182)
        Me.panMedia.TabIndex = 26
        Me.panMedia.Visible = False
        '
        'lblPaths
        '
        Me.lblPaths.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblPaths.Location = New System.Drawing.Point(364, 147)
        Me.lblPaths.Name = "lblPaths"
        Me.lblPaths.Size = New System.Drawing.Size(112, 14)
        Me.lblPaths.TabIndex = 45
        Me.lblPaths.Text = "# Paths:"
        '
        'chkSubs
        '
        Me.chkSubs.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.chkSubs.Location = New System.Drawing.Point(364, 112)
        Me.chkSubs.Name = "chkSubs"
        Me.chkSubs.Size = New System.Drawing.Size(119, 14)
        Me.chkSubs.TabIndex = 44
        Me.chkSubs.Text = "Include Subfolders"
        '
        'btnAddPath
        '
        Me.btnAddPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnAddPath.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddPath.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnAddPath.Location = New System.Drawing.Point(364, 84)
        Me.btnAddPath.Name = "btnAddPath"
        Me.btnAddPath.Size = New System.Drawing.Size(112, 21)
        Me.btnAddPath.TabIndex = 43
        Me.btnAddPath.Text = "Add Path"
        '
        'lblMediaPlay
        '
        Me.lblMediaPlay.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMediaPlay.ForeColor = System.Drawing.Color.Indigo
        Me.lblMediaPlay.Location = New System.Drawing.Point(210, 7)
        Me.lblMediaPlay.Name = "lblMediaPlay"
        Me.lblMediaPlay.Size = New System.Drawing.Size(98, 21)
        Me.lblMediaPlay.TabIndex = 40
        '
        'btnMediaDisable
        '
        Me.btnMediaDisable.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnMediaDisable.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnMediaDisable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnMediaDisable.Location = New System.Drawing.Point(343, 7)
        Me.btnMediaDisable.Name = "btnMediaDisable"
        Me.btnMediaDisable.Size = New System.Drawing.Size(133, 21)
        Me.btnMediaDisable.TabIndex = 39
        Me.btnMediaDisable.Text = "Disable"
        Me.btnMediaDisable.Visible = False
        '
        'btnMediaEnable
        '
        Me.btnMediaEnable.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnMediaEnable.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnMediaEnable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnMediaEnable.Location = New System.Drawing.Point(343, 7)
        Me.btnMediaEnable.Name = "btnMediaEnable"
        Me.btnMediaEnable.Size = New System.Drawing.Size(133, 21)
        Me.btnMediaEnable.TabIndex = 38
        Me.btnMediaEnable.Text = "Enable"
        Me.btnMediaEnable.Visible = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.Label6.Location = New System.Drawing.Point(7, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(203, 21)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Media Playing: "
        '
        'lstSounds
        '
        Me.lstSounds.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstSounds.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstSounds.HorizontalScrollbar = True
        Me.lstSounds.Location = New System.Drawing.Point(7, 42)
        Me.lstSounds.Name = "lstSounds"
        Me.lstSounds.Size = New System.Drawing.Size(350, 119)
        Me.lstSounds.TabIndex = 36
        '
        'btnRemove
        '
        Me.btnRemove.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRemove.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnRemove.Location = New System.Drawing.Point(364, 56)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(112, 21)
        Me.btnRemove.TabIndex = 41
        Me.btnRemove.Text = "Remove Selected"
        '
        'panAbout
        '
        Me.panAbout.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panAbout.Controls.Add(Me.LinkLabel1)
        Me.panAbout.Controls.Add(Me.Label5)
        Me.panAbout.Controls.Add(Me.Label4)
        Me.panAbout.Controls.Add(Me.Label2)
        Me.panAbout.Location = New System.Drawing.Point(70, 42)
        Me.panAbout.Name = "panAbout"
        Me.panAbout.Size = New System.Drawing.Size(497, 182)
        Me.panAbout.TabIndex = 27
        Me.panAbout.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.Location = New System.Drawing.Point(196, 154)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(98, 14)
        Me.LinkLabel1.TabIndex = 3
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Tag = ""
        Me.LinkLabel1.Text = "Homepage"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fldWavePath
        '
        Me.fldWavePath.Description = "Please select a folder to add to your sound path in Microsoft Chat"
        Me.fldWavePath.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.fldWavePath.ShowNewFolderButton = False
        '
        'panFrames
        '
        Me.panFrames.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panFrames.Controls.Add(Me.ddlFrames)
        Me.panFrames.Controls.Add(Me.ddlRes)
        Me.panFrames.Controls.Add(Me.Label8)
        Me.panFrames.Controls.Add(Me.Label7)
        Me.panFrames.Controls.Add(Me.lblInfoFrame)
        Me.panFrames.Controls.Add(Me.lblUnitsWide)
        Me.panFrames.Controls.Add(Me.btnChangeFrames)
        Me.panFrames.Location = New System.Drawing.Point(70, 42)
        Me.panFrames.Name = "panFrames"
        Me.panFrames.Size = New System.Drawing.Size(497, 182)
        Me.panFrames.TabIndex = 28
        Me.panFrames.Visible = False
        '
        'ddlFrames
        '
        Me.ddlFrames.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ddlFrames.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlFrames.ForeColor = System.Drawing.Color.Navy
        Me.ddlFrames.Location = New System.Drawing.Point(189, 77)
        Me.ddlFrames.Name = "ddlFrames"
        Me.ddlFrames.Size = New System.Drawing.Size(42, 21)
        Me.ddlFrames.TabIndex = 33
        '
        'ddlRes
        '
        Me.ddlRes.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ddlRes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlRes.ForeColor = System.Drawing.Color.Navy
        Me.ddlRes.Items.AddRange(New Object() {"800x600", "960x600", "1024x768", "1152x864", "1280x800", "1280x1024"})
        Me.ddlRes.Location = New System.Drawing.Point(189, 49)
        Me.ddlRes.Name = "ddlRes"
        Me.ddlRes.Size = New System.Drawing.Size(121, 21)
        Me.ddlRes.TabIndex = 32
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.Label8.Location = New System.Drawing.Point(21, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(154, 21)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Number of frames:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.Label7.Location = New System.Drawing.Point(21, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(154, 21)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Select your resolution:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInfoFrame
        '
        Me.lblInfoFrame.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoFrame.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblInfoFrame.Location = New System.Drawing.Point(14, 14)
        Me.lblInfoFrame.Name = "lblInfoFrame"
        Me.lblInfoFrame.Size = New System.Drawing.Size(203, 21)
        Me.lblInfoFrame.TabIndex = 27
        Me.lblInfoFrame.Text = "Comics panels accross screen:"
        '
        'lblUnitsWide
        '
        Me.lblUnitsWide.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitsWide.ForeColor = System.Drawing.Color.Indigo
        Me.lblUnitsWide.Location = New System.Drawing.Point(217, 14)
        Me.lblUnitsWide.Name = "lblUnitsWide"
        Me.lblUnitsWide.Size = New System.Drawing.Size(56, 21)
        Me.lblUnitsWide.TabIndex = 28
        '
        'btnChangeFrames
        '
        Me.btnChangeFrames.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnChangeFrames.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnChangeFrames.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnChangeFrames.Location = New System.Drawing.Point(154, 119)
        Me.btnChangeFrames.Name = "btnChangeFrames"
        Me.btnChangeFrames.Size = New System.Drawing.Size(133, 21)
        Me.btnChangeFrames.TabIndex = 29
        Me.btnChangeFrames.Text = "Change"
        '
        'MsChatInfo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(575, 260)
        Me.Controls.Add(Me.lstMenu)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.panAbout)
        Me.Controls.Add(Me.panMedia)
        Me.Controls.Add(Me.panFrames)
        Me.Controls.Add(Me.panMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MsChatInfo"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Microsoft Chat 2.5 Information (v1.1)"
        Me.panMain.ResumeLayout(False)
        Me.panMedia.ResumeLayout(False)
        Me.panAbout.ResumeLayout(False)
        Me.panFrames.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class
