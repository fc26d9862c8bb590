''' <summary>
''' Shows a second picture scaled to fit, copying its path on load from the 3by2 form's second
''' picture box. Clicking the picture closes the window.
''' </summary>
Public Class FormPicture2

    '3by2 Begin
    Public Property PictureBoxMain2ImageLocationMove() As String
        Get
            Return PictureBoxMain2.ImageLocation
        End Get
        Set(ByVal value As String)
            PictureBoxMain2.ImageLocation = value
        End Set
    End Property


    '3by2 End


    Private Sub FormPicture2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Form3by2Instance must already be assigned before this form loads, or reading its
        ' property throws a null reference.
        PictureBoxMain2.ImageLocation = Form3by2.Form3by2Instance.PictureBoxMain2ImageLocationMove
        PictureBoxMain2.SizeMode = PictureBoxSizeMode.Zoom
        PictureBoxMain2.Anchor = AnchorStyles.Right Or AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom

    End Sub

    Private Sub PictureBoxMain2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBoxMain2.Click
        Me.Close()
    End Sub


End Class
