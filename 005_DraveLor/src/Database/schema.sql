-- Schema of the DraveLor / Winscale database (MariaDB, loaded by scripts/db.sh on first start).
-- Server: --sql-mode=MSSQL ([ ] quoting) --lower-case-table-names=1 (the code spells tables in
-- several cases: kunden/Kunden, Users/USERS, T_PRODUKT/T_Produkt, wägungen/Wägungen, ...)
-- --character-set-server=utf8mb4.
-- Every table the program writes has a primary key (MySqlCommandBuilder needs one): ID_GUID
-- (text; the code stores Guid text and compares it with 'dummy', 'aaaa', ...), ID for USERS/
-- USERGROUPS/ACTIONS. Flags are INT (code tests = 1), weights and prices DOUBLE. Columns are
-- nullable unless the code reads them with CStr/ExecuteScalarString, binds a CheckBox to them
-- or compares them as numbers (the command builder inserts explicit NULLs for columns the code
-- did not set; through writeData a NOT NULL number column left unset is stored as 0).

SET NAMES utf8mb4;
SET SESSION sql_mode = 'MSSQL';

-- ---------------------------------------------------------------------------
-- 1. System / login tables (Database.vb, Login.vb, User.vb, Usergroups.vb,
--    Systemfields.vb)
-- ---------------------------------------------------------------------------

-- Column order matters: User.vb:50 writes grid column index e.ColumnIndex into
-- the DataTable column of the same index; grid order is User.designer.vb:63.
CREATE TABLE [USERS] (
  [ID]             INT          NOT NULL PRIMARY KEY,   -- User.vb:77 GetHighestID("Users","ID")+1
  [Login]          VARCHAR(50)  NOT NULL,               -- Database.vb:600
  [Vorname]        VARCHAR(100) NOT NULL,               -- Database.vb:607 (ExecuteScalarString: NULL would throw)
  [Nachname]       VARCHAR(100) NOT NULL,               -- Database.vb:607
  [password]       VARCHAR(255) NOT NULL,               -- Database.vb:604, value = crypt.encryptString(plain)
  [UsergruppeText] VARCHAR(100) NOT NULL                -- Database.vb:605, must equal a USERGROUPS.Name
);

-- Column order: Usergroups.vb:114 comment "Column 2 is Mask"; grid order Usergroups.designer.vb:64
CREATE TABLE [USERGROUPS] (
  [ID]   INT          NOT NULL PRIMARY KEY,             -- Usergroups.vb:38
  [Name] VARCHAR(100),                                  -- Database.vb:577,610; User.vb:27 ("NAME")
  [Mask] VARCHAR(2000)                                  -- ';'-separated ACTIONS.Name list, Usergroups.vb:111, Login.vb:32
);

CREATE TABLE [ACTIONS] (
  [ID]   INT          NOT NULL PRIMARY KEY,             -- Database.vb:533 ORDER BY ID
  [Name] VARCHAR(100) NOT NULL UNIQUE                   -- Database.vb:506,537 (duplicate names throw at :538)
);

-- All columns read with CStr/CChar/CLng in Database.vb:214-229 -> NULL throws.
CREATE TABLE [SYSTEM_FIELDS] (
  [TABLENAME]          VARCHAR(100) NOT NULL DEFAULT '',
  [NAME]               VARCHAR(100) NOT NULL DEFAULT '',
  [TYPE]               VARCHAR(30)  NOT NULL DEFAULT 'TextBox',  -- TextBox|ComboBox|CheckBox|MultiBox|FormatTextBox (Systemfields.designer.vb:188)
  [HEADER]             VARCHAR(100) NOT NULL DEFAULT '',
  [SIZE]               INT          NOT NULL DEFAULT 100,         -- CLng, UpdateSizeInSystemField
  [DATABIND]           VARCHAR(100) NOT NULL DEFAULT '',
  [ISVISIBLE]          CHAR(1)      NOT NULL DEFAULT 'Y',          -- 'Y'/'N'
  [ISREADONLY]         CHAR(1)      NOT NULL DEFAULT 'N',          -- 'Y'/'N'
  [ISLINKEDWITHTABLE]  VARCHAR(100) NOT NULL DEFAULT '',
  [ISLINKEDWITHCOLUMN] VARCHAR(100) NOT NULL DEFAULT '',
  [SORTORDER]          INT          NOT NULL DEFAULT 0,
  [SHOWINFILTER]       CHAR(1)      NOT NULL DEFAULT 'N',          -- 'Y'/'N'
  [FILTERTABLE]        VARCHAR(100) NOT NULL DEFAULT '',
  [FILTERCOLUMN]       VARCHAR(100) NOT NULL DEFAULT '',
  [FILTERTYPE]         VARCHAR(10)  NOT NULL DEFAULT '',           -- Int|Text|Date|List (Systemfields.designer.vb:269)
  [ID_GUID]            VARCHAR(40)  NOT NULL PRIMARY KEY
);

-- Excel import (004_WinscaleExcel/ImportBaseFormExcel.vb:853): list of tables offered.
CREATE TABLE [ImportTables] (
  [ID_GUID]   VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Tablename] VARCHAR(100) NOT NULL
);

-- ---------------------------------------------------------------------------
-- 2. Master data of the truck-scale screens (005_DraveLor)
-- ---------------------------------------------------------------------------

