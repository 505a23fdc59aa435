' Raven Security's theme controls: plain WinForms controls that paint their colours, text and state
' (buttons, labels, alert and notification boxes, toggles, progress bars, text boxes, tab controls,
' group boxes and the form skin used by the designers).

' Common base of the painted controls: double-buffered, allows a transparent back colour,
' repaints when its text changes and raises Click for every click.
Public MustInherit Class ThemeControl
    Inherits Control

    ''' <summary>
    ''' UserPaint, AllPaintingInWmPaint and OptimizedDoubleBuffer leave all drawing to OnPaint in an
    ''' off-screen buffer, without flicker. ResizeRedraw repaints the whole control on resize, since
    ''' every layout here is computed from Width and Height. SupportsTransparentBackColor lets
    ''' BackColor carry an alpha value.
    ''' </summary>
    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                 ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        ' With standard double-click off, a second quick click raises Click again instead of
        ' DoubleClick, so FlatToggle flips on every click.
        SetStyle(ControlStyles.StandardDoubleClick, False)
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        ' Every painted control draws Text in OnPaint, so a text change must invalidate.
        ' ThemeTextBox routes its inner box's changes here too.
        Invalidate()
    End Sub

    ''' <summary>
    ''' Text is always centred vertically; align only sets the horizontal placement. DrawString
    ''' wraps the text inside r and clips what doesn't fit. The brush and format are disposed after
    ''' each call.
    ''' </summary>
    Friend Shared Sub DrawText(g As Graphics, s As String, f As Font, c As Color, r As Rectangle, Optional align As StringAlignment = StringAlignment.Center)
        Using b As New SolidBrush(c), sf As New StringFormat With {.Alignment = align, .LineAlignment = StringAlignment.Center}
            g.DrawString(s, f, b, r, sf)
        End Using
    End Sub

    ''' <summary>
    ''' A new brush is created and disposed for each fill, so callers need not own any GDI objects.
    ''' </summary>
    Friend Shared Sub FillRect(g As Graphics, c As Color, r As Rectangle)
        Using b As New SolidBrush(c)
            g.FillRectangle(b, r)
        End Using
    End Sub

    ' Fills the control and draws the text.
    Protected Sub PaintButton(g As Graphics, back As Color, fore As Color)
        ' The fill goes first so the text is drawn on top of it; both use the whole client area.
        FillRect(g, back, ClientRectangle)
        DrawText(g, Text, Font, fore, ClientRectangle)
    End Sub
End Class

' Common base of the containers: painted back colour and a thin border.
Public MustInherit Class ThemeContainer
    Inherits ContainerControl

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                 ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        Invalidate()
    End Sub

    ''' <summary>
    ''' The border is drawn at Width - 1 and Height - 1 because a one-pixel pen covers one pixel
    ''' more than the rectangle's size. Drawing at the full size would push the right and bottom
    ''' edges outside the control.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ThemeControl.FillRect(e.Graphics, BackColor, ClientRectangle)
        Using p As New Pen(Color.FromArgb(180, 180, 180))
            e.Graphics.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
        End Using
    End Sub
End Class

