-- Growth: the measurements of Frm_baby_Chart, which FrmHealth and FrmHealth_heigth_for_age_Giels
-- plot, and the follow-up tables whose numbering Frm_baby_Chart reads.
SET search_path = dbo, public;

-- One row a child and check date: height in cm, weight in grams. Book_id is AP_Books.Bill_no.
CREATE TABLE AP_Baby_Chart (
  DT_in date NOT NULL,
  Birth_Date date,
  Book_id varchar(30) NOT NULL DEFAULT '',
  Baby_ID varchar(30) NOT NULL,
  Bar_Code varchar(20) NOT NULL DEFAULT '',
  Bar_Code_Baby varchar(20) NOT NULL DEFAULT '',
  Weight numeric NOT NULL DEFAULT 0,
  Height numeric NOT NULL DEFAULT 0,
  Remark varchar(200) NOT NULL DEFAULT '',
  Stff_Id varchar(20) NOT NULL DEFAULT '',
  office varchar(20) NOT NULL DEFAULT '',
  Get_date timestamp,
  lst_usr varchar(50) NOT NULL DEFAULT '',
  Pc_nm varchar(100) NOT NULL DEFAULT '',
  PRIMARY KEY (Baby_ID, DT_in)
);

-- A baby's follow-up visits: Bill_no is "<book>-<5 digits>", numbered per office and book.
CREATE TABLE AP_Baby_Follow_Up_List (
  Bill_no varchar(40) PRIMARY KEY,
  Check_Date date,
  Book_id varchar(30) NOT NULL DEFAULT '',
  Baby_ID varchar(30) NOT NULL DEFAULT '',
  Bar_Code varchar(20) NOT NULL DEFAULT '',
  Bar_Code_Baby varchar(20) NOT NULL DEFAULT '',
  Baby_Name varchar(100) NOT NULL DEFAULT '',
  M_Name varchar(100) NOT NULL DEFAULT '',
  Symptom varchar(200) NOT NULL DEFAULT '',
  Recommend varchar(200) NOT NULL DEFAULT '',
  Place varchar(100) NOT NULL DEFAULT '',
  Health_Service varchar(100),
  Weight numeric NOT NULL DEFAULT 0,
  Height numeric NOT NULL DEFAULT 0,
  Remark varchar(200) NOT NULL DEFAULT '',
  Stff_Id varchar(20) NOT NULL DEFAULT '',
  office varchar(20) NOT NULL DEFAULT '',
  Get_date timestamp,
  lst_usr varchar(50) NOT NULL DEFAULT '',
  Pc_nm varchar(100) NOT NULL DEFAULT ''
);

-- The latest follow-up of each baby of a book.
CREATE TABLE AP_Baby_Follow_Up (
  Bill_no varchar(40) NOT NULL,
  Check_Date date,
  Book_id varchar(30) NOT NULL DEFAULT '',
  Baby_ID varchar(30) NOT NULL DEFAULT '',
  Bar_Code varchar(20) NOT NULL DEFAULT '',
  Bar_Code_Baby varchar(20) NOT NULL DEFAULT '',
  Baby_Name varchar(100) NOT NULL DEFAULT '',
  M_Name varchar(100) NOT NULL DEFAULT '',
  Symptom varchar(200) NOT NULL DEFAULT '',
  Recommend varchar(200) NOT NULL DEFAULT '',
  Place varchar(100) NOT NULL DEFAULT '',
  Remark varchar(200) NOT NULL DEFAULT '',
  Stff_Id varchar(20) NOT NULL DEFAULT '',
  office varchar(20) NOT NULL DEFAULT '',
  Get_date timestamp,
  lst_usr varchar(50) NOT NULL DEFAULT '',
  Pc_nm varchar(100) NOT NULL DEFAULT '',
  PRIMARY KEY (Book_id, Baby_ID)
);
