-- Procedures of MERLIN, the year change / database transfer tool (001 DAL_DB_FIX). No tables of their own: they work on
-- DB_SETTINGS (000), ARTIKLI (400) and the tables of bills (BILLS) and inventories (RM_IVENTURA, RM_IVENTURA_STAVKE)
-- that the sales and warehouse areas define; a procedure on a table that is not there yet fails with MariaDB's message.

-- Codebook prices from HRK to EUR at the fixed rate 7.53450; only while the database is still in HRK.
-- CODE_ID 1 = recalculated, 0 = nothing done; STATUS is the message MERLIN shows.
CREATE OR REPLACE PROCEDURE FIX_RECALCULATE_TO_EUR()
BEGIN
    DECLARE v_rate DECIMAL(18,6) DEFAULT 7.53450;
    DECLARE v_count INT DEFAULT 0;
    IF NOT EXISTS (SELECT 1 FROM DB_SETTINGS WHERE BASE_VALUTA_ISO = 'HRK') THEN
        SELECT 0 AS CODE_ID, 'Baza nije u HRK valuti, rekalkulacija nije napravljena.' AS STATUS;
    ELSE
        UPDATE ARTIKLI SET
            ART_PRICE = ROUND(ART_PRICE / v_rate, 4),
            ART_MPC = ROUND(ART_MPC / v_rate, 2),
            ART_MPC2 = ROUND(ART_MPC2 / v_rate, 2),
            ART_MPC3 = ROUND(ART_MPC3 / v_rate, 2),
            ART_MPC4 = ROUND(ART_MPC4 / v_rate, 2),
            ART_MPC_SID = ROUND(ART_MPC_SID / v_rate, 2),
            ART_FIRST_MPC = ROUND(ART_FIRST_MPC / v_rate, 2),
            ART_PRICE_NABAVA = ROUND(ART_PRICE_NABAVA / v_rate, 4),
            ART_PRICE_NABAVA_ZAVISNI = ROUND(ART_PRICE_NABAVA_ZAVISNI / v_rate, 4),
            ART_PRICE_NABAVA_PDV = ROUND(ART_PRICE_NABAVA_PDV / v_rate, 4),
            ART_POVRATNA_NAKNADA = ROUND(ART_POVRATNA_NAKNADA / v_rate, 4),
            ART_PP_IZNOS = ROUND(ART_PP_IZNOS / v_rate, 4);
        SET v_count = ROW_COUNT();
        UPDATE ARTIKLI SET ART_PRICE_EURO = ART_PRICE;
        UPDATE DB_SETTINGS SET BASE_VALUTA = 'EUR', BASE_VALUTA_ISO = 'EUR';
        SELECT 1 AS CODE_ID, CONCAT('Rekalkulirano u EUR (tečaj 7,53450): ', v_count, ' artikala.') AS STATUS;
    END IF;
END
GO

-- The database's year: from the first to the last bill date (the current year when there are no bills).
CREATE OR REPLACE PROCEDURE FIX_GET_DB_YEAR_PERIOD()
BEGIN
    SET @merlin_start = NULL, @merlin_end = NULL;
    IF EXISTS (SELECT 1 FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = 'bills') THEN
        EXECUTE IMMEDIATE 'SELECT MIN(BL_DATE_DOCUMENT), MAX(BL_DATE_DOCUMENT) INTO @merlin_start, @merlin_end FROM BILLS';
    END IF;
    SELECT CAST(COALESCE(@merlin_start, MAKEDATE(YEAR(NOW()), 1)) AS DATETIME(3)) AS START_DB_DATE,
           CAST(COALESCE(@merlin_end, MAKEDATE(YEAR(NOW()) + 1, 1) - INTERVAL 1 DAY) AS DATETIME(3)) AS END_DB_DATE;
END
GO

-- Document number offsets of the database: the bills and offers made so far (FIN_BILL_OFFSET, FIN_OFFER_OFFSET), so that
-- numbering goes on from them. Returns the offsets set.
CREATE OR REPLACE PROCEDURE APP_OFFSETS_SET()
BEGIN
    SET @merlin_bills = 0, @merlin_offers = 0;
    IF EXISTS (SELECT 1 FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = 'bills') THEN
        EXECUTE IMMEDIATE 'SELECT COUNT(*) INTO @merlin_bills FROM BILLS';
    END IF;
    IF EXISTS (SELECT 1 FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = 'offers') THEN
        EXECUTE IMMEDIATE 'SELECT COUNT(*) INTO @merlin_offers FROM OFFERS';
    END IF;
    UPDATE DB_SETTINGS SET FIN_BILL_OFFSET = @merlin_bills, FIN_OFFER_OFFSET = @merlin_offers;
    SELECT FIN_BILL_OFFSET, FIN_OFFER_OFFSET FROM DB_SETTINGS;
