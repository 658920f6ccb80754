-- BUSINESS: the database the program's forms read and write (SQL Server, T-SQL).
-- Run it in a new, empty database, for instance with the SQL Server stand-in's script mode.
-- Name prefixes give the types: n integer, l amount (money) or quantity (decimal),
-- s varchar, dte datetime, b bit. Columns are those the forms name; keys the program never
-- sets are IDENTITY columns.

-- The user types of frm_Main's CREATE TABLE statements.
CREATE TYPE [varcharUzun] FROM varchar(255) NULL
CREATE TYPE [tutar] FROM money NULL
GO

-- tbStokEkOzellik and tbStokYazdir are not created here: frm_Main creates them itself on
-- every start (nKayitID int IDENTITY, nStokID int, sAciklama varcharUzun, lFiyat tutar, resp.
-- sPrinter and sFile varcharUzun, and the date and user columns).

-- Users, permissions and parameters

CREATE TABLE [APERSONEL] (
	[IND] int IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	[PERSONELADI] varchar(50) NULL,
	[SIFRE] varchar(50) NULL,
	[sSaticiRumuzu] varchar(20) NULL DEFAULT (''),
	[sFiyat1] varchar(10) NULL DEFAULT (''),
	[sFiyat2] varchar(10) NULL DEFAULT (''),
	[sFiyat3] varchar(10) NULL DEFAULT (''),
	[sFiyat4] varchar(10) NULL DEFAULT (''),
	[sAktifFiyatTipi] varchar(10) NULL DEFAULT (''),
	[sFiyatA] varchar(10) NULL DEFAULT (''),
	[sFiyatM] varchar(10) NULL DEFAULT (''),
	[sAltFiyatTipi] varchar(10) NULL DEFAULT ('')
)

CREATE TABLE [aEmirForms] (
	[Modul] varchar(50) NULL,
	[Form] varchar(100) NULL,
	[Aciklama] varchar(255) NULL,
	[DefaultYetki] int NULL
)

CREATE TABLE [aPersonelYetki] (
	[PersonelNo] int NULL,
	[Form] varchar(100) NULL,
	[Yetki] bit NULL
)

-- frm_Main reads it with SELECT *; no column of it is read by name.
CREATE TABLE [tbParamGenel] (
	[nParamID] int NOT NULL
)

CREATE TABLE [tbParamCari] (
	[sSinifTipi01] varchar(30) NULL,
	[sSinifTipi02] varchar(30) NULL,
	[sSinifTipi03] varchar(30) NULL,
	[sSinifTipi04] varchar(30) NULL,
	[sSinifTipi05] varchar(30) NULL
)

CREATE TABLE [tbParamStok] (
	[sSinifTipi01] varchar(30) NULL,
	[sSinifTipi02] varchar(30) NULL,
	[sSinifTipi03] varchar(30) NULL,
	[sSinifTipi04] varchar(30) NULL,
	[sSinifTipi05] varchar(30) NULL,
	[sSinifTipi06] varchar(30) NULL,
	[sSinifTipi07] varchar(30) NULL,
	[sSinifTipi08] varchar(30) NULL,
	[sSinifTipi09] varchar(30) NULL,
	[sSinifTipi10] varchar(30) NULL,
	[sSinifTipi11] varchar(30) NULL,
	[sSinifTipi12] varchar(30) NULL,
	[sSinifTipi13] varchar(30) NULL,
	[sSinifTipi14] varchar(30) NULL,
	[sSinifTipi15] varchar(30) NULL
)

-- Lookups

CREATE TABLE [tbDepo] (
	[sDepo] varchar(10) NULL,
	[sAciklama] varchar(60) NULL
)

CREATE TABLE [tbSatici] (
	[sSaticiRumuzu] varchar(20) NULL,
	[sAdi] varchar(30) NULL,
	[sSoyadi] varchar(30) NULL,
	[bAktif] bit NULL
)

CREATE TABLE [tbIl] (
	[sIl] varchar(30) NULL
)

CREATE TABLE [tbUlke] (
	[sUlke] varchar(30) NULL
)

CREATE TABLE [tbFiyatTipi] (
	[sFiyatTipi] varchar(10) NULL,
	[sAciklama] varchar(60) NULL,
	[nAST] int NULL
)

CREATE TABLE [tbDovizCinsi] (
	[sDovizCinsi] varchar(10) NULL,
	[sAciklama] varchar(60) NULL
)

CREATE TABLE [tbHareketTipi] (
	[sHareketTipi] varchar(10) NULL,
	[sAciklama] varchar(60) NULL
)

CREATE TABLE [tbFisTipi] (
	[sFisTipi] char(3) NULL
)

CREATE TABLE [tbBirimCinsi] (
	[sBirimCinsi] varchar(10) NULL,
	[sAciklama] varchar(60) NULL
)

CREATE TABLE [tbKdv] (
	[sKdvTipi] varchar(10) NULL,
	[nKdvOrani] int NULL
)

CREATE TABLE [tbAsorti] (
	[sAsortiTipi] varchar(10) NULL,
	[sAciklama] varchar(60) NULL
)

