' Runs the main MDI window. At load it decides whether this workstation works on the local
' Database.mdb or on a remote database chosen earlier, makes sure Dati0001 exists, reads licence
' data and restores the chosen background. Menu handlers open child forms only after checking that
' the database path in TextBox5 opens. TextBox5 is the shared path used by controlli, TabDati0001
' and every Operazioni log entry, so controlloCLIENT has to fill it before anything reads it.
' Client mode is stored as a Table19 row with CODICE 'NET' whose note1 keeps the path with each
' character code shifted up by 3. Switching mode writes or deletes that row and restarts the
' program, while the background choice lives in the 'Sfondo' row of Table19.
Partial Public Class Principale
    Inherits System.Windows.Forms.Form
#Region "Varibili e dichiarazioni"
#End Region
#Region "Avvio"
    ''' <summary>
    ''' Picks the database, makes Dati0001 when missing, reads the PC's serial and the licence, and
    ''' enables Gestione and Opzioni only for a licence (-2) or while the demo runs.
    ''' </summary>
    Private Sub Principale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' controlloCLIENT must come first: it reads Table19 through objConnection and sets
        ' TextBox5, which TabDati0001 then opens to check for Dati0001.
        controlloCLIENT()
        TabDati0001()
        Dim VolumeSerialNumber As Integer
        ' The two Space$(255) buffers receive the volume name and file system name, which are
        ' thrown away; only the serial number of drive C: is kept, returned by reference into
        ' VolumeSerialNumber.
        GetVolumeInformation("C:\", Space$(255), 255, VolumeSerialNumber, 0, 0, Space$(255), 255)
        SERIALC.Text = VolumeSerialNumber.ToString
        TextBox2.Text = numcell
        TextBox3.Text = numtel
        If objConnection.State = ConnectionState.Closed Then
            objConnection.Open()
        End If
        Dim objCommand As New OleDb.OleDbCommand("SELECT Licenza,DataInstall FROM DatiSoftware WHERE ID=0", objConnection)
        Dim objDataReader As OleDb.OleDbDataReader = objCommand.ExecuteReader()
        ' The result of Read is not tested, so the row with ID 0 must exist in DatiSoftware for
        ' Item(0) and Item(1) to be read.
        objDataReader.Read()
        NDEMO = objDataReader.Item(0).ToString
        ' DataInstall is used only for the demo-period test below.
        Dim DataInstall As Date = objDataReader.Item(1)
        objDataReader.Close()
        objCommand = New OleDb.OleDbCommand("SELECT Numero FROM AggiornamentiV WHERE ID=1", objConnection)
        ' ExecuteScalar yields the first column of the first row, so NumeroVagg takes Numero from
        ' the row with ID 1.
        NumeroVagg = objCommand.ExecuteScalar()
        ' VB's Or evaluates both sides. For example, with DataInstall ten days ago and DurataDEMO
        ' at 30, 10 < 30 enables the menus; from day 30 on they keep their designer state unless
        ' Licenza is "-2".
        If NDEMO = "-2" Or Date.Today.Subtract(DataInstall).Days < DurataDEMO Then
            ClientiToolStripMenuItem.Enabled = True
            DatiInterniToolStripMenuItem.Enabled = True
        End If
        ' This menu item is enabled whatever the licence state.
        ToolStripMenuItem54.Enabled = True
        ' The background saved by Opzioni › Sfondo is shown again.
        objCommand = New OleDb.OleDbCommand("SELECT CampoA1,CampoA2 FROM Table19 WHERE CODICE='Sfondo'", objConnection)
        objDataReader = objCommand.ExecuteReader()
        ' With no 'Sfondo' row, the background set in the designer stays.
        If objDataReader.Read() Then
            If objDataReader.Item(0).ToString = "SfondoBase" Then
                Me.BackgroundImage = ArcImg.PictureBox8.Image
            ElseIf objDataReader.Item(0).ToString = "SfondoPersonalizzato" Then
                ' CampoA2 stores only the extension written by
                ' PersonalizzaToolStripMenuItem_Click, so the file read is Sfondo.<ext> in the
                ' startup folder and must still be there.
                ArcImg.PictureBox9.Load(IO.Path.Combine(Application.StartupPath, "Sfondo." & objDataReader.Item(1).ToString))
                Me.BackgroundImage = ArcImg.PictureBox9.Image
            End If
        End If
        objDataReader.Close()
        If objConnection.State = ConnectionState.Open Then
            objConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Tells whether the database in TextBox5 opens and is read: on a problem ReFunControlli
    ''' becomes 1. Callers reset it to 0.
    ''' </summary>
    Private Function controlli() As Integer
        Try
            ' A separate connection built from TextBox5 tests the path currently chosen,
            ' independently of objConnection.
            Dim objConnectionCon As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + TextBox5.Text + ";Persist Security Info=False")
            objConnectionCon.Open()
            Dim objCommand As New OleDb.OleDbCommand("SELECT count(*) FROM DatiSoftware", objConnectionCon)
            ' The count itself is discarded. Only whether the query runs matters, so a missing
            ' DatiSoftware table or an unreachable file both count as a problem.
            objCommand.ExecuteScalar()
            objConnectionCon.Close()
        Catch ex As Exception
            ReFunControlli = 1
        End Try
        Return ReFunControlli
    End Function

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem56.Click
        About.Show()
    End Sub
