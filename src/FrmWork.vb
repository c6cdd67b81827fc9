' Shows a busy indicator. On load, the form registers itself as the shared instance, sets its
' label and loads an animated image into the picture box. The image comes from the folder holding
' the running assembly. When the form is disposed, that image is released.
Imports System.IO
Imports System.Reflection


Partial Public Class FrmWork

    ''' <summary>
    ''' The image is kept in a field so the Disposed handler can release the same image the picture
    ''' box shows, because Image.FromFile keeps the file open until disposal.
    ''' </summary>
    Private loaderImage As Image

	Private Sub FrmWork_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Form1Instance = Me

        Label1.Text = "処理中"
        Dim strTmp As String

        strTmp = ""
        strTmp = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)

        chackRightChar(strTmp)
        strTmp = IO.Path.Combine(strTmp, "ajax-loader.gif")
        loaderImage = Image.FromFile(strTmp)
        PictureBox1.Image = loaderImage
    End Sub

    Private Sub ReleaseLoaderImage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        If loaderImage IsNot Nothing Then
            loaderImage.Dispose()
        End If
    End Sub

#Region "Properties"

	''' <summary>
	''' シングルトン用
	''' </summary>
	Private Shared f_WorkInstance As FrmWork

	Public Shared Property Form1Instance() As FrmWork
		Get
			Return FrmWork.f_WorkInstance
		End Get
		Set(ByVal value As FrmWork)
			FrmWork.f_WorkInstance = value
		End Set
	End Property

	
	Public Property Label1Text() As String
		Get
			Return Label1.Text
		End Get

		Set(ByVal Value As String)
			Label1.Text = Value
		End Set
	End Property

#End Region

End Class
