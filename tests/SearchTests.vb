' Issue #4: formulas for a mass from the selected elements (FNLoop), the selection of the elements
' (Form6) and the precision (MDIParent1.DomainUpDown1).

Public Class SearchTests
    ReadOnly Found154 As String() = {"C2H2O8", "C3H6O7", "C4H10O6", "C6H2O5", "C7H6O4", "C8H10O3", "C9H14O2", "C10H2O2", "C10H18O", "C11H6O", "C11H22", "C12H10"}

    Shared Sub OnMassPage(body As Action)
        FormulaTests.OnPage(1, body)
    End Sub

    ''' <summary>Types the mass into RichTextBox2, clicks Button1 and returns DataGridView3's formulas.</summary>
    Shared Function Search(mass As Double) As List(Of String)
        F.Form1.RichTextBox2.Text = CStr(mass)
        Click(F.Form1.Button1)
        Return F.Form1.DataGridView3.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToList()
    End Function

    ''' <summary>Chooses MDIParent1's precision: item 0 is ± 0,5 amu, item 2 ± 0,005 amu.</summary>
    Shared Sub Precision(item As Integer)
        F.MDIParent1.DomainUpDown1.SelectedItem = F.MDIParent1.DomainUpDown1.Items(item)
    End Sub

    ''' <summary>While selecting (Button10): clicks each element's cell in Form6's table, or its marker when it is selected.</summary>
    Shared Sub Toggle(ParamArray z As Short())
        For Each n In z
            Dim slot = Array.IndexOf(ElSelNAt, n, 1)
            If slot >= 1 AndAlso slot <= NElSel Then Click(F.Form6.LabelSel(slot)) Else Click(F.Form6.LabelA(n))
        Next
    End Sub

    ''' <summary>The symbols of the selected slots; Form1's labels must show the same.</summary>
    Shared Function Slots() As String
        Dim s = String.Join(" ", Enumerable.Range(1, NElSel).Select(Function(i) ElSelSymb(i)))
        Assert.Equal(s, String.Join(" ", F.Form1.LabelB.Skip(1).Where(Function(l) l.Text <> "").Select(Function(l) l.Text.Split(" "c).Last())))
        Return s
    End Function

    <Fact> Sub Mass154WithCHOGivesTheTwelveFormulas()
        OnMassPage(Sub()
                       Assert.Equal("C H O", Slots())
                       Precision(0)
                       Dim ions = Found154.Select(Function(x) "[" & x & "]+·").ToList()
                       Assert.Equal(ions, Search(154.15))
                       AssertReadable(F.Form1.DataGridView3)
                       Assert.Equal(ions, F.Form4.CheckedListBox1.Items.Cast(Of Object).Select(Function(x) CStr(x)))
                       Click(F.Form1.RadioButton18) ' with isotope peaks
                       Search(28.03) ' CO, then C2H4 with a wider ion (#31)
                       AssertReadable(F.Form1.DataGridView2)
                       Search(154.15)
                       Click(F.Form1.RadioButton17)
                       Assert.Equal(Found154, F.Form1.DataGridView2.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
                       AssertReadable(F.Form1.DataGridView2)
                       F.Form1.RichTextBox2.Text = "" ' no mass: a message, no search
                       Answer("OK") : Click(F.Form1.Button1)
                       Assert.Contains("The mass must be a number", Assert.Single(Messages))
                       Assert.False(F.FormWait.Visible)
                   End Sub)
    End Sub

    <Fact> Sub SelectedElementsAreSortedMustFiltersAndSevenIsTheMost()
        OnMassPage(Sub()
                       Click(F.Form1.Button10)
                       Toggle(7, 17)
                       Assert.Equal("C H Cl N O", Slots())
                       Toggle(17)
                       Assert.Equal("C H N O", Slots())
                       Click(F.Form1.Button10)
                       Dim may = Search(154.15)
                       Assert.Contains("[C9H14O2]+·", may)
                       Click(F.Form1.RadioButton3) ' Must, slot 3: N
                       Assert.Equal(may.Where(Function(x) x.Contains("N")), Search(154.15))
                       Click(F.Form1.Button10)
                       Toggle(16, 15, 9, 14)
                       Assert.Equal("C H F N O P S", Slots())
                       Click(F.Form1.RadioButton7) ' Must, slot 7: S
                       Click(F.Form1.Button10) : Click(F.Form1.Button10) ' sorts again
                       Dim mustKept = F.Form1.RadioButton4.Checked AndAlso F.Form1.RadioButton7.Checked
                       Toggle(7, 16, 15, 9)
                       Click(F.Form1.Button10)
                       Assert.Equal("C H O", Slots())
                       Assert.Equal("0 0 0", String.Join(" ", MayMust.Skip(1).Take(3))) ' all May again
                       Assert.True(mustKept, "Must on N (slot 4) and S (slot 7) lost when sorted again")
                   End Sub)
    End Sub

    <Fact> Sub PrecisionRingsPlusDoubleBondsNeutralsAndStop()
        OnMassPage(Sub()
                       Try
                           Precision(2)
                           Assert.Equal({"[C9H14O2]+·"}, Search(154.0994))
                       Finally
                           Precision(0)
                       End Try
                       ' H alone: H10 has R = -4, H2 has R = 0.
                       Click(F.Form1.Button10) : Toggle(6, 8) : Click(F.Form1.Button10)
                       Assert.Empty(Search(10.08))
                       Assert.Equal({"[H2]+·"}, Search(2.016))
                       Click(F.Form1.Button10) : Toggle(6, 8) : Click(F.Form1.Button10)
                       Assert.Equal("C H O", Slots())
                       ' As Form3 calls it: a peak, then a fragment (Transf8H = 3).
                       FromForm3 = True
                       For Each t8 In {0, 3}
                           F.Form3.ListBox2.Items.Clear() : F.Form3.ListBox3.Items.Clear()
                           PMol = 15.0 : Transf8H = t8 : NLoop = 0
                           FNLoop(1)
                           Assert.Equal(If(t8 = 0, "[CH3]+", "CH3·"), CStr(Assert.Single(F.Form3.ListBox2.Items)))
                           Assert.Equal("C1*H3*", CStr(Assert.Single(F.Form3.ListBox3.Items)))
                       Next
                       FromForm3 = False : Transf8H = 0
                       ' FormWait's Stop, pressed when the first formula is found, works at the search's
                       ' next DoEvents and stops it there: a few of the 399 formulas for 1000.
                       Dim pressed = False
                       Dim press As DataGridViewRowsAddedEventHandler = Sub()
                                                                            If Not pressed Then pressed = True : F.Form1.BeginInvoke(Sub() Click(F.FormWait.Button1))
                                                                        End Sub
                       AddHandler F.Form1.DataGridView3.RowsAdded, press
                       Assert.InRange(Search(1000).Count, 1, 9)
                       RemoveHandler F.Form1.DataGridView3.RowsAdded, press
                       Assert.False(F.FormWait.Visible)
                       StopCalculation = False ' Form3's searches do not reset it
                   End Sub)
    End Sub
End Class
