Partial Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The version comes from the assembly that holds this form.
        Me.lblVersione.Text = Lingua.s47 & GetType(frmAbout).Assembly.GetName().Version.ToString()
        If GetSetting("PaperSaver.NET MP", "Config", "Type", "") = "Registered" Then
            Me.lblLicenza.Text = Lingua.s50 & GetSetting("PaperSaver.NET MP", "Config", "RegKey", "")
        Else
            ' Any Type but "Registered" shows the trial days. GiorniDemo is below zero when the
            ' date is past or not a date, so Math.Max shows 0 there instead of -1.
            Me.lblLicenza.Text = Lingua.s43 & Math.Max(0, Keys.GiorniDemo()) & Lingua.s44
        End If
        Me.lblAvviso.Text = Lingua.s48
        Me.cmdChiudi.Text = Lingua.s41
    End Sub

    Private Sub cmdChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChiudi.Click
        Me.Close()
    End Sub
End Class
