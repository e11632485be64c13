''' <summary>
''' Takes a license entered as four text parts and checks it with ClassLicense.CheckLicense. If it
''' passes, the parts are written back through WriteLicense, Form1 leaves demo mode and the form
''' closes. If it fails, only an error is shown and the form stays open for another try.
''' </summary>
Public Class Form5License
    Dim WaitCtr As Int16 = 2

    Private Sub Form5License_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub




    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Close()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim Lic As New ClassLicense

        If Lic.CheckLicense(TBS1.Text, TBS2.Text, TBS3.Text, TBS4.Text) Then
            ' The license is stored only after the check passes, so a rejected entry is never
            ' written.
            Lic.WriteLicense(TBS1.Text, TBS2.Text, TBS3.Text, TBS4.Text)
            MessageBox.Show("License OK!", "ProductID")

            GroupBox1.Enabled = False

            Button1.Enabled = True
            Button1.BackColor = Color.Lime
            Form1.DemoVersion = False

            Me.Close()
        Else
            MessageBox.Show("License ERROR!" + vbCrLf + "Software in Demo Mode", "ProductID")
        End If
    End Sub

End Class
