-- Tables and columns that DalneLor and its stand-ins read and write (T-SQL, run by stubs/SqlServer).

-- Quote headers. FrmListTeklif.vb, FrmTeklifKalList.vb, FrmTeklif.QuoteAndLines.vb, FrmTeklif.Customer.vb, FrmTeklif.Toolbars.vb, FrmTekSiparis.Lines.vb, FrmTekSiparis.Save.vb, Islemler.vb (TeklifYazdir), RprTeklif/RprInvoice fields
CREATE TABLE TMACTEKFIS (
    TEKFISID int IDENTITY(1,1) PRIMARY KEY NOT NULL,
    TEKFISTAR datetime,
    TEKFISEVRNO nvarchar(30) DEFAULT '',
    TEKFISTIPI int NOT NULL DEFAULT 0,
    TEKFISODEMESEKLI nvarchar(100) DEFAULT '',
    TEKFISTESLIMATSEKLI int DEFAULT 0,
    TEKFISTESLIMATSURE nvarchar(100) DEFAULT '',
    TEKFISGARANTISURE nvarchar(100) DEFAULT '',
    TEKFISGECERLILIKSURE nvarchar(100) DEFAULT '',
    TEKFISCARTIP nvarchar(20) DEFAULT '',
    TEKFISCARKOD nvarchar(30) DEFAULT '',
    TEKFISCARUNVAN nvarchar(200) DEFAULT '',
    TEKFISYETKILI nvarchar(100) DEFAULT '',
    TEKFISEPOSTA nvarchar(100) DEFAULT '',
    TEKFISCARADR1 nvarchar(200) DEFAULT '',
    TEKFISCARADR2 nvarchar(200) DEFAULT '',
    TEKFISCARADR3 nvarchar(200) DEFAULT '',
    TEKFISCARULKE nvarchar(50) DEFAULT '',
    TEKFISCARIL nvarchar(50) DEFAULT '',
    TEKFISCARILCE nvarchar(50) DEFAULT '',
    TEKFISCARTEL nvarchar(30) DEFAULT '',
    TEKFISCARTEL2 nvarchar(30) DEFAULT '',
    TEKFISCARTEL3 nvarchar(30) DEFAULT '',
    TEKFISSATKOD nvarchar(20) DEFAULT '',
    TEKFISKONU nvarchar(200) DEFAULT '',
    TEKFISACIKLAMA nvarchar(500) DEFAULT '',
    TEKFISNOT nvarchar(max) DEFAULT '',
    TEKFISOZKOD1 nvarchar(30) DEFAULT '',
    TEKFISOZKOD2 nvarchar(30) DEFAULT '',
    TEKFISOZKOD3 nvarchar(30) DEFAULT '',
    TEKFISDOVKOD nvarchar(10) DEFAULT '',
    TEKFISDOVKUR decimal(18,4) DEFAULT 0,
    TEKFISSIPREFNO int NOT NULL DEFAULT 0,
    TEKFISREVFLAG int NOT NULL DEFAULT 0,
    TEKFISREVTAR datetime,
    TEKFISILKKULKOD nvarchar(20) DEFAULT ''
);

-- Quote lines, TEKHARSTKTIP 0 product, 1 option, 2 consumable. FrmListTeklif.vb, FrmTeklifKalList.vb, FrmTeklif.QuoteAndLines.vb (liste, Eski), FrmTeklif.Customer.vb (delete), FrmTekSiparis.Lines.vb, FrmTekSiparis.Save.vb, Islemler.vb
CREATE TABLE TMACTEKHAR (
    TEKHARTEKFISID int NOT NULL,
    TEKHARSIRANO int DEFAULT 0,
    TEKHARSTKTIP int NOT NULL DEFAULT 0,
    TEKHARSTKKOD nvarchar(30) DEFAULT '',
    TEKHARSTKCINS nvarchar(200) DEFAULT '',
    TEKHARSTKMAMKOD nvarchar(30) DEFAULT '',
    TEKHARMIKTAR decimal(18,4) DEFAULT 0,
    TEKHARFIYAT decimal(18,4) DEFAULT 0,
    TEKHARISKYUZ1 decimal(18,4) DEFAULT 0,
    TEKHARTUTAR decimal(18,4) DEFAULT 0,
    TEKHARESFIYAT decimal(18,4) DEFAULT 0,
    TEKHARESISKYUZ1 decimal(18,4) DEFAULT 0,
    TEKHARACIKLAMA nvarchar(500) DEFAULT ''
);

