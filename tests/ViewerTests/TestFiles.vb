Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module TestFiles

    ''' <summary>The example unit shipped with the program, found from the test's folder upwards.</summary>
    Friend Function ExampleUnit() As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(dir, "001_ERCMViewer", "src", "Examples", "ExampleUnit.rvf"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return Path.Combine(dir, "001_ERCMViewer", "src", "Examples", "ExampleUnit.rvf")
    End Function

End Module
