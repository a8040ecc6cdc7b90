<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gestione_Operatori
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gestione_Operatori))
        Me.DataGridViewOperators = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSalvaOperatori = New System.Windows.Forms.Button()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAddUpdateOperators = New System.Windows.Forms.Button()
        Me.TextNote = New System.Windows.Forms.TextBox()
        Me.TextDataScadenza = New System.Windows.Forms.TextBox()
        Me.TextDataAssunzione = New System.Windows.Forms.TextBox()
        Me.TextRuolo = New System.Windows.Forms.TextBox()
        Me.TextTelefono = New System.Windows.Forms.TextBox()
        Me.TextCognome = New System.Windows.Forms.TextBox()
        Me.TextNome = New System.Windows.Forms.TextBox()
        CType(Me.DataGridViewOperators, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewOperators
        '
        Me.DataGridViewOperators.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewOperators.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridViewOperators.Location = New System.Drawing.Point(0, 141)
        Me.DataGridViewOperators.Name = "DataGridViewOperators"
        Me.DataGridViewOperators.Size = New System.Drawing.Size(1375, 411)
        Me.DataGridViewOperators.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSalvaOperatori)
        Me.GroupBox1.Controls.Add(Me.btnAggiorna)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnAddUpdateOperators)
        Me.GroupBox1.Controls.Add(Me.TextNote)
        Me.GroupBox1.Controls.Add(Me.TextDataScadenza)
        Me.GroupBox1.Controls.Add(Me.TextDataAssunzione)
        Me.GroupBox1.Controls.Add(Me.TextRuolo)
        Me.GroupBox1.Controls.Add(Me.TextTelefono)
        Me.GroupBox1.Controls.Add(Me.TextCognome)
        Me.GroupBox1.Controls.Add(Me.TextNome)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1346, 134)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Gestisci Operatori"
        '
        'btnSalvaOperatori
        '
        Me.btnSalvaOperatori.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSalvaOperatori.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalvaOperatori.Location = New System.Drawing.Point(1223, 90)
        Me.btnSalvaOperatori.Name = "btnSalvaOperatori"
        Me.btnSalvaOperatori.Size = New System.Drawing.Size(117, 37)
        Me.btnSalvaOperatori.TabIndex = 20
        Me.btnSalvaOperatori.Text = "Salva Tutto"
        Me.btnSalvaOperatori.UseVisualStyleBackColor = True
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
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(427, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 18)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Data di Scadenza"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(215, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 18)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Data di Assunzione"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 18)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Ruolo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(427, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 18)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Telefono"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(215, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 18)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Cognome"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 18)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Nome"
        '
        'btnAddUpdateOperators
        '
        Me.btnAddUpdateOperators.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddUpdateOperators.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddUpdateOperators.Location = New System.Drawing.Point(1223, 12)
        Me.btnAddUpdateOperators.Name = "btnAddUpdateOperators"
        Me.btnAddUpdateOperators.Size = New System.Drawing.Size(117, 37)
        Me.btnAddUpdateOperators.TabIndex = 9
        Me.btnAddUpdateOperators.Text = "Aggiungi"
        Me.btnAddUpdateOperators.UseVisualStyleBackColor = True
        '
        'TextNote
        '
        Me.TextNote.Location = New System.Drawing.Point(852, 43)
        Me.TextNote.Multiline = True
        Me.TextNote.Name = "TextNote"
        Me.TextNote.Size = New System.Drawing.Size(332, 73)
        Me.TextNote.TabIndex = 8
        '
        'TextDataScadenza
        '
        Me.TextDataScadenza.Location = New System.Drawing.Point(429, 93)
        Me.TextDataScadenza.Name = "TextDataScadenza"
        Me.TextDataScadenza.Size = New System.Drawing.Size(201, 23)
        Me.TextDataScadenza.TabIndex = 6
        '
        'TextDataAssunzione
        '
        Me.TextDataAssunzione.Location = New System.Drawing.Point(218, 93)
        Me.TextDataAssunzione.Name = "TextDataAssunzione"
        Me.TextDataAssunzione.Size = New System.Drawing.Size(201, 23)
        Me.TextDataAssunzione.TabIndex = 5
        '
        'TextRuolo
        '
        Me.TextRuolo.Location = New System.Drawing.Point(7, 93)
        Me.TextRuolo.Name = "TextRuolo"
        Me.TextRuolo.Size = New System.Drawing.Size(201, 23)
        Me.TextRuolo.TabIndex = 4
        '
        'TextTelefono
        '
        Me.TextTelefono.Location = New System.Drawing.Point(429, 43)
        Me.TextTelefono.Name = "TextTelefono"
        Me.TextTelefono.Size = New System.Drawing.Size(201, 23)
        Me.TextTelefono.TabIndex = 2
        '
        'TextCognome
        '
        Me.TextCognome.Location = New System.Drawing.Point(218, 43)
        Me.TextCognome.Name = "TextCognome"
        Me.TextCognome.Size = New System.Drawing.Size(201, 23)
        Me.TextCognome.TabIndex = 1
        '
        'TextNome
        '
        Me.TextNome.Location = New System.Drawing.Point(7, 43)
        Me.TextNome.Name = "TextNome"
        Me.TextNome.Size = New System.Drawing.Size(201, 23)
        Me.TextNome.TabIndex = 0
        '
        'gestione_Operatori
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Plum
        Me.ClientSize = New System.Drawing.Size(1375, 552)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DataGridViewOperators)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Candara Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "gestione_Operatori"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Operatrici"
        CType(Me.DataGridViewOperators, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridViewOperators As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSalvaOperatori As System.Windows.Forms.Button
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAddUpdateOperators As System.Windows.Forms.Button
    Friend WithEvents TextNote As System.Windows.Forms.TextBox
    Friend WithEvents TextDataScadenza As System.Windows.Forms.TextBox
    Friend WithEvents TextDataAssunzione As System.Windows.Forms.TextBox
    Friend WithEvents TextRuolo As System.Windows.Forms.TextBox
    Friend WithEvents TextTelefono As System.Windows.Forms.TextBox
    Friend WithEvents TextCognome As System.Windows.Forms.TextBox
    Friend WithEvents TextNome As System.Windows.Forms.TextBox

End Class