-- Screen Kunden (LinkedTable inferred "Kunden"); also read as "kunden".
CREATE TABLE [Kunden] (
  [ID_GUID]            VARCHAR(40)  NOT NULL PRIMARY KEY,
  [KundenCode]         INT,                 -- always quoted in SQL ('...'); INT or VARCHAR both work
  [Anrede]             VARCHAR(50),
  [Vorname]            VARCHAR(100),
  [Nachname]           VARCHAR(100),
  [Firmenname]         VARCHAR(100),
  [Straße]             VARCHAR(100),
  [Postleitzahl]       VARCHAR(10),
  [Stadt]              VARCHAR(100),
  [Telefonnummer]      VARCHAR(50),
  [Telefax]            VARCHAR(50),
  [Rechnungsanschrift] VARCHAR(255),
  [Preisstufe]         INT NOT NULL DEFAULT 0, -- 0..9 -> Produkt.PG0..PG9 (Waegung_standart.vb:248)
  [Rabatt]             DOUBLE NOT NULL DEFAULT 0, -- compared, Waegung_standart.vb:227
  [Skonto_Prozent]     DOUBLE NOT NULL DEFAULT 0, -- compared, Waegung_standart.vb:224
  [Skonto_Tage]        INT,
  [Netto_Tage]         INT,
  [MWST]               DOUBLE,
  [freieTageContainer] INT,
  [TageMahnstufe1]     INT NOT NULL DEFAULT 0, -- read as numbers, Ansicht_Kundeninformation.vb:45
  [TageMahnstufe2]     INT NOT NULL DEFAULT 0,
  [TageMahnstufe3]     INT NOT NULL DEFAULT 0,
  [KontoNrLexware]     VARCHAR(50),
  [Sammelrechnung]     INT NOT NULL DEFAULT 0, -- CheckBox, written 1/0
  [VEN_Nummer]         VARCHAR(50),
  [Bonität]            INT NOT NULL DEFAULT 0, -- tested "= 1"
  [Zahlungsvermerk]    VARCHAR(255),
  [Anmerkung]          VARCHAR(255)
);

-- Screen Spediteur (LinkedTable inferred "Spediteure").
CREATE TABLE [Spediteure] (
  [ID_GUID]        VARCHAR(40)  NOT NULL PRIMARY KEY,
  [KundenCode]     INT,                     -- GetHighestID("Spediteure","KundenCode") -> numeric
  [Vorname]        VARCHAR(100),
  [Nachname]       VARCHAR(100),
  [Firmenname]     VARCHAR(100),
  [Straße]         VARCHAR(100),
  [Postleitzahl]   VARCHAR(10),
  [Stadt]          VARCHAR(100),
  [Beförderernr]   VARCHAR(50),
  [Telefonnummer]  VARCHAR(50),
  [Telefax]        VARCHAR(50),
  [Name]           VARCHAR(100)             -- only Waegung_standart.vb:203 (site lookup done on Spediteure; looks like a bug)
);

-- Screen Fahrzeuge (LinkedTable inferred "Fahrzeuge").
CREATE TABLE [Fahrzeuge] (
  [ID_GUID]      VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Kennzeichen]  VARCHAR(30),
  [Kurzkennung]  VARCHAR(30),
  [Taragewicht]  DOUBLE,
  [KundenNr]     VARCHAR(50),               -- text copied from a TextBox
  [Kunden]       VARCHAR(100),              -- customer name
  [KundenName]   VARCHAR(100),              -- only GetColumnIndex("KundenName") Fahrzeuge.vb:142
  [ProduktNr]    VARCHAR(50),
  [Produkt]      VARCHAR(100),
  [SpediteurNr]  VARCHAR(50),
  [Spediteur]    VARCHAR(100),
  [Wiegedatum]   VARCHAR(30),               -- TextBox text
  [Anmerkung]    VARCHAR(255)
);

-- Screen Produkt (LinkedTable inferred "Produkt").
CREATE TABLE [Produkt] (
  [ID_GUID]           VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Produktnummer]     INT,                  -- GetHighestID("Produkt","Produktnummer")
  [Name]              VARCHAR(100),
  [Summe_Eingang]     DOUBLE,               -- New_Produkte.vb:36; Produkt box m_summe1 (named m_summe_eingang)
  [Summe_Ausgang]     DOUBLE,               -- New_Produkte.vb:35; Produkt box m_summe2 (named m_summe_ausgang)
  [Bestand]           DOUBLE,
  [Anzahl_Eingang]    INT,                  -- counters of the statistics (through view T_Produkt)
  [Anzahl_Ausgang]    INT,
  [Preisbezug]        VARCHAR(50) NOT NULL DEFAULT 'kg', -- value from t_preisbezug.Text, read at Waegung_standart.vb:251
  -- read as the unit price, Waegung_standart.vb:246-248; 0 like New_Produkte's empty price boxes
  [PG0] DOUBLE NOT NULL DEFAULT 0, [PG1] DOUBLE NOT NULL DEFAULT 0, [PG2] DOUBLE NOT NULL DEFAULT 0,
  [PG3] DOUBLE NOT NULL DEFAULT 0, [PG4] DOUBLE NOT NULL DEFAULT 0, [PG5] DOUBLE NOT NULL DEFAULT 0,
  [PG6] DOUBLE NOT NULL DEFAULT 0, [PG7] DOUBLE NOT NULL DEFAULT 0, [PG8] DOUBLE NOT NULL DEFAULT 0,
  [PG9] DOUBLE NOT NULL DEFAULT 0,
  [Festigkeit]        VARCHAR(100),
  [Anmerkung]         VARCHAR(255),
  [Lieferart]         VARCHAR(50),
  [EAK_Nummer]        VARCHAR(50),
  [avv_bezeichnung]   VARCHAR(255),         -- TextBox m_avv_bezeichnung is bound by name (Produkt.vb:116)
  [Abgabenpflichtig]  INT NOT NULL DEFAULT 0 -- CheckBox, written 0/1
);

