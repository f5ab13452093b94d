''' <summary>
''' Tests the main window's controls on windows built by Finestra, which waits until every given
''' queue is paused. Between checks, Attendi and Pompa keep the message loop running so that the
''' list and poller timers fire. Modal dialogs are handled by the actions queued in Dialoghi.
''' </summary>
Public Class FinestraTests
    Inherits Prova

    <Fact> Public Sub CambiareStampanteMostraLAltraCoda()
        Dim f As frmMain = Finestra(Coda1, Coda2)
        Dim id As Integer = Lp(Coda2, "Altrove")
        ' Pumping gives the list time to refresh; the job is on Coda2 while Coda1 is shown, so the
        ' list stays empty.
        Pompa(1.5)
        Assert.Equal(0, f.lstJobs.Items.Count)

        f.cbxStampanti.SelectedItem = Coda2
        Assert.True(Attendi(Function() f.lstJobs.Items.Count = 1))
        Assert.Equal(id, f.lstJobs.Items(0).Tag)
        ' The tooltip is set on mouse entry from the selected queue name.
        Evento(f, "cbxStampanti_MouseEnter", f.cbxStampanti, EventArgs.Empty)
        Assert.Equal(Coda2, f.tlpStampante.GetToolTip(f.cbxStampanti))
    End Sub

    <Fact> Public Sub StampaImmediatamenteValePerLaStampanteScelta()
        Dim f As frmMain = Finestra(Coda1, Coda2)
        ' Clicking the checkbox changes only the current printer, index 0, stores the value under
        ' Printers\0 and resumes that queue.
        Evento(f.chkPauseJob, "OnClick", EventArgs.Empty)

        Assert.Equal(1, Generale.arrStampanti(0).PrintDirectly)
        Assert.Equal(0, Generale.arrStampanti(1).PrintDirectly)
        Assert.Equal("1", GetSetting(App, "Printers\0", "PrintDirectly"))
        Assert.True(Attendi(Function() Not InPausa(Coda1)))

        ' After the popup, the submenu holds one item per watched queue, checked where
        ' PrintDirectly is 1; clicking Coda2's item sets its flag without switching printers.
        Evento(f.ctxICO, "OnPopup", EventArgs.Empty)
        Dim voci As Menu.MenuItemCollection = f.mnuStampaImmediatamente.MenuItems
        Assert.Equal(New String() {Coda1, Coda2}, voci.Cast(Of MenuItem).Select(Function(m) m.Text))
        Assert.Equal(New Boolean() {True, False}, voci.Cast(Of MenuItem).Select(Function(m) m.Checked))
        voci(1).PerformClick()
        Assert.True(voci(1).Checked)
        Assert.Equal(1, Generale.arrStampanti(1).PrintDirectly)
    End Sub

    <Fact> Public Sub IconaRiduzioneERipristino()
        Dim f As frmMain = Finestra(Coda1)
        Lp(Coda1, "Uno")
        Assert.True(Attendi(Function() f.nico.Text.Contains("1 jobs in queque on")))
        Assert.Equal("PaperSaver.NET" & vbCrLf & "1 jobs in queque on " & vbCrLf & Coda1, f.nico.Text)

        ' Minimizing hides the window and stops tmrView, and both the double-click and the
        ' Ripristina item must show it again and restart the timer.
        f.WindowState = FormWindowState.Minimized
        Assert.True(Attendi(Function() Not f.Visible))
        Assert.False(f.tmrView.Enabled)
        Evento(f, "nico_DoubleClick", f.nico, EventArgs.Empty)
        Assert.True(Attendi(Function() f.Visible And f.WindowState = FormWindowState.Normal And f.tmrView.Enabled))

        f.WindowState = FormWindowState.Minimized
        Assert.True(Attendi(Function() Not f.Visible))
        f.mnuRiprstina.PerformClick()
        Assert.True(Attendi(Function() f.Visible And f.WindowState = FormWindowState.Normal And f.tmrView.Enabled))

        Dim aperta As Form = Nothing
        ' Closing the dialog inside the handler lets the modal call return, so PerformClick can
        ' finish.
        Dialoghi.Enqueue(Sub(d As Form)
                             aperta = d
                             d.Close()
                         End Sub)
        f.mnuInfo.PerformClick()
        Assert.IsType(Of frmAbout)(aperta)
    End Sub

    <Fact> Public Sub ProprietaStampanteApreIlDialogoDellaCoda()
        Dim f As frmMain = Finestra(Coda1)
        Dim testo As String = ""
        Dialoghi.Enqueue(Sub(d As Form)
                             testo = String.Join(" ", d.Controls.Cast(Of Control).Select(Function(c) c.Text))
                             d.Close()
                         End Sub)
        Collega(f.lklPropStampante)
        Assert.Contains(Coda1, testo)
        ' Paused is expected because the poller disabled the queue before the dialog opened.
        Assert.Contains("Paused", testo)
    End Sub

    <Fact> Public Sub ChiudendoSalvaPosizioneColonneEStampaDiretta()
        Dim f As frmMain = Finestra(Coda1)
        f.Bounds = New Drawing.Rectangle(30, 40, 640, 480)
        f.lstJobs.Columns(0).Width = 123
        f.chkPauseJob.Checked = True
        f.Close()

        Assert.Equal(New String() {"30", "40", "640", "480"}, New String() {"Left", "Top", "Width", "Height"}.Select(Function(k) GetSetting(App, "Panel", k)))
        Assert.Equal("123", GetSetting(App, "Columns", "WHIDocument"))
        Assert.Equal("1", GetSetting(App, "Config", "PrintDirectly"))
    End Sub

End Class