#End Region
#Region "Calendario"
    Private Sub CalendarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalendarioToolStripMenuItem.Click
        ' The check runs before showing the form, so a broken database path gives the message
        ' instead of opening the form as an MDI child.
        If controlli() = 0 Then
            Calendario.MdiParent = Me
            Calendario.Show()
        Else
            MsgBox("Problema al DataBase!", MsgBoxStyle.Exclamation)
        End If
        ' It is cleared in both branches, so the next menu click starts its check from 0.
        ReFunControlli = 0
    End Sub
#End Region
#Region "Materiali"
    Private Sub MaterialiToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaterialiToolStripMenuItem1.Click
        ' Same check-then-show pattern as the Calendario item, here for GestZone.
        If controlli() = 0 Then
            GestZone.MdiParent = Me
            GestZone.Show()
        Else
            MsgBox("Problema al DataBase!", MsgBoxStyle.Exclamation)
        End If
        ReFunControlli = 0
    End Sub
#End Region
#Region "Prodotti"
    Private Sub ProdottiToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProdottiToolStripMenuItem1.Click
        ' Same check-then-show pattern, here for TipoEsercizio.
        If controlli() = 0 Then
            TipoEsercizio.MdiParent = Me
            TipoEsercizio.Show()
        Else
            MsgBox("Problema al DataBase!", MsgBoxStyle.Exclamation)
        End If
        ReFunControlli = 0
    End Sub
#End Region
#Region "AssistenzaRemota"
    Private Sub AssistenzaRemotaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AssistenzaRemotaToolStripMenuItem.Click
        ' The helper program must sit in the startup folder; Windows accepts "/" as a path
        ' separator here.
        If System.IO.File.Exists(Application.StartupPath + "/TORVALIOAssistenza.exe") = False Then
            MsgBox("Il supporto per l'assistenza remota non è stato installato." & vbCr & vbCr _
                   & "Scaricare il supporto dal link http://supporto.example/servizi/assistenzaremota/TORVALIOAssistenza.exe" & vbCr _
                    & vbCr & "Oppure contattare il fornitore al numero telefonico 0000/000000 o via e-mail all'indirizzo di posta elettronica assistenza@supporto.example", _
                   MsgBoxStyle.Critical)
        Else
            ' "open" is passed as the command-line argument of the helper, not as a shell verb.
            System.Diagnostics.Process.Start(Application.StartupPath + "/TORVALIOAssistenza.exe", "open")
            If objConnection.State = ConnectionState.Closed Then
                objConnection.Open()
            End If
            Dim SqlOPER As String
            'scrivo il report
            Dim objConnectionOpe As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + TextBox5.Text + ";Persist Security Info=False")
            If objConnectionOpe.State = ConnectionState.Closed Then
                objConnectionOpe.Open()
            End If
            Dim objCommand As OleDb.OleDbCommand
            'inserisco nel db e scrivo il report
            Dim Utente As String = TextBox6.Text
            ' Doubling single quotes keeps a user name with an apostrophe from ending the SQL
            ' string literal early.
            Utente = Utente.Replace("'", "''")
            ' Date and time are put in as text: Now.Date follows the current culture's format, and
            ' Ora is hour:minute with no zero padding, so 9:05 is stored as "9:5".
            SqlOPER = "INSERT INTO Operazioni (Data,Ora,Testo,Utente) VALUES ('" & Now.Date & "','" & Now.Hour & ":" & Now.Minute & "','" & "Avviato il procedimento per l''assistenza remota" & "','" & Utente & "');"
            objCommand = New OleDb.OleDbCommand(SqlOPER, objConnectionOpe)
            ' ExecuteScalar is used only to run the INSERT; its result is ignored.
            objCommand.ExecuteScalar()
            If objConnection.State = ConnectionState.Open Then
                objConnection.Close()
            End If
            If objConnectionOpe.State = ConnectionState.Open Then
                objConnectionOpe.Close()
            End If
        End If
    End Sub
