-- Callerex database on MariaDB: schema, the program's login and the seed rows.
DROP DATABASE IF EXISTS callerex;
CREATE DATABASE callerex CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'callerex'@'localhost' IDENTIFIED BY 'callerex';
GRANT ALL PRIVILEGES ON callerex.* TO 'callerex'@'localhost';
USE callerex;

CREATE TABLE tb_sys_cpy (id VARCHAR(10) PRIMARY KEY, nama VARCHAR(100) NOT NULL);
CREATE TABLE tb_sys_cpy_brc (id VARCHAR(10) PRIMARY KEY, nama VARCHAR(100) NOT NULL);
CREATE TABLE tb_sys_cpy_brc_prd (id_cabang VARCHAR(10) PRIMARY KEY, tgl_awal DATE NOT NULL, tgl_akhir DATE NOT NULL);

CREATE TABLE tb_sys_sfr_tab (id VARCHAR(10) PRIMARY KEY, id_software VARCHAR(10) NOT NULL, nama VARCHAR(50) NOT NULL);
CREATE TABLE tb_sys_sfr_tab_mdl (id VARCHAR(10) PRIMARY KEY, id_tab VARCHAR(10) NOT NULL, nama VARCHAR(50) NOT NULL);

CREATE TABLE tb_sys_lev (id VARCHAR(10) PRIMARY KEY, nama VARCHAR(50) NOT NULL, active CHAR(1) NOT NULL DEFAULT 'Y',
  input_by VARCHAR(50), input_at DATETIME, update_by VARCHAR(50), update_at DATETIME);
CREATE TABLE tb_sys_lev_usr (id VARCHAR(10) PRIMARY KEY, nama VARCHAR(50) NOT NULL, password VARCHAR(50) NOT NULL DEFAULT '',
  id_level VARCHAR(10) NOT NULL, active CHAR(1) NOT NULL DEFAULT 'Y',
  input_by VARCHAR(50), input_at DATETIME, update_by VARCHAR(50), update_at DATETIME);
CREATE TABLE tb_sys_oto_tab (id_level VARCHAR(10) NOT NULL, id_tab VARCHAR(10) NOT NULL, PRIMARY KEY (id_level, id_tab));
CREATE TABLE tb_sys_oto_mdl (id_level VARCHAR(10) NOT NULL, id_module VARCHAR(10) NOT NULL, PRIMARY KEY (id_level, id_module));
CREATE TABLE tb_sys_oto_brc (id_level VARCHAR(10) NOT NULL, id_cabang VARCHAR(10) NOT NULL, PRIMARY KEY (id_level, id_cabang));

CREATE TABLE tb_sys_loc (id VARCHAR(10) PRIMARY KEY, kota VARCHAR(50) NOT NULL, provinsi VARCHAR(50) NOT NULL, negara VARCHAR(50) NOT NULL);
CREATE TABLE tb_sys_trs_grp (id VARCHAR(10) PRIMARY KEY, nama VARCHAR(50) NOT NULL);
CREATE TABLE tb_sys_trs (id VARCHAR(10) PRIMARY KEY, nama VARCHAR(50) NOT NULL, id_group VARCHAR(10) NOT NULL, active CHAR(1) NOT NULL DEFAULT 'Y',
  input_by VARCHAR(50), input_at DATETIME, update_by VARCHAR(50), update_at DATETIME);

CREATE TABLE tb_mst_cst (id VARCHAR(10) PRIMARY KEY, nama VARCHAR(100) NOT NULL, active CHAR(1) NOT NULL DEFAULT 'Y',
  input_by VARCHAR(50), input_at DATETIME, update_by VARCHAR(50), update_at DATETIME);
CREATE TABLE tb_mst_dfc LIKE tb_mst_cst;
CREATE TABLE tb_mst_msn LIKE tb_mst_cst;
CREATE TABLE tb_mst_opr LIKE tb_mst_cst;

