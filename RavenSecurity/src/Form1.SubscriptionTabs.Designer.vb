Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ButtonBlue3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonBlue3.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ButtonBlue3.Image = Nothing
        Me.ButtonBlue3.Location = New System.Drawing.Point(912, 393)
        Me.ButtonBlue3.Name = "ButtonBlue3"
        Me.ButtonBlue3.NoRounding = False
        Me.ButtonBlue3.Size = New System.Drawing.Size(52, 29)
        Me.ButtonBlue3.TabIndex = 16
        Me.ButtonBlue3.Text = "Activate"
        '
        'GenesisTextbox1
        '
        Me.GenesisTextbox1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.GenesisTextbox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.GenesisTextbox1.Location = New System.Drawing.Point(3, 393)
        Me.GenesisTextbox1.MaxLength = 100
        Me.GenesisTextbox1.MultiLine = False
        Me.GenesisTextbox1.Name = "GenesisTextbox1"
        Me.GenesisTextbox1.ReadOnly = False
        Me.GenesisTextbox1.Size = New System.Drawing.Size(905, 29)
        Me.GenesisTextbox1.TabIndex = 15
        Me.GenesisTextbox1.Text = "Paste Key Here."
        Me.GenesisTextbox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.GenesisTextbox1.UseSystemPasswordChar = False
        '
        'FeatureListbox
        '
        Me.FeatureListbox.FormattingEnabled = True
        Me.FeatureListbox.ItemHeight = 17
        Me.FeatureListbox.Items.AddRange(New Object() {"Unlimted Removal", "Unlimted Database", "Unlocks Secure USB", "Unlocks Secure Recylce", "Unlocks Rocket Scan", "Unlocks Library Scan", "Unlocks Speed Scan", "Unlocks .NET Scan", "Unlocks Layer Scan", "Extra Support", "Access Beta Features"})
        Me.FeatureListbox.Location = New System.Drawing.Point(513, 79)
        Me.FeatureListbox.Name = "FeatureListbox"
        Me.FeatureListbox.Size = New System.Drawing.Size(176, 225)
        Me.FeatureListbox.TabIndex = 14
        Me.FeatureListbox.Visible = False
        '
        'FeaturePurchesButton
        '
        Me.FeaturePurchesButton.BackColor = System.Drawing.Color.Transparent
        Me.FeaturePurchesButton.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FeaturePurchesButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FeaturePurchesButton.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FeaturePurchesButton.Location = New System.Drawing.Point(724, 319)
        Me.FeaturePurchesButton.Name = "FeaturePurchesButton"
        Me.FeaturePurchesButton.Rounded = False
        Me.FeaturePurchesButton.Size = New System.Drawing.Size(188, 65)
        Me.FeaturePurchesButton.TabIndex = 13
        Me.FeaturePurchesButton.Text = "View Subscription"
        Me.FeaturePurchesButton.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'FeaturePicturebox
        '
        Me.FeaturePicturebox.BackColor = System.Drawing.Color.Transparent
        Me.FeaturePicturebox.BackgroundImage = My.Resources.Resources.DiamonFlatF
        Me.FeaturePicturebox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.FeaturePicturebox.Location = New System.Drawing.Point(717, 10)
        Me.FeaturePicturebox.Name = "FeaturePicturebox"
        Me.FeaturePicturebox.Size = New System.Drawing.Size(201, 374)
        Me.FeaturePicturebox.TabIndex = 12
        Me.FeaturePicturebox.TabStop = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Enabled = False
        Me.CheckBox6.ForeColor = System.Drawing.Color.White
        Me.CheckBox6.Location = New System.Drawing.Point(6, 348)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(229, 23)
        Me.CheckBox6.TabIndex = 11
        Me.CheckBox6.Text = "Raven Security - Extra Tools Pack"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Enabled = False
        Me.CheckBox5.ForeColor = System.Drawing.Color.White
        Me.CheckBox5.Location = New System.Drawing.Point(6, 319)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(233, 23)
        Me.CheckBox5.TabIndex = 10
        Me.CheckBox5.Text = "Raven Security - Diamond Edition"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Enabled = False
        Me.CheckBox4.ForeColor = System.Drawing.Color.White
        Me.CheckBox4.Location = New System.Drawing.Point(6, 290)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(206, 23)
        Me.CheckBox4.TabIndex = 9
        Me.CheckBox4.Text = "Raven Security - Gold Edition"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Enabled = False
        Me.CheckBox3.ForeColor = System.Drawing.Color.White
        Me.CheckBox3.Location = New System.Drawing.Point(6, 261)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(209, 23)
        Me.CheckBox3.TabIndex = 8
        Me.CheckBox3.Text = "Raven Security - Silver Edition"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Location = New System.Drawing.Point(6, 232)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(219, 23)
        Me.CheckBox2.TabIndex = 7
        Me.CheckBox2.Text = "Raven Security - Bronze Edition"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(6, 203)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(203, 23)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "Raven Security - Free Edition"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(6, 165)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 5
        Me.PictureBox8.TabStop = False
        '
        'FlatLabel13
        '
        Me.FlatLabel13.AutoSize = True
        Me.FlatLabel13.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel13.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.FlatLabel13.ForeColor = System.Drawing.Color.White
        Me.FlatLabel13.Location = New System.Drawing.Point(37, 165)
        Me.FlatLabel13.Name = "FlatLabel13"
        Me.FlatLabel13.Size = New System.Drawing.Size(82, 28)
        Me.FlatLabel13.TabIndex = 4
        Me.FlatLabel13.Text = "Licenses"
        '
        'FlatLabel8
        '
        Me.FlatLabel8.AutoSize = True
        Me.FlatLabel8.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel8.Font = New System.Drawing.Font("Segoe UI", 25.0!)
        Me.FlatLabel8.ForeColor = System.Drawing.Color.White
        Me.FlatLabel8.Location = New System.Drawing.Point(321, 6)
        Me.FlatLabel8.Name = "FlatLabel8"
        Me.FlatLabel8.Size = New System.Drawing.Size(329, 46)
        Me.FlatLabel8.TabIndex = 2
        Me.FlatLabel8.Text = "Account Information"
        '
        'FlatLabel7
        '
        Me.FlatLabel7.AutoSize = True
        Me.FlatLabel7.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel7.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.FlatLabel7.ForeColor = System.Drawing.Color.White
        Me.FlatLabel7.Location = New System.Drawing.Point(6, 374)
        Me.FlatLabel7.Name = "FlatLabel7"
        Me.FlatLabel7.Size = New System.Drawing.Size(369, 13)
        Me.FlatLabel7.TabIndex = 1
        Me.FlatLabel7.Text = "For Activation of Subscriptions or tools! Please paste serial codes here!"
        '
        'TabPage13
        '
        Me.TabPage13.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage13.Controls.Add(Me.PictureBox9)
        Me.TabPage13.Controls.Add(Me.GenesisGroupBox1)
        Me.TabPage13.Controls.Add(Me.FlatAlertBox1)
        Me.TabPage13.Controls.Add(Me.GenesisHeader1)
        Me.TabPage13.Location = New System.Drawing.Point(4, 24)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(970, 425)
        Me.TabPage13.TabIndex = 1
        Me.TabPage13.Text = "Bronze Subscription"
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.BackgroundImage = CType(resources.GetObject("PictureBox9.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox9.Location = New System.Drawing.Point(181, 5)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(35, 35)
        Me.PictureBox9.TabIndex = 1
        Me.PictureBox9.TabStop = False
        '
        'GenesisGroupBox1
        '
        Me.GenesisGroupBox1.Controls.Add(Me.GroupDropBox2)
        Me.GenesisGroupBox1.Controls.Add(Me.BronzePurchaseButton)
        Me.GenesisGroupBox1.Controls.Add(Me.BronzePicture)
        Me.GenesisGroupBox1.Controls.Add(Me.NotificationBox6)
        Me.GenesisGroupBox1.Location = New System.Drawing.Point(2, 44)
        Me.GenesisGroupBox1.Name = "GenesisGroupBox1"
        Me.GenesisGroupBox1.Size = New System.Drawing.Size(966, 382)
        Me.GenesisGroupBox1.TabIndex = 0
        Me.GenesisGroupBox1.TabStop = False
        Me.GenesisGroupBox1.Text = "GenesisGroupBox1"
        '
        'GroupDropBox2
        '
        Me.GroupDropBox2.Checked = True
        Me.GroupDropBox2.Controls.Add(Me.PictureBox23)
        Me.GroupDropBox2.Controls.Add(Me.PictureBox22)
        Me.GroupDropBox2.Controls.Add(Me.PictureBox21)
        Me.GroupDropBox2.Controls.Add(Me.PictureBox20)
        Me.GroupDropBox2.Controls.Add(Me.PictureBox19)
        Me.GroupDropBox2.Controls.Add(Me.PictureBox18)
        Me.GroupDropBox2.Controls.Add(Me.FlatLabel21)
        Me.GroupDropBox2.Controls.Add(Me.FlatLabel22)
        Me.GroupDropBox2.Controls.Add(Me.FlatLabel19)
        Me.GroupDropBox2.Controls.Add(Me.FlatLabel20)
        Me.GroupDropBox2.Controls.Add(Me.FlatLabel18)
        Me.GroupDropBox2.Controls.Add(Me.FlatLabel17)
        Me.GroupDropBox2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GroupDropBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.GroupDropBox2.Location = New System.Drawing.Point(179, 82)
        Me.GroupDropBox2.MinimumSize = New System.Drawing.Size(5, 30)
        Me.GroupDropBox2.Name = "GroupDropBox2"
        Me.GroupDropBox2.NoRounding = True
        Me.GroupDropBox2.OpenSize = New System.Drawing.Size(789, 296)
        Me.GroupDropBox2.Size = New System.Drawing.Size(789, 296)
        Me.GroupDropBox2.TabIndex = 18
        Me.GroupDropBox2.Text = "Bronze Features"
        '
        'PictureBox23
        '
        Me.PictureBox23.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox23.BackgroundImage = CType(resources.GetObject("PictureBox23.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox23.Location = New System.Drawing.Point(8, 192)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox23.TabIndex = 11
        Me.PictureBox23.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox22.BackgroundImage = CType(resources.GetObject("PictureBox22.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox22.Location = New System.Drawing.Point(8, 161)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox22.TabIndex = 10
        Me.PictureBox22.TabStop = False
        '
        'PictureBox21
        '
        Me.PictureBox21.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox21.BackgroundImage = CType(resources.GetObject("PictureBox21.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox21.Location = New System.Drawing.Point(8, 130)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox21.TabIndex = 9
        Me.PictureBox21.TabStop = False
        '
        'PictureBox20
        '
        Me.PictureBox20.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox20.BackgroundImage = CType(resources.GetObject("PictureBox20.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox20.Location = New System.Drawing.Point(8, 99)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox20.TabIndex = 8
        Me.PictureBox20.TabStop = False
        '
        'PictureBox19
        '
        Me.PictureBox19.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox19.BackgroundImage = CType(resources.GetObject("PictureBox19.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox19.Location = New System.Drawing.Point(8, 68)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox19.TabIndex = 7
        Me.PictureBox19.TabStop = False
        '
        'PictureBox18
        '
        Me.PictureBox18.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox18.BackgroundImage = CType(resources.GetObject("PictureBox18.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox18.Location = New System.Drawing.Point(8, 37)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox18.TabIndex = 6
        Me.PictureBox18.TabStop = False
        '
        'FlatLabel21
        '
        Me.FlatLabel21.AutoSize = True
        Me.FlatLabel21.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel21.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.FlatLabel21.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel21.Location = New System.Drawing.Point(45, 189)
        Me.FlatLabel21.Name = "FlatLabel21"
        Me.FlatLabel21.Size = New System.Drawing.Size(518, 28)
        Me.FlatLabel21.TabIndex = 5
        Me.FlatLabel21.Text = "Unlocks Library Scan - Gives access to run the Library Scan"
        '
        'FlatLabel22
        '
        Me.FlatLabel22.AutoSize = True
        Me.FlatLabel22.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel22.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.FlatLabel22.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel22.Location = New System.Drawing.Point(45, 158)
        Me.FlatLabel22.Name = "FlatLabel22"
        Me.FlatLabel22.Size = New System.Drawing.Size(518, 28)
        Me.FlatLabel22.TabIndex = 4
        Me.FlatLabel22.Text = "Unlocks Rocket Scan - Gives access to run the Rocket Scan"
        '
        'FlatLabel19
        '
        Me.FlatLabel19.AutoSize = True
        Me.FlatLabel19.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel19.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.FlatLabel19.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel19.Location = New System.Drawing.Point(45, 127)
        Me.FlatLabel19.Name = "FlatLabel19"
        Me.FlatLabel19.Size = New System.Drawing.Size(536, 28)
        Me.FlatLabel19.TabIndex = 3
        Me.FlatLabel19.Text = "Unlocks Sercure Recycle - Gives access to use Secure Recycle"
        '
        'FlatLabel20
        '
        Me.FlatLabel20.AutoSize = True
        Me.FlatLabel20.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel20.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.FlatLabel20.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel20.Location = New System.Drawing.Point(45, 96)
        Me.FlatLabel20.Name = "FlatLabel20"
        Me.FlatLabel20.Size = New System.Drawing.Size(471, 28)
        Me.FlatLabel20.TabIndex = 2
        Me.FlatLabel20.Text = "Unlocks Secure USB - Gives access to use Secure USB"
        '
        'FlatLabel18
        '
        Me.FlatLabel18.AutoSize = True
        Me.FlatLabel18.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel18.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.FlatLabel18.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel18.Location = New System.Drawing.Point(45, 65)
        Me.FlatLabel18.Name = "FlatLabel18"
        Me.FlatLabel18.Size = New System.Drawing.Size(480, 28)
        Me.FlatLabel18.TabIndex = 1
        Me.FlatLabel18.Text = "Unlimited Database - Update database automatically!"
        '
        'FlatLabel17
        '
        Me.FlatLabel17.AutoSize = True
        Me.FlatLabel17.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel17.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.FlatLabel17.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel17.Location = New System.Drawing.Point(45, 34)
        Me.FlatLabel17.Name = "FlatLabel17"
        Me.FlatLabel17.Size = New System.Drawing.Size(522, 28)
        Me.FlatLabel17.TabIndex = 0
        Me.FlatLabel17.Text = "Unlimited Removal - 100% removal of all infections found!"
        '
        'BronzePurchaseButton
        '
        Me.BronzePurchaseButton.BackColor = System.Drawing.Color.Transparent
        Me.BronzePurchaseButton.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.BronzePurchaseButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BronzePurchaseButton.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.BronzePurchaseButton.Location = New System.Drawing.Point(14, 332)
        Me.BronzePurchaseButton.Name = "BronzePurchaseButton"
        Me.BronzePurchaseButton.Rounded = False
        Me.BronzePurchaseButton.Size = New System.Drawing.Size(155, 50)
        Me.BronzePurchaseButton.TabIndex = 16
        Me.BronzePurchaseButton.Text = "Purchase License"
        Me.BronzePurchaseButton.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'BronzePicture
        '
        Me.BronzePicture.BackColor = System.Drawing.Color.Transparent
        Me.BronzePicture.BackgroundImage = My.Resources.Resources.BronzeFlat
        Me.BronzePicture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BronzePicture.Location = New System.Drawing.Point(1, 82)
        Me.BronzePicture.Name = "BronzePicture"
        Me.BronzePicture.Size = New System.Drawing.Size(180, 307)
        Me.BronzePicture.TabIndex = 15
        Me.BronzePicture.TabStop = False
        '
        'NotificationBox6
        '
        Me.NotificationBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.NotificationBox6.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.NotificationBox6.ForeColor = System.Drawing.Color.DimGray
        Me.NotificationBox6.Location = New System.Drawing.Point(0, 0)
        Me.NotificationBox6.Name = "NotificationBox6"
        Me.NotificationBox6.NotificationType = NotificationBox.Type.Warning
        Me.NotificationBox6.RoundedCorners = False
        Me.NotificationBox6.ShowCloseButton = False
        Me.NotificationBox6.ShowNotificationBox = True
        Me.NotificationBox6.Size = New System.Drawing.Size(968, 83)
        Me.NotificationBox6.TabIndex = 0
        '
        'FlatAlertBox1
        '
        Me.FlatAlertBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.FlatAlertBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatAlertBox1.Enabled = False
        Me.FlatAlertBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatAlertBox1.kind = FlatAlertBox._Kind.Success
        Me.FlatAlertBox1.Location = New System.Drawing.Point(222, 2)
        Me.FlatAlertBox1.Name = "FlatAlertBox1"
        Me.FlatAlertBox1.Size = New System.Drawing.Size(749, 42)
        Me.FlatAlertBox1.TabIndex = 0
        Me.FlatAlertBox1.Text = "FlatAlertBox1"
        Me.FlatAlertBox1.Visible = False
        '
        'GenesisHeader1
        '
        Me.GenesisHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GenesisHeader1.Location = New System.Drawing.Point(3, 3)
        Me.GenesisHeader1.Name = "GenesisHeader1"
        Me.GenesisHeader1.Size = New System.Drawing.Size(964, 40)
        Me.GenesisHeader1.TabIndex = 1
        Me.GenesisHeader1.Text = "Bronze Subscription"
        '
        'TabPage14
        '
        Me.TabPage14.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage14.Controls.Add(Me.PictureBox10)
        Me.TabPage14.Controls.Add(Me.FlatAlertBox2)
        Me.TabPage14.Controls.Add(Me.GenesisHeader2)
        Me.TabPage14.Controls.Add(Me.GenesisGroupBox2)
        Me.TabPage14.Location = New System.Drawing.Point(4, 24)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(970, 425)
        Me.TabPage14.TabIndex = 2
        Me.TabPage14.Text = "Silver Subscription"
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.BackgroundImage = CType(resources.GetObject("PictureBox10.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox10.Location = New System.Drawing.Point(180, 2)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(35, 35)
        Me.PictureBox10.TabIndex = 5
        Me.PictureBox10.TabStop = False
        '
        'FlatAlertBox2
        '
        Me.FlatAlertBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.FlatAlertBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatAlertBox2.Enabled = False
        Me.FlatAlertBox2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatAlertBox2.kind = FlatAlertBox._Kind.Success
        Me.FlatAlertBox2.Location = New System.Drawing.Point(221, 0)
        Me.FlatAlertBox2.Name = "FlatAlertBox2"
        Me.FlatAlertBox2.Size = New System.Drawing.Size(749, 42)
        Me.FlatAlertBox2.TabIndex = 4
        Me.FlatAlertBox2.Text = "FlatAlertBox2"
        Me.FlatAlertBox2.Visible = False
        '
        'GenesisHeader2
        '
        Me.GenesisHeader2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GenesisHeader2.Location = New System.Drawing.Point(0, 0)
        Me.GenesisHeader2.Name = "GenesisHeader2"
        Me.GenesisHeader2.Size = New System.Drawing.Size(970, 40)
        Me.GenesisHeader2.TabIndex = 3
        Me.GenesisHeader2.Text = "Silver Subscription"
        '
        'GenesisGroupBox2
        '
        Me.GenesisGroupBox2.Controls.Add(Me.GroupDropBox3)
        Me.GenesisGroupBox2.Controls.Add(Me.SilverPurchaseButton)
        Me.GenesisGroupBox2.Controls.Add(Me.SilverPicture)
        Me.GenesisGroupBox2.Controls.Add(Me.NotificationBox7)
        Me.GenesisGroupBox2.Location = New System.Drawing.Point(2, 40)
        Me.GenesisGroupBox2.Name = "GenesisGroupBox2"
        Me.GenesisGroupBox2.Size = New System.Drawing.Size(966, 382)
        Me.GenesisGroupBox2.TabIndex = 2
        Me.GenesisGroupBox2.TabStop = False
        Me.GenesisGroupBox2.Text = "GenesisGroupBox2"
        '
        'GroupDropBox3
        '
        Me.GroupDropBox3.Checked = True
        Me.GroupDropBox3.Controls.Add(Me.PictureBox31)
        Me.GroupDropBox3.Controls.Add(Me.FlatLabel30)
        Me.GroupDropBox3.Controls.Add(Me.PictureBox30)
        Me.GroupDropBox3.Controls.Add(Me.FlatLabel29)
        Me.GroupDropBox3.Controls.Add(Me.PictureBox24)
        Me.GroupDropBox3.Controls.Add(Me.PictureBox25)
        Me.GroupDropBox3.Controls.Add(Me.PictureBox26)
        Me.GroupDropBox3.Controls.Add(Me.PictureBox27)
        Me.GroupDropBox3.Controls.Add(Me.PictureBox28)
        Me.GroupDropBox3.Controls.Add(Me.PictureBox29)
        Me.GroupDropBox3.Controls.Add(Me.FlatLabel23)
        Me.GroupDropBox3.Controls.Add(Me.FlatLabel24)
        Me.GroupDropBox3.Controls.Add(Me.FlatLabel25)
        Me.GroupDropBox3.Controls.Add(Me.FlatLabel26)
        Me.GroupDropBox3.Controls.Add(Me.FlatLabel27)
        Me.GroupDropBox3.Controls.Add(Me.FlatLabel28)
        Me.GroupDropBox3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GroupDropBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.GroupDropBox3.Location = New System.Drawing.Point(179, 86)
        Me.GroupDropBox3.MinimumSize = New System.Drawing.Size(5, 30)
        Me.GroupDropBox3.Name = "GroupDropBox3"
        Me.GroupDropBox3.NoRounding = False
        Me.GroupDropBox3.OpenSize = New System.Drawing.Size(789, 296)
        Me.GroupDropBox3.Size = New System.Drawing.Size(789, 296)
        Me.GroupDropBox3.TabIndex = 21
        Me.GroupDropBox3.Text = "Silver Features"
        '
        'PictureBox31
        '
        Me.PictureBox31.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox31.BackgroundImage = CType(resources.GetObject("PictureBox31.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox31.Location = New System.Drawing.Point(9, 254)
        Me.PictureBox31.Name = "PictureBox31"
        Me.PictureBox31.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox31.TabIndex = 15
        Me.PictureBox31.TabStop = False
        '
        'FlatLabel30
        '
        Me.FlatLabel30.AutoSize = True
        Me.FlatLabel30.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel30.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.FlatLabel30.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel30.Location = New System.Drawing.Point(46, 251)
        Me.FlatLabel30.Name = "FlatLabel30"
        Me.FlatLabel30.Size = New System.Drawing.Size(462, 28)
        Me.FlatLabel30.TabIndex = 14
        Me.FlatLabel30.Text = "Extra Support - Gives support within Raven Security"
        '
        'PictureBox30
        '
        Me.PictureBox30.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox30.BackgroundImage = CType(resources.GetObject("PictureBox30.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox30.Location = New System.Drawing.Point(9, 223)
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox30.TabIndex = 13
        Me.PictureBox30.TabStop = False
        '
        'FlatLabel29
        '
        Me.FlatLabel29.AutoSize = True
        Me.FlatLabel29.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel29.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.FlatLabel29.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel29.Location = New System.Drawing.Point(46, 220)
        Me.FlatLabel29.Name = "FlatLabel29"
        Me.FlatLabel29.Size = New System.Drawing.Size(508, 28)
        Me.FlatLabel29.TabIndex = 12
        Me.FlatLabel29.Text = "Unlocks Speed Scan - Gives access to run the Speed Scan"
        '
        'PictureBox24
        '
        Me.PictureBox24.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox24.BackgroundImage = CType(resources.GetObject("PictureBox24.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox24.Location = New System.Drawing.Point(8, 192)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox24.TabIndex = 11
        Me.PictureBox24.TabStop = False
        '
        'PictureBox25
        '
        Me.PictureBox25.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox25.BackgroundImage = CType(resources.GetObject("PictureBox25.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox25.Location = New System.Drawing.Point(8, 161)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox25.TabIndex = 10
        Me.PictureBox25.TabStop = False
        '
        'PictureBox26
        '
        Me.PictureBox26.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox26.BackgroundImage = CType(resources.GetObject("PictureBox26.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox26.Location = New System.Drawing.Point(8, 130)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox26.TabIndex = 9
        Me.PictureBox26.TabStop = False
        '
        'PictureBox27
        '
        Me.PictureBox27.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox27.BackgroundImage = CType(resources.GetObject("PictureBox27.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox27.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox27.Location = New System.Drawing.Point(8, 99)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox27.TabIndex = 8
        Me.PictureBox27.TabStop = False
        '
        'PictureBox28
        '
        Me.PictureBox28.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox28.BackgroundImage = CType(resources.GetObject("PictureBox28.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox28.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox28.Location = New System.Drawing.Point(8, 68)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox28.TabIndex = 7
        Me.PictureBox28.TabStop = False
        '
        'PictureBox29
        '
        Me.PictureBox29.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox29.BackgroundImage = CType(resources.GetObject("PictureBox29.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox29.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox29.Location = New System.Drawing.Point(8, 37)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox29.TabIndex = 6
        Me.PictureBox29.TabStop = False
        '
        'FlatLabel23
        '
        Me.FlatLabel23.AutoSize = True
        Me.FlatLabel23.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel23.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.FlatLabel23.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel23.Location = New System.Drawing.Point(45, 189)
        Me.FlatLabel23.Name = "FlatLabel23"
        Me.FlatLabel23.Size = New System.Drawing.Size(518, 28)
        Me.FlatLabel23.TabIndex = 5
        Me.FlatLabel23.Text = "Unlocks Library Scan - Gives access to run the Library Scan"
        '
        'FlatLabel24
        '
        Me.FlatLabel24.AutoSize = True
        Me.FlatLabel24.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel24.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.FlatLabel24.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel24.Location = New System.Drawing.Point(45, 158)
        Me.FlatLabel24.Name = "FlatLabel24"
        Me.FlatLabel24.Size = New System.Drawing.Size(518, 28)
        Me.FlatLabel24.TabIndex = 4
        Me.FlatLabel24.Text = "Unlocks Rocket Scan - Gives access to run the Rocket Scan"
        '
        'FlatLabel25
        '
        Me.FlatLabel25.AutoSize = True
        Me.FlatLabel25.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel25.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.FlatLabel25.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel25.Location = New System.Drawing.Point(45, 127)
        Me.FlatLabel25.Name = "FlatLabel25"
        Me.FlatLabel25.Size = New System.Drawing.Size(536, 28)
        Me.FlatLabel25.TabIndex = 3
        Me.FlatLabel25.Text = "Unlocks Sercure Recycle - Gives access to use Secure Recycle"
        '
        'FlatLabel26
        '
        Me.FlatLabel26.AutoSize = True
        Me.FlatLabel26.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel26.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.FlatLabel26.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel26.Location = New System.Drawing.Point(45, 96)
        Me.FlatLabel26.Name = "FlatLabel26"
        Me.FlatLabel26.Size = New System.Drawing.Size(471, 28)
        Me.FlatLabel26.TabIndex = 2
        Me.FlatLabel26.Text = "Unlocks Secure USB - Gives access to use Secure USB"
        '
        'FlatLabel27
        '
        Me.FlatLabel27.AutoSize = True
        Me.FlatLabel27.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel27.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.FlatLabel27.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel27.Location = New System.Drawing.Point(45, 65)
        Me.FlatLabel27.Name = "FlatLabel27"
        Me.FlatLabel27.Size = New System.Drawing.Size(480, 28)
        Me.FlatLabel27.TabIndex = 1
        Me.FlatLabel27.Text = "Unlimited Database - Update database automatically!"
        '
        'FlatLabel28
        '
        Me.FlatLabel28.AutoSize = True
        Me.FlatLabel28.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel28.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.FlatLabel28.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel28.Location = New System.Drawing.Point(45, 34)
        Me.FlatLabel28.Name = "FlatLabel28"
        Me.FlatLabel28.Size = New System.Drawing.Size(522, 28)
        Me.FlatLabel28.TabIndex = 0
        Me.FlatLabel28.Text = "Unlimited Removal - 100% removal of all infections found!"
        '
        'SilverPurchaseButton
        '
        Me.SilverPurchaseButton.BackColor = System.Drawing.Color.Transparent
        Me.SilverPurchaseButton.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.SilverPurchaseButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SilverPurchaseButton.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.SilverPurchaseButton.Location = New System.Drawing.Point(12, 332)
        Me.SilverPurchaseButton.Name = "SilverPurchaseButton"
        Me.SilverPurchaseButton.Rounded = False
        Me.SilverPurchaseButton.Size = New System.Drawing.Size(155, 50)
        Me.SilverPurchaseButton.TabIndex = 19
        Me.SilverPurchaseButton.Text = "Purchase License"
        Me.SilverPurchaseButton.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'SilverPicture
        '
        Me.SilverPicture.BackColor = System.Drawing.Color.Transparent
        Me.SilverPicture.BackgroundImage = My.Resources.Resources.SilverFlat
        Me.SilverPicture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.SilverPicture.Location = New System.Drawing.Point(-1, 86)
        Me.SilverPicture.Name = "SilverPicture"
        Me.SilverPicture.Size = New System.Drawing.Size(180, 307)
        Me.SilverPicture.TabIndex = 18
        Me.SilverPicture.TabStop = False
        '
        'NotificationBox7
        '
        Me.NotificationBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.NotificationBox7.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.NotificationBox7.ForeColor = System.Drawing.Color.DimGray
        Me.NotificationBox7.Location = New System.Drawing.Point(-2, 2)
        Me.NotificationBox7.Name = "NotificationBox7"
        Me.NotificationBox7.NotificationType = NotificationBox.Type.Warning
        Me.NotificationBox7.RoundedCorners = False
        Me.NotificationBox7.ShowCloseButton = False
        Me.NotificationBox7.ShowNotificationBox = True
        Me.NotificationBox7.Size = New System.Drawing.Size(968, 83)
        Me.NotificationBox7.TabIndex = 1
        '
        'TabPage15
        '
        Me.TabPage15.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage15.Controls.Add(Me.PictureBox11)
        Me.TabPage15.Controls.Add(Me.FlatAlertBox3)
        Me.TabPage15.Controls.Add(Me.GenesisHeader3)
        Me.TabPage15.Controls.Add(Me.GenesisGroupBox3)
        Me.TabPage15.Location = New System.Drawing.Point(4, 24)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(970, 425)
        Me.TabPage15.TabIndex = 3
        Me.TabPage15.Text = "Gold Subscription"
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox11.BackgroundImage = CType(resources.GetObject("PictureBox11.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox11.Location = New System.Drawing.Point(180, 2)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(35, 35)
        Me.PictureBox11.TabIndex = 5
        Me.PictureBox11.TabStop = False
        '
        'FlatAlertBox3
        '
        Me.FlatAlertBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.FlatAlertBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatAlertBox3.Enabled = False
        Me.FlatAlertBox3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatAlertBox3.kind = FlatAlertBox._Kind.Success
        Me.FlatAlertBox3.Location = New System.Drawing.Point(221, 0)
        Me.FlatAlertBox3.Name = "FlatAlertBox3"
        Me.FlatAlertBox3.Size = New System.Drawing.Size(752, 42)
        Me.FlatAlertBox3.TabIndex = 4
        Me.FlatAlertBox3.Text = "FlatAlertBox3"
        Me.FlatAlertBox3.Visible = False
        '
        'GenesisHeader3
        '
        Me.GenesisHeader3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GenesisHeader3.Location = New System.Drawing.Point(0, 0)
        Me.GenesisHeader3.Name = "GenesisHeader3"
        Me.GenesisHeader3.Size = New System.Drawing.Size(970, 40)
        Me.GenesisHeader3.TabIndex = 3
        Me.GenesisHeader3.Text = "Gold Subscription"
        '
        'GenesisGroupBox3
        '
        Me.GenesisGroupBox3.Controls.Add(Me.GroupDropBox4)
        Me.GenesisGroupBox3.Controls.Add(Me.GoldPurchaseButton)
        Me.GenesisGroupBox3.Controls.Add(Me.GoldPicture)
        Me.GenesisGroupBox3.Controls.Add(Me.NotificationBox8)
        Me.GenesisGroupBox3.Location = New System.Drawing.Point(2, 40)
        Me.GenesisGroupBox3.Name = "GenesisGroupBox3"
        Me.GenesisGroupBox3.Size = New System.Drawing.Size(966, 382)
        Me.GenesisGroupBox3.TabIndex = 2
        Me.GenesisGroupBox3.TabStop = False
        Me.GenesisGroupBox3.Text = "GenesisGroupBox3"
        '
        'GroupDropBox4
        '
        Me.GroupDropBox4.Checked = True
        Me.GroupDropBox4.Controls.Add(Me.PictureBox50)
        Me.GroupDropBox4.Controls.Add(Me.FlatLabel49)
        Me.GroupDropBox4.Controls.Add(Me.PictureBox40)
        Me.GroupDropBox4.Controls.Add(Me.FlatLabel39)
        Me.GroupDropBox4.Controls.Add(Me.PictureBox32)
        Me.GroupDropBox4.Controls.Add(Me.FlatLabel31)
        Me.GroupDropBox4.Controls.Add(Me.PictureBox33)
        Me.GroupDropBox4.Controls.Add(Me.FlatLabel32)
        Me.GroupDropBox4.Controls.Add(Me.PictureBox34)
        Me.GroupDropBox4.Controls.Add(Me.PictureBox35)
        Me.GroupDropBox4.Controls.Add(Me.PictureBox36)
        Me.GroupDropBox4.Controls.Add(Me.PictureBox37)
        Me.GroupDropBox4.Controls.Add(Me.PictureBox38)
        Me.GroupDropBox4.Controls.Add(Me.PictureBox39)
        Me.GroupDropBox4.Controls.Add(Me.FlatLabel33)
        Me.GroupDropBox4.Controls.Add(Me.FlatLabel34)
        Me.GroupDropBox4.Controls.Add(Me.FlatLabel35)
        Me.GroupDropBox4.Controls.Add(Me.FlatLabel36)
        Me.GroupDropBox4.Controls.Add(Me.FlatLabel37)
        Me.GroupDropBox4.Controls.Add(Me.FlatLabel38)
        Me.GroupDropBox4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GroupDropBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.GroupDropBox4.Location = New System.Drawing.Point(176, 85)
        Me.GroupDropBox4.MinimumSize = New System.Drawing.Size(5, 30)
        Me.GroupDropBox4.Name = "GroupDropBox4"
        Me.GroupDropBox4.NoRounding = False
        Me.GroupDropBox4.OpenSize = New System.Drawing.Size(789, 296)
        Me.GroupDropBox4.Size = New System.Drawing.Size(789, 296)
        Me.GroupDropBox4.TabIndex = 22
        Me.GroupDropBox4.Text = "Gold Features"
        '
        'PictureBox50
        '
        Me.PictureBox50.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox50.BackgroundImage = CType(resources.GetObject("PictureBox50.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox50.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox50.Location = New System.Drawing.Point(5, 248)
        Me.PictureBox50.Name = "PictureBox50"
        Me.PictureBox50.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox50.TabIndex = 19
        Me.PictureBox50.TabStop = False
        '
        'FlatLabel49
        '
        Me.FlatLabel49.AutoSize = True
        Me.FlatLabel49.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel49.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel49.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel49.Location = New System.Drawing.Point(36, 254)
        Me.FlatLabel49.Name = "FlatLabel49"
        Me.FlatLabel49.Size = New System.Drawing.Size(338, 19)
        Me.FlatLabel49.TabIndex = 18
        Me.FlatLabel49.Text = "Unlocks .NET Scan - Gives access to run the .NET Scan"
        '
        'PictureBox40
        '
        Me.PictureBox40.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox40.BackgroundImage = CType(resources.GetObject("PictureBox40.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox40.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox40.Location = New System.Drawing.Point(407, 62)
        Me.PictureBox40.Name = "PictureBox40"
        Me.PictureBox40.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox40.TabIndex = 17
        Me.PictureBox40.TabStop = False
        '
        'FlatLabel39
        '
        Me.FlatLabel39.AutoSize = True
        Me.FlatLabel39.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel39.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel39.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel39.Location = New System.Drawing.Point(438, 68)
        Me.FlatLabel39.Name = "FlatLabel39"
        Me.FlatLabel39.Size = New System.Drawing.Size(271, 19)
        Me.FlatLabel39.TabIndex = 16
        Me.FlatLabel39.Text = "Beta Features - Get access to beta features"
        '
        'PictureBox32
        '
        Me.PictureBox32.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox32.BackgroundImage = CType(resources.GetObject("PictureBox32.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox32.Location = New System.Drawing.Point(407, 31)
        Me.PictureBox32.Name = "PictureBox32"
        Me.PictureBox32.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox32.TabIndex = 15
        Me.PictureBox32.TabStop = False
        '
        'FlatLabel31
        '
        Me.FlatLabel31.AutoSize = True
        Me.FlatLabel31.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel31.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel31.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel31.Location = New System.Drawing.Point(438, 37)
        Me.FlatLabel31.Name = "FlatLabel31"
        Me.FlatLabel31.Size = New System.Drawing.Size(325, 19)
        Me.FlatLabel31.TabIndex = 14
        Me.FlatLabel31.Text = "Extra Support - Gives support within Raven Security"
        '
        'PictureBox33
        '
        Me.PictureBox33.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox33.BackgroundImage = CType(resources.GetObject("PictureBox33.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox33.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox33.Location = New System.Drawing.Point(6, 217)
        Me.PictureBox33.Name = "PictureBox33"
        Me.PictureBox33.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox33.TabIndex = 13
        Me.PictureBox33.TabStop = False
        '
        'FlatLabel32
        '
        Me.FlatLabel32.AutoSize = True
        Me.FlatLabel32.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel32.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel32.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel32.Location = New System.Drawing.Point(37, 223)
        Me.FlatLabel32.Name = "FlatLabel32"
        Me.FlatLabel32.Size = New System.Drawing.Size(358, 19)
        Me.FlatLabel32.TabIndex = 12
        Me.FlatLabel32.Text = "Unlocks Speed Scan - Gives access to run the Speed Scan"
        '
        'PictureBox34
        '
        Me.PictureBox34.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox34.BackgroundImage = CType(resources.GetObject("PictureBox34.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox34.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox34.Location = New System.Drawing.Point(5, 186)
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox34.TabIndex = 11
        Me.PictureBox34.TabStop = False
        '
        'PictureBox35
        '
        Me.PictureBox35.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox35.BackgroundImage = CType(resources.GetObject("PictureBox35.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox35.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox35.Location = New System.Drawing.Point(5, 155)
        Me.PictureBox35.Name = "PictureBox35"
        Me.PictureBox35.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox35.TabIndex = 10
        Me.PictureBox35.TabStop = False
        '
        'PictureBox36
        '
        Me.PictureBox36.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox36.BackgroundImage = CType(resources.GetObject("PictureBox36.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox36.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox36.Location = New System.Drawing.Point(5, 124)
        Me.PictureBox36.Name = "PictureBox36"
        Me.PictureBox36.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox36.TabIndex = 9
        Me.PictureBox36.TabStop = False
        '
        'PictureBox37
        '
        Me.PictureBox37.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox37.BackgroundImage = CType(resources.GetObject("PictureBox37.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox37.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox37.Location = New System.Drawing.Point(5, 93)
        Me.PictureBox37.Name = "PictureBox37"
        Me.PictureBox37.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox37.TabIndex = 8
        Me.PictureBox37.TabStop = False
        '
        'PictureBox38
        '
        Me.PictureBox38.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox38.BackgroundImage = CType(resources.GetObject("PictureBox38.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox38.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox38.Location = New System.Drawing.Point(5, 62)
        Me.PictureBox38.Name = "PictureBox38"
        Me.PictureBox38.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox38.TabIndex = 7
        Me.PictureBox38.TabStop = False
        '
        'PictureBox39
        '
        Me.PictureBox39.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox39.BackgroundImage = CType(resources.GetObject("PictureBox39.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox39.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox39.Location = New System.Drawing.Point(5, 31)
        Me.PictureBox39.Name = "PictureBox39"
        Me.PictureBox39.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox39.TabIndex = 6
        Me.PictureBox39.TabStop = False
        '
        'FlatLabel33
        '
        Me.FlatLabel33.AutoSize = True
        Me.FlatLabel33.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel33.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel33.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel33.Location = New System.Drawing.Point(36, 192)
        Me.FlatLabel33.Name = "FlatLabel33"
        Me.FlatLabel33.Size = New System.Drawing.Size(368, 19)
        Me.FlatLabel33.TabIndex = 5
        Me.FlatLabel33.Text = "Unlocks Library Scan - Gives access to run the Library Scan"
        '
        'FlatLabel34
        '
        Me.FlatLabel34.AutoSize = True
        Me.FlatLabel34.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel34.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel34.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel34.Location = New System.Drawing.Point(36, 161)
        Me.FlatLabel34.Name = "FlatLabel34"
        Me.FlatLabel34.Size = New System.Drawing.Size(366, 19)
        Me.FlatLabel34.TabIndex = 4
        Me.FlatLabel34.Text = "Unlocks Rocket Scan - Gives access to run the Rocket Scan"
        '
        'FlatLabel35
        '
        Me.FlatLabel35.AutoSize = True
        Me.FlatLabel35.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel35.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel35.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel35.Location = New System.Drawing.Point(36, 130)
        Me.FlatLabel35.Name = "FlatLabel35"
        Me.FlatLabel35.Size = New System.Drawing.Size(377, 19)
        Me.FlatLabel35.TabIndex = 3
        Me.FlatLabel35.Text = "Unlocks Sercure Recycle - Gives access to use Secure Recycle"
        '
        'FlatLabel36
        '
        Me.FlatLabel36.AutoSize = True
        Me.FlatLabel36.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel36.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel36.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel36.Location = New System.Drawing.Point(36, 99)
        Me.FlatLabel36.Name = "FlatLabel36"
        Me.FlatLabel36.Size = New System.Drawing.Size(334, 19)
        Me.FlatLabel36.TabIndex = 2
        Me.FlatLabel36.Text = "Unlocks Secure USB - Gives access to use Secure USB"
        '
        'FlatLabel37
        '
        Me.FlatLabel37.AutoSize = True
        Me.FlatLabel37.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel37.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel37.ForeColor = System.Drawing.Color.Black
        Me.FlatLabel37.Location = New System.Drawing.Point(36, 68)
        Me.FlatLabel37.Name = "FlatLabel37"
        Me.FlatLabel37.Size = New System.Drawing.Size(336, 19)
        Me.FlatLabel37.TabIndex = 1
        Me.FlatLabel37.Text = "Unlimited Database - Update database automatically!"
    End Sub

End Class
