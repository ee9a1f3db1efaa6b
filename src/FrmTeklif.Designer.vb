Partial Class FrmTeklif
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTeklif))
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
        Dim EditorButtonImageOptions11 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject41 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject42 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject43 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject44 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFarkliKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSil = New DevExpress.XtraBars.BarButtonItem()
        Me.btnListe = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYazdir = New DevExpress.XtraBars.BarSubItem()
        Me.btnTurkishTeklif = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEnglishTeklif = New DevExpress.XtraBars.BarButtonItem()
        Me.butonYazdir = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarHeaderItem2 = New DevExpress.XtraBars.BarHeaderItem()
        Me.btnAktivite = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKazanildi = New DevExpress.XtraBars.BarButtonItem()
        Me.BarHeaderItem1 = New DevExpress.XtraBars.BarHeaderItem()
        Me.btnYeniMusteri = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCariKart = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKapat = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar4 = New DevExpress.XtraBars.Bar()
        Me.btnSarfSatirEkle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSarfSatirSil = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSarfOtomatikGenislik = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSarfSutunSecimi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSarfDetay = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSeciliSarfKartı = New DevExpress.XtraBars.BarButtonItem()
        Me.StandaloneBarDockControl3 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.StandaloneBarDockControl1 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.StandaloneBarDockControl2 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSatirEkle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSatirSil = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOtomatikGenislik = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYukari = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAsagi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCopy = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDisardanAl = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYapistir = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSutunSecimi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDetay = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpsDetay = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSeciliOpsKartı = New DevExpress.XtraBars.BarButtonItem()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.txtAciklama = New DevExpress.XtraEditors.MemoEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secStkKod = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.txtrevizyontar = New DevExpress.XtraEditors.DateEdit()
        Me.lblrevizyontar = New DevExpress.XtraEditors.LabelControl()
        Me.checkRevizyon = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOdemeSekli = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtteslimatsekli = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtEvrNo = New DevExpress.XtraEditors.TextEdit()
        Me.txtTar = New DevExpress.XtraEditors.DateEdit()
        Me.txtNot = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTeklifTipi = New DevExpress.XtraEditors.RadioGroup()
        Me.txtDovKod = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.pngLogo = New DevExpress.XtraEditors.PictureEdit()
        Me.txtOzkod3 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtOzkod2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtOzkod1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtCarKod = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtMusteriTip = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCarUnvan = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOzkod3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOzkod2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOzkod1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtKonu = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTeslimatSure = New DevExpress.XtraEditors.TextEdit()
        Me.txtCarYetkili = New DevExpress.XtraEditors.TextEdit()
        Me.txtSatKod = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtDovKur = New DevExpress.XtraEditors.TextEdit()
        Me.txtGarantiSure = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtGecerlilikSure = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secStkOps = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn29 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secOpsKod = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.secMamKod = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl3 = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secStkSarf = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn30 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secSarKod = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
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
        Me.tabAktivite = New DevExpress.XtraTab.XtraTabPage()
        Me.GridControl4 = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn31 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn32 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn33 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn34 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn35 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.GridColumn36 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridColumn37 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn38 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn39 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secKullanici = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.GridColumn40 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn41 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secDurum = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.txtSipNo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.txtId = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.BarManager2 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.btnSeciliUrunKart = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.btnOpsSatirEkle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpsSatirSil = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpsOtomatikGenislik = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpsSutunSecimi = New DevExpress.XtraBars.BarButtonItem()
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtAciklama.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secStkKod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtrevizyontar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtrevizyontar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkRevizyon.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOdemeSekli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtteslimatsekli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEvrNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTeklifTipi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDovKod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pngLogo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOzkod3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOzkod2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOzkod1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCarKod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMusteriTip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCarUnvan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKonu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTeslimatSure.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCarYetkili.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSatKod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDovKur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGarantiSure.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGecerlilikSure.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secStkOps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secOpsKod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secMamKod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secStkSarf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secSarKod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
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
        Me.tabAktivite.SuspendLayout()
        CType(Me.GridControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secKullanici, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secDurum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.txtSipNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar4})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.DockControls.Add(Me.StandaloneBarDockControl1)
        Me.BarManager1.DockControls.Add(Me.StandaloneBarDockControl2)
        Me.BarManager1.DockControls.Add(Me.StandaloneBarDockControl3)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnKaydet, Me.BarButtonItem2, Me.btnYeni, Me.btnKapat, Me.btnListe, Me.btnSil, Me.BarButtonItem8, Me.btnAktivite, Me.btnYeniMusteri, Me.BarButtonItem10, Me.BarSubItem1, Me.BarHeaderItem1, Me.btnCariKart, Me.BarHeaderItem2, Me.btnKazanildi, Me.btnYazdir, Me.btnTurkishTeklif, Me.btnEnglishTeklif, Me.btnSatirEkle, Me.btnSatirSil, Me.btnOtomatikGenislik, Me.btnYukari, Me.btnAsagi, Me.btnCopy, Me.btnDisardanAl, Me.btnYapistir, Me.btnDisaVer, Me.btnSutunSecimi, Me.btnDetay, Me.btnSarfSatirEkle, Me.btnSarfSatirSil, Me.btnSarfOtomatikGenislik, Me.btnSarfSutunSecimi, Me.btnOpsDetay, Me.btnSarfDetay, Me.butonYazdir, Me.btnFarkliKaydet, Me.btnSeciliOpsKartı, Me.btnSeciliSarfKartı})
        Me.BarManager1.MainMenu = Me.Bar4
        Me.BarManager1.MaxItemId = 63
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKaydet, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnFarkliKaydet, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYeni, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSil, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnListe, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYazdir, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem1, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKapat, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnKaydet
        '
        Me.btnKaydet.Caption = "Kaydet"
        Me.btnKaydet.Id = 0
        Me.btnKaydet.ImageOptions.Image = CType(resources.GetObject("btnKaydet.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKaydet.ImageOptions.LargeImage = CType(resources.GetObject("btnKaydet.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKaydet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F2)
        Me.btnKaydet.Name = "btnKaydet"
        '
        'btnFarkliKaydet
        '
        Me.btnFarkliKaydet.Caption = "Farklı Kaydet"
        Me.btnFarkliKaydet.Id = 60
        Me.btnFarkliKaydet.ImageOptions.Image = My.Resources.Resources.saveas_16x16
        Me.btnFarkliKaydet.ImageOptions.LargeImage = My.Resources.Resources.saveas_32x32
        Me.btnFarkliKaydet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys))
        Me.btnFarkliKaydet.Name = "btnFarkliKaydet"
        '
        'btnYeni
        '
        Me.btnYeni.Caption = "Yeni"
        Me.btnYeni.Id = 2
        Me.btnYeni.ImageOptions.Image = My.Resources.Resources.additem_16x161
        Me.btnYeni.ImageOptions.LargeImage = My.Resources.Resources.additem_32x321
        Me.btnYeni.Name = "btnYeni"
        '
        'btnSil
        '
        Me.btnSil.Caption = "Sil"
        Me.btnSil.Enabled = False
        Me.btnSil.Id = 6
        Me.btnSil.ImageOptions.Image = My.Resources.Resources.deletelist_16x16
        Me.btnSil.ImageOptions.LargeImage = My.Resources.Resources.deletelist_32x32
        Me.btnSil.Name = "btnSil"
        Me.btnSil.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnListe
        '
        Me.btnListe.Caption = "Liste"
        Me.btnListe.Id = 5
        Me.btnListe.ImageOptions.Image = CType(resources.GetObject("btnListe.ImageOptions.Image"), System.Drawing.Image)
        Me.btnListe.ImageOptions.LargeImage = CType(resources.GetObject("btnListe.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnListe.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F7)
        Me.btnListe.Name = "btnListe"
        '
        'btnYazdir
        '
        Me.btnYazdir.Caption = "Yazdır"
        Me.btnYazdir.Id = 24
        Me.btnYazdir.ImageOptions.Image = My.Resources.Resources.print_16x16
        Me.btnYazdir.ImageOptions.LargeImage = My.Resources.Resources.print_32x32
        Me.btnYazdir.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnTurkishTeklif, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnEnglishTeklif), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.butonYazdir, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.btnYazdir.Name = "btnYazdir"
        '
        'btnTurkishTeklif
        '
        Me.btnTurkishTeklif.Caption = "Türkçe Teklif"
        Me.btnTurkishTeklif.Id = 25
        Me.btnTurkishTeklif.ImageOptions.Image = My.Resources.Resources.Turkey
        Me.btnTurkishTeklif.Name = "btnTurkishTeklif"
        '
        'btnEnglishTeklif
        '
        Me.btnEnglishTeklif.Caption = "İngilizce Teklif"
        Me.btnEnglishTeklif.Id = 26
        Me.btnEnglishTeklif.ImageOptions.Image = My.Resources.Resources.Great_Britain
        Me.btnEnglishTeklif.Name = "btnEnglishTeklif"
        '
        'butonYazdir
        '
        Me.butonYazdir.Caption = "Yazdır"
        Me.butonYazdir.Id = 56
        Me.butonYazdir.ImageOptions.Image = My.Resources.Resources.print_16x163
        Me.butonYazdir.ImageOptions.LargeImage = My.Resources.Resources.print_32x323
        Me.butonYazdir.Name = "butonYazdir"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Detay Bilgi"
        Me.BarSubItem1.Id = 12
        Me.BarSubItem1.ImageOptions.Image = CType(resources.GetObject("BarSubItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarHeaderItem2), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnAktivite, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKazanildi), New DevExpress.XtraBars.LinkPersistInfo(Me.BarHeaderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.btnYeniMusteri), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCariKart)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarHeaderItem2
        '
        Me.BarHeaderItem2.Caption = "Müşteri İlişkileri Yönetimi"
        Me.BarHeaderItem2.Id = 15
        Me.BarHeaderItem2.Name = "BarHeaderItem2"
        '
        'btnAktivite
        '
        Me.btnAktivite.Caption = "Yeni Aktivite"
        Me.btnAktivite.Enabled = False
        Me.btnAktivite.Id = 8
        Me.btnAktivite.ImageOptions.Image = CType(resources.GetObject("btnAktivite.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAktivite.Name = "btnAktivite"
        '
        'btnKazanildi
        '
        Me.btnKazanildi.Caption = "Kazanıldı"
        Me.btnKazanildi.Enabled = False
        Me.btnKazanildi.Id = 23
        Me.btnKazanildi.ImageOptions.Image = My.Resources.Resources.apply_16x16
        Me.btnKazanildi.ImageOptions.LargeImage = My.Resources.Resources.apply_32x32
        Me.btnKazanildi.Name = "btnKazanildi"
        '
        'BarHeaderItem1
        '
        Me.BarHeaderItem1.Caption = "Müşteri Yönetimi"
        Me.BarHeaderItem1.Id = 13
        Me.BarHeaderItem1.Name = "BarHeaderItem1"
        '
        'btnYeniMusteri
        '
        Me.btnYeniMusteri.Caption = "Yeni Müşteri Kartı"
        Me.btnYeniMusteri.Id = 10
        Me.btnYeniMusteri.ImageOptions.Image = CType(resources.GetObject("btnYeniMusteri.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYeniMusteri.Name = "btnYeniMusteri"
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "Yeni Müşteri Adayı"
        Me.BarButtonItem10.Id = 11
        Me.BarButtonItem10.ImageOptions.Image = My.Resources.Resources.bodetails_16x16
        Me.BarButtonItem10.ImageOptions.LargeImage = My.Resources.Resources.bodetails_32x32
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'btnCariKart
        '
        Me.btnCariKart.Caption = "Seçili Müşteri Bilgileri"
        Me.btnCariKart.Id = 14
        Me.btnCariKart.ImageOptions.Image = My.Resources.Resources.findcustomers_16x16
        Me.btnCariKart.ImageOptions.LargeImage = My.Resources.Resources.findcustomers_32x32
        Me.btnCariKart.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys))
        Me.btnCariKart.Name = "btnCariKart"
        '
        'btnKapat
        '
        Me.btnKapat.Caption = "Kapat"
        Me.btnKapat.Id = 3
        Me.btnKapat.ImageOptions.Image = CType(resources.GetObject("btnKapat.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKapat.ImageOptions.LargeImage = CType(resources.GetObject("btnKapat.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKapat.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Escape)
        Me.btnKapat.Name = "btnKapat"
        '
        'Bar4
        '
        Me.Bar4.BarName = "Custom 3"
        Me.Bar4.DockCol = 0
        Me.Bar4.DockRow = 0
        Me.Bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar4.FloatLocation = New System.Drawing.Point(119, 495)
        Me.Bar4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSarfSatirEkle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSarfSatirSil), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSarfOtomatikGenislik), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSarfSutunSecimi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSarfDetay), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeciliSarfKartı)})
        Me.Bar4.OptionsBar.DrawBorder = False
        Me.Bar4.OptionsBar.DrawDragBorder = False
        Me.Bar4.OptionsBar.MultiLine = True
        Me.Bar4.OptionsBar.UseWholeRow = True
        Me.Bar4.StandaloneBarDockControl = Me.StandaloneBarDockControl3
        Me.Bar4.Text = "Custom 3"
        '
        'btnSarfSatirEkle
        '
        Me.btnSarfSatirEkle.Caption = "Satır Ekle"
        Me.btnSarfSatirEkle.Id = 50
        Me.btnSarfSatirEkle.ImageOptions.Image = My.Resources.Resources.separator_16x162
        Me.btnSarfSatirEkle.ImageOptions.LargeImage = My.Resources.Resources.separator_32x322
        Me.btnSarfSatirEkle.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Insert), System.Windows.Forms.Keys))
        Me.btnSarfSatirEkle.Name = "btnSarfSatirEkle"
        '
        'btnSarfSatirSil
        '
        Me.btnSarfSatirSil.Caption = "Satır Sil"
        Me.btnSarfSatirSil.Id = 51
        Me.btnSarfSatirSil.ImageOptions.Image = My.Resources.Resources.none_16x162
        Me.btnSarfSatirSil.ImageOptions.LargeImage = My.Resources.Resources.none_32x322
        Me.btnSarfSatirSil.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys))
        Me.btnSarfSatirSil.Name = "btnSarfSatirSil"
        '
        'btnSarfOtomatikGenislik
        '
        Me.btnSarfOtomatikGenislik.Caption = "Otomatik Genişlik"
        Me.btnSarfOtomatikGenislik.Id = 52
        Me.btnSarfOtomatikGenislik.ImageOptions.Image = My.Resources.Resources.bestfit_16x162
        Me.btnSarfOtomatikGenislik.ImageOptions.LargeImage = My.Resources.Resources.bestfit_32x322
        Me.btnSarfOtomatikGenislik.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys))
        Me.btnSarfOtomatikGenislik.Name = "btnSarfOtomatikGenislik"
        '
        'btnSarfSutunSecimi
        '
        Me.btnSarfSutunSecimi.Caption = "Sütun Seçimi"
        Me.btnSarfSutunSecimi.Id = 53
        Me.btnSarfSutunSecimi.ImageOptions.Image = My.Resources.Resources.customizegrid_16x162
        Me.btnSarfSutunSecimi.ImageOptions.LargeImage = My.Resources.Resources.customizegrid_32x322
        Me.btnSarfSutunSecimi.Name = "btnSarfSutunSecimi"
        '
        'btnSarfDetay
        '
        Me.btnSarfDetay.Caption = "Detay"
        Me.btnSarfDetay.Id = 55
        Me.btnSarfDetay.ImageOptions.Image = CType(resources.GetObject("btnSarfDetay.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSarfDetay.Name = "btnSarfDetay"
        '
        'btnSeciliSarfKartı
        '
        Me.btnSeciliSarfKartı.Caption = "Seçili Ürün Kartı"
        Me.btnSeciliSarfKartı.Id = 62
        Me.btnSeciliSarfKartı.ImageOptions.Image = CType(resources.GetObject("btnSeciliSarfKartı.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSeciliSarfKartı.Name = "btnSeciliSarfKartı"
        '
        'StandaloneBarDockControl3
        '
        Me.StandaloneBarDockControl3.CausesValidation = False
        Me.StandaloneBarDockControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl3.Location = New System.Drawing.Point(2, 22)
        Me.StandaloneBarDockControl3.Manager = Me.BarManager1
        Me.StandaloneBarDockControl3.Name = "StandaloneBarDockControl3"
        Me.StandaloneBarDockControl3.Size = New System.Drawing.Size(1593, 25)
        Me.StandaloneBarDockControl3.Text = "StandaloneBarDockControl3"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1599, 33)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 744)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1599, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 33)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 711)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1599, 33)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 711)
        '
        'StandaloneBarDockControl1
        '
        Me.StandaloneBarDockControl1.CausesValidation = False
        Me.StandaloneBarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl1.Location = New System.Drawing.Point(2, 22)
        Me.StandaloneBarDockControl1.Manager = Me.BarManager1
        Me.StandaloneBarDockControl1.Name = "StandaloneBarDockControl1"
        Me.StandaloneBarDockControl1.Size = New System.Drawing.Size(1593, 32)
        Me.StandaloneBarDockControl1.Text = "StandaloneBarDockControl1"
        '
        'StandaloneBarDockControl2
        '
        Me.StandaloneBarDockControl2.CausesValidation = False
        Me.StandaloneBarDockControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl2.Location = New System.Drawing.Point(2, 22)
        Me.StandaloneBarDockControl2.Manager = Me.BarManager1
        Me.StandaloneBarDockControl2.Name = "StandaloneBarDockControl2"
        Me.StandaloneBarDockControl2.Size = New System.Drawing.Size(1593, 25)
        Me.StandaloneBarDockControl2.Text = "StandaloneBarDockControl2"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Sil"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.ImageOptions.Image = CType(resources.GetObject("BarButtonItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "BarButtonItem8"
        Me.BarButtonItem8.Id = 7
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'btnSatirEkle
        '
        Me.btnSatirEkle.Caption = "Satır Ekle"
        Me.btnSatirEkle.Id = 39
        Me.btnSatirEkle.ImageOptions.Image = My.Resources.Resources.separator_16x16
        Me.btnSatirEkle.ImageOptions.LargeImage = My.Resources.Resources.separator_32x32
        Me.btnSatirEkle.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Insert), System.Windows.Forms.Keys))
        Me.btnSatirEkle.Name = "btnSatirEkle"
        '
        'btnSatirSil
        '
        Me.btnSatirSil.Caption = "Satır Sil"
        Me.btnSatirSil.Id = 40
        Me.btnSatirSil.ImageOptions.Image = My.Resources.Resources.none_16x16
        Me.btnSatirSil.ImageOptions.LargeImage = My.Resources.Resources.none_32x32
        Me.btnSatirSil.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys))
        Me.btnSatirSil.Name = "btnSatirSil"
        '
        'btnOtomatikGenislik
        '
        Me.btnOtomatikGenislik.Caption = "Otomatik Genişlik"
        Me.btnOtomatikGenislik.Id = 41
        Me.btnOtomatikGenislik.ImageOptions.Image = My.Resources.Resources.bestfit_16x16
        Me.btnOtomatikGenislik.ImageOptions.LargeImage = My.Resources.Resources.bestfit_32x32
        Me.btnOtomatikGenislik.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys))
        Me.btnOtomatikGenislik.Name = "btnOtomatikGenislik"
        '
        'btnYukari
        '
        Me.btnYukari.Caption = "Satırı Yukarı Taşı"
        Me.btnYukari.Id = 42
        Me.btnYukari.ImageOptions.Image = My.Resources.Resources.moveup_16x16
        Me.btnYukari.ImageOptions.LargeImage = My.Resources.Resources.moveup_32x32
        Me.btnYukari.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys))
        Me.btnYukari.Name = "btnYukari"
        '
        'btnAsagi
        '
        Me.btnAsagi.Caption = "Satırı Aşağı Taşı"
        Me.btnAsagi.Id = 43
        Me.btnAsagi.ImageOptions.Image = My.Resources.Resources.movedown_16x16
        Me.btnAsagi.ImageOptions.LargeImage = My.Resources.Resources.movedown_32x32
        Me.btnAsagi.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys))
        Me.btnAsagi.Name = "btnAsagi"
        '
        'btnCopy
        '
        Me.btnCopy.Caption = "Satır Kopyala"
        Me.btnCopy.Id = 44
        Me.btnCopy.ImageOptions.Image = My.Resources.Resources.copy_16x16
        Me.btnCopy.ImageOptions.LargeImage = My.Resources.Resources.copy_32x32
        Me.btnCopy.Name = "btnCopy"
        '
        'btnDisardanAl
        '
        Me.btnDisardanAl.Caption = "Dışardan Al"
        Me.btnDisardanAl.Id = 45
        Me.btnDisardanAl.ImageOptions.Image = My.Resources.Resources.export_16x16
        Me.btnDisardanAl.ImageOptions.LargeImage = My.Resources.Resources.export_32x32
        Me.btnDisardanAl.Name = "btnDisardanAl"
        '
        'btnYapistir
        '
        Me.btnYapistir.Caption = "Yapıştır"
        Me.btnYapistir.Id = 46
        Me.btnYapistir.ImageOptions.Image = My.Resources.Resources.paste_16x16
        Me.btnYapistir.ImageOptions.LargeImage = My.Resources.Resources.paste_32x32
        Me.btnYapistir.Name = "btnYapistir"
        '
        'btnDisaVer
        '
        Me.btnDisaVer.Caption = "Dışa Ver"
        Me.btnDisaVer.Id = 47
        Me.btnDisaVer.ImageOptions.Image = My.Resources.Resources.exportfile_16x161
        Me.btnDisaVer.ImageOptions.LargeImage = My.Resources.Resources.exportfile_32x321
        Me.btnDisaVer.Name = "btnDisaVer"
        '
        'btnSutunSecimi
        '
        Me.btnSutunSecimi.Caption = "Sütun Seçimi"
        Me.btnSutunSecimi.Id = 48
        Me.btnSutunSecimi.ImageOptions.Image = My.Resources.Resources.customizegrid_16x16
        Me.btnSutunSecimi.ImageOptions.LargeImage = My.Resources.Resources.customizegrid_32x32
        Me.btnSutunSecimi.Name = "btnSutunSecimi"
        '
        'btnDetay
        '
        Me.btnDetay.Caption = "Detay"
        Me.btnDetay.Id = 49
        Me.btnDetay.ImageOptions.Image = CType(resources.GetObject("btnDetay.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDetay.Name = "btnDetay"
        '
        'btnOpsDetay
        '
        Me.btnOpsDetay.Caption = "Detay"
        Me.btnOpsDetay.Id = 54
        Me.btnOpsDetay.ImageOptions.Image = CType(resources.GetObject("btnOpsDetay.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpsDetay.Name = "btnOpsDetay"
        '
        'btnSeciliOpsKartı
        '
        Me.btnSeciliOpsKartı.Caption = "Seçili Ürün Kartı"
        Me.btnSeciliOpsKartı.Id = 61
        Me.btnSeciliOpsKartı.ImageOptions.Image = CType(resources.GetObject("btnSeciliOpsKartı.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSeciliOpsKartı.Name = "btnSeciliOpsKartı"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 33)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(1599, 711)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.tabAktivite, Me.XtraTabPage4})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Controls.Add(Me.PanelControl1)
        Me.XtraTabPage1.ImageOptions.Image = My.Resources.Resources.information_16x16
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(1597, 685)
        Me.XtraTabPage1.Text = "Fiş Bilgileri"
        '
        'GroupControl2
        '
        Me.GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl2.Controls.Add(Me.txtAciklama)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 545)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1597, 140)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Teklif Notu"
        '
        'txtAciklama
        '
        Me.txtAciklama.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAciklama.Location = New System.Drawing.Point(2, 22)
        Me.txtAciklama.MenuManager = Me.BarManager1
        Me.txtAciklama.Name = "txtAciklama"
        Me.txtAciklama.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtAciklama.Properties.MaxLength = 1000
        Me.txtAciklama.Size = New System.Drawing.Size(1593, 116)
        Me.txtAciklama.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.GridControl1)
        Me.GroupControl1.Controls.Add(Me.StandaloneBarDockControl1)
        Me.GroupControl1.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl1.Location = New System.Drawing.Point(0, 221)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1597, 324)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Kalem Bilgileri"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(2, 54)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.MenuManager = Me.BarManager1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secStkKod})
        Me.GridControl1.Size = New System.Drawing.Size(1593, 268)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView1.ColumnPanelRowHeight = 35
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn28, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn27})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.IndicatorWidth = 40
        Me.GridView1.LevelIndent = 0
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView1.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.PreviewIndent = 0
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Ürün Kodu"
        Me.GridColumn1.ColumnEdit = Me.secStkKod
        Me.GridColumn1.FieldName = "TEKHARSTKKOD"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 116
        '
        'secStkKod
        '
        Me.secStkKod.AutoHeight = False
        Me.secStkKod.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.secStkKod.Name = "secStkKod"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Ürün Cinsi"
        Me.GridColumn2.FieldName = "TEKHARSTKCINS"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 120
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Açıklama"
        Me.GridColumn3.FieldName = "TEKHARACIKLAMA"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 111
        '
        'GridColumn28
        '
        Me.GridColumn28.Caption = "Miktar"
        Me.GridColumn28.DisplayFormat.FormatString = "n2"
        Me.GridColumn28.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn28.FieldName = "TEKHARMIKTAR"
        Me.GridColumn28.GroupFormat.FormatString = "n2"
        Me.GridColumn28.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn28.Name = "GridColumn28"
        Me.GridColumn28.Visible = True
        Me.GridColumn28.VisibleIndex = 3
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Fiyat"
        Me.GridColumn4.DisplayFormat.FormatString = "n2"
        Me.GridColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn4.FieldName = "TEKHARFIYAT"
        Me.GridColumn4.GroupFormat.FormatString = "n2"
        Me.GridColumn4.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 4
        Me.GridColumn4.Width = 84
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "İskonto"
        Me.GridColumn5.DisplayFormat.FormatString = "n2"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.FieldName = "TEKHARISKYUZ1"
        Me.GridColumn5.GroupFormat.FormatString = "n2"
        Me.GridColumn5.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 5
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Tutar"
        Me.GridColumn6.DisplayFormat.FormatString = "n2"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn6.FieldName = "TEKHARTUTAR"
        Me.GridColumn6.GroupFormat.FormatString = "n2"
        Me.GridColumn6.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TEKHARTUTAR", "{0:n2}")})
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 6
        Me.GridColumn6.Width = 89
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "İlk Fiyat"
        Me.GridColumn7.DisplayFormat.FormatString = "n2"
        Me.GridColumn7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn7.FieldName = "TEKHARESFIYAT"
        Me.GridColumn7.GroupFormat.FormatString = "n2"
        Me.GridColumn7.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 7
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "İlk İskonto"
        Me.GridColumn8.DisplayFormat.FormatString = "n2"
        Me.GridColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn8.FieldName = "TEKHARESISKYUZ1"
        Me.GridColumn8.GroupFormat.FormatString = "n2"
        Me.GridColumn8.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 8
        '
        'GridColumn27
        '
        Me.GridColumn27.Caption = "Mamül Kodu"
        Me.GridColumn27.FieldName = "TEKHARSTKMAMKOD"
        Me.GridColumn27.Name = "GridColumn27"
        Me.GridColumn27.Visible = True
        Me.GridColumn27.VisibleIndex = 9
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.txtrevizyontar)
        Me.PanelControl1.Controls.Add(Me.lblrevizyontar)
        Me.PanelControl1.Controls.Add(Me.checkRevizyon)
        Me.PanelControl1.Controls.Add(Me.LabelControl10)
        Me.PanelControl1.Controls.Add(Me.txtOdemeSekli)
        Me.PanelControl1.Controls.Add(Me.txtteslimatsekli)
        Me.PanelControl1.Controls.Add(Me.txtEvrNo)
        Me.PanelControl1.Controls.Add(Me.txtTar)
        Me.PanelControl1.Controls.Add(Me.txtNot)
        Me.PanelControl1.Controls.Add(Me.LabelControl31)
        Me.PanelControl1.Controls.Add(Me.txtTeklifTipi)
        Me.PanelControl1.Controls.Add(Me.txtDovKod)
        Me.PanelControl1.Controls.Add(Me.LabelControl25)
        Me.PanelControl1.Controls.Add(Me.LabelControl24)
        Me.PanelControl1.Controls.Add(Me.LabelControl13)
        Me.PanelControl1.Controls.Add(Me.pngLogo)
        Me.PanelControl1.Controls.Add(Me.txtOzkod3)
        Me.PanelControl1.Controls.Add(Me.txtOzkod2)
        Me.PanelControl1.Controls.Add(Me.txtOzkod1)
        Me.PanelControl1.Controls.Add(Me.txtCarKod)
        Me.PanelControl1.Controls.Add(Me.txtMusteriTip)
        Me.PanelControl1.Controls.Add(Me.LabelControl23)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.txtCarUnvan)
        Me.PanelControl1.Controls.Add(Me.LabelControl11)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl9)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.lblOzkod3)
        Me.PanelControl1.Controls.Add(Me.lblOzkod2)
        Me.PanelControl1.Controls.Add(Me.lblOzkod1)
        Me.PanelControl1.Controls.Add(Me.LabelControl8)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.txtKonu)
        Me.PanelControl1.Controls.Add(Me.LabelControl12)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.txtTeslimatSure)
        Me.PanelControl1.Controls.Add(Me.txtCarYetkili)
        Me.PanelControl1.Controls.Add(Me.txtSatKod)
        Me.PanelControl1.Controls.Add(Me.txtDovKur)
        Me.PanelControl1.Controls.Add(Me.txtGarantiSure)
        Me.PanelControl1.Controls.Add(Me.txtGecerlilikSure)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1597, 221)
        Me.PanelControl1.TabIndex = 0
        '
        'txtrevizyontar
        '
        Me.txtrevizyontar.EditValue = Nothing
        Me.txtrevizyontar.EnterMoveNextControl = True
        Me.txtrevizyontar.Location = New System.Drawing.Point(622, 172)
        Me.txtrevizyontar.MenuManager = Me.BarManager1
        Me.txtrevizyontar.Name = "txtrevizyontar"
        Me.txtrevizyontar.Properties.AutoHeight = False
        EditorButtonImageOptions2.Image = CType(resources.GetObject("EditorButtonImageOptions2.Image"), System.Drawing.Image)
        Me.txtrevizyontar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtrevizyontar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtrevizyontar.Size = New System.Drawing.Size(101, 20)
        Me.txtrevizyontar.TabIndex = 35
        Me.txtrevizyontar.Visible = False
        '
        'lblrevizyontar
        '
        Me.lblrevizyontar.Location = New System.Drawing.Point(564, 172)
        Me.lblrevizyontar.Name = "lblrevizyontar"
        Me.lblrevizyontar.Size = New System.Drawing.Size(44, 26)
        Me.lblrevizyontar.TabIndex = 36
        Me.lblrevizyontar.Text = "Revizyon" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tarihi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblrevizyontar.Visible = False
        '
        'checkRevizyon
        '
        Me.checkRevizyon.Location = New System.Drawing.Point(564, 146)
        Me.checkRevizyon.MenuManager = Me.BarManager1
        Me.checkRevizyon.Name = "checkRevizyon"
        Me.checkRevizyon.Properties.Caption = "Revizyon"
        Me.checkRevizyon.Size = New System.Drawing.Size(178, 20)
        Me.checkRevizyon.TabIndex = 34
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(255, 146)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl10.TabIndex = 33
        Me.LabelControl10.Text = "Geçerlilik Süresi"
        '
        'txtOdemeSekli
        '
        Me.txtOdemeSekli.EditValue = ""
        Me.txtOdemeSekli.EnterMoveNextControl = True
        Me.txtOdemeSekli.Location = New System.Drawing.Point(95, 143)
        Me.txtOdemeSekli.Name = "txtOdemeSekli"
        Me.txtOdemeSekli.Properties.AutoHeight = False
        EditorButtonImageOptions3.Image = My.Resources.Resources.refreshallpivottable_16x16
        Me.txtOdemeSekli.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Yenile", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtOdemeSekli.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ODEMEACIKLAMA", "Açıklama")})
        Me.txtOdemeSekli.Properties.MaxLength = 50
        Me.txtOdemeSekli.Properties.NullText = ""
        Me.txtOdemeSekli.Size = New System.Drawing.Size(144, 20)
        Me.txtOdemeSekli.TabIndex = 31
        '
        'txtteslimatsekli
        '
        Me.txtteslimatsekli.EditValue = ""
        Me.txtteslimatsekli.Location = New System.Drawing.Point(95, 90)
        Me.txtteslimatsekli.Name = "txtteslimatsekli"
        Me.txtteslimatsekli.Properties.AutoHeight = False
        EditorButtonImageOptions4.Image = My.Resources.Resources.refreshallpivottable_16x16
        Me.txtteslimatsekli.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Yenile", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtteslimatsekli.Properties.MaxLength = 50
        Me.txtteslimatsekli.Properties.NullText = ""
        Me.txtteslimatsekli.Size = New System.Drawing.Size(144, 20)
        Me.txtteslimatsekli.TabIndex = 3
        '
        'txtEvrNo
        '
        Me.txtEvrNo.EnterMoveNextControl = True
        Me.txtEvrNo.Location = New System.Drawing.Point(95, 64)
        Me.txtEvrNo.Name = "txtEvrNo"
        Me.txtEvrNo.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtEvrNo.Properties.Appearance.Options.UseBackColor = True
        Me.txtEvrNo.Size = New System.Drawing.Size(144, 22)
        Me.txtEvrNo.TabIndex = 2
        '
        'txtTar
        '
        Me.txtTar.EditValue = Nothing
        Me.txtTar.EnterMoveNextControl = True
        Me.txtTar.Location = New System.Drawing.Point(95, 12)
        Me.txtTar.MenuManager = Me.BarManager1
        Me.txtTar.Name = "txtTar"
        Me.txtTar.Properties.AutoHeight = False
        EditorButtonImageOptions5.Image = CType(resources.GetObject("EditorButtonImageOptions5.Image"), System.Drawing.Image)
        Me.txtTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTar.Size = New System.Drawing.Size(144, 20)
        Me.txtTar.TabIndex = 0
        '
        'txtNot
        '
        Me.txtNot.Location = New System.Drawing.Point(805, 91)
        Me.txtNot.MenuManager = Me.BarManager1
        Me.txtNot.Name = "txtNot"
        Me.txtNot.Properties.MaxLength = 500
        Me.txtNot.Size = New System.Drawing.Size(203, 125)
        Me.txtNot.TabIndex = 17
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(748, 93)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(17, 13)
        Me.LabelControl31.TabIndex = 30
        Me.LabelControl31.Text = "Not"
        '
        'txtTeklifTipi
        '
        Me.txtTeklifTipi.EditValue = 0
        Me.txtTeklifTipi.EnterMoveNextControl = True
        Me.txtTeklifTipi.Location = New System.Drawing.Point(95, 36)
        Me.txtTeklifTipi.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTeklifTipi.MenuManager = Me.BarManager1
        Me.txtTeklifTipi.Name = "txtTeklifTipi"
        Me.txtTeklifTipi.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Yurt İçi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Yurt Dışı")})
        Me.txtTeklifTipi.Size = New System.Drawing.Size(144, 24)
        Me.txtTeklifTipi.TabIndex = 1
        '
        'txtDovKod
        '
        Me.txtDovKod.EnterMoveNextControl = True
        Me.txtDovKod.Location = New System.Drawing.Point(337, 116)
        Me.txtDovKod.MenuManager = Me.BarManager1
        Me.txtDovKod.Name = "txtDovKod"
        Me.txtDovKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtDovKod.Size = New System.Drawing.Size(221, 22)
        Me.txtDovKod.TabIndex = 12
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(255, 120)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl25.TabIndex = 29
        Me.LabelControl25.Text = "Döviz Kodu"
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(565, 119)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl24.TabIndex = 27
        Me.LabelControl24.Text = "Döviz Kuru"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(255, 93)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl13.TabIndex = 24
        Me.LabelControl13.Text = "Satıcı Kod"
        '
        'pngLogo
        '
        Me.pngLogo.Dock = System.Windows.Forms.DockStyle.Right
        Me.pngLogo.EditValue = CType(resources.GetObject("pngLogo.EditValue"), Object)
        Me.pngLogo.Location = New System.Drawing.Point(1385, 0)
        Me.pngLogo.MenuManager = Me.BarManager1
        Me.pngLogo.Name = "pngLogo"
        Me.pngLogo.Properties.AllowFocused = False
        Me.pngLogo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pngLogo.Properties.ReadOnly = True
        Me.pngLogo.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.pngLogo.Properties.ShowMenu = False
        Me.pngLogo.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.pngLogo.Size = New System.Drawing.Size(212, 221)
        Me.pngLogo.TabIndex = 22
        '
        'txtOzkod3
        '
        Me.txtOzkod3.EnterMoveNextControl = True
        Me.txtOzkod3.Location = New System.Drawing.Point(805, 65)
        Me.txtOzkod3.Name = "txtOzkod3"
        Me.txtOzkod3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtOzkod3.Properties.MaxLength = 40
        Me.txtOzkod3.Size = New System.Drawing.Size(203, 22)
        Me.txtOzkod3.TabIndex = 16
        '
        'txtOzkod2
        '
        Me.txtOzkod2.EnterMoveNextControl = True
        Me.txtOzkod2.Location = New System.Drawing.Point(805, 39)
        Me.txtOzkod2.Name = "txtOzkod2"
        Me.txtOzkod2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtOzkod2.Properties.MaxLength = 40
        Me.txtOzkod2.Size = New System.Drawing.Size(203, 22)
        Me.txtOzkod2.TabIndex = 15
        '
        'txtOzkod1
        '
        Me.txtOzkod1.EnterMoveNextControl = True
        Me.txtOzkod1.Location = New System.Drawing.Point(805, 13)
        Me.txtOzkod1.Name = "txtOzkod1"
        Me.txtOzkod1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtOzkod1.Properties.MaxLength = 40
        Me.txtOzkod1.Size = New System.Drawing.Size(203, 22)
        Me.txtOzkod1.TabIndex = 14
        '
        'txtCarKod
        '
        Me.txtCarKod.EnterMoveNextControl = True
        Me.txtCarKod.Location = New System.Drawing.Point(337, 12)
        Me.txtCarKod.MenuManager = Me.BarManager1
        Me.txtCarKod.Name = "txtCarKod"
        Me.txtCarKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions10, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject37, SerializableAppearanceObject38, SerializableAppearanceObject39, SerializableAppearanceObject40, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtCarKod.Properties.MaxLength = 40
        Me.txtCarKod.Size = New System.Drawing.Size(221, 22)
        Me.txtCarKod.TabIndex = 8
        '
        'txtMusteriTip
        '
        Me.txtMusteriTip.EditValue = "Kayıtlı"
        Me.txtMusteriTip.EnterMoveNextControl = True
        Me.txtMusteriTip.Location = New System.Drawing.Point(622, 13)
        Me.txtMusteriTip.MenuManager = Me.BarManager1
        Me.txtMusteriTip.Name = "txtMusteriTip"
        Me.txtMusteriTip.Properties.AllowDropDownWhenReadOnly = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtMusteriTip.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtMusteriTip.Properties.Items.AddRange(New Object() {"Kayıtlı", "Kayıtsız"})
        Me.txtMusteriTip.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtMusteriTip.Size = New System.Drawing.Size(120, 22)
        Me.txtMusteriTip.TabIndex = 14
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(12, 41)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl23.TabIndex = 2
        Me.LabelControl23.Text = "Teklif Tipi"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(13, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Tarih"
        '
        'txtCarUnvan
        '
        Me.txtCarUnvan.EnterMoveNextControl = True
        Me.txtCarUnvan.Location = New System.Drawing.Point(337, 38)
        Me.txtCarUnvan.MenuManager = Me.BarManager1
        Me.txtCarUnvan.Name = "txtCarUnvan"
        Me.txtCarUnvan.Properties.MaxLength = 80
        Me.txtCarUnvan.Size = New System.Drawing.Size(405, 22)
        Me.txtCarUnvan.TabIndex = 9
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(255, 67)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl11.TabIndex = 17
        Me.LabelControl11.Text = "Yetkili"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(13, 67)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Evrak No"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(255, 41)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl9.TabIndex = 17
        Me.LabelControl9.Text = "Müşteri Ünvanı"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(13, 146)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Ödeme Şekli"
        '
        'lblOzkod3
        '
        Me.lblOzkod3.Location = New System.Drawing.Point(748, 67)
        Me.lblOzkod3.Name = "lblOzkod3"
        Me.lblOzkod3.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod3.TabIndex = 15
        Me.lblOzkod3.Text = "Özel Kod 3"
        '
        'lblOzkod2
        '
        Me.lblOzkod2.Location = New System.Drawing.Point(748, 41)
        Me.lblOzkod2.Name = "lblOzkod2"
        Me.lblOzkod2.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod2.TabIndex = 15
        Me.lblOzkod2.Text = "Özel Kod 2"
        '
        'lblOzkod1
        '
        Me.lblOzkod1.Location = New System.Drawing.Point(748, 15)
        Me.lblOzkod1.Name = "lblOzkod1"
        Me.lblOzkod1.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod1.TabIndex = 15
        Me.lblOzkod1.Text = "Özel Kod 1"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(255, 15)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl8.TabIndex = 15
        Me.LabelControl8.Text = "Müşteri Kodu"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(13, 93)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl4.TabIndex = 5
        Me.LabelControl4.Text = "Teslimat Şekli"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(564, 16)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl7.TabIndex = 13
        Me.LabelControl7.Text = "Müşteri Tip"
        '
        'txtKonu
        '
        Me.txtKonu.EnterMoveNextControl = True
        Me.txtKonu.Location = New System.Drawing.Point(95, 195)
        Me.txtKonu.Name = "txtKonu"
        Me.txtKonu.Properties.MaxLength = 120
        Me.txtKonu.Size = New System.Drawing.Size(463, 22)
        Me.txtKonu.TabIndex = 7
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(13, 198)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl12.TabIndex = 11
        Me.LabelControl12.Text = "Konu"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(13, 172)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl6.TabIndex = 11
        Me.LabelControl6.Text = "Garanti Süresi"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(13, 119)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "Teslimat Süresi"
        '
        'txtTeslimatSure
        '
        Me.txtTeslimatSure.EnterMoveNextControl = True
        Me.txtTeslimatSure.Location = New System.Drawing.Point(95, 116)
        Me.txtTeslimatSure.MenuManager = Me.BarManager1
        Me.txtTeslimatSure.Name = "txtTeslimatSure"
        Me.txtTeslimatSure.Properties.MaxLength = 120
        Me.txtTeslimatSure.Size = New System.Drawing.Size(144, 22)
        Me.txtTeslimatSure.TabIndex = 4
        '
        'txtCarYetkili
        '
        Me.txtCarYetkili.Location = New System.Drawing.Point(337, 64)
        Me.txtCarYetkili.Name = "txtCarYetkili"
        Me.txtCarYetkili.Properties.MaxLength = 80
        Me.txtCarYetkili.Size = New System.Drawing.Size(405, 22)
        Me.txtCarYetkili.TabIndex = 10
        '
        'txtSatKod
        '
        Me.txtSatKod.EnterMoveNextControl = True
        Me.txtSatKod.Location = New System.Drawing.Point(337, 90)
        Me.txtSatKod.MenuManager = Me.BarManager1
        Me.txtSatKod.Name = "txtSatKod"
        Me.txtSatKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject41, SerializableAppearanceObject42, SerializableAppearanceObject43, SerializableAppearanceObject44, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtSatKod.Size = New System.Drawing.Size(221, 22)
        Me.txtSatKod.TabIndex = 11
        '
        'txtDovKur
        '
        Me.txtDovKur.EnterMoveNextControl = True
        Me.txtDovKur.Location = New System.Drawing.Point(622, 115)
        Me.txtDovKur.MenuManager = Me.BarManager1
        Me.txtDovKur.Name = "txtDovKur"
        Me.txtDovKur.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDovKur.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDovKur.Properties.DisplayFormat.FormatString = "n5"
        Me.txtDovKur.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDovKur.Properties.EditFormat.FormatString = "n5"
        Me.txtDovKur.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDovKur.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtDovKur.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtDovKur.Properties.MaskSettings.Set("mask", "n5")
        Me.txtDovKur.Properties.NullText = "0,00000"
        Me.txtDovKur.Size = New System.Drawing.Size(101, 22)
        Me.txtDovKur.TabIndex = 13
        '
        'txtGarantiSure
        '
        Me.txtGarantiSure.Location = New System.Drawing.Point(95, 169)
        Me.txtGarantiSure.MenuManager = Me.BarManager1
        Me.txtGarantiSure.Name = "txtGarantiSure"
        Me.txtGarantiSure.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtGarantiSure.Properties.MaxLength = 120
        Me.txtGarantiSure.Size = New System.Drawing.Size(463, 22)
        Me.txtGarantiSure.TabIndex = 6
        '
        'txtGecerlilikSure
        '
        Me.txtGecerlilikSure.Location = New System.Drawing.Point(337, 143)
        Me.txtGecerlilikSure.Name = "txtGecerlilikSure"
        Me.txtGecerlilikSure.Properties.AutoHeight = False
        Me.txtGecerlilikSure.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.txtGecerlilikSure.Properties.DisplayFormat.FormatString = "d"
        Me.txtGecerlilikSure.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtGecerlilikSure.Properties.EditFormat.FormatString = "d"
        Me.txtGecerlilikSure.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtGecerlilikSure.Properties.MaxLength = 80
        Me.txtGecerlilikSure.Size = New System.Drawing.Size(221, 20)
        Me.txtGecerlilikSure.TabIndex = 32
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.SplitContainerControl1)
        Me.XtraTabPage2.ImageOptions.Image = My.Resources.Resources.boproductgroup_16x16
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(1597, 685)
        Me.XtraTabPage2.Text = "Ops-Sarf Bilgileri"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl5)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl6)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1597, 685)
        Me.SplitContainerControl1.SplitterPosition = 250
        Me.SplitContainerControl1.TabIndex = 0
        '
        'GroupControl5
        '
        Me.GroupControl5.CaptionImageOptions.Image = My.Resources.Resources.packageproduct_16x16
        Me.GroupControl5.Controls.Add(Me.GridControl2)
        Me.GroupControl5.Controls.Add(Me.StandaloneBarDockControl2)
        Me.GroupControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl5.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(1597, 250)
        Me.GroupControl5.TabIndex = 5
        Me.GroupControl5.Text = "Opsiyon"
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(2, 47)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.MenuManager = Me.BarManager1
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secOpsKod, Me.secStkOps, Me.secMamKod})
        Me.GridControl2.Size = New System.Drawing.Size(1593, 201)
        Me.GridControl2.TabIndex = 1
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView2.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView2.Appearance.ViewCaption.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        Me.GridView2.Appearance.ViewCaption.Options.UseForeColor = True
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn29, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn25})
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.IndicatorWidth = 40
        Me.GridView2.LevelIndent = 0
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsCustomization.AllowSort = False
        Me.GridView2.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView2.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.GridView2.PreviewIndent = 0
        Me.GridView2.ViewCaption = "Opsiyon"
        Me.GridView2.ViewCaptionHeight = 35
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Ürün Kodu"
        Me.GridColumn9.ColumnEdit = Me.secStkOps
        Me.GridColumn9.FieldName = "TEKHARSTKKOD"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 0
        Me.GridColumn9.Width = 152
        '
        'secStkOps
        '
        Me.secStkOps.AutoHeight = False
        Me.secStkOps.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.secStkOps.Name = "secStkOps"
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Ürün Cinsi"
        Me.GridColumn10.FieldName = "TEKHARSTKCINS"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 1
        Me.GridColumn10.Width = 141
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Açıklama"
        Me.GridColumn11.FieldName = "TEKHARACIKLAMA"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 2
        Me.GridColumn11.Width = 101
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Fiyat"
        Me.GridColumn12.DisplayFormat.FormatString = "n2"
        Me.GridColumn12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn12.FieldName = "TEKHARFIYAT"
        Me.GridColumn12.GroupFormat.FormatString = "n2"
        Me.GridColumn12.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 4
        Me.GridColumn12.Width = 76
        '
        'GridColumn29
        '
        Me.GridColumn29.Caption = "Miktar"
        Me.GridColumn29.DisplayFormat.FormatString = "n2"
        Me.GridColumn29.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn29.FieldName = "TEKHARMIKTAR"
        Me.GridColumn29.GroupFormat.FormatString = "n2"
        Me.GridColumn29.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn29.Name = "GridColumn29"
        Me.GridColumn29.Visible = True
        Me.GridColumn29.VisibleIndex = 3
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "İskonto"
        Me.GridColumn13.DisplayFormat.FormatString = "n2"
        Me.GridColumn13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn13.FieldName = "TEKHARISKYUZ1"
        Me.GridColumn13.GroupFormat.FormatString = "n2"
        Me.GridColumn13.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 5
        Me.GridColumn13.Width = 77
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Tutar"
        Me.GridColumn14.DisplayFormat.FormatString = "n2"
        Me.GridColumn14.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn14.FieldName = "TEKHARTUTAR"
        Me.GridColumn14.GroupFormat.FormatString = "n2"
        Me.GridColumn14.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TEKHARTUTAR", "{0:n2}")})
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 6
        Me.GridColumn14.Width = 76
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "İlk Fiyat"
        Me.GridColumn15.DisplayFormat.FormatString = "n2"
        Me.GridColumn15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn15.FieldName = "TEKHARESFIYAT"
        Me.GridColumn15.GroupFormat.FormatString = "n2"
        Me.GridColumn15.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 7
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "İlk İskonto"
        Me.GridColumn16.DisplayFormat.FormatString = "n2"
        Me.GridColumn16.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn16.FieldName = "TEKHARESISKYUZ1"
        Me.GridColumn16.GroupFormat.FormatString = "n2"
        Me.GridColumn16.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 8
        '
        'GridColumn25
        '
        Me.GridColumn25.Caption = "Mamül Kodu"
        Me.GridColumn25.FieldName = "TEKHARSTKMAMKOD"
        Me.GridColumn25.Name = "GridColumn25"
        Me.GridColumn25.Visible = True
        Me.GridColumn25.VisibleIndex = 9
        '
        'secOpsKod
        '
        Me.secOpsKod.AutoHeight = False
        Me.secOpsKod.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.secOpsKod.Name = "secOpsKod"
        '
        'secMamKod
        '
        Me.secMamKod.AutoHeight = False
        Me.secMamKod.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secMamKod.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("STKKOD", "Ürün Kodu", 10, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.[Default], DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.secMamKod.Name = "secMamKod"
        Me.secMamKod.NullText = ""
        '
        'GroupControl6
        '
        Me.GroupControl6.CaptionImageOptions.Image = My.Resources.Resources.boproduct_16x16
        Me.GroupControl6.Controls.Add(Me.GridControl3)
        Me.GroupControl6.Controls.Add(Me.StandaloneBarDockControl3)
        Me.GroupControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl6.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(1597, 423)
        Me.GroupControl6.TabIndex = 2
        Me.GroupControl6.Text = "Sarf"
        '
        'GridControl3
        '
        Me.GridControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl3.Location = New System.Drawing.Point(2, 47)
        Me.GridControl3.MainView = Me.GridView3
        Me.GridControl3.MenuManager = Me.BarManager1
        Me.GridControl3.Name = "GridControl3"
        Me.GridControl3.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.secSarKod, Me.secStkSarf})
        Me.GridControl3.Size = New System.Drawing.Size(1593, 374)
        Me.GridControl3.TabIndex = 1
        Me.GridControl3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView3.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView3.Appearance.ViewCaption.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        Me.GridView3.Appearance.ViewCaption.Options.UseForeColor = True
        Me.GridView3.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridColumn21, Me.GridColumn22, Me.GridColumn23, Me.GridColumn24, Me.GridColumn26, Me.GridColumn30})
        Me.GridView3.GridControl = Me.GridControl3
        Me.GridView3.IndicatorWidth = 40
        Me.GridView3.LevelIndent = 0
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsCustomization.AllowSort = False
        Me.GridView3.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridView3.OptionsView.ColumnAutoWidth = False
        Me.GridView3.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView3.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView3.OptionsView.ShowFooter = True
        Me.GridView3.OptionsView.ShowGroupPanel = False
        Me.GridView3.PreviewIndent = 0
        Me.GridView3.ViewCaption = "Sarf"
        Me.GridView3.ViewCaptionHeight = 35
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Ürün Kodu"
        Me.GridColumn17.ColumnEdit = Me.secStkSarf
        Me.GridColumn17.FieldName = "TEKHARSTKKOD"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 0
        Me.GridColumn17.Width = 151
        '
        'secStkSarf
        '
        Me.secStkSarf.AutoHeight = False
        Me.secStkSarf.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.secStkSarf.Name = "secStkSarf"
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Ürün Cinsi"
        Me.GridColumn18.FieldName = "TEKHARSTKCINS"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 1
        Me.GridColumn18.Width = 142
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "Açıklama"
        Me.GridColumn19.FieldName = "TEKHARACIKLAMA"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 2
        Me.GridColumn19.Width = 102
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "Fiyat"
        Me.GridColumn20.DisplayFormat.FormatString = "n2"
        Me.GridColumn20.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn20.FieldName = "TEKHARFIYAT"
        Me.GridColumn20.GroupFormat.FormatString = "n2"
        Me.GridColumn20.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 4
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "İskonto"
        Me.GridColumn21.DisplayFormat.FormatString = "n2"
        Me.GridColumn21.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn21.FieldName = "TEKHARISKYUZ1"
        Me.GridColumn21.GroupFormat.FormatString = "n2"
        Me.GridColumn21.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 5
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "Tutar"
        Me.GridColumn22.DisplayFormat.FormatString = "n2"
        Me.GridColumn22.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn22.FieldName = "TEKHARTUTAR"
        Me.GridColumn22.GroupFormat.FormatString = "n2"
        Me.GridColumn22.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TEKHARTUTAR", "{0:n2}")})
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 6
        '
        'GridColumn23
        '
        Me.GridColumn23.Caption = "İlk Fiyat"
        Me.GridColumn23.DisplayFormat.FormatString = "n2"
        Me.GridColumn23.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn23.FieldName = "TEKHARESFIYAT"
        Me.GridColumn23.GroupFormat.FormatString = "n2"
        Me.GridColumn23.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn23.Name = "GridColumn23"
        Me.GridColumn23.Visible = True
        Me.GridColumn23.VisibleIndex = 7
        '
        'GridColumn24
        '
        Me.GridColumn24.Caption = "İlk İskonto"
        Me.GridColumn24.DisplayFormat.FormatString = "n2"
        Me.GridColumn24.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn24.FieldName = "TEKHARESISKYUZ1"
        Me.GridColumn24.GroupFormat.FormatString = "n2"
        Me.GridColumn24.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn24.Name = "GridColumn24"
        Me.GridColumn24.Visible = True
        Me.GridColumn24.VisibleIndex = 8
        '
        'GridColumn26
        '
        Me.GridColumn26.Caption = "Mamül Kodu"
        Me.GridColumn26.FieldName = "TEKHARSTKMAMKOD"
        Me.GridColumn26.Name = "GridColumn26"
        Me.GridColumn26.Visible = True
        Me.GridColumn26.VisibleIndex = 9
        '
        'GridColumn30
        '
        Me.GridColumn30.Caption = "Miktar"
        Me.GridColumn30.DisplayFormat.FormatString = "n2"
        Me.GridColumn30.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn30.FieldName = "TEKHARMIKTAR"
        Me.GridColumn30.GroupFormat.FormatString = "n2"
        Me.GridColumn30.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn30.Name = "GridColumn30"
        Me.GridColumn30.Visible = True
        Me.GridColumn30.VisibleIndex = 3
        '
        'secSarKod
        '
        Me.secSarKod.AutoHeight = False
        Me.secSarKod.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.secSarKod.Name = "secSarKod"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage3.Controls.Add(Me.GroupControl8)
        Me.XtraTabPage3.ImageOptions.Image = My.Resources.Resources.bocontact_16x16
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(1597, 685)
        Me.XtraTabPage3.Text = "İletişim Bilgileri"
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl3.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl3.Controls.Add(Me.LabelControl52)
        Me.GroupControl3.Controls.Add(Me.LabelControl32)
        Me.GroupControl3.Controls.Add(Me.LabelControl51)
        Me.GroupControl3.Controls.Add(Me.txtEposta)
        Me.GroupControl3.Controls.Add(Me.txtTel3)
        Me.GroupControl3.Controls.Add(Me.LabelControl50)
        Me.GroupControl3.Controls.Add(Me.txtTel)
        Me.GroupControl3.Controls.Add(Me.txtTel2)
        Me.GroupControl3.GroupStyle = DevExpress.Utils.GroupStyle.Light
        Me.GroupControl3.Location = New System.Drawing.Point(606, 12)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(331, 194)
        Me.GroupControl3.TabIndex = 1
        Me.GroupControl3.Text = "İletişim Bilgileri"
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
        Me.txtEposta.Location = New System.Drawing.Point(78, 113)
        Me.txtEposta.MenuManager = Me.BarManager1
        Me.txtEposta.Name = "txtEposta"
        Me.txtEposta.Properties.MaxLength = 80
        Me.txtEposta.Size = New System.Drawing.Size(222, 22)
        Me.txtEposta.TabIndex = 3
        '
        'txtTel3
        '
        Me.txtTel3.EnterMoveNextControl = True
        Me.txtTel3.Location = New System.Drawing.Point(78, 87)
        Me.txtTel3.MenuManager = Me.BarManager1
        Me.txtTel3.Name = "txtTel3"
        Me.txtTel3.Properties.MaxLength = 80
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
        Me.txtTel.Location = New System.Drawing.Point(78, 35)
        Me.txtTel.MenuManager = Me.BarManager1
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Properties.MaxLength = 80
        Me.txtTel.Size = New System.Drawing.Size(222, 22)
        Me.txtTel.TabIndex = 0
        '
        'txtTel2
        '
        Me.txtTel2.EnterMoveNextControl = True
        Me.txtTel2.Location = New System.Drawing.Point(78, 61)
        Me.txtTel2.MenuManager = Me.BarManager1
        Me.txtTel2.Name = "txtTel2"
        Me.txtTel2.Properties.MaxLength = 80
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
        Me.GroupControl8.Location = New System.Drawing.Point(11, 12)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(589, 194)
        Me.GroupControl8.TabIndex = 0
        Me.GroupControl8.Text = "Adres Bilgileri"
        '
        'txtAdr1
        '
        Me.txtAdr1.EnterMoveNextControl = True
        Me.txtAdr1.Location = New System.Drawing.Point(96, 35)
        Me.txtAdr1.MenuManager = Me.BarManager1
        Me.txtAdr1.Name = "txtAdr1"
        Me.txtAdr1.Properties.MaxLength = 80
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
        Me.txtAdr3.Properties.MaxLength = 80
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
        Me.txtIlce.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtIlce.Properties.MaxLength = 80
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
        Me.txtUlke.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtUlke.Properties.MaxLength = 80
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
        Me.txtAdr2.Properties.MaxLength = 80
        Me.txtAdr2.Size = New System.Drawing.Size(460, 22)
        Me.txtAdr2.TabIndex = 1
        '
        'txtIl
        '
        Me.txtIl.Location = New System.Drawing.Point(96, 139)
        Me.txtIl.MenuManager = Me.BarManager1
        Me.txtIl.Name = "txtIl"
        Me.txtIl.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtIl.Properties.MaxLength = 80
        Me.txtIl.Size = New System.Drawing.Size(222, 22)
        Me.txtIl.TabIndex = 4
        '
        'tabAktivite
        '
        Me.tabAktivite.Controls.Add(Me.GridControl4)
        Me.tabAktivite.ImageOptions.Image = CType(resources.GetObject("tabAktivite.ImageOptions.Image"), System.Drawing.Image)
        Me.tabAktivite.Name = "tabAktivite"
        Me.tabAktivite.Size = New System.Drawing.Size(1597, 685)
        Me.tabAktivite.Text = "Aktivite"
        '
        'GridControl4
        '
        Me.GridControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl4.Location = New System.Drawing.Point(0, 0)
        Me.GridControl4.MainView = Me.GridView4
        Me.GridControl4.MenuManager = Me.BarManager1
        Me.GridControl4.Name = "GridControl4"
        Me.GridControl4.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1, Me.RepositoryItemMemoEdit1, Me.secDurum, Me.secKullanici})
        Me.GridControl4.Size = New System.Drawing.Size(1597, 685)
        Me.GridControl4.TabIndex = 0
        Me.GridControl4.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'GridView4
        '
        Me.GridView4.Appearance.HeaderPanel.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.GridView4.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridView4.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView4.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView4.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView4.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GridView4.ColumnPanelRowHeight = 29
        Me.GridView4.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn31, Me.GridColumn32, Me.GridColumn33, Me.GridColumn34, Me.GridColumn35, Me.GridColumn36, Me.GridColumn37, Me.GridColumn38, Me.GridColumn39, Me.GridColumn40, Me.GridColumn41})
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFullFocus
        Me.GridView4.GridControl = Me.GridControl4
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsBehavior.Editable = False
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ColumnAutoWidth = False
        Me.GridView4.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView4.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView4.OptionsView.RowAutoHeight = True
        Me.GridView4.OptionsView.ShowFooter = True
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'GridColumn31
        '
        Me.GridColumn31.Caption = "Tamamlandı"
        Me.GridColumn31.FieldName = "TEKAKTTAMAM"
        Me.GridColumn31.Name = "GridColumn31"
        Me.GridColumn31.Visible = True
        Me.GridColumn31.VisibleIndex = 9
        '
        'GridColumn32
        '
        Me.GridColumn32.Caption = "Durumu"
        Me.GridColumn32.FieldName = "TEKAKTDURUMU"
        Me.GridColumn32.Name = "GridColumn32"
        Me.GridColumn32.Visible = True
        Me.GridColumn32.VisibleIndex = 1
        Me.GridColumn32.Width = 107
        '
        'GridColumn33
        '
        Me.GridColumn33.Caption = "Tarih"
        Me.GridColumn33.DisplayFormat.FormatString = "g"
        Me.GridColumn33.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn33.FieldName = "TEKAKTTAR"
        Me.GridColumn33.Name = "GridColumn33"
        Me.GridColumn33.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "TEKAKTTAR", "{0}")})
        Me.GridColumn33.Visible = True
        Me.GridColumn33.VisibleIndex = 0
        Me.GridColumn33.Width = 89
        '
        'GridColumn34
        '
        Me.GridColumn34.Caption = "Aktivite No"
        Me.GridColumn34.FieldName = "TEKAKTSIRANO"
        Me.GridColumn34.Name = "GridColumn34"
        '
        'GridColumn35
        '
        Me.GridColumn35.Caption = "Not"
        Me.GridColumn35.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.GridColumn35.FieldName = "TEKAKTNOT"
        Me.GridColumn35.Name = "GridColumn35"
        Me.GridColumn35.Visible = True
        Me.GridColumn35.VisibleIndex = 2
        Me.GridColumn35.Width = 332
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'GridColumn36
        '
        Me.GridColumn36.Caption = "Hatırlat"
        Me.GridColumn36.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.GridColumn36.FieldName = "TEKAKTHATIRLAT"
        Me.GridColumn36.Name = "GridColumn36"
        Me.GridColumn36.Visible = True
        Me.GridColumn36.VisibleIndex = 3
        Me.GridColumn36.Width = 53
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'GridColumn37
        '
        Me.GridColumn37.Caption = "Hat.Tarihi"
        Me.GridColumn37.DisplayFormat.FormatString = "g"
        Me.GridColumn37.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn37.FieldName = "TEKAKTHATTAR"
        Me.GridColumn37.Name = "GridColumn37"
        Me.GridColumn37.Visible = True
        Me.GridColumn37.VisibleIndex = 4
        Me.GridColumn37.Width = 83
        '
        'GridColumn38
        '
        Me.GridColumn38.Caption = "Hat.Notu"
        Me.GridColumn38.FieldName = "TEKAKTHATNOT"
        Me.GridColumn38.Name = "GridColumn38"
        Me.GridColumn38.Visible = True
        Me.GridColumn38.VisibleIndex = 5
        Me.GridColumn38.Width = 138
        '
        'GridColumn39
        '
        Me.GridColumn39.Caption = "Ekleyen"
        Me.GridColumn39.ColumnEdit = Me.secKullanici
        Me.GridColumn39.FieldName = "TEKAKTEKLEYEN"
        Me.GridColumn39.Name = "GridColumn39"
        Me.GridColumn39.Visible = True
        Me.GridColumn39.VisibleIndex = 6
        Me.GridColumn39.Width = 163
        '
        'secKullanici
        '
        Me.secKullanici.AutoHeight = False
        Me.secKullanici.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secKullanici.Name = "secKullanici"
        Me.secKullanici.NullText = ""
        '
        'GridColumn40
        '
        Me.GridColumn40.Caption = "Güncelleyen"
        Me.GridColumn40.ColumnEdit = Me.secKullanici
        Me.GridColumn40.FieldName = "TEKAKTGUNCELLEYEN"
        Me.GridColumn40.Name = "GridColumn40"
        Me.GridColumn40.Visible = True
        Me.GridColumn40.VisibleIndex = 7
        Me.GridColumn40.Width = 161
        '
        'GridColumn41
        '
        Me.GridColumn41.Caption = "Gün.Tarihi"
        Me.GridColumn41.DisplayFormat.FormatString = "g"
        Me.GridColumn41.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn41.FieldName = "TEKAKTGUNCELLEMETAR"
        Me.GridColumn41.Name = "GridColumn41"
        Me.GridColumn41.Visible = True
        Me.GridColumn41.VisibleIndex = 8
        Me.GridColumn41.Width = 118
        '
        'secDurum
        '
        Me.secDurum.AutoHeight = False
        Me.secDurum.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secDurum.Name = "secDurum"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.txtSipNo)
        Me.XtraTabPage4.Controls.Add(Me.LabelControl30)
        Me.XtraTabPage4.Controls.Add(Me.txtId)
        Me.XtraTabPage4.Controls.Add(Me.LabelControl29)
        Me.XtraTabPage4.ImageOptions.Image = CType(resources.GetObject("XtraTabPage4.ImageOptions.Image"), System.Drawing.Image)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(1597, 685)
        Me.XtraTabPage4.Text = "Bağlantı Bilgileri"
        '
        'txtSipNo
        '
        Me.txtSipNo.Enabled = False
        Me.txtSipNo.EnterMoveNextControl = True
        Me.txtSipNo.Location = New System.Drawing.Point(97, 44)
        Me.txtSipNo.Name = "txtSipNo"
        Me.txtSipNo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSipNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSipNo.Size = New System.Drawing.Size(120, 22)
        Me.txtSipNo.TabIndex = 21
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(10, 47)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl30.TabIndex = 15
        Me.LabelControl30.Text = "Sipariş Kayıt No"
        '
        'txtId
        '
        Me.txtId.Enabled = False
        Me.txtId.EnterMoveNextControl = True
        Me.txtId.Location = New System.Drawing.Point(97, 18)
        Me.txtId.MenuManager = Me.BarManager1
        Me.txtId.Name = "txtId"
        Me.txtId.Properties.Appearance.Options.UseTextOptions = True
        Me.txtId.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtId.Size = New System.Drawing.Size(120, 22)
        Me.txtId.TabIndex = 21
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(10, 21)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl29.TabIndex = 15
        Me.LabelControl29.Text = "Kayıt No"
        '
        'BarManager2
        '
        Me.BarManager2.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2, Me.Bar3})
        Me.BarManager2.DockControls.Add(Me.BarDockControl1)
        Me.BarManager2.DockControls.Add(Me.BarDockControl2)
        Me.BarManager2.DockControls.Add(Me.BarDockControl3)
        Me.BarManager2.DockControls.Add(Me.BarDockControl4)
        Me.BarManager2.Form = Me
        Me.BarManager2.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnOpsSatirEkle, Me.btnOpsSatirSil, Me.btnOpsOtomatikGenislik, Me.btnOpsSutunSecimi, Me.btnSeciliUrunKart})
        Me.BarManager2.MainMenu = Me.Bar3
        Me.BarManager2.MaxItemId = 8
        '
        'Bar2
        '
        Me.Bar2.BarName = "Tools"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar2.FloatLocation = New System.Drawing.Point(2164, 128)
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSatirEkle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSatirSil), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOtomatikGenislik, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnYukari), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAsagi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCopy, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDisardanAl, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnYapistir), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDisaVer), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSutunSecimi, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDetay), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeciliUrunKart)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawBorder = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.StandaloneBarDockControl = Me.StandaloneBarDockControl1
        Me.Bar2.Text = "Tools"
        '
        'btnSeciliUrunKart
        '
        Me.btnSeciliUrunKart.Caption = "Seçili Ürün Kartı"
        Me.btnSeciliUrunKart.Id = 7
        Me.btnSeciliUrunKart.ImageOptions.Image = CType(resources.GetObject("btnSeciliUrunKart.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSeciliUrunKart.Name = "btnSeciliUrunKart"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Custom 3"
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnOpsSatirEkle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOpsSatirSil), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOpsOtomatikGenislik), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOpsSutunSecimi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOpsDetay), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeciliOpsKartı)})
        Me.Bar3.OptionsBar.DrawBorder = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.MultiLine = True
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.StandaloneBarDockControl = Me.StandaloneBarDockControl2
        Me.Bar3.Text = "Custom 3"
        '
        'btnOpsSatirEkle
        '
        Me.btnOpsSatirEkle.Caption = "Satır Ekle"
        Me.btnOpsSatirEkle.Id = 2
        Me.btnOpsSatirEkle.ImageOptions.Image = My.Resources.Resources.separator_16x161
        Me.btnOpsSatirEkle.ImageOptions.LargeImage = My.Resources.Resources.separator_32x321
        Me.btnOpsSatirEkle.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Insert), System.Windows.Forms.Keys))
        Me.btnOpsSatirEkle.Name = "btnOpsSatirEkle"
        '
        'btnOpsSatirSil
        '
        Me.btnOpsSatirSil.Caption = "Satır Sil"
        Me.btnOpsSatirSil.Id = 3
        Me.btnOpsSatirSil.ImageOptions.Image = My.Resources.Resources.none_16x161
        Me.btnOpsSatirSil.ImageOptions.LargeImage = My.Resources.Resources.none_32x321
        Me.btnOpsSatirSil.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys))
        Me.btnOpsSatirSil.Name = "btnOpsSatirSil"
        '
        'btnOpsOtomatikGenislik
        '
        Me.btnOpsOtomatikGenislik.Caption = "Otomatik Genişlik"
        Me.btnOpsOtomatikGenislik.Id = 4
        Me.btnOpsOtomatikGenislik.ImageOptions.Image = My.Resources.Resources.bestfit_16x161
        Me.btnOpsOtomatikGenislik.ImageOptions.LargeImage = My.Resources.Resources.bestfit_32x321
        Me.btnOpsOtomatikGenislik.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys))
        Me.btnOpsOtomatikGenislik.Name = "btnOpsOtomatikGenislik"
        '
        'btnOpsSutunSecimi
        '
        Me.btnOpsSutunSecimi.Caption = "Sütun Seçimi"
        Me.btnOpsSutunSecimi.Id = 5
        Me.btnOpsSutunSecimi.ImageOptions.Image = My.Resources.Resources.customizegrid_16x161
        Me.btnOpsSutunSecimi.ImageOptions.LargeImage = My.Resources.Resources.customizegrid_32x321
        Me.btnOpsSutunSecimi.Name = "btnOpsSutunSecimi"
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Manager = Me.BarManager2
        Me.BarDockControl1.Size = New System.Drawing.Size(1599, 0)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 744)
        Me.BarDockControl2.Manager = Me.BarManager2
        Me.BarDockControl2.Size = New System.Drawing.Size(1599, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl3.Manager = Me.BarManager2
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 744)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1599, 0)
        Me.BarDockControl4.Manager = Me.BarManager2
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 744)
        '
        'FrmTeklif
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1599, 744)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.IconOptions.Image = CType(resources.GetObject("FrmTeklif.IconOptions.Image"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.Name = "FrmTeklif"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Teklif Fişi"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.txtAciklama.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secStkKod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtrevizyontar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtrevizyontar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkRevizyon.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOdemeSekli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtteslimatsekli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEvrNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTeklifTipi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDovKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pngLogo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOzkod3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOzkod2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOzkod1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCarKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMusteriTip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCarUnvan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKonu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTeslimatSure.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCarYetkili.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSatKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDovKur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGarantiSure.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGecerlilikSure.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secStkOps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secOpsKod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secMamKod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secStkSarf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secSarKod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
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
        Me.tabAktivite.ResumeLayout(False)
        CType(Me.GridControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secKullanici, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secDurum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        Me.XtraTabPage4.PerformLayout()
        CType(Me.txtSipNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