' Fills its form: a header with the title, a body, a border. Dragging the header moves the form.
Public Class FormSkin
    Inherits ThemeContainer

    ''' <summary>
    ''' The top 50 pixels are both the painted header and the only area that starts a drag.
    ''' </summary>
    Private Const HeaderHeight As Integer = 50
    ''' <summary>
    ''' _dragging and _down carry the drag from OnMouseDown through OnMouseMove to OnMouseUp; _down
    ''' is in this control's coordinates.
    ''' </summary>
    Private _dragging As Boolean
    Private _down As Point

    Public Property BaseColor As Color = Color.FromArgb(60, 70, 73)
    Public Property BorderColor As Color = Color.FromArgb(53, 58, 60)
    Public Property FlatColor As Color = Color.FromArgb(35, 168, 109)
    Public Property HeaderColor As Color = Color.FromArgb(45, 47, 49)
    Public Property HeaderMaximize As Boolean

    Public Sub New()
        Dock = DockStyle.Fill
        Font = New Font("Segoe UI", 12.0!)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' Only the left button, pressed inside the header, starts a drag.
        If e.Button = MouseButtons.Left AndAlso e.Y < HeaderHeight Then
            _dragging = True
            _down = e.Location
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' Any button release ends the drag.
        _dragging = False
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim f As Form = FindForm()
        If _dragging AndAlso f IsNot Nothing AndAlso f.WindowState = FormWindowState.Normal Then
            ' The form moves by the pointer's offset from the press point. For example, pressed at
            ' (100, 20) and now at (130, 25), the form moves 30 right and 5 down. Because the
            ' control moves with the form, the next e.Location is measured from the new position,
            ' so _down stays valid. Maximised and minimised forms are never moved.
            f.Location = New Point(f.Left + e.X - _down.X, f.Top + e.Y - _down.Y)
        End If
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        ThemeControl.FillRect(g, BaseColor, ClientRectangle)
        ThemeControl.FillRect(g, HeaderColor, New Rectangle(0, 0, Width, HeaderHeight))
        ' The 4×18 accent bar starts at y 16, which centres it in the 50-pixel header: (50 - 18) /
        ' 2 = 16. The title starts at x 22, just right of it.
        ThemeControl.FillRect(g, FlatColor, New Rectangle(10, 16, 4, 18))
        ThemeControl.DrawText(g, Text, Font, Color.FromArgb(243, 243, 243), New Rectangle(22, 0, Width - 22, HeaderHeight), StringAlignment.Near)
        Using p As New Pen(BorderColor)
            g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
        End Using
    End Sub
End Class

Public Class FlatButton
    Inherits ThemeControl

    Public Property BaseColor As Color = Color.FromArgb(35, 168, 109)
    Public Property TextColor As Color = Color.FromArgb(243, 243, 243)
    Public Property Rounded As Boolean

    Public Sub New()
        Size = New Size(106, 32)
        Cursor = Cursors.Hand
    End Sub

    ' What the button shows: its text (FlatClose and FlatMini show their sign).
    Protected Overridable ReadOnly Property Caption As String
        Get
            Return Text
        End Get
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ' Disabled buttons are filled grey whatever BaseColor is. So Form1's locked buttons look
        ' grey until an unlock sub enables them.
        FillRect(e.Graphics, If(Enabled, BaseColor, Color.FromArgb(110, 110, 110)), ClientRectangle)
        ' Caption is overridable, so FlatClose and FlatMini draw their sign through the same paint
        ' code.
        DrawText(e.Graphics, Caption, Font, TextColor, ClientRectangle)
    End Sub
End Class

' Closes its form.
Public Class FlatClose
    Inherits FlatButton

    Public Sub New()
        Size = New Size(18, 18)
        BaseColor = Color.FromArgb(168, 35, 35)
    End Sub

    Protected Overrides ReadOnly Property Caption As String
        Get
            Return "X"
        End Get
    End Property

    Protected Overrides Sub OnClick(e As EventArgs)
        ' MyBase.OnClick runs first, so Click handlers run before the form closes. FindForm
        ' returns Nothing when the button isn't on a form, and then nothing happens.
        MyBase.OnClick(e)
        If FindForm() IsNot Nothing Then FindForm().Close()
    End Sub
End Class

' Minimises its form.
Public Class FlatMini
    Inherits FlatButton

    Public Sub New()
        Size = New Size(18, 18)
        BaseColor = Color.FromArgb(45, 47, 49)
    End Sub

    Protected Overrides ReadOnly Property Caption As String
        Get
            Return "-"
        End Get
    End Property

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        ' Click handlers run before the minimise, as in FlatClose; without a parent form nothing
        ' happens.
        If FindForm() IsNot Nothing Then FindForm().WindowState = FormWindowState.Minimized
    End Sub
End Class

Public Class FlatLabel
    Inherits Label
End Class

' A coloured message bar whose colour tells its kind (success, error, info).
Public Class FlatAlertBox
    Inherits ThemeControl

    Public Enum _Kind
        Success
        [Error]
        Info
    End Enum

    Private _k As _Kind

    Public Property kind As _Kind
        Get
            Return _k
        End Get
        Set(value As _Kind)
            ' Changing the kind repaints at once, because the colours are chosen in OnPaint.
            _k = value
            Invalidate()
        End Set
    End Property

    Public Sub New()
        Size = New Size(576, 42)
        Font = New Font("Segoe UI", 10.0!)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim back, fore As Color
        ' Info is the Case Else, so any value other than Success and Error is painted with the
        ' info colours.
        Select Case _k
            Case _Kind.Success
                back = Color.FromArgb(60, 85, 79) : fore = Color.FromArgb(35, 168, 109)
            Case _Kind.Error
                back = Color.FromArgb(87, 71, 71) : fore = Color.FromArgb(254, 142, 122)
            Case Else
                back = Color.FromArgb(70, 91, 94) : fore = Color.FromArgb(97, 185, 186)
        End Select
        FillRect(e.Graphics, back, ClientRectangle)
        ' A 6-pixel stripe in the text colour marks the left edge; the text starts at x 16, clear
        ' of it.
        FillRect(e.Graphics, fore, New Rectangle(0, 0, 6, Height))
        DrawText(e.Graphics, Text, Font, fore, New Rectangle(16, 0, Width - 16, Height), StringAlignment.Near)
    End Sub
End Class

' Tab control whose tabs are painted in BaseColor, the selected one in ActiveColor.
Public Class FlatTabControl
    Inherits TabControl

    Public Property BaseColor As Color = Color.FromArgb(45, 47, 49)
    Public Property ActiveColor As Color = Color.FromArgb(35, 168, 109)

    Public Sub New()
        ' OwnerDrawFixed makes OnDrawItem fire for each tab header, and Fixed gives every tab the
        ' same size, set by ItemSize.
        DrawMode = TabDrawMode.OwnerDrawFixed
        SizeMode = TabSizeMode.Fixed
    End Sub

    Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
        ' The tab at SelectedIndex gets ActiveColor and all others get BaseColor.
        ThemeControl.FillRect(e.Graphics, If(e.Index = SelectedIndex, ActiveColor, BaseColor), e.Bounds)
        ThemeControl.DrawText(e.Graphics, TabPages(e.Index).Text, Font, Color.FromArgb(243, 243, 243), e.Bounds)
        ' The base call comes after painting, so DrawItem handlers can draw on top of this fill
        ' and text.
        MyBase.OnDrawItem(e)
    End Sub
End Class

Public Class TheEmpireTabcontrol
    Inherits TabControl
End Class

' A painted frame around an inner borderless TextBox; Text and the edit settings are the inner box's.
Public MustInherit Class ThemeTextBox
    Inherits ThemeControl

    ''' <summary>
    ''' VB assigns field initialisers only after the base constructors return. Members that base
    ''' construction may reach, such as Text, font changes and resizes, therefore test Box for
    ''' Nothing.
    ''' </summary>
    Protected WithEvents Box As New TextBox With {.BorderStyle = BorderStyle.None}

    ''' <summary>
    ''' Box takes the given colours and this control's font. Setting Size last, after Controls.Add,
    ''' raises OnResize, which places Box through LayoutBox.
    ''' </summary>
    Protected Sub New(back As Color, fore As Color)
        Box.BackColor = back
        Box.ForeColor = fore
        Box.Font = Font
        Controls.Add(Box)
        Size = New Size(150, 29)
    End Sub

    ''' <summary>
    ''' Text reads and writes the inner box, so text set in the designer and text the user types are
    ''' the same string.
    ''' </summary>
    Public Overrides Property Text As String
        Get
            If Box Is Nothing Then Return MyBase.Text
            Return Box.Text
        End Get
        Set(value As String)
            If Box Is Nothing Then MyBase.Text = value Else Box.Text = value
        End Set
    End Property

    Public Property MaxLength As Integer
        Get
            Return Box.MaxLength
        End Get
        Set(value As Integer)
            Box.MaxLength = value
        End Set
    End Property

    Public Property Multiline As Boolean
        Get
            Return Box.Multiline
        End Get
        Set(value As Boolean)
            Box.Multiline = value
        End Set
    End Property

    Public Property [ReadOnly] As Boolean
        Get
            Return Box.ReadOnly
        End Get
        Set(value As Boolean)
            Box.ReadOnly = value
        End Set
    End Property

    Public Property TextAlign As HorizontalAlignment
        Get
            Return Box.TextAlign
        End Get
        Set(value As HorizontalAlignment)
            Box.TextAlign = value
        End Set
    End Property

    Public Property UseSystemPasswordChar As Boolean
        Get
            Return Box.UseSystemPasswordChar
        End Get
        Set(value As Boolean)
            Box.UseSystemPasswordChar = value
        End Set
    End Property

    Private Sub Box_TextChanged(sender As Object, e As EventArgs) Handles Box.TextChanged
        ' The inner box's TextChanged is relayed as this control's TextChanged; ThemeControl's
        ' override then also repaints the frame.
        OnTextChanged(e)
    End Sub

    Private Sub Box_Click(sender As Object, e As EventArgs) Handles Box.Click
        ' Clicks inside the inner box are raised as clicks on this control, since the box covers
        ' most of it.
        OnClick(e)
    End Sub

    Protected Overrides Sub OnFontChanged(e As EventArgs)
        MyBase.OnFontChanged(e)
        ' In a single-line If, statements separated by a colon all belong to Then, so the relayout
        ' runs only when Box exists.
        If Box IsNot Nothing Then Box.Font = Font : LayoutBox()
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        LayoutBox()
    End Sub

    Private Sub LayoutBox()
        If Box Is Nothing Then Return
        ' The box is centred vertically and inset 6 pixels on each side. For example, a 150×29
        ' control with a 20-pixel-high box gives bounds (6, 4, 138, 20), because (29 - 20) \ 2 =
        ' 4.
        Box.SetBounds(6, (Height - Box.Height) \ 2, Width - 12, Box.Height)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ' The frame is filled with the inner box's back colour, so the area around the box matches
        ' it; the grey border is then drawn inside the edge.
        FillRect(e.Graphics, Box.BackColor, ClientRectangle)
        Using p As New Pen(Color.FromArgb(120, 120, 120))
            e.Graphics.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
        End Using
    End Sub
