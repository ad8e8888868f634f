-- Stand-in for the database of the web shop whose orders SiparisWeb takes over (econ.ini, ET_SQL).
-- The web shop itself can't be had; this is its tables' schema as SiparisWeb reads and writes
-- them, to be run on an empty catalog (on the SQL Server stand-in: any catalog name in the
-- folder that econ.ini's first line names). The web shop writes the rows: members (tbl_uye),
-- products with the local stock id they stand for (tbl_urun.a_tsetid) and their options,
-- orders (tbl_sipmas, a_durum 'Yeni Sipariş') and their lines (tbl_sipdet.a_id = order id).
-- SiparisWeb sets tbl_uye.a_tsetid (the local customer id) and tbl_sipmas.a_durum
-- ('Siparişler Hazırlanıyor', 'Sipariş İptal Edildi').
CREATE TABLE [tbl_uye] (
 [a_id]        [int] NOT NULL ,
 [a_adi]       [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,
 [a_tckimlik]  [nvarchar] (20) COLLATE Turkish_CI_AS NULL ,
 [a_eposta]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,
 [a_evtel]     [nvarchar] (30) COLLATE Turkish_CI_AS NULL ,
 [a_istel]     [nvarchar] (30) COLLATE Turkish_CI_AS NULL ,
 [a_ceptel]    [nvarchar] (30) COLLATE Turkish_CI_AS NULL ,
 [a_tercih]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,
 [a_cinsiyet]  [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,
 [a_dtarih]    [datetime] NULL ,
 [a_adres]     [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,
 [a_ulke]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,
 [a_il]        [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,
 [a_ilce]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,
 [a_nerden]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,
 [a_sifre]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,
 [a_oturum]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,
 [a_tsetid]    [int] NOT NULL DEFAULT 0 ,
 [a_uyetur]    [nvarchar] (20) COLLATE Turkish_CI_AS NULL ,
 [a_uyetarihi] [datetime] NULL ,
 [a_kulfiyat]  [nvarchar] (20) COLLATE Turkish_CI_AS NULL ,
 CONSTRAINT [PK_tbl_uye] PRIMARY KEY CLUSTERED ( [a_id] ) ON [PRIMARY]
) ON [PRIMARY];

CREATE TABLE [tbl_sipmas] (
 [a_id]          [int] NOT NULL ,
 [a_uyeid]       [int] NOT NULL DEFAULT 0 ,
 [a_tarih]       [datetime] NULL ,
 [a_saat]        [nvarchar] (8) COLLATE Turkish_CI_AS NULL ,
 [a_tesadsoy]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,
 [a_tesadres]    [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,
 [a_tesulke]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,
 [a_tesil]       [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,
 [a_tesilce]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,
 [a_testel]      [nvarchar] (30) COLLATE Turkish_CI_AS NULL ,
 [a_tesceptel]   [nvarchar] (30) COLLATE Turkish_CI_AS NULL ,
 [a_fattckno]    [nvarchar] (20) COLLATE Turkish_CI_AS NULL ,
 [a_aciklama]    [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,
 [a_odenecektop] [float] NULL ,
 [a_durum]       [nvarchar] (50) COLLATE Turkish_CI_AS NOT NULL ,
 CONSTRAINT [PK_tbl_sipmas] PRIMARY KEY CLUSTERED ( [a_id] ) ON [PRIMARY]
) ON [PRIMARY];

CREATE TABLE [tbl_sipdet] (
 [a_id]        [int] NOT NULL ,
 [a_sira]      [int] NOT NULL ,
 [a_urunid]    [int] NOT NULL ,
 [a_miktar]    [float] NULL ,
 [a_fiyat]     [float] NULL ,
 [a_secenekid] [int] NULL ,
 CONSTRAINT [PK_tbl_sipdet] PRIMARY KEY CLUSTERED ( [a_id], [a_sira] ) ON [PRIMARY]
) ON [PRIMARY];

CREATE TABLE [tbl_urun] (
 [a_id]      [int] NOT NULL ,
 [a_kod]     [nvarchar] (30) COLLATE Turkish_CI_AS NULL ,
 [a_adi]     [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,
 [a_sakdvor] [float] NULL ,
 [a_tsetid]  [int] NULL ,
 CONSTRAINT [PK_tbl_urun] PRIMARY KEY CLUSTERED ( [a_id] ) ON [PRIMARY]
) ON [PRIMARY];

CREATE TABLE [tbl_urunsecenek] (
 [a_uid]    [int] NOT NULL ,
 [a_sira]   [int] NOT NULL ,
 [a_deger1] [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,
 CONSTRAINT [PK_tbl_urunsecenek] PRIMARY KEY CLUSTERED ( [a_uid], [a_sira] ) ON [PRIMARY]
) ON [PRIMARY];
