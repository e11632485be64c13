''' <summary>
''' Drives encryption and decryption through Form1 as a user would, with Ui queuing the dialog
''' answers. ShowFiles sets myDir, which FileNames reads, so it must run first, and only inside
''' Ui.Run, which deletes the folder afterwards. The tests compare two things: the folder's real
''' contents, and the names Form1 lists.
''' </summary>
Public Class CryptTests
    Private myDir As String
    ''' <summary>
    ''' b.bin holds i*7 mod 256 for i from 0 to 9999; for example, i=40 gives 280-256=24. Its 10000
    ''' bytes take three reads of 4096 bytes, the last one 1808 bytes.
    ''' </summary>
    Private myFiles As New Dictionary(Of String, Byte()) From {
        {"a.txt", Text.Encoding.UTF8.GetBytes("Geheimer Text")},
        {"b.bin", Enumerable.Range(0, 10000).Select(Function(i) CByte(i * 7 Mod 256)).ToArray()}}

    ''' <summary>
    ''' Form1 in Auto Mode with a new folder of a.txt and b.bin (larger than the 4096-byte buffer) in
    ''' its list.
    ''' </summary>
    Private Function ShowFiles(ByVal ParamArray answers() As String) As Form1
        myDir = Ui.NewFolder()
        For Each myFile In myFiles
            File.WriteAllBytes(Path.Combine(myDir, myFile.Key), myFile.Value)
        Next
        ' "Start!" answers the licence dialog that opens first, so the test's own answers follow
        ' it in order.
        Dim myForm As Form1 = Ui.StartForm1({"Start!"}.Concat(answers).ToArray())
        Ui.ShowFolder(myForm, myDir)
        ' The tests expect Do! to decrypt a .ef1 file and to encrypt any other file while this box
        ' is checked.
        myForm.CheckBoxAutoMode.Checked = True
        Return myForm
    End Function

    ''' <summary>
    ''' Reads the disk, not the list, in name order, so the asserts do not depend on the list's
    ''' order.
    ''' </summary>
    Private Function FileNames() As String()
        Return Directory.GetFiles(myDir).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n).ToArray()
    End Function

    <Fact>
    Public Sub EncryptsSelectedFilesAndDecryptsThemOnlyWithThePassword()
        Ui.Run(Sub()
                   Dim myForm As Form1 = ShowFiles()
                   Ui.RunOnAll(myForm, "geheim")
                   ' Only .ef1 names remain, so the originals are expected to be deleted by
                   ' default.
                   Assert.Equal({"a.txt.ef1", "b.bin.ef1"}, FileNames())
                   For Each myFile In myFiles
                       Assert.NotEqual(myFile.Value, File.ReadAllBytes(Path.Combine(myDir, myFile.Key & ".ef1")))
                   Next
                   Assert.Equal({"a.txt.ef1", "b.bin.ef1"}, Ui.ListedNames(myForm).OrderBy(Function(n) n))
                   ' With a wrong password, no decrypted file may be left behind, and each .ef1
                   ' must stay.
                   Ui.RunOnAll(myForm, "falsch")
                   Assert.Equal({"a.txt.ef1", "b.bin.ef1"}, FileNames())
                   myForm.TextBoxPw.Text = "geheim"
                   Ui.SelectAll(myForm)
                   ' A double-click on the list is expected to run the same job as Do!.
                   Ui.Raise(myForm.ListView1, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal({"a.txt", "b.bin"}, FileNames())
                   For Each myFile In myFiles
                       ' A byte-for-byte round trip, so b.bin also checks the writes across the
                       ' buffer boundaries.
                       Assert.Equal(myFile.Value, File.ReadAllBytes(Path.Combine(myDir, myFile.Key)))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub ExistingTargetIsKeptWhenOverwriteIsDeclined()
        Ui.Run(Sub()
                   ' Each "No" declines one overwrite question: a.txt would be encrypted onto the
                   ' existing a.txt.ef1, and a.txt.ef1 would be decrypted onto the existing a.txt.
                   Dim myForm As Form1 = ShowFiles("No", "No")
                   File.WriteAllText(Path.Combine(myDir, "a.txt.ef1"), "alt")
                   myForm.TextBoxPw.Text = "geheim"
                   For Each myName As String In {"a.txt", "a.txt.ef1"}
                       myForm.ListView1.SelectedItems.Clear()
                       myForm.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = myName).Selected = True
                       myForm.ButtonProcess.PerformClick()
                   Next
                   Assert.Equal({"License - Serial Nr???", "Encrypt File", "Decrypt File"}, Ui.Titles)
                   Assert.Equal("alt", File.ReadAllText(Path.Combine(myDir, "a.txt.ef1")))
                   Assert.Equal(myFiles("a.txt"), File.ReadAllBytes(Path.Combine(myDir, "a.txt")))
               End Sub)
    End Sub

    <Fact>
    Public Sub EmptyPasswordIsAskedForAndACancelRunsNothing()
        Ui.Run(Sub()
                   ' These answers cover the dialogs of both presses in turn: Cancel, then OK,
                   ' then the text box filled with geheim followed by OK.
                   Dim myForm As Form1 = ShowFiles("Cancel", "OK", "=geheim", "OK")
                   myForm.ListView1.Items(0).Selected = True
                   myForm.ButtonProcess.PerformClick()
                   Assert.Equal({"a.txt", "b.bin"}, FileNames())
                   ' A counter still at 0 shows that the cancelled press ran nothing.
                   Assert.Equal(0, Form1.DemoCtr)
                   myForm.ButtonProcess.PerformClick()
                   Assert.Equal("geheim", myForm.TextBoxPw.Text)
                   ' Only Items(0), a.txt, was selected, so b.bin stays as it was.
                   Assert.Equal({"a.txt.ef1", "b.bin"}, FileNames())
               End Sub)
    End Sub
End Class