CREATE TABLE [tbStokTipi] (
	[nStokTipi] int NULL,
	[sAciklama] varchar(60) NULL
)

CREATE TABLE [tbFiyatlandirma] (
	[nFiyatlandirma] int NULL,
	[sAciklama] varchar(60) NULL
)

CREATE TABLE [tbOTV] (
	[sOTVTipi] varchar(10) NULL
)

CREATE TABLE [tbRenk] (
	[sRenk] varchar(10) NULL,
	[sRenkAdi] varchar(60) NULL
)

-- Stock

CREATE TABLE [tbStok] (
	[nStokID] int IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	[sKodu] varchar(30) NULL,
	[sModel] varchar(30) NULL,
	[sAciklama] varchar(60) NULL,
	[sKisaAdi] varchar(60) NULL,
	[sOzelNot] varchar(60) NULL,
	[nStokTipi] int NULL,
	[sBedenTipi] varchar(10) NULL,
	[sKavalaTipi] varchar(10) NULL,
	[sRenk] varchar(10) NULL,
	[sBeden] varchar(10) NULL,
	[sKavala] varchar(10) NULL,
	[sBirimCinsi1] varchar(10) NULL,
	[sBirimCinsi2] varchar(10) NULL,
	[nIskontoYuzdesi] decimal(18, 4) NULL,
	[sKdvTipi] varchar(10) NULL,
	[nTeminSuresi] int NULL,
	[lAsgariMiktar] decimal(18, 4) NULL,
	[lAzamiMiktar] decimal(18, 4) NULL,
	[nFiyatlandirma] int NULL,
	[sKullaniciAdi] varchar(30) NULL,
	[dteKayitTarihi] datetime NULL,
	[bEksiyeDusulebilirmi] bit NULL,
	[sDefaultAsortiTipi] varchar(10) NULL,
	[bEksideUyarsinmi] bit NULL,
	[bOTVVar] bit NULL,
	[sOTVTipi] varchar(10) NULL,
	[nIskontoYuzdesiAV] decimal(18, 4) NULL,
	[bEk1] bit NULL,
	[nEk2] int NULL,
	[nEn] decimal(18, 4) NULL,
	[nBoy] decimal(18, 4) NULL,
	[nYukseklik] decimal(18, 4) NULL,
	[nAgirlik] decimal(18, 4) NULL
)

-- Filled positionally (INSERT ... SELECT nStokID, sFiyatTipi, lFiyat, dteFiyatTespitTarihi,
-- user, GETDATE()), so the column order matters.
CREATE TABLE [tbStokFiyati] (
	[nStokID] int NULL,
	[sFiyatTipi] varchar(10) NULL,
	[lFiyat] money NULL,
	[dteFiyatTespitTarihi] datetime NULL,
	[sKullaniciAdi] varchar(30) NULL,
	[dteKayitTarihi] datetime NULL
)

CREATE TABLE [tbStokBarkodu] (
	[nStokID] int NULL,
	[sBarkod] varchar(30) NULL,
	[nKisim] int NULL,
	[nFirmaID] int NULL,
	[sKarsiStokKodu] varchar(30) NULL,
	[sKarsiStokAciklama] varchar(60) NULL
)

-- Filled positionally (nStokID, then the fifteen class codes).
CREATE TABLE [tbStokSinifi] (
	[nStokID] int NULL,
	[sSinifKodu1] varchar(20) NULL,
	[sSinifKodu2] varchar(20) NULL,
	[sSinifKodu3] varchar(20) NULL,
	[sSinifKodu4] varchar(20) NULL,
	[sSinifKodu5] varchar(20) NULL,
	[sSinifKodu6] varchar(20) NULL,
	[sSinifKodu7] varchar(20) NULL,
	[sSinifKodu8] varchar(20) NULL,
	[sSinifKodu9] varchar(20) NULL,
	[sSinifKodu10] varchar(20) NULL,
	[sSinifKodu11] varchar(20) NULL,
	[sSinifKodu12] varchar(20) NULL,
	[sSinifKodu13] varchar(20) NULL,
	[sSinifKodu14] varchar(20) NULL,
	[sSinifKodu15] varchar(20) NULL
)

CREATE TABLE [tbSSinif1] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbSSinif2] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbSSinif3] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbSSinif4] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbSSinif5] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbSSinif6] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbSSinif7] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbSSinif8] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbSSinif9] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbSSinif10] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbSSinif11] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbSSinif12] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbSSinif13] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbSSinif14] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbSSinif15] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)

-- Filled positionally (nStokID, then the ten descriptions).
CREATE TABLE [tbStokAciklama] (
	[nStokID] int NULL,
	[sAciklama1] varchar(60) NULL,
	[sAciklama2] varchar(60) NULL,
	[sAciklama3] varchar(60) NULL,
	[sAciklama4] varchar(60) NULL,
	[sAciklama5] varchar(60) NULL,
	[sAciklama6] varchar(60) NULL,
	[sAciklama7] varchar(60) NULL,
	[sAciklama8] varchar(60) NULL,
	[sAciklama9] varchar(60) NULL,
	[sAciklama10] varchar(60) NULL
)

