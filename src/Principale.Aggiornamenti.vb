Imports System.IO
Imports System.IO.Directory
Imports System.IO.File
Imports System.Data.OleDb
Imports System.Net
Imports System.Text
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports MySql.Data.MySqlClient


Partial Public Class Principale
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies eight values from this workstation's Controllo row, matched on the serial in
    ''' SERIALC.Text set at load, into TextBTotal…TextBiNet.
    ''' </summary>
    Private Sub Supervisor()
        ConnessioneInternet()
        ' Only these four StatoInternet values count as online. Any other value, or no connection,
        ' leaves the text boxes unchanged.
        If Connessione = True And (StatoInternet = 81 Or StatoInternet = 18 Or StatoInternet = 82 Or StatoInternet = 86) Then

            Try
                Dim connSQUL As New MySql.Data.MySqlClient.MySqlConnection("Data Source=sql7.freemysqlhosting.net;Database=YOUR_DATABASE;User=YOUR_USER;Password=YOUR_PASSWORD;Connect Timeout=30;")
                If connSQUL.State = ConnectionState.Closed Then
                    connSQUL.Open()
                End If

                Dim CercaStringa As String
                CercaStringa = "SELECT * FROM Controllo WHERE Postazione=@Postazione"
                Dim Cmd3 As New MySql.Data.MySqlClient.MySqlCommand(CercaStringa, connSQUL)
                Cmd3.Parameters.AddWithValue("@Postazione", SERIALC.Text)
                Dim rd3 As MySql.Data.MySqlClient.MySqlDataReader = Cmd3.ExecuteReader
                ' If no row matches, Read returns False and rd3(2) throws. The empty Catch then
                ' leaves every box as it was.
                rd3.Read()
                TextBTotal.Text = rd3(2).ToString
                TextBAnag.Text = rd3(3).ToString
                TextBMerc.Text = rd3(4).ToString
                TextBOrdi.Text = rd3(5).ToString
                TextBFatt.Text = rd3(6).ToString
                TextBScad.Text = rd3(7).ToString
                TextBMAcc.Text = rd3(8).ToString
                TextBiNet.Text = rd3(9).ToString
                rd3.Close()

                If connSQUL.State = ConnectionState.Open Then
                    connSQUL.Close()
                End If

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Records this PC in the online Utenze table and sets TextBoxPermesso from Permessi. Any
    ''' failure, or being offline, leaves TextBoxPermesso unchanged.
    ''' </summary>
    Private Sub ControlloOnLine()
        Dim connSQUL As New MySql.Data.MySqlClient.MySqlConnection("Data Source=sql7.freemysqlhosting.net;Database=YOUR_DATABASE;User=YOUR_USER;Password=YOUR_PASSWORD;Connect Timeout=30;")
        Dim objConnectionLocale As OleDbConnection
        objConnectionLocale = New OleDbConnection(("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Database.mdb;Persist Security Info=False"))
        Dim StoccoBloccoDemo As String
        Dim VolumeSerialNumber As Integer
        Dim result As Integer
        Dim VolumeName As String = Space$(255)
        Dim FileSystemName As String = Space$(255)
        ' Reads the serial of drive C:, the same key Principale_Load puts in SERIALC and
        ' Supervisor uses.
        result = GetVolumeInformation("C:\", VolumeName, 255, VolumeSerialNumber, 0, 0, FileSystemName, 255)
        Dim Di2 As String
        StoccoBloccoDemo = ""
        ' NDEMO comes from DatiSoftware.Licenza at load. Only "-1" is reported as DEMO, and every
        ' other value as LICENZA.
        If NDEMO = "-1" Then
            StoccoBloccoDemo = "DEMO"
        Else
            StoccoBloccoDemo = "LICENZA"
        End If
        ' Runs outside the Try, so NumeroV needs at least seven digits or Substring throws out of
        ' this method. Here + binds before &, so the first digit is added to 6. For example,
        ' NumeroV 1234567 gives 6+4, then "5" and "67", which is "10.5.67".
        Di2 = "" & 6 + Me.NumeroV.ToString.Substring(3, 1) & "." & Me.NumeroV.ToString.Substring(4, 1) & "." & Me.NumeroV.ToString.Substring(5, 2) & ""
        Try
            ConnessioneInternet()
            If Connessione = True And (StatoInternet = 81 Or StatoInternet = 18 Or StatoInternet = 82 Or StatoInternet = 86) Then
                If connSQUL.State = ConnectionState.Closed Then
                    connSQUL.Open()
                End If

                Dim CercaStringa As String
                Dim fieldValue4 As Integer
                Dim Scad As Object
                ' Utenze holds one row per serial and product. The count decides between update
                ' and insert.
                CercaStringa = "SELECT count(*) FROM `Utenze` WHERE `Numero`=@Numero AND `Prodotto`=@Prodotto"
                Dim Cmd As New MySql.Data.MySqlClient.MySqlCommand(CercaStringa, connSQUL)
                Cmd.Parameters.AddWithValue("@Numero", VolumeSerialNumber.ToString)
                Cmd.Parameters.AddWithValue("@Prodotto", Me.NomeProdotto)
                Dim rd As MySql.Data.MySqlClient.MySqlDataReader = Cmd.ExecuteReader
                rd.Read()
                fieldValue4 = rd(0)
                rd.Close()
                ' No zero padding: year Y, month 3, day 5 is sent as "Y-3-5".
                Scad = "" & System.DateTime.Today.Year & "-" & System.DateTime.Today.Month & "-" & System.DateTime.Today.Day & ""
                If fieldValue4 > 0 Then
                    CercaStringa = "UPDATE `Utenze` SET `Data`=@Data,`DEMO`=@DEMO,`Vers`=@Vers WHERE `Numero`=@Numero AND `Prodotto`=@Prodotto"
                    Dim Cmd2 As New MySql.Data.MySqlClient.MySqlCommand(CercaStringa, connSQUL)
                    Cmd2.Parameters.AddWithValue("@Data", Scad)
                    Cmd2.Parameters.AddWithValue("@DEMO", StoccoBloccoDemo)
                    Cmd2.Parameters.AddWithValue("@Vers", Di2)
                    Cmd2.Parameters.AddWithValue("@Numero", VolumeSerialNumber.ToString)
                    Cmd2.Parameters.AddWithValue("@Prodotto", Me.NomeProdotto)
                    Dim rd2 As MySql.Data.MySqlClient.MySqlDataAdapter
                    rd2 = Cmd2.ExecuteScalar
                Else
                    CercaStringa = "INSERT INTO `Utenze` (ID,Numero,Prodotto,Data,DEMO,Vers) VALUES (NULL,@Numero,@Prodotto,@Data,@DEMO,@Vers)"
                    Dim Cmd2 As New MySql.Data.MySqlClient.MySqlCommand(CercaStringa, connSQUL)
                    Cmd2.Parameters.AddWithValue("@Numero", VolumeSerialNumber.ToString)
                    Cmd2.Parameters.AddWithValue("@Prodotto", Me.NomeProdotto)
                    Cmd2.Parameters.AddWithValue("@Data", Scad)
                    Cmd2.Parameters.AddWithValue("@DEMO", StoccoBloccoDemo)
                    Cmd2.Parameters.AddWithValue("@Vers", Di2)
                    Dim rd2 As MySql.Data.MySqlClient.MySqlDataAdapter
                    rd2 = Cmd2.ExecuteScalar
                End If

                Dim CercaStringa2 As String
                Dim fieldValue42 As Integer
                ' Only rows whose Sbloccato is NO or SOLODEMO count. Any other value for this
                ' serial is treated as no row.
                CercaStringa2 = "SELECT count(*) FROM `Permessi` WHERE `Identificativo`=@Identificativo AND (`Sbloccato`='NO' OR `Sbloccato`='SOLODEMO')"
                Dim Cmd22 As New MySql.Data.MySqlClient.MySqlCommand(CercaStringa2, connSQUL)
                Cmd22.Parameters.AddWithValue("@Identificativo", VolumeSerialNumber.ToString)
                Dim rd22 As MySql.Data.MySqlClient.MySqlDataReader = Cmd22.ExecuteReader
                rd22.Read()
                fieldValue42 = rd22(0)
                rd22.Close()
                ' If a matching row exists, only its first row is read. TextBoxPermesso is "1"
                ' only while that row's Data is after today. With no matching row it is "1".
                If fieldValue42 > 0 Then

                    Dim Scad3 As Date
                    CercaStringa2 = "SELECT Data,Sbloccato FROM `Permessi` WHERE `Identificativo`=@Identificativo AND (`Sbloccato`='NO' OR `Sbloccato`='SOLODEMO')"
                    Dim Cmd222 As New MySql.Data.MySqlClient.MySqlCommand(CercaStringa2, connSQUL)
                    Cmd222.Parameters.AddWithValue("@Identificativo", VolumeSerialNumber.ToString)
                    Dim rd222 As MySql.Data.MySqlClient.MySqlDataReader = Cmd222.ExecuteReader
                    rd222.Read()
                    ' Keeps the Sbloccato value (NO or SOLODEMO) of the row read.
                    SbloccoPermessi = rd222(1).ToString
                    Scad3 = rd222(0)
                    If Scad3 > System.DateTime.Today.Date Then
                        Me.TextBoxPermesso.Text = "1"
                    Else
                        Me.TextBoxPermesso.Text = "0"
                    End If
                    rd222.Close()

                Else
                    Me.TextBoxPermesso.Text = "1"
                End If

                If connSQUL.State = ConnectionState.Open Then
                    connSQUL.Close()
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Reads the first non-empty CRLF line of Vagg.txt as a number and compares it with NumeroVagg,
    ''' the value Principale_Load read from AggiornamentiV.
    ''' </summary>
    Private Sub CercaAGGxAGG()
        Dim szURL As String
        Dim datiApacheTXT() As String
        szURL = "http://www.software-updates.example/public/Software/Vagg.txt"
        Dim wc As WebClient = New WebClient

        Try
            Dim websiteTemp As String

            Dim separatore2 As String() = {vbCrLf}
            ' Any error in the download, in splitting or in the conversion to a number ends in the
            ' empty Catch, with no message.
            websiteTemp = System.Text.Encoding.ASCII.GetString(wc.DownloadData(New Uri(szURL)))
            datiApacheTXT = websiteTemp.Split(separatore2, StringSplitOptions.RemoveEmptyEntries)

            ' Nothing happens unless the remote number is higher than the stored one.
            If Me.NumeroVagg < Int(datiApacheTXT(0)) Then
                ConnessioneInternet()
                If Connessione = True And (StatoInternet = 81 Or StatoInternet = 18 Or StatoInternet = 82 Or StatoInternet = 86) Then
                    ' The updater is downloaded on the worker thread. If a download is already
                    ' running, no second one starts.
                    If Me.BackgroundWorker1.IsBusy <> True Then
                        Me.BackgroundWorker1.RunWorkerAsync()
                    End If
                    ' The new number is stored as soon as the download starts, not when it
                    ' finishes. The next start therefore sees no newer version unless Vagg.txt
                    ' rises again.
                    MODVaggDB(Int(datiApacheTXT(0)))
                Else
                    MsgBox("ATTENZIONE!!!" & vbCr & "Impossibile trovare il file Aggiornamenti" & vbCr & "La funzione Aggiornamento sarà inattiva." & vbCr & vbCr & "Per risolvere il problema collegare i pc ad internet e riavviare il software." & vbCr & "oppure contattare il fornitore al numero 0123/456789", MsgBoxStyle.Critical)
                    Me.AggiornamentoSoftwareToolStripMenuItem.Enabled = False
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes the number into the AggiornamentiV row with ID 1, which Principale_Load reads back
    ''' into NumeroVagg. Errors are ignored.
    ''' </summary>
    Private Sub MODVaggDB(ByVal NewNumV As Integer)

        Try
            If Me.objConnection.State = ConnectionState.Closed Then
                Me.objConnection.Open()
            End If

            Dim DBmodifica As System.Data.OleDb.OleDbCommand
            Dim DBcorrente As String
            DBcorrente = "UPDATE AggiornamentiV SET Numero=" & NewNumV & " WHERE ID=1"
            DBmodifica = New OleDbCommand(DBcorrente, objConnection)
            DBmodifica.ExecuteScalar()

            If Me.objConnection.State = ConnectionState.Open Then
                Me.objConnection.Close()
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Compares NumeroV with the first non-empty line of V.txt and offers the update only when the
    ''' remote value is higher. A failure to read the file is silent.
    ''' </summary>
    Private Sub CercaAGG()
        Dim szURL As String
        Dim datiApacheTXT() As String
        szURL = "http://www.software-updates.example/public/Software/TORVALIOLicenze/V.txt"
        Dim wc As WebClient = New WebClient

        Try
            Dim websiteTemp As String

            Dim separatore2 As String() = {vbCrLf}
            websiteTemp = System.Text.Encoding.ASCII.GetString(wc.DownloadData(New Uri(szURL)))
            datiApacheTXT = websiteTemp.Split(separatore2, StringSplitOptions.RemoveEmptyEntries)

            If Me.NumeroV < Int(datiApacheTXT(0)) Then
                Dim varMesso As String
                ' Both versions are shown the same way as in ControlloOnLine: 6 plus the fourth
                ' digit, then the fifth digit, then the sixth and seventh. The remote line
                ' therefore needs at least seven characters.
                varMesso = "State utilizzando la versione " & 6 + Me.NumeroV.ToString.Substring(3, 1) & "." & Me.NumeroV.ToString.Substring(4, 1) & "." & Me.NumeroV.ToString.Substring(5, 2) & " " & vbCrLf & "E' disponibile l'aggiornamento alla versione " & 6 + datiApacheTXT(0).Substring(3, 1) & "." & datiApacheTXT(0).Substring(4, 1) & "." & datiApacheTXT(0).Substring(5, 2) & " " & vbCrLf & "Si desidera aggiornare il software ora?"
                Select Case MsgBox(varMesso, MsgBoxStyle.YesNo)
                    Case MsgBoxResult.Yes
                        ' AutoAGG closes the form and sets StoAggiornando. Principale_Shown reads
                        ' that flag right after this call to skip ControlloNumeroV.
                        AutoAGG()
                    Case MsgBoxResult.No

                End Select
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Needs the updater next to the executable. Before starting it, AutoAGG keeps one backup per
    ''' month, named year followed by month.
    ''' </summary>
    Private Sub AutoAGG()
        If File.Exists(Application.StartupPath + "/TORVALIOAggiornamenti.exe") = False Then
            MsgBox("Il supporto per l'aggiornamento automatico non è stato installato.")
            Exit Sub
        End If
        ' Backup names have no padding, so year Y, month 3 gives "Y3.mdb". The file from the same
        ' month of the year before, "(Y-1)3.mdb", is removed.
        If System.IO.File.Exists(Application.StartupPath & "\AutoBackup\" & System.DateTime.Today.Year - 1 & System.DateTime.Today.Month & ".mdb") = True Then
            System.IO.File.Delete(Application.StartupPath & "\AutoBackup\" & System.DateTime.Today.Year - 1 & System.DateTime.Today.Month & ".mdb")
        End If
        ' The current month's backup is made only once. If it already exists, it is left as it is.
        If System.IO.File.Exists(Application.StartupPath & "\AutoBackup\" & System.DateTime.Today.Year & System.DateTime.Today.Month & ".mdb") = True Then
        Else
            System.IO.Directory.CreateDirectory(Application.StartupPath & "\AutoBackup")
            System.IO.File.Copy(Me.TextBox5.Text, Application.StartupPath & "\AutoBackup\" & System.DateTime.Today.Year & System.DateTime.Today.Month & ".mdb", True)
            OneSave = 1
        End If
        Try
            ' If Shell throws, Process.Start runs the same file, passing "open" as its argument.
            Shell(Application.StartupPath & "/TORVALIOAggiornamenti.exe", vbNormalFocus)
        Catch ex As Exception
            System.Diagnostics.Process.Start(Application.StartupPath & "/TORVALIOAggiornamenti.exe", "open")
        End Try
        ' Set before Close so that Principale_Shown, which called CercaAGG, skips
        ' ControlloNumeroV.
        StoAggiornando = 1
        Me.Close()
    End Sub

    ''' <summary>
    ''' TABNumeroV keeps, in its row with ID 0, the highest NumeroV that has run against the
    ''' database behind objConnection. An older copy is offered the update, and a newer copy raises
    ''' the stored value.
    ''' </summary>
    Private Sub ControlloNumeroV()
        If Me.objConnection.State = ConnectionState.Closed Then
            Me.objConnection.Open()
        End If

        Dim NumGo As Object
        Dim Stringa As String = "SELECT count(*) FROM TABNumeroV"
        Dim cmd As OleDbCommand = New OleDbCommand(Stringa, objConnection)
        Dim rd As OleDbDataReader = cmd.ExecuteReader
        rd.Read()
        NumGo = rd(0)
        rd.Close()

        ' On an empty table this copy's version becomes the first stored value.
        If NumGo = 0 Then

            Dim DBmodifica As System.Data.OleDb.OleDbCommand
            Dim DBcorrente As String = "INSERT INTO TABNumeroV (ID,NumeroV ) VALUES (0," & NumeroV & ")"
            DBmodifica = New OleDbCommand(DBcorrente, objConnection)
            DBmodifica.ExecuteScalar()


        Else

            Dim cmd2 As OleDbCommand
            Dim rd2 As OleDbDataReader
            ' When the table has rows, one of them must have ID 0. Otherwise Read finds nothing,
            ' rd2(0) throws, and there is no Try here to catch it.
            Dim DbCorrettes As String = "SELECT NumeroV FROM TABNumeroV WHERE ID=0"
            cmd2 = New OleDbCommand(DbCorrettes, objConnection)
            rd2 = cmd2.ExecuteReader()
            rd2.Read()
            Dim Risultato01 As Object
            Risultato01 = rd2(0)
            rd2.Close()

            ' If the user answers No, the stored value stays higher, so the prompt comes back on
            ' every start until the version is updated.
            If Risultato01 > Me.NumeroV Then
                Select Case MsgBox("ATTENZIONE!!!" & vbCr & "Si consiglia di aggiornare la versione del software prima di continuare." & vbCr & vbCr & "Aggiornare automaticamente ora?", MsgBoxStyle.YesNo, "Sincronizzazione Aggionramenti per uso di rete")
                    Case MsgBoxResult.Yes
                        AutoAGG()
                    Case MsgBoxResult.No

                End Select
            ElseIf Risultato01 < Me.NumeroV Then

                ' Written only when this copy is newer. Equal values leave the table untouched.
                Dim DBmodifica As System.Data.OleDb.OleDbCommand
                Dim DBcorrente As String
                DBcorrente = "UPDATE TABNumeroV SET NumeroV=" & NumeroV & " WHERE ID=0"
                DBmodifica = New OleDbCommand(DBcorrente, objConnection)
                DBmodifica.ExecuteScalar()


            End If

        End If

        If Me.objConnection.State = ConnectionState.Open Then
            Me.objConnection.Close()
        End If

    End Sub

    ''' <summary>
    ''' Opens Scadenzario as a child window only if the database in TextBox5 passes controlli().
    ''' </summary>
    Private Sub ScadenzarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScadenzarioToolStripMenuItem.Click
        If controlli() = 0 Then

            Scadenzario.MdiParent = Me
            Scadenzario.Show()
        Else
            MsgBox("Problema al DataBase!", MsgBoxStyle.Exclamation)
        End If
        ' controlli() can only set ReFunControlli to 1, so it is reset here, or every later check
        ' would fail.
        Me.ReFunControlli = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Me.objConnection.State = ConnectionState.Closed Then
            Me.objConnection.Open()
        End If

        Dim DBmodifica As System.Data.OleDb.OleDbCommand
        Dim AdapterDBmodifica As System.Data.OleDb.OleDbDataAdapter
        Dim DBcorrente As String
        DBcorrente = "UPDATE DatiSoftware SET Sblocco='MMTETELISOGETERARADUPI' WHERE ID=0"
        DBmodifica = New OleDbCommand(DBcorrente, objConnection)
        AdapterDBmodifica = DBmodifica.ExecuteScalar

        If Me.objConnection.State = ConnectionState.Open Then
            Me.objConnection.Close()
        End If

    End Sub

    ''' <summary>
    ''' Runs on the BackgroundWorker thread that CercaAGGxAGG starts. An exception here is captured
    ''' by the worker and is not raised on the UI thread.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ScaricaAGG()
    End Sub

    Private Sub ScaricaAGG()
        Dim szURL As String = "http://www.software-updates.example/public/Software/TORVALIOAggiornamenti.exe"
        ' Saved under the same name that AutoAGG and the update menu check for before launching.
        Me.TCP00.DownloadFile(szURL, Application.StartupPath & "\TORVALIOAggiornamenti.exe")
    End Sub

    ''' <summary>
    ''' Launches the updater after a confirmation and a timestamped backup, unless V.txt shows no
    ''' higher version.
    ''' </summary>
    Private Sub AggiornamentoSoftwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornamentoSoftwareToolStripMenuItem.Click

        Dim szURL As String
        Dim datiApacheTXT() As String
        szURL = "http://www.software-updates.example/public/Software/TORVALIOLicenze/V.txt"
        Dim wc As WebClient = New WebClient

        Try
            Dim websiteTemp As String

            Dim separatore2 As String() = {vbCrLf}
            websiteTemp = System.Text.Encoding.ASCII.GetString(wc.DownloadData(New Uri(szURL)))
            datiApacheTXT = websiteTemp.Split(separatore2, StringSplitOptions.RemoveEmptyEntries)

            ' Only a higher remote number goes on. If reading V.txt fails, the Catch lets the code
            ' fall through to the launch steps below.
            If Me.NumeroV < Int(datiApacheTXT(0)) Then
            Else
                Dim varMesso As String
                varMesso = "Si dispone già dell'ultimo aggiornamento disponibile."
                MsgBox(varMesso, MsgBoxStyle.Information)
                Exit Sub
            End If

        Catch ex As Exception

        End Try

        If File.Exists(Application.StartupPath + "/TORVALIOAggiornamenti.exe") = False Then
            MsgBox("Il supporto per l'aggiornamento automatico non è stato installato.")
            Exit Sub
        End If
        Select Case MsgBox("Tutti i dati non salvati andranno perduti." + vbCr + vbCr + "Procedere con l'aggiornamento?", MsgBoxStyle.YesNo)
            Case MsgBoxResult.Yes
                ' The backup is taken before the updater starts and the form closes.
                SalvataggioAUTOMATICO2()

                Try
                    Shell(Application.StartupPath & "/TORVALIOAggiornamenti.exe", vbNormalFocus)

                Catch ex As Exception
                    System.Diagnostics.Process.Start(Application.StartupPath & "/TORVALIOAggiornamenti.exe", "open")
                End Try


                Me.Close()
            Case MsgBoxResult.No
                Exit Sub

        End Select
    End Sub


    ''' <summary>
    ''' Copies the database in TextBox5 into AutoBackup under a name stamped with date and
    ''' millisecond. Errors are ignored.
    ''' </summary>
    Private Sub SalvataggioAUTOMATICO2()
        Dim NomeFileBakup As String
        Try
            ' No zero padding: year Y, month 3, day 5 at millisecond 42 gives "Y35-42.mdb".
            NomeFileBakup = System.DateTime.Today.Year & System.DateTime.Today.Month & System.DateTime.Today.Day & "-" & System.DateTime.Now.Millisecond & ".mdb"

            If controlli() = 0 Then
                ' If a file with that name already exists, nothing is copied.
                If File.Exists(Application.StartupPath + "\AutoBackup\" + NomeFileBakup) = True Then

                Else

                    If Directory.Exists(Application.StartupPath + "\AutoBackup") = True Then
                    Else
                        Directory.CreateDirectory(Application.StartupPath + "\AutoBackup")
                    End If

                    File.Copy(Me.TextBox5.Text, Application.StartupPath & "\AutoBackup\" & NomeFileBakup, True)
                End If
            Else
                MsgBox("Problema al DataBase!", MsgBoxStyle.Exclamation)
            End If

            ' Reset because controlli() never sets the flag back to 0 by itself.
            ReFunControlli = 0

            ' Set to 1 whether or not a copy was made, for example when controlli() failed.
            OneSave = 1

        Catch ex As Exception

        End Try
    End Sub

End Class
