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
