Partial Public Class frmOpzioni
    Inherits System.Windows.Forms.Form
    Friend WithEvents lblStampanteMonitorare As System.Windows.Forms.Label
    Friend WithEvents lblTimerDeleteJobs As System.Windows.Forms.Label
    Friend WithEvents lblLingue As System.Windows.Forms.Label
    Friend WithEvents lblColonne As System.Windows.Forms.Label
    Friend WithEvents cmbAnnulla As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents chklColonne As System.Windows.Forms.CheckedListBox
    Friend WithEvents cbxLingue As System.Windows.Forms.ComboBox
    Friend WithEvents chkLanciaAvvio As System.Windows.Forms.CheckBox
    Friend WithEvents nudEliminaDopo As System.Windows.Forms.NumericUpDown
    Friend WithEvents npOpzioni As PureComponents.NicePanel.NicePanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkLanciaRidotto As System.Windows.Forms.CheckBox
    Friend WithEvents lstStampantiFuori As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lstSelezionate As System.Windows.Forms.ListBox
    Friend WithEvents cmdOneRight As System.Windows.Forms.Button
    Friend WithEvents cmdOneLeft As System.Windows.Forms.Button
    Friend WithEvents lblLanciaAvvio As System.Windows.Forms.Label
    Friend WithEvents cmdAllLeft As System.Windows.Forms.Button
    Friend WithEvents cmdAllRight As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'REQUIRED by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        'CODEGEN: This procedure is required by the Windows Form Designer
        'Do not modify it using the code editor.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ContainerImage1 As PureComponents.NicePanel.ContainerImage = New PureComponents.NicePanel.ContainerImage()
        Dim ContainerStyle1 As PureComponents.NicePanel.ContainerStyle
        Dim HeaderImage2 As PureComponents.NicePanel.HeaderImage = New PureComponents.NicePanel.HeaderImage()
        Dim HeaderImage1 As PureComponents.NicePanel.HeaderImage = New PureComponents.NicePanel.HeaderImage()
        Dim PanelHeaderStyle1 As PureComponents.NicePanel.PanelHeaderStyle
        Dim PanelHeaderStyle2 As PureComponents.NicePanel.PanelHeaderStyle
        Dim PanelStyle2 As PureComponents.NicePanel.PanelStyle
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOpzioni))
        PanelStyle2 = New PureComponents.NicePanel.PanelStyle
        ContainerStyle1 = New PureComponents.NicePanel.ContainerStyle
        PanelHeaderStyle1 = New PureComponents.NicePanel.PanelHeaderStyle
        PanelHeaderStyle2 = New PureComponents.NicePanel.PanelHeaderStyle
        Me.lblStampanteMonitorare = New System.Windows.Forms.Label
        Me.lblTimerDeleteJobs = New System.Windows.Forms.Label
        Me.lblLanciaAvvio = New System.Windows.Forms.Label
        Me.lblLingue = New System.Windows.Forms.Label
        Me.lblColonne = New System.Windows.Forms.Label
        Me.cmbAnnulla = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.chklColonne = New System.Windows.Forms.CheckedListBox
        Me.cbxLingue = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.nudEliminaDopo = New System.Windows.Forms.NumericUpDown
        Me.chkLanciaAvvio = New System.Windows.Forms.CheckBox
        Me.npOpzioni = New PureComponents.NicePanel.NicePanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdAllRight = New System.Windows.Forms.Button
        Me.cmdAllLeft = New System.Windows.Forms.Button
        Me.cmdOneLeft = New System.Windows.Forms.Button
        Me.cmdOneRight = New System.Windows.Forms.Button
        Me.lstSelezionate = New System.Windows.Forms.ListBox
        Me.lstStampantiFuori = New System.Windows.Forms.ListBox
        Me.chkLanciaRidotto = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.nudEliminaDopo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.npOpzioni.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblStampanteMonitorare
        '
        Me.lblStampanteMonitorare.BackColor = System.Drawing.Color.Transparent
        Me.lblStampanteMonitorare.ForeColor = System.Drawing.Color.Black
        Me.lblStampanteMonitorare.Location = New System.Drawing.Point(8, 8)
        Me.lblStampanteMonitorare.Name = "lblStampanteMonitorare"
        Me.lblStampanteMonitorare.Size = New System.Drawing.Size(308, 16)
        Me.lblStampanteMonitorare.TabIndex = 0
        Me.lblStampanteMonitorare.Text = "Stampante da monitorare"
        '
        'lblTimerDeleteJobs
        '
        Me.lblTimerDeleteJobs.BackColor = System.Drawing.Color.Transparent
        Me.lblTimerDeleteJobs.ForeColor = System.Drawing.Color.Black
        Me.lblTimerDeleteJobs.Location = New System.Drawing.Point(4, 196)
        Me.lblTimerDeleteJobs.Name = "lblTimerDeleteJobs"
        Me.lblTimerDeleteJobs.Size = New System.Drawing.Size(132, 16)
        Me.lblTimerDeleteJobs.TabIndex = 2
        Me.lblTimerDeleteJobs.Text = "Elimina processi dopo"
        '
        'lblLanciaAvvio
        '
        Me.lblLanciaAvvio.BackColor = System.Drawing.Color.Transparent
        Me.lblLanciaAvvio.ForeColor = System.Drawing.Color.Black
        Me.lblLanciaAvvio.Location = New System.Drawing.Point(4, 220)
        Me.lblLanciaAvvio.Name = "lblLanciaAvvio"
        Me.lblLanciaAvvio.Size = New System.Drawing.Size(132, 16)
        Me.lblLanciaAvvio.TabIndex = 6
        Me.lblLanciaAvvio.Text = "Lancia all'avvio"
        '
        'lblLingue
        '
        Me.lblLingue.BackColor = System.Drawing.Color.Transparent
        Me.lblLingue.ForeColor = System.Drawing.Color.Black
        Me.lblLingue.Location = New System.Drawing.Point(4, 264)
        Me.lblLingue.Name = "lblLingue"
        Me.lblLingue.Size = New System.Drawing.Size(132, 16)
        Me.lblLingue.TabIndex = 8
        Me.lblLingue.Text = "Lingua"
        '
        'lblColonne
        '
        Me.lblColonne.BackColor = System.Drawing.Color.Transparent
        Me.lblColonne.ForeColor = System.Drawing.Color.Black
        Me.lblColonne.Location = New System.Drawing.Point(4, 292)
        Me.lblColonne.Name = "lblColonne"
        Me.lblColonne.Size = New System.Drawing.Size(132, 16)
        Me.lblColonne.TabIndex = 10
        Me.lblColonne.Text = "Colonne visualizzate"
        '
        'cmbAnnulla
        '
        Me.cmbAnnulla.Location = New System.Drawing.Point(28, 356)
        Me.cmbAnnulla.Name = "cmbAnnulla"
        Me.cmbAnnulla.Size = New System.Drawing.Size(104, 23)
        Me.cmbAnnulla.TabIndex = 11
        Me.cmbAnnulla.Text = "Annulla"
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(28, 384)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(104, 23)
        Me.cmdOK.TabIndex = 12
        Me.cmdOK.Text = "OK"
        '
        'chklColonne
        '
        Me.chklColonne.CheckOnClick = True
        Me.chklColonne.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chklColonne.Location = New System.Drawing.Point(140, 292)
        Me.chklColonne.Name = "chklColonne"
        Me.chklColonne.Size = New System.Drawing.Size(177, 116)
        Me.chklColonne.TabIndex = 10
        '
        'cbxLingue
        '
        Me.cbxLingue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxLingue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxLingue.ItemHeight = 13
        Me.cbxLingue.Items.AddRange(New Object() {"Inglese", "Italiano"})
        Me.cbxLingue.Location = New System.Drawing.Point(140, 264)
        Me.cbxLingue.Name = "cbxLingue"
        Me.cbxLingue.Size = New System.Drawing.Size(124, 21)
        Me.cbxLingue.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(188, 196)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "minuti (0=Non eliminare)"
        '
        'nudEliminaDopo
        '
        Me.nudEliminaDopo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudEliminaDopo.Location = New System.Drawing.Point(140, 196)
        Me.nudEliminaDopo.Name = "nudEliminaDopo"
        Me.nudEliminaDopo.Size = New System.Drawing.Size(44, 21)
        Me.nudEliminaDopo.TabIndex = 6
        '
        'chkLanciaAvvio
        '
        Me.chkLanciaAvvio.BackColor = System.Drawing.Color.Transparent
        Me.chkLanciaAvvio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLanciaAvvio.ForeColor = System.Drawing.Color.White
        Me.chkLanciaAvvio.Location = New System.Drawing.Point(140, 216)
        Me.chkLanciaAvvio.Name = "chkLanciaAvvio"
        Me.chkLanciaAvvio.Size = New System.Drawing.Size(87, 24)
        Me.chkLanciaAvvio.TabIndex = 7
        '
        'npOpzioni
        '
        Me.npOpzioni.BackColor = System.Drawing.Color.Transparent
        Me.npOpzioni.CloseButton = True
        Me.npOpzioni.CollapseButton = False
        ContainerImage1.Alignment = System.Drawing.ContentAlignment.BottomLeft
        ContainerImage1.ClipArt = PureComponents.NicePanel.ImageClipArt.None
        ContainerImage1.Image = Nothing
        ContainerImage1.Size = PureComponents.NicePanel.ContainerImageSize.Small
        ContainerImage1.Transparency = 0
        Me.npOpzioni.ContainerImage = ContainerImage1
        Me.npOpzioni.ContextMenuButton = False
        Me.npOpzioni.Controls.Add(Me.Panel1)
        Me.npOpzioni.Dock = System.Windows.Forms.DockStyle.Fill
        HeaderImage2.ClipArt = PureComponents.NicePanel.ImageClipArt.None
        HeaderImage2.Image = Nothing
        Me.npOpzioni.FooterImage = HeaderImage2
        Me.npOpzioni.FooterText = "Configure PaperSaver.NET"
        Me.npOpzioni.ForeColor = System.Drawing.Color.Black
        HeaderImage1.ClipArt = PureComponents.NicePanel.ImageClipArt.Configure
        HeaderImage1.Image = CType(resources.GetObject("HeaderImage2.Image"), System.Drawing.Image)
        Me.npOpzioni.HeaderImage = HeaderImage1
        Me.npOpzioni.HeaderText = "Opzioni"
        Me.npOpzioni.IsExpanded = True
        Me.npOpzioni.Location = New System.Drawing.Point(0, 0)
        Me.npOpzioni.MouseMoveTarget = PureComponents.NicePanel.MouseMoveTarget.ControlForm
        Me.npOpzioni.Name = "npOpzioni"
        Me.npOpzioni.OriginalFooterVisible = True
        Me.npOpzioni.OriginalHeight = 344
        Me.npOpzioni.Size = New System.Drawing.Size(328, 480)
        ContainerStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(241, Byte), Integer))
        ContainerStyle1.BaseColor = System.Drawing.Color.Transparent
        ContainerStyle1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(150, Byte), Integer))
        ContainerStyle1.BorderStyle = PureComponents.NicePanel.BorderStyle.Squared
        ContainerStyle1.CaptionAlign = PureComponents.NicePanel.CaptionAlign.Near
        ContainerStyle1.FadeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ContainerStyle1.FillStyle = PureComponents.NicePanel.FillStyle.DiagonalBackward
        ContainerStyle1.FlashItemBackColor = System.Drawing.Color.Red
        ContainerStyle1.FocusItemBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ContainerStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ContainerStyle1.ForeColor = System.Drawing.Color.Black
        ContainerStyle1.Shape = PureComponents.NicePanel.Shape.Rounded
        PanelStyle2.ContainerStyle = ContainerStyle1
        PanelHeaderStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(127, Byte), Integer))
        PanelHeaderStyle1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(227, Byte), Integer))
        PanelHeaderStyle1.FadeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(215, Byte), Integer))
        PanelHeaderStyle1.FillStyle = PureComponents.NicePanel.FillStyle.VerticalFading
        PanelHeaderStyle1.FlashBackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(1, Byte), Integer))
        PanelHeaderStyle1.FlashFadeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(159, Byte), Integer))
        PanelHeaderStyle1.FlashForeColor = System.Drawing.Color.White
        PanelHeaderStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PanelHeaderStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(245, Byte), Integer))
        PanelHeaderStyle1.Size = PureComponents.NicePanel.PanelHeaderSize.Small
        PanelStyle2.FooterStyle = PanelHeaderStyle1
        PanelHeaderStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(215, Byte), Integer))
        PanelHeaderStyle2.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(237, Byte), Integer))
        PanelHeaderStyle2.FadeColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(127, Byte), Integer))
        PanelHeaderStyle2.FillStyle = PureComponents.NicePanel.FillStyle.HorizontalFading
        PanelHeaderStyle2.FlashBackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(1, Byte), Integer))
        PanelHeaderStyle2.FlashFadeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(159, Byte), Integer))
        PanelHeaderStyle2.FlashForeColor = System.Drawing.Color.White
        PanelHeaderStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PanelHeaderStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(251, Byte), Integer))
        PanelHeaderStyle2.Size = PureComponents.NicePanel.PanelHeaderSize.Normal
        PanelStyle2.HeaderStyle = PanelHeaderStyle2
        Me.npOpzioni.Style = PanelStyle2
        Me.npOpzioni.TabIndex = 14
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.cmdAllRight)
        Me.Panel1.Controls.Add(Me.cmdAllLeft)
        Me.Panel1.Controls.Add(Me.cmdOneLeft)
        Me.Panel1.Controls.Add(Me.cmdOneRight)
        Me.Panel1.Controls.Add(Me.lstSelezionate)
        Me.Panel1.Controls.Add(Me.lstStampantiFuori)
        Me.Panel1.Controls.Add(Me.chkLanciaRidotto)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cmdOK)
        Me.Panel1.Controls.Add(Me.lblStampanteMonitorare)
        Me.Panel1.Controls.Add(Me.chkLanciaAvvio)
        Me.Panel1.Controls.Add(Me.nudEliminaDopo)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblTimerDeleteJobs)
        Me.Panel1.Controls.Add(Me.chklColonne)
        Me.Panel1.Controls.Add(Me.cbxLingue)
        Me.Panel1.Controls.Add(Me.cmbAnnulla)
        Me.Panel1.Controls.Add(Me.lblColonne)
        Me.Panel1.Controls.Add(Me.lblLingue)
        Me.Panel1.Controls.Add(Me.lblLanciaAvvio)
        Me.Panel1.Location = New System.Drawing.Point(1, 44)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(326, 416)
        Me.Panel1.TabIndex = 0
        Me.Panel1.Tag = "NicePanelAutoScroll"
        Me.Panel1.Text = "NicePanelAutoScroll"
        '
        'cmdAllRight
        '
        Me.cmdAllRight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAllRight.Location = New System.Drawing.Point(84, 88)
        Me.cmdAllRight.Name = "cmdAllRight"
        Me.cmdAllRight.Size = New System.Drawing.Size(36, 24)
        Me.cmdAllRight.TabIndex = 1
        Me.cmdAllRight.Text = "▼▼"
        '
        'cmdAllLeft
        '
        Me.cmdAllLeft.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAllLeft.Location = New System.Drawing.Point(204, 88)
        Me.cmdAllLeft.Name = "cmdAllLeft"
        Me.cmdAllLeft.Size = New System.Drawing.Size(36, 24)
        Me.cmdAllLeft.TabIndex = 4
        Me.cmdAllLeft.Text = "▲▲"
        '
        'cmdOneLeft
        '
        Me.cmdOneLeft.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOneLeft.Location = New System.Drawing.Point(164, 88)
        Me.cmdOneLeft.Name = "cmdOneLeft"
        Me.cmdOneLeft.Size = New System.Drawing.Size(36, 24)
        Me.cmdOneLeft.TabIndex = 3
        Me.cmdOneLeft.Text = "▲"
        '
        'cmdOneRight
        '
        Me.cmdOneRight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOneRight.Location = New System.Drawing.Point(124, 88)
        Me.cmdOneRight.Name = "cmdOneRight"
        Me.cmdOneRight.Size = New System.Drawing.Size(36, 24)
        Me.cmdOneRight.TabIndex = 2
        Me.cmdOneRight.Text = "▼"
        '
        'lstSelezionate
        '
        Me.lstSelezionate.Location = New System.Drawing.Point(8, 116)
        Me.lstSelezionate.Name = "lstSelezionate"
        Me.lstSelezionate.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstSelezionate.Size = New System.Drawing.Size(308, 69)
        Me.lstSelezionate.Sorted = True
        Me.lstSelezionate.TabIndex = 5
        '
        'lstStampantiFuori
        '
        Me.lstStampantiFuori.Location = New System.Drawing.Point(8, 28)
        Me.lstStampantiFuori.Name = "lstStampantiFuori"
        Me.lstStampantiFuori.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstStampantiFuori.Size = New System.Drawing.Size(308, 56)
        Me.lstStampantiFuori.Sorted = True
        Me.lstStampantiFuori.TabIndex = 0
        '
        'chkLanciaRidotto
        '
        Me.chkLanciaRidotto.BackColor = System.Drawing.Color.Transparent
        Me.chkLanciaRidotto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLanciaRidotto.ForeColor = System.Drawing.Color.White
        Me.chkLanciaRidotto.Location = New System.Drawing.Point(140, 236)
        Me.chkLanciaRidotto.Name = "chkLanciaRidotto"
        Me.chkLanciaRidotto.Size = New System.Drawing.Size(87, 24)
        Me.chkLanciaRidotto.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(4, 240)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 16)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Avvia ridotto a icona"
        '
        'frmOpzioni
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(328, 480)
        Me.Controls.Add(Me.npOpzioni)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpzioni"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.TopMost = True
        CType(Me.nudEliminaDopo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.npOpzioni.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
