<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextTranslate
    Inherits DevExpress.XtraEditors.XtraForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer = Nothing

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TextTranslate))
        Me.StepGroup1 = New DevExpress.XtraEditors.GroupControl()
        Me.DoRegisterUserBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.App_KeyLbl = New DevExpress.XtraEditors.LabelControl()
        Me.App_KeyBox = New DevExpress.XtraEditors.ButtonEdit()
        Me.App_IdLbl = New DevExpress.XtraEditors.LabelControl()
        Me.App_IdBox = New DevExpress.XtraEditors.ButtonEdit()
        Me.StepGroup2 = New DevExpress.XtraEditors.GroupControl()
        Me.source_textBox = New DevExpress.XtraEditors.MemoEdit()
        Me.sourceLbl = New DevExpress.XtraEditors.LabelControl()
        Me.StepGroup3 = New DevExpress.XtraEditors.GroupControl()
        Me.DoTransBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.targetLbl = New DevExpress.XtraEditors.LabelControl()
        Me.targetBox = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.sourceBox = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.SetpGroup4 = New DevExpress.XtraEditors.GroupControl()
        Me.target_textBox = New DevExpress.XtraEditors.MemoEdit()
        CType(Me.StepGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StepGroup1.SuspendLayout()
        CType(Me.App_KeyBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.App_IdBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StepGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StepGroup2.SuspendLayout()
        CType(Me.source_textBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StepGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StepGroup3.SuspendLayout()
        CType(Me.targetBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sourceBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SetpGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SetpGroup4.SuspendLayout()
        CType(Me.target_textBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StepGroup1
        '
        Me.StepGroup1.Controls.Add(Me.DoRegisterUserBtn)
        Me.StepGroup1.Controls.Add(Me.App_KeyLbl)
        Me.StepGroup1.Controls.Add(Me.App_KeyBox)
        Me.StepGroup1.Controls.Add(Me.App_IdLbl)
        Me.StepGroup1.Controls.Add(Me.App_IdBox)
        Me.StepGroup1.Location = New System.Drawing.Point(12, 12)
        Me.StepGroup1.Name = "StepGroup1"
        Me.StepGroup1.Padding = New System.Windows.Forms.Padding(5)
        Me.StepGroup1.Size = New System.Drawing.Size(377, 139)
        Me.StepGroup1.TabIndex = 0
        Me.StepGroup1.Text = "Step1：参数配置"
        '
        'DoRegisterUserBtn
        '
        Me.DoRegisterUserBtn.AllowFocus = False
        Me.DoRegisterUserBtn.Location = New System.Drawing.Point(267, 97)
        Me.DoRegisterUserBtn.Name = "DoRegisterUserBtn"
        Me.DoRegisterUserBtn.Size = New System.Drawing.Size(100, 30)
        Me.DoRegisterUserBtn.TabIndex = 4
        Me.DoRegisterUserBtn.Text = "点击申请账号"
        Me.DoRegisterUserBtn.ToolTip = "登录后，创建应用，并添加能力（语音合成）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "将得到的App_Id和App_Key输入对应框内"
        '
        'App_KeyLbl
        '
        Me.App_KeyLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.App_KeyLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.App_KeyLbl.Appearance.Options.UseBackColor = True
        Me.App_KeyLbl.Appearance.Options.UseFont = True
        Me.App_KeyLbl.Location = New System.Drawing.Point(10, 68)
        Me.App_KeyLbl.Name = "App_KeyLbl"
        Me.App_KeyLbl.Size = New System.Drawing.Size(64, 17)
        Me.App_KeyLbl.TabIndex = 2
        Me.App_KeyLbl.Text = "App_Key："
        '
        'App_KeyBox
        '
        Me.App_KeyBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.App_KeyBox.EditValue = ""
        Me.App_KeyBox.Location = New System.Drawing.Point(84, 60)
        Me.App_KeyBox.Name = "App_KeyBox"
        Me.App_KeyBox.Properties.AllowFocused = False
        Me.App_KeyBox.Properties.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.App_KeyBox.Properties.Appearance.Options.UseFont = True
        Me.App_KeyBox.Properties.AppearanceDisabled.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.App_KeyBox.Properties.AppearanceDisabled.Options.UseFont = True
        Me.App_KeyBox.Properties.AppearanceFocused.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.App_KeyBox.Properties.AppearanceFocused.Options.UseFont = True
        Me.App_KeyBox.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.App_KeyBox.Properties.AppearanceReadOnly.Options.UseFont = True
        Me.App_KeyBox.Properties.AutoHeight = False
        Me.App_KeyBox.Properties.ReadOnly = True
        Me.App_KeyBox.Size = New System.Drawing.Size(283, 30)
        Me.App_KeyBox.TabIndex = 3
        '
        'App_IdLbl
        '
        Me.App_IdLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.App_IdLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.App_IdLbl.Appearance.Options.UseBackColor = True
        Me.App_IdLbl.Appearance.Options.UseFont = True
        Me.App_IdLbl.Location = New System.Drawing.Point(10, 29)
        Me.App_IdLbl.Name = "App_IdLbl"
        Me.App_IdLbl.Size = New System.Drawing.Size(54, 17)
        Me.App_IdLbl.TabIndex = 0
        Me.App_IdLbl.Text = "App_Id："
        '
        'App_IdBox
        '
        Me.App_IdBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.App_IdBox.EditValue = ""
        Me.App_IdBox.Location = New System.Drawing.Point(84, 25)
        Me.App_IdBox.Name = "App_IdBox"
        Me.App_IdBox.Properties.AllowFocused = False
        Me.App_IdBox.Properties.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.App_IdBox.Properties.Appearance.Options.UseFont = True
        Me.App_IdBox.Properties.AppearanceDisabled.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.App_IdBox.Properties.AppearanceDisabled.Options.UseFont = True
        Me.App_IdBox.Properties.AppearanceFocused.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.App_IdBox.Properties.AppearanceFocused.Options.UseFont = True
        Me.App_IdBox.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.App_IdBox.Properties.AppearanceReadOnly.Options.UseFont = True
        Me.App_IdBox.Properties.AutoHeight = False
        Me.App_IdBox.Properties.ReadOnly = True
        Me.App_IdBox.Size = New System.Drawing.Size(283, 30)
        Me.App_IdBox.TabIndex = 1
        '
        'StepGroup2
        '
        Me.StepGroup2.Controls.Add(Me.source_textBox)
        Me.StepGroup2.Location = New System.Drawing.Point(12, 157)
        Me.StepGroup2.Name = "StepGroup2"
        Me.StepGroup2.Padding = New System.Windows.Forms.Padding(5)
        Me.StepGroup2.Size = New System.Drawing.Size(377, 381)
        Me.StepGroup2.TabIndex = 1
        Me.StepGroup2.Text = "Step2：输入要翻译的文本"
        '
        'source_textBox
        '
        Me.source_textBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.source_textBox.Location = New System.Drawing.Point(7, 26)
        Me.source_textBox.Name = "source_textBox"
        Me.source_textBox.Size = New System.Drawing.Size(363, 348)
        Me.source_textBox.TabIndex = 0
        '
        'sourceLbl
        '
        Me.sourceLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.sourceLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.sourceLbl.Appearance.Options.UseBackColor = True
        Me.sourceLbl.Appearance.Options.UseFont = True
        Me.sourceLbl.Location = New System.Drawing.Point(10, 31)
        Me.sourceLbl.Name = "sourceLbl"
        Me.sourceLbl.Size = New System.Drawing.Size(72, 17)
        Me.sourceLbl.TabIndex = 0
        Me.sourceLbl.Text = "源语言缩写："
        '
        'StepGroup3
        '
        Me.StepGroup3.Controls.Add(Me.DoTransBtn)
        Me.StepGroup3.Controls.Add(Me.targetLbl)
        Me.StepGroup3.Controls.Add(Me.targetBox)
        Me.StepGroup3.Controls.Add(Me.sourceLbl)
        Me.StepGroup3.Controls.Add(Me.sourceBox)
        Me.StepGroup3.Location = New System.Drawing.Point(395, 12)
        Me.StepGroup3.Name = "StepGroup3"
        Me.StepGroup3.Padding = New System.Windows.Forms.Padding(5)
        Me.StepGroup3.Size = New System.Drawing.Size(377, 139)
        Me.StepGroup3.TabIndex = 2
        Me.StepGroup3.Text = "Step3：翻译细节调整"
        '
        'DoTransBtn
        '
        Me.DoTransBtn.AllowFocus = False
        Me.DoTransBtn.Location = New System.Drawing.Point(259, 99)
        Me.DoTransBtn.Name = "DoTransBtn"
        Me.DoTransBtn.Size = New System.Drawing.Size(100, 30)
        Me.DoTransBtn.TabIndex = 2
        Me.DoTransBtn.Text = "点击翻译"
        Me.DoTransBtn.ToolTip = "输出文件默认输出在程序目录下的Export目录"
        '
        'targetLbl
        '
        Me.targetLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.targetLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.targetLbl.Appearance.Options.UseBackColor = True
        Me.targetLbl.Appearance.Options.UseFont = True
        Me.targetLbl.Location = New System.Drawing.Point(10, 66)
        Me.targetLbl.Name = "targetLbl"
        Me.targetLbl.Size = New System.Drawing.Size(84, 17)
        Me.targetLbl.TabIndex = 0
        Me.targetLbl.Text = "目标语言缩写："
        '
        'targetBox
        '
        Me.targetBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.targetBox.EditValue = 6
        Me.targetBox.Location = New System.Drawing.Point(101, 60)
        Me.targetBox.Name = "targetBox"
        Me.targetBox.Properties.AllowFocused = False
        Me.targetBox.Properties.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.targetBox.Properties.Appearance.Options.UseFont = True
        Me.targetBox.Properties.AppearanceDisabled.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.targetBox.Properties.AppearanceDisabled.Options.UseFont = True
        Me.targetBox.Properties.AppearanceDropDown.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.targetBox.Properties.AppearanceDropDown.Options.UseFont = True
        Me.targetBox.Properties.AppearanceFocused.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.targetBox.Properties.AppearanceFocused.Options.UseFont = True
        Me.targetBox.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.targetBox.Properties.AppearanceReadOnly.Options.UseFont = True
        Me.targetBox.Properties.AutoHeight = False
        Me.targetBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.targetBox.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("普通话男声", 1, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("静琪女声", 5, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("欢馨女声", 6, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("碧萱女声", 7, -1)})
        Me.targetBox.Size = New System.Drawing.Size(258, 30)
        Me.targetBox.TabIndex = 1
        '
        'sourceBox
        '
        Me.sourceBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.sourceBox.EditValue = 6
        Me.sourceBox.Location = New System.Drawing.Point(101, 25)
        Me.sourceBox.Name = "sourceBox"
        Me.sourceBox.Properties.AllowFocused = False
        Me.sourceBox.Properties.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.sourceBox.Properties.Appearance.Options.UseFont = True
        Me.sourceBox.Properties.AppearanceDisabled.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.sourceBox.Properties.AppearanceDisabled.Options.UseFont = True
        Me.sourceBox.Properties.AppearanceDropDown.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.sourceBox.Properties.AppearanceDropDown.Options.UseFont = True
        Me.sourceBox.Properties.AppearanceFocused.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.sourceBox.Properties.AppearanceFocused.Options.UseFont = True
        Me.sourceBox.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.sourceBox.Properties.AppearanceReadOnly.Options.UseFont = True
        Me.sourceBox.Properties.AutoHeight = False
        Me.sourceBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sourceBox.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("普通话男声", 1, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("静琪女声", 5, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("欢馨女声", 6, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("碧萱女声", 7, -1)})
        Me.sourceBox.Size = New System.Drawing.Size(258, 30)
        Me.sourceBox.TabIndex = 1
        '
        'SetpGroup4
        '
        Me.SetpGroup4.Controls.Add(Me.target_textBox)
        Me.SetpGroup4.Location = New System.Drawing.Point(395, 157)
        Me.SetpGroup4.Name = "SetpGroup4"
        Me.SetpGroup4.Padding = New System.Windows.Forms.Padding(5)
        Me.SetpGroup4.Size = New System.Drawing.Size(377, 381)
        Me.SetpGroup4.TabIndex = 3
        Me.SetpGroup4.Text = "Step4：翻译结果"
        '
        'target_textBox
        '
        Me.target_textBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.target_textBox.Location = New System.Drawing.Point(7, 26)
        Me.target_textBox.Name = "target_textBox"
        Me.target_textBox.Size = New System.Drawing.Size(363, 348)
        Me.target_textBox.TabIndex = 0
        '
        'TextTranslate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(786, 550)
        Me.Controls.Add(Me.StepGroup3)
        Me.Controls.Add(Me.SetpGroup4)
        Me.Controls.Add(Me.StepGroup2)
        Me.Controls.Add(Me.StepGroup1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "TextTranslate"
        Me.Opacity = 0.95R
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "文本翻译"
        CType(Me.StepGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StepGroup1.ResumeLayout(False)
        Me.StepGroup1.PerformLayout()
        CType(Me.App_KeyBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.App_IdBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StepGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StepGroup2.ResumeLayout(False)
        CType(Me.source_textBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StepGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StepGroup3.ResumeLayout(False)
        Me.StepGroup3.PerformLayout()
        CType(Me.targetBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sourceBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SetpGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SetpGroup4.ResumeLayout(False)
        CType(Me.target_textBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StepGroup1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents App_KeyLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents App_KeyBox As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents App_IdLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents App_IdBox As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents StepGroup2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents source_textBox As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents sourceLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents StepGroup3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DoRegisterUserBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DoTransBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sourceBox As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents SetpGroup4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents target_textBox As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents targetLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents targetBox As DevExpress.XtraEditors.ImageComboBoxEdit
End Class