-- Filled positionally, in this column order.
CREATE TABLE [tbStokMuhasebeEntegrasyon] (
	[nStokID] int NULL,
	[sSubeMagaza] varchar(10) NULL,
	[nSubeMagazaHesapTipi] int NULL,
	[sHareketTipi] varchar(10) NULL,
	[nHesapID] int NULL
)

CREATE TABLE [tbStokUzunNot] (
	[sModel] varchar(30) NULL,
	[sUzunNot] varchar(4000) NULL,
	[sSonKullaniciAdi] varchar(30) NULL,
	[dteSonUpdateTarihi] datetime NULL
)

CREATE TABLE [tbStokResim] (
	[sModel] varchar(30) NULL
)

CREATE TABLE [tbStokBirimCevrimi] (
	[nStokID] int NULL,
	[sBirimCinsi] varchar(10) NULL,
	[lOran] decimal(18, 4) NULL
)

CREATE TABLE [tbStokOdemePlani] (
	[nStokID] int NULL
)

CREATE TABLE [tbStokSayim] (
	[nStokID] int NULL
)

CREATE TABLE [tbStokDil] (
	[nStokID] int NULL
)

CREATE TABLE [tbStokAsgariAzami] (
	[nStokID] int NULL,
	[sDepo] varchar(10) NULL,
	[lAsgariMiktar] decimal(18, 4) NULL,
	[lAzamiMiktar] decimal(18, 4) NULL,
	[bBulunmasin] bit NULL
)

CREATE TABLE [tbKoliDagilimi] (
	[sKoliKodu] varchar(30) NULL,
	[nStokID] int NULL,
	[sBirimCinsi] varchar(10) NULL,
	[lBirimMiktar] decimal(18, 4) NULL,
	[lMiktar] decimal(18, 4) NULL
)

CREATE TABLE [tbStokIade] (
	[nStokIadeID] int IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	[nFirmaID] int NULL,
	[nStokID] int NULL,
	[sDepo] varchar(10) NULL,
	[lMiktar] decimal(18, 4) NULL,
	[sAciklama] varchar(60) NULL,
	[nStokIslemID] int NULL,
	[bIadeEdildi] bit NULL,
	[dteIadeEdilecek] datetime NULL,
	[dteIadeEdilen] datetime NULL,
	[sKullaniciAdi] varchar(30) NULL,
	[dteKayitTarihi] datetime NULL,
	[sSonKullaniciAdi] varchar(30) NULL,
	[dteUpdateTarihi] datetime NULL
)

-- Stock slips (sFisTipi is a fixed three-character code such as 'FS ' or 'CG ')

CREATE TABLE [tbStokFisiMaster] (
	[nStokFisiID] int IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	[sFisTipi] char(3) NULL,
	[nGirisCikis] int NULL,
	[nFirmaID] int NULL,
	[lTransferFisiID] decimal(18, 0) NULL,
	[dteFisTarihi] datetime NULL,
	[dteKayitTarihi] datetime NULL,
	[lFisNo] decimal(18, 0) NULL,
	[lToplamMiktar] decimal(18, 4) NULL,
	[lNetTutar] money NULL,
	[lMalBedeli] money NULL,
	[lMalIskontoTutari] money NULL,
	[lDipIskontoTutari1] money NULL,
	[lDipIskontoTutari2] money NULL,
	[lDipIskontoTutari3] money NULL,
	[lKdv1] money NULL,
	[lKdv2] money NULL,
	[lKdv3] money NULL,
	[lKdv4] money NULL,
	[lKdv5] money NULL,
	[lKdvMatrahi1] money NULL,
	[lKdvMatrahi2] money NULL,
	[lKdvMatrahi3] money NULL,
	[lKdvMatrahi4] money NULL,
	[lKdvMatrahi5] money NULL,
	[lEkmaliyet1] money NULL,
	[lEkmaliyet2] money NULL,
	[lEkmaliyet3] money NULL,
	[lTevkifatKdv] money NULL,
	[lTevkifatKdvMatrahi] money NULL,
	[lOTV2] money NULL,
	[lOTVMatrahi2] money NULL,
	[sDepo] varchar(10) NULL,
	[sTransferDepo] varchar(10) NULL,
	[sHareketTipi] varchar(10) NULL,
	[sKullaniciAdi] varchar(30) NULL,
	[bFaturayaDonustumu] bit NULL,
	[bPesinmi] bit NULL,
	[bMuhasebeyeIslendimi] bit NULL,
	[bFisTamamlandimi] bit NULL,
	[bHizmetFaturasimi] bit NULL,
	[bKilitli] bit NULL
)

CREATE TABLE [tbStokFisiAciklamasi] (
	[nStokFisiID] int NULL,
	[sAciklama1] varchar(60) NULL,
	[sAciklama2] varchar(60) NULL,
	[sAciklama3] varchar(60) NULL,
	[sAciklama4] varchar(60) NULL,
	[sAciklama5] varchar(60) NULL
)

