-- ELTAREN settings / maintenance screens (eadmin): the payment-type change of bills (frm_ADMIN_KarticaVrstaPromjena)
-- and the accounting exports the connector screens show (frm_ADMIN_PANTHEON, _NAVA_CONNECTOR, _OMEGA_CONNECTOR).
-- Tables BILLS (440), COMPANY (200), PAYMENT_TYPES (200/420), POSLOVNI_PROSTORI (430) belong to other files.

-- Bills of a period paid (wholly or in part) with one payment type.
CREATE OR REPLACE PROCEDURE ADMIN_BILLS_GetByPayType(IN p_DATE_START DATETIME(3), IN p_DATE_END DATETIME(3), IN p_PAY_ID INT)
BEGIN
    SELECT b.BL_ID, b.BL_LABEL, b.BL_DATE_DOCUMENT, co.CompanyName, pt.PAY_NAME, b.BL_FIS_TOTAL, b.BL_FIS_JIR
    FROM BILLS b
    LEFT JOIN COMPANY co ON co.COMPANY_ID = b.BL_COMPANY_ID
    LEFT JOIN PAYMENT_TYPES pt ON pt.PAY_ID = b.BL_PAY_ID
    WHERE b.BL_DATE_DOCUMENT >= p_DATE_START AND b.BL_DATE_DOCUMENT <= p_DATE_END
      AND (b.BL_PAY_ID = p_PAY_ID OR b.BL_NP1_ID = p_PAY_ID OR b.BL_NP2_ID = p_PAY_ID OR b.BL_NP3_ID = p_PAY_ID)
    ORDER BY b.BL_DATE_DOCUMENT, b.BL_ID;
END
GO

-- Moves the bills of a period from payment type PAY_ID to PAY_ID_NEW (also in the split-payment parts);
-- returns the number of bills changed. Refused when the two types differ in fiscal kind (PAY_PTF_ID).
CREATE OR REPLACE PROCEDURE ADMIN_BILLS_ChangePayType(IN p_DATE_START DATETIME(3), IN p_DATE_END DATETIME(3), IN p_PAY_ID INT, IN p_PAY_ID_NEW INT)
BEGIN
    IF COALESCE((SELECT PAY_PTF_ID FROM PAYMENT_TYPES WHERE PAY_ID = p_PAY_ID), 0)
       <> COALESCE((SELECT PAY_PTF_ID FROM PAYMENT_TYPES WHERE PAY_ID = p_PAY_ID_NEW), 0) THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Nacini placanja nisu iste fiskalne vrste.';
    END IF;
    UPDATE BILLS
    SET BL_PAY_ID = IF(BL_PAY_ID = p_PAY_ID, p_PAY_ID_NEW, BL_PAY_ID),
        BL_NP1_ID = IF(BL_NP1_ID = p_PAY_ID, p_PAY_ID_NEW, BL_NP1_ID),
        BL_NP2_ID = IF(BL_NP2_ID = p_PAY_ID, p_PAY_ID_NEW, BL_NP2_ID),
        BL_NP3_ID = IF(BL_NP3_ID = p_PAY_ID, p_PAY_ID_NEW, BL_NP3_ID)
    WHERE BL_DATE_DOCUMENT >= p_DATE_START AND BL_DATE_DOCUMENT <= p_DATE_END
      AND (BL_PAY_ID = p_PAY_ID OR BL_NP1_ID = p_PAY_ID OR BL_NP2_ID = p_PAY_ID OR BL_NP3_ID = p_PAY_ID);
    SELECT ROW_COUNT() AS CHANGED;
END
GO

-- Pantheon: the bills of one day of one business premises (result set "EXP").
CREATE OR REPLACE PROCEDURE XX_EXPORT_PANTHEON(IN p_DATE_EXPORT DATETIME(3), IN p_PP_ID INT)
BEGIN
    SELECT b.BL_ID, b.BL_LABEL AS BROJ_RACUNA, b.BL_DATE_DOCUMENT AS DATUM, pp.PP_OZNAKA AS POSLOVNI_PROSTOR,
        co.CompanyName AS KUPAC, co.OIB AS KUPAC_OIB, pt.PAY_NAME AS NACIN_PLACANJA,
        b.BL_PRICE AS OSNOVICA, b.BL_PDV AS PDV, b.BL_FIS_TOTAL AS UKUPNO, b.BL_FIS_JIR AS JIR
    FROM BILLS b
    LEFT JOIN POSLOVNI_PROSTORI pp ON pp.PP_ID = b.BL_FIS_OZN_POS_PROS_ID
    LEFT JOIN COMPANY co ON co.COMPANY_ID = b.BL_COMPANY_ID
    LEFT JOIN PAYMENT_TYPES pt ON pt.PAY_ID = b.BL_PAY_ID
    WHERE DATE(b.BL_DATE_DOCUMENT) = DATE(p_DATE_EXPORT) AND b.BL_FIS_OZN_POS_PROS_ID = p_PP_ID
    ORDER BY b.BL_ID;
END
GO

