' A settings dialog for the showThumb option. Each checkbox click writes showThumb at once, and
' Button2 restores the value captured at load. Button1 writes the final checkbox state, clears
' initializeList and tells the user that a restart is needed.
Imports System.Windows.Forms


Public Class frmSet

	''' <summary>
	''' This snapshot is taken in Load, and Button2 writes it back so that checkbox clicks made
	''' while the form was open are undone.
	''' </summary>
	Private prevShowThumb As Boolean

    Private Sub frmSet_Load( _
             ByVal sender As System.Object, ByVal e As System.EventArgs) _
             Handles MyBase.Load
		prevShowThumb = showThumb
		If showThumb = True Then
			CheckBox3.Checked = True
		Else
			CheckBox3.Checked = False
		End If
    End Sub

	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		showThumb = prevShowThumb
		Me.Close()
	End Sub

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		initializeList = False
		If CheckBox3.Checked = True Then
			showThumb = True

		Else
			showThumb = False

		End If
		MessageBox.Show("設定を反映するためにはアプリケーションの再起動が必要です。")
		Me.Close()
	End Sub


	''' <summary>
	''' showThumb changes on each click; Cancel restores the value it had when the form opened.
	''' </summary>
	Private Sub CheckBox3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox3.Click
		If CheckBox3.Checked Then
			showThumb = True
		Else
			showThumb = False
		End If

	End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
