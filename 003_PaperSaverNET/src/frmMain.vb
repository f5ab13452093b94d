' Main window that mirrors the print queue of one watched printer in a list and lets the user
' release, delete or pause its jobs. Load restores layout, language and visible columns from the
' stored settings, then picks the printer entry matching the combo box into Generale.Stampante,
' which every other handler reads. While the window is shown, tmrView keeps the list in step with
' the spooler, matching rows to jobs through the job id kept in each item's Tag. Release and
' delete keep a job id in at most one of the Stampante.DaStampare and Stampante.DaEliminare
' collections, then resume or cancel it in the spooler. Minimizing hides the window to the tray
' and stops refreshing; closing saves the layout for the next Load.
Imports Microsoft.Win32
Imports PaperSaver.NET.Generale

Public Class frmMain

    ''' <summary>
    ''' Gate for frmMain_Resize. It stays False until the end of frmMain_Load, so the Left/Top/Width
    ''' changes and the minimized start made during Load don't hide the window, show the balloon or
    ''' toggle tmrView.
    ''' </summary>
    Dim AbilitaResize As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Mono hangs when ShowInTaskbar changes in Load on a minimized start, so it is set here,
        ' before the window exists
        ShowInTaskbar = GetSetting("PaperSaver.NET MP", "Config", "RunMinimized", 0) <> 1
    End Sub

    ''' <summary>
    ''' Each tick rebuilds the list only while tmrView runs; Resize stops it when minimized, so a
    ''' hidden window does no spooler polling.
    ''' </summary>
    Private Sub tmrView_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrView.Tick
        PopolaListView()
    End Sub

    ''' <summary>
    ''' Syncs lstJobs with Stampante.pr.Jobs in three passes: drop rows whose Tag matches no current
    ''' job, rewrite cells of rows that still match, then append a row for each job with no row yet.
    ''' The row's Tag holds the job id and is the only key; column headers are matched by translated
    ''' name, so each column finds its job field whatever order the saved settings gave the columns.
    ''' </summary>
    Friend Sub PopolaListView()
        ' With no watched printer installed there is no queue to show.
        If Generale.Stampante Is Nothing Then Exit Sub
        Try
            'populate list view info for each printer
            Dim add As Boolean
            Dim addX As Boolean

            ' The checkbox follows the printer entry's stored flag on every refresh, which is why
            ' chkPauseJob_Click stops the timer while it writes the flag.
            If Generale.Stampante.PrintDirectly = 1 Then
                chkPauseJob.Checked = True
            Else
                chkPauseJob.Checked = False
            End If

            '1. eliminazione di eventuali tasks non più in coda
            Dim My_item As ListViewItem
            ' A row survives only if some current job has the id in its Tag; a job that left the
            ' queue since the last tick loses its row here.
            For Each My_item In lstJobs.Items
                add = True
                For Each job2 As PrnCommand.CPrinterJobInfo In Generale.Stampante.pr.Jobs
                    If job2.JobId = My_item.Tag Then
                        add = False
                    End If
                Next job2
                If add = True Then My_item.Remove()
            Next My_item

            'update dei dati relativi alle JOBS già in coda
            For Each job2 As PrnCommand.CPrinterJobInfo In Generale.Stampante.pr.Jobs
                For Each lstJob As ListViewItem In lstJobs.Items
                    If job2.JobId = lstJob.Tag Then
                        ' Column 0 is the item's own Text, not a subitem, so it is filled by a
                        ' separate Select on the first header. Example: headers "Job ID",
                        ' "Document", "Status Text" put the id in Text, the document in
                        ' SubItems(1) and the translated status in SubItems(2).
                        Select Case Traduci.Trad(lstJobs.Columns(0).Text, Generale.Lang)
                            Case Traduci.Trad("Document", Generale.Lang)
                                If lstJob.Text <> job2.Document Then
                                    lstJob.Text = job2.Document
                                End If
                            Case Traduci.Trad("Job ID", Generale.Lang)
                                If lstJob.Text <> job2.JobId Then
                                    lstJob.Text = job2.JobId
                                End If
                            Case Traduci.Trad("Machine Name", Generale.Lang)
                                If lstJob.Text <> job2.MachineName Then
                                    lstJob.Text = job2.MachineName
                                End If
                            Case Traduci.Trad("Notify Name", Generale.Lang)
                                If lstJob.Text <> job2.NotifyName Then
                                    lstJob.Text = job2.NotifyName
                                End If
                            Case Traduci.Trad("Pages Printed", Generale.Lang)
                                If lstJob.Text <> job2.PagesPrinted Then
                                    lstJob.Text = job2.PagesPrinted
                                End If
                            Case Traduci.Trad("Position", Generale.Lang)
                                If lstJob.Text <> job2.Position Then
                                    lstJob.Text = job2.Position
                                End If
                            Case Traduci.Trad("Print Processor", Generale.Lang)
                                If lstJob.Text <> job2.PrintProcessor Then
                                    lstJob.Text = job2.PrintProcessor
                                End If
                            Case Traduci.Trad("Priority", Generale.Lang)
                                If lstJob.Text <> job2.Priority Then
                                    lstJob.Text = job2.Priority
                                End If
                            Case Traduci.Trad("Size", Generale.Lang)
                                If lstJob.Text <> job2.Size Then
                                    lstJob.Text = job2.Size
                                End If
                            Case Traduci.Trad("Size Max", Generale.Lang)
                                If lstJob.Text <> job2.SizeMax Then
                                    lstJob.Text = job2.SizeMax
                                End If
                            Case Traduci.Trad("Start Time", Generale.Lang)
                                If lstJob.Text <> job2.StartTime Then
                                    lstJob.Text = job2.StartTime
                                End If
                            Case Traduci.Trad("Status Text", Generale.Lang)
                                ' Status is rewritten on every pass with no compare, because the
                                ' cell holds the translated text, not the raw spooler value.
                                lstJob.Text = Traduci.TradStatusText(job2.StatusText)
                            Case Traduci.Trad("Submitted", Generale.Lang)
                                If lstJob.Text <> job2.Submitted Then
                                    lstJob.Text = job2.Submitted
                                End If
                            Case Traduci.Trad("Total Pages", Generale.Lang)
                                If lstJob.Text <> job2.TotalPages Then
                                    lstJob.Text = job2.TotalPages
                                End If
                            Case Traduci.Trad("Until Time", Generale.Lang)
                                If lstJob.Text <> job2.UntilTime Then
                                    lstJob.Text = job2.UntilTime
                                End If
                            Case Traduci.Trad("User Name", Generale.Lang)
                                If lstJob.Text <> job2.UserName Then
                                    lstJob.Text = job2.UserName
                                End If
                        End Select
                        ' Starts at 1 since SubItems(0) is the item Text already set above; index
                        ' i relies on the row having been built with the same column order.
                        For i As Int16 = 1 To lstJobs.Columns.Count - 1
                            Select Case Traduci.Trad(lstJobs.Columns(i).Text, Generale.Lang)
                                Case Traduci.Trad("Document", Generale.Lang)
                                    lstJob.SubItems(i).Text = job2.Document
                                Case Traduci.Trad("Job ID", Generale.Lang)
                                    lstJob.SubItems(i).Text = job2.JobId
                                Case Traduci.Trad("Machine Name", Generale.Lang)
                                    lstJob.SubItems(i).Text = job2.MachineName
                                Case Traduci.Trad("Notify Name", Generale.Lang)
                                    lstJob.SubItems(i).Text = job2.NotifyName
                                Case Traduci.Trad("Pages Printed", Generale.Lang)
                                    lstJob.SubItems(i).Text = job2.PagesPrinted
                                Case Traduci.Trad("Position", Generale.Lang)
                                    lstJob.SubItems(i).Text = job2.Position
                                Case Traduci.Trad("Print Processor", Generale.Lang)
                                    lstJob.SubItems(i).Text = job2.PrintProcessor
                                Case Traduci.Trad("Priority", Generale.Lang)
                                    lstJob.SubItems(i).Text = job2.Priority
                                Case Traduci.Trad("Size", Generale.Lang)
                                    lstJob.SubItems(i).Text = job2.Size
                                Case Traduci.Trad("Size Max", Generale.Lang)
                                    lstJob.SubItems(i).Text = job2.SizeMax
                                Case Traduci.Trad("Start Time", Generale.Lang)
                                    lstJob.SubItems(i).Text = job2.StartTime
                                Case Traduci.Trad("Status Text", Generale.Lang)
                                    lstJob.SubItems(i).Text = Traduci.TradStatusText(job2.StatusText)
                                Case Traduci.Trad("Submitted", Generale.Lang)
                                    lstJob.SubItems(i).Text = job2.Submitted
                                Case Traduci.Trad("Total Pages", Generale.Lang)
                                    lstJob.SubItems(i).Text = job2.TotalPages
                                Case Traduci.Trad("Until Time", Generale.Lang)
                                    lstJob.SubItems(i).Text = job2.UntilTime
                                Case Traduci.Trad("User Name", Generale.Lang)
                                    lstJob.SubItems(i).Text = job2.UserName
                            End Select
                        Next
                    End If
                Next lstJob
            Next job2

            '3. aggiunta delle nuove JOB
            For Each job2 As PrnCommand.CPrinterJobInfo In Generale.Stampante.pr.Jobs
                ' A job is added only when no row carries its id, so repeated ticks never
                ' duplicate a row.
                addX = True
                For Each lstJob As ListViewItem In lstJobs.Items
                    If job2.JobId = lstJob.Tag Then
                        addX = False
                    End If
                Next lstJob
                If addX Then
                    Dim jobX As New ListViewItem
                    Select Case Traduci.Trad(lstJobs.Columns(0).Text, Generale.Lang)
                        Case Traduci.Trad("Document", Generale.Lang)
                            jobX.Text = job2.Document
                        Case Traduci.Trad("Job ID", Generale.Lang)
                            jobX.Text = job2.JobId
                        Case Traduci.Trad("Machine Name", Generale.Lang)
                            jobX.Text = job2.MachineName
                        Case Traduci.Trad("Notify Name", Generale.Lang)
                            jobX.Text = job2.NotifyName
                        Case Traduci.Trad("Pages Printed", Generale.Lang)
                            jobX.Text = job2.PagesPrinted
                        Case Traduci.Trad("Position", Generale.Lang)
                            jobX.Text = job2.Position
                        Case Traduci.Trad("Print Processor", Generale.Lang)
                            jobX.Text = job2.PrintProcessor
                        Case Traduci.Trad("Priority", Generale.Lang)
                            jobX.Text = job2.Priority
                        Case Traduci.Trad("Size", Generale.Lang)
                            jobX.Text = job2.Size
                        Case Traduci.Trad("Size Max", Generale.Lang)
                            jobX.Text = job2.SizeMax
                        Case Traduci.Trad("Start Time", Generale.Lang)
                            jobX.Text = job2.StartTime
                        Case Traduci.Trad("Status Text", Generale.Lang)
                            jobX.Text = Traduci.TradStatusText(job2.StatusText)
                        Case Traduci.Trad("Submitted", Generale.Lang)
                            jobX.Text = job2.Submitted
                        Case Traduci.Trad("Total Pages", Generale.Lang)
                            jobX.Text = job2.TotalPages
                        Case Traduci.Trad("Until Time", Generale.Lang)
                            jobX.Text = job2.UntilTime
                        Case Traduci.Trad("User Name", Generale.Lang)
                            jobX.Text = job2.UserName
                    End Select
                    ' SubItems.Add appends in column order, so the Nth added subitem lands under
                    ' header N; a header matching no Case adds nothing and would shift later cells
                    ' left.
                    For i As Int16 = 1 To lstJobs.Columns.Count - 1
                        Select Case Traduci.Trad(lstJobs.Columns(i).Text, Generale.Lang)
                            Case Traduci.Trad("Document", Generale.Lang)
                                jobX.SubItems.Add(job2.Document)
                            Case Traduci.Trad("Job ID", Generale.Lang)
                                jobX.SubItems.Add(job2.JobId)
                            Case Traduci.Trad("Machine Name", Generale.Lang)
                                jobX.SubItems.Add(job2.MachineName)
                            Case Traduci.Trad("Notify Name", Generale.Lang)
                                jobX.SubItems.Add(job2.NotifyName)
                            Case Traduci.Trad("Pages Printed", Generale.Lang)
                                jobX.SubItems.Add(job2.PagesPrinted)
                            Case Traduci.Trad("Position", Generale.Lang)
                                jobX.SubItems.Add(job2.Position)
                            Case Traduci.Trad("Print Processor", Generale.Lang)
                                jobX.SubItems.Add(job2.PrintProcessor)
                            Case Traduci.Trad("Priority", Generale.Lang)
                                jobX.SubItems.Add(job2.Priority)
                            Case Traduci.Trad("Size", Generale.Lang)
                                jobX.SubItems.Add(job2.Size)
                            Case Traduci.Trad("Size Max", Generale.Lang)
                                jobX.SubItems.Add(job2.SizeMax)
                            Case Traduci.Trad("Start Time", Generale.Lang)
                                jobX.SubItems.Add(job2.StartTime)
                            Case Traduci.Trad("Status Text", Generale.Lang)
                                jobX.SubItems.Add(Traduci.TradStatusText(job2.StatusText))
                            Case Traduci.Trad("Submitted", Generale.Lang)
                                jobX.SubItems.Add(job2.Submitted)
                            Case Traduci.Trad("Total Pages", Generale.Lang)
                                jobX.SubItems.Add(job2.TotalPages)
                            Case Traduci.Trad("Until Time", Generale.Lang)
                                jobX.SubItems.Add(job2.UntilTime)
                            Case Traduci.Trad("User Name", Generale.Lang)
                                jobX.SubItems.Add(job2.UserName)
                        End Select
                    Next

                    ' The Tag set here is what the removal and update passes and every
                    ' release/delete/pause action read back as the job id.
                    jobX.Tag = job2.JobId
                    lstJobs.Items.Add(jobX)
                End If
            Next job2

            lblQueque.Text = Generale.Stampante.pr.Jobs.Count
            lblStatoStamp.Text = Traduci.Trad(Generale.Stampante.pr.StatusText, Generale.Lang)
        Catch ex As Exception
            ' Any failure while reading the queue only shows a message box; the list keeps
            ' whatever the passes had finished.
            MsgBox(ex.Message)
        End Try
        ' Runs on every refresh, outside Try, so also after a failed one.
        GC.Collect()
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetSetting returns the given default when the key is absent, so every read below passes
        ' a value that marks "never stored".
        Timing = GetSetting("PaperSaver.NET MP", "Config", "Timing", 0)

        ' The printer array must be loaded before menuFromArray builds the printer entries that
        ' the rest of Load checks through cbxStampanti.
        ArrayFromRegistry()
        menuFromArray(Me)

        ' Any language code other than ITA or ENG leaves Generale.Lingua unchanged.
        Select Case Generale.Lang
            Case "ITA"
                Generale.Lingua = New Italiano
            Case "ENG"
                Generale.Lingua = New Inglese
        End Select

        ' With RunMinimized = 1 the window starts minimized and stays off the taskbar; since
        ' AbilitaResize is still False, this doesn't hide it yet.
        If GetSetting("PaperSaver.NET MP", "Config", "RunMinimized", 0) = 1 Then
            Me.WindowState = FormWindowState.Minimized
            Me.ShowInTaskbar = False
        End If
        Traduci.TradAPP(Me)

        ' 999999 as default means "no saved value": a stored value replaces it, otherwise the
        ' window sits 10 pixels from the screen's top-left corner.
        If GetSetting("PaperSaver.NET MP", "Panel", "Left", 999999) <> 999999 Then
            Me.Left = GetSetting("PaperSaver.NET MP", "Panel", "Left", "")
        Else
            Me.Left = 10
        End If
        If GetSetting("PaperSaver.NET MP", "Panel", "Top", 999999) <> 999999 Then
            Me.Top = GetSetting("PaperSaver.NET MP", "Panel", "Top", "")
        Else
            Me.Top = 10
        End If
        ' Height has no fallback; without a saved value the designer height stays.
        If GetSetting("PaperSaver.NET MP", "Panel", "Height", 999999) <> 999999 Then
            Me.Height = GetSetting("PaperSaver.NET MP", "Panel", "Height", "")
        End If
        If GetSetting("PaperSaver.NET MP", "Panel", "Width", 999999) <> 999999 Then
            Me.Width = GetSetting("PaperSaver.NET MP", "Panel", "Width", "")
        Else
            ' Example: on a 1920-pixel-wide primary screen the width becomes 1900, which with Left
            ' = 10 leaves a 10-pixel margin on both sides.
            Me.Width = Screen.PrimaryScreen.Bounds.Width - 20
        End If

        ' Columns appear in arrColonne order, each only if its COL setting is 1. Width defaults to
        ' 60 unless a WHI setting exists, the same key form frmMain_Closing writes.
        For Each x As String In Generale.arrColonne
            If GetSetting("PaperSaver.NET MP", "Columns", "COL" & Traduci.Trad(x, Generale.Lang), 0) = 1 Then
                'set space for inserimento colonne
                Dim oColumn As ColumnHeader = lstJobs.Columns.Add(Traduci.Trad(x, Generale.Lang), 60, HorizontalAlignment.Left)
                If GetSetting("PaperSaver.NET MP", "Columns", "WHI" & Traduci.Trad(x, Generale.Lang), "9999") <> "9999" Then
                    oColumn.Width = GetSetting("PaperSaver.NET MP", "Columns", "WHI" & Traduci.Trad(x, Generale.Lang), "")
                End If
            End If
        Next

        ' With no visible column, or no watched printer still installed, the list has nothing to
        ' show. The user must pick them in the options dialog, and Cancel ends the whole process.
        If lstJobs.Columns.Count = 0 Or cbxStampanti.Items.Count = 0 Then
            ' The message names the missing printer when the combo is empty, otherwise the missing
            ' columns.
            MsgBox(IIf(cbxStampanti.Items.Count = 0, Lingua.s27, Lingua.s36), MsgBoxStyle.Exclamation, "PaperSaver.NET")
            Dim opz As New frmOpzioni
            opz.frmMain = Me
            If opz.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                MsgBox(Lingua.s35, MsgBoxStyle.Critical, "PaperSaver.NET")
                End
            End If
        End If

        lblStatoStampD.Text = Lingua.s6
        lblQuequeD.Text = Lingua.s7
        ' Stampante comes from the combo's selection, so the queue labels below read the printer
        ' chosen there or in the options dialog.
        Generale.Stampante = CheckPrinter()

        lblQueque.Text = Generale.Stampante.pr.Jobs.Count
        lblStatoStamp.Text = Traduci.Trad(Generale.Stampante.pr.StatusText, Generale.Lang)

        ' A minimized start leaves tmrView off; it starts on restore through Resize, the tray menu
        ' or a double-click on the icon.
        If Me.WindowState <> FormWindowState.Minimized Then
            Me.tmrView.Enabled = True
        End If

        ' The tray-icon timer runs even when minimized, since the tooltip is the only view of the
        ' queue then.
        Me.tmrICO.Enabled = True

        ' Set last so only user-driven resizes from here on go through frmMain_Resize.
        Me.AbilitaResize = True
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.AbilitaResize Then
            ' Minimizing removes the window entirely, leaving only the tray icon, shows a 15000 ms
            ' balloon and stops list refreshing.
            If Me.WindowState = FormWindowState.Minimized Then
                Me.Visible = False
                Me.nico.ShowBalloon(HansBlomme.Windows.Forms.NotifyIcon.EBalloonIcon.Info, Lingua.s45, Lingua.s46, 15000)
                Me.tmrView.Enabled = False
            Else
                Me.tmrView.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves what Load reads back: window bounds, each visible column's width under "WHI" plus its
    ''' header text, and the checkbox as PrintDirectly 1 or 0.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        SaveSetting("PaperSaver.NET MP", "Panel", "Left", Me.Left)
        SaveSetting("PaperSaver.NET MP", "Panel", "Top", Me.Top)
        SaveSetting("PaperSaver.NET MP", "Panel", "Width", Me.Width)
        SaveSetting("PaperSaver.NET MP", "Panel", "Height", Me.Height)

        Dim x2 As ColumnHeader
        For Each x2 In lstJobs.Columns
            SaveSetting("PaperSaver.NET MP", "Columns", "WHI" & Traduci.Trad(x2.Text, Generale.Lang), x2.Width)
        Next
        If chkPauseJob.Checked = True Then
            SaveSetting("PaperSaver.NET MP", "Config", "PrintDirectly", 1)
        Else
            SaveSetting("PaperSaver.NET MP", "Config", "PrintDirectly", 0)
        End If
    End Sub

    ''' <summary>
    ''' After a Yes, releases every listed job: its id is put into DaStampare, dropped from
    ''' DaEliminare so no id sits in both, and the job is resumed in the spooler.
    ''' </summary>
    Public Sub StampaTutti()
        'indico i job da stampare
        Dim rispTutti As DialogResult = MsgBox(Generale.Lingua.s51, MsgBoxStyle.YesNo, Generale.Lingua.s52)
        If rispTutti = Windows.Forms.DialogResult.No Then Exit Sub
        Dim lvItem As ListViewItem
        For Each lvItem In lstJobs.Items
            ' The collection is keyed by job id; CheckDaStampare guards Add, which throws on a
            ' duplicate key.
            If Not CheckDaStampare(lvItem.Tag) Then
                Stampante.DaStampare.Add(lvItem.Tag, lvItem.Tag)
            End If
            If CheckDaEliminare(lvItem.Tag) Then
                ' CStr makes Remove look the job up by key; a numeric argument would be taken as a
                ' position in the collection.
                Stampante.DaEliminare.Remove(CStr(lvItem.Tag))
            End If
            Stampante.pr.Jobs.ControlResume(lvItem.Tag)
        Next
    End Sub

    ''' <summary>
    ''' Mirror of StampaTutti: after a Yes, each listed job id goes into DaEliminare, leaves
    ''' DaStampare and is cancelled in the spooler.
    ''' </summary>
    Public Sub EliminaTutti()
        'indico i job da eliminare
        Dim rispTutti As DialogResult = MsgBox(Generale.Lingua.s51, MsgBoxStyle.YesNo, Generale.Lingua.s52)
        If rispTutti = Windows.Forms.DialogResult.No Then Exit Sub
        Dim lvItem As ListViewItem
        For Each lvItem In lstJobs.Items
            If Not CheckDaEliminare(lvItem.Tag) Then
                Stampante.DaEliminare.Add(lvItem.Tag, lvItem.Tag)
            End If
            If CheckDaStampare(lvItem.Tag) Then
                Stampante.DaStampare.Remove(CStr(lvItem.Tag))
            End If
            Stampante.pr.Jobs.ControlCancel(lvItem.Tag)
        Next
    End Sub

    ''' <summary>
    ''' Same steps as StampaTutti but only for the selected rows and with no confirmation; nothing
    ''' happens with no selection.
    ''' </summary>
    Public Sub StampaSelezionati()
        'indico i job da stampare
        Dim lvItem As ListViewItem
        For Each lvItem In lstJobs.SelectedItems
            If Not CheckDaStampare(lvItem.Tag) Then
                Stampante.DaStampare.Add(lvItem.Tag, lvItem.Tag)
            End If
            If CheckDaEliminare(lvItem.Tag) Then
                Stampante.DaEliminare.Remove(CStr(lvItem.Tag))
            End If
            Stampante.pr.Jobs.ControlResume(lvItem.Tag)
        Next
    End Sub

    ''' <summary>
    ''' Same steps as EliminaTutti for the selected rows only, with no confirmation.
    ''' </summary>
    Public Sub EliminaSelezionati()
        'indico i job da eliminare
        Dim lvItem As ListViewItem
        For Each lvItem In lstJobs.SelectedItems
            If Not CheckDaEliminare(lvItem.Tag) Then
                Stampante.DaEliminare.Add(lvItem.Tag, lvItem.Tag)
            End If
            If CheckDaStampare(lvItem.Tag) Then
                Stampante.DaStampare.Remove(CStr(lvItem.Tag))
            End If
            Stampante.pr.Jobs.ControlCancel(lvItem.Tag)
        Next
    End Sub

    ''' <summary>
    ''' Membership test by key: Collection.Item throws for a missing key, which turns into False. A
    ''' stored value that can't convert to Int32 also yields False.
    ''' </summary>
    Public Function CheckDaStampare(ByVal JobID As String) As Boolean
        Try
            Dim AppoggioX As Int32 = Stampante.DaStampare.Item(JobID)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function CheckDaEliminare(ByVal JobID As String) As Boolean
        Try
            Dim AppoggioX As Int32 = Stampante.DaEliminare.Item(JobID)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub mnuStampaTutto_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        StampaTutti()
    End Sub

    Private Sub mnuEliminaTutto_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EliminaTutti()
    End Sub

    Private Sub mnuElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuElimina.Click
        EliminaSelezionati()
    End Sub

    ''' <summary>
    ''' Toggles PrintDirectly between 0 and 1 on each array entry whose printer name equals the menu
    ''' text, and mirrors it in the check mark. Only the in-memory entry changes here, unlike
    ''' chkPauseJob_Click, which also writes the registry.
    ''' </summary>
    Friend Sub mnuPrintDirectly(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mnu As MenuItem = CType(sender, MenuItem)
        Dim j As sStampanti
        For Each j In arrStampanti
            If j.Printer = mnu.Text Then
                If j.PrintDirectly = 1 Then
                    j.PrintDirectly = 0
                    mnu.Checked = False
                Else
                    j.PrintDirectly = 1
                    mnu.Checked = True
                End If
            End If
        Next
    End Sub


    Private Sub mnuStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStampa.Click
        StampaSelezionati()
    End Sub

    Private Sub mnuInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInfo.Click
        Dim frmAbout As New frmAbout
        frmAbout.ShowDialog()
    End Sub

    ''' <summary>
    ''' Pausing takes the selected jobs out of both the release and delete collections, so neither
    ''' list acts on them, then pauses each one in the spooler. A missing key makes Remove throw,
    ''' which is ignored.
    ''' </summary>
    Private Sub mnuSospendi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSospendi.Click
        'sospendo i job selezionati
        Dim jobs As New PrnCommand.CPrinterJobs
        Dim lvItem As ListViewItem
        For Each lvItem In lstJobs.SelectedItems
            Try
                Stampante.DaStampare.Remove(CStr(lvItem.Tag))
            Catch ex As Exception
            End Try
            Try
                Stampante.DaEliminare.Remove(CStr(lvItem.Tag))
            Catch ex As Exception
            End Try

            jobs.ControlPause(lvItem.Tag)
        Next
        jobs = Nothing
    End Sub

    ''' <summary>
    ''' Resumes the queue of each watched printer before the process ends, and hides the tray icon
    ''' first so it doesn't remain after End.
    ''' </summary>
    Private Sub mnuChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChiudi.Click
        Dim j As sStampanti
        For Each j In arrStampanti
            j.pr.ControlResume()
        Next
        Me.nico.Visible = False
        Me.Close()
        End
    End Sub

    Private Sub mnuRiprstina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRiprstina.Click
        ' Refreshed before showing, since tmrView was off while minimized and the list may be
        ' stale.
        PopolaListView()
        ' Mono raises Resize while showing the window, before it reads as restored, and none after
        Me.AbilitaResize = False
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        Me.AbilitaResize = True
        Me.tmrView.Enabled = True
    End Sub

    Private Sub XPlklStampaSel_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XPlklStampaSel.LinkClicked
        StampaSelezionati()
    End Sub

    Private Sub XPlklEliminaSel_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XPlklEliminaSel.LinkClicked
        EliminaSelezionati()
    End Sub

    Private Sub XPlklEliminaALL_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XPlklEliminaALL.LinkClicked
        EliminaTutti()
    End Sub

    Private Sub XPlklStampaALL_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XPlklStampaALL.LinkClicked
        StampaTutti()
    End Sub

    Private Sub lklPropStampante_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lklPropStampante.LinkClicked
        Stampante.pr.ShowPropertiesDialog(0)
    End Sub

    Private Sub lklInfo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklInfo.LinkClicked
        Dim frmAbout As New frmAbout
        frmAbout.ShowDialog()
    End Sub

    Private Sub XPlklOpzioni_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XPlklOpzioni.LinkClicked
        Dim opz As New frmOpzioni
        opz.frmMain = Me
        opz.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same restore sequence as mnuRiprstina_Click plus Show, with Resize gated off while the state
    ''' changes.
    ''' </summary>
    Private Sub nico_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles nico.DoubleClick
        PopolaListView()
        Me.AbilitaResize = False
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        Me.Show()
        Me.AbilitaResize = True
        Me.tmrView.Enabled = True
    End Sub

    ''' <summary>
    ''' The "print directly" submenu is rebuilt on every popup from arrStampanti, one item per
    ''' printer, checked when its PrintDirectly is 1. Clearing first keeps entries and Click
    ''' handlers from piling up across popups.
    ''' </summary>
    Private Sub ctxICO_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxICO.Popup
        Me.mnuStampaImmediatamente.MenuItems.Clear()
        Dim mnu As MenuItem
        Dim j As sStampanti
        For Each j In arrStampanti
            mnu = New MenuItem
            mnu.Text = j.Printer
            If j.PrintDirectly = 1 Then
                mnu.Checked = True
            Else
                mnu.Checked = False
            End If
            Me.mnuStampaImmediatamente.MenuItems.Add(mnu)
            AddHandler mnu.Click, AddressOf Me.mnuPrintDirectly
        Next
        Me.mnuStampaImmediatamente.Visible = False
        Me.mnuStampaImmediatamente.Visible = True
    End Sub

    Private Sub cbxStampanti_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxStampanti.SelectedIndexChanged
        ' Only reacts while tmrView runs, so changes made to the combo during Load, before the
        ' timer starts, or while minimized don't reload the printer.
        If Me.tmrView.Enabled Then
            Stampante = CheckPrinter()
            PopolaListView()
        End If
    End Sub

    ''' <summary>
    ''' Returns the first array entry whose printer name equals the combo's selected item; with no
    ''' match or nothing selected the function ends without Return and gives Nothing.
    ''' </summary>
    Friend Function CheckPrinter() As sStampanti
        For Each j As sStampanti In arrStampanti
            Select Case j.Printer
                Case Me.cbxStampanti.SelectedItem
                    Return j
            End Select
        Next
    End Function

    Private Sub chkPauseJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPauseJob.Click
        Dim PrintDirectly As Byte
        ' The refresh is stopped while the flag changes, since PopolaListView sets the checkbox
        ' from the stored flag and could undo the click midway.
        Me.tmrView.Enabled = False
        If Me.chkPauseJob.Checked = True Then
            PrintDirectly = 1
        Else
            PrintDirectly = 0
        End If
        ' Only the first entry with the selected name is updated, both in memory and in the
        ' registry.
        For Each j As Generale.sStampanti In Generale.arrStampanti
            Select Case j.Printer
                Case Me.cbxStampanti.SelectedItem
                    j.PrintDirectly = PrintDirectly
                    Exit For
            End Select
        Next
        Dim CUR_USER As RegistryKey = Registry.CurrentUser
        ' Each printer is a subkey under the key where GetSetting/SaveSetting keep this program's
        ' settings; the matching one is found by its Printer value, not by subkey name.
        Dim TKP As RegistryKey = CUR_USER.OpenSubKey("Software\VB and VBA Program Settings\PaperSaver.NET MP\Printers", True)
        Dim st As String
        For Each st In TKP.GetSubKeyNames()
            Dim TK As Microsoft.Win32.RegistryKey = TKP.OpenSubKey(st, True)
            If TK.GetValue("Printer") = Me.cbxStampanti.SelectedItem Then
                TK.SetValue("PrintDirectly", PrintDirectly)
                TK.Close()
                Exit For
            End If
            TK.Close()
        Next
        TKP.Close()
        Me.tmrView.Enabled = True
    End Sub

    Private Sub cbxStampanti_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxStampanti.MouseEnter
        ' The tooltip shows the full name of the selected printer when the pointer enters the
        ' combo.
        tlpStampante.SetToolTip(cbxStampanti, Me.cbxStampanti.SelectedItem)
    End Sub

    Private Sub lklRegistra_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklRegistra.LinkClicked
        Dim frmA As New frmRegistratore
        frmA.MainAperto = True
        frmA.fMain = Me
        ' Minimizing goes through frmMain_Resize, so the main window hides to the tray and stops
        ' refreshing while the other form is open.
        Me.WindowState = FormWindowState.Minimized
        frmA.Show()
    End Sub

    Private Sub tmrICO_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrICO.Tick
        ' Tray tooltip on three lines: program name, queued job count followed by Lingua.s53, and
        ' the watched printer's device name.
        nico.Text = "PaperSaver.NET" & vbCrLf & Generale.Stampante.pr.Jobs.Count & Lingua.s53 & vbCrLf & Generale.Stampante.pr.DeviceName
    End Sub
End Class
