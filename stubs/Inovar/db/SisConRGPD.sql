-- Stand-in schema for the school-management suite's SisConRGPD database, SQLite: the GDPR (RGPD) access
-- log (who saw or changed whose personal data, from which address, in which view) and its data
-- subjects.

CREATE TABLE RGPD_Log (
    PK_RGPDLog INTEGER PRIMARY KEY AUTOINCREMENT,
    Data DATETIME NOT NULL,
    IP TEXT,
    Aplicacao TEXT,
    Vista TEXT,
    Operador_Nome TEXT,
    Operador_Login TEXT,
    Operador_Id INTEGER,
    Campos TEXT
);

CREATE TABLE RGPD_LogTitular (
    PK_RGPDLogTitular INTEGER PRIMARY KEY AUTOINCREMENT,
    FK_RGPDLog INTEGER NOT NULL REFERENCES RGPD_Log (PK_RGPDLog),
    Nome TEXT,
    NIF TEXT,
    NumDocIdentificacao TEXT,
    Processo TEXT,
    Tipo INTEGER
);
