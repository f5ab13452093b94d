''' <summary>
''' Tests the queue poller and the job actions. Pollers start either from ArrayFromRegistry alone or
''' through the main window, and they disable each watched queue so that new jobs stay pending-held.
''' Jobs are then released through DaStampare or cancelled. Most tests check the outcome in CUPS
''' with Stato and InPausa.
''' </summary>
Public Class LavoriTests
    Inherits Prova

    <Fact> Public Sub IlPollerTrattieneINuoviLavoriSalvoStampaDiretta()
        Prepara(New String() {Coda1})
        ' With no window open, ArrayFromRegistry alone starts the poller for the watched printer.
        Generale.ArrayFromRegistry()
        Assert.True(Attendi(Function() InPausa(Coda1)))
        Dim id As Integer = Lp(Coda1, "Trattenuto")
        Assert.True(Attendi(Function() Stato(id) = "pending-held"))

        ' Setting PrintDirectly re-enables the queue. The new job completes while the held one
        ' stays held, so the flag does not release jobs already waiting.
        Generale.arrStampanti(0).PrintDirectly = 1
        Assert.True(Attendi(Function() Not InPausa(Coda1)))
        Dim subito As Integer = Lp(Coda1, "Subito")
        Assert.True(Attendi(Function() Stato(subito) = "completed"))
        Assert.Equal("pending-held", Stato(id))
    End Sub

    <Fact> Public Sub ILavoriVecchiSonoEliminatiEDimenticati()
        Prepara(New String() {Coda1})
        ' With Timing 1, the older job passes the age limit during the 20-second pump while the
        ' later one does not, and once cancelled it also leaves DaEliminare.
        Generale.Timing = 1
        Generale.ArrayFromRegistry()
        Assert.True(Attendi(Function() InPausa(Coda1)))
        Dim vecchio As Integer = Lp(Coda1, "Vecchio")
        Pompa(20)
        Dim nuovo As Integer = Lp(Coda1, "Nuovo")

        Assert.True(Attendi(Function() Stato(vecchio) = "canceled", 60))
        Assert.True(Attendi(Function() Generale.arrStampanti(0).DaEliminare.Count = 0))
        Assert.Equal("pending-held", Stato(nuovo))
    End Sub

    <Fact> Public Sub LaListaMostraAggiornaEToglieILavori()
        Prepara(New String() {Coda1}, New String() {"Documento", "Stato", "ID Processo"})
        ' This is set after Prepara, which forces ENG; the Italian column names then match, and
        ' the Paused status shows as "In pausa".
        Generale.Lang = "ITA"
        Dim f As New frmMain
        f.Show()
        Assert.True(Attendi(Function() InPausa(Coda1)))
        Dim primo As Integer = Lp(Coda1, "Primo")
        Dim secondo As Integer = Lp(Coda1, "Secondo")

        Assert.True(Attendi(Function() f.lstJobs.Items.Count = 2 AndAlso Riga(f, secondo).SubItems(1).Text = "In pausa"))
        Dim r As ListViewItem = Riga(f, primo)
        ' The subitems follow the configured column order: title, translated state, job id.
        Assert.Equal(New String() {"Primo", "In pausa", primo}, r.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text))
        Assert.Equal("2", f.lblQueque.Text)
        Assert.Equal("In pausa", f.lblStatoStamp.Text)

        ' A job cancelled outside the program drops off the list at the next refresh.
        Comando("cancel", CStr(primo))
        Assert.True(Attendi(Function() f.lstJobs.Items.Count = 1))
        Assert.Equal(secondo, f.lstJobs.Items(0).Tag)
        Assert.Empty(Messaggi)
    End Sub

    <Fact> Public Sub SenzaColonneChiedeLeOpzioniPrimaDiAprire()
        Prepara(New String() {Coda1})
        Dim f As New frmMain
        Dialoghi.Enqueue(Sub(o As Form)
                             Dim opz As frmOpzioni = o
                             ' With no columns saved, the window shows a message and opens the
                             ' options before it appears; checking item 2 is expected to give the
                             ' Document column.
                             opz.chklColonne.SetItemChecked(2, True)
                             opz.cmdOK.PerformClick()
                         End Sub)
        f.Show()

        Assert.Equal(New String() {"No columns selected"}, Messaggi)
        Assert.Equal("Document", f.lstJobs.Columns(0).Text)
        Assert.True(f.Visible)
    End Sub

    <Fact> Public Sub StampaSelezionatiETuttiRilascianoILavori()
        Dim f As frmMain = Finestra(Coda1)
        Dim uno As Integer = Lp(Coda1, "Uno")
        Dim due As Integer = Lp(Coda1, "Due")
        Assert.True(Attendi(Function() f.lstJobs.Items.Count = 2 AndAlso Stato(uno) = "pending-held" AndAlso Stato(due) = "pending-held"))

        Riga(f, uno).Selected = True
        f.mnuStampa.PerformClick()
        Assert.True(Attendi(Function() Stato(uno) = "completed"))
        ' Once the released job prints, DaStampare empties and the queue is disabled again, which
        ' keeps the other job held.
        Assert.True(Attendi(Function() Generale.Stampante.DaStampare.Count = 0 AndAlso InPausa(Coda1)))
        Assert.Equal("pending-held", Stato(due))

        ' Print-all asks first: No changes nothing and Yes releases the rest, and both boxes are
        ' recorded.
        Risposte.Enqueue(DialogResult.No)
        Collega(f.XPlklStampaALL)
        Pompa(1)
        Assert.Equal("pending-held", Stato(due))
        Risposte.Enqueue(DialogResult.Yes)
        Collega(f.XPlklStampaALL)
        Assert.True(Attendi(Function() Stato(due) = "completed"))
        Assert.Equal(New String() {"Are you sure?", "Are you sure?"}, Messaggi)
    End Sub

    <Fact> Public Sub EliminaSelezionatiETuttiCancellanoILavori()
        Dim f As frmMain = Finestra(Coda1)
        Dim uno As Integer = Lp(Coda1, "Uno")
        Dim due As Integer = Lp(Coda1, "Due")
        Assert.True(Attendi(Function() f.lstJobs.Items.Count = 2))

        Riga(f, uno).Selected = True
        f.StampaSelezionati()
        ' Deleting a job also removes it from DaStampare, so a released job is cancelled instead
        ' of printed.
        Collega(f.XPlklEliminaSel)
        Assert.Equal(0, Generale.Stampante.DaStampare.Count)
        Assert.True(Attendi(Function() Stato(uno) = "canceled"))

        Risposte.Enqueue(DialogResult.No)
        Collega(f.XPlklEliminaALL)
        Pompa(1)
        Assert.Equal("pending-held", Stato(due))
        Risposte.Enqueue(DialogResult.Yes)
        Collega(f.XPlklEliminaALL)
        Assert.True(Attendi(Function() Stato(due) = "canceled"))
    End Sub

    <Fact> Public Sub SospendiRimetteInAttesaUnLavoroRilasciato()
        Dim f As frmMain = Finestra(Coda1)
        Dim altro As Integer = Lp(Coda1, "Altro")
        Dim uno As Integer = Lp(Coda1, "Uno")
        Assert.True(Attendi(Function() f.lstJobs.Items.Count = 2 AndAlso Stato(uno) = "pending-held"))

        Riga(f, uno).Selected = True
        f.StampaSelezionati()
        ' Sospendi empties DaStampare, and after a second the job is still held and the queue
        ' still paused.
        f.mnuSospendi.PerformClick()

        Assert.Equal(0, Generale.Stampante.DaStampare.Count)
        Pompa(1)
        Assert.Equal("pending-held", Stato(uno))
        Assert.True(InPausa(Coda1))
    End Sub

End Class
