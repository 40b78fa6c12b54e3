Imports System.Threading

<Assembly: CollectionBehavior(CollectionBehavior.CollectionPerAssembly)>

''' <summary>Paths beside the test program, where ppt2's code puts ppt2.ini and its log.</summary>
Friend Module Helpers
    Friend ReadOnly IniPath As String = System.Windows.Forms.Application.StartupPath & "\ppt2.ini"

    Friend Sub RemoveIni()
        File.Delete(IniPath)
    End Sub

    Friend Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim until As Date = Date.Now.AddSeconds(30)
        Do Until condition() OrElse Date.Now > until
            Thread.Sleep(50)
        Loop
        Return condition()
    End Function
End Module
