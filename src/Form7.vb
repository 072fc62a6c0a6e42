Partial Public Class Form7

    Public Sub New()
        InitializeComponent()
        ' Attached after InitializeComponent, so the designer's property settings do not raise
        ' these handlers.
        AddHandler Me.SizeChanged, AddressOf Form7_SizeChanged
        AddHandler HScrollBar1.ValueChanged, AddressOf HScrollBar1_ValueChanged
        AddHandler HScrollBar1.Scroll, AddressOf HScrollBar1_Scroll
    End Sub

    ''' <summary>
    ''' Win32 message for a left double click in the non-client area, such as the title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDBLCLK As Integer = &HA3

    ''' <summary>
    ''' Ignores a double click on the title bar, so the form
    ''' cannot be maximized that way.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_NCLBUTTONDBLCLK Then
        Else
            MyBase.WndProc(m)
        End If
    End Sub
    Private OrigXMouse As Short
    Private OrigYMouse As Short
    Private LeftPic As Short
    Private TopPic As Short
    Private MovPic As Boolean
    Private MyBitBackGround As Bitmap
    Private KeepLabelVisible As Boolean

    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        ''The constructor Bitmap(int width, int height) creates an image with the
        ''specified size. The new image is completely transparent.
        MyBit = New Bitmap(PictureBox1.Width, PictureBox1.Height)

        'ALIGN THE PICTUREBOX IN THE PANEL
        PictureBox1.Top = (Panel1.Height - 5 - PictureBox1.Height - HScrollBar1.Height) / 2

        'SET THE FORMULA PICTUREBOX3 SIZE AND LOCATION
        PictureBox3.Size = PictureBox2.Size
        PictureBox3.Location = PictureBox2.Location
        PictureBox3.Visible = False

        ' Processes pending messages, so other events can run here before Label1 and Graph are set
        ' up.
        Application.DoEvents()

        Label1.Top = PictureBox1.Top
        Label1.Visible = False
        Graph()
        HScrollBar1.BringToFront()
    End Sub

    ''' <summary>
    ''' Plots the peaks of Form1.DataGridView1: the rows with a numeric m/z and abundance, ascending
    ''' m/z in GX and percent of the tallest in GY.
    ''' </summary>
    Public Sub Graph()
        Dim M(Form1.DataGridView1.Rows.Count) As Double, A(Form1.DataGridView1.Rows.Count) As Double
        NPeaks = 0
        For Each Row As DataGridViewRow In Form1.DataGridView1.Rows
            If IsNumeric(Row.Cells(1).Value) And IsNumeric(Row.Cells(2).Value) Then
                M(NPeaks) = CDbl(Row.Cells(1).Value)
                A(NPeaks) = CDbl(Row.Cells(2).Value)
                NPeaks += 1
            End If
        Next
        Array.Sort(M, A, 0, NPeaks)
        ReDim GX(NPeaks), GY(NPeaks), LabPeakMass(NPeaks + 1), LabPeakX(NPeaks + 1), LabPeakY(NPeaks + 1)
        GYmax = 0
        For i As Short = 1 To NPeaks
            GYmax = Math.Max(GYmax, A(i - 1))
        Next
        For i As Short = 1 To NPeaks
            GX(i) = M(i - 1)
            GY(i) = If(GYmax > 0, 100 * A(i - 1) / GYmax, 0)
        Next
        If NPeaks > 0 Then
            GYmax = 100
            GXmin = GX(1)
            GXmax = GX(NPeaks)
        End If
        ' 25 pixels per m/z unit in Expand mode, as Form5a draws the molecular isotope peaks;
        ' otherwise the span fits the panel as designed (424 pixels less the 85 of the margins), at
        ' 1 pixel per unit or more.
        If Expand Then
            hmult = 25
        Else
            hmult = Math.Max(1, Int(339 / (Int(GXmax) - Int(GXmin) + 2)))
        End If
        If hmult < 2 Then
            HE = 1
        ElseIf hmult < 5 Then
            HE = 2
        Else
            HE = 3
        End If
        ' 100 % leaves 45 pixels above the peak under the picture's top, for the "%" sign and the
        ' labels here and in the copy (ScaleTraceAPI), whose baseline is 20 pixels higher.
        vmult = (Int(0.848 * PictureBox1.Height) - 45) / 100
        NLabPeaks = 0
        GPlot()
        PictureBox1.Image = MyBit
    End Sub

    Private Sub HScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        PictureBox1.Left = -HScrollBar1.Value
        RScr = (HScrollBar1.Value + Panel1.Width / 2) / PictureBox1.Width
    End Sub

    Private Sub HScrollBar1_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
        HScrollBar1_ValueChanged(sender, e)
    End Sub

    Private Sub Form7_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If PictureBox1.Width > Panel1.Width Then
            HScrollBar1.Enabled = True
            HScrollBar1.Maximum = PictureBox1.Width - Panel1.Width + 300 + HScrollBar1.LargeChange - 1
        Else
            HScrollBar1.Value = 0
            HScrollBar1.Enabled = False
        End If
    End Sub

    Public Sub GPlot()

        ' ScaleTrace must run first. It replaces MyBit with a new white bitmap and sets BSL and
        ' DH, which are used below, so anything drawn before it is lost.
        ScaleTrace()

        Dim MyGraphics As Graphics
        Dim MyPen As Pen
        Dim BTSFont As Font ''FONT OF THE BOTTOM SERIE OF NUMBERS (SPECTRUM SERIE) IN THE SCALE TRACE
        Dim x2 As Short

        If NPeaks = 0 Then
            Exit Sub
        End If

        MyGraphics = Graphics.FromImage(MyBit)
        MyPen = New Pen(Color.Black, 1)
        BTSFont = New Font("Arial", 9, FontStyle.Regular)

        ''Draw the vertical lines that join the spectrum with the X axe
        For i As Short = 1 To NPeaks
            ' Same mapping as the scale ticks. Example: Inic 50 and hmult 4 give DH = -145, so a
            ' peak at m/z 52.3 is drawn at x = -145 + 209 = 64.
            x2 = DH + Math.Round(GX(i) * hmult, 0)
            ' GY is in percent, since the amplitude ticks put 100 at BSL - 100 * vmult.
            y2 = CInt(Math.Round(BSL - GY(i) * vmult, 0)) ''we use y2 instead of y1 to avoid declaring a new variable
            MyGraphics.DrawLine(MyPen, x2, BSL, x2, y2)
        Next

        'LABEL THE PEAKS
        If Expand Then
            LabelPeaksTodos()
        Else
            ' NLabPeaks = 0 means the labelled peaks have not been chosen yet. The first plot
            ' picks them with LoopLabel, plus the last peak alone when it lies more than 8 m/z
            ' past the last labelled mass. Later plots redraw the stored list.
            If NLabPeaks = 0 Then

                'LABEL THE MAXIMUM PEAK INSIDE EACH "SCALE PART"
                LoopLabel(1)

                'LABEL THE BASE PEAK (MAXIMUM) JUST INSIDE THE SCALE TRACE
                If GX(NPeaks) - LabPeakMass(NLabPeaks) > 8 Then LabelPeaks(NPeaks, NPeaks)

            Else
                LabelPeaksSimp()
            End If
        End If
        MyGraphics.Dispose() : MyPen.Dispose() : BTSFont.Dispose()

    End Sub

    ''' <summary>
    ''' Draw numbers and the horizontal line of the scale trace, and the vertical
    ''' one (y axe), in the picturebox1
    ''' </summary>
    Public Sub ScaleTrace()
        Dim MyPen As Pen
        Dim BSF As Font ''FONT OF THE BOTTOM SERIE OF NUMBERS (SPECTRUM SERIE) IN THE SCALE TRACE
        Dim FSF As Font ''FONT OF THE M/Z LABEL IN THE SCALE TRACE
        Dim BSERSF As Font ''FONT OF THE % LABEL AND THE NAME OF THE SUBSTANCE
        ''Initialize the Period of Points in the Bottom Serie of Points of the Spectrum
        a = 1
        NumScSt = 1

        ''Set the horizontal boundaries for the scale trace of the spectrum
        Inic = CShort(Int(GXmin))
        ' Whole m/z bounds around the data. Example: GXmin 41.2 and GXmax 298.7 give Inic 41 and
        ' Fin 299.
        Fin = CShort(Int(GXmax) + 1)

        'RESIZE THE PICTUREBOX1 CONSIDERING nn PIXELS FROM LEFT BORDER
        PictureBox1.Width = (Fin - Inic + 1) * hmult + 85
        ' Example: Inic 41, Fin 299 and hmult 2 give 259 * 2 + 85 = 603 px. The width is never
        ' below 220.
        If PictureBox1.Width < 220 Then PictureBox1.Width = 220
        ' The form is widened to keep 50 px beside the picture, up to its MaximumSize (800), so
        ' wider spectra rely on the scroll bar.
        If PictureBox1.Width > Me.Width - 50 Then
            Me.Width = Math.Min(PictureBox1.Width + 50, MaximumSize.Width)
            Me.BringToFront()
        End If

        'DECIDE WHETHER HSCROLLBAR1 APPEARS OR NOT (DEPENDS IF THE PICTUREBOX
        'EXTENDS BEYOND THE RIGHT EDGE OF THE PANEL OR NOT) (THE PANEL IS COVERED
        'BY PICTUREBOX1)
        If PictureBox1.Width > Panel1.Width Then
            HScrollBar1.Enabled = True
            ' The scrollable range is the overflow plus 300 px: Maximum - LargeChange + 1 =
            ' PictureBox1.Width - Panel1.Width + 300. Example: width 603, panel 424 and
            ' LargeChange 10 give Maximum 488 and a range of 479.
            HScrollBar1.Maximum = PictureBox1.Width - Panel1.Width + 300 + HScrollBar1.LargeChange - 1
            ' Small steps are 1/200 of the range and pages 1/20. Example: 479 / 200 gives 2.
            HScrollBar1.SmallChange = CInt((HScrollBar1.Maximum - HScrollBar1.LargeChange + 1) / 200)
            Dim Longit As Short = CShort((HScrollBar1.Maximum - HScrollBar1.LargeChange + 1) / 20)
            ' Maximum is raised by the new page size minus the old one, so the range stays the
            ' same once LargeChange becomes Longit. Example: range 479 gives Longit 24, Maximum
            ' 502 and a last value of 502 - 24 + 1 = 479.
            HScrollBar1.Maximum = HScrollBar1.Maximum + Longit - HScrollBar1.LargeChange
            HScrollBar1.LargeChange = Longit
            ' Puts the point at fraction RScr of the picture width in the middle of the panel.
            ' Example: RScr 0.5, width 603 and panel 424 give Int(301.5 - 212) = 89. The checks
            ' below clamp it to 0 through the last valid value.
            HSV = CShort(Int(RScr * PictureBox1.Width - Panel1.Width / 2))

            If HScrollBar1.Maximum - HScrollBar1.LargeChange + 1 < HSV Then
                HScrollBar1.Value = HScrollBar1.Maximum - HScrollBar1.LargeChange + 1
            ElseIf HSV >= 0 Then
                HScrollBar1.Value = HSV
            Else
                HScrollBar1.Value = 0
            End If
        Else
            HScrollBar1.Value = 0
            HScrollBar1.Enabled = False
        End If

        If HE = 2 Then
            ''START DRAWING THE SCALE LINE OF THE SPECTRUM IN THE PICTUREBOX1
            ''IN THE CASE THE PERIOD IS 2 IN THE BOTTOM SERIE OF NUMBERS
            ''(THE SPECTRUM SCALE SERIE)
            a = 2
            ' Period 2: Inic moves down to an even number, e.g. 41 to 40.
            If Inic / 2 <> Int(Inic / 2) Then Inic -= 1
        Else
            ' Period 5 with numbers every 20 (NumScSt = 2). Inic moves down to a multiple of 5.
            If HE = 1 Then
                ''START DRAWING THE SCALE LINE OF THE SPECTRUM IN THE PICTUREBOX1
                ''IN THE CASE THE PERIOD IS 5 IN THE SERIE OF NUMBERS
                a = 5
                NumScSt = 2
                Do While Inic / 5 <> Int(Inic / 5)
                    Inic -= 1
                Loop
            End If
        End If
        ' This is set after the alignment above, so Inic keeps the HE alignment while every mass
        ' gets a tick.
        If Expand Then a = 1 ''IF THE SPECTRUM IS IN THE EXPAND MODE THE PERIOD MUST BE 1
        BSInic = Inic
        BBInic = Inic
        If a = 1 Then
            Do While BSInic / 5 <> Int(BSInic / 5)
                BSInic += a
            Loop
        End If
        ' Stepping by a reaches a multiple of 10 only because Inic was aligned to the period above
        ' (even for a = 2, a multiple of 5 for a = 5). A start that is not aligned would never end
        ' this loop.
        Do While BBInic / 10 <> Int(BBInic / 10)
            BBInic += a
        Loop
        BBInicNum = BBInic
        ' Period 5 numbers every 20: from a multiple of 10 the next multiple of 20 is 10 further.
        If HE = 1 Then
            If BBInicNum / 20 <> Int(BBInicNum / 20) Then BBInicNum += 10
        End If

        ' Recreated because PictureBox1.Width has just changed. GPlot and the label methods draw
        ' on this new bitmap.
        MyBit = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim MyGraphics As Graphics = Graphics.FromImage(MyBit)
        MyGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        MyGraphics.Clear(Color.White)
        MyPen = New Pen(Color.Black, 1)
        BSF = New Font("Arial", 7, FontStyle.Regular) ''FONT OF THE BOTTOM SERIE OF NUMBERS (SPECTRUM SERIE) IN THE SCALE TRACE
        FSF = New Font("Arial", 10, FontStyle.Italic)
        BSERSF = New Font("Arial", 10, FontStyle.Regular)

        ' With no peaks the bitmap stays plain white, without axes.
        If NPeaks = 0 Then
            MyGraphics.Dispose() : MyPen.Dispose() : BSF.Dispose() : FSF.Dispose() : BSERSF.Dispose()
            Exit Sub
        End If

        ' The baseline sits at 84.8% of the picture height. Example: height 283 gives Int(239.98)
        ' = 239.
        BSL = CInt(Int(0.848 * PictureBox1.Height))
        '' LV represents the Spectrum Trace position to set the left border (value in pixels)
        LV = 40 '' 40 pixels from the left border
        ' DH puts m/z Inic at x = 55. So the axis from LV = 40 to (Fin - Inic) * hmult + 65 starts
        ' 15 px before the first tick and ends 10 px past the Fin tick.
        DH = CShort(55 - Inic * hmult)

        MyGraphics.DrawLine(MyPen, LV, BSL, (Fin - Inic) * hmult + 65, BSL)
        For i As Short = Inic To Fin Step a
            'DRAW LITTLE LINES IN THE X AXE FOR THE BOTTOM SERIE OF THE SCALE TRACE
            'CONSIDERING EVERY PERIOD "A"
            MyGraphics.DrawLine(MyPen, CShort(i * hmult) + DH, BSL, _
                                 CShort(i * hmult) + DH, BSL + 4)

        Next

        'DRAW LITTLE LINES IN THE X AXE CONSIDERING EVERY 5 POINTS,
        'ONLY WHEN THE PERIOD (A) IN THE BOTTOM SERIE OF POINTS IS 1
        If a = 1 Then
            For i As Short = BSInic To Fin Step 5
                MyGraphics.DrawLine(MyPen, CShort(i * hmult) + DH, BSL, _
                                     CShort(i * hmult) + DH, BSL + 6)
            Next
        End If

        'DRAW LITTLE LINES IN THE X AXE FOR THE TOP SERIE OF THE SCALE TRACE
        'CONSIDERING EVERY 10 POINTS
        For i As Short = BBInic To Fin Step 10
            MyGraphics.DrawLine(MyPen, CShort(i * hmult) + DH, BSL, _
                                 CShort(i * hmult) + DH, BSL + 8)
        Next

        'DRAW NUMBERS OF THE PERIODS IN THE X AXE IN FRONT OF EVERY MAIN POINT
        For i As Short = BBInicNum To Fin Step 10 * NumScSt
            ' Moves the number left by about half its width.
            b = 7
            If i > 90 Then b = 9
            ''FIRST SERIE : NUMBERS OF THE SPECTRUM SCALE SERIE
            MyGraphics.DrawString(i, BSF, Brushes.Black, i * hmult + DH - b, BSL + 9)
        Next

        'DRAW TICK MARKS FOR THE % AMPLITUDE
        'DEFINE THE TOP LIMIT IN THE AMPLITUDE SCALE
        y2 = CInt(Math.Round(BSL - GYmax * vmult, 0) - 10)
        ' The y axis reaches 10 px above the tallest peak.
        MyGraphics.DrawLine(MyPen, LV, BSL, LV, y2)

        For i As Short = 0 To 10
            y2 = CInt(BSL - 10 * i * vmult)
            MyGraphics.DrawLine(MyPen, LV, y2, LV - 4, y2)
        Next
        ' After this loop y2 holds the 100% tick, which places the "%" sign below. Wider labels
        ' start further left: 0 at x 22, 50 at 17, 100 at 12.
        For i As Short = 0 To 10 Step 5
            y2 = CInt(BSL - 10 * i * vmult) ''HERE WE USE Y2 INSTEAD OF Y1
            MyGraphics.DrawLine(MyPen, LV, y2, LV - 8, y2)
            MyGraphics.DrawString(i * 10, BSF, Brushes.Black, LV - 18 - i, y2 - 6)
        Next
        'DRAW THE % WORD
        MyGraphics.DrawString("%", BSERSF, Brushes.Black, LV - 22, y2 - 25)

        'DRAW THE MASS / CHARGE RATIO WORD
        MyGraphics.DrawString("m/z", FSF, Brushes.Black, LV - 15, BSL + 5)
        ''Show The Name Of The Substance On the Top Left
        MyGraphics.DrawString(NameOfSpecSubs, BSERSF, Brushes.Black, 10, 10)
        MyGraphics.Dispose() : MyPen.Dispose() : BSF.Dispose() : FSF.Dispose() : BSERSF.Dispose()

    End Sub

    ''' <summary>
    ''' Labels the tallest peak in each run of peaks lying within 10 m/z of the run's first peak,
    ''' then recurses from the first peak beyond it. Example: peaks at 41, 43, 50, 52 and 55 give
    ''' runs 41-50 and 52-55. Recursion depth grows with the number of runs.
    ''' </summary>
    Public Sub LoopLabel(ByRef Inic As Short)
        ''Label the Maximum Peak Inside Each "Scale Part" of the Spectrum
        Dim j As Short
        For j = Inic To NPeaks
            If GX(j) - GX(Inic) > 10 Then Exit For
        Next
        LabelPeaks(Inic, j - 1)
        ''This Is The Call Of The Sub Itself To Loop The Label Peaks Search
        ''Until Finishing All The Spectrum Points.
        If j < NPeaks Then
            ' If the loop ran to the end, j is NPeaks + 1 and the run included the last peak. If j
            ' equals NPeaks, the last peak starts a run that is not labelled here, and GPlot
            ' handles it.
            LoopLabel(j)
        End If
    End Sub

    ''' <summary>
    ''' Only a GY above 0 can be chosen, and on ties the first peak wins. If no peak in the range is
    ''' above 0, Imax stays 0 and entry 0 is labelled.
    ''' </summary>
    Public Sub LabelPeaks(ByRef Inic As Short, ByRef Fin As Short)
        Dim Max As Double
        Dim Imax As Short
        Dim MyGraphics As Graphics = Graphics.FromImage(MyBit)
        'Every Right Upper Part of the Character Position
        'Of the Number That Represents a Label Peak Is
        'Calculated From Its X, Y Position. -XCHAR and YCHAR
        'Are the Correction Constants to Align Appropiately
        'the Character with Its X,Y Position in the Spectrum.
        Dim XChar As Short
        Dim YChar As Short
        Dim MyFont As New Font("Arial", 7, FontStyle.Regular)

        'Draw Quality in FONTS Is Increased
        MyGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        For i As Short = Inic To Fin
            If GY(i) > Max Then
                Max = GY(i)
                Imax = i
            End If
        Next

        ' Appends to the stored list that LabelPeaksSimp redraws. This method only adds to it.
        NLabPeaks += 1
        ' Math.Round rounds halves to even, so 56.5 is labelled 56 and 57.5 is labelled 58.
        Dim XReal = CShort(Math.Round(GX(Imax), 0))
        LabPeakMass(NLabPeaks) = XReal
        LabPeakX(NLabPeaks) = GX(Imax)
        LabPeakY(NLabPeaks) = GY(Imax)

        Dim Corr As Short ''CORRECTION FACTOR TO CENTER THE LABELS (TEXTO) I.E,
        ''IF LABEL HAS THREE DIGITS (Corr = 9) OR TWO (Corr = 7)
        Corr = 9
        ' The label is shifted left by about half its width and drawn 15 px above the peak top.
        ' LabelPeaksSimp and LabelPeaksTodos use the same offsets, so keep them in step.
        If XReal < 100 Then Corr = 7
        XChar = CShort(DH + Math.Round(GX(Imax) * hmult - Corr, 0))
        YChar = CShort(Math.Round(BSL - GY(Imax) * vmult - 15, 0))
        MyGraphics.DrawString(XReal, MyFont, Brushes.Black, XChar, YChar)
        MyGraphics.Dispose() : MyFont.Dispose()

    End Sub

    ''' <summary>
    ''' Redraws the stored labels with the current DH, hmult, BSL and vmult, so they follow a new
    ''' scale without choosing peaks again.
    ''' </summary>
    Public Sub LabelPeaksSimp()
        Dim Corr As Short ''CORRECTION FACTOR TO CENTER THE LABELS (TEXTO) I.E,
        ''IF LABEL HAS THREE DIGITS (Corr = 9) OR TWO (Corr = 7)
        Dim XReal As Short
        Dim XChar As Short
        Dim YChar As Short
        Dim MyGraphics As Graphics = Graphics.FromImage(MyBit)
        Dim MyFont As New Font("Arial", 7, FontStyle.Regular)

        'DRAW QUALITY IN FONTS IS INCREASED
        MyGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        For i As Short = 1 To NLabPeaks
            XReal = LabPeakMass(i)
            Corr = 9
            If XReal < 100 Then Corr = 7
            XChar = CShort(DH + Math.Round(LabPeakX(i) * hmult - Corr, 0))
            YChar = CShort(Math.Round(BSL - LabPeakY(i) * vmult - 15, 0))
            MyGraphics.DrawString(XReal, MyFont, Brushes.Black, XChar, YChar)
        Next
        MyGraphics.Dispose() : MyFont.Dispose()

    End Sub

    ''' <summary>
    ''' Labels every peak and leaves the stored label list untouched.
    ''' </summary>
    Public Sub LabelPeaksTodos()

        Dim Corr As Short ''CORRECTION FACTOR TO CENTER THE LABELS (TEXTO) I.E,
        ''IF LABEL HAS THREE DIGITS (Corr = 9) OR TWO (Corr = 7)
        Dim XReal As Short
        Dim XChar As Short
        Dim YChar As Short
        Dim MyGraphics As Graphics = Graphics.FromImage(MyBit)

        'EVERY RIGHT UPPER PART OF THE CHARACTER POSITION
        'OF THE NUMBER THAT REPRESENTS A LABEL PEAK IS
        'CALCULATED FROM ITS X, Y POSITION. -XCHAR AND YCHAR
        'ARE THE CORRECTION CONSTANTS TO ALIGN APPROPIATELY
        'THE CHARACTER WITH ITS X,Y POSITION IN THE SPECTRUM.
        Dim MyFont As New Font("Arial", 7, FontStyle.Regular)

        'DRAW QUALITY IN FONTS IS INCREASED
        MyGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        For i As Short = 1 To NPeaks
            XReal = CShort(Math.Round(GX(i), 0))
            Corr = 9
            If XReal < 100 Then Corr = 7
            XChar = CShort(DH + Math.Round(GX(i) * hmult - Corr, 0))
            YChar = CShort(Math.Round(BSL - GY(i) * vmult - 15, 0))
            MyGraphics.DrawString(XReal, MyFont, Brushes.Black, XChar, YChar)
        Next
        MyGraphics.Dispose() : MyFont.Dispose()

    End Sub

    ''' <summary>
    ''' Shows the size mode of the formula picture in Label3 and the
    ''' height of the form in Label8.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
                                  Handles PictureBox1.Click
        Label3.Text = PictureBox2.SizeMode.ToString
        Label8.Text = Me.Height
    End Sub

    ''' <summary>
    ''' Moves the line reader (Label1) with the mouse over the spectrum
    ''' and shows the m/z value of its position in Label2.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, _
                                      ByVal e As MouseEventArgs) _
                                      Handles PictureBox1.MouseMove
        CurPosX = e.X
        LinePosX = CurPosX
        ' e.X is in PictureBox1 coordinates while Label1 sits in Panel1, so the scroll value is
        ' subtracted for the line but not for the m/z.
        If HScrollBar1.Visible Then LinePosX -= HScrollBar1.Value
        Label7.Text = "X = " & CurPosX

        ''READ THE PREVIOUS POSITION OF THE LINE AND MOVE THE LINE
        ''IN THE X COORDINATE TO THE NEW POSITION PASSED BY THE MOUSE
        Label1.Left = LinePosX
        ' Inverse of x = DH + m/z * hmult, with 1 px taken off. Example: DH -145, hmult 4 and x 64
        ' give (64 - 1 + 145) / 4 = 52.
        Label2.Text = "m/z = " & CStr((CurPosX - 1 - DH) / hmult)
    End Sub

    ''' <summary>
    ''' Switches between the expanded and the regular amplitude of the
    ''' spectrum and draws it again.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                               Handles Button1.Click

        ' The mode is read from the button text, so that text must match in both branches and the
        ' designer.
        If Button1.Text = "Expand To Compare With Calculated Isotope Peaks" Then
            Button1.Text = "Back To Regular Amplitude"
            Expand = True
        Else
            Button1.Text = "Expand To Compare With Calculated Isotope Peaks"
            Expand = False
        End If

        ' Redraws through Form1's handler, passing Nothing as sender.
        Form1.Button7_Click(Nothing, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Aligns the Third Image (PictureBox3) that is Below the 
    ''' Second Image (PictureBox2) With the Second Image When
    ''' the Second Image Is Moved.
    ''' </summary>
    Private Sub PictureBox2_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                  Handles PictureBox2.LocationChanged
        PictureBox3.Location = PictureBox2.Location
    End Sub

    ''' <summary>
    ''' Starts moving the formula picture: PictureBox2 is hidden and its
    ''' copy PictureBox3 is shown and follows the mouse.
    ''' </summary>
    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                  Handles PictureBox2.MouseDown
        'Refresh The Screen To Avoid Image Repetition In The Form
        PictureBox2.Refresh()
        If e.Button = MouseButtons.Left Then
            OrigXMouse = CShort(e.X)
            OrigYMouse = CShort(e.Y)
            LeftPic = CShort(e.X - PictureBox2.Left)
            TopPic = CShort(e.Y - PictureBox2.Top)
            PictureBox2.Visible = False
            PictureBox3.Visible = True
            MovPic = True
        End If
    End Sub

    ''' <summary>
    ''' While the formula picture is being moved, PictureBox3 follows the mouse.
    ''' Otherwise, if the line reader is shown, it follows the mouse.
    ''' </summary>
    Private Sub PictureBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                  Handles PictureBox2.MouseMove
        'IF THE LEFT CLICK IS PRESSED AND WE MOVE THE MOUSE
        'PICTUREBOX3, WHICH WORKS IN SHADOW OF PICTUREBOX2, IS MOVED
        If e.Button = MouseButtons.Left And MovPic = True Then
            ' The pointer is read relative to PictureBox2, since Mono gives the events of the
            ' hidden PictureBox2 relative to the window under the pointer.
            Dim P As Point = PictureBox2.PointToClient(MousePosition)
            PictureBox3.Left = P.X - LeftPic
            PictureBox3.Top = P.Y - TopPic
        ElseIf Label1.Visible Then
            Dim PicturePosX As Single
            ' e.X is relative to PictureBox2, so its Left is added to get a Panel1 position for
            ' the line. The scroll value is then added for the m/z, the reverse of
            ' PictureBox1_MouseMove.
            CurPosX = e.X + PictureBox2.Left
            PicturePosX = CurPosX
            If HScrollBar1.Visible Then PicturePosX += HScrollBar1.Value
            Label1.Left = CurPosX
            Label2.Text = "m/z = " & (PicturePosX - 1 - DH) / hmult
        End If
    End Sub

    ''' <summary>
    ''' Ends the movement of the formula picture: PictureBox2 is placed at
    ''' the new position and shown again, and PictureBox3 is hidden.
    ''' </summary>
    Private Sub PictureBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                  Handles PictureBox2.MouseUp

        'IF WE RELEASE THE MOUSE BUTTON NO MORE MOVEMENT OF THE
        'PICTUREBOXES IS MADE BECAUSE MOVPIC = FALSE AND THE
        'NEW POSITION OF PICTUREBOX2 IS FIXED IN THE MOUSE
        'LOCATION WHILE PICTUREBOX3 IS HIDDEN
        If MovPic = True Then
            ' Uses the same offset as MouseMove, so PictureBox2 lands where PictureBox3 was last
            ' shown. PictureBox2_LocationChanged then moves PictureBox3 onto it.
            MovPic = False
            Dim P As Point = PictureBox2.PointToClient(MousePosition)
            PictureBox2.Left = P.X - LeftPic
            PictureBox2.Top = P.Y - TopPic
            PictureBox2.Visible = True
            PictureBox3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps PictureBox3 the same size as PictureBox2.
    ''' </summary>
    Private Sub PictureBox2_SizeChanged(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
               Handles PictureBox2.SizeChanged
        PictureBox3.Size = PictureBox2.Size
    End Sub

    ''' <summary>
    ''' Stops Timer1 after its interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                            Handles Timer1.Tick
        ' With the 10000 ms interval, the timer stops itself on its first tick, 10 s after it
        ' starts.
        Timer1.Enabled = False
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The line reader state is read from the button text, as in Button1_Click.
        If Button2.Text = "Line Reader On" Then
            Button2.Text = "Line Reader Off"
            Label1.Visible = True
            Label1.BringToFront()
            Label2.Text = ""
            Label2.Visible = True
        Else
            Button2.Text = "Line Reader On"
            Label1.Visible = False
            Label2.Text = ""
            Label2.Visible = False
        End If
    End Sub

    Private Sub Button2_MouseHover(sender As Object, e As EventArgs) Handles Button2.MouseHover
        If Button2.Text = "Line Reader On" Then
            ToolTip1.SetToolTip(Button2, "Click here and pass the mouse over the spectrum")
        Else
            ToolTip1.SetToolTip(Button2, "Click here to close the Line Reader")
        End If
    End Sub

    Private Sub ResizeFormulaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResizeFormulaToolStripMenuItem.Click

        Dim resized_formula_picture As Single
        Dim Prompt As String
        Prompt = "Type the percentage by which you want the Formula Picture resized"
        Dim Percen As String
        Percen = InputBox(Prompt, "Change Formula Picture Size", "100")
        ' InputBox returns an empty string on Cancel.
        If Percen = "" Then Exit Sub 'if the user clicks cancel
        If Not IsNumeric(Percen) Then Exit Sub
        resized_formula_picture = CSng(Percen)

        ' StretchImage is needed because in AutoSize mode the box is sized to its image, and the
        ' width and height set below would not hold.
        PictureBox2.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox3.SizeMode = PictureBoxSizeMode.StretchImage
        ' Sizes come from FPOrigWidth and FPOrigHeight, not the current size, so entering 50 twice
        ' gives 50%, not 25%.
        PictureBox2.Width = CInt(FPOrigWidth * resized_formula_picture / 100)
        PictureBox2.Height = CInt(FPOrigHeight * resized_formula_picture / 100)
    End Sub

    Private Sub DeleteFormulaFromTheSpectrumToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteFormulaFromTheSpectrumToolStripMenuItem.Click
        PictureBox2.Image = Nothing
        PictureBox3.Image = Nothing
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        PasteFormulaPicture()
    End Sub

    Private Sub ExpandToCompareWithCalculatedIsotopePeaksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExpandToCompareWithCalculatedIsotopePeaksToolStripMenuItem.Click
        ExpandToCompareWithCalculatedIsotopePeaksToolStripMenuItem.Visible = False
        ToolStripMenuItem5.Visible = True
        Expand = True
        Form1.Button7_Click(Nothing, New System.EventArgs)
    End Sub

    Private Sub ShowLineReaderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowLineReaderToolStripMenuItem.Click
        ShowLineReaderToolStripMenuItem.Visible = False
        Label1.Visible = True
        Label1.BringToFront()
        Label2.Text = ""
        Label2.Visible = True
        ToolStripMenuItem6.Visible = True
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        MetaFileCreation()
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        ' CopyName is False only during this copy. If MetaFileCreation throws, it stays False.
        CopyName = False
        MetaFileCreation()
        CopyName = True
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        PasteFormulaPicture()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        PictureBox2.Image = Nothing
        PictureBox3.Image = Nothing
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        ExpandToCompareWithCalculatedIsotopePeaksToolStripMenuItem.Visible = True
        ToolStripMenuItem5.Visible = False
        Expand = False
        Width = 440
        Form1.Button7_Click(Nothing, New System.EventArgs)
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ShowLineReaderToolStripMenuItem.Visible = True
        Label1.Visible = False
        Label2.Text = ""
        Label2.Visible = False
        ToolStripMenuItem6.Visible = False
    End Sub
End Class
