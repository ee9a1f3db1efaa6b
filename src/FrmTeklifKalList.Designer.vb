<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTeklifKalList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTeklifKalList))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnDuzenle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYenile = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKapat = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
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
        Me.colTEKFISCARKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKFISCARUNVAN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKFISEVRNO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKFISOZKOD1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKFISOZKOD2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKFISOZKOD3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKFISSATKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secPlasiyer = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colTEKFISTIPI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKFISTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colURUNTIP = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridObmelioListHarTeklif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secPlasiyer, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnYenile, Me.btnKapat, Me.btnDisaVer, Me.btnDuzenle, Me.BarButtonItem5})
        Me.BarManager1.MaxItemId = 7
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDuzenle, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYenile, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDisaVer, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKapat, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnDuzenle
        '
        Me.btnDuzenle.Caption = "Düzenle"
        Me.btnDuzenle.Id = 3
        Me.btnDuzenle.ImageOptions.Image = CType(resources.GetObject("btnDuzenle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDuzenle.ImageOptions.LargeImage = CType(resources.GetObject("btnDuzenle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnDuzenle.Name = "btnDuzenle"
        '
        'btnYenile
        '
        Me.btnYenile.Caption = "Yenile"
        Me.btnYenile.Id = 0
        Me.btnYenile.ImageOptions.Image = My.Resources.Resources.refreshallpivottable_16x16
        Me.btnYenile.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F5)
        Me.btnYenile.Name = "btnYenile"
        '
        'btnDisaVer
        '
        Me.btnDisaVer.Caption = "Dışa Ver"
        Me.btnDisaVer.Id = 2
        Me.btnDisaVer.ImageOptions.Image = CType(resources.GetObject("btnDisaVer.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDisaVer.ImageOptions.LargeImage = CType(resources.GetObject("btnDisaVer.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnDisaVer.Name = "btnDisaVer"
        '
        'btnKapat
        '
        Me.btnKapat.Caption = "Kapat"
        Me.btnKapat.Id = 1
        Me.btnKapat.ImageOptions.Image = CType(resources.GetObject("btnKapat.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKapat.ImageOptions.LargeImage = CType(resources.GetObject("btnKapat.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKapat.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Escape)
        Me.btnKapat.Name = "btnKapat"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1308, 33)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 549)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1308, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 33)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 516)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1308, 33)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 516)
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Sil"
        Me.BarButtonItem5.Id = 5
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(0, 33)
        Me.GridControl2.MainView = Me.GridObmelioListHarTeklif
        Me.GridControl2.MenuManager = Me.BarManager1
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secPlasiyer})
        Me.GridControl2.Size = New System.Drawing.Size(1308, 516)
        Me.GridControl2.TabIndex = 0
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridObmelioListHarTeklif})
        '
        'GridObmelioListHarTeklif
        '
        Me.GridObmelioListHarTeklif.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridObmelioListHarTeklif.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridObmelioListHarTeklif.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.colSTKACIK1, Me.colSTKACIK2, Me.colSTKACIK3, Me.colSTKACIK4, Me.colSTKACIK5, Me.colSTKOZKOD1, Me.colSTKOZKOD2, Me.colSTKOZKOD3, Me.colSTKOZKOD4, Me.colSTKOZKOD5, Me.colTEKFISCARKOD, Me.colTEKFISCARUNVAN, Me.colTEKFISEVRNO, Me.colTEKFISOZKOD1, Me.colTEKFISOZKOD2, Me.colTEKFISOZKOD3, Me.colTEKFISSATKOD, Me.colTEKFISTIPI, Me.colTEKFISTAR, Me.colURUNTIP})
        Me.GridObmelioListHarTeklif.GridControl = Me.GridControl2
        Me.GridObmelioListHarTeklif.LevelIndent = 0
        Me.GridObmelioListHarTeklif.Name = "GridObmelioListHarTeklif"
        Me.GridObmelioListHarTeklif.OptionsBehavior.Editable = False
        Me.GridObmelioListHarTeklif.OptionsView.ColumnAutoWidth = False
        Me.GridObmelioListHarTeklif.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridObmelioListHarTeklif.OptionsView.EnableAppearanceEvenRow = True
        Me.GridObmelioListHarTeklif.OptionsView.ShowFooter = True
        Me.GridObmelioListHarTeklif.OptionsView.ShowGroupPanel = False
        Me.GridObmelioListHarTeklif.PreviewIndent = 0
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
        Me.GridColumn11.Width = 56
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Ürün Tipi"
        Me.GridColumn12.FieldName = "URUNTIP"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Width = 96
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Ürün Kodu"
        Me.GridColumn13.FieldName = "TEKHARSTKKOD"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 5
        Me.GridColumn13.Width = 115
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Ürün Cinsi"
        Me.GridColumn14.FieldName = "TEKHARSTKCINS"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 6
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
        Me.GridColumn15.VisibleIndex = 7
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
        Me.GridColumn16.VisibleIndex = 8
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
        Me.GridColumn17.VisibleIndex = 9
        Me.GridColumn17.Width = 96
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Açıklama"
        Me.GridColumn18.FieldName = "TEKHARACIKLAMA"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 10
        Me.GridColumn18.Width = 96
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "Mamül Kodu"
        Me.GridColumn19.FieldName = "TEKHARSTKMAMKOD"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 11
        Me.GridColumn19.Width = 106
        '
        'colSTKACIK1
        '
        Me.colSTKACIK1.Caption = "Açıklama 1"
        Me.colSTKACIK1.FieldName = "STKACIK1"
        Me.colSTKACIK1.Name = "colSTKACIK1"
        Me.colSTKACIK1.Visible = True
        Me.colSTKACIK1.VisibleIndex = 13
        '
        'colSTKACIK2
        '
        Me.colSTKACIK2.Caption = "Açıklama 2"
        Me.colSTKACIK2.FieldName = "STKACIK2"
        Me.colSTKACIK2.Name = "colSTKACIK2"
        Me.colSTKACIK2.Visible = True
        Me.colSTKACIK2.VisibleIndex = 14
        '
        'colSTKACIK3
        '
        Me.colSTKACIK3.Caption = "Açıklama 3"
        Me.colSTKACIK3.FieldName = "STKACIK3"
        Me.colSTKACIK3.Name = "colSTKACIK3"
        Me.colSTKACIK3.Visible = True
        Me.colSTKACIK3.VisibleIndex = 15
        '
        'colSTKACIK4
        '
        Me.colSTKACIK4.Caption = "Açıklama 4"
        Me.colSTKACIK4.FieldName = "STKACIK4"
        Me.colSTKACIK4.Name = "colSTKACIK4"
        Me.colSTKACIK4.Visible = True
        Me.colSTKACIK4.VisibleIndex = 16
        '
        'colSTKACIK5
        '
        Me.colSTKACIK5.Caption = "Açıklama 5"
        Me.colSTKACIK5.FieldName = "STKACIK5"
        Me.colSTKACIK5.Name = "colSTKACIK5"
        Me.colSTKACIK5.Visible = True
        Me.colSTKACIK5.VisibleIndex = 17
        '
        'colSTKOZKOD1
        '
        Me.colSTKOZKOD1.Caption = "Özel Kod 1"
        Me.colSTKOZKOD1.FieldName = "STKOZKOD1"
        Me.colSTKOZKOD1.Name = "colSTKOZKOD1"
        Me.colSTKOZKOD1.Visible = True
        Me.colSTKOZKOD1.VisibleIndex = 18
        '
        'colSTKOZKOD2
        '
        Me.colSTKOZKOD2.Caption = "Özel Kod 2"
        Me.colSTKOZKOD2.FieldName = "STKOZKOD2"
        Me.colSTKOZKOD2.Name = "colSTKOZKOD2"
        Me.colSTKOZKOD2.Visible = True
        Me.colSTKOZKOD2.VisibleIndex = 19
        '
        'colSTKOZKOD3
        '
        Me.colSTKOZKOD3.Caption = "Özel Kod 3"
        Me.colSTKOZKOD3.FieldName = "STKOZKOD3"
        Me.colSTKOZKOD3.Name = "colSTKOZKOD3"
        Me.colSTKOZKOD3.Visible = True
        Me.colSTKOZKOD3.VisibleIndex = 20
        '
        'colSTKOZKOD4
        '
        Me.colSTKOZKOD4.Caption = "Özel Kod 4"
        Me.colSTKOZKOD4.FieldName = "STKOZKOD4"
        Me.colSTKOZKOD4.Name = "colSTKOZKOD4"
        Me.colSTKOZKOD4.Visible = True
        Me.colSTKOZKOD4.VisibleIndex = 21
        '
        'colSTKOZKOD5
        '
        Me.colSTKOZKOD5.Caption = "Özel Kod 5"
        Me.colSTKOZKOD5.FieldName = "STKOZKOD5"
        Me.colSTKOZKOD5.Name = "colSTKOZKOD5"
        Me.colSTKOZKOD5.Visible = True
        Me.colSTKOZKOD5.VisibleIndex = 22
        '
        'colTEKFISCARKOD
        '
        Me.colTEKFISCARKOD.Caption = "Müşteri Kodu"
        Me.colTEKFISCARKOD.FieldName = "TEKFISCARKOD"
        Me.colTEKFISCARKOD.Name = "colTEKFISCARKOD"
        Me.colTEKFISCARKOD.Visible = True
        Me.colTEKFISCARKOD.VisibleIndex = 2
        '
        'colTEKFISCARUNVAN
        '
        Me.colTEKFISCARUNVAN.Caption = "Müşteri Ünvan"
        Me.colTEKFISCARUNVAN.FieldName = "TEKFISCARUNVAN"
        Me.colTEKFISCARUNVAN.Name = "colTEKFISCARUNVAN"
        '
        'colTEKFISEVRNO
        '
        Me.colTEKFISEVRNO.Caption = "Teklif No"
        Me.colTEKFISEVRNO.FieldName = "TEKFISEVRNO"
        Me.colTEKFISEVRNO.Name = "colTEKFISEVRNO"
        Me.colTEKFISEVRNO.Visible = True
        Me.colTEKFISEVRNO.VisibleIndex = 1
        '
        'colTEKFISOZKOD1
        '
        Me.colTEKFISOZKOD1.Caption = "Fiş Özel Kod 1"
        Me.colTEKFISOZKOD1.FieldName = "TEKFISOZKOD1"
        Me.colTEKFISOZKOD1.Name = "colTEKFISOZKOD1"
        Me.colTEKFISOZKOD1.Visible = True
        Me.colTEKFISOZKOD1.VisibleIndex = 23
        '
        'colTEKFISOZKOD2
        '
        Me.colTEKFISOZKOD2.Caption = "Fiş Özel Kod 2"
        Me.colTEKFISOZKOD2.FieldName = "TEKFISOZKOD2"
        Me.colTEKFISOZKOD2.Name = "colTEKFISOZKOD2"
        Me.colTEKFISOZKOD2.Visible = True
        Me.colTEKFISOZKOD2.VisibleIndex = 24
        '
        'colTEKFISOZKOD3
        '
        Me.colTEKFISOZKOD3.Caption = "Fiş Özel Kod 3"
        Me.colTEKFISOZKOD3.FieldName = "TEKFISOZKOD3"
        Me.colTEKFISOZKOD3.Name = "colTEKFISOZKOD3"
        Me.colTEKFISOZKOD3.Visible = True
        Me.colTEKFISOZKOD3.VisibleIndex = 25
        '
        'colTEKFISSATKOD
        '
        Me.colTEKFISSATKOD.Caption = "Plasiyer"
        Me.colTEKFISSATKOD.ColumnEdit = Me.secPlasiyer
        Me.colTEKFISSATKOD.FieldName = "TEKFISSATKOD"
        Me.colTEKFISSATKOD.Name = "colTEKFISSATKOD"
        Me.colTEKFISSATKOD.Visible = True
        Me.colTEKFISSATKOD.VisibleIndex = 12
        '
        'secPlasiyer
        '
        Me.secPlasiyer.AutoHeight = False
        Me.secPlasiyer.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secPlasiyer.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("SATPLSKOD", "Plasiyer Kodu"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("SATPLSUNVAN", "Plasiyer Unvanı")})
        Me.secPlasiyer.Name = "secPlasiyer"
        '
        'colTEKFISTIPI
        '
        Me.colTEKFISTIPI.Caption = "Teklif Tipi"
        Me.colTEKFISTIPI.FieldName = "TEKFISTIPI2"
        Me.colTEKFISTIPI.Name = "colTEKFISTIPI"
        Me.colTEKFISTIPI.Visible = True
        Me.colTEKFISTIPI.VisibleIndex = 3
        '
        'colTEKFISTAR
        '
        Me.colTEKFISTAR.Caption = "Tarih"
        Me.colTEKFISTAR.FieldName = "TEKFISTAR"
        Me.colTEKFISTAR.Name = "colTEKFISTAR"
        Me.colTEKFISTAR.Visible = True
        Me.colTEKFISTAR.VisibleIndex = 0
        '
        'colURUNTIP
        '
        Me.colURUNTIP.Caption = "Ürün Tipi"
        Me.colURUNTIP.FieldName = "URUNTIP"
        Me.colURUNTIP.Name = "colURUNTIP"
        Me.colURUNTIP.Visible = True
        Me.colURUNTIP.VisibleIndex = 4
        '
        'FrmTeklifKalList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1308, 549)
        Me.Controls.Add(Me.GridControl2)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Image = My.Resources.Resources.chartsshowlegend_16x161
        Me.Name = "FrmTeklifKalList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Teklif Kalem Listesi"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridObmelioListHarTeklif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secPlasiyer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents btnDuzenle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnYenile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDisaVer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnKapat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Public WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridObmelioListHarTeklif As DevExpress.XtraGrid.Views.Grid.GridView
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
    Friend WithEvents colTEKFISCARKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTEKFISCARUNVAN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTEKFISEVRNO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTEKFISOZKOD1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTEKFISOZKOD2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTEKFISOZKOD3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTEKFISSATKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTEKFISTIPI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTEKFISTAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents secPlasiyer As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colURUNTIP As DevExpress.XtraGrid.Columns.GridColumn
End Class
