<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gestione_Vendite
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gestione_Vendite))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnRegistra = New System.Windows.Forms.Button()
        Me.TextNote = New System.Windows.Forms.TextBox()
        Me.TextTotale = New System.Windows.Forms.TextBox()
        Me.TextPunti = New System.Windows.Forms.TextBox()
        Me.TextMetodo = New System.Windows.Forms.TextBox()
        Me.ComboBoxCliente = New System.Windows.Forms.ComboBox()
        Me.ComboBoxTrattamento = New System.Windows.Forms.ComboBox()
        Me.ComboBoxPacchetto = New System.Windows.Forms.ComboBox()
        Me.ComboBoxOperatrice = New System.Windows.Forms.ComboBox()
        Me.DataGridViewVendite = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridViewVendite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.btnRegistra)
        Me.GroupBox1.Controls.Add(Me.TextNote)
        Me.GroupBox1.Controls.Add(Me.TextTotale)
        Me.GroupBox1.Controls.Add(Me.TextPunti)
        Me.GroupBox1.Controls.Add(Me.TextMetodo)
        Me.GroupBox1.Controls.Add(Me.ComboBoxCliente)
        Me.GroupBox1.Controls.Add(Me.ComboBoxTrattamento)
        Me.GroupBox1.Controls.Add(Me.ComboBoxPacchetto)
        Me.GroupBox1.Controls.Add(Me.ComboBoxOperatrice)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1346, 134)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Registra Vendita"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 18)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Cliente"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(215, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 18)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Trattamento"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(427, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 18)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Pacchetto"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(636, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 18)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Operatrice"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 18)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Totale"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(215, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 18)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Punti"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(427, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 18)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Metodo"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(849, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 18)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Note"
        '
        'btnRegistra
        '
        Me.btnRegistra.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRegistra.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegistra.Location = New System.Drawing.Point(1203, 12)
        Me.btnRegistra.Name = "btnRegistra"
        Me.btnRegistra.Size = New System.Drawing.Size(137, 37)
        Me.btnRegistra.TabIndex = 8
        Me.btnRegistra.Text = "Registra Vendita"
        Me.btnRegistra.UseVisualStyleBackColor = True
        '
        'TextNote
        '
        Me.TextNote.Location = New System.Drawing.Point(852, 43)
        Me.TextNote.Multiline = True
        Me.TextNote.Name = "TextNote"
        Me.TextNote.Size = New System.Drawing.Size(332, 73)
        Me.TextNote.TabIndex = 7
        '
        'TextMetodo
        '
        Me.TextMetodo.Location = New System.Drawing.Point(429, 93)
        Me.TextMetodo.Name = "TextMetodo"
        Me.TextMetodo.Size = New System.Drawing.Size(201, 23)
        Me.TextMetodo.TabIndex = 6
        '
        'TextPunti
        '
        Me.TextPunti.Location = New System.Drawing.Point(218, 93)
        Me.TextPunti.Name = "TextPunti"
        Me.TextPunti.Size = New System.Drawing.Size(201, 23)
        Me.TextPunti.TabIndex = 5
        '
        'TextTotale
        '
        Me.TextTotale.Location = New System.Drawing.Point(7, 93)
        Me.TextTotale.Name = "TextTotale"
        Me.TextTotale.Size = New System.Drawing.Size(201, 23)
        Me.TextTotale.TabIndex = 4
        '
        'ComboBoxOperatrice
        '
        Me.ComboBoxOperatrice.FormattingEnabled = True
        Me.ComboBoxOperatrice.Location = New System.Drawing.Point(640, 43)
        Me.ComboBoxOperatrice.Name = "ComboBoxOperatrice"
        Me.ComboBoxOperatrice.Size = New System.Drawing.Size(201, 23)
        Me.ComboBoxOperatrice.TabIndex = 3
        '
        'ComboBoxPacchetto
        '
        Me.ComboBoxPacchetto.FormattingEnabled = True
        Me.ComboBoxPacchetto.Location = New System.Drawing.Point(429, 43)
        Me.ComboBoxPacchetto.Name = "ComboBoxPacchetto"
        Me.ComboBoxPacchetto.Size = New System.Drawing.Size(201, 23)
        Me.ComboBoxPacchetto.TabIndex = 2
        '
        'ComboBoxTrattamento
        '
        Me.ComboBoxTrattamento.FormattingEnabled = True
        Me.ComboBoxTrattamento.Location = New System.Drawing.Point(218, 43)
        Me.ComboBoxTrattamento.Name = "ComboBoxTrattamento"
        Me.ComboBoxTrattamento.Size = New System.Drawing.Size(201, 23)
        Me.ComboBoxTrattamento.TabIndex = 1
        '
        'ComboBoxCliente
        '
        Me.ComboBoxCliente.FormattingEnabled = True
        Me.ComboBoxCliente.Location = New System.Drawing.Point(7, 43)
        Me.ComboBoxCliente.Name = "ComboBoxCliente"
        Me.ComboBoxCliente.Size = New System.Drawing.Size(201, 23)
        Me.ComboBoxCliente.TabIndex = 0
        '
        'DataGridViewVendite
        '
        Me.DataGridViewVendite.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewVendite.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridViewVendite.Location = New System.Drawing.Point(0, 147)
        Me.DataGridViewVendite.Name = "DataGridViewVendite"
        Me.DataGridViewVendite.Size = New System.Drawing.Size(1375, 420)
        Me.DataGridViewVendite.TabIndex = 1
        '
        'gestione_Vendite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Plum
        Me.ClientSize = New System.Drawing.Size(1375, 567)
        Me.Controls.Add(Me.DataGridViewVendite)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Candara Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "gestione_Vendite"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Vendite Servizi"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridViewVendite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnRegistra As System.Windows.Forms.Button
    Friend WithEvents TextNote As System.Windows.Forms.TextBox
    Friend WithEvents TextTotale As System.Windows.Forms.TextBox
    Friend WithEvents TextPunti As System.Windows.Forms.TextBox
    Friend WithEvents TextMetodo As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxCliente As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxTrattamento As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxPacchetto As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxOperatrice As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewVendite As System.Windows.Forms.DataGridView
End Class
