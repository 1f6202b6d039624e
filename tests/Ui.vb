Imports System.Configuration
Imports System.IO
Imports System.Net
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

' The forms share one display, one log file and one settings file.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What the tests share: the stand-in platform, the forms' controls, the log and the settings.</summary>
Module Ui

    Private platform As HttpListener

    ''' <summary>Starts the stand-in platform once, at the test settings' AiPlat.Url, accepting their Tts app.</summary>
    Sub StartPlatform()
        If platform Is Nothing Then
            platform = Global.Platform.Platform.Start(ConfigurationManager.AppSettings("AiPlat.Url"),
                                                      ConfigurationManager.AppSettings("Tts.app_id"),
                                                      ConfigurationManager.AppSettings("Tts.app_key"))
        End If
    End Sub

    Function Open(Of T As {Form, New})() As T
        Dim form As New T()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Function Find(Of T As Control)(form As Form, name As String) As T
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>The item values of a drop-down list, as text.</summary>
    Function Codes(box As ImageComboBoxEdit) As String()
        Return box.Items.Cast(Of ImageComboBoxItem)().Select(Function(item) item.Value.ToString()).ToArray()
    End Function

    ''' <summary>Picks the item with the value as the user does, in the list itself.</summary>
    Sub Pick(box As ImageComboBoxEdit, code As String)
        CType(box, ComboBox).SelectedIndex = Array.IndexOf(Codes(box), code)
    End Sub

    Function Click(form As Form, button As String) As String()
        Return Logged(Sub() Find(Of Button)(form, button).PerformClick())
    End Function

    ''' <summary>
    ''' Runs the action, closing each message box that it shows, and returns the lines that it wrote
    ''' to the log, without their time.
    ''' </summary>
    Function Logged(action As Action) As String()
        Dim before As Integer = LogLines().Length
        Using closer As New Timer With {.Interval = 100}
            AddHandler closer.Tick, Sub()
                                        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) Not TypeOf f Is XtraForm).ToList()
                                            box.Close()
                                        Next
                                    End Sub
            closer.Start()
            action()
        End Using
        Return LogLines().Skip(before).Select(Function(line) line.Substring("yyyy-MM-dd HH:mm:ss ".Length)).ToArray()
    End Function

    Private Function LogLines() As String()
        Dim log As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Log.txt")
        Return If(File.Exists(log), File.ReadAllLines(log), New String() {})
    End Function

    ''' <summary>
    ''' Runs the action in an AppDomain of its own whose appSettings are these, since settings are
    ''' read once in each AppDomain; returns what the action puts in its domain's data "seen".
    ''' </summary>
    Function WithSettings(appSettings As String, action As CrossAppDomainDelegate) As String
        Dim config As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WithSettings.config")
        File.WriteAllText(config, $"<configuration><appSettings>{appSettings}</appSettings></configuration>")
        Dim domain As AppDomain = AppDomain.CreateDomain("WithSettings", Nothing, New AppDomainSetup With {
            .ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = config})
        Try
            domain.DoCallBack(action)
            Return CStr(domain.GetData("seen"))
        Finally
            AppDomain.Unload(domain)
        End Try
    End Function
End Module
