''' <summary>
''' Drives the options form against a main form built for the given print queues, presses its
''' buttons, then checks the stored settings, the startup registry value, the main form's printer
''' list and job columns, and how the queues then treat new jobs. Each test ends through Prova,
''' whose Dispose calls Ripristina.
''' </summary>
Public Class OpzioniTests
    Inherits Prova

    ''' <summary>
    ''' Set by Opzioni, so the tests can still inspect the main form after the options form closes.
    ''' </summary>
    Private f As frmMain

    Private Function Opzioni(ByVal ParamArray stampanti() As String) As frmOpzioni
        f = Finestra(stampanti)
        Dim opz As New frmOpzioni
        opz.frmMain = f
        opz.Show()
        Return opz
    End Function

    Private Function Voci(ByVal lista As IEnumerable) As String()
        ' ColumnHeader items give their Text and anything else goes through CStr, so one helper
        ' compares list box items and ListView columns alike.
        Return lista.Cast(Of Object).Select(Function(o) CStr(If(TypeOf o Is ColumnHeader, o.Text, o))).ToArray()
    End Function

    <Fact> Public Sub OKRifiutaSenzaStampanteTempoOColonne()
        Dim opz As frmOpzioni = Opzioni(Coda1)
        opz.cmdAllLeft.PerformClick()
        Assert.Empty(opz.lstSelezionate.Items)
        ' Each OK press here fails one check, in order: no printer selected, an empty time, and
        ' then an unchecked column; Messaggi must hold the three messages in that order.
        opz.cmdOK.PerformClick()
        opz.cmdAllRight.PerformClick()
        Assert.Contains(Coda2, Voci(opz.lstSelezionate.Items))
        opz.nudEliminaDopo.Text = ""
        opz.cmdOK.PerformClick()
        opz.nudEliminaDopo.Text = "0"
        opz.chklColonne.SetItemChecked(2, False)
        opz.cmdOK.PerformClick()

        Assert.Equal(New String() {"Select a printer", "Set time for ""Delete job after""", "Select almost a column"}, Messaggi)
        Assert.True(opz.Visible)
        Assert.Equal("", GetSetting(App, "Config", "Timing"))
    End Sub

    <Fact> Public Sub OKSalvaTuttoERifaStampantiEColonne()
        Dim opz As frmOpzioni = Opzioni(Coda1)
        opz.lstStampantiFuori.SelectedItem = Coda2
        ' The double-click handler has no button, so it is raised directly through Evento.
        Evento(opz, "lstStampantiFuori_DoubleClick", opz.lstStampantiFuori, EventArgs.Empty)
        opz.nudEliminaDopo.Text = "5"
        opz.chkLanciaAvvio.Checked = True
        opz.chkLanciaRidotto.Checked = True
        opz.cbxLingue.SelectedIndex = 1
        opz.chklColonne.SetItemChecked(9, True)
        opz.cmdOK.PerformClick()

        Assert.False(opz.Visible)
        ' Choosing the second language stores "ITA", which is why the column and panel headers
        ' below are expected in Italian.
        Assert.Equal(New String() {"5", "1", "ITA"}, New String() {"Timing", "RunMinimized", "Lang"}.Select(Function(k) GetSetting(App, "Config", k)))
        Assert.Equal(5, Generale.Timing)
        Assert.Equal(Application.ExecutablePath, Registry.LocalMachine.OpenSubKey(Avvio).GetValue(App))
        Assert.Equal(New String() {Coda1, Coda2}, Voci(f.cbxStampanti.Items))
        Assert.Equal(New String() {Coda1, Coda2}, Generale.arrStampanti.Select(Function(s) s.Printer))
        Assert.Equal(New String() {"Documento", "ID Processo"}, Voci(f.lstJobs.Columns))
        Assert.Equal("1", GetSetting(App, "Columns", "COLID Processo"))
        Assert.Equal("Azioni", f.XpTBAzioni.HeaderText)

        ' Only the new pollers run: a released job prints
        Dim id As Integer = Lp(Coda1, "Dopo")
        ' Attendi polls until the new job shows in the list and is held, so the new queue is being
        ' watched.
        Assert.True(Attendi(Function() f.lstJobs.Items.Count = 1 AndAlso Stato(id) = "pending-held"))
        f.lstJobs.Items(0).Selected = True
        f.StampaSelezionati()
        Assert.True(Attendi(Function() Stato(id) = "completed"))
    End Sub

    <Fact> Public Sub OKRiprendeLaStampanteTolta()
        Dim opz As frmOpzioni = Opzioni(Coda1, Coda2)
        opz.lstSelezionate.SelectedItem = Coda2
        opz.cmdOneLeft.PerformClick()
        opz.cmdOK.PerformClick()

        Assert.Equal(New String() {Coda1}, Voci(f.cbxStampanti.Items))
        ' Dropping Coda2 from the selection must leave that queue no longer paused, so a new job
        ' there completes without a release.
        Assert.True(Attendi(Function() Not InPausa(Coda2)))
        Dim id As Integer = Lp(Coda2, "Libera")
        Assert.True(Attendi(Function() Stato(id) = "completed"))
    End Sub

    <Fact> Public Sub AnnullaNonCambiaNulla()
        Dim opz As frmOpzioni = Opzioni(Coda1)
        opz.lstSelezionate.SelectedItem = Coda1
        opz.cmdOneLeft.PerformClick()
        opz.nudEliminaDopo.Text = "9"
        opz.cbxLingue.SelectedIndex = 1
        opz.chkLanciaAvvio.Checked = True
        opz.cmbAnnulla.PerformClick()

        Assert.Equal("", GetSetting(App, "Config", "Timing"))
        Assert.Equal("ENG", Generale.Lang)
        Assert.Null(Registry.LocalMachine.OpenSubKey(Avvio).GetValue(App))
        Assert.Equal(New String() {Coda1}, Voci(f.cbxStampanti.Items))
        Assert.Equal(New String() {"Document"}, Voci(f.lstJobs.Columns))
        ' After cancel the main form's view timer must still be running.
        Assert.True(f.tmrView.Enabled)
    End Sub

End Class
