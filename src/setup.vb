''' <summary>
''' Edits the business details, kept in setup.json as a list with a single entry: on load the first
''' entry fills the text boxes, and saving replaces the file with one entry built from the boxes.
''' </summary>
Public Class setup

    Private Sub setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CaricaDatiAzienda()
    End Sub

    ''' <summary>
    ''' Only the first entry of setup.json is shown, the one the printed reports head with.
    ''' </summary>
    Private Sub CaricaDatiAzienda()
        ' A missing file gives an empty list, so on first use the boxes stay blank.
        Dim company As List(Of CompanyInfo) = LeggiLista(Of CompanyInfo)("setup.json")

        If company.Count > 0 Then
            Dim info As CompanyInfo = company(0)
            TextNomeAttivita.Text = info.NOMEATTIVITA
            TextTitolare.Text = info.TITOLARE
            TextIndirizzo.Text = info.INDIRIZZO
            TextTelefono.Text = info.TELEFONO
            TextEmail.Text = info.EMAIL
            TextPec.Text = info.PEC
            TextPIva.Text = info.P_IVA
            TextCFiscale.Text = info.C_FISCALE
        End If
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        ' setup.json resta una lista con un solo elemento
        Dim company As New List(Of CompanyInfo) From {
            New CompanyInfo With {
                .NOMEATTIVITA = TextNomeAttivita.Text,
                .TITOLARE = TextTitolare.Text,
                .INDIRIZZO = TextIndirizzo.Text,
                .TELEFONO = TextTelefono.Text,
                .EMAIL = TextEmail.Text,
                .PEC = TextPec.Text,
                .P_IVA = TextPIva.Text,
                .C_FISCALE = TextCFiscale.Text
            }
        }

        Try
            ' Any further entries the file held are dropped, because the whole file is rewritten
            ' from this one-item list.
            ScriviLista("setup.json", company)
            MessageBox.Show("Dati aziendali salvati con successo.")
        Catch ex As Exception
            ' The exception text is appended so the cause, such as a locked file, is visible to
            ' the user.
            MessageBox.Show("Errore durante il salvataggio dei dati aziendali: " & ex.Message)
        End Try
    End Sub
End Class
