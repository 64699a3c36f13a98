Imports System.Reflection
Imports System.Windows.Forms
Imports LoginService
Imports ProphetLoginTest
Imports Xunit

<Collection("Login service stand-in")>
Public Class FrmMainTests
    ''' <summary>
    ''' Not ReadOnly in the fixture, because UnreachableServiceShowsTheWebException puts a restarted
    ''' listener in its place.
    ''' </summary>
    Private ReadOnly StandIn As LoginServiceStandIn

    Public Sub New(ByVal standIn As LoginServiceStandIn)
        Me.StandIn = standIn
    End Sub

    ' Makes the main form the way the program's start does.
    Private Class StartedApplication
        Inherits ProphetLoginTest.My.MyApplication

        Public Function CreateMainForm() As Form
            ' OnCreateMainForm is the protected hook the application model uses to set MainForm.
            ' Calling it directly gives the startup form without starting a message loop.
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    Private Shared Function ShownForm(ByVal userName As String, ByVal password As String) As FrmMain
        Dim form As New FrmMain()
        ' The form is shown before the boxes are filled because PerformClick only raises Click on
        ' a control that can be selected, which needs it visible.
        form.Show()
        form.txtUserName.Text = userName
        form.txtPassword.Text = password
        Return form
    End Function

    <Fact>
    Public Sub StartOpensFrmMainWithBlankLoginTimeAndCursorInUsername()
        ' The cast throws if the startup form is not FrmMain.
        Using form As FrmMain = CType(New StartedApplication().CreateMainForm(), FrmMain)
            form.Show()
            Assert.Equal("", form.lblLoginTime.Text)
            Assert.Same(form.txtUserName, form.ActiveControl)
        End Using
    End Sub

    <Fact>
    Public Sub PButtonShowsAndHidesThePassword()
        ' The password starts masked, so the first click must unmask it and the second mask it
        ' again.
        Using form As FrmMain = ShownForm("", "secret")
            form.btnViewPassword.PerformClick()
            Assert.False(form.txtPassword.UseSystemPasswordChar)
            form.btnViewPassword.PerformClick()
            Assert.True(form.txtPassword.UseSystemPasswordChar)
        End Using
    End Sub

    <Fact>
    Public Sub LoginShowsTheUsersValuesAndTheTimeTaken()
        Using form As FrmMain = ShownForm("carol", "carol-pass")
            form.btnLogin.PerformClick()
            ' The lines must come in this order. The AuthKey is the fresh Guid.NewGuid() from the
            ' stub, 36 characters in the default format. \r?\n accepts either line ending.
            Assert.Matches("^AuthKey: [0-9a-f-]{36}\r?\nDatabase: CompanyDB200\r?\nServer: sql02.localhost\r?\n" &
                           "IsTempPass: True\r?\nIsAccountActive: True\r?\nAccountStatusDesc: Temporary password\r?\n$", form.RichTextBox1.Text)
            ' Seconds and three digits of milliseconds, for example "0.042 (s.ms)".
            Assert.Matches("^\d+\.\d{3} \(s\.ms\)$", form.lblLoginTime.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EnterInThePasswordBoxLogsIn()
        Using form As FrmMain = ShownForm("alice", "alice-pass")
            ' OnKeyDown is protected, so reflection calls it on the password box to raise KeyDown
            ' as a real Enter press would.
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.txtPassword, {New KeyEventArgs(Keys.Enter)})
            Assert.Contains("AccountStatusDesc: Active", form.RichTextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WrongPasswordShowsTheSoapFault()
        Using form As FrmMain = ShownForm("alice", "wrong")
            form.btnLogin.PerformClick()
            Assert.StartsWith("****** Exception Raised ******", form.RichTextBox1.Text)
            ' The stub's "soap:Client" fault code reaches the form as the envelope namespace, a
            ' colon, and the local name.
            Assert.Contains("SOAP-Fault code: http://schemas.xmlsoap.org/soap/envelope/:Client", form.RichTextBox1.Text)
            Assert.Contains("Message: Unknown user name or wrong password.", form.RichTextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UnreachableServiceShowsTheWebException()
        ' Closing the shared listener makes the request to the configured URL fail.
        StandIn.Listener.Close()
        Try
            Using form As FrmMain = ShownForm("alice", "alice-pass")
                form.btnLogin.PerformClick()
                Assert.Contains("Web Exception Occured: ", form.RichTextBox1.Text)
            End Using
        Finally
            StandIn.Listener = LoginServiceStub.Start(LoginServiceStandIn.Prefix())
        End Try
    End Sub
End Class
