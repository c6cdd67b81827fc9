Imports System.Windows.Forms


Public Class frmSet_etc

	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

	''' <summary>
	''' Stores the choice but leaves the form open.
	''' </summary>
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If (CheckBox2.Checked = True) Then
            deleteMemo_etc = True
        Else
            deleteMemo_etc = False
        End If
    End Sub


	Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox2.CheckedChanged

	End Sub


	''' <summary>
	''' The setting changes on each click, so closing with Cancel keeps the new value.
	''' </summary>
	Private Sub CheckBox2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox2.Click
		If CheckBox2.Checked Then
			deleteMemo_etc = True
		Else
			deleteMemo_etc = False
		End If

	End Sub
End Class
