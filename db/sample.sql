-- A few rows of every kind, to try each job by hand.

-- Stock cards: one machine of each family, options (OPS-) and consumables (SRF-)
INSERT INTO STKKART (STKKOD, STKCINSI, STKOTOCIKFIY, STKACIK1, STKACIK2, STKACIK3, STKACIK4, STKACIK5, STKOZKOD1, STKOZKOD2, STKOZKOD3, STKOZKOD4, STKOZKOD5) VALUES
('LVL-XS40', 'Leveltech XS40 Kalibrasyon Makinesi', 4, 'Leveltech', 'XS40', 'Leveltech', 'XS40 Leveling Machine', '', 'MAKINE', 'LEVELTECH', '', '', ''),
('LDBR-M1 H2', 'M1 Lite H2 Çapak Alma Makinesi', 4, 'M1 Lite', 'H2', 'M1 Lite', 'H2 Deburring Machine', '', 'MAKINE', 'M1LITE', '', '', ''),
('BVL-8010-C-LR', 'Bevel Wizard 8010 Pah Kırma Makinesi', 4, 'Bevel Wizard', '8010-C-LR', 'Bevel Wizard', '8010-C-LR Beveling Machine', '', 'MAKINE', 'BEVEL', '', '', ''),
('DBR-DS-2510-MV', 'Surfacer D2510-MV Çapak Alma Makinesi', 4, 'Surfacer D Serisi', 'D2510-MV', 'Surfacer D Series', 'D2510-MV Deburring Machine', '', 'MAKINE', 'SURFACER', '', '', ''),
('DBR-300S-1', 'Surfacer 300 S Çapak Alma Makinesi', 4, 'Surfacer 300 S', '300S-1', 'Surfacer 300 S', '300S-1 Deburring Machine', 'CE', 'MAKINE', 'SURFACER', '', '', ''),
('DBR-2510-MV', 'Surfacer 2510-MV Çapak Alma Makinesi', 4, 'Surfacer', '2510-MV', 'Surfacer', '2510-MV Deburring Machine', '', 'MAKINE', 'SURFACER', '', '', ''),
('OPS-VAKUM', 'Vakumlu Tabla', 18, 'Vakumlu Tabla', '', 'Vacuum Table', '', '', 'OPSIYON', '', '', '', ''),
('OPS-KONV', 'Giriş Konveyörü 2 m', 18, 'Giriş Konveyörü', '2 m', 'Infeed Conveyor', '2 m', '', 'OPSIYON', '', '', '', ''),
('OPS-TOZ', 'Toz Emme Ünitesi', 18, 'Toz Emme Ünitesi', '', 'Dust Extractor', '', '', 'OPSIYON', '', '', '', ''),
('SRF-ZIM-120', 'Zımpara Bant P120', 18, 'Zımpara Bant', 'P120', 'Sanding Belt', 'P120', '', 'SARF', '', '', '', ''),
('SRF-FIRCA', 'Fırça Seti', 18, 'Fırça Seti', '', 'Brush Set', '', '', 'SARF', '', '', '', ''),
('SRF-ASP', 'Aşındırıcı Disk', 18, 'Aşındırıcı Disk', '', 'Abrasive Disc', '', '', 'SARF', '', '', '', '');

-- Price lists: 4 products domestic, 5 products abroad, 18 accessories domestic, 17 accessories abroad (one old fraction discount: 0.1)
INSERT INTO STKFIYAT (STKFIYSTKKOD, STKFIYNO, STKFIYTUTAR, STKFIYISKYUZ1) VALUES
('LVL-XS40', 4, 48000, 10), ('LVL-XS40', 5, 52000, 5),
('LDBR-M1 H2', 4, 23500, 10), ('LDBR-M1 H2', 5, 26000, 5),
('BVL-8010-C-LR', 4, 31000, 0.1), ('BVL-8010-C-LR', 5, 34500, 5),
('DBR-DS-2510-MV', 4, 86000, 12), ('DBR-DS-2510-MV', 5, 92000, 8),
('DBR-300S-1', 4, 64000, 10), ('DBR-300S-1', 5, 69000, 5),
('DBR-2510-MV', 4, 78000, 10), ('DBR-2510-MV', 5, 84000, 5),
('OPS-VAKUM', 18, 4200, 5), ('OPS-VAKUM', 17, 4600, 0),
('OPS-KONV', 18, 3100, 5), ('OPS-KONV', 17, 3400, 0),
('OPS-TOZ', 18, 5800, 5), ('OPS-TOZ', 17, 6300, 0),
('SRF-ZIM-120', 18, 45, 0), ('SRF-ZIM-120', 17, 50, 0),
('SRF-FIRCA', 18, 380, 10), ('SRF-FIRCA', 17, 420, 0),
('SRF-ASP', 18, 120, 0), ('SRF-ASP', 17, 135, 0);

