''' <summary>The start (Load) and the four windows Gestione and Opzioni open.</summary>
<TestFixture>
Public Class AvvioTest

    <TearDown>
    Public Sub Fine()
        ' Disposes every open form and drops any queued answers, so the next Avvia gets a fresh
        ' default instance of the main form.
        ChiudiTutto()
    End Sub

    <Test>
    Public Sub AvvioSuDatabaseNuovo()
        NuovoDatabase()
        Dim f = Avvia()
        Assert.That(f.Text, [Is].EqualTo("TORVALIO Licenze - modalità Server"))
        Assert.That(f.ClientiToolStripMenuItem.Enabled And f.DatiInterniToolStripMenuItem.Enabled And f.ToolStripMenuItem54.Enabled)
        ' The start is expected to create the Dati0001 table in a new database.
        Assert.That(Valore("SELECT count(*) FROM sqlite_master WHERE name='Dati0001'"), [Is].EqualTo(1))
        Assert.That(f.SERIALC.Text, [Is].Not.Empty.And.Not.EqualTo("0"))
    End Sub

    <Test>
    Public Sub DemoScadutaLasciaIMenuSpenti()
        ' An install date 61 days back is one day past the 60 days that the Informazioni cases
        ' count down from.
        NuovoDatabase("UPDATE DatiSoftware SET DataInstall='" & Giorno(61) & "'")
        Dim f = Avvia()
        Assert.That(f.ClientiToolStripMenuItem.Enabled Or f.DatiInterniToolStripMenuItem.Enabled, [Is].False)
        ' ToolStripMenuItem54 is expected to stay enabled even when the demo has run out.
        Assert.That(f.ToolStripMenuItem54.Enabled)
    End Sub

    <Test>
    Public Sub DatabaseIrraggiungibile()
        NuovoDatabase()
        Dim f = Avvia()
        ' Points TextBox5 at a file that does not exist, so the next window to open cannot reach
        ' its database.
        f.TextBox5.Text = IO.Path.Combine(Cartella, "Manca.mdb")
        Rispondi("OK")
        f.CalendarioToolStripMenuItem.PerformClick()
        Assert.That(Messaggi, Has.Some.Contains("Problema al DataBase!"))
        ' After the error, no child window is left open.
        Assert.That(f.MdiChildren, [Is].Empty)
    End Sub

    <Test>
    Public Sub CalendarioDalMenu()
        NuovoDatabase()
        Dim f = Avvia()
        f.CalendarioToolStripMenuItem.PerformClick()
        Assert.That(f.MdiChildren.Single().Name, [Is].EqualTo("Calendario"))
        ' The day grid, between the month's title and "Today:", holds dark day numbers.
        Dim c = Global.Principale.My.MyProject.Forms.Calendario.MonthCalendar1
        Dim b As New Drawing.Bitmap(c.Width, c.Height)
        c.DrawToBitmap(b, New Drawing.Rectangle(0, 0, c.Width, c.Height))
        ' Counts the pixels darker than 0.3 brightness over the full width, in a band of rows
        ' starting a third of the way down and one third tall. With a height of 162, that band is
        ' rows 54 to 107.
        Dim scuri = Aggregate x In Enumerable.Range(0, c.Width), y In Enumerable.Range(c.Height \ 3, c.Height \ 3)
                    Where b.GetPixel(x, y).GetBrightness() < 0.3 Into Count()
        Assert.That(scuri, [Is].GreaterThan(100))
    End Sub

    <TestCase("MaterialiToolStripMenuItem1", "Zone")>
    <TestCase("ProdottiToolStripMenuItem1", "TipoEsercizio")>
    Public Sub ElencoAggiungeEdElimina(voce As String, tabella As String)
        NuovoDatabase()
        Dim f = Avvia()
        ' The item is looked up by name in the dropdown. Both cases open the same ElencoNomi form,
        ' which edits either Zone or TipoEsercizio.
        CType(f.DatiInterniToolStripMenuItem1.DropDownItems(voce), ToolStripMenuItem).PerformClick()
        Dim elenco = CType(f.MdiChildren.Single(), Global.Principale.ElencoNomi)
        For Each nome In {"Centro", "Periferia"}
            elenco.TextBox1.Text = nome
            elenco.Button1.PerformClick()
        Next
        elenco.ListBox1.SelectedItem = "Centro"
        elenco.Button2.PerformClick()
        Assert.That(elenco.ListBox1.Items, [Is].EqualTo({"Periferia"}))
        ' group_concat over the one remaining row yields just "Periferia", so a leftover "Centro"
        ' row would show up as a comma-joined string.
        Assert.That(Valore("SELECT group_concat(Nome) FROM " & tabella), [Is].EqualTo("Periferia"))
    End Sub

    <Test>
    Public Sub ScadenzarioPrimaLaPiuVicina()
        ' Giorno with a negative number gives a date in the future: B is 30 days ahead, A is 3
        ' days ahead, and C has no date. The expected order A, B, C puts the nearest date first
        ' and the undated row last.
        NuovoDatabase("INSERT INTO Licenze (Data,NumeroLicenza) VALUES ('" & Giorno(-30) & "','B'),('','C'),('" & Giorno(-3) & "','A')")
        Dim f = Avvia()
        f.ScadenzarioToolStripMenuItem.PerformClick()
        Dim lista = CType(f.MdiChildren.Single(), Global.Principale.Scadenzario).ListView1
        Assert.That(lista.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text), [Is].EqualTo({"A", "B", "C"}))
    End Sub
End Class
