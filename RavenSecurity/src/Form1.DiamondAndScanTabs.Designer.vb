Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'FlatLabel38
        '
        Me.FlatLabel38.AutoSize = True
        Me.FlatLabel38.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel38.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel38.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel38.Location = New System.Drawing.Point(36, 37)
        Me.FlatLabel38.Name = "FlatLabel38"
        Me.FlatLabel38.Size = New System.Drawing.Size(365, 19)
        Me.FlatLabel38.TabIndex = 0
        Me.FlatLabel38.Text = "Unlimited Removal - 100% removal of all infections found!"
        '
        'GoldPurchaseButton
        '
        Me.GoldPurchaseButton.BackColor = System.Drawing.Color.Transparent
        Me.GoldPurchaseButton.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.GoldPurchaseButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GoldPurchaseButton.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.GoldPurchaseButton.Location = New System.Drawing.Point(11, 335)
        Me.GoldPurchaseButton.Name = "GoldPurchaseButton"
        Me.GoldPurchaseButton.Rounded = False
        Me.GoldPurchaseButton.Size = New System.Drawing.Size(155, 50)
        Me.GoldPurchaseButton.TabIndex = 19
        Me.GoldPurchaseButton.Text = "Purchase License"
        Me.GoldPurchaseButton.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'GoldPicture
        '
        Me.GoldPicture.BackColor = System.Drawing.Color.Transparent
        Me.GoldPicture.BackgroundImage = My.Resources.Resources.GoldFlat
        Me.GoldPicture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.GoldPicture.Location = New System.Drawing.Point(1, 85)
        Me.GoldPicture.Name = "GoldPicture"
        Me.GoldPicture.Size = New System.Drawing.Size(175, 307)
        Me.GoldPicture.TabIndex = 18
        Me.GoldPicture.TabStop = False
        '
        'NotificationBox8
        '
        Me.NotificationBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.NotificationBox8.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.NotificationBox8.ForeColor = System.Drawing.Color.DimGray
        Me.NotificationBox8.Location = New System.Drawing.Point(-2, 2)
        Me.NotificationBox8.Name = "NotificationBox8"
        Me.NotificationBox8.NotificationType = NotificationBox.Type.Warning
        Me.NotificationBox8.RoundedCorners = False
        Me.NotificationBox8.ShowCloseButton = False
        Me.NotificationBox8.ShowNotificationBox = True
        Me.NotificationBox8.Size = New System.Drawing.Size(968, 83)
        Me.NotificationBox8.TabIndex = 1
        '
        'TabPage16
        '
        Me.TabPage16.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage16.Controls.Add(Me.PictureBox12)
        Me.TabPage16.Controls.Add(Me.FlatAlertBox4)
        Me.TabPage16.Controls.Add(Me.GenesisHeader4)
        Me.TabPage16.Controls.Add(Me.GenesisGroupBox4)
        Me.TabPage16.Location = New System.Drawing.Point(4, 24)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(970, 425)
        Me.TabPage16.TabIndex = 4
        Me.TabPage16.Text = "Diamond Subscription"
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox12.BackgroundImage = CType(resources.GetObject("PictureBox12.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox12.Location = New System.Drawing.Point(180, 2)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(35, 35)
        Me.PictureBox12.TabIndex = 2
        Me.PictureBox12.TabStop = False
        '
        'FlatAlertBox4
        '
        Me.FlatAlertBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.FlatAlertBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatAlertBox4.Enabled = False
        Me.FlatAlertBox4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatAlertBox4.kind = FlatAlertBox._Kind.Success
        Me.FlatAlertBox4.Location = New System.Drawing.Point(221, 0)
        Me.FlatAlertBox4.Name = "FlatAlertBox4"
        Me.FlatAlertBox4.Size = New System.Drawing.Size(749, 42)
        Me.FlatAlertBox4.TabIndex = 1
        Me.FlatAlertBox4.Text = "FlatAlertBox4"
        Me.FlatAlertBox4.Visible = False
        '
        'GenesisHeader4
        '
        Me.GenesisHeader4.Dock = System.Windows.Forms.DockStyle.Top
        Me.GenesisHeader4.Location = New System.Drawing.Point(0, 0)
        Me.GenesisHeader4.Name = "GenesisHeader4"
        Me.GenesisHeader4.Size = New System.Drawing.Size(970, 40)
        Me.GenesisHeader4.TabIndex = 3
        Me.GenesisHeader4.Text = "Diamond Subscription"
        '
        'GenesisGroupBox4
        '
        Me.GenesisGroupBox4.Controls.Add(Me.GroupDropBox5)
        Me.GenesisGroupBox4.Controls.Add(Me.DiamondPurchaseButton)
        Me.GenesisGroupBox4.Controls.Add(Me.DiamondPicture)
        Me.GenesisGroupBox4.Controls.Add(Me.NotificationBox9)
        Me.GenesisGroupBox4.Location = New System.Drawing.Point(2, 40)
        Me.GenesisGroupBox4.Name = "GenesisGroupBox4"
        Me.GenesisGroupBox4.Size = New System.Drawing.Size(966, 382)
        Me.GenesisGroupBox4.TabIndex = 2
        Me.GenesisGroupBox4.TabStop = False
        Me.GenesisGroupBox4.Text = "GenesisGroupBox4"
        '
        'GroupDropBox5
        '
        Me.GroupDropBox5.Checked = True
        Me.GroupDropBox5.Controls.Add(Me.PictureBox52)
        Me.GroupDropBox5.Controls.Add(Me.FlatLabel51)
        Me.GroupDropBox5.Controls.Add(Me.PictureBox41)
        Me.GroupDropBox5.Controls.Add(Me.FlatLabel40)
        Me.GroupDropBox5.Controls.Add(Me.PictureBox42)
        Me.GroupDropBox5.Controls.Add(Me.FlatLabel41)
        Me.GroupDropBox5.Controls.Add(Me.PictureBox43)
        Me.GroupDropBox5.Controls.Add(Me.FlatLabel42)
        Me.GroupDropBox5.Controls.Add(Me.PictureBox44)
        Me.GroupDropBox5.Controls.Add(Me.FlatLabel43)
        Me.GroupDropBox5.Controls.Add(Me.PictureBox45)
        Me.GroupDropBox5.Controls.Add(Me.PictureBox46)
        Me.GroupDropBox5.Controls.Add(Me.PictureBox47)
        Me.GroupDropBox5.Controls.Add(Me.PictureBox48)
        Me.GroupDropBox5.Controls.Add(Me.PictureBox49)
        Me.GroupDropBox5.Controls.Add(Me.PictureBox51)
        Me.GroupDropBox5.Controls.Add(Me.FlatLabel44)
        Me.GroupDropBox5.Controls.Add(Me.FlatLabel45)
        Me.GroupDropBox5.Controls.Add(Me.FlatLabel46)
        Me.GroupDropBox5.Controls.Add(Me.FlatLabel47)
        Me.GroupDropBox5.Controls.Add(Me.FlatLabel48)
        Me.GroupDropBox5.Controls.Add(Me.FlatLabel50)
        Me.GroupDropBox5.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GroupDropBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.GroupDropBox5.Location = New System.Drawing.Point(178, 86)
        Me.GroupDropBox5.MinimumSize = New System.Drawing.Size(5, 30)
        Me.GroupDropBox5.Name = "GroupDropBox5"
        Me.GroupDropBox5.NoRounding = False
        Me.GroupDropBox5.OpenSize = New System.Drawing.Size(789, 296)
        Me.GroupDropBox5.Size = New System.Drawing.Size(789, 296)
        Me.GroupDropBox5.TabIndex = 23
        Me.GroupDropBox5.Text = "Gold Features"
        '
        'PictureBox52
        '
        Me.PictureBox52.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox52.BackgroundImage = CType(resources.GetObject("PictureBox52.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox52.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox52.Location = New System.Drawing.Point(406, 31)
        Me.PictureBox52.Name = "PictureBox52"
        Me.PictureBox52.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox52.TabIndex = 21
        Me.PictureBox52.TabStop = False
        '
        'FlatLabel51
        '
        Me.FlatLabel51.AutoSize = True
        Me.FlatLabel51.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel51.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel51.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel51.Location = New System.Drawing.Point(437, 37)
        Me.FlatLabel51.Name = "FlatLabel51"
        Me.FlatLabel51.Size = New System.Drawing.Size(350, 19)
        Me.FlatLabel51.TabIndex = 20
        Me.FlatLabel51.Text = "Unlocks Layer Scan - Gives access to run the Layer Scan"
        '
        'PictureBox41
        '
        Me.PictureBox41.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox41.BackgroundImage = CType(resources.GetObject("PictureBox41.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox41.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox41.Location = New System.Drawing.Point(5, 248)
        Me.PictureBox41.Name = "PictureBox41"
        Me.PictureBox41.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox41.TabIndex = 19
        Me.PictureBox41.TabStop = False
        '
        'FlatLabel40
        '
        Me.FlatLabel40.AutoSize = True
        Me.FlatLabel40.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel40.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel40.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel40.Location = New System.Drawing.Point(36, 254)
        Me.FlatLabel40.Name = "FlatLabel40"
        Me.FlatLabel40.Size = New System.Drawing.Size(338, 19)
        Me.FlatLabel40.TabIndex = 18
        Me.FlatLabel40.Text = "Unlocks .NET Scan - Gives access to run the .NET Scan"
        '
        'PictureBox42
        '
        Me.PictureBox42.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox42.BackgroundImage = CType(resources.GetObject("PictureBox42.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox42.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox42.Location = New System.Drawing.Point(406, 93)
        Me.PictureBox42.Name = "PictureBox42"
        Me.PictureBox42.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox42.TabIndex = 17
        Me.PictureBox42.TabStop = False
        '
        'FlatLabel41
        '
        Me.FlatLabel41.AutoSize = True
        Me.FlatLabel41.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel41.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel41.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel41.Location = New System.Drawing.Point(437, 99)
        Me.FlatLabel41.Name = "FlatLabel41"
        Me.FlatLabel41.Size = New System.Drawing.Size(271, 19)
        Me.FlatLabel41.TabIndex = 16
        Me.FlatLabel41.Text = "Beta Features - Get access to beta features"
        '
        'PictureBox43
        '
        Me.PictureBox43.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox43.BackgroundImage = CType(resources.GetObject("PictureBox43.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox43.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox43.Location = New System.Drawing.Point(406, 62)
        Me.PictureBox43.Name = "PictureBox43"
        Me.PictureBox43.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox43.TabIndex = 15
        Me.PictureBox43.TabStop = False
        '
        'FlatLabel42
        '
        Me.FlatLabel42.AutoSize = True
        Me.FlatLabel42.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel42.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel42.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel42.Location = New System.Drawing.Point(437, 68)
        Me.FlatLabel42.Name = "FlatLabel42"
        Me.FlatLabel42.Size = New System.Drawing.Size(325, 19)
        Me.FlatLabel42.TabIndex = 14
        Me.FlatLabel42.Text = "Extra Support - Gives support within Raven Security"
        '
        'PictureBox44
        '
        Me.PictureBox44.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox44.BackgroundImage = CType(resources.GetObject("PictureBox44.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox44.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox44.Location = New System.Drawing.Point(6, 217)
        Me.PictureBox44.Name = "PictureBox44"
        Me.PictureBox44.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox44.TabIndex = 13
        Me.PictureBox44.TabStop = False
        '
        'FlatLabel43
        '
        Me.FlatLabel43.AutoSize = True
        Me.FlatLabel43.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel43.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel43.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel43.Location = New System.Drawing.Point(37, 223)
        Me.FlatLabel43.Name = "FlatLabel43"
        Me.FlatLabel43.Size = New System.Drawing.Size(358, 19)
        Me.FlatLabel43.TabIndex = 12
        Me.FlatLabel43.Text = "Unlocks Speed Scan - Gives access to run the Speed Scan"
        '
        'PictureBox45
        '
        Me.PictureBox45.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox45.BackgroundImage = CType(resources.GetObject("PictureBox45.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox45.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox45.Location = New System.Drawing.Point(5, 186)
        Me.PictureBox45.Name = "PictureBox45"
        Me.PictureBox45.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox45.TabIndex = 11
        Me.PictureBox45.TabStop = False
        '
        'PictureBox46
        '
        Me.PictureBox46.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox46.BackgroundImage = CType(resources.GetObject("PictureBox46.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox46.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox46.Location = New System.Drawing.Point(5, 155)
        Me.PictureBox46.Name = "PictureBox46"
        Me.PictureBox46.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox46.TabIndex = 10
        Me.PictureBox46.TabStop = False
        '
        'PictureBox47
        '
        Me.PictureBox47.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox47.BackgroundImage = CType(resources.GetObject("PictureBox47.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox47.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox47.Location = New System.Drawing.Point(5, 124)
        Me.PictureBox47.Name = "PictureBox47"
        Me.PictureBox47.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox47.TabIndex = 9
        Me.PictureBox47.TabStop = False
        '
        'PictureBox48
        '
        Me.PictureBox48.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox48.BackgroundImage = CType(resources.GetObject("PictureBox48.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox48.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox48.Location = New System.Drawing.Point(5, 93)
        Me.PictureBox48.Name = "PictureBox48"
        Me.PictureBox48.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox48.TabIndex = 8
        Me.PictureBox48.TabStop = False
        '
        'PictureBox49
        '
        Me.PictureBox49.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox49.BackgroundImage = CType(resources.GetObject("PictureBox49.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox49.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox49.Location = New System.Drawing.Point(5, 62)
        Me.PictureBox49.Name = "PictureBox49"
        Me.PictureBox49.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox49.TabIndex = 7
        Me.PictureBox49.TabStop = False
        '
        'PictureBox51
        '
        Me.PictureBox51.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox51.BackgroundImage = CType(resources.GetObject("PictureBox51.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox51.Location = New System.Drawing.Point(5, 31)
        Me.PictureBox51.Name = "PictureBox51"
        Me.PictureBox51.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox51.TabIndex = 6
        Me.PictureBox51.TabStop = False
        '
        'FlatLabel44
        '
        Me.FlatLabel44.AutoSize = True
        Me.FlatLabel44.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel44.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel44.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel44.Location = New System.Drawing.Point(36, 192)
        Me.FlatLabel44.Name = "FlatLabel44"
        Me.FlatLabel44.Size = New System.Drawing.Size(368, 19)
        Me.FlatLabel44.TabIndex = 5
        Me.FlatLabel44.Text = "Unlocks Library Scan - Gives access to run the Library Scan"
        '
        'FlatLabel45
        '
        Me.FlatLabel45.AutoSize = True
        Me.FlatLabel45.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel45.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel45.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel45.Location = New System.Drawing.Point(36, 161)
        Me.FlatLabel45.Name = "FlatLabel45"
        Me.FlatLabel45.Size = New System.Drawing.Size(366, 19)
        Me.FlatLabel45.TabIndex = 4
        Me.FlatLabel45.Text = "Unlocks Rocket Scan - Gives access to run the Rocket Scan"
        '
        'FlatLabel46
        '
        Me.FlatLabel46.AutoSize = True
        Me.FlatLabel46.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel46.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel46.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel46.Location = New System.Drawing.Point(36, 130)
        Me.FlatLabel46.Name = "FlatLabel46"
        Me.FlatLabel46.Size = New System.Drawing.Size(377, 19)
        Me.FlatLabel46.TabIndex = 3
        Me.FlatLabel46.Text = "Unlocks Sercure Recycle - Gives access to use Secure Recycle"
        '
        'FlatLabel47
        '
        Me.FlatLabel47.AutoSize = True
        Me.FlatLabel47.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel47.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel47.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel47.Location = New System.Drawing.Point(36, 99)
        Me.FlatLabel47.Name = "FlatLabel47"
        Me.FlatLabel47.Size = New System.Drawing.Size(334, 19)
        Me.FlatLabel47.TabIndex = 2
        Me.FlatLabel47.Text = "Unlocks Secure USB - Gives access to use Secure USB"
        '
        'FlatLabel48
        '
        Me.FlatLabel48.AutoSize = True
        Me.FlatLabel48.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel48.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel48.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel48.Location = New System.Drawing.Point(36, 68)
        Me.FlatLabel48.Name = "FlatLabel48"
        Me.FlatLabel48.Size = New System.Drawing.Size(336, 19)
        Me.FlatLabel48.TabIndex = 1
        Me.FlatLabel48.Text = "Unlimited Database - Update database automatically!"
        '
        'FlatLabel50
        '
        Me.FlatLabel50.AutoSize = True
        Me.FlatLabel50.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel50.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel50.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel50.Location = New System.Drawing.Point(36, 37)
        Me.FlatLabel50.Name = "FlatLabel50"
        Me.FlatLabel50.Size = New System.Drawing.Size(365, 19)
        Me.FlatLabel50.TabIndex = 0
        Me.FlatLabel50.Text = "Unlimited Removal - 100% removal of all infections found!"
        '
        'DiamondPurchaseButton
        '
        Me.DiamondPurchaseButton.BackColor = System.Drawing.Color.Transparent
        Me.DiamondPurchaseButton.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.DiamondPurchaseButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DiamondPurchaseButton.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.DiamondPurchaseButton.Location = New System.Drawing.Point(11, 332)
        Me.DiamondPurchaseButton.Name = "DiamondPurchaseButton"
        Me.DiamondPurchaseButton.Rounded = False
        Me.DiamondPurchaseButton.Size = New System.Drawing.Size(155, 50)
        Me.DiamondPurchaseButton.TabIndex = 19
        Me.DiamondPurchaseButton.Text = "Purchase License"
        Me.DiamondPurchaseButton.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'DiamondPicture
        '
        Me.DiamondPicture.BackColor = System.Drawing.Color.Transparent
        Me.DiamondPicture.BackgroundImage = My.Resources.Resources.DiamondFlat
        Me.DiamondPicture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.DiamondPicture.Location = New System.Drawing.Point(-2, 86)
        Me.DiamondPicture.Name = "DiamondPicture"
        Me.DiamondPicture.Size = New System.Drawing.Size(180, 307)
        Me.DiamondPicture.TabIndex = 18
        Me.DiamondPicture.TabStop = False
        '
        'NotificationBox9
        '
        Me.NotificationBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.NotificationBox9.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.NotificationBox9.ForeColor = System.Drawing.Color.DimGray
        Me.NotificationBox9.Location = New System.Drawing.Point(-1, 2)
        Me.NotificationBox9.Name = "NotificationBox9"
        Me.NotificationBox9.NotificationType = NotificationBox.Type.Warning
        Me.NotificationBox9.RoundedCorners = False
        Me.NotificationBox9.ShowCloseButton = False
        Me.NotificationBox9.ShowNotificationBox = True
        Me.NotificationBox9.Size = New System.Drawing.Size(968, 83)
        Me.NotificationBox9.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.FlatTabControl5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 49)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(992, 497)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Scan"
        '
        'FlatTabControl5
        '
        Me.FlatTabControl5.ActiveColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatTabControl5.BaseColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.FlatTabControl5.Controls.Add(Me.TabPage18)
        Me.FlatTabControl5.Controls.Add(Me.TabPage19)
        Me.FlatTabControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlatTabControl5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatTabControl5.ItemSize = New System.Drawing.Size(120, 40)
        Me.FlatTabControl5.Location = New System.Drawing.Point(3, 3)
        Me.FlatTabControl5.Name = "FlatTabControl5"
        Me.FlatTabControl5.SelectedIndex = 0
        Me.FlatTabControl5.Size = New System.Drawing.Size(986, 491)
        Me.FlatTabControl5.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.FlatTabControl5.TabIndex = 0
        '
        'TabPage18
        '
        Me.TabPage18.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage18.Controls.Add(Me.TheEmpireButton6)
        Me.TabPage18.Controls.Add(Me.TheEmpireButton7)
        Me.TabPage18.Controls.Add(Me.TheEmpireButton8)
        Me.TabPage18.Controls.Add(Me.TheEmpireButton9)
        Me.TabPage18.Controls.Add(Me.TheEmpireButton10)
        Me.TabPage18.Controls.Add(Me.GenesisProgressBar7)
        Me.TabPage18.Controls.Add(Me.GenesisProgressBar8)
        Me.TabPage18.Controls.Add(Me.GenesisProgressBar9)
        Me.TabPage18.Controls.Add(Me.GenesisProgressBar10)
        Me.TabPage18.Controls.Add(Me.GenesisProgressBar11)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox11)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox12)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox13)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox14)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox15)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox16)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox17)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox18)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox19)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox20)
        Me.TabPage18.Controls.Add(Me.NotificationBox10)
        Me.TabPage18.Controls.Add(Me.NotificationBox11)
        Me.TabPage18.Controls.Add(Me.NotificationBox12)
        Me.TabPage18.Controls.Add(Me.NotificationBox13)
        Me.TabPage18.Controls.Add(Me.NotificationBox14)
        Me.TabPage18.Controls.Add(Me.PictureBox13)
        Me.TabPage18.Controls.Add(Me.PictureBox14)
        Me.TabPage18.Controls.Add(Me.PictureBox15)
        Me.TabPage18.Controls.Add(Me.PictureBox16)
        Me.TabPage18.Controls.Add(Me.PictureBox17)
        Me.TabPage18.Controls.Add(Me.FlatButton14)
        Me.TabPage18.Controls.Add(Me.FlatButton15)
        Me.TabPage18.Controls.Add(Me.FlatButton16)
        Me.TabPage18.Controls.Add(Me.FlatButton17)
        Me.TabPage18.Controls.Add(Me.FlatButton18)
        Me.TabPage18.Controls.Add(Me.TheEmpireButton5)
        Me.TabPage18.Controls.Add(Me.TheEmpireButton4)
        Me.TabPage18.Controls.Add(Me.TheEmpireButton3)
        Me.TabPage18.Controls.Add(Me.TheEmpireButton2)
        Me.TabPage18.Controls.Add(Me.TheEmpireButton1)
        Me.TabPage18.Controls.Add(Me.GenesisProgressBar6)
        Me.TabPage18.Controls.Add(Me.GenesisProgressBar5)
        Me.TabPage18.Controls.Add(Me.GenesisProgressBar4)
        Me.TabPage18.Controls.Add(Me.GenesisProgressBar3)
        Me.TabPage18.Controls.Add(Me.GenesisProgressBar2)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox9)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox10)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox7)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox8)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox5)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox6)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox3)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox4)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox2)
        Me.TabPage18.Controls.Add(Me.TheEmpireCheckbox1)
        Me.TabPage18.Controls.Add(Me.NotificationBox5)
        Me.TabPage18.Controls.Add(Me.NotificationBox4)
        Me.TabPage18.Controls.Add(Me.NotificationBox3)
        Me.TabPage18.Controls.Add(Me.NotificationBox2)
        Me.TabPage18.Controls.Add(Me.NotificationBox1)
        Me.TabPage18.Controls.Add(Me.PictureBox6)
        Me.TabPage18.Controls.Add(Me.PictureBox5)
        Me.TabPage18.Controls.Add(Me.PictureBox4)
        Me.TabPage18.Controls.Add(Me.PictureBox3)
        Me.TabPage18.Controls.Add(Me.PictureBox2)
        Me.TabPage18.Controls.Add(Me.FlatButton8)
        Me.TabPage18.Controls.Add(Me.FlatButton7)
        Me.TabPage18.Controls.Add(Me.FlatButton6)
        Me.TabPage18.Controls.Add(Me.FlatButton5)
        Me.TabPage18.Controls.Add(Me.FlatButton4)
        Me.TabPage18.Location = New System.Drawing.Point(4, 44)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.Size = New System.Drawing.Size(978, 443)
        Me.TabPage18.TabIndex = 0
        Me.TabPage18.Text = "Scanning Options"
        '
        'TheEmpireButton6
        '
        Me.TheEmpireButton6.BackColor = System.Drawing.Color.Transparent
        Me.TheEmpireButton6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TheEmpireButton6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireButton6.Image = Nothing
        Me.TheEmpireButton6.ImageAlignment = TheEmpireButton.ImageAlignments.Left
        Me.TheEmpireButton6.Location = New System.Drawing.Point(878, 404)
        Me.TheEmpireButton6.Name = "TheEmpireButton6"
        Me.TheEmpireButton6.Size = New System.Drawing.Size(94, 38)
        Me.TheEmpireButton6.TabIndex = 70
        Me.TheEmpireButton6.Text = "Find Out More"
        '
        'TheEmpireButton7
        '
        Me.TheEmpireButton7.BackColor = System.Drawing.Color.Transparent
        Me.TheEmpireButton7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TheEmpireButton7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireButton7.Image = Nothing
        Me.TheEmpireButton7.ImageAlignment = TheEmpireButton.ImageAlignments.Left
        Me.TheEmpireButton7.Location = New System.Drawing.Point(878, 360)
        Me.TheEmpireButton7.Name = "TheEmpireButton7"
        Me.TheEmpireButton7.Size = New System.Drawing.Size(94, 38)
        Me.TheEmpireButton7.TabIndex = 69
        Me.TheEmpireButton7.Text = "Find Out More"
        '
        'TheEmpireButton8
        '
        Me.TheEmpireButton8.BackColor = System.Drawing.Color.Transparent
        Me.TheEmpireButton8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TheEmpireButton8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireButton8.Image = Nothing
        Me.TheEmpireButton8.ImageAlignment = TheEmpireButton.ImageAlignments.Left
        Me.TheEmpireButton8.Location = New System.Drawing.Point(878, 315)
        Me.TheEmpireButton8.Name = "TheEmpireButton8"
        Me.TheEmpireButton8.Size = New System.Drawing.Size(94, 38)
        Me.TheEmpireButton8.TabIndex = 68
        Me.TheEmpireButton8.Text = "Find Out More"
        '
        'TheEmpireButton9
        '
        Me.TheEmpireButton9.BackColor = System.Drawing.Color.Transparent
        Me.TheEmpireButton9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TheEmpireButton9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireButton9.Image = Nothing
        Me.TheEmpireButton9.ImageAlignment = TheEmpireButton.ImageAlignments.Left
        Me.TheEmpireButton9.Location = New System.Drawing.Point(878, 271)
        Me.TheEmpireButton9.Name = "TheEmpireButton9"
        Me.TheEmpireButton9.Size = New System.Drawing.Size(94, 38)
        Me.TheEmpireButton9.TabIndex = 67
        Me.TheEmpireButton9.Text = "Find Out More"
        '
        'TheEmpireButton10
        '
        Me.TheEmpireButton10.BackColor = System.Drawing.Color.Transparent
        Me.TheEmpireButton10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TheEmpireButton10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireButton10.Image = Nothing
        Me.TheEmpireButton10.ImageAlignment = TheEmpireButton.ImageAlignments.Left
        Me.TheEmpireButton10.Location = New System.Drawing.Point(878, 227)
        Me.TheEmpireButton10.Name = "TheEmpireButton10"
        Me.TheEmpireButton10.Size = New System.Drawing.Size(94, 38)
        Me.TheEmpireButton10.TabIndex = 66
        Me.TheEmpireButton10.Text = "Find Out More"
        '
        'GenesisProgressBar7
        '
        Me.GenesisProgressBar7.Location = New System.Drawing.Point(496, 405)
        Me.GenesisProgressBar7.MainText = "Special Scan catches about 80% of infections!"
        Me.GenesisProgressBar7.Maximum = 100
        Me.GenesisProgressBar7.Name = "GenesisProgressBar7"
        Me.GenesisProgressBar7.Showtext = True
        Me.GenesisProgressBar7.Size = New System.Drawing.Size(256, 22)
        Me.GenesisProgressBar7.TabIndex = 65
        Me.GenesisProgressBar7.Text = "GenesisProgressBar7"
        Me.GenesisProgressBar7.Value = 80
        '
        'GenesisProgressBar8
        '
        Me.GenesisProgressBar8.Location = New System.Drawing.Point(496, 361)
        Me.GenesisProgressBar8.MainText = "Rootkit Scan catches about 85% of infections!"
        Me.GenesisProgressBar8.Maximum = 100
        Me.GenesisProgressBar8.Name = "GenesisProgressBar8"
        Me.GenesisProgressBar8.Showtext = True
        Me.GenesisProgressBar8.Size = New System.Drawing.Size(256, 22)
        Me.GenesisProgressBar8.TabIndex = 64
        Me.GenesisProgressBar8.Text = "GenesisProgressBar8"
        Me.GenesisProgressBar8.Value = 85
        '
        'GenesisProgressBar9
        '
        Me.GenesisProgressBar9.Location = New System.Drawing.Point(496, 316)
        Me.GenesisProgressBar9.MainText = "Speed Scan catches about 85% of infections!"
        Me.GenesisProgressBar9.Maximum = 100
        Me.GenesisProgressBar9.Name = "GenesisProgressBar9"
        Me.GenesisProgressBar9.Showtext = True
        Me.GenesisProgressBar9.Size = New System.Drawing.Size(256, 22)
        Me.GenesisProgressBar9.TabIndex = 63
        Me.GenesisProgressBar9.Text = "GenesisProgressBar9"
        Me.GenesisProgressBar9.Value = 85
        '
        'GenesisProgressBar10
        '
        Me.GenesisProgressBar10.Location = New System.Drawing.Point(496, 272)
        Me.GenesisProgressBar10.MainText = "Library Scan catches about 90% of infections!"
        Me.GenesisProgressBar10.Maximum = 100
        Me.GenesisProgressBar10.Name = "GenesisProgressBar10"
        Me.GenesisProgressBar10.Showtext = True
        Me.GenesisProgressBar10.Size = New System.Drawing.Size(256, 22)
        Me.GenesisProgressBar10.TabIndex = 62
        Me.GenesisProgressBar10.Text = "GenesisProgressBar10"
        Me.GenesisProgressBar10.Value = 90
        '
        'GenesisProgressBar11
        '
        Me.GenesisProgressBar11.Location = New System.Drawing.Point(496, 228)
        Me.GenesisProgressBar11.MainText = "Rocket Scan catches about 95% of infections!"
        Me.GenesisProgressBar11.Maximum = 100
        Me.GenesisProgressBar11.Name = "GenesisProgressBar11"
        Me.GenesisProgressBar11.Showtext = True
        Me.GenesisProgressBar11.Size = New System.Drawing.Size(256, 22)
        Me.GenesisProgressBar11.TabIndex = 61
        Me.GenesisProgressBar11.Text = "GenesisProgressBar11"
        Me.GenesisProgressBar11.Value = 95
        '
        'TheEmpireCheckbox11
        '
        Me.TheEmpireCheckbox11.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.TheEmpireCheckbox11.Checked = True
        Me.TheEmpireCheckbox11.Enabled = False
        Me.TheEmpireCheckbox11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox11.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox11.Location = New System.Drawing.Point(374, 405)
        Me.TheEmpireCheckbox11.Name = "TheEmpireCheckbox11"
        Me.TheEmpireCheckbox11.Size = New System.Drawing.Size(116, 21)
        Me.TheEmpireCheckbox11.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox11.TabIndex = 60
        Me.TheEmpireCheckbox11.Text = "Scan Entire File"
        '
        'TheEmpireCheckbox12
        '
        Me.TheEmpireCheckbox12.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.TheEmpireCheckbox12.Checked = True
        Me.TheEmpireCheckbox12.Enabled = False
        Me.TheEmpireCheckbox12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox12.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox12.Location = New System.Drawing.Point(273, 405)
        Me.TheEmpireCheckbox12.Name = "TheEmpireCheckbox12"
        Me.TheEmpireCheckbox12.Size = New System.Drawing.Size(95, 21)
        Me.TheEmpireCheckbox12.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox12.TabIndex = 59
        Me.TheEmpireCheckbox12.Text = "Deep Scan"
        '
        'TheEmpireCheckbox13
        '
        Me.TheEmpireCheckbox13.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.TheEmpireCheckbox13.Checked = True
        Me.TheEmpireCheckbox13.Enabled = False
        Me.TheEmpireCheckbox13.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox13.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox13.Location = New System.Drawing.Point(374, 361)
        Me.TheEmpireCheckbox13.Name = "TheEmpireCheckbox13"
        Me.TheEmpireCheckbox13.Size = New System.Drawing.Size(116, 21)
        Me.TheEmpireCheckbox13.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox13.TabIndex = 58
        Me.TheEmpireCheckbox13.Text = "Scan Entire File"
        '
        'TheEmpireCheckbox14
        '
        Me.TheEmpireCheckbox14.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.TheEmpireCheckbox14.Checked = True
        Me.TheEmpireCheckbox14.Enabled = False
        Me.TheEmpireCheckbox14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox14.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox14.Location = New System.Drawing.Point(273, 361)
        Me.TheEmpireCheckbox14.Name = "TheEmpireCheckbox14"
        Me.TheEmpireCheckbox14.Size = New System.Drawing.Size(95, 21)
        Me.TheEmpireCheckbox14.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox14.TabIndex = 57
        Me.TheEmpireCheckbox14.Text = "Deep Scan"
        '
        'TheEmpireCheckbox15
        '
        Me.TheEmpireCheckbox15.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.TheEmpireCheckbox15.Checked = True
        Me.TheEmpireCheckbox15.Enabled = False
        Me.TheEmpireCheckbox15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox15.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox15.Location = New System.Drawing.Point(374, 316)
        Me.TheEmpireCheckbox15.Name = "TheEmpireCheckbox15"
        Me.TheEmpireCheckbox15.Size = New System.Drawing.Size(116, 21)
        Me.TheEmpireCheckbox15.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox15.TabIndex = 56
        Me.TheEmpireCheckbox15.Text = "Scan Entire File"
        '
        'TheEmpireCheckbox16
        '
        Me.TheEmpireCheckbox16.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.TheEmpireCheckbox16.Checked = True
        Me.TheEmpireCheckbox16.Enabled = False
        Me.TheEmpireCheckbox16.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox16.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox16.Location = New System.Drawing.Point(273, 316)
        Me.TheEmpireCheckbox16.Name = "TheEmpireCheckbox16"
        Me.TheEmpireCheckbox16.Size = New System.Drawing.Size(95, 21)
        Me.TheEmpireCheckbox16.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox16.TabIndex = 55
        Me.TheEmpireCheckbox16.Text = "Deep Scan"
        '
        'TheEmpireCheckbox17
        '
        Me.TheEmpireCheckbox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.TheEmpireCheckbox17.Checked = True
        Me.TheEmpireCheckbox17.Enabled = False
        Me.TheEmpireCheckbox17.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox17.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox17.Location = New System.Drawing.Point(374, 272)
        Me.TheEmpireCheckbox17.Name = "TheEmpireCheckbox17"
        Me.TheEmpireCheckbox17.Size = New System.Drawing.Size(116, 21)
        Me.TheEmpireCheckbox17.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox17.TabIndex = 54
        Me.TheEmpireCheckbox17.Text = "Scan Entire File"
        '
        'TheEmpireCheckbox18
        '
        Me.TheEmpireCheckbox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.TheEmpireCheckbox18.Checked = True
        Me.TheEmpireCheckbox18.Enabled = False
        Me.TheEmpireCheckbox18.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox18.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox18.Location = New System.Drawing.Point(273, 272)
        Me.TheEmpireCheckbox18.Name = "TheEmpireCheckbox18"
        Me.TheEmpireCheckbox18.Size = New System.Drawing.Size(95, 21)
        Me.TheEmpireCheckbox18.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox18.TabIndex = 53
        Me.TheEmpireCheckbox18.Text = "Deep Scan"
        '
        'TheEmpireCheckbox19
        '
        Me.TheEmpireCheckbox19.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.TheEmpireCheckbox19.Checked = True
        Me.TheEmpireCheckbox19.Enabled = False
        Me.TheEmpireCheckbox19.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox19.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox19.Location = New System.Drawing.Point(374, 229)
        Me.TheEmpireCheckbox19.Name = "TheEmpireCheckbox19"
        Me.TheEmpireCheckbox19.Size = New System.Drawing.Size(116, 21)
        Me.TheEmpireCheckbox19.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox19.TabIndex = 52
        Me.TheEmpireCheckbox19.Text = "Scan Entire File"
        '
        'TheEmpireCheckbox20
        '
        Me.TheEmpireCheckbox20.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.TheEmpireCheckbox20.Checked = True
        Me.TheEmpireCheckbox20.Enabled = False
        Me.TheEmpireCheckbox20.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox20.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox20.Location = New System.Drawing.Point(273, 229)
        Me.TheEmpireCheckbox20.Name = "TheEmpireCheckbox20"
        Me.TheEmpireCheckbox20.Size = New System.Drawing.Size(95, 21)
        Me.TheEmpireCheckbox20.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox20.TabIndex = 51
        Me.TheEmpireCheckbox20.Text = "Deep Scan"
        '
        'NotificationBox10
        '
        Me.NotificationBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NotificationBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NotificationBox10.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.NotificationBox10.ForeColor = System.Drawing.Color.White
        Me.NotificationBox10.Location = New System.Drawing.Point(203, 404)
        Me.NotificationBox10.Name = "NotificationBox10"
        Me.NotificationBox10.NotificationType = NotificationBox.Type.Help
        Me.NotificationBox10.RoundedCorners = False
        Me.NotificationBox10.ShowCloseButton = False
        Me.NotificationBox10.ShowNotificationBox = True
        Me.NotificationBox10.Size = New System.Drawing.Size(672, 38)
        Me.NotificationBox10.TabIndex = 50
        Me.NotificationBox10.Text = "Layer Scan, scans most vulnerable locations three times, monitoring any changes."
        '
        'NotificationBox11
        '
        Me.NotificationBox11.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NotificationBox11.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.NotificationBox11.ForeColor = System.Drawing.Color.White
        Me.NotificationBox11.Location = New System.Drawing.Point(203, 360)
        Me.NotificationBox11.Name = "NotificationBox11"
        Me.NotificationBox11.NotificationType = NotificationBox.Type.Help
        Me.NotificationBox11.RoundedCorners = False
        Me.NotificationBox11.ShowCloseButton = False
        Me.NotificationBox11.ShowNotificationBox = True
        Me.NotificationBox11.Size = New System.Drawing.Size(672, 38)
        Me.NotificationBox11.TabIndex = 49
        Me.NotificationBox11.Text = ".NET Scan, scans your installed .NET version and searches for infections."
        '
        'NotificationBox12
        '
        Me.NotificationBox12.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NotificationBox12.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.NotificationBox12.ForeColor = System.Drawing.Color.White
        Me.NotificationBox12.Location = New System.Drawing.Point(203, 315)
        Me.NotificationBox12.Name = "NotificationBox12"
        Me.NotificationBox12.NotificationType = NotificationBox.Type.Help
        Me.NotificationBox12.RoundedCorners = False
        Me.NotificationBox12.ShowCloseButton = False
        Me.NotificationBox12.ShowNotificationBox = True
        Me.NotificationBox12.Size = New System.Drawing.Size(672, 38)
        Me.NotificationBox12.TabIndex = 48
        Me.NotificationBox12.Text = "Speed Scan, scans all temp files, making it the fastest scan."
        '
        'NotificationBox13
        '
        Me.NotificationBox13.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NotificationBox13.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.NotificationBox13.ForeColor = System.Drawing.Color.White
        Me.NotificationBox13.Location = New System.Drawing.Point(203, 271)
        Me.NotificationBox13.Name = "NotificationBox13"
        Me.NotificationBox13.NotificationType = NotificationBox.Type.Help
        Me.NotificationBox13.RoundedCorners = False
        Me.NotificationBox13.ShowCloseButton = False
        Me.NotificationBox13.ShowNotificationBox = True
        Me.NotificationBox13.Size = New System.Drawing.Size(672, 38)
        Me.NotificationBox13.TabIndex = 47
        Me.NotificationBox13.Text = "Library Scan, scans only special folders like, documents, downloads, music, etc. "
        '
        'NotificationBox14
        '
        Me.NotificationBox14.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NotificationBox14.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.NotificationBox14.ForeColor = System.Drawing.Color.White
        Me.NotificationBox14.Location = New System.Drawing.Point(203, 227)
        Me.NotificationBox14.Name = "NotificationBox14"
        Me.NotificationBox14.NotificationType = NotificationBox.Type.Help
        Me.NotificationBox14.RoundedCorners = False
        Me.NotificationBox14.ShowCloseButton = False
        Me.NotificationBox14.ShowNotificationBox = True
        Me.NotificationBox14.Size = New System.Drawing.Size(672, 38)
        Me.NotificationBox14.TabIndex = 46
        Me.NotificationBox14.Text = "Rocket Scan, scans only the most vulnerable locations on the computer."
        '
        'PictureBox13
        '
        Me.PictureBox13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox13.BackgroundImage = CType(resources.GetObject("PictureBox13.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox13.Location = New System.Drawing.Point(146, 404)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(51, 38)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox13.TabIndex = 45
        Me.PictureBox13.TabStop = False
        '
        'PictureBox14
        '
        Me.PictureBox14.BackgroundImage = CType(resources.GetObject("PictureBox14.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox14.Location = New System.Drawing.Point(146, 360)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(51, 38)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox14.TabIndex = 44
        Me.PictureBox14.TabStop = False
        '
        'PictureBox15
        '
        Me.PictureBox15.BackgroundImage = CType(resources.GetObject("PictureBox15.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox15.Location = New System.Drawing.Point(146, 315)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(51, 38)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox15.TabIndex = 43
        Me.PictureBox15.TabStop = False
        '
        'PictureBox16
        '
        Me.PictureBox16.BackgroundImage = CType(resources.GetObject("PictureBox16.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox16.Location = New System.Drawing.Point(146, 271)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(51, 38)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox16.TabIndex = 42
        Me.PictureBox16.TabStop = False
        '
        'PictureBox17
        '
        Me.PictureBox17.BackgroundImage = CType(resources.GetObject("PictureBox17.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox17.Location = New System.Drawing.Point(146, 227)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(51, 38)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox17.TabIndex = 41
        Me.PictureBox17.TabStop = False
        '
        'FlatButton14
        '
        Me.FlatButton14.BackColor = System.Drawing.Color.Transparent
        Me.FlatButton14.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatButton14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatButton14.Enabled = False
        Me.FlatButton14.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton14.Location = New System.Drawing.Point(6, 360)
        Me.FlatButton14.Name = "FlatButton14"
        Me.FlatButton14.Rounded = False
        Me.FlatButton14.Size = New System.Drawing.Size(134, 38)
        Me.FlatButton14.TabIndex = 40
        Me.FlatButton14.Text = ".NET Scan"
        Me.FlatButton14.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'FlatButton15
        '
        Me.FlatButton15.BackColor = System.Drawing.Color.Transparent
        Me.FlatButton15.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatButton15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatButton15.Enabled = False
        Me.FlatButton15.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton15.Location = New System.Drawing.Point(6, 316)
        Me.FlatButton15.Name = "FlatButton15"
        Me.FlatButton15.Rounded = False
        Me.FlatButton15.Size = New System.Drawing.Size(134, 38)
        Me.FlatButton15.TabIndex = 39
        Me.FlatButton15.Text = "Speed Scan"
        Me.FlatButton15.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'FlatButton16
        '
        Me.FlatButton16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FlatButton16.BackColor = System.Drawing.Color.Transparent
        Me.FlatButton16.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatButton16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatButton16.Enabled = False
        Me.FlatButton16.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton16.Location = New System.Drawing.Point(6, 404)
        Me.FlatButton16.Name = "FlatButton16"
        Me.FlatButton16.Rounded = False
        Me.FlatButton16.Size = New System.Drawing.Size(134, 38)
        Me.FlatButton16.TabIndex = 38
        Me.FlatButton16.Text = "Layer Scan"
        Me.FlatButton16.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'FlatButton17
        '
        Me.FlatButton17.BackColor = System.Drawing.Color.Transparent
        Me.FlatButton17.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatButton17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatButton17.Enabled = False
        Me.FlatButton17.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton17.Location = New System.Drawing.Point(6, 271)
        Me.FlatButton17.Name = "FlatButton17"
        Me.FlatButton17.Rounded = False
        Me.FlatButton17.Size = New System.Drawing.Size(134, 38)
        Me.FlatButton17.TabIndex = 37
        Me.FlatButton17.Text = "Library Scan"
        Me.FlatButton17.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'FlatButton18
        '
        Me.FlatButton18.BackColor = System.Drawing.Color.Transparent
        Me.FlatButton18.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatButton18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatButton18.Enabled = False
        Me.FlatButton18.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton18.Location = New System.Drawing.Point(6, 227)
        Me.FlatButton18.Name = "FlatButton18"
        Me.FlatButton18.Rounded = False
        Me.FlatButton18.Size = New System.Drawing.Size(134, 38)
        Me.FlatButton18.TabIndex = 36
        Me.FlatButton18.Text = "Rocket Scan"
        Me.FlatButton18.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'TheEmpireButton5
        '
        Me.TheEmpireButton5.BackColor = System.Drawing.Color.Transparent
        Me.TheEmpireButton5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TheEmpireButton5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireButton5.Image = Nothing
        Me.TheEmpireButton5.ImageAlignment = TheEmpireButton.ImageAlignments.Left
        Me.TheEmpireButton5.Location = New System.Drawing.Point(878, 183)
        Me.TheEmpireButton5.Name = "TheEmpireButton5"
    End Sub

End Class
