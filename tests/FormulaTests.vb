' Issue #3: masses and molecular isotope peaks of a formula (IsotPeaks), on Form1's formula page.

Public Class FormulaTests
    ''' <summary>
    ''' Runs body on a page of Form1 (1 molecular weight, 2 formula) once its Timer1 has sorted the
    ''' start's selection of elements (the searches need it), then goes back to the start page.
    ''' </summary>
    Shared Sub OnPage(page As Integer, body As Action)
        UI(Sub()
               WaitFor(Function() Not F.Form1.Timer1.Enabled)
               F.Form1.TabControl1.SelectedIndex = page
               Try
                   body()
               Finally
                   F.Form1.TabControl1.SelectedIndex = 3
               End Try
           End Sub)
    End Sub

    ''' <summary>Types the formula into RichTextBox1 and presses Enter.</summary>
    Shared Sub Enter(formula As String)
        F.Form1.RichTextBox1.Text = formula
        Raise(F.Form1.RichTextBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>The number after the colon of a label ("Main Isotopes: 154.09938").</summary>
    Shared Function Value(l As Label) As Double
        Return CDbl(l.Text.Substring(l.Text.IndexOf(":"c) + 1))
    End Function

    ''' <summary>Percent of the tallest peak at a nominal mass, 0 when there is none.</summary>
    Shared Function Pct(nominal As Integer) As Double
        For i = 1 To NpkNovo
            If Math.Round(MolWNovo(i)) = nominal Then Return 100 * ProbWNovo(i)
        Next
        Return 0
    End Function

    ''' <summary>Columns from the first to the last that differ from the picture's corner.</summary>
    Shared Function InkWidth(b As Bitmap) As Integer
        Dim ink = Enumerable.Range(0, b.Width).Where(Function(x) Enumerable.Range(0, b.Height).Any(Function(y) b.GetPixel(x, y) <> b.GetPixel(0, 0))).ToList()
        Return ink.Last() - ink.First() + 1
    End Function

    <Fact> Sub C9H14O2GivesMassesPeaksTableRowAndGraph()
        OnPage(2, Sub()
                      F.Form5a.PictureBox1.Image = Nothing
                      Enter("C9H14O2")
                      Assert.Equal("C9H14O2", F.Form1.Label21.Text)
                      Assert.Equal(154.0994, Value(F.Form1.Label10), 4)
                      Assert.Equal(154.21, Value(F.Form1.Label11), 2)
                      Assert.Equal({154.0, 155.0, 156.0}, Enumerable.Range(1, NpkNovo).Select(Function(i) Math.Round(MolWNovo(i))))
                      Assert.Equal(154.0994, MolWNovo(1), 4)
                      Assert.Equal(100.0, Pct(154), 6)
                      Assert.InRange(Pct(155), 9.9, 10.1)
                      Assert.InRange(Pct(156), 0.83, 0.89)
                      Dim rows = F.Form1.DataGridView2.Rows
                      Assert.Equal(1, rows.Count)
                      Assert.Equal("C9H14O2", rows(0).Cells(0).Value)
                      Assert.Equal("[C9H14O2]+·", rows(0).Cells(1).Value)
                      Assert.StartsWith(Format(154.0994, "0.0000"), CStr(rows(0).Cells(2).Value))
                      AssertReadable(F.Form1.DataGridView2)
                      Assert.NotNull(F.Form5a.PictureBox1.Image)
                      Click(F.Form1.Button12) ' lists the table's formulas in Form4
                      Assert.Equal("0" & vbTab & "C9H14O2", F.Form4.RichTextBox2.Text.Trim())
                      F.Form4.Hide()
                      ' Issue #31: each symbol starts where the one before ends, so the picture's ink
                      ' is as wide as "LiH" drawn at once (less the truncation of two advances).
                      Enter("LiH")
                      Dim one As New Bitmap(200, 40)
                      Using g = Graphics.FromImage(one), f As New Font("Arial", 14)
                          g.Clear(Color.White) : g.DrawString("LiH", f, Brushes.Black, 2, 2)
                      End Using
                      Assert.InRange(InkWidth(F.Form1.PictureBox1.Image), InkWidth(one) - 2, InkWidth(one) + 2)
                  End Sub)
    End Sub

    <Fact> Sub IsotopesOfEveryAtomCombineAndRepeatedElementsAdd()
        OnPage(2, Sub()
                      Enter("CH2Cl2")
                      Assert.Equal(100.0, Pct(84), 6)
                      Assert.InRange(Pct(86), 63, 65)
                      Assert.InRange(Pct(88), 9.8, 10.8)
                      Dim peaks = Function() Enumerable.Range(1, NpkNovo).Select(Function(i) Math.Round(MolWNovo(i), 8) & " " & Math.Round(ProbWNovo(i), 10)).ToList()
                      Enter("C2H6")
                      Dim ethane = peaks()
                      Enter("CH3CH3")
                      Assert.Equal("CH3CH3", F.Form1.Label21.Text)
                      Assert.Equal(ethane, peaks())
                      Assert.Equal(30.047, Value(F.Form1.Label10), 3)
                  End Sub)
    End Sub

    ''' <summary>Issue #28: an element whose abundances are all zero or blank counts its main isotope alone.</summary>
    <Fact> Sub ElementWithoutAbundancesCountsItsMainIsotopeAlone()
        OnPage(2, Sub()
                      Dim g = F.Form10.DataGridView1
                      Dim k = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "3").Index
                      Dim abund = {g(11, k).Value, g(11, k + 1).Value}
                      Try
                          g(11, k).Value = "0" : g(11, k + 1).Value = "0" ' Li without abundances
                          F.Form10.LoadElementsData()
                          Enter("LiH")
                          Assert.Equal(7.022947827, Value(F.Form1.Label10), 9)
                          Assert.Equal(1, NpkNovo)
                          Assert.Equal(7.022947827, MolWNovo(1), 9)
                      Finally
                          g(11, k).Value = abund(0) : g(11, k + 1).Value = abund(1)
                          F.Form10.LoadElementsData()
                      End Try
                  End Sub)
    End Sub

    <Fact> Sub CheckedCharactersDigitsAndSymbolsStopWithAMessage()
        OnPage(2, Sub()
                      Enter("C2H6")
                      For Each bad In {"C(CH3)4|The character '(' cannot be used",
                                       "2CH4|There is no formula starting by a number",
                                       "XxH2|There is no element with the symbol 'Xx'"}
                          Dim p = bad.Split("|"c)
                          Messages.Clear()
                          Answer("OK") : Enter(p(0))
                          Assert.Equal(1, Messages.Count)
                          Assert.Contains(p(1), Messages(0))
                          Assert.Equal("C2H6", F.Form1.Label21.Text)
                          Assert.Null(F.Form1.PictureBox1.Image)
                      Next
                  End Sub)
    End Sub

    ''' <summary>The table's formulas come from #4's search with isotope peaks.</summary>
    <Fact> Sub ClickOnATableFormulaComputesItAgainWithoutAddingARow()
        OnPage(2, Sub()
                      Click(F.Form1.RadioButton18)
                      Try
                          F.Form1.RichTextBox2.Text = CStr(154.15)
                          Click(F.Form1.Button1)
                          Dim rows = F.Form1.DataGridView2.Rows
                          Assert.Equal("C10H18O", rows(8).Cells(0).Value)
                          Dim n = rows.Count
                          F.Form1.RichTextBox1.Text = "CH4"
                          F.Form5a.PictureBox1.Image = Nothing
                          Raise(F.Form1.DataGridView2, "OnCellContentClick", New DataGridViewCellEventArgs(1, 8))
                          Dim t0 = Environment.TickCount ' SendKeys types the formula and Enter
                          WaitFor(Function() F.Form1.Label21.Text = "C10H18O" OrElse Environment.TickCount - t0 > 3000)
                          Assert.Equal("C10H18O", F.Form1.RichTextBox1.Text)
                          Assert.Equal(154.1358, Value(F.Form1.Label10), 4)
                          Assert.NotNull(F.Form5a.PictureBox1.Image)
                          Assert.Equal(n, rows.Count)
                      Finally
                          Click(F.Form1.RadioButton17)
                      End Try
                  End Sub)
    End Sub
End Class
