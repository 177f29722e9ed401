-- Tetanus doses (Frm_Ject) and family-planning visits (Frm_family_plane).
SET search_path = dbo, public;

-- One header a book: the mother (Cust_id holds her name), her village and phone.
CREATE TABLE AP_Ject (
  Book_id varchar(30) PRIMARY KEY,
  Bill_Dt date NOT NULL,
  Stff_Id varchar(20) NOT NULL DEFAULT '',
  Cust_id varchar(100) NOT NULL DEFAULT '',
  Bar_Code varchar(20) NOT NULL DEFAULT '',
  VL_ID varchar(10) NOT NULL DEFAULT '',
  Mobile varchar(30) NOT NULL DEFAULT '',
  Office varchar(20) NOT NULL DEFAULT '',
  Get_date timestamp,
  lst_usr varchar(50) NOT NULL DEFAULT '',
  Pc_nm varchar(100) NOT NULL DEFAULT ''
);

-- One row a dose: Bill_no is <book>-JT<5 digits>, TimeTh the dose number 1 to 6.
CREATE TABLE AP_Ject_list (
  Bill_no varchar(40) PRIMARY KEY,
  Bill_Dt date NOT NULL,
  Stff_Id varchar(20) NOT NULL DEFAULT '',
  M_Nm varchar(100) NOT NULL DEFAULT '',
  Book_id varchar(30) NOT NULL,
  Bar_Code varchar(20) NOT NULL DEFAULT '',
  TimeTh integer NOT NULL,
  Place varchar(100) NOT NULL DEFAULT '',
  Inject_By varchar(100) NOT NULL DEFAULT '',
  VL_ID varchar(10) NOT NULL DEFAULT '',
  Mobile varchar(30) NOT NULL DEFAULT '',
  Remark varchar(200) NOT NULL DEFAULT '',
  Office varchar(20) NOT NULL DEFAULT '',
  Get_date timestamp,
  lst_usr varchar(50) NOT NULL DEFAULT '',
  Pc_nm varchar(100) NOT NULL DEFAULT ''
);

-- One row a visit: Bill_no is <book>-<5 digits>; plne_id 1 to 3 is who counselled (plane_nm its
-- text); txtidN is '1' when method N was given and txtqtyN how many.
CREATE TABLE AP_Family_plane (
  Bill_no varchar(40) PRIMARY KEY,
  Bill_Dt date NOT NULL,
  Book_id varchar(30) NOT NULL,
  Bar_Code varchar(20) NOT NULL DEFAULT '',
  M_Name varchar(100) NOT NULL DEFAULT '',
  plne_id varchar(5) NOT NULL DEFAULT '',
  plane_nm varchar(100) NOT NULL DEFAULT '',
  txtid1 varchar(5) NOT NULL DEFAULT '0', txtqty1 numeric NOT NULL DEFAULT 0,
  txtid2 varchar(5) NOT NULL DEFAULT '0', txtqty2 numeric NOT NULL DEFAULT 0,
  txtid3 varchar(5) NOT NULL DEFAULT '0', txtqty3 numeric NOT NULL DEFAULT 0,
  txtid4 varchar(5) NOT NULL DEFAULT '0', txtqty4 numeric NOT NULL DEFAULT 0,
  txtid5 varchar(5) NOT NULL DEFAULT '0', txtqty5 numeric NOT NULL DEFAULT 0,
  txtid6 varchar(5) NOT NULL DEFAULT '0', txtqty6 numeric NOT NULL DEFAULT 0,
  txtid7 varchar(5) NOT NULL DEFAULT '0', txtqty7 numeric NOT NULL DEFAULT 0,
  txtid8 varchar(5) NOT NULL DEFAULT '0', txtqty8 numeric NOT NULL DEFAULT 0,
  Remark varchar(200) NOT NULL DEFAULT '',
  Stff_Id varchar(20) NOT NULL DEFAULT '',
  office varchar(20) NOT NULL DEFAULT '',
  Get_date timestamp,
  lst_usr varchar(50) NOT NULL DEFAULT '',
  Pc_nm varchar(100) NOT NULL DEFAULT ''
);
