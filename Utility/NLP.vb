Imports System.Configuration
Imports System.Security.Cryptography
Imports Newtonsoft.Json.Linq
Imports Utility.Http
Imports Utility.Log

Namespace AiPlat.NLP

    ''' <summary>A translation request: text with type, or text with source and target.</summary>
    Public Class MD_NLP
        Public Property text As String
        Public Property type As Integer
        Public Property source As String
        Public Property target As String
    End Class

    ''' <summary>The platform's text translation interfaces, under the appSetting AiPlat.Url.</summary>
    Public Module IM_NLP

        ''' <summary>Translates by type code; returns data.trans_text.</summary>
        Public Function TextTrans(nlp As MD_NLP, app_id As String, app_key As String) As String
            Return Request("nlp/nlp_texttrans", "trans_text", app_id, app_key,
                           New Dictionary(Of String, String) From {{"text", nlp.text}, {"type", nlp.type.ToString()}})
        End Function

        ''' <summary>Translates from source to target language; returns data.target_text.</summary>
        Public Function TextTranslate(nlp As MD_NLP, app_id As String, app_key As String) As String
            Return Request("nlp/nlp_texttranslate", "target_text", app_id, app_key,
                           New Dictionary(Of String, String) From {{"text", nlp.text}, {"source", nlp.source}, {"target", nlp.target}})
        End Function

        ''' <summary>
        ''' Posts the parameters, signed, to the interface and returns the named field of the
        ''' answer's data. An error answer or a failed request is shown through IM_Log and gives an
        ''' empty string.
        ''' </summary>
        Private Function Request(api As String, field As String, app_id As String, app_key As String,
                                 parameters As Dictionary(Of String, String)) As String
            parameters("app_id") = app_id
            parameters("time_stamp") = DateTimeOffset.UtcNow.ToUnixTimeSeconds().ToString()
            parameters("nonce_str") = Guid.NewGuid().ToString("N")
            ' The sign is the upper-case MD5 of the parameters sorted by key, joined with their
            ' URL-encoded values, and the app_key appended.
            Dim query As String = String.Join("&", parameters.OrderBy(Function(p) p.Key, StringComparer.Ordinal).
                                                  Select(Function(p) p.Key & "=" & IM_Http.UrlEncode(p.Value)))
            Dim sign As String
            Using md5 As MD5 = MD5.Create()
                sign = String.Concat(md5.ComputeHash(Encoding.UTF8.GetBytes(query & "&app_key=" & app_key)).
                                     Select(Function(b) b.ToString("X2")))
            End Using
            Try
                Dim answer As JObject = JObject.Parse(IM_Http.Post(ConfigurationManager.AppSettings("AiPlat.Url") & api,
                                                                   query & "&sign=" & sign))
                If CInt(answer("ret")) <> 0 Then
                    IM_Log.Showlog(CStr(answer("msg")), MsgType.Err)
                    Return String.Empty
                End If
                Return CStr(answer("data")(field))
            Catch ex As Exception
                IM_Log.Showlog(ex.Message, MsgType.Err)
                Return String.Empty
            End Try
        End Function
    End Module
End Namespace
