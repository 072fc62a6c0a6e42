Imports System.Windows.Forms

Public Class Form4
    ''' <summary>
    ''' Index of the last checked item. It starts at 0, so the first check clears item 0.
    ''' </summary>
    Private ItChckd As Int16

    Public Const WM_NCLBUTTONDBLCLK = &HA3   'this and to the end forbid maximization of this form
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' Trap WM_NCLBUTTONDBLCLK  
        If m.Msg = WM_NCLBUTTONDBLCLK Then
        Else
            MyBase.WndProc(m)
        End If
    End Sub
    Private Sub Form4_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        MdiParent = MDIParent1
        'Window Set-Up
        Left = Form1.Width
        Top = 0
    End Sub

    Private Sub CheckedListBox1_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck
        'Only one item stays checked at a time. The selected item's text is stripped of the marks
        'used in CheckedListBox1 to show the items, so that only the element symbol goes into the label.
        If CheckedListBox1.Items.Count = 0 Then Exit Sub
        Dim M1 As String
        ' ItemCheck fires before the new state applies. Unchecking the old item raises ItemCheck
        ' again with e.Index equal to ItChckd, so that nested call unchecks nothing more.
        If ItChckd <> e.Index And ItChckd < CheckedListBox1.Items.Count Then CheckedListBox1.SetItemChecked(ItChckd, False)
        ItChckd = e.Index

        M1 = CheckedListBox1.SelectedItem
        M1 = Replace(M1, Chr(91), "")       ' replaces [
        M1 = Replace(M1, Chr(93), "")       ' replaces ]
        M1 = Replace(M1, Chr(40), "")       ' replaces (
        M1 = Replace(M1, Chr(41), "")       ' replaces )
        M1 = Replace(M1, Chr(43), "")       ' replaces +
        M1 = Replace(M1, ChrW(183), "")     ' replaces ·
        Label1.Text = M1
    End Sub

End Class
