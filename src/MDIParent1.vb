''' <summary>
''' Hosts the program's child windows as an MDI parent and routes menu and toolbar commands to them.
''' On load it picks a formula font and fills Form10's grid from an .ini text file in the
''' application directory. It then places Form1, Form6, Form7 and Form11 inside itself, builds a
''' status bar that a one-second timer refreshes, and starts Timer1, whose first tick loads element
''' data. Many handlers show or hide a child form by comparing the menu item's caption text, so each
''' caption also stores that on/off state. Module-level flags such as AbrindoPrograma, OpenExample,
''' SoAPI, IsotSoAPI, CopyName, PcReq and FontFormula carry choices made here to the opening,
''' drawing and copying routines.
''' </summary>
Public Class MDIParent1

    Private m_ChildFormNumber As Integer
    ''' <summary>
    ''' Windows message sent when the mouse is double-clicked in a window's non-client area, such as
    ''' its title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDBLCLK As Integer = &HA3

    ''' <summary>
    ''' Reads the state of a virtual key through user32; for toggle keys such as CapsLock, the
    ''' low-order bit of the result is set while the toggle is on.
    ''' </summary>
    Declare Function GetKeyState Lib "user32" (ByVal nVirtKey As IntPtr) As Integer

    ''' <summary>
    ''' Filtering this message before the base handler sees it stops a title-bar double-click from
    ''' maximizing or restoring the parent window; every other message reaches the base class
    ''' unchanged.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        If m.Msg = WM_NCLBUTTONDBLCLK Then
            ' Double clicks on the non-client area are ignored.
        Else
            MyBase.WndProc(m)
        End If
    End Sub
    ''' <summary>
    ''' The first call after startup finds AbrindoPrograma still set by the Load handler, clears it
    ''' and sets OpenExample to True; every later call sets OpenExample to False. So the first open
    ''' runs Form1.OpenSpectrumTxt with OpenExample True and later ones with it False.
    ''' </summary>
    Sub OpenFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If AbrindoPrograma = False Then
            OpenExample = False
        Else
            AbrindoPrograma = False
            OpenExample = True
        End If
        Form1.OpenSpectrumTxt()
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim saveFileDialog1 As New SaveFileDialog()
        ' The dialog starts in the user's Documents folder and offers .txt files first, with an
        ' all-files choice as the second filter.
        saveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        saveFileDialog1.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If saveFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Dim fileName As String = saveFileDialog1.FileName
        End If

    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ExitToolStripMenuItem.Click
        ' Closing the parent raises FormClosed, whose End statement then stops the whole
        ' application.
        Me.Close()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Use My.Computer.Clipboard to insert the selected text or images into the clipboard
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Use My.Computer.Clipboard to insert the selected text or images into the clipboard
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '  Use My.Computer.Clipboard.GetText() or My.Computer.Clipboard.GetData to retrieve information from the clipboard.
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each of the four layout handlers passes one MdiLayout value to LayoutMdi, which
        ' rearranges every MDI child of this form.
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub


    Private Sub MDIParent1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Label1.BackColor = System.Drawing.Color.Aquamarine
        ' Label2 is written only during Load, so after a resize only the width shown here reflects
        ' the current client size.
        Label1.Text = "Width = " + Me.ClientSize.Width.ToString

    End Sub


    ''' <summary>
    ''' End stops the process at once, so child forms that are hidden but still loaded cannot keep
    ''' the application running.
    ''' </summary>
    Private Sub MDIParent1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        End

    End Sub


    ''' <summary>
    ''' Order matters here. AbrindoPrograma is set first so the first OpenFile call can recognise
    ''' startup, and the font is chosen before Form1's grid column uses it. Form1 is given its width
    ''' before Form4 and Form7 are placed to its right using that width.
    ''' </summary>
    Private Sub MDIParent1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim StrPath As String = My.Application.Info.DirectoryPath + "\MS Analyzer 2014.ini"
        Dim I As Short
        AbrindoPrograma = True

        'suponho que aqui fica desactivado o Elements Table
        If ToolStripButton2.Visible = True Then
            ' While the save button is visible it starts disabled and the exit button's caption
            ' warns that leaving discards changes; the hidden-items toggle in
            ' ToolStripMenuItem7_Click enables it later.
            ToolStripButton1.Text = "Exit (Elements Table) Without Saving Changes"
            ToolStripButton2.Enabled = False
        Else
            ToolStripButton1.Text = "Exit Elements Table"

        End If

        ' AcharFontFormula sets FontFormula only if one of its listed families is installed. If
        ' none is, FontFormula keeps its previous value, and a Nothing value is replaced by the
        ' size-12 fallback on the next line.
        AcharFontFormula()
        If FontFormula Is Nothing Then FontFormula = New System.Drawing.Font("Arial", 12)
        ComboBox1.SelectedText = FontFormula.Name
        ' CopyName starts as True; only the "without name" copy handler clears it, and only around
        ' its own MetaFileCreation call.
        CopyName = True
        DomainUpDown1.Visible = True
        ToolStrip2.Visible = False

        ' Moving from no selection to item 0 raises SelectedItemChanged, which sets PcReq to 0.5
        ' as the starting tolerance.
        DomainUpDown1.SelectedItem = DomainUpDown1.Items(0)

        '--------------------------------------------------------------------

        FileOpen(1, StrPath, OpenMode.Input)

        I = -1
        Do Until EOF(1)

            I = I + 1
            Dim J As Short
            Dim StrDados

            Form10.DataGridView1.Rows.Add()
            For J = 0 To Form10.DataGridView1.ColumnCount - 1
                StrDados = LineInput(1)
                Form10.DataGridView1.Rows(I).Cells(J).Value = StrDados

            Next J
            ' Rows whose first cell is non-empty get a tinted background; rows with an empty first
            ' cell keep the default colour.
            If Form10.DataGridView1.Rows(I).Cells(0).Value <> "" Then
                Form10.DataGridView1.Rows(I).DefaultCellStyle.BackColor = System.Drawing.Color.AliceBlue
            End If
        Loop

        ' Closing file number 1 frees it, so ToolStripButton2_Click can reuse the same number for
        ' writing.
        FileClose(1)

        Form1.MdiParent = Me
        Form1.Show()
        ' Form1 is fixed at 552 pixels wide; Form4 is positioned at that right edge here but is
        ' not made a child or shown until Form4ToolStripMenuItem_Click.
        Form1.Width = 552
        Form1.DataGridView2.Columns(1).DefaultCellStyle.Font = FontFormula
        Form4.Left = Form1.Width
        Form4.Top = 0

        ' Form6 is attached, shown, positioned 150 pixels above the parent's bottom edge and
        ' hidden again. ComplAbertura later shows it using 114 instead. Form5 is lined up to
        ' Form6's right with the same top and height.
        Form6.MdiParent = Me
        Form6.Show()
        Form6.Left = 0
        Form6.Top = Me.Height - Form6.Height - 150
        Form6.Hide()
        Form5.Left = Form6.Width
        Form5.Top = Form6.Top
        Form5.Height = Form6.Height

        Form7.MdiParent = Me
        Form7.Show()
        Form7.Top = 0
        ' Form7 sits at the top, directly right of Form1, using the width set above.
        Form7.Left = Form1.Width

        LoadCorSel()


        ' Initialize the Status bar Panels 
        Dim StrBarraEstado As New StatusBar
        ' timer_Tick finds this bar and its panels by name. Controls.Find and the
        ' StatusBarPanelCollection string indexer compare keys without regard to case, so the
        ' lower-case "statusBar..." keys used there still match these names.
        StrBarraEstado.Name = "StatusBar"
        StrBarraEstado.ShowPanels = True

        ' First Panel
        Dim DatePanel As New StatusBarPanel
        DatePanel.Name = "StatusBarDate"
        ' The date and time panels are filled once here; after that, timer_Tick refreshes them
        ' every second.
        DatePanel.Text = FormatDateTime(Now(), DateFormat.LongDate)
        DatePanel.AutoSize = StatusBarPanelAutoSize.Contents
        StrBarraEstado.Panels.Add(DatePanel)

        ' Second Panel
        Dim TimePanel As New StatusBarPanel
        TimePanel.Name = "StatusBarTime"
        TimePanel.Text = FormatDateTime(Now(), DateFormat.LongTime)
        TimePanel.AutoSize = StatusBarPanelAutoSize.Contents
        StrBarraEstado.Panels.Add(TimePanel)


        ' Third Panel
        Dim CAPSPanel As New StatusBarPanel
        CAPSPanel.Name = "StatusBarCAPS"

        ' Only a result of exactly 1 shows ON; any other value, including 0, shows OFF. The
        ' NumLock panel below and timer_Tick use the same test.
        If GetKeyState(VK_CAPITAL) = 1 Then
            CAPSPanel.Text = "CapsLock ON"
        Else
            CAPSPanel.Text = "CapsLock OFF"
        End If

        CAPSPanel.AutoSize = StatusBarPanelAutoSize.Contents
        StrBarraEstado.Panels.Add(CAPSPanel)

        ' Fourth Panel NUMS
        Dim NUMSPanel As New StatusBarPanel
        NUMSPanel.Name = "StatusBarNUMS"

        If GetKeyState(VK_NUMLOCK) = 1 Then
            NUMSPanel.Text = "NumLock ON"
        Else
            NUMSPanel.Text = "NumLock OFF"
        End If
        NUMSPanel.AutoSize = StatusBarPanelAutoSize.Contents
        StrBarraEstado.Panels.Add(NUMSPanel)

        ' Add the Status bar to the Form's Control collection.  
        Me.Controls.Add(StrBarraEstado)

        ' This local one-second timer drives the status-bar refresh. Hooking Tick after Start does
        ' no harm, because ticks are dispatched on the UI thread and none can run before Load
        ' returns.
        Dim statusTimer As New Timer()
        statusTimer.Interval = 1000
        statusTimer.Start()
        AddHandler statusTimer.Tick, AddressOf timer_Tick


        Form11.MdiParent = Me
        Form11.Show()

        ' Timer1 defers loading element data until after Load has finished and the message loop is
        ' running; its handler disables it on the first tick, so that work runs once.
        Timer1.Enabled = True
        'Nos testes deu ok
        Label1.Text = "Width = " + Me.ClientSize.Width.ToString
        Label2.Text = "Height = " + Me.ClientSize.Height.ToString

    End Sub
    ''' <summary>
    ''' The handler takes no parameters; VB's relaxed delegate conversion still lets it serve as the
    ''' Tick handler. Any error jumps to FimTick and skips only the rest of that tick. For example,
    ''' if Find returns an empty array, indexing element 0 fails.
    ''' </summary>
    Private Sub timer_Tick()
        ' Update the Status bar information.
        On Error GoTo FimTick
        Dim StrBarraEstado As StatusBar = Me.Controls.Find("statusBar", True)(0)

        ' Update the Date and Time information
        StrBarraEstado.Panels("statusBarDate").Text = FormatDateTime(Now(), DateFormat.LongDate)
        StrBarraEstado.Panels("statusBarTime").Text = FormatDateTime(Now(), DateFormat.LongTime)

        ' Display whether NumLock is on
        If GetKeyState(VK_NUMLOCK) = 1 Then
            StrBarraEstado.Panels("statusBarNUMS").Text = "NumLock ON"
        Else
            StrBarraEstado.Panels("statusBarNUMS").Text = "NumLock OFF"
        End If
        ' Display whether CapsLock is on
        If GetKeyState(VK_CAPITAL) = 1 Then
            StrBarraEstado.Panels("statusBarCAPS").Text = "CapsLock ON"
        Else
            StrBarraEstado.Panels("statusBarCAPS").Text = "CapsLock OFF"
        End If
