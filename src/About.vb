' Fills the About form with version and licence details read from an Access database stored next
' to the executable. On load, controllalicenza opens the shared connection, reads the version
' string and the licence row, and picks a branch. A Licenza value of -2 shows the licensed version
' text. Any other value calls demo, which reads the install date and shows a coloured countdown of
' the remaining demo days. Each routine handles errors the same way: it shows a message box and
' appends a line to Error.log in the startup folder.
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.DataSet
Imports MySql.Data.MySqlClient

Public Class About

    ''' <summary>
    ''' The database is expected next to the executable. The connection belongs to this form and
    ''' is closed once loading has read the licence.
    ''' </summary>
    Dim objConnection As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
    "Data Source=" & System.Windows.Forms.Application.StartupPath & "\Database.mdb;" & _
    "Persist Security Info=False")

    Dim SitoWeb As String = "www.softwarehouse.example"
    ''' <summary>
    ''' These field initialisers run when the About form is constructed, so the phone numbers
    ''' reflect the Principale text boxes at that moment, not when the text is shown.
    ''' </summary>
    Dim Ncell = Principale.TextBox2.Text
    Dim Ntel = Principale.TextBox3.Text
    Dim NtelTEC = Principale.TextBoxTelTec.Text
    Dim DurataDEMO As Integer = 60
    ''' <summary>
    ''' Threshold in remaining days below which demo switches the countdown colour from green to
    ''' orange-red.
    ''' </summary>
    Dim ALLERT As Integer = 11

    Dim objDataSet As DataSet
    Dim objDataView As DataView
    Dim objCurrencyManager As CurrencyManager

    ''' <summary>
    ''' Length of the demo period in days, used by demo to compute the days left.
    ''' </summary>
    Dim GiorniDemo As Integer = 60
    ''' <summary>
    ''' Opens the site address through the shell. If that fails, control jumps to the error label
    ''' instead of raising an exception.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error GoTo Sistema
        Process.Start(SitoWeb)
        Exit Sub
Sistema:
        MsgBox("Unexpected error" & _
            Str(Err.Number) & " in Form " & Me.Name.ToString & _
            vbCrLf & "Contattare il Fornitore del Software per segnalare l'errore.")
        Dim Path As String = System.Windows.Forms.Application.StartupPath + "\Error.log"
        ' The log line holds day/month/year and hour:minute with no zero padding, followed by the
        ' error number, Err.Erl, the form name and the description.
        System.IO.File.AppendAllText(Path, DateTime.Now.Day.ToString & "/" & DateTime.Now.Month.ToString & "/" & DateTime.Now.Year.ToString & " Ora:" & DateTime.Now.Hour & ":" & DateTime.Now.Minute & " - Error Number: " & Err.Number & " Line:" & Err.Erl & " in Form " & Me.Name.ToString & " - Descrizione Tecnica: " & Err.Description & vbCrLf)
    End Sub

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The licence check fills the text boxes before focus moves to the link, so the form opens
        ' with its details already in place.
        controllalicenza()
        LinkLabel1.Focus()
    End Sub

    Private Sub controllalicenza()
        On Error GoTo Sistema
        ' The connection is opened only if it is closed, so calling this again after an earlier
        ' failure left it open does not raise an error.
        If objConnection.State = ConnectionState.Closed Then
            objConnection.Open()
        End If

        'NUMERO VERSIONE SOFTWARE
        Dim strsql As String = "SELECT NumeroV FROM TABNumeroV WHERE ID=0"
        Dim objcommand2 As New OleDbCommand(strsql, objConnection)
        Dim objdatareader2 As OleDbDataReader
        objdatareader2 = objcommand2.ExecuteReader()
        objdatareader2.Read()
        ' The result of Read is not checked, so this assumes a row with ID=0 exists.
        Dim NV As String = objdatareader2(0)
        objdatareader2.Close()
        strsql = "SELECT Licenza,CodiceHD,Sblocco FROM DatiSoftware WHERE ID=0"
        Dim objcommand As New OleDbCommand
        objcommand = New OleDbCommand(strsql, objConnection)
        Dim objdatareader As OleDbDataReader

        objdatareader = objcommand.ExecuteReader()
        objdatareader.Read()
        ' A value of -2 is the licensed case. Every other value, including -1, goes to demo.
        If objdatareader(0) = -2 Then
            ' Example with NV "0004502": Substring(1,3) is "004", 6 + "004" gives 10,
            ' Substring(4,1) is "5" and Substring(5,2) is "02", giving "10.5.02". NV therefore
            ' needs at least seven characters.
            Dim comp As String = Int(6 + NV.ToString.Substring(1, 3))
            Dim subnum As String = NV.ToString.Substring(4, 1)
            Dim subden As String = NV.ToString.Substring(5, 2)
            TextBox2.Text = "Versione " & comp & "." & subnum & "." & subden & " " & vbCrLf & "Licenza d'uso valida solo su questo computer " & objdatareader(1).ToString & "970086 " & "Licenza:" & objdatareader(2).ToString
            TextBox3.Text = ""
        End If

        If objdatareader(0) = -1 Then
            demo()
        End If

        If objdatareader(0) <> -2 And objdatareader(0) <> -1 Then
            demo()
        End If
        objdatareader.Close()
        ' The connection is closed only here, after demo has returned, because demo runs its
        ' queries on the same open connection.
        objConnection.Close()

        Exit Sub
