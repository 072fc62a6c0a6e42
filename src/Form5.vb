Imports System.Drawing
Public Class Form5
    Dim MyBitGA As Bitmap    'bar graph for atomic isotope abundances

    Public Const WM_NCLBUTTONDBLCLK = &HA3   'this and to the end forbid maximization of this form
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' Trap WM_NCLBUTTONDBLCLK  
        If m.Msg = WM_NCLBUTTONDBLCLK Then
        Else
            MyBase.WndProc(m)
        End If
    End Sub

    Private Sub Form5_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' Keeps Form6 above this form whenever it is activated.
        Form6.BringToFront()
    End Sub

    Private Sub Form5_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        MdiParent = MDIParent1
    End Sub

    Public Sub Graph(Index As Int16)
        'Bar graph of the isotopes of an element, adapted from a Stack Overflow answer.

        'Index is the position in the array of all elements. NIsot is the number of stable isotopes,
        'IsotAbund(Index, I) the percentage abundance of each isotope,
        'IsotMassNumb is the isotope mass number.

        Dim MinX As Int16 = 50      'Offset in pixels
        Dim MinY As Int16 = 50
        Dim OffSet1W As Int16 = 100 'Offset1Width to shift Y axis to make room fot the labels
        Dim OffSet2W As Int16 = 100 'Offset2Width to create white space at right
        Dim MaxX As Int16           'Maximum X value: usually X < 10.
        Dim PeakWidth As Int16 = 25   'distance in pixels between neighbouring mass numbers

        ' Span of mass numbers from the first to the last isotope, assuming isotopes are stored in
        ' ascending order from index 1. Isotopes 12 and 13 give MaxX 1.
        MaxX = IsotMassNumb(Index, NIsot(Index)) - IsotMassNumb(Index, 1)

        Label1.Visible = False     'invisible Element not found message
        ' The width is set before the bitmap is made, because PictureBox1 fills the form and the
        ' bitmap takes its size. MaxX 1 gives 100 + 25 + 100 = 225.
        Width = OffSet1W + MaxX * PeakWidth + OffSet2W

        'Size the image appropriately                                               
        MyBitGA = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim GrWhite As Graphics = Graphics.FromImage(MyBitGA)
        GrWhite.Clear(Color.FromArgb(0, 128, 0))   'Color.Green 
        Dim pnBl As New Pen(Color.White, 1)
        Dim ftLb As New Font("Arial", 9, FontStyle.Regular)
        Dim ftLbEl As New Font("Arial", 20)
        Dim ftLbEl2 As New Font("Arial", 16)        'for the sign shown beside the element symbol
        Dim ShowPlus As String
        ' Even when halving leaves no fraction, e.g. 6/2 - 3 = 0.
        If AtNumb(Index) / 2 - Int(AtNumb(Index) / 2) = 0 Then   'if atomic number is even
            ShowPlus = "+" & ChrW(183)
        Else                                                    'if atomic number is odd
            ShowPlus = Chr(43)
        End If

        Dim PsX As Int16
        Dim SymbolSize As SizeF
        PsX = 10
        GrWhite.DrawString(ElSymb(Index), ftLbEl, Brushes.White, PsX, 10)  'ElSymb(Index) provides the element symbol
        SymbolSize = GrWhite.MeasureString(ElSymb(Index), ftLbEl, PointF.Empty, StringFormat.GenericTypographic)
        PsX = PsX + Int(SymbolSize.Width)  'next label on the right end of previous one (typographic width, without padding)
        GrWhite.DrawString(ShowPlus, ftLbEl2, Brushes.White, PsX, 5)

        GrWhite.DrawLine(pnBl, MinX, 200, PictureBox1.Width - MinY, 200)   'horizontal base line

        'Find the highest isotope abundance

        Dim MaxY As Double = 0                       ' Find maximum Y value.
        ' When NIsot is zero the loop is skipped, MaxY stays 0 and the notice shows.
        For I As Int16 = 1 To NIsot(Index)
            If IsotAbund(Index, I) > MaxY Then MaxY = IsotAbund(Index, I)
        Next I

        Dim Ratio As Double

        'If MaxY is 0 then show the element not found message
        If MaxY = 0 Then
            Label1.Visible = True ' Element not found
        Else
            ' The tallest peak is 150 px high and tops out at y = 50. MaxY 98.9 gives Ratio about
            ' 1.52, so an abundance of 1.1 reaches y 198.
            Ratio = 150 / MaxY

            'Draw a line for each data.
            Dim MaWidth As Int16   'mass number width, in pixels, outwards from original position
            Dim IsoTotHeight As Int16   'top of the isotope's peak; smaller values are higher
            Dim LabelShift As Int16
            For I As Int16 = 1 To NIsot(Index)
                ' Peaks sit 25 px apart per mass unit from the first isotope, so mass 13 after 12
                ' lands at x 125.
                MaWidth = PeakWidth * (IsotMassNumb(Index, I) - IsotMassNumb(Index, 1))
                IsoTotHeight = Int(200 - Ratio * IsotAbund(Index, I))
                GrWhite.DrawLine(pnBl, OffSet1W + MaWidth, 200, OffSet1W + MaWidth, IsoTotHeight) 'vertical line from lowest to highest
                ' Shifts the label left by about half its width for one, two or three digits.
                If IsotMassNumb(Index, I) < 10 Then
                    LabelShift = 6
                ElseIf IsotMassNumb(Index, I) > 9 And IsotMassNumb(Index, I) < 100 Then
                    LabelShift = 9
                Else
                    LabelShift = 12
                End If
                GrWhite.DrawString(CStr(IsotMassNumb(Index, I)), ftLb, Brushes.White, (OffSet1W + MaWidth) - LabelShift, IsoTotHeight - 18)
            Next I
        End If
        GrWhite.Dispose() : pnBl.Dispose() : ftLb.Dispose() : ftLbEl.Dispose() : ftLbEl2.Dispose()
        PictureBox1.Image = MyBitGA
        PictureBox1.Refresh()
    End Sub

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click

    End Sub
End Class
