-- Database of eSPT PPN 1111 DM: tables and reference rows.
-- Make a database file from it with:  sqlite3 eSPT1111DM.mdb < src/db/eSPT1111DM.sql
-- The program reads it through its OLE DB stand-in (stubs/OleDb), which also runs this script.
-- Types: INTEGER and DOUBLE for numbers, TEXT for text (compared without case, as Access does),
-- DATETIME for dates, kept as 'yyyy-MM-dd HH:mm:ss' text. Flags are numbers (0/1), not Yes/No.

-- Users. The password is kept as typed: F_LOGIN compares it as text.
CREATE TABLE ref_user (
    uname TEXT COLLATE NOCASE PRIMARY KEY,
    upwd TEXT,
    uaktif INTEGER DEFAULT 1,
    nm_user TEXT COLLATE NOCASE,
    nip_user TEXT COLLATE NOCASE,
    kdgroup INTEGER DEFAULT 1
);

-- The taxpayer's profile: one row, entered in frmProfile after the first login.
CREATE TABLE ref_profile (
    npwp TEXT COLLATE NOCASE,
    nppkp TEXT COLLATE NOCASE,
    nama_wp_profile TEXT COLLATE NOCASE,
    tgl_pengukuhan TEXT COLLATE NOCASE,
    alamat TEXT COLLATE NOCASE,
    kode_pos TEXT COLLATE NOCASE,
    telepon TEXT COLLATE NOCASE,
    no_hp TEXT COLLATE NOCASE,
    nofax TEXT COLLATE NOCASE,
    kota_wp TEXT COLLATE NOCASE,
    merek_usaha TEXT COLLATE NOCASE,
    klu TEXT COLLATE NOCASE,
    nmpemimpin TEXT COLLATE NOCASE,
    jabpemimpin TEXT COLLATE NOCASE,
    nmpjspt TEXT COLLATE NOCASE,
    jabpjspt TEXT COLLATE NOCASE,
    flagppnbm INTEGER DEFAULT 0,
    flagpuku INTEGER DEFAULT 0,
    flagku INTEGER DEFAULT 0,
    flagfaktur INTEGER DEFAULT 0,
    th1 INTEGER,
    th2 INTEGER,
    user_created TEXT COLLATE NOCASE,
    date_created DATETIME,
    user_update TEXT COLLATE NOCASE,
    date_update DATETIME
);

-- Kinds of transaction (jns_trans PK: keluaran, PM: masukan) and their details.
CREATE TABLE ref_trans (
    id_transaksi INTEGER PRIMARY KEY,
    no_trans TEXT COLLATE NOCASE,
    nm_transaksi TEXT COLLATE NOCASE,
    jns_trans TEXT COLLATE NOCASE
);

CREATE TABLE ref_trans_dtl (
    id_transaksi INTEGER PRIMARY KEY,
    nm_transaksi TEXT COLLATE NOCASE
);

CREATE TABLE map_trans_dtl (
    id_trans INTEGER,
    id_trans_dtl INTEGER
);

-- Kinds of document of an output (pk) and an input (pm) tax invoice.
CREATE TABLE ref_fktr_pk (
    id INTEGER PRIMARY KEY,
    nama_dokumen TEXT COLLATE NOCASE
);

CREATE TABLE ref_fktr_pm (
    id INTEGER PRIMARY KEY,
    nama_dokumen TEXT COLLATE NOCASE
);

CREATE TABLE map_trans_dok (
    id_trans INTEGER,
    id_trans_dtl INTEGER,
    id_dok INTEGER
);

-- Form of the number of the replaced or returned document (jns_dok2).
CREATE TABLE ref_dok_pengganti (
    id INTEGER PRIMARY KEY,
    nm_dok TEXT COLLATE NOCASE
);

-- Kinds of counterparty; frmInputPartner uses jenis_wp_partner as the list position.
CREATE TABLE ref_jns_wp (
    id INTEGER PRIMARY KEY,
    nm_jns_wp TEXT COLLATE NOCASE
);

-- Attachments of the return, in order: row n is column opsin of trx_induk_lamp.
CREATE TABLE ref_lamp (
    id INTEGER PRIMARY KEY,
    nm_ref TEXT COLLATE NOCASE
);

-- Deemed input tax percentages. id_prsn 0: pedoman umum; 1: used motor vehicles; 2: jewellery.
CREATE TABLE ref_persen_puku (
    id_prsn INTEGER PRIMARY KEY,
    prsn_barang DOUBLE,
    prsn_jasa DOUBLE
);

