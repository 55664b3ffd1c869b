Partial Public Class SchedaLicenza
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The card's boxes, each under a label naming the Licenze column behind it, the notes, and the
    ''' buttons: print preview (Button6), save notes (Button8) and map (Button9).
    ''' </summary>
    Private Sub InitializeComponent()
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox55 = New System.Windows.Forms.TextBox
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.PrintDocument4 = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Dim Caselle As Object(,) = {{"Data", Me.TextBox2}, {"Numero licenza", Me.TextBox3}, {"Nome", Me.TextBox4},
            {"Cognome", Me.TextBox5}, {"Ditta", Me.TextBox6}, {"Indirizzo", Me.TextBox7}, {"Comune", Me.TextBox8},
            {"Tipologia", Me.TextBox15}, {"Protocollo", Me.TextBox55}, {"Data disattivazione", Me.TextBox33}, {"Note", Me.TextBox31}}
        For i As Integer = 0 To Caselle.GetUpperBound(0)
            Me.Controls.Add(New System.Windows.Forms.Label With {.Text = Caselle(i, 0), .AutoSize = True, .Location = New System.Drawing.Point(12 + (i Mod 2) * 250, 12 + (i \ 2) * 44)})
            CType(Caselle(i, 1), System.Windows.Forms.TextBox).SetBounds(12 + (i Mod 2) * 250, 28 + (i \ 2) * 44, 230, 20)
            Me.Controls.Add(Caselle(i, 1))
        Next
        Me.TextBox31.Multiline = True
        Me.TextBox31.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox31.SetBounds(12, 248, 480, 100)
        Me.Button6.SetBounds(12, 360, 150, 25)
        Me.Button6.Text = "Anteprima di stampa"
        Me.Button8.SetBounds(177, 360, 150, 25)
        Me.Button8.Text = "Salva"
        Me.Button9.SetBounds(342, 360, 150, 25)
        Me.Button9.Text = "Mappa"
        Me.Controls.AddRange({Me.Button6, Me.Button8, Me.Button9})
        Me.ClientSize = New System.Drawing.Size(504, 397)
        Me.Name = "SchedaLicenza"
        Me.Text = "Scheda Licenza"
    End Sub
End Class
