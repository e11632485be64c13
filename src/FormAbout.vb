''' <summary>
''' Fills the about dialog on load, copying title and version from Form1 and showing license data;
''' the button closes it and the link opens a web page through the shell's default handler.
''' </summary>
Public Class FormAbout
    Private Sub FormAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Form1.Text
        TextBox1.Text = "Plug & Work Dateiverschl" & ChrW(252) & "sselung. Einfach per Drag & Drop und per Mouseclick. Mit hochsicherem AES Rjindael Algorithmus."
        TBVersion.Text = Form1.LabelVersion.Text

        Dim LIC As New ClassLicense
        ' If this check returns False, TBS1 to TBS4 keep their designer text.
        If LIC.CheckLicenseFile Then
            TBS1.Text = LIC.L1 : TBS2.Text = LIC.L2 : TBS3.Text = LIC.L3 : TBS4.Text = LIC.L4
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.vendor.example/melnotra-security-de.htm")
    End Sub
End Class
