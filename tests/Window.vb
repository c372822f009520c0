<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the main window as the program does, on a fresh copy of the stand-in Windows folder,
''' and drives it the way a user would.
''' </summary>
Module Window
    Public windows As String

    Public Sub reset()
        Registry.CurrentUser.DeleteSubKeyTree("Software\VELDEDEX\RegToy", False)
    End Sub

    Public Function start(Optional fresh As Boolean = True) As Global.Cleanup.Cleanup
        If fresh Then reset()
        windows = newfolder() & "/windows"
        My.Computer.FileSystem.CopyDirectory(AppDomain.CurrentDomain.BaseDirectory & "/../../../../stubs/windows", windows)
        Environment.SetEnvironmentVariable("windir", windows)
        Global.Cleanup.My.MyProject.Forms.CleanOption = Nothing
        Dim f As New Global.Cleanup.Cleanup
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Public Function newfolder() As String
        Dim d = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>Expands the folder tree down to path, as a user clicks the expand marks.</summary>
    Public Function node(f As Global.Cleanup.Cleanup, path As String) As TreeNode
        Dim n = f.TVfolder.Nodes(0)
        For Each part In path.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
            n.Expand()
            n = n.Nodes.Cast(Of TreeNode).First(Function(c) c.Text = part)
        Next
        Return n
    End Function
End Module
