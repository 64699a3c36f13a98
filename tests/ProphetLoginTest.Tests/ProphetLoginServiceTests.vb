Imports ProphetLoginTest.ProphetLoginService
Imports Xunit

<Collection("Login service stand-in")>
Public Class ProphetLoginServiceTests
    <Fact>
    Public Sub AuthorizeAuthorize2AndAuthorizeMobileBringBackTheUsersUserAuth()
        Dim client As New ProphetLoginTest.ProphetLoginService.ProphetLoginService()
        ' All three operations are answered by the stub's one Authorize, so each should bring back
        ' bob's same fields.
        For Each auth As UserAuth In {client.Authorize("bob", "bob-pass"), client.Authorize2("bob", "bob-pass", "1.0"), client.AuthorizeMobile("bob", "bob-pass")}
            Assert.Equal("1002", auth.ID)
            Assert.False(auth.IsActiveAccount)
            Assert.Equal("Inactive", auth.AcountStatusDesc)
            Assert.Equal(100, auth.CompanyID)
        Next
    End Sub

    <Fact>
    Public Async Function AsyncCallRaisesItsOwnCompletedEvent() As Task
        Dim client As New ProphetLoginTest.ProphetLoginService.ProphetLoginService()
        ' AuthorizeMobileAsync reports only through the AuthorizeMobileCompleted event, so the
        ' handler turns that event into a task the test can await.
        Dim completed As New TaskCompletionSource(Of AuthorizeMobileCompletedEventArgs)()
        AddHandler client.AuthorizeMobileCompleted, Sub(sender, e) completed.SetResult(e)
        client.AuthorizeMobileAsync("alice", "alice-pass", "state")
        ' WhenAny gives back whichever task ends first. If 10 seconds pass with no event, it is
        ' the delay task and Assert.Same fails.
        Assert.Same(completed.Task, Await Task.WhenAny(completed.Task, Task.Delay(10000)))
        Dim args As AuthorizeMobileCompletedEventArgs = completed.Task.Result
        ' The third argument of the async call comes back as UserState.
        Assert.Equal("state", args.UserState)
        Assert.Equal("CompanyDB100", args.Result.Database)
    End Function

    <Fact>
    Public Sub LocalUrlSwitchesDefaultCredentialsOnUntilUrlMovesUnlessTheCallerSetThem()
        Dim client As New ProphetLoginTest.ProphetLoginService.ProphetLoginService()
        ' A new client starts with the test configuration's local URL, so default credentials are
        ' on. Moving Url to a remote host turns them off.
        Assert.True(client.UseDefaultCredentials)
        client.Url = "https://www.login-service.example/webservices/LoginService.asmx"
        Assert.False(client.UseDefaultCredentials)

        ' Here the caller set UseDefaultCredentials, so a later change of Url leaves it on.
        Dim chosen As New ProphetLoginTest.ProphetLoginService.ProphetLoginService() With {.UseDefaultCredentials = True}
        chosen.Url = "https://www.login-service.example/webservices/LoginService.asmx"
        Assert.True(chosen.UseDefaultCredentials)
    End Sub
End Class
