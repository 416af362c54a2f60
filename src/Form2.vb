''' <summary>
''' Asks for one given exponent at a time when a formula has more terms than dimensions. Calcul1
''' and SuivreCalcul list the terms still unknown in ListBox1 and tell what to do in Label1.
''' </summary>
Public Class Form2

    ''' <summary>
    ''' The selected item is the nth term whose exponent is still unknown. Its given exponent times
    ''' its dimensions is taken off the first member, so CalculOk solves the rest against Bmatrix.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim iItm, kvar As Short
        iItm = ListBox1.SelectedIndex
        If (iItm < 0) Then
            MsgBox("اضغط أولاَ على المتحوّل الذي تريد إعطاء أسّه بزر الفأرة الأيسر")
        Else
            For kvar = 1 To Form1.MaxExp
                If (Form1.Amatrix(kvar).IsChoosed = False) Then
                    If (iItm = 0) Then
                        Exit For
                    End If
                    iItm -= 1
                End If
            Next
            With Form1
                .eSMber(kvar).Exp = Val(TextBox1.Text)
                .Amatrix(kvar).IsChoosed = True
                .Bmatrix.Kg -= .eSMber(kvar).Exp * .Amatrix(kvar).Kg
                .Bmatrix.M -= .eSMber(kvar).Exp * .Amatrix(kvar).M
                .Bmatrix.Sec -= .eSMber(kvar).Exp * .Amatrix(kvar).Sec
                .Bmatrix.C -= .eSMber(kvar).Exp * .Amatrix(kvar).C
                .Bmatrix.Ohm -= .eSMber(kvar).Exp * .Amatrix(kvar).Ohm
                .Bmatrix.A -= .eSMber(kvar).Exp * .Amatrix(kvar).A
                .Bmatrix.V -= .eSMber(kvar).Exp * .Amatrix(kvar).V
            End With
            Form1.SuivreCalcul()
        End If
    End Sub
End Class
