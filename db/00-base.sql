-- The PostgreSQL stand-in for WelleDor's SQL Server database: schema dbo, the SQL Server
-- functions the code calls, the login's user and the lookups that every screen reads.
CREATE SCHEMA dbo;
SET search_path = dbo, public;

-- DATEDIFF counts the boundaries crossed between two dates, as SQL Server does.
CREATE FUNCTION dbo.datediff(part text, a timestamp, b timestamp) RETURNS integer
LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE lower(part)
    WHEN 'day' THEN (b::date - a::date)
    WHEN 'month' THEN ((date_part('year', b) - date_part('year', a)) * 12 + date_part('month', b) - date_part('month', a))::integer
    WHEN 'year' THEN (date_part('year', b) - date_part('year', a))::integer
  END
$$;
CREATE FUNCTION dbo.year(d timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT date_part('year', d)::integer $$;
CREATE FUNCTION dbo.month(d timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT date_part('month', d)::integer $$;

-- Login_Type is the login scope: 1 facility, 2 province, 3 district, 4 health centre.
-- Host_nm and Location_nm are the office and location lines of the main window.
CREATE TABLE AP_Users_Item (
  User_ID varchar(20) PRIMARY KEY,
  User_nm varchar(50) NOT NULL UNIQUE,
  User_Pass varchar(50) NOT NULL,
  Permiss varchar(20) NOT NULL DEFAULT '',
  Permiss_ID integer NOT NULL DEFAULT 0,
  Office varchar(20) NOT NULL,
  Prov_Id varchar(10) NOT NULL DEFAULT '',
  ProV_nm varchar(100) NOT NULL DEFAULT '',
  Login_Type varchar(1) NOT NULL DEFAULT '1',
  Host_id varchar(10) NOT NULL DEFAULT '',
  Dis_id varchar(10) NOT NULL DEFAULT '',
  HSV_id varchar(10) NOT NULL DEFAULT '',
  Host_nm varchar(200) NOT NULL DEFAULT '',
  Location_nm varchar(200) NOT NULL DEFAULT '',
  Work_Setting varchar(20) NOT NULL DEFAULT ''
);
INSERT INTO AP_Users_Item VALUES
  ('U001', 'admin', 'admin', 'Admin', 0, 'WD01', '01', 'ນະຄອນຫຼວງວຽງຈັນ', '1', '0101', '0101', '0101',
   'ໂຮງໝໍເມືອງຈັນທະບູລີ', 'ນະຄອນຫຼວງວຽງຈັນ', '');

CREATE TABLE AP_Office (
  off_nm varchar(200) NOT NULL,
  Tel varchar(50),
  com_logo bytea
);
INSERT INTO AP_Office VALUES ('ໂຮງໝໍເມືອງຈັນທະບູລີ', '021 000 000', NULL);
