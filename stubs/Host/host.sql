-- Stand-in for the host system's patient data file (the .mdb named in the Dynamics/DataFile
-- setting): a SQLite file with this schema, read through stubs/OleDb. Schema only, no rows.
-- Make one with: sqlite3 host.mdb < host.sql

-- 性別コード '1' male, '2' female; 年号 明治/大正/昭和/平成; 生年 is the year within the era.
-- フリガナ is full-width katakana.
CREATE TABLE 患者マスター (
    カルテ番号 INTEGER,
    氏名 TEXT,
    フリガナ TEXT,
    性別コード TEXT,
    年号 TEXT,
    生年 INTEGER,
    月 INTEGER,
    日 INTEGER
);

-- One row per visit; 受診日 is yyyyMMdd text.
CREATE TABLE 受診 (
    カルテ番号 INTEGER,
    受診コード INTEGER,
    受診日 TEXT
);

-- The drugs prescribed at a visit, one row each.
CREATE TABLE 受診投薬 (
    カルテ番号 INTEGER,
    受診コード INTEGER,
    薬剤名 TEXT
);
