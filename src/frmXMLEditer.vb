' When the form opens, it reads the file named by custum_xml as UTF-8 into the text box; if the
' file is missing, the box is left unchanged.
Imports System.IO
Public Class frmXMLEditer

    Private Sub frmXMLEditer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If File.Exists(custum_xml) Then
            Dim s As String
            Dim sw As StreamReader = New StreamReader(custum_xml, System.Text.Encoding.GetEncoding("utf-8"))
            s = sw.ReadToEnd()
            sw.Close()
            Me.TextBox1.Text = s
        End If
    End Sub

End Class
