Imports System.Web.Script.Serialization

Public Class SetupTests
    ' Job 12: i dati aziendali scritti in Anagrafiche > Setup Attività finiscono in setup.json come
    ' unico CompanyInfo e tornano nelle caselle alla riapertura.
    <Fact>
    Public Sub SetupSalvaERiapreIDatiAziendali()
        ' These are CompanyInfo property names, read later by reflection; they pair by index with
        ' the text boxes in caselle, so both arrays must keep the same order.
        Dim campi = {"NOMEATTIVITA", "TITOLARE", "INDIRIZZO", "TELEFONO", "EMAIL", "PEC", "P_IVA", "C_FISCALE"}
        ' This is a function, not a fixed array, so it can be applied again to the new setup
        ' instance after reopening.
        Dim caselle = Function(f As prisaRex.setup) {f.TextNomeAttivita, f.TextTitolare, f.TextIndirizzo, f.TextTelefono, f.TextEmail, f.TextPec, f.TextPIva, f.TextCFiscale}
        Try
            ScriviDati("setup.json", "[]")
            Esegui(Sub()
                       Dim principale = prisaRex.My.MyProject.Forms.main
                       principale.Show()
                       principale.SetupAttivitàToolStripMenuItem.PerformClick()
                       Dim f = prisaRex.My.MyProject.Forms.setup
                       For i = 0 To campi.Length - 1
                           ' Each box gets a distinct value built from its field name, for example
                           ' TextPec gets valore PEC, so any swapped field shows up.
                           caselle(f)(i).Text = "valore " & campi(i)
                       Next
                       Assert.Equal({"Dati aziendali salvati con successo."}, Dialoghi(Sub() f.btnSalva.PerformClick()))

                       ' Single also confirms that the empty-array seed became exactly one
                       ' CompanyInfo record.
                       Dim info = New JavaScriptSerializer().Deserialize(Of List(Of prisaRex.CompanyInfo))(LeggiDati("setup.json")).Single()
                       Assert.Equal(campi.Select(Function(c) "valore " & c),
                                    campi.Select(Function(c) CStr(GetType(prisaRex.CompanyInfo).GetProperty(c).GetValue(info))))

                       ' After Close, My.Forms supplies a fresh setup form, so the final check
                       ' reads only what was loaded from setup.json.
                       f.Close()
                       principale.SetupAttivitàToolStripMenuItem.PerformClick()
                       Assert.Equal(campi.Select(Function(c) "valore " & c),
                                    caselle(prisaRex.My.MyProject.Forms.setup).Select(Function(t) t.Text))
                   End Sub)
        Finally
            CancellaDati("setup.json")
        End Try
    End Sub
End Class
