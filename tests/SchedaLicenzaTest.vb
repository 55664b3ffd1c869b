''' <summary>The licence card, opened from Scadenzario: print preview, notes and map.</summary>
<TestFixture>
Public Class SchedaLicenzaTest

    <TearDown>
    Public Sub Fine()
        ChiudiTutto()
    End Sub

    ''' <summary>Opens licence 7 as a user does: Scadenzario, then a double-click on its row.</summary>
    Private Function Apri() As Global.Principale.SchedaLicenza
        Dim f = Avvia()
        f.ScadenzarioToolStripMenuItem.PerformClick()
        Dim lista = CType(f.MdiChildren.Single(), Global.Principale.Scadenzario).ListView1
        ' Two licences exist, so the row is picked by its number, L7, in the second column.
        lista.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "L7").Selected = True
        ' OnDoubleClick is protected, so reflection raises DoubleClick on the list, which is
        ' expected to open the licence card as a child window.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lista, {EventArgs.Empty})
        Return f.MdiChildren.OfType(Of Global.Principale.SchedaLicenza)().Single()
    End Function

    <SetUp>
    Public Sub Inizio()
        ' The DatiFatture row supplies the town that heads the printed page. Licence 3 is there so
        ' that Apri has to pick the L7 row; licence 7 falls 9 days ahead.
        NuovoDatabase("INSERT INTO DatiFatture (Comune,Provincia,Logo) VALUES ('Pisa','PI','')",
                      "INSERT INTO Licenze (ID,Data,NumeroLicenza,Nome,Cognome,Ditta,Indirizzo,Comune,Tipologia,Protocollo,Note1,Note2) " &
                      "VALUES (3,'" & Giorno(-1) & "','L3','','','','','','','','',''),(7,'" & Giorno(-9) & "','L7','Mario','Rossi','Bar Rossi','Via Roma 1','Pisa','Bar','123','Primo','Secondo')")
    End Sub

    <Test>
    Public Sub SiApreDalloScadenzario()
        Dim s = Apri()
        ' TextBox31 shows Note1 and Note2 joined, so "Primo" and "Secondo" appear as
        ' "PrimoSecondo".
        Assert.That({s.TextBox3.Text, s.TextBox4.Text, s.TextBox5.Text, s.TextBox6.Text, s.TextBox7.Text, s.TextBox8.Text, s.TextBox15.Text, s.TextBox55.Text, s.TextBox31.Text},
                    [Is].EqualTo({"L7", "Mario", "Rossi", "Bar Rossi", "Via Roma 1", "Pisa", "Bar", "123", "PrimoSecondo"}))
    End Sub

    <Test>
    Public Sub SalvaNoteEDataDisattivazione()
        Dim s = Apri()
        ' 600 characters saved into columns of 250 each give lengths 250, 250, 100 and 0.
        Dim Note = New String("a"c, 250) & New String("b"c, 250) & New String("c"c, 100)
        s.TextBox31.Text = Note
        s.TextBox33.Text = ""
        s.Button8.PerformClick()
        Assert.That(Valore("SELECT length(Note1)||','||length(Note2)||','||length(Note3)||','||length(Note4) FROM Licenze WHERE ID=7"), [Is].EqualTo("250,250,100,0"))
        ' An empty deactivation date is saved as today, written day/month/year with no padding.
        Assert.That(Valore("SELECT DataDisattivazione FROM Licenze WHERE ID=7"), [Is].EqualTo(Date.Today.Day & "/" & Date.Today.Month & "/" & Date.Today.Year))
        s.TextBox33.Text = "3/15/2027"
        s.Button8.PerformClick()
        ChiudiTutto()
        s = Apri()
        Assert.That(s.TextBox31.Text, [Is].EqualTo(Note))
        ' A typed date is kept exactly as typed across a reopen.
        Assert.That(s.TextBox33.Text, [Is].EqualTo("3/15/2027"))
    End Sub

    <Test>
    Public Sub AnteprimaDiStampa()
        Dim s = Apri()
        ' The main form's print option sets the printer. A single message is expected, and
        ' PrintDocument4 is expected to take the PDF printer.
        Global.Principale.My.MyProject.Forms.Principale.TextBox8.Text = "PDF"
        Rispondi("OK")
        s.Button6.PerformClick()
        Assert.That(Messaggi.Count, [Is].EqualTo(1))
        Assert.That(s.PrintDocument4.PrinterSettings.PrinterName, [Is].EqualTo("PDF"))
        ' The page as the preview draws it: the town's heading and the licence's row are there, and
        ' the subject's second line (y 485) is the closure title, then with Button6 hidden the
        ' new-shop title: not a copy of the last line of the text below it (y 560, then 540).
        Dim Anteprima As New Drawing.Printing.PreviewPrintController
        ' PreviewPrintController renders each page to an image instead of sending it to the
        ' printer, so its pixels can be read back.
        s.PrintDocument4.PrintController = Anteprima
        For Each Ultima In {560, 540}
            s.PrintDocument4.Print()
            Using b As New Drawing.Bitmap(CType(Anteprima.GetPreviewPageInfo().Single().Image, Drawing.Image))
                ' A pixel counts as ink when it is mostly opaque (alpha above 128) and darker than
                ' 0.5 brightness.
                Dim Scuro = Function(x As Integer, y As Integer) b.GetPixel(x, y).A > 128 And b.GetPixel(x, y).GetBrightness() < 0.5
                Dim Scritta = Function(y As Integer) Enumerable.Range(60, 700).Any(Function(x) Scuro(x, y))
                ' Fingerprints a block 300 pixels wide and 16 tall as a string of 0s and 1s, so
                ' two lines of text can be compared.
                Dim Riga = Function(x As Integer, y As Integer) String.Concat(From dy In Enumerable.Range(0, 16) From dx In Enumerable.Range(0, 300) Select If(Scuro(x + dx, y + dy), 1, 0))
                ' Text is expected at y 145 (the heading) and y 665 (the licence row), with the
                ' gap at y 620 left blank.
                Assert.That(Scritta(145) And Scritta(665) And Not Scritta(620))
                Assert.That(Riga(130, 485) <> Riga(65, Ultima))
            End Using
            ' The second pass prints again with Button6 hidden and compares against y 540 instead.
            s.Button6.Visible = False
        Next
    End Sub

    <Test>
    Public Sub Mappa()
        Dim s = Apri()
        s.Button9.PerformClick()
        Dim m = Global.Principale.My.MyProject.Forms.Map
        Assert.That(m.Visible)
        ' The map's address joins the street and the town with ", " and percent-encodes them, so
        ' "Via Roma 1, Pisa" becomes Via%20Roma%201%2C%20Pisa.
        Assert.That(m.Indirizzo.AbsoluteUri, Does.Contain("Via%20Roma%201%2C%20Pisa"))
    End Sub
End Class
