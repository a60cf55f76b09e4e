-- Stand-in for the host ERP's settings store (CLE__MENU.GetSettingBus/SaveSettingBus; names compare without case)
-- and the instance ids of work tables (CLE__MENU.GetTblInstId).
SET client_min_messages = warning;
CREATE TABLE IF NOT EXISTS settings (
  codditt   varchar(12)  NOT NULL,
  programma varchar(50)  NOT NULL,
  sezione   varchar(50)  NOT NULL,
  sottosez  varchar(50)  NOT NULL DEFAULT '.',
  chiave    varchar(80)  NOT NULL,
  valore    text         NOT NULL DEFAULT '',
  PRIMARY KEY (codditt, programma, sezione, sottosez, chiave)
);
CREATE SEQUENCE IF NOT EXISTS hostinstid;
