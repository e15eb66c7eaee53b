<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AnaForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AnaForm))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.AnaMenu = New System.Windows.Forms.MenuStrip()
        Me.Menu_Tara = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Durdur = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Dur = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Sil = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Pause = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Ozet = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Dosya = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_DaimaUstte = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Kucult = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Cik = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Secenekler = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyarlarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcilistaGuncellemeKontrolYapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemizlikSonrasıRaporVerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Kunye = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuncellemeleriKontrolEtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebSayfamızıZiyaretEdinizToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SponsorWebSayfasıToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.secimlistesi = New System.Windows.Forms.CheckedListBox()
        Me.Liste = New System.Windows.Forms.DataGridView()
        Me.Konum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DosyaAd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DosyaBoyut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DosyaTarih = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Islemler = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ListedenCikar = New System.Windows.Forms.ToolStripMenuItem()
        Me.DosyayıGösterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BilgiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChxbxKaralistedosya = New System.Windows.Forms.CheckedListBox()
        Me.PbxReklam = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LbxKlasorler = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PBRam = New System.Windows.Forms.ProgressBar()
        Me.LBLRam = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblToplamBoyut = New System.Windows.Forms.Label()
        Me.LblBilgi = New System.Windows.Forms.Label()
        Me.secimklasorleri = New System.Windows.Forms.CheckedListBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.LblToplamilerleme = New System.Windows.Forms.Label()
        Me.TSLbl = New System.Windows.Forms.Label()
        Me.TSProgres = New System.Windows.Forms.ProgressBar()
        Me.SurucuGuncelle = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SurucuListesiGuncelle = New System.Windows.Forms.ToolStripMenuItem()
        Me.BW = New System.ComponentModel.BackgroundWorker()
        Me.BWsil = New System.ComponentModel.BackgroundWorker()
        Me.TimeRam = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnInfo = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnMinimize = New System.Windows.Forms.Button()
        Me.LblProbilgi = New System.Windows.Forms.Label()
        Me.AnaMenu.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.Liste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Islemler.SuspendLayout()
        CType(Me.PbxReklam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SurucuGuncelle.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'AnaMenu
        '
        Me.AnaMenu.BackColor = System.Drawing.Color.Teal
        Me.AnaMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.AnaMenu.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.AnaMenu.ImageScalingSize = New System.Drawing.Size(48, 48)
        Me.AnaMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Tara, Me.Menu_Durdur, Me.Menu_Dur, Me.Menu_Sil, Me.Menu_Pause, Me.Menu_Ozet, Me.ToolStripMenuItem2, Me.Dosya, Me.Menu_Secenekler, Me.AyarlarToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.AnaMenu.Location = New System.Drawing.Point(0, 26)
        Me.AnaMenu.Name = "AnaMenu"
        Me.AnaMenu.Padding = New System.Windows.Forms.Padding(125, 2, 0, 2)
        Me.AnaMenu.ShowItemToolTips = True
        Me.AnaMenu.Size = New System.Drawing.Size(788, 56)
        Me.AnaMenu.TabIndex = 0
        '
        'Menu_Tara
        '
        Me.Menu_Tara.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Menu_Tara.Image = CType(resources.GetObject("Menu_Tara.Image"), System.Drawing.Image)
        Me.Menu_Tara.Name = "Menu_Tara"
        Me.Menu_Tara.Size = New System.Drawing.Size(60, 52)
        Me.Menu_Tara.ToolTipText = "Taramayı başlat (F2 ya da Enter)"
        '
        'Menu_Durdur
        '
        Me.Menu_Durdur.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Menu_Durdur.Name = "Menu_Durdur"
        Me.Menu_Durdur.Size = New System.Drawing.Size(12, 52)
        '
        'Menu_Dur
        '
        Me.Menu_Dur.Image = CType(resources.GetObject("Menu_Dur.Image"), System.Drawing.Image)
        Me.Menu_Dur.Name = "Menu_Dur"
        Me.Menu_Dur.Size = New System.Drawing.Size(60, 52)
        Me.Menu_Dur.ToolTipText = "Taramayı durdur (ESC)"
        '
        'Menu_Sil
        '
        Me.Menu_Sil.Image = My.Resources.Resources.cop
        Me.Menu_Sil.Name = "Menu_Sil"
        Me.Menu_Sil.Size = New System.Drawing.Size(60, 52)
        Me.Menu_Sil.ToolTipText = "Temizle"
        '
        'Menu_Pause
        '
        Me.Menu_Pause.Image = My.Resources.Resources.Pause
        Me.Menu_Pause.Name = "Menu_Pause"
        Me.Menu_Pause.Size = New System.Drawing.Size(60, 52)
        Me.Menu_Pause.ToolTipText = "Ara ver/Devam et (P)"
        '
        'Menu_Ozet
        '
        Me.Menu_Ozet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Menu_Ozet.Name = "Menu_Ozet"
        Me.Menu_Ozet.Size = New System.Drawing.Size(48, 52)
        Me.Menu_Ozet.Text = "ÖZET"
        Me.Menu_Ozet.Visible = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(55, 52)
        Me.ToolStripMenuItem2.Text = "            "
        '
        'Dosya
        '
        Me.Dosya.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_DaimaUstte, Me.Menu_Kucult, Me.Menu_Cik})
        Me.Dosya.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Dosya.Image = My.Resources.Resources.dosya
        Me.Dosya.Name = "Dosya"
        Me.Dosya.Size = New System.Drawing.Size(60, 52)
        Me.Dosya.ToolTipText = "Dosya"
        '
        'Menu_DaimaUstte
        '
        Me.Menu_DaimaUstte.CheckOnClick = True
        Me.Menu_DaimaUstte.Name = "Menu_DaimaUstte"
        Me.Menu_DaimaUstte.Size = New System.Drawing.Size(239, 54)
        Me.Menu_DaimaUstte.Text = "Daima üstte tut"
        '
        'Menu_Kucult
        '
        Me.Menu_Kucult.Name = "Menu_Kucult"
        Me.Menu_Kucult.Size = New System.Drawing.Size(207, 22)
        Me.Menu_Kucult.Text = "Simge durumuna küçült"
        '
        'Menu_Cik
        '
        Me.Menu_Cik.Name = "Menu_Cik"
        Me.Menu_Cik.Size = New System.Drawing.Size(207, 22)
        Me.Menu_Cik.Text = "Çık"
        '
        'Menu_Secenekler
        '
        Me.Menu_Secenekler.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Menu_Secenekler.Image = My.Resources.Resources.secenekler
        Me.Menu_Secenekler.Name = "Menu_Secenekler"
        Me.Menu_Secenekler.Size = New System.Drawing.Size(60, 52)
        Me.Menu_Secenekler.ToolTipText = "Seçenekler (Ctrl+S)"
        '
        'AyarlarToolStripMenuItem
        '
        Me.AyarlarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AcilistaGuncellemeKontrolYapToolStripMenuItem, Me.TemizlikSonrasıRaporVerToolStripMenuItem})
        Me.AyarlarToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AyarlarToolStripMenuItem.Image = My.Resources.Resources.ayarlar
        Me.AyarlarToolStripMenuItem.Name = "AyarlarToolStripMenuItem"
        Me.AyarlarToolStripMenuItem.Size = New System.Drawing.Size(60, 52)
        Me.AyarlarToolStripMenuItem.ToolTipText = "Ayarlar"
        '
        'AcilistaGuncellemeKontrolYapToolStripMenuItem
        '
        Me.AcilistaGuncellemeKontrolYapToolStripMenuItem.CheckOnClick = True
        Me.AcilistaGuncellemeKontrolYapToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AcilistaGuncellemeKontrolYapToolStripMenuItem.Name = "AcilistaGuncellemeKontrolYapToolStripMenuItem"
        Me.AcilistaGuncellemeKontrolYapToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.AcilistaGuncellemeKontrolYapToolStripMenuItem.Text = "Açılışta güncelleme kontrolü yap"
        '
        'TemizlikSonrasıRaporVerToolStripMenuItem
        '
        Me.TemizlikSonrasıRaporVerToolStripMenuItem.CheckOnClick = True
        Me.TemizlikSonrasıRaporVerToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TemizlikSonrasıRaporVerToolStripMenuItem.Name = "TemizlikSonrasıRaporVerToolStripMenuItem"
        Me.TemizlikSonrasıRaporVerToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.TemizlikSonrasıRaporVerToolStripMenuItem.Text = "Temizlik sonrası rapor ver"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Kunye, Me.GuncellemeleriKontrolEtToolStripMenuItem, Me.WebSayfamızıZiyaretEdinizToolStripMenuItem, Me.SponsorWebSayfasıToolStripMenuItem})
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.about_icon
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(60, 52)
        Me.ToolStripMenuItem1.ToolTipText = "Hakkında"
        '
        'Menu_Kunye
        '
        Me.Menu_Kunye.Image = My.Resources.Resources.about_icon
        Me.Menu_Kunye.Name = "Menu_Kunye"
        Me.Menu_Kunye.Size = New System.Drawing.Size(263, 54)
        Me.Menu_Kunye.Text = "Yazılımın Künyesi"
        '
        'GuncellemeleriKontrolEtToolStripMenuItem
        '
        Me.GuncellemeleriKontrolEtToolStripMenuItem.Image = My.Resources.Resources.update
        Me.GuncellemeleriKontrolEtToolStripMenuItem.Name = "GuncellemeleriKontrolEtToolStripMenuItem"
        Me.GuncellemeleriKontrolEtToolStripMenuItem.Size = New System.Drawing.Size(263, 54)
        Me.GuncellemeleriKontrolEtToolStripMenuItem.Text = "Güncellemeleri kontrol et"
        '
        'WebSayfamızıZiyaretEdinizToolStripMenuItem
        '
        Me.WebSayfamızıZiyaretEdinizToolStripMenuItem.Image = My.Resources.Resources.webpage
        Me.WebSayfamızıZiyaretEdinizToolStripMenuItem.Name = "WebSayfamızıZiyaretEdinizToolStripMenuItem"
        Me.WebSayfamızıZiyaretEdinizToolStripMenuItem.Size = New System.Drawing.Size(263, 54)
        Me.WebSayfamızıZiyaretEdinizToolStripMenuItem.Text = "Web sayfamızı ziyaret ediniz"
        '
        'SponsorWebSayfasıToolStripMenuItem
        '
        Me.SponsorWebSayfasıToolStripMenuItem.Image = My.Resources.Resources.logomini
        Me.SponsorWebSayfasıToolStripMenuItem.Name = "SponsorWebSayfasıToolStripMenuItem"
        Me.SponsorWebSayfasıToolStripMenuItem.Size = New System.Drawing.Size(263, 54)
        Me.SponsorWebSayfasıToolStripMenuItem.Text = "Sponsor web sayfası"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.SplitContainer1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(788, 340)
        Me.Panel1.TabIndex = 1
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Khaki
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel4)
        Me.SplitContainer1.Size = New System.Drawing.Size(784, 336)
        Me.SplitContainer1.SplitterDistance = 303
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.secimlistesi)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Liste)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SplitContainer2.Panel2.Controls.Add(Me.ChxbxKaralistedosya)
        Me.SplitContainer2.Panel2.Controls.Add(Me.PbxReklam)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer2.Panel2.Controls.Add(Me.LbxKlasorler)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.PBRam)
        Me.SplitContainer2.Panel2.Controls.Add(Me.LBLRam)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer2.Panel2.Controls.Add(Me.LblToplamBoyut)
        Me.SplitContainer2.Panel2.Controls.Add(Me.LblBilgi)
        Me.SplitContainer2.Panel2.Controls.Add(Me.secimklasorleri)
        Me.SplitContainer2.Size = New System.Drawing.Size(784, 303)
        Me.SplitContainer2.SplitterDistance = 267
        Me.SplitContainer2.TabIndex = 0
        '
        'secimlistesi
        '
        Me.secimlistesi.BackColor = System.Drawing.Color.RosyBrown
        Me.secimlistesi.ForeColor = System.Drawing.Color.PapayaWhip
        Me.secimlistesi.FormattingEnabled = True
        Me.secimlistesi.Items.AddRange(New Object() {"$$$", "$$~", "?$?", "??$", "?~?", "_detmp", "_mp", "~mp", "aps", "bak", "bk6", "bkg", "bkp", "bks", "bkw", "cdr", "chk", "db$", "diz", "dmp", "dwl", "dwl2", "err", "ftg", "fts", "gid", "ilk", "llb", "log1", "log2", "ms", "nav", "nch", "old", "pch", "prv", "sik", "sv$", "temp", "tmp", "torrent", "wbk", "wer", "xlk"})
        Me.secimlistesi.Location = New System.Drawing.Point(435, 211)
        Me.secimlistesi.Name = "secimlistesi"
        Me.secimlistesi.Size = New System.Drawing.Size(116, 139)
        Me.secimlistesi.Sorted = True
        Me.secimlistesi.TabIndex = 75
        Me.secimlistesi.Visible = False
        '
        'Liste
        '
        Me.Liste.AllowUserToAddRows = False
        Me.Liste.AllowUserToDeleteRows = False
        Me.Liste.AllowUserToResizeRows = False
        Me.Liste.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Liste.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.Liste.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Liste.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Liste.ColumnHeadersHeight = 25
        Me.Liste.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Liste.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Konum, Me.DosyaAd, Me.DosyaBoyut, Me.DosyaTarih})
        Me.Liste.ContextMenuStrip = Me.Islemler
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.Format = "###.####.###"
        DataGridViewCellStyle8.NullValue = Nothing
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Liste.DefaultCellStyle = DataGridViewCellStyle8
        Me.Liste.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Liste.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.Liste.Location = New System.Drawing.Point(0, 0)
        Me.Liste.Name = "Liste"
        Me.Liste.ReadOnly = True
        Me.Liste.RowHeadersVisible = False
        Me.Liste.RowHeadersWidth = 51
        Me.Liste.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Liste.ShowEditingIcon = False
        Me.Liste.Size = New System.Drawing.Size(784, 267)
        Me.Liste.TabIndex = 91
        '
        'Konum
        '
        Me.Konum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        Me.Konum.DefaultCellStyle = DataGridViewCellStyle9
        Me.Konum.FillWeight = 181.0736!
        Me.Konum.HeaderText = "Dosya konumu"
        Me.Konum.MinimumWidth = 6
        Me.Konum.Name = "Konum"
        Me.Konum.ReadOnly = True
        '
        'DosyaAd
        '
        Me.DosyaAd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DosyaAd.FillWeight = 120.13!
        Me.DosyaAd.HeaderText = "Dosya"
        Me.DosyaAd.MinimumWidth = 6
        Me.DosyaAd.Name = "DosyaAd"
        Me.DosyaAd.ReadOnly = True
        '
        'DosyaBoyut
        '
        Me.DosyaBoyut.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DosyaBoyut.FillWeight = 37.88303!
        Me.DosyaBoyut.HeaderText = "Boyut"
        Me.DosyaBoyut.MinimumWidth = 6
        Me.DosyaBoyut.Name = "DosyaBoyut"
        Me.DosyaBoyut.ReadOnly = True
        '
        'DosyaTarih
        '
        Me.DosyaTarih.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DosyaTarih.FillWeight = 60.91376!
        Me.DosyaTarih.HeaderText = "Son Değiştirme"
        Me.DosyaTarih.MinimumWidth = 6
        Me.DosyaTarih.Name = "DosyaTarih"
        Me.DosyaTarih.ReadOnly = True
        '
        'Islemler
        '
        Me.Islemler.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Islemler.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListedenCikar, Me.DosyayıGösterToolStripMenuItem, Me.BilgiToolStripMenuItem})
        Me.Islemler.Name = "Islemler"
        Me.Islemler.Size = New System.Drawing.Size(208, 70)
        '
        'ListedenCikar
        '
        Me.ListedenCikar.Name = "ListedenCikar"
        Me.ListedenCikar.Size = New System.Drawing.Size(207, 22)
        Me.ListedenCikar.Text = "Listeden çıkar"
        '
        'DosyayıGösterToolStripMenuItem
        '
        Me.DosyayıGösterToolStripMenuItem.Name = "DosyayıGösterToolStripMenuItem"
        Me.DosyayıGösterToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.DosyayıGösterToolStripMenuItem.Text = "Dosyaları/dosyayı  Göster"
        '
        'BilgiToolStripMenuItem
        '
        Me.BilgiToolStripMenuItem.Name = "BilgiToolStripMenuItem"
        Me.BilgiToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.BilgiToolStripMenuItem.Text = "Bilgi"
        '
        'ChxbxKaralistedosya
        '
        Me.ChxbxKaralistedosya.BackColor = System.Drawing.Color.RosyBrown
        Me.ChxbxKaralistedosya.ForeColor = System.Drawing.Color.PapayaWhip
        Me.ChxbxKaralistedosya.FormattingEnabled = True
        Me.ChxbxKaralistedosya.Items.AddRange(New Object() {"_isuser.pch", "chklist.", "folders.nch", "mscreate.dir", "pspbrwse.jbf", "Thumbs.db"})
        Me.ChxbxKaralistedosya.Location = New System.Drawing.Point(334, -58)
        Me.ChxbxKaralistedosya.Name = "ChxbxKaralistedosya"
        Me.ChxbxKaralistedosya.Size = New System.Drawing.Size(116, 139)
        Me.ChxbxKaralistedosya.Sorted = True
        Me.ChxbxKaralistedosya.TabIndex = 101
        Me.ChxbxKaralistedosya.Visible = False
        '
        'PbxReklam
        '
        Me.PbxReklam.Image = My.Resources.Resources.drarivik_yazı
        Me.PbxReklam.Location = New System.Drawing.Point(577, 2)
        Me.PbxReklam.Name = "PbxReklam"
        Me.PbxReklam.Size = New System.Drawing.Size(207, 25)
        Me.PbxReklam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PbxReklam.TabIndex = 100
        Me.PbxReklam.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(280, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 99
        Me.Label4.Text = "Label4"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(281, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 98
        Me.Label3.Text = "Label3"
        '
        'LbxKlasorler
        '
        Me.LbxKlasorler.FormattingEnabled = True
        Me.LbxKlasorler.Location = New System.Drawing.Point(413, 22)
        Me.LbxKlasorler.Name = "LbxKlasorler"
        Me.LbxKlasorler.Size = New System.Drawing.Size(42, 17)
        Me.LbxKlasorler.TabIndex = 97
        Me.LbxKlasorler.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.MistyRose
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(359, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'PBRam
        '
        Me.PBRam.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PBRam.Location = New System.Drawing.Point(100, 17)
        Me.PBRam.Name = "PBRam"
        Me.PBRam.Size = New System.Drawing.Size(91, 13)
        Me.PBRam.Step = 1
        Me.PBRam.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PBRam.TabIndex = 93
        '
        'LBLRam
        '
        Me.LBLRam.AutoSize = True
        Me.LBLRam.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LBLRam.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LBLRam.ForeColor = System.Drawing.Color.Navy
        Me.LBLRam.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LBLRam.Location = New System.Drawing.Point(191, 18)
        Me.LBLRam.Name = "LBLRam"
        Me.LBLRam.Size = New System.Drawing.Size(58, 13)
        Me.LBLRam.TabIndex = 94
        Me.LBLRam.Text = "% 10 boş"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(1, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 13)
        Me.Label5.TabIndex = 92
        Me.Label5.Text = "Bellek Kullanımı"
        '
        'LblToplamBoyut
        '
        Me.LblToplamBoyut.AutoSize = True
        Me.LblToplamBoyut.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblToplamBoyut.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LblToplamBoyut.ForeColor = System.Drawing.Color.Navy
        Me.LblToplamBoyut.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblToplamBoyut.Location = New System.Drawing.Point(135, 4)
        Me.LblToplamBoyut.Name = "LblToplamBoyut"
        Me.LblToplamBoyut.Size = New System.Drawing.Size(33, 13)
        Me.LblToplamBoyut.TabIndex = 91
        Me.LblToplamBoyut.Text = "0 Kb"
        Me.LblToplamBoyut.Visible = False
        '
        'LblBilgi
        '
        Me.LblBilgi.AutoSize = True
        Me.LblBilgi.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblBilgi.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LblBilgi.ForeColor = System.Drawing.Color.Navy
        Me.LblBilgi.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblBilgi.Location = New System.Drawing.Point(1, 4)
        Me.LblBilgi.Name = "LblBilgi"
        Me.LblBilgi.Size = New System.Drawing.Size(69, 13)
        Me.LblBilgi.TabIndex = 90
        Me.LblBilgi.Text = "Beklemede"
        '
        'secimklasorleri
        '
        Me.secimklasorleri.BackColor = System.Drawing.Color.RosyBrown
        Me.secimklasorleri.ForeColor = System.Drawing.Color.PapayaWhip
        Me.secimklasorleri.FormattingEnabled = True
        Me.secimklasorleri.Items.AddRange(New Object() {"Atıllar ve geçmiş", "İşlem atıkları", "Temp Klasörü"})
        Me.secimklasorleri.Location = New System.Drawing.Point(233, 22)
        Me.secimklasorleri.Name = "secimklasorleri"
        Me.secimklasorleri.Size = New System.Drawing.Size(120, 4)
        Me.secimklasorleri.TabIndex = 76
        Me.secimklasorleri.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Teal
        Me.Panel4.Controls.Add(Me.LblToplamilerleme)
        Me.Panel4.Controls.Add(Me.TSLbl)
        Me.Panel4.Controls.Add(Me.TSProgres)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(784, 23)
        Me.Panel4.TabIndex = 93
        '
        'LblToplamilerleme
        '
        Me.LblToplamilerleme.AutoSize = True
        Me.LblToplamilerleme.BackColor = System.Drawing.SystemColors.Control
        Me.LblToplamilerleme.ForeColor = System.Drawing.Color.Blue
        Me.LblToplamilerleme.Location = New System.Drawing.Point(40, 7)
        Me.LblToplamilerleme.Name = "LblToplamilerleme"
        Me.LblToplamilerleme.Size = New System.Drawing.Size(21, 13)
        Me.LblToplamilerleme.TabIndex = 2
        Me.LblToplamilerleme.Text = "%0"
        Me.LblToplamilerleme.Visible = False
        '
        'TSLbl
        '
        Me.TSLbl.AutoSize = True
        Me.TSLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.TSLbl.ForeColor = System.Drawing.Color.Yellow
        Me.TSLbl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TSLbl.Location = New System.Drawing.Point(125, 4)
        Me.TSLbl.Name = "TSLbl"
        Me.TSLbl.Size = New System.Drawing.Size(63, 13)
        Me.TSLbl.TabIndex = 1
        Me.TSLbl.Text = "Beklemede."
        '
        'TSProgres
        '
        Me.TSProgres.BackColor = System.Drawing.Color.White
        Me.TSProgres.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSProgres.ForeColor = System.Drawing.Color.Blue
        Me.TSProgres.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TSProgres.Location = New System.Drawing.Point(0, 0)
        Me.TSProgres.Name = "TSProgres"
        Me.TSProgres.Size = New System.Drawing.Size(125, 23)
        Me.TSProgres.Step = 1
        Me.TSProgres.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.TSProgres.TabIndex = 0
        '
        'SurucuGuncelle
        '
        Me.SurucuGuncelle.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.SurucuGuncelle.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SurucuListesiGuncelle})
        Me.SurucuGuncelle.Name = "SurucuGuncelle"
        Me.SurucuGuncelle.Size = New System.Drawing.Size(202, 26)
        '
        'SurucuListesiGuncelle
        '
        Me.SurucuListesiGuncelle.Name = "SurucuListesiGuncelle"
        Me.SurucuListesiGuncelle.Size = New System.Drawing.Size(201, 22)
        Me.SurucuListesiGuncelle.Text = "Sürücü listesini güncelle"
        '
        'BW
        '
        Me.BW.WorkerReportsProgress = True
        Me.BW.WorkerSupportsCancellation = True
        '
        'BWsil
        '
        Me.BWsil.WorkerReportsProgress = True
        '
        'TimeRam
        '
        Me.TimeRam.Enabled = True
        Me.TimeRam.Interval = 1000
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Controls.Add(Me.BtnInfo)
        Me.Panel2.Controls.Add(Me.BtnClose)
        Me.Panel2.Controls.Add(Me.BtnMinimize)
        Me.Panel2.Controls.Add(Me.LblProbilgi)
        Me.Panel2.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(788, 26)
        Me.Panel2.TabIndex = 2
        '
        'BtnInfo
        '
        Me.BtnInfo.BackgroundImage = My.Resources.Resources.GDT_ico
        Me.BtnInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnInfo.Location = New System.Drawing.Point(692, 0)
        Me.BtnInfo.Name = "BtnInfo"
        Me.BtnInfo.Size = New System.Drawing.Size(27, 23)
        Me.BtnInfo.TabIndex = 3
        Me.BtnInfo.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClose.Location = New System.Drawing.Point(758, 0)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(27, 23)
        Me.BtnClose.TabIndex = 2
        Me.BtnClose.Text = "X"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnMinimize
        '
        Me.BtnMinimize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMinimize.Location = New System.Drawing.Point(725, 0)
        Me.BtnMinimize.Name = "BtnMinimize"
        Me.BtnMinimize.Size = New System.Drawing.Size(27, 23)
        Me.BtnMinimize.TabIndex = 1
        Me.BtnMinimize.Text = "_"
        Me.BtnMinimize.UseVisualStyleBackColor = True
        '
        'LblProbilgi
        '
        Me.LblProbilgi.AutoSize = True
        Me.LblProbilgi.Font = New System.Drawing.Font("Arial Black", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProbilgi.ForeColor = System.Drawing.Color.Purple
        Me.LblProbilgi.Location = New System.Drawing.Point(140, 0)
        Me.LblProbilgi.Name = "LblProbilgi"
        Me.LblProbilgi.Size = New System.Drawing.Size(360, 26)
        Me.LblProbilgi.TabIndex = 0
        Me.LblProbilgi.Text = "GDT (Gereksiz Dosya Temizleyicisi)"
        '
        'AnaForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(788, 422)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.AnaMenu)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.AnaMenu
        Me.Name = "AnaForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GDT"
        Me.AnaMenu.ResumeLayout(False)
        Me.AnaMenu.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.Liste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Islemler.ResumeLayout(False)
        CType(Me.PbxReklam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.SurucuGuncelle.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents AnaMenu As MenuStrip
    Friend WithEvents Dosya As ToolStripMenuItem
    Friend WithEvents Menu_DaimaUstte As ToolStripMenuItem
    Friend WithEvents Menu_Kucult As ToolStripMenuItem
    Friend WithEvents Menu_Cik As ToolStripMenuItem
    Friend WithEvents Menu_Secenekler As ToolStripMenuItem
    Friend WithEvents AyarlarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AcilistaGuncellemeKontrolYapToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TemizlikSonrasıRaporVerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Menu_Tara As ToolStripMenuItem
    Friend WithEvents Menu_Durdur As ToolStripMenuItem
    Friend WithEvents Panel1 As Panel
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents SplitContainer2 As SplitContainer
    Friend WithEvents LbxKlasorler As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents PBRam As ProgressBar
    Friend WithEvents LBLRam As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents LblToplamBoyut As Label
    Friend WithEvents LblBilgi As Label
    Friend WithEvents secimklasorleri As CheckedListBox
    Friend WithEvents secimlistesi As CheckedListBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents TSLbl As Label
    Friend WithEvents TSProgres As ProgressBar
    Friend WithEvents Liste As DataGridView
    Friend WithEvents Konum As DataGridViewTextBoxColumn
    Friend WithEvents DosyaAd As DataGridViewTextBoxColumn
    Friend WithEvents DosyaBoyut As DataGridViewTextBoxColumn
    Friend WithEvents DosyaTarih As DataGridViewTextBoxColumn
    Friend WithEvents SurucuGuncelle As ContextMenuStrip
    Friend WithEvents SurucuListesiGuncelle As ToolStripMenuItem
    Friend WithEvents BW As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWsil As System.ComponentModel.BackgroundWorker
    Friend WithEvents TimeRam As Timer
    Friend WithEvents Islemler As ContextMenuStrip
    Friend WithEvents ListedenCikar As ToolStripMenuItem
    Friend WithEvents DosyayıGösterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Menu_Dur As ToolStripMenuItem
    Friend WithEvents Menu_Sil As ToolStripMenuItem
    Friend WithEvents Menu_Pause As ToolStripMenuItem
    Friend WithEvents Menu_Ozet As ToolStripMenuItem
    Friend WithEvents Menu_Kunye As ToolStripMenuItem
    Friend WithEvents GuncellemeleriKontrolEtToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WebSayfamızıZiyaretEdinizToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SponsorWebSayfasıToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Panel2 As Panel
    Friend WithEvents LblProbilgi As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents LblToplamilerleme As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnMinimize As Button
    Friend WithEvents PbxReklam As PictureBox
    Friend WithEvents BtnInfo As Button
    Friend WithEvents BilgiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChxbxKaralistedosya As CheckedListBox
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
End Class
