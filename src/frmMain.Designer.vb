<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Online", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Offline", System.Windows.Forms.HorizontalAlignment.Left)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.agpHeader = New BlueActivity.Controls.AlphaGradientPanel()
        Me.ColorWithAlpha1 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha2 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha14 = New BlueActivity.Controls.ColorWithAlpha()
        Me.pbMinimize = New System.Windows.Forms.PictureBox()
        Me.pbMaximize = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pbClose = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisconnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.agpMenu = New BlueActivity.Controls.AlphaGradientPanel()
        Me.ColorWithAlpha3 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha4 = New BlueActivity.Controls.ColorWithAlpha()
        Me.agpStatusStrip = New BlueActivity.Controls.AlphaGradientPanel()
        Me.ColorWithAlpha5 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha6 = New BlueActivity.Controls.ColorWithAlpha()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.txtStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.agpListview = New BlueActivity.Controls.AlphaGradientPanel()
        Me.ColorWithAlpha8 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha10 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha7 = New BlueActivity.Controls.ColorWithAlpha()
        Me.lvwRoster = New System.Windows.Forms.ListView()
        Me.ilsRoster = New System.Windows.Forms.ImageList(Me.components)
        Me.agpInfo = New BlueActivity.Controls.AlphaGradientPanel()
        Me.ColorWithAlpha15 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha16 = New BlueActivity.Controls.ColorWithAlpha()
        Me.lblNickname = New System.Windows.Forms.Label()
        Me.lblKorisnik = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.rtfDebug = New System.Windows.Forms.RichTextBox()
        Me.ColorWithAlpha9 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha11 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ctxMnuRoster = New System.Windows.Forms.ContextMenu()
        Me.ctxMnuRosterChat = New System.Windows.Forms.MenuItem()
        Me.ctxMnuRosterVcard = New System.Windows.Forms.MenuItem()
        Me.ctxMnuRosterDelete = New System.Windows.Forms.MenuItem()
        Me.ils16 = New System.Windows.Forms.ImageList(Me.components)
        Me.agpChat = New BlueActivity.Controls.AlphaGradientPanel()
        Me.ColorWithAlpha12 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha13 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RestoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlwaysOnTopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TraySettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.RegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutFacebookIntoDesktopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.trayNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.agpLoading = New BlueActivity.Controls.AlphaGradientPanel()
        Me.ColorWithAlpha17 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha18 = New BlueActivity.Controls.ColorWithAlpha()
        Me.pbLoading = New System.Windows.Forms.PictureBox()
        Me.agpHeader.SuspendLayout()
        CType(Me.pbMinimize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMaximize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.agpMenu.SuspendLayout()
        Me.agpStatusStrip.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.agpListview.SuspendLayout()
        Me.agpInfo.SuspendLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.agpChat.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.agpLoading.SuspendLayout()
        CType(Me.pbLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'agpHeader
        '
        Me.agpHeader.BackColor = System.Drawing.SystemColors.Control
        Me.agpHeader.Border = False
        Me.agpHeader.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.agpHeader.Colors.Add(Me.ColorWithAlpha1)
        Me.agpHeader.Colors.Add(Me.ColorWithAlpha2)
        Me.agpHeader.Colors.Add(Me.ColorWithAlpha14)
        Me.agpHeader.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.agpHeader.Controls.Add(Me.pbMinimize)
        Me.agpHeader.Controls.Add(Me.pbMaximize)
        Me.agpHeader.Controls.Add(Me.Label1)
        Me.agpHeader.Controls.Add(Me.PictureBox1)
        Me.agpHeader.Controls.Add(Me.pbClose)
        Me.agpHeader.CornerRadius = 10
        Me.agpHeader.Corners = CType((BlueActivity.Controls.Corner.TopLeft Or BlueActivity.Controls.Corner.TopRight), BlueActivity.Controls.Corner)
        Me.agpHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.agpHeader.Gradient = True
        Me.agpHeader.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.agpHeader.GradientOffset = 0.0!
        Me.agpHeader.GradientSize = New System.Drawing.Size(0, 0)
        Me.agpHeader.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.agpHeader.Grayscale = False
        Me.agpHeader.Image = Nothing
        Me.agpHeader.ImageAlpha = 255
        Me.agpHeader.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.agpHeader.ImagePosition = BlueActivity.Controls.ImagePosition.Middle
        Me.agpHeader.ImageSize = New System.Drawing.Size(48, 48)
        Me.agpHeader.Location = New System.Drawing.Point(0, 0)
        Me.agpHeader.Name = "agpHeader"
        Me.agpHeader.Rounded = True
        Me.agpHeader.Size = New System.Drawing.Size(564, 20)
        Me.agpHeader.TabIndex = 0
        '
        'ColorWithAlpha1
        '
        Me.ColorWithAlpha1.Alpha = 255
        Me.ColorWithAlpha1.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.ColorWithAlpha1.Parent = Me.agpHeader
        '
        'ColorWithAlpha2
        '
        Me.ColorWithAlpha2.Alpha = 255
        Me.ColorWithAlpha2.Color = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.ColorWithAlpha2.Parent = Me.agpHeader
        '
        'ColorWithAlpha14
        '
        Me.ColorWithAlpha14.Alpha = 255
        Me.ColorWithAlpha14.Color = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ColorWithAlpha14.Parent = Me.agpHeader
        '
        'pbMinimize
        '
        Me.pbMinimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbMinimize.BackColor = System.Drawing.Color.Transparent
        Me.pbMinimize.Image = CType(resources.GetObject("pbMinimize.Image"), System.Drawing.Image)
        Me.pbMinimize.Location = New System.Drawing.Point(492, 3)
        Me.pbMinimize.Name = "pbMinimize"
        Me.pbMinimize.Size = New System.Drawing.Size(16, 16)
        Me.pbMinimize.TabIndex = 4
        Me.pbMinimize.TabStop = False
        '
        'pbMaximize
        '
        Me.pbMaximize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbMaximize.BackColor = System.Drawing.Color.Transparent
        Me.pbMaximize.Image = CType(resources.GetObject("pbMaximize.Image"), System.Drawing.Image)
        Me.pbMaximize.Location = New System.Drawing.Point(514, 3)
        Me.pbMaximize.Name = "pbMaximize"
        Me.pbMaximize.Size = New System.Drawing.Size(16, 16)
        Me.pbMaximize.TabIndex = 3
        Me.pbMaximize.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(28, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Facebook Chat @DeskTop"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'pbClose
        '
        Me.pbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbClose.BackColor = System.Drawing.Color.Transparent
        Me.pbClose.Image = CType(resources.GetObject("pbClose.Image"), System.Drawing.Image)
        Me.pbClose.Location = New System.Drawing.Point(536, 4)
        Me.pbClose.Name = "pbClose"
        Me.pbClose.Size = New System.Drawing.Size(16, 16)
        Me.pbClose.TabIndex = 2
        Me.pbClose.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.MenuStrip1.Size = New System.Drawing.Size(564, 21)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectToolStripMenuItem, Me.DisconnectToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 21)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ConnectToolStripMenuItem
        '
        Me.ConnectToolStripMenuItem.Name = "ConnectToolStripMenuItem"
        Me.ConnectToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.ConnectToolStripMenuItem.Text = "&Connect"
        '
        'DisconnectToolStripMenuItem
        '
        Me.DisconnectToolStripMenuItem.Name = "DisconnectToolStripMenuItem"
        Me.DisconnectToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.DisconnectToolStripMenuItem.Text = "&Disconnect"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(134, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.LogToolStripMenuItem})
        Me.ToolsToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(44, 21)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.SettingsToolStripMenuItem.Text = "&Settings"
        '
        'LogToolStripMenuItem
        '
        Me.LogToolStripMenuItem.CheckOnClick = True
        Me.LogToolStripMenuItem.Name = "LogToolStripMenuItem"
        Me.LogToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.LogToolStripMenuItem.Text = "&Log"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 21)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'agpMenu
        '
        Me.agpMenu.BackColor = System.Drawing.Color.Transparent
        Me.agpMenu.Border = True
        Me.agpMenu.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.agpMenu.Colors.Add(Me.ColorWithAlpha3)
        Me.agpMenu.Colors.Add(Me.ColorWithAlpha4)
        Me.agpMenu.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.agpMenu.Controls.Add(Me.MenuStrip1)
        Me.agpMenu.CornerRadius = 20
        Me.agpMenu.Corners = BlueActivity.Controls.Corner.None
        Me.agpMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.agpMenu.Gradient = True
        Me.agpMenu.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.agpMenu.GradientOffset = 0.0!
        Me.agpMenu.GradientSize = New System.Drawing.Size(0, 0)
        Me.agpMenu.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.agpMenu.Grayscale = False
        Me.agpMenu.Image = Nothing
        Me.agpMenu.ImageAlpha = 75
        Me.agpMenu.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.agpMenu.ImagePosition = BlueActivity.Controls.ImagePosition.Middle
        Me.agpMenu.ImageSize = New System.Drawing.Size(48, 48)
        Me.agpMenu.Location = New System.Drawing.Point(0, 20)
        Me.agpMenu.Name = "agpMenu"
        Me.agpMenu.Rounded = False
        Me.agpMenu.Size = New System.Drawing.Size(564, 21)
        Me.agpMenu.TabIndex = 2
        '
        'ColorWithAlpha3
        '
        Me.ColorWithAlpha3.Alpha = 255
        Me.ColorWithAlpha3.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.ColorWithAlpha3.Parent = Me.agpMenu
        '
        'ColorWithAlpha4
        '
        Me.ColorWithAlpha4.Alpha = 255
        Me.ColorWithAlpha4.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.ColorWithAlpha4.Parent = Me.agpMenu
        '
        'agpStatusStrip
        '
        Me.agpStatusStrip.BackColor = System.Drawing.Color.Transparent
        Me.agpStatusStrip.Border = True
        Me.agpStatusStrip.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.agpStatusStrip.Colors.Add(Me.ColorWithAlpha5)
        Me.agpStatusStrip.Colors.Add(Me.ColorWithAlpha6)
        Me.agpStatusStrip.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.agpStatusStrip.Controls.Add(Me.StatusStrip1)
        Me.agpStatusStrip.CornerRadius = 10
        Me.agpStatusStrip.Corners = BlueActivity.Controls.Corner.BottomLeft
        Me.agpStatusStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.agpStatusStrip.Gradient = True
        Me.agpStatusStrip.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.agpStatusStrip.GradientOffset = 1.0!
        Me.agpStatusStrip.GradientSize = New System.Drawing.Size(0, 0)
        Me.agpStatusStrip.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.agpStatusStrip.Grayscale = False
        Me.agpStatusStrip.Image = Nothing
        Me.agpStatusStrip.ImageAlpha = 75
        Me.agpStatusStrip.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.agpStatusStrip.ImagePosition = BlueActivity.Controls.ImagePosition.Middle
        Me.agpStatusStrip.ImageSize = New System.Drawing.Size(48, 48)
        Me.agpStatusStrip.Location = New System.Drawing.Point(0, 474)
        Me.agpStatusStrip.Name = "agpStatusStrip"
        Me.agpStatusStrip.Rounded = False
        Me.agpStatusStrip.Size = New System.Drawing.Size(564, 25)
        Me.agpStatusStrip.TabIndex = 3
        '
        'ColorWithAlpha5
        '
        Me.ColorWithAlpha5.Alpha = 255
        Me.ColorWithAlpha5.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.ColorWithAlpha5.Parent = Me.agpStatusStrip
        '
        'ColorWithAlpha6
        '
        Me.ColorWithAlpha6.Alpha = 255
        Me.ColorWithAlpha6.Color = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.ColorWithAlpha6.Parent = Me.agpStatusStrip
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(564, 25)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'txtStatus
        '
        Me.txtStatus.ForeColor = System.Drawing.Color.White
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.txtStatus.Size = New System.Drawing.Size(28, 20)
        Me.txtStatus.Text = "     "
        '
        'agpListview
        '
        Me.agpListview.BackColor = System.Drawing.SystemColors.Control
        Me.agpListview.Border = True
        Me.agpListview.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.agpListview.Colors.Add(Me.ColorWithAlpha8)
        Me.agpListview.Colors.Add(Me.ColorWithAlpha10)
        Me.agpListview.Colors.Add(Me.ColorWithAlpha7)
        Me.agpListview.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.agpListview.Controls.Add(Me.lvwRoster)
        Me.agpListview.Controls.Add(Me.agpInfo)
        Me.agpListview.CornerRadius = 20
        Me.agpListview.Corners = CType((((BlueActivity.Controls.Corner.TopLeft Or BlueActivity.Controls.Corner.TopRight) _
            Or BlueActivity.Controls.Corner.BottomLeft) _
            Or BlueActivity.Controls.Corner.BottomRight), BlueActivity.Controls.Corner)
        Me.agpListview.Dock = System.Windows.Forms.DockStyle.Left
        Me.agpListview.Gradient = True
        Me.agpListview.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.agpListview.GradientOffset = 1.0!
        Me.agpListview.GradientSize = New System.Drawing.Size(0, 0)
        Me.agpListview.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.agpListview.Grayscale = False
        Me.agpListview.Image = Nothing
        Me.agpListview.ImageAlpha = 75
        Me.agpListview.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.agpListview.ImagePosition = BlueActivity.Controls.ImagePosition.Middle
        Me.agpListview.ImageSize = New System.Drawing.Size(48, 48)
        Me.agpListview.Location = New System.Drawing.Point(0, 41)
        Me.agpListview.Name = "agpListview"
        Me.agpListview.Padding = New System.Windows.Forms.Padding(5)
        Me.agpListview.Rounded = False
        Me.agpListview.Size = New System.Drawing.Size(259, 433)
        Me.agpListview.TabIndex = 4
        '
        'ColorWithAlpha8
        '
        Me.ColorWithAlpha8.Alpha = 255
        Me.ColorWithAlpha8.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ColorWithAlpha8.Parent = Me.agpListview
        '
        'ColorWithAlpha10
        '
        Me.ColorWithAlpha10.Alpha = 255
        Me.ColorWithAlpha10.Color = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.ColorWithAlpha10.Parent = Me.agpListview
        '
        'ColorWithAlpha7
        '
        Me.ColorWithAlpha7.Alpha = 255
        Me.ColorWithAlpha7.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.ColorWithAlpha7.Parent = Me.agpListview
        '
        'lvwRoster
        '
        Me.lvwRoster.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvwRoster.Dock = System.Windows.Forms.DockStyle.Fill
        ListViewGroup1.Header = "Online"
        ListViewGroup1.Name = "Online"
        ListViewGroup2.Header = "Offline"
        ListViewGroup2.Name = "Offline"
        Me.lvwRoster.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2})
        Me.lvwRoster.Location = New System.Drawing.Point(5, 65)
        Me.lvwRoster.Name = "lvwRoster"
        Me.lvwRoster.Size = New System.Drawing.Size(249, 363)
        Me.lvwRoster.SmallImageList = Me.ilsRoster
        Me.lvwRoster.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvwRoster.TabIndex = 2
        Me.lvwRoster.UseCompatibleStateImageBehavior = False
        Me.lvwRoster.View = System.Windows.Forms.View.Details
        '
        'ilsRoster
        '
        Me.ilsRoster.ImageStream = CType(resources.GetObject("ilsRoster.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilsRoster.TransparentColor = System.Drawing.Color.Transparent
        Me.ilsRoster.Images.SetKeyName(0, "cntct off2.jpg")
        Me.ilsRoster.Images.SetKeyName(1, "cntct on2.jpg")
        Me.ilsRoster.Images.SetKeyName(2, "cntct new2.jpg")
        Me.ilsRoster.Images.SetKeyName(3, "")
        Me.ilsRoster.Images.SetKeyName(4, "")
        Me.ilsRoster.Images.SetKeyName(5, "")
        Me.ilsRoster.Images.SetKeyName(6, "")
        Me.ilsRoster.Images.SetKeyName(7, "")
        Me.ilsRoster.Images.SetKeyName(8, "")
        '
        'agpInfo
        '
        Me.agpInfo.BackColor = System.Drawing.Color.Transparent
        Me.agpInfo.Border = True
        Me.agpInfo.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.agpInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.agpInfo.Colors.Add(Me.ColorWithAlpha15)
        Me.agpInfo.Colors.Add(Me.ColorWithAlpha16)
        Me.agpInfo.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.agpInfo.Controls.Add(Me.lblNickname)
        Me.agpInfo.Controls.Add(Me.lblKorisnik)
        Me.agpInfo.Controls.Add(Me.cboStatus)
        Me.agpInfo.Controls.Add(Me.picPhoto)
        Me.agpInfo.CornerRadius = 20
        Me.agpInfo.Corners = CType((((BlueActivity.Controls.Corner.TopLeft Or BlueActivity.Controls.Corner.TopRight) _
            Or BlueActivity.Controls.Corner.BottomLeft) _
            Or BlueActivity.Controls.Corner.BottomRight), BlueActivity.Controls.Corner)
        Me.agpInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.agpInfo.Gradient = True
        Me.agpInfo.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.agpInfo.GradientOffset = 1.0!
        Me.agpInfo.GradientSize = New System.Drawing.Size(0, 0)
        Me.agpInfo.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.agpInfo.Grayscale = False
        Me.agpInfo.Image = Nothing
        Me.agpInfo.ImageAlpha = 75
        Me.agpInfo.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.agpInfo.ImagePosition = BlueActivity.Controls.ImagePosition.Middle
        Me.agpInfo.ImageSize = New System.Drawing.Size(48, 48)
        Me.agpInfo.Location = New System.Drawing.Point(5, 5)
        Me.agpInfo.Name = "agpInfo"
        Me.agpInfo.Padding = New System.Windows.Forms.Padding(2, 2, 0, 0)
        Me.agpInfo.Rounded = False
        Me.agpInfo.Size = New System.Drawing.Size(249, 60)
        Me.agpInfo.TabIndex = 0
        '
        'ColorWithAlpha15
        '
        Me.ColorWithAlpha15.Alpha = 255
        Me.ColorWithAlpha15.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.ColorWithAlpha15.Parent = Me.agpInfo
        '
        'ColorWithAlpha16
        '
        Me.ColorWithAlpha16.Alpha = 255
        Me.ColorWithAlpha16.Color = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.ColorWithAlpha16.Parent = Me.agpInfo
        '
        'lblNickname
        '
        Me.lblNickname.AutoSize = True
        Me.lblNickname.ForeColor = System.Drawing.Color.White
        Me.lblNickname.Location = New System.Drawing.Point(60, 26)
        Me.lblNickname.Name = "lblNickname"
        Me.lblNickname.Size = New System.Drawing.Size(22, 13)
        Me.lblNickname.TabIndex = 15
        Me.lblNickname.Text = "     "
        '
        'lblKorisnik
        '
        Me.lblKorisnik.AutoSize = True
        Me.lblKorisnik.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKorisnik.ForeColor = System.Drawing.Color.White
        Me.lblKorisnik.Location = New System.Drawing.Point(64, 11)
        Me.lblKorisnik.Name = "lblKorisnik"
        Me.lblKorisnik.Size = New System.Drawing.Size(35, 15)
        Me.lblKorisnik.TabIndex = 14
        Me.lblKorisnik.Text = "       "
        '
        'cboStatus
        '
        Me.cboStatus.Location = New System.Drawing.Point(182, 30)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(57, 21)
        Me.cboStatus.TabIndex = 13
        '
        'picPhoto
        '
        Me.picPhoto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPhoto.Dock = System.Windows.Forms.DockStyle.Left
        Me.picPhoto.Location = New System.Drawing.Point(2, 2)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(56, 54)
        Me.picPhoto.TabIndex = 11
        Me.picPhoto.TabStop = False
        '
        'rtfDebug
        '
        Me.rtfDebug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfDebug.Location = New System.Drawing.Point(0, 0)
        Me.rtfDebug.Name = "rtfDebug"
        Me.rtfDebug.Size = New System.Drawing.Size(302, 433)
        Me.rtfDebug.TabIndex = 12
        Me.rtfDebug.Text = ""
        Me.rtfDebug.Visible = False
        '
        'ColorWithAlpha9
        '
        Me.ColorWithAlpha9.Alpha = 255
        Me.ColorWithAlpha9.Color = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ColorWithAlpha9.Parent = Nothing
        '
        'ColorWithAlpha11
        '
        Me.ColorWithAlpha11.Alpha = 255
        Me.ColorWithAlpha11.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ColorWithAlpha11.Parent = Nothing
        '
        'ctxMnuRoster
        '
        Me.ctxMnuRoster.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctxMnuRosterChat, Me.ctxMnuRosterVcard, Me.ctxMnuRosterDelete})
        '
        'ctxMnuRosterChat
        '
        Me.ctxMnuRosterChat.Index = 0
        Me.ctxMnuRosterChat.Text = "Chat"
        '
        'ctxMnuRosterVcard
        '
        Me.ctxMnuRosterVcard.Index = 1
        Me.ctxMnuRosterVcard.Text = "Profile"
        '
        'ctxMnuRosterDelete
        '
        Me.ctxMnuRosterDelete.Index = 2
        Me.ctxMnuRosterDelete.Text = "Remove"
        '
        'ils16
        '
        Me.ils16.ImageStream = CType(resources.GetObject("ils16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ils16.TransparentColor = System.Drawing.Color.Transparent
        Me.ils16.Images.SetKeyName(0, "")
        Me.ils16.Images.SetKeyName(1, "user.png")
        Me.ils16.Images.SetKeyName(2, "application_xp_terminal.png")
        '
        'agpChat
        '
        Me.agpChat.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.agpChat.Border = True
        Me.agpChat.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.agpChat.Colors.Add(Me.ColorWithAlpha12)
        Me.agpChat.Colors.Add(Me.ColorWithAlpha13)
        Me.agpChat.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.agpChat.Controls.Add(Me.rtfDebug)
        Me.agpChat.CornerRadius = 20
        Me.agpChat.Corners = CType((((BlueActivity.Controls.Corner.TopLeft Or BlueActivity.Controls.Corner.TopRight) _
            Or BlueActivity.Controls.Corner.BottomLeft) _
            Or BlueActivity.Controls.Corner.BottomRight), BlueActivity.Controls.Corner)
        Me.agpChat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.agpChat.Gradient = True
        Me.agpChat.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.agpChat.GradientOffset = 1.0!
        Me.agpChat.GradientSize = New System.Drawing.Size(0, 0)
        Me.agpChat.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.agpChat.Grayscale = False
        Me.agpChat.Image = Nothing
        Me.agpChat.ImageAlpha = 75
        Me.agpChat.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.agpChat.ImagePosition = BlueActivity.Controls.ImagePosition.Middle
        Me.agpChat.ImageSize = New System.Drawing.Size(48, 48)
        Me.agpChat.Location = New System.Drawing.Point(259, 41)
        Me.agpChat.Name = "agpChat"
        Me.agpChat.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.agpChat.Rounded = False
        Me.agpChat.Size = New System.Drawing.Size(305, 433)
        Me.agpChat.TabIndex = 5
        '
        'ColorWithAlpha12
        '
        Me.ColorWithAlpha12.Alpha = 255
        Me.ColorWithAlpha12.Color = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ColorWithAlpha12.Parent = Me.agpChat
        '
        'ColorWithAlpha13
        '
        Me.ColorWithAlpha13.Alpha = 255
        Me.ColorWithAlpha13.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ColorWithAlpha13.Parent = Me.agpChat
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RestoreToolStripMenuItem, Me.ToolStripSeparator3, Me.AlwaysOnTopToolStripMenuItem, Me.TraySettingsToolStripMenuItem, Me.ToolStripSeparator4, Me.RegisterToolStripMenuItem, Me.ToolStripSeparator5, Me.AboutFacebookIntoDesktopToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(156, 154)
        '
        'RestoreToolStripMenuItem
        '
        Me.RestoreToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RestoreToolStripMenuItem.Name = "RestoreToolStripMenuItem"
        Me.RestoreToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.RestoreToolStripMenuItem.Text = "Minimize"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(152, 6)
        '
        'AlwaysOnTopToolStripMenuItem
        '
        Me.AlwaysOnTopToolStripMenuItem.CheckOnClick = True
        Me.AlwaysOnTopToolStripMenuItem.Name = "AlwaysOnTopToolStripMenuItem"
        Me.AlwaysOnTopToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.AlwaysOnTopToolStripMenuItem.Text = "Always on Top"
        '
        'TraySettingsToolStripMenuItem
        '
        Me.TraySettingsToolStripMenuItem.Name = "TraySettingsToolStripMenuItem"
        Me.TraySettingsToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.TraySettingsToolStripMenuItem.Text = "Settings"
        Me.TraySettingsToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(152, 6)
        '
        'RegisterToolStripMenuItem
        '
        Me.RegisterToolStripMenuItem.Name = "RegisterToolStripMenuItem"
        Me.RegisterToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.RegisterToolStripMenuItem.Text = "Donate"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(152, 6)
        '
        'AboutFacebookIntoDesktopToolStripMenuItem
        '
        Me.AboutFacebookIntoDesktopToolStripMenuItem.Name = "AboutFacebookIntoDesktopToolStripMenuItem"
        Me.AboutFacebookIntoDesktopToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.AboutFacebookIntoDesktopToolStripMenuItem.Text = "About"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.CloseToolStripMenuItem.Text = "Exit"
        '
        'trayNotifyIcon
        '
        Me.trayNotifyIcon.ContextMenuStrip = Me.ContextMenuStrip1
        Me.trayNotifyIcon.Icon = CType(resources.GetObject("trayNotifyIcon.Icon"), System.Drawing.Icon)
        Me.trayNotifyIcon.Text = "Facebook @Desktop"
        Me.trayNotifyIcon.Visible = True
        '
        'agpLoading
        '
        Me.agpLoading.BackColor = System.Drawing.Color.Transparent
        Me.agpLoading.Border = True
        Me.agpLoading.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.agpLoading.Colors.Add(Me.ColorWithAlpha17)
        Me.agpLoading.Colors.Add(Me.ColorWithAlpha18)
        Me.agpLoading.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.agpLoading.Controls.Add(Me.pbLoading)
        Me.agpLoading.CornerRadius = 20
        Me.agpLoading.Corners = CType((((BlueActivity.Controls.Corner.TopLeft Or BlueActivity.Controls.Corner.TopRight) _
            Or BlueActivity.Controls.Corner.BottomLeft) _
            Or BlueActivity.Controls.Corner.BottomRight), BlueActivity.Controls.Corner)
        Me.agpLoading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.agpLoading.Gradient = True
        Me.agpLoading.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.agpLoading.GradientOffset = 1.0!
        Me.agpLoading.GradientSize = New System.Drawing.Size(0, 0)
        Me.agpLoading.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.agpLoading.Grayscale = False
        Me.agpLoading.Image = Nothing
        Me.agpLoading.ImageAlpha = 75
        Me.agpLoading.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.agpLoading.ImagePosition = BlueActivity.Controls.ImagePosition.Middle
        Me.agpLoading.ImageSize = New System.Drawing.Size(48, 48)
        Me.agpLoading.Location = New System.Drawing.Point(0, 20)
        Me.agpLoading.Name = "agpLoading"
        Me.agpLoading.Rounded = False
        Me.agpLoading.Size = New System.Drawing.Size(564, 479)
        Me.agpLoading.TabIndex = 6
        '
        'ColorWithAlpha17
        '
        Me.ColorWithAlpha17.Alpha = 255
        Me.ColorWithAlpha17.Color = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.ColorWithAlpha17.Parent = Me.agpLoading
        '
        'ColorWithAlpha18
        '
        Me.ColorWithAlpha18.Alpha = 255
        Me.ColorWithAlpha18.Color = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ColorWithAlpha18.Parent = Me.agpLoading
        '
        'pbLoading
        '
        Me.pbLoading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbLoading.Image = CType(resources.GetObject("pbLoading.Image"), System.Drawing.Image)
        Me.pbLoading.Location = New System.Drawing.Point(0, 0)
        Me.pbLoading.Name = "pbLoading"
        Me.pbLoading.Size = New System.Drawing.Size(564, 479)
        Me.pbLoading.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbLoading.TabIndex = 0
        Me.pbLoading.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(564, 499)
        Me.Controls.Add(Me.agpChat)
        Me.Controls.Add(Me.agpListview)
        Me.Controls.Add(Me.agpStatusStrip)
        Me.Controls.Add(Me.agpMenu)
        Me.Controls.Add(Me.agpLoading)
        Me.Controls.Add(Me.agpHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Facebook Chat @DeskTop"
        Me.TransparencyKey = System.Drawing.SystemColors.Control
        Me.agpHeader.ResumeLayout(False)
        Me.agpHeader.PerformLayout()
        CType(Me.pbMinimize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMaximize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.agpMenu.ResumeLayout(False)
        Me.agpMenu.PerformLayout()
        Me.agpStatusStrip.ResumeLayout(False)
        Me.agpStatusStrip.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.agpListview.ResumeLayout(False)
        Me.agpInfo.ResumeLayout(False)
        Me.agpInfo.PerformLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.agpChat.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.agpLoading.ResumeLayout(False)
        CType(Me.pbLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents agpHeader As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha1 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha2 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents agpMenu As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha3 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ConnectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisconnectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents agpStatusStrip As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha5 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha6 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents agpListview As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha8 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha10 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha7 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha9 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha11 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents agpInfo As BlueActivity.Controls.AlphaGradientPanel
    Private WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents lvwRoster As System.Windows.Forms.ListView
    Friend WithEvents ctxMnuRoster As System.Windows.Forms.ContextMenu
    Private WithEvents ctxMnuRosterChat As System.Windows.Forms.MenuItem
    Private WithEvents ctxMnuRosterVcard As System.Windows.Forms.MenuItem
    Private WithEvents ctxMnuRosterDelete As System.Windows.Forms.MenuItem
    Friend WithEvents ils16 As System.Windows.Forms.ImageList
    Friend WithEvents ilsRoster As System.Windows.Forms.ImageList
    Friend WithEvents rtfDebug As System.Windows.Forms.RichTextBox
    Private WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents agpChat As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha12 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha13 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ColorWithAlpha14 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha4 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ColorWithAlpha15 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha16 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbClose As System.Windows.Forms.PictureBox
    Friend WithEvents LogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblKorisnik As System.Windows.Forms.Label
    Friend WithEvents lblNickname As System.Windows.Forms.Label
    Friend WithEvents pbMinimize As System.Windows.Forms.PictureBox
    Friend WithEvents pbMaximize As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RestoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TraySettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutFacebookIntoDesktopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlwaysOnTopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents trayNotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents agpLoading As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha17 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha18 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents pbLoading As System.Windows.Forms.PictureBox
End Class
