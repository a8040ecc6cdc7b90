<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gestione_Trattamenti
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
    'Può essere modificata in Progettazione Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gestione_Trattamenti))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextPunti = New System.Windows.Forms.TextBox()
        Me.btnSalvaTrattamenti = New System.Windows.Forms.Button()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAddUpdateTreatments = New System.Windows.Forms.Button()
        Me.TextNote = New System.Windows.Forms.TextBox()
        Me.TextPrezzo = New System.Windows.Forms.TextBox()
        Me.TextDurata = New System.Windows.Forms.TextBox()
        Me.TextNome = New System.Windows.Forms.TextBox()
        Me.DataGridViewTreatment = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridViewTreatment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextPunti)
        Me.GroupBox1.Controls.Add(Me.btnSalvaTrattamenti)
        Me.GroupBox1.Controls.Add(Me.btnAggiorna)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnAddUpdateTreatments)
        Me.GroupBox1.Controls.Add(Me.TextNote)
        Me.GroupBox1.Controls.Add(Me.TextPrezzo)
        Me.GroupBox1.Controls.Add(Me.TextDurata)
        Me.GroupBox1.Controls.Add(Me.TextNome)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1346, 134)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Gestisci Trattamenti"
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
        'btnSalvaTrattamenti
        '
        Me.btnSalvaTrattamenti.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSalvaTrattamenti.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalvaTrattamenti.Location = New System.Drawing.Point(1223, 90)
        Me.btnSalvaTrattamenti.Name = "btnSalvaTrattamenti"
        Me.btnSalvaTrattamenti.Size = New System.Drawing.Size(117, 37)
        Me.btnSalvaTrattamenti.TabIndex = 20
        Me.btnSalvaTrattamenti.Text = "Salva Tutto"
        Me.btnSalvaTrattamenti.UseVisualStyleBackColor = True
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
        Me.Label2.Size = New System.Drawing.Size(50, 18)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Durata"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 18)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Nome Trattamento"
        '
        'btnAddUpdateTreatments
        '
        Me.btnAddUpdateTreatments.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddUpdateTreatments.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddUpdateTreatments.Location = New System.Drawing.Point(1223, 12)
        Me.btnAddUpdateTreatments.Name = "btnAddUpdateTreatments"
        Me.btnAddUpdateTreatments.Size = New System.Drawing.Size(117, 37)
        Me.btnAddUpdateTreatments.TabIndex = 9
        Me.btnAddUpdateTreatments.Text = "Aggiungi"
        Me.btnAddUpdateTreatments.UseVisualStyleBackColor = True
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
        'TextDurata
        '
        Me.TextDurata.Location = New System.Drawing.Point(218, 93)
        Me.TextDurata.Name = "TextDurata"
        Me.TextDurata.Size = New System.Drawing.Size(201, 23)
        Me.TextDurata.TabIndex = 1
        '
        'TextNome
        '
        Me.TextNome.Location = New System.Drawing.Point(7, 93)
        Me.TextNome.Name = "TextNome"
        Me.TextNome.Size = New System.Drawing.Size(201, 23)
        Me.TextNome.TabIndex = 0
        '
        'DataGridViewTreatment
        '
        Me.DataGridViewTreatment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewTreatment.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridViewTreatment.Location = New System.Drawing.Point(0, 141)
        Me.DataGridViewTreatment.Name = "DataGridViewTreatment"
        Me.DataGridViewTreatment.Size = New System.Drawing.Size(1375, 426)
        Me.DataGridViewTreatment.TabIndex = 4
        '
        'gestione_Trattamenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Plum
        Me.ClientSize = New System.Drawing.Size(1375, 567)
        Me.Controls.Add(Me.DataGridViewTreatment)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Candara Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "gestione_Trattamenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Trattamenti"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridViewTreatment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSalvaTrattamenti As System.Windows.Forms.Button
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAddUpdateTreatments As System.Windows.Forms.Button
    Friend WithEvents TextNote As System.Windows.Forms.TextBox
    Friend WithEvents TextPrezzo As System.Windows.Forms.TextBox
    Friend WithEvents TextDurata As System.Windows.Forms.TextBox
    Friend WithEvents TextNome As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTreatment As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextPunti As System.Windows.Forms.TextBox
End Class
