-- ELTAREN sales, session 3: a final bill paid by transfer takes the reference of the storned advances of its order /
-- offer (FIN_Bill.CheckOpenAvans_and_upadte_reference -> FIN_BILLS_UpdateStornAvansReference). Under the fiscal rules
-- a final bill carrying open advances is refused (IsAlowedToCloseBill): the advance is storned first (frm_FIN_Avans
-- btnStorn: a negative advance bill with BL_ID_STORNED = the advance), then the final bill is issued in full.

-- The storno advance bills (BL_BT_ID 2 with BL_ID_STORNED) of the bill's seller order or offer that are not linked
-- yet get the bill as the one that paid them (BL_ID_PAIDBYAVANS, as the advance card's btnListBills sets by hand,
-- "only for a storned advance").
CREATE OR REPLACE PROCEDURE FIN_BILLS_UpdateStornAvansReference(IN p_BL_ID INT)
BEGIN
    UPDATE BILLS av
    JOIN BILLS b ON b.BL_ID = p_BL_ID
    SET av.BL_ID_PAIDBYAVANS = b.BL_ID
    WHERE av.BL_BT_ID = 2 AND av.BL_ID <> b.BL_ID AND av.BL_ID_PAIDBYAVANS IS NULL AND av.BL_ID_STORNED IS NOT NULL
      AND ((b.BL_SO_ID IS NOT NULL AND av.BL_SO_ID = b.BL_SO_ID) OR (b.BL_OFF_ID IS NOT NULL AND av.BL_OFF_ID = b.BL_OFF_ID));
    SELECT ROW_COUNT();
END
GO
