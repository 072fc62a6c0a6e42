''' <summary>
''' Shows the folder the application runs from, lets Button1 copy it to the clipboard and Button2
''' close the form, and ignores title-bar double-clicks.
''' </summary>
Public Class Form8

    'Form Help  ( File Location Help )




    Public Const WM_NCLBUTTONDBLCLK = 163
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_NCLBUTTONDBLCLK Then
            ' Returning without calling the base handler drops the double-click, so the window is
            ' not maximized or restored that way.
            Return
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close() 'Form
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Clipboard.Clear()
        Clipboard.SetText(Label2.Text)
    End Sub

    Private Sub Form8_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Diretoria As String
        Diretoria = My.Application.Info.DirectoryPath
        Label2.Text = Diretoria
    End Sub

End Class
