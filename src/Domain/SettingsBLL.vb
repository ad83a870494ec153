Imports System.Configuration

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Hospital settings, from web.config
    ''' </summary>
    Public Class SettingsBLL

        Public Function GetHospitalSettings() As HospitalSettingsDto
            Return New HospitalSettingsDto With {.WebImagePath = ConfigurationManager.AppSettings("WebImagePath")}
        End Function

    End Class

    Public Class HospitalSettingsDto
        ''' <summary>Where patient photos are served from</summary>
        Public Property WebImagePath As String
    End Class

    ''' <summary>
    ''' MRD settings, from web.config
    ''' </summary>
    Public Class MRDSettingsBLL

        Public Function GetMRDSettngs() As MRDSettingsDto
            Return New MRDSettingsDto With {.MrdNoRights = CBool(ConfigurationManager.AppSettings("MrdNoRights"))}
        End Function

    End Class

    Public Class MRDSettingsDto
        ''' <summary>Whether the MRD No column shows</summary>
        Public Property MrdNoRights As Boolean
    End Class

End Namespace
