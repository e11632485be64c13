''' <summary>
''' Checks the licence dialog and demo mode. Because ClassLicense.CheckLicense returns False for any
''' key, every start here stays in demo mode.
''' </summary>
Public Class LicenseTests
    <Fact>
    Public Sub SaveIdWithAMadeUpKeyKeepsDemoModeAndWritesNoLicenceFile()
        Ui.Run(Sub()
                   ' The four parts are typed and Save ID is clicked; OK closes the ProductID
                   ' message, and the licence dialog opens again, where Start! is clicked.
                   Ui.StartForm1("TBS1=1234", "TBS2=5678", "TBS3=9012", "TBS4=3456", "Save ID", "OK", "Start!")
                   Assert.Equal({"License - Serial Nr???", "ProductID", "License - Serial Nr???"}, Ui.Titles)
                   Assert.True(Form1.DemoVersion)
                   ' The refused key leaves no licence file behind.
                   Assert.False(File.Exists(Form1.FileSerialNo))
               End Sub)
    End Sub

    <Fact>
    Public Sub LicenceFileIsReadBackButItsKeyIsRefused()
        Ui.Run(Sub()
                   ' The licence file is put in a temp folder, which is deleted after the test.
                   Form1.FileSerialNo = Path.Combine(Ui.NewFolder(), "AESN35657.dat")
                   Assert.False(New ClassLicense().CheckLicenseFile())
                   Call New ClassLicense().WriteLicense("1234", "5678", "9012", "3456")
                   Dim myLic As New ClassLicense
                   Assert.False(myLic.CheckLicenseFile())
                   ' The four parts are read back into L1..L4 even though CheckLicense refuses
                   ' them.
                   Assert.Equal({"1234", "5678", "9012", "3456"}, {myLic.L1, myLic.L2, myLic.L3, myLic.L4})
               End Sub)
    End Sub

    <Fact>
    Public Sub DemoModeCountsRunsAndRefusesTheRunAtTheLimit()
        Ui.Run(Sub()
                   Dim myDir As String = Ui.NewFolder()
                   File.WriteAllText(Path.Combine(myDir, "a.txt"), "a")
                   Dim myForm As Form1 = Ui.StartForm1("Start!")
                   Ui.ShowFolder(myForm, myDir)
                   myForm.CheckBoxAutoMode.Checked = True
                   ' Keeping a.txt gives the second run a file to encrypt.
                   myForm.CheckBoxDelOrg.Checked = False
                   ' Starting at 24, one run raises the counter to 25, and the run after that is
                   ' refused with "Sorry!", which also disables Do!.
                   Form1.DemoCtr = 24
                   Ui.RunOnAll(myForm, "geheim")
                   Assert.Equal(25, Form1.DemoCtr)
                   Assert.True(File.Exists(Path.Combine(myDir, "a.txt.ef1")))
                   File.Delete(Path.Combine(myDir, "a.txt.ef1"))
                   Ui.Answer("OK")
                   Ui.RunOnAll(myForm, "geheim")
                   Assert.Equal({"License - Serial Nr???", "Sorry!"}, Ui.Titles)
                   Assert.False(myForm.ButtonProcess.Enabled)
                   Assert.False(File.Exists(Path.Combine(myDir, "a.txt.ef1")))
               End Sub)
    End Sub
End Class