-- Options (1) and consumables (2) of some products
INSERT INTO TSTKOPSTAN (STKOPSMAMKOD, STKOPSTIP, STKOPSSTKKOD, STKOPSSTKCINS) VALUES
('LVL-XS40', 1, 'OPS-VAKUM', 'Vakumlu Tabla'),
('LVL-XS40', 1, 'OPS-KONV', 'Giriş Konveyörü 2 m'),
('LVL-XS40', 2, 'SRF-ZIM-120', 'Zımpara Bant P120'),
('LVL-XS40', 2, 'SRF-FIRCA', 'Fırça Seti'),
('DBR-DS-2510-MV', 1, 'OPS-TOZ', 'Toz Emme Ünitesi'),
('DBR-DS-2510-MV', 2, 'SRF-ZIM-120', 'Zımpara Bant P120'),
('DBR-DS-2510-MV', 2, 'SRF-ASP', 'Aşındırıcı Disk'),
('LDBR-M1 H2', 1, 'OPS-KONV', 'Giriş Konveyörü 2 m'),
('LDBR-M1 H2', 2, 'SRF-FIRCA', 'Fırça Seti');

-- Feature rows for the headings GetOzellikBaslik picks: XS40, M1 H2, 8010-C-LR, D2510-MV, 300S, 2510-MV
INSERT INTO TSTKGENOZELLIK (STKGENOZBASLIK, STKGENOZELLIK, STKGENDEGER, STKGENOZELLIKEN, STKGENDEGEREN) VALUES
('XS40', 'Çalışma Genişliği', '400 mm', 'Working Width', '400 mm'),
('XS40', 'Sac Kalınlığı', '0,5 - 6 mm', 'Sheet Thickness', '0.5 - 6 mm'),
('XS40', 'Merdane Sayısı', '21', 'Number of Rollers', '21'),
('M1 H2', 'Çalışma Genişliği', '250 mm', 'Working Width', '250 mm'),
('M1 H2', 'Motor Gücü', '2,2 kW', 'Motor Power', '2.2 kW'),
('M1 H2', 'Ağırlık', '180 kg', 'Weight', '180 kg'),
('8010-C-LR', 'Pah Ölçüsü', '0,5 - 10 mm', 'Bevel Size', '0.5 - 10 mm'),
('8010-C-LR', 'Açı', '30° - 60°', 'Angle', '30° - 60°'),
('8010-C-LR', 'Motor Gücü', '4 kW', 'Motor Power', '4 kW'),
('D2510-MV', 'Çalışma Genişliği', '1000 mm', 'Working Width', '1000 mm'),
('D2510-MV', 'İstasyonlar', 'Bant + Döner Fırça', 'Stations', 'Belt + Rotary Brush'),
('D2510-MV', 'Konveyör Hızı', '0,5 - 5 m/dk', 'Conveyor Speed', '0.5 - 5 m/min'),
('300S', 'Çalışma Genişliği', '300 mm', 'Working Width', '300 mm'),
('300S', 'İstasyonlar', 'Tek Bant', 'Stations', 'Single Belt'),
('300S', 'Ağırlık', '450 kg', 'Weight', '450 kg'),
('2510-MV', 'Çalışma Genişliği', '1000 mm', 'Working Width', '1000 mm'),
('2510-MV', 'İstasyonlar', 'Bant + Fırça', 'Stations', 'Belt + Brush'),
('2510-MV', 'Toplam Güç', '22 kW', 'Total Power', '22 kW');

