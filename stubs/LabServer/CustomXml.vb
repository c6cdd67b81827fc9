' Stand-in for the lab's web server: the custom-set XML the program registers and fetches
' (an XmlSerializer list of CustumClass_New, or the older custom.xml format).

Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml

Module CustomXml

    Private Function ReaderSettings() As XmlReaderSettings
        Dim s As New XmlReaderSettings()
        s.DtdProcessing = DtdProcessing.Prohibit
        s.XmlResolver = Nothing
        Return s
    End Function

    ''' <summary>Nothing when the text is well-formed XML with a root element, else what is wrong.</summary>
    Function Problem(ByVal xml As String) As String
        Try
            Dim sawRoot As Boolean = False
            Using r As XmlReader = XmlReader.Create(New StringReader(xml), ReaderSettings())
                While r.Read()
                    If r.NodeType = XmlNodeType.Element Then sawRoot = True
                End While
            End Using
            If Not sawRoot Then Return "ルート要素がありません"
            Return Nothing
        Catch ex As XmlException
            Return ex.Message
        End Try
    End Function

    ''' <summary>The text with its XML declaration (if any) naming utf-8, the encoding it is stored and sent in.</summary>
    Function DeclaredUtf8(ByVal xml As String) As String
        Dim m As Match = Regex.Match(xml, "^\s*<\?xml[^?]*\?>")
        If Not m.Success Then Return xml
        Dim decl As String = Regex.Replace(m.Value, "encoding\s*=\s*(""[^""]*""|'[^']*')", "encoding=""utf-8""")
        Return decl & xml.Substring(m.Length)
    End Function

    ''' <summary>The set's name as the staff screens show it: its album names (elements named …abmName), one a line.</summary>
    Function SetName(ByVal xml As String) As String
        Dim names As New List(Of String)
        Try
            Using r As XmlReader = XmlReader.Create(New StringReader(xml), ReaderSettings())
                While r.Read()
                    If r.NodeType = XmlNodeType.Element AndAlso
                       r.LocalName.EndsWith("abmName", StringComparison.OrdinalIgnoreCase) AndAlso
                       Not r.IsEmptyElement Then
                        Dim v As String = r.ReadElementContentAsString().Trim()
                        If v <> "" AndAlso Not names.Contains(v) Then names.Add(v)
                    End If
                End While
            End Using
        Catch ex As XmlException
        End Try
        Return String.Join(vbCrLf, names)
    End Function

    ''' <summary>
    ''' The set as WinCustomCheck sends it: an InfoClass element with the set's mod_timestamp put first
    ''' inside the root element, each of its three lines a line of its own (the program drops the lines
    ''' holding "InfoClass" and "&lt;mod_timestamp&gt;" before it saves the set).
    ''' </summary>
    Function WithInfo(ByVal xml As String, ByVal stamp As String) As String
        Dim startAt As Integer, endAt As Integer
        If Not FindRootStartTag(xml, startAt, endAt) Then Return xml
        Dim nl As String = vbCrLf
        Dim info As String = nl & "  <InfoClass>" & nl &
                             "    <mod_timestamp>" & SecurityElementEscape(stamp) & "</mod_timestamp>" & nl &
                             "  </InfoClass>"
        Dim rest As String = xml.Substring(endAt + 1)
        If xml(endAt - 1) = "/"c Then
            ' <Root ... /> : open it so InfoClass can go inside.
            Dim name As String = Regex.Match(xml.Substring(startAt + 1), "^[^\s/>]+").Value
            Return xml.Substring(0, endAt - 1).TrimEnd() & ">" & info & nl & "</" & name & ">" & rest
        End If
        Dim restStart As String = rest.TrimStart(" "c, ControlChars.Tab)
        If Not (restStart.StartsWith(vbCr) OrElse restStart.StartsWith(vbLf)) Then rest = nl & rest
        Return xml.Substring(0, endAt + 1) & info & rest
    End Function

    Private Function SecurityElementEscape(ByVal s As String) As String
        Return s.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;")
    End Function

    ''' <summary>Where the root element's start tag begins ('&lt;') and ends ('&gt;').</summary>
    Private Function FindRootStartTag(ByVal s As String, ByRef startAt As Integer, ByRef endAt As Integer) As Boolean
        Dim i As Integer = 0
        Do
            While i < s.Length AndAlso Char.IsWhiteSpace(s(i))
                i += 1
            End While
            If i >= s.Length OrElse s(i) <> "<"c Then Return False
            Dim close As Integer
            If String.CompareOrdinal(s, i, "<?", 0, 2) = 0 Then
                close = s.IndexOf("?>", i, StringComparison.Ordinal)
                If close < 0 Then Return False
                i = close + 2
            ElseIf String.CompareOrdinal(s, i, "<!--", 0, 4) = 0 Then
                close = s.IndexOf("-->", i, StringComparison.Ordinal)
                If close < 0 Then Return False
                i = close + 3
            ElseIf String.CompareOrdinal(s, i, "<!", 0, 2) = 0 Then
                close = s.IndexOf(">"c, i)
                If close < 0 Then Return False
                i = close + 1
            Else
                Exit Do
            End If
        Loop
        startAt = i
        Dim quote As Char = Nothing
        For j As Integer = i + 1 To s.Length - 1
            Dim c As Char = s(j)
            If quote <> Nothing Then
                If c = quote Then quote = Nothing
            ElseIf c = """"c OrElse c = "'"c Then
                quote = c
            ElseIf c = ">"c Then
                endAt = j
                Return True
            End If
        Next
        Return False
    End Function

End Module
