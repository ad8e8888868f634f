''' <summary>
''' Builds and upgrades the program's SQL Server tables as T-SQL text run through eyaz.SQL_KOS, and
''' fills a DataGridView from a DataTable. Db_ilkle calls Db_olustur when POL_USER has no row with
''' a_id 1. Db_olustur calls the four GENEL_ functions, creates each table, and seeds a few tables
''' only when their CREATE returns True. Db_Guncelle separately adds columns to existing tables and
''' backfills them, so the tables must exist before it runs. Names take the eyaz.KUL.tfrm prefix,
''' the group from stkcmas to the final maxid takes eyaz.KUL.tper, and the tbl_, TBL_, POL_USER and
''' men_raserver tables take none. DGV_Data_Yukle matches grid and table columns by name.
''' </summary>
Module dbmodul
    '******************************************************************
    Public Sub Db_ilkle()
        ' A POL_USER row with a_id 1 is taken as the sign that the database is already set up.
        ' When the query returns no rows, every table is created. Db_olustur does not insert that
        ' row, so until it exists each call runs the full create again, and the CREATE statements
        ' then fail on tables already present.
        Dim SQL As String = ""
        Dim Dt As New DataTable
        SQL = ""
        ' Only whether a row comes back matters here. The three selected columns are never read
        ' afterwards, so Dt serves purely as a row count, and the column list could shrink to a_id
        ' without changing the outcome.
        SQL = "SELECT a_id, a_kod, a_sifre"
        SQL += " FROM POL_USER"
        SQL += " WHERE (a_id = 1)"
        ' The query goes through eyaz.SQL_TABLO with the literal table name "T" and False. Dt is
        ' replaced by the table that call returns, so the New DataTable from the declaration above
        ' is discarded unread.
        Dt = eyaz.SQL_TABLO(SQL, "T", False)
        If Dt.Rows.Count = 0 Then
            ' Db_ilkle never calls Db_Guncelle. Columns that only Db_Guncelle adds, such as
            ' a_master_id or a_satdurum, therefore appear only after a caller also runs
            ' Db_Guncelle. It has to run after the tables exist, or each of its ALTER and UPDATE
            ' statements fails for want of its table.
            Db_olustur()
        End If
    End Sub
    '******************************************************************
    Public Sub Yetki_olustur(ByVal User As String)

    End Sub
    '******************************************************************
    Public Sub Db_Guncelle()
        ' Every ALTER and UPDATE below runs on each call, and none checks first whether its column
        ' exists. SQL Server rejects an ADD of a column that is already there, so on an up-to-date
        ' database most statements here fail and change nothing. The SQL_KOS result is read in
        ' only two places, so each block must be safe to attempt again and again.
        Dim SQL As String = ""
        '*****************************************************************
        SQL = ""
        ' Db_olustur creates none of its tables with a_master_id. On a fresh database this column
        ' therefore comes only from these statements in Db_Guncelle.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adskapat] ADD"
        ' The column is added as NULL with no default, so SQL Server can add it to a table that
        ' already holds rows, and every existing row reads NULL in it. The prefix is joined to the
        ' base name with no separator between them, so any separator has to be part of tfrm
        ' itself.
        SQL += " [a_master_id] [int]   NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adisyon] ADD"
        SQL += " [a_master_id] [int]   NULL "
        ' None of the blocks from here to the cari ALTER checks the SQL_KOS result, so no step
        ' depends on an earlier statement having succeeded, and their relative order matters only
        ' where an UPDATE needs a column added above it.
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adisyong] ADD"
        SQL += " [a_master_id] [int]   NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' a_adet and a_porsiyon share one ADD. If men_adskapat already has either one, neither is
        ' added, and the backfill below then fails for the missing column.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adskapat] ADD"
        SQL += " [a_adet]     [int]   NULL ,"
        SQL += " [a_porsiyon] [float] NULL "
        ' Db_olustur creates men_adskapat, men_adisyon and men_adisyong with both a_adet and
        ' a_porsiyon. On tables made that way these three ADDs fail, and the CREATE definitions,
        ' with Turkish_CI_AS and the same types, stay as they are.
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adisyon] ADD"
        SQL += " [a_adet]     [int]   NULL ,"
        SQL += " [a_porsiyon] [float] NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adisyong] ADD"
        SQL += " [a_adet]     [int]   NULL ,"
        SQL += " [a_porsiyon] [float] NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' men_pdasiparis is created with both of these columns, so this ADD only takes effect on a
        ' table made before they existed.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_pdasiparis] ADD"
        SQL += " [a_adet]     [int]   NULL ,"
        SQL += " [a_porsiyon] [float] NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = "UPDATE " & eyaz.KUL.tfrm & "men_adisyon"
        SQL += " SET  "
        ' a_mik is float and a_adet is int, so SQL Server converts on assignment and drops the
        ' fraction. A row with a_mik 2.5 and both new columns NULL ends with a_adet 2 and
        ' a_porsiyon 1. A row whose a_mik is NULL gets a_adet NULL again, still matches the WHERE,
        ' and is rewritten the same way on every later call.
        SQL += " a_adet     = a_mik, "
        ' a_porsiyon is set to the literal 1, not derived from any column, so every backfilled row
        ' ends with a porsiyon of exactly 1.0 regardless of its a_mik.
        SQL += " a_porsiyon = 1"
        ' Because of the OR, a row with only one of the two columns null has both overwritten. For
        ' example, a_adet 4 with a_porsiyon null becomes a_adet = a_mik and a_porsiyon 1. This
        ' runs on every call, so any row later written with either column null is reset the same
        ' way on the next run.
        SQL += " WHERE (a_adet IS NULL) OR (a_porsiyon IS NULL)"
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = "UPDATE " & eyaz.KUL.tfrm & "men_adisyong"
        SQL += " SET  "
        SQL += " a_adet     = a_mik, "
        SQL += " a_porsiyon = 1"
        SQL += " WHERE (a_adet IS NULL) OR (a_porsiyon IS NULL)"
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = "UPDATE " & eyaz.KUL.tfrm & "men_adskapat"
        SQL += " SET  "
        SQL += " a_adet     = a_mik, "
        SQL += " a_porsiyon = 1"
        SQL += " WHERE (a_adet IS NULL) OR (a_porsiyon IS NULL)"
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = "UPDATE " & eyaz.KUL.tfrm & "men_pdasiparis"
        SQL += " SET  "
        SQL += " a_adet     = a_mik, "
        SQL += " a_porsiyon = 1"
        SQL += " WHERE (a_adet IS NULL) OR (a_porsiyon IS NULL)"
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' men_masa_tahsil, men_silinen and men_pdasiparissil are all created without a_master_id.
        ' Each of these single-column ADDs therefore succeeds once per table, and fails on every
        ' later call because the column is then present.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_masa_tahsil] ADD"
        SQL += " [a_master_id] [int]   NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_silinen] ADD"
        SQL += " [a_master_id] [int]   NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_pdasiparissil] ADD"
        SQL += " [a_master_id] [int]   NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' SQL Server applies a multi-column ADD as one statement, all or nothing. If
        ' men_pdasiparis already has either a_master_id or a_kisisay, neither column is added. Put
        ' columns in the same ADD only when they always appear together.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_pdasiparis] ADD"
        SQL += " [a_master_id] [int]   NULL ,"
        SQL += " [a_kisisay] [int]   NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************

        SQL = ""
        ' This table name is written without brackets, unlike the others. Here the tfrm prefix
        ' joined to "cari" must form a regular identifier for the statement to parse.
        SQL = "ALTER TABLE dbo." & eyaz.KUL.tfrm & "cari ADD "
        ' Only this ALTER and the tbl_mahalle ALTER in GENEL_TBL_Mahalle name the dbo schema. The
        ' bracketed statements name no schema, so SQL Server resolves them through the caller's
        ' default schema first and dbo after it.
        SQL += " a_mahid int NULL "
        If eyaz.SQL_KOS(SQL, False) = True Then

        End If
        '*****************************************************************
        SQL = ""
        ' Db_olustur creates men_gtblsonfat with a_ktarih, a_mid and a_yer, so these three arrive
        ' together only on an older table that has none of them. A table holding any one of them
        ' keeps exactly the set it already has.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_gtblsonfat] ADD"
        SQL += " [a_ktarih]   [smalldatetime] NULL ,"
        SQL += " [a_mid]      [int]  NULL ,"
        ' This ADD, like several in the method, states COLLATE Turkish_CI_AS. ADDs without it,
        ' such as the a_masaadi one below, take the database default collation. Where that default
        ' is something else, an upgraded column can carry a different collation from the same
        ' column on a freshly created table.
        SQL += " [a_yer]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' men_gtblson is created with a_masaadi and a_tarih already present, so this pair arrives
        ' only on an older table that has neither.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_gtblson] ADD"
        SQL += " [a_masaadi]  [nvarchar] (100) NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' a_islemyer gets its own ADD so that a men_gtblson which already has a_masaadi and
        ' a_tarih still receives it. Folded into the ADD above, the whole statement would fail on
        ' such tables and a_islemyer would never arrive.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_gtblson] ADD"
        SQL += " [a_islemyer]  [nvarchar] (100) NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' sube is created by Db_olustur with a_yazyol, so on a fresh database this ADD fails and
        ' the UPDATE inside the If never runs. There, a new sube row with a_id 1 gets 'YAZ.BAT'
        ' from the seed insert that follows the tbl_firma CREATE.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "sube] ADD"
        SQL += " a_yazyol nvarchar(150) NULL"
        ' The default path is written only when this ADD reports success. The UPDATE has no WHERE
        ' clause, so it sets a_yazyol to 'YAZ.BAT' on every sube row and replaces whatever value
        ' is there.
        If eyaz.SQL_KOS(SQL, False) = True Then
            SQL = ""
            SQL = "UPDATE " & eyaz.KUL.tfrm & "sube "
            SQL += " SET "
            SQL += " a_yazyol = 'YAZ.BAT'"
            eyaz.SQL_KOS(SQL, False)
        End If
        '*****************************************************************
        SQL = ""
        ' men_tanim as created by Db_olustur already holds this column and every men_tanim column
        ' added below. These ADDs only take effect on tables made before those columns existed.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_tanim] ADD"
        SQL += " [a_kisisay] [int] NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' a_esc1 and a_esc2 share one ADD, so on an older men_tanim either both arrive or neither
        ' does.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_tanim] ADD"
        SQL += " a_esc1 nvarchar(30) NULL,"
        SQL += " a_esc2 nvarchar(30) NULL"
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' a_chtur and a_chgrp likewise travel together. A table that holds only one of them gains
        ' neither from this statement.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_tanim] ADD"
        SQL += " a_chtur nvarchar(100) NULL,"
        SQL += " a_chgrp nvarchar(100) NULL"
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' pda_tanim is created with both a_sube and a_yol, so this ADD and the next one change
        ' only a table made before those columns. They are separate statements, so one can still
        ' land where the other already exists.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "pda_tanim] ADD"
        SQL += " [a_sube] [int] NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "pda_tanim] ADD"
        SQL += " [a_yol]    [nvarchar] (200) COLLATE Turkish_CI_AS NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' The five a_...ttik columns form one ADD. A men_tanim that already holds any one of them
        ' therefore gains none of the other four from this statement.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_tanim] ADD"
        SQL += " [a_mamsttik]  [int] NULL ,"
        SQL += " [a_mausttik]  [int] NULL ,"
        SQL += " [a_maugttik]  [int] NULL ,"
        SQL += " [a_hausttik]  [int] NULL ,"
        SQL += " [a_haugttik]  [int] NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' a_zaman and a_bekle each get their own ADD, so each can arrive on a table that already
        ' has the other.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_tanim] ADD"
        SQL += " a_zaman int NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_tanim] ADD"
        SQL += " a_bekle int NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' a_adsbas and a_adsson1 to a_adsson5 arrive together or not at all. All six are
        ' nvarchar(100) with Turkish_CI_AS, as in the men_tanim CREATE.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_tanim] ADD"
        SQL += " [a_adsbas]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adsson1] [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adsson2] [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adsson3] [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adsson4] [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adsson5] [nvarchar] (100) COLLATE Turkish_CI_AS NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' men_mutfak is created with a_yazyol, so this ADD changes only an older table. Unlike the
        ' sube ADD, no default value follows, so rows already present keep a_yazyol NULL.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_mutfak] ADD"
        SQL += " a_yazyol nvarchar(150) NULL"
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' On men_masa, a_adsbas is an int, while the men_tanim column of the same name is
        ' nvarchar(100). Code reading both must not assume one type for the name.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_masa] ADD"
        SQL += " a_adsbas [int] NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' men_masa, men_mutfak and men_masayer are each created with a_sube, so these three ADDs
        ' change only tables made before it. Being separate statements, each table is handled on
        ' its own.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_masa] ADD"
        SQL += " a_sube [int] NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_mutfak] ADD"
        SQL += " a_sube [int] NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_masayer] ADD"
        SQL += " a_sube [int] NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' a_acsaat and a_adsnosu reach men_masa by separate ADDs. The men_masa CREATE already
        ' holds both, so each one lands only on an older table.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_masa] ADD"
        SQL += " a_acsaat smalldatetime NULL"
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_masa] ADD"
        SQL += " a_adsnosu int NULL  "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' men_adskapat is created with a_adsnosu too, so this ADD matters only for an older table.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adskapat] ADD"
        SQL += " a_adsnosu int NULL  "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' The six columns a_t through a_r arrive in a single ADD, so an older men_masa that holds
        ' any of them gains none of the rest from this statement.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_masa] ADD"
        SQL += " a_t int NULL , "
        SQL += " a_x int NULL , "
        SQL += " a_y int NULL , "
        SQL += " a_w int NULL , "
        SQL += " a_h int NULL , "
        SQL += " a_r int NULL  "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' a_cariid and a_kisisay travel together, and both are already in the men_masa CREATE.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_masa] ADD"
        SQL += " a_cariid int NULL , "
        SQL += " a_kisisay int NULL  "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' Here a_harita is added with no COLLATE clause, so it takes the database default, while
        ' the men_masayer CREATE gives it Turkish_CI_AS.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_masayer] ADD"
        SQL += " a_harita nvarchar(200) NULL"
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' men_adisyon is created with both a_not and a_yildiz, so these two separate ADDs act only
        ' on an older table.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adisyon] ADD"
        SQL += " a_not nvarchar(200) NULL"
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adisyon] ADD"
        SQL += " a_yildiz nvarchar(10) NULL"
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' men_pserver gets a_sube and a_masa through separate ADDs, while men_pserver_arsiv gets
        ' only a_masa from this method. An older archive table without a_sube stays without it,
        ' though a newly created archive table has it.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_pserver] ADD"
        SQL += " a_sube [int] NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_pserver] ADD"
        SQL += " a_masa [int] NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_pserver_arsiv] ADD"
        SQL += " a_masa [int] NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' a_fatid is in the men_adskapat CREATE, so this ADD acts only on an older table.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adskapat] ADD"
        SQL += " a_fatid int NULL  "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' This column list mirrors the CREATE TABLE of men_adisyon in Db_olustur. A column added
        ' only there is missing on upgraded databases, and one added only here is missing on new
        ' ones.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adisyon] ADD"
        SQL += " [a_cid]      [int]   NULL ,"
        SQL += " [a_subeid]   [int]   NULL ,"
        SQL += " [a_mutfakid] [int]   NULL ,"
        SQL += " [a_mtarih]   [smalldatetime] NULL ,"
        SQL += " [a_msaat]    [smalldatetime] NULL ,"
        SQL += " [a_muserid]  [int]   NULL ,"
        SQL += " [a_ttarih]   [smalldatetime] NULL ,"
        SQL += " [a_tsaat]    [smalldatetime] NULL ,"
        SQL += " [a_tuserid]  [int]   NULL ,"
        SQL += " [a_starih]   [smalldatetime] NULL ,"
        SQL += " [a_ssaat]    [smalldatetime] NULL ,"
        SQL += " [a_suserid]  [int]   NULL ,"
        SQL += " [a_ktarih]   [smalldatetime] NULL ,"
        SQL += " [a_ksaat]    [smalldatetime] NULL ,"
        SQL += " [a_kuserid]  [int]   NULL ,"
        SQL += " [a_durum]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' a_yer is added apart from the block above for the same reason. A men_adisyon that
        ' already received that block would otherwise never get a_yer, because the combined ADD
        ' would be rejected as a whole.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adisyon] ADD"
        SQL += " [a_yer]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' men_adisyong receives the same sixteen columns as men_adisyon, in a block of its own, so
        ' the two tables succeed or fail independently.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adisyong] ADD"
        SQL += " [a_cid]      [int]   NULL ,"
        SQL += " [a_subeid]   [int]   NULL ,"
        SQL += " [a_mutfakid] [int]   NULL ,"
        SQL += " [a_mtarih]   [smalldatetime] NULL ,"
        SQL += " [a_msaat]    [smalldatetime] NULL ,"
        SQL += " [a_muserid]  [int]   NULL ,"
        SQL += " [a_ttarih]   [smalldatetime] NULL ,"
        SQL += " [a_tsaat]    [smalldatetime] NULL ,"
        SQL += " [a_tuserid]  [int]   NULL ,"
        SQL += " [a_starih]   [smalldatetime] NULL ,"
        SQL += " [a_ssaat]    [smalldatetime] NULL ,"
        SQL += " [a_suserid]  [int]   NULL ,"
        SQL += " [a_ktarih]   [smalldatetime] NULL ,"
        SQL += " [a_ksaat]    [smalldatetime] NULL ,"
        SQL += " [a_kuserid]  [int]   NULL ,"
        SQL += " [a_durum]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' a_yer again follows in an ADD of its own, so it still arrives on a men_adisyong where
        ' the sixteen-column block was rejected.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adisyong] ADD"
        SQL += " [a_yer]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' a_cid is left out of this list, while the men_adisyon and men_adisyong blocks include
        ' it. men_adskapat is created with a_cid in Db_olustur, so naming it here would make the
        ' whole ADD fail wherever a_cid exists.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adskapat] ADD"
        SQL += " [a_subeid]   [int]   NULL ,"
        SQL += " [a_mutfakid] [int]   NULL ,"
        SQL += " [a_mtarih]   [smalldatetime] NULL ,"
        SQL += " [a_msaat]    [smalldatetime] NULL ,"
        SQL += " [a_muserid]  [int]   NULL ,"
        SQL += " [a_ttarih]   [smalldatetime] NULL ,"
        SQL += " [a_tsaat]    [smalldatetime] NULL ,"
        SQL += " [a_tuserid]  [int]   NULL ,"
        SQL += " [a_starih]   [smalldatetime] NULL ,"
        SQL += " [a_ssaat]    [smalldatetime] NULL ,"
        SQL += " [a_suserid]  [int]   NULL ,"
        SQL += " [a_ktarih]   [smalldatetime] NULL ,"
        SQL += " [a_ksaat]    [smalldatetime] NULL ,"
        SQL += " [a_kuserid]  [int]   NULL ,"
        SQL += " [a_durum]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adskapat] ADD"
        SQL += " [a_yer]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' a_satdurum, a_iskoran and a_isktutar are not in the men_adisyon CREATE. Like
        ' a_master_id, they exist on a fresh database only after this method has run. Being one
        ' ADD, all three land together on the first call, and every later call fails on the
        ' existing columns.
        SQL = "ALTER TABLE [" & eyaz.KUL.tfrm & "men_adisyon] ADD"
        SQL += " [a_satdurum] [int]   NULL ,"
        SQL += " [a_iskoran]  [float] NULL ,"
        SQL += " [a_isktutar] [float] NULL "
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
    End Sub
    '******************************************************************
    Public Function GENEL_TBL_Mahalle() As Boolean
        ' Creates the tbl_mahalle table and returns whether the CREATE succeeded. The tbl_ tables
        ' take no eyaz.KUL.tfrm prefix, so every prefix in one database shares them.
        Dim SQL As String = ""
        '*****************************************************************
        SQL = ""
        ' a_id is NOT NULL without IDENTITY, so each insert supplies its own id, and the clustered
        ' key on a_id rejects a repeated one. The two ON [PRIMARY] clauses place the key's index
        ' and the table on the PRIMARY filegroup.
        SQL = "CREATE TABLE [tbl_mahalle]("
        SQL += " [a_id]              [int] NOT NULL,"
        SQL += " [a_adi]             [nvarchar](150) COLLATE Turkish_CI_AS NULL,"
        SQL += " [a_sira]            [int] NULL,"
        SQL += " [a_ulkeid]          [int] NULL,"
        SQL += " [a_ilid]            [int] NULL,"
        SQL += " [a_ilceid]          [int] NULL,"
        SQL += " [a_subeid]          [int] NULL,"
        SQL += " [a_sirketid]        [int] NULL,"
        SQL += " CONSTRAINT [PK_tbl_mahalle] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " ) ON [PRIMARY] "
        SQL += " ) ON [PRIMARY] "
        ' Assigning to the function name sets its return value. Only the CREATE decides that
        ' value, so a caller can tell a newly made table from one that was not created.
        GENEL_TBL_Mahalle = eyaz.SQL_KOS(SQL, False)
        '****************************************************************
        SQL = ""
        ' The CREATE above already includes a_sirketid, so this ADD only changes a tbl_mahalle
        ' made before that column existed. Its result does not affect the return value.
        SQL = "ALTER TABLE dbo.tbl_mahalle ADD "
        SQL += " a_sirketid [int] NULL "
        eyaz.SQL_KOS(SQL, False)
        '****************************************************************
    End Function
    '******************************************************************
    Public Function GENEL_TBL_Ilce() As Boolean
        ' Creates tbl_ilce and returns the CREATE result. The key is (a_bid, a_id), so the same
        ' a_id may repeat under different a_bid values.
        Dim SQL As String = ""
        '*****************************************************************
        SQL = ""
        ' Both key columns are NOT NULL, so every row needs an a_bid as well as an a_id. For
        ' example, (a_bid 3, a_id 1) and (a_bid 4, a_id 1) can coexist, but a second (3, 1) is
        ' rejected.
        SQL = "CREATE TABLE [tbl_ilce]("
        SQL += " [a_bid]         [int] NOT NULL,"
        SQL += " [a_id]          [int] NOT NULL,"
        SQL += " [a_adi]         [nvarchar](150) COLLATE Turkish_CI_AS NULL,"
        SQL += " [a_sira]        [int] NULL,"
        SQL += " CONSTRAINT [PK_tbl_ilce] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_bid],"
        SQL += " [a_id] "
        SQL += " ) ON [PRIMARY] "
        SQL += " ) ON [PRIMARY] "
        ' Unlike GENEL_TBL_Mahalle and GENEL_tbl_ULKE, this function runs no ALTER after its
        ' CREATE, so an older tbl_ilce gains no columns from here.
        GENEL_TBL_Ilce = eyaz.SQL_KOS(SQL, False)
        '****************************************************************
    End Function
    '******************************************************************
    Public Function GENEL_TBL_Il() As Boolean
        ' Creates tbl_il keyed on a_id alone and returns the CREATE result.
        Dim SQL As String = ""
        '*****************************************************************
        SQL = ""
        ' tbl_il follows the same pattern as the other tbl_ tables: an int a_id key supplied by
        ' the caller, an nvarchar(150) a_adi with Turkish_CI_AS, and an int a_sira.
        SQL = "CREATE TABLE [tbl_il]("
        SQL += " [a_id]          [int] NOT NULL,"
        SQL += " [a_adi]         [nvarchar](150) COLLATE Turkish_CI_AS NULL,"
        SQL += " [a_sira]        [int] NULL,"
        SQL += " [a_ulkeid]      [int] NULL,"
        SQL += " CONSTRAINT [PK_tbl_il] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY] "
        ' As in the other GENEL_ functions, the return value is the CREATE result alone.
        GENEL_TBL_Il = eyaz.SQL_KOS(SQL, False)
        '****************************************************************
    End Function
    '******************************************************************
    Public Function GENEL_tbl_ULKE() As Boolean
        ' Creates tbl_ULKE and returns only the CREATE result. a_kod and a_adi are NOT NULL, so
        ' every insert must supply both.
        Dim SQL As String = ""
        '*****************************************************************
        SQL = "CREATE TABLE [tbl_ULKE] ("
        SQL += " [a_id]    [int] NOT NULL ,"
        ' a_kod and a_adi carry no COLLATE clause, unlike the text columns of the other tbl_
        ' tables, so they take the database default collation.
        SQL += " [a_kod]   [nvarchar] (10)  NOT NULL ,"
        SQL += " [a_adi]   [nvarchar] (100)  NOT NULL ,"
        SQL += " [a_sira]  [int] NULL ,"
        SQL += " CONSTRAINT [PK_tbl_ULKE] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY] "
        GENEL_tbl_ULKE = eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
        SQL = ""
        ' a_sira is already in the CREATE above, so this ADD only matters for an older tbl_ULKE
        ' without it.
        SQL = "ALTER TABLE [tbl_ULKE] ADD"
        SQL += " [a_sira]    [int] NULL"
        eyaz.SQL_KOS(SQL, False)
        '*****************************************************************
    End Function
    '******************************************************************
    Public Sub Db_olustur()
        ' Creates every table. None of the CREATE statements declares a foreign key, so their
        ' order is free. The one dependency is the men_ozellik seed row, which relies on its own
        ' CREATE. The results of the CREATE calls, including the four GENEL_ functions, are not
        ' used, so when some tables already exist the remaining ones are still attempted.
        Dim SQL As String = ""
        '******************************************************************
        GENEL_TBL_Mahalle()
        GENEL_TBL_Ilce()
        GENEL_TBL_Il()
        GENEL_tbl_ULKE()
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "web_sipmas] ("
        ' a_id is IDENTITY(1,1), so it numbers from 1 and inserts must leave it out unless
        ' IDENTITY_INSERT is on. The name and address columns are NOT NULL, so callers must pass
        ' an empty string rather than null.
        SQL += " [a_id]           [int] IDENTITY(1,1) NOT NULL,"
        SQL += " [a_tarihsaat]    [datetime] NULL ,"
        SQL += " [a_telefon]      [nvarchar] (50) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_cari_adi]     [nvarchar] (100) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_adres1]       [nvarchar] (100) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_adres2]       [nvarchar] (100) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_adres3]       [nvarchar] (100) COLLATE Turkish_CI_AS NOT NULL ,"
        ' a_mahalle_id is NOT NULL but has no foreign key, so the database accepts any int here,
        ' including one with no matching tbl_mahalle row.
        SQL += " [a_mahalle_id]   [int]  NOT NULL ,"
        SQL += " [a_durum]        [int]  NULL ,"
        SQL += " [a_ads_id]       [int]  NULL ,"
        ' Constraint names carry the tfrm prefix as well. SQL Server requires constraint names to
        ' be unique within a schema, so without the prefix the tables for a second prefix in the
        ' same database could not be created.
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "web_sipmas] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY] "
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "web_sipdet] ("
        ' a_masid and a_aciklama are NOT NULL, so a detail row cannot be stored without its master
        ' id and a description string.
        SQL += " [a_id]         [int]    IDENTITY(1,1) NOT NULL,"
        ' a_masid is not tied to web_sipmas.a_id by any constraint. The database itself neither
        ' rejects an unknown a_masid nor removes detail rows when their master row goes.
        SQL += " [a_masid]      [int]    NOT NULL ,"
        SQL += " [a_stok_id]    [int]    NULL ,"
        SQL += " [a_adet]       [int]    NULL ,"
        SQL += " [a_porsiyon]   [float]  NULL ,"
        SQL += " [a_fiyat]      [float]  NULL ,"
        SQL += " [a_aciklama]   [nvarchar] (100) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_durum]      [int]    NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "web_sipdet] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY] "
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_caritahsil] ("
        SQL += " [a_tur]     [int]  NOT NULL ,"
        SQL += " [a_id]      [int]  NOT NULL ,"
        SQL += " [a_cid]     [int]   NULL ,"
        SQL += " [a_tarih]   [smalldatetime] NULL ,"
        SQL += " [a_tutar]   [float]  NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_caritahsil] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_tur], "
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY] "
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************

        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_gtblson] ("
        SQL += " [a_user]     [int]  NOT NULL ,"
        SQL += " [a_sira]     [int]  NOT NULL ,"
        SQL += " [a_sube]     [int]  NULL ,"
        SQL += " [a_subead]   [nvarchar] (250) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_ftur]     [int]  NULL ,"
        SQL += " [a_fid]      [int]  NULL ,"
        SQL += " [a_evrak]    [nvarchar] (50) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_refid]    [int]  NULL ,"
        SQL += " [a_etur]     [int]  NULL ,"
        SQL += " [a_eid]      [int]  NULL ,"
        SQL += " [a_tutar]    [float]  NULL ,"
        SQL += " [a_masaadi]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_islemyer] [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_refkod]   [nvarchar] (50) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_refadi]   [nvarchar] (250) COLLATE Turkish_CI_AS NOT NULL ,"
        ' The key (a_user, a_sira) numbers rows per user. a_subead, a_evrak, a_refkod and a_refadi
        ' are NOT NULL, so every insert must supply all four.
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_gtblson] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_user], "
        SQL += " [a_sira] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY] "
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_gtblsonfat] ("
        SQL += " [a_user]     [int]  NOT NULL ,"
        SQL += " [a_sira]     [int]  NOT NULL ,"
        SQL += " [a_sube]     [int]  NULL ,"
        SQL += " [a_ftur]     [int]  NULL ,"
        SQL += " [a_fid]      [int]  NULL ,"
        SQL += " [a_ktarih]   [smalldatetime] NULL ,"
        SQL += " [a_mid]      [int]  NULL ,"
        SQL += " [a_yer]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_gtblsonfat] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_user], "
        SQL += " [a_sira] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY] "
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_smenu] ("
        SQL += " [a_id]    [int] NOT NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_smenu] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id]"
        SQL += " )  ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_smenugrp] ("
        SQL += " [a_id]     [int] NOT NULL ,"
        SQL += " [a_gadi]   [nvarchar] (100) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_mik]    [float] NULL ,"
        ' a_gadi is part of the key under Turkish_CI_AS, so group names that differ only in letter
        ' case collide. Under Turkish rules the case pair of i is İ, and that of ı is I.
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_smenugrp] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id], "
        SQL += " [a_gadi] "
        SQL += " )  ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_smenugstok] ("
        SQL += " [a_id]     [int] NOT NULL ,"
        SQL += " [a_gadi]   [nvarchar] (100) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_sid]    [int] NOT NULL ,"
        SQL += " [a_mik]    [float] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_smenugstok] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id], "
        SQL += " [a_gadi], "
        SQL += " [a_sid] "
        SQL += " )  ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "sube] ("
        SQL += " [a_id]     [int] NOT NULL ,"
        SQL += " [a_kod]    [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_yazyol] [nvarchar] (150) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "sube] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id]"
        SQL += " )  ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_sube_user] ("
        SQL += " [a_sid]    [int] NOT NULL ,"
        SQL += " [a_uid]    [int] NOT NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_sube_user] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_sid],"
        SQL += " [a_uid]"
        SQL += " )  ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_sube_depo] ("
        SQL += " [a_sid]    [int] NOT NULL ,"
        SQL += " [a_did]    [int] NOT NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_sube_depo] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_sid],"
        SQL += " [a_did]"
        SQL += " )  ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_masbir] ("
        SQL += " [a_amid]   [int] NOT NULL ,"
        SQL += " [a_ymid]   [int] NOT NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_masbir] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_amid],"
        SQL += " [a_ymid]"
        SQL += " ) ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_silinen] ("
        SQL += " [a_id]      [int]   NOT NULL ,"
        SQL += " [a_sirax]   [int]   NOT NULL ,"
        SQL += " [a_adno]    [nvarchar] (20) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_cid]     [int]   NULL ,"
        SQL += " [a_mid]     [int]   NULL ,"
        SQL += " [a_sira]    [int]   NULL ,"
        SQL += " [a_sid]     [int]   NULL ,"
        SQL += " [a_mik]     [float] NULL ,"
        SQL += " [a_brf]     [float] NULL ,"
        SQL += " [a_tut]     [float] NULL ,"
        SQL += " [a_not]     [nvarchar] (200) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tarih]   [smalldatetime] NULL ,"
        SQL += " [a_saat]    [smalldatetime] NULL ,"
        SQL += " [a_userid]  [int]   NULL ,"
        SQL += " [a_sebepid] [int]   NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_silinen] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id], "
        SQL += " [a_sirax] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_iptal_neden] ("
        SQL += " [a_id]     [int] NOT NULL ,"
        SQL += " [a_kod]    [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_iptal_neden] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id]"
        SQL += " )  ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_tanim] ("
        SQL += " [a_id]     [int]   NOT NULL ,"
        SQL += " [a_veri1]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_veri2]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_veri3]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_veri4]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_yazici] [nvarchar] (30) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_esc1]   [nvarchar] (30) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_esc2]   [nvarchar] (30) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_zaman]  [int] NULL ,"
        SQL += " [a_bekle]  [int] NULL ,"
        SQL += " [a_adsbas]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adsson1] [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adsson2] [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adsson3] [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adsson4] [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adsson5] [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_mamsttik]  [int] NULL ,"
        SQL += " [a_mausttik]  [int] NULL ,"
        SQL += " [a_maugttik]  [int] NULL ,"
        SQL += " [a_hausttik]  [int] NULL ,"
        SQL += " [a_haugttik]  [int] NULL ,"
        SQL += " [a_kisisay]   [int] NULL ,"
        SQL += " [a_chtur]   [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_chgrp]   [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_tanim] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_urunmutfak] ("
        SQL += " [a_mid]    [int]   NOT NULL ,"
        SQL += " [a_sid]    [int]   NOT NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_urunmutfak] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_mid], "
        SQL += " [a_sid] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_pdasiparis] ("
        SQL += " [a_pda]    [nvarchar] (20) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_sira]   [int]   NOT NULL ,"
        SQL += " [a_mid]    [int]   NULL ,"
        SQL += " [a_sid]    [int]   NULL ,"
        SQL += " [a_adet]     [int]   NULL ,"
        SQL += " [a_porsiyon] [float] NULL ,"
        SQL += " [a_mik]    [float] NULL ,"
        SQL += " [a_brf]    [float] NULL ,"
        SQL += " [a_tut]    [float] NULL ,"
        SQL += " [a_not]    [nvarchar] (200) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tarih]  [smalldatetime] NULL ,"
        SQL += " [a_saat]   [smalldatetime] NULL ,"
        SQL += " [a_userid] [int]   NULL ,"
        SQL += " [a_yildiz] [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_pdasiparis] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_pda], "
        SQL += " [a_sira] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_ozellik] ("
        SQL += " [a_id]          [int] NOT NULL ,"
        SQL += " [a_satyuk]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sutgen]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fontadi]     [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fontebat]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fontstil]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fonthiza]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_yazirenk]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_zeminrenk]   [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_ozellik] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id]"
        SQL += " ) ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        ' The default row is inserted only when this CREATE reports success. It is therefore
        ' seeded once, with a_id 1, when the table is new, and an existing men_ozellik is never
        ' reseeded.
        If eyaz.SQL_KOS(SQL, False) Then
            ' These literals have no N prefix, so they pass through the database default code page
            ' before landing in nvarchar. The ı in 'Kalın' survives only where that code page
            ' contains it. Every value, including the padded alignment string, is stored as text
            ' exactly as written.
            SQL = "INSERT INTO " & eyaz.KUL.tfrm & "men_ozellik (a_id, a_satyuk, a_sutgen, a_fontadi, a_fontebat, a_fontstil, a_fonthiza, a_yazirenk, a_zeminrenk )"
            SQL += " VALUES "
            SQL += " ( "
            SQL += " 1, "
            SQL += " '80', "
            SQL += " '135', "
            SQL += " 'Century Gothic', "
            SQL += " '12', "
            SQL += " 'Kalın', "
            SQL += " '32    Ortada Ortala', "
            SQL += " 'Color [Black]', "
            SQL += " 'Color [White]' "
            SQL += " ) "
            eyaz.SQL_KOS(SQL, False)
        End If
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_masa] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_kod]      [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sandalye] [int] NULL ,"
        SQL += " [a_tur]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_yerid]    [int] NULL ,"
        SQL += " [a_durum]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sira]     [int] NULL ,"
        SQL += " [a_cuser]    [int] NULL ,"
        SQL += " [a_cdate]    [smalldatetime] NULL ,"
        SQL += " [a_ctime]    [smalldatetime] NULL ,"
        SQL += " [a_muser]    [int] NULL ,"
        SQL += " [a_mdate]    [smalldatetime] NULL ,"
        SQL += " [a_mtime]    [smalldatetime] NULL ,"
        SQL += " [a_acsaat]   [smalldatetime] NULL ,"
        SQL += " [a_cariid]   [int] NULL ,"
        SQL += " [a_kisisay]  [int] NULL ,"
        SQL += " [a_t]        [int] NULL ,"
        SQL += " [a_x]        [int] NULL ,"
        SQL += " [a_y]        [int] NULL ,"
        SQL += " [a_w]        [int] NULL ,"
        SQL += " [a_h]        [int] NULL ,"
        SQL += " [a_r]        [int] NULL ,"
        SQL += " [a_adsnosu]  [int] NULL ,"
        SQL += " [a_sube]     [int] NULL ,"
        SQL += " [a_adsbas]   [int] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_masa] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id]"
        SQL += " ) ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_masa_tahsil] ("
        SQL += " [a_masid]    [int] NOT NULL ,"
        SQL += " [a_sira]     [int] NOT NULL ,"
        SQL += " [a_turad]    [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_id]       [int] NULL ,"
        SQL += " [a_tutar]    [float] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_masa_tahsil] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_masid],"
        SQL += " [a_sira]"
        SQL += " ) ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_mutfak] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_kod]      [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_yazyol]   [nvarchar] (150) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sandalye] [int] NULL ,"
        SQL += " [a_tur]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_yerid]    [int] NULL ,"
        SQL += " [a_durum]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sira]     [int] NULL ,"
        SQL += " [a_cuser]    [int] NULL ,"
        SQL += " [a_cdate]    [smalldatetime] NULL ,"
        SQL += " [a_ctime]    [smalldatetime] NULL ,"
        SQL += " [a_muser]    [int] NULL ,"
        SQL += " [a_mdate]    [smalldatetime] NULL ,"
        SQL += " [a_mtime]    [smalldatetime] NULL ,"
        SQL += " [a_sube]     [int] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_mutfak] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id]"
        SQL += " )  ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_masayer] ("
        SQL += " [a_id]     [int] NOT NULL ,"
        SQL += " [a_kod]    [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_harita] [nvarchar] (200) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sira]   [int] NULL ,"
        SQL += " [a_cuser]  [int] NULL ,"
        SQL += " [a_cdate]  [smalldatetime] NULL ,"
        SQL += " [a_ctime]  [smalldatetime] NULL ,"
        SQL += " [a_muser]  [int] NULL ,"
        SQL += " [a_mdate]  [smalldatetime] NULL ,"
        SQL += " [a_mtime]  [smalldatetime] NULL ,"
        SQL += " [a_sube]   [int] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_masayer] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id]"
        SQL += " )  ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_adisyon] ("
        SQL += " [a_mid]      [int]   NOT NULL ,"
        SQL += " [a_sira]     [int]   NOT NULL ,"
        SQL += " [a_sid]      [int]   NULL ,"
        SQL += " [a_adet]     [int]   NULL ,"
        SQL += " [a_porsiyon] [float] NULL ,"
        SQL += " [a_mik]      [float] NULL ,"
        SQL += " [a_brf]      [float] NULL ,"
        SQL += " [a_tut]      [float] NULL ,"
        SQL += " [a_not]      [nvarchar] (200) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_saat]     [smalldatetime] NULL ,"
        SQL += " [a_userid]   [int]   NULL ,"
        SQL += " [a_cid]      [int]   NULL ,"
        SQL += " [a_subeid]   [int]   NULL ,"
        SQL += " [a_mutfakid] [int]   NULL ,"
        SQL += " [a_mtarih]   [smalldatetime] NULL ,"
        SQL += " [a_msaat]    [smalldatetime] NULL ,"
        SQL += " [a_muserid]  [int]   NULL ,"
        SQL += " [a_ttarih]   [smalldatetime] NULL ,"
        SQL += " [a_tsaat]    [smalldatetime] NULL ,"
        SQL += " [a_tuserid]  [int]   NULL ,"
        SQL += " [a_starih]   [smalldatetime] NULL ,"
        SQL += " [a_ssaat]    [smalldatetime] NULL ,"
        SQL += " [a_suserid]  [int]   NULL ,"
        SQL += " [a_ktarih]   [smalldatetime] NULL ,"
        SQL += " [a_ksaat]    [smalldatetime] NULL ,"
        SQL += " [a_kuserid]  [int]   NULL ,"
        SQL += " [a_durum]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_yer]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_yildiz]  [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_adisyon] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_mid], "
        SQL += " [a_sira] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_adisyong] ("
        SQL += " [a_mid]      [int]   NOT NULL ,"
        SQL += " [a_sira]     [int]   NOT NULL ,"
        SQL += " [a_sid]      [int]   NULL ,"
        SQL += " [a_adet]     [int]   NULL ,"
        SQL += " [a_porsiyon] [float] NULL ,"
        SQL += " [a_mik]      [float] NULL ,"
        SQL += " [a_brf]      [float] NULL ,"
        SQL += " [a_tut]      [float] NULL ,"
        SQL += " [a_not]      [nvarchar] (200) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_saat]     [smalldatetime] NULL ,"
        SQL += " [a_userid]   [int]   NULL ,"
        SQL += " [a_cid]      [int]   NULL ,"
        SQL += " [a_subeid]   [int]   NULL ,"
        SQL += " [a_mutfakid] [int]   NULL ,"
        SQL += " [a_mtarih]   [smalldatetime] NULL ,"
        SQL += " [a_msaat]    [smalldatetime] NULL ,"
        SQL += " [a_muserid]  [int]   NULL ,"
        SQL += " [a_ttarih]   [smalldatetime] NULL ,"
        SQL += " [a_tsaat]    [smalldatetime] NULL ,"
        SQL += " [a_tuserid]  [int]   NULL ,"
        SQL += " [a_starih]   [smalldatetime] NULL ,"
        SQL += " [a_ssaat]    [smalldatetime] NULL ,"
        SQL += " [a_suserid]  [int]   NULL ,"
        SQL += " [a_ktarih]   [smalldatetime] NULL ,"
        SQL += " [a_ksaat]    [smalldatetime] NULL ,"
        SQL += " [a_kuserid]  [int]   NULL ,"
        SQL += " [a_durum]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_yer]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_yildiz]  [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_adisyong] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_mid], "
        SQL += " [a_sira] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_adskapat] ("
        SQL += " [a_adid]     [int]   NOT NULL ,"
        SQL += " [a_adsira]   [int]   NOT NULL ,"
        SQL += " [a_adno]     [nvarchar] (20) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_cid]      [int]   NULL ,"
        SQL += " [a_mid]      [int]   NULL ,"
        SQL += " [a_sira]     [int]   NULL ,"
        SQL += " [a_sid]      [int]   NULL ,"
        SQL += " [a_adet]     [int]   NULL ,"
        SQL += " [a_porsiyon] [float] NULL ,"
        SQL += " [a_mik]      [float] NULL ,"
        SQL += " [a_brf]      [float] NULL ,"
        SQL += " [a_tut]      [float] NULL ,"
        SQL += " [a_not]      [nvarchar] (200) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_saat]     [smalldatetime] NULL ,"
        SQL += " [a_userid]   [int]   NULL ,"
        SQL += " [a_subeid]   [int]   NULL ,"
        SQL += " [a_mutfakid] [int]   NULL ,"
        SQL += " [a_mtarih]   [smalldatetime] NULL ,"
        SQL += " [a_msaat]    [smalldatetime] NULL ,"
        SQL += " [a_muserid]  [int]   NULL ,"
        SQL += " [a_ttarih]   [smalldatetime] NULL ,"
        SQL += " [a_tsaat]    [smalldatetime] NULL ,"
        SQL += " [a_tuserid]  [int]   NULL ,"
        SQL += " [a_starih]   [smalldatetime] NULL ,"
        SQL += " [a_ssaat]    [smalldatetime] NULL ,"
        SQL += " [a_suserid]  [int]   NULL ,"
        SQL += " [a_ktarih]   [smalldatetime] NULL ,"
        SQL += " [a_ksaat]    [smalldatetime] NULL ,"
        SQL += " [a_kuserid]  [int]   NULL ,"
        SQL += " [a_durum]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_yer]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adsnosu] [int]   NULL ,"
        SQL += " [a_fatid]   [int]   NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_adskapat] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_adid], "
        SQL += " [a_adsira] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_panmas] ("
        SQL += " [a_pid]    [int]   NOT NULL ,"
        SQL += " [a_adi]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_panmas] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_pid] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_pandet] ("
        SQL += " [a_pid]    [int]   NOT NULL ,"
        SQL += " [a_sat]    [int]   NOT NULL ,"
        SQL += " [a_sut]    [int]   NOT NULL ,"
        SQL += " [a_sid]    [int]   NOT NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_pandet] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_pid], "
        SQL += " [a_sat], "
        SQL += " [a_sut] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_urundetay] ("
        SQL += " [a_sid]    [int]   NOT NULL ,"
        SQL += " [a_not]    [nvarchar] (50) COLLATE Turkish_CI_AS NOT NULL ,"
        ' The key (a_sid, a_not) compares a_not under Turkish_CI_AS, so each product may hold a
        ' given note text only once, ignoring letter case.
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_urundetay] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_sid], "
        SQL += " [a_not] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = ""
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_menumas] ("
        SQL += " [a_id]     [int] NOT NULL ,"
        SQL += " [a_kod]    [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_durum]  [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sira]   [int] NULL ,"
        SQL += " [a_cuser]  [int] NULL ,"
        SQL += " [a_cdate]  [smalldatetime] NULL ,"
        SQL += " [a_ctime]  [smalldatetime] NULL ,"
        SQL += " [a_muser]  [int] NULL ,"
        SQL += " [a_mdate]  [smalldatetime] NULL ,"
        SQL += " [a_mtime]  [smalldatetime] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_menumas] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id]"
        SQL += " )  ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = ""
        ' a_mik here is an int, unlike the float a_mik of the adisyon tables. The key (a_id,
        ' a_sid) lets each a_sid appear once under each a_id.
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_menudet] ("
        SQL += " [a_id]     [int] NOT NULL ,"
        SQL += " [a_sid]    [int] NOT NULL ,"
        SQL += " [a_fiyat]  [float] NULL ,"
        SQL += " [a_mik]    [int] NULL ,"
        SQL += " [a_cuser]  [int] NULL ,"
        SQL += " [a_cdate]  [smalldatetime] NULL ,"
        SQL += " [a_ctime]  [smalldatetime] NULL ,"
        SQL += " [a_muser]  [int] NULL ,"
        SQL += " [a_mdate]  [smalldatetime] NULL ,"
        SQL += " [a_mtime]  [smalldatetime] NULL ,"
        ' The _1 suffix is part of the constraint name, and any statement that refers to this
        ' primary key by name must include it.
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_menudet_1] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id],"
        SQL += " [a_sid]"
        SQL += " )  ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = ""
        ' men_menu2mas repeats men_menumas with one extra nullable int, a_sid. Its detail table
        ' below repeats men_menudet, including the _1 suffix on its key name.
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_menu2mas] ("
        SQL += " [a_id]     [int] NOT NULL ,"
        SQL += " [a_kod]    [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_durum]  [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sid]    [int] NULL ,"
        SQL += " [a_sira]   [int] NULL ,"
        SQL += " [a_cuser]  [int] NULL ,"
        SQL += " [a_cdate]  [smalldatetime] NULL ,"
        SQL += " [a_ctime]  [smalldatetime] NULL ,"
        SQL += " [a_muser]  [int] NULL ,"
        SQL += " [a_mdate]  [smalldatetime] NULL ,"
        SQL += " [a_mtime]  [smalldatetime] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_menu2mas] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id]"
        SQL += " )  ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = ""
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_menu2det] ("
        SQL += " [a_id]     [int] NOT NULL ,"
        SQL += " [a_sid]    [int] NOT NULL ,"
        SQL += " [a_fiyat]  [float] NULL ,"
        SQL += " [a_mik]    [int] NULL ,"
        SQL += " [a_cuser]  [int] NULL ,"
        SQL += " [a_cdate]  [smalldatetime] NULL ,"
        SQL += " [a_ctime]  [smalldatetime] NULL ,"
        SQL += " [a_muser]  [int] NULL ,"
        SQL += " [a_mdate]  [smalldatetime] NULL ,"
        SQL += " [a_mtime]  [smalldatetime] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_menu2det_1] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id],"
        SQL += " [a_sid]"
        SQL += " )  ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = ""
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_max_id] ("
        SQL += " [a_tur]     [int] NOT NULL ,"
        SQL += " [a_sayac]   [int] NOT NULL ,"
        ' a_tur alone is the key and a_sayac cannot be null, so each a_tur holds exactly one
        ' counter value.
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_max_id] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_tur]"
        SQL += " )  ON [PRIMARY] "
        SQL += " ) ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "pda_tanim] ("
        ' a_adi is the primary key, so each handheld is identified by a unique name, compared
        ' case-insensitively under Turkish_CI_AS.
        SQL += " [a_adi]      [nvarchar] (200) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_port]     [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sube]     [int] NULL ,"
        SQL += " [a_yol]      [nvarchar] (200) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "pda_tanim] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_adi] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY] "
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_pserver] ("
        SQL += " [a_id]       [nvarchar] (50) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_tur]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_pda]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_user]     [int]  NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_saat]     [smalldatetime] NULL ,"
        SQL += " [a_komut]    [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_veri]     [text] COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_durum]    [nvarchar] (1) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sube]     [int]  NULL ,"
        SQL += " [a_masa]     [int]  NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_pserver] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY] "
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_pserver_arsiv] ("
        ' men_pserver_arsiv repeats the men_pserver layout column for column, including a string
        ' a_id key and a text a_veri. T-SQL cannot compare a text column with = or sort on it.
        SQL += " [a_id]       [nvarchar] (50) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_tur]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_pda]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_user]     [int]  NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_saat]     [smalldatetime] NULL ,"
        SQL += " [a_komut]    [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_veri]     [text] COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_durum]    [nvarchar] (1) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sube]     [int]  NULL ,"
        SQL += " [a_masa]     [int]  NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_pserver_arsiv] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY] "
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        ' The working company and its branch are seeded only when tbl_firma is new, so that
        ' Firma_Subesi has company 1 (tables tbl_001_...) and its branch to choose.
        SQL = "CREATE TABLE [tbl_firma] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_tbl_firma] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        If eyaz.SQL_KOS(SQL, False) Then
            ' The seed values go in as parameters @p0 and @p1, with the Object array ordered to
            ' match them, rather than being spliced into the statement text.
            SQL = "INSERT INTO tbl_firma (a_id, a_adi) VALUES (@p0, @p1)"
            eyaz.SQL_KOS(SQL, False, New Object() {1, "Firma 1"})
            ' The sube seed is guarded by the tbl_firma CREATE, not by the sube CREATE. It runs
            ' whenever tbl_firma is new, and the key on sube.a_id rejects it if a row with a_id 1
            ' is already there.
            SQL = "INSERT INTO " & eyaz.KUL.tfrm & "sube (a_id, a_kod, a_adi, a_yazyol) VALUES (@p0, @p1, @p2, @p3)"
            eyaz.SQL_KOS(SQL, False, New Object() {1, "1", "Merkez", "YAZ.BAT"})
        End If
        '******************************************************************
        SQL = "CREATE TABLE [tbl_user] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_kod]      [nvarchar] (20) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_perid]    [int] NULL ,"
        SQL += " [a_depoid]   [int] NULL ,"
        SQL += " CONSTRAINT [PK_tbl_user] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [tbl_userfrm] ("
        SQL += " [a_userid]   [int] NOT NULL ,"
        SQL += " [a_firma]    [int] NOT NULL ,"
        SQL += " [a_depoid]   [int] NULL ,"
        SQL += " [a_kasaid]   [int] NULL ,"
        SQL += " [a_bankaid]  [int] NULL ,"
        SQL += " [a_perid]    [int] NULL ,"
        SQL += " CONSTRAINT [PK_tbl_userfrm] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_userid], "
        SQL += " [a_firma] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [tbl_parametre] ("
        SQL += " [a_userid]   [int] NOT NULL ,"
        SQL += " [a_prmid]    [nvarchar] (50) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_deger]    [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_tbl_parametre] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_userid], "
        SQL += " [a_prmid] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [tbl_dovkur] ("
        SQL += " [a_tarih]    [smalldatetime] NOT NULL ,"
        SQL += " [a_did]      [int] NOT NULL ,"
        SQL += " [a_mbalis]   [float] NULL ,"
        SQL += " [a_mbsatis]  [float] NULL ,"
        SQL += " [a_spalis]   [float] NULL ,"
        SQL += " [a_spsatis]  [float] NULL ,"
        SQL += " [a_x1alis]   [float] NULL ,"
        SQL += " [a_x1satis]  [float] NULL ,"
        SQL += " [a_x2alis]   [float] NULL ,"
        SQL += " [a_x2satis]  [float] NULL ,"
        SQL += " CONSTRAINT [PK_tbl_dovkur] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_tarih], "
        SQL += " [a_did] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [tbl_arasira] ("
        SQL += " [a_modul]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_baslik]   [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sira]     [int] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [tbl_DGV_COL_SET] ("
        SQL += " [a_proje]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_form]     [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_dgvname]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_colname]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_userid]   [int] NULL ,"
        SQL += " [a_sira]     [int] NULL ,"
        SQL += " [a_genislik] [int] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [TBL_TASARIM] ("
        SQL += " [a_id]       [int] NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_turid1]   [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_turid2]   [nvarchar] (50) COLLATE Turkish_CI_AS NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        ' No screen edits the report classes, and a report is saved only with one.
        SQL = "CREATE TABLE [TBL_FR_SINIF] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_TBL_FR_SINIF] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        If eyaz.SQL_KOS(SQL, False) Then
            SQL = "INSERT INTO TBL_FR_SINIF (a_id, a_adi) VALUES (@p0, @p1)"
            eyaz.SQL_KOS(SQL, False, New Object() {1, "Genel"})
        End If
        '******************************************************************
        SQL = "CREATE TABLE [TBL_FR_GRUP1] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_adi]      [nvarchar] (200) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_TBL_FR_GRUP1] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [TBL_FR_GRUP2] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_adi]      [nvarchar] (200) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_a_id]     [int] NULL ,"
        SQL += " CONSTRAINT [PK_TBL_FR_GRUP2] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [TBL_FR_RAPOR] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_adi]      [nvarchar] (200) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sinif]    [int] NULL ,"
        SQL += " [a_g1_id]    [int] NULL ,"
        SQL += " [a_g2_id]    [int] NULL ,"
        SQL += " [a_fadi]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_file]     [ntext] COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sql]      [ntext] COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sql1]     [ntext] COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sql2]     [ntext] COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sql3]     [ntext] COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sql4]     [ntext] COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sql5]     [ntext] COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_TBL_FR_RAPOR] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [TBL_FR_RAPKR] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_sira]     [int] NOT NULL ,"
        SQL += " [a_tur]      [nvarchar] (20) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sanal]    [int] NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_kos]      [nvarchar] (20) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_deg1]     [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_deg2]     [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_bag]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_bsql]     [ntext] COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_TBL_FR_RAPKR] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id], "
        SQL += " [a_sira] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        ' The report server is the program's own database: its row takes the server, login and
        ' catalog from the main connection string and the working folder for the report files.
        SQL = "CREATE TABLE [men_raserver] ("
        ' men_raserver has no key and no tfrm prefix despite its men_ name, so the whole database
        ' has one such table, and nothing at the database level stops a second row.
        SQL += " [a_ip]       [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_user]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_pas]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_dataname] [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_rapyol]   [nvarchar] (250) COLLATE Turkish_CI_AS NULL"
        SQL += " )  ON [PRIMARY]"
        If eyaz.SQL_KOS(SQL, False) Then
            ' DbConnectionStringBuilder splits the string into key/value pairs and looks keys up
            ' without regard to case, but it does not map synonyms. If eyaz.B_SQL says Server=
            ' rather than Data Source=, DEGER(0) ends up as an empty string.
            Dim BAG As New System.Data.Common.DbConnectionStringBuilder()
            Dim ADLAR() As String = {"Data Source", "User ID", "Password", "Initial Catalog"}
            ' DEGER(4) has indices 0 to 4, five slots, one per placeholder in the INSERT below.
            Dim DEGER(4) As Object
            BAG.ConnectionString = eyaz.B_SQL
            For i As Integer = 0 To 3
                ' TryGetValue writes into DEGER(i) through its ByRef parameter. When a key is
                ' absent the slot is set to an empty string, so every parameter has a value.
                If Not BAG.TryGetValue(ADLAR(i), DEGER(i)) Then DEGER(i) = ""
            Next
            ' The report folder is the working folder, wherever it is moved (as Data Source=. is).
            DEGER(4) = ".\"
            SQL = "INSERT INTO men_raserver (a_ip, a_user, a_pas, a_dataname, a_rapyol) VALUES (@p0, @p1, @p2, @p3, @p4)"
            ' The five values go in by position: Data Source to a_ip, User ID to a_user, Password
            ' to a_pas, Initial Catalog to a_dataname and the folder to a_rapyol.
            eyaz.SQL_KOS(SQL, False, DEGER)
        End If
        '******************************************************************
        SQL = "CREATE TABLE [tbl_site] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_adi]      [nvarchar] (150) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sira]     [int] NULL ,"
        SQL += " [a_mahid]    [int] NULL ,"
        SQL += " CONSTRAINT [PK_tbl_site] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [POL_USER] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_kod]      [nvarchar] (20) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sifre]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_POL_USER] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        ' a_id is an IDENTITY: Adisyon_Fisleri.Ekle reads it back with SCOPE_IDENTITY().
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_adisyonmas] ("
        SQL += " [a_id]       [int] IDENTITY(1,1) NOT NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_saat]     [smalldatetime] NULL ,"
        SQL += " [a_mid]      [int] NULL ,"
        SQL += " [a_subeid]   [int] NULL ,"
        SQL += " [a_not]      [nvarchar] (200) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_cari_id]  [int] NULL ,"
        SQL += " [a_gunsira]  [int] NULL ,"
        SQL += " [a_fisno]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_kisi_sayisi] [int] NULL ,"
        SQL += " [a_durum]    [int] NULL ,"
        SQL += " [a_userid]   [int] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_adisyonmas] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_yetki_user] ("
        SQL += " [a_userid]   [int] NOT NULL ,"
        SQL += " [a_tutkap]   [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_urukap]   [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adiyaz]   [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_mutyaz]   [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_bedelsiz] [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_ikram]    [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_iptal]    [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_acikhesap] [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "men_yetki_user] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_userid] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        ' The deleted copy of men_pdasiparis; Db_Guncelle adds its a_master_id.
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "men_pdasiparissil] ("
        SQL += " [a_pda]      [nvarchar] (20) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sira]     [int] NULL ,"
        SQL += " [a_mid]      [int] NULL ,"
        SQL += " [a_sid]      [int] NULL ,"
        SQL += " [a_adet]     [int] NULL ,"
        SQL += " [a_porsiyon] [float] NULL ,"
        SQL += " [a_mik]      [float] NULL ,"
        SQL += " [a_brf]      [float] NULL ,"
        SQL += " [a_tut]      [float] NULL ,"
        SQL += " [a_not]      [nvarchar] (200) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_saat]     [smalldatetime] NULL ,"
        SQL += " [a_userid]   [int] NULL ,"
        SQL += " [a_yildiz]   [nvarchar] (10) COLLATE Turkish_CI_AS NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        ' Db_Guncelle adds a_mahid.
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "cari] ("
        ' a_id is the only key and is supplied by the caller. a_bbakiye, a_abakiye and a_bakiye
        ' are separate floats and a_bakiyetur a single character, and the table does not relate
        ' them to each other. kasa and banka repeat the same four columns.
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_kod]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_aadi]     [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_ilgili]   [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_unvan1]   [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_unvan2]   [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fadres1]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fadres2]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fadres3]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fsehir]   [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fulke]    [int] NULL ,"
        SQL += " [a_ftel]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fistel1]  [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fistel2]  [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fgsm]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fgsm2]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_ffax]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_stel]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sgsm]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sfax]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_femail]   [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fweb]     [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_vn]       [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_vd]       [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_barkod]   [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_ack]      [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_iskoran]  [float] NULL ,"
        SQL += " [a_bbakiye]  [float] NULL ,"
        SQL += " [a_abakiye]  [float] NULL ,"
        SQL += " [a_bakiye]   [float] NULL ,"
        SQL += " [a_bakiyetur] [nvarchar] (1) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "cari] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "stok] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_kod]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_aadi]     [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tur]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_birim]    [nvarchar] (20) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_barkod]   [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_okod]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_grup1]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_grup2]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_grup3]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_grup4]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_grup5]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_grup6]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_marka]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_model]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_raf]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_yazar]    [int] NULL ,"
        SQL += " [a_yayinevi] [int] NULL ,"
        SQL += " [a_sfiyat]   [float] NULL ,"
        SQL += " [a_afiyat]   [float] NULL ,"
        SQL += " [a_sfkurid]  [int] NULL ,"
        SQL += " [a_afkurid]  [int] NULL ,"
        SQL += " [a_fcarp]    [float] NULL ,"
        SQL += " [a_ofiyat1]  [float] NULL ,"
        SQL += " [a_ofiyat2]  [float] NULL ,"
        SQL += " [a_ofiyat3]  [float] NULL ,"
        SQL += " [a_ofiyat4]  [float] NULL ,"
        SQL += " [a_ofiyat5]  [float] NULL ,"
        SQL += " [a_ofiyat6]  [float] NULL ,"
        SQL += " [a_ofkurid1] [int] NULL ,"
        SQL += " [a_ofkurid2] [int] NULL ,"
        SQL += " [a_ofkurid3] [int] NULL ,"
        SQL += " [a_ofkurid4] [int] NULL ,"
        SQL += " [a_ofkurid5] [int] NULL ,"
        SQL += " [a_ofkurid6] [int] NULL ,"
        SQL += " [a_sakdvor]  [float] NULL ,"
        SQL += " [a_xursur]   [int] NULL ,"
        SQL += " [a_fliste]   [nvarchar] (1) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_afliste]  [int] NULL ,"
        SQL += " [a_sfliste]  [int] NULL ,"
        SQL += " [a_giren]    [float] NULL ,"
        SQL += " [a_cikan]    [float] NULL ,"
        SQL += " [a_kalan]    [float] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "stok] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "stoktur] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_kod]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_kiskod]   [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_uyar]     [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "stoktur] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "stoktur1] ("
        SQL += " [a_gid]      [int] NULL ,"
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_kod]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "stoktur1] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "stoktur2] ("
        SQL += " [a_gid]      [int] NULL ,"
        SQL += " [a_gid1]     [int] NULL ,"
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_kod]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "stoktur2] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "stoktur3] ("
        SQL += " [a_gid]      [int] NULL ,"
        SQL += " [a_gid1]     [int] NULL ,"
        SQL += " [a_gid2]     [int] NULL ,"
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_kod]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "stoktur3] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "yazar] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "yazar] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "yayinevi] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "yayinevi] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "ambar] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "ambar] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "stokambar] ("
        SQL += " [a_ambar_id] [int] NOT NULL ,"
        SQL += " [a_stok_id]  [int] NOT NULL ,"
        SQL += " [a_giren]    [float] NULL ,"
        SQL += " [a_cikan]    [float] NULL ,"
        SQL += " [a_kalan]    [float] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "stokambar] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_ambar_id], "
        SQL += " [a_stok_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "kasa] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_kod]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_bbakiye]  [float] NULL ,"
        SQL += " [a_abakiye]  [float] NULL ,"
        SQL += " [a_bakiye]   [float] NULL ,"
        SQL += " [a_bakiyetur] [nvarchar] (1) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "kasa] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "banka] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_kod]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tekor]    [float] NULL ,"
        SQL += " [a_takor]    [float] NULL ,"
        SQL += " [a_serkdv]   [float] NULL ,"
        SQL += " [a_hesgun]   [int] NULL ,"
        SQL += " [a_bbakiye]  [float] NULL ,"
        SQL += " [a_abakiye]  [float] NULL ,"
        SQL += " [a_bakiye]   [float] NULL ,"
        SQL += " [a_bakiyetur] [nvarchar] (1) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "banka] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "bankatakor] ("
        SQL += " [a_bankaid]  [int] NOT NULL ,"
        SQL += " [a_taksay]   [int] NOT NULL ,"
        SQL += " [a_oran]     [float] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "bankatakor] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_bankaid], "
        SQL += " [a_taksay] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "odetur] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "odetur] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "psis] ("
        SQL += " [a_durum]    [int] NULL ,"
        SQL += " [a_puan]     [float] NULL ,"
        SQL += " [a_ytl]      [float] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "puan] ("
        SQL += " [a_fattip]   [nvarchar] (20) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_odetur]   [int] NULL ,"
        SQL += " [a_stokid]   [int] NULL ,"
        SQL += " [a_puan]     [float] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "puancari] ("
        SQL += " [a_cid]      [int] NULL ,"
        SQL += " [a_tip]      [int] NULL ,"
        SQL += " [a_sira]     [int] NULL ,"
        SQL += " [a_fattur]   [int] NULL ,"
        SQL += " [a_fatid]    [int] NULL ,"
        SQL += " [a_fattar]   [smalldatetime] NULL ,"
        SQL += " [a_fattutar] [float] NULL ,"
        SQL += " [a_fatodtur] [int] NULL ,"
        SQL += " [a_kpuan]    [float] NULL ,"
        SQL += " [a_hpuan]    [float] NULL ,"
        SQL += " [a_kytl]     [float] NULL ,"
        SQL += " [a_hytl]     [float] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "flistem] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_subeid]   [int] NULL ,"
        SQL += " [a_aktif]    [nvarchar] (1) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_bastar]   [smalldatetime] NULL ,"
        SQL += " [a_bittar]   [smalldatetime] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "flistem] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "flisted] ("
        SQL += " [a_fid]      [int] NOT NULL ,"
        SQL += " [a_sid]      [int] NOT NULL ,"
        SQL += " [a_afiyat]   [float] NULL ,"
        SQL += " [a_sfiyat]   [float] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "flisted] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_fid], "
        SQL += " [a_sid] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "kilit] ("
        SQL += " [a_form]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tur]      [int] NULL ,"
        SQL += " [a_id]       [int] NULL ,"
        SQL += " [a_sira]     [int] NULL ,"
        SQL += " [a_user]     [int] NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_saat]     [smalldatetime] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "kaylog] ("
        SQL += " [a_userid]   [int] NULL ,"
        SQL += " [a_starih]   [smalldatetime] NULL ,"
        SQL += " [a_ssaat]    [smalldatetime] NULL ,"
        SQL += " [a_sistem]   [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_islem]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tur]      [int] NULL ,"
        SQL += " [a_id]       [int] NULL ,"
        SQL += " [a_kod]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_belge]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adi]      [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_notlar]   [nvarchar] (250) COLLATE Turkish_CI_AS NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        ' SiparisWeb numbers new customers by updating the KART counter row, so it is seeded.
        SQL = "CREATE TABLE [" & eyaz.KUL.tfrm & "maxid] ("
        SQL += " [a_tur]      [nvarchar] (10) COLLATE Turkish_CI_AS NOT NULL ,"
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_max]      [int] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tfrm & "maxid] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_tur], "
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        If eyaz.SQL_KOS(SQL, False) Then
            ' The counter row starts at a_max 0 under a_tur 'KART' and a_id 1. The composite key
            ' (a_tur, a_id) keeps that pair to one row.
            SQL = "INSERT INTO " & eyaz.KUL.tfrm & "maxid (a_tur, a_id, a_max) VALUES (@p0, @p1, @p2)"
            eyaz.SQL_KOS(SQL, False, New Object() {"KART", 1, 0})
        End If
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tper & "stkcmas] ("
        SQL += " [a_tur]      [int] NULL ,"
        SQL += " [a_id]       [int] NULL ,"
        SQL += " [a_kod]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_bno]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_ack]      [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_cari_id]  [int] NULL ,"
        SQL += " [a_ambar_id] [int] NULL ,"
        SQL += " [a_oplan_id] [int] NULL ,"
        SQL += " [a_personel] [int] NULL ,"
        SQL += " [a_giskonto] [float] NULL ,"
        SQL += " [a_isktop]   [float] NULL ,"
        SQL += " [a_kdvtop]   [float] NULL ,"
        SQL += " [a_otvtop]   [float] NULL ,"
        SQL += " [a_tuttop]   [float] NULL ,"
        SQL += " [a_kdvtevora] [float] NULL ,"
        SQL += " [a_kdvtevtut] [float] NULL ,"
        SQL += " [a_harpuan]  [float] NULL ,"
        SQL += " [a_cuser]    [int] NULL ,"
        SQL += " [a_cdate]    [smalldatetime] NULL ,"
        SQL += " [a_ctime]    [smalldatetime] NULL ,"
        SQL += " [a_muser]    [int] NULL ,"
        SQL += " [a_mdate]    [smalldatetime] NULL ,"
        SQL += " [a_mtime]    [smalldatetime] NULL ,"
        SQL += " [a_bloke]    [int] NULL ,"
        SQL += " [a_kesin]    [int] NULL ,"
        SQL += " [a_fcari]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fadres1]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fadres2]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fvno]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fvda]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_ka]       [nvarchar] (1) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_irsaliye] [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_irsaliyetar] [smalldatetime] NULL ,"
        SQL += " [a_vadetarihi] [smalldatetime] NULL ,"
        SQL += " [a_fattur]   [int] NULL ,"
        SQL += " [a_katur]    [int] NULL ,"
        SQL += " [a_kayer]    [int] NULL ,"
        SQL += " [a_taksay]   [int] NULL ,"
        SQL += " [a_dkatur]   [int] NULL ,"
        SQL += " [a_dkayer]   [int] NULL ,"
        SQL += " [a_dtaksay]  [int] NULL ,"
        SQL += " [a_komtut]   [float] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tper & "stkcdet] ("
        SQL += " [a_tur]      [int] NULL ,"
        SQL += " [a_id]       [int] NULL ,"
        SQL += " [a_fattur]   [int] NULL ,"
        SQL += " [a_fatid]    [int] NULL ,"
        SQL += " [a_sira]     [int] NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_cari_id]  [int] NULL ,"
        SQL += " [a_stok_id]  [int] NULL ,"
        SQL += " [a_ambar_id] [int] NULL ,"
        SQL += " [a_mik]      [float] NULL ,"
        SQL += " [a_brmfiy]   [float] NULL ,"
        SQL += " [a_kdv]      [float] NULL ,"
        SQL += " [a_kdvtut]   [float] NULL ,"
        SQL += " [a_isk]      [float] NULL ,"
        SQL += " [a_isk1]     [float] NULL ,"
        SQL += " [a_isk2]     [float] NULL ,"
        SQL += " [a_isktut]   [float] NULL ,"
        SQL += " [a_tutar]    [float] NULL ,"
        SQL += " [a_otv]      [float] NULL ,"
        SQL += " [a_otvtut]   [float] NULL ,"
        SQL += " [a_ack]      [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_bloke]    [int] NULL ,"
        SQL += " [a_kesin]    [int] NULL ,"
        SQL += " [a_perid]    [int] NULL ,"
        SQL += " [a_sbrm]     [nvarchar] (20) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sbrmcrp]  [float] NULL ,"
        SQL += " [a_sbrmmik]  [float] NULL ,"
        SQL += " [a_sbrmfiy]  [float] NULL ,"
        SQL += " [a_did]      [int] NULL ,"
        SQL += " [a_dtut]     [float] NULL ,"
        SQL += " [a_dkur]     [float] NULL ,"
        SQL += " [a_durum]    [int] NULL ,"
        SQL += " [a_atar]     [smalldatetime] NULL ,"
        SQL += " [a_masmer]   [int] NULL ,"
        SQL += " [a_masyer]   [int] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tper & "stkhmas] ("
        SQL += " [a_gc]       [nvarchar] (1) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tur]      [int] NULL ,"
        SQL += " [a_id]       [int] NULL ,"
        SQL += " [a_kod]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_bno]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_ack]      [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_cari_id]  [int] NULL ,"
        SQL += " [a_ambar_id] [int] NULL ,"
        SQL += " [a_oplan_id] [int] NULL ,"
        SQL += " [a_personel] [int] NULL ,"
        SQL += " [a_giskonto] [float] NULL ,"
        SQL += " [a_isktop]   [float] NULL ,"
        SQL += " [a_kdvtop]   [float] NULL ,"
        SQL += " [a_otvtop]   [float] NULL ,"
        SQL += " [a_tuttop]   [float] NULL ,"
        SQL += " [a_kdvtevora] [float] NULL ,"
        SQL += " [a_kdvtevtut] [float] NULL ,"
        SQL += " [a_harpuan]  [float] NULL ,"
        SQL += " [a_cuser]    [int] NULL ,"
        SQL += " [a_cdate]    [smalldatetime] NULL ,"
        SQL += " [a_ctime]    [smalldatetime] NULL ,"
        SQL += " [a_muser]    [int] NULL ,"
        SQL += " [a_mdate]    [smalldatetime] NULL ,"
        SQL += " [a_mtime]    [smalldatetime] NULL ,"
        SQL += " [a_bloke]    [int] NULL ,"
        SQL += " [a_kesin]    [int] NULL ,"
        SQL += " [a_fcari]    [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fadres1]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fadres2]  [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fvno]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_fvda]     [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_ka]       [nvarchar] (1) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_irsaliye] [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_irsaliyetar] [smalldatetime] NULL ,"
        SQL += " [a_vadetarihi] [smalldatetime] NULL ,"
        SQL += " [a_fattur]   [int] NULL ,"
        SQL += " [a_katur]    [int] NULL ,"
        SQL += " [a_kayer]    [int] NULL ,"
        SQL += " [a_taksay]   [int] NULL ,"
        SQL += " [a_dkatur]   [int] NULL ,"
        SQL += " [a_dkayer]   [int] NULL ,"
        SQL += " [a_dtaksay]  [int] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tper & "stkhdet] ("
        SQL += " [a_gc]       [nvarchar] (1) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tur]      [int] NULL ,"
        SQL += " [a_id]       [int] NULL ,"
        SQL += " [a_fattur]   [int] NULL ,"
        SQL += " [a_fatid]    [int] NULL ,"
        SQL += " [a_sira]     [int] NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_cari_id]  [int] NULL ,"
        SQL += " [a_stok_id]  [int] NULL ,"
        SQL += " [a_ambar_id] [int] NULL ,"
        SQL += " [a_mik]      [float] NULL ,"
        SQL += " [a_brmfiy]   [float] NULL ,"
        SQL += " [a_kdv]      [float] NULL ,"
        SQL += " [a_kdvtut]   [float] NULL ,"
        SQL += " [a_isk]      [float] NULL ,"
        SQL += " [a_isk1]     [float] NULL ,"
        SQL += " [a_isk2]     [float] NULL ,"
        SQL += " [a_isktut]   [float] NULL ,"
        SQL += " [a_tutar]    [float] NULL ,"
        SQL += " [a_otv]      [float] NULL ,"
        SQL += " [a_otvtut]   [float] NULL ,"
        SQL += " [a_ack]      [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_bloke]    [int] NULL ,"
        SQL += " [a_kesin]    [int] NULL ,"
        SQL += " [a_perid]    [int] NULL ,"
        SQL += " [a_sbrm]     [nvarchar] (20) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sbrmcrp]  [float] NULL ,"
        SQL += " [a_sbrmmik]  [float] NULL ,"
        SQL += " [a_sbrmfiy]  [float] NULL ,"
        SQL += " [a_did]      [int] NULL ,"
        SQL += " [a_dtut]     [float] NULL ,"
        SQL += " [a_dkur]     [float] NULL ,"
        SQL += " [a_durum]    [int] NULL ,"
        SQL += " [a_atar]     [smalldatetime] NULL ,"
        SQL += " [a_masmer]   [int] NULL ,"
        SQL += " [a_masyer]   [int] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tper & "nakitgc] ("
        SQL += " [a_tur]      [int] NULL ,"
        SQL += " [a_id]       [int] NULL ,"
        SQL += " [a_gc]       [nvarchar] (1) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_kasa_id]  [int] NULL ,"
        SQL += " [a_banka_id] [int] NULL ,"
        SQL += " [a_islemno]  [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_belgeno]  [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_ref_id]   [int] NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_ack]      [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_mebla]    [float] NULL ,"
        SQL += " [a_yer]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_yerid]    [int] NULL ,"
        SQL += " [a_yertur]   [int] NULL ,"
        SQL += " [a_did]      [int] NULL ,"
        SQL += " [a_dtut]     [float] NULL ,"
        SQL += " [a_dkur]     [float] NULL ,"
        SQL += " [a_cuser]    [int] NULL ,"
        SQL += " [a_cdate]    [smalldatetime] NULL ,"
        SQL += " [a_ctime]    [smalldatetime] NULL ,"
        SQL += " [a_muser]    [int] NULL ,"
        SQL += " [a_mdate]    [smalldatetime] NULL ,"
        SQL += " [a_mtime]    [smalldatetime] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tper & "uretimgc] ("
        SQL += " [a_tur]      [int] NULL ,"
        SQL += " [a_id]       [int] NULL ,"
        SQL += " [a_gc]       [nvarchar] (1) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_cari_id]  [int] NULL ,"
        SQL += " [a_kasa_id]  [int] NULL ,"
        SQL += " [a_banka_id] [int] NULL ,"
        SQL += " [a_islemno]  [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_belgeno]  [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_ref_id]   [int] NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_ack]      [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_mebla]    [float] NULL ,"
        SQL += " [a_yer]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_yerid]    [int] NULL ,"
        SQL += " [a_cuser]    [int] NULL ,"
        SQL += " [a_cdate]    [smalldatetime] NULL ,"
        SQL += " [a_ctime]    [smalldatetime] NULL ,"
        SQL += " [a_muser]    [int] NULL ,"
        SQL += " [a_mdate]    [smalldatetime] NULL ,"
        SQL += " [a_mtime]    [smalldatetime] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tper & "faturakapat] ("
        SQL += " [a_ftur]     [int] NULL ,"
        SQL += " [a_fid]      [int] NULL ,"
        SQL += " [a_sira]     [int] NULL ,"
        SQL += " [a_evrak]    [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_refid]    [int] NULL ,"
        SQL += " [a_etur]     [int] NULL ,"
        SQL += " [a_eid]      [int] NULL ,"
        SQL += " [a_cstur]    [nvarchar] (10) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_masterid] [int] NULL ,"
        SQL += " [a_cihazid]  [int] NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_ack]      [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_tutar]    [float] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tper & "carihar] ("
        SQL += " [a_tur]      [int] NOT NULL ,"
        SQL += " [a_id]       [int] IDENTITY(1,1) NOT NULL ,"
        SQL += " [a_cari_id]  [int] NULL ,"
        SQL += " [a_islemno]  [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_belgeno]  [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_ref_id]   [int] NULL ,"
        SQL += " [a_tarih]    [smalldatetime] NULL ,"
        SQL += " [a_ack]      [nvarchar] (250) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_mebla]    [float] NULL ,"
        SQL += " [a_yer]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_yerid]    [int] NULL ,"
        SQL += " [a_yertur]   [int] NULL ,"
        SQL += " [a_tip]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_vtarih]   [smalldatetime] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tper & "carihar] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tper & "uagacmas] ("
        SQL += " [a_tur]      [int] NULL ,"
        SQL += " [a_id]       [int] NULL ,"
        SQL += " [a_kod]      [nvarchar] (50) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_sipadi]   [nvarchar] (100) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_adet]     [float] NULL ,"
        SQL += " [a_cari_id]  [int] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tper & "uagacdet] ("
        SQL += " [a_tur]      [int] NULL ,"
        SQL += " [a_id]       [int] NULL ,"
        SQL += " [a_stok_id]  [int] NULL ,"
        SQL += " [a_mik]      [float] NULL ,"
        SQL += " [a_brmfiy]   [float] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tper & "uagacsube] ("
        SQL += " [a_tur]      [int] NULL ,"
        SQL += " [a_id]       [int] NULL ,"
        SQL += " [a_subeid]   [int] NULL ,"
        SQL += " [a_otouret]  [int] NULL"
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
        SQL = "CREATE TABLE [" & eyaz.KUL.tper & "maxid] ("
        SQL += " [a_id]       [int] NOT NULL ,"
        SQL += " [a_gc]       [nvarchar] (1) COLLATE Turkish_CI_AS NULL ,"
        SQL += " [a_deger]    [int] NULL ,"
        SQL += " [a_max]      [int] NULL ,"
        SQL += " CONSTRAINT [PK_" & eyaz.KUL.tper & "maxid] PRIMARY KEY  CLUSTERED "
        SQL += " ("
        SQL += " [a_id] "
        SQL += " )  ON [PRIMARY] "
        SQL += " )  ON [PRIMARY]"
        eyaz.SQL_KOS(SQL, False)
        '******************************************************************
    End Sub
    '******************************************************************
    Public Sub DGV_Data_Yukle(ByRef DGV As DataGridView, ByVal Dt As DataTable)
        ' Fills DGV from Dt by matching each grid column's Name to the Dt column of the same name.
        ' Dt columns without a matching grid column are ignored. Every grid column Name must exist
        ' in Dt, or the row lookup throws an ArgumentException. An empty Dt leaves the grid
        ' cleared.
        Dim i As Integer = 0
        Dim ii As Integer = 0
        ' c1 to c4 are typed holders. Each value passes through the holder for its branch before
        ' it reaches the cell, so the cell receives that variable's type.
        Dim c1 As Integer = 0
        Dim c2 As Double = 0
        Dim c3 As Date = Now.Date
        Dim c4 As String = ""
        '*****************************************************************************
        DGV.Rows.Clear()
        '*****************************************************************************
        For i = 0 To Dt.Rows.Count - 1
            ' Rows.Add(1) appends one empty row. RowCount - 1 addresses that row only while the
            ' grid shows no new-row placeholder, that is, with AllowUserToAddRows off. With the
            ' placeholder shown, RowCount - 1 is the placeholder itself.
            DGV.Rows.Add(1)
            ' The inner loop walks the grid's columns, not Dt's, so the grid decides which values
            ' are looked up for each row and in what order.
            For ii = 0 To DGV.Columns.Count - 1
                ' The branch follows the runtime type of each cell value, not the DataColumn type.
                ' A null cell yields System.DBNull, so the same column can take different branches
                ' from row to row.
                Select Case Dt.Rows(i)(DGV.Columns(ii).Name).GetType().ToString
                    Case "System.String"
                        ' The same column Name indexes both the Dt row and the grid row, and that
                        ' name is the whole mapping between the two.
                        c4 = eyaz.NULA(Dt, i, DGV.Columns(ii).Name)
                        DGV.Item(DGV.Columns(ii).Name, DGV.RowCount - 1).Value = c4
                    Case "System.Int32"
                        ' NULN's result is stored in the Integer c1, so the cell receives an
                        ' Integer.
                        c1 = eyaz.NULN(Dt, i, DGV.Columns(ii).Name)
                        DGV.Item(DGV.Columns(ii).Name, DGV.RowCount - 1).Value = c1
                    Case "System.Double"
                        ' NULD's result goes through the Double c2, so the cell receives a Double.
                        ' A Single or Decimal value never reaches this branch, because the Select
                        ' compares exact type names.
                        c2 = eyaz.NULD(Dt, i, DGV.Columns(ii).Name)
                        DGV.Item(DGV.Columns(ii).Name, DGV.RowCount - 1).Value = c2
                    Case "System.DateTime"
                        ' DateTime values are read through NULA and assigned to the Date variable
                        ' c3 first, so the cell receives a Date.
                        c3 = eyaz.NULA(Dt, i, DGV.Columns(ii).Name)
                        DGV.Item(DGV.Columns(ii).Name, DGV.RowCount - 1).Value = c3
                    ' A null value leaves the new cell at its default, which is empty for a
                    ' freshly added row.
                    Case "System.DBNull"

                    ' Types with no case of their own, such as Int64, Decimal or Boolean, go
                    ' through NULA.
                    Case Else
                        DGV.Item(DGV.Columns(ii).Name, DGV.RowCount - 1).Value = eyaz.NULA(Dt, i, DGV.Columns(ii).Name)
                End Select
            Next ii
        Next i
    End Sub
    '******************************************************************
End Module