-- Counterparties (lawan transaksi), one row per number. npwp_or_tin 0: NPWP, 1: passport / TIN.
CREATE TABLE ref_partner (
    npwp_partner TEXT COLLATE NOCASE PRIMARY KEY,
    npwp_or_tin INTEGER DEFAULT 0,
    nama_wp_partner TEXT COLLATE NOCASE,
    alamat_partner TEXT COLLATE NOCASE DEFAULT '',
    kode_pos_partner TEXT COLLATE NOCASE DEFAULT '',
    telepon_partner TEXT COLLATE NOCASE DEFAULT '',
    jenis_wp_partner INTEGER DEFAULT 0,
    kode_faktur_partner TEXT COLLATE NOCASE DEFAULT ''
);

-- One row per return: tax period, book year months, revision (pembetulan).
CREATE TABLE trx_header_spt (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    masa_bln1 INTEGER,
    masa_bln2 INTEGER,
    masa_thn INTEGER,
    th_bk1 INTEGER,
    th_bk2 INTEGER,
    rev INTEGER DEFAULT 0,
    user_created TEXT COLLATE NOCASE,
    date_created DATETIME,
    user_update TEXT COLLATE NOCASE,
    date_update DATETIME
);

-- Tax invoices and other documents. fg_aktif 0 is the active row; fg_posting 1 is posted.
CREATE TABLE trx_bukti_potong (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    masa_bln1 INTEGER,
    masa_bln2 INTEGER,
    masa_thn INTEGER,
    rev INTEGER DEFAULT 0,
    jns_trans TEXT COLLATE NOCASE,
    id_trans INTEGER,
    id_trans_dtl INTEGER,
    jns_dok INTEGER,
    jns_dok2 INTEGER,
    jns_dok_pengganti INTEGER,
    npwp_or_tin INTEGER DEFAULT 0,
    npwp TEXT COLLATE NOCASE DEFAULT '',
    nama TEXT COLLATE NOCASE DEFAULT '',
    no_dok TEXT COLLATE NOCASE,
    tgl_dok DATETIME,
    tgl_dok2 DATETIME,
    dpp DOUBLE DEFAULT 0,
    ppn DOUBLE DEFAULT 0,
    ppnbm DOUBLE DEFAULT 0,
    ket TEXT COLLATE NOCASE DEFAULT '',
    id_edit INTEGER,
    fg_aktif INTEGER DEFAULT 0,
    fg_locked INTEGER DEFAULT 0,
    fg_posting INTEGER DEFAULT 0,
    user_created TEXT COLLATE NOCASE,
    date_created DATETIME,
    user_update TEXT COLLATE NOCASE,
    date_update DATETIME
);

-- The main form of a return. frmInduk inserts a row by position (INSERT ... VALUES without a
-- column list) and csv.vb reads columns 1 to 19 by position, so the column order matters.
CREATE TABLE trx_induk_dm (
    id_spt INTEGER PRIMARY KEY,
    iadpp DOUBLE DEFAULT 0,
    ibdpp DOUBLE DEFAULT 0,
    icjml DOUBLE DEFAULT 0,
    iia1 DOUBLE DEFAULT 0,
    iia2 DOUBLE DEFAULT 0,
    iia3 DOUBLE DEFAULT 0,
    iibppn DOUBLE DEFAULT 0,
    iic1prsn DOUBLE DEFAULT 0,
    iic1 DOUBLE DEFAULT 0,
    iic2prsn DOUBLE DEFAULT 0,
    iic2 DOUBLE DEFAULT 0,
    iic3 DOUBLE DEFAULT 0,
    iid1 DOUBLE DEFAULT 0,
    iid2tgl TEXT COLLATE NOCASE DEFAULT '  -    ',
    iid2 DOUBLE DEFAULT 0,
    iid3 DOUBLE DEFAULT 0,
    iie DOUBLE DEFAULT 0,
    iif TEXT COLLATE NOCASE DEFAULT '',
    iig TEXT COLLATE NOCASE DEFAULT '',
    iihtgl DATETIME,
    iihntpn TEXT COLLATE NOCASE DEFAULT '',
    kblb INTEGER DEFAULT 0,
    iiopti11 INTEGER DEFAULT 0,
    iiopti12 INTEGER DEFAULT 0,
    iiopti21 INTEGER DEFAULT 0,
    iiimspjk TEXT COLLATE NOCASE DEFAULT '  -    ',
    iiopti22 INTEGER DEFAULT 0,
    iiopti17c INTEGER DEFAULT 0,
    iiopti17cab INTEGER DEFAULT 0,
    iiopti17d INTEGER DEFAULT 0,
    iiopti17dab INTEGER DEFAULT 0,
    iiijmla DOUBLE DEFAULT 0,
    iiijmlb DOUBLE DEFAULT 0,
    iiictgl DATETIME,
    iiicntpn TEXT COLLATE NOCASE DEFAULT '',
    ivjmla DOUBLE DEFAULT 0,
    ivjmlb DOUBLE DEFAULT 0,
    ivjmlc DOUBLE DEFAULT 0,
    ivjmld DOUBLE DEFAULT 0,
    ivjmle DOUBLE DEFAULT 0,
    ivftgl DATETIME,
    ivfntpn TEXT COLLATE NOCASE DEFAULT '',
    tempatspt TEXT COLLATE NOCASE DEFAULT '',
    tglspt DATETIME,
    optkuasa INTEGER DEFAULT 0,
    date_created DATETIME,
    user_created TEXT COLLATE NOCASE,
    date_update DATETIME,
    user_update TEXT COLLATE NOCASE
);

