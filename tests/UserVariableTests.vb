''' <summary>
''' Jobs 2 and 9: user variables from USERVARS.INI and from NewVar through RUNTIME.TMP. Under the
''' runner the executable's folder is the runner's, so the files go where FindJusqDSlash points
''' and are removed afterwards.
''' </summary>
Public Class UserVariableTests
    Inherits Ui

    ''' <summary>
    ''' Builds a path in the folder FindJusqDSlash gives for the executable path, where USERVARS.INI
    ''' and RUNTIME.TMP are looked for.
    ''' </summary>
    Shared Function Beside(ByVal name As String) As String
        Return IO.Path.Combine(Forms.Form1.FindJusqDSlash(Application.ExecutablePath), name)
    End Function

    <Fact>
    Public Sub Catalogue_ListsUserVariablesAfterTheBuiltInOnesButNotALastOneWithNoExponent()
        Dim file = Beside("USERVARS.INI")
        ' Each record is name, short name, then exponents of kg, M, Sec, C, Ohm, A and V; the last
        ' record has none and is left out, so 26 plus 3 gives 29.
        IO.File.WriteAllText(file, """Charge"",""q"",0,0,1,0,0,1,0" & vbCrLf &
                                   """Puissance Electrique"",""Pe"",0,0,0,0,0,1,1" & vbCrLf &
                                   """Neg"",""n"",0,-1,0,0,0,0,0" & vbCrLf &
                                   """Rien"",""r"",0,0,0,0,0,0,0" & vbCrLf)
        Try
            Dim f = OpenForm1()
            Assert.Equal(29, f.ComboBox1.Items.Count)
            Assert.Equal(29, f.ComboBox2.Items.Count)
            Assert.Equal("q : Charge", f.ComboBox1.Items(26))
            Assert.Equal("Pe : Puissance Electrique", f.ComboBox2.Items(27))
            ' Variables(27) is Charge, whose Sec and A exponents of 1 give this unit;
            ' Variables(29) is Neg with M at -1.
            Assert.Equal("[Sec^1A^1]", f.Variables(27).Unity)
            Assert.Equal("[M^-1]", f.Variables(29).Unity)
        Finally
            ' Deleting the file lets later tests see only the 26 built-in entries.
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub NewVar_ListsTheVariableInBothCombosForUseAsATerm()
        Try
            Forms.Abb.Show()
            Forms.Abb.ToolStripButton1.PerformClick()
            Dim v = Forms.NewVar
            v.TextBox1.Text = "Frequence"
            v.TextBox2.Text = "fr"
            ' TextBox5 is the Sec exponent, so the new variable is per second.
            v.TextBox5.Text = "-1"
            ' A variable with one exponent set raises no box, closes NewVar and lands at index 26
            ' in both combos.
            Assert.Equal(0, ClosingBoxes(Sub() v.Button1.PerformClick()))
            Assert.False(Application.OpenForms.OfType(Of NewVar)().Any())
            Dim f = Forms.Form1
            Assert.True(f.Visible)
            Assert.Equal("fr : Frequence", f.ComboBox1.Items(26))
            Assert.Equal("fr : Frequence", f.ComboBox2.Items(26))
            Assert.Equal(27, f.ComboBox2.Items.Count)
            Formula(f, 7, {27, 1})
            f.Button3.PerformClick()
            Assert.Equal("-1", f.Label13.Text)
            Assert.True(f.PicOK.Visible)
        Finally
            IO.File.Delete(Beside("RUNTIME.TMP"))
        End Try
    End Sub

    <Fact>
    Public Sub NewVar_WithNoExponentSaysSoAndListsNothing()
        Try
            Dim v = Forms.NewVar
            v.Show()
            v.TextBox1.Text = "Rien"
            v.TextBox2.Text = "r"
            ' With every exponent zero one box appears, nothing is listed and NewVar stays open.
            Assert.Equal(1, ClosingBoxes(Sub() v.Button1.PerformClick()))
            Assert.Equal(26, Forms.Form1.ComboBox2.Items.Count)
            Assert.True(v.Visible)
        Finally
            ' Removes the RUNTIME.TMP that Button1 writes, even when an assertion fails.
            IO.File.Delete(Beside("RUNTIME.TMP"))
        End Try
    End Sub
End Class
