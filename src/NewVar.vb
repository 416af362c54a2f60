''' <summary>
''' Adds a variable while the program runs: TextBox1 is its name, TextBox2 its short name and
''' TextBox3 to TextBox9 its exponents of kg, M, Sec, C, Ohm, A and V.
''' </summary>
Public Class NewVar

    ''' <summary>
    ''' Writes the one record to RUNTIME.TMP in the executable's folder, in the format Input reads
    ''' back, and has Form1 read it. FillVarRT adds only the entry at MaxVar, so it is called only
    ''' when the record was listed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim iMaxVar As Short
        FileOpen(90, Form1.FindJusqDSlash(Application.ExecutablePath) & "\RUNTIME.TMP", OpenMode.Output)
        WriteLine(90, TextBox1.Text, TextBox2.Text, Val(TextBox3.Text), Val(TextBox4.Text), Val(TextBox5.Text), Val(TextBox6.Text), Val(TextBox7.Text), Val(TextBox8.Text), Val(TextBox9.Text))
        FileClose(90)
        Form1.Show()
        iMaxVar = Form1.MaxVar
        Form1.AJOUTVARFILERT()
        If (Form1.MaxVar > iMaxVar) Then
            Form1.FillVarRT()
        Else
            MsgBox("لا يضاف المتحوّل إلا إذا كان له أسّ غير معدوم واحد على الأقل")
        End If
    End Sub
End Class
