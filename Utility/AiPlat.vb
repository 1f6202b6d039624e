Imports System.Configuration

Namespace AiPlat

    ''' <summary>The credentials of an application registered on the AI platform.</summary>
    Public Class MD_AiPlat
        Public Property app_id As String
        Public Property app_key As String
    End Class

    Public Module IM_AiPlat

        ''' <summary>
        ''' The named app's stored credentials, from the appSettings "name.app_id" and
        ''' "name.app_key"; empty where none are stored.
        ''' </summary>
        Public Function LoadApp(name As String) As MD_AiPlat
            Return New MD_AiPlat With {
                .app_id = If(ConfigurationManager.AppSettings(name & ".app_id"), String.Empty),
                .app_key = If(ConfigurationManager.AppSettings(name & ".app_key"), String.Empty)
            }
        End Function
    End Module
End Namespace
