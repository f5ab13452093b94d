' Lets the user choose which installed printers to monitor and edit the program's options, storing
' them in the VB settings area of the registry and in the machine Run key. Load fills the two
' printer lists from the installed printers and Generale.arrStampanti, reads the saved timing,
' start, language and column settings, and pauses frmMain's view timer. cmdOK_Click validates the
' form, brings the numbered printer subkeys in line with the selected list, reloads the shared
' Generale state and rebuilds frmMain's menu and job columns. Closing runs on OK and Cancel alike;
' it re-checks the printer, refreshes the job list and restarts the timer.
Partial Public Class frmOpzioni

    ''' <summary>
    ''' Must be assigned before the form is shown, since Load, cmdOK_Click and Closing all reach
    ''' through it to the main form's timer, menus and job list.
    ''' </summary>
    Friend frmMain As frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmOpzioni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblStampanteMonitorare.Text = Lingua.s15
        Me.lblTimerDeleteJobs.Text = Lingua.s16
        Me.lblLanciaAvvio.Text = Lingua.s19
        Me.lblLingue.Text = Lingua.s21
        Me.lblColonne.Text = Lingua.s22
        Me.cmbAnnulla.Text = Lingua.s23
        Me.cmdOK.Text = "OK"
        Me.cbxLingue.Items(0) = Lingua.s24
        Me.cbxLingue.Items(1) = Lingua.s25
        Me.Label1.Text = Lingua.s18
        Me.npOpzioni.FooterText = Lingua.s26
        Me.npOpzioni.HeaderText = Lingua.s5
        Me.Label2.Text = Lingua.s20

        ' Stays off while the dialog is open; the Closing handler turns it back on, so every way
        ' out of the dialog restores it.
        Me.frmMain.tmrView.Enabled = False

        'Inserisco stampanti installate
        Dim printerName As String
        ' Every installed printer starts in the unselected list. The next loop moves the stored
        ' ones across; a stored printer that is no longer installed is still added to the selected
        ' list, because Remove then finds nothing.
        For Each printerName In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            Me.lstStampantiFuori.Items.Add(printerName)
        Next


        Dim stmp As Generale.sStampanti
        For Each stmp In Generale.arrStampanti
            Me.lstStampantiFuori.Items.Remove(stmp.Printer)
            Me.lstSelezionate.Items.Add(stmp.Printer)
        Next

        ' A missing setting gives 0.
        Me.nudEliminaDopo.Text = GetSetting("PaperSaver.NET MP", "Config", "Timing", 0)

        'Mostro in avvio
        If GetSetting("PaperSaver.NET MP", "Config", "RunMinimized", 0) = 1 Then
            Me.chkLanciaRidotto.Checked = True
        End If


        ' Only "ITA" selects Italian; any other or missing value falls back to English at index 0,
        ' matching the item order set above.
        Select Case GetSetting("PaperSaver.NET MP", "Config", "Lang", "ENG")

            Case "ITA"
                Me.cbxLingue.SelectedIndex = 1

            Case Else
                Me.cbxLingue.SelectedIndex = 0

        End Select

        'Lancia all'avvio
        Dim kReg As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine
        ' The absent-value default "" leaves the autostart box unchecked.
        Dim hReg As String = kReg.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", False).GetValue("PaperSaver.NET MP", "")
        If hReg = "" Then
        Else
            Me.chkLanciaAvvio.Checked = True
        End If

        Me.chklColonne.Items.Clear()
        Dim stmpa As String
        For Each stmpa In Generale.arrColonne
            Me.chklColonne.Items.Add(Traduci.Trad(stmpa, Generale.Lang), CheckColonna(Traduci.Trad(stmpa, Generale.Lang)))
        Next

    End Sub

    ''' <summary>
    ''' Translates the given name and reads "COL" plus the result. Only a stored 1 returns True; a
    ''' 0, a missing key or any other value falls out of the Select and returns the Boolean default,
    ''' False.
    ''' </summary>
    Function CheckColonna(ByVal Colonna As String) As Boolean
        Select Case GetSetting("PaperSaver.NET MP", "Columns", "COL" & Traduci.Trad(Colonna, Generale.Lang), 0)
            Case 1
                Return True
        End Select
    End Function

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' All three checks run before any registry write, so a rejected click leaves stored
        ' settings untouched.
        If Me.lstSelezionate.Items.Count = 0 Then
            MsgBox(Lingua.s27, MsgBoxStyle.Exclamation, Lingua.s5)
            Exit Sub
        End If

        If nudEliminaDopo.Text = "" Then
            MsgBox(Lingua.s28, MsgBoxStyle.Exclamation, Lingua.s5)
            Exit Sub
        End If

        If Me.chklColonne.CheckedItems.Count = 0 Then
            MsgBox(Lingua.s29, MsgBoxStyle.Exclamation, Lingua.s5)
            Exit Sub
        End If

        Dim Reg As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\VB and VBA Program Settings\PaperSaver.NET MP\Printers", True)
        Dim subKey As String
        ' Deletes the stored entry of every printer moved back to the unselected list, after
        ' resuming that printer, which its poller may have paused.
        For Each subKey In Reg.GetSubKeyNames
            Dim Chiave As Microsoft.Win32.RegistryKey = Reg.OpenSubKey(subKey)
            Dim stmp As String
            For Each stmp In Me.lstStampantiFuori.Items
                If stmp = Chiave.GetValue("Printer") Then
                    Dim pr As New PrnCommand.CPrinterInfo
                    pr.DeviceName = stmp
                    pr.ControlResume()
                    Reg.DeleteSubKey(subKey)
                End If
            Next
            Chiave.Close()
        Next

        ' Tracks the highest numeric subkey name so that new entries never reuse a number. With
        ' subkeys 0, 2 and 5 left, ultImp is 5 and the first new printer gets 6. With no subkeys
        ' it stays -1, so numbering starts at 0.
        Dim ultImp As Int32
        ultImp = -1

        For Each subKey In Reg.GetSubKeyNames
            If CType(subKey, Int32) > ultImp Then
                ultImp = CType(subKey, Int32)
            End If
        Next

        Dim iNum As Int32 = ultImp + 1

        Me.frmMain.cbxStampanti.Items.Clear()

        Dim stmp1 As String 'stampante selezionata
        Dim Found As Boolean
        ' Only printers with no matching Printer value get a new subkey, so confirming an
        ' unchanged selection writes nothing. New entries start with PrintDirectly set to "0".
        For Each stmp1 In Me.lstSelezionate.Items
            Found = False
            For Each subKey In Reg.GetSubKeyNames
                Dim Chiave As Microsoft.Win32.RegistryKey = Reg.OpenSubKey(subKey)
                If stmp1 = Chiave.GetValue("Printer") Then
                    Found = True
                    Chiave.Close()
                    Exit For
                End If
                Chiave.Close()
            Next

            If Found = False Then
                Dim NuovaChiave As Microsoft.Win32.RegistryKey = Reg.CreateSubKey(iNum)
                NuovaChiave.SetValue("Printer", stmp1)
                NuovaChiave.SetValue("PrintDirectly", "0")
                NuovaChiave.Close()
                iNum = iNum + 1
            End If
        Next

        Reg.Flush()
        Reg.Close()

        ' Reloads the shared printer list from the keys just written, so the menu rebuild and the
        ' Closing handler see the new selection.
        Generale.ArrayFromRegistry()

        ' ctxSingleJob sits on the tray icon while menuFromArray runs, and ctxICO is put back
        ' right after.
        Me.frmMain.nico.ContextMenu = Me.frmMain.ctxSingleJob
        Generale.menuFromArray(Me.frmMain)
        Me.frmMain.nico.ContextMenu = Me.frmMain.ctxICO

        ' Generale.Stampante can be Nothing; otherwise its device name is pointed at
        ' Generale.NomeStampante.
        If Not Generale.Stampante Is Nothing Then Generale.Stampante.pr.DeviceName = Generale.NomeStampante

        'Scrivo registro
        SaveSetting("PaperSaver.NET MP", "Config", "Timing", Me.nudEliminaDopo.Text)
        Generale.Timing = Me.nudEliminaDopo.Text


        Dim kReg2 As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine
        Dim kReg As Microsoft.Win32.RegistryKey

        'Lancia all'avvio
        If Me.chkLanciaAvvio.Checked = True Then
            ' Autostart is stored under LocalMachine as the running executable's path.
            kReg = kReg2.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            kReg.SetValue("PaperSaver.NET MP", System.Windows.Forms.Application.ExecutablePath)
        Else
            kReg2 = kReg2.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            Try
                ' DeleteValue throws when the value is already absent; the empty Catch lets an
                ' unchecked box with no entry pass.
                kReg2.DeleteValue("PaperSaver.NET MP")
            Catch ex As Exception

            End Try

        End If

        'Mostra in avvio
        If Me.chkLanciaRidotto.Checked = True Then
            SaveSetting("PaperSaver.NET MP", "Config", "RunMinimized", 1)
        Else
            SaveSetting("PaperSaver.NET MP", "Config", "RunMinimized", 0)
        End If

        ' Indexes 0 and 1 follow the combo item order set in Load; from here on, strings read
        ' through Generale.Lingua come from the chosen language.
        Select Case Me.cbxLingue.SelectedIndex
            Case 0
                SaveSetting("PaperSaver.NET MP", "Config", "Lang", "ENG")
                Generale.Lang = "ENG"
                Generale.Lingua = New Inglese
            Case 1
                SaveSetting("PaperSaver.NET MP", "Config", "Lang", "ITA")
                Generale.Lang = "ITA"
                Generale.Lingua = New Italiano
        End Select

        'Porto le colonne
        Try
            ' The whole Columns section is dropped and rebuilt, so names no longer listed keep no
            ' stale flags. DeleteSetting throws when the section is missing, and the empty Catch
            ' absorbs that.
            DeleteSetting("PaperSaver.NET MP", "Columns")
        Catch ex As Exception

        End Try

        Dim kk As String
        ' Every listed column is first written as 0; the next loop overwrites the checked ones
        ' with 1 and adds them to the job list in checked order.
        For Each kk In Me.chklColonne.Items
            SaveSetting("PaperSaver.NET MP", "Columns", "COL" & Traduci.Trad(kk, Generale.Lang), 0)
        Next

        Me.frmMain.lstJobs.Columns.Clear()
        Dim kk2 As String
        For Each kk2 In Me.chklColonne.CheckedItems
            SaveSetting("PaperSaver.NET MP", "Columns", "COL" & Traduci.Trad(kk2, Generale.Lang), 1)
            Me.frmMain.lstJobs.Columns.Add(Traduci.Trad(kk2, Generale.Lang), 60, HorizontalAlignment.Left)
        Next

        Dim colHeader As Windows.Forms.ColumnHeader
        For Each colHeader In Me.frmMain.lstJobs.Columns
            ' Splits the list width, less 25 pixels, evenly and truncates the result. A 625-pixel
            ' list with 3 columns gives 200 each, and with 4 columns 150. The count is at least 1
            ' because OK refuses an empty column selection.
            colHeader.Width = Int((Me.frmMain.lstJobs.Width - 25) / Me.frmMain.lstJobs.Columns.Count)
        Next

        Traduci.TradAPP(Me.frmMain)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub cmbAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAnnulla.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs after both OK and Cancel, so the printer check, list refresh and timer restart happen
    ''' even when nothing was saved.
    ''' </summary>
    Private Sub frmOpzioni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Generale.Stampante = Me.frmMain.CheckPrinter
        Me.frmMain.PopolaListView()
        Me.frmMain.tmrView.Enabled = True
    End Sub

    Private Sub cmdOneRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOneRight.Click
        OneRight()
    End Sub

    ''' <summary>
    ''' Moved items are gathered in a separate Collection and removed only after the loop, because
    ''' removing from the source list while enumerating its SelectedItems would break that
    ''' enumeration.
    ''' </summary>
    Sub OneRight()
        Dim Mycoll As New Collection
        Dim Ogg As Object
        Dim Ogg2 As Object
        For Each Ogg In Me.lstStampantiFuori.SelectedItems
            Me.lstSelezionate.Items.Add(Ogg)
            Mycoll.Add(Ogg)
        Next

        For Each Ogg2 In Mycoll
            Me.lstStampantiFuori.Items.Remove(Ogg2)
        Next

    End Sub

    Private Sub cmdOneLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOneLeft.Click
        OneLeft()
    End Sub

    ''' <summary>
    ''' Mirror of OneRight, using the same two passes from the selected list back to the unselected
    ''' one.
    ''' </summary>
    Sub OneLeft()
        Dim Mycoll As New Collection
        Dim Ogg As Object
        Dim Ogg2 As Object
        For Each Ogg In Me.lstSelezionate.SelectedItems
            Me.lstStampantiFuori.Items.Add(Ogg)
            Mycoll.Add(Ogg)
        Next

        For Each Ogg2 In Mycoll
            Me.lstSelezionate.Items.Remove(Ogg2)
        Next
    End Sub

    Private Sub cmdAllRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllRight.Click
        Dim Mycoll As New Collection
        Dim Ogg As Object
        Dim Ogg2 As Object
        ' Same two passes as OneRight, but over every item rather than only the selected ones.
        For Each Ogg In Me.lstStampantiFuori.Items
            Me.lstSelezionate.Items.Add(Ogg)
            Mycoll.Add(Ogg)
        Next

        For Each Ogg2 In Mycoll
            Me.lstStampantiFuori.Items.Remove(Ogg2)
        Next
    End Sub

    Private Sub cmdAllLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllLeft.Click
        Dim Mycoll As New Collection
        Dim Ogg As Object
        Dim Ogg2 As Object
        For Each Ogg In Me.lstSelezionate.Items
            Me.lstStampantiFuori.Items.Add(Ogg)
            Mycoll.Add(Ogg)
        Next

        For Each Ogg2 In Mycoll
            Me.lstSelezionate.Items.Remove(Ogg2)
        Next
    End Sub

    ''' <summary>
    ''' A double-click moves the current selection right, like cmdOneRight.
    ''' </summary>
    Private Sub lstStampantiFuori_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstStampantiFuori.DoubleClick
        OneRight()
    End Sub

    ''' <summary>
    ''' A double-click moves the current selection back left, like cmdOneLeft.
    ''' </summary>
    Private Sub lstSelezionate_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelezionate.DoubleClick
        OneLeft()
    End Sub
End Class
