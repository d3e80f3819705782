Imports System.Configuration
Imports System.IO
Imports Xunit

''' <summary>
''' Starts the gateway replacement (stubs/) on the port that App.config names, for every test,
''' and stops it afterwards. The library's module state is shared by the whole process, so all
''' tests sit in this one collection and run one at a time.
''' </summary>
Public Class GatewayFixture
    Implements IDisposable

    Private ReadOnly server As Process

    Public Sub New()
        UseSettings()
        Dim exe As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "bin", "GatewayStub.exe"))
        server = Process.Start(New ProcessStartInfo("mono", """" & exe & """ 18790") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        If server.StandardOutput.ReadLine() Is Nothing Then Throw New InvalidOperationException("the gateway replacement did not start")
    End Sub

    ''' <summary>
    ''' Hands this project's App.config settings to the library's My.Settings, before any module
    ''' creates its client. A host program's own .config does this by itself, but under a test
    ''' runner Mono looks for the settings beside an entry assembly that the test domain lacks.
    ''' </summary>
    Public Shared Sub UseSettings(Optional ByVal name As String = Nothing, Optional ByVal value As String = Nothing)
        Dim settings As SettingsBase = CType(GetType(SMS_DLL.SMS_Sender_lib).Assembly.GetType("SMS_DLL.My.MySettings").GetProperty("Default").GetValue(Nothing), SettingsBase)
        Dim section As ClientSettingsSection = CType(ConfigurationManager.GetSection("applicationSettings/SMS_DLL.My.MySettings"), ClientSettingsSection)
        For Each setting As SettingElement In section.Settings
            Dim unused As Object = settings(setting.Name)
            settings.PropertyValues(setting.Name).PropertyValue = If(setting.Name = name, value, setting.Value.ValueXml.InnerText)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        server.WaitForExit()
    End Sub
End Class

<CollectionDefinition("Gateway")>
Public Class GatewayCollection
    Implements ICollectionFixture(Of GatewayFixture)
End Class

Public Module Host
    ''' <summary>A library object for the service, connected the way a host connects it.</summary>
    Public Function Connected(ByVal service As Integer, Optional ByVal user As String = "demo", Optional ByVal password As String = "demo123", Optional ByVal line As String = "5000100") As SMS_DLL.SMS_Sender_lib
        Dim sms As New SMS_DLL.SMS_Sender_lib With {.SMS_Service = service, .SMS_Number = line}
        Assert.True(sms.SMS_Connect(user, password))
        Return sms
    End Function
End Module
