-- PostgreSQL schema standing in for the back office's Oracle database (masters, messages, facts).
CREATE TABLE m_tenpo (kaisya integer NOT NULL, cd integer NOT NULL, nm varchar(40) NOT NULL, PRIMARY KEY (kaisya, cd));
CREATE TABLE m_dbnri (kaisya integer NOT NULL, cd integer NOT NULL, nm varchar(40) NOT NULL, PRIMARY KEY (kaisya, cd));
-- 分類: grup = 大分類
CREATE TABLE m_bunri (kaisya integer NOT NULL, cd integer NOT NULL, nm varchar(40) NOT NULL, grup integer NOT NULL, PRIMARY KEY (kaisya, cd));
-- 部門: grup = 分類
CREATE TABLE m_bumon (kaisya integer NOT NULL, cd integer NOT NULL, nm varchar(40) NOT NULL, grup integer NOT NULL, PRIMARY KEY (kaisya, cd));
CREATE TABLE m_siire (kaisya integer NOT NULL, cd integer NOT NULL, nm varchar(40) NOT NULL, PRIMARY KEY (kaisya, cd));
CREATE TABLE m_maker (kaisya integer NOT NULL, cd bigint NOT NULL, nm varchar(40) NOT NULL, PRIMARY KEY (kaisya, cd));
CREATE TABLE m_syohn (kaisya integer NOT NULL, cd bigint NOT NULL, nm varchar(40) NOT NULL, bunri integer NOT NULL, bumon integer NOT NULL, PRIMARY KEY (kaisya, cd));
CREATE TABLE m_kmf (kaisya integer NOT NULL, cd bigint NOT NULL, nm varchar(40) NOT NULL, PRIMARY KEY (kaisya, cd));
CREATE TABLE m_class (kaisya integer NOT NULL, cd integer NOT NULL, nm varchar(40) NOT NULL, PRIMARY KEY (kaisya, cd));
CREATE TABLE m_regmf (kaisya integer NOT NULL, cd integer NOT NULL, nm varchar(40) NOT NULL, PRIMARY KEY (kaisya, cd));
-- 担当者: password 0 = none
CREATE TABLE m_tanto (kaisya integer NOT NULL, cd bigint NOT NULL, nm varchar(40) NOT NULL, password integer NOT NULL DEFAULT 0, PRIMARY KEY (kaisya, cd));
-- システム: hajime = 期首月, sime = 締日 (0 or 31 = month end)
CREATE TABLE m_systm (kaisya integer PRIMARY KEY, hajime integer NOT NULL, sime integer NOT NULL);
CREATE TABLE m_msg (no integer PRIMARY KEY, msg varchar(200) NOT NULL);

-- 売上明細: hiduke = yyyymmdd; receipt = レシート番号 (客数 = distinct receipts)
CREATE TABLE t_uriage (
    kaisya integer NOT NULL, tenpo integer NOT NULL, hiduke integer NOT NULL, bumon integer NOT NULL,
    syohn bigint NOT NULL DEFAULT 0, siire integer NOT NULL DEFAULT 0, maker bigint NOT NULL DEFAULT 0,
    kmf bigint NOT NULL DEFAULT 0, tanto integer NOT NULL DEFAULT 0, class integer NOT NULL DEFAULT 0,
    itaku integer NOT NULL DEFAULT 0, report integer NOT NULL DEFAULT 0, regi integer NOT NULL DEFAULT 0,
    receipt integer NOT NULL,
    kosu numeric(12,0) NOT NULL, urkei numeric(14,0) NOT NULL, unebik numeric(14,0) NOT NULL, sori numeric(14,0) NOT NULL);
-- 予算 (日別・部門別)
CREATE TABLE t_yosan (kaisya integer NOT NULL, tenpo integer NOT NULL, hiduke integer NOT NULL, bumon integer NOT NULL,
    urkei numeric(14,0) NOT NULL, PRIMARY KEY (kaisya, tenpo, hiduke, bumon));
-- 在庫移動 (原価): szai_ta = 期首在庫, ssir = 仕入, sido = 移動, suri = 売上原価
CREATE TABLE t_zaiko (kaisya integer NOT NULL, tenpo integer NOT NULL, hiduke integer NOT NULL, bumon integer NOT NULL,
    szai_ta numeric(14,0) NOT NULL, ssir numeric(14,0) NOT NULL, sido numeric(14,0) NOT NULL, suri numeric(14,0) NOT NULL,
    PRIMARY KEY (kaisya, tenpo, hiduke, bumon));
