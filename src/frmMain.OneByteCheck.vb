' Reports whether a string takes exactly one byte per character when encoded as Shift_JIS (code
' page 932).
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Function isOneByteChar(ByVal str As String) As Boolean
        Dim bytes() As Byte = System.Text.Encoding.GetEncoding(932).GetBytes(str)
        ' Any double-byte character makes the byte count exceed the character count; an empty
        ' string returns True.
        If bytes.Length = str.Length Then
            Return True
        End If
        Return False
    End Function
End Class
