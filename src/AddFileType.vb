' Form whose OK click copies the textbox entry into public typename, then closes itself.
Option Explicit On
Option Strict On

Public Class AddFileType
    Public typename As String
    Private Sub Butok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butok.Click
        typename = TBaddfiletypename.Text
        Me.Close()
    End Sub
End Class
