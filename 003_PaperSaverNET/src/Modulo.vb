' Holds print jobs on each configured printer until they are allowed to print or are deleted. Main
' lets only one copy run, picks the registration form or the main form from the stored licence
' type, and runs that form. ArrayFromRegistry builds arrStampanti with one sStampanti for each
' configured printer that is still installed, and menuFromArray lists those printers in the main
' form's combo box. Each sStampanti starts its own timer poller. The poller pauses the queue and
' any new jobs, cancels jobs older than Timing minutes, and prunes its collections of allowed and
' cancelled job IDs against the live queue. Inglese and Italiano hold the interface strings.
Imports PrnCommand

Module Generale

    Friend Stampanti As CPrinters = New CPrintersClass
    Friend Stampante As sStampanti
    Friend arrStampanti() As sStampanti
    Friend Lingua
    ''' <summary>
    ''' Read once, when the module is first used. GetSetting keeps these values under
    ''' HKCU\Software\VB and VBA Program Settings, the same root that ArrayFromRegistry opens
    ''' directly for its Printers section.
    ''' </summary>
    Friend NomeStampante As String = GetSetting("PaperSaver.NET MP", "Config", "Printer", "")
    Friend Lang As String = GetSetting("PaperSaver.NET MP", "Config", "Lang", "ENG")
    ''' <summary>
    ''' Minutes a job may wait before the poller cancels it. A value of 0 turns automatic cancelling
    ''' off. Every printer's poller reads this one value.
    ''' </summary>
    Friend Timing As Integer
    Friend arrColonne() As Object = New Object() {"Machine Name", "User Name", "Document", "Total Pages", "Pages Printed", "Status Text", "Submitted", "Size", "Size Max", "Job ID", "Position", "Priority", "Start Time", "Until Time", "Notify Name", "Print Processor"}

    <STAThread()> _
    Public Sub Main()
        Dim currentProcs() As Process, type As String

        ' The result includes this process, so UBound above 0 means at least two processes share
        ' the name and this copy ends at once.
        currentProcs = Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)
        If UBound(currentProcs) > 0 Then
            End
        End If

        ' An empty or unknown type falls through to the last branch, which reports a corrupted
        ' licence and opens registration.
        type = GetSetting("PaperSaver.NET MP", "Config", "Type", "")
        If type = "Demo" Then
            ' A True result in demo mode offers activation but still allows the main form. A False
            ' result goes straight to registration.
            If Keys.VerificaDemo Then
                Dim myRes As DialogResult
                ' Reads the language setting again instead of using the Lang field. Any value
                ' other than ITA gives English.
                If GetSetting("PaperSaver.NET MP", "Config", "Lang", "ENG") = "ITA" Then
                    myRes = MsgBox("Desideri registrare il prodotto?", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "PaperSaver.NET")
                Else
                    myRes = MsgBox("Do you wish activate the product?", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "PaperSaver.NET")
                End If
                If myRes = MsgBoxResult.Yes Then
                    LanciaReg()
                Else
                    LanciaMain()
                End If
            Else
                LanciaReg()
            End If
        ElseIf type = "Registered" Then
            If Keys.CodiceOK Then
                ' Registered copies open the main form with the registration link hidden.
                LanciaMain(True)
            Else
                If GetSetting("PaperSaver.NET MP", "Config", "Lang", "ENG") = "ITA" Then
                    MsgBox("Licenza corrotta", MsgBoxStyle.Critical, "Errore")
                Else
                    MsgBox("License corrupted", MsgBoxStyle.Critical, "Error")
                End If

                LanciaReg()
            End If
        Else
            If GetSetting("PaperSaver.NET MP", "Config", "Lang", "ENG") = "ITA" Then
                MsgBox("Licenza corrotta", MsgBoxStyle.Critical, "Errore")
            Else
                MsgBox("License corrupted", MsgBoxStyle.Critical, "Error")
            End If

            LanciaReg()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds arrStampanti from the Printers section. Each subkey there stores a Printer name and
    ''' a PrintDirectly flag. Subkeys whose printer is no longer installed are deleted, which is why
    ''' the key is opened writable. The key must exist.
    ''' </summary>
    Friend Sub ArrayFromRegistry()
        Const PRINTERS_INSTALLED_KEY As String = "Software\VB and VBA Program Settings\PaperSaver.NET MP\Printers"
        Dim regKey As Microsoft.Win32.RegistryKey
        Dim regPrinters As Microsoft.Win32.RegistryKey
        ' The pollers of the entries being replaced stop, or they would keep holding jobs.
        If Not arrStampanti Is Nothing Then
            For Each s As sStampanti In arrStampanti
                s.Dispose()
            Next
        End If
        ' Starts empty, so with no printer still installed no empty entry is left in it.
        ReDim arrStampanti(-1)
        regKey = Microsoft.Win32.Registry.CurrentUser
        regPrinters = regKey.OpenSubKey(PRINTERS_INSTALLED_KEY, True)

        ' Get values from the registry
        Dim strSubKeys As String() = regPrinters.GetSubKeyNames()
        Dim strSubKey As String
        Dim rkPrinter As Microsoft.Win32.RegistryKey
        Dim strSchg As String, blnPrinterFind As Boolean, strSprv As String
        Dim n As Integer

        For Each strSubKey In strSubKeys
            rkPrinter = regPrinters.OpenSubKey(strSubKey)
            strSchg = CType(rkPrinter.GetValue("Printer"), String)
            blnPrinterFind = False

            ' A configured printer is kept only if its stored name equals one of the names Windows
            ' reports as installed.
            For Each strSprv In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                If strSprv = strSchg Then
                    blnPrinterFind = True
                    Exit For
                End If
            Next

            If Not blnPrinterFind Then
                regPrinters.DeleteSubKeyTree(strSubKey)
            Else
                ' n counts only the printers that are kept, so the array has no gaps. With subkeys
                ' A (installed), B (gone) and C (installed), A lands at 0 and C at 1.
                ReDim Preserve arrStampanti(n)
                ' The constructor already starts this entry's poller. Timer ticks are delivered
                ' through the message loop, so when this runs on that thread the fields below are
                ' filled before the first tick.
                arrStampanti(n) = New sStampanti
                arrStampanti(n).Printer = strSchg
                ' A value of 1 keeps the queue running and leaves new jobs alone. Any other value
                ' holds jobs until they are allowed to print.
                arrStampanti(n).PrintDirectly = CType(rkPrinter.GetValue("PrintDirectly"), Byte)
                arrStampanti(n).pr = New CPrinterInfoClass
                arrStampanti(n).pr.DeviceName = CType(rkPrinter.GetValue("Printer"), String)
                arrStampanti(n).DaEliminare = New Collection
                arrStampanti(n).DaStampare = New Collection
                n += 1
            End If
            rkPrinter.Close()
        Next
        regPrinters.Close()
    End Sub

    Friend Sub menuFromArray(ByVal f As frmMain)
        Dim m As sStampanti

        ' Printers are added in array order, so the combo box items follow arrStampanti.
        For Each m In arrStampanti
            f.cbxStampanti.Items.Add(m.Printer)
        Next
        ' Selects the first printer, if there is one.
        If f.cbxStampanti.Items.Count > 0 Then f.cbxStampanti.SelectedItem = f.cbxStampanti.Items.Item(0)
    End Sub

    ''' <summary>
    ''' Application.Run blocks until the form closes, so Main returns only then.
    ''' </summary>
    Public Sub LanciaMain(Optional ByVal HideReg As Boolean = False)
        Dim p As New frmMain
        If HideReg Then p.lklRegistra.Visible = False
        Application.Run(p)
    End Sub

    Public Sub LanciaReg()
        Dim p As New frmRegistratore
        Application.Run(p)
    End Sub

    ''' <summary>
    ''' Holds the state for one printer. DaStampare holds IDs of jobs allowed to print, and
    ''' DaEliminare holds IDs already cancelled. Both are keyed by the job ID as a string, and the
    ''' nested poller reads and prunes them.
    ''' </summary>
    Friend Class sStampanti
        Implements IDisposable

        Friend Printer As String
        Friend PrintDirectly As Byte
        Friend pr As CPrinterInfo
        Friend DaStampare As Collection
        Friend DaEliminare As Collection
        Private myTHClass As sThread

        Public Sub New()
            myTHClass = New sThread
            myTHClass.p = Me
            myTHClass.Inizializza()
        End Sub

        Friend Class sThread
            Implements IDisposable

            ''' <summary>
            ''' A Windows Forms timer, so FunzioneTimer runs on the message-loop thread.
            ''' </summary>
            Private tmr As New Timer
            Friend p As sStampanti
            ''' <summary>
            ''' Re-entrancy guard. The MsgBox in the handler pumps messages, so without this flag a
            ''' later tick could enter while an earlier one is still running.
            ''' </summary>
            Private NonUscire As Boolean

            Public Sub New()
                tmr.Enabled = False
            End Sub

            Public Sub Inizializza()
                ' Polls the printer every 100 ms.
                tmr.Interval = 100
                AddHandler tmr.Tick, AddressOf FunzioneTimer
                tmr.Enabled = True
            End Sub

            ''' <summary>
            ''' A snapshot of the queue taken on each tick. The three arrays are parallel: index i
            ''' describes the same job in all of them.
            ''' </summary>
            Private arrID() As Integer
            Private arrSubmitted() As Object
            Private arrPaused() As Boolean

            ''' <summary>
            ''' JobID is a String, so an Integer argument is converted and Collection.Item looks it
            ''' up by key rather than by position. A missing key throws, and the Catch turns that
            ''' into False.
            ''' </summary>
            Public Function CheckDaStampare(ByVal JobID As String) As Boolean
                Dim m As Integer
                Try
                    m = p.DaStampare.Item(JobID)
                    CheckDaStampare = True
                Catch ex As Exception
                    CheckDaStampare = False
                End Try
            End Function

            Public Function CheckDaEliminare(ByVal JobID As String) As Boolean
                Dim m As Integer
                Try
                    m = p.DaEliminare.Item(JobID)
                    CheckDaEliminare = True
                Catch ex As Exception
                    CheckDaEliminare = False
                End Try
            End Function

            Public Sub FunzioneTimer(ByVal sender As Object, ByVal e As System.EventArgs)
                If NonUscire Then Exit Sub
                NonUscire = True
                Try
                    Dim myJ As CPrinterJobInfo
                    ' At queue level, a print-directly printer always runs. Otherwise the queue
                    ' stays paused until at least one job is allowed to print.
                    If p.PrintDirectly = 1 Then
                        p.pr.ControlResume()
                    ElseIf p.DaStampare.Count = 0 Then
                        p.pr.ControlPause()
                    Else : p.pr.ControlResume()
                    End If

                    ' With no jobs there is nothing to track, and the collections keep their IDs
                    ' until a tick sees jobs again. The Finally block still clears the guard.
                    If p.pr.Jobs.Count = 0 Then
                        Exit Sub
                    End If

                    Dim myC As Integer = 0
                    ' The arrays restart at one slot. The loop below fills that slot, because the
                    ' queue is not empty at this point.
                    ReDim arrID(myC)
                    ReDim arrSubmitted(myC)
                    ReDim arrPaused(myC)
                    For Each myJ In p.pr.Jobs
                        ReDim Preserve arrID(myC)
                        arrID(myC) = myJ.JobId
                        ReDim Preserve arrSubmitted(myC)
                        arrSubmitted(myC) = myJ.Submitted
                        ReDim Preserve arrPaused(myC)
                        arrPaused(myC) = myJ.IsPaused
                        myC += 1
                    Next
                    Dim i As Integer, n As Integer, trovato As Boolean, IDj As Integer
                    For i = 0 To UBound(arrID)
                        '====================================================
                        '==== ELIMINA ID SE NON E' GIA' SOSPESO
                        '====================================================
                        If p.PrintDirectly <> 1 Then
                            ' A new job that is not paused, not allowed and not cancelled is
                            ' paused on its own. This way, while the queue runs for an allowed
                            ' job, the other jobs still wait.
                            If Not arrPaused(i) And Not CheckDaStampare(arrID(i)) And Not CheckDaEliminare(arrID(i)) Then
                                p.pr.Jobs.ControlPause(arrID(i))
                            End If
                        End If

                        '====================================================
                        '==== ELIMINA ID SE E' PASSATO IL TEMPO
                        '====================================================
                        If Timing <> 0 Then
                            ' arrSubmitted is an Object array, so AddMinutes is late-bound on the
                            ' stored submission time. With Timing = 30, a job submitted at 10:00
                            ' is cancelled on the first tick at or after 10:30.
                            If Now() >= arrSubmitted(i).AddMinutes(CDbl(Timing)) Then
                                p.pr.Jobs.ControlCancel(arrID(i))
                                ' Cancel is sent on every tick while the job stays in the queue.
                                ' The check stops a duplicate key from reaching Collection.Add,
                                ' which would raise an error.
                                If Not CheckDaEliminare(arrID(i)) Then p.DaEliminare.Add(arrID(i), CStr(arrID(i)))
                            End If
                        End If
                    Next

                    '====================================================
                    '==== CHECK SE GLI ID NELLA CODA DEL COMANDO
                    '==== DI STAMPA SONO ANCORA PRESENTI NELLA CODA
                    '==== SISTEMA DI STAMPA UFFICIALE
                    '====================================================
                    For Each n In p.DaStampare
                        ' trovato stays True only when the ID is missing from the snapshot, which
                        ' means the job has left the queue. Its entry is then removed by its
                        ' string key.
                        trovato = True
                        For Each IDj In arrID
                            If IDj = n Then
                                trovato = False
                            End If
                        Next
                        If trovato Then
                            p.DaStampare.Remove(CStr(n))
                        End If
                    Next
                    ' The same pruning runs for cancelled IDs, so DaEliminare lists only jobs
                    ' still in the queue.
                    For Each n In p.DaEliminare
                        trovato = True
                        For Each IDj In arrID
                            If IDj = n Then
                                trovato = False
                            End If
                        Next
                        If trovato Then
                            p.DaEliminare.Remove(CStr(n))
                        End If
                    Next
                Catch ex As Exception
                    ' Any error shows its message and stops this printer's timer for good. The
                    ' dialog title tells the user to restart the application.
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Lingua.s54)
                    tmr.Enabled = False
                Finally
                    NonUscire = False
                End Try
            End Sub

            Overloads Sub Dispose() Implements IDisposable.Dispose
                ' Detaching the handler means later ticks no longer reach the polling code.
                RemoveHandler tmr.Tick, AddressOf FunzioneTimer
                Me.Finalize()
            End Sub
        End Class

        Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Stops this printer's poller. ArrayFromRegistry calls this on every old entry before
            ' it replaces the array.
            myTHClass.Dispose()
            Me.Finalize()
        End Sub
    End Class
