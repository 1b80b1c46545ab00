' Splits an entity at its first blank line, unfolds the headers, and for multipart types recurses
' into each part between the first and last boundary split, decoding other bodies as base64,
' quoted-printable or raw Latin-1 bytes; one counter, passed ByRef through the recursion, numbers
' the unnamed parts.
Imports System.Text.RegularExpressions

''' <summary>Writes the parts of a MIME message, decoded, to a folder: attachments under their file names, text parts as body.txt, body2.html, ...</summary>
Friend Module Mime

    Friend Sub Extract(entity As String, dir As String)
        Dim texts = 0
        Walk(entity, dir, texts)
    End Sub

    Private Sub Walk(entity As String, dir As String, ByRef texts As Integer)
        Dim split = entity.IndexOf(vbCrLf & vbCrLf)
        Dim head = If(split < 0, entity, entity.Substring(0, split))
        Dim body = If(split < 0, "", entity.Substring(split + 4))
        Dim headers = Regex.Replace(head, "\r\n[ \t]+", " ") ' unfolded
        Dim type = Header(headers, "Content-Type")
        If type = "" Then type = "text/plain"
        Dim mediaType = type.Split(";"c)(0).Trim().ToLowerInvariant()
        If mediaType.StartsWith("multipart/") Then
            Dim boundary = Param(type, "boundary")
            Dim parts = Regex.Split(body, "(?:^|\r\n)--" & Regex.Escape(boundary) & "(?:--)?[ \t]*(?:\r\n|$)")
            For i = 1 To parts.Length - 2 ' parts(0) is the preamble, the last one the epilogue
                Walk(parts(i), dir, texts)
            Next
            Exit Sub
        End If
        Dim bytes As Byte()
        Select Case Header(headers, "Content-Transfer-Encoding").ToLowerInvariant()
            Case "base64" : bytes = Convert.FromBase64String(Regex.Replace(body, "\s", ""))
            Case "quoted-printable" : bytes = QuotedPrintable(body)
            Case Else : bytes = Server.Latin1.GetBytes(body)
        End Select
        Dim name = Param(Header(headers, "Content-Disposition"), "filename")
        If name = "" Then name = Param(type, "name")
        If name = "" Then
            texts += 1
            name = "body" & If(texts = 1, "", CStr(texts)) & If(mediaType = "text/html", ".html", ".txt")
        End If
        File.WriteAllBytes(Path.Combine(dir, Path.GetFileName(name)), bytes)
    End Sub

    Private Function Header(headers As String, name As String) As String
        Dim m = Regex.Match(headers, "(?im)^" & name & ":[ \t]*(.*?)\s*$")
        Return If(m.Success, m.Groups(1).Value, "")
    End Function

    Private Function Param(value As String, name As String) As String
        Dim m = Regex.Match(value, ";\s*" & name & "\s*=\s*(?:""([^""]*)""|([^;\s]+))", RegexOptions.IgnoreCase)
        Return If(m.Success, m.Groups(1).Value & m.Groups(2).Value, "")
    End Function

    Private Function QuotedPrintable(body As String) As Byte()
        Dim text = Regex.Replace(body, "=\r\n", "") ' soft line breaks
        Dim bytes As New List(Of Byte)
        Dim i = 0
        Do While i < text.Length
            If text(i) = "="c AndAlso i + 2 < text.Length AndAlso Uri.IsHexDigit(text(i + 1)) AndAlso Uri.IsHexDigit(text(i + 2)) Then
                bytes.Add(Convert.ToByte(text.Substring(i + 1, 2), 16)) : i += 3
            Else
                bytes.Add(CByte(AscW(text(i)) And 255)) : i += 1
            End If
        Loop
        Return bytes.ToArray()
    End Function

End Module