-- The attachments ticked on a return: opsin holds "flag,text" for ref_lamp row n.
CREATE TABLE trx_induk_lamp (
    id_spt INTEGER PRIMARY KEY,
    opsi1 TEXT COLLATE NOCASE DEFAULT '0,',
    opsi2 TEXT COLLATE NOCASE DEFAULT '0,',
    opsi3 TEXT COLLATE NOCASE DEFAULT '0,0',
    opsi4 TEXT COLLATE NOCASE DEFAULT '0,0',
    opsi5 TEXT COLLATE NOCASE DEFAULT '0,',
    opsi6 TEXT COLLATE NOCASE DEFAULT '0,'
);

-- Payment slips of a return. jns_ssp 1: PPN, 2: PPnBM, 3: PPN of section III.
CREATE TABLE trx_ssp (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    id_spt INTEGER,
    jns_ssp INTEGER,
    kdmap TEXT COLLATE NOCASE,
    kd_jns_byr TEXT COLLATE NOCASE,
    ntpn TEXT COLLATE NOCASE,
    jumbayar DOUBLE DEFAULT 0,
    tglsetor DATETIME
);

-- Next automatic serial number of the tax invoices (frmInputPK issues it, then adds 1). jns_fk 1: buyer with NPWP, 6: with passport.
CREATE TABLE trx_fp_counter (
    jns_fk INTEGER PRIMARY KEY,
    counter INTEGER DEFAULT 0
);

-- Tariffs, one row (common.getTarifPPN / getTarifVAT): the PPN tariff in percent and the lowest
-- PPN of a VAT refund invoice in Rupiah, which Tools > Referensi > Batasan VAT Refund sets.
CREATE TABLE ref_tarif (
    tarif_ppn INTEGER,
    tarif_vat DOUBLE
);

-- Reference rows.

INSERT INTO ref_user (uname, upwd, uaktif, nm_user, nip_user, kdgroup) VALUES ('ADMINISTRATOR', 'admin', 1, 'Administrator', '', 1);

INSERT INTO ref_trans (id_transaksi, no_trans, nm_transaksi, jns_trans) VALUES
    (1, 'B1', 'Impor BKP dan Pemanfaatan BKP Tidak Berwujud / JKP dari Luar Daerah Pabean', 'PM'),
    (2, 'B2', 'Pengembalian BKP Dan Pembatalan JKP Oleh PKP Yang Menggunakan Pedoman Penghitungan Pengkreditan Pajak Masukan', 'PM'),
    (3, 'B3', 'Perolehan BKP / JKP Dari Dalam Negeri', 'PM'),
    (4, 'A1', 'Ekspor BKP Berwujud / BKP Tidak Berwujud / JKP', 'PK'),
    (5, 'A2', 'Penyerahan Dalam Negeri Dengan Faktur Pajak', 'PK');

INSERT INTO ref_trans_dtl (id_transaksi, nm_transaksi) VALUES
    (1, 'Kepada Pihak yang Bukan Pemungut PPN'),
    (2, 'Kepada Pemungut Bendaharawan'),
    (3, 'Kepada Pemungut Selain Bendaharawan'),
    (4, 'DPP Nilai Lain'),
    (6, 'Penyerahan Lainnya'),
    (7, 'Penyerahan yang PPN-nya Tidak Dipungut'),
    (8, 'Penyerahan yang PPN-nya Dibebaskan'),
    (9, 'Penyerahan Aktiva (Pasal 16D UU PPN)'),
    (10, 'BKP Berwujud'),
    (11, 'BKP Tidak Berwujud'),
    (12, 'JKP'),
    (13, 'Ekspor');

