''' <summary>
''' Covers the tab that holds the Windows folder tools: deleting cache and help folders, emptying
''' the temp folder, testing and deleting screensavers, and links that open a folder. Each test
''' starts on a fresh copy of a Windows folder that windir points to. Programs that the window
''' launches leave a log there, and logged waits for that log to appear before reading it.
''' </summary>
Public Class OtherTests
    <Fact>
    Public Sub Windows_folders_are_deleted_and_temp_is_emptied()
        Dim f = Window.start()
        Try
            Dim temp = My.Computer.FileSystem.SpecialDirectories.Temp
            ' The temp folder is emptied below, so it must not be the shared /tmp.
            Assert.NotEqual("/tmp", temp.TrimEnd("/"c))
            write(temp & "/old/file.txt", "x")
            ' Tab 4 holds these buttons and the screensaver list.
            f.TC.SelectedIndex = 4
            f.Butdeldllcache.PerformClick()
            f.Butdeldrivercache.PerformClick()
            f.Butdelhelpfiles.PerformClick()
            ' After the three deletions, only the screensaver file remains anywhere under the
            ' Windows folder.
            Assert.Equal({windows & "/system32/blank.scr"}, Directory.GetFiles(windows, "*", SearchOption.AllDirectories))
            f.Butdeltemp.PerformClick()
            ' Emptying removes the subfolder as well, not just the files.
            Assert.Empty(Directory.GetFileSystemEntries(temp))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Screensavers_run_and_are_deleted()
        Dim f = Window.start()
        Try
            Dim scr = windows & "/system32/blank.scr"
            f.TC.SelectedIndex = 4
            f.LVscreensaver.Items(0).Selected = True
            ' Test runs the selected screensaver, which records its path in screensaver.log.
            f.Buttest.PerformClick()
            Assert.Equal(scr, logged("screensaver.log"))
            ' one that cannot be deleted stays listed
            IO.File.Move(scr, scr & ".x")
            f.Butdelscreensaver.PerformClick()
            ' The file that failed to delete is still listed.
            Assert.Single(f.LVscreensaver.Items)
            IO.File.Move(scr & ".x", scr)
            f.Butdelscreensaver.PerformClick()
            Assert.False(IO.File.Exists(scr))
            Assert.Empty(f.LVscreensaver.Items)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Links_open_their_folder_in_explorer_or_say_it_is_gone()
        Dim f = Window.start()
        Try
            ' OnLinkClicked is protected, so it is invoked by reflection with the first link to
            ' raise LinkClicked as a click would.
            Dim click = Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.LLbdrivercache, {New LinkLabelLinkClickedEventArgs(f.LLbdrivercache.Links(0))})
            f.TC.SelectedIndex = 4
            click()
            Assert.Equal(windows & "/Driver Cache", logged("explorer.log").Replace("\", "/"))
            Directory.Delete(windows & "/Driver Cache", True)
            Dim text = ""
            dialog(click, Sub(m)
                              ' The message form keeps its text in a private field, which is read
                              ' by reflection before it is closed.
                              text = m.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m)
                              m.Close()
                          End Sub)
            Assert.Equal("Thư mục này chắc đã bị xóa", text)
            ' The log still shows only the earlier path, so no folder was opened for the deleted
            ' one.
            Assert.Equal(windows & "/Driver Cache", logged("explorer.log").Replace("\", "/"))
        Finally
            f.Close()
        End Try
    End Sub
End Class
