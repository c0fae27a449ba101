' Shows the program title, version, last update and, in retail mode only, the registered name and
' product key, all read from udtGlobal. The Load handler applies the skin and caption before
' filling the labels.
Imports DevExpress.LookAndFeel

Public Class frmAbout

    Dim bIsLoading As Boolean = True

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        Me.Text = udtGlobal.ProgramShortName
        FillAboutForm()
        ' bIsLoading starts True and is cleared only after FillAboutForm has run.
        bIsLoading = False
    End Sub

    Private Sub FillAboutForm()

        lblTitle.Text = "Program: " & udtGlobal.ProgramTitle
        lblVersion.Text = "Version: " & udtGlobal.Assembly
        lblCompany.Text = "Copyright: BrivoMex Software, Inc."
        lblUpdate.Text = "Last Update: " & udtGlobal.LastUpdate

        ' Outside retail mode the registration labels are hidden, not left with their designer
        ' text.
        If gbRetailMode Then

            lblName.Text = "Registered to: " & udtGlobal.Name
            ' For example, LicenseID 42 and LicensePW abc show as "Product Key:  42 - abc".
            lblLicenseID.Text = "Product Key:  " & udtGlobal.LicenseID.ToString & " - " & udtGlobal.LicensePW
        Else
            lblName.Visible = False
            lblLicenseID.Visible = False
        End If

    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Me.Dispose()
    End Sub

    Private Sub linkEULA_Click(sender As Object, e As EventArgs) Handles linkEULA.Click
        Dim p As String = GetEULALink()
        ' The link is marked visited even when no file exists at the path; only an existing file
        ' is opened, with its associated program.
        linkEULA.LinkVisited = True
        If System.IO.File.Exists(p) Then System.Diagnostics.Process.Start(p)
    End Sub

End Class
