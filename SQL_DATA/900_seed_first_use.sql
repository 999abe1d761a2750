-- The rows a first use needs where no screen of the program makes them (README: "Seeded rows").
-- Runs after every table exists; each batch may run again: a row is added only when its name is not there yet.

-- The own company: a placeholder that DB_SETTINGS.COMPANY_ID points at; the user fills it in on the partner card.
INSERT INTO COMPANY (CompanyName, CreatedOn)
SELECT 'Vlastita firma (uredite na kartici partnera)', NOW(3) FROM DUAL
WHERE NOT EXISTS (SELECT 1 FROM DB_SETTINGS WHERE IFNULL(COMPANY_ID, 0) > 0)
  AND NOT EXISTS (SELECT 1 FROM COMPANY WHERE CompanyName = 'Vlastita firma (uredite na kartici partnera)')
GO

UPDATE DB_SETTINGS SET COMPANY_ID = (SELECT MIN(COMPANY_ID) FROM COMPANY WHERE CompanyName = 'Vlastita firma (uredite na kartici partnera)')
WHERE IFNULL(COMPANY_ID, 0) = 0
GO

-- Payment types with the fiscal signs the bills check (PAYMENT_TYPES_FISKAL: 1 G cash, 2 K card, 3 T transfer).
INSERT INTO PAYMENT_TYPES (PAY_NAME, PAY_IS_FISKAL, PAY_PTF_ID, PAY_IS_ACTIVE)
SELECT s.PAY_NAME, s.PAY_IS_FISKAL, s.PAY_PTF_ID, 1 FROM (
    SELECT 'Gotovina' AS PAY_NAME, 1 AS PAY_IS_FISKAL, 1 AS PAY_PTF_ID UNION ALL
    SELECT 'Kartice', 1, 2 UNION ALL
    SELECT 'Transakcijski račun', 0, 3) s
WHERE NOT EXISTS (SELECT 1 FROM PAYMENT_TYPES p WHERE p.PAY_NAME = s.PAY_NAME)
GO

-- Statuses of sales orders and purchase orders (one list for both): one open, one final.
INSERT INTO SELLERORDER_STATUSES (SOS_NAZIV, SOS_IS_FINAL, SOS_IS_ACTIVE)
SELECT s.SOS_NAZIV, s.SOS_IS_FINAL, 1 FROM (SELECT 'Otvoren' AS SOS_NAZIV, 0 AS SOS_IS_FINAL UNION ALL SELECT 'Zaključen', 1) s
WHERE NOT EXISTS (SELECT 1 FROM SELLERORDER_STATUSES o WHERE o.SOS_NAZIV = s.SOS_NAZIV)
GO

-- Statuses of a campaign's contacts.
INSERT INTO CMP_CAMPAIGNSTATUSES (CS_NAME)
SELECT s.CS_NAME FROM (SELECT 'Za kontaktirati' AS CS_NAME UNION ALL SELECT 'Kontaktiran') s
WHERE NOT EXISTS (SELECT 1 FROM CMP_CAMPAIGNSTATUSES c WHERE c.CS_NAME = s.CS_NAME)
GO

-- A membership type: a month (30 days) for 30, entries allowed the whole day (00:00-23:59, as the entry check reads its hours).
INSERT INTO MEM_MEMBERSHIPTYPES (MTY_NAZIV, MTY_IZNOS, MTY_DURATION, MTY_VISITS_COUNT, MTY_TIME_START, MTY_TIME_STOP)
SELECT 'Mjesečna članarina', 30, 30, 0, '2000-01-01 00:00', '2000-01-01 23:59' FROM DUAL
WHERE NOT EXISTS (SELECT 1 FROM MEM_MEMBERSHIPTYPES WHERE MTY_NAZIV = 'Mjesečna članarina')
GO

-- Resources to reserve: one type of the general resource card (class 2) and three rooms of it.
INSERT INTO RES_RESOURCETYPES (RT_NAZIV, RT_CLASS_ID)
SELECT 'Prostorija', 2 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM RES_RESOURCETYPES WHERE RT_NAZIV = 'Prostorija')
GO