-- sAciklama holds the discount text read with SUBSTRING at positions 6, 17, 28 and 39.
CREATE TABLE [tbStokFisiDetayi] (
	[nIslemID] int IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	[nStokFisiID] int NULL,
	[nAlisverisID] int NULL,
	[nSiparisID] int NULL,
	[nStokID] int NULL,
	[nFirmaID] int NULL,
	[sFisTipi] char(3) NULL,
	[nGirisCikis] int NULL,
	[lFisNo] decimal(18, 0) NULL,
	[dteFisTarihi] datetime NULL,
	[dteIslemTarihi] datetime NULL,
	[dteKayitTarihi] datetime NULL,
	[sDepo] varchar(10) NULL,
	[sSaticiRumuzu] varchar(20) NULL,
	[lGirisMiktar1] decimal(18, 4) NULL,
	[lGirisMiktar2] decimal(18, 4) NULL,
	[lCikisMiktar1] decimal(18, 4) NULL,
	[lCikisMiktar2] decimal(18, 4) NULL,
	[lGirisFiyat] money NULL,
	[lBrutFiyat] money NULL,
	[lIskontoTutari] money NULL,
	[nKdvOrani] int NULL,
	[sAciklama] varchar(60) NULL
)
GO

-- The index hints WITH (INDEX (tbStokFisiDetayi_index8)) and (tbStokFisiDetayi_index12) in
-- frm_Stok_Kart and frm_Stok_Envanter need these indexes to exist.
CREATE INDEX [tbStokFisiDetayi_index8] ON [tbStokFisiDetayi] ([nStokID])
CREATE INDEX [tbStokFisiDetayi_index12] ON [tbStokFisiDetayi] ([nSiparisID])
GO

CREATE TABLE [tbSiparis] (
	[nSiparisID] int IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	[nFirmaID] int NULL,
	[nStokID] int NULL,
	[sDepo] varchar(10) NULL,
	[nSiparisTipi] int NULL,
	[lMiktari] decimal(18, 4) NULL,
	[bKapandimi] bit NULL,
	[lSiparisNo] decimal(18, 0) NULL,
	[dteSiparisTarihi] datetime NULL,
	[sSiparisiAlan] varchar(60) NULL
)

-- Firms (current accounts)

CREATE TABLE [tbHesapPlani] (
	[nHesapID] int IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	[sKodu] varchar(30) NULL,
	[sAciklama] varchar(100) NULL,
	[sAlterneAciklama] varchar(100) NULL,
	[lBilancoSatiri] decimal(18, 0) NULL,
	[sAktifPasif] varchar(10) NULL,
	[lKarZararSatiri] decimal(18, 0) NULL,
	[sKarZararGelirGider] varchar(10) NULL,
	[sMasrafYontemi] varchar(10) NULL,
	[bMiktarVar] bit NULL,
	[sKullaniciAdi] varchar(30) NULL,
	[dteKayitTarihi] datetime NULL
)

CREATE TABLE [tbFirma] (
	[nFirmaID] int IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	[sKodu] varchar(30) NULL,
	[sAciklama] varchar(100) NULL,
	[nOzelIskontosu] decimal(18, 4) NULL,
	[nOzelIskontosu2] decimal(18, 4) NULL,
	[nOzelIskontosu3] decimal(18, 4) NULL,
	[nOzelIskontosu4] decimal(18, 4) NULL,
	[lKrediLimiti] money NULL,
	[dteMutabakatTarihi] datetime NULL,
	[nVadeGun] int NULL,
	[sHitap] varchar(60) NULL,
	[sAdres1] varchar(100) NULL,
	[sAdres2] varchar(100) NULL,
	[sSemt] varchar(30) NULL,
	[sIl] varchar(30) NULL,
	[sUlke] varchar(30) NULL,
	[sPostaKodu] varchar(10) NULL,
	[sVergiDairesi] varchar(30) NULL,
	[sVergiNo] varchar(20) NULL,
	[nHesapID] int NULL,
	[sOzelNot] varchar(255) NULL,
	[sKullaniciAdi] varchar(30) NULL,
	[dteKayitTarihi] datetime NULL,
	[sFiyatTipi] varchar(10) NULL,
	[sSaticiRumuzu] varchar(20) NULL,
	[bAktif] bit NULL,
	[bSatisYapilamaz] bit NULL,
	[bTahsilatYapilamaz] bit NULL,
	[sDovizCinsi] varchar(10) NULL,
	[nEnlem] decimal(18, 8) NULL,
	[nBoylam] decimal(18, 8) NULL,
	[nZiyaret] int NULL,
	[nPeriyod] int NULL,
	[sDepo] varchar(10) NULL
)

CREATE TABLE [tbFirmaAciklamasi] (
	[nFirmaID] int NULL,
	[sAciklama1] varchar(60) NULL,
	[sAciklama2] varchar(60) NULL,
	[sAciklama3] varchar(60) NULL,
	[sAciklama4] varchar(60) NULL,
	[sAciklama5] varchar(60) NULL
)

