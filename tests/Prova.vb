Imports Mono.Data.Sqlite

<Assembly: Apartment(Threading.ApartmentState.STA)>

''' <summary>
''' What the tests share: a fresh demo Database.mdb beside the program, the program's start as
''' My.Application makes it, and an answerer that answers dialogs as a user would.
''' </summary>
Public Module Prova
    Public ReadOnly Cartella As String = Application.StartupPath
    Public ReadOnly Database As String = IO.Path.Combine(Cartella, "Database.mdb")
    Public ReadOnly Radice As String = IO.Path.GetFullPath(IO.Path.Combine(Cartella, "../../../.."))
    Public ReadOnly Aggiornamenti As String = IO.Path.Combine(Radice, "stubs/update-server/public/Software")
    ''' <summary>The program's version the update server offers; the tests put back 1000005.</summary>
    Public ReadOnly V As String = IO.Path.Combine(Aggiornamenti, "TORVALIOLicenze/V.txt")
    ''' <summary>The updater as the update server offers it, and as the program downloads it.</summary>
    Public ReadOnly Offerto As String = IO.Path.Combine(Aggiornamenti, "TORVALIOAggiornamenti.exe")
    Public ReadOnly Scaricato As String = IO.Path.Combine(Cartella, "TORVALIOAggiornamenti.exe")
    ''' <summary>The text of every dialog answered since the last Rispondi.</summary>
    Public ReadOnly Messaggi As New List(Of String)
    Private ReadOnly Risposte As New Queue(Of String)
    Private WithEvents Orologio As New Timer With {.Interval = 100}

    ''' <summary>A fresh demo database made from the schema, then the given SQL run on it.</summary>
    Public Sub NuovoDatabase(ParamArray sql() As String)
        IO.File.Delete(Database)
        Using c As New SqliteConnection("Data Source=" & Database)
            c.Open()
            For Each s In {IO.File.ReadAllText(IO.Path.Combine(Cartella, "Database.sql"))}.Concat(sql)
                Call New SqliteCommand(s, c).ExecuteNonQuery()
            Next
        End Using
    End Sub

    Public Function Valore(sql As String) As Object
        Using c As New SqliteConnection("Data Source=" & Database)
            c.Open()
            Return New SqliteCommand(sql, c).ExecuteScalar()
        End Using
    End Function

    ''' <summary>One value from the vendor's server (the stand-in that stubs/start set going).</summary>
    Public Function Fornitore(sql As String) As Object
        Using c As New MySql.Data.MySqlClient.MySqlConnection("Server=127.0.0.1;Database=YOUR_DATABASE;User=YOUR_USER;Password=YOUR_PASSWORD")
            c.Open()
            Return New MySql.Data.MySqlClient.MySqlCommand(sql, c).ExecuteScalar()
        End Using
    End Function

    Public Sub Comando(riga As String)
        Process.Start("bash", "-c """ & riga & """").WaitForExit()
    End Sub

    ''' <summary>Waits, with the program's events flowing, until the condition holds or 15 seconds pass.</summary>
    Public Sub Attendi(condizione As Func(Of Boolean))
        Dim limite = Now.AddSeconds(15)
        While Not condizione() AndAlso Now < limite
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
    End Sub

    ''' <summary>The date as the program writes it into the database.</summary>
    Public Function Giorno(giorniFa As Integer) As String
        Return CStr(Date.Today.AddDays(-giorniFa))
    End Function

    ''' <summary>Starts the program on its main form's default instance, as My.Application does.</summary>
    Public Function Avvia() As Global.Principale.Principale
        Dim f = Global.Principale.My.MyProject.Forms.Principale
        f.Show()
        For i = 1 To 3
            Application.DoEvents()
        Next
        Return f
    End Function

    Public Sub ChiudiTutto()
        Orologio.Stop()
        Risposte.Clear()
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Answers the next dialogs in turn. Each answer is the button to press, after a colon what to
    ''' type first ("OK:secret", "Open:/tmp/Database.mdb"); with no answers left, OK.
    ''' </summary>
    Public Sub Rispondi(ParamArray risposte() As String)
        Messaggi.Clear()
        For Each r In risposte
            Prova.Risposte.Enqueue(r)
        Next
        Orologio.Start()
    End Sub

    Private Sub Orologio_Tick(sender As Object, e As EventArgs) Handles Orologio.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible).ToList()
            Messaggi.Add(Testo(f))
            Dim r = If(Risposte.Count > 0, Risposte.Dequeue(), "OK").Split({":"c}, 2)
            Dim tutti = Controlli(f).ToList()
            If r.Length > 1 Then
                ' A list to choose from (a printer, a file name) where the dialog has one, else its boxes.
                Dim Campi = tutti.OfType(Of ComboBox)().Cast(Of Control)().ToList()
                For Each c In If(Campi.Any(), Campi, tutti.OfType(Of TextBox)())
                    c.Text = r(1)
                Next
            End If
            Dim b = tutti.OfType(Of Button)().FirstOrDefault(Function(x) String.Equals(x.Text.Replace("&", ""), r(0), StringComparison.OrdinalIgnoreCase))
            If b IsNot Nothing Then
                b.PerformClick()
            Else
                f.DialogResult = CType([Enum].Parse(GetType(DialogResult), r(0)), DialogResult)
            End If
        Next
    End Sub

    Private Iterator Function Controlli(c As Control) As IEnumerable(Of Control)
        For Each figlio As Control In c.Controls
            Yield figlio
            For Each nipote In Controlli(figlio)
                Yield nipote
            Next
        Next
    End Function

    ''' <summary>The dialog's title, its private strings (a message box keeps its message there) and its boxes.</summary>
    Private Function Testo(f As Form) As String
        Dim campi = f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return f.Text & " " & String.Join(" ", campi.Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) x.GetValue(f))) &
            " " & String.Join(" ", Controlli(f).Select(Function(x) x.Text))
    End Function
End Module