INSERT INTO map_trans_dtl (id_trans, id_trans_dtl) VALUES
    (1, 10), (1, 11), (1, 12),
    (2, 1), (2, 3), (2, 4), (2, 6), (2, 9),
    (3, 1), (3, 2), (3, 3), (3, 4), (3, 6), (3, 7), (3, 8), (3, 9),
    (4, 13),
    (5, 1), (5, 2), (5, 3), (5, 4), (5, 6), (5, 7), (5, 8), (5, 9), (5, 10);

INSERT INTO ref_fktr_pk (id, nama_dokumen) VALUES
    (1, 'Faktur Pajak'),
    (2, 'Nota Retur / Nota Pembatalan'),
    (3, 'Dokumen yang Dipersamakan Dengan Faktur Pajak'),
    (4, 'Faktur Batal'),
    (5, 'Faktur Pajak Pengganti'),
    (7, 'Dokumen Ekspor (PEB)');

INSERT INTO ref_fktr_pm (id, nama_dokumen) VALUES
    (1, 'Faktur Pajak'),
    (2, 'Pemberitahuan Impor Barang (PIB)'),
    (3, 'Surat Setoran Pajak (SSP)'),
    (4, 'Nota Retur / Nota Pembatalan'),
    (5, 'Dokumen yang Dipersamakan Dengan Faktur Pajak'),
    (6, 'Faktur Pajak Batal'),
    (7, 'Faktur Pajak Pengganti');

INSERT INTO map_trans_dok (id_trans, id_trans_dtl, id_dok) VALUES
    (1, 10, 2), (1, 10, 3), (1, 11, 3), (1, 12, 3),
    (2, 1, 4), (2, 3, 4), (2, 4, 4), (2, 6, 4), (2, 9, 4),
    (3, 1, 1), (3, 1, 5), (3, 1, 6), (3, 1, 7),
    (3, 2, 1), (3, 2, 5), (3, 2, 6), (3, 2, 7),
    (3, 3, 1), (3, 3, 5), (3, 3, 6), (3, 3, 7),
    (3, 4, 1), (3, 4, 5), (3, 4, 6), (3, 4, 7),
    (3, 6, 1), (3, 6, 5), (3, 6, 6), (3, 6, 7),
    (3, 7, 1), (3, 7, 5), (3, 7, 6), (3, 7, 7),
    (3, 8, 1), (3, 8, 5), (3, 8, 6), (3, 8, 7),
    (3, 9, 1), (3, 9, 5), (3, 9, 6), (3, 9, 7),
    (4, 13, 7),
    (5, 1, 1), (5, 1, 2), (5, 1, 3), (5, 1, 4), (5, 1, 5),
    (5, 2, 1), (5, 2, 2), (5, 2, 3), (5, 2, 4), (5, 2, 5),
    (5, 3, 1), (5, 3, 2), (5, 3, 3), (5, 3, 4), (5, 3, 5),
    (5, 4, 1), (5, 4, 2), (5, 4, 3), (5, 4, 4), (5, 4, 5),
    (5, 6, 1), (5, 6, 2), (5, 6, 3), (5, 6, 4), (5, 6, 5),
    (5, 7, 1), (5, 7, 2), (5, 7, 3), (5, 7, 4), (5, 7, 5),
    (5, 8, 1), (5, 8, 2), (5, 8, 3), (5, 8, 4), (5, 8, 5),
    (5, 9, 1), (5, 9, 2), (5, 9, 3), (5, 9, 4), (5, 9, 5),
    (5, 10, 7);

INSERT INTO ref_dok_pengganti (id, nm_dok) VALUES
    (1, 'Faktur Pajak'),
    (2, 'Dokumen Lain');

INSERT INTO ref_jns_wp (id, nm_jns_wp) VALUES
    (0, 'Wajib Pajak'),
    (1, 'Bendaharawan Pemerintah'),
    (2, 'Pemungut Selain Bendaharawan');

INSERT INTO ref_lamp (id, nm_ref) VALUES
    (1, 'Formulir 1111 DM A - Daftar Pajak Keluaran'),
    (2, 'Formulir 1111 DM R - Daftar Retur Pajak Masukan'),
    (3, 'Surat Setoran Pajak (SSP) PPN'),
    (4, 'Surat Setoran Pajak (SSP) PPnBM'),
    (5, 'Surat Kuasa Khusus'),
    (6, 'Lampiran Lain-lain');

INSERT INTO ref_persen_puku (id_prsn, prsn_barang, prsn_jasa) VALUES
    (0, 70, 60),
    (1, 90, 0),
    (2, 80, 0);

INSERT INTO trx_fp_counter (jns_fk, counter) VALUES
    (1, 1),
    (6, 1);

INSERT INTO ref_tarif (tarif_ppn, tarif_vat) VALUES (10, 500000);
