Imports System.Reflection
Imports TempConv

''' <summary>
''' One test for each job of the window, through Form1 as the program starts it, then the rules
''' the jobs rest on. All tests share Mono's registry under the home folder, so each starts from
''' no saved settings unless it reads back what the one before it saved.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ' Form1's Application.ProductName: under Mono, that of the assembly that asks.
    Private Const App As String = "TempConv"
    ''' <summary>
    ''' Each form a test opens is kept here so that Dispose can close any still open after the test,
    ''' whether it passed or failed.
    ''' </summary>
    Private ReadOnly forms As New List(Of Form1)

    ''' <summary>
    ''' With fresh True, the saved settings are deleted before the form is built, so Form1 starts
    ''' from its defaults. Open(False) keeps whatever an earlier form saved when it closed.
    ''' </summary>
    Private Function Open(Optional ByVal fresh As Boolean = True) As Form1
        If fresh Then
            Try
                DeleteSetting(App)
            Catch ex As ArgumentException
                ' Nothing saved yet.
            End Try
        End If
        Dim f As New Form1()
        forms.Add(f)
        ' Show raises the form's Load before it is first displayed, so whatever Form1 does on load
        ' has run before a test checks it.
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Closing the left-over forms lets any save-on-close run now. The next test's Open clears
    ''' those settings again. IsDisposed skips forms the test already closed, since closing a shown,
    ''' non-modal form disposes it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form1 In forms
            If Not f.IsDisposed Then f.Close()
        Next
    End Sub

    ' Raises a control's event as Windows Forms does for the user's keys and mouse.
    Private Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        ' The On* methods are protected, so reflection is the only way to call them from outside.
        ' Invoking through the base Control method still dispatches to Form1's overrides and
        ' raises the event to its handlers.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    ''' <summary>
    ''' The conversion tests depend on the form acting on key-up. By default that key is Enter,
    ''' while another key or Keys.None must leave the other fields alone.
    ''' </summary>
    Private Shared Sub Type(ByVal box As TextBox, ByVal text As String, Optional ByVal key As Keys = Keys.Enter)
        box.Text = text
        Raise(box, "OnKeyUp", New KeyEventArgs(key))
    End Sub

    ''' <summary>
    ''' Presses at (10,10), moves by (dx,dy) and releases there. Drag(f, 20, 15), for example, moves
    ''' the pointer to (30,25), which should move the window by (20,15).
    ''' </summary>
    Private Shared Sub Drag(ByVal f As Form1, ByVal dx As Integer, ByVal dy As Integer)
        Raise(f, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Raise(f, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 10 + dx, 10 + dy, 0))
        Raise(f, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 10 + dx, 10 + dy, 0))
    End Sub

    <Fact>
    Public Sub Start_OpensTheBorderlessRoundedWindowOnTheDesignersBackground()
        Dim f As Form1 = Open()
        Assert.True(f.Visible)
        Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
        Assert.Equal("Temperature Converter", f.Label5.Text)
        Assert.NotNull(f.BackgroundImage)
        Assert.Same(f.BackgroundImage, f.ContextMenuStrip1.BackgroundImage)
        ' The corner pixel lies outside the rounded region, while the centre lies inside it.
        Assert.False(f.Region.IsVisible(0, 0))
        Assert.True(f.Region.IsVisible(f.ClientSize.Width \ 2, f.ClientSize.Height \ 2))
    End Sub

    <Fact>
    Public Sub Convert_FahrenheitOnEnterFillsTheOtherThree()
        Dim f As Form1 = Open()
        Type(f.txt_f, "212")
        ' 212 °F gives (212 - 32) * 5 / 9 = 100 °C, 100 + 273.15 = 373.15 K and 212 + 459.67 =
        ' 671.67 °R, each shown with two decimals.
        Assert.Equal({"100.00", "373.15", "671.67"}, {f.txt_c.Text, f.txt_k.Text, f.txt_r.Text})
    End Sub

    <Fact>
    Public Sub Convert_CelsiusKelvinAndRankineEachFillTheOtherThree()
        Dim f As Form1 = Open()
        Type(f.txt_c, "100")
        Assert.Equal({"212.00", "373.15", "671.67"}, {f.txt_f.Text, f.txt_k.Text, f.txt_r.Text})
        Type(f.txt_k, "0")
        ' Absolute zero: 0 K is -273.15 °C, -459.67 °F and 0 °R.
        Assert.Equal({"-273.15", "-459.67", "0.00"}, {f.txt_c.Text, f.txt_f.Text, f.txt_r.Text})
        Type(f.txt_r, "491.67")
        Assert.Equal({"32.00", "0.00", "273.15"}, {f.txt_f.Text, f.txt_c.Text, f.txt_k.Text})
    End Sub

    <Fact>
    Public Sub Convert_BlankNonNumericOrAnotherKeyLeavesTheOtherFields()
        Dim f As Form1 = Open()
        Type(f.txt_f, "212")
        Dim boxes() As TextBox = {f.txt_f, f.txt_c, f.txt_k, f.txt_r}
        Dim texts() As String = {"212", "100.00", "373.15", "671.67"}
        ' Each box in turn gets blank, non-numeric and wrong-key input, then has its own text put
        ' back with no key. Afterwards, all four fields must still hold the texts from the first
        ' conversion.
        For i As Integer = 0 To 3
            Type(boxes(i), "")
            Type(boxes(i), "abc")
            Type(boxes(i), "5", Keys.D5)
            Type(boxes(i), texts(i), Keys.None)
            Assert.Equal(texts, boxes.Select(Function(b) b.Text).ToArray())
        Next
    End Sub

    <Fact>
    Public Sub DoubleClick_ClearsAllFourFields()
        Dim f As Form1 = Open()
        Type(f.txt_f, "212")
        ' Raised on the form itself, not on a text box.
        Raise(f, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal({"", "", "", ""}, {f.txt_f.Text, f.txt_c.Text, f.txt_k.Text, f.txt_r.Text})
    End Sub

    <Fact>
    Public Sub ShowKelvin_TogglesHeightCheckAndRoundedRegion()
        Dim f As Form1 = Open()
        Using g As Graphics = f.CreateGraphics()
            f.mnuShowKelvin.PerformClick()
            ' Unchecking hides the Kelvin row and shrinks the window from 150 to 88. The region is
            ' rebuilt to the new client height, so the new bottom-right corner is cut away.
            Assert.Equal(88, f.Height)
            Assert.False(f.mnuShowKelvin.Checked)
            Assert.Equal(f.ClientSize.Height, CInt(f.Region.GetBounds(g).Height))
            Assert.False(f.Region.IsVisible(f.ClientSize.Width - 1, f.ClientSize.Height - 1))
            f.mnuShowKelvin.PerformClick()
            Assert.Equal(150, f.Height)
            Assert.True(f.mnuShowKelvin.Checked)
            Assert.Equal(f.ClientSize.Height, CInt(f.Region.GetBounds(g).Height))
        End Using
    End Sub

    <Fact>
    Public Sub Background_EachChoiceReachesWindowMenuAndItems_DefaultBringsTheDesignersBack()
        Dim f As Form1 = Open()
        Dim designer As Image = f.BackgroundImage
        ' Every choice in the menu is tried, Default included. Only Default may bring back the
        ' designer's image. Each choice must also reach the context menu and every item in the
        ' menu.
        For Each choice As ToolStripMenuItem In f.mnuBackground.DropDownItems
            choice.PerformClick()
            Assert.NotNull(f.BackgroundImage)
            Assert.Equal(choice Is f.DefaultToolStripMenuItem, f.BackgroundImage Is designer)
            Assert.Same(f.BackgroundImage, f.ContextMenuStrip1.BackgroundImage)
            For Each item As ToolStripMenuItem In f.mnuBackground.DropDownItems
                Assert.Same(f.BackgroundImage, item.BackgroundImage)
            Next
        Next
    End Sub

    <Fact>
    Public Sub Drag_MovesTheWindowByThePointer()
        Dim f As Form1 = Open()
        f.Location = New Point(100, 100)
        Drag(f, 20, 15)
        Assert.Equal(New Point(120, 115), f.Location)
    End Sub

    <Fact>
    Public Sub Drag_KeepsTheWindowInsideThePrimaryScreen()
        Dim f As Form1 = Open()
        Dim screenSize As Size = Screen.PrimaryScreen.Bounds.Size
        f.Location = New Point(100, 100)
        Drag(f, -1000, -1000)
        ' A drag far up and left stops at the screen origin. One far down and right stops where
        ' the window's far edge meets the screen's.
        Assert.Equal(New Point(0, 0), f.Location)
        Drag(f, screenSize.Width + 1000, screenSize.Height + 1000)
        Assert.Equal(New Point(screenSize.Width - f.Width, screenSize.Height - f.Height), f.Location)
    End Sub

    <Fact>
    Public Sub Settings_SavedOnClosing_AreReadBackByTheNextStart()
        Dim f As Form1 = Open()
        ' Three settings are changed here. Close saves them, and Open(False) then starts a new
        ' form without deleting them.
        f.KorkToolStripMenuItem.PerformClick()
        f.mnuShowKelvin.PerformClick()
        f.Location = New Point(123, 45)
        f.Close()
        Dim g As Form1 = Open(False)
        Assert.Equal(New Point(123, 45), g.Location)
        Assert.False(g.ShowKelvin)
        Assert.Equal(88, g.Height)
        ' Each read of My.Resources gives a new Bitmap, so the check compares a pixel rather than
        ' the object.
        Assert.Equal(TempConv.My.Resources.kork.GetPixel(0, 0), CType(g.BackgroundImage, Bitmap).GetPixel(0, 0))
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheWindowAndSavesTheSettings()
        Dim f As Form1 = Open()
        f.LeatherToolStripMenuItem.PerformClick()
        f.ExitToolStripMenuItem.PerformClick()
        Assert.True(f.IsDisposed)
        ' The background choice is stored by name under the Form1 section of the App key.
        Assert.Equal("leather", GetSetting(App, "Form1", "background"))
    End Sub
End Class
