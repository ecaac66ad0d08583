Imports System.IO
Imports System.Reflection
Imports Colour_Cube
Imports Xunit

''' <summary>
''' Drives Form1 as a user does: each test starts the window, then works its controls and reads
''' the drawn bitmap and the labels.
''' </summary>
Public Class Form1Tests
    Private Function Start() As Form1
        Dim f As New Form1()
        f.Show()
        Return f
    End Function
    ''' <summary>
    ''' Searches child controls at every depth and takes the first match, so a name that matches
    ''' nothing throws rather than returning Nothing. It returns Object, so the tests reach Checked,
    ''' Text, Value and Enabled through late binding.
    ''' </summary>
    Private Function Find(ByVal f As Form1, ByVal name As String) As Object
        Return f.Controls.Find(name, True)(0)
    End Function
    ''' <summary>
    ''' Reads PictureBox1's BackgroundImage rather than the screen, so the coordinates are bitmap
    ''' coordinates and are independent of the box's size mode.
    ''' </summary>
    Private Function Pixel(ByVal f As Form1, ByVal x As Integer, ByVal y As Integer) As Color
        Return CType(Find(f, "PictureBox1").BackgroundImage, Bitmap).GetPixel(x, y)
    End Function
    ''' <summary>
    ''' Calls the control's protected On* method through reflection, so its handlers run without
    ''' real mouse or keyboard input.
    ''' </summary>
    Private Sub Raise(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        c.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {e})
    End Sub
    ''' <summary>
    ''' Simulates a single left click with no wheel movement, at control coordinates.
    ''' </summary>
    Private Sub Press(ByVal c As Control, ByVal x As Integer, ByVal y As Integer)
        Raise(c, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub
    ''' <summary>
    ''' Every control in GroupBox2 is cast to RadioButton, so any other control placed there would
    ''' throw here. Setting Checked raises CheckedChanged, which is how the form hears of the chosen
    ''' system.
    ''' </summary>
    Private Sub Choose(ByVal f As Form1, ByVal system As String)
        For Each Button As RadioButton In Find(f, "GroupBox2").Controls
            If Button.Text = system Then Button.Checked = True
        Next
    End Sub
    ''' <summary>
    ''' Expects each label to hold its channel as a plain decimal byte, for example "R: 200".
    ''' </summary>
    Private Sub AssertLabels(ByVal f As Form1, ByVal c As Color)
        Assert.Equal("R: " & c.R, Find(f, "Label1").Text)
        Assert.Equal("G: " & c.G, Find(f, "Label2").Text)
        Assert.Equal("B: " & c.B, Find(f, "Label3").Text)
    End Sub

    ''' <summary>
    ''' The start state already has a picked colour, so the labels match the pixel at (180, 60)
    ''' before any press.
    ''' </summary>
    <Fact>
    Public Sub StartShowsCube1WithTheColourAt180By60()
        Using f = Start()
            Assert.True(Find(f, "RadioButton18").Checked)
            Assert.Equal("Intensity (I)", Find(f, "Label4").Text)
            Assert.False(Find(f, "GroupBox1").Enabled)
            Assert.Equal(255, Find(f, "TrackBar1").Value)
            Assert.Equal(255D, Find(f, "NumericUpDown1").Value)
            AssertLabels(f, Pixel(f, 180, 60))
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingASystemRedrawsAndRenamesTheSlider()
        Using f = Start()
            Choose(f, "HS - V")
            Assert.Equal("Value (V)", Find(f, "Label4").Text)
            Assert.True(Find(f, "GroupBox1").Enabled)
            Assert.Equal(Color.FromArgb(255, 1, 1), Pixel(f, 271, 144))
            Choose(f, "RG - B")
            Assert.Equal("Blueness (B)", Find(f, "Label4").Text)
            Assert.Equal(Color.FromArgb(100, 172, 255), Pixel(f, 116, 100))
            Choose(f, "Cheese slice")
            Assert.Equal("Hue (H)", Find(f, "Label4").Text)
            Assert.False(Find(f, "GroupBox1").Enabled)
            Assert.Equal(Color.FromArgb(200, 100, 100), Pixel(f, 116, 71))
        End Using
    End Sub

    ''' <summary>
    ''' DownButton moves 255 to 239, so the number box steps by 16.
    ''' </summary>
    <Fact>
    Public Sub SliderNumberBoxAndStripKeepInStep()
        Using f = Start()
            Choose(f, "RG - B")
            Dim Box As NumericUpDown = Find(f, "NumericUpDown1")
            Dim Bar As TrackBar = Find(f, "TrackBar1")
            Box.DownButton()
            Assert.Equal(239, Bar.Value)
            Assert.Equal(239, Pixel(f, 0, 0).B)
            Bar.Value = 100
            ' Assigning TrackBar.Value raises ValueChanged but not Scroll, so Scroll is raised by
            ' hand to take the path a user drag takes.
            Raise(Bar, "OnScroll", EventArgs.Empty)
            Assert.Equal(100D, Box.Value)
            Assert.Equal(100, Pixel(f, 0, 0).B)
            ' A press at height 120 on the strip sets 128, and the box, the slider and the drawing
            ' all follow.
            Press(Find(f, "PictureBox3"), 0, 120)
            Assert.Equal(128D, Box.Value)
            Assert.Equal(128, Bar.Value)
            Assert.Equal(128, Pixel(f, 0, 0).B)
        End Using
    End Sub

    ''' <summary>
    ''' Switching the hue function through RadioButton1 changes the pixel below the centre but
    ''' leaves the one to its right unchanged.
    ''' </summary>
    <Fact>
    Public Sub HueFunctionChangesOnlyTheRamp()
        Using f = Start()
            Choose(f, "HS - V")
            Dim Below = Pixel(f, 144, 244)
            Dim Right = Pixel(f, 244, 144)
            Find(f, "RadioButton1").Checked = True
            Assert.NotEqual(Below, Pixel(f, 144, 244))
            Assert.Equal(Right, Pixel(f, 244, 144))
        End Using
    End Sub

    <Fact>
    Public Sub PressingThePicturePicksItsColour()
        Using f = Start()
            Dim Picture As PictureBox = Find(f, "PictureBox1")
            Press(Picture, 100, 200)
            Dim c = Pixel(f, 100, 200)
            AssertLabels(f, c)
            Dim Swatch As New Bitmap(128, 64)
            Find(f, "PictureBox2").DrawToBitmap(Swatch, New Rectangle(0, 0, 128, 64))
            ' Comparing ToArgb values compares only the colour, not whether a Color carries a
            ' name.
            Assert.Equal(c.ToArgb, Swatch.GetPixel(64, 32).ToArgb)
            ' Presses outside the bitmap, one past the right edge and one above the top, must
            ' leave the picked colour as it was.
            Press(Picture, 289, 10)
            Press(Picture, 10, -1)
            AssertLabels(f, c)
        End Using
    End Sub

    <Fact>
    Public Sub CopyPutsThePickedColourOnTheClipboard()
        Using f = Start()
            Press(Find(f, "PictureBox1"), 150, 250)
            Dim c = Pixel(f, 150, 250)
            Find(f, "Button1").PerformClick()
            ' Hex of the signed ARGB includes alpha, so opaque red gives " 255, 0, 0 : FFFF0000".
            ' The label adds a prefix that the clipboard text lacks.
            Dim s = " " & c.R & ", " & c.G & ", " & c.B & " : " & Hex(c.ToArgb)
            Assert.Equal("Selected colour: " & s, Find(f, "Label5").Text)
            Assert.Equal(s, Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub HelpFileLiesWhereTheHelpButtonLooks()
        ' Under the test host, StartupPath is the host's folder; the program's own is ColourCube.exe's.
        Dim Folder = Path.GetDirectoryName(New Uri(GetType(Form1).Assembly.CodeBase).LocalPath)
        Assert.True(File.Exists(Folder & "\ColourCubeHelp.chm"))
    End Sub

    <Fact>
    Public Sub ContrastClampsTheWholePixel()
        Using f = Start()
            Choose(f, "HX - C")
            ' Radius 200 at hue red gives (328, 73, 73); radius 50 gives (178, -77, -77).
            Assert.Equal(Color.FromArgb(255, 255, 255), Pixel(f, 244, 144))
            ' Clamping each channel alone would give (178, 0, 0) here and (255, 73, 73) above. The
            ' tests expect black and white instead, so one channel out of range decides the whole
            ' pixel.
            Assert.Equal(Color.FromArgb(0, 0, 0), Pixel(f, 169, 144))
        End Using
    End Sub

    <Fact>
    Public Sub CubeBackgroundStaysGreyWhileTheFacesDarken()
        Using f = Start()
            Dim Face = Pixel(f, 144, 100)
            Find(f, "NumericUpDown1").Value = 100
            ' After Value drops to 100, the corner stays at 192 grey while the cube faces change.
            Assert.Equal(Color.FromArgb(192, 192, 192), Pixel(f, 0, 0))
            Assert.NotEqual(Face, Pixel(f, 144, 100))
        End Using
    End Sub

    ''' <summary>
    ''' The slider runs through bands about 85 wide. The same pixel reads (100, 200, 200) at 0,
    ''' (100, 100, 200) at 85, (200, 100, 200) at 170, and (200, 100, 100) at the starting 255.
    ''' </summary>
    <Fact>
    Public Sub CheeseSliceBandsRotateTheChannels()
        Using f = Start()
            Choose(f, "Cheese slice")
            Dim Box As NumericUpDown = Find(f, "NumericUpDown1")
            Box.Value = 0
            Assert.Equal(Color.FromArgb(100, 200, 200), Pixel(f, 116, 71))
            Box.Value = 85
            Assert.Equal(Color.FromArgb(100, 100, 200), Pixel(f, 116, 71))
            Box.Value = 170
            Assert.Equal(Color.FromArgb(200, 100, 200), Pixel(f, 116, 71))
        End Using
    End Sub
End Class
