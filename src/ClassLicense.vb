' STAND-IN: the licence key rule is the maker's and stands in none of this program's files, so
' CheckLicense refuses every key and the program runs in demo mode (Module1.TestDemoCtr).
Imports System.IO

''' <summary>
''' The licence file Form1.FileSerialNo holds the four parts of the product ID, one a line.
''' </summary>
Public Class ClassLicense
    Public L1, L2, L3, L4 As String

    Public Function CheckLicense(ByVal s1 As String, ByVal s2 As String, ByVal s3 As String, ByVal s4 As String) As Boolean
        Return False
    End Function

    Public Sub WriteLicense(ByVal s1 As String, ByVal s2 As String, ByVal s3 As String, ByVal s4 As String)
        File.WriteAllLines(Form1.FileSerialNo, {s1, s2, s3, s4})
    End Sub

    ''' <summary>
    ''' Reads the four parts into L1..L4; False when the file is missing or can't be read.
    ''' </summary>
    Public Function CheckLicenseFile() As Boolean
        Try
            Dim myLines() As String = File.ReadAllLines(Form1.FileSerialNo)
            L1 = myLines(0) : L2 = myLines(1) : L3 = myLines(2) : L4 = myLines(3)
            Return CheckLicense(L1, L2, L3, L4)
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