-- Screen Abladestelle (LinkedTable inferred "Baustellen").
CREATE TABLE [Baustellen] (
  [ID_GUID]      VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Nummer]       INT,                       -- GetHighestID("Baustellen","Nummer")
  [Name]         VARCHAR(100),
  [KundenNr]     VARCHAR(50),               -- compared quoted: KundenNr = '...'
  [Kundenname]   VARCHAR(100),
  [Straße]       VARCHAR(100),
  [Postleitzahl] VARCHAR(10),
  [Stadt]        VARCHAR(100),
  [ID1]          VARCHAR(50)                -- hidden TextBox, "0"
);

-- Screen Kunde_abladestelle (LinkedTable inferred "T_Kunde_Baustelle").
CREATE TABLE [T_Kunde_Baustelle] (
  [ID_GUID]      VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Nummer]       INT,                       -- GetHighestID("T_Kunde_Baustelle","nummer")
  [KundenNr]     VARCHAR(50),
  [KundenName]   VARCHAR(100),
  [BaustellenNr] VARCHAR(50),
  [Bauname]      VARCHAR(100)
);

-- Screen Auftraege (LinkedTable inferred "T_Aufträge").
CREATE TABLE [T_Aufträge] (
  [ID_GUID]     VARCHAR(40)  NOT NULL PRIMARY KEY,
  [VertragsNr]  INT,                        -- GetHighestID; also compared quoted
  [Nummer]      VARCHAR(50),                -- New_Auftraege.vb:33 ("nummer")
  [KundenNr]    VARCHAR(50),
  [KundenName]  VARCHAR(100),
  [SortenNr]    VARCHAR(50),                -- holds a Produkt.Produktnummer
  [SortenName]  VARCHAR(100),
  [Sollmenge]   DOUBLE,
  [Istmenge]    DOUBLE,
  [Restmenge]   DOUBLE
);

-- Customer price list (Ansicht/Edit/New_Kundeninformation, Waegung_standart).
CREATE TABLE [T_Preisliste] (
  [ID_GUID]         VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Nummer]          INT,                    -- GetHighestID; "where Nummer = 9999999999"
  [KundenNr]        VARCHAR(50),            -- compared quoted
  [SortenNr]        VARCHAR(50),            -- a Produktnummer, compared quoted
  [SortenName]      VARCHAR(100),
  [BaustellenNr]    VARCHAR(50),            -- compared quoted
  [Baustellenname]  VARCHAR(100),
  -- read as prices, Select_PreiseBaustelle.vb:25-30; 0 like New_Kundeninformation's empty price boxes
  [Preis]  DOUBLE NOT NULL DEFAULT 0, [Preis1] DOUBLE NOT NULL DEFAULT 0, [Preis2] DOUBLE NOT NULL DEFAULT 0,
  [Preis3] DOUBLE NOT NULL DEFAULT 0, [Preis4] DOUBLE NOT NULL DEFAULT 0, [Preis5] DOUBLE NOT NULL DEFAULT 0,
  [Rabatt]          DOUBLE NOT NULL DEFAULT 0, -- compared, Waegung_standart.vb:274
  [Skonto]          DOUBLE NOT NULL DEFAULT 0, -- compared, Waegung_standart.vb:270
  [Skonto_Tage]     INT,
  [Netto_Tage]      INT,
  [Skonto_Pozent]   DOUBLE                  -- sic, only read at Waegung_standart.vb:270 (typo of Skonto_Prozent?)
);

-- Screen VEN (LinkedTable inferred "T_VEN_Nummer").
CREATE TABLE [T_VEN_Nummer] (
  [ID_GUID]     VARCHAR(40)  NOT NULL PRIMARY KEY,
  [VEN_Nummer]  VARCHAR(50),
  [ProduktNr]   VARCHAR(50),
  [Produkt]     VARCHAR(100),
  [EntsorgerNr] VARCHAR(50),
  [Entsorger]   VARCHAR(100)
);

-- Screen AVV (LinkedTable inferred "T_EAK_Nummer"); also read as T_EAK_NUMMER.
CREATE TABLE [T_EAK_Nummer] (
  [ID_GUID]         VARCHAR(40)  NOT NULL PRIMARY KEY,
  [EAK_Nummer]      VARCHAR(50),
  [EAK_Bezeichnung] VARCHAR(255)
);

-- Price-unit list (Produkt.vb:30, New_Produkte.vb:21).
CREATE TABLE [t_preisbezug] (
  [ID_GUID] VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Text]    VARCHAR(50)  NOT NULL           -- GetListFromTableColumn: CStr(NULL) would throw
);

