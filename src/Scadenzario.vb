''' <summary>
''' Gestione › Scadenzario: the licences in the current database (Principale.TextBox5), soonest
''' date first.
''' </summary>
Public Class Scadenzario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each item's Tag holds the licence ID; the double-click handler reads it back from there.
    ''' </summary>
    Friend WithEvents ListView1 As New System.Windows.Forms.ListView

    ''' <summary>
    ''' The columns are built in code, in the same order as the four values each row gets in Load:
    ''' date, licence number, firm, address.
    ''' </summary>
    Public Sub New()
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Columns.Add("Data", 90)
        Me.ListView1.Columns.Add("Licenza", 90)
        Me.ListView1.Columns.Add("Ditta", 200)
        Me.ListView1.Columns.Add("Indirizzo", 240)
        Me.Controls.Add(Me.ListView1)
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Name = "Scadenzario"
        Me.Text = "Scadenzario"
    End Sub

    Private Sub Scadenzario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objConnection As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Principale.TextBox5.Text + ";Persist Security Info=False")
        objConnection.Open()
        ' ID is column 0 and is never shown, while columns 1 to 4 become the visible cells, so
        ' reordering the SELECT shifts every column.
        Dim objCommand As New OleDb.OleDbCommand("SELECT ID,Data,NumeroLicenza,Ditta,Indirizzo FROM Licenze", objConnection)
        Dim objDataReader As OleDb.OleDbDataReader = objCommand.ExecuteReader()
        ' Rows are gathered first so the whole set can be sorted by date before any reaches the
        ' list.
        Dim Righe As New List(Of System.Windows.Forms.ListViewItem)
        While objDataReader.Read()
            ' The first value, the date, becomes the item's Text, which the sort after loading
            ' reads.
            Dim Riga As New System.Windows.Forms.ListViewItem({objDataReader.Item(1).ToString, objDataReader.Item(2).ToString, objDataReader.Item(3).ToString, objDataReader.Item(4).ToString})
            Riga.Tag = objDataReader.Item(0)
            Righe.Add(Riga)
        End While
        objDataReader.Close()
        objConnection.Close()
        ' A licence with no valid date goes last.
        ListView1.Items.AddRange(Righe.OrderBy(Function(r) If(IsDate(r.Text), CDate(r.Text), Date.MaxValue)).ToArray)
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        ' With nothing selected a double click does nothing; with several selected, only the first
        ' is opened.
        If ListView1.SelectedItems.Count > 0 Then
            ' The licence card takes this list's MDI parent before Show, so it opens inside the
            ' same main window.
            SchedaLicenza.MdiParent = Me.MdiParent
            SchedaLicenza.Carica(ListView1.SelectedItems(0).Tag)
            SchedaLicenza.Show()
        End If
    End Sub
End Class
