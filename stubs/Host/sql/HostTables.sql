-- Stand-in for the host ERP's tables that the module reads (PostgreSQL replaces SQL Server).
SET client_min_messages = warning;

-- company
CREATE TABLE IF NOT EXISTS tabanaz (
  codditt      varchar(12) PRIMARY KEY,
  tb_azrags1   varchar(100) NOT NULL DEFAULT '',
  tb_azpiva    varchar(11)  NOT NULL DEFAULT '',
  tb_azcodf    varchar(16)  NOT NULL DEFAULT '',
  tb_aztelef   varchar(20)  NOT NULL DEFAULT '',
  tb_azemail   varchar(100) NOT NULL DEFAULT '',
  tb_azpersfg  varchar(1)   NOT NULL DEFAULT 'G',
  tb_azcognome varchar(50)  NOT NULL DEFAULT '',
  tb_aznome    varchar(50)  NOT NULL DEFAULT '',
  tb_sesso     varchar(1)   NOT NULL DEFAULT '',
  tb_datnasc   timestamp,
  tb_locnasc   varchar(40)  NOT NULL DEFAULT '',
  tb_pronasc   varchar(2)   NOT NULL DEFAULT ''
);

-- customers (an_tipo C) and suppliers (F), with the "current declaration" data
CREATE TABLE IF NOT EXISTS anagra (
  codditt     varchar(12) NOT NULL,
  an_conto    integer     NOT NULL,
  an_tipo     varchar(1)  NOT NULL,
  an_descr1   varchar(100) NOT NULL DEFAULT '',
  an_pariva   varchar(11),
  an_codfis   varchar(16),
  an_tpsogiva varchar(1)  NOT NULL DEFAULT 'N',
  an_persfg   varchar(1)  NOT NULL DEFAULT 'G',
  an_cognome  varchar(50) NOT NULL DEFAULT '',
  an_nome     varchar(50) NOT NULL DEFAULT '',
  an_sesso    varchar(1)  NOT NULL DEFAULT '',
  an_indir    varchar(100) NOT NULL DEFAULT '',
  an_cap      varchar(10) NOT NULL DEFAULT '',
  an_citta    varchar(50) NOT NULL DEFAULT '',
  an_prov     varchar(2)  NOT NULL DEFAULT '',
  an_codese   integer     NOT NULL DEFAULT 0,
  an_dicnum   varchar(16) NOT NULL DEFAULT '',
  an_dicdata  timestamp,
  an_dicscad  timestamp,
  an_dicimp   numeric(18,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (codditt, an_conto)
);

-- VAT codes (the exemption codes among them)
CREATE TABLE IF NOT EXISTS tabciva (
  tb_codciva integer PRIMARY KEY,
  tb_desciva varchar(40) NOT NULL DEFAULT ''
);

-- selection lists and their accounts
CREATE TABLE IF NOT EXISTS tablsel (
  codditt    varchar(12) NOT NULL,
  tb_codlsel integer     NOT NULL,
  tb_deslsel varchar(60) NOT NULL DEFAULT '',
  PRIMARY KEY (codditt, tb_codlsel)
);
CREATE TABLE IF NOT EXISTS lselrig (
  codditt    varchar(12) NOT NULL,
  lr_codlsel integer     NOT NULL,
  lr_conto   integer     NOT NULL,
  PRIMARY KEY (codditt, lr_codlsel, lr_conto)
);

-- annual VAT row: ai_gesplaf N none, S solar year, M monthly
CREATE TABLE IF NOT EXISTS anniva (
  codditt    varchar(12) NOT NULL,
  ai_anno    integer     NOT NULL,
  ai_gesplaf varchar(1)  NOT NULL DEFAULT 'N',
  PRIMARY KEY (codditt, ai_anno)
);

-- ledger rows; pn_dictipo/pn_dicanno/pn_dicnum refer to a declaration
CREATE TABLE IF NOT EXISTS prinot (
  codditt    varchar(12) NOT NULL,
  pn_numreg  integer     NOT NULL,
  pn_riga    integer     NOT NULL,
  pn_datreg  timestamp   NOT NULL,
  pn_conto   integer     NOT NULL,
  pn_descauc varchar(30) NOT NULL DEFAULT '',
  pn_descr   varchar(255) NOT NULL DEFAULT '',
  pn_codiva  integer     NOT NULL DEFAULT 0,
  pn_imponib numeric(18,2) NOT NULL DEFAULT 0,
  pn_annpar  integer     NOT NULL DEFAULT 0,
  pn_alfpar  varchar(10) NOT NULL DEFAULT '',
  pn_numpar  integer     NOT NULL DEFAULT 0,
  pn_dictipo varchar(1)  NOT NULL DEFAULT '',
  pn_dicanno integer     NOT NULL DEFAULT 0,
  pn_dicnum  integer     NOT NULL DEFAULT 0,
  PRIMARY KEY (codditt, pn_numreg, pn_riga)
);

-- warehouse documents; tm_dictipo/tm_dicanno/tm_dicnum refer to a declaration
CREATE TABLE IF NOT EXISTS testmag (
  codditt    varchar(12) NOT NULL,
  tm_tipork  varchar(1)  NOT NULL,
  tm_anno    integer     NOT NULL,
  tm_serie   varchar(10) NOT NULL DEFAULT ' ',
  tm_numdoc  integer     NOT NULL,
  tm_datdoc  timestamp   NOT NULL,
  tm_conto   integer     NOT NULL,
  tm_totdoc  numeric(18,2) NOT NULL DEFAULT 0,
  tm_dictipo varchar(1)  NOT NULL DEFAULT '',
  tm_dicanno integer     NOT NULL DEFAULT 0,
  tm_dicnum  integer     NOT NULL DEFAULT 0,
  PRIMARY KEY (codditt, tm_tipork, tm_anno, tm_serie, tm_numdoc)
);
INSERT INTO tabanaz (codditt, tb_azrags1) VALUES ('PROVA', 'PROVA') ON CONFLICT DO NOTHING;