-- Vehicle tare weights (Ansicht_/New_/Edit_Fahrzeuginformation).
CREATE TABLE [T_Wiegen_Leergewichte] (
  [ID_GUID]     VARCHAR(40)  NOT NULL PRIMARY KEY,
  [ID]          INT,                        -- GetHighestID("T_Wiegen_Leergewichte","ID")
  [Kennzeichen] VARCHAR(30),
  [Datum]       VARCHAR(30),                -- DateTimePicker.Text; read back with CStr (NULL throws)
  [Uhrzeit]     VARCHAR(8),                 -- grid only (Ansicht_Fahrzeuginformtionen.Designer.vb:248)
  [Gewicht]     DOUBLE,
  [AlibiNr]     VARCHAR(30),
  [AlibiDatum]  VARCHAR(30)                 -- DateTimePicker.Text
);

-- ---------------------------------------------------------------------------
-- 3. Weighing (Waegung.vb, Hofliste, statistics screens, Waegung_Nachbearbeitung)
-- ---------------------------------------------------------------------------

CREATE TABLE [Wägungen] (
  [ID_GUID]                 VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Lieferscheinnummer]      BIGINT,         -- Int64 in Waegung.vb:200; "where Lieferscheinnummer = 9999999999"
  [LieferRechnung]          INT,            -- 1 Wiegeschein, 2 Barverkauf, 4 other
  [EinAusgang]              INT,            -- 1 Wareneingang, 2 other
  [Datum]                   DATETIME,       -- written as TextBox text (ShortDateString); DATETIME so the
                                            -- statistics RowFilter "Datum >= '2014-1-10'" compares dates
  [Zeit]                    VARCHAR(8),     -- "HH:mm:ss" text
  [Kurzkennung]             VARCHAR(30),
  [Fahrzeug]                VARCHAR(30),    -- Kennzeichen
  [Auftrag]                 VARCHAR(50),    -- VertragsNr
  [Kunde]                   VARCHAR(50),    -- KundenCode
  [kunNachname]             VARCHAR(100),
  [kunFirmenname]           VARCHAR(100),
  [kunStraße]               VARCHAR(100),
  [kunPostleitzahl]         VARCHAR(10),
  [kunStadt]                VARCHAR(100),
  [Produktnummer]           VARCHAR(50),
  [Produktname]             VARCHAR(100),
  [Spediteur]               VARCHAR(50),    -- Spediteure.KundenCode
  [spVorname]               VARCHAR(100),
  [spNachname]              VARCHAR(100),   -- also written as "spnachname" (same column, case-insensitive)
  [spStraße]                VARCHAR(100),
  [spPostleitzahl]          VARCHAR(10),
  [spStadt]                 VARCHAR(100),
  [bauNummer]               VARCHAR(50),
  [bauName]                 VARCHAR(100),
  [bauStraße]               VARCHAR(100),
  [bauPostleitzahl]         VARCHAR(10),
  [bauStadt]                VARCHAR(100),
  [Abladeort]               VARCHAR(255),
  [Bezeichnung1]            VARCHAR(255),   -- Entsorger text
  [Bezeichnung2]            VARCHAR(255),
  [EAK_Nummer]              VARCHAR(50),
  [VEN_Nummer]              VARCHAR(50),
  [Wiegegebühr]             DOUBLE,
  [Preis]                   DOUBLE,
  [rabatt_dm]               DOUBLE,
  [rabatt]                  DOUBLE,
  [skonto_dm]               DOUBLE,
  [skonto_prozent]          DOUBLE,
  [Gewichtspreis]           DOUBLE,
  [PreisGewichtMinusRabatt] DOUBLE,
  [mehrwertsteuer_prozent]  DOUBLE,
  [mehrwertsteuer_DM]       DOUBLE,
  [Endpreis]                DOUBLE,
  [Erstgewicht]             DOUBLE,
  [Zweitgewicht]            DOUBLE,         -- Hofliste: "where zweitgewicht = 0"
  [Nettogewicht]            DOUBLE,
  [Preisbezug]              VARCHAR(50),
  [Storniert]               INT,            -- 0/1
  -- columns read/written by Waegung_Nachbearbeitung (reads "wägungen", writes "T_Waegungen")
  -- and exported by Jahresstatistik.vb:218-255:
  [KundenNr]                VARCHAR(50),
  [Kundenname]              VARCHAR(100),
  [Firmenbezeichnung]       VARCHAR(100),
  [Strasse]                 VARCHAR(100),
  [PLZ]                     VARCHAR(10),
  [Ort]                     VARCHAR(100),
  [MaterialNr]              INT,            -- used unquoted: "where MaterialNr = {0}"
  [Materialbezeichnung]     VARCHAR(100),
  [AVV_Nr]                  VARCHAR(50),
  [BehaelterNr]             INT,            -- used unquoted
  [BehaelterNr1]            VARCHAR(50),
  [Behaelterbezeichnung]    VARCHAR(100),
  [LagerNr]                 INT,
  [Lagerbezeichnung]        VARCHAR(100),
  [Bemerkung1]              VARCHAR(255),
  [AlibiDatumEW]            VARCHAR(30),    -- TextBox text (Now.Date)
  [AlibiNrEW]               VARCHAR(30),
  [AlibiDatumZW]            VARCHAR(30),
  [AlibiNrZW]               VARCHAR(30),
  [Wieger]                  VARCHAR(100)    -- Project.LoginFullname
);

