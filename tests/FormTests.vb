Imports DevExpress.XtraEditors

''' <summary>
''' The tests share one platform, started by StartPlatform, which does not translate but echoes the
''' text after the chosen pair, as "[zh-&gt;en] text", so each expected result can be written out in
''' full.
''' </summary>
Public Class TextTranslateTests

    Public Sub New()
        ' xUnit builds a new instance for every test, so this runs before each one, but
        ' StartPlatform starts the listener only on its first call.
        StartPlatform()
    End Sub

    <Fact>
    Sub Translates_the_chosen_pair_and_rebuilds_targets_when_the_source_changes()
        ' Open shows the form and pumps messages so that its load handlers have filled the lists
        ' before any control is read.
        Using form As TextTrans.TextTranslate = Open(Of TextTrans.TextTranslate)()
            Dim target As ImageComboBoxEdit = Find(Of ImageComboBoxEdit)(form, "targetBox")
            ' Pick sets the list's own index, so OnSelectedIndexChanged sets EditValue and raises
            ' EditValueChanged as a user's choice would; the source stays as the form chose it, zh
            ' by the expected result.
            Pick(target, "en")
            Find(Of MemoEdit)(form, "source_textBox").Text = "你好，世界"
            ' Click returns the log lines written during the click; none means no message was
            ' logged or shown.
            Assert.Empty(Click(form, "DoTransBtn"))
            Assert.Equal("[zh->en] 你好，世界", Find(Of MemoEdit)(form, "target_textBox").Text)

            ' Choosing jp as the source rebuilds the targets from it, leaving zh as the only one.
            Pick(Find(Of ImageComboBoxEdit)(form, "sourceBox"), "jp")
            Assert.Equal({"zh"}, Codes(target))
        End Using
    End Sub

    <Fact>
    Sub Refuses_no_target_empty_text_and_app_key_in_text_without_a_request()
        Using form As TextTrans.TextTranslate = Open(Of TextTrans.TextTranslate)()
            Dim text As MemoEdit = Find(Of MemoEdit)(form, "source_textBox")
            Dim result As MemoEdit = Find(Of MemoEdit)(form, "target_textBox")
            text.Text = "hello"
            ' No target has been picked yet, so the click is refused with an Info line and no
            ' result.
            Assert.Equal({"[Info] 目标语言缩写不能为空！"}, Click(form, "DoTransBtn"))
            Assert.Equal("", result.Text)

            Pick(Find(Of ImageComboBoxEdit)(form, "targetBox"), "en")
            text.Text = ""
            Assert.Equal({"[Info] 要翻译的文本不能为空！"}, Click(form, "DoTransBtn"))
            ' The text holds the key's name in mixed case and is still refused; each refusal
            ' leaves the result box empty, so none reached the platform.
            text.Text = "my App_Key is"
            Assert.Equal({"[Info] 要翻译的文本不能含有APP_KEY！"}, Click(form, "DoTransBtn"))
            Assert.Equal("", result.Text)
        End Using
    End Sub

    <Fact>
    Sub Without_a_stored_app_shows_empty_credentials_and_refuses_to_translate()
        ' The new AppDomain's settings hold only AiPlat.Url, so no app is stored, the boxes show
        ' empty credentials and the click is refused before any request is sent to the dead port.
        Assert.Equal("App_Id '', App_Key ''; [Info] App_Id不能为空！", WithSettings(
            "<add key=""AiPlat.Url"" value=""http://127.0.0.1:9/"" />",
            Sub()
                Using form As TextTrans.TextTranslate = Open(Of TextTrans.TextTranslate)()
                    Pick(Find(Of ImageComboBoxEdit)(form, "targetBox"), "en")
                    Find(Of MemoEdit)(form, "source_textBox").Text = "hello"
                    ' The delegate runs in the other AppDomain, so the result must come back
                    ' through its data "seen".
                    AppDomain.CurrentDomain.SetData("seen", $"App_Id '{Find(Of ButtonEdit)(form, "App_IdBox").Text}', " &
                                                            $"App_Key '{Find(Of ButtonEdit)(form, "App_KeyBox").Text}'; " &
                                                            String.Join(" ", Click(form, "DoTransBtn")))
                End Using
            End Sub))
    End Sub
End Class

Public Class TextTransTests

    Public Sub New()
        StartPlatform()
    End Sub

    <Fact>
    Sub Translates_by_type_and_refuses_empty_text()
        Using form As TextTrans.TextTrans = Open(Of TextTrans.TextTrans)()
            Dim text As MemoEdit = Find(Of MemoEdit)(form, "source_textBox")
            Dim result As MemoEdit = Find(Of MemoEdit)(form, "target_textBox")
            text.Text = "hello"
            Assert.Empty(Click(form, "DoTransBtn"))
            ' No type was chosen, so the form sends type 0, which the platform echoes in front of
            ' the text.
            Assert.Equal("[type 0] hello", result.Text)

            text.Text = ""
            ' TextTrans logs the empty text as Err, where TextTranslate logs it as Info.
            Assert.Equal({"[Err] 要翻译的文本不能为空！"}, Click(form, "DoTransBtn"))
            Assert.Equal("", result.Text)
        End Using
    End Sub
End Class
