<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.WeatherNotifierInterval = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FacebookNotifierInterval = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkStartWithWindows = New System.Windows.Forms.CheckBox()
        Me.chkOnTop = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkNotifyNotification = New System.Windows.Forms.CheckBox()
        Me.chkNotifyShares = New System.Windows.Forms.CheckBox()
        Me.chkNotifyPokes = New System.Windows.Forms.CheckBox()
        Me.chkNotifyMessage = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkNotifyFriendRequests = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkUseBuiltInProxy = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.WeatherNotifierInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FacebookNotifierInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(268, 253)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(260, 227)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.WeatherNotifierInterval)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.FacebookNotifierInterval)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 122)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 79)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Notifier Interval (millisec)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Weather"
        '
        'WeatherNotifierInterval
        '
        Me.WeatherNotifierInterval.Location = New System.Drawing.Point(81, 48)
        Me.WeatherNotifierInterval.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.WeatherNotifierInterval.Name = "WeatherNotifierInterval"
        Me.WeatherNotifierInterval.Size = New System.Drawing.Size(68, 20)
        Me.WeatherNotifierInterval.TabIndex = 4
        Me.WeatherNotifierInterval.Value = New Decimal(New Integer() {200000, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Facebook"
        '
        'FacebookNotifierInterval
        '
        Me.FacebookNotifierInterval.Location = New System.Drawing.Point(81, 21)
        Me.FacebookNotifierInterval.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.FacebookNotifierInterval.Name = "FacebookNotifierInterval"
        Me.FacebookNotifierInterval.Size = New System.Drawing.Size(68, 20)
        Me.FacebookNotifierInterval.TabIndex = 2
        Me.FacebookNotifierInterval.Value = New Decimal(New Integer() {200000, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkStartWithWindows)
        Me.GroupBox1.Controls.Add(Me.chkOnTop)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 72)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Application behavior"
        '
        'chkStartWithWindows
        '
        Me.chkStartWithWindows.AutoSize = True
        Me.chkStartWithWindows.Location = New System.Drawing.Point(6, 46)
        Me.chkStartWithWindows.Name = "chkStartWithWindows"
        Me.chkStartWithWindows.Size = New System.Drawing.Size(120, 17)
        Me.chkStartWithWindows.TabIndex = 1
        Me.chkStartWithWindows.Text = "Start With Windows"
        Me.chkStartWithWindows.UseVisualStyleBackColor = True
        '
        'chkOnTop
        '
        Me.chkOnTop.AutoSize = True
        Me.chkOnTop.Location = New System.Drawing.Point(6, 23)
        Me.chkOnTop.Name = "chkOnTop"
        Me.chkOnTop.Size = New System.Drawing.Size(96, 17)
        Me.chkOnTop.TabIndex = 0
        Me.chkOnTop.Text = "Always on Top"
        Me.chkOnTop.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkNotifyNotification)
        Me.TabPage2.Controls.Add(Me.chkNotifyShares)
        Me.TabPage2.Controls.Add(Me.chkNotifyPokes)
        Me.TabPage2.Controls.Add(Me.chkNotifyMessage)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(260, 227)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Notifications"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkNotifyNotification
        '
        Me.chkNotifyNotification.AutoSize = True
        Me.chkNotifyNotification.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNotifyNotification.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNotifyNotification.Location = New System.Drawing.Point(12, 154)
        Me.chkNotifyNotification.Name = "chkNotifyNotification"
        Me.chkNotifyNotification.Size = New System.Drawing.Size(224, 18)
        Me.chkNotifyNotification.TabIndex = 4
        Me.chkNotifyNotification.Text = "Notify me about new notifications            "
        Me.chkNotifyNotification.UseVisualStyleBackColor = True
        '
        'chkNotifyShares
        '
        Me.chkNotifyShares.AutoSize = True
        Me.chkNotifyShares.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNotifyShares.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNotifyShares.Location = New System.Drawing.Point(10, 120)
        Me.chkNotifyShares.Name = "chkNotifyShares"
        Me.chkNotifyShares.Size = New System.Drawing.Size(226, 18)
        Me.chkNotifyShares.TabIndex = 3
        Me.chkNotifyShares.Text = "Notify me when I get a new share            "
        Me.chkNotifyShares.UseVisualStyleBackColor = True
        '
        'chkNotifyPokes
        '
        Me.chkNotifyPokes.AutoSize = True
        Me.chkNotifyPokes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNotifyPokes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNotifyPokes.Location = New System.Drawing.Point(9, 86)
        Me.chkNotifyPokes.Name = "chkNotifyPokes"
        Me.chkNotifyPokes.Size = New System.Drawing.Size(227, 18)
        Me.chkNotifyPokes.TabIndex = 1
        Me.chkNotifyPokes.Text = "Notify me when someone pokes me         "
        Me.chkNotifyPokes.UseVisualStyleBackColor = True
        '
        'chkNotifyMessage
        '
        Me.chkNotifyMessage.AutoSize = True
        Me.chkNotifyMessage.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNotifyMessage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNotifyMessage.Location = New System.Drawing.Point(9, 18)
        Me.chkNotifyMessage.Name = "chkNotifyMessage"
        Me.chkNotifyMessage.Size = New System.Drawing.Size(227, 18)
        Me.chkNotifyMessage.TabIndex = 0
        Me.chkNotifyMessage.Text = "Notify me when I get a new message       "
        Me.chkNotifyMessage.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkNotifyFriendRequests)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(250, 199)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        '
        'chkNotifyFriendRequests
        '
        Me.chkNotifyFriendRequests.AutoSize = True
        Me.chkNotifyFriendRequests.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkNotifyFriendRequests.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNotifyFriendRequests.Location = New System.Drawing.Point(7, 47)
        Me.chkNotifyFriendRequests.Name = "chkNotifyFriendRequests"
        Me.chkNotifyFriendRequests.Size = New System.Drawing.Size(225, 18)
        Me.chkNotifyFriendRequests.TabIndex = 2
        Me.chkNotifyFriendRequests.Text = "Notify me when I get a new friend reques"
        Me.chkNotifyFriendRequests.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(260, 227)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Connection"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkUseBuiltInProxy)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(248, 43)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Proxy"
        '
        'chkUseBuiltInProxy
        '
        Me.chkUseBuiltInProxy.AutoSize = True
        Me.chkUseBuiltInProxy.Location = New System.Drawing.Point(6, 19)
        Me.chkUseBuiltInProxy.Name = "chkUseBuiltInProxy"
        Me.chkUseBuiltInProxy.Size = New System.Drawing.Size(106, 17)
        Me.chkUseBuiltInProxy.TabIndex = 1
        Me.chkUseBuiltInProxy.Text = "Use built in proxy"
        Me.chkUseBuiltInProxy.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(85, 271)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(60, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(151, 271)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(60, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(216, 271)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(60, 23)
        Me.btnApply.TabIndex = 3
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(295, 306)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmSettings"
        Me.Text = "Settings"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.WeatherNotifierInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FacebookNotifierInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents chkStartWithWindows As System.Windows.Forms.CheckBox
    Friend WithEvents chkOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FacebookNotifierInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkNotifyNotification As System.Windows.Forms.CheckBox
    Friend WithEvents chkNotifyShares As System.Windows.Forms.CheckBox
    Friend WithEvents chkNotifyFriendRequests As System.Windows.Forms.CheckBox
    Friend WithEvents chkNotifyPokes As System.Windows.Forms.CheckBox
    Friend WithEvents chkNotifyMessage As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents WeatherNotifierInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents chkUseBuiltInProxy As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
