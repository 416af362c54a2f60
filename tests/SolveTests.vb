''' <summary>
''' Job 8: solving the exponents through Button5, Form2 and Xissa.
''' </summary>
Public Class SolveTests
    Inherits Ui

    ''' <summary>Gives the exponent to the item-th term Form2 lists and presses its button.</summary>
    Shared Sub Give(ByVal item As Integer, ByVal exponent As String)
        ' Form2's list holds only the terms whose exponent is still unknown, so item 0 is the
        ' first unsolved term, not the formula's first term.
        Forms.Form2.ListBox1.SelectedIndex = item
        Forms.Form2.TextBox1.Text = exponent
        Forms.Form2.Button1.PerformClick()
    End Sub

    Shared Function Form2Open() As Boolean
        ' OpenForms is checked because reading the default instance Forms.Form2 would create the
        ' form.
        Return Application.OpenForms.OfType(Of Form2)().Any()
    End Function

    <Fact>
    Public Sub Solve_AsManyTermsAsDimensions()
        Dim f = OpenForm1()
        ' Three terms against F's dimensions solve directly, without Form2, to m and V over t.
        Formula(f, 6, {8, 1}, {20, 1}, {16, 1})
        f.Button5.PerformClick()
        Assert.Equal("F~{[m*V]/[t]}", f.TextBox3.Text)
        Assert.True(f.PicOK.Visible)
    End Sub

    <Fact>
    Public Sub Solve_FewerTermsThanFirstMemberDimensionsOnlyVerifies()
        Dim f = OpenForm1()
        Formula(f, 6, {8, 1}, {1, 1})
        ' Two terms are fewer than the first member's dimensions: one box, then only verification,
        ' and Form2 never opens.
        Assert.Equal(1, ClosingBoxes(Sub() f.Button5.PerformClick()))
        Assert.True(f.PicOK.Visible)
        Assert.False(Form2Open())
        ' P's M exponent is negative; it is one equation like the others.
        Formula(f, 13, {6, 1}, {15, 1})
        Assert.Equal(1, ClosingBoxes(Sub() f.Button5.PerformClick()))
        Assert.True(f.PicNo.Visible)
        Assert.False(Form2Open())
    End Sub

    <Fact>
    Public Sub Form2_GivenExponentIsTakenOffTheFirstMemberOrAsksForASelection()
        Dim f = OpenForm1()
        ' Four terms give one unknown more than the equations, so Form2 opens listing all four.
        Formula(f, 6, {9, 1}, {20, 1}, {5, 1}, {19, 1})
        f.Button5.PerformClick()
        Assert.True(Form2Open())
        Assert.Equal(4, Forms.Form2.ListBox1.Items.Count)
        ' Pressing Form2's button with nothing selected raises one box and keeps Form2 open.
        Assert.Equal(1, ClosingBoxes(Sub() Forms.Form2.Button1.PerformClick()))
        Assert.True(Form2Open())
        ' Giving the last term exponent 1 leaves three unknowns that solve so that the first term
        ' drops out with exponent 0.
        Give(3, "1")
        Assert.False(Form2Open())
        Assert.Equal("F~{[V*L*µ]/[]}", f.TextBox3.Text)
        Assert.True(f.PicOK.Visible)
    End Sub

    <Fact>
    Public Sub Form2_ComesBackOnceAndNeighbouringGivenTermsSolveRight()
        Dim f = OpenForm1()
        ' Five terms need two given exponents, so Form2 must come back once after the first one.
        Formula(f, 6, {9, 1}, {20, 1}, {5, 1}, {19, 1}, {16, 1})
        f.Button5.PerformClick()
        Give(0, "1")
        Assert.True(Form2Open())
        Assert.Equal({"V : السرعة", "L : بعد-طول-عرض -ارتفاع", "µ : اللزوجة الديناميكية", "t : الزمن"},
                     Forms.Form2.ListBox1.Items.Cast(Of String)())
        ' Index 0 now names V, the first term still unknown; giving it 1 leaves three to solve,
        ' with L cubed over t.
        Give(0, "1")
        Assert.False(Form2Open())
        Assert.Equal("F~{[Rau*V*(L^3)]/[t]}", f.TextBox3.Text)
        Assert.True(f.PicOK.Visible)
    End Sub

    <Fact>
    Public Sub Solve_LaterSolvesInTheSameWindowAreAsRightAsTheFirst()
        Dim f = OpenForm1()
        Formula(f, 6, {9, 1}, {20, 1}, {5, 1}, {19, 1})
        f.Button5.PerformClick()
        Give(0, "1")
        Assert.Equal("F~{[Rau*(V^2)*(L^2)]/[]}", f.TextBox3.Text)
        ' Same window again: state left by the Form2 solve must not change the later plain solves.
        Formula(f, 6, {8, 1}, {20, 1}, {16, 1})
        f.Button5.PerformClick()
        Assert.Equal("F~{[m*V]/[t]}", f.TextBox3.Text)
        Formula(f, 3, {20, 1}, {15, 1})
        f.Button5.PerformClick()
        Assert.Equal("Q~{[V*S]}", f.TextBox3.Text)
        Assert.True(f.PicOK.Visible)
    End Sub

    <Fact>
    Public Sub Solve_GivenTermKeepsEveryDimensionRow()
        Dim f = OpenForm1()
        ' Giving the first term's exponent must keep every dimension row, so the remaining terms
        ' still solve to f times L cubed.
        Formula(f, 3, {7, 1}, {20, 1}, {5, 1})
        f.Button5.PerformClick()
        Give(0, "1")
        Assert.Equal("Q~{[f*(L^3)]/[]}", f.TextBox3.Text)
        Assert.True(f.PicOK.Visible)
    End Sub

    <Fact>
    Public Sub PreCalcul_PutsEachUnknownInItsColumnAndKeepsEveryDimensionRow()
        Dim f = OpenForm1()
        Formula(f, 3, {20, 1}, {15, 1})
        f.Button5.PerformClick()
        ' Exponents from the first solve are zeroed before PreCalcul is called directly; it closes
        ' two boxes and must reach the same V*S.
        f.eSMber(1).Exp = 0
        f.eSMber(2).Exp = 0
        Assert.Equal(2, ClosingBoxes(Sub() f.PreCalcul()))
        Assert.Equal("Q~{[V*S]}", f.TextBox3.Text)
        Assert.True(f.PicOK.Visible)
    End Sub

    <Fact>
    Public Sub Xissa_PivotsOnTheLargestEntryAndExchangesRowsWithAZeroEntry()
        Dim f = Forms.Form1
        Dim a(2, 2) As Double
        a(1, 1) = 2 : a(1, 2) = 1 : a(2, 1) = 4 : a(2, 2) = 1
        ' Xissa solves a·x = b on 1-based arrays with index 0 unused: 2x+y=3 and 4x+y=5 give x=1,
        ' y=1, and a(1,1) then holds 4, the larger pivot moved up.
        Assert.Equal({0.0, 1, 1}, f.Xissa(a, {0, 3, 5}, 2))
        Assert.Equal(4.0, a(1, 1))
        Dim c(4, 4) As Double
        ' Zeros in column 1 on rows 2 and 4 force row exchanges; 2x1+x2=4, x2+x3=5, x1+x3=4,
        ' x2+x4=6 give 1, 2, 3, 4.
        c(1, 1) = 2 : c(1, 2) = 1 : c(2, 2) = 1 : c(2, 3) = 1 : c(3, 1) = 1 : c(3, 3) = 1
        c(4, 2) = 1 : c(4, 4) = 1
        Assert.Equal({0.0, 1, 2, 3, 4}, f.Xissa(c, {0, 4, 5, 4, 6}, 4))
    End Sub
End Class
