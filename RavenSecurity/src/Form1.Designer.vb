Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        Me.Time = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MetroContextMenuSimple1 = New MetroControls.MetroContextMenuSimple()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseRavenSecurityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.netw = New System.Windows.Forms.Timer(Me.components)
        Me.sch = New System.Windows.Forms.Timer(Me.components)
        Me.q = New System.Windows.Forms.Timer(Me.components)
        Me.isbusy = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.cust = New System.ComponentModel.BackgroundWorker()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.full = New System.ComponentModel.BackgroundWorker()
        Me.quick = New System.ComponentModel.BackgroundWorker()
        Me.f = New System.Windows.Forms.Timer(Me.components)
        Me.b = New System.Windows.Forms.Timer(Me.components)
        Me.Quicksc = New System.IO.FileSystemWatcher()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GalleryControlGallery1 = New DevExpress.XtraBars.Ribbon.Gallery.GalleryControlGallery()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.FormSkin1 = New Raven_Security.FormSkin()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.Labellastreal = New System.Windows.Forms.Label()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.FlatTabControl1 = New Raven_Security.FlatTabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.FlatTabControl2 = New Raven_Security.FlatTabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.FlatLabel14 = New Raven_Security.FlatLabel()
        Me.FlatToggle1 = New Raven_Security.FlatToggle()
        Me.FlatButton13 = New Raven_Security.FlatButton()
        Me.GenesisProgressBar1 = New Raven_Security.GenesisProgressBar()
        Me.FlatLabel6 = New Raven_Security.FlatLabel()
        Me.FlatButton11 = New Raven_Security.FlatButton()
        Me.FlatLabel1 = New Raven_Security.FlatLabel()
        Me.FlatButton1 = New Raven_Security.FlatButton()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.FlatTabControl3 = New Raven_Security.FlatTabControl()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.FlatButton2 = New Raven_Security.FlatButton()
        Me.AxShockwaveFlash1 = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.FlatButton3 = New Raven_Security.FlatButton()
        Me.AxShockwaveFlash2 = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.offertextbox = New Raven_Security.FlatTextBox()
        Me.offerbutton = New Raven_Security.FlatButton()
        Me.offeralert = New Raven_Security.FlatAlertBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.FlatTabControl4 = New Raven_Security.FlatTabControl()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.ButtonBlue3 = New Raven_Security.ButtonBlue()
        Me.GenesisTextbox1 = New Raven_Security.GenesisTextbox()
        Me.FeatureListbox = New System.Windows.Forms.ListBox()
        Me.FeaturePurchesButton = New Raven_Security.FlatButton()
        Me.FeaturePicturebox = New System.Windows.Forms.PictureBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel13 = New Raven_Security.FlatLabel()
        Me.FlatLabel8 = New Raven_Security.FlatLabel()
        Me.FlatLabel7 = New Raven_Security.FlatLabel()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.GenesisGroupBox1 = New Raven_Security.GenesisGroupBox()
        Me.GroupDropBox2 = New Raven_Security.GroupDropBox()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel21 = New Raven_Security.FlatLabel()
        Me.FlatLabel22 = New Raven_Security.FlatLabel()
        Me.FlatLabel19 = New Raven_Security.FlatLabel()
        Me.FlatLabel20 = New Raven_Security.FlatLabel()
        Me.FlatLabel18 = New Raven_Security.FlatLabel()
        Me.FlatLabel17 = New Raven_Security.FlatLabel()
        Me.BronzePurchaseButton = New Raven_Security.FlatButton()
        Me.BronzePicture = New System.Windows.Forms.PictureBox()
        Me.NotificationBox6 = New Raven_Security.NotificationBox()
        Me.FlatAlertBox1 = New Raven_Security.FlatAlertBox()
        Me.GenesisHeader1 = New Raven_Security.GenesisHeader()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.FlatAlertBox2 = New Raven_Security.FlatAlertBox()
        Me.GenesisHeader2 = New Raven_Security.GenesisHeader()
        Me.GenesisGroupBox2 = New Raven_Security.GenesisGroupBox()
        Me.GroupDropBox3 = New Raven_Security.GroupDropBox()
        Me.PictureBox31 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel30 = New Raven_Security.FlatLabel()
        Me.PictureBox30 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel29 = New Raven_Security.FlatLabel()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        Me.PictureBox28 = New System.Windows.Forms.PictureBox()
        Me.PictureBox29 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel23 = New Raven_Security.FlatLabel()
        Me.FlatLabel24 = New Raven_Security.FlatLabel()
        Me.FlatLabel25 = New Raven_Security.FlatLabel()
        Me.FlatLabel26 = New Raven_Security.FlatLabel()
        Me.FlatLabel27 = New Raven_Security.FlatLabel()
        Me.FlatLabel28 = New Raven_Security.FlatLabel()
        Me.SilverPurchaseButton = New Raven_Security.FlatButton()
        Me.SilverPicture = New System.Windows.Forms.PictureBox()
        Me.NotificationBox7 = New Raven_Security.NotificationBox()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.FlatAlertBox3 = New Raven_Security.FlatAlertBox()
        Me.GenesisHeader3 = New Raven_Security.GenesisHeader()
        Me.GenesisGroupBox3 = New Raven_Security.GenesisGroupBox()
        Me.GroupDropBox4 = New Raven_Security.GroupDropBox()
        Me.PictureBox50 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel49 = New Raven_Security.FlatLabel()
        Me.PictureBox40 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel39 = New Raven_Security.FlatLabel()
        Me.PictureBox32 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel31 = New Raven_Security.FlatLabel()
        Me.PictureBox33 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel32 = New Raven_Security.FlatLabel()
        Me.PictureBox34 = New System.Windows.Forms.PictureBox()
        Me.PictureBox35 = New System.Windows.Forms.PictureBox()
        Me.PictureBox36 = New System.Windows.Forms.PictureBox()
        Me.PictureBox37 = New System.Windows.Forms.PictureBox()
        Me.PictureBox38 = New System.Windows.Forms.PictureBox()
        Me.PictureBox39 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel33 = New Raven_Security.FlatLabel()
        Me.FlatLabel34 = New Raven_Security.FlatLabel()
        Me.FlatLabel35 = New Raven_Security.FlatLabel()
        Me.FlatLabel36 = New Raven_Security.FlatLabel()
        Me.FlatLabel37 = New Raven_Security.FlatLabel()
        Me.FlatLabel38 = New Raven_Security.FlatLabel()
        Me.GoldPurchaseButton = New Raven_Security.FlatButton()
        Me.GoldPicture = New System.Windows.Forms.PictureBox()
        Me.NotificationBox8 = New Raven_Security.NotificationBox()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.FlatAlertBox4 = New Raven_Security.FlatAlertBox()
        Me.GenesisHeader4 = New Raven_Security.GenesisHeader()
        Me.GenesisGroupBox4 = New Raven_Security.GenesisGroupBox()
        Me.GroupDropBox5 = New Raven_Security.GroupDropBox()
        Me.PictureBox52 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel51 = New Raven_Security.FlatLabel()
        Me.PictureBox41 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel40 = New Raven_Security.FlatLabel()
        Me.PictureBox42 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel41 = New Raven_Security.FlatLabel()
        Me.PictureBox43 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel42 = New Raven_Security.FlatLabel()
        Me.PictureBox44 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel43 = New Raven_Security.FlatLabel()
        Me.PictureBox45 = New System.Windows.Forms.PictureBox()
        Me.PictureBox46 = New System.Windows.Forms.PictureBox()
        Me.PictureBox47 = New System.Windows.Forms.PictureBox()
        Me.PictureBox48 = New System.Windows.Forms.PictureBox()
        Me.PictureBox49 = New System.Windows.Forms.PictureBox()
        Me.PictureBox51 = New System.Windows.Forms.PictureBox()
        Me.FlatLabel44 = New Raven_Security.FlatLabel()
        Me.FlatLabel45 = New Raven_Security.FlatLabel()
        Me.FlatLabel46 = New Raven_Security.FlatLabel()
        Me.FlatLabel47 = New Raven_Security.FlatLabel()
        Me.FlatLabel48 = New Raven_Security.FlatLabel()
        Me.FlatLabel50 = New Raven_Security.FlatLabel()
        Me.DiamondPurchaseButton = New Raven_Security.FlatButton()
        Me.DiamondPicture = New System.Windows.Forms.PictureBox()
        Me.NotificationBox9 = New Raven_Security.NotificationBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.FlatTabControl5 = New Raven_Security.FlatTabControl()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.TheEmpireButton6 = New Raven_Security.TheEmpireButton()
        Me.TheEmpireButton7 = New Raven_Security.TheEmpireButton()
        Me.TheEmpireButton8 = New Raven_Security.TheEmpireButton()
        Me.TheEmpireButton9 = New Raven_Security.TheEmpireButton()
        Me.TheEmpireButton10 = New Raven_Security.TheEmpireButton()
        Me.GenesisProgressBar7 = New Raven_Security.GenesisProgressBar()
        Me.GenesisProgressBar8 = New Raven_Security.GenesisProgressBar()
        Me.GenesisProgressBar9 = New Raven_Security.GenesisProgressBar()
        Me.GenesisProgressBar10 = New Raven_Security.GenesisProgressBar()
        Me.GenesisProgressBar11 = New Raven_Security.GenesisProgressBar()
        Me.TheEmpireCheckbox11 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox12 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox13 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox14 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox15 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox16 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox17 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox18 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox19 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox20 = New Raven_Security.TheEmpireCheckbox()
        Me.NotificationBox10 = New Raven_Security.NotificationBox()
        Me.NotificationBox11 = New Raven_Security.NotificationBox()
        Me.NotificationBox12 = New Raven_Security.NotificationBox()
        Me.NotificationBox13 = New Raven_Security.NotificationBox()
        Me.NotificationBox14 = New Raven_Security.NotificationBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.FlatButton14 = New Raven_Security.FlatButton()
        Me.FlatButton15 = New Raven_Security.FlatButton()
        Me.FlatButton16 = New Raven_Security.FlatButton()
        Me.FlatButton17 = New Raven_Security.FlatButton()
        Me.FlatButton18 = New Raven_Security.FlatButton()
        Me.TheEmpireButton5 = New Raven_Security.TheEmpireButton()
        Me.TheEmpireButton4 = New Raven_Security.TheEmpireButton()
        Me.TheEmpireButton3 = New Raven_Security.TheEmpireButton()
        Me.TheEmpireButton2 = New Raven_Security.TheEmpireButton()
        Me.TheEmpireButton1 = New Raven_Security.TheEmpireButton()
        Me.GenesisProgressBar6 = New Raven_Security.GenesisProgressBar()
        Me.GenesisProgressBar5 = New Raven_Security.GenesisProgressBar()
        Me.GenesisProgressBar4 = New Raven_Security.GenesisProgressBar()
        Me.GenesisProgressBar3 = New Raven_Security.GenesisProgressBar()
        Me.GenesisProgressBar2 = New Raven_Security.GenesisProgressBar()
        Me.TheEmpireCheckbox9 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox10 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox7 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox8 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox5 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox6 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox3 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox4 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox2 = New Raven_Security.TheEmpireCheckbox()
        Me.TheEmpireCheckbox1 = New Raven_Security.TheEmpireCheckbox()
        Me.NotificationBox5 = New Raven_Security.NotificationBox()
        Me.NotificationBox4 = New Raven_Security.NotificationBox()
        Me.NotificationBox3 = New Raven_Security.NotificationBox()
        Me.NotificationBox2 = New Raven_Security.NotificationBox()
        Me.NotificationBox1 = New Raven_Security.NotificationBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.FlatButton8 = New Raven_Security.FlatButton()
        Me.FlatButton7 = New Raven_Security.FlatButton()
        Me.FlatButton6 = New Raven_Security.FlatButton()
        Me.FlatButton5 = New Raven_Security.FlatButton()
        Me.FlatButton4 = New Raven_Security.FlatButton()
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.FlatGroupBox1 = New Raven_Security.FlatGroupBox()
        Me.FlatProgressBar1 = New Raven_Security.GenesisProgressBar()
        Me.settingsanimate = New System.Windows.Forms.PictureBox()
        Me.FlatButton9 = New Raven_Security.FlatButton()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.FlatLabel9 = New Raven_Security.FlatLabel()
        Me.FlatLabel12 = New Raven_Security.FlatLabel()
        Me.FlatLabel5 = New Raven_Security.FlatLabel()
        Me.FlatTextBox1 = New Raven_Security.FlatTextBox()
        Me.notifyscan = New Raven_Security.NotificationBox()
        Me.caution = New System.Windows.Forms.PictureBox()
        Me.bad = New System.Windows.Forms.PictureBox()
        Me.good = New System.Windows.Forms.PictureBox()
        Me.scan = New System.Windows.Forms.PictureBox()
        Me.FlatLabel10 = New Raven_Security.FlatLabel()
        Me.FlatLabel11 = New Raven_Security.FlatLabel()
        Me.detected = New Raven_Security.FlatLabel()
        Me.total = New Raven_Security.FlatLabel()
        Me.files = New Raven_Security.FlatLabel()
        Me.FlatLabel4 = New Raven_Security.FlatLabel()
        Me.FlatLabel3 = New Raven_Security.FlatLabel()
        Me.FlatLabel2 = New Raven_Security.FlatLabel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.FlatTabControl6 = New Raven_Security.FlatTabControl()
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.TileControl1 = New DevExpress.XtraEditors.TileControl()
        Me.TileGroup2 = New DevExpress.XtraEditors.TileGroup()
        Me.TileItem1 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem2 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem3 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem4 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem5 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem6 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem7 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem8 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem9 = New DevExpress.XtraEditors.TileItem()
        Me.TabPage21 = New System.Windows.Forms.TabPage()
        Me.buttonblue5 = New Raven_Security.FlatButton()
        Me.PictureBox53 = New System.Windows.Forms.PictureBox()
        Me.FlatAlertBox6 = New Raven_Security.FlatAlertBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TheEmpireTabcontrol1 = New Raven_Security.TheEmpireTabcontrol()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.GroupPanelBox1 = New Raven_Security.GroupPanelBox()
        Me.FlatLabel15 = New Raven_Security.FlatLabel()
        Me.TabPage24 = New System.Windows.Forms.TabPage()
        Me.GroupPanelBox2 = New Raven_Security.GroupPanelBox()
        Me.FlatLabel16 = New Raven_Security.FlatLabel()
        Me.FlatTextBox2 = New Raven_Security.FlatTextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GenesisHeader7 = New Raven_Security.GenesisHeader()
        Me.GenesisHeader6 = New Raven_Security.GenesisHeader()
        Me.ButtonBlue2 = New Raven_Security.ButtonBlue()
        Me.ButtonBlue1 = New Raven_Security.ButtonBlue()
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.TheEmpireGroupBox1 = New Raven_Security.TheEmpireGroupBox()
        Me.GenesisFlatLabel2 = New Raven_Security.GenesisFlatLabel()
        Me.GenesisFlatLabel1 = New Raven_Security.GenesisFlatLabel()
        Me.MetroTracker1 = New MetroControls.MetroTracker()
        Me.NotificationBox21 = New Raven_Security.NotificationBox()
        Me.ValleyButton1 = New Raven_Security.ValleyButton()
        Me.NotificationBox20 = New Raven_Security.NotificationBox()
        Me.GroupDropBox1 = New Raven_Security.GroupDropBox()
        Me.NotificationBox19 = New Raven_Security.NotificationBox()
        Me.FlatButton10 = New Raven_Security.FlatButton()
        Me.FlatAlertBox5 = New Raven_Security.FlatAlertBox()
        Me.NotificationBox18 = New Raven_Security.NotificationBox()
        Me.GenesisTextbox2 = New Raven_Security.GenesisTextbox()
        Me.GenesisButton1 = New Raven_Security.GenesisButton()
        Me.NotificationBox17 = New Raven_Security.NotificationBox()
        Me.NotificationBox16 = New Raven_Security.NotificationBox()
        Me.GenesisHeader5 = New Raven_Security.GenesisHeader()
        Me.NotificationBox15 = New Raven_Security.NotificationBox()
        Me.ButtonBlue4 = New Raven_Security.ButtonBlue()
        Me.TabPage23 = New System.Windows.Forms.TabPage()
        Me.GroupDropBox6 = New Raven_Security.GroupDropBox()
        Me.FlatButton23 = New Raven_Security.FlatButton()
        Me.FlatAlertBox12 = New Raven_Security.FlatAlertBox()
        Me.PictureBox59 = New System.Windows.Forms.PictureBox()
        Me.FlatButton22 = New Raven_Security.FlatButton()
        Me.FlatAlertBox11 = New Raven_Security.FlatAlertBox()
        Me.PictureBox58 = New System.Windows.Forms.PictureBox()
        Me.FlatButton21 = New Raven_Security.FlatButton()
        Me.FlatAlertBox10 = New Raven_Security.FlatAlertBox()
        Me.PictureBox57 = New System.Windows.Forms.PictureBox()
        Me.FlatButton20 = New Raven_Security.FlatButton()
        Me.FlatAlertBox9 = New Raven_Security.FlatAlertBox()
        Me.PictureBox56 = New System.Windows.Forms.PictureBox()
        Me.FlatButton19 = New Raven_Security.FlatButton()
        Me.FlatAlertBox8 = New Raven_Security.FlatAlertBox()
        Me.PictureBox55 = New System.Windows.Forms.PictureBox()
        Me.FlatButton12 = New Raven_Security.FlatButton()
        Me.FlatAlertBox7 = New Raven_Security.FlatAlertBox()
        Me.PictureBox54 = New System.Windows.Forms.PictureBox()
        Me.GenesisHeader8 = New Raven_Security.GenesisHeader()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.FlatMini1 = New Raven_Security.FlatMini()
        Me.FlatClose1 = New Raven_Security.FlatClose()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MetroContextMenuSimple1.SuspendLayout()
        CType(Me.Quicksc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FormSkin1.SuspendLayout()
        Me.FlatTabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.FlatTabControl2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.FlatTabControl3.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        CType(Me.AxShockwaveFlash2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage11.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        Me.FlatTabControl4.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        CType(Me.FeaturePicturebox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage13.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GenesisGroupBox1.SuspendLayout()
        Me.GroupDropBox2.SuspendLayout()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BronzePicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage14.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GenesisGroupBox2.SuspendLayout()
        Me.GroupDropBox3.SuspendLayout()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SilverPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage15.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GenesisGroupBox3.SuspendLayout()
        Me.GroupDropBox4.SuspendLayout()
        CType(Me.PictureBox50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoldPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage16.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GenesisGroupBox4.SuspendLayout()
        Me.GroupDropBox5.SuspendLayout()
        CType(Me.PictureBox52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiamondPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.FlatTabControl5.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage19.SuspendLayout()
        Me.FlatGroupBox1.SuspendLayout()
        CType(Me.settingsanimate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.caution, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.good, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.FlatTabControl6.SuspendLayout()
        Me.TabPage20.SuspendLayout()
        Me.TabPage21.SuspendLayout()
        CType(Me.PictureBox53, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TheEmpireTabcontrol1.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.GroupPanelBox1.SuspendLayout()
        Me.TabPage24.SuspendLayout()
        Me.GroupPanelBox2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage22.SuspendLayout()
        Me.TheEmpireGroupBox1.SuspendLayout()
        Me.TabPage23.SuspendLayout()
        Me.GroupDropBox6.SuspendLayout()
        CType(Me.PictureBox59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = True
        Me.FileSystemWatcher1.IncludeSubdirectories = True
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipText = "Raven Security"
        Me.NotifyIcon1.BalloonTipTitle = "Raven Security"
        Me.NotifyIcon1.ContextMenuStrip = Me.MetroContextMenuSimple1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Raven Security"
        Me.NotifyIcon1.Visible = True
        '
        'MetroContextMenuSimple1
        '
        Me.MetroContextMenuSimple1.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.MetroContextMenuSimple1.ForeColor = System.Drawing.Color.White
        Me.MetroContextMenuSimple1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.CloseRavenSecurityToolStripMenuItem})
        Me.MetroContextMenuSimple1.Name = "MetroContextMenuSimple1"
        Me.MetroContextMenuSimple1.Size = New System.Drawing.Size(220, 136)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(219, 22)
        Me.ToolStripMenuItem1.Text = "Scan (Quick)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = CType(resources.GetObject("ToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(219, 22)
        Me.ToolStripMenuItem2.Text = "Scan (Full)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(219, 22)
        Me.ToolStripMenuItem3.Text = "Scan (Rootkit)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(219, 22)
        Me.ToolStripMenuItem4.Text = "Check For Database Update"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = CType(resources.GetObject("ToolStripMenuItem5.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(219, 22)
        Me.ToolStripMenuItem5.Text = "Check For Program Update"
        '
        'CloseRavenSecurityToolStripMenuItem
        '
        Me.CloseRavenSecurityToolStripMenuItem.Image = CType(resources.GetObject("CloseRavenSecurityToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CloseRavenSecurityToolStripMenuItem.Name = "CloseRavenSecurityToolStripMenuItem"
        Me.CloseRavenSecurityToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.CloseRavenSecurityToolStripMenuItem.Text = "Close Raven Security"
        '
        'sch
        '
        Me.sch.Interval = 1000
        '
        'cust
        '
        Me.cust.WorkerReportsProgress = True
        Me.cust.WorkerSupportsCancellation = True
        '
        'full
        '
        Me.full.WorkerReportsProgress = True
        Me.full.WorkerSupportsCancellation = True
        '
        'quick
        '
        Me.quick.WorkerReportsProgress = True
        Me.quick.WorkerSupportsCancellation = True
        '
        'Quicksc
        '
        Me.Quicksc.EnableRaisingEvents = True
        Me.Quicksc.IncludeSubdirectories = True
        Me.Quicksc.Path = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
        Me.Quicksc.SynchronizingObject = Me
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "1417438188_296823.ico")
        Me.ImageList1.Images.SetKeyName(1, "1417438204_32417.ico")
        Me.ImageList1.Images.SetKeyName(2, "1417438227_10442.ico")
        Me.ImageList1.Images.SetKeyName(3, "1417438334_55121.ico")
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 118
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 127
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 119
        '
        'FormSkin1
        '
        Me.FormSkin1.BackColor = System.Drawing.Color.White
        Me.FormSkin1.BaseColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.FormSkin1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.FormSkin1.Controls.Add(Me.WebBrowser1)
        Me.FormSkin1.Controls.Add(Me.ProgressBar2)
        Me.FormSkin1.Controls.Add(Me.Labellastreal)
        Me.FormSkin1.Controls.Add(Me.ListBox4)
        Me.FormSkin1.Controls.Add(Me.ListBox1)
        Me.FormSkin1.Controls.Add(Me.FlatTabControl1)
        Me.FormSkin1.Controls.Add(Me.ListBox3)
        Me.FormSkin1.Controls.Add(Me.FlatMini1)
        Me.FormSkin1.Controls.Add(Me.FlatClose1)
        Me.FormSkin1.Controls.Add(Me.ListBox2)
        Me.FormSkin1.Controls.Add(Me.PictureBox1)
        Me.FormSkin1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormSkin1.FlatColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FormSkin1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FormSkin1.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.FormSkin1.HeaderMaximize = False
        Me.FormSkin1.Location = New System.Drawing.Point(0, 0)
        Me.FormSkin1.Name = "FormSkin1"
        Me.FormSkin1.Size = New System.Drawing.Size(1000, 600)
        Me.FormSkin1.TabIndex = 0
        Me.FormSkin1.Text = "Raven Security"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(245, 9)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(34, 35)
        Me.WebBrowser1.TabIndex = 13
        Me.WebBrowser1.Visible = False
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(732, 29)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(100, 23)
        Me.ProgressBar2.TabIndex = 12
        Me.ProgressBar2.Visible = False
        '
        'Labellastreal
        '
        Me.Labellastreal.AutoSize = True
        Me.Labellastreal.BackColor = System.Drawing.Color.ForestGreen
        Me.Labellastreal.Location = New System.Drawing.Point(229, 9)
        Me.Labellastreal.Name = "Labellastreal"
        Me.Labellastreal.Size = New System.Drawing.Size(10, 21)
        Me.Labellastreal.TabIndex = 11
        Me.Labellastreal.Text = vbCrLf
        Me.Labellastreal.Visible = False
        '
        'ListBox4
        '
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.ItemHeight = 21
        Me.ListBox4.Location = New System.Drawing.Point(900, 27)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(120, 88)
        Me.ListBox4.TabIndex = 9
        Me.ListBox4.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 21
        Me.ListBox1.Location = New System.Drawing.Point(880, 0)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(120, 88)
        Me.ListBox1.TabIndex = 6
        Me.ListBox1.Visible = False
        '
        'FlatTabControl1
        '
        Me.FlatTabControl1.ActiveColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatTabControl1.BaseColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.FlatTabControl1.Controls.Add(Me.TabPage1)
        Me.FlatTabControl1.Controls.Add(Me.TabPage2)
        Me.FlatTabControl1.Controls.Add(Me.TabPage3)
        Me.FlatTabControl1.Controls.Add(Me.TabPage4)
        Me.FlatTabControl1.Controls.Add(Me.TabPage5)
        Me.FlatTabControl1.Controls.Add(Me.TabPage22)
        Me.FlatTabControl1.Controls.Add(Me.TabPage23)
        Me.FlatTabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlatTabControl1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatTabControl1.ItemSize = New System.Drawing.Size(135, 45)
        Me.FlatTabControl1.Location = New System.Drawing.Point(0, 50)
        Me.FlatTabControl1.Name = "FlatTabControl1"
        Me.FlatTabControl1.SelectedIndex = 0
        Me.FlatTabControl1.Size = New System.Drawing.Size(1000, 550)
        Me.FlatTabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.FlatTabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.FlatTabControl2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 49)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(992, 497)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dashboard"
        '
        'FlatTabControl2
        '
        Me.FlatTabControl2.ActiveColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatTabControl2.BaseColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.FlatTabControl2.Controls.Add(Me.TabPage6)
        Me.FlatTabControl2.Controls.Add(Me.TabPage7)
        Me.FlatTabControl2.Controls.Add(Me.TabPage8)
        Me.FlatTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlatTabControl2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatTabControl2.ItemSize = New System.Drawing.Size(180, 30)
        Me.FlatTabControl2.Location = New System.Drawing.Point(3, 3)
        Me.FlatTabControl2.Name = "FlatTabControl2"
        Me.FlatTabControl2.SelectedIndex = 0
        Me.FlatTabControl2.Size = New System.Drawing.Size(986, 491)
        Me.FlatTabControl2.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.FlatTabControl2.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage6.BackgroundImage = CType(resources.GetObject("TabPage6.BackgroundImage"), System.Drawing.Image)
        Me.TabPage6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TabPage6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage6.Controls.Add(Me.FlatLabel14)
        Me.TabPage6.Controls.Add(Me.FlatToggle1)
        Me.TabPage6.Controls.Add(Me.FlatButton13)
        Me.TabPage6.Controls.Add(Me.GenesisProgressBar1)
        Me.TabPage6.Controls.Add(Me.FlatLabel6)
        Me.TabPage6.Controls.Add(Me.FlatButton11)
        Me.TabPage6.Controls.Add(Me.FlatLabel1)
        Me.TabPage6.Controls.Add(Me.FlatButton1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 34)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(978, 453)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Welcome!"
        '
        'FlatLabel14
        '
        Me.FlatLabel14.AutoSize = True
        Me.FlatLabel14.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel14.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatLabel14.ForeColor = System.Drawing.Color.White
        Me.FlatLabel14.Location = New System.Drawing.Point(88, 12)
        Me.FlatLabel14.Name = "FlatLabel14"
        Me.FlatLabel14.Size = New System.Drawing.Size(143, 21)
        Me.FlatLabel14.TabIndex = 7
        Me.FlatLabel14.Text = "Real time detection"
        '
        'FlatToggle1
        '
        Me.FlatToggle1.BackColor = System.Drawing.Color.Transparent
        Me.FlatToggle1.Checked = True
        Me.FlatToggle1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatToggle1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatToggle1.ForeColor = System.Drawing.Color.Black
        Me.FlatToggle1.Location = New System.Drawing.Point(6, 6)
        Me.FlatToggle1.Name = "FlatToggle1"
        Me.FlatToggle1.Options = Raven_Security.FlatToggle._Options.Style3
        Me.FlatToggle1.Size = New System.Drawing.Size(76, 33)
        Me.FlatToggle1.TabIndex = 6
        Me.FlatToggle1.Text = "FlatToggle1"
        '
        'FlatButton13
        '
        Me.FlatButton13.BackColor = System.Drawing.Color.Transparent
        Me.FlatButton13.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatButton13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatButton13.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton13.Location = New System.Drawing.Point(6, 401)
        Me.FlatButton13.Name = "FlatButton13"
        Me.FlatButton13.Rounded = False
        Me.FlatButton13.Size = New System.Drawing.Size(165, 22)
        Me.FlatButton13.TabIndex = 5
        Me.FlatButton13.Text = "View Log File"
        Me.FlatButton13.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'GenesisProgressBar1
        '
        Me.GenesisProgressBar1.Location = New System.Drawing.Point(177, 425)
        Me.GenesisProgressBar1.MainText = "0%"
        Me.GenesisProgressBar1.Maximum = 100
        Me.GenesisProgressBar1.Name = "GenesisProgressBar1"
        Me.GenesisProgressBar1.Showtext = True
        Me.GenesisProgressBar1.Size = New System.Drawing.Size(795, 22)
        Me.GenesisProgressBar1.TabIndex = 4
        Me.GenesisProgressBar1.Text = "0%"
        Me.GenesisProgressBar1.Value = 1
        '
        'FlatLabel6
        '
        Me.FlatLabel6.AutoSize = True
        Me.FlatLabel6.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel6.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatLabel6.ForeColor = System.Drawing.Color.White
        Me.FlatLabel6.Location = New System.Drawing.Point(325, 133)
        Me.FlatLabel6.Name = "FlatLabel6"
        Me.FlatLabel6.Size = New System.Drawing.Size(58, 21)
        Me.FlatLabel6.TabIndex = 3
        Me.FlatLabel6.Text = "<null>"
        '
        'FlatButton11
        '
        Me.FlatButton11.BackColor = System.Drawing.Color.Transparent
        Me.FlatButton11.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatButton11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatButton11.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton11.Location = New System.Drawing.Point(6, 425)
        Me.FlatButton11.Name = "FlatButton11"
        Me.FlatButton11.Rounded = False
        Me.FlatButton11.Size = New System.Drawing.Size(165, 22)
        Me.FlatButton11.TabIndex = 2
        Me.FlatButton11.Text = "Refresh Server Data?"
        Me.FlatButton11.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'FlatLabel1
        '
        Me.FlatLabel1.AutoSize = True
        Me.FlatLabel1.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.FlatLabel1.ForeColor = System.Drawing.Color.White
        Me.FlatLabel1.Location = New System.Drawing.Point(406, 217)
        Me.FlatLabel1.Name = "FlatLabel1"
        Me.FlatLabel1.Size = New System.Drawing.Size(166, 13)
        Me.FlatLabel1.TabIndex = 1
        Me.FlatLabel1.Text = "Try a Quick Scan to get started!"
        '
        'FlatButton1
        '
        Me.FlatButton1.BackColor = System.Drawing.Color.Transparent
        Me.FlatButton1.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatButton1.Font = New System.Drawing.Font("Segoe UI", 20.0!)
        Me.FlatButton1.Location = New System.Drawing.Point(323, 157)
        Me.FlatButton1.Name = "FlatButton1"
        Me.FlatButton1.Rounded = False
        Me.FlatButton1.Size = New System.Drawing.Size(332, 48)
        Me.FlatButton1.TabIndex = 0
        Me.FlatButton1.Text = "Quick Scan"
        Me.FlatButton1.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage7.Controls.Add(Me.FlatTabControl3)
        Me.TabPage7.Location = New System.Drawing.Point(4, 34)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(978, 453)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "News / Offers"
        '
        'FlatTabControl3
        '
        Me.FlatTabControl3.ActiveColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatTabControl3.BaseColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.FlatTabControl3.Controls.Add(Me.TabPage9)
        Me.FlatTabControl3.Controls.Add(Me.TabPage10)
        Me.FlatTabControl3.Controls.Add(Me.TabPage11)
        Me.FlatTabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlatTabControl3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatTabControl3.ItemSize = New System.Drawing.Size(200, 20)
        Me.FlatTabControl3.Location = New System.Drawing.Point(3, 3)
        Me.FlatTabControl3.Name = "FlatTabControl3"
        Me.FlatTabControl3.SelectedIndex = 0
        Me.FlatTabControl3.Size = New System.Drawing.Size(972, 447)
        Me.FlatTabControl3.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.FlatTabControl3.TabIndex = 0
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage9.Controls.Add(Me.FlatButton2)
        Me.TabPage9.Controls.Add(Me.AxShockwaveFlash1)
        Me.TabPage9.Controls.Add(Me.TextBox1)
        Me.TabPage9.Location = New System.Drawing.Point(4, 24)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(964, 419)
        Me.TabPage9.TabIndex = 0
        Me.TabPage9.Text = "News_1.data"
        '
        'FlatButton2
        '
        Me.FlatButton2.BackColor = System.Drawing.Color.Transparent
        Me.FlatButton2.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatButton2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton2.Location = New System.Drawing.Point(6, 381)
        Me.FlatButton2.Name = "FlatButton2"
        Me.FlatButton2.Rounded = False
        Me.FlatButton2.Size = New System.Drawing.Size(274, 32)
        Me.FlatButton2.TabIndex = 2
        Me.FlatButton2.Text = "FlatButton2"
        Me.FlatButton2.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'AxShockwaveFlash1
        '
        Me.AxShockwaveFlash1.Enabled = True
        Me.AxShockwaveFlash1.Location = New System.Drawing.Point(286, 6)
        Me.AxShockwaveFlash1.Name = "AxShockwaveFlash1"
        Me.AxShockwaveFlash1.OcxState = CType(resources.GetObject("AxShockwaveFlash1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxShockwaveFlash1.Size = New System.Drawing.Size(672, 407)
        Me.AxShockwaveFlash1.TabIndex = 1
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(6, 6)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(274, 369)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "If you are reading this, server data didn't load! Please go to the ""Dashboard""-" & _
    ">""Welcome"" tab and click ""Refresh Server Data"""
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage10.Controls.Add(Me.FlatButton3)
        Me.TabPage10.Controls.Add(Me.AxShockwaveFlash2)
        Me.TabPage10.Controls.Add(Me.TextBox2)
        Me.TabPage10.Location = New System.Drawing.Point(4, 24)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(964, 419)
        Me.TabPage10.TabIndex = 1
        Me.TabPage10.Text = "News_2.data"
        '
        'FlatButton3
        '
        Me.FlatButton3.BackColor = System.Drawing.Color.Transparent
        Me.FlatButton3.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatButton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatButton3.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FlatButton3.Location = New System.Drawing.Point(6, 381)
        Me.FlatButton3.Name = "FlatButton3"
        Me.FlatButton3.Rounded = False
        Me.FlatButton3.Size = New System.Drawing.Size(274, 32)
        Me.FlatButton3.TabIndex = 5
        Me.FlatButton3.Text = "FlatButton3"
        Me.FlatButton3.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'AxShockwaveFlash2
        '
        Me.AxShockwaveFlash2.Enabled = True
        Me.AxShockwaveFlash2.Location = New System.Drawing.Point(286, 6)
        Me.AxShockwaveFlash2.Name = "AxShockwaveFlash2"
        Me.AxShockwaveFlash2.OcxState = CType(resources.GetObject("AxShockwaveFlash2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxShockwaveFlash2.Size = New System.Drawing.Size(672, 407)
        Me.AxShockwaveFlash2.TabIndex = 4
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(6, 6)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(274, 369)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.Text = "If you are reading this, server data didn't load! Please go to the ""Dashboard""-" & _
    ">""Welcome"" tab and click ""Refresh Server Data"""
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage11.Controls.Add(Me.offertextbox)
        Me.TabPage11.Controls.Add(Me.offerbutton)
        Me.TabPage11.Controls.Add(Me.offeralert)
        Me.TabPage11.Controls.Add(Me.PictureBox7)
        Me.TabPage11.Location = New System.Drawing.Point(4, 24)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(964, 419)
        Me.TabPage11.TabIndex = 2
        Me.TabPage11.Text = "Offers_1.data"
        '
        'offertextbox
        '
        Me.offertextbox.BackColor = System.Drawing.Color.Transparent
        Me.offertextbox.Location = New System.Drawing.Point(109, 329)
        Me.offertextbox.MaxLength = 32767
        Me.offertextbox.Multiline = False
        Me.offertextbox.Name = "offertextbox"
        Me.offertextbox.ReadOnly = False
        Me.offertextbox.Size = New System.Drawing.Size(747, 29)
        Me.offertextbox.TabIndex = 3
        Me.offertextbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.offertextbox.TextColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.offertextbox.UseSystemPasswordChar = False
        Me.offertextbox.Visible = False
        '
        'offerbutton
        '
        Me.offerbutton.BackColor = System.Drawing.Color.Transparent
        Me.offerbutton.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.offerbutton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.offerbutton.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.offerbutton.Location = New System.Drawing.Point(364, 257)
        Me.offerbutton.Name = "offerbutton"
        Me.offerbutton.Rounded = False
        Me.offerbutton.Size = New System.Drawing.Size(229, 32)
        Me.offerbutton.TabIndex = 2
        Me.offerbutton.Text = "Get 1 Year Subscription Free!"
        Me.offerbutton.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'offeralert
        '
        Me.offeralert.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.offeralert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.offeralert.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.offeralert.kind = Raven_Security.FlatAlertBox._Kind.Info
        Me.offeralert.Location = New System.Drawing.Point(4, 3)
        Me.offeralert.Name = "offeralert"
        Me.offeralert.Size = New System.Drawing.Size(957, 42)
        Me.offeralert.TabIndex = 1
        Me.offeralert.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(380, 51)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(200, 200)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 0
        Me.PictureBox7.TabStop = False
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage8.Controls.Add(Me.FlatTabControl4)
        Me.TabPage8.Location = New System.Drawing.Point(4, 34)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(978, 453)
        Me.TabPage8.TabIndex = 2
        Me.TabPage8.Text = "Account and Subscriptions"
        '
        'FlatTabControl4
        '
        Me.FlatTabControl4.ActiveColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FlatTabControl4.BaseColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.FlatTabControl4.Controls.Add(Me.TabPage12)
        Me.FlatTabControl4.Controls.Add(Me.TabPage13)
        Me.FlatTabControl4.Controls.Add(Me.TabPage14)
        Me.FlatTabControl4.Controls.Add(Me.TabPage15)
        Me.FlatTabControl4.Controls.Add(Me.TabPage16)
        Me.FlatTabControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlatTabControl4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatTabControl4.ItemSize = New System.Drawing.Size(140, 20)
        Me.FlatTabControl4.Location = New System.Drawing.Point(0, 0)
        Me.FlatTabControl4.Name = "FlatTabControl4"
        Me.FlatTabControl4.SelectedIndex = 0
        Me.FlatTabControl4.Size = New System.Drawing.Size(978, 453)
        Me.FlatTabControl4.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.FlatTabControl4.TabIndex = 1
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage12.Controls.Add(Me.ButtonBlue3)
        Me.TabPage12.Controls.Add(Me.GenesisTextbox1)
        Me.TabPage12.Controls.Add(Me.FeatureListbox)
        Me.TabPage12.Controls.Add(Me.FeaturePurchesButton)
        Me.TabPage12.Controls.Add(Me.FeaturePicturebox)
        Me.TabPage12.Controls.Add(Me.CheckBox6)
        Me.TabPage12.Controls.Add(Me.CheckBox5)
        Me.TabPage12.Controls.Add(Me.CheckBox4)
        Me.TabPage12.Controls.Add(Me.CheckBox3)
        Me.TabPage12.Controls.Add(Me.CheckBox2)
        Me.TabPage12.Controls.Add(Me.CheckBox1)
        Me.TabPage12.Controls.Add(Me.PictureBox8)
        Me.TabPage12.Controls.Add(Me.FlatLabel13)
        Me.TabPage12.Controls.Add(Me.FlatLabel8)
        Me.TabPage12.Controls.Add(Me.FlatLabel7)
        Me.TabPage12.Location = New System.Drawing.Point(4, 24)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(970, 425)
        Me.TabPage12.TabIndex = 0
        Me.TabPage12.Text = "Account Details"
        '
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
        Call InitializeComponentPart5()
    End Sub

End Class
