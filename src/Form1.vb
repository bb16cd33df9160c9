' A temperature converter that keeps Fahrenheit, Celsius, Kelvin and Rankine in step: pressing
' Enter in any of the four text boxes parses that value and fills the other three. On load the
' form reads its position, Kelvin visibility and background name through GetSetting, and on
' closing it writes them back with SaveSetting. The form is dragged by the mouse, with its
' position clamped to the primary screen. Its outline is clipped to a rounded rectangle that is
' rebuilt whenever the ShowKelvin height changes. Each background choice goes through
' ApplyBackground and records a name string, which Load later uses to look the image up again.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text


Public Class Form1

    ''' <summary>
    ''' Cursor offset inside the form at MouseDown; MouseMove subtracts it so the same point of the
    ''' form stays under the cursor.
    ''' </summary>
    Private startx, starty As Integer
    Private dragging As Boolean
    ''' <summary>
    ''' Two decimals, so 100 °C shows Fahrenheit as "212.00".
    ''' </summary>
    Private fmt As String = "0.00"
    ''' <summary>
    ''' Holds the designer-set image, captured in Load before ApplyBackground replaces it, so the
    ''' "default" menu item can restore it.
    ''' </summary>
    Private Default_Background As Image
    ''' <summary>
    ''' This name is what gets persisted; any value other than "default" must equal a resource name,
    ''' because Load looks it up with GetObject.
    ''' </summary>
    Private Background_Name As String = "default"

#Region "Properties"

    Private mShowKelvin As Boolean = True
    Public Property ShowKelvin() As Boolean
        Get
            Return mShowKelvin
        End Get
        Set(ByVal Value As Boolean)
            mShowKelvin = Value
            ' The form is 150 px tall when Kelvin is shown and 88 px when it is hidden.
            If mShowKelvin Then
                Me.Height = 150
            Else
                Me.Height = 88
            End If
            ' Keeps the menu check mark in step, including when Load sets the property from the
            ' stored setting.
            mnuShowKelvin.Checked = Value
            ' Run this after the height changes, because the region is built from the current
            ' client size (Mono keeps a 3 px frame out of Width and Height when ShowIcon is False).
            RoundCorners()
        End Set
    End Property

#End Region


#Region "Conversions"

    Private Sub txt_f_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_f.KeyUp
        If e.KeyCode = Keys.Enter Then
            If txt_f.Text = "" Then Exit Sub
            ' The IsNumeric guard stops CSng from throwing on text such as "abc"; the keystroke is
            ' then ignored.
            If Not IsNumeric(txt_f.Text) Then Exit Sub
            Dim C As Single
            Dim F As Single = CSng(txt_f.Text)
            ' In VB, / always divides as floating point, so 5 / 9 is not truncated to 0. Example:
            ' F = 212 gives C = 100, K = 373.15 and R = 671.67.
            C = (F - 32) * (5 / 9)
            Dim K As Single = C + 273.15
            Dim R As Single = F + 459.67
            txt_c.Text = C.ToString(fmt)
            txt_k.Text = K.ToString(fmt)
            txt_r.Text = R.ToString(fmt)
        End If
    End Sub

    Private Sub txt_c_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_c.KeyUp
        If e.KeyCode = Keys.Enter Then
            If txt_c.Text = "" Then Exit Sub
            If Not IsNumeric(txt_c.Text) Then Exit Sub
            Dim C As Single = CSng(txt_c.Text)
            ' Example: C = -40 gives F = -40, K = 233.15 and R = 419.67.
            Dim F As Single = CSng((1.8 * C) + 32)
            Dim K As Single = C + 273.15
            Dim R As Single = F + 459.67
            txt_f.Text = F.ToString(fmt)
            txt_k.Text = K.ToString(fmt)
            txt_r.Text = R.ToString(fmt)
        End If
    End Sub

    Private Sub txt_k_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_k.KeyUp
        If e.KeyCode = Keys.Enter Then
            If txt_k.Text = "" Then Exit Sub
            If Not IsNumeric(txt_k.Text) Then Exit Sub
            Dim K As Single = CSng(txt_k.Text)
            Dim C, F As Single
            ' Example: K = 0 gives C = -273.15, F = -459.67 and R = 0, since Rankine is Fahrenheit
            ' shifted by 459.67.
            C = CSng(K - 273.15)
            F = CSng((1.8 * C) + 32)
            Dim R As Single = F + 459.67
            txt_c.Text = C.ToString(fmt)
            txt_f.Text = F.ToString(fmt)
            txt_r.Text = R.ToString(fmt)
        End If
    End Sub

    Private Sub txt_r_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_r.KeyUp
        If e.KeyCode = Keys.Enter Then
            If txt_r.Text = "" Then Exit Sub
            If Not IsNumeric(txt_r.Text) Then Exit Sub
            Dim R As Single = CSng(txt_r.Text)
            Dim K As Single
            Dim C, F As Single
            ' Example: R = 491.67 gives F = 32, C = 0 and K = 273.15.
            F = CSng(R - 459.67)
            C = CSng((F - 32) * (5 / 9))
            K = C + 273.15
            txt_c.Text = C.ToString(fmt)
            txt_k.Text = K.ToString(fmt)
            txt_f.Text = F.ToString(fmt)
        End If
    End Sub

#End Region

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each stored value falls back to the current value when its key is absent, so the first
        ' run keeps the designer defaults.
        Background_Name = GetSetting(Application.ProductName, Me.Name, "background", Background_Name)
        Me.Top = CInt(GetSetting(Application.ProductName, Me.Name, "top", Me.Top))
        Me.Left = CInt(GetSetting(Application.ProductName, Me.Name, "left", Me.Left))
        ' The stored "True"/"False" text converts implicitly to Boolean. Going through the
        ' property also resizes the form and rebuilds the rounded region.
        ShowKelvin = GetSetting(Application.ProductName, Me.Name, "ShowKelvin", ShowKelvin)
        ' This must be read before ApplyBackground runs below, or the designer image would be
        ' lost.
        Default_Background = Me.BackgroundImage
        ' If the stored name matches no resource, GetObject returns Nothing and the form gets no
        ' background image.
        ApplyBackground( _
            If(Background_Name = "default", Default_Background, _
            CType(My.Resources.ResourceManager.GetObject(Background_Name), Image)))
    End Sub

    ''' <summary>
    ''' Saves as strings the same four values that Load reads back.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveSetting(Application.ProductName, Me.Name, "top", CStr(Me.Top))
        SaveSetting(Application.ProductName, Me.Name, "left", CStr(Me.Left))
        SaveSetting(Application.ProductName, Me.Name, "ShowKelvin", CStr(ShowKelvin))
        SaveSetting(Application.ProductName, Me.Name, "background", Background_Name)
    End Sub

    ''' <summary>
    ''' Double-clicking the form surface empties all four boxes.
    ''' </summary>
    Private Sub Form1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        txt_c.Clear()
        txt_f.Clear()
        txt_k.Clear()
        txt_r.Clear()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

