' Fills the about dialog's labels from the assembly metadata when the form loads, and closes the
' dialog when OK is clicked.
Imports System.IO

Public NotInheritable Class FrmAbout

    Private Sub FrmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "バージョン情報"

        Dim AppTitle As String
        If My.Application.Info.Title <> "" Then
            AppTitle = My.Application.Info.Title
        Else
            AppTitle = Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        LblProductName.Text = My.Application.Info.ProductName

        ' Only major, minor and build are read, so the revision number never appears.
        Dim vMajor As Integer = My.Application.Info.Version.Major
        Dim vMinor As Integer = My.Application.Info.Version.Minor
        Dim vBuild As Integer = My.Application.Info.Version.Build

        Dim VersionText As String

        ' A build of 0 is left out and the minor number is padded to two digits, so 1.5.0 shows as
        ' "1.05" and 1.5.3 as "1.05.3".
        If vBuild = 0 Then
            VersionText = vMajor.ToString() + "." + vMinor.ToString("00")
        Else
            VersionText = vMajor.ToString() + "." + vMinor.ToString("00") + "." + vBuild.ToString()
        End If

        LblVersion.Text = "Version " + VersionText
        LblCopyright.Text = My.Application.Info.Copyright
        LblCompanyName.Text = My.Application.Info.CompanyName

    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        Me.Close()
    End Sub

End Class
