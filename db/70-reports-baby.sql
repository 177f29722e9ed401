-- The baby reports (Frm_Report_Baby_Check, Frm_Report_Baby_Vaccin, Frm_Report_Brith): the babies'
-- vaccinations, the work tables the summaries fill, and the two price lists of vaccination fees.
SET search_path = dbo, public;

-- A vaccination given to a baby. Book_id is the mother's book (AP_Books.Bill_no); Place_id the
-- level of the place (1 central ... 4 health post); Moving_Service_id '1' for an outreach visit.
CREATE TABLE AP_Baby_Vaccin (
  Book_id varchar(30) NOT NULL,
  Vaccin_ID varchar(10) NOT NULL,
  Vaccin_Date date,
  Birth_Date date,
  Next_Day date,
  Place_id integer NOT NULL DEFAULT 0,
  Health_Service_id varchar(10) NOT NULL DEFAULT '',
  office varchar(20) NOT NULL DEFAULT '',
  Moving_Service_id varchar(1) NOT NULL DEFAULT '0'
);

-- Summary of vaccinations: one row per vaccine, whose counts the report recomputes.
CREATE TABLE RPT_Baby_vaccin (
  Vaccin_ID varchar(10) PRIMARY KEY,
  to_11 integer NOT NULL DEFAULT 0,
  to_11_Vill integer NOT NULL DEFAULT 0,
  to_23 integer NOT NULL DEFAULT 0,
  to_23_Vill integer NOT NULL DEFAULT 0
);
INSERT INTO RPT_Baby_vaccin (Vaccin_ID) VALUES ('01'), ('02.01'), ('03.01'), ('03.02'), ('03.03'), ('06.01');

-- The fee lists (district and province) and each user's copy with the counted quantities.
-- Pay_ID is numeric: the code compares it both with '01' and with 07.
CREATE TABLE AP_Dist_PayMent (
  Pay_ID integer PRIMARY KEY,
  Pay_Name varchar(100) NOT NULL,
  Pay_Amoumt numeric NOT NULL DEFAULT 0,
  Pay_remark varchar(200) NOT NULL DEFAULT ''
);
CREATE TABLE AP_Prov_Payment (
  P_Pay_ID integer PRIMARY KEY,
  P_Pay_Name varchar(100) NOT NULL,
  P_Pay_Amoumt numeric NOT NULL DEFAULT 0,
  P_Pay_remark varchar(200) NOT NULL DEFAULT ''
);
CREATE TABLE RPT_Baby_Vacin_Money (
  Pay_ID integer NOT NULL,
  Pay_Name varchar(100) NOT NULL DEFAULT '',
  Pay_Amoumt numeric NOT NULL DEFAULT 0,
  Pay_remark varchar(200) NOT NULL DEFAULT '',
  lst_usr varchar(50) NOT NULL DEFAULT '',
  QTY integer NOT NULL DEFAULT 0
);
INSERT INTO AP_Dist_PayMent VALUES
  (1, 'ວັກຊີນ 01', 5000, ''), (2, 'ວັກຊີນ 03.01', 5000, ''), (3, 'ວັກຊີນ 03.02', 5000, ''),
  (4, 'ວັກຊີນ 03.03', 5000, ''), (5, 'ວັກຊີນ 06.01', 5000, ''), (6, 'ບໍລິການເຄື່ອນທີ່ 02.01', 10000, '');
INSERT INTO AP_Prov_Payment VALUES
  (1, 'ວັກຊີນ 01', 5000, ''), (2, 'ວັກຊີນ 03.01', 5000, ''), (3, 'ວັກຊີນ 03.02', 5000, ''),
  (4, 'ວັກຊີນ 03.03', 5000, ''), (5, 'ວັກຊີນ 06.01', 5000, '');

-- The births summary: one row per facility, with its counts and fees.
CREATE TABLE RPT_Mom_Brith (
  Place_id integer NOT NULL DEFAULT 0,
  Place varchar(100) NOT NULL DEFAULT '',
  Health_Service_id varchar(10) NOT NULL DEFAULT '',
  Health_Service varchar(100) NOT NULL DEFAULT '',
  office varchar(20) NOT NULL DEFAULT '',
  lst_usr varchar(50) NOT NULL DEFAULT '',
  Money_Brith_Nallmor numeric NOT NULL DEFAULT 0,
  Money_Brith_Tolls numeric NOT NULL DEFAULT 0,
  QTY_Brith_ALL integer NOT NULL DEFAULT 0,
  QTY_Brith_Nallmor integer NOT NULL DEFAULT 0,
  QTY_Brith_Tools integer NOT NULL DEFAULT 0
);

-- The place and facility names of a birth, which the summary groups by.
ALTER TABLE AP_Brith_Data ADD COLUMN IF NOT EXISTS Place varchar(100) NOT NULL DEFAULT '';
ALTER TABLE AP_Brith_Data ADD COLUMN IF NOT EXISTS Health_Service varchar(100) NOT NULL DEFAULT '';

-- The office symbol of a province, which the province choice filters by.
ALTER TABLE AP_Province ADD COLUMN IF NOT EXISTS Prov_Sym varchar(20) NOT NULL DEFAULT '';
