-- The work tables of the mothers' reports (Frm_Report_MomCheck, Frm_Report_Mom_Vaccin).
SET search_path = dbo, public;

-- The antenatal summary's counters: the report fills and reads the row with id 1.
CREATE TABLE AP_Count_MomCheck (
  id integer PRIMARY KEY,
  chk1 integer NOT NULL DEFAULT 0, chk2 integer NOT NULL DEFAULT 0, chk3 integer NOT NULL DEFAULT 0,
  chk4 integer NOT NULL DEFAULT 0, chk5 integer NOT NULL DEFAULT 0, TT2 integer NOT NULL DEFAULT 0,
  Have90Unit integer NOT NULL DEFAULT 0, HIV integer NOT NULL DEFAULT 0, Chk_HIV integer NOT NULL DEFAULT 0,
  chk1_vill integer NOT NULL DEFAULT 0, chk2_vill integer NOT NULL DEFAULT 0, chk3_vill integer NOT NULL DEFAULT 0,
  chk4_vill integer NOT NULL DEFAULT 0, chk5_vill integer NOT NULL DEFAULT 0, TT2_vill integer NOT NULL DEFAULT 0,
  Have90Unit_vill integer NOT NULL DEFAULT 0, HIV_vill integer NOT NULL DEFAULT 0, Chk_HIV_vill integer NOT NULL DEFAULT 0
);
INSERT INTO AP_Count_MomCheck (id) VALUES (1);

-- The antenatal money report: one row a place and service kind, with its counts and fees.
CREATE TABLE RPT_Momcheck (
  Place_id integer NOT NULL DEFAULT 0,
  Place varchar(100) NOT NULL DEFAULT '',
  Health_Service_id varchar(10) NOT NULL DEFAULT '',
  Health_Service varchar(100) NOT NULL DEFAULT '',
  Moving_Service_id integer NOT NULL DEFAULT 0,
  Moving_Service varchar(100),
  lst_usr varchar(50) NOT NULL DEFAULT '',
  office varchar(20) NOT NULL DEFAULT '',
  money_check numeric NOT NULL DEFAULT 0,
  Money_Mom numeric NOT NULL DEFAULT 0,
  QTY_Check integer NOT NULL DEFAULT 0,
  QTY_Mom integer NOT NULL DEFAULT 0
);

-- The tetanus report: one row a book, with the dates of doses TT1 to TT5.
CREATE TABLE RPT_MomVacin_List (
  Book_id varchar(30) NOT NULL,
  TT1 date, TT2 date, TT3 date, TT4 date, TT5 date,
  Remark varchar(200)
);

-- The province's office code, which the report's province filter reads.
ALTER TABLE AP_Province ADD COLUMN IF NOT EXISTS Prov_Sym varchar(20) NOT NULL DEFAULT '';
