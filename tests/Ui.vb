''' <summary>
''' Drives the program through its own default instances, as Abb's button and Form1's handlers do.
''' Each test class closes every window but Abb afterwards.
''' </summary>
Public Class Ui
    Implements IDisposable

    Friend Shared ReadOnly Property Forms As WindowsApplication1.My.MyProject.MyForms
        Get
            Return WindowsApplication1.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Opens Form1 the way the user does, through Abb's ToolStripButton2.</summary>
    Public Shared Function OpenForm1() As Form1
        Forms.Abb.Show()
        Forms.Abb.ToolStripButton2.PerformClick()
        Return Forms.Form1
    End Function

    ''' <summary>
    ''' Sets the first member and adds the terms, each given as catalogue number and exponent.
    ''' </summary>
    Public Shared Sub Formula(ByVal f As Form1, ByVal first As Integer, ByVal ParamArray terms()() As Double)
        f.ComboBox1.SelectedIndex = first - 1
        f.Button1.PerformClick()
        For Each term In terms
            f.ComboBox2.SelectedIndex = CInt(term(0)) - 1
            f.TextBox2.Text = term(1).ToString()
            f.Button2.PerformClick()
        Next
    End Sub

    ''' <summary>Runs the action and closes each message box it opens; gives how many it closed.</summary>
    Public Shared Function ClosingBoxes(ByVal action As Action) As Integer
        Dim closed As Integer = 0
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each box In Application.OpenForms.Cast(Of Form)().ToList()
                                   If box.GetType().Name = "MessageBoxForm" Then
                                       box.Close()
                                       closed += 1
                                   End If
                               Next
                           End Sub
        t.Start()
        action()
        t.Stop()
        t.Dispose()
        Return closed
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If Not TypeOf f Is Abb Then
                f.Close()
            End If
        Next
    End Sub
End Class

''' <summary>
''' Entry point when the Quit test runs this assembly as a process of its own: presses Form1's
''' Button4, and exits with 3 only when the program did not end.
''' </summary>
Module Child
    Sub Main()
        Ui.OpenForm1().Button4.PerformClick()
        Environment.Exit(3)
    End Sub
End Module
