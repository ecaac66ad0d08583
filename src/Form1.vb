' Draws slices of several colour models into a 289x289 bitmap and lets the user pick a pixel's
' colour from it. The radio buttons set ColourModel and HueFunction, and UpdateArray then
' precomputes a polar radius and hue value for every pixel into Array. UpdateBM renders BM from
' ColourModel, Slider and, for the polar models, Array; the slider handlers call only UpdateBM, so
' Array must already be current. Clicking or dragging on PictureBox1 reads a pixel of BM into
' SelectedColour, which the labels and PictureBox2 display and Button1 copies. PictureBox3 shows a
' strip whose rows match the slider value a click there produces.
Imports System.IO
Imports System.Math

Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' UpdateBM draws into this and SetSelectedColour reads it back; its 289x289 size matches every
    ''' 0 To 288 loop and the bounds of Array, so changing one means changing all of them.
    ''' </summary>
    Dim BM As New Drawing.Bitmap(289, 289) 'The bitmap array;
    ''' <summary>
    ''' Shared 0..255 value for the third axis of the current model, kept in step by the TrackBar1,
    ''' NumericUpDown1 and PictureBox3 handlers; what it controls (intensity, blueness, hue, value
    ''' and so on) depends on ColourModel.
    ''' </summary>
    Dim Slider As Integer 'Whiteness level;
    ''' <summary>
    ''' Starts inside the bitmap so the first SetSelectedColour in Form1_Load reads a real pixel;
    ''' after that only PictureBox1 mouse events update it.
    ''' </summary>
    Dim Mousex As Integer = 180 'Mouse location x-coordinate;
    Dim Mousey As Integer = 60 'Mouse location y-coordinate;
    ''' <summary>
    ''' Each entry packs four 8-bit fields: bits 24-31 hold the clamped radius, and bits 16-23, 8-15
    ''' and 0-7 hold the curve values that UpdateBM unpacks as red, green and blue; pixels off the
    ''' disc hold 0.
    ''' </summary>
    Dim Array(288, 288) As Integer 'Array of RGBA values for 289x289 bitmap;
    Dim SelectedColour As Color 'The currently selected colour;
    ''' <summary>
    ''' Any text other than "Linear" makes ColourCurve use the quadratic branch, including the unset
    ''' value before HueFunctionChanged first runs.
    ''' </summary>
    Dim HueFunction As String 'The current 'hue curve' function - Linear or Quadratic;
    ''' <summary>
    ''' Holds the Text of the checked GroupBox2 radio button, so each button's text must match a
    ''' Case label in UpdateBM and PictureBox3_Paint exactly; text that matches none leaves the
    ''' bitmap as it was.
    ''' </summary>
    Dim ColourModel As String 'The current colour model;
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting these controls raises their change handlers: setting NumericUpDown1 may run
        ' UpdateBM before any model is chosen, when no Case matches and nothing is drawn. Checking
        ' RadioButton18 and RadioButton2 runs ColourModelChanged and HueFunctionChanged, which
        ' fill Array and BM before SetSelectedColour reads the pixel at the default mouse point.
        Slider = 255
        PictureBox1.BackgroundImage = BM
        TrackBar1.Value = Slider
        NumericUpDown1.Value = Slider
        RadioButton18.Checked = True
        RadioButton2.Checked = True
        SetSelectedColour()
    End Sub
    'End of starting procedures;

    Private Sub UpdateArray()
        ' Precomputes the polar data on each hue-curve or model change, so the redraws on each
        ' slider move only unpack it instead of recomputing a square root and an arctangent for
        ' all 83,521 pixels.
        For i = 0 To 288 '289
            For j = 0 To 288
                Array(i, j) = CalculateBaseColour(i, j)
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Turns pixel (x, y) into a packed Array value: twice its distance from the centre (144,144)
    ''' becomes the radius field, and ColourCurve at the angle and at the angle shifted by plus and
    ''' minus 2 (a third of a turn) gives the three channel fields. Example: (200,144) gives r = 112
    ''' and angle 0, so the field that becomes red is 255 and the two shifted fields are 0.
    ''' </summary>
    Private Function CalculateBaseColour(ByVal x, ByVal y)
        Dim r As Integer
        Dim b As Double
        Dim rv, gv, bv As Integer
        ' r is an Integer, so the doubled distance is rounded; the corners reach about
        ' 2·sqrt(2)·144 ≈ 407.
        r = 2 * Math.Sqrt((x - 144) ^ 2 + (y - 144) ^ 2) 'The radial coordinate (multiplied by two to maximize potential area)
        ' A zero entry passes radius 0 and zero hue channels to the converters, so what these
        ' corner pixels show depends on the model rather than being fixed.
        If r > 271 Then
            'If outside the array, then make black
            Return 0
        Else
            ' The band between 255 and 271 is clamped to the maximum radius, forming a rim where
            ' the converters that test for 255 return the hue channel unchanged.
            If r > 255 Then r = 255
            ' The angle comes back in sixths of a turn, in the range (-3, 3]; because y grows
            ' downward on screen, the angle increases clockwise.
            b = ArcTan(x - 144, y - 144) 'The angular coordinate
            'Calculate the red, green and blue values - R(v), G(v) and B(v) respectively
            gv = ColourCurve(b, False)
            bv = ColourCurve(b + 2, False)
            ' These fields are shifted to bits 16, 8 and 0 below. UpdateBM reads bits 16-23 as
            ' red, so the curve at b drives red, the one at b+2 green and the one at b-2 blue,
            ' matching the hue strip in PictureBox3_Paint. A radius of 128 or more sets the
            ' Integer's sign bit, and UpdateBM's >> followed by And 255 still recovers it.
            rv = ColourCurve(b - 2, False)
            'Create the RGB colour value
            Return (r << (6 * 4)) + (gv << (4 * 4)) + (bv << (2 * 4)) + rv
        End If
    End Function
    'End of array procedures;


    Private Function ArcTan(ByVal x, ByVal y)
        'Return the angular coordinate in the complex plane;
        'For reference here, (x,y)={1,0},{0,1},{-1,0},{0,-1} giving
        'arctan values of {0, 1/2, 1, 3/2}*Pi, noting that values
        'less than zero are equivalent to values greater than 3
        If x = 0 Then
            ' On the vertical axis the angle is ±1.5, a quarter turn; at the exact centre Sign(0)
            ' gives 0.
            Return 1.5 * Math.Sign(y)
        ElseIf y = 0 Then
            ' In VB True converts to -1, so -(x < 0) is 1 for negative x, giving 3 (half a turn)
            ' on the left and 0 on the right.
            Return 3 * -(x < 0)
        ElseIf x > 0 Then
            ' Atan returns radians in (-π/2, π/2), and multiplying by 3/π converts them to the
            ' sixths-of-a-turn scale; e.g. (1,1) gives π/4·3/π = 0.75.
            Return Math.Atan((y) / x) * 3 / Math.PI
        ElseIf y > 0 Then
            ' Left half, upper rows: Atan is negative here, so adding 3 gives a result in (1.5,
            ' 3).
            Return 3 + Math.Atan((y) / x) * 3 / Math.PI
        Else
            ' Left half, lower rows: Atan is positive here, so subtracting 3 gives (-3, -1.5),
            ' keeping the whole range at (-3, 3].
            Return -3 + Math.Atan((y) / x) * 3 / Math.PI
        End If
    End Function
    ''' <summary>
    ''' Folds A to its distance from 0 around a circle of circumference 6, then returns 255 within 1
    ''' unit, 0 beyond 2, and a ramp in between; f forces the linear ramp whatever HueFunction says.
    ''' The fold is valid for |A| up to 6, and the callers here stay within about ±5.
    ''' </summary>
    Private Function ColourCurve(ByVal A As Double, ByVal f As Boolean) As Integer
        'Here, 'A' is an angular coordinate;
        'We are plotting two curve functions here, one linear and one quadratic;
        If A < 0 Then A = -A
        If A > 3 Then A = 6 - A
        If A > 2 Then Return 0
        If A < 1 Then Return 255
        If HueFunction = "Linear" Or f Then
            ' Linear ramp: A = 1.5 gives 127.5, which the Integer return rounds to even, giving
            ' 128.
            Return 255 * (2 - A)
        Else
            ' The quadratic ramp stays brighter near A = 1 and drops faster near 2: A = 1.5 gives
            ' 255·0.75 = 191.25, returned as 191.
            Return 255 * (1 - (A - 1) * (A - 1))
        End If
    End Function
    'End of hue procedures;


    Private Sub UpdateBM()
        ' Redraws every pixel of BM for the current ColourModel and Slider: polar models decode
        ' Array, grid models build their slice directly, and each case relabels Label4 for what
        ' the slider controls. Callers invalidate PictureBox1 afterwards so the change shows.
        Dim A As Boolean
        ' These locals are reused with different meanings in different cases, e.g. K is the radius
        ' in polar models and a grid coordinate elsewhere; F starts at 0 on each call, which the
        ' Cheese slice case relies on.
        Dim R, G, B, XF, YF, K, K2, K3, K4, F, CO As Integer 'Values
        Dim LR As Double 'Longitude real value
        Select Case ColourModel
            ' Draws three faces of an RGB cube seen corner-on, magnified as Slider falls: K and K2
            ' are the pixel's offsets from the centre scaled by 512/(Slider+1), so at 255 they
            ' span about ±288.
            Case "Cube1", "Cube2", "Cube3" 'If Cube Model
                Dim S As Double = 1 / (Sqrt(3))
                Label4.Text = "Intensity (I)"
                For i = 0 To 288 '289
                    K = (2 * (i - 144) * 256) / (Slider + 1)
                    For j = 0 To 288
                        K2 = (2 * (j - 144) * 256) / (Slider + 1)
                        XF = K * 2 * S
                        YF = 255 - (K2 + S * K)
                        A = True
                        ' Each face is tried in turn, and a pixel rejected by all three becomes
                        ' the grey background. Example at Slider 255, i = 200, j = 144: K = 112
                        ' and K2 = 0, so XF = round(129.3) = 129 and YF = round(190.3) = 190, and
                        ' the first face accepts the pixel as (255,129,190).
                        If filter(XF, YF) Then
                            XF = 255 + 2 * S * K
                            YF = 255 - (K2 - S * K)
                            If filter(XF, YF) Then
                                XF = 255 + S * K + K2
                                YF = S * K - K2
                                If filter(XF, YF) Then
                                    ' A marks background pixels so the dimming below leaves them
                                    ' at 192.
                                    R = 192
                                    G = 192
                                    B = 192
                                    A = False
                                Else
                                    R = XF
                                    G = YF
                                    B = 255
                                End If
                            Else
                                R = XF
                                G = 0
                                B = YF
                            End If
                        Else
                            R = 255
                            G = XF
                            B = YF
                        End If
                        ' Faces darken in proportion to Slider, so the slider acts as intensity;
                        ' e.g. a channel of 255 at Slider 128 becomes 128.
                        If A Then
                            R = R * Slider / 255
                            G = G * Slider / 255
                            B = B * Slider / 255
                        End If
                        ' Cube2 and Cube3 rotate the channel order, showing the same geometry with
                        ' the red, green and blue roles cycled.
                        Select Case ColourModel
                            Case "Cube1"
                                BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                            Case "Cube2"
                                BM.SetPixel(i, j, Color.FromArgb(G, B, R))
                            Case "Cube3"
                                BM.SetPixel(i, j, Color.FromArgb(B, R, G))
                        End Select
                    Next j
                Next i
            ' Flat slice of the cube: red grows left to right and green bottom to top across the
            ' 256-pixel interior, with blue fixed at Slider; the 16-pixel margins clamp to 0 or
            ' 255.
            Case "RG - B" 'Blueness(b)-Red(r)-Green(g) Cube
                Label4.Text = "Blueness (B)"
                For i = 0 To 288 '289
                    For j = 0 To 288
                        R = Constrain(i)
                        G = Constrain(288 - j)
                        B = Slider
                        BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                    Next j
                Next i
            ' Same layout with the channels cycled: green across, blue upward, red from Slider.
            Case "GB - R" 'Redness(r)-Green(g)-Blue(b) Cube
                Label4.Text = "Redness (R)"
                For i = 0 To 288 '289
                    For j = 0 To 288
                        G = Constrain(i)
                        B = Constrain(288 - j)
                        R = Slider
                        BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                    Next j
                Next i
            ' Blue across, red upward, green from Slider.
            Case "BR - G" 'Greenness(g)-Blue(b)-Red(r) Cube
                Label4.Text = "Greenness (G)"
                For i = 0 To 288 '289
                    For j = 0 To 288
                        B = Constrain(i)
                        R = Constrain(288 - j)
                        G = Slider
                        BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                    Next j
                Next i
            ' Polar slice where the radius field is contrast and Slider is the extra level;
            ' ConvertCX narrows the contrast near the ends of the slider, so no CheckBounds
            ' follows.
            Case "HC - X"
                Label4.Text = "Extra (X)"
                For i = 0 To 288 '289
                    For j = 0 To 288
                        K = (Array(i, j) >> (4 * (6))) And 255
                        R = ConvertCX(((Array(i, j) >> (4 * (4))) And 255), K, Slider)
                        G = ConvertCX(((Array(i, j) >> (4 * (2))) And 255), K, Slider)
                        B = ConvertCX(((Array(i, j) >> (4 * (0))) And 255), K, Slider)
                        BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                    Next j
                Next i
            ' Roles swapped: the radius is the extra level and Slider is contrast; this
            ' combination can leave 0..255, so CheckBounds follows.
            Case "HX - C"
                Label4.Text = "Contrast (C)"
                For i = 0 To 288 '289
                    For j = 0 To 288
                        K = (Array(i, j) >> (4 * (6))) And 255
                        R = ConvertXC(((Array(i, j) >> (4 * (4))) And 255), K, Slider)
                        G = ConvertXC(((Array(i, j) >> (4 * (2))) And 255), K, Slider)
                        B = ConvertXC(((Array(i, j) >> (4 * (0))) And 255), K, Slider)
                        CheckBounds(R, G, B)
                        BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                    Next j
                Next i
            ' Grid slice at one hue chosen by Slider: LR maps 0..255 to about -3..2.98 on the
            ' angle scale, and CO, K3 and K4 are that hue's red, green and blue curve values.
            ' Contrast K2 runs 0..255 left to right and extra XF runs top to bottom inside a grey
            ' 16-pixel border.
            Case "CX - H" 'Extra(x)-Contrast(c)-Hue(H):
                Label4.Text = "Hue"
                LR = (6 * (Slider - 128)) / 256
                CO = ColourCurve(LR, False)
                K3 = ColourCurve(LR + 2, False)
                K4 = ColourCurve(LR - 2, False)
                For i = 0 To 288 '289
                    K2 = i - 16
                    For j = 0 To 288
                        If i < 16 Or i > 271 Or j < 16 Or j > 271 Then
                            BM.SetPixel(i, j, Color.LightGray)
                        Else
                            XF = j - 16
                            ' Each channel is extra plus contrast times (curve/255 − 1/2), so at
                            ' contrast 0 the pixel is the grey XF; e.g. K2 = 100, XF = 128, CO =
                            ' 255 gives R = 100 + 128 − 50 = 178.
                            R = ((K2 * CO) / 255) + XF - K2 / 2
                            G = ((K2 * K3) / 255) + XF - K2 / 2
                            B = ((K2 * K4) / 255) + XF - K2 / 2
                            CheckBounds(R, G, B) 'Check that the RGB values are within bounds;
                            BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                        End If
                    Next j
                Next i
            ' The radius is saturation and Slider is value: ConvertSV pulls each channel from 255
            ' toward its hue value by the saturation, then scales the result by the value.
            Case "HS - V"
                Label4.Text = "Value (V)"
                For i = 0 To 288 '289
                    For j = 0 To 288
                        K = (Array(i, j) >> (4 * (6))) And 255
                        R = ConvertSV(((Array(i, j) >> (4 * (4))) And 255), K, Slider)
                        G = ConvertSV(((Array(i, j) >> (4 * (2))) And 255), K, Slider)
                        B = ConvertSV(((Array(i, j) >> (4 * (0))) And 255), K, Slider)
                        BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                    Next j
                Next i
            ' The radius is value and Slider is saturation, using the same formula with the two
            ' inputs swapped.
            Case "HV - S"
                Label4.Text = "Saturation (S)"
                For i = 0 To 288 '289
                    For j = 0 To 288
                        K = (Array(i, j) >> (4 * (6))) And 255
                        R = ConvertVS(((Array(i, j) >> (4 * (4))) And 255), K, Slider)
                        G = ConvertVS(((Array(i, j) >> (4 * (2))) And 255), K, Slider)
                        B = ConvertVS(((Array(i, j) >> (4 * (0))) And 255), K, Slider)
                        BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                    Next j
                Next i
            ' Grid at one hue from Slider: value K2 grows left to right and saturation K grows
            ' bottom to top, using the ConvertSV formula inline.
            Case "SV - H"
                Label4.Text = "Hue"
                LR = (6 * (Slider - 128)) / 256
                CO = ColourCurve(LR, False)
                K3 = ColourCurve(LR + 2, False)
                K4 = ColourCurve(LR - 2, False)
                For i = 0 To 288 '289
                    K2 = i - 16
                    For j = 0 To 288
                        If i < 16 Or i > 271 Or j < 16 Or j > 271 Then
                            BM.SetPixel(i, j, Color.LightGray)
                        Else
                            ' The top row gives K = 255, so R = K2·CO/255; the bottom row gives K
                            ' = 0 and a grey of level K2.
                            K = 271 - j
                            R = (K2 * (255 - ((K * (255 - CO)) / 255))) / 255
                            G = (K2 * (255 - ((K * (255 - K3)) / 255))) / 255
                            B = (K2 * (255 - ((K * (255 - K4)) / 255))) / 255
                            BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                        End If
                    Next j
                Next i
            ' The radius is colourfulness and Slider is lightness: ConvertKL scales the hue
            ' channel by the colourfulness, then moves it toward 255 by lightness/255.
            Case "HK - L"
                Label4.Text = "Lightness (L)"
                For i = 0 To 288 '289
                    For j = 0 To 288
                        K = (Array(i, j) >> (4 * (6))) And 255
                        R = ConvertKL(((Array(i, j) >> (4 * (4))) And 255), K, Slider)
                        G = ConvertKL(((Array(i, j) >> (4 * (2))) And 255), K, Slider)
                        B = ConvertKL(((Array(i, j) >> (4 * (0))) And 255), K, Slider)
                        BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                    Next j
                Next i
            ' The radius is lightness and Slider is colourfulness, using the same formula with the
            ' inputs swapped.
            Case "HL - K"
                Label4.Text = "Colourfulness (K)"
                For i = 0 To 288 '289
                    For j = 0 To 288
                        K = (Array(i, j) >> (4 * (6))) And 255
                        R = ConvertLK(((Array(i, j) >> (4 * (4))) And 255), K, Slider)
                        G = ConvertLK(((Array(i, j) >> (4 * (2))) And 255), K, Slider)
                        B = ConvertLK(((Array(i, j) >> (4 * (0))) And 255), K, Slider)
                        BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                    Next j
                Next i
            ' Grid at one hue: colourfulness K grows left to right and lightness K4 grows top to
            ' bottom; XF, K2 and K3 are reused here as the hue's red, green and blue curve values.
            Case "KL - H"
                Label4.Text = "Hue"
                LR = (6 * (Slider - 128)) / 256
                XF = ColourCurve(LR, False)
                K2 = ColourCurve(LR + 2, False)
                K3 = ColourCurve(LR - 2, False)
                For i = 0 To 288 '289
                    K = i - 16
                    For j = 0 To 288
                        If i < 16 Or i > 271 Or j < 16 Or j > 271 Then
                            BM.SetPixel(i, j, Color.LightGray)
                        Else
                            K4 = j - 16
                            ' \ is integer division, so CO truncates; e.g. XF = 255 and K = 128
                            ' give CO = 128, and R = 128 at K4 = 0, while at K4 = 255 every
                            ' channel reaches 255.
                            CO = (XF * K) \ 255
                            R = (K4 * (255 - CO)) / 255 + CO
                            CO = (K2 * K) \ 255
                            G = (K4 * (255 - CO)) / 255 + CO
                            CO = (K3 * K) \ 255 'CO is the hue-opacity;
                            B = (K4 * (255 - CO)) / 255 + CO
                            BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                        End If
                    Next j
                Next i
            ' The radius is P, Slider is Q and the hue field is the channel input to ConvertPQ.
            Case "HP - Q"
                Label4.Text = "Strength (Q)"
                For i = 0 To 288 '289
                    For j = 0 To 288
                        K = (Array(i, j) >> (4 * (6))) And 255
                        R = ConvertPQ(((Array(i, j) >> (4 * (4))) And 255), K, Slider)
                        G = ConvertPQ(((Array(i, j) >> (4 * (2))) And 255), K, Slider)
                        B = ConvertPQ(((Array(i, j) >> (4 * (0))) And 255), K, Slider)
                        BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                    Next j
                Next i
            ' The radius is Q and Slider is P, through ConvertQP, which uses the same formula.
            Case "HQ - P"
                Label4.Text = "Strength (P)"
                For i = 0 To 288 '289
                    For j = 0 To 288
                        K = (Array(i, j) >> (4 * (6))) And 255
                        R = ConvertQP(((Array(i, j) >> (4 * (4))) And 255), K, Slider)
                        G = ConvertQP(((Array(i, j) >> (4 * (2))) And 255), K, Slider)
                        B = ConvertQP(((Array(i, j) >> (4 * (0))) And 255), K, Slider)
                        BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                    Next j
                Next i
            ' Grid at one hue, with LL growing left to right and CL growing bottom to top; both
            ' feed the ConvertPQ formula as p = LL and q = CL.
            Case "PQ - H"
                Label4.Text = "Hue"
                Dim LV As Double = (6 * (Slider - 128)) / 256
                CO = ColourCurve(LV, False)
                K3 = ColourCurve(LV + 2, False)
                K4 = ColourCurve(LV - 2, False)
                For i = 0 To 288 '289
                    Dim LL As Double = (i - 16) / 255 'Lightness(LL) - a measure of the 'luminosity', 'intensity', 'value' or 'whiteness' of a colour relating to its deviation from a point which is either white or black. Ranges from 0 to 1.
                    For j = 0 To 288
                        If i < 16 Or i > 271 Or j < 16 Or j > 271 Then
                            BM.SetPixel(i, j, Color.LightGray)
                        Else
                            Dim CL As Double = (271 - j) / 255 'Colourfulness(CL) - a measure of the proximity of a colour to a fully coloured or achromatic state. Ranges from 0 to 1.
                            R = 255 * (LL * CL * (CO / 255) + ((LL - LL * CL - CL + 1) / 2))
                            G = 255 * (LL * CL * (K3 / 255) + ((LL - LL * CL - CL + 1) / 2))
                            B = 255 * (LL * CL * (K4 / 255) + ((LL - LL * CL - CL + 1) / 2))
                            BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                        End If
                    Next j
                Next i
            ' Slider picks one of three 85-step bands (F = 0, 1 or 2) and a position A1 within it,
            ' and 255 lands in band 2 with A1 clamped to 84. Example: Slider 100 gives F = 1, A1 =
            ' 15 and LL ≈ 0.179.
            Case "Cheese slice"
                Dim A1 As Integer = Slider 'Slider value to zero, extra to A1
                If A1 > 84 Then
                    A1 -= 85
                    F += 1
                End If
                If A1 > 84 Then
                    A1 -= 85
                    F += 1
                End If
                If A1 > 84 Then A1 = 84
                Dim LL As Double = A1 / 84 'whiteness percentage - whiteness is used as a 'parameter' here
                Label4.Text = "Hue (H)"
                ' XX and YY are multiplied in and divided back out below, so R and B end up as the
                ' rounded interior coordinates i−16 and 271−j; G then blends from B (LL = 0) to R
                ' (LL = 1).
                Dim XX As Double = Sqrt(1 + (LL * LL))
                Dim YY As Double = Sqrt(1 + (1 - LL) * (1 - LL))
                For i = 0 To 288 '289
                    For j = 0 To 288
                        If i < 16 Or i > 271 Or j < 16 Or j > 271 Then
                            R = 192
                            G = 192
                            B = 192
                        Else
                            CO = (271 - j) * YY
                            K3 = (i - 16) * XX
                            R = K3 / XX
                            B = CO / YY
                            ' In band 1 red and blue swap, with A1 as the temporary because LL
                            ' already holds its value.
                            If F = 1 Then
                                A1 = B
                                B = R
                                R = A1
                            End If
                            ' Example continued: pixel i = 216, j = 171 gives R = 200 and B = 100,
                            ' swapped to R = 100 and B = 200, then G = 200 + 0.179·(100 − 200) ≈
                            ' 182, drawn as (182, 200, 100).
                            G = B + LL * (R - B)
                        End If
                        ' Each band cycles the channel order; the grey border looks the same in
                        ' every band because its channels are equal.
                        Select Case F
                            Case 0
                                BM.SetPixel(i, j, Color.FromArgb(R, G, B))
                            Case 1
                                BM.SetPixel(i, j, Color.FromArgb(G, B, R))
                            Case 2
                                BM.SetPixel(i, j, Color.FromArgb(B, R, G))
                        End Select
                    Next j
                Next i
        End Select
    End Sub
    ''' <summary>
    ''' True when either coordinate lies outside 2..253, rejecting the pixel for that cube face.
    ''' </summary>
    Private Function filter(ByVal p, ByVal q)
        Return p < 2 Or p > 253 Or q < 2 Or q > 253
    End Function
    ''' <summary>
    ''' Maps a pixel coordinate to a channel: 0 in the near 16-pixel margin, 255 in the far margin,
    ''' and x−16 (0..255) inside.
    ''' </summary>
    Private Function Constrain(ByVal x)
        If x < 16 Then
            Return 0
        ElseIf x > 271 Then
            Return 255
        Else
            Return x - 16
        End If
    End Function
    ''' <summary>
    ''' Forces all three channels together rather than clamping each one: any negative channel makes
    ''' the pixel black, otherwise any channel over 255 makes it white, so Color.FromArgb only
    ''' receives values in range.
    ''' </summary>
    Private Sub CheckBounds(ByRef r, ByRef g, ByRef b)
        If r < 0 Or g < 0 Or b < 0 Then
            r = 0
            g = 0
            b = 0
        End If
        If r > 255 Or g > 255 Or b > 255 Then
            r = 255
            g = 255
            b = 255
        End If
    End Sub
    ''' <summary>
    ''' Example: col 255, c 100, x 64 gives c = 50.2 and returns 50 + 64 − 25 = 89, while col 0
    ''' gives 39, so the channels spread around x by the contrast.
    ''' </summary>
    Private Function ConvertCX(ByVal col, ByVal c, ByVal x) As Integer
        If c = 255 Then Return col
        ' Scaling c by the distance of x from the nearer end keeps x ± c/2 within about 0..255.
        If x < 128 Then
            c = (2 * c * x) / 255
        Else
            c = (2 * c * (255 - x)) / 255
        End If
        Return c * col \ 255 + x - c \ 2
    End Function
    ''' <summary>
    ''' Unlike ConvertCX this does not scale the contrast, so results can fall outside 0..255.
    ''' </summary>
    Private Function ConvertXC(ByVal col, ByVal x, ByVal c) As Integer
        If x = 255 Then Return col
        Return c * col \ 255 + x - c \ 2
    End Function
    ''' <summary>
    ''' s = 255 returns the hue channel unchanged whatever v is, so the full-radius rim does not
    ''' follow the slider; s = 0 gives the grey v.
    ''' </summary>
    Private Function ConvertSV(ByVal c, ByVal s, ByVal v) As Integer
        If s = 255 Then Return c
        Return (v * (255 - ((s * (255 - c)) / 255))) / 255
    End Function
    ''' <summary>
    ''' Same formula as ConvertSV, with value from the radius and saturation from the slider; v =
    ''' 255 returns c, and s = 0 gives the grey v.
    ''' </summary>
    Private Function ConvertVS(ByVal c, ByVal v, ByVal s) As Integer
        If v = 255 Then Return c
        Return (v * (255 - ((s * (255 - c)) / 255))) / 255
    End Function
    ''' <summary>
    ''' Example: c 255, k 128, l 0 gives 128; at l 255 the result is 255 whatever c and k are.
    ''' </summary>
    Private Function ConvertKL(ByVal c, ByVal k, ByVal l) As Integer
        If k = 255 Then Return c
        c = (c * k \ 255)
        Return (l * (255 - c) / 255) + c
    End Function
    ''' <summary>
    ''' Same formula as ConvertKL, with lightness from the radius and colourfulness from the slider;
    ''' l = 255 returns c.
    ''' </summary>
    Private Function ConvertLK(ByVal c, ByVal l, ByVal k) As Integer
        If l = 255 Then Return c
        c = (c * k \ 255)
        Return (l * (255 - c) / 255) + c
    End Function
    ''' <summary>
    ''' (p − pq − q + 1)/2 equals (1−q)(1+p)/2, so with every input in 0..1 the result stays within
    ''' 0..255. Example: p = q = 0.5 gives 255·(0.25c + 0.375), i.e. 96 for c 0 and 159 for c 1.
    ''' </summary>
    Private Function ConvertPQ(ByVal c, ByVal p, ByVal q) As Integer
        'Converts L.P.Q colour values to R.G.B colour values
        If p = 255 Then Return c
        p /= 255
        q /= 255
        c /= 255
        Return 255 * (((p * q * c) + (p - p * q - q + 1) / 2))
    End Function
    ''' <summary>
    ''' Same formula as ConvertPQ, with q from the radius and p from the slider; q = 255 returns c.
    ''' </summary>
    Private Function ConvertQP(ByVal c, ByVal q, ByVal p) As Integer
        'Converts L.Q.P colour values to R.G.B colour values
        If q = 255 Then Return c
        p /= 255
        q /= 255
        c /= 255
        Return 255 * (((p * q * c) + (p - p * q - q + 1) / 2))
    End Function
    ''' <summary>
    ''' Setting NumericUpDown1.Value raises NumericUpDown1_ValueChanged when the value differs,
    ''' which redraws as well; this handler then redraws again.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles TrackBar1.Scroll
        Slider = TrackBar1.Value 'Whiteness value
        NumericUpDown1.Value = Slider
        UpdateBM()
        PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' Setting TrackBar1.Value from code does not raise Scroll, so the two handlers do not call
    ''' each other in a loop.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDown1.ValueChanged
        Slider = NumericUpDown1.Value
        TrackBar1.Value = Slider
        UpdateBM()
        PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' Maps the click height onto the 241-row strip from PictureBox3_Paint: row 0 gives 255, row
    ''' 240 gives 0, and row 120 gives 127.5, rounded to 128.
    ''' </summary>
    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox3.MouseDown
        Slider = 255 * (240 - e.Y) / 240
        NumericUpDown1.Value = Slider
        TrackBar1.Value = Slider
        UpdateBM()
        PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' The mouse coordinates are used directly as BM pixel coordinates.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseDown
        Mousex = e.X
        Mousey = e.Y
        SetSelectedColour()
    End Sub
    ''' <summary>
    ''' Dragging with the left button held keeps updating the selection.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseMove
        If MouseButtons = Windows.Forms.MouseButtons.Left Then
            Mousex = e.X
            Mousey = e.Y
            SetSelectedColour()
        End If
    End Sub
    ''' <summary>
    ''' The empty Then branch ignores points off the bitmap and keeps the previous SelectedColour.
    ''' The colour is read only on mouse events, so after a redraw it still shows the old pixel
    ''' until the next click.
    ''' </summary>
    Private Sub SetSelectedColour()
        If Mousex < 0 Or Mousey < 0 Or Mousex > 288 Or Mousey > 288 Then 'Make sure both mouse coordinates were inclusively within bounds
        Else 'If they were, then set the currently selected colour to that of the RGB values of the pixel at those coordinates
            SelectedColour = BM.GetPixel(Mousex, Mousey)
            Label1.Text = "R:" & Str(SelectedColour.R)
            Label2.Text = "G:" & Str(SelectedColour.G)
            Label3.Text = "B:" & Str(SelectedColour.B)
            PictureBox2.Invalidate()
        End If
    End Sub
    Private Sub PictureBox2_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PictureBox2.Paint
        'Fill the selected colour value within the display picturebox;
        e.Graphics.FillRectangle(Brushes.Black, 0, 0, 64, 64)
        ' A new brush is made for each paint and disposed afterwards.
        Dim Brush As New SolidBrush(SelectedColour)
        e.Graphics.FillEllipse(Brush, 10, 10, 108, 44)
        Brush.Dispose()
    End Sub
    ''' <summary>
    ''' Str puts a leading space before each non-negative number, and Hex of ToArgb gives eight
    ''' digits with the alpha first; e.g. (255,129,190) gives " 255, 129, 190 : FFFF81BE".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        'Copy the hex value into string for use with possible future colour programmings on other/applicable media;
        Dim s As String = Str(SelectedColour.R) & "," & Str(SelectedColour.G) & "," & Str(SelectedColour.B)
        s = s & " : " & Hex(SelectedColour.ToArgb)
        Label5.Text = "Selected colour: " & s
        Clipboard.SetText(s) 'Set the clipboard value to the string{R,G,B : Hex}
    End Sub
    ''' <summary>
    ''' Runs for both the button being unchecked and the one being checked. The hue curve changes
    ''' every ColourCurve result, so Array is rebuilt before UpdateBM and the hue strip in
    ''' PictureBox3 is repainted.
    ''' </summary>
    Private Sub HueFunctionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged
        If RadioButton1.Checked Then
            HueFunction = "Linear"
        Else
            HueFunction = "Quadratic"
        End If
        UpdateArray()
        UpdateBM()
        PictureBox1.Invalidate()
        PictureBox3.Invalidate()
    End Sub
    Private Sub ColourModelChanged(ByVal sender As Object, ByVal e As EventArgs) _
                Handles RadioButton3.CheckedChanged, RadioButton4.CheckedChanged, _
                RadioButton5.CheckedChanged, RadioButton6.CheckedChanged, _
                RadioButton7.CheckedChanged, RadioButton8.CheckedChanged, RadioButton9.CheckedChanged, RadioButton10.CheckedChanged, RadioButton11.CheckedChanged, RadioButton12.CheckedChanged, RadioButton13.CheckedChanged, _
                RadioButton14.CheckedChanged, RadioButton15.CheckedChanged, RadioButton17.CheckedChanged, RadioButton18.CheckedChanged, _
                RadioButton19.CheckedChanged, RadioButton16.CheckedChanged, RadioButton20.CheckedChanged, RadioButton21.CheckedChanged
        ' Reads the model from whichever GroupBox2 button is checked, so the result is the same
        ' whether the newly checked or the just-unchecked button raised the event; every control
        ' in GroupBox2 must be a RadioButton, since the loop variable is typed as one.
        For Each Button As RadioButton In GroupBox2.Controls
            If Button.Checked = True Then
                ColourModel = Button.Text
            End If
        Next
        ' GroupBox1 is disabled for the Cube and Cheese models, whose bitmaps never consult
        ' HueFunction, and the Cheese strip forces the linear curve.
        GroupBox1.Enabled = Not ColourModel.StartsWith("Cube") And Not ColourModel.StartsWith("Cheese")
        ' Array is rebuilt here too, so the polar data is ready for the first model chosen at
        ' load.
        UpdateArray()
        UpdateBM()
        PictureBox1.Invalidate()
        PictureBox3.Invalidate()
    End Sub
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The help file is looked up beside the executable; Process.Start opens it with whatever
        ' program the shell associates with .chm files.
        Dim HelpName As String = Application.StartupPath() & "\ColourCubeHelp.chm"
        If File.Exists(HelpName) Then
            System.Diagnostics.Process.Start(HelpName)
        Else
            MsgBox("I cannot find a help file")
        End If
    End Sub

    ''' <summary>
    ''' Paints a 241-row strip whose row colours match the slider value PictureBox3_MouseDown
    ''' assigns to each row, with the top row standing for 255.
    ''' </summary>
    Private Sub PictureBox3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox3.Paint
        Dim i As Double
        Select Case ColourModel
            Case "RG - B"
                Dim BLUE As Pen
                For LR = 0 To 240 '241
                    ' The level falls linearly from 255 at row 0 to 0 at row 240, the same mapping
                    ' as PictureBox3_MouseDown.
                    i = (255 * (240 - LR)) / 240
                    BLUE = New Pen(Color.FromArgb(0, 0, i))
                    e.Graphics.DrawLine(BLUE, 0, LR, 12, LR)
                    BLUE.Dispose()
                Next
            Case "GB - R"
                Dim RED As Pen
                For LR = 0 To 240 '241
                    i = (255 * (240 - LR)) / 240
                    RED = New Pen(Color.FromArgb(i, 0, 0))
                    e.Graphics.DrawLine(RED, 0, LR, 12, LR)
                    RED.Dispose()
                Next
            Case "BR - G"
                Dim GREEN As Pen
                For LR = 0 To 240 '241
                    i = (255 * (240 - LR)) / 240
                    GREEN = New Pen(Color.FromArgb(0, i, 0))
                    e.Graphics.DrawLine(GREEN, 0, LR, 12, LR)
                    GREEN.Dispose()
                Next
            Case "CX - H", "SV - H", "KL - H", "PQ - H"
                For LR = 0 To 240 '241
                    ' X runs from 3 at the top to −3 at the bottom, one full hue turn; row 120 (a
                    ' slider value of about 128) gives X = 0, matching LR = 6(Slider − 128)/256 in
                    ' UpdateBM.
                    Dim X As Double = (120 - LR) / 40
                    Dim BR As Pen = New Pen(Color.FromArgb(ColourCurve(X, False), ColourCurve(X + 2, False), ColourCurve(X - 2, False)))
                    e.Graphics.DrawLine(BR, 0, LR, 12, LR)
                    BR.Dispose()
                Next
            Case "Cheese slice"
                For j = 0 To 240 '241
                    ' X1 runs from −3 at the top to 0 at the bottom; the right half shifts by 3
                    ' and cycles the channels, and both halves use the linear curve regardless of
                    ' HueFunction.
                    Dim X1 As Double = (0 - (240 - j)) / (80)
                    Dim BR As Pen = New Pen(Color.FromArgb(ColourCurve(X1, True), ColourCurve(X1 + 2, True), ColourCurve(X1 - 2, True)))
                    e.Graphics.DrawLine(BR, 0, j, 6, j)
                    BR.Dispose()
                    BR = New Pen(Color.FromArgb(ColourCurve(X1 + 3, True), ColourCurve(X1 + 5, True), ColourCurve(X1 + 1, True)))
                    e.Graphics.DrawLine(BR, 6, j, 12, j)
                    BR.Dispose()
                Next
            Case "HX - C", "HV - S", "HL - K", "HP - Q", "HQ - P"
                ' These models paint nothing, leaving the picture box's own background.
                Exit Sub
            ' Covers the Cube models and HC - X, HS - V and HK - L with a grey ramp that uses the
            ' same 255-to-0 row mapping.
            Case Else
                Dim WHITE As Pen
                For LR = 0 To 240 '241
                    i = (255 * (240 - LR)) / 240
                    WHITE = New Pen(Color.FromArgb(i, i, i))
                    e.Graphics.DrawLine(WHITE, 0, LR, 12, LR)
                    WHITE.Dispose()
                Next
        End Select
    End Sub
End Class
