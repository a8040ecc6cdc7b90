''' <summary>
''' Launches the program through its assembly entry point on an Esegui thread, while a WinForms
''' timer polls every 200 ms for a visible main form, saves its title and closes it. Invoke blocks
''' while the program runs, so the check can only happen from that timer, inside the same thread's
''' message loop, before the title is asserted after Esegui returns.
''' </summary>
Public Class ProgrammaTests
    ' Job 1: il programma parte come fa My.MyApplication e mostra la finestra principale.
    <Fact>
    Public Sub AvvioMostraFinestraPrincipale()
        Dim titolo As String = Nothing
        Esegui(Sub()
                   Dim timer As New Timer With {.Interval = 200}
                   AddHandler timer.Tick, Sub()
                                              Dim principale = Application.OpenForms.OfType(Of prisaRex.main)().FirstOrDefault()
                                              If principale IsNot Nothing AndAlso principale.Visible Then
                                                  titolo = principale.Text
                                                  timer.Stop()
                                                  principale.Close()
                                              End If
                                          End Sub
                   timer.Start()
                   Dim avvio = GetType(prisaRex.main).Assembly.EntryPoint
                   avvio.Invoke(Nothing, {New String() {}})
               End Sub)
        Assert.Equal("Gestionale Beauty 2K", titolo)
    End Sub
End Class
