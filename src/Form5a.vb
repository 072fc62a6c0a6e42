Imports System.Math
Imports System.Drawing.Drawing2D

Public Class Form5a
    Dim MyBitGF As Bitmap 'used to graph Isotopes
    Public Const WM_NCLBUTTONDBLCLK = &HA3 ' disable maximize by double click on title bar
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' Ignores title-bar double clicks so the form cannot be maximized that way.
        If m.Msg = WM_NCLBUTTONDBLCLK Then : Return : End If
        MyBase.WndProc(m)
    End Sub
    Private Sub Form5a_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.MdiParent = MDIParent1
        Me.Top = 0
        Me.Left = Form1.Width
        Me.Height = Form7.Height  'to arrange position
    End Sub
    Sub GraphMolIsot()
        Dim x As Short = 50
        Dim y As Short = 50
        Dim z As Short = 100  'Distance from left for 1st vertical line  in graph
        Dim aw As Short = 100  'distance from right
        Dim mw As Short 'molecular weight
        Dim i As Short
        Dim W, vector As Short
        Dim ay As Short = 25  'distance between peaks
        Dim h As Short 'height of peaks
        Dim a As Short  'for adjusting text placement
        ' Span in mass units from the first to the last peak. The width gives each unit 25 pixels
        ' plus 100 on each side, so a span of 4 makes the form 300 pixels wide.
        mw = MolWNovo(NpkNovo) - MolWNovo(1) 'largest peak molw minus smallest
        Me.Width = z + (mw * ay) + aw
        h = 250 'to make max intensity 200 pixels
        ' The form is resized first because the docked PictureBox takes the new width, which sizes
        ' the bitmap.
        MyBitGF = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim MyGraph As Graphics = Graphics.FromImage(MyBitGF)
        MyGraph.Clear(Color.FromArgb(75, 0, 130))
        Dim WhitePen As New Pen(Color.White, 1)
        Dim ArialBox9 As New Font("Arial", 9, FontStyle.Regular)
        Dim ArialBox As New Font("Arial", 14)
        Dim ArialBox10 As New Font("Arial", 10)
        MyGraph.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        W = 2
        For i = 1 To NAtTotF
            MyGraph.DrawString(SymbF(i), ArialBox, Brushes.White, W, 2)
            W = W + Int(MyGraph.MeasureString(SymbF(i), ArialBox, PointF.Empty, StringFormat.GenericTypographic).Width)
            If NumbElF(i) > 1 Then
                MyGraph.DrawString(NumbElF(i), ArialBox10, Brushes.White, W, 12)  'for subscripts
                W = W + Int(MyGraph.MeasureString(NumbElF(i), ArialBox10, PointF.Empty, StringFormat.GenericTypographic).Width)
            End If
        Next i
        MyGraph.DrawString(CargaRad, ArialBox10, Brushes.White, W, -2) 'adding charge as a superscript
        MyGraph.DrawLine(WhitePen, x, h, PictureBox1.Width - y, h)    'horizontal line
        Dim inten As Double = 200 'max intensity in graph=200 pixels
        Dim W1 As Short
        Dim f As Short
        For i = 1 To NpkNovo
            W1 = ay * (MolWNovo(i) - MolWNovo(1))
            ' The baseline is at y=250, so a probability of 1 reaches y=50 and 0.5 reaches y=150.
            vector = Int(h - inten * ProbWNovo(i))   'vertical line
            MyGraph.DrawLine(WhitePen, z + W1, h, z + W1, vector)
            f = Round(MolWNovo(i))
            ' Shifts the mass label left by about half its width, based on how many digits it has.
            If f < 10 Then
                a = 6
            ElseIf f > 9 And f < 100 Then
                a = 9   'to better fit numbers into the molw graph
            Else
                a = 12
            End If
            MyGraph.DrawString(f, ArialBox9, Brushes.White, z + W1 - a, vector - 18)
        Next i
        MyGraph.Dispose() : WhitePen.Dispose() : ArialBox9.Dispose() : ArialBox.Dispose() : ArialBox10.Dispose()
        PictureBox1.Image = MyBitGF 'MyBitGF has only one bitmap, therteby all graph is drawn above same bit
        PictureBox1.Refresh()
    End Sub
End Class
