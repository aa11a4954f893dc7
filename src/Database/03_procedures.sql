-- MelneRen database: procedures.

-- frmLogin: the seconds since the user's Loginchecktime. The heartbeat (MDIParent1.Timer1) sets
-- it each 60 s, so under 75 s means the user is still logged in elsewhere. The password is
-- compared case-sensitively, as frmLogin compares it.
CREATE PROCEDURE UserLoggedin_checkingnew1
    @username varchar(50),
    @password varchar(50)
AS
SELECT datediff(second, Loginchecktime, getdate()) AS datediffvalue
FROM t_User_New
WHERE username = @username
  AND password = @password COLLATE SQL_Latin1_General_CP1_CS_AS;
GO
