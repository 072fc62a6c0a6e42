Module Module1

#Region "Spectrum data and plot"
    ''' <summary>
    ''' Row 1 holds the spectrum read from a file: MW the m/z and Ab the abundance of peak 1 to Npk.
    ''' </summary>
    Public MW(1, 10000) As Double
    Public Ab(1, 10000) As Double
    Public Npk As Short

    ''' <summary>
    ''' The plotted peaks, ascending m/z in GX and percent of the tallest in GY, set by Form7.Graph.
    ''' </summary>
    Public NPeaks As Short
    Public GX() As Double
    Public GY() As Double
    Public GXmin, GXmax, GYmax As Double
    Public hmult, vmult As Single
    Public HE As Short
    Public HSV As Short
    Public RScr As Double = 0.5
    Public Expand As Boolean
    Public Inic, Fin As Short
    Public a, b As Short
    Public BSInic, BBInic, BBInicNum, NumScSt As Short
    Public BSL, LV, DH As Short
    Public y2 As Integer
    Public MyBit As Bitmap
    Public NLabPeaks As Short
    Public LabPeakMass() As Short
    Public LabPeakX() As Double
    Public LabPeakY() As Double
    Public CurPosX, LinePosX As Integer
    Public CopyName As Boolean
    Public NameOfSpecSubs As String = ""
    Public SpectrumFileName As String = ""
    Public DirName As String = ""
#End Region

#Region "Elements"
    Public AtNumb(118) As Short
    Public ElName(118) As String
    Public ElNamePort(118) As String
    Public ElSymb(118) As String
    Public AvAtMass(118) As Double
    Public DefaultVal(118) As Short
    Public NVal(118) As Short
    Public ElVal(118, 5) As Short
    Public NIsot(118) As Short
    Public IsotMassNumb(118, 11) As Short
    Public IsotMass(118, 11) As Double
    Public IsotAbund(118, 11) As Double
    Public MainIsotMassNumb(118) As Short
    Public MainIsotMass(118) As Double
    Public MainIsotAbund(118) As Double
    Public ValidSymbolNumber As Short
#End Region

#Region "Formula"
    Public SymbF() As String
    Public NumbElF() As Integer
    Public AtNumbF() As Short
    Public NAtTotF As Short
    Public CargaRad As String = ""
    Public BitF As Bitmap
    Public Details2 As Boolean
    ''' <summary>
    ''' Molecular isotope peaks of the formula, ascending: mean exact mass and intensity relative
    ''' to the tallest (1).
    ''' </summary>
    Public NpkNovo As Short
    Public MolWNovo() As Double
    Public ProbWNovo() As Double
#End Region

#Region "Search of formulas"
    Public NElSel As Short
    Public ElSelNAt(7) As Short
    Public ElSelName(7) As String
    Public ElSelSymb(7) As String
    Public MayMust(7) As Short
    Public PA(7) As Double
    Public Vl(7) As Short
    Public SelectingElements As Boolean
    Public NEl(7) As Short
    Public NLoop As Long
    Public PMol As Double
    Public PcReq As Double = 0.5
    Public Transf8H As Short
    Public FromMolW As Boolean
    Public FromForm3 As Boolean
    Public StopCalculation As Boolean
    Public CalcIsotPeaks As Boolean
    Public PrevRow As Integer
    Public PrimeiraVez As Boolean
    Public VemDaTable As Boolean
    Public TypingData As Boolean
#End Region

#Region "Form3"
    Public ParentIndex As Short
    Public PeakMass() As Double
    Public FragMass() As Double
    Public FormulaParent(2, 22) As Object
    Public FormulaFrag(2, 22) As Object
    Public CorSel(24) As Color
