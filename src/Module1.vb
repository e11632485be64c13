' Shared checks run before processing: a demo-use counter kept on Form1, and a guard that makes
' sure a password box is not empty, prompting when needed.
Option Explicit On

Module Module1
    '#######   Demo Version Ctr   #########
    Public Function TestDemoCtr() As Boolean
        If Not Form1.DemoVersion Then
            Return True
        Else
            ' The counter is tested before it is raised, so starting from 0, calls at 0 through 24
            ' pass and bring it to 25; the next call is refused and disables ButtonProcess.
            If Form1.DemoCtr >= 25 Then
                MessageBox.Show("Demoversion am Limit! Bitte upgraden Sie auf die Vollversion.", "Sorry!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Form1.ButtonProcess.Enabled = False
                Return False
            Else
                Form1.DemoCtr += 1
                Return True
            End If
        End If

    End Function

    Function Check_Password(ByVal tb1 As System.Windows.Forms.TextBox) As Boolean
        If String.IsNullOrEmpty(tb1.Text) Then
            Dim ColorTemp As System.Drawing.Color
            Dim aPW As String = InputBox("Bitte Passwort eingeben:", "")
            If Not String.IsNullOrEmpty(aPW) Then
                tb1.Text = aPW
                Return True
            Else
                ' The red background shows only while the modal message is open, and the old
                ' colour is restored before returning False.
                ColorTemp = tb1.BackColor
                tb1.BackColor = Color.Red
                MessageBox.Show("Bitte Password eingeben!")
                tb1.BackColor = ColorTemp
                Return False
            End If
        Else
            Return True
        End If
    End Function
End Module