-- Quote activities (module 1003). FrmListTeklif.vb, FrmTeklifKalList.vb (status), FrmTeklif.Setup.vb (activity tab), FrmTeklif.Customer.vb (delete), FrmTekSiparis.Save.vb (won activity via ManageAktivite)
CREATE TABLE TEKAKT (
    TEKAKTREFNO int NOT NULL,
    TEKAKTSIRANO int NOT NULL DEFAULT 0,
    TEKAKTMODUL int NOT NULL,
    TEKAKTTAR datetime,
    TEKAKTDURUMU nvarchar(50) DEFAULT '',
    TEKAKTTAMAM bit NOT NULL DEFAULT 0,
    TEKAKTNOT nvarchar(max) DEFAULT '',
    TEKAKTOKMESAJ nvarchar(max) DEFAULT '',
    TEKAKTHATIRLAT bit NOT NULL DEFAULT 0,
    TEKAKTHATTAR datetime,
    TEKAKTHATNOT nvarchar(500) DEFAULT '',
    TEKAKTEKLEYEN nvarchar(20) DEFAULT '',
    TEKAKTGUNCELLEYEN nvarchar(20) DEFAULT '',
    TEKAKTEKLEMETAR datetime,
    TEKAKTGUNCELLEMETAR datetime
);

-- People concerned by an activity. FrmTeklif.Setup.vb (activity tab join), FrmTeklif.Customer.vb (delete)
CREATE TABLE TEKAKTILG (
    TEKAKTILGREFNO int NOT NULL,
    TEKAKTILGSIRANO int NOT NULL DEFAULT 0,
    TEKAKTILGMODUL int NOT NULL,
    TEKAKTILGKOD nvarchar(30) DEFAULT '',
    TEKAKTILGSATKOD nvarchar(20) DEFAULT ''
);

-- Stock cards. FrmEtiket.vb, FrmListTeklif.vb, FrmTeklifKalList.vb, FrmTeklif.NewAndSave.vb (OpsSarfListe, Sart), FrmTeklif.QuoteAndLines.vb (UrunGetir), Islemler.vb (STOKCINS, STOKCINS2)
CREATE TABLE STKKART (
    STKKOD nvarchar(30) PRIMARY KEY NOT NULL,
    STKCINSI nvarchar(200) DEFAULT '',
    STKOTOCIKFIY int DEFAULT 0,
    STKACIK1 nvarchar(200) DEFAULT '',
    STKACIK2 nvarchar(200) DEFAULT '',
    STKACIK3 nvarchar(200) DEFAULT '',
    STKACIK4 nvarchar(200) DEFAULT '',
    STKACIK5 nvarchar(200) DEFAULT '',
    STKOZKOD1 nvarchar(30) DEFAULT '',
    STKOZKOD2 nvarchar(30) DEFAULT '',
    STKOZKOD3 nvarchar(30) DEFAULT '',
    STKOZKOD4 nvarchar(30) DEFAULT '',
    STKOZKOD5 nvarchar(30) DEFAULT ''
);

-- Price lists: STKFIYNO 4 products domestic, 5 products abroad, 18 accessories domestic, 17 accessories abroad. FrmTeklif.NewAndSave.vb (OpsSarfListe), FrmTeklif.QuoteAndLines.vb (UrunGetir)
CREATE TABLE STKFIYAT (
    STKFIYSTKKOD nvarchar(30) NOT NULL,
    STKFIYNO int NOT NULL,
    STKFIYTUTAR decimal(18,4) DEFAULT 0,
    STKFIYISKYUZ1 decimal(18,4) DEFAULT 0
);

-- Options (STKOPSTIP 1) and consumables (STKOPSTIP 2) of a product (STKOPSMAMKOD). FrmTeklif.NewAndSave.vb (OpsSarfListe)
CREATE TABLE TSTKOPSTAN (
    STKOPSMAMKOD nvarchar(30) NOT NULL,
    STKOPSTIP int NOT NULL,
    STKOPSSTKKOD nvarchar(30) NOT NULL,
    STKOPSSTKCINS nvarchar(200) DEFAULT ''
);