#End Region
#Region "Stampante"
#Region "Chiamata stampante"
    Private Sub OpsioniDiStampaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpsioniDiStampaToolStripMenuItem.Click
        ' A fresh dialog is made each time, and the last chosen printer, kept in TextBox8, is
        ' preselected.
        PrintDialog1 = New PrintDialog
        If Me.TextBox8.Text <> "" Then
            PrintDialog1.PrinterSettings.PrinterName = Me.TextBox8.Text
        End If
        PrintDialog1.ShowDialog()
        ' The name is copied back whatever the dialog result, so cancelling keeps the preselected
        ' or default printer name.
        Me.TextBox8.Text = PrintDialog1.PrinterSettings.PrinterName
    End Sub
#End Region
#End Region
#Region "CREAZIONE TABELLA Dati0001"
    Private Sub TabDati0001()
        Dim objConnection As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + TextBox5.Text + ";Persist Security Info=False")
        Dim strSQLcontrollo01 As String
        ' The SELECT throws when Dati0001 does not exist, and the Catch branch then creates it.
        Try
            If objConnection.State = ConnectionState.Closed Then
                objConnection.Open()
            End If
            strSQLcontrollo01 = "SELECT count(*) FROM Dati0001"
            Dim objCommandcontroll001 As New OleDb.OleDbCommand(strSQLcontrollo01, objConnection)
            Dim objDataReadercontroll001 As OleDb.OleDbDataReader = objCommandcontroll001.ExecuteReader()
            objDataReadercontroll001.Read()
            objDataReadercontroll001.Close()
            If objConnection.State = ConnectionState.Open Then
                objConnection.Close()
            End If
        Catch ex As Exception
            ' The failure comes after Open, so the connection is usually still open here, and the
            ' state test avoids opening it twice.
            If objConnection.State = ConnectionState.Closed Then
                objConnection.Open()
            End If
            ' COUNTER is Jet's auto-increment type; CODICE defaults to 0 for rows inserted without
            ' it.
            strSQLcontrollo01 = "create table Dati0001 (ID COUNTER primary key ,CODICE int Default 0," + _
                "Prot text(255), IndirizzoCCIAA text(255)," + _
                "RespUffComm text(255))"
            Dim objCommandcontroll001 As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQLcontrollo01, objConnection)
            objCommandcontroll001.ExecuteScalar()
            If objConnection.State = ConnectionState.Open Then
                objConnection.Close()
            End If
        End Try
    End Sub
