''' <summary>
''' Tests each scan kind by its result tab: junk files on 0, empty folders on 1, duplicates on 2 and
''' broken shortcuts on 3, along with stopping a scan and the skip rules. Files are written into
''' fresh temporary folders and scanned through the helper. Listed paths are compared with "/"
''' separators, and the summary labels are checked by their leading default-language text. Options
''' are changed directly on the options form without saving, and the next scan uses them.
''' </summary>
Public Class ScanTests
    <Fact>
    Public Sub Junk_files_match_checked_patterns_and_zero_size_files_when_set()
        Dim f = Window.start()
        Try
            Dim d = Window.newfolder()
            write(d & "/a/setup.TMP", "1234")
            write(d & "/a/keep.txt", "abc")
            write(d & "/old.bak", "xy")
            write(d & "/empty.txt", "")
            scan(f, 0, d)
            ' Only setup.TMP matches: "*.tmp" matches regardless of case, and "*.bak" is unchecked
            ' by default. The empty file is left out until zero-size files are switched on.
            Assert.Equal({d & "/a/setup.TMP"}, listed(f.LVfile))
            ' The second column holds the size in bytes.
            Assert.Equal("4", f.LVfile.Items(0).SubItems(1).Text)
            Assert.StartsWith("Có tất cả 1 tập tin , tổng kích thước là 4 Byte", f.Lbscanfile.Text)
            options.CBzerofile.Checked = True
            scan(f, 0, d)
            ' Result order is not fixed, so the paths are sorted before comparing.
            Assert.Equal({d & "/a/setup.TMP", d & "/empty.txt"}, listed(f.LVfile).OrderBy(Function(p) p))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub A_scan_with_hundreds_of_results_lists_them_all()
        Dim f = Window.start()
        Try
            Dim d = Window.newfolder()
            For i = 1 To 400
                write(d & "/f" & i & ".tmp", "")
            Next
            ' a folder checked in the tree while the scan runs is left to the next scan
            Dim other = Window.node(f, Window.newfolder())
            ' Runs on every label change during the scan and checks another folder once the first
            ' result is listed; the scan must still list exactly the 400 files.
            AddHandler f.Lbscanfile.TextChanged, Sub() If f.LVfile.Items.Count = 1 AndAlso Not other.Checked Then other.Checked = True
            scan(f, 0, d)
            Assert.Equal(400, f.LVfile.Items.Count)
            Assert.StartsWith("Có tất cả 400 tập tin", f.Lbscanfile.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Empty_folders_lowest_or_highest()
        Dim f = Window.start()
        Try
            Dim d = Window.newfolder()
            ' B is empty, and A holds nothing but B.
            Directory.CreateDirectory(d & "/A/B")
            write(d & "/C/file.txt", "x")
            ' with MONO_IOMAP a folder with "\" in its name cannot be read, as a protected folder
            For i = 1 To 5
                Directory.CreateDirectory(d & "/C/e" & i)
                ' mkdir creates a folder whose name contains "\", next to each empty e folder.
                Process.Start("mkdir", """" & d & "/C/b" & i & "\x""").WaitForExit()
            Next
            Dim e = Enumerable.Range(1, 5).Select(Function(i) d & "/C/e" & i)
            scan(f, 1, d)
            ' By default the deepest empty folders are listed: A/B and e1 to e5, six in all. C is
            ' left out because it holds a file.
            Assert.Equal(e.Prepend(d & "/A/B"), listed(f.LVfolder).OrderBy(Function(p) p))
            Assert.StartsWith("Có tất cả 6 thư mục rỗng", f.Lbscanfolder.Text)
            ' RBzerofolder lists the highest empty folder instead, so A replaces A/B.
            f.RBzerofolder.Checked = True
            scan(f, 1, d)
            Assert.Equal(e.Prepend(d & "/A"), listed(f.LVfolder).OrderBy(Function(p) p))
            ' The folders with "\" in their names are removed with rm.
            Process.Start("rm", "-r """ & d & """").WaitForExit()
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Duplicates_by_name_size_or_both_with_skip_list_and_common_types()
        Dim f = Window.start()
        Try
            Dim d = Window.newfolder()
            ' In p and q: same.txt matches in name and size (5 bytes), desktop.ini in name and
            ' size (1 byte), the .bin files only in size (8 bytes), and n.dat only in name (3 and
            ' 4 bytes).
            For Each s In {"p", "q"}
                write(d & "/" & s & "/same.txt", "hello")
                write(d & "/" & s & "/desktop.ini", s)
                write(d & "/" & s & "/s" & s & ".bin", "12345678")
            Next
            write(d & "/p/n.dat", "abc")
            write(d & "/q/n.dat", "abcd")
            Dim found = Function() listed(f.LVfilesame).Select(Function(p) p.Substring(d.Length)).OrderBy(Function(p) p).ToArray()
            options.RBdupall.Checked = True
            ' CB1 matches by name, CB2 by size and CB3 applies the skip-file list; here only name
            ' matching is on.
            options.CB3.Checked = False
            scan(f, 2, d)
            Assert.Equal({"/p/desktop.ini", "/p/n.dat", "/p/same.txt", "/q/desktop.ini", "/q/n.dat", "/q/same.txt"}, found())
            ' 19 bytes comes from same.txt 5+5, desktop.ini 1+1 and n.dat 3+4.
            Assert.StartsWith("Có tất cả 6 tập tin , tổng kích thước là 19 Byte", f.Lbscanfilesame.Text)
            Dim colours = f.LVfilesame.Items.Cast(Of ListViewItem).Select(Function(i) i.BackColor).Distinct()
            ' The listed items use two background colours, LightGreen first, and no others.
            Assert.Equal({Drawing.Color.LightGreen, Drawing.Color.SkyBlue}, colours)
            options.CB2.Checked = True
            options.CB1.Checked = False
            scan(f, 2, d)
            Assert.Equal({"/p/desktop.ini", "/p/same.txt", "/p/sp.bin", "/q/desktop.ini", "/q/same.txt", "/q/sq.bin"}, found())
            options.CB1.Checked = True
            scan(f, 2, d)
            ' With both name and size required, n.dat and the .bin files drop out.
            Assert.Equal({"/p/desktop.ini", "/p/same.txt", "/q/desktop.ini", "/q/same.txt"}, found())
            options.CB3.Checked = True
            scan(f, 2, d)
            ' CB3 drops desktop.ini, which is on the default skip-file list.
            Assert.Equal({"/p/same.txt", "/q/same.txt"}, found())
            options.RBdupcommon.Checked = True
            options.CB1.Checked = False
            ' Common types only still keeps same.txt.
            scan(f, 2, d)
            Assert.Equal({"/p/same.txt", "/q/same.txt"}, found())
            ' name and size both match, not a name in one pair and the size of another, also over 2 GB
            write(d & "/q/n.dat", "abcde")
            options.RBdupall.Checked = True
            options.CB1.Checked = True
            For Each s In {"p", "q"}
                Dim big = IO.File.Create(d & "/" & s & "/big.iso")
                ' 3L << 30 is 3,221,225,472 bytes, beyond the Integer range, so the sizes must be
                ' compared as Long values to match.
                big.SetLength(3L << 30)
                big.Close()
            Next
            scan(f, 2, d)
            ' q/n.dat now has 5 bytes, like same.txt, but shares its name only with p/n.dat (3
            ' bytes), so it is not paired.
            Assert.Equal({"/p/big.iso", "/p/same.txt", "/q/big.iso", "/q/same.txt"}, found())
            options.CB1.Checked = False
            scan(f, 2, d)
            ' By size alone, q/n.dat pairs with the 5-byte same.txt files, while p/n.dat (3 bytes)
            ' stays unmatched and desktop.ini is still skipped.
            Assert.Equal({"/p/big.iso", "/p/same.txt", "/p/sp.bin", "/q/big.iso", "/q/n.dat", "/q/same.txt", "/q/sq.bin"}, found())
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Duplicates_with_an_emptied_skip_file_list_are_all_listed()
        Window.reset()
        ' The empty list is stored before the start, and it is kept empty rather than replaced by
        ' the default list.
        Registry.SetValue("HKEY_CURRENT_USER\Software\VELDEDEX\RegToy", "CleanupSkipfile", "")
        Dim f = Window.start(False)
        Try
            Dim d = Window.newfolder()
            write(d & "/p/same.txt", "hello")
            write(d & "/q/same.txt", "hello")
            options.RBdupall.Checked = True
            scan(f, 2, d)
            Assert.Equal({d & "/p/same.txt", d & "/q/same.txt"}, listed(f.LVfilesame).OrderBy(Function(p) p))
            ' a list saved and then emptied while the program runs
            Registry.SetValue("HKEY_CURRENT_USER\Software\VELDEDEX\RegToy", "CleanupSkipfile", "same.txt")
            ' The stored list is read again at each scan, so a change made while the program runs
            ' applies at once.
            scan(f, 2, d)
            Assert.Empty(f.LVfilesame.Items)
            Registry.SetValue("HKEY_CURRENT_USER\Software\VELDEDEX\RegToy", "CleanupSkipfile", "")
            scan(f, 2, d)
            Assert.Equal(2, f.LVfilesame.Items.Count)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Shortcuts_whose_target_is_missing_are_listed()
        Dim f = Window.start()
        Try
            Dim d = Window.newfolder()
            ' Writes a small file that carries the target path between null characters, enough for
            ' the scanner to read a target.
            Dim lnk = Sub(file As String, target As String) IO.File.WriteAllBytes(file, Text.Encoding.ASCII.GetBytes("L" & vbNullChar & "DATA" & vbNullChar & target & vbNullChar & "end"))
            lnk(d & "/gone.lnk", d & "/missing.exe")
            lnk(d & "/ok.lnk", d)
            ' Only gone.lnk is listed, because the target of ok.lnk is the existing folder d.
            scan(f, 3, d)
            Assert.Equal({d & "/gone.lnk"}, listed(f.LVshortcut))
            ' The second column shows the missing target.
            Assert.Equal(d & "/missing.exe", f.LVshortcut.Items(0).SubItems(1).Text)
            Assert.Equal("Có tất cả 1 lối tắt bị sai", f.Lbshortcut.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Stop_ends_a_long_scan()
        Dim f = Window.start()
        Try
            ' the other-files tab has nothing to scan
            f.TC.SelectedIndex = 4
            f.Butscan.PerformClick()
            ' With nothing to scan, the scan ends at once and Scan is enabled again.
            Assert.True(f.Butscan.Enabled)
            options.RBdupall.Checked = True
            f.TCfolder.SelectedIndex = 1
            ' Checking /usr gives the duplicate scan enough files that it is still running when
            ' Stop is clicked.
            Window.node(f, "/usr").Checked = True
            f.TC.SelectedIndex = 2
            f.Butscan.PerformClick()
            ' the scan changes the window through its messages, so they are handled while it runs
            Dim till = Now.AddMilliseconds(500)
            Do Until Now > till
                Application.DoEvents()
            Loop
            f.Butstop.PerformClick()
            Assert.True(f.Butscan.Enabled)
            Assert.False(f.Butstop.Enabled)
            ' The scan thread is read from a private field by reflection, to confirm it ends
            ' within five seconds after Stop.
            Dim scan = CType(GetType(Global.Cleanup.Cleanup).GetField("scanthread", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Threading.Thread)
            Assert.True(scan.Join(5000))
            ' The label keeps the first-stage progress text and never shows a result summary.
            Assert.Equal("Đang thu thập tất cả tập tin ...", f.Lbscanfilesame.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Skip_folders_and_read_only_files_are_left_out()
        Dim f = Window.start()
        Try
            Dim d = Window.newfolder()
            write(d & "/Skip/a.tmp", "1")
            write(d & "/b.tmp", "1")
            write(d & "/ro.tmp", "1")
            IO.File.SetAttributes(d & "/ro.tmp", FileAttributes.ReadOnly)
            ' The folder is added in lower case while the disk name is "Skip", yet its file is
            ' still left out.
            options.LVskipfolder.Items.Add(d & "/skip")
            options.CBsysfile.Checked = True
            scan(f, 0, d)
            ' Read-only files are listed while CBrofile is off.
            Assert.Equal({d & "/b.tmp", d & "/ro.tmp"}, listed(f.LVfile).OrderBy(Function(p) p))
            options.CBrofile.Checked = True
            scan(f, 0, d)
            ' With CBrofile on, the read-only file is left out.
            Assert.Equal({d & "/b.tmp"}, listed(f.LVfile))
        Finally
            f.Close()
        End Try
    End Sub
End Class
