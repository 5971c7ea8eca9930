Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.tmrChat = New System.Windows.Forms.Timer(Me.components)
        Me.WMA = New AxWMPLib.AxWindowsMediaPlayer
        Me.Open1 = New System.Windows.Forms.OpenFileDialog
        Me.DirectorySearcher1 = New System.DirectoryServices.DirectorySearcher
        Me.folder = New System.Windows.Forms.FolderBrowserDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PlayFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StopFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearPlaylistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExpandAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ColapseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShuffleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OtherSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RepeatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MuteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnableChatScanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChatSendingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisplayAlbumArtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisplayInfoBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisplayWMPBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisplaySongsAsNodesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlwaysOnTopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SkinsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DarkBlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreepyOrangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PukeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadSkinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutTheCurrentSkinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommandsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SendToTrayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.picAlbum = New System.Windows.Forms.PictureBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.labSize = New System.Windows.Forms.Label
        Me.labGen = New System.Windows.Forms.Label
        Me.labAlbum = New System.Windows.Forms.Label
        Me.labArt = New System.Windows.Forms.Label
        Me.labSong = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.panelLoad = New System.Windows.Forms.TableLayoutPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.menu1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.tmrRand = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.PanSearch = New System.Windows.Forms.TableLayoutPanel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lstSearch = New System.Windows.Forms.ListBox
        Me.TxtSearch = New System.Windows.Forms.TextBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label8 = New System.Windows.Forms.Label
        CType(Me.WMA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.picAlbum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.panelLoad.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menu1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanSearch.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrChat
        '
        Me.tmrChat.Enabled = True
        '
        'WMA
        '
        Me.WMA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.WMA.Enabled = True
        Me.WMA.Location = New System.Drawing.Point(0, 383)
        Me.WMA.Name = "WMA"
        Me.WMA.OcxState = CType(resources.GetObject("WMA.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WMA.Size = New System.Drawing.Size(227, 46)
        Me.WMA.TabIndex = 3
        '
        'Open1
        '
        Me.Open1.FileName = "OpenFileDialog1"
        '
        'DirectorySearcher1
        '
        Me.DirectorySearcher1.ClientTimeout = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerPageTimeLimit = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerTimeLimit = System.TimeSpan.Parse("-00:00:01")
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.MenuStrip1.BackgroundImage = CType(resources.GetObject("MenuStrip1.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FilesToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.HelpToolStripMenuItem, Me.SendToTrayToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(227, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FilesToolStripMenuItem
        '
        Me.FilesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadFilesToolStripMenuItem, Me.LoadDirectoryToolStripMenuItem, Me.DeleteFileToolStripMenuItem, Me.PlayFileToolStripMenuItem, Me.StopFileToolStripMenuItem, Me.SearchFilesToolStripMenuItem, Me.ClearPlaylistToolStripMenuItem, Me.ExpandAllToolStripMenuItem, Me.ColapseAllToolStripMenuItem})
        Me.FilesToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.FilesToolStripMenuItem.Name = "FilesToolStripMenuItem"
        Me.FilesToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.FilesToolStripMenuItem.Text = "Files"
        '
        'LoadFilesToolStripMenuItem
        '
        Me.LoadFilesToolStripMenuItem.Name = "LoadFilesToolStripMenuItem"
        Me.LoadFilesToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.LoadFilesToolStripMenuItem.Text = "Load file(s)"
        '
        'LoadDirectoryToolStripMenuItem
        '
        Me.LoadDirectoryToolStripMenuItem.Name = "LoadDirectoryToolStripMenuItem"
        Me.LoadDirectoryToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.LoadDirectoryToolStripMenuItem.Text = "Load directory"
        '
        'DeleteFileToolStripMenuItem
        '
        Me.DeleteFileToolStripMenuItem.Name = "DeleteFileToolStripMenuItem"
        Me.DeleteFileToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.DeleteFileToolStripMenuItem.Text = "Remove file from amp"
        '
        'PlayFileToolStripMenuItem
        '
        Me.PlayFileToolStripMenuItem.Name = "PlayFileToolStripMenuItem"
        Me.PlayFileToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.PlayFileToolStripMenuItem.Text = "Play file"
        '
        'StopFileToolStripMenuItem
        '
        Me.StopFileToolStripMenuItem.Name = "StopFileToolStripMenuItem"
        Me.StopFileToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.StopFileToolStripMenuItem.Text = "Stop file"
        '
        'SearchFilesToolStripMenuItem
        '
        Me.SearchFilesToolStripMenuItem.Name = "SearchFilesToolStripMenuItem"
        Me.SearchFilesToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SearchFilesToolStripMenuItem.Text = "Search files"
        '
        'ClearPlaylistToolStripMenuItem
        '
        Me.ClearPlaylistToolStripMenuItem.Name = "ClearPlaylistToolStripMenuItem"
        Me.ClearPlaylistToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ClearPlaylistToolStripMenuItem.Text = "Clear playlist"
        '
        'ExpandAllToolStripMenuItem
        '
        Me.ExpandAllToolStripMenuItem.Name = "ExpandAllToolStripMenuItem"
        Me.ExpandAllToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ExpandAllToolStripMenuItem.Text = "Expand all"
        '
        'ColapseAllToolStripMenuItem
        '
        Me.ColapseAllToolStripMenuItem.Name = "ColapseAllToolStripMenuItem"
        Me.ColapseAllToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ColapseAllToolStripMenuItem.Text = "Collapse all"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Checked = True
        Me.SettingsToolStripMenuItem.CheckOnClick = True
        Me.SettingsToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShuffleToolStripMenuItem, Me.OtherSettingsToolStripMenuItem, Me.RepeatToolStripMenuItem, Me.MuteToolStripMenuItem, Me.EnableChatScanToolStripMenuItem, Me.ChatSendingToolStripMenuItem, Me.DisplayAlbumArtToolStripMenuItem, Me.DisplayInfoBoxToolStripMenuItem, Me.DisplayWMPBoxToolStripMenuItem, Me.DisplaySongsAsNodesToolStripMenuItem, Me.AlwaysOnTopToolStripMenuItem, Me.SkinsToolStripMenuItem})
        Me.SettingsToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'ShuffleToolStripMenuItem
        '
        Me.ShuffleToolStripMenuItem.CheckOnClick = True
        Me.ShuffleToolStripMenuItem.Name = "ShuffleToolStripMenuItem"
        Me.ShuffleToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ShuffleToolStripMenuItem.Text = "Shuffle"
        '
        'OtherSettingsToolStripMenuItem
        '
        Me.OtherSettingsToolStripMenuItem.Name = "OtherSettingsToolStripMenuItem"
        Me.OtherSettingsToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.OtherSettingsToolStripMenuItem.Text = "Other Settings"
        '
        'RepeatToolStripMenuItem
        '
        Me.RepeatToolStripMenuItem.CheckOnClick = True
        Me.RepeatToolStripMenuItem.Name = "RepeatToolStripMenuItem"
        Me.RepeatToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.RepeatToolStripMenuItem.Text = "Repeat"
        '
        'MuteToolStripMenuItem
        '
        Me.MuteToolStripMenuItem.CheckOnClick = True
        Me.MuteToolStripMenuItem.Name = "MuteToolStripMenuItem"
        Me.MuteToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.MuteToolStripMenuItem.Text = "Mute"
        '
        'EnableChatScanToolStripMenuItem
        '
        Me.EnableChatScanToolStripMenuItem.Checked = True
        Me.EnableChatScanToolStripMenuItem.CheckOnClick = True
        Me.EnableChatScanToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnableChatScanToolStripMenuItem.Name = "EnableChatScanToolStripMenuItem"
        Me.EnableChatScanToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.EnableChatScanToolStripMenuItem.Text = "Chat Scan"
        '
        'ChatSendingToolStripMenuItem
        '
        Me.ChatSendingToolStripMenuItem.Checked = True
        Me.ChatSendingToolStripMenuItem.CheckOnClick = True
        Me.ChatSendingToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChatSendingToolStripMenuItem.Name = "ChatSendingToolStripMenuItem"
        Me.ChatSendingToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ChatSendingToolStripMenuItem.Text = "Chat Send"
        '
        'DisplayAlbumArtToolStripMenuItem
        '
        Me.DisplayAlbumArtToolStripMenuItem.Checked = True
        Me.DisplayAlbumArtToolStripMenuItem.CheckOnClick = True
        Me.DisplayAlbumArtToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DisplayAlbumArtToolStripMenuItem.Name = "DisplayAlbumArtToolStripMenuItem"
        Me.DisplayAlbumArtToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.DisplayAlbumArtToolStripMenuItem.Text = "Display album art"
        '
        'DisplayInfoBoxToolStripMenuItem
        '
        Me.DisplayInfoBoxToolStripMenuItem.Checked = True
        Me.DisplayInfoBoxToolStripMenuItem.CheckOnClick = True
        Me.DisplayInfoBoxToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DisplayInfoBoxToolStripMenuItem.Name = "DisplayInfoBoxToolStripMenuItem"
        Me.DisplayInfoBoxToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.DisplayInfoBoxToolStripMenuItem.Text = "Display info box"
        '
        'DisplayWMPBoxToolStripMenuItem
        '
        Me.DisplayWMPBoxToolStripMenuItem.Checked = True
        Me.DisplayWMPBoxToolStripMenuItem.CheckOnClick = True
        Me.DisplayWMPBoxToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DisplayWMPBoxToolStripMenuItem.Name = "DisplayWMPBoxToolStripMenuItem"
        Me.DisplayWMPBoxToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.DisplayWMPBoxToolStripMenuItem.Text = "Display WMP box"
        '
        'DisplaySongsAsNodesToolStripMenuItem
        '
        Me.DisplaySongsAsNodesToolStripMenuItem.Checked = True
        Me.DisplaySongsAsNodesToolStripMenuItem.CheckOnClick = True
        Me.DisplaySongsAsNodesToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DisplaySongsAsNodesToolStripMenuItem.Name = "DisplaySongsAsNodesToolStripMenuItem"
        Me.DisplaySongsAsNodesToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.DisplaySongsAsNodesToolStripMenuItem.Text = "Display songs as nodes"
        '
        'AlwaysOnTopToolStripMenuItem
        '
        Me.AlwaysOnTopToolStripMenuItem.Checked = True
        Me.AlwaysOnTopToolStripMenuItem.CheckOnClick = True
        Me.AlwaysOnTopToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AlwaysOnTopToolStripMenuItem.Name = "AlwaysOnTopToolStripMenuItem"
        Me.AlwaysOnTopToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.AlwaysOnTopToolStripMenuItem.Text = "Always on top"
        '
        'SkinsToolStripMenuItem
        '
        Me.SkinsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BlueToolStripMenuItem, Me.DarkBlueToolStripMenuItem, Me.CreepyOrangeToolStripMenuItem, Me.PukeToolStripMenuItem, Me.PinkToolStripMenuItem, Me.PiToolStripMenuItem, Me.LoadSkinToolStripMenuItem, Me.AboutTheCurrentSkinToolStripMenuItem})
        Me.SkinsToolStripMenuItem.Name = "SkinsToolStripMenuItem"
        Me.SkinsToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.SkinsToolStripMenuItem.Text = "Skins"
        '
        'BlueToolStripMenuItem
        '
        Me.BlueToolStripMenuItem.Name = "BlueToolStripMenuItem"
        Me.BlueToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.BlueToolStripMenuItem.Text = "Blue"
        '
        'DarkBlueToolStripMenuItem
        '
        Me.DarkBlueToolStripMenuItem.Name = "DarkBlueToolStripMenuItem"
        Me.DarkBlueToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.DarkBlueToolStripMenuItem.Text = "Black"
        '
        'CreepyOrangeToolStripMenuItem
        '
        Me.CreepyOrangeToolStripMenuItem.Name = "CreepyOrangeToolStripMenuItem"
        Me.CreepyOrangeToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.CreepyOrangeToolStripMenuItem.Text = "Creepy Orange"
        '
        'PukeToolStripMenuItem
        '
        Me.PukeToolStripMenuItem.Name = "PukeToolStripMenuItem"
        Me.PukeToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.PukeToolStripMenuItem.Text = "Puke"
        '
        'PinkToolStripMenuItem
        '
        Me.PinkToolStripMenuItem.Name = "PinkToolStripMenuItem"
        Me.PinkToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.PinkToolStripMenuItem.Text = "Pink"
        '
        'PiToolStripMenuItem
        '
        Me.PiToolStripMenuItem.Name = "PiToolStripMenuItem"
        Me.PiToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.PiToolStripMenuItem.Text = "Pink Hearts"
        '
        'LoadSkinToolStripMenuItem
        '
        Me.LoadSkinToolStripMenuItem.Name = "LoadSkinToolStripMenuItem"
        Me.LoadSkinToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.LoadSkinToolStripMenuItem.Text = "Load Skin"
        '
        'AboutTheCurrentSkinToolStripMenuItem
        '
        Me.AboutTheCurrentSkinToolStripMenuItem.Name = "AboutTheCurrentSkinToolStripMenuItem"
        Me.AboutTheCurrentSkinToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.AboutTheCurrentSkinToolStripMenuItem.Text = "About the current skin"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.CommandsToolStripMenuItem})
        Me.HelpToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'CommandsToolStripMenuItem
        '
        Me.CommandsToolStripMenuItem.Name = "CommandsToolStripMenuItem"
        Me.CommandsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.CommandsToolStripMenuItem.Text = "Commands and chatsends"
        '
        'SendToTrayToolStripMenuItem
        '
        Me.SendToTrayToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.SendToTrayToolStripMenuItem.Name = "SendToTrayToolStripMenuItem"
        Me.SendToTrayToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.SendToTrayToolStripMenuItem.Text = "Tray"
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackgroundImage = My.Resources.Resources.back
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 106.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(227, 359)
        Me.TableLayoutPanel1.TabIndex = 15
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(221, 100)
        Me.Panel1.TabIndex = 13
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 43.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.picAlbum, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel4, 2, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(221, 100)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'picAlbum
        '
        Me.picAlbum.ErrorImage = CType(resources.GetObject("picAlbum.ErrorImage"), System.Drawing.Image)
        Me.picAlbum.Image = CType(resources.GetObject("picAlbum.Image"), System.Drawing.Image)
        Me.picAlbum.Location = New System.Drawing.Point(3, 3)
        Me.picAlbum.Name = "picAlbum"
        Me.picAlbum.Size = New System.Drawing.Size(90, 90)
        Me.picAlbum.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picAlbum.TabIndex = 0
        Me.picAlbum.TabStop = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label6, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label5, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label4, 0, 2)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(96, 0)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 5
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.36424!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.52318!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.11258!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(43, 100)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(0, 75)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 25)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Size"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 3)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Artist"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(0, 56)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 19)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Genre"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 19)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 19)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Song"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(0, 38)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 18)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Album"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 164.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.labSize, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.labGen, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.labAlbum, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.labArt, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.labSong, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(142, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 5
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.62914!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.25828!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.11258!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(164, 94)
        Me.TableLayoutPanel4.TabIndex = 2
        '
        'labSize
        '
        Me.labSize.AutoEllipsis = True
        Me.labSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labSize.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSize.ForeColor = System.Drawing.Color.White
        Me.labSize.Location = New System.Drawing.Point(0, 72)
        Me.labSize.Margin = New System.Windows.Forms.Padding(0)
        Me.labSize.Name = "labSize"
        Me.labSize.Size = New System.Drawing.Size(164, 22)
        Me.labSize.TabIndex = 11
        Me.labSize.Text = "size"
        '
        'labGen
        '
        Me.labGen.AutoEllipsis = True
        Me.labGen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labGen.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGen.ForeColor = System.Drawing.Color.White
        Me.labGen.Location = New System.Drawing.Point(0, 52)
        Me.labGen.Margin = New System.Windows.Forms.Padding(0)
        Me.labGen.Name = "labGen"
        Me.labGen.Size = New System.Drawing.Size(164, 20)
        Me.labGen.TabIndex = 10
        Me.labGen.Text = "genere"
        '
        'labAlbum
        '
        Me.labAlbum.AutoEllipsis = True
        Me.labAlbum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labAlbum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAlbum.ForeColor = System.Drawing.Color.White
        Me.labAlbum.Location = New System.Drawing.Point(0, 35)
        Me.labAlbum.Margin = New System.Windows.Forms.Padding(0)
        Me.labAlbum.Name = "labAlbum"
        Me.labAlbum.Size = New System.Drawing.Size(164, 17)
        Me.labAlbum.TabIndex = 9
        Me.labAlbum.Text = "album"
        '
        'labArt
        '
        Me.labArt.AutoEllipsis = True
        Me.labArt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labArt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labArt.ForeColor = System.Drawing.Color.White
        Me.labArt.Location = New System.Drawing.Point(0, 0)
        Me.labArt.Margin = New System.Windows.Forms.Padding(0)
        Me.labArt.Name = "labArt"
        Me.labArt.Size = New System.Drawing.Size(164, 18)
        Me.labArt.TabIndex = 7
        Me.labArt.Text = "artist"
        '
        'labSong
        '
        Me.labSong.AutoEllipsis = True
        Me.labSong.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labSong.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSong.ForeColor = System.Drawing.Color.White
        Me.labSong.Location = New System.Drawing.Point(0, 18)
        Me.labSong.Margin = New System.Windows.Forms.Padding(0)
        Me.labSong.Name = "labSong"
        Me.labSong.Size = New System.Drawing.Size(164, 17)
        Me.labSong.TabIndex = 8
        Me.labSong.Text = "song"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.panelLoad)
        Me.Panel3.Controls.Add(Me.ListBox1)
        Me.Panel3.Controls.Add(Me.TreeView1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 109)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(221, 247)
        Me.Panel3.TabIndex = 14
        '
        'panelLoad
        '
        Me.panelLoad.BackgroundImage = My.Resources.Resources.back
        Me.panelLoad.ColumnCount = 3
        Me.panelLoad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 52.02127!))
        Me.panelLoad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 174.0!))
        Me.panelLoad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.97873!))
        Me.panelLoad.Controls.Add(Me.Panel2, 1, 1)
        Me.panelLoad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelLoad.Location = New System.Drawing.Point(0, 0)
        Me.panelLoad.Name = "panelLoad"
        Me.panelLoad.RowCount = 3
        Me.panelLoad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 51.42857!))
        Me.panelLoad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 244.0!))
        Me.panelLoad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 48.57143!))
        Me.panelLoad.Size = New System.Drawing.Size(221, 247)
        Me.panelLoad.TabIndex = 16
        Me.panelLoad.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Controls.Add(Me.ProgressBar1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(27, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(168, 238)
        Me.Panel2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 32)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Loading directory 1 of 1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox3
        '
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Image = My.Resources.Resources.loading
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(168, 55)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 222)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(168, 16)
        Me.ProgressBar1.TabIndex = 0
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(221, 238)
        Me.ListBox1.TabIndex = 15
        Me.ListBox1.Visible = False
        '
        'TreeView1
        '
        Me.TreeView1.AllowDrop = True
        Me.TreeView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.ForeColor = System.Drawing.Color.White
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.ShowLines = False
        Me.TreeView1.Size = New System.Drawing.Size(221, 247)
        Me.TreeView1.TabIndex = 8
        '
        'menu1
        '
        Me.menu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem, Me.ShowToolStripMenuItem})
        Me.menu1.Name = "menu1"
        Me.menu1.Size = New System.Drawing.Size(112, 48)
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'ShowToolStripMenuItem
        '
        Me.ShowToolStripMenuItem.Name = "ShowToolStripMenuItem"
        Me.ShowToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.ShowToolStripMenuItem.Text = "Show"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BackgroundImage = My.Resources.Resources.back
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 52.02127!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 173.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.97873!))
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 3
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Controls.Add(Me.ProgressBar2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(-74, -121)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(167, 238)
        Me.Panel4.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(3, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(164, 32)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Loading directory 1 of 1"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = My.Resources.Resources.loading
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(167, 55)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar2.Location = New System.Drawing.Point(0, 222)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(167, 16)
        Me.ProgressBar2.TabIndex = 0
        '
        'PanSearch
        '
        Me.PanSearch.BackgroundImage = My.Resources.Resources.back
        Me.PanSearch.ColumnCount = 3
        Me.PanSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.PanSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.PanSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.PanSearch.Controls.Add(Me.Panel5, 1, 1)
        Me.PanSearch.Controls.Add(Me.LinkLabel1, 1, 2)
        Me.PanSearch.Controls.Add(Me.Label8, 1, 0)
        Me.PanSearch.Location = New System.Drawing.Point(243, 30)
        Me.PanSearch.Name = "PanSearch"
        Me.PanSearch.RowCount = 3
        Me.PanSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.PanSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.PanSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.PanSearch.Size = New System.Drawing.Size(238, 283)
        Me.PanSearch.TabIndex = 17
        Me.PanSearch.Visible = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.BackgroundImage = CType(resources.GetObject("Panel5.BackgroundImage"), System.Drawing.Image)
        Me.Panel5.Controls.Add(Me.lstSearch)
        Me.Panel5.Controls.Add(Me.TxtSearch)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(23, 23)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(192, 237)
        Me.Panel5.TabIndex = 0
        '
        'lstSearch
        '
        Me.lstSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lstSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSearch.ForeColor = System.Drawing.Color.White
        Me.lstSearch.FormattingEnabled = True
        Me.lstSearch.ItemHeight = 14
        Me.lstSearch.Location = New System.Drawing.Point(0, 20)
        Me.lstSearch.Name = "lstSearch"
        Me.lstSearch.Size = New System.Drawing.Size(192, 214)
        Me.lstSearch.TabIndex = 1
        '
        'TxtSearch
        '
        Me.TxtSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TxtSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtSearch.ForeColor = System.Drawing.Color.White
        Me.TxtSearch.Location = New System.Drawing.Point(0, 0)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(192, 20)
        Me.TxtSearch.TabIndex = 0
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LinkLabel1.LinkColor = System.Drawing.Color.AliceBlue
        Me.LinkLabel1.Location = New System.Drawing.Point(23, 263)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(192, 20)
        Me.LinkLabel1.TabIndex = 2
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "close"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(23, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(192, 20)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Search files"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back
        Me.ClientSize = New System.Drawing.Size(227, 429)
        Me.Controls.Add(Me.PanSearch)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.WMA)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "elite amp (.NET)"
        CType(Me.WMA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.picAlbum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.panelLoad.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menu1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanSearch.ResumeLayout(False)
        Me.PanSearch.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
