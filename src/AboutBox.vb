' The About dialog takes its colours from the shared fields in Methods, fills its labels from the
' assembly information, and shows a license text read from a file next to the executable. The
' language combo box chooses which license file goes into the rich text box. If a license file
' can't be read, the error is shown in a message box and the form stays open.
Imports System.IO
Imports System.Windows.Forms


Public NotInheritable Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ForeColor = Methods.TextCol : rtbDescription.ForeColor = Methods.TextCol : lblCompanyName.ForeColor = Methods.TextCol : lblCopyright.ForeColor = Methods.TextCol : lblProductName.ForeColor = Methods.TextCol : lblVersion.ForeColor = Methods.TextCol
        BackColor = Methods.DarkerCol : rtbDescription.BackColor = Methods.LighterCol

        ' Set the title of the form.
        Text = "About " & Methods.sProgNameLong
        ' Initialize all of the text displayed on the About Box.
        lblProductName.Text = My.Application.Info.ProductName
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString

        lblCopyright.Text = "Author: " & My.Application.Info.Copyright
        lblCompanyName.Text = My.Application.Info.CompanyName

        ' "English" matches LicenseEN.txt, which the Try below loads, so the selected language and
        ' the shown text agree when the form opens.
        cbLicenseLang.Text = "English"

        Try
            Dim sr As StreamReader = New StreamReader((Application.StartupPath & "\LicenseEN.txt"))
            If Not sr Is System.IO.StreamReader.Null Then
                rtbDescription.Text = sr.ReadToEnd()
                sr.Close()
                sr.Dispose()
            End If
        Catch ex As Exception
            ' Handle errors.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Get the resources
        LogoPictureBox.Image = Image.FromFile(Application.StartupPath & "/Graphics/DPC_AboutBox_Logo.png")
        Icon = New Icon(Application.StartupPath & "\Graphics\icon0.ico")

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKButton.Click
        Me.Close()
    End Sub

    Private Sub cbLicenseLang_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLicenseLang.SelectedIndexChanged

        Dim sC As String = ""
        ' Only these two texts map to a file. Any other text leaves sC empty, so the text already
        ' shown stays unchanged.
        Select Case cbLicenseLang.Text
            Case "English" : sC = "LicenseEN.txt"
            Case "Polski" : sC = "LicensePL.txt"
        End Select

        If sC <> "" Then
            Try
                ' The path is the startup folder plus the file name, for example LicensePL.txt
                ' when "Polski" is chosen.
                Dim sr As StreamReader = New StreamReader(Application.StartupPath & "\" & sC)
                If Not sr Is System.IO.StreamReader.Null Then
                    rtbDescription.Text = sr.ReadToEnd()
                    sr.Close() : sr.Dispose()
                End If

            Catch ex As Exception
                ' Handle errors. 
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    Private Sub lblLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLink.LinkClicked

        Process.Start("http://www.author.example/")

    End Sub
End Class
