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

-- Super-admin "Robno / proizvodnja" (DRATATO frm_FIX_BillList_ORIG): the bills whose header total differs from the total of
-- their lines, as the bill cards work it out on closing. The retail card's bills (types 7, 8, 11) are compared in gross:
-- BL_FIS_TOTAL less the special tax plus the advances it settles against the lines' ROUND(count x discounted retail price, 2);
-- the others in net: BL_PRICE plus the advances' net against the lines' ROUND(count x price less discount, 2). Bills
-- without lines (advances) are left out.
CREATE OR REPLACE PROCEDURE XXX_Get_BILL_SPORNI()
BEGIN
    SELECT * FROM (
        SELECT b.BL_ID, b.BL_LABEL, b.BL_DATE_DOCUMENT, bt.BT_NAME, b.BL_FIS_TOTAL,
            ROUND(IF(b.BL_BT_ID IN (7, 8, 11), b.BL_FIS_TOTAL - b.BL_PP_IZNOS + IFNULL(av.A, 0), b.BL_PRICE + IFNULL(av.A - av.A_PDV, 0)), 2) AS IZNOS_RACUNA,
            IF(b.BL_BT_ID IN (7, 8, 11), l.G, l.N) AS IZNOS_STAVKI
        FROM BILLS b
        JOIN (SELECT BA_BL_ID, SUM(ROUND(BA_COUNT * BA_MPC_WITH_DISCOUNT, 2)) AS G,
                     SUM(ROUND(BA_COUNT * BA_PRICE * (1 - BA_DISCOUNT / 100), 2)) AS N
              FROM BILLS_ARTIKLI GROUP BY BA_BL_ID) l ON l.BA_BL_ID = b.BL_ID
        LEFT JOIN (SELECT BAV_BL_ID, SUM(BAV_PRICE) AS A, SUM(BAV_PDV) AS A_PDV FROM BILLS_AVANSI GROUP BY BAV_BL_ID) av ON av.BAV_BL_ID = b.BL_ID
        LEFT JOIN BILL_TYPES bt ON bt.BT_ID = b.BL_BT_ID) x
    WHERE x.IZNOS_RACUNA <> x.IZNOS_STAVKI
    ORDER BY x.BL_DATE_DOCUMENT, x.BL_ID;
END
GO

