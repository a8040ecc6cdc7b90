<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.AnagraficheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DipendentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrattamentiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PacchettiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CabineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SetupAttivitàToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgendaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AppuntamentiSettimanaliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaMensileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.RicercaPerDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VenditeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrazioneVenditaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestioneVenditeProdottiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.IncassiSettimanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncassiSettimanaProdottiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncassiMeseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatisticheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VenditePerClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CompleanniClientiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtentiMiglioriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Silver3050ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Gold5175ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Diamond100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.btnBirthdays = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnagraficheToolStripMenuItem, Me.AgendaToolStripMenuItem, Me.VenditeToolStripMenuItem, Me.StatisticheToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1444, 26)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'AnagraficheToolStripMenuItem
        '
        Me.AnagraficheToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientiToolStripMenuItem, Me.DipendentiToolStripMenuItem, Me.TrattamentiToolStripMenuItem1, Me.PacchettiToolStripMenuItem1, Me.CabineToolStripMenuItem, Me.ToolStripSeparator3, Me.SetupAttivitàToolStripMenuItem})
        Me.AnagraficheToolStripMenuItem.Name = "AnagraficheToolStripMenuItem"
        Me.AnagraficheToolStripMenuItem.Size = New System.Drawing.Size(95, 22)
        Me.AnagraficheToolStripMenuItem.Text = "Anagrafiche"
        '
        'ClientiToolStripMenuItem
        '
        Me.ClientiToolStripMenuItem.Name = "ClientiToolStripMenuItem"
        Me.ClientiToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ClientiToolStripMenuItem.Text = "Clienti"
        '
        'DipendentiToolStripMenuItem
        '
        Me.DipendentiToolStripMenuItem.Name = "DipendentiToolStripMenuItem"
        Me.DipendentiToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.DipendentiToolStripMenuItem.Text = "Dipendenti"
        '
        'TrattamentiToolStripMenuItem1
        '
        Me.TrattamentiToolStripMenuItem1.Name = "TrattamentiToolStripMenuItem1"
        Me.TrattamentiToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.TrattamentiToolStripMenuItem1.Text = "Trattamenti"
        '
        'PacchettiToolStripMenuItem1
        '
        Me.PacchettiToolStripMenuItem1.Name = "PacchettiToolStripMenuItem1"
        Me.PacchettiToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.PacchettiToolStripMenuItem1.Text = "Pacchetti"
        '
        'CabineToolStripMenuItem
        '
        Me.CabineToolStripMenuItem.Name = "CabineToolStripMenuItem"
        Me.CabineToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.CabineToolStripMenuItem.Text = "Cabine"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(156, 6)
        '
        'SetupAttivitàToolStripMenuItem
        '
        Me.SetupAttivitàToolStripMenuItem.Name = "SetupAttivitàToolStripMenuItem"
        Me.SetupAttivitàToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.SetupAttivitàToolStripMenuItem.Text = "Setup Attività"
        '
        'AgendaToolStripMenuItem
        '
        Me.AgendaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AppuntamentiSettimanaliToolStripMenuItem, Me.VistaMensileToolStripMenuItem, Me.ToolStripSeparator1, Me.RicercaPerDataToolStripMenuItem})
        Me.AgendaToolStripMenuItem.Name = "AgendaToolStripMenuItem"
        Me.AgendaToolStripMenuItem.Size = New System.Drawing.Size(68, 22)
        Me.AgendaToolStripMenuItem.Text = "Agenda"
        '
        'AppuntamentiSettimanaliToolStripMenuItem
        '
        Me.AppuntamentiSettimanaliToolStripMenuItem.Name = "AppuntamentiSettimanaliToolStripMenuItem"
        Me.AppuntamentiSettimanaliToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AppuntamentiSettimanaliToolStripMenuItem.Text = "Vista settimanale"
        '
        'VistaMensileToolStripMenuItem
        '
        Me.VistaMensileToolStripMenuItem.Name = "VistaMensileToolStripMenuItem"
        Me.VistaMensileToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.VistaMensileToolStripMenuItem.Text = "Vista mensile"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(177, 6)
        '
        'RicercaPerDataToolStripMenuItem
        '
        Me.RicercaPerDataToolStripMenuItem.Enabled = False
        Me.RicercaPerDataToolStripMenuItem.Name = "RicercaPerDataToolStripMenuItem"
        Me.RicercaPerDataToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.RicercaPerDataToolStripMenuItem.Text = "Ricerca per data"
        '
        'VenditeToolStripMenuItem
        '
        Me.VenditeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegistrazioneVenditaToolStripMenuItem, Me.GestioneVenditeProdottiToolStripMenuItem, Me.ToolStripSeparator2, Me.IncassiSettimanaToolStripMenuItem, Me.IncassiSettimanaProdottiToolStripMenuItem, Me.IncassiMeseToolStripMenuItem})
        Me.VenditeToolStripMenuItem.Name = "VenditeToolStripMenuItem"
        Me.VenditeToolStripMenuItem.Size = New System.Drawing.Size(68, 22)
        Me.VenditeToolStripMenuItem.Text = "Vendite"
        '
        'RegistrazioneVenditaToolStripMenuItem
        '
        Me.RegistrazioneVenditaToolStripMenuItem.Name = "RegistrazioneVenditaToolStripMenuItem"
        Me.RegistrazioneVenditaToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.RegistrazioneVenditaToolStripMenuItem.Text = "Gestione Vendite Servizi"
        '
        'GestioneVenditeProdottiToolStripMenuItem
        '
        Me.GestioneVenditeProdottiToolStripMenuItem.Name = "GestioneVenditeProdottiToolStripMenuItem"
        Me.GestioneVenditeProdottiToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.GestioneVenditeProdottiToolStripMenuItem.Text = "Gestione Vendite Prodotti"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(232, 6)
        '
        'IncassiSettimanaToolStripMenuItem
        '
        Me.IncassiSettimanaToolStripMenuItem.Name = "IncassiSettimanaToolStripMenuItem"
        Me.IncassiSettimanaToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.IncassiSettimanaToolStripMenuItem.Text = "Incassi Settimana Servizi"
        '
        'IncassiSettimanaProdottiToolStripMenuItem
        '
        Me.IncassiSettimanaProdottiToolStripMenuItem.Name = "IncassiSettimanaProdottiToolStripMenuItem"
        Me.IncassiSettimanaProdottiToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.IncassiSettimanaProdottiToolStripMenuItem.Text = "Incassi Settimana Prodotti"
        '
        'IncassiMeseToolStripMenuItem
        '
        Me.IncassiMeseToolStripMenuItem.Name = "IncassiMeseToolStripMenuItem"
        Me.IncassiMeseToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.IncassiMeseToolStripMenuItem.Text = "Incassi Mese"
        '
        'StatisticheToolStripMenuItem
        '
        Me.StatisticheToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VenditePerClienteToolStripMenuItem, Me.ToolStripSeparator4, Me.CompleanniClientiToolStripMenuItem, Me.UtentiMiglioriToolStripMenuItem})
        Me.StatisticheToolStripMenuItem.Name = "StatisticheToolStripMenuItem"
        Me.StatisticheToolStripMenuItem.Size = New System.Drawing.Size(84, 22)
        Me.StatisticheToolStripMenuItem.Text = "Statistiche"
        '
        'VenditePerClienteToolStripMenuItem
        '
        Me.VenditePerClienteToolStripMenuItem.Name = "VenditePerClienteToolStripMenuItem"
        Me.VenditePerClienteToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.VenditePerClienteToolStripMenuItem.Text = "Vendite"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(187, 6)
        '
        'CompleanniClientiToolStripMenuItem
        '
        Me.CompleanniClientiToolStripMenuItem.Name = "CompleanniClientiToolStripMenuItem"
        Me.CompleanniClientiToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.CompleanniClientiToolStripMenuItem.Text = "Compleanni Clienti"
        '
        'UtentiMiglioriToolStripMenuItem
        '
        Me.UtentiMiglioriToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Silver3050ToolStripMenuItem, Me.Gold5175ToolStripMenuItem, Me.Diamond100ToolStripMenuItem})
        Me.UtentiMiglioriToolStripMenuItem.Name = "UtentiMiglioriToolStripMenuItem"
        Me.UtentiMiglioriToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.UtentiMiglioriToolStripMenuItem.Text = "Utenti migliori"
        '
        'Silver3050ToolStripMenuItem
        '
        Me.Silver3050ToolStripMenuItem.Name = "Silver3050ToolStripMenuItem"
        Me.Silver3050ToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.Silver3050ToolStripMenuItem.Text = "Silver (30-50)"
        '
        'Gold5175ToolStripMenuItem
        '
        Me.Gold5175ToolStripMenuItem.Name = "Gold5175ToolStripMenuItem"
        Me.Gold5175ToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.Gold5175ToolStripMenuItem.Text = "Gold (51-75)"
        '
        'Diamond100ToolStripMenuItem
        '
        Me.Diamond100ToolStripMenuItem.Name = "Diamond100ToolStripMenuItem"
        Me.Diamond100ToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.Diamond100ToolStripMenuItem.Text = "Diamond (76+)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Violet
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1444, 169)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Scorciatorie"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Plum
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button7.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button7.Location = New System.Drawing.Point(1008, 25)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(222, 130)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "Incassi Settimana Prodotti"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Plum
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(586, 25)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(188, 130)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "Vendite Prodotti"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Plum
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(1236, 25)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(188, 130)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "Statistiche Vendite"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Plum
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(198, 25)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(188, 130)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Gestione Clienti"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Plum
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button5.Location = New System.Drawing.Point(780, 25)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(222, 130)
        Me.Button5.TabIndex = 3
        Me.Button5.Text = "Incassi Settimana Servizi"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Plum
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.Location = New System.Drawing.Point(392, 25)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(188, 130)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "Vendite Servizi"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Plum
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(6, 25)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(188, 130)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Agenda Settimanale"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 26)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1444, 695)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button10.Font = New System.Drawing.Font("Candara", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button10.Location = New System.Drawing.Point(565, 22)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(160, 55)
        Me.Button10.TabIndex = 6
        Me.Button10.Text = "Clienti Silver"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button9.Font = New System.Drawing.Font("Candara", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(955, 22)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(160, 55)
        Me.Button9.TabIndex = 5
        Me.Button9.Text = "Clienti Diamond"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button8.Font = New System.Drawing.Font("Candara", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.Location = New System.Drawing.Point(760, 22)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(160, 55)
        Me.Button8.TabIndex = 4
        Me.Button8.Text = "Clienti Gold"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button8.UseVisualStyleBackColor = True
        '
        'ListView2
        '
        Me.ListView2.BackColor = System.Drawing.Color.Plum
        Me.ListView2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView2.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView2.Location = New System.Drawing.Point(565, 83)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(550, 167)
        Me.ListView2.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView2.TabIndex = 3
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.SmallIcon
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.Plum
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.Location = New System.Drawing.Point(6, 83)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(553, 167)
        Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView1.TabIndex = 2
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.SmallIcon
        '
        'btnBirthdays
        '
        Me.btnBirthdays.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnBirthdays.Font = New System.Drawing.Font("Candara", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBirthdays.Image = CType(resources.GetObject("btnBirthdays.Image"), System.Drawing.Image)
        Me.btnBirthdays.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBirthdays.Location = New System.Drawing.Point(6, 22)
        Me.btnBirthdays.Name = "btnBirthdays"
        Me.btnBirthdays.Size = New System.Drawing.Size(144, 55)
        Me.btnBirthdays.TabIndex = 1
        Me.btnBirthdays.Text = "Compleanni"
        Me.btnBirthdays.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBirthdays.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Violet
        Me.GroupBox2.Controls.Add(Me.Button12)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Button11)
        Me.GroupBox2.Controls.Add(Me.Button10)
        Me.GroupBox2.Controls.Add(Me.ListView1)
        Me.GroupBox2.Controls.Add(Me.Button9)
        Me.GroupBox2.Controls.Add(Me.btnBirthdays)
        Me.GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Controls.Add(Me.ListView2)
        Me.GroupBox2.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 459)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1444, 262)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Strumenti"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(156, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(319, 19)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Mostra i compleanni dei prossimi 7 giorni"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Plum
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button11.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(1328, 83)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(96, 167)
        Me.Button11.TabIndex = 8
        Me.Button11.Text = "OpenAI Chatbot"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Plum
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button12.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(1226, 83)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(96, 167)
        Me.Button12.TabIndex = 10
        Me.Button12.Text = "Kanban"
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button12.UseVisualStyleBackColor = False
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Plum
        Me.ClientSize = New System.Drawing.Size(1444, 721)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Candara Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestionale Beauty 2K"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents AnagraficheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgendaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AppuntamentiSettimanaliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistaMensileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CabineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DipendentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RicercaPerDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatisticheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VenditePerClienteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VenditeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistrazioneVenditaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TrattamentiToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PacchettiToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents IncassiSettimanaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncassiMeseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SetupAttivitàToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GestioneVenditeProdottiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents IncassiSettimanaProdottiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompleanniClientiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents btnBirthdays As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UtentiMiglioriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Silver3050ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Gold5175ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Diamond100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button

End Class