CREATE TABLE [tbFirmaSinifi] (
	[nFirmaID] int NULL,
	[sSinifKodu1] varchar(20) NULL,
	[sSinifKodu2] varchar(20) NULL,
	[sSinifKodu3] varchar(20) NULL,
	[sSinifKodu4] varchar(20) NULL,
	[sSinifKodu5] varchar(20) NULL
)

CREATE TABLE [tbFSinif1] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbFSinif2] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbFSinif3] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbFSinif4] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)
CREATE TABLE [tbFSinif5] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL)

CREATE TABLE [tbFirmaYetkilisi] (
	[nFirmaID] int NULL
)

CREATE TABLE [tbFirmaIletisimi] (
	[nFirmaID] int NULL
)

CREATE TABLE [tbFirmaHareketi] (
	[nFirmaID] int NULL,
	[sHareketTipi] varchar(10) NULL,
	[lBorcTutar] money NULL,
	[lAlacakTutar] money NULL,
	[dteValorTarihi] datetime NULL
)

CREATE TABLE [tbFirmaBordroMaster] (
	[nBordroID] int IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	[dteBordroTarihi] datetime NULL,
	[lBordroNo] decimal(18, 0) NULL,
	[sFisTipi] char(3) NULL,
	[nGirisCikis] int NULL,
	[sSaticiRumuzu] varchar(20) NULL,
	[nFirmaID] int NULL,
	[sAciklama1] varchar(60) NULL,
	[sAciklama2] varchar(60) NULL,
	[sAciklama3] varchar(60) NULL,
	[sAciklama4] varchar(60) NULL,
	[sAciklama5] varchar(60) NULL,
	[sKullanici] varchar(30) NULL,
	[dteKayitTarihi] datetime NULL,
	[bKilitli] bit NULL
)

CREATE TABLE [tbFirmaBordroDetay] (
	[nBordroID] int NULL,
	[lBorcTutar] money NULL,
	[lAlacakTutar] money NULL
)

-- Retail: customers and their purchases

CREATE TABLE [tbMusteri] (
	[nMusteriID] int IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	[lKodu] decimal(18, 0) NULL,
	[sMagaza] varchar(10) NULL,
	[sAdi] varchar(30) NULL,
	[sSoyadi] varchar(30) NULL,
	[nCinsiyet] int NULL,
	[lAylikGelir] money NULL,
	[dteKartAcilisTarihi] datetime NULL,
	[nIskontoPesin] decimal(18, 4) NULL,
	[nIskontoKredili] decimal(18, 4) NULL,
	[sUnvan] varchar(30) NULL,
	[sVergiDairesi] varchar(30) NULL,
	[sVergiNo] varchar(20) NULL,
	[bYazismaEvAdresinemi] bit NULL,
	[sEmail] varchar(60) NULL,
	[sIsYeriAdi] varchar(60) NULL,
	[sIsAdresi1] varchar(60) NULL,
	[sIsAdresi2] varchar(60) NULL,
	[sIsSemt] varchar(30) NULL,
	[sIsIl] varchar(30) NULL,
	[sIsPostaKodu] varchar(10) NULL,
	[sIsTelefonu] varchar(20) NULL,
	[sEvAdresi1] varchar(60) NULL,
	[sEvAdresi2] varchar(60) NULL,
	[sEvSemt] varchar(30) NULL,
	[sEvPostaKodu] varchar(10) NULL,
	[sEvIl] varchar(30) NULL,
	[sEvTelefonu] varchar(20) NULL,
	[sGSM] varchar(20) NULL,
	[sFax] varchar(20) NULL,
	[sSigortaNo] varchar(20) NULL,
	[bEvlimi] bit NULL,
	[dteEvlilikTarihi] datetime NULL,
	[dteDogumTarihi] datetime NULL,
	[sDogumYeri] varchar(30) NULL,
	[sEhliyetNo] varchar(20) NULL,
	[sKanGrubu] varchar(10) NULL,
	[dteKayitTarihi] datetime NULL,
	[sAciklama1] varchar(60) NULL,
	[sAciklama2] varchar(60) NULL,
	[sAciklama3] varchar(60) NULL,
	[sAciklama4] varchar(60) NULL,
	[sAciklama5] varchar(60) NULL
)

CREATE TABLE [tbMusteriSinifi] (
	[nMusteriID] int NULL,
	[sSinifKodu1] varchar(20) NULL,
	[sSinifKodu2] varchar(20) NULL,
	[sSinifKodu3] varchar(20) NULL,
	[sSinifKodu4] varchar(20) NULL,
	[sSinifKodu5] varchar(20) NULL,
	[sSinifKodu6] varchar(20) NULL,
	[sSinifKodu7] varchar(20) NULL,
	[sSinifKodu8] varchar(20) NULL,
	[sSinifKodu9] varchar(20) NULL,
	[sSinifKodu10] varchar(20) NULL
)

