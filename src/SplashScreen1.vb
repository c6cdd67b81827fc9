Imports System.Reflection
Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ''タイトル
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ' With an empty Title, the assembly name minus any extension is shown instead.
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        ''バーション
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        ''著作権表示
        Copyright.Text = My.Application.Info.Copyright

    End Sub

    Friend Sub SetMessage(ByVal msg As String)
        ' スレッドセーフに呼び出す
        If Me.IsDisposed OrElse Not Me.IsHandleCreated Then
            Return
        End If
        If Me.InvokeRequired Then
            ' The message rides as the sender argument so it fits the EventHandler signature, and
            ' Invoke waits until the UI thread has set it.
            Me.Invoke(New EventHandler(AddressOf SetMessagePrivate), New Object() {msg, Nothing})
        Else
            SetMessagePrivate(msg, Nothing)
        End If
    End Sub

    Private Sub SetMessagePrivate(ByVal sender As Object, ByVal e As EventArgs)
        Me.Message.Text = CStr(sender)
    End Sub

    Private Sub ApplicationTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Version_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Version.Click

    End Sub

End Class