#End Region
#Region "CONTROLLO CLINT"
    Private Sub controlloCLIENT()
        If objConnection.State = ConnectionState.Closed Then
            objConnection.Open()
        End If
        Dim conta001 As Integer
        Dim objCommandcontroll001 As OleDb.OleDbCommand
        Dim objDataReadercontroll001 As OleDb.OleDbDataReader
        Dim strSQLcontrollo01 As String
        Dim EFa As String
        ' The number of NET rows picks the mode: zero means server mode on the local Database.mdb.
        strSQLcontrollo01 = "SELECT count(*) FROM Table19 WHERE CODICE='NET'"
        objCommandcontroll001 = New OleDb.OleDbCommand(strSQLcontrollo01, objConnection)
        objDataReadercontroll001 = objCommandcontroll001.ExecuteReader()
        objDataReadercontroll001.Read()
        conta001 = objDataReadercontroll001.Item(0)
        objDataReadercontroll001.Close()
        If conta001 > 0 Then
            ' A NET row with an empty note1 means no remote path has been saved yet, which leads
            ' to the password branch below.
            strSQLcontrollo01 = "SELECT count(*) FROM Table19 WHERE CODICE='NET' AND note1<>''"
            Dim objCommandcontroll0012 As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQLcontrollo01, objConnection)
            Dim objDataReadercontroll0012 As OleDb.OleDbDataReader = objCommandcontroll0012.ExecuteReader()
            objDataReadercontroll0012.Read()
            Dim conta0012 As Integer = objDataReadercontroll0012.Item(0)
            objDataReadercontroll0012.Close()
            If conta0012 > 0 Then
                ' If several NET rows exist, only the first one read is used.
                strSQLcontrollo01 = "SELECT note1,CampoA10 FROM Table19 WHERE CODICE='NET'"
                objCommandcontroll001 = New OleDb.OleDbCommand(strSQLcontrollo01, objConnection)
                objDataReadercontroll001 = objCommandcontroll001.ExecuteReader()
                objDataReadercontroll001.Read()
                Dim pathA As String = objDataReadercontroll001.Item(0)
                EFa = objDataReadercontroll001.Item(1).ToString
                objDataReadercontroll001.Close()
                ' The array has Length+1 slots; the last one stays Nothing and is never appended.
                Dim Caratteri(pathA.Length) As String
                Dim Indice As Integer
                For Indice = 0 To pathA.Length - 1
                    ' Subtracting 3 from each character code undoes the +3 applied when the path
                    ' was saved, so stored "F=" (codes 70, 61) gives back "C:" (67, 58).
                    Caratteri(Indice) = Chr(Asc(pathA.Substring(Indice, 1)) - 3)
                Next
                Me.TextBox5.Text = ""
                For Indice = 0 To pathA.Length - 1
                    Me.TextBox5.Text += Caratteri(Indice)
                Next
                ' Only the exact text "Si" gives "Si"; anything else, including an empty field,
                ' gives "No".
                If EFa = "Si" Then
                    EscluseFatture.Text = "Si"
                Else
                    EscluseFatture.Text = "No"
                End If
                ' When the remote file cannot be found, this session falls back to the local
                ' Database.mdb, but the NET row is left unchanged, so the next start tries the
                ' remote path again.
                If System.IO.File.Exists(Me.TextBox5.Text) Then
                    MsgBox("Client Collegato.", MsgBoxStyle.Information)
                    Me.Text = "TORVALIO Licenze - modalità Client"
                Else
                    MsgBox("Impossibile trovare il Database del Server remoto." & vbCr _
                           & "Il software sarà avviato in modalità Server.", _
                           MsgBoxStyle.Critical)
                    Me.TextBox5.Text = Application.StartupPath + "\Database.mdb"
                    Me.Text = "TORVALIO Licenze - modalità Server"
                End If
            Else
                Dim tt As String
                ' InputBox returns an empty string on Cancel, which never matches the expected
                ' value.
                tt = InputBox("", "Inserire la password", )
                ' The expected value is built from today's month and day, so a correct answer is
                ' valid only for that day.
                If tt = "27" + Date.Today.Month.ToString + "1676" + Date.Today.Day.ToString Then
                    OpenFileDialog1.InitialDirectory = "C:\"
                    OpenFileDialog1.Filter = "Text Files (*.mdb)|*.mdb"
                    OpenFileDialog1.ShowDialog()
                    ' CheckFileExists is the dialog's option, not a test of the chosen file, so
                    ' the condition rests on the path containing "Database", compared
                    ' case-sensitively.
                    If OpenFileDialog1.CheckFileExists And OpenFileDialog1.FileName.Contains("Database") Then
                        If MsgBox("ATTENZIONE !!!" + vbCr + "Si sta per impostare il percorso di rete del cliente." + vbCr + "PROCEDERE?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Dim PatCriptato001 As String = ""
                            Me.TextBox5.Text = OpenFileDialog1.FileName
                            Dim Indice As Integer
                            For Indice = 0 To OpenFileDialog1.FileName.Length - 1
                                ' Each character code goes up by 3, the reverse of the -3 used
                                ' when reading, so "C:" is stored as "F=".
                                PatCriptato001 += Chr(Asc(OpenFileDialog1.FileName.Substring(Indice, 1)) + 3)
                            Next
                            ' The NET row already exists with an empty note1, so it is updated
                            ' rather than inserted.
                            strSQLcontrollo01 = "UPDATE Table19 SET note1=? WHERE CODICE='NET'"
                            Dim objCommandcontroll002 As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQLcontrollo01, objConnection)
                            ' OleDb binds parameters by position to each ?, so the name "@note1"
                            ' only labels the value.
                            objCommandcontroll002.Parameters.AddWithValue("@note1", PatCriptato001)
                            objCommandcontroll002.ExecuteScalar()
                            MsgBox("Client Collegato.", MsgBoxStyle.Information)
                            Me.Text = "TORVALIO Licenze - modalità Client"
                        Else
                            MsgBox("Operazione annullata!" + vbCr + "Il software sarà avviato in modalità Server.", MsgBoxStyle.Information)
                            Me.TextBox5.Text = Application.StartupPath + "\Database.mdb"
                            Me.Text = "TORVALIO Licenze - modalità Server"
                        End If
                    Else
                        MsgBox("Operazione Annullata!" + vbCr + "Collegamento non effettuato." + vbCr + vbCr + "Il software sarà avviato in modalità Server.", MsgBoxStyle.Information)
                        Me.TextBox5.Text = Application.StartupPath + "\Database.mdb"
                        Me.Text = "TORVALIO Licenze - modalità Server"
                    End If
                Else
                    MsgBox("Password Errata!" + vbCr + "Il software sarà avviato in modalità Server.", MsgBoxStyle.Information)
                    Me.TextBox5.Text = Application.StartupPath + "\Database.mdb"
                    Me.Text = "TORVALIO Licenze - modalità Server"
                End If
            End If
        Else
            Me.TextBox5.Text = Application.StartupPath + "\Database.mdb"
            Me.Text = "TORVALIO Licenze - modalità Server"
        End If
        If objConnection.State = ConnectionState.Open Then
            objConnection.Close()
        End If
    End Sub
