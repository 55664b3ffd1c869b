''' <summary>The start's network checks (Principale_Shown), against the stand-ins stubs/start sets going.</summary>
<TestFixture>
Public Class AvvioReteTest
    ''' <summary>
    ''' Each test starts from a fresh local database with no updater beside the program, so a
    ''' download that happens during a test can only come from that test's own start.
    ''' </summary>
    <SetUp>
    Public Sub Inizio()
        NuovoDatabase()
        File.Delete(Scaricato)
    End Sub

    <TearDown>
    Public Sub Fine()
        ChiudiTutto()
        ' Puts back the version the update server offers. Two tests here raise it to 1000006, and
        ' the other tests expect it to equal the program's own 1000005.
        File.WriteAllText(V, "1000005")
    End Sub

    <Test>
    Public Sub AvvioRegistraLaPostazioneEScaricaIlProgrammaDiAggiornamento()
        Dim f = Avvia()
        Dim Serial = f.SERIALC.Text
        ' The network checks run on BackgroundWorker1, so every later assertion waits for it to
        ' finish. Attendi keeps events flowing and gives up after 15 seconds.
        Attendi(Function() Not f.BackgroundWorker1.IsBusy)
        Assert.That(File.Exists(Scaricato))
        Assert.That(Valore("SELECT Numero FROM AggiornamentiV WHERE ID=1"), [Is].EqualTo(1))
        Assert.That(Valore("SELECT NumeroV FROM TABNumeroV WHERE ID=0"), [Is].EqualTo(1000005))
        ' The concatenation packs three checks into one string: exactly one registration row for
        ' this serial, followed by its DEMO and Vers columns.
        Assert.That(Fornitore("SELECT concat(count(*),DEMO,Vers) FROM Utenze WHERE Prodotto='TORVALIO Licenze' AND Numero='" & Serial & "'"), [Is].EqualTo("1DEMO6.0.05"))
        Assert.That(f.TextBoxPermesso.Text, [Is].EqualTo("0"))
        Fornitore("DELETE FROM Controllo WHERE Postazione='" & Serial & "'")
        ' Seeds this workstation's row with the counts 1 to 8. The second start is expected to
        ' copy them, in this order, into the eight text boxes checked below.
        Fornitore("INSERT INTO Controllo (Postazione,Total,Anag,Merc,Ordi,Fatt,Scad,MAcc,iNet) VALUES ('" & Serial & "',1,2,3,4,5,6,7,8)")
        ChiudiTutto()
        File.Delete(Scaricato)
        f = Avvia()
        Attendi(Function() Not f.BackgroundWorker1.IsBusy)
        ' On a second start the updater, which is already deleted, is not downloaded again, and
        ' the registration row is not duplicated: the count stays 1.
        Assert.That(File.Exists(Scaricato), [Is].False)
        Assert.That(Fornitore("SELECT count(*) FROM Utenze WHERE Numero='" & Serial & "'"), [Is].EqualTo(1))
        Assert.That({f.TextBTotal, f.TextBAnag, f.TextBMerc, f.TextBOrdi, f.TextBFatt, f.TextBScad, f.TextBMAcc, f.TextBiNet}.Select(Function(t) t.Text), [Is].EqualTo({"1", "2", "3", "4", "5", "6", "7", "8"}))
        ' Removes the seeded row so the vendor's server is left as it was found.
        Fornitore("DELETE FROM Controllo WHERE Postazione='" & Serial & "'")
    End Sub

    <Test>
    Public Sub NuovaVersioneAccettataSalvaAvviaLAggiornamentoEChiude()
        File.WriteAllText(V, "1000006")
        ' The backup's name is the year followed by the month, with no padding. Month 3 of a year
        ' ending in 5 gives a name ending in 53.mdb.
        Dim Backup = Path.Combine(Cartella, "AutoBackup", Date.Today.Year & Date.Today.Month & ".mdb")
        Dim Log = Path.Combine(Cartella, "TORVALIOAggiornamenti.log")
        File.Delete(Backup)
        File.Delete(Log)
        ' With the offered updater already in place, the start finds it downloaded and can offer
        ' to run it at once.
        File.Copy(Offerto, Scaricato)
        Rispondi("Yes")
        Dim f = Avvia()
        ' The updater appends a line to its own .log whenever it runs, so the log appearing shows
        ' the program launched it.
        Attendi(Function() File.Exists(Log))
        Assert.That(Messaggi, Has.Some.Contains("Si desidera aggiornare il software ora?"))
        Assert.That(File.Exists(Backup) And File.Exists(Log))
        Assert.That(f.IsDisposed)
    End Sub

    <Test>
    Public Sub NuovaVersioneRifiutataProsegue()
        File.WriteAllText(V, "1000006")
        Rispondi("No")
        Dim f = Avvia()
        Assert.That(Messaggi, Has.Some.Contains("Si desidera aggiornare il software ora?"))
        Assert.That(f.Visible)
        ' Declining the update leaves the recorded network version at the program's own 1000005.
        Assert.That(Valore("SELECT NumeroV FROM TABNumeroV WHERE ID=0"), [Is].EqualTo(1000005))
    End Sub

    <Test>
    Public Sub NumeroDiVersioneDellaRete()
        NuovoDatabase("INSERT INTO TABNumeroV VALUES (0,1000006)")
        Rispondi("No")
        Avvia()
        ' A network version above the program's own (1000006 against 1000005) brings the advice to
        ' update.
        Assert.That(Messaggi, Has.Some.Contains("Si consiglia di aggiornare"))
        ChiudiTutto()
        NuovoDatabase("INSERT INTO TABNumeroV VALUES (0,1000004)")
        Avvia()
        ' A lower network version, 1000004, is raised to the program's 1000005.
        Assert.That(Valore("SELECT NumeroV FROM TABNumeroV WHERE ID=0"), [Is].EqualTo(1000005))
    End Sub

    <Test>
    Public Sub SenzaServerSiAvviaSenzaMessaggi()
        ' Stops the database service and kills the HTTP server through its pid file, so that
        ' neither server can be reached.
        Comando("service mariadb stop; kill $(cat " & Path.Combine(Radice, "stubs/http.pid") & ")")
        Try
            Rispondi()
            Dim f = Avvia()
            ' The condition never holds, so this only lets events run for the full 15 seconds
            ' while the failed checks finish.
            Attendi(Function() False)
            Assert.That(f.Visible And Messaggi.Count = 0)
            Assert.That(f.TextBoxPermesso.Text, [Is].EqualTo("1"))
        Finally
            ' Restarts both servers inside Finally, so later tests find them running even when an
            ' assertion here fails.
            Comando(Path.Combine(Radice, "stubs/start"))
        End Try
    End Sub
End Class
