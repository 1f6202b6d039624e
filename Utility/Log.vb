Imports System.IO
Imports System.Windows.Forms

Namespace Log

    Public Enum MsgType
        Info
        Err
    End Enum

    Public Module IM_Log

        ''' <summary>
        ''' Appends the message, with the time and the type, to Log.txt in the program's folder and
        ''' shows it in a message box.
        ''' </summary>
        Public Sub Showlog(message As String, type As MsgType)
            File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Log.txt"),
                               $"{DateTime.Now:yyyy-MM-dd HH:mm:ss} [{type}] {message}{Environment.NewLine}")
            If type = MsgType.Err Then
                MessageBox.Show(message, "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(message, "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Sub
    End Module
End Namespace
