Namespace My

    Partial Friend Class MyApplication

        Public Sub New()
        End Sub

        ''' <summary>TextTranslate is the main form; the argument "TextTrans" opens the TextTrans form instead.</summary>
        Protected Overrides Sub OnCreateMainForm()
            If CommandLineArgs.Count > 0 AndAlso CommandLineArgs(0) = "TextTrans" Then
                Me.MainForm = New Global.TextTrans.TextTrans()
            Else
                Me.MainForm = New Global.TextTrans.TextTranslate()
            End If
        End Sub
    End Class
End Namespace
