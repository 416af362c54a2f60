<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Jobs 1 to 7 and 10: start, catalogue, first member, terms, verification and quit.
''' </summary>
Public Class JobTests
    Inherits Ui

    ''' <summary>
    ''' StartProbe derives from the generated application class so the test can call its protected
    ''' OnCreateMainForm, which fills MainForm, without starting the message loop.
    ''' </summary>
    Friend Class StartProbe
        Inherits WindowsApplication1.My.MyApplication

        Function CreatedMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub Start_AbbIsTheMainFormAndItsButtonOpensForm1WhileHidden()
        ' Assert.Same checks identity: startup must hand back the default instance Forms.Abb
        ' itself, not another Abb.
        Assert.Same(Forms.Abb, New StartProbe().CreatedMainForm())
        Dim f = OpenForm1()
        Assert.True(f.Visible)
        ' 26 entries is the built-in catalogue with no USERVARS.INI beside the executable;
        ' UserVariableTests expects 29 once it writes such a file.
        Assert.Equal(26, f.ComboBox1.Items.Count)
        Assert.Equal(26, f.ComboBox2.Items.Count)
        Assert.Equal("a : تسارع", f.ComboBox2.Items(0))
        ' ToolStripButton2 must be unavailable while Form1 is open and available again once Form1
        ' closes.
        Assert.False(Forms.Abb.ToolStripButton2.Available)
        f.Close()
        Assert.True(Forms.Abb.ToolStripButton2.Available)
    End Sub

    <Fact>
    Public Sub FirstMember_StartsANewFormula()
        Dim f = OpenForm1()
        ' A formula with a first member and one term already exists, so the next Button1 press
        ' must replace it rather than add to it.
        Formula(f, 6, {8, 1})
        ' Index 19 is catalogue entry 20; after the restart the formula holds only that first
        ' member, so MaxExp and ListBox1 drop to 0 and no kg flag survives.
        f.ComboBox1.SelectedIndex = 19
        f.Button1.PerformClick()
        Assert.Equal("V~", f.TextBox3.Text)
        Assert.Equal("V : السرعة : [M.S^-1]", f.Label19.Text)
        Assert.Equal(0, f.MaxExp)
        Assert.Equal(0, f.ListBox1.Items.Count)
        Assert.False(f.bExist.bKg)
    End Sub

    <Fact>
    Public Sub AddTerm_TakesTheNameAndExponentOrAsksForTheFirstMember()
        Dim f = OpenForm1()
        ' Adding a term before any first member is set must raise exactly one message box and add
        ' nothing, so MaxExp stays 0.
        Assert.Equal(1, ClosingBoxes(Sub()
                                         f.ComboBox2.SelectedIndex = 0
                                         f.Button2.PerformClick()
                                     End Sub))
        Assert.Equal(0, f.MaxExp)
        Formula(f, 6, {8, 1})
        f.ComboBox2.SelectedIndex = 15
        ' Entry 16 shows GroupBox1 for a term name; with exponent -2 the name goes squared into
        ' the denominator, then TextBox2 resets to 1 and the group hides.
        Assert.True(f.GroupBox1.Visible)
        f.TextBox1.Text = "T0"
        f.TextBox2.Text = "-2"
        f.Button2.PerformClick()
        Assert.Equal("F~{[m]/[(T0^2)]}", f.TextBox3.Text)
        Assert.Equal("T0 : الزمن", f.ListBox1.Items(1))
        Assert.Equal("1", f.TextBox2.Text)
        Assert.False(f.GroupBox1.Visible)
    End Sub

    <Fact>
    Public Sub UnitAndDelete_ShowTheSelectedUnitAndRemoveTheTermOrAskForASelection()
        Dim f = OpenForm1()
        Formula(f, 6, {8, 1}, {1, 1})
        f.ListBox1.SelectedIndex = 1
        Assert.Equal("a : [M.S^-2]", f.Label20.Text)
        f.SupprimeLelelementToolStripMenuItem.PerformClick()
        Assert.Equal("F~{[m]}", f.TextBox3.Text)
        Assert.Equal(1, f.ListBox1.Items.Count)
        ' With nothing selected after the deletion, deleting again raises one box and leaves the
        ' one remaining term.
        Assert.Equal(1, ClosingBoxes(Sub() f.SupprimeLelelementToolStripMenuItem.PerformClick()))
        Assert.Equal(1, f.MaxExp)
        ' Deleting the only term with a current takes the current's equation out of the solve.
        Formula(f, 6, {8, 1}, {20, 1}, {16, 1}, {24, 1})
        ' After this deletion the solve must give the same m*V/t result as the three-term formula
        ' in SolveTests.
        f.ListBox1.SelectedIndex = 3
        f.SupprimeLelelementToolStripMenuItem.PerformClick()
        f.Button5.PerformClick()
        Assert.Equal("F~{[m*V]/[t]}", f.TextBox3.Text)
    End Sub

    <Fact>
    Public Sub Verify_MarksEachDimensionAndTheWhole()
        Dim f = OpenForm1()
        Formula(f, 6, {8, 1}, {1, 1})
        f.Button3.PerformClick()
        Assert.True(f.PicOK.Visible)
        Assert.Same(f.PicOK.Image, f.Label15.Image)
        Assert.Equal("", f.Label19.Text)
        ' Squaring the second term unbalances one dimension: Label9 and Label12 show 1 against 2,
        ' Label15 gets the no image while Label16 keeps the OK one.
        Formula(f, 6, {8, 1}, {1, 2})
        f.Button3.PerformClick()
        Assert.True(f.PicNo.Visible)
        Assert.False(f.PicOK.Visible)
        Assert.Equal("1", f.Label9.Text)
        Assert.Equal("2", f.Label12.Text)
        Assert.Same(f.PicNo.Image, f.Label15.Image)
        Assert.Same(f.PicOK.Image, f.Label16.Image)
    End Sub

    <Fact>
    Public Sub Quit_Button4EndsTheProgram()
        ' Runs this assembly as its own process under mono, so Child.Main presses Button4; exit
        ' code 0 rather than Child's 3 shows the program ended before Environment.Exit was
        ' reached.
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & New Uri(GetType(Child).Assembly.CodeBase).LocalPath & """") With {.UseShellExecute = False})
        Assert.True(p.WaitForExit(60000))
        Assert.Equal(0, p.ExitCode)
    End Sub
End Class
