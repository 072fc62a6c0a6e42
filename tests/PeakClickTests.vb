' Issue #5: a click on a peak fills Form3 with the formulas of the parent, the lighter peaks and
' the neutral fragments; a click on a parent formula colours the fragments and children that fit.

Public Class PeakClickTests
    ''' <summary>The example spectrum, C, H, O at ± 0,5 amu, Form3 hidden; then clicks peak row.</summary>
    Shared Sub ClickPeak(row As Integer)
        F.Form3.Hide() : F.Form1.LoadData()
        WaitFor(Function() PA(3) > 0) ' Form1's Timer1 has ordered the elements
        Assert.Equal({"C", "H", "O"}, ElSelSymb.Skip(1).Take(NElSel))
        F.MDIParent1.DomainUpDown1.SelectedIndex = 1 : F.MDIParent1.DomainUpDown1.SelectedIndex = 0 ' sets PcReq
        Assert.Equal(0.5, PcReq)
        Dim g = F.Form1.DataGridView1
        g.CurrentCell = g(1, row)
        Raise(g, "OnCellContentClick", New DataGridViewCellEventArgs(1, row))
    End Sub

    ''' <summary>Clicks the parent formula in Form3's first table.</summary>
    Shared Sub ClickParent(formula As String)
        Dim g = F.Form3.DataGridView1
        Dim row = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = formula).Index
        g.CurrentCell = g(0, row)
        Raise(g, "OnCellContentClick", New DataGridViewCellEventArgs(0, row))
    End Sub

    ''' <summary>The cell of DataGridView2's column col that holds formula.</summary>
    Shared Function Cell(col As Integer, formula As String) As DataGridViewCell
        Return F.Form3.DataGridView2.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(col)).First(Function(c) CStr(c.Value) = formula)
    End Function

    Shared Sub AssertPlain()
        For Each r As DataGridViewRow In F.Form3.DataGridView1.Rows
            Assert.Equal({Color.White, Color.Black}, {r.Cells(0).Style.BackColor, r.Cells(0).Style.ForeColor})
        Next
        For Each r As DataGridViewRow In F.Form3.DataGridView2.Rows
            For Each c As DataGridViewCell In r.Cells
                Assert.Equal({If(c.ColumnIndex Mod 2 = 0, Color.LightYellow, Color.AliceBlue), Color.Black}, {c.Style.BackColor, c.Style.ForeColor})
            Next
        Next
    End Sub

    ''' <summary>
    ''' Waits until each cell shows its style's back colour on the screen (as the colour of most of
    ''' its pixels), since Mono repaints no cell whose style changes (issue #27).
    ''' </summary>
    Shared Sub AssertShown(ParamArray cells As DataGridViewCell())
        For Each c In cells
            Dim g = c.DataGridView, r = g.RectangleToScreen(g.GetCellDisplayRectangle(c.ColumnIndex, c.RowIndex, False))
            WaitFor(Function()
                        Using b As New Bitmap(r.Width, r.Height), s = Graphics.FromImage(b)
                            s.CopyFromScreen(r.Location, Point.Empty, r.Size)
                            Return Enumerable.Range(0, r.Width * r.Height).GroupBy(Function(i) b.GetPixel(i Mod r.Width, i \ r.Width).ToArgb()).
                                OrderByDescending(Function(x) x.Count()).First().Key = c.Style.BackColor.ToArgb()
                        End Using
                    End Function, 3000)
        Next
    End Sub

    <Fact> Sub PeakClickListsIonsAndColoursFragmentWithItsChild()
        UI(Sub()
               ClickPeak(25)
               Dim g1 = F.Form3.DataGridView1, g2 = F.Form3.DataGridView2
               Assert.True(F.Form3.Visible)
               Assert.Contains("Mass = 154.15", g1.Columns(0).HeaderText)
               Assert.Contains("[C9H14O2]+·", g1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
               Assert.Equal(50, g2.ColumnCount)
               AssertReadable(g1) : AssertReadable(g2)
               Dim col = g2.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.HeaderText.EndsWith("Mass = 139.15")).Index
               Assert.Equal(0, col) ' the next lighter peak comes first
               Dim child = Cell(col, "[C8H11O2]+"), frag = Cell(col + 1, "CH3·"), other = Cell(col, "[C9H15O]+")
               ClickParent("[C9H14O2]+·")
               Assert.Equal(frag.Style.BackColor, child.Style.BackColor)
               Assert.Equal(255, frag.Style.BackColor.A)
               Assert.NotEqual(Color.AliceBlue, frag.Style.BackColor)
               Assert.Equal({Color.White, Color.White}, {frag.Style.ForeColor, child.Style.ForeColor})
               Assert.Equal({Color.LightYellow, Color.Black}, {other.Style.BackColor, other.Style.ForeColor})
               F.Form3.Hide()
           End Sub)
    End Sub

    <Fact> Sub FragmentMustFitInParentAndChildMustMakeUpTheRest()
        UI(Sub()
               FormulaParent = ReadFormula("C9*H14*O2*")
               Assert.False(CanBeFrag("H1*Cl1*"))  ' Cl not in the parent
               Assert.False(CanBeFrag("C1*O3*"))   ' more O than the parent
               Assert.True(CanBeFrag("C1*H3*"))
               Assert.True(CanBeChild("C8*H11*O2*"))
               Assert.False(CanBeChild("C8*H10*O2*")) ' one H short
               Assert.False(CanBeChild("C8*H11*"))    ' no O at all
           End Sub)
    End Sub

    <Fact> Sub ClearSelectionsButtonAndMenuPutPlainColoursBack()
        UI(Sub()
               ClickPeak(7) ' 55
               Dim clears As Object() = {F.Form3.Button1, F.Form3.ClearToolStripMenuItem}
               For Each clear In clears
                   ClickParent("[C4H7]+")
                   Assert.Contains(F.Form3.DataGridView2.Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)),
                                   Function(c) c.Style.ForeColor = Color.White)
                   Click(clear)
                   AssertPlain()
               Next
               F.Form3.Hide()
           End Sub)
    End Sub

    <Fact> Sub SecondParentAndClearShowTheirColoursAtOnce()
        UI(Sub()
               ClickPeak(13) ' 69
               Dim cells = {Cell(0, "[C3O2]+·"), Cell(0, "[C4H4O]+·"), F.Form3.DataGridView1(0, 0), F.Form3.DataGridView1(0, 1)}
               ClickParent("[C4H5O]+") : AssertShown(cells)
               ClickParent("[C3HO2]+") : AssertShown(cells)
               Click(F.Form3.ClearToolStripMenuItem) : AssertShown(cells)
               F.Form3.Hide()
           End Sub)
    End Sub

    <Fact> Sub LightestPeakGivesEmptyChildTable()
        UI(Sub()
               ClickPeak(0)
               Assert.Contains("Mass = 38.95", F.Form3.DataGridView1.Columns(0).HeaderText)
               Assert.Contains("[C3H3]+", F.Form3.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
               Assert.Equal(0, F.Form3.DataGridView2.ColumnCount)
               Assert.Equal(0, F.Form3.DataGridView2.RowCount)
               F.Form3.Hide()
           End Sub)
    End Sub
End Class
