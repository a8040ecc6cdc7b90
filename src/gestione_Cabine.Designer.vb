<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gestione_Cabine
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gestione_Cabine))
        Me.DataGridViewCabins = New System.Windows.Forms.DataGridView()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSalvaCabine = New System.Windows.Forms.Button()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.btnAddUpdateCabins = New System.Windows.Forms.Button()
        CType(Me.DataGridViewCabins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewCabins
        '
        Me.DataGridViewCabins.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewCabins.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridViewCabins.Location = New System.Drawing.Point(0, 157)
        Me.DataGridViewCabins.Name = "DataGridViewCabins"
        Me.DataGridViewCabins.Size = New System.Drawing.Size(541, 270)
        Me.DataGridViewCabins.TabIndex = 0
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 25)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(223, 26)
        Me.TextBox1.TabIndex = 1
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(13, 77)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(332, 73)
        Me.TextBox2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Nome Cabina"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 18)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Note"
        '
        'btnSalvaCabine
        '
        Me.btnSalvaCabine.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSalvaCabine.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalvaCabine.Location = New System.Drawing.Point(412, 114)
        Me.btnSalvaCabine.Name = "btnSalvaCabine"
        Me.btnSalvaCabine.Size = New System.Drawing.Size(117, 37)
        Me.btnSalvaCabine.TabIndex = 23
        Me.btnSalvaCabine.Text = "Salva Tutto"
        Me.btnSalvaCabine.UseVisualStyleBackColor = True
        '
        'btnAggiorna
        '
        Me.btnAggiorna.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAggiorna.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiorna.Location = New System.Drawing.Point(412, 75)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(117, 37)
        Me.btnAggiorna.TabIndex = 22
        Me.btnAggiorna.Text = "Aggiorna"
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'btnAddUpdateCabins
        '
        Me.btnAddUpdateCabins.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddUpdateCabins.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddUpdateCabins.Location = New System.Drawing.Point(412, 36)
        Me.btnAddUpdateCabins.Name = "btnAddUpdateCabins"
        Me.btnAddUpdateCabins.Size = New System.Drawing.Size(117, 37)
        Me.btnAddUpdateCabins.TabIndex = 21
        Me.btnAddUpdateCabins.Text = "Aggiungi"
        Me.btnAddUpdateCabins.UseVisualStyleBackColor = True
        '
        'gestione_Cabine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Plum
        Me.ClientSize = New System.Drawing.Size(541, 427)
        Me.Controls.Add(Me.btnSalvaCabine)
        Me.Controls.Add(Me.btnAggiorna)
        Me.Controls.Add(Me.btnAddUpdateCabins)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.DataGridViewCabins)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "gestione_Cabine"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Cabine"
        CType(Me.DataGridViewCabins, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridViewCabins As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSalvaCabine As System.Windows.Forms.Button
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents btnAddUpdateCabins As System.Windows.Forms.Button
End Class