-- Customers (C002 blacklisted) and one prospect
INSERT INTO CARKART (CARKOD, CARUNVAN, CARYETKILI, CARCALFLAG, CARKARALISTEFLAG, CARUYARI, CARMUAFGUN, CARBAKIYE, CAROZKOD2, CARHESAPGUN, CARYAZADRNO, CAROZELKARTNO) VALUES
('C001', 'Anadolu Metal Sanayi A.Ş.', 'Ahmet Yılmaz', 1, 0, '', 30, 12500.50, 'BOLGE1', 30, 1, ''),
('C002', 'Ege Sac İşleme Ltd. Şti.', 'Ayşe Demir', 1, 1, 'Vadesi geçmiş bakiye', 0, -3200, 'BOLGE2', 0, 1, '');
INSERT INTO SATKART (SATKOD, SATUNVAN, SATYETKILI, SATCALFLAG, SATKARALISTEFLAG, SATUYARI, SATMUAFGUN, SATOZKOD2, SATHESAPGUN, SATYAZADRNO) VALUES
('P001', 'Baltic Steel Works GmbH', 'Jonas Berg', 1, 0, '', 45, 'YURTDISI', 45, 1);
INSERT INTO ADRESLER (ADRMODUL, ADRKONU, ADRTIP, ADRKOD1, ADRITEMNO, ADRADRES1, ADRADRES2, ADRADRES3, ADRULKE, ADRIL, ADRILCE, ADRTEL1, ADRTEL2, ADRTEL3, ADREMAIL1) VALUES
(2, 1, 1, 'C001', 1, 'Organize Sanayi Bölgesi 5. Cad.', 'No: 12', '', 'Türkiye', 'Bursa', 'Nilüfer', '0224 411 00 00', '0532 000 00 01', '', 'satinalma@anadolumetal.example'),
(2, 1, 1, 'C002', 1, 'Atatürk Sanayi Sitesi 3. Blok', 'No: 7', '', 'Türkiye', 'İzmir', 'Çiğli', '0232 376 00 00', '', '', 'info@egesac.example'),
(43, 1, 1, 'P001', 1, 'Hafenstraße 21', '', '', 'Almanya', 'Hamburg', '', '+49 40 000000', '', '', 'einkauf@balticsteel.example');

-- Payment and delivery types
INSERT INTO TTANODEME (ODEMEID, ODEMEACIKLAMA) VALUES
(1, 'Peşin'), (2, '%30 Sipariş, %70 Teslimatta'), (3, '60 Gün Vadeli');
INSERT INTO TTANTESLIMAT (TESLIMID, TESLIMATACIKLAMA) VALUES
(1, 'Fabrika Teslim (EXW)'), (2, 'Müşteri Adresine Teslim (DAP)'), (3, 'Limanda Teslim (FOB)');

