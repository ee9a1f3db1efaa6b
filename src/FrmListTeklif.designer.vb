<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListTeklif
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListTeklif))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.btnTurkishTeklif = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEnglishTeklif = New DevExpress.XtraBars.BarButtonItem()
        Me.butonYazdir = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnaktivite = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridObmelioListFisTeklif = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn30 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn31 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKFISOZKOD1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKFISOZKOD2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKFISOZKOD3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secPlasiyer = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridObmelioListHarTeklif = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTKACIK1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTKACIK2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTKACIK3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTKACIK4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTKACIK5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTKOZKOD1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTKOZKOD2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTKOZKOD3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTKOZKOD4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSTKOZKOD5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridObmelioListFisTeklif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secPlasiyer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridObmelioListHarTeklif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.btnaktivite, Me.BarSubItem1, Me.btnTurkishTeklif, Me.BarButtonItem9, Me.btnEnglishTeklif, Me.butonYazdir})
        Me.BarManager1.MaxItemId = 12
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem2, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem3, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem1, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem5, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnaktivite, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem6, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Yeni"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.ImageOptions.Image = CType(resources.GetObject("BarButtonItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Düzenle"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.ImageOptions.Image = My.Resources.Resources.edit_16x16
        Me.BarButtonItem2.ImageOptions.LargeImage = My.Resources.Resources.edit_32x32
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Yenile"
        Me.BarButtonItem3.Id = 2
        Me.BarButtonItem3.ImageOptions.Image = CType(resources.GetObject("BarButtonItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem3.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem3.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F5)
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Yazdır"
        Me.BarSubItem1.Id = 7
        Me.BarSubItem1.ImageOptions.Image = My.Resources.Resources.print_16x161
        Me.BarSubItem1.ImageOptions.LargeImage = My.Resources.Resources.print_32x321
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnTurkishTeklif), New DevExpress.XtraBars.LinkPersistInfo(Me.btnEnglishTeklif), New DevExpress.XtraBars.LinkPersistInfo(Me.butonYazdir)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'btnTurkishTeklif
        '
        Me.btnTurkishTeklif.Caption = "Türkçe Teklif"
        Me.btnTurkishTeklif.Id = 8
        Me.btnTurkishTeklif.ImageOptions.Image = My.Resources.Resources.Turkey
        Me.btnTurkishTeklif.Name = "btnTurkishTeklif"
        '
        'btnEnglishTeklif
        '
        Me.btnEnglishTeklif.Caption = "İngilizce Teklif"
        Me.btnEnglishTeklif.Id = 10
        Me.btnEnglishTeklif.ImageOptions.Image = My.Resources.Resources.Great_Britain
        Me.btnEnglishTeklif.Name = "btnEnglishTeklif"
        '
        'butonYazdir
        '
        Me.butonYazdir.Caption = "Yazdır"
        Me.butonYazdir.Id = 11
        Me.butonYazdir.ImageOptions.Image = My.Resources.Resources.print_16x164
        Me.butonYazdir.ImageOptions.LargeImage = My.Resources.Resources.print_32x324
        Me.butonYazdir.Name = "butonYazdir"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Dışa Ver"
        Me.BarButtonItem5.Id = 4
        Me.BarButtonItem5.ImageOptions.Image = My.Resources.Resources.exportfile_16x16
        Me.BarButtonItem5.ImageOptions.LargeImage = My.Resources.Resources.exportfile_32x32
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'btnaktivite
        '
        Me.btnaktivite.Caption = "Yeni Aktivite"
        Me.btnaktivite.Id = 6
        Me.btnaktivite.ImageOptions.Image = CType(resources.GetObject("btnaktivite.ImageOptions.Image"), System.Drawing.Image)
        Me.btnaktivite.ImageOptions.LargeImage = CType(resources.GetObject("btnaktivite.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnaktivite.Name = "btnaktivite"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Kapat"
        Me.BarButtonItem6.Id = 5
        Me.BarButtonItem6.ImageOptions.Image = CType(resources.GetObject("BarButtonItem6.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem6.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem6.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem6.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Escape)
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1191, 33)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 659)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1191, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 33)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 626)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1191, 33)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 626)
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Yazdır"
        Me.BarButtonItem4.Id = 3
        Me.BarButtonItem4.ImageOptions.Image = CType(resources.GetObject("BarButtonItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem4.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "İngilizce Teklif"
        Me.BarButtonItem9.Id = 9
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.GridControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1191, 294)
        Me.GroupControl1.TabIndex = 4
        Me.GroupControl1.Text = "Fiş Listesi"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(2, 22)
        Me.GridControl1.MainView = Me.GridObmelioListFisTeklif
        Me.GridControl1.MenuManager = Me.BarManager1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secPlasiyer, Me.RepositoryItemCheckEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(1187, 270)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridObmelioListFisTeklif})
        '
        'GridObmelioListFisTeklif
        '
        Me.GridObmelioListFisTeklif.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn30, Me.GridColumn31, Me.GridColumn20, Me.GridColumn21, Me.colTEKFISOZKOD1, Me.colTEKFISOZKOD2, Me.colTEKFISOZKOD3, Me.GridColumn22, Me.GridColumn23, Me.GridColumn24})
        Me.GridObmelioListFisTeklif.GridControl = Me.GridControl1
        Me.GridObmelioListFisTeklif.LevelIndent = 0
        Me.GridObmelioListFisTeklif.Name = "GridObmelioListFisTeklif"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Tarih"
        Me.GridColumn1.FieldName = "TEKFISTAR"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "TEKFISTAR", "{0}")})
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 56
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Id"
        Me.GridColumn2.FieldName = "TEKFISID"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Width = 39
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Teklif No"
        Me.GridColumn3.FieldName = "TEKFISEVRNO"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 4
        Me.GridColumn3.Width = 80
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Ödeme Tipi"
        Me.GridColumn4.FieldName = "TEKFISODEMESEKLI"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 5
        Me.GridColumn4.Width = 86
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Teslimat Tipi"
        Me.GridColumn5.FieldName = "TEKFISTESLIMATSEKLI"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 6
        Me.GridColumn5.Width = 86
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Garanti Süresi"
        Me.GridColumn6.FieldName = "TEKFISGARANTISURE"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 7
        Me.GridColumn6.Width = 86
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Müşteri Tipi"
        Me.GridColumn7.FieldName = "TEKFISCARTIP"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 8
        Me.GridColumn7.Width = 86
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Müşteri Kod"
        Me.GridColumn8.FieldName = "TEKFISCARKOD"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Width = 86
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Müşteri Ünvan"
        Me.GridColumn9.FieldName = "TEKFISCARUNVAN"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 9
        Me.GridColumn9.Width = 278
        '
        'GridColumn30
        '
        Me.GridColumn30.Caption = "E-Posta"
        Me.GridColumn30.FieldName = "TEKFISEPOSTA"
        Me.GridColumn30.Name = "GridColumn30"
        Me.GridColumn30.Visible = True
        Me.GridColumn30.VisibleIndex = 10
        Me.GridColumn30.Width = 86
        '
        'GridColumn31
        '
        Me.GridColumn31.Caption = "Teklif Notu"
        Me.GridColumn31.FieldName = "TEKFISACIKLAMA"
        Me.GridColumn31.Name = "GridColumn31"
        Me.GridColumn31.Visible = True
        Me.GridColumn31.VisibleIndex = 11
        Me.GridColumn31.Width = 107
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "Durum"
        Me.GridColumn20.FieldName = "DURUM"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 12
        Me.GridColumn20.Width = 86
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "Teklif Tipi"
        Me.GridColumn21.FieldName = "TEKFISTIPI2"
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 3
        '
        'colTEKFISOZKOD1
        '
        Me.colTEKFISOZKOD1.Caption = "Özel Kod 1"
        Me.colTEKFISOZKOD1.FieldName = "TEKFISOZKOD1"
        Me.colTEKFISOZKOD1.Name = "colTEKFISOZKOD1"
        Me.colTEKFISOZKOD1.Visible = True
        Me.colTEKFISOZKOD1.VisibleIndex = 14
        Me.colTEKFISOZKOD1.Width = 98
        '
        'colTEKFISOZKOD2
        '
        Me.colTEKFISOZKOD2.Caption = "Özel Kod 2"
        Me.colTEKFISOZKOD2.FieldName = "TEKFISOZKOD2"
        Me.colTEKFISOZKOD2.Name = "colTEKFISOZKOD2"
        Me.colTEKFISOZKOD2.Visible = True
        Me.colTEKFISOZKOD2.VisibleIndex = 15
        Me.colTEKFISOZKOD2.Width = 91
        '
        'colTEKFISOZKOD3
        '
        Me.colTEKFISOZKOD3.Caption = "Özel Kod 3"
        Me.colTEKFISOZKOD3.FieldName = "TEKFISOZKOD3"
        Me.colTEKFISOZKOD3.Name = "colTEKFISOZKOD3"
        Me.colTEKFISOZKOD3.Visible = True
        Me.colTEKFISOZKOD3.VisibleIndex = 16
        Me.colTEKFISOZKOD3.Width = 93
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "Plasiyer "
        Me.GridColumn22.ColumnEdit = Me.secPlasiyer
        Me.GridColumn22.FieldName = "TEKFISSATKOD"
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 13
        '
        'secPlasiyer
        '
        Me.secPlasiyer.AutoHeight = False
        Me.secPlasiyer.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secPlasiyer.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("SATPLSKOD", "Plasiyer Kodu"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("SATPLSUNVAN", "Plasiyer Unvan")})
        Me.secPlasiyer.Name = "secPlasiyer"
        '
        'GridColumn23
        '
        Me.GridColumn23.Caption = "Revizyon"
        Me.GridColumn23.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.GridColumn23.FieldName = "TEKFISREVFLAG2"
        Me.GridColumn23.Name = "GridColumn23"
        Me.GridColumn23.Visible = True
        Me.GridColumn23.VisibleIndex = 1
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'GridColumn24
        '
        Me.GridColumn24.Caption = "Revizyon Tarihi"
        Me.GridColumn24.FieldName = "TEKFISREVTAR"
        Me.GridColumn24.Name = "GridColumn24"
        Me.GridColumn24.Visible = True
        Me.GridColumn24.VisibleIndex = 2
        Me.GridColumn24.Width = 103
        '
        'GroupControl2
        '
        Me.GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl2.Controls.Add(Me.GridControl2)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1191, 328)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Hareket Listesi"
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(2, 22)
        Me.GridControl2.MainView = Me.GridObmelioListHarTeklif
        Me.GridControl2.MenuManager = Me.BarManager1
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(1187, 304)
        Me.GridControl2.TabIndex = 0
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridObmelioListHarTeklif})
        '
        'GridObmelioListHarTeklif
        '
        Me.GridObmelioListHarTeklif.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.colSTKACIK1, Me.colSTKACIK2, Me.colSTKACIK3, Me.colSTKACIK4, Me.colSTKACIK5, Me.colSTKOZKOD1, Me.colSTKOZKOD2, Me.colSTKOZKOD3, Me.colSTKOZKOD4, Me.colSTKOZKOD5})
        Me.GridObmelioListHarTeklif.GridControl = Me.GridControl2
        Me.GridObmelioListHarTeklif.GroupCount = 1
        Me.GridObmelioListHarTeklif.LevelIndent = 0
        Me.GridObmelioListHarTeklif.Name = "GridObmelioListHarTeklif"
        Me.GridObmelioListHarTeklif.PreviewIndent = 0
        Me.GridObmelioListHarTeklif.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn12, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Id"
        Me.GridColumn10.FieldName = "TEKHARTEKFISID"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Width = 63
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Sıra No"
        Me.GridColumn11.FieldName = "TEKHARSIRANO"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "TEKHARSIRANO", "{0}")})
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 0
        Me.GridColumn11.Width = 56
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Ürün Tipi"
        Me.GridColumn12.FieldName = "URUNTIP"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 2
        Me.GridColumn12.Width = 96
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Ürün Kodu"
        Me.GridColumn13.FieldName = "TEKHARSTKKOD"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 1
        Me.GridColumn13.Width = 115
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Ürün Cinsi"
        Me.GridColumn14.FieldName = "TEKHARSTKCINS"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 2
        Me.GridColumn14.Width = 407
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Fiyat"
        Me.GridColumn15.DisplayFormat.FormatString = "n2"
        Me.GridColumn15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn15.FieldName = "TEKHARFIYAT"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 3
        Me.GridColumn15.Width = 96
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "İskonto(%)"
        Me.GridColumn16.DisplayFormat.FormatString = "n2"
        Me.GridColumn16.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn16.FieldName = "TEKHARISKYUZ1"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 4
        Me.GridColumn16.Width = 96
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Tutar"
        Me.GridColumn17.DisplayFormat.FormatString = "n2"
        Me.GridColumn17.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn17.FieldName = "TEKHARTUTAR"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 5
        Me.GridColumn17.Width = 96
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Açıklama"
        Me.GridColumn18.FieldName = "TEKHARACIKLAMA"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 6
        Me.GridColumn18.Width = 96
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "Mamül Kodu"
        Me.GridColumn19.FieldName = "TEKHARSTKMAMKOD"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 7
        Me.GridColumn19.Width = 106
        '
        'colSTKACIK1
        '
        Me.colSTKACIK1.Caption = "Açıklama 1"
        Me.colSTKACIK1.FieldName = "STKACIK1"
        Me.colSTKACIK1.Name = "colSTKACIK1"
        Me.colSTKACIK1.Visible = True
        Me.colSTKACIK1.VisibleIndex = 8
        '
        'colSTKACIK2
        '
        Me.colSTKACIK2.Caption = "Açıklama 2"
        Me.colSTKACIK2.FieldName = "STKACIK2"
        Me.colSTKACIK2.Name = "colSTKACIK2"
        Me.colSTKACIK2.Visible = True
        Me.colSTKACIK2.VisibleIndex = 9
        '
        'colSTKACIK3
        '
        Me.colSTKACIK3.Caption = "Açıklama 3"
        Me.colSTKACIK3.FieldName = "STKACIK3"
        Me.colSTKACIK3.Name = "colSTKACIK3"
        Me.colSTKACIK3.Visible = True
        Me.colSTKACIK3.VisibleIndex = 10
        '
        'colSTKACIK4
        '
        Me.colSTKACIK4.Caption = "Açıklama 4"
        Me.colSTKACIK4.FieldName = "STKACIK4"
        Me.colSTKACIK4.Name = "colSTKACIK4"
        Me.colSTKACIK4.Visible = True
        Me.colSTKACIK4.VisibleIndex = 11
        '
        'colSTKACIK5
        '
        Me.colSTKACIK5.Caption = "Açıklama 5"
        Me.colSTKACIK5.FieldName = "STKACIK5"
        Me.colSTKACIK5.Name = "colSTKACIK5"
        Me.colSTKACIK5.Visible = True
        Me.colSTKACIK5.VisibleIndex = 12
        '
        'colSTKOZKOD1
        '
        Me.colSTKOZKOD1.Caption = "Özel Kod 1"
        Me.colSTKOZKOD1.FieldName = "STKOZKOD1"
        Me.colSTKOZKOD1.Name = "colSTKOZKOD1"
        Me.colSTKOZKOD1.Visible = True
        Me.colSTKOZKOD1.VisibleIndex = 13
        '
        'colSTKOZKOD2
        '
        Me.colSTKOZKOD2.Caption = "Özel Kod 2"
        Me.colSTKOZKOD2.FieldName = "STKOZKOD2"
        Me.colSTKOZKOD2.Name = "colSTKOZKOD2"
        Me.colSTKOZKOD2.Visible = True
        Me.colSTKOZKOD2.VisibleIndex = 14
        '
        'colSTKOZKOD3
        '
        Me.colSTKOZKOD3.Caption = "Özel Kod 3"
        Me.colSTKOZKOD3.FieldName = "STKOZKOD3"
        Me.colSTKOZKOD3.Name = "colSTKOZKOD3"
        Me.colSTKOZKOD3.Visible = True
        Me.colSTKOZKOD3.VisibleIndex = 15
        '
        'colSTKOZKOD4
        '
        Me.colSTKOZKOD4.Caption = "Özel Kod 4"
        Me.colSTKOZKOD4.FieldName = "STKOZKOD4"
        Me.colSTKOZKOD4.Name = "colSTKOZKOD4"
        Me.colSTKOZKOD4.Visible = True
        Me.colSTKOZKOD4.VisibleIndex = 16
        '
        'colSTKOZKOD5
        '
        Me.colSTKOZKOD5.Caption = "Özel Kod 5"
        Me.colSTKOZKOD5.FieldName = "STKOZKOD5"
        Me.colSTKOZKOD5.Name = "colSTKOZKOD5"
        Me.colSTKOZKOD5.Visible = True
        Me.colSTKOZKOD5.VisibleIndex = 17
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 33)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupControl2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1191, 626)
        Me.SplitContainer1.SplitterDistance = 294
        Me.SplitContainer1.TabIndex = 5
        '
        'FrmListTeklif
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1191, 659)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Image = CType(resources.GetObject("FrmListTeklif.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "FrmListTeklif"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Teklif Listesi"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridObmelioListFisTeklif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secPlasiyer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridObmelioListHarTeklif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridObmelioListFisTeklif As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridObmelioListHarTeklif As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn30 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn31 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnaktivite As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTEKFISOZKOD1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTEKFISOZKOD2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTEKFISOZKOD3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnTurkishTeklif As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEnglishTeklif As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents butonYazdir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents secPlasiyer As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colSTKACIK1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSTKACIK2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSTKACIK3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSTKACIK4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSTKACIK5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSTKOZKOD1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSTKOZKOD2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSTKOZKOD3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSTKOZKOD4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSTKOZKOD5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn24 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
End Class
