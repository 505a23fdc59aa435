Imports System.Reflection
Imports Raven_Security.My.MyProject

' The video, tile, purchase and other-product buttons of Form1. Opening an address or a Windows
' tool throws here (Mono has no shell handler): the tests follow each one to its Process.Start.
Public Class ProductTests
    <Fact>
    Public Sub FindOutMoreButtonsShowTheVideoOfTheirScan()
        Dim form = StartForm1()
        ' Each tuple holds a button, the last part of its video address and the scan name shown in
        ' the window title.
        For Each v In {(form.TheEmpireButton1, "quick-scan", "Quick Scan"), (form.TheEmpireButton2, "full-scan", "Full Scan"),
                       (form.TheEmpireButton3, "target-scan", "Target Scan"), (form.TheEmpireButton4, "rootkit-scan", "Rootkit Scan"),
                       (form.TheEmpireButton5, "special-scan", "Special Scan"), (form.TheEmpireButton6, "layer-scan", "Layer Scan"),
                       (form.TheEmpireButton7, "net-scan", ".NET Scan"), (form.TheEmpireButton8, "speed-scan", "Speed Scan"),
                       (form.TheEmpireButton9, "library-scan", "Library Scan"), (form.TheEmpireButton10, "rocket-scan", "Rocket Scan")}
            Click(v.Item1)
            Dim video = Forms.MoreInfoVideo
            Assert.True(video.Visible, v.Item3)
            ' The movie address is a fixed prefix plus the tuple's second item, so
            ' TheEmpireButton7 must load the address ending in "net-scan".
            Assert.Equal("https://videos.fenterio.example/v/" & v.Item2, video.AxShockwaveFlash1.Movie)
            ' The title wraps the display name, for example "Raven Security Videos (.NET Scan)".
            Assert.Equal("Raven Security Videos (" & v.Item3 & ")", video.FormSkin1.Text)
            ' Closing lets the next pass check a fresh default instance from Forms, not the one
            ' this button left open.
            video.Close()
        Next
    End Sub

    <Fact>
    Public Sub LicenceServiceTileAndButtonOpenItsAbout()
        Dim form = StartForm1()
        ' Both ways of opening the same form are wrapped as Actions so one loop checks both.
        For Each open As Action In {AddressOf form.TileItem1.PerformClick, Sub() Click(form.ButtonBlue4)}
            open()
            Dim about = Forms.LicenseServiceAbout
            Assert.True(about.Visible)
            about.Close()
        Next
    End Sub

    <Fact>
    Public Sub SecureUsbAndRecycleTilesRefuseTheFreeEdition()
        Dim form = StartForm1()
        For Each t In {(form.TileItem2, "Secure USB"), (form.TileItem3, "Secure Recycle")}
            ' Run answers the message box and records any exception, so the refusal text can be
            ' compared exactly.
            Dim r = Run(AddressOf t.Item1.PerformClick)
            ' The product name is appended at the end of the second line, so the two tiles differ
            ' only there.
            Assert.Equal({"Error: Invalid Subscription!: You do not have a Bronze or higher subscription!" & vbNewLine &
                          "Please purchase a required subscription to access " & t.Item2 & "!"}, r.Boxes)
            ' No exception means the handler ended after its box without starting any process.
            Assert.Null(r.Thrown)
        Next
        ' After both refusals, no SecureRecycle window may be left among the open forms.
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is Raven_Security.SecureRecycle)
    End Sub

    <Fact>
    Public Sub WindowsToolTilesStartTheirTool()
        Dim form = StartForm1()
        For Each t In {form.TileItem5, form.TileItem6, form.TileItem7, form.TileItem8, form.TileItem9}
            ' Each tile's handler is expected to be named after the tile, for example
            ' TileItem5_ItemClick, and to reach Process.Start.
            Assert.Equal(t.Name & "_ItemClick", Opened(Run(AddressOf t.PerformClick).Thrown))
        Next
    End Sub

    <Fact>
    Public Sub PurchaseButtonsTellOfTheStoreThenOpenIt()
        Dim form = StartForm1(Nothing)
        Click(form.FeaturePurchesButton)
        ' The feature purchase button switches FlatTabControl4 to the page that holds the tier
        ' buttons.
        Assert.Same(form.TabPage16, form.FlatTabControl4.SelectedTab)
        For Each tier In {"Bronze", "Silver", "Gold", "Diamond"}
            ' The search includes child controls, and Single requires exactly one match, for
            ' example one "SilverPurchaseButton".
            Dim r = Run(Sub() Click(form.Controls.Find(tier & "PurchaseButton", True).Single()))
            ' The box is shown before the browser is opened, so its text is recorded even though
            ' the open then throws.
            Assert.Equal({$"{tier} Subscription: You clicked to purchase a '{tier} Subscription', we will now open your browser to take you to our store!"}, r.Boxes)
            Assert.Equal(tier & "PurchaseButton_Click", Opened(r.Thrown))
        Next
    End Sub

    <Fact>
    Public Sub OtherProductButtonsOpenTheirAddresses()
        Dim form = StartForm1()
        ' Handler names need not follow the button name; FlatButton12's handler is
        ' FlatButton12_Click_2.
        For Each p In {(form.FlatButton12, "FlatButton12_Click_2"), (form.FlatButton19, "FlatButton19_Click"),
                       (form.FlatButton20, "FlatButton20_Click"), (form.FlatButton21, "FlatButton21_Click"),
                       (form.FlatButton22, "FlatButton22_Click"), (form.FlatButton23, "FlatButton23_Click")}
            Assert.Equal(p.Item2, Opened(Run(Sub() Click(p.Item1)).Thrown))
        Next
        ' Red Apple asks first: Yes opens its page, No its installer.
        For Each a In {DialogResult.Yes, DialogResult.No}
            Dim r = Run(Sub() Click(form.buttonblue5), a)
            Assert.Equal({"Downloading Red Apple: Do you want to find out more about Red Apple? If not click 'NO' to start downloading Red Apple"}, r.Boxes)
            ' Either answer ends in a Process.Start from the same handler; only the opened target
            ' differs.
            Assert.Equal("buttonblue5_Click", Opened(r.Thrown))
        Next
    End Sub

    ' Runs a click, answering its message boxes; returns their texts and what the click threw.
    Private Function Run(click As Action, Optional answer As DialogResult = DialogResult.OK) As (Boxes As List(Of String), Thrown As Exception)
        Dim thrown As Exception = Nothing
        Dim texts = Boxes(Sub()
                              Try
                                  ' A TargetInvocationException is unwrapped so callers see the
                                  ' handler's own exception, such as the Win32Exception.
                                  click()
                              Catch ex As TargetInvocationException
                                  thrown = ex.InnerException
                              Catch ex As Exception
                                  thrown = ex
                              End Try
                          End Sub, answer)
        Return (texts, thrown)
    End Function

    ' For the Win32Exception of a Process.Start called by one of Form1's handlers: that handler's
    ' name, as the stack trace shows it.
    Private Function Opened(thrown As Exception) As String
        ' Checking the type first makes a click that threw nothing, or threw something else, fail
        ' here.
        Assert.IsType(Of ComponentModel.Win32Exception)(thrown)
        Dim frames = New StackTrace(thrown).GetFrames()
        ' Frames run from the throw point outward, so this finds the innermost Form1 method;
        ' frames without a method are skipped through the null check.
        Dim i = Array.FindIndex(frames, Function(f) f.GetMethod()?.DeclaringType Is GetType(Raven_Security.Form1))
        ' The frame just inside the handler must be Process.Start itself, showing that the handler
        ' called it directly.
        Assert.Equal("System.Diagnostics.Process.Start", frames(i - 1).GetMethod().DeclaringType.FullName & "." & frames(i - 1).GetMethod().Name)
        Return frames(i).GetMethod().Name
    End Function
End Class
