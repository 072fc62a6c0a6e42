Public Class Form2

    ' Constants for API Calls...
    Public Const WM_NCLBUTTONDBLCLK As Int32 = &HA3

    ' Disable maximizing form via doubleclick on caption bar...
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Intercept messages...
        Select Case m.Msg
            Case WM_NCLBUTTONDBLCLK
                ' Disable doubleclick on caption bar...
            Case Else
                ' Pass message to default handler...
                MyBase.WndProc(m)
        End Select
    End Sub


    Private DG As DataGridView

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DG = DataGridView1

        ' With user row-adding left on, the grid keeps its new-row placeholder, so 25 added rows
        ' plus it give the 26 rows the loop numbers.
        DG.Rows.Add(25)
        For I As Short = 1 To 26
            ' Str gives a leading space for positive numbers, e.g. " 1".
            DG.Rows.Item(I - 1).HeaderCell.Value = Str(I)
        Next

        DG.Rows(0).Cells(1).Value = "Chemical Formula: C9H10Se" & vbCrLf & "Exact Mass: 197,99477" & vbCrLf & "Molecular Weight: 197,1357" & vbCrLf & "m/z: 197,99 (100,0%), 196,00 (49,5%), 194,00 (18,9%), 199,99 (17,6%), 195,00 (17,2%), 199,00 (9,8%), 197,00 (4,8%), 192,00 (1,8%), 201,00 (1,7%)" & vbCrLf & "Elemental Analysis: C, 54.83; H, 5.11; Se, 40.05"
    End Sub
End Class
