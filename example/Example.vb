''' <summary>
''' The host's part and no more: the panel on a form, a cloud sign-in, then the symbol folder and
''' the database. Example.exe &lt;file.sqldef|file.mdb&gt; [&lt;symbol folder&gt;]
''' </summary>
Public Class Example
    Inherits Form

    Private WithEvents Panel As New ucConfigMain With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Konfiguration"
        ClientSize = New Size(800, 600)
        Controls.Add(Panel)
    End Sub

    ' Raised after an import.
    Private Sub Panel_Reload(gewerkID As String, configID As Integer) Handles Panel.Reload
        Panel.Start(configID)
    End Sub

    ' The panel subscribes to the paths in its Load, so they are set once the form is shown.
    Private Sub Example_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Panel.ISH_CloudServices = New CloudServices.CloudServices("http://www.cloudservice.example/ELDATIAViewWeb/CloudServices/CloudServices/")
        Panel.ISH_CloudServicesLoginDialog = New CloudServices.FLoginDialog()
        Panel.ISH_CloudServicesLoginDialog.ShowDialog(Me)
        Dim args = Environment.GetCommandLineArgs()
        If args.Length > 2 Then Functions.ImgPath = args(2)
        Functions.DBPath = args(1)
    End Sub

    Public Shared Sub Main()
        Application.Run(New Example())
    End Sub
End Class
