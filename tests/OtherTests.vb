Public Class OtherTests
    <Fact>
    Public Sub Windows_folders_are_deleted_and_temp_is_emptied()
        Dim f = Window.start()
        Try
            Dim temp = My.Computer.FileSystem.SpecialDirectories.Temp
            Assert.NotEqual("/tmp", temp.TrimEnd("/"c))
            write(temp & "/old/file.txt", "x")
            f.TC.SelectedIndex = 4
            f.Butdeldllcache.PerformClick()
            f.Butdeldrivercache.PerformClick()
            f.Butdelhelpfiles.PerformClick()
            Assert.Equal({windows & "/system32/blank.scr"}, Directory.GetFiles(windows, "*", SearchOption.AllDirectories))
            f.Butdeltemp.PerformClick()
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
            f.Buttest.PerformClick()
            Assert.Equal(scr, logged("screensaver.log"))
            f.Butdelscreensaver.PerformClick()
            Assert.False(IO.File.Exists(scr))
            Assert.Empty(f.LVscreensaver.Items)
        Finally
            f.Close()
        End Try
    End Sub
End Class
