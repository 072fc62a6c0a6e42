Public Class Form10
    ''' <summary>
    ''' Win32 message sent when the user double-clicks the window's non-client area, such as the
    ''' title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDBLCLK As Integer = &HA3

    Protected Overrides Sub WndProc(ByRef m As Message)

        ' This message is dropped without reaching the base handler, so a title-bar double-click
        ' does not maximize or restore the form; every other message passes through unchanged.
        If m.Msg = WM_NCLBUTTONDBLCLK Then
        Else
            MyBase.WndProc(m)
        End If

    End Sub

    Private Sub Form10_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        MdiParent = MDIParent1

        Dim c As Short

        ' Turning off sorting keeps the grid rows in their loaded order, which LoadElementsData
        ' depends on when it reads an element's extra rows by position.
        For c = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
        Next c

        DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

    End Sub

    ''' <summary>
    ''' Copies the grid into the shared element arrays, indexed by the atomic number in column 0.
    ''' Rows with a blank column 0 continue the element above and hold its further valences and
    ''' isotopes.
    ''' </summary>
    Public Sub LoadElementsData()

        Dim m, v, i As Short
        Dim X As Object
        Dim s As Double

        ' Stops one row early to skip the grid's trailing new-row placeholder.
        For m = 0 To DataGridView1.RowCount - 2
            X = DataGridView1.Rows(m).Cells(0).Value
            If X = "" Then
            Else
                v = CShort(X)
                AtNumb(v) = v
                ElName(v) = CStr(DataGridView1.Rows(m).Cells(1).Value)
                ElNamePort(v) = CStr(DataGridView1.Rows(m).Cells(2).Value)
                ElSymb(v) = CStr(DataGridView1.Rows(m).Cells(3).Value)
                AvAtMass(v) = CDbl(DataGridView1.Rows(m).Cells(4).Value)
                X = DataGridView1.Rows(m).Cells(5).Value
                If X <> "" Then
                    DefaultVal(v) = CShort(X)
                End If
                X = DataGridView1.Rows(m).Cells(6).Value
                If X <> "" Then
                    NVal(v) = CShort(X)
                    ' Valences come from NVal consecutive rows starting at the element's own row;
                    ' for example, NVal 3 reads column 7 of rows m, m+1 and m+2.
                    For n As Integer = 1 To NVal(v)
                        X = DataGridView1.Rows(m + (n - 1)).Cells(7).Value
                        If X <> "" Then
                            ElVal(v, n) = CShort(X)
                        End If
                    Next n
                End If
                ' When NIsot is 0, the loop below does nothing and the main-isotope values are
                ' left unchanged.
                NIsot(v) = CShort(DataGridView1.Rows(m).Cells(8).Value)
                For im As Integer = 1 To NIsot(v)
                    IsotMassNumb(v, im) = CShort(DataGridView1.Rows(m + (im - 1)).Cells(9).Value)
                    X = DataGridView1.Rows(m + (im - 1)).Cells(10).Value
                    If X <> "" Then
                        IsotMass(v, im) = CDbl(X)
                    End If
                    X = DataGridView1.Rows(m + (im - 1)).Cells(11).Value
                    If X <> "" Then
                        IsotAbund(v, im) = CDbl(X)
                    End If
                Next im
                If NIsot(v) = 1 Then
                    MainIsotMassNumb(v) = IsotMassNumb(v, 1)
                    MainIsotMass(v) = IsotMass(v, 1)
                    MainIsotAbund(v) = IsotAbund(v, 1)
                ElseIf NIsot(v) > 1 Then
                    ' Takes the first isotope with the highest abundance; for 0.9 and 0.1 it picks
                    ' isotope 1, and so it does when no isotope has an abundance.
                    s = 0.0
                    i = 1
                    For im As Integer = 1 To NIsot(v)
                        If IsotAbund(v, im) > s Then
                            s = IsotAbund(v, im)
                            i = CShort(im)
                        End If
                    Next im
                    MainIsotMassNumb(v) = IsotMassNumb(v, i)
                    MainIsotMass(v) = IsotMass(v, i)
                    MainIsotAbund(v) = IsotAbund(v, i)
                End If
            End If
        Next m

    End Sub

    Private Sub SaveTableOfElementsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveTableOfElementsToolStripMenuItem.Click

        ' Saving reuses the parent window's toolbar button handler.
        MDIParent1.ToolStripButton2_Click(Nothing, New System.EventArgs())

    End Sub

    Private Sub CloseElementsTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseElementsTableToolStripMenuItem.Click

        ' The form is hidden rather than closed, so its grid contents remain for the next time it
        ' is shown. The parent's controls and menu caption are then set back to their closed-table
        ' state.
        Me.Hide()
        MDIParent1.DomainUpDown1.Visible = True
        MDIParent1.Label3.Visible = True
        MDIParent1.ElementsTableToolStripMenuItem1.Text = "Elements Table"

    End Sub

End Class