INSERT INTO RES_RESOURCES (RES_NAZIV, RES_ACTIVE, RES_IS_RESERVATION, RES_NUMERIC, RES_TIP_ID)
SELECT s.RES_NAZIV, 1, 1, s.RES_NUMERIC, (SELECT MIN(RT_ID) FROM RES_RESOURCETYPES WHERE RT_NAZIV = 'Prostorija') FROM (
    SELECT 'Soba 1' AS RES_NAZIV, 2 AS RES_NUMERIC UNION ALL SELECT 'Soba 2', 2 UNION ALL SELECT 'Dvorana', 20) s
WHERE NOT EXISTS (SELECT 1 FROM RES_RESOURCES r WHERE r.RES_NAZIV = s.RES_NAZIV)
GO

-- A vehicle of the own company (a type of class 1, the car card) for the travel orders and local drives: their vehicle
-- picker lists the own company's vehicles, and no screen makes a new one.
INSERT INTO RES_RESOURCETYPES (RT_NAZIV, RT_CLASS_ID)
SELECT 'Vozila', 1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM RES_RESOURCETYPES WHERE RT_NAZIV = 'Vozila')
GO

INSERT INTO RES_RESOURCES (RES_NAZIV, RES_ACTIVE, RES_IS_RESERVATION, RES_TIP_ID, RES_COMPANY_ID)
SELECT 'Službeni automobil', 1, 0, (SELECT MIN(RT_ID) FROM RES_RESOURCETYPES WHERE RT_NAZIV = 'Vozila'), (SELECT MAX(COMPANY_ID) FROM DB_SETTINGS) FROM DUAL
WHERE NOT EXISTS (SELECT 1 FROM RES_RESOURCES WHERE RES_NAZIV = 'Službeni automobil')
GO

-- Reservation statuses, each with the colour the schedule draws it in (ARGB: light blue, light green, light grey).
INSERT INTO RESOURCES_REZERVACIJE_STATUSI (RRS_NAME, RRS_HEADER_COLOR)
SELECT s.RRS_NAME, s.RRS_HEADER_COLOR FROM (
    SELECT 'Rezervirano' AS RRS_NAME, -5383962 AS RRS_HEADER_COLOR UNION ALL SELECT 'Potvrđeno', -7278960 UNION ALL SELECT 'Otkazano', -2894893) s
WHERE NOT EXISTS (SELECT 1 FROM RESOURCES_REZERVACIJE_STATUSI r WHERE r.RRS_NAME = s.RRS_NAME)
GO

-- A warehouse for goods and material (the default one), and one for retail: a retail bill takes only a retail warehouse.
INSERT INTO SKLADISTA (SKL_NAME, SKL_SIFRA, SKL_IS_ROBNO, SKL_IS_MATERIJALNO, SKL_IS_DEFAULT, SKL_IS_MALOPRODAJA)
SELECT s.SKL_NAME, s.SKL_SIFRA, s.ROBNO, s.ROBNO, s.ROBNO, 1 - s.ROBNO FROM (
    SELECT 'Veleprodajno skladište' AS SKL_NAME, '1' AS SKL_SIFRA, 1 AS ROBNO UNION ALL SELECT 'Maloprodajno skladište', '2', 0) s
WHERE NOT EXISTS (SELECT 1 FROM SKLADISTA k WHERE k.SKL_NAME = s.SKL_NAME)
GO

-- Service / work order: a type, and an open and a final status.
INSERT INTO SERVISNINALOZI_VRSTA (SNV_NAME)
SELECT 'Servis' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM SERVISNINALOZI_VRSTA WHERE SNV_NAME = 'Servis')
GO

INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME, SNS_IS_FINAL, SNS_IS_ACTIVE)
SELECT s.SNS_NAME, s.SNS_IS_FINAL, 1 FROM (SELECT 'Zaprimljen' AS SNS_NAME, 0 AS SNS_IS_FINAL UNION ALL SELECT 'Završen', 1) s
WHERE NOT EXISTS (SELECT 1 FROM SERVISNINALOZI_STATUS o WHERE o.SNS_NAME = s.SNS_NAME)
GO

