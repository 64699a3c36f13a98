Imports System.Net
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Web
Imports System.Web.Services.Protocols

Public Class FrmMain

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Blank until the first login attempt finishes, when the Finally block of Login writes the
        ' elapsed time here.
        lblLoginTime.Text = ""
        txtUserName.Select()
    End Sub

    Private Sub Login()
        ' Declared before the Try so the Finally block can always stop it; if a failure happens
        ' before it is started, the label shows 0.000.
        Dim sw As New Stopwatch()
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Both outputs are reset first, so each attempt shows only its own result and time.
            RichTextBox1.Clear()

            lblLoginTime.Text = ""

            ' Create service instance
            Dim service As New ProphetLoginTest.ProphetLoginService.ProphetLoginService()

            ' Get login parameters
            Dim userName As String = txtUserName.Text
            Dim password As String = txtPassword.Text

            ' Start login stopwatch
            sw.Start()

            ' Call web service
            Dim auth As ProphetLoginTest.ProphetLoginService.UserAuth = _
                service.Authorize3(userName, password, "", 0)

            ' Display login results
            RichTextBox1.AppendText("AuthKey: " & auth.AuthKey & vbCrLf)
            ' Each field of the returned UserAuth goes on its own line, in a fixed order.
            RichTextBox1.AppendText("Database: " & auth.Database & vbCrLf)
            RichTextBox1.AppendText("Server: " & auth.Server & vbCrLf)
            RichTextBox1.AppendText("IsTempPass: " & auth.IsTempPassword.ToString & vbCrLf)
            RichTextBox1.AppendText("IsAccountActive: " & auth.IsActiveAccount.ToString & vbCrLf)
            RichTextBox1.AppendText("AccountStatusDesc: " & auth.AcountStatusDesc & vbCrLf)
        Catch exc As Exception
            Dim errorMessage As String = "****** Exception Raised ******" & vbCrLf
            Dim sb As New Text.StringBuilder()
            ProcessException(exc, sb)
            errorMessage += sb.ToString
            errorMessage += "******************************"
            ' Clearing discards any result lines already appended before the failure, leaving only
            ' the formatted error.
            RichTextBox1.Clear()
            RichTextBox1.AppendText(errorMessage)
        Finally
            ' Runs on success and on failure alike, so the cursor is always restored and a time is
            ' always shown. The label joins whole seconds with the millisecond part padded to
            ' three digits: 2.345 s gives "2.345 (s.ms)", and 1.05 s gives "1.050".
            Me.Cursor = Cursors.Default
            ' Stop login stopwatch
            sw.Stop()

            ' Display time taken to login
            lblLoginTime.Text = String.Format("{0}.{1:000} (s.ms)", Math.Floor(sw.Elapsed.TotalSeconds), sw.Elapsed.Milliseconds)

        End Try
    End Sub

    ''' <summary>
    ''' Appends a readable description of an exception and its inner chain to sb; when e is Nothing,
    ''' sb is left unchanged.
    ''' </summary>
    Private Sub ProcessException(ByVal e As Exception, ByVal sb As Text.StringBuilder)
        If e IsNot Nothing Then
            ' Process exception according to type
            If e.GetType() = GetType(WebException) Then
                Dim webExc As WebException = CType(e, WebException)
                If webExc.Response IsNot Nothing Then
                    Dim resp As WebResponse = webExc.Response
                    Dim respStream As Stream = resp.GetResponseStream()
                    ' When the server sent a response, its body is read as UTF-8 and shown in
                    ' place of the exception text. This branch adds no inner-exception or
                    ' stack-trace section.
                    If respStream.CanRead Then
                        Dim sr As New StreamReader(respStream, Encoding.UTF8)
                        sb.Append("Web Exception Occured: " & sr.ReadToEnd())
                    Else
                        sb.Append("Web Exception Occured: " & e.ToString())
                    End If
                    resp.Close()
                Else
                    sb.Append("Web Exception Occured: " & e.ToString())
                End If
            Else
                If e.GetType() = GetType(SoapException) Then
                    Dim soapExc As SoapException = CType(e, SoapException)
                    ' Adds the SOAP fault code, then a "Message: " prefix that the shared
                    ' e.Message append below completes.
                    With sb
                        .Append("System.Web.Services.Protocols.SoapException:")
                        .Append(Environment.NewLine)
                        .Append("SOAP-Fault code: " & soapExc.Code.ToString())
                        .Append(Environment.NewLine)
                        .Append("Message: ")
                    End With
                Else
                    sb.Append(e.GetType().FullName)
                    sb.Append(": ")
                End If

                sb.Append(e.Message)

                ' Recursion wraps each nested level in "---> ... --- End of Inner Exception ---",
                ' so nesting depth follows the length of the inner chain.
                If e.InnerException IsNot Nothing Then
                    sb.Append("---> ")
                    ProcessException(e.InnerException, sb)
                    sb.Append(Environment.NewLine)
                    sb.Append("--- End of Inner Exception ---")
                End If

                ' The outer stack trace comes after the whole inner-exception block.
                If Not String.IsNullOrEmpty(e.StackTrace) Then
                    sb.Append(Environment.NewLine)
                    sb.Append(e.StackTrace)
                End If
            End If
        End If
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in the password box runs the same login as the button.
            btnLogin_Click(sender, e)
        End If
    End Sub

    Private Sub btnViewPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewPassword.Click
        ' Toggles between masked and visible password text.
        txtPassword.UseSystemPasswordChar = Not txtPassword.UseSystemPasswordChar
    End Sub

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Login()
    End Sub

End Class
