<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gestione_Pacchetti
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gestione_Pacchetti))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextPunti = New System.Windows.Forms.TextBox()
        Me.btnSalvaPacchetti = New System.Windows.Forms.Button()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAddUpdatePackages = New System.Windows.Forms.Button()
        Me.TextNote = New System.Windows.Forms.TextBox()
        Me.TextPrezzo = New System.Windows.Forms.TextBox()
        Me.TextSedute = New System.Windows.Forms.TextBox()
        Me.TextNome = New System.Windows.Forms.TextBox()
        Me.DataGridViewPackages = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridViewPackages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextPunti)
        Me.GroupBox1.Controls.Add(Me.btnSalvaPacchetti)
        Me.GroupBox1.Controls.Add(Me.btnAggiorna)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnAddUpdatePackages)
        Me.GroupBox1.Controls.Add(Me.TextNote)
        Me.GroupBox1.Controls.Add(Me.TextPrezzo)
        Me.GroupBox1.Controls.Add(Me.TextSedute)
        Me.GroupBox1.Controls.Add(Me.TextNome)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1346, 134)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Gestisci Pacchetti"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(636, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 18)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Punti"
        '
        'TextPunti
        '
        Me.TextPunti.Location = New System.Drawing.Point(638, 93)
        Me.TextPunti.Name = "TextPunti"
        Me.TextPunti.Size = New System.Drawing.Size(201, 23)
        Me.TextPunti.TabIndex = 21
        '
        'btnSalvaPacchetti
        '
        Me.btnSalvaPacchetti.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSalvaPacchetti.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalvaPacchetti.Location = New System.Drawing.Point(1223, 90)
        Me.btnSalvaPacchetti.Name = "btnSalvaPacchetti"
        Me.btnSalvaPacchetti.Size = New System.Drawing.Size(117, 37)
        Me.btnSalvaPacchetti.TabIndex = 20
        Me.btnSalvaPacchetti.Text = "Salva Tutto"
        Me.btnSalvaPacchetti.UseVisualStyleBackColor = True
        '
        'btnAggiorna
        '
        Me.btnAggiorna.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAggiorna.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiorna.Location = New System.Drawing.Point(1223, 51)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(117, 37)
        Me.btnAggiorna.TabIndex = 19
        Me.btnAggiorna.Text = "Aggiorna"
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(849, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 18)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Note"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(427, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 18)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Prezzo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(215, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 18)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Numero Sedute"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 18)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Nome Pacchetto"
        '
        'btnAddUpdatePackages
        '
        Me.btnAddUpdatePackages.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddUpdatePackages.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddUpdatePackages.Location = New System.Drawing.Point(1223, 12)
        Me.btnAddUpdatePackages.Name = "btnAddUpdatePackages"
        Me.btnAddUpdatePackages.Size = New System.Drawing.Size(117, 37)
        Me.btnAddUpdatePackages.TabIndex = 9
        Me.btnAddUpdatePackages.Text = "Aggiungi"
        Me.btnAddUpdatePackages.UseVisualStyleBackColor = True
        '
        'TextNote
        '
        Me.TextNote.Location = New System.Drawing.Point(852, 43)
        Me.TextNote.Multiline = True
        Me.TextNote.Name = "TextNote"
        Me.TextNote.Size = New System.Drawing.Size(332, 73)
        Me.TextNote.TabIndex = 8
        '
        'TextPrezzo
        '
        Me.TextPrezzo.Location = New System.Drawing.Point(429, 93)
        Me.TextPrezzo.Name = "TextPrezzo"
        Me.TextPrezzo.Size = New System.Drawing.Size(201, 23)
        Me.TextPrezzo.TabIndex = 2
        '
        'TextSedute
        '
        Me.TextSedute.Location = New System.Drawing.Point(218, 93)
        Me.TextSedute.Name = "TextSedute"
        Me.TextSedute.Size = New System.Drawing.Size(201, 23)
        Me.TextSedute.TabIndex = 1
        '
        'TextNome
        '
        Me.TextNome.Location = New System.Drawing.Point(7, 93)
        Me.TextNome.Name = "TextNome"
        Me.TextNome.Size = New System.Drawing.Size(201, 23)
        Me.TextNome.TabIndex = 0
        '
        'DataGridViewPackages
        '
        Me.DataGridViewPackages.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewPackages.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridViewPackages.Location = New System.Drawing.Point(0, 147)
        Me.DataGridViewPackages.Name = "DataGridViewPackages"
        Me.DataGridViewPackages.Size = New System.Drawing.Size(1375, 420)
        Me.DataGridViewPackages.TabIndex = 5
        '
        'gestione_Pacchetti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Plum
        Me.ClientSize = New System.Drawing.Size(1375, 567)
        Me.Controls.Add(Me.DataGridViewPackages)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Candara Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "gestione_Pacchetti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Pacchetti"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridViewPackages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSalvaPacchetti As System.Windows.Forms.Button
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAddUpdatePackages As System.Windows.Forms.Button
    Friend WithEvents TextNote As System.Windows.Forms.TextBox
    Friend WithEvents TextPrezzo As System.Windows.Forms.TextBox
    Friend WithEvents TextSedute As System.Windows.Forms.TextBox
    Friend WithEvents TextNome As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewPackages As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextPunti As System.Windows.Forms.TextBox
End Class
