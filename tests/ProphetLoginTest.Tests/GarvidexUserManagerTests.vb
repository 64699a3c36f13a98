Imports ProphetLoginTest
Imports Xunit

Public Class GarvidexUserManagerTests
    ' alice's hash and salt from stubs/LoginService/users.xml: Base64 SHA-1 of "alice-pass" and the salt's bytes.
    Private Const PassHash As String = "Z4u3BVpLFcCPkRk2JZ+hp5cYwPw="
    Private ReadOnly Salt As New Guid("3f2504e0-4f89-11d3-9a0c-0305e82c3301")

    <Fact>
    Public Sub ValidateUserAcceptsOnlyThePasswordWithItsOwnSalt()
        Dim manager As New GarvidexUserManager()
        Assert.True(manager.ValidateUser("alice-pass", PassHash, Salt))
        Assert.False(manager.ValidateUser("Alice-pass", PassHash, Salt))
        Assert.False(manager.ValidateUser("alice-pass", PassHash, Guid.NewGuid()))
    End Sub
End Class
