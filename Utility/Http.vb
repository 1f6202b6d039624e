Imports System.Net

Namespace Http

    ''' <summary>The form-encoded UTF-8 POST that the platform's interfaces take.</summary>
    Public Module IM_Http

        ''' <summary>
        ''' URL-encodes a value in UTF-8 as the platform signs it: ASCII letters, digits and "-_."
        ''' stay, a space becomes "+", every other byte "%XX" in upper-case hex.
        ''' </summary>
        Public Function UrlEncode(value As String) As String
            Dim encoded As New StringBuilder()
            For Each b As Byte In Encoding.UTF8.GetBytes(value)
                Dim c As Char = ChrW(b)
                If b < 128 AndAlso (Char.IsLetterOrDigit(c) OrElse "-_.".IndexOf(c) >= 0) Then
                    encoded.Append(c)
                ElseIf c = " "c Then
                    encoded.Append("+"c)
                Else
                    encoded.Append("%"c).Append(b.ToString("X2"))
                End If
            Next
            Return encoded.ToString()
        End Function

        ''' <summary>Posts the form-encoded body and returns the answer, both in UTF-8.</summary>
        Public Function Post(url As String, body As String) As String
            Using client As New WebClient With {.Encoding = Encoding.UTF8}
                client.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                Return client.UploadString(url, body)
            End Using
        End Function
    End Module
End Namespace