End Module

''' <summary>
''' English interface strings. The field names match Italiano one for one, so code that reads a
''' field by name works with either table; Lingua.s54, for example, is read late-bound.
''' </summary>
Public Class Inglese
    ''' <summary>
    ''' Has no initializer, so it stays Nothing.
    ''' </summary>
    Public s0 As String
    Public s1 As String = "Print all documents"
    Public s2 As String = "Print selected documents"
    Public s3 As String = "Delete selected documents"
    Public s4 As String = "Delete all documents"
    Public s5 As String = "Options"
    Public s6 As String = "Status: "
    Public s7 As String = "Jobs Count: "
    Public s8 As String = "Print Selected"
    Public s9 As String = "Print All"
    Public s10 As String = "Delete Selected"
    Public s11 As String = "Delete All"
    Public s12 As String = "Printer Properties"
    Public s13 As String = "Print immediately"
    Public s14 As String = "The easy way to save paper, ink and money"
    Public s15 As String = "Printer"
    Public s16 As String = "Delete job after"
    Public s18 As String = "minutes (0=Never delete)"
    Public s19 As String = "Run at startup"
    Public s20 As String = "Run minimized"
    Public s21 As String = "Language"
    Public s22 As String = "Columns"
    Public s23 As String = "Cancel"
    Public s24 As String = "English"
    Public s25 As String = "Italian"
    Public s26 As String = "Configure PaperSaver.NET"
    Public s27 As String = "Select a printer"
    Public s28 As String = "Set time for ""Delete job after"""
    Public s29 As String = "Select almost a column"
    Public s30 As String = "Change printer cause all quequed jobs to be printed. Continue?"
    Public s31 As String = "Actions"
    Public s32 As String = "Settings"
    Public s33 As String = "Save ink, paper and money!"
    Public s34 As String = "Select a printer"
    Public s35 As String = "Shutdown application"
    Public s36 As String = "No columns selected"
    Public s37 As String = "Print"
    Public s38 As String = "Delete"
    Public s39 As String = "Pause"
    Public s40 As String = "Show"
    Public s41 As String = "Close"
    Public s42 As String = "Printer"
    Public s43 As String = "Trial: "
    Public s44 As String = " days remaining"
    Public s45 As String = "Right click on icon for menu"
    Public s46 As String = "Background execution"
    Public s47 As String = "Software Version:  "
    Public s48 As String = "This computer program is protected by copyright law and international treaties. " & _
    "Unauthorized duplication or distribution of this program, or any portion of it, " & _
    "may result in severe civil of criminal penalties, and will be prosecuted to the " & _
    "maximum extent possible under the law."
    Public s49 As String = "Registered to: "
    Public s50 As String = "Activation code:   "
    Public s51 As String = "Are you sure?"
    Public s52 As String = "Confirm..."
    Public s53 As String = " jobs in queque on "
    Public s54 As String = "PaperSaver.NET: Close and restart application..."
    Public s55 As String = "Register"
End Class

Public Class Italiano
    Public s0 As String
    Public s1 As String = "Stampa tutti i documenti in coda"
    Public s2 As String = "Stampa documenti selezionati"
    Public s3 As String = "Elimina documenti selezionati"
    Public s4 As String = "Elimina tutti i documenti in coda"
    Public s5 As String = "Opzioni"
    Public s6 As String = "Stato: "
    Public s7 As String = "Processi in coda: "
    Public s8 As String = "Stampa Selezionati"
    Public s9 As String = "Stampa Tutti"
    Public s10 As String = "Elimina Selezionati"
    Public s11 As String = "Elimina Tutti"
    ''' <summary>
    ''' Accented letters are built with ChrW here and in s14 and s35.
    ''' </summary>
    Public s12 As String = "Propriet" & ChrW(224) & " stampante"
    Public s13 As String = "Stampa immediatamente"
    Public s14 As String = "Il metodo pi" & ChrW(249) & " facile per risparmiare carta, inchiostro e soldi"
    Public s15 As String = "Stampante da monitorare"
    Public s16 As String = "Elimina processi dopo"
    Public s18 As String = "minuti (0=Non eliminare)"
    Public s19 As String = "Lancia all'avvio"
    Public s20 As String = "Avvia ridotto a icona"
    Public s21 As String = "Lingua"
    Public s22 As String = "Colonne visualizzate"
    Public s23 As String = "Annulla"
    Public s24 As String = "Inglese"
    Public s25 As String = "Italiano"
    Public s26 As String = "Configura PaperSaver.NET"
    Public s27 As String = "Selezionare una stampante"
    Public s28 As String = "Indicare un tempo di eliminazione"
    Public s29 As String = "Selezionare almeno una colonna"
    Public s30 As String = "Cambiando la stampante i documenti in coda verranno stampati. Proseguire?"
    Public s31 As String = "Azioni"
    Public s32 As String = "Configurazioni"
    Public s33 As String = "Risparmia inchiostro, carta e denaro"
    Public s34 As String = "Nessuna stampante attualmente configurata"
    Public s35 As String = "L'applicazione non pu" & ChrW(242) & " proseguire"
    Public s36 As String = "Nessuna colonna selezionata"
    Public s37 As String = "Stampa"
    Public s38 As String = "Elimina"
    Public s39 As String = "Sospendi"
    Public s40 As String = "Ripristina"
    Public s41 As String = "Chiudi"
    Public s42 As String = "Stampante"
    Public s43 As String = "Valutazione: "
    Public s44 As String = " giorni rimasti"
    Public s45 As String = "Utilizzare il tasto destro del mouse per il menu"
    Public s46 As String = "Esecuzione in background"
    Public s47 As String = "Versione software:  "
    Public s48 As String = "Questo programma è tutelato dalle leggi sui diritti d'autore e dalle disposizioni dei trattati internazionali. " & _
    "La riproduzione o distribuzione non autorizzata di questo programma, o di parte di esso, sarà perseguibile " & _
    "civilmente o penalmente nella misura massima consentita dalla legge in vigore."
    Public s49 As String = "Registrato a:  "
    Public s50 As String = "Codice attivazione  "
    Public s51 As String = "Sei sicuro?"
    Public s52 As String = "Conferma..."
    Public s53 As String = " documenti in sospeso su "
    Public s54 As String = "PaperSaver.NET: Chiudere e riavviare l'applicazione..."
    Public s55 As String = "Registra"
End Class
