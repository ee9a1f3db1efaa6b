Partial Class FrmTekSiparis
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTekSiparis))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions9 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject33 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject34 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject35 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject36 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions10 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject37 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject38 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject39 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject40 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secDovKod = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.txtCarKod = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCarUnvan = New DevExpress.XtraEditors.TextEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.btnKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKapat = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.txtAktivite = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.txtAciklama = New DevExpress.XtraEditors.MemoEdit()
        Me.txtGenDovTop = New DevExpress.XtraEditors.TextEdit()
        Me.txtGenTop = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDovIndTop = New DevExpress.XtraEditors.TextEdit()
        Me.txtIndTop = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDovMalTop = New DevExpress.XtraEditors.TextEdit()
        Me.txtMalTop = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOzkod3 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtOzkod2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtOzkod1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblOzkod3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOzkod2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOzkod1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDovKod = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSatKod = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtDovKur = New DevExpress.XtraEditors.TextEdit()
        Me.txtMusteriTip = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl49 = New DevExpress.XtraEditors.LabelControl()
        Me.txttar = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.txtLblEvrakNo = New DevExpress.XtraEditors.LabelControl()
        Me.txtevrno = New DevExpress.XtraEditors.TextEdit()
        Me.txtteslimatsekli = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcaryetkili = New DevExpress.XtraEditors.TextEdit()
        Me.txtgecerliliksure = New DevExpress.XtraEditors.TextEdit()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl52 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl51 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEposta = New DevExpress.XtraEditors.TextEdit()
        Me.txtTel3 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl50 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTel = New DevExpress.XtraEditors.TextEdit()
        Me.txtTel2 = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.txtAdr1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAdr3 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIlce = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtUlke = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAdr2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtIl = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.txtId = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSipRefno = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl53 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTerminTar = New DevExpress.XtraEditors.DateEdit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secDovKod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCarKod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCarUnvan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAktivite.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.txtAciklama.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGenDovTop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGenTop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDovIndTop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndTop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDovMalTop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMalTop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.txtOzkod3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOzkod2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOzkod1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDovKod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSatKod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDovKur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMusteriTip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtevrno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtteslimatsekli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcaryetkili.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtgecerliliksure.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtEposta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTel3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTel2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.txtAdr1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdr3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIlce.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUlke.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdr2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.txtId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSipRefno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTerminTar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTerminTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.GridControl2)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 258)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1616, 359)
        Me.GroupControl1.TabIndex = 2
        Me.GroupControl1.Text = "Teklif Kalemleri"
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(2, 22)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secDovKod})
        Me.GridControl2.Size = New System.Drawing.Size(1612, 335)
        Me.GridControl2.TabIndex = 1
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView2.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn10, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn5, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4})
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.GroupCount = 1
        Me.GridView2.LevelIndent = 0
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.AutoExpandAllGroups = True
        Me.GridView2.OptionsMenu.EnableFooterMenu = False
        Me.GridView2.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView2.OptionsSelection.MultiSelect = True
        Me.GridView2.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView2.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.GridView2.PreviewIndent = 0
        Me.GridView2.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn12, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Id"
        Me.GridColumn10.FieldName = "TEKHARTEKFISID"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Width = 63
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
        Me.GridColumn13.OptionsColumn.AllowEdit = False
        Me.GridColumn13.OptionsColumn.AllowFocus = False
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 1
        Me.GridColumn13.Width = 115
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Ürün Cinsi"
        Me.GridColumn14.FieldName = "TEKHARSTKCINS"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.AllowEdit = False
        Me.GridColumn14.OptionsColumn.AllowFocus = False
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 2
        Me.GridColumn14.Width = 403
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Miktar"
        Me.GridColumn5.DisplayFormat.FormatString = "n2"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.FieldName = "TEKHARMIKTAR"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Fiyat"
        Me.GridColumn15.DisplayFormat.FormatString = "n2"
        Me.GridColumn15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn15.FieldName = "TEKHARFIYAT"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 5
        Me.GridColumn15.Width = 101
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "İskonto(%)"
        Me.GridColumn16.DisplayFormat.FormatString = "n2"
        Me.GridColumn16.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn16.FieldName = "TEKHARISKYUZ1"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 6
        Me.GridColumn16.Width = 123
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Tutar"
        Me.GridColumn17.DisplayFormat.FormatString = "n2"
        Me.GridColumn17.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn17.FieldName = "TEKHARTUTAR"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 7
        Me.GridColumn17.Width = 106
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Açıklama"
        Me.GridColumn18.FieldName = "TEKHARACIKLAMA"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 3
        Me.GridColumn18.Width = 131
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Termin Tarihi"
        Me.GridColumn1.FieldName = "TEKHARTERMINTAR"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 8
        Me.GridColumn1.Width = 116
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Vade Tarihi"
        Me.GridColumn2.FieldName = "TEKHARVADETAR"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 9
        Me.GridColumn2.Width = 104
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Döviz Kodu"
        Me.GridColumn3.ColumnEdit = Me.secDovKod
        Me.GridColumn3.FieldName = "TEKFISDOVKOD"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 10
        '
        'secDovKod
        '
        Me.secDovKod.AutoHeight = False
        Me.secDovKod.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.secDovKod.Name = "secDovKod"
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Döviz Kuru"
        Me.GridColumn4.DisplayFormat.FormatString = "n5"
        Me.GridColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn4.FieldName = "TEKFISDOVKUR"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 11
        '
        'txtCarKod
        '
        Me.txtCarKod.EnterMoveNextControl = True
        Me.txtCarKod.Location = New System.Drawing.Point(379, 14)
        Me.txtCarKod.Name = "txtCarKod"
        Me.txtCarKod.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtCarKod.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtCarKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtCarKod.Properties.ReadOnly = True
        Me.txtCarKod.Size = New System.Drawing.Size(198, 22)
        Me.txtCarKod.TabIndex = 18
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(285, 43)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl9.TabIndex = 21
        Me.LabelControl9.Text = "Müşteri Ünvanı"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(285, 17)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl8.TabIndex = 20
        Me.LabelControl8.Text = "Müşteri Kodu"
        '
        'txtCarUnvan
        '
        Me.txtCarUnvan.EnterMoveNextControl = True
        Me.txtCarUnvan.Location = New System.Drawing.Point(379, 39)
        Me.txtCarUnvan.Name = "txtCarUnvan"
        Me.txtCarUnvan.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtCarUnvan.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtCarUnvan.Properties.MaxLength = 80
        Me.txtCarUnvan.Properties.ReadOnly = True
        Me.txtCarUnvan.Properties.UseReadOnlyAppearance = False
        Me.txtCarUnvan.Size = New System.Drawing.Size(403, 22)
        Me.txtCarUnvan.TabIndex = 19
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnKaydet, Me.btnKapat})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 2
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKaydet, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKapat, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar2.OptionsBar.DrawBorder = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'btnKaydet
        '
        Me.btnKaydet.Caption = "Kaydet"
        Me.btnKaydet.Id = 0
        Me.btnKaydet.ImageOptions.Image = Global.DalneLor.My.Resources.Resources.save_16x16
        Me.btnKaydet.ImageOptions.LargeImage = Global.DalneLor.My.Resources.Resources.save_32x32
        Me.btnKaydet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F2)
        Me.btnKaydet.Name = "btnKaydet"
        '
        'btnKapat
        '
        Me.btnKapat.Caption = "Kapat"
        Me.btnKapat.Id = 1
        Me.btnKapat.ImageOptions.Image = Global.DalneLor.My.Resources.Resources.close_16x16
        Me.btnKapat.ImageOptions.LargeImage = Global.DalneLor.My.Resources.Resources.close_32x32
        Me.btnKapat.Name = "btnKapat"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1616, 33)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 734)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1616, 25)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 33)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 701)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1616, 33)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 701)
        '
        'txtAktivite
        '
        Me.txtAktivite.Location = New System.Drawing.Point(903, 93)
        Me.txtAktivite.Name = "txtAktivite"
        Me.txtAktivite.Size = New System.Drawing.Size(235, 89)
        Me.txtAktivite.TabIndex = 22
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(799, 94)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl1.TabIndex = 20
        Me.LabelControl1.Text = "Aktivite Notu"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.GroupControl4)
        Me.GroupControl3.Controls.Add(Me.txtGenDovTop)
        Me.GroupControl3.Controls.Add(Me.txtGenTop)
        Me.GroupControl3.Controls.Add(Me.LabelControl4)
        Me.GroupControl3.Controls.Add(Me.txtDovIndTop)
        Me.GroupControl3.Controls.Add(Me.txtIndTop)
        Me.GroupControl3.Controls.Add(Me.LabelControl3)
        Me.GroupControl3.Controls.Add(Me.txtDovMalTop)
        Me.GroupControl3.Controls.Add(Me.txtMalTop)
        Me.GroupControl3.Controls.Add(Me.LabelControl6)
        Me.GroupControl3.Controls.Add(Me.LabelControl5)
        Me.GroupControl3.Controls.Add(Me.LabelControl2)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupControl3.Location = New System.Drawing.Point(0, 617)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.ShowCaption = False
        Me.GroupControl3.Size = New System.Drawing.Size(1616, 117)
        Me.GroupControl3.TabIndex = 23
        Me.GroupControl3.Text = "..."
        '
        'GroupControl4
        '
        Me.GroupControl4.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl4.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl4.Controls.Add(Me.txtAciklama)
        Me.GroupControl4.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl4.Location = New System.Drawing.Point(2, 2)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(820, 113)
        Me.GroupControl4.TabIndex = 21
        Me.GroupControl4.Text = "Teklif Notu"
        '
        'txtAciklama
        '
        Me.txtAciklama.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAciklama.Location = New System.Drawing.Point(2, 22)
        Me.txtAciklama.MenuManager = Me.BarManager1
        Me.txtAciklama.Name = "txtAciklama"
        Me.txtAciklama.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtAciklama.Properties.MaxLength = 1000
        Me.txtAciklama.Size = New System.Drawing.Size(816, 89)
        Me.txtAciklama.TabIndex = 0
        '
        'txtGenDovTop
        '
        Me.txtGenDovTop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGenDovTop.EnterMoveNextControl = True
        Me.txtGenDovTop.Location = New System.Drawing.Point(1304, 86)
        Me.txtGenDovTop.Name = "txtGenDovTop"
        Me.txtGenDovTop.Properties.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        Me.txtGenDovTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.txtGenDovTop.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtGenDovTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtGenDovTop.Properties.Appearance.Options.UseFont = True
        Me.txtGenDovTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtGenDovTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtGenDovTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtGenDovTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtGenDovTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtGenDovTop.Properties.EditFormat.FormatString = "n2"
        Me.txtGenDovTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtGenDovTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtGenDovTop.Properties.MaskSettings.Set("mask", "n")
        Me.txtGenDovTop.Properties.NullText = "0,00"
        Me.txtGenDovTop.Properties.ReadOnly = True
        Me.txtGenDovTop.Properties.UseMaskAsDisplayFormat = True
        Me.txtGenDovTop.Size = New System.Drawing.Size(149, 26)
        Me.txtGenDovTop.TabIndex = 0
        '
        'txtGenTop
        '
        Me.txtGenTop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGenTop.EnterMoveNextControl = True
        Me.txtGenTop.Location = New System.Drawing.Point(1459, 86)
        Me.txtGenTop.Name = "txtGenTop"
        Me.txtGenTop.Properties.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        Me.txtGenTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.txtGenTop.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtGenTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtGenTop.Properties.Appearance.Options.UseFont = True
        Me.txtGenTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtGenTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtGenTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtGenTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtGenTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtGenTop.Properties.EditFormat.FormatString = "n2"
        Me.txtGenTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtGenTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtGenTop.Properties.MaskSettings.Set("mask", "n")
        Me.txtGenTop.Properties.NullText = "0,00"
        Me.txtGenTop.Properties.ReadOnly = True
        Me.txtGenTop.Properties.UseMaskAsDisplayFormat = True
        Me.txtGenTop.Size = New System.Drawing.Size(149, 26)
        Me.txtGenTop.TabIndex = 0
        '
        'LabelControl4
        '
        Me.LabelControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl4.Location = New System.Drawing.Point(1191, 92)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl4.TabIndex = 20
        Me.LabelControl4.Text = "Genel Toplam"
        '
        'txtDovIndTop
        '
        Me.txtDovIndTop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDovIndTop.EnterMoveNextControl = True
        Me.txtDovIndTop.Location = New System.Drawing.Point(1304, 56)
        Me.txtDovIndTop.Name = "txtDovIndTop"
        Me.txtDovIndTop.Properties.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        Me.txtDovIndTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.txtDovIndTop.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtDovIndTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtDovIndTop.Properties.Appearance.Options.UseFont = True
        Me.txtDovIndTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtDovIndTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDovIndTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDovIndTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtDovIndTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDovIndTop.Properties.EditFormat.FormatString = "n2"
        Me.txtDovIndTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDovIndTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtDovIndTop.Properties.MaskSettings.Set("mask", "n")
        Me.txtDovIndTop.Properties.NullText = "0,00"
        Me.txtDovIndTop.Properties.ReadOnly = True
        Me.txtDovIndTop.Properties.UseMaskAsDisplayFormat = True
        Me.txtDovIndTop.Size = New System.Drawing.Size(149, 26)
        Me.txtDovIndTop.TabIndex = 0
        '
        'txtIndTop
        '
        Me.txtIndTop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIndTop.EnterMoveNextControl = True
        Me.txtIndTop.Location = New System.Drawing.Point(1459, 56)
        Me.txtIndTop.Name = "txtIndTop"
        Me.txtIndTop.Properties.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        Me.txtIndTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.txtIndTop.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtIndTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtIndTop.Properties.Appearance.Options.UseFont = True
        Me.txtIndTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtIndTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIndTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIndTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIndTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIndTop.Properties.EditFormat.FormatString = "n2"
        Me.txtIndTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIndTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIndTop.Properties.MaskSettings.Set("mask", "n")
        Me.txtIndTop.Properties.NullText = "0,00"
        Me.txtIndTop.Properties.ReadOnly = True
        Me.txtIndTop.Properties.UseMaskAsDisplayFormat = True
        Me.txtIndTop.Size = New System.Drawing.Size(149, 26)
        Me.txtIndTop.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl3.Location = New System.Drawing.Point(1191, 62)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl3.TabIndex = 20
        Me.LabelControl3.Text = "İndirim Toplamı"
        '
        'txtDovMalTop
        '
        Me.txtDovMalTop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDovMalTop.EnterMoveNextControl = True
        Me.txtDovMalTop.Location = New System.Drawing.Point(1304, 26)
        Me.txtDovMalTop.Name = "txtDovMalTop"
        Me.txtDovMalTop.Properties.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        Me.txtDovMalTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.txtDovMalTop.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtDovMalTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtDovMalTop.Properties.Appearance.Options.UseFont = True
        Me.txtDovMalTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtDovMalTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDovMalTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDovMalTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtDovMalTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDovMalTop.Properties.EditFormat.FormatString = "n2"
        Me.txtDovMalTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDovMalTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtDovMalTop.Properties.MaskSettings.Set("mask", "n")
        Me.txtDovMalTop.Properties.NullText = "0,00"
        Me.txtDovMalTop.Properties.ReadOnly = True
        Me.txtDovMalTop.Properties.UseMaskAsDisplayFormat = True
        Me.txtDovMalTop.Size = New System.Drawing.Size(149, 26)
        Me.txtDovMalTop.TabIndex = 0
        '
        'txtMalTop
        '
        Me.txtMalTop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMalTop.EnterMoveNextControl = True
        Me.txtMalTop.Location = New System.Drawing.Point(1459, 26)
        Me.txtMalTop.Name = "txtMalTop"
        Me.txtMalTop.Properties.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        Me.txtMalTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.txtMalTop.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtMalTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtMalTop.Properties.Appearance.Options.UseFont = True
        Me.txtMalTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtMalTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtMalTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtMalTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtMalTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtMalTop.Properties.EditFormat.FormatString = "n2"
        Me.txtMalTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtMalTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtMalTop.Properties.MaskSettings.Set("mask", "n")
        Me.txtMalTop.Properties.NullText = "0,00"
        Me.txtMalTop.Properties.ReadOnly = True
        Me.txtMalTop.Properties.UseMaskAsDisplayFormat = True
        Me.txtMalTop.Size = New System.Drawing.Size(149, 26)
        Me.txtMalTop.TabIndex = 0
        '
        'LabelControl6
        '
        Me.LabelControl6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl6.Location = New System.Drawing.Point(1514, 7)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl6.TabIndex = 20
        Me.LabelControl6.Text = "Toplam"
        '
        'LabelControl5
        '
        Me.LabelControl5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl5.Location = New System.Drawing.Point(1339, 7)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl5.TabIndex = 20
        Me.LabelControl5.Text = "Döviz Toplamı"
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Location = New System.Drawing.Point(1191, 32)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(107, 13)
        Me.LabelControl2.TabIndex = 20
        Me.LabelControl2.Text = "Ürün && Hizmet Toplamı"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 33)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(1616, 225)
        Me.XtraTabControl1.TabIndex = 24
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.LabelControl53)
        Me.XtraTabPage1.Controls.Add(Me.txtTerminTar)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl12)
        Me.XtraTabPage1.Controls.Add(Me.txtOzkod3)
        Me.XtraTabPage1.Controls.Add(Me.txtOzkod2)
        Me.XtraTabPage1.Controls.Add(Me.txtOzkod1)
        Me.XtraTabPage1.Controls.Add(Me.lblOzkod3)
        Me.XtraTabPage1.Controls.Add(Me.lblOzkod2)
        Me.XtraTabPage1.Controls.Add(Me.lblOzkod1)
        Me.XtraTabPage1.Controls.Add(Me.txtDovKod)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl25)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl24)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl13)
        Me.XtraTabPage1.Controls.Add(Me.txtSatKod)
        Me.XtraTabPage1.Controls.Add(Me.txtDovKur)
        Me.XtraTabPage1.Controls.Add(Me.txtMusteriTip)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl49)
        Me.XtraTabPage1.Controls.Add(Me.txttar)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl11)
        Me.XtraTabPage1.Controls.Add(Me.txtLblEvrakNo)
        Me.XtraTabPage1.Controls.Add(Me.txtevrno)
        Me.XtraTabPage1.Controls.Add(Me.txtteslimatsekli)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl10)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl7)
        Me.XtraTabPage1.Controls.Add(Me.txtcaryetkili)
        Me.XtraTabPage1.Controls.Add(Me.txtAktivite)
        Me.XtraTabPage1.Controls.Add(Me.txtCarUnvan)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl9)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl1)
        Me.XtraTabPage1.Controls.Add(Me.txtCarKod)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl8)
        Me.XtraTabPage1.Controls.Add(Me.txtgecerliliksure)
        Me.XtraTabPage1.ImageOptions.Image = Global.DalneLor.My.Resources.Resources.information_16x161
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(1614, 199)
        Me.XtraTabPage1.Text = "Fiş Bilgileri"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(10, 148)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl12.TabIndex = 2000000048
        Me.LabelControl12.Text = "Geçerlilik Süresi"
        '
        'txtOzkod3
        '
        Me.txtOzkod3.EnterMoveNextControl = True
        Me.txtOzkod3.Location = New System.Drawing.Point(903, 66)
        Me.txtOzkod3.Name = "txtOzkod3"
        Me.txtOzkod3.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtOzkod3.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtOzkod3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtOzkod3.Properties.MaxLength = 40
        Me.txtOzkod3.Properties.ReadOnly = True
        Me.txtOzkod3.Size = New System.Drawing.Size(235, 22)
        Me.txtOzkod3.TabIndex = 2000000046
        '
        'txtOzkod2
        '
        Me.txtOzkod2.EnterMoveNextControl = True
        Me.txtOzkod2.Location = New System.Drawing.Point(903, 40)
        Me.txtOzkod2.Name = "txtOzkod2"
        Me.txtOzkod2.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtOzkod2.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtOzkod2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtOzkod2.Properties.MaxLength = 40
        Me.txtOzkod2.Properties.ReadOnly = True
        Me.txtOzkod2.Size = New System.Drawing.Size(235, 22)
        Me.txtOzkod2.TabIndex = 2000000042
        '
        'txtOzkod1
        '
        Me.txtOzkod1.EnterMoveNextControl = True
        Me.txtOzkod1.Location = New System.Drawing.Point(903, 14)
        Me.txtOzkod1.Name = "txtOzkod1"
        Me.txtOzkod1.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtOzkod1.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtOzkod1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtOzkod1.Properties.MaxLength = 40
        Me.txtOzkod1.Properties.ReadOnly = True
        Me.txtOzkod1.Size = New System.Drawing.Size(235, 22)
        Me.txtOzkod1.TabIndex = 2000000041
        '
        'lblOzkod3
        '
        Me.lblOzkod3.Location = New System.Drawing.Point(799, 69)
        Me.lblOzkod3.Name = "lblOzkod3"
        Me.lblOzkod3.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod3.TabIndex = 2000000043
        Me.lblOzkod3.Text = "Özel Kod 3"
        '
        'lblOzkod2
        '
        Me.lblOzkod2.Location = New System.Drawing.Point(799, 43)
        Me.lblOzkod2.Name = "lblOzkod2"
        Me.lblOzkod2.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod2.TabIndex = 2000000044
        Me.lblOzkod2.Text = "Özel Kod 2"
        '
        'lblOzkod1
        '
        Me.lblOzkod1.Location = New System.Drawing.Point(799, 17)
        Me.lblOzkod1.Name = "lblOzkod1"
        Me.lblOzkod1.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod1.TabIndex = 2000000045
        Me.lblOzkod1.Text = "Özel Kod 1"
        '
        'txtDovKod
        '
        Me.txtDovKod.EnterMoveNextControl = True
        Me.txtDovKod.Location = New System.Drawing.Point(98, 92)
        Me.txtDovKod.MenuManager = Me.BarManager1
        Me.txtDovKod.Name = "txtDovKod"
        Me.txtDovKod.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtDovKod.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtDovKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtDovKod.Properties.ReadOnly = True
        Me.txtDovKod.Size = New System.Drawing.Size(166, 22)
        Me.txtDovKod.TabIndex = 2000000036
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(10, 95)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl25.TabIndex = 2000000040
        Me.LabelControl25.Text = "Döviz Kodu"
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(10, 122)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl24.TabIndex = 2000000039
        Me.LabelControl24.Text = "Döviz Kuru"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(285, 95)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl13.TabIndex = 2000000038
        Me.LabelControl13.Text = "Satıcı Kod"
        '
        'txtSatKod
        '
        Me.txtSatKod.EnterMoveNextControl = True
        Me.txtSatKod.Location = New System.Drawing.Point(379, 92)
        Me.txtSatKod.MenuManager = Me.BarManager1
        Me.txtSatKod.Name = "txtSatKod"
        Me.txtSatKod.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtSatKod.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtSatKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtSatKod.Properties.ReadOnly = True
        Me.txtSatKod.Size = New System.Drawing.Size(199, 22)
        Me.txtSatKod.TabIndex = 2000000035
        '
        'txtDovKur
        '
        Me.txtDovKur.EnterMoveNextControl = True
        Me.txtDovKur.Location = New System.Drawing.Point(98, 119)
        Me.txtDovKur.MenuManager = Me.BarManager1
        Me.txtDovKur.Name = "txtDovKur"
        Me.txtDovKur.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtDovKur.Properties.Appearance.Options.UseBackColor = True
        Me.txtDovKur.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDovKur.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDovKur.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtDovKur.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtDovKur.Properties.DisplayFormat.FormatString = "n5"
        Me.txtDovKur.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDovKur.Properties.EditFormat.FormatString = "n5"
        Me.txtDovKur.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDovKur.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtDovKur.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtDovKur.Properties.MaskSettings.Set("mask", "n5")
        Me.txtDovKur.Properties.NullText = "0,00000"
        Me.txtDovKur.Properties.ReadOnly = True
        Me.txtDovKur.Size = New System.Drawing.Size(166, 22)
        Me.txtDovKur.TabIndex = 2000000037
        '
        'txtMusteriTip
        '
        Me.txtMusteriTip.EditValue = "Kayıtlı"
        Me.txtMusteriTip.EnterMoveNextControl = True
        Me.txtMusteriTip.Location = New System.Drawing.Point(663, 14)
        Me.txtMusteriTip.MenuManager = Me.BarManager1
        Me.txtMusteriTip.Name = "txtMusteriTip"
        Me.txtMusteriTip.Properties.AllowDropDownWhenReadOnly = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtMusteriTip.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtMusteriTip.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtMusteriTip.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.txtMusteriTip.Properties.Items.AddRange(New Object() {"Kayıtlı", "Kayıtsız"})
        Me.txtMusteriTip.Properties.ReadOnly = True
        Me.txtMusteriTip.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.txtMusteriTip.Size = New System.Drawing.Size(120, 22)
        Me.txtMusteriTip.TabIndex = 2000000034
        '
        'LabelControl49
        '
        Me.LabelControl49.Location = New System.Drawing.Point(597, 17)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl49.TabIndex = 2000000033
        Me.LabelControl49.Text = "Müşteri Tip"
        '
        'txttar
        '
        Me.txttar.EditValue = Nothing
        Me.txttar.EnterMoveNextControl = True
        Me.txttar.Location = New System.Drawing.Point(98, 14)
        Me.txttar.MenuManager = Me.BarManager1
        Me.txttar.Name = "txttar"
        Me.txttar.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txttar.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txttar.Properties.AutoHeight = False
        EditorButtonImageOptions7.Image = CType(resources.GetObject("EditorButtonImageOptions9.Image"), System.Drawing.Image)
        Me.txttar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txttar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.txttar.Properties.ReadOnly = True
        Me.txttar.Size = New System.Drawing.Size(166, 20)
        Me.txttar.TabIndex = 2000000021
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(10, 14)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl11.TabIndex = 2000000023
        Me.LabelControl11.Text = "Tarih"
        '
        'txtLblEvrakNo
        '
        Me.txtLblEvrakNo.Location = New System.Drawing.Point(10, 42)
        Me.txtLblEvrakNo.Name = "txtLblEvrakNo"
        Me.txtLblEvrakNo.Size = New System.Drawing.Size(41, 13)
        Me.txtLblEvrakNo.TabIndex = 2000000024
        Me.txtLblEvrakNo.Text = "Teklif No"
        '
        'txtevrno
        '
        Me.txtevrno.EnterMoveNextControl = True
        Me.txtevrno.Location = New System.Drawing.Point(98, 39)
        Me.txtevrno.Name = "txtevrno"
        Me.txtevrno.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtevrno.Properties.Appearance.Options.UseBackColor = True
        Me.txtevrno.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtevrno.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtevrno.Size = New System.Drawing.Size(166, 22)
        Me.txtevrno.TabIndex = 2000000022
        '
        'txtteslimatsekli
        '
        Me.txtteslimatsekli.EditValue = ""
        Me.txtteslimatsekli.Enabled = False
        Me.txtteslimatsekli.Location = New System.Drawing.Point(98, 65)
        Me.txtteslimatsekli.Name = "txtteslimatsekli"
        Me.txtteslimatsekli.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtteslimatsekli.Properties.Appearance.Options.UseBackColor = True
        Me.txtteslimatsekli.Properties.AutoHeight = False
        EditorButtonImageOptions8.Image = Global.DalneLor.My.Resources.Resources.refreshallpivottable_16x16
        Me.txtteslimatsekli.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Yenile", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtteslimatsekli.Properties.MaxLength = 50
        Me.txtteslimatsekli.Properties.NullText = ""
        Me.txtteslimatsekli.Size = New System.Drawing.Size(166, 20)
        Me.txtteslimatsekli.TabIndex = 2000000019
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(10, 68)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl10.TabIndex = 2000000020
        Me.LabelControl10.Text = "Teslimat Şekli"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(285, 69)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl7.TabIndex = 2000000018
        Me.LabelControl7.Text = "Yetkili Kişi"
        '
        'txtcaryetkili
        '
        Me.txtcaryetkili.EnterMoveNextControl = True
        Me.txtcaryetkili.Location = New System.Drawing.Point(379, 65)
        Me.txtcaryetkili.Name = "txtcaryetkili"
        Me.txtcaryetkili.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtcaryetkili.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtcaryetkili.Properties.MaxLength = 80
        Me.txtcaryetkili.Properties.ReadOnly = True
        Me.txtcaryetkili.Size = New System.Drawing.Size(403, 22)
        Me.txtcaryetkili.TabIndex = 2000000017
        '
        'txtgecerliliksure
        '
        Me.txtgecerliliksure.Location = New System.Drawing.Point(98, 145)
        Me.txtgecerliliksure.MenuManager = Me.BarManager1
        Me.txtgecerliliksure.Name = "txtgecerliliksure"
        Me.txtgecerliliksure.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtgecerliliksure.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtgecerliliksure.Properties.AutoHeight = False
        Me.txtgecerliliksure.Properties.DisplayFormat.FormatString = "d"
        Me.txtgecerliliksure.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtgecerliliksure.Properties.EditFormat.FormatString = "d"
        Me.txtgecerliliksure.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtgecerliliksure.Properties.Mask.EditMask = "d"
        Me.txtgecerliliksure.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime
        Me.txtgecerliliksure.Properties.ReadOnly = True
        Me.txtgecerliliksure.Size = New System.Drawing.Size(166, 20)
        Me.txtgecerliliksure.TabIndex = 2000000047
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl8)
        Me.XtraTabPage2.ImageOptions.Image = Global.DalneLor.My.Resources.Resources.task_16x16
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(1614, 199)
        Me.XtraTabPage2.Text = "İletişim Bilgileri"
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl2.Controls.Add(Me.LabelControl52)
        Me.GroupControl2.Controls.Add(Me.LabelControl32)
        Me.GroupControl2.Controls.Add(Me.LabelControl51)
        Me.GroupControl2.Controls.Add(Me.txtEposta)
        Me.GroupControl2.Controls.Add(Me.txtTel3)
        Me.GroupControl2.Controls.Add(Me.LabelControl50)
        Me.GroupControl2.Controls.Add(Me.txtTel)
        Me.GroupControl2.Controls.Add(Me.txtTel2)
        Me.GroupControl2.GroupStyle = DevExpress.Utils.GroupStyle.Light
        Me.GroupControl2.Location = New System.Drawing.Point(606, 3)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(331, 169)
        Me.GroupControl2.TabIndex = 2000000022
        Me.GroupControl2.Text = "İletişim Bilgileri"
        '
        'LabelControl52
        '
        Me.LabelControl52.Location = New System.Drawing.Point(15, 38)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl52.TabIndex = 2000000023
        Me.LabelControl52.Text = "Telefon 1"
        '
        'LabelControl32
        '
        Me.LabelControl32.Location = New System.Drawing.Point(15, 90)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl32.TabIndex = 2000000030
        Me.LabelControl32.Text = "Telefon 3"
        '
        'LabelControl51
        '
        Me.LabelControl51.Location = New System.Drawing.Point(15, 64)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl51.TabIndex = 2000000025
        Me.LabelControl51.Text = "Telefon 2"
        '
        'txtEposta
        '
        Me.txtEposta.EnterMoveNextControl = True
        Me.txtEposta.Location = New System.Drawing.Point(76, 113)
        Me.txtEposta.MenuManager = Me.BarManager1
        Me.txtEposta.Name = "txtEposta"
        Me.txtEposta.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtEposta.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtEposta.Properties.MaxLength = 80
        Me.txtEposta.Properties.ReadOnly = True
        Me.txtEposta.Size = New System.Drawing.Size(222, 22)
        Me.txtEposta.TabIndex = 3
        '
        'txtTel3
        '
        Me.txtTel3.EnterMoveNextControl = True
        Me.txtTel3.Location = New System.Drawing.Point(76, 87)
        Me.txtTel3.MenuManager = Me.BarManager1
        Me.txtTel3.Name = "txtTel3"
        Me.txtTel3.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtTel3.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtTel3.Properties.MaxLength = 80
        Me.txtTel3.Properties.ReadOnly = True
        Me.txtTel3.Size = New System.Drawing.Size(222, 22)
        Me.txtTel3.TabIndex = 2
        '
        'LabelControl50
        '
        Me.LabelControl50.Location = New System.Drawing.Point(15, 116)
        Me.LabelControl50.Name = "LabelControl50"
        Me.LabelControl50.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl50.TabIndex = 2000000026
        Me.LabelControl50.Text = "E-Posta"
        '
        'txtTel
        '
        Me.txtTel.EnterMoveNextControl = True
        Me.txtTel.Location = New System.Drawing.Point(76, 35)
        Me.txtTel.MenuManager = Me.BarManager1
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtTel.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtTel.Properties.MaxLength = 80
        Me.txtTel.Properties.ReadOnly = True
        Me.txtTel.Size = New System.Drawing.Size(222, 22)
        Me.txtTel.TabIndex = 0
        '
        'txtTel2
        '
        Me.txtTel2.EnterMoveNextControl = True
        Me.txtTel2.Location = New System.Drawing.Point(76, 61)
        Me.txtTel2.MenuManager = Me.BarManager1
        Me.txtTel2.Name = "txtTel2"
        Me.txtTel2.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtTel2.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtTel2.Properties.MaxLength = 80
        Me.txtTel2.Properties.ReadOnly = True
        Me.txtTel2.Size = New System.Drawing.Size(222, 22)
        Me.txtTel2.TabIndex = 1
        '
        'GroupControl8
        '
        Me.GroupControl8.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl8.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl8.Controls.Add(Me.txtAdr1)
        Me.GroupControl8.Controls.Add(Me.LabelControl14)
        Me.GroupControl8.Controls.Add(Me.txtAdr3)
        Me.GroupControl8.Controls.Add(Me.LabelControl17)
        Me.GroupControl8.Controls.Add(Me.txtIlce)
        Me.GroupControl8.Controls.Add(Me.LabelControl15)
        Me.GroupControl8.Controls.Add(Me.txtUlke)
        Me.GroupControl8.Controls.Add(Me.LabelControl16)
        Me.GroupControl8.Controls.Add(Me.LabelControl18)
        Me.GroupControl8.Controls.Add(Me.LabelControl19)
        Me.GroupControl8.Controls.Add(Me.txtAdr2)
        Me.GroupControl8.Controls.Add(Me.txtIl)
        Me.GroupControl8.GroupStyle = DevExpress.Utils.GroupStyle.Light
        Me.GroupControl8.Location = New System.Drawing.Point(11, 3)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(589, 169)
        Me.GroupControl8.TabIndex = 2000000021
        Me.GroupControl8.Text = "Adres Bilgileri"
        '
        'txtAdr1
        '
        Me.txtAdr1.EnterMoveNextControl = True
        Me.txtAdr1.Location = New System.Drawing.Point(96, 35)
        Me.txtAdr1.MenuManager = Me.BarManager1
        Me.txtAdr1.Name = "txtAdr1"
        Me.txtAdr1.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtAdr1.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtAdr1.Properties.MaxLength = 80
        Me.txtAdr1.Properties.ReadOnly = True
        Me.txtAdr1.Size = New System.Drawing.Size(460, 22)
        Me.txtAdr1.TabIndex = 0
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(10, 38)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl14.TabIndex = 23
        Me.LabelControl14.Text = "Adres 1"
        '
        'txtAdr3
        '
        Me.txtAdr3.EnterMoveNextControl = True
        Me.txtAdr3.Location = New System.Drawing.Point(96, 87)
        Me.txtAdr3.MenuManager = Me.BarManager1
        Me.txtAdr3.Name = "txtAdr3"
        Me.txtAdr3.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtAdr3.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtAdr3.Properties.MaxLength = 80
        Me.txtAdr3.Properties.ReadOnly = True
        Me.txtAdr3.Size = New System.Drawing.Size(460, 22)
        Me.txtAdr3.TabIndex = 2
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(10, 142)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(6, 13)
        Me.LabelControl17.TabIndex = 29
        Me.LabelControl17.Text = "İl"
        '
        'txtIlce
        '
        Me.txtIlce.Location = New System.Drawing.Point(352, 139)
        Me.txtIlce.MenuManager = Me.BarManager1
        Me.txtIlce.Name = "txtIlce"
        Me.txtIlce.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtIlce.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtIlce.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.txtIlce.Properties.MaxLength = 80
        Me.txtIlce.Properties.ReadOnly = True
        Me.txtIlce.Size = New System.Drawing.Size(204, 22)
        Me.txtIlce.TabIndex = 5
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(10, 64)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl15.TabIndex = 25
        Me.LabelControl15.Text = "Adres 2"
        '
        'txtUlke
        '
        Me.txtUlke.Location = New System.Drawing.Point(96, 113)
        Me.txtUlke.MenuManager = Me.BarManager1
        Me.txtUlke.Name = "txtUlke"
        Me.txtUlke.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtUlke.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtUlke.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.txtUlke.Properties.MaxLength = 80
        Me.txtUlke.Properties.ReadOnly = True
        Me.txtUlke.Size = New System.Drawing.Size(222, 22)
        Me.txtUlke.TabIndex = 3
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(10, 90)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl16.TabIndex = 27
        Me.LabelControl16.Text = "Adres 3"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(329, 142)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(17, 13)
        Me.LabelControl18.TabIndex = 31
        Me.LabelControl18.Text = "İlçe"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(10, 116)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl19.TabIndex = 33
        Me.LabelControl19.Text = "Ülke"
        '
        'txtAdr2
        '
        Me.txtAdr2.EnterMoveNextControl = True
        Me.txtAdr2.Location = New System.Drawing.Point(96, 61)
        Me.txtAdr2.MenuManager = Me.BarManager1
        Me.txtAdr2.Name = "txtAdr2"
        Me.txtAdr2.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtAdr2.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtAdr2.Properties.MaxLength = 80
        Me.txtAdr2.Properties.ReadOnly = True
        Me.txtAdr2.Size = New System.Drawing.Size(460, 22)
        Me.txtAdr2.TabIndex = 1
        '
        'txtIl
        '
        Me.txtIl.Location = New System.Drawing.Point(96, 139)
        Me.txtIl.MenuManager = Me.BarManager1
        Me.txtIl.Name = "txtIl"
        Me.txtIl.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtIl.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtIl.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.txtIl.Properties.MaxLength = 80
        Me.txtIl.Properties.ReadOnly = True
        Me.txtIl.Size = New System.Drawing.Size(222, 22)
        Me.txtIl.TabIndex = 4
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.LabelControl30)
        Me.XtraTabPage3.Controls.Add(Me.txtId)
        Me.XtraTabPage3.Controls.Add(Me.LabelControl29)
        Me.XtraTabPage3.Controls.Add(Me.txtSipRefno)
        Me.XtraTabPage3.ImageOptions.Image = Global.DalneLor.My.Resources.Resources.pageinfo_16x16
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(1614, 199)
        Me.XtraTabPage3.Text = "Bağlantı Bilgileri"
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(19, 49)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl30.TabIndex = 26
        Me.LabelControl30.Text = "Sipariş Kayıt No"
        '
        'txtId
        '
        Me.txtId.EnterMoveNextControl = True
        Me.txtId.Location = New System.Drawing.Point(106, 20)
        Me.txtId.MenuManager = Me.BarManager1
        Me.txtId.Name = "txtId"
        Me.txtId.Properties.Appearance.Options.UseTextOptions = True
        Me.txtId.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtId.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtId.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtId.Properties.ReadOnly = True
        Me.txtId.Size = New System.Drawing.Size(120, 22)
        Me.txtId.TabIndex = 28
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(19, 23)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl29.TabIndex = 27
        Me.LabelControl29.Text = "Kayıt No"
        '
        'txtSipRefno
        '
        Me.txtSipRefno.Location = New System.Drawing.Point(106, 46)
        Me.txtSipRefno.MenuManager = Me.BarManager1
        Me.txtSipRefno.Name = "txtSipRefno"
        Me.txtSipRefno.Properties.AppearanceReadOnly.BackColor = System.Drawing.SystemColors.Info
        Me.txtSipRefno.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtSipRefno.Properties.ReadOnly = True
        Me.txtSipRefno.Size = New System.Drawing.Size(120, 22)
        Me.txtSipRefno.TabIndex = 25
        '
        'LabelControl53
        '
        Me.LabelControl53.Location = New System.Drawing.Point(285, 123)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl53.TabIndex = 2000000050
        Me.LabelControl53.Text = "Termin Tarihi"
        '
        'txtTerminTar
        '
        Me.txtTerminTar.EditValue = Nothing
        Me.txtTerminTar.EnterMoveNextControl = True
        Me.txtTerminTar.Location = New System.Drawing.Point(379, 121)
        Me.txtTerminTar.Name = "txtTerminTar"
        Me.txtTerminTar.Properties.AutoHeight = False
        EditorButtonImageOptions9.Image = CType(resources.GetObject("EditorButtonImageOptions2.Image"), System.Drawing.Image)
        EditorButtonImageOptions10.Image = CType(resources.GetObject("EditorButtonImageOptions3.Image"), System.Drawing.Image)
        Me.txtTerminTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions10, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject37, SerializableAppearanceObject38, SerializableAppearanceObject39, SerializableAppearanceObject40, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtTerminTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.txtTerminTar.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTerminTar.Size = New System.Drawing.Size(143, 20)
        Me.txtTerminTar.TabIndex = 2000000049
        '
        'FrmTekSiparis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1616, 759)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Image = CType(resources.GetObject("FrmTekSiparis.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "FrmTekSiparis"
        Me.Text = "Siparişleştirme"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secDovKod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCarKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCarUnvan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAktivite.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.txtAciklama.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGenDovTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGenTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDovIndTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDovMalTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMalTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.txtOzkod3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOzkod2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOzkod1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDovKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSatKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDovKur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMusteriTip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtevrno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtteslimatsekli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcaryetkili.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtgecerliliksure.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtEposta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTel3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTel2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        Me.GroupControl8.PerformLayout()
        CType(Me.txtAdr1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdr3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIlce.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUlke.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdr2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        Me.XtraTabPage3.PerformLayout()
        CType(Me.txtId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSipRefno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTerminTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTerminTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
