' A DevExpress form that translates text through an online AI platform's NLP translation call. The
' constructor loads the app credentials once and fills the direction dropdown, whose item values
' are the numeric type codes the call expects. Clicking the translate button validates the input,
' builds an MD_NLP request from the text and the selected code, and shows the returned string in
' the target box. Another button opens the platform's account console in the default browser.
Imports Utility.AiPlat
Imports Utility.AiPlat.NLP
Imports Utility.Http
Imports Utility.Log

Public Class TextTrans
    Inherits DevExpress.XtraEditors.XtraForm


    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Ai = IM_AiPlat.LoadApp("Tts")
        ' Focus goes to the direction dropdown, which is filled on the next line.
        sourceBox.Select()
        LoadSourceBox()
    End Sub

    ''' <summary>
    ''' Replaced with a fresh request on every translate click.
    ''' </summary>
    Private nlp As MD_NLP
    ''' <summary>
    ''' Loaded once under the key "Tts" and reused for every translation as the source of app_id and
    ''' app_key.
    ''' </summary>
    Private Ai As MD_AiPlat

    ''' <summary>
    ''' 加载源语言下拉
    ''' </summary>
    Private Sub LoadSourceBox()

        '参考：https://ai.qq.com/doc/nlptrans.shtml
        '0:自动识别
        '1:中译英
        '2:英译中
        '3:中译西班牙语
        '4:西班牙语译中文
        '5:中译法文
        '6:法语译中文
        '7:英译越南语
        '8:越南语译英文
        '9:中译粤语
        '10:粤语译中文
        '11:中语译韩语
        '12:韩语译中文
        '13:英译德
        '14:德译英
        '15:中译日
        '16:日译中

        sourceBox.Properties.Items.Clear()
        ' Each item's value is its type code as a string, and -1 leaves the item without an image.
        ' The click handler converts the value to Integer, so choosing 英文翻译成中文 sends type 2.
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("自动识别（中英文互转）", "0", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("中文翻译成英文", "1", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("英文翻译成中文", "2", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("中文翻译成西班牙文", "3", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("西班牙文翻译成中文", "4", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("中文翻译成法文", "5", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("法文翻译成中文", "6", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("英文翻译成越南语", "7", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("越南语翻译成英文", "8", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("中文翻译成粤语", "9", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("粤语翻译成中文", "10", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("中文翻译成韩文", "11", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("韩文翻译成中文", "12", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("英文翻译成德语", "13", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("德语翻译成英文", "14", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("中文翻译成日文", "15", -1))
        sourceBox.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("日文翻译成中文", "16", -1))
        ' Selecting index 0 makes automatic detection, code 0, the default direction.
        sourceBox.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' 申请账号
    ''' </summary>
    Private Sub DoRegisterUserBtn_Click(sender As Object, e As EventArgs) Handles DoRegisterUserBtn.Click
        ' Process.Start with a URL opens it in the system's default browser.
        Process.Start("https://ai.qq.com/console/home")
    End Sub


    ''' <summary>
    ''' 开始处理
    ''' 腾讯AI平台：https://ai.qq.com/doc/nlptrans.shtml
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub DoTransBtn_Click(sender As Object, e As EventArgs) Handles DoTransBtn.Click
        ' Cleared first, so a rejected or failed request never leaves an earlier translation on
        ' screen.
        target_textBox.Text = String.Empty
        '源文件校验
        If source_textBox.Text = String.Empty Then
            IM_Log.Showlog("要翻译的文本不能为空！", MsgType.Err)
            Exit Sub
        End If
        ' Upper-casing makes this check and the next one case-insensitive, so app_id or App_Key
        ' anywhere in the text also blocks the request.
        If source_textBox.Text.ToUpper.Contains("APP_ID") Then
            IM_Log.Showlog("要翻译的文本不能含有APP_ID！", MsgType.Err)
            Exit Sub
        End If
        If source_textBox.Text.ToUpper.Contains("APP_KEY") Then
            IM_Log.Showlog("要翻译的文本不能含有APP_KEY！", MsgType.Err)
            Exit Sub
        End If

        '源语言下拉校验
        If sourceBox.Text = String.Empty Then
            IM_Log.Showlog("源语言缩写不能为空！", MsgType.Err)
            Exit Sub
        End If

        '执行翻译
        nlp = New MD_NLP With {
            .text = source_textBox.Text,
            .type = CType(sourceBox.EditValue, Integer)
        }
        ' The credentials come from the app loaded in the constructor, and whatever string the
        ' call returns is shown as-is.
        target_textBox.Text = IM_NLP.TextTrans(nlp, Ai.app_id, Ai.app_key)
    End Sub

End Class
