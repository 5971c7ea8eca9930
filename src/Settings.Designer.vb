<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class settings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>Playing <b>%song</b> by <b>%artist</b> from the album <b>%album</b> which" & _
                    " is <b>%size")
        Dim TreeNode2 As System.Windows.Forms.TreeNode
        Dim TreeNode3 As System.Windows.Forms.TreeNode
        Dim TreeNode4 As System.Windows.Forms.TreeNode
        Dim TreeNode5 As System.Windows.Forms.TreeNode
        Dim TreeNode6 As System.Windows.Forms.TreeNode
        Dim TreeNode7 As System.Windows.Forms.TreeNode
        Dim TreeNode8 As System.Windows.Forms.TreeNode
        Dim TreeNode9 As System.Windows.Forms.TreeNode
        Dim TreeNode10 As System.Windows.Forms.TreeNode
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>You have not played anything")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("p?", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode11})
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>Playing <b>%song</b> by <b>%artist</b> from the album <b>%album</b> which" & _
                    " is <b>%size")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>Could not find any music matching <b>%string")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("<b>%number</b> selections matching <b>%string</b>, displaying choices")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("play", New System.Windows.Forms.TreeNode() {TreeNode13, TreeNode14, TreeNode15})
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>Could not find any music matching <b>%string")
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("random", New System.Windows.Forms.TreeNode() {TreeNode17})
        TreeNode2 = New System.Windows.Forms.TreeNode("</b>media has been paused")
        TreeNode3 = New System.Windows.Forms.TreeNode("pause", New System.Windows.Forms.TreeNode() {TreeNode2})
        TreeNode4 = New System.Windows.Forms.TreeNode("</b>media stopped")
        TreeNode5 = New System.Windows.Forms.TreeNode("stop", New System.Windows.Forms.TreeNode() {TreeNode4})
        TreeNode6 = New System.Windows.Forms.TreeNode("</b>Playing <b>%song</b> by <b>%artist</b> from the album <b>%album</b> which" & _
                    " is <b>%size")
        TreeNode7 = New System.Windows.Forms.TreeNode("</b>there are no previous items to play")
        TreeNode8 = New System.Windows.Forms.TreeNode("prev", New System.Windows.Forms.TreeNode() {TreeNode6, TreeNode7})
        TreeNode9 = New System.Windows.Forms.TreeNode("Set media position forward by %string")
        TreeNode10 = New System.Windows.Forms.TreeNode("The time is not valid")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("forward", New System.Windows.Forms.TreeNode() {TreeNode9, TreeNode10})
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Set media position back by %string")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("The time is not valid")
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("back", New System.Windows.Forms.TreeNode() {TreeNode20, TreeNode21})
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fast forwarding...")
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("ff", New System.Windows.Forms.TreeNode() {TreeNode23})
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fast reversing...")
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("fr", New System.Windows.Forms.TreeNode() {TreeNode25})
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>Loaded <b>%number</b> song(s)")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>The skin has been loaded")
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>The path wasn't found")
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>File type not supported")
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("load", New System.Windows.Forms.TreeNode() {TreeNode27, TreeNode28, TreeNode29, TreeNode30})
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>The playlist has been saved successfully")
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>The path wasn't found")
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("save", New System.Windows.Forms.TreeNode() {TreeNode32, TreeNode33})
        Dim TreeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>The playlist has been cleared")
        Dim TreeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>The chat has been cleared")
        Dim TreeNode37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("clear", New System.Windows.Forms.TreeNode() {TreeNode35, TreeNode36})
        Dim TreeNode38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("<b>%number</b> item(s) removed")
        Dim TreeNode39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>Could not find any music matching <b>%string")
        Dim TreeNode40 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("remove", New System.Windows.Forms.TreeNode() {TreeNode38, TreeNode39})
        Dim TreeNode41 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>The requested mode has been set")
        Dim TreeNode42 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>%string is not a valid mode")
        Dim TreeNode43 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("mode", New System.Windows.Forms.TreeNode() {TreeNode41, TreeNode42})
        Dim TreeNode44 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>The requested mode has been unset")
        Dim TreeNode45 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>%string is not a valid mode")
        Dim TreeNode46 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("xmode", New System.Windows.Forms.TreeNode() {TreeNode44, TreeNode45})
        Dim TreeNode47 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>elite amp has been sent to the tray")
        Dim TreeNode48 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("tray", New System.Windows.Forms.TreeNode() {TreeNode47})
        Dim TreeNode49 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>Showing elite amp")
        Dim TreeNode50 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("show", New System.Windows.Forms.TreeNode() {TreeNode49})
        Dim TreeNode51 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("</b>volume has been set to <b>%string")
        Dim TreeNode52 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("<b>%string</b> is not a valid value")
        Dim TreeNode53 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("volume", New System.Windows.Forms.TreeNode() {TreeNode51, TreeNode52})
        Dim TreeNode54 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Joining <b>%string")
        Dim TreeNode55 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("join", New System.Windows.Forms.TreeNode() {TreeNode54})
        Dim TreeNode56 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Away message set ""<b>%string</b>""")
        Dim TreeNode57 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("setaway", New System.Windows.Forms.TreeNode() {TreeNode56})
        Dim TreeNode58 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Opened IM session with <b>%string")
        Dim TreeNode59 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("sendim", New System.Windows.Forms.TreeNode() {TreeNode58})
        Dim TreeNode60 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("close")
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.trigd = New System.Windows.Forms.RadioButton
        Me.triga = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(140, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(388, 253)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TabPage1.BackgroundImage = My.Resources.Resources.back
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 19)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(380, 230)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Commands / Chat Sends"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = My.Resources.Resources.test1
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TreeView1)
        Me.Panel1.Controls.Add(Me.trigd)
        Me.Panel1.Controls.Add(Me.triga)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(374, 224)
        Me.Panel1.TabIndex = 0
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkColor = System.Drawing.Color.AliceBlue
        Me.LinkLabel1.Location = New System.Drawing.Point(309, 6)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(62, 13)
        Me.LinkLabel1.TabIndex = 6
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Need help?"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(10, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(352, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "(click on an item to edit it) (set chat send as ""none"" to disable it)"
        '
        'TreeView1
        '
        Me.TreeView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TreeView1.ForeColor = System.Drawing.Color.White
        Me.TreeView1.LabelEdit = True
        Me.TreeView1.Location = New System.Drawing.Point(12, 29)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.Name = "csplayed"
        TreeNode1.Text = "</b>Playing <b>%song</b> by <b>%artist</b> from the album <b>%album</b> which" & _
            " is <b>%size"
        TreeNode11.Name = "csplayederror"
        TreeNode11.Text = "</b>You have not played anything"
        TreeNode12.Name = "cmdplayed"
        TreeNode12.Text = "p?"
        TreeNode13.Name = "csplay"
        TreeNode13.Text = "</b>Playing <b>%song</b> by <b>%artist</b> from the album <b>%album</b> which" & _
            " is <b>%size"
        TreeNode14.Name = "csplayerror"
        TreeNode14.Text = "</b>Could not find any music matching <b>%string"
        TreeNode15.Name = "csplaymulti"
        TreeNode15.Text = "<b>%number</b> selections matching <b>%string</b>, displaying choices"
        TreeNode16.Name = "cmdplay"
        TreeNode16.Text = "play"
        TreeNode17.Name = "csrandom"
        TreeNode17.Text = "</b>Could not find any music matching <b>%string"
        TreeNode18.Name = "cmdrandom"
        TreeNode18.Text = "random"
        TreeNode2.Name = "cspause"
        TreeNode2.Text = "</b>media has been paused"
        TreeNode3.Name = "cmdpause"
        TreeNode3.Text = "pause"
        TreeNode4.Name = "csstop"
        TreeNode4.Text = "</b>media stopped"
        TreeNode5.Name = "cmdstop"
        TreeNode5.Text = "stop"
        TreeNode6.Name = "csprev"
        TreeNode6.Text = "</b>Playing <b>%song</b> by <b>%artist</b> from the album <b>%album</b> which" & _
            " is <b>%size"
        TreeNode7.Name = "cspreverror"
        TreeNode7.Text = "</b>there are no previous items to play"
        TreeNode8.Name = "cmdprev"
        TreeNode8.Text = "prev"
        TreeNode9.Name = "csforward"
        TreeNode9.Text = "Set media position forward by %string"
        TreeNode10.Name = "csforwarderror"
        TreeNode10.Text = "The time is not valid"
        TreeNode19.Name = "cmdforward"
        TreeNode19.Text = "forward"
        TreeNode20.Name = "csback"
        TreeNode20.Text = "Set media position back by %string"
        TreeNode21.Name = "csbackerror"
        TreeNode21.Text = "The time is not valid"
        TreeNode22.Name = "cmdback"
        TreeNode22.Text = "back"
        TreeNode23.Name = "csff"
        TreeNode23.Text = "Fast forwarding..."
        TreeNode24.Name = "cmdff"
        TreeNode24.Text = "ff"
        TreeNode25.Name = "csfr"
        TreeNode25.Text = "Fast reversing..."
        TreeNode26.Name = "cmdfr"
        TreeNode26.Text = "fr"
        TreeNode27.Name = "csloadfile"
        TreeNode27.Text = "</b>Loaded <b>%number</b> song(s)"
        TreeNode28.Name = "csloadskin"
        TreeNode28.Text = "</b>The skin has been loaded"
        TreeNode29.Name = "csloaderror"
        TreeNode29.Text = "</b>The path wasn't found"
        TreeNode30.Name = "csloaderror1"
        TreeNode30.Text = "</b>File type not supported"
        TreeNode31.Name = "cmdload"
        TreeNode31.Text = "load"
        TreeNode32.Name = "cssave"
        TreeNode32.Text = "</b>The playlist has been saved successfully"
        TreeNode33.Name = "cssaveerror"
        TreeNode33.Text = "</b>The path wasn't found"
        TreeNode34.Name = "cmdsave"
        TreeNode34.Text = "save"
        TreeNode35.Name = "csplaylistclear"
        TreeNode35.Text = "</b>The playlist has been cleared"
        TreeNode36.Name = "cschatclear"
        TreeNode36.Text = "</b>The chat has been cleared"
        TreeNode37.Name = "cmdclear"
        TreeNode37.Text = "clear"
        TreeNode38.Name = "csremove"
        TreeNode38.Text = "<b>%number</b> item(s) removed"
        TreeNode39.Name = "csremoveerror"
        TreeNode39.Text = "</b>Could not find any music matching <b>%string"
        TreeNode40.Name = "cmdremove"
        TreeNode40.Text = "remove"
        TreeNode41.Name = "csmode"
        TreeNode41.Text = "</b>The requested mode has been set"
        TreeNode42.Name = "csmodeerror"
        TreeNode42.Text = "</b>%string is not a valid mode"
        TreeNode43.Name = "cmdmode"
        TreeNode43.Text = "mode"
        TreeNode44.Name = "csxmode"
        TreeNode44.Text = "</b>The requested mode has been unset"
        TreeNode45.Name = "csxmodeerror"
        TreeNode45.Text = "</b>%string is not a valid mode"
        TreeNode46.Name = "cmdxmode"
        TreeNode46.Text = "xmode"
        TreeNode47.Name = "cstray"
        TreeNode47.Text = "</b>elite amp has been sent to the tray"
        TreeNode48.Name = "cmdtray"
        TreeNode48.Text = "tray"
        TreeNode49.Name = "csshow"
        TreeNode49.Text = "</b>Showing elite amp"
        TreeNode50.Name = "cmdshow"
        TreeNode50.Text = "show"
        TreeNode51.Name = "csvolume"
        TreeNode51.Text = "</b>volume has been set to <b>%string"
        TreeNode52.Name = "csvolumeerror"
        TreeNode52.Text = "<b>%string</b> is not a valid value"
        TreeNode53.Name = "cmdvolume"
        TreeNode53.Text = "volume"
        TreeNode54.Name = "csjoin"
        TreeNode54.Text = "Joining <b>%string"
        TreeNode55.Name = "cmdjoin"
        TreeNode55.Text = "join"
        TreeNode56.Name = "csaway"
        TreeNode56.Text = "Away message set ""<b>%string</b>"""
        TreeNode57.Name = "cmdaway"
        TreeNode57.Text = "setaway"
        TreeNode58.Name = "csim"
        TreeNode58.Text = "Opened IM session with <b>%string"
        TreeNode59.Name = "cmdim"
        TreeNode59.Text = "sendim"
        TreeNode60.Name = "cmdclose"
        TreeNode60.Text = "close"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode12, TreeNode16, TreeNode18, TreeNode3, TreeNode5, TreeNode8, TreeNode19, TreeNode22, TreeNode24, TreeNode26, TreeNode31, TreeNode34, TreeNode37, TreeNode40, TreeNode43, TreeNode46, TreeNode48, TreeNode50, TreeNode53, TreeNode55, TreeNode57, TreeNode59, TreeNode60})
        Me.TreeView1.Size = New System.Drawing.Size(359, 172)
        Me.TreeView1.TabIndex = 4
        '
        'trigd
        '
        Me.trigd.AutoSize = True
        Me.trigd.ForeColor = System.Drawing.Color.White
        Me.trigd.Location = New System.Drawing.Point(221, 4)
        Me.trigd.Name = "trigd"
        Me.trigd.Size = New System.Drawing.Size(78, 17)
        Me.trigd.TabIndex = 3
        Me.trigd.Text = "Descending"
        Me.trigd.UseVisualStyleBackColor = True
        '
        'triga
        '
        Me.triga.AutoSize = True
        Me.triga.Checked = True
        Me.triga.ForeColor = System.Drawing.Color.White
        Me.triga.Location = New System.Drawing.Point(140, 4)
        Me.triga.Name = "triga"
        Me.triga.Size = New System.Drawing.Size(71, 17)
        Me.triga.TabIndex = 2
        Me.triga.TabStop = True
        Me.triga.Text = "Ascending"
        Me.triga.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Optional trigger"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(105, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(29, 20)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Settings_256x256
        Me.PictureBox1.Location = New System.Drawing.Point(5, 49)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(133, 133)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(33, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Settings"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(453, 265)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back
        Me.ClientSize = New System.Drawing.Size(540, 297)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "settings"
        Me.Text = "Settings"
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents trigd As System.Windows.Forms.RadioButton
    Friend WithEvents triga As System.Windows.Forms.RadioButton
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
