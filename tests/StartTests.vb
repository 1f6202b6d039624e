Imports DevExpress.XtraEditors

Public Class StartTests

    ''' <summary>Runs the program's own start with the arguments; describes the window it opens, then closes it.</summary>
    Private Function Start(ParamArray args As String()) As String
        ' The timer is started before the entry point runs, so its ticks can describe and close
        ' each window the program opens; seen keeps the last form described.
        Dim seen As String = Nothing
        Using look As New Timer With {.Interval = 200}
            AddHandler look.Tick, Sub()
                                      For Each form As XtraForm In Application.OpenForms.OfType(Of XtraForm)().ToList()
                                          Dim source As ImageComboBoxEdit = Find(Of ImageComboBoxEdit)(form, "sourceBox")
                                          seen = $"{form.GetType().Name}: {Codes(source).Length} sources, {source.EditValue} {source.Text}"
                                          If TypeOf form Is TextTrans.TextTranslate Then
                                              Dim target As ImageComboBoxEdit = Find(Of ImageComboBoxEdit)(form, "targetBox")
                                              seen &= $"; app {Find(Of ButtonEdit)(form, "App_IdBox").Text} {Find(Of ButtonEdit)(form, "App_KeyBox").Text}" &
                                                      $"; targets {String.Join(" ", Codes(target))}, chosen: {target.SelectedItem IsNot Nothing}"
                                          End If
                                          form.Close()
                                      Next
                                  End Sub
            look.Start()
            ' EntryPoint is the program's Main; the argument array is passed as its single
            ' parameter.
            GetType(TextTrans.TextTranslate).Assembly.EntryPoint.Invoke(Nothing, {args})
        End Using
        Return seen
    End Function

    <Fact>
    Sub Start_opens_TextTranslate_with_stored_app_and_Chinese_source_and_with_argument_TextTrans_the_type_form()
        ' With no argument the translate form opens: 16 sources with zh chosen, the stored app's
        ' credentials, and 14 targets with none chosen.
        Assert.Equal("TextTranslate: 16 sources, zh 中文; app 2000002 test_key; targets de en es fr id it jp kr ms pt ru th tr vi, chosen: False",
                     Start())
        ' The argument TextTrans opens the type form instead, with 17 sources and type 0 chosen.
        Assert.Equal("TextTrans: 17 sources, 0 自动识别（中英文互转）", Start("TextTrans"))
    End Sub
End Class