FimTick:
    End Sub

    ''' <summary>
    ''' Makes one full pass over the installed families for each of six names in turn, and sets
    ''' FontFormula at size 12 to the first name found. Earlier names in the list win even when
    ''' later ones are also installed. If none is found, FontFormula is left unchanged.
    ''' </summary>
    Sub AcharFontFormula()

        Dim sysFont As Drawing.FontFamily

        For Each sysFont In System.Drawing.FontFamily.Families

            If sysFont.Name = "Cambria" Then
                FontFormula = New Font("Cambria", 12)
                Exit Sub
            End If

        Next sysFont
        Dim sysFont1 As Drawing.FontFamily

        For Each sysFont1 In System.Drawing.FontFamily.Families
            If sysFont1.Name = "Calibri" Then
                FontFormula = New Font("Calibri", 12)
                Exit Sub
            End If
        Next sysFont1
        Dim sysFont2 As Drawing.FontFamily

        For Each sysFont2 In System.Drawing.FontFamily.Families

            If sysFont2.Name = "Consolas" Then
                FontFormula = New Font("Consolas", 12)
                Exit Sub
            End If
        Next sysFont2

        Dim sysFont3 As Drawing.FontFamily

        For Each sysFont3 In System.Drawing.FontFamily.Families

            If sysFont3.Name = "Candara" Then
                FontFormula = New Font("Candara", 12)
                Exit Sub
            End If
        Next sysFont3

        Dim sysFont4 As Drawing.FontFamily

        For Each sysFont4 In System.Drawing.FontFamily.Families

            If sysFont4.Name = "Cambria Math" Then
                FontFormula = New Font("Cambria Math", 12)
                Exit Sub
            End If
        Next sysFont4

        Dim sysFont5 As Drawing.FontFamily

        For Each sysFont5 In System.Drawing.FontFamily.Families

            ' This is the last name tried; if it is not installed either, the sub ends without
            ' assigning FontFormula.
            If sysFont5.Name = "Lucida Sans Unicode" Then
                FontFormula = New Font("Lucida Sans Unicode", 12)
                Exit Sub
            End If
        Next sysFont5
    End Sub

    'Aqui sai da Tabela de Elementos
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        ' Leaves the elements table without writing the .ini, so grid edits stay only in memory.
        ' The menu caption is reset so that the next menu click shows the table again.
        Form10.Hide()
        ToolStrip2.Visible = False
        DomainUpDown1.Visible = True
        ElementsTableToolStripMenuItem1.Text = "Elements Table"

    End Sub

    ''' <summary>
    ''' Rewrites the .ini from Form10's grid after an OK/Cancel confirmation. It uses the same
    ''' one-value-per-line, row-by-row layout that Load reads.
    ''' </summary>
    Public Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        Dim StrPath As String = My.Application.Info.DirectoryPath + "\MS Analyzer 2014.ini"
        Dim I As Short
        Dim Resposta As MsgBoxResult
        Dim prompt As String =
            "Saving this table will produce a permanent modification." & vbCrLf &
            "There is no 'undo' for this operation." & vbCrLf &
            "The modification will be valid for all future use" & vbCrLf &
            "of this program." & vbCrLf & vbCrLf &
            "If you are sure you want to save the table as it is now" & vbCrLf &
            "click 'OK'. Otherwise, click 'Cancel'."

        Resposta = MsgBox(prompt, vbOKCancel, "Permanent Modification!!")

        If Resposta = vbCancel Then Exit Sub

        ' Output mode replaces the file's previous contents as soon as the file is opened.
        FileOpen(1, StrPath, OpenMode.Output)


        For I = 0 To Form10.DataGridView1.RowCount - 2

            Dim J As Short
            Dim StrDados

            For J = 0 To Form10.DataGridView1.ColumnCount - 1
                StrDados = Form10.DataGridView1.Rows(I).Cells(J).Value
                ' Print adds no line ending, so vbCrLf is appended here. A Nothing cell becomes an
                ' empty line, which keeps every row at ColumnCount lines and Load aligned.
                StrDados = StrDados & vbCrLf

                Print(1, StrDados)
            Next J
        Next I

        FileClose(1)

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Copies only the selected cells of Form10's grid; with no selection the clipboard is
        ' simply left cleared.
        Clipboard.Clear()
        Dim Data As DataObject = Form10.DataGridView1.GetClipboardContent()
        If Data IsNot Nothing Then Clipboard.SetDataObject(Data)

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling the timer first makes this one-shot, even if the two calls take longer than
        ' its interval.
        Timer1.Enabled = False
        Form10.LoadElementsData()
        Form6.CompletarTabPer()
    End Sub

    ''' <summary>
    ''' Shows Form6 near the parent's bottom edge, aligns Form5's top with it, and hides Form5.
    ''' </summary>
    Public Sub ComplAbertura()
        Form6.Show()
        Form6.Left = 0
        Form6.Top = Me.Height - Form6.Height - 114
        Form5.Top = Form6.Top
        Form5.Hide()

    End Sub

    Public Sub APIDrawingModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles APIDrawingModeToolStripMenuItem.Click
        ' SoAPI selects the drawing path inside Go; the VB drawing-mode handler clears it and
        ' calls Go the same way.
        SoAPI = True
        Go()

    End Sub
    Sub Go()
        ' Do things depending upon whether API or simulated drawing mode is
        ' in effect.  The simulation works well, but does not allow drawing on
        ' the screen with respect to zero, zero coordinates.API drawing mode gets
        ' the device context and does everything in screen coordinates.
        ' This allows one to draw with respect to 0,0 (upper left-hand corner of
        '  actual screen).

        If SoAPI Then
            ' Both statements after Then belong to the single-line If, so Focus is called only
            ' when an image was present.
            If (Form7.PictureBox1.Image IsNot Nothing) Then Form7.PictureBox1.Image = Nothing : Form7.Focus()

            ' Pending messages are processed before the device context is taken, so the cleared
            ' picture box is repainted first; DoEvents can also run other queued handlers at this
            ' point.
            Application.DoEvents()
            ' AcharDCPicture runs first, and ScaleTraceAPI and GPlotAPI then both read
            ' ModuleAPI.DCPicture.
            AcharDCPicture()
            ScaleTraceAPI(ModuleAPI.DCPicture)
            GPlotAPI(ModuleAPI.DCPicture)
        Else
            Form7.Graph()
        End If
    End Sub

    Private Sub VBDrawingModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VBDrawingModeToolStripMenuItem.Click
        SoAPI = False
        Go()
    End Sub

    Private Sub CopyMassSpectrumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyMassSpectrumToolStripMenuItem.Click
        ' CopyName is at its default True here, so this copy takes the path that includes the
        ' substance name.
        MetaFileCreation()

    End Sub

    ''' <summary>
    ''' OpenClipboard ties the clipboard to this window. EmptyClipboard must come before
    ''' SetClipboardData so the metafile replaces the previous contents, and CloseClipboard makes
    ''' the clipboard available to other programs again.
    ''' </summary>
    Sub CopyClip(ByVal hMDC As IntPtr)
        ' Copy the picture to the clipboard.

        OpenClipboard(Me.Handle)
        EmptyClipboard()
        SetClipboardData(CF_ENHMETAFILE, hMDC)
        CloseClipboard()
        ' Both copy routines take an enhanced metafile handle and send it the same way. Once set,
        ' the handle belongs to the clipboard, which frees it.
    End Sub
    ''' <summary>
    ''' Performs the same steps as CopyClip in the same order.
    ''' </summary>
    Sub CopyClip2(ByVal hMDC As IntPtr)
        ' Copy the picture to the clipboard.

        OpenClipboard(Me.Handle)
        EmptyClipboard()
        SetClipboardData(CF_ENHMETAFILE, hMDC)
        CloseClipboard()
    End Sub

    ''' <summary>
    ''' CopyName is False only while MetaFileCreation runs and is set back to True afterwards. If
    ''' MetaFileCreation throws, that reset does not run and CopyName stays False.
    ''' </summary>
    Private Sub CopyMassSpectrumWithoutTheNameOfTheSubstanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyMassSpectrumWithoutTheNameOfTheSubstanceToolStripMenuItem.Click
        CopyName = False
        MetaFileCreation()
        CopyName = True
    End Sub
    Private Sub Form2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form2.Show()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripStatusLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Maps the selector position to PcReq, the tolerance in amu. Each step down the list divides
    ''' it by ten, from 0.5 at index 0 to 0.000005 at index 5. Any other index, including -1, leaves
    ''' PcReq unchanged.
    ''' </summary>
    Private Sub DomainUpDown1_SelectedItemChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DomainUpDown1.SelectedItemChanged

        Select Case DomainUpDown1.SelectedIndex
            Case 0 ' ± 0,5 amu
                PcReq = 0.5

            Case 1 ' ± 0,05 amu
                PcReq = 0.05

            Case 2 ' ± 0,005 amu
                PcReq = 0.005

            Case 3 ' ± 0,0005 amu
                PcReq = 0.0005

            Case 4 ' ± 0,00005 amu
                PcReq = 0.00005

            Case 5 ' ± 0,000005 amu
                PcReq = 0.000005

        End Select

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim C As String

        ' The chosen font name is applied at size 12 to both Form3 grids.
        C = ComboBox1.SelectedItem
        ' SelectedItem is converted implicitly to a String. If the named family is not installed,
        ' the Font constructor substitutes a default family.
        FontFormula = New Font(C, 12)
        Form3.DataGridView1.DefaultCellStyle.Font = FontFormula

        Form3.DataGridView1.Refresh()
        ' DataGridView2's rows are cleared rather than refreshed, so its contents appear in the
        ' new font only once they are filled again.
        Form3.DataGridView2.Rows.Clear()
        Form3.DataGridView2.DefaultCellStyle.Font = FontFormula
    End Sub

    ''' <summary>
    ''' Each copy item is enabled when the Edit menu is clicked only if the window or grid it copies
    ''' from is visible. A grid inside a hidden form reports Visible as False.
    ''' </summary>
    Private Sub EditMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditMenu.Click

        If Form7.Visible = False Then
            CopyMassSpectrumToolStripMenuItem.Enabled = False
            CopyMassSpectrumWithoutTheNameOfTheSubstanceToolStripMenuItem.Enabled = False
        Else
            CopyMassSpectrumToolStripMenuItem.Enabled = True
            CopyMassSpectrumWithoutTheNameOfTheSubstanceToolStripMenuItem.Enabled = True
        End If

        If Form1.DataGridView1.Visible = False Then
            CopyMassSpectrumDataToolStripMenuItem.Enabled = False
        Else
            CopyMassSpectrumDataToolStripMenuItem.Enabled = True
        End If

        If Form1.DataGridView2.Visible = False Then
            CopyTableOfMolecularIsotopePeaksToolStripMenuItem.Enabled = False
        Else
            CopyTableOfMolecularIsotopePeaksToolStripMenuItem.Enabled = True
        End If

        If Form3.DataGridView1.Visible = False Then
            CopyTableOfParentPeakPossibleFormulasToolStripMenuItem.Enabled = False
        Else
            CopyTableOfParentPeakPossibleFormulasToolStripMenuItem.Enabled = True
        End If

        If Form3.DataGridView2.Visible = False Then
            CopyPossibleFormulasAndFragmentFormulasFromParentPeakForAllOtherPeaksToolStripMenuItem.Enabled = False
        Else
            CopyPossibleFormulasAndFragmentFormulasFromParentPeakForAllOtherPeaksToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub CopyMassSpectrumDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyMassSpectrumDataToolStripMenuItem.Click
        Clipboard.Clear()
        ' Only selected cells are copied. With no selection GetClipboardContent returns Nothing,
        ' and the clipboard is left empty.
        Dim Data As DataObject = Form1.DataGridView1.GetClipboardContent()
        If Data IsNot Nothing Then Clipboard.SetDataObject(Data)
    End Sub

    Private Sub CopyTableOfMolecularIsotopePeaksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyTableOfMolecularIsotopePeaksToolStripMenuItem.Click
        ' Uses the same clear-then-set pattern as the other grid copy handlers: the clipboard
        ' stays empty unless cells are selected.
        Clipboard.Clear()
        Dim Data As DataObject = Form1.DataGridView2.GetClipboardContent()
        If Data IsNot Nothing Then Clipboard.SetDataObject(Data)
    End Sub

    Private Sub CopyTableOfParentPeakPossibleFormulasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyTableOfParentPeakPossibleFormulasToolStripMenuItem.Click
        Clipboard.Clear()
        Dim Data As DataObject = Form3.DataGridView1.GetClipboardContent()
        If Data IsNot Nothing Then Clipboard.SetDataObject(Data)
    End Sub

    Private Sub CopyPossibleFormulasAndFragmentFormulasFromParentPeakForAllOtherPeaksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyPossibleFormulasAndFragmentFormulasFromParentPeakForAllOtherPeaksToolStripMenuItem.Click
        Clipboard.Clear()
        Dim Data As DataObject = Form3.DataGridView2.GetClipboardContent()
        If Data IsNot Nothing Then Clipboard.SetDataObject(Data)
    End Sub

    Private Sub ElementsTableToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElementsTableToolStripMenuItem1.Click

        ' The caption holds the toggle state. Showing the table swaps the tolerance selector for
        ' ToolStrip2, and hiding it swaps them back, as ToolStripButton1_Click does.
        If ElementsTableToolStripMenuItem1.Text = "Elements Table" Then
            ToolStrip2.Visible = True
            DomainUpDown1.Visible = False
            Form10.MdiParent = Me
            Form10.Show()
            Form10.Left = 0
            Form10.Top = 0

            ElementsTableToolStripMenuItem1.Text = "Close Elements Table"
        Else
            Form10.Hide()
            ToolStrip2.Visible = False
            DomainUpDown1.Visible = True
            ElementsTableToolStripMenuItem1.Text = "Elements Table"
        End If

    End Sub

    Private Sub IsotAPIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IsotAPIToolStripMenuItem.Click

        ' IsotSoAPI is set and PictureBox2 made visible before Form6's Button3 handler is called
        ' directly with a Nothing sender, so that handler's work runs again in API mode.
        IsotSoAPI = True
        Form6.PictureBox2.Visible = True
        Form6.Button3_Click(Nothing, New System.EventArgs)

    End Sub

    Private Sub IsotVBDrawingModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IsotVBDrawingModeToolStripMenuItem.Click
        ' Only the flag and the picture box change here; nothing is redrawn until Form6 next
        ' draws.
        IsotSoAPI = False
        Form6.PictureBox2.Visible = False
    End Sub

    Private Sub LargerGraphOfAtomicIsotopePeaksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargerGraphOfAtomicIsotopePeaksToolStripMenuItem.Click
        ' The caption text decides whether Form5 is attached and shown or hidden, and the caption
        ' is then flipped.
        If LargerGraphOfAtomicIsotopePeaksToolStripMenuItem.Text = "Larger Graph Of Atomic Isotope Peaks" Then
            Form5.MdiParent = Me
            Form5.Show()
            LargerGraphOfAtomicIsotopePeaksToolStripMenuItem.Text = "Close Larger Graph Of Atomic Isotope Peaks"
        Else
            Form5.Hide()
            LargerGraphOfAtomicIsotopePeaksToolStripMenuItem.Text = "Larger Graph Of Atomic Isotope Peaks"
        End If
    End Sub

    Private Sub CopyGraphOfAtomicIsotopePeaksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyGraphOfAtomicIsotopePeaksToolStripMenuItem.Click

        MetaFileCreation2()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub FormColorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormColorsToolStripMenuItem.Click
        FormColors.Show()
    End Sub

    Private Sub Form4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Form4ToolStripMenuItem.Click
        Form4.MdiParent = Me
        Form4.Show()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' Shows the splash screen with its own Timer1 stopped, so that timer's Tick does not run
        ' during this showing.
        SplashScreen1.Show()
        SplashScreen1.Timer1.Enabled = False
    End Sub

    Private Sub HowToInstallIniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HowToInstallIniToolStripMenuItem.Click
        Form8.Show()
    End Sub

    Private Sub ChemicalInformationAboutExamplesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChemicalInformationAboutExamplesToolStripMenuItem.Click
        ' The PDF is started through its shell file association. Any failure, such as a missing
        ' file or no associated viewer, jumps to TrataErro and shows the message.
        On Error GoTo TrataErro
        Process.Start(My.Application.Info.DirectoryPath + "\ChemicalInformation.pdf")
        ' Exit Sub keeps the success path from falling through into the error handler.
        Exit Sub

TrataErro:
        Dim MyMessage As String
        MyMessage = "The required file could not be opened." + vbCrLf + _
           "Please meke sure that you have the adobe" + vbCrLf + _
           "reader installed and you have the file" + vbCrLf + _
           "'ChemicalInformation.pdf' in the same" + vbCrLf + _
           "directory as MS Analyzer 2010.exe."
        MsgBox(MyMessage, , "Error!")
    End Sub

    Private Sub PasteFormulaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteFormulaToolStripMenuItem.Click
        PasteFormulaPicture()
    End Sub

    Public Sub Form11ToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Form11ToolStripMenuItem.Click
        ' The caption holds the state: the "Show" text shows Form11, and anything else hides it.
        If Form11ToolStripMenuItem.Text = "Show Chemical Information About Examples" Then
            Form11ToolStripMenuItem.Text = "Hide Chemical Information About Examples"
            Form11.Show()
        Else
            Form11ToolStripMenuItem.Text = "Show Chemical Information About Examples"
            Form11.Hide()
        End If
    End Sub

    Private Sub DeleteFormulaFromTheSpectrumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteFormulaFromTheSpectrumToolStripMenuItem.Click
        ' Clearing both images removes the formula pictures from Form7 without touching its main
        ' PictureBox1 plot.
        Form7.PictureBox2.Image = Nothing
        Form7.PictureBox3.Image = Nothing

    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Unlike OpenFile, this sets OpenExample True every time and leaves AbrindoPrograma
        ' unchanged.
        OpenExample = True
        Form1.OpenSpectrumTxt()
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        ' The caption holds the state. The same group of items, including ToolStripButton2 and
        ' Form10's save menu item, is switched together, so saving the elements table is possible
        ' only while hidden items are shown.
        If ToolStripMenuItem7.Text = "Show Hidden Menu Items" Then

            ToolStripMenuItem7.Text = "Hide 'Hidden' Menu Items"

            ModeToolStripMenuItem.Visible = True
            FormColorsToolStripMenuItem.Visible = True
            Form4ToolStripMenuItem.Visible = True
            FormColorsToolStripMenuItem.Visible = True
            ToolStripMenuItem4.Visible = True
            LargerGraphOfAtomicIsotopePeaksToolStripMenuItem.Visible = True
            ToolStripButton2.Enabled = True
            Form10.SaveTableOfElementsToolStripMenuItem.Visible = True
        Else
            ToolStripMenuItem7.Text = "Show Hidden Menu Items"
            ModeToolStripMenuItem.Visible = False
            FormColorsToolStripMenuItem.Visible = False
            Form4ToolStripMenuItem.Visible = False
            FormColorsToolStripMenuItem.Visible = False
            ToolStripMenuItem4.Visible = False
            LargerGraphOfAtomicIsotopePeaksToolStripMenuItem.Visible = False
            ToolStripButton2.Enabled = False
            Form10.SaveTableOfElementsToolStripMenuItem.Visible = False
        End If

    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click

        ' Brings Form6 to the front, whether or not it is currently shown.
        Form6.BringToFront()

    End Sub

    Private Sub ToolStripLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripLabel2_LocationChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Public Sub ShowCalculatedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowCalculatedToolStripMenuItem.Click
        If ShowCalculatedToolStripMenuItem.Text = "Show Calculated Possible Formulas For ..." Then
            ShowCalculatedToolStripMenuItem.Text = "Hide Calculated Possible Formulas For ..."
            ' If Form3 is already visible it is only brought to the front and keeps its position;
            ' otherwise it is attached, shown and placed just below Form1.
            If Form3.Visible = False Then
                Form3.MdiParent = Me
                Form3.Show()
                Form3.Left = 0
                Form3.Top = Form1.Height
                Form3.BringToFront()
            Else
                Form3.BringToFront()
            End If
        Else
            ShowCalculatedToolStripMenuItem.Text = "Show Calculated Possible Formulas For ..."
            Form3.Hide()
        End If
    End Sub
End Class
