' Handles Form1's events for three jobs: entering a chemical formula in RichTextBox1, then drawing
' it with subscripts and summing its masses; running the molecular-weight search and the
' isotope-peak views that fill DataGridView2 and Form4; and typing, saving and erasing spectrum
' peaks in DataGridView1. Most state lives in shared variables, such as the formula arrays SymbF,
' NumbElF and AtNumbF counted by NAtTotF, and flags like MayMust, TypingData and CalcIsotPeaks.
' Some handlers raise a flag such as VemDaTable or FromMolW only for the length of a call. Button4
' and Button10 keep their mode in their caption text, and the menu items reuse the button
' handlers.
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Variables Definition"
    ''' <summary>
    ''' Fonts that RichTextBox1_KeyPress gives to the letters and to the digits of a typed formula.
    ''' </summary>
    Dim hFontLetra, hFontNumero As Font
    ''' <summary>
    ''' An upper bound of 7 gives indices 0 to 7, but the loops here use only 1 to 7, one for each
    ''' selectable element.
    ''' </summary>
    Public GroupBoxA(7) As GroupBox
    Public LabelA(7) As Label
    Public LabelB(7) As Label
    Public RadioButtonA(7, 2) As RadioButton
#End Region

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Draws the formula into the shared bitmap BitF and shows it in PictureBox1. It reads entries
    ''' 1 to NAtTotF of SymbF and NumbElF, so those must already hold the parsed formula. Clearing
    ''' to TabPage3's back colour makes the image blend with the page.
    ''' </summary>
    Public Sub WriteFormula()
        Dim G As Graphics = Graphics.FromImage(BitF)
        Dim FNum As Font = New System.Drawing.Font("Arial", 14)
        Dim FSmall As Font = New System.Drawing.Font("Arial", 10)
        G.SmoothingMode = SmoothingMode.HighQuality
        G.Clear(TabPage3.BackColor)
        Dim J As Short
        Dim X As Short = 2
        ' X is the running pen position in pixels. Each symbol is drawn there in the 14-point font
        ' at y = 2, and its count in the 10-point font lower down at y = 12, so counts read as
        ' subscripts.
        For J = 1 To NAtTotF
            G.DrawString(SymbF(J), FNum, Brushes.Black, X, 2)
            ' The typographic width leaves out the padding of a plain MeasureString, so the next
            ' symbol or subscript starts where this one ends; Int truncates the width.
            X += Int(G.MeasureString(SymbF(J), FNum, PointF.Empty, StringFormat.GenericTypographic).Width)
            ' A count of 1 is not written, so entries C×1 and H×4 draw as CH4 with only the 4
            ' lowered.
            If NumbElF(J) > 1 Then
                G.DrawString(NumbElF(J), FSmall, Brushes.Black, X, 12)
                X += Int(G.MeasureString(NumbElF(J), FSmall, PointF.Empty, StringFormat.GenericTypographic).Width)
            End If
        Next
        ' The Graphics object and the two fonts are released, but BitF is not, because PictureBox1
        ' keeps drawing from it. Refresh repaints the box at once.
        G.Dispose() : FNum.Dispose() : FSmall.Dispose()
        PictureBox1.Image = BitF
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Sums mass times count over entries 1 to NAtTotF twice: once with average atomic masses and
    ''' once with main-isotope masses, both tables indexed by the atomic number in AtNumbF. Entries
    ''' of mass 12 with count 2 and mass 1 with count 6 give 30. The totals go to the labels
    ''' unrounded, in the current culture's number format.
    ''' </summary>
    Public Sub CalculaMassas()
        Dim AvMass As Double = 0
        Dim J As Short
        For J = 1 To NAtTotF
            AvMass += AvAtMass(AtNumbF(J)) * NumbElF(J)
        Next
        Label11.Text = "Average: " & AvMass
        Dim MainIsotoMass As Double = 0
        For J = 1 To NAtTotF
            MainIsotoMass += MainIsotMass(AtNumbF(J)) * NumbElF(J)
        Next
        Label10.Text = "Main Isotopes: " & MainIsotoMass
    End Sub

    ''' <summary>
    ''' Enter submits the formula through the same handler as the button, which gets a new Object as
    ''' sender instead of the text box.
    ''' </summary>
    Private Sub RichTextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RichTextBox1.KeyDown
        If e.KeyValue = Keys.Enter Then ButtonGoFormula_Click(New Object, New EventArgs)
    End Sub

    ''' <summary>
    ''' Every keystroke starts out rejected, and only a digit or an ASCII letter is let through.
    ''' KeyPress runs before the character is inserted, so the font and offset set here apply to
    ''' that character. A digit gets hFontNumero lowered by 5 pixels, which makes it a subscript,
    ''' and a letter gets hFontLetra back on the baseline.
    ''' </summary>
    Private Sub RichTextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles RichTextBox1.KeyPress
        e.Handled = True
        If IsNumeric(e.KeyChar) Then
            RichTextBox1.SelectionFont = hFontNumero
            RichTextBox1.SelectionCharOffset = -5
            e.Handled = False
        ElseIf e.KeyChar Like "[A-Za-z]" Then
            RichTextBox1.SelectionFont = hFontLetra
            RichTextBox1.SelectionCharOffset = 0
            e.Handled = False
        End If
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        CalcularIsotopos()
    End Sub

    ''' <summary>
    ''' Places Form4 at the top, one pixel past this form's width, empties its text boxes and
    ''' labels, and shows Form5a as an MDI child. DoEvents lets those windows paint before IsotPeaks
    ''' runs. Details2 is already True for that call.
    ''' </summary>
    Public Sub CalcularIsotopos()
        Details2 = True
        Form4.Top = 0
        Form4.Left = Me.Width + 1
        Form4.RichTextBox1.Clear()
        Form4.RichTextBox2.Clear()
        Form4.RichTextBox3.Clear()
        Form4.Label1.Text = ""
        Form4.Label2.Text = ""
        Form4.Label3.Text = ""
        Form5a.MdiParent = MDIParent1
        Form5a.Show()
        Application.DoEvents()
        IsotPeaks()
        DataGridView2.AutoResizeColumns()
    End Sub

    Private Sub RichTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged
        ' Any edit, including text sent by SendKeys, hides the GroupBox9 results and drops the
        ' drawn image, so an earlier formula's results never sit beside new text.
        GroupBox9.Visible = False
        PictureBox1.Image = Nothing
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        ' A header (row -1) holds no formula.
        If e.ColumnIndex <> 1 Or e.RowIndex < 0 Then Exit Sub
        ' Column 0 of the same row holds the formula, so clicking column 1 where that cell is
        ' unset does nothing.
        If IsNothing(DataGridView2.Item(0, e.RowIndex).Value) = False Then
            ' The tab switch and the focus must come before SendKeys, because sent keys go to
            ' whichever control has focus.
            TabControl1.SelectTab(2) : RichTextBox1.Focus()
            RichTextBox1.Text = ""
            Dim S As String
            S = DataGridView2.Item(0, e.RowIndex).Value
            VemDaTable = True
            ' The keys go through RichTextBox1_KeyPress one at a time, so digits get the subscript
            ' font just as typed ones do. DoEvents lets them be processed while VemDaTable is
            ' still True; the formula is read once they are all in (an Enter sent with them may
            ' arrive before the letters).
            SendKeys.Send(S)
            Application.DoEvents()
            ButtonGoFormula_Click(Nothing, New EventArgs)
            VemDaTable = False
        End If
    End Sub

    ''' <summary>
    ''' Stores where column 1's header lies in the shared CellWidth, CellHeight, CellLeft and
    ''' CellTop. Width and height come from the cell, while left and top come from the area being
    ''' repainted. Nothing is drawn here and e.Handled stays False, so the grid paints the header as
    ''' usual.
    ''' </summary>
    Private Sub DataGridView2_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DataGridView2.CellPainting
        If e.ColumnIndex = 1 And e.RowIndex = -1 Then
            CellWidth = e.CellBounds.Width
            CellHeight = e.CellBounds.Height
            CellLeft = e.ClipBounds.Left
            CellTop = e.ClipBounds.Top
        End If
    End Sub
    ''' <summary>
    ''' Sets NElSel to 0, then appends a line for each of group boxes 1 to 7 to Form4.RichTextBox1,
    ''' using FindNumber to read the atomic number from each caption. All seven GroupBoxA entries
    ''' must be assigned.
    ''' </summary>
    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        NElSel = 0
        Dim J As Short
        For J = 1 To 7
            Form4.RichTextBox1.Text = Form4.RichTextBox1.Text & "Selected Element " & J & "; Atomic Number: " & FindNumber(GroupBoxA(J).Text) & vbCrLf
        Next
    End Sub

    ''' <summary>
    ''' Returns the number that starts at the first digit of S, reading at most three characters
    ''' from there with Val, which stops at the first non-digit. For "Fe 26" the first digit is at
    ''' position 4 and Mid gives "26", so the result is 26. "AB" or an empty string returns 0, and a
    ''' four-digit number is cut to its first three digits.
    ''' </summary>
    Function FindNumber(S As String) As Short
        Dim k As Short
        For k = 1 To Len(S)
            If IsNumeric(Mid(S, k, 1)) Then
                Return Val(Mid(S, k, 3))
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Works by comparing its own caption, so both captions must stay exactly these strings or
    ''' neither branch runs. Starting goes to tab 0, sets SelectingElements and shows Form6. Each of
    ''' the NElSel marker labels is then moved over the table label of atom ElSelNAt(J) and takes
    ''' its text, before Form6.OrdenarSelectedElements is called.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If Button10.Text = "Modify Selected Elements" Then
            Button10.Text = "End Selecting"
            ToolTip1.SetToolTip(Button10, "Click here to finish the selection of elements")
            TabControl1.SelectedIndex = 0
            SelectingElements = True
            Form6.Show()
            Form6.BringToFront()
            Dim J As Short
            For J = 1 To NElSel
                Form6.LabelSel(J).Left = Form6.LabelA(ElSelNAt(J)).Left
                Form6.LabelSel(J).Top = Form6.LabelA(ElSelNAt(J)).Top
                Form6.LabelSel(J).Text = Form6.LabelA(ElSelNAt(J)).Text
                Form6.LabelSel(J).Visible = True
            Next
            Form6.OrdenarSelectedElements()
        ElseIf Button10.Text = "End Selecting" Then
            Button10.Text = "Modify Selected Elements"
            ToolTip1.SetToolTip(Button10, "To modify the selected elements click here" & vbCrLf & "then use the periodic table to select or deselect" & vbCrLf & "any desired element. Later click here again to" & vbCrLf & "finish the operation of selecting elements)")
            SelectingElements = False
            Dim J As Short
            ' Ending hides all seven marker labels, whatever the value of NElSel.
            For J = 1 To 7
                Form6.LabelSel(J).Visible = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' RadioButton1 to RadioButton7 each write 1 into MayMust at their own number, and RadioButton8
    ''' to RadioButton14 write 0 into MayMust(1) to MayMust(7), so buttons N and N + 7 form a pair
    ''' over one flag. They respond to Click only, so setting Checked from code leaves MayMust as it
    ''' was.
    ''' </summary>
    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click
        If RadioButton1.Checked = True Then
            MayMust(1) = 1
        Else : MayMust(1) = 0
        End If
    End Sub

    Private Sub RadioButton2_Click(sender As Object, e As EventArgs) Handles RadioButton2.Click
        If RadioButton2.Checked = True Then
            MayMust(2) = 1
        Else : MayMust(2) = 0
        End If
    End Sub

    Private Sub RadioButton3_Click(sender As Object, e As EventArgs) Handles RadioButton3.Click
        If RadioButton3.Checked = True Then
            MayMust(3) = 1
        Else : MayMust(3) = 0
        End If
    End Sub

    Private Sub RadioButton4_Click(sender As Object, e As EventArgs) Handles RadioButton4.Click
        If RadioButton4.Checked = True Then
            MayMust(4) = 1
        Else : MayMust(4) = 0
        End If
    End Sub

    Private Sub RadioButton5_Click(sender As Object, e As EventArgs) Handles RadioButton5.Click
        If RadioButton5.Checked = True Then
            MayMust(5) = 1
        Else : MayMust(5) = 0
        End If
    End Sub

    Private Sub RadioButton6_Click(sender As Object, e As EventArgs) Handles RadioButton6.Click
        If RadioButton6.Checked = True Then
            MayMust(6) = 1
        Else : MayMust(6) = 0
        End If
    End Sub

    Private Sub RadioButton7_Click(sender As Object, e As EventArgs) Handles RadioButton7.Click
        If RadioButton7.Checked = True Then
            MayMust(7) = 1
        Else : MayMust(7) = 0
        End If
    End Sub

    Private Sub RadioButton8_Click(sender As Object, e As EventArgs) Handles RadioButton8.Click
        If RadioButton8.Checked = True Then
            MayMust(1) = 0
        Else : MayMust(1) = 1
        End If
    End Sub

    Private Sub RadioButton9_Click(sender As Object, e As EventArgs) Handles RadioButton9.Click
        If RadioButton9.Checked = True Then
            MayMust(2) = 0
        Else : MayMust(2) = 1
        End If
    End Sub

    Private Sub RadioButton10_Click(sender As Object, e As EventArgs) Handles RadioButton10.Click
        If RadioButton10.Checked = True Then
            MayMust(3) = 0
        Else : MayMust(3) = 1
        End If
    End Sub

    Private Sub RadioButton11_Click(sender As Object, e As EventArgs) Handles RadioButton11.Click
        If RadioButton11.Checked = True Then
            MayMust(4) = 0
        Else : MayMust(4) = 1
        End If
    End Sub

    Private Sub RadioButton12_Click(sender As Object, e As EventArgs) Handles RadioButton12.Click
        If RadioButton12.Checked = True Then
            MayMust(5) = 0
        Else : MayMust(5) = 1
        End If
    End Sub

    Private Sub RadioButton13_Click(sender As Object, e As EventArgs) Handles RadioButton13.Click
        If RadioButton13.Checked = True Then
            MayMust(6) = 0
        Else : MayMust(6) = 1
        End If
    End Sub

    Private Sub RadioButton14_Click(sender As Object, e As EventArgs) Handles RadioButton14.Click
        If RadioButton14.Checked = True Then
            MayMust(7) = 0
        Else : MayMust(7) = 1
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The mass is checked before the wait form shows, since CDbl below throws on any text
        ' that is not a number.
        If Not IsNumeric(RichTextBox2.Text) Then
            MsgBox("The mass must be a number." + vbNewLine + "Please correct.", MsgBoxStyle.Exclamation, "Ops...")
            Exit Sub
        End If
        ' The wait cursor and FormWait, owned by this form, come up first, and DoEvents lets them
        ' paint before the long search blocks the UI thread.
        Cursor.Current = Cursors.WaitCursor
        FormWait.Show(Me)
        Application.DoEvents()
        ' Clearing StopCalculation keeps a stop left from an earlier run from applying. FromMolW
        ' marks this run until it is lowered at the end.
        StopCalculation = False
        FromMolW = True
        FromForm3 = False
        PMol = CDbl(RichTextBox2.Text)
        ' CalcIsotPeaks, set by RadioButton18, decides whether the isotope table and its label
        ' show. When it is off, DataGridView3 is emptied instead.
        If CalcIsotPeaks Then
            DataGridView2.Visible = True : Label22.Visible = True
        Else : DataGridView2.Visible = False : Label22.Visible = False : DataGridView3.Rows.Clear() : Application.DoEvents()
        End If
        Form4.CheckedListBox1.Items.Clear()
        Form4.Label1.Text = ""
        ' PrimeiraVez, PrevRow, Transf8H, NLoop and NEl(1) to NEl(NElSel) are reset before
        ' FNLoop(1) is entered, so a run does not start from the values the last one left.
        PrimeiraVez = True
        PrevRow = 0
        Transf8H = 0
        Dim J As Short
        For J = 1 To NElSel
            NEl(J) = 0
        Next
        NLoop = 0
        FNLoop(1)
        Application.DoEvents()
        DataGridView2.AutoResizeColumns() ' sized once the table is full, as in CalcularIsotopos
        FromMolW = False
        FormWait.Close() : Cursor.Current = Cursors.Default
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' While MDIParent1's Timer1 has not yet loaded the element symbols, the timer stays on and
        ' ticks again; then it disables itself first, so each Enabled = True yields a single sort.
        If ElSymb(1) = "" Then Exit Sub
        Timer1.Enabled = False
        Form6.OrdenarSelectedElements()
    End Sub

    ''' <summary>
    ''' An empty handler still counts as handling DataError, so the grid shows no error dialog of
    ''' its own when a cell value fails to format or parse.
    ''' </summary>
    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
    End Sub

    Private Sub RichTextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RichTextBox2.KeyDown
        ' In a single-line If, both statements after Then are conditional, so e.Handled is set
        ' only for Enter.
        If e.KeyCode = Keys.Enter Then Button1_Click(Nothing, New EventArgs) : e.Handled = True
    End Sub

    ''' <summary>
    ''' Shows Form4 and lists each formula in DataGridView2 as its zero-based row index, a tab and
    ''' the formula, so the first row's line starts with 0.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Form4.MdiParent = MDIParent1
        Form4.Show()
        Form4.RichTextBox2.Text = ""
        Dim J As Short
        For J = 0 To DataGridView2.Rows.Count - 1
            ' Column 0 holds the formulas as text; unset cells are skipped.
            If IsNothing(DataGridView2.Rows(J).Cells(0).Value) = False Then
                Form4.RichTextBox2.Text = Form4.RichTextBox2.Text & J & vbTab & DataGridView2.Rows(J).Cells(0).Value & vbCrLf
            End If
        Next
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Turns itself off on the first tick, so each enabling gives exactly one tick and does no
        ' other work.
        Timer2.Enabled = False
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Lets a click anywhere in a cell act like a click on its content. A click on the content
        ' itself raises both events, so the handler runs twice.
        DataGridView1_CellContentClick(sender, e)
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Header clicks (row -1), rows past the end, and every click made while peaks are being
        ' typed are ignored.
        If e.RowIndex < 0 Or e.RowIndex > DataGridView1.Rows.Count - 1 Then Exit Sub
        If TypingData Then Exit Sub
        DataGridView1.CurrentCell.Selected = True
        ' Form3 is placed under this form only when it is hidden, so an open Form3 keeps its
        ' position.
        If Form3.Visible = False Then
            Form3.MdiParent = MDIParent1
            Form3.Show() : Form3.Left = 0 : Form3.Top = Me.Height : Form3.BringToFront()
        End If
        ' The clicked row goes into the shared ParentIndex before Form3 rebuilds its table.
        ParentIndex = e.RowIndex
        Form3.FillParentChildFragmentTable()
    End Sub

    ''' <summary>
    ''' After a Yes, empties the grid, Form7's two pictures and Form11's text. If Form11 is showing,
    ''' it goes through its menu handler.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim Str As String = "The present spectrum data will be permanently erased." & vbCrLf & "Are you sure you wish to continue?"
        If MsgBox(Str, MsgBoxStyle.YesNo, "Erase present spectrum data?") = vbNo Then Exit Sub
        DataGridView1.Rows.Clear()
        Button7_Click(Nothing, New EventArgs)
        Form7.PictureBox2.Image = Nothing
        Form7.PictureBox3.Image = Nothing
        Form11.RichTextBox1.Clear()
        If Form11.Visible Then MDIParent1.Form11ToolStripMenuItem_Click_1(Nothing, New EventArgs)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim SaveFileDialog1 As New SaveFileDialog
        SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveFileDialog1.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If SaveFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            Dim FileName As String = SaveFileDialog1.FileName
            Dim NRow As Short = DataGridView1.Rows.Count - 1
            ' The trailing row is left out when its first cell is 0 or empty, because Nothing
            ' compares equal to 0. An empty grid has no such row and saves an empty file.
            If NRow >= 0 AndAlso DataGridView1.Rows(NRow).Cells(0).Value = 0 Then NRow -= 1
            Dim J As Short
            Dim h, i As Double
            FileOpen(1, FileName, OpenMode.Output)
            ' A cell that is not a number stops the export with a message, and file number 1 is
            ' closed either way, so later saves can open it again.
            Try
                For J = 0 To NRow
                    h = DataGridView1.Rows(J).Cells(1).Value
                    i = DataGridView1.Rows(J).Cells(2).Value
                    ' Each line is a tab, the column 1 value, a tab and the column 2 value, and
                    ' column 0 is not written. Commas become dots, so where CStr writes 12,5 the
                    ' file gets 12.5. Print adds no line end, hence the vbCrLf.
                    Dim ss As Object = vbTab & CStr(h) & vbTab & CStr(i) & vbCrLf
                    ss = Replace(ss, ",", ".")
                    Print(1, ss)
                Next
            Catch Err6 As Exception
                MsgBox(Err6.Message)
            Finally
                FileClose(1)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Single-click twin of the double-click handler: clicking a formula's column-1 content loads
    ''' it through SendKeys while VemDaTable is raised.
    ''' </summary>
    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        If e.ColumnIndex <> 1 Or e.RowIndex < 0 Then Exit Sub
        If IsNothing(DataGridView2.Item(0, e.RowIndex).Value) = False Then
            TabControl1.SelectTab(2) : RichTextBox1.Focus() : RichTextBox1.Text = ""
            Dim S As String
            S = DataGridView2.Item(0, e.RowIndex).Value
            VemDaTable = True
            SendKeys.Send(S)
            Application.DoEvents()
            ButtonGoFormula_Click(Nothing, New EventArgs)
            VemDaTable = False
        End If
    End Sub

    Private Sub DataGridView2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.MouseHover
        Dim J As Short
        Dim N As Short = 0
        ' An unset cell equals "" in this comparison, so it is not counted. The hint shows unless
        ' exactly one formula is listed.
        For J = 0 To DataGridView2.Rows.Count - 1
            If DataGridView2.Rows(J).Cells(0).Value <> "" Then N += 1
        Next
        If N = 1 Then Exit Sub
        Dim MsgM As String = "Click on the formulas" & vbCrLf & "to see the corresponding graph" & vbCrLf & "of molecular isotope peaks."
        ToolTip2.Show(MsgM, DataGridView2)
    End Sub

    Private Sub Label22_Click(sender As Object, e As EventArgs) Handles Label22.Click
        ' Clicking the label puts its background back to the system control colour.
        Label22.BackColor = SystemColors.Control
    End Sub

    Private Sub RadioButton18_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton18.CheckedChanged
        ' CheckedChanged fires on unchecking too, so choosing another button in the group runs the
        ' Else branch, which turns isotope peaks off, shows GroupBox13 and hides the isotope
        ' table.
        If RadioButton18.Checked Then
            CalcIsotPeaks = True : GroupBox13.Visible = False
        Else
            CalcIsotPeaks = False : GroupBox13.Visible = True : DataGridView2.Visible = False : Label22.Visible = False
        End If
    End Sub

    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub RadioButton17_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton17.CheckedChanged

    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False
    End Sub

    ''' <summary>
    ''' Toggles typing mode through its caption, like Button10. Entering the mode needs a
    ''' confirmation. It then allows rows to be added and deleted, hides the number column, clears
    ''' the grid and what was drawn from it, and disables Buttons 3, 5, 6 and 7 and MDIParent1's
    ''' menu until typing ends.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If Button4.Text = "Type In Data" Then
            Dim Msg As String = "The present data will be permanently erased!" & vbCrLf & "If you want to proceed anyway, click 'OK'." & vbCrLf & "Otherwise, click 'Cancel'"
            Dim Result = MsgBox(Msg, MsgBoxStyle.OkCancel, "Erase Previous Data?")
            If Result = MsgBoxResult.Cancel Then Exit Sub
            DataGridView1.AllowUserToAddRows = True
            DataGridView1.AllowUserToDeleteRows = True
            DataGridView1.Columns(0).Visible = False
            ' While this is True, DataGridView1's click handler ignores clicks and its hover hint
            ' asks for values.
            TypingData = True
            DataGridView1.Rows.Clear()
            Button4.Text = "End Typing"
            Form7.PictureBox2.Image = Nothing
            Form7.PictureBox3.Image = Nothing
            Form11.RichTextBox1.Clear()
            If Form11.Visible Then MDIParent1.Form11ToolStripMenuItem_Click_1(Nothing, New EventArgs)
            Button3.Enabled = False : Button5.Enabled = False : Button6.Enabled = False : Button7.Enabled = False
            MDIParent1.MenuStrip.Enabled = False
        Else
            ' Off the new row first: removed while current, it leaves Mono's grid misnumbered.
            DataGridView1.CurrentCell = Nothing
            ' Adding rows is turned off before renumbering, so Rows.Count no longer includes the
            ' blank new row and only typed rows are numbered.
            DataGridView1.AllowUserToAddRows = False
            DataGridView1.AllowUserToDeleteRows = False
            Dim J As Short
            ' Str puts a space before a positive number, so three rows get " 1", " 2" and " 3".
            For J = 1 To DataGridView1.Rows.Count
                DataGridView1.Rows(J - 1).Cells(0).Value = Str(J)
            Next J
            DataGridView1.Columns(0).Visible = True
            TypingData = False
            Button4.Text = "Type In Data"
            Dim StrMsg As String = "Type the name of the substance:"
            ' The previous substance name is offered as the default.
            NameOfSpecSubs = InputBox(StrMsg, "", NameOfSpecSubs)
            Button7_Click(Nothing, New EventArgs)
            Button3.Enabled = True : Button5.Enabled = True : Button6.Enabled = True : Button7.Enabled = True
            MDIParent1.MenuStrip.Enabled = True
        End If
    End Sub

    Private Sub DataGridView1_MouseHover(sender As Object, e As EventArgs) Handles DataGridView1.MouseHover
        If TypingData Then
            ToolTip1.SetToolTip(DataGridView1, "Type the values of mass and peak intensity")
        Else
            ToolTip1.SetToolTip(DataGridView1, "Click one of the peaks to see possible formulas for" & vbCrLf & "this peak as a 'Parent' peak, as well as formulas for" & vbCrLf & "all peaks with lower mass.")
        End If
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        ' OpenExample is raised before the call, so OpenSpectrumTxt already sees it as True.
        OpenExample = True : OpenSpectrumTxt()
    End Sub

    Private Sub OpenExampleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenExampleToolStripMenuItem.Click
        ' Each menu item here calls its button's handler, so the menu and the button share one
        ' path. For Button4 that includes the caption-based toggle.
        Button13_Click(sender, e)
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        Button6_Click(sender, e)
    End Sub

    Private Sub TypeInDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TypeInDataToolStripMenuItem.Click
        Button4_Click(sender, e)
    End Sub

    Private Sub EraseSpectrumDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EraseSpectrumDataToolStripMenuItem.Click
        Button3_Click(sender, e)
    End Sub

End Class
