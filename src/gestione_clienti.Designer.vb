<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gestione_clienti
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gestione_clienti))
        Me.DataGridViewClients = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSalvaClienti = New System.Windows.Forms.Button()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.btnAddClients = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextNome = New System.Windows.Forms.TextBox()
        Me.TextCognome = New System.Windows.Forms.TextBox()
        Me.TextTelefono = New System.Windows.Forms.TextBox()
        Me.TextCitta = New System.Windows.Forms.TextBox()
        Me.TextEmail = New System.Windows.Forms.TextBox()
        Me.TextDataNascita = New System.Windows.Forms.TextBox()
        Me.TextAltezza = New System.Windows.Forms.TextBox()
        Me.TextPeso = New System.Windows.Forms.TextBox()
        Me.TextPunteggio = New System.Windows.Forms.TextBox()
        Me.TextNoteMediche = New System.Windows.Forms.TextBox()
        CType(Me.DataGridViewClients, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewClients
        '
        Me.DataGridViewClients.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewClients.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridViewClients.Location = New System.Drawing.Point(0, 141)
        Me.DataGridViewClients.Name = "DataGridViewClients"
        Me.DataGridViewClients.Size = New System.Drawing.Size(1375, 411)
        Me.DataGridViewClients.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSalvaClienti)
        Me.GroupBox1.Controls.Add(Me.btnAggiorna)
        Me.GroupBox1.Controls.Add(Me.btnAddClients)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TextNome)
        Me.GroupBox1.Controls.Add(Me.TextCognome)
        Me.GroupBox1.Controls.Add(Me.TextTelefono)
        Me.GroupBox1.Controls.Add(Me.TextCitta)
        Me.GroupBox1.Controls.Add(Me.TextEmail)
        Me.GroupBox1.Controls.Add(Me.TextDataNascita)
        Me.GroupBox1.Controls.Add(Me.TextAltezza)
        Me.GroupBox1.Controls.Add(Me.TextPeso)
        Me.GroupBox1.Controls.Add(Me.TextPunteggio)
        Me.GroupBox1.Controls.Add(Me.TextNoteMediche)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1346, 134)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Gestisci Clienti"
        '
        'btnSalvaClienti
        '
        Me.btnSalvaClienti.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSalvaClienti.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalvaClienti.Location = New System.Drawing.Point(1223, 90)
        Me.btnSalvaClienti.Name = "btnSalvaClienti"
        Me.btnSalvaClienti.Size = New System.Drawing.Size(117, 37)
        Me.btnSalvaClienti.TabIndex = 22
        Me.btnSalvaClienti.Text = "Salva Tutto"
        Me.btnSalvaClienti.UseVisualStyleBackColor = True
        '
        'btnAggiorna
        '
        Me.btnAggiorna.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAggiorna.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiorna.Location = New System.Drawing.Point(1223, 51)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(117, 37)
        Me.btnAggiorna.TabIndex = 21
        Me.btnAggiorna.Text = "Aggiorna"
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'btnAddClients
        '
        Me.btnAddClients.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddClients.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddClients.Location = New System.Drawing.Point(1223, 12)
        Me.btnAddClients.Name = "btnAddClients"
        Me.btnAddClients.Size = New System.Drawing.Size(117, 37)
        Me.btnAddClients.TabIndex = 20
        Me.btnAddClients.Text = "Aggiungi"
        Me.btnAddClients.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Nome"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(176, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Cognome"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(344, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Telefono"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(512, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Città"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(680, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Email"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Data di Nascita"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(176, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Altezza"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(344, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Peso"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(512, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Punteggio"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(849, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Note Mediche"
        '
        'TextNome
        '
        Me.TextNome.Location = New System.Drawing.Point(7, 43)
        Me.TextNome.Name = "TextNome"
        Me.TextNome.Size = New System.Drawing.Size(160, 23)
        Me.TextNome.TabIndex = 0
        '
        'TextCognome
        '
        Me.TextCognome.Location = New System.Drawing.Point(175, 43)
        Me.TextCognome.Name = "TextCognome"
        Me.TextCognome.Size = New System.Drawing.Size(160, 23)
        Me.TextCognome.TabIndex = 1
        '
        'TextTelefono
        '
        Me.TextTelefono.Location = New System.Drawing.Point(343, 43)
        Me.TextTelefono.Name = "TextTelefono"
        Me.TextTelefono.Size = New System.Drawing.Size(160, 23)
        Me.TextTelefono.TabIndex = 2
        '
        'TextCitta
        '
        Me.TextCitta.Location = New System.Drawing.Point(511, 43)
        Me.TextCitta.Name = "TextCitta"
        Me.TextCitta.Size = New System.Drawing.Size(160, 23)
        Me.TextCitta.TabIndex = 3
        '
        'TextEmail
        '
        Me.TextEmail.Location = New System.Drawing.Point(679, 43)
        Me.TextEmail.Name = "TextEmail"
        Me.TextEmail.Size = New System.Drawing.Size(160, 23)
        Me.TextEmail.TabIndex = 4
        '
        'TextDataNascita
        '
        Me.TextDataNascita.Location = New System.Drawing.Point(7, 93)
        Me.TextDataNascita.Name = "TextDataNascita"
        Me.TextDataNascita.Size = New System.Drawing.Size(160, 23)
        Me.TextDataNascita.TabIndex = 5
        '
        'TextAltezza
        '
        Me.TextAltezza.Location = New System.Drawing.Point(175, 93)
        Me.TextAltezza.Name = "TextAltezza"
        Me.TextAltezza.Size = New System.Drawing.Size(160, 23)
        Me.TextAltezza.TabIndex = 6
        '
        'TextPeso
        '
        Me.TextPeso.Location = New System.Drawing.Point(343, 93)
        Me.TextPeso.Name = "TextPeso"
        Me.TextPeso.Size = New System.Drawing.Size(160, 23)
        Me.TextPeso.TabIndex = 7
        '
        'TextPunteggio
        '
        Me.TextPunteggio.Location = New System.Drawing.Point(511, 93)
        Me.TextPunteggio.Name = "TextPunteggio"
        Me.TextPunteggio.Size = New System.Drawing.Size(160, 23)
        Me.TextPunteggio.TabIndex = 8
        '
        'TextNoteMediche
        '
        Me.TextNoteMediche.Location = New System.Drawing.Point(852, 43)
        Me.TextNoteMediche.Multiline = True
        Me.TextNoteMediche.Name = "TextNoteMediche"
        Me.TextNoteMediche.Size = New System.Drawing.Size(332, 73)
        Me.TextNoteMediche.TabIndex = 9
        '
        'gestione_clienti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Plum
        Me.ClientSize = New System.Drawing.Size(1375, 552)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DataGridViewClients)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Candara Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "gestione_clienti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Clienti"
        CType(Me.DataGridViewClients, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridViewClients As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSalvaClienti As System.Windows.Forms.Button
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents btnAddClients As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextNome As System.Windows.Forms.TextBox
    Friend WithEvents TextCognome As System.Windows.Forms.TextBox
    Friend WithEvents TextTelefono As System.Windows.Forms.TextBox
    Friend WithEvents TextCitta As System.Windows.Forms.TextBox
    Friend WithEvents TextEmail As System.Windows.Forms.TextBox
    Friend WithEvents TextDataNascita As System.Windows.Forms.TextBox
    Friend WithEvents TextAltezza As System.Windows.Forms.TextBox
    Friend WithEvents TextPeso As System.Windows.Forms.TextBox
    Friend WithEvents TextPunteggio As System.Windows.Forms.TextBox
    Friend WithEvents TextNoteMediche As System.Windows.Forms.TextBox

End Class
