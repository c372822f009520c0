''' <summary>
''' Tests the actions on scan results: select all and none, deletion under each of the three delete
''' choices, and showing a result in the file browser. Every scan goes through the scan helper,
''' which checks the folder in the tree, opens the result tab and waits until Scan is enabled again.
''' </summary>
Public Class ResultTests
    <Fact>
    Public Sub Select_all_and_none_check_the_open_tab()
        Dim f = Window.start()
        Try
            Dim d = Window.newfolder()
            Directory.CreateDirectory(d & "/A")
            write(d & "/x.tmp", "1")
            scan(f, 0, d)
            ' Tab 1 is open after the second scan, so Select all acts only on the folder list.
            scan(f, 1, d)
            f.Butselectall.PerformClick()
            Assert.True(f.LVfolder.Items(0).Checked)
            ' The file list on the tab that is not open stays unchecked.
            Assert.False(f.LVfile.Items(0).Checked)
            f.Butselectnone.PerformClick()
            Assert.False(f.LVfolder.Items(0).Checked)
        Finally
            f.Close()
        End Try
    End Sub

    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    <InlineData(3)>
    Public Sub Delete_removes_checked_files_and_folders(type As Integer)
        Dim f = Window.start()
        Try
            Dim d = Window.newfolder(), target = Window.newfolder()
            For Each n In {"a", "b", "c"}
                write(d & "/" & n & ".tmp", n)
                Directory.CreateDirectory(d & "/" & n)
            Next
            ' Exactly one choice is set per case: 1 deletes outright, 3 moves to the folder in
            ' TBdeltofolder, and 2 removes the items without putting them in that folder.
            options.RB1.Checked = type = 1
            options.RB2.Checked = type = 2
            options.RB3.Checked = type = 3
            options.TBdeltofolder.Text = target
            For Each page In {0, 1}
                scan(f, page, d)
                Dim lv = If(page = 0, f.LVfile, f.LVfolder)
                For Each i As ListViewItem In lv.Items
                    ' Everything is checked except the "b" entry: "b.tmp" on the file page and "b"
                    ' on the folder page.
                    i.Checked = Not i.Text.EndsWith("b") And Not i.Text.EndsWith("b.tmp")
                Next
                f.Butdel.PerformClick()
                ' Deleted items leave the list, and only the unchecked one stays.
                Assert.Single(listed(lv))
                Assert.EndsWith("b" & If(page = 0, ".tmp", ""), listed(lv)(0))
            Next
            ' On disk, only the two unchecked "b" entries are left in d.
            Assert.Equal({"/b", "/b.tmp"}, Directory.GetFileSystemEntries(d).Select(Function(p) p.Substring(d.Length)).OrderBy(Function(p) p))
            Dim moved = Directory.GetFileSystemEntries(target).Select(Function(p) p.Substring(target.Length)).OrderBy(Function(p) p)
            ' Moved entries show up in target only for case 3; in the other cases target stays
            ' empty.
            Assert.Equal(If(type = 3, {"/a", "/a.tmp", "/c", "/c.tmp"}, {}), moved)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Open_folder_shows_the_selected_result_in_explorer()
        Dim f = Window.start()
        Try
            Dim d = Window.newfolder()
            write(d & "/a b.tmp", "1")
            scan(f, 0, d)
            f.LVfile.Items(0).Selected = True
            f.Butopenfolder.PerformClick()
            ' A name with a space reaches the file browser as one whole path.
            Assert.Equal(d & "/a b.tmp", logged("explorer.log").Replace("\", "/"))
        Finally
            f.Close()
        End Try
    End Sub
End Class
