Option Explicit On

''' <summary>
''' A clickable bar with an optional title that can be checked and unchecked.
''' <para>Clicking the bar or its title toggles the checked state and raises LeftClick.
''' Hovering over it switches the title brush.</para>
''' </summary>
Public Class TitleBarControl
    Inherits UserControl
    Public state As Boolean = False
    Public toggle As Boolean = True
    Public shadowLength As Integer = 1

    Public leftShadow As Boolean = True
    Public rightShadow As Boolean = False
    Public titleText As String = ""
    Public titleNormalColor As Color = Color.Black
    Public titleHoverColor As Color = Color.Blue
    Public barUncheckedColor As Color = Color.LightGray
    Public barCheckedColor As Color = Color.Black

    Public barUncheckedBrush As New SolidBrush(Color.LightGray)
    Public barCheckedBrush As New SolidBrush(Color.Black)

    Public autoscale As Boolean = True
    Public vertical As Boolean = False
    Public bartop As Boolean = False
    Public buttonHeight As Integer = 3
    Public Event LeftClick(sender As Control)

    ' Custom fonts with methods to set them.
    Public titleFontNormal As New Font("Arial", 8, FontStyle.Regular)
    Public titleFontBold As New Font("Arial", 8, FontStyle.Bold)
    Public titleNormalBrush As New SolidBrush(Color.Black)
    ''' <summary>
    ''' Same color as the normal brush, so hovering shows no change until titleColors is called.
    ''' </summary>
    Public titleHoverBrush As New SolidBrush(Color.Black)
    ''' <summary>
    ''' This holds the brush object, not the field, so later changes to titleNormalBrush do not
    ''' reach it.
    ''' </summary>
    Public titleBrush As SolidBrush = titleNormalBrush
    Public titleBackBrush As Brush = New SolidBrush(Color.BlanchedAlmond)
    ''' <summary>
    ''' Set the title string. Refresh the bar.
    ''' </summary>
    ''' <param name="str"></param>
    Public Sub setTitle(str As String)
        titleText = str
        apply()
    End Sub

    ''' <summary>
    ''' This allows you to check and uncheck the bar and repaint only if the value changed.
    ''' </summary>
    ''' <param name="state"></param>
    Sub Checked(state As Boolean)
        ' The old value is kept so apply and Refresh run only when the state actually changes.
        Dim wasChecked As Boolean = Me.state
        Me.state = state
        If wasChecked <> state Then
            apply()
            Refresh()
        End If
    End Sub
    Sub raiseLeftClick()
        RaiseEvent LeftClick(Me)
    End Sub
    Function Checked() As Boolean
        Return state
    End Function
    Sub setFont(familyName As String, fontSize As Single)
        setFont(familyName, fontSize, True)
    End Sub
    Sub setFont(familyName As String, fontSize As Single, applyNow As Boolean)
        titleFontNormal = New Font(familyName, fontSize)
        ' The checked font is 1.2 times the normal size, e.g. 8 gives 9.6.
        titleFontBold = New Font(familyName, fontSize * 1.2)
        If applyNow Then apply()
    End Sub

    ''' <summary>
    ''' We have to go through several steps to define the desired colors.
    ''' In general do this once at startup.
    ''' </summary>
    ''' <param name="backNormal"></param>
    ''' <param name="backHover"></param>
    ''' <param name="titleNormal"></param>
    ''' <param name="titleHover"></param>
    Sub titleColors(backNormal As Color, backHover As Color, titleNormal As Color, titleHover As Color)
        titleNormalColor = titleNormal
        titleHoverColor = titleHover
        titleNormalBrush = New SolidBrush(titleNormalColor)
        titleHoverBrush = New SolidBrush(titleHoverColor)
        barUncheckedColor = backNormal
        barCheckedColor = backHover

        barUncheckedBrush = New SolidBrush(barUncheckedColor)
        barCheckedBrush = New SolidBrush(barCheckedColor)
        ' titleBrush still points at the old brush object until reassigned here, so the new colors
        ' would not show otherwise.
        titleBrush = titleNormalBrush
        Invalidate()
    End Sub


    Private Sub bar_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        If Enabled And e.Button = Windows.Forms.MouseButtons.Left Then
            ' With toggle False a click always leaves the bar checked; with toggle True it flips.
            ' LeftClick is raised on every left click, even when the state did not change.
            Checked(Not (state And toggle))         ' toggle only if option and already checked.
            RaiseEvent LeftClick(Me)
        End If
    End Sub
    ''' <summary>
    ''' The title panel gets its own mouse clicks rather than the control, so its clicks are handled
    ''' here the same way as the bar's.
    ''' </summary>
    Private Sub title_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles title.MouseClick
        If Enabled And e.Button = Windows.Forms.MouseButtons.Left Then
            Checked(Not (state And toggle))         ' toggle only if option and already checked.
            RaiseEvent LeftClick(Me)
        End If
    End Sub
    Private Sub bar_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        ' No repaint is requested here, so the hover brush shows at the next paint.
        titleBrush = titleHoverBrush
    End Sub
    Private Sub bar_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        titleBrush = titleNormalBrush
    End Sub
    ' Show visitor something is there...
    Private Sub title_MouseEnter(sender As Object, e As EventArgs) Handles title.MouseEnter
        titleBrush = titleHoverBrush
    End Sub
    Private Sub title_MouseLeave(sender As Object, e As EventArgs) Handles title.MouseLeave
        titleBrush = titleNormalBrush
    End Sub

    ''' <summary>
    ''' Sizes the title and the whole control, based on the title text when autoscale is set.
    ''' </summary>
    Sub apply()
        If autoscale Then
            Dim g As Graphics = CreateGraphics()

            title.Top = 0
            title.Left = 0

            If vertical Then
                '
                ' Apply bar width based on text height.
                '
                Dim rsz As SizeF = g.MeasureString(titleText, titleFontBold, 200)
                title.Width = CInt(rsz.Width + 2)
                title.Height = CInt(rsz.Height + 3)
                Width = title.Width + buttonHeight + 2
                Height = title.Height + 2

                title.Top = 0
                ' The title is shifted right by buttonHeight + 2, leaving the bar strip visible on
                ' the left, and the width above has room for that shift.
                title.Left = buttonHeight + 2
            Else
                ' Calculate height based on string height

                Dim rzFull As SizeF = g.MeasureString(titleText, titleFontBold, 200)
                title.Height = CInt(rzFull.Height + 1)
                Width = CInt(rzFull.Width)
                ' Each shadow widens the bar by shadowLength, e.g. text width 60 with both shadows
                ' of 1 gives 62.
                If rightShadow Then Width = Width + shadowLength
                If leftShadow Then Width = Width + shadowLength
                title.Width = Width
                ' In horizontal mode the bar strip is a quarter of the title height, e.g. title
                ' height 15 gives CInt(3.75) = 4 and Height = 15 + 4 + 2 = 21.
                buttonHeight = CInt(title.Height * 0.25)
                Height = title.Height + buttonHeight + 2

            End If
            g.Dispose()
        Else
            ' Without autoscale the title fills the control except a buttonHeight strip at the
            ' bottom.
            title.Height = Height - buttonHeight
            title.Width = Width - 2
        End If
        Refresh()
    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        state = False
        BackColor = Color.WhiteSmoke
    End Sub
    Sub setToolTip(tip As String)
        ' The title panel covers most of the control, so it needs the same tooltip.
        toolTip.SetToolTip(Me, tip)
        toolTip.SetToolTip(title, tip)

    End Sub

    Private Sub title_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles title.Paint
        ' state selects the font
        Dim titlefont As Font = titleFontNormal
        If state Then titlefont = titleFontBold

        If Me.Visible Then
            Dim sf As New StringFormat(StringFormatFlags.NoClip)

            ' Draw the string using the StringFormat object.
            sf.Alignment = StringAlignment.Center
            If vertical Then
                sf.FormatFlags = StringFormatFlags.DirectionVertical
            End If

            e.Graphics.FillRectangle(titleBackBrush, title.Left, title.Top, title.Width, title.Height)
            If vertical Then
                e.Graphics.DrawString(titleText, titlefont, titleBrush, title.Width / 2 - 2, 1, sf)
            Else
                e.Graphics.DrawString(titleText, titlefont, titleBrush, title.Width / 2, 1, sf)
            End If
        End If
    End Sub

    Private Sub bar_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        If state Then
            e.Graphics.FillRectangle(barCheckedBrush, 0, 0, Width, Height)
        Else
            e.Graphics.FillRectangle(barUncheckedBrush, 0, 0, Width, Height)

        End If

        ' The title is drawn after the bar fill so its background covers the bar, and the shadows
        ' are drawn last on top.
        title_Paint(sender, e)

        ' Now add the shadow sides, in the control's own coordinates.
        If leftShadow Then
            e.Graphics.DrawLine(Pens.Black, 0, CSng(Height / 2), shadowLength, Height)
        End If

        If rightShadow Then
            e.Graphics.DrawLine(Pens.Black, Width, CSng(Height / 2), Width - shadowLength, Height)
        End If
    End Sub


End Class