CREATE TABLE [tbMSinif1] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL, [bSatisYapilamaz] bit NULL)
CREATE TABLE [tbMSinif2] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL, [bSatisYapilamaz] bit NULL)
CREATE TABLE [tbMSinif3] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL, [bSatisYapilamaz] bit NULL)
CREATE TABLE [tbMSinif4] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL, [bSatisYapilamaz] bit NULL)
CREATE TABLE [tbMSinif5] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL, [bSatisYapilamaz] bit NULL)
CREATE TABLE [tbMSinif6] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL, [bSatisYapilamaz] bit NULL)
CREATE TABLE [tbMSinif7] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL, [bSatisYapilamaz] bit NULL)
CREATE TABLE [tbMSinif8] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL, [bSatisYapilamaz] bit NULL)
CREATE TABLE [tbMSinif9] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL, [bSatisYapilamaz] bit NULL)
CREATE TABLE [tbMSinif10] ([sSinifKodu] varchar(20) NULL, [sAciklama] varchar(60) NULL, [bSatisYapilamaz] bit NULL)

CREATE TABLE [tbMusteriKarti] (
	[nMusteriID] int NULL,
	[nKartNo] int NULL,
	[dteKayitTarihi] datetime NULL
)

-- The two guarantor tables are read together with SELECT * ... UNION ALL SELECT *, so they
-- keep the same columns in the same order.
CREATE TABLE [tbMusteriKefil1] (
	[nMusteriID] int NULL,
	[sAdi] varchar(30) NULL,
	[sSoyadi] varchar(30) NULL
)

CREATE TABLE [tbMusteriKefil2] (
	[nMusteriID] int NULL,
	[sAdi] varchar(30) NULL,
	[sSoyadi] varchar(30) NULL
)

CREATE TABLE [tbAlisVeris] (
	[nAlisVerisID] int IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	[nMusteriID] int NULL,
	[lFaturaNo] decimal(18, 0) NULL,
	[dteFaturaTarihi] datetime NULL,
	[dteKayitTarihi] datetime NULL,
	[sFisTipi] char(3) NULL,
	[sMagaza] varchar(10) NULL,
	[sKasiyerRumuzu] varchar(20) NULL,
	[nKasaNo] int NULL,
	[nGirisCikis] int NULL,
	[lToplamMiktar] decimal(18, 4) NULL,
	[lNetTutar] money NULL,
	[lVadeFarki] money NULL,
	[sYaziIle] varchar(255) NULL,
	[sAlisVerisYapanAdi] varchar(30) NULL,
	[sAlisVerisYapanSoyadi] varchar(30) NULL,
	[lMalIskontoTutari] money NULL,
	[nDipIskontoYuzdesi] decimal(18, 4) NULL,
	[lDipIskontoTutari] money NULL,
	[lPesinat] money NULL
)

CREATE TABLE [tbAlisVerisAdres] (
	[nAlisVerisID] int NULL,
	[sAciklama] varchar(60) NULL,
	[sAdres1] varchar(100) NULL,
	[sAdres2] varchar(100) NULL,
	[sSemt] varchar(30) NULL,
	[sIl] varchar(30) NULL,
	[sUlke] varchar(30) NULL,
	[sPostaKodu] varchar(10) NULL,
	[sVergiDairesi] varchar(30) NULL,
	[sVergiNo] varchar(20) NULL
)

-- bEkAlan1 is a quantity (lGCMiktar - bEkAlan1) and bEkAlan2 holds a tbStokFisiDetayi.nIslemID
-- as text ('' when none), whatever their prefix says.
CREATE TABLE [tbAlisverisSiparis] (
	[nAlisverisID] int NULL,
	[nStokID] int NULL,
	[nGirisCikis] int NULL,
	[lGCMiktar] decimal(18, 4) NULL,
	[bEkAlan1] decimal(18, 4) NULL,
	[bEkAlan2] varchar(20) NULL,
	[lBrutFiyat] money NULL,
	[lBrutTutar] money NULL,
	[lIskontoTutari] money NULL,
	[sMagazaKodu] varchar(10) NULL,
	[sSaticiRumuzu] varchar(20) NULL,
	[dteTeslimEdilecek] datetime NULL,
	[dteOnayTarihi] datetime NULL,
	[dteTeslimEdilen] datetime NULL
)

CREATE TABLE [tbAVHediyeCeki] (
	[nAlisVerisID] int NULL,
	[sHediyeCekiTipi] varchar(10) NULL,
	[lTutar] money NULL
)

CREATE TABLE [tbOdeme] (
	[nAlisverisID] int NULL,
	[nOdemeKodu] int NULL,
	[lOdemeTutar] money NULL
)

CREATE TABLE [tbTaksit] (
	[nAlisVerisID] int NULL,
	[lTutari] money NULL
)
GO

-- The rows without which nothing runs: the parameter rows the forms read, the user that
-- frm_Login offers by default (password 1234) and the rights yetki_kontrol asks for.

INSERT INTO [tbParamGenel] ([nParamID]) VALUES (1)

INSERT INTO [tbParamCari] ([sSinifTipi01], [sSinifTipi02], [sSinifTipi03], [sSinifTipi04], [sSinifTipi05])
VALUES ('Sinif 1', 'Sinif 2', 'Sinif 3', 'Sinif 4', 'Sinif 5')

