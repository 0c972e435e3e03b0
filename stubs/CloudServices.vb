' Stand-in for the cloud service and its sign-in, a server out of reach here. Uploads are copies in
' a local folder (the store); a download hands back the file stored last. Any sign-in is accepted.
Namespace CloudServices

    Public Class CloudUser
        Public Property UserName As String = ""
        Public Property Password As String = ""
    End Class

    Public Class CloudServices

        Private Shared ReadOnly Store As String = Path.Combine(Path.GetTempPath(), "CloudServices")

        ''' <summary>Empty until a sign-in; never Nothing.</summary>
        Public Shared Property CurrentUser As New CloudUser

        ''' <summary>The service address is kept only: the stand-in works on its local store.</summary>
        Public Sub New(url As String)
        End Sub

        Public Shared Sub CloudUpload(message As String, description As String, file As String)
            Directory.CreateDirectory(Store)
            Dim stored = Path.Combine(Store, Path.GetFileName(file))
            IO.File.Copy(file, stored, True)
            IO.File.SetLastWriteTimeUtc(stored, DateTime.UtcNow)
        End Sub

        ''' <summary>The local path of the file stored last, or Nothing when the store is empty.</summary>
        Public Shared Function CloudDownload() As String
            If Not Directory.Exists(Store) Then Return Nothing
            Return New DirectoryInfo(Store).GetFiles().OrderByDescending(Function(f) f.LastWriteTimeUtc).FirstOrDefault()?.FullName
        End Function
    End Class

    ''' <summary>User name, password, OK and Cancel; OK signs the user in.</summary>
    Public Class FLoginDialog
        Inherits Form

        Friend WithEvents tbUser As New TextBox With {.Location = New Point(100, 12), .Width = 160}
        Friend WithEvents tbPassword As New TextBox With {.Location = New Point(100, 40), .Width = 160, .UseSystemPasswordChar = True}
        Friend WithEvents bOK As New Button With {.Text = "OK", .Location = New Point(104, 72), .DialogResult = DialogResult.OK}
        Friend WithEvents bCancel As New Button With {.Text = "Abbrechen", .Location = New Point(185, 72), .DialogResult = DialogResult.Cancel}

        Public Sub New()
            Text = "Cloud-Anmeldung"
            ClientSize = New Size(275, 108)
            FormBorderStyle = FormBorderStyle.FixedDialog
            Controls.AddRange({New Label With {.Text = "Benutzer", .Location = New Point(12, 15), .AutoSize = True}, tbUser,
                               New Label With {.Text = "Passwort", .Location = New Point(12, 43), .AutoSize = True}, tbPassword, bOK, bCancel})
            AcceptButton = bOK
            CancelButton = bCancel
        End Sub

        Private Sub bOK_Click(sender As Object, e As EventArgs) Handles bOK.Click
            CloudServices.CurrentUser = New CloudUser With {.UserName = tbUser.Text, .Password = tbPassword.Text}
        End Sub
    End Class

End Namespace