-- An open and a final status of a work order's operations (the operation card requires one; no screen makes them).
INSERT INTO SERVISNINALOZI_STATUS (SNS_NAME, SNS_IS_FINAL, SNS_IS_OPERACIJA_STATUS, SNS_IS_ACTIVE)
SELECT s.SNS_NAME, s.SNS_IS_FINAL, 1, 1 FROM (SELECT 'U tijeku' AS SNS_NAME, 0 AS SNS_IS_FINAL UNION ALL SELECT 'Završena', 1) s
WHERE NOT EXISTS (SELECT 1 FROM SERVISNINALOZI_STATUS o WHERE o.SNS_NAME = s.SNS_NAME)
GO

-- Towns with their post codes (the address cards fill one from the other), and their country.
INSERT INTO DRZAVE (DRZ_CODE, DRZ_NAZIV, DRZ_EN_NAZIV, DRZ_VAL_ID)
SELECT 'HR', 'Hrvatska', 'Croatia', 1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM DRZAVE WHERE DRZ_CODE = 'HR')
GO

INSERT INTO ZIPCODES (ZipCode, CityTown, DRZ_CODE)
SELECT s.ZipCode, s.CityTown, 'HR' FROM (
    SELECT '10000' AS ZipCode, 'Zagreb' AS CityTown UNION ALL SELECT '21000', 'Split' UNION ALL SELECT '51000', 'Rijeka' UNION ALL
    SELECT '31000', 'Osijek' UNION ALL SELECT '23000', 'Zadar' UNION ALL SELECT '52100', 'Pula' UNION ALL
    SELECT '42000', 'Varaždin' UNION ALL SELECT '20000', 'Dubrovnik' UNION ALL SELECT '47000', 'Karlovac' UNION ALL
    SELECT '35000', 'Slavonski Brod') s
WHERE NOT EXISTS (SELECT 1 FROM ZIPCODES z WHERE z.ZipCode = s.ZipCode AND z.CityTown = s.CityTown)
GO

-- Bill kinds (no screen adds one): the default sales kind, which DB_SETTINGS.FIN_BILL_TYPE_ID names (with its name and
-- print title) and a bill to a partner abroad may not take, a sales kind for a buyer abroad, and the input invoices' kind.
INSERT INTO BILL_SPECIFICATIONS (BS_NAZIV, BS_ISPIS, BS_IS_IRA, BS_IS_URA, BS_IS_DEFAULT)
SELECT s.BS_NAZIV, s.BS_ISPIS, s.IRA, 1 - s.IRA, s.DEF FROM (
    SELECT 'Tuzemni račun' AS BS_NAZIV, 'Račun' AS BS_ISPIS, 1 AS IRA, 1 AS DEF UNION ALL
    SELECT 'Račun za inozemstvo', 'Račun', 1, 0 UNION ALL SELECT 'Ulazni račun', 'Ulazni račun', 0, 0) s
WHERE NOT EXISTS (SELECT 1 FROM BILL_SPECIFICATIONS b WHERE b.BS_NAZIV = s.BS_NAZIV)
GO

UPDATE DB_SETTINGS s JOIN BILL_SPECIFICATIONS b ON b.BS_IS_DEFAULT = 1
SET s.FIN_BILL_TYPE_ID = b.BS_ID, s.BS_NAZIV = b.BS_NAZIV, s.BS_ISPIS = b.BS_ISPIS WHERE IFNULL(s.FIN_BILL_TYPE_ID, 0) = 0
GO

-- The largest quantity a line of a bill or till takes (only the super-administrator's screen sets it): left empty, every
-- quantity typed is refused "Nedozvoljena količina!" and set back to 1.
UPDATE DB_SETTINGS SET FIN_MAX_COUNT = 1000 WHERE FIN_MAX_COUNT IS NULL
GO
