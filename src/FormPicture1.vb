''' <summary>
''' Shows one picture scaled to fit, taking its file path at load time from whichever of the 3by2 or
''' 5by2 forms has its move flag set to 1. The path property lets other forms read or set the
''' picture directly. Clicking the picture clears it and closes the window.
''' </summary>
Public Class FormPicture1


    Public Shared Property Form3by2Instance As Form3by2
    Public Shared Property Form5by2Instance As Form5by2

    '3by2 Begin
    Public Property PictureBoxMain1ImageLocationMove() As String
        Get
            Return PictureBoxMain1.ImageLocation
        End Get
        Set(ByVal value As String)
            PictureBoxMain1.ImageLocation = value
        End Set
    End Property


    '3by2 End


    Private Sub FormPicture1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The 3by2 flag is tested first, so if both flags equal 1 the 3by2 path wins. Zoom plus
        ' anchoring on all four sides keeps the aspect ratio as the window resizes.
        If Form3by2.Form3by2Instance.to5by2Move = 1 Then
            PictureBoxMain1.ImageLocation = Form3by2.Form3by2Instance.PictureBoxMain1ImageLocationMove
            PictureBoxMain1.SizeMode = PictureBoxSizeMode.Zoom
            PictureBoxMain1.Anchor = AnchorStyles.Right Or AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom
        ElseIf Form5by2.Form5by2Instance.to3by2Move = 1 Then
            PictureBoxMain1.ImageLocation = Form5by2.Form5by2Instance.PictureBoxMain1ImageLocationMove
            PictureBoxMain1.SizeMode = PictureBoxSizeMode.Zoom
            PictureBoxMain1.Anchor = AnchorStyles.Right Or AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom
        Else
            PictureBoxMain1.ImageLocation = Nothing
        End If

    End Sub

    Private Sub PictureBoxMain1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBoxMain1.Click
        PictureBoxMain1.ImageLocation = Nothing
        Me.Close()
    End Sub

End Class
