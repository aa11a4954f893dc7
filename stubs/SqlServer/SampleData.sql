-- MelneRen sample data, loaded after src/Database/*.sql so that a person can log in and try
-- every screen. Plain T-SQL inserts with literal values and getdate()/DateAdd only.
--
-- Log in:   shop1 / Pass123 (password case-sensitive), shop 1 in country 1.
-- Country:  country code 971, mobile numbers 12 digits with the code (971 + 9 digits),
--           cards 10 characters: 4971 + 6 digits. Currency AED.
-- Members:  1 Ahmed Al Mansoori, card 4971000001, mobile 971501234567, Gold tier
--           2 Rahul Sharma,      card 4971000002, mobile 971552345678, Silver tier
-- SMTP:     127.0.0.1:2525 (the SMTP stand-in), no SSL.

insert into T_COUNTRY (country_id, country_code, length, card_format, COUNTRY_CURRENCY) values (1, '971', 12, '4971', 'AED');
GO

insert into t_Shopmaster (shop_id, shop_name, shop_Areaid, shop_cityid, shop_country, dealercap, CapPerentage) values (1, N'Valdalor Paints Deira', 1, 1, 1, 50000.00, 10.00);
GO

insert into t_Country_Itemtables (country, item_tablename) values (1, 't_Itemmaster');
GO

insert into t_User_New (username, password, Rights, Shop_id) values ('shop1', 'Pass123', 'User', 1);
GO

insert into t_language (Language) values ('English');
insert into t_language (Language) values ('Arabic');
GO

insert into t_nationality (Nationality) values ('Emirati');
insert into t_nationality (Nationality) values ('Indian');
insert into t_nationality (Nationality) values ('Pakistani');
insert into t_nationality (Nationality) values ('Egyptian');
insert into t_nationality (Nationality) values ('Filipino');
insert into t_nationality (Nationality) values ('Bangladeshi');
GO

-- Sizes: sizeindication 1 = litres, 2 = kilograms. An item's item_size picks the sizes whose
-- sizeindication equals it; item_size 0 offers every size.
insert into t_Itemsize (id, sizename, Sizename_Arabic, sizeindication) values (1, '1 Litre', N'1 لتر', 1);
insert into t_Itemsize (id, sizename, Sizename_Arabic, sizeindication) values (2, '4 Litre', N'4 لتر', 1);
insert into t_Itemsize (id, sizename, Sizename_Arabic, sizeindication) values (3, '18 Litre', N'18 لتر', 1);
insert into t_Itemsize (id, sizename, Sizename_Arabic, sizeindication) values (4, '5 Kg', N'5 كغ', 2);
insert into t_Itemsize (id, sizename, Sizename_Arabic, sizeindication) values (5, '20 Kg', N'20 كغ', 2);
GO

insert into t_Itemmaster (item_id, item_name, item_name_Arabic, item_size, ACTIVE) values (1, 'Interior Emulsion', N'دهان داخلي', 1, 'Y');
insert into t_Itemmaster (item_id, item_name, item_name_Arabic, item_size, ACTIVE) values (2, 'Exterior Paint', N'دهان خارجي', 1, 'Y');
insert into t_Itemmaster (item_id, item_name, item_name_Arabic, item_size, ACTIVE) values (3, 'Tile Adhesive', N'لاصق البلاط', 2, 'Y');
insert into t_Itemmaster (item_id, item_name, item_name_Arabic, item_size, ACTIVE) values (4, 'Multi-Surface Primer', N'برايمر متعدد الأسطح', 0, 'Y');
insert into t_Itemmaster (item_id, item_name, item_name_Arabic, item_size, ACTIVE) values (5, 'Discontinued Varnish', N'ورنيش متوقف', 1, 'N');
GO

-- The shop's city 1 belongs to market 1.
insert into City_Marketwise (citi_id, market) values (1, 1);
GO

-- Tiers: a member with no tier counts as tier 1.
insert into Tier_Value_Name_master (tier_value, tier_name) values (1, 'Silver');
insert into Tier_Value_Name_master (tier_value, tier_name) values (2, 'Gold');
insert into Tier_Value_Name_master (tier_value, tier_name) values (3, 'Platinum');
GO

-- Points for one unit of each item in each of its sizes, in market 1, per tier.
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (1, 1, 1, 1, 10);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (1, 1, 1, 2, 12);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (1, 1, 1, 3, 15);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (1, 2, 1, 1, 40);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (1, 2, 1, 2, 48);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (1, 2, 1, 3, 60);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (1, 3, 1, 1, 150);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (1, 3, 1, 2, 180);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (1, 3, 1, 3, 225);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (2, 1, 1, 1, 12);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (2, 1, 1, 2, 14);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (2, 1, 1, 3, 18);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (2, 2, 1, 1, 50);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (2, 2, 1, 2, 60);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (2, 2, 1, 3, 75);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (2, 3, 1, 1, 200);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (2, 3, 1, 2, 240);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (2, 3, 1, 3, 300);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (3, 4, 1, 1, 8);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (3, 4, 1, 2, 10);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (3, 4, 1, 3, 12);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (3, 5, 1, 1, 30);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (3, 5, 1, 2, 36);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (3, 5, 1, 3, 45);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (4, 1, 1, 1, 6);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (4, 1, 1, 2, 7);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (4, 1, 1, 3, 9);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (4, 2, 1, 1, 20);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (4, 2, 1, 2, 24);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (4, 2, 1, 3, 30);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (4, 3, 1, 1, 80);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (4, 3, 1, 2, 96);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (4, 3, 1, 3, 120);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (4, 4, 1, 1, 6);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (4, 4, 1, 2, 7);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (4, 4, 1, 3, 9);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (4, 5, 1, 1, 20);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (4, 5, 1, 2, 24);
insert into Item_pointmaster_Tier (item_id, itemsize, market, tierstatus, points) values (4, 5, 1, 3, 30);
GO

-- Voucher brackets of country 1, in this order: the homepage gives a voucher of voucheramount
-- to redeemable points from minvalue to maxvalue (0-499: none); from 2500 on, each 2000 points
-- give the amount of the points = 2000 row, and a remainder of 500-899, 900-1299 or 1300-1999
-- adds the amount of the first, second or third row.
insert into PointVoucherMaster (country, points, minvalue, maxvalue, voucheramount) values (1, 500, 500, 899, 5);
insert into PointVoucherMaster (country, points, minvalue, maxvalue, voucheramount) values (1, 900, 900, 1299, 10);
insert into PointVoucherMaster (country, points, minvalue, maxvalue, voucheramount) values (1, 1300, 1300, 1999, 15);
insert into PointVoucherMaster (country, points, minvalue, maxvalue, voucheramount) values (1, 2000, 2000, 2499, 25);
GO

-- The SMTP stand-in (python3 -m aiosmtpd -n -l 127.0.0.1:2525).
insert into Email_Configuration_Master (host, port, EnableSsl, UseDefaultCredentials, basicAuthenticationInfo_email, basicAuthenticationInfo_pwd) values ('127.0.0.1', 2525, 0, 0, 'noreply@company.example', 'smtp-password');
GO

-- Member 1: Ahmed Al Mansoori. Totals of the rows below: normal 4608, bonus 0, lifetime 4608, redeemable 3228,
-- redeemed 900, expired 480; tier points of the last year 4128.
insert into t_MemberMaster (MM_Name, MM_Mobile, MM_CardNo, MM_Nationality, MM_Language, MM_EnrollDate, MM_ShopNo, MM_EntrolledBy, MM_Tier, MM_Tierdate, MM_TrainingsAttended, MM_TotNormalpoints, MM_TotBonusPoints, MM_TotPointsEarned, MM_RemainingPoints) values (N'Ahmed Al Mansoori', '971501234567', '4971000001', 'Emirati', 'Arabic', DateAdd(dd, -500, getdate()), 1, 1, 2, DateAdd(dd, -200, getdate()), 3, 4608, 0, 4608, 3228);
GO

insert into t_Earnpointsmaster (THM_DT, THM_MMID, THM_SHOPNO, THM_INVNO, THM_USER, THM_ITEM, THM_ITEMSIZE, THM_QTY, THM_ITEMPOINT, THM_NORMALPOINTS, THM_BONUSPOINTS, THM_TOTALPOINTS, THM_REDEEMABLEPOINTS, THM_REDEEMEDPOINTS, THM_EXPIREDPOINTS, THM_CAMPID, THM_TRANSID, THM_TRANSTYPE) values (DateAdd(dd, -400, getdate()), 1, 1, 'INV-1001', 1, 2, 3, 2, 240, 480, 0, 480, 0, 0, 480, 0, '1-SAMPLE-0001', 'E');
insert into t_Earnpointsmaster (THM_DT, THM_MMID, THM_SHOPNO, THM_INVNO, THM_USER, THM_ITEM, THM_ITEMSIZE, THM_QTY, THM_ITEMPOINT, THM_NORMALPOINTS, THM_BONUSPOINTS, THM_TOTALPOINTS, THM_REDEEMABLEPOINTS, THM_REDEEMEDPOINTS, THM_EXPIREDPOINTS, THM_CAMPID, THM_TRANSID, THM_TRANSTYPE) values (DateAdd(dd, -200, getdate()), 1, 1, 'INV-1102', 1, 1, 3, 5, 180, 900, 0, 900, 900, 0, 0, 0, '1-SAMPLE-0002', 'E');
insert into t_Earnpointsmaster (THM_DT, THM_MMID, THM_SHOPNO, THM_INVNO, THM_USER, THM_ITEM, THM_ITEMSIZE, THM_QTY, THM_ITEMPOINT, THM_NORMALPOINTS, THM_BONUSPOINTS, THM_TOTALPOINTS, THM_REDEEMABLEPOINTS, THM_REDEEMEDPOINTS, THM_EXPIREDPOINTS, THM_CAMPID, THM_TRANSID, THM_TRANSTYPE) values (DateAdd(dd, -200, getdate()), 1, 1, 'INV-1102', 1, 3, 5, 10, 36, 360, 0, 360, 360, 0, 0, 0, '1-SAMPLE-0002', 'E');
insert into t_Earnpointsmaster (THM_DT, THM_MMID, THM_SHOPNO, THM_INVNO, THM_USER, THM_ITEM, THM_ITEMSIZE, THM_QTY, THM_ITEMPOINT, THM_NORMALPOINTS, THM_BONUSPOINTS, THM_TOTALPOINTS, THM_REDEEMABLEPOINTS, THM_REDEEMEDPOINTS, THM_EXPIREDPOINTS, THM_CAMPID, THM_TRANSID, THM_TRANSTYPE) values (DateAdd(dd, -120, getdate()), 1, 1, 'INV-1240', 1, 2, 3, 4, 240, 960, 0, 960, 960, 0, 0, 0, '1-SAMPLE-0003', 'E');
insert into t_Earnpointsmaster (THM_DT, THM_MMID, THM_SHOPNO, THM_INVNO, THM_USER, THM_NORMALPOINTS, THM_BONUSPOINTS, THM_TOTALPOINTS, THM_REDEEMABLEPOINTS, THM_REDEEMEDPOINTS, THM_EXPIREDPOINTS, THM_CAMPID, THM_TRANSID, THM_TRANSTYPE) values (DateAdd(dd, -90, getdate()), 1, 1, '', 1, 0, 0, 0, -900, 900, 0, 0, '1-SAMPLE-0004', 'R');
insert into t_Earnpointsmaster (THM_DT, THM_MMID, THM_SHOPNO, THM_INVNO, THM_USER, THM_ITEM, THM_ITEMSIZE, THM_QTY, THM_ITEMPOINT, THM_NORMALPOINTS, THM_BONUSPOINTS, THM_TOTALPOINTS, THM_REDEEMABLEPOINTS, THM_REDEEMEDPOINTS, THM_EXPIREDPOINTS, THM_CAMPID, THM_TRANSID, THM_TRANSTYPE) values (DateAdd(dd, -60, getdate()), 1, 1, 'INV-1377', 1, 1, 2, 12, 48, 576, 0, 576, 576, 0, 0, 0, '1-SAMPLE-0005', 'E');
insert into t_Earnpointsmaster (THM_DT, THM_MMID, THM_SHOPNO, THM_INVNO, THM_USER, THM_ITEM, THM_ITEMSIZE, THM_QTY, THM_ITEMPOINT, THM_NORMALPOINTS, THM_BONUSPOINTS, THM_TOTALPOINTS, THM_REDEEMABLEPOINTS, THM_REDEEMEDPOINTS, THM_EXPIREDPOINTS, THM_CAMPID, THM_TRANSID, THM_TRANSTYPE) values (DateAdd(dd, -60, getdate()), 1, 1, 'INV-1377', 1, 4, 3, 3, 96, 288, 0, 288, 288, 0, 0, 0, '1-SAMPLE-0005', 'E');
insert into t_Earnpointsmaster (THM_DT, THM_MMID, THM_SHOPNO, THM_INVNO, THM_USER, THM_ITEM, THM_ITEMSIZE, THM_QTY, THM_ITEMPOINT, THM_NORMALPOINTS, THM_BONUSPOINTS, THM_TOTALPOINTS, THM_REDEEMABLEPOINTS, THM_REDEEMEDPOINTS, THM_EXPIREDPOINTS, THM_CAMPID, THM_TRANSID, THM_TRANSTYPE) values (DateAdd(dd, -45, getdate()), 1, 1, '', 1, 1, 2, -2, 48, -96, 0, -96, -96, 0, 0, 0, '1-SAMPLE-0006', 'R');
insert into t_Earnpointsmaster (THM_DT, THM_MMID, THM_SHOPNO, THM_INVNO, THM_USER, THM_ITEM, THM_ITEMSIZE, THM_QTY, THM_ITEMPOINT, THM_NORMALPOINTS, THM_BONUSPOINTS, THM_TOTALPOINTS, THM_REDEEMABLEPOINTS, THM_REDEEMEDPOINTS, THM_EXPIREDPOINTS, THM_CAMPID, THM_TRANSID, THM_TRANSTYPE) values (DateAdd(dd, -30, getdate()), 1, 1, 'INV-1420', 1, 2, 2, 10, 60, 600, 0, 600, 600, 0, 0, 0, '1-SAMPLE-0007', 'E');
insert into t_Earnpointsmaster (THM_DT, THM_MMID, THM_SHOPNO, THM_INVNO, THM_USER, THM_ITEM, THM_ITEMSIZE, THM_QTY, THM_ITEMPOINT, THM_NORMALPOINTS, THM_BONUSPOINTS, THM_TOTALPOINTS, THM_REDEEMABLEPOINTS, THM_REDEEMEDPOINTS, THM_EXPIREDPOINTS, THM_CAMPID, THM_TRANSID, THM_TRANSTYPE) values (DateAdd(dd, -10, getdate()), 1, 1, 'INV-1488', 1, 1, 3, 3, 180, 540, 0, 540, 540, 0, 0, 0, '1-SAMPLE-0008', 'E');
GO

-- Member 2: Rahul Sharma. Totals of the rows below: normal 630, bonus 0, lifetime 630, redeemable 630,
-- redeemed 0, expired 0; tier points of the last year 630.
insert into t_MemberMaster (MM_Name, MM_Mobile, MM_CardNo, MM_Nationality, MM_Language, MM_EnrollDate, MM_ShopNo, MM_EntrolledBy, MM_Tier, MM_Tierdate, MM_TrainingsAttended, MM_TotNormalpoints, MM_TotBonusPoints, MM_TotPointsEarned, MM_RemainingPoints) values (N'Rahul Sharma', '971552345678', '4971000002', 'Indian', 'English', DateAdd(dd, -100, getdate()), 1, 1, 1, DateAdd(dd, -100, getdate()), 0, 630, 0, 630, 630);
GO

insert into t_Earnpointsmaster (THM_DT, THM_MMID, THM_SHOPNO, THM_INVNO, THM_USER, THM_ITEM, THM_ITEMSIZE, THM_QTY, THM_ITEMPOINT, THM_NORMALPOINTS, THM_BONUSPOINTS, THM_TOTALPOINTS, THM_REDEEMABLEPOINTS, THM_REDEEMEDPOINTS, THM_EXPIREDPOINTS, THM_CAMPID, THM_TRANSID, THM_TRANSTYPE) values (DateAdd(dd, -75, getdate()), 2, 1, 'INV-2001', 1, 1, 2, 6, 40, 240, 0, 240, 240, 0, 0, 0, '1-SAMPLE-0009', 'E');
insert into t_Earnpointsmaster (THM_DT, THM_MMID, THM_SHOPNO, THM_INVNO, THM_USER, THM_ITEM, THM_ITEMSIZE, THM_QTY, THM_ITEMPOINT, THM_NORMALPOINTS, THM_BONUSPOINTS, THM_TOTALPOINTS, THM_REDEEMABLEPOINTS, THM_REDEEMEDPOINTS, THM_EXPIREDPOINTS, THM_CAMPID, THM_TRANSID, THM_TRANSTYPE) values (DateAdd(dd, -75, getdate()), 2, 1, 'INV-2001', 1, 3, 4, 20, 8, 160, 0, 160, 160, 0, 0, 0, '1-SAMPLE-0009', 'E');
insert into t_Earnpointsmaster (THM_DT, THM_MMID, THM_SHOPNO, THM_INVNO, THM_USER, THM_ITEM, THM_ITEMSIZE, THM_QTY, THM_ITEMPOINT, THM_NORMALPOINTS, THM_BONUSPOINTS, THM_TOTALPOINTS, THM_REDEEMABLEPOINTS, THM_REDEEMEDPOINTS, THM_EXPIREDPOINTS, THM_CAMPID, THM_TRANSID, THM_TRANSTYPE) values (DateAdd(dd, -20, getdate()), 2, 1, 'INV-2050', 1, 2, 2, 4, 50, 200, 0, 200, 200, 0, 0, 0, '1-SAMPLE-0010', 'E');
insert into t_Earnpointsmaster (THM_DT, THM_MMID, THM_SHOPNO, THM_INVNO, THM_USER, THM_ITEM, THM_ITEMSIZE, THM_QTY, THM_ITEMPOINT, THM_NORMALPOINTS, THM_BONUSPOINTS, THM_TOTALPOINTS, THM_REDEEMABLEPOINTS, THM_REDEEMEDPOINTS, THM_EXPIREDPOINTS, THM_CAMPID, THM_TRANSID, THM_TRANSTYPE) values (DateAdd(dd, -20, getdate()), 2, 1, 'INV-2050', 1, 4, 1, 5, 6, 30, 0, 30, 30, 0, 0, 0, '1-SAMPLE-0010', 'E');
GO
