-- The logo that SaveImageToSQL stores and FrmAirline_Info shows: the one row 'APIS'.
SET search_path = dbo, public;

CREATE TABLE AP_Airline_info (
  ID varchar(10) PRIMARY KEY,
  com_Logo bytea
);
INSERT INTO AP_Airline_info (ID) VALUES ('APIS');
