''' <summary>
''' What the tests share: the settings the installer leaves, the CUPS test queues, the message loop,
''' and answers to the message boxes and dialogs the program opens.
''' </summary>
Friend Module Ambiente

    Friend Const App As String = "PaperSaver.NET MP"
    Friend Const Impostazioni As String = "Software\VB and VBA Program Settings\" & App
    Friend Const Avvio As String = "Software\Microsoft\Windows\CurrentVersion\Run"
    Friend Const Coda1 As String = "PS_TEST1"
    Friend Const Coda2 As String = "PS_TEST2"

    ' Text of each message box shown, and the answers to give to the next ones (OK when none)
    Friend Messaggi As New List(Of String)
    Friend Risposte As New Queue(Of DialogResult)
    ' What to do with the next modal forms that open, in order
    Friend Dialoghi As New Queue(Of Action(Of Form))
    Private WithEvents tmrRisposte As Timer

    Private Sub tmrRisposte_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrRisposte.Tick
        For Each f As Form In Application.OpenForms
            If Not f.Visible Or Not f.Modal Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Messaggi.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                f.DialogResult = If(Risposte.Count > 0, Risposte.Dequeue(), DialogResult.OK)
                Exit For
            ElseIf Dialoghi.Count > 0 Then
                Dialoghi.Dequeue()(f)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the message loop, so timers tick, until the condition holds or the time runs out.
    ''' </summary>
    Friend Function Attendi(ByVal condizione As Func(Of Boolean), Optional ByVal secondi As Double = 15) As Boolean
        Dim fine As Date = Now.AddSeconds(secondi)
        Do
            Application.DoEvents()
            If condizione() Then Return True
            Threading.Thread.Sleep(20)
        Loop While Now < fine
        Return False
    End Function

    Friend Sub Pompa(ByVal secondi As Double)
        Attendi(Function() False, secondi)
    End Sub

    ''' <summary>
    ''' Calls a method of the object, its event handlers and protected On... methods too, as a
    ''' user's click or the control itself would.
    ''' </summary>
    Friend Sub Evento(ByVal oggetto As Object, ByVal metodo As String, ByVal ParamArray argomenti() As Object)
        oggetto.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(oggetto, argomenti)
    End Sub

    Friend Sub Collega(ByVal link As LinkLabel)
        Evento(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
    End Sub

    Friend Function Riga(ByVal f As frmMain, ByVal id As Integer) As ListViewItem
        Return f.lstJobs.Items.Cast(Of ListViewItem).FirstOrDefault(Function(r) r.Tag = id)
    End Function

    Friend Function Comando(ByVal nome As String, ByVal argomenti As String) As String
        Dim psi As New ProcessStartInfo(nome, argomenti)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using p As Process = Process.Start(psi)
            Dim testo As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return testo
        End Using
    End Function

    ''' <summary>
    ''' Submits a job with lp and gives its id.
    ''' </summary>
    Friend Function Lp(ByVal coda As String, ByVal titolo As String) As Integer
        Dim risposta As String = Comando("lp", "-d " & coda & " -t " & titolo & " /etc/hostname")
        Return CInt(Text.RegularExpressions.Regex.Match(risposta, coda & "-(\d+)").Groups(1).Value)
    End Function

    ''' <summary>
    ''' The job's state as CUPS has it: pending, pending-held, processing, canceled, completed, ...
    ''' </summary>
    Friend Function Stato(ByVal id As Integer) As String
        Dim risposta As String = Comando("ipptool", "-tv ipp://localhost/jobs/" & id & " get-job-attributes.test")
        Return Text.RegularExpressions.Regex.Match(risposta, "job-state \(enum\) = ([\w-]+)").Groups(1).Value
    End Function

    Friend Function InPausa(ByVal coda As String) As Boolean
        Return Comando("lpstat", "-p " & coda).Contains("disabled")
    End Function

    ''' <summary>
    ''' The main window on the given printers with the Document column, once their pollers have
    ''' paused the queues.
    ''' </summary>
    Friend Function Finestra(ByVal ParamArray stampanti() As String) As frmMain
        Prepara(stampanti, New String() {"Document"})
        Dim f As New frmMain
        f.Show()
        Assert.True(Attendi(Function() stampanti.All(AddressOf InPausa)))
        Return f
    End Function

    ' The registry keys the program uses, as they were before the test
    Private Copia As New List(Of Object())

    ''' <summary>
    ''' Saves the program's settings, then sets them as the installer leaves them: the given
    ''' printers watched (PrintDirectly 0) and the given columns shown.
    ''' </summary>
    Friend Sub Prepara(ByVal stampanti() As String, Optional ByVal colonne() As String = Nothing)
        If tmrRisposte Is Nothing Then
            tmrRisposte = New Timer
            tmrRisposte.Interval = 50
            tmrRisposte.Enabled = True
        End If
        Copia.Clear()
        Salva(Registry.CurrentUser, Impostazioni)
        Using k As RegistryKey = Registry.LocalMachine.OpenSubKey(Avvio)
            Copia.Add(New Object() {Registry.LocalMachine, Avvio, App, k.GetValue(App)})
        End Using
        Registry.CurrentUser.DeleteSubKeyTree(Impostazioni, False)
        For i As Integer = 0 To UBound(stampanti)
            Using k As RegistryKey = Registry.CurrentUser.CreateSubKey(Impostazioni & "\Printers\" & i)
                k.SetValue("Printer", stampanti(i))
                k.SetValue("PrintDirectly", "0")
            End Using
        Next
        If Not colonne Is Nothing Then
            For Each c As String In colonne
                SaveSetting(App, "Columns", "COL" & c, 1)
            Next
        End If
        Generale.Lang = "ENG"
        Generale.Lingua = New Inglese
        Generale.Timing = 0
        Generale.Stampante = Nothing
        Messaggi.Clear()
        Risposte.Clear()
        Dialoghi.Clear()
    End Sub

    Private Sub Salva(ByVal radice As RegistryKey, ByVal percorso As String)
        Using k As RegistryKey = radice.OpenSubKey(percorso)
            If k Is Nothing Then Return
            Copia.Add(New Object() {radice, percorso, Nothing, Nothing})
            For Each n As String In k.GetValueNames()
                Copia.Add(New Object() {radice, percorso, n, k.GetValue(n)})
            Next
            For Each s As String In k.GetSubKeyNames()
                Salva(radice, percorso & "\" & s)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Stops the pollers, closes the forms, empties and resumes the test queues and puts the
    ''' settings back as they were.
    ''' </summary>
    Friend Sub Ripristina()
        If Not Generale.arrStampanti Is Nothing Then
            For Each s As Generale.sStampanti In Generale.arrStampanti
                s.Dispose()
            Next
            Generale.arrStampanti = Nothing
        End If
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            f.Dispose()
        Next
        Application.DoEvents()
        For Each coda As String In New String() {Coda1, Coda2}
            Comando("cancel", "-a " & coda)
            Comando("cupsenable", coda)
        Next
        Registry.CurrentUser.DeleteSubKeyTree(Impostazioni, False)
        For Each v As Object() In Copia
            Using k As RegistryKey = v(0).CreateSubKey(v(1))
                If v(0) Is Registry.LocalMachine And v(3) Is Nothing Then
                    k.DeleteValue(v(2), False)
                ElseIf Not v(2) Is Nothing Then
                    k.SetValue(v(2), v(3))
                End If
            End Using
        Next
    End Sub

End Module