-- Machine feature rows per heading (STKGENOZBASLIK from GetOzellikBaslik), both languages on one row. Islemler.vb (TeklifYazdir), detail rows of RprMachineResim*
CREATE TABLE TSTKGENOZELLIK (
    STKGENID int IDENTITY(1,1) PRIMARY KEY NOT NULL,
    STKGENOZBASLIK nvarchar(50) NOT NULL,
    STKGENOZELLIK nvarchar(200) DEFAULT '',
    STKGENDEGER nvarchar(200) DEFAULT '',
    STKGENOZELLIKEN nvarchar(200) DEFAULT '',
    STKGENDEGEREN nvarchar(200) DEFAULT ''
);

-- Registered customers (type Kayıtlı), CARCALFLAG 0 = closed, CARKARALISTEFLAG 1 = blacklisted. FrmTeklif.QuoteAndLines.vb (CariGetir), FrmTeklif.Customer.vb (search, AdresGetir), FrmTekSiparis.Save.vb
CREATE TABLE CARKART (
    CARKOD nvarchar(30) PRIMARY KEY NOT NULL,
    CARUNVAN nvarchar(200) NOT NULL DEFAULT '',
    CARYETKILI nvarchar(100) NOT NULL DEFAULT '',
    CARCALFLAG int NOT NULL DEFAULT 1,
    CARKARALISTEFLAG int NOT NULL DEFAULT 0,
    CARUYARI nvarchar(500) DEFAULT '',
    CARMUAFGUN int DEFAULT 0,
    CARBAKIYE decimal(18,2) DEFAULT 0,
    CAROZKOD2 nvarchar(30) DEFAULT '',
    CARHESAPGUN int DEFAULT 0,
    CARYAZADRNO int DEFAULT 1,
    CAROZELKARTNO nvarchar(30) DEFAULT ''
);

-- Prospects (any customer type other than 'Kayıtlı'). FrmTeklif.QuoteAndLines.vb (CariGetir), FrmTeklif.Customer.vb (search, AdresGetir), FrmTekSiparis.Save.vb
CREATE TABLE SATKART (
    SATKOD nvarchar(30) PRIMARY KEY NOT NULL,
    SATUNVAN nvarchar(200) NOT NULL DEFAULT '',
    SATYETKILI nvarchar(100) NOT NULL DEFAULT '',
    SATCALFLAG int NOT NULL DEFAULT 1,
    SATKARALISTEFLAG int NOT NULL DEFAULT 0,
    SATUYARI nvarchar(500) DEFAULT '',
    SATMUAFGUN int DEFAULT 0,
    SATOZKOD2 nvarchar(30) DEFAULT '',
    SATHESAPGUN int DEFAULT 0,
    SATYAZADRNO int DEFAULT 1
);

-- Addresses of customers (ADRMODUL 2) and prospects (ADRMODUL 43), ADRKONU 1, ADRTIP and ADRITEMNO = the address number of the card. FrmTeklif.Customer.vb (AdresGetir)
CREATE TABLE ADRESLER (
    ADRMODUL int NOT NULL,
    ADRKONU int NOT NULL DEFAULT 1,
    ADRTIP int NOT NULL DEFAULT 1,
    ADRKOD1 nvarchar(30) NOT NULL,
    ADRITEMNO int NOT NULL DEFAULT 1,
    ADRADRES1 nvarchar(200) DEFAULT '',
    ADRADRES2 nvarchar(200) DEFAULT '',
    ADRADRES3 nvarchar(200) DEFAULT '',
    ADRULKE nvarchar(50) DEFAULT '',
    ADRIL nvarchar(50) DEFAULT '',
    ADRILCE nvarchar(50) DEFAULT '',
    ADRTEL1 nvarchar(30) DEFAULT '',
    ADRTEL2 nvarchar(30) DEFAULT '',
    ADRTEL3 nvarchar(30) DEFAULT '',
    ADREMAIL1 nvarchar(100) DEFAULT ''
);

-- Customer logos (RESIMMODUL 2 customers, 43 prospects, RESIMITEMNO 1). FrmTeklif.Customer.vb (ResimGetir), Islemler.vb (TeklifYazdir)
CREATE TABLE RESIMLER (
    RESIMKOD nvarchar(30) NOT NULL,
    RESIMMODUL int NOT NULL,
    RESIMITEMNO int NOT NULL DEFAULT 1,
    RESIMDETAY varbinary(max)
);

