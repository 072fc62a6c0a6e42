' Loads an electron-impact mass spectrum stored as a text file of mass and abundance pairs into
' Form1's grid, and parses a typed molecular formula into element symbols and atom counts. The
' spectrum path runs from a file dialog or the built-in example, into the shared MW and Ab arrays,
' then onto the grid, with a same-named .emf picture and .rtf text from that folder going to Form7
' and Form11. Form7.Graph redraws from those arrays, so the arrays and Npk must be filled before
' it is called. The formula path checks each character, splits the text into symbols and counts,
' checks each symbol against the element table, and then runs the charge, drawing, mass and
' isotope steps in a fixed order.
Imports System.Drawing.Bitmap
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.Drawing.Graphics
Imports System.IO
Imports System
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Drawing.Image
Imports System.Drawing
Imports System.Drawing.Font
Imports System.Drawing.Printing

#Region "Form1 - Load Data - Open Example - Open Spectrum Txt - Go Formula"

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form first loads. It opens the bundled example spectrum, resets the
    ''' element selection to H, C and O, picks the fonts, and binds the designer controls into index
    ''' arrays so other code can reach them by position.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PrimeiraVez = True
        Me.MdiParent = MDIParent1
        GroupBox2.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        GroupBox5.Visible = False
        GroupBox6.Visible = False
        GroupBox7.Visible = False
        GroupBox8.Visible = False
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        ' The example file sits in the Examples folder beside the executable, and its base name
        ' becomes the caption and the prefix for the .emf and .rtf companions.
        SpectrumFileName = My.Application.Info.DirectoryPath + "\Examples\Isophorone Oxide.txt"
        NameOfSpecSubs = Path.GetFileNameWithoutExtension(SpectrumFileName)
        MDIParent1.Text = My.Application.Info.Title + " - " + NameOfSpecSubs
        DirName = Path.GetDirectoryName(SpectrumFileName)
        Form7.Label3.Text = DirName
        Try
            FileOpen(1, SpectrumFileName, OpenMode.Input)
        Catch ex As Exception
        End Try
        ' Npk counts the pairs as they are read. Each Input call takes one delimited value, so the
        ' file must hold mass and abundance values alternately, for example "39.95, 5.55" on each
        ' line.
        Npk = 0
        DataGridView1.Rows.Clear()
        While Not EOF(1)
            Npk = Npk + 1
            Input(1, MW(1, Npk))
            Input(1, Ab(1, Npk))
            DataGridView1.Rows.Add(Npk, MW(1, Npk), Ab(1, Npk))
        End While
        FileClose(1)
        Form7.PictureBox2.Image = Nothing
        Form7.PictureBox3.Image = Nothing
        Form7.PictureBox2.SizeMode = PictureBoxSizeMode.AutoSize
        Form7.PictureBox3.SizeMode = PictureBoxSizeMode.AutoSize
        Form11.RichTextBox1.Clear()
        Try
            ' One .emf is copied to three working paths, so later edits to the copies never change
            ' the example's own picture. Both picture boxes share the single Image object.
            My.Computer.FileSystem.CopyFile(DirName + "\" + NameOfSpecSubs + ".emf", FilNamOrig, overwrite:=True)
            My.Computer.FileSystem.CopyFile(DirName + "\" + NameOfSpecSubs + ".emf", FilNamCopy, overwrite:=True)
            My.Computer.FileSystem.CopyFile(DirName + "\" + NameOfSpecSubs + ".emf", FilNamPic, overwrite:=True)
            ' The image reads its stream for as long as it lives, so it gets the file's bytes in
            ' memory and the file is never left open.
            Dim fs As New MemoryStream(File.ReadAllBytes(FilNamPic))
            Dim dibImage As Image = Image.FromStream(fs)
            Form7.PictureBox2.Image = dibImage
            Form7.PictureBox3.Image = dibImage
            ' Form7 has not loaded yet, so its AutoSize may not have sized the box: the picture's own
            ' size is read from the image.
            FPOrigWidth = dibImage.Width
            FPOrigHeight = dibImage.Height
            ' A missing .emf or .rtf only brings up a message box; the spectrum already placed in
            ' the grid stays loaded.
            Form11.RichTextBox1.LoadFile(DirName + "\" + NameOfSpecSubs + ".rtf")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        DataGridView2.Left = 356
        DataGridView2.Top = 22
        ' Tab 3 is shown first. Changing SelectedIndex raises TabControl1_SelectedIndexChanged,
        ' which applies that tab's layout and width.
        TabControl1.SelectedIndex = 3
        ' H, C and O are preset as the three selected elements, each with MayMust 0. Slots 4 to 7
        ' stay empty, so their labels are cleared.
        NElSel = 3
        ElSelNAt(1) = 1
        ElSelName(1) = "Hydrogen"
        ElSelSymb(1) = "H"
        Label13.Text = ElSelName(1) & " (" & ElSelNAt(1) & ") " & ElSelSymb(1)
        MayMust(1) = 0
        ElSelNAt(2) = 6
        ElSelName(2) = "Carbon"
        ElSelSymb(2) = "C"
        Label14.Text = ElSelName(2) & " (" & ElSelNAt(2) & ") " & ElSelSymb(2)
        MayMust(2) = 0
        ElSelNAt(3) = 8
        ElSelName(3) = "Oxygen"
        ElSelSymb(3) = "O"
        Label15.Text = ElSelName(3) & " (" & ElSelNAt(3) & ") " & ElSelSymb(3)
        MayMust(3) = 0
        Label16.Text = ""
        Label17.Text = ""
        Label18.Text = ""
        Label19.Text = ""

        ' BitF takes PictureBox1's size at load time, so the formula drawing area keeps that size
        ' afterwards.
        BitF = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = BitF
        Dim Encontrou = False
        ' Verdana is used when it is installed; otherwise Arial is used at the same 14 and 10
        ' point sizes.
        For Each hff As System.Drawing.FontFamily In System.Drawing.FontFamily.Families
            If hff.Name = "Verdana" Then
                Encontrou = True
                hFontLetra = New Font("Verdana", 14)
                hFontNumero = New Font("Verdana", 10)
                Exit For
            End If
        Next
        If Encontrou = False Then
            hFontLetra = New Font("Arial", 14)
            hFontNumero = New Font("Arial", 10)
        End If

        DataGridView3.DefaultCellStyle.Font = FontFormula

        For i As Int16 = 1 To 7
            GroupBoxA(i) = New GroupBox
            Controls.Add(GroupBoxA(i))
            LabelA(i) = New Label
            Controls.Add(LabelA(i))
            LabelB(i) = New Label
            Controls.Add(LabelB(i))
            For j As Integer = 1 To 2
                RadioButtonA(i, j) = New RadioButton
                Controls.Add(RadioButtonA(i, j))
            Next
        Next

        ' Slot i of the arrays maps to GroupBox(i+1), Label(i), RadioButton(i) and
        ' RadioButton(i+7) in column 2, and Label(i+12). The element slot loop relies on this
        ' order.
        GroupBoxA(1) = GroupBox2
        GroupBoxA(2) = GroupBox3
        GroupBoxA(3) = GroupBox4
        GroupBoxA(4) = GroupBox5
        GroupBoxA(5) = GroupBox6
        GroupBoxA(6) = GroupBox7
        GroupBoxA(7) = GroupBox8
        LabelA(1) = Label1
        LabelA(2) = Label2
        LabelA(3) = Label3
        LabelA(4) = Label4
        LabelA(5) = Label5
        LabelA(6) = Label6
        LabelA(7) = Label7
        RadioButtonA(1, 1) = RadioButton1
        RadioButtonA(2, 1) = RadioButton2
        RadioButtonA(3, 1) = RadioButton3
        RadioButtonA(4, 1) = RadioButton4
        RadioButtonA(5, 1) = RadioButton5
        RadioButtonA(6, 1) = RadioButton6
        RadioButtonA(7, 1) = RadioButton7
        RadioButtonA(1, 2) = RadioButton8
        RadioButtonA(2, 2) = RadioButton9
        RadioButtonA(3, 2) = RadioButton10
        RadioButtonA(4, 2) = RadioButton11
        RadioButtonA(5, 2) = RadioButton12
        RadioButtonA(6, 2) = RadioButton13
        RadioButtonA(7, 2) = RadioButton14
        LabelB(1) = Label13
        LabelB(2) = Label14
        LabelB(3) = Label15
        LabelB(4) = Label16
        LabelB(5) = Label17
        LabelB(6) = Label18
        LabelB(7) = Label19

        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Fills the arrays with a fixed 26-peak spectrum instead of reading a file, then lists the
    ''' peaks and redraws Form7 from them.
    ''' </summary>
    Sub LoadData()
        Npk = 26
        MW(1, 1) = 38.95
        Ab(1, 1) = 26.09
        MW(1, 2) = 39.95
        Ab(1, 2) = 5.55
        MW(1, 3) = 40.95
        Ab(1, 3) = 56.24
        MW(1, 4) = 41.95
        Ab(1, 4) = 10.08
        MW(1, 5) = 42.8
        Ab(1, 5) = 37.57
        MW(1, 6) = 50.95
        Ab(1, 6) = 3.15
        MW(1, 7) = 52.95
        Ab(1, 7) = 8.21
        MW(1, 8) = 55
        Ab(1, 8) = 48.22
        MW(1, 9) = 56
        Ab(1, 9) = 20.83
        MW(1, 10) = 57
        Ab(1, 10) = 6.26
        MW(1, 11) = 58
        Ab(1, 11) = 16.34
        MW(1, 12) = 67
        Ab(1, 12) = 8.2
        MW(1, 13) = 68.15
        Ab(1, 13) = 2.3
        MW(1, 14) = 69
        Ab(1, 14) = 60.14
        MW(1, 15) = 70
        Ab(1, 15) = 5.65
        MW(1, 16) = 79
        Ab(1, 16) = 5.46
        MW(1, 17) = 81
        Ab(1, 17) = 5.49
        MW(1, 18) = 82
        Ab(1, 18) = 7.72
        MW(1, 19) = 83
        Ab(1, 19) = 100
        MW(1, 20) = 84
        Ab(1, 20) = 7.03
        MW(1, 21) = 97.15
        Ab(1, 21) = 24.71
        MW(1, 22) = 98
        Ab(1, 22) = 6.01
        MW(1, 23) = 111
        Ab(1, 23) = 8.79
        MW(1, 24) = 126.15
        Ab(1, 24) = 14
        MW(1, 25) = 139.15
        Ab(1, 25) = 23.77
        MW(1, 26) = 154.15
        Ab(1, 26) = 4.64
        DataGridView1.Rows.Clear()
        ' The grid is rebuilt from the arrays, so the arrays stay the only source of the peak
        ' list.
        For i As Int16 = 1 To Npk
            DataGridView1.Rows.Add(i, MW(1, i), Ab(1, i))
        Next
        Form7.Graph()
    End Sub

    ''' <summary>
    ''' Switches the form's layout for each tab. Tabs 0 and 3 use the narrow 552 width and bring
    ''' Form7 forward. Tabs 1 and 2 use the 835 width and bring Form5a forward.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        Select Case TabControl1.SelectedIndex
            Case 0
                GroupBox10.Visible = True
                GroupBox11.Visible = True
                DataGridView2.Visible = False
                Label22.Visible = False
                Width = 552
                Form7.BringToFront()
                Button10.Visible = True
                GroupBox13.Visible = False
            Case 1
                GroupBox10.Visible = True
                GroupBox11.Visible = True
                DataGridView2.Visible = False
                Label22.Visible = False
                Width = 835
                Me.BringToFront()
                Form5a.BringToFront()
                If RichTextBox2.Text = "" Then
                    DataGridView2.Visible = False
                    Label22.Visible = False
                End If
                RichTextBox2.Focus()
                ' If a peak selection is still in progress, it is ended through Button10's own
                ' handler so its teardown runs. Leaving the tab without this would keep selection
                ' mode active.
                If Button10.Text = "End Selecting" Then
                    Button10_Click(Nothing, New System.EventArgs())
                End If
                Button10.Visible = True
                ' GroupBox13 appears on tab 1 only while CalcIsotPeaks is False.
                If CalcIsotPeaks = True Then
                    GroupBox13.Visible = False
                Else
                    GroupBox13.Visible = True
                End If
            Case 2
                GroupBox10.Visible = False
                GroupBox11.Visible = False
                DataGridView2.Visible = True
                Label22.Visible = True
                GroupBox13.Visible = False
                ' With no formula entered, the result panel, the drawing and the results grid are
                ' hidden, so stale output is not shown.
                If RichTextBox1.Text = "" Then
                    GroupBox9.Visible = False
                    PictureBox1.Image = Nothing
                    DataGridView2.Visible = False
                    Label22.Visible = False
                End If
                Width = 835
                Me.BringToFront()
                RichTextBox1.Focus()
                Form5a.BringToFront()
                If Button10.Text = "End Selecting" Then
                    Button10_Click(Nothing, New System.EventArgs())
                End If
                Button10.Visible = False
            Case 3
                GroupBox10.Visible = True
                GroupBox11.Visible = True
                DataGridView2.Visible = False
                Label22.Visible = False
                GroupBox13.Visible = False
                Width = 552
                Form7.BringToFront()
                If Button10.Text = "End Selecting" Then
                    Button10_Click(Nothing, New System.EventArgs())
                End If
                Button10.Visible = True
        End Select

    End Sub

    Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' SoAPI is cleared before MDIParent1.Go runs, so the run uses the False setting.
        SoAPI = False
        MDIParent1.Go()
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' AbrindoPrograma is True only until its first use here. The first open after startup
        ' therefore browses the Examples folder, and every later open uses the dialog's remembered
        ' folder.
        If AbrindoPrograma = False Then
            OpenExample = False
        Else
            OpenExample = True
            AbrindoPrograma = False
        End If
        OpenSpectrumTxt()
    End Sub

    ''' <summary>
    ''' Loads a user-chosen spectrum text file into the arrays and grid, then its .emf picture and
    ''' .rtf notes. Cancelling the dialog leaves everything unchanged.
    ''' </summary>
    Sub OpenSpectrumTxt()
        If OpenExample = True Then
            OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath + "\Examples"
        Else
            OpenFileDialog1.InitialDirectory = ""
            OpenFileDialog1.RestoreDirectory = True
        End If
        OpenFileDialog1.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            SpectrumFileName = OpenFileDialog1.FileName
            NameOfSpecSubs = Path.GetFileNameWithoutExtension(SpectrumFileName)
            MDIParent1.Text = My.Application.Info.Title + " - " + NameOfSpecSubs
            DirName = Path.GetDirectoryName(SpectrumFileName)
            Form7.Label3.Text = DirName
        Else
            Exit Sub
        End If

        Dim REspace As String
        Try
            ' First pass: Npk is the number of non-blank lines. Each such line must hold exactly
            ' one mass and abundance pair, because the second pass reads Npk pairs.
            FileOpen(1, SpectrumFileName, OpenMode.Input)
            Npk = 0
            While Not EOF(1)
                REspace = LineInput(1)
                If REspace <> "" Then
                    Npk = Npk + 1
                End If
            End While
            Dim i As Int16
            FileClose(1)
            ' Second pass: the file is reopened to start again from the top and read as values,
            ' not lines.
            FileOpen(1, SpectrumFileName, OpenMode.Input)
            DataGridView1.Rows.Clear()
            For i = 1 To Npk
                Input(1, MW(1, i))
                Input(1, Ab(1, i))
                DataGridView1.Rows.Add(i, MW(1, i), Ab(1, i))
            Next
            FileClose(1)
            ' The old picture and notes are cleared before the new ones are tried, so a spectrum
            ' without companions does not show the previous spectrum's picture.
            Form7.PictureBox2.Image = Nothing
            Form7.PictureBox3.Image = Nothing
            Form11.RichTextBox1.Clear()
            ' Runs only when Form11 is visible, before its notes are reloaded below.
            If Form11.Visible = True Then MDIParent1.Form11ToolStripMenuItem_Click_1(Nothing, New System.EventArgs())
        Catch Err7 As Exception
            FileClose(1)
            MsgBox(Err7.Message)
            Exit Sub
        End Try

        Form7.PictureBox2.SizeMode = PictureBoxSizeMode.AutoSize
        Form7.PictureBox3.SizeMode = PictureBoxSizeMode.AutoSize
        Try
            ' Same three-copy image load as at startup. A failure here only shows a message box,
            ' while the spectrum data already loaded is kept.
            My.Computer.FileSystem.CopyFile(DirName + "\" + NameOfSpecSubs + ".emf", FilNamOrig, overwrite:=True)
            My.Computer.FileSystem.CopyFile(DirName + "\" + NameOfSpecSubs + ".emf", FilNamCopy, overwrite:=True)
            My.Computer.FileSystem.CopyFile(DirName + "\" + NameOfSpecSubs + ".emf", FilNamPic, overwrite:=True)
            ' The image reads its stream for as long as it lives, so it gets the file's bytes in
            ' memory and the file is never left open.
            Dim fs As New MemoryStream(File.ReadAllBytes(FilNamPic))
            Dim dibImage As Image = Image.FromStream(fs)
            Form7.PictureBox2.Image = dibImage
            Form7.PictureBox3.Image = dibImage
            Form11.RichTextBox1.LoadFile(DirName + "\" + NameOfSpecSubs + ".rtf")
            ' The menu handler runs again only when the loaded notes contain text.
            If Not Form11.RichTextBox1.Text = "" Then MDIParent1.Form11ToolStripMenuItem_Click_1(Nothing, New System.EventArgs())
            ' Unlike the load at startup, the size is read from PictureBox2 after AutoSize has
            ' sized it to the image.
            FPOrigWidth = Form7.PictureBox2.Width
            FPOrigHeight = Form7.PictureBox2.Height
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Form7 is resized and the picture moved before Graph redraws the newly loaded spectrum.
        Form7.Width = 440
        Form7.PictureBox2.Left = 180
        Form7.Graph()

    End Sub

    ''' <summary>
    ''' Parses the formula in RichTextBox1 into SymbF (symbols), NumbElF (counts) and AtNumbF
    ''' (atomic numbers), with NAtTotF entries. Then it runs the charge, drawing, mass and isotope
    ''' steps.
    ''' </summary>
    Sub ButtonGoFormula_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGoFormula.Click

        ' A new formula typed by hand resets the row and first-time state. Calls flagged by
        ' VemDaTable or FromMolW keep that state.
        If VemDaTable = False And FromMolW = False Then
            PrevRow = 0
            PrimeiraVez = True
        End If

        Cursor.Current = Cursors.WaitCursor
        Dim ex As String = RichTextBox1.Text
        If ex = "" Then Exit Sub
        DataGridView2.Visible = True
        Label22.Visible = True
        Form5a.BringToFront()

        Dim ty As String
        Dim Nc As Int16
        Nc = Len(ex)

        ' The arrays are 1-based, one slot per character. That is enough because every symbol uses
        ' at least one character.
        Dim LETRA(Nc) As String, TIPE(Nc) As String
        ReDim SymbF(Nc)
        ReDim NumbElF(Nc)
        ReDim AtNumbF(Nc)

        For kF As Int16 = 1 To Nc
            LETRA(kF) = Mid(ex, kF, 1)
            ' QualCarTyp labels each character: "Lu" for an upper-case letter, "Ll" for lower case
            ' and "N" for a digit. "Error", "Pa" and "Pf" are rejected before any parsing.
            TIPE(kF) = QualCarTyp(LETRA(kF))
            If TIPE(kF) = "Error" Or TIPE(kF) = "Pa" Or TIPE(kF) = "Pf" Then
                Dim MESSAGE As Object
                MESSAGE = "The character '" + LETRA(kF) + "' cannot be used on these formulas." + vbNewLine + "Use only the symbols of the elements (with correct upper and lower case) and numbers." + vbNewLine + "Please correct."
                MsgBox(MESSAGE, MsgBoxStyle.Exclamation, "Ops...")
                Exit Sub
            End If
        Next kF

        If TIPE(1) = "N" Then
            Dim MESSAGE As Object
            MESSAGE = String.Concat("There is no formula starting by a number!", vbNewLine, "Please correct.")
            MsgBox(MESSAGE, MsgBoxStyle.OkOnly, "Ops...")
            Exit Sub
        End If

        Dim k, j, JJ As Int16

        ' Each outer pass starts a new entry at the letter at k. A repeated symbol, as in
        ' "CH3CH3", becomes a separate entry rather than being merged.
        k = 0
        NAtTotF = 0
        Do While k < Nc
            k = k + 1
            NAtTotF = NAtTotF + 1
            SymbF(NAtTotF) = LETRA(k)
            ' Lower-case letters are added to the symbol. An upper-case letter next closes the
            ' entry with count 1. Reaching the end closes it with count 1 and leaves parsing. A
            ' digit moves k onto the count.
            While True
                If k >= Nc Then
                    NumbElF(NAtTotF) = 1
                    GoTo FIM02

                End If
                If TIPE(k + 1) = "Lu" Then
                    NumbElF(NAtTotF) = 1
                    GoTo FIM01
                ElseIf TIPE(k + 1) = "N" Then
                    k = k + 1
                    Exit While
                ElseIf TIPE(k + 1) = "Ll" Then
                    k = k + 1
                    SymbF(NAtTotF) = SymbF(NAtTotF) + LETRA(k)
                Else
                    Exit While
                End If
            End While
            ' Val reads the leading digits from k onward. For "C12H6", k=2 gives Val("12H6")=12,
            ' and since 12>9, k moves one more place onto the last digit, so the next pass starts
            ' at "H".
            NumbElF(NAtTotF) = Val(Mid(ex, k))
            If NumbElF(NAtTotF) > 999 Then
                k = k + 3
            ElseIf NumbElF(NAtTotF) > 99 Then
                k = k + 2
            ElseIf NumbElF(NAtTotF) > 9 Then
                k = k + 1
            End If
' An entry closed by a following upper-case letter jumps here, skipping the count step because the
' count is already 1.
FIM01:
        Loop
FIM02:
        For JJ = 1 To NAtTotF
            ' AtNumbF takes ValidSymbolNumber as it stands right after SymbolValid returns, so
            ' nothing may run between the two. The first unknown symbol stops the whole run.
            If SymbolValid(SymbF(JJ)) = False Then
                Dim MESSAGE As Object
                MESSAGE = "There is no element with the symbol '" + SymbF(JJ) + "' in our files. Sorry!"
                MsgBox(MESSAGE, MsgBoxStyle.Exclamation, "Ops...")
                Exit Sub
            End If
            AtNumbF(JJ) = ValidSymbolNumber
        Next JJ

        ' The label shows the parsed formula again, leaving out counts of 1. For example, "C2H6O1"
        ' shows as "C2H6O".
        ty = ""
        For j = 1 To NAtTotF
            ty = ty & SymbF(j)
            If NumbElF(j) > 1 Then
                ty = ty & NumbElF(j)
            End If
        Next j

        Label21.Text = ty

        ' The charge is stored before WriteFormula draws and before CalculaMassas and
        ' CalcularIsotopos run, and those steps run in that order.
        CargaRad = CalculaCargaRad()

        WriteFormula()
        PictureBox1.Refresh()

        CalculaMassas()

        CalcularIsotopos()

        GroupBox9.Visible = True

        Cursor.Current = Cursors.Default

    End Sub


End Class

#End Region