End Class

Public Class FlatTextBox
    Inherits ThemeTextBox

    Public Sub New()
        MyBase.New(Color.FromArgb(45, 47, 49), Color.FromArgb(192, 192, 192))
    End Sub

    ''' <summary>
    ''' TextColor is the inner box's ForeColor; the outer ForeColor isn't passed to the box in this
    ''' class.
    ''' </summary>
    Public Property TextColor As Color
        Get
            Return Box.ForeColor
        End Get
        Set(value As Color)
            Box.ForeColor = value
        End Set
    End Property
End Class

Public Class GenesisTextbox
    Inherits ThemeTextBox

    Public Sub New()
        MyBase.New(Color.FromArgb(245, 245, 245), Color.FromArgb(150, 150, 150))
    End Sub

    Protected Overrides Sub OnForeColorChanged(e As EventArgs)
        MyBase.OnForeColorChanged(e)
        ' Here the outer ForeColor is copied to the inner box whenever it changes, after Box
        ' exists.
        If Box IsNot Nothing Then Box.ForeColor = ForeColor
    End Sub
End Class

' On/off switch: a click toggles Checked and raises CheckedChanged.
Public Class FlatToggle
    Inherits ThemeControl

    Public Enum _Options
        Style3
    End Enum

    ''' <summary>
    ''' CheckedChanged is raised only by clicks, not by setting Checked in code. Form1_Load, for
    ''' instance, sets Checked and then applies the value itself.
    ''' </summary>
    Public Event CheckedChanged(sender As Object)

    Private _checked As Boolean
    Private _style As _Options

    Public Property Options As _Options
        Get
            Return _style
        End Get
        Set(value As _Options)
            _style = value
        End Set
    End Property

    Public Property Checked As Boolean
        Get
            Return _checked
        End Get
        Set(value As Boolean)
            _checked = value
            Invalidate()
        End Set
    End Property

    Public Sub New()
        Size = New Size(76, 33)
        Cursor = Cursors.Hand
    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        ' The value flips first, so CheckedChanged handlers read the new state; the Click event
        ' follows last, through MyBase.OnClick.
        Checked = Not _checked
        RaiseEvent CheckedChanged(Me)
        MyBase.OnClick(e)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        ' Worked example for the default 76×33: the track is (0, 4, 75, 24) and the knob is 37
        ' wide. Checked puts the knob at x 38 and "ON" in the left half. Unchecked puts the knob
        ' at x 0 and "OFF" at x 38.
        Dim track As New Rectangle(0, 4, Width - 1, Height - 9)
        FillRect(g, If(_checked, Color.FromArgb(35, 168, 109), Color.FromArgb(100, 100, 100)), track)
        Dim knobW As Integer = track.Width \ 2
        Dim knob As New Rectangle(If(_checked, track.Right - knobW, track.Left), track.Top, knobW, track.Height)
        FillRect(g, Color.FromArgb(243, 243, 243), knob)
        Dim label As New Rectangle(If(_checked, track.Left, track.Right - knobW), track.Top, knobW, track.Height)
        DrawText(g, If(_checked, "ON", "OFF"), Font, Color.White, label)
    End Sub
