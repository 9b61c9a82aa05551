-- The lab database (D:\LabDatabase\LabData.accdb) as SQLite, opened through the OleDb stand-in.
-- Column order matters: the forms read their grids by index. Text compares without case, and the
-- bill tables' number columns refuse text, as in Access.
CREATE TABLE basic (ID INTEGER PRIMARY KEY AUTOINCREMENT, com_name TEXT, com_last TEXT, proprietor TEXT, contact TEXT, contact2 TEXT, email TEXT, address TEXT);
CREATE TABLE Basic1 (ID INTEGER PRIMARY KEY AUTOINCREMENT, tag TEXT, regd TEXT, auth TEXT, legal TEXT, sign TEXT, rptname TEXT, rptname1 TEXT,
 com_font_name TEXT, com_font_size DOUBLE, com_font_bold BOOLEAN DEFAULT 0, com_font_italic BOOLEAN DEFAULT 0, com_font_color TEXT, com_font_factor DOUBLE,
 com_font_name_last TEXT, com_font_size_last DOUBLE, com_font_bold_last BOOLEAN DEFAULT 0, com_font_italic_last BOOLEAN DEFAULT 0, com_font_color_last TEXT, com_font_factor_last DOUBLE,
 com_font_name_other TEXT, com_font_size_other DOUBLE, com_font_bold_other BOOLEAN DEFAULT 0, com_font_italic_other BOOLEAN DEFAULT 0, com_font_color_other TEXT, com_font_factor_other DOUBLE,
 logo TEXT, logo2 TEXT);
CREATE TABLE category (cat_id INTEGER PRIMARY KEY AUTOINCREMENT, cat_name TEXT COLLATE NOCASE UNIQUE);
CREATE TABLE category_details (cd_id INTEGER PRIMARY KEY AUTOINCREMENT, cat_name TEXT COLLATE NOCASE, test TEXT COLLATE NOCASE, NR TEXT COLLATE NOCASE, low TEXT COLLATE NOCASE, high TEXT COLLATE NOCASE);
CREATE TABLE temp_details (cd_id INTEGER, cat_name TEXT COLLATE NOCASE, test TEXT COLLATE NOCASE, NR TEXT COLLATE NOCASE, reading TEXT COLLATE NOCASE, reg_no INTEGER, flag TEXT COLLATE NOCASE, low TEXT COLLATE NOCASE, high TEXT COLLATE NOCASE);
CREATE TABLE report_master (reg_no INTEGER PRIMARY KEY AUTOINCREMENT, Sample_ID TEXT COLLATE NOCASE, cust_name TEXT COLLATE NOCASE, age TEXT COLLATE NOCASE, sex TEXT COLLATE NOCASE, address TEXT COLLATE NOCASE, contact TEXT COLLATE NOCASE, refferedby TEXT COLLATE NOCASE, r_date TEXT COLLATE NOCASE);
CREATE TABLE report_detail (rp_id INTEGER PRIMARY KEY AUTOINCREMENT, reg_no INTEGER, cd_id INTEGER, cat_name TEXT COLLATE NOCASE, test TEXT COLLATE NOCASE, reading TEXT COLLATE NOCASE, NR TEXT COLLATE NOCASE, flag TEXT COLLATE NOCASE, low TEXT COLLATE NOCASE, high TEXT COLLATE NOCASE);
CREATE TABLE billtest (ID INTEGER PRIMARY KEY AUTOINCREMENT, test TEXT COLLATE NOCASE UNIQUE, category TEXT COLLATE NOCASE, price DOUBLE CHECK (typeof(price) <> 'text'));
CREATE TABLE billdata (ID INTEGER PRIMARY KEY AUTOINCREMENT, cd_id INTEGER CHECK (typeof(cd_id) <> 'text'), test TEXT COLLATE NOCASE UNIQUE, price DOUBLE CHECK (typeof(price) <> 'text'));
CREATE TABLE bill (id INTEGER PRIMARY KEY AUTOINCREMENT, ida INTEGER CHECK (typeof(ida) <> 'text'), reg_no INTEGER CHECK (typeof(reg_no) <> 'text'), test TEXT COLLATE NOCASE, category TEXT COLLATE NOCASE, price DOUBLE CHECK (typeof(price) <> 'text'));
CREATE VIEW Query1 AS SELECT m.reg_no, m.Sample_ID, m.cust_name, m.age, m.sex, m.address, m.contact, m.refferedby, m.r_date,
 d.rp_id, d.cd_id, d.cat_name, d.test, d.reading, d.NR, d.flag, d.low, d.high
 FROM report_master m INNER JOIN report_detail d ON m.reg_no = d.reg_no;
CREATE VIEW bill_query AS SELECT b.id, b.ida, b.reg_no, b.test, b.category, b.price,
 m.Sample_ID, m.cust_name, m.age, m.sex, m.address, m.contact, m.refferedby, m.r_date
 FROM bill b INNER JOIN report_master m ON b.reg_no = m.reg_no;
INSERT INTO Basic1 (ID, rptname) VALUES (1, 'Default');
