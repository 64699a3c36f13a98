Imports System.Configuration
Imports System.Net
Imports LoginService
Imports Xunit

' Runs the login service stand-in (stubs/LoginService) at the service URL of the test configuration.
Public Class LoginServiceStandIn
    Implements IDisposable

    Private Const SettingName As String = "TestPOD_Logon_ProphetLoginService_ProphetLoginService"
    Public Listener As HttpListener

    Public Sub New()
        ' Mono's settings provider reads only the entry assembly's .config, and a test has none, so the
        ' URL of this assembly's .config is handed to My.Settings here.
        Dim section As ClientSettingsSection = CType(ConfigurationManager.GetSection("applicationSettings/ProphetLoginTest.My.MySettings"), ClientSettingsSection)
        ProphetLoginTest.My.MySettings.Default(SettingName) = section.Settings.Get(SettingName).Value.ValueXml.InnerText
        Listener = LoginServiceStub.Start(Prefix())
    End Sub

    Public Shared Function Prefix() As String
        Return New Uri(New ProphetLoginTest.ProphetLoginService.ProphetLoginService().Url).GetLeftPart(UriPartial.Authority) & "/"
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Listener.Close()
    End Sub
End Class

<CollectionDefinition("Login service stand-in")>
Public Class LoginServiceCollection
    Implements ICollectionFixture(Of LoginServiceStandIn)
End Class
