' Edits a list of file names kept in the current user's registry as one semicolon-separated
' string. detect fills the list view from that value on load and after a reset. Adds and deletes
' change only the view until Save joins the items back into one string and writes it.
Imports Microsoft.Win32

Public Class Skipfile
    Public Sub Skipfile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        detect()
    End Sub
    Public Sub detect()
        LV.Items.Clear()
        Dim a As String = MD.getvalue("HKEY_CURRENT_USER\Software\VELDEDEX\RegToy", "CleanupSkipfile", "")
        ' Skips the empty value; empty names from doubled semicolons are still added.
        If a > "" Then
            For Each str As String In a.Split(";"c)
                LV.Items.Add(str)
            Next
        End If
    End Sub

    Private Sub Butsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butsave.Click
        Dim b = ""
        For Each lvi As ListViewItem In LV.Items
            b += lvi.Text + ";"
        Next
        ' Drops the trailing semicolon; an empty list stores an empty string.
        If b > "" Then b = b.Remove(b.Length - 1)
        Registry.SetValue("HKEY_CURRENT_USER\Software\VELDEDEX\RegToy", "CleanupSkipfile", b)
    End Sub

    Private Sub Butadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butadd.Click
        LV.Items.Add("newfile").BeginEdit()
    End Sub

    Private Sub Butdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdel.Click
        For Each lvsi As ListViewItem In LV.SelectedItems
            lvsi.Remove()
        Next
    End Sub

    Private Sub Butdefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdefault.Click
        ' Writes the four defaults straight to the registry without Save, then reloads the view.
        Registry.SetValue("HKEY_CURRENT_USER\Software\VELDEDEX\RegToy", "CleanupSkipfile", "desktop.ini;ntuser.dat;install.log;thumbs.db")
        detect()
    End Sub
End Class
