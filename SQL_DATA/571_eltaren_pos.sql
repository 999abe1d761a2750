-- ELTAREN POS, session 3: the premises' message id (PP_UUID) is read back as a String (FIS_PoslovniProstor.Refresh,
-- v_identifikator_poruke); a CHAR(36) column comes back as a Guid, which VB cannot convert to a String.
ALTER TABLE POSLOVNI_PROSTORI MODIFY COLUMN PP_UUID VARCHAR(36) NULL
GO