CREATE TABLE tb_trs_pkl (
  id_cabang VARCHAR(10) NOT NULL, no_transaksi VARCHAR(20) PRIMARY KEY, tgl_transaksi DATE NOT NULL, no_referensi VARCHAR(20),
  no_do VARCHAR(50), no_kartu VARCHAR(50), buyer VARCHAR(100), tgl_inspeksi DATE, no_lot VARCHAR(50), motif VARCHAR(50),
  design VARCHAR(50), kombinasi VARCHAR(50), stamping VARCHAR(50), piece_length VARCHAR(50), jenis_order VARCHAR(20),
  orientasi_order VARCHAR(20), satuan VARCHAR(10),
  total_roll_grade_a INT, total_roll_grade_b INT, total_roll_grade_c INT, total_roll_piece_kecil INT, total_roll_contoh INT, grand_total_roll INT,
  total_pcs_grade_a INT, total_pcs_grade_b INT, total_pcs_grade_c INT, total_pcs_piece_kecil INT, total_pcs_contoh INT, grand_total_pcs INT,
  total_grade_a DOUBLE, total_grade_b DOUBLE, total_grade_c DOUBLE, total_piece_kecil DOUBLE, total_contoh DOUBLE, grand_total DOUBLE,
  status VARCHAR(20), input_by VARCHAR(50), input_at DATETIME, update_by VARCHAR(50), update_at DATETIME,
  posting_by VARCHAR(50), posting_at DATETIME, cetak INT, cetak_by VARCHAR(50), cetak_at DATETIME);
CREATE TABLE tb_trs_pkl_dtl (
  no_transaksi VARCHAR(20) NOT NULL, no_urut INT NOT NULL, kode_packing VARCHAR(20),
  grade_a DOUBLE, grade_b DOUBLE, grade_c DOUBLE, piece_kecil DOUBLE, contoh DOUBLE,
  join_piece VARCHAR(10), keterangan VARCHAR(100), PRIMARY KEY (no_transaksi, no_urut));
CREATE TABLE tb_trs_vpk_trm (tanggal DATE PRIMARY KEY, dyeing DOUBLE NOT NULL, printing DOUBLE NOT NULL,
  knitting DOUBLE NOT NULL, makloon DOUBLE NOT NULL, total DOUBLE NOT NULL, input_by VARCHAR(50), input_at DATETIME);

INSERT INTO tb_sys_cpy VALUES ('01', 'PT Tekstil Nusantara');
INSERT INTO tb_sys_cpy_brc VALUES ('01', 'Pusat');
INSERT INTO tb_sys_cpy_brc_prd VALUES ('01', '2026-12-01', '2026-12-31');

INSERT INTO tb_sys_sfr_tab VALUES ('CLX01', 'CLX', 'Sistem'), ('CLX02', 'CLX', 'Master'), ('CLX03', 'CLX', 'Produksi');
INSERT INTO tb_sys_sfr_tab_mdl VALUES
  ('CLX0101', 'CLX01', 'Ganti Password'), ('CLX0102', 'CLX01', 'Print Setup'), ('CLX0103', 'CLX01', 'Level'),
  ('CLX0104', 'CLX01', 'Pengguna'), ('CLX0105', 'CLX01', 'Kode Transaksi'), ('CLX0106', 'CLX01', 'Lokasi'),
  ('CLX0201', 'CLX02', 'Customer'), ('CLX0202', 'CLX02', 'Defect'), ('CLX0203', 'CLX02', 'Mesin'), ('CLX0204', 'CLX02', 'Operator'),
  ('CLX0301', 'CLX03', 'Packing List Pengeluaran'), ('CLX0302', 'CLX03', 'Penerimaan Verpacking'),
  ('CLX0303', 'CLX03', 'Daftar Pengiriman'), ('CLX0304', 'CLX03', 'Analisa Pengiriman');

INSERT INTO tb_sys_lev VALUES ('001', 'Administrator', 'Y', 'admin', NOW(), 'admin', NOW());
INSERT INTO tb_sys_lev_usr VALUES ('001', 'admin', 'admin', '001', 'Y', 'admin', NOW(), 'admin', NOW());
INSERT INTO tb_sys_oto_tab SELECT '001', id FROM tb_sys_sfr_tab;
INSERT INTO tb_sys_oto_mdl SELECT '001', id FROM tb_sys_sfr_tab_mdl;
INSERT INTO tb_sys_oto_brc VALUES ('001', '01');
INSERT INTO tb_sys_trs_grp VALUES ('01', 'Penerimaan'), ('02', 'Pengeluaran');
