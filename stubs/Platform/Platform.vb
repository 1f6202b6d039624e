' Stand-in for the AI platform's text translation interface (nlp/nlp_texttrans and
' nlp/nlp_texttranslate), a server that can't be had here. It checks the app_id, the sign and the
' text as the platform's docs describe, but does not translate: its answer is computed from the
' input, in the real answer's JSON shape.
Imports System.Security.Cryptography
Imports System.Threading
Imports Newtonsoft.Json

Public Module Platform

    ''' <summary>Arguments: the URL prefix to listen on (http://127.0.0.1:port/path/), the app_id and the app_key it accepts.</summary>
    Sub Main(args As String())
        Start(args(0), args(1), args(2))
        Console.WriteLine("Listening on " & args(0))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Starts listening and answers each request on a background thread.</summary>
    Public Function Start(prefix As String, appId As String, appKey As String) As HttpListener
        Dim listener As New HttpListener()
        listener.Prefixes.Add(prefix)
        listener.Start()
        Dim serve As New Thread(
            Sub()
                While listener.IsListening
                    Dim context As HttpListenerContext = listener.GetContext()
                    Dim body As String
                    Using reader As New StreamReader(context.Request.InputStream, Encoding.UTF8)
                        body = reader.ReadToEnd()
                    End Using
                    Dim reply As Byte() = Encoding.UTF8.GetBytes(Answer(context.Request.Url.AbsolutePath, body, appId, appKey))
                    context.Response.ContentType = "application/json; charset=utf-8"
                    context.Response.OutputStream.Write(reply, 0, reply.Length)
                    context.Response.Close()
                End While
            End Sub) With {.IsBackground = True}
        serve.Start()
        Return listener
    End Function

    Private Function Answer(path As String, body As String, appId As String, appKey As String) As String
        Dim form As New Dictionary(Of String, String)
        For Each pair As String In body.Split("&"c)
            Dim parts As String() = pair.Split("="c)
            form(parts(0)) = Uri.UnescapeDataString(parts(1).Replace("+", " "))
        Next
        Dim text As String = If(form.ContainsKey("text"), form("text"), "")
        If Not form.ContainsKey("app_id") OrElse form("app_id") <> appId Then Return Refuse(1, "app_id invalid")
        If Not form.ContainsKey("sign") OrElse form("sign") <> Sign(form, appKey) Then Return Refuse(2, "sign invalid")
        If text = "" Then Return Refuse(3, "text empty")
        If path.EndsWith("nlp/nlp_texttranslate") Then
            Return JsonConvert.SerializeObject(New With {.ret = 0, .msg = "ok", .data = New With {
                .source = form("source"), .target = form("target"), .source_text = text,
                .target_text = $"[{form("source")}->{form("target")}] {text}"}})
        End If
        If path.EndsWith("nlp/nlp_texttrans") Then
            Return JsonConvert.SerializeObject(New With {.ret = 0, .msg = "ok", .data = New With {
                .type = CInt(form("type")), .org_text = text, .trans_text = $"[type {form("type")}] {text}"}})
        End If
        Return Refuse(4, "unknown interface " & path)
    End Function

    Private Function Refuse(ret As Integer, msg As String) As String
        Return JsonConvert.SerializeObject(New With {.ret = ret, .msg = msg, .data = New Object()})
    End Function

    Private Const Unreserved As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789-_."

    ''' <summary>
    ''' The docs' sign: every parameter but sign, sorted by key, as key=value with the value
    ''' URL-encoded in UTF-8 (upper-case hex, space as "+"), joined by "&amp;", then
    ''' "&amp;app_key=" and the key; the upper-case MD5 of that.
    ''' </summary>
    Private Function Sign(form As Dictionary(Of String, String), appKey As String) As String
        Dim joined As New StringBuilder()
        For Each key As String In form.Keys.Where(Function(k) k <> "sign").OrderBy(Function(k) k, StringComparer.Ordinal)
            joined.Append(key).Append("="c)
            For Each b As Byte In Encoding.UTF8.GetBytes(form(key))
                If b < 128 AndAlso Unreserved.IndexOf(ChrW(b)) >= 0 Then
                    joined.Append(ChrW(b))
                ElseIf b = AscW(" "c) Then
                    joined.Append("+"c)
                Else
                    joined.Append("%"c).Append(b.ToString("X2"))
                End If
            Next
            joined.Append("&"c)
        Next
        joined.Append("app_key=").Append(appKey)
        Using md5 As MD5 = MD5.Create()
            Return BitConverter.ToString(md5.ComputeHash(Encoding.UTF8.GetBytes(joined.ToString()))).Replace("-", "")
        End Using
    End Function
End Module