-- Waegung_Nachbearbeitung.vb loads a row from "wägungen" (:141) and writes the
-- same row back as "T_Waegungen" (:312, :328, :400). An updatable
-- view over Wägungen; a separate table with the same columns is the alternative.
CREATE VIEW [T_Waegungen] AS SELECT * FROM [Wägungen];

-- Cash book (Waegung.vb:325-363). Needs at least ONE row in T_Kassenstand:
-- every second weighing reads Rows(0) (Waegung.vb:345-346).
CREATE TABLE [T_Kassenstand] (
  [ID_GUID]     VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Kassenstand] DOUBLE
);

CREATE TABLE [T_Kassenprotokoll] (
  [ID_GUID]            VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Nummer]             INT,                 -- GetHighestID
  [Datum]              DATETIME,            -- = Now
  [Uhrzeit]            DATETIME,            -- = Now
  [Wieger]             VARCHAR(100),
  [Begründung]         VARCHAR(255),
  [KassenstandVorher]  DOUBLE,
  [KassenstandNachher] DOUBLE,
  [Status]             INT,
  [Betrag]             DOUBLE,
  [Sorte]              VARCHAR(100),
  [Menge]              DOUBLE,
  [Preisbezug]         VARCHAR(50),
  [Exportiert]         INT,
  [Nettobetrag]        DOUBLE,
  [Mwst_betrag]        DOUBLE
);

CREATE TABLE [T_Stornoprotokoll] (
  [ID_GUID]       VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Nummer]        INT,                      -- GetHighestID
  [Datum]         DATETIME,                 -- = Now
  [WiegescheinNr] VARCHAR(50),
  [Wieger]        VARCHAR(100),
  [StornoGrund]   VARCHAR(255)
);

-- ---------------------------------------------------------------------------
-- 4. Waste-management variant (Waegung_standart_NB / Waegung_Nachbearbeitung,
--    New_Entsorger, New_Lagerplatz, Detail_Material/Behaelter/Lagerplatz/Entsorger)
-- ---------------------------------------------------------------------------

CREATE TABLE [T_Kunden] (
  [ID_GUID]           VARCHAR(40)  NOT NULL PRIMARY KEY,
  [KundenNr]          INT,                  -- "KundenNr=" & CLng(...) unquoted
  [Kundenname]        VARCHAR(100),         -- Waegung_standart_NB.vb:97
  [Firmenbezeichnung] VARCHAR(100),         -- CStr(...) NB.vb:109 -> NULL throws
  [Strasse]           VARCHAR(100),
  [PLZ]               VARCHAR(10),
  [Ort]               VARCHAR(100),
  -- written by Funktionen_Statistik.Import_Kundendaten (003) only:
  [Vorname]           VARCHAR(50),          -- Left(...,50)
  [Nachname]          VARCHAR(50),
  [Straße]            VARCHAR(50),
  [Postleitzahl]      VARCHAR(10),
  [Stadt]             VARCHAR(50),
  [Telefonnummer]     VARCHAR(50),
  [Anrede]            VARCHAR(50),
  [Anmerkung]         VARCHAR(255),
  [Telefax]           VARCHAR(50)
);

CREATE TABLE [T_Material] (
  [ID_GUID]             VARCHAR(40)  NOT NULL PRIMARY KEY,
  [MaterialNr]          INT,
  [Materialbezeichnung] VARCHAR(100),
  [AVV_Nr]              VARCHAR(50),        -- CStr(...) NB.vb:133
  [Gesamtmenge]         DOUBLE
);

CREATE TABLE [T_Behaelter] (
  [ID_GUID]             VARCHAR(40)  NOT NULL PRIMARY KEY,
  [BehaelterNr]         INT,
  [Bezeichnung]         VARCHAR(100),
  [Taragewicht]         DOUBLE,
  [MaterialNr]          INT,                -- 0/NULL = free
  [Materialbezeichnung] VARCHAR(100),
  [KundenNr]            INT,                -- 0/NULL = any client
  [Gesperrt]            INT,                -- 0/NULL = not blocked
  [LagerNr]             INT,
  [Gesamtmenge]         DOUBLE
);

CREATE TABLE [T_Lagerplatz] (
  [ID_GUID]     VARCHAR(40)  NOT NULL PRIMARY KEY,
  [LagerNr]     INT,                        -- GetHighestID("T_Lagerplatz","LagerNr")
  [Bezeichnung] VARCHAR(100),
  [Taragewicht] DOUBLE,
  [MaxMenge]    DOUBLE,
  [Auswahl]     INT,
  [Gesperrt]    INT,
  [Gesamtmenge] DOUBLE
);

CREATE TABLE [T_Entsorger] (
  [ID_GUID]           VARCHAR(40)  NOT NULL PRIMARY KEY,
  [EntsorgerNr]       INT,                  -- GetHighestID("T_Entsorger","EntsorgerNr")
  [Entsorgername]     VARCHAR(100),
  [Firmenbezeichnung] VARCHAR(100),
  [Strasse]           VARCHAR(100),
  [PLZ]               VARCHAR(10),
  [Ort]               VARCHAR(100)
);

-- ---------------------------------------------------------------------------
-- 5. Equipment / DQS screens (Act_Equipement, equipement_Types, Stationen, DQS_Benutzer)
-- ---------------------------------------------------------------------------