#Region "Mouse Moves"

    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' Only presses on the form surface itself start a drag.
        dragging = True
        ' Save the top and left offsets
        startx = e.X
        starty = e.Y
    End Sub

    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        dragging = False
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If dragging Then
            ' Example: pressing at (30, 10) and moving to (35, 12) shifts the form by 5 px right
            ' and 2 px down.
            Dim posx As Integer = Me.Left + e.X - startx
            Dim posy As Integer = Me.Top + e.Y - starty

            Dim w As Integer = Me.Width
            Dim h As Integer = Me.Height
            ' The form is clamped to the primary screen. With a 1920 px wide screen and a 300 px
            ' wide form, a posx of 1700 becomes 1620.
            If posx < 0 Then
                posx = 0
            ElseIf posx + w > Screen.PrimaryScreen.Bounds.Width Then
                posx = Screen.PrimaryScreen.Bounds.Width - w
            End If
            If posy < 0 Then
                posy = 0
            ElseIf posy + h > Screen.PrimaryScreen.Bounds.Height Then
                posy = Screen.PrimaryScreen.Bounds.Height - h
            End If
            Me.Left = posx
            Me.Top = posy
        End If
    End Sub

#End Region

#Region "Shape the form"

    Private Sub mnuShowKelvin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowKelvin.Click
        ' Toggling goes through the property, so the height, check mark and region all update
        ' together.
        ShowKelvin = Not ShowKelvin
    End Sub

    ''' <summary>
    ''' Each corner arc is drawn in a radius-by-radius box, so the visible corner radius is half of
    ''' 20 px. GraphicsPath joins each arc end to the start of the next line automatically.
    ''' </summary>
    Private Sub RoundCorners()
        ' Create a path.
        Dim radius As Integer
        Dim path As New GraphicsPath
        radius = 20
        With path
            .StartFigure()
            .AddArc(New Rectangle(0, 0, radius, radius), 180, 90)
            .AddLine(radius, 0, Me.ClientSize.Width - radius, 0)
            .AddArc(New Rectangle(Me.ClientSize.Width - radius, 0, radius, radius), -90, 90)
            .AddLine(Me.ClientSize.Width, radius, Me.ClientSize.Width, Me.ClientSize.Height - radius)
            .AddArc(New Rectangle(Me.ClientSize.Width - radius, Me.ClientSize.Height - radius, radius, radius), 0, 90)
            .AddLine(Me.ClientSize.Width - radius, Me.ClientSize.Height, radius, Me.ClientSize.Height)
            .AddArc(New Rectangle(0, Me.ClientSize.Height - radius, radius, radius), 90, 90)
            .CloseFigure()
            ' A new Region is created on every call, so the previous one is disposed only after it
            ' has been replaced.
            Dim oldRegion As Region = Me.Region
            Me.Region = New Region(path)
            If oldRegion IsNot Nothing Then oldRegion.Dispose()
        End With
        ' The path is disposed once the Region has been built from it.
        path.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Gives the form, its context menu and every background submenu item the same image, so the
    ''' menu matches the chosen look.
    ''' </summary>
    Private Sub ApplyBackground(ByVal bg As Image)
        Me.BackgroundImage = bg
        ContextMenuStrip1.BackgroundImage = bg
        For Each mnuBG As ToolStripMenuItem In mnuBackground.DropDownItems
            mnuBG.BackgroundImage = bg
        Next
    End Sub

    ''' <summary>
    ''' Each menu handler pairs a stored name with its image. A non-default name must equal the
    ''' resource name so that Load finds the same image on the next start.
    ''' </summary>
    Private Sub DefaultToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultToolStripMenuItem.Click
        Background_Name = "default"
        ApplyBackground(Default_Background)
    End Sub

    Private Sub BeigeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeigeToolStripMenuItem.Click
        Background_Name = "beige"
        ApplyBackground(My.Resources.beige)
    End Sub

    Private Sub KorkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KorkToolStripMenuItem.Click
        Background_Name = "kork"
        ApplyBackground(My.Resources.kork)
    End Sub

    Private Sub LeatherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeatherToolStripMenuItem.Click
        Background_Name = "leather"
        ApplyBackground(My.Resources.leather)
    End Sub

    Private Sub BrownBrickToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrownBrickToolStripMenuItem.Click
        Background_Name = "brown_brick"
        ApplyBackground(My.Resources.brown_brick)
    End Sub

    Private Sub RedTileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedTileToolStripMenuItem.Click
        Background_Name = "redtile"
        ApplyBackground(My.Resources.redtile)
    End Sub

    Private Sub GrayBrickToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrayBrickToolStripMenuItem.Click
        Background_Name = "grey_brick"
        ApplyBackground(My.Resources.grey_brick)
    End Sub

    Private Sub ClayMudToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClayMudToolStripMenuItem.Click
        Background_Name = "claymud"
        ApplyBackground(My.Resources.claymud)
    End Sub
End Class
