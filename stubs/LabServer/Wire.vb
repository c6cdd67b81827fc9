' Stand-in for the lab's web server: reading the form body and the key<-#->value<-##->... payload
' the program posts (see Program.vb for the endpoints).

Imports System.IO
Imports System.Net
Imports System.Text

''' <summary>The x-www-form-urlencoded body (or, failing that, the query string) of a request.</summary>
Module Form

    ''' <summary>The decoded value of one form field, or Nothing when the request has none.</summary>
    Function Field(ByVal req As HttpListenerRequest, ByVal name As String) As String
        Dim body As String = ""
        If req.HasEntityBody Then
            Using ms As New MemoryStream()
                req.InputStream.CopyTo(ms)
                body = Encoding.UTF8.GetString(ms.ToArray())
            End Using
        End If
        Dim v As String = Lookup(body, name)
        If v Is Nothing AndAlso req.Url.Query.Length > 1 Then v = Lookup(req.Url.Query.Substring(1), name)
        Return v
    End Function

    Private Function Lookup(ByVal text As String, ByVal name As String) As String
        For Each part As String In text.Split("&"c)
            If part = "" Then Continue For
            Dim eq As Integer = part.IndexOf("="c)
            Dim k As String = If(eq < 0, part, part.Substring(0, eq))
            If String.Equals(Decode(k), name, StringComparison.OrdinalIgnoreCase) Then
                Return If(eq < 0, "", Decode(part.Substring(eq + 1)))
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>URL decoding as HttpUtility.UrlEncode(text, UTF-8) encodes: %XX bytes, + for space.</summary>
    Function Decode(ByVal s As String) As String
        Dim bytes As New List(Of Byte)(s.Length)
        Dim i As Integer = 0
        While i < s.Length
            Dim c As Char = s(i)
            If c = "+"c Then
                bytes.Add(32)
                i += 1
            ElseIf c = "%"c AndAlso i + 2 < s.Length AndAlso IsHex(s(i + 1)) AndAlso IsHex(s(i + 2)) Then
                bytes.Add(Convert.ToByte(s.Substring(i + 1, 2), 16))
                i += 3
            Else
                ' Anything sent unencoded is taken as it is.
                Dim n As Integer = If(Char.IsHighSurrogate(c) AndAlso i + 1 < s.Length, 2, 1)
                bytes.AddRange(Encoding.UTF8.GetBytes(s.Substring(i, n)))
                i += n
            End If
        End While
        Return Encoding.UTF8.GetString(bytes.ToArray())
    End Function

    Private Function IsHex(ByVal c As Char) As Boolean
        Return (c >= "0"c AndAlso c <= "9"c) OrElse (c >= "a"c AndAlso c <= "f"c) OrElse (c >= "A"c AndAlso c <= "F"c)
    End Function

End Module

''' <summary>The program's payload: key&lt;-#-&gt;value pairs joined by &lt;-##-&gt;.</summary>
Module Payload

    ''' <summary>Between a key and its value, and between the fields of a CUSTOM_INFO record.</summary>
    Public Const Inner As String = "<-#->"
    ''' <summary>Between pairs, and between CUSTOM_INFO records.</summary>
    Public Const Outer As String = "<-##->"

    ''' <summary>The pairs by key (case-insensitive; the first of a repeated key wins). Empty pairs are skipped.</summary>
    Function Parse(ByVal data As String) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        If data Is Nothing Then Return d
        For Each item As String In data.Split(New String() {Outer}, StringSplitOptions.None)
            Dim at As Integer = item.IndexOf(Inner, StringComparison.Ordinal)
            Dim k As String = If(at < 0, item, item.Substring(0, at)).Trim()
            If k = "" OrElse d.ContainsKey(k) Then Continue For
            d(k) = If(at < 0, "", item.Substring(at + Inner.Length))
        Next
        Return d
    End Function

    ''' <summary>The value of a key, "" when absent.</summary>
    Function Value(ByVal d As Dictionary(Of String, String), ByVal key As String) As String
        Dim v As String = Nothing
        If d.TryGetValue(key, v) AndAlso v IsNot Nothing Then Return v
        Return ""
    End Function

    ''' <summary>A value made safe to put inside a reply: no separators, no CUSTOM_INFO marker.</summary>
    Function Clean(ByVal v As String) As String
        If v Is Nothing Then Return ""
        Return v.Replace(Outer, " ").Replace(Inner, " ").Replace("CUSTOM_INFO", "CUSTOM INFO")
    End Function

End Module
