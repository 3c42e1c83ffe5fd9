-- ============================================================
-- サイズパターン出力処理 のスキーマ (Oracle DDL)
-- SNAME : 名称マスタ
--   サイズ       : MAIN = 6,   SUB = サイズコード, NM = サイズ名称
--   サイズパターン : MAIN = 701-799 (画面のコード 1-99)
--                  SUB = 0 の行の NM がパターン名称,
--                  SUB = 1-15 の行の VALUE1 がサイズコード (NM なし)
-- PRINT_SEQ_999 : 文書管理連番
-- ============================================================
CREATE TABLE SNAME (
    KAISYA  NUMBER(4)     NOT NULL,
    MAIN    NUMBER(6)     NOT NULL,
    SUB     NUMBER(6)     NOT NULL,
    VALUE1  NUMBER(12),
    NM      VARCHAR2(40),
    CONSTRAINT PK_SNAME PRIMARY KEY (KAISYA, MAIN, SUB)
);

CREATE SEQUENCE PRINT_SEQ_999 START WITH 1 INCREMENT BY 1 MINVALUE 1 MAXVALUE 99999999 CYCLE;

-- 見本データ (会社 1)
INSERT INTO SNAME (KAISYA, MAIN, SUB, VALUE1, NM) VALUES (1, 6, 1, NULL, 'S');
INSERT INTO SNAME (KAISYA, MAIN, SUB, VALUE1, NM) VALUES (1, 6, 2, NULL, 'M');
INSERT INTO SNAME (KAISYA, MAIN, SUB, VALUE1, NM) VALUES (1, 6, 3, NULL, 'L');
INSERT INTO SNAME (KAISYA, MAIN, SUB, VALUE1, NM) VALUES (1, 701, 0, NULL, '紳士 S-L');
INSERT INTO SNAME (KAISYA, MAIN, SUB, VALUE1, NM) VALUES (1, 701, 1, 1, NULL);
INSERT INTO SNAME (KAISYA, MAIN, SUB, VALUE1, NM) VALUES (1, 701, 2, 2, NULL);
INSERT INTO SNAME (KAISYA, MAIN, SUB, VALUE1, NM) VALUES (1, 701, 3, 3, NULL);
