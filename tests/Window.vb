<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the main window as the program does, on a fresh copy of the stand-in Windows folder,
''' and drives it the way a user would.
''' </summary>
Module Window
    Public windows As String
    Public ReadOnly stubs As String = Path.GetFullPath(AppDomain.CurrentDomain.BaseDirectory & "/../../../../stubs")
    ReadOnly search As String = Environment.GetEnvironmentVariable("PATH")

    Public Sub reset()
        Registry.CurrentUser.DeleteSubKeyTree("Software\VELDEDEX\RegToy", False)
    End Sub

    Public Function start(Optional fresh As Boolean = True) As Global.Cleanup.Cleanup
        If fresh Then reset()
        windows = newfolder() & "/windows"
        My.Computer.FileSystem.CopyDirectory(stubs & "/windows", windows)
        Environment.SetEnvironmentVariable("windir", windows)
        ' as ./start does, the stand-ins come first on PATH
        Environment.SetEnvironmentVariable("PATH", stubs & ":" & search)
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

    Public ReadOnly Property options As Global.Cleanup.CleanOption
        Get
            Return Global.Cleanup.My.MyProject.Forms.CleanOption
        End Get
    End Property

    ''' <summary>Checks folder in the tree, opens result tab tab and scans until Scan is enabled again.</summary>
    Public Sub scan(f As Global.Cleanup.Cleanup, tab As Integer, folder As String)
        f.TCfolder.SelectedIndex = 1
        Dim n = node(f, folder)
        n.Checked = False
        n.Checked = True
        f.TC.SelectedIndex = tab
        f.Butscan.PerformClick()
        Dim till = Now.AddSeconds(30)
        Do Until f.Butscan.Enabled OrElse Now > till
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(f.Butscan.Enabled)
    End Sub

    ''' <summary>The listed paths, in list order, with "/" for the tree's "\".</summary>
    Public Function listed(lv As ListView) As String()
        Return lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text.Replace("\", "/")).ToArray()
    End Function

    ''' <summary>What a stand-in wrote to its log in the Windows folder, once it is there.</summary>
    Public Function logged(name As String) As String
        Dim log = windows & "/" & name, till = Now.AddSeconds(10)
        Do Until IO.File.Exists(log) OrElse Now > till
            Threading.Thread.Sleep(50)
        Loop
        Return IO.File.ReadAllText(log).Trim()
    End Function

    Public Sub write(file As String, text As String)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, text)
    End Sub

    ''' <summary>
    ''' Clicks, then runs act on the modal dialog that the click opened, from inside its message loop.
    ''' act ends the dialog; if it throws, the dialog is closed and the error is thrown here.
    ''' </summary>
    Public Sub dialog(click As Action, act As Action(Of Form))
        Dim before = Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToList()
        Dim err As Exception = Nothing, shown = False
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso Not before.Contains(x))
                               If d Is Nothing Then Return
                               t.Stop()
                               shown = True
                               Try
                                   act(d)
                               Catch ex As Exception
                                   err = ex
                                   d.Close()
                               End Try
                           End Sub
        t.Start()
        click()
        t.Dispose()
        Assert.True(shown)
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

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
