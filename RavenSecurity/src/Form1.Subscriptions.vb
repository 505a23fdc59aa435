Imports System.IO
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the text in GenesisTextbox1 against five stored settings values, one after another.
    ''' Each match replaces the local license file with a tier-specific copy from the server, opens
    ''' that tier's form and shows a tray balloon. Each check sits in its own Try block, so a
    ''' failure in one tier never stops the later tiers from being compared. If the entered text
    ''' equals more than one setting, every matching block runs in order and the last one to succeed
    ''' leaves its file on disk.
    ''' </summary>
    Private Sub ButtonBlue3_Click(sender As Object, e As EventArgs) Handles ButtonBlue3.Click
        Try
            ' Comparison is of whole strings. The setting is converted with ToString before it is
            ' compared, so a non-string setting value is compared by its text form.
            If GenesisTextbox1.Text = My.Settings.bronze.ToString Then
                ' The old file must be removed first. DownloadFile with only an address and a
                ' destination does not overwrite and throws if the file already exists.
                ' File.Delete is silent when the file is absent, but it throws if the License
                ' folder itself is missing. In that case the empty Catch below drops the whole
                ' tier without downloading anything or giving any notice.
                File.Delete(System.Windows.Forms.Application.StartupPath + "\License\licx.database.raven")
                ' The download runs synchronously on the UI thread, so the window does not respond
                ' until the transfer finishes or fails. A network error jumps straight to the
                ' Catch, which skips the form and the balloon for this tier.
                My.Computer.Network.DownloadFile("http://fenterio.example/Subscriptions/Bronze/licx.database.raven", Application.StartupPath + "\License\licx.database.raven")
                ' Shown only after the download returns, so the tier form never appears unless the
                ' new license file was fetched.
                BronzeSUB.Show()
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.BalloonTipTitle = "Raven Security Registered!"
                NotifyIcon1.BalloonTipText = "Raven Security is now registered with a Bronze Subscription!"
                NotifyIcon1.Visible = True
                ' Timeout is in milliseconds, here 5000, which is five seconds. Setting Visible
                ' just before the call makes sure the tray icon exists, because a balloon cannot
                ' appear on a hidden icon.
                NotifyIcon1.ShowBalloonTip(5000)
            End If
        Catch ex As Exception
        End Try
        ' Same sequence as the bronze block, but with the silver setting and the silver server
        ' folder.
        Try
            If GenesisTextbox1.Text = My.Settings.silver.ToString Then
                File.Delete(System.Windows.Forms.Application.StartupPath + "\License\licx.database.raven")
                My.Computer.Network.DownloadFile("http://fenterio.example/Subscriptions/Silver/licx.database.raven", Application.StartupPath + "\License\licx.database.raven")
                SilverSUB.Show()
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.BalloonTipTitle = "Raven Security Registered!"
                NotifyIcon1.BalloonTipText = "Raven Security is now registered with a Silver Subscription!"
                NotifyIcon1.Visible = True
                NotifyIcon1.ShowBalloonTip(5000)
            End If
        Catch ex As Exception
        End Try
        ' Gold tier, handled the same way as the blocks above.
        Try
            If GenesisTextbox1.Text = My.Settings.gold.ToString Then
                File.Delete(System.Windows.Forms.Application.StartupPath + "\License\licx.database.raven")
                My.Computer.Network.DownloadFile("http://fenterio.example/Subscriptions/Gold/licx.database.raven", Application.StartupPath + "\License\licx.database.raven")
                GoldSUB.Show()
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.BalloonTipTitle = "Raven Security Registered!"
                NotifyIcon1.BalloonTipText = "Raven Security is now registered with a Gold Subscription!"
                NotifyIcon1.Visible = True
                NotifyIcon1.ShowBalloonTip(5000)
            End If
        Catch ex As Exception
        End Try
        Try
            ' Diamond tier. It has its own server folder and opens DiamondSUB.
            If GenesisTextbox1.Text = My.Settings.diamond.ToString Then
                File.Delete(System.Windows.Forms.Application.StartupPath + "\License\licx.database.raven")
                My.Computer.Network.DownloadFile("http://fenterio.example/Subscriptions/Diamond/licx.database.raven", Application.StartupPath + "\License\licx.database.raven")
                DiamondSUB.Show()
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.BalloonTipTitle = "Raven Security Registered!"
                NotifyIcon1.BalloonTipText = "Raven Security is now registered with a Diamond Subscription!"
                NotifyIcon1.Visible = True
                NotifyIcon1.ShowBalloonTip(5000)
            End If
        Catch ex As Exception
        End Try
        Try
            ' Unlike the four blocks above, My.Settings.Dev is compared directly with no ToString
            ' call. This block downloads from the Dev folder but reuses DiamondSUB, and adds
            ' "(DEV)" only in the balloon text.
            If GenesisTextbox1.Text = My.Settings.Dev Then
                File.Delete(System.Windows.Forms.Application.StartupPath + "\License\licx.database.raven")
                My.Computer.Network.DownloadFile("http://fenterio.example/Subscriptions/Dev/licx.database.raven", Application.StartupPath + "\License\licx.database.raven")
                DiamondSUB.Show()
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.BalloonTipTitle = "Raven Security Registered! (DEV)"
                NotifyIcon1.BalloonTipText = "Raven Security is now registered with a Diamond(DEV) Subscription!"
                NotifyIcon1.Visible = True
                NotifyIcon1.ShowBalloonTip(5000)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Rocket Scan covers six locations: the user's application data, Programs, Temp, and three
    ''' folders under the system directory. Every scan entry point in this file follows the same
    ''' order: tray balloon, status indicators, folder passes, then tab, timer, log and label
    ''' updates.
    ''' </summary>
    Private Sub FlatButton18_Click(sender As Object, e As EventArgs) Handles FlatButton18.Click
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "Raven Security (Rocket Scan)"
        NotifyIcon1.BalloonTipText = "Raven Security has started Rocket Scan, Please Wait..."
        NotifyIcon1.Visible = True
        NotifyIcon1.ShowBalloonTip(5000)
        ' Only scan and settingsanimate are left visible. The other result indicators (notifyscan,
        ' bad, good and caution) are hidden so that no earlier outcome stays on screen while the
        ' new scan runs.
        settingsanimate.Visible = True
        notifyscan.Visible = False
        bad.Visible = False
        good.Visible = False
        scan.Visible = True
        caution.Visible = False
        ' Every pass writes into the same ListBox1. The calls run one after another, so any
        ' entries appear in the order of the folders listed here.
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Programs, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Temp, ListBox1)
        ' Folders under the system directory are built by plain string concatenation. The second
        ' part carries its own leading backslash, for example "C:\Windows\system32" plus
        ' "\Macromed".
        scanSubfolders(Environment.SystemDirectory + "\Macromed", ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\Drivers", ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\config", ListBox1)
        ' These UI updates run only after every scanSubfolders call above has returned.
        FlatLabel10.Text = "Rocket Scan"
        FlatTabControl5.SelectedTab = TabPage19
        ' The timer is started after the folder list is filled. Whatever its Tick handler does
        ' happens after all the passes above.
        Timer1.Start()
        ' Now() is concatenated using the current culture's default date and time format, so the
        ' log text differs between locales.
        WriteToLog("Rocket Scan Started @ " & Now())
        FlatLabel12.Text = "Rocket Scan @ " & DateTime.Now
        FlatButton9.Visible = True
    End Sub
    ''' <summary>
    ''' Library Scan covers seven locations, mostly the user's personal folders (music, pictures,
    ''' desktop, documents) plus the per-user and all-users application data folders and Programs.
    ''' </summary>
    Private Sub FlatButton17_Click(sender As Object, e As EventArgs) Handles FlatButton17.Click
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "Raven Security (Library Scan)"
        NotifyIcon1.BalloonTipText = "Raven Security has started Library Scan, Please Wait..."
        NotifyIcon1.Visible = True
        NotifyIcon1.ShowBalloonTip(5000)
        settingsanimate.Visible = True
        notifyscan.Visible = False
        bad.Visible = False
        good.Visible = False
        scan.Visible = True
        caution.Visible = False
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Programs, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.MyMusic, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.MyPictures, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Desktop, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.MyDocuments, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, ListBox1)
        FlatLabel10.Text = "Library Scan"
        FlatTabControl5.SelectedTab = TabPage19
        Timer1.Start()
        WriteToLog("Library Scan Started @ " & Now())
        FlatLabel12.Text = "Library Scan @ " & DateTime.Now
        FlatButton9.Visible = True
    End Sub
    ''' <summary>
    ''' Speed Scan is the shortest list: only Temp and the diagnostics folder under the system
    ''' directory.
    ''' </summary>
    Private Sub FlatButton15_Click(sender As Object, e As EventArgs) Handles FlatButton15.Click
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "Raven Security (Speed Scan)"
        NotifyIcon1.BalloonTipText = "Raven Security has started Speed Scan, Please Wait..."
        NotifyIcon1.Visible = True
        NotifyIcon1.ShowBalloonTip(5000)
        settingsanimate.Visible = True
        notifyscan.Visible = False
        bad.Visible = False
        good.Visible = False
        scan.Visible = True
        caution.Visible = False
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Temp, ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\diagnostics", ListBox1)
        FlatLabel10.Text = "Speed Scan"
        FlatTabControl5.SelectedTab = TabPage19
        Timer1.Start()
        WriteToLog("Speed Scan Started @ " & Now())
        FlatLabel12.Text = "Speed Scan @ " & DateTime.Now
        FlatButton9.Visible = True
    End Sub
    ''' <summary>
    ''' The .NET Scan builds its Windows-relative paths from GetFolderPath(SpecialFolder.Windows)
    ''' rather than Environment.SystemDirectory. Microsoft.NET and Media are therefore resolved
    ''' under the Windows folder itself, not under system32.
    ''' </summary>
    Private Sub FlatButton14_Click_1(sender As Object, e As EventArgs) Handles FlatButton14.Click
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "Raven Security (.NET Scan)"
        NotifyIcon1.BalloonTipText = "Raven Security has started .NET Scan, Please Wait..."
        NotifyIcon1.Visible = True
        NotifyIcon1.ShowBalloonTip(5000)
        settingsanimate.Visible = True
        notifyscan.Visible = False
        bad.Visible = False
        good.Visible = False
        scan.Visible = True
        caution.Visible = False
        scanSubfolders(Environment.GetFolderPath(Environment.SpecialFolder.Windows) + "\Microsoft.NET", ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Programs, ListBox1)
        scanSubfolders(Environment.GetFolderPath(Environment.SpecialFolder.Windows) + "\Media", ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, ListBox1)
        FlatLabel10.Text = ".NET Scan"
        FlatTabControl5.SelectedTab = TabPage19
        Timer1.Start()
        WriteToLog(".NET Scan Started @ " & Now())
        FlatLabel12.Text = ".NET Scan @ " & DateTime.Now
        FlatButton9.Visible = True
    End Sub
    ''' <summary>
    ''' Layer Scan passes the same six folders as Rocket Scan, three times in a row, giving eighteen
    ''' calls in all. Whatever scanSubfolders adds on one pass can be added again on each later
    ''' pass.
    ''' </summary>
    Private Sub FlatButton16_Click(sender As Object, e As EventArgs) Handles FlatButton16.Click
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "Raven Security (Layer Scan)"
        NotifyIcon1.BalloonTipText = "Raven Security has started Layer Scan, Please Wait..."
        NotifyIcon1.Visible = True
        NotifyIcon1.ShowBalloonTip(5000)
        settingsanimate.Visible = True
        notifyscan.Visible = False
        bad.Visible = False
        good.Visible = False
        scan.Visible = True
        caution.Visible = False
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Programs, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Temp, ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\Macromed", ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\Drivers", ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\config", ListBox1)
        ' Second pass over the same six folders, in the same order as the first.
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Programs, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Temp, ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\Macromed", ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\Drivers", ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\config", ListBox1)
        ' Third pass, identical to the two before it.
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Programs, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Temp, ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\Macromed", ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\Drivers", ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\config", ListBox1)
        FlatLabel10.Text = "Layer Scan"
        FlatTabControl5.SelectedTab = TabPage19
        Timer1.Start()
        WriteToLog("Layer Scan Started @ " & Now())
        FlatLabel12.Text = "Layer Scan @ " & DateTime.Now
        FlatButton9.Visible = True
    End Sub
    ''' <summary>
    ''' Shows the video form first and then assigns the clip address to its player control's Movie
    ''' property and sets the window caption. The same three steps are repeated for every help-video
    ''' button below, with only the address and the caption changing.
    ''' </summary>
    Private Sub TheEmpireButton1_Click(sender As Object, e As EventArgs) Handles TheEmpireButton1.Click
        MoreInfoVideo.Show()
        MoreInfoVideo.AxShockwaveFlash1.Movie = "https://videos.fenterio.example/v/quick-scan"
        MoreInfoVideo.FormSkin1.Text = "Raven Security Videos (Quick Scan)"
    End Sub
    Private Sub TheEmpireButton2_Click(sender As Object, e As EventArgs) Handles TheEmpireButton2.Click
        MoreInfoVideo.Show()
        MoreInfoVideo.AxShockwaveFlash1.Movie = "https://videos.fenterio.example/v/full-scan"
        MoreInfoVideo.FormSkin1.Text = "Raven Security Videos (Full Scan)"
    End Sub
    Private Sub TheEmpireButton3_Click(sender As Object, e As EventArgs) Handles TheEmpireButton3.Click
        MoreInfoVideo.Show()
        MoreInfoVideo.AxShockwaveFlash1.Movie = "https://videos.fenterio.example/v/target-scan"
        MoreInfoVideo.FormSkin1.Text = "Raven Security Videos (Target Scan)"
    End Sub
    Private Sub TheEmpireButton4_Click(sender As Object, e As EventArgs) Handles TheEmpireButton4.Click
        MoreInfoVideo.Show()
        MoreInfoVideo.AxShockwaveFlash1.Movie = "https://videos.fenterio.example/v/rootkit-scan"
        MoreInfoVideo.FormSkin1.Text = "Raven Security Videos (Rootkit Scan)"
    End Sub
    Private Sub TheEmpireButton5_Click(sender As Object, e As EventArgs) Handles TheEmpireButton5.Click
        MoreInfoVideo.Show()
        MoreInfoVideo.AxShockwaveFlash1.Movie = "https://videos.fenterio.example/v/special-scan"
        MoreInfoVideo.FormSkin1.Text = "Raven Security Videos (Special Scan)"
    End Sub
    Private Sub TheEmpireButton10_Click(sender As Object, e As EventArgs) Handles TheEmpireButton10.Click
        MoreInfoVideo.Show()
        ' The trailing comments on this line and the next three video lines only name the clip.
        ' They have no effect on what runs.
        MoreInfoVideo.AxShockwaveFlash1.Movie = "https://videos.fenterio.example/v/rocket-scan" '(Rocket Scan)
        MoreInfoVideo.FormSkin1.Text = "Raven Security Videos (Rocket Scan)"
    End Sub
    Private Sub TheEmpireButton9_Click(sender As Object, e As EventArgs) Handles TheEmpireButton9.Click
        MoreInfoVideo.Show()
        MoreInfoVideo.AxShockwaveFlash1.Movie = "https://videos.fenterio.example/v/library-scan" '(Library Scan)
        MoreInfoVideo.FormSkin1.Text = "Raven Security Videos (Library Scan)"
    End Sub
    Private Sub TheEmpireButton8_Click(sender As Object, e As EventArgs) Handles TheEmpireButton8.Click
        MoreInfoVideo.Show()
        MoreInfoVideo.AxShockwaveFlash1.Movie = "https://videos.fenterio.example/v/speed-scan" '(Speed Scan)
        MoreInfoVideo.FormSkin1.Text = "Raven Security Videos (Speed Scan)"
    End Sub
    Private Sub TheEmpireButton7_Click(sender As Object, e As EventArgs) Handles TheEmpireButton7.Click
        MoreInfoVideo.Show()
        MoreInfoVideo.AxShockwaveFlash1.Movie = "https://videos.fenterio.example/v/net-scan" '(.NET Scan)
        MoreInfoVideo.FormSkin1.Text = "Raven Security Videos (.NET Scan)"
    End Sub
    Private Sub TheEmpireButton6_Click(sender As Object, e As EventArgs) Handles TheEmpireButton6.Click
        MoreInfoVideo.Show()
        MoreInfoVideo.AxShockwaveFlash1.Movie = "https://videos.fenterio.example/v/layer-scan" '(Layer Scan)
        MoreInfoVideo.FormSkin1.Text = "Raven Security Videos (Layer Scan)"
    End Sub
    ''' <summary>
    ''' Opens the license information form. Show is non-modal, so the main form stays usable.
    ''' </summary>
    Private Sub ButtonBlue4_Click(sender As Object, e As EventArgs) Handles ButtonBlue4.Click
        LicenseServiceAbout.Show()
    End Sub
    ''' <summary>
    ''' All four purchase buttons wait for the OK on the message box and then open the same store
    ''' address in the default browser. Only the tier name in the message and the title differs.
    ''' </summary>
    Private Sub BronzePurchaseButton_Click(sender As Object, e As EventArgs) Handles BronzePurchaseButton.Click
        MessageBox.Show("You clicked to purchase a 'Bronze Subscription', we will now open your browser to take you to our store!", "Bronze Subscription", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Process.Start on a URL hands it to the shell, which opens it with the system's default
        ' handler.
        Process.Start("http://fenterio.example/index/store/0-13")
    End Sub
    Private Sub SilverPurchaseButton_Click(sender As Object, e As EventArgs) Handles SilverPurchaseButton.Click
        MessageBox.Show("You clicked to purchase a 'Silver Subscription', we will now open your browser to take you to our store!", "Silver Subscription", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Process.Start("http://fenterio.example/index/store/0-13")
    End Sub
    Private Sub GoldPurchaseButton_Click(sender As Object, e As EventArgs) Handles GoldPurchaseButton.Click
        MessageBox.Show("You clicked to purchase a 'Gold Subscription', we will now open your browser to take you to our store!", "Gold Subscription", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Process.Start("http://fenterio.example/index/store/0-13")
    End Sub
    Private Sub DiamondPurchaseButton_Click(sender As Object, e As EventArgs) Handles DiamondPurchaseButton.Click
        MessageBox.Show("You clicked to purchase a 'Diamond Subscription', we will now open your browser to take you to our store!", "Diamond Subscription", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Process.Start("http://fenterio.example/index/store/0-13")
    End Sub
    ''' <summary>
    ''' Purchasing a feature opens no browser. It only switches FlatTabControl4 to TabPage16.
    ''' </summary>
    Private Sub FeaturePurchesButton_Click(sender As Object, e As EventArgs) Handles FeaturePurchesButton.Click
        FlatTabControl4.SelectedTab = TabPage16
    End Sub
    Private Sub buttonblue5_Click(sender As Object, e As EventArgs) Handles buttonblue5.Click
        ' YesNo boxes offer only those two answers, so exactly one of the two branches below runs.
        ' Yes opens the product's information page, and No starts the installer download in the
        ' browser.
        Dim result As DialogResult = MessageBox.Show("Do you want to find out more about Red Apple? If not click 'NO' to start downloading Red Apple", "Downloading Red Apple", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If result = DialogResult.Yes Then
            Process.Start("http://fenterio.example/load/fenterio_software/red_apple_browser/1-1-0-1")
        End If
        ' A separate If rather than Else, but because the two results exclude each other the
        ' effect is the same.
        If result = DialogResult.No Then
            Process.Start("https://downloads.fenterio.example/Red%20Apple%20Web%20Installer.exe")
        End If
    End Sub
#Region "Other Products"
    ''' <summary>
    ''' Each button in this region only passes a fixed web address to the shell. None of them checks
    ''' or installs anything locally.
    ''' </summary>
    Private Sub FlatButton12_Click_2(sender As Object, e As EventArgs) Handles FlatButton12.Click
        Process.Start("https://www.avast.com/en-us/index")
    End Sub
    Private Sub FlatButton19_Click(sender As Object, e As EventArgs) Handles FlatButton19.Click
        Process.Start("https://www.malwarebytes.org")
    End Sub
    Private Sub FlatButton20_Click(sender As Object, e As EventArgs) Handles FlatButton20.Click
        Process.Start("https://www.piriform.com/ccleaner")
    End Sub
    Private Sub FlatButton21_Click(sender As Object, e As EventArgs) Handles FlatButton21.Click
        Process.Start("http://www.iobit.com/iobit2015.php")
    End Sub
    ''' <summary>
    ''' Opens the same information page that the Yes answer in buttonblue5 opens.
    ''' </summary>
    Private Sub FlatButton22_Click(sender As Object, e As EventArgs) Handles FlatButton22.Click
        Process.Start("http://fenterio.example/load/fenterio_software/red_apple_browser/1-1-0-1")
    End Sub
    Private Sub FlatButton23_Click(sender As Object, e As EventArgs) Handles FlatButton23.Click
        Process.Start("http://notepad-plus-plus.org")
    End Sub
#End Region
    ''' <summary>
    ''' The handler takes only sender and no EventArgs, which matches that control's own
    ''' CheckedChanged signature.
    ''' </summary>
    Private Sub FlatToggle1_CheckedChanged(sender As Object) Handles FlatToggle1.CheckedChanged
        ' Starts or stops the FileSystemWatcher's events directly from the toggle, so real-time
        ' detection tracks the switch immediately.
        FileSystemWatcher1.EnableRaisingEvents = FlatToggle1.Checked
        ' Stored as lower-case text rather than a Boolean. Checked True becomes "True" and then
        ' "true", and False becomes "false". Any code that reads userealtime must compare against
        ' these lower-case strings.
        My.Settings.userealtime = FlatToggle1.Checked.ToString.ToLower
        ' The two Ifs test opposite values of the same property, so exactly one balloon and one
        ' log line follow each change.
        If FlatToggle1.Checked Then
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
            NotifyIcon1.BalloonTipTitle = "Raven Security Enabled"
            NotifyIcon1.BalloonTipText = "Raven Security real time detection is on!"
            NotifyIcon1.Visible = True
            NotifyIcon1.ShowBalloonTip(5000)
            WriteToLog("Raven Security Real Time Detection (Enabled) @ " & Now())
        End If
        If FlatToggle1.Checked = False Then
            ' A Warning icon is used here so that turning detection off looks different in the
            ' tray from turning it on.
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Warning
            NotifyIcon1.BalloonTipTitle = "Raven Security Disabled"
            NotifyIcon1.BalloonTipText = "Raven Security real time detection is off!"
            NotifyIcon1.Visible = True
            NotifyIcon1.ShowBalloonTip(5000)
            WriteToLog("Raven Security Real Time Detection (Disabled) @ " & Now())
        End If
    End Sub
    Private Sub FormSkin1_Click(sender As Object, e As EventArgs) Handles FormSkin1.Click
        Me.Opacity = 15
    End Sub
    ''' <summary>
    ''' The tray menu's Quick Scan takes the widest list in this file: eleven locations, including
    ''' manifeststore, MUI, Microsoft and LogFiles under the system directory. It shows the same
    ''' indicators, tab, timer and log sequence as the button-driven scans.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "Raven Security (Quick Scan)"
        NotifyIcon1.BalloonTipText = "Raven Security has started Quick Scan, Please Wait..."
        NotifyIcon1.Visible = True
        NotifyIcon1.ShowBalloonTip(5000)
        settingsanimate.Visible = True
        notifyscan.Visible = False
        bad.Visible = False
        good.Visible = False
        scan.Visible = True
        caution.Visible = False
        ' The first four passes are per-user or special folders. The rest are all relative to
        ' Environment.SystemDirectory.
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Programs, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.MyMusic, ListBox1)
        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Temp, ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\manifeststore", ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\MUI", ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\Microsoft", ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\Macromed", ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\LogFiles", ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\Drivers", ListBox1)
        scanSubfolders(Environment.SystemDirectory + "\config", ListBox1)
        ' Sets the label that the results tab shows for the scan type. FlatLabel12 below gets the
        ' start time.
        FlatLabel10.Text = "Quick Scan"
        FlatTabControl5.SelectedTab = TabPage19
        Timer1.Start()
        WriteToLog("Quick Scan Started @ " & Now())
        FlatLabel12.Text = "Quick Scan @ " & DateTime.Now
        FlatButton9.Visible = True
    End Sub
End Class
