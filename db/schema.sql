-- SK0710 schema: message, name, store and product masters, and the stock-count table.
CREATE TABLE M_MSG (
    CD  integer PRIMARY KEY,
    MSG text NOT NULL
);
-- GRP: 8 colour, 6 size, 3 season
CREATE TABLE M_SONOTA (
    GRP integer NOT NULL,
    CD  integer NOT NULL,
    NM  text NOT NULL,
    PRIMARY KEY (GRP, CD)
);
CREATE TABLE M_TENPO (
    CD integer PRIMARY KEY,
    NM text NOT NULL
);
CREATE TABLE M_SYOHN (
    KAISYA integer NOT NULL,
    TENPO  integer NOT NULL,
    CD     bigint NOT NULL,
    NM     text NOT NULL,
    MAKER  integer NOT NULL DEFAULT 0,
    ITAK   integer NOT NULL DEFAULT 0,
    UKIN   numeric(11) NOT NULL DEFAULT 0,
    DKIN   numeric(11) NOT NULL DEFAULT 0,
    COLONO integer NOT NULL DEFAULT 0,
    SIZENO integer NOT NULL DEFAULT 0,
    COLOR  text NOT NULL DEFAULT '',
    SSIZE  text NOT NULL DEFAULT '',
    HINBAN text NOT NULL DEFAULT '',
    KISETU integer NOT NULL DEFAULT 0,
    PRIMARY KEY (KAISYA, TENPO, CD)
);
-- S: start of the period, E: end (TY book stock, TA counted stock, DKEI cost amount)
CREATE TABLE T_ZAIKO (
    GTENPO       integer NOT NULL,
    GSYOHN       bigint NOT NULL,
    GBUMON       integer NOT NULL,
    GSIIRE       integer NOT NULL,
    GTANA        integer NOT NULL,
    SZAI_TA_KOSU numeric(9) NOT NULL DEFAULT 0,
    SSIR_KOSU    numeric(9) NOT NULL DEFAULT 0,
    SSIR_B_KOSU  numeric(9) NOT NULL DEFAULT 0,
    SSIR_N_KOSU  numeric(9) NOT NULL DEFAULT 0,
    SIDO_KOSU    numeric(9) NOT NULL DEFAULT 0,
    SURI_KOSU    numeric(9) NOT NULL DEFAULT 0,
    SURI_N_KOSU  numeric(9) NOT NULL DEFAULT 0,
    EZAI_TY_KOSU numeric(9) NOT NULL DEFAULT 0,
    EZAI_TA_KOSU numeric(9) NOT NULL DEFAULT 0,
    EZAI_TY_DKEI numeric(13) NOT NULL DEFAULT 0,
    EZAI_TA_DKEI numeric(13) NOT NULL DEFAULT 0,
    PRIMARY KEY (GTENPO, GSYOHN)
);