CREATE TABLE [T_Benutzer] (
  [ID_GUID]            VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Login_ID]           VARCHAR(50),
  [Vorname]            VARCHAR(100),
  [Name]               VARCHAR(100),
  [Paszwort]           VARCHAR(100),        -- sic; plain text from a TextBox
  [Berechtigungsstufe] VARCHAR(20),
  [Barcode]            VARCHAR(50)
);

CREATE TABLE [T_Stationen] (
  [ID_GUID]     VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Nummer]      INT,
  [Bezeichnung] VARCHAR(100)
);

CREATE TABLE [T_Equipment_Type] (
  [ID_GUID]     VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Nummer]      INT,
  [Bezeichnung] VARCHAR(100)
);

CREATE TABLE [T_Act_Equipment] (
  [ID_GUID]     VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Nummer]      INT,                        -- GetHighestID; CInt(...) Act_Equipement.vb:146
  [Bezeichnung] VARCHAR(100),               -- T_Equipment_Type.Bezeichnung
  [Barcode]     VARCHAR(50),
  [Login_ID]    VARCHAR(50),                -- T_Benutzer.Login_ID
  [Station]     VARCHAR(100),               -- T_Stationen.Bezeichnung
  [Type]        INT,                        -- 0/1
  [SelectedTo]  INT,                        -- Nummer of parent; "where SelectedTo = n"
  [SubSet]      INT,                        -- tested "= 1"
  [Status]      VARCHAR(50)                 -- grid only (Act_Equipement.vb:153)
);

-- ---------------------------------------------------------------------------
-- 6. Winery / plant (003_WinscaleConnect: Import_Funktionen, Funktionen_Statistik,
--    Check_Funktionen, OPC_connect).
-- ---------------------------------------------------------------------------

-- T_Produkt / T_PRODUKT: the product counters of the statistics (Jahres-/Monatsstatistik,
-- Funktionen_Statistik), matched on ProduktNr = Produktnummer of the weighings: the Produkt rows.
CREATE VIEW [T_Produkt] AS
  SELECT [ID_GUID], [Produktnummer] AS [ProduktNr], [Anzahl_Eingang], [Anzahl_Ausgang],
         [Summe_Eingang], [Summe_Ausgang], [Bestand]
  FROM [Produkt];

CREATE TABLE [Tanklager] (
  [ID_GUID]          VARCHAR(40)  NOT NULL PRIMARY KEY,
  [TankNr]           VARCHAR(10)  NOT NULL UNIQUE,   -- 'P1'..'P4','S1','P7','T10'..'T19','T30'..'T39'
  [Tankgröße]        DOUBLE,
  [Tankinhalt]       DOUBLE,
  [Tank_Gesperrt]    INT,                   -- set True / compared = False
  [AuswahlErhitzung] INT
);

CREATE TABLE [Sorten] (
  [ID_GUID]           VARCHAR(40)  NOT NULL PRIMARY KEY,
  [SortenNr]          INT,
  [Sortenname]        VARCHAR(255),
  [Gesamtlieferung]   DOUBLE,
  [Weinart]           VARCHAR(50),
  [Anmerkung]         VARCHAR(255),
  [Ertragsfaktor]     DOUBLE,
  [EGNr]              INT,
  [ErtragsfaktorSL]   DOUBLE,
  [MitAbbeermaschine] INT,
  [MitDosage1]        INT,
  [MitDosage2]        INT,
  [MitLeseart]        INT,
  [SortenNr_Alt]      INT
);

CREATE TABLE [Lagen] (
  [ID_GUID]         VARCHAR(40)  NOT NULL PRIMARY KEY,
  [LageNr]          INT,
  [Lagename]        VARCHAR(255),
  [Ort]             VARCHAR(100),
  [Anmerkung]       VARCHAR(255),
  [Gesamtlieferung] DOUBLE,
  [Bodenklasse]     VARCHAR(50),
  [ProjektNr]       INT
);

CREATE TABLE [T_Projekte] (
  [ID_GUID]            VARCHAR(40)  NOT NULL PRIMARY KEY,
  [ProjektNr]          INT,
  [Bezeichnung]        VARCHAR(100),
  [ZielprojektNr]      INT,
  [Mindestmostgewicht] INT,
  [HektarMaxErtrag]    DOUBLE
);

CREATE TABLE [Mitglieder] (
  [ID_GUID]        VARCHAR(40)  NOT NULL PRIMARY KEY,
  [KundenCode]     INT,
  [Anrede]         VARCHAR(50),
  [Nachname]       VARCHAR(100),
  [Vorname]        VARCHAR(100),
  [Straße]         VARCHAR(100),
  [Postleitzahl]   VARCHAR(10),
  [Ort]            VARCHAR(100),
  [Telefonnummer]  VARCHAR(50),
  [Telefax]        VARCHAR(50),
  [MobilNr]        VARCHAR(50),
  [Anmerkung]      VARCHAR(255),
  [Gesamtgewicht]  DOUBLE,
  [Betriebsnummer] VARCHAR(50),
  [Beitrittsdatum] VARCHAR(30),             -- written ''
  [Antragsnummer]  INT,
  [Lieferzähler]   INT,
  [Antragsteller]  INT,
  [SollmengeNL]    DOUBLE,
  [IstmengeNL]     DOUBLE,
  [SollmengeSL]    DOUBLE,
  [IstmengeSL]     DOUBLE,
  [Tagesgewicht]   DOUBLE,
  [Mitglied]       INT,
  [Status]         INT,
  [Statusmeldung]  VARCHAR(255),
  [Geburtsdatum]   VARCHAR(30),             -- written ''
  [Bankkonto]      VARCHAR(50),
  [Bankleitzahl]   VARCHAR(50),
  [Steuernummer]   VARCHAR(50),
  [VorgangNr]      INT,
  [VorgangText]    VARCHAR(255),
  [VorgangDatum]   VARCHAR(30),             -- written ''
  [Matchcode]      INT,
  [Fläche]         DOUBLE
);