INSERT INTO [tbParamStok] ([sSinifTipi01], [sSinifTipi02], [sSinifTipi03], [sSinifTipi04], [sSinifTipi05],
	[sSinifTipi06], [sSinifTipi07], [sSinifTipi08], [sSinifTipi09], [sSinifTipi10],
	[sSinifTipi11], [sSinifTipi12], [sSinifTipi13], [sSinifTipi14], [sSinifTipi15])
VALUES ('Sinif 1', 'Sinif 2', 'Sinif 3', 'Sinif 4', 'Sinif 5',
	'Sinif 6', 'Sinif 7', 'Sinif 8', 'Sinif 9', 'Sinif 10',
	'Sinif 11', 'Sinif 12', 'Sinif 13', 'Sinif 14', 'Sinif 15')

INSERT INTO [APERSONEL] ([PERSONELADI], [SIFRE], [sSaticiRumuzu], [sFiyat1], [sFiyat2], [sFiyat3], [sFiyat4],
	[sAktifFiyatTipi], [sFiyatA], [sFiyatM], [sAltFiyatTipi])
VALUES ('Admin', '1234', '', '', '', '', '', '', '', '', '')

-- The forms whose opening is checked (by the name the callers pass), with Admin's right to each.
INSERT INTO [aEmirForms] ([Modul], [Form], [Aciklama], [DefaultYetki]) VALUES ('Genel', 'frm_firma_liste', 'frm_firma_liste', 0)
INSERT INTO [aEmirForms] ([Modul], [Form], [Aciklama], [DefaultYetki]) VALUES ('Genel', 'frm_Fatura_Liste', 'frm_Fatura_Liste', 0)
INSERT INTO [aEmirForms] ([Modul], [Form], [Aciklama], [DefaultYetki]) VALUES ('Genel', 'frm_tbNakitKasa', 'frm_tbNakitKasa', 0)
INSERT INTO [aEmirForms] ([Modul], [Form], [Aciklama], [DefaultYetki]) VALUES ('Genel', 'frm_tbSiparis_Liste', 'frm_tbSiparis_Liste', 0)
INSERT INTO [aEmirForms] ([Modul], [Form], [Aciklama], [DefaultYetki]) VALUES ('Genel', 'frm_Paket_liste', 'frm_Paket_liste', 0)
INSERT INTO [aEmirForms] ([Modul], [Form], [Aciklama], [DefaultYetki]) VALUES ('Genel', 'frm_tbStokIade', 'frm_tbStokIade', 0)
INSERT INTO [aEmirForms] ([Modul], [Form], [Aciklama], [DefaultYetki]) VALUES ('Genel', 'frm_Stok_Kart', 'frm_Stok_Kart', 0)
INSERT INTO [aEmirForms] ([Modul], [Form], [Aciklama], [DefaultYetki]) VALUES ('Genel', 'frm_Stok_Fiyatlandir', 'frm_Stok_Fiyatlandir', 0)
INSERT INTO [aEmirForms] ([Modul], [Form], [Aciklama], [DefaultYetki]) VALUES ('Genel', 'frm_musteri_kart_kisa', 'frm_musteri_kart_kisa', 0)

INSERT INTO [aPersonelYetki] ([PersonelNo], [Form], [Yetki])
SELECT [APERSONEL].[IND], [aEmirForms].[Form], 1 FROM [APERSONEL], [aEmirForms] WHERE [APERSONEL].[PERSONELADI] = 'Admin'
GO

-- frm_Cari_Kart opens a new firm card on firm 0 (dataload(0)) and saves it under the code typed
-- in: firm 0 holds a new card's starting values.
SET IDENTITY_INSERT [tbFirma] ON
INSERT INTO [tbFirma] ([nFirmaID], [sKodu], [sAciklama], [nOzelIskontosu], [nOzelIskontosu2], [nOzelIskontosu3], [nOzelIskontosu4],
	[lKrediLimiti], [dteMutabakatTarihi], [nVadeGun], [sHitap], [sAdres1], [sAdres2], [sSemt], [sIl], [sUlke], [sPostaKodu],
	[sVergiDairesi], [sVergiNo], [nHesapID], [sOzelNot], [sKullaniciAdi], [dteKayitTarihi], [sFiyatTipi], [sSaticiRumuzu],
	[bAktif], [bSatisYapilamaz], [bTahsilatYapilamaz], [sDovizCinsi], [nEnlem], [nBoylam], [nZiyaret], [nPeriyod], [sDepo])
VALUES (0, '', '', 0, 0, 0, 0, 0, '19000101', 0, '', '', '', '', '', '', '', '', '', 0, '', '', '19000101', '', '', 1, 0, 0, '', 0, 0, 0, 0, '')
SET IDENTITY_INSERT [tbFirma] OFF
GO

