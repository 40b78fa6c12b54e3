Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' The program starts with FormStart as its main window.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ppt2.FormStart
        End Sub
    End Class
End Namespace