CREATE TABLE [T_Rebsorten_Mengenbegrenzung] (
  [ID_GUID]           VARCHAR(40)  NOT NULL PRIMARY KEY,
  [MitgliedsNr]       INT,
  [ProjektNr]         INT,
  [SortenNr]          INT,
  [Fläche]            DOUBLE,
  [Sollmenge]         DOUBLE,
  [Istmenge]          DOUBLE,
  [Kelterstation]     INT,
  [MaxAnlieferung]    DOUBLE,
  [MaxMaxAnlieferung] DOUBLE
);

CREATE TABLE [T_Flächen_In_Lagen] (
  [ID_GUID]        VARCHAR(40)  NOT NULL PRIMARY KEY,
  [MitgliedsNr]    INT,
  [Mitgliedsname]  VARCHAR(100),
  [ProjektNr]      INT,
  [Projektname]    VARCHAR(100),
  [SortenNr]       INT,
  [Sortenname]     VARCHAR(255),
  [LageNr]         INT,
  [Lage]           VARCHAR(255)
);

CREATE TABLE [T_Sorten_Pro_Mitglied] (
  [ID_GUID]            VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Nummer]             INT,
  [MitgliedNr]         INT,
  [MitgliedName]       VARCHAR(100),
  [SortenNr]           INT,
  [SortenName]         VARCHAR(255),
  [ProjektNr]          INT,
  [Projektbezeichnung] VARCHAR(100),        -- gets 0 when project missing
  [Mindestmostgewicht] INT,
  [HektarMaxErtrag]    DOUBLE,
  [Gesamtfläche]       DOUBLE,
  [HöchstmengeNL]      DOUBLE,
  [IstmengeNL]         DOUBLE,
  [RestmengeNL]        DOUBLE,
  [ÜbermengeNL]        DOUBLE,
  [HöchstmengeSL]      DOUBLE,
  [IstmengeSL]         DOUBLE,
  [RestmengeSL]        DOUBLE,
  [ÜbermengeSL]        DOUBLE,
  [Gesamtmenge]        DOUBLE,
  [Istmenge]           DOUBLE,
  [Restmenge]          DOUBLE,
  [Übermenge]          DOUBLE,
  [Kelterstation]      INT,
  [MaxAnlieferung]     DOUBLE,
  [MaxMaxAnlieferung]  DOUBLE,
  [LagenNr]            INT,
  [Lagename]           VARCHAR(255)
);

-- Read-only in the code (Check_Funktionen.vb):
CREATE TABLE [Rebfläche] (
  [ID_GUID]       VARCHAR(40)  NOT NULL PRIMARY KEY,
  [Mitglied_1_Nr] INT,
  [SortenNr]      INT,
  [Nutzungsart]   INT                       -- 1 Normallage, 3 Steillage
);

CREATE TABLE [T_Sortentausch] (
  [ID_GUID]     VARCHAR(40)  NOT NULL PRIMARY KEY,
  [SortenNr1]   INT,
  [SortenNr2]   INT,
  [Sortenname2] VARCHAR(255)
);

-- Card import (Funktionen_Statistik.Import_Kundendaten):
CREATE TABLE [T_ImportFremddaten] (
  [ID_GUID]          VARCHAR(40)  NOT NULL PRIMARY KEY,
  [KartenNr]         VARCHAR(50),
  [KundenNr]         INT,                   -- "where KundenNr=9999999999"; GanzzahlLiteral(...)
  [Zuordnungsnummer] VARCHAR(50),
  [Vorname]          VARCHAR(100),
  [Nachname]         VARCHAR(100),
  [Straße]           VARCHAR(100),
  [PLZ]              VARCHAR(10),
  [Ort]              VARCHAR(100),
  [Partner1]         VARCHAR(100),
  [Telefon]          VARCHAR(50)
);

CREATE TABLE [T_Karten] (
  [ID_GUID]        VARCHAR(40)  NOT NULL PRIMARY KEY,
  [KartenNr]       VARCHAR(50),
  [Kunden]         INT,                     -- "where Kunden=9999999999"
  [Kundenname]     VARCHAR(50),
  [Produkt]        INT,
  [Produktname]    VARCHAR(100),
  [Spediteur]      INT,
  [Spediteurname]  VARCHAR(100),
  [Summe1]         DOUBLE,
  [Summe2]         DOUBLE,
  [Fahrzeug]       VARCHAR(30),
  [Bemerkung]      VARCHAR(255),
  [Gesperrt]       INT,
  [Einfachwiegung] INT,
  [TransponderID]  VARCHAR(10)              -- Format(...,"0000000000")
);

-- ----------------------------------------------------------------------------- ---------------------------------------------------------------------------
-- 7. Sources of the statistics screens (the code names no table for them; the main
--    window sets LinkedTable to these). All are the stored weighings (Wägungen); rework
--    hands ID_GUID on to Waegung.LoadData, which reads Wägungen.
-- ---------------------------------------------------------------------------

