<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gestione_Prodotti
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gestione_Prodotti))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.ComboBoxTipo = New System.Windows.Forms.ComboBox()
        Me.TextNote = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextPunti = New System.Windows.Forms.TextBox()
        Me.btnSalvaProdotti = New System.Windows.Forms.Button()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAddUpdateProducts = New System.Windows.Forms.Button()
        Me.TextPrezzo = New System.Windows.Forms.TextBox()
        Me.TextNome = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnExport)
        Me.GroupBox1.Controls.Add(Me.ComboBoxTipo)
        Me.GroupBox1.Controls.Add(Me.TextNote)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextPunti)
        Me.GroupBox1.Controls.Add(Me.btnSalvaProdotti)
        Me.GroupBox1.Controls.Add(Me.btnAggiorna)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnAddUpdateProducts)
        Me.GroupBox1.Controls.Add(Me.TextPrezzo)
        Me.GroupBox1.Controls.Add(Me.TextNome)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 6)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(850, 134)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Gestisci Prodotti"
        '
        'btnExport
        '
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExport.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Location = New System.Drawing.Point(374, 91)
        Me.btnExport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(117, 37)
        Me.btnExport.TabIndex = 24
        Me.btnExport.Text = "Esporta"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'ComboBoxTipo
        '
        Me.ComboBoxTipo.FormattingEnabled = True
        Me.ComboBoxTipo.Location = New System.Drawing.Point(195, 43)
        Me.ComboBoxTipo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComboBoxTipo.Name = "ComboBoxTipo"
        Me.ComboBoxTipo.Size = New System.Drawing.Size(146, 23)
        Me.ComboBoxTipo.TabIndex = 23
        '
        'TextNote
        '
        Me.TextNote.Location = New System.Drawing.Point(512, 43)
        Me.TextNote.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TextNote.Multiline = True
        Me.TextNote.Name = "TextNote"
        Me.TextNote.Size = New System.Drawing.Size(332, 85)
        Me.TextNote.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(509, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 18)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Note"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(422, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 18)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Punti"
        '
        'TextPunti
        '
        Me.TextPunti.Location = New System.Drawing.Point(425, 43)
        Me.TextPunti.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TextPunti.Name = "TextPunti"
        Me.TextPunti.Size = New System.Drawing.Size(50, 23)
        Me.TextPunti.TabIndex = 21
        '
        'btnSalvaProdotti
        '
        Me.btnSalvaProdotti.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSalvaProdotti.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalvaProdotti.Location = New System.Drawing.Point(253, 91)
        Me.btnSalvaProdotti.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSalvaProdotti.Name = "btnSalvaProdotti"
        Me.btnSalvaProdotti.Size = New System.Drawing.Size(117, 37)
        Me.btnSalvaProdotti.TabIndex = 20
        Me.btnSalvaProdotti.Text = "Salva Tutto"
        Me.btnSalvaProdotti.UseVisualStyleBackColor = True
        '
        'btnAggiorna
        '
        Me.btnAggiorna.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAggiorna.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiorna.Location = New System.Drawing.Point(132, 91)
        Me.btnAggiorna.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(117, 37)
        Me.btnAggiorna.TabIndex = 19
        Me.btnAggiorna.Text = "Aggiorna"
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(346, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 18)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Prezzo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(197, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 18)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Tipologia"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 18)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Nome Prodotto"
        '
        'btnAddUpdateProducts
        '
        Me.btnAddUpdateProducts.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddUpdateProducts.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddUpdateProducts.Location = New System.Drawing.Point(11, 91)
        Me.btnAddUpdateProducts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnAddUpdateProducts.Name = "btnAddUpdateProducts"
        Me.btnAddUpdateProducts.Size = New System.Drawing.Size(117, 37)
        Me.btnAddUpdateProducts.TabIndex = 9
        Me.btnAddUpdateProducts.Text = "Aggiungi"
        Me.btnAddUpdateProducts.UseVisualStyleBackColor = True
        '
        'TextPrezzo
        '
        Me.TextPrezzo.Location = New System.Drawing.Point(349, 43)
        Me.TextPrezzo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TextPrezzo.Name = "TextPrezzo"
        Me.TextPrezzo.Size = New System.Drawing.Size(68, 23)
        Me.TextPrezzo.TabIndex = 2
        '
        'TextNome
        '
        Me.TextNome.Location = New System.Drawing.Point(11, 43)
        Me.TextNome.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TextNome.Name = "TextNome"
        Me.TextNome.Size = New System.Drawing.Size(176, 23)
        Me.TextNome.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridView1.Location = New System.Drawing.Point(0, 144)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(874, 443)
        Me.DataGridView1.TabIndex = 5
        '
        'gestione_Prodotti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Plum
        Me.ClientSize = New System.Drawing.Size(874, 587)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Candara Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.Name = "gestione_Prodotti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Prodotti"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxTipo As System.Windows.Forms.ComboBox
    Friend WithEvents TextNote As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextPunti As System.Windows.Forms.TextBox
    Friend WithEvents btnSalvaProdotti As System.Windows.Forms.Button
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAddUpdateProducts As System.Windows.Forms.Button
    Friend WithEvents TextPrezzo As System.Windows.Forms.TextBox
    Friend WithEvents TextNome As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnExport As System.Windows.Forms.Button
End Class