-- Saved quotes: TEKFISID 1, 2, 3 on a new database (identity order)
INSERT INTO TMACTEKFIS (TEKFISTAR, TEKFISEVRNO, TEKFISTIPI, TEKFISODEMESEKLI, TEKFISTESLIMATSEKLI, TEKFISTESLIMATSURE, TEKFISGARANTISURE, TEKFISGECERLILIKSURE, TEKFISCARTIP, TEKFISCARKOD, TEKFISCARUNVAN, TEKFISYETKILI, TEKFISEPOSTA, TEKFISCARADR1, TEKFISCARADR2, TEKFISCARADR3, TEKFISCARULKE, TEKFISCARIL, TEKFISCARILCE, TEKFISCARTEL, TEKFISCARTEL2, TEKFISCARTEL3, TEKFISSATKOD, TEKFISKONU, TEKFISACIKLAMA, TEKFISNOT, TEKFISOZKOD1, TEKFISOZKOD2, TEKFISOZKOD3, TEKFISDOVKOD, TEKFISDOVKUR, TEKFISSIPREFNO, TEKFISREVFLAG, TEKFISREVTAR, TEKFISILKKULKOD) VALUES
('2026-11-20 10:30:00', 'TKL-2026-001', 0, '%30 Sipariş, %70 Teslimatta', 1, '8 Hafta', '2 Yıl', '30 Gün', 'Kayıtlı', 'C001', 'Anadolu Metal Sanayi A.Ş.', 'Ahmet Yılmaz', 'satinalma@anadolumetal.example', 'Organize Sanayi Bölgesi 5. Cad.', 'No: 12', '', 'Türkiye', 'Bursa', 'Nilüfer', '0224 411 00 00', '0532 000 00 01', '', 'ADMIN', 'Leveltech XS40 Teklifi', 'Fuar görüşmesi', 'Fiyatlara KDV dahil değildir.', 'FUAR', '', '', 'EURO', 36.5, 0, 0, '2026-11-20 10:30:00', 'ADMIN'),
('2026-12-12 15:00:00', 'TKL-2026-002', 1, 'Peşin', 3, '10 Hafta', '1 Yıl', '15 Gün', 'Kayıtsız', 'P001', 'Baltic Steel Works GmbH', 'Jonas Berg', 'einkauf@balticsteel.example', 'Hafenstraße 21', '', '', 'Almanya', 'Hamburg', '', '+49 40 000000', '', '', 'ADMIN', 'Surfacer D2510-MV Offer', '', 'Prices are ex works.', '', '', '', 'USD', 34.2, 0, 1, '2026-12-13 09:00:00', 'ADMIN'),
('2026-12-01 09:15:00', 'TKL-2026-003', 0, '60 Gün Vadeli', 2, '6 Hafta', '2 Yıl', '30 Gün', 'Kayıtlı', 'C002', 'Ege Sac İşleme Ltd. Şti.', 'Ayşe Demir', 'info@egesac.example', 'Atatürk Sanayi Sitesi 3. Blok', 'No: 7', '', 'Türkiye', 'İzmir', 'Çiğli', '0232 376 00 00', '', '', 'ADMIN', 'Bevel Wizard Teklifi', '', '', '', '', '', 'EURO', 36.1, 0, 0, '2026-12-01 09:15:00', 'ADMIN');

INSERT INTO TMACTEKHAR (TEKHARTEKFISID, TEKHARSIRANO, TEKHARSTKTIP, TEKHARSTKKOD, TEKHARSTKCINS, TEKHARSTKMAMKOD, TEKHARMIKTAR, TEKHARFIYAT, TEKHARISKYUZ1, TEKHARTUTAR, TEKHARESFIYAT, TEKHARESISKYUZ1, TEKHARACIKLAMA) VALUES
(1, 1, 0, 'LVL-XS40', 'Leveltech XS40 Kalibrasyon Makinesi', '', 1, 48000, 10, 43200, 48000, 10, ''),
(1, 2, 1, 'OPS-VAKUM', 'Vakumlu Tabla', 'LVL-XS40', 1, 4200, 5, 3990, 4200, 5, ''),
(1, 3, 2, 'SRF-ZIM-120', 'Zımpara Bant P120', 'LVL-XS40', 10, 45, 0, 450, 45, 0, 'Yedek'),
(2, 1, 0, 'DBR-DS-2510-MV', 'Surfacer D2510-MV Çapak Alma Makinesi', '', 1, 92000, 8, 84640, 92000, 8, ''),
(2, 2, 1, 'OPS-TOZ', 'Toz Emme Ünitesi', 'DBR-DS-2510-MV', 1, 6300, 0, 6300, 6300, 0, ''),
(2, 3, 2, 'SRF-ASP', 'Aşındırıcı Disk', 'DBR-DS-2510-MV', 20, 135, 0, 2700, 135, 0, ''),
(3, 1, 0, 'BVL-8010-C-LR', 'Bevel Wizard 8010 Pah Kırma Makinesi', '', 2, 31000, 10, 55800, 31000, 10, '');