-- Tages-, Jahresstatistik (MisaRo.Statistic_template filters Datum, Kunde, Produktname,
-- bauName, Fahrzeug and sums Nettogewicht; Jahresstatistik counts on Lieferart).
CREATE VIEW [Waegungsstatistik] AS
  SELECT w.*,
         CASE WHEN w.[EinAusgang] = 1 THEN 'Wareneingang' ELSE 'Warenausgang' END AS [Lieferart]
  FROM [Wägungen] w;

-- Fremdstatistik: the same, only the external weighings (Waegung stores LieferRechnung 4 for them).
CREATE VIEW [Fremdstatistik] AS
  SELECT * FROM [Waegungsstatistik] WHERE [LieferRechnung] = 4;

-- Monatsstatistik, Tankstatistik (DraveLor.Statistic_template sums Anteil_1_kg + Anteil_2_kg,
-- Oechsle; filters Lagenname, sortenname, Leseart; Monatsstatistik checks Systemlock = 1).
CREATE VIEW [Tankstatistik] AS
  SELECT w.*, CASE WHEN w.[EinAusgang] = 1 THEN 'Wareneingang' ELSE 'Warenausgang' END AS [Lieferart],
         w.[Nettogewicht] AS [Anteil_1_kg], 0 AS [Anteil_2_kg], 0 AS [Oechsle],
         '' AS [Qualitätsname], w.[bauName] AS [Lagenname], w.[Produktname] AS [sortenname],
         '' AS [Leseart], 0 AS [Systemlock]
  FROM [Wägungen] w;

-- Transportstatistik (MisaRo.Transport_Template: Kundenname, Spediteurname, Entsorgername,
-- Datum, SUM(Nettogewicht), SUM(Endpreis)); Waegung stores an empty kunFirmenname for a private customer.
CREATE VIEW [Transportstatistik] AS
  SELECT w.[ID_GUID], w.[Lieferscheinnummer], w.[Datum], w.[Zeit], w.[Fahrzeug],
         w.[Kunde], COALESCE(NULLIF(w.[kunFirmenname], ''), w.[kunNachname]) AS [Kundenname],
         w.[Spediteur], w.[spNachname] AS [Spediteurname], w.[Bezeichnung1] AS [Entsorgername],
         w.[Produktnummer], w.[Produktname],
         GREATEST(COALESCE(w.[Erstgewicht], 0), COALESCE(w.[Zweitgewicht], 0)) AS [Bruttogewicht],
         w.[Nettogewicht], w.[Endpreis], w.[Storniert]
  FROM [Wägungen] w;

-- ---------------------------------------------------------------------------
-- 8. Rows the program needs: the actions it checks, the Admin group holding all of them
--    (Mask = ';'-separated action names, as Usergroups.vb writes it and Login.vb splits it),
--    user Admin / password admin (crypt.encryptString = Base64(SHA-256(UTF-8))), the cash
--    balance row (Waegung.vb reads Rows(0)), the price units and the tables offered to the
--    Excel import.
-- ---------------------------------------------------------------------------
INSERT INTO [ACTIONS] ([ID], [Name]) VALUES
  (1, 'ac_addnewrows'), (2, 'ac_deleterows'), (3, 'ac_modifyrows'),
  (4, 'ac_vw_ag_benutzer'), (5, 'ac_vw_ag_hauptbenutzer'), (6, 'ac_vw_ag_admin'),
  (7, 'ac_vw_kraft_benutzer'), (8, 'ac_vw_kraft_hauptbenutzer'), (9, 'ac_vw_kraft_admin'),
  (10, 'ac_vw_log_benutzer'), (11, 'ac_vw_log_hauptbenutzer'), (12, 'ac_vw_log_admin');

INSERT INTO [USERGROUPS] ([ID], [Name], [Mask]) VALUES
  (1, 'Admin', 'ac_addnewrows;ac_deleterows;ac_modifyrows;ac_vw_ag_benutzer;ac_vw_ag_hauptbenutzer;ac_vw_ag_admin;ac_vw_kraft_benutzer;ac_vw_kraft_hauptbenutzer;ac_vw_kraft_admin;ac_vw_log_benutzer;ac_vw_log_hauptbenutzer;ac_vw_log_admin;');

INSERT INTO [USERS] ([ID], [Login], [Vorname], [Nachname], [password], [UsergruppeText]) VALUES
  (1, 'Admin', 'Admin', 'Admin', 'jGl25bVBBBW96Qi9Te4V37Fnqchz/Eu4qB9vKrRIqRg=', 'Admin');

INSERT INTO [T_Kassenstand] ([ID_GUID], [Kassenstand]) VALUES (UUID(), 0);

INSERT INTO [t_preisbezug] ([ID_GUID], [Text]) VALUES (UUID(), 'kg'), (UUID(), 't');

INSERT INTO [ImportTables] ([ID_GUID], [Tablename]) VALUES
  (UUID(), 'Kunden'), (UUID(), 'Spediteure'), (UUID(), 'Fahrzeuge'), (UUID(), 'Produkt'),
  (UUID(), 'Baustellen'), (UUID(), 'T_Aufträge'), (UUID(), 'T_Kunde_Baustelle'),
  (UUID(), 'T_Preisliste'), (UUID(), 'T_VEN_Nummer'), (UUID(), 'T_EAK_Nummer');