-- NAVA: document headers of a period, columns named as the NAVA import header (cls_NAVA_ZAGLAVLJE).
CREATE OR REPLACE PROCEDURE EXPORT_GET_DATA_NAVA(IN p_DATE_START DATETIME(3), IN p_DATE_END DATETIME(3))
BEGIN
    SELECT YEAR(b.BL_DATE_DOCUMENT) AS PoslovnaGodina, pp.PP_OZNAKA AS ProdajnoMjesto, 'IRA' AS VrstaDokumenta,
        b.BL_LABEL AS BrojDokumenta, b.BL_DATE_DOCUMENT AS DatumDokumenta, b.BL_DATE_VALUTA AS DatumDospjeca,
        co.OIB AS PoslovniPartnerOib, co.CompanyName AS PoslovniPartnerNaziv, co.ADDRES_STREET AS PoslovniPartnerAdresa,
        co.ADDRES_POSTALCODE AS PoslovniPartnerZip, co.ADDRESS_CITY AS PoslovniPartnerMjesto,
        b.BL_FIS_TOTAL AS IznosRacuna, b.BL_PRICE AS ProdajnaVrijednostRobe, b.BL_PN_IZNOS AS PovratnaNaknada,
        b.BL_DESCRIPTION AS Opis
    FROM BILLS b
    LEFT JOIN POSLOVNI_PROSTORI pp ON pp.PP_ID = b.BL_FIS_OZN_POS_PROS_ID
    LEFT JOIN COMPANY co ON co.COMPANY_ID = b.BL_COMPANY_ID
    WHERE b.BL_DATE_DOCUMENT >= p_DATE_START AND b.BL_DATE_DOCUMENT <= p_DATE_END
    ORDER BY b.BL_DATE_DOCUMENT, b.BL_ID;
END
GO

-- Delta Omega: specification of the bills of a period; PAY_INDEX 0 all, else only bills whose payment
-- type has that fiscal kind (PAYMENT_TYPES_FISKAL.PTF_ID).
CREATE OR REPLACE PROCEDURE XX_EXPORT_DO_SPEC(IN p_DATE_START DATETIME(3), IN p_DATE_END DATETIME(3), IN p_PAY_INDEX INT)
BEGIN
    SELECT b.BL_ID, b.BL_LABEL, b.BL_DATE_DOCUMENT, co.CompanyName, co.OIB, pt.PAY_NAME,
        b.BL_PRICE, b.BL_PDV, b.BL_FIS_TOTAL
    FROM BILLS b
    LEFT JOIN COMPANY co ON co.COMPANY_ID = b.BL_COMPANY_ID
    LEFT JOIN PAYMENT_TYPES pt ON pt.PAY_ID = b.BL_PAY_ID
    WHERE b.BL_DATE_DOCUMENT >= p_DATE_START AND b.BL_DATE_DOCUMENT <= p_DATE_END
      AND (COALESCE(p_PAY_INDEX, 0) = 0 OR pt.PAY_PTF_ID = p_PAY_INDEX)
    ORDER BY b.BL_DATE_DOCUMENT, b.BL_ID;
END
GO

-- Maintenance (frm_ADMIN_ODRZAVANJE "DB REINDEX", DRATATO action _DB_REINDEX): rebuilds every table of the
-- database with its indexes (ALTER TABLE ... FORCE); returns the number of tables rebuilt.
CREATE OR REPLACE PROCEDURE FIX_DB_REINDEX()
BEGIN
    DECLARE v_done INT DEFAULT 0;
    DECLARE v_count INT DEFAULT 0;
    DECLARE v_table VARCHAR(128);
    DECLARE cur CURSOR FOR SELECT TABLE_NAME FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_TYPE = 'BASE TABLE' ORDER BY TABLE_NAME;
    DECLARE CONTINUE HANDLER FOR NOT FOUND SET v_done = 1;
    OPEN cur;
    rebuild: LOOP
        FETCH cur INTO v_table;
        IF v_done = 1 THEN LEAVE rebuild; END IF;
        SET @eadmin_sql = CONCAT('ALTER TABLE `', REPLACE(v_table, '`', '``'), '` FORCE');
        PREPARE st FROM @eadmin_sql;
        EXECUTE st;
        DEALLOCATE PREPARE st;
        SET v_count = v_count + 1;
    END LOOP;
    CLOSE cur;
    SELECT v_count AS REINDEXED;
END
GO

-- Maintenance (frm_ADMIN_ODRZAVANJE tool ADD_GROUP_TO_BILL_COMPANIES): puts every partner that has a bill
-- into the group BUSSINES_ID (those already in it are left as they are).
CREATE OR REPLACE PROCEDURE BILLS_AddGroupToBillCompanies(IN p_BUSSINES_ID INT)
BEGIN
    INSERT INTO COMPANY_BUSSINES (COMPANY_ID, BUSINESS_ID)
    SELECT DISTINCT b.BL_COMPANY_ID, p_BUSSINES_ID
    FROM BILLS b
    JOIN COMPANY co ON co.COMPANY_ID = b.BL_COMPANY_ID
    WHERE NOT EXISTS (SELECT 1 FROM COMPANY_BUSSINES cb WHERE cb.COMPANY_ID = b.BL_COMPANY_ID AND cb.BUSINESS_ID = p_BUSSINES_ID);
    SELECT ROW_COUNT() AS ADDED;
END
GO
