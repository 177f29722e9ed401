-- Tables that several screens share: the mothers' books, births, and the place lookups with the
-- rows the screens need. Screens add their own tables in later files.
SET search_path = dbo, public;

CREATE TABLE AP_Province (PV_ID varchar(10) PRIMARY KEY, PV_nm varchar(100) NOT NULL);
CREATE TABLE AP_District (Dt_id varchar(10) PRIMARY KEY, Dt_nm varchar(100) NOT NULL, PV_id varchar(10) NOT NULL);
CREATE TABLE AP_Village (Vl_ID varchar(10) PRIMARY KEY, Vl_nm varchar(100) NOT NULL, Dt_id varchar(10), PV_id varchar(10));
CREATE TABLE AP_Health_Service (Heal_ID varchar(10) PRIMARY KEY, Health_Name varchar(100) NOT NULL, Dist_ID varchar(10), PV_id varchar(10));
-- The place kinds; the forms compare these names as exact text.
CREATE TABLE AP_Location_ForCheck (Locat_ID integer PRIMARY KEY, Locat_nm varchar(100) NOT NULL);
CREATE TABLE AP_Location_Hos_Center (Hos_id varchar(10) PRIMARY KEY, Bk_nm varchar(100) NOT NULL, BK_ID varchar(20) NOT NULL);
CREATE TABLE AP_LocationBk (BK_ID varchar(20) PRIMARY KEY, Bk_nm varchar(100) NOT NULL);

INSERT INTO AP_Province VALUES ('01', 'ນະຄອນຫຼວງວຽງຈັນ'), ('02', 'ຜົ້ງສາລີ');
INSERT INTO AP_District VALUES ('0101', 'ຈັນທະບູລີ', '01'), ('0102', 'ສີໂຄດຕະບອງ', '01');
INSERT INTO AP_Village VALUES ('010101', 'ບ້ານໂພນໄຊ', '0101', '01'), ('010201', 'ບ້ານດົງປ່າລານ', '0102', '01');
INSERT INTO AP_Health_Service VALUES ('0101', 'ສຸກສາລາໂພນໄຊ', '0101', '01'), ('0102', 'ສຸກສາລາດົງປ່າລານ', '0102', '01');
INSERT INTO AP_Location_ForCheck VALUES
  (1, 'ໂຮງໝໍສູນກາງ'), (2, 'ໂຮງໝໍແຂວງ'), (3, 'ໂຮງໝໍເມືອງ'), (4, 'ສຸກສາລາ'), (5, 'ຢູ່ບ້ານ ຫຼື ສະຖານທີອື່ນ');
INSERT INTO AP_Location_Hos_Center VALUES ('H01', 'ໂຮງໝໍມະໂຫສົດ', 'WD01'), ('H02', 'ໂຮງໝໍມິດຕະພາບ', 'WD01');
INSERT INTO AP_LocationBk VALUES ('WD01', 'ໂຮງໝໍເມືອງຈັນທະບູລີ');

-- A mother's book. Bill_no is the book number; Book_id is the office that keeps the book.
CREATE TABLE AP_Books (
  Bill_no varchar(30) PRIMARY KEY,
  Book_id varchar(20) NOT NULL DEFAULT '',
  office varchar(20) NOT NULL DEFAULT '',
  Cust_nm varchar(100) NOT NULL DEFAULT '',
  Bar_Code varchar(20) NOT NULL DEFAULT '',
  Mobile1 varchar(30) NOT NULL DEFAULT '',
  Vl_Id varchar(10) NOT NULL DEFAULT '',
  Dt_ID varchar(10) NOT NULL DEFAULT '',
  PV_id varchar(10) NOT NULL DEFAULT '',
  Place_id varchar(10) NOT NULL DEFAULT '',
  Baby_Name varchar(100) NOT NULL DEFAULT '',
  Birth_Date date,
  Expect_Date date NOT NULL DEFAULT CURRENT_DATE,
  Vaccin_No integer NOT NULL DEFAULT 0,
  Vaccin_Date date,
  Vaccin_Check integer NOT NULL DEFAULT 0
);

-- The tetanus doses written on a book.
CREATE TABLE AP_Books_Item (Bill_no varchar(30) NOT NULL, Vaccin_No integer NOT NULL, Vacin_Date date);

-- A birth (AP_Brith_Data) and its babies (AP_Brith_Data_list, one row a baby).
CREATE TABLE AP_Brith_Data (
  Brith_no varchar(30) PRIMARY KEY,
  Book_id varchar(30) NOT NULL,
  Baby_ID varchar(30) NOT NULL DEFAULT '',
  B_Date date,
  Birth_Type_id integer NOT NULL DEFAULT 0,
  Place_ID integer NOT NULL DEFAULT 0,
  Health_Service_id varchar(10) NOT NULL DEFAULT '',
  office varchar(20) NOT NULL DEFAULT ''
);
CREATE TABLE AP_Brith_Data_list (
  Baby_ID varchar(30) PRIMARY KEY,
  Brith_no varchar(30) NOT NULL DEFAULT '',
  Book_id varchar(30) NOT NULL,
  Bar_Code varchar(20) NOT NULL DEFAULT '',
  Bar_Code_Baby varchar(20) NOT NULL DEFAULT '',
  M_Name varchar(100) NOT NULL DEFAULT '',
  Baby_Name varchar(100) NOT NULL DEFAULT '',
  Gender varchar(10) NOT NULL DEFAULT '',
  B_Date date,
  B_Time varchar(10) NOT NULL DEFAULT '',
  Weight numeric NOT NULL DEFAULT 0,
  Height numeric NOT NULL DEFAULT 0,
  Pregn_Age numeric NOT NULL DEFAULT 0,
  Place varchar(100) NOT NULL DEFAULT '',
  Place_id integer NOT NULL DEFAULT 0,
  Health_Service_id varchar(10) NOT NULL DEFAULT '',
  office varchar(20) NOT NULL DEFAULT '',
  Stff_Id varchar(20) NOT NULL DEFAULT '',
  Doctor_Name varchar(100) NOT NULL DEFAULT '',
  Deliver_Name varchar(100) NOT NULL DEFAULT '',
  Birth_Type varchar(50) NOT NULL DEFAULT '',
  Birth_Type_id integer NOT NULL DEFAULT 0,
  Birth_Tools varchar(50) NOT NULL DEFAULT '',
  Baby_Health varchar(50) NOT NULL DEFAULT '',
  Baby_Health_But integer NOT NULL DEFAULT 0,
  Baby_death_id varchar(1) NOT NULL DEFAULT '',
  Mom_Death varchar(50) NOT NULL DEFAULT '',
  Mom_Death_ID integer NOT NULL DEFAULT 0,
  Baby_Eat_Milk integer NOT NULL DEFAULT 0,
  Have90Unit integer NOT NULL DEFAULT 0,
  VitaminK integer NOT NULL DEFAULT 0,
  Vaccin1 integer NOT NULL DEFAULT 0,
  Vaccin2 integer NOT NULL DEFAULT 0,
  ABKA_1 integer NOT NULL DEFAULT 0,
  ABKA_5 integer NOT NULL DEFAULT 0,
  Innormal integer NOT NULL DEFAULT 0,
  Symptom varchar(200) NOT NULL DEFAULT '',
  Remark varchar(200) NOT NULL DEFAULT ''
);
