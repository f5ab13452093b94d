Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents tmrView As System.Windows.Forms.Timer
    Friend WithEvents lstJobs As System.Windows.Forms.ListView
    Friend WithEvents ctxICO As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuRiprstina As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChiudi As System.Windows.Forms.MenuItem
    Friend WithEvents npMain As PureComponents.NicePanel.NicePanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkPauseJob As System.Windows.Forms.CheckBox
    Friend WithEvents lblQueque As System.Windows.Forms.Label
    Friend WithEvents lblStatoStamp As System.Windows.Forms.Label
    Friend WithEvents lblQuequeD As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cbxStampanti As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatoStampD As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents nico As HansBlomme.Windows.Forms.NotifyIcon
    Friend WithEvents imlStato As System.Windows.Forms.ImageList
    Friend WithEvents XpLine1 As SteepValley.Windows.Forms.XPLine
    Friend WithEvents mnuStampaImmediatamente As System.Windows.Forms.MenuItem
    Friend WithEvents ctxSingleJob As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuStampa As System.Windows.Forms.MenuItem
    Friend WithEvents mnuElimina As System.Windows.Forms.MenuItem
    Friend WithEvents lklPropStampante As SteepValley.Windows.Forms.XPLinkedLabelIcon
    Friend WithEvents XPTBOpzioni As SteepValley.Windows.Forms.ThemedControls.XPTaskBox
    Friend WithEvents XpTBInfo As SteepValley.Windows.Forms.ThemedControls.XPTaskBox
    Friend WithEvents XpTBAzioni As SteepValley.Windows.Forms.ThemedControls.XPTaskBox
    Friend WithEvents XPlklStampaSel As SteepValley.Windows.Forms.XPLinkedLabelIcon
    Friend WithEvents XPlklStampaALL As SteepValley.Windows.Forms.XPLinkedLabelIcon
    Friend WithEvents XPlklEliminaSel As SteepValley.Windows.Forms.XPLinkedLabelIcon
    Friend WithEvents XPlklEliminaALL As SteepValley.Windows.Forms.XPLinkedLabelIcon
    Friend WithEvents XPlklOpzioni As SteepValley.Windows.Forms.XPLinkedLabelIcon
    Friend WithEvents mnuInfo As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents lklInfo As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuSospendi As System.Windows.Forms.MenuItem
    Friend WithEvents tlpStampante As System.Windows.Forms.ToolTip
    Friend WithEvents lklRegistra As System.Windows.Forms.LinkLabel
    Friend WithEvents tmrICO As System.Windows.Forms.Timer

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ContainerImage2 As PureComponents.NicePanel.ContainerImage = New PureComponents.NicePanel.ContainerImage
        Dim HeaderImage3 As PureComponents.NicePanel.HeaderImage = New PureComponents.NicePanel.HeaderImage
        Dim HeaderImage4 As PureComponents.NicePanel.HeaderImage = New PureComponents.NicePanel.HeaderImage
        Dim PanelStyle1 As PureComponents.NicePanel.PanelStyle = New PureComponents.NicePanel.PanelStyle
        Dim ContainerStyle1 As PureComponents.NicePanel.ContainerStyle = New PureComponents.NicePanel.ContainerStyle
        Dim PanelHeaderStyle1 As PureComponents.NicePanel.PanelHeaderStyle = New PureComponents.NicePanel.PanelHeaderStyle
        Dim PanelHeaderStyle2 As PureComponents.NicePanel.PanelHeaderStyle = New PureComponents.NicePanel.PanelHeaderStyle
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.lstJobs = New System.Windows.Forms.ListView
        Me.ctxSingleJob = New System.Windows.Forms.ContextMenu
        Me.mnuStampa = New System.Windows.Forms.MenuItem
        Me.mnuElimina = New System.Windows.Forms.MenuItem
        Me.mnuSospendi = New System.Windows.Forms.MenuItem
        Me.tmrView = New System.Windows.Forms.Timer(Me.components)
        Me.imlStato = New System.Windows.Forms.ImageList(Me.components)
        Me.ctxICO = New System.Windows.Forms.ContextMenu
        Me.mnuInfo = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuStampaImmediatamente = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuRiprstina = New System.Windows.Forms.MenuItem
        Me.mnuChiudi = New System.Windows.Forms.MenuItem
        Me.npMain = New PureComponents.NicePanel.NicePanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.XPTBOpzioni = New SteepValley.Windows.Forms.ThemedControls.XPTaskBox
        Me.XPlklOpzioni = New SteepValley.Windows.Forms.XPLinkedLabelIcon
        Me.XpTBInfo = New SteepValley.Windows.Forms.ThemedControls.XPTaskBox
        Me.cbxStampanti = New System.Windows.Forms.ComboBox
        Me.lklPropStampante = New SteepValley.Windows.Forms.XPLinkedLabelIcon
        Me.XpLine1 = New SteepValley.Windows.Forms.XPLine
        Me.chkPauseJob = New System.Windows.Forms.CheckBox
        Me.lblQueque = New System.Windows.Forms.Label
        Me.lblStatoStamp = New System.Windows.Forms.Label
        Me.lblQuequeD = New System.Windows.Forms.Label
        Me.lblStatoStampD = New System.Windows.Forms.Label
        Me.XpTBAzioni = New SteepValley.Windows.Forms.ThemedControls.XPTaskBox
        Me.XPlklEliminaALL = New SteepValley.Windows.Forms.XPLinkedLabelIcon
        Me.XPlklEliminaSel = New SteepValley.Windows.Forms.XPLinkedLabelIcon
        Me.XPlklStampaALL = New SteepValley.Windows.Forms.XPLinkedLabelIcon
        Me.XPlklStampaSel = New SteepValley.Windows.Forms.XPLinkedLabelIcon
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lklRegistra = New System.Windows.Forms.LinkLabel
        Me.lklInfo = New System.Windows.Forms.LinkLabel
        Me.nico = New HansBlomme.Windows.Forms.NotifyIcon(Me.components)
        Me.tlpStampante = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrICO = New System.Windows.Forms.Timer(Me.components)
        Me.npMain.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.XPTBOpzioni.SuspendLayout()
        Me.XpTBInfo.SuspendLayout()
        Me.XpTBAzioni.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstJobs
        '
        Me.lstJobs.BackColor = System.Drawing.Color.White
        Me.lstJobs.ContextMenu = Me.ctxSingleJob
        Me.lstJobs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstJobs.FullRowSelect = True
        Me.lstJobs.GridLines = True
        Me.lstJobs.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstJobs.Location = New System.Drawing.Point(177, 0)
        Me.lstJobs.Name = "lstJobs"
        Me.lstJobs.Size = New System.Drawing.Size(588, 420)
        Me.lstJobs.TabIndex = 0
        Me.lstJobs.View = System.Windows.Forms.View.Details
        '
        'ctxSingleJob
        '
        Me.ctxSingleJob.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuStampa, Me.mnuElimina, Me.mnuSospendi})
        '
        'mnuStampa
        '
        Me.mnuStampa.Index = 0
        Me.mnuStampa.Text = "Stampa"
        '
        'mnuElimina
        '
        Me.mnuElimina.Index = 1
        Me.mnuElimina.Text = "Elimina"
        '
        'mnuSospendi
        '
        Me.mnuSospendi.Index = 2
        Me.mnuSospendi.Text = "Sospendi"
        '
        'tmrView
        '
        Me.tmrView.Interval = 1000
        '
        'imlStato
        '
        Me.imlStato.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlStato.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlStato.ImageStream = CType(resources.GetObject("imlStato.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlStato.TransparentColor = System.Drawing.Color.Transparent
        '
        'ctxICO
        '
        Me.ctxICO.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuInfo, Me.MenuItem2, Me.mnuStampaImmediatamente, Me.MenuItem1, Me.mnuRiprstina, Me.mnuChiudi})
        '
        'mnuInfo
        '
        Me.mnuInfo.Index = 0
        Me.mnuInfo.Text = "Info"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'mnuStampaImmediatamente
        '
        Me.mnuStampaImmediatamente.Index = 2
        Me.mnuStampaImmediatamente.RadioCheck = True
        Me.mnuStampaImmediatamente.Text = "Stampa Immediatamente"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "-"
        '
        'mnuRiprstina
        '
        Me.mnuRiprstina.Index = 4
        Me.mnuRiprstina.Text = "Ripristina"
        '
        'mnuChiudi
        '
        Me.mnuChiudi.Index = 5
        Me.mnuChiudi.Text = "Chiudi"
        '
        'npMain
        '
        Me.npMain.BackColor = System.Drawing.Color.Transparent
        Me.npMain.CollapseButton = False
        ContainerImage2.Alignment = System.Drawing.ContentAlignment.BottomLeft
        ContainerImage2.ClipArt = PureComponents.NicePanel.ImageClipArt.None
        ContainerImage2.Image = Nothing
        ContainerImage2.Size = PureComponents.NicePanel.ContainerImageSize.Medium
        ContainerImage2.Transparency = 0
        Me.npMain.ContainerImage = ContainerImage2
        Me.npMain.ContextMenuButton = False
        Me.npMain.Controls.Add(Me.Panel2)
        Me.npMain.Controls.Add(Me.Panel8)
        Me.npMain.Controls.Add(Me.Panel7)
        Me.npMain.Dock = System.Windows.Forms.DockStyle.Fill
        HeaderImage3.ClipArt = PureComponents.NicePanel.ImageClipArt.None
        HeaderImage3.Image = Nothing
        Me.npMain.FooterImage = HeaderImage3
        Me.npMain.FooterText = "The easy way to save paper and money"
        Me.npMain.ForeColor = System.Drawing.Color.Black
        HeaderImage4.ClipArt = PureComponents.NicePanel.ImageClipArt.None
        HeaderImage4.Image = CType(resources.GetObject("HeaderImage2.Image"), System.Drawing.Image)
        Me.npMain.HeaderImage = HeaderImage4
        Me.npMain.HeaderText = "PaperSaver.NET"
        Me.npMain.IsExpanded = True
        Me.npMain.Location = New System.Drawing.Point(0, 0)
        Me.npMain.MaximizeButton = True
        Me.npMain.MinimizeButton = True
        Me.npMain.MouseMoveTarget = PureComponents.NicePanel.MouseMoveTarget.AllFormUpdate
        Me.npMain.Name = "npMain"
        Me.npMain.OriginalFooterVisible = True
        Me.npMain.OriginalHeight = 344
        Me.npMain.Size = New System.Drawing.Size(773, 500)
        ContainerStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(241, Byte), Integer))
        ContainerStyle1.BaseColor = System.Drawing.Color.Transparent
        ContainerStyle1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(150, Byte), Integer))
        ContainerStyle1.BorderStyle = PureComponents.NicePanel.BorderStyle.None
        ContainerStyle1.CaptionAlign = PureComponents.NicePanel.CaptionAlign.Left
        ContainerStyle1.FadeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ContainerStyle1.FillStyle = PureComponents.NicePanel.FillStyle.DiagonalForward
        ContainerStyle1.FlashItemBackColor = System.Drawing.Color.Red
        ContainerStyle1.FocusItemBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ContainerStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ContainerStyle1.ForeColor = System.Drawing.Color.Black
        ContainerStyle1.Shape = PureComponents.NicePanel.Shape.Rectangular
        PanelStyle1.ContainerStyle = ContainerStyle1
        PanelHeaderStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(127, Byte), Integer))
        PanelHeaderStyle1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(227, Byte), Integer))
        PanelHeaderStyle1.FadeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(215, Byte), Integer))
        PanelHeaderStyle1.FillStyle = PureComponents.NicePanel.FillStyle.Gradient
        PanelHeaderStyle1.FlashBackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(1, Byte), Integer))
        PanelHeaderStyle1.FlashFadeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(159, Byte), Integer))
        PanelHeaderStyle1.FlashForeColor = System.Drawing.Color.White
        PanelHeaderStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        PanelHeaderStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(245, Byte), Integer))
        PanelHeaderStyle1.Size = PureComponents.NicePanel.PanelHeaderSize.Medium
        PanelStyle1.FooterStyle = PanelHeaderStyle1
        PanelHeaderStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(215, Byte), Integer))
        PanelHeaderStyle2.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(237, Byte), Integer))
        PanelHeaderStyle2.FadeColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(127, Byte), Integer))
        PanelHeaderStyle2.FillStyle = PureComponents.NicePanel.FillStyle.VerticalFade
        PanelHeaderStyle2.FlashBackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(1, Byte), Integer))
        PanelHeaderStyle2.FlashFadeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(159, Byte), Integer))
        PanelHeaderStyle2.FlashForeColor = System.Drawing.Color.White
        PanelHeaderStyle2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PanelHeaderStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(251, Byte), Integer))
        PanelHeaderStyle2.Size = PureComponents.NicePanel.PanelHeaderSize.Large
        PanelStyle1.HeaderStyle = PanelHeaderStyle2
        Me.npMain.Style = PanelStyle1
        Me.npMain.TabIndex = 15
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.lstJobs)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 52)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(773, 420)
        Me.Panel2.TabIndex = 0
        Me.Panel2.Tag = "NicePanelAutoScroll"
        Me.Panel2.Text = "NicePanelAutoScroll"
        '
        'Panel4
        '
        Me.Panel4.AutoScroll = True
        Me.Panel4.Controls.Add(Me.XPTBOpzioni)
        Me.Panel4.Controls.Add(Me.XpTBInfo)
        Me.Panel4.Controls.Add(Me.XpTBAzioni)
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(177, 420)
        Me.Panel4.TabIndex = 4
        '
        'XPTBOpzioni
        '
        Me.XPTBOpzioni.BackColor = System.Drawing.Color.Transparent
        Me.XPTBOpzioni.Controls.Add(Me.XPlklOpzioni)
        Me.XPTBOpzioni.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPTBOpzioni.DockPadding.Bottom = 4
        Me.XPTBOpzioni.DockPadding.Left = 3
        Me.XPTBOpzioni.DockPadding.Right = 3
        Me.XPTBOpzioni.DockPadding.Top = 44
        Me.XPTBOpzioni.HeaderText = "Opzioni"
        Me.XPTBOpzioni.Location = New System.Drawing.Point(8, 324)
        Me.XPTBOpzioni.Name = "XPTBOpzioni"
        Me.XPTBOpzioni.Size = New System.Drawing.Size(160, 76)
        Me.XPTBOpzioni.TabIndex = 2
        Me.XPTBOpzioni.Theme = SteepValley.Windows.Forms.ThemedControls.ThemeStyle.Standard_Blue
        Me.XPTBOpzioni.ThemeFormat.BodyColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.XPTBOpzioni.ThemeFormat.BodyFont = New System.Drawing.Font("Tahoma", 8.0!)
        Me.XPTBOpzioni.ThemeFormat.BodyTextColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.XPTBOpzioni.ThemeFormat.BorderColor = System.Drawing.Color.White
        Me.XPTBOpzioni.ThemeFormat.ChevronDown = CType(resources.GetObject("resource.ChevronDown"), System.Drawing.Bitmap)
        Me.XPTBOpzioni.ThemeFormat.ChevronDownHighlight = CType(resources.GetObject("resource.ChevronDownHighlight"), System.Drawing.Bitmap)
        Me.XPTBOpzioni.ThemeFormat.ChevronUp = CType(resources.GetObject("resource.ChevronUp"), System.Drawing.Bitmap)
        Me.XPTBOpzioni.ThemeFormat.ChevronUpHighlight = CType(resources.GetObject("resource.ChevronUpHighlight"), System.Drawing.Bitmap)
        Me.XPTBOpzioni.ThemeFormat.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPTBOpzioni.ThemeFormat.HeaderTextColor = System.Drawing.Color.White
        Me.XPTBOpzioni.ThemeFormat.HeaderTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.XPTBOpzioni.ThemeFormat.LeftHeaderColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.XPTBOpzioni.ThemeFormat.RightHeaderColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(127, Byte), Integer))
        '
        'XPlklOpzioni
        '
        Me.XPlklOpzioni.BackColor = System.Drawing.Color.Transparent
        Me.XPlklOpzioni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.XPlklOpzioni.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.XPlklOpzioni.Icon = CType(resources.GetObject("XPlklOpzioni.Icon"), System.Drawing.Icon)
        Me.XPlklOpzioni.LinkArea = New System.Windows.Forms.LinkArea(0, 18)
        Me.XPlklOpzioni.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPlklOpzioni.Location = New System.Drawing.Point(10, 52)
        Me.XPlklOpzioni.Name = "XPlklOpzioni"
        Me.XPlklOpzioni.Size = New System.Drawing.Size(93, 17)
        Me.XPlklOpzioni.TabIndex = 0
        Me.XPlklOpzioni.Text = "Configurazioni"
        Me.XPlklOpzioni.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'XpTBInfo
        '
        Me.XpTBInfo.BackColor = System.Drawing.Color.Transparent
        Me.XpTBInfo.Controls.Add(Me.cbxStampanti)
        Me.XpTBInfo.Controls.Add(Me.lklPropStampante)
        Me.XpTBInfo.Controls.Add(Me.XpLine1)
        Me.XpTBInfo.Controls.Add(Me.chkPauseJob)
        Me.XpTBInfo.Controls.Add(Me.lblQueque)
        Me.XpTBInfo.Controls.Add(Me.lblStatoStamp)
        Me.XpTBInfo.Controls.Add(Me.lblQuequeD)
        Me.XpTBInfo.Controls.Add(Me.lblStatoStampD)
        Me.XpTBInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.XpTBInfo.DockPadding.Bottom = 4
        Me.XpTBInfo.DockPadding.Left = 3
        Me.XpTBInfo.DockPadding.Right = 3
        Me.XpTBInfo.DockPadding.Top = 44
        Me.XpTBInfo.HeaderText = "Info"
        Me.XpTBInfo.Location = New System.Drawing.Point(8, 156)
        Me.XpTBInfo.Name = "XpTBInfo"
        Me.XpTBInfo.Size = New System.Drawing.Size(160, 168)
        Me.XpTBInfo.TabIndex = 1
        Me.XpTBInfo.Theme = SteepValley.Windows.Forms.ThemedControls.ThemeStyle.Standard_Blue
        Me.XpTBInfo.ThemeFormat.BodyColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.XpTBInfo.ThemeFormat.BodyFont = New System.Drawing.Font("Tahoma", 8.0!)
        Me.XpTBInfo.ThemeFormat.BodyTextColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.XpTBInfo.ThemeFormat.BorderColor = System.Drawing.Color.White
        Me.XpTBInfo.ThemeFormat.ChevronDown = CType(resources.GetObject("resource.ChevronDown1"), System.Drawing.Bitmap)
        Me.XpTBInfo.ThemeFormat.ChevronDownHighlight = CType(resources.GetObject("resource.ChevronDownHighlight1"), System.Drawing.Bitmap)
        Me.XpTBInfo.ThemeFormat.ChevronUp = CType(resources.GetObject("resource.ChevronUp1"), System.Drawing.Bitmap)
        Me.XpTBInfo.ThemeFormat.ChevronUpHighlight = CType(resources.GetObject("resource.ChevronUpHighlight1"), System.Drawing.Bitmap)
        Me.XpTBInfo.ThemeFormat.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XpTBInfo.ThemeFormat.HeaderTextColor = System.Drawing.Color.White
        Me.XpTBInfo.ThemeFormat.HeaderTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.XpTBInfo.ThemeFormat.LeftHeaderColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.XpTBInfo.ThemeFormat.RightHeaderColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(127, Byte), Integer))
        '
        'cbxStampanti
        '
        Me.cbxStampanti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxStampanti.DropDownWidth = 300
        Me.cbxStampanti.Location = New System.Drawing.Point(8, 44)
        Me.cbxStampanti.MaxDropDownItems = 100
        Me.cbxStampanti.Name = "cbxStampanti"
        Me.cbxStampanti.Size = New System.Drawing.Size(132, 21)
        Me.cbxStampanti.Sorted = True
        Me.cbxStampanti.TabIndex = 0
        Me.tlpStampante.SetToolTip(Me.cbxStampanti, "AAAAAA")
        '
        'lklPropStampante
        '
        Me.lklPropStampante.BackColor = System.Drawing.Color.Transparent
        Me.lklPropStampante.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lklPropStampante.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.lklPropStampante.Icon = CType(resources.GetObject("lklPropStampante.Icon"), System.Drawing.Icon)
        Me.lklPropStampante.LinkArea = New System.Windows.Forms.LinkArea(0, 40)
        Me.lklPropStampante.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lklPropStampante.Location = New System.Drawing.Point(3, 124)
        Me.lklPropStampante.Name = "lklPropStampante"
        Me.lklPropStampante.Size = New System.Drawing.Size(123, 17)
        Me.lklPropStampante.TabIndex = 1
        Me.lklPropStampante.Text = "Proprietà stampante"
        Me.lklPropStampante.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'XpLine1
        '
        Me.XpLine1.BackColor = System.Drawing.Color.Transparent
        Me.XpLine1.Location = New System.Drawing.Point(3, 68)
        Me.XpLine1.Name = "XpLine1"
        Me.XpLine1.Size = New System.Drawing.Size(154, 12)
        Me.XpLine1.TabIndex = 18
        '
        'chkPauseJob
        '
        Me.chkPauseJob.BackColor = System.Drawing.Color.Transparent
        Me.chkPauseJob.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPauseJob.ForeColor = System.Drawing.Color.Black
        Me.chkPauseJob.Location = New System.Drawing.Point(7, 148)
        Me.chkPauseJob.Name = "chkPauseJob"
        Me.chkPauseJob.Size = New System.Drawing.Size(149, 16)
        Me.chkPauseJob.TabIndex = 2
        Me.chkPauseJob.Text = "Stampa immediatamente"
        '
        'lblQueque
        '
        Me.lblQueque.BackColor = System.Drawing.Color.Transparent
        Me.lblQueque.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQueque.ForeColor = System.Drawing.Color.Black
        Me.lblQueque.Location = New System.Drawing.Point(103, 100)
        Me.lblQueque.Name = "lblQueque"
        Me.lblQueque.Size = New System.Drawing.Size(49, 20)
        Me.lblQueque.TabIndex = 14
        Me.lblQueque.Text = "Wait..."
        Me.lblQueque.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStatoStamp
        '
        Me.lblStatoStamp.BackColor = System.Drawing.Color.Transparent
        Me.lblStatoStamp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatoStamp.ForeColor = System.Drawing.Color.Black
        Me.lblStatoStamp.Location = New System.Drawing.Point(60, 80)
        Me.lblStatoStamp.Name = "lblStatoStamp"
        Me.lblStatoStamp.Size = New System.Drawing.Size(97, 20)
        Me.lblStatoStamp.TabIndex = 7
        Me.lblStatoStamp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblQuequeD
        '
        Me.lblQuequeD.BackColor = System.Drawing.Color.Transparent
        Me.lblQuequeD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuequeD.ForeColor = System.Drawing.Color.Black
        Me.lblQuequeD.Location = New System.Drawing.Point(3, 100)
        Me.lblQuequeD.Name = "lblQuequeD"
        Me.lblQuequeD.Size = New System.Drawing.Size(101, 20)
        Me.lblQuequeD.TabIndex = 12
        Me.lblQuequeD.Text = "Processi in coda:"
        Me.lblQuequeD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStatoStampD
        '
        Me.lblStatoStampD.BackColor = System.Drawing.Color.Transparent
        Me.lblStatoStampD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatoStampD.ForeColor = System.Drawing.Color.Black
        Me.lblStatoStampD.Location = New System.Drawing.Point(3, 80)
        Me.lblStatoStampD.Name = "lblStatoStampD"
        Me.lblStatoStampD.Size = New System.Drawing.Size(54, 20)
        Me.lblStatoStampD.TabIndex = 11
        Me.lblStatoStampD.Text = "Stato:"
        Me.lblStatoStampD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'XpTBAzioni
        '
        Me.XpTBAzioni.BackColor = System.Drawing.Color.Transparent
        Me.XpTBAzioni.Controls.Add(Me.XPlklEliminaALL)
        Me.XpTBAzioni.Controls.Add(Me.XPlklEliminaSel)
        Me.XpTBAzioni.Controls.Add(Me.XPlklStampaALL)
        Me.XpTBAzioni.Controls.Add(Me.XPlklStampaSel)
        Me.XpTBAzioni.Dock = System.Windows.Forms.DockStyle.Top
        Me.XpTBAzioni.DockPadding.Bottom = 4
        Me.XpTBAzioni.DockPadding.Left = 3
        Me.XpTBAzioni.DockPadding.Right = 3
        Me.XpTBAzioni.DockPadding.Top = 44
        Me.XpTBAzioni.HeaderText = "Azioni"
        Me.XpTBAzioni.Location = New System.Drawing.Point(8, 0)
        Me.XpTBAzioni.Name = "XpTBAzioni"
        Me.XpTBAzioni.Size = New System.Drawing.Size(160, 156)
        Me.XpTBAzioni.TabIndex = 0
        Me.XpTBAzioni.Theme = SteepValley.Windows.Forms.ThemedControls.ThemeStyle.Standard_Blue
        Me.XpTBAzioni.ThemeFormat.BodyColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.XpTBAzioni.ThemeFormat.BodyFont = New System.Drawing.Font("Tahoma", 8.0!)
        Me.XpTBAzioni.ThemeFormat.BodyTextColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.XpTBAzioni.ThemeFormat.BorderColor = System.Drawing.Color.White
        Me.XpTBAzioni.ThemeFormat.ChevronDown = CType(resources.GetObject("resource.ChevronDown2"), System.Drawing.Bitmap)
        Me.XpTBAzioni.ThemeFormat.ChevronDownHighlight = CType(resources.GetObject("resource.ChevronDownHighlight2"), System.Drawing.Bitmap)
        Me.XpTBAzioni.ThemeFormat.ChevronUp = CType(resources.GetObject("resource.ChevronUp2"), System.Drawing.Bitmap)
        Me.XpTBAzioni.ThemeFormat.ChevronUpHighlight = CType(resources.GetObject("resource.ChevronUpHighlight2"), System.Drawing.Bitmap)
        Me.XpTBAzioni.ThemeFormat.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XpTBAzioni.ThemeFormat.HeaderTextColor = System.Drawing.Color.White
        Me.XpTBAzioni.ThemeFormat.HeaderTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.XpTBAzioni.ThemeFormat.LeftHeaderColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.XpTBAzioni.ThemeFormat.RightHeaderColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(127, Byte), Integer))
        '
        'XPlklEliminaALL
        '
        Me.XPlklEliminaALL.BackColor = System.Drawing.Color.Transparent
        Me.XPlklEliminaALL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.XPlklEliminaALL.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.XPlklEliminaALL.Icon = CType(resources.GetObject("XPlklEliminaALL.Icon"), System.Drawing.Icon)
        Me.XPlklEliminaALL.LinkArea = New System.Windows.Forms.LinkArea(0, 25)
        Me.XPlklEliminaALL.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPlklEliminaALL.Location = New System.Drawing.Point(10, 124)
        Me.XPlklEliminaALL.Name = "XPlklEliminaALL"
        Me.XPlklEliminaALL.Size = New System.Drawing.Size(85, 17)
        Me.XPlklEliminaALL.TabIndex = 3
        Me.XPlklEliminaALL.Text = "Elimina Tutti"
        Me.XPlklEliminaALL.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'XPlklEliminaSel
        '
        Me.XPlklEliminaSel.BackColor = System.Drawing.Color.Transparent
        Me.XPlklEliminaSel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.XPlklEliminaSel.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.XPlklEliminaSel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XPlklEliminaSel.Icon = CType(resources.GetObject("XPlklEliminaSel.Icon"), System.Drawing.Icon)
        Me.XPlklEliminaSel.LinkArea = New System.Windows.Forms.LinkArea(0, 25)
        Me.XPlklEliminaSel.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPlklEliminaSel.Location = New System.Drawing.Point(10, 100)
        Me.XPlklEliminaSel.Name = "XPlklEliminaSel"
        Me.XPlklEliminaSel.Size = New System.Drawing.Size(114, 17)
        Me.XPlklEliminaSel.TabIndex = 2
        Me.XPlklEliminaSel.Text = "Elimina selezionati"
        Me.XPlklEliminaSel.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'XPlklStampaALL
        '
        Me.XPlklStampaALL.BackColor = System.Drawing.Color.Transparent
        Me.XPlklStampaALL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.XPlklStampaALL.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.XPlklStampaALL.Icon = CType(resources.GetObject("XPlklStampaALL.Icon"), System.Drawing.Icon)
        Me.XPlklStampaALL.LinkArea = New System.Windows.Forms.LinkArea(0, 25)
        Me.XPlklStampaALL.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPlklStampaALL.Location = New System.Drawing.Point(10, 76)
        Me.XPlklStampaALL.Name = "XPlklStampaALL"
        Me.XPlklStampaALL.Size = New System.Drawing.Size(87, 17)
        Me.XPlklStampaALL.TabIndex = 1
        Me.XPlklStampaALL.Text = "Stampa Tutti"
        Me.XPlklStampaALL.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'XPlklStampaSel
        '
        Me.XPlklStampaSel.BackColor = System.Drawing.Color.Transparent
        Me.XPlklStampaSel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.XPlklStampaSel.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.XPlklStampaSel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XPlklStampaSel.Icon = CType(resources.GetObject("XPlklStampaSel.Icon"), System.Drawing.Icon)
        Me.XPlklStampaSel.LinkArea = New System.Windows.Forms.LinkArea(0, 25)
        Me.XPlklStampaSel.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPlklStampaSel.Location = New System.Drawing.Point(10, 52)
        Me.XPlklStampaSel.Name = "XPlklStampaSel"
        Me.XPlklStampaSel.Size = New System.Drawing.Size(115, 17)
        Me.XPlklStampaSel.TabIndex = 0
        Me.XPlklStampaSel.Text = "Stampa selezionati"
        Me.XPlklStampaSel.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'Panel6
        '
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(8, 420)
        Me.Panel6.TabIndex = 5
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Location = New System.Drawing.Point(168, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(9, 420)
        Me.Panel5.TabIndex = 4
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(765, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(8, 420)
        Me.Panel3.TabIndex = 5
        '
        'Panel8
        '
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Enabled = False
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(773, 52)
        Me.Panel8.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.lklRegistra)
        Me.Panel7.Controls.Add(Me.lklInfo)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 472)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(773, 28)
        Me.Panel7.TabIndex = 1
        '
        'lklRegistra
        '
        Me.lklRegistra.ActiveLinkColor = System.Drawing.Color.White
        Me.lklRegistra.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lklRegistra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lklRegistra.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lklRegistra.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lklRegistra.Location = New System.Drawing.Point(692, 11)
        Me.lklRegistra.Name = "lklRegistra"
        Me.lklRegistra.Size = New System.Drawing.Size(44, 15)
        Me.lklRegistra.TabIndex = 0
        Me.lklRegistra.TabStop = True
        Me.lklRegistra.Text = "Register"
        Me.lklRegistra.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'lklInfo
        '
        Me.lklInfo.ActiveLinkColor = System.Drawing.Color.White
        Me.lklInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lklInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lklInfo.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lklInfo.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lklInfo.Location = New System.Drawing.Point(744, 11)
        Me.lklInfo.Name = "lklInfo"
        Me.lklInfo.Size = New System.Drawing.Size(30, 15)
        Me.lklInfo.TabIndex = 1
        Me.lklInfo.TabStop = True
        Me.lklInfo.Text = "Info"
        Me.lklInfo.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'nico
        '
        Me.nico.ContextMenu = Me.ctxICO
        Me.nico.Icon = CType(resources.GetObject("nico.Icon"), System.Drawing.Icon)
        Me.nico.Text = "PaperSaver.NET"
        Me.nico.Visible = True
        '
        'tmrICO
        '
        Me.tmrICO.Interval = 1000
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(773, 500)
        Me.ControlBox = False
        Me.Controls.Add(Me.npMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(300, 150)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.npMain.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.XPTBOpzioni.ResumeLayout(False)
        Me.XpTBInfo.ResumeLayout(False)
        Me.XpTBAzioni.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