#End Region
#Region "CLIENT SERVER"
    Private Sub ServerClientToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ServerClientToolStripMenuItem.Click
        If objConnection.State = ConnectionState.Closed Then
            objConnection.Open()
        End If
        Dim conta001 As Integer
        Dim objCommandcontroll001 As OleDb.OleDbCommand
        Dim objDataReadercontroll001 As OleDb.OleDbDataReader
        Dim strSQLcontrollo01 As String
        strSQLcontrollo01 = "SELECT count(*) FROM Table19 WHERE CODICE='NET'"
        objCommandcontroll001 = New OleDb.OleDbCommand(strSQLcontrollo01, objConnection)
        objDataReadercontroll001 = objCommandcontroll001.ExecuteReader()
        objDataReadercontroll001.Read()
        conta001 = objDataReadercontroll001.Item(0)
        objDataReadercontroll001.Close()
        If conta001 = 0 Then
            If MsgBox("Questa postazione è attualmente impostata come SERVER." + vbCr + "Si desidera modificarla in modalità CLIENT?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                OpenFileDialog1.InitialDirectory = "C:\"
                OpenFileDialog1.Filter = "Text Files (*.mdb)|*.mdb"
                OpenFileDialog1.ShowDialog()
                If OpenFileDialog1.CheckFileExists And OpenFileDialog1.FileName.Contains("Database") Then
                    If MsgBox("ATTENZIONE !!!" + vbCr + "Si sta per impostare il percorso di rete del cliente." + vbCr + "PROCEDERE?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim PatCriptato001 As String = ""
                        Me.TextBox5.Text = OpenFileDialog1.FileName
                        ' This second connection points at the newly chosen remote database, from
                        ' which the oldest operation date is read.
                        Dim objConnectionOpe As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + TextBox5.Text + ";Persist Security Info=False")
                        Dim Indice As Integer
                        For Indice = 0 To OpenFileDialog1.FileName.Length - 1
                            PatCriptato001 += Chr(Asc(OpenFileDialog1.FileName.Substring(Indice, 1)) + 3)
                        Next
                        ' The NET row is written through objConnection, so the client setting is
                        ' kept on this workstation's database, not the remote one.
                        strSQLcontrollo01 = "INSERT INTO Table19 (note1,CODICE) VALUES (?,'NET')"
                        Dim objCommandcontroll002 As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQLcontrollo01, objConnection)
                        objCommandcontroll002.Parameters.AddWithValue("@note1", PatCriptato001)
                        objCommandcontroll002.ExecuteScalar()
                        If objConnectionOpe.State = ConnectionState.Closed Then
                            objConnectionOpe.Open()
                        End If
                        Dim objCommandDATAOPER As OleDb.OleDbCommand
                        Dim objDataReaderDATAOPER As OleDb.OleDbDataReader
                        ' Ordering by ID makes the first row the oldest operation. If Operazioni
                        ' is empty, the install date stays as it is.
                        strSQLcontrollo01 = "SELECT Data FROM Operazioni ORDER BY ID"
                        objCommandDATAOPER = New OleDb.OleDbCommand(strSQLcontrollo01, objConnectionOpe)
                        objDataReaderDATAOPER = objCommandDATAOPER.ExecuteReader()
                        Dim Dattara As Date
                        ' With no rows, Dattara keeps the default Date value.
                        If objDataReaderDATAOPER.Read() Then
                            Dattara = objDataReaderDATAOPER.Item(0)
                        End If
                        objDataReaderDATAOPER.Close()
                        If objConnectionOpe.State = ConnectionState.Open Then
                            objConnectionOpe.Close()
                        End If
                        ' The date literal is written month first, then day, then year, so day 5
                        ' of month 3 becomes "3/5/…".
                        strSQLcontrollo01 = "UPDATE DatiSoftware SET DataInstall='" & Dattara.Month & "/" & _
                                      Dattara.Day & "/" & Dattara.Year & "' WHERE ID=0"
                        Dim objCommandDatiagg As OleDb.OleDbCommand
                        Dim objDataReaderDatiagg As OleDb.OleDbDataAdapter
                        objCommandDatiagg = New OleDb.OleDbCommand(strSQLcontrollo01, objConnection)
                        ' Comparing with Nothing tests for the default Date value, so the install
                        ' date is rewritten only when an operation row was read.
                        If Dattara <> Nothing Then
                            objDataReaderDatiagg = objCommandDatiagg.ExecuteScalar()
                        End If
                        MsgBox("Postazione impostata come CLIENT." + vbCr + _
                               "Il software sarà riavviato per rendere effettive le modifiche.", _
                               MsgBoxStyle.Information)
                        ' The restart starts a new process of the same executable and closes this
                        ' window; the new instance's Load then reads the new mode.
                        System.Diagnostics.Process.Start(Application.ExecutablePath, "open")
                        Me.Close()
                    Else
                        MsgBox("Operazione annullata!", MsgBoxStyle.Information)
                    End If
                Else
                    MsgBox("Operazione Annullata!" + vbCr + "Collegamento non effettuato.", MsgBoxStyle.Information)
                End If
            Else
                MsgBox("Nessuna modifica apportata.", MsgBoxStyle.Information)
            End If
        Else
            If MsgBox("Questa postazione è attualmente impostata come CLINET." + vbCr + "Si desidera modificarla in modalità SERVER?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Every NET row is removed, so the next start finds a count of 0 and runs in
                ' server mode.
                strSQLcontrollo01 = "DELETE FROM Table19 WHERE CODICE='NET'"
                Dim objCommandcontroll002 As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQLcontrollo01, objConnection)
                objCommandcontroll002.ExecuteScalar()
                Dim objCommandDATAOPER As OleDb.OleDbCommand
                Dim objDataReaderDATAOPER As OleDb.OleDbDataReader
                strSQLcontrollo01 = "SELECT Data FROM Operazioni ORDER BY ID"
                ' Here the oldest operation is read from the database open on objConnection, not
                ' from a newly chosen file. If it is empty, the install date stays as it is.
                objCommandDATAOPER = New OleDb.OleDbCommand(strSQLcontrollo01, objConnection)
                objDataReaderDATAOPER = objCommandDATAOPER.ExecuteReader()
                Dim Dattara As Date
                If objDataReaderDATAOPER.Read() Then
                    Dattara = objDataReaderDATAOPER.Item(0)
                End If
                objDataReaderDATAOPER.Close()
                strSQLcontrollo01 = "UPDATE DatiSoftware SET DataInstall='" & Dattara.Month & "/" & _
                                       Dattara.Day & "/" & Dattara.Year & "' WHERE ID=0"
                ' Same month/day/year literal as in the client branch, written through
                ' objConnection.
                Dim objCommandDatiagg As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQLcontrollo01, objConnection)
                If Dattara <> Nothing Then
                    Dim objDataAdapterDatiagg As OleDb.OleDbDataAdapter = objCommandDatiagg.ExecuteScalar()
                End If
                ' TextBox5 points back at the local file for the rest of this instance, until the
                ' restart.
                Me.TextBox5.Text = Application.StartupPath + "\Database.mdb"
                MsgBox("Postazione impostata come SERVER." + vbCr + _
                               "Il software sarà riavviato per rendere effettive le modifiche.", _
                               MsgBoxStyle.Information)
                System.Diagnostics.Process.Start(Application.ExecutablePath, "open")
                Me.Close()
            Else
                MsgBox("Nessuna modifica apportata.", MsgBoxStyle.Information)
            End If
        End If
        ' Reached on every branch, including the ones that only showed a message.
        If objConnection.State = ConnectionState.Open Then
            objConnection.Close()
        End If


    End Sub
