Imports System.Configuration

Namespace My

    <SettingsProvider(GetType(MySettingsProvider))>
    Partial Friend NotInheritable Class MySettings
    End Class

    ''' <summary>
    ''' Reads the settings from the configuration file of the application domain: the program's
    ''' UPSWeb.exe.config, or a test's own .dll.config. Under Mono, LocalFileSettingsProvider gives
    ''' the user-scoped ones (test_url, production_url) their built-in defaults and, under a test
    ''' host, reads the host's file; and once a SOAP client exists, ConfigurationManager.GetSection
    ''' goes through System.Web and fails on these sections, so the file is opened here. A setting
    ''' the file lacks keeps its built-in default.
    ''' </summary>
    Friend Class MySettingsProvider
        Inherits LocalFileSettingsProvider

        Public Overrides Function GetPropertyValues(ByVal context As SettingsContext, ByVal properties As SettingsPropertyCollection) As SettingsPropertyValueCollection
            Dim values As New SettingsPropertyValueCollection
            Dim file As New ExeConfigurationFileMap With {.ExeConfigFilename = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile}
            Dim config As Configuration = ConfigurationManager.OpenMappedExeConfiguration(file, ConfigurationUserLevel.None)
            For Each setting As SettingsProperty In properties
                Dim value As New SettingsPropertyValue(setting)
                For Each scope As String In {"applicationSettings/", "userSettings/"}
                    Dim section As ClientSettingsSection = TryCast(config.GetSection(scope & CStr(context("GroupName"))), ClientSettingsSection)
                    If section IsNot Nothing AndAlso section.Settings.Get(setting.Name) IsNot Nothing Then
                        value.SerializedValue = section.Settings.Get(setting.Name).Value.ValueXml.InnerText
                    End If
                Next
                values.Add(value)
            Next
            Return values
        End Function

    End Class

End Namespace
