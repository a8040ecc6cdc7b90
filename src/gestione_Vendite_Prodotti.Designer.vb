<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gestione_Vendite_Prodotti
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gestione_Vendite_Prodotti))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxCliente = New System.Windows.Forms.ComboBox()
        Me.ComboBoxProdotto = New System.Windows.Forms.ComboBox()
        Me.ComboBoxOperatrice = New System.Windows.Forms.ComboBox()
        Me.TextTotale = New System.Windows.Forms.TextBox()
        Me.TextPunti = New System.Windows.Forms.TextBox()
        Me.TextMetodo = New System.Windows.Forms.TextBox()
        Me.TextNote = New System.Windows.Forms.TextBox()
        Me.btnRegistra = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DataGridViewVendite = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridViewVendite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBoxCliente)
        Me.GroupBox1.Controls.Add(Me.ComboBoxProdotto)
        Me.GroupBox1.Controls.Add(Me.ComboBoxOperatrice)
        Me.GroupBox1.Controls.Add(Me.TextTotale)
        Me.GroupBox1.Controls.Add(Me.TextPunti)
        Me.GroupBox1.Controls.Add(Me.TextMetodo)
        Me.GroupBox1.Controls.Add(Me.TextNote)
        Me.GroupBox1.Controls.Add(Me.btnRegistra)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1346, 134)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Registra Vendita Prodotto"
        '
        'ComboBoxCliente
        '
        Me.ComboBoxCliente.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxCliente.FormattingEnabled = True
        Me.ComboBoxCliente.Location = New System.Drawing.Point(7, 42)
        Me.ComboBoxCliente.Name = "ComboBoxCliente"
        Me.ComboBoxCliente.Size = New System.Drawing.Size(201, 26)
        Me.ComboBoxCliente.TabIndex = 0
        '
        'ComboBoxProdotto
        '
        Me.ComboBoxProdotto.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxProdotto.FormattingEnabled = True
        Me.ComboBoxProdotto.Location = New System.Drawing.Point(218, 42)
        Me.ComboBoxProdotto.Name = "ComboBoxProdotto"
        Me.ComboBoxProdotto.Size = New System.Drawing.Size(201, 26)
        Me.ComboBoxProdotto.TabIndex = 1
        '
        'ComboBoxOperatrice
        '
        Me.ComboBoxOperatrice.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxOperatrice.FormattingEnabled = True
        Me.ComboBoxOperatrice.Location = New System.Drawing.Point(429, 42)
        Me.ComboBoxOperatrice.Name = "ComboBoxOperatrice"
        Me.ComboBoxOperatrice.Size = New System.Drawing.Size(201, 26)
        Me.ComboBoxOperatrice.TabIndex = 2
        '
        'TextTotale
        '
        Me.TextTotale.Location = New System.Drawing.Point(7, 93)
        Me.TextTotale.Name = "TextTotale"
        Me.TextTotale.Size = New System.Drawing.Size(201, 23)
        Me.TextTotale.TabIndex = 3
        '
        'TextPunti
        '
        Me.TextPunti.Location = New System.Drawing.Point(218, 93)
        Me.TextPunti.Name = "TextPunti"
        Me.TextPunti.Size = New System.Drawing.Size(201, 23)
        Me.TextPunti.TabIndex = 4
        '
        'TextMetodo
        '
        Me.TextMetodo.Location = New System.Drawing.Point(429, 93)
        Me.TextMetodo.Name = "TextMetodo"
        Me.TextMetodo.Size = New System.Drawing.Size(201, 23)
        Me.TextMetodo.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 18)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Cliente"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(216, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 18)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Prodotto"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(427, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 18)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Operatrice"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 18)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Totale"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(216, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 18)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Punti"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(427, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 18)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Metodo"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(638, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 18)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Note"
        '
        'TextNote
        '
        Me.TextNote.Location = New System.Drawing.Point(640, 43)
        Me.TextNote.Multiline = True
        Me.TextNote.Name = "TextNote"
        Me.TextNote.Size = New System.Drawing.Size(332, 73)
        Me.TextNote.TabIndex = 6
        '
        'btnRegistra
        '
        Me.btnRegistra.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRegistra.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegistra.Location = New System.Drawing.Point(1193, 12)
        Me.btnRegistra.Name = "btnRegistra"
        Me.btnRegistra.Size = New System.Drawing.Size(147, 37)
        Me.btnRegistra.TabIndex = 7
        Me.btnRegistra.Text = "Registra Vendita"
        Me.btnRegistra.UseVisualStyleBackColor = True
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
        'gestione_Vendite_Prodotti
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
        Me.Name = "gestione_Vendite_Prodotti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Vendite Prodotti"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridViewVendite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxCliente As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxProdotto As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxOperatrice As System.Windows.Forms.ComboBox
    Friend WithEvents TextTotale As System.Windows.Forms.TextBox
    Friend WithEvents TextPunti As System.Windows.Forms.TextBox
    Friend WithEvents TextMetodo As System.Windows.Forms.TextBox
    Friend WithEvents TextNote As System.Windows.Forms.TextBox
    Friend WithEvents btnRegistra As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewVendite As System.Windows.Forms.DataGridView
End Class
