-- Stand-in for the ERP database (SQL Server, schema CDN) on PostgreSQL: only the tables and
-- columns that the program's queries use, and the declarations that let its T-SQL run unchanged.

-- T-SQL's text + text
CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat);

-- T-SQL's nvarchar(max): text under another name, so CAST(x AS nvarchar(MAX)) runs
CREATE TYPE nvarchar;
CREATE FUNCTION nvarchar_in(cstring) RETURNS nvarchar AS 'textin' LANGUAGE internal IMMUTABLE STRICT;
CREATE FUNCTION nvarchar_out(nvarchar) RETURNS cstring AS 'textout' LANGUAGE internal IMMUTABLE STRICT;
CREATE FUNCTION nvarchar_typmod_in(cstring[]) RETURNS integer AS 'SELECT -1' LANGUAGE sql IMMUTABLE STRICT;
CREATE TYPE nvarchar (INPUT = nvarchar_in, OUTPUT = nvarchar_out, TYPMOD_IN = nvarchar_typmod_in, LIKE = text, CATEGORY = 'S');
CREATE CAST (nvarchar AS text) WITHOUT FUNCTION AS IMPLICIT;

CREATE SCHEMA cdn;

CREATE TABLE cdn.Magazyny (
    Mag_MagId integer PRIMARY KEY,
    Mag_Symbol varchar(20) NOT NULL,
    Mag_NieAktywny smallint NOT NULL DEFAULT 0
);

CREATE TABLE cdn.TraNag (
    TrN_TrNID integer PRIMARY KEY,
    TrN_TypDokumentu integer NOT NULL,
    TrN_NumerPelny varchar(30) NOT NULL,
    TrN_DataWys date,
    TrN_MagZrdId integer REFERENCES cdn.Magazyny,
    TrN_Bufor smallint NOT NULL DEFAULT 0,
    TrN_PodNazwa1 varchar(50),
    TrN_PodMiasto varchar(40),
    TrN_RazemNettoWal numeric(15, 2),
    TrN_RazemBruttoWal numeric(15, 2),
    TrN_Waluta varchar(3)
);

CREATE TABLE cdn.TraElem (
    TrE_TrEID integer PRIMARY KEY,
    TrE_TrNId integer NOT NULL REFERENCES cdn.TraNag,
    TrE_Lp integer NOT NULL,
    TrE_TwrKod varchar(50),
    TrE_TwrNazwa varchar(255),
    TrE_IloscJM numeric(15, 4),
    TrE_JM varchar(20)
);

CREATE TABLE cdn.DefAtrybuty (
    DeA_DeAId integer PRIMARY KEY,
    DeA_Kod varchar(40) NOT NULL
);

-- A line's attribute: TrA_TrEId for a document line, TrA_DokId with TrA_DokTyp 901 (service
-- order part) or 902 (service order activity) for a service order line.
CREATE TABLE cdn.TraElemAtr (
    TrA_TrAId serial PRIMARY KEY,
    TrA_TrEId integer,
    TrA_DokId integer,
    TrA_DokTyp integer,
    TrA_DeAId integer NOT NULL REFERENCES cdn.DefAtrybuty,
    TrA_Kod varchar(40) NOT NULL,
    TrA_Wartosc varchar(1024)
);

CREATE TABLE cdn.SrsZlecenia (
    SrZ_SrZId integer PRIMARY KEY,
    SrZ_NumerPelny varchar(30) NOT NULL,
    SrZ_DataDok date,
    SrZ_MagId integer REFERENCES cdn.Magazyny,
    SrZ_Bufor smallint NOT NULL DEFAULT 0,
    SrZ_PodNazwa1 varchar(50),
    SrZ_PodMiasto varchar(40),
    SrZ_WartoscNettoDoFA numeric(15, 2),
    SrZ_WartoscBruttoDoFA numeric(15, 2),
    SrZ_Waluta varchar(3)
);

CREATE TABLE cdn.SrsCzynnosci (
    SrY_SrYId integer PRIMARY KEY,
    SrY_SrZId integer NOT NULL REFERENCES cdn.SrsZlecenia,
    SrY_Lp integer NOT NULL,
    SrY_TwrKod varchar(50),
    SrY_TwrNazwa varchar(255),
    SrY_IloscJM numeric(15, 4),
    SrY_JM varchar(20)
);

CREATE TABLE cdn.SrsCzesci (
    SrC_SrCId integer PRIMARY KEY,
    SrC_SrZId integer NOT NULL REFERENCES cdn.SrsZlecenia,
    SrC_Lp integer NOT NULL,
    SrC_TwrKod varchar(50),
    SrC_TwrNazwa varchar(255),
    SrC_IloscJM numeric(15, 4),
    SrC_JM varchar(20)
);
