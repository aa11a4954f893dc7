-- MelneRen database: tables.
-- T-SQL for SQL Server. Every table and column here is one that the program's SQL uses.
-- Keys are int; the program passes them as text parameters, which SQL Server converts.

-- Users of the shop terminal. frmLogin reads Userid, Rights, Shop_id, Loginchecktime;
-- the heartbeat and Quit set Loginchecktime and loginstatus.
CREATE TABLE t_User_New (
    Userid int IDENTITY(1,1) PRIMARY KEY,
    username varchar(50) NOT NULL,
    password varchar(50) NOT NULL,
    Rights varchar(20),
    Shop_id int,
    loginstatus varchar(10),
    Loginchecktime datetime
);
GO

CREATE TABLE t_loginDetails (
    userid int,
    logintime datetime,
    shop_id int,
    newmaster char(1)
);
GO

-- Countries. country_code is the leading digits of a mobile number, length the length of the
-- whole number (code included), card_format the first 4 characters of a card ("4" + code).
CREATE TABLE T_COUNTRY (
    country_id int PRIMARY KEY,
    country_code varchar(5) NOT NULL,
    length int NOT NULL,
    card_format varchar(4) NOT NULL,
    COUNTRY_CURRENCY varchar(10)
);
GO

CREATE TABLE t_Shopmaster (
    shop_id int PRIMARY KEY,
    shop_name nvarchar(100),
    shop_Areaid int,
    shop_cityid int,
    shop_country int,
    dealercap decimal(18,2),
    CapPerentage decimal(18,2)
);
GO

-- Names the item table of each country (frmLogin reads item_tablename).
CREATE TABLE t_Country_Itemtables (
    country int PRIMARY KEY,
    item_tablename varchar(50) NOT NULL
);
GO

-- Items. `select * ... order by 2` sorts by item_name, so it stays the second column.
-- item_size 0 offers every size; any other value offers the sizes whose sizeindication equals it.
CREATE TABLE t_Itemmaster (
    item_id int PRIMARY KEY,
    item_name varchar(100) NOT NULL,
    item_name_Arabic nvarchar(100),
    item_size int,
    ACTIVE char(1)
);
GO

-- Sizes. `select * ... order by 2` sorts by sizename, so it stays the second column.
CREATE TABLE t_Itemsize (
    id int PRIMARY KEY,
    sizename varchar(50) NOT NULL,
    Sizename_Arabic nvarchar(50),
    sizeindication int
);
GO

CREATE TABLE t_language (
    id int IDENTITY(1,1) PRIMARY KEY,
    Language varchar(50) NOT NULL
);
GO

CREATE TABLE t_nationality (
    id int IDENTITY(1,1) PRIMARY KEY,
    Nationality varchar(50) NOT NULL
);
GO

-- Members. MM_Nationality and MM_Language hold the text chosen in the screens' lists.
CREATE TABLE t_MemberMaster (
    MM_ID int IDENTITY(1,1) PRIMARY KEY,
    MM_Name nvarchar(100),
    MM_Mobile varchar(20),
    MM_CardNo varchar(10),
    MM_Nationality varchar(50),
    MM_Language varchar(50),
    MM_EnrollDate datetime,
    MM_ShopNo int,
    MM_EntrolledBy int,
    MM_Tier int,
    MM_Tierdate datetime,
    MM_TrainingsAttended int,
    MM_TotNormalpoints int,
    MM_TotBonusPoints int,
    MM_TotPointsEarned int,
    MM_RemainingPoints int
);
GO

-- Same columns in the same order as t_MemberMaster, since frmupdatememberinfo fills it with
-- `insert into t_MemberMasterBackup select * from t_MemberMaster`; MM_ID is a plain int here.
CREATE TABLE t_MemberMasterBackup (
    MM_ID int,
    MM_Name nvarchar(100),
    MM_Mobile varchar(20),
    MM_CardNo varchar(10),
    MM_Nationality varchar(50),
    MM_Language varchar(50),
    MM_EnrollDate datetime,
    MM_ShopNo int,
    MM_EntrolledBy int,
    MM_Tier int,
    MM_Tierdate datetime,
    MM_TrainingsAttended int,
    MM_TotNormalpoints int,
    MM_TotBonusPoints int,
    MM_TotPointsEarned int,
    MM_RemainingPoints int
);
GO

-- Points rows. THM_TRANSTYPE 'E' earn, 'R' sales return (negative points) or redemption
-- (THM_REDEEMEDPOINTS = points, THM_REDEEMABLEPOINTS = -points, THM_TOTALPOINTS 0).
-- THM_TRANSID groups the rows of one transaction (shop number & "-" & the time).
CREATE TABLE t_Earnpointsmaster (
    THM_ID int IDENTITY(1,1) PRIMARY KEY,
    THM_DT datetime,
    THM_MMID int,
    THM_SHOPNO int,
    THM_INVNO varchar(50),
    THM_USER int,
    THM_ITEM int,
    THM_ITEMSIZE int,
    THM_QTY int,
    THM_ITEMPOINT int,
    THM_NORMALPOINTS int,
    THM_BONUSPOINTS int,
    THM_TOTALPOINTS int,
    THM_REDEEMABLEPOINTS int,
    THM_REDEEMEDPOINTS int,
    THM_EXPIREDPOINTS int,
    THM_CAMPID int,
    THM_TRANSID varchar(50),
    THM_TRANSTYPE char(1)
);
GO

-- Tiers. The homepage reads the first column (tier_value) by position and tier_name by name.
CREATE TABLE Tier_Value_Name_master (
    tier_value int PRIMARY KEY,
    tier_name varchar(50) NOT NULL
);
GO

-- Voucher brackets per country. The homepage takes rows 0, 1 and 2 by position for the
-- remainder bands, so the key keeps them in the order they were entered.
CREATE TABLE PointVoucherMaster (
    id int IDENTITY(1,1) PRIMARY KEY,
    country int NOT NULL,
    points int NOT NULL,
    minvalue int NOT NULL,
    maxvalue int NOT NULL,
    voucheramount int NOT NULL
);
GO

CREATE TABLE City_Marketwise (
    citi_id int NOT NULL,
    market int NOT NULL
);
GO

-- Points of one unit of an item in a size, by market and tier.
CREATE TABLE Item_pointmaster_Tier (
    item_id int NOT NULL,
    itemsize int NOT NULL,
    market int NOT NULL,
    tierstatus int NOT NULL,
    points int NOT NULL
);
GO

-- SMTP settings; the e-mail screens use the first row.
CREATE TABLE Email_Configuration_Master (
    host varchar(100) NOT NULL,
    port int NOT NULL,
    EnableSsl bit NOT NULL,
    UseDefaultCredentials bit NOT NULL,
    basicAuthenticationInfo_email varchar(100),
    basicAuthenticationInfo_pwd varchar(100)
);
GO
