''' <summary>
''' The licence card's Map: a public map search for the address and town of the licence shown
''' in SchedaLicenza.
''' </summary>
Public Class Map
    Inherits System.Windows.Forms.Form

    Friend WithEvents WebBrowser1 As New System.Windows.Forms.WebBrowser

    Public Sub New()
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.WebBrowser1)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "Map"
        Me.Text = "Mappa"
    End Sub

    ''' <summary>The page opened; under Mono no web engine renders it.</summary>
    Friend Indirizzo As Uri

    Private Sub Map_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Indirizzo = New Uri("https://www.openstreetmap.org/search?query=" & Uri.EscapeDataString(SchedaLicenza.TextBox7.Text & ", " & SchedaLicenza.TextBox8.Text))
        WebBrowser1.Navigate(Indirizzo)
    End Sub
End Class
