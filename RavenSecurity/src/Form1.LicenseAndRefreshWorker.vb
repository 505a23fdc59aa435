Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports System.Runtime.InteropServices
Imports System.IO
Imports System
Imports System.Security.Cryptography
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drives the server-data refresh that FlatButton11 starts. Its three handlers below have no
    ''' Handles clause, so they run only once AddHandler attaches them to this worker.
    ''' bw.ReportProgress throws InvalidOperationException unless WorkerReportsProgress is True.
    ''' </summary>
    Private bw As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Reads the license file beside the program and sets the title, tier check boxes, alert boxes,
    ''' notification texts and purchase controls to match it. The edition blocks are separate Ifs,
    ''' not ElseIf, so every block whose marker text appears runs in order, and the last one's texts
    ''' win. Any exception, whether from reading, downloading or an unlock call, lands in the empty
    ''' Catch and leaves the form half updated.
    ''' </summary>
    Sub licensecheck()
        'Launch The License Check
        Try
            ' The four tier alerts are made visible before the file is checked, so they show in
            ' both branches; their kind and text are filled in below.
            FlatAlertBox1.Visible = True
            FlatAlertBox2.Visible = True
            FlatAlertBox3.Visible = True
            FlatAlertBox4.Visible = True
            'Check IF File Exits
            If System.IO.File.Exists(Application.StartupPath + "\License\licx.database.raven") Then
                'Read File
                Dim licx As New StreamReader(Application.StartupPath + "\License\licx.database.raven")
                Dim content As String
                ' The whole file becomes one string. Each edition test below is a plain,
                ' case-sensitive substring search on it, so a marker can sit anywhere in the file.
                content = licx.ReadToEnd
                licx.Close()
                'Load Tabs/Controls
                'Free Edition
                If content.Contains("Free Edition") Then
                    ' In the Free Edition only tier 1 is checked and marked Enabled. All four paid
                    ' alerts are Error, every notification is a Warning, and all purchase pictures
                    ' and buttons are shown. No unlock method is called for this tier.
                    Dim editiontype As String
                    editiontype = "Free Edition"
                    ' The title names the edition and the current Windows user as My.User.Name
                    ' returns it, with two spaces on each side of the parentheses, e.g. "Raven
                    ' Security  (Free Edition)  For " followed by that name.
                    FormSkin1.Text = "Raven Security  (" & editiontype & ")  For " & My.User.Name
                    'Checkbox And Menu Checks
                    CheckBox1.CheckState = CheckState.Checked
                    CheckBox1.Text = "Raven Security - Free Edition Enabled"
                    'notification
                    FlatAlertBox1.kind = FlatAlertBox._Kind.Error
                    FlatAlertBox1.Text = "Bronze Edition was not licensed successfully!"
                    FlatAlertBox2.kind = FlatAlertBox._Kind.Error
                    FlatAlertBox2.Text = "Silver Edition was not licensed successfully!"
                    FlatAlertBox3.kind = FlatAlertBox._Kind.Error
                    FlatAlertBox3.Text = "Gold Edition was not licensed successfully!"
                    FlatAlertBox4.kind = FlatAlertBox._Kind.Error
                    FlatAlertBox4.Text = "Diamond Edition was not licensed successfully!"
                    'Notification Boxs
                    NotificationBox6.NotificationType = NotificationBox.Type.Warning
                    ' editiontype is already a String, so ToString returns it unchanged and the
                    ' text reads "...You only have the Free Edition. Please purchase Bronze
                    ' Subscription...". Each of boxes 6 to 9 names a different tier to buy.
                    NotificationBox6.Text = "Sorry but this version of Raven Security is not licensed! You only have the " & editiontype.ToString & ". Please purchase Bronze Subscription to access these features!"
                    NotificationBox7.NotificationType = NotificationBox.Type.Warning
                    NotificationBox7.Text = "Sorry but this version of Raven Security is not licensed! You only have the " & editiontype.ToString & ". Please purchase Silver Subscription to access these features!"
                    NotificationBox8.NotificationType = NotificationBox.Type.Warning
                    NotificationBox8.Text = "Sorry but this version of Raven Security is not licensed! You only have the " & editiontype.ToString & ". Please purchase Gold Subscription to access these features!"
                    NotificationBox9.NotificationType = NotificationBox.Type.Warning
                    NotificationBox9.Text = "Sorry but this version of Raven Security is not licensed! You only have the " & editiontype.ToString & ". Please purchase Diamond Subscription to access these features!"
                    'purchase
                    BronzePicture.Visible = True
                    BronzePurchaseButton.Visible = True
                    SilverPicture.Visible = True
                    SilverPurchaseButton.Visible = True
                    GoldPicture.Visible = True
                    GoldPurchaseButton.Visible = True
                    DiamondPicture.Visible = True
                    DiamondPurchaseButton.Visible = True
                End If
                'Bronze Edition
                If content.Contains("Bronze Edition") Then
                    ' CheckBox1 loses the "Enabled" suffix the Free block may have given it, so
                    ' only the label of the highest matched tier keeps that suffix. Tiers 1 and 2
                    ' are checked here.
                    CheckBox1.Text = "Raven Security - Free Edition"
                    CheckBox2.Text = "Raven Security - Bronze Edition Enabled"
                    Dim editiontype As String
                    editiontype = "Bronze Edition"
                    ' Each later block sets FormSkin1.Text again, so the title ends up naming the
                    ' last edition that matched.
                    FormSkin1.Text = "Raven Security  (" & editiontype & ")  For " & My.User.Name
                    'Checkbox And Menu Checks
                    CheckBox1.CheckState = CheckState.Checked
                    CheckBox2.CheckState = CheckState.Checked
                    'notification
                    FlatAlertBox1.kind = FlatAlertBox._Kind.Success
                    ' Every block follows one rule for the alerts: Success for each paid tier up
                    ' to the matched one, Error for each tier above it. For Bronze that gives one
                    ' Success and three Errors.
                    FlatAlertBox1.Text = "Bronze Edition was licensed successfully!"
                    FlatAlertBox2.kind = FlatAlertBox._Kind.Error
                    FlatAlertBox2.Text = "Silver Edition was not licensed successfully!"
                    FlatAlertBox3.kind = FlatAlertBox._Kind.Error
                    FlatAlertBox3.Text = "Gold Edition was not licensed successfully!"
                    FlatAlertBox4.kind = FlatAlertBox._Kind.Error
                    FlatAlertBox4.Text = "Diamond Edition was not licensed successfully!"
                    'Notification Boxs
                    NotificationBox6.NotificationType = NotificationBox.Type.Success
                    ' An owned tier's box gets the licensed text. The remaining boxes still name
                    ' the tier to purchase and quote editiontype, here "Bronze Edition".
                    NotificationBox6.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    NotificationBox7.NotificationType = NotificationBox.Type.Warning
                    NotificationBox7.Text = "Sorry but this version of Raven Security is not licensed! You only have the " & editiontype.ToString & ". Please purchase Silver Subscription to access these features!"
                    NotificationBox8.NotificationType = NotificationBox.Type.Warning
                    NotificationBox8.Text = "Sorry but this version of Raven Security is not licensed! You only have the " & editiontype.ToString & ". Please purchase Gold Subscription to access these features!"
                    NotificationBox9.NotificationType = NotificationBox.Type.Warning
                    NotificationBox9.Text = "Sorry but this version of Raven Security is not licensed! You only have the " & editiontype.ToString & ". Please purchase Diamond Subscription to access these features!"
                    'purchase
                    BronzePicture.Visible = False
                    ' Purchase controls are hidden for owned tiers and shown for the rest: here
                    ' Bronze is hidden and Silver, Gold and Diamond stay visible.
                    BronzePurchaseButton.Visible = False
                    SilverPicture.Visible = True
                    SilverPurchaseButton.Visible = True
                    GoldPicture.Visible = True
                    GoldPurchaseButton.Visible = True
                    DiamondPicture.Visible = True
                    DiamondPurchaseButton.Visible = True
                    ' The unlock call comes last, after the visible state is set. Only this block
                    ' calls bronzeunlock, because each higher block calls only its own unlock
                    ' method. So bronzeunlock runs only if the content contains "Bronze Edition".
                    bronzeunlock()
                End If
                'Silver Edition
                If content.Contains("Silver Edition") Then
                    ' Tiers 1 to 3 are checked and only CheckBox3 carries "Enabled". Because the
                    ' Ifs are independent, content holding both "Bronze Edition" and "Silver
                    ' Edition" runs the Bronze block first, then this block overwrites its texts.
                    CheckBox1.Text = "Raven Security - Free Edition"
                    CheckBox2.Text = "Raven Security - Bronze Edition"
                    CheckBox3.Text = "Raven Security - Silver Edition Enabled"
                    Dim editiontype As String
                    editiontype = "Silver Edition"
                    FormSkin1.Text = "Raven Security  (" & editiontype & ")  For " & My.User.Name
                    'Checkbox And Menu Checks
                    CheckBox1.CheckState = CheckState.Checked
                    CheckBox2.CheckState = CheckState.Checked
                    CheckBox3.CheckState = CheckState.Checked
                    'notification
                    FlatAlertBox1.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox1.Text = "Bronze Edition was licensed successfully!"
                    ' Silver gives two Successes, for Bronze and Silver, and two Errors, for Gold
                    ' and Diamond.
                    FlatAlertBox2.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox2.Text = "Silver Edition was licensed successfully!"
                    FlatAlertBox3.kind = FlatAlertBox._Kind.Error
                    FlatAlertBox3.Text = "Gold Edition was not licensed successfully!"
                    FlatAlertBox4.kind = FlatAlertBox._Kind.Error
                    FlatAlertBox4.Text = "Diamond Edition was not licensed successfully!"
                    'Notification Boxs
                    NotificationBox6.NotificationType = NotificationBox.Type.Success
                    NotificationBox6.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    NotificationBox7.NotificationType = NotificationBox.Type.Success
                    NotificationBox7.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    NotificationBox8.NotificationType = NotificationBox.Type.Warning
                    NotificationBox8.Text = "Sorry but this version of Raven Security is not licensed! You only have the " & editiontype.ToString & ". Please purchase Gold Subscription to access these features!"
                    NotificationBox9.NotificationType = NotificationBox.Type.Warning
                    NotificationBox9.Text = "Sorry but this version of Raven Security is not licensed! You only have the " & editiontype.ToString & ". Please purchase Diamond Subscription to access these features!"
                    'purchase
                    BronzePicture.Visible = False
                    BronzePurchaseButton.Visible = False
                    ' Bronze and Silver purchase controls are hidden; Gold and Diamond stay shown.
                    SilverPicture.Visible = False
                    SilverPurchaseButton.Visible = False
                    GoldPicture.Visible = True
                    GoldPurchaseButton.Visible = True
                    DiamondPicture.Visible = True
                    DiamondPurchaseButton.Visible = True
                    ' Only silverunlock is called here, not bronzeunlock.
                    silverunlock()
                End If
                'Gold Edition
                If content.Contains("Gold Edition") Then
                    ' Tiers 1 to 4 are checked and CheckBox4 carries "Enabled". Only the Diamond
                    ' alert, its notification and its purchase controls stay in the unowned state.
                    CheckBox1.Text = "Raven Security - Free Edition"
                    CheckBox2.Text = "Raven Security - Bronze Edition"
                    CheckBox3.Text = "Raven Security - Silver Edition"
                    CheckBox4.Text = "Raven Security - Gold Edition Enabled"
                    Dim editiontype As String
                    editiontype = "Gold Edition"
                    FormSkin1.Text = "Raven Security  (" & editiontype & ")  For " & My.User.Name
                    'Checkbox And Menu Checks
                    CheckBox1.CheckState = CheckState.Checked
                    CheckBox2.CheckState = CheckState.Checked
                    CheckBox3.CheckState = CheckState.Checked
                    CheckBox4.CheckState = CheckState.Checked
                    'notification
                    FlatAlertBox1.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox1.Text = "Bronze Edition was licensed successfully!"
                    FlatAlertBox2.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox2.Text = "Silver Edition was licensed successfully!"
                    FlatAlertBox3.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox3.Text = "Gold Edition was licensed successfully!"
                    FlatAlertBox4.kind = FlatAlertBox._Kind.Error
                    FlatAlertBox4.Text = "Diamond Edition was not licensed successfully!"
                    'Notification Boxs
                    NotificationBox6.NotificationType = NotificationBox.Type.Success
                    NotificationBox6.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    NotificationBox7.NotificationType = NotificationBox.Type.Success
                    NotificationBox7.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    NotificationBox8.NotificationType = NotificationBox.Type.Success
                    NotificationBox8.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    NotificationBox9.NotificationType = NotificationBox.Type.Warning
                    NotificationBox9.Text = "Sorry but this version of Raven Security is not licensed! You only have the " & editiontype.ToString & ". Please purchase Diamond Subscription to access these features!"
                    'purchase
                    BronzePicture.Visible = False
                    BronzePurchaseButton.Visible = False
                    SilverPicture.Visible = False
                    SilverPurchaseButton.Visible = False
                    GoldPicture.Visible = False
                    GoldPurchaseButton.Visible = False
                    DiamondPicture.Visible = True
                    DiamondPurchaseButton.Visible = True
                    ' Only goldunlock is called; lower tiers' unlock methods are not.
                    goldunlock()
                End If
                'Diamond Edition
                If content.Contains("Diamond Edition") Then
                    ' In the first Diamond block all five tier boxes are checked and every alert
                    ' and notification becomes Success. The same test appears again after the Dev
                    ' block, so Diamond content runs both Diamond blocks. This first one leaves
                    ' CheckBox6 untouched.
                    CheckBox1.Text = "Raven Security - Free Edition"
                    CheckBox2.Text = "Raven Security - Bronze Edition"
                    CheckBox3.Text = "Raven Security - Silver Edition"
                    CheckBox4.Text = "Raven Security - Gold Edition"
                    CheckBox5.Text = "Raven Security - Diamond Edition Enabled"
                    Dim editiontype As String
                    editiontype = "Diamond Edition"
                    FormSkin1.Text = "Raven Security  (" & editiontype & ")  For " & My.User.Name
                    'Menu And Checkboxes
                    CheckBox1.CheckState = CheckState.Checked
                    CheckBox2.CheckState = CheckState.Checked
                    CheckBox3.CheckState = CheckState.Checked
                    CheckBox4.CheckState = CheckState.Checked
                    CheckBox5.CheckState = CheckState.Checked
                    'notification
                    FlatAlertBox1.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox1.Text = "Bronze Edition was licensed successfully!"
                    FlatAlertBox2.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox2.Text = "Silver Edition was licensed successfully!"
                    FlatAlertBox3.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox3.Text = "Gold Edition was licensed successfully!"
                    FlatAlertBox4.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox4.Text = "Diamond Edition was licensed successfully!"
                    'Notification Boxs
                    NotificationBox6.NotificationType = NotificationBox.Type.Success
                    NotificationBox6.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    NotificationBox7.NotificationType = NotificationBox.Type.Success
                    NotificationBox7.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    NotificationBox8.NotificationType = NotificationBox.Type.Success
                    NotificationBox8.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    NotificationBox9.NotificationType = NotificationBox.Type.Success
                    NotificationBox9.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    'purchase
                    BronzePicture.Visible = False
                    BronzePurchaseButton.Visible = False
                    SilverPicture.Visible = False
                    SilverPurchaseButton.Visible = False
                    GoldPicture.Visible = False
                    GoldPurchaseButton.Visible = False
                    DiamondPicture.Visible = False
                    DiamondPurchaseButton.Visible = False
                    ' Only the Diamond and Dev blocks hide these three feature controls; lower
                    ' tiers leave them as they were.
                    FeatureListbox.Visible = False
                    FeaturePicturebox.Visible = False
                    FeaturePurchesButton.Visible = False
                    diamondunlock()
                End If
                'Dev Edition
                If content.Contains("Dev Edition") Then
                    ' The Dev block checks all six boxes, marks CheckBox5 as the Enabled Diamond
                    ' (Dev) tier and labels CheckBox6 Extra Tools. Its title uses its own edition
                    ' label rather than "Dev Edition".
                    CheckBox1.Text = "Raven Security - Free Edition"
                    CheckBox2.Text = "Raven Security - Bronze Edition"
                    CheckBox3.Text = "Raven Security - Silver Edition"
                    CheckBox4.Text = "Raven Security - Gold Edition"
                    CheckBox5.Text = "Raven Security - Diamond Edition (Dev) Enabled"
                    CheckBox6.Text = "Raven Security - Extra Tools"
                    Dim editiontype As String
                    editiontype = "Northwind Labs Edition"
                    FormSkin1.Text = "Raven Security  (" & editiontype & ")  For " & My.User.Name
                    'Menu And Checkboxes
                    CheckBox1.CheckState = CheckState.Checked
                    CheckBox2.CheckState = CheckState.Checked
                    CheckBox3.CheckState = CheckState.Checked
                    CheckBox4.CheckState = CheckState.Checked
                    CheckBox5.CheckState = CheckState.Checked
                    CheckBox6.CheckState = CheckState.Checked
                    'notification
                    FlatAlertBox1.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox1.Text = "Bronze Edition was licensed successfully!"
                    FlatAlertBox2.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox2.Text = "Silver Edition was licensed successfully!"
                    FlatAlertBox3.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox3.Text = "Gold Edition was licensed successfully!"
                    FlatAlertBox4.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox4.Text = "Diamond Edition was licensed successfully!"
                    'Notification Boxs
                    NotificationBox6.NotificationType = NotificationBox.Type.Success
                    NotificationBox6.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    NotificationBox7.NotificationType = NotificationBox.Type.Success
                    NotificationBox7.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    NotificationBox8.NotificationType = NotificationBox.Type.Success
                    NotificationBox8.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    NotificationBox9.NotificationType = NotificationBox.Type.Success
                    NotificationBox9.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    'purchase
                    BronzePicture.Visible = False
                    BronzePurchaseButton.Visible = False
                    SilverPicture.Visible = False
                    SilverPurchaseButton.Visible = False
                    GoldPicture.Visible = False
                    GoldPurchaseButton.Visible = False
                    DiamondPicture.Visible = False
                    DiamondPurchaseButton.Visible = False
                    FeatureListbox.Visible = False
                    FeaturePicturebox.Visible = False
                    FeaturePurchesButton.Visible = False
                    ' diamondunlock runs first, then devunlock; no lower tier's unlock is called
                    ' here.
                    diamondunlock()
                    devunlock()
                End If
                'Diamond Edition
                If content.Contains("Diamond Edition") Then
                    ' The second Diamond block uses the same test as the first. It repeats the
                    ' first block's texts, also checks CheckBox6 and labels it Extra Tools, and
                    ' then returns. Diamond content therefore calls diamondunlock twice. If "Dev
                    ' Edition" is also present, it is called three times, and this block runs
                    ' after the Dev block, so the title and CheckBox5 end with the plain Diamond
                    ' texts.
                    CheckBox1.Text = "Raven Security - Free Edition"
                    CheckBox2.Text = "Raven Security - Bronze Edition"
                    CheckBox3.Text = "Raven Security - Silver Edition"
                    CheckBox4.Text = "Raven Security - Gold Edition"
                    CheckBox5.Text = "Raven Security - Diamond Edition Enabled"
                    CheckBox6.Text = "Raven Security - Extra Tools"
                    Dim editiontype As String
                    editiontype = "Diamond Edition"
                    FormSkin1.Text = "Raven Security  (" & editiontype & ")  For " & My.User.Name
                    'Menu And Checkboxes
                    CheckBox1.CheckState = CheckState.Checked
                    CheckBox2.CheckState = CheckState.Checked
                    CheckBox3.CheckState = CheckState.Checked
                    CheckBox4.CheckState = CheckState.Checked
                    CheckBox5.CheckState = CheckState.Checked
                    CheckBox6.CheckState = CheckState.Checked
                    'notification
                    FlatAlertBox1.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox1.Text = "Bronze Edition was licensed successfully!"
                    FlatAlertBox2.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox2.Text = "Silver Edition was licensed successfully!"
                    FlatAlertBox3.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox3.Text = "Gold Edition was licensed successfully!"
                    FlatAlertBox4.kind = FlatAlertBox._Kind.Success
                    FlatAlertBox4.Text = "Diamond Edition was licensed successfully!"
                    'Notification Boxs
                    NotificationBox6.NotificationType = NotificationBox.Type.Success
                    NotificationBox6.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    NotificationBox7.NotificationType = NotificationBox.Type.Success
                    NotificationBox7.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    NotificationBox8.NotificationType = NotificationBox.Type.Success
                    NotificationBox8.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    NotificationBox9.NotificationType = NotificationBox.Type.Success
                    NotificationBox9.Text = "This version of Raven Security has been licensed for use! The available features are below!"
                    'purchase
                    BronzePicture.Visible = False
                    BronzePurchaseButton.Visible = False
                    SilverPicture.Visible = False
                    SilverPurchaseButton.Visible = False
                    GoldPicture.Visible = False
                    GoldPurchaseButton.Visible = False
                    DiamondPicture.Visible = False
                    DiamondPurchaseButton.Visible = False
                    FeatureListbox.Visible = False
                    FeaturePicturebox.Visible = False
                    FeaturePurchesButton.Visible = False
                    diamondunlock()
                    licx.Close()
                    Return
                End If
            Else
                ' This branch is taken only when the license file does not exist. An existing file
                ' with no marker matches no block and leaves every control in its designer state,
                ' apart from the alerts made visible above.
                MessageBox.Show("Sorry but your license file may be corrupted and can not be loaded!" & vbNewLine _
                                & "Please restart Raven Security to see if the problem resolves by it self!" & vbNewLine _
                                & "If this is your first time starting Raven Security this is a required proccess, please restart Raven Security!" & vbNewLine _
                                & "Please contact support for a new license file if the problem presists!", "Licesnse file is corrupted!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The Free license is fetched to the same path after the message box is dismissed,
                ' so once the download succeeds the next start takes the read branch. If the
                ' download throws, the empty Catch skips all the Free settings below.
                My.Computer.Network.DownloadFile("http://northwindlabs.example/Subscriptions/Free/licx.database.raven", Application.StartupPath + "\License\licx.database.raven")
                'Demo Assignments
                'Load Tabs/Controls
                'Free Edition
                Dim editiontype As String
                ' The Free state is applied here without reading the downloaded file. It matches
                ' the Free block above, except that FormSkin1.Text is set among the notification
                ' lines; the steps don't depend on one another, so that order changes nothing.
                editiontype = "Free Edition"
                'Checkbox And Menu Checks
                CheckBox1.CheckState = CheckState.Checked
                CheckBox1.Text = "Raven Security - Free Edition Enabled"
                'notification
                FlatAlertBox1.kind = FlatAlertBox._Kind.Error
                FlatAlertBox1.Text = "Bronze Edition was not licensed successfully!"
                FlatAlertBox2.kind = FlatAlertBox._Kind.Error
                FlatAlertBox2.Text = "Silver Edition was not licensed successfully!"
                FlatAlertBox3.kind = FlatAlertBox._Kind.Error
                FlatAlertBox3.Text = "Gold Edition was not licensed successfully!"
                FlatAlertBox4.kind = FlatAlertBox._Kind.Error
                FlatAlertBox4.Text = "Diamond Edition was not licensed successfully!"
                'Notification Boxs
                NotificationBox6.NotificationType = NotificationBox.Type.Warning
                NotificationBox6.Text = "Sorry but this version of Raven Security is not licensed! You only have the " & editiontype.ToString & ". Please purchase Bronze Subscription to access these features!"
                NotificationBox7.NotificationType = NotificationBox.Type.Warning
                NotificationBox7.Text = "Sorry but this version of Raven Security is not licensed! You only have the " & editiontype.ToString & ". Please purchase Silver Subscription to access these features!"
                NotificationBox8.NotificationType = NotificationBox.Type.Warning
                NotificationBox8.Text = "Sorry but this version of Raven Security is not licensed! You only have the " & editiontype.ToString & ". Please purchase Gold Subscription to access these features!"
                NotificationBox9.NotificationType = NotificationBox.Type.Warning
                FormSkin1.Text = "Raven Security  (" & editiontype & ")  For " & My.User.Name
                NotificationBox9.Text = "Sorry but this version of Raven Security is not licensed! You only have the " & editiontype.ToString & ". Please purchase Diamond Subscription to access these features!"
                'purchase
                BronzePicture.Visible = True
                ' All purchase pictures and buttons are shown, as in the Free block.
                BronzePurchaseButton.Visible = True
                SilverPicture.Visible = True
                SilverPurchaseButton.Visible = True
                GoldPicture.Visible = True
                GoldPurchaseButton.Visible = True
                DiamondPicture.Visible = True
                DiamondPurchaseButton.Visible = True
                'End Of Free
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread once bw starts. It waits ten seconds in one-second steps,
    ''' reporting 10, 20 and so on up to 100 percent, then refreshes offers and news and checks for
    ''' updates. The percentages come from the step count alone, not from download progress.
    ''' </summary>
    Private Sub bw_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        For i = 1 To 10
            ' Cancellation is checked once a second, before each sleep. A request exits the loop
            ' with e.Cancel set, but the code after Next still runs, so the refreshes and the
            ' update check run on a cancelled worker too. For example, a cancel during the fourth
            ' sleep still lets the report of 40 go out, and then i = 5 sees the flag.
            If bw.CancellationPending Then
                e.Cancel = True
                Exit For
            Else
                System.Threading.Thread.Sleep(1000)
                ' i * 10 maps steps 1 to 10 onto 10 to 100, so the last report is exactly 100, the
                ' value bw_RunWorkerCompleted tests for.
                bw.ReportProgress(i * 10)
            End If
        Next
        Try
            ' Both refreshes share one Try. If offersrefresh throws, newsrefresh is skipped and
            ' the message box is shown from this worker thread.
            offersrefresh()
            newsrefresh()
        Catch ex As Exception
            MessageBox.Show("Sorry but something went wrong! Try to refresh server data." & "Original Error: " & ex.Message, "Error", MessageBoxButtons.OK)
        End Try
        ' updatescheck sits outside the Try, so an exception from it ends DoWork and reaches
        ' bw_RunWorkerCompleted as e.Error.
        updatescheck()
    End Sub

    ''' <summary>
    ''' Raised on the thread that called RunWorkerAsync, so it can set the bar directly. The plain
    ''' percentage text is written first, then replaced for the values 10 to 90 below; 100 matches
    ''' none of them and keeps just "100%".
    ''' </summary>
    Private Sub bw_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs)
        GenesisProgressBar1.MainText = e.ProgressPercentage.ToString() & "%"
        GenesisProgressBar1.Value = e.ProgressPercentage
        'update main txt
        If GenesisProgressBar1.Value = 10 Then
            ' Each label belongs to a fixed percentage, e.g. 40 shows "40% Downloading News...".
            ' The refresh calls run only after the loop, so no download has started when these
            ' labels appear.
            GenesisProgressBar1.MainText = e.ProgressPercentage.ToString & "% Checking Server..."
        End If
        If GenesisProgressBar1.Value = 20 Then
            GenesisProgressBar1.MainText = e.ProgressPercentage.ToString & "% Downloading Offers..."
        End If
        If GenesisProgressBar1.Value = 30 Then
            GenesisProgressBar1.MainText = e.ProgressPercentage.ToString & "% Downloading Offers..."
        End If
        If GenesisProgressBar1.Value = 40 Then
            GenesisProgressBar1.MainText = e.ProgressPercentage.ToString & "% Downloading News..."
        End If
        If GenesisProgressBar1.Value = 50 Then
            GenesisProgressBar1.MainText = e.ProgressPercentage.ToString & "% Downloading News..."
        End If
        If GenesisProgressBar1.Value = 60 Then
            GenesisProgressBar1.MainText = e.ProgressPercentage.ToString & "% Patching Files..."
        End If
        If GenesisProgressBar1.Value = 70 Then
            GenesisProgressBar1.MainText = e.ProgressPercentage.ToString & "% Checking Files..."
        End If
        If GenesisProgressBar1.Value = 80 Then
            GenesisProgressBar1.MainText = e.ProgressPercentage.ToString & "% Finishing Up..."
        End If
        If GenesisProgressBar1.Value = 90 Then
            GenesisProgressBar1.MainText = e.ProgressPercentage.ToString & "% Finishing Up..."
        End If
    End Sub

    ''' <summary>
    ''' Runs on the starting thread when DoWork ends. The animation form is hidden in every outcome.
    ''' </summary>
    Private Sub bw_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        animateform.Hide()
        ' The cancelled branch is empty. A cancelled run skips the error and reset steps but still
        ' shows the welcome balloon below, and the progress bar keeps its last value and stays
        ' visible.
        If e.Cancelled = True Then
        ElseIf e.Error IsNot Nothing Then
            ' An exception that escaped DoWork, e.g. from updatescheck, is reported here, and
            ' Return skips the balloon.
            MessageBox.Show("Sorry but something went wrong! Try to refresh server data." & "Original Error: " & e.Error.Message, "Error", MessageBoxButtons.OK)
            Return
        Else
            GenesisProgressBar1.MainText = "Done! Please Wait..."
            ' After an uncancelled run the last report was 100, so this test holds and the bar is
            ' reset to 0 and hidden.
            If GenesisProgressBar1.Value = 100 Then
                GenesisProgressBar1.MainText = "Done! Please Wait..."
                GenesisProgressBar1.Value = 0
                GenesisProgressBar1.Visible = False
            End If
        End If
        ' Reached on success and on cancellation, never after an error. The balloon is requested
        ' with a 5000 millisecond timeout.
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "Welcome to Raven Security"
        NotifyIcon1.BalloonTipText = "Raven Security is done downloading data for news and offer tab!"
        NotifyIcon1.Visible = True
        NotifyIcon1.ShowBalloonTip(5000)
    End Sub

    Sub thread11()
        Try

        Catch ex As Exception

        End Try
    End Sub


End Class
