''' <summary>
''' One row of the print and school order lists (frmMain.pnlPrntBody / pnlSchool_Body): the
''' picture, its file name, the order set on it, and purint_list carrying the order values that
''' the send reads. frmMain keeps the rows in orderPanel() and lists the Names of the selected rows
''' in lstPN2_4; a click on a row toggles it in and out of that list, and the 削除 button removes
''' the row through frmMain.orderPanel_Dellpanel (print) or orderPanel_Dellpanel_school (school).
''' </summary>
Public Class puroduct

    ''' <summary>The order of this picture. A field, so its members can be assigned in place.</summary>
    Friend purint_list As Tprint_order

    ' Colors of a row that is not selected; PanelSelct uses the ones frmMain gives a new row.
    Private ReadOnly UnSelectBack As Color = Color.FromArgb(236, 233, 216)
    Private ReadOnly SelectPanel1 As Color = Color.FromArgb(143, 136, 118)

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' A click anywhere on the row but the delete button selects it.
        AddHandler Me.Click, AddressOf Row_Click
        AddHandler Panel3.Click, AddressOf Row_Click
        AddHandler Label17.Click, AddressOf Row_Click
        AddHandler RasterImageViewer1.Click, AddressOf Row_Click
        AddHandler Panel1.Click, AddressOf Row_Click
        AddHandler Label1.Click, AddressOf Row_Click
        AddHandler Label2.Click, AddressOf Row_Click
        AddHandler Label12.Click, AddressOf Row_Click
        AddHandler Label14.Click, AddressOf Row_Click
        AddHandler Label15.Click, AddressOf Row_Click
        AddHandler Label16.Click, AddressOf Row_Click
    End Sub

    ''' <summary>
    ''' Shows the row as selected. The caller keeps lstPN2_4; frmMain sets BackColor and the
    ''' viewer's BackColor itself before calling this, which is repeated here.
    ''' </summary>
    Public Sub PanelSelct()
        Me.BackColor = Color.Black
        RasterImageViewer1.BackColor = Color.Black
        Panel1.BackColor = SelectPanel1
        SetLabelColor(Color.White)
    End Sub

    ''' <summary>Shows the row as not selected. The caller keeps lstPN2_4.</summary>
    Public Sub PanelUnSelct()
        Me.BackColor = UnSelectBack
        RasterImageViewer1.BackColor = Color.Silver
        Panel1.BackColor = Color.White
        SetLabelColor(Color.Black)
    End Sub

    Private Sub SetLabelColor(ByVal c As Color)
        Label1.ForeColor = c
        Label2.ForeColor = c
        Label12.ForeColor = c
        Label14.ForeColor = c
        Label15.ForeColor = c
        Label16.ForeColor = c
    End Sub

    ' The list of selected rows lives in frmMain.lstPN2_4 (one Name per row). Rows added by
    ' frmMain are put there without PanelSelct, so the list, not the color, tells the state.
    Private Function OwnerMain() As frmMain
        Return TryCast(Me.FindForm(), frmMain)
    End Function

    Private Sub Row_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim f As frmMain = OwnerMain()
        If f Is Nothing Then
            Exit Sub
        End If

        If f.lstPN2_4.Items.Contains(Me.Name) Then
            f.lstPN2_4.Items.Remove(Me.Name)
            PanelUnSelct()
        Else
            f.lstPN2_4.Items.Add(Me.Name)
            PanelSelct()
        End If
        Me.Focus()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim f As frmMain = OwnerMain()
        If f Is Nothing Then
            Exit Sub
        End If

        Dim pName As String = Me.Name
        Dim school As Boolean = (Me.Parent Is f.pnlSchool_Body)
        ' The delete disposes this row, so it runs after the click has finished.
        f.BeginInvoke(New MethodInvoker(Sub()
                                            If school Then
                                                f.orderPanel_Dellpanel_school(pName)
                                            Else
                                                f.orderPanel_Dellpanel(pName)
                                            End If
                                        End Sub))
    End Sub

End Class
