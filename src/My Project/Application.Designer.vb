Namespace My
    ''' <summary>
    ''' The start of the program (MyType WindowsForms): Form1 is its main form.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Impedanztransformation_Z2Z.Form1
        End Sub
    End Class
End Namespace
