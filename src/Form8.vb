''' <summary>
''' Opens a web page in WebBrowser1 when the form loads, choosing the address from the A_URL entries
''' by matching a_CategryName against a_type, then falling back to the CATALOG_TOP entry, and using
''' My.Settings.PrintshopUrl when a_type is empty or A_URL has no entries.
''' </summary>
Public Class Form8

    Private Sub Form8_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim str_url As String = ""
        If (a_type <> "") Then
            If (A_URL.Length > 0) Then
                Dim item_name As String = ""
                Dim b_end As Boolean = False
                ' Takes the first exact match only; b_end records a hit so that the CATALOG_TOP
                ' search runs only on a miss.
                For i As Integer = 0 To A_URL.Length - 1
                    item_name = A_URL(i).a_CategryName
                    If (item_name = a_type) Then
                        str_url = A_URL(i).a_URL
                        b_end = True
                        Exit For
                    End If
                Next
                If (b_end = False) Then
                    For i As Integer = 0 To A_URL.Length - 1
                        item_name = A_URL(i).a_CategryName
                        If (item_name = "CATALOG_TOP") Then
                            str_url = A_URL(i).a_URL
                            b_end = True
                            Exit For
                        End If
                    Next
                End If

            Else
                str_url = My.Settings.PrintshopUrl
            End If
        Else
            str_url = My.Settings.PrintshopUrl
        End If

        ' If neither a_type nor CATALOG_TOP matches any entry, str_url is still empty here.
        WebBrowser1.Navigate(str_url)
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub
End Class