-- Activities (module 1003): quote 1 in progress, quote 3 lost, quote 2 has none (Bekliyor)
INSERT INTO TEKAKT (TEKAKTREFNO, TEKAKTSIRANO, TEKAKTMODUL, TEKAKTTAR, TEKAKTDURUMU, TEKAKTTAMAM, TEKAKTNOT, TEKAKTOKMESAJ, TEKAKTHATIRLAT, TEKAKTHATTAR, TEKAKTHATNOT, TEKAKTEKLEYEN, TEKAKTGUNCELLEYEN, TEKAKTEKLEMETAR, TEKAKTGUNCELLEMETAR) VALUES
(1, 1, 1003, '2026-11-21 11:00:00', 'Teklif Verildi', 1, 'Teklif e-posta ile gönderildi.', '', 0, NULL, '', 'ADMIN', 'ADMIN', '2026-11-21 11:00:00', '2026-11-21 11:00:00'),
(1, 2, 1003, '2026-11-28 14:30:00', 'Görüşüldü', 0, 'Müşteri opsiyon fiyatlarını sordu.', '', 1, '2026-12-20 10:00:00', 'Tekrar ara', 'ADMIN', 'ADMIN', '2026-11-28 14:30:00', '2026-11-28 14:30:00'),
(3, 1, 1003, '2026-12-05 16:00:00', 'Kaybedildi', 1, 'Rakip firma tercih edildi.', '', 0, NULL, '', 'ADMIN', 'ADMIN', '2026-12-05 16:00:00', '2026-12-05 16:00:00');
INSERT INTO TEKAKTILG (TEKAKTILGREFNO, TEKAKTILGSIRANO, TEKAKTILGMODUL, TEKAKTILGKOD, TEKAKTILGSATKOD) VALUES
(1, 1, 1003, 'C001', 'ADMIN'),
(1, 2, 1003, 'C001', 'ADMIN'),
(3, 1, 1003, 'C002', 'ADMIN');

-- stand-in tables: Obredex forms
INSERT INTO TDIZAYN (DIZMODUL, DIZADI, DIZSORGU, DIZSATIRLAR) VALUES
(100301, 'Teklif Özeti', 'SELECT TEKFISEVRNO, TEKFISCARUNVAN, TEKHARSTKKOD, TEKHARSTKCINS, TEKHARMIKTAR, TEKHARTUTAR FROM TMACTEKFIS INNER JOIN TMACTEKHAR ON TEKHARTEKFISID=TEKFISID WHERE TEKFISID=@KOD ORDER BY TEKHARSIRANO', '[TEKFISEVRNO] + '' '' + [TEKFISCARUNVAN]|[TEKHARSTKKOD] + '' '' + [TEKHARSTKCINS]|FormatString(''{0:n2} x {1:n2}'', [TEKHARMIKTAR], [TEKHARTUTAR])'),
(100301, 'Kalem Listesi', 'SELECT TEKHARSTKKOD, TEKHARMIKTAR FROM TMACTEKHAR WHERE TEKHARTEKFISID=@KOD ORDER BY TEKHARSIRANO', '[TEKHARSTKKOD] + '' : '' + [TEKHARMIKTAR]');
INSERT INTO TOZELKOD (OZKODMODUL, OZKODNO, OZKOD, OZKODACIKLAMA) VALUES
(1003, 1, 'FUAR', 'Fuar'),
(1003, 1, 'WEB', 'Web Sitesi'),
(1003, 2, 'BAYI', 'Bayi'),
(1003, 2, 'DIREKT', 'Direkt Satış'),
(1003, 3, 'ACIL', 'Acil'),
(1003, 3, 'NORMAL', 'Normal');
INSERT INTO TSIPFISTIP (FISTIPMODUL, FISTIPTUR, FISTIPNO, FISTIPACIKLAMA) VALUES
(2, 1, 1, 'Yurt İçi Satış Siparişi'),
(2, 1, 2, 'Yurt Dışı Satış Siparişi'),
(2, 2, 3, 'Alış Siparişi');

