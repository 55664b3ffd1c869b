Partial Class Principale
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Principale))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.ClientiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatiFatturazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ClientiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ScadenzarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.CalendarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem46 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem47 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem48 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem49 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem50 = New System.Windows.Forms.ToolStripMenuItem
        Me.ElencoUtentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem51 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem52 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem53 = New System.Windows.Forms.ToolStripMenuItem
        Me.DatiInterniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpsioniDiStampaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.DatiInterniToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ProdottiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MaterialiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.DatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EsportaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ServerClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.AssistenzaRemotaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.SfondoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PredefinitoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PersonalizzaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.AggiornamentoSoftwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem54 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem55 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem56 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem57 = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.EscluseFatture = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label68 = New System.Windows.Forms.Label
        Me.TextBiNet = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.TextBMAcc = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.TextBScad = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.TextBFatt = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.TextBOrdi = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.TextBMerc = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.TextBAnag = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.TextBTotal = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.TextBoxPermesso = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.SERIALC = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.TextBoxTelTec = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.TextBoxiAccount = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.TextBoxiPreventivi = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.TextBoxiScadenzario = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.TextBoxiContabilità = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.TextBoxiMerce = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.TextBoxiAnagrafica = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.TextBoxiSystem = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.TextBoxiPassword = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.TextBoxiUser = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.TextBoxiDatabase = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.TextBoxiIndirizzo = New System.Windows.Forms.TextBox
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.BackgroundImage = CType(resources.GetObject("MenuStrip.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientiToolStripMenuItem, Me.ToolStripMenuItem46, Me.DatiInterniToolStripMenuItem, Me.ToolStripMenuItem54})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1264, 35)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'ClientiToolStripMenuItem
        '
        Me.ClientiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatiFatturazioneToolStripMenuItem, Me.ToolStripSeparator3, Me.ClientiToolStripMenuItem1, Me.ToolStripSeparator2, Me.ScadenzarioToolStripMenuItem, Me.ToolStripSeparator10, Me.CalendarioToolStripMenuItem, Me.ToolStripSeparator4, Me.ExitToolStripMenuItem})
        Me.ClientiToolStripMenuItem.Enabled = False
        Me.ClientiToolStripMenuItem.Image = CType(resources.GetObject("ClientiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClientiToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ClientiToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.White
        Me.ClientiToolStripMenuItem.Name = "ClientiToolStripMenuItem"
        Me.ClientiToolStripMenuItem.Size = New System.Drawing.Size(86, 31)
        Me.ClientiToolStripMenuItem.Text = "&Gestione"
        '
        'DatiFatturazioneToolStripMenuItem
        '
        Me.DatiFatturazioneToolStripMenuItem.Image = CType(resources.GetObject("DatiFatturazioneToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DatiFatturazioneToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DatiFatturazioneToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.White
        Me.DatiFatturazioneToolStripMenuItem.Name = "DatiFatturazioneToolStripMenuItem"
        Me.DatiFatturazioneToolStripMenuItem.Size = New System.Drawing.Size(170, 32)
        Me.DatiFatturazioneToolStripMenuItem.Text = "Dati del Comune"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(167, 6)
        '
        'ClientiToolStripMenuItem1
        '
        Me.ClientiToolStripMenuItem1.Image = CType(resources.GetObject("ClientiToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ClientiToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ClientiToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.White
        Me.ClientiToolStripMenuItem1.Name = "ClientiToolStripMenuItem1"
        Me.ClientiToolStripMenuItem1.Size = New System.Drawing.Size(170, 32)
        Me.ClientiToolStripMenuItem1.Text = "Licenze"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(167, 6)
        '
        'ScadenzarioToolStripMenuItem
        '
        Me.ScadenzarioToolStripMenuItem.Image = CType(resources.GetObject("ScadenzarioToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ScadenzarioToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ScadenzarioToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.White
        Me.ScadenzarioToolStripMenuItem.Name = "ScadenzarioToolStripMenuItem"
        Me.ScadenzarioToolStripMenuItem.Size = New System.Drawing.Size(170, 32)
        Me.ScadenzarioToolStripMenuItem.Text = "Scadenzario"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(167, 6)
        '
        'CalendarioToolStripMenuItem
        '
        Me.CalendarioToolStripMenuItem.Image = CType(resources.GetObject("CalendarioToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CalendarioToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CalendarioToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.White
        Me.CalendarioToolStripMenuItem.Name = "CalendarioToolStripMenuItem"
        Me.CalendarioToolStripMenuItem.Size = New System.Drawing.Size(170, 32)
        Me.CalendarioToolStripMenuItem.Text = "Calendario"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(167, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ExitToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.White
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(170, 32)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolStripMenuItem46
        '
        Me.ToolStripMenuItem46.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem47, Me.ToolStripMenuItem48, Me.ToolStripMenuItem49, Me.ToolStripMenuItem50, Me.ElencoUtentiToolStripMenuItem, Me.ToolStripMenuItem51, Me.ToolStripMenuItem52, Me.ToolStripMenuItem53})
        Me.ToolStripMenuItem46.Enabled = False
        Me.ToolStripMenuItem46.Image = CType(resources.GetObject("ToolStripMenuItem46.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem46.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem46.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripMenuItem46.Name = "ToolStripMenuItem46"
        Me.ToolStripMenuItem46.Size = New System.Drawing.Size(74, 31)
        Me.ToolStripMenuItem46.Text = "&Utente"
        '
        'ToolStripMenuItem47
        '
        Me.ToolStripMenuItem47.Image = CType(resources.GetObject("ToolStripMenuItem47.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem47.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem47.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripMenuItem47.Name = "ToolStripMenuItem47"
        Me.ToolStripMenuItem47.Size = New System.Drawing.Size(191, 32)
        Me.ToolStripMenuItem47.Text = "Connetti Utente"
        '
        'ToolStripMenuItem48
        '
        Me.ToolStripMenuItem48.Image = CType(resources.GetObject("ToolStripMenuItem48.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem48.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem48.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripMenuItem48.Name = "ToolStripMenuItem48"
        Me.ToolStripMenuItem48.Size = New System.Drawing.Size(191, 32)
        Me.ToolStripMenuItem48.Text = "Disconnetti Utente"
        '
        'ToolStripMenuItem49
        '
        Me.ToolStripMenuItem49.Image = CType(resources.GetObject("ToolStripMenuItem49.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem49.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem49.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripMenuItem49.Name = "ToolStripMenuItem49"
        Me.ToolStripMenuItem49.Size = New System.Drawing.Size(191, 32)
        Me.ToolStripMenuItem49.Text = "Nuovo Utente"
        '
        'ToolStripMenuItem50
        '
        Me.ToolStripMenuItem50.Image = CType(resources.GetObject("ToolStripMenuItem50.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem50.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem50.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripMenuItem50.Name = "ToolStripMenuItem50"
        Me.ToolStripMenuItem50.Size = New System.Drawing.Size(191, 32)
        Me.ToolStripMenuItem50.Text = "Modifica Dati Utente"
        '
        'ElencoUtentiToolStripMenuItem
        '
        Me.ElencoUtentiToolStripMenuItem.Image = CType(resources.GetObject("ElencoUtentiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ElencoUtentiToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ElencoUtentiToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.White
        Me.ElencoUtentiToolStripMenuItem.Name = "ElencoUtentiToolStripMenuItem"
        Me.ElencoUtentiToolStripMenuItem.Size = New System.Drawing.Size(191, 32)
        Me.ElencoUtentiToolStripMenuItem.Text = "Elenco Utenti"
        '
        'ToolStripMenuItem51
        '
        Me.ToolStripMenuItem51.Image = CType(resources.GetObject("ToolStripMenuItem51.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem51.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem51.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripMenuItem51.Name = "ToolStripMenuItem51"
        Me.ToolStripMenuItem51.Size = New System.Drawing.Size(191, 32)
        Me.ToolStripMenuItem51.Text = "Disattiva Utente"
        '
        'ToolStripMenuItem52
        '
        Me.ToolStripMenuItem52.Image = CType(resources.GetObject("ToolStripMenuItem52.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem52.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem52.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripMenuItem52.Name = "ToolStripMenuItem52"
        Me.ToolStripMenuItem52.Size = New System.Drawing.Size(191, 32)
        Me.ToolStripMenuItem52.Text = "Riattiva Utente"
        '
        'ToolStripMenuItem53
        '
        Me.ToolStripMenuItem53.Image = CType(resources.GetObject("ToolStripMenuItem53.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem53.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem53.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripMenuItem53.Name = "ToolStripMenuItem53"
        Me.ToolStripMenuItem53.Size = New System.Drawing.Size(191, 32)
        Me.ToolStripMenuItem53.Text = "Archivio Operazioni"
        Me.ToolStripMenuItem53.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'DatiInterniToolStripMenuItem
        '
        Me.DatiInterniToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpsioniDiStampaToolStripMenuItem, Me.ToolStripSeparator7, Me.DatiInterniToolStripMenuItem1, Me.ToolStripSeparator6, Me.DatabaseToolStripMenuItem, Me.ToolStripSeparator5, Me.ServerClientToolStripMenuItem, Me.ToolStripSeparator8, Me.AssistenzaRemotaToolStripMenuItem, Me.ToolStripSeparator9, Me.SfondoToolStripMenuItem, Me.ToolStripSeparator11, Me.AggiornamentoSoftwareToolStripMenuItem})
        Me.DatiInterniToolStripMenuItem.Enabled = False
        Me.DatiInterniToolStripMenuItem.Image = CType(resources.GetObject("DatiInterniToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DatiInterniToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DatiInterniToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.White
        Me.DatiInterniToolStripMenuItem.Name = "DatiInterniToolStripMenuItem"
        Me.DatiInterniToolStripMenuItem.Size = New System.Drawing.Size(77, 31)
        Me.DatiInterniToolStripMenuItem.Text = "&Opzioni"
        '
        'OpsioniDiStampaToolStripMenuItem
        '
        Me.OpsioniDiStampaToolStripMenuItem.Image = CType(resources.GetObject("OpsioniDiStampaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpsioniDiStampaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.OpsioniDiStampaToolStripMenuItem.Name = "OpsioniDiStampaToolStripMenuItem"
        Me.OpsioniDiStampaToolStripMenuItem.Size = New System.Drawing.Size(187, 32)
        Me.OpsioniDiStampaToolStripMenuItem.Text = "Opzioni di Stampa"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(184, 6)
        '
        'DatiInterniToolStripMenuItem1
        '
        Me.DatiInterniToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProdottiToolStripMenuItem1, Me.MaterialiToolStripMenuItem1})
        Me.DatiInterniToolStripMenuItem1.Image = CType(resources.GetObject("DatiInterniToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.DatiInterniToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DatiInterniToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.White
        Me.DatiInterniToolStripMenuItem1.Name = "DatiInterniToolStripMenuItem1"
        Me.DatiInterniToolStripMenuItem1.Size = New System.Drawing.Size(187, 32)
        Me.DatiInterniToolStripMenuItem1.Text = "Dati software"
        '
        'ProdottiToolStripMenuItem1
        '
        Me.ProdottiToolStripMenuItem1.Image = CType(resources.GetObject("ProdottiToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ProdottiToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ProdottiToolStripMenuItem1.Name = "ProdottiToolStripMenuItem1"
        Me.ProdottiToolStripMenuItem1.Size = New System.Drawing.Size(188, 32)
        Me.ProdottiToolStripMenuItem1.Text = "Tipologie d'esercizio"
        '
        'MaterialiToolStripMenuItem1
        '
        Me.MaterialiToolStripMenuItem1.Image = CType(resources.GetObject("MaterialiToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.MaterialiToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MaterialiToolStripMenuItem1.Name = "MaterialiToolStripMenuItem1"
        Me.MaterialiToolStripMenuItem1.Size = New System.Drawing.Size(188, 32)
        Me.MaterialiToolStripMenuItem1.Text = "Zone del Comune"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(184, 6)
        '
        'DatabaseToolStripMenuItem
        '
        Me.DatabaseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EsportaToolStripMenuItem, Me.ImportaToolStripMenuItem})
        Me.DatabaseToolStripMenuItem.Image = CType(resources.GetObject("DatabaseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DatabaseToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DatabaseToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.White
        Me.DatabaseToolStripMenuItem.Name = "DatabaseToolStripMenuItem"
        Me.DatabaseToolStripMenuItem.Size = New System.Drawing.Size(187, 32)
        Me.DatabaseToolStripMenuItem.Text = "Database"
        '
        'EsportaToolStripMenuItem
        '
        Me.EsportaToolStripMenuItem.Image = CType(resources.GetObject("EsportaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EsportaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EsportaToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.White
        Me.EsportaToolStripMenuItem.Name = "EsportaToolStripMenuItem"
        Me.EsportaToolStripMenuItem.Size = New System.Drawing.Size(130, 32)
        Me.EsportaToolStripMenuItem.Text = "Esporta"
        '
        'ImportaToolStripMenuItem
        '
        Me.ImportaToolStripMenuItem.Image = CType(resources.GetObject("ImportaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImportaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImportaToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.White
        Me.ImportaToolStripMenuItem.Name = "ImportaToolStripMenuItem"
        Me.ImportaToolStripMenuItem.Size = New System.Drawing.Size(130, 32)
        Me.ImportaToolStripMenuItem.Text = "Importa"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(184, 6)
        '
        'ServerClientToolStripMenuItem
        '
        Me.ServerClientToolStripMenuItem.Image = CType(resources.GetObject("ServerClientToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ServerClientToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ServerClientToolStripMenuItem.Name = "ServerClientToolStripMenuItem"
        Me.ServerClientToolStripMenuItem.Size = New System.Drawing.Size(187, 32)
        Me.ServerClientToolStripMenuItem.Text = "Server / Client"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(184, 6)
        '
        'AssistenzaRemotaToolStripMenuItem
        '
        Me.AssistenzaRemotaToolStripMenuItem.Image = CType(resources.GetObject("AssistenzaRemotaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AssistenzaRemotaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AssistenzaRemotaToolStripMenuItem.Name = "AssistenzaRemotaToolStripMenuItem"
        Me.AssistenzaRemotaToolStripMenuItem.Size = New System.Drawing.Size(187, 32)
        Me.AssistenzaRemotaToolStripMenuItem.Text = "Assistenza Remota"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(184, 6)
        '
        'SfondoToolStripMenuItem
        '
        Me.SfondoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PredefinitoToolStripMenuItem, Me.PersonalizzaToolStripMenuItem})
        Me.SfondoToolStripMenuItem.Image = CType(resources.GetObject("SfondoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SfondoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SfondoToolStripMenuItem.Name = "SfondoToolStripMenuItem"
        Me.SfondoToolStripMenuItem.Size = New System.Drawing.Size(187, 32)
        Me.SfondoToolStripMenuItem.Text = "Sfondo"
        '
        'PredefinitoToolStripMenuItem
        '
        Me.PredefinitoToolStripMenuItem.Image = CType(resources.GetObject("PredefinitoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PredefinitoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PredefinitoToolStripMenuItem.Name = "PredefinitoToolStripMenuItem"
        Me.PredefinitoToolStripMenuItem.Size = New System.Drawing.Size(178, 32)
        Me.PredefinitoToolStripMenuItem.Text = "Predefinito"
        '
        'PersonalizzaToolStripMenuItem
        '
        Me.PersonalizzaToolStripMenuItem.Image = CType(resources.GetObject("PersonalizzaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PersonalizzaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PersonalizzaToolStripMenuItem.Name = "PersonalizzaToolStripMenuItem"
        Me.PersonalizzaToolStripMenuItem.Size = New System.Drawing.Size(178, 32)
        Me.PersonalizzaToolStripMenuItem.Text = "Personalizzato..."
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(184, 6)
        '
        'AggiornamentoSoftwareToolStripMenuItem
        '
        Me.AggiornamentoSoftwareToolStripMenuItem.Image = CType(resources.GetObject("AggiornamentoSoftwareToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AggiornamentoSoftwareToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AggiornamentoSoftwareToolStripMenuItem.Name = "AggiornamentoSoftwareToolStripMenuItem"
        Me.AggiornamentoSoftwareToolStripMenuItem.Size = New System.Drawing.Size(187, 32)
        Me.AggiornamentoSoftwareToolStripMenuItem.Text = "Aggiorna Software"
        '
        'ToolStripMenuItem54
        '
        Me.ToolStripMenuItem54.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem55, Me.ToolStripSeparator1, Me.ToolStripMenuItem56, Me.ToolStripMenuItem57})
        Me.ToolStripMenuItem54.Enabled = False
        Me.ToolStripMenuItem54.Image = CType(resources.GetObject("ToolStripMenuItem54.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem54.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem54.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripMenuItem54.Name = "ToolStripMenuItem54"
        Me.ToolStripMenuItem54.Size = New System.Drawing.Size(65, 31)
        Me.ToolStripMenuItem54.Text = "I&nfo"
        '
        'ToolStripMenuItem55
        '
        Me.ToolStripMenuItem55.Image = CType(resources.GetObject("ToolStripMenuItem55.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem55.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem55.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripMenuItem55.Name = "ToolStripMenuItem55"
        Me.ToolStripMenuItem55.ShortcutKeyDisplayString = ""
        Me.ToolStripMenuItem55.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F10), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem55.Size = New System.Drawing.Size(208, 34)
        Me.ToolStripMenuItem55.Text = "Manuale"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(205, 6)
        '
        'ToolStripMenuItem56
        '
        Me.ToolStripMenuItem56.Image = CType(resources.GetObject("ToolStripMenuItem56.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem56.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem56.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripMenuItem56.Name = "ToolStripMenuItem56"
        Me.ToolStripMenuItem56.Size = New System.Drawing.Size(208, 34)
        Me.ToolStripMenuItem56.Text = "&Informazioni su..."
        '
        'ToolStripMenuItem57
        '
        Me.ToolStripMenuItem57.Image = CType(resources.GetObject("ToolStripMenuItem57.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem57.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem57.ImageTransparentColor = System.Drawing.Color.White
        Me.ToolStripMenuItem57.Name = "ToolStripMenuItem57"
        Me.ToolStripMenuItem57.Size = New System.Drawing.Size(208, 34)
        Me.ToolStripMenuItem57.Text = "Inserisci Codice Sblocco"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 710)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1264, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(33, 17)
        Me.ToolStripStatusLabel.Text = "Stato"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "N TEL"
        Me.Label3.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(59, 104)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 20)
        Me.TextBox3.TabIndex = 23
        Me.TextBox3.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "N CELL"
        Me.Label2.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(59, 78)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.TabIndex = 21
        Me.TextBox2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Set Priv"
        Me.Label1.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(59, 52)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 19
        Me.TextBox1.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1197, 668)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(27, 23)
        Me.Button1.TabIndex = 26
        Me.Button1.Text = "K"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.TextBox4.Location = New System.Drawing.Point(1230, 671)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(15, 13)
        Me.TextBox4.TabIndex = 25
        Me.TextBox4.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(23, 183)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "STAMPANTE"
        Me.Label7.Visible = False
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(102, 180)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(97, 20)
        Me.TextBox8.TabIndex = 33
        Me.TextBox8.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(227, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Server"
        Me.Label4.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(230, 68)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(100, 20)
        Me.TextBox5.TabIndex = 36
        Me.TextBox5.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(336, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Escluse Fatture"
        Me.Label10.Visible = False
        '
        'EscluseFatture
        '
        Me.EscluseFatture.Location = New System.Drawing.Point(336, 68)
        Me.EscluseFatture.Name = "EscluseFatture"
        Me.EscluseFatture.Size = New System.Drawing.Size(80, 20)
        Me.EscluseFatture.TabIndex = 42
        Me.EscluseFatture.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(469, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "user"
        Me.Label5.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(472, 68)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(100, 20)
        Me.TextBox6.TabIndex = 44
        Me.TextBox6.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label68)
        Me.Panel3.Controls.Add(Me.TextBiNet)
        Me.Panel3.Controls.Add(Me.Label67)
        Me.Panel3.Controls.Add(Me.TextBMAcc)
        Me.Panel3.Controls.Add(Me.Label66)
        Me.Panel3.Controls.Add(Me.TextBScad)
        Me.Panel3.Controls.Add(Me.Label65)
        Me.Panel3.Controls.Add(Me.TextBFatt)
        Me.Panel3.Controls.Add(Me.Label64)
        Me.Panel3.Controls.Add(Me.TextBOrdi)
        Me.Panel3.Controls.Add(Me.Label63)
        Me.Panel3.Controls.Add(Me.TextBMerc)
        Me.Panel3.Controls.Add(Me.Label62)
        Me.Panel3.Controls.Add(Me.TextBAnag)
        Me.Panel3.Controls.Add(Me.Label61)
        Me.Panel3.Controls.Add(Me.TextBTotal)
        Me.Panel3.Controls.Add(Me.Label60)
        Me.Panel3.Location = New System.Drawing.Point(18, 502)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(200, 153)
        Me.Panel3.TabIndex = 214
        Me.Panel3.Visible = False
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(157, 128)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(26, 13)
        Me.Label68.TabIndex = 16
        Me.Label68.Text = "iNet"
        '
        'TextBiNet
        '
        Me.TextBiNet.AcceptsReturn = True
        Me.TextBiNet.Location = New System.Drawing.Point(119, 125)
        Me.TextBiNet.Name = "TextBiNet"
        Me.TextBiNet.Size = New System.Drawing.Size(32, 20)
        Me.TextBiNet.TabIndex = 15
        Me.TextBiNet.Text = "0"
        Me.TextBiNet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(136, 97)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(35, 13)
        Me.Label67.TabIndex = 14
        Me.Label67.Text = "MAcc"
        '
        'TextBMAcc
        '
        Me.TextBMAcc.Location = New System.Drawing.Point(98, 94)
        Me.TextBMAcc.Name = "TextBMAcc"
        Me.TextBMAcc.Size = New System.Drawing.Size(32, 20)
        Me.TextBMAcc.TabIndex = 13
        Me.TextBMAcc.Text = "0"
        Me.TextBMAcc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(136, 71)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(32, 13)
        Me.Label66.TabIndex = 12
        Me.Label66.Text = "Scad"
        '
        'TextBScad
        '
        Me.TextBScad.Location = New System.Drawing.Point(98, 68)
        Me.TextBScad.Name = "TextBScad"
        Me.TextBScad.Size = New System.Drawing.Size(32, 20)
        Me.TextBScad.TabIndex = 11
        Me.TextBScad.Text = "0"
        Me.TextBScad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(136, 45)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(25, 13)
        Me.Label65.TabIndex = 10
        Me.Label65.Text = "Fatt"
        '
        'TextBFatt
        '
        Me.TextBFatt.Location = New System.Drawing.Point(98, 42)
        Me.TextBFatt.Name = "TextBFatt"
        Me.TextBFatt.Size = New System.Drawing.Size(32, 20)
        Me.TextBFatt.TabIndex = 9
        Me.TextBFatt.Text = "0"
        Me.TextBFatt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(50, 97)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(26, 13)
        Me.Label64.TabIndex = 8
        Me.Label64.Text = "Ordi"
        '
        'TextBOrdi
        '
        Me.TextBOrdi.Location = New System.Drawing.Point(12, 94)
        Me.TextBOrdi.Name = "TextBOrdi"
        Me.TextBOrdi.Size = New System.Drawing.Size(32, 20)
        Me.TextBOrdi.TabIndex = 7
        Me.TextBOrdi.Text = "0"
        Me.TextBOrdi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(50, 71)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(31, 13)
        Me.Label63.TabIndex = 6
        Me.Label63.Text = "Merc"
        '
        'TextBMerc
        '
        Me.TextBMerc.Location = New System.Drawing.Point(12, 68)
        Me.TextBMerc.Name = "TextBMerc"
        Me.TextBMerc.Size = New System.Drawing.Size(32, 20)
        Me.TextBMerc.TabIndex = 5
        Me.TextBMerc.Text = "0"
        Me.TextBMerc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(50, 45)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(32, 13)
        Me.Label62.TabIndex = 4
        Me.Label62.Text = "Anag"
        '
        'TextBAnag
        '
        Me.TextBAnag.Location = New System.Drawing.Point(12, 42)
        Me.TextBAnag.Name = "TextBAnag"
        Me.TextBAnag.Size = New System.Drawing.Size(32, 20)
        Me.TextBAnag.TabIndex = 3
        Me.TextBAnag.Text = "0"
        Me.TextBAnag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(136, 11)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(31, 13)
        Me.Label61.TabIndex = 2
        Me.Label61.Text = "Total"
        '
        'TextBTotal
        '
        Me.TextBTotal.Location = New System.Drawing.Point(98, 8)
        Me.TextBTotal.Name = "TextBTotal"
        Me.TextBTotal.Size = New System.Drawing.Size(32, 20)
        Me.TextBTotal.TabIndex = 1
        Me.TextBTotal.Text = "0"
        Me.TextBTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(9, 11)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(57, 13)
        Me.Label60.TabIndex = 0
        Me.Label60.Text = "Supervisor"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(23, 462)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(53, 13)
        Me.Label42.TabIndex = 216
        Me.Label42.Text = "Permesso"
        Me.Label42.Visible = False
        '
        'TextBoxPermesso
        '
        Me.TextBoxPermesso.Location = New System.Drawing.Point(82, 459)
        Me.TextBoxPermesso.Name = "TextBoxPermesso"
        Me.TextBoxPermesso.Size = New System.Drawing.Size(13, 20)
        Me.TextBoxPermesso.TabIndex = 215
        Me.TextBoxPermesso.Text = "1"
        Me.TextBoxPermesso.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(620, 52)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(52, 13)
        Me.Label31.TabIndex = 218
        Me.Label31.Text = "SERIALC"
        Me.Label31.Visible = False
        '
        'SERIALC
        '
        Me.SERIALC.Location = New System.Drawing.Point(623, 68)
        Me.SERIALC.Name = "SERIALC"
        Me.SERIALC.Size = New System.Drawing.Size(100, 20)
        Me.SERIALC.TabIndex = 217
        Me.SERIALC.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(13, 133)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(60, 13)
        Me.Label39.TabIndex = 221
        Me.Label39.Text = "N TEL Tec"
        Me.Label39.Visible = False
        '
        'TextBoxTelTec
        '
        Me.TextBoxTelTec.Location = New System.Drawing.Point(79, 130)
        Me.TextBoxTelTec.Name = "TextBoxTelTec"
        Me.TextBoxTelTec.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxTelTec.TabIndex = 220
        Me.TextBoxTelTec.Visible = False
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(140, 409)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(49, 13)
        Me.Label58.TabIndex = 244
        Me.Label58.Text = "iAccount"
        Me.Label58.Visible = False
        '
        'TextBoxiAccount
        '
        Me.TextBoxiAccount.Location = New System.Drawing.Point(195, 406)
        Me.TextBoxiAccount.Name = "TextBoxiAccount"
        Me.TextBoxiAccount.Size = New System.Drawing.Size(22, 20)
        Me.TextBoxiAccount.TabIndex = 243
        Me.TextBoxiAccount.Text = "0"
        Me.TextBoxiAccount.Visible = False
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(133, 383)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(56, 13)
        Me.Label57.TabIndex = 242
        Me.Label57.Text = "iPreventivi"
        Me.Label57.Visible = False
        '
        'TextBoxiPreventivi
        '
        Me.TextBoxiPreventivi.Location = New System.Drawing.Point(195, 380)
        Me.TextBoxiPreventivi.Name = "TextBoxiPreventivi"
        Me.TextBoxiPreventivi.Size = New System.Drawing.Size(22, 20)
        Me.TextBoxiPreventivi.TabIndex = 241
        Me.TextBoxiPreventivi.Text = "0"
        Me.TextBoxiPreventivi.Visible = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(121, 357)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(68, 13)
        Me.Label56.TabIndex = 240
        Me.Label56.Text = "iScadenzario"
        Me.Label56.Visible = False
        '
        'TextBoxiScadenzario
        '
        Me.TextBoxiScadenzario.Location = New System.Drawing.Point(195, 354)
        Me.TextBoxiScadenzario.Name = "TextBoxiScadenzario"
        Me.TextBoxiScadenzario.Size = New System.Drawing.Size(22, 20)
        Me.TextBoxiScadenzario.TabIndex = 239
        Me.TextBoxiScadenzario.Text = "0"
        Me.TextBoxiScadenzario.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(26, 409)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(58, 13)
        Me.Label55.TabIndex = 238
        Me.Label55.Text = "iContabilità"
        Me.Label55.Visible = False
        '
        'TextBoxiContabilità
        '
        Me.TextBoxiContabilità.Location = New System.Drawing.Point(89, 406)
        Me.TextBoxiContabilità.Name = "TextBoxiContabilità"
        Me.TextBoxiContabilità.Size = New System.Drawing.Size(22, 20)
        Me.TextBoxiContabilità.TabIndex = 237
        Me.TextBoxiContabilità.Text = "0"
        Me.TextBoxiContabilità.Visible = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(45, 383)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(39, 13)
        Me.Label54.TabIndex = 236
        Me.Label54.Text = "iMerce"
        Me.Label54.Visible = False
        '
        'TextBoxiMerce
        '
        Me.TextBoxiMerce.Location = New System.Drawing.Point(89, 380)
        Me.TextBoxiMerce.Name = "TextBoxiMerce"
        Me.TextBoxiMerce.Size = New System.Drawing.Size(22, 20)
        Me.TextBoxiMerce.TabIndex = 235
        Me.TextBoxiMerce.Text = "0"
        Me.TextBoxiMerce.Visible = False
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(24, 357)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(60, 13)
        Me.Label53.TabIndex = 234
        Me.Label53.Text = "iAnagrafica"
        Me.Label53.Visible = False
        '
        'TextBoxiAnagrafica
        '
        Me.TextBoxiAnagrafica.Location = New System.Drawing.Point(89, 354)
        Me.TextBoxiAnagrafica.Name = "TextBoxiAnagrafica"
        Me.TextBoxiAnagrafica.Size = New System.Drawing.Size(22, 20)
        Me.TextBoxiAnagrafica.TabIndex = 233
        Me.TextBoxiAnagrafica.Text = "0"
        Me.TextBoxiAnagrafica.Visible = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(41, 231)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(43, 13)
        Me.Label52.TabIndex = 232
        Me.Label52.Text = "iSystem"
        Me.Label52.Visible = False
        '
        'TextBoxiSystem
        '
        Me.TextBoxiSystem.Location = New System.Drawing.Point(89, 227)
        Me.TextBoxiSystem.Name = "TextBoxiSystem"
        Me.TextBoxiSystem.Size = New System.Drawing.Size(22, 20)
        Me.TextBoxiSystem.TabIndex = 231
        Me.TextBoxiSystem.Text = "0"
        Me.TextBoxiSystem.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(30, 334)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(53, 13)
        Me.Label48.TabIndex = 230
        Me.Label48.Text = "Password"
        Me.Label48.Visible = False
        '
        'TextBoxiPassword
        '
        Me.TextBoxiPassword.Location = New System.Drawing.Point(89, 331)
        Me.TextBoxiPassword.Name = "TextBoxiPassword"
        Me.TextBoxiPassword.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxiPassword.TabIndex = 229
        Me.TextBoxiPassword.Visible = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(54, 308)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(29, 13)
        Me.Label49.TabIndex = 228
        Me.Label49.Text = "User"
        Me.Label49.Visible = False
        '
        'TextBoxiUser
        '
        Me.TextBoxiUser.Location = New System.Drawing.Point(89, 305)
        Me.TextBoxiUser.Name = "TextBoxiUser"
        Me.TextBoxiUser.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxiUser.TabIndex = 227
        Me.TextBoxiUser.Visible = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(30, 282)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(53, 13)
        Me.Label50.TabIndex = 226
        Me.Label50.Text = "Database"
        Me.Label50.Visible = False
        '
        'TextBoxiDatabase
        '
        Me.TextBoxiDatabase.Location = New System.Drawing.Point(89, 279)
        Me.TextBoxiDatabase.Name = "TextBoxiDatabase"
        Me.TextBoxiDatabase.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxiDatabase.TabIndex = 225
        Me.TextBoxiDatabase.Visible = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(39, 256)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(45, 13)
        Me.Label51.TabIndex = 224
        Me.Label51.Text = "Indirizzo"
        Me.Label51.Visible = False
        '
        'TextBoxiIndirizzo
        '
        Me.TextBoxiIndirizzo.Location = New System.Drawing.Point(89, 253)
        Me.TextBoxiIndirizzo.Name = "TextBoxiIndirizzo"
        Me.TextBoxiIndirizzo.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxiIndirizzo.TabIndex = 223
        Me.TextBoxiIndirizzo.Visible = False
        '
        'Principale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1264, 732)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.TextBoxiAccount)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.TextBoxiPreventivi)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.TextBoxiScadenzario)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.TextBoxiContabilità)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.TextBoxiMerce)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.TextBoxiAnagrafica)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.TextBoxiSystem)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.TextBoxiPassword)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.TextBoxiUser)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.TextBoxiDatabase)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.TextBoxiIndirizzo)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.TextBoxTelTec)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.SERIALC)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.TextBoxPermesso)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.EscluseFatture)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "Principale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "TORVALIO Licenze"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