#End Region

    Public CellWidth, CellHeight, CellLeft, CellTop As Integer
    Public ExtIndex As Short = 1
    Public FontFormula As Font
    Public AbrindoPrograma As Boolean
    Public OpenExample As Boolean
    Public Const VK_CAPITAL As Integer = &H14
    Public Const VK_NUMLOCK As Integer = &H90

    ''' <summary>
    ''' Kind of a formula character: "Lu" upper-case letter, "Ll" lower-case letter, "N" digit,
    ''' "Pa" or "Pf" opening or closing parenthesis, "Error" for anything else.
    ''' </summary>
    Function QualCarTyp(c As String) As String
        If c Like "[A-Z]" Then Return "Lu"
        If c Like "[a-z]" Then Return "Ll"
        If c Like "[0-9]" Then Return "N"
        If c = "(" Then Return "Pa"
        If c = ")" Then Return "Pf"
        Return "Error"
    End Function

    ''' <summary>
    ''' True for a symbol of the loaded elements table; ValidSymbolNumber gets its atomic number.
    ''' </summary>
    Function SymbolValid(Symbol As String) As Boolean
        For i As Short = 1 To 118
            If ElSymb(i) = Symbol And Symbol <> "" Then
                ValidSymbolNumber = i
                Return True
            End If
        Next
        ValidSymbolNumber = 0
        Return False
    End Function

    ''' <summary>
    ''' Charge mark of the ion of the formula in SymbF, NumbElF and AtNumbF: the neutral's electrons
    ''' are the sum of the atomic numbers; an even count loses one and leaves a radical cation.
    ''' </summary>
    Function CalculaCargaRad() As String
        Dim Electrons As Long = 0
        For j As Short = 1 To NAtTotF
            Electrons += CLng(AtNumbF(j)) * NumbElF(j)
        Next
        If Electrons Mod 2 = 0 Then Return "+·"
        Return "+"
    End Function

    ''' <summary>
    ''' 25 colours for Form3's matches, hues spread so that neighbouring rows differ, all dark enough
    ''' for white text.
    ''' </summary>
    Sub LoadCorSel()
        For i As Short = 0 To 24
            CorSel(i) = ColorTranslator.FromWin32(FormColors.RGBFromHSLWin32((i * 7 Mod 25) * 14, 100, 50))
        Next
    End Sub

    ''' <summary>
    ''' The formula as Label21 writes it: counts of 1 are left out.
    ''' </summary>
    Function FormulaText() As String
        Dim S As String = ""
        For j As Short = 1 To NAtTotF
            S = S & SymbF(j)
            If NumbElF(j) > 1 Then S = S & NumbElF(j)
        Next
        Return S
    End Function

    ''' <summary>
    ''' Molecular isotope peaks of the formula in SymbF, NumbElF and AtNumbF: every atom's isotopes
    ''' are combined and grouped by nominal mass into NpkNovo, MolWNovo and ProbWNovo.
    ''' </summary>
    Sub IsotPeaks()
        ' Prob(n) and MassSum(n) of the n-th nominal mass from the lightest: the probability and the
        ' probability weighted exact mass.
        Dim Prob() As Double = {1.0}
        Dim MassSum() As Double = {0.0}
        For j As Short = 1 To NAtTotF
            Dim Z As Short = AtNumbF(j)
            Dim NI As Short = NIsot(Z)
            Dim IsoNom(Math.Max(CInt(NI), 1)) As Integer, IsoMass(Math.Max(CInt(NI), 1)) As Double, IsoProb(Math.Max(CInt(NI), 1)) As Double
            ' An element with no isotopes, or with no abundances, counts its main isotope alone.
            If NI = 0 OrElse MainIsotAbund(Z) = 0 Then
                NI = 1
                IsoMass(1) = If(MainIsotMass(Z) > 0, MainIsotMass(Z), AvAtMass(Z))
                IsoNom(1) = CInt(Math.Round(IsoMass(1)))
                IsoProb(1) = 1
            Else
                For i As Short = 1 To NI
                    IsoNom(i) = IsotMassNumb(Z, i)
                    IsoMass(i) = IsotMass(Z, i)
                    IsoProb(i) = IsotAbund(Z, i) / 100
                Next
            End If
            Dim MinNom As Integer = IsoNom(1), MaxNom As Integer = IsoNom(1)
            For i As Short = 1 To NI
                MinNom = Math.Min(MinNom, IsoNom(i)) : MaxNom = Math.Max(MaxNom, IsoNom(i))
            Next
            For n As Integer = 1 To NumbElF(j)
                Dim NewProb(Prob.Length + MaxNom - MinNom - 1) As Double
                Dim NewMass(NewProb.Length - 1) As Double
                For p As Integer = 0 To Prob.Length - 1
                    If Prob(p) = 0 Then Continue For
                    For i As Short = 1 To NI
                        Dim q As Double = Prob(p) * IsoProb(i)
                        NewProb(p + IsoNom(i) - MinNom) += q
                        NewMass(p + IsoNom(i) - MinNom) += MassSum(p) * IsoProb(i) + q * IsoMass(i)
                    Next
                Next
                ' Groups far below the tallest are dropped as they appear, so large formulas stay
                ' quick.
                Dim Tallest As Double = 0
                For p As Integer = 0 To NewProb.Length - 1
                    Tallest = Math.Max(Tallest, NewProb(p))
                Next
                Dim First As Integer = 0, Last As Integer = NewProb.Length - 1
                Do While NewProb(First) < Tallest * 0.000000000001 : First += 1 : Loop
                Do While NewProb(Last) < Tallest * 0.000000000001 : Last -= 1 : Loop
                ReDim Prob(Last - First), MassSum(Last - First)
                Array.Copy(NewProb, First, Prob, 0, Prob.Length)
                Array.Copy(NewMass, First, MassSum, 0, MassSum.Length)
            Next
        Next

        Dim PMax As Double = 0
        For p As Integer = 0 To Prob.Length - 1
            PMax = Math.Max(PMax, Prob(p))
        Next
        NpkNovo = 0
        ReDim MolWNovo(Prob.Length), ProbWNovo(Prob.Length)
        For p As Integer = 0 To Prob.Length - 1
            ' Groups under 0.1 % of the tallest are left out.
            If Prob(p) >= PMax * 0.001 Then
                NpkNovo += 1
                MolWNovo(NpkNovo) = MassSum(p) / Prob(p)
                ProbWNovo(NpkNovo) = Prob(p) / PMax
            End If
        Next

        Dim Formula As String = FormulaText()
        If Details2 Then
            Form5a.GraphMolIsot()
            For i As Short = 1 To NpkNovo
                Form4.RichTextBox1.AppendText(Format(MolWNovo(i), "0.0000") & vbTab & Format(100 * ProbWNovo(i), "0.00") & " %" & vbCrLf)
            Next
        End If

        Dim DG As DataGridView = Form1.DataGridView2
        If PrimeiraVez Then
            DG.Rows.Clear()
            PrevRow = 0
            PrimeiraVez = False
        End If
        If VemDaTable Then Exit Sub
        DG.Columns(0).HeaderText = "Formula"
        DG.Columns(1).HeaderText = "Ion"
        For c As Short = 2 To DG.ColumnCount - 2
            DG.Columns(c).HeaderText = "Peak " & (c - 1) & vbCrLf & "m/z (%)"
        Next
        DG.Columns(DG.ColumnCount - 1).HeaderText = "Peaks"
        DG.Rows.Insert(PrevRow, 1)
        Dim Row As DataGridViewRow = DG.Rows(PrevRow)
        Row.Cells(0).Value = Formula
        Row.Cells(1).Value = "[" & Formula & "]" & CargaRad
        Row.Cells(1).Style.Font = FontFormula
        For i As Short = 1 To Math.Min(CInt(NpkNovo), DG.ColumnCount - 3)
            Row.Cells(i + 1).Value = Format(MolWNovo(i), "0.0000") & " (" & Format(100 * ProbWNovo(i), "0.00") & ")"
        Next
        ' A small bar picture of the peaks, 6 pixels a mass unit.
        Dim Bars As New Bitmap(Math.Max(6 * (NpkNovo + 1), 20), 30)
        Dim G As Graphics = Graphics.FromImage(Bars)
        G.Clear(Color.White)
        For i As Short = 1 To NpkNovo
            Dim x As Integer = 3 + 6 * CInt(Math.Round(MolWNovo(i) - MolWNovo(1)))
            G.DrawLine(Pens.Black, x, 29, x, 29 - CInt(27 * ProbWNovo(i)))
        Next
        Row.Cells(DG.ColumnCount - 1).Value = Bars
        PrevRow += 1
    End Sub

    ''' <summary>
    ''' Searches, from element slot k on, every count of the selected elements whose main-isotope
    ''' mass lies within PcReq of PMol and whose rings plus double bonds are not negative.
    ''' </summary>
    Sub FNLoop(k As Short)
        If k > NElSel Or StopCalculation Then Exit Sub
        Dim Massa As Double = 0
        For j As Short = 1 To k - 1
            Massa += NEl(j) * PA(j)
        Next
        NEl(k) = MayMust(k)
        Do While Massa + NEl(k) * PA(k) <= PMol + PcReq
            NLoop += 1
            If NLoop Mod 5000 = 0 Then Application.DoEvents()
            If StopCalculation Then Exit Sub
            If k < NElSel Then
                FNLoop(k + 1)
            Else
                FormulaFound()
            End If
            If PA(k) <= 0 Then Exit Do
            NEl(k) += 1
        Loop
        NEl(k) = 0
    End Sub

    ''' <summary>
    ''' Checks the counts in NEl(1 To NElSel) and hands a formula on where its caller wants it.
    ''' </summary>
    Private Sub FormulaFound()
        Dim Massa As Double = 0, R As Double = 1, NAtoms As Integer = 0
        For j As Short = 1 To NElSel
            Massa += NEl(j) * PA(j)
            R += NEl(j) * (Vl(j) - 2) / 2
            NAtoms += NEl(j)
        Next
        If NAtoms = 0 Or Math.Abs(Massa - PMol) > PcReq Or R < 0 Then Exit Sub
        Dim F As String = "", Clean As String = ""
        For j As Short = 1 To NElSel
            If NEl(j) > 0 Then
                F = F & ElSelSymb(j) & If(NEl(j) > 1, CStr(NEl(j)), "")
                Clean = Clean & ElSelSymb(j) & NEl(j) & "*"
            End If
        Next
        Dim OddElectron As Boolean = (R = Int(R))
        Dim Written As String
        If Transf8H = 3 Then
            Written = F & If(OddElectron, "", "·")
        Else
            Written = "[" & F & "]" & If(OddElectron, "+·", "+")
        End If
        If FromForm3 Then
            Form3.ListBox2.Items.Add(Written)
            Form3.ListBox3.Items.Add(Clean)
            Exit Sub
        End If
        Form4.CheckedListBox1.Items.Add(Written)
        If Not CalcIsotPeaks Then
            Form1.DataGridView3.Rows.Add(Written)
            Exit Sub
        End If
        ReDim SymbF(NElSel), NumbElF(NElSel), AtNumbF(NElSel)
        NAtTotF = 0
        For j As Short = 1 To NElSel
            If NEl(j) > 0 Then
                NAtTotF += 1
                SymbF(NAtTotF) = ElSelSymb(j)
                NumbElF(NAtTotF) = NEl(j)
                AtNumbF(NAtTotF) = ElSelNAt(j)
            End If
        Next
        CargaRad = CalculaCargaRad()
        Details2 = False
        IsotPeaks()
    End Sub

    ''' <summary>
    ''' Reads a cleaned formula ("C9*H14*O2*") into an array like FormulaParent: row 0 the symbols,
    ''' row 1 the counts, row 2 the atomic numbers, one column an element from 1 on.
    ''' </summary>
    Function ReadFormula(F As String) As Object(,)
        Dim Result(2, 22) As Object
        Dim Col As Short = 0
        Dim k As Integer = 1
        Do While k <= Len(F)
            Dim Symbol As String = Mid(F, k, 1)
            k += 1
            Do While k <= Len(F) AndAlso QualCarTyp(Mid(F, k, 1)) = "Ll"
                Symbol = Symbol & Mid(F, k, 1) : k += 1
            Loop
            Dim Digits As String = ""
            Do While k <= Len(F) AndAlso Mid(F, k, 1) <> "*"
                Digits = Digits & Mid(F, k, 1) : k += 1
            Loop
            k += 1
            Col += 1
            Result(0, Col) = Symbol
            Result(1, Col) = If(Digits = "", 1, CShort(Digits))
            SymbolValid(Symbol)
            Result(2, Col) = ValidSymbolNumber
        Loop
        Return Result
    End Function

    ''' <summary>
    ''' Atoms of Symbol in a formula read by ReadFormula, 0 when it has none.
    ''' </summary>
    Private Function AtomsOf(Formula As Object(,), Symbol As Object) As Integer
        For c As Short = 1 To 22
            If Formula(0, c) IsNot Nothing AndAlso Formula(0, c) = Symbol Then Return Formula(1, c)
        Next
        Return 0
    End Function

    ''' <summary>
    ''' True when every element of the cleaned fragment S stands in FormulaParent with at least as
    ''' many atoms; the fragment is kept for CanBeChild.
    ''' </summary>
    Function CanBeFrag(S As String) As Boolean
        FormulaFrag = ReadFormula(S)
        For c As Short = 1 To 22
            If FormulaFrag(0, c) Is Nothing Then Exit For
            If AtomsOf(FormulaParent, FormulaFrag(0, c)) < FormulaFrag(1, c) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' True when the cleaned child S and the fragment last read by CanBeFrag add up to the parent.
    ''' </summary>
    Function CanBeChild(S As String) As Boolean
        Dim Child(,) As Object = ReadFormula(S)
        For c As Short = 1 To 22
            If Child(0, c) IsNot Nothing AndAlso AtomsOf(FormulaParent, Child(0, c)) = 0 Then Return False
            If FormulaParent(0, c) IsNot Nothing AndAlso AtomsOf(Child, FormulaParent(0, c)) + AtomsOf(FormulaFrag, FormulaParent(0, c)) <> FormulaParent(1, c) Then Return False
        Next
        Return True
    End Function

End Module
