' Lets a user pick a source and target language, enter text, and send it for translation using an
' app id and key that the form prefills from stored settings. The constructor loads the
' credentials and builds the source list, which in turn fills the target list. After that, every
' change of source language rebuilds the target list through the EditValueChanged handler. The
' translate button checks its inputs, copies the text and the two selected language codes into an
' MD_NLP request, and writes whatever IM_NLP.TextTranslate returns into the output box.
Imports System.Drawing.Color
Imports System.Windows
Imports Utility.Log
Imports Utility.AiPlat
Imports Utility.AiPlat.NLP
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls


''' <summary>
''' The designer part of this partial class declares the controls used here, such as sourceBox,
''' targetBox and the text boxes.
''' </summary>
Public Class TextTranslate

    ''' <summary>
    ''' This field is replaced on every translate click, so it only ever holds the most recent
    ''' request and is not read anywhere else in this file.
    ''' </summary>
    Private nlp As MD_NLP

    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Dim md As MD_AiPlat = IM_AiPlat.LoadApp("Tts")

        ' Both boxes stay editable, so the user can overwrite the stored credentials before
        ' translating; DoTransBtn_Click reads the boxes, not md.
        App_IdBox.Text = md.app_id
        App_KeyBox.Text = md.app_key

        ' Focus goes to the source language box. LoadSourceBox must run after InitializeComponent
        ' because it fills controls that the designer creates.
        sourceBox.Select()
        LoadSourceBox()
    End Sub


