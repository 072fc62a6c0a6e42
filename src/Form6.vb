' Shows a 118-cell periodic table that is built at load time, and runs two modes from it. In
' browse mode, hovering over a cell fills an info panel, and clicking loads that element's isotope
' masses and abundances and draws an abundance bar chart. In selection mode, clicks collect up to
' seven elements for calculations. Element data come from shared arrays indexed by cell number
' (ElSymb, ElName, AtNumb, IsotMass and others), and these must be filled before CompletarTabPer
' writes the symbols into the cells. Every add or remove of a selected element goes through
' OrdenarSelectedElements, which re-sorts and compacts slots 1 to 7 of ElSelNAt and MayMust and
' pushes the result to Form1.
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Public Class Form6
    ''' <summary>
    ''' Non-client left-button double-click message, which WndProc drops.
    ''' </summary>
    Public Const WM_NCLBUTTONDBLCLK As Integer = &HA3
    ''' <summary>
    ''' Cells of the table, indexed 1 to 118 by their Tag; slot 0 is unused.
    ''' </summary>
    Public LabelA(118) As Label
    ''' <summary>
    ''' Valence display labels in Panel1, slots 1 to 5.
    ''' </summary>
    Dim Label5A(5) As Label
    ''' <summary>
    ''' Isotope table: row 1 holds masses and row 2 abundances, with columns 1 to 11 one per
    ''' isotope.
    ''' </summary>
    Dim Label12A(2, 11) As Label
    ''' <summary>
    ''' Overlay i stands for selection slot i and is laid over that element's cell; its Tag holds i.
    ''' </summary>
    Public LabelSel(7) As Label ' selecionar elementos para introduzir nos cálculos
    ''' <summary>
    ''' Last bitmap rendered by GraphForm6 and assigned to PictureBox1.Image.
    ''' </summary>
    Dim MyBitGA6 As Bitmap

    ''' <summary>
    ''' Because this message never reaches the base window, a double-click on the title bar gets no
    ''' default handling; every other message passes through unchanged.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_NCLBUTTONDBLCLK Then
        Else
            MyBase.WndProc(m)
        End If
    End Sub

    ''' <summary>
    ''' Activating this form raises Form5 above it; clicking the form or Panel2 raises this one
    ''' again.
    ''' </summary>
    Private Sub Form6_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Form5.BringToFront()
    End Sub

    Private Sub Form6_Click(sender As Object, e As System.EventArgs) Handles Me.Click
        Me.BringToFront()
    End Sub

    Private Sub Form6_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.MdiParent = MDIParent1
        Label1.BackColor = Color.AliceBlue
        ' The new labels are added to Panel1, but the array entries are then repointed to the
        ' designer labels Label5_1 to Label5_5, and those are the ones the hover handler writes.
        For i As Short = 1 To 5
            Label5A(i) = New Label()
            Panel1.Controls.Add(Label5A(i))
        Next i
        Label5A(1) = Label5_1
        Label5A(2) = Label5_2
        Label5A(3) = Label5_3
        Label5A(4) = Label5_4
        Label5A(5) = Label5_5
        ' LW is the cell size in pixels; cells sit on a 31-pixel pitch (LW + 1), which leaves one
        ' pixel between neighbours.
        Dim LW As Short = 30
        For i As Short = 1 To 7
            LabelSel(i) = New Label
            Me.Controls.Add(LabelSel(i))
            ' Tag carries the slot number that LabelSel_Click reads back.
            LabelSel(i).Tag = i
            LabelSel(i).Height = LW
            LabelSel(i).Width = LW
            LabelSel(i).Font = New Font("Arial", 8)
            LabelSel(i).TextAlign = Label1.TextAlign
            LabelSel(i).Text = ""
            LabelSel(i).BorderStyle = Label12.BorderStyle
            LabelSel(i).BackColor = Label12.BackColor
            LabelSel(i).ForeColor = Label12.ForeColor
            LabelSel(i).Visible = False
            AddHandler LabelSel(i).Click, AddressOf LabelSel_Click
        Next i
        For i As Short = 1 To 118
            LabelA(i) = New Label()
            Me.Controls.Add(LabelA(i))
            ' Tag carries the cell index 1 to 118 that the click and hover handlers use to look up
            ' the shared element arrays.
            LabelA(i).Tag = i
            LabelA(i).Height = LW
            LabelA(i).Width = LW
            LabelA(i).Font = New Font("Arial", 8)
            LabelA(i).TextAlign = Label1.TextAlign
            ' Placeholder text; CompletarTabPer replaces it with the ElSymb values.
            LabelA(i).Text = "La"
            LabelA(i).BorderStyle = Label1.BorderStyle
            LabelA(i).BackColor = Color.FromArgb(0, 255, 0)
            AddHandler LabelA(i).Click, AddressOf LabelA_Click
            AddHandler LabelA(i).MouseEnter, AddressOf LabelA_MouseEnter
            AddHandler LabelA(i).MouseLeave, AddressOf LabelA_MouseLeave
        Next i
        ' The grid has 32 columns (0 to 31) and seven rows, with Left = DC + column * 31 and Top =
        ' AB + row * 31. Example: cell 22 goes to column 22 - 19 + 14 = 17 on row 3, so Left = 1 +
        ' 17 * 31 = 528 and Top = 1 + 3 * 31 = 94.
        Dim DC, AB As Short
        DC = 1 : AB = 1
        LabelA(1).Top = AB : LabelA(1).Left = DC
        LabelA(2).Top = AB : LabelA(2).Left = DC + (31) * (LW + 1)
        For i As Short = 3 To 4
            LabelA(i).Top = AB + (LW + 1) : LabelA(i).Left = DC + (i - 3) * (LW + 1)
        Next i
        ' Cells 5 to 10 take columns 26 to 31 (i + 21), so they end under cell 2 in column 31.
        For i As Short = 5 To 10
            LabelA(i).Top = AB + (LW + 1) : LabelA(i).Left = DC + (i + 2 + 5 + 14) * (LW + 1)
        Next i
        For i As Short = 11 To 12
            LabelA(i).Top = AB + 2 * (LW + 1) : LabelA(i).Left = DC + (i - 11) * (LW + 1)
        Next i
        For i As Short = 13 To 18
            LabelA(i).Top = AB + 2 * (LW + 1) : LabelA(i).Left = DC + (i - 1 + 14) * (LW + 1)
        Next i
        For i As Short = 19 To 21
            LabelA(i).Top = AB + 3 * (LW + 1) : LabelA(i).Left = DC + (i - 19) * (LW + 1)
        Next i
        ' Cells 22 to 36 fill columns 17 to 31; rows 6 and 7 run across all 32 columns with no
        ' gap.
        For i As Short = 22 To 36
            LabelA(i).Top = AB + 3 * (LW + 1) : LabelA(i).Left = DC + (i - 19 + 14) * (LW + 1)
        Next i
        For i As Short = 37 To 39
            LabelA(i).Top = AB + 4 * (LW + 1) : LabelA(i).Left = DC + (i - 37) * (LW + 1)
        Next i
        For i As Short = 40 To 54
            LabelA(i).Top = AB + 4 * (LW + 1) : LabelA(i).Left = DC + (i - 37 + 14) * (LW + 1)
        Next i
        For i As Short = 55 To 86
            LabelA(i).Top = AB + 5 * (LW + 1) : LabelA(i).Left = DC + (i - 55) * (LW + 1)
        Next i
        For i As Short = 87 To 118
            LabelA(i).Top = AB + 6 * (LW + 1) : LabelA(i).Left = DC + (i - 87) * (LW + 1)
        Next i
        ' Form width = 1 + 961 + 1 + 48 + Panel2.Width = 1011 + Panel2.Width, which covers the 32
        ' columns (right edge at 992) plus Panel2.
        Me.Width = DC + (31) * (LW + 1) + 1 + 48 + Panel2.Width
        'Cor de fundo dos lemtos químicos do da tabela periódica
        LabelA(1).BackColor = Color.MistyRose
        LabelA(1).ForeColor = Color.Red
        LabelA(2).BackColor = Color.FromArgb(128, 255, 255)
        LabelA(2).ForeColor = Color.Red
        LabelA(10).BackColor = Color.FromArgb(128, 255, 255)
        LabelA(10).ForeColor = Color.Red
        LabelA(18).BackColor = Color.FromArgb(128, 255, 255)
        LabelA(18).ForeColor = Color.Red
        LabelA(36).BackColor = Color.FromArgb(128, 255, 255)
        LabelA(36).ForeColor = Color.Red
        LabelA(54).BackColor = Color.FromArgb(128, 255, 255)
        LabelA(54).ForeColor = Color.Red
        LabelA(86).BackColor = Color.FromArgb(128, 255, 255)
        LabelA(86).ForeColor = Color.Red
        LabelA(118).BackColor = Color.FromArgb(128, 255, 255)
        For i As Short = 5 To 9
            LabelA(i).BackColor = Color.Yellow
        Next i
        For i As Short = 7 To 9
            LabelA(i).ForeColor = Color.Red
        Next i
        For i As Short = 14 To 17
            LabelA(i).BackColor = Color.Yellow
        Next i
        LabelA(17).ForeColor = Color.Red
        For i As Short = 32 To 35
            LabelA(i).BackColor = Color.Yellow
        Next i
        For i As Short = 52 To 53
            LabelA(i).BackColor = Color.Yellow
        Next i
        LabelA(85).BackColor = Color.Yellow
        LabelA(117).BackColor = Color.Yellow
        ' This loop runs after the other colour assignments, so cells 117 and 118 end with this
        ' green background and white text rather than the yellow or cyan set above.
        For i As Short = 99 To 118
            LabelA(i).BackColor = Color.FromArgb(0, 192, 0)
            LabelA(i).ForeColor = Color.White
        Next i
        LabelA(31).ForeColor = Color.FromArgb(50, 100, 255)
        LabelA(35).ForeColor = Color.FromArgb(50, 100, 255)
        LabelA(80).ForeColor = Color.FromArgb(50, 100, 255)
        LabelA(55).ForeColor = Color.FromArgb(50, 100, 255)
        LabelA(87).ForeColor = Color.FromArgb(50, 100, 255)
        'ajustar a massa e a abundância de cada isótopo 
        'linha 1 coluna 1: massa do isótopo 1
        'linha 2 coluna 1: Abundância do isótopo 1
        Label12A(1, 1) = Label12_1_1
        Label12A(1, 2) = Label12_1_2
        Label12A(1, 3) = Label12_1_3
        Label12A(1, 4) = Label12_1_4
        Label12A(1, 5) = Label12_1_5
        Label12A(1, 6) = Label12_1_6
        Label12A(1, 7) = Label12_1_7
        Label12A(1, 8) = Label12_1_8
        Label12A(1, 9) = Label12_1_9
        Label12A(1, 10) = Label12_1_10
        Label12A(1, 11) = Label12_1_11
        Label12A(2, 1) = Label12_2_1
        Label12A(2, 2) = Label12_2_2
        Label12A(2, 3) = Label12_2_3
        Label12A(2, 4) = Label12_2_4
        Label12A(2, 5) = Label12_2_5
        Label12A(2, 6) = Label12_2_6
        Label12A(2, 7) = Label12_2_7
        Label12A(2, 8) = Label12_2_8
        Label12A(2, 9) = Label12_2_9
        Label12A(2, 10) = Label12_2_10
        Label12A(2, 11) = Label12_2_11
        ' All isotope cells start hidden; IsotDataLoad shows only as many columns as the element
        ' has isotopes.
        For i As Short = 1 To 11
            Label12A(1, i).Visible = False
            Label12A(2, i).Visible = False
        Next
        ' PictureBox2 is placed exactly over PictureBox1 and hidden, so either one can show the
        ' chart in the same place.
        PictureBox2.Width = PictureBox1.Width
        PictureBox2.Height = PictureBox1.Height
        PictureBox2.Left = PictureBox1.Left
        PictureBox2.Top = PictureBox1.Top
        PictureBox1.Visible = True
        PictureBox2.Visible = False
    End Sub

    ''' <summary>
    ''' Tag gives the cell index. In selection mode, the click adds the element to the next free
    ''' slot, up to seven, with no check for an element already selected. Otherwise it records
    ''' ExtIndex and refreshes Form5's graph, the isotope table and the bar chart for that cell.
    ''' </summary>
    Private Sub LabelA_Click(sender As Object, e As System.EventArgs)
        Dim Index As Integer = CType(sender, Label).Tag
        If SelectingElements Then
            If NElSel = 7 Then Return 'Don't do anything if Too many elements were selesct
            NElSel = NElSel + 1
            ' The overlay is placed on the clicked cell; OrdenarSelectedElements then reorders the
            ' slots and moves the overlays to match.
            LabelSel(NElSel).Left = LabelA(Index).Left
            LabelSel(NElSel).Top = LabelA(Index).Top
            LabelSel(NElSel).Text = LabelA(Index).Text
            LabelSel(NElSel).Visible = True
            ElSelNAt(NElSel) = AtNumb(Index)
            MayMust(NElSel) = 0
            OrdenarSelectedElements()
        Else
            ' ExtIndex must be set before Button3_Click, which reads it to draw the GDI version.
            ExtIndex = Index
            Form5.Graph(Index)
            IsotDataLoad(Index)
            GraphForm6(Index)
            If IsotSoAPI Then
                Button3_Click(Nothing, New System.EventArgs)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tag is the slot number. After each re-sort, overlay i sits on the element in slot i, so
    ''' clearing slot Tag removes the element that was clicked. Example: with three selected,
    ''' clicking overlay 2 zeroes slot 2, NElSel becomes 2, and the sort moves slot 3 into slot 2.
    ''' </summary>
    Private Sub LabelSel_Click(sender As Object, e As System.EventArgs)
        Dim Index As Integer = CType(sender, Label).Tag
        ElSelNAt(Index) = 0
        MayMust(Index) = 0
        NElSel -= 1
        LabelSel(Index).Visible = False
        OrdenarSelectedElements()
    End Sub

    Private Sub LabelA_MouseEnter(sender As Object, e As System.EventArgs)
        ' Index = Tag of label iponter ir pointer aver the Label
        Dim Index As Integer = CType(sender, Label).Tag
        'modificar panel1.backcolor
        Panel1.BackColor = LabelA(Index).BackColor
        ' The five valence labels are reset to hidden yellow-on-black. The first NVal(Index)
        ' values from ElVal are then shown, and the one equal to DefaultVal is marked olive with
        ' yellow text.
        Label2.ForeColor = LabelA(Index).ForeColor
        Label2.Text = LabelA(Index).Text
        Label3.Text = AtNumb(Index)
        Label4.Text = AvAtMass(Index)
        For i As Short = 1 To 5
            Label5A(i).BackColor = Color.Yellow
            Label5A(i).ForeColor = Color.Black
            Label5A(i).Text = ""
            Label5A(i).Visible = False
        Next i
        For i As Short = 1 To NVal(Index)
            Label5A(i).Text = ElVal(Index, i)
            Label5A(i).Visible = True
            If ElVal(Index, i) = DefaultVal(Index) Then
                Label5A(i).BackColor = Color.FromArgb(114, 114, 50)
                Label5A(i).ForeColor = Color.Yellow
            End If
        Next i
        Label5.Text = ElName(Index)
        Panel1.Visible = True
    End Sub

    Private Sub LabelA_MouseLeave(sender As Object, e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Must run after Form6_Load has created the cells and after ElSymb is filled. It writes the
    ''' symbols, shows element 1 in the isotope table and in Form5's graph, then hands on to
    ''' MDIParent1.ComplAbertura.
    ''' </summary>
    Sub CompletarTabPer()
        For i As Short = 1 To 118
            LabelA(i).Text = ElSymb(i)
        Next i
        IsotDataLoad(1)
        Form5.Graph(1)
        MDIParent1.ComplAbertura()
    End Sub

    ''' <summary>
    ''' Moving the pointer off the cells onto the form background hides the hover panel.
    ''' </summary>
    Private Sub Form6_MouseEnter(sender As System.Object, e As System.EventArgs) Handles Me.MouseEnter
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Scans ElName for the longest entry. The strict &gt; keeps the lowest index on ties, and if
    ''' every name is empty the result is 0 characters at index 0.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        'Visualizar o string mais longo dos nomes do elementos químicos
        Dim LT, Max, iMaxLen As Short
        Max = 0
        For i As Short = 1 To 118
            LT = Len(ElName(i))
            If LT > Max Then
                Max = LT
                iMaxLen = i
            End If
        Next i
        Label6.Text = "Máximo = " & Max & " Caracteres (" & iMaxLen & ")"
    End Sub

    ''' <summary>
    ''' Same scan over ElNamePort, writing to the same Label6.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        'Visualizar o string mais longo dos nomes do elementos químicos
        Dim LT, Max, iMaxLen As Short
        Max = 0
        For i As Short = 1 To 118
            LT = Len(ElNamePort(i))
            If LT > Max Then
                Max = LT
                iMaxLen = i
            End If
        Next i
        Label6.Text = "Máximo = " & Max & " Caracteres (" & iMaxLen & ")"
    End Sub
    ''' <summary>
    ''' Index is untyped, so it arrives as Object and is used directly as an array index. Columns
    ''' past NIsot(Index) are hidden first, then columns 1 to NIsot are filled, and a stored zero
    ''' mass or abundance shows as blank. Example: NIsot = 3 hides columns 4 to 11 and shows columns
    ''' 1 to 3.
    ''' </summary>
    Sub IsotDataLoad(Index)
        Label8.Text = ElName(Index) & " (" & ElSymb(Index) & ")"
        Label7.Text = ElNamePort(Index)
        Label9.Text = "Number of Isotopes: " & NIsot(Index)
        For i As Short = NIsot(Index) + 1 To 11
            Label12A(1, i).Visible = False
            Label12A(2, i).Visible = False
        Next i
        For i As Short = 1 To NIsot(Index)
            If IsotMass(Index, i) = 0 Then
                Label12A(1, i).Text = ""
            Else
                Label12A(1, i).Text = IsotMass(Index, i)
            End If
            If IsotAbund(Index, i) = 0 Then
                Label12A(2, i).Text = ""
            Else
                Label12A(2, i).Text = IsotAbund(Index, i)
            End If
            Label12A(1, i).Visible = True
            Label12A(2, i).Visible = True
        Next i
    End Sub
    ''' <summary>
    ''' Rebuilds the seven selection slots in sorted, compacted order by turning each slot into a
    ''' string key. Carbon (6) gets the prefix AA and hydrogen (1) the prefix AB, so they sort first
    ''' and second. Other elements start with their own symbol, and empty slots become ZZZ so they
    ''' sort last. After the sort, the atomic number and MayMust flag are parsed back out of each
    ''' key, leaving the filled slots in 1 to NElSel as Form1's loop below expects.
    ''' </summary>
    Sub OrdenarSelectedElements()
        Dim ElemSel(7), Temp As String, P As Short
        For i As Short = 1 To 7 ' DEVE FICAR NO MÁXIMO COM 7 ELEMENTOS QUE A SOMA VALE:
            If ElSelNAt(i) <> 0 Then
                If ElSelNAt(i) = 6 Then ' Se for carbono
                    ' Carbon key: AA, the number, the symbol, then the flag. The decode reads the
                    ' flag from position 5, which is the flag when the symbol is one character
                    ' long.
                    ElemSel(i) = "AA" & ElSelNAt(i) & ElSymb(ElSelNAt(i)) & MayMust(i)
                ElseIf ElSelNAt(i) = 1 Then ' Se for hidrogénio
                    ElemSel(i) = "AB" & ElSelNAt(i) & ElSymb(ElSelNAt(i)) & MayMust(i)
                Else ' Ordenar os restantes elementos 
                    ' Other elements: symbol, number, symbol, flag. Example: symbol Xy, number 26
                    ' and flag 1 give Xy26Xy1.
                    ElemSel(i) = ElSymb(ElSelNAt(i)) & ElSelNAt(i) & ElSymb(ElSelNAt(i)) & MayMust(i)
                End If
            Else
                ElemSel(i) = "ZZZ"
                MayMust(i) = 0
            End If
        Next i
        Form4.RichTextBox3.Clear()
        For i As Short = 1 To 7
            Form4.RichTextBox3.Text = Form4.RichTextBox3.Text & "Temp (" & i & ") = " & ElemSel(i) & vbCrLf
        Next i
        Form4.RichTextBox3.Text = Form4.RichTextBox3.Text & vbCrLf
        ' ElemSel has eight entries. Index 0 stays Nothing, which Array.Sort places ahead of every
        ' string, so the seven keys land back in indices 1 to 7.
        Array.Sort(ElemSel)
        Temp = ""
        For i As Short = 1 To 7
            If Mid(ElemSel(i), 1, 2) = "AA" Then
                ElSelNAt(i) = 6 'Carbono
                MayMust(i) = Val(Mid(ElemSel(i), 5))
            ElseIf Mid(ElemSel(i), 1, 2) = "AB" Then
                ElSelNAt(i) = 1
                MayMust(i) = Val(Mid(ElemSel(i), 5))
            ElseIf Mid(ElemSel(i), 1, 3) = "ZZZ" Then
                ElSelNAt(i) = 0
                MayMust(i) = 0
            Else
                ' Finds the first digit within the first five characters and keeps the rest; Val
                ' reads the leading number and stops at the symbol. For Xy26Xy1, Temp = 26Xy1,
                ' ElSelNAt = 26, and the last character gives MayMust = 1.
                For P = 1 To 5
                    If IsNumeric(Mid(ElemSel(i), P, 1)) Then
                        Temp = Mid(ElemSel(i), P)
                        Exit For
                    End If
                Next P
                ElSelNAt(i) = Val(Temp)
                MayMust(i) = Val(Mid(ElemSel(i), Len(ElemSel(i))))
            End If
        Next i
        For i As Short = 1 To 7
            Form4.RichTextBox3.Text = Form4.RichTextBox3.Text & "Temp (" & i & ") = " & ElemSel(i) & vbTab & "MayMust(" & i & ") = " & MayMust(i) & vbCrLf
        Next i
        Form4.RichTextBox3.Text = Form4.RichTextBox3.Text & vbCrLf
        ' Overlays are hidden and re-placed over the element now in each slot.
        If SelectingElements Then
            For i As Short = 1 To 7
                LabelSel(i).Visible = False
                If ElSelNAt(i) <> 0 Then
                    LabelSel(i).Left = LabelA(ElSelNAt(i)).Left
                    LabelSel(i).Top = LabelA(ElSelNAt(i)).Top
                    LabelSel(i).Text = LabelA(ElSelNAt(i)).Text
                    LabelSel(i).Visible = True
                End If
            Next i
        End If
        ' Form1's seven groups are reset to hidden with option 2 checked, then the first NElSel
        ' are shown; MayMust 1 checks option 1 and MayMust 0 keeps option 2.
        For i As Short = 1 To 7
            Form1.GroupBoxA(i).Text = ""
            Form1.GroupBoxA(i).Visible = False
            Form1.RadioButtonA(i, 2).Checked = True
            Form1.LabelA(i).Visible = False
            Form1.LabelB(i).Text = ""
            Form1.LabelB(i).Visible = False
            If NElSel >= i Then
                Form1.GroupBoxA(i).Text = ElName(ElSelNAt(i)) & " (" & ElSelNAt(i) & ") " & ElSymb(ElSelNAt(i))
                Form1.GroupBoxA(i).Visible = True
                Form1.LabelA(i).Visible = True
                Form1.LabelB(i).Text = ElName(ElSelNAt(i)) & " (" & ElSelNAt(i) & ") " & ElSymb(ElSelNAt(i))
                Form1.LabelB(i).Visible = True
                If MayMust(i) = 1 Then
                    Form1.RadioButtonA(i, 1).Checked = True
                    ' DoEvents lets the radio change be processed; MayMust(i) is written back
                    ' afterwards so it holds the sorted value whatever those events did.
                    Application.DoEvents()
                    MayMust(i) = 1
                ElseIf MayMust(i) = 0 Then
                    Form1.RadioButtonA(i, 2).Checked = True
                    Application.DoEvents()
                    MayMust(i) = 0
                End If
            End If
        Next i
        ' Name, symbol, main isotope mass and default valence are copied for filled slots only;
        ' emptied slots keep whatever these arrays held before.
        For i As Short = 1 To 7
            If ElSelNAt(i) <> 0 Then
                ElSelName(i) = ElName(ElSelNAt(i))
                ElSelSymb(i) = ElSymb(ElSelNAt(i))
                PA(i) = MainIsotMass(ElSelNAt(i))
                Vl(i) = DefaultVal(ElSelNAt(i))
            End If
        Next
        ' RichTextBox2 is appended to on every call and grows each time, while RichTextBox3 is
        ' cleared at the start of each call.
        For i As Short = 1 To 7
            Form4.RichTextBox2.AppendText("ElSelName(" & i & ") = " & ElSelName(i) & vbCrLf)
            Form4.RichTextBox2.AppendText("ElSelSymb(" & i & ") = " & ElSelSymb(i) & vbCrLf)
            Form4.RichTextBox2.AppendText("PA(" & i & ") = " & PA(i) & vbCrLf)
            Form4.RichTextBox2.AppendText("Vl(" & i & ") = " & Vl(i) & vbCrLf & vbCrLf)
        Next i
        For i As Short = 1 To 7
            Form4.RichTextBox3.Text = Form4.RichTextBox3.Text & "Temp (" & i & ") = " & ElemSel(i) & vbTab & "MayMust(" & i & ") = " & MayMust(i) & vbCrLf
        Next i
    End Sub

    Private Sub Panel2_Click(sender As System.Object, e As System.EventArgs) Handles Panel2.Click
        Me.BringToFront()
    End Sub


    Private Sub Panel2_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub
    ''' <summary>
    ''' Renders the chart into a new bitmap sized like PictureBox1 and shows it there. The axis
    ''' spans 21 positions, 5 pixels apart, starting at x = 60 on y = 115; each position is one mass
    ''' number counted from MenosDez, with labels at 0, 10 and 20.
    ''' </summary>
    Sub GraphForm6(Index As Short) ' desenhar gráfico de barras representando as abundâncias relativas dos isótopos de cada elemento       
        ' Desenhar o grafo em Form6 correpondente à abundância relativa de cada isótopo.
        Dim Buff As Short, YOrigem As Short, Temp As String, FreeFont, FontElemSimb, FontNormal As Font
        Dim X1 As Graphics, MyPen, PenV As Pen, RigthTab As Short, A1 As Short, C1 As Short, ChargeSign As String, GrafOffset As Short
        Dim Escala As Double, MaxI As Double, MenosDez As Short
        RigthTab = 5  ' Margem direita me pixels do Gráfico de Barras
        YOrigem = 115 ' Ordenada de origem do Gráfico de Barras
        GrafOffset = 60 ' Distância horizontal da origem do gráfico à esquerda da picturebox (Offset)
        ' MenosDez is the first isotope's mass number with its last digit replaced by 0, i.e.
        ' rounded down to a ten: 63 gives 60, and 7 gives 0.
        Temp = IsotMassNumb(Index, 1)
        Mid(Temp, Len(Temp), 1) = "0"
        MenosDez = Val(Temp)
        MyBitGA6 = New Bitmap(PictureBox1.Width, PictureBox1.Height) ' initialize BitMap with the width and the height
        X1 = Graphics.FromImage(MyBitGA6) ' Graphic Screen 
        X1.Clear(PictureBox1.BackColor) ' Limpar a PictureBox do Gráfico
        MyPen = New Pen(Color.Black) ' Instantiate and define t3he color of a Pen 
        PenV = New Pen(Color.Red) ' Instantiate and define t3he color of a Pen 
        FontElemSimb = New Font("Arial Narrow", 8, FontStyle.Regular)
        FreeFont = New Font("Arial", 14) 'Instanciar a fonte variável
        FontNormal = New Font("Arial", 10)
        ' Even atomic numbers get the sign +· and odd ones +, drawn after the symbol.
        If AtNumb(Index) / 2 - Int(AtNumb(Index) / 2) = 0 Then
            ChargeSign = "+·"
        Else
            ChargeSign = "+"
        End If
        C1 = 5
        X1.DrawString(ElSymb(Index), FreeFont, Brushes.Black, C1, 5)
        ' The charge sign goes just after the symbol's typographic width, which has no padding.
        C1 = C1 + Int(X1.MeasureString(ElSymb(Index), FreeFont, PointF.Empty, StringFormat.GenericTypographic).Width)
        X1.DrawString(ChargeSign, FontNormal, Brushes.Black, C1, 2)
        ' The axis line runs from x = 50 to x = 170, 10 pixels past each end of the tick range 60
        ' to 160.
        X1.DrawLine(MyPen, GrafOffset - 10, YOrigem, GrafOffset + 20 * RigthTab + 10, YOrigem)
        For i As Short = 0 To 20                                    '      | | | | |
            Buff = RigthTab * i                                     ' ! ! ! ! ! ! ! !
            X1.DrawLine(MyPen, GrafOffset + Buff, YOrigem, GrafOffset + Buff, YOrigem + 2)
        Next i                                                      '      | . . | . .
        For i As Short = 0 To 21 Step 5
            Buff = RigthTab * i
            X1.DrawLine(MyPen, GrafOffset + Buff, YOrigem, GrafOffset + Buff, YOrigem + 4)
        Next i
        For i As Short = 0 To 21 Step 10
            Buff = RigthTab * i          '      | , , | , ,
            X1.DrawLine(MyPen, GrafOffset + Buff, YOrigem, GrafOffset + Buff, YOrigem + 6)
            ' C1 shifts the label left by 4, 6 or 9 pixels for one, two or three digits, so it
            ' sits roughly centred on the tick.
            C1 = If(MenosDez + i < 10, 4, If(MenosDez + i > 9 And MenosDez + i < 100, 6, 9))
            X1.DrawString(CStr(MenosDez + i), FontElemSimb, Brushes.Black, CSng(GrafOffset + Buff - C1), CSng(YOrigem + 6))
        Next i
        ' MaxI is the largest abundance; zero means there is no abundance data, and a message is
        ' drawn instead of bars.
        MaxI = 0
        For i As Short = 1 To NIsot(Index)
            If IsotAbund(Index, i) > MaxI Then
                MaxI = IsotAbund(Index, i)
            End If
        Next
        If MaxI = 0 Then
            Temp = "There is no Information" & vbCrLf & "about isotope abundances" & vbCrLf & "for this element in our files." & vbCrLf & "Sorry."
            X1.DrawString(Temp, FontElemSimb, Brushes.Black, GrafOffset - 10, 40)
        Else
            ' Abundances are scaled so the largest reaches 100 pixels above the axis. Example:
            ' MaxI = 50 gives Escala = 2, so an isotope with 25 ends at A1 = 115 - 50 = 65 and the
            ' largest ends at 15.
            Escala = 100 / MaxI
            For i As Short = 1 To NIsot(Index)
                ' Bar x = 60 + 5 * (mass number - MenosDez); for example, mass 65 with MenosDez 60
                ' lands at x = 85.
                Buff = RigthTab * (IsotMassNumb(Index, i) - MenosDez)
                A1 = Int(YOrigem - Escala * IsotAbund(Index, i))
                X1.DrawLine(MyPen, GrafOffset + Buff, YOrigem - 1, GrafOffset + Buff, A1 - 1)
                ' Only bars equal to MaxI get their mass number printed, 18 pixels above the top;
                ' if several tie, each one gets a label.
                If IsotAbund(Index, i) = MaxI Then
                    C1 = If(IsotMassNumb(Index, i) < 10, 4, If(IsotMassNumb(Index, i) > 9 And IsotMassNumb(Index, i) < 100, 6, 9))
                    X1.DrawString(CStr(IsotMassNumb(Index, i)), FontElemSimb, Brushes.Black, CSng(GrafOffset + Buff - C1), A1 - 18)
                End If
            Next i
        End If
        ' The drawing objects are released, while the bitmap stays alive as PictureBox1's image.
        X1.Dispose() : MyPen.Dispose() : PenV.Dispose() : FontElemSimb.Dispose() : FreeFont.Dispose() : FontNormal.Dispose()
        PictureBox1.Image = MyBitGA6 ' gerar a Imagem no PictureBox1
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Clears PictureBox2 and lets DoEvents process the clear. It then takes a Win32 device context
    ''' for PictureBox2 via GetDC and has GraphForm6API draw the element in ExtIndex straight onto
    ''' it. LabelA_Click calls this with a null sender when IsotSoAPI is set.
    ''' </summary>
    Public Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        PictureBox2.Image = Nothing
        Application.DoEvents()
        DCPicIsotEl = GetDC(PictureBox2.Handle)
        GraphForm6API(DCPicIsotEl, ExtIndex)
    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself first so the tick does not repeat, then runs
    ''' ComplAbertura.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        MDIParent1.ComplAbertura()
    End Sub

    ''' <summary>
    ''' The Copy menu item hands off to MetaFileCreation2.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        MetaFileCreation2()
    End Sub


End Class
