Public Class Form3


    Dim ListBoxA() As ListBox       'to store values
    Dim ListBoxClean() As ListBox       'with stars
    Dim DG1 As DataGridView
    Dim DG2 As DataGridView
    Dim BackColorA(10) As Color     'colors
    Dim ForeColorA(10) As Color

    Public Const WM_NCLBUTTONDBLCLK As Int32 = &HA3
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Ignores a double-click on the title bar, so it does not maximize or restore the window.
        If m.Msg = WM_NCLBUTTONDBLCLK Then
            Return
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        MdiParent = MDIParent1      'So it appears inside the MDIparent1 form.
        MDIParent1.ShowCalculatedToolStripMenuItem.Text = "Hide Calculated Possible Formulas For ..."
        MDIParent1.ShowCalculatedToolStripMenuItem.Visible = True
        Width = MDIParent1.ClientSize.Width - 4
        ListBox1.Items.Add(Width)

        'So the formats in the tables DataGridView1 and DataGridView2 are Formula format:
        DataGridView1.DefaultCellStyle.Font = FontFormula
        DataGridView2.DefaultCellStyle.Font = FontFormula

        ' Field copies used by handlers outside the fill methods, which declare local variables of
        ' the same names.
        DG1 = DataGridView1
        DG2 = DataGridView2

        BackColorA(1) = Color.Black    'corresponding to values of CorSel()
        ForeColorA(1) = Color.White

        BackColorA(2) = Color.Black
        ForeColorA(2) = Color.White

    End Sub

    Sub FillParentChildFragmentTable()        'Fills the tables of this form with data

        Dim i, j, k, l, ColumnCount, NCol, NRow As Int16
        Dim DG1 As DataGridView = DataGridView1
        Dim DG2 As DataGridView = DataGridView2


        If Not FormWait.Visible Then FormWait.Show(Me) 'Shows that a process is running

        ' Lets the wait window paint before the long calculation blocks the UI thread.
        Application.DoEvents()      'Otherwise Form is not visible

        Me.BringToFront()


        ReDim PeakMass(ParentIndex)           'MZmass
        ReDim FragMass(ParentIndex - 1)

        PeakMass(ParentIndex) = Form1.DataGridView1.Rows(ParentIndex).Cells(1).Value
        DG1.Columns(0).HeaderText = "Peak # " & ParentIndex + 1 & vbCrLf & "Mass = " & PeakMass(ParentIndex)

        DG2.Columns.Clear()     'Clear the Table

        ColumnCount = 0
        For i = ParentIndex - 1 To 0 Step -1    'Parent - child in right order
            ColumnCount = ColumnCount + 1
            PeakMass(i) = Form1.DataGridView1.Rows(i).Cells(1).Value
            ' For loop index i the child column is 2*(ParentIndex-1-i) and its fragment column is
            ' one more; with ParentIndex = 3, i = 2 gives columns 0 and 1, and i = 0 gives 4 and
            ' 5.
            DG2.Columns.Add("Column" & ParentIndex - 1 - i + ColumnCount + 1, "Peak # " & i + 1 & vbCrLf & "Mass = " & PeakMass(i))
            ' Neutral loss between parent and this peak; a parent of 300.1 and a child of 200.05
            ' give 100.05, rounded to five decimals only in the header.
            FragMass(i) = PeakMass(ParentIndex) - PeakMass(i)   'Fragment Mass
            DG2.Columns.Add("Column" & ParentIndex - 1 - i + ColumnCount + 2, "Fragment" & vbCrLf & "Mass = " & Math.Round(FragMass(i), 5))
            DG2.Columns(ParentIndex - 1 - i + ColumnCount - 1).DefaultCellStyle.BackColor = Color.LightYellow
            ' Sorting would reorder rows while ListBoxClean keeps the fill order, and the click
            ' handler matches cell row j to ListBoxClean item j.
            DG2.Columns(ParentIndex - 1 - i + ColumnCount - 1).SortMode = DataGridViewColumnSortMode.NotSortable  'So it cannot be chanbged by clicking!
            DG2.Columns(ParentIndex - 1 - i + ColumnCount).DefaultCellStyle.BackColor = Color.AliceBlue
            DG2.Columns(ParentIndex - 1 - i + ColumnCount).SortMode = DataGridViewColumnSortMode.NotSortable
        Next i

        DG1.Rows.Clear()        'Clear the Table
        DG2.Rows.Clear()        'Clear the Table
        Form4.CheckedListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        ListBoxCleanParent.Items.Clear()

        'Always do first this loop, parent:
        PMol = PeakMass(ParentIndex)        'Molecule Mass = [M+H]+
        ' Stays True through all FNLoop calls below and is reset at the end of this method.
        FromForm3 = True            'To not affect ListBoxFCl.items.Count in Form4 to become negative
        Transf8H = 0                'No adjustments 
        For l = 1 To NElSel
            NEl(l) = 0
        Next l
        NLoop = 0
        FNLoop(1)           'All possible combinations
        If ListBox2.Items.Count > 0 Then
            DG1.Rows.Add(ListBox2.Items.Count)          'Add lines to table on Form3     
            For l = 1 To ListBox2.Items.Count
                DG1.Rows(l - 1).Cells(0).Value = ListBox2.Items(l - 1)        'Copy all formulas of the peak to the table
                ' ListBox3 must hold as many items as ListBox2, in the same order; the cleaned
                ' parent formula is later fetched by DG1 row index.
                ListBoxCleanParent.Items.Add(ListBox3.Items(l - 1))           'The same with stars (cleaned)
            Next l
        End If

        For l = 1 To DG1.Rows.Count
            ' Str adds a leading space for the sign, so row 3 is labeled " 3".
            DG1.Rows(l - 1).HeaderCell.Value = Str(l)       'Header cell column label = sequence number
        Next l

        ' One hidden list per DG2 column, indexed like the columns: even for a child peak, odd for
        ' its fragment. The lists of the previous fill are disposed, which takes them out of the
        ' form's controls.
        If ListBoxA IsNot Nothing Then
            For l = 0 To ListBoxA.Length - 1
                ListBoxA(l).Dispose()
                ListBoxClean(l).Dispose()
            Next l
        End If
        ReDim ListBoxA(2 * ParentIndex - 1)         'Small listboxes, 0 to 2 * ParentIndex - 1,...
        For l = 0 To 2 * ParentIndex - 1            '... 2 for each X
            ListBoxA(l) = New ListBox               'Instanciate
            ListBoxA(l).Visible = False             'Invisible
            Me.Controls.Add(ListBoxA(l))
        Next l

        ReDim ListBoxClean(2 * ParentIndex - 1)     'Same structure, with molecules cleaned
        For l = 0 To 2 * ParentIndex - 1
            ListBoxClean(l) = New ListBox           'Instanciate
            ListBoxClean(l).Visible = False         'Invisible
            Me.Controls.Add(ListBoxClean(l))        'Create Listboxes
        Next l


        '-------------------------------Fill big Table in right order ---------------------------------------------
        NCol = 0                        'Column counter
        NRow = 0                        'Row counter
        For i = ParentIndex - 1 To 0 Step -1    'Parent - child in right order

            NCol = NCol + 1         'Column counter incrementation
            ' FNLoop results are read from ListBox2 and ListBox3, so both are emptied before each
            ' call to keep only that call's formulas.
            ListBox2.Items.Clear()      'Clear
            ListBox3.Items.Clear()

            PMol = PeakMass(i)      'Child molecule
            Transf8H = 0            'No adjustments 
            ' NEl and NLoop are reset before every FNLoop(1) call so each mass starts a fresh
            ' enumeration.
            For j = 1 To NElSel
                NEl(j) = 0
            Next j
            NLoop = 0
            FNLoop(1)           'All possible combinations

            ' NRow tracks the longest child or fragment list so the table gets enough rows for all
            ' columns.
            If ListBox2.Items.Count > NRow Then NRow = ListBox2.Items.Count()       'Add new lines to table on Form3

            For j = 1 To ListBox2.Items.Count      'Copy child table to small table
                ' NCol equals ParentIndex - i here, so this index is the same child column as in
                ' the header loop, and the fragment list goes one column to the right.
                ListBoxA(ParentIndex - 1 - i + NCol - 1).Items.Add(ListBox2.Items(j - 1))
                ListBoxClean(ParentIndex - 1 - i + NCol - 1).Items.Add(ListBox3.Items(j - 1))
            Next j
            ListBox2.Items.Clear()      'Clear
            ListBox3.Items.Clear()

            PMol = FragMass(i)      'Molecule fragment
            ' Fragments are computed with Transf8H = 3 and peaks with 0; it is set back to 0
            ' before leaving.
            Transf8H = 3            'Adjustmens to get molecular Fragment
            For j = 1 To NElSel
                NEl(j) = 0
            Next j
            NLoop = 0
            FNLoop(1)           'All possible combinations

            If ListBox2.Items.Count > NRow Then NRow = ListBox2.Items.Count()       'Add new lines to table
            For j = 1 To ListBox2.Items.Count      'Copy fragment table to small table
                ListBoxA(ParentIndex - 1 - i + NCol).Items.Add(ListBox2.Items(j - 1))
                ListBoxClean(ParentIndex - 1 - i + NCol).Items.Add(ListBox3.Items(j - 1))
            Next j
        Next i

        ' Rows.Add with a count below 1 throws, hence the guard when every list came back empty;
        ' one add covers the longest list.
        If NRow > 0 Then DG2.Rows.Add(NRow)         'Add lines to table on Form3

        For l = 1 To DG2.Rows.Count
            DG2.Rows(l - 1).HeaderCell.Value = Str(l)       'Header cell column label = sequence number
        Next l

        For k = 0 To 2 * ParentIndex - 1                'Copy small tables to Big table
            For j = 1 To ListBoxA(k).Items.Count
                DG2.Rows(j - 1).Cells(k).Value = ListBoxA(k).Items(j - 1)
            Next j
        Next k
        DG1.AutoResizeColumns() : DG2.AutoResizeColumns()

        ' Widens the divider after each fragment column so each child/fragment pair stands apart.
        ' The divider lies inside the column's width, so the column keeps at least the width of
        ' its content (sized just above) and the divider.
        For j = 1 To 2 * ParentIndex - 1 Step 2
            With DG2.Columns(j)
                .MinimumWidth = .Width + 20
                .Width = .MinimumWidth
                .DividerWidth = 20
            End With
        Next j

        Transf8H = 0        'Initialize
        FromForm3 = False
        FormWait.Close()        'CLose WAIT window, if a process is running and window open

    End Sub

    ''' <summary>
    ''' Writes FNLoop results straight into DG2, growing it as lists get longer, and does not fill
    ''' ListBoxCleanParent, ListBoxA or ListBoxClean, which the click handler reads.
    ''' </summary>
    Sub FillParentChildFragmentTable_Velha()        'Fills the tables of this form with data

        Dim i, j, k, l, ColumnCount As Int16

        Dim DG1 As DataGridView = DataGridView1
        Dim DG2 As DataGridView = DataGridView2

        Me.BringToFront()

        ReDim PeakMass(ParentIndex)           'MZmass
        ReDim FragMass(ParentIndex - 1)

        PeakMass(ParentIndex) = Form1.DataGridView1.Rows(ParentIndex).Cells(1).Value
        DG1.Columns(0).HeaderText = "Peak # " & ParentIndex + 1 & vbCrLf & "Mass = " & PeakMass(ParentIndex)

        DG2.Columns.Clear()     'Clear the Table

        ColumnCount = 0
        For i = ParentIndex - 1 To 0 Step -1    'Parent - child in right order
            ColumnCount = ColumnCount + 1
            PeakMass(i) = Form1.DataGridView1.Rows(i).Cells(1).Value
            DG2.Columns.Add("Column" & ParentIndex - 1 - i + ColumnCount + 1, "Peak # " & i + 1 & vbCrLf & "Mass = " & PeakMass(i))
            FragMass(i) = PeakMass(ParentIndex) - PeakMass(i)   'Fragment Mass
            DG2.Columns.Add("Column" & ParentIndex - 1 - i + ColumnCount + 2, "Fragment" & vbCrLf & "Mass = " & Math.Round(FragMass(i), 5))
            DG2.Columns(ParentIndex - 1 - i + ColumnCount - 1).DefaultCellStyle.BackColor = Color.LightYellow
            DG2.Columns(ParentIndex - 1 - i + ColumnCount).DefaultCellStyle.BackColor = Color.AliceBlue
        Next i

        DG1.Rows.Clear()        'Clear the Table
        DG2.Rows.Clear()        'Clear the Table
        Form4.CheckedListBox1.Items.Clear()
        ListBox2.Items.Clear()

        'Always do first this loop, parent:
        PMol = PeakMass(ParentIndex)        'Molecule Mass = [M+H]+
        FromForm3 = True            'To not affect ListBoxFCl.items.Count in Form4 to become negative
        Transf8H = 0                'No adjustments 
        For l = 1 To NElSel
            NEl(l) = 0
        Next l
        NLoop = 0
        FNLoop(1)           'All possible combinations
        DG1.Rows.Add(ListBox2.Items.Count)          'Add lines to table on Form3     
        For l = 1 To ListBox2.Items.Count
            DG1.Rows(l - 1).Cells(0).Value = ListBox2.Items(l - 1)        'Copy all formulas of the peak to the table
        Next l
        For l = 1 To DG1.Rows.Count
            DG1.Rows(l - 1).HeaderCell.Value = Str(l)       'Header cell column label = sequence number
        Next l

        '-------------------------------Fill big Table in right order ---------------------------------------------
        ColumnCount = 0             'Column counter
        For i = ParentIndex - 1 To 0 Step -1    'Parent - child in right order

            ColumnCount = ColumnCount + 1           'Column counter incrementation
            ListBox2.Items.Clear()          'Clear
            PMol = PeakMass(i)        'Molecule Mass = [M+H]+
            Transf8H = 0                'No adjustments 
            For j = 1 To NElSel
                NEl(j) = 0
            Next j
            NLoop = 0
            FNLoop(1)           'All possible combinations
            ' Adds only the missing rows, so rows filled for earlier columns stay.
            If ListBox2.Items.Count > DG2.Rows.Count Then DG2.Rows.Add(ListBox2.Items.Count - DG2.Rows.Count)        'Add lines to table
            For k = 1 To ListBox2.Items.Count      'Copy all formulas of the peak to the table
                DG2.Rows(k - 1).Cells(ParentIndex - 1 - i + ColumnCount - 1).Value = ListBox2.Items(k - 1)        'Copy all formulas of the peak to the table
            Next k
            ListBox2.Items.Clear()          'Clear
            PMol = FragMass(i)        'Molecule Fragment 
            Transf8H = 3                'Adjustmens to get molecular Fragment from [M+H+]+ molecule
            For j = 1 To NElSel
                NEl(j) = 0
            Next j
            NLoop = 0
            FNLoop(1)           'All possible combinations
            If ListBox2.Items.Count > DG2.Rows.Count Then DG2.Rows.Add(ListBox2.Items.Count - DG2.Rows.Count)        'Add lines to table
            For k = 1 To ListBox2.Items.Count      'Copy all formulas of the peak to the table
                DG2.Rows(k - 1).Cells(ParentIndex - 1 - i + ColumnCount).Value = ListBox2.Items(k - 1)        'Copy all formulas of the peak to the table
            Next k
        Next i

        For l = 1 To DG2.Rows.Count
            DG2.Rows(l - 1).HeaderCell.Value = Str(l)       'Header cell column label = sequence number
        Next l

        Transf8H = 0        'Initialize
        FromForm3 = False
    End Sub

    ''' <summary>
    ''' One-shot: the first tick, after the 1000 ms interval, disables the timer.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
    End Sub

    ''' <summary>
    ''' Forwards every cell click, so clicking anywhere in the cell highlights; a click on the text
    ''' raises both events and the handler just recolors twice.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        DataGridView1_CellContentClick(sender, e)
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

        Dim i, j, k, ColorCount As Int16       'Loop counter
        Dim F, S As String 'Formula String
        Dim DG1 As DataGridView = DataGridView1
        Dim DG2 As DataGridView = DataGridView2

        ' Header row clicks arrive with RowIndex -1.
        If e.RowIndex = -1 Then
            Exit Sub
        End If

        'reset colors to black fore color and white back color
        For j = 0 To DG1.RowCount - 1      'clean all formulas color on table
            DG1.Rows(j).Cells(0).Style.ForeColor = Color.Black
            DG1.Rows(j).Cells(0).Style.BackColor = Color.White
        Next j

        'reset all DataGridView2 colors
        ClearSelectionDG2()


        ' Removes the selection highlight, which would otherwise hide the black marking.
        DG1.CurrentCell.Selected = False 'Clear highlighted/SELECTED background due to mouse click
        DG1.CurrentCell.Style.BackColor = Color.Black 'Highligth with black
        DG1.CurrentCell.Style.ForeColor = Color.White

        ' ListBoxCleanParent is filled in DG1 row order, so the row index picks the cleaned form
        ' of the clicked formula.
        F = ListBoxCleanParent.Items(e.RowIndex)   'get formula
        ListBox1.Items.Add("F1 = " & F)        'Needs to know F1 when setting color to match

        FormulaParent = ReadFormula(F)      'Read formula to the array FormulaParent(0 To 2, 1 To 22) 


        ColorCount = -1 'start a new color count used as index for CorSel() color array
        '--------------------------------------------------------------------------------------------------------

        For j = 0 To DG2.RowCount - 1 'Search the columns of the selected formula, in the selected column
            ColorCount = ColorCount + 1
            ' Rows take colors in turn and wrap after 24, so row j uses CorSel(j Mod 25) and
            ' CorSel must hold indices 0 to 24.
            If ColorCount > 24 Then ColorCount = 0

            ' Odd columns hold fragments; the paired child list is in column k - 1.
            For k = 1 To DG2.ColumnCount - 1 Step 2
                'get cell formula from DG2
                If DG2.Rows(j).Cells(k).Value <> Nothing Then


                    S = ListBoxClean(k).Items(j)    'get next cell formula from DG2
                    ' The child column is searched only when the fragment fits, and matching
                    ' children take the same color as the fragment.
                    If CanBeFrag(S) = True Then     'test whether the previous child formula is able to generate a fragment: FormulaFrag(j)                
                        DG2.Rows(j).Cells(k).Style.BackColor = CorSel(ColorCount)
                        DG2.Rows(j).Cells(k).Style.ForeColor = Color.White

                        For i = 0 To DG2.RowCount - 1
                            ' Child lists are copied from row 0 without gaps, so the first empty
                            ' cell ends the column.
                            If DG2.Rows(i).Cells(k - 1).Value = Nothing Then Exit For 'stop at the first empty cell of the child column
                            S = ListBoxClean(k - 1).Items(i)    'get next cell formula from last column DG2
                            If CanBeChild(S) = True Then     'test whether the formula can be the child
                                ' A child cell matched by several fragment rows keeps the color of
                                ' the last row tested.
                                DG2.Rows(i).Cells(k - 1).Style.BackColor = CorSel(ColorCount)
                                DG2.Rows(i).Cells(k - 1).Style.ForeColor = Color.White
                            End If
                        Next i
                    End If

                End If
            Next k
        Next j
    End Sub

    ''' <summary>
    ''' Uses the fields DG1 and DG2 set in Form3_Load, so it must not run before the form loads.
    ''' </summary>
    Sub ClearSelectionDG2()
        Dim i, k As Int16
        'reset all DataGridView2 colors
        For k = 0 To DG2.ColumnCount - 1
            For i = 0 To DG2.RowCount - 1 'restore all cells
                DG2.Rows(i).Cells(k).Selected = False
            Next i
        Next k

        ' Writes the same colors the fill step sets as column defaults, because a cell style
        ' overrides them; k + 1 relies on the column count being even, 2 * ParentIndex.
        For k = 0 To DG2.ColumnCount - 1 Step 2 'clean cells back color from child peak list
            For i = 0 To DG2.RowCount - 1
                DG2.Rows(i).Cells(k).Style.BackColor = Color.LightYellow
                DG2.Rows(i).Cells(k).Style.ForeColor = Color.Black
                DG2.Rows(i).Cells(k + 1).Style.BackColor = Color.AliceBlue 'clean fromula column
                DG2.Rows(i).Cells(k + 1).Style.ForeColor = Color.Black
            Next i
        Next k
        ' Mono repaints no cell whose style changes; both tables are painted once the calling
        ' handler returns, with the colours it sets after this call too.
        DG1.Invalidate() : DG2.Invalidate()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim j As Int16
        'reset all colors
        For j = 0 To DG1.RowCount - 1      'clean all formulas color on table
            DG1.Rows(j).Cells(0).Selected = False
            DG1.Rows(j).Cells(0).Style.ForeColor = Color.Black
            DG1.Rows(j).Cells(0).Style.BackColor = Color.White
        Next j
        ClearSelectionDG2()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        With DG2.Columns(1)
            .DividerWidth = 10
        End With

    End Sub

    ''' <summary>
    ''' Deselecting keeps the match colors visible instead of the selection color.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        'clean selections
        DG2.CurrentCell.Selected = False

    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        'clean selections
        DG2.CurrentCell.Selected = False

    End Sub

    Private Sub ClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        Dim j As Int16
        'reset all colors
        For j = 0 To DG1.RowCount - 1      'clean all formulas color on table
            DG1.Rows(j).Cells(0).Selected = False
            DG1.Rows(j).Cells(0).Style.ForeColor = Color.Black
            DG1.Rows(j).Cells(0).Style.BackColor = Color.White
        Next j

        ClearSelectionDG2()
    End Sub

    Private Sub HideThisFormToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideThisFormToolStripMenuItem.Click
        MDIParent1.ShowCalculatedToolStripMenuItem_Click(Nothing, New EventArgs)        'Call procedure from MDIparent1
        'options: Show Calculated Possible Formulas / Hide Calculated Possible Formulas
    End Sub

End Class
