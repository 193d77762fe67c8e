-- The local settings file (SQLite): how to reach MariaDB, the printers, the remembered sign-in.
CREATE TABLE tb_sys_con (server TEXT, port TEXT, db_name TEXT, user_id TEXT, password TEXT);
INSERT INTO tb_sys_con VALUES ('localhost', '3306', 'callerex', 'callerex', 'callerex');
CREATE TABLE tb_sys_rpt (printer_laporan TEXT, paper_laporan TEXT, printer_bukti TEXT, paper_bukti TEXT);
INSERT INTO tb_sys_rpt VALUES ('PDF', 'A4', 'PDF', 'A4');
CREATE TABLE tb_sys_usr (id TEXT, password TEXT, remember TEXT);
INSERT INTO tb_sys_usr VALUES ('', '', 'N');
