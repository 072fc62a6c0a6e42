' Issue #2: start, open, type in, save, erase and plot a spectrum; the line reader.

<Collection("0 start")>
Public Class StartTests
    ''' <summary>
    ''' Checks the state the program starts in: the element tables are loaded, and the example's 26
    ''' grid rows match NPeaks, its picture is drawn and its name ends the title.
    ''' </summary>
    <Fact> Sub StartReadsElementsAndPlotsTheExample()
        UI(Sub()
               Assert.Equal("C", ElSymb(6))
               Assert.Equal(2, NIsot(17))
               Assert.Equal(34.96885, MainIsotMass(17), 4)
               Assert.Equal(26, Spectrum.Grid().Count)
               Assert.Equal(26, NPeaks)
               Assert.NotNull(F.Form7.PictureBox1.Image)
               Assert.EndsWith("Isophorone Oxide", F.MDIParent1.Text)
               Assert.Equal("C H O", SearchTests.Slots()) ' sorted once the elements are loaded (#34)
           End Sub)
    End Sub
End Class

Public Class Spectrum
    ''' <summary>The peaks in Form1's grid, "m/z abundance" each.</summary>
    Shared Function Grid() As List(Of String)
        ' The placeholder new row is skipped. Cells 1 and 2 hold m/z and abundance, and cell 0
        ' holds the row number that Plot writes. CDbl makes typed text such as "58" compare the
        ' same as loaded numbers.
        Return F.Form1.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).
            Select(Function(r) CDbl(r.Cells(1).Value) & " " & CDbl(r.Cells(2).Value)).ToList()
    End Function

    ''' <summary>Writes a spectrum file in a new temp folder and returns its path.</summary>
    Shared Function TempFile(name As String, ParamArray lines As String()) As String
        ' A fresh GUID folder for each call keeps same-named files apart and gives a folder that
        ' nothing else uses.
        Dim p = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName, name)
        File.WriteAllText(p, String.Join(vbCrLf, lines))
        Return p
    End Function

    ''' <summary>Puts the peaks in the grid and plots them with Form1's Plot button.</summary>
    Shared Sub Plot(ParamArray peaks As Double())
        F.Form1.DataGridView1.Rows.Clear()
        ' Values come as m/z and abundance pairs. For example, Plot(58, 10, 41, 20) adds the rows
        ' (1, 58, 10) and (2, 41, 20).
        For i = 0 To peaks.Length - 1 Step 2
            F.Form1.DataGridView1.Rows.Add(i \ 2 + 1, peaks(i), peaks(i + 1))
        Next
        Click(F.Form1.Button7)
    End Sub

    <Fact> Sub OpenShowsPeaksNameAndPlot()
        ' Each line is a tab, the m/z, a tab and the abundance, which is the layout Save writes.
        Dim good = TempFile("Three Peaks.txt", vbTab & "58" & vbTab & "10", vbTab & "41" & vbTab & "20", vbTab & "43" & vbTab & "50")
        Dim bad = TempFile("Bad.txt", vbTab & "41" & vbTab & "20", "abc def")
        UI(Sub()
               Answer("Open", good) : Answer("OK")
               Click(F.Form1.Button5)
               ' The open goes on without the picture, and its second message names the .emf it
               ' looked for.
               Assert.Contains("Three Peaks.emf", Messages(1)) ' no picture beside the file
               ' The grid keeps the file's order, while GX(1) below holds the lowest m/z, 41.
               Assert.Equal({"58 10", "41 20", "43 50"}, Grid())
               Assert.EndsWith(" - Three Peaks", F.MDIParent1.Text)
               Assert.Equal(3, NPeaks)
               Assert.Equal(41.0, GX(1))
               ' Cleared so that Messages(1) below belongs to the second open.
               Messages.Clear()
               Answer("Open", bad) : Answer("OK")
               Click(F.MDIParent1.OpenToolStripMenuItem) ' File > Open
               Assert.Contains("""abc""", Messages(1))
           End Sub)
    End Sub

    <Fact> Sub TypeInDataThenPlot()
        UI(Sub()
               Dim g = F.Form1.DataGridView1
               ' Each round starts typing on an empty grid, fills the new row twice and ends with
               ' the current cell on the new row.
               For Each name In {"Typed Substance", "Typed Again"} ' issue #26: typing ended on the new row, then again
                   Answer("OK") : Click(F.Form1.Button4)
                   g.Refresh()
                   Assert.Equal("End Typing", F.Form1.Button4.Text)
                   Assert.Empty(Grid())
                   For Each cells In {({"43", "50"}), ({"58", "100"})} ' typed into the new row's editing box
                       ' Read each time, because committing into the new row adds a row and moves
                       ' the new row down.
                       Dim r = g.NewRowIndex
                       For c = 1 To 2
                           ' BeginEdit and EndEdit commit the value through the editing control,
                           ' as typing does, instead of setting the cell directly.
                           g.CurrentCell = g(c, r) : g.BeginEdit(True)
                           g.EditingControl.Text = cells(c - 1) : g.EndEdit()
                       Next
                   Next
                   g.CurrentCell = g(1, g.NewRowIndex) ' where the last Tab leaves it
                   ' The answer gives the substance name that is asked for when typing ends.
                   Answer("OK", name) : Click(F.Form1.Button4)
                   Assert.Equal("Type In Data", F.Form1.Button4.Text)
                   Assert.Equal(name, NameOfSpecSubs)
                   Assert.Equal(2, NPeaks)
                   ' Index 0 is unused. The peaks are already in m/z order and 100 is already the
                   ' top, so they stay as typed.
                   Assert.Equal({0, 43.0, 58.0}, GX)
                   Assert.Equal({0, 50.0, 100.0}, GY)
               Next
           End Sub)
    End Sub

    <Fact> Sub SaveWritesTabSeparatedLinesThatOpenAgain()
        ' TempFile is used here only to make an empty folder for Saved.txt.
        Dim saved = Path.Combine(Path.GetDirectoryName(TempFile("x.txt")), "Saved.txt")
        UI(Sub()
               F.Form1.LoadData()
               Dim peaks = Grid()
               Answer("Save", saved) : Click(F.Form1.Button6)
               Dim lines = File.ReadAllLines(saved)
               Assert.Equal(26, lines.Length)
               Assert.Equal(vbTab & "38.95" & vbTab & "26.09", lines(0))
               Answer("Open", saved) : Answer("OK")
               Click(F.Form1.Button5)
               Assert.Equal(peaks, Grid())
           End Sub)
    End Sub

    <Fact> Sub EraseOnYesOnly()
        UI(Sub()
               F.Form1.LoadData()
               Answer("No") : Click(F.Form1.Button3)
               Assert.Equal(26, Grid().Count)
               Answer("Yes") : Click(F.Form1.Button3)
               Assert.Empty(Grid())
               Assert.Equal(0, NPeaks)
               Dim saved = Path.Combine(Path.GetDirectoryName(TempFile("x.txt")), "Empty.txt")
               Answer("Save", saved) : Click(F.Form1.Button6)
               ' An empty grid saves a zero-byte file.
               Assert.Equal(0, New FileInfo(saved).Length)
               Dim pic = CType(F.Form7.PictureBox1.Image, Bitmap)
               ' The centre pixel is white once nothing is plotted.
               Assert.Equal(Color.White.ToArgb(), pic.GetPixel(pic.Width \ 2, pic.Height \ 2).ToArgb())
           End Sub)
    End Sub

    <Fact> Sub PlotScalesLabelsExpandsAndScrolls()
        UI(Sub()
               Plot(58, 10, 41, 20, 43, 50)
               Assert.Equal({0, 41.0, 43.0, 58.0}, GX)
               ' Abundances are scaled so the tallest is 100: 50 becomes 100, so 20 becomes 40 and
               ' 10 becomes 20, listed in m/z order.
               Assert.Equal({0, 40.0, 100.0, 20.0}, GY)
               F.Form1.LoadData()
               ' Index 0 of LabPeakMass is skipped, then NLabPeaks masses follow, rounded by CInt.
               Assert.Equal({41, 55, 69, 83, 97, 111, 126, 139, 154}, LabPeakMass.Skip(1).Take(NLabPeaks).Select(Function(m) CInt(m)))
               Click(F.Form7.ExpandToCompareWithCalculatedIsotopePeaksToolStripMenuItem)
               ' Expanding sets hmult to 25, and the window grows to its maximum width with the
               ' scroll bar on.
               Assert.Equal(25, hmult)
               Assert.Equal(F.Form7.MaximumSize.Width, F.Form7.Width) ' issue #9
               Assert.True(F.Form7.HScrollBar1.Enabled)
               Click(F.Form7.ToolStripMenuItem5)
               Assert.True(hmult < 25)
               Assert.Equal(440, F.Form7.Width)
               ' A range up to m/z 900 is still too wide to fit without scrolling.
               Plot(40, 10, 500, 100, 900, 50)
               Assert.True(F.Form7.HScrollBar1.Enabled)
               F.Form7.HScrollBar1.Value = 100
               ' The scroll value moves the picture left by the same number of pixels.
               Assert.Equal(-100, F.Form7.PictureBox1.Left)
               F.Form1.LoadData()
               Assert.False(F.Form7.HScrollBar1.Enabled)
           End Sub)
    End Sub

    <Fact> Sub LineReaderShowsTheMassUnderTheMouse()
        UI(Sub()
               F.Form1.LoadData()
               Click(F.Form7.Button2)
               Assert.True(F.Form7.Label2.Visible)
               ' The x value is one pixel to the right of where m/z 83 is drawn, with DH as the
               ' left offset and hmult as the pixels per m/z unit.
               Raise(F.Form7.PictureBox1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, DH + 83 * hmult + 1, 50, 0))
               Assert.Equal("m/z = 83", F.Form7.Label2.Text)
               Click(F.Form7.Button2)
               Assert.False(F.Form7.Label2.Visible)
           End Sub)
    End Sub
End Class