-- The lookup rows of the codes the screens write for a new stock or customer: frm_Stok_Kart's
-- Load selects the first row of its lists, frm_Stok_Karti saves '' and 0 codes, frm_Musteri_Kart
-- '' classes and frm_Kasiyer customer 0 for a sale to no customer, which the lists inner-join.
INSERT INTO [tbBirimCinsi] ([sBirimCinsi], [sAciklama]) VALUES ('', '')
INSERT INTO [tbKdv] ([sKdvTipi], [nKdvOrani]) VALUES ('', 0)
INSERT INTO [tbAsorti] ([sAsortiTipi], [sAciklama]) VALUES ('', '')
INSERT INTO [tbStokTipi] ([nStokTipi], [sAciklama]) VALUES (0, '')
INSERT INTO [tbFiyatlandirma] ([nFiyatlandirma], [sAciklama]) VALUES (0, '')
INSERT INTO [tbRenk] ([sRenk], [sRenkAdi]) VALUES ('', '')
INSERT INTO [tbMSinif1] ([sSinifKodu], [sAciklama], [bSatisYapilamaz]) VALUES ('', '', 0)
INSERT INTO [tbMSinif2] ([sSinifKodu], [sAciklama], [bSatisYapilamaz]) VALUES ('', '', 0)
INSERT INTO [tbMSinif3] ([sSinifKodu], [sAciklama], [bSatisYapilamaz]) VALUES ('', '', 0)
INSERT INTO [tbMSinif4] ([sSinifKodu], [sAciklama], [bSatisYapilamaz]) VALUES ('', '', 0)
INSERT INTO [tbMSinif5] ([sSinifKodu], [sAciklama], [bSatisYapilamaz]) VALUES ('', '', 0)
SET IDENTITY_INSERT [tbMusteri] ON
INSERT INTO [tbMusteri] ([nMusteriID], [lKodu], [sAdi], [sSoyadi]) VALUES (0, 0, '', '')
SET IDENTITY_INSERT [tbMusteri] OFF
GO

-- frm_Cari_Iletisim shows a firm's people and its phone numbers and addresses.
ALTER TABLE [tbFirmaYetkilisi] ADD [sAdi] varchar(30) NULL, [sSoyadi] varchar(30) NULL, [sGorevi] varchar(30) NULL
ALTER TABLE [tbFirmaIletisimi] ADD [sIletisimAraci] varchar(20) NULL, [sAdresNumara] varchar(100) NULL
GO

-- The movement types frm_Fatura gives the documents it saves (its type code without the blank):
-- frm_Fatura_Liste lists only documents whose sHareketTipi is in tbHareketTipi.
INSERT INTO [tbHareketTipi] ([sHareketTipi], [sAciklama]) VALUES ('FA', 'Alış Faturası')
INSERT INTO [tbHareketTipi] ([sHareketTipi], [sAciklama]) VALUES ('FS', 'Satış Faturası')
INSERT INTO [tbHareketTipi] ([sHareketTipi], [sAciklama]) VALUES ('IA', 'Alış İrsaliyesi')
INSERT INTO [tbHareketTipi] ([sHareketTipi], [sAciklama]) VALUES ('IS', 'Satış İrsaliyesi')
INSERT INTO [tbHareketTipi] ([sHareketTipi], [sAciklama]) VALUES ('DG', 'Dahili Giriş')
INSERT INTO [tbHareketTipi] ([sHareketTipi], [sAciklama]) VALUES ('DC', 'Dahili Çıkış')
GO

-- frm_Stok_Kart deletes a model in one transaction and, when a delete fails, rolls back with
-- "Hareket Görmüş Kaydı Silemezsiniz": a stock that has slip lines (movements) cannot go.
ALTER TABLE [tbStokFisiDetayi] ADD CONSTRAINT [FK_tbStokFisiDetayi_tbStok] FOREIGN KEY ([nStokID]) REFERENCES [tbStok] ([nStokID])
GO

-- Requests (frm_tbTalep_Liste), shelf slips (frm_tbReyon, frm_tbReyon_Liste) and the cash box
-- (frm_tbNakitKasa). A slip is the lines that share sFisTipi and lFisNo. Request types: 0 Etiket,
-- 1 Lojistik, 2 Transfer.

CREATE TABLE [tbTalep] (
	[nTalepID] int IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	[sFisTipi] varchar(3) NULL,
	[nGirisCikis] int NULL,
	[lFisNo] decimal(18, 0) NULL,
	[dteFisTarihi] datetime NULL,
	[sDepo] varchar(10) NULL,
	[nStokID] int NULL,
	[lMiktar] decimal(18, 4) NULL
)

CREATE TABLE [tbReyon] (
	[nReyonID] int IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	[sFisTipi] varchar(3) NULL,
	[lFisNo] decimal(18, 0) NULL,
	[dteFisTarihi] datetime NULL,
	[sDepo] varchar(10) NULL,
	[nStokID] int NULL,
	[lMiktar] decimal(18, 4) NULL,
	[lFiyat] money NULL,
	[sKullaniciAdi] varchar(30) NULL,
	[dteKayitTarihi] datetime NULL
)

CREATE TABLE [tbNakitKasa] (
	[nIslemID] int IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	[dteIslemTarihi] datetime NULL,
	[sAciklama] varchar(60) NULL,
	[lGiris] money NULL,
	[lCikis] money NULL
)
GO
