''' <summary>
''' Shows Main's title, version and company with the saved licence key; OK writes the edited key
''' back, saves settings and closes.
''' </summary>
Public Class About

    Public Sub New()
        ' Run the InitializeComponent() call.
        InitializeComponent()

        Me.lblTitle.Text = Main.Title
        Me.lblVersion.Text = "Version " & Main.Version
        Me.lblCompany.Text = Main.Company
        Me.txtLicenseKey.Text = My.Settings.DMLicenseKey
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        My.Settings.DMLicenseKey = Me.txtLicenseKey.Text
        My.Settings.Save()
        Me.Close()
    End Sub
End Class