END
GO

-- Advances (BL_AVANS) dated up to p_DATE_END that no bill has used up yet (BL_ID_PAIDBYAVANS) and that are not cancelled.
CREATE OR REPLACE PROCEDURE TRANSFER_AVANSI_LIST(IN p_DATE_END DATETIME(3))
BEGIN
    SELECT b.* FROM BILLS b
    WHERE b.BL_AVANS = 1 AND b.BL_DATE_DOCUMENT <= p_DATE_END AND b.BL_ID_STORNED IS NULL
      AND NOT EXISTS (SELECT 1 FROM BILLS x WHERE x.BL_ID_PAIDBYAVANS = b.BL_ID OR x.BL_ID_STORNED = b.BL_ID)
    ORDER BY b.BL_DATE_DOCUMENT, b.BL_ID;
END
GO

-- Copies one advance into the database p_DATABASE_NAME (same schema) under its own id; one already there is left as it is.
CREATE OR REPLACE PROCEDURE TRANSFER_AVANS(IN p_BL_ID INT, IN p_DATABASE_NAME VARCHAR(50))
BEGIN
    DECLARE v_db VARCHAR(120) DEFAULT CONCAT('`', REPLACE(p_DATABASE_NAME, '`', '``'), '`');
    IF NOT EXISTS (SELECT 1 FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = p_DATABASE_NAME) THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Odredišna baza ne postoji.';
    END IF;
    EXECUTE IMMEDIATE CONCAT('INSERT INTO ', v_db, '.BILLS SELECT * FROM BILLS WHERE BL_ID = ? AND NOT EXISTS (SELECT 1 FROM ',
                             v_db, '.BILLS d WHERE d.BL_ID = ?)') USING p_BL_ID, p_BL_ID;
    SELECT p_BL_ID AS BL_ID, ROW_COUNT() AS TRANSFERRED;
END
GO

-- An inventory recalculated for the given date: the document date is set and the item prices are taken again from the
-- article card. Returns the number of items.
CREATE OR REPLACE PROCEDURE RM_IVENTURA_Recalculate(IN p_ID INT, IN p_DATE_INVENTURA DATETIME(3))
BEGIN
    UPDATE RM_IVENTURA SET SI_DATE_DOCUMENT = p_DATE_INVENTURA WHERE SI_ID = p_ID;
    UPDATE RM_IVENTURA_STAVKE s JOIN ARTIKLI a ON a.ART_ID = s.SIS_ART_ID
       SET s.SIS_MPC = a.ART_MPC, s.SIS_VPC = a.ART_PRICE, s.SIS_TAX_ID = a.ART_TAXES_ID
     WHERE s.SIS_SI_ID = p_ID;
    SELECT COUNT(*) FROM RM_IVENTURA_STAVKE WHERE SIS_SI_ID = p_ID;
END
GO

-- Opening stock from an inventory: the counted quantity of each article with its prices (the header in a second set).
CREATE OR REPLACE PROCEDURE RM_IVENTURA_Get_PocetnoStanje(IN p_ID INT)
BEGIN
    SELECT s.SIS_ART_ID AS ART_ID, a.ART_SIFRA, a.ART_NAZIV, a.ART_MJERA, s.SIS_COUNT_STVARNO AS KOLICINA,
           s.SIS_VPC AS VPC, s.SIS_MPC AS MPC, s.SIS_TAX_ID AS TAX_ID, s.SIS_COUNT_STVARNO * s.SIS_MPC AS IZNOS_MPC
    FROM RM_IVENTURA_STAVKE s LEFT JOIN ARTIKLI a ON a.ART_ID = s.SIS_ART_ID
    WHERE s.SIS_SI_ID = p_ID
    ORDER BY a.ART_NAZIV;
    SELECT * FROM RM_IVENTURA WHERE SI_ID = p_ID;
END
GO

-- The stock-takes that MERLIN's "Početno stanje iz inventure" and "Rekalkulacija inventure" offer (frm_FIX_Lista type 3):
-- the id first (the list hands it back), the document date that the recalculation offers.
CREATE OR REPLACE PROCEDURE FIX_SKLAD_DOK_DATA()
BEGIN
    SELECT i.SI_ID, i.SI_NAME, i.SI_DATE_DOCUMENT, k.SKL_NAME, i.SI_DESCRIPTION,
           (SELECT COUNT(*) FROM RM_IVENTURA_STAVKE s WHERE s.SIS_SI_ID = i.SI_ID) AS BROJ_STAVKI
      FROM RM_IVENTURA i LEFT JOIN SKLADISTA k ON k.SKL_ID = i.SI_SKL_ID
     ORDER BY i.SI_DATE_DOCUMENT DESC, i.SI_ID DESC;
END
GO
