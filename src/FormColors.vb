Public Class FormColors
    Dim DG As DataGridView
    Private hColor As Color

    Private RGBC As CorRGB
    Private RGBWin32 As Integer

    Structure CorRGB
        Dim R As Short
        Dim G As Short
        Dim B As Short
    End Structure


    ''' <summary>
    ''' 163 is WM_NCLBUTTONDBLCLK. Swallowing it stops a double-click on the title bar from
    ''' maximizing or restoring the window.
    ''' </summary>
    Public Const WM_NCLBUTTONDBLCLK = 163
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_NCLBUTTONDBLCLK Then
            Return
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub FormColors_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DG = DataGridView1

        ' Twelve rows, one per hue step. The header loop and the colour loops below use row
        ' indexes 0 to 11.
        DG.Rows.Add(12)

        Dim Coll As Short
        Dim Ln As Short
        Dim hv As Short

        For hv = 1 To 12
            DG.Rows(hv - 1).HeaderCell.Value = Str(hv)
        Next

        For Coll = 0 To DG.ColumnCount - 1
            For Ln = 0 To DG.RowCount - 1
                DG.Rows(Ln).Cells(Coll).Value = "C6H6"
            Next
        Next

        For Coll = 0 To DG.ColumnCount - 1
            For Ln = 0 To DG.RowCount - 1

                ' The row sets the hue in 40-degree steps and the column sets L from 40 in steps
                ' of 20. For example, row 2, column 1 gives H=40, S=100, L=40.
                RGBWin32 = (RGBFromHSLWin32(40 * Ln, 100, 40 + Coll * 20))
                hColor = ColorTranslator.FromWin32(RGBWin32)
                ' Deselecting keeps the selection highlight from covering the cell's colour.
                DG.Rows(Ln).Cells(Coll).Selected = False
                DG.Rows(Ln).Cells(Coll).Style.BackColor = hColor
                DG.Rows(Ln).Cells(Coll).Value = Str(RGBWin32)
                ' Writes one line per cell: column,row, then a tab, then the packed colour value.
                RichTextBox1.Text = RichTextBox1.Text & (Coll + 1) & "," & (Ln + 1) & vbTab & RGBWin32 & vbCrLf
            Next
        Next

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Copies the clicked cell's colour into row 10, column 5, so the grid needs at least 10
        ' rows and 5 columns.
        DG.Rows(9).Cells(4).Style.BackColor = DG.CurrentCell.Style.BackColor
        DG.CurrentCell.Selected = False
    End Sub

    'These calculations were taken from the site Easyrgb (sorry for possible 
    'transate errors). Source: "easyrgb . com /". To read more about HSL
    'check the Wikipedia article, this site may be completely wrong:
    '"Com h = 0º, o C (croma) é máximo quando L é 50%. Com L muito perto de 
    '0% ou 100% C torna-se muito pequenoe quando L se iguala a 0% ou 100% C 
    'iguala-se a 0% (C, ou chroma, é definido como a diferença entre o valor
    'de cor de saturação RGB máxima e mínima para determinadas hue e luminance). 
    'O brilho percebido conduz a uma tendência para S, no sentido em que se baseia 
    'no brilho da sua cor." -source: 'http://pt.wikipedia.org/wiki/HSL_e_HSV'
    'and: "source: http://en.wikipedia.org/wiki/HSL_and_HSV



    Function RGBFromHSL(H As Short, S As Short, L As Short) As CorRGB


        ' This does the same conversion as RGBFromHSLWin32, but returns the channels unpacked.
        Dim V1, V2, V3 As Single
        Dim HueFraction As Single
        Dim var_R, var_G, var_B As Single
        Dim R, G, B, i As Short
        Dim var_H As Single = H Mod 360
        Dim var_S As Single = S / 100
        Dim var_L As Single = L / 100

        i = Int(var_H / 60)

        HueFraction = var_H / 60 - i
        V1 = var_L * (1 - var_S)
        V2 = var_L * (1 - HueFraction * var_S)
        V3 = var_L * (1 - (1 - HueFraction) * var_S)

        If i = 0 Then var_R = var_L : var_G = V3 : var_B = V1

        If i = 1 Then var_R = V2 : var_G = var_L : var_B = V1


        If i = 2 Then var_R = V1 : var_G = var_L : var_B = V3

        If i = 3 Then var_R = V1 : var_G = V2 : var_B = var_L

        If i = 4 Then var_R = V3 : var_G = V1 : var_B = var_L

        If i = 5 Then var_R = var_L : var_G = V1 : var_B = V2


        R = Math.Round(255 * var_R, 0)
        G = Math.Round(255 * var_G, 0)
        B = Math.Round(255 * var_B, 0)

        RGBFromHSL.R = R
        RGBFromHSL.G = G
        RGBFromHSL.B = B

    End Function

    Function RGBFromHSLWin32(H As Short, S As Short, L As Short) As Integer


        Dim V1, V2, V3 As Single
        Dim HueFraction As Single
        Dim var_R, var_G, var_B As Single
        Dim var_H As Single = H Mod 360
        Dim var_S As Single = S / 100
        Dim var_L As Single = L / 100


        Dim R, G, B, i As Short


        ' Int rounds down, so i is the 60-degree sector and HueFraction is the fraction through it,
        ' from 0 up to just below 1. S and L are percentages. H is an angle taken modulo 360 above,
        ' so i runs from 0 to 5 for any H from 0 up.
        i = Int(var_H / 60)

        HueFraction = var_H / 60 - i
        V1 = var_L * (1 - var_S)
        V2 = var_L * (1 - HueFraction * var_S)
        V3 = var_L * (1 - (1 - HueFraction) * var_S)

        If i = 0 Then var_R = var_L : var_G = V3 : var_B = V1
        If i = 1 Then var_R = V2 : var_G = var_L : var_B = V1
        If i = 2 Then var_R = V1 : var_G = var_L : var_B = V3
        If i = 3 Then var_R = V1 : var_G = V2 : var_B = var_L
        If i = 4 Then var_R = V3 : var_G = V1 : var_B = var_L
        If i = 5 Then var_R = var_L : var_G = V1 : var_B = V2

        ' An L above 100 gives channels above 255; each is held at 255 so that it stays in its
        ' own byte.
        R = Math.Min(Math.Round(255 * var_R, 0), 255)
        G = Math.Min(Math.Round(255 * var_G, 0), 255)
        B = Math.Min(Math.Round(255 * var_B, 0), 255)

        ' Packs the channels as 0x00BBGGRR for ColorTranslator.FromWin32. For example, H=40,
        ' S=100, L=40 gives R=102, G=68, B=0, which packs to 17510.
        RGBFromHSLWin32 = R + G * 256 + B * 256 * 256

    End Function

End Class
