''' <summary>
''' MDI child holding rich text that can be saved as an RTF file. On load it sits beside Form7. Its
''' menu hides it instead of closing it, and it ignores caption double-clicks so they cannot
''' maximize it.
''' </summary>
Public Class Form11

    ' Constants for API Calls...
    Public Const WM_NCLBUTTONDBLCLK As Int32 = &HA3

    ' Disable maximizing form via doubleclick on caption bar...
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Intercept messages...
        Select Case m.Msg
            ' The empty branch never calls MyBase.WndProc, so the default maximize or restore
            ' never runs.
            Case WM_NCLBUTTONDBLCLK
                ' Disable doubleclick on caption bar...
            Case Else
                ' Pass message to default handler...
                MyBase.WndProc(m)
        End Select
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim SaveFileDialog1 As New SaveFileDialog
        SaveFileDialog1.DefaultExt = "*.rtf"
        SaveFileDialog1.Filter = "RTF Files|*.rtf"
        SaveFileDialog1.FileName = DirName & "\" & NameOfSpecSubs & ".rtf"
        ' And evaluates both operands, so FileName is checked even after Cancel. RichNoOleObjs
        ' writes RTF without OLE objects.
        If (SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK And SaveFileDialog1.FileName.Length > 0) Then RichTextBox1.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.RichNoOleObjs)
        SaveFileDialog1.Dispose()
    End Sub

    Private Sub Form11_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        Me.Top = 0
        ' Starting at Form7's right edge places this window directly beside it.
        Me.Left = Form7.Left + Form7.Width
    End Sub

    Private Sub HideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideToolStripMenuItem.Click
        Me.Hide()
        MDIParent1.Form11ToolStripMenuItem.Text = "Show Chemical Information About Examples"
    End Sub
End Class
