<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    'NOTE: The following procedures are required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.TheEmpireButton5.Size = New System.Drawing.Size(94, 38)
        Me.TheEmpireButton5.TabIndex = 35
        Me.TheEmpireButton5.Text = "Find Out More"
        '
        'TheEmpireButton4
        '
        Me.TheEmpireButton4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireButton4.Image = Nothing
        Me.TheEmpireButton4.ImageAlignment = TheEmpireButton.ImageAlignments.Left
        Me.TheEmpireButton4.Location = New System.Drawing.Point(878, 139)
        Me.TheEmpireButton4.Name = "TheEmpireButton4"
        Me.TheEmpireButton4.Size = New System.Drawing.Size(94, 38)
        Me.TheEmpireButton4.TabIndex = 34
        Me.TheEmpireButton4.Text = "Find Out More"
        '
        'TheEmpireButton3
        '
        Me.TheEmpireButton3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireButton3.Image = Nothing
        Me.TheEmpireButton3.ImageAlignment = TheEmpireButton.ImageAlignments.Left
        Me.TheEmpireButton3.Location = New System.Drawing.Point(878, 95)
        Me.TheEmpireButton3.Name = "TheEmpireButton3"
        Me.TheEmpireButton3.Size = New System.Drawing.Size(94, 38)
        Me.TheEmpireButton3.TabIndex = 33
        Me.TheEmpireButton3.Text = "Find Out More"
        '
        'TheEmpireButton2
        '
        Me.TheEmpireButton2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireButton2.Image = Nothing
        Me.TheEmpireButton2.ImageAlignment = TheEmpireButton.ImageAlignments.Left
        Me.TheEmpireButton2.Location = New System.Drawing.Point(878, 51)
        Me.TheEmpireButton2.Name = "TheEmpireButton2"
        Me.TheEmpireButton2.Size = New System.Drawing.Size(94, 38)
        Me.TheEmpireButton2.TabIndex = 32
        Me.TheEmpireButton2.Text = "Find Out More"
        '
        'TheEmpireButton1
        '
        Me.TheEmpireButton1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireButton1.Image = Nothing
        Me.TheEmpireButton1.ImageAlignment = TheEmpireButton.ImageAlignments.Left
        Me.TheEmpireButton1.Location = New System.Drawing.Point(878, 7)
        Me.TheEmpireButton1.Name = "TheEmpireButton1"
        Me.TheEmpireButton1.Size = New System.Drawing.Size(94, 38)
        Me.TheEmpireButton1.TabIndex = 31
        Me.TheEmpireButton1.Text = "Find Out More"
        '
        'GenesisProgressBar6
        '
        Me.GenesisProgressBar6.Location = New System.Drawing.Point(496, 184)
        Me.GenesisProgressBar6.MainText = "Special Scan: Quick Scan folders and fonts"
        Me.GenesisProgressBar6.Maximum = 100
        Me.GenesisProgressBar6.Name = "GenesisProgressBar6"
        Me.GenesisProgressBar6.Showtext = True
        Me.GenesisProgressBar6.Size = New System.Drawing.Size(256, 22)
        Me.GenesisProgressBar6.TabIndex = 26
        Me.GenesisProgressBar6.Value = 100
        '
        'GenesisProgressBar5
        '
        Me.GenesisProgressBar5.Location = New System.Drawing.Point(496, 140)
        Me.GenesisProgressBar5.MainText = "Rootkit Scan: shared data and system folders"
        Me.GenesisProgressBar5.Maximum = 100
        Me.GenesisProgressBar5.Name = "GenesisProgressBar5"
        Me.GenesisProgressBar5.Showtext = True
        Me.GenesisProgressBar5.Size = New System.Drawing.Size(256, 22)
        Me.GenesisProgressBar5.TabIndex = 25
        Me.GenesisProgressBar5.Value = 100
        '
        'GenesisProgressBar4
        '
        Me.GenesisProgressBar4.Location = New System.Drawing.Point(496, 96)
        Me.GenesisProgressBar4.MainText = "Target Scan: only the folder you choose"
        Me.GenesisProgressBar4.Maximum = 100
        Me.GenesisProgressBar4.Name = "GenesisProgressBar4"
        Me.GenesisProgressBar4.Showtext = True
        Me.GenesisProgressBar4.Size = New System.Drawing.Size(256, 22)
        Me.GenesisProgressBar4.TabIndex = 24
        Me.GenesisProgressBar4.Value = 100
        '
        'GenesisProgressBar3
        '
        Me.GenesisProgressBar3.Location = New System.Drawing.Point(496, 52)
        Me.GenesisProgressBar3.MainText = "Full Scan: all your folders and the system"
        Me.GenesisProgressBar3.Maximum = 100
        Me.GenesisProgressBar3.Name = "GenesisProgressBar3"
        Me.GenesisProgressBar3.Showtext = True
        Me.GenesisProgressBar3.Size = New System.Drawing.Size(256, 22)
        Me.GenesisProgressBar3.TabIndex = 23
        Me.GenesisProgressBar3.Value = 100
        '
        'GenesisProgressBar2
        '
        Me.GenesisProgressBar2.Location = New System.Drawing.Point(496, 8)
        Me.GenesisProgressBar2.MainText = "Quick Scan: app data, programs, music, temp"
        Me.GenesisProgressBar2.Maximum = 100
        Me.GenesisProgressBar2.Name = "GenesisProgressBar2"
        Me.GenesisProgressBar2.Showtext = True
        Me.GenesisProgressBar2.Size = New System.Drawing.Size(256, 22)
        Me.GenesisProgressBar2.TabIndex = 22
        Me.GenesisProgressBar2.Value = 100
        '
        'TheEmpireCheckbox9
        '
        Me.TheEmpireCheckbox9.Checked = True
        Me.TheEmpireCheckbox9.Enabled = False
        Me.TheEmpireCheckbox9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox9.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox9.Location = New System.Drawing.Point(374, 185)
        Me.TheEmpireCheckbox9.Name = "TheEmpireCheckbox9"
        Me.TheEmpireCheckbox9.Size = New System.Drawing.Size(116, 21)
        Me.TheEmpireCheckbox9.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox9.TabIndex = 24
        Me.TheEmpireCheckbox9.Text = "Scan Entire File"
        '
        'TheEmpireCheckbox10
        '
        Me.TheEmpireCheckbox10.Checked = True
        Me.TheEmpireCheckbox10.Enabled = False
        Me.TheEmpireCheckbox10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox10.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox10.Location = New System.Drawing.Point(273, 185)
        Me.TheEmpireCheckbox10.Name = "TheEmpireCheckbox10"
        Me.TheEmpireCheckbox10.Size = New System.Drawing.Size(95, 21)
        Me.TheEmpireCheckbox10.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox10.TabIndex = 25
        Me.TheEmpireCheckbox10.Text = "Deep Scan"
        '
        'TheEmpireCheckbox7
        '
        Me.TheEmpireCheckbox7.Checked = True
        Me.TheEmpireCheckbox7.Enabled = False
        Me.TheEmpireCheckbox7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox7.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox7.Location = New System.Drawing.Point(374, 141)
        Me.TheEmpireCheckbox7.Name = "TheEmpireCheckbox7"
        Me.TheEmpireCheckbox7.Size = New System.Drawing.Size(116, 21)
        Me.TheEmpireCheckbox7.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox7.TabIndex = 22
        Me.TheEmpireCheckbox7.Text = "Scan Entire File"
        '
        'TheEmpireCheckbox8
        '
        Me.TheEmpireCheckbox8.Checked = True
        Me.TheEmpireCheckbox8.Enabled = False
        Me.TheEmpireCheckbox8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox8.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox8.Location = New System.Drawing.Point(273, 141)
        Me.TheEmpireCheckbox8.Name = "TheEmpireCheckbox8"
        Me.TheEmpireCheckbox8.Size = New System.Drawing.Size(95, 21)
        Me.TheEmpireCheckbox8.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox8.TabIndex = 23
        Me.TheEmpireCheckbox8.Text = "Deep Scan"
        '
        'TheEmpireCheckbox5
        '
        Me.TheEmpireCheckbox5.Checked = True
        Me.TheEmpireCheckbox5.Enabled = False
        Me.TheEmpireCheckbox5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox5.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox5.Location = New System.Drawing.Point(374, 97)
        Me.TheEmpireCheckbox5.Name = "TheEmpireCheckbox5"
        Me.TheEmpireCheckbox5.Size = New System.Drawing.Size(116, 21)
        Me.TheEmpireCheckbox5.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox5.TabIndex = 20
        Me.TheEmpireCheckbox5.Text = "Scan Entire File"
        '
        'TheEmpireCheckbox6
        '
        Me.TheEmpireCheckbox6.Checked = True
        Me.TheEmpireCheckbox6.Enabled = False
        Me.TheEmpireCheckbox6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox6.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox6.Location = New System.Drawing.Point(273, 97)
        Me.TheEmpireCheckbox6.Name = "TheEmpireCheckbox6"
        Me.TheEmpireCheckbox6.Size = New System.Drawing.Size(95, 21)
        Me.TheEmpireCheckbox6.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox6.TabIndex = 21
        Me.TheEmpireCheckbox6.Text = "Deep Scan"
        '
        'TheEmpireCheckbox3
        '
        Me.TheEmpireCheckbox3.Checked = True
        Me.TheEmpireCheckbox3.Enabled = False
        Me.TheEmpireCheckbox3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox3.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox3.Location = New System.Drawing.Point(374, 53)
        Me.TheEmpireCheckbox3.Name = "TheEmpireCheckbox3"
        Me.TheEmpireCheckbox3.Size = New System.Drawing.Size(116, 21)
        Me.TheEmpireCheckbox3.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox3.TabIndex = 18
        Me.TheEmpireCheckbox3.Text = "Scan Entire File"
        '
        'TheEmpireCheckbox4
        '
        Me.TheEmpireCheckbox4.Checked = True
        Me.TheEmpireCheckbox4.Enabled = False
        Me.TheEmpireCheckbox4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox4.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox4.Location = New System.Drawing.Point(273, 53)
        Me.TheEmpireCheckbox4.Name = "TheEmpireCheckbox4"
        Me.TheEmpireCheckbox4.Size = New System.Drawing.Size(95, 21)
        Me.TheEmpireCheckbox4.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox4.TabIndex = 19
        Me.TheEmpireCheckbox4.Text = "Deep Scan"
        '
        'TheEmpireCheckbox2
        '
        Me.TheEmpireCheckbox2.Checked = True
        Me.TheEmpireCheckbox2.Enabled = False
        Me.TheEmpireCheckbox2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox2.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox2.Location = New System.Drawing.Point(273, 9)
        Me.TheEmpireCheckbox2.Name = "TheEmpireCheckbox2"
        Me.TheEmpireCheckbox2.Size = New System.Drawing.Size(95, 21)
        Me.TheEmpireCheckbox2.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox2.TabIndex = 17
        Me.TheEmpireCheckbox2.Text = "Deep Scan"
        '
        'TheEmpireCheckbox1
        '
        Me.TheEmpireCheckbox1.Checked = True
        Me.TheEmpireCheckbox1.Enabled = False
        Me.TheEmpireCheckbox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TheEmpireCheckbox1.ForeColor = System.Drawing.Color.Black
        Me.TheEmpireCheckbox1.Location = New System.Drawing.Point(374, 9)
        Me.TheEmpireCheckbox1.Name = "TheEmpireCheckbox1"
        Me.TheEmpireCheckbox1.Size = New System.Drawing.Size(116, 21)
        Me.TheEmpireCheckbox1.SliderLocation = TheEmpireCheckbox.SliderLocations.Right
        Me.TheEmpireCheckbox1.TabIndex = 16
        Me.TheEmpireCheckbox1.Text = "Scan Entire File"
        '
        'NotificationBox5
        '
        Me.NotificationBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NotificationBox5.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.NotificationBox5.ForeColor = System.Drawing.Color.White
        Me.NotificationBox5.Location = New System.Drawing.Point(203, 183)
        Me.NotificationBox5.Name = "NotificationBox5"
        Me.NotificationBox5.NotificationType = NotificationBox.Type.Help
        Me.NotificationBox5.RoundedCorners = False
        Me.NotificationBox5.ShowCloseButton = False
        Me.NotificationBox5.ShowNotificationBox = True
        Me.NotificationBox5.Size = New System.Drawing.Size(672, 38)
        Me.NotificationBox5.TabIndex = 15
        Me.NotificationBox5.Text = "Special Scan, scans the Quick Scan locations and the Windows fonts folder."
        '
        'NotificationBox4
        '
        Me.NotificationBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NotificationBox4.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.NotificationBox4.ForeColor = System.Drawing.Color.White
        Me.NotificationBox4.Location = New System.Drawing.Point(203, 139)
        Me.NotificationBox4.Name = "NotificationBox4"
        Me.NotificationBox4.NotificationType = NotificationBox.Type.Help
        Me.NotificationBox4.RoundedCorners = False
        Me.NotificationBox4.ShowCloseButton = False
        Me.NotificationBox4.ShowNotificationBox = True
        Me.NotificationBox4.Size = New System.Drawing.Size(672, 38)
        Me.NotificationBox4.TabIndex = 14
        Me.NotificationBox4.Text = "Rootkit Scan, scans the shared application data, the program folder and system folders."
        '
        'NotificationBox3
        '
        Me.NotificationBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NotificationBox3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.NotificationBox3.ForeColor = System.Drawing.Color.White
        Me.NotificationBox3.Location = New System.Drawing.Point(203, 95)
        Me.NotificationBox3.Name = "NotificationBox3"
        Me.NotificationBox3.NotificationType = NotificationBox.Type.Help
        Me.NotificationBox3.RoundedCorners = False
        Me.NotificationBox3.ShowCloseButton = False
        Me.NotificationBox3.ShowNotificationBox = True
        Me.NotificationBox3.Size = New System.Drawing.Size(672, 38)
        Me.NotificationBox3.TabIndex = 13
        Me.NotificationBox3.Text = "Target Scan, scans only the folder you choose and its subfolders."
        '
        'NotificationBox2
        '
        Me.NotificationBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NotificationBox2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.NotificationBox2.ForeColor = System.Drawing.Color.White
        Me.NotificationBox2.Location = New System.Drawing.Point(203, 51)
        Me.NotificationBox2.Name = "NotificationBox2"
        Me.NotificationBox2.NotificationType = NotificationBox.Type.Help
        Me.NotificationBox2.RoundedCorners = False
        Me.NotificationBox2.ShowCloseButton = False
        Me.NotificationBox2.ShowNotificationBox = True
        Me.NotificationBox2.Size = New System.Drawing.Size(672, 38)
        Me.NotificationBox2.TabIndex = 12
        Me.NotificationBox2.Text = "Full Scan, scans all of your folders, the program files and the system folder."
        '
        'NotificationBox1
        '
        Me.NotificationBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NotificationBox1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.NotificationBox1.ForeColor = System.Drawing.Color.White
        Me.NotificationBox1.Location = New System.Drawing.Point(203, 7)
        Me.NotificationBox1.Name = "NotificationBox1"
        Me.NotificationBox1.NotificationType = NotificationBox.Type.Help
        Me.NotificationBox1.RoundedCorners = False
        Me.NotificationBox1.ShowCloseButton = False
        Me.NotificationBox1.ShowNotificationBox = True
        Me.NotificationBox1.Size = New System.Drawing.Size(672, 38)
        Me.NotificationBox1.TabIndex = 11
        Me.NotificationBox1.Text = "Quick Scan, scans your application data, programs, music, temp and system folders."
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Location = New System.Drawing.Point(146, 183)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(51, 38)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 10
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Location = New System.Drawing.Point(146, 139)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(51, 38)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 9
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Location = New System.Drawing.Point(146, 95)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(51, 38)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 8
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Location = New System.Drawing.Point(146, 51)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(51, 38)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 7
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Location = New System.Drawing.Point(146, 7)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(51, 38)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        '
        'FlatButton8
        '
        Me.FlatButton8.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton8.Location = New System.Drawing.Point(6, 139)
        Me.FlatButton8.Name = "FlatButton8"
        Me.FlatButton8.Rounded = False
        Me.FlatButton8.Size = New System.Drawing.Size(134, 38)
        Me.FlatButton8.TabIndex = 5
        Me.FlatButton8.Text = "Rootkit Scan"
        '
        'FlatButton7
        '
        Me.FlatButton7.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton7.Location = New System.Drawing.Point(6, 95)
        Me.FlatButton7.Name = "FlatButton7"
        Me.FlatButton7.Rounded = False
        Me.FlatButton7.Size = New System.Drawing.Size(134, 38)
        Me.FlatButton7.TabIndex = 4
        Me.FlatButton7.Text = "Target Scan"
        '
        'FlatButton6
        '
        Me.FlatButton6.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton6.Location = New System.Drawing.Point(6, 183)
        Me.FlatButton6.Name = "FlatButton6"
        Me.FlatButton6.Rounded = False
        Me.FlatButton6.Size = New System.Drawing.Size(134, 38)
        Me.FlatButton6.TabIndex = 3
        Me.FlatButton6.Text = "Special Scan"
        '
        'FlatButton5
        '
        Me.FlatButton5.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton5.Location = New System.Drawing.Point(6, 51)
        Me.FlatButton5.Name = "FlatButton5"
        Me.FlatButton5.Rounded = False
        Me.FlatButton5.Size = New System.Drawing.Size(134, 38)
        Me.FlatButton5.TabIndex = 2
        Me.FlatButton5.Text = "Full Scan"
        '
        'FlatButton4
        '
        Me.FlatButton4.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton4.Location = New System.Drawing.Point(6, 7)
        Me.FlatButton4.Name = "FlatButton4"
        Me.FlatButton4.Rounded = False
        Me.FlatButton4.Size = New System.Drawing.Size(134, 38)
        Me.FlatButton4.TabIndex = 1
        Me.FlatButton4.Text = "Quick Scan"
        '
        'TabPage19
        '
        Me.TabPage19.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage19.Controls.Add(Me.FlatGroupBox1)
        Me.TabPage19.Location = New System.Drawing.Point(4, 44)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage19.Size = New System.Drawing.Size(978, 443)
        Me.TabPage19.TabIndex = 1
        Me.TabPage19.Text = "Scan Status"
        '
        'FlatGroupBox1
        '
        Me.FlatGroupBox1.Controls.Add(Me.FlatButton10)
        Me.FlatGroupBox1.Controls.Add(Me.FlatButton9)
        Me.FlatGroupBox1.Controls.Add(Me.notifyscan)
        Me.FlatGroupBox1.Controls.Add(Me.ProgressBar1)
        Me.FlatGroupBox1.Controls.Add(Me.FlatProgressBar1)
        Me.FlatGroupBox1.Controls.Add(Me.FlatTextBox1)
        Me.FlatGroupBox1.Controls.Add(Me.FlatLabel9)
        Me.FlatGroupBox1.Controls.Add(Me.settingsanimate)
        Me.FlatGroupBox1.Controls.Add(Me.detected)
        Me.FlatGroupBox1.Controls.Add(Me.FlatLabel4)
        Me.FlatGroupBox1.Controls.Add(Me.files)
        Me.FlatGroupBox1.Controls.Add(Me.FlatLabel3)
        Me.FlatGroupBox1.Controls.Add(Me.total)
        Me.FlatGroupBox1.Controls.Add(Me.FlatLabel2)
        Me.FlatGroupBox1.Controls.Add(Me.FlatLabel12)
        Me.FlatGroupBox1.Controls.Add(Me.FlatLabel5)
        Me.FlatGroupBox1.Controls.Add(Me.FlatLabel10)
        Me.FlatGroupBox1.Controls.Add(Me.FlatLabel11)
        Me.FlatGroupBox1.Controls.Add(Me.caution)
        Me.FlatGroupBox1.Controls.Add(Me.bad)
        Me.FlatGroupBox1.Controls.Add(Me.good)
        Me.FlatGroupBox1.Controls.Add(Me.scan)
        Me.FlatGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlatGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatGroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.FlatGroupBox1.Name = "FlatGroupBox1"
        Me.FlatGroupBox1.Size = New System.Drawing.Size(972, 437)
        Me.FlatGroupBox1.TabIndex = 0
        Me.FlatGroupBox1.Text = "Scan Status"
        '
        'FlatButton10
        '
        Me.FlatButton10.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton10.Location = New System.Drawing.Point(190, 380)
        Me.FlatButton10.Name = "FlatButton10"
        Me.FlatButton10.Rounded = False
        Me.FlatButton10.Size = New System.Drawing.Size(160, 38)
        Me.FlatButton10.TabIndex = 21
        Me.FlatButton10.Text = "Quarantine"
        '
        'FlatButton9
        '
        Me.FlatButton9.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton9.Location = New System.Drawing.Point(20, 380)
        Me.FlatButton9.Name = "FlatButton9"
        Me.FlatButton9.Rounded = False
        Me.FlatButton9.Size = New System.Drawing.Size(160, 38)
        Me.FlatButton9.TabIndex = 20
        Me.FlatButton9.Text = "Stop Scan"
        Me.FlatButton9.Visible = False
        '
        'notifyscan
        '
        Me.notifyscan.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.notifyscan.ForeColor = System.Drawing.Color.White
        Me.notifyscan.Location = New System.Drawing.Point(20, 250)
        Me.notifyscan.Name = "notifyscan"
        Me.notifyscan.NotificationType = NotificationBox.Type.Notice
        Me.notifyscan.RoundedCorners = False
        Me.notifyscan.ShowCloseButton = False
        Me.notifyscan.ShowNotificationBox = True
        Me.notifyscan.Size = New System.Drawing.Size(932, 83)
        Me.notifyscan.TabIndex = 19
        Me.notifyscan.Text = "No scan has run yet."
        Me.notifyscan.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(20, 236)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(932, 10)
        Me.ProgressBar1.TabIndex = 18
        Me.ProgressBar1.Visible = False
        '
        'FlatProgressBar1
        '
        Me.FlatProgressBar1.Location = New System.Drawing.Point(20, 200)
        Me.FlatProgressBar1.MainText = "Idle..."
        Me.FlatProgressBar1.Maximum = 100
        Me.FlatProgressBar1.Name = "FlatProgressBar1"
        Me.FlatProgressBar1.Showtext = True
        Me.FlatProgressBar1.Size = New System.Drawing.Size(932, 30)
        Me.FlatProgressBar1.TabIndex = 17
        '
        'FlatTextBox1
        '
        Me.FlatTextBox1.Location = New System.Drawing.Point(130, 155)
        Me.FlatTextBox1.Name = "FlatTextBox1"
        Me.FlatTextBox1.ReadOnly = True
        Me.FlatTextBox1.Size = New System.Drawing.Size(822, 29)
        Me.FlatTextBox1.TabIndex = 16
        '
        'FlatLabel9
        '
        Me.FlatLabel9.AutoSize = True
        Me.FlatLabel9.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel9.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatLabel9.ForeColor = System.Drawing.Color.White
        Me.FlatLabel9.Location = New System.Drawing.Point(20, 160)
        Me.FlatLabel9.Name = "FlatLabel9"
        Me.FlatLabel9.TabIndex = 15
        Me.FlatLabel9.Text = "Current File:"
        '
        'settingsanimate
        '
        Me.settingsanimate.BackColor = System.Drawing.Color.Transparent
        Me.settingsanimate.Location = New System.Drawing.Point(862, 50)
        Me.settingsanimate.Name = "settingsanimate"
        Me.settingsanimate.Size = New System.Drawing.Size(90, 90)
        Me.settingsanimate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.settingsanimate.TabIndex = 14
        Me.settingsanimate.TabStop = False
        Me.settingsanimate.Visible = False
        '
        'detected
        '
        Me.detected.AutoSize = True
        Me.detected.BackColor = System.Drawing.Color.Transparent
        Me.detected.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.detected.ForeColor = System.Drawing.Color.White
        Me.detected.Location = New System.Drawing.Point(720, 110)
        Me.detected.Name = "detected"
        Me.detected.TabIndex = 13
        Me.detected.Text = "0"
        '
        'FlatLabel4
        '
        Me.FlatLabel4.AutoSize = True
        Me.FlatLabel4.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel4.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatLabel4.ForeColor = System.Drawing.Color.White
        Me.FlatLabel4.Location = New System.Drawing.Point(630, 110)
        Me.FlatLabel4.Name = "FlatLabel4"
        Me.FlatLabel4.TabIndex = 12
        Me.FlatLabel4.Text = "Detected:"
        '
        'files
        '
        Me.files.AutoSize = True
        Me.files.BackColor = System.Drawing.Color.Transparent
        Me.files.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.files.ForeColor = System.Drawing.Color.White
        Me.files.Location = New System.Drawing.Point(510, 110)
        Me.files.Name = "files"
        Me.files.TabIndex = 11
        Me.files.Text = "0"
        '
        'FlatLabel3
        '
        Me.FlatLabel3.AutoSize = True
        Me.FlatLabel3.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel3.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatLabel3.ForeColor = System.Drawing.Color.White
        Me.FlatLabel3.Location = New System.Drawing.Point(380, 110)
        Me.FlatLabel3.Name = "FlatLabel3"
        Me.FlatLabel3.TabIndex = 10
        Me.FlatLabel3.Text = "Files Scanned:"
        '
        'total
        '
        Me.total.AutoSize = True
        Me.total.BackColor = System.Drawing.Color.Transparent
        Me.total.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.total.ForeColor = System.Drawing.Color.White
        Me.total.Location = New System.Drawing.Point(260, 110)
        Me.total.Name = "total"
        Me.total.TabIndex = 9
        Me.total.Text = "0"
        '
        'FlatLabel2
        '
        Me.FlatLabel2.AutoSize = True
        Me.FlatLabel2.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatLabel2.ForeColor = System.Drawing.Color.White
        Me.FlatLabel2.Location = New System.Drawing.Point(130, 110)
        Me.FlatLabel2.Name = "FlatLabel2"
        Me.FlatLabel2.TabIndex = 8
        Me.FlatLabel2.Text = "Total Files:"
        '
        'FlatLabel12
        '
        Me.FlatLabel12.AutoSize = True
        Me.FlatLabel12.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel12.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatLabel12.ForeColor = System.Drawing.Color.White
        Me.FlatLabel12.Location = New System.Drawing.Point(260, 80)
        Me.FlatLabel12.Name = "FlatLabel12"
        Me.FlatLabel12.TabIndex = 7
        Me.FlatLabel12.Text = "None"
        '
        'FlatLabel5
        '
        Me.FlatLabel5.AutoSize = True
        Me.FlatLabel5.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel5.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatLabel5.ForeColor = System.Drawing.Color.White
        Me.FlatLabel5.Location = New System.Drawing.Point(130, 80)
        Me.FlatLabel5.Name = "FlatLabel5"
        Me.FlatLabel5.TabIndex = 6
        Me.FlatLabel5.Text = "Last Scan:"
        '
        'FlatLabel10
        '
        Me.FlatLabel10.AutoSize = True
        Me.FlatLabel10.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel10.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatLabel10.ForeColor = System.Drawing.Color.White
        Me.FlatLabel10.Location = New System.Drawing.Point(260, 50)
        Me.FlatLabel10.Name = "FlatLabel10"
        Me.FlatLabel10.TabIndex = 5
        Me.FlatLabel10.Text = ""
        '
        'FlatLabel11
        '
        Me.FlatLabel11.AutoSize = True
        Me.FlatLabel11.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel11.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatLabel11.ForeColor = System.Drawing.Color.White
        Me.FlatLabel11.Location = New System.Drawing.Point(130, 50)
        Me.FlatLabel11.Name = "FlatLabel11"
        Me.FlatLabel11.TabIndex = 4
        Me.FlatLabel11.Text = "Scan Type:"
        '
        'caution
        '
        Me.caution.BackColor = System.Drawing.Color.Transparent
        Me.caution.Location = New System.Drawing.Point(20, 50)
        Me.caution.Name = "caution"
        Me.caution.Size = New System.Drawing.Size(90, 90)
        Me.caution.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.caution.TabIndex = 3
        Me.caution.TabStop = False
        Me.caution.Visible = False
        '
        'bad
        '
        Me.bad.BackColor = System.Drawing.Color.Transparent
        Me.bad.Location = New System.Drawing.Point(20, 50)
        Me.bad.Name = "bad"
        Me.bad.Size = New System.Drawing.Size(90, 90)
        Me.bad.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.bad.TabIndex = 2
        Me.bad.TabStop = False
        Me.bad.Visible = False
        '
        'good
        '
        Me.good.BackColor = System.Drawing.Color.Transparent
        Me.good.Location = New System.Drawing.Point(20, 50)
        Me.good.Name = "good"
        Me.good.Size = New System.Drawing.Size(90, 90)
        Me.good.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.good.TabIndex = 1
        Me.good.TabStop = False
        '
        'scan
        '
        Me.scan.BackColor = System.Drawing.Color.Transparent
        Me.scan.Location = New System.Drawing.Point(20, 50)
        Me.scan.Name = "scan"
        Me.scan.Size = New System.Drawing.Size(90, 90)
        Me.scan.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.scan.TabIndex = 0
        Me.scan.TabStop = False
        Me.scan.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.FlatTabControl6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 49)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(992, 497)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Tools"
        '
        'FlatTabControl6
        '
        Me.FlatTabControl6.ActiveColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatTabControl6.BaseColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.FlatTabControl6.Controls.Add(Me.TabPage20)
        Me.FlatTabControl6.Controls.Add(Me.TabPage21)
        Me.FlatTabControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlatTabControl6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatTabControl6.ItemSize = New System.Drawing.Size(180, 30)
        Me.FlatTabControl6.Location = New System.Drawing.Point(3, 3)
        Me.FlatTabControl6.Name = "FlatTabControl6"
        Me.FlatTabControl6.SelectedIndex = 0
        Me.FlatTabControl6.Size = New System.Drawing.Size(986, 491)
        Me.FlatTabControl6.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.FlatTabControl6.TabIndex = 0
        '
        'TabPage20
        '
        Me.TabPage20.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage20.Controls.Add(Me.TileControl1)
        Me.TabPage20.Location = New System.Drawing.Point(4, 34)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage20.Size = New System.Drawing.Size(978, 453)
        Me.TabPage20.TabIndex = 0
        Me.TabPage20.Text = "Tools"
        '
        'TileControl1
        '
        Me.TileControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TileControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TileControl1.Groups.Add(Me.TileGroup2)
        Me.TileControl1.Location = New System.Drawing.Point(3, 3)
        Me.TileControl1.MaxId = 9
        Me.TileControl1.Name = "TileControl1"
        Me.TileControl1.Size = New System.Drawing.Size(972, 447)
        Me.TileControl1.TabIndex = 0
        Me.TileControl1.Text = "TileControl1"
        '
        'TileGroup2
        '
        Me.TileGroup2.Items.Add(Me.TileItem1)
        Me.TileGroup2.Items.Add(Me.TileItem2)
        Me.TileGroup2.Items.Add(Me.TileItem3)
        Me.TileGroup2.Items.Add(Me.TileItem4)
        Me.TileGroup2.Items.Add(Me.TileItem5)
        Me.TileGroup2.Items.Add(Me.TileItem6)
        Me.TileGroup2.Items.Add(Me.TileItem7)
        Me.TileGroup2.Items.Add(Me.TileItem8)
        Me.TileGroup2.Items.Add(Me.TileItem9)
        Me.TileGroup2.Name = "TileGroup2"
        Me.TileGroup2.Text = "Tools"
        '
        'TileItem1
        '
        Me.TileItem1.Id = 0
        Me.TileItem1.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItem1.Name = "TileItem1"
        Me.TileItem1.Text = "License Service About"
        '
        'TileItem2
        '
        Me.TileItem2.Id = 1
        Me.TileItem2.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItem2.Name = "TileItem2"
        Me.TileItem2.Text = "Secure USB"
        '
        'TileItem3
        '
        Me.TileItem3.Id = 2
        Me.TileItem3.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItem3.Name = "TileItem3"
        Me.TileItem3.Text = "Secure Recycle"
        '
        'TileItem4
        '
        Me.TileItem4.Enabled = False
        Me.TileItem4.Id = 3
        Me.TileItem4.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItem4.Name = "TileItem4"
        Me.TileItem4.Text = "Extra Tools"
        '
        'TileItem5
        '
        Me.TileItem5.Id = 4
        Me.TileItem5.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItem5.Name = "TileItem5"
        Me.TileItem5.Text = "Services"
        '
        'TileItem6
        '
        Me.TileItem6.Id = 5
        Me.TileItem6.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItem6.Name = "TileItem6"
        Me.TileItem6.Text = "System Information"
        '
        'TileItem7
        '
        Me.TileItem7.Id = 6
        Me.TileItem7.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItem7.Name = "TileItem7"
        Me.TileItem7.Text = "Task Manager"
        '
        'TileItem8
        '
        Me.TileItem8.Id = 7
        Me.TileItem8.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItem8.Name = "TileItem8"
        Me.TileItem8.Text = "Task Scheduler"
        '
        'TileItem9
        '
        Me.TileItem9.Id = 8
        Me.TileItem9.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItem9.Name = "TileItem9"
        Me.TileItem9.Text = "Windows Firewall"
        '
        'TabPage21
        '
        Me.TabPage21.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage21.Controls.Add(Me.buttonblue5)
        Me.TabPage21.Controls.Add(Me.FlatAlertBox6)
        Me.TabPage21.Location = New System.Drawing.Point(4, 34)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage21.Size = New System.Drawing.Size(978, 453)
        Me.TabPage21.TabIndex = 1
        Me.TabPage21.Text = "Red Apple"
        '
        'buttonblue5
        '
        Me.buttonblue5.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.buttonblue5.Location = New System.Drawing.Point(364, 200)
        Me.buttonblue5.Name = "buttonblue5"
        Me.buttonblue5.Rounded = False
        Me.buttonblue5.Size = New System.Drawing.Size(250, 40)
        Me.buttonblue5.TabIndex = 1
        Me.buttonblue5.Text = "Get Red Apple"
        '
        'FlatAlertBox6
        '
        Me.FlatAlertBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.FlatAlertBox6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatAlertBox6.kind = FlatAlertBox._Kind.Info
        Me.FlatAlertBox6.Location = New System.Drawing.Point(3, 3)
        Me.FlatAlertBox6.Name = "FlatAlertBox6"
        Me.FlatAlertBox6.Size = New System.Drawing.Size(972, 42)
        Me.FlatAlertBox6.TabIndex = 0
        Me.FlatAlertBox6.Text = "Red Apple, the web browser from Fenterio Software. Find out more or download it below."
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.TheEmpireTabcontrol1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 49)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(992, 497)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Help"
        '
        'TheEmpireTabcontrol1
        '
        Me.TheEmpireTabcontrol1.Controls.Add(Me.TabPage17)
        Me.TheEmpireTabcontrol1.Controls.Add(Me.TabPage24)
        Me.TheEmpireTabcontrol1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TheEmpireTabcontrol1.Location = New System.Drawing.Point(3, 3)
        Me.TheEmpireTabcontrol1.Name = "TheEmpireTabcontrol1"
        Me.TheEmpireTabcontrol1.SelectedIndex = 0
        Me.TheEmpireTabcontrol1.Size = New System.Drawing.Size(986, 491)
        Me.TheEmpireTabcontrol1.TabIndex = 0
        '
        'TabPage17
        '
        Me.TabPage17.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage17.Controls.Add(Me.GroupPanelBox1)
        Me.TabPage17.Location = New System.Drawing.Point(4, 4)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage17.Size = New System.Drawing.Size(978, 483)
        Me.TabPage17.TabIndex = 0
        Me.TabPage17.Text = "Scans"
        '
        'TabPage24
        '
        Me.TabPage24.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage24.Controls.Add(Me.GroupPanelBox2)
        Me.TabPage24.Location = New System.Drawing.Point(4, 4)
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage24.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage24.Size = New System.Drawing.Size(978, 483)
        Me.TabPage24.TabIndex = 1
        Me.TabPage24.Text = "Real Time Detection"
        '
        'GroupPanelBox1
        '
        Me.GroupPanelBox1.Controls.Add(Me.FlatLabel15)
        Me.GroupPanelBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanelBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupPanelBox1.Name = "GroupPanelBox1"
        Me.GroupPanelBox1.Size = New System.Drawing.Size(972, 477)
        Me.GroupPanelBox1.TabIndex = 0
        Me.GroupPanelBox1.Text = "Scans"
        '
        'FlatLabel15
        '
        Me.FlatLabel15.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel15.ForeColor = System.Drawing.Color.White
        Me.FlatLabel15.Location = New System.Drawing.Point(15, 45)
        Me.FlatLabel15.Name = "FlatLabel15"
        Me.FlatLabel15.Size = New System.Drawing.Size(940, 200)
        Me.FlatLabel15.TabIndex = 0
        Me.FlatLabel15.Text = "Every scan lists the files in its folders and checks each one against the Raven Security virus database (viruslist.dat) by its MD5 signature. Quick, Full, Special, Rootkit and Target Scan are free; Rocket, Library, Speed, .NET and Layer Scan come with a subscription. Files that match are shown and added to the Quarantine, where you can delete them. Every scan is written to the log file (View Log File on the Dashboard)."
        '
        'GroupPanelBox2
        '
        Me.GroupPanelBox2.Controls.Add(Me.FlatLabel16)
        Me.GroupPanelBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanelBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupPanelBox2.Name = "GroupPanelBox2"
        Me.GroupPanelBox2.Size = New System.Drawing.Size(972, 477)
        Me.GroupPanelBox2.TabIndex = 0
        Me.GroupPanelBox2.Text = "Real Time Detection"
        '
        'FlatLabel16
        '
        Me.FlatLabel16.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatLabel16.ForeColor = System.Drawing.Color.White
        Me.FlatLabel16.Location = New System.Drawing.Point(15, 45)
        Me.FlatLabel16.Name = "FlatLabel16"
        Me.FlatLabel16.Size = New System.Drawing.Size(940, 200)
        Me.FlatLabel16.TabIndex = 0
        Me.FlatLabel16.Text = "Real time detection checks every file that is created, changed, renamed or deleted while Raven Security runs against the virus database. Turn it on or off with the switch on the Dashboard."
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.ButtonBlue2)
        Me.TabPage5.Controls.Add(Me.GenesisHeader7)
        Me.TabPage5.Controls.Add(Me.ButtonBlue1)
        Me.TabPage5.Controls.Add(Me.GenesisHeader6)
        Me.TabPage5.Location = New System.Drawing.Point(4, 49)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(992, 497)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Updates"
        '
        'ButtonBlue2
        '
        Me.ButtonBlue2.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ButtonBlue2.Location = New System.Drawing.Point(20, 177)
        Me.ButtonBlue2.Name = "ButtonBlue2"
        Me.ButtonBlue2.Size = New System.Drawing.Size(260, 35)
        Me.ButtonBlue2.TabIndex = 0
        Me.ButtonBlue2.Text = "Check For Database Update"
        '
        'GenesisHeader7
        '
        Me.GenesisHeader7.Location = New System.Drawing.Point(3, 120)
        Me.GenesisHeader7.Name = "GenesisHeader7"
        Me.GenesisHeader7.Size = New System.Drawing.Size(986, 40)
        Me.GenesisHeader7.TabIndex = 1
        Me.GenesisHeader7.Text = "Database Update"
        '
        'ButtonBlue1
        '
        Me.ButtonBlue1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ButtonBlue1.Location = New System.Drawing.Point(20, 60)
        Me.ButtonBlue1.Name = "ButtonBlue1"
        Me.ButtonBlue1.Size = New System.Drawing.Size(260, 35)
        Me.ButtonBlue1.TabIndex = 2
        Me.ButtonBlue1.Text = "Check For Program Update"
        '
        'GenesisHeader6
        '
        Me.GenesisHeader6.Location = New System.Drawing.Point(3, 3)
        Me.GenesisHeader6.Name = "GenesisHeader6"
        Me.GenesisHeader6.Size = New System.Drawing.Size(986, 40)
        Me.GenesisHeader6.TabIndex = 3
        Me.GenesisHeader6.Text = "Program Update"
        '
        'TabPage22
        '
        Me.TabPage22.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage22.Controls.Add(Me.ButtonBlue4)
        Me.TabPage22.Controls.Add(Me.NotificationBox15)
        Me.TabPage22.Controls.Add(Me.GenesisHeader5)
        Me.TabPage22.Location = New System.Drawing.Point(4, 49)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage22.Size = New System.Drawing.Size(992, 497)
        Me.TabPage22.TabIndex = 5
        Me.TabPage22.Text = "About"
        '
        'ButtonBlue4
        '
        Me.ButtonBlue4.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ButtonBlue4.Location = New System.Drawing.Point(20, 150)
        Me.ButtonBlue4.Name = "ButtonBlue4"
        Me.ButtonBlue4.Size = New System.Drawing.Size(260, 35)
        Me.ButtonBlue4.TabIndex = 0
        Me.ButtonBlue4.Text = "License Service About"
        '
        'NotificationBox15
        '
        Me.NotificationBox15.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.NotificationBox15.ForeColor = System.Drawing.Color.White
        Me.NotificationBox15.Location = New System.Drawing.Point(3, 50)
        Me.NotificationBox15.Name = "NotificationBox15"
        Me.NotificationBox15.NotificationType = NotificationBox.Type.Notice
        Me.NotificationBox15.RoundedCorners = False
        Me.NotificationBox15.ShowCloseButton = False
        Me.NotificationBox15.ShowNotificationBox = True
        Me.NotificationBox15.Size = New System.Drawing.Size(986, 83)
        Me.NotificationBox15.TabIndex = 1
        Me.NotificationBox15.Text = "Raven Security reads your edition from its license file (License\licx.database.raven) when it starts. Subscription keys are activated under Dashboard, Account and Subscriptions."
        '
        'GenesisHeader5
        '
        Me.GenesisHeader5.Dock = System.Windows.Forms.DockStyle.Top
        Me.GenesisHeader5.Location = New System.Drawing.Point(3, 3)
        Me.GenesisHeader5.Name = "GenesisHeader5"
        Me.GenesisHeader5.Size = New System.Drawing.Size(986, 40)
        Me.GenesisHeader5.TabIndex = 2
        Me.GenesisHeader5.Text = "About Raven Security"
        '
        'TabPage23
        '
        Me.TabPage23.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage23.Controls.Add(Me.GroupDropBox6)
        Me.TabPage23.Controls.Add(Me.GenesisHeader8)
        Me.TabPage23.Location = New System.Drawing.Point(4, 49)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage23.Size = New System.Drawing.Size(992, 497)
        Me.TabPage23.TabIndex = 6
        Me.TabPage23.Text = "Other Products"
        '
        'GroupDropBox6
        '
        Me.GroupDropBox6.Checked = True
        Me.GroupDropBox6.Controls.Add(Me.FlatButton23)
        Me.GroupDropBox6.Controls.Add(Me.FlatButton22)
        Me.GroupDropBox6.Controls.Add(Me.FlatButton21)
        Me.GroupDropBox6.Controls.Add(Me.FlatButton20)
        Me.GroupDropBox6.Controls.Add(Me.FlatButton19)
        Me.GroupDropBox6.Controls.Add(Me.FlatButton12)
        Me.GroupDropBox6.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GroupDropBox6.Location = New System.Drawing.Point(20, 60)
        Me.GroupDropBox6.MinimumSize = New System.Drawing.Size(5, 30)
        Me.GroupDropBox6.Name = "GroupDropBox6"
        Me.GroupDropBox6.NoRounding = True
        Me.GroupDropBox6.OpenSize = New System.Drawing.Size(950, 200)
        Me.GroupDropBox6.Size = New System.Drawing.Size(950, 200)
        Me.GroupDropBox6.TabIndex = 0
        Me.GroupDropBox6.Text = "Other products we recommend"
        '
        'FlatButton12
        '
        Me.FlatButton12.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton12.Location = New System.Drawing.Point(20, 45)
        Me.FlatButton12.Name = "FlatButton12"
        Me.FlatButton12.Rounded = False
        Me.FlatButton12.Size = New System.Drawing.Size(440, 40)
        Me.FlatButton12.TabIndex = 0
        Me.FlatButton12.Text = "Avast Antivirus"
        '
        'FlatButton19
        '
        Me.FlatButton19.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton19.Location = New System.Drawing.Point(490, 45)
        Me.FlatButton19.Name = "FlatButton19"
        Me.FlatButton19.Rounded = False
        Me.FlatButton19.Size = New System.Drawing.Size(440, 40)
        Me.FlatButton19.TabIndex = 1
        Me.FlatButton19.Text = "Malwarebytes"
        '
        'FlatButton20
        '
        Me.FlatButton20.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton20.Location = New System.Drawing.Point(20, 95)
        Me.FlatButton20.Name = "FlatButton20"
        Me.FlatButton20.Rounded = False
        Me.FlatButton20.Size = New System.Drawing.Size(440, 40)
        Me.FlatButton20.TabIndex = 2
        Me.FlatButton20.Text = "CCleaner"
        '
        'FlatButton21
        '
        Me.FlatButton21.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton21.Location = New System.Drawing.Point(490, 95)
        Me.FlatButton21.Name = "FlatButton21"
        Me.FlatButton21.Rounded = False
        Me.FlatButton21.Size = New System.Drawing.Size(440, 40)
        Me.FlatButton21.TabIndex = 3
        Me.FlatButton21.Text = "IObit"
        '
        'FlatButton22
        '
        Me.FlatButton22.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton22.Location = New System.Drawing.Point(20, 145)
        Me.FlatButton22.Name = "FlatButton22"
        Me.FlatButton22.Rounded = False
        Me.FlatButton22.Size = New System.Drawing.Size(440, 40)
        Me.FlatButton22.TabIndex = 4
        Me.FlatButton22.Text = "Red Apple Browser"
        '
        'FlatButton23
        '
        Me.FlatButton23.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton23.Location = New System.Drawing.Point(490, 145)
        Me.FlatButton23.Name = "FlatButton23"
        Me.FlatButton23.Rounded = False
        Me.FlatButton23.Size = New System.Drawing.Size(440, 40)
        Me.FlatButton23.TabIndex = 5
        Me.FlatButton23.Text = "Notepad++"
        '
        'GenesisHeader8
        '
        Me.GenesisHeader8.Dock = System.Windows.Forms.DockStyle.Top
        Me.GenesisHeader8.Location = New System.Drawing.Point(3, 3)
        Me.GenesisHeader8.Name = "GenesisHeader8"
        Me.GenesisHeader8.Size = New System.Drawing.Size(986, 40)
        Me.GenesisHeader8.TabIndex = 1
        Me.GenesisHeader8.Text = "Other Products"
        '
        'ListBox3 (the real time detection list, under its toggle on the Welcome tab)
        '
        Me.TabPage6.Controls.Add(Me.ListBox3)
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.ItemHeight = 21
        Me.ListBox3.Location = New System.Drawing.Point(6, 45)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(300, 340)
        Me.ListBox3.TabIndex = 10
        '
        'FlatMini1
        '
        Me.FlatMini1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlatMini1.Location = New System.Drawing.Point(946, 13)
        Me.FlatMini1.Name = "FlatMini1"
        Me.FlatMini1.Size = New System.Drawing.Size(18, 18)
        Me.FlatMini1.TabIndex = 4
        Me.FlatMini1.Text = "FlatMini1"
        '
        'FlatClose1
        '
        Me.FlatClose1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlatClose1.Location = New System.Drawing.Point(970, 13)
        Me.FlatClose1.Name = "FlatClose1"
        Me.FlatClose1.Size = New System.Drawing.Size(18, 18)
        Me.FlatClose1.TabIndex = 3
        Me.FlatClose1.Text = "FlatClose1"
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 21
        Me.ListBox2.Location = New System.Drawing.Point(640, 0)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(120, 88)
        Me.ListBox2.TabIndex = 2
        Me.ListBox2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Location = New System.Drawing.Point(12, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'Timer2
        '
        Me.Timer2.Interval = 100
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.FormSkin1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Raven Security"
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MetroContextMenuSimple1.ResumeLayout(False)
        CType(Me.Quicksc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FormSkin1.ResumeLayout(False)
        Me.FormSkin1.PerformLayout()
        Me.FlatTabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.FlatTabControl2.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.FlatTabControl3.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        CType(Me.AxShockwaveFlash2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage11.ResumeLayout(False)
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.FlatTabControl4.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        CType(Me.FeaturePicturebox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage13.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GenesisGroupBox1.ResumeLayout(False)
        Me.GroupDropBox2.ResumeLayout(False)
        Me.GroupDropBox2.PerformLayout()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BronzePicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage14.ResumeLayout(False)
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GenesisGroupBox2.ResumeLayout(False)
        Me.GroupDropBox3.ResumeLayout(False)
        Me.GroupDropBox3.PerformLayout()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SilverPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage15.ResumeLayout(False)
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GenesisGroupBox3.ResumeLayout(False)
        Me.GroupDropBox4.ResumeLayout(False)
        Me.GroupDropBox4.PerformLayout()
        CType(Me.PictureBox50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoldPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage16.ResumeLayout(False)
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GenesisGroupBox4.ResumeLayout(False)
        Me.GroupDropBox5.ResumeLayout(False)
        Me.GroupDropBox5.PerformLayout()
        CType(Me.PictureBox52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiamondPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.FlatTabControl5.ResumeLayout(False)
        Me.TabPage18.ResumeLayout(False)
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage19.ResumeLayout(False)
        Me.FlatGroupBox1.ResumeLayout(False)
        Me.FlatGroupBox1.PerformLayout()
        CType(Me.settingsanimate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.caution, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.good, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.scan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.FlatTabControl6.ResumeLayout(False)
        Me.TabPage20.ResumeLayout(False)
        Me.TabPage21.ResumeLayout(False)
        CType(Me.PictureBox53, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TheEmpireTabcontrol1.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        Me.GroupPanelBox1.ResumeLayout(False)
        Me.TabPage24.ResumeLayout(False)
        Me.GroupPanelBox2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage22.ResumeLayout(False)
        Me.TheEmpireGroupBox1.ResumeLayout(False)
        Me.TabPage23.ResumeLayout(False)
        Me.GroupDropBox6.ResumeLayout(False)
        CType(Me.PictureBox59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseRavenSecurityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