-- The list's "Popravi" (TIP 1): the bill's header totals worked out again from its lines as its card does on closing
-- (retail: VAT and consumption tax taken out of each line's gross, margin-scheme lines taxed on the margin only;
-- wholesale: VAT added to the net), less the advances it settles; a single payment part follows the new total.
-- Returns the bill's number with its total before and after.
CREATE OR REPLACE PROCEDURE XXX_FIX_RACUN(IN p_BL_ID INT, IN p_TIP INT)
BEGIN
    DECLARE v_OLD DECIMAL(18,4);
    DECLARE v_G, v_N, v_PDV, v_PNP, v_PN, v_A, v_A_PDV DECIMAL(18,4) DEFAULT 0;
    SELECT BL_FIS_TOTAL INTO v_OLD FROM BILLS WHERE BL_ID = p_BL_ID;
    IF p_TIP = 1 THEN
        SELECT IFNULL(SUM(BAV_PRICE), 0), IFNULL(SUM(BAV_PDV), 0) INTO v_A, v_A_PDV FROM BILLS_AVANSI WHERE BAV_BL_ID = p_BL_ID;
        SELECT IFNULL(SUM(ROUND(a.BA_COUNT * a.BA_MPC_WITH_DISCOUNT, 2)), 0),
               IFNULL(SUM(ROUND(a.BA_COUNT * a.BA_PRICE * (1 - a.BA_DISCOUNT / 100), 2)), 0),
               IFNULL(SUM(IF(b.BL_BT_ID IN (7, 8, 11),
                   IF(a.BA_PP_MARZA_NABAVNA_CIJENA = 0,
                      ROUND(a.BA_COUNT * (a.BA_MPC_WITH_DISCOUNT - a.BA_PN) * t.TAX_VALUE / (t.TAX_VALUE + t.TAX_PNP_VALUE + 100), 2),
                      IF(a.BA_MPC_WITH_DISCOUNT > a.BA_PP_MARZA_NABAVNA_CIJENA,
                         ROUND(a.BA_COUNT * (a.BA_MPC_WITH_DISCOUNT - a.BA_PP_MARZA_NABAVNA_CIJENA - a.BA_PN) * t.TAX_VALUE / (t.TAX_VALUE + 100), 2), 0)),
                   ROUND(a.BA_COUNT * a.BA_PRICE * (1 - a.BA_DISCOUNT / 100), 2) * t.TAX_VALUE / 100)), 0),
               IFNULL(SUM(IF(b.BL_BT_ID IN (7, 8, 11) AND a.BA_PP_MARZA_NABAVNA_CIJENA = 0,
                   ROUND(a.BA_COUNT * (a.BA_MPC_WITH_DISCOUNT - a.BA_PN) * t.TAX_PNP_VALUE / (t.TAX_VALUE + t.TAX_PNP_VALUE + 100), 2), 0)), 0),
               IFNULL(SUM(a.BA_COUNT * a.BA_PN), 0)
        INTO v_G, v_N, v_PDV, v_PNP, v_PN
        FROM BILLS_ARTIKLI a JOIN BILLS b ON b.BL_ID = a.BA_BL_ID LEFT JOIN TAXES t ON t.TAX_ID = a.BA_TAX_ID
        WHERE a.BA_BL_ID = p_BL_ID;
        SET v_PDV = ROUND(v_PDV, 2), v_PNP = ROUND(v_PNP, 2);
        UPDATE BILLS SET
            BL_PRICE = IF(BL_BT_ID IN (7, 8, 11), v_G - v_PDV - v_PNP - v_PN, v_N) - (v_A - v_A_PDV),
            BL_PDV = v_PDV - v_A_PDV,
            BL_PNP = IF(BL_BT_ID IN (7, 8, 11), v_PNP, BL_PNP),
            BL_PN_IZNOS = v_PN,
            BL_FIS_TOTAL = ROUND(IF(BL_BT_ID IN (7, 8, 11), v_G + BL_PP_IZNOS, v_N + v_PDV + BL_PP_IZNOS + v_PN) - v_A, 2),
            BL_TOTAL1 = IF(BL_TOTAL1 <> 0 AND BL_TOTAL2 = 0 AND BL_TOTAL3 = 0, ROUND(IF(BL_BT_ID IN (7, 8, 11), v_G + BL_PP_IZNOS, v_N + v_PDV + BL_PP_IZNOS + v_PN) - v_A, 2), BL_TOTAL1)
        WHERE BL_ID = p_BL_ID;
    END IF;
    SELECT BL_LABEL, CAST(v_OLD AS DECIMAL(18,2)) AS IZNOS_PRIJE, CAST(BL_FIS_TOTAL AS DECIMAL(18,2)) AS IZNOS_POSLIJE FROM BILLS WHERE BL_ID = p_BL_ID;
END
GO

-- Super-admin "Popravak šifri artikla" (DRATATO frm_FIX_ArtikliUvoz_FIX_SIFRA, one call per row of the sheet): the article
-- named ART_NAZIV gets the code ART_SIFRA (a code another article holds is refused by UQ_artikal_sifra); returns the
-- number of articles changed.
CREATE OR REPLACE PROCEDURE FIX_UPDATE_ARTIKAL_SIFRA(IN p_ART_NAZIV VARCHAR(100), IN p_ART_SIFRA VARCHAR(50))
BEGIN
    UPDATE ARTIKLI SET ART_SIFRA = p_ART_SIFRA WHERE ART_NAZIV = p_ART_NAZIV;
    SELECT ROW_COUNT() AS CHANGED;
END
GO
