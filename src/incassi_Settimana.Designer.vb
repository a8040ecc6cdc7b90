<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class incassi_Settimana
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(incassi_Settimana))
        Me.DataGridViewWeek = New System.Windows.Forms.DataGridView()
        Me.btnStampaIncasiSettimana = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.DataGridViewWeek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewWeek
        '
        Me.DataGridViewWeek.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewWeek.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridViewWeek.Location = New System.Drawing.Point(0, 69)
        Me.DataGridViewWeek.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DataGridViewWeek.Name = "DataGridViewWeek"
        Me.DataGridViewWeek.Size = New System.Drawing.Size(1294, 514)
        Me.DataGridViewWeek.TabIndex = 0
        '
        'btnStampaIncasiSettimana
        '
        Me.btnStampaIncasiSettimana.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStampaIncasiSettimana.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampaIncasiSettimana.Location = New System.Drawing.Point(1160, 17)
        Me.btnStampaIncasiSettimana.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnStampaIncasiSettimana.Name = "btnStampaIncasiSettimana"
        Me.btnStampaIncasiSettimana.Size = New System.Drawing.Size(134, 44)
        Me.btnStampaIncasiSettimana.TabIndex = 10
        Me.btnStampaIncasiSettimana.Text = "Stampa"
        Me.btnStampaIncasiSettimana.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Candara", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 19)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Incassi Totali Settimana (servizi):"
        '
        'incassi_Settimana
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Plum
        Me.ClientSize = New System.Drawing.Size(1294, 583)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnStampaIncasiSettimana)
        Me.Controls.Add(Me.DataGridViewWeek)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Candara Light", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "incassi_Settimana"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Incassi Settimana Servizi"
        CType(Me.DataGridViewWeek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridViewWeek As DataGridView
    Friend WithEvents btnStampaIncasiSettimana As Button
    Friend WithEvents Label1 As Label
End Class
