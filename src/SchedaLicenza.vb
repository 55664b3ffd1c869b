' Shows one record of the Licenze table, lets the user store a closing date and notes for it, and
' prints a one-page transmission letter from it. Carica must run first, because it sets the record
' ID and creates objConnection, which the save and print handlers reopen and close again. Button6
' opens a print preview. Its PrintPage handler draws the town header from the first DatiFatture
' row and the licence fields from the form's text boxes. Button8 writes the notes back split into
' four 250-character columns, which Carica joins again on load.
Partial Public Class SchedaLicenza
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Created by Carica from the database path in Principale.TextBox5. The other handlers only
    ''' open and close it, so they depend on Carica having run.
    ''' </summary>
    Dim objConnection As System.Data.OleDb.OleDbConnection
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ID is the licence key set by Carica and used by the update. NumPagParziale and NumPagine
    ''' decide in PrintPage whether another page follows.
    ''' </summary>
    Dim ID, NumeroRighe, NumeroRighePagina, NumPagParziale, STARTC, ENDC, NumPagine, RIGHEfatte As Integer
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument4 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox

    Private Sub PrintDocument4_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument4.PrintPage
        ' Any failing step, such as a missing DatiFatture row or an unreadable logo, is skipped
        ' and drawing goes on. The page is still produced with whatever could be drawn.
        On Error Resume Next
        Dim CercaImpostazioniComcando As System.Data.OleDb.OleDbCommand
        Dim Reader1 As System.Data.OleDb.OleDbDataReader
        If objConnection.State = ConnectionState.Closed Then
            objConnection.Open()
        End If

        Dim FontArial8 As New Font("Arial", 8)
        Dim FontArial10 As New Font("Arial", 10)
        Dim FontArialGrassetto11 As New Font("Arial", 11, FontStyle.Bold)
        Dim FontArialGrasseto14 As New Font("Arial", 14, FontStyle.Bold)
        Dim FontArialGrassetto26 As New Font("Arial", 26, FontStyle.Bold)
        Dim FontArialGrassetto7 As New Font("Arial", 7, FontStyle.Bold)
        Dim Posizione2Y, Posizione2X As Integer
        Dim STAMPATAALTEZZARIGHEATESTA As Integer = 40
        Dim STAMPATAINTERLINEARIGA As Integer = 15
        Dim I As Integer
        Dim N, PosizioneY As Integer
        Dim Contatore As String
        Dim Stringa As String
        Dim Oggetto As String
        I = 0
        N = 0
        Posizione2Y = 140
        ' The background is drawn first and stretched to 800 by 1100, so all later text lands on
        ' top of it.
        e.Graphics.DrawImage(ArcImg.PictureBox3.Image, 0, 0, 800, 1100)


        Dim CercaImpostazioniCom As String = "Select * FROM DatiFatture"



        CercaImpostazioniComcando = New System.Data.OleDb.OleDbCommand(CercaImpostazioniCom, objConnection)
        Reader1 = CercaImpostazioniComcando.ExecuteReader()
        ' Only the first row of DatiFatture is used. Column 10 holds the logo path, column 1 the
        ' town and column 5 the province.
        Reader1.Read()
        Dim Percorsologo As String = Reader1(10)
        ' Both branches draw the same header; the logo is added only when its file exists.
        If System.IO.File.Exists(Percorsologo) Then

            Dim Logo As Image = Image.FromFile(Percorsologo)
            e.Graphics.DrawImage(Logo, 350, 20, 100, 100)
            ' Disposing right after drawing releases the image file, which Image.FromFile keeps
            ' open.
            Logo.Dispose()
            Stringa = "COMUNE DI " & Reader1(1).ToString
            ' This gives rough centring about x = 400 at 22 units per character. COMUNE DI ROMA
            ' has 14 characters, so x = 400 - 7 * 22 = 246.
            e.Graphics.DrawString(Stringa, FontArialGrassetto26, Brushes.Black, 400 - (Stringa.Length / 2) * 22, 130)
            Stringa = "Provincia di " & Reader1(5).ToString
            ' Same centring, with 8 units per character for the smaller font.
            e.Graphics.DrawString(Stringa, FontArialGrassetto11, Brushes.Black, 400 - (Stringa.Length / 2) * 8, 180)
        Else
            Stringa = "COMUNE DI " & Reader1(1).ToString
            e.Graphics.DrawString(Stringa, FontArialGrassetto26, Brushes.Black, 400 - (Stringa.Length / 2) * 22, 130)
            Stringa = "Provincia di " & Reader1(5).ToString
            e.Graphics.DrawString(Stringa, FontArialGrassetto11, Brushes.Black, 400 - (Stringa.Length / 2) * 8, 180)

        End If

        Stringa = TextBox55.Text
        ' TextBox55 holds the Protocollo column loaded by Carica.
        e.Graphics.DrawString(Stringa, FontArialGrassetto11, Brushes.Black, 620, 265)
        Stringa = Reader1(5).ToString
        e.Graphics.DrawString(Stringa, FontArialGrassetto11, Brushes.Black, 455, 360)


        Stringa = "Trasmissione copia modd. COM1 'esercizio di commercio al dettaglio di vicinato'/"
        e.Graphics.DrawString(Stringa, FontArialGrassetto11, Brushes.Black, 130, 465)
        ' The wording depends only on whether Button6 is shown. Visible gives the closure text;
        ' hidden gives the new-shop text.
        If Button6.Visible Then
            Oggetto = "CESSAZIONE ATTIVITA'"
            Stringa = "Per gli adempimenti di competenza, unitamente alla presente si trasmettono copie delle"
            e.Graphics.DrawString(Stringa, FontArialGrassetto11, Brushes.Black, 65, 520)
            Stringa = "Autorizzazioni Amministrative 'di esercizio di commercio al dettaglio di vicinato'"

            e.Graphics.DrawString(Stringa, FontArialGrassetto11, Brushes.Black, 65, 540)
            Stringa = "(CESSAZIONE ATTIVITA’)"

            e.Graphics.DrawString(Stringa, FontArialGrassetto11, Brushes.Black, 65, 560)

        Else
            Oggetto = "NUOVI ESERCIZI"
            Stringa = "Per gli adempimenti di competenza, unitamente alla presente si trasmettono copie dei"
            e.Graphics.DrawString(Stringa, FontArialGrassetto11, Brushes.Black, 65, 520)
            Stringa = "COM1 'esercizio di commercio al dettaglio di vicinato', inizio attività ,della ditta:"
            e.Graphics.DrawString(Stringa, FontArialGrassetto11, Brushes.Black, 65, 540)

        End If
        ' The subject's second line, at y = 485: the closure or the new-shop title set above.
        e.Graphics.DrawString(Oggetto, FontArialGrassetto11, Brushes.Black, 130, 485)

        ' One row of licence fields in small type at y = 660: surname and name, firm, address,
        ' type, licence number and date, as mapped by Carica.
        Stringa = TextBox5.Text & " " & TextBox4.Text
        e.Graphics.DrawString(Stringa, FontArial8, Brushes.Black, 70, 660)
        Stringa = TextBox6.Text
        e.Graphics.DrawString(Stringa, FontArial8, Brushes.Black, 260, 660)
        Stringa = TextBox7.Text
        e.Graphics.DrawString(Stringa, FontArial8, Brushes.Black, 380, 660)
        Stringa = TextBox15.Text
        e.Graphics.DrawString(Stringa, FontArial8, Brushes.Black, 470, 660)
        Stringa = TextBox3.Text
        e.Graphics.DrawString(Stringa, FontArial8, Brushes.Black, 600, 660)
        Stringa = TextBox2.Text

        e.Graphics.DrawString(Stringa, FontArial8, Brushes.Black, 685, 660)

        Reader1.Close()
        If objConnection.State = ConnectionState.Open Then
            objConnection.Close()
        End If


        ' Button6 sets both counters to 1, so a preview prints one page. On the last page the
        ' counters return to their start values for the next print.
        If NumPagParziale = NumPagine Then
            e.HasMorePages = False
            STARTC = 0
            ENDC = 0
            NumPagParziale = 1
            NumeroRighe = 1
            NumeroRighePagina = 1
            NumPagine = 1
            RIGHEfatte = 0
        Else
            e.HasMorePages = True
            NumPagParziale += 1
        End If


        If objConnection.State = ConnectionState.Open Then
            objConnection.Close()
        End If
        ' The fonts are created anew on every page, so they are released here each time.
        For Each Carattere As Font In {FontArial8, FontArial10, FontArialGrassetto11, FontArialGrasseto14, FontArialGrassetto26, FontArialGrassetto7}
            Carattere.Dispose()
        Next
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        NumPagine = 1
        NumPagParziale = 1
        NumeroRighe = 1
        ' A new dialog is made each time and bound to the shared PrintDocument4, whose PrintPage
        ' handler draws the letter.
        PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        PrintPreviewDialog1.Document = PrintDocument4
        ' An empty printer name in Principale.TextBox8 leaves the default printer in place.
        If Principale.TextBox8.Text <> "" Then
            PrintPreviewDialog1.Document.PrinterSettings.PrinterName = Principale.TextBox8.Text
        End If
        PrintPreviewDialog1.ShowDialog()
    End Sub



    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click


        ' Four slots for the Note1 to Note4 columns. All start empty, so unused slots overwrite
        ' older notes with empty text.
        Dim Note(3) As String
        Dim cmd As System.Data.OleDb.OleDbCommand

        Dim DataDisattivazione As Date

        Dim NoteDaSalvare As String

        Note(0) = ""
        Note(1) = ""
        Note(2) = ""
        Note(3) = ""
        Dim I As Integer
        Dim NumNoteTotali As Integer = 0

        ' Cuts the text into 250-character pieces. 600 characters give 250, 250 and a last piece
        ' of 100, then the loop stops. Empty text gives one empty piece. Anything past 1000
        ' characters is not saved.
        For I = 0 To 3
            If TextBox31.Text.Length - (250 * I) > 250 Then
                Note(I) = TextBox31.Text.Substring((250 * I), 250)
            Else
                Note(I) = TextBox31.Text.Substring((250 * I), TextBox31.Text.Length - (250 * I))
                Exit For
            End If
        Next
        If objConnection.State = ConnectionState.Closed Then
            objConnection.Open()
        End If

        Dim GiornoDataDisattivazione As String
        GiornoDataDisattivazione = ""

        ' A parsable date is stored exactly as typed. Otherwise today's date is built as
        ' day/month/year without leading zeros.
        If Date.TryParse(Me.TextBox33.Text, DataDisattivazione) Then
            GiornoDataDisattivazione = Me.TextBox33.Text
        Else
            GiornoDataDisattivazione = Date.Now.Date.Day.ToString & "/" & Date.Now.Date.Month.ToString & "/" & Date.Now.Date.Year.ToString
        End If

        ' OleDb binds the ? placeholders by position, so the Add calls below must stay in this
        ' order. The parameter names are not used for matching.
        NoteDaSalvare = "UPDATE Licenze SET DataDisattivazione=?,Note1=?,Note2=?,Note3=?,Note4=? WHERE ID=?"

        cmd = New System.Data.OleDb.OleDbCommand(NoteDaSalvare, objConnection)
        cmd.Parameters.AddWithValue("@DataDisattivazione", GiornoDataDisattivazione)
        cmd.Parameters.AddWithValue("@Note1", Note(0))
        cmd.Parameters.AddWithValue("@Note2", Note(1))
        cmd.Parameters.AddWithValue("@Note3", Note(2))
        cmd.Parameters.AddWithValue("@Note4", Note(3))
        cmd.Parameters.AddWithValue("@ID", ID)
        ' Runs the update; the returned value is not used.
        cmd.ExecuteScalar()

        If objConnection.State = ConnectionState.Open Then
            objConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Shows the licence with this ID from the current database (Principale.TextBox5): the notes
    ''' come back whole from their four pieces.
    ''' </summary>
    Friend Sub Carica(ByVal IDLicenza As Integer)
        ID = IDLicenza
        ' Opens the Jet 4.0 provider on the file named in Principale.TextBox5. The other handlers
        ' reuse this connection.
        objConnection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Principale.TextBox5.Text + ";Persist Security Info=False")
        objConnection.Open()
        Dim cmd As New System.Data.OleDb.OleDbCommand("SELECT Data,NumeroLicenza,Nome,Cognome,Ditta,Indirizzo,Comune,Tipologia,Protocollo,DataDisattivazione,Note1,Note2,Note3,Note4 FROM Licenze WHERE ID=?", objConnection)
        cmd.Parameters.AddWithValue("@ID", ID)
        Dim Reader1 As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader()
        Reader1.Read()
        ' The box order matches the first ten SELECT columns, from TextBox2 for Data through
        ' TextBox55 for Protocollo and TextBox33 for DataDisattivazione. Reordering either list
        ' breaks this mapping and the printed letter.
        Dim Caselle = {TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox15, TextBox55, TextBox33}
        For I As Integer = 0 To Caselle.Length - 1
            Caselle(I).Text = Reader1(I).ToString
        Next
        ' Joining columns 10 to 13 in order undoes the 250-character split made when saving.
        TextBox31.Text = Reader1(10).ToString & Reader1(11).ToString & Reader1(12).ToString & Reader1(13).ToString
        Reader1.Close()
        objConnection.Close()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Only shows the Map form; nothing from this licence is passed to it.
        Map.Show()
    End Sub

End Class