-- Payment types (the quote stores ODEMEACIKLAMA). FrmTeklif.Setup.vb
CREATE TABLE TTANODEME (
    ODEMEID int PRIMARY KEY NOT NULL,
    ODEMEACIKLAMA nvarchar(100) NOT NULL DEFAULT ''
);

-- Delivery types (the quote stores TESLIMID in TEKFISTESLIMATSEKLI). Islemler.vb (TeklifYazdir), also the TeslimatTip stand-ins
CREATE TABLE TTANTESLIMAT (
    TESLIMID int PRIMARY KEY NOT NULL,
    TESLIMATACIKLAMA nvarchar(100) NOT NULL DEFAULT ''
);

-- Order notes: INSERT without a column list, 7 values, ACIKREFNO fifth (values '17',1,2,'',refno,1,contact). FrmTekSiparis.Save.vb
CREATE TABLE ACIKLAMALAR (
    ACIKMODUL int,
    ACIKKONU int,
    ACIKTIP int,
    ACIKKOD nvarchar(30),
    ACIKREFNO int,
    ACIKSIRANO int,
    ACIKACIKLAMA nvarchar(max)
);

-- stand-in tables: Obredex forms
-- Print designs per design module (100301 quotes): DIZSORGU runs with @KOD = the record's code, DIZSATIRLAR holds report expressions separated by '|', one label each. stubs/Obredex/Forms (FrmListDizaynTip)
CREATE TABLE TDIZAYN (
    DIZID int IDENTITY(1,1) PRIMARY KEY NOT NULL,
    DIZMODUL int NOT NULL,
    DIZADI nvarchar(100) NOT NULL DEFAULT '',
    DIZSORGU nvarchar(max) DEFAULT '',
    DIZSATIRLAR nvarchar(max) DEFAULT ''
);

-- Special codes of a module's fields 1 to 3 (OZKODNO). stubs/Obredex/Forms (FrmListOzkod)
CREATE TABLE TOZELKOD (
    OZKODMODUL int NOT NULL,
    OZKODNO int NOT NULL,
    OZKOD nvarchar(30) NOT NULL,
    OZKODACIKLAMA nvarchar(200) DEFAULT ''
);

-- Order types (the order keeps FISTIPNO in SIPFISTIPI) per module and kind; FrmTekSiparis asks for (2, 1). stubs/Obredex/Forms (FrmSipFisTipList)
CREATE TABLE TSIPFISTIP (
    FISTIPMODUL int NOT NULL,
    FISTIPTUR int NOT NULL,
    FISTIPNO int NOT NULL,
    FISTIPACIKLAMA nvarchar(100) DEFAULT ''
);

-- stand-in tables: ObredexCommon
-- Users (master database): the session reads KULYETKIKOD and KULSEVNO at login (ObredexCommon.Islemler.Giris); FrmTeklif.Setup.vb reads KULKOD, KULADI
CREATE TABLE TKULDETAY (
    KULKOD nvarchar(20) PRIMARY KEY,
    KULADI nvarchar(100),
    KULYETKIKOD nvarchar(20),
    KULSEVNO int
);

-- Permissions per permission code: YETKIGRUP 'ObredexTeklif', YETKIADI the permission's name (Eski, Yazdir, BasimYetki, Listele, TeklifDuzenleme), YETKIIZIN 1 allows; no row refuses. Obredex.Yetki.Controls
CREATE TABLE TKULYETKI (
    YETKIKOD nvarchar(20),
    YETKIGRUP nvarchar(30),
    YETKIADI nvarchar(50),
    YETKIIZIN bit
);

-- Captions per module (Obredex.Enums.Moduller) and kind (Titles.Type: 1 Code, 2 Description, 3 Other, 4 StokKart, 5 StokAciklama, 6 ModulAciklama, 7 Okuma, 8 EtaUrunEk). Obredex.Data.Eta.Titles
CREATE TABLE TBASLIK (
    BASMODUL int,
    BASTIP int,
    BASSAHA1 nvarchar(50),
    BASSAHA2 nvarchar(50),
    BASSAHA3 nvarchar(50),
    BASSAHA4 nvarchar(50),
    BASSAHA5 nvarchar(50)
);

