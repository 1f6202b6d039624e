Imports System.Configuration
Imports Utility.AiPlat.NLP

Public Class NLPTests

    ''' <summary>
    ''' The same Tts app that StartPlatform tells the platform to accept.
    ''' </summary>
    Private ReadOnly app_id As String = ConfigurationManager.AppSettings("Tts.app_id")
    Private ReadOnly app_key As String = ConfigurationManager.AppSettings("Tts.app_key")

    Public Sub New()
        StartPlatform()
    End Sub

    <Fact>
    Sub Signs_text_with_spaces_Chinese_and_form_characters_so_the_platform_accepts_it()
        Dim result As String = Nothing
        ' Space, "&", "=", "+", "%" and Chinese must be encoded alike in the posted body and in
        ' the sign; any mismatch would come back as "sign invalid" instead of the echoed text.
        Assert.Empty(Logged(Sub() result = IM_NLP.TextTrans(New MD_NLP With {.text = "a b&c=d+e%f 你好", .type = 1}, app_id, app_key)))
        Assert.Equal("[type 1] a b&c=d+e%f 你好", result)
    End Sub

    <Fact>
    Sub Platform_error_and_failed_request_are_shown_as_errors_with_an_empty_result()
        Dim nlp As New MD_NLP With {.text = "hello", .source = "en", .target = "zh"}
        Dim result As String = Nothing
        ' A wrong key yields a sign the platform refuses; Request logs its msg as Err and returns
        ' an empty string.
        Assert.Equal({"[Err] sign invalid"}, Logged(Sub() result = IM_NLP.TextTranslate(nlp, app_id, "wrong_key")))
        Assert.Equal("", result)

        ' Nothing listens on port 9 of this machine.
        Assert.StartsWith("'' [Err] ", WithSettings(
            "<add key=""AiPlat.Url"" value=""http://127.0.0.1:9/"" />",
            Sub()
                Dim failed As String = Nothing
                ' The connection fails, so the exception's message is logged as Err; only the
                ' start is checked, since that message varies.
                Dim shown As String() = Logged(Sub() failed = IM_NLP.TextTranslate(New MD_NLP With {.text = "hello", .source = "en", .target = "zh"}, "2000002", "test_key"))
                AppDomain.CurrentDomain.SetData("seen", $"'{failed}' {String.Join(" ", shown)}")
            End Sub))
    End Sub
End Class
