Imports System.Windows.Forms


Public Class frmSet_etc

	''' <summary>
	''' Holds deleteMemo_etc as it was before the first checkbox click, and is meaningful only while
	''' memoEraseSaved is True.
	''' </summary>
	Private memoErasePrev As Boolean
	Private memoEraseSaved As Boolean

	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel restores the value only if a click recorded one, so with no clicks deleteMemo_etc
        ' stays unchanged.
        If memoEraseSaved Then deleteMemo_etc = memoErasePrev
        memoEraseSaved = False
        Me.Close()
    End Sub

	''' <summary>
	''' Stores the choice and closes the form.
	''' </summary>
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If (CheckBox2.Checked = True) Then
            deleteMemo_etc = True
        Else
            deleteMemo_etc = False
        End If
        ' Clearing the flag lets the next click record a fresh earlier value.
        memoEraseSaved = False
        Me.Close()
    End Sub


	Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox2.CheckedChanged

	End Sub


	''' <summary>
	''' The setting changes on each click; Cancel restores the earlier value.
	''' </summary>
	Private Sub CheckBox2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox2.Click
		' Only the first click since the last close records the value, so several toggles still
		' revert to the original.
		If Not memoEraseSaved Then
			memoErasePrev = deleteMemo_etc
			memoEraseSaved = True
		End If
		If CheckBox2.Checked Then
			deleteMemo_etc = True
		Else
			deleteMemo_etc = False
		End If

	End Sub
End Class