-- Salespersons (session DtPlasiyerler; TEKFISSATKOD holds SATPLSKOD). ObredexCommon.Islemler.Giris, FrmListSatici
CREATE TABLE SATPLASIYER (
    SATPLSKOD nvarchar(20) PRIMARY KEY,
    SATPLSUNVAN nvarchar(100)
);

-- Exchange rates per currency and date; the latest DOVSATIS of USD and EURO is used. Obredex.Views.DovizKurlari, FrmListDovizKod
CREATE TABLE DOVIZKUR (
    DOVKOD nvarchar(10),
    DOVTAR datetime,
    DOVSATIS decimal(18,4)
);

-- Countries, provinces (ILULKE = country name) and districts (ILCEIL = province name) (master database). Obredex.Data.Eta.Repository.BolgeDoldur
CREATE TABLE TULKE (
    ULKEADI nvarchar(50) PRIMARY KEY
);
CREATE TABLE TIL (
    ILULKE nvarchar(50),
    ILADI nvarchar(50)
);
CREATE TABLE TILCE (
    ILCEIL nvarchar(50),
    ILCEADI nvarchar(50)
);

-- Order headers; SIPFISEVRAKNO2 holds the quote number. TfonCommon ManageSiparis.CreateSiparis (FrmTekSiparis.Save.vb)
CREATE TABLE SIPFIS (
    SIPFISREFNO int IDENTITY(1,1) PRIMARY KEY,
    SIPFISTAR datetime,
    SIPFISKARSILAFLAG int,
    SIPFISTIPI int,
    SIPFISEVRAKNO2 nvarchar(30),
    SIPFISSEVNO int,
    SIPFISISYKOD int,
    SIPFISKAYNAK int,
    SIPFISKESINFLAG int,
    SIPFISSATKOD nvarchar(20),
    SIPFISCARKOD nvarchar(30),
    SIPFISCARUNVAN nvarchar(200),
    SIPFISADRES1 nvarchar(200),
    SIPFISADRES2 nvarchar(200),
    SIPFISADRES3 nvarchar(200),
    SIPFISULKE nvarchar(50),
    SIPFISIL nvarchar(50),
    SIPFISILCE nvarchar(50),
    SIPFISACIKLAMA2 nvarchar(200),
    SIPFISADRSEVKTELEFON nvarchar(30),
    SIPFISDOVKOD nvarchar(10),
    SIPFISDOVKUR decimal(18,4),
    SIPFISADRSEVKYETKILI nvarchar(100),
    SIPFISOZKOD1 nvarchar(30),
    SIPFISOZKOD2 nvarchar(30),
    SIPFISOZKOD3 nvarchar(30),
    SIPFISACIKLAMA3 nvarchar(500),
    SIPFISHAZKOD nvarchar(20),
    SIPFISHAZTAR datetime
);

-- Order lines (SIPHARSIRANO from 1). TfonCommon ManageSiparis.CreateSiparis
CREATE TABLE SIPHAR (
    SIPHARREFNO int,
    SIPHARSIRANO int,
    SIPHARACIKLAMA nvarchar(500),
    SIPHARSTKKOD nvarchar(30),
    SIPHARSTKCINS nvarchar(200),
    SIPHARSTKBRM nvarchar(10),
    SIPHARDOVFIYAT decimal(18,4),
    SIPHARDOVKOD nvarchar(10),
    SIPHARDOVKUR decimal(18,4),
    SIPHARMIKTAR decimal(18,4),
    SIPHARDEPOKOD nvarchar(10),
    SIPHARKDVYUZ decimal(18,4),
    SIPHARISKYUZ1 decimal(18,4),
    SIPHARDOVTUTAR decimal(18,4),
    SIPHARVADETAR datetime,
    SIPHARTERMINTAR datetime,
    SIPHARKODTIP int
);

-- Order balances, one row per order summed from its lines (local = foreign amount x rate). TfonCommon Mizan.Siparis
CREATE TABLE SIPMIZAN (
    SIPMIZREFNO int PRIMARY KEY,
    SIPMIZSATIR int,
    SIPMIZMIKTAR decimal(18,4),
    SIPMIZDOVTUTAR decimal(18,4),
    SIPMIZTUTAR decimal(18,4),
    SIPMIZKDVTUTAR decimal(18,4),
    SIPMIZGENTOPLAM decimal(18,4)
);
