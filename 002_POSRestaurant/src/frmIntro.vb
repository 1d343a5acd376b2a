Imports System.IO

''' <summary>
''' The intro screen: the shop logo saved under Intro_logo and the background saved under
''' bg_logoff (the keys LogIn's right-click menu writes), changed from its own right-click menu.
''' </summary>
Public Class frmIntro

    Private Sub frmIntro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty key or a file that no longer exists leaves the designer's image, since
        ' Image.FromFile would throw on a missing path.
        If Intro_logo <> "" AndAlso File.Exists(Intro_logo) Then PictureBox1.Image = Image.FromFile(Intro_logo)
        If bg_logoff <> "" AndAlso File.Exists(bg_logoff) Then
            Me.BackgroundImage = Image.FromFile(bg_logoff)
            Me.BackgroundImageLayout = ImageLayout.Stretch
        End If
    End Sub

    ''' <summary>Lets the user pick a .png, .gif or .jpg file; "" when none was picked.</summary>
    Private Function PickImage() As String
        ' FileName is cleared first, so a cancelled dialog leaves it "" and the callers treat that
        ' as no choice; the dialog result itself is not checked.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Images Files (*.png, *.gif, *.jpg)|*.png;*.gif;*.jpg"
        OpenFileDialog1.ShowDialog()
        Return OpenFileDialog1.FileName
    End Function

    Private Sub เปลยนรปLOGOรานToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles เปลยนรปLOGOรานToolStripMenuItem.Click
        Dim f As String = PickImage()
        If f <> "" Then
            ' The picture is loaded before Intro_logo and the config key change, so if
            ' Image.FromFile throws on the file, neither is updated.
            PictureBox1.Image = Image.FromFile(f)
            Intro_logo = f
            AppConfigFileSettings.UpdateAppSettings("Intro_logo", f)
        End If
    End Sub

    Private Sub ไมใสLOGOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ไมใสLOGOToolStripMenuItem.Click
        ' Storing "" makes Load's empty check skip the logo.
        Intro_logo = ""
        AppConfigFileSettings.UpdateAppSettings("Intro_logo", "")
        PictureBox1.Image = Nothing
    End Sub

    Private Sub เปลยนLogoPOSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles เปลยนLogoPOSToolStripMenuItem.Click
        Dim f As String = PickImage()
        If f <> "" Then
            ' Same order as the logo: the background is shown first, then bg_logoff and its config
            ' key take the path.
            Me.BackgroundImage = Image.FromFile(f)
            Me.BackgroundImageLayout = ImageLayout.Stretch
            bg_logoff = f
            AppConfigFileSettings.UpdateAppSettings("bg_logoff", f)
        End If
    End Sub

    Private Sub ไมใชToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ไมใชToolStripMenuItem.Click
        ' With bg_logoff set to "", Load sets no background from a file.
        bg_logoff = ""
        AppConfigFileSettings.UpdateAppSettings("bg_logoff", "")
        Me.BackgroundImage = Nothing
    End Sub
End Class
