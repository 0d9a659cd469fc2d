Partial Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents _toolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents _notifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents _imageList1 As System.Windows.Forms.ImageList
    Friend WithEvents _menuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents _helpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _licenceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _aboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _settingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _alwaysOnTopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _logToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _timer1 As System.Windows.Forms.Timer
    Friend WithEvents _toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _minimizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _resetRenewYourIpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _clearDnsCacheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _exitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _tabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents _pictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents _groupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents _label19 As System.Windows.Forms.Label
    Friend WithEvents _button22 As System.Windows.Forms.Button
    Friend WithEvents _textBox3 As System.Windows.Forms.TextBox
    Friend WithEvents _label18 As System.Windows.Forms.Label
    Friend WithEvents _label17 As System.Windows.Forms.Label
    Friend WithEvents _label16 As System.Windows.Forms.Label
    Friend WithEvents _button1 As System.Windows.Forms.Button
    Friend WithEvents _textBox2 As System.Windows.Forms.TextBox
    Friend WithEvents _textBox1 As System.Windows.Forms.TextBox
    Friend WithEvents _label15 As System.Windows.Forms.Label
    Friend WithEvents _label14 As System.Windows.Forms.Label
    Friend WithEvents _tabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents _tabPage1 As System.Windows.Forms.TabPage
End Class
