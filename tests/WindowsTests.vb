' Issue #6: pictures and copies, periodic table, elements table, precision, help and hidden windows.

<Collection("0 start")>
Public Class WindowsAtStart
    ''' <summary>
    ''' Checks what the start leaves shown: the formula picture at its original size, and the notes
    ''' window with the example's formula.
    ''' </summary>
    <Fact> Sub ExamplePictureAndNotesShownAtStart()
        UI(Sub()
               Assert.NotNull(F.Form7.PictureBox2.Image)
               Assert.Equal(F.Form7.PictureBox2.Size, New Size(FPOrigWidth, FPOrigHeight)) ' Resize Formula's 100 %
               Assert.True(F.Form11.Visible)
               Assert.Contains("Formula: C9H14O2", F.Form11.RichTextBox1.Text)
           End Sub)
    End Sub
End Class

Public Class PicturesTablesAndWindows
    ''' <summary>
    ''' FilNam's backslashes become slashes before its folder is taken, so the folder is found where
    ''' only / separates paths. The Examples folder and the ini file are in it.
    ''' </summary>
    Shared ReadOnly Property Dir As String = Path.GetDirectoryName(FilNam.Replace("\"c, "/"c))

    Shared Sub Example()
        ' The file answer is set before clicking Button13. Tests call this to put the example
        ' back.
        Answer("Open", Path.Combine(Dir, "Examples", "Isophorone Oxide.txt")) : Click(F.Form1.Button13)
    End Sub

    ' A metafile's records: "27 x y" MoveToEx, "54 x y" LineTo, "text ..." ExtTextOutW, or the type;
    ' the points of the three go to pts.
    Shared Function Emf(name As String, Optional pts As List(Of Point) = Nothing) As List(Of String)
        name = name.Replace("\"c, "/"c)
        ' Loading the file as a Metafile first proves it is a readable picture before its bytes
        ' are walked by hand.
        Using m As New Imaging.Metafile(name) : Assert.True(m.Width > 0) : End Using
        Dim b = File.ReadAllBytes(name), r As New List(Of String), p = 0
        ' Each EMF record starts with its type and its byte size as 32-bit integers, so at least 8
        ' bytes must remain.
        Do While p + 8 <= b.Length
            Dim t = BitConverter.ToInt32(b, p), at = Function(o As Integer) BitConverter.ToInt32(b, p + o)
            ' MoveToEx and LineTo keep their point at offsets 8 and 12, while ExtTextOutW keeps
            ' its reference point at offsets 36 and 40.
            If t = 27 Or t = 54 Or t = 84 Then pts?.Add(If(t = 84, New Point(at(36), at(40)), New Point(at(8), at(12))))
            r.Add(If(t = 27 Or t = 54, t & " " & at(8) & " " & at(12),
                  If(t = 84, "text " & Text.Encoding.Unicode.GetString(b, p + at(48), 2 * at(44)), CStr(t))))
            ' The size is taken as at least 8, so a record that gives size 0 cannot stall the
            ' loop.
            p += Math.Max(at(4), 8)
        Loop
        Return r
    End Function

    <Fact> Sub CopySpectrumPictureWithAndWithoutName()
        UI(Sub()
               Example()
               ' The first two items copy with the substance name and the last two without it,
               ' hence named = k < 2.
               Dim items = {F.MDIParent1.CopyMassSpectrumToolStripMenuItem, F.Form7.ToolStripMenuItem2,
                            F.MDIParent1.CopyMassSpectrumWithoutTheNameOfTheSubstanceToolStripMenuItem, F.Form7.ToolStripMenuItem3}
               For k = 0 To 3
                   ' Deleting the file first means Emf reads this click's copy, not an earlier
                   ' one.
                   File.Delete(FilNam.Replace("\"c, "/"c))
                   Click(items(k))
                   Dim pts As New List(Of Point), recs = Emf(FilNam, pts), named = k < 2
                   ' Every drawn point must fall inside the spectrum picture's client area.
                   Assert.All(pts, Sub(pt) Assert.True(New Rectangle(Point.Empty, F.Form7.PictureBox1.ClientSize).Contains(pt), pt.ToString())) ' issue #11
                   ' The m/z axis ends 10 pixels past DH + Fin * hmult, on the baseline BSL.
                   Assert.Contains("54 " & (Fin * hmult + 10 + DH) & " " & BSL, recs) ' m/z axis
                   ' The % axis rises at x = 40 to 10 pixels above the highest scaled abundance.
                   Assert.Contains("54 40 " & (Math.Round(BSL - GYmax * vmult) - 10), recs) ' % axis
                   Assert.Contains("54 " & (DH + BBInic * hmult) & " " & (BSL + 8), recs) ' a tick every 10
                   For i = 1 To NPeaks
                       ' Each peak's line reaches y = BSL - GY * vmult at x = DH + GX * hmult,
                       ' with y growing downward.
                       Assert.Contains("54 " & (DH + Math.Round(GX(i) * hmult)) & " " & Math.Round(BSL - GY(i) * vmult), recs)
                   Next
                   Assert.Contains("text m /z", recs)
                   Assert.Equal(named, recs.Contains("text Isophorone Oxide"))
                   Assert.Equal(named, recs.Contains("33")) ' SaveDC: the formula picture
                   ' CopyName is true again after the copies made without the name.
                   Assert.True(CopyName)
               Next
               Click(F.Form1.Button7)
           End Sub)
    End Sub

    <Fact> Sub CopyGraphOfIsotopePeaksOfTheLastClickedElement()
        UI(Sub()
               ' Clicking an element's label picks the element that the graph copy then draws.
               Click(F.Form6.LabelA(17))
               Click(F.MDIParent1.CopyGraphOfAtomicIsotopePeaksToolStripMenuItem)
               Dim recs = Emf(FilNam2)
               Assert.Contains("text Cl", recs)
               ' The bar height is 92 times the abundance over the first isotope's, up from y =
               ' 110. For a ratio of 1 this gives Math.Round(110 - 92) - 1 = 17.
               Assert.Contains("54 85 17", recs) ' Cl 35, the tallest bar
               ' With 75.76 and 24.24, the Cl abundances the panel shows, 110 - 92 * 0.32 is about
               ' 80.56, which rounds to 81, and subtracting 1 gives 80.
               Assert.Contains("54 95 " & Math.Round(110 - 92 * IsotAbund(17, 2) / IsotAbund(17, 1)) - 1, recs)
               Click(F.Form6.LabelA(6))
               Click(F.Form6.CopyToolStripMenuItem)
               recs = Emf(FilNam2)
               Assert.Contains("text C", recs)
               ' Carbon's bar is copied through the periodic table's own copy item.
               Assert.Contains("54 70 17", recs) ' C 12
           End Sub)
    End Sub

    <Fact> Sub CopyTablesPutsSelectedCellsOnTheClipboard()
        UI(Sub()
               F.Form1.LoadData()
               Dim m = F.MDIParent1
               ' Each entry holds the grid, its copy item, the column to select and the text the
               ' copy must contain.
               For Each c In {(F.Form1.DataGridView1, m.CopyMassSpectrumDataToolStripMenuItem, 1, "38.95"),
                              (F.Form10.DataGridView1, m.ToolStripButton4, 1, "Hydrogen"),
                              (F.Form1.DataGridView2, m.CopyTableOfMolecularIsotopePeaksToolStripMenuItem, 0, "C9H14O2"),
                              (F.Form3.DataGridView1, m.CopyTableOfParentPeakPossibleFormulasToolStripMenuItem, 0, "C3H5"),
                              (F.Form3.DataGridView2, m.CopyPossibleFormulasAndFragmentFormulasFromParentPeakForAllOtherPeaksToolStripMenuItem, 0, "C2H3")}
                   ' Column 0 marks the grids the test fills itself with one row, adding a column
                   ' if the grid has none.
                   Dim g = c.Item1, filled = c.Item3 = 0 ' a table the test fills
                   If filled AndAlso g.ColumnCount = 0 Then g.Columns.Add("c", "c")
                   If filled Then g.Rows.Clear() : g.Rows.Add(c.Item4)
                   g.ClearSelection()
                   g.Rows(0).Cells(c.Item3).Selected = True
                   ' Setting other text first shows that the copy wrote to the clipboard.
                   Clipboard.SetText("nothing")
                   Click(c.Item2)
                   Assert.Contains(c.Item4, Clipboard.GetText())
                   g.ClearSelection() : Click(c.Item2) ' nothing selected: nothing copied
                   ' The earlier copy's text is gone too, so the clipboard is emptied rather than
                   ' left alone.
                   Assert.False(Clipboard.ContainsText())
                   ' The grids the test filled are emptied again.
                   If filled Then g.Rows.Clear()
               Next
           End Sub)
    End Sub

    <Fact> Sub FormulaPictureMovesResizesDeletesAndPaste()
        UI(Sub()
               Example()
               Dim pic = F.Form7.PictureBox2, at = pic.Location, moved = at + New Size(30, 20)
               ' The drag follows Cursor.Position, not the event coordinates. The cursor moves
               ' from the picture's (10, 10) to its (40, 30), which gives the (30, 20) offset.
               Cursor.Position = pic.PointToScreen(New Point(10, 10))
               Raise(pic, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
               ' While dragging, PictureBox3 shows at the new place. On mouse up the picture moves
               ' there and PictureBox3 hides.
               Assert.True(F.Form7.PictureBox3.Visible)
               Cursor.Position = pic.PointToScreen(New Point(40, 30))
               Dim up = New MouseEventArgs(MouseButtons.Left, 1, 219, 65, 0) ' relative to another window, as Mono gives them (#12)
               Raise(pic, "OnMouseMove", up)
               Assert.Equal(moved, F.Form7.PictureBox3.Location)
               Raise(pic, "OnMouseUp", up)
               Assert.True(pic.Location = moved And pic.Visible And Not F.Form7.PictureBox3.Visible)
               ' The cursor still stands where the moved picture's (10, 10) now is, so the offset
               ' is zero.
               Raise(pic, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0)) ' a click without moving
               Raise(pic, "OnMouseUp", up)
               Assert.Equal(moved, pic.Location)
               pic.Location = at
               For Each percent In {50, 200}
                   Answer("OK", CStr(percent)) : Click(F.Form7.ResizeFormulaToolStripMenuItem)
                   ' The size uses integer division, so 50 % halves the original size and 200 %
                   ' doubles it.
                   Assert.Equal(New Size(FPOrigWidth * percent \ 100, FPOrigHeight * percent \ 100), pic.Size)
               Next
               Click(F.Form7.DeleteFormulaFromTheSpectrumToolStripMenuItem)
               Assert.Null(pic.Image)
               Messages.Clear()
               Answer("OK") : Click(F.Form7.ToolStripMenuItem1) ' Paste
               Assert.Equal({"No Picture!: There is no metafile picture in the clipboard!"}, Messages)
               ' Reopening the example brings the formula picture back for later tests.
               Example()
           End Sub)
    End Sub

    <Fact> Sub PeriodicTablePanelIsotopesAndGraphs()
        UI(Sub()
               Dim t = F.Form6, larger = F.MDIParent1.LargerGraphOfAtomicIsotopePeaksToolStripMenuItem
               Click(F.MDIParent1.ToolStripMenuItem8)
               ' Child index 0 is the front of the z-order.
               Assert.Equal(0, t.Parent.Controls.GetChildIndex(t)) ' in front
               Raise(t.LabelA(17), "OnMouseEnter", EventArgs.Empty)
               Assert.True(t.Panel1.Visible)
               ' Entering chlorine's label fills the panel with its symbol, number, mass, name and
               ' valences.
               Assert.Equal({"Cl", "17", "35.45", "Chlorine"}, {t.Label2.Text, t.Label3.Text, t.Label4.Text, t.Label5.Text})
               Assert.Equal({"1", "3", "5", "7", ""}, {t.Label5_1.Text, t.Label5_2.Text, t.Label5_3.Text, t.Label5_4.Text, t.Label5_5.Text})
               Assert.Equal(Color.FromArgb(114, 114, 50), t.Label5_1.BackColor) ' the default valence
               ' The larger-graph item makes element clicks show Form5, and the second click at
               ' the end hides it.
               Click(larger)
               Click(t.LabelA(17))
               Assert.Equal({"34.96885268", "75.76", "36.96590259", "24.24"}, {t.Label12_1_1.Text, t.Label12_2_1.Text, t.Label12_1_2.Text, t.Label12_2_2.Text})
               ' Pixel (85, 60) lies on the Cl 35 bar, at the same x = 85 the copied graph uses.
               Assert.Equal(Color.Black.ToArgb(), CType(t.PictureBox1.Image, Bitmap).GetPixel(85, 60).ToArgb()) ' the bar of Cl 35
               Assert.True(F.Form5.Visible And Not F.Form5.Label1.Visible)
               Assert.Equal(Color.White.ToArgb(), CType(F.Form5.PictureBox1.Image, Bitmap).GetPixel(100, 100).ToArgb())
               ' An element without isotope data hides the isotope labels and shows Form5's
               ' Label1.
               Click(t.LabelA(43)) ' Tc: no isotope data
               Assert.True(F.Form5.Label1.Visible And Not t.Label12_1_1.Visible)
               Assert.Equal("Number of Isotopes: 0", t.Label9.Text)
               Click(larger) : Assert.False(F.Form5.Visible)
           End Sub)
    End Sub

    <Fact> Sub ElementsTableSavesOnOkOnlyAndExitKeepsTheFile()
        Dim ini = Path.Combine(Dir, "MS Analyzer 2014.ini"), before = File.ReadAllBytes(ini), u = Text.Encoding.UTF8
        ' The expected file is the old one with only the whole Hydrogen line renamed, found
        ' between an LF and a CR.
        Dim changed = u.GetBytes(u.GetString(before).Replace(vbLf & "Hydrogen" & vbCr, vbLf & "Hydrogenium" & vbCr))
        UI(Sub()
               Dim m = F.MDIParent1, cell = F.Form10.DataGridView1.Rows(0).Cells(1)
               Try
                   Click(m.ElementsTableToolStripMenuItem1)
                   ' The elements table swaps the precision selector for its own toolbar.
                   Assert.True(F.Form10.Visible And m.ToolStrip2.Visible And Not m.DomainUpDown1.Visible)
                   Assert.False(m.ToolStripButton2.Enabled)
                   ' Saving stays disabled until ToolStripMenuItem7 shows the hidden items.
                   Click(m.ToolStripMenuItem7) : Assert.True(m.ToolStripButton2.Enabled)
                   cell.Value = "Hydrogenium"
                   Answer("Cancel") : Click(m.ToolStripButton2)
                   ' Cancel leaves the file byte for byte as it was.
                   Assert.Equal(before, File.ReadAllBytes(ini))
                   Answer("OK") : Click(m.ToolStripButton2)
                   Assert.Equal(changed, File.ReadAllBytes(ini)) ' the layout MDIParent1_Load reads
                   ' This edit must not reach the file on exit.
                   cell.Value = "Hydrogen2"
                   ' K's rows start at the first row with 19 in column 0. Its three isotopes are
                   ' taken as that row and the next two.
                   Dim k = F.Form10.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "19").Index
                   Dim abund = Enumerable.Range(k, 3).Select(Function(r) F.Form10.DataGridView1(11, r).Value).ToList()
                   For r = k To k + 2 : F.Form10.DataGridView1(11, r).Value = "0" : Next ' K without abundances
                   F.Form10.LoadElementsData()
                   Assert.Equal(39, MainIsotMassNumb(19)) ' its first isotope, not Ar's third
                   ' Restoring and reloading gives later tests the real abundances.
                   For r = k To k + 2 : F.Form10.DataGridView1(11, r).Value = abund(r - k) : Next
                   F.Form10.LoadElementsData()
                   Click(m.ToolStripButton1) ' exit without saving
                   Assert.True(Not F.Form10.Visible And Not m.ToolStrip2.Visible And m.DomainUpDown1.Visible)
                   Assert.Equal(changed, File.ReadAllBytes(ini))
                   Click(m.ElementsTableToolStripMenuItem1) : Click(m.ElementsTableToolStripMenuItem1) ' shown, closed
                   Assert.False(F.Form10.Visible)
               Finally
                   ' Runs even when an assertion fails, so the cell, the ini file and the hidden
                   ' items go back as they were.
                   cell.Value = "Hydrogen" : File.WriteAllBytes(ini, before)
                   If m.ToolStripMenuItem7.Text <> "Show Hidden Menu Items" Then Click(m.ToolStripMenuItem7)
               End Try
           End Sub)
    End Sub

    <Fact> Sub PrecisionSelectorSetsTheTolerance()
        UI(Sub()
               Dim got As New List(Of Double)
               For i = 5 To 0 Step -1 ' ends on item 0, the one at start
                   ' Index i gives 0.5 / 10 ^ i, and Insert(0) puts the readings in index order.
                   F.MDIParent1.DomainUpDown1.SelectedIndex = i : got.Insert(0, PcReq)
               Next
               Assert.Equal({0.5, 0.05, 0.005, 0.0005, 0.00005, 0.000005}, got)
           End Sub)
    End Sub

    <Fact> Sub ChemicalInformationHidesShowsAndGoesWithoutNotes()
        ' A random name keeps this file apart from any picture or notes file.
        Dim txt = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        File.WriteAllText(txt, vbTab & "43" & vbTab & "100")
        UI(Sub()
               Example()
               Dim w = F.Form11
               Assert.True(w.Visible)
               Click(w.HideToolStripMenuItem) : Assert.False(w.Visible)
               For Each shown In {True, False, True}
                   ' The menu item toggles the window, starting from hidden.
                   Click(F.MDIParent1.Form11ToolStripMenuItem)
                   Assert.Equal(shown, w.Visible)
               Next
               Answer("Open", txt) : Answer("OK") : Click(F.Form1.Button5) ' no .emf or .rtf beside it: a message
               Assert.False(w.Visible)
               ' Opening the file hides the notes window and clears its text.
               Assert.Equal("", w.RichTextBox1.Text)
               Example()
               Assert.True(w.Visible)
           End Sub)
    End Sub

    <Fact> Sub HelpAboutAndProgramFolder()
        UI(Sub()
               Click(F.MDIParent1.AboutToolStripMenuItem)
               Dim a = F.AboutBox1
               Assert.Equal({"About MS Analyzer 2014", "Version 1.0.0.0"}, {a.Text, a.LabelVersion.Text})
               Click(a.OKButton) : Assert.False(a.Visible)
               Click(F.MDIParent1.HowToInstallIniToolStripMenuItem)
               Dim h = F.Form8
               ' Form8 shows the program folder, Button1 copies it and Button2 closes the window.
               Assert.Equal(Dir, h.Label2.Text)
               Clipboard.SetText("nothing") : Click(h.Button1)
               Assert.Equal(Dir, Clipboard.GetText())
               Click(h.Button2) : Assert.False(h.Visible)
           End Sub)
    End Sub

    <Fact> Sub HiddenItemsAppearAndTheirWindowsWork()
        UI(Sub()
               Dim m = F.MDIParent1
               Dim items = {m.ModeToolStripMenuItem, m.FormColorsToolStripMenuItem, m.Form4ToolStripMenuItem, m.ToolStripMenuItem4, m.LargerGraphOfAtomicIsotopePeaksToolStripMenuItem}
               ' ToolStripMenuItem7 toggles all five items, and the second click at the end hides
               ' them again.
               Click(m.ToolStripMenuItem7)
               Assert.All(items, Sub(i) Assert.True(i.Available))
               Click(m.FormColorsToolStripMenuItem)
               Dim g = F.FormColors.DataGridView1
               Assert.Equal({12, 5}, {g.RowCount, g.ColumnCount})
               Assert.Equal(17510, CInt(g(0, 1).Value)) ' row 2, column 1: H 40, S 100, L 40
               Assert.Equal(g(0, 0).Value, g(0, 9).Value) ' H 360 is H 0
               ' FromWin32 reads the value as a COLORREF, with red in the low byte.
               Assert.Equal(Color.FromArgb(255, 204, 0), ColorTranslator.FromWin32(CInt(g(4, 1).Value))) ' L 120: R held at 255
               g.CurrentCell = g(0, 1)
               Raise(g, "OnCellContentClick", New DataGridViewCellEventArgs(0, 1))
               ' Clicking the content of row 2's first cell paints cell (4, 9) with that cell's
               ' colour.
               Assert.Equal(ColorTranslator.FromWin32(17510), g(4, 9).Style.BackColor)
               F.FormColors.Close()
               Click(m.Form4ToolStripMenuItem)
               Assert.True(F.Form4.Visible) : F.Form4.Hide()
               Click(m.ToolStripMenuItem4)
               Dim s = F.SplashScreen1, t0 = Environment.TickCount
               ' Waiting half a second past the timer's interval shows that the timer does not
               ' close the splash screen.
               WaitFor(Function() Environment.TickCount - t0 > s.Timer1.Interval + 500)
               Assert.True(s.Visible) ' its timer is off
               Click(s) : Assert.False(s.Visible)
               ' API drawing mode leaves the spectrum picture empty, and VB mode draws it again.
               Click(m.APIDrawingModeToolStripMenuItem) : Assert.Null(F.Form7.PictureBox1.Image)
               Click(m.VBDrawingModeToolStripMenuItem) : Assert.NotNull(F.Form7.PictureBox1.Image)
               Click(m.IsotAPIToolStripMenuItem)
               ' The isotope API mode shows Form6's PictureBox2, and VB mode hides it.
               Assert.True(F.Form6.PictureBox2.Visible)
               Click(F.Form6.LabelA(17))
               Click(m.IsotVBDrawingModeToolStripMenuItem) : Assert.False(F.Form6.PictureBox2.Visible)
               Click(m.ToolStripMenuItem7)
               Assert.All(items, Sub(i) Assert.False(i.Available))
           End Sub)
    End Sub
End Class

<Collection("~ exit")> ' sorts after every other collection (see ByName): runs last
Public Class ExitLast
    <Fact> Sub ExitClosesTheProgram()
        UI(Sub()
               Dim closing As FormClosingEventArgs = Nothing
               ' Cancelling keeps the program, and the test run inside it, alive. The handler
               ' keeps the arguments for the check.
               Dim h As FormClosingEventHandler = Sub(s, e)
                                                      closing = e : e.Cancel = True ' or End ends the runner
                                                  End Sub
               AddHandler F.MDIParent1.FormClosing, h
               Click(F.MDIParent1.ExitToolStripMenuItem)
               RemoveHandler F.MDIParent1.FormClosing, h
               ' closing stays Nothing, which fails this check, if Exit never raised FormClosing.
               Assert.Equal(CloseReason.UserClosing, closing?.CloseReason)
           End Sub)
    End Sub
End Class
