''' <summary>
''' Checks Form1's state after a demo start, the About box, and the password check boxes of Form1
''' and the fast decrypter.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartShowsLicenceDialogThenDemoWindowWithTree()
        Ui.Run(Sub()
                   Dim myForm As Form1 = Ui.StartForm1("Start!")
                   Assert.Equal({"License - Serial Nr???"}, Ui.Titles)
                   Assert.True(Form1.DemoVersion)
                   Assert.True(myForm.PanelDemo.Visible)
                   Dim myRoots = myForm.ExpTree1.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text)
                   ' The tree's roots are expected to include the program's own folder and "/"
                   ' shown as "/.", the form ExpTree uses so that paths below it do not start with
                   ' "//".
                   Assert.Contains(Application.StartupPath, myRoots)
                   Assert.Contains("/.", myRoots)
                   Assert.True(myForm.ListView1.Visible AndAlso myForm.StatusStrip1.Visible)
                   Assert.Equal("Do!", myForm.ButtonProcess.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTitleVersionAndNoProductIdInDemoMode()
        Ui.Run(Sub()
                   Dim myForm As Form1 = Ui.StartForm1("Start!")
                   Dim myAbout As New FormAbout
                   myAbout.Show()
                   Assert.Equal(myForm.Text, myAbout.Text)
                   Assert.Equal("DE 1.0.7b", myAbout.TBVersion.Text)
                   Assert.Contains("AES", myAbout.TextBox1.Text)
                   ' In demo mode no product ID was read, so the field stays empty.
                   Assert.Equal("", myAbout.TBS1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub PasswordCheckBoxesShowAndHideThePassword()
        Ui.Run(Sub()
                   Dim myForm As Form1 = Ui.StartForm1("Start!")
                   Dim myFast As New Form_OpenFast
                   For Each myPair In {Tuple.Create(myForm.CheckBox1, myForm.TextBoxPw), Tuple.Create(myFast.CheckBox1, myFast.TextBoxPw)}
                       myPair.Item1.Checked = False
                       ' ChrW(0) as PasswordChar shows the text plainly, and "*" masks it; both
                       ' forms are expected to behave the same way.
                       Assert.Equal(ChrW(0), myPair.Item2.PasswordChar)
                       myPair.Item1.Checked = True
                       Assert.Equal("*"c, myPair.Item2.PasswordChar)
                   Next
               End Sub)
    End Sub
End Class
