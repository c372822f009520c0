' Loads and saves cleanup settings, moving them between the current user's registry key and this
' form's controls. detect clears the three list views and reads each value from the registry,
' writing a default first when the value is missing or empty. It parses entries shaped like
' pattern:description=checked into list rows. Butsave_Click rebuilds the same semicolon-separated
' formats from the controls and writes them back. Butdefault_Click deletes four values so that
' detect restores their defaults, and closing the form also calls detect, so unsaved edits are
' thrown away.
Imports Microsoft.Win32

Public Class CleanOption
    ''' <summary>
    ''' Holds the three option checkboxes in a fixed order that must match the positions of the
    ''' booleans in CleanupOtherOption, because detect and Butsave_Click both walk it by index and
    ''' reach .checked through late binding.
    ''' </summary>
    Public listotheroption As New List(Of Object)
    ''' <summary>
    ''' Opened, or created if absent, once when the form object is built, and shared by every read
    ''' and write below.
    ''' </summary>
    Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VELDEDEX\RegToy")

    ''' <summary>
    ''' Clearing the lists and listotheroption first keeps repeated calls from duplicating rows or
    ''' appending the checkboxes again.
    ''' </summary>
    Sub detect()
        listotheroption.Clear()
        LVskipfolder.Items.Clear()
        LVfiletype.Items.Clear()
        LVdupfile.Items.Clear()

        Dim filetype As String = key.GetValue("CleanupFileType", "") 'extension and description , check ?
        Dim a As String()
        Dim index, index2 As Integer
        Dim lvi As ListViewItem
        If filetype = "" Then
            filetype = "*.tmp:Temporary file=True;*.temp:Temporary file=True;*.??$:Temporary file=True;*.??~:Temporary file=True;*.?~?:Temporary file=True;*.___:Temporary file=True;*.$$$:Temporary file=True;*.@@@:Temporary file=True;*.^*:Temporary file=True;*._dd:Temporary file=True;*.~*:Temporary file=True;~*.*:Temporary file=True;*._mp:Temporary file=True;*.~mp:Temporary file=True;*.syd:Temporary file=True;*.$db:Temporary file=True;*.db$:Temporary file=True;file????._dd:Temporary file=True;*.ftg:Temporary file of help=True;*.fts:Temporary file of help=True;*.gid:Temporary file of help=True;mscreate.dir:Setting temp file=True;twain???.mtx:TWAIN Temporary file=True;*.chk:Recover file for lost cluster=True;chklist.*:Recover file for lost cluster=True;*.#Res:Transfered to PC Temp file of Mac Photoshop=True;*.old:Old backup file=True;*.wbk:Backup file of word=True;*.xlk:Backup file of Excel=True;*.cdr_:Backup file of Corel DRAW=True;suhdlog.dat:Windows diagnostic file=True;scandisk.log:Scan disk log file=True;file_id.diz:Description of Shareware=True;*.err:Error file=True;0???????.nch:Temporary cached newsgroup data=True;Thumbs.db:Cache thumbnails file=True;*.bak:Backup file=False;*.dmp:Memory dump=True;system.1st:Windows diagnostic Registry file=True"
            key.SetValue("CleanupFileType", filetype)
        End If
        ' Each entry is split at its first ":" and first "=". For example, "*.tmp:Temporary
        ' file=True" gives the row text "*.tmp", the description "Temporary file" and checked
        ' True.
        For Each s As String In filetype.Split(New Char() {";"c}) 'Put filetype into listview
            index = s.IndexOf(":")
            index2 = s.IndexOf("=")
            lvi = LVfiletype.Items.Add(s.Substring(0, index))
            lvi.SubItems.Add(s.Substring(index + 1, index2 - index - 1))
            lvi.Checked = CBool(s.Substring(index2 + 1))
        Next

        ' Skip folders have no default, so an empty value simply leaves the list empty.
        filetype = key.GetValue("CleanupSkipFolder", "")
        If filetype <> "" Then
            For Each s As String In filetype.Split(New Char() {";"c}) 'Put skip folders into listview
                LVskipfolder.Items.Add(s)
            Next
        End If
        filetype = key.GetValue("CleanupOtherOption", "")
        If filetype = "" Then
            filetype = "False;False;False"
            key.SetValue("CleanupOtherOption", filetype)
        End If
        a = filetype.Split(New Char() {";"c})
        listotheroption.Add(CBzerofile)
        listotheroption.Add(CBsysfile)
        listotheroption.Add(CBrofile)
        ' The stored strings convert to Boolean through late binding, so "False;True;False" maps
        ' in order to CBzerofile, CBsysfile and CBrofile.
        For i As Integer = 0 To a.Length - 1
            listotheroption.Item(i).checked = a(i) 'CB of CleanupOption
        Next

        filetype = key.GetValue("CleanupDeleteType", "")
        If filetype = "" Then
            filetype = "2"
            key.SetValue("CleanupDeleteType", filetype)
        End If
        ' "1" and "2" select RB1 and RB2. Any other text is taken as a target folder path, so it
        ' selects RB3 and fills TBdeltofolder.
        Select Case filetype
            Case "1" : RB1.Checked = True
            Case "2" : RB2.Checked = True
            Case Else : RB3.Checked = True : TBdeltofolder.Text = filetype
        End Select
        ' The "RTnothing" sentinel tells a missing value apart from a stored empty one, so a
        ' skip-file list that was deliberately emptied is not reset. The default is written by
        ' full path to the same key that key points at.
        filetype = key.GetValue("CleanupSkipfile", "RTnothing")
        If filetype = "RTnothing" Then
            Registry.SetValue("HKEY_CURRENT_USER\Software\VELDEDEX\RegToy", "CleanupSkipfile", "desktop.ini;ntuser.dat;install.log;thumbs.db")
        End If

        ' The same sentinel is used here, so only an absent value gets the default list.
        filetype = key.GetValue("CleanupDuplicateFile", "RTnothing")
        If filetype = "RTnothing" Then
            filetype = ".jpg:Image file=true;.jpeg:Image file=true;.bmp:Image file=true;.gif:Image file=true;.png:Image file=true;.tif:Image file=true;.mp3:Audio file=true;.ogg:Audio file=true;.wma:Audio file=true;.wav:Audio file=true;.mid:Audio file=true;.mpg:Video file=true;.mpeg:Video file=true;.avi:Video file=true;.wmv:Video file=true;.rm:Video file=true;.asf:Video file=true;.ts:Video file=true;.pdf:Acrobat document=true;.rtf:Rich text format=true;.doc:Word document=true;.xml:Excel file=true;.ptt:PowerPoint file=true;.mdb:Access file=true;.txt:Text file=true;.zip:Compressed file=true;.rar:Compressed file=true;.cab:Compressed file=true;.exe:Executable file=true;.dll:Dynamic Link Library file=true;.ocx:ActiveX Control=true;.dat:Data file=true"
            key.SetValue("CleanupDuplicateFile", filetype)
        End If

        Dim icon As Icon
        ' RemoveEmptyEntries makes a saved empty list produce no rows instead of one unparsable
        ' entry.
        For Each s As String In filetype.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries) 'Put filetype into listview
            index = s.IndexOf(":")
            index2 = s.IndexOf("=")
            lvi = LVdupfile.Items.Add(s.Substring(0, index))
            lvi.SubItems.Add(s.Substring(index + 1, index2 - index - 1))
            lvi.Checked = CBool(s.Substring(index2 + 1))

            ' When an icon is returned, it is stored in IL under the extension text, which then
            ' serves as the row's ImageKey.
            icon = geticonfromextension(lvi.Text)
            If Not icon Is Nothing Then
                IL.Images.Add(lvi.Text, icon)
                lvi.ImageKey = lvi.Text
            End If
        Next
    End Sub
    ''' <summary>
    ''' The folder box and browse button are enabled only while RB3 is selected. Selecting RB3 with
    ''' an empty box proposes a CleanupBackup folder under the current directory.
    ''' </summary>
    Private Sub RB3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB3.CheckedChanged
        If RB3.Checked = True Then
            TBdeltofolder.Enabled = True
            Butdeltofolder.Enabled = True
            If TBdeltofolder.Text = "" Then TBdeltofolder.Text = My.Computer.FileSystem.CurrentDirectory & "\CleanupBackup"
        Else
            TBdeltofolder.Enabled = False
            Butdeltofolder.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Skip folders and skip files are kept. detect then sees the four deleted values as missing
    ''' and writes their defaults back.
    ''' </summary>
    Private Sub Butdefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdefault.Click
        key.DeleteValue("CleanupFileType", False)
        key.DeleteValue("CleanupOtherOption", False)
        key.DeleteValue("CleanupDeleteType", False)
        key.DeleteValue("CleanupDuplicateFile", False)

        detect()
    End Sub

    Private Sub Butfiletypeslall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butfiletypeslall.Click
        For Each lvi As ListViewItem In LVfiletype.Items
            lvi.Checked = True
        Next
    End Sub
    Private Sub Butfiletypeslnone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butfiletypeslnone.Click
        For Each lvi As ListViewItem In LVfiletype.Items
            lvi.Checked = False
        Next
    End Sub
    ''' <summary>
    ''' The new row gets an empty description so that SubItems(1) exists when Butsave_Click reads
    ''' it. An empty typename after the dialog closes adds nothing.
    ''' </summary>
    Private Sub Butaddfiletype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butaddfiletype.Click
        AddFileType.ShowDialog()

        If Not AddFileType.typename = "" Then
            Dim lvi As ListViewItem = LVfiletype.Items.Add(AddFileType.typename)
            lvi.Checked = True
            lvi.SubItems.Add("")
        End If
    End Sub
    Private Sub Butdelfiletype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdelfiletype.Click
        For Each lvsi As ListViewItem In LVfiletype.SelectedItems
            lvsi.Remove()
        Next
    End Sub
    Private Sub Butsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butsave.Click

        'File type
        Dim st As String = ""
        'extension and description , check ?
        For Each lvi As ListViewItem In LVfiletype.Items
            ' Concatenating a Boolean yields "True" or "False", the text that CBool parses back in
            ' detect. The trailing ";" is trimmed after the loop.
            st &= lvi.Text & ":" & lvi.SubItems(1).Text & "=" & lvi.Checked & ";"
        Next
        If st.EndsWith(";") Then st = st.Remove(st.Length - 1, 1)
        key.SetValue("CleanupFileType", st)

        'skip folder
        st = ""
        For Each lvi As ListViewItem In LVskipfolder.Items
            st &= lvi.Text & ";"
        Next
        If st.EndsWith(";") Then st = st.Remove(st.Length - 1, 1)
        key.SetValue("CleanupSkipFolder", st)

        'other option
        st = ""
        ' The order here follows listotheroption, so the saved positions line up with the
        ' index-based read in detect.
        For Each obj As Object In listotheroption
            st &= obj.checked & ";" 'CB of CleanupOption
        Next
        If st.EndsWith(";") Then st = st.Remove(st.Length - 1, 1)
        key.SetValue("CleanupOtherOption", st)

        'delete type
        If RB1.Checked = True Then
            key.SetValue("CleanupDeleteType", "1")
        ElseIf RB2.Checked = True Then
            key.SetValue("CleanupDeleteType", "2")
        ElseIf RB3.Checked = True Then
            ' An empty folder would read back as missing and reset to "2", so "2" is stored
            ' directly instead.
            If TBdeltofolder.Text = "" Then
                key.SetValue("CleanupDeleteType", "2")
            Else
                key.SetValue("CleanupDeleteType", TBdeltofolder.Text)
            End If
        End If

        ' The duplicate-file list is saved in the same pattern:description=checked format as the
        ' file types.
        st = ""
        For Each lvi As ListViewItem In LVdupfile.Items
            st &= lvi.Text & ":" & lvi.SubItems(1).Text & "=" & lvi.Checked & ";"
        Next
        If st.EndsWith(";") Then st = st.Remove(st.Length - 1, 1)
        key.SetValue("CleanupDuplicateFile", st)
    End Sub

    Private Sub Butdelskipfolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdelskipfolder.Click
        For Each lvsi As ListViewItem In LVskipfolder.SelectedItems
            lvsi.Remove()
        Next
    End Sub
    Private Sub Butaddskipfolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butaddskipfolder.Click
        ' Cancelling leaves the list unchanged. A non-cancel result with an empty path is also
        ' ignored.
        If FBD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim folder As String = FBD.SelectedPath

        If folder <> "" Then
            LVskipfolder.Items.Add(folder)
        End If
    End Sub
    ''' <summary>
    ''' Reloading from the registry discards any unsaved edits, so the form shows the stored
    ''' settings when it opens again.
    ''' </summary>
    Private Sub CleanOption_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        detect()

    End Sub
    Private Sub Butdeltofolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdeltofolder.Click
        ' Any result other than Cancel replaces the folder box with the chosen path.
        If FBD.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then TBdeltofolder.Text = FBD.SelectedPath
    End Sub
    Private Sub Butskipfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butskipfile.Click
        Skipfile.ShowDialog()
    End Sub
    ''' <summary>
    ''' Together with CB2_CheckedChanged, keeps at least one of CB1 and CB2 checked by rechecking
    ''' the other when the last one is cleared. EP flags CB2 with "!" while only CB2 is checked.
    ''' </summary>
    Private Sub CB1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB1.CheckedChanged
        If CB1.Checked = False AndAlso CB2.Checked = False Then
            CB2.Checked = True
        End If

        If CB1.Checked = False And CB2.Checked = True Then
            EP.SetError(CB2, "!")
        Else
            EP.Clear()
        End If
    End Sub
    Private Sub CB2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB2.CheckedChanged
        ' Rechecking CB1 here raises CB1_CheckedChanged, which then clears the error marker.
        If CB2.Checked = False AndAlso CB1.Checked = False Then
            CB1.Checked = True
        End If
    End Sub

    Private Sub Butdeldupfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdeldupfile.Click
        For Each lvsi As ListViewItem In LVdupfile.SelectedItems
            lvsi.Remove()
        Next
    End Sub
    ''' <summary>
    ''' Uses the same AddFileType dialog as the file-type list, and gives the new row an empty
    ''' description so that saving can read SubItems(1).
    ''' </summary>
    Private Sub Butadddupfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butadddupfile.Click
        AddFileType.ShowDialog()

        If Not AddFileType.typename = "" Then
            Dim lvi As ListViewItem = LVdupfile.Items.Add(AddFileType.typename)
            lvi.Checked = True
            lvi.SubItems.Add("")
        End If
    End Sub
    Private Sub Butdupfileall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdupfileall.Click
        ' Checks every duplicate-file row. Nothing is persisted until Butsave_Click runs.
        For Each lvi As ListViewItem In LVdupfile.Items
            lvi.Checked = True
        Next
    End Sub
    Private Sub Butdupfilenone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdupfilenone.Click
        ' Unchecks every duplicate-file row. The change stays in memory until saved.
        For Each lvi As ListViewItem In LVdupfile.Items
            lvi.Checked = False
        Next
    End Sub
End Class