#Region "加载下拉框"

    ''' <summary>
    ''' 加载源语言下拉框
    ''' </summary>
    Private Sub LoadSourceBox()

        ' The handler is detached first because setting SelectedIndex below raises
        ' EditValueChanged, which would rebuild the target list a second time. Removing a handler
        ' that was never attached, as on the first call from the constructor, does nothing.
        RemoveHandler sourceBox.EditValueChanged, AddressOf sourceBox_EditValueChanged
        sourceBox.Properties.Items.Clear()

        ' Each item pairs a display caption with a language code. The code becomes the box's
        ' EditValue and is what gets sent as nlp.source.
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("自动识别（中英互译）", "auto"))
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("德文", "de"))
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("英文", "en"))
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("西班牙文", "es"))
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("法文", "fr"))
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("印度尼西亚文", "id"))
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("意大利文", "it"))
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("日文", "jp"))
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("韩文", "kr"))
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("马来西亚文", "ms"))
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("葡萄牙文", "pt"))
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("俄文", "ru"))
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("泰文", "th"))
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("土耳其文", "tr"))
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("越南文", "vi"))
        sourceBox.Properties.Items.Add(New ImageComboBoxItem("中文", "zh"))

        ' The list has 16 items, auto plus 15 languages, so Count - 1 = 15 selects the last entry,
        ' "zh", as the default source.
        sourceBox.SelectedIndex = sourceBox.Properties.Items.Count - 1
        ' The target list is rebuilt directly here because the handler is detached at this point;
        ' without this call, targetBox would stay empty until the user changed the source.
        LoadTargetBox()

        ' The handler is reattached only after the list is complete and a source is selected, so
        ' later user changes rebuild the target list.
        AddHandler sourceBox.EditValueChanged, AddressOf sourceBox_EditValueChanged
    End Sub

    ''' <summary>
    ''' 加载目标语言下拉框
    ''' </summary>
    Private Sub LoadTargetBox()

        ' The list is cleared but no item is selected afterwards, so targetBox.SelectedItem stays
        ' Nothing until the user picks a target; DoTransBtn_Click checks for this.
        targetBox.Properties.Items.Clear()

        ' SelectedItem is Nothing when no source is selected, and then the target list is left
        ' empty by the early return below.
        Dim source As ImageComboBoxItem = CType(sourceBox.SelectedItem, ImageComboBoxItem)

        If source Is Nothing Then
            Return
        End If

        ' Each case lists only the targets allowed for that source, and the source itself never
        ' appears among them. For example, with source "de" the user sees 8 targets: en, es, fr,
        ' it, pt, ru, tr and zh.
        Select Case source.Value.ToString()
            ' Auto detection can only be paired with auto as the target.
            Case "auto"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("自动识别（中英互译）", "auto"))
            Case "de"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("英文", "en"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("西班牙文", "es"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("法文", "fr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("意大利文", "it"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("葡萄牙文", "pt"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("俄文", "ru"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("土耳其文", "tr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("中文", "zh"))
            Case "en"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("德文", "de"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("西班牙文", "es"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("法文", "fr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("印度尼西亚文", "id"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("意大利文", "it"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("马来西亚文", "ms"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("葡萄牙文", "pt"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("俄文", "ru"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("泰文", "th"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("土耳其文", "tr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("越南文", "vi"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("中文", "zh"))
            Case "es"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("德文", "de"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("英文", "en"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("法文", "fr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("意大利文", "it"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("葡萄牙文", "pt"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("俄文", "ru"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("土耳其文", "tr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("中文", "zh"))
            Case "fr"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("德文", "de"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("英文", "en"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("西班牙文", "es"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("意大利文", "it"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("葡萄牙文", "pt"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("俄文", "ru"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("土耳其文", "tr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("中文", "zh"))
            Case "id"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("英文", "en"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("中文", "zh"))
            Case "it"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("德文", "de"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("英文", "en"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("西班牙文", "es"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("法文", "fr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("葡萄牙文", "pt"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("俄文", "ru"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("土耳其文", "tr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("中文", "zh"))
            ' Japanese and Korean sources offer only Chinese as a target.
            Case "jp"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("中文", "zh"))
            Case "kr"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("中文", "zh"))
            Case "ms"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("英文", "en"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("中文", "zh"))
            Case "pt"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("德文", "de"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("英文", "en"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("西班牙文", "es"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("法文", "fr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("意大利文", "it"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("俄文", "ru"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("土耳其文", "tr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("中文", "zh"))
            Case "ru"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("德文", "de"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("英文", "en"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("西班牙文", "es"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("法文", "fr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("意大利文", "it"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("葡萄牙文", "pt"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("土耳其文", "tr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("中文", "zh"))
            Case "th"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("英文", "en"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("中文", "zh"))
            Case "tr"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("德文", "de"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("英文", "en"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("西班牙文", "es"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("法文", "fr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("意大利文", "it"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("葡萄牙文", "pt"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("俄文", "ru"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("中文", "zh"))
            Case "vi"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("英文", "en"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("中文", "zh"))
            ' Chinese is the default source, so this is the list shown at startup. It holds all 14
            ' other codes, which makes it the widest list here.
            Case "zh"
                targetBox.Properties.Items.Add(New ImageComboBoxItem("德文", "de"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("英文", "en"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("西班牙文", "es"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("法文", "fr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("印度尼西亚文", "id"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("意大利文", "it"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("日文", "jp"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("韩文", "kr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("马来西亚文", "ms"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("葡萄牙文", "pt"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("俄文", "ru"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("泰文", "th"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("土耳其文", "tr"))
                targetBox.Properties.Items.Add(New ImageComboBoxItem("越南文", "vi"))
            ' Any code not matched above falls back to the single auto target, so the target list
            ' is never left empty once a source item is selected.
            Case Else
                targetBox.Properties.Items.Add(New ImageComboBoxItem("自动识别（中英互译）", "auto"))
        End Select
    End Sub

#End Region

#Region "点击事件"
    ''' <summary>
    ''' Opens the service's console page in the default browser through the shell, where the user
    ''' can register and obtain an app id and key.
    ''' </summary>
    Private Sub DoRegisterUserBtn_Click(sender As Object, e As EventArgs) Handles DoRegisterUserBtn.Click
        Process.Start("https://ai.qq.com/console/home")
    End Sub

    ''' <summary>
    ''' 翻译按钮点击事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub DoTransBtn_Click(sender As Object, e As EventArgs) Handles DoTransBtn.Click

        ' The output is cleared before validation, so a failed check never leaves an earlier
        ' translation on screen that looks like the result of the current input.
        target_textBox.Text = String.Empty

        ' The checks run in a fixed order and each one returns after showing its message, so the
        ' user sees only the first problem found.
        If App_IdBox.Text = String.Empty Then
            IM_Log.Showlog("App_Id不能为空！", MsgType.Info)
            Return
        End If

        If App_KeyBox.Text = String.Empty Then
            IM_Log.Showlog("App_Key不能为空！", MsgType.Info)
            Return
        End If

        If source_textBox.Text = String.Empty Then
            IM_Log.Showlog("要翻译的文本不能为空！", MsgType.Info)
            Return
        End If

        ' The match ignores case because the text is upper-cased first; for example, "my app_id"
        ' becomes "MY APP_ID" and is rejected.
        If source_textBox.Text.ToUpper().Contains("APP_ID") Then
            IM_Log.Showlog("要翻译的文本不能含有APP_ID！", MsgType.Info)
            Return
        End If

        If source_textBox.Text.ToUpper().Contains("APP_KEY") Then
            IM_Log.Showlog("要翻译的文本不能含有APP_KEY！", MsgType.Info)
            Return
        End If

        ' This check uses the box's display text, while the target check below uses the selected
        ' item, because the target list may have no selection after a rebuild.
        If sourceBox.Text = String.Empty Then
            IM_Log.Showlog("源语言缩写不能为空！", MsgType.Info)
            Return
        End If

        ' This catches the state left by LoadTargetBox, which fills the list but selects nothing.
        If targetBox.SelectedItem Is Nothing Then
            IM_Log.Showlog("目标语言缩写不能为空！", MsgType.Info)
            Return
        End If

        ' A fresh request object is built for each click, so no field from an earlier translation
        ' carries over.
        nlp = New MD_NLP
        nlp.text = source_textBox.Text
        ' EditValue holds the selected item's code, not its caption; for example, choosing "中文"
        ' gives "zh".
        nlp.source = sourceBox.EditValue.ToString()
        nlp.target = targetBox.EditValue.ToString()

        ' The call runs on the UI thread, so the form waits until TextTranslate returns. Its
        ' return value is shown as is, with no further checking in this method.
        target_textBox.Text = IM_NLP.TextTranslate(nlp, App_IdBox.Text, App_KeyBox.Text)

    End Sub

    ''' <summary>
    ''' This handler is wired with AddHandler rather than Handles so that LoadSourceBox can detach it
    ''' during a rebuild.
    ''' </summary>
    Private Sub sourceBox_EditValueChanged(sender As Object, e As EventArgs)
        ' Every change of source language rebuilds the target list from scratch and drops any
        ' target the user had chosen, so a target must be picked again after each source change.
        LoadTargetBox()
    End Sub
#End Region

End Class
