' Defines the main form's state: the menu, status bar, labels and text boxes it exposes to event
' handlers, plus a set of licence, demo and connection fields that start at fixed values. A Jet
' OLE DB connection to a local Access database is built with the form but not opened here. A
' WebClient and two Win32 imports, one for a volume serial number and one for the system's
' internet connection state, are available to the rest of the class. The constructor runs the
' field initializers first and then builds the controls.
Imports Microsoft.Win32
Imports System.Net
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Principale
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees the base Form cleanup runs even if disposing the component
        ' container throws.
        Try
            ' Owned components are released only on an explicit Dispose (disposing True), never
            ' from the finalizer path, where other managed objects may already be gone; the
            ' Nothing check covers forms that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal releases the window handle and child controls. It must run in every
            ' case, or the form leaks its native resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses. Assigning a new instance to one of
    ''' these fields moves those handlers to the new object automatically.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem54 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem55 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem56 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem57 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatiInterniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatiInterniToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProdottiToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaterialiToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsportaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem46 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem47 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem48 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem49 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElencoUtentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem51 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem52 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem53 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ClientiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatiFatturazioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClientiToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CalendarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AssistenzaRemotaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents OpsioniDiStampaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents EscluseFatture As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents ServerClientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SfondoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PredefinitoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PersonalizzaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScadenzarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AggiornamentoSoftwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents TextBiNet As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TextBMAcc As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents TextBScad As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents TextBFatt As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TextBOrdi As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TextBMerc As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TextBAnag As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPermesso As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents SERIALC As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTelTec As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TextBoxiAccount As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TextBoxiPreventivi As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents TextBoxiScadenzario As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TextBoxiContabilità As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TextBoxiMerce As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TextBoxiAnagrafica As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TextBoxiSystem As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBoxiPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TextBoxiUser As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TextBoxiDatabase As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TextBoxiIndirizzo As System.Windows.Forms.TextBox

    ''' <summary>
    ''' In VB, instance field initializers run after the base constructor and before the body of
    ''' New. So these values are already set when InitializeComponent runs and when any
    ''' designer-triggered event fires.
    ''' </summary>
    Private NumeroV As Int32 = 1000005
    Private numcell As String = "333/1234567"
    Private numtel As String = "0900/123456"
    Private DurataDEMO As Int32 = 60
    Private ALLERT As Int32 = 11
    Private PRIMO As Int32 = 1
    ''' <summary>
    ''' These three fields have no As clause, so they are typed Object and hold a boxed Integer 0.
    ''' Comparisons and arithmetic on them are late-bound, which only compiles with Option Strict
    ''' Off.
    ''' </summary>
    Private Primoaccesso = 0
    Private ReFunControlli = 0
    Private IMPORT1 = 0
    ''' <summary>
    ''' Eleven fixed two-letter strings, one per field from codice0A to codice0M, all set per
    ''' instance at construction.
    ''' </summary>
    Private codice0A As String = "RA"
    Private codice0B As String = "TE"
    Private codice0C As String = "PI"
    Private codice0D As String = "SO"
    Private codice0E As String = "DU"
    Private codice0F As String = "FA"
    Private codice0G As String = "GE"
    Private codice0H As String = "LI"
    Private codice0I As String = "ZO"
    Private codice0L As String = "CU"
    Private codice0M As String = "MM"

    ''' <summary>
    ''' Counter starting at zero.
    ''' </summary>
    Private m_ChildFormNumber As Integer = 0
    ''' <summary>
    ''' The path is fixed once, when the form is constructed, from Application.StartupPath, so
    ''' Database.mdb must sit beside the executable. The Jet 4.0 provider exists only in 32-bit
    ''' form, so Open fails unless the process runs as x86. The connection is created closed.
    ''' </summary>
    Private objConnection As OleDbConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\Database.mdb;Persist Security Info=False")
    ''' <summary>
    ''' The DataSet, DataView and CurrencyManager start as Nothing and must be assigned before use.
    ''' A CurrencyManager tracks the current row position of a bound list.
    ''' </summary>
    Private objDataSet As DataSet
    Private objDataView As DataView
    Private objCurrencyManager As CurrencyManager
    ''' <summary>
    ''' Starts at zero, unlike NumeroV, which starts at a fixed non-zero value.
    ''' </summary>
    Private NumeroVagg As Int32 = 0
    Private NomeProdotto As String = "TORVALIO Licenze"
    Private NDEMO As String = "Demo"
    Private ProgrammaDEMO As String = "NO"
    Private SbloccoPermessi As String = "SI"
    Private ChiusuraForzata As Integer = 0
    ''' <summary>
    ''' OneSave is Public, unlike the surrounding flags, so other forms holding a reference to this
    ''' one can read or change it.
    ''' </summary>
    Public OneSave As Integer = 0
    ''' <summary>
    ''' StatoInternet and Connessione have no initializer, so they start at 0 and False.
    ''' </summary>
    Private StatoInternet As Integer
    Private Connessione As Boolean
    ''' <summary>
    ''' The WebClient is created with the form and declared WithEvents, so its asynchronous
    ''' completion and progress events can be handled through Handles clauses on this class. It is
    ''' not added to components, so the Dispose above does not release it.
    ''' </summary>
    Public WithEvents TCP00 As New WebClient
    Private StoAggiornando As Integer = 0

    ''' <summary>
    ''' No CharSet is given, so the string parameters marshal as ANSI and the call binds to the ANSI
    ''' export. The serial number comes back through the ByRef lpVolumeSerialNumber. Passing Nothing
    ''' buffers with zero sizes skips the name strings. The root path must end in a backslash, for
    ''' example "C:\". A False result means the other outputs are not valid.
    ''' </summary>
    <DllImport("kernel32.dll")>
    Friend Shared Function GetVolumeInformation(ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Integer, ByRef lpVolumeSerialNumber As Int32, ByRef lpMaximumComponentLength As Integer, ByRef lpFileSystemFlags As Integer, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Integer) As Boolean
    End Function

    ''' <summary>
    ''' ReservedValue must be passed as 0. Description receives connection-type flags by reference,
    ''' and the Boolean result reports whether the system considers itself connected. That does not
    ''' prove a remote host is reachable.
    ''' </summary>
    <DllImport("wininet.dll")>
    Private Shared Function InternetGetConnectedState(ByRef Description As Int32, ByVal ReservedValue As Int32) As Boolean
    End Function

    ''' <summary>
    ''' Field initializers, including the OLE DB connection and the WebClient, have already run when
    ''' this body starts. InitializeComponent then creates, configures and lays out the controls
    ''' declared above.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
