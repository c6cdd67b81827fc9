' Handles Ctrl+A on the main form: each panel in orderPanel gets a black background on itself and
' its image viewer, has PanelSelct called, and has its name added to lstPN2_4.
Imports DALNOLOR.ArayuzSenkron
Imports DALNOLOR.ArayuzSenkronMelbelixTest
Imports DALNOLOR.ArayuzSenkronMelbelix_Dalnolor0
Imports DALNOLOR.ArayuzSenkronMelbelixPro
Imports Leadtools
Imports Leadtools.Drawing
Imports Leadtools.WinForms
Imports Leadtools.Codecs
Imports Dart.PowerTCP.Ftp
Imports System.Deployment.Application

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Form Declarations"


    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Dim i As Integer
        If e.KeyCode = Keys.A AndAlso e.Control = True Then
            ' Cleared first, so the list holds only names from this pass, and stays empty when
            ' orderPanel is empty.
            lstPN2_4.Items.Clear()
            Try
                If orderPanel.Length <> 0 Then
                    Cursor.Current = Cursors.WaitCursor
                    For i = 0 To orderPanel.Length - 1
                        orderPanel(i).BackColor = Color.Black
                        orderPanel(i).RasterImageViewer1.BackColor = Color.Black
                        orderPanel(i).PanelSelct()

                        lstPN2_4.Items.Add(orderPanel(i).Name)

                    Next
                    Cursor.Current = Cursors.Default
                End If
            Catch ex As Exception
                ' Focus returns True only if the move succeeds; a Nothing orderPanel also ends up
                ' here.
                If TextBox2.Focus = True Then TextBox2.SelectAll()
            End Try
        End If

    End Sub

#End Region


End Class
