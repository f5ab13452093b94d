''' <summary>
''' Translates between English and Italian. Trad looks a text up in a fixed table of column names
''' and printer and job states, and TradStatusText does the same for the language in Generale.Lang.
''' TradAPP sets the main window's captions from the current Lingua string set. The search is
''' linear, and the first row where either column matches wins.
''' </summary>
Module Traduci

    ' Coppie Inglese / Italiano: nomi delle colonne e stati di stampanti e processi
    Private ReadOnly Testi(,) As String = { _
        {"Machine Name", "Nome Macchina"}, {"User Name", "Nome Utente"}, {"Document", "Documento"}, _
        {"Total Pages", "Pagine Totali"}, {"Pages Printed", "Pagine Stampate"}, {"Status Text", "Stato"}, _
        {"Submitted", "Inviato"}, {"Size", "Dimensione"}, {"Size Max", "Dimensione Max"}, _
        {"Job ID", "ID Processo"}, {"Position", "Posizione"}, {"Priority", "Priorit" & ChrW(224)}, _
        {"Start Time", "Ora Inizio"}, {"Until Time", "Ora Fine"}, {"Notify Name", "Nome Notifica"}, _
        {"Print Processor", "Processore di Stampa"}, _
        {"Ready", "Pronta"}, {"Paused", "In pausa"}, {"Error", "Errore"}, _
        {"PendingDeletion", "Eliminazione in corso"}, {"PaperJam", "Carta inceppata"}, _
        {"PaperOut", "Carta esaurita"}, {"ManualFeed", "Alimentazione manuale"}, _
        {"PaperProblem", "Problema carta"}, {"Offline", "Non in linea"}, {"IoActive", "I/O attivo"}, _
        {"Busy", "Occupata"}, {"Printing", "In stampa"}, {"OutputBinFull", "Raccoglitore pieno"}, _
        {"NotAvailable", "Non disponibile"}, {"Waiting", "In attesa"}, {"Processing", "Elaborazione"}, _
        {"Initializing", "Inizializzazione"}, {"WarmingUp", "Riscaldamento"}, {"TonerLow", "Toner scarso"}, _
        {"NoToner", "Toner esaurito"}, {"PagePrint", "Stampa pagina"}, _
        {"UserIntervention", "Intervento utente"}, {"OutOfMemory", "Memoria esaurita"}, _
        {"DoorOpen", "Sportello aperto"}, {"ServerUnknown", "Server sconosciuto"}, _
        {"Deleting", "In eliminazione"}, {"Spooling", "In spooling"}, {"Printed", "Stampato"}, _
        {"Deleted", "Eliminato"}, {"Blocked", "Bloccato"}, {"UserInt", "Intervento richiesto"}, _
        {"Restart", "Riavvio"}}

    ''' <summary>
    ''' Il testo nella lingua richiesta ("ENG" o "ITA"), dato in una qualsiasi delle due; un testo
    ''' sconosciuto torna invariato.
    ''' </summary>
    Friend Function Trad(ByVal Testo As String, ByVal Lingua As String) As String
        Dim i As Integer
        ' Both columns are searched, so the caller need not know which language the text is in:
        ' "In pausa" with "ENG" finds the Paused row and gives "Paused".
        For i = 0 To UBound(Testi, 1)
            If Testi(i, 0) = Testo Or Testi(i, 1) = Testo Then
                ' Any language other than "ITA" gets the English column.
                If Lingua = "ITA" Then Return Testi(i, 1)
                Return Testi(i, 0)
            End If
        Next
        ' With no match, as with "Nessuna", the input comes back as it was given.
        Return Testo
    End Function

    Friend Function TradStatusText(ByVal Testo As String) As String
        ' This follows Generale.Lang, not the Lingua object that TradAPP reads, so the two must
        ' agree for status texts and captions to share a language.
        Return Trad(Testo, Generale.Lang)
    End Function

    ''' <summary>
    ''' It only reads the strings, so calling it again after replacing Lingua switches every
    ''' caption; the print-now menu item and the pause checkbox share one string.
    ''' </summary>
    Friend Sub TradAPP(ByVal f As frmMain)
        f.XpTBAzioni.HeaderText = Lingua.s31
        f.XPTBOpzioni.HeaderText = Lingua.s5
        f.XpTBInfo.HeaderText = Lingua.s42
        f.XPlklStampaSel.Text = Lingua.s8
        f.XPlklStampaALL.Text = Lingua.s9
        f.XPlklEliminaSel.Text = Lingua.s10
        f.XPlklEliminaALL.Text = Lingua.s11
        f.lklPropStampante.Text = Lingua.s12
        f.chkPauseJob.Text = Lingua.s13
        f.XPlklOpzioni.Text = Lingua.s32
        f.npMain.FooterText = Lingua.s14
        f.lklRegistra.Text = Lingua.s55
        f.mnuStampa.Text = Lingua.s37
        f.mnuElimina.Text = Lingua.s38
        f.mnuSospendi.Text = Lingua.s39
        f.mnuStampaImmediatamente.Text = Lingua.s13
        f.mnuRiprstina.Text = Lingua.s40
        f.mnuChiudi.Text = Lingua.s41
    End Sub

End Module