End Class

' Bar filled to Value of Maximum (Value is kept within 0..Maximum), showing the percentage.
Public Class FlatProgressBar
    Inherits ThemeControl

    Private _value As Integer
    Private _maximum As Integer = 100

    Public Property ProgressColor As Color = Color.FromArgb(35, 168, 109)
    Public Property DarkerProgress As Color = Color.FromArgb(23, 148, 92)

    Public Sub New()
        Size = New Size(300, 42)
        BackColor = Color.FromArgb(60, 70, 73)
    End Sub

    Public Property Maximum As Integer
        Get
            Return _maximum
        End Get
        Set(value As Integer)
            ' A negative maximum becomes 0, and a Value above the new maximum is lowered to it, so
            ' 0 ≤ Value ≤ Maximum always holds.
            _maximum = Math.Max(value, 0)
            If _value > _maximum Then _value = _maximum
            Invalidate()
        End Set
    End Property

    Public Property Value As Integer
        Get
            Return _value
        End Get
        Set(value As Integer)
            ' Clamped into 0..Maximum: with Maximum 100, setting 150 stores 100 and setting -5
            ' stores 0.
            _value = Math.Max(0, Math.Min(value, _maximum))
            Invalidate()
        End Set
    End Property

    ' The text drawn on the bar.
    Protected Overridable ReadOnly Property Caption As String
        Get
            ' The product is computed as a Long so Value * 100 can't overflow Integer. Integer
            ' division truncates, e.g. 2 of 3 gives 200 \ 3 = 66, shown as "66%". A maximum of 0
            ' shows "0%" instead of dividing by zero.
            Return If(_maximum = 0, 0, CInt(CLng(_value) * 100 \ _maximum)) & "%"
        End Get
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        FillRect(g, BackColor, ClientRectangle)
        ' The filled width is scaled by Value over Maximum, e.g. 50 of 200 on a 300-pixel bar
        ' gives 75 pixels; the Long product again avoids overflow.
        Dim w As Integer = If(_maximum = 0, 0, CInt(CLng(Width) * _value \ _maximum))
        FillRect(g, ProgressColor, New Rectangle(0, 0, w, Height))
        ' The darker 4-pixel strip lies along the bottom of the filled part only.
        FillRect(g, DarkerProgress, New Rectangle(0, Height - 4, w, 4))
        DrawText(g, Caption, Font, Color.FromArgb(243, 243, 243), ClientRectangle)
    End Sub