-- stand-in rows: ObredexCommon
-- Users: ADMIN may do everything, SATIS1 may not use print designs, MISAFIR may only list
INSERT INTO TKULDETAY (KULKOD, KULADI, KULYETKIKOD, KULSEVNO) VALUES
('ADMIN', 'Yönetici', 'TAM', 1),
('SATIS1', 'Satış Temsilcisi', 'SATIS', 2),
('MISAFIR', 'Misafir Kullanıcı', 'OKUMA', 3);
INSERT INTO TKULYETKI (YETKIKOD, YETKIGRUP, YETKIADI, YETKIIZIN) VALUES
('TAM', 'ObredexTeklif', 'Eski', 1), ('TAM', 'ObredexTeklif', 'Yazdir', 1), ('TAM', 'ObredexTeklif', 'BasimYetki', 1),
('TAM', 'ObredexTeklif', 'Listele', 1), ('TAM', 'ObredexTeklif', 'TeklifDuzenleme', 1),
('SATIS', 'ObredexTeklif', 'Eski', 1), ('SATIS', 'ObredexTeklif', 'Yazdir', 1), ('SATIS', 'ObredexTeklif', 'BasimYetki', 0),
('SATIS', 'ObredexTeklif', 'Listele', 1), ('SATIS', 'ObredexTeklif', 'TeklifDuzenleme', 1),
('OKUMA', 'ObredexTeklif', 'Listele', 1), ('OKUMA', 'ObredexTeklif', 'Eski', 0);

-- Captions: quote header special codes (module 1003 kinds 3, 6, 7; order header 90/8), stock special codes and descriptions (80/4, 80/5, 1/1, 1/2)
INSERT INTO TBASLIK (BASMODUL, BASTIP, BASSAHA1, BASSAHA2, BASSAHA3, BASSAHA4, BASSAHA5) VALUES
(1003, 3, 'Kaynak', 'Satış Kanalı', 'Öncelik', '', ''),
(1003, 6, 'Kaynak', 'Satış Kanalı', 'Öncelik', '', ''),
(1003, 7, 'Kaynak', 'Satış Kanalı', 'Öncelik', '', ''),
(90, 8, 'Kaynak', 'Satış Kanalı', 'Öncelik', '', ''),
(80, 4, 'Stok Grubu', 'Ürün Ailesi', 'Özel Kod 3', 'Özel Kod 4', 'Özel Kod 5'),
(80, 5, 'Ürün', 'Model', 'Ürün (EN)', 'Model (EN)', 'Açıklama 5'),
(1, 1, 'Stok Grubu', 'Ürün Ailesi', 'Özel Kod 3', 'Özel Kod 4', 'Özel Kod 5'),
(1, 2, 'Ürün', 'Model', 'Ürün (EN)', 'Model (EN)', 'Açıklama 5');

INSERT INTO SATPLASIYER (SATPLSKOD, SATPLSUNVAN) VALUES
('ADMIN', 'Yönetici'), ('SATIS1', 'Satış Temsilcisi');

-- Rates: the later date counts (USD 34.35, EURO 36.30)
INSERT INTO DOVIZKUR (DOVKOD, DOVTAR, DOVSATIS) VALUES
('USD', '2026-12-14 00:00:00', 34.25), ('USD', '2026-12-15 00:00:00', 34.35),
('EURO', '2026-12-14 00:00:00', 36.20), ('EURO', '2026-12-15 00:00:00', 36.30);

INSERT INTO TULKE (ULKEADI) VALUES ('Türkiye'), ('Almanya');
INSERT INTO TIL (ILULKE, ILADI) VALUES
('Türkiye', 'Bursa'), ('Türkiye', 'İzmir'), ('Türkiye', 'İstanbul'), ('Almanya', 'Hamburg'), ('Almanya', 'Berlin');
INSERT INTO TILCE (ILCEIL, ILCEADI) VALUES
('Bursa', 'Nilüfer'), ('Bursa', 'Osmangazi'), ('İzmir', 'Çiğli'), ('İzmir', 'Bornova'), ('İstanbul', 'Tuzla'), ('Hamburg', 'Altona');
