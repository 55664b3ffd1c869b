''' <summary>Principale's Opzioni and Info menus, and Exit.</summary>
<TestFixture>
Public Class MenuTest
    ''' <summary>
    ''' The folder that holds the files these tests pick in Open dialogs.
    ''' </summary>
    Private ReadOnly Prove As String = Path.Combine(Cartella, "Prove")

    <SetUp>
    Public Sub Inizio()
        Directory.CreateDirectory(Prove)
    End Sub

    <TearDown>
    Public Sub Fine()
        ChiudiTutto()
        ' Puts back the offered version, which AggiornaSoftware raises to 1000006.
        File.WriteAllText(V, "1000005")
        ' The program restarted with "open": the processes this test process started, by their parent id.
        Comando("exec pkill -P " & Process.GetCurrentProcess().Id)
    End Sub

    ''' <summary>
    ''' Shifts every character's code up by 3, so "a" becomes "d" and "/" becomes "2". The path in
    ''' Table19's NET row is compared in this shifted form.
    ''' </summary>
    Private Function Spostato(percorso As String) As String
        Return New String(percorso.Select(Function(c) Chr(Asc(c) + 3)).ToArray())
    End Function

    <Test>
    Public Sub DaServerAClientEPoiAvvioDaClient()
        Dim Server = Path.Combine(Prove, "ServerDatabase.mdb")
        ' Two operations, dated 10 and 2 days back. After the switch to client, DataInstall is
        ' expected to be the older of the two, today minus 10.
        NuovoDatabase("INSERT INTO Operazioni (Data) VALUES ('" & Giorno(10) & "'),('" & Giorno(2) & "')")
        ' The seeded copy becomes the server's database, and a fresh local database is then made
        ' for this workstation.
        File.Copy(Database, Server, True)
        NuovoDatabase()
        Dim f = Avvia()
        ' The answers in order: confirm, pick the server file in the Open dialog, confirm again,
        ' then acknowledge the final message.
        Rispondi("Yes", "Open:" & Server, "Yes", "OK")
        f.ServerClientToolStripMenuItem.PerformClick()
        Assert.That(Messaggi.Last(), Does.Contain("Postazione impostata come CLIENT"))
        ' After the switch to client the main form closes itself.
        Assert.That(f.IsDisposed)
        Assert.That(Valore("SELECT note1 FROM Table19 WHERE CODICE='NET'"), [Is].EqualTo(Spostato(Server)))
        Assert.That(CDate(Valore("SELECT DataInstall FROM DatiSoftware")), [Is].EqualTo(Date.Today.AddDays(-10)))
        ChiudiTutto()
        Rispondi("OK")
        ' The restart reads the NET row. The test expects it to announce the connection, show
        ' client mode in the title, and show the server path in TextBox5.
        f = Avvia()
        Assert.That(Messaggi, Has.Some.Contains("Client Collegato."))
        Assert.That(f.Text, [Is].EqualTo("TORVALIO Licenze - modalità Client"))
        Assert.That(f.TextBox5.Text, [Is].EqualTo(Server))
    End Sub

    <Test>
    Public Sub DaServerAClientSenzaOperazioniTieneLaDataDInstallazione()
        Dim Server = Path.Combine(Prove, "ServerDatabase.mdb")
        NuovoDatabase()
        File.Copy(Database, Server, True)
        Dim Installato = Valore("SELECT DataInstall FROM DatiSoftware")
        Dim f = Avvia()
        Rispondi("Yes", "Open:" & Server, "Yes", "OK")
        f.ServerClientToolStripMenuItem.PerformClick()
        Assert.That(Messaggi.Last(), Does.Contain("Postazione impostata come CLIENT"))
        Assert.That(f.IsDisposed)
        ' With no operations recorded, the switch keeps the installation date as it was.
        Assert.That(Valore("SELECT DataInstall FROM DatiSoftware"), [Is].EqualTo(Installato))
    End Sub

    <Test>
    Public Sub DaClientAServer()
        ' The local database starts as a client of itself: its NET row holds the shifted path of
        ' Database. It also has one operation dated 5 days back.
        NuovoDatabase("INSERT INTO Table19 (CODICE,note1) VALUES ('NET','" & Spostato(Database) & "')",
                      "INSERT INTO Operazioni (Data) VALUES ('" & Giorno(5) & "')")
        ' Acknowledges the connection message that a client start shows.
        Rispondi("OK")
        Dim f = Avvia()
        Rispondi("Yes", "OK")
        f.ServerClientToolStripMenuItem.PerformClick()
        Assert.That(Messaggi.Last(), Does.Contain("Postazione impostata come SERVER"))
        ' Switching to server deletes the NET row.
        Assert.That(Valore("SELECT count(*) FROM Table19 WHERE CODICE='NET'"), [Is].EqualTo(0))
        Assert.That(f.IsDisposed)
    End Sub

    <Test>
    Public Sub FileSenzaDatabaseNelNomeRifiutato()
        ' This file's name lacks "Database", and the test expects such a file to be refused
        ' without writing a NET row.
        Dim Altro = Path.Combine(Prove, "Archivio.mdb")
        NuovoDatabase()
        File.Copy(Database, Altro, True)
        Dim f = Avvia()
        Rispondi("Yes", "Open:" & Altro, "OK")
        f.ServerClientToolStripMenuItem.PerformClick()
        Assert.That(Messaggi.Last(), Does.Contain("Collegamento non effettuato."))
        Assert.That(Valore("SELECT count(*) FROM Table19 WHERE CODICE='NET'"), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub PercorsoVuotoPasswordErrata()
        NuovoDatabase("INSERT INTO Table19 (CODICE,note1) VALUES ('NET','')")
        ' With an empty NET path the start asks for a password. "sbagliata" is typed and OK
        ' pressed, then the "Password Errata!" message is acknowledged, and the program stays in
        ' server mode.
        Rispondi("OK:sbagliata", "OK")
        Dim f = Avvia()
        Assert.That(Messaggi.Last(), Does.Contain("Password Errata!"))
        Assert.That(f.Text, [Is].EqualTo("TORVALIO Licenze - modalità Server"))
    End Sub

    <Test>
    Public Sub AssistenzaRemota()
        Dim Strumento = Path.Combine(Cartella, "TORVALIOAssistenza.exe")
        Dim Log = Path.Combine(Cartella, "TORVALIOAssistenza.log")
        File.Delete(Strumento)
        File.Delete(Log)
        NuovoDatabase()
        Dim f = Avvia()
        Rispondi("OK")
        f.AssistenzaRemotaToolStripMenuItem.PerformClick()
        ' With the tool absent, the menu only shows one message naming the missing executable.
        Assert.That(Messaggi.Single(), Does.Contain("TORVALIOAssistenza.exe"))
        ' The offered updater is copied in under the assistance tool's name. Because it names its
        ' log after itself, the log shows both the name and the "open" argument.
        File.Copy(Offerto, Strumento)
        f.TextBox6.Text = "Mario"
        f.AssistenzaRemotaToolStripMenuItem.PerformClick()
        Attendi(Function() File.Exists(Log))
        Assert.That(File.ReadAllText(Log), Does.StartWith("TORVALIOAssistenza.exe open"))
        ' The operations log is expected to record the user from TextBox6 together with the
        ' assistance text.
        Assert.That(Valore("SELECT Utente || Testo FROM Operazioni"), [Is].EqualTo("MarioAvviato il procedimento per l'assistenza remota"))
    End Sub

    <Test>
    Public Sub SfondoPersonalizzatoEPredefinito()
        Dim Immagine = Path.Combine(Prove, "blu.png")
        ' A 2 by 3 image, so its size alone tells it apart from the default background.
        Call New Drawing.Bitmap(2, 3).Save(Immagine, Drawing.Imaging.ImageFormat.Png)
        NuovoDatabase()
        Dim f = Avvia()
        Rispondi("Open:" & Immagine)
        f.PersonalizzaToolStripMenuItem.PerformClick()
        Assert.That(f.BackgroundImage.Size, [Is].EqualTo(New Drawing.Size(2, 3)))
        ChiudiTutto()
        f = Avvia()
        ' The custom background survives a restart.
        Assert.That(f.BackgroundImage.Size, [Is].EqualTo(New Drawing.Size(2, 3)))
        f.PredefinitoToolStripMenuItem.PerformClick()
        Dim Predefinito = Global.Principale.My.MyProject.Forms.ArcImg.PictureBox8.Image
        ' The default is the very image object held by ArcImg's PictureBox8, not a copy of it.
        Assert.That(f.BackgroundImage, [Is].SameAs(Predefinito))
        ChiudiTutto()
        Assert.That(Avvia().BackgroundImage, [Is].SameAs(Predefinito))
        Assert.That(Valore("SELECT count(*) FROM Table19 WHERE CODICE='Sfondo'"), [Is].EqualTo(1))
        ' Both choices share one Sfondo row, and each choice adds its own "Selezionato" operation,
        ' so the count is 2.
        Assert.That(Valore("SELECT count(*) FROM Operazioni WHERE Testo LIKE 'Selezionato%'"), [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub AggiornaSoftware()
        NuovoDatabase()
        Dim f = Avvia()
        ' Lets the start's background check finish first, so its messages do not mix with the
        ' menu's.
        Attendi(Function() Not f.BackgroundWorker1.IsBusy)
        Rispondi("OK")
        f.AggiornamentoSoftwareToolStripMenuItem.PerformClick()
        ' With the offered version at 1000005, the program is already up to date.
        Assert.That(Messaggi.Single(), Does.Contain("Si dispone già dell'ultimo aggiornamento disponibile."))
        File.WriteAllText(V, "1000006")
        File.Delete(Scaricato)
        Rispondi("OK")
        f.AggiornamentoSoftwareToolStripMenuItem.PerformClick()
        ' When a newer version is offered but no updater has been downloaded, the test expects a
        ' message saying it is not installed.
        Assert.That(Messaggi.Single(), Does.Contain("non è stato installato"))
        File.Copy(Offerto, Scaricato)
        Dim Log = Path.Combine(Cartella, "TORVALIOAggiornamenti.log")
        File.Delete(Log)
        ' Counts the backups whose names contain a hyphen. Accepting the update is expected to add
        ' exactly one.
        Dim Backup = Directory.GetFiles(Path.Combine(Cartella, "AutoBackup"), "*-*.mdb").Length
        Rispondi("Yes")
        f.AggiornamentoSoftwareToolStripMenuItem.PerformClick()
        Attendi(Function() File.Exists(Log))
        Assert.That(File.Exists(Log) And f.IsDisposed)
        Assert.That(Directory.GetFiles(Path.Combine(Cartella, "AutoBackup"), "*-*.mdb").Length, [Is].EqualTo(Backup + 1))
    End Sub

    ''' <summary>
    ''' Days since installation against the countdown: 0 gives 60 days in Green, 55 gives 5 in
    ''' OrangeRed, and 59 gives the singular "1 giorno" in Red.
    ''' </summary>
    <TestCase(0, "Green", "tra 60 giorni.")>
    <TestCase(55, "OrangeRed", "tra 5 giorni.")>
    <TestCase(59, "Red", "tra 1 giorno.")>
    Public Sub Informazioni(giorni As Integer, colore As String, resto As String)
        NuovoDatabase("UPDATE DatiSoftware SET DataInstall='" & Giorno(giorni) & "'")
        Dim f = Avvia()
        f.ToolStripMenuItem56.PerformClick()
        Dim a = Global.Principale.My.MyProject.Forms.About
        Assert.That(a.Visible)
        Assert.That(a.TextBox2.Text, Does.StartWith("Versione DEMO 6.0.05"))
        Assert.That(a.TextBox3.Text, Does.EndWith(resto))
        Assert.That(a.TextBox3.ForeColor.Name, [Is].EqualTo(colore))
    End Sub

    <Test>
    Public Sub CollegamentoSenzaBrowserScriveErrorLog()
        Dim Log = Path.Combine(Cartella, "Error.log")
        File.Delete(Log)
        NuovoDatabase()
        Avvia().ToolStripMenuItem56.PerformClick()
        Dim a = Global.Principale.My.MyProject.Forms.About
        Rispondi("OK")
        ' OnLinkClicked is protected, so reflection raises LinkClicked as a real click would. With
        ' no browser, the test expects an error message and a line in Error.log that names the
        ' About form.
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(a.LinkLabel1, {New LinkLabelLinkClickedEventArgs(a.LinkLabel1.Links(0))})
        Assert.That(Messaggi.Single(), Does.Contain("Unexpected error"))
        Assert.That(File.ReadAllText(Log), Does.Contain("in Form About"))
    End Sub

    <Test>
    Public Sub OpzioniDiStampa()
        NuovoDatabase()
        Dim f = Avvia()
        ' "OK:PDF" types PDF into the dialog's combo box, or into its text boxes if it has none,
        ' then presses OK. The main form keeps the choice in TextBox8.
        Rispondi("OK:PDF")
        f.OpsioniDiStampaToolStripMenuItem.PerformClick()
        Assert.That(f.TextBox8.Text, [Is].EqualTo("PDF"))
        Rispondi("OK")
        f.OpsioniDiStampaToolStripMenuItem.PerformClick()
        ' A second dialog closed with plain OK is expected to show the current printer and leave
        ' it unchanged.
        Assert.That(Messaggi.Single(), Does.Contain("PDF"))
        Assert.That(f.TextBox8.Text, [Is].EqualTo("PDF"))
    End Sub

    <Test>
    Public Sub Esci()
        NuovoDatabase()
        Dim f = Avvia()
        f.ExitToolStripMenuItem.PerformClick()
        ' Exit is expected to close and dispose the main form.
        Assert.That(f.IsDisposed)
    End Sub
End Class
