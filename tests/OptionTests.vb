''' <summary>
''' Exercises the options dialog through the main window, clicking its buttons as a user would and
''' checking what reaches the current-user registry key that saved reads. Each test starts the
''' window, opens the options form or a nested dialog with the dialog helper, acts inside that
''' dialog's modal loop and closes it, then inspects the stored values. The first test makes edits,
''' saves them, reopens the dialog to see them shown again, and reopens once more to confirm that
''' edits closed without Save are gone. The second test edits the skip-file list, and the third
''' starts with a stored language and checks the translated texts. Every test closes the window in
''' Finally, so the next one starts without it.
''' </summary>
Public Class OptionTests
    ''' <summary>
    ''' Reads one value under the program's settings key; Nothing is passed as the default, so a
    ''' missing value comes back as Nothing.
    ''' </summary>
    Private Shared Function saved(name As String) As String
        Return Registry.GetValue("HKEY_CURRENT_USER\Software\VELDEDEX\RegToy", name, Nothing)
    End Function

    <Fact>
    Public Sub Options_are_saved_shown_again_restored_and_unsaved_edits_dropped()
        Dim f = Window.start()
        Try
            Dim skip = Window.newfolder(), target = Window.newfolder()
            ' A lambda rather than a snapshot, so each call re-reads the file-type list after the
            ' latest edit.
            Dim types = Function() listed(options.LVfiletype)
            ' The outer dialog runs the whole first editing session inside the options form's
            ' modal loop; the add-type dialog opens nested inside it.
            dialog(Sub() f.Butoption.PerformClick(),
                   Sub(o)
                       dialog(Sub() options.Butaddfiletype.PerformClick(),
                              Sub(a)
                                  ' The helper passes a plain Form, so the cast is needed to reach
                                  ' the add dialog's controls.
                                  Dim add = CType(a, Global.Cleanup.AddFileType)
                                  add.TBaddfiletypename.Text = "*.xyz"
                                  add.Butok.PerformClick()
                              End Sub)
                       ' A newly added pattern is appended after the existing ones.
                       Assert.Equal("*.xyz", types().Last())
                       ' Item 0 of the default list is "*.tmp", the first entry that Default
                       ' restores later, so deleting it removes exactly that pattern.
                       options.LVfiletype.Items(0).Selected = True
                       options.Butdelfiletype.PerformClick()
                       Assert.DoesNotContain("*.tmp", types())
                       options.Butfiletypeslnone.PerformClick()
                       Assert.Empty(options.LVfiletype.CheckedItems)
                       options.Butfiletypeslall.PerformClick()
                       ' After Select all, every item is checked, "*.bak" included, which is why
                       ' it is stored as True below.
                       Assert.Equal(options.LVfiletype.Items.Count, options.LVfiletype.CheckedItems.Count)
                       options.TC.SelectedTab = options.TPskip
                       For Each folder In {skip, target}
                           ' The path is set before the click so that accepting the dialog it
                           ' opens adds this folder.
                           options.FBD.SelectedPath = folder
                           dialog(Sub() options.Butaddskipfolder.PerformClick(), Sub(b) b.AcceptButton.PerformClick())
                       Next
                       ' Item 1 is target, the second folder added, so only skip stays in the list
                       ' that is checked later.
                       options.LVskipfolder.Items(1).Selected = True
                       options.Butdelskipfolder.PerformClick()
                       options.TC.SelectedTab = options.TPdup
                       For Each i As ListViewItem In options.LVdupfile.Items
                           i.Selected = True
                       Next
                       options.Butdeldupfile.PerformClick()
                       options.TC.SelectedTab = options.TPother
                       options.CBsysfile.Checked = True
                       ' RB3 is the move-to-folder choice; its box starts at a default folder
                       ' ending in CleanupBackup until Browse replaces it.
                       options.RB3.Checked = True
                       Assert.EndsWith("\CleanupBackup", options.TBdeltofolder.Text)
                       options.FBD.SelectedPath = target
                       dialog(Sub() options.Butdeltofolder.PerformClick(), Sub(b) b.AcceptButton.PerformClick())
                       options.Butsave.PerformClick()
                       o.Close()
                   End Sub)
            ' Each saved file type has the form pattern:description=checked, as in "*.bak:Backup
            ' file=True".
            Assert.Contains("*.bak:Backup file=True", saved("CleanupFileType"))
            ' With RB3 chosen, the stored delete type is the folder path itself, not a number as
            ' for the other choices.
            Assert.Equal(target, saved("CleanupDeleteType"))
            dialog(Sub() f.Butoption.PerformClick(),
                   Sub(o)
                       Assert.Equal("*.xyz", types().Last())
                       Assert.DoesNotContain("*.tmp", types())
                       Assert.Equal({skip}, listed(options.LVskipfolder))
                       Assert.True(options.CBsysfile.Checked And options.RB3.Checked)
                       Assert.Equal(target, options.TBdeltofolder.Text)
                       ' the emptied list is read again, as at the next start
                       options.detect()
                       ' The emptied duplicate skip list was saved as empty and stays empty when
                       ' read back.
                       Assert.Empty(options.LVdupfile.Items)
                       ' These two edits are closed without Save, so the next opening must show
                       ' the stored state.
                       options.CBrofile.Checked = True
                       options.LVskipfolder.Items.Clear()
                       o.Close()
                   End Sub)
            dialog(Sub() f.Butoption.PerformClick(),
                   Sub(o)
                       ' The read-only box is unchecked and the skip folder is back, so unsaved
                       ' edits were dropped.
                       Assert.False(options.CBrofile.Checked)
                       Assert.Equal({skip}, listed(options.LVskipfolder))
                       ' Default resets the file types, the delete choice and the check boxes, but
                       ' leaves the skip folders as they were.
                       options.Butdefault.PerformClick()
                       Assert.Equal("*.tmp", types().First())
                       ' "*.bak" returns to unchecked even though it was saved as checked.
                       Assert.False(options.LVfiletype.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "*.bak").Checked)
                       Assert.True(options.RB2.Checked And Not options.CBsysfile.Checked)
                       Assert.Equal({skip}, listed(options.LVskipfolder))
                       ' name and size matching cannot both be unchecked
                       options.CB1.Checked = False
                       ' Clearing one match box forces the other back on, whichever is cleared
                       ' first.
                       Assert.True(options.CB2.Checked)
                       options.CB2.Checked = False
                       Assert.True(options.CB1.Checked)
                       o.Close()
                   End Sub)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Skip_file_list_is_edited_saved_and_restored()
        Dim f = Window.start()
        Try
            ' The default skip-file list as stored, joined with ";".
            Dim list = "desktop.ini;ntuser.dat;install.log;thumbs.db"
            dialog(Sub() f.Butoption.PerformClick(),
                   Sub(o)
                       options.TC.SelectedTab = options.TPdup
                       dialog(Sub() options.Butskipfile.PerformClick(),
                              Sub(s)
                                  Dim sk = CType(s, Global.Cleanup.Skipfile)
                                  Assert.Equal(list.Split(";"c), listed(sk.LV))
                                  ' Add creates a new entry and puts the focus in its edit box,
                                  ' which becomes the active control.
                                  sk.Butadd.PerformClick()
                                  ' the user types over the new name and leaves the box
                                  sk.ActiveControl.Text = "setup.log"
                                  ' Moving the focus away commits the typed name.
                                  sk.Butsave.Focus()
                                  sk.LV.Items(0).Selected = True
                                  sk.Butdel.PerformClick()
                                  sk.Butsave.PerformClick()
                                  ' detect re-reads the saved list: the deleted first entry is
                                  ' gone and the new name comes last.
                                  sk.detect()
                                  Assert.Equal({"ntuser.dat", "install.log", "thumbs.db", "setup.log"}, listed(sk.LV))
                                  sk.Butdefault.PerformClick()
                                  Assert.Equal(list.Split(";"c), listed(sk.LV))
                                  s.Close()
                              End Sub)
                       o.Close()
                   End Sub)
            ' After Default, the registry holds the default list again without a second Save
            ' click.
            Assert.Equal(list, saved("CleanupSkipfile"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Another_language_is_read_from_its_file()
        ' a missing file would stop the start at an error message
        Assert.True(IO.File.Exists(AppDomain.CurrentDomain.BaseDirectory & "/Language/English.txt"))
        ' Settings are cleared first so that only the Language value is stored, and start(False)
        ' keeps them from being cleared again.
        Window.reset()
        Registry.SetValue("HKEY_CURRENT_USER\Software\VELDEDEX\RegToy", "Language", "English")
        Dim f = Window.start(False)
        Try
            Dim forms = Global.Cleanup.My.MyProject.Forms
            Assert.Equal({"Fixed drives", "Scan", "Stop", "Screensaver files"}, {f.TPdrive.Text, f.Butscan.Text, f.Butstop.Text, f.GBscreensaver.Text})
            Assert.Equal({"Options", "Delete outright", "Browse", "Default"}, {options.Text, options.RB1.Text, options.Butdeltofolder.Text, options.Butdefault.Text})
            Assert.Equal({"Filter , e.g. :  *.txt ; *.mp3", "OK"}, {forms.AddFileType.Lb1.Text, forms.AddFileType.Butok.Text})
            Assert.Equal({"Skipped files", "Name"}, {forms.Skipfile.Text, forms.Skipfile.LV.Columns(0).Text})
            Dim d = Window.newfolder()
            write(d & "/x.tmp", "1234")
            scan(f, 0, d)
            ' The English summary spans two lines joined by CrLf; 4 Byte is the length of "1234".
            Assert.Equal("There are 1 files in all , 4 Byte in total" & vbCrLf & "Close other programs before you start deleting", f.Lbscanfile.Text)
        Finally
            f.Close()
        End Try
    End Sub
End Class
