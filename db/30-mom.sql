-- The mother's postnatal checks (Frm_Mom_Check) and treatments (Frm_Mon_Treat): one row a visit
-- in the *_list tables, and the book's last visit in AP_Mom_Check / AP_Mom_Treat.
SET search_path = dbo, public;

CREATE TABLE AP_Mom_Check_list (
  Bill_no varchar(40) PRIMARY KEY,
  Vaccin_Date date,
  Book_id varchar(30),
  Bar_Code varchar(20),
  M_Name varchar(100),
  Blood_Pressure varchar(10),
  Uterus_Position varchar(10),
  Uterus_Hole varchar(255),
  Watering varchar(255),
  Breast_Milk varchar(50),
  -- Written as the text N'<Locat_ID>'.
  Place_id varchar(10),
  Place varchar(100),
  Health_Service_id varchar(10),
  Health_Service varchar(255),
  Moving_Service_id integer NOT NULL DEFAULT 0,
  Moving_Service varchar(255),
  Remark varchar(255),
  Stff_Id varchar(20),
  office varchar(20),
  Get_date timestamp,
  lst_usr varchar(50),
  Pc_nm varchar(100),
  cnt serial
);

CREATE TABLE AP_Mom_Check (
  Bill_no varchar(40) PRIMARY KEY,
  Vaccin_Date date,
  Book_id varchar(30),
  Bar_Code varchar(20),
  M_Name varchar(100),
  Blood_Pressure varchar(10),
  Uterus_Position varchar(10),
  Uterus_Hole varchar(255),
  Watering varchar(255),
  Breast_Milk varchar(50),
  Place varchar(100),
  Remark varchar(255),
  Stff_Id varchar(20),
  office varchar(20),
  Get_date timestamp,
  lst_usr varchar(50),
  Pc_nm varchar(100)
);

CREATE TABLE AP_Mom_Treat_list (
  Bill_no varchar(40) PRIMARY KEY,
  Bill_Dt date,
  Book_id varchar(30),
  Bar_Code varchar(20),
  M_Name varchar(100),
  Symptom varchar(1000),
  Recommend varchar(1000),
  -- Written as the text N'<Locat_ID>'.
  Place_ID varchar(10),
  Place varchar(100),
  Health_Service_id varchar(10),
  Health_Service varchar(255),
  Moving_Service_id integer NOT NULL DEFAULT 0,
  Moving_Service varchar(255),
  Remark varchar(255),
  Stff_Id varchar(20),
  office varchar(20),
  Get_date timestamp,
  lst_usr varchar(50),
  Pc_nm varchar(100),
  cnt serial
);

CREATE TABLE AP_Mom_Treat (
  Bill_no varchar(40) PRIMARY KEY,
  Bill_Dt date,
  Book_id varchar(30),
  Bar_Code varchar(20),
  M_Name varchar(100),
  Symptom varchar(1000),
  Recommend varchar(1000),
  Place varchar(100),
  Remark varchar(255),
  Stff_Id varchar(20),
  office varchar(20),
  Get_date timestamp,
  lst_usr varchar(50),
  Pc_nm varchar(100)
);
