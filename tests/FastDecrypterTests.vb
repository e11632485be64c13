''' <summary>
''' Checks the fast decrypter window and a program start with a file argument. The last test runs
''' this assembly in a separate mono process; Probe.Main starts Form1 there and prints the dialog
''' titles, the status bar text and the listed names, one per line. EncryptWithForm1 makes the .ef1
''' input with Form1's own job, so decryption reads the program's own format.
''' </summary>
Public Class FastDecrypterTests
    Private Const Password As String = "geheim"

    ''' <summary>
    ''' Makes dir/a.txt.ef1 of the bytes with Form1's encrypt job, as a user would.
    ''' </summary>
    Private Function EncryptWithForm1(ByVal myDir As String, ByVal myBytes() As Byte) As String
        File.WriteAllBytes(Path.Combine(myDir, "a.txt"), myBytes)
        Dim myForm As Form1 = Ui.StartForm1("Start!")
        Ui.ShowFolder(myForm, myDir)
        myForm.CheckBoxAutoMode.Checked = True
        Ui.RunOnAll(myForm, Password)
        Return Path.Combine(myDir, "a.txt.ef1")
    End Function

    <Fact>
    Public Sub RefusesAFileWithoutTheExtensionAndKeepsAnExistingTarget()
        Ui.Run(Sub()
                   Dim myDir As String = Ui.NewFolder()
                   Dim myFile As String = Path.Combine(myDir, "a.txt.zip")
                   File.WriteAllText(myFile, "kein ef1")
                   File.WriteAllText(Path.Combine(myDir, "a.txt"), "Original")
                   File.WriteAllText(Path.Combine(myDir, "a.txt.ef1"), "alt")
                   ' The folder already holds a.txt, whose "Original" text the decrypter must not
                   ' overwrite.
                   Dim myFast As New Form_OpenFast
                   myFast.TextBox1.Text = myFile
                   myFast.TextBoxPw.Text = Password
                   myFast.Show()
                   ' The OK answers the refusal of a.txt.zip, and the No declines overwriting
                   ' a.txt on the second click; both dialogs are titled "Decrypt".
                   Ui.Answer("OK", "No")
                   myFast.Button4.PerformClick()
                   myFast.TextBox1.Text = Path.Combine(myDir, "a.txt.ef1")
                   myFast.Button4.PerformClick()
                   Assert.Equal({"Decrypt", "Decrypt"}, Ui.Titles)
                   Assert.Equal("kein ef1", File.ReadAllText(myFile))
                   Assert.Equal("Original", File.ReadAllText(Path.Combine(myDir, "a.txt")))
               End Sub)
    End Sub

    ''' <summary>
    ''' Runs this assembly as "mono ValvoRia.Tests.exe FILE ANSWERS..." (see Probe) and gives its output lines.
    ''' </summary>
    Private Function RunProgram(ByVal ParamArray args() As String) As String()
        ' Each argument is wrapped in double quotes so that a path with spaces stays one argument;
        ' for example, (X, Start!) gives: mono "/…/ValvoRia.Tests.exe" "X" "Start!". CodeBase is a
        ' file URI, which LocalPath turns into a path.
        Dim myInfo As New ProcessStartInfo("mono", String.Join(" ", {New Uri(GetType(Probe).Assembly.CodeBase).LocalPath}.Concat(args).Select(Function(a) """" & a & """"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using myProcess As Process = Process.Start(myInfo)
            ' All output is read before WaitForExit, so a full output pipe cannot leave the child
            ' process waiting forever.
            Dim myOutput As String = myProcess.StandardOutput.ReadToEnd()
            myProcess.WaitForExit()
            ' Empty lines are dropped, so the trailing newline adds no empty entry to the expected
            ' arrays.
            Return myOutput.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    <Fact>
    Public Sub CommandLineFileIsListedAndAnEf1FileOpensTheFastDecrypter()
        Ui.Run(Sub()
                   Dim myDir As String = Ui.NewFolder()
                   Dim myEf1 As String = EncryptWithForm1(myDir, {1, 2, 3})
                   File.WriteAllText(Path.Combine(myDir, "b.txt"), "b")
                   ' For a plain file, Form1 lists that file's folder: the status bar shows myDir
                   ' and the list shows b.txt.
                   Assert.Equal({"License - Serial Nr???", myDir, "b.txt"}, RunProgram(Path.Combine(myDir, "b.txt"), "Start!"))
                   ' For a .ef1 file, the fast decrypter opens instead: the password is typed and
                   ' DeCrypt is clicked, then OK closes the ValvoRia message. The status bar keeps
                   ' "Path ???" and no file is listed.
                   Assert.Equal({"License - Serial Nr???", "Schnell Decrypter!", "ValvoRia", "Path ???"},
                                RunProgram(myEf1, "Start!", "TextBoxPw=" & Password, "DeCrypt", "OK"))
                   Assert.Equal(New Byte() {1, 2, 3}, File.ReadAllBytes(Path.Combine(myDir, "a.txt")))
                   ' The decrypted bytes are back, and the .ef1 file is removed.
                   Assert.False(File.Exists(myEf1))
               End Sub)
    End Sub
End Class

''' <summary>
''' The entry of "mono ValvoRia.Tests.exe FILE ANSWERS...": starts Form1 as the program does, with FILE
''' as the program's first argument, answers the dialogs (see Ui.Answer) and prints their titles,
''' the status bar and the listed files.
''' </summary>
Module Probe
    Sub Main(ByVal args() As String)
        Ui.Run(Sub()
                   ' Only the answers are passed on; FILE stays in the process's own arguments,
                   ' where Form1 finds it.
                   Dim myForm As Form1 = Ui.StartForm1(args.Skip(1).ToArray())
                   ' Titles come first, then the status bar, then the names, which is the order
                   ' every expected array follows.
                   For Each myLine As String In Ui.Titles.Concat({myForm.ToolStripStatusLabel1.Text}).Concat(Ui.ListedNames(myForm))
                       Console.WriteLine(myLine)
                   Next
               End Sub)
    End Sub
End Module