Sistema:
        MsgBox("Unexpected error" & _
            Str(Err.Number) & " in Form " & Me.Name.ToString & _
            vbCrLf & "Contattare il Fornitore del Software per segnalare l'errore.")
        Dim Path As String = System.Windows.Forms.Application.StartupPath + "\Error.log"
        System.IO.File.AppendAllText(Path, DateTime.Now.Day.ToString & "/" & DateTime.Now.Month.ToString & "/" & DateTime.Now.Year.ToString & " Ora:" & DateTime.Now.Hour & ":" & DateTime.Now.Minute & " - Error Number: " & Err.Number & " Line:" & Err.Erl & " in Form " & Me.Name.ToString & " - Descrizione Tecnica: " & Err.Description & vbCrLf)

    End Sub

    ''' <summary>
    ''' Requires objConnection to be open already. It is called only from controllalicenza, after
    ''' that routine has opened the connection.
    ''' </summary>
    Private Sub demo()
        On Error GoTo Sistema
        Dim objcommand, objcommand2, objcommand4 As OleDbCommand
        Dim objdatareader, objdatareader2, objdatareader3 As OleDbDataReader

        Dim comandosql As New OleDbCommand()
        comandosql.Connection = objConnection

        'NUMERO VERSIONE SOFTWARE
        Dim strsql As String = "SELECT NumeroV FROM TABNumeroV WHERE ID=0"
        objcommand4 = New OleDbCommand(strsql, objConnection)
        objdatareader3 = objcommand4.ExecuteReader()
        objdatareader3.Read()
        Dim NV As String = objdatareader3(0)
        objdatareader3.Close()

        'DATA INSTALLAZIONE
        strsql = "SELECT DataInstall FROM DatiSoftware"
        objcommand = New OleDbCommand(strsql, objConnection)
        objdatareader = objcommand.ExecuteReader()
        objdatareader.Read()
        Dim DataInstall As Date = objdatareader(0)
        objdatareader.Close()

        ' Subtracting from today's date at midnight gives a whole-day count. Days drops the time
        ' of day stored in DataInstall.
        Dim data As System.TimeSpan = Date.Now.Date.Subtract(DataInstall)
        ' With GiorniDemo 60: after 59 days the result is 1, giving red text and the singular
        ' "giorno". After 50 days it is 10, which is below ALLERT 11 and gives orange-red. After
        ' 30 days it is 30, which gives green. Past 60 days the result is negative and also falls
        ' in the orange-red branch.
        If GiorniDemo - data.Days = 1 Then
            ' Here the major number comes from Substring(3,1) plus 6. For "0004502" that is "4",
            ' giving 10.
            TextBox2.Text = "Versione DEMO " & CStr(6 + NV.ToString.Substring(3, 1)) & "." & NV.ToString.Substring(4, 1) & "." & NV.ToString.Substring(5, 2) & vbCrLf & "PC N°:" & Principale.SERIALC.Text & vbCrLf & "Contattare il fornitore per acquistare il prodotto." & vbCrLf & "TEL : " & Ncell & " oppure " & Ntel & " oppure " & NtelTEC
            TextBox3.ForeColor = Color.Red
            TextBox3.Text = "La versione DEMO si bloccherà tra " & CStr(GiorniDemo - data.Days) & " giorno."

        ElseIf GiorniDemo - data.Days < ALLERT Then
            TextBox2.Text = "Versione DEMO " & CStr(6 + NV.ToString.Substring(3, 1)) & "." & NV.ToString.Substring(4, 1) & "." & NV.ToString.Substring(5, 2) & vbCrLf & "PC N°:" & Principale.SERIALC.Text & vbCrLf & "Contattare il fornitore per acquistare il prodotto." & vbCrLf & "TEL : " & Ncell & " oppure " & Ntel & " oppure " & NtelTEC
            TextBox3.ForeColor = Color.OrangeRed
            TextBox3.Text = "La versione DEMO si bloccherà tra " & CStr(GiorniDemo - data.Days) & " giorni."

        Else
            TextBox2.Text = "Versione DEMO " & CStr(6 + NV.ToString.Substring(3, 1)) & "." & NV.ToString.Substring(4, 1) & "." & NV.ToString.Substring(5, 2) & vbCrLf & "PC N°:" & Principale.SERIALC.Text & vbCrLf & "Contattare il fornitore per acquistare il prodotto." & vbCrLf & "TEL : " & Ncell & " oppure " & Ntel & " oppure " & NtelTEC
            TextBox3.ForeColor = Color.Green
            TextBox3.Text = "La versione DEMO si bloccherà tra " & CStr(GiorniDemo - data.Days) & " giorni."
        End If

        Exit Sub

Sistema:
        MsgBox("Unexpected error" & _
            Str(Err.Number) & " in Form " & Me.Name.ToString & _
            vbCrLf & "Contattare il Fornitore del Software per segnalare l'errore.")
        Dim Path As String = System.Windows.Forms.Application.StartupPath + "\Error.log"
        System.IO.File.AppendAllText(Path, DateTime.Now.Day.ToString & "/" & DateTime.Now.Month.ToString & "/" & DateTime.Now.Year.ToString & " Ora:" & DateTime.Now.Hour & ":" & DateTime.Now.Minute & " - Error Number: " & Err.Number & " Line:" & Err.Erl & " in Form " & Me.Name.ToString & " - Descrizione Tecnica: " & Err.Description & vbCrLf)
    End Sub

    Private Sub About_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

    End Sub
End Class
