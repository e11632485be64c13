''' <summary>
''' Decrypts one file whose path is in TextBox1 before the form is shown, and closes at once if that
''' path is empty or the file is missing. Button4 checks the extension and the password, asks before
''' overwriting the output, then decrypts. The source file is deleted only on success. CheckBox1
''' switches password masking.
''' </summary>
Public Class Form_OpenFast

    Private Sub Form_OpenFast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Form_OpenFast_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If String.IsNullOrEmpty(TextBox1.Text) = True Then
            Me.Close()
        Else
            If Not IO.File.Exists(TextBox1.Text) Then
                MessageBox.Show("Datei existiert nicht!", Me.Text)
                Me.Close()
            End If
        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim FileExt, FileNameIn, FileNameOut As String
        Dim Erg As Boolean

        FileNameIn = TextBox1.Text
        Try
            ' Takes four characters from the last dot, so "a.ef1" yields ".ef1". With no dot, or
            ' fewer than four characters from the dot, Substring throws and the Catch shows its
            ' message.
            FileExt = FileNameIn.Substring(FileNameIn.LastIndexOf("."c), 4)

            If FileExt <> Form1.File_Extension Then
                MessageBox.Show("EF Kennung fehlt! Decryption nicht möglich.", "Decrypt", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Decrypt", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        If Not Check_Password(TextBoxPw) Then
            TextBoxPw.Focus()
            Exit Sub
        End If

        ' Checks passed so Decrypt
        ' This drops the four-character extension checked above, so "a.txt.ef1" becomes "a.txt".
        FileNameOut = FileNameIn.Substring(0, FileNameIn.Length - 4)
        If IO.File.Exists(FileNameOut) Then
            If MessageBox.Show("Datei existiert! Überschreiben?", "Decrypt", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        End If

        ' The key is Form1.KeyAddon followed by the typed password, not the password alone.
        Erg = AE_Secure.DecryptFile(FileNameIn, FileNameOut, Form1.KeyAddon & TextBoxPw.Text, 4096)
        MsgBox(Erg.ToString)

        If Erg Then
            ' A False result leaves the encrypted input in place.
            IO.File.Delete(FileNameIn)
        End If

        Me.Close()

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        ' Checked masks the text with asterisks, and unchecked shows it plainly.
        If CheckBox1.Checked Then
            TextBoxPw.PasswordChar = "*"
        Else
            TextBoxPw.PasswordChar = ""
        End If

    End Sub
End Class
