' Builds a .reg script that adds or removes an entry in the folder-background context menu
' (HKEY_CLASSES_ROOT\Directory\Background\shell), then has the Registry Editor import it. The add
' and remove handlers follow the same steps: reject an empty name, delete any earlier Tweak.reg,
' double the backslashes in the chosen paths, write the script as UTF-16, hide the file, and start
' regedit on it. The browse buttons fill the two path boxes from open-file dialogs, and the load
' handler makes those boxes read-only.
Imports System.IO
Imports System.Security.AccessControl
Public Class main
    Private Sub btadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btadd.Click
        ' The text box value becomes the key name under shell, so an empty name would point the
        ' headers at the shell key itself.
        If bxAddname.Text = "" Then Exit Sub
        Dim RegFile As StreamWriter
        Dim chkFileRegExists As Boolean
        ' The previous run leaves the file hidden, so it is deleted first and the writer then
        ' creates a new file rather than opening the hidden one to overwrite it.
        chkFileRegExists = My.Computer.FileSystem.FileExists("Tweak.reg")
        If chkFileRegExists = True Then
            My.Computer.FileSystem.DeleteFile("Tweak.reg")
        End If
        ' A .reg string value uses backslash as its escape character, so C:\Apps\x.exe must be
        ' written as C:\\Apps\\x.exe.
        Dim AppPath = bxApp.Text.Replace("\", "\\")
        Dim IconPath = bxIcon.Text.Replace("\", "\\")
        ' Regedit reads a version 5.00 file as UTF-16 with its byte order mark.
        RegFile = New StreamWriter("Tweak.reg", False, System.Text.Encoding.Unicode)
        RegFile.WriteLine("Windows Registry Editor Version 5.00")
        RegFile.WriteLine("[HKEY_CLASSES_ROOT\Directory\Background\shell\" & bxAddname.Text & "]")
        ' lbquote.Text is a single double quote, so this writes "Icon"="C:\\...".
        RegFile.WriteLine(lbquote.Text & "Icon" & lbquote.Text & "=" & lbquote.Text & IconPath & lbquote.Text)
        ' The Position value of "bottom" places the verb at the end of the context menu.
        RegFile.WriteLine(lbquote.Text & "Position" & lbquote.Text & "=" & lbquote.Text & "bottom" & lbquote.Text)
        RegFile.WriteLine("[HKEY_CLASSES_ROOT\Directory\Background\shell\" & bxAddname.Text & "\Command]")
        ' The command's path is quoted (\" in a .reg string), so that a space in it does not split it.
        RegFile.WriteLine("@=" & lbquote.Text & "\" & lbquote.Text & AppPath & "\" & lbquote.Text & lbquote.Text)
        ' Lines that start with a semicolon are comments, which regedit skips on import.
        RegFile.WriteLine(";File Created : " & DateString & " by Tweak UI Pro")
        RegFile.WriteLine(";Email:contact@mail.example" & " - " & "Address : Sample Town. site.example")
        RegFile.Close()
        Dim fi As FileInfo = My.Computer.FileSystem.GetFileInfo("Tweak.reg")
        ' Assigning Attributes replaces every existing attribute with Hidden alone.
        fi.Attributes = FileAttributes.Hidden
        ' The Registry Editor imports the .reg file. The path is relative to the working directory.
        Process.Start("regedit", "Tweak.reg")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim result As DialogResult = OpenFile.ShowDialog
        ' The path box is read-only, so this dialog is the only way the command path gets set.
        bxApp.Text = OpenFile.FileName
    End Sub

    Private Sub bticon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bticon.Click
        Dim result As DialogResult = OpenIcon.ShowDialog
        bxIcon.Text = OpenIcon.FileName
    End Sub

    Private Sub PicBG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With both boxes read-only, paths can only come from the file dialogs.
        bxApp.ReadOnly = True
        bxIcon.ReadOnly = True
    End Sub

    Private Sub btbowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GetPath()
    End Sub
    Sub GetPath()
        Dim dlgBrowse As New FolderBrowserDialog
        Dim result As DialogResult = dlgBrowse.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
        End If
    End Sub

    Private Sub btRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemove.Click
        ' The guard matters most here: with an empty name, the delete header would name the whole
        ' shell key.
        If bxAddname.Text = "" Then Exit Sub
        Dim RegFile As StreamWriter
        Dim chkFileRegExists As Boolean
        chkFileRegExists = My.Computer.FileSystem.FileExists("Tweak.reg")
        If chkFileRegExists = True Then
            My.Computer.FileSystem.DeleteFile("Tweak.reg")
        End If
        Dim AppPath = bxApp.Text.Replace("\", "\\")
        Dim IconPath = bxIcon.Text.Replace("\", "\\")
        RegFile = New StreamWriter("Tweak.reg", False, System.Text.Encoding.Unicode)
        RegFile.WriteLine("Windows Registry Editor Version 5.00")
        ' A minus sign before a key name deletes that key with all its subkeys, so the Command
        ' subkey is removed along with it.
        RegFile.WriteLine("[-HKEY_CLASSES_ROOT\Directory\Background\shell\" & bxAddname.Text & "]")
        RegFile.WriteLine(lbquote.Text & "Icon" & lbquote.Text & "=" & lbquote.Text & IconPath & lbquote.Text)
        RegFile.WriteLine(lbquote.Text & "Position" & lbquote.Text & "=" & lbquote.Text & "bottom" & lbquote.Text)
        RegFile.WriteLine("[-HKEY_CLASSES_ROOT\Directory\Background\shell\" & bxAddname.Text & "\Command]")
        RegFile.WriteLine("@=" & lbquote.Text & AppPath & lbquote.Text)
        RegFile.WriteLine(";File Created : " & DateString & " by Tweak UI Pro")
        RegFile.WriteLine(";Email:contact@mail.example" & " - " & "Address : Sample Town. site.example")
        RegFile.Close()
        Dim fi As FileInfo = My.Computer.FileSystem.GetFileInfo("Tweak.reg")
        fi.Attributes = FileAttributes.Hidden
        ' As in the add handler, this relies on the working directory still being where Tweak.reg
        ' was written.
        Process.Start("regedit", "Tweak.reg")
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        About.Show()
    End Sub
End Class
