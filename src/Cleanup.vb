' A Windows Forms window that searches the fixed drives checked in LVdrive, or the folders checked
' in TVfolder, for four kinds of result: junk files, empty folders, duplicate files and shortcuts
' whose target no longer exists. It then deletes, recycles or moves the results the user checks.
' Load fills the drive list, the lazy folder tree and the screensaver list. Scan first copies the
' choices from CleanOption into fields through detectoption, then runs one scan method on
' scanthread. The scan adds rows through invokeui and ends by calling stopthread, which re-enables
' Scan. TCfolder's tab picks drives or tree folders as targets, and TC's tab picks which scan and
' which delete run.
Imports Microsoft.Win32
Imports System.IO
Imports System.Threading
Public Class Cleanup
    ''' <summary>
    ''' Lowercased file names read from the registry by detectoption. isskippedfile compares a
    ''' file's lowercased name against these entries exactly as they are stored.
    ''' </summary>
    Dim skippedfile() As String
    ''' <summary>
    ''' Path of the system folder, expanded from %windir% once when the form is built.
    ''' </summary>
    Public sysdir As String = Environment.ExpandEnvironmentVariables("%windir%\system32")
    ''' <summary>
    ''' The Windows folder, found by cutting the 9 characters of "\system32" off sysdir; for example
    ''' "C:\Windows\system32" becomes "C:\Windows".
    ''' </summary>
    Public windir As String = sysdir.Substring(0, sysdir.Length - 9)
    ''' <summary>
    ''' Total size and free space of a drive in megabytes, set in turn for each drive by the Load
    ''' loop.
    ''' </summary>
    Dim i, j As Integer
    ''' <summary>
    ''' Opened, or created if absent, under the current user's hive when the form is constructed.
    ''' </summary>
    Public key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VELDEDEX\RegToy")
    ''' <summary>
    ''' Lowercased Like patterns of the file types checked in the options; isjunk matches file names
    ''' against them.
    ''' </summary>
    Dim filetype As New List(Of String)
    ''' <summary>
    ''' Lowercased folder fragments using "\"; any scanned path that contains one of them is skipped
    ''' along with everything beneath it.
    ''' </summary>
    Dim skipfolder As New List(Of String)
    ''' <summary>
    ''' Lowercased extensions checked in the duplicate options. iscommonfile compares them to
    ''' Path.GetExtension, so an entry matches only in the ".ext" form, with its dot.
    ''' </summary>
    Dim commonfile As New List(Of String)
    ''' <summary>
    ''' Snapshots of the option check boxes, copied by detectoption so the scan thread never reads
    ''' CleanOption's controls. zerofile adds files of length 0; sysfile and rofile exclude system
    ''' and read-only items.
    ''' </summary>
    Dim zerofile As Boolean
    Dim sysfile As Boolean
    Dim rofile As Boolean
    ''' <summary>
    ''' Duplicate options: dupall collects every file instead of only common extensions, dupskip
    ''' drops the skipped file names, and dupname and dupsize pick what makes two files equal.
    ''' </summary>
    Dim dupall, dupskip, dupname, dupsize As Boolean
    ''' <summary>
    ''' The checked TVfolder nodes, kept by TVfolder_AfterCheck so that no entry lies inside
    ''' another; each scan walks a copy of it when the folder tab is chosen.
    ''' </summary>
    Dim nodes As New List(Of TreeNode)
    'loadVN
    Dim str() As String = {"Thư mục này chắc đã bị xóa", "Đã tìm được {0}", _
                           "Có tất cả {0} tập tin , tổng kích thước là {1} Byte" & xd & _
                           "Bạn nên đóng các chương trình khác trước khi bắt đầu xóa", _
                           "Có tất cả {0} thư mục rỗng" & xd & "Bạn nên đóng các chương trình khác trước khi bắt đầu xóa", _
                           "Đang thu thập tất cả tập tin ...", "Có tất cả {0} lối tắt bị sai"}
    ''' <summary>
    ''' The thread of the scan in progress, replaced on every Scan click and aborted by stopthread.
    ''' </summary>
    Dim scanthread As Thread = Nothing
    ''' <summary>
    ''' The language file is read only when the language is not Vietnamese, because str and the
    ''' designer texts are already in Vietnamese. Any error from the file, such as a missing file or
    ''' section, is shown in a message box, and the form still loads.
    ''' </summary>
    Private Sub Cleanup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetProcessWorkingSetSize()
        Me.Icon = My.Resources.cleanup
        If language <> "Việt Nam" Then
            Try
                loadlanguage()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        Dim x As String
        ' Only fixed drives are listed. Each row's text has the form "(C:) Label", and every scan
        ' takes the letter back out of it with Substring(1, 2), so that form must be kept.
        For Each x In Environment.GetLogicalDrives
            If My.Computer.FileSystem.GetDriveInfo(x).DriveType = IO.DriveType.Fixed Then
                Dim Lvi As ListViewItem = LVdrive.Items.Add("(" & x.TrimEnd("\"c) & ") " _
                                            & My.Computer.FileSystem.GetDriveInfo(x).VolumeLabel)
                ' Dividing twice by 1024 turns bytes into megabytes, and the assignment rounds the
                ' result to an Integer. The percent column uses floating division: for example
                ' 100000 MB free of 400000 MB gives "25 %".
                i = My.Computer.FileSystem.GetDriveInfo(x).TotalSize / 1024 / 1024
                j = My.Computer.FileSystem.GetDriveInfo(x).TotalFreeSpace / 1024 / 1024
                Lvi.SubItems.Add(i)
                Lvi.SubItems.Add(j)
                Lvi.SubItems.Add(Math.Round((j / i) * 100) & " %")
            End If
        Next
        ' Fills the tree before the screensavers so that a folder can be chosen right away.
        loadtv()
        ' Lists the .scr files at the top level of the Windows and system folders only. Each icon
        ' is keyed by the file's full path, so the row finds its image through that same path.
        For Each a In My.Computer.FileSystem.GetFiles(windir, FileIO.SearchOption.SearchTopLevelOnly, "*.scr")
            IL.Images.Add(a, Icon.ExtractAssociatedIcon(a).ToBitmap)
            LVscreensaver.Items.Add(a).ImageKey = a
        Next
        For Each a In My.Computer.FileSystem.GetFiles(sysdir, FileIO.SearchOption.SearchTopLevelOnly, "*.scr")
            IL.Images.Add(a, Icon.ExtractAssociatedIcon(a).ToBitmap)
            LVscreensaver.Items.Add(a).ImageKey = a
        Next
        CleanOption.detect()
    End Sub
    ''' <summary>
    ''' The file Language\&lt;language&gt;.txt beside the program is read in strict line order. The
    ''' reader skips to the "[CLEANUP]" line (matched in any case) and then skips one more line.
    ''' After that, each line fills, in turn, the controls in a, the entries of str, the controls in
    ''' a1, AddFileType's label and Skipfile's title. Adding or moving a control means changing the
    ''' file in step. If the section is missing, ReadLine returns Nothing and ToUpper throws, which
    ''' ends the load.
    ''' </summary>
    Public Sub loadlanguage()
        Dim a() As Object = {TPdrive, LVdrive.Columns(0), LVdrive.Columns(1), LVdrive.Columns(2), _
                            LVdrive.Columns(3), TPexplorer, TPjunk, _
                            LVfile.Columns(1), Lbscanfile, _
                            TPfolder, GBoptionscanfolder, RBemptyfolder, RBzerofolder, Lbscanfolder, _
                            TPdup, Lbscanfilesame, _
                            TPshortcut, LVshortcut.Columns(1), _
                            TPother, LLbdllcache, LLbdrivercache, LLbhelpfiles, Lb1, LLbtemp, GBscreensaver, _
                            Butscan}
        Dim sr As System.IO.StreamReader = File.OpenText(My.Application.Info.DirectoryPath & "\Language\" & language & ".txt")
        Do
        Loop Until sr.ReadLine.ToUpper = "[CLEANUP]"
        sr.ReadLine()
        ' Declared without types, so each .text assignment is late-bound; every entry of a and a1
        ' must have a Text property, and ColumnHeader and the controls all do.
        Dim obj, ob
        For Each obj In a
            obj.text = sr.ReadLine.Replace("{ENTER}", xd)
        Next
        ' The shortcut tab reuses the junk tab's label text, so the file has no line of its own
        ' for it.
        Lbshortcut.Text = Lbscanfile.Text
        ' Overwrites the Vietnamese messages in the same index order that the scans use: 0 for a
        ' missing folder, 1 for a running count, 2 for a file total, 3 for the folder total, 4 for
        ' collecting and 5 for the shortcut total.
        For i As Integer = 0 To str.Length - 1
            str(i) = sr.ReadLine.Replace("{ENTER}", xd)
        Next
        ' The general words, such as add, delete, all and none, are shared by several windows and
        ' picked by index.
        Dim gw() As String = loadgeneralword(language)
        With CleanOption
            Dim a1() As Object = {.GBoptionscanfilesame, .CB1, .CB2, .CB3, .RBdupall, .RBdupcommon, _
            .TPskip, .TPother, .CBzerofile, .CBsysfile, .CBrofile, _
            .GBdeletetype, .RB1, .RB2, .RB3}
            For Each ob In a1
                ob.text = sr.ReadLine.Replace("{ENTER}", xd)
            Next
            .TPjunk.Text = TPjunk.Text
            .TPdup.Text = TPdup.Text
            .Text = gw(4)
            .Butskipfile.Text = gw(4)
            .Butaddfiletype.Text = gw(5)
            .Butdelfiletype.Text = gw(6)
            .Butfiletypeslall.Text = gw(7)
            .Butfiletypeslnone.Text = gw(8)
            .Butadddupfile.Text = gw(5)
            .Butdeldupfile.Text = gw(6)
            .Butdupfileall.Text = gw(7)
            .Butdupfilenone.Text = gw(8)
            .Butaddskipfolder.Text = gw(5)
            .Butdelskipfolder.Text = gw(6)
            .Butdeltofolder.Text = gw(12)
            .Butsave.Text = gw(3)
            .Butdefault.Text = gw(9)
        End With
        With AddFileType
            .Lb1.Text = sr.ReadLine.Replace("{ENTER}", xd)
            .Butok.Text = gw(14)
        End With
        With Skipfile
            .Text = sr.ReadLine.Replace("{ENTER}", xd)
            .LV.Columns(0).Text = gw(0)
            .Butsave.Text = gw(3)
            .Butdefault.Text = gw(9)
            .Butadd.Text = gw(5)
            .Butdel.Text = gw(6)
        End With
        sr.Close()
        LVfile.Columns(0).Text = gw(1)
        LVfilesame.Columns(0).Text = gw(1)
        LVfilesame.Columns(1).Text = LVfile.Columns(1).Text
        LVscreensaver.Columns(0).Text = gw(1)
        LVfolder.Columns(0).Text = gw(2)
        LVshortcut.Columns(0).Text = gw(1)
        Butoption.Text = gw(4)
        Buttest.Text = gw(10)
        Butdelscreensaver.Text = gw(6)
        Butdel.Text = gw(6)
        Butopenfolder.Text = gw(12)
        Butselectall.Text = gw(7)
        Butselectnone.Text = gw(8)
        Butstop.Text = gw(21)
        ' Translated link texts change the labels' widths, so each delete button is moved to sit 6
        ' pixels right of its label while keeping its own height on the form.
        Butdeldllcache.Location = New Point(LLbdllcache.Location.X + LLbdllcache.Width + 6, Butdeldllcache.Location.Y)
        Butdeldrivercache.Location = New Point(LLbdrivercache.Location.X + LLbdrivercache.Width + 6, Butdeldrivercache.Location.Y)
        Butdelhelpfiles.Location = New Point(LLbhelpfiles.Location.X + LLbhelpfiles.Width + 6, Butdelhelpfiles.Location.Y)
        Butdeltemp.Location = New Point(LLbtemp.Location.X + LLbtemp.Width + 6, Butdeltemp.Location.Y)
    End Sub
    ''' <summary>
    ''' Must run on the UI thread before a scan starts, because the scan reads only these fields and
    ''' never CleanOption's controls. Every list is cleared first, so options unchecked since the
    ''' last scan no longer apply.
    ''' </summary>
    Public Sub detectoption()
        'option
        zerofile = CleanOption.CBzerofile.Checked
        sysfile = CleanOption.CBsysfile.Checked
        rofile = CleanOption.CBrofile.Checked
        dupall = CleanOption.RBdupall.Checked
        dupskip = CleanOption.CB3.Checked
        dupname = CleanOption.CB1.Checked
        dupsize = CleanOption.CB2.Checked
        filetype.Clear()
        For Each Lvi As ListViewItem In CleanOption.LVfiletype.CheckedItems
            filetype.Add(Lvi.Text.ToLower)
        Next
        skipfolder.Clear()
        For Each Lvi As ListViewItem In CleanOption.LVskipfolder.Items
            ' Slashes are turned into "\" and the text is lowercased to match the form
            ' isskippedfolder gives to paths.
            skipfolder.Add(Lvi.Text.ToLower.Replace("/", "\"))
        Next
        ' Skipped files are stored as one ";"-separated registry value. When that value is empty,
        ' no file is skipped.
        Dim skip As String = getvalue("HKEY_CURRENT_USER\Software\VELDEDEX\RegToy", "CleanupSkipfile", "")
        If skip > "" Then
            skippedfile = skip.Split(";")
        Else
            skippedfile = {}
        End If
        commonfile.Clear()
        ' Only checked extensions count, lowercased, for the common-files mode of the duplicate
        ' scan.
        For Each Lvi As ListViewItem In CleanOption.LVdupfile.CheckedItems
            commonfile.Add(Lvi.Text.ToLower)
        Next
    End Sub
#Region "folder"
    ''' <summary>
    ''' Adds one node per fixed drive, with the drive root as both key and text. Each node gets an
    ''' empty placeholder child so it shows an expand sign; BeforeExpand later replaces the
    ''' placeholder with the real subfolders.
    ''' </summary>
    Private Sub loadtv()
        Dim n As String
        For Each n In Directory.GetLogicalDrives
            If My.Computer.FileSystem.GetDriveInfo(n).DriveType = IO.DriveType.Fixed Then
                Dim tn As TreeNode = TVfolder.Nodes.Add(n, n.Replace("/", "\"), n, n)
                tn.Nodes.Add("")
            End If
        Next
        ' Selects the second drive when the first node is the floppy root "A:\", and the first
        ' drive otherwise.
        If TVfolder.Nodes(0).FullPath = "A:\" Then
            TVfolder.SelectedNode = TVfolder.Nodes(1)
        Else
            TVfolder.SelectedNode = TVfolder.Nodes(0)
        End If
    End Sub
    Private Sub TVfolder_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TVfolder.AfterCheck
        If e.Node.Checked Then
            ' nodes keeps only checked folders that do not contain one another. Checking a folder
            ' first unchecks every checked folder below it, using a substring match on the
            ' lowercased full paths, each ended by "\" so that "C:\ab" does not match "C:\abc".
            ' Unchecking raises AfterCheck again, which removes that node from nodes, so the list is
            ' walked backwards while it shrinks.
            For i As Integer = nodes.Count - 1 To 0 Step -1
                If (nodes(i).FullPath.ToLower & "\").Contains(e.Node.FullPath.ToLower & "\") Then
                    nodes(i).Checked = False
                End If
            Next
            ' The second pass turns down the new check when a folder above it is already checked.
            ' For example, with C:\a checked, checking C:\a\b makes "c:\a\b\" contain "c:\a\", so
            ' C:\a\b is unchecked again. Its nested AfterCheck then finds nothing to remove from
            ' nodes.
            For i As Integer = nodes.Count - 1 To 0 Step -1
                If (e.Node.FullPath.ToLower & "\").Contains(nodes(i).FullPath.ToLower & "\") Then
                    e.Node.Checked = False
                    Exit Sub
                End If
            Next
            ' Reached only when no checked folder above this one exists, so the rule that no entry
            ' in nodes contains another still holds.
            nodes.Add(e.Node)
        Else
            nodes.Remove(e.Node)
        End If
    End Sub
    ''' <summary>
    ''' An empty first child is the placeholder, so the real children are loaded once, on the first
    ''' expand, and later expands keep the nodes already built.
    ''' </summary>
    Private Sub TVfolder_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TVfolder.BeforeExpand
        If e.Node.Nodes(0).Text = "" Then
            e.Node.Nodes(0).Remove()
            getchildren(e.Node)
        End If
    End Sub
    ''' <summary>
    ''' A folder that cannot be listed, for example because access is denied, gets no children at
    ''' all. Because the root's text already ends in "\", FullPath gives "C:\\sub", and the Replace
    ''' turns it back into "C:\sub".
    ''' </summary>
    Private Sub getchildren(ByVal node As TreeNode)
        Dim aa() As String = Nothing
        Try
            aa = Directory.GetDirectories(node.FullPath.Replace("\\", "\"))
        Catch : End Try
        If aa Is Nothing = False Then
            For Each a As String In aa
                ' Each child node's text is strip applied to the full path, and each child gets
                ' its own placeholder so it can be expanded later.
                Dim tn As TreeNode = node.Nodes.Add(strip(a))
                tn.Nodes.Add("")
            Next
        End If
    End Sub
#End Region
#Region "Vài tập tin khác"
    Private Sub LLbdllcache_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLbdllcache.LinkClicked
        ' The dll cache lives under the system folder, while Driver Cache and Help are under the
        ' Windows folder. Explorer opens the folder, given in quotes as its argument.
        If My.Computer.FileSystem.DirectoryExists(sysdir & "\dllcache") Then
            Process.Start("explorer.exe", """" & sysdir & "\dllcache""")
        Else
            MessageBox.Show(str(0))
        End If
    End Sub
    Private Sub LLbdrivercache_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLbdrivercache.LinkClicked
        If My.Computer.FileSystem.DirectoryExists(windir & "\Driver Cache") Then
            Process.Start("explorer.exe", """" & windir & "\Driver Cache""")
        Else
            MessageBox.Show(str(0))
        End If
    End Sub
    Private Sub LLbhelpfiles_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLbhelpfiles.LinkClicked
        If My.Computer.FileSystem.DirectoryExists(windir & "\Help") Then
            Process.Start("explorer.exe", """" & windir & "\Help""")
        Else
            MessageBox.Show(str(0))
        End If
    End Sub
    ''' <summary>
    ''' The folder and everything in it is removed at once without asking. Any error, such as a
    ''' missing folder or a locked file, is ignored silently.
    ''' </summary>
    Private Sub Butdeldllcache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdeldllcache.Click
        Try
            My.Computer.FileSystem.DeleteDirectory(sysdir & "\dllcache", FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch : End Try
    End Sub
    Private Sub Butdeldrivercache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdeldrivercache.Click
        Try
            My.Computer.FileSystem.DeleteDirectory(windir & "\Driver Cache", FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch : End Try
    End Sub
    Private Sub Butdelhelpfiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdelhelpfiles.Click
        Try
            My.Computer.FileSystem.DeleteDirectory(windir & "\Help", FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch : End Try
    End Sub
#End Region
#Region "folder temp"
    Private Sub LLbtemp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLbtemp.LinkClicked
        Process.Start("explorer.exe", """" & My.Computer.FileSystem.SpecialDirectories.Temp & """")
    End Sub
    ''' <summary>
    ''' The whole temp folder is deleted and then made again, leaving it empty. If a file in use
    ''' stops the delete, the catch also skips CreateDirectory, and the folder is left with whatever
    ''' could not be removed.
    ''' </summary>
    Private Sub Butdeltemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdeltemp.Click
        Dim temp As String = My.Computer.FileSystem.SpecialDirectories.Temp
        If My.Computer.FileSystem.DirectoryExists(temp) Then
            Try
                My.Computer.FileSystem.DeleteDirectory(temp, FileIO.DeleteDirectoryOption.DeleteAllContents)
                My.Computer.FileSystem.CreateDirectory(temp)
            Catch : End Try
        End If
    End Sub
#End Region
#Region "Screensaver"
    ''' <summary>
    ''' Starting the .scr path through the shell runs the screensaver with its default action; only
    ''' the first selected row is used.
    ''' </summary>
    Private Sub Buttest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttest.Click
        If LVscreensaver.SelectedItems.Count > 0 Then
            Process.Start(LVscreensaver.SelectedItems(0).Text)
        End If
    End Sub
    Private Sub Butdelscreensaver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdelscreensaver.Click
        Dim Lvi As ListViewItem
        For Each Lvi In LVscreensaver.SelectedItems
            ' A screensaver that cannot be deleted stays in the list.
            Try
                My.Computer.FileSystem.DeleteFile(Lvi.Text)
                Lvi.Remove()
            Catch : End Try
        Next
    End Sub
#End Region
#Region "Button right"
    ''' <summary>
    ''' The tab index decides the list: 0 is junk files (LVfile), 1 is folders (LVfolder), 2 is
    ''' duplicates (LVfilesame) and 3 is shortcuts (LVshortcut). The same mapping is used by delete,
    ''' open folder and scan.
    ''' </summary>
    Private Sub Butselectall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butselectall.Click
        Select Case TC.SelectedIndex
            Case 0
                For Each Lvi As ListViewItem In LVfile.Items
                    Lvi.Checked = True
                Next
            Case 1
                For Each Lvi As ListViewItem In LVfolder.Items
                    Lvi.Checked = True
                Next
            Case 2
                For Each Lvi As ListViewItem In LVfilesame.Items
                    Lvi.Checked = True
                Next
            Case 3
                For Each Lvi As ListViewItem In LVshortcut.Items
                    Lvi.Checked = True
                Next
        End Select
    End Sub
    Private Sub Butselectnone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butselectnone.Click
        Select Case TC.SelectedIndex
            Case 0
                For Each Lvi As ListViewItem In LVfile.Items
                    Lvi.Checked = False
                Next
            Case 1
                For Each Lvi As ListViewItem In LVfolder.Items
                    Lvi.Checked = False
                Next
            Case 2
                For Each Lvi As ListViewItem In LVfilesame.Items
                    Lvi.Checked = False
                Next
            Case 3
                For Each Lvi As ListViewItem In LVshortcut.Items
                    Lvi.Checked = False
                Next
        End Select
    End Sub
    ''' <summary>
    ''' The folder tab needs delfolder because its rows are directories; the other three lists hold
    ''' file paths.
    ''' </summary>
    Private Sub Butdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdel.Click
        Select Case TC.SelectedIndex
            Case 0 : delfile(LVfile)
            Case 1 : delfolder()
            Case 2 : delfile(LVfilesame)
            Case 3 : delfile(LVshortcut)
        End Select
    End Sub
    ''' <summary>
    ''' Only the first selected row is opened, through browse.
    ''' </summary>
    Private Sub Butopenfolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butopenfolder.Click
        Select Case TC.SelectedIndex
            Case 0
                If LVfile.SelectedItems.Count > 0 Then
                    browse(LVfile.SelectedItems(0).Text)
                End If
            Case 1
                If LVfolder.SelectedItems.Count > 0 Then
                    browse(LVfolder.SelectedItems(0).Text)
                End If
            Case 2
                If LVfilesame.SelectedItems.Count > 0 Then
                    browse(LVfilesame.SelectedItems(0).Text)
                End If
            Case 3
                If LVshortcut.SelectedItems.Count > 0 Then
                    browse(LVshortcut.SelectedItems(0).Text)
                End If
        End Select
    End Sub
    Private Sub Butoption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butoption.Click
        CleanOption.ShowDialog()
    End Sub
    Private Sub Butscan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butscan.Click
        ' Index 4 is the tab with no result list, so Scan does nothing there.
        If TC.SelectedIndex > 3 Then Exit Sub
        ' The options are snapshotted here, on the UI thread, before the thread that reads them
        ' exists.
        detectoption()
        ' Scan stays disabled until stopthread re-enables it, at the end of the scan or on Stop,
        ' so only one scan runs at a time.
        Butscan.Enabled = False
        Butstop.Enabled = True
        Select Case TC.SelectedIndex
            ' A new thread is made for each scan, since a started Thread cannot be restarted.
            Case 0 : scanthread = New Thread(AddressOf scanfile)
            Case 1 : scanthread = New Thread(AddressOf scanfolder)
            Case 2 : scanthread = New Thread(AddressOf scanfilesame)
            Case 3 : scanthread = New Thread(AddressOf scanshortcut)
        End Select
        scanthread.Start()
    End Sub
#End Region
#Region "del"
    Public Sub delfile(ByVal LV As ListView)
        ' RB1 deletes outright, RB2 sends to the Recycle Bin, and anything else moves the item to
        ' the folder set in the options. A copy of the items is walked, as Remove shifts Mono's list.
        If CleanOption.RB1.Checked Then
            For Each Lvi As ListViewItem In LV.Items.Cast(Of ListViewItem).ToArray
                If Lvi.Checked Then
                    Try
                        File.Delete(Lvi.Text)
                        Lvi.Remove()
                    Catch : End Try
                End If
            Next
        ElseIf CleanOption.RB2.Checked Then
            For Each Lvi As ListViewItem In LV.Items.Cast(Of ListViewItem).ToArray
                If Lvi.Checked Then
                    Try
                        FileIO.FileSystem.DeleteFile(Lvi.Text, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                        Lvi.Remove()
                    Catch : End Try
                End If
            Next
        Else
            ' In move mode the target is the folder from the options plus the file's own name,
            ' with overwrite on. Two checked files with the same name, such as C:\x\a.log and
            ' D:\y\a.log, end as one a.log, holding the one moved last.
            Dim tenfolder As String = CleanOption.TBdeltofolder.Text
            For Each Lvi As ListViewItem In LV.Items.Cast(Of ListViewItem).ToArray
                If Lvi.Checked Then
                    Try
                        My.Computer.FileSystem.MoveFile(Lvi.Text, tenfolder & "\" & My.Computer.FileSystem.GetName(Lvi.Text), True)
                        Lvi.Remove()
                    Catch : End Try
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Deletes, recycles or moves the checked folders following the same three options as delfile.
    ''' Only the Recycle Bin mode reports a failure in a message box; the other two leave a failed
    ''' row in place silently.
    ''' </summary>
    Public Sub delfolder()
        If CleanOption.RB1.Checked Then
            For Each Lvi As ListViewItem In LVfolder.Items.Cast(Of ListViewItem).ToArray
                If Lvi.Checked Then
                    Try
                        My.Computer.FileSystem.DeleteDirectory(Lvi.Text, FileIO.DeleteDirectoryOption.DeleteAllContents)
                        Lvi.Remove()
                    Catch : End Try
                End If
            Next
        ElseIf CleanOption.RB2.Checked Then
            For Each Lvi As ListViewItem In LVfolder.Items.Cast(Of ListViewItem).ToArray
                If Lvi.Checked Then
                    Try
                        My.Computer.FileSystem.DeleteDirectory(Lvi.Text, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                        Lvi.Remove()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Next
        Else
            Dim tenfolder As String = CleanOption.TBdeltofolder.Text
            For Each Lvi As ListViewItem In LVfolder.Items.Cast(Of ListViewItem).ToArray
                If Lvi.Checked Then
                    Try
                        ' Moving with overwrite on merges into a folder of the same name that
                        ' already exists in the target.
                        My.Computer.FileSystem.MoveDirectory(Lvi.Text, tenfolder & "\" & My.Computer.FileSystem.GetName(Lvi.Text), True)
                        Lvi.Remove()
                    Catch : End Try
                End If
            Next
        End If
    End Sub
#End Region
#Region "scanfile"
    ''' <summary>
    ''' Runs on scanthread. It clears the list, scans either each checked drive or each checked tree
    ''' folder, then sums the sizes and shows the total. With zerofile on, scanjunkzerofile also
    ''' picks up empty files of any type.
    ''' </summary>
    Public Sub scanfile()
        invokeui(Sub() LVfile.Items.Clear())
        invokeui(Sub() Lbscanfile.Text = str(1).Replace("{0}", LVfile.Items.Count))
        Select Case TCfolder.SelectedIndex
            Case 0
                For Each Lvi As ListViewItem In LVdrive.CheckedItems
                    If Not zerofile Then
                        ' For a row "(C:) Data", Substring(1, 2) gives "C:" and GetDirectoryRoot
                        ' turns it into "C:\".
                        scanjunkfile(Directory.GetDirectoryRoot(Lvi.Text.Substring(1, 2)))
                    Else
                        scanjunkzerofile(Directory.GetDirectoryRoot(Lvi.Text.Substring(1, 2)))
                    End If
                Next
            Case 1
                ' A copy of nodes is walked, as the tree can still be checked while the scan runs.
                For Each node As TreeNode In nodes.ToArray
                    If Not zerofile Then
                        ' FullPath of a child of a drive node is "C:\\Windows", since the root
                        ' text ends in "\"; the Replace gives "C:\Windows".
                        scanjunkfile(node.FullPath.Replace("\\", "\"))
                    Else
                        scanjunkzerofile(node.FullPath.Replace("\\", "\"))
                    End If
                Next
        End Select
        ' The size column is text and is converted to Long as it is added; for example rows of 10
        ' and 2048 bytes give 2058.
        Dim sum As Long
        For Each lvi As ListViewItem In LVfile.Items
            sum += lvi.SubItems(1).Text
        Next
        invokeui(Sub() Lbscanfile.Text = str(2).Replace("{0}", LVfile.Items.Count).Replace("{1}", sum))
        ' Resets the buttons and then aborts this same thread, so nothing after this call runs.
        stopthread()
    End Sub
    ''' <summary>
    ''' Searches depth first. A file is listed when its name matches a junk pattern and isstrofile
    ''' does not exclude it. One Try covers the whole folder, so an error in listing, reading
    ''' attributes or sizing stops the rest of that folder and all of its subfolders.
    ''' </summary>
    Public Sub scanjunkfile(ByVal path As String)
        'file rac>0byte | file 0 byte | file khac
        If Not isskippedfolder(path) Then
            Try
                For Each a As String In Directory.GetFiles(path)
                    If isjunk(IO.Path.GetFileName(a)) AndAlso Not isstrofile(a) Then
                        invokeui(Sub() LVfile.Items.Add(a).SubItems.Add(My.Computer.FileSystem.GetFileInfo(a).Length))
                        invokeui(Sub() Lbscanfile.Text = str(1).Replace("{0}", LVfile.Items.Count))
                    End If
                Next
                For Each a As String In Directory.GetDirectories(path)
                    scanjunkfile(a)
                Next
            Catch : End Try
        End If
    End Sub
    ''' <summary>
    ''' Works like scanjunkfile, but a file that matches no pattern is still listed, with size 0,
    ''' when its length is 0. A pattern match keeps its real size, even 0, and is never listed
    ''' twice.
    ''' </summary>
    Public Sub scanjunkzerofile(ByVal path As String)
        'file rac>0byte | file 0 byte | file khac
        If Not isskippedfolder(path) Then
            Try
                For Each a As String In Directory.GetFiles(path)
                    If isjunk(IO.Path.GetFileName(a)) Then
                        If Not isstrofile(a) Then
                            invokeui(Sub() LVfile.Items.Add(a).SubItems.Add(My.Computer.FileSystem.GetFileInfo(a).Length))
                            invokeui(Sub() Lbscanfile.Text = str(1).Replace("{0}", LVfile.Items.Count))
                        End If
                    ElseIf zerofile AndAlso Not isstrofile(a) AndAlso My.Computer.FileSystem.GetFileInfo(a).Length = 0 Then
                        invokeui(Sub() LVfile.Items.Add(a).SubItems.Add(0))
                        invokeui(Sub() Lbscanfile.Text = str(1).Replace("{0}", LVfile.Items.Count))
                    End If
                Next
                For Each a As String In Directory.GetDirectories(path)
                    scanjunkzerofile(a)
                Next
            Catch : End Try
        End If
    End Sub
#End Region
#Region "scanfolder"
    ''' <summary>
    ''' RBemptyfolder picks leaf folders that hold nothing; otherwise it picks folders with no file
    ''' anywhere beneath them. When either sysfile or rofile is on, the "normal" variants are used;
    ''' they test each folder's own attributes with isstrodir. In the other branch both flags are
    ''' off, so the attribute test passes every folder.
    ''' </summary>
    Public Sub scanfolder()
        invokeui(Sub() LVfolder.Items.Clear())
        invokeui(Sub() Lbscanfolder.Text = str(1).Replace("{0}", LVfolder.Items.Count))
        If RBemptyfolder.Checked Then
            Select Case TCfolder.SelectedIndex
                Case 0
                    For Each Lvi As ListViewItem In LVdrive.CheckedItems
                        If sysfile Or rofile Then
                            findnormalemptyfolder(Directory.GetDirectoryRoot(Lvi.Text.Substring(1, 2)))
                        Else
                            findemptyfolder(Directory.GetDirectoryRoot(Lvi.Text.Substring(1, 2)))
                        End If
                    Next
                Case 1
                    For Each node As TreeNode In nodes.ToArray
                        If sysfile Or rofile Then
                            findnormalemptyfolder(node.FullPath.Replace("\\", "\"))
                        Else
                            findemptyfolder(node.FullPath.Replace("\\", "\"))
                        End If
                    Next
            End Select
        Else
            Select Case TCfolder.SelectedIndex
                Case 0
                    For Each Lvi As ListViewItem In LVdrive.CheckedItems
                        If sysfile Or rofile Then
                            findnormalzerofolder(Directory.GetDirectoryRoot(Lvi.Text.Substring(1, 2)))
                        Else
                            findzerofolder(Directory.GetDirectoryRoot(Lvi.Text.Substring(1, 2)))
                        End If
                    Next
                Case 1
                    For Each node As TreeNode In nodes.ToArray
                        If sysfile Or rofile Then
                            findnormalzerofolder(node.FullPath.Replace("\\", "\"))
                        Else
                            findzerofolder(node.FullPath.Replace("\\", "\"))
                        End If
                    Next
            End Select
        End If
        invokeui(Sub() Lbscanfolder.Text = str(3).Replace("{0}", LVfolder.Items.Count))
        stopthread()
    End Sub
    ''' <summary>
    ''' Lists a child only when it has no subfolders and no files. A child with subfolders is
    ''' searched deeper, and a child with files only is neither listed nor entered. So a\b, being
    ''' empty, is listed, while a, which holds only b, is not; a shows up in a later scan once b is
    ''' gone.
    ''' </summary>
    Public Sub findemptyfolder(ByVal path As String)
        If Not isstrofile(path) AndAlso Not isskippedfolder(path) Then
            Try
                For Each a As String In Directory.GetDirectories(path)
                    ' A child that cannot be read is passed over, and its siblings are still
                    ' searched.
                    Try
                        If Directory.GetDirectories(a).Length = 0 Then
                            If Directory.GetFiles(a).Length = 0 Then
                                invokeui(Sub() LVfolder.Items.Add(a))
                                invokeui(Sub() Lbscanfolder.Text = str(1).Replace("{0}", LVfolder.Items.Count))
                            End If
                        Else
                            findemptyfolder(a)
                        End If
                    Catch : End Try
                Next
            Catch : End Try
        End If
    End Sub
    ''' <summary>
    ''' Same rule as findemptyfolder, but the folders being searched are tested by their own
    ''' attributes through isstrodir, so a system or read-only folder is neither searched nor listed
    ''' beneath.
    ''' </summary>
    Public Sub findnormalemptyfolder(ByVal path As String)
        If Not isstrodir(path) AndAlso Not isskippedfolder(path) Then
            Try
                For Each a As String In Directory.GetDirectories(path)
                    Try
                        If Directory.GetDirectories(a).Length = 0 Then
                            If Directory.GetFiles(a).Length = 0 Then
                                invokeui(Sub() LVfolder.Items.Add(a))
                                invokeui(Sub() Lbscanfolder.Text = str(1).Replace("{0}", LVfolder.Items.Count))
                            End If
                        Else
                            findnormalemptyfolder(a)
                        End If
                    Catch : End Try
                Next
            Catch : End Try
        End If
    End Sub
    ''' <summary>
    ''' A child with no files at any depth is listed once and not entered. A tree a\b\c that holds
    ''' only folders therefore yields a alone. A child whose recursive listing fails is skipped, and
    ''' its siblings are still checked.
    ''' </summary>
    Public Sub findzerofolder(ByVal path As String)
        If Not isskippedfolder(path) Then
            Try
                For Each a As String In Directory.GetDirectories(path)
                    Try
                        If Directory.GetFiles(a, "*", SearchOption.AllDirectories).Length = 0 Then
                            invokeui(Sub() LVfolder.Items.Add(a))
                            invokeui(Sub() Lbscanfolder.Text = str(1).Replace("{0}", LVfolder.Items.Count))
                        Else
                            findzerofolder(a)
                        End If
                    Catch : End Try
                Next
            Catch : End Try
        End If
    End Sub
    ''' <summary>
    ''' The file-free rule of findzerofolder, with the folder attribute test of
    ''' findnormalemptyfolder added for each folder being searched.
    ''' </summary>
    Public Sub findnormalzerofolder(ByVal path As String)
        If Not isstrodir(path) AndAlso Not isskippedfolder(path) Then
            Try
                For Each a As String In Directory.GetDirectories(path)
                    Try
                        If Directory.GetFiles(a, "*", SearchOption.AllDirectories).Length = 0 Then
                            invokeui(Sub() LVfolder.Items.Add(a))
                            invokeui(Sub() Lbscanfolder.Text = str(1).Replace("{0}", LVfolder.Items.Count))
                        Else
                            findnormalzerofolder(a)
                        End If
                    Catch : End Try
                Next
            Catch : End Try
        End If
    End Sub
#End Region
#Region "scanfilesame"
    ''' <summary>
    ''' Runs on scanthread. It first collects candidate paths into list1: every file, every file
    ''' except the skipped names, or only the common extensions. It then groups them by name and
    ''' size, by name only, or by size only. Each group is written as consecutive rows with one
    ''' background color, and the colors alternate between groups. With neither dupname nor dupsize
    ''' set, nothing is listed.
    ''' </summary>
    Public Sub scanfilesame()
        invokeui(Sub() LVfilesame.Items.Clear())
        invokeui(Sub() Lbscanfilesame.Text = str(4))
        Dim list1 As New List(Of String)
        Dim list2 As New List(Of String)
        Dim list3 As New List(Of String)
        Select Case TCfolder.SelectedIndex
            Case 0
                For Each Lvidrive As ListViewItem In LVdrive.CheckedItems
                    If dupall Then
                        If dupskip Then
                            getallfileskip(Directory.GetDirectoryRoot(Lvidrive.Text.Substring(1, 2)), list1)
                        Else
                            getallfile(Directory.GetDirectoryRoot(Lvidrive.Text.Substring(1, 2)), list1)
                        End If
                    Else
                        getallfilecommon(Directory.GetDirectoryRoot(Lvidrive.Text.Substring(1, 2)), list1)
                    End If
                Next
            Case 1
                For Each node As TreeNode In nodes.ToArray
                    If dupall Then
                        If dupskip Then
                            getallfileskip(node.FullPath.Replace("\\", "\"), list1)
                        Else
                            getallfile(node.FullPath.Replace("\\", "\"), list1)
                        End If
                    Else
                        getallfilecommon(node.FullPath.Replace("\\", "\"), list1)
                    End If
                Next
        End Select
        ' The list was cleared at the start and nothing is added while collecting, so this shows a
        ' count of 0 before grouping begins.
        invokeui(Sub() Lbscanfilesame.Text = str(1).Replace("{0}", LVfilesame.Items.Count))
        Dim setcolor As Color = Color.LightGreen
        Dim file As String
        Dim Lvi As ListViewItem
        Dim i As Integer
        Dim vitri As List(Of Integer)
        If dupname And dupsize Then
            For Each file In list1
                list2.Add(Path.GetFileName(file))
            Next
            'list goc la list 1
            Dim listpam2 As New List(Of String)
            ' First pass: every path whose name occurs more than once goes into listpam2. For
            ' names a, b, a, a, the 1st, 3rd and 4th paths are kept.
            ' list1 and list2 shrink together until both are empty.
            While list1.Count > 0
                Dim ch As String = list2(0)
                Dim vitri2 As New List(Of Integer)
                vitri2.Add(0)
                For i = 1 To list2.Count - 1
                    If ch = list2(i) Then
                        listpam2.Add(list1(i))
                        vitri2.Add(i)
                    End If
                Next
                ' The first path goes in after its matches, so for names a, b, a, a the order in
                ' listpam2 is path 3, path 4, path 1.
                If vitri2.Count > 1 Then listpam2.Add(list1(0))
                For i = vitri2.Count - 1 To 0 Step -1
                    list1.RemoveAt(vitri2(i))
                    list2.RemoveAt(vitri2(i))
                Next
            End While
            ' list2 is empty once the first pass ends, so it is refilled in step with the new
            ' list1, and list3 gets each file's length at the same index.
            list1 = listpam2
            For Each file In list1
                list2.Add(Path.GetFileName(file))
                list3.Add(My.Computer.FileSystem.GetFileInfo(file).Length)
            Next
            Dim co As Boolean
            Dim cell As Long
            'list1=file,list2=1,list3=1
            While list1.Count > 0
                cell = list3(0)
                co = False
                vitri = New List(Of Integer)
                For i = 1 To list1.Count - 1
                    If cell = list3(i) AndAlso list2(0) = list2(i) Then
                        co = True
                        ' Lvi is shared with the lambdas, and Invoke waits for each one, so the
                        ' row made here is the one that the next two calls size and color.
                        invokeui(Sub() Lvi = LVfilesame.Items.Add(list1(i)))
                        invokeui(Sub() Lvi.SubItems.Add(My.Computer.FileSystem.GetFileInfo(list1(i)).Length))
                        invokeui(Sub() Lvi.BackColor = setcolor)
                        vitri.Add(i)
                    End If
                Next
                If co Then
                    invokeui(Sub() Lvi = LVfilesame.Items.Add(list1(0)))
                    invokeui(Sub() Lvi.SubItems.Add(list3(0)))
                    invokeui(Sub() Lvi.BackColor = setcolor)
                    If setcolor = Color.LightGreen Then
                        setcolor = Color.SkyBlue
                    Else
                        setcolor = Color.LightGreen
                    End If
                    invokeui(Sub() Lbscanfilesame.Text = str(1).Replace("{0}", LVfilesame.Items.Count))
                    ' Matches are removed from the highest index down so the lower indices stay
                    ' valid. Every match index is above 0, so the first entry is still at 0 for
                    ' the removal that follows.
                    For i = vitri.Count - 1 To 0 Step -1
                        list1.RemoveAt(vitri(i))
                        list2.RemoveAt(vitri(i))
                        list3.RemoveAt(vitri(i))
                    Next
                End If
                list1.RemoveAt(0)
                list2.RemoveAt(0)
                list3.RemoveAt(0)
            End While
        End If
        '2
        'list goc la 1
        If dupname And (False = dupsize) Then
            For Each file In list1
                list2.Add(Path.GetFileName(file))
            Next
            Dim co As Boolean
            Dim cell As String
            While list1.Count > 0
                cell = list2(0)
                co = False
                vitri = New List(Of Integer)
                For i = 1 To list1.Count - 1
                    If cell = list2(i) Then
                        co = True
                        invokeui(Sub() Lvi = LVfilesame.Items.Add(list1(i)))
                        invokeui(Sub() Lvi.SubItems.Add(My.Computer.FileSystem.GetFileInfo(list1(i)).Length))
                        invokeui(Sub() Lvi.BackColor = setcolor)
                        vitri.Add(i)
                    End If
                Next
                If co Then
                    invokeui(Sub() Lvi = LVfilesame.Items.Add(list1(0)))
                    invokeui(Sub() Lvi.SubItems.Add(My.Computer.FileSystem.GetFileInfo(list1(0)).Length))
                    invokeui(Sub() Lvi.BackColor = setcolor)
                    If setcolor = Color.LightGreen Then
                        setcolor = Color.SkyBlue
                    Else
                        setcolor = Color.LightGreen
                    End If
                    invokeui(Sub() Lbscanfilesame.Text = str(1).Replace("{0}", LVfilesame.Items.Count))
                    For i = vitri.Count - 1 To 0 Step -1
                        list1.RemoveAt(vitri(i))
                        list2.RemoveAt(vitri(i))
                    Next
                End If
                list1.RemoveAt(0)
                list2.RemoveAt(0)
            End While
        End If
        '3
        'list goc la 1
        If Not dupname And dupsize Then
            For Each file In list1
                list3.Add(My.Computer.FileSystem.GetFileInfo(file).Length)
            Next
            Dim co As Boolean
            Dim cell As Long
            While list1.Count > 0
                cell = My.Computer.FileSystem.GetFileInfo(list1(0)).Length
                co = False
                vitri = New List(Of Integer)
                For i = 1 To list1.Count - 1
                    If cell = list3(i) Then
                        co = True
                        invokeui(Sub() Lvi = LVfilesame.Items.Add(list1(i)))
                        invokeui(Sub() Lvi.SubItems.Add(list3(i)))
                        invokeui(Sub() Lvi.BackColor = setcolor)
                        vitri.Add(i)
                    End If
                Next
                If co Then
                    invokeui(Sub() Lvi = LVfilesame.Items.Add(list1(0)))
                    invokeui(Sub() Lvi.SubItems.Add(list3(0)))
                    invokeui(Sub() Lvi.BackColor = setcolor)
                    If setcolor = Color.LightGreen Then
                        setcolor = Color.SkyBlue
                    Else
                        setcolor = Color.LightGreen
                    End If
                    invokeui(Sub() Lbscanfilesame.Text = str(1).Replace("{0}", LVfilesame.Items.Count))
                    For i = vitri.Count - 1 To 0 Step -1
                        list1.RemoveAt(vitri(i))
                        list3.RemoveAt(vitri(i))
                    Next
                End If
                list1.RemoveAt(0)
                list3.RemoveAt(0)
            End While
        End If
        ' Sums the size column of every duplicate row, including the first file of each group.
        Dim sum As Long
        For Each Lvi In LVfilesame.Items
            sum += Lvi.SubItems(1).Text
        Next
        invokeui(Sub() Lbscanfilesame.Text = str(2).Replace("{0}", LVfilesame.Items.Count).Replace("{1}", sum))
        stopthread()
    End Sub
    ''' <summary>
    ''' Adds every file under path that isstrofile does not exclude, searching depth first. An error
    ''' in one folder drops that folder and all of its subfolders.
    ''' </summary>
    Public Sub getallfile(ByVal path As String, ByRef list As List(Of String))
        If Not isskippedfolder(path) Then
            Try
                For Each file As String In Directory.GetFiles(path)
                    If Not isstrofile(file) Then
                        list.Add(file)
                    End If
                Next
                For Each dir As String In Directory.GetDirectories(path)
                    getallfile(dir, list)
                Next
            Catch : End Try
        End If
    End Sub
    Public Sub getallfileskip(ByVal path As String, ByRef list As List(Of String))
        If Not isskippedfolder(path) Then
            Try
                For Each file As String In Directory.GetFiles(path)
                    ' Also leaves out files whose names are in the skipped list.
                    If Not isstrofile(file) And Not isskippedfile(file) Then
                        list.Add(file)
                    End If
                Next
                For Each dir As String In Directory.GetDirectories(path)
                    getallfileskip(dir, list)
                Next
            Catch : End Try
        End If
    End Sub
    ''' <summary>
    ''' Keeps only files whose extension is in commonfile.
    ''' </summary>
    Public Sub getallfilecommon(ByVal path As String, ByRef list As List(Of String))
        If Not isskippedfolder(path) Then
            Try
                For Each file As String In Directory.GetFiles(path)
                    If iscommonfile(file) AndAlso Not isstrofile(file) Then
                        list.Add(file)
                    End If
                Next
                For Each dir As String In Directory.GetDirectories(path)
                    getallfilecommon(dir, list)
                Next
            Catch : End Try
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Uses the Like operator, with both sides lowercased, so the patterns accept *, ? and #. For
    ''' example "~a.tmp" matches "*.tmp". With no match, or an empty filetype, the function ends
    ''' without a Return and gives the Boolean default, False.
    ''' </summary>
    Public Function isjunk(ByVal filename As String) As Boolean
        For Each a As String In filetype
            If filename.ToLower Like a.ToLower Then
                Return True
            End If
        Next
    End Function
    ''' <summary>
    ''' For "Photo.JPG" the extension becomes ".jpg", which matches an entry ".jpg". With no match
    ''' it gives False.
    ''' </summary>
    Public Function iscommonfile(ByVal filename As String) As Boolean
        Dim s As String = Path.GetExtension(filename).ToLower
        For Each a As String In commonfile
            If s = a Then
                Return True
            End If
        Next
    End Function
    ''' <summary>
    ''' A plain substring test: an entry "\temp" matches "c:\temp", "c:\tempfiles" and
    ''' "d:\x\temp\y". When skipfolder is empty, the function gives False.
    ''' </summary>
    Public Function isskippedfolder(ByVal foldername As String) As Boolean
        ' Under Mono a folder from the tree comes as "\tmp\a/b", so both sides use "\".
        foldername = foldername.ToLower.Replace("/", "\")
        For Each a As String In skipfolder
            If foldername.Contains(a) Then
                Return True
            End If
        Next
    End Function
    ''' <summary>
    ''' Tests the names in the attribute set's text, such as "ReadOnly, Archive". With both flags
    ''' off, the disk is never touched. If the file is missing, GetAttributes throws, and the
    ''' caller's Try handles it.
    ''' </summary>
    Public Function isstrofile(ByVal file As String) As Boolean
        If sysfile Then
            If (IO.File.GetAttributes(file).ToString.Contains("System")) Then
                Return True
            End If
        End If
        If rofile Then
            If (IO.File.GetAttributes(file).ToString.Contains("ReadOnly")) Then
                Return True
            End If
        End If
    End Function
    ''' <summary>
    ''' The folder version of isstrofile, reading the attributes from DirectoryInfo.
    ''' </summary>
    Public Function isstrodir(ByVal dir As String) As Boolean
        If sysfile Then
            If My.Computer.FileSystem.GetDirectoryInfo(dir).Attributes.ToString.Contains("System") Then
                Return True
            End If
        End If
        If rofile Then
            If My.Computer.FileSystem.GetDirectoryInfo(dir).Attributes.ToString.Contains("ReadOnly") Then
                Return True
            End If
        End If
    End Function
    ''' <summary>
    ''' Only the name is compared, so a skipped name matches in any folder.
    ''' </summary>
    Public Function isskippedfile(ByVal file As String) As Boolean
        file = Path.GetFileName(file).ToLower
        For Each a As String In skippedfile
            If file = a Then
                Return True
            End If
        Next
    End Function
    ''' <summary>
    ''' Runs on the UI thread, so it aborts the scan thread from outside; rows already added stay in
    ''' the list.
    ''' </summary>
    Private Sub Butstop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butstop.Click
        stopthread()
    End Sub
    ''' <summary>
    ''' Called both from Stop on the UI thread and from the end of every scan on scanthread, so the
    ''' button changes go through invokeui. When called from the scan itself, Abort ends the calling
    ''' thread.
    ''' </summary>
    Public Sub stopthread()
        invokeui(Sub() Butstop.Enabled = False)
        invokeui(Sub() Butscan.Enabled = True)
        scanthread.Abort()
    End Sub
    ''' <summary>
    ''' Runs a change to the window's controls on the window's thread. The scan thread waits for
    ''' it, so the sums at the end of a scan read the whole list.
    ''' </summary>
    Public Sub invokeui(ByVal change As MethodInvoker)
        If InvokeRequired Then
            Invoke(change)
        Else
            change()
        End If
    End Sub
    ''' <summary>
    ''' The parameterless overload is the thread entry point; it picks the targets the same way as
    ''' the other scans and hands each root to the recursive overload.
    ''' </summary>
    Public Sub scanshortcut()
        invokeui(Sub() LVshortcut.Items.Clear())
        invokeui(Sub() Lbshortcut.Text = str(1).Replace("{0}", LVshortcut.Items.Count))
        Select Case TCfolder.SelectedIndex
            Case 0
                For Each Lvi As ListViewItem In LVdrive.CheckedItems
                    scanshortcut(Directory.GetDirectoryRoot(Lvi.Text.Substring(1, 2)))
                Next
            Case 1
                For Each node As TreeNode In nodes.ToArray
                    scanshortcut(node.FullPath.Replace("\\", "\"))
                Next
        End Select
        invokeui(Sub() Lbshortcut.Text = str(5).Replace("{0}", LVshortcut.Items.Count))
        stopthread()
    End Sub
    ''' <summary>
    ''' Only .lnk files are read. A shortcut is listed when getshortcut returns a non-empty target
    ''' and neither a file nor a folder exists at it, so a shortcut with an empty target is never
    ''' listed. An error stops the rest of the folder and its subfolders.
    ''' </summary>
    Public Sub scanshortcut(ByVal path As String)
        If Not isskippedfolder(path) Then
            Try
                Dim path2 As String
                For Each file As String In Directory.GetFiles(path, "*.lnk")
                    path2 = getshortcut(file)
                    If path2.Length > 0 AndAlso (Not IO.File.Exists(path2) And Not Directory.Exists(path2)) Then
                        invokeui(Sub() LVshortcut.Items.Add(file).SubItems.Add(path2))
                        invokeui(Sub() Lbshortcut.Text = str(1).Replace("{0}", LVshortcut.Items.Count))
                    End If
                Next
                For Each dir As String In Directory.GetDirectories(path)
                    scanshortcut(dir)
                Next
            Catch : End Try
        End If
    End Sub
End Class
