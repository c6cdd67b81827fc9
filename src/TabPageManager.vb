''' <summary>
''' Hides and restores the pages of a TabControl. A TabPage has no working Visible property, so a
''' hidden page is taken out of TabPages and put back at its original place when shown again.
''' Indexes are the page positions at the time the manager was created.
''' </summary>
Public Class TabPageManager

    Private _tabControl As TabControl
    ' Every page in its original order; hidden pages stay in this list.
    Private _pages As New List(Of TabPage)

    Public Sub New(ByVal tabControl As TabControl)
        _tabControl = tabControl
        For Each page As TabPage In tabControl.TabPages
            _pages.Add(page)
        Next
    End Sub

    ''' <summary>
    ''' Shows or hides the page that stood at index when the manager was created. A shown page is
    ''' inserted after the visible pages that precede it originally. An index out of range does
    ''' nothing.
    ''' </summary>
    Public Sub ChangeTabPageVisible(ByVal index As Integer, ByVal visible As Boolean)
        If index < 0 OrElse index >= _pages.Count Then Exit Sub
        Dim page As TabPage = _pages(index)

        If visible = True Then
            If _tabControl.TabPages.Contains(page) Then Exit Sub
            Dim pos As Integer = 0
            Dim i As Integer
            For i = 0 To index - 1
                If _tabControl.TabPages.Contains(_pages(i)) Then
                    pos = pos + 1
                End If
            Next
            _tabControl.TabPages.Insert(pos, page)
        Else
            If _tabControl.TabPages.Contains(page) Then
                _tabControl.TabPages.Remove(page)
            End If
        End If
    End Sub

End Class
