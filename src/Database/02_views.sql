-- MelneRen database: views.

-- The member columns that the search (frmmobilesearch) reads, with the country that the card's
-- first four characters (T_COUNTRY.card_format) name.
CREATE VIEW member_country_details AS
SELECT m.MM_ID,
       m.MM_Name,
       m.MM_Mobile,
       m.MM_CardNo,
       m.MM_Tier,
       m.MM_TrainingsAttended,
       c.country_id,
       c.country_code,
       c.card_format
FROM t_MemberMaster m
LEFT JOIN T_COUNTRY c ON c.card_format = LEFT(m.MM_CardNo, 4);
GO

-- One row per t_Earnpointsmaster row, for frmTransactionhistory (type1, description, total).
-- type1: 'Earn' for THM_TRANSTYPE 'E', 'Redemption' for an 'R' row with redeemed points,
-- 'Return' for the other 'R' rows (sales returns). description: item name and size name as
-- frmearntransview builds them, or 'Voucher' for a redemption. total: the redeemable points.
CREATE VIEW Transactionhistory AS
SELECT e.THM_MMID AS memberid,
       e.THM_SHOPNO AS thm_shopno,
       e.THM_DT AS thm_dt,
       CASE
           WHEN e.THM_TRANSTYPE = 'E' THEN 'Earn'
           WHEN e.THM_REDEEMEDPOINTS > 0 THEN 'Redemption'
           WHEN e.THM_TRANSTYPE = 'R' THEN 'Return'
       END AS type1,
       CASE
           WHEN e.THM_TRANSTYPE = 'R' AND e.THM_REDEEMEDPOINTS > 0 THEN 'Voucher'
           ELSE i.item_name + '-' + s.sizename
       END AS description,
       e.THM_REDEEMABLEPOINTS AS total
FROM t_Earnpointsmaster e
LEFT JOIN t_Itemmaster i ON i.item_id = e.THM_ITEM
LEFT JOIN t_Itemsize s ON s.id = e.THM_ITEMSIZE;
GO
