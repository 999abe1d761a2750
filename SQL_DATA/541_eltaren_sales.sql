-- ELTAREN sales, session 3: a final bill paid by transfer closes the open advances of its order / offer
-- (FIN_Bill.CheckOpenAvans_and_upadte_reference -> FIN_BILLS_UpdateStornAvansReference).

-- The advance bills (BL_BT_ID 2) of the bill's seller order or offer that are neither storned nor used yet get
-- the bill as the one that used them (BL_ID_PAIDBYAVANS, as the advance card's "paid by" link).
CREATE OR REPLACE PROCEDURE FIN_BILLS_UpdateStornAvansReference(IN p_BL_ID INT)
BEGIN
    UPDATE BILLS av
    JOIN BILLS b ON b.BL_ID = p_BL_ID
    SET av.BL_ID_PAIDBYAVANS = b.BL_ID
    WHERE av.BL_BT_ID = 2 AND av.BL_ID <> b.BL_ID AND av.BL_ID_PAIDBYAVANS IS NULL AND av.BL_ID_STORNED IS NULL
      AND NOT EXISTS (SELECT 1 FROM (SELECT BL_ID_STORNED FROM BILLS WHERE BL_ID_STORNED IS NOT NULL) s WHERE s.BL_ID_STORNED = av.BL_ID)
      AND ((b.BL_SO_ID IS NOT NULL AND av.BL_SO_ID = b.BL_SO_ID) OR (b.BL_OFF_ID IS NOT NULL AND av.BL_OFF_ID = b.BL_OFF_ID));
    SELECT ROW_COUNT();
END
GO
