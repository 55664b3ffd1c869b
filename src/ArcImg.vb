''' <summary>
''' An archive of images, never shown: the letter's page background (PictureBox3), the built-in
''' background (PictureBox8) and the custom background once chosen (PictureBox9).
''' </summary>
Public Class ArcImg
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox3 As New System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As New System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As New System.Windows.Forms.PictureBox

    Public Sub New()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArcImg))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.Controls.AddRange({Me.PictureBox3, Me.PictureBox8, Me.PictureBox9})
        Me.Name = "ArcImg"
    End Sub
End Class
