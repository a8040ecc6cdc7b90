<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class incassi_Mese_Prodotti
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(incassi_Mese_Prodotti))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnStampaIncasiMese = New System.Windows.Forms.Button()
        Me.DataGridViewMonth = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridViewMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Candara", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 6)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 19)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "PRODOTTI"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Candara", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 34)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 19)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Incassi Totali Mese:"
        '
        'btnStampaIncasiMese
        '
        Me.btnStampaIncasiMese.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStampaIncasiMese.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampaIncasiMese.Location = New System.Drawing.Point(1076, 16)
        Me.btnStampaIncasiMese.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnStampaIncasiMese.Name = "btnStampaIncasiMese"
        Me.btnStampaIncasiMese.Size = New System.Drawing.Size(117, 37)
        Me.btnStampaIncasiMese.TabIndex = 17
        Me.btnStampaIncasiMese.Text = "Stampa"
        Me.btnStampaIncasiMese.UseVisualStyleBackColor = True
        '
        'DataGridViewMonth
        '
        Me.DataGridViewMonth.AllowUserToOrderColumns = True
        Me.DataGridViewMonth.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewMonth.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridViewMonth.Location = New System.Drawing.Point(0, 66)
        Me.DataGridViewMonth.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DataGridViewMonth.Name = "DataGridViewMonth"
        Me.DataGridViewMonth.Size = New System.Drawing.Size(1206, 420)
        Me.DataGridViewMonth.TabIndex = 16
        '
        'incassi_Mese_Prodotti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Plum
        Me.ClientSize = New System.Drawing.Size(1206, 486)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnStampaIncasiMese)
        Me.Controls.Add(Me.DataGridViewMonth)
        Me.Font = New System.Drawing.Font("Candara Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.Name = "incassi_Mese_Prodotti"
        Me.Text = "Incassi Mese Prodotti"
        CType(Me.DataGridViewMonth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnStampaIncasiMese As System.Windows.Forms.Button
    Friend WithEvents DataGridViewMonth As System.Windows.Forms.DataGridView
End Class
