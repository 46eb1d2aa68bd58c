Imports Common.BasisKlassen.SharedMethods
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' The licensing lookup in the 32-bit view of HKLM. Mono keeps that registry in files below
''' MONO_REGISTRY_PATH, here a temporary folder.
''' </summary>
Public Class CommonBasisKlassenTests
    ''' <summary>
    ''' Runs once, before the first test creates an instance, so every test in this class writes
    ''' into the same temporary registry folder; each test uses its own product key to keep its
    ''' values apart.
    ''' </summary>
    Shared Sub New()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", TestFolder.NewFolder())
    End Sub

    Private Shared Sub WriteLicensing(product As String, values As Dictionary(Of String, String))
        ' CreateSubKey opens the Licensing key if it exists and creates it otherwise; SetValue
        ' with a String stores every value as a string, so "1" reaches the reader as text.
        Using key = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Registry32).CreateSubKey(product & "\Licensing")
            For Each value In values
                key.SetValue(value.Key, value.Value)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub LicensingSettingsAreReadFromTheRegistry()
        WriteLicensing("SOFTWARE\Contoso\Lms", New Dictionary(Of String, String) From {{"UseLMSLicensing", "1"}, {"LmsLicenseServers", "27000@licsrv"}})

        ' A string value of "1" counts as LMS licensing on, and the server text comes back
        ' unchanged.
        Assert.True(ConfiguratorLogic.GetUseLMS("SOFTWARE\Contoso\Lms"))
        Assert.Equal("27000@licsrv", ConfiguratorLogic.GetLicenseServer("SOFTWARE\Contoso\Lms"))
    End Sub

    <Fact>
    Public Sub WithoutAUsableSettingNoLmsAndNoServer()
        WriteLicensing("SOFTWARE\Contoso\Zero", New Dictionary(Of String, String) From {{"UseLMSLicensing", "0"}})
        WriteLicensing("SOFTWARE\Contoso\Word", New Dictionary(Of String, String) From {{"UseLMSLicensing", "yes"}})

        ' "0", a non-numeric word and a product key that was never written all give False rather
        ' than an exception.
        Assert.False(ConfiguratorLogic.GetUseLMS("SOFTWARE\Contoso\Zero"))
        Assert.False(ConfiguratorLogic.GetUseLMS("SOFTWARE\Contoso\Word"))
        Assert.False(ConfiguratorLogic.GetUseLMS("SOFTWARE\Contoso\Missing"))
        Assert.Equal(String.Empty, ConfiguratorLogic.GetLicenseServer("SOFTWARE\Contoso\Zero"))
        Assert.Equal(String.Empty, ConfiguratorLogic.GetLicenseServer("SOFTWARE\Contoso\Missing"))
        ' A Nothing product path is not turned into an empty string: GetLicenseServer throws
        ' NullReferenceException.
        Assert.Throws(Of NullReferenceException)(Function() ConfiguratorLogic.GetLicenseServer(Nothing))
    End Sub
End Class
