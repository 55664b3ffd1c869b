''' <summary>
''' A list of names kept in one table of the current database (Principale.TextBox5): it lists the
''' table, adds the name typed in TextBox1 and deletes the one selected. GestZone and
''' TipoEsercizio are two such lists.
''' </summary>
Public MustInherit Class ElencoNomi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the names of the current table, refilled by Elenca after each change.
    ''' </summary>
    Friend WithEvents ListBox1 As New System.Windows.Forms.ListBox
    Friend WithEvents TextBox1 As New System.Windows.Forms.TextBox
    Friend WithEvents Button1 As New System.Windows.Forms.Button
    Friend WithEvents Button2 As New System.Windows.Forms.Button
    ''' <summary>
    ''' The table name is put straight into the SQL text, so it must come from the subclass
    ''' constructors ("Zone" for GestZone, "TipoEsercizio" for TipoEsercizio) and never from user
    ''' input.
    ''' </summary>
    Private Tabella As String

    Protected Sub New(ByVal Titolo As String, ByVal Tabella As String)
        Me.Tabella = Tabella
        Me.ListBox1.SetBounds(12, 12, 260, 199)
        Me.TextBox1.SetBounds(12, 220, 260, 20)
        Me.Button1.SetBounds(12, 248, 125, 23)
        Me.Button1.Text = "Aggiungi"
        Me.Button2.SetBounds(147, 248, 125, 23)
        Me.Button2.Text = "Elimina"
        Me.Controls.AddRange({Me.ListBox1, Me.TextBox1, Me.Button1, Me.Button2})
        Me.ClientSize = New System.Drawing.Size(284, 283)
        Me.Text = Titolo
    End Sub

    ''' <summary>
    ''' The list is read when the form first loads. After that, each add or delete refreshes it
    ''' through Esegui.
    ''' </summary>
    Private Sub ElencoNomi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Elenca()
    End Sub

    ''' <summary>
    ''' Opens a new connection to the path in Principale.TextBox5 on every call, so the list always
    ''' comes from the database chosen at startup, in client or server mode.
    ''' </summary>
    Private Sub Elenca()
        Dim objConnection As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Principale.TextBox5.Text + ";Persist Security Info=False")
        objConnection.Open()
        Dim objCommand As New OleDb.OleDbCommand("SELECT Nome FROM " & Tabella & " ORDER BY Nome", objConnection)
        Dim objDataReader As OleDb.OleDbDataReader = objCommand.ExecuteReader()
        ' Cleared before refilling so that listing again after each change gives no duplicate
        ' entries.
        ListBox1.Items.Clear()
        While objDataReader.Read()
            ListBox1.Items.Add(objDataReader.Item(0).ToString)
        End While
        objDataReader.Close()
        objConnection.Close()
    End Sub

    Private Sub Esegui(ByVal Sql As String, ByVal Nome As String)
        Dim objConnection As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Principale.TextBox5.Text + ";Persist Security Info=False")
        objConnection.Open()
        Dim objCommand As New OleDb.OleDbCommand(Sql, objConnection)
        objCommand.Parameters.AddWithValue("@Nome", Nome)
        objCommand.ExecuteScalar()
        objConnection.Close()
        Elenca()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Blank or space-only input is ignored, and the stored name has its spaces trimmed.
        If TextBox1.Text.Trim <> "" Then
            Esegui("INSERT INTO " & Tabella & " (Nome) VALUES (?)", TextBox1.Text.Trim)
            ' Cleared only after the insert succeeds. If Esegui throws, the typed text stays.
            TextBox1.Text = ""
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListBox1.SelectedItem IsNot Nothing Then
            ' Deletes every row whose Nome equals the selected text, so duplicate names are all
            ' removed together.
            Esegui("DELETE FROM " & Tabella & " WHERE Nome=?", ListBox1.SelectedItem)
        End If
    End Sub
End Class

''' <summary>Opzioni › Dati software › Zone del Comune.</summary>
Public Class GestZone
    Inherits ElencoNomi

    Public Sub New()
        MyBase.New("Zone del Comune", "Zone")
    End Sub
End Class

''' <summary>Opzioni › Dati software › Tipologie d'esercizio.</summary>
Public Class TipoEsercizio
    Inherits ElencoNomi

    Public Sub New()
        MyBase.New("Tipologie d'esercizio", "TipoEsercizio")
    End Sub
End Class
