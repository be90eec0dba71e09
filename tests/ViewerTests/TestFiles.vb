Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module TestFiles

    Friend Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>The example unit shipped with the program, found from the test's folder upwards.</summary>
    Friend Function ExampleUnit() As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(dir, "ERCMViewer", "src", "Examples", "ExampleUnit.rvf"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return Path.Combine(dir, "ERCMViewer", "src", "Examples", "ExampleUnit.rvf")
    End Function

    ''' <summary>Sets the main window up as the start and its Load do (registry key, units, grids), then opens the file as File ▸ Load Viewer File does.</summary>
    Friend Sub OpenInMainForm(form As ERCMViewer.MainForm, fileName As String)
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ACI's eRCM Viewer\").Close()
        GetType(ERCMViewer.MainForm).GetMethod("InitializeDataArrays", Flags).Invoke(form, Nothing)
        GetType(ERCMViewer.MainForm).GetMethod("InitializeGrids", Flags).Invoke(form, Nothing)
        form.gridPerfErrors.Rows.Add(8)
        GetType(ERCMViewer.MainForm).GetMethod("LoadUnitSettings", Flags).Invoke(form, Nothing)
        ERCMViewer.PlotHelpers.CurrentFileName = fileName
        GetType(ERCMViewer.MainForm).GetMethod("OpenViewerFile", Flags).Invoke(form, Nothing)
    End Sub

End Module
