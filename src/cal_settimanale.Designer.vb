<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cal_settimanale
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cal_settimanale))
        Me.btnSettimanaPrecedente = New System.Windows.Forms.Button()
        Me.btnProssimaSettimana = New System.Windows.Forms.Button()
        Me.btnAggiungiAppuntamento = New System.Windows.Forms.Button()
        Me.ComboBoxHours = New System.Windows.Forms.ComboBox()
        Me.ComboBoxDays = New System.Windows.Forms.ComboBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnTerminaSuccesso = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnCancellaAppuntamento = New System.Windows.Forms.Button()
        Me.TextBoxSearch = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxNotes = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBoxOperator = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxCabin = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBoxTreatment = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxClient = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSettimanaPrecedente
        '
        Me.btnSettimanaPrecedente.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSettimanaPrecedente.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSettimanaPrecedente.Image = CType(resources.GetObject("btnSettimanaPrecedente.Image"), System.Drawing.Image)
        Me.btnSettimanaPrecedente.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSettimanaPrecedente.Location = New System.Drawing.Point(0, 27)
        Me.btnSettimanaPrecedente.Name = "btnSettimanaPrecedente"
        Me.btnSettimanaPrecedente.Size = New System.Drawing.Size(100, 104)
        Me.btnSettimanaPrecedente.TabIndex = 1
        Me.btnSettimanaPrecedente.Text = "Settimana" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Precedente"
        Me.btnSettimanaPrecedente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSettimanaPrecedente.UseVisualStyleBackColor = True
        '
        'btnProssimaSettimana
        '
        Me.btnProssimaSettimana.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProssimaSettimana.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnProssimaSettimana.Font = New System.Drawing.Font("Candara Light", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProssimaSettimana.Image = CType(resources.GetObject("btnProssimaSettimana.Image"), System.Drawing.Image)
        Me.btnProssimaSettimana.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnProssimaSettimana.Location = New System.Drawing.Point(1244, 26)
        Me.btnProssimaSettimana.Name = "btnProssimaSettimana"
        Me.btnProssimaSettimana.Size = New System.Drawing.Size(100, 105)
        Me.btnProssimaSettimana.TabIndex = 2
        Me.btnProssimaSettimana.Text = "Prossima" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Settimana"
        Me.btnProssimaSettimana.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnProssimaSettimana.UseVisualStyleBackColor = True
        '
        'btnAggiungiAppuntamento
        '
        Me.btnAggiungiAppuntamento.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAggiungiAppuntamento.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiungiAppuntamento.Location = New System.Drawing.Point(1026, 20)
        Me.btnAggiungiAppuntamento.Name = "btnAggiungiAppuntamento"
        Me.btnAggiungiAppuntamento.Size = New System.Drawing.Size(100, 28)
        Me.btnAggiungiAppuntamento.TabIndex = 3
        Me.btnAggiungiAppuntamento.Text = "Aggiungi"
        Me.btnAggiungiAppuntamento.UseVisualStyleBackColor = True
        '
        'ComboBoxHours
        '
        Me.ComboBoxHours.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxHours.FormattingEnabled = True
        Me.ComboBoxHours.Items.AddRange(New Object() {"9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00"})
        Me.ComboBoxHours.Location = New System.Drawing.Point(6, 47)
        Me.ComboBoxHours.Name = "ComboBoxHours"
        Me.ComboBoxHours.Size = New System.Drawing.Size(85, 26)
        Me.ComboBoxHours.TabIndex = 4
        '
        'ComboBoxDays
        '
        Me.ComboBoxDays.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDays.FormattingEnabled = True
        Me.ComboBoxDays.Items.AddRange(New Object() {"Lunedi", "Martedi", "Mercoledi", "Giovedi", "Venerdi", "Sabato"})
        Me.ComboBoxDays.Location = New System.Drawing.Point(97, 47)
        Me.ComboBoxDays.Name = "ComboBoxDays"
        Me.ComboBoxDays.Size = New System.Drawing.Size(133, 26)
        Me.ComboBoxDays.TabIndex = 5
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 151)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1344, 480)
        Me.DataGridView1.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.btnTerminaSuccesso)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.btnCancellaAppuntamento)
        Me.GroupBox1.Controls.Add(Me.TextBoxSearch)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TextBoxNotes)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.ComboBoxOperator)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ComboBoxCabin)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboBoxTreatment)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ComboBoxClient)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnAggiungiAppuntamento)
        Me.GroupBox1.Controls.Add(Me.ComboBoxHours)
        Me.GroupBox1.Controls.Add(Me.ComboBoxDays)
        Me.GroupBox1.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(106, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1132, 139)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Nuovo Appuntamento"
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(606, 45)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(84, 28)
        Me.Button3.TabIndex = 22
        Me.Button3.Text = "Nuovo"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btnTerminaSuccesso
        '
        Me.btnTerminaSuccesso.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTerminaSuccesso.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTerminaSuccesso.Location = New System.Drawing.Point(1026, 76)
        Me.btnTerminaSuccesso.Name = "btnTerminaSuccesso"
        Me.btnTerminaSuccesso.Size = New System.Drawing.Size(100, 28)
        Me.btnTerminaSuccesso.TabIndex = 21
        Me.btnTerminaSuccesso.Text = "Terminato"
        Me.btnTerminaSuccesso.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(412, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 18)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Cerca cliente:"
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(688, 45)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(84, 28)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Cerca "
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnCancellaAppuntamento
        '
        Me.btnCancellaAppuntamento.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancellaAppuntamento.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancellaAppuntamento.Location = New System.Drawing.Point(1026, 48)
        Me.btnCancellaAppuntamento.Name = "btnCancellaAppuntamento"
        Me.btnCancellaAppuntamento.Size = New System.Drawing.Size(100, 28)
        Me.btnCancellaAppuntamento.TabIndex = 19
        Me.btnCancellaAppuntamento.Text = "Cancella"
        Me.btnCancellaAppuntamento.UseVisualStyleBackColor = True
        '
        'TextBoxSearch
        '
        Me.TextBoxSearch.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSearch.Location = New System.Drawing.Point(415, 47)
        Me.TextBoxSearch.Name = "TextBoxSearch"
        Me.TextBoxSearch.Size = New System.Drawing.Size(185, 26)
        Me.TextBoxSearch.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(775, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 18)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Note:"
        '
        'TextBoxNotes
        '
        Me.TextBoxNotes.Location = New System.Drawing.Point(778, 45)
        Me.TextBoxNotes.MaxLength = 40
        Me.TextBoxNotes.Multiline = True
        Me.TextBoxNotes.Name = "TextBoxNotes"
        Me.TextBoxNotes.Size = New System.Drawing.Size(242, 80)
        Me.TextBoxNotes.TabIndex = 17
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(412, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 18)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Operatrice:"
        '
        'ComboBoxOperator
        '
        Me.ComboBoxOperator.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxOperator.FormattingEnabled = True
        Me.ComboBoxOperator.Location = New System.Drawing.Point(415, 98)
        Me.ComboBoxOperator.Name = "ComboBoxOperator"
        Me.ComboBoxOperator.Size = New System.Drawing.Size(185, 26)
        Me.ComboBoxOperator.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(235, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 18)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Cabina:"
        '
        'ComboBoxCabin
        '
        Me.ComboBoxCabin.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxCabin.FormattingEnabled = True
        Me.ComboBoxCabin.Location = New System.Drawing.Point(236, 98)
        Me.ComboBoxCabin.Name = "ComboBoxCabin"
        Me.ComboBoxCabin.Size = New System.Drawing.Size(173, 26)
        Me.ComboBoxCabin.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 18)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Trattamento:"
        '
        'ComboBoxTreatment
        '
        Me.ComboBoxTreatment.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxTreatment.FormattingEnabled = True
        Me.ComboBoxTreatment.Location = New System.Drawing.Point(6, 98)
        Me.ComboBoxTreatment.Name = "ComboBoxTreatment"
        Me.ComboBoxTreatment.Size = New System.Drawing.Size(224, 26)
        Me.ComboBoxTreatment.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(233, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 18)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Cliente:"
        '
        'ComboBoxClient
        '
        Me.ComboBoxClient.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxClient.FormattingEnabled = True
        Me.ComboBoxClient.Location = New System.Drawing.Point(236, 47)
        Me.ComboBoxClient.Name = "ComboBoxClient"
        Me.ComboBoxClient.Size = New System.Drawing.Size(173, 26)
        Me.ComboBoxClient.TabIndex = 9
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(1026, 104)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Salva tutto"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(94, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 18)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Giorno:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Candara Light", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 18)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Orario:"
        '
        'cal_settimanale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Plum
        Me.ClientSize = New System.Drawing.Size(1344, 631)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btnProssimaSettimana)
        Me.Controls.Add(Me.btnSettimanaPrecedente)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "cal_settimanale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calendario Settimanale"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSettimanaPrecedente As System.Windows.Forms.Button
    Friend WithEvents btnProssimaSettimana As System.Windows.Forms.Button
    Friend WithEvents btnAggiungiAppuntamento As System.Windows.Forms.Button
    Friend WithEvents ComboBoxHours As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxDays As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCabin As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTreatment As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxClient As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOperator As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnCancellaAppuntamento As System.Windows.Forms.Button
    Friend WithEvents TextBoxSearch As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnTerminaSuccesso As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button

End Class
