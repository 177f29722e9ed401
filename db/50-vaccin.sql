-- The vaccine catalogue (Frm_Vaccin writes it, FrmVaccin_item lists it; the codes are "001",
-- "002" ...) and the customers that FrmVaccin_item's hidden button lists.
SET search_path = dbo, public;

CREATE TABLE AP_Vaccin_Category (
  Vaccin_ID varchar(10) PRIMARY KEY,
  Name_Lao varchar(200) NOT NULL DEFAULT '',
  Name_Eng varchar(200) NOT NULL DEFAULT '',
  Age_Period varchar(200) NOT NULL DEFAULT '',
  Quantity varchar(100) NOT NULL DEFAULT '',
  Remark varchar(500) NOT NULL DEFAULT '',
  Stff_Id varchar(20) NOT NULL DEFAULT '',
  Get_date timestamp,
  lst_usr varchar(50) NOT NULL DEFAULT '',
  Pc_nm varchar(100) NOT NULL DEFAULT ''
);

CREATE TABLE AP_Customers (
  Cust_id varchar(20) PRIMARY KEY,
  Cust_nmL varchar(200) NOT NULL DEFAULT ''
);

-- The vaccines that the baby-vaccine report counts by code; the names are placeholders.
INSERT INTO AP_Vaccin_Category (Vaccin_ID, Name_Lao, Name_Eng) VALUES
  ('01', 'ວັກຊີນ 01', 'Vaccine 01'), ('02.01', 'ວັກຊີນ 02.01', 'Vaccine 02.01'),
  ('03.01', 'ວັກຊີນ 03.01', 'Vaccine 03.01'), ('03.02', 'ວັກຊີນ 03.02', 'Vaccine 03.02'),
  ('03.03', 'ວັກຊີນ 03.03', 'Vaccine 03.03'), ('06.01', 'ວັກຊີນ 06.01', 'Vaccine 06.01');