#End Region
#Region "GESTIONE SFONDO"
    Private Sub PredefinitoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PredefinitoToolStripMenuItem.Click
        If objConnection.State = ConnectionState.Closed Then
            objConnection.Open()
        End If
        Dim objCommand As OleDb.OleDbCommand

        ' The count chooses between UPDATE and INSERT, so a missing 'Sfondo' row is created on
        ' first use.
        Dim strSQLSOTO1 As String = "SELECT count(*) FROM Table19 WHERE CODICE='Sfondo'"
        objCommand = New OleDb.OleDbCommand(strSQLSOTO1, objConnection)
        Dim valsot As Object
        Dim objDataReader As OleDb.OleDbDataReader = objCommand.ExecuteReader()
        objDataReader.Read()
        valsot = objDataReader.Item(0)
        objDataReader.Close()
        If valsot > 0 Then
            ' CampoA2 is cleared because the built-in image needs no file extension.
            strSQLSOTO1 = "UPDATE Table19 SET CampoA1='SfondoBase',CampoA2='' WHERE CODICE='Sfondo'"
            objCommand = New OleDb.OleDbCommand(strSQLSOTO1, objConnection)
            objCommand.ExecuteScalar()
        Else
            strSQLSOTO1 = "INSERT INTO Table19 (CODICE,CampoA1,CampoA2) VALUES ('Sfondo','SfondoBase','')"
            objCommand = New OleDb.OleDbCommand(strSQLSOTO1, objConnection)
            objCommand.ExecuteScalar()
        End If
        ' The built-in image is taken from PictureBox8 of ArcImg, the same source Principale_Load
        ' uses for 'SfondoBase'.
        Me.BackgroundImage = ArcImg.PictureBox8.Image
        If objConnection.State = ConnectionState.Open Then
            objConnection.Close()
        End If
        ' The log entry uses its own connection on the TextBox5 path, opened after objConnection
        ' is closed.
        Dim objConnectionOpe As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + TextBox5.Text + ";Persist Security Info=False")
        If objConnectionOpe.State = ConnectionState.Closed Then
            objConnectionOpe.Open()
        End If
        Dim Utente As String = TextBox6.Text
        Utente = Utente.Replace("'", "''")
        Dim objCommandOPER As OleDb.OleDbCommand
        ' Same text formatting of date and hour:minute as the other Operazioni entries.
        strSQLSOTO1 = "INSERT INTO Operazioni (Data,Ora,Testo,Utente) VALUES ('" & Now.Date & "','" & Now.Hour & ":" & Now.Minute & "','" & "Selezionato lo Sfodno Predefinito" & "','" & Utente & "');"
        objCommandOPER = New OleDb.OleDbCommand(strSQLSOTO1, objConnectionOpe)
        objCommandOPER.ExecuteScalar()
        If objConnectionOpe.State = ConnectionState.Open Then
            objConnectionOpe.Close()
        End If
    End Sub

    Private Sub PersonalizzaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PersonalizzaToolStripMenuItem.Click
        Dim percorsoimmagine As New OpenFileDialog
        percorsoimmagine.ShowReadOnly = True
        percorsoimmagine.Title = "Seleziona Sfondo"
        percorsoimmagine.Filter = "Bitmap(*.bmp)|*.bmp|Jpeg(*.jpg)|*.jpg|Png(*.png)|*.png"
        If percorsoimmagine.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim percorso As String = percorsoimmagine.FileName
            Dim indice As Integer
            Dim nomefile As String
            Dim ext As String

            indice = percorso.LastIndexOf("\")
            nomefile = percorso.Remove(0, indice + 1)

            ' The extension is the text after the last dot, so "C:\img\foto.jpg" gives "jpg".
            indice = percorso.LastIndexOf(".")
            ext = percorso.Remove(0, indice + 1)

            ' Copying with overwrite keeps one file per extension; an older Sfondo.bmp stays
            ' beside a new Sfondo.jpg, and only the stored extension decides which one is loaded.
            System.IO.File.Copy(percorso, Application.StartupPath + "\Sfondo." & ext, True)

            If objConnection.State = ConnectionState.Closed Then
                objConnection.Open()
            End If
            Dim objCommand As OleDb.OleDbCommand
            Dim strSQLSOTO1 As String = "SELECT count(*) FROM Table19 WHERE CODICE='Sfondo'"
            objCommand = New OleDb.OleDbCommand(strSQLSOTO1, objConnection)
            Dim valsot As Object
            Dim objDataReader As OleDb.OleDbDataReader = objCommand.ExecuteReader()
            objDataReader.Read()
            valsot = objDataReader.Item(0)
            objDataReader.Close()
            If valsot > 0 Then
                strSQLSOTO1 = "UPDATE Table19 SET CampoA1='SfondoPersonalizzato',CampoA2=? WHERE CODICE='Sfondo'"
                objCommand = New OleDb.OleDbCommand(strSQLSOTO1, objConnection)
                ' Only the extension is stored; the full path is rebuilt from the startup folder
                ' both here and in Principale_Load.
                objCommand.Parameters.AddWithValue("@CampoA2", ext)
                objCommand.ExecuteScalar()
            Else
                strSQLSOTO1 = "INSERT INTO Table19 (CODICE,CampoA1,CampoA2) VALUES ('Sfondo','SfondoPersonalizzato',?)"
                objCommand = New OleDb.OleDbCommand(strSQLSOTO1, objConnection)
                objCommand.Parameters.AddWithValue("@CampoA2", ext)
                objCommand.ExecuteScalar()
            End If
            ' The image is loaded from the copy, not from the original, so the background still
            ' loads if the original is moved.
            ArcImg.PictureBox9.Load(IO.Path.Combine(Application.StartupPath, "Sfondo." & ext))
            Me.BackgroundImage = ArcImg.PictureBox9.Image
            If objConnection.State = ConnectionState.Open Then
                objConnection.Close()
            End If
            Dim objConnectionOpe As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + TextBox5.Text + ";Persist Security Info=False")
            If objConnectionOpe.State = ConnectionState.Closed Then
                objConnectionOpe.Open()
            End If
            Dim Utente As String = TextBox6.Text
            Utente = Utente.Replace("'", "''")
            Dim objCommandOPER As OleDb.OleDbCommand
            strSQLSOTO1 = "INSERT INTO Operazioni (Data,Ora,Testo,Utente) VALUES ('" & Now.Date & "','" & Now.Hour & ":" & Now.Minute & "','" & "Selezionato uno Sfodno Personalizzato" & "','" & Utente & "');"
            objCommandOPER = New OleDb.OleDbCommand(strSQLSOTO1, objConnectionOpe)
            objCommandOPER.ExecuteScalar()
            If objConnectionOpe.State = ConnectionState.Open Then
                objConnectionOpe.Close()
            End If
        End If
    End Sub
#End Region
#Region "CONNESSIONE INTERNET"
    Private Sub ConnessioneInternet()
        ' Connessione receives the call's return value, and StatoInternet receives the connection
        ' flags through the first argument.
        Connessione = InternetGetConnectedState(StatoInternet, 0)
    End Sub
#End Region
#Region "Within"
    Private Sub Principale_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires after the window first appears, so the update and online checks run with the
        ' main form already visible.
        CercaAGGxAGG()
        CercaAGG()
        ' StoAggiornando decides whether ControlloNumeroV runs; any non-zero value skips it once
        ' and is reset to 0.
        If StoAggiornando = 0 Then
            ControlloNumeroV()
        Else
            StoAggiornando = 0
        End If
        ControlloOnLine()
        Supervisor()
    End Sub
#End Region
End Class
