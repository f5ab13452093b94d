Partial Public Class frmRegistratore

    ''' <summary>
    ''' The opener sets this when the form comes from the main window, and fMain must then be that
    ''' window, since both a good code and closing use it.
    ''' </summary>
    Friend MainAperto As Boolean
    Friend fMain As frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmRegistratore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Aperto da Main la lingua non è ancora impostata
        If Generale.Lingua Is Nothing Then
            ' Any Lang but "ITA" gets the English strings.
            Select Case Generale.Lang
                Case "ITA"
                    Generale.Lingua = New Italiano
                Case Else
                    Generale.Lingua = New Inglese
            End Select
        End If

        Me.npRegistratore.HeaderText = Lingua.s55
        Me.lblCodice.Text = Lingua.s50
        Me.cmdRegistra.Text = Lingua.s55
        Me.cmdChiudi.Text = Lingua.s41

        ' The trial line shows only while Type is "Demo"; a past or unreadable date shows as 0
        ' days.
        If GetSetting("PaperSaver.NET MP", "Config", "Type", "") = "Demo" Then
            Me.lblDemo.Text = Lingua.s43 & Math.Max(0, Keys.GiorniDemo()) & Lingua.s44
        Else
            Me.lblDemo.Visible = False
        End If
    End Sub

    Private Sub cmdRegistra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegistra.Click
        Dim VecchiaChiave As String = GetSetting("PaperSaver.NET MP", "Config", "RegKey", "")
        ' CodiceOK reads the code from the settings, so the typed code is stored first and checked
        ' there.
        SaveSetting("PaperSaver.NET MP", "Config", "RegKey", Trim(Me.txtCodice.Text))

        If Keys.CodiceOK Then
            SaveSetting("PaperSaver.NET MP", "Config", "Type", "Registered")
            ' Once registered, the main window's register link is hidden.
            If MainAperto Then fMain.lklRegistra.Visible = False
            Me.Close()
        Else
            ' A refused code puts the previous key back, so a trial's last-day date survives a
            ' wrong entry, and Type stays as it was.
            SaveSetting("PaperSaver.NET MP", "Config", "RegKey", VecchiaChiave)
            If Generale.Lang = "ITA" Then
                MsgBox("Licenza corrotta", MsgBoxStyle.Critical, "Errore")
            Else
                MsgBox("License corrupted", MsgBoxStyle.Critical, "Error")
            End If
        End If
    End Sub

    Private Sub cmdChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChiudi.Click
        Me.Close()
    End Sub

    Private Sub frmRegistratore_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' La finestra principale si era ridotta a icona per aprire questa
        If MainAperto Then
            ' Come la voce Ripristina dell'icona, che sotto Mono riaccende anche il timer
            fMain.mnuRiprstina.PerformClick()
        End If
    End Sub
End Class