End Class

' Progress bar showing MainText.
Public Class GenesisProgressBar
    Inherits FlatProgressBar

    ''' <summary>
    ''' Starting from an empty string keeps Caption from ever being Nothing before MainText is set.
    ''' </summary>
    Private _mainText As String = ""

    Public Sub New()
        Size = New Size(300, 22)
    End Sub

    Public Property MainText As String
        Get
            Return _mainText
        End Get
        Set(value As String)
            _mainText = value
            Invalidate()
        End Set
    End Property

    Public Property Showtext As Boolean

    ''' <summary>
    ''' MainText replaces the percentage, so this bar draws no percentage at all.
    ''' </summary>
    Protected Overrides ReadOnly Property Caption As String
        Get
            Return _mainText
        End Get
    End Property
End Class

''' <summary>
''' All painting comes from ThemeContainer: a BackColor fill and a grey one-pixel border.
''' </summary>
Public Class FlatGroupBox
    Inherits ThemeContainer
End Class

Public Class GenesisGroupBox
    Inherits ThemeContainer
End Class

Public Class TheEmpireGroupBox
    Inherits ThemeContainer
End Class

Public Class GroupPanelBox
    Inherits ThemeContainer
End Class

' Title bar showing its text.
Public Class GenesisHeader
    Inherits ThemeControl

    Public Sub New()
        Size = New Size(300, 40)
        Font = New Font("Segoe UI", 12.0!)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        FillRect(e.Graphics, Color.FromArgb(45, 47, 49), ClientRectangle)
        ' A 3-pixel accent line runs along the bottom edge; the text starts 10 pixels in and is
        ' centred vertically.
        FillRect(e.Graphics, Color.FromArgb(35, 168, 109), New Rectangle(0, Height - 3, Width, 3))
        DrawText(e.Graphics, Text, Font, Color.FromArgb(243, 243, 243), New Rectangle(10, 0, Width - 10, Height), StringAlignment.Near)
    End Sub
End Class

Public Class GenesisFlatLabel
    Inherits Label
End Class

' GenesisButton and ValleyButton: Form1's designer only creates them, never places them.
Public Class GenesisButton
    Inherits ThemeControl
End Class

Public Class ValleyButton
    Inherits ThemeControl
End Class

' Blue button.
Public Class ButtonBlue
    Inherits ThemeControl

    Public Property Image As Image
    Public Property NoRounding As Boolean

    Public Sub New()
        Size = New Size(100, 29)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ' The colours are fixed here, so BackColor and ForeColor set on the control don't change
        ' how it looks.
        PaintButton(e.Graphics, Color.FromArgb(52, 120, 200), Color.White)
    End Sub
End Class

' Dark button.
Public Class TheEmpireButton
    Inherits ThemeControl

    Public Enum ImageAlignments
        Left
    End Enum

    Public Property Image As Image
    Public Property ImageAlignment As ImageAlignments

    Public Sub New()
        Size = New Size(94, 38)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ' As in ButtonBlue, the colours are fixed and the text is centred over the whole control.
        PaintButton(e.Graphics, Color.FromArgb(40, 40, 40), Color.White)
    End Sub
End Class

' Check box drawn as a slider at the right of its text; the designers set every one checked and disabled.
Public Class TheEmpireCheckbox
    Inherits ThemeControl

    Public Enum SliderLocations
        Right
    End Enum

    Public Property Checked As Boolean
    Public Property SliderLocation As SliderLocations

    Public Sub New()
        Size = New Size(116, 21)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        ' The slider is at most 36 pixels wide and never wider than half the control. For example,
        ' at 116×21 it sits at (80, 2, 36, 17), its green right half starts at x 98, and the text
        ' gets 74 pixels from x 2.
        Dim sw As Integer = Math.Min(36, Width \ 2)
        Dim slider As New Rectangle(Width - sw, 2, sw, Height - 4)
        FillRect(g, Color.FromArgb(225, 225, 225), slider)
        FillRect(g, Color.FromArgb(35, 168, 109), New Rectangle(slider.Right - sw \ 2, slider.Top, sw \ 2, slider.Height))
        DrawText(g, Text, Font, Color.Gray, New Rectangle(2, 0, Width - sw - 6, Height), StringAlignment.Near)
    End Sub
End Class

' Message box of a type (notice, success, warning, help).
Public Class NotificationBox
    Inherits ThemeControl

    Public Enum Type
        Notice
        Success
        Warning
        Help
    End Enum

    Private _type As Type

    Public Property RoundedCorners As Boolean
    Public Property ShowCloseButton As Boolean
    Public Property ShowNotificationBox As Boolean

    Public Sub New()
        Size = New Size(300, 38)
        Font = New Font("Tahoma", 9.0!)
    End Sub

    Public Property NotificationType As Type
        Get
            Return _type
        End Get
        Set(value As Type)
            _type = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Dim mark As Color
        ' Notice falls to Case Else, so it and any other value get the grey mark.
        Select Case _type
            Case Type.Success : mark = Color.FromArgb(35, 168, 109)
            Case Type.Warning : mark = Color.FromArgb(230, 160, 30)
            Case Type.Help : mark = Color.FromArgb(52, 120, 200)
            Case Else : mark = Color.FromArgb(120, 120, 120)
        End Select
        FillRect(g, BackColor, ClientRectangle)
        FillRect(g, mark, New Rectangle(0, 0, 5, Height))
        Using bold As New Font(Font, FontStyle.Bold)
            ' The bold first line is the enum name itself (e.g. "Warning"). The body text starts
            ' just below its height, and the bold font is disposed after both lines are drawn.
            DrawText(g, _type.ToString(), bold, ForeColor, New Rectangle(12, 2, Width - 14, bold.Height), StringAlignment.Near)
            DrawText(g, Text, Font, ForeColor, New Rectangle(12, bold.Height + 2, Width - 14, Height - bold.Height - 4), StringAlignment.Near)
        End Using
    End Sub
End Class

' Group with a 30-pixel title bar; clicking the bar opens (Checked, size OpenSize) or folds it.
Public Class GroupDropBox
    Inherits ThemeContainer

    Private Const HeaderHeight As Integer = 30
    ''' <summary>
    ''' Each box starts open; _openSize remembers the size to restore when it is opened again.
    ''' </summary>
    Private _checked As Boolean = True
    Private _openSize As Size

    Public Property NoRounding As Boolean

    Public Sub New()
        Size = New Size(200, 150)
        ' The first open restores the default 200×150 unless OpenSize or a fold has changed it.
        _openSize = Size
    End Sub

    Public Property OpenSize As Size
        Get
            Return _openSize
        End Get
        Set(value As Size)
            _openSize = value
        End Set
    End Property

    Public Property Checked As Boolean
        Get
            Return _checked
        End Get
        Set(value As Boolean)
            ' Folding an open box first saves its current size. For example, a box at 200×150
            ' folds to height 30 and opens back to 200×150.
            If _checked AndAlso Not value Then _openSize = Size
            _checked = value
            If value Then
                Size = _openSize
            Else
                ' Folding changes only the height, so the box keeps its width.
                Height = HeaderHeight
            End If
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        ' Only clicks in the 30-pixel header toggle the box. Clicks on child controls go to those
        ' controls and don't reach this handler.
        If e.Y < HeaderHeight Then Checked = Not _checked
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ' The base paint draws the body fill and border first, and the header is painted over it.
        ' The title leaves 36 pixels free at the right for the "-" or "+" sign drawn in the last
        ' 28 pixels.
        MyBase.OnPaint(e)
        Dim header As New Rectangle(0, 0, Width, HeaderHeight)
        ThemeControl.FillRect(e.Graphics, Color.FromArgb(235, 235, 235), header)
        ThemeControl.DrawText(e.Graphics, Text, Font, ForeColor, New Rectangle(8, 0, Width - 36, HeaderHeight), StringAlignment.Near)
        ThemeControl.DrawText(e.Graphics, If(_checked, "-", "+"), Font, ForeColor, New Rectangle(Width - 28, 0, 28, HeaderHeight))
    End Sub
End Class
