Imports System.Reflection
Imports System.Threading

' Aiuti dei test: ogni test gira su un suo thread STA (con le sue istanze My.Forms) e risponde ai
' dialoghi modali come farebbe l'utente. I dati stanno in Application.StartupPath, dove li cerca il
' programma.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
Public Module Interfaccia

    Public Sub Esegui(azione As Action)
        Dim errore As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    azione()
                                Catch ex As Exception
                                    errore = ex
                                Finally
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        f.Dispose()
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If errore IsNot Nothing Then Throw New Exception(errore.ToString())
    End Sub

    ' Esegue azione; a ogni dialogo modale che si apre intanto risponde rispondi (in mancanza, il suo
    ' primo pulsante). Restituisce i testi dei dialoghi, nell'ordine.
    Public Function Dialoghi(azione As Action, Optional rispondi As Action(Of Form) = Nothing) As List(Of String)
        Dim testi As New List(Of String)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                       Dim campo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                       testi.Add(If(campo Is Nothing, f.Text, CStr(campo.GetValue(f))))
                                       If rispondi IsNot Nothing Then
                                           rispondi(f)
                                       Else
                                           f.Controls.OfType(Of Button)().First().PerformClick()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            azione()
        Finally
            timer.Dispose()
        End Try
        Return testi
    End Function

    Public Sub ScriviDati(file As String, json As String)
        IO.File.WriteAllText(IO.Path.Combine(Application.StartupPath, file), json)
    End Sub

    Public Function LeggiDati(file As String) As String
        Return IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, file))
    End Function

    Public Sub CancellaDati(ParamArray files As String())
        For Each file In files
            IO.File.Delete(IO.Path.Combine(Application.StartupPath, file))
        Next
    End Sub
End Module
