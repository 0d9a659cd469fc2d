Partial Public Class Main
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.ImageList = New System.Windows.Forms.ImageList(Me._components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlwaysOnTopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MinimizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.LogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ResetRenewYourIpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearDnsCacheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LicenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer = New System.Windows.Forms.Timer(Me._components)
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.FirstLabel = New System.Windows.Forms.Label
        Me.FirstButton = New System.Windows.Forms.Button
        Me.FirstTextBox = New System.Windows.Forms.TextBox
        Me.SecondLabel = New System.Windows.Forms.Label
        Me.ThirdLabel = New System.Windows.Forms.Label
        Me.FourthLabel = New System.Windows.Forms.Label
        Me.SecondButton = New System.Windows.Forms.Button
        Me.SecondTextBox = New System.Windows.Forms.TextBox
        Me.ThirdTextBox = New System.Windows.Forms.TextBox
        Me.FifthLabel = New System.Windows.Forms.Label
        Me.SixthLabel = New System.Windows.Forms.Label
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.MainMenu.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject(LocalizedStrings.StringTable.GetString(11536)), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "")
        Me.ImageList.Images.SetKeyName(1, "")
        Me.ImageList.Images.SetKeyName(2, "")
        Me.ImageList.Images.SetKeyName(3, "")
        Me.ImageList.Images.SetKeyName(4, "")
        Me.ImageList.Images.SetKeyName(5, "")
        Me.ImageList.Images.SetKeyName(6, "")
        Me.ImageList.Images.SetKeyName(7, "")
        Me.ImageList.Images.SetKeyName(8, "")
        Me.ImageList.Images.SetKeyName(9, "")
        Me.ImageList.Images.SetKeyName(10, "")
        Me.ImageList.Images.SetKeyName(11, "")
        Me.ImageList.Images.SetKeyName(12, "")
        Me.ImageList.Images.SetKeyName(13, "")
        Me.ImageList.Images.SetKeyName(14, "")
        Me.ImageList.Images.SetKeyName(15, "")
        Me.ImageList.Images.SetKeyName(16, "")
        Me.ImageList.Images.SetKeyName(17, "")
        Me.ImageList.Images.SetKeyName(18, "")
        Me.ImageList.Images.SetKeyName(19, "")
        Me.ImageList.Images.SetKeyName(20, "")
        Me.ImageList.Images.SetKeyName(21, "")
        Me.ImageList.Images.SetKeyName(22, "")
        Me.ImageList.Images.SetKeyName(23, "")
        Me.ImageList.Images.SetKeyName(24, "")
        Me.ImageList.Images.SetKeyName(25, "")
        Me.ImageList.Images.SetKeyName(26, "")
        Me.ImageList.Images.SetKeyName(27, "")
        Me.ImageList.Images.SetKeyName(28, "")
        Me.ImageList.Images.SetKeyName(29, "")
        Me.ImageList.Images.SetKeyName(30, "")
        Me.ImageList.Images.SetKeyName(31, "")
        Me.ImageList.Images.SetKeyName(32, "")
        Me.ImageList.Images.SetKeyName(33, "")
        Me.ImageList.Images.SetKeyName(34, "")
        Me.ImageList.Images.SetKeyName(35, "")
        Me.ImageList.Images.SetKeyName(36, "")
        Me.ImageList.Images.SetKeyName(37, "")
        Me.ImageList.Images.SetKeyName(38, "")
        Me.ImageList.Images.SetKeyName(39, "")
        Me.ImageList.Images.SetKeyName(40, "")
        Me.ImageList.Images.SetKeyName(41, "")
        Me.ImageList.Images.SetKeyName(42, "")
        Me.ImageList.Images.SetKeyName(43, "")
        Me.ImageList.Images.SetKeyName(44, "")
        Me.ImageList.Images.SetKeyName(45, "")
        Me.ImageList.Images.SetKeyName(46, "")
        Me.ImageList.Images.SetKeyName(47, "")
        Me.ImageList.Images.SetKeyName(48, "")
        Me.ImageList.Images.SetKeyName(49, "")
        Me.ImageList.Images.SetKeyName(50, "")
        Me.ImageList.Images.SetKeyName(51, "")
        Me.ImageList.Images.SetKeyName(52, "")
        Me.ImageList.Images.SetKeyName(53, "")
        Me.ImageList.Images.SetKeyName(54, "")
        Me.ImageList.Images.SetKeyName(55, "")
        Me.ImageList.Images.SetKeyName(56, "")
        Me.ImageList.Images.SetKeyName(57, "")
        Me.ImageList.Images.SetKeyName(58, "")
        Me.ImageList.Images.SetKeyName(59, "")
        Me.ImageList.Images.SetKeyName(60, "")
        Me.ImageList.Images.SetKeyName(61, "")
        Me.ImageList.Images.SetKeyName(62, "")
        Me.ImageList.Images.SetKeyName(63, "")
        Me.ImageList.Images.SetKeyName(64, "")
        Me.ImageList.Images.SetKeyName(65, "")
        Me.ImageList.Images.SetKeyName(66, "")
        Me.ImageList.Images.SetKeyName(67, "")
        Me.ImageList.Images.SetKeyName(68, "")
        Me.ImageList.Images.SetKeyName(69, "")
        Me.ImageList.Images.SetKeyName(70, "")
        Me.ImageList.Images.SetKeyName(71, "")
        Me.ImageList.Images.SetKeyName(72, "")
        Me.ImageList.Images.SetKeyName(73, "")
        Me.ImageList.Images.SetKeyName(74, "")
        Me.ImageList.Images.SetKeyName(75, "")
        Me.ImageList.Images.SetKeyName(76, "")
        Me.ImageList.Images.SetKeyName(77, "")
        Me.ImageList.Images.SetKeyName(78, "")
        Me.ImageList.Images.SetKeyName(79, "")
        Me.ImageList.Images.SetKeyName(80, "")
        Me.ImageList.Images.SetKeyName(81, "")
        Me.ImageList.Images.SetKeyName(82, "")
        Me.ImageList.Images.SetKeyName(83, "")
        Me.ImageList.Images.SetKeyName(84, "")
        Me.ImageList.Images.SetKeyName(85, "")
        Me.ImageList.Images.SetKeyName(86, "")
        Me.ImageList.Images.SetKeyName(87, "")
        Me.ImageList.Images.SetKeyName(88, "")
        Me.ImageList.Images.SetKeyName(89, "")
        Me.ImageList.Images.SetKeyName(90, "")
        Me.ImageList.Images.SetKeyName(91, "")
        Me.ImageList.Images.SetKeyName(92, "")
        Me.ImageList.Images.SetKeyName(93, "")
        Me.ImageList.Images.SetKeyName(94, "")
        Me.ImageList.Images.SetKeyName(95, "")
        Me.ImageList.Images.SetKeyName(96, "")
        Me.ImageList.Images.SetKeyName(97, "")
        Me.ImageList.Images.SetKeyName(98, "")
        Me.ImageList.Images.SetKeyName(99, "")
        Me.ImageList.Images.SetKeyName(100, "")
        Me.ImageList.Images.SetKeyName(101, "")
        Me.ImageList.Images.SetKeyName(102, "")
        Me.ImageList.Images.SetKeyName(103, "")
        Me.ImageList.Images.SetKeyName(104, "")
        Me.ImageList.Images.SetKeyName(105, "")
        Me.ImageList.Images.SetKeyName(106, "")
        Me.ImageList.Images.SetKeyName(107, "")
        Me.ImageList.Images.SetKeyName(108, "")
        Me.ImageList.Images.SetKeyName(109, "")
        Me.ImageList.Images.SetKeyName(110, "")
        Me.ImageList.Images.SetKeyName(111, "")
        Me.ImageList.Images.SetKeyName(112, "")
        Me.ImageList.Images.SetKeyName(113, "")
        Me.ImageList.Images.SetKeyName(114, "")
        Me.ImageList.Images.SetKeyName(115, "")
        Me.ImageList.Images.SetKeyName(116, "")
        Me.ImageList.Images.SetKeyName(117, "")
        Me.ImageList.Images.SetKeyName(118, "")
        Me.ImageList.Images.SetKeyName(119, "")
        Me.ImageList.Images.SetKeyName(120, "")
        Me.ImageList.Images.SetKeyName(121, "")
        Me.ImageList.Images.SetKeyName(122, "")
        Me.ImageList.Images.SetKeyName(123, "")
        Me.ImageList.Images.SetKeyName(124, "")
        Me.ImageList.Images.SetKeyName(125, "")
        Me.ImageList.Images.SetKeyName(126, "")
        Me.ImageList.Images.SetKeyName(127, "")
        Me.ImageList.Images.SetKeyName(128, "")
        Me.ImageList.Images.SetKeyName(129, "")
        Me.ImageList.Images.SetKeyName(130, "")
        Me.ImageList.Images.SetKeyName(131, "")
        Me.ImageList.Images.SetKeyName(132, "")
        Me.ImageList.Images.SetKeyName(133, "")
        Me.ImageList.Images.SetKeyName(134, "")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(40, 217)
        Me.Label5.Name = LocalizedStrings.StringTable.GetString(11584)
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = LocalizedStrings.StringTable.GetString(11600)
        Me.ToolTip.SetToolTip(Me.Label5, LocalizedStrings.StringTable.GetString(11610))
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(42, 186)
        Me.Label9.Name = LocalizedStrings.StringTable.GetString(11632)
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = LocalizedStrings.StringTable.GetString(11648)
        Me.ToolTip.SetToolTip(Me.Label9, LocalizedStrings.StringTable.GetString(11658))
        '
        'NotifyIcon
        '
        Me.NotifyIcon.Icon = CType(resources.GetObject(LocalizedStrings.StringTable.GetString(11686)), System.Drawing.Icon)
        Me.NotifyIcon.Text = LocalizedStrings.StringTable.GetString(11722)
        Me.NotifyIcon.Visible = True
        '
        'MainMenu
        '
        Me.MainMenu.BackColor = System.Drawing.Color.Transparent
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = LocalizedStrings.StringTable.GetString(11752)
        Me.MainMenu.Size = New System.Drawing.Size(220, 24)
        Me.MainMenu.TabIndex = 63
        Me.MainMenu.Text = LocalizedStrings.StringTable.GetString(11776)
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlwaysOnTopToolStripMenuItem, Me.MinimizeToolStripMenuItem, Me.ToolStripSeparator1, Me.LogToolStripMenuItem, Me.ToolStripSeparator2, Me.ResetRenewYourIpToolStripMenuItem, Me.ClearDnsCacheToolStripMenuItem, Me.ToolStripSeparator3, Me.ExitToolStripMenuItem})
        Me.SettingsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SettingsToolStripMenuItem.Image = CType(resources.GetObject(LocalizedStrings.StringTable.GetString(11800)), System.Drawing.Image)
        Me.SettingsToolStripMenuItem.Name = LocalizedStrings.StringTable.GetString(11866)
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.SettingsToolStripMenuItem.Text = LocalizedStrings.StringTable.GetString(11920)
        '
        'AlwaysOnTopToolStripMenuItem
        '
        Me.AlwaysOnTopToolStripMenuItem.CheckOnClick = True
        Me.AlwaysOnTopToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.AlwaysOnTopToolStripMenuItem.Name = LocalizedStrings.StringTable.GetString(11940)
        Me.AlwaysOnTopToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.AlwaysOnTopToolStripMenuItem.Text = LocalizedStrings.StringTable.GetString(12000)
        '
        'MinimizeToolStripMenuItem
        '
        Me.MinimizeToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.MinimizeToolStripMenuItem.Name = LocalizedStrings.StringTable.GetString(12030)
        Me.MinimizeToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.MinimizeToolStripMenuItem.Text = LocalizedStrings.StringTable.GetString(12084)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripSeparator1.Name = LocalizedStrings.StringTable.GetString(12104)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(250, 6)
        '
        'LogToolStripMenuItem
        '
        Me.LogToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.LogToolStripMenuItem.Name = LocalizedStrings.StringTable.GetString(12146)
        Me.LogToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.LogToolStripMenuItem.Text = LocalizedStrings.StringTable.GetString(12190)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = LocalizedStrings.StringTable.GetString(12210)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(250, 6)
        '
        'ResetRenewYourIpToolStripMenuItem
        '
        Me.ResetRenewYourIpToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ResetRenewYourIpToolStripMenuItem.Name = LocalizedStrings.StringTable.GetString(12252)
        Me.ResetRenewYourIpToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ResetRenewYourIpToolStripMenuItem.Text = LocalizedStrings.StringTable.GetString(12322)
        '
        'ClearDnsCacheToolStripMenuItem
        '
        Me.ClearDnsCacheToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ClearDnsCacheToolStripMenuItem.Name = LocalizedStrings.StringTable.GetString(12390)
        Me.ClearDnsCacheToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ClearDnsCacheToolStripMenuItem.Text = LocalizedStrings.StringTable.GetString(12454)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = LocalizedStrings.StringTable.GetString(12488)
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(250, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ExitToolStripMenuItem.Name = LocalizedStrings.StringTable.GetString(12530)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ExitToolStripMenuItem.Text = LocalizedStrings.StringTable.GetString(12576)
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.LicenceToolStripMenuItem})
        Me.HelpToolStripMenuItem.Image = CType(resources.GetObject(LocalizedStrings.StringTable.GetString(12588)), System.Drawing.Image)
        Me.HelpToolStripMenuItem.Name = LocalizedStrings.StringTable.GetString(12646)
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.HelpToolStripMenuItem.Text = LocalizedStrings.StringTable.GetString(12692)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.AboutToolStripMenuItem.Name = LocalizedStrings.StringTable.GetString(12704)
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.AboutToolStripMenuItem.Text = LocalizedStrings.StringTable.GetString(12752)
        '
        'LicenceToolStripMenuItem
        '
        Me.LicenceToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.LicenceToolStripMenuItem.Name = LocalizedStrings.StringTable.GetString(12766)
        Me.LicenceToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.LicenceToolStripMenuItem.Text = LocalizedStrings.StringTable.GetString(12818)
        '
        'Timer
        '
        Me.Timer.Enabled = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox)
        Me.TabPage2.Controls.Add(Me.ThirdLabel)
        Me.TabPage2.Controls.Add(Me.FourthLabel)
        Me.TabPage2.Controls.Add(Me.SecondButton)
        Me.TabPage2.Controls.Add(Me.SecondTextBox)
        Me.TabPage2.Controls.Add(Me.ThirdTextBox)
        Me.TabPage2.Controls.Add(Me.FifthLabel)
        Me.TabPage2.Controls.Add(Me.SixthLabel)
        Me.TabPage2.ImageIndex = 66
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = LocalizedStrings.StringTable.GetString(12836)
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(212, 427)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = LocalizedStrings.StringTable.GetString(12856)
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject(LocalizedStrings.StringTable.GetString(12880)), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(8, 268)
        Me.PictureBox2.Name = LocalizedStrings.StringTable.GetString(12918)
        Me.PictureBox2.Size = New System.Drawing.Size(196, 153)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 54
        Me.PictureBox2.TabStop = False
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.FirstLabel)
        Me.GroupBox.Controls.Add(Me.FirstButton)
        Me.GroupBox.Controls.Add(Me.FirstTextBox)
        Me.GroupBox.Controls.Add(Me.SecondLabel)
        Me.GroupBox.Location = New System.Drawing.Point(8, 155)
        Me.GroupBox.Name = LocalizedStrings.StringTable.GetString(12944)
        Me.GroupBox.Size = New System.Drawing.Size(196, 107)
        Me.GroupBox.TabIndex = 53
        Me.GroupBox.TabStop = False
        '
        'FirstLabel
        '
        Me.FirstLabel.AutoSize = True
        Me.FirstLabel.BackColor = System.Drawing.Color.Transparent
        Me.FirstLabel.ForeColor = System.Drawing.Color.Green
        Me.FirstLabel.Location = New System.Drawing.Point(3, 88)
        Me.FirstLabel.Name = LocalizedStrings.StringTable.GetString(12966)
        Me.FirstLabel.Size = New System.Drawing.Size(10, 13)
        Me.FirstLabel.TabIndex = 9
        Me.FirstLabel.Text = LocalizedStrings.StringTable.GetString(12984)
        '
        'FirstButton
        '
        Me.FirstButton.Enabled = False
        Me.FirstButton.Location = New System.Drawing.Point(36, 58)
        Me.FirstButton.Name = LocalizedStrings.StringTable.GetString(12990)
        Me.FirstButton.Size = New System.Drawing.Size(124, 23)
        Me.FirstButton.TabIndex = 55
        Me.FirstButton.Text = LocalizedStrings.StringTable.GetString(13008)
        Me.FirstButton.UseVisualStyleBackColor = True
        '
        'FirstTextBox
        '
        Me.FirstTextBox.BackColor = System.Drawing.Color.White
        Me.FirstTextBox.Location = New System.Drawing.Point(6, 32)
        Me.FirstTextBox.Name = LocalizedStrings.StringTable.GetString(13022)
        Me.FirstTextBox.Size = New System.Drawing.Size(184, 20)
        Me.FirstTextBox.TabIndex = 54
        Me.FirstTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SecondLabel
        '
        Me.SecondLabel.AutoSize = True
        Me.SecondLabel.BackColor = System.Drawing.Color.Transparent
        Me.SecondLabel.ForeColor = System.Drawing.Color.Black
        Me.SecondLabel.Location = New System.Drawing.Point(63, 16)
        Me.SecondLabel.Name = LocalizedStrings.StringTable.GetString(13042)
        Me.SecondLabel.Size = New System.Drawing.Size(71, 13)
        Me.SecondLabel.TabIndex = 54
        Me.SecondLabel.Text = LocalizedStrings.StringTable.GetString(13060)
        '
        'ThirdLabel
        '
        Me.ThirdLabel.AutoSize = True
        Me.ThirdLabel.BackColor = System.Drawing.Color.Transparent
        Me.ThirdLabel.ForeColor = System.Drawing.Color.Black
        Me.ThirdLabel.Location = New System.Drawing.Point(59, 139)
        Me.ThirdLabel.Name = LocalizedStrings.StringTable.GetString(13086)
        Me.ThirdLabel.Size = New System.Drawing.Size(93, 13)
        Me.ThirdLabel.TabIndex = 52
        Me.ThirdLabel.Text = LocalizedStrings.StringTable.GetString(13104)
        '
        'FourthLabel
        '
        Me.FourthLabel.AutoSize = True
        Me.FourthLabel.BackColor = System.Drawing.Color.Transparent
        Me.FourthLabel.ForeColor = System.Drawing.Color.DarkGray
        Me.FourthLabel.Location = New System.Drawing.Point(5, 118)
        Me.FourthLabel.Name = LocalizedStrings.StringTable.GetString(13142)
        Me.FourthLabel.Size = New System.Drawing.Size(199, 13)
        Me.FourthLabel.TabIndex = 51
        Me.FourthLabel.Text = LocalizedStrings.StringTable.GetString(13160)
        '
        'SecondButton
        '
        Me.SecondButton.Enabled = False
        Me.SecondButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SecondButton.Location = New System.Drawing.Point(44, 94)
        Me.SecondButton.Name = LocalizedStrings.StringTable.GetString(13228)
        Me.SecondButton.Size = New System.Drawing.Size(124, 23)
        Me.SecondButton.TabIndex = 20
        Me.SecondButton.Text = LocalizedStrings.StringTable.GetString(13246)
        Me.SecondButton.UseVisualStyleBackColor = True
        '
        'SecondTextBox
        '
        Me.SecondTextBox.BackColor = System.Drawing.Color.White
        Me.SecondTextBox.Location = New System.Drawing.Point(8, 68)
        Me.SecondTextBox.Name = LocalizedStrings.StringTable.GetString(13262)
        Me.SecondTextBox.ReadOnly = True
        Me.SecondTextBox.Size = New System.Drawing.Size(196, 20)
        Me.SecondTextBox.TabIndex = 19
        Me.SecondTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ThirdTextBox
        '
        Me.ThirdTextBox.BackColor = System.Drawing.Color.White
        Me.ThirdTextBox.Location = New System.Drawing.Point(8, 20)
        Me.ThirdTextBox.Name = LocalizedStrings.StringTable.GetString(13282)
        Me.ThirdTextBox.Size = New System.Drawing.Size(196, 20)
        Me.ThirdTextBox.TabIndex = 17
        Me.ThirdTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FifthLabel
        '
        Me.FifthLabel.AutoSize = True
        Me.FifthLabel.BackColor = System.Drawing.Color.Transparent
        Me.FifthLabel.ForeColor = System.Drawing.Color.Black
        Me.FifthLabel.Location = New System.Drawing.Point(77, 52)
        Me.FifthLabel.Name = LocalizedStrings.StringTable.GetString(13302)
        Me.FifthLabel.Size = New System.Drawing.Size(58, 13)
        Me.FifthLabel.TabIndex = 18
        Me.FifthLabel.Text = LocalizedStrings.StringTable.GetString(13320)
        '
        'SixthLabel
        '
        Me.SixthLabel.AutoSize = True
        Me.SixthLabel.BackColor = System.Drawing.Color.Transparent
        Me.SixthLabel.ForeColor = System.Drawing.Color.Black
        Me.SixthLabel.Location = New System.Drawing.Point(83, 4)
        Me.SixthLabel.Name = LocalizedStrings.StringTable.GetString(13344)
        Me.SixthLabel.Size = New System.Drawing.Size(46, 13)
        Me.SixthLabel.TabIndex = 1
        Me.SixthLabel.Text = LocalizedStrings.StringTable.GetString(13362)
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 24)
        Me.TabControl.Name = LocalizedStrings.StringTable.GetString(13380)
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(220, 454)
        Me.TabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.TextBox12)
        Me.TabPage1.Controls.Add(Me.TextBox11)
        Me.TabPage1.Controls.Add(Me.TextBox10)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TabPage1.Controls.Add(Me.TextBox7)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.TextBox9)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.ImageIndex = 85
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = LocalizedStrings.StringTable.GetString(13406)
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(212, 427)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = LocalizedStrings.StringTable.GetString(13426)
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Location = New System.Drawing.Point(8, 4)
        Me.PictureBox1.Name = LocalizedStrings.StringTable.GetString(13448)
        Me.PictureBox1.Size = New System.Drawing.Size(21, 13)
        Me.PictureBox1.TabIndex = 62
        Me.PictureBox1.TabStop = False
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.White
        Me.TextBox12.Location = New System.Drawing.Point(75, 393)
        Me.TextBox12.Name = LocalizedStrings.StringTable.GetString(13474)
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(129, 20)
        Me.TextBox12.TabIndex = 61
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.White
        Me.TextBox11.Location = New System.Drawing.Point(75, 363)
        Me.TextBox11.Name = LocalizedStrings.StringTable.GetString(13498)
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(129, 20)
        Me.TextBox11.TabIndex = 60
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.White
        Me.TextBox10.Location = New System.Drawing.Point(75, 333)
        Me.TextBox10.Name = LocalizedStrings.StringTable.GetString(13522)
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(129, 20)
        Me.TextBox10.TabIndex = 59
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.White
        Me.TextBox8.Location = New System.Drawing.Point(75, 303)
        Me.TextBox8.Name = LocalizedStrings.StringTable.GetString(13546)
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(129, 20)
        Me.TextBox8.TabIndex = 58
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.White
        Me.TextBox7.Location = New System.Drawing.Point(75, 273)
        Me.TextBox7.Name = LocalizedStrings.StringTable.GetString(13568)
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(129, 20)
        Me.TextBox7.TabIndex = 57
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.Location = New System.Drawing.Point(75, 244)
        Me.TextBox6.Name = LocalizedStrings.StringTable.GetString(13590)
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(129, 20)
        Me.TextBox6.TabIndex = 56
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.Location = New System.Drawing.Point(75, 214)
        Me.TextBox5.Name = LocalizedStrings.StringTable.GetString(13612)
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(129, 20)
        Me.TextBox5.TabIndex = 55
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.White
        Me.TextBox9.Location = New System.Drawing.Point(75, 183)
        Me.TextBox9.Name = LocalizedStrings.StringTable.GetString(13634)
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(129, 20)
        Me.TextBox9.TabIndex = 54
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.Location = New System.Drawing.Point(75, 153)
        Me.TextBox4.Name = LocalizedStrings.StringTable.GetString(13656)
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(129, 20)
        Me.TextBox4.TabIndex = 53
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.Location = New System.Drawing.Point(75, 123)
        Me.TextBox3.Name = LocalizedStrings.StringTable.GetString(13678)
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(129, 20)
        Me.TextBox3.TabIndex = 52
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.Location = New System.Drawing.Point(75, 93)
        Me.TextBox2.Name = LocalizedStrings.StringTable.GetString(13700)
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(129, 20)
        Me.TextBox2.TabIndex = 51
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.DarkGray
        Me.Label13.Location = New System.Drawing.Point(4, 68)
        Me.Label13.Name = LocalizedStrings.StringTable.GetString(13722)
        Me.Label13.Size = New System.Drawing.Size(205, 13)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = LocalizedStrings.StringTable.GetString(13740)
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(8, 46)
        Me.Button2.Name = LocalizedStrings.StringTable.GetString(13810)
        Me.Button2.Size = New System.Drawing.Size(196, 23)
        Me.Button2.TabIndex = 49
        Me.Button2.Text = LocalizedStrings.StringTable.GetString(13830)
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(5, 396)
        Me.Label12.Name = LocalizedStrings.StringTable.GetString(13844)
        Me.Label12.Size = New System.Drawing.Size(59, 13)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = LocalizedStrings.StringTable.GetString(13862)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(12, 366)
        Me.Label11.Name = LocalizedStrings.StringTable.GetString(13890)
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = LocalizedStrings.StringTable.GetString(13908)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(15, 336)
        Me.Label10.Name = LocalizedStrings.StringTable.GetString(13930)
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = LocalizedStrings.StringTable.GetString(13948)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(28, 306)
        Me.Label8.Name = LocalizedStrings.StringTable.GetString(13968)
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = LocalizedStrings.StringTable.GetString(13984)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(7, 273)
        Me.Label7.Name = LocalizedStrings.StringTable.GetString(14000)
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = LocalizedStrings.StringTable.GetString(14016)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(16, 247)
        Me.Label6.Name = LocalizedStrings.StringTable.GetString(14040)
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = LocalizedStrings.StringTable.GetString(14056)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(23, 156)
        Me.Label4.Name = LocalizedStrings.StringTable.GetString(14078)
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = LocalizedStrings.StringTable.GetString(14094)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(37, 126)
        Me.Label3.Name = LocalizedStrings.StringTable.GetString(14112)
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = LocalizedStrings.StringTable.GetString(14128)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(18, 96)
        Me.Label2.Name = LocalizedStrings.StringTable.GetString(14142)
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = LocalizedStrings.StringTable.GetString(14158)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 20)
        Me.TextBox1.Name = LocalizedStrings.StringTable.GetString(14178)
        Me.TextBox1.Size = New System.Drawing.Size(196, 20)
        Me.TextBox1.TabIndex = 16
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(77, 4)
        Me.Label1.Name = LocalizedStrings.StringTable.GetString(14200)
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = LocalizedStrings.StringTable.GetString(14216)
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(220, 477)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.MainMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(LocalizedStrings.StringTable.GetString(14240)), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MainMenu
        Me.MaximizeBox = False
        Me.Name = LocalizedStrings.StringTable.GetString(14264)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = LocalizedStrings.StringTable.GetString(14276)
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ' The service's last answer, read by GeoIP().
    Private _cachedText As String

    ''' <summary>
    ''' Each of these Friend accessors hands back the control itself, not a copy of its text, so
    ''' other code in the same assembly can read or write the box directly.
    ''' </summary>
    Friend Function GetTextBox1() As System.Windows.Forms.TextBox
        Return Me.TextBox1
    End Function

    Friend Function GetTextBox2() As System.Windows.Forms.TextBox
        Return Me.TextBox2
    End Function

    Friend Function GetTextBox3() As System.Windows.Forms.TextBox
        Return Me.TextBox3
    End Function

    Friend Function GetTextBox4() As System.Windows.Forms.TextBox
        Return Me.TextBox4
    End Function

    Friend Function GetTextBox5() As System.Windows.Forms.TextBox
        Return Me.TextBox5
    End Function

    Friend Function GetTextBox6() As System.Windows.Forms.TextBox
        Return Me.TextBox6
    End Function

    Friend Function GetTextBox7() As System.Windows.Forms.TextBox
        Return Me.TextBox7
    End Function

    Friend Function GetTextBox8() As System.Windows.Forms.TextBox
        Return Me.TextBox8
    End Function

    Friend Function GetTextBox9() As System.Windows.Forms.TextBox
        Return Me.TextBox9
    End Function

    Friend Function GetTextBox10() As System.Windows.Forms.TextBox
        Return Me.TextBox10
    End Function

    Friend Function GetTextBox11() As System.Windows.Forms.TextBox
        Return Me.TextBox11
    End Function

    Friend Function GetTextBox12() As System.Windows.Forms.TextBox
        Return Me.TextBox12
    End Function

    Friend Function GetPictureBox1() As System.Windows.Forms.PictureBox
        Return Me.PictureBox1
    End Function

    ''' <summary>
    ''' Fills TextBox2 to TextBox12 from the service's XML answer in _cachedText. An answer that is
    ''' not XML throws, and the caller's Catch handles it.
    ''' </summary>
    Private Sub GeoIP()
        ' The summary above covers a bad answer; an element missing from a good one gives Nothing
        ' from .Value, and assigning Nothing to Text leaves that box empty rather than throwing.
        Dim answer As XElement = XElement.Parse(_cachedText)
        ' Each axis property such as answer.<Ip> looks only at direct children of the root
        ' element, so a field nested any deeper is not found.
        Me.TextBox2.Text = answer.<Ip>.Value
        Me.TextBox3.Text = answer.<Isp>.Value
        Me.TextBox4.Text = answer.<Organization>.Value
        ' TextBox9 gets the country name and sits above TextBox5 on screen (y 183 against 214), so
        ' the number of a box does not follow its row.
        Me.TextBox9.Text = answer.<CountryName>.Value
        Me.TextBox5.Text = answer.<CountryCode>.Value
        Me.TextBox6.Text = answer.<RegionName>.Value
        Me.TextBox7.Text = answer.<City>.Value
        Me.TextBox8.Text = answer.<ZipCode>.Value
        Me.TextBox10.Text = answer.<Latitude>.Value
        Me.TextBox11.Text = answer.<Longitude>.Value
        Me.TextBox12.Text = answer.<TimeZone>.Value
    End Sub

    ''' <summary>
    ''' No Interval is set, so the timer keeps the WinForms default of 100 ms and polls TextBox1
    ''' about ten times a second for as long as the form exists.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' The lookup button is usable only while there is an address to look up.
        Me.Button2.Enabled = Me.TextBox1.Text <> ""
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.Show()
    End Sub

    Private Sub LogToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LogToolStripMenuItem.Click
        Log.Show()
    End Sub

    Private Sub AlwaysOnTopToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlwaysOnTopToolStripMenuItem.Click
        ' With CheckOnClick set, Checked is toggled before Click is raised, so this reads the
        ' item's new state.
        Me.TopMost = Me.AlwaysOnTopToolStripMenuItem.Checked
    End Sub

    Private Sub MinimizeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MinimizeToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub ResetRenewYourIpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetRenewYourIpToolStripMenuItem.Click
        ' The release waits (Wait True, no timeout), which blocks the UI thread, so the renew
        ' cannot start before the release is done; the renew does not wait, so the handler returns
        ' at once.
        Shell("ipconfig /release", AppWinStyle.Hide, True)
        Shell("ipconfig /renew", AppWinStyle.Hide)
    End Sub

    Private Sub ClearDnsCacheToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearDnsCacheToolStripMenuItem.Click
        ' The window is hidden and the exit code is not read, so any failure of the flush goes
        ' unreported.
        Shell("ipconfig /flushdns", AppWinStyle.Hide)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

End Class
