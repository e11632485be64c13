' Lets the user browse drives in a tree, list the files of a chosen folder, and encrypt or decrypt
' the selected files with a typed password. Clicking a tree node, dropping files or passing a file
' on the command line fills ListView1 and puts the folder into ToolStripStatusLabel1. That label
' later serves as the base path for every selected file name. Run_Button_Process checks the
' selection, password and demo counter, picks encryption or decryption for each file by its
' extension, then refreshes the listing. Shared fields hold settings read across the form: the
' extension, the key prefix and the listing filter.
Imports System.IO

Public Class Form1
    Public Const DemoMax = 25
    ''' <summary>
    ''' Set by Form1_Shown from the license check; when True the demo panel is shown.
    ''' </summary>
    Public Shared DemoVersion As Boolean = True
    Public Shared DemoCtr As Integer = 0
    ''' <summary>
    ''' Holds only a file name at first; Form1_Shown prefixes it with the startup folder.
    ''' </summary>
    Public Shared FileSerialNo As String = "AESN35657.dat"
    Public Shared FileSerialNoDigits As String = "N3"
    Public Shared DebugMode As Boolean = False
    ''' <summary>
    ''' Its four characters match the four characters that Do_Decrypt strips and that
    ''' Run_Button_Process compares, so changing its length affects both.
    ''' </summary>
    Public Shared File_Extension As String = ".ef1"
    ''' <summary>
    ''' Prepended to the typed password to form the key string in both Do_Encrypt and Do_Decrypt.
    ''' </summary>
    Public Shared KeyAddon As String = "ad5h 6hjk968df4eko e48dk69dk3d"
    ''' <summary>
    ''' An empty string lists all files in Update_Dir; otherwise only names ending with this suffix
    ''' are listed.
    ''' </summary>
    Public Shared myFilter As String = ""
    ''' <summary>
    ''' Adds fixed drives, removable drives and the program folder as roots of the explorer tree.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        '   Form1 kann auch ausgeblendet starten !
        '
        ExpTree1.ShowTree(DriveType.Fixed) ' Festplatten
        ExpTree1.ShowTree(DriveType.Removable) ' USB-Stick 
        ExpTree1.ShowTree(Application.StartupPath)
    End Sub
    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        FileSerialNo = Application.StartupPath & "\" & FileSerialNo

        '
        '   DEMO-Abfrage !
        '
        Dim myLic As New ClassLicense

        ' A valid license file turns off demo mode; otherwise the license dialog is shown modally
        ' before the form goes on.
        If myLic.CheckLicenseFile = True Then

            DemoVersion = False

        Else
            '
            '   Veraltet! Kein License-Key - also Demo-Version
            '
            DemoVersion = True
            Dim myFormL As New Form5License
            myFormL.ShowDialog()
            myFormL.Dispose()
        End If

        If DemoVersion = True Then
            PanelDemo.Visible = True        'Demo
        End If

        '
        '   Pfad bzw. Datei übergeben ???
        '
        Try
            ' With no argument this index throws, and the empty Catch below makes a plain start
            ' skip the whole block.
            Dim myFilex As String = System.Environment.GetCommandLineArgs(1)
            ' A file ending in the encryption extension first opens Form_OpenFast with its path
            ' preset.
            If myFilex.EndsWith(File_Extension) Then
                Dim myFormF As New Form_OpenFast
                myFormF.TextBox1.Text = myFilex
                myFormF.ShowDialog()
                myFormF.Dispose()
            End If
            ' Any existing argument file is listed, and its folder goes into the status label so
            ' Run_Button_Process can rebuild the full path.
            If System.IO.File.Exists(myFilex) Then
                ToolStripStatusLabel1.Text = System.IO.Path.GetDirectoryName(myFilex)
                Dim File As New System.IO.FileInfo(myFilex)
                Dim myLV As New ListViewItem(File.Name, "file")
                myLV.SubItems.Add(File.Length.ToString())
                myLV.SubItems.Add(File.CreationTime.ToString("dd.MM.yyyy"))
                ListView1.Items.Add(myLV)
            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub ButtonProcess_Click(sender As System.Object, e As System.EventArgs) Handles ButtonProcess.Click
        '
        '   Den eigentlichen Vorgang hier starten !
        '
        Run_Button_Process()
    End Sub
    ''' <summary>
    ''' The gates run in order: selection, then password, then demo counter. A failing password
    ''' returns focus to the box.
    ''' </summary>
    Private Sub Run_Button_Process()
        '
        '   Vor-Versionszähler-Test ???
        '
        If ListView1.SelectedItems.Count <= 0 Then Exit Sub
        '
        '   Passwort-Test
        '
        If Check_Password(TextBoxPw) = False Then
            TextBoxPw.Focus()
            Exit Sub
        End If
        If TestDemoCtr() = False Then Exit Sub
        '
        '   Multi-File
        '
        Dim option_is As Integer = 0
        For Each myLV As ListViewItem In ListView1.SelectedItems
            ' The path is always the label's folder plus the item text, so every listed item must
            ' belong to that folder.
            Dim myFile As String = ToolStripStatusLabel1.Text & "\" & myLV.SubItems(0).Text
            '
            '   Ver- oder Ent-schlüsseln ???
            '
            Try
                Dim myExt As String
                ' "a.txt.ef1" gives ".ef1" and is decrypted. "a.md" leaves only three characters
                ' after the dot, so Substring throws and the file is encrypted. A name with no dot
                ' gives index -1, which also throws and leads to encryption.
                myExt = myFile.Substring(myFile.LastIndexOf("."c), 4)
                If myExt <> Form1.File_Extension Then option_is = 1 Else option_is = 2
            Catch ex As Exception
                option_is = 1
            End Try
            '
            '   Abzweig...
            '
            Select Case option_is
                Case 1
                    Do_Encrypt(myFile)
                Case 2
                    Do_Decrypt(myFile)
            End Select
        Next
        '
        '   Aktuelle Anzeige updaten!
        '
        Update_Dir(ToolStripStatusLabel1.Text)
    End Sub
    Private Sub Do_Encrypt(ByVal myFile As String)
        ' "a.txt" becomes "a.txt.ef1", so the original name stays inside the encrypted name.
        Dim myFileENCRYPTED As String = myFile & Form1.File_Extension
        If DebugMode = True Then MsgBox(myFile & vbCrLf & myFileENCRYPTED)

        Dim myResSuccess As Boolean

        ' Declining the overwrite skips this file only; the loop in Run_Button_Process goes on
        ' with the next one.
        If System.IO.File.Exists(myFileENCRYPTED) Then
            Dim mbRES As DialogResult = MessageBox.Show("Datei existiert! Überschreiben?", "Encrypt File", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If mbRES = DialogResult.No Then Exit Sub
        End If
        ' The Boolean result drives the cleanup and the optional deletion below.
        myResSuccess = AE_Secure.EncryptFile(myFile, myFileENCRYPTED, Form1.KeyAddon & TextBoxPw.Text, 4096)
        If CheckBoxAutoMode.Checked = False Then MessageBox.Show("Verschlüsseln: " & myResSuccess, myFile)
        If myResSuccess = False Then
            ' Im Fehlerfall die neu erzeugte Zieldatei wieder löschen
            System.IO.File.Delete(myFileENCRYPTED)
        End If
        ' The original is deleted only after a successful encryption and with the checkbox set.
        If myResSuccess = True And CheckBoxDelOrg.Checked = True Then System.IO.File.Delete(myFile)
    End Sub
    Private Sub Do_Decrypt(ByVal myFile As String)
        ' Drops the last four characters, so "a.txt.ef1" becomes "a.txt".
        Dim myFileDECRYPTED As String = myFile.Substring(0, myFile.Length - 4)
        If DebugMode = True Then MsgBox(myFile & vbCrLf & myFileDECRYPTED)

        Dim myResSuccess As Boolean

        If System.IO.File.Exists(myFileDECRYPTED) Then
            Dim mbRES As DialogResult = MessageBox.Show("Datei existiert! Überschreiben?", "Decrypt File", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If mbRES = DialogResult.No Then Exit Sub
        End If
        myResSuccess = AE_Secure.DecryptFile(myFile, myFileDECRYPTED, Form1.KeyAddon & TextBoxPw.Text, 4096)
        If CheckBoxAutoMode.Checked = False Then MessageBox.Show("Entschlüsseln: " & myResSuccess, myFile)
        If myResSuccess = False Then
            ' Im Fehlerfall die neu erzeugte Zieldatei wieder löschen
            System.IO.File.Delete(myFileDECRYPTED)
        End If
        ' Deletes the encrypted file only after a successful decryption and with the checkbox set.
        If myResSuccess = True And CheckBoxDelOrg.Checked = True Then System.IO.File.Delete(myFile)

    End Sub
    Private Sub ExpTree1_NodeMouseClick_1(sender As System.Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles ExpTree1.NodeMouseClick
        Dim mySelNode As TreeNode = e.Node
        '
        '   Nach Auswahl im Baum gleich hier die Dateien anzeigen
        '
        ToolStripStatusLabel1.Text = mySelNode.FullPath
        Update_Dir(ToolStripStatusLabel1.Text)
    End Sub
    ''' <summary>
    ''' Rebuilds ListView1 from the folder's files, applying myFilter. Each item stores its FileInfo
    ''' in Tag.
    ''' </summary>
    Private Sub Update_Dir(ByVal myPath As String)

        Cursor = Cursors.WaitCursor
        ' BeginUpdate and EndUpdate sit outside the Try, so they stay paired even when reading the
        ' folder fails.
        ListView1.BeginUpdate()
        ListView1.Items.Clear()

        Try
            '
            '       Directory-Info
            '
            Dim myDirInfo As New DirectoryInfo(myPath)
            '
            '       Dateien anzeigen
            '
            If String.IsNullOrEmpty(myFilter) = True Then
                For Each fi As FileInfo In myDirInfo.GetFiles()
                    Dim myLV As New ListViewItem(fi.Name, "file")
                    myLV.SubItems.Add(fi.Length.ToString())
                    myLV.SubItems.Add(fi.CreationTime.ToString("dd.MM.yyyy"))
                    myLV.Tag = fi
                    ListView1.Items.Add(myLV)
                Next
            Else
                '
                '       Nach Filter anzeigen !
                '
                For Each fi As FileInfo In myDirInfo.GetFiles()
                    ' With the filter set to ".ef1", only encrypted files are listed.
                    If fi.Name.EndsWith(myFilter) Then
                        Dim myLV As New ListViewItem(fi.Name, "file")
                        myLV.SubItems.Add(fi.Length.ToString())
                        myLV.SubItems.Add(fi.CreationTime.ToString("dd.MM.yyyy"))
                        myLV.Tag = fi
                        ListView1.Items.Add(myLV)
                    End If
                Next
            End If

        Catch Ex As Exception
            ' On an unreadable folder the error is shown and the list stays empty.
            MessageBox.Show(Ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ListView1.EndUpdate()
        Cursor = Cursors.Default
    End Sub
    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
    End Sub
    Private Sub ListView1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListView1.DoubleClick
        '
        '   DoubleClick - Starten
        '
        Run_Button_Process()
    End Sub
    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Toggles masking of the password box.
        If CheckBox1.Checked = True Then
            TextBoxPw.PasswordChar = "*"
        Else
            TextBoxPw.PasswordChar = ""
        End If
    End Sub
    Private Sub ListView1_DragEnter(sender As Object, e As DragEventArgs) Handles ListView1.DragEnter
        e.Effect = DragDropEffects.Copy
        ' The list is cleared as soon as a drag enters, before any drop happens.
        ListView1.Items.Clear()
    End Sub
    Private Sub ListView1_DragDrop(sender As Object, e As DragEventArgs) Handles ListView1.DragDrop
        ' Non-file drag data yields Nothing and ends the handler.
        Dim files() As String = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())
        If files Is Nothing Then Exit Sub

        For j As Integer = 0 To files.Length - 1  '   Alle anzeigen
            ' Dropped folders are skipped; only files are listed.
            If Not System.IO.File.Exists(files(j)) Then Continue For
            '
            '   Geht so nicht, da der pathname auch immer mitgeliefert wird!
            '
            ToolStripStatusLabel1.Text = System.IO.Path.GetDirectoryName(files(j))
            ' Each dropped file overwrites the label, so the label holds the folder of the last
            ' dropped file.
            Dim File As New System.IO.FileInfo(files(j))
            Dim myLV As New ListViewItem(File.Name, "file")
            myLV.SubItems.Add(File.Length.ToString())
            myLV.SubItems.Add(File.CreationTime.ToString("dd.MM.yyyy"))
            ListView1.Items.Add(myLV)
        Next
    End Sub
    ''' <summary>
    ''' Shared by all columns and flipped after every click, so the first click sorts descending.
    ''' </summary>
    Private m_Sort As SortOrder = SortOrder.Descending
    Private Sub ListView1_ColumnClick_1(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        Select Case e.Column
            Case 0
                ' The name column uses the built-in text sort, which needs the custom sorter
                ' cleared.
                ListView1.ListViewItemSorter = Nothing
                ListView1.Sorting = m_Sort
            Case 1
                ' The size and date columns use their own comparers with the current order.
                ListView1.ListViewItemSorter = New SortBySize(m_Sort)
            Case 2
                ListView1.ListViewItemSorter = New SortByDate(m_Sort)
        End Select

        If m_Sort = SortOrder.Ascending Then
            m_Sort = SortOrder.Descending
        ElseIf m_Sort = SortOrder.Descending Then
            m_Sort = SortOrder.Ascending
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The filter is set only when the list already shows files.
        If ListView1.Items.Count > 0 Then
            ' Limits the listing to files with the encryption extension and shows the button that
            ' clears the filter.
            Form1.myFilter = Form1.File_Extension
            Button1.BackColor = Color.GreenYellow
            ButtonFilterOff.Visible = True
            Try
                Update_Dir(ToolStripStatusLabel1.Text)
            Catch ex As Exception

            End Try
        End If
    End Sub
    Private Sub ButtonFilterOff_Click(sender As Object, e As EventArgs) Handles ButtonFilterOff.Click
        Try
            ' An empty filter makes Update_Dir list every file again.
            Form1.myFilter = ""
            Button1.BackColor = Color.Transparent
            ButtonFilterOff.Visible = False
            Update_Dir(ToolStripStatusLabel1.Text)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' Opens the about dialog modally and disposes it afterward.
        Dim myForm As New FormAbout

        myForm.ShowDialog()
        myForm.Dispose()
    End Sub
End Class
