''' <summary>
''' Checks what the main window shows right after starting: the drive list, the folder tree root,
''' the screensavers and options read from the registry, and the rules for checking folders in the
''' tree. The first test starts from a settings key holding a single stored value. The second works
''' on fresh folders found by expanding the tree.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Window_lists_drives_tree_screensavers_and_options()
        Window.reset()
        ' The three values map in order to the zero-size, system and read-only boxes.
        Registry.SetValue("HKEY_CURRENT_USER\Software\VELDEDEX\RegToy", "CleanupOtherOption", "True;False;True")
        Dim f = Window.start(False)
        Try
            Dim drive = f.LVdrive.Items(0)
            Assert.StartsWith("(/) ", drive.Text)
            ' Each drive row has four columns, the last one a percentage.
            Assert.Equal(4, drive.SubItems.Count)
            Assert.EndsWith(" %", drive.SubItems(3).Text)
            Assert.Equal("\", f.TVfolder.Nodes(0).Text)
            Dim scr = f.LVscreensaver.Items.Cast(Of ListViewItem).Single()
            Assert.Equal(windows & "/system32/blank.scr", scr.Text)
            ' Each screensaver's icon is added to the image list under the item's key.
            Assert.True(f.IL.Images.ContainsKey(scr.ImageKey))
            ' a stored value is read, a missing one gets its default
            Dim opt = Global.Cleanup.My.MyProject.Forms.CleanOption
            Assert.True(opt.CBzerofile.Checked And opt.CBrofile.Checked And Not opt.CBsysfile.Checked)
            Assert.True(opt.RB2.Checked)
            ' The missing delete type gets its default of 2, matching RB2, and is written back to
            ' the registry.
            Assert.Equal("2", Registry.GetValue("HKEY_CURRENT_USER\Software\VELDEDEX\RegToy", "CleanupDeleteType", Nothing))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Tree_loads_subfolders_and_keeps_checked_folders_apart()
        Dim f = Window.start()
        Try
            Dim d = Window.newfolder()
            Directory.CreateDirectory(d & "/a/b")
            Dim a = Window.node(f, d & "/a"), b = Window.node(f, d & "/a/b")
            ' FullPath joins the parts with "\" after a root that is itself "\", which doubles the
            ' first separator, so both sides are normalised.
            Assert.Equal((d & "/a/b").Replace("/", "\"), b.FullPath.Replace("\\", "\"))
            ' b has no subfolders, so it may hold only nodes with empty text.
            Assert.Empty(b.Nodes.Cast(Of TreeNode).Where(Function(n) n.Text <> ""))
            ' a folder below a checked one cannot be checked
            a.Checked = True
            b.Checked = True
            ' The check is refused because a is already checked above it.
            Assert.False(b.Checked)
            ' checking a folder unchecks the checked folders below it
            a.Checked = False
            b.Checked = True
            a.Checked = True
            Assert.True(a.Checked)
            ' Checking a clears b, which was checked below it.
            Assert.False(b.Checked)
        Finally
            f.Close()
        End Try
    End Sub
End Class
