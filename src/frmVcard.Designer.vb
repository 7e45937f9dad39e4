<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVcard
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
        Me.agpMenu = New BlueActivity.Controls.AlphaGradientPanel()
        Me.ColorWithAlpha1 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha2 = New BlueActivity.Controls.ColorWithAlpha()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblVcard = New System.Windows.Forms.Label()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.agpVcard = New BlueActivity.Controls.AlphaGradientPanel()
        Me.ColorWithAlpha3 = New BlueActivity.Controls.ColorWithAlpha()
        Me.ColorWithAlpha4 = New BlueActivity.Controls.ColorWithAlpha()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.lblFullname = New System.Windows.Forms.Label()
        Me.lblNickname = New System.Windows.Forms.Label()
        Me.agpMenu.SuspendLayout()
        Me.agpVcard.SuspendLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'agpMenu
        '
        Me.agpMenu.BackColor = System.Drawing.Color.Transparent
        Me.agpMenu.Border = True
        Me.agpMenu.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.agpMenu.Colors.Add(Me.ColorWithAlpha1)
        Me.agpMenu.Colors.Add(Me.ColorWithAlpha2)
        Me.agpMenu.Controls.Add(Me.lblVcard)
        Me.agpMenu.Controls.Add(Me.Label1)
        Me.agpMenu.Controls.Add(Me.lblClose)
        Me.agpMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.agpMenu.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.agpMenu.Name = "agpMenu"
        Me.agpMenu.Size = New System.Drawing.Size(300, 18)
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Profile - "
        '
        'lblVcard
        '
        Me.lblVcard.AutoSize = True
        Me.lblVcard.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVcard.ForeColor = System.Drawing.Color.White
        Me.lblVcard.Location = New System.Drawing.Point(45, 2)
        Me.lblVcard.Name = "lblVcard"
        '
        'lblClose
        '
        Me.lblClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblClose.ForeColor = System.Drawing.Color.White
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(17, 18)
        Me.lblClose.Text = "X"
        '
        'agpVcard
        '
        Me.agpVcard.BackColor = System.Drawing.Color.Transparent
        Me.agpVcard.Border = True
        Me.agpVcard.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.agpVcard.Colors.Add(Me.ColorWithAlpha3)
        Me.agpVcard.Colors.Add(Me.ColorWithAlpha4)
        Me.agpVcard.Controls.Add(Me.picPhoto)
        Me.agpVcard.Controls.Add(Me.lblFullname)
        Me.agpVcard.Controls.Add(Me.lblNickname)
        Me.agpVcard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.agpVcard.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.agpVcard.Name = "agpVcard"
        '
        'ColorWithAlpha3
        '
        Me.ColorWithAlpha3.Alpha = 255
        Me.ColorWithAlpha3.Color = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ColorWithAlpha3.Parent = Me.agpVcard
        '
        'ColorWithAlpha4
        '
        Me.ColorWithAlpha4.Alpha = 255
        Me.ColorWithAlpha4.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ColorWithAlpha4.Parent = Me.agpVcard
        '
        'picPhoto
        '
        Me.picPhoto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPhoto.Location = New System.Drawing.Point(10, 10)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(56, 54)
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'lblFullname
        '
        Me.lblFullname.AutoSize = True
        Me.lblFullname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblFullname.Location = New System.Drawing.Point(75, 14)
        Me.lblFullname.Name = "lblFullname"
        '
        'lblNickname
        '
        Me.lblNickname.AutoSize = True
        Me.lblNickname.Location = New System.Drawing.Point(75, 36)
        Me.lblNickname.Name = "lblNickname"
        '
        'frmVcard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 374)
        Me.Controls.Add(Me.agpVcard)
        Me.Controls.Add(Me.agpMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmVcard"
        Me.Text = "frmVcard"
        Me.agpMenu.ResumeLayout(False)
        Me.agpMenu.PerformLayout()
        Me.agpVcard.ResumeLayout(False)
        Me.agpVcard.PerformLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents agpMenu As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha1 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha2 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblVcard As System.Windows.Forms.Label
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents agpVcard As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha3 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha4 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents lblFullname As System.Windows.Forms.Label
    Friend WithEvents lblNickname As System.Windows.Forms.Label
End Class
