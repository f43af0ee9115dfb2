''' <summary>
''' Splash screen that picks its background picture from build flags, shows the product version, and
''' disposes itself when clicked.
''' </summary>
Public Class frmSplash

    Private Sub frmSplash_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Dispose()
    End Sub

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If s3GBCode.cnstbHelpDeskVer Then Me.BackgroundImage = picHD.Image
        ' Runs after the help-desk check, so the CRM picture wins when both flags are set.
        If s3GBCode.cnstbCRMVer Then Me.BackgroundImage = picCRM.Image
        lVer.Text = "Version " & Application.ProductVersion


    End Sub
End Class
