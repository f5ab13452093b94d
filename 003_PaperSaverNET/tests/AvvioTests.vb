''' <summary>
''' Tests start-up, translation and licensing against real CUPS queues and the registry. Each test
''' first resets the settings through Prepara, directly or through Finestra. It then drives the
''' forms with clicks, with reflection on handlers, and with Attendi, which pumps messages until a
''' condition holds. The Ambiente timer answers message boxes and modal dialogs and records their
''' texts in Messaggi.
''' </summary>
Public Class AvvioTests
    Inherits Prova

    <Fact> Public Sub TradTraduceNeiDueSensiELasciaIlTestoSconosciuto()
        Assert.Equal("Documento", Traduci.Trad("Document", "ITA"))
        Assert.Equal("Document", Traduci.Trad("Documento", "ENG"))
        Assert.Equal("In pausa", Traduci.Trad("Paused", "ITA"))
        Assert.Equal("Paused", Traduci.Trad("In pausa", "ENG"))
        Assert.Equal("Nessuna", Traduci.Trad("Nessuna", "ITA"))
    End Sub

    <Fact> Public Sub TradAPPMetteLeDidascalieNellaLingua()
        Prepara(New String() {Coda1})
        Using f As New frmMain
            Generale.Lingua = New Italiano
            Traduci.TradAPP(f)
            Assert.Equal("Stampa Selezionati", f.XPlklStampaSel.Text)
            Assert.Equal("Azioni", f.XpTBAzioni.HeaderText)
            Assert.Equal("Ripristina", f.mnuRiprstina.Text)
            Generale.Lingua = New Inglese
            Traduci.TradAPP(f)
            Assert.Equal("Print Selected", f.XPlklStampaSel.Text)
            Assert.Equal("Actions", f.XpTBAzioni.HeaderText)
            Assert.Equal("The easy way to save paper, ink and money", f.npMain.FooterText)
        End Using
    End Sub

    <Fact> Public Sub CodiceOKRifiutaUnCodiceVuotoOSbagliato()
        Prepara(New String() {Coda1})
        SaveSetting(App, "Config", "RegKey", "")
        ' An empty key and a wrong code are both rejected, because the comparison is with a code
        ' derived from the machine name.
        Assert.False(PaperSaver.NET.Keys.CodiceOK)
        SaveSetting(App, "Config", "RegKey", "0123-4567-89AB")
        Assert.False(PaperSaver.NET.Keys.CodiceOK)
    End Sub

    <Fact> Public Sub VerificaDemoValeFinoAllUltimoGiorno()
        Prepara(New String() {Coda1})
        ' Yesterday gives DateDiff -1, and an empty or non-date key gives -1 through IsDate, so
        ' all three fail; today gives 0, the last valid day.
        For Each scaduta As String In New String() {Today.AddDays(-1).ToString("yyyy-MM-dd"), "", "not a date"}
            SaveSetting(App, "Config", "RegKey", scaduta)
            Assert.False(PaperSaver.NET.Keys.VerificaDemo)
        Next
        SaveSetting(App, "Config", "RegKey", Today.ToString("yyyy-MM-dd"))
        Assert.True(PaperSaver.NET.Keys.VerificaDemo)
    End Sub

    <Fact> Public Sub RegistratoreRifiutaUnCodiceSbagliatoERimetteLaChiave()
        Dim m As frmMain = Finestra(Coda1)
        Dim ultimo As String = Today.AddDays(10).ToString("yyyy-MM-dd")
        SaveSetting(App, "Config", "Type", "Demo")
        SaveSetting(App, "Config", "RegKey", ultimo)
        Dim f As New frmRegistratore
        f.Show()
        ' Ten days ahead gives DateDiff 10, placed between the trial strings of the English set
        ' that Prepara installs.
        Assert.Equal("Trial: 10 days remaining", f.lblDemo.Text)

        f.txtCodice.Text = "0123-4567-89AB"
        f.cmdRegistra.PerformClick()

        ' The refused code shows one box, restores the trial date and Type, and leaves the form
        ' open.
        Assert.Equal(New String() {"License corrupted"}, Messaggi)
        Assert.Equal(ultimo, GetSetting(App, "Config", "RegKey"))
        Assert.Equal("Demo", GetSetting(App, "Config", "Type"))
        Assert.True(f.Visible)
        f.Close()

        ' Opened from the main window: after a refused code and Close, the list refreshes again
        Collega(m.lklRegistra)
        Assert.True(Attendi(Function() Not m.Visible))
        f = Application.OpenForms.OfType(Of frmRegistratore)().Single()
        f.txtCodice.Text = "0123-4567-89AB"
        f.cmdRegistra.PerformClick()
        f.cmdChiudi.PerformClick()
        Dim id As Integer = Lp(Coda1, "Uno")
        Assert.True(Attendi(Function() m.Visible And Riga(m, id) IsNot Nothing))
    End Sub

    <Fact> Public Sub LaFinestraSiApreConStampanteColonneLinguaEPosizione()
        Prepara(New String() {Coda1, Coda2}, New String() {"Documento", "ID Processo"})
        ' Prepara forces ENG, so Italian must be set after it and before Show.
        Generale.Lang = "ITA"
        SaveSetting(App, "Panel", "Left", 50)
        SaveSetting(App, "Panel", "Top", 60)
        SaveSetting(App, "Panel", "Width", 700)
        SaveSetting(App, "Panel", "Height", 400)
        Dim f As New frmMain
        f.Show()

        ' The first watched printer becomes the current one, the columns come from their Italian
        ' names, and the Panel settings give the bounds.
        Assert.Equal(Coda1, Generale.Stampante.Printer)
        Assert.Equal(New String() {"Documento", "ID Processo"}, f.lstJobs.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
        Assert.Equal("Azioni", f.XpTBAzioni.HeaderText)
        Assert.Equal(New Drawing.Rectangle(50, 60, 700, 400), f.Bounds)
        Assert.Empty(Messaggi)
    End Sub

    <Fact> Public Sub SenzaStampanteInstallataChiedeLeOpzioni()
        ' PS_TOLTA is not an installed queue, so the window asks for a printer, and the queued
        ' handler moves Coda1 into the watched list.
        Prepara(New String() {"PS_TOLTA"}, New String() {"Document"})
        Dialoghi.Enqueue(Sub(opz As frmOpzioni)
                             opz.lstStampantiFuori.SelectedItem = Coda1
                             opz.cmdOneRight.PerformClick()
                             opz.cmdOK.PerformClick()
                         End Sub)
        Dim f As New frmMain
        f.Show()

        Assert.Equal(New String() {"Select a printer"}, Messaggi)
        Assert.Equal(New Object() {Coda1}, f.cbxStampanti.Items.Cast(Of Object))
        Assert.True(Attendi(Function() InPausa(Coda1)))
        Dim id As Integer = Lp(Coda1, "Dopo")
        Assert.True(Attendi(Function() f.lstJobs.Items.Count = 1 AndAlso Stato(id) = "pending-held"))
    End Sub

    <Fact> Public Sub AvvioRidottoTrattieneILavoriEMostraLaListaDallIcona()
        Prepara(New String() {Coda1}, New String() {"Document"})
        ' Started minimized, the window stays hidden, out of the taskbar and with its list timer
        ' off, yet the poller still pauses the queue and holds jobs.
        SaveSetting(App, "Config", "RunMinimized", 1)
        Dim f As New frmMain
        f.Show()
        Assert.True(Attendi(Function() InPausa(Coda1)))
        Dim id As Integer = Lp(Coda1, "Ridotto")
        Assert.True(Attendi(Function() Stato(id) = "pending-held"))
        Assert.False(f.Visible Or f.ShowInTaskbar Or f.tmrView.Enabled)

        ' The double-click handler is private, so Evento calls it by reflection, as the tray icon
        ' would.
        Evento(f, "nico_DoubleClick", f.nico, EventArgs.Empty)
        Assert.True(Attendi(Function() f.Visible And f.lstJobs.Items.Count = 1))
        Assert.Equal(id, f.lstJobs.Items(0).Tag)
        Assert.Empty(Messaggi)
    End Sub

End Class
