Imports System.IO
Imports System.Security.Cryptography

''' <summary>
''' Encrypts and decrypts whole files with AES (Rijndael); key and IV are derived from the key string.
''' </summary>
Public Module AE_Secure
    Private ReadOnly Salt As Byte() = System.Text.Encoding.ASCII.GetBytes("ValvoRia.AE_Secure")

    Public Function EncryptFile(ByVal inFile As String, ByVal outFile As String, ByVal key As String, ByVal bufferSize As Integer) As Boolean
        Return TransformFile(inFile, outFile, key, bufferSize, True)
    End Function

    Public Function DecryptFile(ByVal inFile As String, ByVal outFile As String, ByVal key As String, ByVal bufferSize As Integer) As Boolean
        Return TransformFile(inFile, outFile, key, bufferSize, False)
    End Function

    ' False on any failure: a missing input, a wrong password (a padding error), an I/O error. The
    ' output file is closed by then.
    Private Function TransformFile(ByVal inFile As String, ByVal outFile As String, ByVal key As String, ByVal bufferSize As Integer, ByVal encrypt As Boolean) As Boolean
        Try
            Using myAes As New RijndaelManaged, myKey As New Rfc2898DeriveBytes(key, Salt, 1000)
                myAes.Key = myKey.GetBytes(32)
                myAes.IV = myKey.GetBytes(16)
                Dim myTransform As ICryptoTransform = If(encrypt, myAes.CreateEncryptor(), myAes.CreateDecryptor())
                Using myIn As New FileStream(inFile, FileMode.Open, FileAccess.Read), myOut As New FileStream(outFile, FileMode.Create),
                      myCrypto As New CryptoStream(myOut, myTransform, CryptoStreamMode.Write)
                    Dim myBuffer(bufferSize - 1) As Byte
                    Dim myCount As Integer = myIn.Read(myBuffer, 0, bufferSize)
                    Do While myCount > 0
                        myCrypto.Write(myBuffer, 0, myCount)
                        myCount = myIn.Read(myBuffer, 0, bufferSize)
                    Loop
                End Using
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
