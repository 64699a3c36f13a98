Imports System.Security.Cryptography
Imports System.Text
Imports System.Web
Imports System.Guid


Public Class GarvidexUserManager
    Private Function ComputeHashString(ByVal password As String, ByVal salt As System.Guid) As String
        Dim HashValue As Byte()
        Dim MessageBytes As Byte() = Encoding.UTF8.GetBytes(password)
        Dim SaltValueBytes As Byte() = salt.ToByteArray()

        'Create a new Byte array that is the same size as 
        'the key bytes and salt value bytes combined.
        Dim ValueToHash As Byte() = New Byte(MessageBytes.Length + SaltValueBytes.Length - 1) {}

        'Copy the key bytes to the beginning of the value to hash
        For index As Integer = 0 To MessageBytes.Length - 1 Step 1
            ValueToHash(index) = MessageBytes(index)
        Next

        'Copy the salt value to the end of the value to hash
        For index As Integer = 0 To SaltValueBytes.Length - 1 Step 1
            ValueToHash(MessageBytes.Length + index) = SaltValueBytes(index)
        Next

        Dim SHA1 As SHA1 = System.Security.Cryptography.SHA1.Create()
        HashValue = SHA1.ComputeHash(ValueToHash)

        Return Convert.ToBase64String(HashValue)

    End Function
    Public Function ValidateUser(ByVal password As String, ByVal passHash As String, ByVal salt As System.Guid) As Boolean
        Dim hashString As String = ComputeHashString(password, salt)
        If String.Compare(hashString, passHash, False) = 0 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
