Partial Class frmChat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
        'Removes this specific object from the forms collection
        Util.Forms.Remove(m_Jid.Bare.ToLower)
        'Removes the callback from the MessageGrabber
        _connection.MessageGrabber.Remove(m_Jid)
        _connection = Nothing
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.Container = Nothing

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChat))
        Me.rtfSend = New System.Windows.Forms.RichTextBox()
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.rtfChat = New System.Windows.Forms.RichTextBox()
        Me.lblChat = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.agpMenu = New BlueActivity.Controls.AlphaGradientPanel()
        Me.ColorWithAlpha1 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha2 = New BlueActivity.Controls.ColorWithAlpha()
        Me.agpHistory = New BlueActivity.Controls.AlphaGradientPanel()
        Me.agpSend = New BlueActivity.Controls.AlphaGradientPanel()
        Me.ColorWithAlpha3 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha4 = New BlueActivity.Controls.ColorWithAlpha()
        Me.AlphaGradientPanel2 = New BlueActivity.Controls.AlphaGradientPanel()
        Me.ColorWithAlpha9 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha10 = New BlueActivity.Controls.ColorWithAlpha()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.agpIzmedju = New BlueActivity.Controls.AlphaGradientPanel()
        Me.ColorWithAlpha5 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha6 = New BlueActivity.Controls.ColorWithAlpha()
        Me.AlphaGradientPanel1 = New BlueActivity.Controls.AlphaGradientPanel()
        Me.ColorWithAlpha7 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha8 = New BlueActivity.Controls.ColorWithAlpha()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.agpMenu.SuspendLayout()
        Me.agpHistory.SuspendLayout()
        Me.agpSend.SuspendLayout()
        Me.AlphaGradientPanel2.SuspendLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AlphaGradientPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'rtfSend
        '
        Me.rtfSend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtfSend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfSend.Location = New System.Drawing.Point(0, 0)
        Me.rtfSend.Name = "rtfSend"
        Me.rtfSend.Size = New System.Drawing.Size(213, 95)
        Me.rtfSend.TabIndex = 0
        Me.rtfSend.Text = ""
        '
        'cmdSend
        '
        Me.cmdSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSend.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSend.Location = New System.Drawing.Point(8, 67)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(72, 22)
        Me.cmdSend.TabIndex = 0
        Me.cmdSend.Text = "&Send"
        '
        'rtfChat
        '
        Me.rtfChat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtfChat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfChat.Location = New System.Drawing.Point(0, 0)
        Me.rtfChat.Name = "rtfChat"
        Me.rtfChat.Size = New System.Drawing.Size(296, 213)
        Me.rtfChat.TabIndex = 10
        Me.rtfChat.Text = ""
        '
        'lblChat
        '
        Me.lblChat.AutoSize = True
        Me.lblChat.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblChat.ForeColor = System.Drawing.Color.White
        Me.lblChat.Location = New System.Drawing.Point(35, 2)
        Me.lblChat.Name = "lblChat"
        Me.lblChat.Size = New System.Drawing.Size(64, 13)
        Me.lblChat.TabIndex = 2
        Me.lblChat.Text = "Chat with "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Chat - "
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(283, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(17, 18)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'agpMenu
        '
        Me.agpMenu.BackColor = System.Drawing.Color.Transparent
        Me.agpMenu.Border = True
        Me.agpMenu.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.agpMenu.Colors.Add(Me.ColorWithAlpha1)
        Me.agpMenu.Colors.Add(Me.ColorWithAlpha2)
        Me.agpMenu.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.agpMenu.Controls.Add(Me.lblChat)
        Me.agpMenu.Controls.Add(Me.Label1)
        Me.agpMenu.Controls.Add(Me.PictureBox2)
        Me.agpMenu.CornerRadius = 20
        Me.agpMenu.Corners = BlueActivity.Controls.Corner.All
        Me.agpMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.agpMenu.Gradient = True
        Me.agpMenu.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.agpMenu.GradientOffset = 1.0!
        Me.agpMenu.GradientSize = New System.Drawing.Size(0, 0)
        Me.agpMenu.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.agpMenu.Grayscale = False
        Me.agpMenu.Image = Nothing
        Me.agpMenu.ImageAlpha = 75
        Me.agpMenu.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.agpMenu.ImagePosition = BlueActivity.Controls.ImagePosition.Centered
        Me.agpMenu.ImageSize = New System.Drawing.Size(48, 48)
        Me.agpMenu.Location = New System.Drawing.Point(0, 0)
        Me.agpMenu.Name = "agpMenu"
        Me.agpMenu.Rounded = False
        Me.agpMenu.Size = New System.Drawing.Size(300, 18)
        Me.agpMenu.TabIndex = 13
        '
        'ColorWithAlpha1
        '
        Me.ColorWithAlpha1.Alpha = 255
        Me.ColorWithAlpha1.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.ColorWithAlpha1.Parent = Me.agpMenu
        '
        'ColorWithAlpha2
        '
        Me.ColorWithAlpha2.Alpha = 255
        Me.ColorWithAlpha2.Color = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.ColorWithAlpha2.Parent = Me.agpMenu
        '
        'agpHistory
        '
        Me.agpHistory.BackColor = System.Drawing.Color.Transparent
        Me.agpHistory.Border = True
        Me.agpHistory.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.agpHistory.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.agpHistory.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.agpHistory.Controls.Add(Me.rtfChat)
        Me.agpHistory.CornerRadius = 20
        Me.agpHistory.Corners = BlueActivity.Controls.Corner.All
        Me.agpHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.agpHistory.Gradient = True
        Me.agpHistory.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.agpHistory.GradientOffset = 1.0!
        Me.agpHistory.GradientSize = New System.Drawing.Size(0, 0)
        Me.agpHistory.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.agpHistory.Grayscale = False
        Me.agpHistory.Image = Nothing
        Me.agpHistory.ImageAlpha = 75
        Me.agpHistory.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.agpHistory.ImagePosition = BlueActivity.Controls.ImagePosition.Centered
        Me.agpHistory.ImageSize = New System.Drawing.Size(48, 48)
        Me.agpHistory.Location = New System.Drawing.Point(0, 18)
        Me.agpHistory.Name = "agpHistory"
        Me.agpHistory.Rounded = False
        Me.agpHistory.Size = New System.Drawing.Size(300, 217)
        Me.agpHistory.TabIndex = 14
        '
        'agpSend
        '
        Me.agpSend.BackColor = System.Drawing.Color.Transparent
        Me.agpSend.Border = False
        Me.agpSend.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.agpSend.Colors.Add(Me.ColorWithAlpha3)
        Me.agpSend.Colors.Add(Me.ColorWithAlpha4)
        Me.agpSend.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.agpSend.Controls.Add(Me.rtfSend)
        Me.agpSend.Controls.Add(Me.AlphaGradientPanel2)
        Me.agpSend.CornerRadius = 20
        Me.agpSend.Corners = BlueActivity.Controls.Corner.All
        Me.agpSend.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.agpSend.Gradient = True
        Me.agpSend.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.agpSend.GradientOffset = 1.0!
        Me.agpSend.GradientSize = New System.Drawing.Size(0, 0)
        Me.agpSend.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.agpSend.Grayscale = False
        Me.agpSend.Image = Nothing
        Me.agpSend.ImageAlpha = 75
        Me.agpSend.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.agpSend.ImagePosition = BlueActivity.Controls.ImagePosition.Centered
        Me.agpSend.ImageSize = New System.Drawing.Size(48, 48)
        Me.agpSend.Location = New System.Drawing.Point(0, 260)
        Me.agpSend.Name = "agpSend"
        Me.agpSend.Rounded = False
        Me.agpSend.Size = New System.Drawing.Size(300, 95)
        Me.agpSend.TabIndex = 14
        '
        'ColorWithAlpha3
        '
        Me.ColorWithAlpha3.Alpha = 255
        Me.ColorWithAlpha3.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.ColorWithAlpha3.Parent = Me.agpSend
        '
        'ColorWithAlpha4
        '
        Me.ColorWithAlpha4.Alpha = 255
        Me.ColorWithAlpha4.Color = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.ColorWithAlpha4.Parent = Me.agpSend
        '
        'AlphaGradientPanel2
        '
        Me.AlphaGradientPanel2.BackColor = System.Drawing.Color.Transparent
        Me.AlphaGradientPanel2.Border = True
        Me.AlphaGradientPanel2.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.AlphaGradientPanel2.Colors.Add(Me.ColorWithAlpha9)
        Me.AlphaGradientPanel2.Colors.Add(Me.ColorWithAlpha10)
        Me.AlphaGradientPanel2.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.AlphaGradientPanel2.Controls.Add(Me.cmdSend)
        Me.AlphaGradientPanel2.Controls.Add(Me.picPhoto)
        Me.AlphaGradientPanel2.CornerRadius = 20
        Me.AlphaGradientPanel2.Corners = BlueActivity.Controls.Corner.All
        Me.AlphaGradientPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.AlphaGradientPanel2.Gradient = True
        Me.AlphaGradientPanel2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.AlphaGradientPanel2.GradientOffset = 1.0!
        Me.AlphaGradientPanel2.GradientSize = New System.Drawing.Size(0, 0)
        Me.AlphaGradientPanel2.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.AlphaGradientPanel2.Grayscale = False
        Me.AlphaGradientPanel2.Image = Nothing
        Me.AlphaGradientPanel2.ImageAlpha = 75
        Me.AlphaGradientPanel2.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.AlphaGradientPanel2.ImagePosition = BlueActivity.Controls.ImagePosition.Centered
        Me.AlphaGradientPanel2.ImageSize = New System.Drawing.Size(48, 48)
        Me.AlphaGradientPanel2.Location = New System.Drawing.Point(213, 0)
        Me.AlphaGradientPanel2.Name = "AlphaGradientPanel2"
        Me.AlphaGradientPanel2.Rounded = False
        Me.AlphaGradientPanel2.Size = New System.Drawing.Size(87, 95)
        Me.AlphaGradientPanel2.TabIndex = 13
        '
        'ColorWithAlpha9
        '
        Me.ColorWithAlpha9.Alpha = 255
        Me.ColorWithAlpha9.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.ColorWithAlpha9.Parent = Me.AlphaGradientPanel2
        '
        'ColorWithAlpha10
        '
        Me.ColorWithAlpha10.Alpha = 255
        Me.ColorWithAlpha10.Color = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.ColorWithAlpha10.Parent = Me.AlphaGradientPanel2
        '
        'picPhoto
        '
        Me.picPhoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picPhoto.Location = New System.Drawing.Point(0, 0)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(85, 54)
        Me.picPhoto.TabIndex = 12
        Me.picPhoto.TabStop = False
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Image = CType(resources.GetObject("lblStatus.Image"), System.Drawing.Image)
        Me.lblStatus.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStatus.Location = New System.Drawing.Point(3, 3)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(61, 13)
        Me.lblStatus.TabIndex = 8
        Me.lblStatus.Text = "                  "
        Me.lblStatus.Visible = False
        '
        'agpIzmedju
        '
        Me.agpIzmedju.BackColor = System.Drawing.Color.Transparent
        Me.agpIzmedju.Border = True
        Me.agpIzmedju.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.agpIzmedju.Colors.Add(Me.ColorWithAlpha5)
        Me.agpIzmedju.Colors.Add(Me.ColorWithAlpha6)
        Me.agpIzmedju.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.agpIzmedju.CornerRadius = 20
        Me.agpIzmedju.Corners = BlueActivity.Controls.Corner.All
        Me.agpIzmedju.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.agpIzmedju.Gradient = True
        Me.agpIzmedju.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.agpIzmedju.GradientOffset = 1.0!
        Me.agpIzmedju.GradientSize = New System.Drawing.Size(0, 0)
        Me.agpIzmedju.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.agpIzmedju.Grayscale = False
        Me.agpIzmedju.Image = Nothing
        Me.agpIzmedju.ImageAlpha = 75
        Me.agpIzmedju.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.agpIzmedju.ImagePosition = BlueActivity.Controls.ImagePosition.Centered
        Me.agpIzmedju.ImageSize = New System.Drawing.Size(48, 48)
        Me.agpIzmedju.Location = New System.Drawing.Point(0, 235)
        Me.agpIzmedju.Name = "agpIzmedju"
        Me.agpIzmedju.Rounded = False
        Me.agpIzmedju.Size = New System.Drawing.Size(300, 25)
        Me.agpIzmedju.TabIndex = 16
        '
        'ColorWithAlpha5
        '
        Me.ColorWithAlpha5.Alpha = 255
        Me.ColorWithAlpha5.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.ColorWithAlpha5.Parent = Me.agpIzmedju
        '
        'ColorWithAlpha6
        '
        Me.ColorWithAlpha6.Alpha = 255
        Me.ColorWithAlpha6.Color = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.ColorWithAlpha6.Parent = Me.agpIzmedju
        '
        'AlphaGradientPanel1
        '
        Me.AlphaGradientPanel1.BackColor = System.Drawing.Color.Transparent
        Me.AlphaGradientPanel1.Border = True
        Me.AlphaGradientPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.AlphaGradientPanel1.Colors.Add(Me.ColorWithAlpha7)
        Me.AlphaGradientPanel1.Colors.Add(Me.ColorWithAlpha8)
        Me.AlphaGradientPanel1.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.AlphaGradientPanel1.Controls.Add(Me.lblStatus)
        Me.AlphaGradientPanel1.CornerRadius = 20
        Me.AlphaGradientPanel1.Corners = BlueActivity.Controls.Corner.All
        Me.AlphaGradientPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.AlphaGradientPanel1.Gradient = True
        Me.AlphaGradientPanel1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.AlphaGradientPanel1.GradientOffset = 1.0!
        Me.AlphaGradientPanel1.GradientSize = New System.Drawing.Size(0, 0)
        Me.AlphaGradientPanel1.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.AlphaGradientPanel1.Grayscale = False
        Me.AlphaGradientPanel1.Image = Nothing
        Me.AlphaGradientPanel1.ImageAlpha = 75
        Me.AlphaGradientPanel1.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.AlphaGradientPanel1.ImagePosition = BlueActivity.Controls.ImagePosition.Centered
        Me.AlphaGradientPanel1.ImageSize = New System.Drawing.Size(48, 48)
        Me.AlphaGradientPanel1.Location = New System.Drawing.Point(0, 355)
        Me.AlphaGradientPanel1.Name = "AlphaGradientPanel1"
        Me.AlphaGradientPanel1.Rounded = False
        Me.AlphaGradientPanel1.Size = New System.Drawing.Size(300, 19)
        Me.AlphaGradientPanel1.TabIndex = 17
        '
        'ColorWithAlpha7
        '
        Me.ColorWithAlpha7.Alpha = 255
        Me.ColorWithAlpha7.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.ColorWithAlpha7.Parent = Me.AlphaGradientPanel1
        '
        'ColorWithAlpha8
        '
        Me.ColorWithAlpha8.Alpha = 255
        Me.ColorWithAlpha8.Color = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.ColorWithAlpha8.Parent = Me.AlphaGradientPanel1
        '
        'frmChat
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(300, 374)
        Me.Controls.Add(Me.agpHistory)
        Me.Controls.Add(Me.agpIzmedju)
        Me.Controls.Add(Me.agpMenu)
        Me.Controls.Add(Me.agpSend)
        Me.Controls.Add(Me.AlphaGradientPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmChat"
        Me.Text = "frmChat"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.agpMenu.ResumeLayout(False)
        Me.agpMenu.PerformLayout()
        Me.agpHistory.ResumeLayout(False)
        Me.agpSend.ResumeLayout(False)
        Me.AlphaGradientPanel2.ResumeLayout(False)
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AlphaGradientPanel1.ResumeLayout(False)
        Me.AlphaGradientPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents rtfChat As System.Windows.Forms.RichTextBox
    Private WithEvents cmdSend As System.Windows.Forms.Button
    Private rtfSend As System.Windows.Forms.RichTextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblChat As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents agpMenu As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha1 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha2 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents agpHistory As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents agpSend As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha3 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents agpIzmedju As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha5 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha6 As BlueActivity.Controls.ColorWithAlpha
    Private WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents AlphaGradientPanel1 As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha7 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha8 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha4 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents AlphaGradientPanel2 As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha9 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha10 As BlueActivity.Controls.ColorWithAlpha
End Class
